''' <summary>
''' Licence check. This copy holds no registration key and no way to make one, so the program
''' always runs as "Testversion" with the trial limits that the calculators apply.
''' </summary>
Module Versionscheck
    Public Vollversion As Boolean = False
    ' Reg(1) and Reg(2): the licensee's name parts.
    Public Reg(2) As String
    Public prompt As String
    Public reply As Object

    Public Sub Vollversionscheck()
        Vollversion = False
        Reg(1) = ""
        Reg(2) = ""
    End Sub
End Module
