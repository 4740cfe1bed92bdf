''' <summary>Einmal-Geldanlage - Anfangskapital: opened from Form1 (menu Einmal - Geldanlage > Anfangskapital, Button22). Layout and computation in Einmalanlagerechner.</summary>
Public Class Einmalgeldanlage_Anfangskapital

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Anfangskapital
        Text &= Programmname
    End Sub
End Class
