' Handles three actions on the main form: writing the parallel lists listax and listay to a
' semicolon-separated text file on the desktop, opening the Impianti form filled from impostazioni
' and from a comma-separated plant list beside the executable, and resetting Chart1 to one red
' time-stamped line series. The export walks both lists by the same index, so they must be filled
' elsewhere, with equal length, before it runs. seriet keeps the series built by ButtonX3_Click
' for later use.
Imports System
Imports System.IO
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Public listax As List(Of String)
    ''' <summary>
    ''' Read at each index of listax, so a shorter list throws ArgumentOutOfRangeException during
    ''' export.
    ''' </summary>
    Public listay As List(Of Double)

    ''' <summary>
    ''' Replaced by a new series each time ButtonX3_Click runs.
    ''' </summary>
    Public seriet As Series

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs)


        Dim path As String
        Dim desktopDir As String = My.Computer.FileSystem.SpecialDirectories.Desktop

        path = desktopDir & "\Miscelata.txt"


        'Creo il file se non esiste

        If IO.File.Exists(path) = False Then
            Try
                IO.File.Create(path).Dispose()


            Catch Errore As Exception
                MessageBox.Show(Errore.Message, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

        Else
            ' The old file is deleted and recreated, so the writer in append mode always starts on
            ' an empty file; this delete is outside any Try, so its failure is not handled.
            IO.File.Delete(path)


            Try
                IO.File.Create(path).Dispose()

            Catch Errore As Exception
                MessageBox.Show(Errore.Message, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

        End If

        ' Not in a Using block, so an exception in the loop leaves the file open.
        Dim sw As New StreamWriter(path, True)
        Dim riga As String

        Dim i As Integer

        For i = 0 To listax.Count - 1
            ' For example "12:00:01" and 21.5 give "12:00:01 ; 21.5"; the Double is formatted with
            ' the current culture, so the decimal separator can be a comma.
            riga = listax(i) & " ; " & listay(i)
            ' Removes embedded line breaks so each pair stays on one line of the file.
            riga = Replace(riga, vbNewLine, "")
            sw.WriteLine(riga)
        Next

        sw.Close()

        MsgBox("Creato il file: " & path, vbInformation)

    End Sub


    Private Sub LabelX22_Click(sender As Object, e As EventArgs)

    End Sub




    Private Sub MetroTabItem9_Click(sender As Object, e As EventArgs) Handles MetroTabItem9.Click

        Me.Hide()

        Dim path As String
        Dim programDir As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath)
        Dim NameFile As String = "ImpModBusMix.txt"

        path = programDir & "\" & NameFile

        Impianti.Show()


        ' When a plant is already set in impostazioni, its number and name are copied and ButtonX1
        ' is disabled; otherwise the fields are cleared and the button enabled.
        If impostazioni.ComboBox1.Text <> "" Then

            Impianti.TextBox1.Text = impostazioni.TextBoxX2.Text
            Impianti.TextBox2.Text = impostazioni.ComboBox1.Text
            Impianti.ButtonX1.Enabled = False
        Else

            Impianti.TextBox1.Text = ""
            Impianti.TextBox2.Text = ""
            Impianti.ButtonX1.Enabled = True
        End If


        ' Clears earlier rows so repeated clicks do not duplicate the list.
        Impianti.DataGridView1.Rows.Clear()

        Dim riga As String
        Dim val() As String


        ' If ImpModBusMix.txt is missing beside the executable, the error is shown and the list
        ' stays empty.
        Try
            Using sr As New StreamReader(path)
                Do Until sr.Peek() = -1
                    riga = sr.ReadLine()
                    ' Each line must be "number,name", e.g. "3,Pump" adds row (3, Pump); a line
                    ' without a comma or with a non-numeric number throws, and only
                    ' FileNotFoundException is caught.
                    val = riga.Split(","c)

                    Dim NumIP As Integer = CInt(val(0))
                    Dim NomeIP As String = val(1)

                    Impianti.DataGridView1.Rows.Add(NumIP, NomeIP)

                Loop
            End Using
        Catch Errore As FileNotFoundException
            MessageBox.Show(Errore.Message, "Error...", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        If impostazioni.ComboBox1.Text <> "" Then

            Dim row As DataGridViewRow
            For Each row In Impianti.DataGridView1.Rows
                ' Compares the stored Integer with the text through late-bound conversion; the
                ' first row is deselected before the matching row is selected.
                If row.Cells(0).Value = impostazioni.TextBoxX2.Text Then
                    Impianti.DataGridView1.Rows(0).Selected = False
                    row.Selected = True
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub ButtonX3_Click(sender As Object, e As EventArgs)

        p = 0

        ' Removing every series makes seriet Series(0), which the IsXValueIndexed line relies on.
        Chart1.Series.Clear()


        seriet = Chart1.Series.Add("temperatura fluido miscelato")

        ' Chart1 must already contain a title named Title1.
        Chart1.Titles("Title1").Text = "Temperatura Mandata"

        seriet.Color = Color.Red

        Chart1.Titles("Title1").Font = New Font("Tahoma", 10, FontStyle.Bold)
        seriet.XValueType = ChartValueType.DateTime
        Chart1.ChartAreas(0).AxisX.LabelStyle.Format = "HH:mm:ss"

        ' Points are spaced by their order, not by the time gap between their timestamps.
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

        seriet.SmartLabelStyle.AllowOutsidePlotArea = DataVisualization.Charting.LabelOutsidePlotAreaStyle.Yes
        seriet.SmartLabelStyle.IsMarkerOverlappingAllowed = False
        seriet.SmartLabelStyle.MovingDirection = DataVisualization.Charting.LabelAlignmentStyles.Right


    End Sub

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

End Class
