Imports System.Math
Imports C1.C1Excel
Partial Module Steuermodul

    Public Sub Konto1_WP(ByRef fg, ByVal x)
        If i <> 1 Then j = i - 1
        ' Running balance is the previous row's column 29 plus this row's amount, rounded to 2
        ' places. Columns 24 and 30 get the same value.
        fg(i, 24) = fg(j, 29) + fg(i, 3) : runden(fg(i, 24), 2) : fg(i, 29) = fg(j, 29) + fg(i, 3) : runden(fg(i, 29), 2) : fg(i, 30) = fg(i, 29)
    End Sub

    Public Sub Übernahmezinsdaten_WP(ByRef fg, ByVal x)
        j = i - 1 ''alten Zinssatz Zeile ''bis eindeutiger Kündigungstermin : Struktur ÜbernahmezinssatzWP(count, -1) : Eindeutigkeit der Struktur
        fg(i, 9) = fg(j, 9) : fg(i, 10) = fg(j, 10) : fg(i, 11) = fg(j, 11) : fg(i, 12) = fg(j, 12) : fg(i, 15) = fg(j, 15) : fg(i, 16) = fg(j, 16)
    End Sub

    Public Sub Zinsenrechnen_WP(ByRef fg, ByVal x)
        ' Actual/360 simple interest on two amounts, e.g. 1000 at 3 % for 90 days gives 7.50.
        fg(i, 18) = (((Betrag1) * (Zins1 / 100) * (Tage) / 360) + ((Betrag2) * (Zins2 / 100) * (Tage) / 360)) : runden(fg(i, 18), 2)
        ' Same formula, with zins3 replacing Zins1 for the first amount.
        fg(i, 31) = (((Betrag1) * (zins3 / 100) * (Tage) / 360) + ((Betrag2) * (Zins2 / 100) * (Tage) / 360)) : runden(fg(i, 31), 2)
    End Sub

    Public Sub kumulierteZinsenrechnen_WP(ByRef fg, ByVal x)
        ' The first row starts both sums from its own interest; j may still point at a later row.
        If i <> 1 Then j = i - 1 Else j = i : fg(i, 19) = 0 : fg(i, 32) = 0
        fg(i, 19) = fg(j, 19) + fg(i, 18) : fg(i, 32) = fg(j, 32) + fg(i, 31) 'kumulierte Zinsen plus laufende Zinsen
    End Sub

    Public Sub Zinstagerechnen_WP(ByRef fg, ByVal x) 'Berechnung Zinstage ist frei wählbar durch i, j und drittem Paramter
        j = i + 1
        ' On the last row j equals i, so the DateDiff methods give 0 days.
        If j > fg.Rows.Count - 1 Then
            j = fg.Rows.Count - 1
        End If
        ' Any other x leaves Tage and column 17 unchanged.
        Select Case x
            Case 0 'Datum Gueltigkeit neu -1 minus Beginn
                ZinstagePANGV(fg(i, 1), fg(j, 1), Tage)
                fg(i, 17) = Tage
            Case 1 'Deutschland laut DateDiff : DateDiff(interval.Day,Beginn,Ende)
                Tage = (DateDiff(DateInterval.Day, (fg(i, 1)), (fg(j, 1))))
                fg(i, 17) = Tage
            Case 2 'Schweiz still Feb vom Ultimo(Stuttgarter Verfahren) laut DateDiff : DateDiff(interval.Day,Beginn,Ende)
                Tage = (DateDiff(DateInterval.Day, (fg(i, 1)), (fg(j, 1))))
                fg(i, 17) = Tage
            Case 3 'Deutschland plus 1 (also auch 365 Tage im Jahr) laut ZinstagePANGV
                ZinstagePANGV((fg(i, 1)), (fg(j, 1)), Tage)
                fg(i, 17) = Tage
            Case 4 'Deutschland plus 1 (also auch 365 Tage im Jahr) laut DateDiff : DateDiff(interval.Day,Beginn,Ende)
                Tage = (DateDiff(DateInterval.Day, (fg(i, 1)), (fg(j, 1))))
                fg(i, 17) = Tage
        End Select
    End Sub

End Module
