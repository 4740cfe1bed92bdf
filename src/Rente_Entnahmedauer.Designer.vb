<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rente_Entnahmedauer
    Inherits Geldanlagen.Zeitrentenrechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Rente_Entnahmedauer
        '
        Me.Name = "Rente_Entnahmedauer"
        Me.Text = "Zeitrente - Entnahmedauer"
        Me.ResumeLayout(False)

    End Sub
End Class
