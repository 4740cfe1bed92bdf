' Dialog that collects the parameters for one of six calculations on payment series: effective
' rate, present value, end value, repayment plan, payback dates and present values per
' balance-sheet date, as the tooltips describe them. On load it fills its controls from column 1
' of the grid fgVW (rows 1, 20 and 21) and from the shared dates mindate and maxdate, with fixed
' fallbacks where a cell is empty. Each option button enables only its own group box through
' EinAusblenden. The caller learns the outcome from the shared flag abbrech, which stays False
' only when OK closed the form. While the dialog is open, edited dates are written straight back
' to mindate and maxdate.
Imports C1.Win.C1FlexGrid
Imports C1.C1Excel
Imports System.Runtime.InteropServices

Public Class AER_Abfrage
    ''' <summary>
    ''' Holds the control that last raised a leave or lost-focus event, so it can be checked for
    ''' empty text.
    ''' </summary>
    Dim tb As TextBox
    ''' <summary>
    ''' True only once OK_Click has run. FormClosing reads it to tell OK apart from Cancel or the
    ''' window's close box.
    ''' </summary>
    Dim OKay As Boolean = False

    Private Sub AER_Abfrage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset on every load so that a value left over from an earlier OK cannot hide a later
        ' close with the close box.
        OKay = False
        ' Lets the form see Enter before the focused control does, so AER_Abfrage_KeyDown can replace
        ' it.
        Me.KeyPreview = True
        Me.Cursor = Cursors.Default 'normaler Mauszeiger

        ' An empty grid cell means no saved choice, so the combo falls back to index 3. Otherwise
        ' the cell's text is converted to Byte and used as the index, so it must be a valid index
        ' for Combo1.
        If CType(fgVW(1, 1), String) <> "" Then
            Combo1.SelectedIndex = CType(fgVW(1, 1), Byte)
        Else
            Combo1.SelectedIndex = 3
        End If
        ' One saved rate from row 21 seeds all four rate fields alike, so the present-value,
        ' end-value, payback and balance-date calculations all start from the same percentage. The
        ' default is 10.
        If CType(fgVW(21, 1), String) <> "" Then
            Barzins.Value = fgVW(21, 1)
            Vendzins.Value = fgVW(21, 1)
            Amzins.Value = fgVW(21, 1)
            Barzins_B.Value = fgVW(21, 1)
        Else
            Barzins.Value = 10
            Vendzins.Value = 10
            Amzins.Value = 10
            Barzins_B.Value = 10
        End If
        ' Row 20 seeds combo4 and combo5 with the same index, and index 0 is used when the cell is
        ' empty.
        If CType(fgVW(20, 1), String) <> "" Then
            combo4.SelectedIndex = CType(fgVW(20, 1), Byte)
            combo5.SelectedIndex = CType(fgVW(20, 1), Byte)
        Else
            combo4.SelectedIndex = 0
            combo5.SelectedIndex = 0
        End If
        Zinsschritt.Value = 1
        combo2.SelectedIndex = 0
        Combo3.SelectedIndex = 0

        ' Setting these values raises the TextChanged handlers below, which write the same dates
        ' back to mindate and maxdate. Nothing changes, but the handlers do run during Load.
        Barwertdatum.Value = mindate
        Vendwertdatum.Value = maxdate
        'Bilanzstichtag
        BilanzStichtag.Value = "31.12." & CType(Year(mindate) - 1, String)
        rb1.Checked = True 'Effektivzins

        ' Called directly as well, because setting rb1.Checked raises CheckedChanged only when the
        ' value actually changes. This call makes sure the group boxes match the selection either
        ' way.
        EinAusblenden()
        ' Cleared here so a cancel from an earlier use of the dialog does not carry over. Only OK
        ' leaves it False when the form closes.
        abbrech = False

        ' Each option button and its group box get the same tooltip, so the explanation appears
        ' wherever the mouse rests on that option.
        ToolTip1.SetToolTip(rb1, "Sie errechnen aus Ihren Zahlungsreihen den Effektivzins" & vbCr & _
                                 "Die Berechnung erfolgt iterativ. Unter Umständen wird kein Ergebnis ermittelt." & vbCr & _
                                 "Das kann insbesondere dann der Fall sein, wenn sich chronologisch" & vbCr & _
                                 "Ein- und Auszahlungen mehr als einmal abwechseln.")
        ToolTip1.SetToolTip(GroupBox1, "Sie errechnen aus Ihren Zahlungsreihen den Effektivzins" & vbCr & _
                                 "Die Berechnung erfolgt iterativ. Unter Umständen wird kein Ergebnis ermittelt." & vbCr & _
                                 "Das kann insbesondere dann der Fall sein, wenn sich chronologisch" & vbCr & _
                                 "Ein- und Auszahlungen mehr als einmal abwechseln.")

        ToolTip1.SetToolTip(rb2, "Abzinsung:" & vbCr & "Sie errechnen aus Ihren Zahlungreihen den Barwert." & vbCr & _
                                 "Das erste Datum des Gesamtprojekts ist als Berechnungsdatum voreingestellt." & vbCr & _
                                 "Sie können das Datum aber ändern.")
        ToolTip1.SetToolTip(GroupBox2, "Abzinsung:" & vbCr & "Sie errechnen aus Ihren Zahlungreihen den Barwert." & vbCr & _
                                 "Das erste Datum des Gesamtprojekts ist als Berechnungsdatum voreingestellt." & vbCr & _
                                 "Sie können das Datum aber ändern.")

        ToolTip1.SetToolTip(rb3, "Aufzinsung:" & vbCr & "Sie errechnen aus Ihren Zahlungsreihen den Vermögensendwert." & vbCr & _
                                 "Das letzte Datum des Gesmtprojekts ist als Berechnungsdatum voreingestellt." & vbCr & _
                                 "Sie können das Datum aber ändern.")
        ToolTip1.SetToolTip(GroupBox3, "Aufzinsung:" & vbCr & "Sie errechnen aus Ihren Zahlungsreihen den Vermögensendwert." & vbCr & _
                                 "Das letzte Datum des Gesmtprojekts ist als Berechnungsdatum voreingestellt." & vbCr & _
                                 "Sie können das Datum aber ändern.")
        ToolTip1.SetToolTip(rb4, "Die Zahlungsreihe wird umgewandelt in einen Tilgungsplan." & vbCr & _
                                 "Beispiel ´Ratenkredit´ :" & vbCr & _
                                 "Sie kaufen einen PKW mit einem Neuanschaffungswert von 20.000 € ." & vbCr & _
                                 "Sie müssen eine Sonderzahlung von 5000 € leisten, zahlen anschließend 48 Monate je 250 €." & vbCr & _
                                 "Die Abschlußzahlung nach 48 Monaten beträgt 6000 €." & vbCr & _
                                 "Einen Tilgungsplan erhalten Sie i.d.R.nicht von der Bank." & vbCr & _
                                 "1. Schritt: Sie bilden mit diesem Modul die Zahlungen nach:" & vbCr & _
                                 "Auszahlung: -20.000 € /Einmalzahlung : 5000 €/ und Einmalzahlung 6000 €/ und Zahlungsreihe 48 x 250 €." & vbCr & _
                                 "Durch Auslösen dieser Berechnung erhalten Sie den Zins-Tilgungsplan sowie den Effektivzins des Ratenkredits.")
        ToolTip1.SetToolTip(GroupBox4, "Die Zahlungsreihe wird umgewandelt in einen Tilgungsplan." & vbCr & _
                                 "Beispiel ´Ratenkredit´ :" & vbCr & _
                                 "Sie kaufen einen PKW mit einem Neuanschaffungswert von 20.000 € ." & vbCr & _
                                 "Sie müssen eine Sonderzahlung von 5000 € leisten, zahlen anschließend 48 Monate je 250 €." & vbCr & _
                                 "Die Abschlußzahlung nach 48 Monaten beträgt 6000 €." & vbCr & _
                                 "Einen Tilgungsplan erhalten Sie i.d.R.nicht von der Bank." & vbCr & _
                                 "1. Schritt: Sie bilden mit diesem Modul die Zahlungen nach:" & vbCr & _
                                 "Auszahlung: -20.000 € /Einmalzahlung : 5000 €/ und Einmalzahlung 6000 €/ und Zahlungsreihe 48 x 250 €." & vbCr & _
                                 "Durch Auslösen dieser Berechnung erhalten Sie den Zins-Tilgungsplan sowie den Effektivzins des Ratenkredits.")

        ToolTip1.SetToolTip(rb6, "Es wird vom ersten Bilanzstichtag bis zum Bilanstichtag, der auf das letzte Datum der Zahlungsreihe folgt," & vbCr & _
                                 "jeweils der Barwert berechnet sowie die Veränderung des Barwertes gegenüber dem Vorjahr, sowie der Zinseffekt." & vbCr & _
                                 "Z.B. die Berechnung der Barwerte für das Körperschafsteuerguthaben zu den einzelnen Bilanzstichtagen" & vbCr & _
                                 "sowie die Buchungssätze können so ermittelt werden.")
        ToolTip1.SetToolTip(GroupBox6, "Es wird vom ersten Bilanzstichtag bis zum Bilanstichtag, der auf das letzte Datum der Zahlungsreihe folgt," & vbCr & _
                                 "jeweils der Barwert berechnet sowie die Veränderung des Barwertes gegenüber dem Vorjahr, sowie der Zinseffekt." & vbCr & _
                                 "Z.B. die Berechnung der Barwerte für das Körperschafsteuerguthaben zu den einzelnen Bilanzstichtagen" & vbCr & _
                                 "sowie die Buchungssätze können so ermittelt werden.")

        ToolTip1.SetToolTip(rb5, "Die Amortisationszeitpunkte (Datum und Dauer seit der Investition) für unterschiedliche Zinssätze werden errechnet und in einer Tabelle zusammengestellt." & vbCr & _
                                 "Die Investition besteht aus Ausgaben für Anschaffung/ Herstellung des Investionsvorhabens sowie den späteren Rückflüssen." & vbCr & _
                                 "Der Amortisationszeitpunkt ist das Datum, an dem die Summe der Barwerte der Rückflüsse größer ist als die Investitionsausgabe.")
        ToolTip1.SetToolTip(GroupBox5, "Die Amortisationszeitpunkte (Datum und Dauer seit der Investition) für unterschiedliche Zinssätze werden errechnet und in einer Tabelle zusammengestellt." & vbCr & _
                                 "Die Investition besteht aus Ausgaben für Anschaffung/ Herstellung des Investionsvorhabens sowie den späteren Rückflüssen." & vbCr & _
                                 "Der Amortisationszeitpunkt ist das Datum, an dem die Summe der Barwerte der Rückflüsse größer ist als die Investitionsausgabe.")

    End Sub

    ''' <summary>
    ''' KeyPreview is set in Load, so Enter reaches this handler first. Instead of acting on the
    ''' focused control, Enter moves focus to the next control in tab order.
    ''' </summary>
    Private Sub AER_Abfrage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Return-Taste deaktivieren
        If e.KeyCode = Keys.Enter Then
            ProcessTabKey(True)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Covers every way of closing. Only OK_Click sets OKay before Close, so any other close,
    ''' including the close box, reports a cancel through abbrech.
    ''' </summary>
    Private Sub AER_Abfrage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If OKay = False Then 'X gewählt statt OK oder Abbrechen
            abbrech = True
        End If
    End Sub

    ''' <summary>
    ''' Blank rate fields become "0" and a blank step becomes "1", so whoever reads the Text values
    ''' afterwards always finds a number. The wait cursor is set just before the form closes for the
    ''' calculation.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.Cursor = Cursors.WaitCursor
        If Barzins.Text = "" Then
            Barzins.Text = "0"
        End If
        If Barzins_B.Text = "" Then
            Barzins_B.Text = "0"
        End If
        If Vendzins.Text = "" Then
            Vendzins.Text = "0"
        End If
        If Amzins.Text = "" Then
            Amzins.Text = "0"
        End If
        If Zinsschritt.Text = "" Then
            Zinsschritt.Text = "1"
        End If

        ' Must be set before Close: Close raises FormClosing at once, and with OKay still False
        ' that handler would mark the dialog as cancelled.
        OKay = True
        Me.Close()
    End Sub

    Private Sub Abbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Abbrechen.Click
        OKay = False
        ' FormClosing would set abbrech anyway because OKay is False. Setting it here keeps the
        ' Cancel path explicit.
        abbrech = True
        Me.Close()
    End Sub


    ''' <summary>
    ''' Enables exactly the group box that belongs to the checked option button and disables the
    ''' other five, so only the chosen calculation's inputs can be edited. If no option button is
    ''' checked, no branch matches and the boxes keep their state.
    ''' </summary>
    Private Sub EinAusblenden() 'enablefeld

        If rb1.Checked = True Then
            GroupBox1.Enabled = True
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox6.Enabled = False
        ElseIf rb2.Checked = True Then
            GroupBox1.Enabled = False
            GroupBox2.Enabled = True
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox6.Enabled = False
        ElseIf rb3.Checked = True Then
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            GroupBox3.Enabled = True
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox6.Enabled = False
        ElseIf rb4.Checked = True Then
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = True
            GroupBox5.Enabled = False
            GroupBox6.Enabled = False
        ElseIf rb5.Checked = True Then
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = True
            GroupBox6.Enabled = False
        ElseIf rb6.Checked = True Then
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            GroupBox6.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' CheckedChanged fires both on the button that gets checked and on the one that loses the
    ''' check. Both calls run EinAusblenden, which reads the current state, so the result is the
    ''' same.
    ''' </summary>
    Private Sub rb1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        EinAusblenden()
    End Sub

    Private Sub rb2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        EinAusblenden()
    End Sub

    Private Sub rb3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        EinAusblenden()
    End Sub

    Private Sub rb4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb4.CheckedChanged
        EinAusblenden()
    End Sub

    Private Sub rb5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb5.CheckedChanged
        EinAusblenden()
    End Sub

    Private Sub rb6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb6.CheckedChanged
        EinAusblenden()
    End Sub

    ''' <summary>
    ''' Replaces an empty entry with 0 when the control is left, so later reads never see blank
    ''' text. The sender must be convertible to TextBox. A failed conversion, or any other error, is
    ''' shown in TTs instead of being raised.
    ''' </summary>
    Private Sub TextBox_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            tb = sender
            If tb.Text = "" Then
                ' The numeric 0 is converted implicitly to the string "0".
                tb.Text = 0
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Same check as TextBox_Leave, attached here to the lost-focus events of Barzins and Vendzins.
    ''' </summary>
    Private Sub TextBox_lostfocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Barzins.LostFocus, Vendzins.LostFocus
        Try
            tb = sender
            If tb.Text = "" Then
                tb.Text = 0
            End If
        Catch ex As Exception
            TTs.Text = "Fehler: " & ex.Message
        End Try
    End Sub


    ''' <summary>
    ''' Copies the present-value date into the shared mindate only when the text parses as a date.
    ''' Partial or invalid input while typing leaves the previous date in place.
    ''' </summary>
    Private Sub Barwertdatum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Barwertdatum.TextChanged
        If IsDate(Barwertdatum.Text) = True Then
            mindate = Barwertdatum.Text
        End If
    End Sub
    ''' <summary>
    ''' Like Barwertdatum_TextChanged, but for the end-value date, which is written to the shared
    ''' maxdate only when the text parses as a date.
    ''' </summary>
    Private Sub Vendwertdatum_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vendwertdatum.TextChanged
        If IsDate(Vendwertdatum.Text) = True Then
            maxdate = Vendwertdatum.Text
        End If
    End Sub
End Class
