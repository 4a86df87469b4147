' Stand-in for the FarPoint Spread grid library: the FpSpread control, which paints its active sheet,
' scrolls it with the mouse wheel and raises CellClick.

Namespace FarPoint.Win.Spread

    Public Class CellClickEventArgs
        Inherits EventArgs
        Public Sub New(row As Integer, column As Integer, button As MouseButtons, columnHeader As Boolean, rowHeader As Boolean)
            Me.Row = row : Me.Column = column : Me.Button = button : Me.ColumnHeader = columnHeader : Me.RowHeader = rowHeader
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer
        Public ReadOnly Property Button As MouseButtons
        Public ReadOnly Property ColumnHeader As Boolean
        Public ReadOnly Property RowHeader As Boolean
    End Class

    ''' <summary>The sheets of an FpSpread.</summary>
    Public Class SheetViewCollection
        Inherits System.Collections.ObjectModel.Collection(Of SheetView)
        Private ReadOnly _owner As FpSpread
        Friend Sub New(owner As FpSpread)
            _owner = owner
        End Sub
        Public Sub AddRange(sheets() As SheetView)
            For Each s In sheets
                Add(s)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As SheetView)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
            _owner.Invalidate()
        End Sub
    End Class

    ''' <summary>The grid control.</summary>
    Public Class FpSpread
        Inherits Control
        Implements ISupportInitialize

        Private _borderStyle As BorderStyle = BorderStyle.Fixed3D
        Private _topRow As Integer

        Public Event CellClick As EventHandler(Of CellClickEventArgs)

        Private WithEvents _vScroll As New VScrollBar With {.Dock = DockStyle.Right, .Visible = False}

        Public Sub New()
            Sheets = New SheetViewCollection(Me)
            Controls.Add(_vScroll)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = SystemColors.Control
        End Sub

        Public ReadOnly Property Sheets As SheetViewCollection
        Public ReadOnly Property NamedStyles As New List(Of NamedStyle)
        Public Property Skin As SpreadSkin
        ''' <summary>
        ''' FocusRenderer is only stored, and this stub's painting never reads it. It always draws
        ''' the focus as a fixed black two-pixel rectangle, whereas Spread paints the active cell's
        ''' focus indicator with this renderer.
        ''' </summary>
        Public Property FocusRenderer As IFocusIndicatorRenderer
        ''' <summary>
        ''' These FpScrollBar settings are not applied to the vertical bar this stub shows, unlike
        ''' Spread, where they set up the control's scroll bars.
        ''' </summary>
        Public ReadOnly Property HorizontalScrollBar As New FpScrollBar
        Public ReadOnly Property VerticalScrollBar As New FpScrollBar
        ''' <summary>
        ''' This stub never reads HorizontalScrollBarPolicy and never shows a horizontal bar or
        ''' scrolls sideways; Spread shows a horizontal scroll bar according to this policy.
        ''' </summary>
        Public Property HorizontalScrollBarPolicy As ScrollBarPolicy
        Public Property VerticalScrollBarPolicy As ScrollBarPolicy

        Public Property BorderStyle As BorderStyle
            Get
                Return _borderStyle
            End Get
            Set(v As BorderStyle)
                _borderStyle = v : Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' This stub always returns the first sheet, and reading it with no sheets adds a new
        ''' SheetView, whereas in Spread the active sheet follows ActiveSheetIndex.
        ''' </summary>
        Public ReadOnly Property ActiveSheet As SheetView
            Get
                If Sheets.Count = 0 Then Sheets.Add(New SheetView)
                Return Sheets(0)
            End Get
        End Property

        ''' <summary>
        ''' The body is empty, so the arguments are ignored, whereas Spread makes the viewport at
        ''' these indices the active one.
        ''' </summary>
        Public Sub SetActiveViewport(level As Integer, row As Integer, column As Integer)
        End Sub

        ''' <summary>
        ''' This and EndInit have empty bodies, so nothing is held back between the two calls,
        ''' whereas Spread uses them, as ISupportInitialize intends, to bracket a batch of designer
        ''' property settings.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ' ---- layout: x of each column edge and y of each row edge, in pixels ----

        Private Function ColumnEdges(sheet As SheetView) As Single()
            Dim xs(sheet.ColumnCount) As Single
            xs(0) = If(sheet.RowHeader.Visible, HeaderWidth(sheet), 0)
            For c As Integer = 0 To sheet.ColumnCount - 1
                xs(c + 1) = xs(c) + sheet.Columns.Width(c)
            Next
            Return xs
        End Function

        Private Function RowEdges(sheet As SheetView) As Single()
            _topRow = Math.Max(0, Math.Min(_topRow, sheet.RowCount - 1))
            Dim ys(sheet.RowCount) As Single
            ys(0) = If(sheet.ColumnHeader.Visible, HeaderHeight(sheet), 0)
            For r As Integer = 0 To _topRow - 1
                ys(0) -= sheet.Rows.Height(r)
            Next
            For r As Integer = 0 To sheet.RowCount - 1
                ys(r + 1) = ys(r) + sheet.Rows.Height(r)
            Next
            Return ys
        End Function

        Private Shared Function HeaderWidth(sheet As SheetView) As Single
            Dim w As Single = 0
            For c As Integer = 0 To sheet.RowHeader.ColumnCount - 1
                w += sheet.RowHeader.Columns.Width(c)
            Next
            Return w
        End Function

        Private Shared Function HeaderHeight(sheet As SheetView) As Single
            Dim h As Single = 0
            For r As Integer = 0 To sheet.ColumnHeader.RowCount - 1
                h += sheet.ColumnHeader.Rows.Height(r)
            Next
            Return h
        End Function

        Private Shared Function Edges(count As Integer, start As Single, size As Func(Of Integer, Single)) As Single()
            Dim e(count) As Single
            e(0) = start
            For i As Integer = 0 To count - 1
                e(i + 1) = e(i) + size(i)
            Next
            Return e
        End Function

        ' ---- painting ----

        ' A style's setting, else its Parent named style's, else the skin style's, else fallback.
        Private Function Resolve(Of T)(style As NamedStyle, skinStyle As NamedStyle, getter As Func(Of NamedStyle, T), isSet As Func(Of T, Boolean), fallback As T) As T
            Dim s As NamedStyle = style
            Do While s IsNot Nothing
                If isSet(getter(s)) Then Return getter(s)
                Dim parentName As String = s.Parent
                s = If(parentName Is Nothing, Nothing, NamedStyles.FirstOrDefault(Function(n) n.Name = parentName))
            Loop
            If skinStyle IsNot Nothing AndAlso isSet(getter(skinStyle)) Then Return getter(skinStyle)
            Return fallback
        End Function

        ' The colours, font and alignments an area paints with.
        Private Function Look(style As NamedStyle, skinStyle As NamedStyle, back As Color, fore As Color) As NamedStyle
            Dim colorSet As Func(Of Color, Boolean) = Function(c) Not c.IsEmpty
            Return New NamedStyle With {
                .BackColor = Resolve(style, skinStyle, Function(n) n.BackColor, colorSet, back),
                .ForeColor = Resolve(style, skinStyle, Function(n) n.ForeColor, colorSet, fore),
                .Font = Resolve(style, skinStyle, Function(n) n.Font, Function(f) f IsNot Nothing, Font),
                .HorizontalAlignment = Resolve(style, skinStyle, Function(n) n.HorizontalAlignment, Function(a) a <> CellHorizontalAlignment.General, CellHorizontalAlignment.General),
                .VerticalAlignment = Resolve(style, skinStyle, Function(n) n.VerticalAlignment, Function(a) a <> CellVerticalAlignment.General, CellVerticalAlignment.General)}
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            If Sheets.Count = 0 Then Return
            Dim sheet As SheetView = ActiveSheet
            Dim xs() As Single = ColumnEdges(sheet)
            Dim ys() As Single = RowEdges(sheet)
            Dim top As Single = If(sheet.ColumnHeader.Visible, HeaderHeight(sheet), 0)
            Dim left As Single = If(sheet.RowHeader.Visible, HeaderWidth(sheet), 0)
            Dim right As Single = UpdateScrollBar(sheet, ys)
            Dim skin As SpreadSkin = If(Me.Skin, New SpreadSkin)
            Dim headerLook As NamedStyle = Look(sheet.ColumnHeader.DefaultStyle, skin.ColumnHeaderDefaultStyle, SystemColors.Control, SystemColors.ControlText)
            Dim rowHeaderLook As NamedStyle = Look(sheet.RowHeader.DefaultStyle, skin.RowHeaderDefaultStyle, SystemColors.Control, SystemColors.ControlText)
            Dim dataLook As NamedStyle = Look(sheet.DefaultStyle, skin.DefaultStyle, SystemColors.Window, SystemColors.WindowText)
            Dim cornerLook As NamedStyle = Look(sheet.SheetCornerStyle, skin.CornerDefaultStyle, headerLook.BackColor, headerLook.ForeColor)

            ' data area
            g.SetClip(New RectangleF(left, top, right - left, Height - top))
            PaintArea(g, sheet, sheet.Cells, sheet.RowCount, sheet.ColumnCount, xs, ys, False, dataLook, Color.LightGray,
                      Function(r, c) "")
            If sheet.ActiveRowIndex >= 0 AndAlso sheet.ActiveRowIndex < sheet.RowCount AndAlso sheet.ActiveColumnIndex >= 0 AndAlso sheet.ActiveColumnIndex < sheet.ColumnCount AndAlso Focused Then
                Using p As New Pen(Color.Black, 2)
                    g.DrawRectangle(p, xs(sheet.ActiveColumnIndex) + 1, ys(sheet.ActiveRowIndex) + 1, xs(sheet.ActiveColumnIndex + 1) - xs(sheet.ActiveColumnIndex) - 2, ys(sheet.ActiveRowIndex + 1) - ys(sheet.ActiveRowIndex) - 2)
                End Using
            End If
            ' column header
            If sheet.ColumnHeader.Visible Then
                g.SetClip(New RectangleF(left, 0, right - left, top))
                Dim hys() As Single = Edges(sheet.ColumnHeader.RowCount, 0, Function(r) sheet.ColumnHeader.Rows.Height(r))
                Dim lastRow As Integer = sheet.ColumnHeader.RowCount - 1
                PaintArea(g, sheet, sheet.ColumnHeader.Cells, sheet.ColumnHeader.RowCount, sheet.ColumnCount, xs, hys, True, headerLook, Color.DarkGray,
                          Function(r, c) If(r = lastRow, ColumnLetters(c), ""))
            End If
            ' row header
            If sheet.RowHeader.Visible Then
                g.SetClip(New RectangleF(0, top, left, Height - top))
                Dim hxs() As Single = Edges(sheet.RowHeader.ColumnCount, 0, Function(c) sheet.RowHeader.Columns.Width(c))
                Dim lastColumn As Integer = sheet.RowHeader.ColumnCount - 1
                PaintArea(g, sheet, sheet.RowHeader.Cells, sheet.RowCount, sheet.RowHeader.ColumnCount, hxs, ys, True, rowHeaderLook, Color.DarkGray,
                          Function(r, c) If(c = lastColumn, CStr(r + 1), ""))
            End If
            g.ResetClip()
            If left > 0 AndAlso top > 0 Then
                Using b As New SolidBrush(cornerLook.BackColor)
                    g.FillRectangle(b, 0, 0, left, top)
                End Using
                g.DrawRectangle(Pens.DarkGray, 0, 0, left - 1, top - 1)
            End If
            Select Case _borderStyle
                Case BorderStyle.FixedSingle : ControlPaint.DrawBorder(g, ClientRectangle, Color.Black, ButtonBorderStyle.Solid)
                Case BorderStyle.Fixed3D : ControlPaint.DrawBorder3D(g, ClientRectangle, Border3DStyle.Sunken)
            End Select
        End Sub

        Private Shared Function ColumnLetters(c As Integer) As String
            Dim s As String = ""
            c += 1
            Do While c > 0
                s = ChrW(AscW("A"c) + (c - 1) Mod 26) & s
                c = (c - 1) \ 26
            Loop
            Return s
        End Function

        ' Paints one area's cells; spans cover the cells they join, autoText gives a header's default label.
        Private Sub PaintArea(g As Graphics, sheet As SheetView, cells As Cells, rowCount As Integer, columnCount As Integer,
                              xs() As Single, ys() As Single, isHeader As Boolean, look As NamedStyle, grid As Color,
                              autoText As Func(Of Integer, Integer, String))
            Dim covered As New HashSet(Of Long)
            For r As Integer = 0 To rowCount - 1
                For c As Integer = 0 To columnCount - 1
                    Dim cell As Cell = cells.Find(r, c)
                    If cell Is Nothing OrElse (cell.RowSpan = 1 AndAlso cell.ColumnSpan = 1) Then Continue For
                    For rr As Integer = r To Math.Min(rowCount, r + cell.RowSpan) - 1
                        For cc As Integer = c To Math.Min(columnCount, c + cell.ColumnSpan) - 1
                            If rr <> r OrElse cc <> c Then covered.Add(CLng(rr) << 32 Or cc)
                        Next
                    Next
                Next
            Next
            Dim clip As RectangleF = g.ClipBounds
            For r As Integer = 0 To rowCount - 1
                If ys(r) > clip.Bottom Then Exit For
                For c As Integer = 0 To columnCount - 1
                    If xs(c) > clip.Right Then Exit For
                    If covered.Contains(CLng(r) << 32 Or c) Then Continue For
                    Dim cell As Cell = cells.Find(r, c)
                    Dim r2 As Integer = Math.Min(rowCount, r + If(cell Is Nothing, 1, cell.RowSpan))
                    Dim c2 As Integer = Math.Min(columnCount, c + If(cell Is Nothing, 1, cell.ColumnSpan))
                    Dim rect As New RectangleF(xs(c), ys(r), xs(c2) - xs(c), ys(r2) - ys(r))
                    If rect.Bottom < clip.Top OrElse rect.Right < clip.Left OrElse rect.Width <= 0 OrElse rect.Height <= 0 Then Continue For
                    Dim row As Row = If(isHeader, Nothing, sheet.Rows.Find(r))
                    Dim column As Column = If(isHeader, Nothing, sheet.Columns.Find(c))
                    Dim cellBack As Color = look.BackColor
                    If column IsNot Nothing AndAlso Not column.BackColor.IsEmpty Then cellBack = column.BackColor
                    If row IsNot Nothing AndAlso Not row.BackColor.IsEmpty Then cellBack = row.BackColor
                    If cell IsNot Nothing AndAlso Not cell.BackColor.IsEmpty Then cellBack = cell.BackColor
                    Using b As New SolidBrush(cellBack)
                        g.FillRectangle(b, rect)
                    End Using
                    Using p As New Pen(grid)
                        g.DrawLine(p, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
                        g.DrawLine(p, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
                    End Using
                    Dim text As String = If(cell Is Nothing, "", cell.Text)
                    If text = "" Then text = autoText(r, c)
                    If text = "" Then Continue For
                    Dim h As CellHorizontalAlignment = If(cell Is Nothing, CellHorizontalAlignment.General, cell.HorizontalAlignment)
                    If h = CellHorizontalAlignment.General AndAlso column IsNot Nothing Then h = column.HorizontalAlignment
                    If h = CellHorizontalAlignment.General Then h = look.HorizontalAlignment
                    If h = CellHorizontalAlignment.General Then h = If(isHeader, CellHorizontalAlignment.Center, If(IsNumeric(text), CellHorizontalAlignment.Right, CellHorizontalAlignment.Left))
                    Dim v As CellVerticalAlignment = If(cell Is Nothing, CellVerticalAlignment.General, cell.VerticalAlignment)
                    If v = CellVerticalAlignment.General AndAlso row IsNot Nothing Then v = row.VerticalAlignment
                    If v = CellVerticalAlignment.General Then v = look.VerticalAlignment
                    Dim cellFore As Color = If(cell Is Nothing OrElse cell.ForeColor.IsEmpty, look.ForeColor, cell.ForeColor)
                    Using sf As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter}
                        If Not isHeader Then sf.FormatFlags = StringFormatFlags.NoWrap
                        sf.Alignment = If(h = CellHorizontalAlignment.Left, StringAlignment.Near, If(h = CellHorizontalAlignment.Right, StringAlignment.Far, StringAlignment.Center))
                        sf.LineAlignment = If(v = CellVerticalAlignment.Top, StringAlignment.Near, If(v = CellVerticalAlignment.Bottom, StringAlignment.Far, StringAlignment.Center))
                        Using b As New SolidBrush(cellFore)
                            g.DrawString(text, If(cell Is Nothing OrElse cell.Font Is Nothing, look.Font, cell.Font), b, RectangleF.Inflate(rect, -2, -1), sf)
                        End Using
                    End Using
                Next
            Next
        End Sub

        ' Shows the vertical scroll bar when the rows pass the bottom (unless the policy is Never); returns the data area's right edge.
        Private Function UpdateScrollBar(sheet As SheetView, ys() As Single) As Single
            Dim rowsHeight As Single = ys(sheet.RowCount) - ys(_topRow)
            Dim need As Boolean = VerticalScrollBarPolicy = ScrollBarPolicy.Always OrElse
                (VerticalScrollBarPolicy = ScrollBarPolicy.AsNeeded AndAlso (_topRow > 0 OrElse ys(0) + rowsHeight > ClientSize.Height))
            If _vScroll.Visible <> need Then _vScroll.Visible = need
            If need Then
                _vScroll.Maximum = Math.Max(0, sheet.RowCount - 1)
                _vScroll.LargeChange = Math.Max(1, CInt((ClientSize.Height - If(sheet.ColumnHeader.Visible, HeaderHeight(sheet), 0)) / sheet.Rows.Default.Height))
                _vScroll.Value = Math.Min(_topRow, _vScroll.Maximum)
            End If
            Return ClientSize.Width - If(need, _vScroll.Width, 0)
        End Function

        Private Sub _vScroll_Scroll(sender As Object, e As ScrollEventArgs) Handles _vScroll.Scroll
            _topRow = e.NewValue
            Invalidate()
        End Sub

        ' ---- mouse ----

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Sheets.Count = 0 Then Return
            _topRow = Math.Max(0, Math.Min(ActiveSheet.RowCount - 1, _topRow - Math.Sign(e.Delta) * 3))
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If Sheets.Count = 0 Then Return
            Dim sheet As SheetView = ActiveSheet
            Dim xs() As Single = ColumnEdges(sheet)
            Dim ys() As Single = RowEdges(sheet)
            Dim inColumnHeader As Boolean = sheet.ColumnHeader.Visible AndAlso e.Y < HeaderHeight(sheet)
            Dim inRowHeader As Boolean = e.X < xs(0)
            Dim column As Integer = If(inRowHeader, Find(Edges(sheet.RowHeader.ColumnCount, 0, Function(c) sheet.RowHeader.Columns.Width(c)), e.X), Find(xs, e.X))
            Dim row As Integer = If(inColumnHeader, Find(Edges(sheet.ColumnHeader.RowCount, 0, Function(r) sheet.ColumnHeader.Rows.Height(r)), e.Y), Find(ys, e.Y))
            If row < 0 OrElse column < 0 OrElse (inColumnHeader AndAlso inRowHeader) Then Return
            Anchor(If(inColumnHeader, sheet.ColumnHeader.Cells, If(inRowHeader, sheet.RowHeader.Cells, sheet.Cells)), row, column)
            If Not inColumnHeader AndAlso Not inRowHeader Then
                sheet.ActiveRowIndex = row
                sheet.ActiveColumnIndex = column
            End If
            RaiseEvent CellClick(Me, New CellClickEventArgs(row, column, e.Button, inColumnHeader, inRowHeader))
        End Sub

        ' Moves row and column to the first cell of a span that covers them.
        Private Shared Sub Anchor(cells As Cells, ByRef row As Integer, ByRef column As Integer)
            For r As Integer = row To 0 Step -1
                For c As Integer = column To 0 Step -1
                    Dim cell As Cell = cells.Find(r, c)
                    If cell IsNot Nothing AndAlso r + cell.RowSpan > row AndAlso c + cell.ColumnSpan > column AndAlso (r <> row OrElse c <> column) Then
                        row = r : column = c : Return
                    End If
                Next
            Next
        End Sub

        Private Shared Function Find(edges() As Single, p As Single) As Integer
            For i As Integer = 0 To edges.Length - 2
                If p >= edges(i) AndAlso p < edges(i + 1) Then Return i
            Next
            Return -1
        End Function
    End Class
End Namespace
