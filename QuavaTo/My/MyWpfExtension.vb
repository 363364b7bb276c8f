#If _MyType <> "Empty" Then

Namespace My
    ''' <summary>
    ''' Module used to define the properties that are available in the My Namespace for WPF projects.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Module MyWpfExtension
        ''' <summary>
        ''' ThreadSafeObjectProvider keeps one instance per thread, so each thread gets its own
        ''' Computer, User, Windows and Log object. Windows reached through My.Windows on another
        ''' thread are not the ones the UI thread sees.
        ''' </summary>
        Private s_Computer As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.Devices.Computer)
        ''' <summary>
        ''' The provider object is created with the module and shared by all threads; the split per
        ''' thread happens inside GetInstance. A User fetched on one thread and handed to another is
        ''' therefore still the first thread's object.
        ''' </summary>
        Private s_User As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.ApplicationServices.User)
        ''' <summary>
        ''' Because MyWindows is per thread, every window field inside it is per thread too. A
        ''' window read through My.Windows on a worker thread is a second instance of that type. WPF
        ''' also throws InvalidOperationException when a Window is constructed on a thread that is
        ''' not STA.
        ''' </summary>
        Private s_Windows As New ThreadSafeObjectProvider(Of MyWindows)
        ''' <summary>
        ''' My.Log is backed here, so each thread writing through My.Log holds its own Log object,
        ''' created on that thread's first read.
        ''' </summary>
        Private s_Log As New ThreadSafeObjectProvider(Of Global.Microsoft.VisualBasic.Logging.Log)
        ''' <summary>
        ''' Returns the application object for the running application.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property Application() As Application
            Get
                ' Application.Current is Nothing when no WPF Application is running, and the cast
                ' then yields Nothing. If the running application is not this project's
                ' Application class, the cast throws InvalidCastException.
                Return CType(Global.System.Windows.Application.Current, Application)
            End Get
        End Property
        ''' <summary>
        ''' Returns information about the host computer.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property Computer() As Global.Microsoft.VisualBasic.Devices.Computer
            Get
                ' GetInstance builds a Computer on the first read from a thread and returns that
                ' same object on later reads from that thread.
                Return s_Computer.GetInstance()
            End Get
        End Property
        ''' <summary>
        ''' Returns information for the current user.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property User() As Global.Microsoft.VisualBasic.ApplicationServices.User
            Get
                ' This follows the same lazy, per-thread pattern as Computer. The first read on a
                ' thread constructs the User, and later reads on that thread reuse it.
                Return s_User.GetInstance()
            End Get
        End Property
        ''' <summary>
        ''' Log hands out the per-thread Log from s_Log. The CA1811 suppression, like the others in
        ''' this module, only quiets code analysis when nothing in the project calls the property
        ''' and has no effect at run time.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property Log() As Global.Microsoft.VisualBasic.Logging.Log
            Get
                Return s_Log.GetInstance()
            End Get
        End Property
        ''' <summary>
        ''' Code reaches every window property below through this entry point, for example
        ''' My.Windows.ViewHome. The getter is DebuggerHidden, so the debugger does not stop inside
        ''' it while stepping into such an expression.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend ReadOnly Property Windows() As MyWindows
            <Global.System.Diagnostics.DebuggerHidden()> _
            Get
                ' Each thread sees its own MyWindows, and each window property inside it creates
                ' its window on first read.
                Return s_Windows.GetInstance()
            End Get
        End Property
        ''' <summary>
        ''' The attribute names Window as the base type and gives the create and dispose methods
        ''' that the window properties below call. EditorBrowsable Never keeps the class out of
        ''' IntelliSense.
        ''' </summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
        Friend NotInheritable Class MyWindows

            ''' <summary>
            ''' This field is public. Reading it directly skips the lazy creation in the getter and
            ''' can return Nothing. Assigning it directly bypasses the setter's rule that only
            ''' Nothing is accepted.
            ''' </summary>
            Public m_ViewAlarm As ViewAlarm

            ''' <summary>
            ''' Worked sequence: the first read of ViewAlarm creates window A and stores it, and a
            ''' second read returns A. Assigning Nothing clears the field, and the next read builds
            ''' a new window B. Setting Nothing does not close A, so if A is shown it stays open
            ''' beside B.
            ''' </summary>
            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewAlarm() As ViewAlarm
                Get
                    ' Storing the result back keeps the first window created. Later reads return
                    ' that same instance until the property is set to Nothing.
                    m_ViewAlarm = Create__Instance__(m_ViewAlarm)
                    ' Returning the field after the assignment gives the same reference
                    ' Create__Instance__ produced, whether that window was just built or already
                    ' stored.
                    Return m_ViewAlarm
                End Get
                Set(ByVal value As ViewAlarm)
                    ' This covers setting Nothing when the field is already Nothing and
                    ' reassigning the current window. Neither case clears anything.
                    If value Is m_ViewAlarm Then Return
                    ' Only Nothing is accepted. Another window instance cannot be substituted for
                    ' the one this property created, even one of the same type.
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    ' The parameter is ByRef, so this call clears m_ViewAlarm itself, and the next
                    ' read of the property starts again from Nothing.
                    Dispose__Instance__(m_ViewAlarm)
                End Set
            End Property

            ''' <summary>
            ''' Closing the ViewChannel window does not reset this field. Until the property is set
            ''' to Nothing, later reads return the closed window.
            ''' </summary>
            Public m_ViewChannel As ViewChannel

            ''' <summary>
            ''' If the ViewChannel constructor throws, the exception reaches the caller of this
            ''' getter and the field stays Nothing, because the assignment never runs. The next read
            ''' tries to construct the window again.
            ''' </summary>
            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewChannel() As ViewChannel
                Get
                    ' T is inferred as ViewChannel from the field's type. ViewChannel must
                    ' therefore derive from Window and have a public parameterless constructor to
                    ' satisfy the New and Window constraints.
                    m_ViewChannel = Create__Instance__(m_ViewChannel)
                    Return m_ViewChannel
                End Get
                Set(ByVal value As ViewChannel)
                    If value Is m_ViewChannel Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewChannel)
                End Set
            End Property

            ''' <summary>
            ''' ViewChannels and ViewChannel are distinct types with distinct fields. Each keeps its
            ''' own single instance, and creating one neither returns nor replaces the other.
            ''' </summary>
            Public m_ViewChannels As ViewChannels

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewChannels() As ViewChannels
                Get
                    ' Reading ViewChannels from inside the ViewChannel constructor is allowed. The
                    ' guard table then holds only ViewChannel, so ViewChannels is added, built,
                    ' removed again, and returned normally.
                    m_ViewChannels = Create__Instance__(m_ViewChannels)
                    Return m_ViewChannels
                End Get
                Set(ByVal value As ViewChannels)
                    If value Is m_ViewChannels Then Return
                    ' The throw comes before Dispose__Instance__, so a rejected assignment leaves
                    ' m_ViewChannels holding its current window.
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewChannels)
                End Set
            End Property

            Public m_ViewChart As ViewChart

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewChart() As ViewChart
                Get
                    ' Once m_ViewChart holds a window, Create__Instance__ returns it at once
                    ' without touching the per-thread table. The re-entry guard therefore only
                    ' does work on the read that creates the window.
                    m_ViewChart = Create__Instance__(m_ViewChart)
                    Return m_ViewChart
                End Get
                Set(ByVal value As ViewChart)
                    If value Is m_ViewChart Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewChart)
                End Set
            End Property

            Public m_ViewChartBoard As ViewChartBoard

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewChartBoard() As ViewChartBoard
                Get
                    ' Trace: if the ViewChartBoard constructor reads My.Windows.ViewChart, the
                    ' table holds {ViewChartBoard}. ViewChart is then added, built, removed and
                    ' stored in m_ViewChart, and control returns to the ViewChartBoard constructor
                    ' with the table back to {ViewChartBoard}.
                    m_ViewChartBoard = Create__Instance__(m_ViewChartBoard)
                    Return m_ViewChartBoard
                End Get
                Set(ByVal value As ViewChartBoard)
                    If value Is m_ViewChartBoard Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    ' After this clears the field, the next read of ViewChartBoard constructs a
                    ' new window. Code that still holds the old reference keeps using that old
                    ' object.
                    Dispose__Instance__(m_ViewChartBoard)
                End Set
            End Property

            Public m_ViewCharts As ViewCharts

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewCharts() As ViewCharts
                Get
                    ' The getter writes the field on every read, even when it already holds a
                    ' window. In that case the write stores the same reference back and changes
                    ' nothing.
                    m_ViewCharts = Create__Instance__(m_ViewCharts)
                    Return m_ViewCharts
                End Get
                Set(ByVal value As ViewCharts)
                    If value Is m_ViewCharts Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewCharts)
                End Set
            End Property

            Public m_ViewCommand As ViewCommand

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewCommand() As ViewCommand
                Get
                    ' To reach the UI thread's ViewCommand from another thread, read My.Windows on
                    ' the UI thread, for example through that window's Dispatcher. Reading the
                    ' property on the other thread builds a separate instance.
                    m_ViewCommand = Create__Instance__(m_ViewCommand)
                    Return m_ViewCommand
                End Get
                Set(ByVal value As ViewCommand)
                    If value Is m_ViewCommand Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewCommand)
                End Set
            End Property

            Public m_ViewCompare As ViewCompare

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewCompare() As ViewCompare
                Get
                    ' A failed construction leaves nothing behind, because the Finally in
                    ' Create__Instance__ removes ViewCompare from the guard table. A later retry
                    ' is then not mistaken for re-entry.
                    m_ViewCompare = Create__Instance__(m_ViewCompare)
                    Return m_ViewCompare
                End Get
                Set(ByVal value As ViewCompare)
                    If value Is m_ViewCompare Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewCompare)
                End Set
            End Property

            ''' <summary>
            ''' Assigning this public field directly, for example with a New ViewCulture(), installs
            ''' a window that later reads of ViewCulture return. The getter only builds a window
            ''' when the field is Nothing.
            ''' </summary>
            Public m_ViewCulture As ViewCulture

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewCulture() As ViewCulture
                Get
                    m_ViewCulture = Create__Instance__(m_ViewCulture)
                    Return m_ViewCulture
                End Get
                Set(ByVal value As ViewCulture)
                    If value Is m_ViewCulture Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    ' This only drops the reference and does not call Close on the window. Close
                    ' the window first if it should also disappear from the screen.
                    Dispose__Instance__(m_ViewCulture)
                End Set
            End Property

            Public m_ViewDevice As ViewDevice

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewDevice() As ViewDevice
                Get
                    ' Only the first read on a thread pays for the ViewDevice constructor. Reads
                    ' after that are a Nothing check and a field write.
                    m_ViewDevice = Create__Instance__(m_ViewDevice)
                    Return m_ViewDevice
                End Get
                Set(ByVal value As ViewDevice)
                    If value Is m_ViewDevice Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewDevice)
                End Set
            End Property

            Public m_ViewDevices As ViewDevices

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewDevices() As ViewDevices
                Get
                    m_ViewDevices = Create__Instance__(m_ViewDevices)
                    Return m_ViewDevices
                End Get
                Set(ByVal value As ViewDevices)
                    If value Is m_ViewDevices Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewDevices)
                End Set
            End Property

            Public m_ViewDriver As ViewDriver

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewDriver() As ViewDriver
                Get
                    ' A ViewDriver reference obtained on one thread belongs to that thread. WPF
                    ' throws InvalidOperationException when the window is touched from another
                    ' thread, so pass the work to its Dispatcher instead.
                    m_ViewDriver = Create__Instance__(m_ViewDriver)
                    Return m_ViewDriver
                End Get
                Set(ByVal value As ViewDriver)
                    If value Is m_ViewDriver Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewDriver)
                End Set
            End Property

            Public m_ViewEvent As ViewEvent

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewEvent() As ViewEvent
                Get
                    m_ViewEvent = Create__Instance__(m_ViewEvent)
                    Return m_ViewEvent
                End Get
                Set(ByVal value As ViewEvent)
                    If value Is m_ViewEvent Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    ' After a reset, the getter's next call passes Nothing to Create__Instance__,
                    ' which is the same path as the very first read.
                    Dispose__Instance__(m_ViewEvent)
                End Set
            End Property

            ''' <summary>
            ''' Reading m_ViewHome directly tests whether a ViewHome exists without creating one.
            ''' Reading the ViewHome property would build it.
            ''' </summary>
            Public m_ViewHome As ViewHome

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewHome() As ViewHome
                Get
                    m_ViewHome = Create__Instance__(m_ViewHome)
                    Return m_ViewHome
                End Get
                Set(ByVal value As ViewHome)
                    If value Is m_ViewHome Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewHome)
                End Set
            End Property

            Public m_ViewLanguageSelector As ViewLanguageSelector

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewLanguageSelector() As ViewLanguageSelector
                Get
                    m_ViewLanguageSelector = Create__Instance__(m_ViewLanguageSelector)
                    Return m_ViewLanguageSelector
                End Get
                Set(ByVal value As ViewLanguageSelector)
                    If value Is m_ViewLanguageSelector Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewLanguageSelector)
                End Set
            End Property

            Public m_ViewLog As ViewLog

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewLog() As ViewLog
                Get
                    ' This getter touches only m_ViewLog and the guard table, not s_Log. Reading
                    ' ViewLog creates no Log object here.
                    m_ViewLog = Create__Instance__(m_ViewLog)
                    Return m_ViewLog
                End Get
                Set(ByVal value As ViewLog)
                    If value Is m_ViewLog Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewLog)
                End Set
            End Property

            Public m_ViewLogConfiguration As ViewLogConfiguration

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewLogConfiguration() As ViewLogConfiguration
                Get
                    m_ViewLogConfiguration = Create__Instance__(m_ViewLogConfiguration)
                    Return m_ViewLogConfiguration
                End Get
                Set(ByVal value As ViewLogConfiguration)
                    If value Is m_ViewLogConfiguration Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewLogConfiguration)
                End Set
            End Property

            Public m_ViewMessageBox As ViewMessageBox

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewMessageBox() As ViewMessageBox
                Get
                    ' Because one instance is kept, repeated reads give the same ViewMessageBox.
                    ' To get a fresh one each time, set the property to Nothing between uses or
                    ' construct one with New.
                    m_ViewMessageBox = Create__Instance__(m_ViewMessageBox)
                    Return m_ViewMessageBox
                End Get
                Set(ByVal value As ViewMessageBox)
                    If value Is m_ViewMessageBox Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewMessageBox)
                End Set
            End Property

            Public m_ViewPage As ViewPage

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewPage() As ViewPage
                Get
                    m_ViewPage = Create__Instance__(m_ViewPage)
                    Return m_ViewPage
                End Get
                Set(ByVal value As ViewPage)
                    If value Is m_ViewPage Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewPage)
                End Set
            End Property

            Public m_ViewParameter As ViewParameter

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewParameter() As ViewParameter
                Get
                    m_ViewParameter = Create__Instance__(m_ViewParameter)
                    Return m_ViewParameter
                End Get
                Set(ByVal value As ViewParameter)
                    If value Is m_ViewParameter Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewParameter)
                End Set
            End Property

            Public m_ViewProject As ViewProject

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewProject() As ViewProject
                Get
                    m_ViewProject = Create__Instance__(m_ViewProject)
                    Return m_ViewProject
                End Get
                Set(ByVal value As ViewProject)
                    If value Is m_ViewProject Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    ' Resetting ViewProject affects only this thread's MyWindows. A ViewProject
                    ' held by another thread's MyWindows keeps its field.
                    Dispose__Instance__(m_ViewProject)
                End Set
            End Property

            Public m_ViewTrend As ViewTrend

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewTrend() As ViewTrend
                Get
                    m_ViewTrend = Create__Instance__(m_ViewTrend)
                    Return m_ViewTrend
                End Get
                Set(ByVal value As ViewTrend)
                    If value Is m_ViewTrend Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewTrend)
                End Set
            End Property

            Public m_ViewUser As ViewUser

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewUser() As ViewUser
                Get
                    ' This getter reads only m_ViewUser, not s_User, so the window type ViewUser
                    ' and the My.User object are held apart.
                    m_ViewUser = Create__Instance__(m_ViewUser)
                    Return m_ViewUser
                End Get
                Set(ByVal value As ViewUser)
                    If value Is m_ViewUser Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewUser)
                End Set
            End Property

            Public m_ViewUserPassword As ViewUserPassword

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewUserPassword() As ViewUserPassword
                Get
                    m_ViewUserPassword = Create__Instance__(m_ViewUserPassword)
                    Return m_ViewUserPassword
                End Get
                Set(ByVal value As ViewUserPassword)
                    If value Is m_ViewUserPassword Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewUserPassword)
                End Set
            End Property

            Public m_ViewWaveform As ViewWaveform

            <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
            Public Property ViewWaveform() As ViewWaveform
                Get
                    ' ViewWaveform follows the same create-on-read and reset-to-Nothing rules as
                    ' every window property above.
                    m_ViewWaveform = Create__Instance__(m_ViewWaveform)
                    Return m_ViewWaveform
                End Get
                Set(ByVal value As ViewWaveform)
                    If value Is m_ViewWaveform Then Return
                    If value IsNot Nothing Then Throw New Global.System.ArgumentException("Property can only be set to Nothing")
                    Dispose__Instance__(m_ViewWaveform)
                End Set
            End Property

            ''' <summary>
            ''' There is one table per thread, and each thread creates its own lazily below because
            ''' a ThreadStatic field gets no per-thread initializer. It records the window types
            ''' whose construction has started on this thread.
            ''' </summary>
            <Global.System.ThreadStatic()> _
            Private Shared s_WindowBeingCreated As Hashtable

            ''' <summary>
            ''' Create__Instance__ returns Instance unchanged when it is set, and otherwise builds a
            ''' new T while T is recorded in this thread's table. It is Shared and uses only the
            ''' ThreadStatic table, so it never reads a MyWindows field itself; the calling getter
            ''' stores what it returns.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerHidden()> _
            Private Shared Function Create__Instance__(Of T As {New, Global.System.Windows.Window})(ByVal Instance As T) As T
                ' Only the Nothing case needs the guard. An existing window skips straight to the
                ' final Return without touching the table.
                If Instance Is Nothing Then
                    ' The table is Nothing until the first creation on this thread. Testing it
                    ' first keeps ContainsKey from being called on Nothing.
                    If s_WindowBeingCreated IsNot Nothing Then
                        ' A constructor of T that reads its own My.Windows property would still
                        ' find the backing field Nothing and recurse without end. Finding T here
                        ' turns that into an InvalidOperationException instead.
                        If s_WindowBeingCreated.ContainsKey(GetType(T)) Then
                            ' This exception escapes the inner getter and the constructor that
                            ' made the re-entrant read. It then passes out of the outer call,
                            ' whose Finally removes T so the table is left empty of it.
                            Throw New InvalidOperationException("The window cannot be accessed via My.Windows from the Window constructor.")
                        End If
                    Else
                        ' This is reached once per thread, on the first window created there.
                        s_WindowBeingCreated = New Hashtable()
                    End If
                    ' The type is recorded before the constructor runs. That order is what lets
                    ' the check above catch a re-entry coming from inside that constructor.
                    s_WindowBeingCreated.Add(GetType(T), Nothing)
                    ' The Try covers construction only, so the Finally runs whether New T()
                    ' returns or throws.
                    Try
                        ' The new window is returned rather than stored here. The calling property
                        ' assigns it to its own backing field.
                        Return New T()
                    Finally
                        ' Without this removal, a constructor that threw would leave T recorded.
                        ' Every later read of that property on this thread would then hit the
                        ' InvalidOperationException above instead of retrying.
                        s_WindowBeingCreated.Remove(GetType(T))
                    End Try
                End If
                ' Execution reaches this only when Instance was already a window.
                Return Instance
            End Function

            ''' <summary>
            ''' Dispose__Instance__ sets the caller's variable to Nothing through ByRef and calls
            ''' nothing on the window. It needs only the Window constraint, because it never
            ''' constructs a T.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerHidden()> _
            Private Sub Dispose__Instance__(Of T As Global.System.Windows.Window)(ByRef instance As T)
                instance = Nothing
            End Sub

            ''' <summary>
            ''' ThreadSafeObjectProvider uses this public parameterless constructor to build one
            ''' MyWindows per thread. EditorBrowsable Never keeps it out of IntelliSense.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerHidden()> _
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public Sub New()
                ' MyWindows holds no state beyond the window fields, which all start as Nothing.
                MyBase.New()
            End Sub

            ''' <summary>
            ''' These overrides only forward to the base class. They exist so that EditorBrowsable
            ''' Never can hide them from IntelliSense on My.Windows.
            ''' </summary>
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public Overrides Function Equals(ByVal o As Object) As Boolean
                ' Equality stays reference equality, and two MyWindows objects from different
                ' threads are never equal.
                Return MyBase.Equals(o)
            End Function
            ''' <summary>
            ''' The hash follows the same reference identity that Equals uses, so the two stay
            ''' consistent.
            ''' </summary>
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public Overrides Function GetHashCode() As Integer
                Return MyBase.GetHashCode
            End Function
            ''' <summary>
            ''' Overloads hides Object.GetType only for calls made through a MyWindows-typed
            ''' reference. Both versions yield MyWindows, since the class is NotInheritable.
            ''' </summary>
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Friend Overloads Function [GetType]() As Global.System.Type
                ' This is the same type for every thread's instance.
                Return GetType(MyWindows)
            End Function
            ''' <summary>
            ''' The base Object text is the type's full name, so no window state shows up when a
            ''' MyWindows is printed or inspected as a string.
            ''' </summary>
            <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
            Public Overrides Function ToString() As String
                Return MyBase.ToString
            End Function

        End Class
    End Module
End Namespace

#End If
