' Loads, resets and edits the inputs of a fund savings plan form. Opening an .RSE file reads the
' binary grid EG, whose column 2 holds one stored value per row for each input control. It then
' loads two comma-separated companion grids, the yield table fgzins and the tax grid fgV, from
' files in the same folder named after the plan file. leeren puts every control back to its
' default instead. Tab icons show which companion tabs hold data. The rate grid's key handlers
' filter typed characters per column and share the field inhalt, which is cleared whenever a cell
' is left.
Imports C1.Win.C1FlexGrid
Imports System.IO

Partial Public Class WP2
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Row numbers of EG act as the file layout, and each row in column 2 feeds one control. Rows 22
   ''' to 29 are not read here. Any failure in the outer block stops the load at that point and is
   ''' reported in the status text.
   ''' </summary>
   Private Sub öffnen()
      Try
         KeyPreview = True
         OpenFileDialog1.Filter = "(*.RSE)|*.RSE"
         If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim result As Object = OpenFileDialog1.FileName
            ' Mid from position Len-3 for 4 characters takes the last four characters, e.g.
            ' "C:\Daten\Plan.rse" gives ".rse". UCase makes the comparison case-insensitive, which
            ' catches names typed into the dialog past its filter.
            result = Mid(result, Len(result) - 3, 4)
            If UCase(result) <> ".RSE" Then
               TTs.Text = "Kein zulässiger Dateityp. Nur Dateien mit der Endung .RSE sind zulässig."
               TTs.BackColor = System.Drawing.Color.LightSalmon
               Exit Sub
            End If

            ' Clears the warning colour left by an earlier rejected file.
            TTs.BackColor = Color.Empty
            EG.LoadGrid(OpenFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.AsDisplayed)
            Dateiname = OpenFileDialog1.FileName
            Me.Text = Modulname & Programmname & "     " & Dateiname
            TTs.Text = Dateiname
            TabA.SelectedIndex = 0
            Einmalzahlung.Value = EG(1, 2)
            Einmaldatum.Text = EG(2, 2)
            ratdatum1.Text = EG(3, 2)
            check1.Checked = EG(4, 2)
            Betrag.Value = EG(5, 2)
            ' CByte turns the stored index into a byte. A stored value that is not numeric or lies
            ' outside 0 to 255 throws and ends the load through the outer Catch.
            combo1.SelectedIndex = CByte(EG(6, 2))
            check2.Checked = EG(7, 2)
            ' Runs directly after check2 is restored and before the dynamisation fields that
            ' follow are filled; leeren keeps the same order.
            checker2()
            Anzahl.Value = EG(8, 2)
            Delta.Value = EG(9, 2)
            Delta2.Value = EG(10, 2)
            DynAnz.Value = EG(11, 2)
            Maxsparrate.Value = EG(12, 2)
            Minsparrate.Value = EG(13, 2)
            check3.Checked = EG(14, 2)
            check4.Checked = EG(15, 2)
            check5.Checked = EG(16, 2)
            Zins.Value = EG(17, 2)
            combo7.SelectedIndex = CByte(EG(18, 2))
            Combo4.SelectedIndex = CByte(EG(19, 2))
            Enddatum.Text = EG(20, 2)
            check6.Checked = EG(21, 2)
            Notiz.Value = EG(30, 2)
            Kurswert.Value = EG(31, 2)
            AK.Value = EG(32, 2)
            Kursdatum.Text = EG(33, 2)
            Agio.Value = EG(34, 2)
            Wert_Proz.Value = EG(35, 2)
            Fixkosten.Value = EG(36, 2)
            Verwaltungskosten.Value = EG(37, 2)
            ' A failure reading row 38 is ignored. T_Satz keeps its previous value and loading
            ' carries on.
            Try
               T_Satz.Value = EG(38, 2)
            Catch
            End Try
            ' Check7 entspricht Fondsumschichtung
            Check7.Checked = EG(39, 2)
            ' Like checker2, this is called right after its checkbox is restored, and leeren calls
            ' it the same way.
            checker7()
            FondsJahre.Value = EG(40, 2)

            ' Reset only after all controls have been filled, so the freshly loaded state counts
            ' as unchanged.
            datenänderung = False
            ' Laden der Zinstabelle --------------------------------------
            Dim _fv, _fz As String
            Dim strPath As String
            strPath = Path.GetDirectoryName(OpenFileDialog1.FileName)
            Dim strFileName As String
            strFileName = Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)

            ' Companion names carry no extension. For example, C:\Daten\Plan.RSE gives
            ' C:\Daten\Ratenkredit_ZinsA_Plan and C:\Daten\Ratenkredit_fgVA_Plan.
            _fz = strPath + "\Ratenkredit_ZinsA_" + strFileName
            _fv = strPath + "\Ratenkredit_fgVA_" + strFileName

            ' Encoding.Default is the system ANSI code page. If either companion file is missing,
            ' the exception skips the tab icons and Monatsletzter, but the EG values already
            ' loaded stay in the controls.
            fgzins.LoadGrid(_fz, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
            fgV.LoadGrid(_fv, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
            ' Tab 1 shows icon 0 only when the first data cell of the yield table is filled; -1
            ' removes the icon.
            If fgzins(1, 1) <> "" Then
               TabA.TabPages(1).ImageIndex = 0
            Else
               TabA.TabPages(1).ImageIndex = -1
            End If
            ' Same icon rule for the notes tab, which the LostFocus handler of Notiz also keeps in
            ' sync.
            If Notiz.Text <> "" Then
               TabA.TabPages(3).ImageIndex = 0
            Else
               TabA.TabPages(3).ImageIndex = -1
            End If

            ' Len returns 0 for Nothing as well as for an empty string, so an unset cell also
            ' clears the icon of tab 2.
            If Len(fgV(1, 1)) > 0 Then
               TabA.TabPages(2).ImageIndex = 0
            Else
               TabA.TabPages(2).ImageIndex = -1
            End If
            Monatsletzter()
         End If
      Catch ex As Exception
         TTs.Text = "Fehler: " & ex.Message
      End Try
      ' Runs whether or not a file was chosen or loading failed.
      KeyPreview = True
   End Sub

   ''' <summary>
   ''' Resets every input to its default. check6 starts checked, Combo4 starts at index 5 and T_Satz
   ''' at 100, while the other numeric inputs are 0 and the dates are today. Errors are shown in a
   ''' message box.
   ''' </summary>
   Private Sub leeren()
      Try
         EG.Focus()
         TabA.SelectedIndex = 0
         Ausblenden()
         Me.Text = Modulname & Programmname
         ' Cleared together with Dateiname so the empty form counts as unsaved-free and has no
         ' file bound to it.
         datenänderung = False
         Dateiname = ""
         Einmalzahlung.Value = 0
         Einmaldatum.Value = Today
         ratdatum1.Value = Today
         check1.Checked = False
         Betrag.Value = 0
         combo1.SelectedIndex() = 0
         check2.Checked = False
         checker2()
         Anzahl.Value = 0
         Delta.Value = 0
         Delta2.Value = 0
         DynAnz.Value = 0
         Maxsparrate.Value = 0
         Minsparrate.Value = 0
         check3.Checked = False
         check4.Checked = False
         check5.Checked = False
         check6.Checked = True
         Zins.Value = 0
         combo7.SelectedIndex = 0
         Combo4.SelectedIndex = 5
         Enddatum.Value = Today
         Notiz.Value = ""
         Kurswert.Value = 0
         AK.Value = 0
         Kursdatum.Value = Today
         Agio.Value = 0
         Wert_Proz.Value = 0
         Fixkosten.Value = 0

         Verwaltungskosten.Value = 0
         T_Satz.Value = 100
         FondsJahre.Value = 0
         Check7.Checked = False
         checker7()
         ' Empties only the data cells from row 1 and column 1 onward. The header row and column
         ' and the current row count are kept.
         For i = 1 To fgzins.Rows.Count - 1
            For j = 1 To fgzins.Cols.Count - 1
               fgzins(i, j) = ""
            Next
         Next
         Try
            ' fgV is reloaded from the default file dateiVerwaltung_Steuern. If that load fails,
            ' the error is swallowed and fgV keeps whatever it held.
            fgV.LoadGrid(dateiVerwaltung_Steuern, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
         Catch
         End Try
         ' All three companion tabs lose their icon because their data was just cleared or reset.
         TabA.TabPages(1).ImageIndex = -1
         TabA.TabPages(2).ImageIndex = -1
         TabA.TabPages(3).ImageIndex = -1
         check1.Visible = False
         Anlagerendite.ReadOnly = True
      Catch ex As Exception
         MsgBox("Fehler: " & ex.Message)
      End Try
   End Sub

   Private Sub ToolStripButtonSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonSpeichern.Click
      EG.Focus()
      speichern()
   End Sub

   Private Sub SpeichernUnterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem.Click
      speichern()
   End Sub

   Private Sub SpeichernUnterToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem1.Click
      speichernunter()
   End Sub

   ''' <summary>
   ''' Ausblenden runs after öffnen even when the dialog was cancelled or loading failed.
   ''' </summary>
   Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
      öffnen()
      Ausblenden()
   End Sub

   Private Sub ToolStripButtonNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonNeu.Click

      Änderungscheck()
      ' Änderungscheck may leave datenänderung True. In that case the reset is abandoned and the
      ' current inputs are kept.
      If datenänderung = True Then Exit Sub
      leeren()
   End Sub

   Private Sub WP2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

      Try
         Modulname = "Fonds"
         Me.Cursor = Cursors.Default
         HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\" & "Geldanlage.chm"
         Ausblenden()
         ' The styles "red" and "white" are created once here. fgzins_Keydown looks up "white" by
         ' name, so it relies on this having run.
         Dim red As CellStyle = fgzins.Styles.Add("red")
         red.BackColor = Color.OrangeRed
         Dim white As CellStyle = fgzins.Styles.Add("white")
         white.BackColor = Color.White
         KeyPreview = True
         ' leeren runs after the styles exist and before the tooltips are set, so the form opens
         ' empty.
         leeren()
         ToolTip1.SetToolTip(Me, "Autor:" & vbCr & "Dipl.-Kfm. Steuerberater Max Mustermann")
         ToolTip1.SetToolTip(Kurswert, "Kurswert der zum Planungsbeginn bereits vorhandenen Wertpapiere.")
         ToolTip1.SetToolTip(AK, "Anschaffungskosten der zum Planungsbeginn bereits vorhandenen Wertpapiere.")
         ToolTip1.SetToolTip(Kursdatum, "Datum des Planungsbeginns")
         ToolTip1.SetToolTip(Einmalzahlung, "Einmaliger Anlagebetrag")
         ToolTip1.SetToolTip(Einmaldatum, "Datum, an dem der Einmalbetrag angelegt wird.")
         ToolTip1.SetToolTip(Betrag, "Betrag der regelmäßigen Wertpapier-Sparrate." & vbCr & "Es handelt sich um den Bruttobetrag." & vbCr & "Sofern ein Agio eingegeben wurde, ermittelt das Programm automatisch den Netto-Anlagebetrag.")
         ToolTip1.SetToolTip(ratdatum1, "Das Datum, an dem die erste Wertpapier_Sparrate gezahlt wird.")
         ToolTip1.SetToolTip(Zins, "Ertrag p.a. in %:" & vbCr & "Verzinsungsbasis ist jeweils der Verkehrswert des Wertpapierguthabens." & vbCr & "Der Ertrag wird am Jahresende nach Abzug von Steuern und Kosten entweder ausgeschüttet, oder aber wieder angelegt.")
         ToolTip1.SetToolTip(Wert_Proz, "Wertsteigerung p.a. in %:" & vbCr & "Die Wertsteigerung der Wertpapiere auf Basis der Verkehrswerte." & vbCr & "Die Verrechnung erfolgt zum Jahresende.")
         ToolTip1.SetToolTip(T_Satz, "Gibt an, wieviel % des Ertrages nach Abzug von Steuern und Kosten wieder angelegt wird.")
         ToolTip1.SetToolTip(Agio, "Ausgabeaufschlag in %:" & vbCr & "Die Wertpapier-Sparraten und Einmal-Anlagebeträge werden jeweils um den Ausgabeaufschlag gekürzt." & vbCr & vbCr & "Beispiel:" & vbCr & "Anlagebetrag: 10.000 €" & vbCr & "Ausgabeaufschlag: 5%" & vbCr & "Nettoanlagebetrag = 10.000 € / 1.05 = 9.523,81 €")
         ToolTip1.SetToolTip(combo1, "Geben Sie den zeitlichen Abstand ein, der zwischen den Zahlungen liegt.")
         ToolTip1.SetToolTip(DynAnz, "Stufen: Gibt an, wie oft eine Dynamisierung erfolgt. Nach der letzten Dynamisierung bleibt der Zahlungsbetrag jeweils unverändert")
         ToolTip1.SetToolTip(Delta, "Dynamisierung in %:" & vbCr & "Gibt an, um wieviel % der Zahlungsbetrag sich bei jeder Dynamisierung erhöht." & vbCr & "Zusätzlich kann auch eine Dynamisierung in € angegeben werden.")
         ToolTip1.SetToolTip(Delta2, "Dynamisierung in €:" & vbCr & "Gibt an, um wieviel € der Zahlungsbetrag sich bei jeder Dynamisierung erhöht." & vbCr & "Zusätzlich kann auch eine Dynamisierung in % angegeben werden.")
         ToolTip1.SetToolTip(Fixkosten, "Die Kosten werden jeweils am Jahresende dem Wertpapierkonto belastet.")
         ToolTip1.SetToolTip(Verwaltungskosten, "Verwaltungskosten werden auf den Kontostand am Jahresende gebildet (= incl. Wertsteigerung nach Ertragsteuern vor Fixkosten und vor Gewinnausschüttungen)")
         ToolTip1.SetToolTip(Check7, "Fondsumschichtung:" & vbCr & "Alle Fondsanteile werden verkauft und neue Fondsanteile eines anderen Fonds gekauft." & vbCr & "Die Wertsteigerungen werden versteuert. Für den Kauf der neuen Fondsanteile fällt wieder ein Agio an." & vbCr & "Es wird unterstellt, daß Fondsumschichtungen nur zum Jahresende stattfinden können." & vbCr & vbCr & "Beispiel:" & vbCr & "Planungsbeginn: 31.07.2012" & vbCr & "Fondsumschichtungen: Alle 2 Jahre" & vbCr & "Erstes Fondsumschichtungsdatum: 31.12.2014")
         ToolTip1.SetToolTip(FondsJahre, "Fondsumschichtung:" & vbCr & "Alle Fondsanteile werden verkauft und neue Fondsanteile eines anderen Fonds gekauft." & vbCr & "Die Wertsteigerungen werden versteuert. Für den Kauf der neuen Fondsanteile fällt wieder ein Agio an." & vbCr & "Es wird unterstellt, daß Fondsumschichtungen nur zum Jahresende stattfinden können." & vbCr & vbCr & "Beispiel:" & vbCr & "Planungsbeginn: 31.07.2012" & vbCr & "Fondsumschichtungen: Alle 2 Jahre" & vbCr & "Erstes Fondsumschichtungsdatum: 31.12.2014")
         ToolTip1.SetToolTip(Enddatum, "Bis zu diesem Datum wird das Fondsvermögen berechnet." & vbCr & "für das Berechnungsende wird jeweils ein Verkauf aller Fondsanteile unterstellt.")
         ToolTip1.SetToolTip(Anzahl, "Gibt an, nach wieviel Zahlungen jeweils eine Dynamisierung stattfindet.")
         ToolTip1.SetToolTip(Maxsparrate, "Gibt an , bei welchem Betrag die Dynamisierung gekappt wird.")
         ToolTip1.SetToolTip(Minsparrate, "Gibt an , bei welchem Betrag die negative Dynamisierung gekappt wird.")
         ToolTip1.SetToolTip(fgV, "Ab Jahr: Gibt an, ab welchem Jahr die Daten gültig sind (Format : YYYY)" & vbCr & "Freibetrag Einzelveranlagung: Sparerfreibetrag + Werbungskostenfreibetrag bei Einzelveranlagung." & vbCr & "Sofern Splittingtarif gewählt wurde, berücksichtigt das Programm den doppelten Freibetrag." & vbCr & "Verbrauchter Sparerfreibetrag: Der Freibetrag, der insgesamt bereits für andere Geldanlagen verbraucht ist." & vbCr & "Der Betrag wird bei Splittingtarif nicht verdoppelt !." & vbCr & "Steuersatz in %: Geben Sie hier den Steuersatz ein, der sich zusammensetzt aus Zinsabschlagsteuer bzw. Abgeltungssteuer sowie Solidaritätszuschlag und Kirchensteuer." & vbCr & "Zinsabschlagsteuer 30% + Soli ohne KiSt : 31,65%" & vbCr & "Abgeltungssteuer 25% + Soli ohne KiSt    :  26,375%" & vbCr & "Abgeltungssteuer 25% + Soli + KiSt 8% :  27,818627 %" & vbCr & "Abgeltungssteuer 25% + Soli + KiSt 9%   :  27,99511 %")
         ToolTip1.SetToolTip(fgzins, "Ertrag p.a. in %:" & vbCr & "Verzinsungsbasis ist jeweils der Verkehrswert des Wertpapierguthabens." & vbCr & "Der Ertrag wird am Jahresende nach Abzug von Steuern und Kosten entweder ausgeschüttet, oder aber wieder angelegt." & vbCr & vbCr & "Wertsteigerung p.a. in %:" & vbCr & "Die Wertsteigerung der Wertpapiere auf Basis der Verkehrswerte." & vbCr & "Die Verrechnung erfolgt zum Jahresende.")
         ' fgVW(12, 1) selects the tooltip mode. Empty or 0 gives a 32 second display after 0.5
         ' seconds, and 1 gives 5 seconds after 50 ms. A value of 2 switches tooltips off, and any
         ' other value leaves the timings unchanged. The CStr test comes first so an empty cell is
         ' handled before the numeric comparisons.
         If CStr(fgVW(12, 1)) = "" Then
            ToolTip1.Active = True
            ToolTip1.AutomaticDelay = 0
            ToolTip1.AutoPopDelay = 32000
            ToolTip1.InitialDelay = 500
            ToolTip1.ReshowDelay = 100
         ElseIf fgVW(12, 1) = 0 Then
            ToolTip1.Active = True
            ToolTip1.AutomaticDelay = 0
            ToolTip1.AutoPopDelay = 32000
            ToolTip1.InitialDelay = 500
            ToolTip1.ReshowDelay = 100
         ElseIf fgVW(12, 1) = 1 Then
            ToolTip1.Active = True
            ToolTip1.AutomaticDelay = 0
            ToolTip1.AutoPopDelay = 5000
            ToolTip1.InitialDelay = 50
            ToolTip1.ReshowDelay = 100
         ElseIf fgVW(12, 1) = 2 Then
            ToolTip1.Active = False
            ToolTip1.AutomaticDelay = 0
            ToolTip1.AutoPopDelay = 0
            ToolTip1.InitialDelay = 0
            ToolTip1.ReshowDelay = 0
         End If


      Catch ex As Exception
         MsgBox("Fehler: " & ex.Message)
      End Try

   End Sub

   Private Sub Notiz_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Notiz.LostFocus
      Try
         If Notiz.Text <> "" Then
            TabA.TabPages(3).ImageIndex = 0
         Else
            TabA.TabPages(3).ImageIndex = -1
         End If
      Catch ex As Exception
         MsgBox("Fehler: " & ex.Message)
      End Try
   End Sub

   ''' <summary>
   ''' Delete clears columns 1 to 3 of the current row and paints the whole row white. It then
   ''' re-sorts the grid on column 1 and puts the cursor back on the same row and column numbers.
   ''' After sorting, those numbers can point to a different entry.
   ''' </summary>
   Public Sub fgzins_Keydown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles fgzins.KeyDown
      Try
         If e.KeyCode = Keys.Delete Then
            Dim spalte As Integer
            Dim zeile As Integer
            zeile = fgzins.Row
            spalte = fgzins.Col
            ' Moves the selection off the current cell before it is cleared.
            fgzins.Select(1, 0, 0, 0)
            For i = 1 To 3
               fgzins(zeile, i) = ""
            Next
            Dim cr As CellRange = fgzins.GetCellRange(zeile, 1, zeile, fgzins.Cols.Count - 1)
            cr.Style = fgzins.Styles("white")
            Call sortiergrid(fgzins, 1)
            fgzins.Row = zeile
            fgzins.Col = spalte
         End If
      Catch ex As Exception
         TTs.Text = "Fehler: " & ex.Message
      End Try
   End Sub

   ''' <summary>
   ''' Filters keystrokes while a yield-table cell is being edited. Column 1 takes digits, '.',
   ''' character 127 and Backspace, and anything else is marked handled and blanked. Columns 2 and 3
   ''' take digits, ',', character 127 and Backspace. A rejected key there is only marked handled,
   ''' and execution continues to the code after the If.
   ''' </summary>
   Public Sub fgzins_KeyPressEdit(ByVal sender As Object, ByVal e As KeyPressEditEventArgs) Handles fgzins.KeyPressEdit
      Dim C, Z As Integer
      Dim c2 As Object
      Try
         c2 = Asc(e.KeyChar)
         If e.Col = 1 Then
            If Not (e.KeyChar = "." Or e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = Chr(127) Or e.KeyChar = Chr(8)) Then
               e.Handled = True
               e.KeyChar = ""
            End If
         ElseIf e.Col = 2 Or e.Col = 3 Then
            If Not (e.KeyChar = "," Or e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = Chr(127) Or e.KeyChar = Chr(8)) Then
               e.Handled = True
            Else
               ' Columns 2 and 3 cannot be filled before column 1 of the same row. The key is
               ' dropped and the selection jumps to column 1.
               If Len(fgzins(e.Row, 1)) = 0 Then
                  e.Handled = True
                  e.KeyChar = ""
                  fgzins.Select(e.Row, 1, e.Row, 1)
                  Exit Sub
               End If
               ' A comma is refused when inhalt is empty and also when inhalt already holds a
               ' comma. For example, with inhalt "3,5" a second comma is dropped, while with "35"
               ' it is accepted.
               If e.KeyChar = "," Then
                  If Len(inhalt) = 0 Then
                     e.Handled = True
                     e.KeyChar = ""
                     Exit Sub
                  Else
                     C = Len(inhalt)
                     For Z = 0 To Len(inhalt) - 1
                        If inhalt.Substring(Z, 1) = "," Then
                           e.Handled = True
                           e.KeyChar = ""
                           Exit Sub
                        End If
                     Next
                  End If
               End If
            End If
         End If

         ' Every keystroke that reaches this point marks the data as changed, so Änderungscheck
         ' sees it later.
         datenänderung = True

         Ausblenden()
         Call zahl(inhalt, e.KeyChar)
         ' Typing in the last row appends a new row, so there is always an empty row below the
         ' last edited one.
         If e.Row = fgzins.Rows.Count - 1 Then
            fgzins.Rows.Count = fgzins.Rows.Count + 1

         End If
      Catch ex As Exception
         TTs.Text = "Fehler: " & ex.Message
      End Try
   End Sub

   ''' <summary>
   ''' Clearing inhalt when a cell is left makes the comma check in fgzins_KeyPressEdit start fresh
   ''' for each cell.
   ''' </summary>
   Private Sub fgzins_cellleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgzins.LeaveCell

      inhalt = ""
   End Sub
End Class
