' Validates the savings-plan input on the WP2 form before a calculation and handles its menu and
' toolbar commands. datencheck runs the checks in a fixed order and stops at the first failure,
' showing a message in TTs, colouring the field, switching TabA to the page involved and focusing
' the field. datencheck also sets the shared values datok, dat1 to dat3, Firstdatum and
' Next_Fondsumschichtungsjahr. datok is True only if every check passed. The edit menu items work
' by sending keystrokes to the focused control, and both print commands call drucken.
Imports Geldanlagen.Module2
Partial Public Class WP2
    Inherits System.Windows.Forms.Form

    Private Sub check2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles check2.CheckedChanged

        checker2()

    End Sub
    ''' <summary>
    ''' Enables the dynamisation settings in GroupBox2 only while check2 is ticked, so the group
    ''' always matches the checkbox.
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
    ''' <summary>
    ''' datok is cleared first and set again only on the last line, so every early exit, a cancelled
    ''' prompt and a caught exception all leave it False.
    ''' </summary>
    Private Sub datencheck()
        Try

            datok = False
            ' Empty fields are set to 0 so the later comparisons work with numbers.
            If Einmalzahlung.Text = "" Then Einmalzahlung.Value = 0
            If Betrag.Text = "" Then Betrag.Value = 0
            If Anzahl.Text = "" Then Anzahl.Value = 0
            If Delta.Text = "" Then Delta.Value = 0
            If Delta2.Text = "" Then Delta2.Value = 0
            If DynAnz.Text = "" Then DynAnz.Value = 0
            If Maxsparrate.Text = "" Then Maxsparrate.Value = 0
            If Minsparrate.Text = "" Then Minsparrate.Value = 0
            If Zins.Text = "" Then Zins.Value = 0
            ' With no single payment, Einmaldatum takes the first rate date so the date checks and
            ' the year span below still have a meaningful value.
            If Einmalzahlung.Value = 0 Then
                Einmaldatum.Value = ratdatum1.Value
            End If

            ' The text literal is converted to a Date for the comparison. The same cut-off is
            ' checked for all three dates in turn.
            If Kursdatum.Value < "01.01.2009" Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = "Das Modul gilt für Zeiträume ab 01.01.2009"
                Kursdatum.BackColor = Color.FromArgb(255, 160, 122)
                Kursdatum.Focus()
                Exit Sub
            Else
                Kursdatum.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If

            If Einmaldatum.Value < "01.01.2009" Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = "Das Modul gilt für Zeiträume ab 01.01.2009"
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
                TTs.Text = "Das Modul gilt für Zeiträume ab 01.01.2009"
                ratdatum1.BackColor = Color.FromArgb(255, 160, 122)
                ratdatum1.Focus()
                Exit Sub
            Else
                ratdatum1.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If

            ' Each source that is not used gets 31.12.9999, so it can never be the earliest date.
            ' Example: no holding, single payment on 01.03.2010, rates from 01.01.2010, so dat1 is
            ' 31.12.9999, dat2 is 01.03.2010, dat3 is 01.01.2010 and Firstdatum becomes
            ' 01.01.2010.
            If Kurswert.Value <> 0 Or AK.Value <> 0 Then
                dat1 = CDate(Kursdatum.Value)
            Else
                dat1 = CDate("31.12.9999")
            End If
            If Einmalzahlung.Value <> 0 Then
                dat2 = CDate(Einmaldatum.Value)
            Else
                dat2 = CDate("31.12.9999")
            End If
            If Betrag.Value <> 0 Then
                dat3 = CDate(ratdatum1.Value)
            Else
                dat3 = CDate("31.12.9999")
            End If
            If dat1 < dat2 Then
                Firstdatum = dat1
            Else
                Firstdatum = dat2
            End If
            If dat3 < Firstdatum Then
                Firstdatum = dat3
            End If
            ' With Check7 ticked the first fund switch year is counted from the planning start.
            ' Example: Firstdatum in 2010 and FondsJahre 5 give 2010 + 5 - 1 = 2014. Otherwise it
            ' is the end year.
            If Check7.Checked = True Then
                Next_Fondsumschichtungsjahr = Year(Firstdatum) + FondsJahre.Value - 1
            Else
                Next_Fondsumschichtungsjahr = Year(Enddatum.Value)
            End If
            ' Only when there is an existing holding (AK or Kurswert) must the single payment lie
            ' on or after Kursdatum.
            If AK.Value <> 0 Or Kurswert.Value <> 0 Then
                If Einmalzahlung.Value <> 0 And Einmaldatum.Value < Kursdatum.Value Then
                    TabA.SelectedIndex = 0
                    TTs.BackColor = Color.FromArgb(255, 160, 122)
                    TTs.Text = "Das Datum der Einmalzahlung muss nach Planungsbeginn = " & vbCr & Kursdatum.Text & " liegen."
                    Einmaldatum.BackColor = Color.FromArgb(255, 160, 122)
                    Einmaldatum.Focus()
                    Exit Sub
                Else
                    Einmaldatum.BackColor = Color.Empty
                    TTs.BackColor = Color.Empty
                End If
            End If

            ' The same rule for the first savings rate, again only when there is an existing
            ' holding.
            If AK.Value <> 0 Or Kurswert.Value <> 0 Then
                If Betrag.Value <> 0 And ratdatum1.Value < Kursdatum.Value Then
                    TabA.SelectedIndex = 0
                    TTs.BackColor = Color.FromArgb(255, 160, 122)
                    TTs.Text = "Das Datum der 1. Sparrate muss nach Planungsbeginn = " & vbCr & Kursdatum.Text & " liegen."
                    ratdatum1.BackColor = Color.FromArgb(255, 160, 122)
                    ratdatum1.Focus()
                    Exit Sub
                Else
                    ratdatum1.BackColor = Color.Empty
                    TTs.BackColor = Color.Empty
                End If
            End If
            ' The end date must be strictly later than the earliest active date. If no source is
            ' active, Firstdatum stays 31.12.9999 and this check fails for any earlier end date.
            If Enddatum.Value <= Firstdatum Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = "Das Berechnungsdatum muss nach dem " & Firstdatum & " liegen."
                Enddatum.BackColor = Color.FromArgb(255, 160, 122)

                Enddatum.Focus()
                Exit Sub
            Else
                Enddatum.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If
            Dim diff As Integer
            diff = (Year(Enddatum.Value) - Year(Einmaldatum.Value))
            If diff >= 100 Then
                If MsgBox("Warnung: Zwischen Anfangsdatum und Enddatum liegen " & diff & " Jahre. Die Berechnung ist zeitaufwendig. Wollen Sie weiterrechnen ?", vbOKCancel, "Berechnen ?") = 2 Then
                    Exit Sub
                End If
            End If
            'wenn dynamisierung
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
            ' In VB the = binds tighter than And, so this reads: dynamisation on, stage limit
            ' ticked and zero stages.
            If check2.Checked And check3.Checked = True And DynAnz.Value = 0 Then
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
            ' With a maximum rate enabled, it must exceed the starting rate Betrag. Equal values
            ' are rejected.
            If check4.Checked And check2.Checked = True And Maxsparrate.Value <= Betrag.Value Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = "Der maximale Sparbetrag muss größer sein als der Anfangssparbetrag"
                Maxsparrate.BackColor = Color.FromArgb(255, 160, 122)
                Maxsparrate.Focus()
                Exit Sub
            Else
                Maxsparrate.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If
            ' With a minimum rate enabled, it must be below the starting rate. Equal values are
            ' rejected here too.
            If check5.Checked And check2.Checked = True And Minsparrate.Value >= Betrag.Value Then
                TabA.SelectedIndex = 0
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = "Der minimale Sparbetrag muss kleiner sein als der Anfangssparbetrag"
                Minsparrate.BackColor = Color.FromArgb(255, 160, 122)
                Minsparrate.Focus()
                Exit Sub
            Else
                Minsparrate.BackColor = Color.Empty
                TTs.BackColor = Color.Empty
            End If
            ' k counts the empty cells of the current row. A row with one or two empty cells exits
            ' at once, so k is still 0 at the start of each row that is reached.
            Dim k
            k = 0
            ' The rows are scanned only after the call to sortiergrid.
            sortiergrid(fgzins, 1)
            ' Rows 1 to 49 are read in order. The first fully empty row ends the scan as valid,
            ' and every row before it must be complete.
            For i = 1 To 49
                'alle Eingabefelder leer
                If fgzins(i, 1) = "" Then
                    k = k + 1
                End If
                If fgzins(i, 2) = "" Then
                    k = k + 1
                End If
                If fgzins(i, 3) = "" Then
                    k = k + 1
                End If
                ' With all three cells empty, the whole data area of the grid is reset to the
                ' White style.
                If k = 3 Then

                    Dim rangetot As C1.Win.C1FlexGrid.CellRange
                    rangetot = fgzins.GetCellRange(1, 1, fgzins.Rows.Count - 1, fgzins.Cols.Count - 1)
                    rangetot.Style = fgzins.Styles("White")
                    Exit For
                End If
                ' Example: a row with two filled cells and an empty third gives k = 1. That
                ' rejects the input and switches TabA to the table page (index 1).
                If k < 3 And k > 0 Then
                    TabA.SelectedIndex = 1
                    TTs.BackColor = Color.FromArgb(255, 160, 122)
                    TTs.Text = "Mindestens eine Zeile der Tabelle enthält unvollständige Eingaben"
                    Exit Sub
                End If
            Next
            ' Reached only when no check failed, so the message line is cleared.
            datok = True
            TTs.BackColor = Color.Empty
            TTs.Text = ""
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Hides the result box and disables the p button, print, PDF and Excel. einblenden below
    ''' reverses exactly these five settings.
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

    ''' <summary>
    ''' The keys go to whichever control has focus. End then Backspace removes the last character of
    ''' its text.
    ''' </summary>
    Private Sub RückgängigToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RückgängigToolStripMenuItem.Click
        SendKeys.Send("{end}")
        SendKeys.Send("{Backspace}")

    End Sub

    ''' <summary>
    ''' Home then Shift+End selects the whole line of the focused control before Ctrl+X cuts it.
    ''' </summary>
    Private Sub AusschneidenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusschneidenToolStripMenuItem.Click
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(X)")

    End Sub

    ''' <summary>
    ''' Selects the whole line in the same way and copies it with Ctrl+C.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        SendKeys.Send("{home}")
        SendKeys.Send("+({end})")
        SendKeys.Send("^(C)")

    End Sub

    ''' <summary>
    ''' Selects the whole line first, so the pasted text replaces the field's content instead of
    ''' being inserted into it.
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
    ''' The p button and the print menu item both start the same printing routine.
    ''' </summary>
    Private Sub p_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p.Click
        drucken()
    End Sub
    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click
        drucken()
    End Sub
End Class
