Imports System.Collections.ObjectModel

''' <summary>
''' The choices of ViewMessageBox, from the Elenco list of the user's culture: class DataLogType for
''' the data-log type (register 0x2206, ChannelClass.loadLogOfflineSetType) and DataLogStart for the
''' start type (0x2200; start types other than 0 and 1 also take the integer written to 0x2201).
''' </summary>
Public Class ViewModelMessageBox
    Inherits BaseViewModel

    Public Enum LIST_TYPE
        DATA_LOG_TYPE
        DATA_LOG_START
    End Enum

    Private _listType As LIST_TYPE
    Private _selectedItem As ComboboxListValue
    Private _integerValue As Integer?

    Public Sub New(listType As LIST_TYPE, question As String, questionInteger As String)
        MyBase.New("ViewModelMessageBox", Application.InteractionLayer.ApplicationTitle)
        _listType = listType
        Me.Question = question
        Me.QuestionInteger = questionInteger
        Try
            Items = Model.selectElenco(User.Culture, If(listType = LIST_TYPE.DATA_LOG_TYPE, "DataLogType", "DataLogStart"))
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
        End Try
    End Sub

    Public ReadOnly Property Question As String
    Public ReadOnly Property QuestionInteger As String
    Public ReadOnly Property Items As ObservableCollection(Of ComboboxListValue)

    Public Property SelectedItem As ComboboxListValue
        Get
            Return _selectedItem
        End Get
        Set(value As ComboboxListValue)
            _selectedItem = value
            RaisePropertyChanged("SelectedItem")
            RaisePropertyChanged("IntegerVisibility")
        End Set
    End Property

    ''' <summary>The chosen value as a number; Nothing without a choice.</summary>
    Public ReadOnly Property Value As Integer?
        Get
            Dim number As Integer
            If _selectedItem Is Nothing OrElse Not Integer.TryParse(_selectedItem.Value, number) Then Return Nothing
            Return number
        End Get
    End Property

    Public Property IntegerValue As Integer?
        Get
            Return _integerValue
        End Get
        Set(value As Integer?)
            _integerValue = value
            RaisePropertyChanged("IntegerValue")
        End Set
    End Property

    ''' <summary>The integer is asked only for a start type that writes it (not 0 or 1).</summary>
    Public ReadOnly Property IntegerVisibility As Visibility
        Get
            If _listType = LIST_TYPE.DATA_LOG_START AndAlso Value IsNot Nothing AndAlso Value <> 0 AndAlso Value <> 1 Then Return Visibility.Visible
            Return Visibility.Collapsed
        End Get
    End Property

End Class
