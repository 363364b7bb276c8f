' Stand-in for the HidLibrary package (not served): the USB-HID members that ChannelClass calls,
' handing on to the HidSharp package for the real HID work.
Imports HidSharp

Namespace HidLibrary

    Public Enum DeviceMode
        NonOverlapped = 0
        Overlapped = 1
    End Enum

    Public Delegate Sub InsertedEventHandler()
    Public Delegate Sub RemovedEventHandler()
    Public Delegate Sub ReadReportCallback(ByVal report As HidReport)

    ''' <summary>One input report as read, report ID (byte 0) included.</summary>
    Public Class HidDeviceData
        Public Enum ReadStatus
            Success = 0
            WaitTimedOut = 1
            WaitFail = 2
            NoDataRead = 3
            ReadError = 4
            NotConnected = 5
        End Enum

        Public Sub New(ByVal data As Byte(), ByVal status As ReadStatus)
            Me.Data = data
            Me.Status = status
        End Sub

        Public ReadOnly Property Data As Byte()
        Public ReadOnly Property Status As ReadStatus
    End Class

    ''' <summary>An input report for the ReadReport callback: Data holds the bytes after the report ID.</summary>
    Public Class HidReport
        Public Sub New(ByVal deviceData As HidDeviceData)
            ReadStatus = deviceData.Status
            Data = deviceData.Data.Skip(1).ToArray()
        End Sub

        Public ReadOnly Property ReadStatus As HidDeviceData.ReadStatus
        Public ReadOnly Property Data As Byte()
    End Class

    Public NotInheritable Class HidDevices
        ''' <summary>The HID devices present with this vendor and product ID (both 16 bit).</summary>
        Public Shared Function Enumerate(ByVal vendorId As Integer, ByVal productId As Integer) As IEnumerable(Of HidDevice)
            Return DeviceList.Local.GetHidDevices(vendorId And &HFFFF, productId And &HFFFF).Select(Function(d) New HidDevice(d)).ToList()
        End Function
    End Class

    Public Class HidDevice
        Implements IDisposable

        Private ReadOnly _device As HidSharp.HidDevice
        Private _stream As HidStream
        Private _monitor As Boolean
        Private _wasConnected As Boolean

        Public Event Inserted As InsertedEventHandler
        Public Event Removed As RemovedEventHandler

        Friend Sub New(ByVal device As HidSharp.HidDevice)
            _device = device
        End Sub

        ' Flags that the channel keeps on the device it talks to.
        Public Property IsHIDConnected As Boolean
        Public Property IsFastTransferEnabled As Boolean
        ''' <summary>True while a ReadReport read is armed, until the device is closed.</summary>
        Public Property ReadingOnReportActive As Boolean

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return _stream IsNot Nothing
            End Get
        End Property

        ''' <summary>True while the device is present on the system (open or not).</summary>
        Public ReadOnly Property IsConnected As Boolean
            Get
                Return DeviceList.Local.GetHidDevices().Any(Function(d) d.DevicePath = _device.DevicePath)
            End Get
        End Property

        Public Sub OpenDevice()
            OpenDevice(DeviceMode.NonOverlapped, DeviceMode.NonOverlapped)
        End Sub

        ''' <summary>HidSharp reads and writes with timeouts in either mode, so the modes need no setting.</summary>
        Public Sub OpenDevice(ByVal readMode As DeviceMode, ByVal writeMode As DeviceMode)
            If IsOpen Then Return
            _stream = _device.Open()
        End Sub

        Public Sub CloseDevice()
            ReadingOnReportActive = False
            If _stream IsNot Nothing Then _stream.Close()
            _stream = Nothing
        End Sub

        ''' <summary>Reads one input report; a timeout (0 waits for ever) or a failure gives empty Data.</summary>
        Public Function Read(ByVal timeout As Integer) As HidDeviceData
            Dim stream = _stream
            If stream Is Nothing Then Return New HidDeviceData(New Byte() {}, HidDeviceData.ReadStatus.NotConnected)
            Try
                stream.ReadTimeout = If(timeout > 0, timeout, Threading.Timeout.Infinite)
                Return New HidDeviceData(stream.Read(), HidDeviceData.ReadStatus.Success)
            Catch ex As TimeoutException
                Return New HidDeviceData(New Byte() {}, HidDeviceData.ReadStatus.WaitTimedOut)
            Catch ex As Exception
                Return New HidDeviceData(New Byte() {}, HidDeviceData.ReadStatus.ReadError)
            End Try
        End Function

        ''' <summary>Reads the next input report on a worker task and hands it to callback.</summary>
        Public Sub ReadReport(ByVal callback As ReadReportCallback)
            If Not IsOpen Then Return
            ReadingOnReportActive = True
            Task.Run(Sub() callback(New HidReport(Read(0))))
        End Sub

        Public Function Write(ByVal data As Byte()) As Boolean
            Return Write(data, 0)
        End Function

        ''' <summary>Writes data (report ID in byte 0) as one output report; False when it could not be sent.</summary>
        Public Function Write(ByVal data As Byte(), ByVal timeout As Integer) As Boolean
            Dim stream = _stream
            If stream Is Nothing Then Return False
            Try
                Dim report(_device.GetMaxOutputReportLength() - 1) As Byte
                Array.Copy(data, report, Math.Min(data.Length, report.Length))
                stream.WriteTimeout = If(timeout > 0, timeout, Threading.Timeout.Infinite)
                stream.Write(report)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>While True, Inserted and Removed are raised when the device comes and goes.</summary>
        Public Property MonitorDeviceEvents As Boolean
            Get
                Return _monitor
            End Get
            Set(ByVal value As Boolean)
                If value = _monitor Then Return
                _monitor = value
                If value Then
                    _wasConnected = IsConnected
                    AddHandler DeviceList.Local.Changed, AddressOf DeviceListChanged
                Else
                    RemoveHandler DeviceList.Local.Changed, AddressOf DeviceListChanged
                End If
            End Set
        End Property

        Private Sub DeviceListChanged(ByVal sender As Object, ByVal e As DeviceListChangedEventArgs)
            Dim connected = IsConnected
            If connected = _wasConnected Then Return
            _wasConnected = connected
            If connected Then RaiseEvent Inserted() Else RaiseEvent Removed()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            MonitorDeviceEvents = False
            CloseDevice()
        End Sub
    End Class

End Namespace
