''' <summary>Ratensparen - Anfangskapital: opened from Form1 (menu Ratensparen > Anfangskapital, Button12). Layout and computation in Ratensparrechner.</summary>
Public Class Ratensparen_Anfangsvermögen

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Anfangskapital
        Text &= Programmname
    End Sub
End Class
