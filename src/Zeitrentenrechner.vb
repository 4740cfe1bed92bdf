''' <summary>
''' Layout and computation shared by the three annuity calculators that Form1 opens (Rente_Rate,
''' Rente_Anfangskapital, Rente_Entnahmedauer). Each sets Gesucht; that input row is hidden and
''' the quantity is computed from the others. Model: capital K0 used up by a withdrawal R at the
''' end of each of m periods a year, at an effective rate of p % a year (q = (1 + p/100)^(1/m)),
''' over n years (N = n·m withdrawals): K0 = R·(1 − q^−N)/(q − 1), for p = 0: R·N.
''' </summary>
Public Class Zeitrentenrechner

    Public Enum Größe
        Anfangskapital
        Rentenbetrag
        Entnahmedauer
    End Enum

    Private _gesucht As Größe

    ''' <summary>The quantity this form computes. Set once, in the constructor of the derived form.</summary>
    Protected Property Gesucht() As Größe
        Get
            Return _gesucht
        End Get
        Set(ByVal value As Größe)
            _gesucht = value
            LabelErgebnis.Text = New Label() {LabelAnfangskapital, LabelRentenbetrag, LabelEntnahmedauer}(value).Text
            Zeile_ausblenden(New Panel() {ZeileAnfangskapital, ZeileRentenbetrag, ZeileEntnahmedauer}(value))
        End Set
    End Property

    Private Sub Zeitrentenrechner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Zahlungsweise.SelectedIndex < 0 Then Zahlungsweise.SelectedIndex = 0
    End Sub

    Private Sub Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Berechnen.Click
        Dim k0, r, p, jahre, x As Double
        Ergebnis.Value = ""
        If Gesucht <> Größe.Anfangskapital AndAlso Not Eingabe(Anfangskapital, LabelAnfangskapital.Text, k0) Then Exit Sub
        If Gesucht <> Größe.Rentenbetrag AndAlso Not Eingabe(Rentenbetrag, LabelRentenbetrag.Text, r) Then Exit Sub
        If Not Eingabe(Zinssatz, LabelZinssatz.Text, p) Then Exit Sub
        If Gesucht <> Größe.Entnahmedauer AndAlso Not Eingabe(Entnahmedauer, LabelEntnahmedauer.Text, jahre) Then Exit Sub
        Dim m As Integer = Zahlungen_pro_Jahr(Zahlungsweise)
        Dim q As Double = (1 + p / 100) ^ (1 / m)
        Select Case Gesucht
            Case Größe.Anfangskapital
                x = Barwert(r, q, jahre * m)
            Case Größe.Rentenbetrag
                If jahre = 0 Then
                    MsgBox("Die Entnahmedauer muss größer als 0 sein.", MsgBoxStyle.Exclamation, "Berechnen")
                    Exit Sub
                End If
                x = k0 / Barwert(1, q, jahre * m)
            Case Größe.Entnahmedauer
                ' A withdrawal not above the interest of a period leaves the capital for ever.
                If r <= k0 * (q - 1) Then
                    MsgBox("Der Rentenbetrag ist nicht höher als die Zinsen: Das Kapital wird nie aufgebraucht.", MsgBoxStyle.Exclamation, "Berechnen")
                    Exit Sub
                End If
                If q = 1 Then
                    x = k0 / r / m
                Else
                    x = -Math.Log(1 - k0 * (q - 1) / r) / Math.Log(q) / m
                End If
        End Select
        If Not Berechenbar(x) Then Exit Sub
        If Gesucht = Größe.Entnahmedauer Then Ergebnis.Value = Dauertext(x) Else Ergebnis.Value = Betragstext(x)
    End Sub

    ''' <summary>Present value of N withdrawals R: R·(1 − q^−N)/(q − 1); for q = 1 (p = 0): R·N.</summary>
    Private Shared Function Barwert(ByVal r As Double, ByVal q As Double, ByVal zahlungen As Double) As Double
        If q = 1 Then Return r * zahlungen
        Return r * (1 - q ^ -zahlungen) / (q - 1)
    End Function
End Class
