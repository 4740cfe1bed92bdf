Imports C1.Win.C1FlexGrid
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

''' <summary>
''' PDF export of the calculators' result grids ("Pdf-Export"): the grid as displayed (visible rows
''' and columns with their heights, widths, formats and alignment, the fixed cells shaded) with the
''' header lines on top and the footer lines below on every page. The callers build header and
''' footer as lines separated by CR. A new page starts at every row whose UserData is "*" (the
''' callers mark every 40th row); where needed the table is scaled down so that it fits the page
''' width and the rows from one mark to the next fit one page.
''' </summary>
Public Class FlexPdfCreator
    Private ReadOnly fg As C1FlexGrid
    Private ReadOnly Kopf() As String
    Private ReadOnly Fuss() As String
    Private ReadOnly Quer As Boolean

    Shared Sub New()
        If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New Schriften()
    End Sub

    ''' <summary>
    ''' Querformat: the callers pass True with the wide result tables (plans, interest tables) and
    ''' False with the small upright summaries (fgG, Skonto's table), so True gives landscape pages
    ''' and False portrait pages.
    ''' </summary>
    Public Sub New(ByVal grid As C1FlexGrid, ByVal Kopfzeile As String, ByVal Fußzeile As String, ByVal Querformat As Boolean)
        fg = grid
        Kopf = Zeilen(Kopfzeile)
        Fuss = Zeilen(Fußzeile)
        Quer = Querformat
    End Sub

    Private Shared Function Zeilen(ByVal text As String) As String()
        If text = "" Then Return New String() {}
        Return Replace(text, vbCrLf, vbCr).Split(CChar(vbCr), CChar(vbLf))
    End Function

    ''' <summary>
    ''' Asks for the file name and writes the PDF. Kopfzeilen: the callers pass 1 ("Mit Kopfzeile")
    ''' with the tables and 0 with the summaries, whose header row is hidden; it is the number of
    ''' top rows (the table's header row) repeated on each following page. Cancelling the dialog
    ''' writes nothing.
    ''' </summary>
    Public Sub Save(ByVal Kopfzeilen As Integer)
        Dim dlg As New SaveFileDialog()
        dlg.Filter = "PDF-Dateien (*.pdf)|*.pdf"
        dlg.DefaultExt = "pdf"
        If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim spalten() As Integer = {}
        For c As Integer = 0 To fg.Cols.Count - 1
            If fg.Cols(c).Width > 0 Then Anhängen(spalten, c)
        Next
        ' Rows in blocks, one per page; the repeated header rows go in front of every later block.
        Dim wiederholt() As Integer = {}
        Dim blöcke()() As Integer = {New Integer() {}}
        For r As Integer = 0 To fg.Rows.Count - 1
            If fg.Rows(r).Height <= 0 Then Continue For
            If r < Kopfzeilen Then Anhängen(wiederholt, r)
            If Convert.ToString(fg.Rows(r).UserData) = "*" AndAlso blöcke(blöcke.Length - 1).Length > 0 Then
                ReDim Preserve blöcke(blöcke.Length)
                blöcke(blöcke.Length - 1) = CType(wiederholt.Clone(), Integer())
            End If
            Anhängen(blöcke(blöcke.Length - 1), r)
        Next

        Dim doc As New PdfDocument()
        Dim rand As Double = 36
        Dim kopfSchrift As New XFont(fg.Font.Name, 10, XFontStyleEx.Bold)
        Dim fussSchrift As New XFont(fg.Font.Name, 8)
        ' A4 in points.
        Dim seitenBreite As Double = IIf(Quer, 842, 595)
        Dim seitenHöhe As Double = IIf(Quer, 595, 842)
        Dim breite As Double = seitenBreite - 2 * rand
        Dim kopfHöhe As Double = Kopf.Length * 13
        Dim fussHöhe As Double = Fuss.Length * 10
        Dim höhe As Double = seitenHöhe - 2 * rand - kopfHöhe - fussHöhe - 12

        ' Grid pixels (96 per inch) to points, shrunk to fit.
        Dim maß As Double = 0.75
        Dim tabBreite As Double = 0
        For Each c In spalten
            tabBreite += fg.Cols(c).Width
        Next
        tabBreite *= maß
        If tabBreite > breite Then maß *= breite / tabBreite
        For Each b In blöcke
            Dim blockHöhe As Double = 0
            For Each r In b
                blockHöhe += fg.Rows(r).Height
            Next
            blockHöhe *= maß
            If blockHöhe > höhe Then maß *= höhe / blockHöhe
        Next
        Dim schrift As New XFont(fg.Font.Name, fg.Font.SizeInPoints * maß / 0.75 * 0.9)
        Dim fettSchrift As New XFont(fg.Font.Name, fg.Font.SizeInPoints * maß / 0.75 * 0.9, XFontStyleEx.Bold)

        For Each b In blöcke
            Dim seite As PdfPage = doc.AddPage()
            seite.Width = PdfSharp.Drawing.XUnit.FromPoint(seitenBreite)
            seite.Height = PdfSharp.Drawing.XUnit.FromPoint(seitenHöhe)
            Dim gfx As XGraphics = XGraphics.FromPdfPage(seite)
            Try
                Dim y As Double = rand
                For Each z In Kopf
                    gfx.DrawString(z, kopfSchrift, XBrushes.Black, New XRect(rand, y, breite, 13), XStringFormats.TopLeft)
                    y += 13
                Next
                y += 6
                For Each r In b
                    Dim x As Double = rand
                    Dim h As Double = fg.Rows(r).Height * maß
                    For k As Integer = 0 To spalten.Length - 1
                        Dim c As Integer = spalten(k)
                        Dim zelle As New XRect(x, y, fg.Cols(c).Width * maß, h)
                        ' Equal neighbours on a merging row are drawn as one cell, as the grid shows them.
                        While fg.AllowMerging <> AllowMergingEnum.None AndAlso fg.Rows(r).AllowMerging AndAlso k + 1 < spalten.Length AndAlso fg(r, c) IsNot Nothing AndAlso Equals(fg(r, c), fg(r, spalten(k + 1)))
                            k += 1
                            zelle.Width += fg.Cols(spalten(k)).Width * maß
                        End While
                        If r < fg.Rows.Fixed OrElse c < fg.Cols.Fixed Then gfx.DrawRectangle(XBrushes.LightGray, zelle)
                        gfx.DrawRectangle(New XPen(XColors.Gray, 0.5), zelle)
                        Dim ausrichtung As TextAlignEnum = IIf(r < fg.Rows.Fixed, fg.Rows(r).TextAlign, fg.Cols(c).TextAlign)
                        Dim wert As Object = fg(r, c)
                        Dim zustand As XGraphicsState = gfx.Save()
                        gfx.IntersectClip(zelle)
                        gfx.DrawString(Anzeige(wert, fg.Cols(c).Format), CType(IIf(r < fg.Rows.Fixed, fettSchrift, schrift), XFont), XBrushes.Black,
                                       New XRect(x + 2, y, zelle.Width - 4, h), Ausrichten(ausrichtung, wert))
                        gfx.Restore(zustand)
                        x += zelle.Width
                    Next
                    y += h
                Next
                y = seitenHöhe - rand - fussHöhe
                For Each z In Fuss
                    gfx.DrawString(z, fussSchrift, XBrushes.Black, New XRect(rand, y, breite, 10), XStringFormats.TopLeft)
                    y += 10
                Next
            Finally
                gfx.Dispose()
            End Try
        Next
        doc.Save(dlg.FileName)
    End Sub

    Private Shared Sub Anhängen(ByRef liste() As Integer, ByVal wert As Integer)
        ReDim Preserve liste(liste.Length)
        liste(liste.Length - 1) = wert
    End Sub

    ''' <summary>The cell text as the grid shows it: with the column's format, dates as short dates.</summary>
    Private Shared Function Anzeige(ByVal wert As Object, ByVal format As String) As String
        If wert Is Nothing Then Return ""
        If format <> "" AndAlso TypeOf wert Is IFormattable Then Return CType(wert, IFormattable).ToString(format, Nothing)
        If TypeOf wert Is Date Then Return CDate(wert).ToString("d")
        Return Convert.ToString(wert)
    End Function

    ''' <summary>General alignment puts numbers and dates on the right and text on the left.</summary>
    Private Shared Function Ausrichten(ByVal a As TextAlignEnum, ByVal wert As Object) As XStringFormat
        Select Case a
            Case TextAlignEnum.LeftCenter : Return XStringFormats.CenterLeft
            Case TextAlignEnum.CenterCenter : Return XStringFormats.Center
            Case TextAlignEnum.RightCenter : Return XStringFormats.CenterRight
        End Select
        If wert IsNot Nothing AndAlso Not TypeOf wert Is String AndAlso (IsNumeric(wert) OrElse TypeOf wert Is Date) Then Return XStringFormats.CenterRight
        Return XStringFormats.CenterLeft
    End Function

    ''' <summary>
    ''' Fonts for the PDF: every family maps to one sans-serif font file (Arial under Windows,
    ''' DejaVu Sans from Debian's fonts-dejavu-core elsewhere), in regular or bold.
    ''' </summary>
    Private Class Schriften
        Implements IFontResolver

        Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(CStr(IIf(bold, "Fett", "Normal")))
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Dim fett As Boolean = faceName = "Fett"
            Dim windows As String = Environment.GetFolderPath(Environment.SpecialFolder.Fonts)
            For Each datei In {System.IO.Path.Combine(windows, CStr(IIf(fett, "arialbd.ttf", "arial.ttf"))),
                               CStr(IIf(fett, "/usr/share/fonts/truetype/dejavu/DejaVuSans-Bold.ttf", "/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf"))}
                If System.IO.File.Exists(datei) Then Return System.IO.File.ReadAllBytes(datei)
            Next
            Throw New System.IO.FileNotFoundException("Keine Schriftdatei für den PDF-Export gefunden.")
        End Function
    End Class
End Class
