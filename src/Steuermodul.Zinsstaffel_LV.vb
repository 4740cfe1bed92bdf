' Builds an interest statement in the grid fg and a cash-flow list in fgEff. It first gives fg 33
' columns, with headers, data types and number formats. It then walks the data rows and picks a
' chain of helper routines by the code in column 5. Each helper gets the grid and x but no row
' number, and the row counter i and merkjahr are declared outside this routine. Last, it copies
' each row's date and net payment into fgEff.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid

Partial Module Steuermodul

    ''' <summary>
    ''' fg is filled in place; fgV and Steu are passed only to Konto2_LV, and x is passed to every
    ''' helper.
    ''' </summary>
    Sub zinsstaffelrechnen_LV(ByRef fg As C1.Win.C1FlexGrid.C1FlexGrid, ByVal fgV As C1.Win.C1FlexGrid.C1FlexGrid, ByVal x As System.Byte, ByVal Steu As Boolean, ByRef fgEff As C1.Win.C1FlexGrid.C1FlexGrid)
		
		Try
			
			' Headers go up to column 32, so at least 33 columns must exist; a grid with more
			' columns keeps them.
			If fg.Cols.Count < 33 Then
				fg.Cols.Count = 33
			End If
			
			' Resets merkjahr so no value from an earlier call carries into this run.
			merkjahr = 0
			
			With fg
				
				fg(0, 1) = "Datum" 'Überschriften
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
				fg(0, 13) = "VÄ-Gewinn"
				fg(0, 14) = "Steuer"
				fg(0, 15) = "Limitindex"
				fg(0, 16) = "Wertsteierung %"
				fg(0, 17) = "Tage"
				fg(0, 18) = "Zinsen"
				fg(0, 19) = "kumul. Zinsen"
				fg(0, 20) = "Ertrag"
				fg(0, 21) = "Restsparerfreibetrag vor der Bewegung"
				fg(0, 22) = "Freibetrag"
				fg(0, 23) = "Steuer"
				fg(0, 24) = "Kontostand"
				fg(0, 25) = "Wertsteigerung"
				fg(0, 26) = "Verw.Kosten"
				fg(0, 27) = "Fixkosten"
				fg(0, 28) = "Ausschüttung"
				fg(0, 29) = "Kapitalstand"
				fg(0, 30) = "Verzinsungsbasis zum Jahresbeginn"
				fg(0, 31) = "WS-Zinsen"
				fg(0, 32) = "kum WS-Zinsen"
				
				' Columns 2, 6 and 8 get no data type.
				.Cols(1).DataType = GetType(String)
				.Cols(3).DataType = GetType(Double)
				.Cols(4).DataType = GetType(Double)
				.Cols(5).DataType = GetType(Byte)
				.Cols(7).DataType = GetType(String)
				.Cols(9).DataType = GetType(Single)
				.Cols(10).DataType = GetType(Single)
				.Cols(11).DataType = GetType(Double)
				.Cols(12).DataType = GetType(Single)
				.Cols(13).DataType = GetType(Single)
				.Cols(14).DataType = GetType(Double)
				.Cols(15).DataType = GetType(Byte)
				.Cols(16).DataType = GetType(Double)
				.Cols(17).DataType = GetType(Int64)
				.Cols(18).DataType = GetType(Double)
				.Cols(19).DataType = GetType(Double)
				.Cols(20).DataType = GetType(Double)
				.Cols(21).DataType = GetType(Double)
				.Cols(22).DataType = GetType(Double)
				.Cols(23).DataType = GetType(Double)
				.Cols(24).DataType = GetType(Double)
				.Cols(25).DataType = GetType(Double)
				.Cols(26).DataType = GetType(Double)
				.Cols(27).DataType = GetType(Double)
				.Cols(28).DataType = GetType(Double)
				.Cols(29).DataType = GetType(Double)
				.Cols(30).DataType = GetType(Double)
				.Cols(31).DataType = GetType(Double)
				.Cols(32).DataType = GetType(Double)
				
				.Cols(4).Format = "##,##0.00"
				.Cols(11).Format = "##,##0.00"
				.Cols(13).Format = "##,##0.00"
				.Cols(14).Format = "##,##0.00"
				.Cols(18).Format = "##,##0.00"
				.Cols(19).Format = "##,##0.00"
				.Cols(20).Format = "##,##0.00"
				.Cols(21).Format = "##,##0.00"
				.Cols(22).Format = "##,##0.00"
				.Cols(23).Format = "##,##0.00"
				.Cols(24).Format = "##,##0.00"
				.Cols(25).Format = "##,##0.00"
				.Cols(26).Format = "##,##0.00"
				.Cols(27).Format = "##,##0.00"
				.Cols(28).Format = "##,##0.00"
				.Cols(29).Format = "##,##0.00"
				.Cols(30).Format = "##,##0.00"
				.Cols(31).Format = "##,##0.00"
				.Cols(32).Format = "##,##0.00"
				
				.Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
				
				fg.Select(0, 0, 0, 0)
				
			End With
			
			i = 0
			' The check runs after the body, so the last row is processed too; with 4 rows, i
			' takes 1, 2 and 3.
			Do 
				i = i + 1
				
				' Only codes 0, 1 and 2 are handled; a row with any other code is left unchanged.
				Select Case fg(i, 5)
					
					Case 1 'Anlage, Sattlig, Splitt, Thesa
						
						Übernahmezinsdaten_WP(fg, x)
						
						Konto1_WP(fg, x)
						
						gültigerZinssatz_WP(fg, x)
						
						Zinstagerechnen_WP(fg, x)
						
						Zinsenrechnen_WP(fg, x)
						
						kumulierteZinsenrechnen_WP(fg, x)
						
						fg(i, 20) = 0
						
					Case 0
						
						fg(i, 4) = 0
						
						' For a code-0 first row, the balances start at zero because there is no
						' earlier row to carry forward.
						If i = 1 Then
							
							fg(i, 24) = 0 'Kontostand
							fg(i, 29) = 0 'Kapitalstand
							fg(i, 30) = 0 'Verzinsungsbasis zum Jahresbeginn
							
						Else
							
							Konto1_WP(fg, x)
							
						End If
						
						gültigerZinssatz_WP(fg, x)
						
						Zinstagerechnen_WP(fg, x)
						
						Zinsenrechnen_WP(fg, x)
						
						kumulierteZinsenrechnen_WP(fg, x)
						
					Case 2 'Entnahme
						
						Übernahmezinsdaten_WP(fg, x)
						
						Konto2_LV(fg, x, Steu, fgV)
						
						gültigerZinssatz_WP(fg, x)
						
						Zinstagerechnen_WP(fg, x)
						
						Zinsenrechnen_WP(fg, x)
						
						' A withdrawal row sets both cumulative columns to its own interest, so
						' accumulation starts again from this row.
						fg(i, 19) = fg(i, 18)
						fg(i, 32) = fg(i, 31)
				End Select
				
			Loop Until i = fg.Rows.Count - 1
			
			' fgEff has the same number of rows as fg, but only columns 1 and 4 are filled.
			fgEff.Rows.Count = fg.Rows.Count
			fgEff.Cols.Count = 5
			
			For i = 1 To fg.Rows.Count - 2
				fgEff(i, 1) = fg(i, 1)
				' Net flow is the payment minus the distribution, e.g. 1000 − 50 = 950.
				fgEff(i, 4) = fg(i, 4) - fg(i, 28)
			Next 
			
			fgEff(fgEff.Rows.Count - 1, 1) = fg(fg.Rows.Count - 1, 1)
			' The last row also subtracts the capital balance, e.g. 0 − 0 − 12,500 = −12,500.
			fgEff(fgEff.Rows.Count - 1, 4) = fg(fg.Rows.Count - 1, 4) - fg(fg.Rows.Count - 1, 28) - fg(fg.Rows.Count - 1, 29)
			
		Catch ex As Exception
			' Any error ends the run with a message, and both grids may be left partly filled.
			MsgBox("Fehler: " & ex.Message)
		End Try
		
	End Sub
	
End Module
