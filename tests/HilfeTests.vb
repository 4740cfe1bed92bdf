Public Class HilfeTests
    ''' <summary>
    ''' "? > Hilfe" in the main window (whose own shortcut is F1) opens Geldanlage.chm next to the
    ''' program once, in the viewer that MONO_HELP_VIEWER names, and does not run itself again.
    ''' </summary>
    <Fact>
    Public Sub Hilfe_OeffnetDieHilfedateiEinmal()
        Dim log = Betrachter()
        UI.Lauf(Sub()
                    Dim f As New Form1
                    f.Show()
                    f.HilfeToolStripMenuItem1.PerformClick()
                    f.Close()
                End Sub)
        Threading.Thread.Sleep(1000)
        Assert.Equal({IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location), "Geldanlage.chm")}, IO.File.ReadAllLines(log))
    End Sub

    ''' <summary>A calculator's "? > Hilfe" opens the help at the keyword of its form, as F1 does.</summary>
    <Fact>
    Public Sub Rechner_Hilfe_OeffnetDieSeiteDesFormulars()
        Dim log = Betrachter()
        UI.Lauf(Sub()
                    Using f As New SkontoRechner
                        f.Show()
                        f.HilfeToolStripMenuItem.PerformClick()
                    End Using
                End Sub)
        Threading.Thread.Sleep(1000)
        Assert.Equal({IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location), "Geldanlage.chm") & "::/Skonto"}, IO.File.ReadAllLines(log))
    End Sub

    ''' <summary>Points MONO_HELP_VIEWER at a script that writes what it is asked to open into the returned file.</summary>
    Private Function Betrachter() As String
        Dim log = IO.Path.GetTempFileName()
        IO.File.WriteAllText(log & ".sh", "#!/bin/sh" & vbLf & "echo ""$1"" >> " & log & vbLf)
        Process.Start("chmod", "+x " & log & ".sh").WaitForExit()
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", log & ".sh")
        Return log
    End Function
End Class
