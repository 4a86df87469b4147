' Stand-in for the FarPoint Spread grid library: the sheet model (cells, rows, columns, headers, spans)
' and its text-file load and save.

Namespace FarPoint.Win.Spread

    ''' <summary>One cell: Value (Text shows it; setting Text sets Value to the text), look and span.</summary>
    Public Class Cell
        Friend Owner As SheetView
        Private _value As Object
        Private _backColor As Color = Color.Empty
        Private _foreColor As Color = Color.Empty
        Private _hAlign As CellHorizontalAlignment
        Private _vAlign As CellVerticalAlignment
        Private _font As Font
        Private _rowSpan As Integer = 1
        Private _columnSpan As Integer = 1

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(v As Object)
                _value = v : Changed()
            End Set
        End Property
        Public Property Text As String
            Get
                If _value Is Nothing OrElse IsDBNull(_value) Then Return ""
                Return CStr(_value)
            End Get
            Set(v As String)
                Value = v
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(v As Color)
                _backColor = v : Changed()
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _foreColor
            End Get
            Set(v As Color)
                _foreColor = v : Changed()
            End Set
        End Property
        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return _hAlign
            End Get
            Set(v As CellHorizontalAlignment)
                _hAlign = v : Changed()
            End Set
        End Property
        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return _vAlign
            End Get
            Set(v As CellVerticalAlignment)
                _vAlign = v : Changed()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(v As Font)
                _font = v : Changed()
            End Set
        End Property
        Public Property RowSpan As Integer
            Get
                Return _rowSpan
            End Get
            Set(v As Integer)
                _rowSpan = Math.Max(1, v) : Changed()
            End Set
        End Property
        Public Property ColumnSpan As Integer
            Get
                Return _columnSpan
            End Get
            Set(v As Integer)
                _columnSpan = Math.Max(1, v) : Changed()
            End Set
        End Property
        Public Property ParseFormatInfo As IFormatProvider
        Public Property ParseFormatString As String

        Private Sub Changed()
            If Owner IsNot Nothing Then Owner.Changed()
        End Sub
    End Class

    ''' <summary>A cell store: Cells(row, column) or Cells.Get(row, column); cells are made on first use.</summary>
    Public Class Cells
        Private ReadOnly _owner As SheetView
        Private ReadOnly _cells As New Dictionary(Of Long, Cell)

        Friend Sub New(owner As SheetView)
            _owner = owner
        End Sub

        Default Public ReadOnly Property Item(row As Integer, column As Integer) As Cell
            Get
                Return [Get](row, column)
            End Get
        End Property

        Public Function [Get](row As Integer, column As Integer) As Cell
            Dim key As Long = CLng(row) << 32 Or CUInt(column)
            Dim c As Cell = Nothing
            If Not _cells.TryGetValue(key, c) Then
                c = New Cell With {.Owner = _owner}
                _cells(key) = c
            End If
            Return c
        End Function

        Friend Function Find(row As Integer, column As Integer) As Cell
            Dim c As Cell = Nothing
            _cells.TryGetValue(CLng(row) << 32 Or CUInt(column), c)
            Return c
        End Function

        Friend Sub Trim(rowCount As Integer, columnCount As Integer)
            For Each key In _cells.Keys.ToList()
                If (key >> 32) >= rowCount OrElse (key And &HFFFFFFFFL) >= columnCount Then _cells.Remove(key)
            Next
        End Sub

        Friend Sub Clear()
            _cells.Clear()
        End Sub

        ''' <summary>Moves the cells of rows from row on by the given number of rows; moving up drops the rows it covers.</summary>
        Friend Sub MoveRows(row As Integer, by As Integer)
            Dim moved = _cells.Where(Function(p) (p.Key >> 32) >= row + Math.Min(by, 0)).ToList()
            For Each p In moved
                _cells.Remove(p.Key)
            Next
            For Each p In moved.Where(Function(m) (m.Key >> 32) >= row)
                _cells(((p.Key >> 32) + by) << 32 Or (p.Key And &HFFFFFFFFL)) = p.Value
            Next
        End Sub
    End Class

    ''' <summary>A row's settings.</summary>
    Public Class Row
        Friend Owner As SheetView
        Friend DefaultRow As Row
        Private _height As Single = -1
        Private _backColor As Color = Color.Empty
        Public Property Height As Single
            Get
                If _height < 0 Then Return If(DefaultRow Is Nothing, 20, DefaultRow.Height)
                Return _height
            End Get
            Set(v As Single)
                _height = v : If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(v As Color)
                _backColor = v : If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property
        Public Property VerticalAlignment As CellVerticalAlignment
        Public Property Locked As Boolean
        Public Property VisualStyles As FarPoint.Win.VisualStyles
    End Class

    ''' <summary>A column's settings; Label is the text of the column's cell in the last column-header row.</summary>
    Public Class Column
        Friend Owner As SheetView
        Friend Index As Integer
        Friend DefaultColumn As Column
        Private _width As Single = -1
        Private _backColor As Color = Color.Empty
        Public Property Width As Single
            Get
                If _width < 0 Then Return If(DefaultColumn Is Nothing, 60, DefaultColumn.Width)
                Return _width
            End Get
            Set(v As Single)
                _width = v : If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property
        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(v As Color)
                _backColor = v : If Owner IsNot Nothing Then Owner.Changed()
            End Set
        End Property
        Public Property Label As String
            Get
                Return Owner.ColumnHeader.Cells(Owner.ColumnHeader.RowCount - 1, Index).Text
            End Get
            Set(v As String)
                Owner.ColumnHeader.Cells(Owner.ColumnHeader.RowCount - 1, Index).Text = v
            End Set
        End Property
        Public Property HorizontalAlignment As CellHorizontalAlignment
        Public Property Locked As Boolean
        Public Property Resizable As Boolean = True
        Public Property VisualStyles As FarPoint.Win.VisualStyles
    End Class

    ''' <summary>The rows of a sheet or header: Rows(i), Rows.Get(i), Rows.Default.</summary>
    Public Class Rows
        Private ReadOnly _owner As SheetView
        Private ReadOnly _rows As New Dictionary(Of Integer, Row)
        Public ReadOnly Property [Default] As Row
        Friend Sub New(owner As SheetView, height As Single)
            _owner = owner
            [Default] = New Row With {.Owner = owner, .Height = height}
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return [Get](index)
            End Get
        End Property
        Public Function [Get](index As Integer) As Row
            If Not _rows.ContainsKey(index) Then _rows(index) = New Row With {.Owner = _owner, .DefaultRow = [Default]}
            Return _rows(index)
        End Function
        Friend Function Height(index As Integer) As Single
            Return If(_rows.ContainsKey(index), _rows(index).Height, [Default].Height)
        End Function
        Friend Function Find(index As Integer) As Row
            Return If(_rows.ContainsKey(index), _rows(index), Nothing)
        End Function
        Friend Sub Trim(count As Integer)
            For Each index In _rows.Keys.Where(Function(i) i >= count).ToList()
                _rows.Remove(index)
            Next
        End Sub
    End Class

    ''' <summary>The columns of a sheet or header: Columns(i), Columns.Get(i), Columns.Default.</summary>
    Public Class Columns
        Private ReadOnly _owner As SheetView
        Private ReadOnly _columns As New Dictionary(Of Integer, Column)
        Public ReadOnly Property [Default] As Column
        Friend Sub New(owner As SheetView, width As Single)
            _owner = owner
            [Default] = New Column With {.Owner = owner, .Width = width, .Index = -1}
        End Sub
        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return [Get](index)
            End Get
        End Property
        Public Function [Get](index As Integer) As Column
            If Not _columns.ContainsKey(index) Then _columns(index) = New Column With {.Owner = _owner, .Index = index, .DefaultColumn = [Default]}
            Return _columns(index)
        End Function
        Friend Function Width(index As Integer) As Single
            Return If(_columns.ContainsKey(index), _columns(index).Width, [Default].Width)
        End Function
        Friend Function Find(index As Integer) As Column
            Return If(_columns.ContainsKey(index), _columns(index), Nothing)
        End Function
    End Class

    ''' <summary>A header area of a sheet (column header, row header or column footer) with its own cells, rows and columns.</summary>
    Public Class Header
        Private ReadOnly _owner As SheetView
        Private _visible As Boolean = True
        Private _rowCount As Integer = 1
        Private _columnCount As Integer = 1
        Friend Sub New(owner As SheetView, rowHeight As Single, columnWidth As Single)
            _owner = owner
            Cells = New Cells(owner)
            Rows = New Rows(owner, rowHeight)
            Columns = New Columns(owner, columnWidth)
        End Sub
        Public ReadOnly Property Cells As Cells
        Public ReadOnly Property Rows As Rows
        Public ReadOnly Property Columns As Columns
        Public ReadOnly Property DefaultStyle As New NamedStyle
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(v As Boolean)
                _visible = v : _owner.Changed()
            End Set
        End Property
        Public Property RowCount As Integer
            Get
                Return _rowCount
            End Get
            Set(v As Integer)
                _rowCount = v : _owner.Changed()
            End Set
        End Property
        Public Property ColumnCount As Integer
            Get
                Return _columnCount
            End Get
            Set(v As Integer)
                _columnCount = v : _owner.Changed()
            End Set
        End Property
    End Class

    Public Class PrintInfo
        Public Property ShowColumnHeader As PrintHeader
        Public Property ShowRowHeader As PrintHeader
    End Class

    ''' <summary>A sheet: data cells with rows and columns, headers, spans, active cell and text files.</summary>
    Public Class SheetView
        Implements ISupportInitialize
        Friend Owner As FpSpread
        Private _rowCount As Integer
        Private _columnCount As Integer

        Public Sub New()
            Reset()
        End Sub

        Public Property Cells As Cells
        Public Property Rows As Rows
        Public Property Columns As Columns
        Public Property ColumnHeader As Header
        Public Property RowHeader As Header
        Public Property ColumnFooter As Header
        Public Property DefaultStyle As NamedStyle
        Public Property SheetCornerStyle As NamedStyle
        Public Property ColumnFooterSheetCornerStyle As NamedStyle
        Public Property PrintInfo As PrintInfo
        Public Property SheetName As String
        Public Property ReferenceStyle As Model.ReferenceStyle
        Public Property ActiveRowIndex As Integer
        Public Property ActiveColumnIndex As Integer

        Public Property RowCount As Integer
            Get
                Return _rowCount
            End Get
            Set(v As Integer)
                If v < _rowCount Then Cells.Trim(v, Integer.MaxValue) : RowHeader.Cells.Trim(v, Integer.MaxValue) : Rows.Trim(v)
                _rowCount = v : Changed()
            End Set
        End Property

        Public Property ColumnCount As Integer
            Get
                Return _columnCount
            End Get
            Set(v As Integer)
                If v < _columnCount Then Cells.Trim(Integer.MaxValue, v) : ColumnHeader.Cells.Trim(Integer.MaxValue, v)
                _columnCount = v : Changed()
            End Set
        End Property

        Public Property RowHeaderColumnCount As Integer
            Get
                Return RowHeader.ColumnCount
            End Get
            Set(v As Integer)
                RowHeader.ColumnCount = v
            End Set
        End Property

        Public Property ColumnHeaderRowCount As Integer
            Get
                Return ColumnHeader.RowCount
            End Get
            Set(v As Integer)
                ColumnHeader.RowCount = v
            End Set
        End Property

        ''' <summary>Back to an empty sheet with default rows, columns and headers.</summary>
        Public Sub Reset()
            Cells = New Cells(Me)
            Rows = New Rows(Me, 20)
            Columns = New Columns(Me, 60)
            ColumnHeader = New Header(Me, 20, 60)
            RowHeader = New Header(Me, 20, 40)
            ColumnFooter = New Header(Me, 20, 60)
            ColumnFooter.Visible = False
            DefaultStyle = New NamedStyle
            SheetCornerStyle = New NamedStyle
            ColumnFooterSheetCornerStyle = New NamedStyle
            PrintInfo = New PrintInfo
            SheetName = "Sheet1"
            _rowCount = 500
            _columnCount = 26
            ActiveRowIndex = 0
            ActiveColumnIndex = 0
            Changed()
        End Sub

        Public Sub AddSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            Cells(row, column).RowSpan = rowCount
            Cells(row, column).ColumnSpan = columnCount
        End Sub

        Public Sub AddColumnHeaderSpanCell(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer)
            ColumnHeader.Cells(row, column).RowSpan = rowCount
            ColumnHeader.Cells(row, column).ColumnSpan = columnCount
        End Sub

        ''' <summary>Inserts count empty rows before row.</summary>
        Public Sub AddRows(row As Integer, count As Integer)
            ' Only the data cells shift in this stub: row settings in Rows (height, back color)
            ' and row-header cells keep their indices, unlike FarPoint Spread, where AddRows
            ' inserts whole rows and moves their settings and headers with them.
            Cells.MoveRows(row, count)
            _rowCount += count : Changed()
        End Sub

        ''' <summary>Removes count rows from row on; the rows below move up.</summary>
        Public Sub RemoveRows(row As Integer, count As Integer)
            ' As in AddRows, only data cells move in this stub; Rows settings and row-header cells
            ' stay where they were, unlike FarPoint Spread, where RemoveRows takes out whole rows.
            Cells.MoveRows(row + count, -count)
            _rowCount -= count : Changed()
        End Sub

        ''' <summary>Replaces the data cells by a text file: rows split on rowDelimiter (a CR before it is dropped),
        ''' cells on cellDelimiter; a trailing empty line makes no row.</summary>
        Public Sub LoadTextFile(fileName As String, flags As TextFileFlags, headers As Model.IncludeHeaders, rowDelimiter As String,
                                cellDelimiter As String, quote As String, encoding As System.Text.Encoding)
            ' flags and headers are ignored in this stub, so header rows are never read from the
            ' file and only data cells are filled, unlike FarPoint Spread, where the
            ' IncludeHeaders value chooses whether header text is loaded as well.
            Dim lines As New List(Of String)(File.ReadAllText(fileName, encoding).Split(New String() {If(rowDelimiter = "", vbCrLf, rowDelimiter)}, StringSplitOptions.None))
            If lines.Count > 0 AndAlso lines(lines.Count - 1).TrimEnd(ChrW(13)) = "" Then lines.RemoveAt(lines.Count - 1)
            Cells.Clear()
            Dim maxColumns As Integer = 0
            For r As Integer = 0 To lines.Count - 1
                Dim line As String = lines(r)
                If line.EndsWith(vbCr) Then line = line.Substring(0, line.Length - 1)
                Dim values() As String = line.Split(New String() {cellDelimiter}, StringSplitOptions.None)
                maxColumns = Math.Max(maxColumns, values.Length)
                For c As Integer = 0 To values.Length - 1
                    Dim v As String = values(c)
                    If quote <> "" AndAlso v.Length >= 2 * quote.Length AndAlso v.StartsWith(quote) AndAlso v.EndsWith(quote) Then v = v.Substring(quote.Length, v.Length - 2 * quote.Length)
                    Cells(r, c).Text = v
                Next
            Next
            _rowCount = lines.Count
            If lines.Count > 0 Then _columnCount = maxColumns ' an empty file keeps the columns (and their headers)
            Changed()
        End Sub

        ''' <summary>Writes the cells of a range to a text file, each row followed by rowDelimiter ("" = CR LF).</summary>
        Public Sub SaveTextFileRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, fileName As String,
                                     flags As TextFileFlags, headers As Model.IncludeHeaders, rowDelimiter As String,
                                     cellDelimiter As String, quote As String, encoding As System.Text.Encoding)
            ' flags and headers are ignored in this stub, so no header text is ever written and
            ' each cell gets quote on both sides, unlike FarPoint Spread, where the IncludeHeaders
            ' value chooses whether header rows and columns go into the file.
            Dim sb As New System.Text.StringBuilder
            For r As Integer = row To row + rowCount - 1
                For c As Integer = column To column + columnCount - 1
                    If c > column Then sb.Append(cellDelimiter)
                    Dim found As Cell = Cells.Find(r, c)
                    sb.Append(quote & If(found Is Nothing, "", found.Text) & quote)
                Next
                sb.Append(If(rowDelimiter = "", vbCrLf, rowDelimiter))
            Next
            File.WriteAllText(fileName, sb.ToString(), encoding)
        End Sub

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
