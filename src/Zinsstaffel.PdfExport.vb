' Exports one of three result grids to PDF, choosing the grid from the selection index of Combo8:
' below 4 picks fgErg, exactly 4 picks fgEffzins, and 5 picks fgK; any other index does nothing.
' Each branch builds a footer and a header from flag and text cells in column 1 of fgVW, may ask
' the ÜbSchrift dialog for an extra headline, then tags the grid's rows and columns through
' UserData. It then passes the grid and both strings to FlexPdfCreator and calls Save(1). Any
' exception raised along the way ends in a message box and is not passed on.
Partial Public Class Zinsstaffel
    Inherits System.Windows.Forms.Form

    Private Sub PDF_Export_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PDF_Export.Click
        Try
            ' Five spaces separate the program name from the file name; docname can appear in both
            ' the footer and the header.
            docname = "Zinsstaffelrechner " & Programmname & "     " & Dateiname
            If Combo8.SelectedIndex < 4 Then
                Fußzeile = ""
                ' Row 14 of fgVW is a flag: when it is non-empty, the footer starts with docname
                ' instead of staying empty.
                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If
                ' Rows 15 and 13 are flags that add the text of rows 2 and 11. Row 16 is both the
                ' flag and the text it adds. Each part is put on its own line with vbCr.
                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + vbCr + fgVW(2, 1)
                End If
                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + vbCr + fgVW(11, 1)
                End If
                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + vbCr + fgVW(16, 1)
                End If
                ' Fußtext is appended even when no flag is set, so the footer always ends with it.
                Fußzeile = Fußzeile + vbCr + Fußtext
                Extra_Headline = ""
                ' The dialog opens only when the cell holds exactly "1". Its text is kept only if
                ' it is non-empty, and the header uses it only if it is more than whitespace.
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
                ' Row 17 adds the row 2 text, row 3 adds docname, and rows 18 and 19 add their own
                ' text. The order of these checks is the order of the lines in the header.
                If Convert.ToString(fgVW(17, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + vbCr + fgVW(2, 1)
                End If
                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + vbCr + docname
                End If
                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + vbCr + fgVW(18, 1)
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + vbCr + fgVW(19, 1)
                End If
                ' Row 0 becomes the single fixed row, so the tagging loop below starts at row 1
                ' and never tags it.
                fgErg.Rows.Fixed = 1
                fgErg.Select(0, 0, 0, 0)
                Dim Row, Column As Integer
                Dim rowStep, colStep As Integer
                rowStep = 40
                ' Because colStep equals Cols.Count, Column Mod colStep is zero only for column 0.
                ' That column is reached only when Cols.Fixed is 0, so it is the only column that
                ' can get "*".
                colStep = fgErg.Cols.Count
                For Row = fgErg.Rows.Fixed To fgErg.Rows.Count - 1
                    ' With rowStep 40, rows 40, 80, 120 and so on get "*". Every other data row
                    ' has its UserData cleared to Nothing, which removes any tag left by an
                    ' earlier export.
                    fgErg.Rows(Row).UserData = IIf(Row Mod rowStep = 0, "*", Nothing)
                Next
                For Column = fgErg.Cols.Fixed To fgErg.Cols.Count - 1
                    fgErg.Cols(Column).UserData = IIf(Column Mod colStep = 0, "*", Nothing)
                Next
                ' The third argument passes True to FlexPdfCreator, in the same way in all three
                ' branches.
                Dim fpc As New FlexPdfCreator(fgErg, Kopfzeile, Fußzeile, True)
                fpc.Save(1)
            ElseIf Combo8.SelectedIndex = 4 Then
                Fußzeile = ""
                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If
                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + vbCr + fgVW(2, 1)
                End If
                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + vbCr + fgVW(11, 1)
                End If
                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + vbCr + fgVW(16, 1)
                End If
                Fußzeile = Fußzeile + vbCr + Fußtext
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
                    Kopfzeile = Kopfzeile + vbCr + fgVW(2, 1)
                End If
                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + vbCr + docname
                End If
                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + vbCr + fgVW(18, 1)
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + vbCr + fgVW(19, 1)
                End If
                fgEffzins.Rows.Fixed = 1
                fgEffzins.Select(0, 0, 0, 0)
                Dim Row, Column As Integer
                Dim rowStep, colStep As Integer
                rowStep = 40
                colStep = fgEffzins.Cols.Count
                For Row = fgEffzins.Rows.Fixed To fgEffzins.Rows.Count - 1
                    fgEffzins.Rows(Row).UserData = IIf(Row Mod rowStep = 0, "*", Nothing)
                Next
                For Column = fgEffzins.Cols.Fixed To fgEffzins.Cols.Count - 1
                    fgEffzins.Cols(Column).UserData = IIf(Column Mod colStep = 0, "*", Nothing)
                Next
                Dim fpc As New FlexPdfCreator(fgEffzins, Kopfzeile, Fußzeile, True)
                fpc.Save(1)
            ElseIf Combo8.SelectedIndex = 5 Then
                ' The counter starts at 1, so the 39th row with a height above zero raises it to
                ' 40.
                Dim i As Integer = 1
                Fußzeile = ""
                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If
                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + vbCr + fgVW(2, 1)
                End If
                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + vbCr + fgVW(11, 1)
                End If
                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + vbCr + fgVW(16, 1)
                End If
                Fußzeile = Fußzeile + vbCr + Fußtext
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
                    Kopfzeile = Kopfzeile + vbCr + fgVW(2, 1)
                End If
                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + vbCr + docname
                End If
                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + vbCr + fgVW(18, 1)
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + vbCr + fgVW(19, 1)
                End If
                fgK.Rows.Fixed = 1
                fgK.Select(0, 0, 0, 0)
                Dim Row, Column As Integer
                Dim rowStep, colStep As Integer
                rowStep = 40
                colStep = fgK.Cols.Count
                For Row = fgK.Rows.Fixed To fgK.Rows.Count - 1
                    If fgK.Rows(Row).Height > 0 Then i += 1
                    ' The tag depends on the count of visible rows, not on the row index. Example:
                    ' if row 45 is the 39th visible row, i becomes 40 and row 45 gets "*". A
                    ' hidden row that follows keeps i at 40, so it gets "*" as well.
                    fgK.Rows(Row).UserData = IIf(i Mod rowStep = 0, "*", Nothing)
                Next
                For Column = fgK.Cols.Fixed To fgK.Cols.Count - 1
                    fgK.Cols(Column).UserData = IIf(Column Mod colStep = 0, "*", Nothing)
                Next
                Dim fpc As New FlexPdfCreator(fgK, Kopfzeile, Fußzeile, True)
                fpc.Save(1)
            End If
        Catch ex As Exception
            ' The message shows only the exception text after "Fehler: ", and the handler then
            ' returns normally.
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

End Class
