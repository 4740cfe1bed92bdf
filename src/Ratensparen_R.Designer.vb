<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ratensparen_R
    Inherits Geldanlagen.Ratensparrechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Ratensparen_R
        '
        Me.Name = "Ratensparen_R"
        Me.Text = "Ratensparen - Rate"
        Me.ResumeLayout(False)

    End Sub
End Class
