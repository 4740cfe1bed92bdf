' Validates the form's inputs, switches the dynamization options on and off, shows or hides the
' result and output controls, passes edit-menu commands on as keystrokes, and prints one result
' grid. datencheck clears the shared flag datok at its start and sets it to True only after every
' check has passed. Along the way it also sets the shared values dat2, dat3, Firstdatum and
' Next_Fondsumschichtungsjahr. drucken builds the page header and footer from the settings grid
' fgVW, then prints the grid chosen in Combo5 with a preview.
Imports System.Math
Imports C1.Win.C1FlexGrid

Partial Public Class WP_Fondspolicen
    Inherits System.Windows.Forms.Form

#Region "Beginn Nebenprogramme"

#Region "Öffnen der Nebenprogramme"

    Private Sub check2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check2.CheckedChanged
        ' The dynamization checkbox and its option group are kept in step on every change.
        checker2()
    End Sub

#End Region

#Region "Checker"

    ''' <summary>
    ''' GroupBox2's enabled state mirrors check2. Disabling the group also disables every control
    ''' inside it.
    ''' </summary>
    Private Sub checker2()
        Try
            If check2.Checked = True Then
                GroupBox2.Enabled = True
            Else
                GroupBox2.Enabled = False
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

#End Region

#Region "Eingabekontrolle"

    ''' <summary>
    ''' Each failed check highlights the offending control and the status field TTs in salmon,
    ''' switches to the tab holding it, focuses it and leaves early with datok still False. A
    ''' passing check clears those colours again.
    ''' </summary>
    Private Sub datencheck()
        Try
            Dim Leerfelder As Object
            Dim Antwort As Integer

            Dim Datumdifferenz As Integer

            Dim CR As C1.Win.C1FlexGrid.CellRange

            datok = False

            ' Empty numeric fields are set to zero first, so the comparisons below never see a
            ' blank value.
            If Einmalzahlung.Text = "" Then Einmalzahlung.Value = 0
            If Betrag.Text = "" Then Betrag.Value = 0
            If Anzahl.Text = "" Then Anzahl.Value = 0
            If Delta.Text = "" Then Delta.Value = 0
            If Delta2.Text = "" Then Delta2.Value = 0
            If DynAnz.Text = "" Then DynAnz.Value = 0
            If Maxsparrate.Text = "" Then Maxsparrate.Value = 0
            If Minsparrate.Text = "" Then Minsparrate.Value = 0
            If Zins.Text = "" Then Zins.Value = 0

            'Check Startdatum
            If Einmalzahlung.Value = 0 Then Einmaldatum.Value = ratdatum1.Value

            ' The comparison converts the string literal to a Date under the current culture. When
            ' there is no one-off payment, Einmaldatum has just been copied from ratdatum1, so
            ' this check and the next one test the same date.
            If Einmaldatum.Value < "01.01.2009" Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = ("Das Modul gilt für Zeiträume ab 01.01.2009")
                Einmaldatum.BackColor = Color.FromArgb(255, 160, 122)
                Einmaldatum.Focus()
                Exit Sub
            Else
                Einmaldatum.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If

            If ratdatum1.Value < "01.01.2009" Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = ("Das Modul gilt für Zeiträume ab 01.01.2009")
                ratdatum1.BackColor = Color.FromArgb(255, 160, 122)
                ratdatum1.Focus()
                Exit Sub
            Else
                ratdatum1.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If

            ' A zero amount stands for "no payment of this kind", and its date is replaced by a
            ' far-future sentinel. Firstdatum is therefore the earlier of the dates that actually
            ' carry a payment. If both amounts are zero, Firstdatum is the sentinel, and the
            ' Enddatum check below always fails.
            If Einmalzahlung.Value <> 0 Then dat2 = Einmaldatum.Value Else dat2 = "31.12.9999"
            If Betrag.Value <> 0 Then dat3 = ratdatum1.Value Else dat3 = "31.12.9999"

            If dat2 < dat3 Then
                Firstdatum = dat2
            Else
                Firstdatum = dat3
            End If

            If Check7.Checked Then
                ' The next reallocation year is counted from the first payment year. For example,
                ' a first payment in 2012 with FondsJahre = 5 gives 2012 + 5 - 1 = 2016. Without
                ' Check7 the end year is used. This value is set before Enddatum is checked, so it
                ' is set even if that check fails.
                Next_Fondsumschichtungsjahr = Year(Firstdatum) + FondsJahre.Value - 1
            Else
                Next_Fondsumschichtungsjahr = Year(Enddatum.Value)
            End If

            ' The end date must be strictly later than the first payment date, so an equal date is
            ' rejected.
            If Enddatum.Value <= Firstdatum Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = ("Das Berechnungsdatum muss nach dem " & Firstdatum & " liegen.")
                Enddatum.BackColor = Color.FromArgb(255, 160, 122)
                Enddatum.Focus()
                Exit Sub
            Else
                Enddatum.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If

            ' Only the calendar years of Einmaldatum and Enddatum are compared, not the full
            ' dates. For example, 15.12.2010 to 01.01.2110 counts as 100 years and triggers the
            ' warning. Choosing Cancel leaves the method with datok False and no highlight.
            Datumdifferenz = Year(Enddatum.Value) - Year(Einmaldatum.Value)

            If Datumdifferenz >= 100 Then
                Antwort = MsgBox("Warnung: Zwischen Anfangsdatum und Enddatum liegen " & Datumdifferenz & " Jahre. Die Berechnung ist zeitaufwendig. Wollen Sie weiterrechnen ?", MsgBoxStyle.OkCancel, "Berechnen ?")
                If Antwort = MsgBoxResult.Cancel Then Exit Sub
            End If

            ' With dynamization on, the number of payments between adjustments must be positive.
            ' The Else branch also clears the highlight when dynamization is off.
            If Anzahl.Value = 0 And check2.Checked = True Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = "Sie haben Dynamisierung gewählt. Die Anzahl der Zahlungen, nach denen eine Anpassung der Sparrate erfolgt muss gößer 0 sein."
                Anzahl.BackColor = Color.FromArgb(255, 160, 122)
                Anzahl.Focus()
                Exit Sub
            Else
                Anzahl.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If

            ' The count of dynamization steps is checked only when both dynamization and the step
            ' limit (check3) are switched on.
            If check2.Checked = True And check3.Checked = True And DynAnz.Value = 0 Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = "Sie haben Dynamisierung gewählt und Begrenzung der Dynamisierungsstufen. Die Anzahl der Dynamisierungsstufen muss größer 0 sein."
                DynAnz.BackColor = Color.FromArgb(255, 160, 122)
                DynAnz.Focus()
                Exit Sub
            Else
                DynAnz.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If

            ' The maximum rate must be strictly greater than the starting rate. For example,
            ' Betrag 100 with Maxsparrate 100 is rejected.
            If check4.Checked = True And check2.Checked = True And Maxsparrate.Value <= Betrag.Value Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = ("Der maximale Sparbetrag muss größer sein als der Anfangssparbetrag")
                Maxsparrate.BackColor = Color.FromArgb(255, 160, 122)
                Maxsparrate.Focus()
                Exit Sub
            Else
                Maxsparrate.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If

            ' In the same way, the minimum rate must be strictly below the starting rate.
            If check5.Checked = True And check2.Checked = True And Minsparrate.Value >= Betrag.Value Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = ("Der minimale Sparbetrag muss kleiner sein als der Anfangssparbetrag")
                Minsparrate.BackColor = Color.FromArgb(255, 160, 122)
                Minsparrate.Focus()
                Exit Sub
            Else
                Minsparrate.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If

            ' Leerfelder counts empty cells in columns 1 and 2 of fgzins. The rows are scanned
            ' after sortiergrid has been applied to the grid.
            Leerfelder = 0
            sortiergrid(fgzins, 1)
            ' Trace per row: a complete row adds 0 and the scan continues. A row with exactly one
            ' blank cell reaches 1 and aborts with the tab switched to the rate table. A fully
            ' blank row goes straight from 0 to 2, resets the style of the whole grid to "White"
            ' and ends the scan. Rows below the first blank row are therefore never checked. If
            ' all 49 rows are complete, the style is left unchanged.
            For i = 1 To 49
                If fgzins.Item(i, 1) = "" Then Leerfelder = Leerfelder + 1
                If fgzins.Item(i, 2) = "" Then Leerfelder = Leerfelder + 1
                If Leerfelder = 2 Then
                    CR = fgzins.GetCellRange(1, 1, fgzins.Rows.Count - 1, fgzins.Cols.Count - 1)
                    CR.Style = fgzins.Styles("White")
                    Exit For
                ElseIf Leerfelder < 3 And Leerfelder > 0 Then
                    TabA.SelectedIndex = 1
                    TTs.BackColor = Color.FromArgb(255, 160, 122)
                    TTs.Text = ("Mindestens eine Zeile der Tabelle enthält unvollständige Eingaben")
                    Exit Sub
                End If
            Next
            ' This is the only place datok becomes True, reached only after every check above has
            ' passed.
            datok = True
            TTs.BackColor = Color.Empty
            TTs.Text = ""

        Catch ex As Exception
            ' After an exception datok stays False, because it was cleared at the start.
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

#End Region

#Region "Einblenden / Ausblenden"

    ''' <summary>
    ''' Hides the result box and disables printing, PDF export and Excel export together. einblenden
    ''' reverses exactly these five changes.
    ''' </summary>
    Private Sub Ausblenden()
        Try
            ErgBox.Visible = False
            p.Enabled = False
            DruckenToolStripMenuItem.Enabled = False
            PDF_Export.Enabled = False
            ToolStripExcel.Enabled = False
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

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

#End Region

#Region "ToolStripEinträge"

    Private Sub RückgängigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RückgängigToolStripMenuItem.Click
        ' This sends End and then Backspace to the focused control, which removes its last
        ' character.
        SendKeys.Send("{end}")
        SendKeys.Send("{Backspace}")
    End Sub

    Private Sub AusschneidenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusschneidenToolStripMenuItem.Click
        ' Home followed by Shift+End selects the whole line of the focused control, so cut takes
        ' the entire content.
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(X)")
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' Copy likewise selects the whole line first, so it always copies the entire content.
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(C)")
    End Sub

    Private Sub EinfügenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinfügenToolStripMenuItem.Click
        ' Paste selects the whole line first, so the pasted text replaces the current content
        ' instead of being inserted.
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(V)")
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        ' Opens the help at this form's keyword, as F1 does.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpProvider1.GetHelpKeyword(Me))
    End Sub

    ''' <summary>
    ''' The print button and the print menu entry share the same routine.
    ''' </summary>
    Private Sub p_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p.Click
        drucken()
    End Sub

    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click
        drucken()
    End Sub

#End Region

#Region "Drucken"

    Private Sub drucken()
        Try
            ' docname is used as the preview title, the print job name and a possible header or
            ' footer line.
            docname = Modulname & Programmname & "     " & Dateiname

            ' Each footer line depends on whether a given row of fgVW is non-empty. Row 14 adds
            ' docname, row 15 adds fgVW(2,1), row 13 appends " - " and fgVW(11,1) to the current
            ' line, and row 16 adds its own text.
            Fußzeile = ""
            If Convert.ToString(fgVW(14, 1)) <> "" Then
                Fußzeile = Fußzeile + ControlChars.Lf + docname
            End If
            If Convert.ToString(fgVW(15, 1)) <> "" Then
                Fußzeile = Fußzeile + ControlChars.Lf + fgVW(2, 1)
            End If
            If Convert.ToString(fgVW(13, 1)) <> "" Then
                Fußzeile = Fußzeile + " - " + fgVW(11, 1)
            End If
            If Convert.ToString(fgVW(16, 1)) <> "" Then
                Fußzeile = Fußzeile + ControlChars.Lf + fgVW(16, 1)
            End If
            ' The footer always ends with Fußtext and today's short date, followed by "Seite {0} /
            ' {1}". PrintGrid fills {0} with the page number and {1} with the page count. The tabs
            ' move the page counter into a later section of the footer line.
            Fußzeile = Fußzeile + ControlChars.Lf + Fußtext + ControlChars.Lf + Format(Date.Now, "d") + ControlChars.Tab + ControlChars.Tab + "Seite {0} / {1}"

            Extra_Headline = ""
            ' When fgVW(22,1) is "1", the ÜbSchrift dialog is shown modally, and any non-empty
            ' text entered there becomes the first header line.
            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then Extra_Headline = ÜbSchrift.Plus_Headline.Text
            End If

            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then Kopfzeile = Extra_Headline

            ' Header lines are joined with line feeds. Without an extra headline, the header
            ' therefore starts with an empty line whenever row 17 is set. The closing line feed at
            ' the end is always added.
            If Convert.ToString(fgVW(17, 1)) <> "" Then
                Kopfzeile = Kopfzeile + vbLf + fgVW(2, 1)
            End If

            If Convert.ToString(fgVW(3, 1)) <> "" Then
                Kopfzeile = Kopfzeile & vbLf & docname
            End If

            If Convert.ToString(fgVW(18, 1)) <> "" Then
                Kopfzeile = Kopfzeile + vbLf + fgVW(18, 1)
            End If
            If Convert.ToString(fgVW(19, 1)) <> "" Then
                Kopfzeile = Kopfzeile + vbLf + fgVW(19, 1)
            End If
            Kopfzeile = Kopfzeile & vbLf

            Dim pd As Printing.PrintDocument
            Dim pps As Printing.PageSettings
            ' This Combo5 has no "Detail", so its index is shifted onto the cases: 0 fg, 1 fgJ,
            ' 2 fgEffzins, 3 fgG, as ergebnisdarstellung shows them; fgK (case 0) only for -1.
            Select Case Combo5.SelectedIndex + 1
                ' Each case sets up its grid's own preview dialog and print document in the same
                ' way. The preview is maximized and titled with docname.
                Case 0
                    Dim Pre As System.Windows.Forms.Form = fgK.PrintParameters.PrintPreviewDialog
                    Pre.Text = Modulname & Programmname & "     " & Dateiname
                    Pre.StartPosition = FormStartPosition.Manual
                    Pre.WindowState = FormWindowState.Maximized

                    'Eigenschaften fürs Drucken
                    pd = fgK.PrintParameters.PrintDocument
                    pps = pd.DefaultPageSettings
                    ' Margins are given in hundredths of an inch: half an inch on the left and 1.8
                    ' inches at the bottom, which leaves room for the multi-line footer.
                    pps.Margins.Left = 50
                    pps.Margins.Bottom = 180
                    pps.Landscape = True

                    ' The selection is collapsed to a single cell before the grid is printed.
                    fgK.Select(0, 0, 0, 0)
                    fgK.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                    fgK.PrintGrid(Modulname & Programmname & "     " & Dateiname, PrintGridFlags.ShowPreviewDialog, Kopfzeile, Fußzeile)

                Case 1
                    Dim Pre As System.Windows.Forms.Form = fg.PrintParameters.PrintPreviewDialog
                    Pre.Text = Modulname & Programmname & "     " & Dateiname
                    Pre.StartPosition = FormStartPosition.Manual
                    Pre.WindowState = FormWindowState.Maximized

                    'Eigenschaften fürs Drucken
                    pd = fg.PrintParameters.PrintDocument
                    pps = pd.DefaultPageSettings
                    pps.Margins.Left = 50
                    pps.Margins.Bottom = 180
                    pps.Landscape = True

                    fg.Select(0, 0, 0, 0)
                    fg.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                    fg.PrintGrid(Modulname & Programmname & "     " & Dateiname, PrintGridFlags.ShowPreviewDialog, Kopfzeile, Fußzeile)

                Case 2
                    Dim Pre As System.Windows.Forms.Form = fgJ.PrintParameters.PrintPreviewDialog
                    Pre.Text = Modulname & Programmname & "     " & Dateiname
                    Pre.StartPosition = FormStartPosition.Manual
                    Pre.WindowState = FormWindowState.Maximized

                    'Eigenschaften fürs Drucken
                    pd = fgJ.PrintParameters.PrintDocument
                    pps = pd.DefaultPageSettings
                    pps.Margins.Left = 50
                    pps.Margins.Bottom = 180
                    ' In this branch SelectedIndex is 1, so the page is printed in landscape.
                    If Combo5.SelectedIndex = 0 Then pps.Landscape = False Else pps.Landscape = True

                    fgJ.Select(0, 0, 0, 0)
                    fgJ.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                    fgJ.PrintGrid(Modulname & Programmname & "     " & Dateiname, PrintGridFlags.ShowPreviewDialog, Kopfzeile, Fußzeile)

                Case 3
                    Dim Pre As System.Windows.Forms.Form = fgEffzins.PrintParameters.PrintPreviewDialog
                    Pre.Text = Modulname & Programmname & "     " & Dateiname
                    Pre.StartPosition = FormStartPosition.Manual
                    Pre.WindowState = FormWindowState.Maximized

                    'Eigenschaften fürs Drucken
                    pd = fgEffzins.PrintParameters.PrintDocument
                    pps = pd.DefaultPageSettings
                    pps.Margins.Left = 50
                    pps.Margins.Bottom = 180
                    ' The grids in cases 3 and 4 print in portrait, while cases 0 to 2 print in
                    ' landscape.
                    pps.Landscape = False

                    fgEffzins.Select(0, 0, 0, 0)
                    fgEffzins.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                    fgEffzins.PrintGrid(Modulname & Programmname & "     " & Dateiname, PrintGridFlags.ShowPreviewDialog, Kopfzeile, Fußzeile)

                Case 4
                    Dim Pre As System.Windows.Forms.Form = fgG.PrintParameters.PrintPreviewDialog
                    Pre.Text = Modulname & Programmname & "     " & Dateiname
                    Pre.StartPosition = FormStartPosition.Manual
                    Pre.WindowState = FormWindowState.Maximized

                    'Eigenschaften fürs Drucken
                    pd = fgG.PrintParameters.PrintDocument
                    pps = pd.DefaultPageSettings
                    pps.Margins.Left = 50
                    pps.Margins.Bottom = 180
                    pps.Landscape = False

                    fgG.Select(0, 0, 0, 0)
                    fgG.PrintParameters.HeaderFont = New Font("Tahoma", 10)
                    fgG.PrintGrid(Modulname & Programmname & "     " & Dateiname, PrintGridFlags.ShowPreviewDialog, Kopfzeile, Fußzeile)

            End Select
        Catch ex As Exception
            ' Printing errors are shown in a message box and nothing is printed.
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

#End Region

#End Region

End Class
