' Computes row i of the grid fg from row i-1 and from module-level state that persists between
' calls: the row index i, the remaining allowance, the tax rate, the year that was looked up, the
' first row of the current period and the next switch year. Rows must therefore be processed in
' ascending order. When Steu is True, the rate and allowance come from fgV once per year. Income
' in column 20 is taxed above the allowance, and at the last row or a switch year the gain for the
' period is taxed and deducted.
Partial Module Steuermodul

    Sub Konto2_WP(ByRef fg, ByVal x, ByVal Steu, ByVal fgV)
        Dim geldzufluss, Invest, startkapital As Double
        Dim x1 As Double
        If i <> 1 Then j = i - 1
        fg(i, 20) = fg(j, 19)
        runden(fg(i, 20), 2)
        fg(i, 25) = fg(j, 32)
        fg(i, 27) = Fix_Kost
        runden(fg(i, 25), 2)

        If Steu = True Then
            ' merkjahr holds the year already looked up, so fgV is scanned only on the first row
            ' of each new year, and later rows of that year keep using the allowance that is left.
            If merkjahr = 0 Or Not (Year(fg(i, 1)) = merkjahr) Then 'nur einmal ausführen
                z = fgV.rows.count - 1
                ' Scans fgV from the bottom up and takes the first row whose column 1 year is not
                ' after this row's date. Column 2 is doubled unless column 3 reads Grundtarif,
                ' then column 4 is subtracted.
                Do While z >= 1
                    If IsDate(fg(i, 1)) And Len(fgV(z, 1)) >= 4 Then
                        If Year(fg(i, 1)) >= fgV(z, 1) Then
                            If fgV(z, 3) = "Grundtarif" Then fak = 1 Else fak = 2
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
            If merkjahr = 0 Then
                Restfreibetrag = 0
                StSatz = 0
            End If
            fg(i, 21) = Restfreibetrag
            ' With an allowance of 500 and income of 800, 500 is exempt, 300 is taxable and the
            ' allowance drops to 0. At a 25% rate, column 23 becomes 75.
            If (fg(i, 20) >= Restfreibetrag) Then
                fg(i, 22) = Restfreibetrag
                Restfreibetrag = 0
            Else
                If (fg(i, 20) > 0) Then
                    fg(i, 22) = fg(i, 20)
                Else
                    fg(i, 22) = 0
                End If
                Restfreibetrag = Restfreibetrag - fg(i, 20)
                If Restfreibetrag < 0 Then Restfreibetrag = 0

            End If
            fg(i, 23) = StSatz * (fg(i, 20) - fg(i, 22))
            runden(fg(i, 23), 2)
            If fg(i, 23) < 0 Then fg(i, 23) = 0

            'Depotwert
            fg(i, 24) = fg(i - 1, 30) + fg(i, 20) - fg(i, 23)
        Else
            fg(i, 24) = fg(i - 1, 30) + fg(i, 20)
        End If
        runden(fg(i, 24), 2)
        ' Verwaltungsgebühren
        fg(i, 26) = ((fg(i, 24) + fg(i, 25)) * Verw_Kost_Proz) / 100
        runden(fg(i, 26), 2)
        'Wiederanlage
        fg(i, 28) = (fg(i, 20) - fg(i, 23) - fg(i, 26) - fg(i, 27)) * Ausschüttungs_Satz

        'Depotwert
        fg(i, 29) = fg(i, 24) + fg(i, 25) - fg(i, 26) - fg(i, 27) - fg(i, 28)
        'Inv.Kap.
        fg(i, 30) = fg(i, 29)


        If i <= 1 Then merkindex = 1
        If Steu = True Then
            ' Closes the period from merkindex to i. Invest starts from column 29 of the row
            ' before the period and adds each row's column 4, geldzufluss sums the net income, and
            ' what remains of column 29 is taxed as gain.
            If i = fg.rows.count - 1 Or (fg(i, 5) = 2 And _
               Next_Fondsumschichtungsjahr = Year(fg(i, 1))) Then
                If merkindex > 1 Then
                    Invest = fg(merkindex - 1, 29)
                Else
                    Invest = 0
                End If
                geldzufluss = 0
                For z = merkindex To i
                    If Year(fg(z, 1)) > Next_Fondsumschichtungsjahr Then Exit For
                    Invest = Invest + fg(z, 4)
                    geldzufluss = geldzufluss + fg(z, 20) - fg(z, 23) - fg(z, 26) - fg(z, 27) - fg(z, 28)
                Next
                merkindex = i + 1
                Next_Fondsumschichtungsjahr = Next_Fondsumschichtungsjahr + Anz_Fondsjahre
                startkapital = fg(i, 29) - Invest - geldzufluss
                fg(i, 13) = startkapital
                If fg(i, 13) >= Restfreibetrag Then
                    x1 = Restfreibetrag
                Else
                    If fg(i, 13) > 0 Then
                        x1 = fg(i, 13)
                    Else
                        x1 = 0
                    End If
                End If
                fg(i, 14) = StSatz * (fg(i, 13) - x1)
                If fg(i, 14) < 0 Then
                    fg(i, 14) = 0
                End If
                runden(fg(i, 14), 2)

                fg(i, 24) = fg(i, 24) - fg(i, 14)
                fg(i, 29) = fg(i, 29) - fg(i, 14)
                ' Column 30 is the next row's opening value, reduced by the agio factor after the
                ' gain tax.
                fg(i, 30) = fg(i, 29) / (1 + agio_Proz)
            End If
        End If
    End Sub
End Module
