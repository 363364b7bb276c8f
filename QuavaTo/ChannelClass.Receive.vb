' Reads one reply for a Modbus request over the channel's link, checks that it is complete, and
' decodes it into the request's value. Sections are chosen by the channel's Modbus flavour (RTU,
' ASCII or TCP) and then by link type: serial port, socket, or a CX01 USB HID device in either
' report-reading or RS485 mode. Each section fills a shared byte buffer and leaves a status in
' bytesRead: 0 for no answer, -1 for a communication error, -2 for a timeout or incomplete frame,
' -3 for a wrong TCP transaction identifier, and a positive count for success. The closing block
' maps that status to log lines and, on success, builds ProtocolModbus and updates Value,
' PreviousValue and AnswerP on the message. Timeouts compare getMsFrom1970() against _lastTxDate,
' apart from the HID report path, which times itself with a Stopwatch.
Imports System.Threading
Imports log4net
Imports ModbusProtocol
Imports ModbusProtocol.Utility
Imports SynergyDB
Imports SynergyDB.Model
Imports System.Net.Sockets
Imports HidLibrary
Partial Public Class ChannelClass

#Region ""

    ''' <summary>
    ''' Receive a message and proceed with decoding.
    ''' </summary>
    Private Function receiveMessage(currentMessage As ModbusProtocol.Message) As Boolean
        ' Milliseconds counted by the Stopwatch in the HID report path; it is read after that loop
        ' to tell a timeout apart from a reply that ended on its own.
        Dim currentMoment As Long

        ' Number of bytes a complete reply must have. It is recomputed on every pass because it
        ' can depend on bytes that have just arrived.
        Dim expectedLen As Integer
        Dim i As Integer
        Dim ansP As ModbusProtocol.ProtocolModbus = Nothing
        ' Holds the size of the last chunk read and, once reading stops, the status code that the
        ' final If chain dispatches on. It stays 0 when no section matches the channel, which is
        ' then logged as no answer.
        Dim bytesRead As Integer = 0

        ' Set by any Catch inside a read loop, and checked right after the loop so that a failed
        ' read ends with bytesRead = -1 instead of waiting for a timeout.
        Dim comErrors As Boolean
        ' Accumulates the whole reply at offset packetReadFromSocket. After a complete read it is
        ' trimmed to the exact frame length, and after a timeout it keeps its full MaxBufferLen
        ' size.
        Dim buffer(Constants.MaxBufferLen - 1) As Byte
        Dim tempBuffer() As Byte
        Dim packetReadFromSocket As Integer = 0
        Dim dataReceived As Boolean = False
        Dim msg_ack_sent As Boolean = False
        Dim ack As Byte() = Nothing
        Try

            comErrors = False
            buffer = New Byte(Constants.MaxBufferLen - 1) {}
            packetReadFromSocket = 0
            bytesRead = 0

#Region "RECEIVE MODBUS_PROTOCOL"
            ' Picks the framing rule: RTU and TCP know the reply length ahead of time, while ASCII
            ' waits for a CR LF terminator.
            If _channel.ProtocolloModbus = ModbusProtocol.Constants.MODBUS_PROTOCOL.RTU Then

#Region "RECEIVE MODBUS_RTU_SERIAL - RECEIVE MODBUS_RTU_ETHERNET"
                ' Serial RTU polls the port every 20 ms and appends whatever has arrived, until
                ' the frame length matches or the IoInterval since _lastTxDate has passed.
                If _channel.Type = Channel.CHANNEL_TYPE.SERIAL Then

                    'Reset the buffer
                    packetReadFromSocket = 0
                    buffer = New Byte(Constants.MaxBufferLen - 1) {}
                    tempBuffer = New Byte(Constants.MaxBufferLen - 1) {}

                    Do
                        Try
                            ' BytesToRead may be 0. The inner loop then copies nothing, and the
                            ' pass only re-checks length and timeout before sleeping.
                            bytesRead = _serialPort.BytesToRead
                            For i = 0 To bytesRead - 1
                                _serialPort.Read(tempBuffer, i, 1)
                            Next
                            'Copy the data into the main buffer
                            Array.Copy(tempBuffer, 0, buffer, packetReadFromSocket, bytesRead)

                            'Save the current length
                            packetReadFromSocket = packetReadFromSocket + bytesRead

                        Catch ex As Exception
                            comErrors = True
                        End Try

                        'Check if the message is completed
                        If buffer(1) = &H11 Then
                            ' For this function code the length comes from the byte-count field in
                            ' byte 2, plus address, function, count and two CRC bytes. For
                            ' example, buffer(2) = 4 gives 4 + 5 = 9. Until byte 1 arrives it is
                            ' still 0, so the request's own expected length is used.
                            expectedLen = buffer(2) + 5
                        Else
                            ' Any other function code takes the length the request predicts for
                            ' its reply.
                            expectedLen = currentMessage.RequestP.getExpectedLen()
                        End If

                        ' Errors are checked only after the length step, so a failed read still
                        ' exits here with -1 before any completion or timeout test.
                        If comErrors Then
                            bytesRead = -1
                            Exit Do
                        End If

                        'Check if the reading is completed or the cycle must be interrupted
                        If packetReadFromSocket = expectedLen Then
                            ' Completion needs an exact match. A reply longer than expected never
                            ' equals expectedLen and ends through the timeout branch with -2.
                            ReDim Preserve buffer(packetReadFromSocket - 1)
                            Exit Do
                        ElseIf Constants.IoInterval <= (getMsFrom1970() - _lastTxDate) Then
                            bytesRead = -2
                            Exit Do
                        End If

                        'Avoid fake connection.
                        Thread.Sleep(20)
                    Loop
                End If
#End Region

#Region "RECEIVE MODBUS_RTU_ETHERNET_CLIENT"
                ' Socket-based RTU links use the same length rule as serial, but each pass appends
                ' the bytes that one Socket.Receive call returned.
                If _channel.Type = Channel.CHANNEL_TYPE.ETHERNET_CLIENT Or _channel.Type = Channel.CHANNEL_TYPE.ETHERNET_SERVER Or _channel.Type = Channel.CHANNEL_TYPE.CX02 Then

                    'Reset the buffer
                    packetReadFromSocket = 0
                    buffer = New Byte(Constants.MaxBufferLen - 1) {}
                    tempBuffer = New Byte(Constants.MaxBufferLen - 1) {}

                    ' When Receive returns 0 bytes, which a socket does when the peer has closed,
                    ' nothing is added and the loop runs on until the timeout sets -2.
                    Do
                        Try
                            'Read the socket
                            bytesRead = _socket.Receive(tempBuffer)
                            'Copy the data into the main buffer
                            Array.Copy(tempBuffer, 0, buffer, packetReadFromSocket, bytesRead)
                            'Save the current length
                            packetReadFromSocket = packetReadFromSocket + bytesRead

                        Catch e As SocketException
                            comErrors = True
                            _log.Error(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] " & e.Message & vbCrLf & e.StackTrace)
                        Catch e As Exception
                            comErrors = True
                            _log.Error(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] " & e.Message & vbCrLf & e.StackTrace)
                        End Try

                        'Check if the message is completed
                        If buffer(1) = &H11 Then
                            ' Same byte-count rule as the serial branch: buffer(2) = 10 means a
                            ' 15-byte frame is awaited.
                            expectedLen = buffer(2) + 5
                        Else
                            expectedLen = currentMessage.RequestP.getExpectedLen()
                        End If

                        If comErrors Then
                            bytesRead = -1
                            Exit Do
                        End If

                        'Check if the reading is completed or the cycle must be interrupted
                        If packetReadFromSocket = expectedLen Then
                            ReDim Preserve buffer(packetReadFromSocket - 1)
                            Exit Do
                        ElseIf Constants.IoInterval <= (getMsFrom1970() - _lastTxDate) Then
                            bytesRead = -2
                            Exit Do
                        End If

                        'Avoid fake connection.
                        Thread.Sleep(20)
                    Loop

                End If
#End Region

                'CX01 PROTOCOL
                If _channel.Type = Channel.CHANNEL_TYPE.CX01 Then

                    ' CX01 devices that deliver data through ReceiveByte use this block. Any other
                    ' non-null HID device goes to the RS485 block below, and a null device reads
                    ' nothing, which leaves bytesRead at 0.
                    If _hidDevice IsNot Nothing AndAlso _hidDevice.ReadingOnReportActive Then

#Region "HID REPORT READING CX01"

                        'RESPONSE OF A MULTI PACKET MESSAGE
                        Dim endOfMessage As Boolean = False
                        ' Becomes True when no byte is available after at least one byte has
                        ' arrived, which marks the reply as finished and stops collection.
                        Dim wrongMessagePacket As Boolean = False
                        ' Raw bytes from the device, in 63-byte packets that the copy step below
                        ' unwraps into buffer.
                        Dim listDataBytes As List(Of Byte) = New List(Of Byte)

                        If _hidDevice IsNot Nothing Then

                            ' _isMultiPacketMessage is a class field that is set here for any
                            ' expected reply longer than 60 bytes, the most that one packet's
                            ' payload carries in this method.
                            _isMultiPacketMessage = False

                            If currentMessage.RequestP.getExpectedLen() > 60 Then
                                _isMultiPacketMessage = True
                            End If

                            expectedLen = 0
                            packetReadFromSocket = 0
                            Try
                                _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Is a MULTIPACKET message to receive: " & _isMultiPacketMessage.ToString)

                                'Reset the buffer
                                buffer = New Byte(Constants.MaxBufferLen - 1) {}
                                tempBuffer = New Byte(Constants.MaxBufferLen - 1) {}

                                Dim packetNumber As Integer

                                ' This path times itself from its own start, unlike the other
                                ' loops, which measure from _lastTxDate.
                                Dim timeN As New Stopwatch
                                timeN.Restart()

                                packetNumber = 0

                                ' The loop stops once a byte has been seen and the device then
                                ' reports none, or when IoInterval milliseconds have passed. If no
                                ' byte ever arrives, only the timeout can end it.
                                Do

                                    'Read the port
                                    i = ReceiveByte()

                                    ' ReceiveByte returns a byte value from 0 upward, or -1 when
                                    ' nothing is waiting. endOfMessage only records that at least
                                    ' one byte has been collected.
                                    If i > -1 Then
                                        If Not endOfMessage Then
                                            endOfMessage = True
                                        End If

                                        'Add the current bytes to the message bytes array
                                        listDataBytes.Add(i)
                                        packetNumber += 1

                                    ElseIf i = -1 Then
                                        ' A -1 before the first byte is ignored, so the loop keeps
                                        ' waiting for the reply to begin.
                                        If endOfMessage Then
                                            _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] No more byte to process")
                                            wrongMessagePacket = True
                                        End If
                                    End If

                                    ' Updated after every attempt so that the loop condition and
                                    ' the check after the loop use the same reading.
                                    currentMoment = timeN.ElapsedMilliseconds
                                Loop While Not wrongMessagePacket AndAlso Constants.IoInterval > currentMoment

                                timeN.Stop()

                            Catch ex As Exception
                                comErrors = True
                                _log.Error(ex.Message & vbCrLf & ex.StackTrace)
                            End Try

                            Try
                                ' Checked first, so that a loop ended by the clock is always
                                ' reported as -2, whatever was collected.
                                If currentMoment >= Constants.IoInterval Then
                                    bytesRead = -2

                                    _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] " & String.Format("Timeout Rx {0} higher than max timeout {1}", currentMoment, Constants.IoInterval))

                                Else

                                    If Not comErrors Then

                                        _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Buffer Length " & listDataBytes.ToArray.Length.ToString)

                                        'Copy the packet on the buffer
                                        Dim i1 As Integer
                                        ' Every 63 raw bytes make one packet, and Ceiling rounds
                                        ' up to count a partial one. For example, 126 collected
                                        ' bytes give i1 = 0 and 1.
                                        For i1 = 0 To (Math.Ceiling(listDataBytes.ToArray.Length / 63) - 1)
                                            Dim tempByte As Byte()
                                            tempByte = New Byte(62) {}
                                            Array.ConstrainedCopy(listDataBytes.ToArray, i1 * 63, tempByte, 0, 63)

                                            'Copy the packet on the buffer
                                            bytesRead = IIf(tempByte(0) > 60, 60, tempByte(0))
                                            ' In each packet, byte 0 is the payload size, capped
                                            ' at 60, and the payload starts at index 3. A packet
                                            ' whose byte 0 is 45 appends bytes 3 to 47 at the
                                            ' current end of buffer.
                                            Array.Copy(tempByte, 3, buffer, packetReadFromSocket, bytesRead)
                                            packetReadFromSocket = packetReadFromSocket + bytesRead
                                            'End copy the packet on the buffer

                                            If tempByte IsNot Nothing AndAlso tempByte.Count = 63 Then
                                                _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] " & UtilityCX01.fromByteToString63(tempByte))
                                            End If

                                            ' expectedLen is 0 only for the first packet. From the
                                            ' second packet on, the Else branch applies, so the
                                            ' request's expected length is used from then on.
                                            If expectedLen = 0 AndAlso buffer IsNot Nothing AndAlso buffer.Count >= 5 And buffer(1) = &H11 Then
                                                expectedLen = buffer(2) + 5
                                            Else
                                                expectedLen = currentMessage.RequestP.getExpectedLen()
                                            End If

                                            ' Trimming happens once the accumulated payload
                                            ' matches. Any later packet would then copy into the
                                            ' shortened array.
                                            If packetReadFromSocket = expectedLen Then
                                                ReDim Preserve buffer(packetReadFromSocket - 1)
                                            End If
                                        Next
                                        ' A reply that stopped short of its length is incomplete.
                                        If packetReadFromSocket <> expectedLen Then bytesRead = -2
                                        'End copy the packet on the buffer
                                    End If
                                End If
                            Catch ex As Exception
                                comErrors = True
                                _log.Error(ex.Message & vbCrLf & ex.StackTrace)
                            End Try
                        End If

                        ' An exception in either Try above overrides any other status with -1.
                        If comErrors Then
                            bytesRead = -1
                        End If

                        ' A failed read for a request of 128 bytes or more, while the device's
                        ' fast-transfer setting equals Constants.CX01FastTransfer, triggers
                        ' Constants.SwitchUsbFastTransferParameter(), so later exchanges run with
                        ' the other setting.
                        If bytesRead <= 0 Then
                            If currentMessage.RequestP.BufferRTU.Length >= 128 AndAlso _hidDevice.IsFastTransferEnabled = Constants.CX01FastTransfer Then
                                _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Error on parameter greater or equal to 64 bytes. Switch USB speed transfer parameter")

                                Constants.SwitchUsbFastTransferParameter()
                            End If
                        End If
#End Region

                    ElseIf _hidDevice IsNot Nothing Then

#Region "SERIAL MODBUS CX01 via HID RS485"

                        ' RS485 over HID reads one report per pass and appends its payload until
                        ' the length matches, an error occurs, or IoInterval has passed since
                        ' _lastTxDate.
                        expectedLen = 0
                        packetReadFromSocket = 0

                        'Reset the buffer
                        buffer = New Byte(Constants.MaxBufferLen - 1) {}
                        tempBuffer = New Byte(Constants.MaxBufferLen - 1) {}

                        Do
                            Try
                                ' Cleared on every pass. It becomes True again only when a full
                                ' 64-byte report carries a nonzero byte count.
                                _cx01ReadDataCorrectly = False

                                Dim tempDh As HidLibrary.HidDeviceData = Nothing

                                Dim read As Task(Of HidLibrary.HidDeviceData) = Nothing
                                Dim wait As TimeSpan = Nothing
                                ' Non-overlapped devices are read on a worker task, and the wait
                                ' is capped at 3000 ms so that a blocked read cannot hold this
                                ' loop.
                                If _channel.UsbConnectionType = Channel.USB_CONNECTION_TYPE.NON_OVERLAPPED Then
                                    read = Task.Run(AddressOf ReadingFunctionNonOverlapped)
                                    wait = TimeSpan.FromMilliseconds(3000)

                                    ' If the wait runs out, tempDh stays Nothing and the pass
                                    ' takes the error and reopen path below.
                                    If Not read.Wait(wait) Then
                                        _log.Error(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Reading Task timeout interval elapsed.")
                                    Else
                                        tempDh = read.Result
                                    End If

                                Else
                                    ' Overlapped devices are read directly with the read timeout
                                    ' from Constants.SerialPortReadTimeout.
                                    tempDh = _hidDevice.Read(Constants.SerialPortReadTimeout)
                                End If

                                ' A missing report counts as a communication error. The device is
                                ' closed and reopened before the loop exits with -1.
                                If tempDh Is Nothing Then
                                    _log.Error(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] ERROR READING DATA FROM USB")

                                    comErrors = True

                                    If _hidDevice IsNot Nothing Then
                                        Try
                                            _hidDevice.CloseDevice()
                                            ' The reopen always uses overlapped mode for reading
                                            ' and writing, whatever mode the device had before.
                                            _hidDevice.OpenDevice(DeviceMode.Overlapped, DeviceMode.Overlapped)
                                            _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Usb closed and reopened in overlapped mode")
                                        Catch ex As Exception
                                            _log.Error(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Error while trying to reopen Usb connection")

                                        End Try
                                    End If
                                Else

                                    tempBuffer = tempDh.Data

                                    ' An empty report also makes the device close and reopen, in
                                    ' the same way as a missing one.
                                    If tempBuffer IsNot Nothing AndAlso tempBuffer.Length = 0 Then
                                        _log.Error(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] ERROR: EMPTY DATA READ FROM USB")
                                        If _hidDevice IsNot Nothing Then
                                            Try
                                                _hidDevice.CloseDevice()
                                                _hidDevice.OpenDevice(DeviceMode.Overlapped, DeviceMode.Overlapped)
                                                _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Usb closed and reopened in overlapped mode")

                                            Catch ex As Exception
                                                _log.Error(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Error while trying to reopen Usb connection")
                                            End Try
                                        End If
                                    End If
                                    ' These reports are laid out differently from the report path:
                                    ' the payload size, capped at 60, is at index 1, and the data
                                    ' starts at index 4.
                                    bytesRead = IIf(tempBuffer(1) > 60, 60, tempBuffer(1))
                                    Array.Copy(tempBuffer, 4, buffer, packetReadFromSocket, bytesRead)
                                    packetReadFromSocket = packetReadFromSocket + bytesRead

                                    ' Only full 64-byte reports are logged and can set
                                    ' _cx01ReadDataCorrectly.
                                    If tempBuffer IsNot Nothing AndAlso tempBuffer.Count = 64 Then
                                        _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] " & UtilityCX01.fromByteToString(tempBuffer))

                                        _cx01ReadDataCorrectly = UtilityCX01.GetNumBytesReadFromCX01(tempBuffer) > 0

                                    End If
                                End If

                            Catch ex As Exception
                                comErrors = True
                            End Try

                            ' The byte-count rule can apply only while expectedLen is still 0.
                            ' Once a length is known, later passes take the request's expected
                            ' length.
                            If expectedLen = 0 AndAlso buffer IsNot Nothing AndAlso buffer.Count >= 5 And buffer(1) = &H11 Then
                                expectedLen = buffer(2) + 5
                            Else
                                'ottengo me la lunghezza 
                                expectedLen = currentMessage.RequestP.getExpectedLen()
                            End If

                            ' A report whose byte 2 is 1 is answered at once with an ack built
                            ' from getNextMessageIndex(), before any error or completion test.
                            ' This also happens on the pass that ends the read.
                            If Not tempBuffer Is Nothing AndAlso tempBuffer.Count > 0 AndAlso tempBuffer(2) = 1 Then
                                msg_ack_sent = True
                                ack = UtilityCX01.build_Ack(getNextMessageIndex())
                                _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] ACK " & UtilityCX01.fromByteToString(ack))
                                _hidDevice.Write(ack)
                            End If

                            ' An exception or a missing report ends the read with -1, even if the
                            ' ack above was just sent.
                            If comErrors Then
                                bytesRead = -1
                                Exit Do
                            End If
                            'Check if the reading is completed or the cycle must be interrupted
                            If packetReadFromSocket = expectedLen Then
                                ' The exact-length rule is the same as in the other RTU loops, so
                                ' surplus bytes lead to the timeout exit.
                                ReDim Preserve buffer(packetReadFromSocket - 1)
                                Exit Do

                            ElseIf Constants.IoInterval <= (getMsFrom1970() - _lastTxDate) Then
                                ' Reached only while the frame is still short of expectedLen.
                                bytesRead = -2
                                Exit Do
                            End If

                            'Avoid fake connection.
                            Thread.Sleep(20)

                        Loop
#End Region
                    End If

                ElseIf _channel.Type = Channel.CHANNEL_TYPE.MODEM Then
                End If
#End Region

#Region "RECEIVE MODBUS_ASCII"
            ElseIf _channel.ProtocolloModbus = ModbusProtocol.Constants.MODBUS_PROTOCOL.ASCII Then

#Region "RECEIVE MODBUS_ASCII_SERIAL - RECEIVE MODBUS_ASCII_MODEM"
                ' ASCII frames have no length field, so the serial and modem reads stop only when
                ' the data so far ends with CR LF.
                If _channel.Type = Channel.CHANNEL_TYPE.SERIAL Or _channel.Type = Channel.CHANNEL_TYPE.MODEM Then
                    packetReadFromSocket = 0
                    'Reset the buffer
                    buffer = New Byte(Constants.MaxBufferLen - 1) {}
                    tempBuffer = New Byte(Constants.MaxBufferLen - 1) {}

                    Do
                        Try
                            bytesRead = _serialPort.BytesToRead
                            Dim i2 As Integer
                            For i2 = 0 To bytesRead - 1
                                _serialPort.Read(tempBuffer, i2, 1)
                            Next
                            'Copy the data into the main buffer
                            Array.Copy(tempBuffer, 0, buffer, packetReadFromSocket, bytesRead)

                            'Save the current length
                            packetReadFromSocket = packetReadFromSocket + bytesRead
                        Catch ex As Exception
                            comErrors = True
                        End Try

                        If comErrors Then
                            bytesRead = -1
                            Exit Do
                        End If

                        ' At least three bytes are needed before the terminator test, so a reply
                        ' made only of CR LF is never accepted.
                        If packetReadFromSocket > 2 AndAlso (buffer(packetReadFromSocket - 2) = &HD And buffer(packetReadFromSocket - 1) = &HA) Then
                            ReDim Preserve buffer(packetReadFromSocket - 1)
                            Exit Do
                        Else
                            'gestisce i ritardi nella ricezione della risposta
                            If (getMsFrom1970() - _lastTxDate) >= Constants.IoInterval * IIf(_channel.Type = Channel.CHANNEL_TYPE.MODEM, 100, 1) Then
                                ' The time limit is IoInterval on a serial channel and one hundred
                                ' times IoInterval on a modem channel.
                                bytesRead = -2
                                Exit Do
                            End If
                        End If

                        Thread.Sleep(20)
                        'Avoid fake connection.
                    Loop
                End If

                ' Socket-based ASCII uses the same CR LF rule. Each pass appends one Receive
                ' call's data and then applies the plain IoInterval limit.
                If _channel.Type = Channel.CHANNEL_TYPE.ETHERNET_CLIENT Or _channel.Type = Channel.CHANNEL_TYPE.ETHERNET_SERVER Or _channel.Type = Channel.CHANNEL_TYPE.CX02 Then
                    packetReadFromSocket = 0
                    'Reset the buffer
                    buffer = New Byte(Constants.MaxBufferLen - 1) {}
                    tempBuffer = New Byte(Constants.MaxBufferLen - 1) {}

                    Do
                        Try
                            'Read the socket
                            bytesRead = _socket.Receive(tempBuffer)

                            'Copy the data into the main buffer
                            Array.Copy(tempBuffer, 0, buffer, packetReadFromSocket, bytesRead)

                            'Save the current length
                            packetReadFromSocket = packetReadFromSocket + bytesRead
                        Catch ex As Exception
                            comErrors = True
                        End Try

                        If comErrors Then
                            bytesRead = -1
                            Exit Do
                        End If

                        ' Only the last two bytes received so far are tested, so a CR LF in the
                        ' middle of a chunk does not end the read.
                        If packetReadFromSocket > 2 AndAlso (buffer(packetReadFromSocket - 2) = &HD And buffer(packetReadFromSocket - 1) = &HA) Then
                            ReDim Preserve buffer(packetReadFromSocket - 1)
                            Exit Do
                        Else
                            'gestisce i ritardi nella ricezione della risposta
                            If Constants.IoInterval <= (getMsFrom1970() - _lastTxDate) Then
                                bytesRead = -2
                                Exit Do
                            End If
                        End If

                        Thread.Sleep(20)
                        'Avoid fake connection.
                    Loop
                End If

#End Region

            ElseIf _channel.ProtocolloModbus = ModbusProtocol.Constants.MODBUS_PROTOCOL.TCP Then

#Region "RECEIVE MODBUS_TCP_ETHERNET"
                ' Modbus TCP replies are sized by their MBAP header, and a reply is accepted only
                ' if its transaction identifier matches the request.
                If _channel.Type = Channel.CHANNEL_TYPE.ETHERNET_CLIENT Or _channel.Type = Channel.CHANNEL_TYPE.ETHERNET_SERVER Or _channel.Type = Channel.CHANNEL_TYPE.CX02 Then
                    ' Counts replies rejected for a wrong transaction identifier. Two rejections
                    ' end the retry loop with -3, while any other outcome sets it to
                    ' Integer.MaxValue to leave both loops at once.
                    Dim countDisc As Integer = 0
                    While countDisc < 2
                        packetReadFromSocket = 0
                        'Reset the buffer
                        buffer = New Byte(Constants.MaxBufferLen - 1) {}
                        tempBuffer = New Byte(Constants.MaxBufferLen - 1) {}

                        Do
                            Try
                                'Read the socket   
                                bytesRead = _socket.Receive(tempBuffer)

                                'Copy the data into the main buffer
                                Array.Copy(tempBuffer, 0, buffer, packetReadFromSocket, bytesRead)

                                'Save the current length
                                packetReadFromSocket = packetReadFromSocket + bytesRead
                            Catch e As SocketException
                                comErrors = True
                                _log.Error(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] " & e.Message & vbCrLf & e.StackTrace)
                            Catch e As Exception
                                comErrors = True
                                _log.Error(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] " & e.Message & vbCrLf & e.StackTrace)
                            End Try

                            ' The header's length field counts the bytes that follow byte 5, and
                            ' only its low byte is read here. For example, buffer(5) = 5 gives 5 +
                            ' 6 = 11 bytes. A fresh buffer gives 6.
                            expectedLen = buffer(5) + 6

                            ' An error ends the retry loop as well as the read loop.
                            If comErrors Then
                                bytesRead = -1
                                countDisc = Integer.MaxValue
                                Exit Do
                            ElseIf packetReadFromSocket = expectedLen Then
                                ReDim Preserve buffer(packetReadFromSocket - 1)
                                ' The complete frame is kept only if its identifier matches the
                                ' request's TransactionIdentifier. Otherwise the loop resets the
                                ' buffer and reads again.
                                If currentMessage.RequestP.TransactionIdentifier <> Utility.convertToInteger(0, buffer, 2) Then
                                    bytesRead = -3
                                    ' First mismatch: countDisc = 1 and another full read follows.
                                    ' Second mismatch: countDisc = 2, which stops the While with
                                    ' bytesRead = -3.
                                    countDisc = countDisc + 1
                                    _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Wrong transaction identifier, Bytes received: " & DataToString(buffer))
                                    Exit Do
                                Else
                                    countDisc = Integer.MaxValue
                                    Exit Do
                                End If

                                'gestisce i ritardi nella ricezione della risposta
                            ElseIf Constants.IoInterval <= (getMsFrom1970() - _lastTxDate) Then
                                ' A timeout ends all retries with -2, even when an earlier frame
                                ' was rejected.
                                bytesRead = -2
                                countDisc = Integer.MaxValue
                                Exit Do
                            End If

                            Thread.Sleep(20)
                            'Avoid fake connection.
                        Loop
                    End While
                End If
#End Region

            End If
#End Region

            ' Logs whatever buffer holds: the exact frame after a complete read, or the full
            ' MaxBufferLen array after a timeout or error.
            _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Bytes received: " & Utility.DataBufferToString(buffer))

            ' Each status below 1 clears AnswerP, so a caller never sees the previous reply
            ' attached to this message.
            If bytesRead = 0 Then
                _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] No answer")
                dataReceived = False
                currentMessage.AnswerP = Nothing

            ElseIf bytesRead = -1 Then
                _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Message error")
                dataReceived = False
                currentMessage.AnswerP = Nothing

            ElseIf bytesRead = -2 Then
                _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Timeout - Message incomplete")
                dataReceived = False
                currentMessage.AnswerP = Nothing

            ElseIf bytesRead = -3 Then
                _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Wrong transaction identifier")
                ' dataReceived keeps its initial False here, so a wrong identifier is reported to
                ' the caller as a failed read.
                currentMessage.AnswerP = Nothing

            ElseIf buffer IsNot Nothing AndAlso buffer.Count >= 7 AndAlso buffer(0) = AscW("*") AndAlso buffer(1) = AscW("H") AndAlso buffer(2) = AscW("E") AndAlso buffer(3) = AscW("L") AndAlso buffer(4) = AscW("L") AndAlso buffer(5) = AscW("O") AndAlso buffer(6) = AscW("*") Then
                'HELLO MSG
                dataReceived = False

            Else
                ' Reached only for a positive bytesRead whose frame does not begin with "*HELLO*".
                ' A hello frame returns False and leaves AnswerP as it was.
                dataReceived = True
                ' The trimmed frame is parsed using the channel's protocol and the message's
                ' Format, which together decide how Data is extracted.
                ansP = New ModbusProtocol.ProtocolModbus(buffer, _channel.ProtocolloModbus, currentMessage.Format)

                If ansP IsNot Nothing Then
                    _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] " & ansP.ToString)

                    ' The old Value is saved first, so PreviousValue and Value always come from
                    ' consecutive successful reads.
                    currentMessage.PreviousValue = currentMessage.Value

                    ' Masking applies only when both MaskBegin and MaskEnd are set, meaning
                    ' neither is -1. If only one is set, the whole Data value is used.
                    If Not currentMessage.MaskBegin = -1 And Not currentMessage.MaskEnd = -1 Then

                        _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Mask " & currentMessage.MaskBegin.ToString & "," & currentMessage.MaskEnd.ToString)

                        ' Utility.applyMask cuts the range MaskBegin to MaskEnd out of Data, and
                        ' the result is then divided by ScaleFactor to give the stored value.
                        currentMessage.Value = CDbl((Utility.applyMask(ansP.Data, currentMessage.MaskBegin, currentMessage.MaskEnd)) / currentMessage.ScaleFactor)
                    Else

                        _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] No mask")

                        ' With no mask, the raw Data is simply divided by ScaleFactor. For
                        ' example, Data = 250 with ScaleFactor = 10 gives 25.
                        currentMessage.Value = CDbl(ansP.Data / currentMessage.ScaleFactor)
                    End If

                    ' A Precision value rounds the result to that many decimal places. For
                    ' example, 25.678 with Precision = 1 gives 25.7.
                    If currentMessage.Precision IsNot Nothing Then
                        currentMessage.Value = Math.Round(CDbl(currentMessage.Value), Integer.Parse(CInt(currentMessage.Precision)))
                    End If
                    ' AnswerP is set only after Value is final, so a non-null AnswerP marks a
                    ' fully decoded reply.
                    currentMessage.AnswerP = ansP
                End If
            End If

        Catch ex As Exception
            ' Any exception outside the inner handlers closes the connection through
            ' closeConnection(False), and the method returns the current dataReceived.
            _log.Error(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) & "[" & CStr(_channel.IdCanale) & "] Unknown message" & ex.Message & vbCrLf & ex.StackTrace)
            Call closeConnection(False)
        End Try

        ' True only when a frame reached the decoding branch. No answer, errors, timeouts, wrong
        ' identifiers and hello frames all return False.
        Return dataReceived
    End Function

#End Region

End Class
