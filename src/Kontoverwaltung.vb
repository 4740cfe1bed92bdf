''' <summary>
''' Computes an interest statement for an account kept row by row in a grid, one dated booking per
''' row, and writes day counts, interest, running interest sums, credited interest, optional tax and
''' the balance back into its columns. zinsstaffelrechnen_Konto formats the header, then walks the
''' rows in order and sends each row through a fixed chain of helpers chosen by column 5. The
''' helpers pass results through module fields: i is the current row, j a neighbouring row each
''' helper resets, Zins/Betrag hold the rate split and Tage the day count, so the order of calls in
''' each branch matters. gridanzeige_Konto only sets column widths for three views.
''' </summary>
Module Kontoverwaltung
    ''' <summary>
    ''' i is the grid row being processed, shared by every sub here; j is a neighbouring row each
    ''' helper sets for itself (the previous row in most, the next row in Zinstagerechnen_Konto), so
    ''' a helper reading j depends on which helper ran last.
    ''' </summary>
    Dim j, i, z As Integer
    ''' <summary>
    ''' Tage is written by Zinstagerechnen_Konto and read by Zinsenrechnen_Konto for the same row.
    ''' </summary>
    Dim Tage As Integer
    Dim Jahrtage As Integer
    Dim JahrtageA As Integer
    Dim JahrtageB As Integer
    ''' <summary>
    ''' Zins1/Betrag1 and Zins2/Betrag2 are the two rate tiers chosen by gültigerZinssatz_Konto;
    ''' Zinsenrechnen_Konto applies each rate to its amount and adds the two results.
    ''' </summary>
    Dim Zins1 As Single
    Dim Zins2 As Single
    Dim Betrag1 As Single
    Dim Betrag2 As Single
    Dim L1 As Single
    Dim L2 As Single
    Dim ZiSu1 As Single
    Dim ZiSu2 As Single
    Dim H1 As String
    Dim Zwi1, Zwi2 As Object
    Dim E As Date
    Dim datu1 As Date
    Dim datu2 As Date
    ''' <summary>
    ''' x is the interest method code read from column 25 or 26; both the day count and the interest
    ''' formula branch on it.
    ''' </summary>
    Dim x As Byte
    ''' <summary>
    ''' merkjahr is the year whose tax data were last looked up; Restfreibetrag and StSatz keep that
    ''' year's remaining allowance and rate between posting rows, so the allowance is used up across
    ''' all postings of one year.
    ''' </summary>
    Dim merkjahr As Int16
    Dim StSatz As Double
    Dim Restfreibetrag As Double
    Dim fak As UInt16
    Public Sub zinsstaffelrechnen_Konto(ByRef fg As C1.Win.C1FlexGrid.C1FlexGrid, ByVal fgV As C1.Win.C1FlexGrid.C1FlexGrid, ByVal Steu As Boolean)
        Try
            ' Reset so the first posting row of each run looks its tax year up again instead of
            ' reusing a previous run's allowance.
            merkjahr = 0
            With fg
                .Item(0, 1) = "Datum"
                .Item(0, 2) = "Gebühr"
                .Item(0, 3) = "Anlagebetrag"
                .Item(0, 4) = "Zahlbetrag"
                .Item(0, 5) = "Kennung"
                .Item(0, 7) = "Vorgang"
                .Item(0, 8) = "Vorgang"
                .Item(0, 9) = "Zins1(+)"
                .Item(0, 10) = "Zins2(+)"
                .Item(0, 11) = "Guthabenlinie"
                .Item(0, 12) = "Zins1(-)"
                .Item(0, 13) = "Zins2(-)"
                .Item(0, 14) = "Kreditlinie"
                .Item(0, 15) = "Limitindex"
                .Item(0, 16) = "Berechnungszins"
                .Item(0, 17) = "Tage"
                .Item(0, 18) = "Zinsen"
                .Item(0, 19) = "kumul. Zinsen (+)"
                .Item(0, 20) = "Zinsgutschrift"
                .Item(0, 21) = "Restsparerfreibetrag vor der Bewegung"
                .Item(0, 22) = "Freibetrag"
                .Item(0, 23) = "Steuer"
                .Item(0, 24) = "Kontostand"
                .Item(0, 25) = "Verzinsungsmethode Guthabenzinsen"
                .Item(0, 26) = "Verzinsungsmethode Kreditzinsen"
                .Item(0, 27) = "Wann Gutschrift Guthabenzinsen"
                .Item(0, 28) = "kumul. Zinsen (-)"
                .Cols(1).DataType = GetType(System.String)
                .Cols(3).DataType = GetType(System.Double)
                .Cols(4).DataType = GetType(System.Double)
                .Cols(5).DataType = GetType(System.Byte)
                .Cols(7).DataType = GetType(System.String)
                .Cols(9).DataType = GetType(System.Single)
                .Cols(10).DataType = GetType(System.Single)
                .Cols(11).DataType = GetType(System.Double)
                .Cols(12).DataType = GetType(System.Single)
                .Cols(13).DataType = GetType(System.Single)
                .Cols(14).DataType = GetType(System.Double)
                .Cols(15).DataType = GetType(System.Byte)
                .Cols(16).DataType = GetType(System.Double)
                .Cols(17).DataType = GetType(System.Int64)
                .Cols(18).DataType = GetType(System.Double)
                .Cols(19).DataType = GetType(System.Double)
                .Cols(20).DataType = GetType(System.Double)
                .Cols(21).DataType = GetType(System.Double)
                .Cols(22).DataType = GetType(System.Double)
                .Cols(23).DataType = GetType(System.Double)
                .Cols(24).DataType = GetType(System.Double)
                .Cols(25).DataType = GetType(System.Double)
                .Cols(26).DataType = GetType(System.Double)
                .Cols(27).DataType = GetType(System.Int64)
                .Cols(28).DataType = GetType(System.Double)
                .Cols(4).Format = "##,##0.00"
                .Cols(11).Format = "##,##0.00"
                .Cols(14).Format = "##,##0.00"
                .Cols(18).Format = "##,##0.00"
                .Cols(19).Format = "##,##0.00"
                .Cols(20).Format = "##,##0.00"
                .Cols(21).Format = "##,##0.00"
                .Cols(22).Format = "##,##0.00"
                .Cols(23).Format = "##,##0.00"
                .Cols(24).Format = "##,##0.00"
                .Cols(28).Format = "##,##0.00"
                .Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                .Select(0, 0, 0, 0)
            End With
            ' Rows are walked from 1 upward because each helper reads balances and interest sums
            ' (columns 19, 24, 28) that earlier rows wrote.
            i = 0
            Do
                i = i + 1
                ' Column 5 selects the row kind: 0 and 1 are bookings, 2 an interest posting; any
                ' other value leaves the row untouched.
                Select Case fg(i, 5)
                    Case 1                      'Zinstagerechnen_Konto
                        Übernahmezinsdaten_Konto(fg)
                        Konto1_Konto(fg)
                        ' The balance must exist before the tier split, and Zinstagerechnen_Konto
                        ' must run just before Zinsenrechnen_Konto because it leaves Tage and j
                        ' (the next row) for it.
                        gültigerZinssatz_Konto(fg)
                        Zinstagerechnen_Konto(fg)
                        Zinsenrechnen_Konto(fg)
                        kumulierteZinsenrechnen_Konto(fg)
                        ' Column 20 only receives an amount on code-2 rows.
                        fg(i, 20) = 0
                    Case 0              'Buchung nur auf Konto 1
                        ' Rate columns are not copied on these rows, so the row's own rate
                        ' settings are used.
                        fg(i, 4) = 0
                        ' The first row opens the account at a balance of 0, whatever its column 3
                        ' holds.
                        If i = 1 Then 'Kontostand ermitteln
                            fg(i, 24) = 0
                        Else
                            Konto1_Konto(fg)
                        End If
                        gültigerZinssatz_Konto(fg)
                        Zinstagerechnen_Konto(fg)
                        Zinsenrechnen_Konto(fg)
                        kumulierteZinsenrechnen_Konto(fg)
                    Case 2            'Buchung betrifft unterjährige Steuerabschnitte
                        Übernahmezinsdaten_Konto(fg)
                        ' Unlike Konto1_Konto, this does not add column 3; the balance moves only
                        ' by the credited interest, less tax, and any payout.
                        Konto2_Konto(fg, Steu, fgV)
                        gültigerZinssatz_Konto(fg)
                        Zinstagerechnen_Konto(fg)
                        Zinsenrechnen_Konto(fg)
                        ' This row's interest is added to the sums that Konto2_Konto carried
                        ' forward or restarted.
                        If fg(i, 18) > 0 Then
                            fg(i, 19) = fg(i, 19) + fg(i, 18)
                        Else
                            fg(i, 28) = fg(i, 28) + fg(i, 18)
                        End If
                End Select
            Loop Until i = fg.Rows.Count - 1
            ' The last row's payment is the final balance negated, the amount that would close the
            ' account, plus what is paid out on that row (column 3).
            fg(fg.Rows.Count - 1, 4) = fg(fg.Rows.Count - 1, 3) - fg(fg.Rows.Count - 1, 24)
        Catch ex As Exception
            ' Any exception stops the walk at the current row; rows after it keep the values they
            ' had.
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the row's column 3 amount to the previous row's balance. Example: previous balance
    ''' 1,000.00 and column 3 of -250.00 give 750.00.
    ''' </summary>
    Public Sub Konto1_Konto(ByRef fg As Object)
        If Not i = 1 Then
            j = i - 1
        End If
        fg(i, 24) = fg(j, 24) + fg(i, 3)
        Runden(fg(i, 24), 2)
    End Sub
    ''' <summary>
    ''' Credits the interest collected up to the row above, applies the optional tax from the second
    ''' grid and, when column 27 is 2, pays the positive part out again.
    ''' </summary>
    Public Sub Konto2_Konto(ByRef fg As Object, ByVal Steu As Object, ByVal fgV As Object)
        If Not i = 1 Then
            j = i - 1
        End If
        ' The previous row's positive and negative sums are both credited and restarted here.
        ' Otherwise only the negative sum is credited, and positive interest keeps accumulating.
        ' Column 27 is 1 ("Zinsen gutschreiben") or 2 ("Zinsen auszahlen") at every interest date.
        If Month(fg(i, 1)) = 12 Or fg(i, 27) >= 1 Then 'kein Zinskapitalisierung , Gutschrift 
            fg(i, 20) = fg(j, 19) + fg(j, 28)
            fg(i, 19) = 0
            fg(i, 28) = 0
        Else
            fg(i, 20) = fg(j, 28)
            fg(i, 19) = fg(j, 19)
            fg(i, 28) = 0
        End If
        Runden(fg(i, 20), 2) 'neuer Wert
        If Steu = True Then 'Zinsbesteuerung_Konto
            ' The tax table is searched only on the first posting of a new year; later postings of
            ' that year continue with the allowance the previous one left.
            If merkjahr = 0 Or Not Year(fg(i, 1)) = merkjahr Then
                z = fgV.rows.count - 1
                ' The second grid is scanned from its last row upward and the first row whose
                ' column 1 year (at least four characters) is not later than the posting year is
                ' taken, so with years in ascending order the latest applicable year wins.
                Do While z >= 1
                    If IsDate(fg(i, 1)) And Len(fgV(z, 1)) >= 4 Then
                        If Year(fg(i, 1)) >= fgV(z, 1) Then
                            ' The column 2 allowance is doubled for any entry other than
                            ' "Grundtarif", reduced by the amount already used in column 4 and
                            ' floored at 0; column 5 is the rate in percent.
                            If fgV(z, 3) = "Grundtarif" Then
                                fak = 1
                            Else
                                fak = 2
                            End If
                            Restfreibetrag = fgV(z, 2) * fak - fgV(z, 4)
                            If Restfreibetrag < 0 Then Restfreibetrag = 0
                            StSatz = fgV(z, 5) / 100
                            merkjahr = Year(fg(i, 1))
                            Exit Do
                        End If
                    End If
                    z = z - 1
                Loop
            End If
            ' No matching year in the table: no allowance and no tax.
            If merkjahr = 0 Then
                Restfreibetrag = 0
                StSatz = 0
            End If
            fg(i, 21) = Restfreibetrag
            ' The allowance used is the smaller of credit and remaining allowance, never negative.
            ' Example: credit 300.00, remaining 200.00, rate 25 %: column 22 is 200.00, tax 0.25 ×
            ' 100.00 = 25.00, nothing remains and the balance rises by 275.00.
            If fg(i, 20) >= Restfreibetrag Then 'Zinsfreibetrag
                fg(i, 22) = Restfreibetrag         'Zinsfreibetrag
                Restfreibetrag = 0
            Else
                If fg(i, 20) > 0 Then '12.11.14
                    fg(i, 22) = fg(i, 20)
                Else
                    fg(i, 22) = 0
                End If
                Restfreibetrag = Restfreibetrag - fg(i, 20)
                If Restfreibetrag < 0 Then Restfreibetrag = 0
            End If
            ' A negative credit would give negative tax, which is cut to 0.
            fg(i, 23) = StSatz * (fg(i, 20) - fg(i, 22))  'Steuer
            If fg(i, 23) < 0 Then
                fg(i, 23) = 0
            End If
            fg(i, 24) = fg(i - 1, 24) + fg(i, 20) - fg(i, 23)
        Else          'Steu = False
            fg(i, 24) = fg(i - 1, 24) + fg(i, 20)
        End If   'Steu
        Runden(fg(i, 24), 2)
        ' "Zinsen auszahlen": the period's credit interest (after tax) leaves the account on the
        ' same date as a withdrawal (columns 3 and 4); its debit interest (column 28) stays on it.
        If fg(i, 27) = 2 And fg(i, 24) > fg(i - 1, 24) + fg(j, 28) Then
            fg(i, 3) = fg(i - 1, 24) + fg(j, 28) - fg(i, 24) : Runden(fg(i, 3), 2)
            fg(i, 4) = fg(i, 3) : fg(i, 24) = fg(i, 24) + fg(i, 3) : Runden(fg(i, 24), 2)
        End If
    End Sub
    ''' <summary>
    ''' The span runs from this row's date to the next row's; the last row is paired with itself and
    ''' gets 0 days. Negative balances use the debit method in column 26, all others the credit
    ''' method in column 25.
    ''' </summary>
    Public Sub Zinstagerechnen_Konto(ByRef fg As Object)
        j = i + 1
        If j > fg.Rows.Count - 1 Then
            j = fg.Rows.Count - 1
        End If                                'kein Folgedatum
        If fg(i, 24) < 0 Then
            x = fg(i, 26)
        Else
            x = fg(i, 25)
        End If
        ' Methods 0 and 3 count days through ZinstagePANGV, methods 1, 2 and 4 take the plain
        ' calendar difference. A code outside 0 to 4 writes nothing to column 17 and leaves Tage
        ' as it was.
        Select Case x
            Case 0
                ZinstagePANGV(fg(i, 1), fg(j, 1), Tage)
                fg(i, 17) = Tage
            Case 1
                Tage = DateDiff(DateInterval.Day, fg(i, 1), fg(j, 1))
                fg(i, 17) = Tage
            Case 2
                Tage = DateDiff(DateInterval.Day, fg(i, 1), fg(j, 1))
                fg(i, 17) = Tage
            Case 3
                ZinstagePANGV(fg(i, 1), fg(j, 1), Tage)
                fg(i, 17) = Tage
            Case 4
                Tage = DateDiff(DateInterval.Day, fg(i, 1), fg(j, 1))
                fg(i, 17) = Tage
        End Select
    End Sub
    Public Sub gültigerZinssatz_Konto(ByRef fg As Object)     'Konto 1
        If fg(i, 24) < 0 Then                                       'Soll
            Dim x As Object = Math.Abs(fg(i, 24)) ''16.02.13'
            If x < fg(i, 14) Then                   'Kreditlinie 
                Zins1 = fg(i, 12)
                Betrag1 = fg(i, 24)
                Zins2 = fg(i, 12)
                Betrag2 = 0
            Else
                If fg(i, 15) = 1 Then                   'Limitindex
                    Zins1 = fg(i, 13)
                    Betrag1 = fg(i, 24)
                    Zins2 = fg(i, 13)
                    Betrag2 = 0
                Else                                ''Konto 1
                    Zins1 = fg(i, 12)
                    Betrag1 = -fg(i, 14)
                    Zins2 = fg(i, 13)              'Konto 2
                    Betrag2 = fg(i, 24) + fg(i, 14)
                End If
            End If
        Else                                        'Haben
            If fg(i, 24) < fg(i, 11) Then
                Zins1 = fg(i, 9)
                Betrag1 = fg(i, 24)
                Zins2 = fg(i, 9)
                Betrag2 = 0
            Else
                If fg(i, 15) = 1 Then
                    Zins1 = fg(i, 10)
                    Betrag1 = fg(i, 24)
                    Zins2 = fg(i, 10)
                    Betrag2 = 0
                Else
                    Zins1 = fg(i, 9)
                    Betrag1 = fg(i, 11)
                    Zins2 = fg(i, 10)
                    Betrag2 = fg(i, 24) - fg(i, 11)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Settings changed on one row carry down through the following rows of kind 1 and 2, which
    ''' copy them here.
    ''' </summary>
    Public Sub Übernahmezinsdaten_Konto(ByRef fg As Object)
        j = i - 1
        fg(i, 9) = fg(j, 9)
        fg(i, 10) = fg(j, 10)
        fg(i, 11) = fg(j, 11)
        fg(i, 12) = fg(j, 12)
        fg(i, 13) = fg(j, 13)
        fg(i, 14) = fg(j, 14)
        fg(i, 15) = fg(j, 15)
        fg(i, 25) = fg(j, 25)
        fg(i, 26) = fg(j, 26)
        fg(i, 27) = fg(j, 27)
    End Sub
    ''' <summary>
    ''' Interest for the span to the next row, with the method chosen as in Zinstagerechnen_Konto.
    ''' Debit amounts are negative, so debit interest comes out negative.
    ''' </summary>
    Public Sub Zinsenrechnen_Konto(ByRef fg As Object)
        If fg(i, 24) < 0 Then 'Guthaben-Kredit
            x = fg(i, 26)
        Else
            x = fg(i, 25)
        End If
        Select Case x
            Case 0                      'exakte Zinsen/360 Tage
                fg(i, 18) = (Betrag1 * (Zins1 / 100) * Tage / 360) + (Betrag2 * (Zins2 / 100) * Tage / 360)
            Case 1                    'exakte Zinsen/ tatsächliche Anzahl der Tage des Jahres
                ' Method 1 divides by the calendar year's length and recomputes Tage. If the next
                ' row lies in a later year, the span is split at 31 December of the start year and
                ' each part uses its own year's length. Example: 10,000.00 at 3 %, 30 days in a
                ' 365-day year and 15 in a following 366-day year: 24.66 + 12.30 = 36.95.
                Zwi1 = Year(fg(i, 1))     'prüfen, ob Jahreswechsel erfolgte
                datu1 = "01.01." & Zwi1
                Zwi2 = Year(fg(i, 1))
                datu2 = "31.12." & Zwi2
                JahrtageA = 1 + DateDiff(DateInterval.Day, datu1, datu2)
                If Year(fg(i, 1)) = Year(fg(j, 1)) Then
                    Tage = DateDiff(DateInterval.Day, fg(i, 1), fg(j, 1))
                    fg(i, 18) = (Betrag1 * (Zins1 / 100) * Tage / JahrtageA) + (Betrag2 * (Zins2 / 100) * Tage / JahrtageA)
                Else
                    Zwi1 = Year(fg(j, 1))     'prüfen, ob Jahreswechsel erfolgte
                    datu1 = "01.01." & Zwi1
                    Zwi2 = Year(fg(j, 1))
                    datu2 = "31.12." & Zwi2
                    JahrtageB = 1 + DateDiff(DateInterval.Day, datu1, datu2)
                    E = Trim("31.12." & Str(Year(fg(i, 1))))
                    L1 = DateDiff(DateInterval.Day, fg(i, 1), E)         'Zeiten addieren
                    L2 = DateDiff(DateInterval.Day, E, fg(j, 1))
                    ZiSu1 = (Betrag1 * (Zins1 / 100) * L1 / JahrtageA) + (Betrag2 * (Zins2 / 100) * L1 / JahrtageA)
                    ZiSu2 = (Betrag1 * (Zins1 / 100) * L2 / JahrtageB) + (Betrag2 * (Zins2 / 100) * L2 / JahrtageB)
                    fg(i, 18) = ZiSu1 + ZiSu2
                End If
            ' Methods 0 and 2 both divide by 360, methods 3 and 4 both by 365; only the day count
            ' in Zinstagerechnen_Konto tells each pair apart.
            Case 2
                fg(i, 18) = (Betrag1 * (Zins1 / 100) * Tage / 360) + (Betrag2 * (Zins2 / 100) * Tage / 360)
            Case 3
                fg(i, 18) = (Betrag1 * (Zins1 / 100) * Tage / 365) + (Betrag2 * (Zins2 / 100) * Tage / 365)
            Case 4
                fg(i, 18) = (Betrag1 * (Zins1 / 100) * Tage / 365) + (Betrag2 * (Zins2 / 100) * Tage / 365)
        End Select
        Runden(fg(i, 18), 2)
    End Sub
    ''' <summary>
    ''' Keeps two running sums: positive interest in column 19, negative in column 28; row 1 starts
    ''' both at 0 and adds to itself. Example: sums 50.00 and -3.00 with row interest -1.20 give
    ''' 50.00 and -4.20.
    ''' </summary>
    Public Sub kumulierteZinsenrechnen_Konto(ByRef fg As Object)
        If Not i = 1 Then
            j = i - 1
        Else
            fg(i, 19) = 0
            fg(i, 28) = 0
            j = i
        End If
        If fg(i, 18) > 0 Then
            fg(i, 19) = fg(j, 19) + fg(i, 18)
            fg(i, 28) = fg(j, 28)
        Else
            fg(i, 28) = fg(j, 28) + fg(i, 18)
            fg(i, 19) = fg(j, 19)
        End If
    End Sub
    ''' <summary>
    ''' View 0 shows date, column 3, column 8, credited interest and balance; 1 adds columns 18 and
    ''' 19; 2 also shows the four rates and the day count. Other values change nothing, and columns
    ''' 21 to 23 and 25 to 28 keep their widths in every view.
    ''' </summary>
    Public Sub gridanzeige_Konto(ByVal fg As Object, ByVal x As Object)
        With fg
            If x = 0 Then
                .Cols(0).Width = 0
                .Cols(1).Width = 70
                .cols(2).width = 0
                .cols(3).width = 90
                .Cols(4).Width = 0
                .Cols(5).Width = 0
                .Cols(6).Width = 0
                .Cols(7).Width = 0
                .Cols(8).Width = 80
                .Cols(9).Width = 0
                .Cols(10).Width = 0
                .Cols(11).Width = 0
                .Cols(12).Width = 0
                .Cols(13).Width = 0
                .Cols(14).Width = 0
                .Cols(15).Width = 0
                .Cols(16).Width = 0
                .Cols(17).Width = 0
                .Cols(18).Width = 0
                .Cols(19).Width = 0
                .Cols(20).Width = 90
                .Cols(24).Width = 100
                .Width = 452
            ElseIf x = 1 Then 'Kontokorrent
                .Cols(0).Width = 0
                .Cols(1).Width = 70
                .cols(2).width = 0
                .cols(3).width = 90
                .Cols(4).Width = 0
                .Cols(5).Width = 0
                .Cols(6).Width = 0
                .Cols(7).Width = 0
                .Cols(8).Width = 80
                .Cols(9).Width = 0
                .Cols(10).Width = 0
                .Cols(11).Width = 0
                .Cols(12).Width = 0
                .Cols(13).Width = 0
                .Cols(14).Width = 0
                .Cols(15).Width = 0
                .Cols(16).Width = 0
                .Cols(17).Width = 0
                .Cols(18).Width = 90
                .Cols(19).Width = 90
                .Cols(20).Width = 90
                .Cols(24).Width = 100
                .Width = 632
            ElseIf x = 2 Then 'Kontokorrent
                .Cols(0).Width = 0
                .Cols(1).Width = 70
                .cols(2).width = 0
                .cols(3).width = 90
                .Cols(4).Width = 0
                .Cols(5).Width = 0
                .Cols(6).Width = 0
                .Cols(7).Width = 0
                .Cols(8).Width = 80
                .Cols(9).Width = 50
                .Cols(10).Width = 50
                .Cols(11).Width = 0
                .Cols(12).Width = 50
                .Cols(13).Width = 50
                .Cols(14).Width = 0
                .Cols(15).Width = 0
                .Cols(16).Width = 0
                .Cols(17).Width = 40
                .Cols(18).Width = 90
                .Cols(19).Width = 90
                .Cols(20).Width = 90
                .Cols(24).Width = 100
                .Width = 682
            End If
        End With
    End Sub
End Module
