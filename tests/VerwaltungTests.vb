Imports C1.Win.C1FlexGrid

Public Class VerwaltungTests

    ''' <summary>Points the two settings files at a fresh temp folder holding the shipped defaults.</summary>
    Private Shared Sub Datenordner()
        ' Each call gets a new GUID-named folder, so File.Copy below never finds its target
        ' already there and tests never share files.
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "Verwaltung_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(d)
        dateiVerwaltung = IO.Path.Combine(d, "VerwAQX")
        dateiVerwaltung_Steuern = IO.Path.Combine(d, "VerwPKT")
        ' The defaults are copied from the test binary folder, so saving changes only the copies.
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VerwAQX"), dateiVerwaltung)
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "VerwPKT"), dateiVerwaltung_Steuern)
        ' Loads fgVW from the fresh copies; the forms below read their settings from fgVW.
        Verwaltungladen()
    End Sub

    <Fact>
    Public Sub Speichern_ueberlebt_Neuladen()
        UI.Lauf(Sub()
                    Datenordner()
                    Using f As New Verwaltung
                        f.Show()
                        f.Anwender.Text = "Muster GmbH"
                        f.Zins.Text = "7,5"
                        f.Speichern.PerformClick()
                        ' A successful save closes the form, so it is no longer visible.
                        Assert.False(f.Visible)
                    End Using
                    ' Clearing fgVW before reloading proves the values come back from the file and
                    ' were not left in memory.
                    fgVW.Clear()
                    Verwaltungladen()
                    Assert.Equal("Muster GmbH", fgVW(2, 1))
                    Assert.Equal(7.5, CDbl(fgVW(21, 1)))
                    Assert.Equal("1", Convert.ToString(fgVW(3, 1)))
                    Dim t As New C1FlexGrid
                    t.LoadGrid(dateiVerwaltung_Steuern, FileFormatEnum.TextComma, FileFlags.AsDisplayed, System.Text.Encoding.Default)
                    ' Saving also writes the tax file, which holds 26,375 at row 2, column 5.
                    Assert.Equal(26.375, CDbl(t(2, 5)))
                    Using b As New Barwert_Abfrage
                        b.Show()
                        ' A newly opened Barwert_Abfrage takes the saved rate as its default.
                        Assert.Equal(7.5, CDbl(b.Barzins.Value))
                    End Using
                    ' Leaves fgVW at the shipped defaults for the other tests.
                    Datenordner()
                End Sub)
    End Sub

    <Fact>
    Public Sub Zins_ohne_Zahl_wird_nicht_gespeichert()
        UI.Lauf(Sub()
                    Datenordner()
                    Using f As New Verwaltung
                        f.Show()
                        f.Anwender.Text = "Muster GmbH"
                        f.Zins.Text = "zehn"
                        f.Speichern.PerformClick()
                        ' A rate that is not a number keeps the form open.
                        Assert.True(f.Visible)
                    End Using
                    Assert.Contains("Zahl", UI.Meldungen.Last())
                    Verwaltungladen()
                    ' Reloading from new default copies leaves Anwender (row 2) empty, since
                    ' nothing was written.
                    Assert.Null(fgVW(2, 1))
                End Sub)
    End Sub
End Class
