' Designer-generated part of a Windows Forms window that uses ComponentOne grids, text boxes,
' Excel and PDF libraries plus printing. The constructor builds the controls, Dispose releases the
' designer's component container, and the remaining fields hold control references, edit and
' calculation flags, and accepted date formats that the form's methods share.
Imports C1.C1Excel
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.C1Pdf
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Zinsstaffel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' something assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True), and it may be
        ' Nothing if no components were ever added to it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Combo6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Erg_ As C1.Win.C1Input.C1TextBox
    Friend WithEvents LabelErg As System.Windows.Forms.Label
    Friend WithEvents Endsaldo As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents fgK As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents fgVerr As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents combo9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button

    Dim datenänderung As Boolean = False
    Dim abbruch As Boolean = False
    Dim datok As Boolean = True
    Dim Dateiname As String
    Dim inhalt As String
    Dim i As Integer
    Dim j As Integer
    Dim z As Integer
    Dim loctoParseExact As Date

    ''' <summary>
    ''' These are the accepted date input patterns, with or without dots, with two- or four-digit
    ''' years and optional leading zeros; for example "5.3.24" matches d.M.yy and "05032024" matches
    ''' ddMMyyyy.
    ''' </summary>
    Dim zulässig() As String = {"ddMMyyyy", "ddMMyy", "dd.MM.yy", "dd.MM.yyyy", "d.M.yyyy", "d.M.yy", "dd.M.yyyy", "dd.M.yy", "d.MM.yyyy", "d.MM.yy"}

    ''' <summary>
    ''' These three fields have no As clause, so they are typed Object and can hold any saved value.
    ''' </summary>
    Dim wertalt ' Bemerkungssicherung
    Dim comboindexalt ' Zeilensicherung
    Dim checkindexalt ' Checksicherung


    Dim tb As System.Windows.Forms.TextBox ' TexteingabeBox
    Dim tk As System.Windows.Forms.ComboBox
    Dim tc As System.Windows.Forms.CheckBox
    Dim effektivzins As Double
    Dim hi1 As Double

    Dim Bew_Bearbeiten As Boolean = False
    Dim ZinsBew_Bearbeiten As Boolean = False

    Dim reply
    Dim merkzeile As Integer
    Dim zins_merkzeile As Integer

    Dim ultimo As Byte

    Dim effzins As Double
    Dim Barwert As Double
    Dim Vendwert As Double

    Dim hi9 As Int16

    ''' <summary>
    ''' These grids are created with the form but are not declared WithEvents, so no Handles clause
    ''' can attach to their events.
    ''' </summary>
    Dim fg2 As New C1.Win.C1FlexGrid.C1FlexGrid()

    Dim rechnen As Boolean = False
    Dim re As Boolean
    Dim fgEff As New C1.Win.C1FlexGrid.C1FlexGrid()
    Dim starten As Boolean = True
    Dim Zinskond As Boolean = False

End Class
