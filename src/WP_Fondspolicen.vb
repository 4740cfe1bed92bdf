' Declares a Windows Forms window built from standard labels, check boxes and radio buttons plus
' C1 date, text and FlexGrid controls, together with form-wide variables shared by all code of the
' class. The constructor creates the controls through InitializeComponent, and Dispose releases
' the designer's component container before handing off to the base form. The fields after the
' control list start at their declared defaults, such as a false abort flag, a true date-valid
' flag and a start row of 1, and keep their values for the life of each form instance.
Imports System.Drawing.Text
Imports C1.Win.C1FlexGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WP_Fondspolicen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls must exist before any handler or caller reads the WithEvents fields; until
    ''' InitializeComponent runs, each of them is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when the runtime finalizes the form, and managed objects must not be
        ' touched then; components can also be Nothing, so both are checked.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Reached on both paths, so the base Form always gets to release its window handle and
        ' child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that any handler with a Handles clause is attached automatically when
    ''' a control is assigned to the field, and detached from the control it held before.
    ''' </summary>
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ratdatum1 As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Betrag As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents check2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Minsparrate As C1.Win.C1Input.C1TextBox
    Friend WithEvents Maxsparrate As C1.Win.C1Input.C1TextBox
    Friend WithEvents DynAnz As C1.Win.C1Input.C1TextBox
    Friend WithEvents check5 As System.Windows.Forms.CheckBox
    Friend WithEvents check4 As System.Windows.Forms.CheckBox
    Friend WithEvents check3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Delta2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Delta As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Anzahl As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Groupbox_Grunddaten As System.Windows.Forms.GroupBox
    Friend WithEvents Agio As C1.Win.C1Input.C1TextBox
    Friend WithEvents check6 As System.Windows.Forms.CheckBox
    Friend WithEvents Zins As C1.Win.C1Input.C1TextBox
    Friend WithEvents fgK As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents T_Satz As C1.Win.C1Input.C1TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Anlagerendite As C1.Win.C1Input.C1TextBox
    Friend WithEvents Check7 As System.Windows.Forms.CheckBox
    Friend WithEvents FondsJahre As C1.Win.C1Input.C1TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents Wert_Proz As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Enddatum As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GebDatum As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Vertragsbeginn As C1.Win.C1Input.C1DateEdit
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Kosten_Monate As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Abschlusskosten As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Verwaltungskosten As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Fixkosten As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Ablaufleistung As C1.Win.C1Input.C1TextBox

    Dim datenänderung As Boolean
    Dim abbruch As Boolean = False
    Dim datok As Boolean = True
    Dim Dateiname As String
    Dim inhalt As String, i As Integer, j As Integer, z As Integer
    Dim loctoParseExact As DateTime
    ''' <summary>
    ''' Accepted day-month-year patterns: two-digit day and month with no separators, or dotted
    ''' forms mixing one- or two-digit day and month with a two- or four-digit year.
    ''' </summary>
    Private zulässig() As String = New String() {"ddMMyyyy", "ddMMyy", "dd.MM.yy", "dd.MM.yyyy", "d.M.yyyy", "d.M.yy", "dd.M.yyyy", _
                                                "dd.M.yy", "d.MM.yyyy", "d.MM.yy"}
    Dim wertalt As Object, comboindexalt As Object, checkindexalt As Object
    Dim tb As TextBox, tk As ComboBox, tc As CheckBox
    Dim Abstand As Integer
    ''' <summary>
    ''' Created with the form itself rather than by InitializeComponent, and distinct from the fgK
    ''' grid declared above.
    ''' </summary>
    Dim fgEff As New C1FlexGrid


    Dim effektivzins As Double
    Dim hi1 As Double, hi2 As Double, hi3 As Double
    Dim fgX As New C1FlexGrid
    Dim dat1 As Date, dat2 As Date, dat3 As Date
    Dim Firstdatum As Date
    Dim gebühr As Double = 0
    Dim Gebühren_Enddatum As Date
    ''' <summary>
    ''' Row 1 is the first row after a single fixed header row, which is the C1FlexGrid default
    ''' layout.
    ''' </summary>
    Dim startzeile As Integer = 1
    ''' <summary>
    ''' Byte, so it can hold only 0 through 255.
    ''' </summary>
    Dim ultimo As Byte
    Dim ant As Integer
    ''' <summary>
    ''' The rates and deltas are Double but Dynanz_R is Integer, so with Option Strict Off a
    ''' fractional value assigned to it is rounded to the nearest whole number, ties going to the
    ''' even one.
    ''' </summary>
    Dim Delta_R As Double, Delta2_R As Double, Dynanz_R As Integer, maxsparrate_R As Double, minsparrate_R As Double
    Dim Ko1 As Double
    Dim Ko2 As Double
    Dim B1 As Double
    Dim B2 As Double
End Class
