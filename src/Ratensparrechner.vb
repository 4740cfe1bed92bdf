''' <summary>
''' Layout and computation shared by the five savings-plan calculators that Form1 opens
''' (Ratensparen, Ratensparen_Anfangsvermögen, Ratensparen_R, Ratensparen_Effektivzins,
''' Ratensparen_Dauer). Each sets Gesucht; that input row is hidden and the quantity is computed
''' from the other four. Model: start capital K0, a rate R paid at the end of each of m periods a
''' year, an effective rate of p % a year (q = (1 + p/100)^(1/m)), n years (N = n·m payments):
''' Kn = K0·q^N + R·(q^N − 1)/(q − 1), for p = 0: K0 + R·N.
''' </summary>
Public Class Ratensparrechner

    Public Enum Größe
        Anfangskapital
        Rate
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
            LabelErgebnis.Text = New Label() {LabelAnfangskapital, LabelRate, LabelZinssatz, LabelAnspardauer, LabelEndkapital}(value).Text
            Zeile_ausblenden(New Panel() {ZeileAnfangskapital, ZeileRate, ZeileZinssatz, ZeileAnspardauer, ZeileEndkapital}(value))
        End Set
    End Property

    Private Sub Ratensparrechner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HelpProvider1.HelpNamespace = My.Application.Info.DirectoryPath & "\Geldanlage.chm"
        If Zahlungsweise.SelectedIndex < 0 Then Zahlungsweise.SelectedIndex = 0
    End Sub

    Private Sub Berechnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Berechnen.Click
        Dim k0, r, p, jahre, kn, x As Double
        Ergebnis.Value = ""
        If Gesucht <> Größe.Anfangskapital AndAlso Not Eingabe(Anfangskapital, LabelAnfangskapital.Text, k0) Then Exit Sub
        If Gesucht <> Größe.Rate AndAlso Not Eingabe(Rate, LabelRate.Text, r) Then Exit Sub
        If Gesucht <> Größe.Zinssatz AndAlso Not Eingabe(Zinssatz, LabelZinssatz.Text, p) Then Exit Sub
        If Gesucht <> Größe.Anspardauer AndAlso Not Eingabe(Anspardauer, LabelAnspardauer.Text, jahre) Then Exit Sub
        If Gesucht <> Größe.Endkapital AndAlso Not Eingabe(Endkapital, LabelEndkapital.Text, kn) Then Exit Sub
        Dim m As Integer = Zahlungen_pro_Jahr(Zahlungsweise)
        Dim q As Double = (1 + p / 100) ^ (1 / m)
        Dim zahlungen As Double = jahre * m
        Select Case Gesucht
            Case Größe.Endkapital
                x = Endwert(k0, r, q, zahlungen)
            Case Größe.Anfangskapital
                x = (kn - Endwert(0, r, q, zahlungen)) / q ^ zahlungen
            Case Größe.Rate
                If zahlungen = 0 Then
                    MsgBox("Die Anspardauer muss größer als 0 sein.", MsgBoxStyle.Exclamation, "Berechnen")
                    Exit Sub
                End If
                x = (kn - k0 * q ^ zahlungen) / Endwert(0, 1, q, zahlungen)
            Case Größe.Zinssatz
                ' Kn grows with the rate, so the rate is found by halving the interval from
                ' -99 % to 1000 % (q^m from 0,01 to 11) until it is exact.
                If Endwert(k0, r, 0.01 ^ (1 / m), zahlungen) > kn OrElse Endwert(k0, r, 11 ^ (1 / m), zahlungen) < kn Then
                    MsgBox("Mit diesen Eingaben gibt es keinen Zinssatz, der zum Endkapital führt.", MsgBoxStyle.Exclamation, "Berechnen")
                    Exit Sub
                End If
                Dim unten As Double = -99, oben As Double = 1000
                For i As Integer = 1 To 100
                    x = (unten + oben) / 2
                    If Endwert(k0, r, (1 + x / 100) ^ (1 / m), zahlungen) < kn Then unten = x Else oben = x
                Next
            Case Größe.Anspardauer
                ' Kn = K0·q^N + R·(q^N − 1)/(q − 1) solved for N.
                If q = 1 Then
                    zahlungen = (kn - k0) / r
                Else
                    zahlungen = Math.Log((kn + r / (q - 1)) / (k0 + r / (q - 1))) / Math.Log(q)
                End If
                If Not (zahlungen >= 0) OrElse Double.IsInfinity(zahlungen) Then
                    MsgBox("Mit diesen Eingaben wird das Endkapital nicht erreicht.", MsgBoxStyle.Exclamation, "Berechnen")
                    Exit Sub
                End If
                x = zahlungen / m
        End Select
        If Not Berechenbar(x) Then Exit Sub
        Select Case Gesucht
            Case Größe.Zinssatz : Ergebnis.Value = Zinstext(x)
            Case Größe.Anspardauer : Ergebnis.Value = Dauertext(x)
            Case Else : Ergebnis.Value = Betragstext(x)
        End Select
    End Sub

    ''' <summary>Kn = K0·q^N + R·(q^N − 1)/(q − 1); for q = 1 (p = 0): K0 + R·N.</summary>
    Private Shared Function Endwert(ByVal k0 As Double, ByVal r As Double, ByVal q As Double, ByVal zahlungen As Double) As Double
        If q = 1 Then Return k0 + r * zahlungen
        Return k0 * q ^ zahlungen + r * (q ^ zahlungen - 1) / (q - 1)
    End Function
End Class
