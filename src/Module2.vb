Imports C1.Win.C1FlexGrid

''' <summary>
''' Sorts the data rows of an input grid by one column. Whole rows move; rows whose key cell is
''' empty or cannot be read go last, in their old order.
''' </summary>
Module Module2

    ''' <summary>
    ''' Sorts by the date in column Spalte, chronologically. A plain number such as the year
    ''' "2024" of the tax table is taken as it is.
    ''' </summary>
    Public Sub sortiergrid(ByVal fg As C1FlexGrid, ByVal Spalte As Integer)
        Sortieren(fg, Spalte, 0)
    End Sub

    ''' <summary>
    ''' Sorts by the number in column Spalte, ascending.
    ''' </summary>
    Public Sub sortiergrid_Zahl(ByVal fg As C1FlexGrid, ByVal Spalte As Integer)
        Sortieren(fg, Spalte, 1)
    End Sub

    ''' <summary>
    ''' Sorts by the day-and-month date "dd.MM." in column Spalte, by month, then day.
    ''' </summary>
    Public Sub sortiergrid_Kurzdatum(ByVal fg As C1FlexGrid, ByVal Spalte As Integer)
        Sortieren(fg, Spalte, 2)
    End Sub

    ''' <summary>
    ''' Writes the sort key of every row into a spare column, sorts the rows on it and drops the
    ''' spare column again. Art: 0 date, 1 number, 2 day and month.
    ''' </summary>
    Private Sub Sortieren(ByVal fg As C1FlexGrid, ByVal Spalte As Integer, ByVal Art As Integer)
        Dim k As Integer = fg.Cols.Count
        Dim t() As String
        fg.Cols.Count = k + 1
        For i = fg.Rows.Fixed To fg.Rows.Count - 1
            Dim w As Object = fg(i, Spalte)
            Dim s As String = Trim(CStr(w))
            If s = "" Then
                fg(i, k) = Nothing
            ElseIf Art = 0 And IsDate(w) Then
                fg(i, k) = CDate(w).ToOADate
            ElseIf Art <> 2 And IsNumeric(s) Then
                fg(i, k) = CDbl(s)
            ElseIf Art = 2 Then
                t = Split(s, ".")
                If UBound(t) >= 1 AndAlso IsNumeric(t(0)) AndAlso IsNumeric(t(1)) Then fg(i, k) = CDbl(t(1)) * 100 + CDbl(t(0)) Else fg(i, k) = Nothing
            Else
                fg(i, k) = Nothing
            End If
        Next
        fg.Sort(SortFlags.Ascending, k, k)
        fg.Cols.Count = k
    End Sub

End Module
