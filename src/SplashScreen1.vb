Partial Public NotInheritable Class SplashScreen1

    'Dialogue as splash screen at startup

    Private Sub SplashScreen1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Errors from showing frmbypass are swallowed so the splash still loads.
        Try

            'Startet die bypass.form
            frmbypass.Show()
        Catch
        End Try
    End Sub

End Class
