' Opens the channel's physical link according to _channel.Type. The link can be a serial port, an
' outgoing TCP socket, a TCP listener that waits for one incoming client, a modem dialed through a
' scripted command exchange, or a USB HID adapter that is reset and configured before use. Each
' branch reports progress by enqueuing COMMUNICATION_STATUS_CHANGE items on _answerQueue, normally
' CONNECTING and then CONNECTED or TENTATIVE_FAILURE. The result is kept in esito, and the Finally
' block copies it to _isConnected, clears the request and pending-cancel flags, and publishes the
' port, socket and HID objects to Application.InteractionLayer. Existing port, socket or device
' objects are reused, so a repeated call on a live link usually reports success without
' reconnecting.
Imports System.IO.Ports
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports log4net
Imports Common
Imports Common.Constants
Imports ModbusProtocol
Imports System.Threading
Imports HidLibrary

Partial Public Class ChannelClass
    ''' <summary>
    ''' Returns whether the link is usable after the call. Errors inside the branches are caught and
    ''' logged rather than thrown, so callers learn of failure from the return value and the queued
    ''' status items. isOpenRequestInsideSendingProcess is read only in the CX01 branch, where it is
    ''' copied into StopChangeBusyStatus of the CONNECTED item.
    ''' </summary>
    Public Function openConnection(Optional isOpenRequestInsideSendingProcess As Boolean = False) As Boolean
        Dim ipA As IPAddress = Nothing
        Dim ipen As IPEndPoint = Nothing
        ' Starts False and is set by each branch from its own test: port open, socket present,
        ' modem answer matched, or HID device flagged connected.
        Dim esito As Boolean = False

        ' Used only by the server branch as the start time of the wait for a client.
        Dim lastHeartbeat As DateTime = New DateTime
        Dim qi As QueueItem = Nothing
        Dim serverCommand() As Byte = Nothing

        Try
            ' Returning from inside the Try still runs the Finally block, so _isConnected becomes
            ' False and the request flags are cleared even when there is no channel.
            If _channel Is Nothing Then
                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} Channel is nothing: impossible to open a connection")
                Return False
            End If

            If _channel.Type = Channel.CHANNEL_TYPE.SERIAL Then
                Try
                    If _serialPort Is Nothing Then
                        ' The port object is built once and kept in _serialPort; later calls reuse
                        ' it and only retry Open.
                        _serialPort = New System.IO.Ports.SerialPort(_channel.Seriale, _channel.Velocita, _channel.Parita, _channel.Formato, _channel.StopBit)
                        _serialPort.ReadTimeout = Constants.SerialPortReadTimeout
                        _serialPort.WriteTimeout = Constants.SerialPortWriteTimeout

                        ' Code page 1252 is a single-byte encoding, so each byte maps to exactly
                        ' one character in string reads and writes on this port.
                        _serialPort.Encoding = Encoding.GetEncoding(1252)
                    End If

                    ' CONNECTING is queued only when the port is closed; an already open port
                    ' produces no status items and simply yields True below.
                    If _serialPort.IsOpen = False Then
                        qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                        qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.CONNECTING
                        Me._answerQueue.enqueue(qi)

                        Try
                            ' An Open failure stays in the inner catch: the port object is kept,
                            ' TENTATIVE_FAILURE is queued, and because IsOpen stays False the
                            ' result is False, so the next call retries Open on the same object.
                            _serialPort.Open()

                            _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {_channel.ToString()}")

                            qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                            qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.CONNECTED
                            Me._answerQueue.enqueue(qi)

                            ' Each successful open sets the closed reason back to
                            ' CLOSED_BY_USER_OR_ON_ERROR, replacing whatever reason the previous
                            ' close left.
                            _connectionClosedReason = CONNECTION_CLOSED_REASON.CLOSED_BY_USER_OR_ON_ERROR

                        Catch ex As Exception
                            qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                            qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.TENTATIVE_FAILURE
                            Me._answerQueue.enqueue(qi)

                            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{ vbNewLine}{ex.StackTrace}")
                        End Try
                    End If
                Catch ex As Exception
                    ' Reached for errors outside Open, such as building the port with settings
                    ' SerialPort rejects; closeConnection(False) runs before the error is logged.
                    Call closeConnection(False)
                    _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{ vbNewLine}{ex.StackTrace}")
                End Try

                ' The result reflects the real port state, not merely whether Open was attempted
                ' in this call.
                If _serialPort IsNot Nothing Then
                    If _serialPort.IsOpen = True Then esito = True
                End If

            ElseIf (_channel.Type = Channel.CHANNEL_TYPE.ETHERNET_CLIENT) Or (_channel.Type = Channel.CHANNEL_TYPE.CX02) Then

                Try
                    ' A connect is made only when _socket is Nothing; an existing socket is taken
                    ' as connected and gives True without checking its state.
                    If _socket Is Nothing Then

                        qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                        qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.CONNECTING
                        Me._answerQueue.enqueue(qi)

                        ' The address family of the parsed address also selects the socket family,
                        ' so the socket matches the configured address.
                        ipA = New IPAddress(Common.Utility.fromIpAddressToBytes(_channel.IndirizzoIp))
                        ipen = New IPEndPoint(ipA, _channel.Porta)

                        _socket = New Socket(ipA.AddressFamily, SocketType.Stream, ProtocolType.Tcp)
                        _socket.ReceiveTimeout = Constants.SocketReceiveTimeout
                        _socket.SendTimeout = Constants.SocketSendTimeout
                        ' Connect blocks until it succeeds or throws. On a throw the catch closes
                        ' the connection and queues TENTATIVE_FAILURE, and the result below
                        ' depends only on whether _socket is Nothing after closeConnection(False).
                        _socket.Connect(ipen)

                        _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {_channel.ToString()}")

                        qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                        qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.CONNECTED
                        Me._answerQueue.enqueue(qi)

                        _connectionClosedReason = CONNECTION_CLOSED_REASON.CLOSED_BY_USER_OR_ON_ERROR
                    End If
                Catch ex As Exception
                    Call closeConnection(False)
                    qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                    qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.TENTATIVE_FAILURE
                    Me._answerQueue.enqueue(qi)

                    _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{ vbNewLine}{ex.StackTrace}")
                End Try

                If _socket IsNot Nothing Then esito = True

            ElseIf _channel.Type = Channel.CHANNEL_TYPE.ETHERNET_SERVER Then

                ' Server mode accepts one client per call: it listens, waits for a pending
                ' connection, accepts it into _socket, and stops the listener in Finally.
                If _socket Is Nothing Then
                    Try
                        qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                        qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.CONNECTING
                        Me._answerQueue.enqueue(qi)

                        ' Start of the wait; the listener gives up once more than
                        ' ListenerMaxWaitTime seconds have passed.
                        lastHeartbeat = DateTime.Now

                        ' Listens on every local interface at the channel port.
                        _serverSocket = New TcpListener(IPAddress.Any, CInt(_channel.Porta))
                        _serverSocket.Start()

                        ' The closed reason is reset as soon as the listener starts, before any
                        ' client has connected.
                        _connectionClosedReason = CONNECTION_CLOSED_REASON.CLOSED_BY_USER_OR_ON_ERROR

                        ' Pending is polled every 500 ms instead of blocking in AcceptSocket, so
                        ' the wait can time out. With a limit of 30, for example, the loop keeps
                        ' sleeping while DateDiff reports up to 30 seconds and gives up at 31.
                        While _serverSocket.Pending = False

                            If DateDiff(DateInterval.Second, lastHeartbeat, DateTime.Now) <= Constants.ListenerMaxWaitTime Then
                                System.Threading.Thread.Sleep(500)
                            Else
                                qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                                qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.TENTATIVE_FAILURE
                                Me._answerQueue.enqueue(qi)

                                ' Leaving the Try with GoTo still runs Finally, so the listener is
                                ' stopped and _socket stays Nothing, which makes the result False.
                                GoTo Label1
                            End If
                        End While

                        _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {_channel.ToString()}")

                        ' AcceptSocket returns at once here because Pending has already reported a
                        ' waiting client.
                        _socket = _serverSocket.AcceptSocket

                        _socket.ReceiveTimeout = Constants.SocketReceiveTimeout
                        _socket.SendTimeout = Constants.SocketSendTimeout
                        ipen = CType(_socket.RemoteEndPoint, IPEndPoint)
                        ' The RemoteEndPoint of a socket accepted by a TCP listener is an
                        ' IPEndPoint, so the cast holds; the client address is stored in
                        ' UltimoIndirizzoIpIn.
                        _channel.UltimoIndirizzoIpIn = ipen.Address.ToString

                        qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                        qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.CONNECTED
                        Me._answerQueue.enqueue(qi)
                    Catch ex As Exception
                        ' Any failure while listening or accepting closes the connection; no
                        ' TENTATIVE_FAILURE is queued on this path.
                        Call closeConnection(False)
                        _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{ vbNewLine}{ex.StackTrace}")
                    Finally
                        ' The listener is not kept between calls; each server open creates a new
                        ' one and stops it before returning.
                        _serverSocket.Stop()
                        _serverSocket = Nothing
                    End Try
                End If
Label1:
                ' Both the timeout jump and the normal path end here, and the result is simply
                ' whether a client socket was obtained.
                If _socket IsNot Nothing Then esito = True

            ElseIf _channel.Type = Channel.CHANNEL_TYPE.MODEM Then

                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {_channel.ToString()}")

                Dim isContinue As Boolean = False

                Try
                    ' Dialing happens only when no port object exists; an existing _serialPort is
                    ' treated as an established call and gives True, so every failure path sets
                    ' _serialPort to Nothing to allow a redial.
                    If _serialPort Is Nothing Then
                        qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                        qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.CONNECTING
                        Me._answerQueue.enqueue(qi)

                        _serialPort = New System.IO.Ports.SerialPort(_channel.Seriale, _channel.Velocita, _channel.Parita, _channel.Formato, _channel.StopBit)
                        ' The modem path uses fixed 60 second timeouts with DTR and RTS asserted,
                        ' instead of the serial constants used by the plain serial branch.
                        _serialPort.ReadTimeout = 60000
                        _serialPort.WriteTimeout = 60000
                        _serialPort.DtrEnable = True
                        _serialPort.RtsEnable = True

                        _serialPort.Encoding = Encoding.GetEncoding(1252)

                        _serialPort.Open()

                        ' Commands are built from the init string and phone number, then sent in
                        ' order, and each reply is checked before the next command is sent.
                        Dim modemCommands As List(Of ModemCommand) = ModemCommand.getModemCommands(_channel.StringaInitModem, _channel.NumeroTelefono)
                        If modemCommands IsNot Nothing AndAlso modemCommands.Count > 0 Then
                            For Each modemCommand As ModemCommand In modemCommands
                                Dim comTimeout As Date

                                _serialPort.Write(modemCommand.Command)
                                ' The 60 second limit for each reply is counted from the moment
                                ' its command was written.
                                comTimeout = Now()
                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}][MODEM] {modemCommand.Command}")

                                isContinue = False
                                Dim nI As Integer = 0
                                Dim buffer() As Byte
                                ' Each reply gets a fresh 1024-byte buffer. A longer reply makes
                                ' Read throw, which goes to the catch below and closes the port.
                                buffer = Array.CreateInstance(GetType(Byte), 1024)

                                Do While isContinue = False
                                    Dim nR, i As Integer

                                    ' When no bytes are waiting, the loop sleeps 500 ms and checks
                                    ' the limit. The TimeoutException it throws is handled by the
                                    ' catch below like any other modem failure.
                                    nR = _serialPort.BytesToRead
                                    If nR = 0 Then
                                        System.Threading.Thread.Sleep(500)
                                        If DateDiff(DateInterval.Second, comTimeout, Now()) > 60 Then Throw New TimeoutException
                                    End If

                                    If nR > 0 Then
                                        For i = 0 To nR - 1
                                            ' Bytes are read one at a time and appended at nI + i,
                                            ' so successive batches accumulate in order.
                                            _serialPort.Read(buffer, nI + i, 1)
                                        Next i

                                        nI += nR
                                        nR = 0

                                        ' A reply is complete when more than four bytes have
                                        ' arrived and the last two are CR (13) and LF (10). Six
                                        ' bytes ending in 13, 10 end the wait, while a four-byte
                                        ' reply such as OK followed by CR LF keeps waiting for
                                        ' more data or the timeout.
                                        If (nI > 4) AndAlso (buffer(nI - 2) = 13) AndAlso (buffer(nI - 1) = 10) Then
                                            isContinue = True
                                        End If
                                    End If

                                Loop

                                ' ReDim Preserve to upper bound nI leaves nI + 1 elements, so one
                                ' zero byte follows the received data in the converted string.
                                ReDim Preserve buffer(nI)

                                Dim message As String = Common.Utility.getString(buffer)

                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}][MODEM] Received: {message}")

                                ' A reply containing the expected answer either completes the
                                ' dial, when the command is the connect step, or moves on to the
                                ' next command. A reply without it stops the script as a failure.
                                If message.Contains(modemCommand.Answer) Then
                                    If modemCommand.IsConnect Then
                                        esito = True

                                        qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                                        qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.CONNECTED
                                        Me._answerQueue.enqueue(qi)

                                        _connectionClosedReason = CONNECTION_CLOSED_REASON.CLOSED_BY_USER_OR_ON_ERROR

                                        Exit For
                                    End If
                                Else
                                    esito = False

                                    qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                                    qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.TENTATIVE_FAILURE
                                    Me._answerQueue.enqueue(qi)

                                    ' As in the catch below, so the next call dials again.
                                    _serialPort.Close()
                                    _serialPort = Nothing

                                    Exit For
                                End If
                            Next
                        End If
                    Else
                        ' An existing port object is taken as an active call without sending any
                        ' commands.
                        esito = True
                    End If
                Catch ex As Exception
                    qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                    qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.TENTATIVE_FAILURE
                    Me._answerQueue.enqueue(qi)

                    ' Closing the port and dropping the object makes the next call dial from the
                    ' start.
                    If _serialPort IsNot Nothing Then _serialPort.Close()
                    _serialPort = Nothing
                    esito = False

                    _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] {ex.Message}{ vbNewLine}{ex.StackTrace}")
                End Try

            ElseIf _channel.Type = Channel.CHANNEL_TYPE.CX01 Then

                Try
                    Dim devices As IEnumerable(Of HidDevice) = Nothing
                    Dim numDev As Byte = 0

                    If _hidDevice Is Nothing Then
                        ' Adapters are found by the CX01 vendor and product ids. With more than
                        ' one present, MultiAdapterFound is raised and the code jumps past setup
                        ' with the result False and _hidDevice still Nothing.
                        devices = HidDevices.Enumerate(Constants.CX01VID, Constants.CX01PID)
                        numDev = devices.Count
                        If numDev > 1 Then
                            ' multi adapter found on pc
                            _log.Warn($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] Found {numDev.ToString} Usb Adapters connected to computer, can choose which adapter select")
                            RaiseEvent MultiAdapterFound(Me, Nothing)
                            esito = False
                            GoTo Label2
                        Else
                            ' Insert and remove handlers are attached only when the device object
                            ' is created here, so a reused _hidDevice is not subscribed twice. If
                            ' enumeration finds no adapter, FirstOrDefault gives Nothing,
                            ' AddHandler throws, and the outer catch leaves the result False.
                            _hidDevice = HidDevices.Enumerate(Constants.CX01VID, Constants.CX01PID).FirstOrDefault()
                            AddHandler _hidDevice.Inserted, AddressOf DeviceAttachedHandler
                            AddHandler _hidDevice.Removed, AddressOf DeviceRemovedHandler
                            _hidDevice.MonitorDeviceEvents = True
                        End If
                    End If

                    ' An already open device skips all setup; its result then comes only from
                    ' IsHIDConnected at Lab0.
                    If _hidDevice.IsOpen = False Then
                        qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                        qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.CONNECTING
                        Me._answerQueue.enqueue(qi)

                        Try

                            If _channel.UsbConnectionType = Channel.USB_CONNECTION_TYPE.NON_OVERLAPPED Then
                                _hidDevice.OpenDevice()
                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] USB Opened in NON overlapped mode")
                            Else
                                _hidDevice.OpenDevice(DeviceMode.Overlapped, DeviceMode.Overlapped)
                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] USB Opened in overlapped mode")
                            End If

                            _hidDevice.IsFastTransferEnabled = Constants.CX01FastTransfer

                            _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] USB Fast transfer Enabled: {_hidDevice.IsFastTransferEnabled.ToString}")

                            ' IsHIDConnected is set True before the reset and configuration
                            ' writes; the catch below sets it back to False if any of them throws.
                            _hidDevice.IsHIDConnected = True


                            ' A previous message that got no correct answer, together with a
                            ' pending cancel and a read request, forces a reset on this open.
                            ' Clearing _cx01ReadRequest makes that forced reset happen only once.
                            If _cx01ReadDataCorrectly = False AndAlso _isPendingCancelByManualOrCommError AndAlso _cx01ReadRequest Then
                                _cx01ConnectionSettings = CX01_CONNECTION_SETTING.DEFAULT_CONNECTION_WITH_RESET
                                _cx01ReadRequest = False
                            End If

                            If _cx01ConnectionSettings = CX01_CONNECTION_SETTING.DEFAULT_CONNECTION_WITH_RESET Then
                                If _cx01ReadDataCorrectly = False AndAlso _isPendingCancelByManualOrCommError Then
                                    _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] Last message sent to CX01 has not been answered, try to do a CX01 reset")
                                End If
                                ' Setting _neverConnectedToDevice after a reset makes the default
                                ' path below send the receive timeout again.
                                _neverConnectedToDevice = True
                                serverCommand = UtilityCX01.build_Reset(Me.getNextMessageIndex())
                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] {UtilityCX01.fromByteToString(serverCommand)}")
                                _hidDevice.Write(serverCommand, Constants.SerialPortWriteTimeout)
                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] Reset CX01")

                                ' The log records this pause as 4000 ms.
                                Me.DoingAThreadSleep(4)
                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] Sleep 4000 ms")

                            End If


                            ' Peek leaves the request in the queue; it is read only to decide
                            ' whether the slave id must be checked.
                            Dim requestItem As QueueItem = Me._requestQueue.peek

                            ' The slave id is checked unless the next request is MODEL_READ,
                            ' READ_DEVICE_PASSWORDS or KEEP_ALIVE, and it is always checked when
                            ' the queue is empty. A failed check drops the pending messages,
                            ' closes the device, queues TENTATIVE_FAILURE and skips the remaining
                            ' setup.
                            If (requestItem Is Nothing AndAlso Me.checkSlaveIdIsOk() = False) OrElse
                                    (requestItem IsNot Nothing AndAlso requestItem.Type <> QueueItem.ITEM_TYPE.MODEL_READ AndAlso requestItem.Type <> QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS _
                                    AndAlso requestItem.Type <> QueueItem.ITEM_TYPE.KEEP_ALIVE AndAlso Me.checkSlaveIdIsOk() = False) Then
                                _messages = Nothing
                                _requestQueueItem = Nothing
                                _hidDevice.CloseDevice()
                                Call closeConnection(False)

                                qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                                qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.TENTATIVE_FAILURE
                                Me._answerQueue.enqueue(qi)
                                GoTo Lab0

                            End If

                            ' Settings with a numeric value of at most 1 take the default timing.
                            ' CONNECTION_WITH_HIGH_DELAYS sends the longer receive timeout and
                            ' interchar interval instead.
                            If _cx01ConnectionSettings <= 1 Then
                                If _neverConnectedToDevice Then
                                    ' The receive timeout is sent only on the first open or after
                                    ' a reset, and the flag is then cleared.
                                    serverCommand = UtilityCX01.build_ReceiveTimeout(Me.getNextMessageIndex(), Constants.CX01ReceiveTimeout)
                                    _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] {UtilityCX01.fromByteToString(serverCommand)}")
                                    _hidDevice.Write(serverCommand, Constants.SerialPortWriteTimeout)
                                    _neverConnectedToDevice = False
                                End If

                                ' The interchar interval is sent only when the constant exceeds 1,
                                ' after a one second pause.
                                If Constants.CX01IntercharInterval > 1 Then
                                    System.Threading.Thread.Sleep(1000)
                                    _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] Sleep 1000 ms")
                                    serverCommand = UtilityCX01.build_IntercharInterval(Me.getNextMessageIndex(), Constants.CX01IntercharInterval)
                                    _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] {UtilityCX01.fromByteToString(serverCommand)}")
                                    _hidDevice.Write(serverCommand, Constants.SerialPortWriteTimeout)
                                End If
                                Me.DoingAThreadSleep(15.5D)

                            ElseIf _cx01ConnectionSettings = CX01_CONNECTION_SETTING.CONNECTION_WITH_HIGH_DELAYS Then

                                ' The high-delay path always sends both values, whether or not the
                                ' device was just reset.
                                serverCommand = UtilityCX01.build_ReceiveTimeout(Me.getNextMessageIndex(), Constants.CX01HighReceiveTimeout)
                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] {UtilityCX01.fromByteToString(serverCommand)}")
                                _hidDevice.Write(serverCommand, Constants.SerialPortWriteTimeout)

                                System.Threading.Thread.Sleep(1000)
                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] Sleep 1000 ms")

                                serverCommand = UtilityCX01.build_IntercharInterval(Me.getNextMessageIndex(), Constants.CX01HighIntercharInterval)
                                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())}[{_channel.IdCanale.ToString()}] {UtilityCX01.fromByteToString(serverCommand)}")
                                _hidDevice.Write(serverCommand, Constants.SerialPortWriteTimeout)

                                Me.DoingAThreadSleep(15.5D)

                            End If


                            _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {_channel.ToString()}")

                            qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                            qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.CONNECTED
                            qi.StopChangeBusyStatus = isOpenRequestInsideSendingProcess
                            Me._answerQueue.enqueue(qi)

                            _connectionClosedReason = CONNECTION_CLOSED_REASON.CLOSED_BY_USER_OR_ON_ERROR

                            ' After a successful setup the setting returns to DEFAULT_CONNECTION,
                            ' so a reset or high delays apply to one open only unless something
                            ' sets them again.
                            _cx01ConnectionSettings = CX01_CONNECTION_SETTING.DEFAULT_CONNECTION

                        Catch ex As Exception
                            ' On failure a READ_STATUS item with EMPTY is queued before the
                            ' TENTATIVE_FAILURE status.
                            qi = New QueueItem(QueueItem.ITEM_TYPE.READ_STATUS)
                            qi.ReadStatus = Constants.STATUS.EMPTY
                            Me._answerQueue.enqueue(qi)
                            qi = New QueueItem(QueueItem.ITEM_TYPE.COMMUNICATION_STATUS_CHANGE)
                            qi.CommunicationStatus = Constants.COMMUNICATION_STATUS.TENTATIVE_FAILURE
                            Me._answerQueue.enqueue(qi)
                            esito = False
                            ' Closed and marked as not connected, so the result stays False and the
                            ' next call opens the adapter again.
                            _hidDevice.IsHIDConnected = False
                            _hidDevice.CloseDevice()

                            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{ vbNewLine}{ex.StackTrace}")
                        End Try
                    End If
Lab0:
                    ' The result here depends only on IsHIDConnected. It replaces any esito value
                    ' set earlier in this branch.
                    If _hidDevice IsNot Nothing AndAlso _hidDevice.IsHIDConnected Then esito = True

                Catch ex As Exception
                    ' Errors from enumeration, from event wiring, or from a missing _hidDevice end
                    ' here with the result False and no status item queued.
                    esito = False

                    _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{ vbNewLine}{ex.StackTrace}")
                End Try
Label2:
                ' Every CX01 outcome, including the multi-adapter case, reaches this log line.
                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {_channel.ToString()}")

            End If

            If esito = False Then
                _log.Info($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {_channel.ToString()}: failed")

            End If

        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{ vbNewLine}{ex.StackTrace}")

        Finally
            ' Runs on every exit, including the early return and any caught error, so the
            ' connection state and flags always match the returned value.
            _isConnected = esito
            _requestConnection = False
            _isPendingCancelByManualOrCommError = False

            ' The current objects are published even when they are Nothing, so the interaction
            ' layer never keeps a link object that this channel has dropped.
            Application.InteractionLayer.SerialPort = _serialPort
            Application.InteractionLayer.Socket = _socket
            Application.InteractionLayer.HIDDevice = _hidDevice
            ' The device's last-read result becomes CONNECTED on success and COMMUNICATION_ERROR
            ' otherwise.
            Application.InteractionLayer.Device.EsitoUltimaLettura = If(esito, COMMUNICATION_STATUS.CONNECTED, COMMUNICATION_STATUS.COMMUNICATION_ERROR)
            Application.InteractionLayer.Device.IsChannelOpen = _isConnected
        End Try

        Return esito

    End Function

End Class
