Imports C1.Win.C1FlexGrid

''' <summary>
''' Values a payment grid (date in column 1, amount in column 4, rows without a date are skipped)
''' at a rate in percent a year. Methods, as listed in the calculators' combo boxes:
''' 0 PAngV alt: 30/360 days, whole years compounded, the rest of a year simple interest;
''' 1 AIBD 360: (1 + i) ^ (days 30/360 / 360);
''' 2 AIBD/ISMA: whole years counted back from the payment date, the rest in calendar days over
''' the days of that year;
''' 3 PAngV 2000: 30/360 days taken as whole months of 1/12 year and days of 1/365 year;
''' 4 Klassik: (1 + i) ^ (calendar days / 365).
''' Every routine fills fgErg with one row per payment: 1 Datum, 2 Zahlung, 3 running sum of the
''' payments, 4 whole years (method 0), 5 days (for method 0 the days after the whole years, for
''' method 3 the time in years), 6 factor, 7 value at the date, 8 running sum of the values. The
''' last row of column 8 is the result.
''' Modus 1 values all payments, Modus 0 only those after Datum (the balance-sheet dates).
''' </summary>
Module Barwertmodul

    Public Sub BarwertPangVAlt(ByVal fg As C1FlexGrid, ByVal Zins As Double, ByVal Datum As Date, ByVal Modus As Integer, ByRef Barwert As Double, ByVal fgErg As C1FlexGrid)
        Barwert = Bewerten(fg, 0, Zins, Datum, Modus, fgErg, "Barwert")
    End Sub

    Public Sub BarwertAIDBBAR(ByVal fg As C1FlexGrid, ByVal Zins As Double, ByVal Datum As Date, ByVal Modus As Integer, ByRef Barwert As Double, ByVal fgErg As C1FlexGrid)
        Barwert = Bewerten(fg, 1, Zins, Datum, Modus, fgErg, "Barwert")
    End Sub

    Public Sub BarwertISMABar(ByVal fg As C1FlexGrid, ByVal Zins As Double, ByVal Datum As Date, ByVal Modus As Integer, ByRef Barwert As Double, ByVal fgErg As C1FlexGrid)
        Barwert = Bewerten(fg, 2, Zins, Datum, Modus, fgErg, "Barwert")
    End Sub

    Public Sub BarwertPAngVNeuBar(ByVal fg As C1FlexGrid, ByVal Zins As Double, ByVal Datum As Date, ByVal Modus As Integer, ByRef Barwert As Double, ByVal fgErg As C1FlexGrid)
        Barwert = Bewerten(fg, 3, Zins, Datum, Modus, fgErg, "Barwert")
    End Sub

    ''' <summary>
    ''' Zusatz is 0 at every caller and not used.
    ''' </summary>
    Public Sub KlassikBarwert(ByVal fg As C1FlexGrid, ByVal Zins As Double, ByVal Zusatz As Single, ByVal Datum As Date, ByVal Modus As Integer, ByRef Barwert As Double, ByVal fgErg As C1FlexGrid)
        Barwert = Bewerten(fg, 4, Zins, Datum, Modus, fgErg, "Barwert")
    End Sub

    ''' <summary>
    ''' Future value at Datum by the classic method: earlier payments are compounded up to it.
    ''' </summary>
    Public Sub KlassikVendwert(ByVal fg As C1FlexGrid, ByVal Zins As Double, ByVal Datum As Date, ByVal Modus As Integer, ByRef Vendwert As Double, ByVal fgErg As C1FlexGrid)
        Vendwert = Bewerten(fg, 4, Zins, Datum, Modus, fgErg, "Endwert")
    End Sub

    ''' <summary>
    ''' The effective rate in percent at which the payments are worth 0 at the first date, found by
    ''' bisection in the first 10 % wide interval where the value changes sign, searched from 0 %
    ''' up to 1000 % and then down to -99 %. existiert is False, and Effzins 0, when there is no
    ''' such rate (always when all payments have the same sign). fgErg shows the discounting at
    ''' the rate found.
    ''' </summary>
    Public Sub effzinsglobal(ByVal fg As C1FlexGrid, ByVal Methode As Byte, ByVal fgErg As C1FlexGrid, ByRef Effzins As Double, ByRef existiert As Boolean)
        Dim Beträge() As Double = Nothing
        Dim Daten() As Date = Zahlungen(fg, Beträge)
        Dim a, b As Double
        existiert = False
        Effzins = 0
        If Daten.Length = 0 Then Exit Sub
        Dim Bezug As Date = Daten(0)
        For Each Datum In Daten
            If Datum < Bezug Then Bezug = Datum
        Next
        Dim wa, wb As Double
        For k = 0 To 109
            a = IIf(k < 100, k, 100 - k) / 10
            b = IIf(k < 100, a + 0.1, Math.Max(a - 0.1, -0.99))
            wa = Wert(Methode, a, Bezug, Daten, Beträge) : wb = Wert(Methode, b, Bezug, Daten, Beträge)
            If Math.Sign(wa) * Math.Sign(wb) <= 0 And wa <> wb Then
                existiert = True
                Exit For
            End If
        Next
        If Not existiert Then Exit Sub
        For n = 1 To 100
            Dim m As Double = (a + b) / 2
            Dim wm As Double = Wert(Methode, m, Bezug, Daten, Beträge)
            If Math.Sign(wa) * Math.Sign(wm) <= 0 Then b = m Else a = m : wa = wm
        Next
        Effzins = (a + b) / 2 * 100
        Bewerten(fg, Methode, Effzins, Bezug, 1, fgErg, "Barwert")
    End Sub

    ''' <summary>
    ''' Sum of the payments valued at Bezug, rate i as a fraction.
    ''' </summary>
    Private Function Wert(ByVal Methode As Integer, ByVal i As Double, ByVal Bezug As Date, ByVal Daten() As Date, ByVal Beträge() As Double) As Double
        Dim Summe As Double = 0
        For k = 0 To Daten.Length - 1
            Summe += Beträge(k) * Faktor(Methode, i, Bezug, Daten(k), 0, 0)
        Next
        Return Summe
    End Function

    ''' <summary>
    ''' Turns the sorted payment series fg into an interest and repayment plan. A condition row
    ''' (Kennung 0, the caller hides it) goes to row 1 and interest is booked in rows with Kennung 2:
    ''' with Verrechnung 0 on every payment date, otherwise at the month ends of Zinsterminreihe's
    ''' rhythm Verrechnung - 1 and on the last date. Kontoverwaltung's account engine runs the plan
    ''' with the day count Zinsmethode (0 30/360, 1 kal/kal, 2 kal/360, 3 30/365, 4 kal/365).
    ''' Nominalzins is the rate at which the account ends at 0, found by secant steps from the
    ''' effective rate. Booked interest stands in column 20 and the balance in column 21. Effzins is
    ''' the effective rate of the payments by Methode, shown in fgEff.
    ''' </summary>
    Public Sub Zinstilgungsverteilung(ByVal fg As C1FlexGrid, ByVal Zinsmethode As Byte, ByVal Verrechnung As Byte, ByRef Effzins As Double, ByRef Nominalzins As Double, ByVal fgEff As C1FlexGrid, ByVal Methode As Integer)
        Dim ok As Boolean
        Dim n As Integer = fg.Rows.Count
        Dim r As Integer = n
        effzinsglobal(fg, CByte(Methode), fgEff, Effzins, ok)
        If fg.Cols.Count < 29 Then fg.Cols.Count = 29
        Zinsterminreihe(fg, CDate(fg(1, 1)), "Zinskonditionen", -1, CStr(fg(1, 1)), r, 0)
        r = fg.Rows.Count
        If Verrechnung = 0 Then
            For k = 1 To n - 1
                If k = n - 1 OrElse CDate(fg(k, 1)) <> CDate(fg(k + 1, 1)) Then Zinsterminreihe(fg, CDate(fg(k, 1)), "Zinsverrechnung", -1, CStr(fg(k, 1)), r, 2) : r += 1
            Next
        Else
            Zinsterminreihe(fg, CDate(fg(1, 1)), "Zinsverrechnung", Verrechnung - 1, CStr(fg(n - 1, 1)), r, 2)
        End If
        fg.Cols(1).Sort = SortFlags.Ascending
        fg.Cols(5).Sort = SortFlags.Ascending
        fg.Sort(SortFlags.UseColSort, 1, 5)
        fg(1, 11) = 1.0E+15
        fg(1, 14) = 1.0E+15
        fg(1, 15) = 0
        fg(1, 25) = Zinsmethode
        fg(1, 26) = Zinsmethode
        fg(1, 27) = 1
        Dim z0 As Double = IIf(ok, Effzins, 0), s0 As Double = Endsaldo(fg, z0)
        Dim z1 As Double = IIf(ok, Effzins - 0.1, 10), s1 As Double = Endsaldo(fg, z1)
        For k = 1 To 50
            If Math.Abs(s1) < 0.005 Or s1 = s0 Or Math.Abs(z1 - z0) < 0.000001 Then Exit For
            Dim z2 As Double = z1 - s1 * (z1 - z0) / (s1 - s0)
            z0 = z1 : s0 = s1
            z1 = z2 : s1 = Endsaldo(fg, z1)
        Next
        Nominalzins = z1
        fg(0, 21) = "Kontostand"
        ' Rows keep their height through Clear and move with the sort: the condition row that an
        ' earlier plan hid would hide a payment.
        For k = 1 To fg.Rows.Count - 1
            fg(k, 21) = fg(k, 24) : fg.Rows(k).Height = -1
        Next
    End Sub

    ''' <summary>
    ''' Runs the account at the rate Zins from fresh and returns its last balance.
    ''' </summary>
    Private Function Endsaldo(ByVal fg As C1FlexGrid, ByVal Zins As Double) As Double
        fg(1, 9) = Zins : fg(1, 10) = Zins : fg(1, 12) = Zins : fg(1, 13) = Zins
        For k = 1 To fg.Rows.Count - 1
            For c = 17 To 28
                If c <> 25 And c <> 26 And c <> 27 Then fg(k, c) = Nothing
            Next
        Next
        zinsstaffelrechnen_Konto(fg, Nothing, False)
        Return fg(fg.Rows.Count - 1, 24)
    End Function

    ''' <summary>
    ''' The plan condensed to one row per year by Steuermodul's Jahresweise_Darstellen, then
    ''' arranged as 1 Jahr, 3 Zahlungen, 4 Zinsen, 5 Kontostand at the year end, with a Summe row.
    ''' </summary>
    Public Sub Zinstilgungsverteilung_Jahresweise(ByVal fg As C1FlexGrid, ByRef fgKu As C1FlexGrid)
        Jahresweise_Darstellen(fg, fgKu)
        For r = 0 To fgKu.Rows.Count - 1
            fgKu(r, 4) = fgKu(r, 5)
            fgKu(r, 5) = fgKu(r, 8)
        Next
        fgKu.Cols.Count = 6
        fgKu(0, 3) = "Zahlungen"
        fgKu.Cols(4).Width = 100
        fgKu.Width = 385
    End Sub

    ''' <summary>
    ''' Fills fgErg and returns the sum of the valued payments.
    ''' </summary>
    Private Function Bewerten(ByVal fg As C1FlexGrid, ByVal Methode As Integer, ByVal Zins As Double, ByVal Datum As Date, ByVal Modus As Integer, ByVal fgErg As C1FlexGrid, ByVal Titel As String) As Double
        Dim Beträge() As Double = Nothing
        Dim Daten() As Date = Zahlungen(fg, Beträge)
        Dim r, Jahre As Integer
        Dim Zeit, f, Summe, Summe2 As Double
        fgErg.Rows.Count = Daten.Length + 1
        fgErg.Cols.Count = 9
        fgErg(0, 1) = "Datum"
        fgErg(0, 2) = "Zahlung"
        fgErg(0, 3) = "kumul. Zahlungen"
        fgErg(0, 4) = "Jahre"
        fgErg(0, 5) = IIf(Methode = 3, "Jahre", "Tage")
        fgErg(0, 6) = IIf(Titel = "Endwert", "Aufzinsungsfaktor", "Abzinsungsfaktor")
        fgErg(0, 7) = Titel
        fgErg(0, 8) = "kumul. " & Titel
        fgErg.Cols(0).Width = 0
        fgErg.Cols(1).Width = 70
        fgErg.Cols(2).Width = 80
        fgErg.Cols(3).Width = 120
        fgErg.Cols(4).Width = IIf(Methode = 0, 40, 0)
        fgErg.Cols(5).Width = IIf(Methode = 0, 50, 90)
        fgErg.Cols(6).Width = 105
        fgErg.Cols(7).Width = 90
        fgErg.Cols(8).Width = 95
        fgErg.Cols(2).Format = "##,##0.00"
        fgErg.Cols(3).Format = "##,##0.00"
        fgErg.Cols(5).Format = IIf(Methode = 3, "##,##0.000", "##,##0")
        fgErg.Cols(6).Format = "##,##0.00000"
        fgErg.Cols(7).Format = "##,##0.00"
        fgErg.Cols(8).Format = "##,##0.00"
        fgErg.Rows(0).TextAlign = TextAlignEnum.CenterCenter
        For k = 0 To Daten.Length - 1
            If Modus = 0 And Daten(k) <= Datum Then Continue For
            f = Faktor(Methode, Zins / 100, Datum, Daten(k), Jahre, Zeit)
            Summe += Beträge(k)
            Summe2 += Beträge(k) * f
            r += 1
            fgErg(r, 1) = Daten(k)
            fgErg(r, 2) = Beträge(k)
            fgErg(r, 3) = Summe
            fgErg(r, 4) = Jahre
            fgErg(r, 5) = Zeit
            fgErg(r, 6) = f
            fgErg(r, 7) = Beträge(k) * f
            fgErg(r, 8) = Summe2
        Next
        fgErg.Rows.Count = r + 1
        Return Summe2
    End Function

    ''' <summary>
    ''' The dates of the rows with a date, in grid order; Beträge receives their amounts (0 where
    ''' column 4 holds no number).
    ''' </summary>
    Private Function Zahlungen(ByVal fg As C1FlexGrid, ByRef Beträge() As Double) As Date()
        Dim Daten(fg.Rows.Count - 1) As Date
        ReDim Beträge(fg.Rows.Count - 1)
        Dim Anzahl As Integer = 0
        For i = 1 To fg.Rows.Count - 1
            If IsDate(fg(i, 1)) Then
                Daten(Anzahl) = CDate(fg(i, 1))
                If IsNumeric(fg(i, 4)) Then Beträge(Anzahl) = CDbl(fg(i, 4))
                Anzahl += 1
            End If
        Next
        ReDim Preserve Daten(Anzahl - 1), Beträge(Anzahl - 1)
        Return Daten
    End Function

    ''' <summary>
    ''' Value at Bezug of 1 paid at Datum (for an earlier Datum the compounded value), rate i as a
    ''' fraction. Jahre and Zeit receive the time as shown in columns 4 and 5.
    ''' </summary>
    Private Function Faktor(ByVal Methode As Integer, ByVal i As Double, ByVal Bezug As Date, ByVal Datum As Date, ByRef Jahre As Integer, ByRef Zeit As Double) As Double
        Dim Tage, s As Integer
        Jahre = 0
        Select Case Methode
            Case 0
                ZinstagePANGV(Bezug, Datum, Tage)
                s = Math.Sign(Tage)
                Tage = Math.Abs(Tage)
                Jahre = s * (Tage \ 360)
                Zeit = s * (Tage Mod 360)
                Return ((1 + i) ^ (Tage \ 360) * (1 + i * (Tage Mod 360) / 360)) ^ -s
            Case 1
                ZinstagePANGV(Bezug, Datum, Tage)
                Zeit = Tage
                Return (1 + i) ^ (-Tage / 360)
            Case 2
                Zeit = DateDiff(DateInterval.Day, Bezug, Datum)
                Return (1 + i) ^ -IsmaJahre(Bezug, Datum)
            Case 3
                ZinstagePANGV(Bezug, Datum, Tage)
                s = Math.Sign(Tage)
                Tage = Math.Abs(Tage)
                Zeit = s * ((Tage \ 30) / 12 + (Tage Mod 30) / 365)
                Return (1 + i) ^ -Zeit
            Case Else
                Zeit = DateDiff(DateInterval.Day, Bezug, Datum)
                Return (1 + i) ^ (-Zeit / 365)
        End Select
    End Function

    ''' <summary>
    ''' Years from a to b: whole years counted back from b, then the calendar days left over the
    ''' length of the year before (31 days after a year start count 31/365, or 31/366 when that
    ''' year holds a 29 February).
    ''' </summary>
    Private Function IsmaJahre(ByVal a As Date, ByVal b As Date) As Double
        If b < a Then Return -IsmaJahre(b, a)
        Dim n As Integer = DateDiff(DateInterval.Year, a, b)
        Do While DateAdd(DateInterval.Year, -n, b) < a
            n -= 1
        Loop
        Dim e As Date = DateAdd(DateInterval.Year, -n, b)
        Return n + DateDiff(DateInterval.Day, a, e) / DateDiff(DateInterval.Day, DateAdd(DateInterval.Year, -n - 1, b), e)
    End Function

End Module
