' Stand-in for the Windows Forms chart control, written from this program's callers.
' This file holds the Chart control, its collections and its drawing.

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Titles As New TitleCollection
        Public ReadOnly Property Series As New SeriesCollection(Me)
        Public Property BorderlineColor As Color
        Public Property BorderlineDashStyle As ChartDashStyle

        Public Sub New()
            BackColor = Color.White
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>
        ''' Empty body, so nothing is deferred between BeginInit and EndInit here, unlike the real
        ''' Chart.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            Dim top As Single = 4
            Using fore As New SolidBrush(ForeColor), center As New StringFormat With {.Alignment = StringAlignment.Center}
                For Each t In Titles.List.Where(Function(x) x.Text <> "")
                    Dim h = g.MeasureString(t.Text, If(t.Font, Font)).Height
                    g.DrawString(t.Text, If(t.Font, Font), fore, New RectangleF(0, top, Width, h), center)
                    top += h
                Next
            End Using
            ' Only the first chart area is drawn, and none when the collection is empty, whereas
            ' the real Chart lays out and draws every area.
            If ChartAreas.List.Count > 0 Then DrawArea(g, ChartAreas(0), RectangleF.FromLTRB(6, top + 4, Width - 6, Height - 6))
            Using p As New Pen(BorderlineColor) With {.DashStyle = Dash(BorderlineDashStyle)}
                g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
        End Sub

        ' X follows the first series: by point index when it is indexed, else by XValue.
        Private Sub DrawArea(g As Graphics, a As ChartArea, box As RectangleF)
            Dim first = Series.List.FirstOrDefault()
            Dim isDate = first IsNot Nothing AndAlso first.XValueType = ChartValueType.DateTime
            Dim indexed = first IsNot Nothing AndAlso first.IsXValueIndexed
            Dim points = Series.List.SelectMany(Function(s) s.Points.List)
            Dim yLo, yHi, xLo, xHi As Double
            Range(a.AxisY, points.Select(AddressOf Y).ToList(), yLo, yHi)
            Range(a.AxisX, If(indexed, {0.0, first.Points.List.Count + 1.0}.ToList(), points.Select(Function(p) p.XValue).ToList()), xLo, xHi)

            ' Left of the plot: the Y axis title, then the Y labels; below it: the X labels, then the X axis title.
            Dim yTicks = Ticks(a.AxisY, yLo, yHi, False)
            Dim left = box.Left + 6 + yTicks.Select(Function(t) g.MeasureString(t.Value, Font).Width).DefaultIfEmpty(0).Max()
            If a.AxisY.Title <> "" Then left += g.MeasureString(a.AxisY.Title, If(a.AxisY.TitleFont, Font)).Height
            Dim xTitleH = If(a.AxisX.Title = "", 0, g.MeasureString(a.AxisX.Title, If(a.AxisX.TitleFont, Font)).Height)
            Dim right = box.Right - 12
            If right - left < 10 Then Return

            Dim angle = a.AxisX.LabelStyle.Angle
            Dim sinA = Math.Abs(Math.Sin(angle * Math.PI / 180)), cosA = Math.Abs(Math.Cos(angle * Math.PI / 180))
            Dim xTicks = If(indexed, New List(Of KeyValuePair(Of Double, String)), Ticks(a.AxisX, xLo, xHi, isDate))
            If indexed AndAlso first.Points.List.Count > 0 Then
                ' Every stepN-th point is labelled, so that the labels do not overlap.
                Dim n = first.Points.List.Count
                Dim size = g.MeasureString(Label(a.AxisX, first.Points(n - 1).XValue, isDate), Font)
                Dim footprint = If(angle = 0, size.Width, Math.Min(size.Width, size.Height / sinA)) + 6
                For i = 0 To n - 1 Step Math.Max(1, CInt(Math.Ceiling(n * footprint / (right - left))))
                    xTicks.Add(New KeyValuePair(Of Double, String)(i + 1, Label(a.AxisX, first.Points(i).XValue, isDate)))
                Next
            End If
            Dim xLabH = xTicks.Select(Function(t) g.MeasureString(t.Value, Font)).Select(Function(z) z.Width * sinA + z.Height * cosA).DefaultIfEmpty(0).Max()
            Dim plot = RectangleF.FromLTRB(left, box.Top + 6, right, box.Bottom - xTitleH - CSng(xLabH) - 6)
            If plot.Height < 10 Then Return
            Dim px = Function(v As Double) CSng(Math.Max(-10000, Math.Min(10000, plot.Left + (v - xLo) / (xHi - xLo) * plot.Width)))
            Dim py = Function(v As Double) CSng(Math.Max(-10000, Math.Min(10000, plot.Bottom - (v - yLo) / (yHi - yLo) * plot.Height)))

            Dim second = If(a.BackGradientStyle = GradientStyle.TopBottom, a.BackSecondaryColor, a.BackColor)
            Using back As New LinearGradientBrush(plot, a.BackColor, second, LinearGradientMode.Vertical), fore As New SolidBrush(ForeColor),
                  yGrid As New Pen(a.AxisY.MajorGrid.LineColor) With {.DashStyle = Dash(a.AxisY.MajorGrid.LineDashStyle)},
                  xGrid As New Pen(a.AxisX.MajorGrid.LineColor) With {.DashStyle = Dash(a.AxisX.MajorGrid.LineDashStyle)},
                  yLabel As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center},
                  border As New Pen(a.BorderColor, Math.Max(1, a.BorderWidth)),
                  xLabel As New StringFormat With {.LineAlignment = If(angle = 0, StringAlignment.Near, StringAlignment.Center)}
                g.FillRectangle(back, plot)
                For Each t In yTicks
                    g.DrawLine(yGrid, plot.Left, py(t.Key), plot.Right, py(t.Key))
                    g.DrawString(t.Value, Font, fore, New RectangleF(box.Left, py(t.Key) - 10, plot.Left - 4 - box.Left, 20), yLabel)
                Next
                ' A negative angle ends the label at its tick, a positive one starts it there.
                xLabel.Alignment = If(angle < 0, StringAlignment.Far, If(angle > 0, StringAlignment.Near, StringAlignment.Center))
                For Each t In xTicks
                    g.DrawLine(xGrid, px(t.Key), plot.Top, px(t.Key), plot.Bottom)
                    Dim state = g.Save()
                    g.TranslateTransform(px(t.Key), plot.Bottom + 4)
                    g.RotateTransform(angle)
                    g.DrawString(t.Value, Font, fore, 0, 0, xLabel)
                    g.Restore(state)
                Next
                g.DrawLines(Pens.Black, {New PointF(plot.Left, plot.Top), New PointF(plot.Left, plot.Bottom), New PointF(plot.Right, plot.Bottom)})
                g.DrawRectangle(border, plot.X, plot.Y, plot.Width, plot.Height)
            End Using
            AxisTitle(g, a.AxisX, New RectangleF(plot.Left, box.Bottom - xTitleH, plot.Width, xTitleH))
            Dim saved = g.Save()
            g.TranslateTransform(box.Left, plot.Bottom)
            g.RotateTransform(-90)
            AxisTitle(g, a.AxisY, New RectangleF(0, 0, plot.Height, plot.Left - box.Left))
            g.Restore(saved)

            g.SmoothingMode = SmoothingMode.AntiAlias
            For Each s In Series.List
                Dim pts = s.Points.List.Select(Function(p, i) New PointF(px(If(s.IsXValueIndexed, i + 1, p.XValue)), py(Y(p)))).ToArray()
                g.SetClip(RectangleF.Inflate(plot, 6, 6))
                ' The points are always joined by a line whatever ChartType is set, while the real
                ' Chart draws the series according to its ChartType.
                If pts.Length > 1 Then
                    Using pen As New Pen(s.Color, Math.Max(1, s.BorderWidth)) With {.LineJoin = LineJoin.Round}
                        g.DrawLines(pen, pts)
                    End Using
                End If
                ' Only Diamond markers are drawn; the real Chart also draws the other marker
                ' styles.
                If s.MarkerStyle = MarkerStyle.Diamond Then
                    Dim r = Math.Max(1, s.MarkerSize) / 2.0F
                    Using fill As New SolidBrush(If(s.MarkerColor.IsEmpty, s.Color, s.MarkerColor)), edge As New Pen(s.MarkerBorderColor, s.MarkerBorderWidth)
                        For Each pt In pts
                            Dim d = {New PointF(pt.X, pt.Y - r), New PointF(pt.X + r, pt.Y), New PointF(pt.X, pt.Y + r), New PointF(pt.X - r, pt.Y)}
                            If s.MarkerBorderWidth > 0 Then g.DrawPolygon(edge, d)
                            g.FillPolygon(fill, d)
                        Next
                    End Using
                End If
                g.ResetClip()
                ' A value label sits up and to the right of its point, kept inside the control.
                For Each i In Enumerable.Range(0, pts.Length).Where(Function(k) s.Points(k).IsValueShownAsLabel)
                    Dim p = s.Points(i), text = Y(p).ToString(), size = g.MeasureString(text, Font) + New SizeF(4, 2)
                    Dim tag As New RectangleF(Math.Max(0, Math.Min(Width - size.Width - 1, pts(i).X + 6)), Math.Max(0, Math.Min(Height - size.Height - 1, pts(i).Y - size.Height - 4)), size.Width, size.Height)
                    Using back As New SolidBrush(p.LabelBackColor), edge As New Pen(p.LabelBorderColor), fore As New SolidBrush(s.LabelForeColor)
                        g.FillRectangle(back, tag)
                        g.DrawRectangle(edge, tag.X, tag.Y, tag.Width, tag.Height)
                        g.DrawString(text, Font, fore, tag.X + 2, tag.Y + 1)
                    End Using
                Next
            Next
        End Sub

        Private Sub AxisTitle(g As Graphics, axis As Axis, rect As RectangleF)
            Using b As New SolidBrush(axis.TitleForeColor), sf As New StringFormat With {.Alignment = axis.TitleAlignment}
                g.DrawString(axis.Title, If(axis.TitleFont, Font), b, rect, sf)
            End Using
        End Sub

        Private Shared Function Y(p As DataPoint) As Double
            Return If(p.YValues.Length > 0, p.YValues(0), 0)
        End Function

        ' Minimum and Maximum where set, else the data's; an empty or flat range is widened.
        Private Shared Sub Range(axis As Axis, values As List(Of Double), ByRef lo As Double, ByRef hi As Double)
            lo = If(Double.IsNaN(axis.Minimum), If(values.Count > 0, values.Min(), 0), axis.Minimum)
            hi = If(Double.IsNaN(axis.Maximum), If(values.Count > 0, values.Max(), 1), axis.Maximum)
            If hi <= lo Then lo -= 1 : hi = lo + 2
        End Sub

        ' Ticks at multiples of Interval, or of a round step giving four to ten ticks.
        Private Shared Function Ticks(axis As Axis, lo As Double, hi As Double, isDate As Boolean) As List(Of KeyValuePair(Of Double, String))
            Dim iv = axis.Interval
            If Not iv > 0 OrElse (hi - lo) / iv > 100 Then
                iv = Math.Pow(10, Math.Floor(Math.Log10((hi - lo) / 5)))
                iv *= If((hi - lo) / iv >= 20, 5, If((hi - lo) / iv > 8, 2, 1))
            End If
            Dim start = Math.Ceiling(lo / iv - 0.000001), count = CInt(Math.Floor((hi - start * iv) / iv + 0.000001)) + 1
            Return Enumerable.Range(0, count).Select(Function(k) (start + k) * iv).Select(Function(v) New KeyValuePair(Of Double, String)(v, Label(axis, v, isDate))).ToList()
        End Function

        Private Shared Function Label(axis As Axis, v As Double, isDate As Boolean) As String
            If isDate Then Return DateTime.FromOADate(v).ToString(If(axis.LabelStyle.Format = "", "T", axis.LabelStyle.Format))
            Return Math.Round(v, 9).ToString(axis.LabelStyle.Format)
        End Function

        Private Shared Function Dash(style As ChartDashStyle) As DashStyle
            ' Every style but DashDot becomes a solid line in this stub; the real Chart draws each
            ' ChartDashStyle as named.
            Return If(style = ChartDashStyle.DashDot, DashStyle.DashDot, DashStyle.Solid)
        End Function
    End Class

    Public Class ChartAreaCollection
        Friend ReadOnly List As New List(Of ChartArea)

        Friend Sub New()
        End Sub

        Public Sub Add(area As ChartArea)
            List.Add(area)
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As ChartArea
            Get
                Return List(index)
            End Get
        End Property
    End Class

    Public Class TitleCollection
        Friend ReadOnly List As New List(Of Title)

        Friend Sub New()
        End Sub

        Public Sub Add(title As Title)
            List.Add(title)
        End Sub

        ''' <summary>
        ''' A title name that is not in the list gives Nothing in this stub, unlike the real Chart,
        ''' which throws an ArgumentException.
        ''' </summary>
        Default Public ReadOnly Property Item(name As String) As Title
            Get
                Return List.Find(Function(t) t.Name = name)
            End Get
        End Property
    End Class

    Public Class SeriesCollection
        Friend ReadOnly List As New List(Of Series)
        Private ReadOnly owner As Chart

        Friend Sub New(owner As Chart)
            Me.owner = owner
        End Sub

        ''' <summary>
        ''' A duplicate series name is simply added in this stub, while the real Chart throws an
        ''' ArgumentException for a name already in use.
        ''' </summary>
        Public Function Add(name As String) As Series
            Dim s As New Series With {.Name = name, .Owner = owner}
            List.Add(s)
            owner.Invalidate()
            Return s
        End Function

        Public Sub Clear()
            List.Clear()
            owner.Invalidate()
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Series
            Get
                Return List(index)
            End Get
        End Property
    End Class

End Namespace
