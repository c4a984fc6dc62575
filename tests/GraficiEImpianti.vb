''' <summary>The live charts of Instagrafici and the Impianti list.</summary>
Public Class GraficiEImpianti
    Implements IDisposable

    ''' <summary>
    ''' The device is created as a field, so each test instance gets a fresh device, and the
    ''' constructor connects before every test.
    ''' </summary>
    Private ReadOnly dispositivo As New Dispositivo()

    Public Sub New()
        Connetti(dispositivo.Porta)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Dispositivo.Dispose closes the program's windows before it kills the device and socat.
        dispositivo.Dispose()
    End Sub

    <Fact>
    Public Sub LabelClickOpensLiveChart()
        ' LabelX13 shows the outdoor probe (-5 °C), and clicking it opens Instagrafici with that
        ' probe's title.
        Esegui(Sub() Clicca(Programma.Forms.Form1.LabelX13))
        ' Attendi polls on the UI thread every 100 ms for up to 5 seconds. Two points show that
        ' the sampling has run at least twice.
        Assert.True(Attendi(Function() Programma.Forms.Instagrafici.Chart1.Series(0).Points.Count >= 2))
        Esegui(Sub()
                   Dim g = Programma.Forms.Instagrafici
                   Assert.Equal("Sonda temperatura esterna", g.Chart1.Titles("Title1").Text)
                   Assert.Equal(-5, g.Chart1.Series(0).Points(0).YValues(0))
                   Assert.Equal(-5, g.listay(0))
                   ' ButtonX2 stops the sampling. The two counts below, taken 1.5 seconds apart,
                   ' must be equal for the test to pass.
                   g.ButtonX2.PerformClick()
               End Sub)
        Dim campioni = Esegui(Function() Programma.Forms.Instagrafici.listax.Count)
        Threading.Thread.Sleep(1500)
        Assert.Equal(campioni, Esegui(Function() Programma.Forms.Instagrafici.listax.Count))
    End Sub

    <Fact>
    Public Sub EsportaWritesOneLinePerSample()
        Dim desktop = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        ' CreateDirectory does nothing when the folder already exists, so this only ensures the
        ' export has a place to write.
        Directory.CreateDirectory(desktop)
        ' LabelX7 is the mixed-water temperature label, so the chart and its export carry 45.2.
        Esegui(Sub() Clicca(Programma.Forms.Form1.LabelX7))
        Assert.True(Attendi(Function() Programma.Forms.Instagrafici.listax.Count >= 2))
        ' Stopping, exporting and counting happen in one UI call, so no sample can arrive between
        ' the export and the count.
        Dim campioni = Esegui(Function()
                                  Programma.Forms.Instagrafici.ButtonX2.PerformClick()
                                  Programma.Forms.Instagrafici.ButtonX1.PerformClick()
                                  Return Programma.Forms.Instagrafici.listax.Count
                              End Function)
        Dim righe = File.ReadAllLines(Path.Combine(desktop, "Miscelata.txt"))
        Assert.Equal(campioni, righe.Length)
        ' Each line ends with " ; " and the value, written with a decimal comma.
        Assert.EndsWith(" ; 45,2", righe(0))
    End Sub

    <Fact>
    Public Sub ImpiantiListsPlantsAndSelectsNode()
        Esegui(Sub()
                   Programma.Forms.Form1.MetroTabItem9.PerformClick()
                   Dim i = Programma.Forms.Impianti
                   ' The three rows come from ImpModBusMix.txt beside the test executable.
                   Assert.Equal(3, i.DataGridView1.Rows.Count)
                   Assert.Equal("Centrale termica", i.DataGridView1.Rows(0).Cells(1).Value)
                   Assert.Equal("1", i.TextBox1.Text)
                   ' The port shown is the one the test connected with.
                   Assert.Equal(dispositivo.Porta, i.TextBox2.Text)
                   Assert.True(i.DataGridView1.Rows(0).Selected)
                   ' Closing Impianti must make Form1 visible again.
                   i.Close()
                   Assert.True(Programma.Forms.Form1.Visible)
               End Sub)
        ' Without the plant file beside the executable the list is empty and the error is shown.
        Dim impianti = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ImpModBusMix.txt")
        ' Renaming hides the file. The Finally block puts it back, so a failing assertion cannot
        ' leave later tests without the plant list.
        File.Move(impianti, impianti & ".via")
        Try
            Esegui(Sub()
                       Programma.Forms.Form1.MetroTabItem9.PerformClick()
                       Assert.Empty(Programma.Forms.Impianti.DataGridView1.Rows)
                       ' Messaggi holds the text of every message box that Gui's timer has closed
                       ' so far.
                       Assert.Contains(Messaggi, Function(m) m.Contains("ImpModBusMix.txt"))
                   End Sub)
        Finally
            File.Move(impianti & ".via", impianti)
        End Try
    End Sub

End Class
