Imports C1.Win.C1FlexGrid

''' <summary>
''' Program-wide state shared by the calculators: the settings grid, the data folder, the texts
''' for window titles, headers and footers, and small helper routines.
''' </summary>
Module Module1
    ' Per-user data folder; Form1_Load creates it and copies VerwAQX and VerwPKT into it.
    Public appdatapath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Geldanlagen"
    ' Tax table (Ab Jahr, Freibetrag, Grundtarif/Splitting, verbrauchter Freibetrag, Steuersatz %).
    Public dateiVerwaltung_Steuern As String = appdatapath & "\VerwPKT"
    ' Settings (Verwaltung): column 1 of rows 1-3 and 11-22 of fgVW.
    Public dateiVerwaltung As String = appdatapath & "\VerwAQX"
    Public fgVW As New C1FlexGrid
    ' Inflation's leeren reloads this copy of the tax table.
    Public fgV As New C1FlexGrid

    Public Programmname As String = " - Geldanlagen"
    Public Modulname As String = ""
    Public docname As String = ""
    Public Kopfzeile As String = ""
    Public Fußzeile As String = ""
    Public Fußtext As String = "Geldanlagen"
    Public Extra_Headline As String = ""
    Public Excel_Speicherort As String = appdatapath & "\Excel_Export.xls"
    ' Record length of Barwert's and Zinsstaffel's note files (OpenMode.Random), the largest
    ' allowed, so a long note fits in record 1. Their save and open must use the same value.
    Public Const Notizsatzlänge As Integer = 32767

    Public abbrech As Boolean
    Public existiert As Boolean
    Public mindate, maxdate As Date

    ''' <summary>
    ''' Loads the settings grid fgVW from the data folder. A missing file leaves empty settings,
    ''' so every reader falls back to its own default.
    ''' </summary>
    Public Sub Verwaltungladen()
        Try
            fgVW.LoadGrid(dateiVerwaltung, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
        Catch
        End Try
        If fgVW.Rows.Count < 23 Then fgVW.Rows.Count = 23
        If fgVW.Cols.Count < 2 Then fgVW.Cols.Count = 2
    End Sub

    ''' <summary>
    ''' Rounds Wert in place to Stellen decimals, halves away from zero.
    ''' </summary>
    Public Sub runden(ByRef Wert As Object, ByVal Stellen As Integer)
        Wert = Math.Round(CDbl(Wert), Stellen, MidpointRounding.AwayFromZero)
    End Sub

    ''' <summary>
    ''' Interest days from Datum1 to Datum2 with 30-day months and a 360-day year (PAngV): the
    ''' 31st and the last day of February count as the 30th. Negative when Datum2 comes first.
    ''' </summary>
    Public Sub ZinstagePANGV(ByVal Datum1 As Date, ByVal Datum2 As Date, ByRef Tage As Integer)
        Tage = (Datum2.Year - Datum1.Year) * 360 + (Datum2.Month - Datum1.Month) * 30 + Tag30(Datum2) - Tag30(Datum1)
    End Sub

    Private Function Tag30(ByVal Datum As Date) As Integer
        If Datum.Day = 31 Or (Datum.Month = 2 And Datum.AddDays(1).Month = 3) Then Return 30
        Return Datum.Day
    End Function

    ''' <summary>
    ''' Moves Datum to the last day of its month.
    ''' </summary>
    Public Sub ultimodatum(ByRef Datum As Date)
        Datum = DateSerial(Datum.Year, Datum.Month + 1, 0)
    End Sub
End Module
