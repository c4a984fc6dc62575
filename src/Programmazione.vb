' Opens a shared gauge chooser, the SceltaTemperatura form, when one of the setting text boxes on
' this form is clicked. Each Click handler stores a code in tempprogrammaz that names which box
' was clicked. It then sets the chooser's "Scale1" range, tick and label spacing and snap step for
' that setting. It seeds the "Bar" and "Marker" pointers and the "Text2" caption from the box's
' current text, and finally shows the chooser. The handlers share only tempprogrammaz and the
' chooser's gauge, so whichever handler ran last decides how the chooser is set up.
Partial Public Class Programmazione
    Inherits System.Windows.Forms.Form

    Friend WithEvents GaugeControl1 As DevComponents.Instrumentation.GaugeControl
    ''' <summary>
    ''' Clicking any of these boxes, or TextBox4, opens the chooser preset for that box's setting,
    ''' so each box's text must convert to a number.
    ''' </summary>
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Sets up the chooser with code 0 for a fractional setting from 0.1 to 1. The caption is the
    ''' box text plus " °" rather than a formatted number, so "0.5" shows as "0.5 °".
    ''' </summary>
    Private Sub TextBox10_Click(sender As Object, e As EventArgs) Handles TextBox10.Click
        ' The "Text2" item must be a GaugeText. Otherwise TryCast yields Nothing, and the caption
        ' assignment below throws a NullReferenceException.
        Dim Text2 As DevComponents.Instrumentation.GaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems.Item("Text2"), DevComponents.Instrumentation.GaugeText)
        tempprogrammaz = 0
        ' The range is set before the pointers, so they receive values against this setting's
        ' bounds rather than the bounds left by whichever handler ran before.
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MaxValue = 1
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinValue = 0.1
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MajorTickMarks.Interval = 0.5
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinorTickMarks.Interval = 0.1
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Labels.Interval = 0.2
        ' The string converts implicitly to the pointer's numeric Value using the current culture.
        ' An empty or non-numeric box throws InvalidCastException here, before the chooser is
        ' shown.
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Bar").Value = TextBox10.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = TextBox10.Text
        ' A snap of 0.1 equals the minor tick spacing, so the marker moves in tenths across the
        ' 0.1 to 1 range.
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").SnapInterval = 0.1
        Text2.Text = TextBox10.Text & " °"
        SceltaTemperatura.Show()

    End Sub

    ''' <summary>
    ''' Code 1 gives a range of 45 to 75 with a snap of 1, so the marker moves in whole steps with
    ''' labels every 5.
    ''' </summary>
    Private Sub TextBox9_Click(sender As Object, e As EventArgs) Handles TextBox9.Click
        Dim Text2 As DevComponents.Instrumentation.GaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems.Item("Text2"), DevComponents.Instrumentation.GaugeText)
        tempprogrammaz = 1
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MaxValue = 75
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinValue = 45
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MajorTickMarks.Interval = 10
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinorTickMarks.Interval = 5
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Labels.Interval = 5
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Bar").Value = TextBox9.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = TextBox9.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").SnapInterval = 1
        ' The caption is read back from the marker rather than copied from the box. The "0" format
        ' rounds to a whole number, so a marker value of 62.6 shows as " 63 °C".
        Text2.Text = String.Format(" {0:0} °C", SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value)
        SceltaTemperatura.Show()

    End Sub

    ''' <summary>
    ''' Code 2 gives a range of 40 to 60, with the same tick, label and snap spacing as code 1.
    ''' </summary>
    Private Sub TextBox8_Click(sender As Object, e As EventArgs) Handles TextBox8.Click
        Dim Text2 As DevComponents.Instrumentation.GaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems.Item("Text2"), DevComponents.Instrumentation.GaugeText)
        tempprogrammaz = 2
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MaxValue = 60
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinValue = 40
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MajorTickMarks.Interval = 10
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinorTickMarks.Interval = 5
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Labels.Interval = 5
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Bar").Value = TextBox8.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = TextBox8.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").SnapInterval = 1
        ' Same read-back and rounding as the other whole-degree handlers: 47.2 shows as " 47 °C".
        Text2.Text = String.Format(" {0:0} °C", SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value)
        SceltaTemperatura.Show()

    End Sub

    ''' <summary>
    ''' Code 3 gives a range of 70 to 90, again with major ticks every 10, minor ticks every 5 and a
    ''' snap of 1.
    ''' </summary>
    Private Sub TextBox7_Click(sender As Object, e As EventArgs) Handles TextBox7.Click
        Dim Text2 As DevComponents.Instrumentation.GaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems.Item("Text2"), DevComponents.Instrumentation.GaugeText)
        tempprogrammaz = 3
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MaxValue = 90
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinValue = 70
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MajorTickMarks.Interval = 10
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinorTickMarks.Interval = 5
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Labels.Interval = 5
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Bar").Value = TextBox7.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = TextBox7.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").SnapInterval = 1
        ' The caption comes from the marker value, so it shows what the chooser holds after
        ' seeding.
        Text2.Text = String.Format(" {0:0} °C", SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value)
        SceltaTemperatura.Show()

    End Sub

    ''' <summary>
    ''' Code 4 is the only range here that starts below zero at -15 and reaches 80. Major ticks,
    ''' minor ticks and labels are all spaced 10 apart.
    ''' </summary>
    Private Sub TextBox5_Click(sender As Object, e As EventArgs) Handles TextBox5.Click
        Dim Text2 As DevComponents.Instrumentation.GaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems.Item("Text2"), DevComponents.Instrumentation.GaugeText)
        tempprogrammaz = 4
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MaxValue = 80
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinValue = -15
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MajorTickMarks.Interval = 10
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinorTickMarks.Interval = 10
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Labels.Interval = 10
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Bar").Value = TextBox5.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = TextBox5.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").SnapInterval = 1
        ' A negative marker value keeps its sign in the caption: -7.4 shows as " -7 °C".
        Text2.Text = String.Format(" {0:0} °C", SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value)
        SceltaTemperatura.Show()

    End Sub

    ''' <summary>
    ''' Code 5 gives a range of -5 to 90, with major ticks every 15, minor ticks every 5 and labels
    ''' every 10.
    ''' </summary>
    Private Sub TextBox4_Click(sender As Object, e As EventArgs) Handles TextBox4.Click
        Dim Text2 As DevComponents.Instrumentation.GaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems.Item("Text2"), DevComponents.Instrumentation.GaugeText)
        tempprogrammaz = 5
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MaxValue = 90
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinValue = -5
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MajorTickMarks.Interval = 15
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinorTickMarks.Interval = 5
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Labels.Interval = 10
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Bar").Value = TextBox4.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = TextBox4.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").SnapInterval = 1
        Text2.Text = String.Format(" {0:0} °C", SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value)
        SceltaTemperatura.Show()

    End Sub

    ''' <summary>
    ''' Code 6 gives a range of 1 to 10 with a 0.1 snap. The caption is the box text plus " Sec"
    ''' instead of a degree format, so "3" shows as "3 Sec".
    ''' </summary>
    Private Sub TextBox11_Click(sender As Object, e As EventArgs) Handles TextBox11.Click
        Dim Text2 As DevComponents.Instrumentation.GaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems.Item("Text2"), DevComponents.Instrumentation.GaugeText)
        tempprogrammaz = 6
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MaxValue = 10
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinValue = 1
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MajorTickMarks.Interval = 3
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").MinorTickMarks.Interval = 1
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Labels.Interval = 3
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Bar").Value = TextBox11.Text
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = TextBox11.Text
        ' The snap step of 0.1 is finer than the minor ticks at 1, so the marker can rest between
        ' ticks.
        SceltaTemperatura.GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").SnapInterval = 0.1
        Text2.Text = TextBox11.Text & " Sec"
        SceltaTemperatura.Show()

    End Sub


End Class
