''' <summary>Ewige Rente - Anfangskapital: opened from Form1 (menu ewige Rente > Anfangskapital, Button42). Layout and computation in EwigeRentenrechner.</summary>
Public Class EwigeRente_Anfangskapital

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Anfangskapital
        Text &= Programmname
    End Sub
End Class
