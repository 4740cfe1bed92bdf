' Stand-in for ComponentOne's input boxes (C1TextBox, C1DateEdit), written for this program from
' its callers: a TextBox whose Value is typed by DataType (dates for C1DateEdit, strings when no
' DataType is set). Text and Value stay in step both ways, empty text gives Value Nothing, and bad
' input never shows a message: leaving a box whose text DataType can't read puts back the text it
' held when the edit began. The designer-only settings are kept as plain properties.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Windows.Forms

Namespace C1.Win.C1Input

    Public Enum FormatTypeEnum
        Currency = 4
        StandardNumber = 6
        [Integer] = 10
        ShortDate = 18
    End Enum

    <Flags()> Public Enum FormatInfoInheritFlags
        None = 0
        CustomFormat = 4
        NullText = 8
        EmptyAsNull = 16
        TrimStart = 64
        TrimEnd = 128
    End Enum

    <Flags()> Public Enum NumericInputKeyFlags
        None = 0
        F9 = 8
        Minus = 32
        Plus = 64
        X = 128
    End Enum

    ''' <summary>How a box shows its value (the designers set these).</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatTypeEnum
        Public Property Inherit As FormatInfoInheritFlags
    End Class

    Public Class ErrorInfo
        Public Property ShowErrorMessage As Boolean
    End Class

    Public Class UIStrings
        Public Property Content As String()
    End Class

    Public Class DateEditCalendar
        Public Property AccessibleName As String = ""
        Public ReadOnly Property UIStrings As New UIStrings()
    End Class

    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Private _value As Object
        Private _settingText As Boolean
        Private _validText As String = ""

        Public Event ValueChanged(sender As Object, e As EventArgs)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property DataType As Type
        Public ReadOnly Property DisplayFormat As New FormatInfo()
        Public ReadOnly Property EditFormat As New FormatInfo()
        Public ReadOnly Property ErrorInfo As New ErrorInfo()
        Public Property EmptyAsNull As Boolean
        Public Property NumericInputKeys As NumericInputKeyFlags

        ''' <summary>The typed value; the setter converts from anything and rewrites Text.</summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                Dim v = ToValue(value)
                _settingText = True
                Try
                    Text = If(v Is Nothing, If(value Is Nothing OrElse TypeOf value Is DBNull, "", CStr(value)), ToText(v))
                Finally
                    _settingText = False
                End Try
                SetValue(v)
                _validText = Text
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not _settingText Then SetValue(ToValue(Text))
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            _validText = Text
            MyBase.OnEnter(e)
        End Sub

        ''' <summary>Leaving with text that DataType can't read puts back the text from the edit's start, so Text and Value agree.</summary>
        Protected Overrides Sub OnLeave(e As EventArgs)
            If _value Is Nothing AndAlso Text.Trim().Length > 0 Then Text = _validText
            MyBase.OnLeave(e)
        End Sub

        Private Sub SetValue(v As Object)
            If Object.Equals(v, _value) Then Return
            _value = v
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Converts to DataType in the current culture; Nothing when empty or not convertible.</summary>
        Private Function ToValue(value As Object) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            Dim t = If(DataType, GetType(String))
            Dim culture = CultureInfo.CurrentCulture
            If t Is GetType(String) Then Return If(TypeOf value Is Date, CStr(value), Convert.ToString(value, culture))
            Dim s = TryCast(value, String)
            Try
                If s IsNot Nothing Then
                    s = s.Trim()
                    If s.Length = 0 Then Return Nothing
                    If t Is GetType(Date) Then
                        Dim d As Date
                        Return If(Date.TryParse(s, culture, DateTimeStyles.None, d), CObj(d), Nothing)
                    End If
                    Dim x As Double
                    If Not Double.TryParse(s, NumberStyles.Float Or NumberStyles.AllowThousands Or NumberStyles.AllowCurrencySymbol, culture, x) Then Return Nothing
                    value = x
                End If
                Return Convert.ChangeType(value, t, culture)
            Catch
                Return Nothing
            End Try
        End Function

        Private Function ToText(v As Object) As String
            Dim culture = CultureInfo.CurrentCulture
            If TypeOf v Is Date Then Return CDate(v).ToString("d", culture)
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Double, TypeCode.Single, TypeCode.Decimal
                    Select Case DisplayFormat.FormatType
                        Case FormatTypeEnum.Integer : Return CType(v, IFormattable).ToString("0", culture)
                        Case FormatTypeEnum.StandardNumber, FormatTypeEnum.Currency : Return CType(v, IFormattable).ToString("#,##0.00########", culture)
                    End Select
            End Select
            Return Convert.ToString(v, culture)
        End Function
    End Class

    Public Class C1DateEdit
        Inherits C1TextBox

        Public Sub New()
            DataType = GetType(Date)
        End Sub

        Public ReadOnly Property Calendar As New DateEditCalendar()
    End Class

End Namespace
