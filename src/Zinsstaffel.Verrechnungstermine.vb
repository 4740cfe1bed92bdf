' Handles the settlement-account tab of the Zinsstaffel form. It checks short dates in fgVerr and
' shows GroupBox10 from Combo4. Button4 and Button6 cancel editing in fg or fgZins and undo the
' marked row's highlight.
Option Strict Off
Option Explicit On 
Partial Public Class Zinsstaffel
    Inherits System.Windows.Forms.Form
#Region " Vom Hersteller generierter Code "
#End Region


#Region "Reiter Verrechnungskonto"

#Region "Kurzdatumsüberprüfung"
    ''' <summary>
    ''' Entries in fgVerr column 1 that give no date once "2006" is appended are cleared. Other rows
    ''' repeating the current row's entry are cleared, so that date stays only on the current row.
    ''' </summary>
    Private Sub Kurzdatums_Check()

        For i = 1 To fgVerr.Rows.Count - 1
            If Not IsDate(fgVerr(i, 1) + "2006") Then fgVerr(i, 1) = ""
            If fgVerr(i, 1) = fgVerr(fgVerr.Row, 1) Then
                If i <> fgVerr.Row Then
                    fgVerr(i, 1) = ""
                End If
            End If
        Next
    End Sub

#End Region

    Private Sub Combo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo4.Click, Combo4.SelectedIndexChanged
        ' Only index 7 shows GroupBox10, on click or on selection change.
        If Combo4.SelectedIndex = 7 Then
            GroupBox10.Visible = True
        Else
            GroupBox10.Visible = False
        End If


    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Bew_Bearbeiten = False
        Button4.Enabled = False
        Me.leeren()
        Button2.Text = "Hinzufügen"
        fg.Select(0, 0, 0, 0)
        ' A merkzeile of 0 means no row is marked; otherwise that row gets the "white" style
        ' again.
        If merkzeile <> 0 Then
            Dim cr11 As C1.Win.C1FlexGrid.CellRange = fg.GetCellRange(merkzeile, 1, merkzeile, fg.Cols.Count - 1)
            cr11.Style = fg.Styles("white")

        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ZinsBew_Bearbeiten = False
        Button6.Enabled = False
        Button1.Enabled = False
        Me.leeren()
        Button3.Text = "Hinzufügen"
        fgZins.Select(0, 0, 0, 0)

        ' Same reset as Button4, for the interest grid.
        If zins_merkzeile <> 0 Then
            Dim cr11 As C1.Win.C1FlexGrid.CellRange = fgZins.GetCellRange(zins_merkzeile, 1, zins_merkzeile, fgZins.Cols.Count - 1)
            cr11.Style = fgZins.Styles("white")
        End If

    End Sub

#End Region


End Class
