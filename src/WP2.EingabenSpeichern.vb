' Tracks whether the user has changed any input on the WP2 form and saves the inputs to files. The
' GotFocus handlers store the focused control's current value in a shared field (wertalt,
' comboindexalt or checkindexalt), and the matching Leave or LostFocus handlers compare against
' it, setting datenänderung and calling Ausblenden on a difference. FormClosing and Änderungscheck
' read datenänderung to offer saving. speichern writes to the current Dateiname or falls back to
' speichernunter, and both first call Eingabedaten to copy the inputs into column 2 of grid EG;
' datok tells the closing logic whether saving succeeded.
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.C1Pdf

Partial Public Class WP2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Compares a numeric field with the text it had on GotFocus, as numbers, so "5" and "5,0"
    ''' count as unchanged; a non-numeric text in either value makes CDbl throw, and the catch only
    ''' shows the message in TTs.
    ''' </summary>
    Private Sub TextBox_Leave_Zahl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zins.Leave, Fixkosten.Leave, Verwaltungskosten.Leave _
        , Agio.Leave, Anzahl.Leave, Delta2.Leave, Delta.Leave, Betrag.Leave, Einmalzahlung.Leave _
        , AK.Leave, T_Satz.Leave, Wert_Proz.Leave, FondsJahre.Leave
		Try
			tb = CType(sender, TextBox)
			' An emptied field becomes "0" so that the CDbl conversion below has a number to
			' parse.
			If tb.Text = "" Then tb.Text = 0
			If CDbl(wertalt) <> CDbl(tb.Text) Then
				datenänderung = True
				Ausblenden()
			End If
		Catch ex As Exception
			TTs.Text = "Fehler: " + ex.Message
		End Try
    End Sub
    ''' <summary>
    ''' Runs after Leave for the same fields, plus Notiz; setting the flag a second time changes
    ''' nothing.
    ''' </summary>
    Private Sub TextBox_lostfocus_Zahl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Notiz.LostFocus, FondsJahre.LostFocus _
      , Zins.LostFocus, Fixkosten.LostFocus, Verwaltungskosten.LostFocus _
      , Agio.LostFocus, Anzahl.LostFocus, Delta2.LostFocus, Delta.LostFocus, Betrag.LostFocus _
      , Einmalzahlung.LostFocus, AK.LostFocus, T_Satz.LostFocus, Wert_Proz.LostFocus
		Try
			tb = CType(sender, TextBox)
			If tb.Text = "" Then tb.Text = 0
			' Line above also turns an empty Notiz into "0"; this undoes it, since Notiz holds
			' free text rather than a number.
			If Notiz.Text = "0" Then Notiz.Text = ""
			' Notiz is compared as a string, because CDbl would throw on ordinary text.
			If tb Is Notiz Then
				If wertalt <> tb.Text Then datenänderung = True : Ausblenden()
			ElseIf CDbl(wertalt) <> CDbl(tb.Text) Then
				datenänderung = True : Ausblenden()
			End If
		Catch ex As Exception
			TTs.Text = "Fehler: " + ex.Message
		End Try
    End Sub

    ''' <summary>
    ''' Date fields are compared as plain strings, so retyping the same date in another form such as
    ''' "1.1.2020" versus "01.01.2020" counts as a change.
    ''' </summary>
    Private Sub TextBox_Leave_Datum(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ratdatum1.Leave, Einmaldatum.Leave, Kursdatum.Leave, Enddatum.Leave
        Try
            tb = CType(sender, TextBox)
            If wertalt <> tb.Text Then datenänderung = True : Ausblenden()
        Catch ex As Exception
            TTs.Text = "Fehler: " + ex.Message
        End Try
    End Sub

    Private Sub TextBox_lostfocus_Datum(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ratdatum1.LostFocus, Einmaldatum.LostFocus, Kursdatum.LostFocus, Enddatum.LostFocus
        Try
            tb = CType(sender, TextBox)
            ' A "0" is cleared so a date field left blank is stored as empty text.
            If tb.Text = "0" Then tb.Text = ""
            If wertalt <> tb.Text Then datenänderung = True : Ausblenden()
        Catch ex As Exception
            TTs.Text = "Fehler: " + ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' T_Satz also fires the general numeric LostFocus handler; this one caps the value at 100, so
    ''' an entry of 120 becomes 100.
    ''' </summary>
    Private Sub TextBox_lostfocus_Prozente1(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles T_Satz.LostFocus
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then tb.Text = 0
            If Len(tb.Text > 0) Then If tb.Text > 100 Then tb.Text = 100
            If wertalt <> tb.Text Then datenänderung = True : Ausblenden()
        Catch ex As Exception
            MsgBox("Fehler: " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Agio values above 25 are reset to 0 instead of being capped, so 30 becomes 0.
    ''' </summary>
    Private Sub TextBox_lostfocus_Prozente2(ByVal sender As System.Object, ByVal e As System.EventArgs) _
   Handles Agio.LostFocus
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then tb.Text = 0
            If Len(tb.Text > 0) Then If tb.Text > 25 Then tb.Text = 0
            If wertalt <> tb.Text Then datenänderung = True : Ausblenden()
        Catch ex As Exception
            MsgBox("Fehler: " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Zins is only warned about above 50; the entered value is kept unchanged.
    ''' </summary>
    Private Sub TextBox_lostfocus_Prozente3(ByVal sender As System.Object, ByVal e As System.EventArgs) _
   Handles Zins.LostFocus
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then tb.Text = 0
            If Len(tb.Text > 0) Then If tb.Text > 50 Then Versionscheck.reply = MsgBox("Der Prozentsatz p.a. ist ungewöhnlich hoch !")
            If wertalt <> tb.Text Then datenänderung = True : Ausblenden()
        Catch ex As Exception
            MsgBox("Fehler: " + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Stores the focused field's text as the baseline the Leave and LostFocus handlers compare
    ''' against; one shared field is enough because only one control has focus at a time.
    ''' </summary>
    Private Sub TextBox_gotfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Kursdatum.GotFocus, AK.GotFocus, Verwaltungskosten.GotFocus _
    , Agio.GotFocus, Zins.GotFocus, Wert_Proz.GotFocus, T_Satz.GotFocus _
    , ratdatum1.GotFocus, Anzahl.GotFocus, Einmaldatum.GotFocus, Einmalzahlung.GotFocus _
    , Enddatum.GotFocus, Notiz.GotFocus, Fixkosten.GotFocus _
    , Betrag.GotFocus, Delta2.GotFocus, Delta.GotFocus, FondsJahre.GotFocus

        Try
            tb = CType(sender, TextBox)
            wertalt = tb.Text

        Catch ex As Exception
            TTs.Text = "Fehler: " + ex.Message
        End Try
    End Sub
    Private Sub combo_gotfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo1.GotFocus
        Try
            tk = CType(sender, ComboBox)
            comboindexalt = tk.SelectedIndex
        Catch ex As Exception
            TTs.Text = "Fehler: " + ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Compares the selected index, not the displayed text, with the one stored on GotFocus.
    ''' </summary>
    Private Sub combo_leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo1.Leave
        Try
            tk = CType(sender, ComboBox)
            If tk.SelectedIndex <> comboindexalt Then datenänderung = True : Ausblenden()
        Catch ex As Exception
            TTs.Text = "Fehler: " + ex.Message
        End Try
    End Sub

    Private Sub checkbox_gotfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check2.GotFocus, check6.GotFocus, Check7.GotFocus
        Try
            tc = CType(sender, CheckBox)
            checkindexalt = tc.Checked
        Catch ex As Exception
            TTs.Text = "Fehler: " + ex.Message
        End Try
    End Sub
    Private Sub checkbox_leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check2.Leave, check6.Leave, Check7.Leave
        Try
            tc = CType(sender, CheckBox)
            If tc.Checked <> checkindexalt Then datenänderung = True : Ausblenden()
        Catch ex As Exception
            TTs.Text = "Fehler: " + ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' KeyPreview is on for every tab except index 3, where the form stops seeing keystrokes before
    ''' the controls; tabs 1 and 2 put the grid selection on the top-left cell.
    ''' </summary>
    Private Sub tabA_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabA.Click
        Try
            KeyPreview = True
            If TabA.SelectedIndex = 1 Then
                fgzins.Select(0, 0, 0, 0)
            ElseIf TabA.SelectedIndex = 2 Then
                fgV.Select(0, 0, 0, 0)
            ElseIf TabA.SelectedIndex = 3 Then
                KeyPreview = False
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " + ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Clears any error or status text from TTs whenever the user leaves a tab.
    ''' </summary>
    Private Sub tabA_change(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabA.Deselected
        TTs.Text = "" : TTs.BackColor = Color.Empty
    End Sub

    Private Sub WP2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
     Handles Me.FormClosing
        Try
            ' Moving focus to the toolbar makes the field being edited raise its Leave and
            ' LostFocus events, so datenänderung is current before it is checked.
            ToolStrip1.Focus()
            If datenänderung Then
                Dim reply As Object = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." _
                                   + Chr(13) + "Wir empfehlen Ihnen Ihre Eingaben zu speichern." + Chr(13) + Chr(13) +
                                   "Möchten Sie nun speichern ?", vbYesNoCancel, "Speichern")
                ' Cancel keeps the form open with the unsaved data.
                If reply = vbCancel Then
                    e.Cancel = True
                ElseIf reply = vbNo Then
                    ' With the flag cleared, the Close call re-enters this handler without asking
                    ' again.
                    datenänderung = False : Me.Close()
                ElseIf reply = vbYes Then
                    speichern()
                    ' When saving fails or the file dialog is cancelled, datok stays False and
                    ' closing is cancelled, so nothing is lost.
                    If datok = False Then e.Cancel = True : Exit Sub
                    datenänderung = False : Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same save prompt as on closing, but without a Cancel choice; No discards the change flag and
    ''' keeps the form open, Yes saves and closes the form when saving succeeded.
    ''' </summary>
    Private Sub Änderungscheck()
        Try
            ToolStrip1.Focus()
            If datenänderung Then
                Dim reply As Object = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." _
                                   + Chr(13) + "Wir empfehlen Ihnen Ihre Eingaben zu speichern." + Chr(13) + Chr(13) +
                                   "Möchten Sie nun speichern ?", vbYesNo, "Speichern")
                If reply = vbNo Then
                    datenänderung = False
                ElseIf reply = vbYes Then
                    speichern()
                    ' A failed save leaves datenänderung set, so the prompt appears again on the
                    ' next check.
                    If datok = False Then Exit Sub
                    datenänderung = False : Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler: " + ex.Message)
        End Try
    End Sub

    Private Sub speichernunter()
        Try
            ' EG must hold the current inputs before it is written.
            Eingabedaten()
            SaveFileDialog1.Filter = "(*.RSE)|*.RSE"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The .RSE file is written as a binary grid, the format öffnen reads.
                EG.SaveGrid(SaveFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.AsDisplayed)
                Dateiname = SaveFileDialog1.FileName
                Me.Text = Modulname + Programmname + "     " + Dateiname
                TTs.Text = Dateiname
                datenänderung = False : abbruch = False

                ' Two companion grids are written beside the .RSE file, named from its base name
                ' without extension: C:\Daten\Plan.RSE gives C:\Daten\Ratenkredit_ZinsA_Plan and
                ' C:\Daten\Ratenkredit_fgVA_Plan, as comma-separated text in the system default
                ' encoding.
                Dim verzeichnis As String, _
                 kurzname As String = IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
                Dim datzins, datV As String
                verzeichnis = IO.Path.GetDirectoryName(SaveFileDialog1.FileName)

                datzins = verzeichnis + "\Ratenkredit_ZinsA_" + kurzname
                datV = verzeichnis + "\Ratenkredit_fgVA_" + kurzname
                fgzins.SaveGrid(datzins, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                fgV.SaveGrid(datV, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                ' datok becomes True only after all three files were written; an exception skips
                ' this line.
                datok = True

            Else : abbruch = True
                Exit Sub
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " + ex.Message
        End Try
    End Sub

    Private Sub speichern()
        Try
            ' Reset first so callers see failure unless every write below completes.
            datok = False
            ' Without a file name yet, saving falls back to the Save As dialog with an empty name
            ' suggested.
            If Dateiname <> "" Then
                Eingabedaten()
                SaveFileDialog1.FileName = Dateiname
                EG.SaveGrid(SaveFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.AsDisplayed)
                datenänderung = False

                Dim verzeichnis As String, _
                kurzname As String = IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
                Dim datzins, datV As String
                verzeichnis = IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
                datzins = verzeichnis + "\Ratenkredit_ZinsA_" + kurzname
                datV = verzeichnis + "\Ratenkredit_fgVA_" + kurzname
                fgzins.SaveGrid(datzins, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                fgV.SaveGrid(datV, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                datok = True
            Else
                SaveFileDialog1.FileName = ""
                speichernunter()
            End If
        Catch ex As Exception
            ' Any write error keeps the data flagged as unsaved, so closing will prompt again.
            datenänderung = True
            TTs.Text = "Fehler: " + ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Copies every input into column 2 of EG, one row per field; the row numbers are the layout of
    ''' the saved file, so moving a value to another row changes what saved files contain and how
    ''' they map back. Combo boxes store the selected index, check boxes the Checked flag and date
    ''' fields their raw text.
    ''' </summary>
    Private Sub Eingabedaten()
        Try
            'EG[Zeile, Spalte]
            'Geldanlagen ------------------------------------------------------------------
            'WP------------------------------------------------------------------------
            EG(1, 2) = Einmalzahlung.Value
            EG(2, 2) = Einmaldatum.Text
            EG(3, 2) = ratdatum1.Text
            EG(4, 2) = check1.Checked
            EG(5, 2) = Betrag.Value
            EG(6, 2) = combo1.SelectedIndex
            EG(7, 2) = check2.Checked
            EG(8, 2) = Anzahl.Value
            EG(9, 2) = Delta.Value
            EG(10, 2) = Delta2.Value
            EG(11, 2) = DynAnz.Value
            EG(12, 2) = Maxsparrate.Value
            EG(13, 2) = Minsparrate.Value
            EG(14, 2) = check3.Checked
            EG(15, 2) = check4.Checked
            EG(16, 2) = check5.Checked
            EG(17, 2) = Zins.Value
            EG(18, 2) = combo7.SelectedIndex
            EG(19, 2) = Combo4.SelectedIndex
            EG(20, 2) = Enddatum.Text
            EG(21, 2) = check6.Checked
            'Kurs ------------------------------------------------
            EG(30, 2) = Notiz.Value
            EG(31, 2) = Kurswert.Value
            EG(32, 2) = AK.Value
            EG(33, 2) = Kursdatum.Text
            EG(34, 2) = Agio.Value
            EG(35, 2) = Wert_Proz.Value
            EG(36, 2) = Fixkosten.Value
            EG(37, 2) = Verwaltungskosten.Value
            EG(38, 2) = T_Satz.Value
            EG(39, 2) = Check7.Checked
            EG(40, 2) = FondsJahre.Value

        Catch ex As Exception
            TTs.Text = "Fehler: " + ex.Message
        End Try
    End Sub
End Class
