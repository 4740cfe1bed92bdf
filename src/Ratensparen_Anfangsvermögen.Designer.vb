<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ratensparen_Anfangsvermögen
    Inherits Geldanlagen.Ratensparrechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Ratensparen_Anfangsvermögen
        '
        Me.Name = "Ratensparen_Anfangsvermögen"
        Me.Text = "Ratensparen - Anfangskapital"
        Me.ResumeLayout(False)

    End Sub
End Class
