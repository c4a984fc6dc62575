''' <summary>Form1's refresh, its Parametri window and its failure paths.</summary>
Public Class Monitoraggio
    Implements IDisposable

    ''' <summary>
    ''' Each test disposes its own device with Using. This Dispose only closes the windows and
    ''' clears the messages.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Chiudi()
    End Sub

    <Fact>
    Public Sub ClimaticModeLaysOutItsDiagram()
        ' Register 1002 holds the mode, and 1 switches the device to the climatic function.
        Using dispositivo As New Dispositivo("1002=1")
            Connetti(dispositivo.Porta)
            Esegui(Sub()
                       Dim f = Programma.Forms.Form1
                       Assert.Equal("FUNZIONE CLIMATICA", f.DataGridViewX1.Rows(2).Cells(2).Value)
                       ' State row 13 and LabelX17 are shown and LabelX1 is hidden in this mode,
                       ' unlike the fixed-point layout.
                       Assert.True(f.DataGridViewX2.Rows(13).Visible)
                       Assert.True(f.LabelX17.Visible)
                       Assert.False(f.LabelX1.Visible)
                       Assert.Equal("48 °C", f.LabelX9.Text)
                       Assert.Equal(New Drawing.Point(330, 78), f.LabelX9.Location)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AnalogSetpointModeShowsSetpointAndVoltage()
        ' Mode 2 shows the setpoint together with the input voltage in LabelX23.
        Using dispositivo As New Dispositivo("1002=2")
            Connetti(dispositivo.Porta)
            Esegui(Sub()
                       Dim f = Programma.Forms.Form1
                       Assert.Equal("50 °C", f.LabelX9.Text)
                       Assert.Equal("5 V", f.LabelX23.Text)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub TimerTickShowsChangedRegister()
        Using dispositivo As New Dispositivo()
            Connetti(dispositivo.Porta)
            ' Register 11 is kept in tenths, so writing 500 must turn LabelX7 into "50 °C" after a
            ' later Timer1 tick, which Attendi waits for.
            Esegui(Sub() dispositivo.Scrivi(11, 500))
            Assert.True(Attendi(Function() Programma.Forms.Form1.LabelX7.Text = "50 °C"))
        End Using
    End Sub

    <Fact>
    Public Sub ParametriTabShowsRowsAndRefreshes()
        Using dispositivo As New Dispositivo()
            Connetti(dispositivo.Porta)
            Esegui(Sub()
                       Programma.Forms.Form1.MetroTabItem2.PerformClick()
                       Dim p = Programma.Forms.Parametri
                       Assert.True(p.Visible)
                       ' Parametri shows the same 17 state rows as Form1's DataGridViewX2.
                       Assert.Equal(17, p.StatoDgv.Rows.Count)
                       Assert.Equal("Stato pompa", p.StatoDgv.Rows(15).Cells(1).Value)
                       Assert.Equal("MISC. PUNTO FISSO", p.ParametriDgv.Rows(2).Cells(2).Value)
                       ' Register 12 is kept in tenths, so 30 must appear in row 12 as 3.0 on a
                       ' later refresh, replacing the earlier -5.0.
                       dispositivo.Scrivi(12, 30)
                   End Sub)
            Assert.True(Attendi(Function() Programma.Forms.Parametri.StatoDgv.Rows(12).Cells(2).Value = 3.0))
        End Using
    End Sub

    <Fact>
    Public Sub FailureReturnsToImpostazioni()
        Using dispositivo As New Dispositivo()
            ' A node the device does not answer.
            Connetti(dispositivo.Porta, 2)
            Esegui(Sub()
                       Assert.Contains("Device not found", Messaggi)
                       Assert.False(Programma.Forms.Form1.Visible)
                       Assert.False(Programma.Forms.Form1.Timer1.Enabled)
                       Assert.True(Programma.Forms.impostazioni.Visible)
                   End Sub)
        End Using
        ' A port that cannot open.
        Chiudi()
        ' The path lies under a folder that does not exist, so the port cannot open.
        Connetti("/tmp/nessuna/porta")
        Esegui(Sub()
                   Assert.NotEmpty(Messaggi)
                   Assert.False(Programma.Forms.Form1.Timer1.Enabled)
                   Assert.True(Programma.Forms.impostazioni.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub WrongValveFirmwareEndsSession()
        ' Changing register 0 makes the program report a wrong mixing-valve firmware. That message
        ' can come after Connetti returns, so the test waits for it with Attendi.
        Using dispositivo As New Dispositivo("0=258")
            Connetti(dispositivo.Porta)
            Assert.True(Attendi(Function() Messaggi.Any(Function(m) m.Contains("valvola miscelatrice errata"))))
            Esegui(Sub()
                       Assert.False(Programma.Forms.Form1.Visible)
                       Assert.False(Programma.Forms.Form1.Timer1.Enabled)
                       Assert.True(Programma.Forms.impostazioni.Visible)
                   End Sub)
        End Using
    End Sub

End Class
