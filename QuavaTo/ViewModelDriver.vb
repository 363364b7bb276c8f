' Refreshes the local driver data from a zip package that is either downloaded from a fixed URL
' with a WebClient or copied from a file the user picks. Both paths end by starting the same
' BackgroundWorker. Its DoWork handler extracts the zip into the download folder and copies the
' extracted files into the image folder. It then rewrites sixteen local tables from matching
' source adapters, each in its own transaction, and fills blank culture columns from the English
' column. All three buttons are disabled when an operation starts and enabled again when it fails
' or when RunWorkerCompleted reports the outcome held in the shared _success flag.
' ProgressPercentage is fed first by the WebClient and then by the worker.
Imports System.ComponentModel
Imports System.Data.SQLite
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports Common
Imports System.Windows
Imports Ionic.Zip
Imports Microsoft.Win32

''' <summary>
''' The three commands always answer True to CanExecute. Whether a button can be pressed is instead
''' controlled by the bound Button*Enabled properties. Every operation path in this class clears
''' them together at its start and sets them together again on failure or completion, so the three
''' hold the same value whenever this class is the only writer.
''' </summary>
Public Class ViewModelDriver
    Inherits BaseViewModel

#Region "Properties"

    ''' <summary>
    ''' This one worker serves both the download path and the import path. Its DoWork,
    ''' ProgressChanged and RunWorkerCompleted handlers are attached through WithEvents and Handles.
    ''' Calling RunWorkerAsync while it is still busy throws InvalidOperationException.
    ''' </summary>
    Private WithEvents _backgroundWorker As BackgroundWorker = Nothing
    ''' <summary>
    ''' Stays Nothing until the first download. Each download assigns a new WebClient here, and
    ''' because the field is WithEvents, the assignment moves the Handles-bound
    ''' DownloadFileCompleted and DownloadProgressChanged handlers onto the new instance.
    ''' </summary>
    Private WithEvents _webClient As WebClient = Nothing

    ''' <summary>
    ''' Holds 0 to 100. During a download the WebClient handler writes it. During an import the
    ''' worker resets it to 0 at each table step, so the bar shows progress within the current step
    ''' rather than across the whole import.
    ''' </summary>
    Private _progressPercentage As Integer = 0
    ''' <summary>
    ''' During an import this text carries a step counter such as "n/17" appended to a resource
    ''' text, so it is the only overall progress indicator the user sees.
    ''' </summary>
    Private _statusDescription As String = String.Empty
    ''' <summary>
    ''' All three flags start True so the window opens with every button usable.
    ''' </summary>
    Private _buttonDownloadEnabled As Boolean = True
    Private _buttonImportEnabled As Boolean = True
    Private _buttonCancelEnabled As Boolean = True

    ''' <summary>
    ''' Points at Repository\Download under the application base directory. It holds the zip and,
    ''' after extraction, its contents. Both operations delete its top-level files before a new zip
    ''' arrives, and GetFiles queries the disk afresh on every call.
    ''' </summary>
    Private _downloadDirectoryInfo As DirectoryInfo
    ''' <summary>
    ''' A fixed path that plays three roles: it is the download target, the destination of the
    ''' user's file copy, and the archive that DoWork opens. DoWork's image copy skips it by its
    ''' exact file name "driver.zip".
    ''' </summary>
    Private _zipFileName As String
    ''' <summary>
    ''' Destination folder for every extracted top-level file other than the database and the zip.
    ''' It is created on demand inside DoWork.
    ''' </summary>
    Private _imageFolder As String
    ''' <summary>
    ''' Each operation sets this to False at its start, and only the last statement of the DoWork
    ''' Try sets it to True. RunWorkerCompleted reads it to choose the success or failure message.
    ''' DoWork catches all of its own exceptions, so this flag, not e.Error, carries the outcome.
    ''' </summary>
    Private _success As Boolean

    ''' <summary>
    ''' These are assigned in the constructor's Try. If an earlier statement there throws, the
    ''' fields stay Nothing and the matching read-only properties return Nothing to the bindings.
    ''' </summary>
    Private _downloadOk As DelegateCommand
    Private _importOk As DelegateCommand
    Private _downloadCancel As DelegateCommand

    Public Property ProgressPercentage As Integer
        Get
            Return _progressPercentage
        End Get
        Set(value As Integer)
            _progressPercentage = value
            ' The property name is passed as a string literal. If the property is renamed without
            ' updating this string, bindings stop receiving updates and no error is reported.
            RaisePropertyChanged("ProgressPercentage")
        End Set
    End Property

    ''' <summary>
    ''' DoWork also assigns this property, and DoWork runs on a thread-pool thread, so the change
    ''' notification can be raised off the UI thread.
    ''' </summary>
    Public Property StatusDescription As String
        Get
            Return _statusDescription
        End Get
        Set(value As String)
            _statusDescription = value
            RaisePropertyChanged("StatusDescription")
        End Set
    End Property

    Public Property ButtonDownloadEnabled As Boolean
        Get
            Return _buttonDownloadEnabled
        End Get
        Set(value As Boolean)
            _buttonDownloadEnabled = value
            RaisePropertyChanged("ButtonDownloadEnabled")
        End Set
    End Property

    Public Property ButtonImportEnabled As Boolean
        Get
            Return _buttonImportEnabled
        End Get
        Set(value As Boolean)
            _buttonImportEnabled = value
            RaisePropertyChanged("ButtonImportEnabled")
        End Set
    End Property

    Public Property ButtonCancelEnabled As Boolean
        Get
            Return _buttonCancelEnabled
        End Get
        Set(value As Boolean)
            _buttonCancelEnabled = value
            RaisePropertyChanged("ButtonCancelEnabled")
        End Set
    End Property

    ''' <summary>
    ''' The download button is shown only when a specific .config file exists next to the
    ''' executable. The check runs on every read, and nothing in this class raises PropertyChanged
    ''' for this property, so a binding sees a file that appears later only when the binding reads
    ''' the value again.
    ''' </summary>
    Public ReadOnly Property ButtonDownloadVisibility As Visibility
        Get
            Dim connectionString As String = Nothing
            ' Despite the variable's name, this is a file path, not a connection string. It is
            ' formed by plain concatenation, which relies on BaseDirectory ending in a directory
            ' separator.
            connectionString = $"{AppDomain.CurrentDomain.BaseDirectory}Xpress.exe.config"
            If (File.Exists(connectionString) = False) Then
                Return Visibility.Collapsed
            Else
                Return Visibility.Visible
            End If
        End Get
    End Property

    Public ReadOnly Property DownloadOk As DelegateCommand
        Get
            Return _downloadOk
        End Get
    End Property

    Public ReadOnly Property ImportOk As DelegateCommand
        Get
            Return _importOk
        End Get
    End Property

    Public ReadOnly Property DownloadCancel As DelegateCommand
        Get
            Return _downloadCancel
        End Get
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' The constructor sets up the worker, the three commands and the three paths that DoWork and
    ''' the Execute methods share. No work starts until a command runs.
    ''' </summary>
    Public Sub New()
        ' The base class receives this type's name and a resource text looked up through the
        ' interaction layer.
        MyBase.New("ViewModelDriver", Application.InteractionLayer.getResource("1067"))
        Try

            Me._backgroundWorker = New BackgroundWorker()
            ' Without this setting, every ReportProgress call in DoWork would throw
            ' InvalidOperationException.
            Me._backgroundWorker.WorkerReportsProgress = True

            Me._downloadOk = New DelegateCommand(AddressOf Me.DownloadOk_Execute, AddressOf Me.DownloadOk_CanExecute)

            Me._importOk = New DelegateCommand(AddressOf Me.ImportOk_Execute, AddressOf Me.ImportOk_CanExecute)

            Me._downloadCancel = New DelegateCommand(AddressOf Me.DownloadCancel_Execute, AddressOf Me.DownloadCancel_CanExecute)

            ' For example, a base directory of C:\App\ gives
            ' C:\App\Repository\Download\driver.zip. Like the other paths here, it assumes the
            ' base directory ends with a separator.
            Me._zipFileName = String.Format("{0}Repository\Download\{1}", AppDomain.CurrentDomain.BaseDirectory, "driver.zip")

            Me._imageFolder = String.Format("{0}Repository\Images", AppDomain.CurrentDomain.BaseDirectory)

            Me._downloadDirectoryInfo = New DirectoryInfo(String.Format("{0}Repository\Download", AppDomain.CurrentDomain.BaseDirectory))

        Catch ex As Exception
            ' A failure here is only logged. The view model is still returned, with whichever
            ' fields were set before the exception.
            Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Always True. Availability is expressed through ButtonDownloadEnabled instead.
    ''' </summary>
    Public Function DownloadOk_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Starts the download path: it resets the outcome and progress, disables the buttons, empties
    ''' the download folder and starts an asynchronous download into _zipFileName. The method
    ''' returns at once. DownloadFileCompleted later either starts the worker or restores the
    ''' buttons.
    ''' </summary>
    Public Sub DownloadOk_Execute()

        Dim f As FileInfo

        Try

            Me._log.Info($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} Start download driver...")

            ' Clears any result left by an earlier run, so RunWorkerCompleted cannot report a
            ' previous success for this attempt.
            Me._success = False

            ' The status text is set before the buttons are disabled, so the user sees the
            ' download message as soon as the command fires.
            StatusDescription = Application.InteractionLayer.getResource("1022")
            ProgressPercentage = 0

            ' The buttons stay disabled across the asynchronous download and, on success, across
            ' the whole import. The only places that enable them again are the Catch below,
            ' DownloadFileCompleted on error, and RunWorkerCompleted.
            ButtonImportEnabled = False
            ButtonDownloadEnabled = False
            ButtonCancelEnabled = False

            ' The folder may not exist on first use. GetFiles below would throw
            ' DirectoryNotFoundException without it.
            If Not Directory.Exists(Me._downloadDirectoryInfo.FullName) Then Directory.CreateDirectory(Me._downloadDirectoryInfo.FullName)

            ' Only top-level files are removed. Subfolders created by earlier extractions remain,
            ' and later extractions overwrite matching files.
            For Each f In Me._downloadDirectoryInfo.GetFiles()

                If File.Exists(f.FullName) Then
                    ' Clearing the attributes first lets File.Delete remove read-only files. Here
                    ' a failed delete is not caught per file: it ends the method in the Catch,
                    ' which enables the buttons again, and no download starts.
                    File.SetAttributes(f.FullName, FileAttributes.Normal)
                    File.Delete(f.FullName)
                End If

            Next

            ' A new client is made for every download. The WithEvents assignment attaches the
            ' completion and progress handlers to this new instance.
            Me._webClient = New Net.WebClient()

            ' The download runs in the background, and completion starts the import. On this
            ' path the buttons are enabled again when the download fails or the import ends.
            Me._webClient.DownloadFileAsync(New Uri(Constants.UrlDriver), Me._zipFileName)

        Catch ex As Exception
            ' This Catch covers only synchronous failures, such as folder access, file deletion or
            ' building the URI. Network errors arrive later in DownloadFileCompleted through
            ' e.Error.
            Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
            ButtonDownloadEnabled = True
            ButtonImportEnabled = True
            ButtonCancelEnabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Always True. Availability is expressed through ButtonImportEnabled instead.
    ''' </summary>
    Public Function ImportOk_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Starts the import from a zip the user picks. It empties the download folder, asks for a
    ''' .zip, and copies the chosen file onto _zipFileName so DoWork reads it exactly as it would a
    ''' downloaded package. It then starts the worker. The outer Try/Finally runs after the inner
    ''' Catch, so the buttons are always reconsidered, whether the dialog was cancelled, the copy
    ''' failed or the worker started.
    ''' </summary>
    Public Sub ImportOk_Execute()

        Dim fileName As String = String.Empty
        Dim d As OpenFileDialog

        Try

            Try

                ' Reset for the same reason as in the download path: RunWorkerCompleted must not
                ' see a previous run's True.
                Me._success = False

                ProgressPercentage = 0

                ' This path disables all three buttons before the dialog opens. When the worker
                ' never starts, the Finally below enables them again.
                ButtonDownloadEnabled = False
                ButtonImportEnabled = False
                ButtonCancelEnabled = False

                ' The folder is created on demand, as in the download path, so GetFiles does not
                ' throw on first use.
                If Not Directory.Exists(Me._downloadDirectoryInfo.FullName) Then Directory.CreateDirectory(Me._downloadDirectoryInfo.FullName)

                ' Unlike the download path, each delete failure is swallowed here, so a locked
                ' leftover file does not block the import.
                For Each f As FileInfo In Me._downloadDirectoryInfo.GetFiles()

                    If File.Exists(f.FullName) Then
                        Try
                            ' Clearing the attributes first lets File.Delete remove read-only
                            ' files.
                            File.SetAttributes(f.FullName, FileAttributes.Normal)
                            File.Delete(f.FullName)
                        Catch ex As Exception

                        End Try

                    End If

                Next

                ' This is the Win32 dialog from Microsoft.Win32. The filter lists only .zip files,
                ' and the dialog opens in the folder remembered from the last import.
                d = New OpenFileDialog()
                With d
                    .InitialDirectory = UserDefaultSaveFolder
                    .DefaultExt = ".zip"
                    .Filter = "Driver file (*.zip)|*.zip"
                End With

                ' ShowDialog returns a nullable Boolean. GetValueOrDefault turns Cancel, or no
                ' result, into False, so nothing is copied, the worker never starts, and the
                ' Finally enables the buttons again.
                If d.ShowDialog().GetValueOrDefault() Then

                    ' The chosen file's folder is stored back, so the next import dialog opens
                    ' there.
                    UserDefaultSaveFolder = Path.GetDirectoryName(d.FileName)

                    ' fileName keeps the full path of the picked zip, which is copied onto
                    ' _zipFileName below.
                    fileName = d.FileName

                    ' If the picked file no longer exists, the method falls through to the Finally
                    ' without importing and without any message.
                    If File.Exists(fileName) Then
                        ' The delete is needed even though the folder was emptied above, because a
                        ' swallowed delete failure could have left the file there. File.Copy
                        ' without the overwrite flag throws IOException when the destination
                        ' exists.
                        If File.Exists(Me._zipFileName) Then File.Delete(Me._zipFileName)

                        File.Copy(fileName, Me._zipFileName)

                        ' Called on the UI thread, so the worker's ProgressChanged and
                        ' RunWorkerCompleted events are raised back on that thread. The method
                        ' returns before the import runs.
                        Me._backgroundWorker.RunWorkerAsync()

                    End If

                End If

            Catch ex As Exception

                ' A failure here, including a busy worker, is logged. The Finally then decides
                ' whether the buttons come back based on IsBusy.
                Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
            End Try
        Finally
            ' RunWorkerAsync returns at once, so the import may still be in progress here; the
            ' buttons then stay disabled until RunWorkerCompleted. Starting another import while
            ' the worker is busy throws
            ' InvalidOperationException, which the inner Catch logs.
            If Not Me._backgroundWorker.IsBusy Then
                ButtonDownloadEnabled = True
                ButtonImportEnabled = True
                ButtonCancelEnabled = True
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Always True. Availability is expressed through ButtonCancelEnabled, which is False while a
    ''' download or import runs.
    ''' </summary>
    Public Function DownloadCancel_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Only closes the driver window through the interaction layer. It does not touch the WebClient
    ''' or the worker.
    ''' </summary>
    Public Sub DownloadCancel_Execute()

        Try
            Application.InteractionLayer.closeWindows(GetType(ViewDriver))
        Catch ex As Exception
            Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Runs on a thread-pool thread and does the whole import in a fixed order. It extracts the
    ''' zip, copies the extracted files to the image folder, rewrites sixteen tables one after
    ''' another (each with its own connection and transaction), fills empty culture columns, saves
    ''' today's date, and finally sets _success. Any exception that escapes a step lands in the
    ''' outer Catch, which records failure. Steps committed before the failure keep their new data,
    ''' and later steps keep their old data. The Finally releases every adapter and table that was
    ''' created.
    ''' </summary>
    Private Sub _backgroundWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _backgroundWorker.DoWork

        ' Each of the sixteen tables uses three locals: a source adapter from
        ' DataSetDriverTableAdapters, the data table it returns, and the target adapter from
        ' DataSetTableAdapters. They are declared at method scope and start as Nothing, so the
        ' Finally can release whichever ones were actually created before a failure.
        Dim adp_DRVEXPR_Comando As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Comando_TableAdapter = Nothing
        Dim dt_DRVEXPR_Comando As DataSetDriver.DRVEXPR_ComandoDataTable = Nothing
        Dim taComando As DataSetTableAdapters.Comando_TableAdapter = Nothing

        Dim adp_DRVEXPR_Dizionario2 As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Dizionario2_TableAdapter = Nothing
        Dim dt_DRVEXPR_Dizionario2 As DataSetDriver.DRVEXPR_Dizionario2DataTable = Nothing
        Dim taDizionario2 As DataSetTableAdapters.Dizionario2_TableAdapter = Nothing

        Dim adp_DRVEXPR_Elenco As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Elenco_TableAdapter = Nothing
        Dim dt_DRVEXPR_Elenco As DataSetDriver.DRVEXPR_ElencoDataTable = Nothing
        Dim taElenco As DataSetTableAdapters.Elenco_TableAdapter = Nothing

        Dim adp_DRVEXPR_EnumeratoreImmagine As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_EnumeratoreImmagine_TableAdapter = Nothing
        Dim dt_DRVEXPR_EnumeratoreImmagine As DataSetDriver.DRVEXPR_EnumeratoreImmagineDataTable = Nothing
        Dim taEnumeratoreImmagine As DataSetTableAdapters.EnumeratoreImmagine_TableAdapter = Nothing

        Dim adp_DRVEXPR_MenuMisura As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_MenuMisura_TableAdapter = Nothing
        Dim dt_DRVEXPR_MenuMisura As DataSetDriver.DRVEXPR_MenuMisuraDataTable = Nothing
        Dim taMenuMisura As DataSetTableAdapters.MenuMisura_TableAdapter = Nothing

        Dim adp_DRVEXPR_MenuParametro As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_MenuParametro_TableAdapter = Nothing
        Dim dt_DRVEXPR_MenuParametro As DataSetDriver.DRVEXPR_MenuParametroDataTable = Nothing
        Dim taMenuParametro As DataSetTableAdapters.MenuParametro_TableAdapter = Nothing

        Dim adp_DRVEXPR_MenuParametroCkb As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_MenuParametroCkb_TableAdapter = Nothing
        Dim dt_DRVEXPR_MenuParametroCkb As DataSetDriver.DRVEXPR_MenuParametroCkbDataTable = Nothing
        Dim taMenuParametroCkb As DataSetTableAdapters.MenuParametroCkb_TableAdapter = Nothing

        Dim adp_DRVEXPR_MenuParametroSottomenu As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_MenuParametroSottomenu_TableAdapter = Nothing
        Dim dt_DRVEXPR_MenuParametroSottomenu As DataSetDriver.DRVEXPR_MenuParametroSottomenuDataTable = Nothing
        Dim taMenuParametroSottomenu As DataSetTableAdapters.MenuParametroSottomenu_TableAdapter = Nothing

        Dim adp_DRVEXPR_Misura As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Misura_TableAdapter = Nothing
        Dim dt_DRVEXPR_Misura As DataSetDriver.DRVEXPR_MisuraDataTable = Nothing
        Dim taMisura As DataSetTableAdapters.Misura_TableAdapter = Nothing

        Dim adp_DRVEXPR_MisuraEnumeratore As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_MisuraEnumeratore_TableAdapter = Nothing
        Dim dt_DRVEXPR_MisuraEnumeratore As DataSetDriver.DRVEXPR_MisuraEnumeratoreDataTable = Nothing
        Dim taMisuraEnumeratore As DataSetTableAdapters.MisuraEnumeratore_TableAdapter = Nothing

        Dim adp_DRVEXPR_Modello As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Modello_TableAdapter = Nothing
        Dim dt_DRVEXPR_Modello As DataSetDriver.DRVEXPR_ModelloDataTable = Nothing
        Dim taModello As DataSetTableAdapters.Modello_TableAdapter = Nothing

        Dim adp_DRVEXPR_ModelloMisuraOffline As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_ModelloMisuraOffline_TableAdapter = Nothing
        Dim dt_DRVEXPR_ModelloMisuraOffline As DataSetDriver.DRVEXPR_ModelloMisuraOfflineDataTable = Nothing
        Dim taModelloMisuraOffline As DataSetTableAdapters.ModelloMisuraOffline_TableAdapter = Nothing

        Dim adp_DRVEXPR_PaginaIndicatore As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_PaginaIndicatore_TableAdapter = Nothing
        Dim dt_DRVEXPR_PaginaIndicatore As DataSetDriver.DRVEXPR_PaginaIndicatoreDataTable = Nothing
        Dim taPaginaIndicatore As DataSetTableAdapters.PaginaIndicatore_TableAdapter = Nothing

        Dim adp_DRVEXPR_Parametro As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Parametro_TableAdapter = Nothing
        Dim dt_DRVEXPR_Parametro As DataSetDriver.DRVEXPR_ParametroDataTable = Nothing
        Dim taParametro As DataSetTableAdapters.Parametro_TableAdapter = Nothing

        Dim adp_DRVEXPR_ParametroEnumeratore As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_ParametroEnumeratore_TableAdapter = Nothing
        Dim dt_DRVEXPR_ParametroEnumeratore As DataSetDriver.DRVEXPR_ParametroEnumeratoreDataTable = Nothing
        Dim taParametroEnumeratore As DataSetTableAdapters.ParametroEnumeratore_TableAdapter = Nothing

        Dim adp_DRVEXPR_TabellaConfigurazione As QuavaTo.DataSetDriverTableAdapters.DRVEXPR_TabellaConfigurazione_TableAdapter = Nothing
        Dim dt_DRVEXPR_TabellaConfigurazione As DataSetDriver.DRVEXPR_TabellaConfigurazioneDataTable = Nothing
        Dim taTabellaConfigurazione As DataSetTableAdapters.TabellaConfigurazione_TableAdapter = Nothing

        ' A second Elenco adapter, used only in the last step to read the culture rows that the
        ' Elenco step leaves in place.
        Dim taElencoLingue As DataSetTableAdapters.Elenco_TableAdapter = Nothing
        Dim dtElencoLingue As DataSet.ElencoDataTable = Nothing

        Dim archive As ZipFile
        Dim f As FileInfo

        Dim absoluteFileName As String

        ' Used only in the "n/17" status text. Adding or removing a step means changing this value
        ' and the hard-coded step numbers in each status line.
        Dim totalRows As String = "17"

        ' These nullable locals carry optional column values into the Insert1 calls. They live
        ' across loop iterations, so each loop resets the ones it uses at the start of every row.
        ' Otherwise a DBNull column would reuse the previous row's value.
        Dim idFamiglia As Long? = Nothing
        Dim codiceModello As String = Nothing
        Dim idModello As Long? = Nothing
        Dim idFSIndicatore As Long? = Nothing
        Dim TipoArmonica As String = Nothing
        Dim FaseArmonica As Short? = Nothing
        Dim IdMisuraMin As Long? = Nothing
        Dim IdMisuraMax As Long? = Nothing
        Dim IdMisuraAvg As Long? = Nothing
        Dim IdMisuraEnumeratore As Long? = Nothing
        Dim Precisione As Short? = Nothing

        ' A plain Long rather than a nullable. A DBNull source value is stored as 0, not as NULL.
        Dim idTabellaConfigurazione As Long = 0
        Dim indirizzoMemoriaConfigurazione As String = Nothing

        Dim idParametroEnumeratore As Long? = Nothing
        Dim indirizzo As String = Nothing
        Dim valoreMax As Long? = Nothing
        Dim scala As Long? = Nothing
        Dim psw As Long? = Nothing

        Dim CCPosPayload As Long? = Nothing
        Dim FCPosPayload As Long? = Nothing
        Dim CustomerCode As Long? = Nothing
        Dim CodiceFamiglia As Long? = Nothing

        Dim row As Integer = 0

        ' {0} is a table name and {1} a quoted column. For a culture column "xx" on Comando, the
        ' text becomes UPDATE Comando SET "xx"=en WHERE "xx" IS NULL, which copies the en value
        ' only into rows where that column is still empty.
        Dim updateMask As String = "UPDATE {0} SET {1}=en WHERE {1} IS NULL"

        ' The connection and command for the culture-filling step. They are declared here so the
        ' Finally can close and release them even after a failure.
        Dim cn As SQLiteConnection = Nothing

        Dim cmd As SQLiteCommand = Nothing

        Try

            Me._log.Info($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} Start import data...")
            ' The extraction status text is shown before the archive opens, so it stays visible
            ' during a slow extraction.
            StatusDescription = Application.InteractionLayer.getResource("1023")

            ' Opens the zip at _zipFileName with the Ionic (DotNetZip) library. A missing or
            ' corrupt file throws here and fails the whole import before any table is touched.
            archive = New ZipFile(Me._zipFileName)
            Using archive
                ' The root is resolved to an absolute path and given a trailing separator. For
                ' example, C:\App\Repository\Download becomes C:\App\Repository\Download\, so a
                ' sibling folder such as C:\App\Repository\Download2\ cannot pass the prefix test
                ' below.
                Dim extractRoot As String = Path.GetFullPath(Me._downloadDirectoryInfo.FullName)
                If Not extractRoot.EndsWith(Path.DirectorySeparatorChar.ToString()) Then extractRoot &= Path.DirectorySeparatorChar

                For Each entry As ZipEntry In archive.Entries
                    ' GetFullPath collapses ".." segments, so the containment check is made on the
                    ' path the entry would really be written to.
                    Dim entryPath As String = Path.GetFullPath(Path.Combine(extractRoot, entry.FileName))

                    ' The comparison ignores case, as Windows paths do. For example, an entry
                    ' named ..\Images\a.png resolves to C:\App\Repository\Images\a.png, fails the
                    ' test, and is only logged.
                    If entryPath.StartsWith(extractRoot, StringComparison.OrdinalIgnoreCase) Then
                        ' Extracts into the download folder using the entry's own relative path,
                        ' replacing any existing file of the same name without prompting.
                        entry.Extract(Me._downloadDirectoryInfo.FullName, ExtractExistingFileAction.OverwriteSilently)
                    Else
                        Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} Skipped zip entry outside extraction folder: {entry.FileName}")
                    End If
                Next

                archive.Dispose()
            End Using

            ' Status for the file-copy stage that follows.
            StatusDescription = Application.InteractionLayer.getResource("1024")

            ' Creates the image folder on demand, so the copies below do not fail on first use.
            If Not Directory.Exists(Me._imageFolder) Then Directory.CreateDirectory(Me._imageFolder)

            ' Only top-level files are copied, so anything the zip placed in subfolders stays in
            ' the download folder. The names "device.db" and "driver.zip" are excluded by exact,
            ' case-sensitive comparison, so every other top-level file is copied.
            For Each f In Me._downloadDirectoryInfo.GetFiles()

                If f.Name <> "device.db" AndAlso f.Name <> "driver.zip" Then
                    Try
                        absoluteFileName = Path.Combine(Me._imageFolder, f.Name)

                        ' Clearing the attributes of an existing destination file lets File.Copy
                        ' overwrite it even when it is read-only.
                        If File.Exists(absoluteFileName) Then File.SetAttributes(absoluteFileName, FileAttributes.Normal)

                        File.Copy(f.FullName, absoluteFileName, True)

                    Catch ex As Exception
                        ' A failed copy is only logged. The import carries on with the remaining
                        ' files and the tables, and still ends as a success.
                        Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")

                    End Try
                End If

            Next

#Region "Enumerable"
            ' Status for the table-import stage.
            StatusDescription = Application.InteractionLayer.getResource("1025")

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {1}/{totalRows}"
            row = 0

            ' Resets the bar at the start of each step, so every step runs from 0 to 100.
            Me._backgroundWorker.ReportProgress(0)

            ' Every table step follows the same pattern. Create the target and source adapters,
            ' load all source rows with GetData, and only if any exist: open the target
            ' connection, begin a transaction, bind it to the adapter's commands, delete the old
            ' rows, insert each source row, commit, and close.
            taComando = New QuavaTo.DataSetTableAdapters.Comando_TableAdapter
            adp_DRVEXPR_Comando = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Comando_TableAdapter
            dt_DRVEXPR_Comando = adp_DRVEXPR_Comando.GetData

            ' When the source table is Nothing or empty, the whole step is skipped. The target
            ' table keeps its current rows instead of being emptied.
            If dt_DRVEXPR_Comando IsNot Nothing AndAlso dt_DRVEXPR_Comando.Count > 0 Then

                ' The connection is opened explicitly so that one transaction can span the delete
                ' and every insert. A TableAdapter that finds its connection already open leaves
                ' it open between commands.
                taComando.Connection.Open()

                Using tr = taComando.Connection.BeginTransaction
                    ' The adapter's named queries, such as DeleteAll and Insert1, live in its
                    ' non-public CommandCollection property, so reflection is used to attach each
                    ' of them to the transaction. If that property is not found, GetValue is
                    ' called on Nothing and throws, and the import fails in the outer Catch.
                    For Each command As SQLiteCommand In TryCast(taComando.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taComando, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    ' The old rows are deleted inside the transaction. If any insert below throws,
                    ' leaving the Using block without Commit disposes the transaction, which rolls
                    ' back, and the old rows return.
                    taComando.DeleteAll()

                    For Each dr_DRVEXPR_Comando As DataSetDriver.DRVEXPR_ComandoRow In dt_DRVEXPR_Comando.Rows

                        ' Counts source rows processed and drives the progress percentage below.
                        row += 1

                        ' Resets the nullable locals before reading each row, so DBNull columns
                        ' become Nothing instead of keeping the previous row's values.
                        idFamiglia = Nothing
                        codiceModello = Nothing
                        idModello = Nothing
                        psw = Nothing

                        With dr_DRVEXPR_Comando

                            ' Each Is...Null check must come first, because a typed DataRow
                            ' accessor throws StrongTypingException when its column holds DBNull.
                            If Not .IsIdFamigliaNull Then idFamiglia = .IdFamiglia
                            If Not .IsCodiceModelloNull Then codiceModello = .CodiceModello
                            If Not .IsIdModelloNull Then idModello = .IdModello
                            If Not .IsPswNull Then psw = .Psw

                            ' Arguments are positional and must follow the parameter order of the
                            ' adapter's Insert1 query. Non-nullable values are read directly from
                            ' the row.
                            taComando.Insert1(.IdModelloComando, idFamiglia, codiceModello, idModello, .IdComando, .IdIndirizzoComando, .IndirizzoModbus, .Valore, .IdDizionario, .Classe, .it, .en, .fr, .pl, .es, .ru, .vi, psw)

                        End With

                        ' "/" yields a Double, which is narrowed to Integer for ReportProgress
                        ' with round-half-to-even. With 8 rows, row 1 gives 12.5, reported as 12,
                        ' and row 3 gives 37.5, reported as 38. The last row always reports 100.
                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_Comando.Count)

                    Next
                    ' One commit per table, only after every row has been inserted.
                    tr.Commit()

                End Using

                ' Closes the connection opened for the transaction. The Finally closes it again in
                ' case an exception skipped this line.
                taComando.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {2}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)

            taDizionario2 = New QuavaTo.DataSetTableAdapters.Dizionario2_TableAdapter
            adp_DRVEXPR_Dizionario2 = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Dizionario2_TableAdapter
            ' The same pattern as the Comando step, with no nullable columns to unwrap, so every
            ' value is passed straight from the row.
            dt_DRVEXPR_Dizionario2 = adp_DRVEXPR_Dizionario2.GetData

            If dt_DRVEXPR_Dizionario2 IsNot Nothing AndAlso dt_DRVEXPR_Dizionario2.Count > 0 Then

                taDizionario2.Connection.Open()

                Using tr = taDizionario2.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taDizionario2.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taDizionario2, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taDizionario2.DeleteAll()

                    For Each dr_DRVEXPR_Dizionario2 As DataSetDriver.DRVEXPR_Dizionario2Row In dt_DRVEXPR_Dizionario2.Rows

                        row += 1

                        With dr_DRVEXPR_Dizionario2

                            taDizionario2.Insert1(.IdDizionario, .Classe, .it, .en, .fr, .pl, .es, .ru)

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_Dizionario2.Count)

                    Next
                    tr.Commit()
                End Using

                taDizionario2.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {3}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taElenco = New QuavaTo.DataSetTableAdapters.Elenco_TableAdapter
            adp_DRVEXPR_Elenco = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Elenco_TableAdapter
            dt_DRVEXPR_Elenco = adp_DRVEXPR_Elenco.GetData

            If dt_DRVEXPR_Elenco IsNot Nothing AndAlso dt_DRVEXPR_Elenco.Count > 0 Then

                taElenco.Connection.Open()

                Using tr = taElenco.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taElenco.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taElenco, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    ' Unlike the other steps, the target's culture rows are kept. The last step of
                    ' this method reads them back to know which extra culture columns to fill.
                    taElenco.DeleteAllButCultura()

                    For Each dr_DRVEXPR_Elenco As DataSetDriver.DRVEXPR_ElencoRow In dt_DRVEXPR_Elenco.Rows

                        row += 1

                        With dr_DRVEXPR_Elenco
                            ' Source rows of class "Cultura" are not inserted, so the target's
                            ' culture list comes only from the rows that DeleteAllButCultura kept.
                            If .Classe <> "Cultura" Then taElenco.Insert1(.IdElenco, .Classe, .it, .en, .fr, .pl, .es, .ru, .Posizione)

                        End With

                        ' Skipped rows are still counted, so the bar still reaches 100 at the end
                        ' of this step.
                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_Elenco.Count)

                    Next
                    tr.Commit()

                End Using

                taElenco.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {4}/{totalRows}"
            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taMenuMisura = New QuavaTo.DataSetTableAdapters.MenuMisura_TableAdapter
            adp_DRVEXPR_MenuMisura = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_MenuMisura_TableAdapter
            dt_DRVEXPR_MenuMisura = adp_DRVEXPR_MenuMisura.GetData

            If dt_DRVEXPR_MenuMisura IsNot Nothing AndAlso dt_DRVEXPR_MenuMisura.Count > 0 Then

                taMenuMisura.Connection.Open()

                Using tr = taMenuMisura.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taMenuMisura.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taMenuMisura, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taMenuMisura.DeleteAll()

                    For Each dr_DRVEXPR_MenuMisura As DataSetDriver.DRVEXPR_MenuMisuraRow In dt_DRVEXPR_MenuMisura.Rows

                        row += 1

                        With dr_DRVEXPR_MenuMisura

                            ' A DBNull password is stored as 0, not as NULL.
                            taMenuMisura.Insert1(.IdMenuMisura, .it, .en, .fr, .pl, .es, .ru, .vi, If(Not .IsPswNull, .Psw, 0L))

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_MenuMisura.Count)

                    Next
                    tr.Commit()

                End Using

                taMenuMisura.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {5}/{totalRows}"
            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taMenuParametro = New QuavaTo.DataSetTableAdapters.MenuParametro_TableAdapter
            adp_DRVEXPR_MenuParametro = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_MenuParametro_TableAdapter
            dt_DRVEXPR_MenuParametro = adp_DRVEXPR_MenuParametro.GetData

            If dt_DRVEXPR_MenuParametro IsNot Nothing AndAlso dt_DRVEXPR_MenuParametro.Count > 0 Then

                taMenuParametro.Connection.Open()

                Using tr = taMenuParametro.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taMenuParametro.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taMenuParametro, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taMenuParametro.DeleteAll()

                    For Each dr_DRVEXPR_MenuParametro As DataSetDriver.DRVEXPR_MenuParametroRow In dt_DRVEXPR_MenuParametro.Rows

                        row += 1

                        idFamiglia = Nothing
                        codiceModello = Nothing
                        idModello = Nothing

                        With dr_DRVEXPR_MenuParametro

                            If Not .IsIdFamigliaNull Then idFamiglia = .IdFamiglia
                            If Not .IsCodiceModelloNull Then codiceModello = .CodiceModello
                            If Not .IsIdModelloNull Then idModello = .IdModello

                            Try
                                ' Insert1 is wrapped here so that a failing row can be logged with
                                ' its identifying values before the step is abandoned.
                                taMenuParametro.Insert1(.Id, idFamiglia, codiceModello, idModello, .Codice, .it, .en, .fr, .pl, .es, .ru, .vi, .Gruppo)

                            Catch ex As Exception
                                Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}-Errore INSERT MENU_PARAMETRO Id:{ .Id} idFamiglia:{If(idFamiglia.HasValue, idFamiglia.ToString, "")} codiceModello:{codiceModello} idModello:{If(idModello.HasValue, idModello.ToString, "")} Codice:{ .Codice} TradIT:{ .it}")

                                ' Rethrowing leaves the Using without Commit, so the MenuParametro
                                ' rows roll back. The outer Catch then marks the import as failed,
                                ' and none of the later steps run.
                                Throw ex
                            End Try

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_MenuParametro.Count)

                    Next
                    tr.Commit()

                End Using

                taMenuParametro.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {6}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taMenuParametroCkb = New QuavaTo.DataSetTableAdapters.MenuParametroCkb_TableAdapter
            adp_DRVEXPR_MenuParametroCkb = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_MenuParametroCkb_TableAdapter
            dt_DRVEXPR_MenuParametroCkb = adp_DRVEXPR_MenuParametroCkb.GetData

            If dt_DRVEXPR_MenuParametroCkb IsNot Nothing AndAlso dt_DRVEXPR_MenuParametroCkb.Count > 0 Then

                taMenuParametroCkb.Connection.Open()

                Using tr = taMenuParametroCkb.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taMenuParametroCkb.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taMenuParametroCkb, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taMenuParametroCkb.DeleteAll()

                    For Each dr_DRVEXPR_MenuParametroCkb As DataSetDriver.DRVEXPR_MenuParametroCkbRow In dt_DRVEXPR_MenuParametroCkb.Rows

                        row += 1

                        With dr_DRVEXPR_MenuParametroCkb

                            ' A straight positional copy of the check-box menu rows. No columns
                            ' here are unwrapped for DBNull.
                            taMenuParametroCkb.Insert1(.IdMenuParametroCkb, .bit, .it, .en, .fr, .pl, .es, .ru, .vi)

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_MenuParametroCkb.Count)

                    Next
                    tr.Commit()

                End Using

                taMenuParametroCkb.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {7}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taMenuParametroSottomenu = New QuavaTo.DataSetTableAdapters.MenuParametroSottomenu_TableAdapter
            adp_DRVEXPR_MenuParametroSottomenu = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_MenuParametroSottomenu_TableAdapter
            dt_DRVEXPR_MenuParametroSottomenu = adp_DRVEXPR_MenuParametroSottomenu.GetData

            If dt_DRVEXPR_MenuParametroSottomenu IsNot Nothing AndAlso dt_DRVEXPR_MenuParametroSottomenu.Count > 0 Then

                taMenuParametroSottomenu.Connection.Open()

                Using tr = taMenuParametroSottomenu.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taMenuParametroSottomenu.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taMenuParametroSottomenu, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taMenuParametroSottomenu.DeleteAll()

                    For Each dr_DRVEXPR_MenuParametroSottomenu As DataSetDriver.DRVEXPR_MenuParametroSottomenuRow In dt_DRVEXPR_MenuParametroSottomenu.Rows

                        row += 1

                        idFamiglia = Nothing
                        codiceModello = Nothing
                        idModello = Nothing

                        With dr_DRVEXPR_MenuParametroSottomenu

                            If Not .IsIdFamigliaNull Then idFamiglia = .IdFamiglia
                            If Not .IsCodiceModelloNull Then codiceModello = .CodiceModello
                            If Not .IsIdModelloNull Then idModello = .IdModello

                            Try
                                ' Wrapped for the same reason as the MenuParametro insert: the
                                ' failing row's keys are logged, and the exception is rethrown,
                                ' which rolls back this step and ends the import.
                                taMenuParametroSottomenu.Insert1(.Id, idFamiglia, codiceModello, idModello, .Codice, .SottoCodice, .it, .en, .fr, .pl, .es, .ru, .vi)

                            Catch ex As Exception
                                Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}-Errore INSERT MENU_PARAMETRO_SOTTOMENU Id:{ .Id} idFamiglia:{If(idFamiglia.HasValue, idFamiglia.ToString, "")} codiceModello:{codiceModello} idModello:{If(idModello.HasValue, idModello.ToString, "")} Codice:{ .Codice} SottoCodice:{ .SottoCodice} TradIT:{ .it}")

                                Throw ex
                            End Try

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_MenuParametroSottomenu.Count)

                    Next
                    tr.Commit()

                End Using

                taMenuParametroSottomenu.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {8}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taMisura = New QuavaTo.DataSetTableAdapters.Misura_TableAdapter
            adp_DRVEXPR_Misura = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Misura_TableAdapter
            dt_DRVEXPR_Misura = adp_DRVEXPR_Misura.GetData

            If dt_DRVEXPR_Misura IsNot Nothing AndAlso dt_DRVEXPR_Misura.Count > 0 Then

                taMisura.Connection.Open()

                Using tr = taMisura.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taMisura.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taMisura, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taMisura.DeleteAll()

                    For Each dr_DRVEXPR_Misura As DataSetDriver.DRVEXPR_MisuraRow In dt_DRVEXPR_Misura.Rows

                        row += 1

                        ' Eleven nullable locals are reset per row, because each one is set only
                        ' when its source column is not DBNull.
                        idFamiglia = Nothing
                        codiceModello = Nothing
                        idModello = Nothing
                        idFSIndicatore = Nothing
                        TipoArmonica = Nothing
                        FaseArmonica = Nothing
                        IdMisuraMin = Nothing
                        IdMisuraMax = Nothing
                        IdMisuraAvg = Nothing
                        IdMisuraEnumeratore = Nothing
                        Precisione = Nothing

                        With dr_DRVEXPR_Misura

                            If Not .IsIdFamigliaNull Then idFamiglia = .IdFamiglia
                            If Not .IsCodiceModelloNull Then codiceModello = .CodiceModello
                            If Not .IsIdModelloNull Then idModello = .IdModello

                            If Not .IsFSIndicatoreNull Then idFSIndicatore = .FSIndicatore
                            If Not .IsTipoArmonicaNull Then TipoArmonica = .TipoArmonica
                            If Not .IsFaseArmonicaNull Then FaseArmonica = .FaseArmonica
                            If Not .IsIdMisuraMinNull Then IdMisuraMin = .IdMisuraMin
                            If Not .IsIdMisuraMaxNull Then IdMisuraMax = .IdMisuraMax
                            If Not .IsIdMisuraAvgNull Then IdMisuraAvg = .IdMisuraAvg
                            If Not .IsIdMisuraEnumeratoreNull Then IdMisuraEnumeratore = .IdMisuraEnumeratore
                            If Not .IsPrecisioneNull Then Precisione = .Precisione

                            ' A long positional call: the nullable locals fill the optional
                            ' columns, and every other value is read straight from the row. If one
                            ' of those directly read columns is DBNull, its typed accessor throws,
                            ' and the step rolls back.
                            taMisura.Insert1(.IdModelloMisura, idFamiglia, codiceModello, idModello, .IdMenuMisura, .IndicatoreDefault, idFSIndicatore, .IdMisura, .UM, .Log, .Tipo, .Indicatori, .Scalabile, TipoArmonica, .IndiceArmonica, FaseArmonica, .IdIndirizzo, IdMisuraMin, IdMisuraMax, IdMisuraAvg, .IndirizzoModbus, .Lunghezza, .Formato, .Accesso, .Scala, IdMisuraEnumeratore, Precisione, .Mask, .IdDizionario, .Classe, .it, .en, .fr, .pl, .es, .ru, .vi, .IDDizionarioBreve, .ClasseBreve, .itBreve, .enBreve, .frBreve, .plBreve, .esBreve, .ruBreve, .viBreve)

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_Misura.Count)

                    Next
                    tr.Commit()

                End Using

                taMisura.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {9}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taMisuraEnumeratore = New QuavaTo.DataSetTableAdapters.MisuraEnumeratore_TableAdapter
            adp_DRVEXPR_MisuraEnumeratore = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_MisuraEnumeratore_TableAdapter
            dt_DRVEXPR_MisuraEnumeratore = adp_DRVEXPR_MisuraEnumeratore.GetData

            If dt_DRVEXPR_MisuraEnumeratore IsNot Nothing AndAlso dt_DRVEXPR_MisuraEnumeratore.Count > 0 Then

                taMisuraEnumeratore.Connection.Open()
                Using tr = taMisuraEnumeratore.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taMisuraEnumeratore.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taMisuraEnumeratore, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taMisuraEnumeratore.DeleteAll()

                    For Each dr_DRVEXPR_MisuraEnumeratore As DataSetDriver.DRVEXPR_MisuraEnumeratoreRow In dt_DRVEXPR_MisuraEnumeratore.Rows

                        row += 1

                        With dr_DRVEXPR_MisuraEnumeratore
                            ' A straight positional copy. Like the other enumeration and
                            ' dictionary steps, no value is unwrapped for DBNull.
                            taMisuraEnumeratore.Insert1(.IdMisuraEnumeratore, .Valore, .IdDizionario, .Classe, .it, .en, .fr, .pl, .es, .ru, .vi)
                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_MisuraEnumeratore.Count)

                    Next
                    tr.Commit()

                End Using

                taMisuraEnumeratore.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {10}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taModello = New QuavaTo.DataSetTableAdapters.Modello_TableAdapter
            adp_DRVEXPR_Modello = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Modello_TableAdapter
            dt_DRVEXPR_Modello = adp_DRVEXPR_Modello.GetData

            If dt_DRVEXPR_Modello IsNot Nothing AndAlso dt_DRVEXPR_Modello.Count > 0 Then

                taModello.Connection.Open()

                Using tr = taModello.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taModello.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taModello, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taModello.DeleteAll()

                    For Each dr_DRVEXPR_Modello As DataSetDriver.DRVEXPR_ModelloRow In dt_DRVEXPR_Modello.Rows

                        row += 1

                        CCPosPayload = Nothing
                        FCPosPayload = Nothing
                        CustomerCode = Nothing
                        CodiceFamiglia = Nothing

                        With dr_DRVEXPR_Modello

                            ' Both branches assign, so these two locals need no reset at the top
                            ' of the loop, unlike the four nullable payload values above.
                            If .IsIdTabellaConfigurazioneNull Then idTabellaConfigurazione = 0 Else idTabellaConfigurazione = .IdTabellaConfigurazione
                            If .IsIndirizzoMemoriaConfigurazioneNull Then indirizzoMemoriaConfigurazione = Nothing Else indirizzoMemoriaConfigurazione = .IndirizzoMemoriaConfigurazione

                            If Not .IsCCPosPayloadNull Then CCPosPayload = .CCPosPayload
                            If Not .IsFCPosPayloadNull Then FCPosPayload = .FCPosPayload
                            If Not .IsCustomerCodeNull Then CustomerCode = .CustomerCode
                            If Not .IsCodiceFamigliaNull Then CodiceFamiglia = .CodiceFamiglia

                            ' A DBNull IdModelloMisuraParAuth is stored as an empty string, and a
                            ' DBNull configuration table id as 0, so those target columns never
                            ' receive NULL from this step.
                            taModello.Insert1(.IdModello, .CodiceModello, .RevisioneDa, .RevisioneA, .IdFamiglia, .PuntatoreEventi, .ContatoriEventi, .ComandoReboot, .ValoreReboot, .DownloadEventi, .IndirizzoModbusParametro, .Codice, .FunzioneLettura, .EventiMax, .EventiLength, .IRPort, .IdComandoResetEventi, .IndirizzoAbilitazioneAreaMemoriaModem, .ValoreAbilitazioneAreaMemoriaModem, .IndirizzoSelezioneAreaMemoriaModem, .ValoreSelezioneAreaMemoriaModem, .it, .en, .fr, .pl, .es, .ru, .vi, .FwUpdateParametri, idTabellaConfigurazione, indirizzoMemoriaConfigurazione, .PswEn, .PswUser, .PswAdv, CCPosPayload, FCPosPayload, CustomerCode, CodiceFamiglia, .NomeFamiglia, If(Not .IsIdModelloMisuraParAuthNull, .IdModelloMisuraParAuth, String.Empty))

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_Modello.Count)

                    Next
                    tr.Commit()

                End Using

                taModello.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {11}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taModelloMisuraOffline = New QuavaTo.DataSetTableAdapters.ModelloMisuraOffline_TableAdapter
            adp_DRVEXPR_ModelloMisuraOffline = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_ModelloMisuraOffline_TableAdapter
            dt_DRVEXPR_ModelloMisuraOffline = adp_DRVEXPR_ModelloMisuraOffline.GetData

            If dt_DRVEXPR_ModelloMisuraOffline IsNot Nothing AndAlso dt_DRVEXPR_ModelloMisuraOffline.Count > 0 Then

                taModelloMisuraOffline.Connection.Open()
                Using tr = taModelloMisuraOffline.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taModelloMisuraOffline.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taModelloMisuraOffline, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taModelloMisuraOffline.DeleteAll()

                    For Each dr_DRVEXPR_ModelloMisuraOffline As DataSetDriver.DRVEXPR_ModelloMisuraOfflineRow In dt_DRVEXPR_ModelloMisuraOffline.Rows

                        row += 1

                        With dr_DRVEXPR_ModelloMisuraOffline

                            ' The source row is always inserted once with its own Tipo.
                            taModelloMisuraOffline.Insert1(.IdModello, .IdMisura, .IndiceMisura, .Tipo)

                            ' A row with Tipo 0 also gets copies with Tipo 1, 2 and 3. For
                            ' example, a source row (IdModello 5, IdMisura 7, IndiceMisura 1, Tipo
                            ' 0) produces four target rows with Tipo 0, 1, 2 and 3, while a row
                            ' with Tipo 2 produces one.
                            If .Tipo = 0 Then
                                taModelloMisuraOffline.Insert1(.IdModello, .IdMisura, .IndiceMisura, 1)
                                taModelloMisuraOffline.Insert1(.IdModello, .IdMisura, .IndiceMisura, 2)
                                taModelloMisuraOffline.Insert1(.IdModello, .IdMisura, .IndiceMisura, 3)
                            End If

                        End With

                        ' The percentage is based on source rows, so the extra inserts for Tipo 0
                        ' rows do not change it.
                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_ModelloMisuraOffline.Count)
                    Next
                    tr.Commit()

                End Using

                taModelloMisuraOffline.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {12}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taParametro = New QuavaTo.DataSetTableAdapters.Parametro_TableAdapter
            adp_DRVEXPR_Parametro = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_Parametro_TableAdapter
            dt_DRVEXPR_Parametro = adp_DRVEXPR_Parametro.GetData

            If dt_DRVEXPR_Parametro IsNot Nothing AndAlso dt_DRVEXPR_Parametro.Count > 0 Then

                taParametro.Connection.Open()
                Using tr = taParametro.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taParametro.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taParametro, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taParametro.DeleteAll()

                    For Each dr_DRVEXPR_Parametro As DataSetDriver.DRVEXPR_ParametroRow In dt_DRVEXPR_Parametro.Rows

                        row += 1

                        idFamiglia = Nothing
                        codiceModello = Nothing
                        idModello = Nothing
                        idParametroEnumeratore = Nothing
                        indirizzo = Nothing
                        valoreMax = Nothing
                        scala = Nothing
                        psw = Nothing

                        With dr_DRVEXPR_Parametro

                            If Not .IsIdFamigliaNull Then idFamiglia = .IdFamiglia
                            If Not .IsCodiceModelloNull Then codiceModello = .CodiceModello
                            If Not .IsIdModelloNull Then idModello = .IdModello

                            If Not .IsIdParametroEnumeratoreNull Then idParametroEnumeratore = .IdParametroEnumeratore
                            If Not .IsIndirizzoNull Then indirizzo = .Indirizzo
                            If Not .IsValoreMaxNull Then valoreMax = .ValoreMax
                            If Not .IsScalaNull Then scala = .Scala
                            If Not .IsPswNull Then psw = .Psw

                            ' Positional arguments: scala, valoreMax, indirizzo and psw are
                            ' unwrapped above, while ValoreMin and ValoreDefault are read
                            ' directly, so a DBNull in either of those aborts this step.
                            taParametro.Insert1(.IdModelloParametro, idFamiglia, codiceModello, idModello, .IdMenuParametro, .IdMenuParametroCkb, .IdParametro, .UM, .Tipo, .IdIndirizzoParametro, .CodiceParametro, .IndirizzoModbus, .Lunghezza, .Formato, idParametroEnumeratore, scala, .ValoreMin, valoreMax, .ValoreDefault, .LivelloAccesso, indirizzo, .FunzioneScrittura, .Mask, .IdDizionario, .Classe, .it, .en, .fr, .pl, .es, .ru, .vi, psw)

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_Parametro.Count)

                    Next
                    tr.Commit()

                End Using

                taParametro.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {13}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taParametroEnumeratore = New QuavaTo.DataSetTableAdapters.ParametroEnumeratore_TableAdapter
            adp_DRVEXPR_ParametroEnumeratore = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_ParametroEnumeratore_TableAdapter
            dt_DRVEXPR_ParametroEnumeratore = adp_DRVEXPR_ParametroEnumeratore.GetData

            If dt_DRVEXPR_ParametroEnumeratore IsNot Nothing AndAlso dt_DRVEXPR_ParametroEnumeratore.Count > 0 Then

                taParametroEnumeratore.Connection.Open()

                Using tr = taParametroEnumeratore.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taParametroEnumeratore.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taParametroEnumeratore, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next
                    taParametroEnumeratore.DeleteAll()

                    For Each dr_DRVEXPR_ParametroEnumeratore As DataSetDriver.DRVEXPR_ParametroEnumeratoreRow In dt_DRVEXPR_ParametroEnumeratore.Rows

                        row += 1

                        With dr_DRVEXPR_ParametroEnumeratore

                            ' A straight positional copy of the parameter enumeration rows.
                            taParametroEnumeratore.Insert1(.IdParametroEnumeratore, .Valore, .IdDizionario, .Classe, .it, .en, .fr, .pl, .es, .ru, .vi)

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_ParametroEnumeratore.Count)

                    Next
                    tr.Commit()

                End Using

                taParametroEnumeratore.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {14}/{totalRows}"

            ' These locals serve only the PaginaIndicatore step and are declared here, after the
            ' earlier steps. Each one is reset inside the loop before it is conditionally filled.
            Dim idDispositivo As Long? = Nothing
            Dim fr As String = Nothing
            Dim pl As String = Nothing
            Dim es As String = Nothing
            Dim ru As String = Nothing
            Dim vi As String = Nothing
            Dim nomeFamiglia As String = Nothing
            Dim idMisura As Integer? = Nothing
            Dim x As Integer? = Nothing
            Dim y As Integer? = Nothing
            Dim mostraUDM As Integer? = Nothing
            Dim mostraDescrizione As Integer? = Nothing
            Dim mostraHiLow As Integer? = Nothing
            Dim customMax As Integer? = Nothing
            Dim customMin As Integer? = Nothing
            Dim dimensioneFont As Integer? = Nothing
            Dim spessoreBordo As Integer? = Nothing
            Dim customValoreNominale As Integer? = Nothing
            Dim idLog As Integer? = Nothing
            Dim idCampoCalcolato As Integer? = Nothing
            Dim idGrafico As Integer? = Nothing
            Dim graficoIntervallo As Integer? = Nothing
            Dim latitudine As Double? = Nothing
            Dim longitudine As Double? = Nothing
            Dim zoom As Integer? = Nothing
            Dim idFont As Integer? = Nothing
            Dim graficoUM As Integer? = Nothing
            Dim passo As Double? = Nothing

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taPaginaIndicatore = New QuavaTo.DataSetTableAdapters.PaginaIndicatore_TableAdapter
            adp_DRVEXPR_PaginaIndicatore = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_PaginaIndicatore_TableAdapter
            dt_DRVEXPR_PaginaIndicatore = adp_DRVEXPR_PaginaIndicatore.GetData

            If dt_DRVEXPR_PaginaIndicatore IsNot Nothing AndAlso dt_DRVEXPR_PaginaIndicatore.Count > 0 Then

                taPaginaIndicatore.Connection.Open()

                Using tr = taPaginaIndicatore.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taPaginaIndicatore.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taPaginaIndicatore, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taPaginaIndicatore.DeleteAll()

                    For Each dr_DRVEXPR_PaginaIndicatore As DataSetDriver.DRVEXPR_PaginaIndicatoreRow In dt_DRVEXPR_PaginaIndicatore.Rows

                        row += 1

                        With dr_DRVEXPR_PaginaIndicatore

                            ' Strings use the inline If form, which returns Nothing for DBNull in
                            ' a single assignment. Numeric values use a reset followed by a
                            ' conditional assignment, so they stay nullable.
                            nomeFamiglia = If(Not .IsNomeFamigliaNull, .NomeFamiglia, Nothing)
                            codiceModello = If(Not .IsCodiceModelloNull, .CodiceModello, Nothing)
                            idModello = Nothing
                            If Not .IsIdModelloNull Then idModello = .IdModello
                            fr = If(Not .IsfrNull, .fr, Nothing)
                            pl = If(Not .IsplNull, .pl, Nothing)
                            es = If(Not .IsesNull, .es, Nothing)
                            ru = If(Not .IsruNull, .ru, Nothing)
                            vi = If(Not .IsviNull, .vi, Nothing)

                            idMisura = Nothing
                            If Not .IsIdMisuraNull Then idMisura = .IdMisura

                            idDispositivo = Nothing
                            If Not .IsIdDispositivoNull Then idDispositivo = .IdDispositivo

                            x = Nothing
                            If Not .IsXNull Then x = .X

                            y = Nothing
                            If Not .IsYNull Then y = .Y

                            mostraUDM = Nothing
                            If Not .IsMostraUDMNull Then mostraUDM = .MostraUDM

                            mostraDescrizione = Nothing
                            If Not .IsMostraDescrizioneNull Then mostraDescrizione = .MostraDescrizione

                            mostraHiLow = Nothing
                            If Not .IsMostraHiLowNull Then mostraHiLow = .MostraHiLow

                            ' Locals declared inside the With block start as Nothing on every
                            ' iteration, so they need no explicit reset.
                            Dim customDescrizione As String = If(Not .IsCustomDescrizioneNull, .CustomDescrizione, Nothing)

                            customMax = Nothing
                            If Not .IsCustomMaxNull Then customMax = .CustomMax
                            customMin = Nothing
                            If Not .IsCustomMinNull Then customMin = .CustomMin
                            Dim comando As String = If(Not .IsComandoNull, .Comando, Nothing)
                            Dim parametro As String = If(Not .IsParametroNull, .Parametro, Nothing)
                            Dim customUM As String = If(Not .IsCustomUMNull, .CustomUM, Nothing)
                            Dim coloreBackground As String = If(Not .IsColoreBackgroundNull, .ColoreBackground, Nothing)
                            Dim urlImmagine As String = If(Not .IsUrlImmagineNull, .UrlImmagine, Nothing)
                            Dim Larghezza As String = Nothing
                            If Not .IsLarghezzaNull Then Larghezza = .Larghezza
                            Dim Altezza As String = Nothing
                            If Not .IsAltezzaNull Then Altezza = .Altezza

                            Dim coloreForeground As String = If(Not .IsColoreForegroundNull, .ColoreForeground, Nothing)
                            dimensioneFont = Nothing
                            If Not .IsDimensioneFontNull Then dimensioneFont = .DimensioneFont
                            spessoreBordo = Nothing
                            If Not .IsSpessoreBordoNull Then spessoreBordo = .SpessoreBordo
                            customValoreNominale = Nothing
                            If Not .IsCustomValoreNominaleNull Then customValoreNominale = .CustomValoreNominale

                            idLog = Nothing
                            If Not .IsIdLogNull Then idLog = .IdLog

                            idCampoCalcolato = Nothing
                            If Not .IsIdCampoCalcolatoNull Then idCampoCalcolato = .IdCampoCalcolato

                            idGrafico = Nothing
                            If Not .IsIdGraficoNull Then idGrafico = .IdGrafico

                            graficoIntervallo = Nothing
                            If Not .IsGraficoIntervalloNull Then graficoIntervallo = .GraficoIntervallo

                            Dim tipoArmoniche As String = If(Not .IsTipoArmonicheNull, .TipoArmoniche, Nothing)

                            Dim url As String = If(Not .IsUrlNull, .Url, Nothing)

                            latitudine = Nothing
                            If Not .IsLatitudineNull Then latitudine = .Latitudine

                            longitudine = Nothing
                            If Not .IsLongitudineNull Then longitudine = .Longitudine

                            zoom = Nothing
                            If Not .IsZoomNull Then zoom = .Zoom

                            idFont = Nothing
                            If Not .IsIdFontNull Then idFont = .IdFont

                            graficoUM = Nothing
                            If Not .IsGraficoUMNull Then graficoUM = .GraficoUM

                            passo = Nothing
                            If Not .IsPassoNull Then passo = .Passo

                            ' This step calls the adapter's Insert rather than Insert1. The values
                            ' are positional and must match that method's parameter order exactly.
                            taPaginaIndicatore.Insert(.Id, .IdScenario, nomeFamiglia, codiceModello, idModello, .it, .en, fr,
                                                      pl, es, ru, vi, .DescrizionePagina, .TipoIndicatore, .IdPagina, idMisura,
                                                      idDispositivo, x, y, mostraUDM, mostraDescrizione, mostraHiLow,
                                                      customDescrizione, customMax, customMin, comando, parametro, customUM,
                                                      coloreBackground, urlImmagine, Larghezza, Altezza, coloreForeground,
                                                      dimensioneFont, spessoreBordo, customValoreNominale, ._Z_order, idLog,
                                                      idCampoCalcolato, idGrafico, graficoIntervallo, tipoArmoniche, .Dimensione,
                                                      .Trasparenza, url, latitudine, longitudine, zoom, .IsDelta, idFont,
                                                      graficoUM, passo)

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_PaginaIndicatore.Count)

                    Next
                    tr.Commit()

                End Using

                taPaginaIndicatore.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {15}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taEnumeratoreImmagine = New QuavaTo.DataSetTableAdapters.EnumeratoreImmagine_TableAdapter
            adp_DRVEXPR_EnumeratoreImmagine = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_EnumeratoreImmagine_TableAdapter
            dt_DRVEXPR_EnumeratoreImmagine = adp_DRVEXPR_EnumeratoreImmagine.GetData

            If dt_DRVEXPR_EnumeratoreImmagine IsNot Nothing AndAlso dt_DRVEXPR_EnumeratoreImmagine.Count > 0 Then

                taEnumeratoreImmagine.Connection.Open()
                Using tr = taEnumeratoreImmagine.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taEnumeratoreImmagine.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taEnumeratoreImmagine, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taEnumeratoreImmagine.DeleteAll()

                    For Each dr_DRVEXPR_EnumeratoreImmagine As DataSetDriver.DRVEXPR_EnumeratoreImmagineRow In dt_DRVEXPR_EnumeratoreImmagine.Rows

                        row += 1

                        With dr_DRVEXPR_EnumeratoreImmagine

                            ' Only DescrizioneCustom is unwrapped. The indicator id, value and
                            ' image URL are read directly.
                            taEnumeratoreImmagine.Insert(.IdIndicatore, .Value, .ImageUrl, If(Not .IsDescrizioneCustomNull, .DescrizioneCustom, Nothing))

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_EnumeratoreImmagine.Count)

                    Next
                    tr.Commit()

                End Using

                taEnumeratoreImmagine.Connection.Close()

            End If

            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {16}/{totalRows}"

            row = 0

            Me._backgroundWorker.ReportProgress(0)
            taTabellaConfigurazione = New QuavaTo.DataSetTableAdapters.TabellaConfigurazione_TableAdapter
            adp_DRVEXPR_TabellaConfigurazione = New QuavaTo.DataSetDriverTableAdapters.DRVEXPR_TabellaConfigurazione_TableAdapter
            dt_DRVEXPR_TabellaConfigurazione = adp_DRVEXPR_TabellaConfigurazione.GetData

            If dt_DRVEXPR_TabellaConfigurazione IsNot Nothing AndAlso dt_DRVEXPR_TabellaConfigurazione.Count > 0 Then

                taTabellaConfigurazione.Connection.Open()
                Using tr = taTabellaConfigurazione.Connection.BeginTransaction
                    For Each command As SQLiteCommand In TryCast(taTabellaConfigurazione.GetType().GetProperty("CommandCollection", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.GetProperty).GetValue(taTabellaConfigurazione, Nothing), SQLiteCommand())
                        command.Transaction = tr
                    Next

                    taTabellaConfigurazione.DeleteAll()

                    For Each dr_DRVEXPR_TabellaConfigurazione As DataSetDriver.DRVEXPR_TabellaConfigurazioneRow In dt_DRVEXPR_TabellaConfigurazione.Rows

                        row += 1

                        With dr_DRVEXPR_TabellaConfigurazione

                            ' A straight four-column copy of the configuration table rows.
                            taTabellaConfigurazione.Insert1(.IdTabellaConfigurazione, .IdConfigurazione, .IndirizzoModbus, .Len)

                        End With

                        Me._backgroundWorker.ReportProgress(100 * row / dt_DRVEXPR_TabellaConfigurazione.Count)

                    Next
                    tr.Commit()

                End Using

                taTabellaConfigurazione.Connection.Close()

            End If

            ' The last step fills empty culture columns in the rewritten tables. It uses its own
            ' connection and a single transaction covering every culture.
            StatusDescription = $"{Application.InteractionLayer.getResource("1025")} {17}/{totalRows}"

            taElencoLingue = New QuavaTo.DataSetTableAdapters.Elenco_TableAdapter
            ' Reads the local culture rows that the Elenco step kept. If there are none, the step
            ' is skipped, and the import still succeeds.
            dtElencoLingue = taElencoLingue.GetDataByClasse("Cultura")

            If dtElencoLingue IsNot Nothing AndAlso dtElencoLingue.Count > 0 Then

                ' A separate connection built from the application's connection-string setting,
                ' opened once for all the UPDATE statements.
                cn = New SQLiteConnection(My.Settings.QuavaToConnectionString)
                cn.Open()

                Using tr As SQLiteTransaction = cn.BeginTransaction

                    For Each dr As DataSet.ElencoRow In dtElencoLingue
                        Try
                            ' The seven culture codes that already have their own columns in the
                            ' inserts above are left alone. Only other codes have their columns
                            ' filled.
                            Select Case dr.IdElenco
                                Case "it", "en", "fr", "pl", "es", "ru", "vi"

                                Case Else

                                    ' The id is wrapped in double quotes, and any embedded quote
                                    ' is doubled, so the value is used as a quoted SQL identifier.
                                    ' For example, ab"c becomes "ab""c".
                                    Dim columnName As String = """" & dr.IdElenco.Replace("""", """""") & """"

                                    ' For each extra culture, the bar runs from 0 to 100 across
                                    ' the twelve table updates below.
                                    Me._backgroundWorker.ReportProgress(0)

                                    ' The first UPDATE creates the command bound to the
                                    ' transaction. The following ones reuse it by changing only
                                    ' CommandText, covering twelve tables in all.
                                    cmd = New SQLiteCommand(String.Format(updateMask, "Comando", columnName), cn, tr)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(10)

                                    cmd.CommandText = String.Format(updateMask, "Dizionario2", columnName)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(20)

                                    cmd.CommandText = String.Format(updateMask, "Elenco", columnName)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(30)

                                    cmd.CommandText = String.Format(updateMask, "MenuMisura", columnName)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(40)

                                    cmd.CommandText = String.Format(updateMask, "MenuParametro", columnName)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(50)

                                    cmd.CommandText = String.Format(updateMask, "MenuParametroCkb", columnName)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(55)

                                    cmd.CommandText = String.Format(updateMask, "MenuParametroSottomenu", columnName)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(60)

                                    cmd.CommandText = String.Format(updateMask, "Misura", columnName)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(70)

                                    cmd.CommandText = String.Format(updateMask, "MisuraEnumeratore", columnName)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(80)

                                    cmd.CommandText = String.Format(updateMask, "Modello", columnName)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(85)

                                    cmd.CommandText = String.Format(updateMask, "Parametro", columnName)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(90)

                                    cmd.CommandText = String.Format(updateMask, "ParametroEnumeratore", columnName)
                                    cmd.ExecuteNonQuery()

                                    Me._backgroundWorker.ReportProgress(100)
                            End Select
                        Catch ex As Exception
                            ' Any failure rolls back every culture's updates together. The rethrow
                            ' then reaches the outer Catch, which marks the import as failed,
                            ' although the sixteen table steps stay committed.
                            tr.Rollback()

                            Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
                            Throw
                        End Try
                    Next
                    ' A single commit, made only after every extra culture has been processed.
                    tr.Commit()
                End Using

            End If

            Try

                ' Stores today's date, formatted as dd/MM/yyyy, through the interaction layer
                ' under setting 5.
                Application.InteractionLayer.saveSetting(5, Nothing, DateTime.Today.ToString("dd/MM/yyyy"))

            Catch ex As Exception
                ' A failure to save the date is only logged and does not turn the import into a
                ' failure.
                Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")

            End Try

            ' The only place that sets True. Reaching it means every step completed without an
            ' exception that escaped its own handler.
            Me._success = True

#End Region

        Catch ex As Exception
            ' Any step's exception ends up here. The import is reported as failed, but tables
            ' committed by earlier steps keep their new contents.
            Me._success = False

            Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")

        Finally
            ' The Finally releases every data table and adapter that was created. The IsNot
            ' Nothing checks skip the ones a failure prevented from being created.
            If dt_DRVEXPR_Comando IsNot Nothing Then dt_DRVEXPR_Comando.Dispose()
            dt_DRVEXPR_Comando = Nothing

            If adp_DRVEXPR_Comando IsNot Nothing Then adp_DRVEXPR_Comando.Dispose()
            adp_DRVEXPR_Comando = Nothing

            ' Closing the target connection before Dispose covers a step that threw between its
            ' Open and its Close.
            If taComando IsNot Nothing Then taComando.Connection.Close() : taComando.Dispose()
            taComando = Nothing

            If dt_DRVEXPR_Dizionario2 IsNot Nothing Then dt_DRVEXPR_Dizionario2.Dispose()
            dt_DRVEXPR_Dizionario2 = Nothing

            If adp_DRVEXPR_Dizionario2 IsNot Nothing Then adp_DRVEXPR_Dizionario2.Dispose()
            adp_DRVEXPR_Dizionario2 = Nothing

            If taDizionario2 IsNot Nothing Then taDizionario2.Connection.Close() : taDizionario2.Dispose()
            taDizionario2 = Nothing

            If dt_DRVEXPR_Elenco IsNot Nothing Then dt_DRVEXPR_Elenco.Dispose()
            dt_DRVEXPR_Elenco = Nothing

            If adp_DRVEXPR_Elenco IsNot Nothing Then adp_DRVEXPR_Elenco.Dispose()
            adp_DRVEXPR_Elenco = Nothing

            If taElenco IsNot Nothing Then taElenco.Connection.Close() : taElenco.Dispose()
            taElenco = Nothing

            If dt_DRVEXPR_MenuMisura IsNot Nothing Then dt_DRVEXPR_MenuMisura.Dispose()
            dt_DRVEXPR_MenuMisura = Nothing

            If adp_DRVEXPR_MenuMisura IsNot Nothing Then adp_DRVEXPR_MenuMisura.Dispose()
            adp_DRVEXPR_MenuMisura = Nothing

            If taMenuMisura IsNot Nothing Then taMenuMisura.Connection.Close() : taMenuMisura.Dispose()
            taMenuMisura = Nothing

            If dt_DRVEXPR_MenuParametro IsNot Nothing Then dt_DRVEXPR_MenuParametro.Dispose()
            dt_DRVEXPR_MenuParametro = Nothing

            If adp_DRVEXPR_MenuParametro IsNot Nothing Then adp_DRVEXPR_MenuParametro.Dispose()
            adp_DRVEXPR_MenuParametro = Nothing

            If taMenuParametro IsNot Nothing Then taMenuParametro.Connection.Close() : taMenuParametro.Dispose()
            taMenuParametro = Nothing

            If dt_DRVEXPR_MenuParametroCkb IsNot Nothing Then dt_DRVEXPR_MenuParametroCkb.Dispose()
            dt_DRVEXPR_MenuParametroCkb = Nothing

            If adp_DRVEXPR_MenuParametroCkb IsNot Nothing Then adp_DRVEXPR_MenuParametroCkb.Dispose()
            adp_DRVEXPR_MenuParametroCkb = Nothing

            If taMenuParametroCkb IsNot Nothing Then taMenuParametroCkb.Connection.Close() : taMenuParametroCkb.Dispose()
            taMenuParametroCkb = Nothing

            If dt_DRVEXPR_MenuParametroSottomenu IsNot Nothing Then dt_DRVEXPR_MenuParametroSottomenu.Dispose()
            dt_DRVEXPR_MenuParametroSottomenu = Nothing

            If adp_DRVEXPR_MenuParametroSottomenu IsNot Nothing Then adp_DRVEXPR_MenuParametroSottomenu.Dispose()
            adp_DRVEXPR_MenuParametroSottomenu = Nothing

            If taMenuParametroSottomenu IsNot Nothing Then taMenuParametroSottomenu.Connection.Close() : taMenuParametroSottomenu.Dispose()
            taMenuParametroSottomenu = Nothing

            If dt_DRVEXPR_Misura IsNot Nothing Then dt_DRVEXPR_Misura.Dispose()
            dt_DRVEXPR_Misura = Nothing

            If adp_DRVEXPR_Misura IsNot Nothing Then adp_DRVEXPR_Misura.Dispose()
            adp_DRVEXPR_Misura = Nothing

            If taMisura IsNot Nothing Then taMisura.Connection.Close() : taMisura.Dispose()
            taMisura = Nothing

            If dt_DRVEXPR_MisuraEnumeratore IsNot Nothing Then dt_DRVEXPR_MisuraEnumeratore.Dispose()
            dt_DRVEXPR_MisuraEnumeratore = Nothing

            If adp_DRVEXPR_MisuraEnumeratore IsNot Nothing Then adp_DRVEXPR_MisuraEnumeratore.Dispose()
            adp_DRVEXPR_MisuraEnumeratore = Nothing

            If taMisuraEnumeratore IsNot Nothing Then taMisuraEnumeratore.Connection.Close() : taMisuraEnumeratore.Dispose()
            taMisuraEnumeratore = Nothing

            If dt_DRVEXPR_Modello IsNot Nothing Then dt_DRVEXPR_Modello.Dispose()
            dt_DRVEXPR_Modello = Nothing

            If adp_DRVEXPR_Modello IsNot Nothing Then adp_DRVEXPR_Modello.Dispose()
            adp_DRVEXPR_Modello = Nothing

            If taModello IsNot Nothing Then taModello.Connection.Close() : taModello.Dispose()
            taModello = Nothing

            If dt_DRVEXPR_ModelloMisuraOffline IsNot Nothing Then dt_DRVEXPR_ModelloMisuraOffline.Dispose()
            dt_DRVEXPR_ModelloMisuraOffline = Nothing

            If adp_DRVEXPR_ModelloMisuraOffline IsNot Nothing Then adp_DRVEXPR_ModelloMisuraOffline.Dispose()
            adp_DRVEXPR_ModelloMisuraOffline = Nothing

            If taModelloMisuraOffline IsNot Nothing Then taModelloMisuraOffline.Connection.Close() : taModelloMisuraOffline.Dispose()
            taModelloMisuraOffline = Nothing

            If dt_DRVEXPR_Parametro IsNot Nothing Then dt_DRVEXPR_Parametro.Dispose()
            dt_DRVEXPR_Parametro = Nothing

            If adp_DRVEXPR_Parametro IsNot Nothing Then adp_DRVEXPR_Parametro.Dispose()
            adp_DRVEXPR_Parametro = Nothing

            If taParametro IsNot Nothing Then taParametro.Connection.Close() : taParametro.Dispose()
            taParametro = Nothing

            If dt_DRVEXPR_ParametroEnumeratore IsNot Nothing Then dt_DRVEXPR_ParametroEnumeratore.Dispose()
            dt_DRVEXPR_ParametroEnumeratore = Nothing

            If adp_DRVEXPR_ParametroEnumeratore IsNot Nothing Then adp_DRVEXPR_ParametroEnumeratore.Dispose()
            adp_DRVEXPR_ParametroEnumeratore = Nothing

            If taParametroEnumeratore IsNot Nothing Then taParametroEnumeratore.Connection.Close() : taParametroEnumeratore.Dispose()
            taParametroEnumeratore = Nothing

            If dt_DRVEXPR_PaginaIndicatore IsNot Nothing Then dt_DRVEXPR_PaginaIndicatore.Dispose()
            dt_DRVEXPR_PaginaIndicatore = Nothing

            If adp_DRVEXPR_PaginaIndicatore IsNot Nothing Then adp_DRVEXPR_PaginaIndicatore.Dispose()
            adp_DRVEXPR_PaginaIndicatore = Nothing

            If taPaginaIndicatore IsNot Nothing Then taPaginaIndicatore.Connection.Close() : taPaginaIndicatore.Dispose()
            taPaginaIndicatore = Nothing

            If dt_DRVEXPR_EnumeratoreImmagine IsNot Nothing Then dt_DRVEXPR_EnumeratoreImmagine.Dispose()
            dt_DRVEXPR_EnumeratoreImmagine = Nothing

            If adp_DRVEXPR_EnumeratoreImmagine IsNot Nothing Then adp_DRVEXPR_EnumeratoreImmagine.Dispose()
            adp_DRVEXPR_EnumeratoreImmagine = Nothing

            If taEnumeratoreImmagine IsNot Nothing Then taEnumeratoreImmagine.Connection.Close() : taEnumeratoreImmagine.Dispose()
            taEnumeratoreImmagine = Nothing

            If dt_DRVEXPR_TabellaConfigurazione IsNot Nothing Then dt_DRVEXPR_TabellaConfigurazione.Dispose()
            dt_DRVEXPR_TabellaConfigurazione = Nothing

            If adp_DRVEXPR_TabellaConfigurazione IsNot Nothing Then adp_DRVEXPR_TabellaConfigurazione.Dispose()
            adp_DRVEXPR_TabellaConfigurazione = Nothing

            If taTabellaConfigurazione IsNot Nothing Then taTabellaConfigurazione.Connection.Close() : taTabellaConfigurazione.Dispose()
            taTabellaConfigurazione = Nothing

            If dtElencoLingue IsNot Nothing Then dtElencoLingue.Dispose()
            dtElencoLingue = Nothing

            If taElencoLingue IsNot Nothing Then taElencoLingue.Dispose()
            taElencoLingue = Nothing

            ' The culture step's command and connection are released here whether that step
            ' committed, rolled back or never ran.
            If cmd IsNot Nothing Then cmd.Dispose()
            cmd = Nothing

            If cn IsNot Nothing Then
                cn.Close()
                cn.Dispose()
            End If
            cn = Nothing

            ' Forces a full collection and blocks the worker until pending finalizers have run.
            ' This happens before the worker finishes, and so before RunWorkerCompleted.
            GC.Collect()
            GC.WaitForPendingFinalizers()

        End Try

    End Sub

    ''' <summary>
    ''' Raised on the thread that started the worker, so ProgressPercentage changes there, whatever
    ''' value DoWork passed.
    ''' </summary>
    Private Sub _backgroundWorker_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles _backgroundWorker.ProgressChanged
        Try
            ProgressPercentage = e.ProgressPercentage
        Catch ex As Exception
            Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Reports the outcome from _success with a status text and a modal message box. After the box
    ''' is dismissed, it enables the buttons again and closes the driver window, whether the import
    ''' succeeded or failed.
    ''' </summary>
    Private Sub _backgroundWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _backgroundWorker.RunWorkerCompleted
        Try

            Me._log.Info($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} Import finished...")

            If Me._success Then
                StatusDescription = Application.InteractionLayer.getResource("1026")
                ' MessageBox.Show blocks until the user dismisses it, so the buttons are enabled
                ' and the window is closed only afterwards.
                MessageBox.Show(Application.InteractionLayer.getResource("1026"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
            Else
                StatusDescription = Application.InteractionLayer.getResource("1088")
                MessageBox.Show(Application.InteractionLayer.getResource("1088"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
            End If

            ' The buttons are enabled again just before the window closes, so a view model that is
            ' reused starts ready for another run.
            ButtonDownloadEnabled = True
            ButtonImportEnabled = True
            ButtonCancelEnabled = True

            Application.InteractionLayer.closeWindows(GetType(ViewDriver))
        Catch ex As Exception
            Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Raised when the asynchronous download ends. A successful download hands _zipFileName to the
    ''' worker, and a failed or cancelled one ends the operation here without importing.
    ''' </summary>
    Private Sub _webClient_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles _webClient.DownloadFileCompleted
        Try
            Me._log.Info($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} Download finished...")

            ' A failed or cancelled download shows the same failure text as a failed import and
            ' enables the buttons again. No message box is shown, and the window stays open.
            If e.Error IsNot Nothing OrElse e.Cancelled Then
                Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} Download not completed: {If(e.Error IsNot Nothing, e.Error.Message, "cancelled")}")
                StatusDescription = Application.InteractionLayer.getResource("1088")
                ButtonDownloadEnabled = True
                ButtonImportEnabled = True
                ButtonCancelEnabled = True
                Return
            End If

            ' Starts the same import that the file-picker path uses, now reading the freshly
            ' downloaded zip.
            Me._backgroundWorker.RunWorkerAsync()
        Catch ex As Exception
            ' A failure here, for example a busy worker, is only logged. The buttons stay disabled
            ' because no other path enables them for this attempt.
            Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    Private Sub _webClient_DownloadProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs) Handles _webClient.DownloadProgressChanged
        Try
            ' TotalBytesToReceive is -1 when the server sends no length, and the guard then leaves
            ' the bar unchanged. For example, 512 of 2048 bytes gives Floor(25.0), which is 25.
            If e.TotalBytesToReceive > 0 Then ProgressPercentage = Math.Floor(e.BytesReceived / e.TotalBytesToReceive * 100)
        Catch ex As Exception
            Me._log.Error($"{Utility.whoIAm(MethodBase.GetCurrentMethod)} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

#End Region

End Class
