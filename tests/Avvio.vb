Imports System.Drawing

''' <summary>The start as a person does it: impostazioni, connect, Form1 with the device's values.</summary>
Public Class Avvio
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so Chiudi runs after
    ''' every test here: it closes every program window and clears the collected message texts, so
    ''' the next test starts from impostazioni with nothing left over.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Chiudi()
    End Sub

    <Fact>
    Public Sub ReadRequestCarriesModbusCrc()
        ' No port is needed to build a frame. The bytes are node 1, function 3, start address 0
        ' and count 2, then the two CRC bytes, low byte first as Modbus sends them. Dispositivo
        ' writes this same frame to check that the device answers.
        Dim frame = Esegui(Function() Programma.Forms.Form1.ReadHoldingRegisters(1, 3, 0, 2))
        Assert.Equal(New Byte() {1, 3, 0, 0, 0, 2, &HC4, &HB}, frame)
    End Sub

    <Fact>
    Public Sub ConnectFillsTablesLabelsAndDiagram()
        ' With no changes, the device serves the example register file as it stands. Leaving the
        ' Using closes the windows before the device and socat processes are killed.
        Using dispositivo As New Dispositivo()
            Connetti(dispositivo.Porta)
            ' All reads of controls happen inside one Esegui, so they run on the message-loop
            ' thread that owns the forms.
            Esegui(Sub()
                       Dim f = Programma.Forms.Form1
                       Assert.True(f.Visible)
                       Assert.False(Programma.Forms.impostazioni.Visible)
                       Assert.True(f.Timer1.Enabled)
                       Dim stato = f.DataGridViewX2.Rows
                       Assert.Equal("AL1", stato(9).Cells(2).Value)
                       Assert.Equal("PUNTO FISSO", stato(10).Cells(2).Value)
                       ' Register values arrive in tenths: LabelX7 reads "50 °C" once register 11
                       ' holds 500, so 45.2 here comes from a stored 452.
                       Assert.Equal(45.2, stato(11).Cells(2).Value)
                       Assert.Equal(-5.0, stato(12).Cells(2).Value)
                       Assert.Equal("ON", stato(15).Cells(2).Value)
                       Assert.Equal(50.0, stato(16).Cells(2).Value)
                       Assert.Equal("PUNTO FISSO", f.LabelX5.Text)
                       Assert.Equal("ON", f.LabelX12.Text)
                       ' This label shows the same value as state row 12, with the unit appended
                       ' and no decimals.
                       Assert.Equal("-5 °C", f.LabelX13.Text)
                       Assert.Equal("MISC. PUNTO FISSO", f.DataGridViewX1.Rows(2).Cells(2).Value)
                       Assert.Equal(2.5, f.DataGridViewX1.Rows(1).Cells(2).Value)
                       Assert.Equal(1, f.DataGridViewX1.Rows(10).Cells(2).Value)
                       Assert.Equal(2, f.DataGridViewX3.Rows(1).Cells(2).Value)
                       Assert.Equal(1, f.DataGridViewX4.Rows(3).Cells(2).Value)
                       ' Mode 0 lays out the fixed-point diagram, with the setpoint from row 0.
                       Assert.Equal("45 °C", f.LabelX9.Text)
                       ' Monitoraggio checks the climatic layout at (330, 78) with "48 °C", so
                       ' this position tells the two diagram layouts apart.
                       Assert.Equal(New Point(204, 128), f.LabelX9.Location)
                       Assert.NotNull(f.PictureBox2.Image)
                   End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' Each date occupies 8 addresses: the first holds day × 256 + month, the second the year. For
    ''' k = 0 this gives 9000=257 (1/1) and 9001=2020; for k = 52 it gives 9416=6405 (25/5) and
    ''' 9417=2020.
    ''' </summary>
    <Fact>
    Public Sub StoredDatesWithoutEndMarkerOrWithBadDateStillLoad()
        ' 53 dates and no all-zero marker.
        Dim date53 = Enumerable.Range(0, 53).SelectMany(Function(k) {$"{9000 + 8 * k}={(1 + k Mod 28) * 256 + 1 + k Mod 12}", $"{9001 + 8 * k}=2020"}).ToArray()
        ' 31/02 as the second date.
        For Each cambi As String() In {date53, New String() {"9008=7938"}}
            ' These lines are written after the example file's lines, replacing the values at
            ' those addresses.
            Using dispositivo As New Dispositivo(cambi)
                Connetti(dispositivo.Porta)
                ' The test passes as long as the connection still completes and lays out the
                ' fixed-point diagram with its setpoint.
                Esegui(Sub() Assert.Equal("45 °C", Programma.Forms.Form1.LabelX9.Text))
            End Using
        Next
    End Sub

End Class
