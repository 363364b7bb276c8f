' Backs the device list page: on load it creates a ViewModelDevices as the data context and fills
' button captions and grid column headers from localized resources by numeric key. On activation
' it rebinds the device grid only when the shared Application.InteractionLayer.ReloadDevices flag
' is raised, for example by DeviceSave_Execute after a save, and then clears the flag. A
' double-click on the grid runs whatever command is bound to the edit button.
Imports log4net
Imports System.Reflection
Imports log4net.Config
Imports Common
Imports System.Windows.Threading

Imports OxyPlot
Imports OxyPlot.Series
Imports OxyPlot.Axes

Class ViewDevices
    ''' <summary>
    ''' Logger is keyed by the declaring type, so each entry carries this class name.
    ''' </summary>
    Private _log As ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    ''' <summary>
    ''' Created in Loaded; Activated dereferences it only when a reload is flagged, and any
    ''' resulting error is caught and logged there.
    ''' </summary>
    Private _viewModel As ViewModelDevices

    Private Sub ViewDevices_Loaded(sender As Object, e As EventArgs) Handles Me.Loaded

        Try

            'Init PageViewModel
            _viewModel = New ViewModelDevices()
            ' The view model is assigned as DataContext right after creation, so XAML bindings and
            ' button commands resolve against it.
            Me.DataContext = _viewModel

            'Initialize labels
            ButtonNew.Content = Application.InteractionLayer.getResource("167")
            ButtonDelete.Content = Application.InteractionLayer.getResource("206")
            ButtonEdit.Content = Application.InteractionLayer.getResource("935")
            ButtonProject.Content = Application.InteractionLayer.getResource("1000")
            ButtonRunFlashLoader.Content = Application.InteractionLayer.getResource("1013")
            ButtonSetClock.Content = Application.InteractionLayer.getResource("20047")

            'Table header
            DataGridDevices.Columns(0).Header = Application.InteractionLayer.getResource("221") 'id
            ' Header indexes follow the column order declared for DataGridDevices; reordering the
            ' columns requires changing these indexes too.
            DataGridDevices.Columns(1).Header = Application.InteractionLayer.getResource("186") 'descrizione
            DataGridDevices.Columns(2).Header = Application.InteractionLayer.getResource("214") 'modello
            DataGridDevices.Columns(3).Header = Application.InteractionLayer.getResource("996") 'note
            DataGridDevices.Columns(4).Header = Application.InteractionLayer.getResource("158") 'canale
            DataGridDevices.Columns(5).Header = Application.InteractionLayer.getResource("215") 'nodo

        Catch ex As Exception
            ' A failure on any label stops the remaining captions from being set; the error is
            ' only logged, and the page stays open.
            _log.Error($"{Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try

    End Sub

    ''' <summary>
    ''' Hide/show device selected after ADD/EDIT and Activate
    ''' </summary>
    Private Sub ViewDevices_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Dim selectedDevice As Device = Nothing

        Try
            ' Reload runs once per raised flag, because the flag is reset at the end of this
            ' block.
            If Application.InteractionLayer.ReloadDevices Then
                ' The current device is captured first so the selection can be restored after the
                ' list is rebound.
                selectedDevice = Application.InteractionLayer.Device
                Application.InteractionLayer.Devices = Nothing
                ' Clearing ItemsSource first makes the grid drop its old binding before the list
                ' is reassigned.
                DataGridDevices.ItemsSource = Nothing
                DataGridDevices.ItemsSource = Application.InteractionLayer.Devices
                ' Setting Nothing first forces a change of value, so the selection is reapplied
                ' even when the same device was already selected.
                _viewModel.Device = Nothing
                _viewModel.Device = selectedDevice
                Application.InteractionLayer.ReloadDevices = False
            End If
        Catch ex As Exception
            _log.Error($"{Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod)} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Shortcut to call ButtonEdit command
    ''' </summary>
    Private Sub DataGridDevices_MouseDoubleClick(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        ' The edit button may have no bound command; when one exists, it runs with a Nothing
        ' parameter, like a button click.
        If ButtonEdit.Command IsNot Nothing Then
            ButtonEdit.Command.Execute(Nothing)
        End If
    End Sub
End Class
