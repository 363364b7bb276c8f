' When the control loads, it sets the Header of each menu item to text fetched by string key from
' Application.InteractionLayer.getResource, and logs any failure instead of letting it escape the
' Loaded handler.
Imports log4net
Imports System.Reflection
Imports System.Windows

Public Class MenuControl
    ''' <summary>
    ''' Logger created for the declaring type, so its entries carry this class's name.
    ''' </summary>
    Private ReadOnly _log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' WPF can raise Loaded more than once, and each time every lookup below runs again.
    ''' </summary>
    Private Sub MenuControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' All assignments share one Try, so if a lookup throws, items before it keep their new
        ' headers and items after it stay unchanged.
        Try
            MenuAlarm.Header = Application.InteractionLayer.getResource("1032")
            MenuHome.Header = Application.InteractionLayer.getResource("1047")
            MenuChannel.Header = Application.InteractionLayer.getResource("1034")
            MenuChannelNew.Header = Application.InteractionLayer.getResource("1035")
            MenuChannelView.Header = Application.InteractionLayer.getResource("1036")
            MenuCommand.Header = Application.InteractionLayer.getResource("1040")
            MenuDevice.Header = Application.InteractionLayer.getResource("1042")
            MenuDeviceNew.Header = Application.InteractionLayer.getResource("1043")
            MenuDeviceView.Header = Application.InteractionLayer.getResource("1044")
            MenuChart.Header = Application.InteractionLayer.getResource("1062")
            MenuEvent.Header = Application.InteractionLayer.getResource("1045")
            MenuLog.Header = Application.InteractionLayer.getResource("1048")
            MenuPage.Header = Application.InteractionLayer.getResource("1050")
            MenuTrend.Header = Application.InteractionLayer.getResource("20021")
            MenuParameter.Header = Application.InteractionLayer.getResource("1052")
            MenuTools.Header = Application.InteractionLayer.getResource("1053")
            MenuToolsUser.Header = Application.InteractionLayer.getResource("1056")
            MenuToolsDriver.Header = Application.InteractionLayer.getResource("1055")
            MenuToolsCulture.Header = Application.InteractionLayer.getResource("1054")

        Catch ex As Exception
            ' The exception is swallowed after logging the identity from whoIAm, a space, the
            ' message, a line break and the stack trace.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
End Class
