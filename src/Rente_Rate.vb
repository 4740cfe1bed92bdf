''' <summary>Zeitrente - Rentenbetrag: opened from Form1 (menu Zeitrenten > Rentenbetrag, Button31). Layout and computation in Zeitrentenrechner.</summary>
Public Class Rente_Rate

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Rentenbetrag
        Text &= Programmname
    End Sub
End Class
