' Rolls a period-by-period calculation grid up into one row per calendar year, followed by a
' closing "Summe" row. There are two variants: a savings view with fees, amounts, payments,
' interest, allowance and tax, and a fund view with contributions, yield, tax, value growth, costs
' and distributions. Both subs take the year from the date in column 1 of each source row and
' start a new output row whenever that year changes. A year's rows must therefore be contiguous,
' and a year that appears again later gets a second output row. The loop counters i and j are
' module fields shared by both subs, so each call overwrites them.
Option Strict Off
Option Explicit On
Partial Module Steuermodul
    Dim j, i, z, Tage, Jahrtage, JahrtageA, JahrtageB As Integer
    Dim Zins1, Zins2, Betrag1, Betrag2, L1, L2, ZiSu1, ZiSu2, zins3 As Single
    Dim H1 As String
    Dim Zwi1, Zwi2 As Object
    Dim E, datu1, datu2 As Date
    Dim x As Byte
    Dim merkjahr As Short
    Public gesamtbeiträge As Double = 0
    Public merkindex As Short = 1
    Dim StSatz, Restfreibetrag As Double
    Dim fak As UShort
    ' Fondsparen
    Public Fix_Kost, Verw_Kost_Proz As Double
    Public Next_Fondsumschichtungsjahr As Short
    Public Anz_Fondsjahre As Short
    Public agio_Proz As Double
    Public Ausschüttungs_Satz As Double
    Public Vertragsbeginn_LV As Date
    Public Geburtsdatum As Date

    ''' <summary>
    ''' Source columns 2, 3, 4, 20, 22 and 23 are summed per year into target columns 2 to 7. Target
    ''' column 8 is not a sum: it takes the balance from column 24 of that year's last source row.
    ''' </summary>
    Public Sub Jahresweise_Darstellen(ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid, ByRef fgJ As C1.Win.C1FlexGrid.C1FlexGrid)
        Try
            Dim Gebühr As Double = 0
            Dim Betrag As Double = 0
            Dim Zahlung As Double = 0
            Dim Zinsen As Double = 0
            Dim Steuer As Double = 0
            Dim Freibetrag As Double = 0
            Dim iJahr As Short

            fgJ.Clear()
            fgJ.Cols.Count = 9
            ' Reserves one row per source row plus the total row, which is the most needed when
            ' every source row is in a different year. The spare rows are trimmed once the real
            ' count is known.
            fgJ.Rows.Count = fg.Rows.Count + 1
            fgJ.Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            fgJ(0, 1) = "Jahr"
            fgJ(0, 2) = "Gebühren"
            fgJ(0, 3) = "Betrag"
            fgJ(0, 4) = "Zahlungen"
            fgJ(0, 5) = "Zinsen"
            fgJ(0, 6) = "Freibetrag"
            fgJ(0, 7) = "Steuern"
            fgJ(0, 8) = "Kontostand"

            For i = 2 To 8
                fgJ.Cols(i).Format = "##,##0.00"
                fgJ.Cols(i).Width = 100
            Next i

            ' Width 0 hides column 0 and the fee and payment columns 2 and 4, but those columns
            ' are still filled and added into the total row.
            fgJ.Cols(0).Width = 0
            fgJ.Cols(1).Width = 60
            fgJ.Cols(2).Width = 0
            fgJ.Cols(4).Width = 0

            For i = 2 To 8
                fgJ.Cols(i).Format = "##,##0.00"
            Next i

            fgJ.Width = 585
            j = 0

            ' Seeds the current year from the first data row, so the grid must have at least one
            ' row below its header.
            iJahr = Year(fg(1, 1))

            ' Example: rows dated Nov 2020, Dec 2020 and Jan 2021 accumulate 2020 at i = 1 and 2.
            ' At i = 3 the year changes, so fgJ row 1 gets the 2020 sums and the balance of source
            ' row 2, and the sums restart from row 3. Because row 3 is also the last row, a 2021
            ' row is written immediately.
            For i = 1 To fg.Rows.Count - 1
                If iJahr = Year(fg(i, 1)) Then
                    Gebühr += fg(i, 2)
                    Betrag += fg(i, 3)
                    Zahlung += fg(i, 4)
                    Zinsen += fg(i, 20)
                    Freibetrag += fg(i, 22)
                    Steuer += fg(i, 23)
                    ' No later row exists to trigger a year change for the last source row, so its
                    ' year is written out here; this also covers a grid with a single data row.
                    If i = fg.Rows.Count - 1 Then 'Letzten Datensatz bearbeiten
                        j += 1
                        fgJ(j, 1) = Year(fg(i, 1))
                        fgJ(j, 2) = Gebühr
                        fgJ(j, 3) = Betrag
                        fgJ(j, 4) = Zahlung
                        fgJ(j, 5) = Zinsen
                        fgJ(j, 6) = Freibetrag
                        fgJ(j, 7) = Steuer
                        fgJ(j, 8) = fg(i, 24)
                    End If
                Else
                    j += 1
                    ' The finished year is labelled with the year that was summed, even when the
                    ' next row belongs to a later year than the one that follows it.
                    fgJ(j, 1) = iJahr
                    fgJ(j, 2) = Gebühr
                    fgJ(j, 3) = Betrag
                    fgJ(j, 4) = Zahlung
                    fgJ(j, 5) = Zinsen
                    fgJ(j, 6) = Freibetrag
                    fgJ(j, 7) = Steuer
                    ' Row i already belongs to the next year, so the balance of the year being
                    ' closed comes from the row before it.
                    fgJ(j, 8) = fg(i - 1, 24)

                    ' Plain assignment rather than += starts the new year's sums from row i alone,
                    ' so nothing carries over from the finished year.
                    iJahr = Year(fg(i, 1))
                    Gebühr = fg(i, 2)
                    Betrag = fg(i, 3)
                    Zahlung = fg(i, 4)
                    Zinsen = fg(i, 20)
                    Freibetrag = fg(i, 22)
                    Steuer = fg(i, 23)
                    ' Writes out the final year when the last source row is also the first row of
                    ' a new year.
                    If i = fg.Rows.Count - 1 Then 'Letzten Datensatz bearbeiten
                        j += 1
                        fgJ(j, 1) = Year(fg(i, 1))
                        fgJ(j, 2) = Gebühr
                        fgJ(j, 3) = Betrag
                        fgJ(j, 4) = Zahlung
                        fgJ(j, 5) = Zinsen
                        fgJ(j, 6) = Freibetrag
                        fgJ(j, 7) = Steuer
                        fgJ(j, 8) = fg(i, 24)
                    End If
                End If

            Next i
            j += 1
            fgJ(j, 1) = "Summe"

            ' Sums columns 2 to 7 over all year rows into the empty total row; Option Strict Off
            ' lets += add Double values to the initially empty cells. Column 8 is not summed, so
            ' the total row shows no balance.
            For i = 1 To j - 1
                fgJ(j, 2) += fgJ(i, 2)
                fgJ(j, 3) += fgJ(i, 3)
                fgJ(j, 4) += fgJ(i, 4)
                fgJ(j, 5) += fgJ(i, 5)
                fgJ(j, 6) += fgJ(i, 6)
                fgJ(j, 7) += fgJ(i, 7)
            Next i

            ' Cuts off the spare rows reserved earlier, leaving the header, one row per year and
            ' the total.
            fgJ.Rows.Count = j + 1

            ' Puts the selection on the top-left header cell so that no data row appears selected.
            fgJ.Select(0, 0, 0, 0)

        Catch ex As Exception
            ' Any failure, for example a cell text that cannot be converted to Double, ends the
            ' sub with a message box and leaves fgJ partly filled.
            MsgBox("Fehler: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Same year grouping as Jahresweise_Darstellen, for the fund view. Source columns 3, 4, 13,
    ''' 20, 23, 25, 27 and 28 are summed per year, and target column 10 takes the balance from
    ''' column 29 of each year's last row. The mapping is not in source order: target column 4 is
    ''' fed from source column 13 and target column 7 from source column 25.
    ''' </summary>
    Public Sub Jahresweise_Darstellen_WP(ByVal fg As C1.Win.C1FlexGrid.C1FlexGrid, ByRef fgJ As C1.Win.C1FlexGrid.C1FlexGrid)
        Try
            Dim JahrKostenSumme As Double = 0
            Dim JahrBeitragsSumme As Double = 0
            Dim JahrZahlbetrag As Double = 0
            Dim JahrErtrag As Double = 0
            Dim JahrSteuer As Double = 0
            Dim JahrWertsteig As Double = 0
            Dim JahrKosten As Double = 0
            Dim JahrAusschütt As Double = 0
            Dim Jahresgewinn As Double = 0

            Dim iJahr As Short

            fgJ.Clear()
            ' Column 0 is hidden, column 1 holds the year and columns 2 to 10 hold the values.
            ' Unlike the savings view, no value column is hidden here.
            fgJ.Cols.Count = 11
            fgJ.Rows.Count = fg.Rows.Count + 1
            fgJ.Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
            fgJ(0, 1) = "Jahr"
            fgJ(0, 2) = "Anlagebetrag"
            fgJ(0, 3) = "Zahlbetrag"
            fgJ(0, 4) = "VÄ-Gewinn"
            fgJ(0, 5) = "Ertrag"
            fgJ(0, 6) = "Steuer"
            fgJ(0, 7) = "Wertsteigerung"
            fgJ(0, 8) = "Kosten"
            fgJ(0, 9) = "Ausschüttung"
            fgJ(0, 10) = "Kapitalstand"

            For i = 2 To 10
                fgJ.Cols(i).Format = "##,##0.00"
                fgJ.Cols(i).Width = 80
            Next i

            fgJ.Cols(0).Width = 0
            fgJ.Cols(1).Width = 60

            fgJ.Width = 805
            j = 0

            iJahr = Year(fg(1, 1))

            For i = 1 To fg.Rows.Count - 1
                If iJahr = Year(fg(i, 1)) Then
                    JahrKostenSumme += fg(i, 13)
                    JahrBeitragsSumme += fg(i, 3)
                    JahrZahlbetrag += fg(i, 4)
                    JahrErtrag += fg(i, 20)
                    Jahresgewinn += fg(i, 25)
                    JahrSteuer += fg(i, 23)
                    JahrKosten += fg(i, 27)
                    JahrAusschütt += fg(i, 28)

                    ' As in the savings view, the last source row is written out here because no
                    ' later row can signal a year change.
                    If i = fg.Rows.Count - 1 Then 'Letzten Datensatz bearbeiten
                        j += 1
                        fgJ(j, 1) = Year(fg(i, 1))
                        fgJ(j, 2) = JahrBeitragsSumme
                        fgJ(j, 3) = JahrZahlbetrag
                        fgJ(j, 4) = JahrKostenSumme
                        fgJ(j, 5) = JahrErtrag
                        fgJ(j, 6) = JahrSteuer
                        fgJ(j, 7) = Jahresgewinn
                        fgJ(j, 8) = JahrKosten
                        fgJ(j, 9) = JahrAusschütt
                        fgJ(j, 10) = fg(i, 29)
                    End If
                Else
                    j += 1
                    fgJ(j, 1) = iJahr
                    fgJ(j, 2) = JahrBeitragsSumme
                    fgJ(j, 3) = JahrZahlbetrag
                    fgJ(j, 4) = JahrKostenSumme
                    fgJ(j, 5) = JahrErtrag
                    fgJ(j, 6) = JahrSteuer
                    fgJ(j, 7) = Jahresgewinn
                    fgJ(j, 8) = JahrKosten
                    fgJ(j, 9) = JahrAusschütt
                    ' The capital balance is read from the last row of the closing year, not from
                    ' row i, which starts the next year.
                    fgJ(j, 10) = fg(i - 1, 29)

                    iJahr = Year(fg(i, 1))
                    JahrKostenSumme = fg(i, 13)
                    JahrBeitragsSumme = fg(i, 3)
                    JahrZahlbetrag = fg(i, 4)
                    JahrErtrag = fg(i, 20)
                    Jahresgewinn = fg(i, 25)
                    JahrSteuer = fg(i, 23)
                    JahrKosten = fg(i, 27)
                    JahrAusschütt = fg(i, 28)

                    ' Covers a final source row that opens a year of its own.
                    If i = fg.Rows.Count - 1 Then 'Letzten Datensatz bearbeiten
                        j += 1
                        fgJ(j, 1) = Year(fg(i, 1))
                        fgJ(j, 2) = JahrBeitragsSumme
                        fgJ(j, 3) = JahrZahlbetrag
                        fgJ(j, 4) = JahrKostenSumme
                        fgJ(j, 5) = JahrErtrag
                        fgJ(j, 6) = JahrSteuer
                        fgJ(j, 7) = Jahresgewinn
                        fgJ(j, 8) = JahrKosten
                        fgJ(j, 9) = JahrAusschütt
                        fgJ(j, 10) = fg(i, 29)
                    End If
                End If

            Next i

            j += 1
            fgJ(j, 1) = "Summe"

            ' Totals cover columns 2 to 9; the capital balance in column 10 is left empty in the
            ' total row.
            For i = 1 To j - 1
                fgJ(j, 2) += fgJ(i, 2)
                fgJ(j, 3) += fgJ(i, 3)
                fgJ(j, 4) += fgJ(i, 4)
                fgJ(j, 5) += fgJ(i, 5)
                fgJ(j, 6) += fgJ(i, 6)
                fgJ(j, 7) += fgJ(i, 7)
                fgJ(j, 8) += fgJ(i, 8)
                fgJ(j, 9) += fgJ(i, 9)
            Next i

            fgJ.Rows.Count = j + 1

            fgJ.Select(0, 0, 0, 0)

        Catch ex As Exception
            ' Errors are shown to the user rather than rethrown, so the caller cannot tell whether
            ' the yearly grid was completed.
            MsgBox("Fehler: " & ex.Message)
        End Try

    End Sub

End Module
