Namespace DataType

    ''' <summary>
    ''' Modbus sends each register as a big-endian word.
    ''' </summary>
    Public Module Word

        Public Function ToArray(ByVal bytes As Byte()) As UShort()
            ' An odd byte count drops the last byte, so 5 bytes give 2 words, and an empty array
            ' gives an empty result.
            Dim words As UShort() = New UShort(bytes.Length \ 2 - 1) {}
            For n As Integer = 0 To words.Length - 1
                ' The first byte of each pair is the high byte, so &H12, &H34 becomes &H1234.
                words(n) = CUShort(bytes(2 * n)) << 8 Or bytes(2 * n + 1)
            Next
            Return words
        End Function

        Public Function ToByteArray(ByVal words As UShort()) As Byte()
            Dim bytes As Byte() = New Byte(words.Length * 2 - 1) {}
            For n As Integer = 0 To words.Length - 1
                ' Reverses ToArray by writing each word high byte first.
                bytes(2 * n) = words(n) >> 8
                bytes(2 * n + 1) = words(n) And &HFF
            Next
            Return bytes
        End Function

    End Module
End Namespace
