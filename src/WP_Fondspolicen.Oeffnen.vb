' Handles opening, clearing and first setup of the fund-policy form and routes the menu and
' toolbar commands to these routines. öffnen lets the user pick an .RSE file and loads it into
' grid EG. It copies fixed rows of EG's column 2 into the input controls, then loads two
' comma-separated companion files from the same folder into fgzins and fgV. leeren puts every
' input back to a default and reloads fgV from dateiVerwaltung_Steuern. The Load handler creates
' the "red" and "white" cell styles that fgzins_Keydown uses, calls leeren, and sets tooltip
' timing from fgVW(12, 1). The shared flag datenänderung is cleared after loading or resetting,
' and the New button clears the form only if Änderungscheck leaves that flag False.
Imports C1.Win.C1FlexGrid

Partial Public Class WP_Fondspolicen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each input is read from column 2 of a fixed row of EG, so the row numbers are the file
    ''' layout: rows 1 to 21 and 30 to 44 are read, and rows 22 to 29 are skipped. checker2 and
    ''' checker7 run right after their checkboxes take the loaded value, so they work on the file's
    ''' state rather than on the previous one.
    ''' </summary>
    Private Sub öffnen() ' Modul zum Öffnen von Dateien
        Try
            Me.KeyPreview = True ' reagiere über Tastenkombination
            OpenFileDialog1.Filter = "(*.RSE)|*.RSE"

            ' Cancelling the dialog skips the whole block, so the form keeps its current data.
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then ' Öffnendialog erscheint
                Dim abschnitt As Object
                abschnitt = OpenFileDialog1.FileName
                ' The dialog filter only suggests .RSE, since a typed name can still have another
                ' ending. This compares the last four characters of the path, in any case.
                abschnitt = Mid(abschnitt, Len(abschnitt) - 3, 4) ' Welche Datei soll geöffnet werden?
                ' Example: "C:\Daten\Plan.rse" gives ".rse", which UCase turns into ".RSE" and
                ' accepts. "Plan.txt" fails, so the status text turns salmon-coloured and nothing
                ' is loaded.
                If UCase(abschnitt) <> ".RSE" Then
                    TTs.Text = "Kein zulässiger Dateityp. Nur Dateien mit der Endung .RSE sind zulässig."
                    TTs.BackColor = Color.FromArgb(255, 160, 122)
                    Exit Sub
                End If
                ' Clears the warning colour that an earlier rejected file may have left on the
                ' status text.
                TTs.BackColor = System.Drawing.Color.Empty
                ' Loading replaces EG's contents, and every EG.Item read below comes from this
                ' file.
                EG.LoadGrid(OpenFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.VisibleOnly)
                ' The opened path goes into the shared field Dateiname and is also shown in the
                ' title bar and status text.
                Dateiname = OpenFileDialog1.FileName
                Me.Text = Modulname & Programmname & "     " & Dateiname
                TTs.Text = Dateiname
                TabA.SelectedIndex = 0
                ' Cell values are assigned through late-bound conversion. A cell that cannot be
                ' converted throws into the outer Catch, leaving the earlier fields loaded, the
                ' later ones unchanged and the message in the status text.
                Einmalzahlung.Value = EG.Item(1, 2)
                Einmaldatum.Text = EG.Item(2, 2)
                ratdatum1.Text = EG.Item(3, 2)
                check1.Checked = EG.Item(4, 2)
                Betrag.Value = EG.Item(5, 2) 'Fondssparrate
                ' CByte needs a numeric cell from 0 to 255. Anything else throws, and an index
                ' outside the list's range also fails on assignment.
                combo1.SelectedIndex = CByte(EG.Item(6, 2))
                check2.Checked = EG.Item(7, 2)
                checker2()
                Anzahl.Value = EG.Item(8, 2)
                Delta.Value = EG.Item(9, 2)
                Delta2.Value = EG.Item(10, 2)
                DynAnz.Value = EG.Item(11, 2)
                Maxsparrate.Value = EG.Item(12, 2)
                Minsparrate.Value = EG.Item(13, 2)
                check3.Checked = EG.Item(14, 2)
                check4.Checked = EG.Item(15, 2)
                check5.Checked = EG.Item(16, 2)
                Zins.Value = EG.Item(17, 2)
                combo7.SelectedIndex = CByte(EG.Item(18, 2))
                Combo4.SelectedIndex = CByte(EG.Item(19, 2)) ' Währung
                Enddatum.Text = EG.Item(20, 2) ' Enddatum
                check6.Checked = EG.Item(21, 2)
                Notiz.Value = EG.Item(30, 2)
                Ablaufleistung.Value = EG.Item(31, 2)
                Abschlusskosten.Value = EG.Item(32, 2)
                Kosten_Monate.Value = EG.Item(33, 2)
                Agio.Value = EG.Item(34, 2)
                Wert_Proz.Value = EG.Item(35, 2)
                Fixkosten.Value = EG.Item(36, 2)
                Verwaltungskosten.Value = EG.Item(37, 2)
                ' Only T_Satz has its own guard. If row 38 cannot be converted, T_Satz keeps its
                ' previous value and loading goes on instead of stopping.
                Try
                    T_Satz.Value = EG.Item(38, 2)
                Catch
                End Try
                Check7.Checked = EG.Item(39, 2)
                checker7()
                FondsJahre.Value = EG.Item(40, 2)
                rb1.Checked = EG.Item(41, 2)
                rb2.Checked = EG.Item(42, 2)
                Vertragsbeginn.Text = EG.Item(43, 2)
                GebDatum.Text = EG.Item(44, 2)
                ' Reset after all the assignments, so the freshly loaded state counts as unchanged
                ' even if control events raised during loading marked a change.
                datenänderung = False

                Dim dateiVerwaltung As String 'Dateiname Verwaltung
                Dim dateiZinsen As String 'Dateiname Zinsen
                Dim dateipfad As String 'Dateipfad
                Dim dateinameOhneEndung As String
                ' Companion names come from the opened file. For "C:\Daten\Plan.RSE" they are
                ' "C:\Daten\Ratenkredit_ZinsA_Plan" and "C:\Daten\Ratenkredit_fgVA_Plan", both
                ' without an extension.
                dateipfad = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
                dateinameOhneEndung = System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
                dateiZinsen = dateipfad & "\" & "Ratenkredit_ZinsA_" & dateinameOhneEndung
                dateiVerwaltung = dateipfad & "\" & "Ratenkredit_fgVA_" & dateinameOhneEndung

                ' An exception from either LoadGrid reaches the outer Catch after EG's values are
                ' already in the controls. The tab markers and Monatsletzter are then skipped.
                fgzins.LoadGrid(dateiZinsen, FileFormatEnum.TextComma, FileFlags.VisibleOnly, System.Text.Encoding.Default)
                fgV.LoadGrid(dateiVerwaltung, FileFormatEnum.TextComma, FileFlags.VisibleOnly, System.Text.Encoding.Default)

                'Markieren ob Eingaben vorhanden sind
                If fgzins.Item(1, 1) <> "" Then
                    ' ImageIndex 0 shows the marker image and -1 removes it. Tab 1 follows the
                    ' first data cell of fgzins, tab 3 the note text, and tab 2 the first data
                    ' cell of fgV.
                    TabA.TabPages(1).ImageIndex = 0
                Else
                    TabA.TabPages(1).ImageIndex = -1
                End If
                If Notiz.Text <> "" Then
                    TabA.TabPages(3).ImageIndex = 0
                Else
                    TabA.TabPages(3).ImageIndex = -1
                End If
                ' Len treats an unset cell the same as an empty string, so both remove the marker.
                If Len(fgV.Item(1, 1)) > 0 Then
                    TabA.TabPages(2).ImageIndex = 0
                Else
                    TabA.TabPages(2).ImageIndex = -1
                End If
                Monatsletzter()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
        ' Placed after the Try block so it runs whether the dialog was cancelled, the file was
        ' rejected or an error occurred.
        Me.KeyPreview = True ' reagiere über Tastenkombination
    End Sub 'Öffnen

    ''' <summary>
    ''' Returns the form to a new, unsaved plan. Title, Dateiname and datenänderung are reset
    ''' together with every input, so a later save does not reuse the old path.
    ''' </summary>
    Private Sub leeren()

        Try
            EG.Focus()
            TabA.SelectedIndex = 0 ' Registerblatt 1
            Ausblenden()
            Me.Text = Modulname & Programmname
            datenänderung = False
            Dateiname = ""

            ' All date inputs start at today's date.
            Einmalzahlung.Value = 0 ' einmaliger Anlagebetrag
            Einmaldatum.Value = Today.Date ' Einmaldatum
            ratdatum1.Value = Today.Date ' Anlagedatum
            check1.Checked = False
            Betrag.Value = 0
            combo1.SelectedIndex = 0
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
            Combo4.SelectedIndex = 5  ' EUR
            Enddatum.Value = Today.Date
            Notiz.Value = ""
            Ablaufleistung.Value = 0
            Abschlusskosten.Value = 0
            Kosten_Monate.Value = 0
            Agio.Value = 0
            Wert_Proz.Value = 0
            Fixkosten.Value = 0
            Verwaltungskosten.Value = 0
            ' According to the T_Satz tooltip, 100 means the whole yield after costs is
            ' reinvested.
            T_Satz.Value = 100
            FondsJahre.Value = 0
            Check7.Checked = False
            checker7()
            rb1.Checked = True
            Vertragsbeginn.Value = Today.Date
            GebDatum.Value = Today.Date
            ' Both loops start at 1, which skips the fixed header row and column. Only the texts
            ' are cleared; cell styles such as "red" are not touched here.
            For i = 1 To fgzins.Rows.Count - 1
                For j = 1 To fgzins.Cols.Count - 1
                    fgzins.Item(i, j) = ""
                Next
            Next
            ' fgV is reloaded from dateiVerwaltung_Steuern rather than emptied. If that load
            ' fails, the error is ignored and fgV keeps the previous file's rows.
            Try
                Me.fgV.LoadGrid(dateiVerwaltung_Steuern, FileFormatEnum.TextComma, FileFlags.VisibleOnly, System.Text.Encoding.Default)
            Catch
            End Try
            TabA.TabPages(1).ImageIndex = -1
            TabA.TabPages(2).ImageIndex = -1
            TabA.TabPages(3).ImageIndex = -1
            ' Every reset hides check1 and makes Anlagerendite read-only again, whatever an
            ' earlier file had set.
            check1.Visible = False 'Gutschrift ausblenden
            Anlagerendite.ReadOnly = True

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub ' Datei leeren

    ''' <summary>
    ''' Moving focus to EG first takes focus out of any control still being edited before speichern
    ''' runs.
    ''' </summary>
    Private Sub ToolStripButtonSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSpeichern.Click
        EG.Focus()
        speichern()
    End Sub

    Private Sub SpeichernUnterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem.Click
        speichern()
    End Sub

    Private Sub SpeichernUnterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem1.Click
        speichernunter()
    End Sub

    ''' <summary>
    ''' Ausblenden runs after öffnen even when the dialog was cancelled or the file was rejected.
    ''' </summary>
    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        öffnen()
        Ausblenden() 'Alle Monate wieder einblenden
    End Sub

    ''' <summary>
    ''' Änderungscheck may leave datenänderung True, for example when the user keeps the current
    ''' data. In that case the form is not cleared.
    ''' </summary>
    Private Sub ToolStripButtonNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonNeu.Click
        Änderungscheck()
        If datenänderung = True Then Exit Sub
        leeren()
    End Sub

    ''' <summary>
    ''' Runs once when the form opens. The "red" and "white" styles must exist before fgzins_Keydown
    ''' looks up "white", and leeren gives the form its empty starting state.
    ''' </summary>
    Private Sub WP_Fondspolicen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Modulname = "Fondspolicen"
            Me.Cursor = Cursors.Default 'default

            ' The help file is expected in the application's own folder.
            HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\Geldanlage.chm"
            Ausblenden() 'Alle Monate wieder einblenden

            Dim style As CellStyle = fgzins.Styles.Add("red")
            style.BackColor = Color.OrangeRed

            Dim style2 As CellStyle = fgzins.Styles.Add("white")
            style2.BackColor = Color.White

            Me.KeyPreview = True ' reagiere über Tastenkombination
            leeren()

            ToolTip1.SetToolTip(Me, "Autor:" & vbCr & "Dipl.-Kfm. Steuerberater Max Mustermann")
            ToolTip1.SetToolTip(Einmalzahlung, "Einmaliger Anlagebetrag")
            ToolTip1.SetToolTip(Einmaldatum, "Datum, an dem der Einmalbetrag angelegt wird.")
            ToolTip1.SetToolTip(Betrag, "Betrag der regelmäßigen Wertpapier-Sparrate." & vbCr & _
                                        "Es handelt sich um den Bruttobetrag." & vbCr & _
                                        "Sofern ein Agio eingegeben wurde, ermittelt das Programm automatisch den Netto-Anlagebetrag." _
                                        )
            ToolTip1.SetToolTip(ratdatum1, "Das Datum, an dem die erste Wertpapier_Sparrate gezahlt wird.")
            ToolTip1.SetToolTip(Zins, "Ertrag p.a. in %:" & vbCr & _
                                                "Verzinsungsbasis ist jeweils der Verkehrswert des Wertpapierguthabens." & vbCr & _
                                                "Der Ertrag wird am Jahresende nach Abzug von Steuern und Kosten entweder ausgeschüttet, oder aber wieder angelegt.")
            ToolTip1.SetToolTip(Wert_Proz, "Wertsteigerung p.a. in %:" & vbCr & _
                                           "Die Wertsteigerung der Wertpapiere auf Basis der Verkehrswerte." & vbCr & _
                                           "Die Verrechnung erfolgt zum Jahresende.")
            ToolTip1.SetToolTip(T_Satz, "Gibt an, wieviel % des Ertrages nach Abzug von Kosten wieder angelegt wird.")
            ToolTip1.SetToolTip(Agio, "Ausgabeaufschlag in %:" & vbCr & _
                                      "Die Wertpapier-Sparraten und Einmal-Anlagebeträge werden jeweils um den Ausgabeaufschlag gekürzt." & vbCr & vbCr & _
                                      "Beispiel:" & vbCr & _
                                      "Anlagebetrag: 10.000 €" & vbCr & _
                                      "Ausgabeaufschlag: 5%" & vbCr & _
                                      "Nettoanlagebetrag = 10.000 € / 1.05 = 9.523,81 €")
            ToolTip1.SetToolTip(combo1, "Geben Sie den zeitlichen Abstand ein, der zwischen den Zahlungen liegt.")
            ToolTip1.SetToolTip(DynAnz, "Stufen: Gibt an, wie oft eine Dynamisierung erfolgt. Nach der letzten Dynamisierung bleibt der Zahlungsbetrag jeweils unverändert")
            ToolTip1.SetToolTip(Delta, "Dynamisierung in %:" & vbCr & _
                               "Gibt an, um wieviel % der Zahlungsbetrag sich bei jeder Dynamisierung erhöht." & vbCr & _
                               "Zusätzlich kann auch eine Dynamisierung in € angegeben werden.")
            ToolTip1.SetToolTip(Delta2, "Dynamisierung in €:" & vbCr & _
                      "Gibt an, um wieviel € der Zahlungsbetrag sich bei jeder Dynamisierung erhöht." & vbCr & _
                      "Zusätzlich kann auch eine Dynamisierung in % angegeben werden.")
            ToolTip1.SetToolTip(Fixkosten, "Die Kosten werden jeweils am Jahresende dem Wertpapierkonto belastet.")
            ToolTip1.SetToolTip(Verwaltungskosten, "Verwaltungskosten je Zahlungsvorgang in% des Zahlungsbetrags.")
            ToolTip1.SetToolTip(Check7, "Fondsumschichtung:" & vbCr & _
                "Alle Fondsanteile werden verkauft und neue Fondsanteile eines anderen Fonds gekauft." & vbCr & _
                "Die Wertsteigerungen werden versteuert. Für den Kauf der neuen Fondsanteile fällt wieder ein Agio an." & vbCr & _
                "Es wird unterstellt, daß Fondsumschichtungen nur zum Jahresende stattfinden können." & vbCr & vbCr & _
                "Beispiel:" & vbCr & _
                "Planungsbeginn: 31.07.2012" & vbCr & _
                "Fondsumschichtungen: Alle 2 Jahre" & vbCr & _
                 "Erstes Fondsumschichtungsdatum: 31.12.2014")
            ToolTip1.SetToolTip(FondsJahre, "Fondsumschichtung:" & vbCr & _
          "Alle Fondsanteile werden verkauft und neue Fondsanteile eines anderen Fonds gekauft." & vbCr & _
          "Die Wertsteigerungen werden versteuert. Für den Kauf der neuen Fondsanteile fällt wieder ein Agio an." & vbCr & _
          "Es wird unterstellt, daß Fondsumschichtungen nur zum Jahresende stattfinden können." & vbCr & vbCr & _
          "Beispiel:" & vbCr & _
          "Planungsbeginn: 31.07.2012" & vbCr & _
          "Fondsumschichtungen: Alle 2 Jahre" & vbCr & _
           "Erstes Fondsumschichtungsdatum: 31.12.2014")
            ToolTip1.SetToolTip(Enddatum, "Bis zu diesem Datum wird das Fondsvermögen berechnet." & vbCr & _
                                          "für das Berechnungsende wird jeweils ein Verkauf aller Fondsanteile unterstellt.")
            ToolTip1.SetToolTip(Anzahl, "Gibt an, nach wieviel Zahlungen jeweils eine Dynamisierung stattfindet.")
            ToolTip1.SetToolTip(Maxsparrate, "Gibt an , bei welchem Betrag die Dynamisierung gekappt wird.")
            ToolTip1.SetToolTip(Minsparrate, "Gibt an , bei welchem Betrag die negative Dynamisierung gekappt wird.")
            ToolTip1.SetToolTip(fgV, "Ab Jahr: Gibt an, ab welchem Jahr die Daten gültig sind (Format : YYYY)" & vbCr & _
                "Freibetrag Einzelveranlagung: Sparerfreibetrag + Werbungskostenfreibetrag bei Einzelveranlagung." & vbCr & _
                "Sofern Splittingtarif gewählt wurde, berücksichtigt das Programm den doppelten Freibetrag." & vbCr & _
                "Verbrauchter Sparerfreibetrag: Der Freibetrag, der insgesamt bereits für andere Geldanlagen verbraucht ist." & vbCr & _
                "Der Betrag wird bei Splittingtarif nicht verdoppelt !." & vbCr & _
                "Steuersatz in %: Geben Sie hier den Steuersatz ein, der sich zusammensetzt aus Zinsabschlagsteuer bzw. Abgeltungssteuer sowie Solidaritätszuschlag und Kirchensteuer." & vbCr & _
                "Zinsabschlagsteuer 30% + Soli ohne KiSt : 31,65%" & vbCr & _
                "Abgeltungssteuer 25% + Soli ohne KiSt    :  26,375%" & vbCr & _
                "Abgeltungssteuer 25% + Soli + KiSt 8% :  27,818627 %" & vbCr & _
                "Abgeltungssteuer 25% + Soli + KiSt 9%   :  27,99511 %" _
                )

            ToolTip1.SetToolTip(fgzins, "Ertrag p.a. in %:" & vbCr & _
                      "Verzinsungsbasis ist jeweils der Verkehrswert des Wertpapierguthabens." & vbCr & _
                      "Der Ertrag wird am Jahresende nach Abzug von Steuern und Kosten entweder ausgeschüttet, oder aber wieder angelegt." & vbCr & vbCr & _
                       "Wertsteigerung p.a. in %:" & vbCr & _
                       "Die Wertsteigerung der Wertpapiere auf Basis der Verkehrswerte." & vbCr & _
                      "Die Verrechnung erfolgt zum Jahresende.")

            ' fgVW(12, 1) selects tooltip behaviour. Empty or 0 gives popups of 32 seconds after
            ' 500 ms, 1 gives 5-second popups after 50 ms, and 2 turns tooltips off. Any other
            ' value leaves ToolTip1's existing settings. The CStr test comes first because
            ' comparing an empty string with a number would throw a conversion error.
            If CStr(fgVW(12, 1)) = "" Then
                ToolTip1.Active = True
                ToolTip1.AutomaticDelay = 0
                ToolTip1.AutoPopDelay = 32000
                ToolTip1.InitialDelay = 500
                ToolTip1.ReshowDelay = 100
                Exit Sub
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
                ToolTip1.ReshowDelay = 0 '===============ToolTips sind nicht mehr abrufbar
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Keeps the note tab's marker in step with the note text, using the same rule as öffnen.
    ''' </summary>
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
    ''' Delete clears the current row's columns 1 and 2, resets that row's style to "white", and
    ''' re-sorts fgzins by column 1 through sortiergrid. Any error is shown in the status text
    ''' instead of a message box.
    ''' </summary>
    Sub fgzins_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgzins.KeyDown

        Try
            If e.KeyCode = Windows.Forms.Keys.Delete Then ' Werte löschen

                Dim myrow As Integer
                Dim mycol As Integer
                myrow = fgzins.Row
                mycol = fgzins.Col

                fgzins.Select(1, 0, 0, 0)

                ' Only columns 1 and 2 are cleared, but the style reset below covers every column
                ' from 1 to the last.
                For i = 1 To 2
                    fgzins.Item(myrow, i) = ""
                Next

                Dim cr As CellRange = fgzins.GetCellRange(myrow, 1, myrow, fgzins.Cols.Count - 1)
                cr.Style = fgzins.Styles("white")

                ' Sortierung aktualisieren
                sortiergrid(fgzins, 1)

                ' The old row and column numbers are restored after sorting. The cursor therefore
                ' returns to the same grid position, which may now hold a different entry.
                fgzins.Row = myrow
                fgzins.Col = mycol

            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
            Exit Sub
        End Try
    End Sub

End Class
