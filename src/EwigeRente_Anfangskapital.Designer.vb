<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EwigeRente_Anfangskapital
    Inherits Geldanlagen.EwigeRentenrechner

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'EwigeRente_Anfangskapital
        '
        Me.Name = "EwigeRente_Anfangskapital"
        Me.Text = "Ewige Rente - Anfangskapital"
        Me.ResumeLayout(False)

    End Sub
End Class
