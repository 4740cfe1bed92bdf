' Validates the payment, rate and interest-date input of the Zinsstaffel form, keeps a derived end
' date in step with the payment-series fields, and builds a preview series. Each datcheck routine
' starts with datok False and sets it True only when all of its checks pass, so callers read datok
' afterwards. A failed check writes a message to TTs, colours TTs and the offending control
' salmon, focuses that control and exits. Value and focus events on the series inputs all route to
' Datumerrechnen, which writes Datumrech; datcheck then relies on that value for its 150-year
' limit.
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Text
Partial Public Class Zinsstaffel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the form for a new calculation: it forgets the file name, leaves edit mode on both
    ''' entry panels and empties the grids, then restores default selections.
    ''' </summary>
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        Try
            Dateiname = ""
            TabA.SelectedIndex = 0

            GroupBox4.Visible = False
            Bew_Bearbeiten = False
            ZinsBew_Bearbeiten = False
            Button2.Text = "Hinzufügen"
            Button3.Text = "Hinzufügen"

            fg.Clear()
            fgZins.Clear()
            ' Starts at row 1, so row 0 of fgVerr is left untouched and only column 1 is blanked.
            For i = 1 To fgVerr.Rows.Count - 1
                fgVerr(i, 1) = ""
            Next i

            Grid_Format()
            Leeren()

            Combo4.SelectedIndex = 5
            combo7.SelectedIndex = 0
            combo9.SelectedIndex = 0


            ' Clears any selection, then puts the cursor on row 1 of both grids.
            fg.Select(0, 0, 0, 0)
            fgZins.Select(0, 0, 0, 0)
            fg.Row = 1
            fgZins.Row = 1


        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Checks the payment-series inputs in a fixed order and stops at the first failure, leaving
    ''' datok False and only that field highlighted.
    ''' </summary>
    Private Sub datcheck()
        Try
 
            datok = False


            If check1.Checked = True And Stufen.Value = 0 Then
                TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
                TTs.Text = "Sie haben Dynamisierung gewählt. Die Anzahl der Dynamisierungsstufen muss größer als 0 sein."
                Stufen.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
                Stufen.Focus()
                Exit Sub
            Else
                Stufen.BackColor = System.Drawing.Color.Empty
                TTs.BackColor = System.Drawing.Color.Empty

            End If

            ' Dynamisation needs at least one non-zero step size, either the percentage or the
            ' fixed amount.
            If check1.Checked = True And Delta.Value = 0 And Delta2.Value = 0 Then
                TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
                TTs.Text = "Sie haben Dynamisierung gewählt. Die Dynamisierung in% oder in € muss ungleich null sein."
                Delta.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
                Delta2.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
                Delta.Focus()
                Exit Sub
            Else
                Delta.BackColor = System.Drawing.Color.Empty
                Delta2.BackColor = System.Drawing.Color.Empty
                TTs.BackColor = System.Drawing.Color.Empty

            End If

            ' DateDiff with DateInterval.Year counts crossed year boundaries rather than whole
            ' years, so a series from the last day of one year to the first day of a year 150
            ' later is already rejected. Ratzahl is highlighted because the end date is derived
            ' from the number of payments.
            If DateDiff(DateInterval.Year, CDate(Begdatum.Value), CDate(Datumrech.Value)) >= 150 Then
                TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
                TTs.Text = "Die Zahlungsreihe endet am " & Datumrech.Text & " Sie muss unter 150 Jahre liegen."
                Ratzahl.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
                Ratzahl.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
                Ratzahl.Focus()
                Exit Sub
            Else
                Ratzahl.BackColor = System.Drawing.Color.Empty
                Ratzahl.BackColor = System.Drawing.Color.Empty
                TTs.BackColor = System.Drawing.Color.Empty
            End If

            ' Set before the zero-amount prompt, because a zero amount is allowed once the user
            ' confirms it; only Cancel turns datok back to False.
            datok = True

            TTs.Text = ""
            TTs.BackColor = System.Drawing.Color.Empty

            If re = False And Betrag.Value = 0 Then
                reply = MsgBox("Hinweis:" & Chr(13) & "Sie haben einen Zahlbetrag von ´0´eingegeben.", MsgBoxStyle.OkCancel, "Zahlungsbetrag = 0 ?")
                If reply = MsgBoxResult.Cancel Then
                    datok = False
                    Exit Sub
                End If
            End If

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub


    ''' <summary>
    ''' Checks the interest-condition inputs. Blank fields are first forced to 0, so the line checks
    ''' below always see a number.
    ''' </summary>
    Private Sub datcheck2()
        Try

            If Guthaben_Zins1.Text = "" Then
                Guthaben_Zins1.Value = 0
            End If

            If Guthaben_Zins2.Text = "" Then
                Guthaben_Zins2.Value = 0
            End If


            If Kredit_Zins1.Text = "" Then
                Kredit_Zins1.Value = 0
            End If

            If Kredit_Zins2.Text = "" Then
                Kredit_Zins2.Value = 0
            End If

            If Guthabenlinie.Text = "" Then
                Guthabenlinie.Value = 0
            End If

            If Kreditlinie.Text = "" Then
                Kreditlinie.Value = 0
            End If

            ' From here on, datok stays False if the user cancels either prompt. Confirming both
            ' prompts, or having non-zero lines, reaches datok = True.
            datok = False

            If Guthabenlinie.Value = 0 Then
                reply = MsgBox("Achtung !: Die Guthabenlinie beträgt ´0´ . Somit kommt allein der Guthabenzins2 zur Anwendung." _
                , MsgBoxStyle.OkCancel, "Hinweis")
                If reply = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
            End If
            If Kreditlinie.Value = 0 Then
                reply = MsgBox("Achtung !: Die Kreditlinie beträgt ´0´ . Somit kommt allein der Kreditzins 2 zur Anwendung." _
                                , MsgBoxStyle.OkCancel, "Hinweis")
                If reply = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
            End If


            datok = True

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Checks before a calculation that fg and fgZins both have data, and that conditions exist on
    ''' the first payment day. Each failure switches TabA to the tab where the input is missing.
    ''' </summary>
    Private Sub datcheck3()
        datok = False


        If IsDate(fg(1, 1)) = False Then
            TabA.SelectedIndex = 0
            TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
            TTs.Text = "Es gibt keine Zahlungen und daher nichts zu berechnen."
            Begdatum.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
            Begdatum.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
            Begdatum.Focus()
            datok = False
            Exit Sub
        Else
            Begdatum.BackColor = System.Drawing.Color.Empty
            Begdatum.BackColor = System.Drawing.Color.Empty
            TTs.BackColor = System.Drawing.Color.Empty

        End If

        If IsDate(fgZins(1, 1)) = False Then
            TabA.SelectedIndex = 1
            TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
            TTs.Text = "Die Zinskonditionen müssen eingetragen werden."
            Gültigkeits_Datum.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
            Gültigkeits_Datum.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
            Gültigkeits_Datum.Focus()
            datok = False
            Exit Sub
        Else
            Gültigkeits_Datum.BackColor = System.Drawing.Color.Empty
            Gültigkeits_Datum.BackColor = System.Drawing.Color.Empty
            TTs.BackColor = System.Drawing.Color.Empty

        End If

        ' Only the first rows are compared. For example, if fg(1,1) holds a date earlier than
        ' fgZins(1,1), the first payment has no rate and the check fails.
        Dim Zahlungstag = CDate(fg(1, 1))
        Dim Datzins = CDate(fgZins(1, 1))

        If Zahlungstag < Datzins Then
            TabA.SelectedIndex = 1
            TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
            TTs.Text = "Es liegen zum Zeitpunkt der 1. Zahlung keine Zinskonditionen vor."
            Gültigkeits_Datum.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
            Gültigkeits_Datum.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
            Gültigkeits_Datum.Focus()
            datok = False
            Exit Sub
        Else
            Gültigkeits_Datum.BackColor = System.Drawing.Color.Empty
            Gültigkeits_Datum.BackColor = System.Drawing.Color.Empty
            TTs.BackColor = System.Drawing.Color.Empty
        End If

        ' Selection 7 of Combo4 needs at least one entry in fgVerr. This exit leaves datok False
        ' without focusing a control.
        If Combo4.SelectedIndex = 7 Then
            If Len(fgVerr(1, 1)) = 0 Then
                TabA.SelectedIndex = 2
                TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
                TTs.Text = "Sie haben sonstige Zinstermine gewählt, aber keinen Zinstermin eingetragen."
                Exit Sub
            Else
                TTs.BackColor = System.Drawing.Color.Empty
            End If
        End If

        datok = True

    End Sub


    ''' <summary>
    ''' Deletes the series in row merkzeile after confirmation, by blanking every column from 1 on.
    ''' It then restores the entry fields to their defaults.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try

            reply = MsgBox("Wollen Sie die markierte Zahlungsreihe löschen ?", MsgBoxStyle.OkCancel, "Löschen ?")

            If reply = MsgBoxResult.Cancel Then
                Exit Sub
            End If

            GroupBox4.Visible = False

            For j = 1 To fg.Cols.Count - 1
                fg(merkzeile, j) = ""
            Next j

            ' Setting these values raises the ValueChanged handlers below, so Datumerrechnen
            ' recomputes Datumrech as the fields are reset.
            Begdatum.Value = DateAndTime.Today
            Betrag.Value = 0
            Check3.Checked = False
            Ratzahl.Value = 1
            Abstand.Value = 1
            Combo5.SelectedIndex = 0

            check1.Checked = False           ' Ausgewählte Zahlungen werden nachträglich dynamisiert 
            Stufen.Value = 1
            Delta.Value = 0
            Delta2.Value = 0

            ' Re-sorts fg by column 1 so the blanked row does not stay where the deleted series
            ' was.
            sortiergrid(fg, 1)

            ' Marks the data as changed and disables the edit and delete buttons until another row
            ' is chosen.
            datenänderung = True
            Button5.Enabled = False
            Button4.Enabled = False

            Bew_Bearbeiten = False
            Button2.Text = "Hinzufügen"
            fg.Select(0, 0, 0, 0)
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Derives the date of the last payment into Datumrech from the start date, the payment count,
    ''' the interval and the unit chosen in Combo5. It blanks Datumrech when the inputs are
    ''' incomplete.
    ''' </summary>
    Private Sub Datumerrechnen()

        Try
            datok = True
            If Stufen.Text = "" Then
                Stufen.Value = 0
            End If

            If Ratzahl.Text <> "" And Abstand.Text <> "" And IsDate(Begdatum.Text) = True Then
                ' A count of 0 is raised to 1, so the offset below is never negative.
                If Ratzahl.Value = 0 Then
                    Ratzahl.Value = 1
                End If
                If (IsDate(Begdatum.Value) = True) And CDbl(Ratzahl.Text) > 0 Then
                    ' Without dynamisation the last payment lies (Ratzahl - 1) intervals after the
                    ' start: 12 payments at interval 1 give 11 units. With dynamisation every
                    ' stage repeats the count, so 12 payments and 3 stages give (12 * 3 - 1) * 1 =
                    ' 35 units.
                    Dim abstand_dyn = Abstand.Value * (Ratzahl.Value - 1)
                    If Stufen.Value > 0 And check1.Checked = True Then
                        abstand_dyn = (Ratzahl.Value * Stufen.Value - 1) * Abstand.Value
                    End If

                    ' Index 0 adds months, index 1 years and index 2 days. Any other index leaves
                    ' Datumrech unchanged.
                    Select Case Combo5.SelectedIndex
                        Case 2 'Tageangabe
                            Datumrech.Value = DateAdd("d", Abstand_dyn, CDate(Begdatum.Value))
                        Case 0 'Monatsangabe
                            Datumrech.Value = DateAdd("m", Abstand_dyn, CDate(Begdatum.Value))
                        Case 1 'Jahresangabe
                            Datumrech.Value = DateAdd("yyyy", Abstand_dyn, CDate(Begdatum.Value))
                    End Select
                Else
                    Datumrech.Value = ""
                End If
            Else
                Datumrech.Value = ""
            End If
            If datok = False Then
                TTs.BackColor = System.Drawing.Color.FromArgb(255, 160, 122)
            Else
                TTs.Text = ""
                TTs.BackColor = System.Drawing.Color.Empty
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
            datok = False
        End Try

    End Sub
    Private Sub Combo5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo5.SelectedIndexChanged
        Datumerrechnen()
    End Sub

    Private Sub Combo5_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo5.Click
        Datumerrechnen()
    End Sub

    Private Sub Ratzahl_valueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ratzahl.ValueChanged
        Datumerrechnen()
    End Sub

    ''' <summary>
    ''' Stufen only enters the end-date formula when dynamisation is on, so other changes need no
    ''' recalculation.
    ''' </summary>
    Private Sub Stufen_valueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stufen.ValueChanged
        If check1.Checked = True Then
            Datumerrechnen()
        End If
    End Sub

    Private Sub Abstand_valueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Abstand.ValueChanged
        Datumerrechnen()
    End Sub

    ''' <summary>
    ''' Bound to the change, click and focus-loss events, so the end date and the enabled state of
    ''' GroupBox2 follow check1 however it is left.
    ''' </summary>
    Private Sub check1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check1.CheckedChanged, check1.Click, check1.LostFocus
        Datumerrechnen()
        check1_Ausblenden()
    End Sub
    Private Sub einblenden()
        Try
            GroupBoxE.Visible = True
            p.Enabled = True
            DruckenToolStripMenuItem.Enabled = True
            PDF_Export.Enabled = True
            ToolStripExcel.Enabled = True
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Hides the result panel and disables printing and export. It does nothing while rechnen is
    ''' True.
    ''' </summary>
    Private Sub ausblenden()
        If rechnen = False Then
            Try
                GroupBoxE.Visible = False
                GroupBox4.Visible = False
                PDF_Export.Enabled = False
                ToolStripExcel.Enabled = False
                p.Enabled = False
                DruckenToolStripMenuItem.Enabled = False
            Catch ex As Exception
                TTs.Text = "Fehler: " & ex.Message
                datok = False
            End Try
        End If
    End Sub

    Private Sub check1_Ausblenden()
        If check1.Checked = True Then
            GroupBox2.Enabled = True
        Else
            GroupBox2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The end date is recomputed before Monatsletzter runs.
    ''' </summary>
    Private Sub Begdatum_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Begdatum.LostFocus
        Datumerrechnen()
        Monatsletzter()
    End Sub

    Private Sub Begdatum_valuechange(ByVal sender As Object, ByVal e As System.EventArgs) Handles Begdatum.ValueChanged
        Datumerrechnen()
    End Sub

    Private Sub monatsende(ByVal sender As Object, ByVal e As System.EventArgs) Handles check2.Click, Stufen.LostFocus, Ratzahl.LostFocus
        Monatsletzter()
    End Sub

    ''' <summary>
    ''' Builds a preview of the current series into fg_V with the same inputs an added series would
    ''' use.
    ''' </summary>
    Private Sub Vorschau()
        Dim Dlz As Integer
        Dim Duration As Integer
        Dim Dyna As Integer
        Try
            Dlz = 1             ' Anfangswert keine Dyn.
            If (check1.Checked = True) Then
                ' Without dynamisation a single stage is passed, so Stufen has no effect on the
                ' preview.
                Duration = Stufen.Value
            Else
                Duration = 1
            End If
            If (check2.Checked = True) Then
                ultimo = 1
            Else
                ultimo = 0
            End If

            Dyna = 1            'Dyn. konstant
            ' Combo5.SelectedIndex + 1 moves the zero-based unit index into the range starting at
            ' 1.
            Zahlungsreihe(fg_V, CDate(Begdatum.Value), CDbl(Betrag.Value), CStr(Beschreibung.Value), CStr(Ratzahl.Value), CInt(Abstand.Value), Combo5.SelectedIndex + 1, Duration, CSng(Delta2.Value), CSng(Delta.Value), 1.0E+17F, -1.0E+12F, CStr(0), ultimo, False, Dlz, 1, Dyna, 0)

            ' Numbers the preview rows in column 0, starting at 1.
            For i = 1 To fg_V.Rows.Count - 1
                fg_V(i, 0) = i
            Next i

            ' Clears the selection and puts the cursor on the last preview row.
            fg_V.Select(0, 0, 0, 0)
            fg_V.Row = fg_V.Rows.Count - 1

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
            datok = False
        End Try
    End Sub


End Class
