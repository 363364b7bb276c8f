' Runs the WPF application's startup and shutdown and holds the one shared InteractionLayer that
' the rest of the program reads through the InteractionLayer property. Startup skips the
' single-instance check when launched with /Restart, sets up log4net, and on the first run
' rewrites database and tool paths in the config file. It then loads the user's culture, builds
' the InteractionLayer, fills it with culture-dependent data and the keyboard code page, opens the
' home window and starts the channel class. Exit stops the channel class and closes the other
' windows.
Imports System.Windows
Imports Common
Imports log4net
Imports log4net.Config
Imports System.IO
Imports System.Xml
Imports System.Configuration
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Runtime.InteropServices


Public Class Application
  Inherits System.Windows.Application

  ''' <summary>
  ''' One logger for the whole class, named after the declaring type, so every startup and exit
  ''' message shares a single logger name.
  ''' </summary>
  Private Shared _log As ILog = LogManager.GetLogger(MethodInfo.GetCurrentMethod().DeclaringType)
  ''' <summary>
  ''' Set only by the startup handler, and only after the config and culture steps succeed; before
  ''' that it is Nothing.
  ''' </summary>
  Private Shared _interactionLayer As InteractionLayer

  Public Shared ReadOnly Property InteractionLayer As InteractionLayer
    Get
      Return _interactionLayer
    End Get
  End Property

#Region "Methods"

  ''' <summary>
  ''' Win32 call used only to bring an already running instance's main window forward.
  ''' </summary>
  <DllImport("user32.dll")>
  Private Shared Function ShowWindow(hWnd As IntPtr, nCmdShow As Integer) As Boolean
  End Function

  Private Sub Application_Startup(sender As Object, e As StartupEventArgs)
    Dim currentCulture As String = "en"
    Dim fileDictionary As String = String.Empty
    Dim resourceDictionaryFile As Uri = Nothing
    Dim infrastructureDirectory As String
    Dim configFilename As String = Nothing
    ' Stays True unless a /Restart argument is present. Only then is the duplicate-instance test
    ' bypassed, so a relaunch can start while the old process is still exiting.
    Dim check As Boolean = True
    Dim xmlDoc As XmlDocument = Nothing
    Dim node As XmlNode
    Dim isFirstRun As Boolean = False
    Dim modifiedInfrastructureDirectory As String = String.Empty
    Dim modifiedDbFilename As String = String.Empty
    Dim modifiedBackupDatabaseFilename As String = String.Empty
    Dim modifiedBackupCustomFilename As String = String.Empty


    Try
      For index As Integer = 0 To e.Args.Length - 1
        ' read all startup arguments for check variables assignament
        If e.Args(index) = "/Restart" Then
          check = False
        End If
      Next

      If check Then    'check variables assignament, effective start application only if not restart after change PalcType
        ' IsAppAlreadyRunning has already requested shutdown when it returns True, so this only
        ' leaves the handler.
        If IsAppAlreadyRunning() Then
          Return
        End If
      End If

      ' Init Log4Net
      XmlConfigurator.Configure()
      _log.Info(String.Format("{0} *************** {1} ***************", Utility.whoIAm(MethodInfo.GetCurrentMethod()), Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString))

      ' Despite its name, this variable holds the path of the first-run marker file. Deleting it
      ' before any rewrite means the first-run branch runs at most once, even if a later step
      ' throws.
      infrastructureDirectory = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "firstrun.txt")
      If File.Exists(infrastructureDirectory) Then
        _log.Info("First run...")
        System.IO.File.Delete(infrastructureDirectory)
        isFirstRun = True

        modifiedInfrastructureDirectory = "Xpress"
        configFilename = String.Format("{0}Xpress.exe.config", AppDomain.CurrentDomain.BaseDirectory)
        If Not File.Exists(configFilename) Then
          ' Falls back to SWX only when no Xpress config file exists, and nothing checks that the
          ' SWX one exists either.
          modifiedInfrastructureDirectory = "SWX"
          configFilename = String.Format("{0}SWX.exe.config", AppDomain.CurrentDomain.BaseDirectory)
        End If

        ' With a base directory of "<base>\" and Xpress chosen, this gives "<base>\Xpress.sqlite",
        ' "<base>\Repository\Custom\Xpress.sqlite" and
        ' "<base>\Repository\Custom\Custom_Xpress.sqlite".
        modifiedDbFilename = String.Format("{0}{1}.sqlite", AppDomain.CurrentDomain.BaseDirectory, modifiedInfrastructureDirectory)
        modifiedBackupDatabaseFilename = String.Format("{0}Repository\Custom\{1}.sqlite", AppDomain.CurrentDomain.BaseDirectory, modifiedInfrastructureDirectory)
        modifiedBackupCustomFilename = String.Format("{0}Repository\Custom\Custom_{1}.sqlite", AppDomain.CurrentDomain.BaseDirectory, modifiedInfrastructureDirectory)
        ' A backup database shipped in Repository\Custom replaces the live database, then is
        ' renamed with a Custom_ prefix so it is not applied again.
        If IO.File.Exists(modifiedBackupDatabaseFilename) Then
          IO.File.Copy(modifiedBackupDatabaseFilename, modifiedDbFilename, True)

          ' File.Move throws when the target exists, so an older Custom_ copy is removed first.
          If IO.File.Exists(modifiedBackupCustomFilename) Then
            IO.File.Delete(modifiedBackupCustomFilename)
          End If

          IO.File.Move(modifiedBackupDatabaseFilename, modifiedBackupCustomFilename)
        End If


        ' Application is running for the first time.
        ' setting database and xpress path in config file

        xmlDoc = New XmlDocument()
        xmlDoc.Load(configFilename)

        ' Both the Xpress and the QuavaTo connection strings point at the same rewritten database
        ' file.
        node = xmlDoc.SelectSingleNode("//connectionStrings/add[@name='Xpress.MySettings.QuavaToConnectionString']")
        node.Attributes("connectionString").Value = String.Format("data source=""{0}""", modifiedDbFilename)

        node = xmlDoc.SelectSingleNode("//connectionStrings/add[@name='QuavaTo.MySettings.QuavaToConnectionString']")
        node.Attributes("connectionString").Value = String.Format("data source=""{0}""", modifiedDbFilename)

        node = xmlDoc.SelectSingleNode("//connectionStrings/add[@name='QuavaTo.MySettings.QuavaToDriverConnectionString']")
        node.Attributes("connectionString").Value = String.Format("data source=""{0}Repository\Download\device.db""", AppDomain.CurrentDomain.BaseDirectory)

        node = xmlDoc.SelectSingleNode("//appSettings/add[@key='flashLoaderPath']")
        node.Attributes("value").Value = String.Format("{0}Repository\FlashLoader\FlashLoader.exe", AppDomain.CurrentDomain.BaseDirectory)

        node = xmlDoc.SelectSingleNode("//appSettings/add[@key='PLCPath']")
        node.Attributes("value").Value = String.Format("{0}Repository\PLC\PLC.exe", AppDomain.CurrentDomain.BaseDirectory)

        xmlDoc.Save(configFilename)
        ' Drops the cached connectionStrings section so later reads in this process see the new
        ' database path.
        ConfigurationManager.RefreshSection("connectionStrings")

      End If

      ' Loads server user language
      currentCulture = Model.selectUtenteCultura()

      ' Instance of the main class
      _interactionLayer = New InteractionLayer

      ' Kept in its own Try so a failed code-page lookup is logged without aborting startup.
      Try
        Dim hkl As IntPtr = Utility.GetKeyboardLayout(0)
        Dim lid As Integer = Utility.LOWORD(hkl)
        Dim locale = Utility.MAKELCID(lid, 0)

        ' Get the Windows code page from an id
        Dim cp As UInteger = 0
        ' The value is written straight into cp, whose size is given as Marshal.SizeOf(cp), which
        ' is 4 bytes for a UInteger.
        Utility.GetLocaleInfo(locale, &H20001004, cp, Marshal.SizeOf(cp))
        _interactionLayer.LangCodePage = cp

      Catch ex As Exception
        ' If an error occurs, the default code page (1252 WE) is kept
        _log.Error(String.Format("{0} Error while trying to get current language input Codepage, Default codepage (1252 WE) will be used: {1}", Utility.whoIAm(MethodInfo.GetCurrentMethod()), ex.ToString))
      End Try


      ' All lookups use the culture read above, and they are loaded before the title, mode and
      ' first window are set.
      _interactionLayer.Resources = Model.selectDizionario2(currentCulture)
      _interactionLayer.MeasureEnumerator = Model.selectMisuraEnumeratore(currentCulture)
      _interactionLayer.ParameterEnumerator = Model.selectParametroEnumeratore(currentCulture)
      _interactionLayer.ParameterCkbEnumerator = Model.selectMenuParametroCkb(currentCulture)
      _interactionLayer.Colors = Model.selectColors()
      _interactionLayer.Settings = Model.selectImpostazioni()


      ' Sets title of the application
      _interactionLayer.setApplicationTitle()

      _interactionLayer.setLastDeviceAndChannel()

      'Set application mode with default open mode
      _interactionLayer.setSwMode()

      fileDictionary = String.Format("{0}Repository\Custom\Dictionary.xaml", AppDomain.CurrentDomain.BaseDirectory)
      If File.Exists(fileDictionary) Then
        ' The siteoforigin URI resolves against the launch folder, the same file just checked. The
        ' format argument is not used in the string.
        resourceDictionaryFile = New Uri(String.Format("pack://siteoforigin:,,,/Repository/Custom/Dictionary.xaml", AppDomain.CurrentDomain.BaseDirectory), UriKind.RelativeOrAbsolute)
        Current.Resources.Source = resourceDictionaryFile
      End If

      ' Sets the current window of the application
      _interactionLayer.openWindow(GetType(ViewHome))

      ' The external setup runs only on the first run and only after the home window is open. A
      ' failure to launch it is logged and startup goes on.
      If isFirstRun Then
        Try
          Dim exename As String = String.Format("{0}Repository\Setup\{1}", AppDomain.CurrentDomain.BaseDirectory, Constants.ExternalSetupFilename)
          Dim psi As New ProcessStartInfo(exename)
          System.Diagnostics.Process.Start(psi)

        Catch ex As Exception
          _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodInfo.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
      End If

      ' Started last, after the home window exists; Application_Exit stops it.
      _interactionLayer.startChannelClass()

    Catch ex As Exception
      ' Any failure is logged and the application is shut down.
      _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodInfo.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
      ' Shutdown raises Exit, so Application_Exit still runs; its own Try logs any error there,
      ' including when the layer was never created.
      Current.Shutdown()
    End Try
  End Sub

  Private Sub Application_Exit(sender As Object, e As ExitEventArgs) Handles Me.Exit
    Try
      _log.Info(String.Format("{0} Exiting the application...", Utility.whoIAm(MethodInfo.GetCurrentMethod)))
      _interactionLayer.stopChannelClass()
      _interactionLayer.closeOthersWindows(Nothing)

    Catch ex As Exception
      _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodInfo.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
    End Try
  End Sub

  Private Shared Function IsAppAlreadyRunning() As Boolean
    Dim process1 As Process = Process.GetCurrentProcess
    ' Any other process with exactly the same name counts, compared ordinally and
    ' case-sensitively; only the first match is used.
    Dim other As Process = (From proc In Process.GetProcesses()
                            Where (proc.Id <> process1.Id) AndAlso proc.ProcessName.Equals(process1.ProcessName, StringComparison.Ordinal)
                            Select proc).FirstOrDefault

    If (Not (other) Is Nothing) Then
      MessageBox.Show("Another instance of application is already running.", "Application already running", MessageBoxButton.OK, MessageBoxImage.Exclamation)
      ' Shutdown is requested before the other window is shown. The ShowWindow call is wrapped so
      ' that any error from it is ignored.
      Application.Current.Shutdown()
      Try
        ShowWindow(other.MainWindowHandle, 3)
      Catch ex As Exception

      End Try
      ' Returning True makes the startup handler stop before logging or loading anything.
      Return True
    End If
    Return False
  End Function

#End Region

End Class
