' Code-behind for a window that, once loaded, creates a ViewModelCommand and makes it the
' DataContext so the XAML bindings resolve against it. It then fills the device label and the
' execute button with text from Application.InteractionLayer.getResource.
Option Strict On
Option Explicit On
Option Infer Off

Imports log4net.Repository.Hierarchy
Imports System.Reflection
Imports System.IO.Ports
Imports System.Windows
Imports System.Windows.Threading
Imports OxyPlot
Imports OxyPlot.Axes
Imports OxyPlot.Series
Imports OxyPlot.Annotations
Imports log4net
Imports QuavaTo.Common
Imports System.ComponentModel

Partial Public Class ViewCommand
    Inherits Window

    Private _log As ILog = LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelCommand


    ''' <summary>
    ''' Costruttore principale 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub


    ''' <summary>
    ''' Gestore dell'evento Loaded
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ViewChannel_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try

            ' The view model is built on Loaded, so each load replaces the DataContext with a
            ' fresh instance. DataContext is set before the labels, so a failed resource lookup
            ' below still leaves the bindings working. A throw here skips both labels and is only
            ' logged.
            _viewModel = New ViewModelCommand()
            Me.DataContext = _viewModel

            Me.LabelDevice.Content = Application.InteractionLayer.getResource("159")
            Me.ButtonExecute.Content = Application.InteractionLayer.getResource("766")

        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(Reflection.MethodInfo.GetCurrentMethod),
                                     ex.Message, System.Environment.NewLine, ex.StackTrace))
        End Try
    End Sub

End Class
