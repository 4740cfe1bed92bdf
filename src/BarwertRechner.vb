''' <summary>
''' Windows Forms window that turns a grid of dated payments into a cash-flow series, computes its
''' present value and, when the flows include both inflows and outflows, an effective rate. Edits in
''' fgB go through KeyPressEdit for filtering and through CellChanged for date checks and for
''' keeping frequency and count consistent. Leaving column 1 re-sorts the rows and keeps a spare
''' empty row at the end. Berechnen expands each dated row into arf, asks Barwert_Abfrage for rate,
''' date and method, runs one of five present-value routines that fill fgEff, and then enables the
''' outputs. The flag datenänderung tracks unsaved edits, ausblenden hides any result made stale by
''' an edit, and the save and open methods store the grid together with a separate note file.
''' </summary>
Public Class BarwertRechner
    ''' <summary>
    ''' Set by the Delete key and by accepted keystrokes, and cleared by saving, opening, leeren and
    ''' a No answer. Änderungscheck and FormClosing decide from it whether to ask before discarding
    ''' data.
    ''' </summary>
    Dim datenänderung As Boolean
    ''' <summary>
    ''' Set True only when the Save As dialog is cancelled, and cleared after a successful Save As.
    ''' </summary>
    Dim abbruch As Boolean = False
    ''' <summary>
    ''' speichern sets this False first and True only once both the grid and the note have been
    ''' written. FormClosing and Änderungscheck read it to tell whether the save completed.
    ''' </summary>
    Dim datok As Boolean = True
    ''' <summary>
    ''' Empty means the data has never been saved or opened, so speichern falls through to
    ''' speichernunter.
    ''' </summary>
    Dim Dateiname As String
    ''' <summary>
    ''' Holds the characters typed into the current cell so far, built by zahl. It is cleared
    ''' whenever the cell, row or focus changes, so the leading-zero rule in column 4 applies afresh
    ''' to each cell.
    ''' </summary>
    Dim inhalt As String
    Dim i, j, z As Integer
    Dim loctoparseexact As Date
    ''' <summary>
    ''' Formats that ParseExact tries for column 1. An eight-digit entry without separators matches
    ''' ddMMyyyy, a six-digit one matches ddMMyy, and dotted entries may use one or two digits for
    ''' day and month.
    ''' </summary>
    Dim zulässig() As String = {"ddMMyyyy", "ddMMyy", "dd.MM.yy", "dd.MM.yyyy", "d.M.yyyy", "d.M.yy", "dd.M.yyyy", "dd.M.yy", "d.MM.yyyy", "d.MM.yy"}
    Dim wertalt, comboindexalt, checkindexalt As Object
    Dim tb As TextBox
    Dim tk As ComboBox
    Dim tc As CheckBox ' Controls für die Eingabefelder, Listen etc.
    Dim Abstand As Integer
    ''' <summary>
    ''' hi1 carries the method index that Berechnen passes to effzinsglobal.
    ''' </summary>
    Dim effektivzins, hi1, hi2, hi3 As Double
    Dim test As Object
    ''' <summary>
    ''' While False, KeyPressEdit and CellChanged ignore grid events, so the code's own writes and
    ''' sorts are neither filtered nor validated.
    ''' </summary>
    Dim editieren As Boolean = True
    ''' <summary>
    ''' Berechnen passes this to the chosen present-value routine and then reads it for the result
    ''' display, so the routine must set it.
    ''' </summary>
    Dim Barwert As Double
    ''' <summary>
    ''' Mirrors a keystroke into the buffer: backspace removes the last character and any other key
    ''' is appended. For example, "12" followed by backspace gives "1".
    ''' </summary>
    Private Sub zahl(ByRef inhalt As String, ByVal e As String)
        Try
            If Asc(e) = 8 Then ' Backspace   :   42: * ; 
                ' Guards Substring against a negative length when backspace is pressed on an empty
                ' buffer.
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
    ''' <summary>
    ''' Delete resets the current row to the same defaults that leeren uses: no date, amount 0,
    ''' "Einmalig" and count 1. editieren stays False during these writes so that CellChanged does
    ''' not react to them.
    ''' </summary>
    Public Sub fgB_Keydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles fgB.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                editieren = False
                fgB.Item(fgB.Row, 1) = ""
                fgB.Item(fgB.Row, 2) = 0
                fgB.Item(fgB.Row, 3) = "Einmalig"
                fgB.Item(fgB.Row, 4) = 1
                ' Spans columns 1 to the last column of the row and resets it to white, which also
                ' removes a red mark left by a failed date entry.
                Dim r = fgB.GetCellRange(fgB.Row, 1, fgB.Row, fgB.Cols.Count - 1)
                r.Style = fgB.Styles("white")
                sortiergrid(fgB, 1)
                editieren = True
                ' The grid has changed, so any displayed result no longer matches it.
                ausblenden()
                datenänderung = True
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Filters keys while a cell is being edited. A rejected key is marked Handled and replaced by
    ''' Chr(0). Column 1 accepts digits, period, Del and backspace. Column 4 accepts only digits,
    ''' Del and backspace, accepts nothing while column 3 is "Einmalig", and rejects a leading zero.
    ''' </summary>
    Public Sub fgB_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles fgB.KeyPressEdit
        Try
            If editieren = True Then
                Try 'Excel  : 48: 0 ; 49: 1 ; 50: 2 ; 51: 3 ; 52: 4 ; 53: 5 ; 54: 6 ; 55: 7 ; 56: 8 ; 57: 9
                    ';Zahlen :  46: . ; 91: [ ; 92: \\
                    Dim InputCharCode As Object
                    InputCharCode = Asc(e.KeyChar)
                    If e.Col = 1 Then
                        If Not (e.KeyChar = "." Or e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = Chr(127) Or e.KeyChar = Chr(8)) Then ' 127 = Del 
                            e.Handled = True
                            e.KeyChar = Chr(0)
                        End If
                    ElseIf e.Col = 4 Then
                        ' For a single payment the count is fixed at 1 by CellChanged, so every
                        ' key in this column is blocked.
                        If fgB.Item(e.Row, 3) = "Einmalig" Then
                            e.Handled = True
                            e.KeyChar = Chr(0)
                        ElseIf Not (e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = Chr(127) Or e.KeyChar = Chr(8)) Then ' 127 = Del 
                            e.Handled = True
                            e.KeyChar = Chr(0)
                        ElseIf e.KeyChar = "0" AndAlso Len(inhalt) = 0 Then
                            e.Handled = True
                            e.KeyChar = Chr(0)
                            Exit Sub
                        End If
                    End If
                    ' Columns 2 and 3 are not filtered and reach this point directly.
                    ausblenden()
                    datenänderung = True
                    zahl(inhalt, e.KeyChar)
                Catch ex As Exception
                    TTs.Text = "Fehler: " & ex.Message
                End Try
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Resetting the buffer here keeps characters typed in one cell out of the next cell's
    ''' leading-zero check.
    ''' </summary>
    Private Sub fgB_cellleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgB.LeaveCell
        inhalt = ""
    End Sub

    ''' <summary>
    ''' After every cursor move, column 1 is re-sorted and the grid keeps an empty row ready for new
    ''' input. editieren is False meanwhile, so the row moves caused by sorting do not trigger
    ''' CellChanged validation.
    ''' </summary>
    Private Sub fgB_rowcellchange(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgB.RowColChange
        Try
            inhalt = ""
            editieren = False
            If fgB.Col = 1 Then
                sortiergrid(fgB, 1)
                For i = 1 To fgB.Rows.Count - 1
                    If fgB.Item(i, 1) = "" Then
                        ' The first empty date is the free row. It is enough if it lies before the
                        ' last two rows; otherwise one row is added. With Rows.Count 10, a first
                        ' empty row at index 5 stops the search, and one at index 8 grows the grid
                        ' to 11. If no row is empty, nothing is added.
                        If i < fgB.Rows.Count - 2 Then
                            Exit For
                        Else
                            fgB.Rows.Count = fgB.Rows.Count + 1
                            Exit For
                        End If
                    End If
                Next
            End If
            editieren = True
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Column 1 text is parsed against zulässig and written back as CStr of the date, with status
    ''' text and cell colour showing success or failure. Column 3 keeps the count in column 4
    ''' consistent with the chosen frequency.
    ''' </summary>
    Private Sub fgB_cellchanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles fgB.CellChanged
        Try
            If editieren = True Then
                If e.Col = 1 Then
                    Try
                        If Len(fgB.Item(fgB.Row, fgB.Col)) > 0 Then
                            ' ParseExact with a format array succeeds if any one format matches
                            ' the whole text under the current culture. DateTimeStyles.None admits
                            ' no surrounding whitespace.
                            loctoparseexact = Date.ParseExact(fgB.Item(fgB.Row, fgB.Col), zulässig, System.Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None)
                            fgB.Item(fgB.Row, fgB.Col) = CStr(loctoparseexact)
                            TTs.Text = ""
                            TTs.BackColor = Color.Empty
                            Dim r = fgB.GetCellRange(fgB.Row, fgB.Col, fgB.Row, fgB.Col)
                            r.Style = fgB.Styles("white")
                        End If
                    Catch
                        ' Any parse failure empties the cell and marks it red, so Berechnen's
                        ' IsDate test skips the row.
                        fgB.Item(fgB.Row, e.Col) = ""
                        TTs.BackColor = Color.FromArgb(255, 160, 122)
                        TTs.Text = "Das eingegebene Datum war fehlerhaft"
                        Dim red = fgB.GetCellRange(fgB.Row, e.Col, fgB.Row, e.Col)
                        red.Style = fgB.Styles("red")
                    End Try

                ElseIf e.Col = 3 Then
                    ' A single payment always counts as exactly one payment.
                    If fgB.Item(e.Row, 3) = "Einmalig" Then
                        fgB.Item(e.Row, 4) = "1"
                    ElseIf fgB.Item(e.Row, 4) = "1" Then
                        fgB.Item(e.Row, 4) = ""
                    End If
                End If
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' When the grid loses focus, the form previews keys again, the buffer is reset and the rows
    ''' are sorted, even if no cursor move followed the last edit.
    ''' </summary>
    Private Sub fgB_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgB.LostFocus
        Try
            KeyPreview = True
            inhalt = ""
            sortiergrid(fgB, 1)
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' While the grid has focus, keys go straight to it without form-level preview.
    ''' </summary>
    Private Sub fgB_gotfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles fgB.GotFocus
        KeyPreview = False
    End Sub

    ''' <summary>
    ''' The red, white and yellow styles must be registered here before any handler or Berechnen
    ''' looks them up by name. Column 3 is prefilled with "Einmalig" so that every row starts as a
    ''' single payment.
    ''' </summary>
    Private Sub BarwertRechner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.Default
            ' The help file is expected next to the executable.
            HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\Geldanlage.chm"
            Me.Cursor = Cursors.Default
            TabA.SelectedIndex = 0
            Dateiname = ""
            Dim red = fgB.Styles.Add("red")
            red.BackColor = Color.OrangeRed
            Dim white = fgB.Styles.Add("white")
            white.BackColor = Color.White
            Dim yellow = fgB.Styles.Add("yellow")
            yellow.BackColor = Color.Yellow
            fgB.Width = 335
            For i = 1 To fgB.Rows.Count - 1
                fgB.Item(i, 3) = "Einmalig"
            Next
            fgB.Select(0, 0, 0, 0)
            ' The CStr test runs first so that an empty setting cell is handled before the numeric
            ' comparisons. Empty or 0 gives long-lasting tooltips, 1 gives shorter ones, 2 turns
            ' them off, and any other value leaves the tooltip as it was.
            If CStr(fgVW.Item(12, 1)) = "" Then
                ToolTip1.Active = True
                ToolTip1.AutomaticDelay = 0
                ToolTip1.AutoPopDelay = 32000
                ToolTip1.InitialDelay = 500
                ToolTip1.ReshowDelay = 100
            ElseIf fgVW.Item(12, 1) = 0 Then
                ToolTip1.Active = True
                ToolTip1.AutomaticDelay = 0
                ToolTip1.AutoPopDelay = 32000
                ToolTip1.InitialDelay = 500
                ToolTip1.ReshowDelay = 100
            ElseIf fgVW.Item(12, 1) = 1 Then
                ToolTip1.Active = True
                ToolTip1.AutomaticDelay = 0
                ToolTip1.AutoPopDelay = 5000
                ToolTip1.InitialDelay = 50
                ToolTip1.ReshowDelay = 100
            ElseIf fgVW.Item(12, 1) = 2 Then
                ToolTip1.Active = False
                ToolTip1.AutomaticDelay = 0
                ToolTip1.AutoPopDelay = 0
                ToolTip1.InitialDelay = 0
                ToolTip1.ReshowDelay = 0
            End If
            ' vbCr separates the lines of the tooltip text.
            ToolTip1.SetToolTip(fgB, "Datum                  : = Zahlungsdatum" & vbCr & "Betrag                  : Zahlbeträge; Dabei: Auszahlungen mit -Vorzeichen " & vbCr & "Zahlungsabstand : Bei mehreren Zahlungen des Betrages wählen Sie den zeitlichen Zahlungsabstand aus." & vbCr & "Anzahl                  : Sofern nicht ´Einmalzahlung´gewählt wurde, geben Sie die Gesamtanzahl der Zahlungen ein.")
            ausblenden()
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Builds the flows, asks for the parameters, computes the present value and, when possible,
    ''' the effective rate, then shows the results and enables printing and export. Any exception,
    ''' for example from a non-numeric frequency or amount, ends the run through the outer Catch
    ''' with the results still hidden.
    ''' </summary>
    Private Sub Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Berechnen.Click
        Try
            ' arf is a scratch grid that collects the expanded payments. fgeff2 only receives the
            ' table from effzinsglobal.
            Dim arf, fgeff2 As New C1.Win.C1FlexGrid.C1FlexGrid
            Dim zeile, a As Integer
            Dim zahlungskomplex As String
            Dim vorzeichen_positiv, vorzeichen_negativ As Boolean
            vorzeichen_positiv = False
            vorzeichen_negativ = False
            TabA.SelectedIndex = 0
            ' Moving the cursor away and back to column 1 raises RowColChange, whose column-1
            ' branch re-sorts the grid before it is read.
            fgB.Row = 2
            fgB.Col = 2
            fgB.Row = 1
            fgB.Col = 1
            ' Only rows whose date cell passes IsDate are expanded, so empty rows and rows with a
            ' rejected date are skipped.
            For i = 1 To fgB.Rows.Count - 1
                If IsDate(fgB.Item(i, 1)) = True Then
                    ' The first two characters of column 3 give the frequency: "Ei" or an empty
                    ' cell gives 1, and anything else is converted implicitly, so " 3…" trims to 3
                    ' and "12…" gives 12. Text that is not numeric throws.
                    zahlungskomplex = Trim(Mid(fgB.Item(i, 3), 1, 2))
                    If zahlungskomplex = "Ei" Or zahlungskomplex = "" Then
                        a = 1
                    Else
                        a = Trim(Mid(fgB.Item(i, 3), 1, 2))
                    End If
                    ' zeile tells Zahlungsreihe where to append, and it is updated from
                    ' arf.Rows.Count after each call so the next row's payments follow on. The
                    ' remaining arguments are the same constants for every row.
                    Zahlungsreihe(arf, CDate(fgB.Item(i, 1)), CDbl(fgB.Item(i, 2)), "Zahlung", CStr(fgB.Item(i, 4)), a, 1, 1, 0, 0, 1.0E+15, -1.0E+17, 0, 255, False, zeile, 1, 1, 0.0)
                    zeile = arf.Rows.Count
                End If
            Next
            ' CDate throws if row 1 has no date, which ends the calculation in the outer Catch.
            mindate = CDate(fgB.Item(1, 1))
            Barwert_Abfrage.ShowDialog()
            ' abbrech is the cancel flag that is read after the dialog closes. When it is set,
            ' nothing is computed.
            If abbrech = True Then
                Exit Sub
            End If
            ' Payments from different rows interleave in time, so arf is sorted ascending by
            ' column 1 before discounting.
            arf.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, 1, 1)
            Dim zeff, zinswert As Double
            zinswert = CDbl(Barwert_Abfrage.Barzins.Value)
            ' The dialog's combo4 index selects the method. Every routine gets the sorted flows,
            ' the rate as Single, the valuation date as a string and the fgEff grid for its table.
            Select Case Barwert_Abfrage.combo4.SelectedIndex
                Case 0
                    BarwertPangVAlt(arf, CSng(zinswert), CStr(Barwert_Abfrage.Barwertdatum.Value), 1, Barwert, fgEff)
                Case 1
                    BarwertAIDBBAR(arf, CSng(zinswert), CStr(Barwert_Abfrage.Barwertdatum.Value), 1, Barwert, fgEff)
                Case 2
                    BarwertISMABar(arf, CSng(zinswert), CStr(Barwert_Abfrage.Barwertdatum.Value), 1, Barwert, fgEff)
                Case 3
                    BarwertPAngVNeuBar(arf, CSng(zinswert), CStr(Barwert_Abfrage.Barwertdatum.Value), 1, Barwert, fgEff)
                Case 4
                    Dim hi4 As Single
                    hi4 = 0.0
                    ' The classic method takes a second rate, which is passed here as 0.
                    KlassikBarwert(arf, CSng(zinswert), CSng(hi4), CStr(Barwert_Abfrage.Barwertdatum.Value), 1, Barwert, fgEff)
            End Select
            ' Column 4 of arf is scanned for signs. Zero amounts set neither flag.
            For i = 1 To arf.Rows.Count - 1
                If arf.Item(i, 4) > 0 Then
                    vorzeichen_positiv = True
                ElseIf arf.Item(i, 4) < 0 Then
                    vorzeichen_negativ = True
                End If
            Next
            Dim method As String
            ' An effective rate needs at least one positive and one negative amount. Otherwise
            ' existiert is False and the result reads "Existiert nicht".
            If vorzeichen_positiv And vorzeichen_negativ Then
                hi1 = Barwert_Abfrage.combo4.SelectedIndex
                method = Barwert_Abfrage.combo4.Text
                ' Index 4 is passed to effzinsglobal as 3, and the label becomes "PangV2000", so
                ' for the classic method the effective rate comes from method 3.
                If hi1 = 4 Then
                    hi1 = 3
                    method = "PangV2000"
                End If
                effzinsglobal(arf, CByte(hi1), fgeff2, zeff, existiert)
            Else
                existiert = False
            End If
            ' Column 8 of fgEff is reset to white, and the range is then narrowed to the cell of
            ' the last row, which is styled yellow below.
            Dim red As C1.Win.C1FlexGrid.CellRange = fgEff.GetCellRange(1, 8, fgEff.Rows.Count - 1, 8)
            red.Style = fgB.Styles("white")
            red = fgEff.GetCellRange(fgEff.Rows.Count - 1, 8, fgEff.Rows.Count - 1, 8)
            LabelErg.Text = "Barwert (" & Barwert_Abfrage.combo4.Text & ")"
            ' "##,#0.00" gives a grouped number with two decimals in the current culture, for
            ' example 1234.5 becomes "1.234,50" under German settings.
            Erg_.Value = Format(Barwert, "##,#0.00")
            labelErgEff.Text = "Effektivzins (" & method & " )"
            If existiert Then
                ErgEff_.Value = Format(zeff, "##,#0.00000") & " %"
            Else
                ErgEff_.Value = "Existiert nicht"
            End If
            red.Style = fgB.Styles("yellow")
            ' Moves the fgEff cursor to the last row, the one holding the highlighted cell.
            fgEff.Row = fgEff.Rows.Count - 1
            ErgBox.Visible = True
            PDF_Export.Enabled = True
            ToolStripExcel.Enabled = True
            p.Enabled = True
            DruckenToolStripMenuItem.Enabled = True
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' datok is cleared first, so an exception or a cancelled Save As leaves it False for the
    ''' callers. With a known file name the grid is overwritten and the note is rewritten. Without
    ''' one, speichernunter takes over.
    ''' </summary>
    Private Sub speichern()
        Try
            datok = False
            If Dateiname <> "" Then
                SaveFileDialog1.FileName = Dateiname
                fgB.SaveGrid(SaveFileDialog1.FileName, Global.C1.Win.C1FlexGrid.FileFormatEnum.Binary, Global.C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                datenänderung = False
                Dim Pfad, Dateiname_S, Dateibezeichnung As String
                Pfad = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
                Dateiname_S = System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
                ' The note goes to a companion file in the same folder whose name has no
                ' extension: "…\Plan.BWR" gets "…\Barwertrechner_Notiz_Plan".
                Dateibezeichnung = Pfad & "\Barwertrechner" & "_" & "Notiz" & "_" & Dateiname_S
                ' The note is written as record 1 of a random-access file with record length
                ' Notizsatzlänge, using file number 1.
                FileOpen(1, Dateibezeichnung, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Notizsatzlänge)
                FilePutObject(1, Notiz.Text, 1)
                FileClose(1)
                datok = True
            Else
                SaveFileDialog1.FileName = ""
                speichernunter()
            End If
        Catch ex As Exception
            ' datenänderung was already cleared after the grid was saved, so a later failure on
            ' the note sets it again and the data still counts as unsaved.
            datenänderung = True
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Sets the file filter, saves the grid and the note under the chosen name, and shows that name
    ''' in the title and status. On cancel it only sets abbruch, so datok keeps whatever value it
    ''' had.
    ''' </summary>
    Private Sub speichernunter()
        Try
            SaveFileDialog1.Filter = "(*.BWR)|*.BWR"
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                fgB.SaveGrid(SaveFileDialog1.FileName, Global.C1.Win.C1FlexGrid.FileFormatEnum.Binary, Global.C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                Dateiname = SaveFileDialog1.FileName
                Me.Text = "Barwert - Abzinsung " & Programmname & "     " & Dateiname
                TTs.Text = Dateiname
                datenänderung = False
                abbruch = False
                Dim Pfad, Dateiname_S, Dateibezeichnung As String
                Pfad = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
                Dateiname_S = System.IO.Path.GetFileNameWithoutExtension(SaveFileDialog1.FileName)
                Dateibezeichnung = Pfad & "\Barwertrechner" & "_" & "Notiz" & "_" & Dateiname_S
                FileOpen(1, Dateibezeichnung, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Notizsatzlänge)
                FilePutObject(1, Notiz.Text, 1)
                FileClose(1)
                datok = True
            Else
                ' When called from speichern, datok is still False here, so FormClosing and
                ' Änderungscheck treat the cancel as an incomplete save.
                abbruch = True
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Loads a grid file after checking its extension, then reads the matching note file and sets
    ''' the note tab's icon.
    ''' </summary>
    Private Sub öffnen()
        Try
            KeyPreview = True
            OpenFileDialog1.Filter = "(*.BWR)|*.BWR"
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                Dim x As Object
                x = OpenFileDialog1.FileName
                ' Takes the last four characters. For "C:\a.BWR" (length 8), Mid from 5 gives
                ' ".BWR". UCase makes the check case-insensitive.
                x = Mid(x, Len(x) - 3, 4)
                If UCase(x) <> ".BWR" Then
                    TTs.Text = "Kein zulässiger Dateityp. Nur Dateien mit der Endung .BWR sind zulässig."
                    TTs.BackColor = Color.FromArgb(255, 160, 122)
                    Exit Sub
                End If
                TTs.BackColor = Color.Empty
                ' LoadGrid replaces the grid contents with the saved cells.
                fgB.LoadGrid(OpenFileDialog1.FileName, Global.C1.Win.C1FlexGrid.FileFormatEnum.Binary, Global.C1.Win.C1FlexGrid.FileFlags.AsDisplayed)
                Dateiname = OpenFileDialog1.FileName
                Me.Text = "Barwert - Abzinsung " & Programmname & "     " & Dateiname
                TTs.Text = Dateiname
                datenänderung = False
                datenänderung = False
                Dim Pfad, Dateiname_S, Dateibezeichnung As String
                Pfad = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
                Dateiname_S = System.IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
                Dateibezeichnung = Pfad & "\Barwertrechner" & "_" & "Notiz" & "_" & Dateiname_S
                FileOpen(1, Dateibezeichnung, OpenMode.Random, OpenAccess.Default, OpenShare.Default, Notizsatzlänge)
                ' Reads record 1 of the companion note file that speichern wrote, using the same
                ' record length.
                FileGetObject(1, Notiz.Value, 1)
                FileClose(1)
                ' Icon 0 marks the note tab when the note has text, and -1 removes the icon.
                If Notiz.Text <> "" Then
                    TabA.TabPages(1).ImageIndex = 0
                Else
                    TabA.TabPages(1).ImageIndex = -1
                End If
                TabA.SelectedIndex = 0
                ausblenden()
            End If
        Catch ex As Exception
            ' Closing file number 1 here keeps a failure between FileOpen and FileClose from
            ' leaving the number in use for the next save or open.
            FileClose(1)
            TTs.Text = "Fehler: " & ex.Message
        End Try
        ' Runs on every path, including cancel and error.
        KeyPreview = True
    End Sub

    ''' <summary>
    ''' Moving focus to the grid first lets the focused control, such as Notiz, raise LostFocus
    ''' before the save.
    ''' </summary>
    Private Sub ToolStripButtonSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSpeichern.Click
        fgB.Focus()
        speichern()
    End Sub

    Private Sub SpeichernUnterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem.Click
        fgB.Focus()
        speichern()
    End Sub

    Private Sub SpeichernUnterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem1.Click
        speichernunter()
    End Sub

    ''' <summary>
    ''' If the user chose to save and the save did not complete, datenänderung is still True and
    ''' opening is abandoned.
    ''' </summary>
    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        Änderungscheck()
        If datenänderung = True Then Exit Sub
        öffnen()
        ' Runs even when the open dialog was cancelled.
        ausblenden()
    End Sub

    Private Sub NeuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem.Click
        Änderungscheck()
        If datenänderung = True Then Exit Sub
        leeren()
        ausblenden()
    End Sub
    
    ''' <summary>
    ''' Resets the window to an unsaved, unnamed state with every row at its defaults and an empty
    ''' note. Because editieren stays True, each "Einmalig" written to column 3 also sets the count
    ''' through CellChanged.
    ''' </summary>
    Private Sub leeren()
        Try
            TabA.SelectedIndex = 0
            Me.Text = "Barwert - Abzinsung " & Programmname
            datenänderung = False
            Dateiname = ""
            fgB.Focus()
            For i = 1 To fgB.Rows.Count - 1
                fgB.Item(i, 1) = ""
                fgB.Item(i, 2) = 0
                fgB.Item(i, 3) = "Einmalig"
                fgB.Item(i, 4) = 1
            Next
            Notiz.Value = ""
            TabA.TabPages(1).ImageIndex = -1
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the note tab's icon in step with whether the note has text.
    ''' </summary>
    Private Sub Notiz_lostfocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Notiz.LostFocus
        Try
            If Notiz.Text <> "" Then
                TabA.TabPages(1).ImageIndex = 0
            Else
                TabA.TabPages(1).ImageIndex = -1
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButtonNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonNeu.Click
        Änderungscheck()
        If datenänderung = True Then Exit Sub
        leeren()
        ausblenden()
    End Sub

    ''' <summary>
    ''' Builds the header and footer with Excel page codes (&amp;L left, &amp;R right, &amp;D date,
    ''' &amp;P page, &amp;N page count) and exports fgEff. Each part is included only when its
    ''' setting cell in column 1 of fgVW is non-empty, and row 22 equal to "1" prompts for an extra
    ''' headline.
    ''' </summary>
    Private Sub ToolStripExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExcel.Click
        Try
            docname = "Barwert - Abzinsung " & Programmname & "     " & Dateiname
            Fußzeile = ""
            ' Footer parts come from setting rows 14, 15, 13 and 16, in that order. Row 13
            ' controls whether the text from row 11 is added.
            If Not Convert.ToString(fgVW.Item(14, 1)) = "" Then
                Fußzeile = "&L" & (docname)
            End If
            If Not Convert.ToString(fgVW.Item(15, 1)) = "" Then
                Fußzeile = Fußzeile + vbCr + fgVW.Item(2, 1)
            End If
            If Not Convert.ToString(fgVW.Item(13, 1)) = "" Then
                Fußzeile = Fußzeile + vbCr + (fgVW.Item(11, 1))
            End If
            If Not Convert.ToString(fgVW.Item(16, 1)) = "" Then
                Fußzeile = Fußzeile + vbCr + fgVW.Item(16, 1)
            End If
            Fußzeile = Fußzeile + vbCr + Fußtext
            Fußzeile = Fußzeile + vbCr + "&D" + "&R" + "Seite: " + "&P" + "/" + "&N"
            'Übergabewerte für die Reportdefinitionen.
            Extra_Headline = ""
            If fgVW.Item(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then
                    Extra_Headline = ÜbSchrift.Plus_Headline.Text
                End If
            End If
            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then
                Kopfzeile = "&L" & Extra_Headline
            End If
            If Not Convert.ToString(fgVW.Item(17, 1)) = "" Then
                Kopfzeile = "&L" + Kopfzeile + vbCr + fgVW.Item(2, 1)
            End If
            If Not Convert.ToString(fgVW.Item(3, 1)) = "" Then
                Kopfzeile = Kopfzeile + vbCr & docname
            End If
            If Not Convert.ToString(fgVW.Item(18, 1)) = "" Then
                Kopfzeile = Kopfzeile + vbCr + fgVW.Item(18, 1)
            End If
            If Not Convert.ToString(fgVW.Item(19, 1)) = "" Then
                Kopfzeile = Kopfzeile + vbCr + fgVW.Item(19, 1)
            End If
            '&L links &D Datum linksbündig &C zentriert &1 Schriftgrad 12 jetzt &a 10 !!!Vorsicht mit der Syntax. Alternativ lassen sich auch die Standardübersetzungscodes verwenden: {0} Pagenummer, {1} Seitenanzahl, {2} aktuelles Datum, {3} aktuelle Zeit, {4} Name der zu druckende Datei, {5} aktuelle Tabellenüberschrift
            fgEff.Cols(1).DataType = GetType(Date)
            ' Column 1 was typed as Date just before this call so the exporter receives dates
            ' rather than text.
            ExcelExport1.Excel_Export(fgEff, Excel_Speicherort, True)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same header and footer as the Excel export but as plain text without page codes,
    ''' marks rows for FlexPdfCreator and saves the PDF.
    ''' </summary>
    Private Sub PDF_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDF_Export.Click
        Try
            docname = "Barwert - Abzinsung " & Programmname & "     " & Dateiname
                Fußzeile = ""
                If Not Convert.ToString(fgVW.Item(14, 1)) = "" Then
                    Fußzeile = docname
                End If
                If Not Convert.ToString(fgVW.Item(15, 1)) = "" Then
                    Fußzeile = Fußzeile + vbCr + fgVW.Item(2, 1)
                End If
                If Not Convert.ToString(fgVW.Item(13, 1)) = "" Then
                    Fußzeile = Fußzeile + vbCr + (fgVW.Item(11, 1))
                End If
                If Not Convert.ToString(fgVW.Item(16, 1)) = "" Then
                    Fußzeile = Fußzeile + vbCr + fgVW.Item(16, 1)
                End If
                Fußzeile = Fußzeile + vbCr + Fußtext
                Extra_Headline = ""
                If fgVW.Item(22, 1) = "1" Then
                    ÜbSchrift.ShowDialog()
                    If ÜbSchrift.Plus_Headline.Text <> "" Then
                        Extra_Headline = ÜbSchrift.Plus_Headline.Text
                    End If
                End If
                Kopfzeile = ""
                If Trim(Extra_Headline) <> "" Then
                    Kopfzeile = Extra_Headline
                End If
                If Not Convert.ToString(fgVW.Item(17, 1)) = "" Then
                    Kopfzeile = Kopfzeile + vbCr + (fgVW.Item(2, 1))
                End If
                If Not Convert.ToString(fgVW.Item(3, 1)) = "" Then
                    Kopfzeile = Kopfzeile + vbCr & (docname)
                End If
                If Not Convert.ToString(fgVW.Item(18, 1)) = "" Then
                    Kopfzeile = Kopfzeile + vbCr + fgVW.Item(18, 1)
                End If
                If Not Convert.ToString(fgVW.Item(19, 1)) = "" Then
                    Kopfzeile = Kopfzeile + vbCr + fgVW.Item(19, 1)
                End If

                ' Makes fgEff have exactly one fixed row before the rows are marked.
                fgEff.Rows.Fixed = 1
                fgEff.Select(0, 0, 0, 0)
                Dim rnk As Integer = 40
                Dim cnk As Integer = fgEff.Cols.Count
                Dim r As Integer
                For r = fgEff.Rows.Fixed To fgEff.Rows.Count - 1
                    ' Every row whose index is a multiple of 40 (rows 40, 80, …) gets "*" in
                    ' UserData, and all other rows get Nothing.
                    fgEff.Rows(r).UserData = IIf(r Mod rnk = 0, "*", Nothing)
                Next
                Dim c As Integer
                ' c runs below cnk, so c Mod cnk equals c, and only column 0 can get the mark, and
                ' only if Cols.Fixed is 0.
                For c = fgEff.Cols.Fixed To fgEff.Cols.Count - 1
                    fgEff.Cols(c).UserData = IIf(c Mod cnk = 0, "*", Nothing)
                Next
                Dim pdf As New FlexPdfCreator(fgEff, Kopfzeile, Fußzeile, True)
                pdf.Save(1)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds header and footer joined by line feeds and prints fgEff through a maximized,
    ''' landscape preview.
    ''' </summary>
    Private Sub drucken()
        Try
            'Übergabewerte für die Reportdefinitionen.
            docname = "Barwert - Abzinsung " & Programmname & "     " & Dateiname
            ' In the footer, setting row 13 appends row 11's text on the same line after " - ".
            ' The footer ends with the short date, two tabs and the page placeholders that
            ' PrintGrid fills.
            Fußzeile = ""
            If Not Convert.ToString(fgVW.Item(14, 1)) = "" Then
                Fußzeile = Fußzeile + Chr(10) + (docname)
            End If
            If Not Convert.ToString(fgVW.Item(15, 1)) = "" Then
                Fußzeile = Fußzeile + Chr(10) + (fgVW.Item(2, 1))
            End If
            If Not Convert.ToString(fgVW.Item(13, 1)) = "" Then
                Fußzeile = Fußzeile + " - " + (fgVW.Item(11, 1))
            End If
            If Not Convert.ToString(fgVW.Item(16, 1)) = "" Then
                Fußzeile = Fußzeile + Chr(10) + (fgVW.Item(16, 1))
            End If
            'Übergabewerte für die Reportdefinitionen.
            Fußzeile = Fußzeile + Chr(10) + Fußtext + Chr(10) + Format(DateTime.Now, "d") + Chr(9) + Chr(9) + "Seite {0} / {1}"
            Extra_Headline = ""
            If fgVW.Item(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then
                    Extra_Headline = ÜbSchrift.Plus_Headline.Text
                End If
            End If
            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then
                Kopfzeile = Extra_Headline
            End If
            If Not Convert.ToString(fgVW.Item(17, 1)) = "" Then
                Kopfzeile = Kopfzeile & vbLf + (fgVW.Item(2, 1))
            End If
            If Not Convert.ToString(fgVW.Item(3, 1)) = "" Then
                Kopfzeile = Kopfzeile & vbLf & (docname)
            End If
            If Not Convert.ToString(fgVW.Item(18, 1)) = "" Then
                Kopfzeile = Kopfzeile & vbLf + fgVW.Item(18, 1)
            End If
            If Not Convert.ToString(fgVW.Item(19, 1)) = "" Then
                Kopfzeile = Kopfzeile & vbLf + fgVW.Item(19, 1)
            End If

            ' Adds a trailing line feed after the last header line.
            Kopfzeile = Kopfzeile + vbLf
            ' Beginnen wir mit unseren Drucken:
            ' Ausgabe durch die Druckvorschau
            Dim fs As Form
            ' The preview dialog belongs to fgEff's print settings and is adjusted before
            ' PrintGrid opens it.
            fs = fgEff.PrintParameters.PrintPreviewDialog
            fs.Text = "Barwert - Abzinsung " & Programmname & "     " & Dateiname
            fs.StartPosition = FormStartPosition.Manual
            fs.WindowState = FormWindowState.Maximized 'Fenster wird maximiert.
            ' Größe des Ausgabebereiches von SS festlegen
            Dim pd As Printing.PrintDocument
            pd = fgEff.PrintParameters.PrintDocument
            ' PrintDocument margins are in hundredths of an inch, so the left margin is half an
            ' inch and the bottom margin 1.8 inches.
            With pd.DefaultPageSettings
                .Margins.Left = 50
                .Margins.Bottom = 180
                .Landscape = True
            End With
            fgEff.Select(0, 0, 0, 0)
            fgEff.PrintParameters.HeaderFont = New System.Drawing.Font("Tahoma", 10)
            ' ShowPreviewDialog opens the preview instead of printing directly.
            fgEff.PrintGrid(docname, C1.Win.C1FlexGrid.PrintGridFlags.ShowPreviewDialog, Kopfzeile, Fußzeile)
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        ' Opens the help at this form's keyword, as F1 does.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpProvider1.GetHelpKeyword(Me))
    End Sub

    Private Sub p_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles p.Click
        drucken()
    End Sub

    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click
        drucken()
    End Sub
    Private Sub datencheck()
    End Sub

    ''' <summary>
    ''' Resets both result fields to "--" and disables every output action. It is called after each
    ''' edit, new file and open, so nothing can be printed or exported that no longer matches the
    ''' grid.
    ''' </summary>
    Private Sub ausblenden()
        Try
            ErgBox.Visible = False
            PDF_Export.Enabled = False
            ToolStripExcel.Enabled = False
            p.Enabled = False
            Erg_.Value = "--"
            ErgEff_.Value = "--"
            DruckenToolStripMenuItem.Enabled = False
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
            ' Clears datok when hiding the results throws.
            datok = False
        End Try
    End Sub

    ''' <summary>
    ''' The question may be asked again in FormClosing if datenänderung is still set after
    ''' Änderungscheck.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Änderungscheck()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks only while there are unsaved edits. Cancel keeps the form open. No and a completed Yes
    ''' clear the flag and call Close again, and that nested FormClosing passes straight through
    ''' because the flag is now False.
    ''' </summary>
    Private Sub BarwertRechner_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            If datenänderung = True Then
                Dim msg
                msg = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNoCancel, "Speichern")
                If msg = MsgBoxResult.Cancel Then
                    e.Cancel = True
                ElseIf msg = MsgBoxResult.No Then
                    datenänderung = False
                    Me.Close()
                ElseIf msg = MsgBoxResult.Yes Then
                    speichern()
                    ' A save that fails or is cancelled leaves datok False and keeps the form open.
                    If datok = False Then e.Cancel = True : Exit Sub
                    datenänderung = False
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Offers to save before the data is replaced. The callers read datenänderung afterwards to
    ''' decide whether to continue.
    ''' </summary>
    Private Sub Änderungscheck()
        Try
            ' Moving focus to the toolbar raises the grid's LostFocus, which clears the buffer and
            ' sorts the rows before any save.
            ToolStrip1.Focus()
            If datenänderung = True Then
                Dim msg
                ' Only Yes and No are offered. A save that fails or is cancelled leaves
                ' datenänderung set, and the callers then stop.
                msg = MsgBox("Nicht gespeicherte Daten gehen beim Beenden oder Wechsel innerhalb des Programms verloren." & Chr(13) & "Wir empfehlen Ihnen Ihre Eingaben zu speichern." & Chr(13) & Chr(13) & "Möchten Sie nun speichern ?", MsgBoxStyle.YesNo, "Speichern")
                If msg = MsgBoxResult.No Then
                    datenänderung = False
                    Exit Sub
                ElseIf msg = MsgBoxResult.Yes Then
                    speichern()
                    If datok = False Then Exit Sub
                    datenänderung = False
                End If
            End If
        Catch ex As Exception
            MsgBox("Fehler: " & ex.Message)
        End Try
    End Sub
End Class
