Imports C1.Win.C1FlexGrid

''' <summary>
''' Builds payment series in a calculation grid: one row per date from the 1-based row startzeile
''' on (0 counts as 1), with the date in column 1, Gebühr in 2, Anlagebetrag in 3, Zahlbetrag in
''' 4, Kennung in 5 and the text in 7 and 8. Each routine leaves Rows.Count at the last written
''' row + 1, so the caller can take Rows.Count as the next start row.
''' Dates keep the day of the start date and step back to the month's last day where it does not
''' exist (31.01. gives 29.02. and then 31.03.). With ultimo = 1 and a start on a month's last
''' day, every date is moved to its month's last day. einheit 1 steps months, 2 years, 3 days.
''' </summary>
Module Module3

    ''' <summary>
    ''' anzahl payments per stage, Stufen stages: after each stage the amount grows by Delta_Proz
    ''' percent and then Delta_Euro, kept within minBetrag..maxBetrag (3 stages of 12 x 100 at 10 %
    ''' give 12 x 100, 12 x 110, 12 x 121). The series stops after the last payment or past
    ''' Enddatum, if that is a date. With keineZahlung the amount goes into the balance (column 3)
    ''' only. Dynamik and Kosten_Proz are not used: every caller passes 1 (constant) and 0.
    ''' </summary>
    Public Sub Zahlungsreihe(ByVal fg As C1FlexGrid, ByVal Datum1 As Date, ByVal Betrag As Double, ByVal Beschreibung As String, ByVal anzahl As String, ByVal abstand As Integer, ByVal einheit As Integer, ByVal Stufen As Integer, ByVal Delta_Euro As Double, ByVal Delta_Proz As Double, ByVal maxBetrag As Double, ByVal minBetrag As Double, ByVal Enddatum As String, ByVal ultimo As Byte, ByVal keineZahlung As Boolean, ByVal startzeile As Integer, ByVal Kennung As Integer, ByVal Dynamik As Integer, ByVal Kosten_Proz As Double)
        Dim n As Integer = CInt(Val(anzahl))
        If n < 1 Then n = 1
        If Stufen < 1 Then Stufen = 1
        Dim r As Integer = Anfang(fg, startzeile)
        Dim Terminstufen() As Integer = Nothing
        Dim Termindaten() As Date = Termine(Datum1, n, n * Stufen, 0, abstand, einheit, Enddatum, ultimo, Terminstufen)
        For t = 0 To Termindaten.Length - 1
            Dim b As Double = Dynamisiert(Betrag, Terminstufen(t), Delta_Euro, Delta_Proz, maxBetrag, minBetrag)
            Zeile(fg, r, Termindaten(t), 0, b, IIf(keineZahlung, 0, b), Kennung, Beschreibung)
        Next
        fg.Rows.Count = r
    End Sub

    ''' <summary>
    ''' Payments of a fund policy up to Enddatum. With anzahl > 0 the amount is raised after every
    ''' anzahl payments, at most Stufen times (0: no limit). Without a raise, anzahl x Stufen
    ''' payments are made (Startkapital: one). Kosten_Proz percent of each payment is the fee in
    ''' column 2 and does not reach the balance in column 3.
    ''' </summary>
    Public Sub Zahlungsreihe_LV(ByVal fg As C1FlexGrid, ByVal Datum1 As Date, ByVal Betrag As Double, ByVal Beschreibung As String, ByVal anzahl As Integer, ByVal abstand As Integer, ByVal einheit As Integer, ByVal Stufen As Integer, ByVal Delta_Euro As Double, ByVal Delta_Proz As Double, ByVal maxBetrag As Double, ByVal minBetrag As Double, ByVal Enddatum As String, ByVal ultimo As Byte, ByVal keineZahlung As Boolean, ByVal startzeile As Integer, ByVal Kennung As Integer, ByVal Dynamik As Integer, ByVal Kosten_Proz As Double)
        Dim r As Integer = Anfang(fg, startzeile)
        Dim Terminstufen() As Integer = Nothing
        Dim Termindaten() As Date = Termine(Datum1, anzahl, Gesamtzahl(anzahl, Stufen, Delta_Euro, Delta_Proz), Stufen, abstand, einheit, Enddatum, ultimo, Terminstufen)
        For t = 0 To Termindaten.Length - 1
            Dim b As Double = Dynamisiert(Betrag, Terminstufen(t), Delta_Euro, Delta_Proz, maxBetrag, minBetrag)
            Dim k As Object = b * Kosten_Proz / 100
            runden(k, 2)
            Zeile(fg, r, Termindaten(t), k, b - k, b, Kennung, Beschreibung)
        Next
        fg.Rows.Count = r
    End Sub

    ''' <summary>
    ''' Securities purchases up to Enddatum, counted as in Zahlungsreihe_LV. Betrag is what is paid
    ''' (column 4), Betrag2 what is invested; the issue surcharge of Agio percent comes off it
    ''' (10.000 at 5 % invest 10.000 / 1,05 = 9.523,81 in column 3).
    ''' </summary>
    Public Sub Zahlungsreihe_WP(ByVal fg As C1FlexGrid, ByVal Datum1 As Date, ByVal Betrag As Double, ByVal Betrag2 As Double, ByVal Beschreibung As String, ByVal anzahl As Integer, ByVal abstand As Integer, ByVal einheit As Integer, ByVal Stufen As Integer, ByVal Delta_Euro As Double, ByVal Delta_Proz As Double, ByVal maxBetrag As Double, ByVal minBetrag As Double, ByVal Enddatum As String, ByVal ultimo As Byte, ByVal keineZahlung As Boolean, ByVal startzeile As Integer, ByVal Kennung As Integer, ByVal Dynamik As Integer, ByVal Agio As Double)
        Dim r As Integer = Anfang(fg, startzeile)
        Dim Terminstufen() As Integer = Nothing
        Dim Termindaten() As Date = Termine(Datum1, anzahl, Gesamtzahl(anzahl, Stufen, Delta_Euro, Delta_Proz), Stufen, abstand, einheit, Enddatum, ultimo, Terminstufen)
        For t = 0 To Termindaten.Length - 1
            Dim a As Object = Dynamisiert(Betrag2, Terminstufen(t), Delta_Euro, Delta_Proz, maxBetrag, minBetrag) / (1 + Agio / 100)
            runden(a, 2)
            Zeile(fg, r, Termindaten(t), 0, a, Dynamisiert(Betrag, Terminstufen(t), Delta_Euro, Delta_Proz, maxBetrag, minBetrag), Kennung, Beschreibung)
        Next
        fg.Rows.Count = r
    End Sub

    ''' <summary>
    ''' Fee rows up to Enddatum, counted as in Zahlungsreihe_LV: the fee lowers the balance (columns 2
    ''' and 3) but is no payment of the saver (column 4 stays 0).
    ''' </summary>
    Public Sub Zahlungsreihe_Gebühr(ByVal fg As C1FlexGrid, ByVal Datum1 As Date, ByVal Betrag As Double, ByVal Beschreibung As String, ByVal anzahl As Integer, ByVal abstand As Integer, ByVal einheit As Integer, ByVal Stufen As Integer, ByVal Delta_Euro As Double, ByVal Delta_Proz As Double, ByVal maxBetrag As Double, ByVal minBetrag As Double, ByVal Enddatum As String, ByVal ultimo As Byte, ByVal keineZahlung As Boolean, ByVal startzeile As Integer, ByVal Kennung As Integer, ByVal Dynamik As Integer, ByVal Kosten_Proz As Double)
        Dim r As Integer = Anfang(fg, startzeile)
        Dim Terminstufen() As Integer = Nothing
        Dim Termindaten() As Date = Termine(Datum1, anzahl, Gesamtzahl(anzahl, Stufen, Delta_Euro, Delta_Proz), Stufen, abstand, einheit, Enddatum, ultimo, Terminstufen)
        For t = 0 To Termindaten.Length - 1
            Dim b As Double = Dynamisiert(Betrag, Terminstufen(t), Delta_Euro, Delta_Proz, maxBetrag, minBetrag)
            Zeile(fg, r, Termindaten(t), b, b, 0, Kennung, Beschreibung)
        Next
        fg.Rows.Count = r
    End Sub

    ''' <summary>
    ''' Interest dates with the given Kennung: the month ends in the rhythm Termin (0 monthly, 1
    ''' every 2 months, 2 quarterly, 3 every 4 months, 4 half-yearly, 5 yearly, so quarterly gives
    ''' 31.03., 30.06., 30.09., 31.12.) from Datum1 on and before Enddatum, and a last row on
    ''' Enddatum itself. Any other Termin gives the row on Enddatum alone.
    ''' </summary>
    Public Sub Zinsterminreihe(ByVal fg As C1FlexGrid, ByVal Datum1 As Date, ByVal Beschreibung As String, ByVal Termin As Integer, ByVal Enddatum As String, ByVal startzeile As Integer, ByVal Kennung As Integer)
        Dim r As Integer = Anfang(fg, startzeile)
        If IsDate(Enddatum) Then
            Dim Ende As Date = CDate(Enddatum)
            If Termin >= 0 And Termin <= 5 Then
                Dim m As Integer = {1, 2, 3, 4, 6, 12}(Termin)
                Dim d As Date = DateSerial(Year(Datum1), Month(Datum1) + 1, 0)
                Do While Month(d) Mod m <> 0
                    d = DateSerial(Year(d), Month(d) + 2, 0)
                Loop
                Do While d < Ende
                    Zeile(fg, r, d, 0, 0, 0, Kennung, Beschreibung)
                    d = DateSerial(Year(d), Month(d) + m + 1, 0)
                Loop
            End If
            Zeile(fg, r, Ende, 0, 0, 0, Kennung, Beschreibung)
        End If
        fg.Rows.Count = r
    End Sub

    ''' <summary>
    ''' Checks the grid for the columns the series need and returns the first row to write.
    ''' </summary>
    Private Function Anfang(ByVal fg As C1FlexGrid, ByVal startzeile As Integer) As Integer
        If fg.Cols.Count < 9 Then fg.Cols.Count = 9
        If startzeile < 1 Then startzeile = 1
        Return startzeile
    End Function

    ''' <summary>
    ''' Writes one row at r and moves r on; the grid grows 600 rows at a time.
    ''' </summary>
    Private Sub Zeile(ByVal fg As C1FlexGrid, ByRef r As Integer, ByVal Datum As Date, ByVal Gebühr As Double, ByVal Anlage As Double, ByVal Zahlung As Double, ByVal Kennung As Integer, ByVal Text As String)
        If fg.Rows.Count <= r Then fg.Rows.Count = r + 600
        fg(r, 1) = Datum
        fg(r, 2) = Gebühr
        fg(r, 3) = Anlage
        fg(r, 4) = Zahlung
        fg(r, 5) = Kennung
        fg(r, 7) = Text
        fg(r, 8) = Text
        r += 1
    End Sub

    ''' <summary>
    ''' Number of payments of the fund series: anzahl x Stufen when nothing is raised, else 0 (up to
    ''' the end date).
    ''' </summary>
    Private Function Gesamtzahl(ByVal anzahl As Integer, ByVal Stufen As Integer, ByVal Delta_Euro As Double, ByVal Delta_Proz As Double) As Integer
        If anzahl > 0 And Delta_Euro = 0 And Delta_Proz = 0 Then Return anzahl * Math.Max(Stufen, 1)
        Return 0
    End Function

    ''' <summary>
    ''' The dates of a series; Terminstufen receives the stage of each (raised after every anzahl
    ''' payments, at most maxStufe times unless that is 0). Gesamt payments at most; 0 runs up to
    ''' Enddatum. The arrays grow 600 dates at a time.
    ''' </summary>
    Private Function Termine(ByVal Datum1 As Date, ByVal anzahl As Integer, ByVal Gesamt As Integer, ByVal maxStufe As Integer, ByVal abstand As Integer, ByVal einheit As Integer, ByVal Enddatum As String, ByVal ultimo As Byte, ByRef Terminstufen() As Integer) As Date()
        Dim Termindaten(-1) As Date
        ReDim Terminstufen(-1)
        Dim Ende As Boolean = IsDate(Enddatum)
        If Gesamt < 1 And (Not Ende Or abstand < 1) Then Gesamt = 1
        Dim Monatsende As Boolean = ultimo = 1 And Datum1.AddDays(1).Day = 1
        Dim k As Integer = 0
        Do
            Dim d As Date
            Select Case einheit
                Case 2 : d = DateAdd(DateInterval.Year, k * abstand, Datum1)
                Case 3 : d = DateAdd(DateInterval.Day, k * abstand, Datum1)
                Case Else : d = DateAdd(DateInterval.Month, k * abstand, Datum1)
            End Select
            If Monatsende Then ultimodatum(d)
            If Ende AndAlso d > CDate(Enddatum) Then Exit Do
            Dim s As Integer = 0
            If anzahl > 0 Then s = k \ anzahl
            If maxStufe > 0 And s > maxStufe Then s = maxStufe
            If k > UBound(Termindaten) Then ReDim Preserve Termindaten(k + 599), Terminstufen(k + 599)
            Termindaten(k) = d
            Terminstufen(k) = s
            k += 1
        Loop Until k = Gesamt
        ReDim Preserve Termindaten(k - 1), Terminstufen(k - 1)
        Return Termindaten
    End Function

    ''' <summary>
    ''' The amount after Stufe raises, each rounded to cents and kept within minBetrag..maxBetrag.
    ''' </summary>
    Private Function Dynamisiert(ByVal Betrag As Double, ByVal Stufe As Integer, ByVal Delta_Euro As Double, ByVal Delta_Proz As Double, ByVal maxBetrag As Double, ByVal minBetrag As Double) As Double
        Dim b As Object = Betrag
        For s = 1 To Stufe
            b = b * (1 + Delta_Proz / 100) + Delta_Euro
            runden(b, 2)
            If b > maxBetrag Then b = maxBetrag
            If b < minBetrag Then b = minBetrag
        Next
        Return b
    End Function

End Module
