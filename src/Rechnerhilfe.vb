''' <summary>
''' Small routines shared by the base forms of the savings-plan, one-off investment, annuity and
''' perpetual-annuity calculators (Ratensparrechner, Einmalanlagerechner, Zeitrentenrechner,
''' EwigeRentenrechner).
''' </summary>
Module Rechnerhilfe

    ''' <summary>
    ''' Reads the number in an input box. An empty or non-numeric box (its Value is then Nothing)
    ''' gives a message naming the field, gets the focus, and the result is False.
    ''' </summary>
    Public Function Eingabe(ByVal feld As C1.Win.C1Input.C1TextBox, ByVal bezeichnung As String, ByRef wert As Double) As Boolean
        If feld.Value Is Nothing Then
            MsgBox("Bitte geben Sie für """ & bezeichnung & """ eine Zahl ein.", MsgBoxStyle.Exclamation, "Berechnen")
            feld.Focus()
            Return False
        End If
        wert = CDbl(feld.Value)
        Return True
    End Function

    ''' <summary>Payments a year for the Zahlungsweise list: monatlich, vierteljährlich, halbjährlich, jährlich.</summary>
    Public Function Zahlungen_pro_Jahr(ByVal zahlungsweise As ComboBox) As Integer
        Select Case zahlungsweise.SelectedIndex
            Case 1 : Return 4
            Case 2 : Return 2
            Case 3 : Return 1
            Case Else : Return 12
        End Select
    End Function

    ''' <summary>
    ''' Hides the input row of the quantity a form computes and closes the gap: the rows below it,
    ''' the controls below its group box and the window's bottom edge move up by its height.
    ''' </summary>
    Public Sub Zeile_ausblenden(ByVal zeile As Control)
        Dim box As Control = zeile.Parent
        Dim fenster As Form = zeile.FindForm()
        Dim h As Integer = zeile.Height
        zeile.Visible = False
        For Each c As Control In box.Controls
            If c.Top > zeile.Top Then c.Top -= h
        Next
        box.Height -= h
        For Each c As Control In fenster.Controls
            If c.Top > box.Top Then c.Top -= h
        Next
        fenster.ClientSize = New Size(fenster.ClientSize.Width, fenster.ClientSize.Height - h)
    End Sub

    ''' <summary>False, with a message, when a result is not a finite number (impossible input).</summary>
    Public Function Berechenbar(ByVal x As Double) As Boolean
        If Double.IsNaN(x) OrElse Double.IsInfinity(x) Then
            MsgBox("Mit diesen Eingaben ist keine Berechnung möglich.", MsgBoxStyle.Exclamation, "Berechnen")
            Return False
        End If
        Return True
    End Function

    Public Function Betragstext(ByVal x As Double) As String
        Return Format(x, "#,##0.00") & " €"
    End Function

    Public Function Zinstext(ByVal p As Double) As String
        Return Format(p, "#,##0.0000") & " %"
    End Function

    ''' <summary>A duration in years, shown in whole years and months (rounded to the month).</summary>
    Public Function Dauertext(ByVal jahre As Double) As String
        Dim monate As Long = CLng(Math.Round(jahre * 12, MidpointRounding.AwayFromZero))
        Dim j As Long = monate \ 12
        Dim mo As Long = monate Mod 12
        Return j & IIf(j = 1, " Jahr, ", " Jahre, ") & mo & IIf(mo = 1, " Monat", " Monate")
    End Function
End Module
