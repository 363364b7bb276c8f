''' <summary>
''' Checks a group of values together against one rule, which so far is that exactly one of them is
''' true, and reports the outcome through IValidationItem so that ValidationHandler can run it in a
''' list. The rule is chosen by validationType and evaluated on the first read of validationResult,
''' and the result is then cached. On failure, getErrorMessage returns errorMessageId as stored,
''' prefixed with controlName when that is set. Any error during evaluation is logged and counts as
''' a failure.
''' </summary>
Public Class ValidationItemMultipleValues
    Implements IValidationItem

    Friend _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Public Enum eValidationType
        ONLY_ONE_TRUE
    End Enum

    Public Enum eExtraParam
        UNKNOWN
    End Enum

    Public Property valuesToValidate As Object()
    Public Property validationType As eValidationType
    Public Property extraParameters As Dictionary(Of eExtraParam, Object)
    ''' <summary>
    ''' The result is computed once and then kept, so changing valuesToValidate afterwards does not
    ''' alter it, and ValidationHandler.revalidate keeps seeing the first answer.
    ''' </summary>
    Public ReadOnly Property validationResult As Boolean
        Get
            If Not _validationResult.HasValue Then
                _validationResult = validate()
            End If
            Return _validationResult
        End Get
    End Property
    ''' <summary>
    ''' The text is returned exactly as given, and no resource lookup is done on it here.
    ''' </summary>
    Public Property errorMessageId As String
        Get
            Return _errorMessage
        End Get
        Set(value As String)
            _errorMessage = value
        End Set
    End Property
    Public Property controlName As String
        Get
            Return _controlName
        End Get
        Set(value As String)
            _controlName = value
        End Set
    End Property
    Private _validationResult As Boolean?
    Private _errorMessage As String
    Private _controlName As String

    Sub New(valuesToValidate() As Object, validationType As eValidationType, Optional extraParameters As Dictionary(Of eExtraParam, Object) = Nothing, Optional errorMessageId As String = "", Optional controlName As String = "")
        Me.valuesToValidate = valuesToValidate
        Me.validationType = validationType
        ' A missing dictionary is replaced by an empty one, so later lookups need no null check.
        If extraParameters Is Nothing Then
            extraParameters = New Dictionary(Of eExtraParam, Object)
        End If
        Me.extraParameters = extraParameters
        Me.errorMessageId = errorMessageId
        Me.controlName = controlName
    End Sub

    Private Function validate() As Boolean
        Select Case Me.validationType
            Case eValidationType.ONLY_ONE_TRUE
                Return validate_onlyOneTrue()
            ' Any type without a branch here is logged and treated as a failure.
            Case Else
                _log.Error(String.Format("{0} {1}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), "Unhandled validation type: " & validationType))
                Return False
        End Select
    End Function

    Private Function validate_onlyOneTrue() As Boolean
        Try
            ' trueFound records that one True has been seen. A second True fails at once. For example,
            ' {False, True, False} passes, {True, True} fails, and all False or an empty array
            ' fails.
            Dim trueFound As Boolean = False
            ' A Nothing array makes this loop throw, and the Catch logs it and returns False.
            For Each item In valuesToValidate
                ' Each item is converted to Boolean under late binding: Nothing gives False,
                ' nonzero numbers and the text "True" give True, and anything that cannot be
                ' converted throws into the Catch.
                Dim b As Boolean = item
                If b Then
                    If trueFound Then
                        Return False
                    Else
                        trueFound = True
                    End If
                End If
            Next
            Return trueFound
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            Return False
        End Try
    End Function

    Public Function getErrorMessage() As String Implements IValidationItem.getErrorMessage
        If Not String.IsNullOrEmpty(controlName) Then
            Return String.Format("{0} - {1}", controlName, errorMessageId)
        Else
            Return errorMessageId
        End If
    End Function

    Public Function getValidationResult() As Boolean Implements IValidationItem.getValidationResult
        Return Me.validationResult
    End Function

End Class
