''' <summary>
''' Form class that SplashScreen1's load handler opens through its default instance.
''' </summary>
Public Class frmbypass

End Class
