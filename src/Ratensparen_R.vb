''' <summary>Ratensparen - Rate: opened from Form1 (menu Ratensparen > Rate, Button13). Layout and computation in Ratensparrechner.</summary>
Public Class Ratensparen_R

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Rate
        Text &= Programmname
    End Sub
End Class
