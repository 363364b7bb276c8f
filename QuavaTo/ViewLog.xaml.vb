Imports System.ComponentModel
Imports log4net
Imports System.Reflection
Imports Common.Tema
Imports System.Windows.Controls
Imports System.Windows

Public Class ViewLog
    ''' <summary>
    ''' Logger named after the declaring type. Every handler catches its exceptions and writes the
    ''' message and stack trace here instead of rethrowing, so a failure leaves the window open.
    ''' </summary>
    Private _log As ILog = LogManager.GetLogger(MethodBase.GetCurrentMethod().DeclaringType)
    ''' <summary>
    ''' Nothing until the Loaded handler runs. Activated guards against that; Closing does not, so
    ''' closing before Loaded ends in the catch block.
    ''' </summary>
    Private _viewModel As ViewModelLog

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Activated can fire again each time the window regains focus, so this refreshes the view
    ''' model from the values shared on InteractionLayer.
    ''' </summary>
    Private Sub ViewLog_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            If _viewModel IsNot Nothing Then
                ' The interval parts are nullable; one without a value leaves the view model's
                ' current value in place. The two flags below are copied unconditionally.
                If Application.InteractionLayer.SamplingIntervalHour.HasValue Then
                    _viewModel.SamplingIntervalHour = Application.InteractionLayer.SamplingIntervalHour
                End If

                If Application.InteractionLayer.SamplingIntervalMinute.HasValue Then
                    _viewModel.SamplingIntervalMinute = Application.InteractionLayer.SamplingIntervalMinute
                End If

                If Application.InteractionLayer.SamplingIntervalSecond.HasValue Then
                    _viewModel.SamplingIntervalSecond = Application.InteractionLayer.SamplingIntervalSecond
                End If

                _viewModel.LogDaylightSavingTimeEnabled = Application.InteractionLayer.LogDaylightSavingTimeEnabled
                _viewModel.LogSyncWithClockEnabled = Application.InteractionLayer.LogSyncWithClockEnabled
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Each Loaded replaces the view model, so anything bound to an older instance is dropped.
    ''' </summary>
    Private Sub ViewLog_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Try
            _viewModel = New ViewModelLog()
            DataContext = _viewModel

            ' Every caption comes from the resource lookup by key, so texts follow the
            ' application's language rather than the XAML.
            TabPanelCfg.Header = Application.InteractionLayer.getResource("993")
            TabPanelData.Header = Application.InteractionLayer.getResource("994")

            ' Header positions assume the measures grid defines at least five columns in this
            ' order; a missing one throws and skips the remaining captions.
            DataGridMeasures.Columns(0).Header = Application.InteractionLayer.getResource("221")
            DataGridMeasures.Columns(1).Header = Application.InteractionLayer.getResource("186")
            DataGridMeasures.Columns(2).Header = Application.InteractionLayer.getResource("960")
            DataGridMeasures.Columns(3).Header = Application.InteractionLayer.getResource("361")
            DataGridMeasures.Columns(4).Header = Application.InteractionLayer.getResource("20093")

            LabelDevice.Content = Application.InteractionLayer.getResource("159")
            LabelFrom.Content = Application.InteractionLayer.getResource("331")
            LabelTo.Content = Application.InteractionLayer.getResource("332")
            ButtonReadConfiguration.Content = Application.InteractionLayer.getResource("961")
            ButtonWriteConfiguration.Content = Application.InteractionLayer.getResource("1029")
            ButtonEditConfiguration.Content = Application.InteractionLayer.getResource("1030")
            ButtonReadData.Content = Application.InteractionLayer.getResource("997")
            ButtonImportXls.Content = Application.InteractionLayer.getResource("989")
            ButtonDownloadXls.Content = Application.InteractionLayer.getResource("353")
            ButtonShowChart.Content = Application.InteractionLayer.getResource("966")
            ButtonShowWaveForms.Content = Application.InteractionLayer.getResource("20075")
            ButtonSetClock.Content = Application.InteractionLayer.getResource("962")
            ButtonSetLoopStop.Content = Application.InteractionLayer.getResource("963")
            ButtonSetStart.Content = Application.InteractionLayer.getResource("964")
            BusyIndicator.BusyContent = Application.InteractionLayer.getResource("189")

            LabelStopLoopDesc.Content = Application.InteractionLayer.getResource("1092")
            LabelStartTypeDesc.Content = Application.InteractionLayer.getResource("1093")

            LabelSamplingIntervalDesc.Content = Application.InteractionLayer.getResource("778")
            LabelSamplingIntervalHourDesc.Content = Application.InteractionLayer.getResource("1089")
            LabelSamplingIntervalMinuteDesc.Content = Application.InteractionLayer.getResource("1090")
            LabelSamplingIntervalSecondDesc.Content = Application.InteractionLayer.getResource("1091")

            LabelDSTDesc.Content = Application.InteractionLayer.getResource("20080")
            LabelSWCDesc.Content = Application.InteractionLayer.getResource("20081")
            ButtonSetDaylightSavingTime.Content = Application.InteractionLayer.getResource("451")
            ' Both set buttons share the same resource key, so they show identical text.
            ButtonSetSyncWithClock.Content = Application.InteractionLayer.getResource("451")

            ' Only hides the controls; unlike the device-selection handler it never makes them
            ' visible again.
            If _viewModel.Device.DatalogIntegrato = 1 And _viewModel.Device.Log = 0 Then
                ButtonSetClock.Visibility = Windows.Visibility.Collapsed
                PanelConfigEXP.Visibility = Windows.Visibility.Collapsed
                GridDateFromTo.Visibility = Windows.Visibility.Collapsed
                PanelStatusEXP.Visibility = Windows.Visibility.Collapsed
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Writes all five values back, including interval parts that may be empty, so the next
    ''' Activated sees whatever this window last held.
    ''' </summary>
    Private Sub ViewLog_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Try
            Application.InteractionLayer.SamplingIntervalHour = _viewModel.SamplingIntervalHour
            Application.InteractionLayer.SamplingIntervalMinute = _viewModel.SamplingIntervalMinute
            Application.InteractionLayer.SamplingIntervalSecond = _viewModel.SamplingIntervalSecond
            Application.InteractionLayer.LogDaylightSavingTimeEnabled = _viewModel.LogDaylightSavingTimeEnabled
            Application.InteractionLayer.LogSyncWithClockEnabled = _viewModel.LogSyncWithClockEnabled
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Private Sub DataGridValues_AutoGeneratingColumn(sender As Object, e As System.Windows.Controls.DataGridAutoGeneratingColumnEventArgs)
        Dim column As DataColumn
        ' Column names carry the token REPLACE_WITH_DOT in place of dots; the visible header shows
        ' the dot again.
        e.Column.Header = e.Column.Header.ToString().Replace("REPLACE_WITH_DOT", ".")
        Dim values As New DataTable
        ' ToTable copies the current view into a new table on every call, only to read the
        ' DataColumn at the counter's position and its extended properties.
        values = DirectCast(DataGridValues.ItemsSource, DataView).ToTable

        column = values.Columns(_viewModel.ColumnIndex)

        If column IsNot Nothing Then
            ' Only columns tagged with an idMisura measure get unit handling and visibility; any
            ' other column keeps its defaults but still advances the counter.
            If column.ExtendedProperties IsNot Nothing AndAlso column.ExtendedProperties("idMisura") IsNot Nothing Then
                Dim mo As MeasureOffline = _viewModel.MeasuresOffline.FirstOrDefault(Function(z) z.IdMisura = column.ExtendedProperties("idMisura"))

                If mo IsNot Nothing Then
                    ' UM holds a comma-separated list of units. For example, "V, mV" splits into
                    ' two entries, so the header becomes a label plus a ComboBox offering "V" and
                    ' "mV". A single unit leaves the plain header.
                    If mo.UM.Split(",").Length > 1 Then
                        Dim column2 As New DataGridTemplateColumn
                        column2.Header = e.Column.Header

                        Dim template As New DataTemplate
                        Dim myFactoryPanel As New FrameworkElementFactory(GetType(System.Windows.Controls.StackPanel))
                        myFactoryPanel.SetValue(StackPanel.OrientationProperty, Orientation.Horizontal)

                        Dim myFactoryLable As New FrameworkElementFactory(GetType(System.Windows.Controls.Label))
                        myFactoryLable.SetValue(Label.ContentProperty, e.Column.Header)

                        myFactoryPanel.AppendChild(myFactoryLable)

                        Dim myFactory As New FrameworkElementFactory(GetType(System.Windows.Controls.ComboBox))
                        myFactory.SetValue(ComboBox.ItemsSourceProperty, mo.UM.Split(",").Select(Function(p) p.Trim).ToList)
                        ' The Tag carries the real column name, still holding the token, so
                        ' cmbUm_Click can find the DataColumn in the view model's table.
                        myFactory.SetValue(FrameworkElement.TagProperty, column.ColumnName)
                        ' Restores the unit chosen earlier, because conversion rebuilds the
                        ' columns and this template is recreated each time.
                        myFactory.SetValue(Primitives.Selector.SelectedIndexProperty, mo.CurrentUMApplied)

                        myFactory.AddHandler(Primitives.Selector.SelectionChangedEvent, New Controls.SelectionChangedEventHandler(AddressOf cmbUm_Click))

                        myFactoryPanel.AppendChild(myFactory)
                        template.VisualTree = myFactoryPanel
                        e.Column.HeaderTemplate = template
                    End If


                    ' Visibility follows the measure's Visibile flag each time the columns are
                    ' regenerated.
                    If mo.Visibile Then
                        e.Column.Visibility = Windows.Visibility.Visible
                    Else
                        e.Column.Visibility = Windows.Visibility.Collapsed
                    End If
                End If
            End If
        End If

      
        ' Runs for every generated column, matched or not, so the counter stays aligned with the
        ' table's column order.
        _viewModel.ColumnIndex += 1
    End Sub

    Private Sub ComboBoxDevices_Changed(sender As Object, e As Controls.SelectionChangedEventArgs) Handles ComboBoxDevices.SelectionChanged
        ' Re-evaluated on each device change; this time the four parts are shown again for other
        ' devices.
        If _viewModel.Device.DatalogIntegrato = 1 And _viewModel.Device.Log = 0 Then
            ButtonSetClock.Visibility = Windows.Visibility.Collapsed
            PanelConfigEXP.Visibility = Windows.Visibility.Collapsed
            GridDateFromTo.Visibility = Windows.Visibility.Collapsed
            PanelStatusEXP.Visibility = Windows.Visibility.Collapsed
        Else
            ButtonSetClock.Visibility = Windows.Visibility.Visible
            PanelConfigEXP.Visibility = Windows.Visibility.Visible
            GridDateFromTo.Visibility = Windows.Visibility.Visible
            PanelStatusEXP.Visibility = Windows.Visibility.Visible
        End If
    End Sub

    Private Sub TabControl_SelectionChanged(sender As Object, e As Controls.SelectionChangedEventArgs) Handles TabPanel.SelectionChanged
        Dim mo As MeasureOffline = Nothing
        Try
            ' SelectionChanged bubbles up from nested selectors such as the grids and unit
            ' ComboBoxes, so only changes raised by the TabControl itself count.
            If TypeOf e.Source Is TabControl Then
                ' Tab index 1 holds the values grid. Switching to it reapplies each measure's
                ' Visibile flag to the column whose header equals the measure's Descrizione;
                ' columns with no match are left unchanged.
                If DirectCast(e.Source, TabControl).SelectedIndex = 1 Then
                    For Each dgc As DataGridColumn In DataGridValues.Columns
                        mo = _viewModel.MeasuresOffline.FirstOrDefault(Function(m) m.Descrizione = dgc.Header)
                        If mo IsNot Nothing AndAlso mo.Visibile Then
                            dgc.Visibility = Windows.Visibility.Visible
                        ElseIf mo IsNot Nothing AndAlso Not mo.Visibile Then
                            dgc.Visibility = Windows.Visibility.Collapsed
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    Private Sub cmbUm_Click(sender As Object, e As SelectionChangedEventArgs)
        Dim cmb As ComboBox = Nothing
        Dim mo As MeasureOffline = Nothing
        Try
            ' The template sets SelectedIndex when the header is built, which raises a change with
            ' no removed items; requiring removed items skips that, so only a user's change
            ' converts data.
            If TypeOf sender Is ComboBox AndAlso e.RemovedItems.Count > 0 Then
                cmb = DirectCast(sender, ComboBox)
                Dim tagColumn As DataColumn = _viewModel.DataLog.Table.Columns(cmb.Tag.ToString())
                If tagColumn IsNot Nothing AndAlso tagColumn.ExtendedProperties("idMisura") IsNot Nothing Then
                    mo = _viewModel.MeasuresOffline.FirstOrDefault(Function(m) m.IdMisura = tagColumn.ExtendedProperties("idMisura"))
                End If

                If mo IsNot Nothing Then
                    ' Stores the chosen index on the measure so the regenerated header ComboBox
                    ' shows it again.
                    mo.CurrentUMApplied = cmb.SelectedIndex
                End If

                ' The first added item is the new unit text. Conversion runs even when no measure
                ' matched the column.
                DoDatalogColumnConversion(e.AddedItems(0).ToString(), cmb.Tag)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub

    ''' <summary>
    ''' Converts one column of the current data log to the given unit, replaces the view, and shares
    ''' the result on InteractionLayer.
    ''' </summary>
    Public Sub DoDatalogColumnConversion(unit As String, columnName As String)
        Dim dr As DataRow
        Dim dt As DataTable = Nothing
        Try
            ' Sorting is cleared, both the sort descriptions and the column arrows, because the
            ' view is replaced and old sort state would not match it.
            DataGridValues.Items.SortDescriptions.Clear()
            For Each dgc As DataGridColumn In DataGridValues.Columns
                dgc.SortDirection = Nothing
            Next

            ' ToTable copies the rows in the view's current order, so the converted table starts
            ' from what the user sees.
            dt = _viewModel.DataLog.ToTable
            For Each dr In dt.Rows
                ' Double.TryParse uses the current culture. A DBNull or non-numeric cell is
                ' left as it is.
                Dim cellValue As Double
                If Double.TryParse(dr(columnName).ToString(), cellValue) Then
                    ' ApplyConversion receives only the cell value and the target unit.
                    dr.SetField(Of Double)(columnName, _viewModel.ApplyConversion(cellValue, unit))
                End If
            Next
            ' The counter is zeroed before the new view is assigned, so columns regenerated by it
            ' are read from position 0. It is zeroed again afterwards so a later regeneration also
            ' starts from the first column.
            _viewModel.ColumnIndex = 0
            _viewModel.DataLog = dt.DefaultView
            _viewModel.ColumnIndex = 0

            ' Keeps the converted data on InteractionLayer so other code reading DataLog there
            ' sees the new units.
            Application.InteractionLayer.DataLog = _viewModel.DataLog
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(MethodBase.GetCurrentMethod()), ex.Message, vbCrLf, ex.StackTrace))
        End Try
    End Sub
	
End Class
