' Stand-in for ComponentOne's FlexGrid control, written for this program from its callers.
' This part saves and loads the grid: Binary (an own typed format), TextComma (ANSI, quoted
' fields, fixed cells left out, read back as text or as the cell's DataType) and Excel (through
' NPOI). LoadGrid tells the format from the file's content, so a file loads whatever format is
' named. The flags don't change which cell goes where. Rows.Count and Cols.Count come back from
' the file.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace C1.Win.C1FlexGrid

    Partial Public Class C1FlexGrid

        Private Const BinaryMagic As String = "GLGRID1"

        Public Sub SaveGrid(fileName As String, format As FileFormatEnum, flags As FileFlags)
            SaveGrid(fileName, format, flags, Encoding.Default)
        End Sub

        ''' <summary>
        ''' The flags argument is not read in this stub, whereas in C1FlexGrid FileFlags such as
        ''' IncludeFixedCells decide whether the fixed rows and columns are written.
        ''' </summary>
        Public Sub SaveGrid(fileName As String, format As FileFormatEnum, flags As FileFlags, encoding As Encoding)
            FinishEdit()
            Select Case format
                Case FileFormatEnum.Binary
                    SaveBinary(fileName)
                Case FileFormatEnum.TextComma
                    SaveText(fileName, If(encoding, Encoding.Default))
                ' Every format other than Binary and TextComma, TextTab and TextCustom included,
                ' is written as an Excel workbook in this stub, while C1FlexGrid writes
                ' tab-delimited or custom-delimited text for those formats.
                Case Else
                    SaveExcel(fileName)
            End Select
        End Sub

        Public Sub LoadGrid(fileName As String, format As FileFormatEnum, flags As FileFlags)
            LoadGrid(fileName, format, flags, Encoding.Default)
        End Sub

        Public Sub LoadGrid(fileName As String, format As FileFormatEnum, flags As FileFlags, encoding As Encoding)
            CancelEdit()
            Dim head(7) As Byte
            Dim n As Integer
            Using f = File.OpenRead(fileName)
                n = f.Read(head, 0, head.Length)
            End Using
            If n >= 7 AndAlso Encoding.ASCII.GetString(head, 0, 7) = BinaryMagic Then
                LoadBinary(fileName)
            ElseIf n >= 4 AndAlso ((head(0) = &HD0 AndAlso head(1) = &HCF AndAlso head(2) = &H11 AndAlso head(3) = &HE0) OrElse (head(0) = &H50 AndAlso head(1) = &H4B)) Then
                LoadExcel(fileName)
            Else
                LoadText(fileName, If(encoding, Encoding.Default))
            End If
            Invalidate()
        End Sub

        ''' <summary>Sets the grid's size to the file's and empties the cells from row keepRows and column keepCols on.</summary>
        Private Sub ResetForLoad(rows As Integer, cols As Integer, keepRows As Integer, keepCols As Integer)
            SetColCount(cols) : SetRowCount(rows)
            For r = keepRows To rows - 1
                For c = keepCols To cols - 1
                    _data(r)(c) = Nothing
                Next
            Next
        End Sub

#Region "Binary"
        Private Sub SaveBinary(fileName As String)
            Using w As New BinaryWriter(File.Create(fileName), Encoding.UTF8)
                w.Write(Encoding.ASCII.GetBytes(BinaryMagic))
                w.Write(_data.Count) : w.Write(_cols.Count)
                For Each a In _data
                    For Each v In a
                        WriteValue(w, v)
                    Next
                Next
            End Using
        End Sub

        Private Sub LoadBinary(fileName As String)
            Using r As New BinaryReader(File.OpenRead(fileName), Encoding.UTF8)
                r.ReadBytes(BinaryMagic.Length)
                Dim rows = r.ReadInt32(), cols = r.ReadInt32()
                ResetForLoad(rows, cols, 0, 0)
                For i = 0 To rows - 1
                    For c = 0 To cols - 1
                        _data(i)(c) = ReadValue(r)
                    Next
                Next
            End Using
        End Sub

        Private Shared Sub WriteValue(w As BinaryWriter, v As Object)
            If v Is Nothing Then w.Write(CByte(TypeCode.Empty)) : Return
            Dim code = Type.GetTypeCode(v.GetType())
            Select Case code
                Case TypeCode.Boolean : w.Write(CByte(code)) : w.Write(CBool(v))
                Case TypeCode.Byte : w.Write(CByte(code)) : w.Write(CByte(v))
                Case TypeCode.Int16 : w.Write(CByte(code)) : w.Write(CShort(v))
                Case TypeCode.Int32 : w.Write(CByte(code)) : w.Write(CInt(v))
                Case TypeCode.Int64 : w.Write(CByte(code)) : w.Write(CLng(v))
                Case TypeCode.Single : w.Write(CByte(code)) : w.Write(CSng(v))
                Case TypeCode.Double : w.Write(CByte(code)) : w.Write(CDbl(v))
                Case TypeCode.Decimal : w.Write(CByte(code)) : w.Write(CDec(v))
                Case TypeCode.DateTime : w.Write(CByte(code)) : w.Write(CDate(v).ToBinary())
                Case Else : w.Write(CByte(TypeCode.String)) : w.Write(Convert.ToString(v, CultureInfo.CurrentCulture))
            End Select
        End Sub

        Private Shared Function ReadValue(r As BinaryReader) As Object
            Select Case CType(r.ReadByte(), TypeCode)
                Case TypeCode.Boolean : Return r.ReadBoolean()
                Case TypeCode.Byte : Return r.ReadByte()
                Case TypeCode.Int16 : Return r.ReadInt16()
                Case TypeCode.Int32 : Return r.ReadInt32()
                Case TypeCode.Int64 : Return r.ReadInt64()
                Case TypeCode.Single : Return r.ReadSingle()
                Case TypeCode.Double : Return r.ReadDouble()
                Case TypeCode.Decimal : Return r.ReadDecimal()
                Case TypeCode.DateTime : Return Date.FromBinary(r.ReadInt64())
                Case TypeCode.String : Return r.ReadString()
                Case Else : Return Nothing
            End Select
        End Function
#End Region

#Region "TextComma"
        ' Fixed rows and columns are left out: line k of the file is the k-th row below the fixed
        ' ones, and its first field is the first column after the fixed ones.
        Private Sub SaveText(fileName As String, encoding As Encoding)
            Dim culture = CultureInfo.CurrentCulture
            Using w As New StreamWriter(fileName, False, encoding)
                For r = _rows.Fixed To _data.Count - 1
                    Dim fields As New List(Of String)
                    For c = _cols.Fixed To _cols.Count - 1
                        Dim v = _data(r)(c)
                        Dim s As String
                        If TypeOf v Is Date AndAlso CDate(v).TimeOfDay = TimeSpan.Zero Then
                            s = CDate(v).ToString("d", culture)
                        Else
                            s = Convert.ToString(v, culture)
                        End If
                        If s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                        fields.Add(s)
                    Next
                    w.WriteLine(String.Join(",", fields))
                Next
            End Using
        End Sub

        Private Sub LoadText(fileName As String, encoding As Encoding)
            Dim lines As New List(Of List(Of String))
            Using rd As New StreamReader(fileName, encoding)
                Dim text = rd.ReadToEnd()
                Dim fields As New List(Of String), sb As New StringBuilder(), i = 0
                Dim quoted = False
                While i < text.Length
                    Dim ch = text(i)
                    If quoted Then
                        If ch = """"c Then
                            If i + 1 < text.Length AndAlso text(i + 1) = """"c Then sb.Append(""""c) : i += 1 Else quoted = False
                        Else
                            sb.Append(ch)
                        End If
                    ElseIf ch = """"c Then
                        quoted = True
                    ElseIf ch = ","c Then
                        fields.Add(sb.ToString()) : sb.Clear()
                    ElseIf ch = ControlChars.Cr OrElse ch = ControlChars.Lf Then
                        If ch = ControlChars.Cr AndAlso i + 1 < text.Length AndAlso text(i + 1) = ControlChars.Lf Then i += 1
                        fields.Add(sb.ToString()) : sb.Clear()
                        lines.Add(fields) : fields = New List(Of String)
                    Else
                        sb.Append(ch)
                    End If
                    i += 1
                End While
                If sb.Length > 0 OrElse fields.Count > 0 Then fields.Add(sb.ToString()) : lines.Add(fields)
            End Using
            Dim cols = If(lines.Count = 0, 0, lines.Max(Function(l) l.Count))
            Dim fr = _rows.Fixed, fc = _cols.Fixed
            ResetForLoad(fr + lines.Count, fc + cols, fr, fc)
            For k = 0 To lines.Count - 1
                For j = 0 To lines(k).Count - 1
                    Dim r = fr + k, c = fc + j
                    _data(r)(c) = ConvertValue(If(lines(k)(j).Length = 0, Nothing, lines(k)(j)), CellType(r, c))
                Next
            Next
        End Sub

#End Region

#Region "Excel"
        Private Sub SaveExcel(fileName As String)
            Dim book As New HSSFWorkbook()
            Dim sheet = book.CreateSheet("Tabelle1")
            Dim dateStyle = book.CreateCellStyle()
            dateStyle.DataFormat = book.CreateDataFormat().GetFormat("dd.mm.yyyy")
            For r = 0 To _data.Count - 1
                Dim xr = sheet.CreateRow(r)
                For c = 0 To _cols.Count - 1
                    Dim v = _data(r)(c)
                    If v Is Nothing Then
                        If r = _data.Count - 1 AndAlso c = _cols.Count - 1 Then xr.CreateCell(c)
                        Continue For
                    End If
                    Dim cell = xr.CreateCell(c)
                    If TypeOf v Is Boolean Then
                        cell.SetCellValue(CBool(v))
                    ElseIf TypeOf v Is Date Then
                        cell.SetCellValue(CDate(v)) : cell.CellStyle = dateStyle
                    ElseIf IsNumber(v) Then
                        cell.SetCellValue(Convert.ToDouble(v))
                    Else
                        cell.SetCellValue(Convert.ToString(v, CultureInfo.CurrentCulture))
                    End If
                Next
            Next
            Using f = File.Create(fileName)
                book.Write(f)
            End Using
        End Sub

        Private Sub LoadExcel(fileName As String)
            Dim book As IWorkbook
            Using f = File.OpenRead(fileName)
                book = WorkbookFactory.Create(f)
            End Using
            Dim sheet = book.GetSheetAt(0)
            Dim rows = If(sheet.PhysicalNumberOfRows = 0, 0, sheet.LastRowNum + 1), cols = 0
            For r = 0 To rows - 1
                Dim xr = sheet.GetRow(r)
                If xr IsNot Nothing Then cols = Math.Max(cols, CInt(xr.LastCellNum))
            Next
            ResetForLoad(rows, cols, 0, 0)
            For r = 0 To rows - 1
                Dim xr = sheet.GetRow(r)
                If xr Is Nothing Then Continue For
                For Each cell In xr.Cells
                    Dim v As Object = Nothing
                    Select Case cell.CellType
                        Case NPOI.SS.UserModel.CellType.Boolean : v = cell.BooleanCellValue
                        Case NPOI.SS.UserModel.CellType.Numeric
                            If DateUtil.IsCellDateFormatted(cell) Then v = cell.DateCellValue Else v = cell.NumericCellValue
                        Case NPOI.SS.UserModel.CellType.String : v = cell.StringCellValue
                    End Select
                    If cell.ColumnIndex < cols Then _data(r)(cell.ColumnIndex) = v
                Next
            Next
        End Sub
#End Region

    End Class

End Namespace
