' Builds header and footer text from settings held in column 1 of the fgVW grid, then sends one of
' three result grids either to an Excel export or to a print preview. The export and print paths
' choose the grid the same way: fgEff unless AER_Abfrage.rb4 is checked, otherwise fgZ or fgKu
' depending on Combo6. An optional modal dialog adds a headline when fgVW row 22 holds "1". Once
' TilgplanKurz_exist is True, changing Combo6 also moves fgZ and fgKu, so the grid left on screen
' is the one that gets printed or exported.
Imports System.Drawing.Printing
Imports C1.Win.C1FlexGrid

Partial Public Class Allround_Effektivzinsrechner
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Header and footer lines here are joined with vbCr and use Excel header/footer codes: &amp;L
	''' and &amp;R for the left and right sections, &amp;D for the date, and &amp;P/&amp;N for page
	''' and page count.
	''' </summary>
	Private Sub ToolStripExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExcel.Click
		Try
			docname = "Allround - Effektivzins- / Kapitalrechner " & Programmname & "     " & Dateiname

			Fußzeile = ""
			' A non-empty cell in column 1 of fgVW works as a switch. Row 14 adds docname, row 15
			' adds row 2's text, row 13 adds row 11's text, and row 16 adds its own text.
			If Convert.ToString(fgVW(14, 1)) <> "" Then
				Fußzeile = "&L" & docname
			End If
			If Convert.ToString(fgVW(15, 1)) <> "" Then
				Fußzeile = Fußzeile + vbCr + fgVW(2, 1)
			End If
			If Convert.ToString(fgVW(13, 1)) <> "" Then
				Fußzeile = Fußzeile + vbCr + fgVW(11, 1)
			End If
			If Convert.ToString(fgVW(16, 1)) <> "" Then
				Fußzeile = Fußzeile + vbCr + fgVW(16, 1)
			End If
			' Fußtext and the date/page line are added whatever the switches hold.
			Fußzeile = Fußzeile + vbCr + Fußtext
			Fußzeile = Fußzeile + vbCr + "&D" + "&R" + "Seite: " + "&P" + "/" + "&N"

			Extra_Headline = ""
			' The dialog opens only when row 22 is exactly "1". If its text box is left empty,
			' Extra_Headline stays empty.
			If fgVW(22, 1) = "1" Then
				ÜbSchrift.ShowDialog()
				If ÜbSchrift.Plus_Headline.Text <> "" Then
					Extra_Headline = ÜbSchrift.Plus_Headline.Text
				End If
			End If

			Kopfzeile = ""
			If Trim(Extra_Headline) <> "" Then
				Kopfzeile = "&L" & Extra_Headline
			End If
			If Convert.ToString(fgVW(17, 1)) <> "" Then
				Kopfzeile = "&L" + Kopfzeile + vbCr + fgVW(2, 1)
			End If
			If Convert.ToString(fgVW(3, 1)) <> "" Then
				Kopfzeile += vbCr + docname
			End If
			If Convert.ToString(fgVW(18, 1)) <> "" Then
				Kopfzeile = Kopfzeile + vbCr + fgVW(18, 1)
			End If
			If Convert.ToString(fgVW(19, 1)) <> "" Then
				Kopfzeile = Kopfzeile + vbCr + fgVW(19, 1)
			End If

			' Column 1 of fgEff or fgZ is set to DateTime before export. fgKu is exported
			' unchanged.
			If AER_Abfrage.rb4.Checked = False Then
				fgEff.Cols(1).DataType = GetType(DateTime)
				ExcelExport1.Excel_Export(fgEff, Excel_Speicherort, True)
			Else
				' Index 0 selects fgZ. Any other index, including -1 when nothing is selected,
				' selects fgKu.
				If Combo6.SelectedIndex = 0 Then
					fgZ.Cols(1).DataType = GetType(DateTime)
					ExcelExport1.Excel_Export(fgZ, Excel_Speicherort, True)
				Else
					ExcelExport1.Excel_Export(fgKu, Excel_Speicherort, True)
				End If
			End If
		Catch ex As Exception
			' Any failure, including in the dialog, ends the export with a message and nothing is
			' written.
			MsgBox("Fehler: " + ex.Message)
		End Try
	End Sub

	Private Sub p_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p.Click
		drucken()
	End Sub

	Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click
		drucken()
	End Sub
	''' <summary>
	''' Builds the same texts as the Excel export but with line feeds. The footer ends with the
	''' short-date format "d", tabs, and {0}/{1} placeholders for the page number and page count.
	''' </summary>
	Private Sub drucken()
		Try
			Dim pd As PrintDocument
			docname = "Allround - Effektivzins- / Kapitalrechner " & Programmname & "     " & Dateiname
			Fußzeile = ""
			If Convert.ToString(fgVW(14, 1)) <> "" Then
				Fußzeile = Fußzeile + ControlChars.Lf + docname
			End If
			If Convert.ToString(fgVW(15, 1)) <> "" Then
				Fußzeile = Fußzeile + ControlChars.Lf + fgVW(2, 1)
			End If
			If Convert.ToString(fgVW(13, 1)) <> "" Then
				' Row 11's text continues the current footer line after " - " instead of starting
				' a new line as it does in the export.
				Fußzeile = Fußzeile + " - " + fgVW(11, 1)
			End If
			If Convert.ToString(fgVW(16, 1)) <> "" Then
				Fußzeile = Fußzeile + ControlChars.Lf + fgVW(16, 1)
			End If
			Fußzeile = Fußzeile + ControlChars.Lf + Fußtext + ControlChars.Lf + Format(Date.Now, "d") + ControlChars.Tab + ControlChars.Tab + "Seite {0} / {1}"

			Extra_Headline = ""
			If fgVW(22, 1) = "1" Then
				ÜbSchrift.ShowDialog()
				If ÜbSchrift.Plus_Headline.Text <> "" Then
					Extra_Headline = ÜbSchrift.Plus_Headline.Text
				End If
			End If

			Kopfzeile = ""
			If Trim(Extra_Headline) <> "" Then
				Kopfzeile = Extra_Headline
			End If
			If Convert.ToString(fgVW(17, 1)) <> "" Then
				Kopfzeile = Kopfzeile + ControlChars.Lf + fgVW(2, 1)
			End If
			If Convert.ToString(fgVW(3, 1)) <> "" Then
				Kopfzeile += ControlChars.Lf + docname
			End If
			If Convert.ToString(fgVW(18, 1)) <> "" Then
				Kopfzeile = Kopfzeile + ControlChars.Lf + fgVW(18, 1)
			End If
			If Convert.ToString(fgVW(19, 1)) <> "" Then
				Kopfzeile = Kopfzeile + ControlChars.Lf + fgVW(19, 1)
			End If
			' The trailing line feed leaves an empty line below the header.
			Kopfzeile += ControlChars.Lf

			' fgEff prints in landscape; fgZ and fgKu print in portrait. The margins are in
			' hundredths of an inch: 50 on the left and 180 at the bottom, which leaves room for
			' the multi-line footer.
			If AER_Abfrage.rb4.Checked = False Then
				With fgEff.PrintParameters.PrintPreviewDialog
					.Text = "Allround - Effektivzins- / Kapitalrechner " & Programmname & "     " & Dateiname
					.StartPosition = FormStartPosition.Manual
					.WindowState = FormWindowState.Maximized
				End With
				pd = fgEff.PrintParameters.PrintDocument
				With pd.DefaultPageSettings
					.Margins.Left = 50
					.Margins.Bottom = 180
					.Landscape = True
				End With
				' Collapses the selection to the top-left cell before the grid is rendered.
				fgEff.Select(0, 0, 0, 0)
				fgEff.PrintParameters.HeaderFont = New Font("Tahoma", 10)
				fgEff.PrintGrid(docname, CType(16, PrintGridFlags), Kopfzeile, Fußzeile)
			Else
				If Combo6.SelectedIndex = 0 Then
					With fgZ.PrintParameters.PrintPreviewDialog
						.Text = "Allround - Effektivzins- / Kapitalrechner " & Programmname & "     " & Dateiname
						.StartPosition = FormStartPosition.Manual
						.WindowState = FormWindowState.Maximized
					End With
					pd = fgZ.PrintParameters.PrintDocument
					With pd.DefaultPageSettings
						.Margins.Left = 50
						.Margins.Bottom = 180
						.Landscape = False
					End With
					fgZ.Select(0, 0, 0, 0)
					fgZ.PrintParameters.HeaderFont = New Font("Tahoma", 10)
					fgZ.PrintGrid(docname, CType(16, PrintGridFlags), Kopfzeile, Fußzeile)
				Else
					With fgKu.PrintParameters.PrintPreviewDialog
						.Text = "Allround - Effektivzins- / Kapitalrechner " & Programmname & "     " & Dateiname
						.StartPosition = FormStartPosition.Manual
						.WindowState = FormWindowState.Maximized
					End With
					pd = fgKu.PrintParameters.PrintDocument
					With pd.DefaultPageSettings
						.Margins.Left = 50
						.Margins.Bottom = 180
						.Landscape = False
					End With
					fgKu.Select(0, 0, 0, 0)
					fgKu.PrintParameters.HeaderFont = New Font("Tahoma", 10)
					fgKu.PrintGrid(docname, CType(16, PrintGridFlags), Kopfzeile, Fußzeile)
				End If
			End If
		Catch ex As Exception
			MsgBox("Fehler: " + ex.Message)
		End Try
	End Sub

	Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
		Änderungscheck()
		Me.Close()
	End Sub

	Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo6.SelectedIndexChanged
		' Does nothing until TilgplanKurz_exist is set. After that, the grid not chosen is parked
		' at (10000, 10000), off the visible area, and the chosen one is placed at (6, 19).
		If TilgplanKurz_exist = True Then
			If Combo6.SelectedIndex = 1 Then
				fgZ.Location = New Point(10000, 10000)
				fgKu.Location = New Point(6, 19)
			Else
				fgZ.Location = New Point(6, 19)
				fgKu.Location = New Point(10000, 10000)
			End If
		End If
	End Sub

End Class
