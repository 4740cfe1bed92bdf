' Handles editing of the interest-change grid fgzins and runs the savings calculation for the fund
' policy form. While a cell is edited, each accepted keystroke is mirrored into the shared string
' inhalt, which the comma check reads. Leaving the grid sorts it by date. Berechnen_Click turns
' the checkboxes and inputs into shared fields such as ant, Dynanz_R, ultimo and the rate limits,
' then runs iteration once or repeatedly. iteration rebuilds the grid fg from payments, interest
' conditions, fees and interest dates, sorts it and hands it to zinsstaffelrechnen_LV, whose
' column 29 holds the value read afterwards.
Imports System.Globalization

Partial Public Class WP_Fondspolicen
    Inherits System.Windows.Forms.Form


#Region "Ereignissteuerung"
    Public Sub fgzins_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgzins.KeyPressEdit
        Dim hi, ascii, length As Integer
        Try
            ascii = Asc(e.KeyChar)
            ' Column 1 takes date characters: digits, '.', DEL (127) and backspace. Column 2 takes
            ' rate characters: digits, ',', DEL and backspace.
            If e.Col = 1 Then 'Zahlen
                If Not (e.KeyChar = "."c Or e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" _
                    Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" _
                    Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = Chr(127) Or e.KeyChar = ControlChars.Back) Then
                    e.Handled = True
                    e.KeyChar = ""
                End If
            ElseIf e.Col = 2 Then
                If Not (e.KeyChar = ","c Or e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" _
                Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" _
                Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = Chr(127) Or e.KeyChar = ControlChars.Back) Then
                    e.Handled = True
                Else
                    ' A rate may only be typed once its row has a date, so the selection jumps
                    ' back to column 1 of the same row.
                    If Len(fgzins(e.Row, 1)) = 0 Then
                        e.Handled = True
                        e.KeyChar = ""
                        fgzins.Select(e.Row, 1, e.Row, 1)
                        Exit Sub
                    ElseIf e.KeyChar = Chr(44) Then
                        If Len(inhalt) = 0 Then
                            e.Handled = True
                            e.KeyChar = ""
                            Exit Sub
                        Else
                            length = Len(inhalt)
                            For hi = 0 To Len(inhalt) - 1
                                If inhalt.Substring(hi, 1) = "," Then
                                    e.Handled = True
                                    e.KeyChar = ""
                                    Exit Sub
                                End If
                            Next
                        End If
                    End If
                End If

            End If
            ' Only keystrokes that get past the checks above reach this tracking, which marks the
            ' data as changed and appends the key to inhalt.
            datenänderung = True
            Call Ausblenden()
            Call zahl(inhalt, e.KeyChar)
            ' Typing in the last row adds a new row, so the grid always keeps an empty row at the
            ' bottom for the next entry.
            If e.Row = fgzins.Rows.Count - 1 Then
                fgzins.Rows.Count = fgzins.Rows.Count + 1
            End If

        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    Private Sub fgzins_cellleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgzins.LeaveCell
        'Beim Verlassen des Feldes werden die Inhaltskontrollvariablen gelöscht
        inhalt = ""
    End Sub
    ''' <summary>
    ''' Only date cells are checked. The text must match the format held in zulässig for the current
    ''' culture and is then rewritten as CStr of the parsed date, so every stored date has the same
    ''' form.
    ''' </summary>
    Private Sub fgzins_cellchanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgzins.CellChanged
        If e.Col = 1 Then
            Try
                If Len(fgzins(fgzins.Row, fgzins.Col)) > 0 Then
                    loctoParseExact = DateTime.ParseExact(fgzins(fgzins.Row, fgzins.Col), zulässig, CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None)
                    fgzins(fgzins.Row, fgzins.Col) = CStr(loctoParseExact)
                    TTs.Text = ""
                    TTs.BackColor = System.Drawing.Color.Empty
                    With fgzins.GetCellRange(fgzins.Row, fgzins.Col, fgzins.Row, fgzins.Col)
                        .Style = fgzins.Styles("white")
                    End With
                End If
            Catch
                ' A date that fails to parse is cleared, the status bar turns salmon and the cell
                ' gets the "red" style until a valid date replaces it.
                fgzins(fgzins.Row, e.Col) = ""
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = "Das eingegebene Datum war fehlerhaft"
                With fgzins.GetCellRange(fgzins.Row, e.Col, fgzins.Row, e.Col)
                    .Style = fgzins.Styles("red")
                End With
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Turning KeyPreview off keeps the form's KeyDown handler from turning Enter into Tab while
    ''' the grid is being edited.
    ''' </summary>
    Private Sub fgzins_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgzins.GotFocus
        'Beim Betreten der Zelle wird Keypreview ausgeschaltet
        KeyPreview = False
    End Sub

    Private Sub fgzins_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgzins.LostFocus
        Try
            'Beim Verlassen des Gitters werden die Inhaltskontrollvariablen gelöscht und sortiert
            KeyPreview = True
            inhalt = ""
            ' Sorting by column 1 on leaving keeps the rows in date order. iteration relies on
            ' this because it stops at the first row without a date and rate.
            Call Module2.sortiergrid(fgzins, 1)
            ' The tab page icon shows whether at least one interest change has been entered in the
            ' first row.
            If fgzins(1, 1) <> "" Then
                TabA.TabPages(1).ImageIndex = 0
            Else
                TabA.TabPages(1).ImageIndex = -1
            End If
        Catch ex As Exception
            MsgBox("Fehler: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps inhalt in step with the text typed in the current cell. Backspace (code 8) removes the
    ''' last character, and on an empty string it leaves it empty. Any other key is appended, so
    ''' "3,5" followed by backspace gives "3,".
    ''' </summary>
    Private Sub zahl(ByRef inhalt As String, ByVal e As String)
        'Inhaltskontrollen während der Beschreibung einer Routine der flex-grids
        Try
            If Asc(e) = 8 Then 'Rückengeste
                If Len(inhalt) > 0 Then
                    inhalt = inhalt.Substring(0, Len(inhalt) - 1)
                End If
            Else
                inhalt = inhalt & e
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    Private Sub ratdatum1_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ratdatum1.LostFocus
        Call Monatsletzter()
    End Sub

    ''' <summary>
    ''' Checks whether ratdatum1 is the last day of its month by adding one day and seeing whether
    ''' the month changes. For 30 April the next day is 1 May and the day is not 31, so check1 is
    ''' ticked. For 31 January the month also changes, but the day-31 test leaves check1 as it was.
    ''' </summary>
    Private Sub Monatsletzter()
        Try
            Dim merktagmon As Object = CDate(ratdatum1.Value).Day
            Dim lavom, lavom1 As Object
            Dim datum1, datum2 As DateTime
            datum1 = CDate(ratdatum1.Value)
            lavom = DatePart("m", datum1)
            datum2 = DateAdd("d", 1, datum1)
            lavom1 = DatePart("m", datum2)
            ' In both branches check1 is hidden, so the user never sees the box being set.
            If lavom <> lavom1 And merktagmon <> 31 Then
                check1.Visible = False
                check1.Checked = True
            Else
                check1.Visible = False
            End If
        Catch ex As Exception
            MsgBox("Fehler: " + ex.Message)
        End Try
    End Sub

    Private Sub WP_Fondspolicen_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter moves focus to the next control. The form receives this only while KeyPreview
            ' is on, that is, outside fgzins.
            If e.KeyCode = Keys.Enter Then
                ProcessTabKey(True)
                e.Handled = True
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        Call Änderungscheck()
        ' Änderungscheck can leave datenänderung set, for example when unsaved changes remain, and
        ' then the form is not cleared.
        If datenänderung = True Then Exit Sub
        Call leeren()
    End Sub


    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Call Änderungscheck()
        Close()
    End Sub

#End Region

#Region "Berechnungen"

    Private Sub Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Berechnen.Click
        Try
            ' When Vollversion is False, the interest rate, the starting capital and the rate of
            ' every dated interest row are overwritten before the calculation.
            If Vollversion = False Then
                Zins.Value = 8
                Einmalzahlung.Value = 15000
                For i = 1 To fgzins.Rows.Count - 1
                    If IsDate(fgzins(i, 1)) Then
                        fgzins(i, 2) = 8
                    End If
                Next
                prompt = "In der Testversion werden einige Eingabefelder überschrieben:" & Chr(13) & _
                  "Zins = 8%" & Chr(13) & _
                  "Anfangsvermögen: 15.000 €"
                reply = MsgBox(prompt, , "OK")
            End If
            Kopfzeile = Modulname + Programmname + "     " + Dateiname
            TabA.Focus()
            TabA.SelectedIndex = 0
            ' datencheck sets datok. If the input is invalid, nothing is calculated and fg keeps
            ' its old content.
            Call datencheck()
            If datok = False Then
                Cursor = Cursors.Default
                Exit Sub
            End If
            fg.Clear()
            If check3.Checked = True Then
                Dynanz_R = DynAnz.Value
            Else
                Dynanz_R = 0
            End If
            If check1.Checked = True Then
                ultimo = 1
            Else
                ultimo = 0
            End If

            If check2.Checked = True Then
                ant = Anzahl.Value
                Delta_R = Delta.Value
                Delta2_R = Delta2.Value
                If check3.Checked = True Then
                    Dynanz_R = DynAnz.Value
                Else
                    Dynanz_R = 0
                End If
                If check4.Checked = True Then
                    maxsparrate_R = Maxsparrate.Value
                Else
                    ' Without an upper or lower limit on the savings rate, ±99999999999 serves as
                    ' an unbounded bound.
                    maxsparrate_R = 99999999999
                End If
                If check5.Checked = True Then
                    minsparrate_R = Minsparrate.Value
                Else
                    minsparrate_R = -99999999999
                End If

            Else
                ant = 0
                Delta_R = 0
                Delta2_R = 0
                Dynanz_R = 0
                maxsparrate_R = 99999999999
                minsparrate_R = -99999999999
            End If

            ' When rb2 is not checked, iteration runs once with the entered Wert_Proz. Otherwise
            ' Wert_Proz is solved by the secant method so that the final value in column 29 equals
            ' Ablaufleistung.
            If rb2.Checked = False Then
                Call iteration()
            Else
                Wert_Proz.Value = 5
                Call iteration()
                Ko1 = fg(fg.Rows.Count - 1, 29)
                B1 = Wert_Proz.Value
                Wert_Proz.Value = 10
                Call iteration()
                Ko2 = fg(fg.Rows.Count - 1, 29)
                B2 = Wert_Proz.Value
                Ko1 = Ko1 - Ablaufleistung.Value
                Ko2 = Ko2 - Ablaufleistung.Value
                hi1 = 0
                Do
                    hi1 = hi1 + 1
                    ' Secant step: the next rate is where the line through (B1, Ko1) and (B2, Ko2)
                    ' crosses zero. For B1=5, Ko1=-200, B2=10, Ko2=300 the new value is 5 +
                    ' 200·5/500 = 7.
                    Wert_Proz.Value = B1 - Ko1 * (B2 - B1) / (Ko2 - Ko1)
                    Call iteration()
                    B1 = B2
                    Ko1 = Ko2
                    B2 = Wert_Proz.Value
                    Ko2 = fg(fg.Rows.Count - 1, 29) - Ablaufleistung.Value
                Loop Until Math.Abs(Ko2 - Ko1) < Ablaufleistung.Value * 0.0001 Or hi1 = 5
            End If

            fgEff.Clear()

            ' The effective rate is derived from fgX, which zinsstaffelrechnen_LV filled during
            ' the last iteration.
            effzinsglobal(fgX, 3, fgEff, effektivzins, existiert)
            Combo5.SelectedIndex = 1
            Call ergebnisdarstellung()

            Call einblenden()
            fg.Row = fg.Rows.Count - 1
        Catch ex As Exception
            MsgBox("Fehler: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds fg from scratch on every call, so Berechnen_Click can call it repeatedly with
    ''' different values of Wert_Proz.
    ''' </summary>
    Private Sub iteration()

        fg.Clear()

        merkindex = 1
        agio_Proz = Agio.Value / 100
        Anz_Fondsjahre = FondsJahre.Value
        Fix_Kost = Fixkosten.Value
        Verw_Kost_Proz = Verwaltungskosten.Value
        Ausschüttungs_Satz = 1 - T_Satz.Value / 100
        Vertragsbeginn_LV = CDate(Vertragsbeginn.Value)
        Geburtsdatum = CDate(GebDatum.Value)

        ' Subtracting one month makes the fee period inclusive. With Kosten_Monate = 60, fees run
        ' from Firstdatum through the 59th month after it.
        Gebühren_Enddatum = DateAdd(DateInterval.Month, Kosten_Monate.Value - 1, Firstdatum)
        startzeile = 1
        ' The first pass generates the payment rows only to add up column 4 into gesamtbeiträge.
        ' The grid is then cleared and rebuilt.
        If Einmalzahlung.Value > 0 Then
            startzeile = fg.Rows.Count
            Zahlungsreihe_LV(fg, CDate(Einmaldatum.Value), Einmalzahlung.Value, "Startkapital", 1, combo1.SelectedIndex + 1, 1, 1, 0, 0, 0, 0, Enddatum.Value, ultimo, False, startzeile, 1, 1, 0)
        End If

        If Betrag.Value <> 0 Then

            startzeile = fg.Rows.Count
            Zahlungsreihe_LV(fg, CDate(ratdatum1.Value), Betrag.Value, "Sparrate", ant, combo1.SelectedIndex + 1, 1, Dynanz_R, Delta2_R, Delta_R, maxsparrate_R, minsparrate_R, Enddatum.Value, ultimo, False, startzeile, 1, 1, 0)

        End If
        gesamtbeiträge = 0
        For i = 1 To fg.Rows.Count - 1
            gesamtbeiträge = gesamtbeiträge + fg(i, 4)
        Next i

        fg.Clear()
        ' The engine leaves column 1 typed String; dates must sort as dates.
        fg.Cols(1).DataType = GetType(Date)

        startzeile = 1
        ' The base condition starts at Firstdatum with the current Zins and Wert_Proz. Each row of
        ' fgzins then adds a rate change of its own.
        Zinskonditionenreihe_WP(fg, Firstdatum, "Zinsänderung", 1, 1, 1, Wert_Proz.Value, Zins.Value, Zins.Value, 0, Zins.Value, Zins.Value, 0, 1, Enddatum.Value, 1, startzeile)

        For i = 1 To fgzins.Rows.Count - 1
            ' The loop ends at the first row that lacks a valid date or a rate, so entries below a
            ' gap are ignored. Dates on or after Enddatum are skipped.
            If IsDate(fgzins(i, 1)) And fgzins(i, 2) <> "" Then
                If CDate(fgzins(i, 1)) < Enddatum.Value Then
                    startzeile = startzeile + 1
                    Zinskonditionenreihe_WP(fg, CDate(fgzins(i, 1)), "Zinsänderung", 1, 1, 1, fgzins(i, 2), 0, 0, 0, 0, 0, 0, 1, Enddatum.Value, 1, startzeile)
                End If
            Else
                Exit For
            End If
        Next


        If Einmalzahlung.Value > 0 Then
            startzeile = fg.Rows.Count
            ' This second pass passes Verwaltungskosten as the last argument, where the counting
            ' pass passed 0.
            Zahlungsreihe_LV(fg, CDate(Einmaldatum.Value), Einmalzahlung.Value, "Startkapital", 1, combo1.SelectedIndex + 1, 1, 1, 0, 0, 0, 0, Enddatum.Value, ultimo, False, startzeile, 1, 1, Verwaltungskosten.Value)
        End If
        If Betrag.Value <> 0 Then
            startzeile = fg.Rows.Count
            Zahlungsreihe_LV(fg, CDate(ratdatum1.Value), Betrag.Value, "Sparrate", ant, combo1.SelectedIndex + 1, 1, Dynanz_R, Delta2_R, Delta_R, maxsparrate_R, minsparrate_R, Enddatum.Value, ultimo, False, startzeile, 1, 1, Verwaltungskosten.Value)
        End If
        If Abschlusskosten.Value > 0 And Kosten_Monate.Value > 0 Then
            startzeile = fg.Rows.Count
            ' The acquisition fee is a negative monthly amount spread over Kosten_Monate. For
            ' total contributions of 30000 € at 4 %, 1200 € spread over 60 months gives -20.00 €
            ' per month after rounding.
            gebühr = -(gesamtbeiträge * Abschlusskosten.Value / 100) / Kosten_Monate.Value
            Call runden(gebühr, 2)
            Zahlungsreihe_Gebühr(fg, Firstdatum, gebühr, "Abschlussgebühr", ant, combo1.SelectedIndex + 1, 1, Dynanz_R, Delta2_R, Delta_R, maxsparrate_R, minsparrate_R, Gebühren_Enddatum, ultimo, False, startzeile, 1, 1, 0)
        End If
        'Zinsterminreihe erzeugen

        startzeile = fg.Rows.Count
        Zinsterminreihe(fg, Firstdatum, "Zinstermin", Combo4.SelectedIndex, Enddatum.Value, startzeile, 2)
        ' Rows are ordered by date and then by column 5, so entries on the same day follow a fixed
        ' order before the ledger is computed.
        fg.Cols(1).Sort = C1.Win.C1FlexGrid.SortFlags.Ascending
        fg.Cols(5).Sort = C1.Win.C1FlexGrid.SortFlags.Ascending
        fg.Sort(C1.Win.C1FlexGrid.SortFlags.UseColSort, 1, 5)
        ' zinsstaffelrechnen_LV fills fgV and fgX from the sorted fg. Its column 29 in the last
        ' row is the value that Berechnen_Click compares with Ablaufleistung.
        zinsstaffelrechnen_LV(fg, fgV, combo7.SelectedIndex, check6.Checked, fgX)

    End Sub
#End Region

End Class
