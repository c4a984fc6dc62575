' Stand-in for the mixing-valve controller (a device that cannot be had): it answers Modbus RTU
' (function 3 read, function 16 write) on a serial line, here one end of a socat pty pair.
' Usage: mono Device.exe PORT REGISTERFILE NODE
Module Device

    ' One value per address; missing addresses read 0.
    Dim registers As New Dictionary(Of Integer, Integer)
    Dim node As Byte
    Dim received As New List(Of Byte)
    Dim clock As Stopwatch = Stopwatch.StartNew()
    Dim lastByte As Long

    Sub Main(args As String())
        ' Register file: "address=value" lines in decimal; "#" starts a comment.
        For Each line As String In File.ReadAllLines(args(1))
            Dim text As String = line.Split("#"c)(0).Trim()
            If text <> "" Then
                Dim parts() As String = text.Split("="c)
                registers(CInt(parts(0).Trim())) = CInt(parts(1).Trim())
            End If
        Next
        node = CByte(args(2))

        ' The pty is opened as a plain file, once for reading and once for writing.
        Dim input As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        Dim output As New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Dim reader As New Thread(Sub() ReadBytes(input))
        reader.IsBackground = True
        reader.Start()

        ' A frame ends after 5 ms without a byte (the RTU silence at 19200 baud is 2 ms).
        Do
            Thread.Sleep(1)
            Dim frame() As Byte = Nothing
            SyncLock received
                If received.Count > 0 AndAlso clock.ElapsedMilliseconds - lastByte >= 5 Then
                    frame = received.ToArray()
                    received.Clear()
                End If
            End SyncLock
            If frame IsNot Nothing Then
                Show("<-", frame)
                Dim reply() As Byte = Answer(frame)
                If reply IsNot Nothing Then
                    output.Write(reply, 0, reply.Length)
                    output.Flush()
                    Show("->", reply)
                End If
            End If
        Loop
    End Sub

    Sub ReadBytes(input As FileStream)
        Dim buffer(255) As Byte
        Do
            Dim n As Integer = input.Read(buffer, 0, buffer.Length)
            SyncLock received
                For i As Integer = 0 To n - 1
                    received.Add(buffer(i))
                Next
                lastByte = clock.ElapsedMilliseconds
            End SyncLock
        Loop
    End Sub

    ' Returns the reply frame, or Nothing for another node, a bad CRC or an unknown request.
    Function Answer(frame() As Byte) As Byte()
        Dim n As Integer = frame.Length
        If n < 8 OrElse frame(0) <> node Then Return Nothing
        Dim crc As Integer = Crc16(frame, n - 2)
        If frame(n - 2) <> (crc And &HFF) OrElse frame(n - 1) <> (crc >> 8) Then Return Nothing
        Dim start As Integer = frame(2) * 256 + frame(3)
        Dim count As Integer = frame(4) * 256 + frame(5)
        Dim reply As New List(Of Byte)
        If frame(1) = 3 Then
            ' Each address is sent as two words, the value then 0.
            reply.AddRange(New Byte() {node, 3, 2 * count})
            For k As Integer = 0 To count - 1
                Dim value As Integer = 0
                If k Mod 2 = 0 AndAlso registers.ContainsKey(start + k \ 2) Then value = registers(start + k \ 2)
                reply.Add(value >> 8)
                reply.Add(value And &HFF)
            Next
        ElseIf frame(1) = 16 AndAlso n = 9 + 2 * count Then
            ' Written words are stored one per address.
            For i As Integer = 0 To count - 1
                registers(start + i) = frame(7 + 2 * i) * 256 + frame(8 + 2 * i)
            Next
            reply.AddRange(New Byte() {node, 16, frame(2), frame(3), frame(4), frame(5)})
        Else
            Return Nothing
        End If
        crc = Crc16(reply.ToArray(), reply.Count)
        reply.Add(crc And &HFF)
        reply.Add(crc >> 8)
        Return reply.ToArray()
    End Function

    ' CRC-16/Modbus; the frame carries it low byte first.
    Function Crc16(data() As Byte, length As Integer) As Integer
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To length - 1
            crc = crc Xor data(i)
            For b As Integer = 1 To 8
                If (crc And 1) = 1 Then crc = (crc >> 1) Xor &HA001 Else crc = crc >> 1
            Next
        Next
        Return crc
    End Function

    Sub Show(direction As String, bytes() As Byte)
        Console.WriteLine(direction & " " & BitConverter.ToString(bytes).Replace("-", " "))
        Console.Out.Flush()
    End Sub

End Module
