' Manages the payment-series entry on this form: input fields are checked and copied into a row of
' fg, and clicking a row of fg copies it back into the fields for editing. Button2_Click appends
' to the first row with an empty date, or overwrites the row held in merkzeile when Bew_Bearbeiten
' is true. Both flags are set by fg_Klicken and cleared after each save or by the two "Neu"
' handlers. Each save runs datcheck first and stops while datok is false, then refreshes the
' preview, clears the fields and re-sorts fg by date. Grid_Format lays out the column scheme that
' both directions of the copy rely on.
Imports C1.Win.C1FlexGrid
Imports System.Drawing.Printing
Imports C1.Win.C1Input
Imports C1.C1Excel
Imports C1.C1Pdf

Partial Public Class Allround_Effektivzinsrechner
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the form to an empty project when it loads: grids cleared, fields emptied, headers
    ''' laid out, result groups hidden and output commands disabled, then tooltip texts and timing
    ''' are set.
    ''' </summary>
    Private Sub Allround_Effektivzinsrechner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor = Cursors.Default
            HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath + "\Geldanlage.chm"

            ' Needed so Allround_Effektivzinsrechner_KeyDown sees Enter before the focused control does.
            KeyPreview = True
            ' fg is cleared before Grid_Format, so the header texts and column widths are applied
            ' to an empty grid.
            fg.Clear()
            fgEff.Clear()
            Dateiname = ""
            leeren()
            Grid_Format()

            ' GroupBox4 stays hidden until Button2_Click or a click on a filled row shows it.
            GroupBox4.Visible = False
            GroupBoxE.Visible = False

            PDF_Export.Enabled = False
            ToolStripExcel.Enabled = False

            p.Enabled = False
            DruckenToolStripMenuItem.Enabled = False

            ToolTip1.SetToolTip(check2, "Sollen die nachfolgenden Zahlungen auf den Monatsletzten fallen ?" + vbCr + vbCr + "Beispiel:" + vbCr + "Fällt die 1. Zahlung auf einen 30.04. gilt:" + vbCr + "Falls ultimo       : Folgezahlungen = 31.05. / 30.06. / 31.07. ..." + vbCr + "Falls kein ultimo: Folgezahlungen = 30.05. / 30.06. / 30.07. ...")
            ToolTip1.SetToolTip(Betrag, "Geben Sie den Zahlungsbetrag ein." + vbCr + "Auszahlungen : mit - Vorzeichen" + vbCr + "Zahlungen : ohne Vorzeichen")
            ToolTip1.SetToolTip(Ratzahl, "Standard = 1" + vbCr + "Sofern Sie mehr als eine Zahlung eingeben wollen und konstante Abstände zwischen den Zahlungen vorliegen," + vbCr + "geben Sie hier die Anzahl der Zahlungen ein.")
            ToolTip1.SetToolTip(Abstand, "Geben Sie den zeitlichen Abstand ein, der zwischen den Zahlungen liegt." + vbCr + "Rechts daneben können Sie das rechnerisch ermittelte Datum der letzten Zahlung sehen.")
            ToolTip1.SetToolTip(Combo5, "Geben Sie den zeitlichen Abstand ein, der zwischen den Zahlungen liegt." + vbCr + "Rechts daneben können Sie das rechnerisch ermittelte Datum der letzten Zahlung sehen.")
            ToolTip1.SetToolTip(Stufen, "Stufen: Gibt an, wie oft eine Zahlungsreihe (incl.Dynamisierung) erstellt wird." + vbCr + "Beispiel:" + vbCr + "12 Zahlungen im Abstand von 1 Monat bei 3 Stufen und 10% Dynamisierung je Stufe und einem Zahlungsbetrag von 100 €." + vbCr + vbCr + "Die ersten 12 Zahlungen betragen je 100 € (1. Stufe)." + vbCr + "Die nächsten 12 Zahlungen betragen je 110 € (2. Stufe)." + vbCr + "Die nächsten 12 Zahlungen betragen je 121 € (3. Stufe)." + vbCr + "Es werden insgesamt 3 x 12 = 36 Zahlungen erstellt.")
            ToolTip1.SetToolTip(Delta, "Dynamisierung in %:" + vbCr + "Gibt an, um wieviel % der Zahlungsbetrag sich nach jeder Stufe erhöht." + vbCr + "Zusätzlich kann auch eine Dynamisierung in € angegeben werden.")
            ToolTip1.SetToolTip(Delta2, "Dynamisierung in €:" + vbCr + "Gibt an, um wieviel € der Zahlungsbetrag sich nach jeder Stufe erhöht." + vbCr + "Zusätzlich kann auch eine Dynamisierung in % angegeben werden.")

            ToolTip1.SetToolTip(fg, "Zahlungsreihe:" + vbCr + "Fasst die Zahlungen/ Zahlungsreihen, die zum Projekt gehören in einer Tabelle zusammen." + vbCr + "Durch Maus-Click auf eine Zeile in der Tabelle werden die Daten aus der Tabelle in die Eingabefelder geladen." + vbCr + "Die Zeile wird gelb markiert. Der Änderungsmodus ist eingeschaltet." + vbCr + "Die Änderungen können in den Eingabefeldern vorgenommen werden." + vbCr + "Der Button ´Hinzufügen´ trägt jetzt die Beschriftung ´Ändern´. Durch Anklicken werden entweder die Änderungen übernommen" + vbCr + "bzw. die unveränderten Werte. Die gelbe Markierung der Zeile verschwindet. D.h. Der Änderungsmodus wird wieder aufgehoben." + vbCr + "Der Button ´Ändern´ trägt wieder die Aufschrift ´Hinzufügen´." + vbCr + "Es können wieder neue Zahlungen/Zahlungsreihen hinzugefügt werden.")
            ToolTip1.SetToolTip(Button2, "Fügt die neue Zahlungsreihe dem Projekt hinzu. Die Zahlungsreihe wird in die Tabelle übertragen. Eine Vorschau der Zahlungsreihe erscheint." + vbCr + "Trägt der Button die Aufschrift ´Ändern´ befinden Sie sich im Änderungsmodus. D.h. Die ggf. geänderten Daten ersetzen die gelb markierte Zahlungsreihe.")
            ToolTip1.SetToolTip(fgZ, "Die Zahlungsreihe wird umgewandelt in einen Tilgungsplan. Das ist z.B. bei Ratenkrediten wichtig.")


            ' Cell (12,1) of fgVW selects tooltip timing. An empty cell or 0 keeps tips up to 32 s
            ' after a 0.5 s delay, 1 shortens this to 5 s after 50 ms, and 2 turns tooltips off.
            ' Any other value leaves the designer settings. The empty-string test comes first so a
            ' blank cell is handled before the numeric comparisons.
            If CStr(fgVW.GetData(12, 1)) = "" Then
                ToolTip1.Active = True
                ToolTip1.AutomaticDelay = 0
                ToolTip1.AutoPopDelay = 32000
                ToolTip1.InitialDelay = 500
                ToolTip1.ReshowDelay = 100

            ElseIf fgVW.GetData(12, 1) = 0 Then
                ToolTip1.Active = True
                ToolTip1.AutomaticDelay = 0
                ToolTip1.AutoPopDelay = 32000
                ToolTip1.InitialDelay = 500
                ToolTip1.ReshowDelay = 100

            ElseIf fgVW.GetData(12, 1) = 1 Then
                ToolTip1.Active = True
                ToolTip1.AutomaticDelay = 0
                ToolTip1.AutoPopDelay = 5000
                ToolTip1.InitialDelay = 50
                ToolTip1.ReshowDelay = 100

            ElseIf fgVW.GetData(12, 1) = 2 Then

                ToolTip1.Active = False
                ToolTip1.AutomaticDelay = 0
                ToolTip1.AutoPopDelay = 0
                ToolTip1.InitialDelay = 0
                ToolTip1.ReshowDelay = 0
            End If

        Catch ex As Exception
            MsgBox("Fehler: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter acts like Tab and moves focus to the next control. Handled stops the key from reaching
    ''' the focused control.
    ''' </summary>
    Private Sub Allround_Effektivzinsrechner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ProcessTabKey(True)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets header texts and widths for fg and fg_V. Columns of width 0 keep raw values that are
    ''' needed when a row is loaded back: col 6 the Combo5 index, col 8 and col 13 the check box
    ''' states, col 14 the computed last date. Columns 7 and 9 show readable forms of cols 6 and 8.
    ''' </summary>
    Private Sub Grid_Format()

        Try
            fg.Rows(0).TextAlign = TextAlignEnum.CenterCenter

            fg.SetData(0, 1, "Datum")
            fg.SetData(0, 2, "Betrag")
            fg.SetData(0, 3, "Beschreibung")
            fg.SetData(0, 4, "Anzahl")
            fg.SetData(0, 5, "Abstand")
            fg.SetData(0, 7, "Einheit")

            fg.SetData(0, 9, "Dynamisierung")
            fg.SetData(0, 10, "Stufen")
            fg.SetData(0, 11, "%")
            fg.SetData(0, 12, "€")

            fg.Cols(0).Width = 0
            fg.Cols(1).Width = 70
            fg.Cols(2).Width = 100
            fg.Cols(3).Width = 100
            fg.Cols(4).Width = 40
            fg.Cols(5).Width = 50
            fg.Cols(6).Width = 0
            fg.Cols(7).Width = 50
            fg.Cols(8).Width = 0
            fg.Cols(9).Width = 90
            fg.Cols(10).Width = 50
            fg.Cols(11).Width = 50
            fg.Cols(12).Width = 100
            fg.Cols(13).Width = 0
            fg.Cols(14).Width = 0

            ' The visible fg columns add up to 700 pixels, so a width of 725 leaves 25 pixels to
            ' spare.
            fg.Width = 725

            fg_V.Rows(0).TextAlign = TextAlignEnum.CenterCenter
            fg_V.SetData(0, 0, "Nr")
            fg_V.SetData(0, 1, "Datum")
            fg_V.SetData(0, 4, "Betrag")
            fg_V.SetData(0, 3, "Betrag")
            ' All fg_V columns are hidden first, so only the three made visible below show: Nr,
            ' Datum and column 4. Their widths of 40+70+100 = 210 fit the grid width of 235.
            For i = 0 To fg_V.Cols.Count - 1
                fg_V.Cols(i).Width = 0
            Next


            fg_V.Cols(4).Format = "###,#0.00"
            fg_V.Cols(0).Width = 40
            fg_V.Cols(1).Width = 70
            fg_V.Cols(2).Width = 0
            fg_V.Cols(3).Width = 0
            fg_V.Cols(4).Width = 100

            fg_V.Width = 235

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message

        End Try
    End Sub

    ''' <summary>
    ''' Saves the input fields as one payment series in fg, either as a new row or over the row
    ''' being edited.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Daten aus Feldern in fg einfügen.

        Try
            re = False
            datcheck()


            ' datok is read only after datcheck has run; false ends the click with nothing
            ' written.
            If datok = False Then
                Exit Sub
            End If

            'Prüfung ob Versionseinschränkung greift
            If Vollversion = False AndAlso Len(Betrag.Text) > 2 Then
                If Math.Abs(Betrag.Value) > 5000 Then
                    Versionscheck.prompt = "In der Testversion sind nur Beträge zwischen -5000 und +5000 € möglich."
                    reply = MsgBox(Versionscheck.prompt, MsgBoxStyle.OkOnly, "OK")
                    Exit Sub
                End If
            End If

            'zufügen oder nur Bearbeiten
            If Bew_Bearbeiten = False Then
                ' Fills the first row whose date cell is empty. When that row is the grid's last
                ' one, a row is added so an empty row stays at the bottom for the next series.
                For i = 1 To fg.Rows.Count - 1
                    If fg(i, 1) = "" Then
                        fg(i, 1) = Begdatum.Text
                        fg(i, 2) = Betrag.Text
                        fg(i, 3) = Beschreibung.Text
                        fg(i, 4) = Ratzahl.Text
                        fg(i, 5) = Abstand.Text
                        fg(i, 6) = Combo5.SelectedIndex
                        ' Index 0, 1 and 2 map to Monate, Jahre and Tage. Any other index leaves
                        ' column 7 unchanged.
                        Select Case Combo5.SelectedIndex
                            Case 0
                                fg(i, 7) = "Monate"
                            Case 1
                                fg(i, 7) = "Jahre"
                            Case 2
                                fg(i, 7) = "Tage"
                        End Select
                        fg(i, 8) = check1.Checked
                        If check1.Checked = True Then
                            fg(i, 9) = "Ja"
                        Else
                            fg(i, 9) = "Nein"
                        End If
                        fg(i, 10) = Stufen.Text
                        fg(i, 11) = Delta.Text
                        fg(i, 12) = Delta2.Text
                        fg(i, 13) = check2.Checked
                        ' In add mode the last-payment date is copied as currently displayed. The
                        ' edit branch calls Datumerrechnen first so column 14 matches the changed
                        ' fields.
                        fg(i, 14) = Datumrech.Text

                        If i = fg.Rows.Count - 1 Then
                            fg.Rows.Count += 1
                        End If

                        Exit For

                    End If
                Next
            Else
                'nur Bearbeiten
                fg.Row = merkzeile
                fg(fg.Row, 1) = Begdatum.Text
                fg(fg.Row, 2) = Betrag.Text
                fg(fg.Row, 3) = Beschreibung.Text
                fg(fg.Row, 4) = Ratzahl.Text
                fg(fg.Row, 5) = Abstand.Text
                fg(fg.Row, 6) = Combo5.SelectedIndex
                Select Case Combo5.SelectedIndex
                    Case 0
                        fg(fg.Row, 7) = "Monate"
                    Case 1
                        fg(fg.Row, 7) = "Jahre"
                    Case 2
                        fg(fg.Row, 7) = "Tage"
                End Select
                fg(fg.Row, 8) = check1.Checked
                If check1.Checked = True Then
                    fg(fg.Row, 9) = "Ja"
                Else
                    fg(fg.Row, 9) = "Nein"
                End If
                fg(fg.Row, 10) = Stufen.Text
                fg(fg.Row, 11) = Delta.Text
                fg(fg.Row, 12) = Delta2.Text
                fg(fg.Row, 13) = check2.Checked
                Datumerrechnen()
                fg(fg.Row, 14) = Datumrech.Text
            End If

            Vorschau()
            leeren(False)
            ' The new or changed series is not saved yet, also when no field's Leave noticed a change.
            datenänderung = True
            ' Sorting by column 1 can move rows, so merkzeile may no longer point at the edited
            ' series. Bew_Bearbeiten is reset just below, so a new row click is needed before the
            ' next edit.
            sortiergrid(fg, 1)
            GroupBox4.Visible = True
            Bew_Bearbeiten = False
            Button2.Text = "Hinzufügen"
            Begdatum.Focus()
            ' Moves the selection to cell (0,0) so no data row stays selected after the save.
            fg.Select(0, 0, 0, 0)

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    Private Sub ÖffnenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        öffnen()

    End Sub

#Region "Bearbeiten_Ändern"

    Private Sub fg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fg.Click, fg.DoubleClick
        fg_Klicken()
    End Sub

    ''' <summary>
    ''' Any key pressed in fg only shows a message that entries belong in the input fields and the
    ''' Hinzufügen button.
    ''' </summary>
    Sub fg_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fg.KeyDown
        'Gegen Cursor löschen in Grid_Click

        Dim MeldText As String
        MeldText = "Sie können nicht die Tabelle direkt editieren !" + vbCr + "Machen Sie die Eintragungen in den Eingabefeldern und drücken dann den <Hinzufügen> Button."
        reply = MsgBox(MeldText, MsgBoxStyle.OkOnly, "OK")
    End Sub

    ''' <summary>
    ''' Loads the clicked fg row into the input fields and switches Button2 to edit mode. Clicking a
    ''' row without a date leaves edit mode instead.
    ''' </summary>
    Private Sub fg_Klicken()
        'in Grid klicken  ' Daten aus Grid in Eingabetextbox einfügen
        Try


            ' The row highlighted by the previous click is set back to white before a new row is
            ' marked. merkzeile 0 is the header row and means no row was marked.
            Dim style2 As CellStyle = fg.Styles.Add("white")
            style2.BackColor = Color.White
            If merkzeile <> 0 Then
                Dim cr As CellRange = fg.GetCellRange(merkzeile, 1, merkzeile, fg.Cols.Count - 1)

                cr.Style = fg.Styles("white")
            End If


            Bew_Bearbeiten = True
            ' Only rows with a date count as series; empty rows take the Else branch.
            If Len(fg(fg.Row, 1)) > 0 Then
                merkzeile = fg.Row
                Bew_Bearbeiten = True

                Begdatum.Value = fg(fg.Row, 1)

                Betrag.Text = fg(fg.Row, 2)
                Beschreibung.Text = fg(fg.Row, 3)
                Ratzahl.Text = fg(fg.Row, 4)
                Abstand.Text = fg(fg.Row, 5)
                ' The hidden columns 6, 8 and 13 are read back, not the readable labels in columns
                ' 7 and 9, so the controls get an index and Boolean values.
                Combo5.SelectedIndex = fg(fg.Row, 6)
                check1.Checked = fg(fg.Row, 8)
                Stufen.Value = fg(fg.Row, 10)
                Delta.Value = fg(fg.Row, 11)
                Delta2.Value = fg(fg.Row, 12)
                check2.Checked = fg(fg.Row, 13)

                Button5.Enabled = True
                Monatsletzter()


                'Vorschau
                Vorschau()


                GroupBox4.Visible = True
                ' Pressing Button2 now writes the fields back into this row. With unchanged fields
                ' this restores the same values and ends edit mode, which serves as cancel.
                Button2.Text = "Ändern / Abbrechen"


                Dim style3 As CellStyle = fg.Styles.Add("gelb")
                style3.BackColor = Color.Yellow
                ' Columns 1 to the last are painted yellow so the edited row stands out until
                ' Button2_Click or another click resets it.
                Dim cr As CellRange = fg.GetCellRange(fg.Row, 1, fg.Row, fg.Cols.Count - 1)
                cr.Style = fg.Styles("gelb")
            Else
                ' merkzeile keeps its value here, so the next click still repaints that row white.
                Bew_Bearbeiten = False
                Button5.Enabled = False
                leeren(False)
                Button2.Text = "Hinzufügen"


            End If

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Starts a new, empty project: edit mode ends, fg is cleared and re-formatted, and the fields
    ''' are emptied. The same steps are repeated in NeuToolStripMenuItem_Click.
    ''' </summary>
    Private Sub ToolStripButtonNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonNeu.Click
        'Neu

        Try

            GroupBox4.Visible = False
            Bew_Bearbeiten = False
            Button2.Text = "Hinzufügen"
            fg.Clear()
            ' Grid_Format runs after Clear to put the headers and widths back on the emptied grid.
            Grid_Format()
            leeren()
            fg.Select(0, 0, 0, 0)
            ' After the selection is reset, the current row is placed on the first data row.
            fg.Row = 1

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message

        End Try
    End Sub

    ''' <summary>
    ''' Menu counterpart of ToolStripButtonNeu_Click with identical steps, so a change to one should
    ''' be made in both.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        'Neu

        Try


            GroupBox4.Visible = False
            Bew_Bearbeiten = False
            Button2.Text = "Hinzufügen"
            fg.Clear()
            Grid_Format()
            leeren()
            fg.Select(0, 0, 0, 0)
            fg.Row = 1

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message

        End Try
    End Sub

End Class
