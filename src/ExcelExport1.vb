Imports C1.Win.C1FlexGrid
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

''' <summary>
''' Excel export of the calculators' result grids: "Excel-Export" on every calculator's toolbar.
''' </summary>
Module ExcelExport1

    ''' <summary>
    ''' Writes the grid as displayed (visible rows and columns, header rows in bold, numbers with the
    ''' column's format, dates as dates) to the workbook Speicherort. The globals Kopfzeile and
    ''' Fußzeile, which the callers build with Excel's header/footer codes (&amp;L, &amp;R, &amp;D,
    ''' &amp;P, &amp;N), become the sheet's page header and footer. Then the workbook is opened; where
    ''' no program opens it, a message tells where it was saved. Every caller passes True but
    ''' Skonto, and nothing in them shows what that switches, so the sheet is written the same either way.
    ''' </summary>
    Public Sub Excel_Export(ByVal fg As C1FlexGrid, ByVal Speicherort As String, ByVal Wahl As Boolean)
        Dim book As New HSSFWorkbook()
        Dim sheet As ISheet = book.CreateSheet("Tabelle1")
        Dim fett As IFont = book.CreateFont()
        fett.IsBold = True
        Dim formate() As String = {}
        Dim stile() As ICellStyle = {}
        Dim z As Integer = 0
        For r As Integer = 0 To fg.Rows.Count - 1
            If fg.Rows(r).Height = 0 Then Continue For
            Dim zeile As IRow = sheet.CreateRow(z)
            Dim s As Integer = 0
            For c As Integer = 0 To fg.Cols.Count - 1
                If fg.Cols(c).Width = 0 Then Continue For
                If z = 0 Then sheet.SetColumnWidth(s, Math.Min(255 * 256, fg.Cols(c).Width * 256 \ 7))
                Dim wert As Object = fg(r, c)
                Dim zelle As ICell = zeile.CreateCell(s)
                Dim format As String = ""
                If r < fg.Rows.Fixed Then
                    If wert IsNot Nothing Then zelle.SetCellValue(Convert.ToString(wert))
                    format = "fett"
                ElseIf TypeOf wert Is Date Then
                    zelle.SetCellValue(CDate(wert))
                    format = "dd.mm.yyyy"
                ElseIf wert IsNot Nothing AndAlso Not TypeOf wert Is String AndAlso IsNumeric(wert) Then
                    zelle.SetCellValue(CDbl(wert))
                    format = fg.Cols(c).Format
                    ' Only the custom number formats (such as "##,##0.00") read the same in Excel.
                    If format Is Nothing OrElse format.IndexOfAny("0#".ToCharArray()) < 0 Then format = ""
                ElseIf wert IsNot Nothing Then
                    zelle.SetCellValue(Convert.ToString(wert))
                End If
                If format <> "" Then
                    Dim stilNummer As Integer
                    For stilNummer = 0 To formate.Length - 1
                        If formate(stilNummer) = format Then Exit For
                    Next
                    If stilNummer = formate.Length Then
                        Dim stil As ICellStyle = book.CreateCellStyle()
                        If format = "fett" Then stil.SetFont(fett) Else stil.DataFormat = book.CreateDataFormat().GetFormat(format)
                        ReDim Preserve formate(stilNummer), stile(stilNummer)
                        formate(stilNummer) = format
                        stile(stilNummer) = stil
                    End If
                    zelle.CellStyle = stile(stilNummer)
                End If
                s += 1
            Next
            z += 1
        Next
        Kopfteile(sheet.Header, Kopfzeile)
        Kopfteile(sheet.Footer, Fußzeile)
        Dim datei As New IO.FileStream(Speicherort, IO.FileMode.Create)
        Try
            book.Write(datei)
        Finally
            datei.Dispose()
        End Try
        Try
            Process.Start(Speicherort)
        Catch
            MsgBox("Die Excel-Datei wurde gespeichert unter:" & Chr(13) & Speicherort, MsgBoxStyle.Information, "Excel-Export")
        End Try
    End Sub

    ''' <summary>
    ''' Puts a header/footer text in Excel's code into its left, centre and right parts: &amp;L, &amp;C
    ''' and &amp;R switch the part (text before any of them is centred), the other codes stay in the
    ''' text. Line breaks, which the callers write as CR, are stored as Excel's LF.
    ''' </summary>
    Private Sub Kopfteile(ByVal hf As IHeaderFooter, ByVal text As String)
        Dim teile() As String = {"", "", ""}
        Dim teil As Integer = 1
        text = Replace(Replace(text, vbCrLf, vbLf), vbCr, vbLf)
        ' Replace gives Nothing for an empty text.
        If text Is Nothing Then text = ""
        Dim i As Integer = 0
        While i < text.Length
            Dim code As Integer = -1
            If text(i) = "&"c AndAlso i + 1 < text.Length Then code = "LCR".IndexOf(text(i + 1))
            If code >= 0 Then
                teil = code
                i += 2
            Else
                ' "&&" (a literal ampersand) and the other codes are copied as they are.
                Dim n As Integer = IIf(text(i) = "&"c AndAlso i + 1 < text.Length, 2, 1)
                teile(teil) &= text.Substring(i, n)
                i += n
            End If
        End While
        ' NPOI fails on an empty part, so empty parts are left unset.
        If teile(0) <> "" Then hf.Left = teile(0)
        If teile(1) <> "" Then hf.Center = teile(1)
        If teile(2) <> "" Then hf.Right = teile(2)
    End Sub
End Module
