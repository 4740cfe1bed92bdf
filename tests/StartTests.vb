Public Class StartTests
    ''' <summary>
    ''' Form1_Load as at a first start: the data folder is created, both default files are copied
    ''' into it, fgVW is loaded from them and sets the tool tips, and the licence check leaves the
    ''' program a "Testversion".
    ''' </summary>
    <Fact>
    Public Sub ErsterStart_LegtDatenordnerAn_UndBleibtTestversion()
        UI.Lauf(Sub()
                    Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "Geldanlagen_" & Guid.NewGuid().ToString("N"))
                    appdatapath = d
                    dateiVerwaltung = d & "\VerwAQX"
                    dateiVerwaltung_Steuern = d & "\VerwPKT"
                    Dim f As New Form1
                    f.Show()
                    Assert.True(IO.File.Exists(IO.Path.Combine(d, "VerwAQX")))
                    Assert.True(IO.File.Exists(IO.Path.Combine(d, "VerwPKT")))
                    Assert.Equal(3, CInt(fgVW(1, 1)))
                    Assert.True(f.ToolTip1.Active)
                    Assert.Equal(32000, f.ToolTip1.AutoPopDelay)
                    Assert.Equal("Testversion", f.ToolStripStatusLabel1.Text)
                    Assert.False(Vollversion)
                    f.Close()
                End Sub)
    End Sub
End Class
