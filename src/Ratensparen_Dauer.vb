''' <summary>Ratensparen - Anspardauer: opened from Form1 (menu Ratensparen > Anspardauer, Button15). Layout and computation in Ratensparrechner.</summary>
Public Class Ratensparen_Dauer

    Public Sub New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Gesucht = Größe.Anspardauer
        Text &= Programmname
    End Sub
End Class
