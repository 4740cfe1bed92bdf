<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EwigeRente_Rentenbetrag
    Inherits Geldanlagen.EwigeRentenrechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'EwigeRente_Rentenbetrag
        '
        Me.Name = "EwigeRente_Rentenbetrag"
        Me.Text = "Ewige Rente - Rentenbetrag"
        Me.ResumeLayout(False)

    End Sub
End Class
