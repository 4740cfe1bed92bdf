''' <summary>Zeitrente - Entnahmedauer: opened from Form1 (menu Zeitrenten > Entnahmedauer, Button33). Layout and computation in Zeitrentenrechner.</summary>
Public Class Rente_Entnahmedauer

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Entnahmedauer
        Text &= Programmname
    End Sub
End Class
