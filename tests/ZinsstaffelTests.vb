''' <summary>
''' The Zinsstaffelrechner through its own buttons: an account of 10.000 € on 01.01.2024 and six
''' withdrawals of 500 € from 01.02.2024, 2 % credit and 8 % debit interest, posted quarterly,
''' 30/360, up to 31.12.2024. The expected figures come from an independent python3 calculation
''' (exact fractions, German 30/360 days, each quarter's interest rounded to cents and credited):
''' interest 47,00 / 40,32 / 35,46 / 35,61, final balance 7.158,39, effective rate by PAngV(2000)
''' 2,0169 %.
''' </summary>
Public Class ZinsstaffelTests

    Private Shared ReadOnly Zinsen() As Double = {47.0, 40.32, 35.46, 35.61}

    Private Shared Sub Konto(ByVal f As Zinsstaffel)
        f.Show()
        ' The opening 10.000 € is entered once, on the day the first rate entry starts, so
        ' interest runs from the first day.
        Zahlung(f, #1/1/2024#, 10000, 1)
        ' Six withdrawals of −500 € from 01.02.2024 take 3.000 € in all, so the balance never
        ' drops below 7.000 € and only credit interest arises.
        Zahlung(f, #2/1/2024#, -500, 6)
        ' The rate controls are filled only after tab index 1 is selected, the same order every
        ' test here uses.
        f.TabA.SelectedIndex = 1
        ' One rate entry, valid from 01.01.2024, with 2 % credit and 8 % debit interest; Button3
        ' stores it, and Zinsen_auszahlen presses it once per entry to add a second one from
        ' 01.07.
        f.Gültigkeits_Datum.Value = #1/1/2024# : f.Guthaben_Zins1.Value = 2 : f.Kredit_Zins1.Value = 8
        f.Button3.PerformClick()
        ' Combo4 index 2 with combo7 index 0 is the quarterly 30/360 setting the class summary
        ' describes.
        f.Combo4.SelectedIndex = 2 : f.combo7.SelectedIndex = 0
        ' The handler stored under Zinsstaffel_Abfrage sets "Berechnen bis" to 31.12.2024, and
        ' every test that calls Konto and then presses Berechnen relies on it.
        UI.Dialoge(GetType(Zinsstaffel_Abfrage)) = Sub(d) CType(d, Zinsstaffel_Abfrage).Kontoschluss_Datum.Value = #12/31/2024#
    End Sub

    ''' <summary>
    ''' Zahlung enters one payment series and adds it with Button2: start date, amount (negative for
    ''' a withdrawal), number of instalments, spacing 1 and Combo5 index 0. For example, Zahlung(f,
    ''' #2/1/2024#, -500, 6) gives the six withdrawals of Konto.
    ''' </summary>
    Private Shared Sub Zahlung(ByVal f As Zinsstaffel, ByVal datum As Date, ByVal betrag As Double, ByVal anzahl As Integer)
        f.Begdatum.Value = datum : f.Betrag.Value = betrag : f.Ratzahl.Value = anzahl : f.Abstand.Value = 1 : f.Combo5.SelectedIndex = 0
        f.Button2.PerformClick()
    End Sub

    ''' <summary>Mono's next file dialog: type the file name and press its button.</summary>
    Private Shared Sub Dateiwahl(ByVal name As String)
        ' The file dialog form is a non-public nested type, so its key is looked up by reflection
        ' through the name "DialogForm".
        UI.Dialoge(GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)) =
            Sub(d)
                ' The name goes into the first editable combo box (DropDown style); First throws
                ' if the form has none, which fails the test instead of saving under a wrong name.
                d.Controls.OfType(Of ComboBox)().First(Function(k) k.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                d.AcceptButton.PerformClick()
            End Sub
    End Sub

    <Fact> Public Sub Berechnen_Zinsen_Endsaldo_Effektivzins()
        UI.Lauf(Sub()
                    Using f As New Zinsstaffel
                        Konto(f)
                        f.Combo6.SelectedIndex = 0
                        ' Abbrechen in "Berechnen bis", or a date before the first payment, stops
                        ' this run only.
                        Dim bis = UI.Dialoge(GetType(Zinsstaffel_Abfrage))
                        UI.Dialoge(GetType(Zinsstaffel_Abfrage)) = Sub(d) CType(d, Zinsstaffel_Abfrage).Abbrechen.PerformClick()
                        f.Berechnen.PerformClick()
                        Assert.False(f.GroupBoxE.Visible)
                        UI.Dialoge(GetType(Zinsstaffel_Abfrage)) = bis
                        f.Berechnen.PerformClick()
                        Assert.True(f.GroupBoxE.Visible)
                        ' 31.12.2023 lies before the first payment on 01.01.2024, so the run must
                        ' stop with the message in TTs and hide GroupBoxE again, even though the
                        ' previous run showed it.
                        UI.Dialoge(GetType(Zinsstaffel_Abfrage)) = Sub(d) CType(d, Zinsstaffel_Abfrage).Kontoschluss_Datum.Value = #12/31/2023#
                        f.Berechnen.PerformClick()
                        Assert.Equal("Das Datum ""Berechnen bis"" liegt vor der 1. Zahlung.", f.TTs.Text)
                        Assert.False(f.GroupBoxE.Visible)
                        UI.Dialoge(GetType(Zinsstaffel_Abfrage)) = bis
                        f.Berechnen.PerformClick()
                        ' A successful run must clear the message the failed run left in TTs.
                        Assert.Equal("", f.TTs.Text)
                        Dim gebucht As New List(Of Double)
                        ' Row 0 is the header. Rows with 2 in column 5 are interest postings, and
                        ' column 20 holds their amount; the four quarters give four such rows, in
                        ' date order.
                        For i = 1 To f.fgErg.Rows.Count - 1
                            If f.fgErg(i, 5) = 2 Then gebucht.Add(CDbl(f.fgErg(i, 20)))
                        Next
                        Assert.Equal(Zinsen.Length, gebucht.Count)
                        For q = 0 To Zinsen.Length - 1
                            ' A tolerance of 0,015 € lets each posting differ from the expected
                            ' value by at most one cent.
                            Assert.InRange(gebucht(q), Zinsen(q) - 0.015, Zinsen(q) + 0.015)
                        Next
                        Assert.InRange(CDbl(f.Endsaldo.Value), 7158.38, 7158.4)
                        ' The balance must equal the sum of the four totals to two decimals:
                        ' 10.000 − 3.000 + 158,39 (= 47,00 + 40,32 + 35,46 + 35,61) + 0 debit
                        ' interest = 7.158,39.
                        Assert.Equal(CDbl(f.Endsaldo.Value), CDbl(f.Einzahlungen.Value) + CDbl(f.Auszahlungen.Value) + CDbl(f.Guthabzinsen.Value) + CDbl(f.Kreditzinsen.Value), 2)
                        ' Another method recomputes the rate, another view shows the summary.
                        f.Combo6.SelectedIndex = 3
                        ' The rate is shown as text with a German decimal comma and four decimals.
                        Assert.Equal("2,0169 %", f.Erg_.Text)
                        f.Combo8.SelectedIndex = 5
                        ' Combo8 index 5 fills fgK with labels in column 1 and values in column 2.
                        ' First throws if no fee row exists, and the fee is 0,00 because no
                        ' payment was entered with Check3 set.
                        Assert.Contains(Enumerable.Range(0, f.fgK.Rows.Count).Select(Function(r) CStr(f.fgK(r, 1))), Function(t) t = "Endsaldo")
                        Dim gebühr = Enumerable.Range(0, f.fgK.Rows.Count).First(Function(r) CStr(f.fgK(r, 1)) = "Bankgebühr-/Gutschrift")
                        Assert.Equal("0,00", CStr(f.fgK(gebühr, 2)))
                    End Using
                End Sub)
    End Sub

    ''' <summary>
    ''' "Zinsen auszahlen" against "gutschreiben": 1.000 € on 01.01.2024, 500 € on 01.07.2024, 2 %
    ''' and from 01.07.2024 3 %, kal/kal, posted yearly, up to 31.12.2024: 9,95 + 22,50 = 32,45
    ''' interest, credited (1.532,45) or paid out on 31.12. (1.500,00) at the same effective rate.
    ''' With own dates 30.06. and 31.12. the 9,89 of the first half leave on 30.06., and the second
    ''' half earns 0,05 (one day on 1.000) + 22,50 (on 1.500) alone.
    ''' </summary>
    <Fact> Public Sub Zinsen_auszahlen()
        UI.Lauf(Sub()
                    Using f As New Zinsstaffel
                        f.Show()
                        Zahlung(f, #1/1/2024#, 1000, 1)
                        Zahlung(f, #7/1/2024#, 500, 1)
                        f.TabA.SelectedIndex = 1
                        f.Gültigkeits_Datum.Value = #1/1/2024# : f.Guthaben_Zins1.Value = 2
                        f.Button3.PerformClick()
                        f.Gültigkeits_Datum.Value = #7/1/2024# : f.Guthaben_Zins1.Value = 3
                        f.Button3.PerformClick()
                        f.Combo4.SelectedIndex = 5 : f.combo7.SelectedIndex = 1
                        UI.Dialoge(GetType(Zinsstaffel_Abfrage)) = Sub(d) CType(d, Zinsstaffel_Abfrage).Kontoschluss_Datum.Value = #12/31/2024#
                        f.Berechnen.PerformClick()
                        ' 1.000 + 500 + 32,45 = 1.532,45; the interest parts match 1.000 × 2 % ×
                        ' 182/366 = 9,95 and 1.500 × 3 % × 183/366 = 22,50.
                        Assert.Equal(1532.45, CDbl(f.Endsaldo.Value), 2)
                        ' The rate with interest credited is kept, so it can be compared after
                        ' switching to payout.
                        Dim rate As String = f.Erg_.Text
                        Assert.NotEqual("", rate)
                        f.combo9.SelectedIndex = 1
                        f.Berechnen.PerformClick()
                        ' With combo9 index 1, the last row of fgErg is the 31.12. posting:
                        ' interest in column 20, the payout as a payment in column 3, and the
                        ' balance after it in column 21.
                        Dim z As Integer = f.fgErg.Rows.Count - 1
                        Assert.Equal(#12/31/2024#, CDate(f.fgErg(z, 1)))
                        Assert.Equal(32.45, CDbl(f.fgErg(z, 20)), 2)
                        Assert.Equal(-32.45, CDbl(f.fgErg(z, 3)), 2)
                        Assert.Equal(1500.0, CDbl(f.fgErg(z, 21)), 2)
                        Assert.Equal(32.45, CDbl(f.Guthabzinsen.Value), 2)
                        Assert.Equal(-32.45, CDbl(f.Auszahlungen.Value), 2)
                        Assert.Equal(1500.0, CDbl(f.Endsaldo.Value), 2)
                        Assert.Equal(rate, f.Erg_.Text)
                        ' Combo4 index 7 takes its posting dates from fgVerr, whose first data row
                        ' is row 1, with dates written as "DD.MM.".
                        f.Combo4.SelectedIndex = 7 : f.fgVerr(1, 1) = "30.06."
                        f.Berechnen.PerformClick()
                        Assert.Equal(#6/30/2024#, CDate(f.fgErg(3, 1)))
                        ' 9,89 matches 1.000 × 2 % × 181/366 and leaves the account on 30.06., so
                        ' the balance in column 21 is back to 1.000.
                        Assert.Equal(-9.89, CDbl(f.fgErg(3, 3)), 2)
                        Assert.Equal(1000.0, CDbl(f.fgErg(3, 21)), 2)
                        Assert.Equal(22.55, CDbl(f.fgErg(f.fgErg.Rows.Count - 1, 20)), 2)
                        ' The two payouts, −9,89 − 22,55 = −32,44, come to one cent less than the
                        ' single yearly payout of 32,45.
                        Assert.Equal(-32.44, CDbl(f.Auszahlungen.Value), 2)
                        Assert.Equal(1500.0, CDbl(f.Endsaldo.Value), 2)
                    End Using
                    ' Credit and debit interest in one quarter: 2.000 € on 01.01.2024, 3 × −1.000 €
                    ' monthly from 15.03., a fee of 5 € on 30.06.; 1 % / 2 % above 1.500 and 8 % /
                    ' 12 % above 500 (from 01.07. on the whole balance), quarterly, 30/360, up to
                    ' 30.09.: the 0,42 credit of 31.03.–15.04. leaves on 30.06., the 12,50 debit
                    ' stays, and 1 + 89 days on −1.017,50 add 0,28 + 30,19.
                    Using f As New Zinsstaffel
                        f.Show()
                        Zahlung(f, #1/1/2024#, 2000, 1)
                        Zahlung(f, #3/15/2024#, -1000, 3)
                        ' The −5 € on 30.06. is entered with Check3 set, which the block comment
                        ' calls the fee.
                        f.Check3.Checked = True : Zahlung(f, #6/30/2024#, -5, 1)
                        f.TabA.SelectedIndex = 1
                        ' Both entries have the same tiers; rb1 is checked only for the one from
                        ' 01.07., which the block comment describes as interest on the whole
                        ' balance.
                        For Each d In {#1/1/2024#, #7/1/2024#}
                            f.Gültigkeits_Datum.Value = d : f.Guthaben_Zins1.Value = 1 : f.Guthaben_Zins2.Value = 2 : f.Guthabenlinie.Value = 1500
                            f.Kredit_Zins1.Value = 8 : f.Kredit_Zins2.Value = 12 : f.Kreditlinie.Value = 500 : f.rb1.Checked = (d = #7/1/2024#)
                            f.Button3.PerformClick()
                        Next
                        f.Combo4.SelectedIndex = 2 : f.combo7.SelectedIndex = 0 : f.combo9.SelectedIndex = 1
                        UI.Dialoge(GetType(Zinsstaffel_Abfrage)) = Sub(d) CType(d, Zinsstaffel_Abfrage).Kontoschluss_Datum.Value = #9/30/2024#
                        f.Berechnen.PerformClick()
                        ' The row for the 30.06. interest posting is found by its date in column 1
                        ' and the posting marker 2 in column 5; First throws if no such row
                        ' exists.
                        Dim r = Enumerable.Range(1, f.fgErg.Rows.Count - 1).First(Function(k) CDate(f.fgErg(k, 1)) = #6/30/2024# And f.fgErg(k, 5) = 2)
                        Assert.Equal(-0.42, CDbl(f.fgErg(r, 3)), 2)
                        ' −2.000 + 5 … in detail: 2.000 − 3 × 1.000 − 5 = −1.005, and the kept
                        ' debit of −12,50 gives −1.017,50, while the credited 0,42 is paid out
                        ' again.
                        Assert.Equal(-1017.5, CDbl(f.fgErg(r, 21)), 2)
                        ' −1.017,50 − 0,28 − 30,19 = −1.047,97.
                        Assert.Equal(-1047.97, CDbl(f.Endsaldo.Value), 2)
                    End Using
                    ' Debit before credit in one quarter: −1.000 € on 01.01.2024, 3.000 € on 30.04.,
                    ' 12 % credit and debit interest, quarterly, 30/360: on 30.06. the 39,41 credit
                    ' of 30.04.–30.06. leaves and the 10,30 debit of 31.03.–30.04. stays.
                    Using f As New Zinsstaffel
                        f.Show()
                        Zahlung(f, #1/1/2024#, -1000, 1)
                        Zahlung(f, #4/30/2024#, 3000, 1)
                        f.TabA.SelectedIndex = 1
                        f.Gültigkeits_Datum.Value = #1/1/2024# : f.Guthaben_Zins1.Value = 12 : f.Kredit_Zins1.Value = 12
                        f.Button3.PerformClick()
                        f.Combo4.SelectedIndex = 2 : f.combo7.SelectedIndex = 0 : f.combo9.SelectedIndex = 1
                        UI.Dialoge(GetType(Zinsstaffel_Abfrage)) = Sub(d) CType(d, Zinsstaffel_Abfrage).Kontoschluss_Datum.Value = #9/30/2024#
                        f.Berechnen.PerformClick()
                        Dim r = Enumerable.Range(1, f.fgErg.Rows.Count - 1).First(Function(k) CDate(f.fgErg(k, 1)) = #6/30/2024# And f.fgErg(k, 5) = 2)
                        Assert.Equal(-39.41, CDbl(f.fgErg(r, 3)), 2)
                        ' −1.000 − 29,67 (first-quarter debit, 1.000 × 12 % × 89/360) + 3.000 −
                        ' 10,30 = 1.960,03; the 39,41 credit is paid out and does not stay.
                        Assert.Equal(1960.03, CDbl(f.fgErg(r, 21)), 2)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Berechnen_ohne_Zahlungen()
        UI.Lauf(Sub()
                    Using f As New Zinsstaffel
                        f.Show()
                        ' A new form has no payments, so Berechnen must report this in TTs and
                        ' show no results.
                        f.Berechnen.PerformClick()
                        Assert.Equal("Es gibt keine Zahlungen und daher nichts zu berechnen.", f.TTs.Text)
                        Assert.False(f.GroupBoxE.Visible)
                    End Using
                End Sub)
    End Sub

    ''' <summary>
    ''' Own interest dates ("sonstige Termine") at the quarter ends give the same account. Datei >
    ''' Speichern on the named file then keeps a changed "Zinsen" choice and date for a fresh form,
    ''' where an added payment is a change to save.
    ''' </summary>
    <Fact> Public Sub Speichern_unter_und_öffnen()
        Dim datei As String = IO.Path.Combine(IO.Path.GetTempPath(), "ZinsstaffelTest.ZSR")
        ' A fixed temporary path is deleted first, so a file from an earlier run cannot be opened
        ' by mistake; File.Delete does not throw if the file is missing.
        IO.File.Delete(datei)
        UI.Lauf(Sub()
                    Using f As New Zinsstaffel
                        Konto(f)
                        f.Combo4.SelectedIndex = 7
                        ' Own dates at three quarter ends, together with the end date 31.12., must
                        ' give the same balance as the quarterly setting in Konto.
                        f.fgVerr(1, 1) = "31.03." : f.fgVerr(2, 1) = "30.06." : f.fgVerr(3, 1) = "30.09."
                        ' A note longer than a 128-byte record.
                        Dim notiz As String = "Girokonto" & New String("."c, 200)
                        f.Notiz.Value = notiz
                        f.Berechnen.PerformClick()
                        Dim saldo As Double = CDbl(f.Endsaldo.Value)
                        Assert.InRange(saldo, 7158.38, 7158.4)
                        Dateiwahl(datei)
                        f.SpeichernUnterToolStripMenuItem1.PerformClick()
                        ' The default Zinsstaffel_Abfrage instance gets a different end date.
                        ' After Öffnen the handler is removed, yet the run must reproduce the
                        ' saved balance, so the date from the file has to replace this one.
                        Geldanlagen.My.MyProject.Forms.Zinsstaffel_Abfrage.Kontoschluss_Datum.Value = #6/30/2024#
                        f.ToolStripButtonNeu.PerformClick()
                        ' Neu must clear the own dates, so their return after Öffnen proves they
                        ' came from the file.
                        Assert.Equal("", CStr(f.fgVerr(1, 1)))
                        Dateiwahl(datei)
                        f.ÖffnenToolStripMenuItem.PerformClick()
                        Assert.Equal(7, f.Combo4.SelectedIndex)
                        Assert.Equal("30.06.", CStr(f.fgVerr(2, 1)))
                        ' The whole note, longer than one record, must come back unchanged.
                        Assert.Equal(notiz, f.Notiz.Text)
                        UI.Dialoge.Remove(GetType(Zinsstaffel_Abfrage))
                        f.Berechnen.PerformClick()
                        Assert.True(f.GroupBoxE.Visible)
                        Assert.Equal(saldo, CDbl(f.Endsaldo.Value))
                        f.combo9.SelectedIndex = 1 : f.fgVerr(2, 1) = "31.05."
                        ' No file name is chosen here, so this save must write to the file already
                        ' opened; the fresh form then has to read the changed payout choice and
                        ' date.
                        f.SpeichernUnterToolStripMenuItem.PerformClick()
                    End Using
                    Using g As New Zinsstaffel
                        g.Show()
                        Dateiwahl(datei)
                        g.ÖffnenToolStripMenuItem.PerformClick()
                        Assert.Equal(1, g.combo9.SelectedIndex)
                        Assert.Equal("31.05.", CStr(g.fgVerr(2, 1)))
                        Zahlung(g, #3/1/2024#, 100, 1)
                        Dim vorher As Integer = UI.Meldungen.Count
                        ' A No is queued for the question on closing. The message count must rise
                        ' by exactly one, which shows the added payment counts as an unsaved
                        ' change.
                        UI.Antworten.Enqueue(DialogResult.No)
                        g.BeendenToolStripMenuItem.PerformClick()
                        Assert.Equal(vorher + 1, UI.Meldungen.Count)
                    End Using
                End Sub)
    End Sub

End Class
