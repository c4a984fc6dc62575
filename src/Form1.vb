' Polls a Modbus RTU device over a serial port and shows its registers in four grids and a set of
' labels on this window. The Tabella_ subs build the fixed rows and captions. The Carica_ subs
' each open a new SerialPort on the stored port name, send a read-holding-registers frame from
' ReadHoldingRegisters and wait 100 ms. They then copy every other returned word into column 2 of
' a grid by row position. Timer1 drives the status read, and the LabelX14 and LabelX20 visibility
' set by the mode decoded in Carica_Tab_Parametri decides what the status read puts in LabelX9.
' Every failed port open sets Timer1.Enabled to False, and while Parametri is visible the status
' and parameter values are mirrored into its grids by row index.
Imports DevComponents.DotNetBar
Imports System.IO.Ports
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parameter grid: its rows are built by Tabella_Parametri and its column 2 is filled by
    ''' Carica_Tab_Parametri, where row v takes the word at even offset 2v of the reply.
    ''' </summary>
    Friend WithEvents DataGridViewX1 As DevComponents.DotNetBar.Controls.DataGridViewX
    ''' <summary>
    ''' txtSendMsg and txtReceiMsg show each request and reply in hex through DisplayValue, and
    ''' txtResult lists every decoded word, used or not, separated by slashes.
    ''' </summary>
    Friend WithEvents txtSendMsg As System.Windows.Forms.TextBox
    Friend WithEvents txtReceiMsg As System.Windows.Forms.TextBox
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Status grid: it has 17 rows from Tabella_Stato and is refreshed on every Timer1 tick;
    ''' several labels and the Parametri window copy from its column 2 by row index.
    ''' </summary>
    Friend WithEvents DataGridViewX2 As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents DataGridViewX3 As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents DataGridViewX4 As DevComponents.DotNetBar.Controls.DataGridViewX
    ''' <summary>
    ''' Each tick runs a full status read on the UI thread, including its 100 ms sleep; every
    ''' failure path of the status read turns it off.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    ''' <summary>
    ''' LabelX5 shows the decoded state, LabelX7 the mixed probe temperature, LabelX13 the external
    ''' probe and LabelX12 the pump state. LabelX9 shows a setpoint chosen by which of LabelX14 and
    ''' LabelX20 is visible.
    ''' </summary>
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX20 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' Set to "Errore di COMUNICAZIONE" when the status read gets no reply.
    ''' </summary>
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem

    Public seriale As String
    ''' <summary>
    ''' Shared by all the Carica_ subs: each replaces it with a new SerialPort and closes it before
    ''' returning on every path that opened it, so the port is held only for one request and reply.
    ''' </summary>
    Dim serialPort As System.IO.Ports.SerialPort

    ''' <summary>
    ''' Builds the 17 fixed status rows. Carica_Tab_Stato writes rows 0 to 16 by position, so these
    ''' rows must exist before the first status read, and clearing them first drops any values
    ''' already shown.
    ''' </summary>
    Private Sub Tabella_Stato()
        Dim cnt As Integer
        DataGridViewX2.Rows.Clear()


        ' 0 To 16 gives 17 rows, one for each pair of the 34 registers the status read requests.
        For cnt = 0 To 16
            Dim dr As New DataGridViewRow()
            DataGridViewX2.Rows.Add(dr)
        Next
        DataGridViewX2.Rows(0).Cells(1).Value = "Release Firmware"
        DataGridViewX2.Rows(1).Cells(1).Value = "Serial Number"
        DataGridViewX2.Rows(2).Cells(1).Value = "Serial Number"
        DataGridViewX2.Rows(3).Cells(1).Value = "Serial Number"
        DataGridViewX2.Rows(4).Cells(1).Value = "Serial Number"
        DataGridViewX2.Rows(5).Cells(1).Value = "Serial Number"
        DataGridViewX2.Rows(6).Cells(1).Value = "Serial Number"
        DataGridViewX2.Rows(7).Cells(1).Value = "Serial Number"
        DataGridViewX2.Rows(8).Cells(1).Value = "Serial Number"
        DataGridViewX2.Rows(9).Cells(1).Value = "Allarmi"
        DataGridViewX2.Rows(10).Cells(1).Value = "Stato"
        DataGridViewX2.Rows(11).Cells(1).Value = "Temp. Sonda Misc."
        DataGridViewX2.Rows(12).Cells(1).Value = "Temp. Sonda esterna"
        DataGridViewX2.Rows(13).Cells(1).Value = "T. Setpoint funz. climatica"
        DataGridViewX2.Rows(14).Cells(1).Value = "Stato ingresso TA"
        DataGridViewX2.Rows(15).Cells(1).Value = "Stato pompa"
        DataGridViewX2.Rows(16).Cells(1).Value = "T. Setpoint ing. analogico"
        ' Column 0 holds the zero-padded strings "0001" to "0017", one above the row index; the
        ' status read addresses rows by index, not by these codes.
        DataGridViewX2.Rows(0).Cells(0).Value = "0001"
        DataGridViewX2.Rows(1).Cells(0).Value = "0002"
        DataGridViewX2.Rows(2).Cells(0).Value = "0003"
        DataGridViewX2.Rows(3).Cells(0).Value = "0004"
        DataGridViewX2.Rows(4).Cells(0).Value = "0005"
        DataGridViewX2.Rows(5).Cells(0).Value = "0006"
        DataGridViewX2.Rows(6).Cells(0).Value = "0007"
        DataGridViewX2.Rows(7).Cells(0).Value = "0008"
        DataGridViewX2.Rows(8).Cells(0).Value = "0009"
        DataGridViewX2.Rows(9).Cells(0).Value = "0010"
        DataGridViewX2.Rows(10).Cells(0).Value = "0011"
        DataGridViewX2.Rows(11).Cells(0).Value = "0012"
        DataGridViewX2.Rows(12).Cells(0).Value = "0013"
        DataGridViewX2.Rows(13).Cells(0).Value = "0014"
        DataGridViewX2.Rows(14).Cells(0).Value = "0015"
        DataGridViewX2.Rows(15).Cells(0).Value = "0016"
        DataGridViewX2.Rows(16).Cells(0).Value = "0017"

        ' Rows 1 to 8, the eight serial-number rows, are hidden, but the status read still writes
        ' to them and the Parametri copy still carries them.
        For cnt = 1 To 8
            DataGridViewX2.Rows(cnt).Visible = False
        Next

    End Sub
    ''' <summary>
    ''' Builds 11 parameter rows, matching the 11 values Carica_Tab_Parametri takes from its
    ''' 22-register read; column 0 gets the integers 1000 to 1010 from 1000 + cnt.
    ''' </summary>
    Private Sub Tabella_Parametri()
        Dim cnt As Integer
        DataGridViewX1.Rows.Clear()

        For cnt = 0 To 10
            Dim dr As New DataGridViewRow()
            DataGridViewX1.Rows.Add(dr)
            DataGridViewX1.Rows(cnt).Cells(0).Value = 1000 + cnt
        Next
        DataGridViewX1.Rows(0).Cells(1).Value = "Setpoint T. mandata"
        DataGridViewX1.Rows(1).Cells(1).Value = "Tempo campionamento"
        DataGridViewX1.Rows(2).Cells(1).Value = "Tipo funzionamento"
        DataGridViewX1.Rows(3).Cells(1).Value = "Attivazione setpoint analogico"
        DataGridViewX1.Rows(4).Cells(1).Value = "Coeff. angolare climatica"
        DataGridViewX1.Rows(5).Cells(1).Value = "Costante temp. climatica"
        DataGridViewX1.Rows(6).Cells(1).Value = "Temperatura min climatica"
        DataGridViewX1.Rows(7).Cells(1).Value = "Temperatura max climatica"
        DataGridViewX1.Rows(8).Cells(1).Value = "Temp. inf. ingresso analogico"
        DataGridViewX1.Rows(9).Cells(1).Value = "Temp. sup. ingresso analogico"
        DataGridViewX1.Rows(10).Cells(1).Value = "Modbus address"
        ' Row 3 is hidden, but the parameter read still fills it through its signed whole-number
        ' branch.
        DataGridViewX1.Rows(3).Visible = False
    End Sub

    ''' <summary>
    ''' Builds six factory rows, with column 0 from 2000 to 2005; Carica_Tabella requests Rows.Count
    ''' * 2 = 12 registers for them, so this row count sets the request size.
    ''' </summary>
    Private Sub Tabella_Fabbrica()
        Dim cnt As Integer
        DataGridViewX3.Rows.Clear()
        For cnt = 0 To 5
            Dim dr As New DataGridViewRow()
            DataGridViewX3.Rows.Add(dr)
            DataGridViewX3.Rows(cnt).Cells(0).Value = 2000 + cnt
        Next
        DataGridViewX3.Rows(0).Cells(1).Value = "Abilita modifiche fabbrica"
        DataGridViewX3.Rows(1).Cells(1).Value = "Kp"
        DataGridViewX3.Rows(2).Cells(1).Value = "Kd"
        DataGridViewX3.Rows(3).Cells(1).Value = "Ki"
        DataGridViewX3.Rows(4).Cells(1).Value = "F1"
        DataGridViewX3.Rows(5).Cells(1).Value = "F2"
    End Sub

    ''' <summary>
    ''' Builds five control rows, with column 0 from 3000 to 3004; their count makes Carica_Tabella
    ''' request 10 registers from 3000.
    ''' </summary>
    Private Sub Tabella_ctrl()
        Dim cnt As Integer

        DataGridViewX4.Rows.Clear()

        For cnt = 0 To 4

            Dim dr As New DataGridViewRow()
            DataGridViewX4.Rows.Add(dr)
            DataGridViewX4.Rows(cnt).Cells(0).Value = 3000 + cnt
        Next
        DataGridViewX4.Rows(0).Cells(1).Value = "Forzatura Caldo"
        DataGridViewX4.Rows(1).Cells(1).Value = "Forzatura Freddo"
        DataGridViewX4.Rows(2).Cells(1).Value = "Comando TA"
        DataGridViewX4.Rows(3).Cells(1).Value = "Comando Pompa"
        DataGridViewX4.Rows(4).Cells(1).Value = "Comando Remoto"

    End Sub

    '==========================
    Private Sub Carica_Tab_Stato()


        '''''''''''''''
        Try

            ' Status read, run on each Timer1 tick, opening at 19200 baud, no parity, 8 data bits
            ' and one stop bit. An open failure stops the timer, reports the error, switches to
            ' impostazioni and jumps to Chiudi.
            serialPort = New System.IO.Ports.SerialPort(My.Settings.seriale, 19200, Parity.None, 8, StopBits.One)

            serialPort.Open()

        Catch ex As Exception
            Timer1.Enabled = False
            MessageBox.Show(Me, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

            impostazioni.Show()

            Me.Hide()

            GoTo Chiudi
        End Try

        ' Function 3 is the Modbus read-holding-registers code.
        Dim slaveId As Byte = My.Settings.indirizzo
        Dim functionId As Byte = 3
        Dim startAddress As UInt16 = 0 '40001-40001
        ' Requests 34 registers from address 0, two per status row; only the first word of each
        ' pair is decoded below, so the 34 registers fill rows 0 to 16.
        Dim numOfPoints As Integer = 34
        Dim writeBytes() As Byte = ReadHoldingRegisters(slaveId, functionId, startAddress, numOfPoints)


        ' The request is shown before it is sent, so it stays visible even when no reply comes.
        txtSendMsg.Text = DisplayValue(writeBytes)

        serialPort.Write(writeBytes, 0, writeBytes.Length)
        ' The reply is read after a fixed 100 ms wait. At 19200 baud a full 73-byte reply (3
        ' header bytes, 68 data bytes, 2 CRC bytes) takes about 38 ms. Any part that arrives after
        ' the wait is not read.
        System.Threading.Thread.Sleep(100)
        ' A reply must be more than 5 bytes long. Five or fewer, which includes a Modbus exception
        ' reply (address, function, code and two CRC bytes), goes to the Device not found branch.
        If serialPort.BytesToRead > 5 Then
            ' The buffer is sized to exactly the bytes waiting.
            Dim packets(serialPort.BytesToRead - 1) As Byte

            serialPort.Read(packets, 0, packets.Length)

            txtReceiMsg.Text = DisplayValue(packets)

            '//Get value from addr 40001 - 40002 (Real Value byte 0 to 9)
            Dim valueBytes(packets.Length - 5) As Byte
            ' Skips slave id, function code and byte count. valueBytes holds packets.Length - 4
            ' bytes, so 73 gives 69: the 68 data bytes make 34 words and the odd CRC byte is left.
            Array.Copy(packets, 3, valueBytes, 0, valueBytes.Length)

            Dim values() As UInt16 = DataType.Word.ToArray(valueBytes)

            txtResult.Text = String.Empty
            ' cnt_ counts every word, while i counts only the even-indexed words and is the status
            ' row, so word 2i goes to row i; for example, word 22 goes to row 11, the mixed probe
            ' temperature.
            Dim cnt_ As Integer = 0
            Dim i As Integer = 0
            For Each value As UInt16 In values


                txtResult.Text += String.Format("{0}/", value)
                If cnt_ Mod 2 = 0 Then

                    If i = 0 Then
                        ' The firmware word of this reply is checked before row 0 is written in the
                        ' final Else further down.
                        If value = 4354 Then

                            ' A firmware word other than 4354 or 258 leaves LabelX15 as it was,
                            ' and the word still lands in row 0.
                            LabelX15.Text = "Versione Firmware: 101d"
                        ElseIf value = 258 Then

                            ' A firmware word of 258 ends the read here: the port is closed, the
                            ' timer is stopped and the loop is left through Chiudi, so no status
                            ' row is written from this reply.
                            serialPort.Close()
                            Timer1.Enabled = False
                            MsgBox("Attenzione! Stai utilizzando il software LegioTool per connetterti ad una tipologia di valvola miscelatrice errata. Per maggiori informazioni chiama il numero 000/000000 o consulta il sito www.produttore.example", MsgBoxStyle.Critical)
                            Me.Hide()
                            impostazioni.Show()
                            GoTo Chiudi

                        End If
                    End If


                    ' In the state word, codes 14, 22 and 6 all show MANUALE, and any unlisted
                    ' code is written as its number; LabelX5 then copies whatever text or number
                    ' the cell got.
                    If i = 10 Then
                        Select Case value
                            Case 7
                                DataGridViewX2.Rows(i).Cells(2).Value = "PROGRAMMAZIONE"
                            Case 1
                                DataGridViewX2.Rows(i).Cells(2).Value = "OFF"
                            Case 2
                                DataGridViewX2.Rows(i).Cells(2).Value = "PUNTO FISSO"
                            Case 9
                                DataGridViewX2.Rows(i).Cells(2).Value = "PROGR. AVANZATA"
                            Case 14
                                DataGridViewX2.Rows(i).Cells(2).Value = "MANUALE"
                            Case 22
                                DataGridViewX2.Rows(i).Cells(2).Value = "MANUALE"
                            Case 6
                                DataGridViewX2.Rows(i).Cells(2).Value = "MANUALE"
                            Case 10
                                DataGridViewX2.Rows(i).Cells(2).Value = "FUNZ. CLIMATICA"
                            Case 18
                                DataGridViewX2.Rows(i).Cells(2).Value = "SETPOINT ANALOGICO"
                            Case Else
                                DataGridViewX2.Rows(i).Cells(2).Value = value
                        End Select
                        LabelX5.Text = DataGridViewX2.Rows(i).Cells(2).Value
                    ElseIf i = 9 Then
                        ' In the alarm word, 1 and 4 are named, 0 shows NESSUNO and any other
                        ' value is shown as its number.
                        Select Case value
                            Case 1
                                DataGridViewX2.Rows(i).Cells(2).Value = "AL1"
                            Case 4
                                DataGridViewX2.Rows(i).Cells(2).Value = "AL2"
                            Case 0
                                DataGridViewX2.Rows(i).Cells(2).Value = "NESSUNO"
                            Case Else
                                DataGridViewX2.Rows(i).Cells(2).Value = value
                        End Select
                    ElseIf i = 11 Or i = 12 Or i = 13 Or i = 16 Then
                        ' Temperatures are in tenths of a degree and are read as negative only
                        ' from 60000 up. For example, 235 shows 23.5, 65526 gives -(65536 - 65526)
                        ' / 10 = -1, and 32768 to 59999 stay positive.
                        If value < 60000 Then
                            DataGridViewX2.Rows(i).Cells(2).Value = value / 10
                        Else
                            DataGridViewX2.Rows(i).Cells(2).Value = (-(65536 - value)) / 10
                        End If
                    ElseIf i = 14 Or i = 15 Then
                        ' For the TA input and pump rows, 1 shows ON, 0 shows OFF and anything
                        ' else is shown as its number.
                        If value = 1 Then
                            DataGridViewX2.Rows(i).Cells(2).Value = "ON"

                        ElseIf value = 0 Then
                            DataGridViewX2.Rows(i).Cells(2).Value = "OFF"

                        Else
                            DataGridViewX2.Rows(i).Cells(2).Value = value
                        End If
                    Else
                        ' Rows 0 to 8, the firmware and serial-number words, are written raw.
                        DataGridViewX2.Rows(i).Cells(2).Value = value
                    End If

                    i = i + 1
                End If
                cnt_ = cnt_ + 1


            Next

        Else

            ' On no reply the rows keep their previous values, polling stops and the window
            ' switches to impostazioni before the port is closed at Chiudi.
            LabelItem1.Text = "Errore di COMUNICAZIONE"
            Timer1.Enabled = False
            MsgBox("Device not found", MsgBoxStyle.Critical, "Comication Error")
            impostazioni.Show()
            Me.Hide()
            GoTo Chiudi


        End If

        ' These labels read back the grid cells, so a row not reached by a short reply keeps, and
        ' shows, its previous value.
        LabelX7.Text = DataGridViewX2.Rows(11).Cells(2).Value & " °C"
        LabelX13.Text = DataGridViewX2.Rows(12).Cells(2).Value & " °C"

        LabelX12.Text = DataGridViewX2.Rows(15).Cells(2).Value

        ' LabelX20 is made visible by Carica_Tab_Parametri only for mode 2, and LabelX14 only for
        ' mode 1. With neither visible, LabelX9 falls back to parameter row 0, the supply
        ' setpoint, as the last parameter read left it.
        If LabelX20.Visible = True Then
            LabelX9.Text = DataGridViewX2.Rows(16).Cells(2).Value & " °C"

        ElseIf LabelX14.Visible = True Then

            LabelX9.Text = DataGridViewX2.Rows(13).Cells(2).Value & " °C"

        Else
            LabelX9.Text = DataGridViewX1.Rows(0).Cells(2).Value & " °C"

        End If


        ' A successful read hides impostazioni, the window that the failure paths switch to.
        impostazioni.Hide()

        If Parametri.Visible = True Then

            ' Copies column 2 to the same row index of Parametri.StatoDgv, which therefore needs
            ' at least the 17 rows of this grid.
            For Each row As DataGridViewRow In DataGridViewX2.Rows

                Parametri.StatoDgv.Rows(row.Index).Cells(2).Value = row.Cells(2).Value
            Next

        End If

Chiudi:
        ' The ?. operator skips Close when serialPort is still Nothing, as it is if the first
        ' SerialPort constructor throws.
        serialPort?.Close()

    End Sub

    ''' <summary>
    ''' Reads 22 holding registers from 1000 on the device and fills column 2 of
    ''' Form1.DataGridViewX1 with the results. Mode 0, 1 or 2 also switches the diagram, visible
    ''' rows and labels. Every path leaves through Fine.
    ''' </summary>
    Private Sub Carica_Tab_Parametri()
        ' This sub came from Programmazione and names this window Form1.
        Dim Form1 As Form1 = Me
        Try
            serialPort = New SerialPort(My.Settings.seriale, 19200, Parity.None, 8, StopBits.One)
            serialPort.Open()
        Catch ex As Exception
            Form1.Timer1.Enabled = False
            MessageBox.Show(Me, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Unlike the status read, an open failure here leaves this window shown and does not
            ' switch to impostazioni.
            errore = 1
            GoTo Fine
        End Try
        Dim slaveAddress As Byte = CByte(My.Settings.indirizzo)
        Dim functionCodeRead As Byte = &H3 'READ
        ' For 1000 and 22 the request carries start bytes 03 and E8 and count bytes 00 and 16
        ' (hex), so the reply should hold 44 data bytes.
        Dim startAddress As UShort = 1000
        Dim length As Integer = 22


        Dim hA As Byte() = ReadHoldingRegisters(slaveAddress, functionCodeRead, startAddress, length)

        Form1.txtSendMsg.Text = Form1.DisplayValue(hA)
        serialPort.Write(hA, 0, hA.Length)
        ' Only what arrived in these fixed 100 ms is read. At 19200 baud a 49-byte reply (3 header
        ' + 44 data + 2 CRC) takes about 26 ms.
        System.Threading.Thread.Sleep(100)
        ' Uses the same more-than-5-bytes rule as the status read.
        If serialPort.BytesToRead > 5 Then

            Dim rBuffer As Byte() = New Byte(serialPort.BytesToRead - 1) {}

            serialPort.Read(rBuffer, 0, rBuffer.Length)
            Form1.txtReceiMsg.Text = Form1.DisplayValue(rBuffer)

            ' Get Result Modbus
            Dim iBuffer As Byte() = New Byte(rBuffer.Length - 5) {}
            ' Skips the three Modbus reply header bytes (slave address, function code, byte
            ' count). iBuffer gets rBuffer.Length - 4 elements; the odd CRC byte makes no word.
            Array.Copy(rBuffer, 3, iBuffer, 0, iBuffer.Length)
            Dim iValue As UShort() = DataType.Word.ToArray(iBuffer)

            Form1.txtResult.Text = String.Empty
            Dim i = 0
            Dim v = 0

            Dim temp As String
            For Each _Value As UShort In iValue
                Form1.txtResult.Text += String.Format("{0}/", _Value)
                ' Only even-indexed words are used. v counts the words taken and is the grid row,
                ' so 22 registers fill rows 0 to 10, which must exist.
                If i Mod 2 = 0 Then
                    ' temp keeps the word with a line break and is used only when the mode word is
                    ' not 0, 1 or 2.
                    temp = String.Format("{0}" & vbCrLf, _Value)
                    ' Rows 1 and 4 are in tenths, so 25 shows 2.5; row 0, the supply setpoint,
                    ' falls through to the signed whole-number branch.
                    If v = 1 Then
                        Form1.DataGridViewX1.Rows(v).Cells(2).Value = _Value / 10
                    ElseIf v = 2 Then
                        ' Besides naming the mode, each case swaps the diagram image, shows the
                        ' status rows and labels that apply and sets the LabelX14 and LabelX20
                        ' visibility that later status reads use to choose what LabelX9 shows.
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
                                ' LabelX7 is refreshed from status row 11 as the last status read
                                ' wrote it; this read sets only the visibility of status rows, not
                                ' their values.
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
                            Case 1
                                Form1.DataGridViewX1.Rows(v).Cells(2).Value = "FUNZIONE CLIMATICA"
                                ' Mode 1 shows status rows 12 to 15 and LabelX10 to LabelX14;
                                ' LabelX14 being visible makes later status reads put row 13 into
                                ' LabelX9.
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
                                ' Of rows 12 to 16, mode 2 shows only row 16, and it shows labels
                                ' LabelX19 to LabelX23; LabelX20 being visible makes later status
                                ' reads put row 16 into LabelX9.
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
                                ' An unknown mode shows its number followed by a line break and
                                ' leaves the diagram and all visibility as they were.
                                Form1.DataGridViewX1.Rows(v).Cells(2).Value = temp
                        End Select
                    ElseIf v = 4 Then
                        Form1.DataGridViewX1.Rows(v).Cells(2).Value = _Value / 10
                    Else
                        ' Applies the same signed rule as the status temperatures, without the
                        ' division, so 65535 gives -1.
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
            ' On no reply errore becomes 1 and the window switches to impostazioni, while Timer1
            ' is left as it was.
            MsgBox("Device not found", MsgBoxStyle.Critical, "Comication Error")
            errore = 1
            impostazioni.Show()
            Me.Hide()
            GoTo Fine
        End If

        ' Copies column 2 to the same row index of Parametri.ParametriDgv, which needs at least 11
        ' rows.
        If Parametri.Visible Then
            For Each riga As DataGridViewRow In Form1.DataGridViewX1.Rows
                Parametri.ParametriDgv.Rows(riga.Index).Cells(2).Value = riga.Cells(2).Value
            Next
        End If

Fine:
        ' The ?. operator skips Close when serialPort is still Nothing after a failed first
        ' constructor.
        serialPort?.Close()
    End Sub

    ''' <summary>
    ''' Reads the factory registers from 2000 into column 2 of DataGridViewX3.
    ''' </summary>
    Private Sub Carica_Tab_Fabbrica()
        Carica_Tabella(DataGridViewX3, 2000)
    End Sub

    ''' <summary>
    ''' Reads the command registers from 3000 into column 2 of DataGridViewX4.
    ''' </summary>
    Private Sub Carica_Tab_CTRL()
        Carica_Tabella(DataGridViewX4, 3000)
    End Sub

    ''' <summary>
    ''' Reads two words per row of the grid from startAddress and writes the even ones into column
    ''' 2, values of 60000 and above as negatives. No reply leaves the column as it was.
    ''' </summary>
    Private Sub Carica_Tabella(ByVal tabella As DataGridView, ByVal startAddress As UShort)
        ' Uses the same port settings as the other reads; on failure it returns before any write,
        ' and since nothing was opened it needs no close.
        Try
            serialPort = New SerialPort(My.Settings.seriale, 19200, Parity.None, 8, StopBits.One)
            serialPort.Open()
        Catch ex As Exception
            Timer1.Enabled = False
            MessageBox.Show(Me, ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' For the six factory rows this asks for 12 registers, and a full reply is 3 + 24 + 2 = 29
        ' bytes.
        Dim hA As Byte() = ReadHoldingRegisters(My.Settings.indirizzo, 3, startAddress, tabella.Rows.Count * 2)
        txtSendMsg.Text = DisplayValue(hA)
        serialPort.Write(hA, 0, hA.Length)
        System.Threading.Thread.Sleep(100)
        If serialPort.BytesToRead > 5 Then
            ' New Byte(serialPort.BytesToRead) makes one element more than the bytes waiting, so
            ' 29 waiting bytes give 30 elements.
            Dim rBuffer As Byte() = New Byte(serialPort.BytesToRead) {}
            serialPort.Read(rBuffer, 0, rBuffer.Length)
            txtReceiMsg.Text = DisplayValue(rBuffer)
            ' iBuffer gets rBuffer.Length - 4 bytes, which is 26 bytes or 13 words for the 29-byte
            ' example; only words 0, 2, … 10 are used.
            Dim iBuffer As Byte() = New Byte(rBuffer.Length - 5) {}
            Array.Copy(rBuffer, 3, iBuffer, 0, iBuffer.Length)
            Dim iValue As UShort() = DataType.Word.ToArray(iBuffer)
            ' Row v reads iValue(2 * v), so the reply must hold at least 2 * Rows.Count - 1 words
            ' or the index runs past the array.
            For v As Integer = 0 To tabella.Rows.Count - 1
                ' Applies the signed rule with no scaling by 10, unlike the status temperatures.
                If iValue(2 * v) < 60000 Then
                    tabella.Rows(v).Cells(2).Value = iValue(2 * v)
                Else
                    tabella.Rows(v).Cells(2).Value = -(65536 - iValue(2 * v))
                End If
            Next
        End If
        ' Runs on both the reply and the no-reply path.
        serialPort.Close()
    End Sub

    ''' <summary>
    ''' Builds a Modbus RTU read request: slave, function, start high/low, quantity high/low, then
    ''' the CRC low byte first.
    ''' </summary>
    Public Function ReadHoldingRegisters(ByVal slaveAddress As Byte, ByVal functionCode As Byte, ByVal startAddress As UShort, ByVal numberOfPoints As UShort) As Byte()
        ' For example, slave 1, function 3, start 1000 and 22 points give 01 03 03 E8 00 16 (hex),
        ' followed by the two CRC bytes.
        Dim frame As Byte() = {slaveAddress, functionCode, startAddress >> 8, startAddress And &HFF, numberOfPoints >> 8, numberOfPoints And &HFF, 0, 0}
        AggiungiCRC(frame)
        Return frame
    End Function

    ''' <summary>
    ''' Shows a frame as hex bytes separated by spaces.
    ''' </summary>
    Public Function DisplayValue(ByVal bytes As Byte()) As String
        ' For example, {1, 3, 232} gives "01 03 E8", and an empty array gives an empty string.
        Return BitConverter.ToString(bytes).Replace("-", " ")
    End Function

    ''' <summary>
    ''' Each tick reopens the port, reads and closes it again, so nothing stays open between ticks.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Carica_Tab_Stato()
    End Sub

    Private Sub MetroTabItem2_Click(sender As Object, e As EventArgs) Handles MetroTabItem2.Click
        ' While Parametri is visible, every status and parameter read also copies its column 2
        ' into Parametri's grids.
        Parametri.Show()
    End Sub

    Private Sub MetroTabItem4_Click(sender As Object, e As EventArgs) Handles MetroTabItem4.Click
        ' Stops polling before switching windows, so no tick keeps reading the port while this
        ' window is hidden.
        Timer1.Enabled = False
        impostazioni.Show()
        Me.Hide()
    End Sub

    Private Sub MetroTabItem1_Click(sender As Object, e As EventArgs) Handles MetroTabItem1.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' A click on the external probe, setpoint or mixed water value opens its live chart.
    ''' </summary>
    Private Sub Valore_Click(sender As Object, e As EventArgs) Handles LabelX13.Click, LabelX9.Click, LabelX7.Click
        ' graficoint is 0 for LabelX13 and 1 for LabelX9, and the Else branch takes LabelX7, the
        ' only other sender handled, as 2; it is set before Instagrafici is shown.
        If sender Is LabelX13 Then
            graficoint = 0
        ElseIf sender Is LabelX9 Then
            graficoint = 1
        Else
            graficoint = 2
        End If
        Instagrafici.Show()
    End Sub

End Class
