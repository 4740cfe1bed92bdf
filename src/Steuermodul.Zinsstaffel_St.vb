' Builds an interest schedule in a C1FlexGrid. zinsstaffelrechnen_St labels and types the columns,
' then walks the data rows top to bottom and picks a chain of calculation steps for each row from
' its code in column 5. Each step reads and writes the current row through the shared row index i,
' and the balance helpers also read the previous row, so rows must be processed in order.
' Konto1_St adds a row's amount to the balance, while Konto2_St credits accumulated interest and,
' when taxation is on, deducts tax after a yearly saver's allowance taken from a second grid. The
' allowance year, remaining allowance and tax rate are module-level variables that carry over from
' row to row.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System.Math
Imports C1.Win.C1FlexGrid

Partial Module Steuermodul

    Public Sub zinsstaffelrechnen_St(ByRef fg As C1FlexGrid, ByVal fgV As C1FlexGrid, ByVal x As Byte, ByVal Steu As Boolean)
        Try
            ' Clearing the remembered year makes Konto2_St look up the allowance and tax rate
            ' again at the first interest credit of this run.
            merkjahr = 0
            With fg
                fg(0, 1) = "Datum"
                fg(0, 2) = "Gebühr"
                fg(0, 3) = "Anlagebetrag"
                fg(0, 4) = "Zahlbetrag"
                fg(0, 5) = "Kennung"
                fg(0, 7) = "Vorgang"
                fg(0, 8) = "Vorgang"
                fg(0, 9) = "Zins1(+)"
                fg(0, 10) = "Zins2(+)"
                fg(0, 11) = "Guthabenlinie"
                fg(0, 12) = "Zins1(-)"
                fg(0, 13) = "Zins2(-)"
                fg(0, 14) = "Kreditlinie"
                fg(0, 15) = "Limitindex"
                fg(0, 16) = "Wertsteigerung %"
                fg(0, 17) = "Tage"
                fg(0, 18) = "Zinsen"
                fg(0, 19) = "kumul. Zinsen"
                fg(0, 20) = "Zinsgutschrift"
                fg(0, 21) = "Restsparerfreibetrag vor der Bewegung"
                fg(0, 22) = "Freibetrag"
                fg(0, 23) = "Steuer"
                fg(0, 24) = "Kontostand"

                ' Column 5 is typed as Byte because it is read below as the row code that selects
                ' the calculation path.
                .Cols(1).DataType = Type.GetType("System.String")
                .Cols(3).DataType = Type.GetType("System.Double")
                .Cols(4).DataType = Type.GetType("System.Double")
                .Cols(5).DataType = Type.GetType("System.Byte")
                .Cols(7).DataType = Type.GetType("System.String")
                .Cols(9).DataType = Type.GetType("System.Single")
                .Cols(10).DataType = Type.GetType("System.Single")
                .Cols(11).DataType = Type.GetType("System.Double")
                .Cols(12).DataType = Type.GetType("System.Single")
                .Cols(13).DataType = Type.GetType("System.Single")
                .Cols(14).DataType = Type.GetType("System.Double")
                .Cols(15).DataType = Type.GetType("System.Byte")
                .Cols(16).DataType = Type.GetType("System.Double")
                .Cols(17).DataType = Type.GetType("System.Int64")
                .Cols(18).DataType = Type.GetType("System.Double")
                .Cols(19).DataType = Type.GetType("System.Double")
                .Cols(20).DataType = Type.GetType("System.Double")
                .Cols(21).DataType = Type.GetType("System.Double")
                .Cols(22).DataType = Type.GetType("System.Double")
                .Cols(23).DataType = Type.GetType("System.Double")
                .Cols(24).DataType = Type.GetType("System.Double")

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

                .Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                .Select(0, 0, 0, 0)

            End With

            ' Rows are processed from 1 to the last row, since row 0 holds the headers.
            i = 0
            Do
                i = i + 1
                ' Code 1 rows take interest data and add their amount to the balance. Code 0 rows
                ' zero their payment, and the first row starts the balance at 0. Code 2 rows
                ' credit interest. Rows with any other code are skipped.
                Select Case fg(i, 5)
                    Case 1
                        Übernahmezinsdaten_St(fg, x)
                        Konto1_St(fg, x)
                        gültigerZinssatz_St(fg, x)
                        Zinstagerechnen_St(fg, x)
                        Zinsenrechnen_St(fg, x)
                        kumulierteZinsenrechnen_St(fg, x)
                        ' A movement row credits no interest itself.
                        fg(i, 20) = 0
                    Case 0
                        fg(i, 4) = 0
                        If i = 1 Then
                            fg(i, 24) = 0
                        Else : Konto1_St(fg, x)
                        End If
                        gültigerZinssatz_St(fg, x)
                        Zinstagerechnen_St(fg, x)
                        Zinsenrechnen_St(fg, x)
                        kumulierteZinsenrechnen_St(fg, x)
                    Case 2
                        Übernahmezinsdaten_St(fg, x)
                        Konto2_St(fg, x, Steu, fgV)
                        gültigerZinssatz_St(fg, x)
                        Zinstagerechnen_St(fg, x)
                        Zinsenrechnen_St(fg, x)
                        ' After a credit, cumulative interest restarts from this row's own
                        ' interest, so the next credit covers only interest earned from here on.
                        fg(i, 19) = fg(i, 18)
                End Select
            Loop Until i = fg.Rows.Count - 1
            ' The last row's payment is set to the negated final balance.
            fg(fg.Rows.Count - 1, 4) = -fg(fg.Rows.Count - 1, 24)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' The balance is the previous row's balance plus this row's amount in column 3. For example,
    ''' 1000 plus 250 gives 1250.
    ''' </summary>
    Sub Konto1_St(ByRef fg As Object, ByVal x As Object)
        If i <> 1 Then
            j = i - 1
        End If
        fg(i, 24) = fg(j, 24) + fg(i, 3)
        runden(fg(i, 24), 2)
    End Sub
    Public Sub Konto2_St(ByRef fg As Object, ByVal x As Object, ByVal Steu As Object, ByVal fgV As Object)
        If i <> 1 Then
            j = i - 1
        End If
        ' The credit equals the interest accumulated up to the previous row.
        fg(i, 20) = fg(j, 19)
        runden(fg(i, 20), 2)
        If Steu = True Then
            ' The allowance is looked up only on the first credit or when the year changes, so the
            ' remaining allowance carries across credits within one year.
            If (merkjahr = 0) Or (Year(fg(i, 1)) <> merkjahr) Then
                ' The search runs from the bottom, and the first settings row whose year in column
                ' 1 (at least four characters) is not later than the booking year is used.
                z = fgV.rows.count - 1
                Do Until z < 1
                    If IsDate(fg(i, 1)) And Len(fgV(z, 1)) >= 4 Then
                        If Year(fg(i, 1)) >= fgV(z, 1) Then
                            'Grundtarif oder Splittingtarif
                            If fgV(z, 3) = "Grundtarif" Then
                                fak = 1
                            Else
                                fak = 2
                            End If
                            ' For example, an allowance of 801 under a non-Grundtarif entry, with
                            ' 200 already used, leaves 1402. Negative results are clamped to 0.
                            Restfreibetrag = (fgV(z, 2) * fak) - fgV(z, 4) 'freier Sparerfreibetrag
                            If Restfreibetrag < 0 Then Restfreibetrag = 0
                            StSatz = fgV(z, 5) / 100

                            merkjahr = Year(fg(i, 1))

                            Exit Do
                        End If
                    End If
                    z = z - 1
                Loop
            End If

            ' Without a matching settings row, neither an allowance nor tax applies.
            If merkjahr = 0 Then
                Restfreibetrag = 0
                StSatz = 0
            End If

            fg(i, 21) = Restfreibetrag
            ' The allowance used is the smaller of the credit and the remaining allowance, and it
            ' is never negative. For example, a remaining 100 and a credit of 150 uses 100 and
            ' leaves 0.
            If fg(i, 20) >= Restfreibetrag Then
                fg(i, 22) = Restfreibetrag
                Restfreibetrag = 0
            Else
                If fg(i, 20) > 0 Then
                    fg(i, 22) = fg(i, 20)
                Else
                    fg(i, 22) = 0
                End If
                Restfreibetrag -= fg(i, 20)
                If Restfreibetrag < 0 Then Restfreibetrag = 0
            End If
            ' Tax applies only to the part of the credit above the allowance. At a rate of 25 the
            ' example gives 0.25 × 50 = 12.50.
            fg(i, 23) = StSatz * (fg(i, 20) - fg(i, 22))
            runden(fg(i, 23), 2)
            If fg(i, 23) < 0 Then
                fg(i, 23) = 0
            End If
            ' The balance grows by the credit less tax.
            fg(i, 24) = fg(i - 1, 24) + fg(i, 20) - fg(i, 23)
        Else
            ' Without taxation the full credit is added to the previous balance.
            fg(i, 24) = fg(i - 1, 24) + fg(i, 20)
        End If
        runden(fg(i, 24), 2)

    End Sub
End Module
