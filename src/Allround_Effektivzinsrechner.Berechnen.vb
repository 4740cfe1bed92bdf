' Runs the evaluation chosen in the AER_Abfrage dialog over the payment schedules entered in grid
' fg. Each dated row of fg is expanded by Zahlungsreihe into single dated payments that are
' appended to fgZ. fgZ is then sorted by date and feeds one of six evaluations: effective rate,
' present value, final value, interest and repayment plan, dynamic payback period, or present
' values per reporting date. Results go to fgEff, or to fgZ and fgKu for the repayment plan. Grids
' are hidden by moving them far off screen and shown again by placing them at (6, 19). The shared
' flag rechnen is True while a calculation runs and is reset before each later exit.
Imports C1.Win.C1FlexGrid

Partial Public Class Allround_Effektivzinsrechner
    Inherits System.Windows.Forms.Form


    Private Sub Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Berechnen.Click
        Dim w As Integer, i1 As Integer, n2 As Integer, zt As Short
        Dim i0 As Object, dt As Date, jr As Short, tage As Short
        Dim Barw As Double, Nzins As Double, art As String, poneg As Boolean, pos As Boolean, Zinsst As Double
        Dim bilanzstichtag As Date, difJr As Short, letzesDatum As Date, summe2 As Double, vorjahresStichtag As Date
        Try
            ' datcheck reports its result through datok. On failure the handler leaves before
            ' rechnen is set.
            re = True : Call datcheck()
            If datok = False Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            rechnen = True
            GroupBox5.Visible = True
            hi9 = 0 : Call ausblenden()

            ' Row 1 must hold a start date in column 1. Otherwise no payment schedule exists and
            ' nothing can be expanded.
            If IsDate(fg(1, 1)) = False Then
                MsgBox("Es existieren keine Zahlungen für das Projekt: Die Tabelle ´Zahlungsreihen´ ist leer." & vbCr & "Eine Berechnung ist daher nicht möglich.", , "Berechnen") : rechnen = False : Exit Sub
            End If
            ' mindate is the start of the first schedule and later serves as the reference date
            ' for the payback calculation. maxdate is the latest date in column 14, scanned only
            ' until the first row without one.
            mindate = fg(1, 1) : maxdate = fg(1, 14)
            For i = 2 To fg.Rows.Count - 1
                If IsDate(fg(i, 14)) = False Then Exit For
                If CDate(fg(i, 14)) > maxdate Then maxdate = CDate(fg(i, 14))
            Next i

            ' The calculation is cancelled when abbrech is set after the dialog. rechnen is reset as on
            ' every other exit, or ausblenden would stop hiding the results after later edits.
            AER_Abfrage.ShowDialog() : If abbrech = True Then rechnen = False : Exit Sub
            ' w is the selected rate convention, passed on to effzinsglobal and
            ' Zinstilgungsverteilung.
            rechnen = True : i1 = 1 : w = AER_Abfrage.Combo1.SelectedIndex
            ' Despite its name, the style "red" has a yellow background. It is used at the end to
            ' mark the last result cell.
            Dim cr4 As C1.Win.C1FlexGrid.CellStyle = fgEff.Styles.Add("red") : cr4.BackColor = Color.Yellow : i1 = 1

            fgKu.Clear()
            ' Coordinates of 10000 push the grid out of view without touching Visible. Each branch
            ' below moves the grid that holds its result back to (6, 19).
            fgZ.Clear() : fgZ.Location = New Point(10000, 10000)
            fgEff.Location = New Point(10000, 10000)
            fgKu.Location = New Point(10000, 10000)
            Combo6.Visible = False : Label6.Visible = False : DruckenToolStripMenuItem.Enabled = True
            Kopfzeile = "Allround - Effektivzins- / Kapitalrechner " & Programmname & "     " & Dateiname

            fgZ.Cols(1).DataType = GetType(DateTime)
            For i = 1 To fg.Rows.Count - 1
                If IsDate(fg(i, 1)) = True Then

                    ' The repeat count in column 10 applies only when the flag in column 8 is set;
                    ' otherwise the schedule yields a count of 1. Column 13 sets the ultimo flag.
                    If fg(i, 8) = True Then n2 = CInt(fg(i, 10)) Else n2 = 1
                    If fg(i, 13) = True Then ultimo = 1 Else ultimo = 0

                    Call Zahlungsreihe(fgZ, CDate(fg(i, 1)), CDbl(fg(i, 2)), "Zahlung", CStr(fg(i, 4)), CInt(fg(i, 5)), CInt(fg(i, 6) + 1), n2, CSng(fg(i, 12)), CSng(fg(i, 11)), 100000000000000000, -1000000000000, 0, ultimo, False, i1, 1, 1, 0)

                    ' i1 becomes the next free row, so each schedule is appended after the
                    ' payments already written to fgZ.
                    i1 = fgZ.Rows.Count
                Else
                    ' The evaluation starts at the first fg row whose column 1 holds no date, so
                    ' that row ends the input. Payments are ordered by date, and same-day payments
                    ' by column 5.
                    fgZ.Cols(1).Sort = SortFlags.Ascending
                    fgZ.Cols(5).Sort = SortFlags.Ascending
                    fgZ.Sort(SortFlags.UseColSort, 1, 5)
                    fgEff.Clear()

                    '*****************************************************************************************
                    '*************     Berechnungen für :Effektivzins / IKV /Abzinsungsfaktor    *************
                    '*****************************************************************************************
                    If AER_Abfrage.rb1.Checked = True Then
                        ' existiert comes back False when no effective rate was found. The results
                        ' are then hidden and the handler stops.
                        Call effzinsglobal(fgZ, w, fgEff, effzins, existiert)
                        If existiert = False Then rechnen = False : Call ausblenden() : Exit Sub
                        LabelErg.Text = "Effektivzins " + AER_Abfrage.Combo1.Text : Erg_.Value = Format(effzins, "###,#0.0000") + " %" : Label5.Visible = False : NZins_.Visible = False
                        fgZ.Location = New Point(10000, 10000) : fgEff.Location = New Point(6, 19)

                        '*********************************************************************************
                        '****************     Berechnung des Barwerts    *********************************
                        '*********************************************************************************
                    ElseIf AER_Abfrage.rb2.Checked = True Then

                        Barw = CDbl(AER_Abfrage.Barzins.Value)

                        ' combo4 picks the present-value method. An index outside 0–4 calls
                        ' nothing, and Barwert keeps whatever value it held before.
                        Select Case AER_Abfrage.combo4.SelectedIndex
                            Case 0 : BarwertPangVAlt(fgZ, Barw, AER_Abfrage.Barwertdatum.Value, 1, Barwert, fgEff)
                            Case 1 : BarwertAIDBBAR(fgZ, Barw, AER_Abfrage.Barwertdatum.Value, 1, Barwert, fgEff)
                            Case 2 : BarwertISMABar(fgZ, Barw, AER_Abfrage.Barwertdatum.Value, 1, Barwert, fgEff)
                            Case 3 : BarwertPAngVNeuBar(fgZ, Barw, AER_Abfrage.Barwertdatum.Value, 1, Barwert, fgEff)
                            Case 4 : KlassikBarwert(fgZ, Barw, 0.0, AER_Abfrage.Barwertdatum.Value, 1, Barwert, fgEff)
                        End Select

                        LabelErg.Text = "Barwert" : Erg_.Value = Format(Barwert, "###,#0.00") + " €" : Label5.Visible = False : NZins_.Visible = False
                        fgZ.Location = New Point(10000, 10000) : fgEff.Location = New Point(6, 19)

                        '*********************************************************************************
                        '****************     Berechnung des Vermögensendwerts   *************************
                        '*********************************************************************************
                    ElseIf AER_Abfrage.rb3.Checked = True Then

                        Barw = CDbl(AER_Abfrage.Vendzins.Value)
                        ' The final value always uses the classic method, at the date chosen in
                        ' the dialog.
                        KlassikVendwert(fgZ, Barw, AER_Abfrage.Vendwertdatum.Value, 1, Vendwert, fgEff)
                        LabelErg.Text = "Vermögensendwert" : Erg_.Value = Format(Vendwert, "###,#0.00") + " €" : Label5.Visible = False : NZins_.Visible = False
                        fgZ.Location = New Point(10000, 10000) : fgEff.Location = New Point(6, 19)

                        '*********************************************************************************
                        '****************     Berechnung des Zinstilgungplans mit festem Zins  ***********
                        '*********************************************************************************
                    ElseIf AER_Abfrage.rb4.Checked = True Then

                        Combo6.Visible = True : Label6.Visible = True : TilgplanKurz_exist = False : Combo6.SelectedIndex = 0
                        ' Zinstilgungsverteilung returns both the effective rate and the nominal
                        ' rate Nzins. hi9 is 1 while the plan is built and 2 once the columns have
                        ' been laid out.
                        hi9 = 1 : Call Zinstilgungsverteilung(fgZ, CByte(AER_Abfrage.combo2.SelectedIndex), CByte(AER_Abfrage.Combo3.SelectedIndex), effzins, Nzins, fgEff, w)
                        fgZ.Height = 239
                        ' Every column is first set to zero width. Only columns 1, 4, 7, 20 and 21
                        ' are then given widths, and row 1 is hidden through a height of 0.
                        For j = 0 To fgZ.Cols.Count - 1 : fgZ.Cols(j).Width = 0 : Next
                        fgZ.Rows(1).Height = 0 : fgZ(0, 20) = "Zinsen " + Format(Nzins, "###,#0.0000") + " %"
                        hi9 = 2 : fgZ.Cols(1).Width = 75 : fgZ.Cols(4).Width = 110 : fgZ.Cols(7).Width = 120 : fgZ.Cols(20).Width = 110
                        fgZ.Cols(21).Width = 110 : fgZ.Width = 550
                        fgEff.Location = New Point(10000, 10000)
                        LabelErg.Text = "Effektivzins " + AER_Abfrage.Combo1.Text : Erg_.Value = Format(effzins, "###,#0.0000") + " %" : NZins_.Value = Format(Nzins, "###,#0.0000") + " %" : Label5.Visible = True : NZins_.Visible = True
                        fgZ.Location = New Point(6, 19) : fgEff.Location = New Point(10000, 10000)
                        ' The yearly summary is built from the finished fgZ into fgKu.
                        ' TilgplanKurz_exist turns True only after that summary exists.
                        Call Zinstilgungsverteilung_Jahresweise(fgZ, fgKu) : fgKu(0, 4) = "Zinsen " + Format(Nzins, "###,#0.0000") + " %" : TilgplanKurz_exist = True

                        '*********************************************************************************
                        '****************     Berechnung der dynamischen Amortisationsdauer  *************
                        '*********************************************************************************
                    ElseIf AER_Abfrage.rb5.Checked = True Then

                        Zinsst = CDbl(AER_Abfrage.Zinsschritt.Value) : pos = False : poneg = False
                        ' An investment needs both signs in the amount column 4; with only one
                        ' sign the loop cannot find a payback point.
                        For z = 1 To fgZ.Rows.Count - 1
                            If fgZ(z, 4) > 0 Then pos = True
                            If fgZ(z, 4) < 0 Then poneg = True
                        Next
                        If pos = True And poneg = True Then
                        Else
                            If pos = True Then art = "positive" Else art = "negative"
                            MsgBox("Es gib nur " & art & " Zahlungen." & vbCr & "Da kein Vorzeichenwechsel existiert, liegt keine Investition vor." & vbCr & "Eine Berechnung ist daher nicht möglich.")
                            rechnen = False : Call ausblenden() : Exit Sub
                        End If
                        ' After sorting, row 1 is the earliest payment. It must be a positive
                        ' investment, because income is entered with a minus sign.
                        If fgZ(1, 4) <= 0 Then
                            MsgBox("Es existiert kein Ergebnis, da es Rückflüsse bereits vor der Investition gibt." & vbCr & vbCr & _
                                    "Eingaben:" & vbCr & _
                                    "Investionszahlungen : ohne Vorzeichen" & vbCr & _
                                    "Einnahmen                : Mit (-)Vorzeichen" & vbCr & vbCr & _
                                    "Die Zahlungsreihe muss also mit einem positiven Betrag beginnen.")
                            rechnen = False : Call ausblenden() : Exit Sub
                        End If

                        ' The 13 rows hold the header, eleven interest rates and one spare row.
                        fgZ.Location = New Point(10000, 10000) : fgEff.Location = New Point(6, 19) : fgEff.Rows.Count = 13 : fgEff.Cols.Count = 6
                        fgEff.Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter : fgEff.Cols(0).Width = 0 : fgEff.Cols(1).Width = 60 : fgEff.Cols(2).Width = 120
                        fgEff.Cols(3).Width = 60 : fgEff.Cols(4).Width = 60 : fgEff.Cols(5).Width = 120 : fgEff.Width = 445
                        fgEff(0, 1) = "Zins" : fgEff(0, 2) = "Amortisationsdatum" : fgEff(0, 3) = "Jahre" : fgEff(0, 4) = "Tage" : fgEff(0, 5) = "Bemerkung"
                        ' Number formats left on these columns by an earlier table would turn the dates into "##,##0.00".
                        fgEff.Cols(2).Format = "" : fgEff.Cols(3).Format = "" : fgEff.Cols(4).Format = ""
                        ' j is incremented before use, so the loop runs j = -5 to 5 and writes
                        ' rows 1 to 11. For example, Amzins 6 with Zinsschritt 0.5 gives rates
                        ' 3.5, 4.0, up to 8.5.
                        j = -6 : i = 0

                        Do
                            fg2.Clear() : j = j + 1 : i = i + 1
                            Barw = AER_Abfrage.Amzins.Value + (j * Zinsst)
                            ' KlassikBarwert fills fg2 at the current rate, with mindate as
                            ' reference. Its column 8 is read below as the running value at each
                            ' payment date.
                            Call KlassikBarwert(fgZ, CSng(Barw), 0.0, mindate, 1, Barwert, fg2)

                            '******  Eintragen des jeweiligen Zinssatzes   *************
                            fgEff(i, 1) = Barw

                            '******  1. Spalte (links) für die Dynamische Amortisation   **************
                            For z = fg2.Rows.Count - 2 To 1 Step -1
                                ' The scan runs upward from the second-to-last row. Rows with a
                                ' negative value get "keine Amortisation", which is overwritten
                                ' once the first non-negative value from the bottom is reached.
                                If fg2(z, 8) >= 0 Then
                                    Call ZinstagePANGV(fg2(z, 1), fg2(z + 1, 1), zt)
                                    ' Linear interpolation to the zero crossing between row z and
                                    ' row z+1. Example: values 200 and -600 with zt = 360 give
                                    ' -(200 / -800) * 360 = 90 days after the date in row z.
                                    tage = (0 - (fg2(z, 8) / (fg2(z + 1, 8) - fg2(z, 8)))) * zt
                                    runden(tage, 0) : fgEff(i, 2) = DateAdd(DateInterval.Day, tage, fg2(z, 1))
                                    hi1 = DateDiff(DateInterval.Day, fg2(1, 1), fgEff(i, 2))   'Tage
                                    i0 = DateDiff(DateInterval.Year, fg2(1, 1), fgEff(i, 2))    'Jahre
                                    ' Full years start as the calendar-year difference and drop by
                                    ' one when that anniversary of the start date falls after the
                                    ' payback date. The remaining days are counted from the last
                                    ' anniversary reached.
                                    jr = Year(fgEff(i, 2)) - Year(fg2(1, 1))
                                    dt = DateAdd(DateInterval.Year, jr, fg2(1, 1))
                                    If dt > fgEff(i, 2) Then jr = jr - 1
                                    dt = DateAdd(DateInterval.Year, jr, fg2(1, 1))
                                    tage = DateDiff(DateInterval.Day, dt, fgEff(i, 2))
                                    fgEff(i, 3) = jr : fgEff(i, 4) = tage                                       '3./4. Spalte (rechts) für die Dynamische Amortisation

                                    '**********   5. Spalte (rechts) für die Dynamische Amortisation   **************************************************************
                                    '**********   Für Zinssätze, bei denen keine Amortisation stattgefunden hat,                       **************************
                                    '**********   wird angezeigt, dass keine Amortisation stattfindet                                 **************************

                                    If CDate(fgEff(i, 2)) > CDate(fgZ(fgZ.Rows.Count - 1, 1)) Then fgEff(i, 5) = "= Keine Amortisation !"

                                    ' Exit For keeps the latest crossing found from the bottom as
                                    ' the result for this rate.
                                    rechnen = False : Exit For
                                Else
                                    fgEff(i, 2) = "keine Amortisation"
                                End If
                            Next
                        Loop Until j = 5

                        GroupBox5.Visible = False : fgZ.Location = New Point(10000, 10000) : fgEff.Location = New Point(6, 19)

                    ElseIf AER_Abfrage.rb6.Checked = True Then
                        ' The entered reporting date is moved back one year because the loop adds
                        ' a year before its first use, so row 1 shows the entered date.
                        Barw = CDbl(AER_Abfrage.Barzins_B.Value) : bilanzstichtag = CDate(AER_Abfrage.BilanzStichtag.Text)
                        bilanzstichtag = DateAdd(DateInterval.Year, -1, bilanzstichtag) : letzesDatum = CDate(fgZ(fgZ.Rows.Count - 1, 1))
                        difJr = DateDiff(DateInterval.Year, bilanzstichtag, letzesDatum) : fgEff.Rows.Count = difJr + 10 : letzesDatum = DateAdd(DateInterval.Year, difJr, bilanzstichtag)
                        If difJr < 0 Then fgEff.Rows.Count = 10
                        If letzesDatum < CDate(fgZ(fgZ.Rows.Count - 1, 1)) Then letzesDatum = DateAdd(DateInterval.Year, 1, letzesDatum)
                        i = 0
                        Do
                            i = i + 1 : bilanzstichtag = DateAdd(DateInterval.Year, 1, bilanzstichtag) : vorjahresStichtag = DateAdd(DateInterval.Year, -1, bilanzstichtag)
                            fg2.Clear()
                            Select Case AER_Abfrage.combo5.SelectedIndex
                                Case 0 : BarwertPangVAlt(fgZ, Barw, bilanzstichtag, 0, Barwert, fg2)
                                Case 1 : BarwertAIDBBAR(fgZ, Barw, bilanzstichtag, 0, Barwert, fg2)
                                Case 2 : BarwertISMABar(fgZ, Barw, bilanzstichtag, 0, Barwert, fg2)
                                Case 3 : BarwertPAngVNeuBar(fgZ, Barw, bilanzstichtag, 0, Barwert, fg2)
                                Case 4 : KlassikBarwert(fgZ, Barw, 0.0, bilanzstichtag, 0, Barwert, fg2)
                            End Select

                            fgEff(i, 1) = bilanzstichtag : fgEff(i, 2) = Barwert
                            ' The first row has no predecessor, so its change equals its whole
                            ' present value.
                            If i = 1 Then
                                fgEff(i, 3) = Barwert
                            Else
                                fgEff(i, 3) = Barwert - fgEff(i - 1, 2)
                            End If

                            summe2 = 0
                            ' Payments count toward a year when they fall after the previous
                            ' reporting date and on or before the current one. A payment on a
                            ' reporting date therefore belongs to the year that ends on it.
                            For z = 1 To fgZ.Rows.Count - 1
                                If CDate(fgZ(z, 1)) > vorjahresStichtag And CDate(fgZ(z, 1)) <= bilanzstichtag Then
                                    summe2 = summe2 + fgZ(z, 4)
                                End If
                            Next
                            ' The interest effect is the change in present value plus the payments
                            ' made during the year.
                            fgEff(i, 4) = summe2 : fgEff(i, 5) = fgEff(i, 4) + fgEff(i, 3)


                        Loop Until bilanzstichtag >= letzesDatum

                        fgEff.Cols(0).Width = 0 : fgEff.Cols(1).Width = 120 : fgEff.Cols(2).Width = 120
                        fgEff.Cols(3).Width = 120 : fgEff.Cols(4).Width = 120 : fgEff.Cols(5).Width = 120 : fgEff.Width = 625
                        fgEff.Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                        fgEff(0, 1) = "Bilanzstichtag" : fgEff(0, 2) = "Barwert" : fgEff(0, 3) = "Veränderung Barwert" : fgEff(0, 4) = "Zahlungen im Jahr" : fgEff(0, 5) = "Zinseffekt"
                        fgEff.Cols(2).Format = "###,#0.00" : fgEff.Cols(3).Format = "###,#0.00" : fgEff.Cols(4).Format = "###,#0.00" : fgEff.Cols(5).Format = "###,#0.00"
                        ' The row count is cut to the header plus the reporting dates actually
                        ' written.
                        fgEff.Rows.Count = i + 1 : fgEff.Cols.Count = 6
                        GroupBox5.Visible = False : fgZ.Location = New Point(10000, 10000) : fgEff.Location = New Point(6, 19)

                    End If

                    GroupBoxE.Visible = True : GroupBox4.Visible = False
                    PDF_Export.Enabled = True : ToolStripExcel.Enabled = True : p.Enabled = True

                    ' The range is the bottom-right cell of fgEff, where the final result of each
                    ' evaluation sits.
                    Dim cr As CellRange = fgEff.GetCellRange(fgEff.Rows.Count - 1, fgEff.Cols.Count - 1, fgEff.Rows.Count - 1, fgEff.Cols.Count - 1)
                    fgZ.Row = fgZ.Rows.Count - 1 : fgEff.Row = fgEff.Rows.Count - 1
                    fgEff.Select(0, 0, 0, 0)
                    ' The last cell gets the yellow "red" style, except in the payback table,
                    ' which uses "white".
                    If AER_Abfrage.rb5.Checked = False Then cr.Style = fgEff.Styles("red") Else cr.Style = fgEff.Styles("white")
                    ' The handler ends after the first evaluation, so fg rows after the first row
                    ' without a date are never processed.
                    rechnen = False : Exit Sub
                End If
            Next i

        Catch ex As Exception
            ' Any error ends the calculation, resets the display and shows the error message.
            rechnen = False : Call ausblenden()
            MsgBox(ex.Message, , "Berechnen")
        End Try

    End Sub


End Class
