' Lays out three grids on the form and moves data between the input controls and their rows:
' payment entries in fg, a numbered preview in fg_V, and interest-rate periods in fgZins.
' Button2_Click writes the input fields either into the first empty row of fg or into the row
' remembered in merkzeile. Clicking a row copies its cells back into the fields, paints it yellow
' and resets the previously marked row to white. The shared flags Bew_Bearbeiten and
' ZinsBew_Bearbeiten decide two things: whether the buttons add or change, and whether the Delete
' key reaches a delete handler. Errors are written to the status text TTs.
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports System
Imports System.Data.OleDb
Imports System.Math
Imports System.String
Imports C1.C1Pdf
Imports System.Drawing.Printing
Imports System.drawing

Partial Public Class Zinsstaffel
    Inherits System.Windows.Forms.Form

#Region "GRID Zinsstaffel"
    'Beschriftung aller Felder
    Private Sub Grid_Format()
        ' Zero-width columns are hidden from the user but still carry values. In fg these are the
        ' unit index (6), the Dynamisierung flag (8) and columns 13 to 16. In fgZins, column 8
        ' holds the rb1 state. The click handlers read these back into the controls.
        ' ToolStripButtonNeu_Click calls this right after fg.Clear and fgZins.Clear, so the
        ' captions and widths are set again for the emptied grids.
        Try
            fg.Rows(0).TextAlign = TextAlignEnum.CenterCenter
            fg.Item(0, 1) = "Datum"
            fg.Item(0, 2) = "Betrag"
            fg.Item(0, 3) = "Beschreibung"
            fg.Item(0, 4) = "Anzahl"
            fg.Item(0, 5) = "Abstand"
            fg.Item(0, 7) = "Einheit"
            fg.Item(0, 9) = "Dynamisierung"
            fg.Item(0, 10) = "Stufen"
            fg.Item(0, 11) = "%"
            fg.Item(0, 12) = "€"
            fg.Cols(0).Width = 0 ' Schreibgeschützt - wird nicht angezeigt
            fg.Cols(1).Width = 70 ' Datum
            fg.Cols(2).Width = 100 ' Betrag
            fg.Cols(3).Width = 100 ' Beschreibung
            fg.Cols(4).Width = 40 ' Ratzahl
            fg.Cols(5).Width = 50 ' Abstand
            fg.Cols(6).Width = 0 ' Einheit Index - wird nicht angezeigt
            fg.Cols(7).Width = 50 ' Einheit
            fg.Cols(8).Width = 0 ' Dynamisierung Index - wird nicht angezeigt
            fg.Cols(9).Width = 90 ' Dynamisierung Nein Ja
            fg.Cols(10).Width = 50 ' Stufen
            fg.Cols(11).Width = 50 ' %
            fg.Cols(12).Width = 100 ' € als Wert
            fg.Cols(13).Width = 0 ' wird nicht angezeigt
            fg.Cols(14).Width = 0 ' wird nicht angezeigt
            fg.Cols(15).Width = 0 ' wird nicht angezeigt
            fg.Cols(16).Width = 0 ' wird nicht angezeigt
            fg.Width = 725
            fg_V.Rows(0).TextAlign = TextAlignEnum.CenterCenter
            fg_V.Item(0, 0) = "Nr"
            fg_V.Item(0, 1) = "Datum"
            fg_V.Item(0, 4) = "Betrag"
            fg_V.Item(0, 3) = "Betrag"
            ' Every fg_V column is hidden first. Only number, date and column 4 are widened again
            ' afterwards, so any further column stays invisible.
            For i = 0 To fg_V.Cols.Count - 1
                fg_V.Cols(i).Width = 0 ' Schreibgeschützt - wird nicht angezeigt
            Next i
            ' Shows the visible amount with a thousands separator and two decimals, e.g. 12345.5
            ' becomes 12.345,50 under German number settings.
            fg_V.Cols(4).Format = ("###,#0.00")
            fg_V.Cols(0).Width = 40 'Nr.
            fg_V.Cols(1).Width = 70 ' Datum
            fg_V.Cols(2).Width = 0
            fg_V.Cols(3).Width = 0
            fg_V.Cols(4).Width = 100 ' Betrag
            fg_V.Width = 235

            fgZins.Rows(0).TextAlign = TextAlignEnum.CenterCenter
            fgZins.Item(0, 1) = "Datum"
            fgZins.Item(0, 2) = "Guthabenzins 1 %"
            fgZins.Item(0, 3) = "Guthabenzins 2 %"
            fgZins.Item(0, 4) = "Guthabenlinie €"
            fgZins.Item(0, 5) = "Kreditzins 1 %"
            fgZins.Item(0, 6) = "Kreditzins 2 %"
            fgZins.Item(0, 7) = "Kreditlinie €"
            ' Column 8 has no caption and zero width because it only stores the rb1 checkbox
            ' state.
            fgZins.Item(0, 9) = "2. Zinssätze"
            ' Zinsstaffel
            fgZins.Cols(0).Width = 0 ' Schreibgeschützt - wird nicht angezeigt
            fgZins.Cols(1).Width = 70 ' Datum
            fgZins.Cols(2).Width = 100 ' Guthabenzins1 %
            fgZins.Cols(3).Width = 100 ' Guthabenzins 2 %
            fgZins.Cols(4).Width = 100 ' Guthabenlinie € 
            fgZins.Cols(5).Width = 100 ' Kreditzins 1 %
            fgZins.Cols(6).Width = 100 ' Kreditzins 2 %
            fgZins.Cols(7).Width = 100 ' Kreditlinie €
            fgZins.Cols(8).Width = 0
            fgZins.Cols(9).Width = 100
            fgZins.Width = 795
        Catch ex As Exception
            ' Every handler here reports exceptions through the status text instead of a dialog.
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub


#End Region

#Region "Button"

    ' Eingabe der Daten
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Adds a new entry or changes the selected one, depending on Bew_Bearbeiten.
        Try
            re = False

            'Vorab prüfen, ob das Datum größer als das letzte ist
            datcheck()
            ' datcheck runs first and leaves its verdict in datok. On false, nothing in the grid
            ' is touched.
            If datok = False Then
                Exit Sub
            End If

            ' Add mode looks for the first data row whose date cell is empty and fills it. If that
            ' row is the last one, the grid grows by one row, so an empty row remains for the next
            ' entry. Example: Rows.Count 5 with rows 1 to 3 filled. Row 4 is filled, it equals 5 -
            ' 1, so the count becomes 6. If no row has an empty date, nothing is written.
            If Bew_Bearbeiten = False Then 'Eingabe
                For i = 1 To fg.Rows.Count - 1
                    If fg(i, 1) = "" Then
                        fg.Item(i, 1) = Begdatum.Text
                        fg.Item(i, 2) = Betrag.Text
                        fg.Item(i, 3) = Beschreibung.Text
                        fg.Item(i, 4) = Ratzahl.Text
                        fg.Item(i, 5) = Abstand.Text
                        ' Column 6 keeps the combo index for reloading and column 7 the readable
                        ' unit. Indexes 0, 1 and 2 map to Monate, Jahre and Tage; any other index
                        ' leaves column 7 as it was.
                        fg.Item(i, 6) = Combo5.SelectedIndex
                        Select Case Combo5.SelectedIndex
                            Case 0
                                fg.Item(i, 7) = "Monate"
                            Case 1
                                fg.Item(i, 7) = "Jahre"
                            Case 2
                                fg.Item(i, 7) = "Tage"
                        End Select
                        ' Column 8 stores the raw Boolean that fg_Klicken reads back. Column 9 is
                        ' only the Ja/Nein text shown to the user.
                        fg.Item(i, 8) = check1.Checked
                        If check1.Checked = True Then
                            fg.Item(i, 9) = "Ja"
                        Else
                            fg.Item(i, 9) = "Nein"

                        End If
                        fg.Item(i, 10) = Stufen.Text
                        fg.Item(i, 11) = Delta.Text
                        fg.Item(i, 12) = Delta2.Text
                        fg.Item(i, 13) = check2.Checked
                        fg.Item(i, 14) = Datumrech.Text
                        fg.Item(i, 15) = Check3.Checked
                        fg.Item(i, 16) = Datumrech.Text 'Beendigungsdatum
                        If i = fg.Rows.Count - 1 Then
                            fg.Rows.Count = fg.Rows.Count + 1
                        End If
                        Exit For
                    End If
                Next i

            Else 'Bearbeitung
                ' Change mode writes to merkzeile, the row fg_Klicken highlighted. The cursor is
                ' moved there first, so the writes land on that row even if the user clicked
                ' elsewhere since.
                fg.Row = merkzeile
                fg.Item(fg.Row, 1) = Begdatum.Text
                fg.Item(fg.Row, 2) = Betrag.Text
                fg.Item(fg.Row, 3) = Beschreibung.Text
                fg.Item(fg.Row, 4) = Ratzahl.Text
                fg.Item(fg.Row, 5) = Abstand.Text
                fg.Item(fg.Row, 6) = Combo5.SelectedIndex
                Select Case Combo5.SelectedIndex
                    Case 0
                        fg.Item(fg.Row, 7) = "Monate"
                    Case 1
                        fg.Item(fg.Row, 7) = "Jahre"
                    Case 2
                        fg.Item(fg.Row, 7) = "Tage"
                End Select
                fg.Item(fg.Row, 8) = check1.Checked
                If check1.Checked = True Then
                    fg.Item(fg.Row, 9) = "Ja"
                Else
                    fg.Item(fg.Row, 9) = "Nein"

                End If
                fg.Item(fg.Row, 10) = Stufen.Text
                fg.Item(fg.Row, 11) = Delta.Text
                fg.Item(fg.Row, 12) = Delta2.Text
                fg.Item(fg.Row, 13) = check2.Checked
                fg.Item(fg.Row, 14) = Datumrech.Text
                fg.Item(fg.Row, 15) = Check3.Checked
                fg.Item(fg.Row, 16) = Datumrech.Text 'Beendigungsdatum
            End If
            ' After writing, the grid is sorted on column 1, the date column. The form then
            ' returns to add mode and the data-changed flag is set.
            Vorschau()
            leeren()
            Sortiergrid(fg, 1)
            datenänderung = True
            GroupBox4.Visible = True
            Bew_Bearbeiten = False
            Button2.Text = "Hinzufügen"
            ' Selecting the header cell moves the cursor to row 0, which fg_Klicken treats like an
            ' empty row.
            fg.Select(0, 0, 0, 0)
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    'Öffnen 
    Private Sub ÖffnenToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        öffnen()
        ' ausblenden runs after öffnen has finished loading.
        ausblenden()
    End Sub

    ' Neue Datei öffnen
    Private Sub ToolStripButtonNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonNeu.Click
        Try
            ' Resets both grids to add mode and clears their contents. It also restores the
            ' captions on both buttons and selects the first tab.
            Dateiname = ""
            TabA.SelectedIndex = 0
            GroupBox4.Visible = False
            Bew_Bearbeiten = False
            ZinsBew_Bearbeiten = False
            Button2.Text = "Hinzufügen"
            Button3.Text = "Hinzufügen"
            fg.Clear()
            fgZins.Clear()
            ' Only column 1 of each fgVerr data row is blanked. Its row count and other columns
            ' are kept.
            For i = 1 To fgVerr.Rows.Count - 1
                fgVerr.Item(i, 1) = ""
            Next i

            Grid_Format()
            leeren()
            ' Fixed starting selections for the three combo boxes.
            Combo4.SelectedIndex = 5
            combo7.SelectedIndex = 0
            combo9.SelectedIndex = 0
            fg.Select(0, 0, 0, 0)
            fgZins.Select(0, 0, 0, 0)
            ' The cursor sits on the first data row of each grid after the reset.
            fg.Row = 1
            fgZins.Row = 1

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

#Region "Grid"

    ' Ein aktuellen Datensatz anklicken in fg
    Private Sub fg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fg.Click, fg.DoubleClick
        ' Single and double clicks both load the clicked row.
        fg_Klicken()
    End Sub

    ' Keydown fg
    Public Sub fg_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fg.KeyDown
        ' Delete removes a row only while a row is selected for editing, by passing the event on
        ' to Button5_Click. Every other key, including arrow keys, and Delete without a selection
        ' shows the notice that the table cannot be edited directly.
        If e.KeyCode = Keys.Delete And Bew_Bearbeiten = True Then
            Button5_Click(sender, e)
        Else
            Dim message As String
            message = "Sie können nicht die Tabelle direkt editieren !" + Chr(13) + _
                    "Machen Sie die Eintragungen in den Eingabefeldern und drücken dann den <Hinzufügen> Button."
            reply = MsgBox(message, MsgBoxStyle.OkOnly, "OK")
        End If
    End Sub

    ' Ein aktuellen Datensatz anklicken in fgZins
    Private Sub fgZins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgZins.Click, fgZins.DoubleClick
        fgZins_Klicken()
    End Sub

    Public Sub fgzins_Keydown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgZins.KeyDown
        ' Same key handling for the interest grid; Delete with a selected row goes to
        ' Button1_Click_1.
        If e.KeyCode = Keys.Delete And ZinsBew_Bearbeiten = True Then
            Button1_Click_1(sender, e)
        Else
            Dim message As String
            message = "Sie können nicht die Tabelle direkt editieren !" + Chr(13) + _
                    "Machen Sie die Eintragungen in den Eingabefeldern und drücken dann den <Hinzufügen> Button."
            reply = MsgBox(message, MsgBoxStyle.OkOnly, "OK")
        End If
    End Sub


    ''' <summary>
    ''' First clears the yellow mark on the previously chosen row. Then, for a filled data row, it
    ''' loads the row into the input fields and marks it. merkzeile stays 0 until a row has been
    ''' chosen, so the white reset is skipped on the first click.
    ''' </summary>
    Private Sub fg_Klicken()
        Try
            Dim csLight As CellStyle = fg.Styles.Add("white")
            csLight.BackColor = Color.White
            If merkzeile <> 0 Then
                Dim rLighting As CellRange = fg.GetCellRange(merkzeile, 1, merkzeile, fg.Cols.Count - 1)
                rLighting.Style = fg.Styles("white")
            End If
            Bew_Bearbeiten = True
            ' The header row holds "Datum" and so is never empty, which is why row 0 is
            ' excluded in this condition and handled like an empty row.
            If fg.Row > 0 AndAlso fg(fg.Row, 1) <> "" Then
                merkzeile = fg.Row
                Bew_Bearbeiten = True
                ' Only the stored values are read back: date, amount, text, count, spacing, the
                ' unit index (6), the flag (8), columns 10 to 13 and 15. The display texts in
                ' columns 7 and 9 are derived from these and are not read.
                Begdatum.Value = fg(fg.Row, 1)
                Betrag.Text = fg(fg.Row, 2)
                Beschreibung.Text = fg(fg.Row, 3)
                Ratzahl.Text = fg(fg.Row, 4)
                Abstand.Text = fg(fg.Row, 5)
                Combo5.SelectedIndex = fg(fg.Row, 6)
                check1.Checked = fg(fg.Row, 8)
                Stufen.Value = fg(fg.Row, 10)
                Delta.Value = fg(fg.Row, 11)
                Delta2.Value = fg(fg.Row, 12)
                check2.Checked = fg(fg.Row, 13)
                Check3.Checked = fg(fg.Row, 15)
                Button5.Enabled = True
                Button4.Enabled = True
                ' The loaded values feed Monatsletzter, Vorschau and Datumerrechnen in this order,
                ' and the button caption switches to change mode.
                Monatsletzter()
                Vorschau()
                Datumerrechnen()
                GroupBox4.Visible = True
                Button2.Text = "Ändern"
                Dim csLight2 As CellStyle = fg.Styles.Add("gelb")
                csLight2.BackColor = Color.Yellow
                ' The highlight starts at column 1, so the hidden column 0 never gets the style.
                Dim rLighting2 As CellRange = fg.GetCellRange(fg.Row, 1, fg.Row, fg.Cols.Count - 1)
                rLighting2.Style = fg.Styles("gelb")
            Else
                ' Clicking the header or an empty row ends edit mode. It disables Button5 and
                ' Button4 and empties the input fields.
                Bew_Bearbeiten = False
                Button5.Enabled = False
                Button4.Enabled = False
                leeren()
                Button2.Text = "Hinzufügen"
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub


    ''' <summary>
    ''' Mirrors fg_Klicken for the interest grid, with zins_merkzeile as the remembered row and
    ''' Button1 and Button6 as the row-dependent buttons.
    ''' </summary>
    Private Sub fgZins_Klicken()
        Try
            Dim csLight As CellStyle = fgZins.Styles.Add("white")
            csLight.BackColor = Color.White
            If zins_merkzeile <> 0 Then
                Dim rLighting As CellRange = fgZins.GetCellRange(zins_merkzeile, 1, zins_merkzeile, fgZins.Cols.Count - 1)
                rLighting.Style = fgZins.Styles("white")
            End If
            ZinsBew_Bearbeiten = True
            If fgZins.Row > 0 AndAlso fgZins(fgZins.Row, 1) <> "" Then
                zins_merkzeile = fgZins.Row
                ZinsBew_Bearbeiten = True
                Gültigkeits_Datum.Text = fgZins(fgZins.Row, 1)
                Guthaben_Zins1.Text = fgZins(fgZins.Row, 2)
                Guthaben_Zins2.Text = fgZins(fgZins.Row, 3)
                Guthabenlinie.Text = fgZins(fgZins.Row, 4)
                Kredit_Zins1.Text = fgZins(fgZins.Row, 5)
                Kredit_Zins2.Text = fgZins(fgZins.Row, 6)
                Kreditlinie.Text = fgZins(fgZins.Row, 7)
                ' Column 8 holds rb1's state. When it is False, rb2 is checked so that one of the
                ' two options is always set after loading.
                rb1.Checked = fgZins(fgZins.Row, 8)
                If rb1.Checked = False Then
                    rb2.Checked = True
                End If
                Button1.Enabled = True
                Button6.Enabled = True
                Button3.Text = "Ändern"
                Dim csLight2 As CellStyle = fgZins.Styles.Add("gelb")
                csLight2.BackColor = Color.Yellow
                Dim rLighting2 As CellRange = fgZins.GetCellRange(fgZins.Row, 1, fgZins.Row, fgZins.Cols.Count - 1)
                rLighting2.Style = fgZins.Styles("gelb")
            Else
                ZinsBew_Bearbeiten = False
                Button1.Enabled = False
                Button6.Enabled = False
                ' The empty-row case clears the input fields just like the payment grid does.
                leeren()
                Button3.Text = "Hinzufügen"
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

#End Region
#End Region

End Class
