' Plots a live temperature trend taken from labels on Form1, adding one point per Timer1 tick, and
' can export the readings to a text file on the desktop. Load uses Module1.graficoint to set the
' axis range and the chart title. After that, the title text is the only key that the tick, reset
' and export handlers use to choose the source label, the series colour and the file name. The
' tick handler fills the chart series and two parallel lists together. Reset rebuilds only the
' series, so the export still holds every reading taken since the form opened.
Imports System
Imports System.Drawing
Imports DevComponents.DotNetBar
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D
Imports System.IO

Public Class Instagrafici

    ''' <summary>
    ''' Replaced by a fresh series on load and on each reset, so any reference kept to the old one
    ''' no longer draws.
    ''' </summary>
    Public seriet As New Series
    Public StripLine As New DataVisualization.Charting.StripLine
    ''' <summary>
    ''' Time strings and values share indexes and are always appended together in the tick, so the
    ''' export can read both lists with one index.
    ''' </summary>
    Public listax As New List(Of String)
    Public listay As New List(Of Double)
    ''' <summary>
    ''' Counts ticks since the last load or reset, so it equals the index of the point just added to
    ''' the fresh series.
    ''' </summary>
    Public i As Integer

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click

        Dim linea As String
        Dim punto As Integer
        Dim percorso As String   'File da salvare sul desktop


        ' The title set in Load picks the file name; a title matching none leaves an empty path,
        ' which makes File.Create throw, show the message and exit.
        If Chart1.Titles("Title1").Text = "Sonda temperatura esterna" Then
            percorso = My.Computer.FileSystem.SpecialDirectories.Desktop & "\TempEsterna.txt"
        ElseIf Chart1.Titles("Title1").Text = "Temperatura SetPoint" Then
            percorso = My.Computer.FileSystem.SpecialDirectories.Desktop & "\Setpoint.txt"
        ElseIf Chart1.Titles("Title1").Text = "Temperatura fluido miscelato" Then
            percorso = My.Computer.FileSystem.SpecialDirectories.Desktop & "\Miscelata.txt"
        Else
            percorso = ""
        End If

        If Not File.Exists(percorso) Then    'Crea il file sul desktop 
            Try
                File.Create(percorso).Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        Else
            ' Deleting and recreating leaves an empty file, so the append-mode writer below writes
            ' only this export's lines.
            File.Delete(percorso)
            Try
                File.Create(percorso).Dispose()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
        End If

        Dim objWriter As New System.IO.StreamWriter(percorso, True) 'Scrive i file

        For punto = 0 To listax.Count - 1
            ' Each line is "time ; value", with the value written in the current culture's number
            ' format.
            linea = listax(punto) + " ; " + CStr(listay(punto))
            ' Strips any line break, so each reading stays on exactly one line of the file.
            linea = Replace(linea, vbCrLf, "")
            objWriter.WriteLine(linea)
        Next

        objWriter.Close()

        MsgBox("Creato il file: " & percorso, MsgBoxStyle.Information)


    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click

        ' The button text also holds the running state, so both branches must set it for the next
        ' click to toggle back.
        If ButtonX2.Text = "Stop" Then
            ButtonX2.Text = "Avvia"
            Timer1.Enabled = False  'ferma l'acquisizione
            ' Marker settings apply to the whole series, so while paused every captured point is
            ' drawn as a diamond; resuming hides them all again.
            seriet.MarkerStyle = MarkerStyle.Diamond
            seriet.MarkerBorderColor = Color.Azure
            seriet.MarkerBorderWidth = 6
            seriet.MarkerColor = Color.Azure


        ElseIf ButtonX2.Text = "Avvia" Then
            ButtonX2.Text = "Stop"
            seriet.MarkerStyle = MarkerStyle.None
            Timer1.Enabled = True   'avvia l'acquisizione
        End If


    End Sub

    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click

        ' Only the chart is reset; listax and listay keep their readings, so a later export still
        ' includes points from before the reset.
        i = 0

        If Chart1.Titles("Title1").Text = "Sonda temperatura esterna" Then
            Chart1.Series.Clear()
            seriet = Chart1.Series.Add("temperatura")
            seriet.Color = Color.Red
        ElseIf Chart1.Titles("Title1").Text = "Temperatura SetPoint" Then
            Chart1.Series.Clear()
            seriet = Chart1.Series.Add("temperatura")
            seriet.Color = Color.FromArgb(252, 125, 86)

        ElseIf Chart1.Titles("Title1").Text = "Temperatura fluido miscelato" Then
            Chart1.Series.Clear()
            seriet = Chart1.Series.Add("temperatura")
            seriet.Color = Color.Red
        End If

        Chart1.Titles("Title1").Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)

        seriet.XValueType = DataVisualization.Charting.ChartValueType.DateTime
        Chart1.ChartAreas(0).AxisX.LabelStyle.Format = "HH:mm:ss"
        ' The series was just cleared and re-added, so index 0 is seriet; indexed X values space
        ' points evenly by count rather than by elapsed time.
        Chart1.Series(0).IsXValueIndexed = True
        seriet.BorderWidth = 2
        seriet.MarkerSize = 2
        seriet.MarkerStyle = MarkerStyle.None
        seriet.LabelForeColor = Color.White
        seriet.BackGradientStyle = GradientStyle.TopBottom
        seriet.BorderColor = Color.Azure
        seriet.BackSecondaryColor = Color.CornflowerBlue
        seriet.ChartType = DataVisualization.Charting.SeriesChartType.Line
        seriet.SmartLabelStyle.Enabled = True
        seriet.SmartLabelStyle.AllowOutsidePlotArea = LabelOutsidePlotAreaStyle.Yes
        seriet.SmartLabelStyle.IsMarkerOverlappingAllowed = False
        seriet.SmartLabelStyle.MovingDirection = LabelAlignmentStyles.Right

    End Sub

    Private Sub Instagrafici_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Stops ticks from reading Form1's labels and updating the chart after the form closes.
        Timer1.Enabled = False

    End Sub

    Private Sub Instagrafici_Load(sender As Object, e As EventArgs) Handles Me.Load

        Timer1.Enabled = True

        Chart1.ChartAreas(0).BorderColor = Color.Black
        Chart1.ChartAreas(0).BorderWidth = 2

        Chart1.ChartAreas(0).AxisX.MajorGrid.LineColor = Color.LightGray
        Chart1.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.DashDot
        Chart1.ChartAreas(0).AxisX.LabelStyle.Angle = -45

        Chart1.ChartAreas(0).AxisY.MajorGrid.LineColor = Color.LightGray
        Chart1.ChartAreas(0).AxisY.MajorGrid.LineDashStyle = ChartDashStyle.DashDot

        Chart1.ChartAreas(0).BackGradientStyle = GradientStyle.TopBottom
        Chart1.ChartAreas(0).BackColor = Color.FromArgb(169, 179, 148)
        Chart1.ChartAreas(0).BackSecondaryColor = Color.FromArgb(169, 179, 148)

        ' Axis limits per quantity; for example, 0 gives -20 to 45 °C in steps of 5, which is 13
        ' intervals.
        If Module1.graficoint = 0 Then        'Sonda esterna
            Chart1.ChartAreas(0).AxisY.Interval = 5
            Chart1.ChartAreas(0).AxisY.Minimum = -20
            Chart1.ChartAreas(0).AxisY.Maximum = 45
        ElseIf Module1.graficoint = 1 Then    'Setpoint
            Chart1.ChartAreas(0).AxisY.Interval = 5
            Chart1.ChartAreas(0).AxisY.Minimum = -15
            Chart1.ChartAreas(0).AxisY.Maximum = 90
        ElseIf Module1.graficoint = 2 Then    'Temp miscelata
            Chart1.ChartAreas(0).AxisY.Interval = 10
            Chart1.ChartAreas(0).AxisY.Minimum = -20
            Chart1.ChartAreas(0).AxisY.Maximum = 120
        End If

        Chart1.ChartAreas(0).AxisX.Title = "Tempo"
        Chart1.ChartAreas(0).AxisX.TitleForeColor = Color.Blue

        Chart1.ChartAreas(0).AxisY.Title = "T - [°C]"
        Chart1.ChartAreas(0).AxisY.TitleForeColor = Color.Blue

        i = 0

        If Module1.graficoint = 0 Then    'Sonda esterna
            Chart1.Series.Clear()
            seriet = Chart1.Series.Add("temperatura")
            ' These title strings must match the literals compared in the tick, reset and export
            ' handlers, or those handlers find no source.
            Chart1.Titles("Title1").Text = "Sonda temperatura esterna"
            seriet.Color = Color.Red
        ElseIf Module1.graficoint = 1 Then  'SetPoint
            Chart1.Series.Clear()
            seriet = Chart1.Series.Add("temperatura")
            Chart1.Titles("Title1").Text = "Temperatura SetPoint"
            seriet.Color = Color.FromArgb(252, 125, 86)

        ElseIf Module1.graficoint = 2 Then  'Temp miscelata
            Chart1.Series.Clear()
            seriet = Chart1.Series.Add("temperatura")
            Chart1.Titles("Title1").Text = "Temperatura fluido miscelato"
            seriet.Color = Color.Red

        End If

        Chart1.Titles("Title1").Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)

        seriet.XValueType = DataVisualization.Charting.ChartValueType.DateTime
        Chart1.ChartAreas(0).AxisX.LabelStyle.Format = "HH:mm:ss"
        Chart1.Series(0).IsXValueIndexed = True
        seriet.BorderWidth = 2
        seriet.MarkerSize = 2
        seriet.MarkerStyle = MarkerStyle.None
        seriet.LabelForeColor = Color.White
        seriet.BackGradientStyle = GradientStyle.TopBottom
        seriet.BorderColor = Color.Azure
        seriet.BackSecondaryColor = Color.CornflowerBlue
        seriet.ChartType = DataVisualization.Charting.SeriesChartType.Line
        seriet.SmartLabelStyle.Enabled = True
        seriet.SmartLabelStyle.AllowOutsidePlotArea = LabelOutsidePlotAreaStyle.Yes
        seriet.SmartLabelStyle.IsMarkerOverlappingAllowed = False
        seriet.SmartLabelStyle.MovingDirection = LabelAlignmentStyles.Right

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Dim locT As String
        Dim indicePunto As Integer
        Dim valore As Double

        'Legge il nuovo valore
        If Chart1.Titles("Title1").Text = "Sonda temperatura esterna" Then
            ' Drops the last two characters of the label, trims the rest and converts it
            ' implicitly to Double using the current culture; a label shorter than two characters
            ' makes Left throw.
            valore = Trim(Microsoft.VisualBasic.Left(Form1.LabelX13.Text, Len(Form1.LabelX13.Text) - 2))    'Estrae la lettura della temperatura esterna dall'HMI
        ElseIf Chart1.Titles("Title1").Text = "Temperatura SetPoint" Then
            valore = Trim(Microsoft.VisualBasic.Left(Form1.LabelX9.Text, Len(Form1.LabelX9.Text) - 2))      'Estrae la lettura della temperatura del setpoint dall'HMI  
        ElseIf Chart1.Titles("Title1").Text = "Temperatura fluido miscelato" Then
            valore = Trim(Microsoft.VisualBasic.Left(Form1.LabelX7.Text, Len(Form1.LabelX7.Text) - 2))
        End If

        ' TimeOfDay is a Date; assigning it to a String keeps only its text form for the export,
        ' while the chart below gets the Date itself.
        locT = TimeOfDay()

        listax.Add(locT)
        listay.Add(valore)

        ' AddXY returns the new point's index, which is used only for the tooltip; the labelling
        ' below relies on i instead.
        indicePunto = seriet.Points.AddXY(TimeOfDay, valore)

        ' Shows a label only on the newest point and hides the previous one, so one value is
        ' labelled at a time. For example, on the third tick i = 2: point 2 is labelled and point
        ' 1 is hidden. Point 0 is never labelled because the first tick is skipped.
        If i > 0 Then
            seriet.Points(i).IsValueShownAsLabel = True
            seriet.Points(i).LabelBackColor = Color.Orange
            seriet.Points(i).LabelBorderColor = Color.Red
            seriet.Points(i - 1).IsValueShownAsLabel = False
        End If

        ' The chart replaces #VALY{F2} with the point's Y value to two decimals when the point is
        ' hovered.
        seriet.Points(indicePunto).ToolTip = " [ #VALY{F2} ] °C"

        i = i + 1

    End Sub
End Class
