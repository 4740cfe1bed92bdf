' Tracks whether the user has changed any input since the last save, and handles saving, opening
' and resetting the data as .AER files. Each watched field stores its value in wertalt,
' comboindexalt or checkindexalt when it gains focus. Its Leave or LostFocus handler compares the
' current value against that snapshot, and on a difference sets datenänderung and calls
' ausblenden. speichern and speichernunter write through fg.SaveGrid and report success in datok,
' which Änderungscheck and the FormClosing handler read to decide whether leaving may go on.
' öffnen resets the inputs with leeren before loading, and the edit menu items do cut, copy and
' paste by sending keystrokes.
Partial Public Class Allround_Effektivzinsrechner
    Inherits System.Windows.Forms.Form

#Region "Form1 Treiber für Menueleiste Copy/Einfügen "
    ''' <summary>
    ''' Sends End then Backspace to the control with keyboard focus, so this removes the last
    ''' character of that field's text rather than restoring an earlier value.
    ''' </summary>
    Private Sub RückgängigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RückgängigToolStripMenuItem.Click
        System.Windows.Forms.SendKeys.Send("{end}")
        System.Windows.Forms.SendKeys.Send("{Backspace}")
    End Sub

    ''' <summary>
    ''' Home followed by Shift+End selects the whole line of the focused field, so Ctrl+X cuts all
    ''' of it, not just an existing selection.
    ''' </summary>
    Private Sub AusschneidenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusschneidenToolStripMenuItem.Click
        System.Windows.Forms.SendKeys.Send("{home}")
        System.Windows.Forms.SendKeys.Send("+({end})")
        System.Windows.Forms.SendKeys.Send("^(X)")
    End Sub

    ''' <summary>
    ''' Uses the same Home, Shift+End selection as the cut item, then Ctrl+C copies the full field
    ''' contents.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        System.Windows.Forms.SendKeys.Send("{home}")
        System.Windows.Forms.SendKeys.Send("+({end})")
        System.Windows.Forms.SendKeys.Send("^(C)")
    End Sub

    ''' <summary>
    ''' Selecting the whole field first makes the pasted clipboard text replace its entire contents
    ''' instead of being inserted at the caret.
    ''' </summary>
    Private Sub EinfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinfügenToolStripMenuItem.Click
        System.Windows.Forms.SendKeys.Send("{home}")
        System.Windows.Forms.SendKeys.Send("+({end})")
        System.Windows.Forms.SendKeys.Send("^(V)")
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        ' Opens the help at this form's keyword, as F1 does.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpProvider1.GetHelpKeyword(Me))
    End Sub
#End Region

#Region "Procedure Textbox verliert Focus"

#Region "Ereignis für Textboxen mit Zahlenwerten verlässt das Feld"
#Region "Zahlwert A Textboxen "
    ''' <summary>
    ''' Handles the amount and delta fields, where an empty entry counts as 0; the LostFocus handler
    ''' below repeats the same check, which gives the same result because both only compare and set
    ''' the flag.
    ''' </summary>
    Private Sub TextBox_Leave_ZahlA(ByVal sender As Object, ByVal e As System.EventArgs) Handles Betrag.Leave, Delta.Leave, Delta2.Leave
        Try
            tb = sender
            ' Writing 0 before the comparison keeps CDbl from failing on an empty string; if
            ' wertalt was "0", clearing the field counts as no change.
            If tb.Text = "" Then
                tb.Text = 0
            End If

            ' Compares the values as numbers in the current culture, so retyping the same value in
            ' another form, such as "5" and "5,0" under German settings, is not flagged.
            ' Non-numeric text or an empty snapshot throws here, and the message goes to TTs
            ' without flagging a change.
            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
#End Region

#Region "Zahlwert B"
    ''' <summary>
    ''' Count and interval fields may not be empty or 0, and both cases are replaced with 1 before
    ''' comparing. Example: if the user clears a Ratzahl of 1, it becomes 1 again, CDbl gives 1 = 1,
    ''' and no change is recorded.
    ''' </summary>
    Private Sub TextBox_Leave_ZahlB(ByVal sender As Object, ByVal e As System.EventArgs) Handles Abstand.Leave, Ratzahl.Leave, Stufen.Leave
        Try
            tb = sender

            If tb.Text = "" Or tb.Text = "0" Then
                tb.Text = 1
            End If


            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
#End Region

#End Region

#Region "Ereignis für Textboxen mit Zahlenwerten verliert den Focus"
#Region "Zahlwert A"
    ''' <summary>
    ''' Applies the same rule as TextBox_Leave_ZahlA, attached to LostFocus of the same three
    ''' controls; a second run sees the already corrected text and reaches the same outcome.
    ''' </summary>
    Private Sub TextBox_lostfocus_ZahlA(ByVal sender As Object, ByVal e As System.EventArgs) Handles Betrag.LostFocus, Delta.LostFocus, Delta2.LostFocus
        Try
            tb = sender
            If tb.Text = "" Then
                tb.Text = 0
            End If

            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
#End Region

#Region "Zahlenwert B"
    ''' <summary>
    ''' Same rule as the ZahlB Leave handler; Ratzahl and Stufen LostFocus also trigger monatsende,
    ''' which re-evaluates whether check2 is shown.
    ''' </summary>
    Private Sub TextBox_lostfocus_ZahlB(ByVal sender As Object, ByVal e As System.EventArgs) Handles Abstand.LostFocus, Ratzahl.LostFocus, Stufen.LostFocus
        Try
            tb = sender
            If tb.Text = "" Or tb.Text = "0" Then
                tb.Text = 1
            End If


            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
#End Region
#End Region


#Region "Ereignis für Textboxen mit Datumswert verliert den Focus"
#Region "Datum verlassen"
    ''' <summary>
    ''' Compares the date as text without conversion, so any change in the displayed text counts as
    ''' a change.
    ''' </summary>
    Private Sub TextBox_Leave_Datum(ByVal sender As Object, ByVal e As System.EventArgs) Handles Begdatum.Leave
        Try
            tb = sender
            If wertalt <> tb.Text Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

#End Region

#Region "Datum"
    Private Sub TextBox_lostfocus_Datum(ByVal sender As Object, ByVal e As System.EventArgs) Handles Begdatum.LostFocus
        Try
            tb = sender
            ' On LostFocus, a text of exactly "0" is cleared to an empty field before comparing,
            ' while the Leave handler compares the text as it is.
            If tb.Text = "0" Then tb.Text = ""

            If wertalt <> tb.Text Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
#End Region
#End Region

#Region "Ereignis für alle Textboxen gotfocus"
    ''' <summary>
    ''' Takes the snapshot read by all the numeric and date handlers; wertalt is a single field, so
    ''' only the most recently focused control's old value is kept.
    ''' </summary>
    Private Sub TextBox_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Delta.GotFocus, Delta2.GotFocus, Abstand.GotFocus, Ratzahl.GotFocus, Betrag.GotFocus, Begdatum.GotFocus, Stufen.GotFocus
        tb = sender
        wertalt = tb.Text


    End Sub
#End Region

#Region "Ereignisse bei Comboboxen rechnen"

#Region "Combobox gotfocus merkt sich den alten Index"
    ''' <summary>
    ''' Stores Combo5's index in comboindexalt so combo_leave can detect a new selection.
    ''' </summary>
    Private Sub combo_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo5.GotFocus
        tk = sender
        comboindexalt = tk.SelectedIndex

    End Sub
#End Region

#Region "Bei Combobox Verlust des Focus Änderung prüfen"
    ''' <summary>
    ''' Any index different from the snapshot counts as a change, including -1 when nothing is
    ''' selected.
    ''' </summary>
    Private Sub combo_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo5.Leave

        Try
            tk = sender
            If tk.SelectedIndex <> comboindexalt Then
                datenänderung = True

                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
#End Region

#End Region

#Region "Ereignise bei Checkboxen rechnen CheckBox1"

#Region "Checkbox gotfocus merkt sich den alten Zustand"
    ''' <summary>
    ''' Stores check1's state at focus time in checkindexalt; toggling twice before leaving restores
    ''' it and records no change.
    ''' </summary>
    Private Sub checkbox_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles check1.GotFocus
        tc = sender
        checkindexalt = tc.Checked


    End Sub
#End Region

#Region "Bei Checkbox Verlust des Focus Änderung prüfen"
    Private Sub checkbox_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles check1.Leave

        Try
            tc = sender
            If tc.Checked <> checkindexalt Then
                datenänderung = True

                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
#End Region

#End Region

#End Region

#Region "Änderungscheck"
    ''' <summary>
    ''' Asks whether to save pending changes. Answering No only clears the flag; Yes saves and
    ''' closes the form once the save succeeded.
    ''' </summary>
    Private Sub Änderungscheck()
        Try
            ' Moving focus to the tool strip first makes the current field's Leave and LostFocus
            ' handlers run, so an edit still in progress is counted in datenänderung before the
            ' flag is read.
            ToolStrip1.Focus()
            If datenänderung = True Then
                Dim response
                response = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNo, "Speichern")
                If response = vbNo Then
                    datenänderung = False
                    Exit Sub
                ElseIf response = vbYes Then
                    speichern()
                    ' datok is still False when the save dialog was cancelled or saving threw, so
                    ' the form stays open and the change flag stays set.
                    If datok = False Then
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
#End Region

#Region "Datum auf letzten Tag im Monat oder zum Monatsanfang springen (check2)"

#Region "Monatsende automatik toggeln über Checkbox check2"
    ''' <summary>
    ''' Runs on check2 clicks and after Ratzahl or Stufen lose focus, so check2's visibility follows
    ''' the count fields.
    ''' </summary>
    Private Sub monatsende(ByVal sender As Object, ByVal e As System.EventArgs) Handles check2.Click, Ratzahl.LostFocus, Stufen.LostFocus
        Monatsletzter()


    End Sub
#End Region

#Region "Monatsende ausführen"
    Private Sub Monatsletzter()
        Try
            ' Either more than one payment, or steps enabled through check1 with more than one
            ' step; in every other case check2 is hidden.
            If Ratzahl.Value > 1 Or (check1.Checked And Stufen.Value > 1) Then

                ' Adding one day changes the month only on a month's last day, and the 31 test
                ' then excludes 31-day months. Example: on day 30 of a 30-day month, the next day
                ' falls in the next month and 30 ≠ 31, so check2 appears; on day 31 it is hidden;
                ' on day 15 the months match and it is hidden.
                If DatePart("m", Begdatum.Value) <> DatePart("m", DateAdd("d", 1, Begdatum.Value)) And DatePart("d", Begdatum.Value) <> 31 Then
                    check2.Visible = True
                Else
                    check2.Visible = False
                End If
            Else
                check2.Visible = False

            End If

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
#End Region

#End Region

#Region "Speichern mit Toolstrip"
    Private Sub ToolStripButtonSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSpeichern.Click
        speichern()

    End Sub
#End Region

#Region "Speichern über Menueleiste"
    Private Sub SpeichernUnterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem.Click
        speichern()
    End Sub
#End Region


#Region "Menue-Datei-Speichern unter"
    Private Sub SpeichernUnterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem1.Click
        speichernunter()

    End Sub
#End Region

#Region "Speichernunter"
    ''' <summary>
    ''' Prompts for a file name, writes the data there, and makes that name the current file for
    ''' later plain saves.
    ''' </summary>
    Private Sub speichernunter()
        Try

            SaveFileDialog1.Filter = "(*.AER)|*.AER"
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' Writes the file with SaveGrid in Excel format, cells as displayed; öffnen reads
                ' it back with the same flags, so the two calls must stay matched.
                fg.SaveGrid(SaveFileDialog1.FileName, C1.Win.C1FlexGrid.FileFormatEnum.Excel, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                Dateiname = SaveFileDialog1.FileName
                Me.Text = "Allround - Effektivzins- / Kapitalrechner " & Programmname & "     " & Dateiname
                TTs.Text = Dateiname
                datenänderung = False
                abbruch = False
                datok = True
            Else
                ' Cancelling leaves datok untouched, so callers going through speichern still see
                ' the False it set first.
                abbruch = True
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message


        End Try
    End Sub
#End Region

#Region "Speichern"
    ''' <summary>
    ''' Saves to the current file name when one is known, otherwise falls back to speichernunter;
    ''' callers read datok afterwards to learn whether anything was written.
    ''' </summary>
    Private Sub speichern()
        Try

            'TESTEN OB DATEINAME BEKANNT 

            datok = False
            ' leeren with Projekt True empties Dateiname, so after such a reset the next save goes
            ' through the dialog.
            If Dateiname <> "" Then

                SaveFileDialog1.FileName = Dateiname
                fg.SaveGrid(SaveFileDialog1.FileName, C1.Win.C1FlexGrid.FileFormatEnum.Excel, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                datenänderung = False
                datok = True
            Else : SaveFileDialog1.FileName = ""
                speichernunter()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message


        End Try

    End Sub
#End Region


#Region "Öffnen"
    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        öffnen()
    End Sub
#End Region

#Region "öffnen"
    ''' <summary>
    ''' Loads a .AER file after clearing the inputs, then hides the result panels and disables the
    ''' export and print items.
    ''' </summary>
    Private Sub öffnen()
        Try
            KeyPreview = True
            OpenFileDialog1.Filter = "(*.AER)|*.AER"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim erg As Object = OpenFileDialog1.FileName

                ' Takes the last four characters of the chosen path; for "Kredit.aer" that is
                ' ".aer", which UCase turns into ".AER", so the file is accepted.
                erg = Mid(erg, Len(erg) - 3, 4)

                If UCase(erg) <> ".AER" Then
                    TTs.Text = "Kein zulässiger Dateityp. Nur Dateien mit der Endung .AER sind zulässig."
                    TTs.BackColor = Color.FromArgb(255, 160, 122)
                    Exit Sub
                Else
                    TTs.BackColor = Color.Empty
                    ' leeren with its default Projekt True also clears Dateiname and
                    ' datenänderung, so the loaded file starts without pending changes and its
                    ' name is set right after loading.
                    leeren()

                    fg.LoadGrid(OpenFileDialog1.FileName, C1.Win.C1FlexGrid.FileFormatEnum.Excel, C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                    Dateiname = OpenFileDialog1.FileName
                    Me.Text = "Allround - Effektivzins- / Kapitalrechner " & Programmname & "     " & Dateiname
                    TTs.Text = Dateiname

                    Grid_Format()
                    GroupBox4.Visible = False
                    GroupBox4.Visible = False
                    Bew_Bearbeiten = False
                    Button2.Text = "Hinzufügen"
                    GroupBoxE.Visible = False
                    GroupBox4.Visible = False
                    PDF_Export.Enabled = False
                    ToolStripExcel.Enabled = False
                    p.Enabled = False
                    DruckenToolStripMenuItem.Enabled = False
                    fg.Select(0, 0, 0, 0)
                    fg.Row = 1
                End If


            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message

        End Try
        ' These lines run after a successful load, a cancelled dialog or a caught error, but not
        ' after the wrong-extension Exit Sub, which leaves the method from inside the Try.
        GroupBoxE.Visible = False
        GroupBox4.Visible = False
        PDF_Export.Enabled = False
        ToolStripExcel.Enabled = False
        p.Enabled = False
        DruckenToolStripMenuItem.Enabled = False
        KeyPreview = True

    End Sub
#End Region

#Region "leeren"
    ''' <summary>
    ''' Restores every input to its default; with Projekt True it also starts a new project without
    ''' a file name.
    ''' </summary>
    Private Sub leeren(Optional ByVal Projekt As Boolean = True)
        Try

            ' Defaults match the leave-handler rules: 0 for Betrag and Delta fields, 1 for
            ' Ratzahl, Abstand and Stufen. With Projekt False (after a series is added, changed or
            ' deleted) only the input fields are reset: file name and unsaved state stay.
            ausblenden()
            check2.Visible = False
            ' In a single-line If, all three colon-separated statements depend on Projekt, so with
            ' False neither datenänderung nor Dateiname is touched.
            If Projekt Then Me.Text = "Allround Effektivzins-/Kapitalrechner " & Programmname : datenänderung = False : Dateiname = ""
            Begdatum.Value = Today
            Betrag.Value = 0
            Beschreibung.Value = ""
            Ratzahl.Value = 1
            Abstand.Value = 1
            Combo5.SelectedIndex = 0
            check1.Checked = False
            check1_Ausblenden()
            Stufen.Value = 1
            Delta.Value = 0
            Delta2.Value = 0
            Button5.Enabled = False
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)

        End Try
        ' Placed after the Try so the panels are hidden and export and printing are disabled even
        ' when a reset step throws.
        GroupBoxE.Visible = False
        GroupBox4.Visible = False
        PDF_Export.Enabled = False
        ToolStripExcel.Enabled = False
        p.Enabled = False
        DruckenToolStripMenuItem.Enabled = False
    End Sub
#End Region

#Region "Änderungscheck Close Side + Close Program"


#Region "Änderungscheck vor Close Side"
    ''' <summary>
    ''' Offers to save pending changes before the form closes; Cancel, or a save that did not
    ''' complete, keeps the form open through e.Cancel.
    ''' </summary>
    Private Sub Allround_Effektivzinsrechner_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Same focus move as in Änderungscheck, so the field being edited reports its change
            ' before the flag is read.
            ToolStrip1.Focus()
            If datenänderung = True Then
                Dim response
                response = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNoCancel, "Speichern")
                If response = vbCancel Then
                    e.Cancel = True
                    Exit Sub
                ElseIf response = vbNo Then
                    datenänderung = False
                    Me.Close()
                ElseIf response = vbYes Then
                    speichern()
                    ' datok is False when the save dialog was cancelled or SaveGrid failed, and
                    ' closing is then refused so the unsaved data stays available.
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
#End Region
#End Region

#Region "Dim Variablen"
#End Region
End Class
