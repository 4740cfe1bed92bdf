<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rente_Rate
    Inherits Geldanlagen.Zeitrentenrechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Rente_Rate
        '
        Me.Name = "Rente_Rate"
        Me.Text = "Zeitrente - Rentenbetrag"
        Me.ResumeLayout(False)

    End Sub
End Class
