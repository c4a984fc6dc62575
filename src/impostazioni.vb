Public Class impostazioni

    Private Sub impostazioni_Load(sender As Object, e As EventArgs) Handles Me.Load
        ComboBox1.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        ComboBox1.Text = My.Settings.seriale
        TextBoxX2.Text = My.Settings.indirizzo
    End Sub

    ''' <summary>
    ''' Saves the port and node, then shows a new monitoring window, so that its Shown handler
    ''' reads the device again after a failure or a change of device.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        My.Settings.seriale = ComboBox1.Text
        My.Settings.indirizzo = TextBoxX2.Text
        My.Settings.Save()
        Form1 = Nothing
        Form1.Show()
    End Sub

End Class
