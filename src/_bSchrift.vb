''' <summary>
''' Closes the form on Button1 and puts focus on Plus_Headline when the form loads.
''' </summary>
Public Class ÜbSchrift

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ÜbSchrift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Plus_Headline.Focus()
    End Sub
End Class
