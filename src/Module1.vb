Module Module1

    ' Which value Instagrafici samples: 0 the external probe, 1 the setpoint, 2 the mixed water.
    Public graficoint As Integer
    ' Which Programmazione field SceltaTemperatura is editing (the code its Click handler sets).
    Public tempprogrammaz As Integer

    ''' <summary>
    ''' Builds a Modbus RTU "write multiple registers" request: slave, function, start, register
    ''' count, byte count, the data, then the CRC.
    ''' </summary>
    Public Function WriteHoldingRegisters(ByVal slaveAddress As Byte, ByVal functionCode As Byte, ByVal startAddress As UShort, ByVal dataBytes As Byte()) As Byte()
        Dim frame As Byte() = New Byte(8 + dataBytes.Length) {}
        frame(0) = slaveAddress
        frame(1) = functionCode
        frame(2) = startAddress >> 8
        frame(3) = startAddress And &HFF
        frame(4) = (dataBytes.Length \ 2) >> 8
        frame(5) = (dataBytes.Length \ 2) And &HFF
        frame(6) = dataBytes.Length
        Array.Copy(dataBytes, 0, frame, 7, dataBytes.Length)
        AggiungiCRC(frame)
        Return frame
    End Function

    ''' <summary>
    ''' Writes the Modbus CRC-16 of all but the last two bytes into those two bytes, low byte first.
    ''' </summary>
    Public Sub AggiungiCRC(ByVal frame As Byte())
        Dim crc As Integer = &HFFFF
        For n As Integer = 0 To frame.Length - 3
            crc = crc Xor frame(n)
            For b As Integer = 1 To 8
                If (crc And 1) = 1 Then
                    crc = (crc >> 1) Xor &HA001
                Else
                    crc = crc >> 1
                End If
            Next
        Next
        frame(frame.Length - 2) = crc And &HFF
        frame(frame.Length - 1) = crc >> 8
    End Sub

    ''' <summary>
    ''' Turns the decimal text of a word (it may end with a line break) into its 16 binary digits,
    ''' high byte and low byte separated by a space, so Right(x, 8) is the low byte and
    ''' Left(Right(x, 17), 8) the high byte.
    ''' </summary>
    Public Function bitizzo(ByVal testo As String) As String
        Dim bit As String = Convert.ToString(CInt(Trim(Replace(testo, vbNewLine, ""))), 2).PadLeft(16, "0"c)
        Return Strings.Left(bit, 8) & " " & Strings.Right(bit, 8)
    End Function

    ''' <summary>
    ''' Turns binary digits back into the number.
    ''' </summary>
    Public Function BinToInt(ByVal bit As String) As Integer
        Return Convert.ToInt32(bit, 2)
    End Function

End Module
