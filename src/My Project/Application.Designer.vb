Namespace My
    ' Start: SplashScreen1 first, then Form1 as the main window.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Geldanlagen.Form1
        End Sub

        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = Global.Geldanlagen.SplashScreen1
        End Sub
    End Class
End Namespace
