' Checks the payment-series inputs of the effective-interest form and keeps the computed end date
' in step with them. Changes to count, spacing, unit, stage count, start date or the dynamization
' box all go to Datumerrechnen, which writes Datumrech from Begdatum. datcheck reads that date for
' its 150-year limit, so the end date has to be recomputed before validation. Both routines report
' through the shared datok flag and the TTs message field. Vorschau fills the preview grid fg_V
' from the same inputs, and Button5_Click removes the marked series from fg.
Option Strict Off
Option Explicit On

Partial Public Class Allround_Effektivzinsrechner
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Stops at the first rule that fails, colours that field and leaves datok False, while fields
	''' checked later keep their old colour. Only when all three rules pass is datok set True, and a
	''' zero amount can still clear it again if the user cancels the prompt, unless re is set.
	''' </summary>
	Private Sub datcheck()
		Try
			datok = False
			If check1.Checked And Stufen.Value = 0 Then
				TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
				TTs.Text = "Sie haben Dynamisierung gewählt. Die Anzahl der Dynamisierungsstufen muss größer als 0 sein."
				Stufen.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
				Stufen.Focus()
				Exit Sub
			Else
				Stufen.BackColor = System.Drawing.Color.Empty
				TTs.BackColor = System.Drawing.Color.Empty
			End If
			If check1.Checked And Delta.Value = 0 And Delta2.Value = 0 Then
				TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
				TTs.Text = "Sie haben Dynamisierung gewählt. Die Dynamisierung in% oder in € muss ungleich null sein."
				Delta.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
				Delta2.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
				Delta.Focus()
				Exit Sub
			Else
				Delta.BackColor = System.Drawing.Color.Empty
				Delta2.BackColor = System.Drawing.Color.Empty
				TTs.BackColor = System.Drawing.Color.Empty
			End If
			' Datumrech holds the computed last payment date, so this limit only holds if
			' Datumerrechnen has run first.
			If DateDiff(DateInterval.Year, CDate(Begdatum.Value), CDate(Datumrech.Value)) >= 150 Then
				TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
				TTs.Text = "Die Zahlungsreihe endet am " & Datumrech.Text & " Sie muss unter 150 Jahre liegen."
				Ratzahl.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
				Ratzahl.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
				Ratzahl.Focus()
				Exit Sub
			Else
				Ratzahl.BackColor = System.Drawing.Color.Empty
				Ratzahl.BackColor = System.Drawing.Color.Empty
				TTs.BackColor = System.Drawing.Color.Empty
			End If
			datok = True
			TTs.Text = ""
			TTs.BackColor = System.Drawing.Color.Empty
			If Not re And Betrag.Value = 0 Then
				reply = MsgBox("Hinweis:" & Chr(13) & "Sie haben einen Zahlbetrag von ´0´eingegeben.", MsgBoxStyle.OkCancel, "Zahlungsbetrag = 0 ?")
				If reply = MsgBoxResult.Cancel Then
					datok = False
					Exit Sub
				End If
			End If

		Catch ex As Exception
			TTs.Text = "Fehler: " & ex.Message
		End Try
	End Sub


	Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
		Try
			reply = MsgBox("Wollen Sie die markierte Zahlungsreihe löschen ?", MsgBoxStyle.OkCancel, "Löschen ?")
			If reply = MsgBoxResult.Cancel Then
				Exit Sub
			End If
			GroupBox4.Visible = False

			' Every cell of the marked row except column 0 is blanked before the grid is re-sorted
			' on column 1.
			For j = 1 To fg.Cols.Count - 1
				fg(merkzeile, j) = ""
			Next j
			Module2.sortiergrid(fg, 1)
			Call leeren(False)
			' Edit mode ends with the row, or the next Button2 click would overwrite the series sorted into merkzeile.
			Bew_Bearbeiten = False : Button2.Text = "Hinzufügen"
			datenänderung = True
		Catch ex As Exception
			TTs.Text = "Fehler: " & ex.Message
		End Try
	End Sub


	Private Sub Datumerrechnen()

		Dim y As Object
		Try
			datok = True
			If Stufen.Text = "" Then Stufen.Value = 0
			If Ratzahl.Text <> "" And Abstand.Text <> "" And IsDate(Begdatum.Text) Then
				' A count of 0 is raised to 1, so the span becomes 0 intervals and not a negative
				' value.
				If Ratzahl.Value = 0 Then Ratzahl.Value = 1
				If IsDate(Begdatum.Value) And CDbl(Ratzahl.Text) > 0 Then
					' The span counts the intervals between the first and the last payment. For
					' example, 12 payments one month apart give y = 11, so the end date is 11
					' months after Begdatum. With dynamization and 3 stages of 12 payments each, y
					' = 12 * 3 - 1 = 35.
					y = (Abstand.Value * (Ratzahl.Value - 1))
					If Stufen.Value > 0 And check1.Checked Then y = (-1 + (Ratzahl.Value * Stufen.Value)) * Abstand.Value
					' Index 0 adds months, 1 adds years and 2 adds days; any other index leaves
					' Datumrech as it was.
					Select Case Combo5.SelectedIndex
						Case 2 : Datumrech.Value = DateAdd(DateInterval.Day, y, CDate(Begdatum.Value))
						Case 0 : Datumrech.Value = DateAdd(DateInterval.Month, y, CDate(Begdatum.Value))
						Case 1 : Datumrech.Value = DateAdd(DateInterval.Year, y, CDate(Begdatum.Value))
					End Select
				Else
					Datumrech.Value = ""
				End If
			Else
				Datumrech.Value = ""
			End If

			' datok is only set False in the Catch, which skips this line, so on the normal path
			' the message field is cleared here.
			If Not datok Then TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122) Else TTs.Text = "" : TTs.BackColor = System.Drawing.Color.Empty

		Catch ex As Exception
			TTs.Text = "Fehler: " & ex.Message
			datok = False
		End Try
	End Sub
	Private Sub Combo5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo5.SelectedIndexChanged
		Datumerrechnen()
	End Sub

	Private Sub Combo5_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo5.Click
		Datumerrechnen()
	End Sub

	Private Sub Ratzahl_valueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ratzahl.ValueChanged
		Datumerrechnen()
	End Sub

	Private Sub Stufen_valueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stufen.ValueChanged
		' Stages only count toward the span when dynamization is on, so other changes are ignored.
		If check1.Checked Then
			Datumerrechnen()
		End If
	End Sub

	Private Sub Abstand_valueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Abstand.ValueChanged
		Datumerrechnen()
	End Sub

	Private Sub check1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles check1.LostFocus, check1.Click, check1.CheckedChanged
		Call Datumerrechnen()
		Call check1_Ausblenden()
	End Sub

	Private Sub ausblenden()
		' While rechnen is set, the result controls stay visible and export and printing stay
		' enabled.
		If Not rechnen Then
			Try
				Combo6.Visible = False
				Label6.Visible = False
				GroupBoxE.Visible = False
				GroupBox4.Visible = False
				PDF_Export.Enabled = False
				ToolStripExcel.Enabled = False
				p.Enabled = False
				DruckenToolStripMenuItem.Enabled = False
			Catch ex As Exception
				TTs.Text = "Fehler: " & ex.Message
				datok = False
			End Try
		End If
	End Sub

	Private Sub check1_Ausblenden()
		If check1.Checked Then GroupBox2.Enabled = True Else GroupBox2.Enabled = False
	End Sub

	Private Sub Begdatum_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Begdatum.LostFocus
		Call Datumerrechnen()
		Call Monatsletzter()
	End Sub

	Private Sub Vorschau()
		Try
			Dim ansicht As Integer = 1
			Dim Stufe As Integer
			' Without dynamization the series is built as a single stage.
			If check1.Checked Then : Stufe = Stufen.Value : Else : Stufe = 1 : End If
			If check2.Checked Then ultimo = 1 Else ultimo = 0
			Dim sortierung As Integer = 1
			Module3.Zahlungsreihe(fg_V, Begdatum.Value, Betrag.Value, Beschreibung.Value, Ratzahl.Value, Abstand.Value, Combo5.SelectedIndex + 1, Stufe, CSng(Delta2.Value), CSng(Delta.Value), 1.0E+17F, -1.0E+12F, 0, ultimo, False, ansicht, 1, sortierung, 0)
			' Column 0 is overwritten with running numbers 1, 2, 3 and so on, and the last row
			' then becomes the current one.
			For i = 1 To fg_V.Rows.Count - 1
				fg_V(i, 0) = i
			Next
			fg_V.Select(0, 0, 0, 0)
			fg_V.Row = fg_V.Rows.Count - 1
		Catch ex As Exception
			TTs.Text = "Fehler: " & ex.Message
			datok = False
		End Try
	End Sub

	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Call Vorschau()
	End Sub

End Class
