' Prints the form's result grids and maintains the fgV input grid. drucken builds a footer and
' header from flags in column 1 of fgVW, then sends one of five grids, chosen by Combo5, to the
' FlexGrid print preview. The fgV handlers filter keystrokes per column, clear rows on Delete,
' sort on leaving the grid and check that each row is either empty or complete. The module-level
' inhalt holds the text typed in the current cell; it is reset whenever the cell or the grid is
' left. datok and the third tab's status icon reflect the last row check.
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports System.Environment
Imports Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid.Util
Imports System
Imports C1.C1Pdf
Imports C1.Win.C1Input
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class WP2
    Inherits System.Windows.Forms.Form

    'Speichern und Laden und Löschen
    '--------------------------------
    ' In Modulvariablendeklarationen
    '--------------------
    Private Sub drucken()
        'Druckroutine
        Try

            Dim dm As PrintDocument
            ' Only one of pv1 to pv5 is assigned per call, matching the Combo5 branch taken; each
            ' receives the chosen grid's own preview dialog.
            Dim pv1, pv2, pv3, pv4, pv5 As System.Windows.Forms.Form

            ' docname is reused as the preview title and, depending on the flags below, as a
            ' header or footer line.
            docname = Modulname & Programmname & "     " & Dateiname
            ' The footer is built line by line with Chr(10); a non-empty fgVW cell in rows 14, 15,
            ' 13 and 16 switches the matching piece on.
            Fußzeile = ""
            If Convert.ToString(fgVW(14, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(10) + docname
            End If
            If Convert.ToString(fgVW(15, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(10) + fgVW(2, 1)
            End If
            If Convert.ToString(fgVW(13, 1)) <> "" Then
                ' No line feed here, so fgVW(11,1) goes onto the same line as the preceding text.
                ' With flags 14, 15 and 13 set, the footer becomes LF, docname, LF, fgVW(2,1), " -
                ' ", fgVW(11,1).
                Fußzeile = Fußzeile + " - " + fgVW(11, 1)
            End If
            If Convert.ToString(fgVW(16, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(10) + fgVW(16, 1)
            End If

            ' The last footer line is always added: footer text, the current date in short format,
            ' two tabs, then the page counter, whose {0} and {1} placeholders PrintGrid fills with
            ' the page number and the page count.
            Fußzeile = Fußzeile + Chr(10) + Fußtext + Chr(10) + Format(DateTime.Now, "d") + Chr(9) + Chr(9) + "Seite {0} / {1}"

            Extra_Headline = ""
            ' Only the exact value "1" opens the modal headline dialog; an empty entry in it
            ' leaves Extra_Headline at "".
            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then
                    Extra_Headline = ÜbSchrift.Plus_Headline.Text
                End If
            End If

            Kopfzeile = ""
            ' Trim keeps an all-blank headline from becoming the first header line, though the
            ' untrimmed text is what gets stored.
            If Trim(Extra_Headline) <> "" Then
                Kopfzeile = Extra_Headline
            End If
            If Convert.ToString(fgVW(17, 1)) <> "" Then
                Kopfzeile = Kopfzeile + Chr(10) + fgVW(2, 1)
            End If
            If Convert.ToString(fgVW(3, 1)) <> "" Then
                Kopfzeile = Kopfzeile + Chr(10) + docname
            End If
            If Convert.ToString(fgVW(18, 1)) <> "" Then
                Kopfzeile = Kopfzeile + Chr(10) + fgVW(18, 1)
            End If
            If Convert.ToString(fgVW(19, 1)) <> "" Then
                Kopfzeile = Kopfzeile + Chr(10) + fgVW(19, 1)
            End If
            ' The header always ends with a line feed, even when every flag is off and Kopfzeile
            ' holds nothing else.
            Kopfzeile += Chr(10)

            ' Each case repeats the same setup on a different grid: preview title and maximized
            ' window, page margins and orientation, selection reset, header font, then PrintGrid.
            ' Indexes outside 0 to 4 print nothing.
            Select Case Combo5.SelectedIndex
                Case 0
                    'Kapitalentwicklung
                    pv1 = fgK.PrintParameters.PrintPreviewDialog
                    pv1.Text = Modulname & Programmname & "     " & Dateiname
                    pv1.StartPosition = FormStartPosition.Manual
                    pv1.WindowState = FormWindowState.Maximized
                    dm = fgK.PrintParameters.PrintDocument
                    ' PrintDocument margins are in hundredths of an inch, so this is a 0.5 inch
                    ' left margin and a 1.8 inch bottom margin.
                    With dm.DefaultPageSettings
                        .Margins.Left = 50
                        .Margins.Bottom = 180
                        .Landscape = True

                    End With
                    ' Collapses the selection to the single top-left cell before printing.
                    fgK.Select(0, 0, 0, 0)
                    fgK.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                    fgK.PrintGrid(Modulname & Programmname & "     " & Dateiname, CType(16, C1.Win.C1FlexGrid.PrintGridFlags), Kopfzeile, Fußzeile)
                Case 1
                    'Geldanlage -   Vergleich
                    pv2 = fg.PrintParameters.PrintPreviewDialog
                    pv2.Text = Modulname & Programmname & "     " & Dateiname
                    pv2.StartPosition = FormStartPosition.Manual
                    pv2.WindowState = FormWindowState.Maximized
                    dm = fg.PrintParameters.PrintDocument
                    With dm.DefaultPageSettings
                        .Margins.Left = 50
                        .Margins.Bottom = 180
                        .Landscape = True

                    End With
                    fg.Select(0, 0, 0, 0)
                    fg.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                    fg.PrintGrid(Modulname & Programmname & "     " & Dateiname, CType(16, C1.Win.C1FlexGrid.PrintGridFlags), Kopfzeile, Fußzeile)
                Case 2
                    'Einmal-Anlage
                    pv3 = fgJ.PrintParameters.PrintPreviewDialog
                    pv3.Text = Modulname & Programmname & "     " & Dateiname
                    pv3.StartPosition = FormStartPosition.Manual
                    pv3.WindowState = FormWindowState.Maximized
                    dm = fgJ.PrintParameters.PrintDocument
                    With dm.DefaultPageSettings
                        .Margins.Left = 50
                        .Margins.Bottom = 180
                        If Combo5.SelectedIndex <> 0 Then
                            .Landscape = True
                        Else
                            .Landscape = False
                        End If
                    End With
                    fgJ.Select(0, 0, 0, 0)
                    fgJ.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                    fgJ.PrintGrid(Modulname & Programmname & "     " & Dateiname, CType(16, C1.Win.C1FlexGrid.PrintGridFlags), Kopfzeile, Fußzeile)
                Case 3
                    'EffZins-Ansicht
                    pv4 = fgEffzins.PrintParameters.PrintPreviewDialog
                    pv4.Text = Modulname & Programmname & "     " & Dateiname
                    pv4.StartPosition = FormStartPosition.Manual
                    pv4.WindowState = FormWindowState.Maximized
                    dm = fgEffzins.PrintParameters.PrintDocument
                    With dm.DefaultPageSettings
                        .Margins.Left = 50
                        .Margins.Bottom = 180
                        .Landscape = False
                    End With
                    fgEffzins.Select(0, 0, 0, 0)
                    fgEffzins.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                    fgEffzins.PrintGrid(Modulname & Programmname & "     " & Dateiname, CType(16, C1.Win.C1FlexGrid.PrintGridFlags), Kopfzeile, Fußzeile)
                Case 4

                    'Wertpapier-Sparen
                    pv5 = fgG.PrintParameters.PrintPreviewDialog
                    pv5.Text = Modulname & Programmname & "     " & Dateiname
                    pv5.StartPosition = FormStartPosition.Manual
                    pv5.WindowState = FormWindowState.Maximized
                    dm = fgG.PrintParameters.PrintDocument
                    With dm.DefaultPageSettings
                        .Margins.Left = 50
                        .Margins.Bottom = 180
                        .Landscape = False
                    End With
                    fgG.Select(0, 0, 0, 0)
                    fgG.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                    fgG.PrintGrid(Modulname & Programmname & "     " & Dateiname, CType(16, C1.Win.C1FlexGrid.PrintGridFlags), Kopfzeile, Fußzeile)
            End Select
        Catch ex As Exception
            ' Any failure while building the texts or printing is reported in a message box and
            ' nothing is printed.
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    Public Sub fgV_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgV.KeyDown
        'Tasteneingabe in das Grid für verlauf
        Try

            ' Delete empties columns 1 to 5 of the current row, resets that row to the "white"
            ' style and re-sorts by column 1, so the emptied row moves according to sortiergrid.
            If e.KeyCode = Keys.Delete Then
                For i = 1 To 5
                    fgV(fgV.Row, i) = ""
                Next
                ' The range spans to the last column, which styles the whole row rather than only
                ' the five cleared cells.
                Dim cr = fgV.GetCellRange(fgV.Row, 1, fgV.Row, fgV.Cols.Count - 1)
                Dim fl As C1FlexGrid = Me.fgV

                cr.Style = fgV.Styles("white")

                sortiergrid(fl, 1)
                ' fl holds the same grid reference as fgV, so this assignment sets fgV back to the
                ' grid that was passed to sortiergrid.
                fgV = fl
            End If

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    Public Sub fgV_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgV.KeyPressEdit
        Try

            Dim intAscii As Object
            Dim hilf1 As Integer
            Dim k As Integer

            intAscii = Asc(e.KeyChar)

            ' Column 1 accepts digits, "." and the Delete and Backspace codes (127 and 8); any
            ' other key is marked handled and blanked.
            If e.Col = 1 Then

                If Not (e.KeyChar = "." Or e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = Chr(127) Or e.KeyChar = Chr(8)) Then

                    e.Handled = True
                    e.KeyChar = ""


                End If
            ElseIf e.Col = 2 Or e.Col = 4 Or e.Col = 5 Then

                ' Columns 2, 4 and 5 accept digits, "," and the same control codes; column 3 and
                ' any other column are not filtered.
                If Not (e.KeyChar = "," Or e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = Chr(127) Or e.KeyChar = Chr(8)) Then

                    e.Handled = True
                ElseIf e.KeyChar = "," Then
                    ' A comma is rejected as the first character, judged by inhalt being empty.
                    If Len(inhalt) = 0 Then
                        e.Handled = True
                        e.KeyChar = ""
                        Exit Sub
                    End If
                    hilf1 = Len(inhalt)
                    ' A second comma is rejected: inhalt is scanned and the key is dropped as soon
                    ' as a comma is found. For example, with "3,5" already in inhalt, another ","
                    ' is dropped.
                    For k = 0 To Len(inhalt) - 1
                        If inhalt.Substring(k, 1) = "," Then
                            e.Handled = True
                            e.KeyChar = ""
                            Exit Sub
                        End If
                    Next
                End If

            End If
            ' Reached by every key that was not rejected through Exit Sub, including keys marked
            ' handled above; zahl then receives inhalt together with the resulting KeyChar.
            datenänderung = True
            zahl(inhalt, e.KeyChar)

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try

    End Sub

    Private Sub fgV_cellleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgV.LeaveCell
        ' Clearing inhalt here makes the comma checks start fresh in the next cell.
        inhalt = ""
    End Sub

    Private Sub fgV_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgV.LostFocus
        Try
            ' Restores form-level key preview, which fgV_gotfocus switches off while the grid has
            ' focus.
            KeyPreview = True
            inhalt = ""
            Dim fl As C1FlexGrid = Me.fgV

            ' Sorts numerically by column 1 before the row check, so any row the check marks red
            ' is found in sorted order.
            sortiergrid_Zahl(fl, 1)
            fgV = fl
            fgV_Zeilenscheck()

            ' The third tab's icon depends only on whether the first data cell holds text: image 0
            ' when it does, no image (-1) when it is empty.
            If Len(fgV(1, 1)) > 0 Then
                ' Statusanzeige auf grün.
                Me.TabA.TabPages.Item(2).ImageIndex = 0
            Else
                ' Statusanzeige auf rot.

                Me.TabA.TabPages.Item(2).ImageIndex = -1

            End If

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    Private Sub fgV_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgV.GotFocus
        KeyPreview = False ' Keine Weitergabe des KeyPress-Events an das Formular
    End Sub

    Private Sub fgV_Zeilenscheck()
        Try
            ' datok stays True only when every row passes.
            datok = True
            ' A row counts as valid only when it is entirely empty (hi3 = 0) or has all five
            ' counted cells filled (hi3 = 5).
            For i = 1 To fgV.Rows.Count - 1
                hi3 = 0
                For j = 1 To fgV.Cols.Count - 1

                    ' Columns 2 and up count when they hold any text; column 1 counts only when
                    ' its text is exactly four characters long.
                    If j > 1 Then
                        If Len(fgV(i, j)) > 0 Then
                            hi3 = hi3 + 1
                        End If
                    Else
                        If Len(fgV(i, j)) = 4 Then
                            hi3 = hi3 + 1
                        End If
                    End If

                Next
                ' Example: column 1 holds "12" and columns 2 to 5 are filled, so hi3 = 4 and the
                ' row is marked red. This test assumes the grid has five data columns, columns 1
                ' to 5.
                If hi3 = 0 Or hi3 = 5 Then
                    Dim cr = fgV.GetCellRange(i, 1, i, fgV.Cols.Count - 1)

                    ' The style objects come from fgzins, not fgV, by the names "White" and "red".
                    cr.Style = fgzins.Styles("White")
                    TTs.Text = ""
                    TTs.BackColor = Color.Empty
                Else

                    ' The check stops at the first bad row: it switches to the third tab, colors
                    ' the status line, marks the row red and returns focus to fgV. Rows below it
                    ' keep their old styles.
                    TabA.SelectedIndex = 2
                    TTs.BackColor = Color.FromArgb(255, 160, 122)
                    TTs.Text = "Mindestens eine Zeile enthält unvollständige Eingaben"
                    Dim cr = fgV.GetCellRange(i, 1, i, fgV.Cols.Count - 1)

                    cr.Style = CType(fgzins.Styles("red"), C1.Win.C1FlexGrid.CellStyle)

                    TabA.SelectedIndex = 2
                    fgV.Focus()
                    ' datok stays False until the next full pass finds no bad row.
                    datok = False
                    Exit Sub
                End If

            Next

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Ganz unten wird gedruckt, alles oben ist nur Parametereinstellung
        For i = 0 To fg.Cols.Count - 1
            fg.Cols(i).Width = 80
        Next
        Dim pv As System.Windows.Forms.Form
        pv = fg.PrintParameters.PrintPreviewDialog
        pv.Text = Modulname & Programmname & "     " & Dateiname

        pv.StartPosition = FormStartPosition.Manual
        pv.WindowState = FormWindowState.Maximized

        Dim dm As PrintDocument
        dm = fg.PrintParameters.PrintDocument
        With dm.DefaultPageSettings
            .Margins.Left = 50
            .Margins.Bottom = 180
            ' Orientation follows Combo5 here: landscape for any index other than 0, portrait for
            ' index 0.
            If Combo5.SelectedIndex <> 0 Then
                .Landscape = True
            Else
                .Landscape = False
            End If

        End With
        fg.Select(0, 0, 0, 0)

        fg.PrintParameters.HeaderFont = New Font("Tahoma", 10)

        fg.PrintGrid(Modulname & Programmname & "     " & Dateiname, CType(16, C1.Win.C1FlexGrid.PrintGridFlags), Kopfzeile, Fußzeile)
    End Sub

    ''' <summary>
    ''' Prints fgEff with the same setup as Button1_Click, including the 80-pixel columns and the
    ''' orientation taken from Combo5.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Ganz unten wird gedruckt, alles oben ist nur Parametereinstellung
        For i = 0 To fgEff.Cols.Count - 1
            fgEff.Cols(i).Width = 80
        Next
        Dim pv As System.Windows.Forms.Form
        pv = fgEff.PrintParameters.PrintPreviewDialog
        pv.Text = Modulname & Programmname & "     " & Dateiname

        pv.StartPosition = FormStartPosition.Manual
        pv.WindowState = FormWindowState.Maximized

        Dim dm As PrintDocument
        dm = fgEff.PrintParameters.PrintDocument
        With dm.DefaultPageSettings
            .Margins.Left = 50
            .Margins.Bottom = 180
            If Combo5.SelectedIndex <> 0 Then
                .Landscape = True
            Else
                .Landscape = False
            End If

        End With
        fgEff.Select(0, 0, 0, 0)

        fgEff.PrintParameters.HeaderFont = New Font("Tahoma", 10)

        fgEff.PrintGrid(Modulname & Programmname & "     " & Dateiname, CType(16, C1.Win.C1FlexGrid.PrintGridFlags), Kopfzeile, Fußzeile)
    End Sub

    Private Sub Zins_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Zins.ValueChanged, Wert_Proz.ValueChanged
        Try
            ' Handles changes to both inputs, so Anlagerendite always shows Zins plus Wert_Proz.
            ' Any exception is swallowed and leaves Anlagerendite unchanged.
            Anlagerendite.Value = Zins.Value + Wert_Proz.Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub checker7()
        Try

            ' Clearing Check7 disables FondsJahre and its label but keeps the value entered there.
            If Check7.Checked = False Then
                FondsJahre.Enabled = False
                Label35.Enabled = False

            Else
                FondsJahre.Enabled = True
                Label35.Enabled = True
                ' When FondsJahre is enabled with a value of 0, it is raised to 1, so the enabled
                ' field never starts at 0.
                If FondsJahre.Value = 0 Then
                    FondsJahre.Value = 1
                End If
            End If

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    Private Sub check7_CheckedChanged(sender As Object, e As EventArgs) Handles Check7.CheckedChanged
        checker7()
    End Sub

    Private Sub Kursdatum_TextChanged(sender As Object, e As EventArgs) Handles Kursdatum.TextChanged
        ' Both group box titles repeat the text of Kursdatum in parentheses on every edit, as
        ' typed, without any date check.
        GroupBox4.Text = "Einmal-Anlage nach Planungsbeginn" & " (" & Kursdatum.Text & ")"
        GroupBox5.Text = "Wertpapier - Sparen nach Planungsbeginn" & " (" & Kursdatum.Text & ")"
    End Sub

End Class
