''' <summary>Einmal-Geldanlage - Anlagedauer: opened from Form1 (menu Einmal - Geldanlage > Anspardauer, Button24). Layout and computation in Einmalanlagerechner.</summary>
Public Class Einmalgeldanlage_Anspardauer

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Anspardauer
        Text &= Programmname
    End Sub
End Class
