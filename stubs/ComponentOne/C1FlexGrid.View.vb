' Stand-in for ComponentOne's FlexGrid control, written for this program from its callers.
' This part draws the visible cells (formats, styles, frozen fixed rows and columns, hidden
' sizes, merged equal cells on AllowMerging rows, scrollbars) and edits cells in place: the
' grid keeps the focus while a cell is edited, each typed key goes through KeyPressEdit, and the
' commit raises CellChanged only on a real change. A column's ComboList items drop down below
' the edit (Up/Down or a click picks one).
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms

Namespace C1.Win.C1FlexGrid

    Partial Public Class C1FlexGrid
        Private _vScroll As VScrollBar
        Private _hScroll As HScrollBar
        Private _topRow As Integer
        Private _leftCol As Integer
        Private _editRow As Integer = -1
        Private _editCol As Integer = -1
        Private _editText As String = ""
        Private _editCaret As Integer
        Private _editDirty As Boolean
        Private _editList As String()
        Private _listIndex As Integer

        Private Sub InitView()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            _vScroll = New VScrollBar() With {.Visible = False, .TabStop = False}
            _hScroll = New HScrollBar() With {.Visible = False, .TabStop = False}
            AddHandler _vScroll.ValueChanged, Sub()
                                                  _topRow = _rows.Fixed + _vScroll.Value
                                                  Invalidate()
                                              End Sub
            AddHandler _hScroll.ValueChanged, Sub()
                                                  _leftCol = _cols.Fixed + _hScroll.Value
                                                  Invalidate()
                                              End Sub
            Controls.Add(_vScroll)
            Controls.Add(_hScroll)
            _topRow = _rows.Fixed : _leftCol = _cols.Fixed
        End Sub

        Friend Sub LayoutChanged()
            If _vScroll Is Nothing OrElse Not IsHandleCreated Then Return
            UpdateScrollBars()
            Invalidate()
        End Sub

        Private Sub InvalidateCell(row As Integer, col As Integer)
            ' The row and column are ignored and the whole control is redrawn, while the real
            ' C1FlexGrid can invalidate just the one cell.
            If IsHandleCreated Then Invalidate()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            UpdateScrollBars()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            If _vScroll IsNot Nothing Then UpdateScrollBars()
        End Sub

#Region "Layout"
        Private Function FixedRowCount() As Integer
            Return Math.Min(_rows.Fixed, _rows.Count)
        End Function

        Private Function FixedColCount() As Integer
            Return Math.Min(_cols.Fixed, _cols.Count)
        End Function

        Private Function FixedHeight() As Integer
            Dim h = 0
            For r = 0 To FixedRowCount() - 1
                h += Math.Max(0, _rows(r).Height)
            Next
            Return h
        End Function

        Private Function FixedWidth() As Integer
            Dim w = 0
            For c = 0 To FixedColCount() - 1
                w += Math.Max(0, _cols(c).Width)
            Next
            Return w
        End Function

        ''' <summary>The area the cells are drawn in, without the scrollbars.</summary>
        Private Function CellArea() As Rectangle
            Dim w = ClientSize.Width - If(_vScroll.Visible, _vScroll.Width, 0)
            Dim h = ClientSize.Height - If(_hScroll.Visible, _hScroll.Height, 0)
            Return New Rectangle(0, 0, Math.Max(0, w), Math.Max(0, h))
        End Function

        ''' <summary>How many scrollable rows from the bottom fill the height (at least 1).</summary>
        Private Function RowsFittingFromEnd(height As Integer) As Integer
            Dim n = 0, used = 0
            For r = _rows.Count - 1 To FixedRowCount() Step -1
                Dim h = Math.Max(0, _rows(r).Height)
                If used + h > height AndAlso n > 0 Then Exit For
                used += h : n += 1
            Next
            Return Math.Max(1, n)
        End Function

        Private Function ColsFittingFromEnd(width As Integer) As Integer
            Dim n = 0, used = 0
            For c = _cols.Count - 1 To FixedColCount() Step -1
                Dim w = Math.Max(0, _cols(c).Width)
                If used + w > width AndAlso n > 0 Then Exit For
                used += w : n += 1
            Next
            Return Math.Max(1, n)
        End Function

        Private Sub UpdateScrollBars()
            Dim totalH = 0, totalW = 0
            For r = FixedRowCount() To _rows.Count - 1
                totalH += Math.Max(0, _rows(r).Height)
            Next
            For c = FixedColCount() To _cols.Count - 1
                totalW += Math.Max(0, _cols(c).Width)
            Next
            Dim availH = ClientSize.Height - FixedHeight(), availW = ClientSize.Width - FixedWidth()
            Dim needV = totalH > availH, needH = totalW > availW
            If needV Then availW -= SystemInformation.VerticalScrollBarWidth
            If needH Then availH -= SystemInformation.HorizontalScrollBarHeight
            If Not needV AndAlso totalH > availH Then needV = True : availW -= SystemInformation.VerticalScrollBarWidth
            If Not needH AndAlso totalW > availW Then needH = True : availH -= SystemInformation.HorizontalScrollBarHeight
            Dim sw = SystemInformation.VerticalScrollBarWidth, sh = SystemInformation.HorizontalScrollBarHeight
            ConfigureBar(_vScroll, needV, _rows.Count - FixedRowCount(), RowsFittingFromEnd(availH), _topRow - _rows.Fixed,
                         New Rectangle(ClientSize.Width - sw, 0, sw, ClientSize.Height - If(needH, sh, 0)))
            ConfigureBar(_hScroll, needH, _cols.Count - FixedColCount(), ColsFittingFromEnd(availW), _leftCol - _cols.Fixed,
                         New Rectangle(0, ClientSize.Height - sh, ClientSize.Width - If(needV, sw, 0), sh))
            _topRow = _rows.Fixed + If(needV, _vScroll.Value, 0)
            _leftCol = _cols.Fixed + If(needH, _hScroll.Value, 0)
        End Sub

        Private Shared Sub ConfigureBar(bar As ScrollBar, needed As Boolean, count As Integer, page As Integer, value As Integer, bounds As Rectangle)
            If Not needed Then
                bar.Visible = False
                bar.Value = 0
                Return
            End If
            bar.Bounds = bounds
            bar.Minimum = 0
            bar.Maximum = Math.Max(0, count - 1)
            bar.LargeChange = Math.Max(1, page)
            bar.SmallChange = 1
            bar.Value = Math.Max(0, Math.Min(value, count - page))
            bar.Visible = True
        End Sub

        ''' <summary>Scrolls so the cell is visible (fixed cells are always visible).</summary>
        Private Sub ScrollIntoView(row As Integer, col As Integer)
            If _vScroll Is Nothing OrElse Not IsHandleCreated Then Return
            Dim area = CellArea()
            If row >= _rows.Fixed AndAlso _vScroll.Visible Then
                Dim top = _topRow
                If row < top Then
                    top = row
                Else
                    Dim h = area.Height - FixedHeight(), used = 0
                    For r = row To top Step -1
                        used += Math.Max(0, _rows(r).Height)
                        If used > h AndAlso r < row Then top = r + 1 : Exit For
                    Next
                End If
                _vScroll.Value = Math.Max(0, Math.Min(top - _rows.Fixed, _vScroll.Maximum))
            End If
            If col >= _cols.Fixed AndAlso _hScroll.Visible Then
                Dim left = _leftCol
                If col < left Then
                    left = col
                Else
                    Dim w = area.Width - FixedWidth(), used = 0
                    For c = col To left Step -1
                        used += Math.Max(0, _cols(c).Width)
                        If used > w AndAlso c < col Then left = c + 1 : Exit For
                    Next
                End If
                _hScroll.Value = Math.Max(0, Math.Min(left - _cols.Fixed, _hScroll.Maximum))
            End If
        End Sub

        ''' <summary>Visible rows (index, top, height): the fixed ones, then the scrollable ones from first on until bottom.</summary>
        Friend Function LayoutRows(first As Integer, bottom As Integer) As List(Of Integer())
            Dim result As New List(Of Integer()), y = 0
            For r = 0 To FixedRowCount() - 1
                Dim h = _rows(r).Height
                If h > 0 Then result.Add({r, y, h}) : y += h
            Next
            For r = Math.Max(first, FixedRowCount()) To _rows.Count - 1
                If y >= bottom Then Exit For
                Dim h = _rows(r).Height
                If h > 0 Then result.Add({r, y, h}) : y += h
            Next
            Return result
        End Function

        Friend Function LayoutCols(first As Integer, right As Integer) As List(Of Integer())
            Dim result As New List(Of Integer()), x = 0
            For c = 0 To FixedColCount() - 1
                Dim w = _cols(c).Width
                If w > 0 Then result.Add({c, x, w}) : x += w
            Next
            For c = Math.Max(first, FixedColCount()) To _cols.Count - 1
                If x >= right Then Exit For
                Dim w = _cols(c).Width
                If w > 0 Then result.Add({c, x, w}) : x += w
            Next
            Return result
        End Function

        Private Function HitTest(p As Point, ByRef row As Integer, ByRef col As Integer) As Boolean
            Dim area = CellArea()
            If Not area.Contains(p) Then Return False
            row = -1 : col = -1
            For Each r In LayoutRows(_topRow, area.Bottom)
                If p.Y >= r(1) AndAlso p.Y < r(1) + r(2) Then row = r(0)
            Next
            For Each c In LayoutCols(_leftCol, area.Right)
                If p.X >= c(1) AndAlso p.X < c(1) + c(2) Then col = c(0)
            Next
            Return row >= 0 AndAlso col >= 0
        End Function

        ''' <summary>The cell's place on screen; empty when it is not in view.</summary>
        Private Function CellRect(row As Integer, col As Integer) As Rectangle
            Dim area = CellArea(), rect As Rectangle
            For Each r In LayoutRows(_topRow, area.Bottom)
                If r(0) = row Then rect.Y = r(1) : rect.Height = r(2)
            Next
            For Each c In LayoutCols(_leftCol, area.Right)
                If c(0) = col Then rect.X = c(1) : rect.Width = c(2)
            Next
            Return rect
        End Function

        ''' <summary>The open list: below the edited cell, or above it when it does not fit below.</summary>
        Private Function ListRect() As Rectangle
            Dim cell = CellRect(_editRow, _editCol)
            Dim w = cell.Width, h = _editList.Length * Font.Height + 2
            For Each t In _editList
                w = Math.Max(w, TextRenderer.MeasureText(t, Font).Width + 6)
            Next
            Dim y = If(cell.Bottom + h > CellArea().Bottom AndAlso cell.Y >= h, cell.Y - h, cell.Bottom)
            Return New Rectangle(cell.X, y, w, h)
        End Function
#End Region

#Region "Drawing"
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim area = CellArea()
            e.Graphics.Clear(BackColor)
            e.Graphics.SetClip(area)
            PaintCells(e.Graphics, LayoutRows(_topRow, area.Bottom), LayoutCols(_leftCol, area.Right), Point.Empty, True)
            If _editList IsNot Nothing Then DrawList(e.Graphics)
            e.Graphics.ResetClip()
            If _vScroll.Visible AndAlso _hScroll.Visible Then
                e.Graphics.FillRectangle(SystemBrushes.Control, area.Right, area.Bottom, ClientSize.Width - area.Right, ClientSize.Height - area.Bottom)
            End If
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>Draws the given rows and columns (index, position, size) at origin; used for the screen and for printing.</summary>
        Friend Sub PaintCells(g As Graphics, rows As List(Of Integer()), cols As List(Of Integer()), origin As Point, screen As Boolean)
            ' Merging here only joins equal, non-empty texts that sit side by side in one row
            ' whose AllowMerging is set, and any mode other than None acts the same. The real
            ' C1FlexGrid also merges down columns whose AllowMerging is set, and it tells its
            ' merging modes apart.
            Dim merging = _allowMerging <> AllowMergingEnum.None
            For Each r In rows
                Dim i = 0
                While i < cols.Count
                    Dim c = cols(i)
                    Dim text = DisplayText(r(0), c(0))
                    Dim span = c(2), j = i + 1
                    If merging AndAlso _rows(r(0)).AllowMerging AndAlso text.Length > 0 Then
                        While j < cols.Count AndAlso DisplayText(r(0), cols(j)(0)) = text
                            span += cols(j)(2) : j += 1
                        End While
                    End If
                    Dim rect As New Rectangle(origin.X + c(1), origin.Y + r(1), span, r(2))
                    DrawCell(g, r(0), c(0), rect, text, screen)
                    i = j
                End While
            Next
        End Sub

        Private Sub DrawCell(g As Graphics, row As Integer, col As Integer, rect As Rectangle, text As String, screen As Boolean)
            Dim isFixed = row < _rows.Fixed OrElse col < _cols.Fixed
            Dim style = GetCellStyle(row, col)
            Dim back As Color
            If style IsNot Nothing AndAlso Not style.BackColor.IsEmpty Then
                back = style.BackColor
            ElseIf isFixed Then
                back = SystemColors.Control
            ElseIf Not _styles.Normal.BackColor.IsEmpty Then
                back = _styles.Normal.BackColor
            Else
                back = SystemColors.Window
            End If
            ' The style's ForeColor and Font are never read. Text is drawn in WindowText, or
            ' HighlightText on the focused cursor cell, with the grid's own Font. The real grid
            ' draws with the cell style's colours and font, and uses its Highlight and Focus
            ' styles for the selection.
            Dim fore = SystemColors.WindowText
            Dim editing = screen AndAlso row = _editRow AndAlso col = _editCol
            If screen AndAlso Not isFixed AndAlso Not editing AndAlso row >= _selR1 AndAlso row <= _selR2 AndAlso col >= _selC1 AndAlso col <= _selC2 Then
                If row = _row AndAlso col = _col Then
                    back = If(Focused, SystemColors.Highlight, SystemColors.ControlLight)
                    fore = If(Focused, SystemColors.HighlightText, fore)
                Else
                    back = SystemColors.ControlLight
                End If
            End If
            If editing Then back = SystemColors.Window
            Using b As New SolidBrush(back)
                g.FillRectangle(b, rect)
            End Using
            g.DrawRectangle(If(isFixed, SystemPens.ControlDark, SystemPens.ControlLight), rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
            Dim inner As RectangleF = Rectangle.Inflate(rect, -2, 0)
            If editing Then
                Using sf As New StringFormat(StringFormat.GenericTypographic)
                    sf.LineAlignment = StringAlignment.Center
                    sf.FormatFlags = StringFormatFlags.NoWrap Or StringFormatFlags.MeasureTrailingSpaces
                    g.DrawString(_editText, Font, SystemBrushes.WindowText, inner, sf)
                    Dim caretX = inner.X + If(_editCaret = 0, 0, g.MeasureString(_editText.Substring(0, _editCaret), Font, New PointF(0, 0), sf).Width)
                    g.DrawLine(SystemPens.WindowText, caretX, rect.Y + 2, caretX, rect.Bottom - 3)
                End Using
                g.DrawRectangle(SystemPens.Highlight, rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
                Return
            End If
            If screen AndAlso row = _row AndAlso col = _col AndAlso ListItems(col) IsNot Nothing Then
                ControlPaint.DrawComboButton(g, rect.Right - rect.Height, rect.Y, rect.Height, rect.Height, ButtonState.Normal)
                inner.Width -= rect.Height
            End If
            If text.Length = 0 Then Return
            Using sf As New StringFormat()
                sf.LineAlignment = StringAlignment.Center
                sf.Trimming = StringTrimming.EllipsisCharacter
                Select Case AlignmentOf(row, col)
                    Case TextAlignEnum.CenterCenter : sf.Alignment = StringAlignment.Center
                    Case TextAlignEnum.RightCenter : sf.Alignment = StringAlignment.Far
                    Case TextAlignEnum.LeftCenter : sf.Alignment = StringAlignment.Near
                    Case Else
                        Dim v = _data(row)(col)
                        sf.Alignment = If(v IsNot Nothing AndAlso Not isFixed AndAlso (IsNumber(v) OrElse TypeOf v Is Date), StringAlignment.Far, StringAlignment.Near)
                End Select
                If Not ((style IsNot Nothing AndAlso style.WordWrap) OrElse _styles.Normal.WordWrap) Then sf.FormatFlags = StringFormatFlags.NoWrap
                Using b As New SolidBrush(fore)
                    g.DrawString(text, Font, b, inner, sf)
                End Using
            End Using
        End Sub

        Private Sub DrawList(g As Graphics)
            Dim box = ListRect()
            g.FillRectangle(SystemBrushes.Window, box)
            For i = 0 To _editList.Length - 1
                Dim line As New Rectangle(box.X + 1, box.Y + 1 + i * Font.Height, box.Width - 2, Font.Height)
                If i = _listIndex Then g.FillRectangle(SystemBrushes.Highlight, line)
                TextRenderer.DrawText(g, _editList(i), Font, line, If(i = _listIndex, SystemColors.HighlightText, SystemColors.WindowText), TextFormatFlags.VerticalCenter)
            Next
            g.DrawRectangle(SystemPens.WindowFrame, box.X, box.Y, box.Width - 1, box.Height - 1)
        End Sub

        Private Function AlignmentOf(row As Integer, col As Integer) As TextAlignEnum
            Dim style = GetCellStyle(row, col)
            If style IsNot Nothing AndAlso style.TextAlign <> TextAlignEnum.GeneralCenter Then Return style.TextAlign
            If _rows(row).TextAlign <> TextAlignEnum.GeneralCenter Then Return _rows(row).TextAlign
            Return _cols(col).TextAlign
        End Function

        ''' <summary>The cell's text as shown: formatted with the column's Format in the current culture.</summary>
        Friend Function DisplayText(row As Integer, col As Integer) As String
            Dim v = _data(row)(col)
            If v Is Nothing Then Return ""
            Dim fmt = _cols(col).Format
            Dim f = TryCast(v, IFormattable)
            If f IsNot Nothing AndAlso Not String.IsNullOrEmpty(fmt) Then Return f.ToString(fmt, CultureInfo.CurrentCulture)
            Return PlainText(v)
        End Function

        Private Shared Function PlainText(v As Object) As String
            If v Is Nothing Then Return ""
            If TypeOf v Is Date AndAlso CDate(v).TimeOfDay = TimeSpan.Zero Then Return CDate(v).ToString("d", CultureInfo.CurrentCulture)
            Return Convert.ToString(v, CultureInfo.CurrentCulture)
        End Function
#End Region

#Region "Mouse and keys"
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            If CanFocus AndAlso Not Focused Then Focus()
            Dim list = If(_editList Is Nothing, Rectangle.Empty, ListRect())
            If e.Button = MouseButtons.Left AndAlso list.Contains(e.Location) Then
                _editText = _editList(Math.Max(0, Math.Min((e.Y - list.Y - 1) \ Font.Height, _editList.Length - 1)))
                _editDirty = True
                FinishEdit()
                Return
            End If
            Dim r, c As Integer
            If e.Button = MouseButtons.Left AndAlso HitTest(e.Location, r, c) AndAlso r >= _rows.Fixed AndAlso c >= _cols.Fixed Then
                [Select](r, c, r, c)
                ' The button at the right of a list cell opens the edit with its list.
                Dim cell = CellRect(r, c)
                If ListItems(c) IsNot Nothing AndAlso e.X >= cell.Right - cell.Height AndAlso AllowEditing AndAlso _editRow < 0 Then StartEdit(True)
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            If AllowEditing AndAlso _editRow < 0 Then StartEdit(True)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            If _vScroll.Visible Then
                _vScroll.Value = Math.Max(0, Math.Min(_vScroll.Value - Math.Sign(e.Delta) * 3, _vScroll.Maximum - _vScroll.LargeChange + 1))
            End If
            MyBase.OnMouseWheel(e)
        End Sub

        Protected Overrides Sub OnGotFocus(e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(e As EventArgs)
            FinishEdit()
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End, Keys.Enter, Keys.Escape
                    Return True
                Case Keys.Tab
                    Return AllowEditing AndAlso (keyData And (Keys.Control Or Keys.Alt)) = Keys.None
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            ' While a cell is edited the keys belong to the edit, so the caller's KeyDown does not see them.
            If _editRow < 0 Then
                MyBase.OnKeyDown(e)
                If e.Handled Then Return
            End If
            If _editList IsNot Nothing AndAlso (e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down) Then
                ' An open list takes Up and Down: the edit shows the item moved to.
                _listIndex = Math.Max(0, Math.Min(_listIndex + If(e.KeyCode = Keys.Down, 1, -1), _editList.Length - 1))
                _editText = _editList(_listIndex) : _editCaret = _editText.Length : _editDirty = True
                Invalidate() : e.Handled = True
                Return
            End If
            Select Case e.KeyCode
                Case Keys.Enter
                    FinishEdit() : MoveBy(KeyActionEnter) : e.Handled = True
                Case Keys.Tab
                    FinishEdit() : MoveBy(KeyActionTab) : e.Handled = True
                Case Keys.Escape
                    CancelEdit()
                Case Keys.Left, Keys.Right, Keys.Home, Keys.End
                    If _editRow >= 0 Then
                        Select Case e.KeyCode
                            Case Keys.Left : _editCaret = Math.Max(0, _editCaret - 1)
                            Case Keys.Right : _editCaret = Math.Min(_editText.Length, _editCaret + 1)
                            Case Keys.Home : _editCaret = 0
                            Case Keys.End : _editCaret = _editText.Length
                        End Select
                        Invalidate()
                    Else
                        Select Case e.KeyCode
                            Case Keys.Left : MoveToCol(_col - 1, -1)
                            Case Keys.Right : MoveToCol(_col + 1, 1)
                            Case Keys.Home : MoveToCol(_cols.Fixed, 1)
                            Case Keys.End : MoveToCol(_cols.Count - 1, -1)
                        End Select
                    End If
                    e.Handled = True
                Case Keys.Up, Keys.Down, Keys.PageUp, Keys.PageDown
                    FinishEdit()
                    Dim page = Math.Max(1, If(_vScroll.Visible, _vScroll.LargeChange, 1))
                    Select Case e.KeyCode
                        Case Keys.Up : MoveToRow(_row - 1, -1)
                        Case Keys.Down : MoveToRow(_row + 1, 1)
                        Case Keys.PageUp : MoveToRow(_row - page, -1)
                        Case Keys.PageDown : MoveToRow(_row + page, 1)
                    End Select
                    e.Handled = True
                Case Keys.Delete
                    If _editRow >= 0 Then
                        If _editCaret < _editText.Length Then
                            _editText = _editText.Remove(_editCaret, 1) : _editDirty = True : Invalidate()
                        End If
                        e.Handled = True
                    End If
                Case Keys.F2
                    If AllowEditing AndAlso _editRow < 0 Then StartEdit(True)
            End Select
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Not AllowEditing Then Return
            Dim ch = e.KeyChar
            If Char.IsControl(ch) AndAlso ch <> ControlChars.Back Then Return
            e.Handled = True
            Dim started = False
            If _editRow < 0 Then
                If Not StartEdit(ch = ControlChars.Back) Then Return
                started = True
            End If
            Dim r = _editRow, c = _editCol
            Dim args As New KeyPressEditEventArgs(r, c, ch)
            RaiseEvent KeyPressEdit(Me, args)
            If _editRow <> r OrElse _editCol <> c Then Return
            If args.Handled OrElse args.KeyChar = Chr(0) Then
                If started AndAlso Not _editDirty Then CancelEdit()
                Return
            End If
            If args.KeyChar = ControlChars.Back Then
                If _editCaret > 0 Then _editText = _editText.Remove(_editCaret - 1, 1) : _editCaret -= 1
            Else
                _editText = _editText.Insert(_editCaret, args.KeyChar) : _editCaret += 1
            End If
            _editDirty = True
            Invalidate()
        End Sub

        Private Sub MoveBy(action As KeyActionEnum)
            Select Case action
                Case KeyActionEnum.MoveAcross
                    Dim c = NextVisibleCol(_col + 1, 1)
                    If c >= 0 Then
                        Col = c
                    Else
                        Dim r = NextVisibleRow(_row + 1, 1)
                        Dim first = NextVisibleCol(_cols.Fixed, 1)
                        If r >= 0 AndAlso first >= 0 Then [Select](r, first, r, first)
                    End If
                Case KeyActionEnum.MoveDown
                    MoveToRow(_row + 1, 1)
            End Select
        End Sub

        Private Sub MoveToRow(row As Integer, direction As Integer)
            row = Math.Max(_rows.Fixed, Math.Min(row, _rows.Count - 1))
            Dim r = NextVisibleRow(row, direction)
            If r < 0 Then r = NextVisibleRow(row, -direction)
            If r >= 0 Then Me.Row = r
        End Sub

        Private Sub MoveToCol(col As Integer, direction As Integer)
            col = Math.Max(_cols.Fixed, Math.Min(col, _cols.Count - 1))
            Dim c = NextVisibleCol(col, direction)
            If c < 0 Then c = NextVisibleCol(col, -direction)
            If c >= 0 Then Me.Col = c
        End Sub

        Private Function NextVisibleRow(row As Integer, direction As Integer) As Integer
            While row >= _rows.Fixed AndAlso row < _rows.Count
                If _rows(row).Height > 0 Then Return row
                row += direction
            End While
            Return -1
        End Function

        Private Function NextVisibleCol(col As Integer, direction As Integer) As Integer
            While col >= _cols.Fixed AndAlso col < _cols.Count
                If _cols(col).Width > 0 Then Return col
                col += direction
            End While
            Return -1
        End Function
#End Region

#Region "Editing"
        ''' <summary>Opens the edit on the cursor cell, empty or with the cell's text.</summary>
        Private Function StartEdit(withText As Boolean) As Boolean
            ' In this stub the grid draws the edit itself and keeps the focus, and no BeforeEdit
            ' or StartEdit event is raised, so nothing can refuse the edit. The real C1FlexGrid
            ' raises those events and hosts a separate editor control (its Editor property) that
            ' takes the focus.
            If _row < _rows.Fixed OrElse _col < _cols.Fixed OrElse _row >= _rows.Count OrElse _col >= _cols.Count Then Return False
            ScrollIntoView(_row, _col)
            _editRow = _row : _editCol = _col
            _editText = If(withText, PlainText(_data(_row)(_col)), "")
            _editCaret = _editText.Length
            _editDirty = False
            _editList = ListItems(_col)
            If _editList IsNot Nothing Then _listIndex = Array.IndexOf(_editList, _editText)
            Invalidate()
            Return True
        End Function

        ''' <summary>The column's ComboList items; Nothing without a list or for the "..." button.</summary>
        Private Function ListItems(col As Integer) As String()
            Dim list = _cols(col).ComboList
            ' A ComboList of "..." gives no button and no list here. In the real grid it shows an
            ' ellipsis button that raises CellButtonClick. Splitting with RemoveEmptyEntries also
            ' drops a leading "|", so a list is always open to typing in this stub.
            If String.IsNullOrEmpty(list) OrElse list = "..." Then Return Nothing
            Return list.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
        End Function

        ''' <summary>Ends an open edit: a changed text is stored (converted like Item) and raises CellChanged.</summary>
        Private Sub FinishEdit()
            If _editRow < 0 Then Return
            ' Only CellChanged is raised, and only when the converted value differs from the
            ' stored one. The real grid also raises ValidateEdit, which can reject the new value,
            ' and AfterEdit when the edit ends.
            Dim r = _editRow, c = _editCol, text = _editText, dirty = _editDirty
            _editRow = -1 : _editCol = -1 : _editList = Nothing
            Invalidate()
            If Not dirty OrElse r >= _rows.Count OrElse c >= _cols.Count Then Return
            Dim old = _data(r)(c)
            Dim value = ConvertForCell(r, c, If(text.Length = 0, Nothing, text))
            If SameValue(old, value) Then Return
            _data(r)(c) = value
            RaiseEvent CellChanged(Me, New RowColEventArgs(r, c))
        End Sub

        Private Shared Function SameValue(a As Object, b As Object) As Boolean
            If a Is Nothing OrElse (TypeOf a Is String AndAlso CStr(a).Length = 0) Then Return b Is Nothing OrElse (TypeOf b Is String AndAlso CStr(b).Length = 0)
            Return a.Equals(b)
        End Function

        Private Sub CancelEdit()
            If _editRow < 0 Then Return
            _editRow = -1 : _editCol = -1 : _editList = Nothing
            Invalidate()
        End Sub
#End Region

    End Class

End Namespace
