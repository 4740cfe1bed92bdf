''' <summary>
''' Dialog shown when an import could not assign its payment or Soll/Haben columns unambiguously.
''' The user picks a layout in C4 and then confirms or cancels. Index 0 shows two pickers labelled
''' Sollspalte and Habenspalte; any other index hides C3 and keeps a single Betragsspalte picker.
''' Abbruch tells the caller which button closed the dialog.
''' </summary>
Public Class Spaltenabfrage
    ''' <summary>
    ''' Read by the caller once the dialog closes. Load sets it True; only confirming sets it False.
    ''' </summary>
    Public Abbruch As Boolean

    Private Sub Spaltenabfrage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Abbruch = True
        Me.Label1.Text = "Importmangel: " & vbCr & "Beim Import konnten die Spalten Zahlungsdatum und Zahlungen" & vbCr & "bzw. Soll-Umsätze und Haben-Umsätze nicht eindeutig zugeordnet werden"
        ' If this changes the index, C4_SelectedIndexChanged runs and applies the two-column
        ' layout before the form is shown.
        Me.C4.SelectedIndex = 0
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub C4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles C4.SelectedIndexChanged
        If Me.C4.SelectedIndex = 0 Then
            Me.C3.Visible = True
            Me.Label2.Text = "Sollspalte"
            Me.Label3.Text = "Habenspalte"
        Else
            Me.C3.Visible = False
            Me.Label2.Text = "Betragsspalte"
            Me.Label3.Text = ""
        End If

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Abbruch = False
        Me.Close()
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Abbruch = True
        Me.Close()
    End Sub
End Class
