' Form logic for entering rate-change dates and computing a savings and investment schedule in the
' grid fg. Berechnen_Click validates input, then fills fg with rows for interest conditions,
' payments and interest dates. It sorts those rows by date and passes them to the schedule and
' effective-rate routines. Focus handlers on fgzins switch the form's KeyPreview off while the
' grid is edited, so that WP2_KeyDown only turns Enter into Tab outside the grid. Kurzform builds
' a condensed copy fgK of fg and moves the other result grids out of view.
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports Microsoft.VisualBasic.FileIO
Partial Public Class WP2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only column 1 of fgzins holds dates. A non-empty entry must match the format(s) in zulässig
    ''' under the current culture. On success it is rewritten in the standard date string form, the
    ''' status line is cleared and the cell is styled white. An empty cell is left alone.
    ''' </summary>
    Private Sub fgzins_cellchanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgzins.CellChanged
        If e.Col = 1 Then
            Try
                If Len(fgzins.Item(fgzins.Row, fgzins.Col)) > 0 Then
                    loctoParseExact = DateTime.ParseExact(fgzins.Item(fgzins.Row, fgzins.Col), zulässig, Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None)
                    fgzins.Item(fgzins.Row, fgzins.Col) = CStr(loctoParseExact)
                    TTs.Text = ""
                    TTs.BackColor = Color.Empty
                    Dim cr As CellRange = fgzins.GetCellRange(fgzins.Row, fgzins.Col, fgzins.Row, fgzins.Col)   ' get rectangle
                    cr.Style = fgzins.Styles("white")
                End If
            Catch
                ' Any parse failure clears the cell, colours the status line salmon, shows the
                ' error text and marks the cell with the "red" style, so a bad date never stays in
                ' the grid.
                fgzins.Item(fgzins.Row, e.Col) = ""
                TTs.BackColor = Color.FromArgb(255, 160, 122)
                TTs.Text = "Das eingegebene Datum war fehlerhaft"
                Dim cr As CellRange = fgzins.GetCellRange(fgzins.Row, e.Col, fgzins.Row, e.Col)   ' get rectangle
                cr.Style = fgzins.Styles("red")
            End Try
        End If
    End Sub

    Private Sub fgzins_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgzins.GotFocus
        ' While the grid has focus, Enter must reach the grid editor instead of WP2_KeyDown,
        ' which would turn it into a Tab.
        KeyPreview = False
    End Sub

    Private Sub fgzins_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgzins.LostFocus
        Try
            ' KeyPreview is restored so Enter again moves focus. The rows are re-sorted by date
            ' (column 1), and the second tab shows image 0 only when the first data row has a
            ' date.
            KeyPreview = True
            inhalt = ""
            sortiergrid(fgzins, 1)
            If fgzins.Item(1, 1) <> "" Then
                TabA.TabPages.Item(1).ImageIndex = 0
            Else
                TabA.TabPages.Item(1).ImageIndex = -1
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds up typed text one character at a time. Character code 8 (Backspace) removes the last
    ''' character, and does nothing on empty text. Any other character is appended. An empty e makes
    ''' Asc throw, which is caught and shown in TTs.
    ''' </summary>
    Private Sub zahl(ByRef inhalt As String, ByVal e As String)
        Try
            If Asc(e) = 8 Then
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
        Monatsletzter()
    End Sub

    ''' <summary>
    ''' Ticks check1 when ratdatum1 is the last day of a month other than the 31st. For example, 30
    ''' April plus one day is 1 May, so the months differ and the day is 30, and check1 is checked.
    ''' For 31 January the day is 31, so it is not touched; for 15 March the month stays the same.
    ''' check1 is hidden in every case. Its value becomes Partallow in Berechnen_Click.
    ''' </summary>
    Private Sub Monatsletzter()
        Try
            Dim Datum1, Datum2 As Date
            Dim Startdatum As Date = ratdatum1.Value
            Dim Monat1, Monat2 As Object
            Dim Tag As Object = Startdatum.Day
            Datum1 = ratdatum1.Value
            Monat1 = DatePart("m", Datum1)
            Datum2 = DateAdd("d", 1, Datum1)
            Monat2 = DatePart("m", Datum2)
            If Monat1 <> Monat2 And Tag <> 31 Then
                check1.Visible = False
                check1.Checked = True
            Else
                check1.Visible = False
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    Private Sub WP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' Receives keys only while KeyPreview is True. Enter is then treated as Tab and moves
            ' focus forward to the next control.
            If e.KeyCode = Keys.Enter Then
                ProcessTabKey(True)
                e.Handled = True
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        Änderungscheck()
        ' The form is cleared only when datenänderung is False after Änderungscheck has run.
        If datenänderung = True Then Exit Sub
        leeren()
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Änderungscheck()
        Me.Close()
    End Sub

    Private Sub Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Berechnen.Click
        Try

            ' Without the full version, rate, one-off payment and every dated rate-change row are
            ' forced to fixed values before computing. The user is told which fields were
            ' overwritten.
            If Not Vollversion Then
                Zins.Value = 8
                Einmalzahlung.Value = 15000
                For i = 1 To fgzins.Rows.Count - 1
                    If IsDate(fgzins.Item(i, 1)) Then fgzins.Item(i, 2) = 8
                Next
                prompt = "In der Testversion werden einige Eingabefelder überschrieben:" & Chr(13) & "Zins = 8%" & Chr(13) & "Anfangsvermögen: 15.000 €"
                reply = MsgBox(prompt, , "OK")
            End If

            Kopfzeile = Modulname & Programmname & "     " & Dateiname
            Dim Anz, Block, ich As Integer
            Dim Partallow As Byte
            Dim DeltaWert, Delta2Wert, maxrate, minrate As Double

            TabA.Focus()
            TabA.SelectedIndex = 0
            ' datencheck sets datok. On failure the calculation stops before fg is touched.
            datencheck()
            If Not datok Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            fg.Clear()
            ' The engine leaves column 1 typed String; dates must sort as dates.
            fg.Cols(1).DataType = GetType(Date)
            ' ich is the running row index handed to the row-generating routines. It starts at 1
            ' for the first interest condition.
            ich = 1
            If check3.Checked = True Then
                Block = DynAnz.Value
            Else
                Block = 0
            End If
            If check1.Checked = True Then
                Partallow = 1
            Else
                Partallow = 0
            End If

            ' Growth parameters for the savings rate apply only with check2. Without it there is
            ' no growth, no block count and open bounds. The ±99999999999 limits stand for no max
            ' or min savings rate.
            If check2.Checked Then
                ' Zuwachsmöglichkeit einbeziehen
                Anz = Anzahl.Value
                DeltaWert = Delta.Value
                Delta2Wert = Delta2.Value

                If check3.Checked = True Then
                    Block = DynAnz.Value
                Else
                    Block = 0
                End If
                If check4.Checked = True Then
                    maxrate = Maxsparrate.Value
                Else
                    maxrate = 99999999999.0#
                End If
                If check5.Checked = True Then
                    minrate = Minsparrate.Value
                Else
                    minrate = -99999999999.0#
                End If
            Else
                Anz = 0
                DeltaWert = 0
                Delta2Wert = 0
                Block = 0
                maxrate = 99999999999.0#
                minrate = -99999999999.0#
            End If
            merkindex = 1
            agio_Proz = Agio.Value / 100
            Anz_Fondsjahre = FondsJahre.Value
            Fix_Kost = Fixkosten.Value
            Verw_Kost_Proz = Verwaltungskosten.Value
            ' Ausschüttungs_Satz is the share kept after tax, for example a T_Satz of 25 gives
            ' 0.75.
            Ausschüttungs_Satz = (1 - T_Satz.Value / 100)

            ' The first interest condition starts at Firstdatum with the main rate Zins. Each
            ' valid row of fgzins then adds a further condition.
            Zinskonditionenreihe_WP(fg, Firstdatum, "Zinsänderung", 1, 1, 1, Wert_Proz.Value, Zins.Value, Zins.Value, 0.0, Zins.Value, Zins.Value, 0, 1, Enddatum.Value, 1, ich)

            For i = 1 To Me.fgzins.Rows.Count - 1
                ' The loop stops at the first row lacking a date or a rate. Rows dated on or after
                ' Enddatum are skipped, but later rows are still checked.
                If Not (IsDate(fgzins.Item(i, 1)) And fgzins.Item(i, 2) <> "") Then
                    Exit For
                ElseIf CDate(fgzins.Item(i, 1)) < Enddatum.Value Then
                    ich = ich + 1
                    Zinskonditionenreihe_WP(fg, fgzins.Item(i, 1), "Zinsänderung", 1, 1, 1, fgzins.Item(i, 3), fgzins.Item(i, 2), fgzins.Item(i, 2), 0.0, fgzins.Item(i, 2), fgzins.Item(i, 2), 0, 1, Enddatum.Value, 1, ich)
                End If
            Next

            ' Startkapital
            ich = fg.Rows.Count
            ' Before each payment series, ich is set to the current row count so new rows are
            ' appended after existing ones. combo1's index is shifted to be 1-based.
            If AK.Value <> 0 Or Kurswert.Value <> 0 Then Zahlungsreihe_WP(fg, Kursdatum.Value, AK.Value, Kurswert.Value, "Startkapital", 1, combo1.SelectedIndex + 1, 1, 1, 0.0, 0.0, 0.0, 0.0, Enddatum.Value, Partallow, False, ich, 1, 1, CDbl(Agio.Value))
            ' Einmalzahlung
            If Einmalzahlung.Value > 0 Then
                ich = fg.Rows.Count
                ' The one-off payment is booked with the same label and parameters as the starting
                ' capital, only with its own date and amount.
                Zahlungsreihe_WP(fg, Einmaldatum.Value, Einmalzahlung.Value, Einmalzahlung.Value, "Startkapital", 1, combo1.SelectedIndex + 1, 1, 1, 0.0, 0.0, 0.0, 0.0, Enddatum.Value, Partallow, False, ich, 1, 1, CDbl(Agio.Value))
            End If
            ' Sparprozess
            If Betrag.Value <> 0 Then
                ich = fg.Rows.Count
                ' Only the savings rate receives the repeat count Anz, the block size and the
                ' growth and bound values chosen above.
                Zahlungsreihe_WP(fg, ratdatum1.Value, Betrag.Value, Betrag.Value, "Sparrate", Anz, combo1.SelectedIndex + 1, 1, Block, Delta2Wert, DeltaWert, maxrate, minrate, Enddatum.Value, Partallow, False, ich, 1, 1, CDbl(Agio.Value))
            End If
            ' Zinstermine
            ich = fg.Rows.Count
            Zinsterminreihe(fg, Firstdatum, "Zinstermin", Combo4.SelectedIndex, Enddatum.Value, ich, 2)
            fg.Cols(1).Sort = SortFlags.Ascending
            fg.Cols(5).Sort = SortFlags.Ascending
            ' Sorting columns 1 to 5 with their own settings orders rows by date and, for equal
            ' dates, by column 5. The schedule routine that follows relies on this order.
            fg.Sort(SortFlags.UseColSort, 1, 5)
            zinsstaffelrechnen_WP(fg, fgV, combo7.SelectedIndex, check6.Checked, fgX)
            fgEff.Clear()
            ' The effective rate is computed from column 3 of fgX, which zinsstaffelrechnen_WP
            ' fills. It must therefore run after the schedule.
            effzinsglobal(fgX, 3, fgEff, effektivzins, existiert)
            Combo5.SelectedIndex = 2

            ergebnisdarstellung()
            einblenden()
            ' Selecting the last row leaves the final balance as the current row.
            fg.Row = fg.Rows.Count - 1


        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try

    End Sub

    Private Sub Kurzform()
        Try
            ' fgK is first made a full cell-by-cell copy of fg, including row heights.
            fgK.Cols.Count = fg.Cols.Count
            fgK.Rows.Count = fg.Rows.Count
            fgK.Width = fg.Width
            fgK.Height = fg.Height
            For i = 0 To fg.Rows.Count - 1
                For j = 0 To fg.Cols.Count - 1
                    fgK.Item(i, j) = fg.Item(i, j)
                Next
            Next
            For i = 1 To fgK.Rows.Count - 1
                ' Column 14 is folded into column 23 and column 26 into column 27, and the source
                ' columns are zeroed. Column 27 is therefore relabelled "Kosten".
                fgK.Item(i, 23) = fg.Item(i, 23) + fg.Item(i, 14)
                fgK.Item(i, 14) = 0
                fgK.Item(i, 27) = fg.Item(i, 27) + fg.Item(i, 26)
                fgK.Item(i, 26) = 0
                fgK.Rows.Item(i).Height = fg.Rows.Item(i).Height
            Next
            'ufg setzen
            fgK.Item(0, 27) = "Kosten"
            fgK.Location = New Point(9, 40)
            ' The other result grids are moved far off-screen rather than hidden, so fgK takes
            ' their place at (9,40).
            fg.Location = New Point(10000, 10000)
            fgEffzins.Location = New Point(10000, 10000)
            fgG.Location = New Point(10000, 10000)
            fgJ.Location = New Point(10000, 10000)
            fgK.Cols(3).Format = "##,##0.00"
            fgK.Select(0, 0, 0, 0)
            For j = 3 To fgK.Cols.Count - 1
                fgK.Cols(j).Format = "##,##0.00"
            Next
            ' A width of 0 hides a column. Only columns 1, 3, 4, 13, 20, 23, 25, 27, 28 and 29
            ' stay visible. The fixed width 825 of fgK matches their sum.
            fgK.Cols(0).Width = 0
            fgK.Cols(1).Width = 70
            fgK.Cols(2).Width = 0
            fgK.Cols(3).Width = 80
            fgK.Cols(4).Width = 80
            fgK.Cols(5).Width = 0
            fgK.Cols(6).Width = 0
            fgK.Cols(7).Width = 0
            fgK.Cols(8).Width = 0
            fgK.Cols(9).Width = 0
            fgK.Cols(10).Width = 0
            fgK.Cols(11).Width = 0
            fgK.Cols(12).Width = 0
            fgK.Cols(13).Width = 80
            fgK.Cols(14).Width = 0
            fgK.Cols(15).Width = 0
            fgK.Cols(16).Width = 0
            fgK.Cols(17).Width = 0
            fgK.Cols(18).Width = 0
            fgK.Cols(19).Width = 0
            fgK.Cols(20).Width = 80
            fgK.Cols(21).Width = 0
            fgK.Cols(22).Width = 0
            fgK.Cols(23).Width = 80
            fgK.Cols(24).Width = 0
            fgK.Cols(25).Width = 90
            fgK.Cols(26).Width = 0
            fgK.Cols(27).Width = 80
            fgK.Cols(28).Width = 80
            fgK.Cols(29).Width = 80
            fgK.Cols(30).Width = 0
            fgK.Cols(31).Width = 0
            fgK.Cols(32).Width = 0
            fgK.Width = 825
            fgK.Select(0, 0, 0, 0)
            fgK.Rows(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try

    End Sub

End Class
