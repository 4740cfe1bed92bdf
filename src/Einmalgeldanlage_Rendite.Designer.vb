<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einmalgeldanlage_Rendite
    Inherits Geldanlagen.Einmalanlagerechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Einmalgeldanlage_Rendite
        '
        Me.Name = "Einmalgeldanlage_Rendite"
        Me.Text = "Einmal-Geldanlage - Zinssatz"
        Me.ResumeLayout(False)

    End Sub
End Class
