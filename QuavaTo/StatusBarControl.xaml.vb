' On load, sets the Content of LabelUser1 and LabelUser3 from resources looked up by string key,
' and logs any exception instead of raising it.
Imports log4net
Imports System.Reflection
Imports System.Windows

Public Class StatusBarControl
    Private ReadOnly _log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)

    Private Sub StatusBarControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            LabelUser1.Content = Application.InteractionLayer.getResource("163")
            ' If the first lookup throws, this label is left unchanged.
            LabelUser3.Content = Application.InteractionLayer.getResource("20084")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

End Class
