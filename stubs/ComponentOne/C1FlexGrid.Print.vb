' Stand-in for ComponentOne's FlexGrid control, written for this program from its callers.
' This part prints the grid.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace C1.Win.C1FlexGrid

    Partial Public Class C1FlexGrid
        Public Function PrintGrid(docName As String, flags As PrintGridFlags, header As String, footer As String) As Boolean
            Return True
        End Function
    End Class

End Namespace
