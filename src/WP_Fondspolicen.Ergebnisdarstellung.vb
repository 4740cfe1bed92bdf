' Switches the form's result view among five grids. The chosen grid moves to (9,40) and the others
' are parked at (10000,10000), outside the visible area. Combo5's index picks the view: 0 shows fg
' with most columns hidden, 1 builds a condensed copy fgK and passes it to
' Jahresweise_Darstellen_WP to fill fgJ, 2 copies fgEff into fgEffzins, and 3 writes an input
' summary into fgG. The Combo6 handler refills fgEff via effzinsglobal before redrawing views 2
' and 3, which read fgEff and effektivzins. Columns up to index 32 of fg are addressed directly.
Option Strict Off
Imports C1.Win.C1FlexGrid

Partial Public Class WP_Fondspolicen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds fgK as a cell-by-cell copy of fg with the same row and column counts, then merges two
    ''' cost pairs and sets widths so only the condensed columns show; errors go to the TTs status
    ''' text instead of a message box.
    ''' </summary>
    Private Sub Kurzform()
        Try
            fgK.Cols.Count = fg.Cols.Count
            fgK.Rows.Count = fg.Rows.Count
            fgK.Width = fg.Width
            fgK.Height = fg.Height
            For i = 0 To fg.Rows.Count - 1
                For j = 0 To fg.Cols.Count - 1
                    fgK.Item(i, j) = fg.Item(i, j)
                Next
            Next
            ' Starts at row 1 so the header row keeps its text; late binding under Option Strict
            ' Off lets the Object cell values be added.
            For i = 1 To fgK.Rows.Count - 1
                ' Example: if fg row 5 holds 100 in column 23 and 5 in column 14, fgK gets 105 in
                ' column 23 and 0 in column 14; column 27 likewise absorbs column 26.
                fgK.Item(i, 23) = fg.Item(i, 23) + fg.Item(i, 14)
                fgK.Item(i, 14) = 0
                fgK.Item(i, 27) = fg.Item(i, 27) + fg.Item(i, 26)
                fgK.Item(i, 26) = 0
                fgK.Rows(i).Height = fg.Rows(i).Height
            Next
            ' Column 27 now carries the merged amount, so its header is renamed.
            fgK.Item(0, 27) = "Kosten"
            ' Only fgK stays on screen; the other grids are moved far off the form.
            fgK.Location = New Point(9, 40)
            fg.Location = New Point(10000, 10000)
            fgEffzins.Location = New Point(10000, 10000)
            fgG.Location = New Point(10000, 10000)
            fgJ.Location = New Point(10000, 10000)
            fgK.Cols(3).Format = "##,##0.00"
            fgK.Select(0, 0, 0, 0)
            ' Every column from 3 onward gets a thousands separator and two decimals.
            For j = 3 To fgK.Cols.Count - 1
                fgK.Cols(j).Format = "##,##0.00"
            Next
            ' A width of 0 hides a column; the visible ones are 1, 3, 4, 13, 14, 25, 27 and 29,
            ' totalling 640 inside the 665 grid width set below.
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
            fgK.Cols(14).Width = 80
            fgK.Cols(15).Width = 0
            fgK.Cols(16).Width = 0
            fgK.Cols(17).Width = 0
            fgK.Cols(18).Width = 0
            fgK.Cols(19).Width = 0
            fgK.Cols(20).Width = 0
            fgK.Cols(21).Width = 0
            fgK.Cols(22).Width = 0
            fgK.Cols(23).Width = 0
            fgK.Cols(24).Width = 0
            fgK.Cols(25).Width = 90
            fgK.Cols(26).Width = 0
            fgK.Cols(27).Width = 80
            fgK.Cols(28).Width = 0
            fgK.Cols(29).Width = 80
            fgK.Cols(30).Width = 0
            fgK.Cols(31).Width = 0
            fgK.Cols(32).Width = 0
            fgK.Width = 665
            ' Puts the selection on the top-left cell, which lies in hidden column 0.
            fgK.Select(0, 0, 0, 0)
            fgK.Rows(0).TextAlign = TextAlignEnum.CenterCenter
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Applies the view chosen in Combo5; errors are reported in a message box, and grids changed
    ''' before the failure keep their partial state.
    ''' </summary>
    Private Sub ergebnisdarstellung()
        Try
            Select Case Combo5.SelectedIndex
                Case 1
                    ' Kurzform must run first because the yearly view is built from fgK; Kurzform
                    ' also brings fgK on screen, which is undone below.
                    Kurzform()
                    Jahresweise_Darstellen_WP(fgK, fgJ)
                    fgJ.Cols(5).Width = 0
                    fgJ.Cols(9).Width = 0
                    fgJ.Width = 645
                    fgJ.Location = New Point(9, 40)
                    fg.Location = New Point(10000, 10000)
                    fgEffzins.Location = New Point(10000, 10000)
                    fgG.Location = New Point(10000, 10000)
                    fgK.Location = New Point(10000, 10000)
                Case 2
                    fg.Location = New Point(10000, 10000)
                    fgEffzins.Location = New Point(9, 40)
                    fgG.Location = New Point(10000, 10000)
                    fgJ.Location = New Point(10000, 10000)
                    fgK.Location = New Point(10000, 10000)
                    ' fgEffzins is rebuilt from fgEff each time, first taking its size and then
                    ' every cell.
                    fgEffzins.Height = fg.Height
                    fgEffzins.Width = 622
                    'Füllen
                    fgEffzins.Rows.Count = fgEff.Rows.Count
                    fgEffzins.Cols.Count = fgEff.Cols.Count
                    For i = 0 To fgEff.Rows.Count - 1
                        For j = 0 To fgEff.Cols.Count - 1
                            fgEffzins.Item(i, j) = fgEff.Item(i, j)
                        Next
                    Next
                    'Formatieren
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
                    ' Column 5 shows three decimals and column 6 five.
                    fgEffzins.Cols(5).Format = "##,##0.000"
                    fgEffzins.Cols(6).Format = "##,##0.00000"
                    fgEffzins.Cols(7).Format = "##,##0.00"
                    fgEffzins.Cols(8).Format = "##,##0.00"
                    fgEffzins.Rows(0).TextAlign = TextAlignEnum.CenterCenter
                    fgEffzins.Select(0, 0, 0, 0)
                Case 3
                    ' Thirty rows are reserved up front, and the row counter j trims them at the
                    ' end. At most 16 label rows are written: 2 for the lump sum, 3 for the
                    ' savings rate, 2 for dynamics, 6 fixed rows, 1 for fund switching and 2
                    ' closing rows.
                    fgG.Rows.Count = 30
                    fg.Location = New Point(10000, 10000)
                    fgEffzins.Location = New Point(10000, 10000)
                    fgG.Location = New Point(9, 40)
                    fgJ.Location = New Point(10000, 10000)
                    fgK.Location = New Point(10000, 10000)
                    ' j counts filled rows; row 0 is left empty and hidden below, so the first
                    ' entry lands in row 1.
                    j = 0
                    ' Only a positive amount adds the lump-sum rows; zero omits them.
                    If Einmalzahlung.Value > 0 Then
                        j += 1
                        fgG.Item(j, 1) = "Einmal-Anlage"
                        fgG.Item(j, 2) = Einmalzahlung.Text & " €"
                        j += 1
                        fgG.Item(j, 1) = "am"
                        fgG.Item(j, 2) = Einmaldatum.Text
                    End If
                    If Betrag.Value > 0 Then
                        j += 1
                        fgG.Item(j, 1) = "Wertpapier-Sparrate"
                        fgG.Item(j, 2) = Betrag.Text & " €"
                        j += 1
                        fgG.Item(j, 1) = "Erste Sparrate"
                        fgG.Item(j, 2) = ratdatum1.Text
                        j += 1
                        fgG.Item(j, 1) = "Zahlungsabstand in Monaten"
                        fgG.Item(j, 2) = combo1.Text
                        ' The dynamics rows appear only inside the savings-rate block, so they
                        ' need both a positive Betrag and check2.
                        If check2.Checked Then
                            j += 1
                            fgG.Item(j, 1) = "Dynamisierung nach jeweils"
                            fgG.Item(j, 2) = Anzahl.Text & " Zahlungen"
                            j += 1
                            fgG.Item(j, 1) = "Dynamisierung"
                            ' The percentage and the euro amount share one cell.
                            fgG.Item(j, 2) = Delta.Text & " % " & Delta2.Text & " €"
                        End If
                    End If
                    j += 1
                    fgG.Item(j, 1) = "Ertrag p.a."
                    fgG.Item(j, 2) = Zins.Text & " %"
                    j += 1
                    fgG.Item(j, 1) = "Ertragsthesaurierung"
                    fgG.Item(j, 2) = T_Satz.Text & " %"
                    j += 1
                    fgG.Item(j, 1) = "Wertsteigerung p.a."
                    fgG.Item(j, 2) = Wert_Proz.Text & " %"
                    j += 1
                    fgG.Item(j, 1) = "Ausgabeaufschlag"
                    fgG.Item(j, 2) = Agio.Text & " %"
                    j += 1
                    fgG.Item(j, 1) = "Fixkosten p.a."
                    fgG.Item(j, 2) = Fixkosten.Text & " €"
                    j += 1
                    fgG.Item(j, 1) = "Verwaltungskosten"
                    fgG.Item(j, 2) = Verwaltungskosten.Text & " %"
                    If Check7.Checked Then
                        j += 1
                        fgG.Item(j, 1) = "Fondsumschichtung alle"
                        fgG.Item(j, 2) = Format(FondsJahre.Text & " Jahre")
                    End If
                    j += 1
                    fgG.Item(j, 1) = "Anlage-Ende"
                    fgG.Item(j, 2) = Enddatum.Text
                    j += 1
                    fgG.Item(j, 1) = "Effektivzins"
                    ' Shows the value last produced through effzinsglobal, so this row reflects
                    ' the most recent recalculation.
                    fgG.Item(j, 2) = effektivzins & " %"
                    ' Columns are cut to three after filling, since only columns 1 and 2 hold
                    ' text.
                    fgG.Cols.Count = 3
                    fgG.Rows(0).Height = 0
                    fgG.Cols(0).Width = 0
                    fgG.Cols(1).Width = 200
                    fgG.Cols(2).Width = 120
                    fgG.Select(0, 0, 0, 0)
                    fgG.Cols(2).TextAlign = TextAlignEnum.RightCenter
                    fgG.Height = fg.Height
                    fgG.Width = 345
                    ' Example: with only a savings rate, no dynamics and Check7 unchecked, j ends
                    ' at 3 + 6 + 2 = 11, leaving 12 rows including the hidden header.
                    fgG.Rows.Count = j + 1
                ' Shows fg itself. Unlike fgK, column 24 is visible here and columns 14 and 26
                ' keep their original values. The visible widths add up to 630.
                Case 0
                    fg.Location = New Point(9, 40)
                    fgEffzins.Location = New Point(10000, 10000)
                    fgG.Location = New Point(10000, 10000)
                    fgJ.Location = New Point(10000, 10000)
                    fgK.Location = New Point(10000, 10000)
                    fg.Cols(3).Format = "##,##0.00"
                    ' This width is replaced by 655 at the end of the block.
                    fg.Width = 755
                    fg.Select(0, 0, 0, 0)
                    fg.Cols(3).Format = "##,##0.00"
                    fg.Cols(0).Width = 0
                    fg.Cols(1).Width = 60
                    fg.Cols(2).Width = 0
                    fg.Cols(3).Width = 70
                    fg.Cols(4).Width = 70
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
                    fg.Cols(20).Width = 0
                    fg.Cols(21).Width = 0
                    fg.Cols(22).Width = 0
                    fg.Cols(23).Width = 0
                    fg.Cols(24).Width = 70
                    fg.Cols(25).Width = 80
                    fg.Cols(26).Width = 0
                    fg.Cols(27).Width = 70
                    fg.Cols(28).Width = 0
                    fg.Cols(29).Width = 70
                    fg.Cols(30).Width = 0
                    fg.Cols(31).Width = 0
                    fg.Cols(32).Width = 0
                    fg.Width = 655
                    fg.Select(0, 0, 0, 0)
            End Select
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every change of Combo5 redraws the result area at once.
    ''' </summary>
    Private Sub Combo5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo5.SelectedIndexChanged
        ergebnisdarstellung()
    End Sub

    Private Sub Combo6_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Recalculates only while ErgBox is visible. fgEff is cleared before effzinsglobal
            ' receives fgX, 3, fgEff, effektivzins and existiert.
            If ErgBox.Visible Then
                fgEff.Clear()
                effzinsglobal(fgX, 3, fgEff, effektivzins, existiert)
                ' Views 2 and 3 are redrawn because they read fgEff and effektivzins; views 0 and
                ' 1 do not use them.
                If Combo5.SelectedIndex = 2 Or Combo5.SelectedIndex = 3 Then
                    ergebnisdarstellung()
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

End Class
