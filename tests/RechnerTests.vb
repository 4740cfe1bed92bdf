Imports C1.Win.C1Input

''' <summary>
''' The fifteen calculators Form1 opens for Ratensparen, Einmal-Geldanlage, Zeitrenten and ewige
''' Rente: one test a form through its own Berechnen button, checked against a calculation made
''' here payment by payment, and the error paths.
''' </summary>
Public Class RechnerTests

    ''' <summary>Savings plan simulated payment by payment: interest on the balance, then the rate.</summary>
    Private Shared Function Sparplan(ByVal k0 As Double, ByVal r As Double, ByVal p As Double, ByVal m As Integer, ByVal zahlungen As Integer) As Double
        ' q is the per-period factor for an annual rate p compounded m times a year, so q^m = 1 +
        ' p/100. For 3 % monthly, q = 1,03^(1/12) ≈ 1,002466.
        Dim q As Double = (1 + p / 100) ^ (1 / m)
        For i As Integer = 1 To zahlungen
            ' Interest on the balance comes first, then the payment at the end of the period. With
            ' r = 0 only compound interest remains, which is how the single-investment tests use
            ' it.
            k0 = k0 * q + r
        Next
        Return k0
    End Function

    ''' <summary>Capital that pays r at the end of each of the periods: the sum of the discounted withdrawals.</summary>
    Private Shared Function Rentenkapital(ByVal r As Double, ByVal p As Double, ByVal m As Integer, ByVal zahlungen As Integer) As Double
        Dim q As Double = (1 + p / 100) ^ (1 / m)
        Dim k As Double = 0
        For i As Integer = 1 To zahlungen
            ' Withdrawal i is discounted over i periods. The sum is the capital that runs out
            ' exactly with the last withdrawal.
            k += r / q ^ i
        Next
        Return k
    End Function

    Private Shared Function Zahl(ByVal text As String) As Double
        ' Strips the € and % signs the result boxes show. CDbl then reads "1.234,56" as 1234,56
        ' under the de-DE culture set by UI.Lauf.
        Return CDbl(text.Replace("€", "").Replace("%", ""))
    End Function

    ''' <summary>Clicks Berechnen: exactly one message containing text, and no result.</summary>
    Private Shared Sub Meldet(ByVal berechnen As Button, ByVal ergebnis As C1TextBox, ByVal text As String)
        ' Counting first proves that the new message comes from this click. UI.Meldungen collects
        ' every message box text that UI.Schliessen answers and is not cleared between tests.
        Dim vorher As Integer = UI.Meldungen.Count
        berechnen.PerformClick()
        Assert.Equal(vorher + 1, UI.Meldungen.Count)
        Assert.Contains(text, UI.Meldungen.Last())
        ' An empty result box proves that an earlier result is removed rather than left standing
        ' next to the error.
        Assert.Equal("", ergebnis.Text)
    End Sub

    <Fact> Public Sub Ratensparen_Endkapital()
        UI.Lauf(Sub()
                    Using f As New Ratensparen
                        f.Show()
                        ' SelectedIndex 0 goes with m = 12 in Sparplan below, and index 1 with m =
                        ' 4 in the other tests. Ten years of monthly payments are 120 payments.
                        f.Anfangskapital.Value = 1000 : f.Rate.Value = 100 : f.Zahlungsweise.SelectedIndex = 0 : f.Zinssatz.Value = 3 : f.Anspardauer.Value = 10
                        f.Berechnen.PerformClick()
                        ' A precision of 2 compares the shown amount with the simulation to the
                        ' cent.
                        Assert.Equal(Sparplan(1000, 100, 3, 12, 120), Zahl(f.Ergebnis.Text), 2)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Ratensparen_Anfangskapital()
        UI.Lauf(Sub()
                    Using f As New Ratensparen_Anfangsvermögen
                        f.Show()
                        ' The end capital is built from a start of 2500 with 32 quarterly rates (8
                        ' years × 4), so solving backwards must give exactly 2.500,00 €.
                        f.Rate.Value = 50 : f.Zahlungsweise.SelectedIndex = 1 : f.Zinssatz.Value = 5 : f.Anspardauer.Value = 8 : f.Endkapital.Value = Sparplan(2500, 50, 5, 4, 32)
                        f.Berechnen.PerformClick()
                        Assert.Equal("2.500,00 €", f.Ergebnis.Text)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Ratensparen_Rate()
        UI.Lauf(Sub()
                    Using f As New Ratensparen_R
                        f.Show()
                        ' This is the plan from Ratensparen_Endkapital with the rate left open, so
                        ' the form has to find 100 € again.
                        f.Anfangskapital.Value = 1000 : f.Zahlungsweise.SelectedIndex = 0 : f.Zinssatz.Value = 3 : f.Anspardauer.Value = 10 : f.Endkapital.Value = Sparplan(1000, 100, 3, 12, 120)
                        f.Berechnen.PerformClick()
                        Assert.Equal("100,00 €", f.Ergebnis.Text)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Ratensparen_Zinssatz()
        UI.Lauf(Sub()
                    Using f As New Ratensparen_Effektivzins
                        f.Show()
                        ' The end capital of a 5 % quarterly plan has to lead back to the rate,
                        ' shown with four decimals.
                        f.Anfangskapital.Value = 2500 : f.Rate.Value = 50 : f.Zahlungsweise.SelectedIndex = 1 : f.Anspardauer.Value = 8 : f.Endkapital.Value = Sparplan(2500, 50, 5, 4, 32)
                        f.Berechnen.PerformClick()
                        Assert.Equal("5,0000 %", f.Ergebnis.Text)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Ratensparen_Anspardauer()
        UI.Lauf(Sub()
                    Using f As New Ratensparen_Dauer
                        f.Show()
                        ' 90 monthly payments are 7 years and 6 months, which the form reports as
                        ' years plus months.
                        f.Anfangskapital.Value = 1000 : f.Rate.Value = 100 : f.Zahlungsweise.SelectedIndex = 0 : f.Zinssatz.Value = 3 : f.Endkapital.Value = Sparplan(1000, 100, 3, 12, 90)
                        f.Berechnen.PerformClick()
                        Assert.Equal("7 Jahre, 6 Monate", f.Ergebnis.Text)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Einmalgeldanlage_Endkapital_rechnet()
        UI.Lauf(Sub()
                    Using f As New Einmalgeldanlage_Endkapital
                        f.Show()
                        ' With r = 0, m = 1 and 12 periods, Sparplan gives 10000 · 1,04^12.
                        f.Anfangskapital.Value = 10000 : f.Zinssatz.Value = 4 : f.Anspardauer.Value = 12
                        f.Berechnen.PerformClick()
                        Assert.Equal(Sparplan(10000, 0, 4, 1, 12), Zahl(f.Ergebnis.Text), 2)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Einmalgeldanlage_Anfangskapital_rechnet()
        UI.Lauf(Sub()
                    Using f As New Einmalgeldanlage_Anfangskapital
                        f.Show()
                        ' The end capital is 5000 · 1,025^7, so the form has to solve back to
                        ' 5.000,00 €.
                        f.Zinssatz.Value = 2.5 : f.Anspardauer.Value = 7 : f.Endkapital.Value = Sparplan(5000, 0, 2.5, 1, 7)
                        f.Berechnen.PerformClick()
                        Assert.Equal("5.000,00 €", f.Ergebnis.Text)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Einmalgeldanlage_Rendite_rechnet()
        UI.Lauf(Sub()
                    Using f As New Einmalgeldanlage_Rendite
                        f.Show()
                        ' The end value of 4 % over 12 years has to give back the yield "4,0000
                        ' %".
                        f.Anfangskapital.Value = 10000 : f.Anspardauer.Value = 12 : f.Endkapital.Value = Sparplan(10000, 0, 4, 1, 12)
                        f.Berechnen.PerformClick()
                        Assert.Equal("4,0000 %", f.Ergebnis.Text)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Einmalgeldanlage_Anspardauer_rechnet()
        UI.Lauf(Sub()
                    Using f As New Einmalgeldanlage_Anspardauer
                        f.Show()
                        ' The same end value with the rate given has to give back 12 whole years
                        ' and 0 months.
                        f.Anfangskapital.Value = 10000 : f.Zinssatz.Value = 4 : f.Endkapital.Value = Sparplan(10000, 0, 4, 1, 12)
                        f.Berechnen.PerformClick()
                        Assert.Equal("12 Jahre, 0 Monate", f.Ergebnis.Text)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Rente_Rate_rechnet()
        UI.Lauf(Sub()
                    Using f As New Rente_Rate
                        f.Show()
                        ' Rentenkapital(1, …) is the capital needed per 1 € of monthly withdrawal
                        ' over 240 months, so 100000 divided by it is the monthly pension.
                        f.Anfangskapital.Value = 100000 : f.Zahlungsweise.SelectedIndex = 0 : f.Zinssatz.Value = 3 : f.Entnahmedauer.Value = 20
                        f.Berechnen.PerformClick()
                        Assert.Equal(100000 / Rentenkapital(1, 3, 12, 240), Zahl(f.Ergebnis.Text), 2)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Rente_Anfangskapital_rechnet()
        UI.Lauf(Sub()
                    Using f As New Rente_Anfangskapital
                        f.Show()
                        ' Quarterly withdrawals over 15 years are 60 payments of 1500 €.
                        f.Rentenbetrag.Value = 1500 : f.Zahlungsweise.SelectedIndex = 1 : f.Zinssatz.Value = 4 : f.Entnahmedauer.Value = 15
                        f.Berechnen.PerformClick()
                        Assert.Equal(Rentenkapital(1500, 4, 4, 60), Zahl(f.Ergebnis.Text), 2)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Rente_Entnahmedauer_rechnet()
        UI.Lauf(Sub()
                    Using f As New Rente_Entnahmedauer
                        f.Show()
                        ' The capital covers exactly 200 monthly withdrawals, which the form has
                        ' to report as 16 years and 8 months.
                        f.Anfangskapital.Value = Rentenkapital(500, 3, 12, 200) : f.Rentenbetrag.Value = 500 : f.Zahlungsweise.SelectedIndex = 0 : f.Zinssatz.Value = 3
                        f.Berechnen.PerformClick()
                        Assert.Equal("16 Jahre, 8 Monate", f.Ergebnis.Text)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub EwigeRente_Rentenbetrag_rechnet()
        UI.Lauf(Sub()
                    Using f As New EwigeRente_Rentenbetrag
                        f.Show()
                        ' With no end date, the withdrawal is one period's interest: 100000 ·
                        ' (1,03^(1/12) − 1) ≈ 246,63 €.
                        f.Anfangskapital.Value = 100000 : f.Zahlungsweise.SelectedIndex = 0 : f.Zinssatz.Value = 3
                        f.Berechnen.PerformClick()
                        ' One month's interest on the kept capital.
                        Assert.Equal(Sparplan(100000, 0, 3, 12, 1) - 100000, Zahl(f.Ergebnis.Text), 2)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub EwigeRente_Anfangskapital_rechnet()
        UI.Lauf(Sub()
                    Using f As New EwigeRente_Anfangskapital
                        f.Show()
                        ' The expected capital is 250 divided by the quarterly interest per euro,
                        ' 1,04^(1/4) − 1.
                        f.Rentenbetrag.Value = 250 : f.Zahlungsweise.SelectedIndex = 1 : f.Zinssatz.Value = 4
                        f.Berechnen.PerformClick()
                        ' The capital whose quarter's interest is the withdrawal.
                        Assert.Equal(250 / (Sparplan(1, 0, 4, 4, 1) - 1), Zahl(f.Ergebnis.Text), 2)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub EwigeRente_Zins_rechnet()
        UI.Lauf(Sub()
                    Using f As New EwigeRente_Zins
                        f.Show()
                        ' The withdrawal is the monthly interest of 3 % from
                        ' EwigeRente_Rentenbetrag, so solving for the rate has to return 3,0000 %.
                        f.Anfangskapital.Value = 100000 : f.Rentenbetrag.Value = Sparplan(100000, 0, 3, 12, 1) - 100000 : f.Zahlungsweise.SelectedIndex = 0
                        f.Berechnen.PerformClick()
                        Assert.Equal("3,0000 %", f.Ergebnis.Text)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Falsches_Feld_meldet_und_loescht_das_Ergebnis()
        UI.Lauf(Sub()
                    Using f As New Ratensparen
                        f.Show()
                        ' Zahlungsweise is not set here. The first click has to produce a result,
                        ' so that the later empty box shows the result really was removed.
                        f.Anfangskapital.Value = 1000 : f.Rate.Value = 100 : f.Zinssatz.Value = 3 : f.Anspardauer.Value = 10
                        f.Berechnen.PerformClick()
                        Assert.NotEqual("", f.Ergebnis.Text)
                        ' A non-numeric rate has to produce a message that names the field
                        ' "Sparrate".
                        f.Rate.Text = "zehn"
                        Meldet(f.Berechnen, f.Ergebnis, "Sparrate")
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Rente_die_nie_aufgebraucht_wird_meldet()
        UI.Lauf(Sub()
                    Using f As New Rente_Entnahmedauer
                        f.Show()
                        ' 3 % a year give about 246,63 € a month on 100.000 €.
                        f.Anfangskapital.Value = 100000 : f.Rentenbetrag.Value = 240 : f.Zahlungsweise.SelectedIndex = 0 : f.Zinssatz.Value = 3
                        ' 240 € is below the monthly interest, so the balance never falls and no
                        ' duration exists.
                        Meldet(f.Berechnen, f.Ergebnis, "nie aufgebraucht")
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Einmalgeldanlage_Rendite_ohne_Anfangskapital_meldet()
        UI.Lauf(Sub()
                    Using f As New Einmalgeldanlage_Rendite
                        f.Show()
                        ' A zero start capital never grows to 16000 at any rate, so the form
                        ' reports the missing start capital instead of a yield.
                        f.Anfangskapital.Value = 0 : f.Anspardauer.Value = 12 : f.Endkapital.Value = 16000
                        Meldet(f.Berechnen, f.Ergebnis, "Anfangskapital")
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Einmalgeldanlage_Anspardauer_ohne_Zins_meldet()
        UI.Lauf(Sub()
                    Using f As New Einmalgeldanlage_Anspardauer
                        f.Show()
                        ' At 0 % the 10000 € never reach 16000 €, so no duration can be found.
                        f.Anfangskapital.Value = 10000 : f.Zinssatz.Value = 0 : f.Endkapital.Value = 16000
                        Meldet(f.Berechnen, f.Ergebnis, "Ohne Zinsen")
                    End Using
                End Sub)
    End Sub
End Class
