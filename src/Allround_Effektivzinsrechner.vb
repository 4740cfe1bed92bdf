' Declares the controls and shared state of a Windows form. The grids, text boxes, combo box and
' group boxes are declared WithEvents so that event handlers elsewhere in the class can bind to
' them. The private fields hold edit flags, accepted date formats and intermediate numeric results
' shared across methods. The constructor builds the controls, and Dispose releases the component
' container before the base form cleans up.
Imports C1.Win.C1FlexGrid

Imports System.Math
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid.Util


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Allround_Effektivzinsrechner
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Stufen As C1.Win.C1Input.C1TextBox
    Friend WithEvents fg As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents fg_V As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents fgEff As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents fgZ As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents NZins_ As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Erg_ As C1.Win.C1Input.C1TextBox
    Friend WithEvents LabelErg As System.Windows.Forms.Label
    Friend WithEvents GroupBoxE As System.Windows.Forms.GroupBox
    Friend WithEvents fgKu As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Combo6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label

    Private datenänderung As Boolean = False
    Private abbruch As Boolean = False
    Private datok As Boolean = True
    '____für Erfassung des Datums_____
    Private Dateiname As String
    Private inhalt As String
    Private i As Integer
    Private j As Integer
    Private z As Integer
    Private loctoParseExact As DateTime
    ''' <summary>
    ''' Accepted date patterns cover two- and four-digit years, with or without dots, and with or
    ''' without leading zeros on day and month.
    ''' </summary>
    Private zulässig As String() = {"ddMMyyyy", _
        "ddMMyy", "dd.MM.yy", "dd.MM.yyyy", "d.M.yyyy", "d.M.yy", "dd.M.yyyy", "dd.M.yy", "d.MM.yyyy", "d.MM.yy"}
    Dim wertalt As Object
    Dim comboindexalt As Object
    Dim checkindexalt As Object
    Dim tb As Windows.Forms.TextBox
    Dim tk As Windows.Forms.ComboBox
    Dim tc As Windows.Forms.CheckBox
    Dim effektivzins As Double
    Dim hi1 As Double


    Private Bew_Bearbeiten As Boolean = False
    Private reply As Object
    Dim merkzeile As Integer
    Dim ultimo As Byte
    Dim effzins As Double
    Dim Barwert As Double
    Dim Vendwert As Double
    Dim hi9 As Short

    ''' <summary>
    ''' Unlike the designer grids, fg2 is created when the form object is constructed and is not
    ''' added to components.
    ''' </summary>
    Dim fg2 As New C1FlexGrid
    Dim rechnen As Boolean = False
    Dim re As Boolean
    Dim TilgplanKurz_exist As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so that every WithEvents field refers to a created
    ''' control before any handler touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, and only if it exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
