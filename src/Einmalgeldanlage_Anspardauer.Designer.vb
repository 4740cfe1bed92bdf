<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einmalgeldanlage_Anspardauer
    Inherits Geldanlagen.Einmalanlagerechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Einmalgeldanlage_Anspardauer
        '
        Me.Name = "Einmalgeldanlage_Anspardauer"
        Me.Text = "Einmal-Geldanlage - Anlagedauer"
        Me.ResumeLayout(False)

    End Sub
End Class
