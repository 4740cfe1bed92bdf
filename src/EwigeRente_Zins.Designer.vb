<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EwigeRente_Zins
    Inherits Geldanlagen.EwigeRentenrechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'EwigeRente_Zins
        '
        Me.Name = "EwigeRente_Zins"
        Me.Text = "Ewige Rente - Zinssatz"
        Me.ResumeLayout(False)

    End Sub
End Class
