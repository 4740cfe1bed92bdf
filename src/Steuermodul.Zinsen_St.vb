' Computes interest for row i of the grid fg and keeps intermediate values in the shared module
' variables i, j, Tage, Zins1, Zins2, Betrag1 and Betrag2. Übernahmezinsdaten_St copies the rate
' settings in columns 9 to 15 from the previous row. Zinstagerechnen_St puts the day count to the
' next row in Tage and column 17. gültigerZinssatz_St splits the balance in column 24 into two
' amounts with their rates, and Zinsenrechnen_St writes the interest to column 18.
' Zinstagerechnen_St must run after Übernahmezinsdaten_St, because that routine sets j to i - 1.
Imports System.Math
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input

Partial Module Steuermodul

    Public Sub Zinstagerechnen_St(ByRef fg As Object, ByVal x As Object)
        j = i + 1
        ' On the last row j stays equal to i, so the day count is 0 and the row earns no interest.
        If j > fg.Rows.Count - 1 Then j = fg.Rows.Count - 1
        Select Case x

            ' Cases 0 and 3 get the day count from ZinstagePANGV; the other cases count calendar
            ' days between the two dates.
            Case 0
                Call ZinstagePANGV(fg(i, 1), fg(j, 1), Tage)
                fg(i, 17) = Tage

            Case 1
                Tage = DateDiff(DateInterval.Day, fg(i, 1), fg(j, 1))
                fg(i, 17) = Tage
            Case 2
                Tage = DateDiff(DateInterval.Day, fg(i, 1), fg(j, 1))
                fg(i, 17) = Tage
            Case 3
                Call ZinstagePANGV(fg(i, 1), fg(j, 1), Tage)
                fg(i, 17) = Tage

            Case 4
                Tage = DateDiff(DateInterval.Day, fg(i, 1), fg(j, 1))
                fg(i, 17) = Tage
        End Select
    End Sub

    Public Sub gültigerZinssatz_St(ByRef fg As Object, ByVal x As Object)
        ' A negative balance uses the rates in columns 12 and 13 with the limit in column 14; a
        ' positive balance uses columns 9 and 10 with the limit in column 11.
        If fg(i, 24) < 0 Then
            If Abs(fg(i, 24)) < fg(i, 14) Then
                Zins1 = fg(i, 12)
                Betrag1 = fg(i, 24)
                Zins2 = fg(i, 12)
                Betrag2 = 0
            ElseIf fg(i, 15) = 1 Then
                Zins1 = fg(i, 13)
                Betrag1 = fg(i, 24)
                Zins2 = fg(i, 13)
                Betrag2 = 0
            Else : Zins1 = fg(i, 12)
                Betrag1 = -fg(i, 14)
                Zins2 = fg(i, 13)
                Betrag2 = fg(i, 24) + fg(i, 14)
            End If
        Else
            If fg(i, 24) < fg(i, 11) Then
                Zins1 = fg(i, 9)
                Betrag1 = fg(i, 24)
                Zins2 = fg(i, 9)
                Betrag2 = 0
            ElseIf fg(i, 15) = 1 Then
                Zins1 = fg(i, 10)
                Betrag1 = fg(i, 24)
                Zins2 = fg(i, 10)
                Betrag2 = 0
            Else : Zins1 = fg(i, 9)
                Betrag1 = fg(i, 11)
                Zins2 = fg(i, 10)
                Betrag2 = fg(i, 24) - fg(i, 11)
            End If
        End If       ' Prüfung ob End Of Negativ
    End Sub

    Public Sub Übernahmezinsdaten_St(ByRef fg As Object, ByVal x As Object)
        ' Changes the shared j. Zinstagerechnen_St must run afterwards so that Zinsenrechnen_St
        ' sees the next row.
        j = i - 1
        fg(i, 9) = fg(j, 9)
        fg(i, 10) = fg(j, 10)
        fg(i, 11) = fg(j, 11)
        fg(i, 12) = fg(j, 12)
        fg(i, 13) = fg(j, 13)
        fg(i, 14) = fg(j, 14)
        fg(i, 15) = fg(j, 15)
    End Sub

    Public Sub Zinsenrechnen_St(ByRef fg As Object, ByVal x As Object)
        Select Case x
            Case 0
                ' Example: 1000 at 5 % for 90 days gives 1000 × 0.05 × 90 / 360 = 12.5.
                fg(i, 18) = Betrag1 * (Zins1 / 100) * Tage / 360 + _
                      Betrag2 * (Zins2 / 100) * Tage / 360
            Case 1
                Zwi1 = DateAndTime.Year(fg(i, 1))
                datu1 = "01.01." & Zwi1
                Zwi2 = DateAndTime.Year(fg(i, 1))
                datu2 = "31.12." & Zwi2
                ' The year length is 365 or 366, because 1 is added to the day difference from 1
                ' January to 31 December.
                JahrtageA = 1 + DateDiff(DateInterval.Day, datu1, datu2)
                If Year(fg(i, 1)) = Year(fg(j, 1)) Then
                    Tage = DateDiff(DateInterval.Day, fg(i, 1), fg(j, 1))
                    fg(i, 18) = Betrag1 * (Zins1 / 100) * Tage / JahrtageA + _
                          Betrag2 * (Zins2 / 100) * Tage / JahrtageA
                Else
                    Zwi1 = DateAndTime.Year(fg(j, 1))
                    datu1 = "01.01." & Zwi1
                    Zwi2 = DateAndTime.Year(fg(j, 1))
                    datu2 = "31.12." & Zwi2
                    JahrtageB = 1 + DateDiff(DateInterval.Day, datu1, datu2)
                    ' Trim removes the leading space that Str puts before the year. Example: 15
                    ' December to 10 January gives L1 = 16 days over the first year's length and
                    ' L2 = 10 days over the second year's length.
                    E = Trim("31.12." & Str(Year(fg(i, 1))))
                    L1 = DateDiff(DateInterval.Day, fg(i, 1), E)
                    L2 = DateDiff(DateInterval.Day, E, fg(j, 1))
                    ZiSu1 = Betrag1 * (Zins1 / 100) * L1 / JahrtageA + _
                          Betrag2 * (Zins2 / 100) * L1 / JahrtageA
                    ZiSu2 = Betrag1 * (Zins1 / 100) * L2 / JahrtageB + _
                          Betrag2 * (Zins2 / 100) * L2 / JahrtageB
                    fg(i, 18) = ZiSu1 + ZiSu2
                End If
            Case 2
                fg(i, 18) = Betrag1 * (Zins1 / 100) * Tage / 360 + _
                            Betrag2 * (Zins2 / 100) * Tage / 360
            Case 3
                fg(i, 18) = Betrag1 * (Zins1 / 100) * Tage / 365 + _
                            Betrag2 * (Zins2 / 100) * Tage / 365
            Case 4
                fg(i, 18) = Betrag1 * (Zins1 / 100) * Tage / 365 + _
                            Betrag2 * (Zins2 / 100) * Tage / 365
        End Select
        ' Column 18 is passed to runden with 2.
        runden(fg(i, 18), 2)

    End Sub

End Module
