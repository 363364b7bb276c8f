' Exposes the device window's commands (new, edit, delete, open project, run the flash loader, set
' the clock) as DelegateCommands whose CanExecute always returns True, so every check happens
' inside the Execute methods. The constructor takes the shared device list from InteractionLayer
' and restores the last device used when none is selected. Commands that talk to the hardware
' first call CheckDeviceConnectedAndRecognized, then connect and post QueueItem requests to
' _requestQueue. They then poll device properties, pumping messages with DoEvents between short
' sleeps, until a reply or a timeout. Password checks then decide whether ViewUserPassword is
' shown before InteractionLayer.openWindow navigates on.
Imports System.Windows
Imports System.Windows.Input

Public Class ViewModelDevices
    Inherits BaseViewModel

#Region " Properties "

    ''' <summary>
    ''' Each command field is assigned once, in the constructor, and its read-only property hands
    ''' that same instance to bindings.
    ''' </summary>
    Private _deviceNew As Common.DelegateCommand
    Public ReadOnly Property DeviceNew As Common.DelegateCommand
        Get
            Return _deviceNew
        End Get
    End Property

    Private _deviceDelete As Common.DelegateCommand
    Public ReadOnly Property DeviceDelete As Common.DelegateCommand
        Get
            Return _deviceDelete
        End Get
    End Property

    Private _deviceEdit As Common.DelegateCommand
    Public ReadOnly Property DeviceEdit As Common.DelegateCommand
        Get
            Return _deviceEdit
        End Get
    End Property

    Private _deviceProject As Common.DelegateCommand
    Public ReadOnly Property DeviceProject As Common.DelegateCommand
        Get
            Return _deviceProject
        End Get
    End Property

    Private _runFlashLoader As Common.DelegateCommand
    Public ReadOnly Property RunFlashLoader As Common.DelegateCommand
        Get
            Return _runFlashLoader
        End Get
    End Property

    Private _setClock As Common.DelegateCommand
    Public ReadOnly Property SetClock As Common.DelegateCommand
        Get
            Return _setClock
        End Get
    End Property

#End Region

#Region " Constructors "

    Public Sub New()
        MyBase.New("ViewModelDevices", InteractionLayer.getResource("1066"))

        Try
            _devices = InteractionLayer.Devices
            ' An IdDispositivo of 0 counts as no selection. The last device is reloaded by id only
            ' when a nonzero id was stored.
            If Device.IdDispositivo = 0 AndAlso InteractionLayer.LastIdDispositivo <> 0 Then Device = Model.selectDispositivoByIdDispositivo(InteractionLayer.LastIdDispositivo)
            _deviceNew = New Common.DelegateCommand(AddressOf DeviceNew_Execute, AddressOf DeviceNew_CanExecute)
            _deviceDelete = New Common.DelegateCommand(AddressOf DeviceDelete_Execute, AddressOf DeviceDelete_CanExecute)
            _deviceEdit = New Common.DelegateCommand(AddressOf DeviceEdit_Execute, AddressOf DeviceEdit_CanExecute)
            _deviceProject = New Common.DelegateCommand(AddressOf DeviceProject_Execute, AddressOf DeviceProject_CanExecute)
            _runFlashLoader = New Common.DelegateCommand(AddressOf RunFlashLoader_Execute, AddressOf RunFlashLoader_CanExecute)
            _setClock = New Common.DelegateCommand(AddressOf SetClock_Execute, AddressOf SetClock_CanExecute)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

#End Region

#Region " Command "

    Public Function DeviceNew_CanExecute() As Boolean
        Return True
    End Function

    Public Sub DeviceNew_Execute()
        ' Clears the shared temporary copy, channel and device before ViewDevice opens.
        ' DeviceEdit_Execute fills these same three before opening that window.
        InteractionLayer.CurrentTmpDevice = Nothing
        InteractionLayer.Channel = Nothing
        InteractionLayer.Device = Nothing
        InteractionLayer.openWindow(GetType(QuavaTo.ViewDevice))
    End Sub

    Public Function DeviceDelete_CanExecute() As Boolean
        Return True
    End Function
    Public Sub DeviceDelete_Execute()
        Dim idDispositivo As Integer? = Nothing
        Try
            ' Deletion needs a saved device (id > 0) and a Yes answer. AndAlso short-circuits, so
            ' no dialog appears when there is no such device.
            If Not _device Is Nothing AndAlso _device.IdDispositivo > 0 AndAlso MessageBox.Show(InteractionLayer.getResource("207"), InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                ' Project files tied to the device are removed before the device row itself.
                Model.deleteProjectFilesBYDevice(_device.IdDispositivo)
                idDispositivo = Model.deleteDispositivo(_device.IdDispositivo)
                Device = Nothing
                ' deleteDispositivo returns a nullable id. When it has a value, that device is
                ' loaded straight into _device after Device was cleared on the line above.
                If idDispositivo.HasValue Then _device = Model.selectDispositivoByIdDispositivo(idDispositivo)
                InteractionLayer.ReloadDevices = True
                ' The success message is reached only if every step above ran without throwing.
                ' Otherwise control jumps to the log in Catch.
                MessageBox.Show(InteractionLayer.getResource("208"), InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function DeviceEdit_CanExecute() As Boolean
        Return True
    End Function
    Public Sub DeviceEdit_Execute()
        ' Only a saved device can be edited. A Copy goes to CurrentTmpDevice while the live object
        ' goes to Device, so two separate objects are shared. The channel is fetched by the
        ' device's IdCanale before loadChannel and loadDevice run.
        If Not _device Is Nothing AndAlso _device.IdDispositivo > 0 Then
            InteractionLayer.CurrentTmpDevice = _device.Copy()
            InteractionLayer.Device = _device
            InteractionLayer.Channel = Model.selectCanaleByIdCanale(_device.IdCanale)
            loadChannel()
            loadDevice()

            InteractionLayer.openWindow(GetType(QuavaTo.ViewDevice))
        End If
    End Sub

    Public Function DeviceProject_CanExecute() As Boolean
        Return True
    End Function
    Public Sub DeviceProject_Execute()

        Dim reqItem As QueueItem
        Dim dtStart As Date

        Try
            ' A device whose model check fails only gets a warning, and nothing is opened.
            If Not _device.IsModelCorrect Then

                MessageBox.Show(InteractionLayer.getResource("1096"), InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)

                Exit Sub
            End If

            ' Device.IsDeviceRecognized is read right after this call, so the call must come
            ' first.
            CheckDeviceConnectedAndRecognized(False, True, False)

            ' Passwords are read from the hardware only when the device supports them and was
            ' recognized. Otherwise the checks below use whatever PswEnValue already holds.
            If _device.IsPswAvailable AndAlso Device.IsDeviceRecognized Then
                Try
                    ' The wait cursor is always restored in Finally, even when connecting throws.
                    Mouse.OverrideCursor = Cursors.Wait
                    dtStart = Now()
                    connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
                    ' Polls every 500 ms until the channel opens or DateDiff reaches 3. DateDiff
                    ' counts second boundaries, so the wait lasts about 3 seconds plus at most one
                    ' sleep. Both sides of And are evaluated on each pass.
                    While (InteractionLayer.Device.IsChannelOpen = False And DateDiff(DateInterval.Second, dtStart, Now()) < 3)
                        DoEvents()
                        System.Threading.Thread.Sleep(500)
                    End While
                    If InteractionLayer.Device.IsChannelOpen Then
                        dtStart = Now()
                        reqItem = New QueueItem(QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS_FLASHLOADER)
                        _requestQueue.enqueue(reqItem)
                        ' A PswEnValue of 0 or 1 means the password reply has arrived. For
                        ' example, if it still holds 2 after 5 seconds, the loop ends, both device
                        ' branches below are skipped, and only the application login is checked.
                        While (_device.PswEnValue <> 0 And _device.PswEnValue <> 1) And (DateDiff(DateInterval.Second, dtStart, Now()) < 5)
                            DoEvents()
                            System.Threading.Thread.Sleep(500)
                        End While
                    End If
                    Exit Try
                Catch ex As Exception
                    _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
                    Exit Try
                Finally
                    Mouse.OverrideCursor = Cursors.Arrow
                End Try
            End If

            ' The checks run in order: the advanced device password, then the device user password
            ' when a user name is set, else the application login. After openWindow returns, the
            ' same flag is read again, and the method exits if it is still false.
            If _device.IsPswAvailable AndAlso _device.PswEnValue = 1 AndAlso Not _device.isPswAdvAuthenticated Then
                InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.DEVICE_ADVANCED
                InteractionLayer.openWindow(GetType(QuavaTo.ViewUserPassword))
                If Not _device.isPswAdvAuthenticated Then Exit Sub
            ElseIf _device.IsPswAvailable AndAlso _device.PswEnValue = 1 AndAlso Not _device.PswUser Is Nothing AndAlso _device.PswUser <> String.Empty AndAlso Not _device.IsPswUserAuthenticated Then
                InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.DEVICE_USER
                InteractionLayer.openWindow(GetType(QuavaTo.ViewUserPassword))
                If Not _device.IsPswUserAuthenticated Then Exit Sub
            ElseIf Not _user.IsAuthenticated Then
                InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.APPLICATION
                InteractionLayer.LastRequestedView = "ViewProject"
                InteractionLayer.openWindow(GetType(QuavaTo.ViewUserPassword))
                Exit Sub
            End If

            ' Reached only when the password checks above raised no prompt or were passed.
            InteractionLayer.openWindow(GetType(QuavaTo.ViewProject))

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

    Public Function RunFlashLoader_CanExecute() As Boolean
        Return True
    End Function
    Public Sub RunFlashLoader_Execute()
        Dim expApp As System.Diagnostics.Process
        Dim startInfoApp As ProcessStartInfo
        Dim reqItem As QueueItem
        Dim dtStart As Date
        Try

            ' Works like DeviceProject_Execute but skips the model check, so the flash loader can
            ' run whatever IsModelCorrect reports.
            CheckDeviceConnectedAndRecognized(False, True, False)

            If _device.IsPswAvailable AndAlso Device.IsDeviceRecognized Then
                Try
                    Mouse.OverrideCursor = Cursors.Wait
                    dtStart = Now()
                    connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
                    ' Unlike DeviceProject_Execute, the password request is queued right after
                    ' connect without waiting for IsChannelOpen. Polling here runs every 100 ms
                    ' for up to 5 seconds.
                    reqItem = New QueueItem(QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS_FLASHLOADER)
                    _requestQueue.enqueue(reqItem)
                    While (_device.PswEnValue <> 0 And _device.PswEnValue <> 1) And (DateDiff(DateInterval.Second, dtStart, Now()) < 5)
                        DoEvents()
                        System.Threading.Thread.Sleep(100)
                    End While
                    Exit Try
                Catch ex As Exception
                    _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
                    Exit Try
                Finally
                    Mouse.OverrideCursor = Cursors.Arrow
                End Try
            End If

            If _device.IsPswAvailable AndAlso _device.PswEnValue = 1 AndAlso Not _device.isPswAdvAuthenticated Then
                InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.DEVICE_ADVANCED
                InteractionLayer.openWindow(GetType(QuavaTo.ViewUserPassword))
                If Not _device.isPswAdvAuthenticated Then Exit Sub
            ElseIf _device.IsPswAvailable AndAlso _device.PswEnValue = 1 AndAlso Not _device.PswUser Is Nothing AndAlso _device.PswUser <> String.Empty AndAlso Not _device.IsPswUserAuthenticated Then
                InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.DEVICE_USER
                InteractionLayer.openWindow(GetType(QuavaTo.ViewUserPassword))
                If Not _device.IsPswUserAuthenticated Then Exit Sub
            ElseIf Not _device.isPswAdvAuthenticated AndAlso Not _user.IsAuthenticated Then
                InteractionLayer.LastPasswordLevel = Common.Constants.PASSWORD_LEVEL.APPLICATION
                InteractionLayer.LastRequestedView = "RunFlashLoader"
                InteractionLayer.openWindow(GetType(QuavaTo.ViewUserPassword))
                If Not _user.IsAuthenticated Then Exit Sub
            End If

            ' run flash loader
            ' ================
            expApp = New System.Diagnostics.Process()
            ' EnableRaisingEvents must be True before Start for Exited to be raised.
            ' ExtProcess_Exited then handles the end of the flasher.
            expApp.EnableRaisingEvents = True
            AddHandler expApp.Exited, AddressOf ExtProcess_Exited

            startInfoApp = New ProcessStartInfo()
            startInfoApp.FileName = Constants.FlashLoaderPath
            startInfoApp.Arguments = _device.FwUpdateParametri
            ' With UseShellExecute False, the executable at FlashLoaderPath is started directly.
            ' FwUpdateParametri is passed unchanged as the command line.
            startInfoApp.UseShellExecute = False
            expApp.StartInfo = startInfoApp

            _log.Info(String.Format("{0} Run FlashLoader {1} {2}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), Constants.FlashLoaderPath, _device.FwUpdateParametri))

            ' Start does not wait for the process, so the view switches to ViewHome while the
            ' flasher is still running.
            expApp.Start()

            InteractionLayer.openWindow(GetType(QuavaTo.ViewHome))

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function SetClock_CanExecute() As Boolean
        Return True
    End Function
    Public Sub SetClock_Execute()

        Try

            ' Message is cleared even when no device is selected and the method exits on the next
            ' line.
            Message = Nothing

            If _device Is Nothing Then Exit Sub

            CheckDeviceConnectedAndRecognized(False, True, False)

            If Device.IsDeviceRecognized Then

                ' A closed channel gets one connect, one DoEvents and a fixed 2 second sleep, with
                ' no polling of IsChannelOpen. The clock request is queued whether or not the
                ' channel opened.
                If Not Device.IsChannelOpen Then
                    connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, False)
                    BaseViewModel.DoEvents()
                    System.Threading.Thread.Sleep(2000)
                End If

                ' The request carries the device's MeasureSetClock. The queue consumer, not this
                ' method, does the actual work.
                Dim reqItem As New QueueItem(QueueItem.ITEM_TYPE.SET_CLOCK_DEVICE)
                reqItem.Measure = _device.MeasureSetClock

                _requestQueue.enqueue(reqItem)
            Else
                ' An unrecognized device only gets a warning box, and nothing is queued.
                MessageBoxTop(InteractionLayer.getResource("20028"), MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

#End Region

#Region " Private method "

    ''' <summary>
    ''' The flasher has ended (Exited comes on a pool thread): the device, which may now run another
    ''' firmware revision, is identified again on the window's thread.
    ''' </summary>
    Private Sub ExtProcess_Exited(sender As Object, e As EventArgs)
        Dim app As System.Windows.Threading.Dispatcher = System.Windows.Application.Current.Dispatcher

        ' sender is the Process whose Exited event fired, so its ExitCode can be read and logged
        ' here.
        _log.Info(String.Format("{0} FlashLoader exit code {1}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), CType(sender, Process).ExitCode))
        ' When the call is already on the dispatcher's thread, Reconnect_Execute runs inline.
        ' Otherwise BeginInvoke queues it without blocking the calling thread.
        If app.CheckAccess() = True Then
            Reconnect_Execute()
        Else
            app.BeginInvoke(New Action(AddressOf Reconnect_Execute))
        End If

    End Sub

#End Region

End Class
