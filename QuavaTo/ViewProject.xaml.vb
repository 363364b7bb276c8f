' Code-behind for a WPF project window. On load it creates the view model, makes it the
' DataContext and fills button captions from localized resource ids. In the pressure, temperature,
' fuel, auxiliary and A2 row panels, interpolate buttons tint positive values light green and
' delete buttons reset them to white; reading or importing clears every green tint again. The info
' page text box is held to eight lines of at most twenty characters, both when typing and when
' pasting. A language grid hides its control columns, locks read-only rows, limits edit length by
' MAXLEN, marks changed rows and hands its view back to the view model on save.
Imports System.Windows.Threading
Imports System.ComponentModel
Imports System.Windows.Controls.Primitives
Imports System.Windows.Interactivity
Imports System.Windows.Markup
Imports System.Windows.Media.Animation
Imports DataGridColumn = System.Windows.Controls.DataGridColumn
Public Class ViewProject

    ''' <summary>
    ''' Shared by all instances; every catch block in this class writes the calling method name, the
    ''' message and the stack trace here.
    ''' </summary>
    Private Shared ReadOnly _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    ''' <summary>
    ''' Assigned only in the Loaded handler, so ButtonSaveLang_Click depends on Loaded having run
    ''' first.
    ''' </summary>
    Private _viewModel As ViewModelProject
    ''' <summary>
    ''' Re-entrancy guard for CommitEdit: committing the grid row raises CellEditEnding, which calls
    ''' CommitEdit again, and the flag makes that nested call return at once.
    ''' </summary>
    Private _editCommited As Boolean = False
    ''' <summary>
    ''' Cell text captured when editing starts, compared in CellEditEnding to decide whether the row
    ''' changed.
    ''' </summary>
    Private _oldData As String = String.Empty
    Public Sub New()
        InitializeComponent()
        ' Routes every paste into the info page through OnPaste, so pasted text gets the same line
        ' and length limits as typed text.
        DataObject.AddPastingHandler(TextBoxInfoPage, AddressOf OnPaste)
    End Sub

    Private Sub ViewHome_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        ' If creating the view model fails, DataContext stays unset; if a resource lookup fails,
        ' the captions after it keep their XAML content, and either way the error is only logged.
        Try
            _viewModel = New ViewModelProject()
            Me.DataContext = _viewModel
            ButtonReadItem.Content = Application.InteractionLayer.getResource("1006") 'READ ITEM
            ButtonReadAll.Content = Application.InteractionLayer.getResource("1007") 'READ ALL
            ButtonOpenFolder.Content = Application.InteractionLayer.getResource("1028") 'OPEN FOLDER
            ButtonWriteItem.Content = Application.InteractionLayer.getResource("1009") 'WRITE ITEM
            ButtonWriteAll.Content = Application.InteractionLayer.getResource("1008") 'WRITE ALL
            ButtonImportInfoPage.Content = Application.InteractionLayer.getResource("354") 'GET
            ButtonSaveInfoPage.Content = Application.InteractionLayer.getResource("187") 'SAVE
            ButtonImportLogo.Content = Application.InteractionLayer.getResource("354") 'GET
            ButtonOpenLogo.Content = Application.InteractionLayer.getResource("935") 'OPEN
            ButtonShowChartPress.Content = Application.InteractionLayer.getResource("966") 'SHOW CHART
            ' This assignment replaces the one above, so the press chart button ends up with the
            ' same caption as the other four chart buttons.
            ButtonShowChartPress.Content = Application.InteractionLayer.getResource("1027")
            ButtonShowChartFuel.Content = Application.InteractionLayer.getResource("1027")
            ButtonShowChartTemp.Content = Application.InteractionLayer.getResource("1027")
            ButtonShowChartAuxs.Content = Application.InteractionLayer.getResource("1027")
            ButtonShowChartProtections.Content = Application.InteractionLayer.getResource("1027")
            ButtonImportThermProtections.Content = Application.InteractionLayer.getResource("354") 'GET
            ButtonSaveThermProtections.Content = Application.InteractionLayer.getResource("187") 'SAVE
            ButtonImportAnalogSensors.Content = Application.InteractionLayer.getResource("354") 'GET
            ButtonSaveAnalogSensors.Content = Application.InteractionLayer.getResource("187") 'SAVE

            ' Every row panel has a delete and an interpolate button, and all of them share the
            ' same two captions.
            ButtonDeletePRow1.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpPRow1.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeletePRow2.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpPRow2.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeletePRow3.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpPRow3.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeletePRow4.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpPRow4.Content = Application.InteractionLayer.getResource("20072")

            ButtonDeleteTRow1.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpTRow1.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteTRow2.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpTRow2.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteTRow3.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpTRow3.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteTRow4.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpTRow4.Content = Application.InteractionLayer.getResource("20072")

            ButtonDeleteFRow1.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpFRow1.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteFRow2.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpFRow2.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteFRow3.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpFRow3.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteFRow4.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpFRow4.Content = Application.InteractionLayer.getResource("20072")

            ButtonDeleteARow1.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpARow1.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteARow2.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpARow2.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteARow3.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpARow3.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteARow4.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpARow4.Content = Application.InteractionLayer.getResource("20072")

            ButtonDeleteA2Row1.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpA2Row1.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteA2Row2.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpA2Row2.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteA2Row3.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpA2Row3.Content = Application.InteractionLayer.getResource("20072")
            ButtonDeleteA2Row4.Content = Application.InteractionLayer.getResource("20071")
            ButtonInterpA2Row4.Content = Application.InteractionLayer.getResource("20072")

            ButtonEditLang.Content = Application.InteractionLayer.getResource("20096")
            ButtonSaveLang.Content = Application.InteractionLayer.getResource("20097")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub


    ' -- Default focus on button, in order to pick autofocus value 
    Private Sub ButtonSetFocusOn_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles _
        ButtonSaveInfoPage.Click,
        ButtonInterpPRow1.Click, ButtonInterpPRow2.Click, ButtonInterpPRow3.Click, ButtonInterpPRow4.Click,
        ButtonInterpTRow1.Click, ButtonInterpTRow2.Click, ButtonInterpTRow3.Click, ButtonInterpTRow4.Click,
        ButtonInterpFRow1.Click, ButtonInterpFRow2.Click, ButtonInterpFRow3.Click, ButtonInterpFRow4.Click,
        ButtonInterpARow1.Click, ButtonInterpARow2.Click, ButtonInterpARow3.Click, ButtonInterpARow4.Click,
        ButtonInterpA2Row1.Click, ButtonInterpA2Row2.Click, ButtonInterpA2Row3.Click, ButtonInterpA2Row4.Click,
        ButtonShowChartPress.Click, ButtonShowChartTemp.Click, ButtonShowChartFuel.Click, ButtonShowChartAuxs.Click,
        ButtonSaveAnalogSensors.Click, ButtonShowChartProtections.Click
        ' Moving logical and keyboard focus onto the clicked button makes any text box being
        ' edited lose focus first, which runs SetDefaultValueIfEmpty and pushes a default
        ' LostFocus binding to its source before the button's work reads the values.
        CType(sender, Button).Focusable = True
        FocusManager.SetFocusedElement(Me, CType(sender, Button))
        Keyboard.Focus(CType(sender, Button))
        Dim btn = CType(sender, Button)
        ' Only the interpolate buttons, whose names start with this prefix, go on to tint values;
        ' save and chart buttons only take focus.
        If btn IsNot Nothing AndAlso btn.Name.StartsWith("ButtonInter") Then
            ' The row's value text boxes are siblings of the button inside the same StackPanel.
            Dim StackPnl = CType(btn.Parent, StackPanel)
            Dim rowTextBox As TextBox = Nothing
            If StackPnl IsNot Nothing AndAlso StackPnl.Children.Count > 0 Then
                For Each elm In StackPnl.Children
                    If TypeOf (elm) Is TextBox Then
                        rowTextBox = CType(elm, TextBox)
                        ' Text boxes named with a Label prefix are captions and are skipped; a
                        ' value is tinted only when it is numeric and its CInt is above zero, so 7
                        ' turns green while 0 or an empty box stays as it is.
                        If Not rowTextBox.Name.StartsWith("Label") AndAlso IsNumeric(rowTextBox.Text) AndAlso CInt(rowTextBox.Text) > 0 Then
                            ' ButtonReadOrImportChartData later looks for this exact brush to undo
                            ' the tint.
                            rowTextBox.Background = Brushes.LightGreen
                        End If
                    End If
                Next

            End If
        End If
    End Sub
    ' -- Reset the background of the row values
    Private Sub ButtonDeleterow(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles _
        ButtonDeletePRow1.Click, ButtonDeletePRow2.Click, ButtonDeletePRow3.Click, ButtonDeletePRow4.Click,
        ButtonDeleteTRow1.Click, ButtonDeleteTRow2.Click, ButtonDeleteTRow3.Click, ButtonDeleteTRow4.Click,
        ButtonDeleteFRow1.Click, ButtonDeleteFRow2.Click, ButtonDeleteFRow3.Click, ButtonDeleteFRow4.Click,
        ButtonDeleteARow1.Click, ButtonDeleteARow2.Click, ButtonDeleteARow3.Click, ButtonDeleteARow4.Click,
        ButtonDeleteA2Row1.Click, ButtonDeleteA2Row2.Click, ButtonDeleteA2Row3.Click, ButtonDeleteA2Row4.Click
        ' Counterpart of the interpolate branch above: same sibling search, but it clears the tint
        ' instead of setting it.
        Dim btn = CType(sender, Button)
        If btn IsNot Nothing Then
            Dim StackPnl = CType(btn.Parent, StackPanel)
            Dim rowTextBox As TextBox = Nothing
            If StackPnl IsNot Nothing AndAlso StackPnl.Children.Count > 0 Then
                For Each elm In StackPnl.Children
                    If TypeOf (elm) Is TextBox Then
                        rowTextBox = CType(elm, TextBox)
                        ' Every non-caption value in the row goes back to white, whatever its
                        ' number; the text itself is not changed.
                        If Not rowTextBox.Name.StartsWith("Label") Then
                            rowTextBox.Background = System.Windows.Media.Brushes.White
                        End If
                    End If
                Next

            End If
        End If
    End Sub

    ' -- climatic curve or general info reset color

    Private Sub ButtonReadOrImportChartData() Handles ButtonReadItem.Click, ButtonReadAll.Click, ButtonImportAnalogSensors.Click, ButtonImportThermProtections.Click

        Dim colorChangedTextBox As TextBox = Nothing

        ' Searches only the second child of GridProjects, recursively; the test compares the brush
        ' with Brushes.LightGreen, the same brush the interpolate handler assigns, so only boxes
        ' tinted there are reset.
        For Each colorChangedTextBox In FindVisualChildren(Of TextBox)(Me.GridProjects.Children(1))
            If colorChangedTextBox.Background Is Brushes.LightGreen Then
                colorChangedTextBox.Background = System.Windows.Media.Brushes.White
            End If
        Next
    End Sub

    ''' <summary>
    ''' Preview handler, so it runs before the text box inserts the key's character or line break.
    ''' </summary>
    Private Sub TextBoxInfoPage_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.KeyEventArgs) Handles TextBoxInfoPage.PreviewKeyDown

        ' Enter with more than seven lines already present raises a Down key on the focused
        ' element instead, moving the caret rather than adding a ninth line.
        If e.Key = Key.Enter Then
            If TextBoxInfoPage.LineCount > 7 Then
                Dim downKey As Key = Key.Down
                Dim target As IInputElement = Keyboard.FocusedElement
                Dim keyDownEvent As RoutedEvent = Keyboard.KeyDownEvent
                target.RaiseEvent(New KeyEventArgs(Keyboard.PrimaryDevice, PresentationSource.FromVisual(target), 0, downKey) With {.RoutedEvent = keyDownEvent})
                e.Handled = True
            End If
        Else

            ' Navigation and deletion keys always pass, so a full line can still be edited or
            ' shortened.
            If e.Key = Key.Left OrElse e.Key = Key.Up OrElse e.Key = Key.Right OrElse e.Key = Key.Down OrElse e.Key = Key.Delete OrElse e.Key = Key.Back OrElse e.Key = Key.Home OrElse e.Key = Key.End Then
                Return
            End If

            Dim GetLineIndexFromCharacterIndex As Integer = TextBoxInfoPage.GetLineIndexFromCharacterIndex(TextBoxInfoPage.Text.Length)
            ' Length of the line holding the caret, without CR and LF; once it reaches 20, other
            ' keys are swallowed, e.g. a line of 20 letters accepts no more letters but Enter is
            ' still handled above.
            Dim len As Integer = TextBoxInfoPage.GetLineText(TextBoxInfoPage.GetLineIndexFromCharacterIndex(TextBoxInfoPage.SelectionStart)).Replace(vbCr, "").Replace(vbLf, "").Length
            If len >= 20 Then e.Handled = True

        End If

    End Sub

    Private Sub OnPaste(ByVal sender As Object, ByVal e As DataObjectPastingEventArgs)

        ' Non-text data returns early and leaves the default paste behaviour untouched.
        Dim isText As Boolean = e.SourceDataObject.GetDataPresent(DataFormats.UnicodeText, True)
        If Not isText Then Return
        Dim str As String = TryCast(e.SourceDataObject.GetData(DataFormats.UnicodeText), String)
        ' Splits on CRLF or bare LF so text from either convention gives the same lines.
        Dim split As String() = str.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
        ' max is the last index kept: 10 pasted lines give 7, so 8 lines survive, while 3 lines
        ' give 2 and all survive.
        Dim max As Integer = If(split.Count > 8, 7, split.Count - 1)
        For i As Integer = 0 To max
            ' Each kept line is cut to 20 characters and ends with a CR, so the result also ends
            ' with a CR.
            If split(i).Length > 0 Then split(i) = split(i).Substring(0, If(split(i).Length > 20, 20, split(i).Length))
            split(i) += vbCr
        Next
        ' The default insert is cancelled and the whole text box content is replaced, not inserted
        ' at the caret: pasting hello CRLF world gives hello CR world CR.
        e.CancelCommand()

        Me.TextBoxInfoPage.Text = String.Join("", split, 0, max + 1)

    End Sub

    ''' <summary>
    ''' Runs after the window content is first rendered; it picks bar and Celsius only when the
    ''' sensors tab is visible and neither option of a pair is already checked, so a bound choice is
    ''' kept.
    ''' </summary>
    Private Sub ViewLoaded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ContentRendered
        Try
            'To set radiobuttonBAR as default radiobutton for radiobutton groupBox
            If TabControlSensors.Visibility = System.Windows.Visibility.Visible Then
                If Not RadioButtonBAR.IsChecked AndAlso Not RadioButtonPSI.IsChecked Then RadioButtonBAR.IsChecked = True
                If Not RadioButtonCELS.IsChecked AndAlso Not RadioButtonFAR.IsChecked Then RadioButtonCELS.IsChecked = True
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Attaches the empty-value handler to the unnamed text boxes of the listed row panels; named
    ''' boxes such as captions get no handler.
    ''' </summary>
    Private Sub StackPanelLoaded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    StackPnlRow1Press.Loaded, StackPnlRow1Fuel.Loaded, StackPnlRow1Temp.Loaded,
        StackPnlRow2Press.Loaded, StackPnlRow2Fuel.Loaded, StackPnlRow2Temp.Loaded,
        StackPnlRow3Press.Loaded, StackPnlRow3Fuel.Loaded, StackPnlRow3Temp.Loaded,
        StackPnlRow4Press.Loaded, StackPnlRow4Fuel.Loaded, StackPnlRow4Temp.Loaded,
        StackPnlRow1Aux.Loaded, StackPnlRow2Aux.Loaded, StackPnlRow3Aux.Loaded, StackPnlRow4Aux.Loaded
        Try
            If TypeOf sender Is StackPanel Then
                Dim inner_help_element As System.Windows.Controls.Control
                For Each inner_help_element In CType(sender, StackPanel).Children
                    If TypeOf inner_help_element Is TextBox AndAlso CType(inner_help_element, TextBox).Name.Length = 0 Then
                        Dim currentTextBox As TextBox = CType(inner_help_element, TextBox)
                        AddHandler currentTextBox.LostFocus, AddressOf SetDefaultValueIfEmpty
                    End If
                Next
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' A value box left empty becomes 0 when it loses focus, so row values are never blank; text
    ''' holding only spaces is not changed.
    ''' </summary>
    Private Sub SetDefaultValueIfEmpty(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Try
            If TypeOf sender Is TextBox AndAlso CType(sender, TextBox).Text.Length = 0 Then
                CType(sender, TextBox).Text = "0"
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' ID stays visible but read-only; SPECIAL, READONLY and MAXLEN are hidden because they only
    ''' drive row locking and edit length; every other column is rebuilt as an auto-width text
    ''' column bound to the property named by its header, using the language edit style.
    ''' </summary>
    Private Sub GridLangText_AutoGeneratingColumn(ByVal sender As Object, ByVal e As DataGridAutoGeneratingColumnEventArgs)
        If e.Column.Header.ToString() = "ID" Then
            e.Column.IsReadOnly = True
        ElseIf e.Column.Header.ToString() = "SPECIAL" OrElse e.Column.Header.ToString() = "READONLY" OrElse e.Column.Header.ToString() = "MAXLEN" Then
            e.Column.Visibility = Visibility.Collapsed
        Else
            Dim newColumn = New DataGridTextColumn()
            Dim textboxStyle = TryCast(Me.Resources("DataGridTextBoxLangStyle"), Style)
            newColumn.Width = New DataGridLength(1.0, DataGridLengthUnitType.Auto)
            newColumn.EditingElementStyle = textboxStyle
            newColumn.Header = e.Column.Header
            newColumn.Binding = New Binding(e.Column.Header)
            e.Column = newColumn
        End If

    End Sub
    ''' <summary>
    ''' Starts each row enabled so that only the rules below decide whether it is locked.
    ''' </summary>
    Private Sub GridLangText_LoadingRow(ByVal sender As Object, ByVal e As DataGridRowEventArgs)
        Dim row As DataGridRow = Nothing
        Dim dataRow As DataRowView = Nothing
        Dim listOfSpecialChar As List(Of String) = Nothing
        Try
            row = e.Row
            row.IsEnabled = True
            dataRow = TryCast(row.Item, DataRowView)
            If Not dataRow Is Nothing Then
                ' A READONLY value of 1 locks the row and greys it out.
                If Not IsDBNull(dataRow("READONLY")) AndAlso dataRow("READONLY").ToString().Trim().Equals("1") Then
                    row.IsEnabled = False
                    row.Background = New SolidColorBrush(Colors.DarkGray)
                End If
                If Not IsDBNull(dataRow("SPECIAL")) Then
                    listOfSpecialChar = New List(Of String)
                    ' SPECIAL holds semicolon-separated tokens, upper-cased, so font;lang gives
                    ' FONT and LANG; the LANG token locks the row like READONLY does.
                    listOfSpecialChar.AddRange(dataRow("SPECIAL").ToString().ToUpper().Trim().Split(";"c).ToList)
                    If listOfSpecialChar IsNot Nothing AndAlso listOfSpecialChar.Count > 0 Then
                        For Each specialChar As String In listOfSpecialChar
                            Select Case specialChar
                                Case "LANG"
                                    row.IsEnabled = False
                                    row.Background = New SolidColorBrush(Colors.DarkGray)
                            End Select
                        Next

                    End If
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Makes the editor 5 less than the column width, caps its length at the row's MAXLEN value and
    ''' keeps the starting text for the change check.
    ''' </summary>
    Private Sub GridLangText_PreparingCellForEdit(sender As Object, e As DataGridPreparingCellForEditEventArgs)
        ' sembra il metodo piu pulito 
        Dim editingElement As TextBox = CType(e.Column.GetCellContent(e.Row), TextBox)
        editingElement.Width = e.Column.ActualWidth - 5
        editingElement.MaxLength = e.Row.Item("MAXLEN")
        _oldData = editingElement.Text
    End Sub

    ''' <summary>
    ''' A cancelled edit does nothing; otherwise a row whose text differs from the saved start is
    ''' tinted light yellow, and the row is committed through the guarded CommitEdit.
    ''' </summary>
    Private Sub GridLangText_CellEditEnding(ByVal sender As [Object], ByVal e As DataGridCellEditEndingEventArgs)
        Dim element As TextBox = CType(e.EditingElement, TextBox)
        If Not e.EditAction = DataGridEditAction.Cancel Then
            If Not element.Text = _oldData Then e.Row.Background = New SolidColorBrush(Colors.LightGoldenrodYellow)
            CommitEdit()
        End If
    End Sub

    ''' <summary>
    ''' Focus landing on the cell itself, not on its editor, starts editing at once, so one click is
    ''' enough to edit.
    ''' </summary>
    Private Sub GridLangText_CellGotFocus(ByVal sender As Object, ByVal e As RoutedEventArgs)
        If e.OriginalSource.[GetType]() Is GetType(System.Windows.Controls.DataGridCell) Then
            Dim grid As DataGrid = CType(sender, DataGrid)
            grid.BeginEdit(e)
        End If
    End Sub

    ''' <summary>
    ''' When a key arrives while the editor already holds MaxLength characters, a warning built from
    ''' resource 20102 with the limit shows; the text box itself already blocks the extra character.
    ''' </summary>
    Private Sub GridLangText_CellKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim textBox As TextBox = Nothing
        If e.OriginalSource.[GetType]() Is GetType(TextBox) Then
            textBox = CType(e.OriginalSource, TextBox)
            If textBox.Text.Length = textBox.MaxLength Then
                MessageBox.Show(String.Format(Application.InteractionLayer.getResource("20102"), textBox.MaxLength), Application.InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any pending row edit is committed first so the DataView handed to the view model includes
    ''' the last typed value.
    ''' </summary>
    Private Sub ButtonSaveLang_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        Try
            CommitEdit()
            _viewModel.DeviceLanguages.DataTableEditLanguages = CType(GridLangText.ItemsSource, DataView)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try

    End Sub

    ''' <summary>
    ''' The flag is set around the grid commit so the CellEditEnding it raises does not start a
    ''' second commit.
    ''' </summary>
    Private Sub CommitEdit()
        If _editCommited Then Return
        _editCommited = True
        GridLangText.CommitEdit(DataGridEditingUnit.Row, True)
        _editCommited = False
    End Sub
    ''' <summary>
    ''' Depth-first walk of the visual tree that adds each matching child before its own
    ''' descendants, collected eagerly into a list; a childless element gives an empty list.
    ''' </summary>
    Public Shared Function FindVisualChildren(Of T As DependencyObject)(depObj As DependencyObject) As IEnumerable(Of T)
        If depObj IsNot Nothing Then
            Dim kids = New List(Of T)()
            For i = 0 To VisualTreeHelper.GetChildrenCount(depObj) - 1
                Dim obj = VisualTreeHelper.GetChild(depObj, i)
                If obj IsNot Nothing AndAlso TypeOf obj Is T Then kids.Add(CType(obj, T))
                Dim children = FindVisualChildren(Of T)(obj)
                If children IsNot Nothing Then
                    For Each child In children
                        kids.Add(child)
                    Next
                End If
            Next
            Return kids
        End If
        ' Reached only when the root is Nothing, which is why the recursive result is checked
        ' before it is enumerated.
        Return Nothing
    End Function

End Class
