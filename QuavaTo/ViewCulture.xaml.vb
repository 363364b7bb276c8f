' Sets up the culture view when it loads: a new ViewModelCulture becomes the data context, and the
' title and both button captions are filled with text looked up by resource key through
' Application.InteractionLayer.
Imports System.Windows
Imports System.Windows.Controls

Public Class ViewCulture

    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)


    Private Sub ViewCulture_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        Try
            Dim viewModel As New ViewModelCulture

            Me.DataContext = viewModel

            Me.LabelTitle.Content = Application.InteractionLayer.getResource("1064")
            Me.ButtonCancel.Content = Application.InteractionLayer.getResource("191")
            Me.ButtonImport.Content = Application.InteractionLayer.getResource("354")

        Catch ex As Exception
            ' Failures are logged with the method name, message and stack trace and not rethrown,
            ' so the view still opens, with any caption after the failing line left unset.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try

    End Sub

End Class
