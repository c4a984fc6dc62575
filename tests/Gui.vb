Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's code on one thread with a message loop, as the program runs, so that its
''' default form instances and timers work; closes each message box it shows, keeping its text.
''' </summary>
Public Module Gui

    Public ReadOnly Messaggi As New List(Of String)
    Private finestra As Form

    Private Sub Avvia()
        Dim pronto As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
                                finestra = New Form()
                                Dim handle = finestra.Handle
                                Dim chiudi As New System.Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
                                AddHandler chiudi.Tick, AddressOf ChiudiMessaggi
                                pronto.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        pronto.WaitOne()
    End Sub

    Private Sub ChiudiMessaggi(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                SyncLock Messaggi
                    Messaggi.Add(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                End SyncLock
                f.Close()
            End If
        Next
    End Sub

    Public Function Esegui(Of T)(azione As Func(Of T)) As T
        If finestra Is Nothing Then Avvia()
        Return finestra.Invoke(azione)
    End Function

    Public Sub Esegui(azione As Action)
        Esegui(Function()
                   azione()
                   Return 0
               End Function)
    End Sub

    ''' <summary>Closes every window of the program and forgets the messages shown so far.</summary>
    Public Sub Chiudi()
        Esegui(Sub()
                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                       If f IsNot finestra Then f.Dispose()
                   Next
               End Sub)
        SyncLock Messaggi
            Messaggi.Clear()
        End SyncLock
    End Sub

    ''' <summary>Waits, with the program running, until the condition holds or the seconds pass.</summary>
    Public Function Attendi(condizione As Func(Of Boolean), Optional secondi As Integer = 5) As Boolean
        Dim fine = DateTime.Now.AddSeconds(secondi)
        Do
            If Esegui(condizione) Then Return True
            Thread.Sleep(100)
        Loop While DateTime.Now < fine
        Return False
    End Function

    ''' <summary>A person's click on a control that has no PerformClick.</summary>
    Public Sub Clicca(controllo As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(controllo, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Starts the program's first window, types the port and node and connects, as a person does.
    ''' </summary>
    Public Sub Connetti(porta As String, Optional nodo As Integer = 1)
        Esegui(Sub()
                   Programma.Forms.impostazioni.Show()
                   Programma.Forms.impostazioni.ComboBox1.Text = porta
                   Programma.Forms.impostazioni.TextBoxX2.Text = nodo
                   Programma.Forms.impostazioni.ButtonX1.PerformClick()
               End Sub)
    End Sub

End Module
