' Exposes a COM-visible object that page script calls with a delimited string, which is turned
' into a command lookup and run on the hosting window's page view model. The window is fixed at
' construction, and its DataContext is read again on every call.
Imports System.Runtime.InteropServices
Imports System.Security.Permissions

<ComVisible(True), PermissionSet(SecurityAction.Demand, Name:="FullTrust")> _
Public Class ObjectForScriptingHelper

#Region "PRIVATE MEMBERS"

    Private _extWin As System.Windows.Window = Nothing
    Private Shared _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

#End Region

#Region "LIFECYCLES"

    Public Sub New(ByVal winPage As System.Windows.Window)
        Me._extWin = winPage
    End Sub

#End Region

#Region "PUBLIC METHODS"

    ''' <summary>
    ''' Expects at least four ";"-separated fields, each in name=value form. Field 1 is the widget
    ''' id, field 2 the page id and field 3 the command id, while field 0 is ignored. For example,
    ''' "a;w=5;p=2;c=7" gives widget 5, page 2 and command 7. Missing fields throw and are logged,
    ''' and a non-numeric value leaves its id at -1.
    ''' </summary>
    Public Sub InvokeMeFromJavascript(ByVal jsscript As String)
        Dim idCommand As Integer = -1
        Dim idPage As Integer = -1
        Dim idWidget As Integer = -1
        Dim cmd As Command = Nothing
        Dim vm As ViewModelPage = Nothing

        Try
            If Not String.IsNullOrEmpty(jsscript) Then
                Integer.TryParse(jsscript.Split(";"c)(3).Split("="c)(1), idCommand)
                Integer.TryParse(jsscript.Split(";"c)(2).Split("="c)(1), idPage)
                Integer.TryParse(jsscript.Split(";"c)(1).Split("="c)(1), idWidget)

                If Me._extWin.DataContext IsNot Nothing Then
                    ' Throws an exception if the DataContext is not a ViewModelPage; the exception
                    ' is caught below and logged.
                    vm = CType(Me._extWin.DataContext, ViewModelPage)
                    cmd = Model.selectComandoByIdComando(vm.Device.IdDispositivo, idCommand, vm.User.Culture)
                    If cmd Is Nothing Then
                        _log.Error(String.Format("{0} {1}{2}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), "No command to exec for indicator: ", idPage))
                    Else
                        vm.ExecCommand(cmd)
                    End If
                End If
            End If
        Catch ex As System.Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

#End Region

End Class
