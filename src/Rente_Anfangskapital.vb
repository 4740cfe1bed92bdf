''' <summary>Zeitrente - Anfangskapital: opened from Form1 (menu Zeitrenten > Anfangskapital, Button32). Layout and computation in Zeitrentenrechner.</summary>
Public Class Rente_Anfangskapital

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Anfangskapital
        Text &= Programmname
    End Sub
End Class
