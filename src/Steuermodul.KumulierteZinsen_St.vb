' Stores in column 19 of row i the running total of column 18 across rows.
Option Strict Off
Option Explicit On

Partial Module Steuermodul

    Public Sub kumulierteZinsenrechnen_St(ByRef fg As Object, ByVal x As Object)

        ' Row 1 starts the total.
        If i = 1 Then
            fg(i, 19) = fg(i, 18)
        Else
            j = i - 1
            ' For example, if column 18 holds 5 and 3, column 19 holds 5 and 8.
            fg(i, 19) = fg(j, 19) + fg(i, 18)
        End If

    End Sub
End Module
