' Handles Form1's startup and its switch to the programming screen, using Modbus requests over the
' serial port named in My.Settings.seriale at 19200 baud, 8 data bits, no parity, one stop bit.
' Form1_Shown builds and loads the parameter tables and starts Timer1 unless errore is 1. It then
' reads up to 53 date records from registers starting at 9000 and finds the earliest, and finally
' arranges the main picture and labels for the regulation mode shown in DataGridViewX1.
' MetroTabItem6_Click stops Timer1, hides this form and fills Programmazione from 52 registers
' starting at 1000. Each exchange writes one request, waits a fixed 100 ms, and counts more than
' five waiting bytes as a reply.
Imports System.IO.Ports
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Resources
Imports System.Threading
Imports System.Globalization
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Instrumentation


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tested right after Carica_Tab_Parametri. A value of 1 makes Form1_Shown skip the remaining
    ''' loads and the date readout, keep Timer1 stopped, and go straight to closing the port and
    ''' laying out the screen.
    ''' </summary>
    Public errore As Integer
    Public p As Integer

    ''' <summary>
    ''' Form1_Shown moves, shows and hides several of these controls according to the regulation
    ''' mode.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelX1 As LabelX
    Friend WithEvents LabelX2 As LabelX
    Friend WithEvents LabelX3 As LabelX
    Friend WithEvents LabelX4 As LabelX
    Friend WithEvents LabelX6 As LabelX
    Friend WithEvents LabelX8 As LabelX
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents LabelX16 As LabelX
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents LabelX17 As LabelX
    Friend WithEvents LabelX18 As LabelX
    Friend WithEvents LabelX23 As LabelX
    Friend WithEvents LabelX24 As LabelX
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox

    Private Sub Form1_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim Subtotalizzato As Integer
        Dim startdat As UShort

        Me.LabelX16.Text = "Nodo Modbus: " & impostazioni.TextBoxX2.Text

        ' The four Tabella_ calls run before any Carica_Tab_ call. The layout code at the end of
        ' this method reads fixed rows of DataGridViewX1 and DataGridViewX2, so those grids must
        ' have that many rows by then.
        Tabella_Parametri()
        Tabella_Fabbrica()
        Tabella_ctrl()
        Tabella_Stato()

        Carica_Tab_Parametri()
        If errore = 1 Then
            Timer1.Enabled = False
        Else

            Carica_Tab_Fabbrica()
            Carica_Tab_CTRL()
            ' Timer1 refreshes the status every 2 s; a failure in Carica_Tab_Stato stops it again.
            Timer1.Enabled = True
            Carica_Tab_Stato()


            Dim mese, bit_giorno_mese, mese_testo As String
            Dim giorno, giorno_testo As String
            Dim giorno_mese, anno, datas As String

            Dim start_data As Integer = 9000
            Dim numbyte As Integer = 16
            Dim loopdat As Integer

            ' One slot more than the 53 records, so the last one is compared as the search below
            ' skips only the top slot.
            Dim Arr_Data(53) As String
            Dim PiuStorica As Date

            Try
                serialPort = New SerialPort(My.Settings.seriale, 19200, Parity.None, 8, StopBits.One)
                serialPort.Open()
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                GoTo Fine
            End Try

            ' One Modbus read is made per record. The loop stops early at the first all-zero or
            ' unparsable date, and jumps to Fine when a reply is missing.
            For j As Integer = 0 To 52     'DATA ALLARME 1 & 2 ACQUISIZIONE DATA LUNG E DATA RIM SALVO NELL'ARRAY SOLO LA MINORE

                Dim Indirizzo As Byte = My.Settings.indirizzo
                Dim comando As Byte = 3


                ' The first block starts at register 9000. Each later block starts one past the
                ' previous Subtotalizzato.
                If j = 0 Then
                    startdat = start_data + (j * numbyte)
                End If

                If j > 0 Then
                    startdat = Subtotalizzato + 1
                End If

                loopdat = numbyte - 1

                ' Math.Round uses banker's rounding, so Round(15 / 2) is 8 and Subtotalizzato is
                ' startdat + 7. The next block then starts 8 above this one: 9000, 9008, 9016 and
                ' so on.
                Subtotalizzato = startdat + (Math.Round(loopdat / 2, 0) - 1)

                ' Function code 3 reads holding registers. Each request asks for loopdat, that is
                ' 15 registers, starting at startdat.
                Dim data_sent As Byte() = ReadHoldingRegisters(Indirizzo, comando, startdat, loopdat)
                txtSendMsg.Text = DisplayValue(data_sent)
                serialPort.Write(data_sent, 0, data_sent.Length)
                ' The wait is fixed. A reply that arrives later than 100 ms is seen as no reply on
                ' the check below.
                Thread.Sleep(100)

                ' Five or fewer bytes count as no answer. The jump to Fine then skips the search
                ' for the earliest date, and the dates read so far stay unused.
                If serialPort.BytesToRead > 5 Then
                    ' New Byte(n) creates n + 1 elements, one more than the bytes waiting. Read
                    ' fills only what is available.
                    Dim data_received As Byte() = New Byte(serialPort.BytesToRead) {}
                    serialPort.Read(data_received, 0, data_received.Length)
                    txtReceiMsg.Text = DisplayValue(data_received)

                    ' The buffer holds the received length minus four bytes. The copy starts at
                    ' index 3, past the slave address, function code and byte count that open a
                    ' Modbus reply.
                    Dim data_value As Byte() = New Byte(data_received.Length - 5) {}

                    Array.Copy(data_received, 3, data_value, 0, data_value.Length)

                    Dim ints As UShort() = DataType.Word.ToArray(data_value)

                    txtResult.Text = String.Empty
                    Dim i As Integer = 0

                    giorno_mese = ""
                    anno = ""
                    datas = ""

                    ' Only even-indexed words are used. Word 0 packs the day and month and word 2
                    ' holds the year; odd-indexed words are only echoed into txtResult.
                    For Each data As UShort In ints
                        txtResult.Text += String.Format("{0}/", data)
                        If i Mod 2 = 0 Then
                            Dim testo As String = String.Format("{0}" & vbNewLine, data)
                            Select Case i
                                Case 0

                                    bit_giorno_mese = bitizzo(testo)

                                    ' The month comes from the last eight characters of the bit
                                    ' string bitizzo returns.
                                    mese = BinToInt(Strings.Right(bit_giorno_mese, 8))
                                    If Len(mese) = 1 Then
                                        mese_testo = "0" & mese
                                    Else
                                        mese_testo = mese
                                    End If


                                    ' The day comes from the eight characters that begin seventeen
                                    ' from the right end. This leaves the ninth character from the
                                    ' right unused. A one-digit value such as 7 is padded to 07.
                                    giorno = BinToInt(Strings.Left(Strings.Right(bit_giorno_mese, 17), 8))
                                    If Len(giorno) = 1 Then
                                        giorno_testo = "0" & giorno
                                    Else
                                        giorno_testo = giorno
                                    End If

                                    ' The day fills the dd part of the date parsed below and the
                                    ' month the MM part.
                                    giorno_mese = giorno_testo & "/" & mese_testo


                                    ' An all-zero day and month marks the end of the stored
                                    ' records. ReDim Preserve cuts the array to upper bound j. For
                                    ' example, if record 5 is the marker, slots 0 to 5 remain and
                                    ' the search below checks 0 to 4, which are exactly the
                                    ' records read.
                                    If giorno_mese = "00/00" Then
                                        ReDim Preserve Arr_Data(j)
                                        GoTo Fine1
                                    End If

                                Case 2
                                    anno = CStr(data)

                            End Select
                            datas = giorno_mese & "/" & anno

                        End If
                        i = i + 1

                    Next
                    ' datas is rebuilt after every even word, so after the loop it holds
                    ' giorno_mese/anno from words 0 and 2. A string that is not a valid dd/MM/yyyy
                    ' date ends the list as the all-zero marker does.
                    Try
                        ' Assigning the parsed Date to a String element stores its text form. The
                        ' comparison below works on that text.
                        Arr_Data(j) = Date.ParseExact(datas, "dd/MM/yyyy", DateTimeFormatInfo.InvariantInfo)
                    Catch ex As FormatException
                        ReDim Preserve Arr_Data(j)
                        GoTo Fine1
                    End Try

                Else
                    GoTo Fine
                End If


                ' Leftover bytes from this exchange are cleared so they are not counted in the
                ' next reply's BytesToRead.
                serialPort.DiscardInBuffer()
                serialPort.DiscardOutBuffer()

            Next j

Fine1:          'VADO A PRENDERE LA DATA + STORICA

            ' Today has no time of day. Starting from today means the result is the earliest
            ' stored date before today, or today if none is earlier.
            PiuStorica = Today

            ' The upper bound is UBound minus one, so the last slot is never compared. After an
            ' early stop that slot is the marker's index; after a full run it is the spare 54th
            ' slot.
            For i As Integer = 0 To UBound(Arr_Data) - 1             'MAGGIOR ALR0

                If Arr_Data(i) < PiuStorica Then
                    PiuStorica = Arr_Data(i)
                End If

            Next

        End If

Fine:

        ' The null-conditional call skips Close when serialPort is Nothing, as on the errore = 1
        ' path if no port was ever assigned.
        serialPort?.Close()

        p = 0

        ' The text in column 2 of row 2 selects one of three layouts. Any other text leaves the
        ' picture and label positions unchanged.
        If DataGridViewX1.Rows(2).Cells(2).Value = "MISC. PUNTO FISSO" Then

            If DataGridViewX2.Rows(10).Cells(2).Value = "REGOLAZIONE" Then
                PictureBox2.Image = My.Resources.PUNTOFISSO
            Else
                PictureBox2.Image = My.Resources.PUNTOFISSO
            End If
            LabelX17.Visible = False
            LabelX18.Visible = False

            LabelX1.Visible = True
            LabelX2.Visible = True
            LabelX3.Visible = True

            LabelX4.Location = New Point(580, 41)

            LabelX5.Location = New Point(580, 73)

            LabelX6.Location = New Point(471, 409)

            LabelX7.Location = New Point(478, 450)

            LabelX8.Location = New Point(204, 93)

            LabelX9.Location = New Point(204, 128)

            LabelX24.Location = New Point(363, 96)

            PictureBox1.Location = New Point(75, 3)

            PictureBox4.Location = New Point(702, 432)

            ' In fixed-point mode the temperature label shows row 0 of DataGridViewX1.
            LabelX9.Text = DataGridViewX1.Rows(0).Cells(2).Value & " °C"


        ElseIf DataGridViewX1.Rows(2).Cells(2).Value = "FUNZIONE CLIMATICA" Then

            ' Only the climatic layout stops Timer3.
            Timer3.Enabled = False

            ' A static picture is used while LabelX12 reads OFF, and the other picture otherwise.
            If LabelX12.Text = "OFF" Then
                PictureBox2.Image = My.Resources.CLIMATICA_staticaA
            Else
                PictureBox2.Image = My.Resources.CLIMATICA
            End If
            LabelX17.Visible = True
            LabelX18.Visible = True
            LabelX1.Visible = False
            LabelX2.Visible = False
            LabelX3.Visible = False

            LabelX4.Location = New Point(459, 32)

            LabelX5.Location = New Point(459, 64)

            LabelX6.Location = New Point(280, 248)

            LabelX7.Location = New Point(287, 283)

            LabelX8.Location = New Point(330, 42)

            LabelX9.Location = New Point(330, 78)

            LabelX24.Location = New Point(205, 62)

            PictureBox1.Location = New Point(75, 3)

            PictureBox4.Location = New Point(667, 183)

            ' In climatic mode the temperature comes from row 13 of DataGridViewX2.
            LabelX9.Text = DataGridViewX2.Rows(13).Cells(2).Value & " °C"

        ElseIf DataGridViewX1.Rows(2).Cells(2).Value = "IMP. ANALOGICA SETPOINT" Then


            If DataGridViewX2.Rows(10).Cells(2).Value = "REGOLAZIONE" Then
                PictureBox2.Image = My.Resources.SETPOINT
            Else
                PictureBox2.Image = My.Resources.SETPOINT
            End If
            LabelX17.Visible = False
            LabelX18.Visible = False
            LabelX1.Visible = True
            LabelX2.Visible = True
            LabelX3.Visible = True

            LabelX4.Location = New Point(774, 41)

            LabelX5.Location = New Point(774, 73)

            LabelX6.Location = New Point(525, 405)

            LabelX7.Location = New Point(532, 446)

            LabelX8.Location = New Point(264, 50)

            LabelX9.Location = New Point(264, 85)

            LabelX24.Location = New Point(407, 97)

            PictureBox1.Location = New Point(75, 3)

            PictureBox4.Location = New Point(702, 432)

            LabelX9.Text = DataGridViewX2.Rows(16).Cells(2).Value & " °C"

            ' Maps the setpoint in row 16 of DataGridViewX2 linearly onto 0 to 10 V, between the
            ' lower limit in row 8 and the upper limit in row 9 of DataGridViewX1, rounded to one
            ' decimal. For example, limits 20 and 80 with setpoint 50 give 10 × 30 / 60 = 5.0 V. A
            ' setpoint equal to the lower limit gives 0 V.
            LabelX23.Text = Math.Round((10 * (-DataGridViewX1.Rows(8).Cells(2).Value + DataGridViewX2.Rows(16).Cells(2).Value)) / (DataGridViewX1.Rows(9).Cells(2).Value - DataGridViewX1.Rows(8).Cells(2).Value), 1) & " V"

        End If

    End Sub
    ''' <summary>
    ''' Opens the programming screen and fills it from the controller. Timer1 is stopped first so
    ''' its periodic status poll does not run while this form is hidden and disabled. If the port
    ''' fails to open, the method returns with Form1 still hidden and disabled and Programmazione
    ''' shown.
    ''' </summary>
    Private Sub MetroTabItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MetroTabItem6.Click

        DataGridViewX2.Visible = False
        DataGridViewX3.Visible = False
        DataGridViewX4.Visible = False
        DataGridViewX1.Visible = False

        ' TryCast yields Nothing when the gauge has no item with that name or the item is not a
        ' GaugeText.
        Dim gaugeText1 As GaugeText = TryCast(Programmazione.GaugeControl1.GaugeItems("Text1"), GaugeText)
        Dim gaugeText2 As GaugeText = TryCast(Programmazione.GaugeControl1.GaugeItems("Text2"), GaugeText)
        Dim gaugeText3 As GaugeText = TryCast(Programmazione.GaugeControl1.GaugeItems("Text3"), GaugeText)


        Timer1.Enabled = False
        Me.Enabled = False

        Me.Hide()
        Programmazione.Show()

        Try
            serialPort = New SerialPort(My.Settings.seriale, 19200, Parity.None, 8, StopBits.One)
            serialPort.Open()
        Catch ex As Exception
            Timer1.Enabled = False
            MessageBox.Show(Me, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        Dim Indirizzo As Byte = My.Settings.indirizzo
        Dim comando As Byte = 3

        ' Reads 52 registers starting at &H3E8, which is register 1000.
        Dim startdat As UInt16 = &H3E8
        Dim lung_registri As Integer = 52

        Dim data_sent As Byte() = ReadHoldingRegisters(Indirizzo, comando, startdat, lung_registri)
        serialPort.Write(data_sent, 0, data_sent.Length)

        Thread.Sleep(100)

        If serialPort.BytesToRead > 5 Then
            Dim data_received As Byte() = New Byte(serialPort.BytesToRead) {}
            serialPort.Read(data_received, 0, data_received.Length)

            ' As in Form1_Shown, the three header bytes of the reply are skipped before the bytes
            ' are split into 16-bit words.
            Dim data_value As Byte() = New Byte(data_received.Length - 5) {}
            Array.Copy(data_received, 3, data_value, 0, data_value.Length)

            Dim ints As UInt16() = DataType.Word.ToArray(data_value)

            Dim i As Integer = 0
            Dim testo As String

            ' Only the even word indexes 0 to 20 are handled. Index 6 is read but ignored, and
            ' later words are not used.
            For Each data As UInt16 In ints
                testo = String.Format("{0}" & vbNewLine, data)
                Select Case i

                    Case 0

                        ' Words of 60000 and above are shown as negative: for example 65526
                        ' becomes 0 - (65536 - 65526) = -10. Values from 32768 to 59999 stay
                        ' positive.
                        If data < 60000 Then
                            testo = CStr(data)
                        Else
                            testo = CStr(0 - (65536 - data))
                        End If

                        Programmazione.TextBox1.Text = testo

                        Programmazione.TextBox3.Text = testo

                    Case 2

                        ' testo still holds the raw number from the Format call. Dividing by ten
                        ' shows, for example, 215 as 21.5, using the current culture's decimal
                        ' separator.
                        Programmazione.TextBox2.Text = testo / 10
                        Programmazione.TextBox12.Text = testo / 10
                        Programmazione.TextBox11.Text = testo / 10

                    Case 4

                        ' Word 4 selects mode 0, 1 or 2. That value moves the gauge marker, turns
                        ' the matching gauge text red, and shows only the matching group box,
                        ' radio button and label. Any other value leaves them as they were.
                        Select Case data

                            Case 0
                                Programmazione.GaugeControl1.LinearScales("Scale1").Pointers("Marker").Value = 0
                                gaugeText1.ForeColor = Color.Red
                                gaugeText2.ForeColor = Color.Black
                                gaugeText3.ForeColor = Color.Black
                                Programmazione.GroupBox1.Visible = True
                                Programmazione.GroupBox2.Visible = False
                                Programmazione.GroupBox3.Visible = False
                                Programmazione.RadioButton1.Checked = True
                                Programmazione.RadioButton2.Checked = False
                                Programmazione.RadioButton3.Checked = False
                                Programmazione.LabelX1.Visible = True
                                Programmazione.LabelX2.Visible = False
                                Programmazione.LabelX3.Visible = False
                                Grafico.Visible = False

                            ' Unlike modes 0 and 2, mode 1 does not hide Grafico. The check after
                            ' the port closes shows Grafico instead.
                            Case 1
                                Programmazione.GaugeControl1.LinearScales("Scale1").Pointers("Marker").Value = 1
                                gaugeText1.ForeColor = Color.Black
                                gaugeText2.ForeColor = Color.Red
                                gaugeText3.ForeColor = Color.Black
                                Programmazione.GroupBox1.Visible = False
                                Programmazione.GroupBox2.Visible = True
                                Programmazione.GroupBox3.Visible = False
                                Programmazione.RadioButton1.Checked = False
                                Programmazione.RadioButton2.Checked = True
                                Programmazione.RadioButton3.Checked = False
                                Programmazione.LabelX1.Visible = False
                                Programmazione.LabelX2.Visible = True
                                Programmazione.LabelX3.Visible = False

                            Case 2
                                Programmazione.GaugeControl1.LinearScales("Scale1").Pointers("Marker").Value = 2
                                gaugeText1.ForeColor = Color.Black
                                gaugeText2.ForeColor = Color.Black
                                gaugeText3.ForeColor = Color.Red
                                Programmazione.GroupBox1.Visible = False
                                Programmazione.GroupBox2.Visible = False
                                Programmazione.GroupBox3.Visible = True
                                Programmazione.RadioButton1.Checked = False
                                Programmazione.RadioButton2.Checked = False
                                Programmazione.RadioButton3.Checked = True
                                Programmazione.LabelX1.Visible = False
                                Programmazione.LabelX2.Visible = False
                                Programmazione.LabelX3.Visible = True
                                Grafico.Visible = False
                        End Select

                    Case 6

                    Case 8

                        If data < 60000 Then
                            testo = CStr(data)
                        Else
                            testo = CStr(0 - (65536 - data))
                        End If


                        ' The signed value is shown divided by ten. For example, 65526 becomes -10
                        ' and then -1.
                        Programmazione.TextBox10.Text = testo / 10


                    Case 10

                        If data < 60000 Then
                            testo = CStr(data)
                        Else
                            testo = CStr(0 - (65536 - data))
                        End If

                        Programmazione.TextBox9.Text = testo

                    Case 12

                        If data < 60000 Then
                            testo = CStr(data)
                        Else
                            testo = CStr(0 - (65536 - data))
                        End If

                        Programmazione.TextBox8.Text = testo

                    Case 14

                        If data < 60000 Then
                            testo = CStr(data)
                        Else
                            testo = CStr(0 - (65536 - data))
                        End If

                        Programmazione.TextBox7.Text = testo

                    Case 16

                        If data < 60000 Then
                            testo = CStr(data)
                        Else
                            testo = CStr(0 - (65536 - data))
                        End If

                        Programmazione.TextBox5.Text = testo

                    Case 18

                        If data < 60000 Then
                            testo = CStr(data)
                        Else
                            testo = CStr(0 - (65536 - data))
                        End If

                        Programmazione.TextBox4.Text = testo

                    Case 20
                        ' This word is shown unconverted. testo still carries the trailing newline
                        ' from the Format call.
                        Programmazione.TextBox6.Text = testo

                End Select
                i = i + 1
            Next

        End If

        ' When the reply is missing, the fields keep whatever they showed before.
        serialPort.Close()

        ' Grafico is placed 10 pixels to the right of Programmazione, level with its top edge. The
        ' check reads the radio button, so a mode 1 left over from an earlier call also shows the
        ' chart.
        If Programmazione.RadioButton2.Checked = True Then
            Grafico.Visible = True
            Grafico.Location = New System.Drawing.Point(Programmazione.Location.X + Programmazione.Width + 10, Programmazione.Location.Y)
        End If

    End Sub

End Class
