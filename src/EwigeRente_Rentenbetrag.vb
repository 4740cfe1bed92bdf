''' <summary>Ewige Rente - Rentenbetrag: opened from Form1 (menu ewige Rente > Rentenbetrag, Button41). Layout and computation in EwigeRentenrechner.</summary>
Public Class EwigeRente_Rentenbetrag

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Rentenbetrag
        Text &= Programmname
    End Sub
End Class
