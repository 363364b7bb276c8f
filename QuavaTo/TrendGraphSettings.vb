' TrendMeasureSettings links a measure id, its unit and a display index to the TrendGraphSettings
' that decide how its line is drawn. TrendGraphSettings holds the line's selector id, colour and
' visibility, plus an optional user value range that it reports on through INotifyDataErrorInfo.
' Setting either range bound converts the value to Integer and runs ValidateRange. ValidateRange
' flags ValueRangeMin and ValueRangeMax together while min is not below max, clears both once it
' is, and raises ErrorsChanged for each property.
Imports System.ComponentModel

Public Class TrendMeasureSettings
    Public Property Index As Integer = 0
    Public Property UnitOfMeasure As String = String.Empty
    Public Property IdMeasure As Long = 0
    ''' <summary>
    ''' Stays Nothing when the parameterless constructor is used.
    ''' </summary>
    Public Property MeasureSettings As TrendGraphSettings = Nothing

    Public Sub New()

    End Sub

    Public Sub New(index As Integer, unitOfMeasure As String, idMeasure As Long, measureSetting As TrendGraphSettings)
        Me.Index = index
        Me.UnitOfMeasure = unitOfMeasure
        Me.IdMeasure = idMeasure
        Me.MeasureSettings = measureSetting
    End Sub
End Class

Public Class TrendGraphSettings
    Implements INotifyDataErrorInfo

#Region "Privates Variables"
    Private _ValueRangeMin As Integer = 0
    Private _ValueRangeMax As Integer = 0
    ''' <summary>
    ''' Maps a property name to its messages. Only ValidateRange writes here, and it adds or removes
    ''' both range keys together, so HasErrors is true exactly while the range is invalid. The
    ''' messages are empty strings, so a bound view shows an error without text.
    ''' </summary>
    Private ReadOnly _validationErrors As New Dictionary(Of String, ICollection(Of String))
#End Region

#Region "Constants"
    Private Const dictionaryKeyVrMin As String = "ValueRangeMin"
    Private Const dictionaryKeyVrMax As String = "ValueRangeMax"
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Constructor, build a standard GraphSettings with Id=0 and not visible
    ''' </summary>
    Public Sub New()
        IdComboSelector = 0
        LineSerieColor = ""
        IsLineVisible = False
        ' The 0/0 default would fail the range check, but the fields are written directly, so no
        ' error is recorded until a range setter runs.
        _ValueRangeMin = 0
        _ValueRangeMax = 0
    End Sub

    ''' <summary>
    ''' Constructor with Id
    ''' </summary>
    ''' <param name="idCombo"></param>
    ''' <param name="lineColor"></param>
    ''' <param name="lineVisible"></param>
    Public Sub New(idCombo As Byte, lineColor As String, lineVisible As Boolean)
        IdComboSelector = idCombo
        LineSerieColor = lineColor
        IsLineVisible = lineVisible
        _ValueRangeMin = 0
        _ValueRangeMax = 0
    End Sub
#End Region

#Region "Properties"
    Public Property IdComboSelector As Byte = 0

    Public Property LineSerieColor As String = ""

    Public Property IsLineVisible As Boolean = False

    Public Property ValueRangeMin As Object
        Get
            Return _ValueRangeMin
        End Get
        Set
            ' CInt rounds halves to even (2.5 becomes 2) and throws on text it cannot convert, in
            ' which case the field is left unchanged and no validation runs.
            _ValueRangeMin = CInt(Value)
            ValidateRange()
        End Set
    End Property

    Public Property ValueRangeMax As Object
        Get
            Return _ValueRangeMax
        End Get
        Set
            _ValueRangeMax = CInt(Value)
            ValidateRange()
        End Set
    End Property

    ''' <summary>
    ''' Check if a measure has range set
    ''' </summary>
    ''' <returns>True if user scale is applied</returns>
    Public Function IsMeasureWithUserScaleApplied() As Boolean
        ' A range counts as applied when either bound is non-zero. For example, min 0 and max 100
        ' is applied, while the 0/0 default is not.
        Return ValueRangeMin <> 0 Or ValueRangeMax <> 0
    End Function


#End Region

#Region "INotifyDataErrorInfo Properties and Methods"

    Public ReadOnly Property IsValid As Boolean
        Get
            Return Not HasErrors
        End Get
    End Property

    Public Event ErrorsChanged As EventHandler(Of DataErrorsChangedEventArgs) _
        Implements INotifyDataErrorInfo.ErrorsChanged

    Private Sub ValidateRange()
        ' Equal bounds are invalid too. Setting min above the current max flags both properties
        ' until max is raised, so the order in which callers set the bounds decides whether an
        ' error shows in between.
        If ValueRangeMin >= ValueRangeMax Then
            If _validationErrors.ContainsKey(dictionaryKeyVrMin) AndAlso
                    _validationErrors.ContainsKey(dictionaryKeyVrMax) Then
                ' Each further invalid edit appends another empty message, and the entries stay
                ' until a valid range removes them.
                _validationErrors(dictionaryKeyVrMin).Add("")
                _validationErrors(dictionaryKeyVrMax).Add("")
            Else
                _validationErrors(dictionaryKeyVrMin) = New List(Of String) From {""}
                _validationErrors(dictionaryKeyVrMax) = New List(Of String) From {""}
            End If

            RaiseErrorsChanged(dictionaryKeyVrMin)
            RaiseErrorsChanged(dictionaryKeyVrMax)
        Else
            ' Remove any errors added for the value range.
            If _validationErrors.ContainsKey(dictionaryKeyVrMin) AndAlso
                    _validationErrors.ContainsKey(dictionaryKeyVrMax) Then
                _validationErrors.Remove(dictionaryKeyVrMin)
                _validationErrors.Remove(dictionaryKeyVrMax)

                RaiseErrorsChanged(dictionaryKeyVrMin)
                RaiseErrorsChanged(dictionaryKeyVrMax)
            End If

        End If
    End Sub

    Private Sub RaiseErrorsChanged(propertyName As String)
        RaiseEvent ErrorsChanged(Me, New DataErrorsChangedEventArgs(propertyName))
    End Sub

    Public Function GetErrors(propertyName As String) As System.Collections.IEnumerable _
        Implements INotifyDataErrorInfo.GetErrors

        ' An empty or null name yields Nothing, so no entity-level errors are ever reported.
        If String.IsNullOrEmpty(propertyName) OrElse
            Not _validationErrors.ContainsKey(propertyName) Then
            Return Nothing
        End If

        Return _validationErrors(propertyName)
    End Function

    Public ReadOnly Property HasErrors As Boolean Implements INotifyDataErrorInfo.HasErrors
        Get
            Return _validationErrors.Count > 0
        End Get
    End Property
#End Region

End Class
