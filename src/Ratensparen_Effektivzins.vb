''' <summary>Ratensparen - Zinssatz: opened from Form1 (menu Ratensparen > Zinssatz, Button14). Layout and computation in Ratensparrechner.</summary>
Public Class Ratensparen_Effektivzins

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Zinssatz
        Text &= Programmname
    End Sub
End Class
