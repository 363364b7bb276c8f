' Turns queued work for one channel's device into a list of Modbus Message objects in _messages,
' and checks over the HID link that the device answers a slave-ID request. Most loaders record
' _lastMessageType, move _lastTxDate one day back, then add to or replace _messages and set
' _interval and _numAttempts for the code that sends the queue. loadCommand, loadEventCheck,
' loadEventRead, loadEventsClear and loadKeepAliveToCheckModel add to the existing _messages, so
' it must already be a list. loadKeepAlive and the info-text loaders replace it. Every loader's
' Catch block sets _messages to Nothing.
Imports System.ServiceProcess
Imports Common
Imports HidLibrary
Imports ModbusProtocol
Imports System.Configuration
Imports Common.Entities
Imports System.Reflection
Imports OxyPlot
Imports System.Windows.Threading
Imports System.IO.Ports
Imports QuavaTo.DeviceClass
Imports System.Linq
Imports System.Collections.ObjectModel

Partial Public Class ChannelClass

  ''' <summary>
  ''' Sends a Modbus function 17 (report slave ID) request over the HID device and reads one report
  ''' back. Returns True only when the reply length matches the byte count the reply itself
  ''' declares. Returns False if the device is missing or closed, the read is empty, the length does
  ''' not match, or any exception occurs.
  ''' </summary>
  Private Function checkSlaveIdIsOk() As Boolean

    Dim result As Boolean

    Dim pm As ProtocolModbus = Nothing
    Dim bBuffer As Byte() = New Byte(1023) {}
    Dim requestCarico As Byte() = Nothing

    Dim bytesReadPartial As Integer = 0
    Dim offsetBuffer As Integer = 0
    Dim bytesAttesi As Byte
    Dim pzList As List(Of Byte()) = Nothing
    Dim hdd As HidDeviceData = Nothing
    Dim readBuffer As Byte() = Nothing

    result = False
    Try

      If _hidDevice IsNot Nothing Then
        If _hidDevice.IsOpen Then

          pm = New ProtocolModbus(_channel.ProtocolloModbus)
          pm.create17(_device.Nodo)

          requestCarico = pm.BufferRTU
          ' The RTU frame is split into HID-sized packets. A failed write is logged, but the
          ' remaining packets are still sent.
          pzList = UtilityCX01.build_Send_Message(getNextMessageIndex, requestCarico)
          For Each pz As Byte() In pzList
            If _hidDevice.Write(pz, Constants.SerialPortWriteTimeout) = False Then
              _log.Error(Common.Utility.whoIAm(MethodBase.GetCurrentMethod) & "[" & _channel.IdCanale.ToString & "] ERROR SENDING SLAVEID TO CHECK DEVICE")
            End If
          Next

          hdd = _hidDevice.Read(Constants.SerialPortReadTimeout)

          readBuffer = New Byte(1023) {}
          readBuffer = hdd.Data

          If readBuffer IsNot Nothing AndAlso readBuffer.Length = 0 Then
            _log.Error(Common.Utility.whoIAm(MethodBase.GetCurrentMethod) & "[" & _channel.IdCanale.ToString & "] ERROR: EMPTY DATA READ FROM USB")
            Exit Try
          End If

          ' Byte 1 of the report holds the payload length, capped at 60. The payload starts at
          ' byte 4. Only one report is read, so a reply longer than 60 bytes can never reach the
          ' expected length.
          bytesReadPartial = IIf(readBuffer(1) > 60, 60, readBuffer(1))
          Array.Copy(readBuffer, 4, bBuffer, offsetBuffer, bytesReadPartial)
          offsetBuffer += bytesReadPartial

          If readBuffer IsNot Nothing AndAlso readBuffer.Count = 64 Then
            ' This flag is updated only for full 64-byte reports. Shorter reports leave its
            ' previous value unchanged.
            _cx01ReadDataCorrectly = UtilityCX01.GetNumBytesReadFromCX01(readBuffer) > 0
          End If

          ' A function 17 reply has address, function code, byte count, the data, and a 2-byte
          ' CRC, so its total length is byte count + 5. For example, a byte count of 10 means 15
          ' bytes are expected. A byte count above 250 overflows CByte, and the Catch block then
          ' returns False.
          bytesAttesi = CByte(bBuffer(2) + 5)
          If offsetBuffer = bytesAttesi Then
            ' Trims the 1024-byte buffer to the exact frame, so ProtocolModbus parses only the
            ' reply bytes.
            ReDim Preserve bBuffer(offsetBuffer - 1)
            pm = New ProtocolModbus(bBuffer, CByte(_channel.ProtocolloModbus), String.Empty)

            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod) & "[" & _channel.IdCanale.ToString & "] " & pm.ToString())
            result = True
          Else
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod) & "No answer to SLAVE ID, CX01 Timing setting will not be sent")
          End If

        End If
      End If

    Catch ex As Exception
      result = False
      _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
    End Try

    Return result

  End Function

#Region "Load Queue Items"

  ''' <summary>
  ''' Builds the queue through loadMenu and then polls at AlarmsInterval. Unlike the other loaders,
  ''' it leaves _lastTxDate unchanged.
  ''' </summary>
  Private Sub loadAlarmsRead(ByVal queueItem As QueueItem)

    Try

      _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod)))

      _lastMessageType = QueueItem.ITEM_TYPE.ALARMS_READ

      loadMenu(queueItem)

      _interval = Constants.AlarmsInterval

      _numAttempts = 3

    Catch ex As Exception
      _messages = Nothing
      _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
    End Try

  End Sub

  Private Sub loadCommand(ByVal queueItem As QueueItem)
    Dim msg As Message = Nothing
    Dim pm As ProtocolModbus = Nothing

    Try
      _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod)))

      ' Places the last transmission 86,400,000 ms (24 h) before now.
      _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970 - (24 * 3600 * 1000))
      ' Keeps PARAMETER_SETUP_TO_DEFAULT as its own type. Every other command type is recorded as
      ' COMMAND.
      _lastMessageType = If(queueItem.Type = QueueItem.ITEM_TYPE.PARAMETER_SETUP_TO_DEFAULT, QueueItem.ITEM_TYPE.PARAMETER_SETUP_TO_DEFAULT, QueueItem.ITEM_TYPE.COMMAND)

      msg = New Message
      pm = New ProtocolModbus(_channel.ProtocolloModbus)
      ' Single-register write (function 06). The register address comes from a hex string, so "1A"
      ' becomes register 26.
      pm.create06(queueItem.Command.IndirizzoNodo, Convert.ToInt32(queueItem.Command.IndirizzoModbus, 16), queueItem.Command.Valore, 1)
      msg.RequestP = pm
      msg.IdDevice = _device.IdDispositivo
      _messages.Add(msg)

      ' After the command write, the queue waits 5 s and writes the reboot value with function 16.
      ' It then waits 6 s and closes the connection, and the close reason is recorded for later.
      If queueItem.Command.RebootRequest Then

        msg = New Message
        msg.Pause = 5000
        _messages.Add(msg)

        msg = New Message
        pm = New ProtocolModbus(_channel.ProtocolloModbus)
        pm.create16_long(_device.Nodo, Convert.ToInt32(_device.ComandoReboot, 16), 1, Long.Parse(_device.ValoreReboot))
        msg.RequestP = pm
        msg.IdDevice = _device.IdDispositivo
        ' The reboot write is sent without waiting for a reply.
        msg.WaitAnswer = False
        _messages.Add(msg)

        msg = New Message
        msg.Pause = 6000
        _messages.Add(msg)

        msg = New Message
        msg.SpecialType = Message.SPECIAL_TYPE.CLOSE_CONNECTION
        _messages.Add(msg)

        _connectionClosedReason = CONNECTION_CLOSED_REASON.CLOSED_AFTER_DEVICE_REBOOT

      End If

      _interval = 0

      _numAttempts = 3

    Catch ex As Exception
      _messages = Nothing
      _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
    End Try

  End Sub

  Private Sub loadEventCheck()
    Dim msg As Message = Nothing
    Dim pm As ProtocolModbus = Nothing

    Try
      _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod)))

      _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970 - (24 * 3600 * 1000))
      _lastMessageType = QueueItem.ITEM_TYPE.EVENT_CHECK

      msg = New Message
      pm = New ProtocolModbus(_channel.ProtocolloModbus)
      ' FunzioneLettura = 3 selects holding registers (03). Any other value uses input registers
      ' (04). One register is read at the event-counter address.
      If _device.FunzioneLettura = 3 Then
        pm.create03(_device.Nodo, Convert.ToInt32(_device.ModelloContatoriEventi, 16), 1)
      Else
        pm.create04(_device.Nodo, Convert.ToInt32(_device.ModelloContatoriEventi, 16), 1)
      End If
      msg.RequestP = pm
      msg.IdDevice = _device.IdDispositivo
      _messages.Add(msg)

      _interval = Constants.EventsInterval

      _numAttempts = 3

    Catch ex As Exception
      _messages = Nothing
      _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
    End Try

  End Sub

  ''' <summary>
  ''' Each event page becomes one page-select write followed by one read for each entry in
  ''' EventiLen. The number of pages is NumEventsToDownload. If that number is below 1, only the
  ''' counters are set and no messages are added.
  ''' </summary>
  Private Sub loadEventRead(ByVal queueItem As QueueItem)
    Dim msg As Message = Nothing
    Dim pm As ProtocolModbus = Nothing
    Dim eventi As List(Of String) = Nothing
    Dim measuresPerPage As Integer = 0
    Dim indexProgr As Integer = 0

    Try
      _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod)))

      eventi = New List(Of String)()
      ' EventiLen is a comma-separated list of hex register counts. For example, "10,8" gives two
      ' reads per page, of 16 and 8 registers.
      If _device.EventiLen.Contains(",") Then
        eventi = _device.EventiLen.Split(",").ToList()
      Else
        eventi.Add(_device.EventiLen)
      End If
      measuresPerPage = eventi.Count

      queueItem.NumMeasures = measuresPerPage
      _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970 - (24 * 3600 * 1000))
      _lastMessageType = QueueItem.ITEM_TYPE.EVENT_READ

      For i = 1 To queueItem.NumEventsToDownload

        indexProgr = measuresPerPage

        'add message to select event page
        msg = New Message()
        pm = New ProtocolModbus(_channel.ProtocolloModbus)
        ' Writes page number i into the event-counter register so that the following reads return
        ' that page.
        pm.create06(_device.Nodo, Convert.ToInt32(_device.ModelloContatoriEventi, 16), i, 1)
        msg.RequestP = pm
        msg.IdDevice = _device.IdDispositivo
        msg.Format = "UI"
        _messages.Add(msg)

        'add message to read registers associated to page input
        For j = 0 To eventi.Count - 1

          msg = New Message
          pm = New ProtocolModbus(_channel.ProtocolloModbus)

          If _device.FunzioneLettura = 3 Then
            ' Every read in a page starts at the same PuntatoriEventi address. Only the register
            ' count changes from one read to the next.
            pm.create03(_device.Nodo, Convert.ToInt32(_device.PuntatoriEventi, 16), Convert.ToInt32(eventi(j), 16))
          Else
            pm.create04(_device.Nodo, Convert.ToInt32(_device.PuntatoriEventi, 16), Convert.ToInt32(eventi(j), 16))
          End If
          msg.RequestP = pm
          msg.Format = "STR"
          ' Pages are numbered in reverse. With 3 pages, page 1 gets MeasureId 3 and page 3 gets
          ' MeasureId 1.
          msg.MeasureId = queueItem.NumEventsToDownload + 1 - i
          ' Tags count down within a page. With two lengths, the first read is tagged 2 and the
          ' second 1.
          msg.Tag = indexProgr
          _messages.Add(msg)

          indexProgr -= 1

        Next

      Next

      _interval = 0

      _numAttempts = 3

    Catch ex As Exception
      _messages = Nothing
      _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
    End Try

  End Sub

  Private Sub loadEventsClear(ByVal queueItem As QueueItem)
    Dim msg As Message = Nothing
    Dim pm As ProtocolModbus = Nothing

    Try
      _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod)))

      _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970 - (24 * 3600 * 1000))
      _lastMessageType = QueueItem.ITEM_TYPE.EVENTS_CLEAR

      msg = New Message
      pm = New ProtocolModbus(_channel.ProtocolloModbus)
      ' Same single-register write as loadCommand, without the reboot sequence.
      pm.create06(queueItem.Command.IndirizzoNodo, Convert.ToInt32(queueItem.Command.IndirizzoModbus, 16), queueItem.Command.Valore, 1)
      msg.RequestP = pm
      msg.IdDevice = _device.IdDispositivo
      _messages.Add(msg)

      _interval = 0

      _numAttempts = 3

    Catch ex As Exception
      _messages = Nothing
      _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
    End Try

  End Sub

  ''' <summary>
  ''' Replaces the whole queue with a single slave-ID request and allows one attempt. A recursive
  ''' call tags the message "RECURSIVE" and repeats at KeepAliveInterval. A non-recursive call uses
  ''' interval 0.
  ''' </summary>
  Private Sub loadKeepAlive(Optional ByVal isRecursive As Boolean = False)
    Dim msg As Message = Nothing
    Dim pm As ProtocolModbus = Nothing

    Try
      _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod)))

      _lastMessageType = QueueItem.ITEM_TYPE.KEEP_ALIVE

      _messages = New List(Of Message)

      _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970 - (24 * 3600 * 1000))

      msg = New Message
      pm = New ProtocolModbus(_channel.ProtocolloModbus)
      pm.create17(_device.Nodo)
      msg.RequestP = pm
      ' Here IdDevice takes the node number, while the other loaders use IdDispositivo.
      msg.IdDevice = _device.Nodo
      _messages.Add(msg)

      _interval = 0
      If isRecursive Then
        msg.Tag = "RECURSIVE"
        _interval = Constants.KeepAliveInterval
      End If

      ' ONLY ONE ATTEMPT
      _numAttempts = 1

    Catch ex As Exception
      _messages = Nothing
      _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
    End Try

  End Sub

  Private Sub loadKeepAliveToCheckModel()
    Dim msg As Message = Nothing
    Dim pm As ProtocolModbus = Nothing

    Try
      _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod)))

      _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970 - (24 * 3600 * 1000))
      ' Puts a slave-ID request at the front of the current queue, unless the last loaded type was
      ' already KEEP_ALIVE. It leaves _lastMessageType, _interval and _numAttempts unchanged.
      If _lastMessageType <> QueueItem.ITEM_TYPE.KEEP_ALIVE Then
        msg = New Message
        pm = New ProtocolModbus(_channel.ProtocolloModbus)
        pm.create17(_device.Nodo)
        msg.RequestP = pm
        msg.IdDevice = _device.Nodo
        _messages.Insert(0, msg)
      End If

    Catch ex As Exception
      _messages = Nothing
      _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
    End Try
  End Sub

  ''' <summary>
  ''' Returns True for any attempt number below 3 and logs the retry. For example, 2 gives True and
  ''' 3 gives False.
  ''' </summary>
  Private Function IsRetryAttemptsToCheckModelNeeded(currentAttempt As Integer) As Boolean

    Try
      If currentAttempt < 3 Then
        _log.Info(String.Format("{0} Attempt number {1} to check again model. Retry", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), currentAttempt))
        Return True
      End If
      Return False

    Catch ex As Exception
      _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
      Return False
    End Try

  End Function

  Private Sub loadInfoTextRead()

    Try
      _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod)))

      _lastMessageType = QueueItem.ITEM_TYPE.INFO_TEXT_READ

      _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970 - (24 * 3600 * 1000))

      ' Replaces the queue with EEPROM read messages for TextLenCfg, starting at the hex address
      ' in TextModbusAddressCfg.
      _messages = loadReadEeprom(Convert.ToInt32(_device.TextModbusAddressCfg, 16), _device.TextLenCfg)

      _interval = 0

      _numAttempts = 3

    Catch ex As Exception
      _messages = Nothing
      _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
    End Try

  End Sub

  Private Sub loadInfoTextWrite(ByVal queueItem As QueueItem)

    Try
      _log.Info(String.Format("{0}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod)))

      _lastMessageType = QueueItem.ITEM_TYPE.INFO_TEXT_WRITE

      _lastTxDate = CLng(ModbusProtocol.Utility.getMsFrom1970 - (24 * 3600 * 1000))

      Dim ip As New InfoPage
      ' The page file is loaded before any message is built. An exception from this load leaves
      ' _messages as Nothing.
      ip.load(queueItem.FileName)
      ' Replaces the queue with EEPROM write messages carrying the loaded page buffer, starting at
      ' the same text address used for reading.
      _messages = loadWriteEeprom(Convert.ToInt32(_device.TextModbusAddressCfg, 16), ip.Buffer)

      _interval = 0

      _numAttempts = 3

    Catch ex As Exception
      _messages = Nothing
      _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
    End Try

  End Sub

#End Region

End Class
