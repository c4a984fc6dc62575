''' <summary>
''' Closing this window shows Form1 again after MetroTabItem9_Click hid it.
''' </summary>
Public Class Impianti

    Private Sub Impianti_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Form1.Show()
    End Sub

End Class
