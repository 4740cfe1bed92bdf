' Stand-in for ComponentOne's FlexGrid control, written for this program from its callers.
' This part prints the grid through the PrintDocument and PrintPreviewDialog that stay on the grid:
' column widths as set, hidden rows and columns left out, fixed rows and columns repeated on every
' page, and header and footer on every page (lines split at CR or LF, Tab splits a line into left,
' centre and right, {0} and {1} are the page number and the page count).
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace C1.Win.C1FlexGrid

    Partial Public Class C1FlexGrid
        Private _printHooked As Boolean
        Private _printHeader, _printFooter As String
        Private _printPages As List(Of Integer()())
        Private _printPage As Integer

        Public Function PrintGrid(docName As String, flags As PrintGridFlags, header As String, footer As String) As Boolean
            FinishEdit()
            Dim doc = PrintParameters.PrintDocument
            doc.DocumentName = docName
            _printHeader = If(header, "") : _printFooter = If(footer, "")
            If Not _printHooked Then
                AddHandler doc.BeginPrint, AddressOf PrintBegin
                AddHandler doc.PrintPage, AddressOf PrintOnePage
                _printHooked = True
            End If
            If (flags And PrintGridFlags.ShowPreviewDialog) <> 0 Then
                Dim dlg = PrintParameters.PrintPreviewDialog
                dlg.Document = doc
                dlg.ShowDialog()
            ElseIf (flags And PrintGridFlags.ShowPrintDialog) <> 0 Then
                Using pd As New PrintDialog()
                    pd.Document = doc
                    If pd.ShowDialog() <> DialogResult.OK Then Return False
                End Using
                doc.Print()
            Else
                doc.Print()
            End If
            Return True
        End Function

        Private Shared Function SplitLines(text As String) As String()
            Return text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
        End Function

        Private Function BandHeight(text As String, font As Font) As Integer
            If text.Length = 0 Then Return 0
            Return SplitLines(text).Length * font.Height + 10
        End Function

        Private Sub PrintBegin(sender As Object, e As PrintEventArgs)
            _printPages = Nothing
            _printPage = 0
        End Sub

        ''' <summary>Splits the visible rows and columns into pages: each page is {rows, cols} of scrollable indices.</summary>
        Private Function Paginate(bounds As Rectangle) As List(Of Integer()())
            Dim font = PrintParameters.HeaderFont
            Dim fixedRows = Enumerable.Range(0, FixedRowCount()).Where(Function(r) _rows(r).Height > 0).ToList()
            Dim fixedCols = Enumerable.Range(0, FixedColCount()).Where(Function(c) _cols(c).Width > 0).ToList()
            Dim availH = bounds.Height - BandHeight(_printHeader, font) - BandHeight(_printFooter, font) - fixedRows.Sum(Function(r) _rows(r).Height)
            Dim availW = bounds.Width - fixedCols.Sum(Function(c) _cols(c).Width)
            Dim rowChunks = Chunk(Enumerable.Range(FixedRowCount(), _rows.Count - FixedRowCount()).Where(Function(r) _rows(r).Height > 0), Function(r) _rows(r).Height, availH)
            Dim colChunks = Chunk(Enumerable.Range(FixedColCount(), _cols.Count - FixedColCount()).Where(Function(c) _cols(c).Width > 0), Function(c) _cols(c).Width, availW)
            Dim pages As New List(Of Integer()())
            For Each rc In rowChunks
                For Each cc In colChunks
                    pages.Add({rc, cc})
                Next
            Next
            Return pages
        End Function

        ''' <summary>Groups indices so each group's sizes fit in the space (at least one per group; one empty group when none).</summary>
        Private Shared Function Chunk(items As IEnumerable(Of Integer), size As Func(Of Integer, Integer), space As Integer) As List(Of Integer())
            Dim result As New List(Of Integer()), current As New List(Of Integer), used = 0
            For Each i In items
                If current.Count > 0 AndAlso used + size(i) > space Then result.Add(current.ToArray()) : current.Clear() : used = 0
                current.Add(i) : used += size(i)
            Next
            If current.Count > 0 OrElse result.Count = 0 Then result.Add(current.ToArray())
            Return result
        End Function

        Private Sub PrintOnePage(sender As Object, e As PrintPageEventArgs)
            Dim bounds = e.MarginBounds
            ' Margins reaching past the drawn page (Mono draws landscape preview pages upright) are put
            ' inside what is drawn.
            Dim drawn = e.Graphics.VisibleClipBounds
            If bounds.Right > drawn.Right + 1 OrElse bounds.Bottom > drawn.Bottom + 1 Then
                Dim m = e.PageSettings.Margins
                bounds = New Rectangle(m.Left, m.Top, CInt(drawn.Width) - m.Left - m.Right, CInt(drawn.Height) - m.Top - m.Bottom)
            End If
            If _printPages Is Nothing Then _printPages = Paginate(bounds) : _printPage = 0
            Dim font = PrintParameters.HeaderFont
            Dim page = _printPages(_printPage)
            Dim pageText = Function(t As String) t.Replace("{0}", CStr(_printPage + 1)).Replace("{1}", CStr(_printPages.Count))
            Dim headerH = BandHeight(_printHeader, font)
            If headerH > 0 Then DrawBand(e.Graphics, pageText(_printHeader), font, bounds.X, bounds.Y, bounds.Width)
            Dim footerH = BandHeight(_printFooter, font)
            If footerH > 0 Then DrawBand(e.Graphics, pageText(_printFooter), font, bounds.X, bounds.Bottom - footerH + 10, bounds.Width)
            Dim rows As New List(Of Integer()), y = 0
            For r = 0 To FixedRowCount() - 1
                If _rows(r).Height > 0 Then rows.Add({r, y, _rows(r).Height}) : y += _rows(r).Height
            Next
            For Each r In page(0)
                rows.Add({r, y, _rows(r).Height}) : y += _rows(r).Height
            Next
            Dim cols As New List(Of Integer()), x = 0
            For c = 0 To FixedColCount() - 1
                If _cols(c).Width > 0 Then cols.Add({c, x, _cols(c).Width}) : x += _cols(c).Width
            Next
            For Each c In page(1)
                cols.Add({c, x, _cols(c).Width}) : x += _cols(c).Width
            Next
            PaintCells(e.Graphics, rows, cols, New Point(bounds.X, bounds.Y + headerH), False)
            _printPage += 1
            e.HasMorePages = _printPage < _printPages.Count
            If Not e.HasMorePages Then _printPages = Nothing
        End Sub

        ''' <summary>Draws header or footer lines; Tab splits a line into left, centre and right parts.</summary>
        Private Shared Sub DrawBand(g As Graphics, text As String, font As Font, x As Integer, y As Integer, width As Integer)
            For Each line In SplitLines(text)
                Dim parts = line.Split(ControlChars.Tab)
                Dim aligns = {StringAlignment.Near, StringAlignment.Center, StringAlignment.Far}
                For i = 0 To Math.Min(parts.Length, 3) - 1
                    Using sf As New StringFormat() With {.Alignment = aligns(i), .FormatFlags = StringFormatFlags.NoWrap}
                        g.DrawString(parts(i), font, Brushes.Black, New RectangleF(x, y, width, font.Height), sf)
                    End Using
                Next
                y += font.Height
            Next
        End Sub
    End Class

End Namespace
