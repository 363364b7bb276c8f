' Marshals the channel's multi-adapter notification onto the UI thread, declares two enums for the
' view model, and defines attached properties that drive a WPF WebBrowser. Setting Html on a
' browser navigates it to a local page in the application's js folder. Setting Javascript runs one
' or more script functions inside the page already loaded, so that page must be loaded before the
' Javascript value changes. Each entry point logs and swallows its exceptions, so none reach the
' binding engine or the caller.
Imports Common.Constants
Imports Common.CurrentConfiguration
Imports Common.DgbUtility
Imports Common.SwxSerialization.SwxSerializationConstants
Imports Common.Utility
Imports Common.CommonConstants
Imports Microsoft.Win32
Imports System.ComponentModel
Imports OxyPlot
Imports QuavaTo.ToolbarViewModel
Imports System.Reflection
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class BaseViewModel
    Implements INotifyPropertyChanged


#Region "Inner Class Utility"

    ''' <summary>
    ''' The channel may raise this event on a worker thread, so the work is routed through the
    ''' application dispatcher. On the UI thread it runs at once; otherwise it is queued with
    ''' BeginInvoke, and this handler returns before the work has happened.
    ''' </summary>
    Private Sub _channelClass_MultiAdapterFound(sender As Object, e As EventArgs)
        Try
            Dim dis As Windows.Threading.Dispatcher = Application.Current.Dispatcher
            If dis.CheckAccess() Then
                manageUsbMultiAdapterFound()
            Else
                'sto arrivando da un thread secondario, in posizione di threadsafety
                dis.BeginInvoke(New Action(Sub() manageUsbMultiAdapterFound()))
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

#End Region


#Region "Inner Classes"

    Public Enum CHECK_DEVICE_STATUS As Long
        CHECK_DEVICE_START = 0&
        CHECK_DEVICE_COMPLETE = 1&
    End Enum


    Public Enum ID_COMANDO_SETUP_TO_DEFAULT As Long

        SETUP_DEFAULT_329 = 329

    End Enum


#End Region

End Class

Public Class BrowserBehavior
    ''' <summary>
    ''' One logger shared by the whole class and named after the declaring type.
    ''' </summary>
    Private Shared _log As log4net.ILog = log4net.LogManager.GetLogger(Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' The change callback runs whenever a binding or SetHtml stores a new value, and that callback
    ''' is what actually starts the navigation.
    ''' </summary>
    Public Shared ReadOnly HtmlProperty As DependencyProperty = DependencyProperty.RegisterAttached("Html", GetType(String), GetType(BrowserBehavior), New FrameworkPropertyMetadata(AddressOf OnHtmlChanged))

    Public Shared Function GetHtml(d As WebBrowser) As String
        Try
            ' A null browser is thrown and caught in the same block, so it is only logged, and the
            ' getter then returns Nothing.
            If d Is Nothing Then
                Throw New ArgumentNullException("d")
            End If

            Return CStr(d.GetValue(HtmlProperty))
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try

        Return Nothing
    End Function

    Public Shared Sub SetHtml(d As WebBrowser, value As String)
        Try
            If d Is Nothing Then
                Throw New ArgumentNullException("d")
            End If

            d.SetValue(HtmlProperty, value)
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    Public Shared Sub OnHtmlChanged(o As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Try
            Dim wb = DirectCast(o, WebBrowser)
            If wb IsNot Nothing AndAlso e.NewValue <> String.Empty Then
                wb.Navigate($"file:///{AppDomain.CurrentDomain.BaseDirectory}js\{e.NewValue}")
            Else
                wb.NavigateToString("&nbsp;")
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' Scripts run only when the value changes, so writing the same string again does not repeat
    ''' the commands.
    ''' </summary>
    Public Shared ReadOnly JavascriptProperty As DependencyProperty = DependencyProperty.RegisterAttached("Javascript", GetType(String), GetType(BrowserBehavior), New FrameworkPropertyMetadata(AddressOf OnJavascriptChanged))

    Public Shared Function GetJavascript(d As WebBrowser) As String
        Try
            If d Is Nothing Then
                Throw New ArgumentNullException("d")
            End If

            Return CStr(d.GetValue(JavascriptProperty))
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try

        Return Nothing
    End Function

    Public Shared Sub SetJavascript(d As WebBrowser, value As String)
        Try
            If d Is Nothing Then
                Throw New ArgumentNullException("d")
            End If

            d.SetValue(JavascriptProperty, value)
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub

    Public Shared Sub OnJavascriptChanged(o As DependencyObject, e As DependencyPropertyChangedEventArgs)
        Try
            Dim wb = DirectCast(o, WebBrowser)
            If (wb IsNot Nothing) Then
                If (e.NewValue <> String.Empty) Then
                    ' NaN lets the browser size itself through layout. An empty value collapses it
                    ' to zero size instead, so a browser with no commands takes no space.
                    wb.Width = Double.NaN
                    wb.Height = Double.NaN
                    ' Commands are separated by § and each one is a function name followed by its
                    ' arguments separated by @. For example, "draw@1@red§reset" calls
                    ' draw("1","red") and then reset().
                    Dim myListStr = DirectCast(e.NewValue, String).Split("§"c)
                    For Each cmdStr As String In myListStr
                        Dim cmd = cmdStr.Split("@"c)
                        ' An upper bound of cmd.Length - 2 gives cmd.Length - 1 slots, one for
                        ' each argument after the name. For "reset" alone the bound is -1, which
                        ' gives an empty argument array. The arguments are passed as strings.
                        Dim params(cmd.Length - 2) As Object
                        Array.ConstrainedCopy(cmd, 1, params, 0, cmd.Length - 1)
                        ' Each command has its own handler, so a failing script call is logged and
                        ' the remaining commands still run.
                        Try
                            wb.InvokeScript(cmd(0), params)
                        Catch exCmd As Exception
                            _log.Error($"{Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod())} {exCmd.Message}{vbCrLf}{exCmd.StackTrace}")
                        End Try
                    Next
                Else
                    wb.Width = 0
                    wb.Height = 0
                End If
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(Reflection.MethodBase.GetCurrentMethod())} {ex.Message}{vbCrLf}{ex.StackTrace}")
        End Try
    End Sub
End Class
