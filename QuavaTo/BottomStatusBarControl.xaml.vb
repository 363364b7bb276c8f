' Fills three status-bar labels with text from Application.InteractionLayer.getResource once the
' control has loaded, and logs any failure instead of letting it propagate.
Option Explicit On
Option Infer Off
Option Strict On

Imports System.Windows
Imports log4net
Imports System.Reflection
Imports QuavaTo.Common

Public Class BottomStatusBarControl
    Private _log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub


    Private Sub BottomStatusBarControl_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        ' One Try covers all three assignments, so if a lookup throws, the labels after it keep
        ' their earlier content and the error is only logged.
        Try

            Me.LabelDevice1.Content = Application.InteractionLayer.getResource("159")
            Me.LabelDevice3.Content = Application.InteractionLayer.getResource("20068")
            Me.LabelDevice5.Content = Application.InteractionLayer.getResource("20104")

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod),
                                     ex.Message, System.Environment.NewLine, ex.StackTrace))
        End Try
    End Sub

End Class
