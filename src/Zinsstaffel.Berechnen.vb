' Turns the entered conditions, payments and interest dates into one account grid, has the engine
' compute it, and shows the result in one of six views. Berechnen_Click fills fgErg from fgZins,
' fg and Combo4/fgVerr, sorts it, runs zinsstaffelrechnen_Konto, then totals the rows into the
' result boxes. It then calls the Combo6 handler, which fills fgEff and Erg_ through
' effzinsglobal. Both handlers end in ergebnisdarstellung, which lays out the view picked in
' Combo8. View 4 needs fgEff and view 5 reads the result boxes and Erg_, so both views depend on a
' prior calculation.
Imports C1.Win.C1FlexGrid

Partial Public Class Zinsstaffel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the account in fgErg (rows: Kennung 0 conditions from fgZins with combo7's day count
    ''' and combo9's gutschreiben/auszahlen in column 27, 1 payments from fg, 2 interest dates from
    ''' Combo4 / fgVerr up to "Berechnen bis"), runs Kontoverwaltung's engine, copies its balance
    ''' (column 24) into column 21 where ergebnisdarstellung shows it, and fills the result boxes
    ''' (interest paid out counts among the Auszahlungen).
    ''' </summary>
    Private Sub Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Berechnen.Click
        ' n2 is the repeat count passed to Zahlungsreihe; ein, aus, geb, gz and kz start at zero
        ' and are summed over the computed rows.
        Dim n2 As Integer, Ende As Date, ein, aus, geb, gz, kz As Double
        Try
            Call datcheck3()
            ' If datcheck3 leaves datok False, nothing is built and fgErg keeps its previous
            ' content.
            If datok = False Then Exit Sub
            ' abbrech is read after the dialog closes; a cancelled dialog ends the calculation
            ' before any grid is touched.
            Zinsstaffel_Abfrage.ShowDialog() : If abbrech = True Then Exit Sub
            Ende = CDate(Zinsstaffel_Abfrage.Kontoschluss_Datum.Value)
            ' The end date is checked against the first payment row, whose date also starts the
            ' interest dates below. An earlier end shows the message on a salmon background and
            ' hides the results.
            If Ende < CDate(fg(1, 1)) Then
                TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
                TTs.Text = "Das Datum ""Berechnen bis"" liegt vor der 1. Zahlung."
                ausblenden() : Exit Sub
            End If
            TTs.Text = ""
            ' rechnen stays True while fgErg is rebuilt; it is reset both on success and in the
            ' error handler.
            rechnen = True
            ' Only the header row is kept, with 29 columns. Column 1 is typed DateTime so the sort
            ' below orders rows by date rather than as text.
            fgErg.Clear() : fgErg.Rows.Count = 1 : fgErg.Cols.Count = 29 : fgErg.Cols(1).DataType = GetType(DateTime)

            '****** Zinskonditionen (Kennung 0)
            For i = 1 To fgZins.Rows.Count - 1
                ' Conditions are read down to the first row without a valid date; anything below
                ' it is ignored.
                If IsDate(fgZins(i, 1)) = False Then Exit For
                ' A condition starting after the end date would never apply, so it is skipped.
                If CDate(fgZins(i, 1)) <= Ende Then
                    z = fgErg.Rows.Count
                    Zinsterminreihe(fgErg, CDate(fgZins(i, 1)), "Zinskonditionen", -1, CStr(fgZins(i, 1)), z, 0)
                    ' Columns 2 to 7 of fgZins go to columns 9 to 14, and the check box in column
                    ' 8 becomes 1 or 0 in column 15.
                    fgErg(z, 9) = CDbl(fgZins(i, 2)) : fgErg(z, 10) = CDbl(fgZins(i, 3)) : fgErg(z, 11) = CDbl(fgZins(i, 4)) : fgErg(z, 12) = CDbl(fgZins(i, 5)) : fgErg(z, 13) = CDbl(fgZins(i, 6)) : fgErg(z, 14) = CDbl(fgZins(i, 7))
                    If fgZins(i, 8) = True Then fgErg(z, 15) = 1 Else fgErg(z, 15) = 0
                    ' Columns 25 and 26 both get combo7's index. Column 27 is 1 plus combo9's
                    ' index, so its first entry gives 1 and its second gives 2.
                    fgErg(z, 25) = combo7.SelectedIndex : fgErg(z, 26) = combo7.SelectedIndex : fgErg(z, 27) = 1 + combo9.SelectedIndex
                End If
            Next i

            '****** Zahlungsreihen (Kennung 1), "keine Zahlung" nur auf dem Konto
            For i = 1 To fg.Rows.Count - 1
                If IsDate(fg(i, 1)) = False Then Exit For
                ' Only a checked column 8 makes column 10 the repeat count; otherwise each payment
                ' row is passed with a count of 1.
                If fg(i, 8) = True Then n2 = CInt(fg(i, 10)) Else n2 = 1
                If fg(i, 13) = True Then ultimo = 1 Else ultimo = 0
                ' Each payment series is generated up to the end date (passed as text) and
                ' appended from the current last row.
                Call Zahlungsreihe(fgErg, CDate(fg(i, 1)), CDbl(fg(i, 2)), CStr(fg(i, 3)), CStr(fg(i, 4)), CInt(fg(i, 5)), CInt(fg(i, 6) + 1), n2, CSng(fg(i, 12)), CSng(fg(i, 11)), 100000000000000000, -1000000000000, CStr(Ende), ultimo, CBool(fg(i, 15)), fgErg.Rows.Count, 1, 1, 0)
            Next i

            '****** Zinstermine (Kennung 2); "sonstige Termine" aus fgVerr in jedem Jahr
            Zinsterminreihe(fgErg, CDate(fg(1, 1)), "Zinsverrechnung", Combo4.SelectedIndex, CStr(Ende), fgErg.Rows.Count, 2)
            ' Choice 7 adds the dates listed in fgVerr. Each entry's text has the year appended,
            ' so for 2021 a prefix like "30.06." becomes "30.06.2021". Empty rows are skipped
            ' rather than ending the loop. Only dates from the first payment up to, but not
            ' including, the end date are added.
            If Combo4.SelectedIndex = 7 Then
                For j = Year(fg(1, 1)) To Year(Ende)
                    For i = 1 To fgVerr.Rows.Count - 1
                        If fgVerr(i, 1) <> "" AndAlso CDate(fgVerr(i, 1) & j) >= CDate(fg(1, 1)) AndAlso CDate(fgVerr(i, 1) & j) < Ende Then Zinsterminreihe(fgErg, CDate(fg(1, 1)), "Zinsverrechnung", -1, fgVerr(i, 1) & j, fgErg.Rows.Count, 2)
                    Next i
                Next j
            End If

            ' Rows end up in date order. Column 5, the Kennung, is also set ascending.
            fgErg.Cols(1).Sort = SortFlags.Ascending : fgErg.Cols(5).Sort = SortFlags.Ascending : fgErg.Sort(SortFlags.UseColSort, 1, 5)
            ' The engine works in place on fgErg; the loop below reads its results from columns 3,
            ' 4, 18 and 24.
            zinsstaffelrechnen_Konto(fgErg, Nothing, False)

            fgErg(0, 21) = "Kontostand"
            For i = 1 To fgErg.Rows.Count - 1
                ' ergebnisdarstellung shows column 21, not 24, so the balance is copied there for
                ' every row.
                fgErg(i, 21) = fgErg(i, 24)
                If fgErg(i, 5) = 1 Then
                    ' For payment rows, a positive column 4 counts as Einzahlung. Anything else is
                    ' summed as a negative Auszahlung; a zero adds nothing.
                    If fgErg(i, 4) > 0 Then ein += fgErg(i, 4) Else aus += fgErg(i, 4)
                    ' The fee is column 3 minus column 4. For example, 1002 booked against 1000
                    ' paid adds 2.
                    geb += fgErg(i, 3) - fgErg(i, 4)
                ElseIf fgErg(i, 5) = 2 Then
                    ' Interest-date rows add their column 3 amount to Auszahlungen.
                    aus += fgErg(i, 3)
                End If
                ' The sign of column 18 sorts each row's interest into credit interest (positive)
                ' or debit interest (otherwise).
                If fgErg(i, 18) > 0 Then gz += fgErg(i, 18) Else kz += fgErg(i, 18)
            Next i
            ' After sorting, the last row is the latest date, so its column 24 balance is the
            ' closing balance.
            Einzahlungen.Value = ein : Auszahlungen.Value = aus : Bankgeb.Value = geb : Guthabzinsen.Value = gz : Kreditzinsen.Value = kz : Endsaldo.Value = fgErg(fgErg.Rows.Count - 1, 24)

            TabA.SelectedIndex = 0 : rechnen = False : Call einblenden()
            ' With no view chosen yet, the overview is selected. Setting the index fires Combo8's
            ' handler, which already draws the view once.
            If Combo8.SelectedIndex < 0 Then Combo8.SelectedIndex = 0
            ' Recomputes the effective rate for the new fgErg and redraws the view, so Erg_ and
            ' fgEff never show a previous calculation.
            Combo6_SelectedIndexChanged(sender, e)
        Catch ex As Exception
            ' Errors are shown and calculation mode ends; fgErg keeps whatever had been built so
            ' far.
            rechnen = False : MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    Private Sub Combo8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo8.SelectedIndexChanged
        ' Switching the view only redraws and never recomputes.
        ergebnisdarstellung()
    End Sub

    ''' <summary>
    ''' The effective rate of the account's payments (column 4, the last row closes the account) by
    ''' the method chosen in Combo6, then the view again.
    ''' </summary>
    Private Sub Combo6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo6.SelectedIndexChanged
        Try
            ' While GroupBoxE is hidden nothing is computed. Berechnen_Click calls einblenden
            ' before it calls this handler.
            If GroupBoxE.Visible = False Then Exit Sub
            fgEff.Clear()
            ' fgEff is cleared first. effzins and existiert are read right after the call as its
            ' results.
            effzinsglobal(fgErg, Combo6.SelectedIndex, fgEff, effzins, existiert)
            ' Four decimals with digit grouping, so 5.12345 shows as 5.1235 followed by " %".
            ' Without a result the box is emptied.
            If existiert = True Then Erg_.Value = Format(effzins, "###,#0.0000") + " %" Else Erg_.Value = ""
            ergebnisdarstellung()
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lays out the view chosen in Combo8. Views 0 to 3 set every fgErg column to width zero and
    ''' then widen only the columns that view shows. The unused grids are moved to 10000, 10000, out
    ''' of sight. View 4 shows a copy of fgEff, and view 5 builds a summary in fgK.
    ''' </summary>
    Private Sub ergebnisdarstellung()

        Dim oStyl As C1.Win.C1FlexGrid.CellStyle
        Dim rg As C1.Win.C1FlexGrid.CellRange
        Try
            fgErg(0, 3) = "Betrag"
            Select Case Combo8.SelectedIndex
                Case 0 'Übersicht
                    GroupBox5.Location = New Point(687, 10)
                    For i = 0 To fgErg.Cols.Count - 1
                        fgErg.Cols(i).Width = 0
                    Next
                    fgErg.Location = New Point(9, 50)
                    fgEffzins.Location = New Point(10000, 10000)
                    fgK.Location = New Point(10000, 10000)
                    fgErg.Cols(3).Format = "##,##0.00"
                    fgErg.Cols(1).Width = 70
                    fgErg.Cols(3).Width = 80
                    fgErg.Cols(7).Width = 120
                    fgErg.Cols(20).Width = 80
                    fgErg.Cols(21).Width = 80
                    fgErg.Width = 455
                    fgErg.Select(0, 0, 0, 0)
                Case 1 'Detail netto
                    GroupBox5.Location = New Point(687, 10)
                    For i = 0 To fgErg.Cols.Count - 1
                        fgErg.Cols(i).Width = 0
                    Next
                    fgErg.Location = New Point(9, 50)
                    fgEffzins.Location = New Point(10000, 10000)
                    fgK.Location = New Point(10000, 10000)
                    fgErg.Cols(3).Format = "##,##0.00"
                    fgErg.Cols(1).Width = 70
                    fgErg.Cols(3).Width = 80
                    fgErg.Cols(7).Width = 140
                    fgErg.Cols(18).Width = 80
                    fgErg.Cols(19).Width = 80
                    fgErg.Cols(20).Width = 80
                    fgErg.Cols(21).Width = 80
                    fgErg.Width = 635
                    fgErg.Select(0, 0, 0, 0)
                Case 2 '2 Detail brutto
                    GroupBox5.Location = New Point(687, 10)
                    For i = 0 To fgErg.Cols.Count - 1
                        fgErg.Cols(i).Width = 0
                    Next
                    fgErg.Location = New Point(9, 50)
                    fgEffzins.Location = New Point(10000, 10000)
                    fgK.Location = New Point(10000, 10000)
                    fgErg.Cols(3).Format = "##,##0.00"
                    fgErg.Cols(1).Width = 70
                    fgErg.Cols(3).Width = 80
                    fgErg.Cols(7).Width = 140
                    fgErg.Cols(17).Width = 40
                    fgErg.Cols(18).Width = 80
                    fgErg.Cols(19).Width = 80
                    fgErg.Cols(20).Width = 80
                    fgErg.Cols(21).Width = 80
                    fgErg.Width = 675
                    fgErg.Select(0, 0, 0, 0)
                Case 3 '3 Detail Effektivzins
                    ' The detail view with conditions needs more width, so GroupBox5 is moved out
                    ' of sight.
                    GroupBox5.Location = New Point(68700, 10)
                    For i = 0 To fgErg.Cols.Count - 1
                        fgErg.Cols(i).Width = 0
                    Next
                    fgErg.Location = New Point(9, 50)
                    fgEffzins.Location = New Point(10000, 10000)
                    fgK.Location = New Point(10000, 10000)
                    fgErg.Cols(3).Format = "##,##0.00"
                    fgErg.Cols(1).Width = 70
                    fgErg.Cols(3).Width = 80
                    fgErg.Cols(7).Width = 140
                    fgErg.Cols(9).Width = 50
                    fgErg.Cols(10).Width = 50
                    fgErg.Cols(12).Width = 50
                    fgErg.Cols(13).Width = 50
                    fgErg.Cols(17).Width = 40
                    fgErg.Cols(18).Width = 80
                    fgErg.Cols(19).Width = 80
                    fgErg.Cols(20).Width = 80
                    fgErg.Cols(21).Width = 80
                    fgErg.Width = 875
                    fgErg.Select(0, 0, 0, 0)
                Case 4
                    GroupBox5.Location = New Point(687, 10)
                    fgErg.Location = New Point(10000, 10000)
                    fgK.Location = New Point(10000, 10000)
                    fgEffzins.Location = New Point(9, 50)
                    fgEffzins.Height = fgErg.Height
                    fgEffzins.Width = 622
                    ' fgEffzins is resized to fgEff's shape and filled cell by cell, so it shows
                    ' the rate computed by the last Combo6 run.
                    fgEffzins.Rows.Count = fgEff.Rows.Count
                    fgEffzins.Cols.Count = fgEff.Cols.Count
                    For i = 0 To fgEff.Rows.Count - 1
                        For j = 0 To fgEff.Cols.Count - 1
                            fgEffzins(i, j) = fgEff(i, j)
                        Next
                    Next
                    fgEffzins.Cols(0).Width = 0
                    fgEffzins.Cols(1).Width = 70
                    fgEffzins.Cols(2).Width = 80
                    fgEffzins.Cols(3).Width = 120
                    ' Method 0 shows column 4 narrow. The other methods hide column 4 and widen
                    ' column 5.
                    If Me.Combo6.SelectedIndex = 0 Then
                        fgEffzins.Cols(4).Width = 40
                        fgEffzins.Cols(5).Width = 50
                    Else
                        fgEffzins.Cols(4).Width = 0
                        fgEffzins.Cols(5).Width = 90
                    End If
                    fgEffzins.Cols(6).Width = 105
                    fgEffzins.Cols(7).Width = 90
                    fgEffzins.Cols(8).Width = 95
                    fgEffzins.Width = 675

                    fgEffzins.Cols(2).Format = "##,##0.00"
                    fgEffzins.Cols(3).Format = "##,##0.00"
                    ' Method 3 shows column 5 with three decimals; the others show it as a whole
                    ' number.
                    If Combo6.SelectedIndex = 3 Then
                        fgEffzins.Cols(5).Format = "##,##0.000"
                    Else
                        fgEffzins.Cols(5).Format = "##,##0"
                    End If
                    fgEffzins.Cols(6).Format = "##,##0.00000"
                    fgEffzins.Cols(7).Format = "##,##0.00"
                    fgEffzins.Cols(8).Format = "##,##0.00"

                    fgEffzins.Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                    fgEffzins.Select(0, 0, 0, 0)
                Case 5
                    GroupBox5.Location = New Point(10000, 10)
                    fgK.Select(0, 0, 0, 0)
                    oStyl = fgK.Styles.Add("Rechts")
                    oStyl.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter

                    fgErg.Location = New Point(10000, 10000)
                    fgK.Location = New Point(9, 50)
                    fgEffzins.Location = New Point(10000, 10000)
                    fgK.Cols.Count = fgZins.Cols.Count
                    ' Ten spare rows are added before writing, because rows past the current count
                    ' cannot be filled.
                    fgK.Rows.Count = fgK.Rows.Count + 10
                    ' Row 0 and column 0 are hidden, so the summary starts at row 1, column 1.
                    fgK.Rows(0).Height = 0
                    fgK.Cols(0).Width = 0
                    fgK.Cols(1).Width = 120
                    For i = 2 To fgK.Cols.Count - 1
                        fgK.Cols(i).Width = 100
                    Next
                    ' Column 8 matches fgZins's check-box column, which is copied but hidden.
                    fgK.Cols(8).Width = 0
                    fgK.Width = 845
                    fgK(1, 1) = "Zinssätze:"
                    ' Row i of fgZins lands in row i+2, so its header row sits under "Zinssätze:".
                    ' The loop stops at the first row with an empty date. If there is none, i ends
                    ' at fgZins's row count.
                    For i = 0 To fgZins.Rows.Count - 1
                        If fgZins(i, 1) <> "" Then
                            For j = 1 To fgZins.Cols.Count - 1
                                fgK(i + 2, j) = fgZins(i, j)
                            Next
                        Else
                            Exit For
                        End If
                    Next
                    ' i is the first unused fgZins row. Adding 3 leaves a blank row between the
                    ' rate table and the settings.
                    i = i + 3
                    fgK(i, 1) = "Zinsverrechnung"
                    fgK(i, 2) = Combo4.Text
                    i = i + 1
                    fgK(i, 1) = "Verzinsungsmethode"
                    fgK(i, 2) = combo7.Text
                    i = i + 2
                    fgK(i, 1) = "Zusammenfassung:"
                    ' The date is read from the dialog used in Berechnen_Click, so it shows the
                    ' last "Berechnen bis" value.
                    fgK(i, 2) = "per " & My.Forms.Zinsstaffel_Abfrage.Kontoschluss_Datum.Text
                    i = i + 1
                    fgK(i, 1) = "Effektivzins"
                    fgK(i, 2) = Erg_.Value
                    i = i + 1
                    fgK(i, 1) = "Berechnungsart"
                    fgK(i, 2) = Combo6.Text
                    i = i + 1
                    fgK(i, 1) = "Einzahlungen"
                    fgK(i, 2) = Format(Einzahlungen.Value, "###,##0.00")
                    i = i + 1
                    fgK(i, 1) = "Auszahlungen"
                    fgK(i, 2) = Format(Auszahlungen.Value, "###,##0.00")
                    i = i + 1
                    fgK(i, 1) = "Bankgebühr-/Gutschrift"
                    fgK(i, 2) = Format(Bankgeb.Value, "###,##0.00")
                    i = i + 1
                    fgK(i, 1) = "Guthabenzinsen"
                    fgK(i, 2) = Format(Guthabzinsen.Value, "###,##0.00")
                    i = i + 1
                    fgK(i, 1) = "Kreditzinsen"
                    fgK(i, 2) = Format(Kreditzinsen.Value, "###,##0.00")
                    i = i + 1
                    fgK(i, 1) = "Endsaldo"
                    fgK(i, 2) = Format(Endsaldo.Value, "###,##0.00")
                    i = i + 1
                    ' The row count is cut back to the last label written, dropping the spare
                    ' rows.
                    fgK.Rows.Count = i + 1
                    ' All value columns, from row 1 down, are right-aligned with the "Rechts"
                    ' style.
                    rg = fgK.GetCellRange(1, 2, fgK.Rows.Count - 1, fgK.Cols.Count - 1)
                    rg.Style = fgK.Styles("Rechts")
            End Select
        Catch exc As Exception
            MsgBox("Fehler: " & exc.Message)
        End Try
    End Sub

End Class
