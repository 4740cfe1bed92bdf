' Stand-in for ComponentOne's PDF document component, written for this program from its callers:
' the designers only create it.
Namespace C1.C1Pdf
    Public Class C1PdfDocument
        Inherits System.ComponentModel.Component
    End Class
End Namespace

Namespace C1.Win.C1Pdf
    ''' <summary>Holds the namespace that one file imports; nothing in it is called.</summary>
    Public NotInheritable Class PdfNamespace
        Private Sub New()
        End Sub
    End Class
End Namespace
