''' <summary>
''' Layout and computation shared by the four one-off investment calculators that Form1 opens
''' (Einmalgeldanlage_Endkapital, _Anfangskapital, _Rendite, _Anspardauer). Each sets Gesucht;
''' that input row is hidden and the quantity is computed from the other three. Model: K0 invested
''' once at p % a year, compounded yearly, for n years (fractions allowed): Kn = K0·(1 + p/100)^n.
''' </summary>
Public Class Einmalanlagerechner

    Public Enum Größe
        Anfangskapital
        Zinssatz
        Anspardauer
        Endkapital
    End Enum

    Private _gesucht As Größe

    ''' <summary>The quantity this form computes. Set once, in the constructor of the derived form.</summary>
    Protected Property Gesucht() As Größe
        Get
            Return _gesucht
        End Get
        Set(ByVal value As Größe)
            _gesucht = value
            LabelErgebnis.Text = New Label() {LabelAnfangskapital, LabelZinssatz, LabelAnspardauer, LabelEndkapital}(value).Text
            Zeile_ausblenden(New Panel() {ZeileAnfangskapital, ZeileZinssatz, ZeileAnspardauer, ZeileEndkapital}(value))
        End Set
    End Property

    Private Sub Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Berechnen.Click
        Dim k0, p, jahre, kn, x As Double
        Ergebnis.Value = ""
        If Gesucht <> Größe.Anfangskapital AndAlso Not Eingabe(Anfangskapital, LabelAnfangskapital.Text, k0) Then Exit Sub
        If Gesucht <> Größe.Zinssatz AndAlso Not Eingabe(Zinssatz, LabelZinssatz.Text, p) Then Exit Sub
        If Gesucht <> Größe.Anspardauer AndAlso Not Eingabe(Anspardauer, LabelAnspardauer.Text, jahre) Then Exit Sub
        If Gesucht <> Größe.Endkapital AndAlso Not Eingabe(Endkapital, LabelEndkapital.Text, kn) Then Exit Sub
        Select Case Gesucht
            Case Größe.Endkapital
                x = k0 * (1 + p / 100) ^ jahre
            Case Größe.Anfangskapital
                x = kn / (1 + p / 100) ^ jahre
            Case Größe.Zinssatz
                If k0 = 0 OrElse jahre = 0 Then
                    MsgBox("Für den Zinssatz dürfen Anfangskapital und Anlagedauer nicht 0 sein.", MsgBoxStyle.Exclamation, "Berechnen")
                    Exit Sub
                End If
                x = ((kn / k0) ^ (1 / jahre) - 1) * 100
            Case Größe.Anspardauer
                If p = 0 OrElse k0 = 0 Then
                    MsgBox("Ohne Zinsen oder ohne Anfangskapital wächst das Kapital nicht: Eine Anlagedauer lässt sich nicht berechnen.", MsgBoxStyle.Exclamation, "Berechnen")
                    Exit Sub
                End If
                x = Math.Log(kn / k0) / Math.Log(1 + p / 100)
                If Not (x >= 0) Then
                    MsgBox("Mit diesen Eingaben wird das Endkapital nicht erreicht.", MsgBoxStyle.Exclamation, "Berechnen")
                    Exit Sub
                End If
        End Select
        If Not Berechenbar(x) Then Exit Sub
        Select Case Gesucht
            Case Größe.Zinssatz : Ergebnis.Value = Zinstext(x)
            Case Größe.Anspardauer : Ergebnis.Value = Dauertext(x)
            Case Else : Ergebnis.Value = Betragstext(x)
        End Select
    End Sub
End Class
