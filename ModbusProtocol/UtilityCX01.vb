''' <summary>
''' Builds and reads fixed 64-byte packets in which byte 0 is 1, byte 1 the payload length, byte 2 a
''' type, byte 3 a counter or message index, and bytes 4 to 63 the zero-padded payload.
''' build_Send_Message splits data into 60-byte chunks. build_Send_Command packs a command code and
''' four argument bytes with type 2, and the status, reset, timeout and interval builders differ
''' only in that code and its arguments. read_timeout decodes two 32-bit values from a reply, and
''' the rest format 64- or 63-byte buffers as text or read their length byte. No state is kept; the
''' caller supplies the counter on each call.
''' </summary>
Public Class UtilityCX01

    ''' <summary>
    ''' Written to byte 2 of data packets; command packets write 2 there directly.
    ''' </summary>
    Public Enum PACKET_TYPE As Byte
        [SINGLE] = &H0
        MULTIPLE = &H1
    End Enum

    ''' <summary>
    ''' Each packet holds at most 60 payload bytes. So 130 bytes yields three packets of 60, 60 and
    ''' 10, all with the same counter and all marked MULTIPLE because the total exceeds 60. Exactly
    ''' 60 bytes gives one SINGLE packet, and an empty buffer gives an empty list.
    ''' </summary>
    Public Shared Function build_Send_Message(ByVal counter As Byte, ByVal buffer() As Byte) As List(Of Byte())
        Dim buffers As List(Of Byte()) = Nothing

        Try
            buffers = New List(Of Byte())
            Dim index As Integer = 0
            Dim buf As Byte()
            Dim len As Integer
            For i As Double = 0 To Math.Ceiling(buffer.Count / 60) - 1
                ReDim buf(63)
                ' A full chunk is taken while more than 60 bytes remain. Otherwise the remainder
                ' count - i * 60 is used, which is also 60 when the data ends on a boundary.
                len = IIf(index + 60 < buffer.Count, 60, (buffer.Count - (i * 60)))
                Array.ConstrainedCopy(buffer, i * 60, buf, 4, len)
                buf(0) = 1
                buf(1) = CType(len, Byte)
                buf(2) = IIf(buffer.Count > 60, PACKET_TYPE.MULTIPLE, PACKET_TYPE.SINGLE)
                buf(3) = counter
                For j As Integer = len + 4 To 63
                    buf(j) = 0
                Next
                buffers.Add(buf)
                index = index + 60
            Next
        Catch ex As Exception
            Return Nothing
        End Try
        Return buffers
    End Function

    ''' <summary>
    ''' Payload length is fixed at 5: b1 is the command code and b2 to b5 its arguments.
    ''' </summary>
    Public Shared Function build_Send_Command(ByVal messageIndex As Byte, ByVal b1 As Byte, ByVal b2 As Byte, ByVal b3 As Byte, ByVal b4 As Byte, ByVal b5 As Byte) As Byte()
        Dim buf() As Byte
        ReDim buf(63)
        Try
            buf(0) = 1
            buf(1) = 5
            buf(2) = 2
            buf(3) = messageIndex
            buf(4) = b1
            buf(5) = b2
            buf(6) = b3
            buf(7) = b4
            buf(8) = b5
            For i As Integer = 9 To 63
                buf(i) = 0
            Next
        Catch ex As Exception
            Return Nothing
        End Try
        Return buf
    End Function

    ''' <summary>
    ''' Command code 7 with zero arguments.
    ''' </summary>
    Public Shared Function build_Send_Status(ByVal messageIndex As Byte) As Byte()
        Return build_Send_Command(messageIndex, &H7, 0, 0, 0, 0)
    End Function

    ''' <summary>
    ''' Bytes 1 to 4 and 5 to 8 hold two big-endian 32-bit counts; byte 0 is not read.
    ''' </summary>
    Public Shared Function read_timeout(ByVal buffer() As Byte) As List(Of Long)
        Dim ret As New List(Of Long)
        Dim tx As Long
        Dim rx As Long
        Dim temp As Long
        tx = buffer(4)
        temp = buffer(3)
        tx = tx + temp * 256
        temp = buffer(2)
        tx = tx + temp * 65536
        temp = buffer(1)
        tx = tx + temp * 16777216
        rx = buffer(8)
        temp = buffer(7)
        rx = rx + temp * 256
        temp = buffer(6)
        rx = rx + temp * 65536
        temp = buffer(5)
        rx = rx + temp * 16777216

        ' Dividing by 8 gives a Double that is rounded back to Long with banker's rounding, so a
        ' raw 800 gives 100 and a raw 20 (2.5) gives 2.
        tx = tx / 8
        rx = rx / 8

        ret.Add(tx)
        ret.Add(rx)
        Return ret
    End Function

    ''' <summary>
    ''' Command code 6 with zero arguments.
    ''' </summary>
    Public Shared Function build_Reset(ByVal messageIndex As Byte) As Byte()
        Return build_Send_Command(messageIndex, &H6, 0, 0, 0, 0)
    End Function

    ''' <summary>
    ''' Code 3 with the timeout as four bytes, high first. A value fromULToBytes cannot encode
    ''' yields Nothing, b(0) then throws, and the catch returns Nothing.
    ''' </summary>
    Public Shared Function build_ReceiveTimeout(ByVal messageIndex As Byte, ByVal timeout As Long) As Byte()
        Try
            Dim b() As Byte = Utility.fromULToBytes(timeout)
            Return build_Send_Command(messageIndex, &H3, b(0), b(1), b(2), b(3))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Code 4, encoded and failing the same way as build_ReceiveTimeout.
    ''' </summary>
    Public Shared Function build_IntercharInterval(ByVal messageIndex As Byte, ByVal interval As Long) As Byte()
        Try
            Dim b() As Byte = Utility.fromULToBytes(interval)
            Return build_Send_Command(messageIndex, &H4, b(0), b(1), b(2), b(3))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sets only byte 0 = 1 and the message index, so the length and type bytes stay 0.
    ''' </summary>
    Public Shared Function build_Ack(ByVal messageIndex As Byte) As Byte()
        Dim buf() As Byte
        ReDim buf(63)
        Try
            For i As Integer = 0 To 63
                buf(i) = 0
            Next
            buf(0) = &H1
            buf(3) = messageIndex
        Catch ex As Exception
            Return Nothing
        End Try
        Return buf
    End Function

    ''' <summary>
    ''' Only a 64-byte buffer is formatted; null or any other size gives "Empty buffer".
    ''' </summary>
    Public Shared Function fromByteToString(ByVal buffer() As Byte) As String
        If buffer IsNot Nothing AndAlso buffer.Count = 64 Then
            Dim str As String = String.Format("Type {0} #bytes {1} Packet {2} Index {3} Data ", Hex(buffer(0)).ToString.PadLeft(2, "0"), Hex(buffer(1)).ToString.PadLeft(2, "0"), Hex(buffer(2)).ToString.PadLeft(2, "0"), Hex(buffer(3)).ToString.PadLeft(2, "0"))
            For i As Integer = 4 To 64 - 1
                str += Hex(buffer(i)).ToString.PadLeft(2, "0") + " "
            Next
            Return str
        End If

        Return "Empty buffer"
    End Function

    ''' <summary>
    ''' For a 63-byte buffer without the leading type byte, so every field sits one position lower.
    ''' </summary>
    Public Shared Function fromByteToString63(ByVal buffer() As Byte) As String
        If buffer IsNot Nothing AndAlso buffer.Count = 63 Then
            Dim str As String = String.Format("#bytes {0} Packet {1} Index {2} Data ", Hex(buffer(0)).ToString.PadLeft(2, "0"), Hex(buffer(1)).ToString.PadLeft(2, "0"), Hex(buffer(2)).ToString.PadLeft(2, "0"))
            For i As Integer = 3 To 62
                str += Hex(buffer(i)).ToString.PadLeft(2, "0") + " "
            Next
            Return str
        End If

        Return "Empty buffer"
    End Function

    ''' <summary>
    ''' Converting byte 1 to hex and back returns it unchanged as the payload length; anything but a
    ''' 64-byte buffer gives 0.
    ''' </summary>
    Public Shared Function GetNumBytesReadFromCX01(ByVal buffer() As Byte) As Integer
        If buffer IsNot Nothing AndAlso buffer.Count = 64 Then
            Return Convert.ToInt32(Hex(buffer(1)), 16)
        End If
        Return 0
    End Function


End Class
