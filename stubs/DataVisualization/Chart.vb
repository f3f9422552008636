' Stands in for the Chart control of the framework's chart control
' (System.Windows.Forms.DataVisualization.Charting). Mono's build of that assembly throws
' NotImplementedException as soon as a chart area, series or legend is added, and no package serves
' the framework's chart for net48, so the programs reference this one instead. Written from the
' parts' designers and code: a plain renderer that draws the titles, the legends, each chart area's
' grid, axes, labels and series (lines, points, columns, doughnuts), the annotations, and a scroll
' bar along a zoomed axis; a click on that bar scrolls the view and raises AxisScrollBarClicked and
' AxisViewChanged.
Public Class Chart
    Inherits Control
    Implements ISupportInitialize

    Private Shared ReadOnly Palette As Color() = {Color.RoyalBlue, Color.OrangeRed, Color.ForestGreen, Color.Gold,
        Color.MediumPurple, Color.DarkCyan, Color.Sienna, Color.HotPink}

    ''' <summary>
    ''' Where the last paint put each chart area's plot and each scroll bar, for the annotations and
    ''' for clicks.
    ''' </summary>
    Private ReadOnly mPlots As New Dictionary(Of ChartArea, RectangleF)
    Private ReadOnly mScrollBars As New List(Of KeyValuePair(Of Axis, RectangleF))

    Public ReadOnly Property ChartAreas As ChartNamedCollection(Of ChartArea)
    Public ReadOnly Property Series As ChartNamedCollection(Of Series)
    Public ReadOnly Property Legends As ChartNamedCollection(Of Legend)
    Public ReadOnly Property Titles As ChartNamedCollection(Of Title)
    Public ReadOnly Property Annotations As ChartNamedCollection(Of Annotation)

    Public Event AxisViewChanged As EventHandler(Of ViewEventArgs)
    Public Event AxisScrollBarClicked As EventHandler(Of ScrollBarEventArgs)

    Public Sub New()
        ChartAreas = New ChartNamedCollection(Of ChartArea)(Me)
        Series = New ChartNamedCollection(Of Series)(Me)
        Legends = New ChartNamedCollection(Of Legend)(Me)
        Titles = New ChartNamedCollection(Of Title)(Me)
        Annotations = New ChartNamedCollection(Of Annotation)(Me)
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer _
                 Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        BackColor = Color.White
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        Invalidate()
    End Sub

    ''' <summary>
    ''' The chart area a series names, or the first one.
    ''' </summary>
    Friend Function AreaOf(ByVal s As Series) As ChartArea
        For Each area As ChartArea In ChartAreas
            If area.Name = s.ChartArea Then Return area
        Next
        Return If(ChartAreas.Count > 0, ChartAreas(0), Nothing)
    End Function

    Private Function SeriesColor(ByVal s As Series) As Color
        Return If(s.Color.IsEmpty, Palette(Series.IndexOf(s) Mod Palette.Length), s.Color)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias
        mPlots.Clear()
        mScrollBars.Clear()
        Dim r As RectangleF = ClientRectangle
        r.Inflate(-3, -3)
        For Each t As Title In Titles
            Dim h As Single = g.MeasureString(t.Text, t.Font, CInt(r.Width)).Height
            Using brush As New SolidBrush(t.ForeColor), format As New StringFormat With {.Alignment = StringAlignment.Center}
                g.DrawString(t.Text, t.Font, brush, New RectangleF(r.X, r.Y, r.Width, h), format)
            End Using
            r.Y += h
            r.Height -= h
        Next
        For Each lg As Legend In Legends
            If lg.DockedToChartArea = "" Then r = DrawLegend(g, lg, r)
        Next
        Dim shown As List(Of ChartArea) = New List(Of ChartArea)(ChartAreas).FindAll(Function(a) a.Visible)
        Dim cols As Integer = CInt(Math.Ceiling(Math.Sqrt(shown.Count)))
        For i As Integer = 0 To shown.Count - 1
            Dim a As ChartArea = shown(i)
            Dim ar As RectangleF
            If a.Position.Auto Then
                Dim rows As Integer = CInt(Math.Ceiling(shown.Count / cols))
                ar = New RectangleF(r.X + (i Mod cols) * r.Width / cols, r.Y + (i \ cols) * r.Height / rows, r.Width / cols, r.Height / rows)
            Else
                ar = New RectangleF(a.Position.X * Width / 100, a.Position.Y * Height / 100, a.Position.Width * Width / 100, a.Position.Height * Height / 100)
            End If
            DrawArea(g, a, ar)
        Next
        For Each an As Annotation In Annotations
            Dim area As ChartArea = shown.Find(Function(a) a.Name = an.AreaName())
            If area Is Nothing AndAlso shown.Count > 0 Then area = shown(0)
            If an.Visible AndAlso area IsNot Nothing AndAlso mPlots.ContainsKey(area) AndAlso Not Double.IsNaN(an.X) Then
                Dim plot As RectangleF = mPlots(area)
                If an.ClipToChartArea <> "" Then g.SetClip(plot)
                an.Draw(g, area.AxisX.ToPixel(an.X, plot), plot, Height)
                g.ResetClip()
            End If
        Next
    End Sub

    Private Sub DrawArea(ByVal g As Graphics, ByVal a As ChartArea, ByVal ar As RectangleF)
        For Each lg As Legend In Legends
            If lg.DockedToChartArea = a.Name Then ar = DrawLegend(g, lg, ar)
        Next
        Dim mine As List(Of Series) = a.SeriesIn()
        Dim doughnuts As List(Of Series) = mine.FindAll(Function(s) s.ChartType = SeriesChartType.Doughnut)
        For i As Integer = 0 To doughnuts.Count - 1
            DrawDoughnut(g, doughnuts(i), New RectangleF(ar.X + i * ar.Width / doughnuts.Count, ar.Y, ar.Width / doughnuts.Count, ar.Height))
        Next
        If doughnuts.Count > 0 Then Return

        ' Room for the labels and titles of the axes drawn.
        Dim margin() As Single = {6, 8, 10, 6} ' left, top, right, bottom
        For Each ax As Axis In a.Axes
            If ax.IsShown() Then
                Dim titleHeight As Single = If(ax.Title = "", 0, ax.TitleFont.Height)
                Dim room As Single = ax.LabelStyle.Font.Height
                If Not ax.IsX Then room = ax.Marks(0, DateTimeIntervalType.Auto).ConvertAll(Function(v) g.MeasureString(ax.LabelText(v), ax.LabelStyle.Font).Width).DefaultIfEmpty().Max()
                margin(If(ax.Kind = Axis.KindY, 0, If(ax.Kind = Axis.KindX2, 1, If(ax.Kind = Axis.KindY2, 2, 3)))) = room + titleHeight + 8
            End If
        Next
        If a.AxisX.IsShown() Then
            ' Half the widest X label fits beside the plot at either end.
            Dim half As Single = a.AxisX.Marks(0, DateTimeIntervalType.Auto).ConvertAll(Function(v) g.MeasureString(a.AxisX.LabelText(v), a.AxisX.LabelStyle.Font).Width / 2).DefaultIfEmpty().Max()
            margin(0) = Math.Max(margin(0), half)
            margin(2) = Math.Max(margin(2), half)
        End If
        Dim plot As New RectangleF(ar.X + margin(0), ar.Y + margin(1), ar.Width - margin(0) - margin(2), ar.Height - margin(1) - margin(3))
        If plot.Width < 2 OrElse plot.Height < 2 Then Return
        mPlots(a) = plot
        If a.BackColor.A > 0 Then
            Using brush As New SolidBrush(a.BackColor)
                g.FillRectangle(brush, plot)
            End Using
        End If

        For Each ax As Axis In a.Axes
            If ax.IsShown() Then DrawAxis(g, ax, plot)
        Next
        g.SetClip(plot)
        Dim columns As List(Of Series) = mine.FindAll(Function(s) s.ChartType = SeriesChartType.Column)
        For Each s As Series In mine
            DrawSeries(g, a, s, plot, columns.IndexOf(s), columns.Count)
        Next
        g.ResetClip()
        For Each ax As Axis In a.Axes
            If ax.IsShown() AndAlso ax.ScaleView.IsZoomed AndAlso ax.ScrollBar.Enabled AndAlso ax.ScrollBar.Size > 0 Then DrawScrollBar(g, ax, plot)
        Next
    End Sub

    Private Sub DrawAxis(ByVal g As Graphics, ByVal ax As Axis, ByVal plot As RectangleF)
        ' The edge of the plot the axis runs along, and the direction outward from it.
        Dim edge As Single = If(ax.Kind = Axis.KindX, plot.Bottom, If(ax.Kind = Axis.KindX2, plot.Top, If(ax.Kind = Axis.KindY, plot.Left, plot.Right)))
        Dim outward As Single = If(ax.Kind = Axis.KindX OrElse ax.Kind = Axis.KindY2, 1, -1)
        Dim lineAt = Sub(pen As Pen, v As Single, fromEdge As Single, toEdge As Single)
                         If ax.IsX Then g.DrawLine(pen, v, fromEdge, v, toEdge) Else g.DrawLine(pen, fromEdge, v, toEdge, v)
                     End Sub
        If ax.MajorGrid.Enabled Then
            Using pen As New Pen(ax.MajorGrid.LineColor)
                For Each v As Double In ax.Marks(ax.MajorGrid.Interval, ax.MajorGrid.IntervalType)
                    lineAt(pen, ax.ToPixel(v, plot), If(ax.IsX, plot.Top, plot.Left), If(ax.IsX, plot.Bottom, plot.Right))
                Next
            End Using
        End If
        Using pen As New Pen(ax.LineColor)
            If ax.IsX Then g.DrawLine(pen, plot.Left, edge, plot.Right, edge) Else g.DrawLine(pen, edge, plot.Top, edge, plot.Bottom)
        End Using
        If ax.MajorTickMark.Enabled Then
            Using pen As New Pen(ax.MajorTickMark.LineColor)
                For Each v As Double In ax.Marks(ax.MajorTickMark.Interval, ax.MajorTickMark.IntervalType)
                    lineAt(pen, ax.ToPixel(v, plot), edge, edge + 4 * outward)
                Next
            End Using
        End If
        Dim far As Single = 0
        Using brush As New SolidBrush(ax.LabelStyle.ForeColor)
            For Each v As Double In ax.Marks(0, DateTimeIntervalType.Auto)
                Dim text As String = ax.LabelText(v)
                Dim size As SizeF = g.MeasureString(text, ax.LabelStyle.Font)
                Dim p As Single = ax.ToPixel(v, plot)
                If ax.IsX Then
                    g.DrawString(text, ax.LabelStyle.Font, brush, p - size.Width / 2, If(outward > 0, edge + 5, edge - 5 - size.Height))
                    far = Math.Max(far, size.Height)
                Else
                    g.DrawString(text, ax.LabelStyle.Font, brush, If(outward > 0, edge + 5, edge - 5 - size.Width), p - size.Height / 2)
                    far = Math.Max(far, size.Width)
                End If
            Next
        End Using
        If ax.Title <> "" Then
            Dim size As SizeF = g.MeasureString(ax.Title, ax.TitleFont)
            Dim state As GraphicsState = g.Save()
            Dim at As Single = edge + outward * (far + 6 + size.Height / 2)
            If ax.IsX Then
                g.TranslateTransform((plot.Left + plot.Right) / 2, at)
            Else
                g.TranslateTransform(at, (plot.Top + plot.Bottom) / 2)
                g.RotateTransform(-90)
            End If
            Using brush As New SolidBrush(ax.TitleForeColor)
                g.DrawString(ax.Title, ax.TitleFont, brush, -size.Width / 2, -size.Height / 2)
            End Using
            g.Restore(state)
        End If
    End Sub

    ''' <summary>
    ''' Draws a series against the area's X axis and its Y or Y2 axis. Column series share each X
    ''' position side by side (slot of slots).
    ''' </summary>
    Private Sub DrawSeries(ByVal g As Graphics, ByVal a As ChartArea, ByVal s As Series, ByVal plot As RectangleF, ByVal slot As Integer, ByVal slots As Integer)
        Dim xa As Axis = a.AxisX
        Dim ya As Axis = If(s.YAxisType = AxisType.Secondary, a.AxisY2, a.AxisY)
        Dim x As Double() = s.XValues()
        Dim pts As New List(Of PointF)
        For i As Integer = 0 To s.Points.Count - 1
            If s.Points(i).YValues.Length > 0 Then pts.Add(New PointF(xa.ToPixel(x(i), plot), ya.ToPixel(s.Points(i).YValues(0), plot)))
        Next
        Dim color As Color = SeriesColor(s)
        If s.ChartType = SeriesChartType.Column Then
            Dim unit As Single = If(pts.Count > 1, Math.Abs(pts(pts.Count - 1).X - pts(0).X) / (pts.Count - 1), xa.ToPixel(1, plot) - xa.ToPixel(0, plot))
            Dim barWidth As Single = Math.Abs(unit) * 0.8! / slots
            Dim lo As Double = ya.ScaleView.ViewMinimum
            Dim baseline As Single = ya.ToPixel(Math.Max(lo, Math.Min(ya.ScaleView.ViewMaximum, 0)), plot)
            Using brush As New SolidBrush(color)
                For Each p As PointF In pts
                    g.FillRectangle(brush, p.X - barWidth * slots / 2 + slot * barWidth, Math.Min(p.Y, baseline), barWidth, Math.Abs(baseline - p.Y))
                Next
            End Using
            Return
        End If
        If s.ChartType <> SeriesChartType.Point AndAlso pts.Count > 1 Then
            Using pen As New Pen(color, s.BorderWidth)
                If s.BorderDashStyle = ChartDashStyle.Dot Then pen.DashStyle = DashStyle.Dot
                g.DrawLines(pen, pts.ToArray())
            End Using
        End If
        If s.MarkerStyle <> MarkerStyle.None OrElse s.ChartType = SeriesChartType.Point Then
            Dim size As Single = s.MarkerSize
            Using brush As New SolidBrush(If(s.MarkerColor.IsEmpty, color, s.MarkerColor)), pen As New Pen(If(s.MarkerBorderColor.IsEmpty, color, s.MarkerBorderColor))
                For Each p As PointF In pts
                    If s.MarkerStyle = MarkerStyle.Square Then
                        g.FillRectangle(brush, p.X - size / 2, p.Y - size / 2, size, size)
                        g.DrawRectangle(pen, p.X - size / 2, p.Y - size / 2, size, size)
                    Else
                        g.FillEllipse(brush, p.X - size / 2, p.Y - size / 2, size, size)
                        g.DrawEllipse(pen, p.X - size / 2, p.Y - size / 2, size, size)
                    End If
                Next
            End Using
        End If
    End Sub

    ''' <summary>
    ''' A ring of the points' Y values from the top clockwise, each point in its palette colour.
    ''' </summary>
    Private Sub DrawDoughnut(ByVal g As Graphics, ByVal s As Series, ByVal r As RectangleF)
        Dim total As Double = 0
        For Each p As DataPoint In s.Points
            total += Math.Max(0, p.YValues(0))
        Next
        Dim d As Single = Math.Min(r.Width, r.Height) * 0.9!
        If total <= 0 OrElse d < 4 Then Return
        Dim outer As New RectangleF(r.X + (r.Width - d) / 2, r.Y + (r.Height - d) / 2, d, d)
        Dim inner As RectangleF = outer
        inner.Inflate(-d / 4, -d / 4)
        Dim start As Single = -90
        For i As Integer = 0 To s.Points.Count - 1
            Dim sweep As Single = CSng(360 * Math.Max(0, s.Points(i).YValues(0)) / total)
            If sweep > 0 Then
                Using path As New GraphicsPath, brush As New SolidBrush(Palette(i Mod Palette.Length))
                    path.AddArc(outer, start, sweep)
                    path.AddArc(inner, start + sweep, -sweep)
                    path.CloseFigure()
                    g.FillPath(brush, path)
                End Using
            End If
            start += sweep
        Next
    End Sub

    ''' <summary>
    ''' The legend's lines: each enabled series that names it (or, for the first legend, names
    ''' none), or each point of a doughnut, with its colour.
    ''' </summary>
    Private Function LegendEntries(ByVal lg As Legend) As List(Of KeyValuePair(Of String, Color))
        Dim entries As New List(Of KeyValuePair(Of String, Color))
        For Each s As Series In Series
            Dim area As ChartArea = AreaOf(s)
            If s.Enabled AndAlso (s.Legend = lg.Name OrElse (s.Legend = "" AndAlso Legends.IndexOf(lg) = 0)) AndAlso (area Is Nothing OrElse area.Visible) Then
                If s.ChartType = SeriesChartType.Doughnut Then
                    For i As Integer = 0 To s.Points.Count - 1
                        Dim p As DataPoint = s.Points(i)
                        Dim text As String = System.Text.RegularExpressions.Regex.Replace(p.LegendText, "#VAL(\{([^}]*)\})?", Function(m) p.YValues(0).ToString(m.Groups(2).Value))
                        entries.Add(New KeyValuePair(Of String, Color)(text, Palette(i Mod Palette.Length)))
                    Next
                Else
                    entries.Add(New KeyValuePair(Of String, Color)(If(s.LegendText = "", s.Name, s.LegendText), SeriesColor(s)))
                End If
            End If
        Next
        Return entries
    End Function

    ''' <summary>
    ''' Draws the legend on its Docking side of r, placed along that side by its Alignment, and
    ''' returns what is left of r.
    ''' </summary>
    Private Function DrawLegend(ByVal g As Graphics, ByVal lg As Legend, ByVal r As RectangleF) As RectangleF
        Dim entries As List(Of KeyValuePair(Of String, Color)) = LegendEntries(lg)
        If entries.Count = 0 AndAlso lg.Title = "" Then Return r
        Dim mark As Single = lg.Font.Height * 0.8!
        Dim widths As List(Of Single) = entries.ConvertAll(Function(en) mark + 4 + g.MeasureString(en.Key, lg.Font).Width + 6)
        Dim titleSize As SizeF = If(lg.Title = "", SizeF.Empty, g.MeasureString(lg.Title, lg.TitleFont))
        Dim across As Boolean = lg.Docking = Docking.Top OrElse lg.Docking = Docking.Bottom
        Dim w As Single = Math.Min(r.Width, Math.Max(titleSize.Width, If(across, widths.Sum(), widths.DefaultIfEmpty().Max())) + 8)
        Dim h As Single = Math.Min(r.Height, titleSize.Height + If(across, Math.Min(1, entries.Count), entries.Count) * lg.Font.Height + 8)
        Dim along As Single = If(lg.Alignment = StringAlignment.Near, 0, If(lg.Alignment = StringAlignment.Center, 0.5!, 1))
        Dim box As RectangleF
        Select Case lg.Docking
            Case Docking.Top
                box = New RectangleF(r.X + (r.Width - w) * along, r.Y, w, h)
                r.Y += h
                r.Height -= h
            Case Docking.Bottom
                box = New RectangleF(r.X + (r.Width - w) * along, r.Bottom - h, w, h)
                r.Height -= h
            Case Docking.Left
                box = New RectangleF(r.X, r.Y + (r.Height - h) * along, w, h)
                r.X += w
                r.Width -= w
            Case Else
                box = New RectangleF(r.Right - w, r.Y + (r.Height - h) * along, w, h)
                r.Width -= w
        End Select
        If lg.BackColor.A > 0 Then
            Using brush As New SolidBrush(lg.BackColor)
                g.FillRectangle(brush, box)
            End Using
        End If
        Using brush As New SolidBrush(lg.ForeColor)
            g.DrawString(lg.Title, lg.TitleFont, brush, box.X + (box.Width - titleSize.Width) / 2, box.Y + 4)
            Dim x As Single = box.X + 4
            Dim y As Single = box.Y + 4 + titleSize.Height
            For i As Integer = 0 To entries.Count - 1
                Using markBrush As New SolidBrush(entries(i).Value)
                    g.FillRectangle(markBrush, x, y + (lg.Font.Height - mark) / 2, mark, mark)
                End Using
                g.DrawString(entries(i).Key, lg.Font, brush, x + mark + 4, y)
                If across Then x += widths(i) Else y += lg.Font.Height
            Next
        End Using
        Return r
    End Function

    ''' <summary>
    ''' The bar along the inside of a zoomed axis, with the view's part of the range as its thumb.
    ''' </summary>
    Private Sub DrawScrollBar(ByVal g As Graphics, ByVal ax As Axis, ByVal plot As RectangleF)
        Dim size As Single = CSng(ax.ScrollBar.Size)
        Dim bar As RectangleF
        Select Case ax.Kind
            Case Axis.KindX : bar = New RectangleF(plot.Left, plot.Bottom - size, plot.Width, size)
            Case Axis.KindX2 : bar = New RectangleF(plot.Left, plot.Top, plot.Width, size)
            Case Axis.KindY : bar = New RectangleF(plot.Left, plot.Top, size, plot.Height)
            Case Else : bar = New RectangleF(plot.Right - size, plot.Top, size, plot.Height)
        End Select
        Dim lo, hi As Double
        ax.GetRange(lo, hi)
        Dim f0 As Single = CSng((ax.ScaleView.ViewMinimum - lo) / (hi - lo))
        Dim f1 As Single = CSng((ax.ScaleView.ViewMaximum - lo) / (hi - lo))
        Dim thumb As RectangleF = If(ax.IsX, New RectangleF(bar.X + f0 * bar.Width, bar.Y, (f1 - f0) * bar.Width, bar.Height),
                                     New RectangleF(bar.X, bar.Bottom - f1 * bar.Height, bar.Width, (f1 - f0) * bar.Height))
        Using back As New SolidBrush(ax.ScrollBar.BackColor), button As New SolidBrush(ax.ScrollBar.ButtonColor), pen As New Pen(ax.ScrollBar.LineColor)
            g.FillRectangle(back, bar)
            g.FillRectangle(button, thumb)
            g.DrawRectangle(pen, thumb.X, thumb.Y, thumb.Width, thumb.Height)
            g.DrawRectangle(pen, bar.X, bar.Y, bar.Width, bar.Height)
        End Using
        mScrollBars.Add(New KeyValuePair(Of Axis, RectangleF)(ax, bar))
    End Sub

    ''' <summary>
    ''' A click on a scroll bar scrolls its axis's view toward the side of the thumb clicked.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        For Each bar As KeyValuePair(Of Axis, RectangleF) In mScrollBars
            If bar.Value.Contains(e.Location) Then
                Dim ax As Axis = bar.Key
                RaiseEvent AxisScrollBarClicked(Me, New ScrollBarEventArgs(ax))
                Dim lo, hi As Double
                ax.GetRange(lo, hi)
                Dim f As Double = If(ax.IsX, (e.X - bar.Value.Left) / bar.Value.Width, (bar.Value.Bottom - e.Y) / bar.Value.Height)
                Dim clicked As Double = lo + f * (hi - lo)
                ax.ScaleView.Scroll(If(clicked < (ax.ScaleView.ViewMinimum + ax.ScaleView.ViewMaximum) / 2, ScrollType.SmallDecrement, ScrollType.SmallIncrement))
                RaiseEvent AxisViewChanged(Me, New ViewEventArgs(ax))
                Exit For
            End If
        Next
    End Sub

End Class
