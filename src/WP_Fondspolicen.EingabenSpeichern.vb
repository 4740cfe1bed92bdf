' Tracks whether the user has edited any input on the investment-policy form and saves those
' inputs together with two result grids. GotFocus handlers store a control's value in a shared
' snapshot field, and the matching LostFocus or Leave handlers compare against it, clamping some
' percentage fields first, then set datenänderung and call Ausblenden when the value differs.
' Closing the form or calling Änderungscheck moves focus away to flush that comparison, then asks
' whether to save. Saving copies every input into column 2 of the EG grid, writes EG as a binary
' file, and writes fgzins and fgV as comma-separated text files next to it.
Imports C1.Win.C1FlexGrid
Imports System.IO


Partial Public Class WP_Fondspolicen
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region


#Region "Eingabefelder-Eingabeprüfung-Focuswechsel"
    ''' <summary>
    ''' Handles the two date fields. Only the "0" case is normalised here; any other text, valid
    ''' date or not, is accepted as typed and merely compared with the snapshot.
    ''' </summary>
    Private Sub TextBox_lostfocus_Datum(ByVal sender As Object, ByVal e As System.EventArgs) Handles ratdatum1.LostFocus, Einmaldatum.LostFocus
        '**************************************************************************************
        'Eingabeprüfung Datumsangabe
        '**************************************************************************************
        Try
            tb = CType(sender, TextBox)
            ' A date field left holding just "0" is emptied; an empty one stays empty.
            If tb.Text = "0" Then tb.Text = ""


            ' Compares the text against the snapshot taken in TextBox_gotfocus.
            If wertalt <> tb.Text Then
                datenänderung = True
                Ausblenden()
            End If

        Catch ex As Exception
            ' Errors go to the status strip rather than a message box, so focus movement is never
            ' interrupted by a dialog here.
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Clamps T_Satz to at most 100: "150" becomes "100", while "80" or "100" stays as typed.
    ''' </summary>
    Private Sub TextBox_lostfocus_Prozente1(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Satz.LostFocus
        '**************************************************************************************
        'Eingabeprüfung Betragsangaben  (Prozente max. 100)
        '**************************************************************************************
        Try
            tb = CType(sender, TextBox)
            ' An empty box becomes "0" before the comparison, so clearing a field whose snapshot
            ' was "" still counts as a change because "" and "0" differ.
            If tb.Text = "" Then tb.Text = CStr(0)

            ' Text that CDbl cannot convert, such as "abc", throws here; the Catch shows a message
            ' box and datenänderung is left unchanged for that edit.
            If Len(CDbl(tb.Text) > 0) <> 0 Then
                If CDbl(tb.Text) > 100 Then
                    tb.Text = CStr(100)
                End If
            End If

            ' The comparison is on text, so "5" and "5,0" count as different even though they are
            ' the same number.
            If wertalt <> tb.Text Then
                datenänderung = True
                Ausblenden()
            End If

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Agio above 25 is not capped but reset: "30" becomes "0", while "25" is kept.
    ''' </summary>
    Private Sub TextBox_lostfocus_Prozente2(ByVal sender As Object, ByVal e As System.EventArgs) Handles Agio.LostFocus
        '**************************************************************************************
        'Eingabeprüfung A.Agio  (Prozente max. 25)
        '**************************************************************************************
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then tb.Text = CStr(0)

            If Len(CDbl(tb.Text) > 0) <> 0 Then
                If CDbl(tb.Text) > 25.0 Then
                    tb.Text = CStr(0)
                End If
            End If

            If wertalt <> tb.Text Then
                datenänderung = True
                Ausblenden()
            End If

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Zins is never altered: a value above 50, for example "60", only triggers a warning and is
    ''' kept as entered.
    ''' </summary>
    Private Sub TextBox_lostfocus_Prozente3(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zins.LostFocus
        '**************************************************************************************
        'Eingabeprüfung Zins  (Prozente max. 50)
        '**************************************************************************************
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then tb.Text = CStr(0)

            If Len(CDbl(tb.Text) > 0) <> 0 Then
                If CDbl(tb.Text) > 50.0 Then
                    ' The message box result is stored in Versionscheck.reply and is not examined
                    ' further in this handler.
                    Versionscheck.reply = MsgBox("Der Prozentsatz p.a. ist ungewöhnlich hoch !")
                End If
            End If

            If wertalt <> tb.Text Then
                datenänderung = True
                Ausblenden()
            End If

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' All listed text fields share one snapshot field wertalt; this works because only one control
    ''' holds focus at a time, so a field's LostFocus always compares against the value it had when
    ''' it got focus.
    ''' </summary>
    Private Sub TextBox_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
                Einmaldatum.GotFocus, Zins.GotFocus, T_Satz.GotFocus, Einmalzahlung.GotFocus, ratdatum1.GotFocus, _
                Betrag.GotFocus, FondsJahre.GotFocus, Anzahl.GotFocus, Delta.GotFocus, Delta2.GotFocus, Agio.GotFocus, Notiz.GotFocus
        '**************************************************************************************
        ' Aktuellen Text der Textfelder sichern  - Focuswechsel
        '**************************************************************************************
        Try
            tb = CType(sender, TextBox)
            wertalt = tb.Text
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
#End Region


#Region "Combobox"
    ''' <summary>
    ''' Stores the combobox index so combo_leave can detect a different selection once focus moves
    ''' on.
    ''' </summary>
    Private Sub combo_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles combo1.GotFocus
        '**************************************************************************************
        'sichern des Comboboxstatus vor Änderung
        '**************************************************************************************
        Try
            tk = CType(sender, ComboBox)
            comboindexalt = tk.SelectedIndex
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Compares by index only: picking another entry and then going back to the original before
    ''' leaving flags no change.
    ''' </summary>
    Private Sub combo_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles combo1.Leave
        '**************************************************************************************
        'Prüfung auf geänderten Status in der Kombobox  ->Änderungsflag
        '**************************************************************************************
        Try
            tk = CType(sender, ComboBox)
            If tk.SelectedIndex <> comboindexalt Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
#End Region


#Region "Check-RadioButtons"
    ''' <summary>
    ''' The three checkboxes share checkindexalt, just as the text fields share wertalt.
    ''' </summary>
    Private Sub checkbox_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles check6.GotFocus, check2.GotFocus, Check7.GotFocus
        '**************************************************************************************
        'sichern des Checkboxstatus vor Änderung
        '**************************************************************************************
        Try
            tc = CType(sender, CheckBox)
            checkindexalt = tc.Checked
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Changes are judged on Leave, not on each click, so toggling a box twice before leaving it
    ''' restores the snapshot value and sets no flag.
    ''' </summary>
    Private Sub checkbox_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles check6.Leave, check2.Leave, Check7.Leave
        '**************************************************************************************
        'Prüfung auf geänderten Status in der Checkbox  ->Änderungsflag
        '**************************************************************************************
        Try
            tc = CType(sender, CheckBox)
            If tc.Checked <> checkindexalt Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
#End Region

#Region "Tabcontrol"
    ''' <summary>
    ''' Page 1 is the interest grid, page 2 the asset grid, and page 3 the chart. KeyPreview is
    ''' switched off only on page 3; clicking page 0 leaves it on.
    ''' </summary>
    Private Sub tabA_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabA.Click
        '**************************************************************************************
        'Tab anzeigen und die Zellen deselektieren   F11 - Focusschutz, 
        '**************************************************************************************
        Try
            Me.KeyPreview = True
            ' Selecting the range (0,0,0,0) collapses each grid's selection to the single cell at
            ' row 0, column 0.
            If TabA.SelectedIndex = 1 Then
                'auf Tabpage Zins
                Me.fgzins.Select(0, 0, 0, 0)
            ElseIf TabA.SelectedIndex = 2 Then
                'auf Tabpage d. Forder.VermögenA
                Me.fgV.Select(0, 0, 0, 0)
            ElseIf TabA.SelectedIndex = 3 Then
                'auf Tabpage Grafik
                Me.KeyPreview = False
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Runs when a tab page loses selection, so a message or colour left in the status strip by one
    ''' page does not carry over to the next.
    ''' </summary>
    Private Sub tabA_change(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabA.Deselected
        '**************************************************************************************
        'Tooltipstrip löschen
        '**************************************************************************************
        TTs.Text = ""
        ' Color.Empty drops the custom background so the strip shows its default colour again.
        TTs.BackColor = Color.Empty
    End Sub
#End Region

#Region "Programmklammerung"
    ''' <summary>
    ''' Offers Yes, No and Cancel when unsaved edits exist; Cancel and a failed save both set
    ''' e.Cancel so the form stays open.
    ''' </summary>
    Private Sub WP_Fondspolicen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '**************************************************************************************
        'Programm Form 1 - schließen
        '**************************************************************************************
        Try
            ' Moving focus to the toolbar makes the control currently being edited run its
            ' LostFocus or Leave handler, so a pending edit sets datenänderung before the flag is
            ' tested below.
            ToolStrip1.Focus()
            If datenänderung = True Then
                Dim reply = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & _
                                       Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & _
                                       Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNoCancel, "Speichern")
                If reply = MsgBoxResult.Cancel Then
                    e.Cancel = True
                    Exit Sub
                End If


                ' The flag is cleared before Me.Close so that any further closing pass finds no
                ' pending edits and does not ask again.
                If reply = MsgBoxResult.No Then
                    datenänderung = False
                    Me.Close()

                ElseIf reply = MsgBoxResult.Yes Then
                    'speichern
                    speichern()
                    ' When datok is False the close is cancelled and the form stays open.
                    If datok = False Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' Reached only when speichern left datok True; clearing the flag keeps the
                    ' next closing pass from prompting a second time.
                    datenänderung = False
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Used when the user leaves or switches within the program: it offers only Yes or No, so the
    ''' user cannot cancel here.
    ''' </summary>
    Private Sub Änderungscheck()
        '**************************************************************************************
        'Änderungstatus der Eingabedaten prüfen
        '**************************************************************************************
        Try
            ' Same focus shift as in the closing handler, so the last edit is counted before the
            ' question is asked.
            ToolStrip1.Focus()
            If datenänderung = True Then
                Dim reply = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & _
                                     Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & _
                                     Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNo, "Speichern")
                ' Answering No discards the pending state by clearing the flag; the inputs
                ' themselves stay on screen.
                If reply = MsgBoxResult.No Then
                    datenänderung = False
                    Exit Sub
                ElseIf reply = MsgBoxResult.Yes Then
                    'speichern
                    speichern()
                    ' If saving failed or the Save As dialog was cancelled, datok is False and the
                    ' method returns without closing, leaving the flag set.
                    If datok = False Then Exit Sub
                    datenänderung = False
                    ' Closing here runs WP_Fondspolicen_FormClosing again, but because
                    ' datenänderung is already False the user is not asked a second time.
                    Me.Close()
                End If

            End If
        Catch ex As Exception
            MsgBox("Fehler:" & ex.Message)
        End Try

    End Sub
#End Region

#Region "Speichern"
    ''' <summary>
    ''' Save As path: the target file comes from the dialog, and the chosen name is kept in
    ''' Dateiname so later calls to speichern write to it directly.
    ''' </summary>
    Private Sub speichernunter()
        '**************************************************************************************
        'Speicher- Prozedur  für Eingabedaten, Berechnungs- Zinsertrags- und Vermögensgrid
        '**************************************************************************************
        Try
            ' Runs before the dialog opens, so EG holds the current inputs even if the user
            ' cancels.
            Eingabedaten()
            SaveFileDialog1.Filter = "(*.RSE)|*.RSE"
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' FileFlags.AsDisplayed writes the cells as they are displayed, so the saved file
                ' holds the shown values rather than the raw cell data.
                EG.SaveGrid(SaveFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.AsDisplayed)
                Dateiname = SaveFileDialog1.FileName
                Me.Text = Modulname & Programmname & "     " & Dateiname
                TTs.Text = Dateiname
                datenänderung = False
                abbruch = False

                Dim Pfadname As String
                Dim Name, Titel As String
                Dim Pfadvolltext As String
                Pfadvolltext = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
                Name = System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
                ' Companion file names are built from the folder and the name without extension:
                ' "C:\Daten\Police.RSE" gives "C:\Daten\Ratenkredit_ZinsA_Police" and
                ' "C:\Daten\Ratenkredit_fgVA_Police".
                Pfadname = Pfadvolltext & "\Ratenkredit_ZinsA_" & Name
                Titel = Pfadvolltext & "\Ratenkredit_fgVA_" & Name
                fgzins.SaveGrid(Pfadname, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                fgV.SaveGrid(Titel, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                ' datok becomes True only after all three grids are written; an exception in any
                ' earlier step leaves it False.
                datok = True
            Else
                ' On cancel only abbruch is set; datok keeps whatever the caller set, which is
                ' False when called from speichern.
                abbruch = True
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Plain save: overwrites the current file when a name is known, otherwise falls back to the
    ''' Save As path. Callers test datok afterwards to decide whether to close.
    ''' </summary>
    Private Sub speichern()
        '**************************************************************************************
        'Speicher-Prozedur für Eingabedaten, Berechnungsdaten, ZinsA und fgV
        '**************************************************************************************
        Try
            ' Reset first, so that any early exit, exception or cancelled dialog reports failure
            ' to the caller.
            datok = False
            If Dateiname <> "" Then
                Eingabedaten()
                SaveFileDialog1.FileName = Dateiname
                EG.SaveGrid(SaveFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.AsDisplayed)
                datenänderung = False
                Dim Pfadname As String
                Dim Name, Titel As String
                Dim Pfadvolltext As String
                Pfadvolltext = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
                Name = System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
                Pfadname = Pfadvolltext & "\Ratenkredit_ZinsA_" & Name
                Titel = Pfadvolltext & "\Ratenkredit_fgVA_" & Name
                fgzins.SaveGrid(Pfadname, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                fgV.SaveGrid(Titel, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                datok = True
            Else
                ' The dialog's file name is cleared so the Save As dialog opens without a name
                ' left over from earlier use.
                SaveFileDialog1.FileName = ""
                speichernunter()
            End If
        Catch ex As Exception
            ' A failed save sets the change flag again, so the next closing attempt still asks
            ' about unsaved data.
            datenänderung = True
            TTs.Text = "Fehler: " & ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Copies each input into column 2 of EG, one row per value; these row positions define the
    ''' layout of the saved .RSE file, so moving a value to another row changes where it is stored.
    ''' Rows 22 to 29 are not written.
    ''' </summary>
    Private Sub Eingabedaten()
        '****************************************************************************************
        'Eingabewerte in Grid eintragen  
        '****************************************************************************************
        Try
            ' An exception partway through leaves the earlier rows updated and the later ones
            ' stale; it is caught here, so the save goes on with that mix.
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

            ' Comboboxes are stored by SelectedIndex, not text, so reordering their items changes
            ' what a stored number refers to.
            EG(17, 2) = Zins.Value
            EG(18, 2) = combo7.SelectedIndex
            EG(19, 2) = Combo4.SelectedIndex
            EG(20, 2) = Enddatum.Text
            EG(21, 2) = check6.Checked

            ' Rows 30 to 44 hold the policy-specific values, including both radio-button states
            ' and the contract and birth dates as text.
            EG(30, 2) = Notiz.Value
            EG(31, 2) = Ablaufleistung.Value
            EG(32, 2) = Abschlusskosten.Value
            EG(33, 2) = Kosten_Monate.Value
            EG(34, 2) = Agio.Value
            EG(35, 2) = Wert_Proz.Value
            EG(36, 2) = Fixkosten.Value
            EG(37, 2) = Verwaltungskosten.Value
            EG(38, 2) = T_Satz.Value
            EG(39, 2) = Check7.Checked
            EG(40, 2) = FondsJahre.Value
            EG(41, 2) = rb1.Checked
            EG(42, 2) = rb2.Checked
            EG(43, 2) = Vertragsbeginn.Text
            EG(44, 2) = GebDatum.Text

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

#End Region


End Class
