Imports C1.Win.C1FlexGrid
Imports NPOI.HSSF.UserModel

Public Class ExportTests

    Private Shared Function Gitter() As C1FlexGrid
        Dim fg As New C1FlexGrid
        fg.Cols.Count = 3
        fg.Rows.Count = 3
        ' Column 0 gets zero width, so the exported data lies in columns 1 and 2, with row 0 as
        ' the header.
        fg.Cols(0).Width = 0
        fg(0, 1) = "Datum" : fg(0, 2) = "Betrag"
        fg(1, 1) = "02.01.2024" : fg(1, 2) = 1234.5
        fg(2, 1) = "03.01.2024" : fg(2, 2) = 99
        ' With this format 1234.5 appears in the PDF as "1.234,50", the value the PDF test looks
        ' for.
        fg.Cols(2).Format = "##,##0.00"
        ' As the callers do: the date column is typed just before the export.
        fg.Cols(1).DataType = GetType(Date)
        Return fg
    End Function

    ''' <summary>
    ''' Skonto's Excel-Export with "ask for an extra headline" set: ÜbSchrift comes first and its text
    ''' heads the sheet's page header; the table's values and formats reach the workbook.
    ''' </summary>
    <Fact>
    Public Sub ExcelExport_mitZusatzüberschrift()
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "ExportTests.xls")
        ' The output path is fixed, so the old file is removed first, and File.Delete does not
        ' throw when the file is absent.
        IO.File.Delete(datei)
        UI.Lauf(Sub()
                    Verwaltungladen()
                    ' Row 22 of fgVW is set for this test and set back to empty after the form
                    ' closes, so later tests see it unset.
                    fgVW(22, 1) = "1"
                    Excel_Speicherort = datei
                    Using f As New SkontoRechner
                        f.Show()
                        f.Betrag.Value = 10000 : f.Skonto.Value = 2 : f.T1.Value = 10 : f.T2.Value = 30 : f.Zins.Value = 10
                        f.Berechnen.PerformClick()
                        ' The handler must be registered before the Excel click, since ÜbSchrift
                        ' is shown during that click.
                        UI.Dialoge(GetType(ÜbSchrift)) = Sub(d) CType(d, ÜbSchrift).Plus_Headline.Text = "Meine Überschrift"
                        f.ToolStripExcel.PerformClick()
                    End Using
                    fgVW(22, 1) = ""
                End Sub)
        Using f = IO.File.OpenRead(datei)
            Dim blatt = New HSSFWorkbook(f).GetSheetAt(0)
            Assert.StartsWith("Meine Überschrift", blatt.Header.Left)
            Assert.Equal("Seite: &P/&N", blatt.Footer.Right)
            ' 200 is the discount from the inputs above: 10000 * 2 / 100.
            Assert.Equal(200, blatt.GetRow(1).GetCell(1).NumericCellValue)
        End Using
    End Sub

    <Fact>
    Public Sub PdfExport_schreibtTabelleMitKopfzeile()
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "ExportTests.pdf")
        IO.File.Delete(datei)
        UI.Lauf(Sub()
                    ' Mono's file dialog: type the file name and press Save.
                    UI.Dialoge(GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)) =
                        Sub(f)
                            f.Controls.OfType(Of ComboBox)().First(Function(k) k.DropDownStyle = ComboBoxStyle.DropDown).Text = datei
                            f.AcceptButton.PerformClick()
                        End Sub
                    ' The heading holds two parts joined by vbCr, and the test checks that the
                    ' second part, "Anwender", reaches the PDF text.
                    Dim pdf As New FlexPdfCreator(Gitter(), "Überschrift" & vbCr & "Anwender", "Geldanlagen", True)
                    pdf.Save(1)
                End Sub)
        ' Passing "-" makes pdftotext write to standard output, and redirecting that output needs
        ' UseShellExecute off.
        Dim p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("pdftotext", """" & datei & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text = p.StandardOutput.ReadToEnd()
        ' Reading all output before WaitForExit keeps a full pipe from blocking the child process.
        p.WaitForExit()
        Assert.Contains("Anwender", text)
        Assert.Contains("1.234,50", text)
    End Sub
End Class
