''' <summary>
''' Inflation and SkontoRechner through their own buttons and menu items: compute against a
''' calculation made here, new, save and open, closing with unsaved data and Skonto's refusals.
''' </summary>
Public Class InflationSkontoTests

    ''' <summary>Mono's next file dialog: type the file name and press its button.</summary>
    Private Shared Sub Dateiwahl(ByVal name As String)
        ' Mono's file dialog form is a non-public type nested in CommonDialog, so it is looked up
        ' by reflection and the handler is keyed by that type.
        UI.Dialoge(GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)) =
            Sub(d)
                ' The first ComboBox with DropDown style is the editable file name box, and its
                ' text becomes the chosen path.
                d.Controls.OfType(Of ComboBox)().First(Function(k) k.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                d.AcceptButton.PerformClick()
            End Sub
    End Sub

    ''' <summary>Enters text into a field as the user does: focus in, type, focus out.</summary>
    Private Shared Sub Eingabe(ByVal feld As Control, ByVal text As String, ByVal weiter As Control)
        ' Focus goes in before the text is set and moves to another control afterwards, because
        ' tests such as the rate check depend on what the form does when the field is left.
        feld.Focus()
        feld.Text = text
        weiter.Focus()
    End Sub

    ''' <summary>Inflation: capital / (1 + rate)^(days / 360), days counted 30/360.</summary>
    <Fact> Public Sub Inflation_Berechnen()
        UI.Lauf(Sub()
                    Using f As New Inflation
                        f.Show()
                        ' 15.01.2020 to 15.01.2030 is 10 years of 360 days, hence the expected
                        ' 3600.
                        f.Anfvermögen.Value = 10000 : f.Anfdatum.Value = #1/15/2020# : f.Zins.Value = 2 : f.Enddatum.Value = #1/15/2030#
                        f.Berechnen.PerformClick()
                        Assert.Equal(3600, CInt(f.Zeitraum.Value))
                        ' 10000 / 1.02^10 = 10000 / 1.21899 ≈ 8203.48, the figure the next line
                        ' expects in German format.
                        Assert.Equal(Math.Round(10000 / 1.02 ^ 10, 2), CDbl(f.EV.Value))
                        Assert.Equal("einem Wert von € 8.203,48 am 15.01.2030", f.E3.Text)
                        ' A comparison date in the past: 15.06.2024 back to 15.12.2019 is -5 * 360 + 6 * 30 days.
                        f.Anfdatum.Value = #6/15/2024# : f.Zins.Value = 3.5 : f.Enddatum.Value = #12/15/2019#
                        f.Berechnen.PerformClick()
                        Assert.Equal(-1620, CInt(f.Zeitraum.Value))
                        ' At -1620 days the exponent is -4.5, so dividing by 1.035^-4.5 becomes
                        ' multiplying by 1.035^4.5. That gives about 11674 rather than less than
                        ' 10000.
                        Assert.Equal(Math.Round(10000 * 1.035 ^ 4.5, 2), CDbl(f.EV.Value))
                        ' A hundred years are 36000 days.
                        f.Anfdatum.Value = #1/1/1950# : f.Enddatum.Value = #1/1/2050#
                        f.Berechnen.PerformClick()
                        ' 100 years × 360 days = 36000, and the result box still shows for this
                        ' span.
                        Assert.Equal(36000, CInt(f.Zeitraum.Value))
                        Assert.True(f.Ergbox.Visible)
                    End Using
                End Sub)
    End Sub

    ''' <summary>Letters in the rate are not read: leaving the field puts back the last rate, which Berechnen then uses.</summary>
    <Fact> Public Sub Inflation_Buchstaben_im_Zins()
        UI.Lauf(Sub()
                    Using f As New Inflation
                        f.Show()
                        f.Anfvermögen.Value = 10000 : f.Anfdatum.Value = #1/15/2020# : f.Enddatum.Value = #1/15/2030#
                        ' This leaves 2 as the last accepted rate.
                        Eingabe(f.Zins, "2", f.Enddatum)
                        ' Emptied first, then letters: the 2 from before the edit comes back.
                        f.Zins.Focus() : f.Zins.Text = ""
                        Eingabe(f.Zins, "zwei", f.Enddatum)
                        f.Berechnen.PerformClick()
                        Assert.Equal("2", f.Zins.Text)
                        ' The result equals the 2 % case above: 8203.48 from 10000 over 3600 days.
                        Assert.Equal(Math.Round(10000 / 1.02 ^ 10, 2), CDbl(f.EV.Value))
                    End Using
                End Sub)
    End Sub

    ''' <summary>The 30/360 day count under Inflation: the 31st and the end of February count as the 30th.</summary>
    <Fact> Public Sub Inflation_Zinstage_Monatsende()
        UI.Lauf(Sub()
                    Using f As New Inflation
                        f.Show()
                        f.Anfvermögen.Value = 1000 : f.Zins.Value = 2
                        ' 31.01 counts as the 30th, and 29.02.2024, the end of a leap-year
                        ' February, counts as 30.02, which makes one 30-day month.
                        f.Anfdatum.Value = #1/31/2024# : f.Enddatum.Value = #2/29/2024#
                        f.Berechnen.PerformClick()
                        Assert.Equal(30, CInt(f.Zeitraum.Value))
                        ' In 2023 February ends on the 28th, which counts as the 30th, and 31.03
                        ' counts as the 30th too, so again 30 days.
                        f.Anfdatum.Value = #2/28/2023# : f.Enddatum.Value = #3/31/2023#
                        f.Berechnen.PerformClick()
                        Assert.Equal(30, CInt(f.Zeitraum.Value))
                        ' Swapping the dates keeps the magnitude and flips the sign to -30.
                        f.Anfdatum.Value = #3/31/2023# : f.Enddatum.Value = #2/28/2023#
                        f.Berechnen.PerformClick()
                        Assert.Equal(-30, CInt(f.Zeitraum.Value))
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Inflation_Neu()
        UI.Lauf(Sub()
                    Using f As New Inflation
                        f.Show()
                        Eingabe(f.Anfvermögen, "5000", f.Zins)
                        f.Berechnen.PerformClick()
                        ' Messages are counted from here, and each of the two New clicks below
                        ' adds one prompt, giving vorher + 2.
                        Dim vorher As Integer = UI.Meldungen.Count
                        ' Yes with a cancelled save dialog keeps the inputs.
                        UI.Antworten.Enqueue(DialogResult.Yes)
                        f.ToolStripButtonNeu.PerformClick()
                        Assert.Equal(5000.0, CDbl(f.Anfvermögen.Value))
                        UI.Antworten.Enqueue(DialogResult.No)
                        f.ToolStripButtonNeu.PerformClick()
                        Assert.Equal(vorher + 2, UI.Meldungen.Count)
                        ' After No the inputs are reset: amount 0, end date today and no result
                        ' box.
                        Assert.Equal(0.0, CDbl(f.Anfvermögen.Value))
                        Assert.Equal(Today, CDate(f.Enddatum.Value))
                        Assert.False(f.Ergbox.Visible)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Inflation_speichern_und_öffnen()
        ' The temp file has a fixed name and is deleted first, so only this run's save can satisfy
        ' the assertions.
        Dim datei As String = IO.Path.Combine(IO.Path.GetTempPath(), "InflationTest.IRB")
        IO.File.Delete(datei)
        UI.Lauf(Sub()
                    Using f As New Inflation
                        f.Show()
                        f.Anfvermögen.Value = 2500 : f.Anfdatum.Value = #3/1/2021# : f.Zins.Value = 1.5 : f.Enddatum.Value = #3/1/2031# : f.Notiz.Value = "Sparbuch"
                        ' Dateiwahl must come before the click, since Save As shows the file
                        ' dialog within it.
                        Dateiwahl(datei)
                        f.SpeichernUnterToolStripMenuItem1.PerformClick()
                        ' The count is taken after this New, so anything it shows does not enter
                        ' the vorher + 1 check.
                        f.ToolStripButtonNeu.PerformClick()
                        ' Open asks about unsaved edits first, as New does.
                        Eingabe(f.Anfvermögen, "700", f.Zins)
                        Dim vorher As Integer = UI.Meldungen.Count
                        ' No discards the 700 so that Open reads the saved file, and that single
                        ' prompt gives vorher + 1.
                        UI.Antworten.Enqueue(DialogResult.No)
                        Dateiwahl(datei)
                        f.ÖffnenToolStripMenuItem.PerformClick()
                        Assert.Equal(vorher + 1, UI.Meldungen.Count)
                        Assert.Equal(2500.0, CDbl(f.Anfvermögen.Value))
                        Assert.Equal(#3/1/2021#, CDate(f.Anfdatum.Value))
                        Assert.Equal(1.5, CDbl(f.Zins.Value))
                        Assert.Equal(#3/1/2031#, CDate(f.Enddatum.Value))
                        Assert.Equal("Sparbuch", f.Notiz.Text)
                        ' After opening, TTs holds the full path of the loaded file.
                        Assert.Equal(datei, f.TTs.Text)
                    End Using
                End Sub)
    End Sub

    ''' <summary>A changed note alone is unsaved data: Cancel keeps the window, No closes it.</summary>
    <Fact> Public Sub Inflation_schließen_fragt_nach_Speichern()
        UI.Lauf(Sub()
                    Dim f As New Inflation
                    f.Show()
                    ' Page 1 of TabA is selected before typing, and TabA takes the focus when the
                    ' note is left.
                    f.TabA.SelectedIndex = 1
                    Eingabe(f.Notiz, "Notiz", f.TabA)
                    Dim vorher As Integer = UI.Meldungen.Count
                    ' Cancel, Yes and No are enqueued one per Close, and each of the three Close
                    ' calls asks once, hence vorher + 3 at the end.
                    UI.Antworten.Enqueue(DialogResult.Cancel)
                    f.Close()
                    Assert.True(f.Visible)
                    ' Yes with a cancelled save dialog keeps the form open too.
                    UI.Antworten.Enqueue(DialogResult.Yes)
                    f.Close()
                    Assert.True(f.Visible)
                    UI.Antworten.Enqueue(DialogResult.No)
                    f.Close()
                    ' A form shown with Show is disposed by a completed Close, so IsDisposed shows
                    ' that No let it close.
                    Assert.True(f.IsDisposed)
                    Assert.Equal(vorher + 3, UI.Meldungen.Count)
                End Sub)
    End Sub

    ''' <summary>Skonto: discount, bank interest for T2 - T1 days on the reduced amount (360-day year), break-even rate.</summary>
    <Fact> Public Sub Skonto_Berechnen()
        UI.Lauf(Sub()
                    Using f As New SkontoRechner
                        f.Show()
                        ' Each array is assigned in order to Betrag, Skonto, T1, T2 and Zins. The
                        ' first set gives a 200 discount, 9800 * 10 % * 20 / 360 = 54.44 interest
                        ' and an advantage of 145.56. The second gives a 50 discount and 4950 * 25
                        ' % * 16 / 360 = 55.00 interest, so the verdict turns to "Kein Skonto
                        ' ziehen".
                        For Each d In {New Double() {10000, 2, 10, 30, 10}, New Double() {5000, 1, 14, 30, 25}}
                            f.Betrag.Value = d(0) : f.Skonto.Value = d(1) : f.T1.Value = d(2) : f.T2.Value = d(3) : f.Zins.Value = d(4)
                            f.Berechnen.PerformClick()
                            Dim ertrag = d(0) * d(1) / 100
                            Dim zinsen = Math.Round((d(0) - ertrag) * d(4) / 100 * (d(3) - d(2)) / 360, 2)
                            Assert.Equal(ertrag, CDbl(f.Skontoertrag.Value))
                            Assert.Equal(zinsen, CDbl(f.Zinskosten.Value))
                            ' The difference is compared to six decimals, since subtracting the
                            ' rounded interest from the discount can leave binary rounding error.
                            Assert.Equal(ertrag - zinsen, CDbl(f.Skontovorteil.Value), 6)
                            ' The break-even rate for the first set is 200 * 36000 / (9800 * 20) =
                            ' 36.7347, rounded to four places.
                            Assert.Equal(Math.Round(ertrag * 36000 / ((d(0) - ertrag) * (d(3) - d(2))), 4), CDbl(f.ZinsSkontokosten.Value))
                            Assert.Equal(If(ertrag > zinsen, "Skontoziehung ist vorteilhaft", "Kein Skonto ziehen; Zahlungsziel voll ausnutzen"), f.Urteil.Text)
                            ' Last day row: paying on day 1 costs interest for T2 - 1 days.
                            Assert.Equal("1.Tag", f.fg(CInt(d(2)), 1))
                            ' For the first set the index is 10 and the expected value is 9800 *
                            ' 10 % * 29 / 360 = 78.94.
                            Assert.Equal(Math.Round((d(0) - ertrag) * d(4) / 100 * (d(3) - 1) / 360, 2), CDbl(f.fg(CInt(d(2)), 3)))
                        Next
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Skonto_verweigert_Nullbetrag_und_zu_langes_Skontoziel()
        UI.Lauf(Sub()
                    Using f As New SkontoRechner
                        f.Show()
                        ' Betrag is not set, so the first refusal asks for the amount.
                        f.Skonto.Value = 2 : f.T1.Value = 10 : f.T2.Value = 30 : f.Zins.Value = 5
                        f.Berechnen.PerformClick()
                        Assert.Equal("Geben Sie den Rechnungsbetrag ein.", f.TTs.Text)
                        ' T1 = 30 equals T2 and is refused as well, because the message demands a
                        ' strictly smaller value.
                        f.Betrag.Value = 1000 : f.T1.Value = 30
                        f.Berechnen.PerformClick()
                        Assert.Equal("Das Zahlungsziel bei Skontoziehung muss kleiner als das Zahlungsziel ohne Skontoziehung sein.", f.TTs.Text)
                        ' After the refusal neither the result box nor the Excel button is
                        ' available.
                        Assert.False(f.ErgBox.Visible)
                        Assert.False(f.ToolStripExcel.Enabled)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Skonto_Neu()
        UI.Lauf(Sub()
                    Using f As New SkontoRechner
                        f.Show()
                        Eingabe(f.Betrag, "800", f.Zins)
                        ' The two New clicks each prompt once, hence vorher + 2.
                        Dim vorher As Integer = UI.Meldungen.Count
                        ' Yes with a cancelled save dialog keeps the inputs.
                        UI.Antworten.Enqueue(DialogResult.Yes)
                        f.NeuToolStripMenuItem.PerformClick()
                        Assert.Equal(800.0, CDbl(f.Betrag.Value))
                        UI.Antworten.Enqueue(DialogResult.No)
                        f.NeuToolStripMenuItem.PerformClick()
                        Assert.Equal(vorher + 2, UI.Meldungen.Count)
                        Assert.Equal(0.0, CDbl(f.Betrag.Value))
                        ' After No the caption is "Skonto - Geldanlagen".
                        Assert.Equal("Skonto - Geldanlagen", f.Text)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Skonto_speichern_und_öffnen()
        Dim datei As String = IO.Path.Combine(IO.Path.GetTempPath(), "SkontoTest.ifr")
        IO.File.Delete(datei)
        UI.Lauf(Sub()
                    Using f As New SkontoRechner
                        f.Show()
                        f.Betrag.Value = 1200 : f.Skonto.Value = 3 : f.T1.Value = 8 : f.T2.Value = 45 : f.Zins.Value = 7.5 : f.Notiz.Value = "Lieferant"
                        ' Dateiwahl is registered before Save because this save goes through the
                        ' file dialog for its path.
                        Dateiwahl(datei)
                        f.ToolStripButtonSpeichern.PerformClick()
                        f.ToolStripButtonNeu.PerformClick()
                        ' Open asks about unsaved edits first, as New does.
                        Eingabe(f.Betrag, "900", f.Zins)
                        ' The count is taken after New and the edit, so only Open's prompt is
                        ' measured.
                        Dim vorher As Integer = UI.Meldungen.Count
                        UI.Antworten.Enqueue(DialogResult.No)
                        Dateiwahl(datei)
                        f.ÖffnenToolStripMenuItem.PerformClick()
                        Assert.Equal(vorher + 1, UI.Meldungen.Count)
                        Assert.Equal(1200.0, CDbl(f.Betrag.Value))
                        Assert.Equal(3.0, CDbl(f.Skonto.Value))
                        Assert.Equal(8, CInt(f.T1.Value))
                        Assert.Equal(45, CInt(f.T2.Value))
                        Assert.Equal(7.5, CDbl(f.Zins.Value))
                        Assert.Equal("Lieferant", f.Notiz.Text)
                    End Using
                End Sub)
    End Sub

    ''' <summary>Passing through the empty note changes nothing; a changed amount asks before closing.</summary>
    <Fact> Public Sub Skonto_schließen_fragt_nach_Speichern()
        UI.Lauf(Sub()
                    Dim f As New SkontoRechner
                    f.Show()
                    f.TabA.SelectedIndex = 1
                    ' Leaving the empty note empty must not count as a change, so only the amount
                    ' typed next should cause the prompts.
                    Eingabe(f.Notiz, "", f.TabA)
                    Assert.Equal("", f.Notiz.Text)
                    f.TabA.SelectedIndex = 0
                    Eingabe(f.Betrag, "100", f.Zins)
                    Dim vorher As Integer = UI.Meldungen.Count
                    ' Cancel keeps the form shown, and No then closes and disposes it, which makes
                    ' two prompts in all.
                    UI.Antworten.Enqueue(DialogResult.Cancel)
                    f.Close()
                    Assert.True(f.Visible)
                    UI.Antworten.Enqueue(DialogResult.No)
                    f.Close()
                    Assert.True(f.IsDisposed)
                    Assert.Equal(vorher + 2, UI.Meldungen.Count)
                End Sub)
    End Sub
End Class
