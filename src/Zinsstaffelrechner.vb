' Handles the project side of the interest staffel form: opening a saved project, resetting inputs
' to defaults, startup setup, and the Enter-key and tab behaviour. Opening a project first calls
' leeren to reset the inputs. It then reads three files from one folder: the payments grid from
' the chosen .ZSR file, the rate grid from a "Zinsstaffelrechner_Zins_" file, and settings and
' notes from a "Zinsstaffelrechner_Notiz_" random-access file. Load clears the grids, calls leeren
' and sets the tooltip timing from a stored preference in fgVW. Both routines end by hiding the
' result panels and disabling PDF, Excel and print. KeyPreview and Zinsstaffel_KeyDown together
' turn Enter into Tab, except on the note tab.
Imports System.IO
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.C1Pdf
Imports C1.Win.C1Input
Imports System.Windows.Forms.DataGridViewContentAlignment
Imports System.Text.Encoding


Partial Public Class Zinsstaffel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user pick a project file, resets the form, then loads payments, rates and notes. On
    ''' success it switches the title and status to the new file and leaves edit mode. Errors are
    ''' shown in the status label rather than in a message box.
    ''' </summary>
    Private Sub öffnen()
        Try
            Dim Dateierweiterung As Object
            Dim Dateiname_Notizen As String
            Dim Dateiname_Zinsen As String
            ' Turned on again because the note tab may have switched KeyPreview off.
            KeyPreview = True
            OpenFileDialog1.Filter = "(*.ZSR)|*.ZSR"

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Dateierweiterung = OpenFileDialog1.FileName
                ' Mid from Len-3 for 4 characters keeps the last four characters, e.g.
                ' "C:\Temp\Beispiel.zsr" gives ".zsr", which UCase turns into ".ZSR" before the
                ' comparison.
                Dateierweiterung = Mid(Dateierweiterung, Len(Dateierweiterung) - 3, 4)

                If UCase(Dateierweiterung) <> ".ZSR" Then
                    TTs.Text = "Kein zulässiger Dateityp. Nur Dateien mit der Endung .ZSR sind zulässig."
                    ' A light red background flags the rejection; the Else branch resets it to the
                    ' default color.
                    TTs.BackColor = Color.FromArgb(255, 160, 122)
                    ' Exit Sub leaves at once and there is no Finally, so the hiding and disabling
                    ' after the Catch do not run on this path.
                    Exit Sub
                Else
                    TTs.BackColor = Color.Empty
                    ' Runs before loading so every field the files don't set goes back to its
                    ' default. leeren keeps the current Combo4 and combo7 selections, and these
                    ' stay in place when the note file can't be read.
                    leeren()

                    Dim Pfad As String = Path.GetDirectoryName(OpenFileDialog1.FileName)     '     ....\Temp
                    Dim FileName As String = Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)   ' Beispiel
                    ' The companion files share the folder and base name of the chosen file and
                    ' have no extension; for "C:\Temp\Beispiel.ZSR" they are
                    ' "C:\Temp\Zinsstaffelrechner_Zins_Beispiel" and
                    ' "C:\Temp\Zinsstaffelrechner_Notiz_Beispiel".
                    Dateiname_Zinsen = Pfad & "\Zinsstaffelrechner_Zins_" & FileName
                    Dateiname_Notizen = Pfad & "\Zinsstaffelrechner_Notiz_" & FileName

                    ' A missing or unreadable rate file throws into the outer Catch. That skips
                    ' the notes and leaves Dateiname and the title on the previous project; fg is
                    ' loaded only after it, so the payments also stay on the previous project.
                    fgZins.LoadGrid(Dateiname_Zinsen, FileFormatEnum.Binary, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                    ' The payments grid comes from the chosen file itself, in the same binary
                    ' format and encoding as the rate grid.
                    fg.LoadGrid(OpenFileDialog1.FileName, FileFormatEnum.Binary, FileFlags.AsDisplayed, System.Text.Encoding.Default)

                    ' The note file is read in its own Try, so a missing or damaged note file
                    ' doesn't stop the project from opening; only records read before the failure
                    ' are applied.
                    Try
                        '=============== Notiz lesen
                        FileOpen(1, Dateiname_Notizen, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Notizsatzlänge)
                        ' Passing a property to FileGetObject's ByRef parameter makes VB copy the
                        ' read value back into the property after the call.
                        FileGetObject(1, Notiz.Value, 1)
                        FileGetObject(1, Combo4.SelectedIndex, 2)
                        FileGetObject(1, combo7.SelectedIndex, 3)

                        Try
                            Dim x As Object
                            ' The inner Try lets a missing or invalid date in record 4 be skipped
                            ' while records 5 onward are still read.
                            FileGetObject(1, x, 4)
                            Zinsstaffel_Abfrage.Kontoschluss_Datum.Value = x
                        Catch
                        End Try

                        FileGetObject(1, combo9.SelectedIndex, 5)
                        ' j is not declared in this method. It runs from 1 to 24, so fgVerr row j
                        ' is filled from record j+5: row 1 from record 6, row 24 from record 29.
                        j = 1

                        Do
                            FileGetObject(1, fgVerr.Item(j, 1), j + 5)
                            j = j + 1

                        Loop Until j > 24
                        FileClose(1)

                    Catch
                        ' File number 1 is closed on failure too, so the number is free for the
                        ' next FileOpen.
                        FileClose(1)
                    End Try
                    ' Dateiname and the title change only after all reads, so an exception earlier
                    ' leaves them on the previous project.
                    Dateiname = OpenFileDialog1.FileName
                    Me.Text = "Zinsstaffelrechner " & Programmname & "     " & Dateiname
                    TTs.Text = Dateiname
                    Grid_Format()
                    GroupBox4.Visible = False
                    GroupBox4.Visible = False
                    ' Leaves edit mode for payments and rates and restores the captions, so the
                    ' next click on Button2 or Button3 adds a row instead of replacing the marked
                    ' one.
                    Bew_Bearbeiten = False
                    ZinsBew_Bearbeiten = False
                    Button2.Text = "Hinzufügen"
                    Button3.Text = "Hinzufügen"
                    GroupBoxE.Visible = False
                    GroupBox4.Visible = False
                    PDF_Export.Enabled = False
                    ToolStripExcel.Enabled = False
                    p.Enabled = False
                    DruckenToolStripMenuItem.Enabled = False

                    ' Drops any selection and puts the cursor on row 1, the first row below the
                    ' header.
                    fg.Select(0, 0, 0, 0)
                    fg.Row = 1

                    ' Tab 1 gets image 0 as a marker when the first rate cell holds anything;
                    ' image -1 shows no image.
                    If fgZins(1, 1) <> "" Then
                        TabA.TabPages(1).ImageIndex = 0
                    Else
                        TabA.TabPages(1).ImageIndex = -1
                    End If

                    ' The notes tab marker follows the same rule as in Notiz_lostfocus.
                    If Notiz.Text <> "" Then
                        TabA.TabPages(3).ImageIndex = 0
                    Else
                        TabA.TabPages(3).ImageIndex = -1
                    End If

                End If
            End If

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
        ' Runs after success, after a cancelled dialog and after an error, so output actions stay
        ' off until other code enables them again.
        GroupBoxE.Visible = False
        GroupBox4.Visible = False
        PDF_Export.Enabled = False
        ToolStripExcel.Enabled = False
        p.Enabled = False
        DruckenToolStripMenuItem.Enabled = False
        KeyPreview = True
    End Sub
    ''' <summary>
    ''' Puts the payment and rate inputs back to their defaults and resets tab markers and output
    ''' actions. It does not touch the grids' contents.
    ''' </summary>
    Private Sub leeren()
        Try
            ' starten stays True for the whole reset and is set to False after the Catch, so it is
            ' cleared even when a step throws.
            starten = True
            ausblenden()

            ' The title uses Dateiname as it stands now: öffnen sets the new name only after this
            ' call, and Load empties it before the call.
            Me.Text = "Zinsstaffelrechner " & Programmname & "     " & Dateiname
            check2.Visible = False
            datenänderung = False
            Begdatum.Value = Today
            Betrag.Value = 0
            Beschreibung.Value = ""
            Ratzahl.Value = 1
            Abstand.Value = 1
            Combo5.SelectedIndex = 0
            check1.Checked = False
            Check3.Checked = False
            check1_Ausblenden()

            Stufen.Value = 1
            Delta.Value = 0
            Delta2.Value = 0

            Button5.Enabled = False
            Button4.Enabled = False

            ' Combo4 and combo7 are set only when nothing is selected (index -1), so an existing
            ' choice survives a reset.
            If Combo4.SelectedIndex < 0 Then
                Combo4.SelectedIndex = 0
            End If

            If combo7.SelectedIndex < 0 Then
                combo7.SelectedIndex = 0
            End If

            Gültigkeits_Datum.Value = Today
            Guthaben_Zins1.Value = 0
            Guthaben_Zins2.Value = 0

            ' Both the balance line and the credit line default to 100000.
            Guthabenlinie.Value = 100000

            Kredit_Zins1.Value = 0
            Kredit_Zins2.Value = 0

            Kreditlinie.Value = 100000

            rb2.Checked = True
            Notiz.Value = ""
            Button1.Enabled = False
            Button6.Enabled = False

            fg.Select(0, 0, 0, 0)
            fgZins.Select(0, 0, 0, 0)
            ' The Combo6 default comes from the settings cell fgVW(1,1), with index 3 when the
            ' cell is empty. CByte needs a value from 0 to 255 and the index must exist. Otherwise
            ' the Try ends early with a message box, and the lines after the Catch still run.
            If CStr(fgVW(1, 1)) <> "" Then
                Combo6.SelectedIndex = CByte(fgVW(1, 1))
            Else
                Combo6.SelectedIndex = 3
            End If

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
        GroupBoxE.Visible = False
        GroupBox4.Visible = False
        PDF_Export.Enabled = False
        ToolStripExcel.Enabled = False
        p.Enabled = False
        DruckenToolStripMenuItem.Enabled = False
        ' Clears the rate and note markers and sets the marker on tab 2.
        TabA.TabPages(1).ImageIndex = -1
        TabA.TabPages(2).ImageIndex = 0
        TabA.TabPages(3).ImageIndex = -1
        starten = False
    End Sub
    ''' <summary>
    ''' Clicking a tab drops the selection in that tab's grid. KeyPreview is switched back on for
    ''' every tab except the notes tab.
    ''' </summary>
    Private Sub tabA_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabA.Click
        Try
            KeyPreview = True
            If TabA.SelectedIndex() = 0 Then
                fg.Select(0, 0, 0, 0)
            ElseIf TabA.SelectedIndex() = 1 Then
                fgZins.Select(0, 0, 0, 0)
            ElseIf TabA.SelectedIndex() = 2 Then
                fgVerr.Select(0, 0, 0, 0)
            ElseIf TabA.SelectedIndex() = 3 Then
                ' Turning KeyPreview off on the note tab stops Zinsstaffel_KeyDown from turning Enter
                ' into a move to the next control, so Enter reaches the note field.
                KeyPreview = False
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Deselected fires when a tab is left, so status messages and the red error color from öffnen
    ''' don't carry over to the next tab.
    ''' </summary>
    Private Sub tabA_change(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabA.Deselected
        TTs.Text = ""
        TTs.BackColor = Color.Empty
    End Sub
    ''' <summary>
    ''' Keeps the note tab marker in step with the note text after editing.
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
    ''' Runs once at startup: it empties the grids and the file name, resets the inputs, registers
    ''' the tooltip texts and sets the tooltip timing from the stored preference.
    ''' </summary>
    Private Sub Zinsstaffel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.Default

            ' The help file is expected in the program's own directory.
            HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\Geldanlage.chm"
            KeyPreview = True
            fg.Clear()
            fgErg.Clear()
            fgZins.Clear()
            ' Emptied before leeren so the title shows no file name.
            Dateiname = ""
            leeren()
            ' Set here because leeren never resets combo9.
            combo9.SelectedIndex = 0
            Grid_Format()
            GroupBox4.Visible = False
            GroupBoxE.Visible = False
            PDF_Export.Enabled = False
            ToolStripExcel.Enabled = False
            p.Enabled = False
            DruckenToolStripMenuItem.Enabled = False

            ToolTip1.SetToolTip(check2, "Sollen die nachfolgenden Zahlungen auf den Monatsletzten fallen ?" & vbCr & vbCr &
                                "Beispiel:" & vbCr &
                                "Fällt die 1. Zahlung auf einen 30.04. gilt:" & vbCr &
                                "Falls ultimo       : Folgezahlungen = 31.05. / 30.06. / 31.07. ..." & vbCr &
                                "Falls kein ultimo: Folgezahlungen = 30.05. / 30.06. / 30.07. ...")

            ToolTip1.SetToolTip(Check3, "z.B. Bankgebühren oder sonstiges, denen kein Zahlungsvorgang zu Grunde liegt." & vbCr &
                                "Die Markierung hat allein Auswirkungen auf den Effektivzinssatz -  jedoch nicht auf die Verzinsung.")

            ToolTip1.SetToolTip(Betrag, "Geben Sie den Zahlungsbetrag ein." & vbCr &
                                "Auszahlungen vom Konto (=Abgang)   : mit - Vorzeichen" & vbCr &
                                "Einzahlungen auf das Konto                 : ohne Vorzeichen")

            ToolTip1.SetToolTip(Ratzahl, "Standard = 1" & vbCr &
                                "Sofern Sie mehr als eine Zahlung eingeben wollen und konstante Abstände zwischen den Zahlungen vorliegen," & vbCr &
                                "geben Sie hier die Anzahl der Zahlungen ein.")

            ToolTip1.SetToolTip(Abstand, "Geben Sie den zeitlichen Abstand ein, der zwischen den Zahlungen liegt." & vbCr &
                                "Rechts daneben können Sie das rechnerisch ermittelte Datum der letzten Zahlung sehen.")

            ToolTip1.SetToolTip(Combo5, "Geben Sie den zeitlichen Abstand ein, der zwischen den Zahlungen liegt." & vbCr &
                                "Rechts daneben können Sie das rechnerisch ermittelte Datum der letzten Zahlung sehen.")

            ToolTip1.SetToolTip(Stufen, "Stufen: Gibt an, wie oft eine Zahlungsreihe (incl.Dynamisierung) erstellt wird." & vbCr &
                                "Beispiel:" & vbCr &
                                "12 Zahlungen im Abstand von 1 Monat bei 3 Stufen und 10% Dynamisierung je Stufe und einem Zahlungsbetrag von 100 €." & vbCr & vbCr &
                                "Die ersten 12 Zahlungen betragen je 100 € (1. Stufe)." & vbCr &
                                "Die nächsten 12 Zahlungen betragen je 110 € (2. Stufe)." & vbCr &
                                "Die nächsten 12 Zahlungen betragen je 121 € (3. Stufe)." & vbCr &
                                "Es werden insgesamt 3 x 12 = 36 Zahlungen erstellt.")

            ToolTip1.SetToolTip(Delta, "Dynamisierung in %:" & vbCr &
                                "Gibt an, um wieviel % der Zahlungsbetrag sich nach jeder Stufe erhöht." & vbCr &
                                "Zusätzlich kann auch eine Dynamisierung in € angegeben werden.")

            ToolTip1.SetToolTip(Delta2, "Dynamisierung in €:" & vbCr &
                                "Gibt an, um wieviel € der Zahlungsbetrag sich nach jeder Stufe erhöht." & vbCr &
                                "Zusätzlich kann auch eine Dynamisierung in % angegeben werden.")

            ToolTip1.SetToolTip(fg, "Zahlungsreihe:" & vbCr &
                                "Faßt die Zahlungen/ Zahlungsreihen, die zum Projekt gehören in einer Tabelle zusammen." & vbCr &
                                "Durch Maus-Click auf eine Zeile in der Tabelle werden die Daten aus der Tabelle in die Eingabefelder geladen." & vbCr &
                                "Die Zeile wird gelb markiert. Der Änderungsmodus ist eingeschaltet." & vbCr &
                                "Die Änderungen können in den Eingabefeldern vorgenommen werden." & vbCr &
                                "Der Button ´Hinzufügen´ trägt jetzt die Beschriftung ´Ändern´. Durch Anklicken werden entweder die Änderungen übernommen" & vbCr &
                                "bzw. die unveränderten Werte. Die gelbe Markierung der Zeile verschwindet. D.h. Der Änderungsmodus wird wieder aufgehoben." & vbCr &
                                "Der Button ´Ändern´ trägt wieder die Aufschrift ´Hinzufügen´." & vbCr &
                                "Es können wieder neue Zahlungen/Zahlungsreihen hinzugefügt werden.")

            ToolTip1.SetToolTip(Button2, "Fügt die neue Zahlungsreihe dem Projekt hinzu. Die Zahlungsreihe wird in die Tabelle übertragen. Eine Vorschau der Zahlungsreihe erscheint." & vbCr &
                                "Trägt der Button die Aufschrift ´Ändern´ befinden Sie sich im Änderungsmodus. D.h. Die ggf. geänderten Daten ersetzen die gelb markierte Zahlungsreihe.")

            ToolTip1.SetToolTip(fgZ, "Die Zahlungsreihe wird umgewandlet in einen Tilgungsplan. Das ist z.B. bei Ratenkrediten wichtig.")

            ToolTip1.SetToolTip(rb1, "Für den Gesamtkontostand:" & vbCr & vbCr & "Sofern die Kreditlinie überschritten wurde, gilt für den Gesamtsaldo der Kreditzins 2." & vbCr &
                                "Sofern die Guthabenlinie überschritten worden ist, gilt für den Gesamtsaldo der Guthabenzins 2." & vbCr & vbCr &
                                "Nur für den das Limit überschreitenden Betrag:" & vbCr & vbCr &
                                "Es gilt für den negativen Kontosaldo bis zur Kreditlinie der Kreditzins 1 und für den Betrag, der darüber hinaus geht, der Kreditzins 2." & vbCr &
                                "Bei Guthaben gilt für den Saldo bis zur Guthabenlinie der Guthabenzins 1." & vbCr &
                                "Für den positiven Saldo, der über die Guthabenlinie hinausgeht, gilt der Guthabenzins 2.")

            ToolTip1.SetToolTip(rb2, "Für den Gesamtkontostand:" & vbCr & vbCr & "Sofern die Kreditlinie überschritten wurde, gilt für den Gesamtsaldo der Kreditzins 2." & vbCr &
                                "Sofern die Guthabenlinie überschritten worden ist, gilt für den Gesamtsaldo der Guthabenzins 2." & vbCr & vbCr &
                                "Nur für den das Limit überschreitenden Betrag:" & vbCr & vbCr &
                                "Es gilt für den negativen Kontosaldo bis zur Kreditlinie der Kreditzins 1 und für den Betrag, der darüber hinaus geht, der Kreditzins 2." & vbCr &
                                "Bei Guthaben gilt für den Saldo bis zur Guthabenlinie der Guthabenzins 1." & vbCr &
                                "Für den positiven Saldo, der über die Guthabenlinie hinausgeht, gilt der Guthabenzins 2.")

            ToolTip1.SetToolTip(GroupBox7, "Für den Gesamtkontostand:" & vbCr & vbCr & "Sofern die Kreditlinie überschritten wurde, gilt für den Gesamtsaldo der Kreditzins 2." & vbCr &
                                "Sofern die Guthabenlinie überschritten worden ist, gilt für den Gesamtsaldo der Guthabenzins 2." & vbCr & vbCr &
                                "Nur für den das Limit überschreitenden Betrag:" & vbCr & vbCr &
                                "Es gilt für den negativen Kontosaldo bis zur Kreditlinie der Kreditzins 1 und für den Betrag, der darüber hinaus geht, der Kreditzins 2." & vbCr &
                                "Bei Guthaben gilt für den Saldo bis zur Guthabenlinie der Guthabenzins 1." & vbCr &
                                "Für den positiven Saldo, der über die Guthabenlinie hinausgeht, gilt der Guthabenzins 2.")

            ToolTip1.SetToolTip(combo7, "Verzinsungsmethode:" & vbCr & vbCr & "Es gibt verschiedene Methoden, die sich im Wesentlichen darin unterscheiden," & vbCr &
                                "daß die Monats- und Jahreslänge bei der Berechnung unterschiedlich berücksichtigt werden." & vbCr &
                                "30/360: Die erste Zahl gibt die Anzahl der Tage je Monat an. Die zweite Zahl gibt die Anzahl der Tage je Jahr an." & vbCr &
                                "kal: = Kalendergenau")

            ToolTip1.SetToolTip(combo9, "Gutschreiben: Zinsen werden am Zinstermin dem Konto gutgeschrieben" & vbCr &
                                        "Auszahlen: Zinsen werden am Zinstermin ausbezahlt")

            ToolTip1.SetToolTip(Combo4, "Termin, an dem die Zinsen dem Konto gutgeschrieben oder ausbezahlt werden." & vbCr &
                                "Monatsende: Die Zinsen werden jeweils am Monatsende verrechnet." & vbCr &
                                "..." & vbCr &
                                "Laufzeitende: Die Zinsen werden nur am Laufzeitende gutgeschrieben. Bei einer Laufzeit von mehr als einem Jahr fallen keine Zinseszinsen an !" & vbCr &
                                "sonstige Termine: Sie können beliebige Zinstermine wählen: z.B. 04.03. und 08.11.")

            '==== prüfen, ob Tooltip aktiv ist
            If CStr(fgVW(12, 1)) = "" Then
                ' Setting AutomaticDelay also resets the other three delays, so it must come first
                ' for the explicit values after it to take effect. An empty cell or 0 means tips
                ' appear after 500 ms and stay for 32 s.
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
                ' Preference 1 gives faster, shorter tips: 50 ms until shown, 5 s on screen.
                ToolTip1.Active = True
                ToolTip1.AutomaticDelay = 0
                ToolTip1.AutoPopDelay = 5000
                ToolTip1.InitialDelay = 50
                ToolTip1.ReshowDelay = 100

            ElseIf fgVW(12, 1) = 2 Then
                ' Preference 2 turns tooltips off. Any other number leaves the ToolTip defaults,
                ' and a non-numeric cell makes the comparison throw, which ends in the message box
                ' below.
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
    ''' <summary>
    ''' Enter moves focus to the next control as Tab would, and Handled keeps the key from reaching
    ''' the focused control. The form gets the key only while KeyPreview is True.
    ''' </summary>
    Private Sub Zinsstaffel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Return Then
            ProcessTabKey(True)
            e.Handled = True

        End If

    End Sub

End Class
