<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SceltaTemperatura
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
        Dim GaugeLinearScale1 As DevComponents.Instrumentation.GaugeLinearScale = New DevComponents.Instrumentation.GaugeLinearScale()
        Dim GaugePointer1 As DevComponents.Instrumentation.GaugePointer = New DevComponents.Instrumentation.GaugePointer()
        Dim GaugePointer2 As DevComponents.Instrumentation.GaugePointer = New DevComponents.Instrumentation.GaugePointer()
        Dim GaugeText1 As DevComponents.Instrumentation.GaugeText = New DevComponents.Instrumentation.GaugeText()
        Me.GaugeControl1 = New DevComponents.Instrumentation.GaugeControl()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'GaugeControl1
        '
        GaugeLinearScale1.Name = "Scale1"
        GaugePointer1.Name = "Bar"
        GaugePointer1.Bar = True
        GaugeLinearScale1.Pointers.Add(GaugePointer1)
        GaugePointer2.Name = "Marker"
        GaugePointer2.AllowUserChange = True
        GaugePointer2.Color = System.Drawing.Color.Red
        GaugeLinearScale1.Pointers.Add(GaugePointer2)
        Me.GaugeControl1.LinearScales.Add(GaugeLinearScale1)
        GaugeText1.Name = "Text2"
        GaugeText1.Location = New System.Drawing.Point(230, 8)
        Me.GaugeControl1.GaugeItems.Add(GaugeText1)
        Me.GaugeControl1.Location = New System.Drawing.Point(12, 12)
        Me.GaugeControl1.Name = "GaugeControl1"
        Me.GaugeControl1.Size = New System.Drawing.Size(500, 120)
        '
        'ButtonX1
        '
        Me.ButtonX1.Location = New System.Drawing.Point(208, 140)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(108, 30)
        Me.ButtonX1.Text = "Conferma"
        '
        'SceltaTemperatura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 180)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.GaugeControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SceltaTemperatura"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scelta valore"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GaugeControl1 As DevComponents.Instrumentation.GaugeControl
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
End Class
