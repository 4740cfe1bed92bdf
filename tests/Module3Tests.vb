Imports C1.Win.C1FlexGrid

''' <summary>
''' Payment series (Module3) and their valuation (Barwertmodul). Expected values of the valuation
''' come from an independent calculation (Python) with the formulas stated in Barwertmodul.
''' </summary>
Public Class Module3Tests

    ''' <summary>
    ''' Joins column c of every data row from row 1 on, separated by spaces. Date cells are
    ''' formatted as dd.MM.yy and other values go through CStr under the de-DE culture that UI.Lauf
    ''' sets.
    ''' </summary>
    Private Shared Function Spalte(ByVal fg As C1FlexGrid, ByVal c As Integer) As String
        Dim s As String = ""
        For i = 1 To fg.Rows.Count - 1
            s &= If(TypeOf fg(i, c) Is Date, Format(fg(i, c), "dd.MM.yy"), CStr(fg(i, c))) & " "
        Next
        Return Trim(s)
    End Function

    <Fact>
    Public Sub Monatsletzter_mit_und_ohne_Ultimo()
        UI.Lauf(Sub()
                    Dim fg As New C1FlexGrid
                    ' Starting on 31.01.2024 gives three monthly dates that stay on the last day
                    ' of the month; February 2024 ends on the 29th.
                    Zahlungsreihe(fg, #1/31/2024#, 100, "Zahlung", "3", 1, 1, 1, 0, 0, 1.0E+17, -1.0E+12, "0", 0, False, 1, 1, 1, 0)
                    Assert.Equal("31.01.24 29.02.24 31.03.24", Spalte(fg, 1))
                    ' Appends at row fg.Rows.Count, after the three rows already there. Only the
                    ' start date, the fourteenth argument and the start row differ from the first
                    ' call, and the dates still fall on month ends (30.04., 31.05., 30.06.).
                    Zahlungsreihe(fg, #4/30/2024#, 100, "Zahlung", "3", 1, 1, 1, 0, 0, 1.0E+17, -1.0E+12, "0", 1, False, fg.Rows.Count, 1, 1, 0)
                    Assert.Equal("31.01.24 29.02.24 31.03.24 30.04.24 31.05.24 30.06.24", Spalte(fg, 1))
                    ' The header row plus six payment rows gives 7 rows.
                    Assert.Equal(7, fg.Rows.Count)
                End Sub)
    End Sub

    <Fact>
    Public Sub Dynamisierung_je_Stufe()
        UI.Lauf(Sub()
                    Dim fg As New C1FlexGrid
                    ' The amount rises 10 % after every second payment: 100 → 100 · 1,1 = 110 →
                    ' 110 · 1,1 = 121. The six dates stay one month apart.
                    Zahlungsreihe(fg, #1/1/2024#, 100, "Zahlung", "2", 1, 1, 3, 0, 10, 1.0E+17, -1.0E+12, "0", 0, False, 1, 1, 1, 0)
                    Assert.Equal("100 100 110 110 121 121", Spalte(fg, 4))
                    Assert.Equal("01.01.24 01.02.24 01.03.24 01.04.24 01.05.24 01.06.24", Spalte(fg, 1))
                End Sub)
    End Sub

    <Fact>
    Public Sub Fondsreihen_bis_Enddatum_und_Zinstermine()
        UI.Lauf(Sub()
                    Dim fg As New C1FlexGrid
                    ' Column 3 holds 98 % of each amount (5000 → 4900, 100 → 98). The monthly
                    ' series is cut at the end date "15.04.2024", which it still includes.
                    Zahlungsreihe_LV(fg, #1/15/2024#, 5000, "Startkapital", 1, 1, 1, 1, 0, 0, 0, 0, "15.04.2024", 0, False, 1, 1, 1, 2)
                    Zahlungsreihe_LV(fg, #1/15/2024#, 100, "Sparrate", 0, 1, 1, 0, 0, 0, 1.0E+11, -1.0E+11, "15.04.2024", 0, False, fg.Rows.Count, 1, 1, 2)
                    Assert.Equal("15.01.24 15.01.24 15.02.24 15.03.24 15.04.24", Spalte(fg, 1))
                    Assert.Equal("4900 98 98 98 98", Spalte(fg, 3))
                    fg = New C1FlexGrid
                    ' From 15.02.2024 the rows fall on the quarter ends 31.03., 30.06. and 30.09.;
                    ' the end date 15.11.2024 closes the series as its own row, and column 5 holds
                    ' 2 in every row.
                    Zinsterminreihe(fg, #2/15/2024#, "Zinstermin", 2, "15.11.2024", 1, 2)
                    Assert.Equal("31.03.24 30.06.24 30.09.24 15.11.24", Spalte(fg, 1))
                    Assert.Equal("2 2 2 2", Spalte(fg, 5))
                End Sub)
    End Sub

    <Fact>
    Public Sub Ohne_Vorzeichenwechsel_kein_Effektivzins()
        UI.Lauf(Sub()
                    Dim fg As New C1FlexGrid, z As Double, ex As Boolean = True
                    ' All twelve payments are +100 and there is no outflow, so no interest rate
                    ' brings their value to zero. ex starts True, so Assert.False proves that
                    ' effzinsglobal cleared it.
                    Zahlungsreihe(fg, #1/1/2024#, 100, "Zahlung", "12", 1, 1, 1, 0, 0, 1.0E+17, -1.0E+12, "0", 0, False, 1, 1, 1, 0)
                    effzinsglobal(fg, 3, New C1FlexGrid, z, ex)
                    Assert.False(ex)
                End Sub)
    End Sub

    <Fact>
    Public Sub Barwert_und_Endwert_je_Methode()
        UI.Lauf(Sub()
                    Dim fg As New C1FlexGrid, fgErg As New C1FlexGrid, w As Double
                    ' Rows.Count = 4 means header row 0 plus three flows, with the date in column
                    ' 1 and the amount in column 4: −1000 paid out, then 500 and 700 received.
                    fg.Rows.Count = 4
                    fg(1, 1) = #3/10/2024# : fg(1, 4) = -1000
                    fg(2, 1) = #8/31/2024# : fg(2, 4) = 500
                    fg(3, 1) = #2/29/2028# : fg(3, 4) = 700
                    ' Every method values the same flows at 7 % on 15.01.2024. The expected
                    ' results differ only from the fourth significant digit on, so checking to 6
                    ' decimals tells the methods apart.
                    BarwertPangVAlt(fg, 7, #1/15/2024#, 1, w, fgErg) : Assert.Equal(19.017646685, w, 6)
                    BarwertAIDBBAR(fg, 7, #1/15/2024#, 1, w, fgErg) : Assert.Equal(19.110227980, w, 6)
                    BarwertISMABar(fg, 7, #1/15/2024#, 1, w, fgErg) : Assert.Equal(18.993773003, w, 6)
                    BarwertPAngVNeuBar(fg, 7, #1/15/2024#, 1, w, fgErg) : Assert.Equal(19.085484132, w, 6)
                    KlassikBarwert(fg, 7, 0, #1/15/2024#, 1, w, fgErg) : Assert.Equal(18.855533982, w, 6)
                    ' KlassikBarwert also writes its result into fgErg at row 3, column 8, the row
                    ' of the last flow. It must match w to 9 decimals.
                    Assert.Equal(w, CDbl(fgErg(3, 8)), 9)
                    ' The end value is taken on 31.12.2029, after the last flow, so it comes out
                    ' larger than any of the present values above.
                    KlassikVendwert(fg, 7, #12/31/2029#, 1, w, fgErg) : Assert.Equal(28.228965087, w, 6)
                    ' Modus 0 values only what is paid after the date.
                    BarwertAIDBBAR(fg, 7, #8/31/2024#, 0, w, fgErg) : Assert.Equal(552.401460465, w, 6)
                    ' Only the 700 on 29.02.2028 lies after 31.08.2024, so fgErg holds the header
                    ' and one row. That flow is 3,5 years out, and 700 / 1,07^3,5 ≈ 552,40.
                    Assert.Equal(2, fgErg.Rows.Count)
                End Sub)
    End Sub

End Class
