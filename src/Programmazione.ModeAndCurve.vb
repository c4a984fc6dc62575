' Switches a connected device among three operating modes and draws a heating curve for the second
' mode. A mode is chosen with a radio button or with a picture box. Either way, the code moves the
' gauge marker and colours the matching gauge text red. It then writes the mode number to holding
' register 1002 over the serial port, between ApriPorta and ChiudiPorta. Finally it shows only the
' group box and label for that mode. The second mode also places the Grafico window beside the
' form and redraws the curve through impostagrafico, which the four text-box handlers call too
' whenever all four fields are filled.
Imports DevComponents.Instrumentation
Imports System.Timers




Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class Programmazione
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the series built by the latest impostagrafico call. Each redraw clears the chart's
    ''' series and assigns a new one here.
    ''' </summary>
    Public seriet As Series

    ''' <summary>
    ''' The three group boxes correspond to the three modes. Every mode handler leaves exactly one
    ''' of them visible.
    ''' </summary>
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Handles a user click on the first mode. The steps run only if RadioButton1 is checked when
    ''' the click is handled.
    ''' </summary>
    Private Sub RadioButton1_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton1.Click
        ' TryCast returns Nothing when a gauge item is not a GaugeText, and the ForeColor
        ' assignments below would then throw.
        Dim Text1 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text1"), GaugeText)
        Dim Text2 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text2"), GaugeText)
        Dim Text3 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text3"), GaugeText)

        ' The slave address comes from the application settings. The conversion throws if the
        ' stored value cannot be a byte in the range 0 to 255.
        Dim slaveAddress As Byte = CType(My.Settings.indirizzo, Byte)
        ' 0x10 is the Modbus function code for writing multiple holding registers.
        Dim FunctionCode As Byte = &H10

        If RadioButton1.Checked Then


            GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = 0
            ' Each mode has its own label, and only the selected mode's label is shown.
            LabelX1.Visible = True
            LabelX2.Visible = False
            LabelX3.Visible = False
            Text1.ForeColor = Color.Red
            Text2.ForeColor = Color.Black
            Text3.ForeColor = Color.Black

            ApriPorta()

            ' The mode is stored in register 1002 as 0, 1 or 2, matching the gauge marker value.
            Dim startAddress As UInt16 = 1002
            Dim Data1 As UInt16() = {0}
            ' Only one register value is sent, so the frame carries a single word.
            Dim ByteDataValue As Byte() = DataType.Word.ToByteArray(Data1)
            ' The frame is built and written between ApriPorta and ChiudiPorta. If the write
            ' throws, the marker and labels above have already changed but the group boxes and
            ' chart below keep the previous mode.
            Dim data() As Byte = WriteHoldingRegisters(slaveAddress, FunctionCode, startAddress, ByteDataValue)
            ' The whole frame is written in one call, and no reply is read before the port is
            ' closed.
            serialPort.Write(data, 0, data.Length)
            ChiudiPorta()
            GroupBox1.Visible = True
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            ' The curve window is shown only in the second mode, so it is hidden here.
            Grafico.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Selects the second mode. Unlike the other two modes, this one also brings up the curve
    ''' window.
    ''' </summary>
    Private Sub RadioButton2_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton2.Click

        Dim Text1 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text1"), GaugeText)
        Dim Text2 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text2"), GaugeText)
        Dim Text3 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text3"), GaugeText)


        Dim slaveAddress As Byte = CType(My.Settings.indirizzo, Byte)
        Dim FunctionCode As Byte = &H10

        If RadioButton2.Checked Then

            ' Marker position 1 is the middle of the three positions, and it matches the value
            ' written to register 1002 below.
            GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = 1

            Text2.ForeColor = Color.Red
            Text1.ForeColor = Color.Black
            Text3.ForeColor = Color.Black

            ApriPorta()

            Dim startAddress As UInt16 = 1002
            Dim Data1 As UInt16() = {1}
            Dim ByteDataValue As Byte() = DataType.Word.ToByteArray(Data1)
            Dim data() As Byte = WriteHoldingRegisters(slaveAddress, FunctionCode, startAddress, ByteDataValue)
            serialPort.Write(data, 0, data.Length)
            ChiudiPorta()
            GroupBox1.Visible = False
            GroupBox2.Visible = True
            GroupBox3.Visible = False

            LabelX1.Visible = False
            LabelX2.Visible = True
            LabelX3.Visible = False

            Grafico.Visible = True
            ' Puts the chart window 10 pixels to the right of the form's right edge, aligned with
            ' the form's top. For example, a form at X = 100 with width 600 places it at X = 710.
            Grafico.Location = New Point(Location.X + Me.Width + 10, Location.Y)
            ' As in the TextChanged handlers, the curve is drawn once all four fields hold a value.
            If TextBox10.Text <> "" And TextBox9.Text <> "" And TextBox8.Text <> "" And TextBox7.Text <> "" Then
                impostagrafico(Convert.ToDouble(TextBox10.Text), Convert.ToDouble(TextBox9.Text), Convert.ToDouble(TextBox8.Text), Convert.ToDouble(TextBox7.Text))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Selects the third mode. Like the first mode, it hides the curve window.
    ''' </summary>
    Private Sub RadioButton3_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton3.Click

        Dim Text1 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text1"), GaugeText)
        Dim Text2 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text2"), GaugeText)
        Dim Text3 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text3"), GaugeText)

        Dim slaveAddress As Byte = CType(My.Settings.indirizzo, Byte)
        Dim FunctionCode As Byte = &H10

        If RadioButton3.Checked Then

            ' Marker position 2 matches the value 2 written to the register below.
            GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = 2

            Text3.ForeColor = Color.Red
            Text1.ForeColor = Color.Black
            Text2.ForeColor = Color.Black


            ApriPorta()

            Dim startAddress As UInt16 = 1002
            Dim Data1 As UInt16() = {2}
            Dim ByteDataValue As Byte() = DataType.Word.ToByteArray(Data1)
            Dim data() As Byte = WriteHoldingRegisters(slaveAddress, FunctionCode, startAddress, ByteDataValue)
            serialPort.Write(data, 0, data.Length)
            ChiudiPorta()
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox3.Visible = True
            LabelX1.Visible = False
            LabelX2.Visible = False
            LabelX3.Visible = True
            ' The chart is hidden, but its series stay as they are until the next redraw.
            Grafico.Visible = False

        End If

    End Sub

    '------------------------------ PROCEDURA IMPOSTAZIONE DEL GRAFICO --------------------------'
    Private Sub impostagrafico(c1 As Double, c2 As Double, c3 As Double, c4 As Double)

        ' Builds a 41-point line of supply temperature against outside temperature. Each value is
        ' the outside temperature times c1, negated, plus c2, then held between c3 and c4.
        Dim indicePunto As Integer
        Dim mandata As Double
        Dim c As Integer
        ' Clearing first means every call replaces the curve instead of adding another line. It
        ' also guarantees that the new series is Series(0).
        Grafico.Chart1.Series.Clear()

        seriet = Grafico.Chart1.Series.Add("temperatura")

        ' The chart must already contain a title named Title1, or this lookup throws.
        Grafico.Chart1.Titles("Title1").Text = "Curva climatica riscaldamento"
        seriet.Color = Color.Black

        Grafico.Chart1.Titles("Title1").Font = New Font("Tahoma", 10, FontStyle.Bold)
        ' Indexed X values put the points at equal spacing in the order they are added. Because
        ' the loop runs downward, the axis goes from +20 on the left to -20 on the right.
        Grafico.Chart1.Series(0).IsXValueIndexed = True
        seriet.BorderWidth = 2
        seriet.MarkerSize = 8
        seriet.MarkerStyle = MarkerStyle.Diamond
        seriet.LabelForeColor = Color.White
        seriet.BackGradientStyle = GradientStyle.TopBottom
        seriet.BorderColor = Color.Azure
        seriet.BackSecondaryColor = Color.CornflowerBlue
        seriet.ChartType = SeriesChartType.Line
        seriet.SmartLabelStyle.Enabled = True
        seriet.SmartLabelStyle.AllowOutsidePlotArea = LabelOutsidePlotAreaStyle.Yes
        seriet.SmartLabelStyle.IsMarkerOverlappingAllowed = False
        seriet.SmartLabelStyle.MovingDirection = LabelAlignmentStyles.Right



        ' The outside temperature runs from 20 down to -20 in steps of 1, giving 41 points.
        For c = 20 To -20 Step -1
            ' Worked example with c1 = 1.5, c2 = 30, c3 = 20 and c4 = 60: at c = 20 the raw value
            ' is 0, which is raised to 20. At c = -10 the value is 45. At c = -20 the value is
            ' exactly 60 and is not capped.
            mandata = -(c * c1) + c2
            ' The lower limit is tested first. If c3 is larger than c4, a value below c3 becomes
            ' c3 and the upper limit is never checked against it.
            If mandata < c3 Then
                mandata = c3
            ElseIf mandata > c4 Then
                mandata = c4
            End If
            ' AddXY returns the index of the new point, and that index is used to attach the
            ' tooltip to that exact point.
            indicePunto = seriet.Points.AddXY(c, mandata)
            ' The chart replaces the VALX and VALY keywords with the point's values, formatted
            ' with two decimals.
            seriet.Points(indicePunto).ToolTip = ("T. esterna: [ #VALX{F2} ] °C\nT. mandata: [ #VALY{F2} ] °C")
        Next


    End Sub

    ''' <summary>
    ''' Redraws whenever this field changes and all four fields hold text, even while the curve
    ''' window is hidden.
    ''' </summary>
    Private Sub TextBox10_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox10.TextChanged
        If TextBox10.Text <> "" And TextBox9.Text <> "" And TextBox8.Text <> "" And TextBox7.Text <> "" Then
            impostagrafico(Convert.ToDouble(TextBox10.Text), Convert.ToDouble(TextBox9.Text), Convert.ToDouble(TextBox8.Text), Convert.ToDouble(TextBox7.Text))
        End If

    End Sub

    ''' <summary>
    ''' Uses the same all-fields check and redraw as the TextBox10 handler.
    ''' </summary>
    Private Sub TextBox9_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox9.TextChanged
        If TextBox10.Text <> "" And TextBox9.Text <> "" And TextBox8.Text <> "" And TextBox7.Text <> "" Then
            impostagrafico(Convert.ToDouble(TextBox10.Text), Convert.ToDouble(TextBox9.Text), Convert.ToDouble(TextBox8.Text), Convert.ToDouble(TextBox7.Text))
        End If

    End Sub

    ''' <summary>
    ''' Uses the same all-fields check and redraw as the TextBox10 handler.
    ''' </summary>
    Private Sub TextBox8_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox8.TextChanged
        If TextBox10.Text <> "" And TextBox9.Text <> "" And TextBox8.Text <> "" And TextBox7.Text <> "" Then
            impostagrafico(Convert.ToDouble(TextBox10.Text), Convert.ToDouble(TextBox9.Text), Convert.ToDouble(TextBox8.Text), Convert.ToDouble(TextBox7.Text))
        End If


    End Sub

    ''' <summary>
    ''' Uses the same all-fields check and redraw as the TextBox10 handler.
    ''' </summary>
    Private Sub TextBox7_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox7.TextChanged
        If TextBox10.Text <> "" And TextBox9.Text <> "" And TextBox8.Text <> "" And TextBox7.Text <> "" Then
            impostagrafico(Convert.ToDouble(TextBox10.Text), Convert.ToDouble(TextBox9.Text), Convert.ToDouble(TextBox8.Text), Convert.ToDouble(TextBox7.Text))
        End If


    End Sub

    ''' <summary>
    ''' Selects the first mode from its picture. It sets the radio buttons from code, which raises
    ''' CheckedChanged rather than Click, so RadioButton1_Click does not run again and the register
    ''' is written only once.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click

        RadioButton1.Checked = True
        RadioButton2.Checked = False
        RadioButton3.Checked = False

        Dim Text1 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text1"), GaugeText)
        Dim Text2 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text2"), GaugeText)
        Dim Text3 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text3"), GaugeText)

        Dim slaveAddress As Byte = CType(My.Settings.indirizzo, Byte)
        Dim FunctionCode As Byte = &H10

        ' RadioButton1 was checked just above, so this branch always runs.
        If RadioButton1.Checked Then


            GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = 0
            LabelX1.Visible = True
            LabelX2.Visible = False
            LabelX3.Visible = False
            Text1.ForeColor = Color.Red
            Text2.ForeColor = Color.Black
            Text3.ForeColor = Color.Black

            ApriPorta()

            Dim startAddress As UInt16 = 1002
            Dim Data1 As UInt16() = {0}
            Dim ByteDataValue As Byte() = DataType.Word.ToByteArray(Data1)
            Dim data() As Byte = WriteHoldingRegisters(slaveAddress, FunctionCode, startAddress, ByteDataValue)
            serialPort.Write(data, 0, data.Length)
            ChiudiPorta()
            GroupBox1.Visible = True
            GroupBox2.Visible = False
            GroupBox3.Visible = False
            Grafico.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Selects the second mode from its picture, setting the radio buttons and then repeating the
    ''' steps of RadioButton2_Click.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click

        RadioButton1.Checked = False
        RadioButton2.Checked = True
        RadioButton3.Checked = False


        Dim Text1 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text1"), GaugeText)
        Dim Text2 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text2"), GaugeText)
        Dim Text3 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text3"), GaugeText)


        Dim slaveAddress As Byte = CType(My.Settings.indirizzo, Byte)
        Dim FunctionCode As Byte = &H10

        ' Always true here, because RadioButton2 was checked at the start of this handler.
        If RadioButton2.Checked Then

            GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = 1

            Text2.ForeColor = Color.Red
            Text1.ForeColor = Color.Black
            Text3.ForeColor = Color.Black

            ApriPorta()

            Dim startAddress As UInt16 = 1002
            Dim Data1 As UInt16() = {1}
            Dim ByteDataValue As Byte() = DataType.Word.ToByteArray(Data1)
            Dim data() As Byte = WriteHoldingRegisters(slaveAddress, FunctionCode, startAddress, ByteDataValue)
            serialPort.Write(data, 0, data.Length)
            ChiudiPorta()
            GroupBox1.Visible = False
            GroupBox2.Visible = True
            GroupBox3.Visible = False

            LabelX1.Visible = False
            LabelX2.Visible = True
            LabelX3.Visible = False

            Grafico.Visible = True
            Grafico.Location = New Point(Location.X + Me.Width + 10, Location.Y)
            ' As in the TextChanged handlers, the curve is drawn once all four fields hold a value.
            If TextBox10.Text <> "" And TextBox9.Text <> "" And TextBox8.Text <> "" And TextBox7.Text <> "" Then
                impostagrafico(Convert.ToDouble(TextBox10.Text), Convert.ToDouble(TextBox9.Text), Convert.ToDouble(TextBox8.Text), Convert.ToDouble(TextBox7.Text))
            End If

        End If


    End Sub

    ''' <summary>
    ''' Selects the third mode from its picture, setting the radio buttons and then repeating the
    ''' steps of RadioButton3_Click.
    ''' </summary>
    Private Sub PictureBox3_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox3.Click

        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = True

        Dim Text1 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text1"), GaugeText)
        Dim Text2 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text2"), GaugeText)
        Dim Text3 As GaugeText = TryCast(GaugeControl1.GaugeItems.Item("Text3"), GaugeText)

        Dim slaveAddress As Byte = CType(My.Settings.indirizzo, Byte)
        Dim FunctionCode As Byte = &H10

        ' Always true here, because RadioButton3 was checked at the start of this handler.
        If RadioButton3.Checked Then

            GaugeControl1.LinearScales.Item("Scale1").Pointers.Item("Marker").Value = 2

            Text3.ForeColor = Color.Red
            Text1.ForeColor = Color.Black
            Text2.ForeColor = Color.Black


            ApriPorta()

            Dim startAddress As UInt16 = 1002
            Dim Data1 As UInt16() = {2}
            Dim ByteDataValue As Byte() = DataType.Word.ToByteArray(Data1)
            Dim data() As Byte = WriteHoldingRegisters(slaveAddress, FunctionCode, startAddress, ByteDataValue)
            serialPort.Write(data, 0, data.Length)
            ChiudiPorta()
            GroupBox1.Visible = False
            GroupBox2.Visible = False
            GroupBox3.Visible = True
            LabelX1.Visible = False
            LabelX2.Visible = False
            LabelX3.Visible = True
            Grafico.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' MouseHover fires only after the pointer rests over the picture, so the highlighted image
    ''' appears with a short delay. MouseLeave restores the normal image.
    ''' </summary>
    Private Sub PictureBox1_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureBox1.MouseHover
        PictureBox1.Image = My.Resources.PUFISEL
    End Sub

    Private Sub PictureBox1_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.Image = My.Resources.PUFINOSEL
    End Sub

    ''' <summary>
    ''' Same hover swap as PictureBox1, using the second mode's images.
    ''' </summary>
    Private Sub PictureBox2_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureBox2.MouseHover

        PictureBox2.Image = My.Resources.CLIMSEL
    End Sub

    Private Sub PictureBox2_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PictureBox2.MouseLeave
        PictureBox2.Image = My.Resources.CLIMNOSEL
    End Sub

    ''' <summary>
    ''' Same hover swap as PictureBox1, using the third mode's images.
    ''' </summary>
    Private Sub PictureBox3_MouseHover(sender As System.Object, e As System.EventArgs) Handles PictureBox3.MouseHover
        PictureBox3.Image = My.Resources.SETPSEL
    End Sub

    Private Sub PictureBox3_MouseLeave(sender As System.Object, e As System.EventArgs) Handles PictureBox3.MouseLeave
        PictureBox3.Image = My.Resources.SETPNOSEL
    End Sub
End Class
