' Stand-in for the TeeChart charting library (namespaces Steema.TeeChart, .Styles, .Functions,
' .Tools), which this machine cannot have. It holds only what the chart screen calls: a chart
' control that plainly draws the series it is given (lines with circle pointers, histogram bars,
' colour bands, title, legend, axis labels), functions that compute their points from a source
' series, and the colour band, marks tip and series statistics tools.

Namespace Steema.TeeChart

    ''' <summary>
    ''' A chart control: draws its title (Text), colour bands, series, axes and legend.
    ''' </summary>
    Public Class TChart
        Inherits Control

        Public ReadOnly Property Aspect As New Aspect
        Public ReadOnly Property Panel As New ChartPanel
        Public ReadOnly Property Legend As New Legend
        Public ReadOnly Property Axes As New Axes
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property Chart As Global.Steema.TeeChart.Chart

        ' Where the last paint put each point (for MarksTip) and each legend item (for its check box).
        Friend ReadOnly Marks As New List(Of KeyValuePair(Of RectangleF, String))
        Private ReadOnly pvLegendItems As New List(Of KeyValuePair(Of Rectangle, Styles.Series))

        Public Sub New()
            Series = New SeriesCollection(Me)
            Chart = New Chart(Me)
            Size = New Size(300, 250)
            BackColor = Color.White
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            If Not Legend.CheckBoxes Then Exit Sub
            For Each item In pvLegendItems
                If item.Key.Contains(e.Location) Then
                    item.Value.Active = Not item.Value.Active
                    Invalidate()
                End If
            Next
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Marks.Clear()
            pvLegendItems.Clear()
            Using titleFont As New Font(Font.FontFamily, 10, FontStyle.Bold), textBrush As New SolidBrush(Color.Black), gridPen As New Pen(Color.Gainsboro)
                If Panel.Pen.Visible Then g.DrawRectangle(Pens.Gray, 0, 0, Width - 1, Height - 1)
                Dim top As Integer = 6
                If Text <> "" Then
                    Dim ts As SizeF = g.MeasureString(Text, titleFont)
                    g.DrawString(Text, titleFont, textBrush, (Width - ts.Width) / 2, top)
                    top += CInt(ts.Height) + 4
                End If

                ' The legend takes a strip on the right: one line per series, with a check box when asked.
                Dim legendWidth As Integer = 0
                ' The legend always lists one line per series, even when there is only one series;
                ' TeeChart's automatic legend style lists that series' points instead when the
                ' chart has a single series.
                If Legend.Visible AndAlso Series.Count > 0 Then
                    For Each s As Styles.Series In Series
                        legendWidth = Math.Max(legendWidth, CInt(g.MeasureString(s.Title, Font).Width) + 40)
                    Next
                    Dim y As Integer = top + 10
                    Dim x As Integer = Width - legendWidth - 6
                    For Each s As Styles.Series In Series
                        Dim box As New Rectangle(x, y + 2, 10, 10)
                        Dim lx As Integer = x
                        If Legend.CheckBoxes Then
                            g.DrawRectangle(Pens.Black, box)
                            If s.Active Then g.DrawLines(Pens.Black, {New Point(box.X + 2, box.Y + 5), New Point(box.X + 4, box.Y + 8), New Point(box.X + 8, box.Y + 2)})
                            lx += 14
                        End If
                        Using p As New Pen(s.Color, 3)
                            g.DrawLine(p, lx, y + 7, lx + 14, y + 7)
                        End Using
                        g.DrawString(s.Title, Font, textBrush, lx + 18, y)
                        pvLegendItems.Add(New KeyValuePair(Of Rectangle, Styles.Series)(New Rectangle(x, y, legendWidth, 16), s))
                        y += 18
                    Next
                    legendWidth += 10
                End If

                Dim plot As New Rectangle(50, top + 6, Math.Max(Width - 50 - 14 - legendWidth, 10), Math.Max(Height - top - 6 - 40, 10))

                ' Ranges from the active series' points; the left axis keeps its Minimum when AutomaticMinimum is off.
                Dim xMin As Double = Double.MaxValue, xMax As Double = Double.MinValue
                Dim yMin As Double = Double.MaxValue, yMax As Double = Double.MinValue
                Dim dates As Boolean = False
                Dim labels As Styles.Series = Nothing
                For Each s As Styles.Series In Series
                    If Not s.Active Then Continue For
                    If s.XValues.DateTime Then dates = True
                    If s.Labels.Exists(Function(t) t <> "") Then labels = s
                    Dim half As Double = If(TypeOf s Is Styles.Histogram, s.BarWidth / 2, 0)
                    For i As Integer = 0 To s.Count - 1
                        xMin = Math.Min(xMin, s.XValues(i) - half) : xMax = Math.Max(xMax, s.XValues(i) + half)
                        yMin = Math.Min(yMin, s.YValues(i)) : yMax = Math.Max(yMax, s.YValues(i))
                        If TypeOf s Is Styles.Histogram Then yMin = Math.Min(yMin, 0)
                    Next
                Next
                If xMin > xMax Then xMin = 0 : xMax = 1
                If yMin > yMax Then yMin = 0 : yMax = 1
                If Not Axes.Left.AutomaticMinimum Then yMin = Axes.Left.Minimum
                If yMax <= yMin Then yMax = yMin + 1
                If xMax <= xMin Then xMin -= 0.5 : xMax += 0.5
                Dim step_ As Double = NiceStep((yMax - yMin) / 6, Axes.Left.Increment)
                yMax = Math.Ceiling(yMax / step_) * step_
                If Axes.Left.AutomaticMinimum Then yMin = Math.Floor(yMin / step_) * step_
                Dim px As Func(Of Double, Single) = Function(v) CSng(plot.Left + (v - xMin) / (xMax - xMin) * plot.Width)
                Dim py As Func(Of Double, Single) = Function(v) CSng(plot.Bottom - (Math.Min(Math.Max(v, yMin), yMax) - yMin) / (yMax - yMin) * plot.Height)

                g.FillRectangle(Brushes.White, plot)
                DrawBands(g, plot, py, True)

                ' Left axis labels and grid lines.
                Dim tick As Double = yMin
                While tick <= yMax + step_ / 1000
                    Dim yy As Single = py(tick)
                    g.DrawLine(gridPen, plot.Left, yy, plot.Right, yy)
                    Dim lt As String = Format(tick, "0.##")
                    g.DrawString(lt, Font, textBrush, plot.Left - g.MeasureString(lt, Font).Width - 2, yy - 7)
                    tick += step_
                End While

                ' Bottom axis labels: the points' labels, or dates, or numbers.
                If labels IsNot Nothing Then
                    For i As Integer = 0 To labels.Count - 1
                        Dim lt As String = labels.Labels(i)
                        g.DrawString(lt, Font, textBrush, px(labels.XValues(i)) - g.MeasureString(lt, Font).Width / 2, plot.Bottom + 4)
                    Next
                Else
                    For i As Integer = 0 To 4
                        Dim xv As Double = xMin + (xMax - xMin) * i / 4
                        Dim lt As String
                        If dates Then
                            lt = Date.FromOADate(xv).ToString(If(xMax - xMin < 2, "MM-dd HH:mm", "yyyy-MM-dd"))
                        Else
                            lt = Format(xv, "0.##")
                        End If
                        Dim w As Single = g.MeasureString(lt, Font).Width
                        g.DrawString(lt, Font, textBrush, Math.Min(Math.Max(px(xv) - w / 2, 0), Width - w), plot.Bottom + 4)
                    Next
                End If
                g.DrawRectangle(Pens.Black, plot)

                g.SetClip(plot)
                For Each s As Styles.Series In Series
                    If s.Active AndAlso s.Count > 0 Then s.Draw(g, px, py, py(Math.Max(0, yMin)), Aspect.View3D, Marks)
                Next
                DrawBands(g, plot, py, False)
                g.ResetClip()
            End Using
        End Sub

        Private Sub DrawBands(ByVal g As Graphics, ByVal plot As Rectangle, ByVal py As Func(Of Double, Single), ByVal behind As Boolean)
            For Each t As Tools.Tool In Chart.Tools
                Dim band As Tools.ColorBand = TryCast(t, Tools.ColorBand)
                If band Is Nothing OrElse Not band.Active OrElse band.DrawBehind <> behind Then Continue For
                Dim y1 As Single = py(band.Start), y2 As Single = py(band.End)
                ' Alpha is held at 60 or more, so a Transparency above about 76 fades the band no
                ' further and 100 still shows it, unlike TeeChart, where 100 makes the band
                ' invisible.
                Dim alpha As Integer = CInt(255 * (100 - Math.Min(Math.Max(band.Transparency, 0), 100)) / 100)
                Using b As New SolidBrush(Color.FromArgb(Math.Max(alpha, 60), band.Color))
                    g.FillRectangle(b, plot.Left, Math.Min(y1, y2), plot.Width, Math.Abs(y2 - y1))
                End Using
            Next
        End Sub

        ' A step of 1, 2 or 5 times a power of ten near the wanted one, and not below the increment.
        Private Shared Function NiceStep(ByVal wanted As Double, ByVal increment As Double) As Double
            If wanted <= 0 Then wanted = 1
            Dim p As Double = Math.Pow(10, Math.Floor(Math.Log10(wanted)))
            Dim result As Double = p * 10
            For Each m As Double In {1, 2, 5, 10}
                If p * m >= wanted Then result = p * m : Exit For
            Next
            Return Math.Max(result, increment)
        End Function
    End Class

    ''' <summary>
    ''' The chart a tool belongs to.
    ''' </summary>
    Public Class Chart
        Friend ReadOnly Control As TChart
        Friend ReadOnly Tools As New List(Of Global.Steema.TeeChart.Tools.Tool)
        Friend Sub New(ByVal owner As TChart)
            Control = owner
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Styles.Series)
        Private ReadOnly pvChart As TChart
        Private Shared ReadOnly pvPalette() As Color = {Color.Red, Color.Green, Color.Blue, Color.DarkOrange, Color.Purple, Color.Teal, Color.Brown, Color.Magenta}
        Friend Sub New(ByVal chart As TChart)
            pvChart = chart
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Styles.Series)
            If item.Color.IsEmpty Then item.Color = pvPalette(Count Mod pvPalette.Length)
            item.Owner = pvChart
            MyBase.InsertItem(index, item)
            pvChart.Invalidate()
        End Sub
    End Class

    Public Class Aspect
        ''' <summary>
        ''' View3D starts False in this stub, while a TeeChart chart starts in 3D unless it is
        ''' turned off.
        ''' </summary>
        Public Property View3D As Boolean
    End Class

    Public Class ChartPen
        Public Property Visible As Boolean = True
        Public Property Width As Integer = 1
    End Class

    Public Class ChartPanel
        Public ReadOnly Property Pen As New ChartPen With {.Visible = False}
    End Class

    Public Class Legend
        Public Property Visible As Boolean = True
        Public Property CheckBoxes As Boolean
    End Class

    Public Class Axes
        Public ReadOnly Property Left As New Axis
    End Class

    Public Class Axis
        ''' <summary>
        ''' AutomaticMaximum is never read here and the axis has no Maximum, so OnPaint always
        ''' rounds the top up from the data; in TeeChart, turning it off keeps a fixed maximum.
        ''' </summary>
        Public Property AutomaticMaximum As Boolean = True
        Public Property AutomaticMinimum As Boolean = True
        Public Property Minimum As Double
        Public Property Increment As Double
    End Class

    ''' <summary>
    ''' A series' X or Y values.
    ''' </summary>
    Public Class ValueList
        Friend ReadOnly Values As New List(Of Double)
        Public Property DateTime As Boolean
        Public Property DataMember As String = ""
        Default Public ReadOnly Property Item(ByVal index As Integer) As Double
            Get
                Return Values(index)
            End Get
        End Property
    End Class

End Namespace

Namespace Steema.TeeChart.Styles

    Public Enum PointerStyles
        Rectangle
        Circle
    End Enum

    Public Class SeriesPointer
        Public Property Visible As Boolean
        Public Property Draw3D As Boolean
        Public Property Style As PointerStyles = PointerStyles.Rectangle
    End Class

    ''' <summary>
    ''' Points (X, Y, label, colour); a function with a data source computes them from that source.
    ''' </summary>
    Public MustInherit Class Series
        Public Property Title As String = ""
        Public Property Active As Boolean = True
        Friend Color As Color = Color.Empty
        Public ReadOnly Property XValues As New ValueList
        Public ReadOnly Property YValues As New ValueList
        Friend ReadOnly Labels As New List(Of String)
        Friend ReadOnly Colors As New List(Of Color)
        Friend Owner As TChart
        Private pvSource As Object
        Private pvFunction As Functions.SeriesFunction

        Public Property DataSource As Object
            Get
                Return pvSource
            End Get
            Set(ByVal value As Object)
                pvSource = value
                If pvFunction IsNot Nothing Then pvFunction.Recalculate()
            End Set
        End Property

        Public Property [Function] As Functions.SeriesFunction
            Get
                Return pvFunction
            End Get
            Set(ByVal value As Functions.SeriesFunction)
                pvFunction = value
                If value IsNot Nothing Then
                    value.Series = Me
                    If pvSource IsNot Nothing Then value.Recalculate()
                End If
            End Set
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return YValues.Values.Count
            End Get
        End Property

        Public Function Add(ByVal y As Double) As Integer
            Return AddXY(Count, y, "", Color.Empty)
        End Function

        Public Function Add(ByVal x As DateTime, ByVal y As Double) As Integer
            Return AddXY(x.ToOADate(), y, "", Color.Empty)
        End Function

        Public Function Add(ByVal y As Double, ByVal text As String, ByVal color As Color) As Integer
            Return AddXY(Count, y, text, color)
        End Function

        Friend Function AddXY(ByVal x As Double, ByVal y As Double, ByVal text As String, ByVal color As Color) As Integer
            XValues.Values.Add(x)
            YValues.Values.Add(y)
            Labels.Add(text)
            Colors.Add(color)
            If Owner IsNot Nothing Then Owner.Invalidate()
            Return Count - 1
        End Function

        Public Sub Clear()
            XValues.Values.Clear()
            YValues.Values.Clear()
            Labels.Clear()
            Colors.Clear()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        ' The narrowest gap between neighbouring X values (1 for a single point).
        Friend Function BarWidth() As Double
            Dim xs As New List(Of Double)(XValues.Values)
            xs.Sort()
            Dim w As Double = Double.MaxValue
            For i As Integer = 1 To xs.Count - 1
                If xs(i) > xs(i - 1) Then w = Math.Min(w, xs(i) - xs(i - 1))
            Next
            Return If(w = Double.MaxValue, 1, w)
        End Function

        Friend MustOverride Sub Draw(ByVal g As Graphics, ByVal px As Func(Of Double, Single), ByVal py As Func(Of Double, Single), ByVal zeroY As Single, ByVal view3D As Boolean, ByVal marks As List(Of KeyValuePair(Of RectangleF, String)))

        Friend Function MarkText(ByVal i As Integer) As String
            Dim t As String = Format(YValues(i), "0.##")
            If Labels(i) <> "" Then Return Labels(i) & ": " & t
            If XValues.DateTime Then Return Date.FromOADate(XValues(i)).ToString("yyyy-MM-dd HH:mm") & "  " & t
            Return t
        End Function
    End Class

    ''' <summary>
    ''' Points joined by a line, with circles or squares at the points when the pointer is visible.
    ''' </summary>
    Public Class Line
        Inherits Series
        Public ReadOnly Property Pointer As New SeriesPointer
        Public ReadOnly Property LinePen As New ChartPen

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal px As Func(Of Double, Single), ByVal py As Func(Of Double, Single), ByVal zeroY As Single, ByVal view3D As Boolean, ByVal marks As List(Of KeyValuePair(Of RectangleF, String)))
            ' Joined in X order, whatever order the points were added in.
            Dim order As List(Of Integer) = Enumerable.Range(0, Count).OrderBy(Function(i) XValues(i)).ToList()
            Dim pts(Count - 1) As PointF
            For i As Integer = 0 To Count - 1
                pts(i) = New PointF(px(XValues(order(i))), py(YValues(order(i))))
            Next
            If Count > 1 AndAlso LinePen.Visible Then
                If view3D Then
                    Using shadow As New Pen(Color.FromArgb(90, Color.Black), LinePen.Width)
                        g.DrawLines(shadow, Array.ConvertAll(pts, Function(p) New PointF(p.X + 4, p.Y - 4)))
                    End Using
                End If
                Using p As New Pen(Color, LinePen.Width) With {.LineJoin = Drawing2D.LineJoin.Round}
                    g.DrawLines(p, pts)
                End Using
            End If
            For i As Integer = 0 To Count - 1
                Dim r As New RectangleF(pts(i).X - 4, pts(i).Y - 4, 8, 8)
                If Pointer.Visible Then
                    Using b As New SolidBrush(Color)
                        If Pointer.Style = PointerStyles.Circle Then g.FillEllipse(b, r) : g.DrawEllipse(Pens.Black, r) Else g.FillRectangle(b, r)
                    End Using
                End If
                marks.Add(New KeyValuePair(Of RectangleF, String)(r, MarkText(order(i))))
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Bars with no gap between them, from zero up to each value.
    ''' </summary>
    Public Class Histogram
        Inherits Series

        Friend Overrides Sub Draw(ByVal g As Graphics, ByVal px As Func(Of Double, Single), ByVal py As Func(Of Double, Single), ByVal zeroY As Single, ByVal view3D As Boolean, ByVal marks As List(Of KeyValuePair(Of RectangleF, String)))
            Dim w As Double = BarWidth()
            For i As Integer = 0 To Count - 1
                Dim x1 As Single = px(XValues(i) - w / 2), x2 As Single = px(XValues(i) + w / 2)
                Dim y As Single = py(YValues(i))
                Dim r As New RectangleF(x1, Math.Min(y, zeroY), x2 - x1, Math.Abs(zeroY - y))
                Using b As New SolidBrush(If(Colors(i).IsEmpty, Color, Colors(i)))
                    If view3D Then g.FillRectangle(Brushes.DarkGray, r.X + 5, r.Y - 5, r.Width, r.Height)
                    g.FillRectangle(b, r)
                End Using
                g.DrawRectangle(Pens.Black, r.X, r.Y, r.Width, r.Height)
                marks.Add(New KeyValuePair(Of RectangleF, String)(r, MarkText(i)))
            Next
        End Sub
    End Class

End Namespace

Namespace Steema.TeeChart.Functions

    ''' <summary>
    ''' Computes its series' points from the Y values of the series' data source.
    ''' </summary>
    Public MustInherit Class SeriesFunction
        Friend Series As Styles.Series

        Public Sub Recalculate()
            If Series Is Nothing Then Exit Sub
            Series.Clear()
            Dim source As Styles.Series = TryCast(Series.DataSource, Styles.Series)
            If source Is Nothing OrElse source.Count = 0 Then Exit Sub
            Series.XValues.DateTime = source.XValues.DateTime
            Calculate(source, New List(Of Double)(source.XValues.Values), New List(Of Double)(source.YValues.Values))
        End Sub

        Protected MustOverride Sub Calculate(ByVal source As Styles.Series, ByVal xs As List(Of Double), ByVal ys As List(Of Double))

        ' One value drawn as a level line across the source's X range.
        Protected Sub AddLevel(ByVal xs As List(Of Double), ByVal y As Double)
            Series.AddXY(xs.Min(), y, "", Color.Empty)
            If xs.Max() > xs.Min() Then Series.AddXY(xs.Max(), y, "", Color.Empty)
        End Sub
    End Class

    Public Class Average
        Inherits SeriesFunction
        Protected Overrides Sub Calculate(ByVal source As Styles.Series, ByVal xs As List(Of Double), ByVal ys As List(Of Double))
            AddLevel(xs, ys.Average())
        End Sub
    End Class

    Public Class High
        Inherits SeriesFunction
        Protected Overrides Sub Calculate(ByVal source As Styles.Series, ByVal xs As List(Of Double), ByVal ys As List(Of Double))
            AddLevel(xs, ys.Max())
        End Sub
    End Class

    Public Class Low
        Inherits SeriesFunction
        Protected Overrides Sub Calculate(ByVal source As Styles.Series, ByVal xs As List(Of Double), ByVal ys As List(Of Double))
            AddLevel(xs, ys.Min())
        End Sub
    End Class

    ''' <summary>
    ''' An empty class that does not derive from SeriesFunction, so it computes nothing and cannot
    ''' be a series' Function, unlike TeeChart's median function, which yields the source values'
    ''' median.
    ''' </summary>
    Public Class MedianFunction
    End Class

    ''' <summary>
    ''' The least-squares straight line through the source points, drawn across their X range.
    ''' </summary>
    Public Class TrendFunction
        Inherits SeriesFunction
        Protected Overrides Sub Calculate(ByVal source As Styles.Series, ByVal xs As List(Of Double), ByVal ys As List(Of Double))
            Dim mx As Double = xs.Average(), my As Double = ys.Average()
            Dim sxy As Double = 0, sxx As Double = 0
            For i As Integer = 0 To xs.Count - 1
                sxy += (xs(i) - mx) * (ys(i) - my)
                sxx += (xs(i) - mx) ^ 2
            Next
            Dim slope As Double = If(sxx = 0, 0, sxy / sxx)
            Series.AddXY(xs.Min(), my + slope * (xs.Min() - mx), "", Color.Empty)
            If xs.Max() > xs.Min() Then Series.AddXY(xs.Max(), my + slope * (xs.Max() - mx), "", Color.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' Counts the source values in NumBins equal bins between their minimum and maximum; each point
    ''' is a bin's centre and count (or the running total when Cumulative).
    ''' </summary>
    Public Class HistogramFunction
        Inherits SeriesFunction
        Public Property Cumulative As Boolean
        ''' <summary>
        ''' A fixed count of 10 bins in this stub, where TeeChart's HistogramFunction exposes
        ''' NumBins as a property the caller can set.
        ''' </summary>
        Private Const NumBins As Integer = 10

        Protected Overrides Sub Calculate(ByVal source As Styles.Series, ByVal xs As List(Of Double), ByVal ys As List(Of Double))
            Series.XValues.DateTime = False
            Dim lo As Double = ys.Min(), hi As Double = ys.Max()
            Dim bins As Integer = If(hi > lo, NumBins, 1)
            Dim width As Double = If(hi > lo, (hi - lo) / bins, 1)
            Dim counts(bins - 1) As Integer
            For Each y As Double In ys
                counts(Math.Min(CInt(Math.Floor((y - lo) / width)), bins - 1)) += 1
            Next
            Dim total As Integer = 0
            For i As Integer = 0 To bins - 1
                total = If(Cumulative, total + counts(i), counts(i))
                Series.AddXY(lo + width * (i + 0.5), total, "", Color.Empty)
            Next
        End Sub
    End Class

End Namespace

Namespace Steema.TeeChart.Tools

    Public MustInherit Class Tool
        Public Property Active As Boolean = True
        Protected ReadOnly Owner As TChart
        Protected Sub New(ByVal chart As Chart)
            If chart Is Nothing Then Exit Sub
            Owner = chart.Control
            chart.Tools.Add(Me)
            Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' A shaded strip across the plot between two values of an axis.
    ''' </summary>
    Public Class ColorBand
        Inherits Tool
        ''' <summary>
        ''' Axis is stored but never read: DrawBands always places the band across the plot by the
        ''' left axis scale, whereas TeeChart draws a band set on a horizontal axis as a vertical
        ''' strip.
        ''' </summary>
        Public Property Axis As Axis
        Public Property Transparency As Integer
        Public Property Start As Double
        Public Property [End] As Double
        Public Property DrawBehind As Boolean = True
        Public Property Color As Color = Color.LightGray
        Public Sub New(ByVal chart As Chart)
            MyBase.New(chart)
        End Sub
    End Class

    ''' <summary>
    ''' Shows the value of the point under the mouse in a tip.
    ''' </summary>
    Public Class MarksTip
        Inherits Tool
        Private ReadOnly pvTip As New ToolTip
        Private pvShown As String = ""

        Public Property MouseDelay As Integer
            Get
                Return pvTip.InitialDelay
            End Get
            Set(ByVal value As Integer)
                pvTip.InitialDelay = value
            End Set
        End Property

        Public Sub New(ByVal chart As Chart)
            MyBase.New(chart)
            AddHandler Owner.MouseMove, AddressOf Chart_MouseMove
            AddHandler Owner.MouseLeave, Sub() pvTip.Hide(Owner)
            AddHandler Owner.ParentChanged, Sub() pvTip.Hide(Owner)
        End Sub

        Private Sub Chart_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
            Dim text As String = ""
            If Active Then
                For Each m In Owner.Marks
                    Dim r As RectangleF = m.Key
                    r.Inflate(3, 3)
                    If r.Contains(e.Location) Then text = m.Value
                Next
            End If
            If text = pvShown Then Exit Sub
            pvShown = text
            If text = "" Then pvTip.Hide(Owner) Else pvTip.Show(text, Owner, e.X + 12, e.Y + 12)
        End Sub
    End Class

    ''' <summary>
    ''' The series statistics tool; the chart screen only creates it.
    ''' </summary>
    Public Class SeriesStats
        Inherits Tool
        ''' <summary>
        ''' It passes no chart, so the tool joins no chart's tool list and computes no statistics,
        ''' unlike TeeChart's SeriesStats, which reports figures for the series it is given.
        ''' </summary>
        Public Sub New()
            MyBase.New(Nothing)
        End Sub
    End Class

End Namespace
