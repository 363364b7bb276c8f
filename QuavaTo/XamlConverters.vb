Imports System.ComponentModel
Imports System.Globalization
Imports System.IO

Namespace AnimationConverters
    ''' <summary>
    ''' Shows a cell value as text (ViewProject.xaml's combo-box cell templates): a control's
    ''' Content, a DataRowView's first field, or the value itself; ConvertBack gives the text back.
    ''' </summary>
    Public Class ContentToStringConverter
        Implements IValueConverter

        Public Shared ReadOnly Property Converter As New ContentToStringConverter

        Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
            If TypeOf value Is ContentControl Then value = DirectCast(value, ContentControl).Content
            If TypeOf value Is Data.DataRowView Then value = DirectCast(value, Data.DataRowView).Row(0)
            If value Is Nothing OrElse IsDBNull(value) Then Return String.Empty
            Return System.Convert.ToString(value, culture)
        End Function

        Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
            Return If(value Is Nothing, String.Empty, value.ToString())
        End Function
    End Class
End Namespace

''' <summary>True when the device's last read left it connected (Device.EsitoUltimaLettura).</summary>
Public Class EsitoUltimaLetturaToBooleanConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Return value IsNot Nothing AndAlso System.Convert.ToInt32(value) = Common.Constants.COMMUNICATION_STATUS.CONNECTED
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotSupportedException()
    End Function
End Class

Public Class InvertBoolConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Return Not (value IsNot Nothing AndAlso CBool(value))
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return Convert(value, targetType, parameter, culture)
    End Function
End Class

''' <summary>Temperature unit "C" / "F" to the checked state of the Celsius radio button.</summary>
Public Class TempUnitConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Return String.Equals(System.Convert.ToString(value), SystemConfiguration.CELSIUS, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return If(value IsNot Nothing AndAlso CBool(value), SystemConfiguration.CELSIUS, SystemConfiguration.FAHRENHEIT)
    End Function
End Class

''' <summary>
''' The choices of a cycle row: the row's non-empty fields as text (a DataRow or DataRowView), or
''' the items of any other list.
''' </summary>
Public Class DataRowToCyclesConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        If TypeOf value Is Data.DataRowView Then value = DirectCast(value, Data.DataRowView).Row
        If TypeOf value Is Data.DataRow Then
            Return DirectCast(value, Data.DataRow).ItemArray.Where(Function(v) Not IsDBNull(v) AndAlso v IsNot Nothing AndAlso v.ToString() <> String.Empty).Select(Function(v) v.ToString()).ToList()
        End If
        If TypeOf value Is IEnumerable AndAlso Not TypeOf value Is String Then Return value
        Return New List(Of String)
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotSupportedException()
    End Function
End Class

''' <summary>
''' Controller type to its picture: Repository\Images\&lt;type&gt;.gif, as Device.Image finds the model
''' pictures, or void.gif when there is none.
''' </summary>
Public Class CtlTypeToControllerImageConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Repository", "Images")
        Dim file As String = Path.Combine(folder, $"{value}.gif")
        If value Is Nothing OrElse Not IO.File.Exists(file) Then file = Path.Combine(folder, "void.gif")
        If Not IO.File.Exists(file) Then Return Nothing
        Dim image As New BitmapImage()
        image.BeginInit()
        image.CacheOption = BitmapCacheOption.OnLoad
        image.UriSource = New Uri(file)
        image.EndInit()
        Return image
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotSupportedException()
    End Function
End Class

''' <summary>
''' The units the project view shows (resource sysCfg): pressure in BAR (else PSI), temperature
''' "C" or "F".
''' </summary>
Public Class SystemConfiguration
    Implements INotifyPropertyChanged

    Public Const CELSIUS As String = "C"
    Public Const FAHRENHEIT As String = "F"

    Private _bar As Boolean = True
    Private _tempUnit As String = CELSIUS

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Property Bar As Boolean
        Get
            Return _bar
        End Get
        Set(value As Boolean)
            _bar = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Bar"))
        End Set
    End Property

    Public Property TempUnit As String
        Get
            Return _tempUnit
        End Get
        Set(value As String)
            _tempUnit = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TempUnit"))
        End Set
    End Property
End Class

''' <summary>
''' The choices of an enumerated parameter (ViewParameter's ENU editor): its IdParametroEnumeratore
''' to the value / description pairs of Application.InteractionLayer.ParameterEnumerator, the value
''' as a Double like Parameter.Value.
''' </summary>
Public Class ParameterEnumeratorConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim list As Dictionary(Of String, MeasureEnumerator) = Application.InteractionLayer?.ParameterEnumerator
        If value Is Nothing OrElse list Is Nothing Then Return Nothing
        Dim id As Long = System.Convert.ToInt64(value)
        Return list.Values.Where(Function(m) m.IdMisuraEnumeratore = id).OrderBy(Function(m) m.Valore).Select(Function(m) New KeyValuePair(Of Double, String)(m.Valore, m.Descrizione)).ToList()
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotSupportedException()
    End Function
End Class
