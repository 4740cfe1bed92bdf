' Stand-in for ComponentOne's FlexGrid helper types, written for this program from its callers
' (enums, event arguments, cell ranges, styles, row and column collections, print settings).
Imports System.Drawing
Imports System.Windows.Forms

Namespace C1.Win.C1FlexGrid

    Public Enum FileFormatEnum
        TextComma = 0
        Excel = 2
        Binary = 3
    End Enum

    <Flags()> Public Enum FileFlags
        None = 0
        VisibleOnly = 4
        AsDisplayed = 8
    End Enum

    <Flags()> Public Enum PrintGridFlags
        None = 0
        ShowPrintDialog = 8
        ShowPreviewDialog = 16
    End Enum

    Public Enum TextAlignEnum
        LeftCenter = 0
        CenterCenter = 1
        RightCenter = 2
        GeneralCenter = 3
    End Enum

    <Flags()> Public Enum SortFlags
        None = 0
        Ascending = 1
        Descending = 2
        UseColSort = 4
    End Enum

    Public Enum AllowSortingEnum
        None = 0
    End Enum

    Public Enum AllowMergingEnum
        None = 0
        Free = 1
    End Enum

    Public Enum AllowDraggingEnum
        None = 0
    End Enum

    Public Enum KeyActionEnum
        None = 0
        MoveDown = 1
        MoveAcross = 2
    End Enum

    ''' <summary>
    ''' These arguments carry only Row and Col and have no Cancel flag, unlike ComponentOne's
    ''' RowColEventArgs, whose Cancel lets a handler such as BeforeEdit stop the action.
    ''' </summary>
    Public Class RowColEventArgs
        Inherits EventArgs
        Private ReadOnly _row, _col As Integer
        Public Sub New(row As Integer, col As Integer)
            _row = row : _col = col
        End Sub
        Public ReadOnly Property Row As Integer
            Get
                Return _row
            End Get
        End Property
        Public ReadOnly Property Col As Integer
            Get
                Return _col
            End Get
        End Property
    End Class

    Public Class KeyPressEditEventArgs
        Inherits KeyPressEventArgs
        Private ReadOnly _row, _col As Integer
        Public Sub New(row As Integer, col As Integer, keyChar As Char)
            MyBase.New(keyChar)
            _row = row : _col = col
        End Sub
        Public ReadOnly Property Row As Integer
            Get
                Return _row
            End Get
        End Property
        Public ReadOnly Property Col As Integer
            Get
                Return _col
            End Get
        End Property
    End Class

    ''' <summary>A named look for cells; cells keep a reference to it, so it may come from another grid.</summary>
    Public Class CellStyle
        Private ReadOnly _name As String
        Public Sub New(name As String)
            _name = name
        End Sub
        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property
        Public Property BackColor As Color = Color.Empty
        Public Property TextAlign As TextAlignEnum = TextAlignEnum.GeneralCenter
        Public Property WordWrap As Boolean
    End Class

    ''' <summary>The grid's styles by name (case-insensitive); Add of an existing name returns it.</summary>
    Public Class CellStyleCollection
        Private ReadOnly _styles As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _normal As CellStyle = New CellStyle("Normal")

        Public Sub New()
            _styles.Add(_normal.Name, _normal)
        End Sub

        Public Function Add(name As String) As CellStyle
            Dim s As CellStyle = Nothing
            If Not _styles.TryGetValue(name, s) Then
                s = New CellStyle(name)
                _styles.Add(name, s)
            End If
            Return s
        End Function

        Default Public ReadOnly Property Item(name As String) As CellStyle
            Get
                Dim s As CellStyle = Nothing
                _styles.TryGetValue(name, s)
                Return s
            End Get
        End Property

        Public ReadOnly Property Normal As CellStyle
            Get
                Return _normal
            End Get
        End Property
    End Class

    ''' <summary>A block of cells of one grid; Style and Data apply to every cell in it.</summary>
    Public Class CellRange
        Private ReadOnly _grid As C1FlexGrid
        Private ReadOnly r1, c1, r2, c2 As Integer

        Friend Sub New(grid As C1FlexGrid, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer)
            _grid = grid
            Me.r1 = Math.Min(r1, r2) : Me.r2 = Math.Max(r1, r2)
            Me.c1 = Math.Min(c1, c2) : Me.c2 = Math.Max(c1, c2)
        End Sub

        Public Property Style As CellStyle
            Get
                Return _grid.GetCellStyle(r1, c1)
            End Get
            Set(value As CellStyle)
                For r = r1 To r2
                    For c = c1 To c2
                        _grid.SetCellStyle(r, c, value)
                    Next
                Next
                _grid.Invalidate()
            End Set
        End Property

        Public Property Data As Object
            Get
                Return _grid(r1, c1)
            End Get
            Set(value As Object)
                For r = r1 To r2
                    For c = c1 To c2
                        _grid(r, c) = value
                    Next
                Next
            End Set
        End Property
    End Class

    ''' <summary>Settings of one grid row.</summary>
    Public Class GridRow
        Friend ReadOnly Grid As C1FlexGrid
        Friend _height As Integer = -1
        Friend _allowMerging As Boolean
        Friend Sub New(grid As C1FlexGrid)
            Me.Grid = grid
        End Sub
        ''' <summary>The row's height in pixels; 0 hides the row, -1 is the default size.</summary>
        Public Property Height As Integer
            Get
                Return If(_height < 0, Grid.Rows.DefaultSize, _height)
            End Get
            Set(value As Integer)
                _height = value : Grid.LayoutChanged()
            End Set
        End Property
        Private _dataType As Type
        Public Property DataType As Type
            Get
                Return _dataType
            End Get
            Set(value As Type)
                _dataType = value : Grid.Retype(Me, Nothing)
            End Set
        End Property
        Public Property TextAlign As TextAlignEnum = TextAlignEnum.GeneralCenter
        Public Property UserData As Object
        Public Property AllowMerging As Boolean
            Get
                Return _allowMerging
            End Get
            Set(value As Boolean)
                _allowMerging = value : Grid.Invalidate()
            End Set
        End Property
    End Class

    ''' <summary>Settings of one grid column.</summary>
    Public Class GridColumn
        Friend ReadOnly Grid As C1FlexGrid
        Friend _width As Integer = -1
        Friend _format As String
        Friend _textAlign As TextAlignEnum = TextAlignEnum.GeneralCenter
        Friend Caption As String
        Friend ComboList As String
        Friend Sub New(grid As C1FlexGrid)
            Me.Grid = grid
        End Sub
        ''' <summary>The column's width in pixels; 0 hides the column, -1 is the default width.</summary>
        Public Property Width As Integer
            Get
                Return If(_width < 0, Grid.Cols.DefaultSize, _width)
            End Get
            Set(value As Integer)
                _width = value : Grid.LayoutChanged()
            End Set
        End Property
        Private _dataType As Type
        Public Property DataType As Type
            Get
                Return _dataType
            End Get
            Set(value As Type)
                _dataType = value : Grid.Retype(Nothing, Me)
            End Set
        End Property
        Public Property Format As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = value : Grid.Invalidate()
            End Set
        End Property
        Public Property TextAlign As TextAlignEnum
            Get
                Return _textAlign
            End Get
            Set(value As TextAlignEnum)
                _textAlign = value : Grid.Invalidate()
            End Set
        End Property
        Public Property UserData As Object
        Public Property Sort As SortFlags
    End Class

    ''' <summary>The grid's rows: Count (grows or shrinks keeping data), Fixed, DefaultSize.</summary>
    Public Class GridRowCollection
        Private ReadOnly _grid As C1FlexGrid
        Friend ReadOnly List As New List(Of GridRow)
        Private _fixed As Integer = 1
        Private _defaultSize As Integer = 18
        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub
        Public Property Count As Integer
            Get
                Return List.Count
            End Get
            Set(value As Integer)
                _grid.SetRowCount(Math.Max(0, value))
            End Set
        End Property
        Public Property Fixed As Integer
            Get
                Return _fixed
            End Get
            Set(value As Integer)
                _fixed = Math.Max(0, value) : _grid.LayoutChanged()
            End Set
        End Property
        Public Property DefaultSize As Integer
            Get
                Return _defaultSize
            End Get
            Set(value As Integer)
                _defaultSize = value : _grid.LayoutChanged()
            End Set
        End Property
        Default Public ReadOnly Property Item(index As Integer) As GridRow
            Get
                Return List(index)
            End Get
        End Property
    End Class

    ''' <summary>The grid's columns: Count (grows or shrinks keeping data), Fixed, DefaultSize.</summary>
    Public Class GridColumnCollection
        Private ReadOnly _grid As C1FlexGrid
        Friend ReadOnly List As New List(Of GridColumn)
        Private _fixed As Integer = 1
        Private _defaultSize As Integer = 85
        Friend Sub New(grid As C1FlexGrid)
            _grid = grid
        End Sub
        Public Property Count As Integer
            Get
                Return List.Count
            End Get
            Set(value As Integer)
                _grid.SetColCount(Math.Max(0, value))
            End Set
        End Property
        Public Property Fixed As Integer
            Get
                Return _fixed
            End Get
            Set(value As Integer)
                _fixed = Math.Max(0, value) : _grid.LayoutChanged()
            End Set
        End Property
        ''' <summary>
        ''' DefaultSize is Friend in this stub, so code outside this assembly cannot read or set the
        ''' default column width, unlike ComponentOne's grid, where Cols.DefaultSize is public.
        ''' </summary>
        Friend Property DefaultSize As Integer
            Get
                Return _defaultSize
            End Get
            Set(value As Integer)
                _defaultSize = value : _grid.LayoutChanged()
            End Set
        End Property
        Default Public ReadOnly Property Item(index As Integer) As GridColumn
            Get
                Return List(index)
            End Get
        End Property
    End Class

    ''' <summary>The print settings that stay with the grid between PrintGrid calls.</summary>
    Public Class GridPrintParameters
        Private _doc As Printing.PrintDocument
        Private _preview As PrintPreviewDialog
        Public ReadOnly Property PrintDocument As Printing.PrintDocument
            Get
                If _doc Is Nothing Then _doc = New Printing.PrintDocument()
                Return _doc
            End Get
        End Property
        Public ReadOnly Property PrintPreviewDialog As PrintPreviewDialog
            Get
                If _preview Is Nothing Then _preview = New PrintPreviewDialog()
                Return _preview
            End Get
        End Property
        Public Property HeaderFont As Font = New Font("Tahoma", 10.0!)
    End Class

End Namespace

Namespace C1.Win.C1FlexGrid.Util
    ''' <summary>Holds the namespace that two files import; nothing in it is called.</summary>
    Public NotInheritable Class UtilNamespace
        Private Sub New()
        End Sub
    End Class
End Namespace
