' Exit handlers for the form's number and date text boxes compare the edited text with the class
' field wertalt and, on a difference, set datenänderung and call Ausblenden. Numeric boxes are
' wired to both Leave and LostFocus, so the check can run twice.
Imports System.Data.OleDb
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports System

Partial Public Class WP_Fondspolicen
    Inherits System.Windows.Forms.Form

    Private Sub TextBox_Leave_Zahl(ByVal sender As Object, ByVal e As System.EventArgs) Handles Betrag.Leave, Delta2.Leave, Delta.Leave, _
            Anzahl.Leave, Agio.Leave, Zins.Leave, T_Satz.Leave, FondsJahre.Leave, Einmalzahlung.Leave
        Try
            tb = CType(sender, TextBox)
            ' Blank text becomes 0 so CDbl below does not fail; an emptied box whose old value was
            ' 5 counts as changed.
            If tb.Text = "" Then
                tb.Text = 0
            End If
            If CDbl(wertalt) <> CDbl(tb.Text) Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            ' Non-numeric text makes CDbl throw, so the flag stays unset.
            TTs.Text = "Fehler: " & ex.Message
            Exit Sub
        End Try
    End Sub

    Private Sub TextBox_lostfocus_Zahl(ByVal sender As Object, ByVal e As System.EventArgs) Handles Betrag.LostFocus, Delta2.LostFocus, Delta.LostFocus, _
            Anzahl.LostFocus, Agio.LostFocus, Zins.LostFocus, T_Satz.LostFocus, FondsJahre.LostFocus, Notiz.LostFocus, Einmalzahlung.LostFocus
        Try
            tb = CType(sender, TextBox)
            If tb.Text = "" Then
                tb.Text = 0
            End If
            ' Undoes the blank-to-0 step for Notiz, which is compared as text.
            If Notiz.Text = "0" Then Notiz.Text = ""
            If (tb Is Notiz AndAlso wertalt <> tb.Text) OrElse (tb IsNot Notiz AndAlso CDbl(wertalt) <> CDbl(tb.Text)) Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
            Exit Sub
        End Try
    End Sub

    Private Sub TextBox_Leave_Datum(ByVal sender As Object, ByVal e As System.EventArgs) Handles ratdatum1.Leave, Einmaldatum.Leave
        Try
            tb = CType(sender, TextBox)
            ' Dates are compared as plain strings.
            If wertalt <> tb.Text Then
                datenänderung = True
                Ausblenden()
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
            Exit Sub
        End Try
    End Sub
End Class
