''' <summary>
''' Layout and computation shared by the three perpetual-annuity calculators that Form1 opens
''' (EwigeRente_Rentenbetrag, EwigeRente_Anfangskapital, EwigeRente_Zins). Each sets Gesucht;
''' that input row is hidden and the quantity is computed from the others. Model: the capital K0
''' is kept and only the interest is withdrawn, R = K0·(q − 1) at the end of each of m periods a
''' year, with an effective rate of p % a year (q = (1 + p/100)^(1/m)).
''' </summary>
Public Class EwigeRentenrechner

    Public Enum Größe
        Anfangskapital
        Rentenbetrag
        Zinssatz
    End Enum

    Private _gesucht As Größe

    ''' <summary>The quantity this form computes. Set once, in the constructor of the derived form.</summary>
    Protected Property Gesucht() As Größe
        Get
            Return _gesucht
        End Get
        Set(ByVal value As Größe)
            _gesucht = value
            LabelErgebnis.Text = New Label() {LabelAnfangskapital, LabelRentenbetrag, LabelZinssatz}(value).Text
            Zeile_ausblenden(New Panel() {ZeileAnfangskapital, ZeileRentenbetrag, ZeileZinssatz}(value))
        End Set
    End Property

    Private Sub EwigeRentenrechner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Zahlungsweise.SelectedIndex < 0 Then Zahlungsweise.SelectedIndex = 0
    End Sub

    Private Sub Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Berechnen.Click
        Dim k0, r, p, x As Double
        Ergebnis.Value = ""
        If Gesucht <> Größe.Anfangskapital AndAlso Not Eingabe(Anfangskapital, LabelAnfangskapital.Text, k0) Then Exit Sub
        If Gesucht <> Größe.Rentenbetrag AndAlso Not Eingabe(Rentenbetrag, LabelRentenbetrag.Text, r) Then Exit Sub
        If Gesucht <> Größe.Zinssatz AndAlso Not Eingabe(Zinssatz, LabelZinssatz.Text, p) Then Exit Sub
        Dim m As Integer = Zahlungen_pro_Jahr(Zahlungsweise)
        Dim q As Double = (1 + p / 100) ^ (1 / m)
        Select Case Gesucht
            Case Größe.Rentenbetrag
                x = k0 * (q - 1)
            Case Größe.Anfangskapital
                If p <= 0 Then
                    MsgBox("Ohne positiven Zinssatz gibt es keine ewige Rente.", MsgBoxStyle.Exclamation, "Berechnen")
                    Exit Sub
                End If
                x = r / (q - 1)
            Case Größe.Zinssatz
                If k0 = 0 Then
                    MsgBox("Für den Zinssatz muss das Anfangskapital größer als 0 sein.", MsgBoxStyle.Exclamation, "Berechnen")
                    Exit Sub
                End If
                x = ((1 + r / k0) ^ m - 1) * 100
        End Select
        If Not Berechenbar(x) Then Exit Sub
        If Gesucht = Größe.Zinssatz Then Ergebnis.Value = Zinstext(x) Else Ergebnis.Value = Betragstext(x)
    End Sub
End Class
