' Filters and validates keyboard input in the tax table grid fgV, prints the grids fg and fgEff,
' and keeps a few dependent fields in step. Keystrokes in fgV are checked per column and collected
' in the form field inhalt through zahl. inhalt is cleared whenever the cell is left or the grid
' loses focus, so each cell starts with an empty buffer. On losing focus the grid is sorted
' numerically by column 1 and every row is checked for completeness, which sets the form-level
' flag datok. KeyPreview is switched off while fgV has focus and back on when it leaves.
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports Microsoft.VisualBasic
Partial Public Class WP_Fondspolicen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Delete clears columns 1 to 5 of the current row, resets the row style to white and re-sorts
    ''' by column 1.
    ''' </summary>
    Public Sub fgV_Keydown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles fgV.KeyDown
        Dim r As C1.Win.C1FlexGrid.CellRange
        Try
            If e.KeyCode = Keys.Delete Then
                For i = 1 To 5
                    fgV(fgV.Row, i) = ""
                Next
                r = fgV.GetCellRange(fgV.Row, 1, fgV.Row, fgV.Cols.Count - 1)
                r.Style = fgV.Styles("white")
                sortiergrid(fgV, 1)
            End If
        Catch ex As Exception
            TTs.Text = ("Fehler: " & ex.Message)
        End Try
    End Sub
    Public Sub fgV_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgV.KeyPressEdit
        Dim invchr As Object
        Dim maxlen, i As Integer
        Try
            invchr = Asc(e.KeyChar)
            If e.Col = 1 Then
                ' Column 1 allows only digits, a period, DEL (127) and backspace (8). Any other
                ' key is swallowed by clearing KeyChar.
                If Not (e.KeyChar = "." Or e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = Chr(127) Or e.KeyChar = Chr(8)) Then
                    e.Handled = True
                    e.KeyChar = ""
                End If
            ElseIf e.Col = 2 Or e.Col = 4 Or e.Col = 5 Then
                ' Columns 2, 4 and 5 allow digits, a comma, DEL and backspace. Column 3 is not
                ' filtered here.
                If Not (e.KeyChar = "," Or e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = Chr(127) Or e.KeyChar = Chr(8)) Then
                    e.Handled = True
                ElseIf e.KeyChar = "," Then
                    If Len(inhalt) = 0 Then
                        e.Handled = True
                        e.KeyChar = ""
                        Exit Sub
                    End If
                    maxlen = Len(inhalt)
                    For i = 0 To Len(inhalt) - 1
                        If inhalt.Substring(i, 1) = "," Then
                            e.Handled = True
                            e.KeyChar = ""
                            Exit Sub
                        End If
                    Next
                End If
            End If
            ' Every key reaches this point except a rejected comma, even one marked handled above.
            ' In column 1 a rejected key arrives here with an empty KeyChar.
            datenänderung = True
            zahl(inhalt, e.KeyChar)
        Catch ex As Exception
            TTs.Text = ("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Resetting the buffer lets the comma check start fresh in the next cell.
    ''' </summary>
    Private Sub fgV_cellleave(ByVal sender As Object, ByVal e As EventArgs) Handles fgV.LeaveCell
        inhalt = ""
    End Sub
    Private Sub fgV_lostfocus(ByVal sender As Object, ByVal e As EventArgs) Handles fgV.LostFocus
        Try
            ' Restores the form's key preview, which was turned off on GotFocus so the form would
            ' not intercept keys typed in the grid.
            KeyPreview = True
            inhalt = ""
            sortiergrid_Zahl(fgV, 1)
            fgV_Zeilenscheck()
            ' After the sort, a value in row 1, column 1 decides whether tab 2 shows its icon.
            If Len(fgV.Item(1, 1)) > 0 Then
                TabA.TabPages(2).ImageIndex = 0
            Else
                TabA.TabPages(2).ImageIndex = -1
            End If

        Catch ex As Exception
            TTs.Text = ("Fehler: " & ex.Message)
        End Try
    End Sub
    Private Sub fgV_gotfocus(ByVal sender As Object, ByVal e As EventArgs) Handles fgV.GotFocus
        Me.KeyPreview = False
    End Sub
    ''' <summary>
    ''' Counts the filled cells in each row. Column 1 counts only when it holds exactly four
    ''' characters, and any other column counts when it is non-empty. A row passes with a count of 0
    ''' or 5. For example, "2020" in column 1 plus values in columns 2 and 4 gives 3, so the row
    ''' turns red. The check stops at the first failing row, and later rows keep their previous
    ''' style.
    ''' </summary>
    Private Sub fgV_Zeilenscheck()
        Dim r As C1.Win.C1FlexGrid.CellRange
        Try
            datok = True
            For i = 1 To fgV.Rows.Count - 1
                hi3 = 0
                For j = 1 To fgV.Cols.Count - 1
                    If j > 1 Then
                        If Len(fgV.Item(i, j)) > 0 Then
                            hi3 = hi3 + 1
                        End If
                    Else
                        If Len(fgV.Item(i, j)) = 4 Then
                            hi3 = hi3 + 1
                        End If
                    End If
                Next
                If hi3 = 0 Or hi3 = 5 Then
                    r = fgV.GetCellRange(i, 1, i, fgV.Cols.Count - 1)
                    ' The styles are looked up in fgzins, not in fgV.
                    r.Style = fgzins.Styles("White")
                    TTs.Text = ""
                    TTs.BackColor = System.Drawing.Color.Empty
                Else
                    TabA.SelectedIndex = 2
                    TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
                    TTs.Text = "Mindestens eine Zeile enthält unvollständige Eingaben"
                    r = fgV.GetCellRange(i, 1, i, fgV.Cols.Count - 1)
                    r.Style = fgzins.Styles("red")
                    TabA.SelectedIndex = 2
                    fgV.Focus()
                    datok = False
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            TTs.Text = ("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prints grid fg. Every column is set to width 80, the preview opens maximized, the margins
    ''' are set, and pages print in landscape unless Combo5 is at index 0.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim prdialog As System.Windows.Forms.Form
        Dim ppdoc As Printing.PrintDocument
        Dim pagesetup As PageSettings

        For i = 0 To fg.Cols.Count - 1
            fg.Cols(i).Width = 80
        Next
        prdialog = fg.PrintParameters.PrintPreviewDialog
        prdialog.Text = Modulname & Programmname & "     " & Dateiname
        prdialog.StartPosition = FormStartPosition.Manual
        prdialog.WindowState = FormWindowState.Maximized
        ppdoc = fg.PrintParameters.PrintDocument
        pagesetup = ppdoc.DefaultPageSettings
        pagesetup.Margins.Left = 50
        pagesetup.Margins.Bottom = 180
        If Combo5.SelectedIndex <> 0 Then
            pagesetup.Landscape = True
        Else
            pagesetup.Landscape = False
        End If
        ' Clearing the local variable only drops the reference. The changes were made on the print
        ' document's own DefaultPageSettings object and stay in place.
        pagesetup = Nothing
        ' Collapses the selection to the top-left cell before printing.
        fg.Select(0, 0, 0, 0)
        fg.PrintParameters.HeaderFont = New System.Drawing.Font("Tahoma", 10)
        fg.PrintGrid(Modulname & Programmname & "     " & Dateiname, PrintGridFlags.ShowPrintDialog, Kopfzeile, Fußzeile)
    End Sub

    ''' <summary>
    ''' Same printing steps as Button1, applied to fgEff.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim prdialog As System.Windows.Forms.Form
        Dim ppdoc As Printing.PrintDocument
        Dim pagesetup As PageSettings
        For i = 0 To fgEff.Cols.Count - 1
            fgEff.Cols(i).Width = 80
        Next

        prdialog = fgEff.PrintParameters.PrintPreviewDialog
        prdialog.Text = Modulname & Programmname & "     " & Dateiname
        prdialog.StartPosition = FormStartPosition.Manual
        prdialog.WindowState = FormWindowState.Maximized
        ppdoc = fgEff.PrintParameters.PrintDocument
        pagesetup = ppdoc.DefaultPageSettings
        pagesetup.Margins.Left = 50
        pagesetup.Margins.Bottom = 180
        If Combo5.SelectedIndex <> 0 Then
            pagesetup.Landscape = True
        Else
            pagesetup.Landscape = False
        End If
        pagesetup = Nothing
        fgEff.Select(0, 0, 0, 0)
        fgEff.PrintParameters.HeaderFont = New System.Drawing.Font("Tahoma", 10)
        fgEff.PrintGrid(Modulname & Programmname & "     " & Dateiname, PrintGridFlags.ShowPrintDialog, Kopfzeile, Fußzeile)
    End Sub

    Private Sub Zins_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zins.ValueChanged
        Try
            ' Recomputed only when Zins changes. If the assignment throws, for example because the
            ' sum is outside the allowed range, the error is ignored and Anlagerendite keeps its
            ' old value.
            Anlagerendite.Value = Zins.Value + Wert_Proz.Value
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' FondsJahre can be edited only while Check7 is ticked. When it is enabled, a value of 0 is
    ''' raised to 1.
    ''' </summary>
    Private Sub checker7()
        Try
            If Check7.Checked = False Then
                FondsJahre.Enabled = False
            Else
                FondsJahre.Enabled = True
                If FondsJahre.Value = 0 Then FondsJahre.Value = 1
            End If
        Catch ex As Exception
            TTs.Text = ("Fehler: " & ex.Message)
        End Try
    End Sub
    Private Sub check7_CheckedChanged(sender As Object, e As EventArgs) Handles Check7.CheckedChanged
        checker7()
    End Sub
End Class
