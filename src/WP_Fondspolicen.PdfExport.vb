' Turns one of the form's result grids into a PDF when the export button is clicked, choosing the
' grid by the selected entry of Combo5. Each branch builds the same footer and header text from
' switch and text cells in row 1 of fgVW, and may ask for an extra headline through the ÜbSchrift
' dialog. It then forces one fixed row, resets the selection, writes marks into the grid's row and
' column UserData, and passes grid, header and footer to FlexPdfCreator. The texts are kept in
' variables declared outside this method, so they hold the values of the last export afterwards.
Imports C1.Win.C1FlexGrid
Imports Microsoft.VisualBasic.ControlChars
Partial Public Class WP_Fondspolicen
    Inherits System.Windows.Forms.Form
#Region "Daten exportieren"
    ''' <summary>
    ''' Exports the grid chosen in Combo5 as a PDF, as ergebnisdarstellung shows it: index 0 fg,
    ''' 1 fgJ, 2 fgEffzins, 3 fgG; fgK is no view of its own, so its branch is only for -1.
    ''' Header and footer come from row 1 of fgVW.
    ''' </summary>
    Private Sub PDF_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDF_Export.Click

        ' The dialog and the PDF save both run inside this Try, so a failure in any branch ends
        ' the export with a message. Grid changes already made stay in place.
        Try
            ' Joins module, program and file name, with five spaces before the file name. It is
            ' rebuilt on every click and used in both the header and the footer.
            docname = Modulname + Programmname + "     " + Dateiname
            ' With nothing selected the export falls back to fgK. Any index other than -1 to 3
            ' matches no branch and exports nothing.
            If Combo5.SelectedIndex = -1 Then
                ' Footer lines come in a fixed order: document name, the value of fgVW column 2,
                ' the value of column 11, the text of column 16, then Fußtext. Each switch cell
                ' adds its line only when it is not empty.
                Fußzeile = ""
                ' Only this first line is added without a leading CR, so an empty column 14 makes
                ' the footer start with a line break. For example, setting only column 15 gives CR
                ' + column 2 + CR + Fußtext.
                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If

                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(2, 1))
                End If

                ' Column 13 is the switch, but the text added comes from column 11.
                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(11, 1))
                End If

                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(16, 1))
                End If
                ' Fußtext is appended in every case, so the footer holds at least one CR.
                Fußzeile = Fußzeile + CR + Fußtext


                ' Cleared on each export, so a headline typed for an earlier run is not reused.
                Extra_Headline = ""
                ' A "1" in column 22 opens ÜbSchrift modally. Plus_Headline is read once the
                ' dialog closes, whatever result it returned.
                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()
                    If ÜbSchrift.Plus_Headline.Text <> "" Then
                        Extra_Headline = ÜbSchrift.Plus_Headline.Text
                    End If
                End If
                Kopfzeile = ""
                ' The dialog text is stored as typed, but it reaches the header only if it is not
                ' blank after trimming. Typing "   " fills Extra_Headline yet leaves Kopfzeile
                ' empty.
                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If

                ' Header order is extra headline, column 2 (switched by 17), document name
                ' (switched by column 3), then the texts of columns 18 and 19. Without an extra
                ' headline the header starts with CR.
                If Convert.ToString(fgVW(17, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(2, 1))
                End If

                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + docname
                End If

                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(18, 1))
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(19, 1))
                End If

                ' Forces one fixed row on the grid, and the setting stays after the export.
                fgK.Rows.Fixed = 1
                ' Moves the selection to the top-left cell 0,0 before the grid reaches the
                ' exporter.
                fgK.Select(0, 0, 0, 0)

                Dim SeitenNr1 As Integer, RZeile1 As Integer, aRowPp1 As Integer
                Dim aRowPCount1 As Integer, aColPCount1 As Integer, col1 As Integer
                aRowPp1 = 40
                aColPCount1 = fgK.Cols.Count
                ' Starts at row 1, the fixed count, so rows 40, 80, 120 and so on get "*". Every
                ' other row gets Nothing, which overwrites any earlier UserData.
                For RZeile1 = fgK.Rows.Fixed To fgK.Rows.Count - 1
                    fgK.Rows(RZeile1).UserData = IIf(RZeile1 Mod aRowPp1 = 0, "*", Nothing)
                Next
                ' The divisor is Cols.Count and col never reaches it, so the result is zero only
                ' for column 0. The loop visits column 0 only when the grid has no fixed columns;
                ' with 8 columns and Cols.Fixed 1, nothing is marked.
                For col1 = fgK.Cols.Fixed To fgK.Cols.Count - 1
                    fgK.Cols(col1).UserData = IIf(col1 Mod aColPCount1 = 0, "*", Nothing)
                Next

                ' Built with True and saved with Save(1), like the fg, fgJ and fgEffzins branches.
                Dim exporter1 As New FlexPdfCreator(fgK, Kopfzeile, Fußzeile, True)
                exporter1.Save(1)

            ElseIf Combo5.SelectedIndex = 0 Then
                ' Same footer, headline and header steps as the fgK branch; only the grid at the
                ' end differs.
                Fußzeile = ""
                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If

                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(2, 1))
                End If

                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(11, 1))
                End If

                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(16, 1))
                End If
                Fußzeile = Fußzeile + CR + Fußtext


                Extra_Headline = ""
                ' Each branch opens the dialog itself, so the user is asked once per export
                ' whichever grid is chosen.
                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()
                    If ÜbSchrift.Plus_Headline.Text <> "" Then
                        Extra_Headline = ÜbSchrift.Plus_Headline.Text
                    End If
                End If
                Kopfzeile = ""
                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If

                If Convert.ToString(fgVW(17, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(2, 1))
                End If

                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + docname
                End If

                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(18, 1))
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(19, 1))
                End If

                ' Same preparation as for fgK: one fixed row and the selection at cell 0,0.
                fg.Rows.Fixed = 1
                fg.Select(0, 0, 0, 0)

                Dim SeitenNr As Integer, RZeile As Integer, aRowPp4 As Integer
                Dim aRowPCount4 As Integer, aColPCount4 As Integer, col4 As Integer
                aRowPp4 = 40
                aColPCount4 = fg.Cols.Count
                ' Same every-40th-row marking, applied to fg.
                For RZeile = fg.Rows.Fixed To fg.Rows.Count - 1
                    fg.Rows(RZeile).UserData = IIf(RZeile Mod aRowPp4 = 0, "*", Nothing)
                Next
                For col4 = fg.Cols.Fixed To fg.Cols.Count - 1
                    fg.Cols(col4).UserData = IIf(col4 Mod aColPCount4 = 0, "*", Nothing)
                Next

                Dim exporter As New FlexPdfCreator(fg, Kopfzeile, Fußzeile, True)
                exporter.Save(1)

            ElseIf Combo5.SelectedIndex = 1 Then
                ' fgJ branch; the text steps repeat the ones above unchanged.
                Fußzeile = ""
                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If

                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(2, 1))
                End If

                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(11, 1))
                End If

                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(16, 1))
                End If
                Fußzeile = Fußzeile + CR + Fußtext


                Extra_Headline = ""
                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()
                    If ÜbSchrift.Plus_Headline.Text <> "" Then
                        Extra_Headline = ÜbSchrift.Plus_Headline.Text
                    End If
                End If
                Kopfzeile = ""
                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If

                If Convert.ToString(fgVW(17, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(2, 1))
                End If

                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + docname
                End If

                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(18, 1))
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(19, 1))
                End If

                ' fgJ gets the same fixed row, selection reset and UserData marks.
                fgJ.Rows.Fixed = 1
                fgJ.Select(0, 0, 0, 0)
                Dim SeitenNr2 As Integer, RZeile2 As Integer, aRowPp2 As Integer
                Dim aRowPCount2 As Integer, aColPCount2 As Integer, col2 As Integer
                aRowPp2 = 40
                aColPCount2 = fgJ.Cols.Count
                For RZeile2 = fgJ.Rows.Fixed To fgJ.Rows.Count - 1
                    fgJ.Rows(RZeile2).UserData = IIf(RZeile2 Mod aRowPp2 = 0, "*", Nothing)
                Next
                For col2 = fgJ.Cols.Fixed To fgJ.Cols.Count - 1
                    fgJ.Cols(col2).UserData = IIf(col2 Mod aColPCount2 = 0, "*", Nothing)
                Next
                Dim exporter2 As New FlexPdfCreator(fgJ, Kopfzeile, Fußzeile, True)
                exporter2.Save(1)
            ElseIf Combo5.SelectedIndex = 2 Then
                ' fgEffzins branch; footer and header are built exactly as before.
                Fußzeile = ""
                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If

                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(2, 1))
                End If

                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(11, 1))
                End If

                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(16, 1))
                End If
                Fußzeile = Fußzeile + CR + Fußtext


                Extra_Headline = ""
                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()
                    If ÜbSchrift.Plus_Headline.Text <> "" Then
                        Extra_Headline = ÜbSchrift.Plus_Headline.Text
                    End If
                End If
                Kopfzeile = ""
                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If

                If Convert.ToString(fgVW(17, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(2, 1))
                End If

                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + docname
                End If

                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(18, 1))
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(19, 1))
                End If

                fgEffzins.Rows.Fixed = 1
                fgEffzins.Select(0, 0, 0, 0)

                ' These locals reuse the names from the fg branch. Each ElseIf block has its own
                ' scope, so they do not clash.
                Dim SeitenNr As Integer, RZeile As Integer, aRowPp As Integer
                Dim aRowPCount As Integer, aColPCount As Integer, col As Integer

                aRowPp = 40
                aColPCount = fgEffzins.Cols.Count
                ' Rows 40, 80 and so on of fgEffzins receive "*"; all others are reset to Nothing.
                For RZeile = fgEffzins.Rows.Fixed To fgEffzins.Rows.Count - 1
                    fgEffzins.Rows(RZeile).UserData = IIf(RZeile Mod aRowPp = 0, "*", Nothing)
                Next
                For col = fgEffzins.Cols.Fixed To fgEffzins.Cols.Count - 1
                    fgEffzins.Cols(col).UserData = IIf(col Mod aColPCount = 0, "*", Nothing)
                Next


                Dim exporter As New FlexPdfCreator(fgEffzins, Kopfzeile, Fußzeile, True)
                exporter.Save(1)

            ElseIf Combo5.SelectedIndex = 3 Then
                ' fgG branch, with the same text steps as the others.
                Fußzeile = ""
                If Convert.ToString(fgVW(14, 1)) <> "" Then
                    Fußzeile = docname
                End If

                If Convert.ToString(fgVW(15, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(2, 1))
                End If

                If Convert.ToString(fgVW(13, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(11, 1))
                End If

                If Convert.ToString(fgVW(16, 1)) <> "" Then
                    Fußzeile = Fußzeile + CR + (fgVW(16, 1))
                End If
                Fußzeile = Fußzeile + CR + Fußtext


                Extra_Headline = ""
                If fgVW(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()
                    If ÜbSchrift.Plus_Headline.Text <> "" Then
                        Extra_Headline = ÜbSchrift.Plus_Headline.Text
                    End If
                End If
                Kopfzeile = ""
                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If

                If Convert.ToString(fgVW(17, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(2, 1))
                End If

                If Convert.ToString(fgVW(3, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + docname
                End If

                If Convert.ToString(fgVW(18, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(18, 1))
                End If
                If Convert.ToString(fgVW(19, 1)) <> "" Then
                    Kopfzeile = Kopfzeile + CR + (fgVW(19, 1))
                End If

                ' fgG gets the same fixed row and selection reset before marking.
                fgG.Rows.Fixed = 1
                fgG.Select(0, 0, 0, 0)
                Dim SeitenNr3 As Integer, RZeile3 As Integer, aRowPp3 As Integer
                Dim aRowPCount3 As Integer, aColPCount3 As Integer, col3 As Integer
                aRowPp3 = 40
                aColPCount3 = fgG.Cols.Count
                ' Same 40-row rule; a grid with fewer than 41 rows gets no row marked.
                For RZeile3 = fgG.Rows.Fixed To fgG.Rows.Count - 1
                    fgG.Rows(RZeile3).UserData = IIf(RZeile3 Mod aRowPp3 = 0, "*", Nothing)
                Next
                For col3 = fgG.Cols.Fixed To fgG.Cols.Count - 1
                    fgG.Cols(col3).UserData = IIf(col3 Mod aColPCount3 = 0, "*", Nothing)
                Next
                ' fgG is passed with False and saved with Save(0), unlike the other four branches.
                Dim exporter3 As New FlexPdfCreator(fgG, Kopfzeile, Fußzeile, False)

                exporter3.Save(0)
            End If

        Catch ex As Exception
            ' Shows only the exception text after "Fehler: ". Nothing is rethrown, and UserData or
            ' fixed-row changes made before the failure remain.
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

#End Region

End Class
