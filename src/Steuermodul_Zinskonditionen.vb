' Fills and computes an interest schedule held in a C1FlexGrid, one row per dated event.
' Zinskonditionenreihe_WP writes a series of condition rows whose dates are spaced by months,
' years or days from a start date, and stops at a count or an end date. zinsstaffelrechnen_WP then
' labels and types 33 columns and walks the rows in order, choosing the helper steps for each row
' by column 5. It finally copies each row's date and net payment into a second grid. The row index
' i is module-level state, and gültigerZinssatz_WP reads the current row through it, so the
' helpers must run inside that loop in the order shown.
Partial Module Steuermodul
    ''' <summary>
    ''' Writes condition rows starting at the one-based row startzeile. The first row carries
    ''' Datum1, and each later row takes the previous row's date plus abstand units of einheit (1
    ''' months, 2 years, 3 days). The grid is cut off just after the last row written, so older rows
    ''' below are dropped. The series stops after anzahl entries or before the first date past
    ''' Enddatum, whichever comes first; an Enddatum that is not a date sets no limit. Only the
    ''' first row gets Wert_Proz in column 16.
    ''' </summary>
    Public Sub Zinskonditionenreihe_WP(ByRef fg As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Datum1 As Date, ByVal Beschreibung As String, ByVal anzahl As Integer, ByVal abstand As Integer, ByVal einheit As Integer, ByVal Wert_Proz As Single, ByVal Gutzins1 As Single, ByVal gutzins2 As Single, ByVal Guthabenlinie As Double, ByVal Kreditzins1 As Single, ByVal Kreditzins2 As Single, ByVal Kreditlinie As Double, ByVal Limitindex As Byte, ByVal Enddatum As String, ByVal ultimo As Byte, ByVal startzeile As Integer)
        'Zinskonditionenreihe wird eingegeben
        'ruft "ultimodatum" auf
        Dim Old_Datum As Date
        Dim Old_Datum1 As Date
        Dim Neu_Datum As String
        Dim Datum As String
        Dim i As Integer
        Dim j As Integer
        Dim h As Boolean
        ' Converts startzeile to a zero-based offset, so that series row i lands at grid row i +
        ' startzeile; inputs below 1 clamp to offset 0.
        startzeile = startzeile - 1
        If fg.Cols.Count < 26 Then fg.Cols.Count = 25
        If startzeile < 0 Then startzeile = 0
        ' Keeps at least two rows beyond the offset, growing in blocks of 600 so the grid is
        ' seldom resized; the surplus is trimmed when the series ends.
        If fg.Rows.Count - 2 <= startzeile Then fg.Rows.Count = startzeile + 600
        i = 1
        ' The first series row gets zero height, so it stays in the grid for the calculation but
        ' is hidden.
        fg.Rows(i + startzeile).Height = 0
        If IsDate(Datum1) Then
            If IsDate(Enddatum) Then
                If Datum1 > CDate(Enddatum) Then
                    ' A start date already past Enddatum leaves no series: the grid ends right
                    ' before it.
                    fg.Rows.Count = startzeile + 1
                    Exit Sub
                End If
            End If
            fg(i + startzeile, 1) = Datum1
            fg(i + startzeile, 3) = 0
            fg(i + startzeile, 4) = 0
            fg(i + startzeile, 5) = 0
            fg(i + startzeile, 7) = Beschreibung
            fg(i + startzeile, 8) = Beschreibung
            fg(i + startzeile, 9) = Gutzins1
            fg(i + startzeile, 10) = gutzins2
            fg(i + startzeile, 11) = Guthabenlinie
            fg(i + startzeile, 12) = Kreditzins1
            fg(i + startzeile, 15) = Limitindex
            fg(i + startzeile, 16) = Wert_Proz
            ' With a count of 0 or 1, only this starting row is kept.
            If anzahl = 1 Or anzahl = 0 Then
                fg.Rows.Count = i + startzeile + 1
                Exit Sub
            End If
        End If
        ' Keeps the first two characters of the start date's text, which monthly steps later use
        ' as the day number to aim for.
        Datum = Trim(Datum1)
        Datum = Left(Datum, 2)
        ' ultimo = 1 only takes effect when the start date is the last day of its month, that is,
        ' when the next day falls in another month; ultimodatum is then applied to every generated
        ' date.
        If ultimo = 1 Then
            Old_Datum = Datum1
            Old_Datum1 = DateAdd(DateInterval.Day, 1, Old_Datum)
            If Month(Old_Datum) <> Month(Old_Datum1) Then
                h = True
            Else : h = False
            End If
        Else : h = False
        End If

        i = 1
        Do
            i = i + 1
            If fg.Rows.Count - 2 <= i + startzeile Then fg.Rows.Count = i + startzeile + 600
            Select Case einheit
                Case 1
                    'Monatsersten
                    Old_Datum = fg(i + startzeile - 1, 1)
                    Old_Datum1 = DateAdd(DateInterval.Month, abstand, Old_Datum)
                    Neu_Datum = Datum & Right(Old_Datum1, 8)
                    j = CInt(Datum)
                    ' Lowers the day until the text forms a valid date. Example: start 31.01.2024,
                    ' abstand 1; DateAdd gives 29.02.2024, "31.02.2024" and "30.02.2024" fail, so
                    ' "29.02.2024" is kept. The next step gives 29.03.2024, which is rebuilt as
                    ' "31.03.2024".
                    Do While IsDate(Neu_Datum) = False
                        j = j - 1
                        Neu_Datum = j & Right(Old_Datum1, 8)
                    Loop
                    Old_Datum1 = CDate(Neu_Datum)
                Case 2
                    'Jahreserste
                    Old_Datum = fg(i + startzeile - 1, 1)
                    ' Year and day steps keep whatever day DateAdd returns; no day is restored.
                    Old_Datum1 = DateAdd(DateInterval.Year, abstand, Old_Datum)
                Case 3
                    'Tage
                    Old_Datum = fg(i + startzeile - 1, 1)
                    Old_Datum1 = DateAdd(DateInterval.Day, abstand, Old_Datum)
            End Select
            If h = True Then ultimodatum(Old_Datum1)
            If IsDate(Enddatum) Then
                If Old_Datum1 > CDate(Enddatum) Then
                    ' The date past Enddatum is not written; this count removes that row and every
                    ' row below it.
                    fg.Rows.Count = i + startzeile
                    Exit Do
                Else
                    fg(i + startzeile, 1) = Old_Datum1
                    fg(i + startzeile, 3) = 0
                    fg(i + startzeile, 4) = 0
                    fg(i + startzeile, 5) = 0
                    fg(i + startzeile, 7) = Beschreibung
                    fg(i + startzeile, 8) = Beschreibung
                    fg(i + startzeile, 9) = Gutzins1
                    fg(i + startzeile, 10) = gutzins2
                    fg(i + startzeile, 11) = Guthabenlinie
                    fg(i + startzeile, 12) = Kreditzins1
                    fg(i + startzeile, 15) = Limitindex
                    ' Reaching anzahl trims the grid to end with this row; the Loop Until test
                    ' alone would exit without trimming.
                    If i >= anzahl Then
                        fg.Rows.Count = i + startzeile + 1
                        Exit Do
                    End If
                End If
            Else
                ' Without a valid Enddatum, only anzahl bounds the series.
                fg(i + startzeile, 1) = Old_Datum1
                fg(i + startzeile, 3) = 0
                fg(i + startzeile, 4) = 0
                fg(i + startzeile, 5) = 0
                fg(i + startzeile, 7) = Beschreibung
                fg(i + startzeile, 8) = Beschreibung
                fg(i + startzeile, 9) = Gutzins1
                fg(i + startzeile, 10) = gutzins2
                fg(i + startzeile, 11) = Guthabenlinie
                fg(i + startzeile, 12) = Kreditzins1
                fg(i + startzeile, 15) = Limitindex
                If i >= anzahl Then
                    fg.Rows.Count = i + startzeile + 1
                    Exit Do
                End If
            End If
        Loop Until i = anzahl

    End Sub
#Region "Zinsstaffeln rechen"   ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''' <summary>
    ''' Prepares fg as a 33-column interest table and computes it row by row, top to bottom. fgV and
    ''' Steu only reach Konto2_WP, while x is passed to every helper.
    ''' </summary>
    Public Sub zinsstaffelrechnen_WP(ByRef fg As C1.Win.C1FlexGrid.C1FlexGrid, ByVal fgV As C1.Win.C1FlexGrid.C1FlexGrid, ByVal x As Byte, ByVal Steu As Boolean, ByRef fgEff As C1.Win.C1FlexGrid.C1FlexGrid)

        Try

            If fg.Cols.Count < 33 Then fg.Cols.Count = 33
            ' The module-level merkjahr is reset to 0 before each run.
            merkjahr = 0
            With fg
                fg(0, 1) = "Datum"
                fg(0, 2) = "Gebühr"
                fg(0, 3) = "Anlagebetrag"
                fg(0, 4) = "Zahlbetrag"
                fg(0, 5) = "Kennung"
                fg(0, 7) = "Vorgang"
                fg(0, 8) = "Vorgang"
                fg(0, 9) = "Zins1(+)"
                fg(0, 10) = "Zins2(+)"
                fg(0, 11) = "Guthabenlinie"
                fg(0, 12) = "Zins1(-)"
                fg(0, 13) = "VÄ-Gewinn"
                fg(0, 14) = "Steuer"
                fg(0, 15) = "Limitindex"
                fg(0, 16) = "Wertsteierung %"
                fg(0, 17) = "Tage"
                fg(0, 18) = "Zinsen"
                fg(0, 19) = "kumul. Zinsen"
                fg(0, 20) = "Ertrag"
                fg(0, 21) = "Restsparerfreibetrag vor der Bewegung"
                fg(0, 22) = "Freibetrag"
                fg(0, 23) = "Steuer"
                fg(0, 24) = "Kontostand"
                fg(0, 25) = "Wertsteigerung"
                fg(0, 26) = "Verw.Kosten"
                fg(0, 27) = "Fixkosten"
                fg(0, 28) = "Ausschüttung"
                fg(0, 29) = "Kapitalstand"
                fg(0, 30) = "Verzinsungsbasis zum Jahresbeginn"
                fg(0, 31) = "WS-Zinsen"
                fg(0, 32) = "kum WS-Zinsen"

                .Cols(1).DataType = GetType(String)
                .Cols(3).DataType = GetType(Double)
                .Cols(4).DataType = GetType(Double)
                .Cols(5).DataType = GetType(Byte)
                .Cols(7).DataType = GetType(String)
                .Cols(9).DataType = GetType(Single)
                .Cols(10).DataType = GetType(Single)
                .Cols(11).DataType = GetType(Double)
                .Cols(12).DataType = GetType(Single)
                .Cols(13).DataType = GetType(Single)
                .Cols(14).DataType = GetType(Double)
                .Cols(15).DataType = GetType(Byte)
                .Cols(16).DataType = GetType(Double)
                .Cols(17).DataType = GetType(Int64)
                .Cols(18).DataType = GetType(Double)
                .Cols(19).DataType = GetType(Double)
                .Cols(20).DataType = GetType(Double)
                .Cols(21).DataType = GetType(Double)
                .Cols(22).DataType = GetType(Double)
                .Cols(23).DataType = GetType(Double)
                .Cols(24).DataType = GetType(Double)
                .Cols(25).DataType = GetType(Double)
                .Cols(26).DataType = GetType(Double)
                .Cols(27).DataType = GetType(Double)
                .Cols(28).DataType = GetType(Double)
                .Cols(29).DataType = GetType(Double)
                .Cols(30).DataType = GetType(Double)
                .Cols(31).DataType = GetType(Double)
                .Cols(32).DataType = GetType(Double)

                .Cols(4).Format = "##,##0.00"
                .Cols(11).Format = "##,##0.00"
                .Cols(13).Format = "##,##0.00"
                .Cols(14).Format = "##,##0.00"
                .Cols(18).Format = "##,##0.00"
                .Cols(19).Format = "##,##0.00"
                .Cols(20).Format = "##,##0.00"
                .Cols(21).Format = "##,##0.00"
                .Cols(22).Format = "##,##0.00"
                .Cols(23).Format = "##,##0.00"
                .Cols(24).Format = "##,##0.00"
                .Cols(25).Format = "##,##0.00"
                .Cols(26).Format = "##,##0.00"
                .Cols(27).Format = "##,##0.00"
                .Cols(28).Format = "##,##0.00"
                .Cols(29).Format = "##,##0.00"
                .Cols(30).Format = "##,##0.00"
                .Cols(31).Format = "##,##0.00"
                .Cols(32).Format = "##,##0.00"
                .Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                fg.Select(0, 0, 0, 0)
            End With
            ' i is not declared here: it is the module-level row index that gültigerZinssatz_WP
            ' reads as fg(i, …), so the helpers work on whichever row this loop has reached.
            i = 0
            Do
                i = i + 1


                ' Column 5 (Kennung) picks the steps; rows written by Zinskonditionenreihe_WP
                ' carry 0. A value outside 0 to 2 leaves the row unchanged.
                Select Case fg.Item(i, 5)
                    Case 1
                        Übernahmezinsdaten_WP(fg, x)
                        Konto1_WP(fg, x)
                        gültigerZinssatz_WP(fg, x)
                        Zinstagerechnen_WP(fg, x)
                        Zinsenrechnen_WP(fg, x)
                        kumulierteZinsenrechnen_WP(fg, x)
                        ' Rows with Kennung 1 have their Ertrag set to 0 after the cumulative
                        ' step.
                        fg.Item(i, 20) = 0
                    Case 0
                        fg.Item(i, 4) = 0
                        ' The first row has no row above it, so its Kontostand, Kapitalstand and
                        ' column 30 start at zero instead of going through Konto1_WP.
                        If i = 1 Then
                            fg.Item(i, 24) = 0 'Kontostand
                            fg.Item(i, 29) = 0 'Kapitalstand
                            fg.Item(i, 30) = 0
                        Else
                            Konto1_WP(fg, x)
                        End If
                        gültigerZinssatz_WP(fg, x)
                        Zinstagerechnen_WP(fg, x)
                        Zinsenrechnen_WP(fg, x)
                        kumulierteZinsenrechnen_WP(fg, x)

                    Case 2
                        Übernahmezinsdaten_WP(fg, x)
                        Konto2_WP(fg, x, Steu, fgV)
                        gültigerZinssatz_WP(fg, x)
                        Zinstagerechnen_WP(fg, x)
                        Zinsenrechnen_WP(fg, x)
                        ' For Kennung 2, the cumulative columns restart from this row's own values
                        ' rather than adding to the totals above.
                        fg.Item(i, 19) = fg.Item(i, 18)  'kumulierte Zinsen
                        fg.Item(i, 32) = fg.Item(i, 31) 'kumulierte WS-Zinsen
                End Select

            Loop Until i = fg.Rows.Count - 1

            'übertragung Datum und Zahlbetrag in Effektengrid
            fgEff.Rows.Count = fg.Rows.Count
            fgEff.Cols.Count = 5
            ' fgEff gets one row per fg row and five columns. For every row except the last,
            ' column 4 is Zahlbetrag minus Ausschüttung (column 4 minus column 28).
            For i = 1 To fg.Rows.Count - 2
                fgEff.Item(i, 1) = fg.Item(i, 1)
                fgEff.Item(i, 4) = fg.Item(i, 4) - fg.Item(i, 28)
            Next
            fgEff.Item(fgEff.Rows.Count - 1, 1) = fg.Item(fg.Rows.Count - 1, 1)
            ' The last row also subtracts Kapitalstand, so the final stand enters as a negative
            ' amount: Zahlbetrag 0, Ausschüttung 50 and Kapitalstand 10,000 give -10,050.
            fgEff.Item(fgEff.Rows.Count - 1, 4) = (fg.Item(fg.Rows.Count - 1, 4) - fg.Item(fg.Rows.Count - 1, 28)) - fg.Item(fg.Rows.Count - 1, 29)
        Catch ex As Exception
            ' Any exception ends the run with a message box, and rows already computed keep their
            ' values.
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies row i's conditions into module-level fields for the steps called after it: Zins1 from
    ''' column 9, zins3 from column 16 and Betrag1 from column 30, while Betrag2 is reset to 0. It
    ''' reads column 30 as it stands when called; in the first row that is the 0 set just before.
    ''' </summary>
    Public Sub gültigerZinssatz_WP(ByRef fg As Object, ByVal x As Object)

        'ermittelt gültigen Zinssatz
        Zins1 = fg(i, 9)
        zins3 = fg(i, 16)
        Betrag1 = fg(i, 30)
        Betrag2 = 0
    End Sub
#End Region ' Zinsstaffeln rechen ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
End Module
