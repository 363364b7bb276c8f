' A WPF view that shows the waveform plots. On each Loaded event it makes a fresh
' ViewModelWaveform, which starts a device request, binds it as DataContext, and sets the two
' buttons' captions from resources.
Imports System.Windows
Public Class ViewWaveform


#Region "Properties"
    Private Shared ReadOnly _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelWaveform
#End Region

#Region ".Ctor"

    ''' <summary>
    ''' Loaded can fire again if the view re-enters the visual tree; each time, the previous view
    ''' model is replaced.
    ''' </summary>
    Private Sub ViewWaveform_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            Me._viewModel = New ViewModelWaveform()
            Me.DataContext = Me._viewModel
            Me.ButtonUpdateWaveForm.Content = Application.InteractionLayer.getResource("20085")
            Me.ReadAllWaveForm.Content = Application.InteractionLayer.getResource("20078")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
#End Region


End Class
