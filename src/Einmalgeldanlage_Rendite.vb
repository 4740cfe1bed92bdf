''' <summary>Einmal-Geldanlage - Zinssatz: opened from Form1 (menu Einmal - Geldanlage > Zinssatz, Button23). Layout and computation in Einmalanlagerechner.</summary>
Public Class Einmalgeldanlage_Rendite

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Zinssatz
        Text &= Programmname
    End Sub
End Class
