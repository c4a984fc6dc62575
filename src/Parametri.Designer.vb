<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Parametri
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.StatoDgv = New System.Windows.Forms.DataGridView()
        Me.ParametriDgv = New System.Windows.Forms.DataGridView()
        Me.StatoParametro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatoDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatoValore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParParametro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParDescrizione = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ParValore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SuspendLayout()
        '
        'StatoDgv
        '
        Me.StatoDgv.AllowUserToAddRows = False
        Me.StatoDgv.AllowUserToDeleteRows = False
        Me.StatoDgv.BackgroundColor = System.Drawing.Color.White
        Me.StatoDgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.StatoParametro, Me.StatoDescrizione, Me.StatoValore})
        Me.StatoDgv.Location = New System.Drawing.Point(7, 7)
        Me.StatoDgv.Name = "StatoDgv"
        Me.StatoDgv.ReadOnly = True
        Me.StatoDgv.RowHeadersVisible = False
        Me.StatoDgv.Size = New System.Drawing.Size(414, 420)
        '
        'StatoParametro
        '
        Me.StatoParametro.HeaderText = "Parametro"
        Me.StatoParametro.Name = "StatoParametro"
        Me.StatoParametro.Width = 60
        '
        'StatoDescrizione
        '
        Me.StatoDescrizione.HeaderText = "Descrizione"
        Me.StatoDescrizione.Name = "StatoDescrizione"
        Me.StatoDescrizione.Width = 180
        '
        'StatoValore
        '
        Me.StatoValore.HeaderText = "Valore"
        Me.StatoValore.Name = "StatoValore"
        Me.StatoValore.Width = 150
        '
        'ParametriDgv
        '
        Me.ParametriDgv.AllowUserToAddRows = False
        Me.ParametriDgv.AllowUserToDeleteRows = False
        Me.ParametriDgv.BackgroundColor = System.Drawing.Color.White
        Me.ParametriDgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ParParametro, Me.ParDescrizione, Me.ParValore})
        Me.ParametriDgv.Location = New System.Drawing.Point(427, 7)
        Me.ParametriDgv.Name = "ParametriDgv"
        Me.ParametriDgv.ReadOnly = True
        Me.ParametriDgv.RowHeadersVisible = False
        Me.ParametriDgv.Size = New System.Drawing.Size(414, 420)
        '
        'ParParametro
        '
        Me.ParParametro.HeaderText = "Parametro"
        Me.ParParametro.Name = "ParParametro"
        Me.ParParametro.Width = 60
        '
        'ParDescrizione
        '
        Me.ParDescrizione.HeaderText = "Descrizione"
        Me.ParDescrizione.Name = "ParDescrizione"
        Me.ParDescrizione.Width = 180
        '
        'ParValore
        '
        Me.ParValore.HeaderText = "Valore"
        Me.ParValore.Name = "ParValore"
        Me.ParValore.Width = 150
        '
        'Parametri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 434)
        Me.Controls.Add(Me.ParametriDgv)
        Me.Controls.Add(Me.StatoDgv)
        Me.Name = "Parametri"
        Me.Text = "Parametri"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatoDgv As System.Windows.Forms.DataGridView
    Friend WithEvents ParametriDgv As System.Windows.Forms.DataGridView
    Friend WithEvents StatoParametro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatoDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatoValore As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParParametro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParDescrizione As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ParValore As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
