Imports C1.Win.C1FlexGrid

''' <summary>
''' The securities screens WP2 ("Fonds") and WP_Fondspolicen, on the default instances that Form1
''' opens, driven through their own buttons, menus, grids and file dialogs.
''' </summary>
Public Class WPTests

    ''' <summary>
    ''' Shows the default WP2, runs a on it and closes it. It is shown modeless: under Mono a
    ''' UI.Dialoge action runs inside the closing timer, which does not tick again until the action
    ''' returns, so the message boxes and file dialogs of the jobs would hang there.
    ''' </summary>
    Private Shared Sub Fonds(ByVal a As Action(Of WP2))
        ' Uses the My.Forms default instance, the same object Form1 opens, so the test covers the
        ' state those instances keep.
        Zeige(Geldanlagen.My.MyProject.Forms.WP2, Sub(f) a(CType(f, WP2)))
    End Sub

    Private Shared Sub Police(ByVal a As Action(Of WP_Fondspolicen))
        Zeige(Geldanlagen.My.MyProject.Forms.WP_Fondspolicen, Sub(f) a(CType(f, WP_Fondspolicen)))
    End Sub

    Private Shared Sub Zeige(ByVal f As Form, ByVal a As Action(Of Form))
        ' Settings are loaded before the form is shown, because the form reads fgVW when it loads.
        Daten()
        f.Show()
        Try
            a(f)
        Finally
            ' Closing in Finally keeps a failed assertion from leaving the shared default instance
            ' open for the next test.
            f.Close()
        End Try
    End Sub

    ''' <summary>The shipped settings and tax table, as Form1_Load provides them.</summary>
    Private Shared Sub Daten()
        ' The shipped files are read in place, not copied, so the screens here see the defaults as
        ' Form1_Load provides them.
        dateiVerwaltung = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VerwAQX")
        dateiVerwaltung_Steuern = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VerwPKT")
        Verwaltungladen()
        ' The Excel export goes to a temp file, which the tests delete first so they can check
        ' that the export creates it.
        Excel_Speicherort = IO.Path.Combine(IO.Path.GetTempPath(), "WPTest.xls")
    End Sub

    ''' <summary>
    ''' New plan: 100 € a month from 01.01.2027 to 31.12.2036 at 5 % yield and 2 % growth, the
    ''' one-off payment (the trial version's) on 01.01.2027.
    ''' </summary>
    Private Shared Sub Sparplan(ByVal f As WP2)
        ' New first resets the form, so every test starts from the same empty plan before the
        ' values are set.
        f.ToolStripButtonNeu.PerformClick()
        f.Betrag.Value = 100 : f.ratdatum1.Value = #1/1/2027# : f.Enddatum.Value = #12/31/2036#
        f.Einmaldatum.Value = #1/1/2027# : f.Kursdatum.Value = #1/1/2027#
        f.Zins.Value = 5 : f.Wert_Proz.Value = 2
    End Sub

    ''' <summary>The same plan as a policy, whose one return (5 %) is the growth.</summary>
    Private Shared Sub Sparplan(ByVal f As WP_Fondspolicen)
        f.ToolStripButtonNeu.PerformClick()
        f.Betrag.Value = 100 : f.ratdatum1.Value = #1/1/2027# : f.Enddatum.Value = #12/31/2036#
        f.Einmaldatum.Value = #1/1/2027# : f.Vertragsbeginn.Value = #1/1/2027#
        f.Wert_Proz.Value = 5
    End Sub

    ''' <summary>
    ''' The next file dialog gets this name, typed in and confirmed with its own button. A file to
    ''' be written must not exist yet: the overwrite question would come up inside the action.
    ''' </summary>
    Private Shared Sub Dateiwahl(ByVal name As String)
        ' The key is Mono's internal form for common dialogs. When one opens modally,
        ' UI.Schliessen runs this action on it and then closes it if it is still visible.
        UI.Dialoge(GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)) =
            Sub(d)
                ' The "owner" field holds the FileDialog that the form belongs to, and feld reads
                ' private FileDialog fields by name from it.
                Dim fd = d.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d)
                Dim feld = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(fd)
                CType(feld("fileNameComboBox"), ComboBox).Text = name
                ' Clicking the dialog's own button lets it accept the name through its normal
                ' path, as a user would.
                CType(feld("openSaveButton"), Button).PerformClick()
            End Sub
    End Sub

    ''' <summary>Types text into a cell of the grid as the keyboard does and ends with Enter.</summary>
    Private Shared Sub Tippe(ByVal g As C1FlexGrid, ByVal zeile As Integer, ByVal spalte As Integer, ByVal text As String)
        ' OnKeyPress and OnKeyDown are protected members of Control, so they are called by
        ' reflection. This makes the grid's own editing and validation run for every key.
        Dim taste = Sub(n As String, e As EventArgs) GetType(Control).GetMethod(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {e})
        ' Selecting a single cell makes typing start an edit exactly there.
        g.Select(zeile, spalte, zeile, spalte)
        For Each ch In text
            taste("OnKeyPress", New KeyPressEventArgs(ch))
        Next
        ' Enter ends the edit, which commits the text or lets the grid reject it.
        taste("OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>The result grid that the view shows, at 9,40 in the result box.</summary>
    Private Shared Function Angezeigt(ByVal ParamArray g() As C1FlexGrid) As C1FlexGrid
        ' Single throws when no grid or more than one grid sits at 9,40, so it also proves that
        ' exactly one result grid is shown.
        Return g.Single(Function(x) x.Location = New Drawing.Point(9, 40))
    End Function

    Private Shared Function Ende(ByVal g As C1FlexGrid) As Double
        ' Reads column 29 of the last row, which these tests use as the plan's end value.
        Return CDbl(g(g.Rows.Count - 1, 29))
    End Function

    <Fact>
    Public Sub Öffnen_wie_Form1()
        UI.Lauf(Sub()
                    Daten()
                    ' These are set inside the dialog action and read after ShowDialog returns.
                    ' ergebnis starts True, so the later False proves that the action ran.
                    Dim titel As String = "", steuerjahr As Object = Nothing, ergebnis As Boolean = True
                    UI.Dialoge(GetType(WP2)) = Sub(f)
                                                   titel = f.Text
                                                   steuerjahr = CType(f, WP2).fgV(1, 1)
                                                   ' Before any calculation, neither the result box nor
                                                   ' the print button p may be available.
                                                   ergebnis = CType(f, WP2).ErgBox.Visible Or CType(f, WP2).p.Enabled
                                               End Sub
                    ' Opened modally as Form1 does it. UI.Schliessen runs the action and then
                    ' closes the form, which lets ShowDialog return.
                    Geldanlagen.My.MyProject.Forms.WP2.ShowDialog()
                    Assert.Equal("Fonds - Geldanlagen", titel)
                    Assert.Equal("2009", CStr(steuerjahr))
                    Assert.False(ergebnis)
                    UI.Dialoge(GetType(WP_Fondspolicen)) = Sub(f) titel = f.Text
                    Geldanlagen.My.MyProject.Forms.WP_Fondspolicen.ShowDialog()
                    Assert.Equal("Fondspolicen - Geldanlagen", titel)
                End Sub)
    End Sub

    <Fact>
    Public Sub Fonds_rechnet_mit_Testwerten_ohne_und_mit_Steuern()
        UI.Lauf(Sub()
                    Fonds(Sub(f)
                              Sparplan(f)
                              ' With check6 off the run leaves out tax, so the tax column of the
                              ' year table stays 0.
                              f.check6.Checked = False
                              f.Berechnen.PerformClick()
                              ' Testversion: 8 % yield and a one-off payment of 15.000 €.
                              Assert.Contains("In der Testversion werden einige Eingabefelder überschrieben:", UI.Meldungen.Last())
                              ' The trial version replaced the 5 % typed by Sparplan with 8 % and
                              ' set the one-off payment.
                              Assert.Equal(8.0, CDbl(f.Zins.Value))
                              Assert.Equal(15000.0, CDbl(f.Einmalzahlung.Value))
                              Assert.True(f.ErgBox.Visible)
                              ' Right after a calculation the year table fgJ is the grid shown at
                              ' 9,40.
                              Assert.Same(f.fgJ, Angezeigt(f.fg, f.fgK, f.fgJ, f.fgEffzins, f.fgG))
                              Dim summe = f.fgJ.Rows.Count - 1
                              ' The sum row's column 3 holds all payments: 15000 one-off + 120
                              ' months × 100 = 27000.
                              Assert.Equal(27000.0, CDbl(f.fgJ(summe, 3)))
                              Assert.Equal(0.0, CDbl(f.fgJ(summe, 6)))
                              Dim ohne = Ende(f.fg)
                              ' An exact comparison: the end value has to match to the cent.
                              Assert.Equal(59051.92, ohne)

                              f.check6.Checked = True
                              f.Berechnen.PerformClick()
                              ' 2027: 26,375 % tax on the yield above the allowance of 1.000 €.
                              Assert.Equal(Math.Round((CDbl(f.fgJ(1, 5)) - 1000) * 0.26375, 2), CDbl(f.fgJ(1, 6)))
                              Dim mit = Ende(f.fg)
                              Assert.True(mit < ohne)
                              ' Computing again gives the same plan: the dates stay in date order.
                              f.Berechnen.PerformClick()
                              ' A second run must give the same end value as the first.
                              Assert.Equal(mit, Ende(f.fg))
                          End Sub)
                End Sub)
    End Sub

    <Fact>
    Public Sub Fonds_Ergebnisanzeige_zeigt_die_gewählte_Tabelle()
        UI.Lauf(Sub()
                    Fonds(Sub(f)
                              Sparplan(f)
                              f.Berechnen.PerformClick()
                              ' The order of raster matches Combo5's indexes 0 to 4, so each
                              ' choice shows exactly its own grid.
                              Dim raster = {f.fgK, f.fg, f.fgJ, f.fgEffzins, f.fgG}
                              For k = 0 To 4
                                  f.Combo5.SelectedIndex = k
                                  Assert.Same(raster(k), Angezeigt(raster))
                              Next
                              ' fgG ends with an "Effektivzins" row, and the row before it carries
                              ' the plan's end date in column 2.
                              Assert.Equal("Effektivzins", CStr(f.fgG(f.fgG.Rows.Count - 1, 1)))
                              Assert.Equal("31.12.2036", CStr(f.fgG(f.fgG.Rows.Count - 2, 2)))
                          End Sub)
                End Sub)
    End Sub

    <Fact>
    Public Sub Fonds_prüft_Ertragstabelle_und_Steuertabelle()
        UI.Lauf(Sub()
                    Fonds(Sub(f)
                              Sparplan(f)
                              ' Tab index 1 holds the yield table fgzins.
                              f.TabA.SelectedIndex = 1
                              ' 31.02.2030 does not exist, so the cell stays empty and the status
                              ' text TTs gives the reason.
                              Tippe(f.fgzins, 1, 1, "31022030")
                              Assert.Equal("", CStr(f.fgzins(1, 1)))
                              Assert.Equal("Das eingegebene Datum war fehlerhaft", f.TTs.Text)
                              Tippe(f.fgzins, 1, 1, "01012030")
                              Tippe(f.fgzins, 1, 2, "4,5")
                              Assert.Equal("01.01.2030", CStr(f.fgzins(1, 1)))
                              ' The growth rate of the row is missing.
                              f.Berechnen.PerformClick()
                              Assert.Equal("Mindestens eine Zeile der Tabelle enthält unvollständige Eingaben", f.TTs.Text)
                              Assert.False(f.ErgBox.Visible)
                              ' Once the growth rate is added the row is complete, so the
                              ' calculation runs and the result box appears.
                              Tippe(f.fgzins, 1, 3, "3")
                              f.Berechnen.PerformClick()
                              Assert.True(f.ErgBox.Visible)
                              ' The trial version overwrites the rate typed into the table row
                              ' with 8, as it does with Zins.
                              Assert.Equal("8", CStr(f.fgzins(1, 2)))

                              f.TabA.SelectedIndex = 2
                              f.fgV.Focus()
                              ' "203" is not a complete year in fgV. Moving focus to TabA plus
                              ' DoEvents lets the leave checks run, which report the row and keep
                              ' tab 2 selected.
                              Tippe(f.fgV, 2, 1, "203")
                              f.TabA.Focus()
                              Application.DoEvents()
                              Assert.Equal("Mindestens eine Zeile enthält unvollständige Eingaben", f.TTs.Text)
                              Assert.Equal(2, f.TabA.SelectedIndex)
                          End Sub)
                End Sub)
    End Sub

    <Fact>
    Public Sub Fonds_neu_speichern_und_öffnen()
        UI.Lauf(Sub()
                    Dim datei As String = IO.Path.Combine(IO.Path.GetTempPath(), "WPTest.RSE")
                    ' The file is deleted first because Dateiwahl needs a target that does not
                    ' exist yet.
                    IO.File.Delete(datei)
                    Fonds(Sub(f)
                              Sparplan(f)
                              f.check6.Checked = False
                              ' Fills the table cells directly rather than through Tippe, so the
                              ' saved file has a table row to restore.
                              f.fgzins(1, 1) = "01.01.2030" : f.fgzins(1, 2) = "4" : f.fgzins(1, 3) = "1"
                              ' An edit, then New, Yes and a cancelled save dialog: the plan stays.
                              f.Fixkosten.Focus() : f.Fixkosten.Text = "12" : f.Zins.Focus()
                              ' Yes answers the question about unsaved changes. The save dialog
                              ' that follows has no entry in UI.Dialoge yet, so UI.Schliessen
                              ' cancels it.
                              UI.Antworten.Enqueue(DialogResult.Yes)
                              f.ToolStripButtonNeu.PerformClick()
                              Assert.Equal(100.0, CDbl(f.Betrag.Value))
                              Dateiwahl(datei)
                              ' Save As now receives the file name through Dateiwahl.
                              f.SpeichernUnterToolStripMenuItem1.PerformClick()
                              ' The .RSE is the binary grid that öffnen reads, not an Excel workbook.
                              Assert.NotEqual(&HD0, IO.File.ReadAllBytes(datei)(0))
                              ' New resets to the form's defaults: Betrag 0, check6 on, an empty
                              ' table and the plain title.
                              f.ToolStripButtonNeu.PerformClick()
                              Assert.Equal(0.0, CDbl(f.Betrag.Value))
                              Assert.True(f.check6.Checked)
                              Assert.Equal("", CStr(f.fgzins(1, 1)))
                              Assert.Equal("Fonds - Geldanlagen", f.Text)
                              Dateiwahl(datei)
                              ' Opening the saved file has to restore the inputs, the unchecked
                              ' check6 and the table row, and show the path in TTs.
                              f.ÖffnenToolStripMenuItem.PerformClick()
                              Assert.Equal(100.0, CDbl(f.Betrag.Value))
                              Assert.Equal(5.0, CDbl(f.Zins.Value))
                              Assert.Equal(2.0, CDbl(f.Wert_Proz.Value))
                              Assert.Equal("31.12.2036", f.Enddatum.Text)
                              Assert.False(f.check6.Checked)
                              Assert.Equal("4", CStr(f.fgzins(1, 2)))
                              Assert.Equal(datei, f.TTs.Text)
                          End Sub)
                End Sub)
    End Sub

    <Fact>
    Public Sub Fonds_Excel_Pdf_und_Drucken()
        UI.Lauf(Sub()
                    Dim pdf As String = IO.Path.Combine(IO.Path.GetTempPath(), "WPTest.pdf")
                    IO.File.Delete(pdf)
                    Fonds(Sub(f)
                              Sparplan(f)
                              f.Berechnen.PerformClick()
                              ' Clearing the messages here means the final check sees only those
                              ' raised by the exports and printing.
                              UI.Meldungen.Clear()
                              IO.File.Delete(Excel_Speicherort)
                              ' The Excel export writes to Excel_Speicherort without a file
                              ' dialog.
                              f.ToolStripExcel.PerformClick()
                              Assert.True(IO.File.Exists(Excel_Speicherort))
                              Dateiwahl(pdf)
                              f.PDF_Export.PerformClick()
                              Assert.True(IO.File.Exists(pdf))
                              Dim gedruckt As Object = Nothing
                              ' Captures the document shown in the preview. UI.Schliessen closes
                              ' the preview afterwards.
                              UI.Dialoge(GetType(PrintPreviewDialog)) = Sub(d) gedruckt = CType(d, PrintPreviewDialog).Document
                              f.p.PerformClick()
                              ' Printing uses the print document of fgJ, the table shown after the
                              ' calculation.
                              Assert.Same(f.fgJ.PrintParameters.PrintDocument, gedruckt)
                              Assert.DoesNotContain(UI.Meldungen, Function(m) m.StartsWith("Fehler"))
                          End Sub)
                End Sub)
    End Sub

    <Fact>
    Public Sub Police_rechnet_und_findet_die_Rendite_zur_Ablaufleistung()
        UI.Lauf(Sub()
                    Police(Sub(f)
                               Sparplan(f)
                               ' Abschlusskosten of 2,5 % are spread over 60 months, giving a
                               ' monthly charge in row 4.
                               f.Abschlusskosten.Value = 2.5
                               f.Kosten_Monate.Value = 60
                               ' The 6 typed for 2032 is replaced by the trial version's 8, as the
                               ' assertion below shows.
                               f.fgzins(1, 1) = "01.01.2032" : f.fgzins(1, 2) = "6"
                               f.Berechnen.PerformClick()
                               Assert.Equal("8", CStr(f.fgzins(1, 2)))
                               Assert.Equal(8.0, CDbl(f.Zins.Value))
                               Assert.Equal(15000.0, CDbl(f.Einmalzahlung.Value))
                               Assert.Same(f.fgJ, Angezeigt(f.fg, f.fgK, f.fgJ, f.fgEffzins, f.fgG))
                               ' Abschlusskosten: 2,5 % of 27.000 € in contributions over 60 months.
                               Assert.Equal(-11.25, CDbl(f.fg(4, 2)))
                               ' That charge row is labelled "Abschlussgebühr" in column 7.
                               Assert.Equal("Abschlussgebühr", CStr(f.fg(4, 7)))

                               ' rb2 has Berechnen solve for the return that reaches the given
                               ' Ablaufleistung, which the end value must then match to whole
                               ' euros.
                               f.rb2.Checked = True
                               f.Ablaufleistung.Value = 50000
                               f.Berechnen.PerformClick()
                               Assert.Equal(50000, Ende(f.fg), 0)
                               ' Each of its runs builds the plan in date order.
                               Assert.True(Enumerable.Range(2, f.fg.Rows.Count - 2).All(Function(r) CDate(f.fg(r, 1)) >= CDate(f.fg(r - 1, 1))))
                           End Sub)
                End Sub)
    End Sub

    <Fact>
    Public Sub Police_gibt_die_angezeigte_Tabelle_aus()
        UI.Lauf(Sub()
                    Dim pdf As String = IO.Path.Combine(IO.Path.GetTempPath(), "WPTest_Police.pdf")
                    Police(Sub(f)
                               Sparplan(f)
                               f.Berechnen.PerformClick()
                               Dim gedruckt As Object = Nothing
                               ' Only Combo5 indexes 0 to 3 are used, and each time the grid now
                               ' at 9,40 is the one that is printed, exported and written to PDF.
                               For k = 0 To 3
                                   f.Combo5.SelectedIndex = k
                                   Dim g = Angezeigt(f.fg, f.fgK, f.fgJ, f.fgEffzins, f.fgG)
                                   UI.Dialoge(GetType(PrintPreviewDialog)) = Sub(d) gedruckt = CType(d, PrintPreviewDialog).Document
                                   f.p.PerformClick()
                                   Assert.Same(g.PrintParameters.PrintDocument, gedruckt)
                                   IO.File.Delete(Excel_Speicherort)
                                   f.ToolStripExcel.PerformClick()
                                   Using d = IO.File.OpenRead(Excel_Speicherort)
                                       Dim blatt = New NPOI.HSSF.UserModel.HSSFWorkbook(d).GetSheetAt(0)
                                       ' The sheet has one row per grid row with a height above 0,
                                       ' so hidden rows are left out of the export.
                                       Assert.Equal(Enumerable.Range(0, g.Rows.Count).Count(Function(r) g.Rows(r).Height > 0), blatt.LastRowNum + 1)
                                   End Using
                                   ' The PDF export marks every 40th row of the grid it writes as a page start.
                                   IO.File.Delete(pdf)
                                   Dateiwahl(pdf)
                                   f.PDF_Export.PerformClick()
                                   Assert.True(IO.File.Exists(pdf))
                                   ' The row-40 mark is only checked when the grid has more than
                                   ' 40 rows.
                                   If g.Rows.Count > 40 Then Assert.Equal("*", g.Rows(40).UserData)
                               Next
                           End Sub)
                End Sub)
    End Sub

    <Fact>
    Public Sub Police_speichern_und_öffnen()
        UI.Lauf(Sub()
                    Dim datei As String = IO.Path.Combine(IO.Path.GetTempPath(), "WPTest_Police.RSE")
                    ' The file is deleted first because Dateiwahl needs a target that does not
                    ' exist yet.
                    IO.File.Delete(datei)
                    Police(Sub(f)
                               Sparplan(f)
                               ' Saves with rb2 and an Ablaufleistung, so reopening can show that
                               ' the mode is stored too.
                               f.rb2.Checked = True
                               f.Ablaufleistung.Value = 50000
                               f.GebDatum.Value = #5/6/1970#
                               ' An edit, then New, Yes and a cancelled save dialog: the plan stays.
                               f.Agio.Focus() : f.Agio.Text = "3" : f.Betrag.Focus()
                               ' Yes answers the question about unsaved changes, and the save
                               ' dialog that follows is cancelled, so the inputs stay.
                               UI.Antworten.Enqueue(DialogResult.Yes)
                               f.ToolStripButtonNeu.PerformClick()
                               Assert.Equal(50000.0, CDbl(f.Ablaufleistung.Value))
                               Dateiwahl(datei)
                               f.SpeichernUnterToolStripMenuItem1.PerformClick()
                               f.ToolStripButtonNeu.PerformClick()
                               ' New switches back to rb1, so rb2 after opening must come from the
                               ' file.
                               Assert.True(f.rb1.Checked)
                               Dateiwahl(datei)
                               f.ÖffnenToolStripMenuItem.PerformClick()
                               Assert.True(f.rb2.Checked)
                               Assert.Equal(50000.0, CDbl(f.Ablaufleistung.Value))
                               Assert.Equal(5.0, CDbl(f.Wert_Proz.Value))
                               Assert.Equal("06.05.1970", f.GebDatum.Text)
                               ' The contract start and birth date come back in dd.MM.yyyy form
                               ' under the de-DE culture.
                               Assert.Equal("01.01.2027", f.Vertragsbeginn.Text)
                               Assert.Equal(datei, f.TTs.Text)
                           End Sub)
                End Sub)
    End Sub

End Class
