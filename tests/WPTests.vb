Imports Geldanlagen

''' <summary>
''' The securities screens WP2 ("Fonds") and WP_Fondspolicen, opened as Form1 opens them
''' (ShowDialog on the default instance) and driven through their own buttons, menus and grids.
''' </summary>
Public Class WPTests

    ''' <summary>Opens the default WP2 modally and runs a on it; the form closes afterwards.</summary>
    Private Shared Sub Fonds(ByVal a As Action(Of WP2))
        Öffne(Geldanlagen.My.MyProject.Forms.WP2, Sub(f) a(CType(f, WP2)))
    End Sub

    Private Shared Sub Police(ByVal a As Action(Of WP_Fondspolicen))
        Öffne(Geldanlagen.My.MyProject.Forms.WP_Fondspolicen, Sub(f) a(CType(f, WP_Fondspolicen)))
    End Sub

    ''' <summary>
    ''' The action is taken out of UI.Dialoge before it runs, so the message boxes and file dialogs
    ''' it opens don't start it again.
    ''' </summary>
    Private Shared Sub Öffne(ByVal f As Form, ByVal a As Action(Of Form))
        Dim fehler As Exception = Nothing
        UI.Dialoge(f.GetType()) = Sub(g)
                                      UI.Dialoge.Remove(g.GetType())
                                      Try
                                          a(g)
                                      Catch ex As Exception
                                          fehler = ex
                                      End Try
                                  End Sub
        f.ShowDialog()
        If fehler IsNot Nothing Then Throw New Exception(fehler.Message, fehler)
    End Sub

    ''' <summary>The next file dialog gets this name and OK.</summary>
    Private Shared Sub Dateiwahl(ByVal name As String)
        UI.Dialoge(GetType(CommonDialog).GetNestedType("DialogForm", Reflection.BindingFlags.NonPublic)) =
            Sub(d)
                Dim fd = CType(d.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d), FileDialog)
                fd.FileName = name
                d.DialogResult = DialogResult.OK
            End Sub
    End Sub

    <Fact>
    Public Sub Fonds_speichern_und_öffnen()
        UI.Lauf(Sub()
                    Dim datei As String = IO.Path.Combine(IO.Path.GetTempPath(), "WPTest.RSE")
                    Fonds(Sub(f)
                              f.ToolStripButtonNeu.PerformClick()
                              f.Betrag.Value = 100
                              f.Zins.Value = 5
                              f.Wert_Proz.Value = 2
                              f.check6.Checked = False
                              f.fgzins(1, 1) = "01.01.2030" : f.fgzins(1, 2) = "4" : f.fgzins(1, 3) = "1"
                              Dateiwahl(datei)
                              f.SpeichernUnterToolStripMenuItem1.PerformClick()
                              f.ToolStripButtonNeu.PerformClick()
                              Assert.Equal(0.0, CDbl(f.Betrag.Value))
                              Dateiwahl(datei)
                              f.ÖffnenToolStripMenuItem.PerformClick()
                              Assert.Equal(100.0, CDbl(f.Betrag.Value))
                              Assert.Equal(5.0, CDbl(f.Zins.Value))
                              Assert.Equal(2.0, CDbl(f.Wert_Proz.Value))
                              Assert.False(f.check6.Checked)
                              Assert.Equal("4", CStr(f.fgzins(1, 2)))
                              Assert.Equal(datei, f.TTs.Text)
                          End Sub)
                End Sub)
    End Sub

End Class
