Imports System.ComponentModel

''' <summary>
''' The live measure pages: the measure menu of the device (filtered by the password level), and
''' for the entry chosen a PAGE_LOAD_MENU request, which the channel repeats every PageInterval;
''' managePageLoadMenu turns each answer into the scripts of js\page.html (HtmlString /
''' JavascriptFunctions). A widget's command comes back through ObjectForScriptingHelper.
''' </summary>
Public Class ViewModelPage
    Inherits BaseViewModel

    Private _deviceSelect As Common.DelegateCommand

    Public Sub New()
        MyBase.New("ViewModelPage", Application.InteractionLayer.getResource("1050"))
        Try
            HtmlString = String.Empty
            _isNew = True
            If _device IsNot Nothing Then MenusMeasures = GetMenuMeasuresAllowedByCurrentPwdLevel()
            _deviceSelect = New Common.DelegateCommand(AddressOf DeviceSelect_Execute, AddressOf DeviceSelect_CanExecute)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    Public ReadOnly Property DeviceSelect As Common.DelegateCommand
        Get
            Return _deviceSelect
        End Get
    End Property

    ''' <summary>Set by the view when the browser has loaded page.html.</summary>
    Public WriteOnly Property BrowserLoadCompleted As Boolean
        Set(value As Boolean)
            _browserLoadCompleted = value
        End Set
    End Property

    Public Function DeviceSelect_CanExecute() As Boolean
        Return _device IsNot Nothing
    End Function

    ''' <summary>Toggles the link: disconnects an open channel, else connects and reloads the page shown.</summary>
    Public Sub DeviceSelect_Execute()
        Try
            If _device.IsChannelOpen Then
                disconnect(False)
            ElseIf MenuMeasuresSelected Is Nothing Then
                connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
            Else
                loadPage()
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>Sends the command of a page widget (ObjectForScriptingHelper), then goes on reading the page.</summary>
    Public Sub ExecCommand(cmd As Command)
        Try
            If cmd Is Nothing OrElse _requestQueue Is Nothing Then Return
            Dim item As New QueueItem(QueueItem.ITEM_TYPE.COMMAND)
            item.Command = cmd
            item.IsCommandFromMonitoring = True
            _requestQueue.enqueue(item)
            If MenuMeasuresSelected IsNot Nothing Then _requestQueue.enqueue(pageRequest())
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    Private Function pageRequest() As QueueItem
        Dim item As New QueueItem(QueueItem.ITEM_TYPE.PAGE_LOAD_MENU)
        item.IdMenuMeasure = MenuMeasuresSelected.IdMenuMeasure
        item.IdPageIndicators = MenuMeasuresSelected.IdMenuPagina
        Return item
    End Function

    ''' <summary>
    ''' Shows the chosen page anew: the browser is emptied so that page.html loads again, the link
    ''' is opened if it is closed, and the page is requested.
    ''' </summary>
    Private Sub loadPage()
        If MenuMeasuresSelected Is Nothing OrElse _device Is Nothing Then Return
        _isNew = True
        HtmlString = String.Empty
        IsClickableMenuMeasures = False
        IsBusy = True
        If Not _device.IsChannelOpen Then connect(ChannelClass.CX01_CONNECTION_SETTING.DEFAULT_CONNECTION, True)
        _requestQueue.enqueue(pageRequest())
    End Sub

    Private Sub HandlePropertyChange(sender As Object, e As PropertyChangedEventArgs) Handles Me.PropertyChanged
        Try
            If e.PropertyName = "MenuMeasuresSelected" Then loadPage()
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

End Class
