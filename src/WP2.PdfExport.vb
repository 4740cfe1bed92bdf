' Exports one of five grids to PDF, chosen by the Combo5 selection. Each branch builds footer text
' (Fußzeile) and header text (Kopfzeile) from flag and value cells in column 1 of fgVW. If row 22
' asks for it, the ÜbSchrift dialog supplies an extra headline. The branch then puts "*" markers
' in the grid's row and column UserData and passes the grid and both texts to FlexPdfCreator,
' whose Save call writes the output. Branches 0 to 3 differ only in the grid they use, while
' branch 4 passes False and calls Save(0). docname, Fußzeile, Kopfzeile and Extra_Headline are not
' local, so their last values stay in the class after each click.
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports C1.Win.C1Input
Imports C1.C1Excel
Imports C1.C1Pdf

Partial Public Class WP2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The branch depends only on Combo5.SelectedIndex. An index outside 0 to 4, such as -1 when
    ''' nothing is selected, matches no ElseIf, so nothing is exported and no dialog opens.
    ''' </summary>
    Private Sub PDF_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDF_Export.Click

        'PDF-Drucken
        Try
            ' docname is built before any branch because both the footer and the header can
            ' include it. Five spaces separate the program part from the file name.
            docname = Modulname & Programmname & "     " & Dateiname

            If Combo5.SelectedIndex = 0 Then
                ' Reset on every click because Fußzeile is not local and would otherwise keep the
                ' text of the previous export.
                Fußzeile = ""

                ' A flag cell switches a footer part on when it holds any non-empty text.
                ' Convert.ToString turns an empty cell (Nothing) into an empty string, so the
                ' comparison works. The order of the checks sets the line order: docname,
                ' fgVW(2,1), fgVW(11,1), fgVW(16,1), then Fußtext.
                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If

                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    ' Flag and value sit in different rows here: row 15 enables the text of row 2,
                    ' and row 13 enables row 11, while row 16 is both flag and text. Parts are
                    ' joined with Chr(13). If row 14 is empty the footer starts with Chr(13); for
                    ' example, only row 15 set gives Chr(13) & fgVW(2,1) & Chr(13) & Fußtext.
                    Fußzeile = Fußzeile + Chr(13) + fgVW(2, 1)
                End If

                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(11, 1)
                End If

                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(16, 1)
                End If

                ' Fußtext is appended without a condition, so the footer ends with Chr(13) &
                ' Fußtext even when no flag is set.
                Fußzeile = Fußzeile + Chr(13) + Fußtext


                'Abfrage_PDF_Druck_Überschrift
                Extra_Headline = ""

                ' The headline dialog opens only when row 22 holds "1". ShowDialog blocks until
                ' the dialog closes, and the text box is read afterwards no matter how the dialog
                ' was closed.
                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()

                    ' The text is stored as typed. Text made only of spaces is kept in
                    ' Extra_Headline but dropped by the Trim test below.
                    If ÜbSchrift.Plus_Headline.Text <> "" Then
                        Extra_Headline = ÜbSchrift.Plus_Headline.Text
                    End If
                End If

                Kopfzeile = ""

                ' Unlike the footer, the header has no fixed part. With no headline and none of
                ' rows 17, 3, 18 or 19 set, Kopfzeile stays empty. A headline, when present, is
                ' the first line; otherwise the header begins with Chr(13).
                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If

                ' Row 17 enables the text of row 2 and row 3 enables docname, while rows 18 and 19
                ' supply their own text, following the same pattern as the footer.
                If Convert.ToString(fgVW(17, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(2, 1)
                End If
                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + docname
                End If
                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(18, 1)
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(19, 1)
                End If

                'Ausgabe_Fixe_Zeile
                fgK.Rows.Fixed = 1

                ' Rows.Fixed = 1 above changes the grid itself and is not reset after the export.
                ' Select(0, 0, 0, 0) sets the selection to the single top-left cell.
                fgK.Select(0, 0, 0, 0)

                'Ausgabe_Punkt_Zeile
                Dim irowK As Integer
                Dim icolK As Integer
                Dim icolsK As Integer
                Dim PDF_Zellen As Integer

                ' Interval for the row markers below, set to 40 separately in each branch.
                PDF_Zellen = 40

                'Ausgabe_Punkt_Zeile
                icolsK = fgK.Cols.Count

                For irowK = fgK.Rows.Fixed To fgK.Rows.Count - 1
                    ' Loops from the first non-fixed row, 1, to the last. A row gets "*" when its
                    ' index is a multiple of 40 and Nothing otherwise; for example, with 100 rows
                    ' only rows 40 and 80 are marked. IIf evaluates both arms, which causes no
                    ' side effect here because both are constants.
                    fgK.Rows(irowK).UserData = IIf(irowK Mod PDF_Zellen = 0, "*", Nothing)
                Next
                For icolK = fgK.Cols.Fixed To fgK.Cols.Count - 1
                    ' icolK runs from Cols.Fixed to Count - 1, so it stays below icolsK and icolK
                    ' Mod icolsK equals icolK. As a result only column 0 can get "*", and only
                    ' when the grid has no fixed columns. Example: 6 columns, none fixed, gives
                    ' "*" on column 0 and Nothing on columns 1 to 5.
                    fgK.Cols(icolK).UserData = IIf(icolK Mod icolsK = 0, "*", Nothing)
                Next

                ' The grid, the header, the footer and True go to FlexPdfCreator, and Save(1) then
                ' writes the output. Each branch declares its own EffKreis and PDF_Zellen inside
                ' its block, so the repeated names do not clash.
                Dim EffKreis As New FlexPdfCreator(fgK, Kopfzeile, Fußzeile, True)
                'Mit Kopfzeile
                EffKreis.Save(1)

            ElseIf Combo5.SelectedIndex = 1 Then
                ' Same steps as branch 0, applied to fg instead of fgK. Any change to the footer,
                ' header or marker rules has to be repeated in all five branches.
                Fußzeile = ""

                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If

                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(2, 1)
                End If

                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(11, 1)
                End If

                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(16, 1)
                End If

                Fußzeile = Fußzeile + Chr(13) + Fußtext


                'Abfrage_PDF_Druck_Überschrift
                Extra_Headline = ""

                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()

                    If ÜbSchrift.Plus_Headline.Text <> "" Then
                        Extra_Headline = ÜbSchrift.Plus_Headline.Text
                    End If
                End If

                Kopfzeile = ""

                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If

                If Convert.ToString(fgVW(17, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(2, 1)
                End If
                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + docname
                End If
                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(18, 1)
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(19, 1)
                End If

                'Ausgabe_Fixe_Zeile
                fg.Rows.Fixed = 1

                fg.Select(0, 0, 0, 0)

                'Ausgabe_Punkt_Zeile
                Dim irow As Integer
                Dim icol As Integer
                Dim icols As Integer
                Dim PDF_Zellen As Integer

                PDF_Zellen = 40

                'Ausgabe_Punkt_Zeile
                icols = fg.Cols.Count

                For irow = fg.Rows.Fixed To fg.Rows.Count - 1
                    fg.Rows(irow).UserData = IIf(irow Mod PDF_Zellen = 0, "*", Nothing)
                Next
                For icol = fg.Cols.Fixed To fg.Cols.Count - 1
                    fg.Cols(icol).UserData = IIf(icol Mod icols = 0, "*", Nothing)
                Next

                ' Uses the same arguments and Save(1) as branch 0; only the grid differs.
                Dim EffKreis As New FlexPdfCreator(fg, Kopfzeile, Fußzeile, True)
                'Mit Kopfzeile
                EffKreis.Save(1)

            ElseIf Combo5.SelectedIndex = 2 Then

                ' Index 2 repeats the same build and marking for fgJ.
                Fußzeile = ""

                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If

                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(2, 1)
                End If

                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(11, 1)
                End If

                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(16, 1)
                End If

                Fußzeile = Fußzeile + Chr(13) + Fußtext


                'Abfrage_PDF_Druck_Überschrift
                Extra_Headline = ""

                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()

                    If ÜbSchrift.Plus_Headline.Text <> "" Then
                        Extra_Headline = ÜbSchrift.Plus_Headline.Text
                    End If
                End If

                Kopfzeile = ""

                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If

                If Convert.ToString(fgVW(17, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(2, 1)
                End If
                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + docname
                End If
                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(18, 1)
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(19, 1)
                End If

                'Ausgabe_Fixe_Zeile
                fgJ.Rows.Fixed = 1

                fgJ.Select(0, 0, 0, 0)

                'Ausgabe_Punkt_Zeile
                Dim irowJ As Integer
                Dim icolJ As Integer
                Dim icolsJ As Integer
                Dim PDF_Zellen As Integer

                PDF_Zellen = 40

                'Ausgabe_Punkt_Zeile
                icolsJ = fgJ.Cols.Count

                For irowJ = fgJ.Rows.Fixed To fgJ.Rows.Count - 1
                    fgJ.Rows(irowJ).UserData = IIf(irowJ Mod PDF_Zellen = 0, "*", Nothing)
                Next
                For icolJ = fgJ.Cols.Fixed To fgJ.Cols.Count - 1
                    fgJ.Cols(icolJ).UserData = IIf(icolJ Mod icolsJ = 0, "*", Nothing)
                Next

                ' Uses the same call as branches 0 and 1, with fgJ as the grid.
                Dim EffKreis As New FlexPdfCreator(fgJ, Kopfzeile, Fußzeile, True)
                'Mit Kopfzeile
                EffKreis.Save(1)

            ElseIf Combo5.SelectedIndex = 3 Then

                ' Index 3 applies the same rules to fgEffzins.
                Fußzeile = ""

                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If

                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(2, 1)
                End If

                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(11, 1)
                End If

                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(16, 1)
                End If

                Fußzeile = Fußzeile + Chr(13) + Fußtext


                'Abfrage_PDF_Druck_Überschrift
                Extra_Headline = ""

                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()

                    If ÜbSchrift.Plus_Headline.Text <> "" Then
                        Extra_Headline = ÜbSchrift.Plus_Headline.Text
                    End If
                End If

                Kopfzeile = ""

                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If

                If Convert.ToString(fgVW(17, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(2, 1)
                End If
                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + docname
                End If
                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(18, 1)
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(19, 1)
                End If

                'Ausgabe_Fixe_Zeile
                fgEffzins.Rows.Fixed = 1

                fgEffzins.Select(0, 0, 0, 0)

                'Ausgabe_Punkt_Zeile
                Dim irowEffzins As Integer
                Dim icolEffzins As Integer
                Dim icolsEffzins As Integer
                Dim PDF_Zellen As Integer

                PDF_Zellen = 40

                'Ausgabe_Punkt_Zeile
                icolsEffzins = fgEffzins.Cols.Count

                For irowEffzins = fgEffzins.Rows.Fixed To fgEffzins.Rows.Count - 1
                    fgEffzins.Rows(irowEffzins).UserData = IIf(irowEffzins Mod PDF_Zellen = 0, "*", Nothing)
                Next
                For icolEffzins = fgEffzins.Cols.Fixed To fgEffzins.Cols.Count - 1
                    fgEffzins.Cols(icolEffzins).UserData = IIf(icolEffzins Mod icolsEffzins = 0, "*", Nothing)
                Next

                Dim EffKreis As New FlexPdfCreator(fgEffzins, Kopfzeile, Fußzeile, True)
                'Mit Kopfzeile
                EffKreis.Save(1)

            ElseIf Combo5.SelectedIndex = 4 Then

                ' Index 4 builds the footer, header and markers with the same rules; only the
                ' export call below differs.
                Fußzeile = ""

                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If

                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(2, 1)
                End If

                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(11, 1)
                End If

                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + Chr(13) + fgVW(16, 1)
                End If

                Fußzeile = Fußzeile + Chr(13) + Fußtext


                'Abfrage_PDF_Druck_Überschrift
                Extra_Headline = ""

                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()

                    If ÜbSchrift.Plus_Headline.Text <> "" Then
                        Extra_Headline = ÜbSchrift.Plus_Headline.Text
                    End If
                End If

                Kopfzeile = ""

                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If

                If Convert.ToString(fgVW(17, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(2, 1)
                End If
                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + docname
                End If
                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(18, 1)
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + Chr(13) + fgVW(19, 1)
                End If

                'Ausgabe_Fixe_Zeile
                fgG.Rows.Fixed = 1

                fgG.Select(0, 0, 0, 0)

                'Ausgabe_Punkt_Zeile
                Dim irowG As Integer
                Dim icolG As Integer
                Dim icolsG As Integer
                Dim PDF_Zellen As Integer

                PDF_Zellen = 40

                'Ausgabe_Punkt_Zeile
                icolsG = fgG.Cols.Count

                For irowG = fgG.Rows.Fixed To fgG.Rows.Count - 1
                    fgG.Rows(irowG).UserData = IIf(irowG Mod PDF_Zellen = 0, "*", Nothing)
                Next
                For icolG = fgG.Cols.Fixed To fgG.Cols.Count - 1
                    fgG.Cols(icolG).UserData = IIf(icolG Mod icolsG = 0, "*", Nothing)
                Next

                ' Only this branch passes False to FlexPdfCreator and calls Save(0) instead of
                ' Save(1). Kopfzeile is still built and passed in the same way.
                Dim EffKreis As New FlexPdfCreator(fgG, Kopfzeile, Fußzeile, False)
                EffKreis.Save(0)

            End If


        Catch ex As Exception
            ' Any exception from text building, the dialog or the export ends here and is shown
            ' only as a message box prefixed with "Fehler: ". It is not rethrown, so changes
            ' already made, such as Rows.Fixed and the UserData markers, remain.
            MsgBox("Fehler: " & ex.Message)
        End Try


    End Sub
End Class
