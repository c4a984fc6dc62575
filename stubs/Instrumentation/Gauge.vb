' Stand-in for the gauge control library, written from this program's callers: a control that
' draws horizontal linear scales with tick marks, labels, pointers and text items.
Namespace DevComponents.Instrumentation

    ''' <summary>
    ''' Maps each linear scale to an equal horizontal band and each value to an x between 20-pixel
    ''' side margins, clamped to the scale's range. OnPaint draws the pointers first, then the scale
    ''' line, minor ticks, major ticks and labels, and last every GaugeText at its Location. A left
    ''' press or drag picks the scale whose band holds the mouse and moves each of its pointers that
    ''' allows user change to the value under the cursor, snapped and clamped. PointerValueChanged
    ''' is raised only when that value differs from the old one. Items, scales and pointers are
    ''' looked up by Name.
    ''' </summary>
    Public Class GaugeItem
        Public Property Name As String
    End Class

    Public Class GaugeText
        Inherits GaugeItem
        Public Property Text As String
        Public Property ForeColor As Color = Color.Black
        ' Pixel position of the text in the control.
        Public Property Location As Point
    End Class

    Public Class GaugeTickMark
        Public Property Interval As Double
    End Class

    Public Class GaugeScale
        Inherits GaugeItem
        Public Property MinValue As Double
        Public Property MaxValue As Double = 100
        Public ReadOnly Property MajorTickMarks As New GaugeTickMark
        Public ReadOnly Property MinorTickMarks As New GaugeTickMark
        Public ReadOnly Property Labels As New GaugeTickMark
        Public ReadOnly Property Pointers As New GaugePointerCollection
    End Class

    Public Class GaugeLinearScale
        Inherits GaugeScale
    End Class

    ' A Bar pointer is drawn as a filled bar from MinValue to Value, any other as a marker
    ' triangle.
    Public Class GaugePointer
        Public Property Name As String
        Public Property Value As Double
        Public Property SnapInterval As Double
        Public Property AllowUserChange As Boolean
        Public Property Bar As Boolean
        Public Property Color As Color = Color.SteelBlue
    End Class

    Public Class GaugeItemCollection
        Inherits KeyedCollection(Of String, GaugeItem)
        Protected Overrides Function GetKeyForItem(item As GaugeItem) As String
            Return item.Name
        End Function
    End Class

    Public Class GaugeLinearScaleCollection
        Inherits KeyedCollection(Of String, GaugeLinearScale)
        Protected Overrides Function GetKeyForItem(item As GaugeLinearScale) As String
            Return item.Name
        End Function
    End Class

    Public Class GaugePointerCollection
        Inherits KeyedCollection(Of String, GaugePointer)
        Protected Overrides Function GetKeyForItem(item As GaugePointer) As String
            Return item.Name
        End Function
    End Class

    Public Class PointerChangedEventArgs
        Inherits EventArgs
        Public Property Pointer As GaugePointer
    End Class

    Public Class GaugeControl
        Inherits Control

        Private Const SideMargin As Integer = 20
        ' Items are plain objects without a link to the control, so it repaints on a short timer
        ' and values set from code show up within a tenth of a second.
        Private WithEvents RepaintTimer As New Timer With {.Interval = 100, .Enabled = True}

        Public ReadOnly Property GaugeItems As GaugeItemCollection
        Public ReadOnly Property LinearScales As GaugeLinearScaleCollection
        Public Event PointerValueChanged As EventHandler(Of PointerChangedEventArgs)

        Public Sub New()
            GaugeItems = New GaugeItemCollection
            LinearScales = New GaugeLinearScaleCollection
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then RepaintTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Private Sub RepaintTimer_Tick(sender As Object, e As EventArgs) Handles RepaintTimer.Tick
            Invalidate()
        End Sub

        ' Each scale gets an equal horizontal band; its line runs through the middle of the band.
        Private Function LineY(index As Integer) As Integer
            Return CInt((index + 0.5) * Height / LinearScales.Count)
        End Function

        Private Function ValueToX(scale As GaugeScale, value As Double) As Single
            If scale.MaxValue <= scale.MinValue Then Return SideMargin
            value = Math.Max(scale.MinValue, Math.Min(scale.MaxValue, value))
            Return CSng(SideMargin + (value - scale.MinValue) / (scale.MaxValue - scale.MinValue) * (Width - 2 * SideMargin))
        End Function

        Private Sub DrawTicks(g As Graphics, scale As GaugeScale, interval As Double, y As Integer, length As Integer, withLabels As Boolean)
            If interval <= 0 OrElse scale.MaxValue <= scale.MinValue Then Return
            Dim count = CInt(Math.Floor((scale.MaxValue - scale.MinValue) / interval + 0.000001))
            For i = 0 To count
                Dim v = scale.MinValue + i * interval
                Dim x = ValueToX(scale, v)
                If withLabels Then
                    Dim s = v.ToString("0.###")
                    Dim size = g.MeasureString(s, Font)
                    g.DrawString(s, Font, Brushes.Black, x - size.Width / 2, y + length)
                Else
                    g.DrawLine(Pens.Black, x, y, x, y + length)
                End If
            Next
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            For index = 0 To LinearScales.Count - 1
                Dim scale = LinearScales(index)
                Dim y = LineY(index)
                For Each p In scale.Pointers
                    Dim x = ValueToX(scale, p.Value)
                    Using b As New SolidBrush(p.Color)
                        If Not p.Bar Then
                            g.FillPolygon(b, {New PointF(x, y - 2), New PointF(x - 7, y - 16), New PointF(x + 7, y - 16)})
                        Else
                            Dim x0 = ValueToX(scale, scale.MinValue)
                            g.FillRectangle(b, x0, y - 10, x - x0, 8)
                        End If
                    End Using
                Next
                g.DrawLine(Pens.Black, ValueToX(scale, scale.MinValue), y, ValueToX(scale, scale.MaxValue), y)
                DrawTicks(g, scale, scale.MinorTickMarks.Interval, y, 5, False)
                DrawTicks(g, scale, scale.MajorTickMarks.Interval, y, 10, False)
                DrawTicks(g, scale, scale.Labels.Interval, y, 12, True)
            Next
            For Each item In GaugeItems
                Dim t = TryCast(item, GaugeText)
                If t IsNot Nothing AndAlso t.Text IsNot Nothing Then
                    Using b As New SolidBrush(t.ForeColor)
                        g.DrawString(t.Text, Font, b, t.Location)
                    End Using
                End If
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then MovePointers(e.Location)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then MovePointers(e.Location)
        End Sub

        ' Moves the changeable pointers of the scale whose band holds the mouse to the value under it.
        Private Sub MovePointers(location As Point)
            If LinearScales.Count = 0 OrElse Width <= 2 * SideMargin Then Return
            Dim index = Math.Max(0, Math.Min(LinearScales.Count - 1, location.Y * LinearScales.Count \ Math.Max(1, Height)))
            Dim scale = LinearScales(index)
            For Each p In scale.Pointers
                If Not p.AllowUserChange Then Continue For
                Dim v = scale.MinValue + (location.X - SideMargin) / (Width - 2 * SideMargin) * (scale.MaxValue - scale.MinValue)
                If p.SnapInterval > 0 Then v = Math.Round(Math.Round(v / p.SnapInterval) * p.SnapInterval, 10)
                v = Math.Max(scale.MinValue, Math.Min(scale.MaxValue, v))
                If v <> p.Value Then
                    p.Value = v
                    Invalidate()
                    RaiseEvent PointerValueChanged(Me, New PointerChangedEventArgs With {.Pointer = p})
                End If
            Next
        End Sub

    End Class

End Namespace
