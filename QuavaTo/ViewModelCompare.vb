Imports System.Collections.ObjectModel

''' <summary>
''' The rows of ViewCompare. A difference is keyed by the parameter read from the device: its value
''' is the loaded parameter (both sides hold it with different values) or the text "FILE" / "DEVICE"
''' naming the side that lacks it, as Downloader.downloadParametersDiffXls reads it.
''' </summary>
Public Class ViewModelCompare
    Inherits BaseViewModel

    Private _diff As Dictionary(Of Parameter, Object)

    Public Sub New()
        MyBase.New("ViewModelCompare", Application.InteractionLayer.getResource("20000"))
        DownloadXls = New Common.DelegateCommand(AddressOf DownloadXls_Execute, Function() _diff IsNot Nothing AndAlso _diff.Count > 0)
    End Sub

    Public ReadOnly Property Differences As New ObservableCollection(Of ParameterDifference)
    Public ReadOnly Property DownloadXls As Common.DelegateCommand

    Public Sub load(diff As Dictionary(Of Parameter, Object))
        _diff = diff
        Differences.Clear()
        If diff Is Nothing Then Return
        For Each k In diff
            Dim row As New ParameterDifference With {.Code = k.Key.CodiceParametro, .Description = k.Key.Descrizione}
            If TypeOf k.Value Is Parameter Then
                row.DeviceValue = valueText(k.Key)
                row.LoadedValue = valueText(CType(k.Value, Parameter))
            Else
                ' The text names the side that lacks the parameter: the key's value is the other's.
                If String.Equals(CStr(k.Value), "FILE", StringComparison.OrdinalIgnoreCase) Then row.DeviceValue = valueText(k.Key) Else row.LoadedValue = valueText(k.Key)
                row.Note = String.Format("NONEXISTENT PARAMETER ON {0}", k.Value)
            End If
            Differences.Add(row)
        Next
    End Sub

    Private Shared Function valueText(p As Parameter) As String
        Return If(p.Value IsNot Nothing, p.Value.ToString(), p.ValueStr)
    End Function

    Private Sub DownloadXls_Execute()
        Dim dialog As New Microsoft.Win32.SaveFileDialog With {.InitialDirectory = UserDefaultSaveFolder, .DefaultExt = ".xlsx", .Filter = "Excel files (*.xlsx)|*.xlsx"}
        If dialog.ShowDialog() = True Then Downloader.downloadParametersDiffXls(_diff, dialog.FileName)
    End Sub

    ''' <summary>One row: parameter code and description, value on the device, value loaded, and
    ''' the side that lacks the parameter (Note), as the Excel export writes it.</summary>
    Public Class ParameterDifference
        Public Property Code As String
        Public Property Description As String
        Public Property DeviceValue As String
        Public Property LoadedValue As String
        Public Property Note As String
    End Class

End Class
