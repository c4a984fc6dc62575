Imports System.Diagnostics
Imports System.Threading

''' <summary>
''' The device stand-in on one end of a socat pseudo-terminal pair; the program opens Porta.
''' </summary>
Public Class Dispositivo
    Implements IDisposable

    Public Shared ReadOnly Radice As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    Public ReadOnly Porta As String
    Private ReadOnly socat, device As Process

    ''' <param name="cambi">Lines "address=value" that replace the example registers' values.</param>
    Public Sub New(ParamArray cambi As String())
        Dim cartella = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(cartella)
        Porta = Path.Combine(cartella, "porta")
        Dim registri = Path.Combine(cartella, "registers.txt")
        File.WriteAllLines(registri, File.ReadAllLines(Path.Combine(Radice, "stubs", "Device", "registers.txt")).Concat(cambi))
        socat = Process.Start(New ProcessStartInfo("socat", $"pty,raw,echo=0,link={Porta} pty,raw,echo=0,link={cartella}/device") With {.UseShellExecute = False})
        Do Until File.Exists(Porta) AndAlso File.Exists(cartella & "/device")
            Thread.Sleep(50)
        Loop
        device = Process.Start(New ProcessStartInfo("mono", $"{Path.Combine(Radice, "stubs", "Device", "bin", "Debug", "net48", "Device.exe")} {cartella}/device {registri} 1") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Ready once it answers a read of address 0.
        Using linea As New IO.Ports.SerialPort(Porta, 19200)
            linea.Open()
            Do
                linea.Write({1, 3, 0, 0, 0, 2, &HC4, &HB}, 0, 8)
                Thread.Sleep(500)
            Loop Until linea.BytesToRead > 0
            Thread.Sleep(500)
            linea.DiscardInBuffer()
        End Using
    End Sub

    ''' <summary>Changes a register of the device, as a write from the line does.</summary>
    Public Sub Scrivi(indirizzo As UShort, valore As UShort)
        Using linea As New IO.Ports.SerialPort(Porta, 19200)
            linea.Open()
            Dim frame = WriteHoldingRegisters(1, 16, indirizzo, DataType.Word.ToByteArray({valore}))
            linea.Write(frame, 0, frame.Length)
            Thread.Sleep(200)
            linea.DiscardInBuffer()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The program's windows go first, so that no timer reads a device that is gone.
        Chiudi()
        device.Kill()
        socat.Kill()
    End Sub

End Class
