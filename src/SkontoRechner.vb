''' <summary>
''' Lets the user decide whether taking a cash discount pays off compared with paying at the end of
''' the full payment term. The input fields (amount, discount days T1, full term T2, discount %,
''' bank rate, note) mark the document as changed whenever their text differs from the value
''' captured on focus, which also hides any earlier results. Berechnen validates through datencheck,
''' computes the totals and fills the grid fg with one row per payment day plus a summary, then
''' enables printing, PDF and Excel export. Documents are stored by copying the fields into cells of
''' the grid EG and writing EG as a binary .IFR file; öffnen reads the same cells back.
''' Änderungscheck and FormClosing ask whether to save before edits would be lost, and report the
''' outcome only through datenänderung and datok.
''' </summary>
Public Class SkontoRechner

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Dirty flag. It is set by the Leave/LostFocus handlers and cleared by a successful save, by
    ''' öffnen, by leeren, or when the user answers No. Callers of Änderungscheck read it
    ''' afterwards: still True means the save did not happen, so they stop.
    ''' </summary>
    Dim datenänderung As Boolean
    ''' <summary>
    ''' Set True when the Save As dialog is dismissed and False after a Save As that completes.
    ''' </summary>
    Dim abbruch As Boolean = False
    ''' <summary>
    ''' Shared success flag with two writers: speichern sets it True only after a file was written,
    ''' and datencheck sets it True when the inputs pass. Each caller reads it right after the call
    ''' it depends on.
    ''' </summary>
    Dim datok As Boolean = True
    ''' <summary>
    ''' Path of the current document. It is empty after leeren, and speichern then falls through to
    ''' the Save As dialog.
    ''' </summary>
    Dim Dateiname As String
    Dim inhalt As String
    Dim i, j, z As Int32
    Dim loctoParseExact As Date
    Dim zulässig As String() = {"ddMMyyyy", "ddMMyy", "dd.MM.yy", "dd.MM.yyyy", "d.M.yyyy", "d.M.yy", "dd.M.yyyy", "dd.M.yy", "d.MM.yyyy", "d.MM.yy"}
    ''' <summary>
    ''' Text of the field at the moment it got focus; the Leave and LostFocus handlers compare
    ''' against it.
    ''' </summary>
    Dim wertalt, comboindexalt, checkindexalt As Object
    Dim tb As TextBox
    Dim tk As ComboBox
    Dim tc As CheckBox
    Dim Abstand As Int32
    ''' <summary>
    ''' Scratch values for Berechnen: hi1 holds the discount amount, hi2 the interest for the days
    ''' paid early, and hi3 their difference.
    ''' </summary>
    Dim effektivzins, hi1, hi2, hi3, hi4, hi5 As Double

    ''' <summary>
    ''' Compares the old and new text as numbers, so a different spelling of the same value does not
    ''' count as an edit. Example: the old value "12" and a field cleared to "" (set to 0 first)
    ''' differ, so the flag is set. Text that is not numeric makes CDbl throw, and the message goes
    ''' to the status label.
    ''' </summary>
    Private Sub TextBox_Leave_Zahl(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zins.Leave, T1.Leave, T2.Leave, Skonto.Leave, Betrag.Leave
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then tb.Text = 0        'um Fehler zu vermeiden bei err. Löschung des Feldes
            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                ' The shown results were computed from the old inputs, so they are hidden and the
                ' export buttons are disabled.
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Also runs for Notiz. This handler compares plain strings, so for the numeric fields it can
    ''' flag an edit that the numeric Leave check above ignores.
    ''' </summary>
    Private Sub TextBox_lostfocus_Zahl(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zins.LostFocus, T1.LostFocus, T2.LostFocus, Skonto.LostFocus, Betrag.LostFocus, Notiz.LostFocus
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then tb.Text = 0        'um Fehler zu vermeiden bei err. Löschung des Feldes
            ' Notiz shares this handler: an empty note stays empty.
            If Notiz.Text = "0" Then Notiz.Text = ""
            If wertalt <> tb.Text Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Captures the starting text into wertalt. The change handlers need this to run first for each
    ''' field.
    ''' </summary>
    Private Sub TextBox_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zins.GotFocus, T1.GotFocus, T2.GotFocus, Skonto.GotFocus, Betrag.GotFocus, Notiz.GotFocus
        tb = CType(sender, TextBox)
        wertalt = tb.Text
    End Sub
    Private Sub tabA_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabA.Click
        Try
            ' On the Notizen tab (index 1), KeyPreview is off. Enter then reaches the multiline
            ' Notiz instead of being turned into Tab by SkontoRechner_KeyDown.
            KeyPreview = True
            If TabA.SelectedIndex = 1 Then KeyPreview = False
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Clears the status line when the user leaves a tab, so a validation message does not stay
    ''' visible on another page.
    ''' </summary>
    Private Sub tabA_change(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabA.Deselected
        TTs.Text = ""
        TTs.BackColor = Color.Empty
    End Sub
    ''' <summary>
    ''' Cancel keeps the form open. No discards the edits. Yes saves, and cancels the close if the
    ''' save did not complete. The flag is cleared before Me.Close(), so a re-entry into this
    ''' handler finds no pending changes and does not prompt again.
    ''' </summary>
    Private Sub SkontoRechner_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Moving focus away from the active input lets its Leave/LostFocus handlers record a
            ' last edit before datenänderung is tested.
            ToolStrip1.Focus()
            If datenänderung = True Then
                Dim r = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNoCancel, "Speichern")
                If r = MsgBoxResult.Cancel Then
                    e.Cancel = True
                ElseIf r = MsgBoxResult.No Then
                    datenänderung = False
                    Me.Close()
                ElseIf r = MsgBoxResult.Yes Then
                    speichern()
                    ' speichern resets datok to False at its start, so a Save As dialog dismissed
                    ' without a file keeps the form open and the data stays in place.
                    If datok = False Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    datenänderung = False
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Yes/No variant of the closing prompt. No drops the edits by clearing the flag. Yes clears it
    ''' only when speichern reports datok = True.
    ''' </summary>
    Private Sub Änderungscheck()
        Try
            ToolStrip1.Focus()
            If datenänderung = True Then
                ' There is no Cancel here. A save that fails or is cancelled leaves datenänderung
                ' set, and the callers then stop.
                Dim r = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNo, "Speichern")
                If r = MsgBoxResult.No Then
                    datenänderung = False
                    Exit Sub
                ElseIf r = MsgBoxResult.Yes Then
                    speichern()
                    If datok = False Then
                        Exit Sub
                    End If
                    datenänderung = False
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the fields into EG, then lets the user pick a path and writes EG in the grid's binary
    ''' format. On success the path becomes the current document and appears in the title and the
    ''' status line. A cancelled dialog leaves datok untouched, so when called from speichern (which
    ''' set it False) the caller sees a failure.
    ''' </summary>
    Private Sub speichernunter()
        Try
            Eingabedaten()
            SaveFileDialog1.Filter = "(*.IFR)|*.IFR"
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                EG.SaveGrid(SaveFileDialog1.FileName, C1.Win.C1FlexGrid.FileFormatEnum.Binary, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                Dateiname = SaveFileDialog1.FileName
                Me.Text = "Skonto" & Programmname & "     " & Dateiname
                TTs.Text = Dateiname
                datenänderung = False
                abbruch = False
                datok = True
            Else
                abbruch = True
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' datok starts as False, so any exception or a cancelled Save As is reported to the caller as
    ''' "not saved".
    ''' </summary>
    Private Sub speichern()
        Try
            datok = False
            ' With a known path the file is overwritten without a dialog; a new document goes
            ' through speichernunter.
            If Dateiname <> "" Then
                Eingabedaten()
                SaveFileDialog1.FileName = Dateiname
                EG.SaveGrid(SaveFileDialog1.FileName, C1.Win.C1FlexGrid.FileFormatEnum.Binary, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                datenänderung = False
                datok = True
            Else
                SaveFileDialog1.FileName = ""
                speichernunter()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' File layout: column 2, rows 1 to 6 hold amount, T1, T2, discount %, rate and note, in that
    ''' order. öffnen reads the same cells back, so both methods must be changed together. The note
    ''' is also written to row 30.
    ''' </summary>
    Private Sub Eingabedaten()
        Try
            EG(1, 2) = Betrag.Value
            EG(2, 2) = T1.Value
            EG(3, 2) = T2.Value
            EG(4, 2) = Skonto.Value
            EG(5, 2) = Zins.Value
            EG(6, 2) = Notiz.Value
            EG(30, 2) = Notiz.Value
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' The last four characters of the chosen path must be ".IFR" in any case; for example "x.ifr"
    ''' yields ".ifr", which passes after UCase. LoadGrid then replaces EG's contents, and the six
    ''' cells are copied into the input fields. The flag is cleared only after the fields are
    ''' filled. The Notizen tab icon shows whether a note exists.
    ''' </summary>
    Private Sub öffnen()
        Try
            KeyPreview = True
            OpenFileDialog1.Filter = "(*.IFR)|*.IFR"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim inhalt As Object = OpenFileDialog1.FileName
                ' Mid starting at Len - 3 with length 4 takes exactly the last four characters.
                inhalt = Mid(inhalt, Len(inhalt) - 3, 4)
                If UCase(inhalt) <> ".IFR" Then
                    TTs.Text = "Kein zulässiger Dateityp. Nur Dateien mit der Endung .IFR sind zulässig."
                    TTs.BackColor = Color.FromArgb(255, 160, 122)
                    Exit Sub
                Else
                    TTs.BackColor = Color.Empty
                End If
                EG.LoadGrid(OpenFileDialog1.FileName, C1.Win.C1FlexGrid.FileFormatEnum.Binary, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                Dateiname = OpenFileDialog1.FileName
                Me.Text = "Skonto" & Programmname & "     " & Dateiname
                TTs.Text = Dateiname
                ' Switches to the input tab, where Enter is turned into Tab, so KeyPreview is
                ' restored as well.
                TabA.SelectedIndex = 0

                Betrag.Value = EG(1, 2)
                T1.Value = EG(2, 2)
                T2.Value = EG(3, 2)
                Skonto.Value = EG(4, 2)
                Zins.Value = EG(5, 2)
                Notiz.Value = EG(6, 2)
                datenänderung = False
                ' Image index 0 marks the Notizen tab as holding a note; -1 removes the image.
                ' Notiz_lostfocus keeps the same rule.
                If Notiz.Text <> "" Then
                    TabA.TabPages(1).ImageIndex = 0
                Else
                    TabA.TabPages(1).ImageIndex = -1
                End If
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
        KeyPreview = True
    End Sub
    ''' <summary>
    ''' Resets the form to an empty, unnamed document. Because Dateiname is emptied, the next save
    ''' asks for a path.
    ''' </summary>
    Private Sub leeren()
        Try
            ' Focus leaves the inputs before the flag is cleared, so their Leave/LostFocus
            ' handlers run now and cannot mark the reset form as changed afterwards.
            EG.Focus()
            TabA.SelectedIndex = 0
            Ausblenden()
            Me.Text = "Skonto" & Programmname
            datenänderung = False
            Dateiname = ""

            Betrag.Value = 0
            T1.Value = 0
            T2.Value = 0
            Skonto.Value = 0
            Zins.Value = 0
            Notiz.Value = ""
            TabA.TabPages(1).ImageIndex = -1

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Moves focus off the edited field first, so its change handlers run before the values are
    ''' copied and written.
    ''' </summary>
    Private Sub ToolStripButtonSpeichern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonSpeichern.Click
        EG.Focus()
        speichern()
    End Sub
    ''' <summary>
    ''' Calls speichern, so this item writes to the current file when there is one.
    ''' SpeichernUnterToolStripMenuItem1 always shows the dialog.
    ''' </summary>
    Private Sub SpeichernUnterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem.Click
        speichern()
    End Sub
    Private Sub SpeichernUnterToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem1.Click
        speichernunter()
    End Sub
    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        Änderungscheck()
        ' Still True means the user chose to save but the save did not complete, so the open is
        ' abandoned.
        If datenänderung = True Then Exit Sub
        öffnen()
        ' Hides results left over from the previous document.
        Ausblenden()
    End Sub

    Private Sub ToolStripButtonNeu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonNeu.Click
        Änderungscheck()
        If datenänderung = True Then Exit Sub
        leeren()
    End Sub
    ''' <summary>
    ''' Places the help file next to the executable, resets the document, and sets the field
    ''' tooltips. fgVW(12, 1) selects the tooltip timing: empty or 0 gives long display (32 s, 0.5 s
    ''' delay), 1 gives short display (5 s, 50 ms delay), and 2 turns tooltips off. Any other value
    ''' leaves the tooltip defaults.
    ''' </summary>
    Private Sub SkontoRechner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.Default

            HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\" & "Geldanlage.chm"
            Ausblenden()
            ' Setzen der Eigenschaft KeyPreview des aktiven Formulars auf True
            KeyPreview = True
            leeren()
            ToolTip1.SetToolTip(Me.Betrag, "Rechnungsbetrag ohne Skontoabzug")
            ToolTip1.SetToolTip(Me.Skonto, "Der Prozentsatz, um den die Rechnungs bei Skontoziehung gemindert werden kann.")
            ToolTip1.SetToolTip(Me.T1, "Skonto kann gezogen werden, wenn die Rechnung spätestens an diesem Tag - ab Rechnungsdatum - gezahlt wird.")
            ToolTip1.SetToolTip(Me.T2, "Spätester Zahlungszeitpunkt ab Rechnungsdatum, wenn kein Skonto gezoen wird.")
            ToolTip1.SetToolTip(Me.Zins, "Wenn das Bankkonto Guthaben aufweist, geben Sie hier den Anlagezinssatz ein - ansonsten den Zinssatz für den Kontokorrentkredit.")

            ' An empty cell is checked first and gets the same settings as 0.
            If CStr(fgVW(12, 1)) = "" Then
                ToolTip1.Active = True
                ToolTip1.AutomaticDelay = 0
                ToolTip1.AutoPopDelay = 32000
                ToolTip1.InitialDelay = 500
                ToolTip1.ReshowDelay = 100
            Else
                If fgVW(12, 1) = 0 Then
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
            End If


        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A second LostFocus handler for Notiz, besides TextBox_lostfocus_Zahl. It only updates the
    ''' tab icon.
    ''' </summary>
    Private Sub Notiz_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Notiz.LostFocus
        Try
            If Notiz.Text <> "" Then
                TabA.TabPages(1).ImageIndex = 0
            Else
                TabA.TabPages(1).ImageIndex = -1
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs only while KeyPreview is True. Enter moves to the next control like Tab, and e.Handled
    ''' stops Enter from reaching the focused control.
    ''' </summary>
    Private Sub SkontoRechner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ProcessTabKey(True)
            e.Handled = True
        End If

    End Sub
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        Änderungscheck()
        If datenänderung = True Then Exit Sub
        leeren()
    End Sub
    ''' <summary>
    ''' If the user chose Yes but the save failed, datenänderung is still True. FormClosing then
    ''' asks again, this time offering Cancel.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Änderungscheck()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Validates first, then rebuilds fg: a header row, one row per payment day from T1 down to 1,
    ''' a blank row and five summary rows. Results become visible only if every step succeeds.
    ''' </summary>
    Private Sub Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Berechnen.Click
        Try
            TabA.Focus()
            TabA.SelectedIndex = 0
            Ausblenden()                                'Ergebnisbox unsichtbar machen
            datencheck()                                'Prüfen ob Daten korrekt eingegeben
            If datok = False Then Exit Sub              'sonst Abbruch

            fg.Clear()
            fg.Cols.Count = 5
            ' A header row plus one row per day; for example T1 = 10 gives 11 rows.
            fg.Rows.Count = T1.Value + 1

            fg(0, 1) = "Zahlungstag"
            fg(0, 2) = "Skontoertrag"
            fg(0, 3) = "Bankzinsen"
            fg(0, 4) = "Vorteil Skonto (+)"

            ' Width 0 hides the row-header column.
            fg.Cols(0).Width = 0
            fg.Cols(1).Width = 170
            fg.Cols(2).Width = 100
            fg.Cols(3).Width = 100
            fg.Cols(4).Width = 100

            fg.Width = 495                                              'Anpassung der Tabellenbreite

            ' Example: amount 1000 at 2 % gives a discount of 20.
            hi1 = Betrag.Value * Skonto.Value / 100                     'Skontoertrag
            runden(hi1, 2)
            Skontoertrag.Value = Format(hi1, "##,#0.00")
            ' Interest on the reduced amount for the days paid early, on a 360-day year. Example:
            ' 1000, 2 %, 8 %, T1 = 10, T2 = 30 gives 980 × 0.08 × 20 / 360 ≈ 4.36, so the
            ' advantage is 20 − 4.36 = 15.64.
            hi2 = 1 / 360 * (Betrag.Value - hi1) * (Zins.Value / 100) * (T2.Value - T1.Value)    'Zinskosten
            runden(hi2, 2)
            Zinskosten.Value = hi2
            Skontovorteil.Value = Skontoertrag.Value - Zinskosten.Value

            ' A difference of exactly zero counts as "do not take the discount".
            If hi1 - hi2 > 0 Then
                Urteil.Value = "Skontoziehung ist vorteilhaft"
                Label19.Text = "Vorteil Skonto"
            Else
                Urteil.Value = "Kein Skonto ziehen; Zahlungsziel voll ausnutzen"
                Label19.Text = "Nachteil Skonto"
            End If

            'Bank-Zins bei dem der Skontovorteil 0 ist
            ZinsSkontokosten.Value = Skontoertrag.Value * 36000 / ((Betrag.Value - Skontoertrag.Value) * (T2.Value - T1.Value))
            ZinsSkontokosten.Value = Format(ZinsSkontokosten.Value, "##,#0.0000")

            'Ergebnis
            j = 0
            ' Row j = 1 is day T1 and the last day row is day 1. Paying on day i finances T2 − i
            ' days, so earlier days carry more interest; in the example, day 1 gives 980 × 0.08 ×
            ' 29 / 360 ≈ 6.32. The discount is the same in every row.
            i = CInt(T1.Value)
            Do While i >= 1
                j = j + 1
                hi1 = Betrag.Value * Skonto.Value / 100         'Skontoertrag
                runden(hi1, 2)
                hi2 = (Betrag.Value - hi1) * (Zins.Value / 100) * (T2.Value - i) / 360    'Zinskosten
                runden(hi2, 2)
                hi3 = hi1 - hi2
                fg(j, 1) = i & ".Tag"
                fg(j, 2) = hi1
                fg(j, 3) = hi2
                fg(j, 4) = hi3
                i = i - 1
            Loop             'Speichert die Ergebnisse bis zum letzten Tag (T1)

            fg.Select(0, 1, 0, fg.Cols.Count - 1)
            For i = 1 To fg.Cols.Count - 1
                fg.Cols(i).Format = "##,#0.00"
            Next

            ' The old row count is the index of the first appended row, which stays empty as a
            ' spacer; the five summary rows follow. Example: T1 = 10 gives appended rows 11 to 16,
            ' with row 11 blank.
            j = fg.Rows.Count
            fg.Rows.Count = fg.Rows.Count + 6
            j = j + 1
            fg(j, 1) = "Rechnungsbetrag"
            fg(j, 2) = Betrag.Value
            j = j + 1
            fg(j, 1) = "Zahlungsziel ohne Skonto (Tage)"
            fg(j, 2) = T2.Value
            j = j + 1
            fg(j, 1) = "Zahlungsziel mit Skonto (Tage)"
            fg(j, 2) = T1.Value
            j = j + 1
            fg(j, 1) = "Skontosatz %"
            fg(j, 2) = Skonto.Value
            j = j + 1
            fg(j, 1) = "Bankzins %"
            fg(j, 2) = Zins.Value

            ' Only reached when the whole table was built. On an exception the results stay
            ' hidden.
            einblenden()
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    Private Sub ergebnisdarstellung()
    End Sub
    Private Sub Combo5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ergebnisdarstellung()
    End Sub
    ''' <summary>
    ''' The footer and header use Excel page-setup codes: &amp;L for the left section, &amp;R for
    ''' the right, &amp;D for the date, &amp;P for the page number and &amp;N for the page count.
    ''' Column 1 of fgVW toggles the parts: row 14 adds the document name, 15 the text in row 2, 13
    ''' the text in row 11, and 16 its own text. For the header, 17, 3, 18 and 19 do the same.
    ''' </summary>
    Private Sub ToolStripExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExcel.Click
        Try
            docname = "Skonto" & Programmname & "     " & Dateiname
            Fußzeile = ""
            If Convert.ToString(fgVW(14, 1)) <> "" Then Fußzeile = "&L" & docname
            If Convert.ToString(fgVW(15, 1)) <> "" Then Fußzeile = Fußzeile + Chr(13) + fgVW(2, 1)
            If Convert.ToString(fgVW(13, 1)) <> "" Then Fußzeile = Fußzeile + Chr(13) + fgVW(11, 1)
            If Convert.ToString(fgVW(16, 1)) <> "" Then Fußzeile = Fußzeile + Chr(13) + fgVW(16, 1)
            Fußzeile = Fußzeile + Chr(13) + Fußtext
            Fußzeile = Fußzeile + Chr(13) + "&D" + "&R" + "Seite: " + "&P" + "/" + "&N"
            Extra_Headline = ""
            ' A setting of "1" asks for an extra headline through ÜbSchrift before each export; an
            ' empty answer adds nothing.
            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then Extra_Headline = ÜbSchrift.Plus_Headline.Text
            End If
            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then Kopfzeile = "&L" & Extra_Headline
            If Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = "&L" + Kopfzeile + Chr(13) + fgVW(2, 1)
            If Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile = Kopfzeile & Chr(13) & docname
            If Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(13) + fgVW(18, 1)
            If Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(13) + fgVW(19, 1)

            Call ExcelExport1.Excel_Export(fg, Excel_Speicherort, False)

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same header and footer as the Excel export, but without page-setup codes and with
    ''' CR line breaks. It then tags rows and columns in UserData and hands fg to FlexPdfCreator.
    ''' </summary>
    Private Sub PDF_Export_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PDF_Export.Click
        Try

            docname = "Skonto" & Programmname & "     " & Dateiname
            Fußzeile = ""
            If Convert.ToString(fgVW(14, 1)) <> "" Then Fußzeile = docname
            If Convert.ToString(fgVW(15, 1)) <> "" Then Fußzeile = Fußzeile + Chr(13) + fgVW(2, 1)
            If Convert.ToString(fgVW(13, 1)) <> "" Then Fußzeile = Fußzeile + Chr(13) + fgVW(11, 1)
            If Convert.ToString(fgVW(16, 1)) <> "" Then Fußzeile = Fußzeile + Chr(13) + fgVW(16, 1)

            Fußzeile = Fußzeile + Chr(13) + Fußtext

            Extra_Headline = ""
            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then Extra_Headline = ÜbSchrift.Plus_Headline.Text
            End If
            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then Kopfzeile = Extra_Headline
            If Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(13) + fgVW(2, 1)
            If Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile = Kopfzeile & Chr(13) & docname
            If Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(13) + fgVW(18, 1)
            If Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(13) + fgVW(19, 1)

            fg.Rows.Fixed = 1
            fg.Select(0, 0, 0, 0)
            Dim rowmod As Integer = 40
            Dim colmod As Integer = fg.Cols.Count
            ' Starting at the first non-fixed row, rows whose index is a multiple of 40 get "*"
            ' and all others get Nothing. Example: 100 rows tag rows 40 and 80.
            For i As Integer = fg.Rows.Fixed To fg.Rows.Count - 1
                fg.Rows(i).UserData = IIf(i Mod rowmod = 0, "*", Nothing)
            Next
            For C As Integer = fg.Cols.Fixed To fg.Cols.Count - 1
                ' colmod equals the column count, so C Mod colmod is zero only for C = 0. Column 0
                ' gets "*" only if it lies in the loop range.
                fg.Cols(C).UserData = IIf(C Mod colmod = 0, "*", Nothing)
            Next
            Dim DocHandle As New FlexPdfCreator(Me.fg, Kopfzeile, Fußzeile, False)
            DocHandle.Save(0)

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Empty fields are set to 0 first. The checks then run in order: amount, full term T2,
    ''' discount term T1, and T1 &lt; T2. The first failure colours the field and the status line,
    ''' puts focus on that field and leaves with datok = False. A discount or interest rate of 0 is
    ''' accepted.
    ''' </summary>
    Private Sub datencheck()
        Try

            datok = False

            If Me.Betrag.Text = "" Then
                Me.Betrag.Value = 0
            End If
            If Me.Skonto.Text = "" Then
                Me.Skonto.Value = 0
            End If
            Try
                datok = False

                If Me.Betrag.Text = "" Then
                    Me.Betrag.Value = 0
                End If
                If Me.Zins.Text = "" Then
                    Me.Zins.Value = 0
                End If
                If Me.T1.Text = "" Then
                    Me.T1.Value = 0
                End If
                If Me.T2.Text = "" Then
                    Me.T2.Value = 0
                End If
                If Me.Skonto.Text = "" Then
                    Me.Skonto.Value = 0
                End If

                If Me.Betrag.Value = 0 Then
                    Me.TabA.SelectedIndex = 0
                    Me.TTs.BackColor = Color.FromArgb(255, 160, 122)
                    Me.TTs.Text = "Geben Sie den Rechnungsbetrag ein."
                    Me.Betrag.BackColor = Color.FromArgb(255, 160, 122)
                    Me.Betrag.Focus()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                    Me.Betrag.BackColor = Color.Empty
                    Me.TTs.BackColor = Color.Empty
                End If
                If Me.T2.Value = 0 Then
                    Me.TabA.SelectedIndex = 0
                    Me.TTs.BackColor = Color.FromArgb(255, 160, 122)
                    Me.TTs.Text = "Geben Sie das Zahlungsziel ein."
                    Me.T2.BackColor = Color.FromArgb(255, 160, 122)
                    Me.T2.Focus()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                    Me.T2.BackColor = Color.Empty
                    Me.TTs.BackColor = Color.Empty
                End If

                If Me.T1.Value = 0 Then
                    Me.TabA.SelectedIndex = 0
                    Me.TTs.BackColor = Color.FromArgb(255, 160, 122)
                    Me.TTs.Text = "Geben Sie das Zahlungsziel bei Skontoziehung ein."
                    Me.T1.BackColor = Color.FromArgb(255, 160, 122)
                    Me.T1.Focus()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                    Me.T1.BackColor = Color.Empty
                    Me.TTs.BackColor = Color.Empty
                End If
                ' T1 must be strictly smaller than T2, so T2 − T1 in Berechnen is positive. It
                ' appears as a divisor in the break-even rate.
                If Me.T1.Value >= Me.T2.Value Then
                    Me.TabA.SelectedIndex = 0
                    Me.TTs.BackColor = Color.FromArgb(255, 160, 122)
                    Me.TTs.Text = "Das Zahlungsziel bei Skontoziehung muss kleiner als das Zahlungsziel ohne Skontoziehung sein."
                    Me.T1.BackColor = Color.FromArgb(255, 160, 122)
                    Me.T1.Focus()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                Else
                    Me.T1.BackColor = Color.Empty
                    Me.TTs.BackColor = Color.Empty
                End If
                datok = True
                Me.TTs.BackColor = Color.Empty
                Me.TTs.Text = ""
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox("Fehler: " & ex.Message)
            End Try
            datok = True
            Me.TTs.BackColor = Color.Empty
            Me.TTs.Text = ""
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Hides the results and disables print, PDF and Excel, so output from stale inputs cannot be
    ''' produced. It also empties the result fields. Called on every edit, on open and new, and
    ''' before each calculation.
    ''' </summary>
    Private Sub Ausblenden()
        Try
            ErgBox.Visible = False
            p.Enabled = False
            DruckenToolStripMenuItem.Enabled = False
            PDF_Export.Enabled = False
            ToolStripExcel.Enabled = False

            Skontoertrag.Value = Nothing
            Zinskosten.Value = Nothing
            Skontovorteil.Value = Nothing
            Urteil.Value = Nothing
            ZinsSkontokosten.Value = Nothing
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Counterpart of Ausblenden; only Berechnen calls it, after the grid is complete.
    ''' </summary>
    Private Sub einblenden()
        Try
            ErgBox.Visible = True
            p.Enabled = True
            DruckenToolStripMenuItem.Enabled = True
            PDF_Export.Enabled = True
            ToolStripExcel.Enabled = True
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends End and Backspace to the focused control, which removes its last character rather than
    ''' restoring an earlier state.
    ''' </summary>
    Private Sub RückgängigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RückgängigToolStripMenuItem.Click
        SendKeys.Send("{end}")
        SendKeys.Send("{Backspace}")
    End Sub

    ''' <summary>
    ''' Home then Shift+End selects the whole line of the focused control, then Ctrl+X cuts it. Copy
    ''' and paste below use the same selection, so paste replaces the whole line.
    ''' </summary>
    Private Sub AusschneidenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusschneidenToolStripMenuItem.Click
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(X)")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(C)")
    End Sub

    Private Sub EinfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinfügenToolStripMenuItem.Click
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(V)")
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        ' Opens the help at this form's keyword, as F1 does.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpProvider1.GetHelpKeyword(Me))
    End Sub

    Private Sub p_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p.Click
        drucken()
    End Sub

    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click
        drucken()
    End Sub
    ''' <summary>
    ''' Like the exports, but lines are separated by LF. The footer ends with the short date, two
    ''' tabs and "Seite {0} / {1}", where PrintGrid fills in the page number and page count. Row
    ''' 13's text is appended on the same line with " - ".
    ''' </summary>
    Private Sub drucken()
        Try

            docname = "Skonto" & Programmname & "     " & Dateiname
            Fußzeile = ""
            If Convert.ToString(fgVW(14, 1)) <> "" Then Fußzeile = Fußzeile + Chr(10) + docname
            If Convert.ToString(fgVW(15, 1)) <> "" Then Fußzeile = Fußzeile + Chr(10) + fgVW(2, 1)
            If Convert.ToString(fgVW(13, 1)) <> "" Then Fußzeile = Fußzeile + " - " + fgVW(11, 1)
            If Convert.ToString(fgVW(16, 1)) <> "" Then Fußzeile = Fußzeile + Chr(10) + fgVW(16, 1)
            Fußzeile = Fußzeile + Chr(10) + Fußtext + Chr(10) + Format(DateTime.Now, "d") + Chr(9) + Chr(9) + "Seite {0} / {1}"

            Extra_Headline = ""
            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then Extra_Headline = ÜbSchrift.Plus_Headline.Text
            End If

            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then Kopfzeile = Extra_Headline
            If Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(10) + fgVW(2, 1)
            If Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile = Kopfzeile & Chr(10) & docname
            If Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(10) + fgVW(18, 1)
            If Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(10) + fgVW(19, 1)
            Kopfzeile = Kopfzeile & Chr(10)

            ' The preview window gets the document title and opens maximized.
            Dim spBox As Form = fg.PrintParameters.PrintPreviewDialog
            spBox.Text = "Skonto" & Programmname & "     " & Dateiname
            spBox.StartPosition = FormStartPosition.Manual
            spBox.WindowState = FormWindowState.Maximized

            ' Margins are in hundredths of an inch: half an inch on the left and 1.8 inches at the
            ' bottom, leaving room for the multi-line footer.
            With fg.PrintParameters.PrintDocument.DefaultPageSettings
                .Margins.Left = 50
                .Margins.Bottom = 180
                .Landscape = False
            End With

            fg.Select(0, 0, 0, 0)
            fg.PrintParameters.HeaderFont = New Font("Tahoma", 10)
            fg.PrintGrid("Skonto" & Programmname & "     " & Dateiname, CType(16, C1.Win.C1FlexGrid.PrintGridFlags), Kopfzeile, Fußzeile)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
End Class
