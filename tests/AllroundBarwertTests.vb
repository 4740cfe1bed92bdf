Imports System.Reflection
Imports C1.Win.C1FlexGrid

''' <summary>
''' Allround_Effektivzinsrechner with its dialog AER_Abfrage, and BarwertRechner with
''' Barwert_Abfrage, through their own buttons, grids and dialogs. Expected values come from an
''' independent calculation (Python) with the formulas stated in Barwertmodul.
''' </summary>
Public Class AllroundBarwertTests

    ''' <summary>Mono's next file dialog: type the file name and press its button.</summary>
    Private Shared Sub Dateiwahl(ByVal name As String)
        UI.Dialoge(GetType(CommonDialog).GetNestedType("DialogForm", BindingFlags.NonPublic)) =
            Sub(d)
                d.Controls.OfType(Of ComboBox)().First(Function(k) k.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                d.AcceptButton.PerformClick()
            End Sub
    End Sub

    ''' <summary>Enters text into a field as the user does: focus in, type, focus out.</summary>
    Private Shared Sub Eingabe(ByVal feld As Control, ByVal text As String, ByVal weiter As Control)
        feld.Focus()
        feld.Text = text
        weiter.Focus()
    End Sub

    ''' <summary>One payment series as the user enters it, then "Hinzufügen".</summary>
    Private Shared Sub Reihe(ByVal f As Allround_Effektivzinsrechner, ByVal datum As String, ByVal betrag As String, ByVal anzahl As String, Optional ByVal einheit As Integer = 0)
        Eingabe(f.Begdatum, datum, f.Betrag)
        Eingabe(f.Betrag, betrag, f.Ratzahl)
        Eingabe(f.Ratzahl, anzahl, f.Abstand)
        f.Combo5.SelectedIndex = einheit
        f.Button2.PerformClick()
    End Sub

    ''' <summary>A loan inside the trial limit: -5.000 on 01.01.2024, 12 x 430 monthly from 01.02.2024.</summary>
    Private Shared Function Kredit() As Allround_Effektivzinsrechner
        Dim f As New Allround_Effektivzinsrechner
        f.Show()
        Reihe(f, "01.01.2024", "-5000", "1")
        Reihe(f, "01.02.2024", "430", "12")
        Return f
    End Function

    ''' <summary>An investment of 5.000 on 01.01.2024 and returns of -1.200 a year from 01.01.2025 to 01.01.2030.</summary>
    Private Shared Function Investition() As Allround_Effektivzinsrechner
        Dim f As New Allround_Effektivzinsrechner
        f.Show()
        Reihe(f, "01.01.2024", "5000", "1")
        Reihe(f, "01.01.2025", "-1200", "6", 1)
        Return f
    End Function

    ''' <summary>Berechnen: AER_Abfrage is filled by wahl and confirmed with OK.</summary>
    Private Shared Sub Berechnen(ByVal f As Allround_Effektivzinsrechner, ByVal wahl As Action(Of AER_Abfrage))
        UI.Dialoge(GetType(AER_Abfrage)) = Sub(d)
                                                wahl(CType(d, AER_Abfrage))
                                                CType(d, AER_Abfrage).OK.PerformClick()
                                            End Sub
        f.Berechnen.PerformClick()
    End Sub

    ''' <summary>Types into the grid's current cell as the user does, Enter after each text.</summary>
    Private Shared Sub Tippen(ByVal g As C1FlexGrid, ParamArray texte() As String)
        Dim zeichen = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each t In texte
            For Each c In t
                zeichen.Invoke(g, {New KeyPressEventArgs(c)})
            Next
            Taste(g, Keys.Enter)
        Next
    End Sub

    ''' <summary>Presses a key on the grid as the user does.</summary>
    Private Shared Sub Taste(ByVal g As C1FlexGrid, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>The loan in the present-value grid: -5.000 once on 01.01.2024, 430 every month, 12 times, from 01.02.2024.</summary>
    Private Shared Sub Zahlungen(ByVal f As BarwertRechner)
        f.fgB.Select(1, 1, 1, 1)
        Tippen(f.fgB, "010124", "-5000")
        f.fgB.Select(2, 1, 2, 1)
        Tippen(f.fgB, "1.2.2024", "430", "1", "12")
    End Sub

    ''' <summary>31.01. steps to the month ends; 30.04. only with "Folgezahlungen zum Monatsletzten"; dynamisation adds 10 % a stage.</summary>
    <Fact> Public Sub Allround_Zahlungsreihe_in_der_Vorschau()
        UI.Lauf(Sub()
                    Using f As New Allround_Effektivzinsrechner
                        f.Show()
                        Reihe(f, "31.01.2024", "100", "12")
                        Assert.Equal(12, f.fg_V.Rows.Count - 1)
                        Assert.Equal(#2/29/2024#, CDate(f.fg_V(2, 1)))
                        Assert.Equal(#12/31/2024#, CDate(f.fg_V(12, 1)))
                        Eingabe(f.Begdatum, "30.04.2024", f.Betrag)
                        Eingabe(f.Ratzahl, "12", f.Abstand)
                        Assert.True(f.check2.Visible)
                        f.check2.Checked = True
                        Eingabe(f.Betrag, "100", f.Abstand)
                        f.Button2.PerformClick()
                        Assert.Equal(#5/31/2024#, CDate(f.fg_V(2, 1)))
                        f.check1.Checked = True
                        Eingabe(f.Stufen, "3", f.Delta)
                        Eingabe(f.Delta, "10", f.Delta2)
                        Reihe(f, "31.01.2025", "100", "12")
                        Assert.Equal(36, f.fg_V.Rows.Count - 1)
                        Assert.Equal(100.0, CDbl(f.fg_V(12, 4)), 6)
                        Assert.Equal(110.0, CDbl(f.fg_V(13, 4)), 6)
                        Assert.Equal(#2/28/2026#, CDate(f.fg_V(14, 1)))
                        Assert.Equal(121.0, CDbl(f.fg_V(36, 4)), 6)
                        Assert.Equal("Ja", f.fg(3, 9))
                    End Using
                End Sub)
    End Sub

    ''' <summary>The four methods of AER_Abfrage on the loan; afterwards the print button is ready.</summary>
    <Fact> Public Sub Allround_Effektivzins_je_Methode()
        UI.Lauf(Sub()
                    Using f = Kredit()
                        Dim erwartet() As Double = {5.960280458, 6.015170305, 6.02814601, 6.015170305}
                        For m = 0 To 3
                            Berechnen(f, Sub(d) d.Combo1.SelectedIndex = m)
                            Assert.Equal(Format(erwartet(m), "###,#0.0000") & " %", f.Erg_.Text)
                        Next
                        Assert.Equal("Effektivzins PangV(2000)", f.LabelErg.Text)
                        Assert.True(f.GroupBoxE.Visible)
                        Assert.True(f.p.Enabled)
                        Assert.Equal(13, f.fgEff.Rows.Count - 1)
                    End Using
                End Sub)
    End Sub

    ''' <summary>PAngV (alt) at 10 % on 01.01.2024.</summary>
    <Fact> Public Sub Allround_Barwert()
        UI.Lauf(Sub()
                    Using f = Kredit()
                        Berechnen(f, Sub(d)
                                         d.rb2.Checked = True : d.combo4.SelectedIndex = 0
                                         d.Barzins.Value = 10 : d.Barwertdatum.Value = #1/1/2024#
                                     End Sub)
                        Assert.Equal("-101,49 €", f.Erg_.Text)
                        Assert.Equal(-101.488352, CDbl(f.fgEff(13, 8)), 5)
                    End Using
                End Sub)
    End Sub

    ''' <summary>Classic compounding at 10 % up to the last payment, 01.01.2025.</summary>
    <Fact> Public Sub Allround_Vermögensendwert()
        UI.Lauf(Sub()
                    Using f = Kredit()
                        Berechnen(f, Sub(d)
                                         d.rb3.Checked = True
                                         d.Vendzins.Value = 10 : d.Vendwertdatum.Value = #1/1/2025#
                                     End Sub)
                        Assert.Equal("Vermögensendwert", f.LabelErg.Text)
                        Assert.Equal("-107,76 €", f.Erg_.Text)
                    End Using
                End Sub)
    End Sub

    ''' <summary>30/360 with interest at each payment: the account ends at 0; Combo6 switches to the yearly plan.</summary>
    <Fact> Public Sub Allround_Tilgungsplan()
        UI.Lauf(Sub()
                    Using f = Kredit()
                        Berechnen(f, Sub(d)
                                         d.rb4.Checked = True : d.Combo1.SelectedIndex = 3
                                         d.combo2.SelectedIndex = 0 : d.Combo3.SelectedIndex = 0
                                     End Sub)
                        Assert.Equal("6,0152 %", f.Erg_.Text)
                        Assert.Equal("5,8552 %", f.NZins_.Text)
                        Assert.Equal(0, CDbl(f.fgZ(f.fgZ.Rows.Count - 1, 21)), 2)
                        Assert.Equal(New Drawing.Point(6, 19), f.fgZ.Location)
                        f.Combo6.SelectedIndex = 1
                        Assert.Equal(New Drawing.Point(6, 19), f.fgKu.Location)
                        Assert.Equal("Summe", f.fgKu(3, 1))
                        Assert.Equal(-160, CDbl(f.fgKu(3, 4)), 2)
                    End Using
                End Sub)
    End Sub

    ''' <summary>A second plan hides only its condition row, not the payout that the first plan's hidden row 1 now holds.</summary>
    <Fact> Public Sub Allround_zweiter_Tilgungsplan_zeigt_alle_Zahlungen()
        UI.Lauf(Sub()
                    Using f = Kredit()
                        For n = 1 To 2
                            Berechnen(f, Sub(d) d.rb4.Checked = True)
                        Next
                        Assert.Equal(0, f.fgZ.Rows(1).Height)
                        For r = 2 To f.fgZ.Rows.Count - 1
                            Assert.True(f.fgZ.Rows(r).Height > 0)
                        Next
                        Assert.Equal(-5000, CDbl(f.fgZ(2, 4)))
                    End Using
                End Sub)
    End Sub

    ''' <summary>Payback between the first and second return: at 0 % 240 interest days after 01.01.2025, at 10 % 326.</summary>
    <Fact> Public Sub Allround_Amortisation_bei_den_ersten_Rueckfluessen()
        UI.Lauf(Sub()
                    Using f As New Allround_Effektivzinsrechner
                        f.Show()
                        Reihe(f, "01.01.2024", "5000", "1")
                        Reihe(f, "01.01.2025", "-3000", "3", 1)
                        Berechnen(f, Sub(d)
                                         d.rb5.Checked = True
                                         d.Amzins.Value = 10 : d.Zinsschritt.Value = 2
                                     End Sub)
                        Assert.Equal(#8/29/2025#, CDate(f.fgEff(1, 2)))
                        Assert.Equal(#11/27/2025#, CDate(f.fgEff(6, 2)))
                        Assert.Null(f.fgEff(6, 5))
                    End Using
                End Sub)
    End Sub

    ''' <summary>
    ''' Payback (classic) for 5 % .. 15 %: at 5 % between 01.01.2028 and 01.01.2029, 285 interest days
    ''' after the first; from 12 % beyond the last return. Run after the effective rate, whose table
    ''' leaves number formats on fgEff.
    ''' </summary>
    <Fact> Public Sub Allround_Amortisationszeitpunkt()
        UI.Lauf(Sub()
                    Using f = Investition()
                        Berechnen(f, Sub(d) d.Combo1.SelectedIndex = 3)
                        Berechnen(f, Sub(d)
                                         d.rb5.Checked = True
                                         d.Amzins.Value = 10 : d.Zinsschritt.Value = 1
                                     End Sub)
                        Assert.Equal(5.0, CDbl(f.fgEff(1, 1)))
                        Assert.Equal(#10/12/2028#, CDate(f.fgEff(1, 2)))
                        Assert.True(String.IsNullOrEmpty(f.fgEff.Cols(2).Format))
                        Assert.Equal(4, CInt(f.fgEff(1, 3)))
                        Assert.Equal(285, CInt(f.fgEff(1, 4)))
                        Assert.Null(f.fgEff(7, 5))
                        Assert.Equal("= Keine Amortisation !", f.fgEff(8, 5))
                    End Using
                End Sub)
    End Sub

    ''' <summary>PAngV (alt) at 10 % at each 31.12. from 2023 until the one after the last payment.</summary>
    <Fact> Public Sub Allround_Barwerte_Bilanzstichtage()
        UI.Lauf(Sub()
                    Using f = Investition()
                        Berechnen(f, Sub(d)
                                         d.rb6.Checked = True : d.combo5.SelectedIndex = 0
                                         d.Barzins_B.Value = 10 : d.BilanzStichtag.Value = #12/31/2023#
                                     End Sub)
                        Assert.Equal(8, f.fgEff.Rows.Count - 1)
                        Assert.Equal(#12/31/2023#, CDate(f.fgEff(1, 1)))
                        Assert.Equal(-226.25, CDbl(f.fgEff(1, 2)), 2)
                        Assert.Equal(-5747.35, CDbl(f.fgEff(2, 2)), 2)
                        Assert.Equal(5000, CDbl(f.fgEff(2, 4)), 2)
                        Assert.Equal(-521.1, CDbl(f.fgEff(2, 5)), 2)
                        Assert.Equal(#12/31/2030#, CDate(f.fgEff(8, 1)))
                        Assert.Equal(0, CDbl(f.fgEff(8, 2)), 2)
                        ' A date more than a year after the last payment gives that one row.
                        Berechnen(f, Sub(d)
                                         d.rb6.Checked = True : d.combo5.SelectedIndex = 0
                                         d.Barzins_B.Value = 10 : d.BilanzStichtag.Value = #12/31/2032#
                                     End Sub)
                        Assert.Equal(1, f.fgEff.Rows.Count - 1)
                        Assert.Equal(#12/31/2032#, CDate(f.fgEff(1, 1)))
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Allround_Testversion_nur_bis_5000()
        UI.Lauf(Sub()
                    Using f As New Allround_Effektivzinsrechner
                        f.Show()
                        Reihe(f, "01.01.2024", "5001", "1")
                        Assert.Equal("In der Testversion sind nur Beträge zwischen -5000 und +5000 € möglich.", UI.Meldungen.Last())
                        Assert.True(String.IsNullOrEmpty(f.fg(1, 1)))
                        Reihe(f, "01.01.2024", "-5000", "1")
                        Assert.Equal("01.01.2024", f.fg(1, 1))
                    End Using
                End Sub)
    End Sub

    ''' <summary>The series list, a dynamised one included, comes back from the .AER file and gives the same result.</summary>
    <Fact> Public Sub Allround_speichern_und_öffnen()
        Dim datei As String = IO.Path.Combine(IO.Path.GetTempPath(), "AllroundTest.AER")
        Dim klein As String = IO.Path.Combine(IO.Path.GetTempPath(), "AllroundKlein.aer")
        IO.File.Delete(datei)
        IO.File.Delete(klein)
        UI.Lauf(Sub()
                    Using f = Kredit()
                        f.check1.Checked = True
                        Eingabe(f.Stufen, "2", f.Delta)
                        Eingabe(f.Delta, "10", f.Delta2)
                        Reihe(f, "01.03.2025", "100", "2")
                        Berechnen(f, Sub(d) d.Combo1.SelectedIndex = 3)
                        Dim ergebnis As String = f.Erg_.Text, zeilen As Integer = f.fgEff.Rows.Count
                        Dateiwahl(datei)
                        f.SpeichernUnterToolStripMenuItem1.PerformClick()
                        f.NeuToolStripMenuItem.PerformClick()
                        Assert.True(String.IsNullOrEmpty(f.fg(1, 1)))
                        Dateiwahl(datei)
                        f.ÖffnenToolStripMenuItem.PerformClick()
                        Assert.Equal("Ja", f.fg(3, 9))
                        Berechnen(f, Sub(d) d.Combo1.SelectedIndex = 3)
                        Assert.Equal(ergebnis, f.Erg_.Text)
                        Assert.Equal(18, zeilen)
                        Assert.Equal(zeilen, f.fgEff.Rows.Count)
                        ' An extension in lower case opens too.
                        Dateiwahl(klein)
                        f.SpeichernUnterToolStripMenuItem1.PerformClick()
                        f.NeuToolStripMenuItem.PerformClick()
                        Dateiwahl(klein)
                        f.ÖffnenToolStripMenuItem.PerformClick()
                        Assert.Equal("Ja", f.fg(3, 9))
                    End Using
                End Sub)
    End Sub

    ''' <summary>No payments: the message. A cancelled dialog keeps the result, but the next edit hides it again.</summary>
    <Fact> Public Sub Allround_ohne_Zahlungen_und_abgebrochen()
        UI.Lauf(Sub()
                    Using f As New Allround_Effektivzinsrechner
                        f.Show()
                        f.Berechnen.PerformClick()
                        Assert.StartsWith("Es existieren keine Zahlungen für das Projekt", UI.Meldungen.Last())
                        Reihe(f, "01.01.2024", "-5000", "1")
                        Reihe(f, "01.02.2024", "430", "12")
                        Berechnen(f, Sub(d) d.Combo1.SelectedIndex = 3)
                        UI.Dialoge(GetType(AER_Abfrage)) = Sub(d) CType(d, AER_Abfrage).Abbrechen.PerformClick()
                        f.Berechnen.PerformClick()
                        Assert.True(f.GroupBoxE.Visible)
                        Eingabe(f.Betrag, "100", f.Ratzahl)
                        Assert.False(f.GroupBoxE.Visible)
                        Assert.False(f.ToolStripExcel.Enabled)
                    End Using
                End Sub)
    End Sub

    ''' <summary>Deleting a series ends the edit mode, so the next one is added, not written over another; closing then asks.</summary>
    <Fact> Public Sub Allround_Löschen_und_schließen()
        UI.Lauf(Sub()
                    Dim f = Kredit()
                    f.fg.Row = 1
                    GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.fg, {EventArgs.Empty})
                    Assert.Equal("Ändern / Abbrechen", f.Button2.Text)
                    f.Button5.PerformClick()
                    Reihe(f, "01.05.2024", "300", "1")
                    Assert.Equal("01.02.2024", f.fg(1, 1))
                    Assert.Equal("01.05.2024", f.fg(2, 1))
                    Dim vorher As Integer = UI.Meldungen.Count
                    ' Yes with a cancelled save dialog keeps the form open.
                    UI.Antworten.Enqueue(DialogResult.Yes)
                    f.Close()
                    Assert.True(f.Visible)
                    UI.Antworten.Enqueue(DialogResult.No)
                    f.Close()
                    Assert.Equal(vorher + 2, UI.Meldungen.Count)
                    Assert.True(f.IsDisposed)
                End Sub)
    End Sub

    ''' <summary>Dates as typed are checked (a wrong one is cleared with the message) and the rows sorted by date.</summary>
    <Fact> Public Sub Barwert_Zahlungen_eingeben()
        UI.Lauf(Sub()
                    Using f As New BarwertRechner
                        f.Show()
                        f.fgB.Select(1, 1, 1, 1)
                        Tippen(f.fgB, "31.02.2024")
                        Assert.Equal("Das eingegebene Datum war fehlerhaft", f.TTs.Text)
                        Assert.Equal("", f.fgB(1, 1))
                        Zahlungen(f)
                        f.fgB.Select(3, 1, 3, 1)
                        Tippen(f.fgB, "15.12.23", "100")
                        f.fgB.Select(4, 1, 4, 1)
                        Assert.Equal("15.12.2023", f.fgB(1, 1))
                        Assert.Equal("01.01.2024", f.fgB(2, 1))
                        Assert.Equal(-5000.0, CDbl(f.fgB(2, 2)))
                        Assert.Equal("Einmalig", f.fgB(2, 3))
                        Assert.Equal("12", f.fgB(3, 4))
                    End Using
                End Sub)
    End Sub

    ''' <summary>The trial version discounts at 12 % whatever is typed: PAngV (alt) on 01.01.2024, the table shown, and the effective rate.</summary>
    <Fact> Public Sub Barwert_Berechnen()
        UI.Lauf(Sub()
                    Using f As New BarwertRechner
                        f.Show()
                        Zahlungen(f)
                        UI.Dialoge(GetType(Barwert_Abfrage)) = Sub(d)
                                                                    CType(d, Barwert_Abfrage).Barzins.Value = 7
                                                                    CType(d, Barwert_Abfrage).combo4.SelectedIndex = 0
                                                                    CType(d, Barwert_Abfrage).OK.PerformClick()
                                                                End Sub
                        f.Berechnen.PerformClick()
                        Assert.EndsWith("Zins = 12%", UI.Meldungen.Last())
                        Assert.Equal("-149,83", f.Erg_.Text)
                        Assert.Equal("5,96028 %", f.ErgEff_.Text)
                        Assert.Equal(13, f.fgEff.Rows.Count - 1)
                        Assert.Equal(-149.829575, CDbl(f.fgEff(13, 8)), 5)
                        Assert.True(f.ErgBox.Visible)
                        Assert.True(f.DruckenToolStripMenuItem.Enabled)
                        ' Delete on a row hides the result like any other edit.
                        f.fgB.Select(2, 1, 2, 1)
                        Taste(f.fgB, Keys.Delete)
                        Assert.False(f.ErgBox.Visible)
                        Assert.False(f.DruckenToolStripMenuItem.Enabled)
                    End Using
                End Sub)
    End Sub

    ''' <summary>Zahlungsabstand chosen from the cell's list (F2, Down to "12 jährlich", Enter) discounts as the typed "12".</summary>
    <Fact> Public Sub Barwert_Zahlungsabstand_aus_der_Liste()
        UI.Lauf(Sub()
                    Using f As New BarwertRechner
                        f.Show()
                        f.fgB.Select(1, 1, 1, 1)
                        Tippen(f.fgB, "010124", "-5000")
                        f.fgB.Select(2, 1, 2, 1)
                        Tippen(f.fgB, "1.2.2024", "430")
                        For Each k In {Keys.F2, Keys.Down, Keys.Down, Keys.Down, Keys.Down, Keys.Enter}
                            Taste(f.fgB, k)
                        Next
                        Tippen(f.fgB, "5")
                        Assert.Equal("12 jährlich", f.fgB(2, 3))
                        UI.Dialoge(GetType(Barwert_Abfrage)) = Sub(d)
                                                                    CType(d, Barwert_Abfrage).combo4.SelectedIndex = 0
                                                                    CType(d, Barwert_Abfrage).OK.PerformClick()
                                                                End Sub
                        f.Berechnen.PerformClick()
                        Dim gewählt = f.Erg_.Text
                        f.fgB.Select(2, 3, 2, 3)
                        Tippen(f.fgB, "12")
                        f.Berechnen.PerformClick()
                        Assert.Equal("5", f.fgB(2, 4))
                        Assert.Equal(f.Erg_.Text, gewählt)
                    End Using
                End Sub)
    End Sub

    <Fact> Public Sub Barwert_speichern_und_öffnen()
        Dim datei As String = IO.Path.Combine(IO.Path.GetTempPath(), "BarwertTest.BWR")
        IO.File.Delete(datei)
        IO.File.Delete(IO.Path.Combine(IO.Path.GetTempPath(), "Barwertrechner_Notiz_BarwertTest"))
        UI.Lauf(Sub()
                    Using f As New BarwertRechner
                        f.Show()
                        Zahlungen(f)
                        ' New, Yes and a cancelled save dialog: the payments stay.
                        UI.Antworten.Enqueue(DialogResult.Yes)
                        f.ToolStripButtonNeu.PerformClick()
                        Assert.Equal("01.02.2024", f.fgB(2, 1))
                        ' A note longer than a 128-byte record.
                        Dim notiz As String = "Kredit Autohaus" & New String("."c, 200)
                        f.Notiz.Value = notiz
                        Dateiwahl(datei)
                        f.SpeichernUnterToolStripMenuItem1.PerformClick()
                        f.ToolStripButtonNeu.PerformClick()
                        Assert.Equal("", f.fgB(2, 1))
                        Assert.Equal("", f.Notiz.Text)
                        ' Open asks about unsaved edits first, as New does.
                        f.fgB.Select(1, 1, 1, 1)
                        Tippen(f.fgB, "010124", "-100")
                        Dim vorher As Integer = UI.Meldungen.Count
                        UI.Antworten.Enqueue(DialogResult.No)
                        Dateiwahl(datei)
                        f.ÖffnenToolStripMenuItem.PerformClick()
                        Assert.Equal(vorher + 1, UI.Meldungen.Count)
                        Assert.Equal("01.02.2024", f.fgB(2, 1))
                        Assert.Equal(430.0, CDbl(f.fgB(2, 2)))
                        Assert.Equal("12", f.fgB(2, 4))
                        Assert.Equal(notiz, f.Notiz.Text)
                        Assert.Equal(0, f.TabA.TabPages(1).ImageIndex)
                        ' Delete on a row is an edit: New asks again.
                        Taste(f.fgB, Keys.Delete)
                        UI.Antworten.Enqueue(DialogResult.No)
                        f.ToolStripButtonNeu.PerformClick()
                        Assert.Equal(vorher + 2, UI.Meldungen.Count)
                    End Using
                End Sub)
    End Sub
End Class
