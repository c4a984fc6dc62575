Imports DevComponents.Instrumentation

Public Class SceltaTemperatura

    ''' <summary>
    ''' While a person moves the Marker, the caption shows its value in the format of the field
    ''' being edited.
    ''' </summary>
    Private Sub GaugeControl1_PointerValueChanged(sender As Object, e As PointerChangedEventArgs) Handles GaugeControl1.PointerValueChanged
        Dim Text2 As GaugeText = TryCast(GaugeControl1.GaugeItems("Text2"), GaugeText)
        Dim valore As Double = Math.Round(e.Pointer.Value, 1)
        Select Case tempprogrammaz
            Case 0
                Text2.Text = valore & " °"
            Case 6, 7
                Text2.Text = valore & " Sec"
            Case Else
                Text2.Text = String.Format(" {0:0} °C", valore)
        End Select
    End Sub

    ''' <summary>
    ''' Writes the Marker's value to the register of the field being edited, shows it in the
    ''' fields that MetroTabItem6_Click fills from that register, and closes.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Dim valore As Double = Math.Round(GaugeControl1.LinearScales("Scale1").Pointers("Marker").Value, 1)
        Select Case tempprogrammaz
            Case 0
                Programmazione.ScriviRegistro(1004, valore * 10)
                Programmazione.TextBox10.Text = valore
            Case 1
                Programmazione.ScriviRegistro(1005, valore)
                Programmazione.TextBox9.Text = valore
            Case 2
                Programmazione.ScriviRegistro(1006, valore)
                Programmazione.TextBox8.Text = valore
            Case 3
                Programmazione.ScriviRegistro(1007, valore)
                Programmazione.TextBox7.Text = valore
            Case 4
                Programmazione.ScriviRegistro(1008, valore)
                Programmazione.TextBox5.Text = valore
            Case 5
                Programmazione.ScriviRegistro(1009, valore)
                Programmazione.TextBox4.Text = valore
            Case 6, 7
                Programmazione.ScriviRegistro(1001, valore * 10)
                Programmazione.TextBox2.Text = valore
                Programmazione.TextBox12.Text = valore
                Programmazione.TextBox11.Text = valore
            Case 10, 11
                Programmazione.ScriviRegistro(1000, valore)
                Programmazione.TextBox1.Text = valore
                Programmazione.TextBox3.Text = valore
        End Select
        Me.Hide()
    End Sub

End Class
