' Code-behind for a device editing view. On load it creates a ViewModelDevice as the data context
' and fills the label and button captions with localized text looked up by numeric resource keys.
' Choosing a model copies that model's description into an empty description box. Typed and pasted
' description text is kept free of characters that are invalid in file names or paths. Every
' handler catches its own exceptions and logs them through the shared _log instead of letting them
' reach WPF.
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

''' <summary>
''' Interaction logic for ViewDevice.xaml
''' </summary>
Partial Public Class ViewDevice

    ''' <summary>
    ''' One logger per declaring type, shared by every handler's Catch block.
    ''' </summary>
    Private _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)
    Private _viewModel As ViewModelDevice
    Private _isNew As Boolean = True

    Private Sub ViewDevice_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            ' A new view model is created on every Loaded event, and bindings then resolve against
            ' it.
            _viewModel = New ViewModelDevice()
            Me.DataContext = _viewModel

            ' If any getResource call throws, the captions after it keep their XAML content, and
            ' the error is only logged.
            LabelTitle.Content = Application.InteractionLayer.getResource("1065")
            LabelDeviceId.Content = Application.InteractionLayer.getResource("220")
            LabelDescription.Content = Application.InteractionLayer.getResource("186")
            LabelModel.Content = Application.InteractionLayer.getResource("214")
            LabelChannel.Content = Application.InteractionLayer.getResource("158")
            LabelNode.Content = Application.InteractionLayer.getResource("215")
            LabelLog.Content = Application.InteractionLayer.getResource("1087")
            LabelFormeOnda.Content = Application.InteractionLayer.getResource("20069")
            LabelNV.Content = Application.InteractionLayer.getResource("467")
            LabelMax.Content = Application.InteractionLayer.getResource("466")
            LabelV.Content = Application.InteractionLayer.getResource("461")
            LabelA.Content = Application.InteractionLayer.getResource("462")
            LabelW.Content = Application.InteractionLayer.getResource("463")
            LabelKVA.Content = Application.InteractionLayer.getResource("464")
            LabelKVAR.Content = Application.InteractionLayer.getResource("465")

            ButtonCancel.Content = Application.InteractionLayer.getResource("191")
            ButtonSave.Content = Application.InteractionLayer.getResource("187")
            ButtonReadModel.Content = Application.InteractionLayer.getResource("988")
        Catch ex As Exception
            ' Log entries contain the method identity, the message, a line break and the stack
            ' trace.
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Private Sub ComboBoxModel_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles ComboBoxModel.SelectionChanged
        Try
            ' The description is filled only while it is empty, and only from a single added
            ' ComboboxListValue. For example, if the user typed "Pump A" and then picks a model,
            ' the text stays "Pump A".
            If (TextboxDescription.Text.Length = 0 AndAlso e.AddedItems.Count = 1 AndAlso TypeOf (e.AddedItems(0)) Is ComboboxListValue) Then
                TextboxDescription.Text = CType(e.AddedItems(0), ComboboxListValue).Description
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Event handler to handle preview of invalid characters
    ''' </summary>
    ''' <param name="sender">Event sender</param>
    ''' <param name="e">Event data</param>
    Private Sub TextboxDescription_PreviewTextInputHandler(ByVal sender As Object, ByVal e As TextCompositionEventArgs) Handles TextboxDescription.PreviewTextInput
        Dim invalidChars As String = String.Empty
        Dim regex As Regex = Nothing

        ' The file-name and path character sets overlap, but duplicates in a character class are
        ' harmless, and Regex.Escape keeps characters such as backslash from being read as regex
        ' syntax.
        Try
            ' Create a list of invalid characters
            invalidChars = New String(Path.GetInvalidFileNameChars()) & New String(Path.GetInvalidPathChars())
            ' Find out if the text contains invalid characters
            regex = New Regex(String.Format("[{0}]", Regex.Escape(invalidChars)))

            ' e.Text is the text being composed. If it contains any forbidden character, for
            ' example "?", setting Handled keeps it out of the box, while "A" passes through.
            If regex.IsMatch(e.Text) Then
                ' Stop the processing of text
                e.Handled = True
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Event handler to handle the pasting of text
    ''' </summary>
    ''' <param name="sender">Event sender</param>
    ''' <param name="e">Event data</param>
    Private Sub TextboxDescription_Pasting(ByVal sender As Object, ByVal e As DataObjectPastingEventArgs)
        Dim invalidChars As String = String.Empty
        Dim regex As Regex = Nothing
        Dim validText As String
        Dim invalidText As String

        validText = String.Empty
        invalidText = String.Empty

        ' A paste containing bad characters is cancelled and replaced by a paste of the filtered
        ' text. For example, "a:b?c" becomes "abc". The re-executed Paste raises Pasting again,
        ' but the filtered text no longer matches, so it is not cancelled a second time. As a side
        ' effect, the clipboard keeps the filtered text.
        Try
            ' Create a list of invalid characters
            invalidChars = New String(Path.GetInvalidFileNameChars()) & New String(Path.GetInvalidPathChars())
            ' Find out if the text contains invalid characters
            regex = New Regex(String.Format("[{0}]", Regex.Escape(invalidChars)))

            ' Get the text to be pasted
            If e.DataObject.GetDataPresent(GetType(String)) Then
                ' If the data is not a String, TryCast yields Nothing, so IsMatch throws and the
                ' Catch below logs it.
                invalidText = TryCast(e.DataObject.GetData(GetType(String)), String)
                ' Check if invalid characters was found
                If regex.IsMatch(invalidText) Then
                    ' Filter out invalid characters
                    validText = regex.Replace(invalidText, String.Empty)
                    ' Cancel the command
                    e.CancelCommand()
                    ' Copy the filtered text to the clipboard
                    Clipboard.SetData(DataFormats.Text, validText)
                    ' Paste the text using the paste command
                    ApplicationCommands.Paste.Execute(validText, TryCast(e.Source, FrameworkElement))
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

End Class
