' Builds the result views of the securities savings plan and exports the visible one to Excel.
' ergebnisdarstellung picks a view from Combo5, fills or formats one grid, moves it to (9,40) and
' parks the other four result grids at (10000,10000), off the visible area. Combo5 and Combo6
' changes re-run it, and Combo6 first recomputes fgEff and effektivzins through effzinsglobal. The
' Excel click handler builds header and footer strings from flag rows in fgVW. It then exports
' whichever grid matches Combo5's current index, so export always follows the view last built.
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports C1.Win.C1Input

Partial Public Class WP2
    Inherits System.Windows.Forms.Form

#Region "Ergebnisdarstellung"

    ''' <summary>
    ''' Any exception, including an out-of-range column index when a source grid has fewer columns
    ''' than the widths below expect, is caught and shown as a message box, leaving the view half
    ''' built.
    ''' </summary>
    Private Sub ergebnisdarstellung()
        Try
            Select Case Combo5.SelectedIndex
                Case 0
                    ' View 0 is built entirely by Kurzform; unlike the other cases, no grid is
                    ' moved here.
                    Kurzform()

                Case 2
                    Kurzform()
                    ' Kurzform must run first, because the yearly view in fgJ is derived from the
                    ' short-form grid fgK.
                    Jahresweise_Darstellen_WP(fgK, fgJ)
                    fgJ.Location = New System.Drawing.Point(9, 40)
                    fg.Location = New System.Drawing.Point(10000, 10000)
                    fgEffzins.Location = New System.Drawing.Point(10000, 10000)
                    fgG.Location = New System.Drawing.Point(10000, 10000)
                    fgK.Location = New System.Drawing.Point(10000, 10000)

                Case 3 'Effektivzinsberechnung
                    fg.Location = New System.Drawing.Point(10000, 10000)
                    fgEffzins.Location = New System.Drawing.Point(9, 40)
                    fgG.Location = New System.Drawing.Point(10000, 10000)
                    fgJ.Location = New System.Drawing.Point(10000, 10000)
                    fgK.Location = New System.Drawing.Point(10000, 10000)

                    ' The copy is rebuilt on every call, so fgEffzins always reflects the current
                    ' fgEff, for example after Combo6 recomputed it.
                    fgEffzins.Height = fg.Height
                    fgEffzins.Width = 622
                    fgEffzins.Rows.Count = fgEff.Rows.Count
                    fgEffzins.Cols.Count = fgEff.Cols.Count

                    For i = 0 To fgEff.Rows.Count - 1
                        For j = 0 To fgEff.Cols.Count - 1
                            fgEffzins(i, j) = fgEff(i, j)
                        Next
                    Next
                    ' Setting Cols(8) requires fgEff to have at least nine columns. Column 0 is
                    ' hidden with width 0, and the final width of 675 replaces the earlier 622.
                    fgEffzins.Cols(0).Width = 0
                    fgEffzins.Cols(1).Width = 70
                    fgEffzins.Cols(2).Width = 80
                    fgEffzins.Cols(3).Width = 120
                    fgEffzins.Cols(4).Width = 40
                    fgEffzins.Cols(5).Width = 50
                    fgEffzins.Cols(6).Width = 105
                    fgEffzins.Cols(7).Width = 90
                    fgEffzins.Cols(8).Width = 95
                    fgEffzins.Width = 675

                    fgEffzins.Cols(2).Format = "##,##0.00"
                    fgEffzins.Cols(3).Format = "##,##0.00"
                    fgEffzins.Cols(5).Format = "##,##0.000"
                    fgEffzins.Cols(6).Format = "##,##0.00000"
                    fgEffzins.Cols(7).Format = "##,##0.00"
                    fgEffzins.Cols(8).Format = "##,##0.00"

                    fgEffzins.Rows(0).TextAlign = TextAlignEnum.CenterCenter
                    ' Selecting only cell (0,0) removes the blue highlight of the copied range.
                    fgEffzins.Select(0, 0, 0, 0)

                Case 4

                    ' Thirty rows are reserved before filling, since at most 19 rows are written
                    ' (3 + 2 + 5 + 6 + 1 + 2 when every option is active). Row 0 is skipped and
                    ' later hidden with height 0.
                    fgG.Rows.Count = 30
                    fg.Location = New System.Drawing.Point(10000, 10000)
                    fgEffzins.Location = New System.Drawing.Point(10000, 10000)
                    fgG.Location = New System.Drawing.Point(9, 40)
                    fgJ.Location = New System.Drawing.Point(10000, 10000)
                    fgK.Location = New System.Drawing.Point(10000, 10000)

                    ' j counts the last filled row. It is not declared in this method, so it must
                    ' be reset to 0 here.
                    j = 0
                    ' Optional blocks are written only for inputs above zero or for checked
                    ' options, so the summary has no empty lines. Example: only a one-off
                    ' investment gives 2 + 6 + 2 = 10 rows, j = 10.
                    If Kurswert.Value > 0 Then
                        j = j + 1
                        fgG(j, 1) = "Kurswert"
                        fgG(j, 2) = Kurswert.Text & " €"
                        j = j + 1
                        fgG(j, 1) = "am"
                        fgG(j, 2) = Kursdatum.Text
                        j = j + 1
                        fgG(j, 1) = "Anschaffungskosten"
                        fgG(j, 2) = AK.Text & " €"
                    End If

                    If Einmalzahlung.Value > 0 Then
                        j = j + 1
                        fgG(j, 1) = "Einmal-Anlage"
                        fgG(j, 2) = Einmalzahlung.Text & " €"
                        j = j + 1
                        fgG(j, 1) = "am"
                        fgG(j, 2) = Einmaldatum.Text
                    End If

                    If Betrag.Value > 0 Then
                        j = j + 1
                        fgG(j, 1) = "Wertpapier-Sparrate"
                        fgG(j, 2) = Betrag.Text & " €"
                        j = j + 1
                        fgG(j, 1) = "Erste Sparrate"
                        fgG(j, 2) = ratdatum1.Text
                        j = j + 1
                        fgG(j, 1) = "Zahlungsabstand in Monaten"
                        fgG(j, 2) = combo1.Text
                        If check2.Checked = True Then
                            j = j + 1
                            fgG(j, 1) = "Dynamisierung nach jeweils"
                            fgG(j, 2) = Anzahl.Text & " Zahlungen"
                            j = j + 1
                            fgG(j, 1) = "Dynamisierung"
                            fgG(j, 2) = Delta.Text & " % " & Delta2.Text & " €"
                        End If
                    End If

                    j = j + 1
                    fgG(j, 1) = "Ertrag p.a."
                    fgG(j, 2) = Zins.Text & " %"
                    j = j + 1
                    fgG(j, 1) = "Ertragsthesaurierung"
                    fgG(j, 2) = T_Satz.Text & " %"
                    j = j + 1
                    fgG(j, 1) = "Wertsteigerung p.a."
                    fgG(j, 2) = Wert_Proz.Text & " %"
                    j = j + 1
                    fgG(j, 1) = "Ausgabeaufschlag"
                    fgG(j, 2) = Agio.Text & " %"
                    j = j + 1
                    fgG(j, 1) = "Fixkosten p.a."
                    fgG(j, 2) = Fixkosten.Text & " €"
                    j = j + 1
                    fgG(j, 1) = "Verwaltungskosten"
                    fgG(j, 2) = Verwaltungskosten.Text & " %"

                    If Check7.Checked = True Then
                        j = j + 1
                        fgG(j, 1) = "Fondsumschichtung alle"
                        ' The ToolStripExcel_Click export finds date rows by the labels "am",
                        ' "Erste Sparrate" and "Anlage-Ende". Renaming those labels here stops
                        ' those rows from being exported as dates.
                        fgG(j, 2) = Format(FondsJahre.Text & " Jahre")
                    End If

                    j = j + 1
                    fgG(j, 1) = "Anlage-Ende"
                    fgG(j, 2) = Enddatum.Text
                    j = j + 1
                    fgG(j, 1) = "Effektivzins"
                    fgG(j, 2) = effektivzins & " %"

                    fgG.Cols.Count = 3
                    fgG.Rows(0).Height = 0
                    fgG.Cols(0).Width = 0
                    fgG.Cols(1).Width = 200
                    fgG.Cols(2).Width = 120
                    fgG.Select(0, 0, 0, 0)  'löscht die Blaue Selektion
                    fgG.Cols(2).TextAlign = TextAlignEnum.RightCenter
                    fgG.Height = fg.Height
                    fgG.Width = 345
                    ' The reserved rows are trimmed to the rows actually used. In the example
                    ' above, Rows.Count becomes 11.
                    fgG.Rows.Count = j + 1

                Case 1
                    ' The detailed plan view hides most of fg's 33 columns by giving them width 0.
                    ' Only columns 1, 3, 13, 14, 20 and 22 to 29 stay visible, and the final width
                    ' of 935 replaces the earlier 755.
                    fg.Font = New System.Drawing.Font("Arial", 7, FontStyle.Regular, GraphicsUnit.Point, (CType(0, Byte)))
                    fg.Location = New System.Drawing.Point(9, 40)
                    fgEffzins.Location = New System.Drawing.Point(10000, 10000)
                    fgG.Location = New System.Drawing.Point(10000, 10000)
                    fgJ.Location = New System.Drawing.Point(10000, 10000)
                    fgK.Location = New System.Drawing.Point(10000, 10000)

                    fg.Cols(3).Format = "##,##0.00"

                    fg.Width = 755
                    fg.Select(0, 0, 0, 0)  'löscht die Blaue Selektion
                    fg.Cols(3).Format = "##,##0.00"

                    fg.Cols(0).Width = 0
                    fg.Cols(1).Width = 60
                    fg.Cols(2).Width = 0
                    fg.Cols(3).Width = 70
                    fg.Cols(4).Width = 0
                    fg.Cols(5).Width = 0
                    fg.Cols(6).Width = 0
                    fg.Cols(7).Width = 0
                    fg.Cols(8).Width = 0
                    fg.Cols(9).Width = 0
                    fg.Cols(10).Width = 0
                    fg.Cols(11).Width = 0
                    fg.Cols(12).Width = 0
                    fg.Cols(13).Width = 70
                    fg.Cols(14).Width = 70
                    fg.Cols(15).Width = 0
                    fg.Cols(16).Width = 0
                    fg.Cols(17).Width = 0
                    fg.Cols(18).Width = 0
                    fg.Cols(19).Width = 0
                    fg.Cols(20).Width = 70
                    fg.Cols(21).Width = 0
                    fg.Cols(22).Width = 70
                    fg.Cols(23).Width = 70
                    fg.Cols(24).Width = 70
                    fg.Cols(25).Width = 80
                    fg.Cols(26).Width = 70
                    fg.Cols(27).Width = 70
                    fg.Cols(28).Width = 70
                    fg.Cols(29).Width = 70

                    fg.Cols(30).Width = 0
                    fg.Cols(31).Width = 0
                    fg.Cols(32).Width = 0

                    fg.Width = 935
                    fg.Select(0, 0, 0, 0)  'löscht die blaue Selektion

            End Select

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try

    End Sub

    Private Sub Combo5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo5.SelectedIndexChanged
        ' Every change of the view selection rebuilds the chosen view from the current data.
        ergebnisdarstellung()
    End Sub


    Private Sub Combo6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' The effective interest rate is recomputed only while the result box is shown. fgEff
            ' is cleared first, so no rows from the previous calculation remain when effzinsglobal
            ' refills it from fgX.
            If ErgBox.Visible = True Then
                fgEff.Clear()
                effzinsglobal(fgX, 3, fgEff, effektivzins, existiert)
                ' The effective-interest and summary views are rebuilt, because they show fgEff and effektivzins.
                If Combo5.SelectedIndex = 3 Or Combo5.SelectedIndex = 4 Then
                    ergebnisdarstellung()
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

#End Region

#Region "Drucken"

    Private Sub ToolStripExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExcel.Click
        Try

            ' docname joins module name, program name and file name with five spaces, and it is
            ' used in both the footer and the header.
            docname = Modulname & Programmname & "     " & Dateiname

            'Fußzeilentext wird in einem String gespeichert
            Fußzeile = ""
            ' The fgVW rows act as switches: a non-empty value in rows 14, 15, 13 and 16 adds
            ' docname, row 2, row 11 and row 16 respectively. &L, &R, &D, &P and &N are Excel
            ' header/footer codes for left section, right section, date, page number and page
            ' count. Example: with only row 14 set, the result is "&L" + docname + vbCr + Fußtext
            ' + vbCr + "&D&RSeite: &P/&N".
            If Convert.ToString(fgVW(14, 1)) <> "" Then Fußzeile = "&L" & docname
            If Convert.ToString(fgVW(15, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(2, 1)
            If Convert.ToString(fgVW(13, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(11, 1)
            If Convert.ToString(fgVW(16, 1)) <> "" Then Fußzeile = Fußzeile + vbCr + fgVW(16, 1)
            ' Fußtext and the date and page line are always appended, so the footer is never empty
            ' even when all switches are off.
            Fußzeile = Fußzeile + vbCr + Fußtext
            Fußzeile = Fußzeile + vbCr + "&D" + "&R" + "Seite: " + "&P" + "/" + "&N"

            'Kopfzeilentext wird in einem String gespeichert
            Extra_Headline = ""

            ' The extra headline dialog appears only when row 22 holds "1". An empty dialog entry
            ' leaves Extra_Headline empty.
            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then Extra_Headline = ÜbSchrift.Plus_Headline.Text
            End If

            ' Kopfzeile and Fußzeile are kept outside this method rather than passed to
            ' Excel_Export.
            Kopfzeile = ""

            If Trim(Extra_Headline) <> "" Then Kopfzeile = "&L" & Extra_Headline
            If Convert.ToString(fgVW(17, 1)) <> "" Then Kopfzeile = ("&L" & Kopfzeile) + vbCr + fgVW(2, 1)
            If Convert.ToString(fgVW(3, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + docname

            If Convert.ToString(fgVW(18, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(18, 1)
            If Convert.ToString(fgVW(19, 1)) <> "" Then Kopfzeile = Kopfzeile + vbCr + fgVW(19, 1)

            ' Each index exports the grid that ergebnisdarstellung shows for that same index. The
            ' export therefore contains whatever that grid held when the view was last built.
            If Combo5.SelectedIndex = 0 Then

                ' Column 1 holds the payment dates. Typing it as Date before export lets the dates
                ' be exported as date values.
                fgK.Cols(1).DataType = GetType(Date)
                Excel_Export(fgK, Excel_Speicherort, True)

            ElseIf Combo5.SelectedIndex = 1 Then

                fg.Cols(1).DataType = GetType(Date)
                Excel_Export(fg, Excel_Speicherort, True)

            ElseIf Combo5.SelectedIndex = 2 Then

                Excel_Export(fgJ, Excel_Speicherort, True)
                ' Only the yearly grid gets its selection cleared after export.
                fgJ.Select(0, 0, 0, 0)  'löscht die blaue Selektion


            ElseIf Combo5.SelectedIndex = 3 Then

                fgEffzins.Cols(1).DataType = GetType(Date)
                Excel_Export(fgEffzins, Excel_Speicherort, True)

            ElseIf Combo5.SelectedIndex = 4 Then

                ' The summary grid mixes text, amounts and dates in column 2. Its date rows are
                ' typed individually, found by matching the label in column 1 written by
                ' ergebnisdarstellung.
                For r As Integer = 1 To fgG.Rows.Count - 1
                    Select Case Convert.ToString(fgG(r, 1))
                        Case "am", "Erste Sparrate", "Anlage-Ende"
                            fgG.Rows(r).DataType = GetType(Date)
                    End Select
                Next
                Excel_Export(fgG, Excel_Speicherort, True)

            End If

        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try

    End Sub


#End Region

End Class
