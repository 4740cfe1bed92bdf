''' <summary>
''' Computes what a money amount is worth after inflation between two dates, and keeps the inputs in
''' .IRB files. Every field records its text at GotFocus in one shared slot, wertalt (comboindexalt
''' and checkindexalt for combo and check boxes). Its Leave or LostFocus handler compares against
''' that slot, sets the dirty flag datenänderung and hides the result panel through Ausblenden.
''' Berechnen_Click validates, calls Berechnung, shows the panel and fills the result grid fgG,
''' which printing, PDF and Excel export then read. New, open and close first run a save prompt and
''' then stop while datenänderung is still set. Saving and opening copy the inputs through fixed
''' cells of EG, which Eingabedaten and öffnen must address identically.
''' </summary>
Public Class Inflation
    ''' <summary>
    ''' Dirty flag: set by any edit handler, cleared by a completed save, by open, by leeren and by
    ''' answering No. Callers test it after Änderungscheck to decide whether to go on.
    ''' </summary>
    Dim datenänderung As Boolean
    Dim abbruch As Boolean = False
    ''' <summary>
    ''' Result of the last save or check: speichern and datencheck set it False on entry and True
    ''' only on success, so an exception or a cancelled dialog leaves it False.
    ''' </summary>
    Dim datok As Boolean = True
    ''' <summary>
    ''' Path of the current .IRB file. Empty means none yet, which makes speichern fall through to
    ''' the Save As dialog.
    ''' </summary>
    Dim Dateiname As String
    Dim inhalt As String
    Dim i, j, z As Integer
    Dim loctoParseExact As Date
    ''' <summary>
    ''' Day-month-year date patterns, with or without dots and with two- or four-digit years.
    ''' </summary>
    Dim zulässig As String() = {"ddMMyyyy", "ddMMyy", "dd.MM.yy", "dd.MM.yyyy", "d.M.yyyy", "d.M.yy", "dd.M.yyyy", "dd.M.yy", "d.MM.yyyy", "d.MM.yy"}
    ''' <summary>
    ''' Text of the focused field at the moment it got focus. One slot is enough because only one
    ''' field can hold focus at a time.
    ''' </summary>
    Dim wertalt As Object
    Dim comboindexalt As Object
    Dim checkindexalt As Object
    Dim tb As TextBox
    Dim tk As ComboBox
    Dim tc As CheckBox
    Dim Abstand As Integer
    'Effektivzinsberechnung
    Dim fgEff As New C1.Win.C1FlexGrid.C1FlexGrid
    Dim effektivzins,
   hi1, hi2, hi3, inflFAktor As Double
    ''' <summary>
    ''' Inflation-adjusted amount from Berechnung, shown in EV and in the third result sentence.
    ''' </summary>
    Dim BetragnachInflation As Double
    ''' <summary>
    ''' Day count between start and end date, used by Berechnung as the exponent numerator over a
    ''' 360-day year.
    ''' </summary>
    Dim tage As Integer
    ''' <summary>
    ''' Formula text "Faktor = (1 + rate/100)^years" built by Berechnung and shown in E5.
    ''' </summary>
    Dim DivText As String

    ''' <summary>
    ''' Leave handler for the two numeric fields. It compares numerically, so different spellings of
    ''' the same number are not counted as a change.
    ''' </summary>
    Private Sub TextBox_Leave_Zahl(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anfvermögen.Leave, Zins.Leave

        Try
            tb = sender
            ' An emptied field becomes 0, so CDbl below gets a number. Text that is not numeric
            ' makes CDbl throw, and the message goes to the status line.
            If tb.Text = "" Then tb.Text = 0
            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' LostFocus handler for the numeric fields and the note. Here wertalt and the text are
    ''' compared as strings, so "5" changed to "5,0" does count as an edit.
    ''' </summary>
    Private Sub TextBox_lostfocus_Zahl(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anfvermögen.LostFocus, Zins.LostFocus, Notiz.LostFocus
        Try
            tb = sender
            If tb.Text = "" Then tb.Text = 0
            ' The empty-to-0 step above also hits Notiz; this turns an emptied note back into an
            ' empty string.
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
    ''' Marks a date field dirty when its text differs from the text recorded at GotFocus.
    ''' </summary>
    Private Sub TextBox_Leave_Datum(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anfdatum.Leave, Enddatum.Leave
        Try
            tb = sender
            If wertalt <> tb.Text Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' This is also bound to Leave, so both date handlers run on every leave. A cleared date stays
    ''' empty here.
    ''' </summary>
    Private Sub TextBox_lostfocus_Datum(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anfdatum.Leave, Enddatum.Leave
        Try
            tb = sender
            ' A date field showing "0" is emptied before the comparison, so it is not stored as a
            ' value.
            If tb.Text = "0" Then tb.Text = ""
            If wertalt <> tb.Text Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    'Abbruchabfrage für TexBoxen - wird in GotFocus jedes Editfeldes aufgerufen: wertalt 

    Private Sub TextBox_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles Notiz.GotFocus, Anfdatum.GotFocus, Anfvermögen.GotFocus, Zins.GotFocus, Enddatum.GotFocus

        ' Records the starting text for the Leave and LostFocus handlers to compare against when
        ' focus moves on.
        tb = sender
        wertalt = tb.Text
    End Sub

    ''' <summary>
    ''' Saves the combo box's selected index at focus entry, for combo_leave.
    ''' </summary>
    Private Sub combo_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs)
        tk = sender
        comboindexalt = tk.SelectedIndex

    End Sub
    ''' <summary>
    ''' Marks the form dirty when the selected index differs from the one saved at focus entry.
    ''' </summary>
    Private Sub combo_leave(ByVal sender As Object, ByVal e As System.EventArgs)
        'Abbruchabfrage für ComboBoxen - wird in GotFocus jedes Editfeldes aufgerufen : comboindexalt
        Try

            tk = sender
            If tk.SelectedIndex <> comboindexalt Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message

        End Try
    End Sub
    ''' <summary>
    ''' Saves the check state at focus entry, for checkbox_leave.
    ''' </summary>
    Private Sub checkbox_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            tc = sender
            checkindexalt = tc.Checked
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Marks the form dirty when the check state changed while the box had focus.
    ''' </summary>
    Private Sub checkbox_leave(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            tc = sender
            If tc.Checked <> checkindexalt Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' KeyPreview is switched off on the notes tab (index 1). That way Enter in the multiline Notiz
    ''' inserts a line break instead of being turned into Tab by Inflation_KeyDown.
    ''' </summary>
    Private Sub tabA_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabA.Click
        Try
            KeyPreview = True
            If TabA.SelectedIndex = 1 Then KeyPreview = False
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message

        End Try
    End Sub
    ''' <summary>
    ''' Leaving a tab clears the status text and its warning colour, so messages do not carry over
    ''' to the next tab.
    ''' </summary>
    Private Sub tabA_change(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabA.Deselected
        TTs.Text = ""
        TTs.BackColor = Color.Empty
    End Sub

    ''' <summary>
    ''' Closing with unsaved edits offers Yes, No or Cancel. Cancel, or a failed or cancelled save,
    ''' sets e.Cancel and keeps the form open.
    ''' </summary>
    Private Sub Inflation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Moving focus away makes the focused field's Leave and LostFocus handlers run first,
            ' so a pending edit sets datenänderung before it is checked.
            ToolStrip1.Focus()
            If datenänderung = True Then
                Dim messageboxvbyesno As Object = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNoCancel, "Speichern")
                If messageboxvbyesno = MsgBoxResult.Cancel Then
                    e.Cancel = True
                ElseIf messageboxvbyesno = MsgBoxResult.No Then
                    ' The flag is cleared before the nested Close, so that Close passes the check
                    ' without asking again.
                    datenänderung = False
                    Me.Close()
                ElseIf messageboxvbyesno = MsgBoxResult.Yes Then
                    speichern()
                    ' speichern leaves datok False when its dialog is cancelled or an error is
                    ' caught, and the close is then refused.
                    If datok = False Then e.Cancel = True : Exit Sub
                    datenänderung = False
                    Me.Close()
                End If
            End If

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Save prompt used before New, Open and Exit. It returns nothing; callers read datenänderung
    ''' afterwards to see whether to continue.
    ''' </summary>
    Private Sub Änderungscheck()
        Try
            ' Same focus move as in FormClosing, so the last edit is seen before the prompt.
            ToolStrip1.Focus()
            If datenänderung = True Then
                ' Only Yes or No is offered. A save that fails or is cancelled leaves
                ' datenänderung set, and the callers then stop before leeren.
                Dim messageboxvbyesno As Object = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNo, "Speichern")
                If messageboxvbyesno = MsgBoxResult.No Then
                    datenänderung = False
                    Exit Sub
                ElseIf messageboxvbyesno = MsgBoxResult.Yes Then
                    speichern()
                    If datok = False Then Exit Sub
                    datenänderung = False
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a target file, writes the inputs and remembers the new path as Dateiname.
    ''' Cancelling the dialog sets abbruch and leaves datok and datenänderung unchanged.
    ''' </summary>
    Private Sub speichernunter()
        Try
            ' The inputs go into their EG cells before the dialog opens, so the grid is up to date
            ' whichever file is picked.
            Eingabedaten()
            SaveFileDialog1.Filter = "(*.IRB)|*.IRB"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' EG is written as a binary grid file. öffnen reads it back with the same format
                ' and flags.
                EG.SaveGrid(SaveFileDialog1.FileName, C1.Win.C1FlexGrid.FileFormatEnum.Binary, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                Dateiname = SaveFileDialog1.FileName
                Me.Text = "Inflationsentwertung" & Programmname & "     " & Dateiname
                TTs.Text = Dateiname
                datenänderung = False
                abbruch = False
                Dim path As String = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
                Dim basisname As String = System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
                datok = True
            Else
                abbruch = True

            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message

        End Try
    End Sub
    ''' <summary>
    ''' Writes to Dateiname if one is set. Otherwise it clears the dialog's file name and runs
    ''' speichernunter.
    ''' </summary>
    Private Sub speichern()
        Try
            ' Starts as failure, so an exception caught below or a cancelled Save As reports datok
            ' False to FormClosing and Änderungscheck.
            datok = False
            If Dateiname <> "" Then
                Eingabedaten()
                SaveFileDialog1.FileName = Dateiname
                EG.SaveGrid(SaveFileDialog1.FileName, C1.Win.C1FlexGrid.FileFormatEnum.Binary, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                datenänderung = False
                Dim path As String = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
                Dim basisname As String = System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
                Dim Datei_Verwaltung_Steuer As String = path & "\Ratenkredit_ZinsEA_" & basisname
                Dim Datei_Verwaltung_FgV As String = path & "\Ratenkredit_fgVEA_" & basisname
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
    ''' Copies the five inputs into column 2 of EG at rows 1, 2, 17, 20 and 30. öffnen reads the
    ''' same cells back, so both must change together.
    ''' </summary>
    Private Sub Eingabedaten()
        Try

            EG(1, 2) = Anfvermögen.Value
            EG(2, 2) = Anfdatum.Text
            EG(17, 2) = Zins.Value
            EG(20, 2) = Enddatum.Text
            EG(30, 2) = Notiz.Value

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick an .IRB file, checks its extension, loads it into EG and moves the stored
    ''' cells into the input controls.
    ''' </summary>
    Private Sub öffnen()

        Try
            ' KeyPreview is switched on again, since tabA_click turns it off while the notes tab
            ' is shown.
            KeyPreview = True
            OpenFileDialog1.Filter = "(*.IRB)|*.IRB"
            Dim dateityp As Object
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                dateityp = OpenFileDialog1.FileName
                ' Compares the last four characters; UCase makes the check case-insensitive.
                dateityp = Mid(dateityp, Len(dateityp) - 3, 4)
                ' A file name ending in anything else is refused with a coloured status message,
                ' and nothing is loaded.
                If UCase(dateityp) <> ".IRB" Then
                    TTs.Text = "Kein zulässiger Dateityp. Nur Dateien mit der Endung .IRB sind zulässig."
                    TTs.BackColor = Color.FromArgb(255, 160, 122)
                    Exit Sub
                Else
                    TTs.BackColor = Color.Empty
                    EG.LoadGrid(OpenFileDialog1.FileName, C1.Win.C1FlexGrid.FileFormatEnum.Binary, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                    Dateiname = OpenFileDialog1.FileName
                    Me.Text = "Inflationsentwertung" & Programmname & "     " & Dateiname
                    TTs.Text = Dateiname

                    TabA.SelectedIndex = 0
                    ' Fields are read back from the same EG cells Eingabedaten writes: rows 1, 2,
                    ' 17, 20 and 30 of column 2.
                    Anfvermögen.Value = EG(1, 2)
                    Anfdatum.Text = EG(2, 2)
                    Zins.Value = EG(17, 2)
                    Enddatum.Text = EG(20, 2)
                    Notiz.Value = EG(30, 2)
                    ' The controls now match the file, so the form counts as unchanged.
                    datenänderung = False

                    Dim path As String = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
                    Dim basisname As String = System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
                    'Bitmap Anzeigen
                    If Notiz.Text <> "" Then
                        ' Image 0 marks the notes tab when the loaded note has text; -1 removes
                        ' the mark.
                        TabA.TabPages.Item(1).ImageIndex = 0
                    Else
                        TabA.TabPages.Item(1).ImageIndex = -1
                    End If
                End If

            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
        ' Runs after the Try as well, so KeyPreview is back on even when loading fails.
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Resets the form to a new, unnamed calculation: amount and rate 0, both dates today, empty
    ''' note, results hidden.
    ''' </summary>
    Private Sub leeren()
        Try
            ' Focus goes to EG first, so the Leave handlers of the field being left run before its
            ' value is reset.
            EG.Focus()
            TabA.SelectedIndex = 0
            Ausblenden()
            Me.Text = "Inflationsentwertung" & Programmname
            datenänderung = False
            ' With no file name, the next speichern opens the Save As dialog.
            Dateiname = ""
            Anfvermögen.Value = 0
            Anfdatum.Value = Today
            Zins.Value = 0
            Enddatum.Value = Today
            Notiz.Value = ""
            Try
                ' Loaded in its own empty Try, so a missing or unreadable file does not stop the
                ' reset.
                fgV.LoadGrid(dateiVerwaltung_Steuern, C1.Win.C1FlexGrid.FileFormatEnum.TextComma, C1.Win.C1FlexGrid.FileFlags.AsDisplayed, System.Text.Encoding.Default)
            Catch
            End Try
            'Bitmap Anzeigen
            TabA.TabPages.Item(1).ImageIndex = -1
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Focus moves to EG first, so the edit in the current field is committed and flagged before
    ''' saving.
    ''' </summary>
    Private Sub ToolStripButtonSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSpeichern.Click
        EG.Focus()
        speichern()
    End Sub

    ''' <summary>
    ''' Calls speichern, so it writes straight to the current file when one is set and asks for a
    ''' name only otherwise.
    ''' </summary>
    Private Sub SpeichernUnterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem.Click
        speichern()
    End Sub

    Private Sub SpeichernUnterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem1.Click
        speichernunter()
    End Sub

    ''' <summary>
    ''' Open is skipped when Änderungscheck leaves unsaved edits in place.
    ''' </summary>
    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        Änderungscheck()
        If datenänderung = True Then Exit Sub
        öffnen()
        ' Results from before the load no longer match the new inputs, so the panel is hidden
        ' until the next calculation.
        Ausblenden()
    End Sub

    ''' <summary>
    ''' The toolbar New button resets the form only when no unsaved edits remain after
    ''' Änderungscheck.
    ''' </summary>
    Private Sub ToolStripButtonNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonNeu.Click
        Änderungscheck()
        If datenänderung = True Then Exit Sub
        leeren()
    End Sub

    ''' <summary>
    ''' Sets the help file beside the executable, resets the form, sets tooltips and picks their
    ''' timing from fgVW(12, 1).
    ''' </summary>
    Private Sub Inflation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.Default
            HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\Geldanlage.chm"
            Ausblenden()
            KeyPreview = True
            leeren()

            ToolTip1.SetToolTip(Anfvermögen, "Geldbetrag, der am ´Datum´ vorhanden ist.")
            ToolTip1.SetToolTip(Anfdatum, "Das Datum, an dem das Kapital vorhanden ist.")
            ToolTip1.SetToolTip(Zins, "Jährliche Inflationsrate in %")
            ToolTip1.SetToolTip(Enddatum, "Das Datum, für den der Geldbetrag mit der Inflationsrate umgerechnet wird." & Chr(13) & "Das Datum kann in der Zukunft liegen, aber auch in der Vergangenheit !")
            ToolTip1.SetToolTip(Zeitraum, "Anzahl Tage zwischen dem Anfangs- und Vergleichsdatum.")
            ToolTip1.SetToolTip(Divisor, "Der Multipliktor multipliziert mit dem Kapitalbetrag ergibt den Vergleichswert.")
            ToolTip1.SetToolTip(EV, "Vergleichswert:" & Chr(13) & "Siehe Erläuterung unten.")

            ' Empty is tested first, before the numeric comparisons. Empty and 0 give long display
            ' (32 s, shown after 0.5 s), 1 gives short display (5 s after 0.05 s), and 2 switches
            ' tooltips off. Any other value keeps the ToolTip defaults.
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
            leeren()
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Updates the marker image on the notes tab, index 0 when the note has text and -1 when it is
    ''' empty.
    ''' </summary>
    Private Sub Notiz_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Notiz.LostFocus
        Try
            'Bitmap Anzeigen
            If Notiz.Text <> "" Then
                TabA.TabPages.Item(1).ImageIndex = 0
            Else
                TabA.TabPages.Item(1).ImageIndex = -1
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' With KeyPreview on, Enter moves focus to the next control, as Tab does. Handled stops the
    ''' key from also reaching the control.
    ''' </summary>
    Private Sub Inflation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ProcessTabKey(True)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' The New menu item resets the form only when no unsaved edits remain after Änderungscheck.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        Änderungscheck()
        If datenänderung = True Then Exit Sub
        leeren()
    End Sub

    ''' <summary>
    ''' After Änderungscheck, Close still runs FormClosing. When a Yes-save failed, datenänderung is
    ''' still set and the three-way prompt comes up again.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Änderungscheck()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills defaults for empty inputs (amount 0, dates today, rate 10), computes, shows the panel
    ''' and writes the three result sentences, the formula, the day count, the factor and the value.
    ''' </summary>
    Private Sub Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Berechnen.Click

        TabA.SelectedIndex = 0
        ' Moving focus to the tab control first makes the Leave handlers of the field being edited
        ' run before its value is read.
        TabA.Focus()
        If Anfvermögen.Text = "" Then
            Anfvermögen.Value = 0
        End If
        If Not IsDate(Anfdatum.Value) Then
            Anfdatum.Value = Today
        End If
        If Not IsDate(Enddatum.Value) Then
            Enddatum.Value = Today
        End If
        If Zins.Text = "" Then
            Zins.Value = 10
        End If
        Berechnung()
        einblenden()
        E1.Text = "Ein Betrag von € " & Format(Anfvermögen.Value, "##,#0.00") & " am " & Anfdatum.Text
        E2.Text = "entspricht bei einer Inflationsrate von " & Format(Zins.Value, "##,#0.00000") & " %"
        E3.Text = "einem Wert von € " & Format(BetragnachInflation, "##,#0.00") & " am " & Enddatum.Text
        E5.Text = DivText
        Zeitraum.Value = tage
        ' The factor is shown as text with five decimals, for example 0.98039 for 2 % over 360
        ' days.
        Divisor.Value = Format(inflFAktor, "##,#0.00000")
        EV.Value = BetragnachInflation
        ergebnisdarstellung()


    End Sub

    ''' <summary>
    ''' Discounts the amount: factor = 1 / (1 + rate/100)^(tage/360), and the result is factor ×
    ''' amount. For example, rate 2 and tage 720 give 1.02^2 = 1.0404, factor ≈ 0.961169, and 1000
    ''' becomes ≈ 961.17.
    ''' </summary>
    Private Sub Berechnung()
        ' These locals hide the fields of the same name, so only hi1, inflFAktor and
        ' BetragnachInflation change state outside the method.
        Dim hi2, hi3 As Double
        ' tage is passed along with both dates, and its value after the call is the exponent's day
        ' count.
        ZinstagePANGV(Anfdatum.Value, Enddatum.Value, tage)
        ' Str writes the rate with a period and Val reads only a period, so the round trip gives a
        ' Double whatever the regional decimal separator is.
        hi1 = (1 + Val(Str(Zins.Value)) / 100) ^ (tage / 360)
        hi1 = 1 / hi1
        inflFAktor = hi1
        hi1 = hi1 * Anfvermögen.Value
        runden(hi1, 2)
        BetragnachInflation = hi1

        ' The years value for the formula text; for 540 days it is 1.5.
        hi3 = tage / 360
        hi2 = (1 + Zins.Value / 100) ^ (hi3)
        runden(hi2, 4)
        runden(hi3, 2)
        DivText = "Faktor = ( 1 + " & Zins.Text & "/100)^" & Str(hi3)

    End Sub
    ''' <summary>
    ''' Rebuilds fgG as a 12-row, 3-column sheet. Rows 1 to 7 hold label and value pairs, row 8
    ''' stays empty, and rows 9 to 11 hold E1 to E3 merged across both visible columns.
    ''' </summary>
    Private Sub ergebnisdarstellung()
        Try
            fgG.Styles.Normal.WordWrap = True
            ' Free merging together with per-row AllowMerging lets equal neighbouring cells in
            ' rows 9 to 11 join. Each range below writes the same sentence into both columns, so
            ' each sentence shows as one wide cell.
            fgG.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Free 'Zellen verbinden
            fgG.Rows(9).AllowMerging = True
            fgG.Rows(10).AllowMerging = True
            fgG.Rows(11).AllowMerging = True
            Dim CR As C1.Win.C1FlexGrid.CellRange
            CR = fgG.GetCellRange(9, 1, 9, 2)
            ' The row count is set before any cell is written, so cells up to row 11 exist.
            fgG.Rows.Count = 12
            fgG(1, 1) = "Kapital"
            fgG(1, 2) = Format(Anfvermögen.Value, "##,#0.00")
            fgG(2, 1) = "Datum"
            fgG(2, 2) = Anfdatum.Value
            fgG(3, 1) = "Inflationsrate"
            fgG(3, 2) = Zins.Text & " %"
            fgG(4, 1) = "Vergleichsdatum"
            fgG(4, 2) = Enddatum.Value
            fgG(5, 1) = "Zeitraum (Tage)"
            fgG(5, 2) = Zeitraum.Value
            fgG(6, 1) = "Multiplikator"
            fgG(6, 2) = Divisor.Value
            fgG(7, 1) = "Vergleichswert"
            fgG(7, 2) = Format(EV.Value, "##,#0.00")
            CR = fgG.GetCellRange(9, 1, 9, 2)
            CR.Data = E1.Text
            CR = fgG.GetCellRange(10, 1, 10, 2)
            CR.Data = E2.Text
            CR = fgG.GetCellRange(11, 1, 11, 2)
            CR.Data = E3.Text
            fgG.Cols.Count = 3
            ' Header row 0 and column 0 are collapsed to zero size, so only columns 1 (100 px) and
            ' 2 (160 px) show.
            fgG.Rows(0).Height = 0
            fgG.Cols(0).Width = 0
            fgG.Cols(1).Width = 100
            fgG.Cols(2).Width = 160
            fgG.Width = 285

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Redraws the result grid from the current control values.
    ''' </summary>
    Private Sub Combo5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ergebnisdarstellung()

    End Sub

    ''' <summary>
    ''' Builds footer and header text in Excel page-setup codes, where &amp;L and &amp;R start the
    ''' left and right sections, &amp;D is the date and &amp;P/&amp;N the page number and count. It
    ''' then hands fgG to Excel_Export.
    ''' </summary>
    Private Sub ToolStripExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExcel.Click
        Try
            docname = "Inflationsentwertung" & Programmname & "     " & Dateiname
            Fußzeile = ""
            ' Each optional footer part appears only when its fgVW switch cell is non-empty.
            ' Switches 15 and 13 add the text from fgVW rows 2 and 11.
            If Convert.ToString(fgVW(14, 1)) <> "" Then
                Fußzeile = "&L" & docname
            End If

            If Convert.ToString(fgVW(15, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(13) + fgVW(2, 1)
            End If
            If Convert.ToString(fgVW(13, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(13) + fgVW(11, 1)
            End If
            If Convert.ToString(fgVW(16, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(13) + fgVW(16, 1)
            End If
            Fußzeile = Fußzeile + Chr(13) + Fußtext
            Fußzeile = Fußzeile + Chr(13) + "&D" + "&R" + "Seite: " + "&P" + "/" + "&N"

            Extra_Headline = ""

            ' With switch 22 set to "1", the ÜbSchrift dialog asks for an extra headline, which
            ' leads the header.
            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then
                    Extra_Headline = (ÜbSchrift.Plus_Headline.Text)

                End If
            End If
            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then Kopfzeile = "&L" & Extra_Headline
            If Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = "&L" + Kopfzeile + Chr(13) + fgVW(2, 1)
            If Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile = Kopfzeile & Chr(13) & docname
            If Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(13) + fgVW(18, 1)
            If Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(13) + fgVW(19, 1)
            ' Typed rows are given to the export. Rows 2 and 4 hold the start and comparison
            ' dates.
            fgG.Rows(2).DataType = GetType(Date)
            fgG.Rows(4).DataType = GetType(Date)
            fgG.Rows(9).DataType = GetType(Date)

            Excel_Export(fgG, Excel_Speicherort, True)

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same header and footer assembly as the Excel export, but in plain text without page codes.
    ''' The result goes to FlexPdfCreator with fgG.
    ''' </summary>
    Private Sub PDF_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDF_Export.Click
        Try
            docname = "Inflationsentwertung" & Programmname & "     " & Dateiname
            Fußzeile = ""
            If Convert.ToString(fgVW(14, 1)) <> "" Then
                Fußzeile = docname
            End If

            If Convert.ToString(fgVW(15, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(13) + fgVW(2, 1)
            End If
            If Convert.ToString(fgVW(13, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(13) + fgVW(11, 1)
            End If
            If Convert.ToString(fgVW(16, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(13) + fgVW(16, 1)
            End If
            Fußzeile = Fußzeile + Chr(13) + Fußtext

            Extra_Headline = ""

            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then
                    Extra_Headline = (ÜbSchrift.Plus_Headline.Text)

                End If
            End If
            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then Kopfzeile = Extra_Headline
            If Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(13) + fgVW(2, 1)
            If Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile = Kopfzeile & Chr(13) & docname
            If Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(13) + fgVW(18, 1)
            If Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(13) + fgVW(19, 1)
            '''''Zebra-Druck festlegen
            fgG.Rows.Fixed = 1
            ' Selection is moved to the hidden corner cell so no visible cell shows highlighted in
            ' the output.
            fgG.Select(0, 0, 0, 0)
            Dim i, j, zebra As Integer
            ' A row gets "*" in UserData when its index is a multiple of 40, and a column when its
            ' index is a multiple of the column count. With 12 rows and 3 columns no index
            ' qualifies, so all stay Nothing.
            zebra = 40
            j = fgG.Cols.Count
            For i = fgG.Rows.Fixed To fgG.Rows.Count - 1
                fgG.Rows(i).UserData = IIf(i Mod zebra = 0, "*", Nothing)
            Next
            For i = fgG.Cols.Fixed To fgG.Cols.Count - 1
                fgG.Cols(i).UserData = IIf(i Mod j = 0, "*", Nothing)
            Next
            Dim FPC As New FlexPdfCreator(fgG, Kopfzeile, Fußzeile, False)
            FPC.Save(0)

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills empty amount and rate with 0, then requires the end date to come after the start date.
    ''' Spans of 100 or more years need an OK, and datok is True only when every step passes.
    ''' </summary>
    Private Sub datencheck()
        Try
            datok = False
            If Anfvermögen.Text = "" Then
                Anfvermögen.Value = 0
            End If
            If Zins.Text = "" Then
                Zins.Value = 0
            End If

            'Anfang und Endjahr müssen eine Differenz > 0 haben 
            If Enddatum.Value <= Anfdatum.Value Then
                ' On failure the general tab is brought up and the end date is marked and focused,
                ' so the user lands on the field to fix.
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = "Das Enddatum muss nach dem Datum für das Anfangsvermögen liegen."
                Enddatum.BackColor = Color.FromArgb(255, 160, 122)
                Enddatum.Focus()
                Exit Sub
            End If
            Enddatum.BackColor = Color.Empty
            TTs.BackColor = Color.Empty

            'Warnung bei großem Zeitbereich 
            Dim Differenz As Integer
            ' Counts calendar years only, so 31.12.1950 to 01.01.2050 already gives 100 and
            ' triggers the warning.
            Differenz = Year(Enddatum.Value) - Year(Anfdatum.Value)
            If Differenz >= 100 Then
                Dim er As Integer
                er = MsgBox("Warnung: Zwischen Anfangsdatum und Enddatum liegen " & Differenz & " Jahre. Die Berechnung ist zeitaufwendig. Wollen Sie weiterrechnen ?", MsgBoxStyle.OkCancel, "Berechnen ?")
                If er = MsgBoxResult.Cancel Then Exit Sub
            End If

            datok = True
            TTs.BackColor = Color.Empty
            TTs.Text = ""

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Hides the result panel and disables every output (print, PDF, Excel), so no result is shown
    ''' or exported for inputs changed after the last calculation.
    ''' </summary>
    Private Sub Ausblenden()
        ' Ergebnisanzeige ausblenden
        Try
            Ergbox.Visible = False
            p.Enabled = False
            DruckenToolStripMenuItem.Enabled = False
            PDF_Export.Enabled = False
            ToolStripExcel.Enabled = False
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Counterpart of Ausblenden, called only after Berechnung has filled the result values.
    ''' </summary>
    Private Sub einblenden()
        ' Ergebnisanzeige einblenden
        Try
            Ergbox.Visible = True
            p.Enabled = True
            DruckenToolStripMenuItem.Enabled = True
            PDF_Export.Enabled = True
            ToolStripExcel.Enabled = True
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sends End then Backspace to the focused control, which removes its last character.
    ''' </summary>
    Private Sub RückgängigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RückgängigToolStripMenuItem.Click
        SendKeys.Send("{end}")
        SendKeys.Send("{Backspace}")
    End Sub

    ''' <summary>
    ''' Selects the focused line from Home to Shift+End, then sends Ctrl+X.
    ''' </summary>
    Private Sub AusschneidenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusschneidenToolStripMenuItem.Click
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(X)")
    End Sub

    ''' <summary>
    ''' Selects the whole line of the focused control, then sends Ctrl+C to copy it.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(C)")
    End Sub

    ''' <summary>
    ''' Selects the whole line first, so Ctrl+V replaces the field's contents rather than inserting
    ''' into them.
    ''' </summary>
    Private Sub EinfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinfügenToolStripMenuItem.Click
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(V)")
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        ' Opens the help at this form's keyword, as F1 does.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpProvider1.GetHelpKeyword(Me))
    End Sub
    ''' <summary>
    ''' Prints the result grid through the same path as the print menu item.
    ''' </summary>
    Private Sub p_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p.Click
        drucken()
    End Sub
    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click
        drucken()
    End Sub
    ''' <summary>
    ''' Prints fgG through its print preview. Header and footer are built from the same fgVW
    ''' switches as the exports, with line feeds as line breaks.
    ''' </summary>
    Private Sub drucken()
        Try
            docname = "Inflationsentwertung" & Programmname & "     " & Dateiname
            Fußzeile = ""
            If Convert.ToString(fgVW(14, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(10) + docname
            End If

            If Convert.ToString(fgVW(15, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(10) + fgVW(2, 1)
            End If
            If Convert.ToString(fgVW(13, 1)) <> "" Then
                Fußzeile = Fußzeile + " - " + fgVW(11, 1)
            End If
            If Convert.ToString(fgVW(16, 1)) <> "" Then
                Fußzeile = Fußzeile + Chr(10) + fgVW(16, 1)
            End If
            ' The two tabs move the page text to the footer's right section, and PrintGrid
            ' replaces {0} and {1} with the page number and page count.
            Fußzeile = Fußzeile + Chr(10) + Fußtext + Chr(10) + Format(Date.Now, "d") + Chr(9) + Chr(9) + "Seite {0} / {1}"

            'Additional Header
            Extra_Headline = ""

            ' A "1" in switch 22 opens ÜbSchrift for an optional extra first header line.
            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then
                    Extra_Headline = (ÜbSchrift.Plus_Headline.Text)

                End If
            End If
            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then Kopfzeile = Extra_Headline
            If Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(10) + fgVW(2, 1)
            If Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile = Kopfzeile & Chr(10) & docname
            If Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(10) + fgVW(18, 1)
            If Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + Chr(10) + fgVW(19, 1)
            Kopfzeile = Kopfzeile & Chr(10)

            Dim pp As Form
            pp = fgG.PrintParameters.PrintPreviewDialog
            pp.Text = "Inflationsentwertung" & Programmname & "     " & Dateiname
            pp.StartPosition = FormStartPosition.Manual
            pp.WindowState = FormWindowState.Maximized

            Dim pd As System.Drawing.Printing.PrintDocument
            pd = fgG.PrintParameters.PrintDocument
            ' Margins are in hundredths of an inch: half an inch on the left and 1.8 inches at the
            ' bottom, room for the multi-line footer.
            With pd.DefaultPageSettings
                .Margins.Left = 50
                .Margins.Bottom = 180
                .Landscape = False
            End With

            ' The corner cell is selected so no visible cell prints highlighted.
            fgG.Select(0, 0, 0, 0)
            fgG.PrintParameters.HeaderFont = New Font("Tahoma", 10)

            fgG.PrintGrid("Inflationsentwertung" & Programmname & "     " & Dateiname, CType(16, C1.Win.C1FlexGrid.PrintGridFlags), Kopfzeile, Fußzeile)

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)

        End Try
    End Sub

End Class
