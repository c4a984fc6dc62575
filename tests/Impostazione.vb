Imports System.Drawing
Imports DevComponents.Instrumentation

''' <summary>The Programmazione window: filling, mode change, SceltaTemperatura, curve, way back.</summary>
Public Class Impostazione
    Implements IDisposable

    ''' <summary>
    ''' As a field, a new device is created for every test, and the constructor then connects and
    ''' opens Programmazione.
    ''' </summary>
    Private ReadOnly dispositivo As New Dispositivo()

    Public Sub New()
        Connetti(dispositivo.Porta)
        ' MetroTabItem6 opens Programmazione and hides Form1, as TabFillsFieldsAndMode checks.
        Esegui(Sub() Programma.Forms.Form1.MetroTabItem6.PerformClick())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        dispositivo.Dispose()
    End Sub

    <Fact>
    Public Sub TabFillsFieldsAndMode()
        Esegui(Sub()
                   Dim p = Programma.Forms.Programmazione
                   Assert.True(p.Visible)
                   Assert.False(Programma.Forms.Form1.Visible)
                   ' These values come from the example registers. Decimal values use a comma, so
                   ' "2,5" is the 2.5 that Avvio finds in DataGridViewX1 row 1.
                   Assert.Equal("45", p.TextBox1.Text)
                   Assert.Equal("2,5", p.TextBox2.Text)
                   Assert.Equal("1,5", p.TextBox10.Text)
                   Assert.Equal("60", p.TextBox9.Text)
                   Assert.Equal("80", p.TextBox4.Text)
                   ' Trim allows for padding around the number in this field.
                   Assert.Equal("1", p.TextBox6.Text.Trim())
                   ' The example registers hold mode 0, fixed point, which checks RadioButton1 and
                   ' shows only GroupBox1.
                   Assert.True(p.RadioButton1.Checked)
                   Assert.True(p.GroupBox1.Visible)
                   Assert.False(p.GroupBox2.Visible)
                   ' GaugeItems is keyed by item name, so "Text1" must be the Name of a GaugeText.
                   Assert.Equal(Color.Red, CType(p.GaugeControl1.GaugeItems("Text1"), GaugeText).ForeColor)
               End Sub)
    End Sub

    <Fact>
    Public Sub ModeChangeIsWrittenToDevice()
        Esegui(Sub()
                   ' A curve field that a read without reply left empty: the mode is still written.
                   Programma.Forms.Programmazione.TextBox10.Text = ""
                   Clicca(Programma.Forms.Programmazione.PictureBox2)
                   Programma.Forms.Programmazione.RadioButton2.PerformClick()
                   Assert.True(Programma.Forms.Grafico.Visible)
                   ' Reopening the tab reads the mode back from the device, so a checked
                   ' RadioButton2 shows that the write reached it.
                   Programma.Forms.Form1.MetroTabItem6.PerformClick()
                   Dim p = Programma.Forms.Programmazione
                   Assert.True(p.RadioButton2.Checked)
                   Assert.True(p.GroupBox2.Visible)
                   ' The marker holds the mode number: 1 is the climatic mode, the same one
                   ' Monitoraggio sets with register 1002=1.
                   Assert.Equal(1, p.GaugeControl1.LinearScales("Scale1").Pointers("Marker").Value)
               End Sub)
    End Sub

    <Fact>
    Public Sub ConfirmedValueIsWrittenAndShown()
        Esegui(Sub()
                   Dim p = Programma.Forms.Programmazione
                   Dim marker = Programma.Forms.SceltaTemperatura.GaugeControl1.LinearScales("Scale1").Pointers("Marker")
                   ' A negative temperature.
                   Clicca(p.TextBox5)
                   marker.Value = -7
                   Programma.Forms.SceltaTemperatura.ButtonX1.PerformClick()
                   Assert.Equal("-7", p.TextBox5.Text)
                   ' A time in tenths, shown in its three fields.
                   Clicca(p.TextBox11)
                   ' After TextBox11 is clicked, the chosen 3.7 appears in TextBox2 as "3,7".
                   marker.Value = 3.7
                   Programma.Forms.SceltaTemperatura.ButtonX1.PerformClick()
                   Assert.Equal("3,7", p.TextBox2.Text)
                   ' Read back from the device.
                   p.TextBox5.Text = ""
                   p.TextBox2.Text = ""
                   Programma.Forms.Form1.MetroTabItem6.PerformClick()
                   Assert.Equal("-7", p.TextBox5.Text)
                   Assert.Equal("3,7", p.TextBox2.Text)
                   Assert.Equal("3,7", p.TextBox12.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClimaticCurveHeldAtLimits()
        Esegui(Sub()
                   ' Coefficient 1.5, constant 60, limits 40 and 80.
                   Dim punti = Programma.Forms.Grafico.Chart1.Series(0).Points
                   Assert.Equal(41, punti.Count)
                   Assert.Equal(20, punti(0).XValue)
                   Assert.Equal(40, punti(0).YValues(0))
                   Assert.Equal(60, punti(20).YValues(0))
                   Assert.Equal(-20, punti(40).XValue)
                   Assert.Equal(80, punti(40).YValues(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingGivesBackMonitoring()
        Esegui(Sub()
                   ' Closing Programmazione must show Form1 again, enabled and with its timer
                   ' running, and hide Grafico.
                   Programma.Forms.Programmazione.Close()
                   Dim f = Programma.Forms.Form1
                   Assert.True(f.Visible)
                   Assert.True(f.Enabled)
                   Assert.True(f.Timer1.Enabled)
                   Assert.False(Programma.Forms.Grafico.Visible)
               End Sub)
    End Sub

End Class
