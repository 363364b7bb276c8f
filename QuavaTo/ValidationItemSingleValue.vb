''' <summary>
''' Validates one value against a rule picked by validationType and reports the outcome through
''' IValidationItem, so that ValidationHandler can run it alongside other items. The length and
''' range rules take their bounds from extraParameters under MIN_VALUE and MAX_VALUE, except
''' NODE_MODBUS, which supplies fixed bounds. On the first read of validationResult, validate passes
''' the work to a private check, and the answer is cached from then on. Each check converts the
''' Object value under late binding, then logs and returns False if anything throws. On failure,
''' getErrorMessage returns errorMessageId, prefixed with controlName when that is set.
''' </summary>
Public Class ValidationItemSingleValue
    Implements IValidationItem

    Friend _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Public Enum eValidationType
        STRING_NOT_NULL
        STRING_LENGTH
        NUMBER_NOT_NULL
        VALID_IP_ADDRESS
        NODE_MODBUS
        INTEGER_RANGE
        IS_INTEGER
        NOT_ZERO
        VALID_EMAIL_ADDRESS
        STRING_MIN_MAX_LENGTH
        NUMERIC_RANGE
        INTERVAL_LENGTH
        MIN_MAX_ALLOW_EMPTY
    End Enum

    Public Enum eExtraParam
        MIN_VALUE
        MAX_VALUE
    End Enum

    Public Property valueToValidate As Object
        Set(value As Object)
            _valueToValidate = value
        End Set
        Get
            Return _valueToValidate
        End Get
    End Property
    Public Property validationType As eValidationType
    Public Property extraParameters As Dictionary(Of eExtraParam, Object)
    ''' <summary>
    ''' The result is computed once and cached, and assigning a new valueToValidate later does not
    ''' clear it, so a re-run by ValidationHandler returns the first result.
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
    ''' The text is stored and returned as it is by getErrorMessage, and nothing here looks it up as
    ''' a resource.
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
    Private _valueToValidate As Object
    Private _errorMessage As String
    Private _controlName As String

    Sub New(valueToValidate As Object, validationType As eValidationType, Optional extraParameters As Dictionary(Of eExtraParam, Object) = Nothing, Optional errorMessageId As String = "", Optional controlName As String = "")
        Me.valueToValidate = valueToValidate
        Me.validationType = validationType
        ' A missing dictionary becomes an empty one, so checks that need bounds fail with a debug
        ' log entry rather than a null reference.
        If extraParameters Is Nothing Then
            extraParameters = New Dictionary(Of eExtraParam, Object)
        End If
        Me.extraParameters = extraParameters
        Me.errorMessageId = errorMessageId
        Me.controlName = controlName
    End Sub

    Private Function validate() As Boolean
        Select Case Me.validationType
            Case eValidationType.STRING_NOT_NULL
                Return validate_stringNotNull()
            Case eValidationType.STRING_LENGTH
                Return validate_stringLength()
            Case eValidationType.NUMBER_NOT_NULL
                Return validate_numberNotNull()
            Case eValidationType.VALID_IP_ADDRESS
                Return validate_ipAddress()
            Case eValidationType.NODE_MODBUS
                ' Explicit bounds are passed, so this type ignores extraParameters: "1" and "255"
                ' pass, while "0" and "256" fail.
                Return validate_integerRange(valueToValidate, 1, 255)
            Case eValidationType.INTEGER_RANGE
                Return validate_integerRange()
            Case eValidationType.IS_INTEGER
                Return validate_isInteger()
            Case eValidationType.NOT_ZERO
                Return validate_notZero()
            Case eValidationType.VALID_EMAIL_ADDRESS
                Return validate_emailAddress()
            Case eValidationType.STRING_MIN_MAX_LENGTH, eValidationType.INTERVAL_LENGTH
                ' Text length within MIN_VALUE..MAX_VALUE, as STRING_LENGTH.
                Return validate_stringLength()
            ' This type shares the integer check, so a decimal such as "2.5" fails TryParse and is
            ' rejected even when it lies within the bounds.
            Case eValidationType.NUMERIC_RANGE
                Return validate_integerRange()
            Case eValidationType.MIN_MAX_ALLOW_EMPTY
                ' Empty text passes; any other text must have a length within the bounds.
                Return String.IsNullOrEmpty(Me.valueToValidate) OrElse validate_stringLength()
            ' Any type without a branch here is logged and treated as a failure.
            Case Else
                _log.Error(String.Format("{0} {1}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), "Unhandled validation type: " & validationType))
                Return False
        End Select
    End Function

    Private Function validate_stringNotNull() As Boolean
        Try
            ' Only null and empty text fail, so whitespace such as "  " passes.
            Return Not String.IsNullOrEmpty(Me.valueToValidate)   'Return true if the value is not null or blank
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            Return False
        End Try
    End Function

    Private Function validate_stringLength() As Boolean
        Try
            Dim stringLength As String = String.Empty
            ' Null and empty values stay as an empty string, which the final test rejects even
            ' when MIN_VALUE is 0.
            If Not String.IsNullOrEmpty(Me.valueToValidate) Then
                stringLength = Me.valueToValidate.ToString()
            End If
            Dim minLength As Integer = 0
            ' Both bounds are required: if either key is missing the check fails at once, so the
            ' defaults of 0 and 255 never decide a result.
            If Not extraParameters.ContainsKey(eExtraParam.MIN_VALUE) Then
                _log.DebugFormat("{0} {1}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), " missing MIN_VALUE in the extraParams dict")
                Return False
            Else
                minLength = extraParameters(eExtraParam.MIN_VALUE)
            End If
            Dim maxLength As Integer = 255
            If Not extraParameters.ContainsKey(eExtraParam.MAX_VALUE) Then
                _log.DebugFormat("{0} {1}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), " missing MAX_VALUE in the extraParams dict")
                Return False
            Else
                maxLength = extraParameters(eExtraParam.MAX_VALUE)
            End If
            ' The range is inclusive at both ends: with MIN_VALUE 2 and MAX_VALUE 5, "ab" and
            ' "abcde" pass, while "a" and "abcdef" fail.
            Return Not (String.IsNullOrEmpty(stringLength) OrElse stringLength.Length < minLength OrElse stringLength.Length > maxLength)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Arguments passed by the caller override the item's own value and the dictionary bounds, and
    ''' any that are left out fall back to Me.valueToValidate and to MIN_VALUE and MAX_VALUE.
    ''' </summary>
    Private Function validate_integerRange(Optional valueToValidate As Object = Nothing, Optional minValue As Integer? = Nothing, Optional maxValue As Integer? = Nothing) As Boolean
        Try
            ' outInteger receives the parsed value. Only text that parses as an Integer reaches
            ' the bounds check, and anything else is logged at debug level and falls through to
            ' the final False.
            Dim outInteger As Integer = 0

            If (valueToValidate = Nothing) Then
                valueToValidate = Me.valueToValidate
            End If

            'check if it is a valid number                
            If (Integer.TryParse(valueToValidate, outInteger)) Then

                ' Dictionary bounds are read only when no explicit bound was passed, and a missing
                ' key fails the check.
                If Not minValue.HasValue Then
                    If Not extraParameters.ContainsKey(eExtraParam.MIN_VALUE) Then
                        _log.DebugFormat("{0} {1}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), " missing MIN_VALUE in the extraParams dict")
                        Return False
                    Else
                        minValue = extraParameters(eExtraParam.MIN_VALUE)
                    End If
                End If

                If Not maxValue.HasValue Then
                    If Not extraParameters.ContainsKey(eExtraParam.MAX_VALUE) Then
                        _log.DebugFormat("{0} {1}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), " missing MAX_VALUE in the extraParams dict")
                        Return False
                    Else
                        maxValue = extraParameters(eExtraParam.MAX_VALUE)
                    End If
                End If
                ' The range is inclusive: with bounds 1 and 10, "1" and "10" pass and "11" fails.
                Return (outInteger >= minValue And outInteger <= maxValue)
            Else
                _log.DebugFormat("{0} the given value is not a number: {1}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), Me.valueToValidate)
            End If

            Return False
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            Return False
        End Try
    End Function

    Private Function validate_numberNotNull() As Boolean
        Try
            Dim value As Double = 0.0
            ' Any text that parses as a Double passes, fractions included, so "2.5" passes here
            ' although it fails IS_INTEGER, while null and empty text fail.
            Return Double.TryParse(Me.valueToValidate, value)   'True if it is a valid number
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            Return False
        End Try
    End Function

    Private Function validate_isInteger() As Boolean
        Try
            ' Nothing fails before any parsing, and other values pass only when their text parses
            ' as an Integer.
            If valueToValidate Is Nothing Then
                Return False
            Else
                Dim intOut As Integer = 0
                Return Integer.TryParse(valueToValidate, intOut)
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            Return False
        End Try
    End Function

    Private Function validate_notZero() As Boolean
        Try
            ' Unlike the other checks, Nothing passes here.
            If valueToValidate Is Nothing Then
                Return True
            Else
                Dim i As Integer = 0
                ' Only a value that parses to zero fails: "0" and "00" fail, while "5" and
                ' non-numeric text such as "abc" pass.
                If (Integer.TryParse(valueToValidate, i)) AndAlso i = 0 Then
                    Return False
                Else
                    Return True
                End If
            End If
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            Return False
        End Try
    End Function

    Private Function validate_ipAddress() As Boolean
        Try
            Dim addr As System.Net.IPAddress = Nothing
            ' IPAddress.TryParse decides validity here, so both IPv4 and IPv6 text are accepted.
            Return System.Net.IPAddress.TryParse(Me.valueToValidate, addr)
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            Return False
        End Try
    End Function

    Private Function validate_emailAddress() As Boolean
        Try
            'Check if value contains a email address
            Return System.Text.RegularExpressions.Regex.IsMatch(Me.valueToValidate, "^[\w-\.]+@([\w-]+\.)+[\w-]{2,}$")
        Catch ex As Exception
            _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' For example, controlName "Port" with errorMessageId "X" gives "Port - X", and an empty
    ''' controlName returns the id alone.
    ''' </summary>
    Public Function getErrorMessage() As String Implements IValidationItem.getErrorMessage
        If Not String.IsNullOrEmpty(controlName) Then
            Return String.Format("{0} - {1}", controlName, errorMessageId)
        Else
            Return errorMessageId
        End If
    End Function

    ''' <summary>
    ''' ValidationHandler.revalidate calls this for each item in list order and stops at the first
    ''' False.
    ''' </summary>
    Public Function getValidationResult() As Boolean Implements IValidationItem.getValidationResult
        Return Me.validationResult
    End Function

End Class
