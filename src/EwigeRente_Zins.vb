''' <summary>Ewige Rente - Zinssatz: opened from Form1 (menu ewige Rente > Zinssatz, Button43). Layout and computation in EwigeRentenrechner.</summary>
Public Class EwigeRente_Zins

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Zinssatz
        Text &= Programmname
    End Sub
End Class
