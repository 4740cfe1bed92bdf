' Stand-in for ComponentOne's FlexGrid control, written for this program from its callers.
' This part holds the cell store, which works without a window handle: indices count the fixed
' rows and columns (row 0 is the header), values are converted to the row's or column's DataType
' in the current culture and kept typed, empty cells read Nothing.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Windows.Forms

Namespace C1.Win.C1FlexGrid

    Partial Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _rows As GridRowCollection
        Private ReadOnly _cols As GridColumnCollection
        Private ReadOnly _data As New List(Of Object())
        Private ReadOnly _cellStyles As New List(Of CellStyle())
        Private ReadOnly _styles As New CellStyleCollection()
        Private _row As Integer = 1
        Private _col As Integer = 1
        Private _selR1, _selC1, _selR2, _selC2 As Integer
        Private _columnInfo As String = ""
        Private _printParameters As GridPrintParameters

        Public Event CellChanged(sender As Object, e As RowColEventArgs)
        Public Event KeyPressEdit(sender As Object, e As KeyPressEditEventArgs)
        Public Event LeaveCell(sender As Object, e As EventArgs)
        Public Event RowColChange(sender As Object, e As EventArgs)

        Public Sub New()
            _rows = New GridRowCollection(Me)
            _cols = New GridColumnCollection(Me)
            SetColCount(10)
            SetRowCount(50)
            _selR1 = 1 : _selC1 = 1 : _selR2 = 1 : _selC2 = 1
            InitView()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            LayoutChanged()
        End Sub

#Region "Settings"
        Public ReadOnly Property Rows As GridRowCollection
            Get
                Return _rows
            End Get
        End Property

        Public ReadOnly Property Cols As GridColumnCollection
            Get
                Return _cols
            End Get
        End Property

        Public ReadOnly Property Styles As CellStyleCollection
            Get
                Return _styles
            End Get
        End Property

        Public ReadOnly Property PrintParameters As GridPrintParameters
            Get
                If _printParameters Is Nothing Then _printParameters = New GridPrintParameters()
                Return _printParameters
            End Get
        End Property

        Public Property AllowEditing As Boolean = True
        Public Property AllowSorting As AllowSortingEnum
        Public Property AllowDragging As AllowDraggingEnum
        Public Property KeyActionEnter As KeyActionEnum = KeyActionEnum.MoveDown
        Public Property KeyActionTab As KeyActionEnum = KeyActionEnum.MoveAcross

        Private _allowMerging As AllowMergingEnum
        Public Property AllowMerging As AllowMergingEnum
            Get
                Return _allowMerging
            End Get
            Set(value As AllowMergingEnum)
                _allowMerging = value : Invalidate()
            End Set
        End Property

        ''' <summary>Accepted from the designers and kept; cell looks are set through Styles.</summary>
        Public Property StyleInfo As String = ""

        ''' <summary>
        ''' The designers' column layout: "cols,fixedCols,0,0,0,defaultWidth,Columns:" followed by
        ''' Tab-separated entries such as 1{Width:120;Caption:"..";Style:"Format:""d"";DataType:System.DateTime;TextAlign:LeftCenter;";}.
        ''' </summary>
        Public Property ColumnInfo As String
            Get
                Return _columnInfo
            End Get
            Set(value As String)
                _columnInfo = If(value, "")
                ApplyColumnInfo(_columnInfo)
            End Set
        End Property

        Private Sub ApplyColumnInfo(info As String)
            Dim p = info.IndexOf("Columns:", StringComparison.Ordinal)
            Dim head = If(p >= 0, info.Substring(0, p), info).Split(","c)
            Dim n As Integer
            If head.Length > 0 AndAlso Integer.TryParse(head(0), n) Then SetColCount(n)
            If head.Length > 1 AndAlso Integer.TryParse(head(1), n) Then _cols.Fixed = n
            If head.Length > 5 AndAlso Integer.TryParse(head(5), n) Then _cols.DefaultSize = n
            If p < 0 Then Return
            For Each entry In info.Substring(p + 8).Split(ControlChars.Tab)
                Dim b = entry.IndexOf("{"c)
                If b <= 0 OrElse Not Integer.TryParse(entry.Substring(0, b), n) OrElse n >= _cols.Count Then Continue For
                Dim body = entry.Substring(b + 1)
                If body.EndsWith("}") Then body = body.Substring(0, body.Length - 1)
                ApplyColumnSettings(_cols(n), ParsePairs(body))
            Next
        End Sub

        Private Sub ApplyColumnSettings(col As GridColumn, pairs As Dictionary(Of String, String))
            Dim v As String = Nothing
            Dim n As Integer
            If pairs.TryGetValue("Width", v) AndAlso Integer.TryParse(v, n) Then col.Width = n
            If pairs.TryGetValue("Caption", v) Then
                col.Caption = v
                If _data.Count > 0 Then _data(0)(_cols.List.IndexOf(col)) = v
            End If
            If pairs.TryGetValue("Format", v) Then col.Format = v
            If pairs.TryGetValue("ComboList", v) Then col.ComboList = v
            If pairs.TryGetValue("DataType", v) Then col.DataType = Type.GetType(v, False, True)
            If pairs.TryGetValue("TextAlign", v) Then
                Dim a As TextAlignEnum
                If [Enum].TryParse(v, True, a) Then col.TextAlign = a
            End If
            If pairs.TryGetValue("Style", v) Then ApplyColumnSettings(col, ParsePairs(v))
        End Sub

        ''' <summary>Splits "Key:value;Key:""quoted """"value"""";" into its pairs.</summary>
        Private Shared Function ParsePairs(text As String) As Dictionary(Of String, String)
            Dim result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim i = 0
            While i < text.Length
                Dim colon = text.IndexOf(":"c, i)
                If colon < 0 Then Exit While
                Dim key = text.Substring(i, colon - i).Trim()
                i = colon + 1
                Dim sb As New Text.StringBuilder()
                If i < text.Length AndAlso text(i) = """"c Then
                    i += 1
                    While i < text.Length
                        If text(i) = """"c Then
                            If i + 1 < text.Length AndAlso text(i + 1) = """"c Then
                                sb.Append(""""c) : i += 2
                            Else
                                i += 1 : Exit While
                            End If
                        Else
                            sb.Append(text(i)) : i += 1
                        End If
                    End While
                    Dim semi = text.IndexOf(";"c, i)
                    i = If(semi < 0, text.Length, semi + 1)
                Else
                    Dim semi = text.IndexOf(";"c, i)
                    If semi < 0 Then semi = text.Length
                    sb.Append(text.Substring(i, semi - i))
                    i = semi + 1
                End If
                result(key) = sb.ToString()
            End While
            Return result
        End Function
#End Region

#Region "Cells"
        ''' <summary>The cell value; indices count the fixed rows and columns.</summary>
        Default Public Property Item(row As Integer, col As Integer) As Object
            Get
                CheckCell(row, col)
                Return _data(row)(col)
            End Get
            Set(value As Object)
                CheckCell(row, col)
                _data(row)(col) = ConvertForCell(row, col, value)
                InvalidateCell(row, col)
            End Set
        End Property

        Public Function GetData(row As Integer, col As Integer) As Object
            Return Item(row, col)
        End Function

        Public Function SetData(row As Integer, col As Integer, value As Object) As Boolean
            Item(row, col) = value
            ' This stub always returns True, even when ConvertValue could not convert the value
            ' and kept it unchanged. ComponentOne's SetData instead returns False when the value
            ' cannot be assigned, for example when it does not convert to the cell's DataType.
            Return True
        End Function

        Private Sub CheckCell(row As Integer, col As Integer)
            If row < 0 OrElse row >= _data.Count Then Throw New IndexOutOfRangeException("Zeile " & row & " liegt außerhalb des Gitters.")
            If col < 0 OrElse col >= _cols.Count Then Throw New IndexOutOfRangeException("Spalte " & col & " liegt außerhalb des Gitters.")
        End Sub

        Friend Function CellType(row As Integer, col As Integer) As Type
            Return If(_rows(row).DataType, _cols(col).DataType)
        End Function

        Private Function ConvertForCell(row As Integer, col As Integer, value As Object) As Object
            Return ConvertValue(value, CellType(row, col))
        End Function

        ''' <summary>
        ''' Converts the data cells of a row or column whose DataType was just set, as callers type a
        ''' column before an export "so dates reach Excel as dates rather than text".
        ''' </summary>
        Friend Sub Retype(row As GridRow, col As GridColumn)
            Dim r0 = If(row Is Nothing, _rows.Fixed, _rows.List.IndexOf(row))
            Dim r1 = If(row Is Nothing, _data.Count - 1, r0)
            Dim c0 = If(col Is Nothing, _cols.Fixed, _cols.List.IndexOf(col))
            Dim c1 = If(col Is Nothing, _cols.Count - 1, c0)
            For r = Math.Max(r0, 0) To r1
                For c = Math.Max(c0, 0) To c1
                    _data(r)(c) = ConvertForCell(r, c, _data(r)(c))
                Next
            Next
        End Sub

        ''' <summary>Converts to the type in the current culture; what can't be converted is kept as it is.</summary>
        Friend Shared Function ConvertValue(value As Object, type As Type) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return Nothing
            If type Is Nothing OrElse type Is GetType(Object) OrElse type Is value.GetType() Then Return value
            Dim culture = CultureInfo.CurrentCulture
            Dim s = TryCast(value, String)
            If s IsNot Nothing Then
                If type Is GetType(String) Then Return s
                If s.Trim().Length = 0 Then Return Nothing
                If type Is GetType(Date) Then
                    Dim d As Date
                    If Date.TryParse(s, culture, DateTimeStyles.None, d) Then Return d
                    Return s
                End If
                If type Is GetType(Boolean) Then
                    Dim b As Boolean
                    If Boolean.TryParse(s.Trim(), b) Then Return b
                    Return s
                End If
                Dim x As Double
                If Double.TryParse(s, NumberStyles.Float Or NumberStyles.AllowThousands, culture, x) Then value = x Else Return s
            End If
            Try
                If type Is GetType(String) Then Return If(TypeOf value Is Date, CStr(value), Convert.ToString(value, culture))
                Return Convert.ChangeType(value, type, culture)
            Catch
                Return value
            End Try
        End Function

        Friend Function GetCellStyle(row As Integer, col As Integer) As CellStyle
            If row < 0 OrElse row >= _cellStyles.Count OrElse col < 0 OrElse col >= _cols.Count Then Return Nothing
            Dim a = _cellStyles(row)
            Return If(a Is Nothing, Nothing, a(col))
        End Function

        Friend Sub SetCellStyle(row As Integer, col As Integer, style As CellStyle)
            If row < 0 OrElse row >= _cellStyles.Count OrElse col < 0 OrElse col >= _cols.Count Then Return
            If _cellStyles(row) Is Nothing Then
                If style Is Nothing Then Return
                _cellStyles(row) = New CellStyle(_cols.Count - 1) {}
            End If
            _cellStyles(row)(col) = style
        End Sub

        Public Function GetCellRange(row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer) As CellRange
            Return New CellRange(Me, row1, col1, row2, col2)
        End Function

        ''' <summary>Empties every cell, headers included; rows, columns and their settings stay.</summary>
        Public Sub Clear()
            CancelEdit()
            For Each a In _data
                Array.Clear(a, 0, a.Length)
            Next
            Invalidate()
        End Sub

        Friend Sub SetRowCount(n As Integer)
            If n = _data.Count Then Return
            If _editRow >= n Then CancelEdit()
            Dim wasEmpty = _data.Count = 0
            While _data.Count < n
                _data.Add(New Object(_cols.Count - 1) {})
                _cellStyles.Add(Nothing)
                _rows.List.Add(New GridRow(Me))
            End While
            If _data.Count > n Then
                _data.RemoveRange(n, _data.Count - n)
                _cellStyles.RemoveRange(n, _cellStyles.Count - n)
                _rows.List.RemoveRange(n, _rows.List.Count - n)
            End If
            If wasEmpty AndAlso n > 0 Then
                For c = 0 To _cols.Count - 1
                    _data(0)(c) = _cols(c).Caption
                Next
            End If
            If _row >= n Then _row = n - 1
            If _selR2 >= n Then _selR2 = n - 1
            LayoutChanged()
        End Sub

        Friend Sub SetColCount(n As Integer)
            If n = _cols.Count Then Return
            If _editCol >= n Then CancelEdit()
            For i = 0 To _data.Count - 1
                Dim a = _data(i) : Array.Resize(a, n) : _data(i) = a
                Dim s = _cellStyles(i)
                If s IsNot Nothing Then Array.Resize(s, n) : _cellStyles(i) = s
            Next
            While _cols.List.Count < n
                _cols.List.Add(New GridColumn(Me))
            End While
            If _cols.List.Count > n Then _cols.List.RemoveRange(n, _cols.List.Count - n)
            If _col >= n Then _col = n - 1
            If _selC2 >= n Then _selC2 = n - 1
            LayoutChanged()
        End Sub
#End Region

#Region "Cursor and selection"
        ''' <summary>The cursor row; changing it raises LeaveCell before and RowColChange after.</summary>
        Public Property Row As Integer
            Get
                Return _row
            End Get
            Set(value As Integer)
                MoveCursor(value, _col)
                _selR1 = _row : _selR2 = _row : _selC1 = _col : _selC2 = _col
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return _col
            End Get
            Set(value As Integer)
                MoveCursor(_row, value)
                _selR1 = _row : _selR2 = _row : _selC1 = _col : _selC2 = _col
            End Set
        End Property

        ''' <summary>Moves the cursor to (row1, col1) and selects the range between both corners.</summary>
        Public Overloads Sub [Select](row1 As Integer, col1 As Integer, row2 As Integer, col2 As Integer)
            MoveCursor(row1, col1)
            _selR1 = Math.Min(row1, row2) : _selR2 = Math.Max(row1, row2)
            _selC1 = Math.Min(col1, col2) : _selC2 = Math.Max(col1, col2)
            Invalidate()
        End Sub

        Private Sub MoveCursor(row As Integer, col As Integer)
            row = Math.Max(-1, Math.Min(row, _data.Count - 1))
            col = Math.Max(-1, Math.Min(col, _cols.Count - 1))
            If row = _row AndAlso col = _col Then Return
            FinishEdit()
            RaiseEvent LeaveCell(Me, EventArgs.Empty)
            _row = Math.Max(-1, Math.Min(row, _data.Count - 1))
            _col = Math.Max(-1, Math.Min(col, _cols.Count - 1))
            ScrollIntoView(_row, _col)
            Invalidate()
            RaiseEvent RowColChange(Me, EventArgs.Empty)
        End Sub
#End Region

#Region "Sorting"
        ''' <summary>
        ''' Stable sort of the rows below the fixed ones on columns col1..col2, comparing typed values;
        ''' empty cells go last. With UseColSort each column's own Sort flag is used and columns
        ''' without one are skipped.
        ''' </summary>
        Public Overloads Sub Sort(flags As SortFlags, col1 As Integer, col2 As Integer)
            FinishEdit()
            Dim keys As New List(Of Integer), desc As New List(Of Boolean)
            For c = Math.Min(col1, col2) To Math.Min(Math.Max(col1, col2), _cols.Count - 1)
                Dim f = If((flags And SortFlags.UseColSort) <> 0, _cols(c).Sort, flags)
                If (f And (SortFlags.Ascending Or SortFlags.Descending)) = 0 Then Continue For
                keys.Add(c) : desc.Add((f And SortFlags.Descending) <> 0)
            Next
            Dim first = Math.Min(_rows.Fixed, _data.Count)
            If keys.Count = 0 OrElse _data.Count - first < 2 Then Return
            Dim order = Enumerable.Range(first, _data.Count - first).ToList()
            Dim cmp As Comparison(Of Integer) = Function(a As Integer, b As Integer) As Integer
                          For k = 0 To keys.Count - 1
                              Dim r = CompareValues(_data(a)(keys(k)), _data(b)(keys(k)), desc(k))
                              If r <> 0 Then Return r
                          Next
                          Return a.CompareTo(b)
                      End Function
            order.Sort(cmp)
            Dim d = order.Select(Function(i) _data(i)).ToList()
            Dim s = order.Select(Function(i) _cellStyles(i)).ToList()
            Dim rw = order.Select(Function(i) _rows.List(i)).ToList()
            For i = 0 To order.Count - 1
                _data(first + i) = d(i) : _cellStyles(first + i) = s(i) : _rows.List(first + i) = rw(i)
            Next
            Invalidate()
        End Sub

        Private Shared Function CompareValues(a As Object, b As Object, descending As Boolean) As Integer
            Dim emptyA = a Is Nothing OrElse (TypeOf a Is String AndAlso CStr(a).Length = 0)
            Dim emptyB = b Is Nothing OrElse (TypeOf b Is String AndAlso CStr(b).Length = 0)
            If emptyA OrElse emptyB Then Return If(emptyA, 1, 0) - If(emptyB, 1, 0)
            Dim r As Integer
            If IsNumber(a) AndAlso IsNumber(b) Then
                r = Convert.ToDouble(a).CompareTo(Convert.ToDouble(b))
            ElseIf a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then
                r = DirectCast(a, IComparable).CompareTo(b)
            Else
                r = String.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.CurrentCulture)
            End If
            Return If(descending, -r, r)
        End Function

        Private Shared Function IsNumber(v As Object) As Boolean
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function
#End Region

    End Class

End Namespace
