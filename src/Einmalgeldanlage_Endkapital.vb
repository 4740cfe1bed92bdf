''' <summary>Einmal-Geldanlage - Endkapital: opened from Form1 (menu Einmal - Geldanlage > Endkapital, Button21). Layout and computation in Einmalanlagerechner.</summary>
Public Class Einmalgeldanlage_Endkapital

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Endkapital
        Text &= Programmname
    End Sub
End Class
