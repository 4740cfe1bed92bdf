' Computes one row (index i) of an account projection grid: it carries the previous row's values
' forward, charges fixed costs, optionally taxes the row's gain against an allowance, and totals
' the closing balance. Module-level state (i, j, merkjahr, Restfreibetrag, StSatz) persists
' between calls, so rows must be processed in ascending order. This lets the allowance and tax
' rate carry over between rows of the same year. On the last row with tax enabled, gains above
' total contributions are taxed again.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Partial Module Steuermodul

    Public Sub Konto2_LV(ByRef fg As Object, ByVal x As Object, ByVal Steu As Object, ByVal fgV As Object)
        Dim Gezahlte_Beiträge, agio_kosten As Double
        Dim vonDat, bisDat As Date
        Dim GVDatum As Date
        Dim Datum As Date

        ' For rows after the first, j indexes the previous row; for row 1, j keeps the value it
        ' already had.
        If i <> 1 Then
            j = i - 1
        End If
        fg(i, 20) = fg(j, 19) 'Buchwert vom vorjahr nach 19 Buchen      
        runden(fg(i, 20), 2)
        fg(i, 25) = fg(j, 32) 'Kv überträgt nach 25 den Vorjahreswert aus 32 --> Restkontenstand
        fg(i, 27) = Fix_Kost

        '--Für 1 Jahr
        Datum = CDate(fg(i, 1))
        ' On the last row, if the date is not 31 December, costs are prorated on a 360-day basis.
        ' For example, 90 days gives Fix_Kost * 90 / 360, a quarter. j is reused here as a year,
        ' so later code uses i - 1 for the previous row.
        If i = fg.rows.count - 1 And (Month(Datum) <> 12 Or DateAndTime.Day(Datum) <> 31) Then
            j = Datum.Year - 1
            GVDatum = "31.12." & CStr(j)
            Call ZinstagePANGV(GVDatum, Datum, Tage)
            fg(i, 27) = Fix_Kost * Tage / 360 '---Kosten
        End If
        fg(i, 28) = 0    'gutschrift
        runden(fg(i, 25), 2) 'Restkonto Kv wird gerundet
        '---Freibetrag ist Sparer-Pauschbetrag, bei Verheirateten doppelt

        If Steu = True Then
            ' The allowance and rate are looked up only when the year changes. fgV is scanned from
            ' the bottom for the last row whose year is not after this row's year. For example, an
            ' allowance of 801 that is not Grundtarif, with 0 used, gives 1602.
            If merkjahr = 0 Or Year(fg(i, 1)) <> merkjahr Then
                z = fgV.rows.count - 1
                Do While z >= 1
                    If IsDate(fg(i, 1)) And Len(fgV(z, 1)) >= 4 Then
                        If Year(fg(i, 1)) >= fgV(z, 1) Then
                            If fgV(z, 3) = "Grundtarif" Then
                                fak = 1
                            Else
                                fak = 2 ''verheiratet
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
            ' If no fgV row matched, no allowance or tax rate applies.
            If merkjahr = 0 Then
                Restfreibetrag = 0
                StSatz = 0
            End If
            fg(i, 21) = Restfreibetrag
            ' This row's gain (column 20) uses up the allowance first. For example, an allowance
            ' of 1602 and a gain of 500 give an exempt amount of 500, no tax, and 1102 left for
            ' later rows.
            If fg(i, 20) >= Restfreibetrag Then
                fg(i, 22) = Restfreibetrag
                Restfreibetrag = 0
            Else
                If fg(i, 20) > 0 Then
                    fg(i, 22) = fg(i, 20)
                Else : fg(i, 22) = 0
                End If
                Restfreibetrag = Restfreibetrag - fg(i, 20)
                If Restfreibetrag < 0 Then Restfreibetrag = 0
            End If
            fg(i, 23) = StSatz * (fg(i, 20) - fg(i, 22)) 'versteuert
            runden(fg(i, 23), 2)
            If fg(i, 23) < 0 Then fg(i, 23) = 0
            fg(i, 24) = fg(i - 1, 30) + fg(i, 20) - fg(i, 23)
        Else : fg(i, 24) = fg(i - 1, 30) + fg(i, 20)
        End If
        runden(fg(i, 24), 2)
        fg(i, 26) = 0    'Übertrag
        ' The closing balance is the carried balance plus the remaining account minus transfer and
        ' costs. Column 30 copies it as the next row's starting value.
        fg(i, 29) = fg(i, 24) + fg(i, 25) - fg(i, 26) - fg(i, 27)
        fg(i, 30) = fg(i, 29)
        If i <= 1 Then merkindex = 1

        'Beitrag nach 12 jahren
        If Steu = True Then
            If i = fg.rows.count - 1 Then
                ' The final gain is halved only when the date is on or after both the 12-year mark
                ' and age 62, or age 60 for contracts from before 2012.
                Gezahlte_Beiträge = fg(i, 29) - gesamtbeiträge 'Abzug Beitragsleistung das ist das was noch weiter vom Sparbuch Steuerfrei verzinst wird
                fg(i, 13) = Gezahlte_Beiträge
                vonDat = DateAdd(DateInterval.Year, 12, Vertragsbeginn_LV) 'Beitragsfreiheit nach 12 Jahren
                If Year(Vertragsbeginn_LV) >= 2012 Then
                    bisDat = DateAdd(DateInterval.Year, 62, Geburtsdatum) 'Wieder Zahlung nach 12 jahren bis zur Rente ab 62
                Else
                    bisDat = DateAdd(DateInterval.Year, 60, Geburtsdatum) 'Wieder Zahlung nach 12 jahren bis zur Rente ab 60
                End If
                If (CDate(fg(i, 1)) >= vonDat) And (CDate(fg(i, 1)) >= bisDat) Then
                    Gezahlte_Beiträge = Gezahlte_Beiträge / 2 'Lebensversicherung nur halbe Beitragszahlungspflicht dh halbe Versteuerung
                End If
                'Freibetrag abziehen
                If Gezahlte_Beiträge >= Restfreibetrag Then
                    agio_kosten = Restfreibetrag
                ElseIf Gezahlte_Beiträge > 0 Then
                    agio_kosten = fg(i, 13)
                Else : agio_kosten = 0
                End If
                fg(i, 14) = StSatz * (Gezahlte_Beiträge - agio_kosten)
                If fg(i, 14) < 0 Then fg(i, 14) = 0
                runden(fg(i, 14), 2)
                fg(i, 24) = fg(i, 24) - fg(i, 14)
                fg(i, 29) = fg(i, 29) - fg(i, 14)
                ' Column 30 strips the agio. For example, 10500 / (1 + 0.05) = 10000.
                fg(i, 30) = fg(i, 29) / (1 + agio_Proz)
            End If
        End If
    End Sub

End Module
