Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports System.Windows
Imports System.Windows.Threading
Imports Common
Imports QuavaTo.Common

''' <summary>
''' Drives the project page for the connected device. Setting MenuItemSelected picks one project
''' item: the logo, the analog sensor tables, the thermal protection table, the info page, an
''' external tool, or language editing. It then loads that item's file from the project folder and
''' shows its panel. Command handlers import, save, read and write items by building QueueItem
''' objects and enqueuing them on the request queue; read-all and write-all chain the items through
''' ProjectItems. Charts are made by filling HTML templates and writing fixed files in the js
''' folder. HandlePropertyChange rebuilds charts marked by _reloadChartRequested once IsBusy falls
''' back to False.
''' </summary>
<Runtime.InteropServices.Guid("C4186C44-9F7F-40C2-A7E2-0AFCA7CDADAB")>
Public Class ViewModelProject
    Inherits BaseViewModel

    ''' <summary>
    ''' Placeholders replaced in the chart HTML templates read from the js folder. They must match
    ''' the text in chartSensor.html and chartProtection.html exactly.
    ''' </summary>
    Private Const DATASETS_TAG As String = "{@@DATASETS@@}"
    ''' <summary>
    ''' XLABELS_TAG is filled only by buildChartProtection, while TICKSIZE and the two axis label
    ''' tags are filled only by buildChartSensor. A template that lacks a tag is left unchanged for
    ''' that part, because String.Replace does nothing when the text is not found.
    ''' </summary>
    Private Const XLABELS_TAG As String = "{@@XLABELS@@}"
    Private Const TICKSIZE As String = "{@@TICKSIZE@@}"
    Private Const XAXISLABEL As String = "{@@XAXISLABEL@@}"
    Private Const YAXISLABEL As String = "{@@YAXISLABEL@@}"

    ''' <summary>
    ''' The values 0 to 3 are the integer keys of _projectFilesDevice. The loaders look up the
    ''' literal keys 0, 1, 2 and 3, so these numbers must not change.
    ''' </summary>
    Public Enum PROJECT_ITEM As Byte
        ''' <summary>
        ''' The member names also serve as text keys. MenuItemSelected, ReadItem_Execute,
        ''' doWriteItemToDevice and UpdateOperationsAfterCommand compare the menu Value against
        ''' ToString of these members. Renaming a member therefore breaks the match with every menu
        ''' entry that carries the old name, as well as the integer key rule above.
        ''' </summary>
        LOGO = 0
        ANALOG_SENSORS = 1
        THERM_PROTECTIONS = 2
        INFO_PAGE = 3
        ''' <summary>
        ''' FW_UPDATE appears as an empty case in ReadItem_Execute and doWriteItemToDevice, so no
        ''' queue item is built for it. MenuItemSelected has no case for it at all. Selecting it
        ''' only hides every panel and leaves the four device buttons enabled.
        ''' </summary>
        FW_UPDATE = 4
        PLC = 5
        AVRGOV = 6
        PID = 7
        W_LANG_EDITING = 8
        DISPLAY = 9
    End Enum

    ''' <summary>
    ''' Filled once in the constructor from the model for the current device id. The constructor
    ''' then selects entry 0, so the order of this list decides which panel and loader run first
    ''' when the page opens.
    ''' </summary>
    Dim _menuItems As ObservableCollection(Of ComboboxListValue)
    ''' <summary>
    ''' Wraps the project items loaded for this device. Read-all and write-all ask it for the first
    ''' read or write type, for the next type in the chain after a given one, and for the file path
    ''' of each type inside the project folder.
    ''' </summary>
    Dim _projectItems As ProjectItems
    ''' <summary>
    ''' Every Select Case on the menu Value reads this field. It stays Nothing if the constructor
    ''' fails before selecting the first entry, and any handler that reads its Value then throws.
    ''' </summary>
    Dim _menuItemSelected As ComboboxListValue

    ''' <summary>
    ''' Panel visibilities start collapsed. The MenuItemSelected setter collapses all of them again
    ''' on every change and makes at most one visible. A Value with no matching case leaves every
    ''' panel hidden.
    ''' </summary>
    Dim _menuItemLogoVisibility As Visibility = Visibility.Collapsed
    Dim _menuItemAnalogSensorsVisibility As Visibility = Visibility.Collapsed
    Dim _menuItemThermProtectionsVisibility As Visibility = Visibility.Collapsed
    Dim _menuItemInfoPageVisibility As Visibility = Visibility.Collapsed
    Dim _menuItemPLCVisibility As Visibility = Visibility.Collapsed
    Dim _menuItemAVRGOVVisibility As Visibility = Visibility.Collapsed
    Dim _menuItemPIDVisibility As Visibility = Visibility.Collapsed
    Dim _menuItemDISPLAYVisibility As Visibility = Visibility.Collapsed
    Dim _menuItemTextEditingVisibility As Visibility = Visibility.Collapsed

    ''' <summary>
    ''' Sensor tab visibilities start collapsed. Only the constructor opens them, for each sensor
    ''' table whose configured length on the device is above zero. No code in this class hides a tab
    ''' again once it is shown.
    ''' </summary>
    Dim _tabItemPressVisibility As Visibility = Visibility.Collapsed
    Dim _tabItemTempVisibility As Visibility = Visibility.Collapsed
    Dim _tabItemFuelVisibility As Visibility = Visibility.Collapsed
    Dim _tabItemAuxsVisibility As Visibility = Visibility.Collapsed
    Dim _tabItemAux2Visibility As Visibility = Visibility.Collapsed

    ''' <summary>
    ''' Starts at 0 even when no Press table is configured. The constructor moves it only for tables
    ''' with a length above zero. With no tables configured the setter never runs, so every sensor
    ''' button keeps its initial collapsed state and no tab is visible.
    ''' </summary>
    Dim _selectedTabIndex As Integer = 0

    ''' <summary>
    ''' The device buttons start enabled. In this class only the PLC, AVRGOV, PID, DISPLAY and
    ''' language editing cases of MenuItemSelected set them to False, and the next menu change
    ''' enables them again.
    ''' </summary>
    Dim _buttonReadItemIsEnabled As Boolean = True
    Dim _buttonWriteItemIsEnabled As Boolean = True
    Dim _buttonReadAllIsEnabled As Boolean = True
    Dim _buttonWriteAllIsEnabled As Boolean = True

    ''' <summary>
    ''' These start collapsed, and SetSensorButtonVisibilityBasedOnIndexTab is their only writer.
    ''' That method collapses all five before showing one, so at most one sensor button is visible
    ''' at any time.
    ''' </summary>
    Dim _buttonVisibilityPress As Visibility = Visibility.Collapsed
    Dim _buttonVisibilityTemp As Visibility = Visibility.Collapsed
    Dim _buttonVisibilityFuel As Visibility = Visibility.Collapsed
    Dim _buttonVisibilityAUX As Visibility = Visibility.Collapsed
    Dim _buttonVisibilityAUX2 As Visibility = Visibility.Collapsed

    ''' <summary>
    ''' Assigned in the constructor from the application base directory and the device's model code.
    ''' copyAllTemplateFiles and copyTemplateFile both list its files. Neither can work before this
    ''' assignment, since the field is Nothing until then.
    ''' </summary>
    Dim _templateFolder As String
    ''' <summary>
    ''' A single font folder under the base directory, shared by all devices, unlike the template
    ''' folder, which is chosen per model. It is passed to each DeviceLanguages instance created
    ''' here.
    ''' </summary>
    Dim _fontFolder As String
    ''' <summary>
    ''' Logo display size in pixels, always twice the image size, as set by loadLogo and
    ''' ImportLogo_Execute. When no logo file exists, the values from the previous load are kept.
    ''' </summary>
    Dim _imageLogoWidth As Integer
    Dim _imageLogoHeight As Integer
    ''' <summary>
    ''' Full paths of the last file imported for each item, or empty. Each import clears its own
    ''' field before showing the dialog and sets it only after the user confirms.
    ''' doWriteItemToDevice prefers these paths over the project file whenever no explicit path is
    ''' passed.
    ''' </summary>
    Dim _currentFilenameLOGO As String = String.Empty
    Dim _currentFilenameSENS As String = String.Empty
    Dim _currentFilenameTHERM As String = String.Empty
    Dim _currentFilenameINFOP As String = String.Empty
    ''' <summary>
    ''' Starts enabled, and the language case sets it True again on every visit. Nothing in this
    ''' class sets it to False.
    ''' </summary>
    Dim _isButtonEditLangEnabled As Boolean = True
    ''' <summary>
    ''' Only the DISPLAY case writes this value, and it compares the channel type each time that
    ''' entry is selected. The initial True applies until the DISPLAY entry is selected for the
    ''' first time.
    ''' </summary>
    Dim _isButtonDISPLAYEnabled As Boolean = True

    ''' <summary>
    ''' Maps a PROJECT_ITEM value to a file name without folder. The loaders always combine it with
    ''' _projectFolder.
    ''' </summary>
    Dim _projectFilesDevice As Dictionary(Of Integer, String)

#Region "PROPERTIES"

    Public Property MenuItems As ObservableCollection(Of ComboboxListValue)
        Get
            Return _menuItems
        End Get
        Set(value As ObservableCollection(Of ComboboxListValue))
            _menuItems = value
            RaisePropertyChanged("MenuItems")
        End Set
    End Property

    Public Property MenuItemSelected As ComboboxListValue
        Get
            Return _menuItemSelected
        End Get
        Set(value As ComboboxListValue)
            ' The new value must not be Nothing, because its Value is read below.
            _menuItemSelected = value

            ' Every panel is hidden and every read and write button is enabled before the selected
            ' case runs, so only one panel is ever visible.
            MenuItemLogoVisibility = Visibility.Collapsed
            MenuItemAnalogSensorsVisibility = Visibility.Collapsed
            MenuItemThermProtectionsVisibility = Visibility.Collapsed
            MenuItemInfoPageVisibility = Visibility.Collapsed
            MenuItemPLCVisibility = Visibility.Collapsed
            MenuItemAVRGOVVisibility = Visibility.Collapsed
            MenuItemPIDVisibility = Visibility.Collapsed
            MenuItemDISPLAYVisibility = Visibility.Collapsed
            MenuItemTextEditingVisibility = Visibility.Collapsed

            ButtonReadItemIsEnabled = True
            ButtonWriteItemIsEnabled = True
            ButtonReadAllIsEnabled = True
            ButtonWriteAllIsEnabled = True

            ' Cases compare against the enum names as text, so a menu entry's Value must be
            ' exactly a name such as "LOGO" or "ANALOG_SENSORS".
            Select Case _menuItemSelected.Value
                Case PROJECT_ITEM.LOGO.ToString
                    loadLogo()
                    MenuItemLogoVisibility = Visibility.Visible
                Case PROJECT_ITEM.ANALOG_SENSORS.ToString
                    ' The sensors are loaded before the five charts are built, because each chart
                    ' reads its table from Sensors. If the load failed and Sensors is Nothing,
                    ' each chart build throws before clearing its property. The error is only
                    ' logged, and the charts from before stay in place.
                    loadSensors()
                    doShowChartPress()
                    doShowChartTemp()
                    doShowChartFuel()
                    doShowChartAuxs()
                    doShowChartAux2()
                    MenuItemAnalogSensorsVisibility = Visibility.Visible
                Case PROJECT_ITEM.THERM_PROTECTIONS.ToString
                    ' Same order for the protection table: the chart reads ThermProtection, which
                    ' loadThermProtections has just set or cleared. With Nothing, the chart file
                    ' is rewritten as an empty page.
                    loadThermProtections()
                    doShowChartThermProtection()
                    MenuItemThermProtectionsVisibility = Visibility.Visible
                Case PROJECT_ITEM.INFO_PAGE.ToString
                    ' The info page has no chart, so the loader is the only step before the panel
                    ' is shown.
                    loadInfoPageFile()
                    MenuItemInfoPageVisibility = Visibility.Visible
                ' PLC, AVRGOV, PID, DISPLAY and language editing have no read or write queue item,
                ' so all four device buttons are disabled for them.
                Case PROJECT_ITEM.PLC.ToString
                    MenuItemPLCVisibility = Visibility.Visible
                    ButtonReadItemIsEnabled = False
                    ButtonWriteItemIsEnabled = False
                    ButtonReadAllIsEnabled = False
                    ButtonWriteAllIsEnabled = False
                Case PROJECT_ITEM.AVRGOV.ToString
                    MenuItemAVRGOVVisibility = Visibility.Visible
                    ButtonReadItemIsEnabled = False
                    ButtonWriteItemIsEnabled = False
                    ButtonReadAllIsEnabled = False
                    ButtonWriteAllIsEnabled = False
                Case PROJECT_ITEM.PID.ToString
                    MenuItemPIDVisibility = Visibility.Visible
                    ButtonReadItemIsEnabled = False
                    ButtonWriteItemIsEnabled = False
                    ButtonReadAllIsEnabled = False
                    ButtonWriteAllIsEnabled = False
                Case PROJECT_ITEM.DISPLAY.ToString
                    MenuItemDISPLAYVisibility = Visibility.Visible
                    ButtonReadItemIsEnabled = False
                    ButtonWriteItemIsEnabled = False
                    ButtonReadAllIsEnabled = False
                    ButtonWriteAllIsEnabled = False

                    ' The DISPLAY tool button is enabled only when the current channel is of type
                    ' CX01.
                    IsButtonDISPLAYEnabled = _channel.Type = Channel.CHANNEL_TYPE.CX01
                Case PROJECT_ITEM.W_LANG_EDITING.ToString
                    ' The language set is created once and then kept, so edits survive switching
                    ' between menu items. Saving stays disabled until a file has been loaded.
                    If DeviceLanguages Is Nothing Then
                        DeviceLanguages = New DeviceLanguages(_fontFolder)
                        DeviceLanguages.IsButtonSaveLangEnabled = False
                    End If
                    MenuItemTextEditingVisibility = Visibility.Visible
                    ButtonReadItemIsEnabled = False
                    ButtonWriteItemIsEnabled = False
                    ButtonReadAllIsEnabled = False
                    ButtonWriteAllIsEnabled = False
                    IsButtonEditLangEnabled = True
            End Select
            ' The change is raised only after the loader and visibility updates have run. Anything
            ' bound to MenuItemSelected therefore sees the new entry with its data and panel
            ' already in place.
            RaisePropertyChanged("MenuItemSelected")
        End Set
    End Property

    Public Property MenuItemLogoVisibility As Visibility
        Get
            Return _menuItemLogoVisibility
        End Get
        Set(value As Visibility)
            _menuItemLogoVisibility = value
            RaisePropertyChanged("MenuItemLogoVisibility")
        End Set
    End Property

    Public Property MenuItemAnalogSensorsVisibility As Visibility
        Get
            Return _menuItemAnalogSensorsVisibility
        End Get
        Set(value As Visibility)
            _menuItemAnalogSensorsVisibility = value
            RaisePropertyChanged("MenuItemAnalogSensorsVisibility")
        End Set
    End Property

    Public Property MenuItemThermProtectionsVisibility As Visibility
        Get
            Return _menuItemThermProtectionsVisibility
        End Get
        Set(value As Visibility)
            _menuItemThermProtectionsVisibility = value
            RaisePropertyChanged("MenuItemThermProtectionsVisibility")
        End Set
    End Property

    Public Property MenuItemInfoPageVisibility As Visibility
        Get
            Return _menuItemInfoPageVisibility
        End Get
        Set(value As Visibility)
            _menuItemInfoPageVisibility = value
            RaisePropertyChanged("MenuItemInfoPageVisibility")
        End Set
    End Property

    Public Property MenuItemPLCVisibility As Visibility
        Get
            Return _menuItemPLCVisibility
        End Get
        Set(value As Visibility)
            _menuItemPLCVisibility = value
            RaisePropertyChanged("MenuItemPLCVisibility")
        End Set
    End Property

    Public Property MenuItemAVRGOVVisibility As Visibility
        Get
            Return _menuItemAVRGOVVisibility
        End Get
        Set(value As Visibility)
            _menuItemAVRGOVVisibility = value
            RaisePropertyChanged("MenuItemAVRGOVVisibility")
        End Set
    End Property

    Public Property MenuItemPIDVisibility As Visibility
        Get
            Return _menuItemPIDVisibility
        End Get
        Set(value As Visibility)
            _menuItemPIDVisibility = value
            RaisePropertyChanged("MenuItemPIDVisibility")
        End Set
    End Property

    Public Property MenuItemDISPLAYVisibility As Visibility
        Get
            Return _menuItemDISPLAYVisibility
        End Get
        Set(value As Visibility)
            _menuItemDISPLAYVisibility = value
            RaisePropertyChanged("MenuItemDISPLAYVisibility")
        End Set
    End Property

    Public Property MenuItemTextEditingVisibility As Visibility
        Get
            Return _menuItemTextEditingVisibility
        End Get
        Set(value As Visibility)
            _menuItemTextEditingVisibility = value
            RaisePropertyChanged("MenuItemTextEditingVisibility")
        End Set
    End Property

    Public Property TabItemPressVisibility As Visibility
        Get
            Return _tabItemPressVisibility
        End Get
        Set(value As Visibility)
            _tabItemPressVisibility = value
            RaisePropertyChanged("TabItemPressVisibility")
        End Set
    End Property

    Public Property TabItemTempVisibility As Visibility
        Get
            Return _tabItemTempVisibility
        End Get
        Set(value As Visibility)
            _tabItemTempVisibility = value
            RaisePropertyChanged("TabItemTempVisibility")
        End Set
    End Property

    Public Property TabItemFuelVisibility As Visibility
        Get
            Return _tabItemFuelVisibility
        End Get
        Set(value As Visibility)
            _tabItemFuelVisibility = value
            RaisePropertyChanged("TabItemFuelVisibility")
        End Set
    End Property

    Public Property TabItemAuxsVisibility As Visibility
        Get
            Return _tabItemAuxsVisibility
        End Get
        Set(value As Visibility)
            _tabItemAuxsVisibility = value
            RaisePropertyChanged("TabItemAuxsVisibility")
        End Set
    End Property

    Public Property TabItemAux2Visibility As Visibility
        Get
            Return _tabItemAux2Visibility
        End Get
        Set(value As Visibility)
            _tabItemAux2Visibility = value
            RaisePropertyChanged("TabItemAux2Visibility")
        End Set
    End Property

    Public Property SelectedTabIndex As Integer
        Get
            Return _selectedTabIndex
        End Get
        Set(value As Integer)
            _selectedTabIndex = value
            ' The button visibility is updated before SelectedTabIndex reports its change. A
            ' binding that reacts to the tab change therefore already finds the matching sensor
            ' button visible.
            SetSensorButtonVisibilityBasedOnIndexTab(_selectedTabIndex)
            RaisePropertyChanged("SelectedTabIndex")
        End Set
    End Property

    Public Property ButtonReadItemIsEnabled As Boolean
        Get
            Return _buttonReadItemIsEnabled
        End Get
        Set(value As Boolean)
            _buttonReadItemIsEnabled = value
            RaisePropertyChanged("ButtonReadItemIsEnabled")
        End Set
    End Property

    Public Property ButtonWriteItemIsEnabled As Boolean
        Get
            Return _buttonWriteItemIsEnabled
        End Get
        Set(value As Boolean)
            _buttonWriteItemIsEnabled = value
            RaisePropertyChanged("ButtonWriteItemIsEnabled")
        End Set
    End Property

    Public Property ButtonReadAllIsEnabled As Boolean
        Get
            Return _buttonReadAllIsEnabled
        End Get
        Set(value As Boolean)
            _buttonReadAllIsEnabled = value
            RaisePropertyChanged("ButtonReadAllIsEnabled")
        End Set
    End Property

    Public Property ButtonWriteAllIsEnabled As Boolean
        Get
            Return _buttonWriteAllIsEnabled
        End Get
        Set(value As Boolean)
            _buttonWriteAllIsEnabled = value
            RaisePropertyChanged("ButtonWriteAllIsEnabled")
        End Set
    End Property


    Public Property ImageLogoWidth As Integer
        Get
            Return _imageLogoWidth
        End Get
        Set(value As Integer)
            _imageLogoWidth = value
            RaisePropertyChanged("ImageLogoWidth")
        End Set
    End Property

    Public Property ImageLogoHeight As Integer
        Get
            Return _imageLogoHeight
        End Get
        Set(value As Integer)
            _imageLogoHeight = value
            RaisePropertyChanged("ImageLogoHeight")
        End Set
    End Property

    ''' <summary>
    ''' Has no setter and raises no change in this class, so its value is read when a binding
    ''' evaluates it. Two fixed resource texts are chosen, depending on whether the device's
    ''' firmware update parameters hold any text.
    ''' </summary>
    Public ReadOnly Property ButtonPLCDescription As String
        Get
            ' Whitespace-only parameters count as empty, so the button shows the text for the case
            ' without parameters.
            If String.IsNullOrEmpty(Device.FwUpdateParametri) Or String.IsNullOrWhiteSpace(Device.FwUpdateParametri) Then
                Return Application.InteractionLayer.getResource("1279")
            End If
            Return Application.InteractionLayer.getResource("1278")
        End Get
    End Property

    ''' <summary>
    ''' A fixed resource text, independent of device state, unlike the PLC description. The PID and
    ''' DISPLAY descriptions below follow the same pattern with their own resource keys.
    ''' </summary>
    Public ReadOnly Property ButtonAVRGOVDescription As String
        Get
            Return Application.InteractionLayer.getResource("20089")
        End Get
    End Property

    Public ReadOnly Property ButtonPIDDescription As String
        Get
            Return Application.InteractionLayer.getResource("20090")
        End Get
    End Property

    Public ReadOnly Property ButtonDISPLAYDescription As String
        Get
            Return Application.InteractionLayer.getResource("20108")
        End Get
    End Property

    Public Property ButtonVisibilityPress As Visibility
        Get
            Return _buttonVisibilityPress
        End Get
        Set(value As Visibility)
            _buttonVisibilityPress = value
            RaisePropertyChanged("ButtonVisibilityPress")
        End Set
    End Property

    Public Property ButtonVisibilityTemp As Visibility
        Get
            Return _buttonVisibilityTemp
        End Get
        Set(value As Visibility)
            _buttonVisibilityTemp = value
            RaisePropertyChanged("ButtonVisibilityTemp")
        End Set
    End Property

    Public Property ButtonVisibilityFuel As Visibility
        Get
            Return _buttonVisibilityFuel
        End Get
        Set(value As Visibility)
            _buttonVisibilityFuel = value
            RaisePropertyChanged("ButtonVisibilityFuel")
        End Set
    End Property

    Public Property ButtonVisibilityAUX As Visibility
        Get
            Return _buttonVisibilityAUX
        End Get
        Set(value As Visibility)
            _buttonVisibilityAUX = value
            RaisePropertyChanged("ButtonVisibilityAUX")
        End Set
    End Property

    Public Property ButtonVisibilityAUX2 As Visibility
        Get
            Return _buttonVisibilityAUX2
        End Get
        Set(value As Visibility)
            _buttonVisibilityAUX2 = value
            RaisePropertyChanged("ButtonVisibilityAUX2")
        End Set
    End Property

    Public Property IsButtonEditLangEnabled As Boolean
        Get
            Return _isButtonEditLangEnabled
        End Get
        Set(value As Boolean)
            _isButtonEditLangEnabled = value
            RaisePropertyChanged("IsButtonEditLangEnabled")
        End Set
    End Property

    Public Property IsButtonDISPLAYEnabled As Boolean
        Get
            Return _isButtonDISPLAYEnabled
        End Get
        Set(value As Boolean)
            _isButtonDISPLAYEnabled = value
            RaisePropertyChanged("IsButtonDISPLAYEnabled")
        End Set
    End Property

#End Region

#Region "DELEGATE COMMANDS DEFINITION"

    ''' <summary>
    ''' Each command field is assigned exactly once, in the constructor, and exposed through a
    ''' read-only property. If the menu or project item load throws first, these stay Nothing and
    ''' the bound buttons have no command.
    ''' </summary>
    Dim _readItem As DelegateCommand
    Dim _readAll As DelegateCommand
    Dim _openFolder As DelegateCommand

    Dim _writeItem As DelegateCommand
    Dim _writeAll As DelegateCommand
    Dim _importInfoPage As DelegateCommand
    Dim _saveInfoPage As DelegateCommand

    Dim _importLogo As DelegateCommand
    Dim _openLogo As DelegateCommand

    Dim _importAnalogSensors As DelegateCommand
    Dim _saveAnalogSensors As DelegateCommand
    Dim _importThermProtections As DelegateCommand
    Dim _saveThermProtections As DelegateCommand

    Dim _showChartPress As DelegateCommand
    Dim _showChartFuel As DelegateCommand
    Dim _showChartTemp As DelegateCommand
    Dim _showChartAuxs As DelegateCommand
    Dim _showChartAux2 As DelegateCommand
    Dim _showChartProtections As DelegateCommand

    Dim _runPLC As DelegateCommand
    Dim _runAVRGOV As DelegateCommand
    Dim _runPID As DelegateCommand
    Dim _runDISPLAY As DelegateCommand

    Dim _editLang As DelegateCommand
    Dim _saveLang As DelegateCommand

    Dim _convertPressOnUmSelected As DelegateCommand
    Dim _convertTempOnUmSelected As DelegateCommand

    Dim _deleteRow As DelegateCommand
    Dim _interpolateRow As DelegateCommand

    Public ReadOnly Property ReadItem As DelegateCommand
        Get
            Return _readItem
        End Get
    End Property

    Public ReadOnly Property ReadAll As DelegateCommand
        Get
            Return _readAll
        End Get
    End Property

    Public ReadOnly Property OpenFolder As DelegateCommand
        Get
            Return _openFolder
        End Get
    End Property

    Public ReadOnly Property WriteItem As DelegateCommand
        Get
            Return _writeItem
        End Get
    End Property

    Public ReadOnly Property WriteAll As DelegateCommand
        Get
            Return _writeAll
        End Get
    End Property

    Public ReadOnly Property ImportInfoPage As DelegateCommand
        Get
            Return _importInfoPage
        End Get
    End Property

    Public ReadOnly Property SaveInfoPage As DelegateCommand
        Get
            Return _saveInfoPage
        End Get
    End Property

    Public ReadOnly Property ImportLogo As DelegateCommand
        Get
            Return _importLogo
        End Get
    End Property

    Public ReadOnly Property OpenLogo As DelegateCommand
        Get
            Return _openLogo
        End Get
    End Property

    Public ReadOnly Property ImportAnalogSensors As DelegateCommand
        Get
            Return _importAnalogSensors
        End Get
    End Property

    Public ReadOnly Property SaveAnalogSensors As DelegateCommand
        Get
            Return _saveAnalogSensors
        End Get
    End Property

    Public ReadOnly Property ImportThermProtections As DelegateCommand
        Get
            Return _importThermProtections
        End Get
    End Property

    Public ReadOnly Property SaveThermProtections As DelegateCommand
        Get
            Return _saveThermProtections
        End Get
    End Property

    Public ReadOnly Property ShowChartPress As DelegateCommand
        Get
            Return _showChartPress
        End Get
    End Property

    Public ReadOnly Property ShowChartFuel As DelegateCommand
        Get
            Return _showChartFuel
        End Get
    End Property

    Public ReadOnly Property ShowChartTemp As DelegateCommand
        Get
            Return _showChartTemp
        End Get
    End Property

    Public ReadOnly Property ShowChartAuxs As DelegateCommand
        Get
            Return _showChartAuxs
        End Get
    End Property

    Public ReadOnly Property ShowChartAux2 As DelegateCommand
        Get
            Return _showChartAux2
        End Get
    End Property

    Public ReadOnly Property ShowChartProtections As DelegateCommand
        Get
            Return _showChartProtections
        End Get
    End Property

    Public ReadOnly Property RunPLC As DelegateCommand
        Get
            Return _runPLC
        End Get
    End Property

    Public ReadOnly Property RunAVRGOV As DelegateCommand
        Get
            Return _runAVRGOV
        End Get
    End Property

    Public ReadOnly Property RunPID As DelegateCommand
        Get
            Return _runPID
        End Get
    End Property

    Public ReadOnly Property RunDISPLAY As DelegateCommand
        Get
            Return _runDISPLAY
        End Get
    End Property

    Public ReadOnly Property EditLang As DelegateCommand
        Get
            Return _editLang
        End Get
    End Property

    Public ReadOnly Property SaveLang As DelegateCommand
        Get
            Return _saveLang
        End Get
    End Property

    Public ReadOnly Property ConvertPressOnUmSelected() As DelegateCommand
        Get
            Return _convertPressOnUmSelected
        End Get
    End Property

    Public ReadOnly Property ConvertTempOnUmSelected() As DelegateCommand
        Get
            Return _convertTempOnUmSelected
        End Get
    End Property

    Public ReadOnly Property DeleteRow() As DelegateCommand
        Get
            Return _deleteRow
        End Get
    End Property

    Public ReadOnly Property InterpolateRow() As DelegateCommand
        Get
            Return _interpolateRow
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Runs in a fixed order: connect if recognized, load the menu and project items, create the
    ''' commands, prepare the template and font folders, load the stored file names, open the
    ''' configured sensor tabs, and select the first menu entry. An exception stops the sequence at
    ''' the failing step and is only logged.
    ''' </summary>
    Sub New()
        MyBase.New("ViewModelProject", Application.InteractionLayer.getResource("1074"))
        Try
            ' Uses the same three flags as the read and write commands. In this class, only
            ' SaveAnalogSensors_Execute passes True as the first flag.
            CheckDeviceConnectedAndRecognized(False, True, False)
            If Device.IsDeviceRecognized Then
                ' The password read is queued only when the device was recognized, the channel
                ' opened and the device reports passwords.
                connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
                If Application.InteractionLayer.Device.IsChannelOpen AndAlso _device.IsPswAvailable Then
                    Dim item As QueueItem = New QueueItem(QueueItem.ITEM_TYPE.READ_DEVICE_PASSWORDS)
                    _requestQueue.enqueue(item)
                End If
            End If

            ' Both loads key on the device id from Device. The menu list comes first, because the
            ' last step of the constructor selects its entry 0.
            _menuItems = Model.loadMenuProject(Device.IdDispositivo)
            _projectItems = New ProjectItems(Model.loadProjectItems(Device.IdDispositivo))

            ' Every CanExecute in this class returns True. Any enabling or disabling of these
            ' buttons comes from the IsEnabled and visibility properties, not from the commands.
            _readItem = New DelegateCommand(AddressOf Me.ReadItem_Execute, AddressOf Me.ReadItem_CanExecute)
            _readAll = New DelegateCommand(AddressOf Me.ReadAll_Execute, AddressOf Me.ReadAll_CanExecute)
            _openFolder = New DelegateCommand(AddressOf Me.OpenFolder_Execute, AddressOf Me.OpenFolder_CanExecute)
            _writeItem = New DelegateCommand(AddressOf Me.WriteItem_Execute, AddressOf Me.WriteItem_CanExecute)
            _writeAll = New DelegateCommand(AddressOf Me.WriteAll_Execute, AddressOf Me.WriteAll_CanExecute)
            _importInfoPage = New DelegateCommand(AddressOf Me.ImportInfoPage_Execute, AddressOf Me.ImportInfoPage_CanExecute)
            _saveInfoPage = New DelegateCommand(AddressOf Me.SaveInfoPage_Execute, AddressOf Me.SaveInfoPage_CanExecute)
            _importLogo = New DelegateCommand(AddressOf Me.ImportLogo_Execute, AddressOf Me.ImportLogo_CanExecute)
            _openLogo = New DelegateCommand(AddressOf Me.OpenLogo_Execute, AddressOf Me.OpenLogo_CanExecute)
            _importAnalogSensors = New DelegateCommand(AddressOf Me.ImportAnalogSensors_Execute, AddressOf Me.ImportAnalogSensors_CanExecute)
            _saveAnalogSensors = New DelegateCommand(AddressOf Me.SaveAnalogSensors_Execute, AddressOf Me.SaveAnalogSensors_CanExecute)
            _importThermProtections = New DelegateCommand(AddressOf Me.ImportThermProtections_Execute, AddressOf Me.ImportThermProtections_CanExecute)
            _saveThermProtections = New DelegateCommand(AddressOf Me.SaveThermProtections_Execute, AddressOf Me.SaveThermProtections_CanExecute)
            _showChartPress = New DelegateCommand(AddressOf Me.ShowChartPress_Execute, AddressOf Me.ShowChartPress_CanExecute)
            _showChartTemp = New DelegateCommand(AddressOf Me.ShowChartTemp_Execute, AddressOf Me.ShowChartTemp_CanExecute)
            _showChartFuel = New DelegateCommand(AddressOf Me.ShowChartFuel_Execute, AddressOf Me.ShowChartFuel_CanExecute)
            _showChartAuxs = New DelegateCommand(AddressOf Me.ShowChartAuxs_Execute, AddressOf Me.ShowChartAuxs_CanExecute)
            _showChartAux2 = New DelegateCommand(AddressOf Me.ShowChartAux2_Execute, AddressOf Me.ShowChartAux2_CanExecute)
            _showChartProtections = New DelegateCommand(AddressOf Me.ShowChartProtections_Execute, AddressOf Me.ShowChartProtections_CanExecute)
            _runPLC = New DelegateCommand(AddressOf Me.RunPLC_Execute, AddressOf Me.RunPLC_CanExecute)
            _runAVRGOV = New DelegateCommand(AddressOf Me.RunAVRGOV_Execute, AddressOf Me.RunAVRGOV_CanExecute)
            _runPID = New DelegateCommand(AddressOf Me.RunPID_Execute, AddressOf Me.RunPID_CanExecute)
            _runDISPLAY = New DelegateCommand(AddressOf Me.RunDISPLAY_Execute, AddressOf Me.RunDISPLAY_CanExecute)

            _editLang = New DelegateCommand(AddressOf Me.EditLang_Execute, AddressOf Me.EditLang_CanExecute)
            _saveLang = New DelegateCommand(AddressOf Me.SaveLang_Execute, AddressOf Me.SaveLang_CanExecute)

            _convertPressOnUmSelected = New DelegateCommand(AddressOf ConvertPressOnUmSelected_Execute, AddressOf ConvertPressOnUmSelected_CanExecute)
            _convertTempOnUmSelected = New DelegateCommand(AddressOf ConvertTempOnUmSelected_Execute, AddressOf ConvertTempOnUmSelected_CanExecute)

            ' The row commands take the row index as their execute parameter. Their CanExecute
            ' methods are declared As Object but still return True.
            _deleteRow = New DelegateCommand(AddressOf DeleteRow_Execute, AddressOf DeleteRow_CanExecute)
            _interpolateRow = New DelegateCommand(AddressOf InterpolateRow_Execute, AddressOf InterpolateRow_CanExecute)

            ' Templates are kept per model code, so each device model starts from its own set of
            ' project files.
            _templateFolder = String.Format("{0}Repository\Projects\Templates\{1}", AppDomain.CurrentDomain.BaseDirectory, _device.CodiceModello)

            ' This must run after _templateFolder is set, because the copy reads from that folder.
            copyAllTemplateFiles()

            ' The font folder path does not include the model code, so every device model shares
            ' the same fonts. The template folder, by contrast, is chosen per model.
            _fontFolder = String.Format("{0}Repository\Projects\Fonts", AppDomain.CurrentDomain.BaseDirectory)
            ' DeviceLanguages reads the font files from this folder, so it has to exist.
            Directory.CreateDirectory(_fontFolder)

            ' This must be loaded before MenuItemSelected is set below. The loaders it triggers
            ' read _projectFilesDevice and would fail on Nothing.
            _projectFilesDevice = Model.loadProjectFilesByDevice(_device.IdDispositivo)

            ' The tabs are tested from the last to the first, so the lowest configured tab is the
            ' one left selected. Example: Temp and Fuel configured, Press not, gives
            ' SelectedTabIndex 2 then 1, ending on Temp.
            If _device.Aux2SensorTableLenCfg > 0 Then
                ' Setting SelectedTabIndex also updates the sensor button visibility through its
                ' setter, so only the button of the finally chosen tab stays visible.
                SelectedTabIndex = 4
                TabItemAux2Visibility = Visibility.Visible
            End If
            If _device.AuxSensorTableLenCfg > 0 Then
                SelectedTabIndex = 3
                TabItemAuxsVisibility = Visibility.Visible
            End If
            If _device.FuelSensorTableLenCfg > 0 Then
                SelectedTabIndex = 2
                TabItemFuelVisibility = Visibility.Visible
            End If
            If _device.TempSensorTableLenCfg > 0 Then
                SelectedTabIndex = 1
                TabItemTempVisibility = Visibility.Visible
            End If
            If _device.PressSensorTableLenCfg > 0 Then
                SelectedTabIndex = 0
                TabItemPressVisibility = Visibility.Visible
            End If

            ' Selecting the first menu entry runs its loader and shows its panel. This needs at
            ' least one menu item; with an empty list the index throws and is only logged.
            MenuItemSelected = _menuItems(0)
            ' This is the only place in the class that sets BrowserVisibility to Visible.
            ' ReadItem_Execute and doWriteItemToDevice collapse it for the sensor and protection
            ' items, and this class does not show it again afterwards.
            BrowserVisibility = Visibility.Visible
        Catch ex As Exception
            ' Logging is the only handling here. Fields assigned after the failing step keep their
            ' defaults, so the page can open half-initialized, for example with no commands or no
            ' selected menu entry.
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Shows the blank image first, then the device's logo file if it exists, and sizes the view to
    ''' twice the image. IsBusy is raised for the duration and cleared in Finally, even after an
    ''' error.
    ''' </summary>
    Private Sub loadLogo()
        Dim logofileName As String = String.Empty
        Try
            IsBusy = True

            logofileName = "Logo.bmp"
            ' Key 0 is PROJECT_ITEM.LOGO. Without a stored name, the default "Logo.bmp" in the
            ' project folder is used.
            If _projectFilesDevice.ContainsKey(0) Then
                logofileName = _projectFilesDevice((0))
            End If

            ' The blank image is shown first, so a missing logo file leaves the view empty rather
            ' than showing the previous device's logo.
            ImageLogoSource = loadSourceImage(Path.Combine(_projectMainFolder, "void.bmp"))

            Dim logoPath As String = System.IO.Path.Combine(_projectFolder, logofileName)
            If File.Exists(logoPath) Then
                ImageLogoSource = loadSourceImage(logoPath)

                ' Using disposes the System.Drawing image as soon as the width and height are
                ' read. An undisposed image from FromFile keeps the file locked, which would stop
                ' the external editor or a device read from replacing it.
                Using logoImage = System.Drawing.Image.FromFile(logoPath)
                    ' The logo is displayed at twice its pixel size. Example: 128 x 64 is shown as 256
                    ' x 128.
                    ImageLogoWidth = logoImage.Width * 2
                    ImageLogoHeight = logoImage.Height * 2
                End Using
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new InfoPage from the project file and hands it to the InfoPage property only after
    ''' load returns. A load that throws never leaves a half-filled page bound to the view.
    ''' </summary>
    Private Sub loadInfoPageFile()
        Dim infoPagefileName As String = String.Empty
        Try
            IsBusy = True

            infoPagefileName = "Infopage.ipg"
            ' Key 3 is PROJECT_ITEM.INFO_PAGE. A file that fails to load leaves InfoPage as
            ' Nothing through the catch.
            If _projectFilesDevice.ContainsKey(3) Then
                infoPagefileName = _projectFilesDevice((3))
            End If

            Dim infoPagePath As String = System.IO.Path.Combine(_projectFolder, infoPagefileName)
            ' This local hides the _infoPage member that saveInfoPageFile reads. Inside this
            ' method, _infoPage means the new page, which has not yet been assigned to the
            ' property.
            Dim _infoPage As InfoPage = New InfoPage()
            _infoPage.load(infoPagePath)
            Me.InfoPage = _infoPage
        Catch ex As Exception
            Me.InfoPage = Nothing

            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' Writes the loaded info page to the given path. With no page loaded it writes nothing and
    ''' shows nothing. Exceptions from save are only logged, and the Sub returns no result, so
    ''' callers cannot tell a failed save from a successful one.
    ''' </summary>
    Private Sub saveInfoPageFile(infoPagefilePath As String, Optional showMessage As Boolean = True)
        Try
            IsBusy = True

            If (_infoPage IsNot Nothing) Then
                ' The success message is shown only when save returns True and showMessage is set.
                ' A False return passes silently.
                If _infoPage.save(infoPagefilePath) Then
                    If showMessage Then
                        MessageBox.Show(Application.InteractionLayer.getResource("1010"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
                    End If
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the info page: a new Sensors bound to the current device is loaded and
    ''' assigned only on success. A failure sets Sensors to Nothing, which makes the chart builds
    ''' that follow fail and be logged.
    ''' </summary>
    Private Sub loadSensors()
        Dim newSensors As Sensors = Nothing
        Dim sensorsfileName As String = String.Empty
        Try
            IsBusy = True

            sensorsfileName = "Sensors.sns"
            ' Key 1 is PROJECT_ITEM.ANALOG_SENSORS. The file is parsed with the user's culture, so
            ' decimal separators follow the user settings.
            If _projectFilesDevice.ContainsKey(1) Then
                sensorsfileName = _projectFilesDevice((1))
            End If

            Dim sensorsPath As String = System.IO.Path.Combine(_projectFolder, sensorsfileName)
            newSensors = New Sensors(_device)
            newSensors.load(sensorsPath, _user.Culture)
            Me.Sensors = newSensors
        Catch ex As Exception
            Me.Sensors = Nothing

            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' Unlike saveInfoPageFile, the message here does not depend on a return value from save. It
    ''' appears whenever save returns without throwing and showMessage is True.
    ''' </summary>
    Private Sub saveAnalogSensorsFile(sensorfilePath As String, Optional showMessage As Boolean = True)
        Try


            IsBusy = True

            ' With no sensors loaded nothing is written and no message appears.
            If (_sensors IsNot Nothing) Then
                _sensors.save(sensorfilePath)
                If showMessage Then
                    MessageBox.Show(Application.InteractionLayer.getResource("1019"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' Loads the protection table from the project folder into ThermProtection. No culture is
    ''' passed to this load, unlike the sensor load, which uses the user's culture.
    ''' </summary>
    Private Sub loadThermProtections()
        Dim newProtection As Protection = Nothing
        Dim protectionsfileName As String = String.Empty
        Try
            IsBusy = True

            protectionsfileName = "Protections.pro"
            ' Key 2 is PROJECT_ITEM.THERM_PROTECTIONS. On a load failure ThermProtection is set to
            ' Nothing.
            If _projectFilesDevice.ContainsKey(2) Then
                protectionsfileName = _projectFilesDevice((2))
            End If

            Dim protectionsPath As String = System.IO.Path.Combine(_projectFolder, protectionsfileName)
            newProtection = New Protection
            newProtection.load(protectionsPath)
            ThermProtection = newProtection

        Catch ex As Exception
            ThermProtection = Nothing

            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            IsBusy = False
        End Try
    End Sub

    ''' <summary>
    ''' Same shape as saveAnalogSensorsFile, with resource 1020 for the message. Nothing is written
    ''' when no protection table is loaded.
    ''' </summary>
    Private Sub saveThermProtectionsFile(protectionfilePath As String, Optional showMessage As Boolean = True)
        Try
            IsBusy = True

            If (_thermProtection IsNot Nothing) Then
                _thermProtection.save(protectionfilePath)
                If showMessage Then
                    MessageBox.Show(Application.InteractionLayer.getResource("1020"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
                End If
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        Finally
            IsBusy = False
        End Try
    End Sub


    ''' <summary>
    ''' Asks whether to pick a workbook or use the project default, loads it into the kept
    ''' DeviceLanguages and, on success, opens the language selector. A load that returns False
    ''' shows resource 20099 and opens nothing.
    ''' </summary>
    Private Sub doLoadLanguageXLSFile()
        Try
            Dim fileNameXLS As String = Path.Combine(_projectFolder, "Languages_Default.xlsx")

            ' The set is also created here, so this command works even if the language menu entry
            ' was never selected. This path does not touch IsButtonSaveLangEnabled, unlike the
            ' creation in MenuItemSelected.
            If (DeviceLanguages Is Nothing) Then
                DeviceLanguages = New DeviceLanguages(_fontFolder)
            End If

            ' Yes lets the user pick another Excel file. No loads "Languages_Default.xlsx" from
            ' the project folder. Cancelling the dialog aborts without loading.
            If MessageBox.Show(Application.InteractionLayer.getResource("20098"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                ' The dialog opens in UserDefaultSaveFolder, which the save commands in this class
                ' update to the folder of each successful save. Both .xlsx and .xls files can be
                ' picked.
                Dim openFileDlg As Microsoft.Win32.FileDialog = New Microsoft.Win32.OpenFileDialog With {
                    .InitialDirectory = UserDefaultSaveFolder,
                    .FileName = "Languages_Default.xlsx",
                    .DefaultExt = ".xlsx",
                    .Filter = "Excel files (*.xlsx,*.xls)|*.xlsx;*.xls"
                }

                'Show open file dialog box
                Dim result As Nullable(Of Boolean) = openFileDlg.ShowDialog()

                ' ShowDialog returns a nullable Boolean. Comparing it with True treats both False
                ' and Nothing as a cancel, so either result returns without loading anything.
                If result = True Then
                    fileNameXLS = openFileDlg.FileName
                Else
                    Return
                End If
            End If

            _log.Info(String.Format("Loading Excel with languages translation {0}", fileNameXLS))
            _log.Info(String.Format("Fonts folder: {0}", _fontFolder))

            If DeviceLanguages.loadLanguagesFromFile(fileNameXLS) Then
                _log.Info(String.Format("Excel with languages translation correctly loaded"))

                ' The loaded languages are handed to the interaction layer before the selector
                ' window opens, so that window works on this same instance.
                Application.InteractionLayer.DeviceLanguages = DeviceLanguages
                Application.InteractionLayer.openWindow(GetType(ViewLanguageSelector))
            Else
                ' On failure no set is handed to the interaction layer and the selector window
                ' stays closed. The same DeviceLanguages instance is kept for the next attempt.
                MessageBox.Show(Application.InteractionLayer.getResource("20099"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Error)
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Reconnects and rechecks the device, asks whether to write to it, and saves the languages as
    ''' both an Excel workbook and a TRD file in the same folder. When writing was confirmed, it
    ''' passes the TRD file to the flash loader.
    ''' </summary>
    Private Sub doSaveLanguageFile()
        ' confirmed means save to file and then write to the device. notConfirmed means save to
        ' file only. When both stay False the user has declined, and nothing is saved or written.
        Dim confirmed As Boolean = False
        Dim notConfirmed As Boolean = False

        Dim fileNameExcel As String = String.Empty
        Dim fileNameTrd As String = String.Empty
        Dim sfileDlg As Microsoft.Win32.FileDialog = Nothing

        Try
            _log.Info(String.Format("Checking device status before saving languages translation..."))
            ' A CX01 channel is closed and then reopened in OVERLAPPED USB mode before the model
            ' is read again. This way the device state comes from a fresh connection.
            If _device IsNot Nothing AndAlso _channel.Type = Channel.CHANNEL_TYPE.CX01 Then
                disconnect(False)
            End If

            ' The USB connection type is switched whenever the channel is CX01, even when there is
            ' no device object, so the reconnect below uses OVERLAPPED mode.
            If _channel.Type = Channel.CHANNEL_TYPE.CX01 Then
                _channel.UsbConnectionType = Channel.USB_CONNECTION_TYPE.OVERLAPPED
            End If

            ' With no device object no connect is attempted. The model read is still queued below,
            ' and the wait loop still runs.
            If _device IsNot Nothing AndAlso Not _device.IsChannelOpen Then
                connect(QuavaTo.ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
            End If

            'force read model
            IsBusy = True
            Dim modelReadItem As QueueItem = New QueueItem(QueueItem.ITEM_TYPE.MODEL_READ)
            modelReadItem.ChosenIdModel = Device.IdModello
            _requestQueue.enqueue(modelReadItem)

            'wait for check device complete
            NotShowErrorMessageOnModelRead = True
            ' The status is reset to START right after the model read is queued, so the loop below
            ' waits for this check and not an earlier one.
            _CheckDeviceStatus = CHECK_DEVICE_STATUS.CHECK_DEVICE_START
            ' This loop keeps the UI thread pumping messages with DoEvents, so queued work and
            ' bindings can run while it waits. It ends only when the status reaches
            ' CHECK_DEVICE_COMPLETE.
            While _CheckDeviceStatus <> CHECK_DEVICE_STATUS.CHECK_DEVICE_COMPLETE
                DoEvents()
            End While
            ' Error messages from the model read are suppressed only while the loop waits, and are
            ' turned back on here before any question is asked.
            NotShowErrorMessageOnModelRead = False

            'device recognized
            If Device.IsDeviceRecognized AndAlso MessageBox.Show(Application.InteractionLayer.getResource("20074"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                confirmed = True
            ElseIf Device.IsDeviceRecognized Then
                notConfirmed = True
            End If

            ' A device that is not recognized can still save to file after a Yes here. It is never
            ' written, because confirmed stays False.
            If Not Device.IsDeviceRecognized AndAlso MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                notConfirmed = True
            End If

            ' Trace: a recognized device always sets exactly one flag, because answering No to
            ' resource 20074 still sets notConfirmed. Only an unrecognized device whose user
            ' answers No to resource 207 leaves both False, which skips the dialog, the saves and
            ' the flash loader.
            If notConfirmed OrElse confirmed Then
                ' The default name differs from the load default, Languages_Default.xlsx. The
                ' edited set therefore goes to a separate workbook unless the user picks the
                ' default on purpose.
                sfileDlg = New Microsoft.Win32.SaveFileDialog With {
                    .InitialDirectory = UserDefaultSaveFolder,
                    .FileName = "Languages_Edited.xlsx",
                    .DefaultExt = ".xlsx",
                    .Filter = "Excel files (*.xlsx,*.xls)|*.xlsx;*.xls"
                }

                'Show save file dialog box
                Dim result As Nullable(Of Boolean) = sfileDlg.ShowDialog()

                If result = True Then
                    ' The chosen folder becomes the default for later open and save dialogs.
                    UserDefaultSaveFolder = Path.GetDirectoryName(sfileDlg.FileName) 'save folder path
                    fileNameExcel = sfileDlg.FileName
                    ' The TRD file takes the Excel name with a different extension in the same
                    ' folder. Example: "D:\Out\Lang_A.xlsx" gives "D:\Out\Lang_A.trd".
                    fileNameTrd = Path.Combine(UserDefaultSaveFolder, String.Concat(Path.GetFileNameWithoutExtension(fileNameExcel), ".trd"))

                    _log.Info(String.Format("Save languages translation to EXCEL: {0}", fileNameExcel))
                    ' The workbook is written before the TRD file. If the workbook save throws,
                    ' the catch skips the TRD save and the flash loader, even though fileNameTrd
                    ' has already been set.
                    DeviceLanguages.saveLanguagesToExcel(fileNameExcel)

                    _log.Info(String.Format("Save languages translation to TRD file: {0}", fileNameTrd))
                    DeviceLanguages.saveLanguagesToTrd(fileNameTrd)
                End If
            End If

            ' The flash loader runs only when the save dialog produced a TRD file name.
            If confirmed AndAlso fileNameTrd.Length > 0 Then
                _log.Info(String.Format("Launch flash loader to write new translations file"))
                RunFlashLoaderToWriteLanguages(fileNameTrd)
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Starts the flash loader from Constants.FlashLoaderPath with the TRD file as its only
    ''' argument, and returns without waiting. The device is reconnected by ExtProcess_Exited once
    ''' the loader ends.
    ''' </summary>
    Private Sub RunFlashLoaderToWriteLanguages(fileNameTrd As String)
        Try
            ' The Process object is not kept in a field. After Start, only the Exited handler
            ' attached here refers to it.
            Dim _extProcess As Process = New Process()
            _extProcess.EnableRaisingEvents = True
            ' EnableRaisingEvents must be True before Start, otherwise Exited is never raised and
            ' the device is not reconnected after the external tool ends.
            AddHandler _extProcess.Exited, AddressOf ExtProcess_Exited

            Dim StartInfo As ProcessStartInfo = New ProcessStartInfo()
            StartInfo.FileName = Constants.FlashLoaderPath
            ' The path is wrapped in double quotes so a folder or file name with spaces reaches
            ' the flash loader as a single argument.
            StartInfo.Arguments = """" & fileNameTrd & """"
            ' With UseShellExecute False, FileName must name an executable rather than a document
            ' or a folder, and the process is started directly.
            StartInfo.UseShellExecute = False

            _extProcess.StartInfo = StartInfo

            _log.Info(String.Format("{0} Run FlashLoader to write languages {1} {2}", Utility.whoIAm(MethodBase.GetCurrentMethod()), Constants.FlashLoaderPath, """" & fileNameTrd & """"))

            ' Start returns as soon as the process has launched. A launch failure, such as a
            ' loader missing at that path, throws and is only logged, and no reconnect follows.
            _extProcess.Start()
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function ReadItem_CanExecute() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Asks for confirmation, then queues one read for the selected item. The read runs in the
    ''' request queue, and this method returns once the item is enqueued.
    ''' </summary>
    Public Sub ReadItem_Execute()
        Dim readItem As QueueItem = Nothing
        Try
            'only check if Device is recognized
            CheckDeviceConnectedAndRecognized(False, True, False)
            If _device IsNot Nothing AndAlso Device.IsDeviceRecognized Then
                ' Resource 207 is the shared Yes/No question of the read and write commands.
                ' Answering No leaves the view, the files and the busy state unchanged.
                If MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then

                    IsBusy = True

                    ' The read type follows the selected menu entry. The tool and language entries
                    ' have no case here, and their menu cases have already disabled this button.
                    Select Case _menuItemSelected.Value
                        Case PROJECT_ITEM.LOGO.ToString
                            ' The blank image replaces the current logo before the logo read is
                            ' queued.
                            ImageLogoSource = loadSourceImage(Path.Combine(_projectMainFolder, "void.bmp"))
                            Thread.Sleep(500)
                            readItem = New QueueItem(QueueItem.ITEM_TYPE.LOGO_READ)
                        Case PROJECT_ITEM.ANALOG_SENSORS.ToString
                            ' The charts are rebuilt when the queued read ends and IsBusy falls
                            ' back to False. The old charts are cleared now, and the template is
                            ' copied over the project file before reading.
                            _reloadChartRequested = True
                            ClearSensorsData()
                            ' This overwrites the project's Sensors.sns with the model template
                            ' even when the file already exists, unlike copyAllTemplateFiles.
                            copyTemplateFile("Sensors.sns")
                            readItem = New QueueItem(QueueItem.ITEM_TYPE.SENS_READ)
                            BrowserVisibility = Visibility.Collapsed
                        Case PROJECT_ITEM.THERM_PROTECTIONS.ToString
                            _reloadChartRequested = True
                            ClearThermData()
                            copyTemplateFile("Protections.pro")
                            readItem = New QueueItem(QueueItem.ITEM_TYPE.THERM_PROT_READ)
                            BrowserVisibility = Visibility.Collapsed
                        Case PROJECT_ITEM.INFO_PAGE.ToString
                            ' The info page read is queued without a file name and without a chart
                            ' reload, because the info page has no chart.
                            readItem = New QueueItem(QueueItem.ITEM_TYPE.INFO_TEXT_READ)
                        Case PROJECT_ITEM.FW_UPDATE.ToString
                    End Select

                    If readItem IsNot Nothing Then
                        _requestQueue.enqueue(readItem)
                    End If
                End If
            Else
                ' MessageBoxTop with resource 20028 is the response of every read and write
                ' command in this class when there is no device object or the device is not
                ' recognized.
                MessageBoxTop(Application.InteractionLayer.getResource("20028"), MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function ReadAll_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Queues the first read of a chain that covers every project item. The switch to LOGO
    ''' beforehand makes the logo panel the one visible while the chain runs.
    ''' </summary>
    Public Sub ReadAll_Execute()
        Dim readItem As QueueItem = Nothing
        Try
            CheckDeviceConnectedAndRecognized(False, True, False)
            If _device IsNot Nothing AndAlso Device.IsDeviceRecognized Then
                If MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                    ' Switching to LOGO via a new ComboboxListValue runs the setter, which loads
                    ' the logo and shows its panel, before the chain starts.
                    MenuItemSelected = New ComboboxListValue(ViewModelProject.PROJECT_ITEM.LOGO.ToString, ViewModelProject.PROJECT_ITEM.LOGO.ToString)
                    Thread.Sleep(500)
                    ' IsBusy is raised only after the LOGO switch, because loadLogo sets IsBusy
                    ' and clears it in its Finally. Raising it earlier would be undone by that
                    ' Finally before the chain is queued.
                    IsBusy = True

                    ' Only the sensor and protection templates are restored over the project
                    ' copies before the chain starts. The logo and info page files in the project
                    ' folder are left as they are.
                    copyTemplateFile("Sensors.sns")
                    copyTemplateFile("Protections.pro")

                    ' A read-all starts a chain: each QueueItem carries NextItem and the
                    ' ProjectItems set, so the queue walks through the remaining project items
                    ' itself.
                    readItem = New QueueItem(_projectItems.getFirstRead)
                    ' No chart reload is requested for the chain, unlike the single sensor and
                    ' protection reads, so the charts are redrawn only when their menu entry is
                    ' selected again.
                    readItem.NextItem = _projectItems.getNextItem(readItem.Type)
                    readItem.ProjectItems = _projectItems
                    ' The path comes from ProjectItems for the project folder. The last imported
                    ' files in the _currentFilename fields are never used by the chain.
                    readItem.FileName = _projectItems.getFileName(_projectFolder, readItem.Type)

                    If readItem IsNot Nothing Then
                        _requestQueue.enqueue(readItem)
                    End If

                End If
            Else
                MessageBoxTop(Application.InteractionLayer.getResource("20028"), MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function OpenFolder_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Does nothing without a device object. A missing project folder makes Process.Start throw,
    ''' which is only logged.
    ''' </summary>
    Public Sub OpenFolder_Execute()
        Try
            If _device IsNot Nothing Then
                ' Starting a folder path opens it in the system shell.
                System.Diagnostics.Process.Start(_projectFolder)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function WriteItem_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Uses the default confirmation and no explicit path, so the file is picked by the fallback
    ''' order in doWriteItemToDevice: last import first, then the project file.
    ''' </summary>
    Public Sub WriteItem_Execute()
        doWriteItemToDevice()

    End Sub

    Public Function WriteAll_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Mirrors ReadAll_Execute with the first write type. No templates are copied, no pause follows
    ''' the LOGO switch, and the last imported files are not used by the chain.
    ''' </summary>
    Public Sub WriteAll_Execute()
        Dim writeItem As QueueItem = Nothing
        Try
            CheckDeviceConnectedAndRecognized(False, True, False)
            If _device IsNot Nothing AndAlso Device.IsDeviceRecognized Then
                If MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then

                    ' Setting LOGO here runs loadLogo and shows the logo panel before the write
                    ' chain is queued.
                    MenuItemSelected = New ComboboxListValue(ViewModelProject.PROJECT_ITEM.LOGO.ToString, ViewModelProject.PROJECT_ITEM.LOGO.ToString)
                    ' As in read-all, IsBusy is raised after the LOGO switch, so the Finally in
                    ' loadLogo does not clear it again.
                    IsBusy = True

                    writeItem = New QueueItem(_projectItems.getFirstWrite)
                    writeItem.NextItem = _projectItems.getNextItem(writeItem.Type)
                    writeItem.ProjectItems = _projectItems
                    writeItem.FileName = _projectItems.getFileName(_projectFolder, writeItem.Type)

                    If writeItem IsNot Nothing Then
                        _requestQueue.enqueue(writeItem)
                    End If
                End If
            Else
                MessageBoxTop(Application.InteractionLayer.getResource("20028"), MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function ImportInfoPage_CanExecute() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Loads an info page from a chosen file into the view. It records nothing in the database or
    ''' in _projectFilesDevice, but keeps the chosen path for a later single write.
    ''' </summary>
    Public Sub ImportInfoPage_Execute()
        Try
            ' The field is cleared before the dialog opens. Cancelling therefore also forgets an
            ' earlier import, and a later write falls back to the project file.
            _currentFilenameINFOP = String.Empty

            Dim openFileDlg As Microsoft.Win32.FileDialog = New Microsoft.Win32.OpenFileDialog With {
                .InitialDirectory = UserDefaultSaveFolder,
                .FileName = "Infopage.ipg",
                .DefaultExt = ".ipg",
                .Filter = "Infopage files (*.ipg)|*.ipg"
            }

            'Show open file dialog box
            Dim result As Nullable(Of Boolean) = openFileDlg.ShowDialog()

            If result = True Then
                ' The path is stored before load. A file that then fails to load stays remembered
                ' for writing, while the catch clears InfoPage.
                _currentFilenameINFOP = openFileDlg.FileName
                Dim infoPageLoaded As InfoPage = New InfoPage()
                infoPageLoaded.load(openFileDlg.FileName)
                Me.InfoPage = infoPageLoaded
            End If
        Catch ex As Exception
            Me.InfoPage = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function SaveInfoPage_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Reconnects and rechecks the device, saves the edited info page to a chosen file, and records
    ''' the file's name for this device. When the user confirms, it also writes that file to the
    ''' device.
    ''' </summary>
    Public Sub SaveInfoPage_Execute()
        Dim confirmed As Boolean = False
        Dim notConfirmed As Boolean = False

        Dim fileName As String = String.Empty
        Dim sfileDlg As Microsoft.Win32.FileDialog = Nothing
        Try

            ' Same disconnect, OVERLAPPED reconnect and forced model read as the language save, so
            ' recognition reflects the device as it is now.
            If _device IsNot Nothing AndAlso _channel.Type = Channel.CHANNEL_TYPE.CX01 Then
                disconnect(False)
            End If

            If _channel.Type = Channel.CHANNEL_TYPE.CX01 Then
                _channel.UsbConnectionType = Channel.USB_CONNECTION_TYPE.OVERLAPPED
            End If

            If _device IsNot Nothing AndAlso Not _device.IsChannelOpen Then
                connect(QuavaTo.ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
            End If

            'force read model
            IsBusy = True
            Dim modelReadItem As QueueItem = New QueueItem(QueueItem.ITEM_TYPE.MODEL_READ)
            ' The model read uses the device's current model id, so the check confirms the same
            ' model again.
            modelReadItem.ChosenIdModel = Device.IdModello
            _requestQueue.enqueue(modelReadItem)

            'wait for check device complete
            NotShowErrorMessageOnModelRead = True
            _CheckDeviceStatus = CHECK_DEVICE_STATUS.CHECK_DEVICE_START
            While _CheckDeviceStatus <> CHECK_DEVICE_STATUS.CHECK_DEVICE_COMPLETE
                DoEvents()
            End While
            NotShowErrorMessageOnModelRead = False

            'device recognized
            If Device.IsDeviceRecognized AndAlso MessageBox.Show(Application.InteractionLayer.getResource("20074"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                confirmed = True
            ElseIf Device.IsDeviceRecognized Then
                notConfirmed = True
            End If

            If Not Device.IsDeviceRecognized AndAlso MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                notConfirmed = True
            End If


            If notConfirmed OrElse confirmed Then
                sfileDlg = New Microsoft.Win32.SaveFileDialog With {
                    .InitialDirectory = UserDefaultSaveFolder,
                    .FileName = "Infopage.ipg",
                    .DefaultExt = ".ipg",
                    .Filter = "Infopage files (*.ipg)|*.ipg"
                }

                'Show save file dialog box
                Dim result As Nullable(Of Boolean) = sfileDlg.ShowDialog()
                ' Trace: cancelling the dialog skips the save and the database update. If
                ' confirmed is True, the write below still runs with an empty fileName and so uses
                ' the last imported or project info page.
                If result = True Then

                    UserDefaultSaveFolder = Path.GetDirectoryName(sfileDlg.FileName) 'save folder path

                    If confirmed Then
                        ' When the item will also be written to the device, the file save shows no
                        ' message, so the user sees a single success message at the end.
                        saveInfoPageFile(sfileDlg.FileName, False)
                    Else
                        saveInfoPageFile(sfileDlg.FileName)
                    End If

                    ' fileName is kept so the write below sends exactly this file. Only the bare
                    ' name goes to the database and the dictionary, and loadInfoPageFile later
                    ' combines that name with the project folder, not with the folder chosen here.
                    fileName = sfileDlg.FileName

                    'save project path in DB
                    Model.saveProjectFilesByDeviceAndPrjItem(_device.IdDispositivo, PROJECT_ITEM.INFO_PAGE, Path.GetFileName(fileName))
                    ' The enum is widened to the Integer key, so INFO_PAGE is key 3, the same key
                    ' loadInfoPageFile looks up.
                    If Not _projectFilesDevice.ContainsKey(PROJECT_ITEM.INFO_PAGE) Then
                        _projectFilesDevice.Add(PROJECT_ITEM.INFO_PAGE, Path.GetFileName(fileName))
                    Else
                        _projectFilesDevice((PROJECT_ITEM.INFO_PAGE)) = Path.GetFileName(fileName)
                    End If
                End If
            End If

            ' On a confirmed save the device is reconnected and given one second before the write.
            ' The success message is shown here, because the file save above ran without one.
            If confirmed Then
                connect(QuavaTo.ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
                Thread.Sleep(1000)
                ' The write type follows _menuItemSelected, not this command. It therefore writes
                ' an info page only while INFO_PAGE is the selected entry.
                doWriteItemToDevice(False, fileName)
                MessageBox.Show(Application.InteractionLayer.getResource("1010"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function ImportLogo_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Shows a chosen BMP as the logo and stores its bare file name as this device's logo, both in
    ''' the database and in _projectFilesDevice. This method copies no file into the project folder.
    ''' </summary>
    Public Sub ImportLogo_Execute()
        Try
            ' Cleared before the dialog opens, so cancelling also makes doWriteItemToDevice fall
            ' back to the project logo instead of an earlier import.
            _currentFilenameLOGO = String.Empty

            Dim openFileDlg As Microsoft.Win32.FileDialog = New Microsoft.Win32.OpenFileDialog With {
                .InitialDirectory = UserDefaultSaveFolder,
                .FileName = "Logo.bmp",
                .DefaultExt = ".bmp",
                .Filter = "BMP files (*.bmp)|*.bmp"
            }

            'Show open file dialog box
            Dim result As Nullable(Of Boolean) = openFileDlg.ShowDialog()

            If result = True Then
                ' The blank image is shown only after the user confirms. If the chosen file cannot
                ' be read as an image, the blank stays, the exception is logged, and nothing is
                ' stored for the device.
                ImageLogoSource = loadSourceImage(Path.Combine(_projectMainFolder, "void.bmp"))

                Dim fileName As String = openFileDlg.FileName

                _currentFilenameLOGO = fileName

                If File.Exists(fileName) Then
                    ImageLogoSource = loadSourceImage(fileName)

                    Using logoImage = System.Drawing.Image.FromFile(fileName)
                        ImageLogoWidth = logoImage.Width * 2
                        ImageLogoHeight = logoImage.Height * 2
                    End Using

                    'save project path in DB
                    Model.saveProjectFilesByDeviceAndPrjItem(_device.IdDispositivo, PROJECT_ITEM.LOGO, Path.GetFileName(fileName))
                    If Not _projectFilesDevice.ContainsKey(PROJECT_ITEM.LOGO) Then
                        _projectFilesDevice.Add(PROJECT_ITEM.LOGO, Path.GetFileName(fileName))
                    Else
                        _projectFilesDevice((PROJECT_ITEM.LOGO)) = Path.GetFileName(fileName)
                    End If
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function OpenLogo_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Lets the user pick a program and opens the project's Logo.bmp in it. ExtLogoProcess_Exited
    ''' reloads the logo once that program ends. Nothing happens when Logo.bmp is missing from the
    ''' project folder.
    ''' </summary>
    Public Sub OpenLogo_Execute()
        Try
            ' This always opens "Logo.bmp" in the project folder, even when another logo name is
            ' stored for this device.
            Dim logoPath As String = System.IO.Path.Combine(_projectFolder, "Logo.bmp")
            If File.Exists(logoPath) Then

                ' The blank image replaces the logo before the information message with resource
                ' 1012. If the user then cancels the program picker, the blank stays until the
                ' logo is loaded again.
                ImageLogoSource = loadSourceImage(Path.Combine(_projectMainFolder, "void.bmp"))
                MessageBox.Show(Application.InteractionLayer.getResource("1012"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)

                ' Only .exe files can be chosen. The chosen program receives the quoted logo path
                ' as its only argument.
                Dim openFileDlg As Microsoft.Win32.OpenFileDialog = New Microsoft.Win32.OpenFileDialog With {
                    .Filter = "(.exe)|*.exe"
                }

                ' The program picker starts at the root of the system drive, for example "C:\".
                openFileDlg.InitialDirectory = System.IO.Path.GetPathRoot(Environment.SystemDirectory)

                'Show open file dialog box
                If openFileDlg.ShowDialog = True Then
                    ' The logo path is quoted so the chosen editor receives it as one argument
                    ' even with spaces.
                    logoPath = """" & logoPath & """"

                    Dim _extProcess As Process = New Process()
                    _extProcess.EnableRaisingEvents = True
                    ' This process's exit reloads the logo instead of reconnecting the device,
                    ' which is what the tool and flash loader launches do.
                    AddHandler _extProcess.Exited, AddressOf ExtLogoProcess_Exited

                    Dim StartInfo As ProcessStartInfo = New ProcessStartInfo()
                    StartInfo.FileName = openFileDlg.FileName
                    StartInfo.Arguments = logoPath
                    StartInfo.UseShellExecute = False

                    _extProcess.StartInfo = StartInfo

                    _extProcess.Start()
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function ImportAnalogSensors_CanExecute() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Loads a chosen sensor file and redraws all five charts. Unlike the logo import, the choice
    ''' is not recorded in the database or in _projectFilesDevice, only in _currentFilenameSENS.
    ''' </summary>
    Public Sub ImportAnalogSensors_Execute()
        Dim newSensors As Sensors = Nothing
        Try
            _currentFilenameSENS = String.Empty

            Dim openFileDlg As Microsoft.Win32.FileDialog = New Microsoft.Win32.OpenFileDialog With {
                .InitialDirectory = UserDefaultSaveFolder,
                .FileName = "Sensors.sns",
                .DefaultExt = ".sns",
                .Filter = "Sensor files (*.sns)|*.sns"
            }


            'Show open file dialog box
            Dim result As Nullable(Of Boolean) = openFileDlg.ShowDialog()

            If result = True Then
                _currentFilenameSENS = openFileDlg.FileName

                newSensors = New Sensors(_device)
                ' Parsed with the same user culture as the project sensor file, so both kinds of
                ' file are read with the same decimal separator.
                newSensors.load(openFileDlg.FileName, _user.Culture)
                Me.Sensors = newSensors

                doShowChartPress()
                doShowChartTemp()
                doShowChartFuel()
                doShowChartAuxs()
                doShowChartAux2()
            End If
        Catch ex As Exception
            Me.Sensors = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function SaveAnalogSensors_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Unlike the info page and protection saves, this does not disconnect, reconnect or force a
    ''' model read. It relies on CheckDeviceConnectedAndRecognized with its first flag True and then
    ''' reads recognition from Device.
    ''' </summary>
    Public Sub SaveAnalogSensors_Execute()
        Dim confirmed As Boolean = False
        Dim notConfirmed As Boolean = False

        Dim fileName As String = String.Empty
        Dim sfileDlg As Microsoft.Win32.FileDialog = Nothing
        Try

            'check the connection with device and the device is recognized
            CheckDeviceConnectedAndRecognized(True, True, False)

            'device recognized
            If Device.IsDeviceRecognized AndAlso MessageBox.Show(Application.InteractionLayer.getResource("20074"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                confirmed = True
            ElseIf Device.IsDeviceRecognized Then
                notConfirmed = True
            End If

            If Not Device.IsDeviceRecognized AndAlso MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                notConfirmed = True
            End If


            If notConfirmed OrElse confirmed Then
                sfileDlg = New Microsoft.Win32.SaveFileDialog With {
                    .InitialDirectory = UserDefaultSaveFolder,
                    .FileName = "Sensors.sns",
                    .DefaultExt = ".sns",
                    .Filter = "Sensor files (*.sns)|*.sns"
                }

                'Show save file dialog box
                Dim result As Nullable(Of Boolean) = sfileDlg.ShowDialog()
                If result = True Then

                    UserDefaultSaveFolder = Path.GetDirectoryName(sfileDlg.FileName) 'save folder path

                    If confirmed Then
                        saveAnalogSensorsFile(sfileDlg.FileName, False)
                    Else
                        saveAnalogSensorsFile(sfileDlg.FileName)
                    End If

                    fileName = sfileDlg.FileName

                    'save project path in DB
                    Model.saveProjectFilesByDeviceAndPrjItem(_device.IdDispositivo, PROJECT_ITEM.ANALOG_SENSORS, Path.GetFileName(fileName))
                    ' The bare name is stored under ANALOG_SENSORS, and loadSensors later looks it
                    ' up and combines it with the project folder. Saving with a new name therefore
                    ' changes which file the sensor entry loads next time.
                    If Not _projectFilesDevice.ContainsKey(PROJECT_ITEM.ANALOG_SENSORS) Then
                        _projectFilesDevice.Add(PROJECT_ITEM.ANALOG_SENSORS, Path.GetFileName(fileName))
                    Else
                        _projectFilesDevice((PROJECT_ITEM.ANALOG_SENSORS)) = Path.GetFileName(fileName)
                    End If

                End If
            End If
            ' When the save dialog was cancelled, fileName is empty and doWriteItemToDevice falls
            ' back to the last imported or project sensor file.
            If confirmed Then
                connect(QuavaTo.ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
                Thread.Sleep(1000)
                doWriteItemToDevice(False, fileName)
                MessageBox.Show(Application.InteractionLayer.getResource("1019"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function ImportThermProtections_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Loads a chosen protection file and redraws its chart. As with sensors, only
    ''' _currentFilenameTHERM remembers the choice; nothing is stored for the device.
    ''' </summary>
    Public Sub ImportThermProtections_Execute()
        Dim newProtection As Protection = Nothing
        Try
            _currentFilenameTHERM = String.Empty

            Dim openFileDlg As Microsoft.Win32.FileDialog = New Microsoft.Win32.OpenFileDialog With {
                .InitialDirectory = UserDefaultSaveFolder,
                .FileName = "Protections.pro",
                .DefaultExt = ".pro",
                .Filter = "Protection files (*.pro)|*.pro"
            }

            'Show open file dialog box
            Dim result As Nullable(Of Boolean) = openFileDlg.ShowDialog()

            If result = True Then
                _currentFilenameTHERM = openFileDlg.FileName
                newProtection = New Protection
                newProtection.load(openFileDlg.FileName)
                ThermProtection = newProtection
                doShowChartThermProtection()
            End If
        Catch ex As Exception
            ThermProtection = Nothing
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function SaveThermProtections_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Saves the protection table to a chosen file, records its bare name under THERM_PROTECTIONS,
    ''' and writes it to the device when the user confirms.
    ''' </summary>
    Public Sub SaveThermProtections_Execute()
        Dim confirmed As Boolean = False
        Dim notConfirmed As Boolean = False

        Dim fileName As String = String.Empty
        Dim sfileDlg As Microsoft.Win32.FileDialog = Nothing
        Try

            ' Same reconnect and model read sequence as SaveInfoPage_Execute, with the same loop
            ' that ends only on CHECK_DEVICE_COMPLETE.
            If _device IsNot Nothing AndAlso _channel.Type = Channel.CHANNEL_TYPE.CX01 Then
                disconnect(False)
            End If

            If _channel.Type = Channel.CHANNEL_TYPE.CX01 Then
                _channel.UsbConnectionType = Channel.USB_CONNECTION_TYPE.OVERLAPPED
            End If

            If _device IsNot Nothing AndAlso Not _device.IsChannelOpen Then
                connect(QuavaTo.ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
            End If

            'force read model
            IsBusy = True
            Dim modelReadItem As QueueItem = New QueueItem(QueueItem.ITEM_TYPE.MODEL_READ)
            modelReadItem.ChosenIdModel = Device.IdModello
            _requestQueue.enqueue(modelReadItem)

            'wait for check device complete
            NotShowErrorMessageOnModelRead = True
            _CheckDeviceStatus = CHECK_DEVICE_STATUS.CHECK_DEVICE_START
            While _CheckDeviceStatus <> CHECK_DEVICE_STATUS.CHECK_DEVICE_COMPLETE
                DoEvents()
            End While
            NotShowErrorMessageOnModelRead = False

            'device recognized
            If Device.IsDeviceRecognized AndAlso MessageBox.Show(Application.InteractionLayer.getResource("20074"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                confirmed = True
            ElseIf Device.IsDeviceRecognized Then
                notConfirmed = True
            End If

            If Not Device.IsDeviceRecognized AndAlso MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                notConfirmed = True
            End If


            If notConfirmed OrElse confirmed Then
                sfileDlg = New Microsoft.Win32.SaveFileDialog With {
                    .InitialDirectory = UserDefaultSaveFolder,
                    .FileName = "Protections.pro",
                    .DefaultExt = ".pro",
                    .Filter = "Protection files (*.pro)|*.pro"
                }

                'Show save file dialog box
                Dim result As Nullable(Of Boolean) = sfileDlg.ShowDialog()
                If result = True Then
                    UserDefaultSaveFolder = Path.GetDirectoryName(sfileDlg.FileName) 'save folder path

                    If confirmed Then
                        saveThermProtectionsFile(sfileDlg.FileName, False)
                    Else
                        saveThermProtectionsFile(sfileDlg.FileName)
                    End If

                    fileName = sfileDlg.FileName

                    'save project path in DB
                    Model.saveProjectFilesByDeviceAndPrjItem(_device.IdDispositivo, PROJECT_ITEM.THERM_PROTECTIONS, Path.GetFileName(fileName))
                    If Not _projectFilesDevice.ContainsKey(PROJECT_ITEM.THERM_PROTECTIONS) Then
                        _projectFilesDevice.Add(PROJECT_ITEM.THERM_PROTECTIONS, Path.GetFileName(fileName))
                    Else
                        _projectFilesDevice((PROJECT_ITEM.THERM_PROTECTIONS)) = Path.GetFileName(fileName)
                    End If
                End If
            End If

            ' As for sensors and the info page, a confirmed save reconnects, waits one second and
            ' writes the chosen file without asking again.
            If confirmed Then
                connect(QuavaTo.ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
                Thread.Sleep(1000)
                doWriteItemToDevice(False, fileName)
                MessageBox.Show(Application.InteractionLayer.getResource("1020"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Information)
            End If


        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function ShowChartPress_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The chart commands rebuild only from the tables already in memory. They read no project file
    ''' and change no table data.
    ''' </summary>
    Public Sub ShowChartPress_Execute()
        doShowChartPress()
    End Sub
    Public Function ShowChartTemp_CanExecute() As Boolean
        Return True
    End Function

    Public Sub ShowChartTemp_Execute()
        doShowChartTemp()
    End Sub

    Public Function ShowChartFuel_CanExecute() As Boolean
        Return True
    End Function

    Public Sub ShowChartFuel_Execute()
        doShowChartFuel()
    End Sub

    Public Function ShowChartAuxs_CanExecute() As Boolean
        Return True
    End Function

    Public Sub ShowChartAuxs_Execute()
        doShowChartAuxs()
    End Sub


    Public Function ShowChartAux2_CanExecute() As Boolean
        Return True
    End Function

    Public Sub ShowChartAux2_Execute()
        doShowChartAux2()
    End Sub

    Public Function ShowChartProtections_CanExecute() As Boolean
        Return True
    End Function

    Public Sub ShowChartProtections_Execute()
        doShowChartThermProtection()
    End Sub

    Public Function RunPLC_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Starts the PLC tool from Constants.PLCPath and switches to the home view without waiting for
    ''' it. ExtProcess_Exited reconnects the device after the tool ends.
    ''' </summary>
    Public Sub RunPLC_Execute()
        Try
            Dim _extProcess As Process = New Process()
            _extProcess.EnableRaisingEvents = True
            AddHandler _extProcess.Exited, AddressOf ExtProcess_Exited

            Dim StartInfo As ProcessStartInfo = New ProcessStartInfo()
            StartInfo.FileName = Constants.PLCPath
            ' The device's firmware update parameters are passed to the PLC tool as its command
            ' line.
            StartInfo.Arguments = _device.FwUpdateParametri
            StartInfo.UseShellExecute = False

            _extProcess.StartInfo = StartInfo

            _log.Info(String.Format("{0} Run PLC {1} {2}", Utility.whoIAm(MethodBase.GetCurrentMethod()), Constants.PLCPath, _device.FwUpdateParametri))

            _extProcess.Start()

            ' After starting any companion tool the view switches to home. The device is
            ' reconnected when the tool exits.
            Application.InteractionLayer.openWindow(GetType(ViewHome))

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function RunAVRGOV_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Same launch pattern as RunPLC, but the executable sits in _projectMainFolder, the folder
    ''' that also holds void.bmp, and it receives no arguments.
    ''' </summary>
    Public Sub RunAVRGOV_Execute()
        Try
            Dim _extProcess As Process = New Process()
            _extProcess.EnableRaisingEvents = True
            AddHandler _extProcess.Exited, AddressOf ExtProcess_Exited

            Dim StartInfo As ProcessStartInfo = New ProcessStartInfo()
            StartInfo.FileName = System.IO.Path.Combine(_projectMainFolder, "GOV_AVR.exe")
            StartInfo.UseShellExecute = False

            _extProcess.StartInfo = StartInfo

            _log.Info(String.Format("{0} Run AVRGOV {1}", Utility.whoIAm(MethodBase.GetCurrentMethod()), StartInfo.FileName))

            _extProcess.Start()

            Application.InteractionLayer.openWindow(GetType(ViewHome))

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function RunPID_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Same as RunAVRGOV with another executable from _projectMainFolder.
    ''' </summary>
    Public Sub RunPID_Execute()
        Try
            Dim _extProcess As Process = New Process()
            _extProcess.EnableRaisingEvents = True
            AddHandler _extProcess.Exited, AddressOf ExtProcess_Exited

            Dim StartInfo As ProcessStartInfo = New ProcessStartInfo()
            StartInfo.FileName = System.IO.Path.Combine(_projectMainFolder, "RGK900.exe")
            StartInfo.UseShellExecute = False

            _extProcess.StartInfo = StartInfo

            _log.Info(String.Format("{0} Run PID {1}", Utility.whoIAm(MethodBase.GetCurrentMethod()), StartInfo.FileName))

            _extProcess.Start()

            Application.InteractionLayer.openWindow(GetType(ViewHome))

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function RunDISPLAY_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Same launch pattern as RunAVRGOV. The command itself does not check the channel type; only
    ''' IsButtonDISPLAYEnabled limits it.
    ''' </summary>
    Public Sub RunDISPLAY_Execute()
        Try
            Dim _extProcess As Process = New Process()
            _extProcess.EnableRaisingEvents = True
            AddHandler _extProcess.Exited, AddressOf ExtProcess_Exited

            Dim StartInfo As ProcessStartInfo = New ProcessStartInfo()
            StartInfo.FileName = System.IO.Path.Combine(_projectMainFolder, "Display_service.exe")
            StartInfo.UseShellExecute = False
            ' Only the DISPLAY tool is started with the project main folder as its working
            ' directory.
            StartInfo.WorkingDirectory = _projectMainFolder
            _extProcess.StartInfo = StartInfo

            _log.Info(String.Format("{0} Run DISPLAY {1}", Utility.whoIAm(MethodBase.GetCurrentMethod()), StartInfo.FileName))

            _extProcess.Start()

            Application.InteractionLayer.openWindow(GetType(ViewHome))

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the flash loader and the four tool launches. Each exit leads to exactly one
    ''' reconnect with the default CX01 setting, about five seconds after the process ends.
    ''' </summary>
    Private Sub ExtProcess_Exited(ByVal sender As Object, ByVal e As EventArgs)

        ' Process.Exited can arrive off the UI thread, so connect is run through the application
        ' dispatcher. The direct branch covers the case where the handler is already on the UI
        ' thread.
        Dim guiDispatcher As Dispatcher = System.Windows.Application.Current.Dispatcher
        If (guiDispatcher.CheckAccess()) Then
            'Wait some seconds to wait that the device is recognized
            Thread.Sleep(5000)
            connect(QuavaTo.ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
            Return
        End If
        ' On this path the five-second wait runs on the thread that raised Exited, and only the
        ' reconnect is posted to the UI. The branch above, by contrast, holds the UI thread for
        ' the whole wait.
        Thread.Sleep(5000)
        guiDispatcher.BeginInvoke(New Action(Sub()
                                                 connect(QuavaTo.ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
                                             End Sub))
    End Sub

    Private Sub ExtLogoProcess_Exited(ByVal sender As Object, ByVal e As EventArgs)

        ' The logo is reloaded on the UI thread once the external editor exits, so changes made
        ' there show without reselecting the menu item.
        Dim guiDispatcher As Dispatcher = System.Windows.Application.Current.Dispatcher
        If (guiDispatcher.CheckAccess()) Then
            loadLogo()
            Return
        End If
        guiDispatcher.BeginInvoke(New Action(Sub() loadLogo()))
    End Sub

    Public Function ConvertPressOnUmSelected_CanExecute() As Boolean
        Return True
    End Function

    Public Sub ConvertPressOnUmSelected_Execute()
        doConvertUmPressAndUpdateGraph()
    End Sub

    Public Function ConvertTempOnUmSelected_CanExecute() As Boolean
        Return True
    End Function

    Public Sub ConvertTempOnUmSelected_Execute()
        doConvertUmTempAndUpdateGraph()
    End Sub

    Public Function DeleteRow_CanExecute() As Object
        Return True
    End Function

    ''' <summary>
    ''' Removes the row from the table of the selected tab only. The chart of that table is not
    ''' rebuilt here, so it shows the old values until a chart command or a reload runs.
    ''' </summary>
    Public Sub DeleteRow_Execute(parameter As Object)
        Try
            ' Tab index 0 to 4 maps to Press, Temp, Fuel, AUX and AUX2, the same order used in the
            ' constructor and in SetSensorButtonVisibilityBasedOnIndexTab. Any other index does
            ' nothing.
            Select Case Me.SelectedTabIndex
                Case 0
                    ' The command parameter is the row index and is converted with CInt. A value
                    ' that cannot be converted throws and is only logged.
                    Me.Sensors.DeleteRow(Me.Sensors.Press, CInt(parameter))
                Case 1
                    Me.Sensors.DeleteRow(Me.Sensors.Temp, CInt(parameter))
                Case 2
                    Me.Sensors.DeleteRow(Me.Sensors.Fuel, CInt(parameter))
                Case 3
                    Me.Sensors.DeleteRow(Me.Sensors.AUX, CInt(parameter))
                Case 4
                    Me.Sensors.DeleteRow(Me.Sensors.AUX2, CInt(parameter))
                Case Else

            End Select
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function InterpolateRow_CanExecute() As Object
        Return True
    End Function

    ''' <summary>
    ''' As with DeleteRow, the chart is not redrawn. Sensors being Nothing, or a parameter that
    ''' cannot be converted, throws and is only logged.
    ''' </summary>
    Public Sub InterpolateRow_Execute(parameter As Object)
        Try
            Select Case Me.SelectedTabIndex
                Case 0
                    ' Uses the same tab-to-sensor mapping as DeleteRow. The parameter is the row
                    ' to interpolate.
                    Me.Sensors.InterpolateRow(Me.Sensors.Press, CInt(parameter))
                Case 1
                    Me.Sensors.InterpolateRow(Me.Sensors.Temp, CInt(parameter))
                Case 2
                    Me.Sensors.InterpolateRow(Me.Sensors.Fuel, CInt(parameter))
                Case 3
                    Me.Sensors.InterpolateRow(Me.Sensors.AUX, CInt(parameter))
                Case 4
                    Me.Sensors.InterpolateRow(Me.Sensors.AUX2, CInt(parameter))
                Case Else

            End Select
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function EditLang_CanExecute() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' doLoadLanguageXLSFile has its own catch, so this one only sees exceptions that escape it.
    ''' </summary>
    Public Sub EditLang_Execute()
        Try
            doLoadLanguageXLSFile()

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Public Function SaveLang_CanExecute() As Boolean
        Return True
    End Function

    Public Sub SaveLang_Execute()
        Try
            doSaveLanguageFile()
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

#Region "PRIVATE METHODS"

    ''' <summary>
    ''' Seeds the project folder from the model's template folder without overwriting. It runs once,
    ''' from the constructor, after _templateFolder has been set.
    ''' </summary>
    Private Sub copyAllTemplateFiles()
        Dim templateFileInfo As FileInfo
        Dim fileNameSrc As String
        Dim fileNameDest As String

        Try
            _log.Info(String.Format("Device {0}, Model {1}, project folder: {2}", _device.IdDispositivo.ToString, _device.CodiceModello, _projectFolder))
            _log.Info(String.Format("Device {0}, Model {1}, template folder: {2}", _device.IdDispositivo.ToString, _device.CodiceModello, _templateFolder))
            ' The project folder is created whether or not the template folder exists. When the
            ' template folder is missing, GetFiles below throws and the exception is only logged.
            If Not Directory.Exists(_projectFolder) Then
                Directory.CreateDirectory(_projectFolder)
            Else
                _log.Info(String.Format("Device {0}, Model {1}, project folder already exists!", _device.IdDispositivo.ToString, _device.CodiceModello))
            End If
            If Not Directory.Exists(_templateFolder) Then
                _log.Info(String.Format("Device {0}, Model {1}, template folder does not exist!", _device.IdDispositivo.ToString, _device.CodiceModello))
            End If

            ' Files already in the project folder are never overwritten, so the user's edited
            ' project files survive a reopen. Only files missing from the project are copied from
            ' the template.
            For Each fileNameSrc In Directory.GetFiles(_templateFolder)
                templateFileInfo = New FileInfo(fileNameSrc)
                fileNameDest = Path.Combine(_projectFolder, templateFileInfo.Name)
                If Not File.Exists(fileNameDest) Then
                    File.Copy(fileNameSrc, fileNameDest, True)
                End If
                ' This line is logged for every template file, including files that were skipped
                ' because the project already had them.
                _log.Info(String.Format("Device {0}, Model {1}, initializing project: copy from {2} to {3}", _device.IdDispositivo.ToString, _device.CodiceModello, fileNameSrc, fileNameDest))
            Next

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Replaces one project file with its template copy. It is called by the single sensor and
    ''' protection reads and by read-all, before the read is queued.
    ''' </summary>
    Private Sub copyTemplateFile(fileName As String)
        Dim templateFileInfo As FileInfo
        Dim fileNameSrc As String
        Dim fileNameDest As String

        Try
            _log.Info(String.Format("Device {0}, Model {1}, project folder: {2}", _device.IdDispositivo.ToString, _device.CodiceModello, _projectFolder))
            _log.Info(String.Format("Device {0}, Model {1}, template folder: {2}", _device.IdDispositivo.ToString, _device.CodiceModello, _templateFolder))

            For Each fileNameSrc In Directory.GetFiles(_templateFolder)
                templateFileInfo = New FileInfo(fileNameSrc)
                ' The first template file whose name equals fileName is copied with overwrite and
                ' the method returns. When no name matches, nothing is copied.
                If templateFileInfo.Name = fileName Then
                    fileNameDest = Path.Combine(_projectFolder, templateFileInfo.Name)
                    File.Copy(fileNameSrc, fileNameDest, True)
                    _log.Info(String.Format("Device {0}, Model {1}, initializing project: copy from {2} to {3}", _device.IdDispositivo.ToString, _device.CodiceModello, fileNameSrc, fileNameDest))
                    Exit Sub
                End If
            Next

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

#Region "GRAPHS"

    ''' <summary>
    ''' Builds the HTML for one sensor chart: four series, one per table row, each paired point by
    ''' point with XValues. The series are put into chartSensor.html together with the tick size and
    ''' the axis labels.
    ''' </summary>
    Private Function buildChartSensor(sensor As Sensor) As String
        Dim retVal As String

        Dim datasetsRowSensor1 As String = String.Empty
        Dim datasetsRowSensor2 As String = String.Empty
        Dim datasetsRowSensor3 As String = String.Empty
        Dim datasetsRowSensor4 As String = String.Empty
        Dim datasetsRowsSensor As String = String.Empty

        retVal = String.Empty

        Try

            ' With no sensor the method returns an empty string, and that empty page is what gets
            ' written to the chart file.
            If sensor IsNot Nothing Then

                For idX As Integer = 0 To sensor.Row1.Length - 1
                    ' X values are turned into text and a decimal comma is changed to a dot, so
                    ' "1,5" under a comma culture becomes 1.5 in the chart data.
                    datasetsRowSensor1 += IIf(Not datasetsRowSensor1 = String.Empty, ",", "") & String.Format("[{0},{1}]", sensor.XValues(idX).ToString.Replace(",", "."), sensor(idX).ToString)
                Next

                ' Each row becomes one named entry keyed by its label. Colours are fixed per row:
                ' 1 black, 2 red, 3 green, 4 yellow.
                datasetsRowsSensor += IIf(Not datasetsRowsSensor = String.Empty, ",", "") & "'" & sensor.RowLabel1 & "': { 'data': [" & datasetsRowSensor1 & "], 'label': '" & sensor.RowLabel1 & "', 'xaxis': 1, 'yaxis': 1, 'color': 'rgb(0,0,0)'}"

                ' Each row reuses XValues by index, so XValues needs at least as many entries as
                ' the row. A shorter XValues throws before the template is read, and the method
                ' returns an empty string.
                For idX As Integer = 0 To sensor.Row2.Length - 1
                    datasetsRowSensor2 += IIf(Not datasetsRowSensor2 = String.Empty, ",", "") & String.Format("[{0},{1}]", sensor.XValues(idX).ToString.Replace(",", "."), sensor.Row2(idX).ToString)
                Next

                ' Example with integers: label Oil, X values 0 and 5, row values 2 and 4 give
                ' 'Oil': { 'data': [[0,2],[5,4]], 'label': 'Oil', ... 'color': 'rgb(255,0,0)'} for
                ' row 2, joined to row 1's entry with a comma.
                datasetsRowsSensor += IIf(Not datasetsRowsSensor = String.Empty, ",", "") & "'" & sensor.RowLabel2 & "': { 'data': [" & datasetsRowSensor2 & "], 'label': '" & sensor.RowLabel2 & "', 'xaxis': 1, 'yaxis': 1, 'color': 'rgb(255,0,0)'}"

                For idX As Integer = 0 To sensor.Row3.Length - 1
                    datasetsRowSensor3 += IIf(Not datasetsRowSensor3 = String.Empty, ",", "") & String.Format("[{0},{1}]", sensor.XValues(idX).ToString.Replace(",", "."), sensor.Row3(idX).ToString)
                Next

                datasetsRowsSensor += IIf(Not datasetsRowsSensor = String.Empty, ",", "") & "'" & sensor.RowLabel3 & "': { 'data': [" & datasetsRowSensor3 & "], 'label': '" & sensor.RowLabel3 & "', 'xaxis': 1, 'yaxis': 1, 'color': 'rgb(0,255,0)'}"

                For idX As Integer = 0 To sensor.Row4.Length - 1
                    datasetsRowSensor4 += IIf(Not datasetsRowSensor4 = String.Empty, ",", "") & String.Format("[{0},{1}]", sensor.XValues(idX).ToString.Replace(",", "."), sensor.Row4(idX).ToString)
                Next

                datasetsRowsSensor += IIf(Not datasetsRowsSensor = String.Empty, ",", "") & "'" & sensor.RowLabel4 & "': { 'data': [" & datasetsRowSensor4 & "], 'label': '" & sensor.RowLabel4 & "', 'xaxis': 1, 'yaxis': 1, 'color': 'rgb(255,255,0)'}"

                Dim pathSensor As String = String.Format("{0}js\{1}", AppDomain.CurrentDomain.BaseDirectory, "chartSensor.html")
                ' The template is read again on every call, so a change to chartSensor.html shows
                ' on the next rebuild without restarting.
                retVal = Utility.readTxtFile(pathSensor)

                retVal = retVal.Replace(DATASETS_TAG, datasetsRowsSensor)
                ' Tick size is the X range divided by the sample count, rounded to two decimals,
                ' with a dot as separator. Example: XMax 10, XMin 0, NumSamples 8 gives "1.25".
                retVal = retVal.Replace(TICKSIZE, Math.Round(((sensor.XMax - sensor.XMin) / sensor.NumSamples), 2).ToString.Replace(",", "."))
                retVal = retVal.Replace(XAXISLABEL, sensor.XaxisGraphLabel)
                retVal = retVal.Replace(YAXISLABEL, sensor.YaxisGraphLabel)


            End If

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Builds the protection chart HTML with the same four-series layout and colours as the sensor
    ''' chart. X values come from XLabels, and the rows are collections, hence Count rather than
    ''' Length.
    ''' </summary>
    Private Function buildChartProtection(protection As Protection) As String
        Dim retVal As String

        Dim datasetsRowProtection1 As String = String.Empty
        Dim datasetsRowProtection2 As String = String.Empty
        Dim datasetsRowProtection3 As String = String.Empty
        Dim datasetsRowProtection4 As String = String.Empty
        Dim datasetsRowsProtection As String = String.Empty

        retVal = String.Empty

        Try

            ' There is no check for Nothing here. A missing protection throws on Row1, is logged,
            ' and the method returns an empty string.
            For idX As Integer = 0 To protection.Row1.Count - 1
                datasetsRowProtection1 += IIf(Not datasetsRowProtection1 = String.Empty, ",", "") & String.Format("[{0},{1}]", protection.XLabels(idX).ToString.Replace(",", "."), protection.Row1(idX).ToString)
            Next

            datasetsRowsProtection += IIf(Not datasetsRowsProtection = String.Empty, ",", "") & "'" & protection.RowLabel1 & "': { 'data': [" & datasetsRowProtection1 & "], 'label': '" & protection.RowLabel1 & "', 'xaxis': 1, 'yaxis': 1, 'color': 'rgb(0,0,0)'}"

            ' Each row is paired with XLabels by index. Example: XLabels 10 and 20 with row values
            ' 3 and 7 give [10,3],[20,7]. A row longer than XLabels throws, and the method returns
            ' an empty string.
            For idX As Integer = 0 To protection.Row2.Count - 1
                datasetsRowProtection2 += IIf(Not datasetsRowProtection2 = String.Empty, ",", "") & String.Format("[{0},{1}]", protection.XLabels(idX).ToString.Replace(",", "."), protection.Row2(idX).ToString)
            Next

            datasetsRowsProtection += IIf(Not datasetsRowsProtection = String.Empty, ",", "") & "'" & protection.RowLabel2 & "': { 'data': [" & datasetsRowProtection2 & "], 'label': '" & protection.RowLabel2 & "', 'xaxis': 1, 'yaxis': 1, 'color': 'rgb(255,0,0)'}"

            For idX As Integer = 0 To protection.Row3.Count - 1
                datasetsRowProtection3 += IIf(Not datasetsRowProtection3 = String.Empty, ",", "") & String.Format("[{0},{1}]", protection.XLabels(idX).ToString.Replace(",", "."), protection.Row3(idX).ToString)
            Next

            datasetsRowsProtection += IIf(Not datasetsRowsProtection = String.Empty, ",", "") & "'" & protection.RowLabel3 & "': { 'data': [" & datasetsRowProtection3 & "], 'label': '" & protection.RowLabel3 & "', 'xaxis': 1, 'yaxis': 1, 'color': 'rgb(0,255,0)'}"

            For idX As Integer = 0 To protection.Row4.Count - 1
                datasetsRowProtection4 += IIf(Not datasetsRowProtection4 = String.Empty, ",", "") & String.Format("[{0},{1}]", protection.XLabels(idX).ToString.Replace(",", "."), protection.Row4(idX).ToString)
            Next

            datasetsRowsProtection += IIf(Not datasetsRowsProtection = String.Empty, ",", "") & "'" & protection.RowLabel4 & "': { 'data': [" & datasetsRowProtection4 & "], 'label': '" & protection.RowLabel4 & "', 'xaxis': 1, 'yaxis': 1, 'color': 'rgb(255,255,0)'}"

            Dim pathProtection As String = String.Format("{0}js\{1}", AppDomain.CurrentDomain.BaseDirectory, "chartProtection.html")
            retVal = Utility.readTxtFile(pathProtection)
            retVal = retVal.Replace(DATASETS_TAG, datasetsRowsProtection)
            ' The X axis labels come from the protection table itself, not from a tick size as in
            ' the sensor chart.
            retVal = retVal.Replace(XLABELS_TAG, protection.XLabelsListToString)

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Rebuilds the Press chart file and points SensorPressHtmlString at it. The other four sensor
    ''' chart methods differ only in the table, the file number and the property they set.
    ''' </summary>
    Private Sub doShowChartPress()
        Dim sensorHtmlString As String
        Dim pathSensor As String

        Try
            ' Each chart has one fixed file under the application's js folder. Every rebuild
            ' overwrites the previous one: 01 Press, 02 Temp, 03 Fuel, 04 AUX, 05 AUX2.
            pathSensor = String.Format("{0}js\{1}", AppDomain.CurrentDomain.BaseDirectory, "chartSensor01.html")
            ' If Sensors itself is Nothing, this line throws before the property is cleared, so
            ' the previous chart stays shown and the error is only logged.
            sensorHtmlString = buildChartSensor(Sensors.Press)
            ' Clearing first means the view never shows a half-written file. The new page is only
            ' linked once saveTxtFile has returned.
            SensorPressHtmlString = Nothing
            ' The property is cleared before the file is rewritten and then set back to the same
            ' file name. Without the clear, the unchanged name raises no visible change and the
            ' chart view keeps the old page.
            Utility.saveTxtFile(pathSensor, sensorHtmlString)
            SensorPressHtmlString = "chartSensor01.html"

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Temp table into chartSensor02.html. It is also called after each temperature unit toggle.
    ''' </summary>
    Private Sub doShowChartTemp()
        Dim sensorHtmlString As String
        Dim pathSensor As String

        Try
            pathSensor = String.Format("{0}js\{1}", AppDomain.CurrentDomain.BaseDirectory, "chartSensor02.html")
            sensorHtmlString = buildChartSensor(Sensors.Temp)
            SensorTempHtmlString = Nothing
            Utility.saveTxtFile(pathSensor, sensorHtmlString)
            SensorTempHtmlString = "chartSensor02.html"

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Fuel table into chartSensor03.html. When Sensors is Nothing it behaves as the Press chart
    ''' does.
    ''' </summary>
    Private Sub doShowChartFuel()
        Dim sensorHtmlString As String
        Dim pathSensor As String

        Try
            pathSensor = String.Format("{0}js\{1}", AppDomain.CurrentDomain.BaseDirectory, "chartSensor03.html")
            sensorHtmlString = buildChartSensor(Sensors.Fuel)
            SensorFuelHtmlString = Nothing
            Utility.saveTxtFile(pathSensor, sensorHtmlString)
            SensorFuelHtmlString = "chartSensor03.html"

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' AUX table into chartSensor04.html, using the SensorAuxsHtmlString property.
    ''' </summary>
    Private Sub doShowChartAuxs()
        Dim sensorHtmlString As String
        Dim pathSensor As String

        Try
            pathSensor = String.Format("{0}js\{1}", AppDomain.CurrentDomain.BaseDirectory, "chartSensor04.html")
            sensorHtmlString = buildChartSensor(Sensors.AUX)
            SensorAuxsHtmlString = Nothing
            Utility.saveTxtFile(pathSensor, sensorHtmlString)
            SensorAuxsHtmlString = "chartSensor04.html"

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' AUX2 table into chartSensor05.html.
    ''' </summary>
    Private Sub doShowChartAux2()
        Dim sensorHtmlString As String
        Dim pathSensor As String

        Try
            pathSensor = String.Format("{0}js\{1}", AppDomain.CurrentDomain.BaseDirectory, "chartSensor05.html")
            sensorHtmlString = buildChartSensor(Sensors.AUX2)
            SensorAux2HtmlString = Nothing
            Utility.saveTxtFile(pathSensor, sensorHtmlString)
            SensorAux2HtmlString = "chartSensor05.html"

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' A ThermProtection of Nothing does not throw here. buildChartProtection logs the error and
    ''' returns an empty page, which then replaces the protection chart.
    ''' </summary>
    Private Sub doShowChartThermProtection()
        Dim sensorHtmlString As String
        Dim pathProtection As String

        Try
            pathProtection = String.Format("{0}js\{1}", AppDomain.CurrentDomain.BaseDirectory, "chartProtection01.html")
            sensorHtmlString = buildChartProtection(ThermProtection)
            ' Same clear, write, re-set order as the sensor charts. Re-setting the unchanged name
            ' "chartProtection01.html" is what makes the view reload the new table.
            ThermProtectionHtmlString = Nothing
            Utility.saveTxtFile(pathProtection, sensorHtmlString)
            ThermProtectionHtmlString = "chartProtection01.html"

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Queues one write for the selected menu item and picks its file by precedence. It is the
    ''' single write path for WriteItem_Execute and for the info page, sensor and protection save
    ''' commands.
    ''' </summary>
    Private Sub doWriteItemToDevice(Optional askConfirm As Boolean = True, Optional specifiedFilePath As String = "")
        Dim writeItem As QueueItem = Nothing
        Dim confirmed As Boolean = False

        Try
            CheckDeviceConnectedAndRecognized(False, True, False)
            If _device IsNot Nothing AndAlso Device.IsDeviceRecognized Then
                ' With askConfirm False the question is skipped and the write proceeds. The save
                ' commands use this after they have already asked.
                If askConfirm AndAlso MessageBox.Show(Application.InteractionLayer.getResource("207"), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.YesNo, MessageBoxImage.Question) = MessageBoxResult.Yes Then
                    confirmed = True
                End If
                If Not askConfirm OrElse confirmed Then
                    IsBusy = True


                    Select Case _menuItemSelected.Value
                        Case PROJECT_ITEM.LOGO.ToString
                            writeItem = New QueueItem(QueueItem.ITEM_TYPE.LOGO_WRITE)

                            ' File precedence: an explicit path from a save command wins, then the
                            ' last imported file, then the project default. Example: an empty
                            ' specifiedFilePath after importing "C:\L.bmp" writes "C:\L.bmp".
                            writeItem.FileName = If(specifiedFilePath.Length > 0, specifiedFilePath, If(_currentFilenameLOGO.Length > 0, _currentFilenameLOGO, _projectItems.getFileName(_projectFolder, writeItem.Type)))
                        Case PROJECT_ITEM.ANALOG_SENSORS.ToString
                            ' No chart reload is requested for writes, so the charts are not
                            ' redrawn when a write finishes.
                            writeItem = New QueueItem(QueueItem.ITEM_TYPE.SENS_WRITE)
                            ' The sensor and protection writes hide the browser, as their reads
                            ' do. The logo and info page writes leave it as it is.
                            writeItem.FileName = If(specifiedFilePath.Length > 0, specifiedFilePath, If(_currentFilenameSENS.Length > 0, _currentFilenameSENS, _projectItems.getFileName(_projectFolder, writeItem.Type)))
                            BrowserVisibility = Visibility.Collapsed
                        Case PROJECT_ITEM.THERM_PROTECTIONS.ToString
                            writeItem = New QueueItem(QueueItem.ITEM_TYPE.THERM_PROT_WRITE)
                            BrowserVisibility = Visibility.Collapsed
                            writeItem.FileName = If(specifiedFilePath.Length > 0, specifiedFilePath, If(_currentFilenameTHERM.Length > 0, _currentFilenameTHERM, _projectItems.getFileName(_projectFolder, writeItem.Type)))
                        Case PROJECT_ITEM.INFO_PAGE.ToString
                            writeItem = New QueueItem(QueueItem.ITEM_TYPE.INFO_TEXT_WRITE)
                            writeItem.FileName = If(specifiedFilePath.Length > 0, specifiedFilePath, If(_currentFilenameINFOP.Length > 0, _currentFilenameINFOP, _projectItems.getFileName(_projectFolder, writeItem.Type)))
                        ' FW_UPDATE, and any item not listed, creates no queue item, so nothing is
                        ' enqueued.
                        Case PROJECT_ITEM.FW_UPDATE.ToString
                    End Select



                    If writeItem IsNot Nothing Then
                        _requestQueue.enqueue(writeItem)
                    End If
                End If
            Else
                MessageBoxTop(Application.InteractionLayer.getResource("20028"), MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the Press unit, converts the table and redraws the Press chart. If Sensors is
    ''' Nothing, the Press access throws and is only logged, and nothing changes.
    ''' </summary>
    Private Sub doConvertUmPressAndUpdateGraph()
        Dim currentSensors As Sensors = Nothing
        Try
            currentSensors = Me.Sensors
            If currentSensors.Press IsNot Nothing Then
                ' The unit is toggled first and then the values are converted, so each call flips
                ' between BAR and PSI.
                If currentSensors.Press.IsPressureBAR Then
                    currentSensors.Press.PressureUm = Sensor.PRESS_UM.PSI
                Else
                    currentSensors.Press.PressureUm = Sensor.PRESS_UM.BAR
                End If
                currentSensors.ConvertPressSensorBARtoPSI_or_PSItoBAR()
                Me.Sensors = currentSensors
                doShowChartPress()
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub


    ''' <summary>
    ''' Same steps for the Temp table, ending with a redraw of chartSensor02.html. Sensors being
    ''' Nothing is logged in the same way.
    ''' </summary>
    Private Sub doConvertUmTempAndUpdateGraph()
        Dim currentSensors As Sensors = Nothing
        Try
            currentSensors = Me.Sensors
            If currentSensors.Temp IsNot Nothing Then
                ' Each call flips between Celsius and Fahrenheit. The conversion method is the one
                ' named for the Temp sensor, despite its name.
                If currentSensors.Temp.IsTemperatureCelsius Then
                    currentSensors.Temp.TemperatureUm = Sensor.TEMP_UM.FAHRENHEIT
                Else
                    currentSensors.Temp.TemperatureUm = Sensor.TEMP_UM.CELSIUS
                End If
                currentSensors.ConvertPressSensorCtoF_or_FtoC()
                Me.Sensors = currentSensors
                doShowChartTemp()
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Sets all five chart properties to Nothing. The chart files in the js folder stay on disk
    ''' until the next rebuild overwrites them.
    ''' </summary>
    Private Sub ClearSensorsData()
        Try
            SensorPressHtmlString = Nothing
            SensorTempHtmlString = Nothing
            SensorFuelHtmlString = Nothing
            SensorAuxsHtmlString = Nothing
            SensorAux2HtmlString = Nothing
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Only the property is cleared; chartProtection01.html stays on disk until the next rebuild.
    ''' </summary>
    Private Sub ClearThermData()
        Try
            ThermProtectionHtmlString = Nothing
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Updates the operations after a command has been completed!
    ''' </summary>
    Private Sub UpdateOperationsAfterCommand()
        ' Only the sensor and protection entries act here. Trace: a sensor read sets the flag, and
        ' when IsBusy next falls back to False with sensors still selected, the five charts are
        ' rebuilt once. If another entry is selected at that moment, the flag stays set for later.
        Select Case _menuItemSelected.Value
            Case PROJECT_ITEM.ANALOG_SENSORS.ToString
                ' The flag is cleared before the charts are rebuilt, so each read or write that
                ' requested a reload rebuilds them once, when IsBusy next falls back to False.
                If _reloadChartRequested Then
                    _reloadChartRequested = False
                    doShowChartPress()
                    doShowChartTemp()
                    doShowChartFuel()
                    doShowChartAuxs()
                    doShowChartAux2()
                End If
            Case PROJECT_ITEM.THERM_PROTECTIONS.ToString
                If _reloadChartRequested Then
                    _reloadChartRequested = False
                    doShowChartThermProtection()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Called only from the SelectedTabIndex setter. All five buttons are collapsed first, so
    ''' switching tabs never leaves two of them visible.
    ''' </summary>
    Private Sub SetSensorButtonVisibilityBasedOnIndexTab(indexTab As Integer)

        ButtonVisibilityPress = Visibility.Collapsed
        ButtonVisibilityTemp = Visibility.Collapsed
        ButtonVisibilityFuel = Visibility.Collapsed
        ButtonVisibilityAUX = Visibility.Collapsed
        ButtonVisibilityAUX2 = Visibility.Collapsed

        ' Only the button of the selected tab is shown. An index outside 0 to 4 leaves all five
        ' hidden.
        Select Case indexTab
            Case 0
                ButtonVisibilityPress = Visibility.Visible
            Case 1
                ButtonVisibilityTemp = Visibility.Visible
            Case 2
                ButtonVisibilityFuel = Visibility.Visible
            Case 3
                ButtonVisibilityAUX = Visibility.Visible
            Case 4
                ButtonVisibilityAUX2 = Visibility.Visible
        End Select
    End Sub

    ''' <summary>
    ''' Handles subscribes to the base class's PropertyChanged, so this receives every notification
    ''' this class raises. Only the IsBusy change leads to any work.
    ''' </summary>
    Private Sub HandlePropertyChange(sender As Object, e As PropertyChangedEventArgs) Handles MyBase.PropertyChanged
        Try
            If e.PropertyName = "IsBusy" Then
                ' Chart rebuilding follows only a finished operation: IsBusy went False, the user
                ' did not cancel, and the last read was not CANCELLED.
                If _device IsNot Nothing AndAlso Not IsBusy AndAlso Not _isOperationCancelledByUser AndAlso _device.EsitoUltimaLettura <> Common.Constants.COMMUNICATION_STATUS.CANCELLED_BY_USER Then
                    Dim guiDispatcher As Dispatcher = System.Windows.Application.Current.Dispatcher
                    If (guiDispatcher.CheckAccess()) Then
                        'Call here the updates to the UI
                        UpdateOperationsAfterCommand()
                        Return
                    End If
                    ' PropertyChanged for IsBusy may be raised from a non-UI thread, so the update
                    ' is queued on the dispatcher when called from elsewhere.
                    guiDispatcher.BeginInvoke(New Action(Sub() Me.UpdateOperationsAfterCommand()))
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

End Class
