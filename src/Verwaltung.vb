Imports C1.Win.C1FlexGrid

''' <summary>
''' Settings shared by all calculators ("Verwaltung"): the user texts and switches for headers and
''' footers, the default methods, rate and tool-tip mode in column 1 of fgVW, and the tax table.
''' Speichern writes both to the data folder and reloads fgVW, so the next calculator uses them.
''' </summary>
Public Class Verwaltung

    Private Sub Verwaltung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Anwender.Text = Convert.ToString(fgVW(2, 1))
        Zusatz.Text = Convert.ToString(fgVW(11, 1))
        ' The switches count as set when their cell is not empty, as in the print and export code.
        KopfAnwender.Checked = Convert.ToString(fgVW(17, 1)) <> ""
        KopfDokument.Checked = Convert.ToString(fgVW(3, 1)) <> ""
        Kopf1.Text = Convert.ToString(fgVW(18, 1))
        Kopf2.Text = Convert.ToString(fgVW(19, 1))
        ExtraÜberschrift.Checked = (fgVW(22, 1) = "1")
        FußDokument.Checked = Convert.ToString(fgVW(14, 1)) <> ""
        FußAnwender.Checked = Convert.ToString(fgVW(15, 1)) <> ""
        FußZusatz.Checked = Convert.ToString(fgVW(13, 1)) <> ""
        Fuß.Text = Convert.ToString(fgVW(16, 1))
        ' Empty cells show the choices the calculators fall back to (methods 3 and 0, long tool
        ' tips); an empty rate stays empty and means 10 %.
        If Convert.ToString(fgVW(1, 1)) <> "" Then Combo1.SelectedIndex = CByte(fgVW(1, 1)) Else Combo1.SelectedIndex = 3
        If Convert.ToString(fgVW(20, 1)) <> "" Then combo4.SelectedIndex = CByte(fgVW(20, 1)) Else combo4.SelectedIndex = 0
        Zins.Text = Convert.ToString(fgVW(21, 1))
        If Convert.ToString(fgVW(12, 1)) <> "" Then Combo2.SelectedIndex = CByte(fgVW(12, 1)) Else Combo2.SelectedIndex = 0

        Try
            fgV.LoadGrid(dateiVerwaltung_Steuern, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
        Catch
        End Try
        ' Empty rows below the stored years leave room for new ones.
        If fgV.Rows.Count < 11 Then fgV.Rows.Count = 11
        If fgV.Cols.Count < 6 Then fgV.Cols.Count = 6
    End Sub

    Private Sub Speichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Speichern.Click
        ' An empty rate is stored empty, so the calculators use their own 10 %.
        If Zins.Text <> "" And Not IsNumeric(Zins.Text) Then
            MsgBox("Bitte geben Sie den Zins als Zahl ein.")
            Zins.Focus()
            Exit Sub
        End If
        If Not Steuertabelle_ok() Then Exit Sub

        fgVW(1, 1) = CStr(Combo1.SelectedIndex)
        fgVW(2, 1) = Anwender.Text
        fgVW(3, 1) = Schalter(KopfDokument)
        fgVW(11, 1) = Zusatz.Text
        fgVW(12, 1) = CStr(Combo2.SelectedIndex)
        fgVW(13, 1) = Schalter(FußZusatz)
        fgVW(14, 1) = Schalter(FußDokument)
        fgVW(15, 1) = Schalter(FußAnwender)
        fgVW(16, 1) = Fuß.Text
        fgVW(17, 1) = Schalter(KopfAnwender)
        fgVW(18, 1) = Kopf1.Text
        fgVW(19, 1) = Kopf2.Text
        fgVW(20, 1) = CStr(combo4.SelectedIndex)
        If Zins.Text = "" Then fgVW(21, 1) = "" Else fgVW(21, 1) = CDbl(Zins.Text)
        fgVW(22, 1) = Schalter(ExtraÜberschrift)

        Try
            fgVW.SaveGrid(dateiVerwaltung, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
            ' The tax code searches the table from the bottom for the first year not after the
            ' booking year, so the years must be in ascending order; empty rows go last.
            fgV.Sort(SortFlags.Ascending, 1, 1)
            fgV.SaveGrid(dateiVerwaltung_Steuern, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
            Exit Sub
        End Try
        Verwaltungladen()
        Close()
    End Sub

    Private Function Schalter(ByVal cb As CheckBox) As String
        If cb.Checked Then Return "1"
        Return ""
    End Function

    ''' <summary>
    ''' Like WP2's row check: each row of the tax table is empty or complete, with a four-digit
    ''' year and numbers for the allowances and the rate. Shows the first bad row.
    ''' </summary>
    Private Function Steuertabelle_ok() As Boolean
        For i = 1 To fgV.Rows.Count - 1
            Dim n As Integer = 0
            For j = 1 To 5
                If Convert.ToString(fgV(i, j)) <> "" Then n = n + 1
            Next
            If n > 0 And Not (n = 5 And Len(Convert.ToString(fgV(i, 1))) = 4 And IsNumeric(fgV(i, 1)) And IsNumeric(fgV(i, 2)) And IsNumeric(fgV(i, 4)) And IsNumeric(fgV(i, 5))) Then
                MsgBox("Die Zeile " & i & " der Steuertabelle ist unvollständig oder enthält keine gültigen Zahlen.")
                fgV.Select(i, 1, i, 1)
                fgV.Focus()
                Return False
            End If
        Next
        Return True
    End Function
End Class
