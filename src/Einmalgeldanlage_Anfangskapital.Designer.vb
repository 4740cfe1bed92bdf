<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einmalgeldanlage_Anfangskapital
    Inherits Geldanlagen.Einmalanlagerechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Einmalgeldanlage_Anfangskapital
        '
        Me.Name = "Einmalgeldanlage_Anfangskapital"
        Me.Text = "Einmal-Geldanlage - Anfangskapital"
        Me.ResumeLayout(False)

    End Sub
End Class
