Imports System.IO.Ports
Partial Public Class Programmazione
    Inherits System.Windows.Forms.Form

    Public seriale As String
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

    ''' <summary>
    ''' Reuses the shared SceltaTemperatura gauge for a time value from 1 to 10 s. Every scale
    ''' setting is reassigned because other clicks leave their own.
    ''' </summary>
    Private Sub TextBox2_Click(sender As System.Object, e As System.EventArgs) Handles TextBox2.Click
        Dim gaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems("Text2"), DevComponents.Instrumentation.GaugeText) 'assign text2 in the group of gaugeitems to gaugetext
        tempprogrammaz = 7
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MaxValue = 10
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MinValue = 1
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MajorTickMarks.Interval = 3
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").MinorTickMarks.Interval = 1
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Labels.Interval = 3
        ' CDbl throws on empty or non-numeric text, before the dialog opens.
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Bar").Value = CDbl(TextBox2.Text)
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Marker").Value = CDbl(TextBox2.Text)
        ' Lets the time move in 0.1 s steps.
        SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Marker").SnapInterval = 0.1
        gaugeText.Text = TextBox2.Text + " Sec"
        SceltaTemperatura.Show()
    End Sub

    ''' <summary>
    ''' Same gauge setup as TextBox2, with the same tempprogrammaz value, but reading and labelling
    ''' TextBox12.
    ''' </summary>
    Private Sub TextBox12_Click(sender As System.Object, e As System.EventArgs) Handles TextBox12.Click
        Dim gaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems("Text2"), DevComponents.Instrumentation.GaugeText) 'assign text2 in the group of gaugeitems to gaugetext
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
    ''' <summary>
    ''' Reads 20 holding registers from 1000 on the device and fills column 2 of
    ''' Form1.DataGridViewX1 with the results. Mode 0, 1 or 2 also switches the diagram, visible
    ''' rows and labels. Every path leaves through Fine.
    ''' </summary>
    Private Sub Carica_Tab_Parametri()
        Try
            ' Port name comes from My.Settings.seriale, not from the seriale field. The line is
            ' 19200 baud, 8N1.
            serialPort = New SerialPort(My.Settings.seriale, 19200, Parity.None, 8, StopBits.One)
            serialPort.Open()
        Catch ex As Exception
            ' Any open failure disables Form1.Timer1 before the message and the jump to Fine.
            Form1.Timer1.Enabled = False
            MessageBox.Show(Me, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GoTo Fine
        End Try
        ' CByte throws if the stored address is outside 0 to 255.
        Dim holingRegister As Byte = CByte(My.Settings.indirizzo)
        Dim functionCodeRead As Byte = &H3 'READ
        Dim startAddress As UShort = 1000
        Dim lenght As Integer = 20


        Dim hA As Byte() = Form1.ReadHolingRegisters(holingRegister, functionCodeRead, startAddress, CUShort(lenght))

        Form1.txtSendMsg.Text = Form1.DisplayValue(hA)
        serialPort.Write(hA, 0, hA.Length)
        ' Only what arrived in these fixed 100 ms is read. At 19200 baud a 45-byte reply (3 header
        ' + 40 data + 2 CRC) takes about 23 ms.
        System.Threading.Thread.Sleep(100)
        ' Fewer than six bytes counts as no device. A five-byte Modbus exception reply therefore
        ' also ends up at "Device not found".
        If serialPort.BytesToRead > 5 Then

            ' In VB the bound is the upper index, so this buffer has BytesToRead + 1 elements.
            Dim rBuffer As Byte() = New Byte(serialPort.BytesToRead) {}

            serialPort.Read(rBuffer, 0, rBuffer.Length)
            Form1.txtReceiMsg.Text = Form1.DisplayValue(rBuffer)

            ' Get Result Modbus
            Dim iBuffer As Byte() = New Byte(rBuffer.Length - 5) {}
            ' Skips the three Modbus reply header bytes (slave address, function code, byte
            ' count). iBuffer gets rBuffer.Length - 4 elements.
            Array.Copy(rBuffer, 3, iBuffer, 0, iBuffer.Length)
            Dim iValue As UShort() = DataType.Word.ToArray(iBuffer)

            Form1.txtResult.Text = String.Empty
            Dim i = 0
            Dim v = 0

            Dim temp As String
            For Each _Value As UShort In iValue
                Form1.txtResult.Text += String.Format("{0}/", _Value)
                ' Only even-indexed words are used. v counts the words taken and is the grid row,
                ' so 20 registers fill rows 0 to 9, which must exist.
                If i Mod 2 = 0 Then
                    temp = String.Format("{0}" & vbCrLf, _Value)
                    If v = 1 Then
                        ' Stored in tenths: 235 shows as 23.5.
                        Form1.DataGridViewX1.Rows(v).Cells(2).Value = CDbl(temp) / 10
                    ElseIf v = 2 Then
                        ' The mode register picks the diagram image and which rows and labels
                        ' show. Any other value is written as its text and leaves the layout
                        ' unchanged.
                        Select Case _Value
                            Case 0
                                Form1.DataGridViewX1.Rows(v).Cells(2).Value = "MISC. PUNTO FISSO"
                                Form1.DataGridViewX2.Rows(12).Visible = False
                                Form1.DataGridViewX2.Rows(13).Visible = False
                                Form1.DataGridViewX2.Rows(14).Visible = False
                                Form1.DataGridViewX2.Rows(15).Visible = False
                                Form1.DataGridViewX2.Rows(16).Visible = False
                                Form1.PictureBox1.Image = My.Resources.PUFINOSEL
                                Form1.LabelX1.Text = "INGRESSO ACQUA" + vbCrLf + "CALDA"
                                Form1.LabelX2.Text = "INGRESSO ACQUA" + vbCrLf + "FREDDA"
                                Form1.LabelX3.Text = "USCITA ACQUA" + vbCrLf + "MISCELATA"
                                ' Shows whatever DataGridViewX2 row 11 holds now, not a value read
                                ' in this call.
                                Form1.LabelX7.Text = Form1.DataGridViewX2.Rows(11).Cells(2).Value & " °C"
                                Form1.LabelX8.Visible = True
                                Form1.LabelX9.Visible = True
                                Form1.LabelX10.Visible = False
                                Form1.LabelX11.Visible = False
                                Form1.LabelX12.Visible = False
                                Form1.LabelX13.Visible = False
                                Form1.LabelX14.Visible = False
                                Form1.LabelX19.Visible = False
                                Form1.LabelX20.Visible = False
                                Form1.LabelX21.Visible = False
                                Form1.LabelX22.Visible = False
                                Form1.LabelX23.Visible = False
                            ' Unlike cases 0 and 2, this leaves the LabelX1 to LabelX3 texts as
                            ' they were.
                            Case 1
                                Form1.DataGridViewX1.Rows(v).Cells(2).Value = "FUNZIONE CLIMATICA"
                                Form1.DataGridViewX2.Rows(12).Visible = True
                                Form1.DataGridViewX2.Rows(13).Visible = True
                                Form1.DataGridViewX2.Rows(14).Visible = True
                                Form1.DataGridViewX2.Rows(15).Visible = True
                                Form1.DataGridViewX2.Rows(16).Visible = False
                                Form1.PictureBox1.Image = My.Resources.CLIMNOSEL
                                Form1.LabelX8.Visible = True
                                Form1.LabelX9.Visible = True
                                Form1.LabelX10.Visible = True
                                Form1.LabelX11.Visible = True
                                Form1.LabelX12.Visible = True
                                Form1.LabelX13.Visible = True
                                Form1.LabelX14.Visible = True
                                Form1.LabelX19.Visible = False
                                Form1.LabelX20.Visible = False
                                Form1.LabelX21.Visible = False
                                Form1.LabelX22.Visible = False
                                Form1.LabelX23.Visible = False
                                Form1.LabelX7.Image = My.Resources.iconfinder_9_2169613
                                Form1.LabelX9.Text = Form1.DataGridViewX2.Rows(13).Cells(2).Value & " °C"
                            Case 2
                                Form1.DataGridViewX1.Rows(v).Cells(2).Value = "IMP. ANALOGICA SETPOINT"
                                Form1.DataGridViewX2.Rows(12).Visible = False
                                Form1.DataGridViewX2.Rows(13).Visible = False
                                Form1.DataGridViewX2.Rows(14).Visible = False
                                Form1.DataGridViewX2.Rows(15).Visible = False
                                Form1.DataGridViewX2.Rows(16).Visible = True
                                Form1.PictureBox1.Image = My.Resources.SETPNOSEL
                                Form1.LabelX1.Text = "INGRESSO ACQUA" + vbCrLf + "CALDA"
                                Form1.LabelX2.Text = "INGRESSO ACQUA" + vbCrLf + "FREDDA"
                                Form1.LabelX3.Text = "USCITA ACQUA" + vbCrLf + "MISCELATA"
                                Form1.LabelX8.Visible = True
                                Form1.LabelX9.Visible = True
                                Form1.LabelX10.Visible = False
                                Form1.LabelX11.Visible = False
                                Form1.LabelX12.Visible = False
                                Form1.LabelX13.Visible = False
                                Form1.LabelX14.Visible = False
                                Form1.LabelX19.Visible = True
                                Form1.LabelX20.Visible = True
                                Form1.LabelX21.Visible = True
                                Form1.LabelX22.Visible = True
                                Form1.LabelX23.Visible = True
                                Form1.LabelX7.Text = Form1.DataGridViewX2.Rows(11).Cells(2).Value & " °C"
                                Form1.LabelX9.Text = Form1.DataGridViewX2.Rows(16).Cells(2).Value & " °C"
                            Case Else
                                Form1.DataGridViewX1.Rows(v).Cells(2).Value = temp
                        End Select
                    ElseIf v = 4 Then
                        ' Also tenths, as for row 1.
                        Form1.DataGridViewX1.Rows(v).Cells(2).Value = CDbl(temp) / 10
                    Else
                        ' Values from 60000 up are shown as negatives, e.g. 65526 becomes -10.
                        ' 32768 to 59999 stay positive.
                        If _Value < 60000 Then
                            Form1.DataGridViewX1.Rows(v).Cells(2).Value = _Value
                        Else
                            Form1.DataGridViewX1.Rows(v).Cells(2).Value = -(65536 - _Value)
                        End If
                    End If
                    v = v + 1
                End If
                i = i + 1
            Next
        Else
            ' The port is still open here and is closed at Fine.
            MsgBox("Device not found", MsgBoxStyle.Critical, "Comication Error")
            impostazioni.Show()
            Me.Hide()
            GoTo Fine
        End If

        ' Copies by row index, so ParametriDgv needs at least as many rows as DataGridViewX1.
        If Parametri.Visible Then
            For Each riga As DataGridViewRow In Form1.DataGridViewX1.Rows
                Parametri.ParametriDgv.Rows(riga.Index).Cells(2).Value = riga.Cells(2).Value
            Next
        End If

Fine:
        serialPort.Close()
    End Sub

    ''' <summary>
    ''' Sets up the shared gauge for a temperature from -15 to 90 °C in 1 °C steps.
    ''' </summary>
    Private Sub TextBox1_Click(sender As System.Object, e As System.EventArgs) Handles TextBox1.Click
        Dim gaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems("Text2"), DevComponents.Instrumentation.GaugeText) 'assign text2 in the group of gaugeitems to gaugetext
        tempprogrammaz = 10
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

    ''' <summary>
    ''' Same setup as TextBox1, with tempprogrammaz 11 and TextBox3 as the source.
    ''' </summary>
    Private Sub TextBox3_Click(sender As System.Object, e As System.EventArgs) Handles TextBox3.Click
        Dim gaugeText = TryCast(SceltaTemperatura.GaugeControl1.GaugeItems("Text2"), DevComponents.Instrumentation.GaugeText) 'assign text2 in the group of gaugeitems to gaugetext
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

End Class
