' Handles the form's edit menu, change tracking and saving. Focus handlers record a field's value
' on entry and compare it on exit; any difference sets datenänderung and calls ausblenden, and
' that flag is what Änderungscheck and the FormClosing handler test before offering to save.
' Saving writes the grid to a .ZSR file plus two companion files beside it: a second grid, and a
' random-access record file with the note, combo selections, a closing date and 24 values from
' fgVerr. speichern reuses Dateiname when it is set and otherwise falls back to speichernunter,
' which asks for a path; datok tells callers whether the save completed.
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports System.Drawing.Printing.PrinterSettings
Imports System.IO
Imports System.Text


Partial Public Class Zinsstaffel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keystrokes go to whichever control has focus, so this removes only the last character of the
    ''' current field rather than undoing the last edit.
    ''' </summary>
    Private Sub RückgängigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RückgängigToolStripMenuItem.Click
        SendKeys.Send("{end}")
        SendKeys.Send("{Backspace}")
    End Sub

    ''' <summary>
    ''' Cuts the whole content of the focused field, not just a selection, because Home and
    ''' Shift+End select everything first (+ is Shift and ^ is Ctrl in SendKeys syntax).
    ''' </summary>
    Private Sub AusschneidenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusschneidenToolStripMenuItem.Click
        SendKeys.Send("{home}") 'cursor an den Anfang vom Feld
        SendKeys.Send("+({end})") 'markieren bis zum Ende des Felds
        SendKeys.Send("^(X)")
    End Sub

    ''' <summary>
    ''' Copies the whole content of the focused field to the clipboard, using the same
    ''' select-all-then-shortcut sequence as the cut item.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        SendKeys.Send("{home}") 'cursor an den Anfang vom Feld
        SendKeys.Send("+({end})") 'markieren bis zum Ende des Felds
        SendKeys.Send("^(C)") 'inhalt kopieren
    End Sub

    ''' <summary>
    ''' Selecting the whole field before Ctrl+V makes the pasted text replace the field's entire
    ''' content instead of being inserted at the cursor.
    ''' </summary>
    Private Sub EinfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinfügenToolStripMenuItem.Click
        SendKeys.Send("{home}") 'cursor an den Anfang vom Feld
        SendKeys.Send("+({end})") 'markieren bis zum Ende des Felds
        SendKeys.Send("^(V)") 'einfügen
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        ' Opens the help at this form's keyword, as F1 does.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpProvider1.GetHelpKeyword(Me))
    End Sub

    ''' <summary>
    ''' For numeric fields where zero is allowed, an empty field is filled with 0 before comparing,
    ''' so CDbl never sees an empty string. Example: the field held "5" on entry (wertalt) and is
    ''' left empty, so it becomes 0, 5 &lt;&gt; 0, and the change is flagged. Text that is not a
    ''' number makes CDbl throw, and the message goes to TTs.
    ''' </summary>
    Private Sub TextBox_Leave_ZahlA(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delta.Leave, Delta2.Leave, Betrag.Leave, Guthaben_Zins2.Leave, Guthaben_Zins1.Leave, Kredit_Zins2.Leave, Kredit_Zins1.Leave, Kreditlinie.Leave, Guthabenlinie.Leave
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then tb.Text = 0
            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' For fields that must be at least 1, both empty text and exactly "0" become 1 before
    ''' comparing, so these fields are never left at zero or blank this way.
    ''' </summary>
    Private Sub TextBox_Leave_ZahlB(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stufen.Leave, Abstand.Leave, Ratzahl.Leave
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Or tb.Text = "0" Then tb.Text = 1
            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same check as the Leave handler for the same fields; a second pass still compares
    ''' against the entry value in wertalt, which only a new GotFocus resets.
    ''' </summary>
    Private Sub TextBox_lostfocus_ZahlA(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delta.LostFocus, Delta2.LostFocus, Betrag.LostFocus, Guthaben_Zins2.LostFocus, Guthaben_Zins1.LostFocus, Kredit_Zins2.LostFocus, Kredit_Zins1.LostFocus, Kreditlinie.LostFocus, Guthabenlinie.LostFocus
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then tb.Text = 0
            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as TextBox_Leave_ZahlB, applied again when the control loses focus.
    ''' </summary>
    Private Sub TextBox_lostfocus_ZahlB(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stufen.LostFocus, Abstand.LostFocus, Ratzahl.LostFocus
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Or tb.Text = "0" Then tb.Text = 1
            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Date fields are compared as text, not as numbers, so an empty field is allowed and no
    ''' conversion can fail here.
    ''' </summary>
    Private Sub TextBox_Leave_Datum(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Begdatum.Leave, Gültigkeits_Datum.Leave
        Try
            tb = CType(sender, TextBox)
            If wertalt <> tb.Text Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    Private Sub TextBox_lostfocus_Datum(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Begdatum.LostFocus, Gültigkeits_Datum.LostFocus
        Try
            tb = CType(sender, TextBox)
            ' A "0" typed into a date field is cleared to empty before comparing, so a lone zero
            ' is never kept as a date.
            If tb.Text = "0" Then tb.Text = ""
            If wertalt <> tb.Text Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Records the text on entry into wertalt; every numeric Leave and LostFocus handler compares
    ''' against this value to decide whether the user actually changed something.
    ''' </summary>
    Private Sub TextBox_gotfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delta.GotFocus, Delta2.GotFocus, Stufen.GotFocus, Abstand.GotFocus, Ratzahl.GotFocus, Betrag.GotFocus, Guthaben_Zins2.GotFocus, Guthaben_Zins1.GotFocus, Kredit_Zins2.GotFocus, Kredit_Zins1.GotFocus, Kreditlinie.GotFocus, Guthabenlinie.GotFocus
        tb = CType(sender, TextBox)
        wertalt = tb.Text
    End Sub

    ''' <summary>
    ''' Stores the selection index on entry so combo_leave can tell whether a different item was
    ''' chosen.
    ''' </summary>
    Private Sub combo_gotfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo5.GotFocus
        tk = CType(sender, ComboBox)
        comboindexalt = tk.SelectedIndex
    End Sub
    Private Sub combo_leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo5.Leave
        Try
            tk = CType(sender, ComboBox)
            If tk.SelectedIndex <> comboindexalt Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Stores the checked state on entry; checkbox_leave flags a change only if it differs on exit.
    ''' </summary>
    Private Sub checkbox_gotfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check1.GotFocus
        tc = CType(sender, CheckBox)
        checkindexalt = tc.Checked
    End Sub
    Private Sub checkbox_leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check1.Leave
        Try
            tc = CType(sender, CheckBox)
            If tc.Checked <> checkindexalt Then
                datenänderung = True
                ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Clicking a radio button always counts as a change, even when it was already selected,
    ''' because nothing is compared here.
    ''' </summary>
    Private Sub radiobutton_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.Click, rb1.Click
        datenänderung = True
    End Sub

    ''' <summary>
    ''' Moving focus to the toolbar first makes the current input control run its Leave and
    ''' LostFocus handlers, so datenänderung is up to date before it is tested.
    ''' </summary>
    Private Sub Änderungscheck()
        Try
            ToolStrip1.Focus()
            If datenänderung = True Then
                Dim antwort = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNo, "Speichern")
                If antwort = MsgBoxResult.No Then
                    ' Answering No discards the pending-change flag without saving, so later
                    ' checks do not ask again.
                    datenänderung = False
                Else
                    If antwort = MsgBoxResult.Yes Then
                        speichern()
                        ' speichern leaves datok False when the save dialog is cancelled or the
                        ' save fails; the form then stays open.
                        If datok = False Then Exit Sub
                        ' Clearing the flag before Close stops the FormClosing handler from asking
                        ' the same question a second time.
                        datenänderung = False
                        Me.Close()
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows check2 only when instalments or stages apply and the start date is the last day of a
    ''' month other than a 31st. Example: 30 April plus one day is 1 May, so the month changes and
    ''' the day is 30, and check2 is shown. For 31 January the day is 31, so it stays hidden.
    ''' </summary>
    Private Sub Monatsletzter()
        '----------------------------monatsletzter
        Try
            If Ratzahl.Value > 1 Or (check1.Checked = True And Stufen.Value > 1) Then
                'Prüfen ob letzter Tag im Monat
                Dim tag = CDate(Begdatum.Value).Day
                Dim monatA = DatePart("m", CDate(Begdatum.Value))
                Dim datumB = DateAdd("d", 1, CDate(Begdatum.Value))
                Dim monatB = DatePart("m", CDate(datumB))
                If monatA <> monatB And tag <> 31 Then
                    'letzter tag im Monat erkannt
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

    Private Sub ToolStripButtonSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSpeichern.Click
        speichern()

    End Sub
    Private Sub SpeichernUnterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem.Click
        speichern()
    End Sub
    Private Sub SpeichernUnterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem1.Click
        speichernunter()
    End Sub

    Private Sub speichernunter()
        Try
            ' Focusing the tab control ends editing in the current field, and selecting the first
            ' tab puts the form in a fixed state before saving.
            TabA.Focus()
            TabA.SelectedIndex = 0
            SaveFileDialog1.Filter = "(*.ZSR)|*.ZSR"
            If SaveFileDialog1.ShowDialog = DialogResult.OK Then
                '---------------------grid-Sturktur speichern----------------
                fg.SaveGrid(SaveFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                ' Remembering the chosen path lets later calls of speichern overwrite it without
                ' showing the dialog again.
                Dateiname = SaveFileDialog1.FileName
                '---------------------zusätzliche Dateien (Zinsen_, Notiz_ ..) speichern----------------
                Dim dateipfad As String = Path.GetDirectoryName(SaveFileDialog1.FileName)
                Dim dateiname_kurz As String = Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
                ' The companion files sit in the same folder, with a prefix and no extension. For
                ' Konto.ZSR they are Zinsstaffelrechner_Zins_Konto and
                ' Zinsstaffelrechner_Notiz_Konto.
                Dim dateipfad_zins = dateipfad & "\" & "Zinsstaffelrechner_Zins_" & dateiname_kurz
                Dim dateipfad_notiz = dateipfad & "\" & "Zinsstaffelrechner_Notiz_" & dateiname_kurz
                fgZins.SaveGrid(dateipfad_zins, FileFormatEnum.Binary, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                ' Closes file number 1 first in case it is still open, so FileOpen with the same
                ' number does not fail.
                FileClose(1)
                ' Random access with fixed record length Notizsatzlänge; each value goes into its
                ' own numbered record, and any value larger than one record cannot be written.
                FileOpen(1, dateipfad_notiz, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Notizsatzlänge)
                FilePutObject(1, Notiz.Value, 1)
                FilePutObject(1, Combo4.SelectedIndex, 2)
                FilePutObject(1, combo7.SelectedIndex, 3)
                'Zinsenabfrage
                Dim ia As Object
                ' Stores the closing date as text when it parses as a date; otherwise today's date
                ' is stored, so record 4 always holds some date.
                If IsDate(Zinsstaffel_Abfrage.Kontoschluss_Datum.Text) = True Then
                    ia = Zinsstaffel_Abfrage.Kontoschluss_Datum.Text
                Else
                    ia = Today
                End If
                FilePutObject(1, ia, 4)
                FilePutObject(1, combo9.SelectedIndex, 5)
                ' Records 6 to 29 hold rows 1 to 24 of the first column of fgVerr.
                For j = 1 To 24
                    FilePutObject(1, fgVerr.Item(j, 1), j + 5)
                Next
                FileClose(1)

                datenänderung = False
                Me.Text = "Zinsstaffelrechner " & Programmname & "     " & Dateiname
                TTs.Text = Dateiname
                datenänderung = False
                abbruch = False
                datok = True
            Else
                ' abbruch marks a cancelled dialog; datok is not touched here, so it keeps the
                ' False that speichern set before calling.
                abbruch = True
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    Private Sub speichern()
        Try
            ' Reset first so that any path that does not finish the save, including an exception
            ' or a cancelled dialog in speichernunter, reports failure to the callers.
            datok = False
            TabA.Focus()
            TabA.SelectedIndex = 0
            If Dateiname <> "" Then
                SaveFileDialog1.FileName = Dateiname
                fg.SaveGrid(SaveFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                '---------------------zusätzliche Dateien (Zinsen_, Notiz_ ..) speichern----------------
                Dim dateipfad As String = Path.GetDirectoryName(SaveFileDialog1.FileName)
                Dim dateiname_kurz As String = Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
                Dim dateipfad_zins = dateipfad & "\" & "Zinsstaffelrechner_Zins_" & dateiname_kurz
                Dim dateipfad_notiz = dateipfad & "\" & "Zinsstaffelrechner_Notiz_" & dateiname_kurz
                fgZins.SaveGrid(dateipfad_zins, FileFormatEnum.Binary, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                FileClose(1)
                ' The same records 1 to 29 as speichernunter writes.
                FileOpen(1, dateipfad_notiz, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Notizsatzlänge)
                FilePutObject(1, Notiz.Value, 1)
                FilePutObject(1, Combo4.SelectedIndex, 2)
                FilePutObject(1, combo7.SelectedIndex, 3)
                'Zinsenabfrage
                Dim ia As Object
                If IsDate(Zinsstaffel_Abfrage.Kontoschluss_Datum.Text) = True Then
                    ia = Zinsstaffel_Abfrage.Kontoschluss_Datum.Text
                Else
                    ia = Today
                End If
                FilePutObject(1, ia, 4)
                FilePutObject(1, combo9.SelectedIndex, 5)
                For j = 1 To 24
                    FilePutObject(1, fgVerr.Item(j, 1), j + 5)
                Next
                FileClose(1)
                datenänderung = False
                datok = True
            Else
                ' Without a known file name the dialog starts empty and the save goes through
                ' speichernunter, which also sets Dateiname for later saves.
                SaveFileDialog1.FileName = ""
                speichernunter()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub


    ''' <summary>
    ''' On Cancel the close is stopped; on No the changes are dropped; on Yes the form closes only
    ''' if speichern set datok to True, otherwise the close is cancelled so unsaved data stays on
    ''' screen.
    ''' </summary>
    Private Sub Zinsstaffel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If datenänderung = True Then
                Dim antwort = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNoCancel, "Speichern")
                If antwort = MsgBoxResult.Cancel Then
                    e.Cancel = True
                Else
                    If antwort = MsgBoxResult.No Then
                        datenänderung = False
                        Me.Close()
                    Else
                        If antwort = MsgBoxResult.Yes Then
                            speichern()
                            If datok = False Then e.Cancel = True : Exit Sub
                            datenänderung = False
                            Me.Close()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the first tab before loading a file.
    ''' </summary>
    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TabA.SelectedIndex = 0
        öffnen()
    End Sub

End Class
