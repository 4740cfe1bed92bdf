Imports C1.Win.C1FlexGrid

Public Class Module2Tests

    ''' <summary>Fills column 1 with the keys and column 2 with the row number, sorts, reads both back.</summary>
    Private Shared Function Sortiert(ByVal Sortierung As Action(Of C1FlexGrid), ParamArray Werte() As String) As String
        ' Ergebnis is filled inside the lambda on the UI thread; UI.Lauf blocks until that body
        ' has finished, so the Return sees the complete text.
        Dim Ergebnis As String = ""
        UI.Lauf(Sub()
                    Dim fg As New C1FlexGrid
                    fg.Rows.Count = Werte.Length + 1
                    For i = 1 To Werte.Length
                        fg(i, 1) = Werte(i - 1)
                        ' Column 2 keeps each key's original 1-based position, so the result shows
                        ' where every row came from, e.g. "15.03.2024/1" was the first input.
                        fg(i, 2) = i
                    Next
                    Sortierung(fg)
                    For i = 1 To Werte.Length
                        Ergebnis &= fg(i, 1) & "/" & fg(i, 2) & " "
                    Next
                End Sub)
        Return Trim(Ergebnis)
    End Function

    <Fact>
    Public Sub Datum_chronologisch_leere_Zeilen_zuletzt()
        ' Rows come back in calendar order across years (31.12.2023 before 01.02.2024), and the
        ' empty key, input row 2, goes last.
        Assert.Equal("31.12.2023/4 01.02.2024/3 15.03.2024/1 /2",
                     Sortiert(Sub(fg) sortiergrid(fg, 1), "15.03.2024", "", "01.02.2024", "31.12.2023"))
    End Sub

    <Fact>
    Public Sub Zahl_aufsteigend()
        ' The numbers sort by value, 2009 < 2010 < 2025, and the empty cell from row 3 again ends
        ' up at the bottom.
        Assert.Equal("2009/2 2010/4 2025/1 /3", Sortiert(Sub(fg) sortiergrid_Zahl(fg, 1), "2025", "2009", "", "2010"))
    End Sub

    <Fact>
    Public Sub Kurzdatum_nach_Monat_dann_Tag()
        ' Dates without a year order by month first: 04.03. and 30.03. come before 08.11., even
        ' though 30 > 08 as a day.
        Assert.Equal("04.03./2 30.03./4 08.11./1 /3", Sortiert(Sub(fg) sortiergrid_Kurzdatum(fg, 1), "08.11.", "04.03.", "", "30.03."))
    End Sub

End Class
