' An LED user control whose IsBlinking flag is a WPF dependency property, registered once on the
' type with a default of False. The shared SetIsBlinking and GetIsBlinking helpers read and write
' it on any DependencyObject, and both log failures instead of throwing.
Option Strict On
Option Explicit On
Option Infer Off

Imports QuavaTo.Common
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Media.Animation

Imports System.Reflection
Imports System.Diagnostics
Imports log4net

Public Class LedControl

    Private Shared _log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Public Shared ReadOnly IsBlinkingProperty As DependencyProperty = DependencyProperty.Register("IsBlinking", GetType(Boolean), GetType(LedControl), New FrameworkPropertyMetadata(False))

    Public Shared Sub SetIsBlinking(element As DependencyObject, value As Boolean)
        Try

            element.SetValue(IsBlinkingProperty, value)

        Catch e As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod),
                                     e.Message, System.Environment.NewLine, e.StackTrace))
        End Try
    End Sub
    Public Shared Function GetIsBlinking(element As DependencyObject) As Boolean
        Try
            Return DirectCast(element.GetValue(IsBlinkingProperty), Boolean)

        Catch e As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod),
                                     e.Message, System.Environment.NewLine, e.StackTrace))
        End Try

        ' Reached only when GetValue or the cast threw, for example with element Nothing. The
        ' error is already logged, so callers get False, the same as the registered default.
        Return False
    End Function

    Public Sub New()

        ' Chiamata richiesta da progettazione.
        InitializeComponent()

    End Sub

End Class
