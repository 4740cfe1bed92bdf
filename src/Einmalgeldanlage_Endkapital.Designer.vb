<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einmalgeldanlage_Endkapital
    Inherits Geldanlagen.Einmalanlagerechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Einmalgeldanlage_Endkapital
        '
        Me.Name = "Einmalgeldanlage_Endkapital"
        Me.Text = "Einmal-Geldanlage - Endkapital"
        Me.ResumeLayout(False)

    End Sub
End Class
