<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ratensparen_Dauer
    Inherits Geldanlagen.Ratensparrechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Ratensparen_Dauer
        '
        Me.Name = "Ratensparen_Dauer"
        Me.Text = "Ratensparen - Anspardauer"
        Me.ResumeLayout(False)

    End Sub
End Class
