<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ratensparen_Effektivzins
    Inherits Geldanlagen.Ratensparrechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Ratensparen_Effektivzins
        '
        Me.Name = "Ratensparen_Effektivzins"
        Me.Text = "Ratensparen - Zinssatz"
        Me.ResumeLayout(False)

    End Sub
End Class
