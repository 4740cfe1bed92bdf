' Builds Excel page header and footer texts from option flags in row 1 of the fgVW settings grid,
' then exports the result grid chosen in Combo5 through Excel_Export. The texts go into the shared
' Kopfzeile and Fußzeile fields before the export call, and any exception is shown in a message
' box instead of being thrown.
Imports C1.Win.C1Pdf

Partial Public Class WP_Fondspolicen
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExcel.Click
        Dim ex As Exception
        Try
            ' The five spaces separate the module and program names from the file name.
            docname = Modulname & Programmname & "     " & Dateiname
            Fußzeile = ""
            If Convert.ToString(fgVW(14, 1)) <> "" Then
                ' In Excel header and footer codes, &L starts the left section, and later lines
                ' joined with vbCr stay in that section.
                Fußzeile = "&L" & docname
            End If
            If Convert.ToString(fgVW(15, 1)) <> "" Then
                ' A non-empty flag in column 15 adds the text held in column 2, not column 15.
                Fußzeile = Fußzeile + vbCr + fgVW(2, 1)
            End If
            If Convert.ToString(fgVW(13, 1)) <> "" Then
                Fußzeile = Fußzeile + vbCr + fgVW(11, 1)
            End If
            If Convert.ToString(fgVW(16, 1)) <> "" Then
                Fußzeile = Fußzeile + vbCr + fgVW(16, 1)
            End If
            Fußzeile = Fußzeile + vbCr + Fußtext
            ' &D inserts the date, and &R switches to the right section, so page 3 of 7 shows
            ' "Seite: 3/7".
            Fußzeile = Fußzeile + vbCr + "&D" + "&R" + "Seite: " + "&P" + "/" + "&N"
            Extra_Headline = ""
            ' The headline dialog opens only when column 22 holds "1", and an empty entry leaves
            ' Extra_Headline empty.
            If fgVW(22, 1) = "1" Then
                ÜbSchrift.ShowDialog()
                If ÜbSchrift.Plus_Headline.Text <> "" Then
                    Extra_Headline = ÜbSchrift.Plus_Headline.Text
                End If
            End If
            Kopfzeile = ""
            If Trim(Extra_Headline) <> "" Then
                Kopfzeile = "&L" & Extra_Headline
            End If
            If Convert.ToString(fgVW(17, 1)) <> "" Then
                Kopfzeile = "&L" + Kopfzeile + vbCr + fgVW(2, 1)
            End If
            If Convert.ToString(fgVW(3, 1)) <> "" Then
                Kopfzeile = Kopfzeile + vbCr + docname
            End If
            If Convert.ToString(fgVW(18, 1)) <> "" Then
                Kopfzeile = Kopfzeile + vbCr + fgVW(18, 1)
            End If
            If Convert.ToString(fgVW(19, 1)) <> "" Then
                Kopfzeile = Kopfzeile + vbCr + fgVW(19, 1)
            End If

            ' As in ergebnisdarstellung, 0 exports fg, 1 fgJ, 2 fgEffzins and 3 fgG (this Combo5 has
            ' no "Detail"); fgK is no view of its own, so its branch is only for -1.
            If Combo5.SelectedIndex = -1 Then
                ' Column 1 is typed as DateTime before export so its values are handled as dates.
                fgK.Cols(1).DataType = GetType(DateTime)
                Call Excel_Export(fgK, Excel_Speicherort, True)
            ElseIf Combo5.SelectedIndex = 0 Then
                fg.Cols(1).DataType = GetType(DateTime)
                Call Excel_Export(fg, Excel_Speicherort, True)
            ElseIf Combo5.SelectedIndex = 1 Then
                Call Excel_Export(fgJ, Excel_Speicherort, True)
                ' After the export, the selection is reset to the top-left cell.
                fgJ.Select(0, 0, 0, 0)
            ElseIf Combo5.SelectedIndex = 2 Then
                fgEffzins.Cols(1).DataType = GetType(DateTime)
                Call Excel_Export(fgEffzins, Excel_Speicherort, True)
            ElseIf Combo5.SelectedIndex = 3 Then
                ' In fgG the dates sit in rows 2, 3 and 9, so these rows are typed rather than a
                ' column.
                fgG.Rows(2).DataType = GetType(DateTime)
                fgG.Rows(3).DataType = GetType(DateTime)
                fgG.Rows(9).DataType = GetType(DateTime)
                Call Excel_Export(fgG, Excel_Speicherort, True)
            End If
        Catch ex
            MsgBox("Fehler: " + ex.Message)
        End Try
    End Sub
End Class
