Public Class Parametri

    ''' <summary>
    ''' Takes the rows of Form1's status and parameter tables; while this window is open,
    ''' Carica_Tab_Stato and Carica_Tab_Parametri copy each new value into column 2.
    ''' </summary>
    Private Sub Parametri_Load(sender As Object, e As EventArgs) Handles Me.Load
        For Each row As DataGridViewRow In Form1.DataGridViewX2.Rows
            StatoDgv.Rows.Add(row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value)
        Next
        For Each row As DataGridViewRow In Form1.DataGridViewX1.Rows
            ParametriDgv.Rows.Add(row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value)
        Next
    End Sub

End Class
