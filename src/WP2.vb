' Declares the designer-side half of the WP2 form: its input controls, the disposal of its
' component container and the form-level working fields. The constructor only calls
' InitializeComponent, which must run before any of the declared controls can be used. The fields
' hold shared state, including accepted date formats, two separately created grids and numeric and
' date values.
Imports C1.C1Excel
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WP2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit dispose and only if it was created;
        ' MyBase.Dispose runs afterwards in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Anlagerendite As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Check7 As System.Windows.Forms.CheckBox
    Friend WithEvents FondsJahre As C1.Win.C1Input.C1TextBox
    Friend WithEvents Kurswert As C1.Win.C1Input.C1TextBox

    Dim datenänderung As Boolean, abbruch As Boolean = False, datok As Boolean = True
    Dim Dateiname As String
    Dim inhalt As String
    Dim i, j, z As Integer
    Dim loctoParseExact As Date
    ''' <summary>
    ''' These are day-first layouts for exact date matching: "05032024" fits ddMMyyyy, and "5.3.24"
    ''' fits d.M.yy.
    ''' </summary>
    Dim zulässig() As String = {"ddMMyyyy", "ddMMyy", "dd.MM.yy", "dd.MM.yyyy", "d.M.yyyy", "d.M.yy", "dd.M.yyyy", "dd.M.yy", "d.MM.yyyy", "d.MM.yy"}
    Dim wertalt, comboindexalt, checkindexalt As Object       ' Hilfsvariable
    Private tb As System.Windows.Forms.TextBox
    Private tk As System.Windows.Forms.ComboBox
    Private tc As System.Windows.Forms.CheckBox
    Private Abstand As Integer
    ''' <summary>
    ''' Each grid is created with the form and is separate from the grid kept in fgX.
    ''' </summary>
    Dim fgEff As New C1FlexGrid     ' fFlex für Effektivzins
    Private effektivzins, hi1, hi2, hi3 As Double     ' für Effektivzins
    Dim fgX As New C1FlexGrid       ' fFlex für Forward-Schätzung
    Private dat1, dat2, dat3, Firstdatum As DateTime

End Class
