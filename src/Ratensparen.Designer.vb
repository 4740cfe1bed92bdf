<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ratensparen
    Inherits Geldanlagen.Ratensparrechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Ratensparen
        '
        Me.Name = "Ratensparen"
        Me.Text = "Ratensparen - Endkapital"
        Me.ResumeLayout(False)

    End Sub
End Class
