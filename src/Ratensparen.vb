''' <summary>Ratensparen - Endkapital: opened from Form1 (menu Ratensparen > Endkapital, Button11). Layout and computation in Ratensparrechner.</summary>
Public Class Ratensparen

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Endkapital
        Text &= Programmname
    End Sub
End Class
