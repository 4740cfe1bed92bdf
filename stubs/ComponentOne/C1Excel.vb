' Stand-in for ComponentOne's Excel book component, written for this program from its callers:
' the designers only create it.
Namespace C1.C1Excel
    Public Class C1XLBook
        Inherits System.ComponentModel.Component
    End Class
End Namespace
