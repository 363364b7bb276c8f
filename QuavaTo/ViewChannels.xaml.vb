' Code-behind for a window that lists channels in a grid. Each time the window is activated, it
' builds a fresh ViewModelChannels as its DataContext and fills the New, Delete and Edit captions
' and the nine column headers from localized resources. A double-click on the grid runs whatever
' command is bound to the Edit button.
Imports System.Windows.Controls.Primitives
Imports System.Windows.Controls
Imports System.Windows

Public Class ViewChannels
    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelChannels

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ViewChannels_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Try
            ' This runs on every activation, not once, so each return to the window replaces the
            ' previous view model and rebinds the grid to a newly built one.
            _viewModel = New ViewModelChannels()
            DataContext = _viewModel

            Me.ButtonNew.Content = Application.InteractionLayer.getResource("167")
            Me.ButtonDelete.Content = Application.InteractionLayer.getResource("206")
            Me.ButtonEdit.Content = Application.InteractionLayer.getResource("935")

            ' Headers are set by position, so columns 0 to 8 must keep this order in the grid
            ' definition. A failure here is only logged and leaves the later headers unset.
            Me.DataGridChannels.Columns(0).Header = Application.InteractionLayer.getResource("218")    'ID
            Me.DataGridChannels.Columns(1).Header = Application.InteractionLayer.getResource("186")    'DESCRIPTION
            Me.DataGridChannels.Columns(2).Header = Application.InteractionLayer.getResource("361")    'TYPE
            Me.DataGridChannels.Columns(3).Header = Application.InteractionLayer.getResource("185")    'PROTOCOL
            Me.DataGridChannels.Columns(4).Header = Application.InteractionLayer.getResource("177")    'ETH IP ADDRESS
            Me.DataGridChannels.Columns(5).Header = Application.InteractionLayer.getResource("178")    'ETH PORT
            Me.DataGridChannels.Columns(6).Header = Application.InteractionLayer.getResource("176")    'COM
            Me.DataGridChannels.Columns(7).Header = Application.InteractionLayer.getResource("544")    'PHONE NUMBER
            Me.DataGridChannels.Columns(8).Header = Application.InteractionLayer.getResource("720")    'KEEP ALIVE

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Private Sub DataGridDevices_MouseDoubleClick(sender As System.Object, e As System.Windows.Input.MouseButtonEventArgs)
        ' A double-click does exactly what the Edit button does, with a Nothing parameter, and
        ' does nothing when no command is bound.
        If ButtonEdit.Command IsNot Nothing Then
            ButtonEdit.Command.Execute(Nothing)
        End If
    End Sub
End Class
