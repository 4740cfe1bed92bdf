<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rente_Anfangskapital
    Inherits Geldanlagen.Zeitrentenrechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Rente_Anfangskapital
        '
        Me.Name = "Rente_Anfangskapital"
        Me.Text = "Zeitrente - Anfangskapital"
        Me.ResumeLayout(False)

    End Sub
End Class
