''' <summary>
''' Dialog that asks for an account-closing date; closing by cancel sets the shared flag abbrech,
''' while OK or other closing leaves it false.
''' </summary>
Public Class Zinsstaffel_Abfrage

    Private Sub Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Abbrechen.Click
        ' Setting the flag before closing lets the caller tell cancel apart from OK.
        abbrech = True
        Me.Close()
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.Close()
    End Sub

    Private Sub Zinsstaffel_Abfrage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        ' Resetting on each load keeps an earlier cancel from carrying over.
        abbrech = False
        If Not IsDate(Me.Kontoschluss_Datum.Text) Then Kontoschluss_Datum.Value = Today()
    End Sub

End Class
