' These are the Zinsstaffel form's menu, button and grid handlers. Export and print build header
' and footer texts from the settings in column 1 of grid fgVW, then send one of three result grids
' to Excel or to a print preview, chosen by Combo8's index. The rate grid fgZins is filled from
' the input controls, either into its first free row or over row zins_merkzeile when
' ZinsBew_Bearbeiten is set. The rows of fgVerr hold short dates without a year; they are checked
' and re-sorted when a cell is left, on focus loss and on Delete. The form fields docname,
' Kopfzeile, Fußzeile and Extra_Headline are reset and rebuilt on every export or print.
Option Explicit On
Imports System.Data.OleDb
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing

Partial Public Class Zinsstaffel
    Inherits System.Windows.Forms.Form

#Region "Menüfunktionen"

    ''' <summary>
    ''' Builds the header and footer with Excel-style section codes (&amp;L left, &amp;R right,
    ''' &amp;D date, &amp;P page, &amp;N page count) and vbCr line breaks, then hands the chosen
    ''' grid to Excel_Export.
    ''' </summary>
    Private Sub ToolStripExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExcel.Click
        Try
            docname = "Zinsstaffelrechner " & Programmname & "     " & Dateiname
            Fußzeile = ""
            ' Rows 14, 15, 13 and 16 of fgVW act as on/off flags. Row 15 adds the text in row 2,
            ' row 13 adds the text in row 11, and row 16 adds its own text. If row 14 is empty the
            ' footer carries no &L code, so those lines start with a bare vbCr.
            If System.Convert.ToString(fgVW(14, 1)) <> "" Then Fußzeile = "&L" & docname
            If System.Convert.ToString(fgVW(15, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(2, 1)
            If System.Convert.ToString(fgVW(13, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(11, 1)
            If System.Convert.ToString(fgVW(16, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(16, 1)
            Fußzeile = Fußzeile + vbCr + Fußtext
            Fußzeile = Fußzeile + vbCr + "&D" + "&R" + "Seite: " + "&P" + "/" + "&N"
            Extra_Headline = ""
            ' The headline dialog opens only when fgVW row 22 holds "1". Extra_Headline is cleared
            ' first so a headline from an earlier run is not reused.
            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then Extra_Headline = ÜbSchrift.Plus_Headline.Text
            End If
            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then Kopfzeile = "&L" & Extra_Headline
            If System.Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = "&L" + Kopfzeile + vbCr + fgVW(2, 1)
            If System.Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + docname
            If System.Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(18, 1)
            If System.Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(19, 1)
            ' Combo8 index 0–3 exports fgErg, 4 exports fgEffzins, and any other index exports
            ' fgK; index -1 (nothing selected) also falls into the first branch. Column 1 is typed
            ' as Date first so the export treats it as dates.
            If Combo8.SelectedIndex < 4 Then
                fgErg.Cols(1).DataType = GetType(Date)
                Excel_Export(fgErg, Excel_Speicherort, True)
            ElseIf Combo8.SelectedIndex = 4 Then
                fgEffzins.Cols(1).DataType = GetType(Date)
                Excel_Export(fgEffzins, Excel_Speicherort, True)
            Else
                fgK.Cols(1).DataType = GetType(Date)
                Excel_Export(fgK, Excel_Speicherort, True)
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    Private Sub p_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p.Click
        drucken()
    End Sub

    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click
        drucken()
    End Sub

    ''' <summary>
    ''' Same header and footer assembly as the Excel export, but in the plain-text form that
    ''' C1FlexGrid.PrintGrid takes. Lines are split with Chr(10), and "{0}"/"{1}" stand for the page
    ''' number and page count.
    ''' </summary>
    Private Sub drucken()
        Try
            docname = "Zinsstaffelrechner " & Programmname & "     " & Dateiname
            Fußzeile = ""
            If System.Convert.ToString(fgVW(14, 1)) <> "" Then Fußzeile = Fußzeile + Chr(10) + docname
            If System.Convert.ToString(fgVW(15, 1)) <> "" Then Fußzeile = Fußzeile + Chr(10) + fgVW(2, 1)
            ' Unlike the export, the row 11 text is joined to the row 2 line with " - " instead of
            ' starting its own line.
            If System.Convert.ToString(fgVW(13, 1)) <> "" Then Fußzeile = Fußzeile + " - " + fgVW(11, 1)
            If System.Convert.ToString(fgVW(16, 1)) <> "" Then Fußzeile = Fußzeile + Chr(10) + fgVW(16, 1)
            ' The last footer line is today's short date, then two tab characters, then the page
            ' counter.
            Fußzeile = Fußzeile + Chr(10) + Fußtext + Chr(10) + Format(Date.Now, "d") + Chr(9) + Chr(9) + "Seite {0} / {1}"
            Extra_Headline = ""
            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then Extra_Headline = ÜbSchrift.Plus_Headline.Text
            End If
            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then Kopfzeile = Extra_Headline
            If System.Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(10) + fgVW(2, 1)
            If System.Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile += Chr(10) + docname
            If System.Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(10) + fgVW(18, 1)
            If System.Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(10) + fgVW(19, 1)
            ' The trailing line feed leaves an empty line between the header block and the grid.
            Kopfzeile += Chr(10)
            ' Each branch configures one grid in the same way; only the grid and the orientation
            ' differ (fgEffzins prints portrait, the other two landscape).
            If Combo8.SelectedIndex < 4 Then
                Dim pp As PrintPreviewDialog = fgErg.PrintParameters.PrintPreviewDialog
                pp.Text = "Zinsstaffelrechner " & Programmname & "     " & Dateiname
                pp.StartPosition = FormStartPosition.Manual
                pp.WindowState = FormWindowState.Maximized
                Dim binkA As PrintDocument = fgErg.PrintParameters.PrintDocument
                ' DefaultPageSettings returns the print document's own settings object, so the
                ' margin changes below affect the printout. Margins are in hundredths of an inch:
                ' Left 50 is 0.5 inch, Bottom 180 is 1.8 inches of room for the multi-line footer.
                Dim myPageSettingsA As PageSettings = binkA.DefaultPageSettings()
                myPageSettingsA.Margins.Left = 50
                myPageSettingsA.Margins.Bottom = 180
                myPageSettingsA.Landscape = True
                myPageSettingsA = Nothing
                ' Collapses the selection to the top-left fixed cell so no marked data range shows
                ' up in the preview.
                fgErg.Select(0, 0, 0, 0)
                fgErg.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                fgErg.PrintGrid(docname, PrintGridFlags.ShowPreviewDialog, Kopfzeile, Fußzeile)
            ElseIf Combo8.SelectedIndex = 4 Then
                Dim pp As PrintPreviewDialog = fgEffzins.PrintParameters.PrintPreviewDialog
                pp.Text = "Zinsstaffelrechner " & Programmname & "     " & Dateiname
                pp.StartPosition = FormStartPosition.Manual
                pp.WindowState = FormWindowState.Maximized
                Dim binkS As PrintDocument = fgEffzins.PrintParameters.PrintDocument
                Dim myPageSettingsS As PageSettings = binkS.DefaultPageSettings()
                myPageSettingsS.Margins.Left = 50
                myPageSettingsS.Margins.Bottom = 180
                myPageSettingsS.Landscape = False
                myPageSettingsS = Nothing
                fgEffzins.Select(0, 0, 0, 0)
                fgEffzins.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                fgEffzins.PrintGrid(docname, PrintGridFlags.ShowPreviewDialog, Kopfzeile, Fußzeile)
            Else
                Dim pp As PrintPreviewDialog = fgK.PrintParameters.PrintPreviewDialog
                pp.Text = "Zinsstaffelrechner " & Programmname & "     " & Dateiname
                pp.StartPosition = FormStartPosition.Manual
                pp.WindowState = FormWindowState.Maximized
                Dim bink As PrintDocument = fgK.PrintParameters.PrintDocument
                Dim myPageSettings As PageSettings = bink.DefaultPageSettings()
                myPageSettings.Margins.Left = 50
                myPageSettings.Margins.Bottom = 180
                myPageSettings.Landscape = True
                myPageSettings = Nothing
                fgK.Select(0, 0, 0, 0)
                fgK.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                fgK.PrintGrid(docname, PrintGridFlags.ShowPreviewDialog, Kopfzeile, Fußzeile)
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Änderungscheck runs before Close so pending changes are handled first.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Änderungscheck()
        Me.Close()
    End Sub

#End Region

#Region "Zinsen berechnen"
    ''' <summary>
    ''' Stops early when datcheck2 leaves datok False. Otherwise it writes the input controls into
    ''' fgZins, sorts the grid by column 1, clears the inputs and returns to "add" mode.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            datcheck2()
            If datok = False Then Exit Sub
            If ZinsBew_Bearbeiten = False Then
                ' The form field i is the loop counter. The first row whose column 1 is empty
                ' receives the new entry. Example: Rows.Count 5 (header plus rows 1–4) with rows
                ' 1–3 filled writes to row 4, then grows the grid to 6 rows so a free row is
                ' always left. If no row is empty, nothing is written.
                For Me.i = 1 To (fgZins.Rows.Count - 1)
                    If fgZins(i, 1) = "" Then
                        fgZins(i, 1) = Gültigkeits_Datum.Text
                        fgZins(i, 2) = Guthaben_Zins1.Text
                        fgZins(i, 3) = Guthaben_Zins2.Text
                        fgZins(i, 4) = Guthabenlinie.Text
                        fgZins(i, 5) = Kredit_Zins1.Text
                        fgZins(i, 6) = Kredit_Zins2.Text
                        fgZins(i, 7) = Kreditlinie.Text
                        ' Column 8 keeps the radio state as a Boolean; column 9 holds the matching
                        ' label for display.
                        fgZins(i, 8) = rb1.Checked
                        If rb1.Checked = True Then
                            fgZins(i, 9) = "Gesamtkontostand"
                        Else
                            fgZins(i, 9) = "Betrag > Limit"
                        End If
                        If i = (fgZins.Rows.Count - 1) Then
                            fgZins.Rows.Count = fgZins.Rows.Count + 1
                        End If
                        Exit For
                    End If
                Next
            Else
                ' Edit mode overwrites the row remembered in zins_merkzeile, so that field must
                ' point at the edited row.
                fgZins.Row = zins_merkzeile
                fgZins(fgZins.Row, 1) = Gültigkeits_Datum.Text
                fgZins(fgZins.Row, 2) = Guthaben_Zins1.Text
                fgZins(fgZins.Row, 3) = Guthaben_Zins2.Text
                fgZins(fgZins.Row, 4) = Guthabenlinie.Text
                fgZins(fgZins.Row, 5) = Kredit_Zins1.Text
                fgZins(fgZins.Row, 6) = Kredit_Zins2.Text
                fgZins(fgZins.Row, 7) = Kreditlinie.Text
                fgZins(fgZins.Row, 8) = rb1.Checked
                If rb1.Checked = True Then
                    fgZins(fgZins.Row, 9) = "Gesamtkontostand"
                Else
                    fgZins(fgZins.Row, 9) = "Betrag > Limit"
                End If
            End If
            leeren()
            sortiergrid(fgZins, 1)
            ZinsBew_Bearbeiten = False
            Button3.Text = "Hinzufügen"
            Gültigkeits_Datum.Focus()
            fgZins.Select(0, 0, 0, 0)
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Empties every column of row zins_merkzeile, resets the inputs to their defaults, re-sorts,
    ''' and marks the data as changed.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            'erst mal löschen fgZins
            reply = MsgBox("Wollen Sie die markierten Daten löschen ?", vbOKCancel, "Löschen ?")
            ' Cancel leaves the grid and inputs untouched.
            If reply = vbCancel Then Exit Sub
            For Me.j = 1 To (fgZins.Cols.Count - 1) ' alle Felder leeren
                fgZins(zins_merkzeile, j) = ""
            Next
            Gültigkeits_Datum.Value = Today
            Guthaben_Zins1.Value = 0
            Guthaben_Zins2.Value = 0
            Guthabenlinie.Value = 100000
            Kredit_Zins1.Value = 0
            Kredit_Zins2.Value = 0
            Kreditlinie.Value = 100000
            rb2.Checked = True
            Notiz.Value = ""
            sortiergrid(fgZins, 1)
            ' datenänderung tells the change check that there is unsaved data.
            datenänderung = True
            Button1.Enabled = False
            Button6.Enabled = False
            ZinsBew_Bearbeiten = False
            Button3.Text = "Hinzufügen"
            fgZins.Select(0, 0, 0, 0)
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' fgVerr entries carry no year. Appending "2006" lets IsDate test whether day and month form a
    ''' valid date; for example "31.12." becomes "31.12.2006". Because 2006 is not a leap year, 29
    ''' February fails. Errors are swallowed by the empty Catch.
    ''' </summary>
    Private Sub fgVerr_cellleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgVerr.LeaveCell
        Try
            Dim akk As String = CStr(fgVerr(fgVerr.Row, fgVerr.Col) + "2006")
            If Not IsDate(akk) Then
                TTs.Text = "Ungültiges Datum"
                fgVerr(fgVerr.Row, fgVerr.Col) = ""
            Else
                Kurzdatums_Check()
                sortiergrid_Kurzdatum(fgVerr, 1)
                ' Clears the status text only when it still shows this message, so other messages
                ' are kept.
                If TTs.Text = "Ungültiges Datum" Then TTs.Text = ""
            End If
        Catch
        End Try
    End Sub

    Private Sub fgVerr_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgVerr.GotFocus
        ' KeyPreview is turned off while the grid has focus so the form does not catch keys such
        ' as Delete before the grid does.
        Me.KeyPreview = False
    End Sub

    Private Sub fgVerr_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgVerr.LostFocus
        ' Restores form-level key handling and checks and re-sorts the dates once editing in the
        ' grid ends.
        fgVerr.Select(0, 0, 0, 0)
        Me.KeyPreview = True
        Kurzdatums_Check()
        sortiergrid_Kurzdatum(fgVerr, 1)
    End Sub

    ''' <summary>
    ''' Delete empties only column 1 of the current row, resets that row's style to "white", and
    ''' re-sorts. The cursor then returns to the saved row and column numbers, which may now hold a
    ''' different entry after sorting.
    ''' </summary>
    Public Sub fgverr_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgVerr.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim R As Integer
            Dim C As Integer
            R = fgVerr.Row
            C = fgVerr.Col
            fgVerr.Select(1, 0, 0, 0)
            fgVerr(R, 1) = ""
            Dim rng As CellRange
            rng = fgVerr.GetCellRange(R, 1, R, fgVerr.Cols.Count - 1)
            rng.Style = fgVerr.Styles("white")
            sortiergrid_Kurzdatum(fgVerr, 1)
            fgVerr.Row = R
            fgVerr.Col = C
        End If
    End Sub

End Class
