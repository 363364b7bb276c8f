Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports System.Text

''' <summary>
''' The parameter being edited and the editor panel its type opens, the import of a settings file
''' and the comparison of the device's values with the loaded ones.
''' </summary>
Partial Public Class ViewModelParameter

    Private _parameterSelected As Parameter
    ''' <summary>
    ''' Selecting a parameter opens the editor of its type and keeps the value it had, which Cancel
    ''' and "Previous value" put back.
    ''' </summary>
    Public Property ParameterSelected As Parameter
        Get
            Return _parameterSelected
        End Get
        Set(value As Parameter)
            _parameterSelected = value
            If value IsNot Nothing Then
                value.PreviousValue = value.Value
                value.PreviousValueStr = value.ValueStr
                ParameterSelectedNumVisibility = Visibility.Collapsed
                ParameterSelectedNumExtVisibility = Visibility.Collapsed
                ParameterSelectedStrVisibility = Visibility.Collapsed
                ParameterSelectedIpVisibility = Visibility.Collapsed
                ParameterSelectedEnumVisibility = Visibility.Collapsed
                ParameterSelectedCosVisibility = Visibility.Collapsed
                ParameterSelectedCkbVisibility = Visibility.Collapsed
                Select Case value.Tipo
                    Case "NUM" : ParameterSelectedNumVisibility = Visibility.Visible
                    Case "AUTL", "OFFL", "ONH", "OFFH", "OFFLONH" : ParameterSelectedNumExtVisibility = Visibility.Visible
                    Case "STR", "STROFF" : ParameterSelectedStrVisibility = Visibility.Visible
                    Case "IP" : ParameterSelectedIpVisibility = Visibility.Visible
                    Case "ENU" : ParameterSelectedEnumVisibility = Visibility.Visible
                    Case "COS", "OFFLCOS" : ParameterSelectedCosVisibility = Visibility.Visible
                    Case "CKB" : ParameterSelectedCkbVisibility = Visibility.Visible
                End Select
            End If
            RaisePropertyChanged("ParameterSelected")
        End Set
    End Property

    Private _parameterSelectedNumVisibility As Visibility = Visibility.Collapsed
    Public Property ParameterSelectedNumVisibility As Visibility
        Get
            Return _parameterSelectedNumVisibility
        End Get
        Set(value As Visibility)
            _parameterSelectedNumVisibility = value
            RaisePropertyChanged("ParameterSelectedNumVisibility")
        End Set
    End Property

    Private _parameterSelectedNumExtVisibility As Visibility = Visibility.Collapsed
    Public Property ParameterSelectedNumExtVisibility As Visibility
        Get
            Return _parameterSelectedNumExtVisibility
        End Get
        Set(value As Visibility)
            _parameterSelectedNumExtVisibility = value
            RaisePropertyChanged("ParameterSelectedNumExtVisibility")
        End Set
    End Property

    Private _parameterSelectedStrVisibility As Visibility = Visibility.Collapsed
    Public Property ParameterSelectedStrVisibility As Visibility
        Get
            Return _parameterSelectedStrVisibility
        End Get
        Set(value As Visibility)
            _parameterSelectedStrVisibility = value
            RaisePropertyChanged("ParameterSelectedStrVisibility")
        End Set
    End Property

    Private _parameterSelectedIpVisibility As Visibility = Visibility.Collapsed
    Public Property ParameterSelectedIpVisibility As Visibility
        Get
            Return _parameterSelectedIpVisibility
        End Get
        Set(value As Visibility)
            _parameterSelectedIpVisibility = value
            RaisePropertyChanged("ParameterSelectedIpVisibility")
        End Set
    End Property

    Private _parameterSelectedEnumVisibility As Visibility = Visibility.Collapsed
    Public Property ParameterSelectedEnumVisibility As Visibility
        Get
            Return _parameterSelectedEnumVisibility
        End Get
        Set(value As Visibility)
            _parameterSelectedEnumVisibility = value
            RaisePropertyChanged("ParameterSelectedEnumVisibility")
        End Set
    End Property

    Private _parameterSelectedCosVisibility As Visibility = Visibility.Collapsed
    Public Property ParameterSelectedCosVisibility As Visibility
        Get
            Return _parameterSelectedCosVisibility
        End Get
        Set(value As Visibility)
            _parameterSelectedCosVisibility = value
            RaisePropertyChanged("ParameterSelectedCosVisibility")
        End Set
    End Property

    Private _parameterSelectedCkbVisibility As Visibility = Visibility.Collapsed
    Public Property ParameterSelectedCkbVisibility As Visibility
        Get
            Return _parameterSelectedCkbVisibility
        End Get
        Set(value As Visibility)
            _parameterSelectedCkbVisibility = value
            RaisePropertyChanged("ParameterSelectedCkbVisibility")
        End Set
    End Property

    Private _isMenuParametersSelected As Boolean
    ''' <summary>
    ''' True once a menu of parameters is shown, from the device or from a file.
    ''' </summary>
    Public Property IsMenuParametersSelected As Boolean
        Get
            Return _isMenuParametersSelected
        End Get
        Set(value As Boolean)
            _isMenuParametersSelected = value
            RaisePropertyChanged("IsMenuParametersSelected")
        End Set
    End Property

    ''' <summary>
    ''' The menu chosen in the tree. Its parameters are shown from ParametersAll when already loaded,
    ''' else read from the device when connected (manageParameterRead shows and keeps them).
    ''' </summary>
    Public Property MenuSelected As MenuParameter
        Get
            Return _menuSelected
        End Get
        Set(value As MenuParameter)
            _menuSelected = value
            If ParametersAll.ContainsKey(value.IdMenuParameter) Then
                Parameters = CType(ParametersAll(value.IdMenuParameter), ObservableCollection(Of Parameter))
            ElseIf _device IsNot Nothing AndAlso _device.IsConnected Then
                IsBusy = True
                Dim item = New QueueItem(QueueItem.ITEM_TYPE.PARAMETER_READ)
                item.ParameterMenuCode = value.IdMenuParameter
                _requestQueue.enqueue(item)
            Else
                Parameters = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every parameter ParametersAll holds, whatever its menu.
    ''' </summary>
    Private Function loadedParameters() As List(Of Parameter)
        Return ParametersAll.Values.OfType(Of ObservableCollection(Of Parameter)).SelectMany(Function(c) c).ToList()
    End Function

    ''' <summary>
    ''' Fills ParametersAll with the model's parameters at their defaults and then with the values of
    ''' a file that Downloader.downloadParametersTxt wrote: "model code;model id;parameter id;
    ''' parameter code;value;text value;". A file marked "FS n" holds the device's unscaled values.
    ''' Out-of-range values fall back to the default, and codes known to one side only are listed
    ''' when the revisions differ; the user is told of both.
    ''' </summary>
    Private Sub loadParameterWriteAllFile(ByVal idModello As Long, ByVal filename As String, ByVal swRevisionType As DEVICE_SW_REVISION_VS_FILE_SW_REVISION)
        Dim importErrorList As New StringBuilder
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            Dim fileType As PARAMETER_FILE_TYPE = GetParameterFileType(filename)
            loadParameterToDefault(idModello)
            Dim parameters As List(Of Parameter) = loadedParameters()
            Dim fileCodes As New List(Of String)
            For Each line As String In File.ReadAllLines(filename)
                Dim fields As String() = line.Split(";"c)
                If fields.Length < 6 Then Continue For
                fileCodes.Add(fields(3))
                Dim p As Parameter = parameters.FirstOrDefault(Function(x) x.CodiceParametro = fields(3))
                If p Is Nothing Then Continue For
                If p.Formato = "STR" OrElse p.Formato = "STROFF" Then
                    p.ValueStr = fields(5)
                Else
                    Dim v As Double
                    If Not Double.TryParse(fields(4), v) Then Continue For
                    If fileType = PARAMETER_FILE_TYPE.NEW_FILE_WITH_VALUE_NOTSCALED AndAlso p.Scala IsNot Nothing Then v /= p.Scala.Value
                    ' As OkCommand_Execute, a value is held to the limits only when they are set.
                    p.Value = If(p.ValoreMinDouble.HasValue AndAlso p.ValoreMaxDouble.HasValue, GetValidParameterValue(v, p, importErrorList), v)
                End If
                p.IsChanged = True
            Next
            If swRevisionType <> DEVICE_SW_REVISION_VS_FILE_SW_REVISION.SAME_DEVICE_AND_FILE_SW_REV Then
                GetDifferentRevisionImportErrors(swRevisionType,
                                                 parameters.Select(Function(x) x.CodiceParametro).Except(fileCodes).ToList(),
                                                 fileCodes.Except(parameters.Select(Function(x) x.CodiceParametro)).ToList(),
                                                 importErrorList)
            End If
            If importErrorList.Length > 0 Then
                MessageBox.Show(importErrorList.ToString(), InteractionLayer.ApplicationTitle, MessageBoxButton.OK, MessageBoxImage.Warning)
            End If
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

    ''' <summary>
    ''' The values just read from the device against the loaded ones, by parameter code, shown in
    ''' ViewCompare (which exports them with Downloader.downloadParametersDiffXls): device parameter
    ''' → file parameter for a value that differs, → "FILE" for a code the file lacks; file parameter
    ''' → "DEVICE" for a code the device lacks. No row means no difference.
    ''' </summary>
    Private Sub loadAndCompareParameters()
        Try
            _log.Info(Common.Utility.whoIAm(MethodBase.GetCurrentMethod()))
            _comparingRequest = False
            If _parametersAllFromDevice Is Nothing Then Return
            Dim loaded As List(Of Parameter) = loadedParameters()
            Dim diff As New Dictionary(Of Parameter, Object)
            For Each d As Parameter In _parametersAllFromDevice
                Dim f As Parameter = loaded.FirstOrDefault(Function(x) x.CodiceParametro = d.CodiceParametro)
                If f Is Nothing Then
                    diff.Add(d, "FILE")
                ElseIf Not Nullable.Equals(d.Value, f.Value) OrElse ((d.Formato = "STR" OrElse d.Formato = "STROFF") AndAlso d.ValueStr <> f.ValueStr) Then
                    diff.Add(d, f)
                End If
            Next
            For Each f As Parameter In loaded.Where(Function(x) Not _parametersAllFromDevice.Any(Function(d) d.CodiceParametro = x.CodiceParametro))
                diff.Add(f, "DEVICE")
            Next
            Dim view As New ViewCompare(diff)
            view.ShowDialog()
        Catch ex As Exception
            _log.Error($"{Common.Utility.whoIAm(MethodBase.GetCurrentMethod())} {ex.Message}{vbNewLine}{ex.StackTrace}")
        End Try
    End Sub

End Class
