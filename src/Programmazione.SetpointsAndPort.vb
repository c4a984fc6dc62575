' Clicking one of the four setpoint boxes sets up the shared SceltaTemperatura gauge from that
' box's text, then shows it. TextBox2 and TextBox12 get a 1 to 10 scale with a 0.1 snap and a "
' Sec" caption. TextBox1 and TextBox3 get a −15 to 90 scale with a snap of 1 and a " °C" caption.
' ScriviRegistro writes one register over a serial port that is opened and closed on every call,
' using ApriPorta and ChiudiPorta. Closing the form restores Form1 and its timer.
Imports System.IO.Ports
Partial Public Class Programmazione
    Inherits System.Windows.Forms.Form

    Public seriale As String
    ''' <summary>
    ''' Each ApriPorta call assigns a new port here, so it holds a usable port only between
    ''' ApriPorta and ChiudiPorta, and it stays Nothing until the first write.
    ''' </summary>
    Dim serialPort As SerialPort

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    Private Sub TextBox2_Click(sender As System.Object, e As System.EventArgs) Handles TextBox2.Click
        ' TryCast yields Nothing when the item named Text2 is not a GaugeText, so that item must
        ' be a GaugeText or the caption assignment further down fails.
        Dim gaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems("Text2"), DevComponents.Instrumentation.GaugeText) 'assign text2 in the group of gaugeitems to gaugetext
        tempprogrammaz = 7
        ' The whole scale is set again each time because all four boxes share the gauge, and it
        ' keeps whatever range the previous box left on it.
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MaxValue = 10
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MinValue = 1
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MajorTickMarks.Interval = 3
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MinorTickMarks.Interval = 1
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Labels.Interval = 3
        ' CDbl parses with the current culture and throws on empty or non-numeric text, so the box
        ' must already hold a number; Bar and Marker both start at that value.
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Bar").Value = CDbl(TextBox2.Text)
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Marker").Value = CDbl(TextBox2.Text)
        ' A snap of 0.1 lets the marker stop between whole seconds, whereas the temperature boxes
        ' use a snap of 1.
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Marker").SnapInterval = 0.1
        gaugeText.Text = TextBox2.Text + " Sec"
        SceltaTemperatura.Show()
    End Sub

    Private Sub TextBox12_Click(sender As System.Object, e As System.EventArgs) Handles TextBox12.Click
        Dim gaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems("Text2"), DevComponents.Instrumentation.GaugeText) 'assign text2 in the group of gaugeitems to gaugetext
        ' Same setup as TextBox2_Click, with TextBox12 as the source of the value and caption.
        tempprogrammaz = 7
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MaxValue = 10
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MinValue = 1
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MajorTickMarks.Interval = 3
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MinorTickMarks.Interval = 1
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Labels.Interval = 3
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Bar").Value = CDbl(TextBox12.Text)
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Marker").Value = CDbl(TextBox12.Text)
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Marker").SnapInterval = 0.1
        gaugeText.Text = TextBox12.Text + " Sec"
        SceltaTemperatura.Show()
    End Sub
    Private Sub TextBox1_Click(sender As System.Object, e As System.EventArgs) Handles TextBox1.Click
        Dim gaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems("Text2"), DevComponents.Instrumentation.GaugeText) 'assign text2 in the group of gaugeitems to gaugetext
        tempprogrammaz = 10
        ' The range spans 105 units, which the interval of 15 divides into seven equal steps.
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MaxValue = 90
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MinValue = -15
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MajorTickMarks.Interval = 15
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MinorTickMarks.Interval = 15
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Labels.Interval = 15
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Bar").Value = CDbl(TextBox1.Text)
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Marker").Value = CDbl(TextBox1.Text)
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Marker").SnapInterval = 1
        gaugeText.Text = TextBox1.Text + " °C" 'add c
        SceltaTemperatura.Show()
    End Sub

    Private Sub TextBox3_Click(sender As System.Object, e As System.EventArgs) Handles TextBox3.Click
        Dim gaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems("Text2"), DevComponents.Instrumentation.GaugeText) 'assign text2 in the group of gaugeitems to gaugetext
        ' Same setup as TextBox1_Click, except that tempprogrammaz is set to 11 and the value
        ' comes from TextBox3.
        tempprogrammaz = 11
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MaxValue = 90
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MinValue = -15
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MajorTickMarks.Interval = 15
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MinorTickMarks.Interval = 15
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Labels.Interval = 15
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Bar").Value = CDbl(TextBox3.Text)
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Marker").Value = CDbl(TextBox3.Text)
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Marker").SnapInterval = 1
        gaugeText.Text = TextBox3.Text + " °C" 'add c
        SceltaTemperatura.Show()
    End Sub

    ''' <summary>
    ''' Opens the port for a write, with the settings every reader uses.
    ''' </summary>
    Private Sub ApriPorta()
        ' The port name comes from My.Settings.seriale rather than the seriale field, and Open
        ' throws if that port is missing or already open elsewhere.
        serialPort = New SerialPort(My.Settings.seriale, 19200, Parity.None, 8, StopBits.One)
        serialPort.Open()
    End Sub

    ''' <summary>
    ''' Waits for the device's reply as the readers do, discards it and closes the port.
    ''' </summary>
    Private Sub ChiudiPorta()
        ' This is a fixed 100 ms pause, not a read, so any reply bytes that arrive after it are
        ' not discarded here.
        System.Threading.Thread.Sleep(100)
        ' This line needs serialPort to have been set by ApriPorta; called first, it fails on
        ' Nothing.
        serialPort.DiscardInBuffer()
        serialPort.Close()
    End Sub

    ''' <summary>
    ''' Writes one register as the mode change does; a negative value goes as 65536 + value.
    ''' </summary>
    Friend Sub ScriviRegistro(ByVal startAddress As UShort, ByVal valore As Integer)
        ' For example, −5 becomes 65531 (&HFFFB), its 16-bit two's complement; values below −65536
        ' or above 65535 still fall outside UShort and make CUShort throw.
        If valore < 0 Then
            valore = 65536 + valore
        End If
        ApriPorta()
        ' A single word is converted to bytes, so the request carries exactly one register.
        Dim ByteDataValue As Byte() = DataType.Word.ToByteArray({CUShort(valore)})
        ' &H10 is the Modbus function code for writing multiple registers, and the slave address
        ' taken from settings must fit in a Byte or CType throws.
        Dim data() As Byte = WriteHoldingRegisters(CType(My.Settings.indirizzo, Byte), &H10, startAddress, ByteDataValue)
        serialPort.Write(data, 0, data.Length)
        ChiudiPorta()
    End Sub

    ''' <summary>
    ''' Gives the monitoring window back, as MetroTabItem6_Click took it away.
    ''' </summary>
    Private Sub Programmazione_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Timer1 is switched back on last, after Form1 has been enabled and shown again.
        Grafico.Hide()
        Form1.Enabled = True
        Form1.Show()
        Form1.Timer1.Enabled = True
    End Sub

End Class
