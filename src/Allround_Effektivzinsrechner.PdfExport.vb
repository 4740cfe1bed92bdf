' Exports one of three result grids of the form to PDF when the export button is clicked. The
' state of AER_Abfrage.rb4 and the selection in Combo6 decide whether fgEff, fgZ or fgKu is
' printed. Header and footer text come from switch and value cells in column 1 of fgVW, plus the
' shared fields docname, Fußtext and Extra_Headline. This text is handed with the chosen grid to
' FlexPdfCreator, whose Save call is the final step.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid 'für PDF

Partial Public Class Allround_Effektivzinsrechner
    Inherits System.Windows.Forms.Form

#Region "Druckroutinen"


    ''' <summary>
    ''' Each branch runs the same steps in order: footer, optional extra headline, header, grid
    ''' preparation, then PDF creation. Fußzeile, Extra_Headline and Kopfzeile are reset at the
    ''' start of every branch, so text from an earlier export never carries over.
    ''' </summary>
    Private Sub PDF_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDF_Export.Click
        Try
            docname = "Allround - Effektivzins- / Kapitalrechner " & Programmname & "     " & Dateiname

            If Not AER_Abfrage.rb4.Checked Then 'Teilbetrag

                ' Column 1 of rows 14, 15, 13 and 16 acts as a set of switches, and each non-empty
                ' cell adds a line. Every later line is prefixed with vbCr, so an empty row 14
                ' with row 15 set makes the footer start with a line break. Fußtext is always
                ' appended last.
                Fußzeile = ""
                If Convert.ToString(fgVW(14, 1)) <> "" Then Fußzeile = docname 'erst Datum
                If Convert.ToString(fgVW(15, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(2, 1) 'dann Anwender
                If Convert.ToString(fgVW(13, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(11, 1)
                If Convert.ToString(fgVW(16, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(16, 1)
                Fußzeile = Fußzeile + vbCr + Fußtext

                Extra_Headline = ""
                ' The dialog is modal, so the export waits until it closes, and only non-empty
                ' text becomes the extra headline. With Option Strict Off, a Nothing cell compares
                ' as an empty string, so the dialog is skipped.
                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()
                    If ÜbSchrift.Plus_Headline.Text <> "" Then Extra_Headline = ÜbSchrift.Plus_Headline.Text
                End If

                Kopfzeile = ""
                ' A headline that is only whitespace is ignored; without a headline, the header
                ' starts with vbCr. Row 17 switches in the value of row 2 and row 3 switches in
                ' docname.
                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If
                If Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(2, 1)
                If Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile = Kopfzeile & vbCr & docname
                If Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(18, 1)
                If Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(19, 1)
                '+++++++++++++++versuch 13.09.2013
                fgEff.Rows.Fixed = 1.0#
                ' Moves the selection onto the fixed corner cell, away from the data rows.
                fgEff.Select(0, 0, 0, 0) 'kein Select
                ' Rows whose index is a multiple of 40 get "*" in UserData, and all others get
                ' Nothing. With Rows.Fixed = 1 and 95 rows, rows 40 and 80 are marked; row 0 is
                ' never visited.
                Dim row_interval As Integer = 40
                Dim col_interval As Integer
                ' c never reaches Cols.Count, so only column 0 can be marked, and only when
                ' Cols.Fixed is 0.
                col_interval = fgEff.Cols.Count
                For r As Integer = fgEff.Rows.Fixed To fgEff.Rows.Count - 1
                    fgEff.Rows(r).UserData = IIf((r Mod row_interval = 0), "*", Nothing)
                Next r
                For c As Integer = fgEff.Cols.Fixed To fgEff.Cols.Count - 1
                    fgEff.Cols(c).UserData = IIf((c Mod col_interval = 0), "*", Nothing)
                Next c
                Dim pdfdoc As New FlexPdfCreator(fgEff, Kopfzeile, Fußzeile, True)
                pdfdoc.Save(1)
                ' Stops the fgEff export from falling into the Combo6 branches below.
                Exit Sub
            End If

            ' Index 0 prints fgZ, and any other index, including -1 for no selection, prints fgKu.
            If Combo6.SelectedIndex = 0 Then
                'effektive Zinsen
                Fußzeile = ""
                If Convert.ToString(fgVW(14, 1)) <> "" Then Fußzeile = docname 'erst Datum
                If Convert.ToString(fgVW(15, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(2, 1) 'dann Anwender
                If Convert.ToString(fgVW(13, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(11, 1)
                If Convert.ToString(fgVW(16, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(16, 1)
                Fußzeile = Fußzeile + vbCr + Fußtext

                Extra_Headline = ""
                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()
                    If ÜbSchrift.Plus_Headline.Text <> "" Then Extra_Headline = ÜbSchrift.Plus_Headline.Text
                End If

                Kopfzeile = ""
                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If
                If Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(2, 1)
                If Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile = Kopfzeile & vbCr & docname
                If Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(18, 1)
                If Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(19, 1)
                '+++++++++++++++versuch 13.09.2013
                fgZ.Rows.Fixed = 1.0#
                fgZ.Select(0, 0, 0, 0) 'kein Select
                Dim row_interval As Integer = 40
                Dim col_interval As Integer
                col_interval = fgZ.Cols.Count
                For r As Integer = fgZ.Rows.Fixed To fgZ.Rows.Count - 1
                    fgZ.Rows(r).UserData = IIf((r Mod row_interval = 0), "*", Nothing)
                Next r
                For c As Integer = fgZ.Cols.Fixed To fgZ.Cols.Count - 1
                    fgZ.Cols(c).UserData = IIf((c Mod col_interval = 0), "*", Nothing)
                Next c
                Dim pdfdoc As New FlexPdfCreator(fgZ, Kopfzeile, Fußzeile, True)
                pdfdoc.Save(1)
            Else


                'Kapitalaufstellungen 
                Fußzeile = ""
                If Convert.ToString(fgVW(14, 1)) <> "" Then Fußzeile = docname 'erst Datum
                If Convert.ToString(fgVW(15, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(2, 1) 'dann Anwender
                If Convert.ToString(fgVW(13, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(11, 1)
                If Convert.ToString(fgVW(16, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(16, 1)
                Fußzeile = Fußzeile + vbCr + Fußtext

                Extra_Headline = ""
                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()
                    If ÜbSchrift.Plus_Headline.Text <> "" Then Extra_Headline = ÜbSchrift.Plus_Headline.Text
                End If

                Kopfzeile = ""
                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If
                If Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(2, 1)
                If Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile = Kopfzeile & vbCr & docname
                If Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(18, 1)
                If Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(19, 1)

                '+++++++++++++++versuch 13.09.2013
                fgKu.Rows.Fixed = 1.0#
                fgKu.Select(0, 0, 0, 0) 'kein Select
                Dim row_interval As Integer = 40
                Dim col_interval As Integer
                col_interval = fgKu.Cols.Count
                For r As Integer = fgKu.Rows.Fixed To fgKu.Rows.Count - 1
                    fgKu.Rows(r).UserData = IIf((r Mod row_interval = 0), "*", Nothing)
                Next r
                For c As Integer = fgKu.Cols.Fixed To fgKu.Cols.Count - 1
                    fgKu.Cols(c).UserData = IIf((c Mod col_interval = 0), "*", Nothing)
                Next c
                Dim pdfdoc As New FlexPdfCreator(fgKu, Kopfzeile, Fußzeile, True)
                pdfdoc.Save(1)
            End If
        Catch ex As Exception
            ' Any exception from fgVW, the dialog or the PDF step ends here. The UserData and
            ' Rows.Fixed changes already made stay on the grid.
            MsgBox("Fehler: " & ex.Message)
        End Try

    End Sub
#End Region
End Class
