' Prefills a present-value dialog with an interest rate and a selection index taken from column 1
' of rows 21 and 20 of fgVW, falling back to defaults when those cells are empty. The shared flag
' abbrech tells the caller after closing whether the user cancelled.
Imports System.Math
Imports System.Windows.Forms

Public Class Barwert_Abfrage

    Private Sub Barwert_Abfrage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True
        ' Empty cell means no stored rate, so 10 is used.
        If CStr(fgVW(21, 1)) <> "" Then
            Barzins.Value = fgVW(21, 1)
        Else
            Barzins.Value = 10
        End If
        If CStr(fgVW(20, 1)) <> "" Then
            combo4.SelectedIndex = CByte(fgVW(20, 1))
        Else
            combo4.SelectedIndex = 0
        End If
        Barwertdatum.Value = mindate
        ' Reset on each load so an earlier cancel does not carry over; only Abbrechen sets it
        ' True.
        abbrech = False
        ToolTip1.SetToolTip(GroupBox2, "Sie errechnen aus Ihren Zahlungreihen den Barwert." & vbCr & "Das erste Datum des Gesamtprojekts ist als Berechnungsdatum voreingestellt." & vbCr & "Sie können das Datum aber ändern.")
    End Sub

    Private Sub Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Abbrechen.Click
        abbrech = True
        Close()
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        If Barzins.Text = "" Then Barzins.Text = "0"
        ' Without Vollversion the entered rate is replaced by 12 before closing, and a message box
        ' tells the user.
        If Vollversion = False Then
            Barzins.Value = 12
            Versionscheck.prompt = "In der Testversion werden einige Eingabefelder überschrieben:" & vbCr _
                     & "Zins = 12%"
            Versionscheck.reply = MsgBox(Versionscheck.prompt, MsgBoxStyle.OkOnly, "OK")
        End If
        Close()
    End Sub
End Class
