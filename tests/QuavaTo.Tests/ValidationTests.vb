Imports V = QuavaTo.ValidationItemSingleValue

''' <summary>
''' The validation types the channel, device and chart editors use: a valid field passes and an
''' empty or out-of-range one is refused with its message.
''' </summary>
Public Class ValidationTests

    ''' <summary>
    ''' Wraps one item in a handler. The item has MIN_VALUE and MAX_VALUE bounds, the message "out
    ''' of range" and the field name "Field". The handler's verdict is returned, and its error
    ''' message comes back through message, in the form "name - message".
    ''' </summary>
    Private Shared Function check(value As Object, type As V.eValidationType, min As Integer, max As Integer, ByRef message As String) As Boolean
        Dim bounds As New Dictionary(Of V.eExtraParam, Object) From {{V.eExtraParam.MIN_VALUE, min}, {V.eExtraParam.MAX_VALUE, max}}
        Dim handler As New QuavaTo.ValidationHandler(New QuavaTo.IValidationItem() {New V(value, type, bounds, "out of range", "Field")})
        Dim result As Boolean = handler.validationResult
        message = handler.errorMessage
        Return result
    End Function

    <Fact>
    Public Sub StringMinMaxLength_ChannelDescription()
        Dim msg As String = Nothing
        Assert.True(check("Channel 1", V.eValidationType.STRING_MIN_MAX_LENGTH, 1, 255, msg))
        ' A passing check leaves the message as Nothing.
        Assert.Null(msg)
        Assert.False(check("", V.eValidationType.STRING_MIN_MAX_LENGTH, 1, 255, msg))
        Assert.Equal("Field - out of range", msg)
        Assert.False(check(New String("x"c, 256), V.eValidationType.STRING_MIN_MAX_LENGTH, 1, 255, msg))
    End Sub

    <Fact>
    Public Sub NumericRange_ChannelPort()
        Dim msg As String = Nothing
        ' A nullable Long is accepted like a plain one. Both bounds are inclusive, so 65536 passes
        ' while 0 and 70000 fail.
        Assert.True(check(CType(502L, Long?), V.eValidationType.NUMERIC_RANGE, 1, 65536, msg))
        Assert.True(check(65536L, V.eValidationType.NUMERIC_RANGE, 1, 65536, msg))
        Assert.False(check(0L, V.eValidationType.NUMERIC_RANGE, 1, 65536, msg))
        Assert.False(check(70000L, V.eValidationType.NUMERIC_RANGE, 1, 65536, msg))
        ' A missing number is refused. msg comes from this last call.
        Assert.False(check(Nothing, V.eValidationType.NUMERIC_RANGE, 1, 65536, msg))
        Assert.Equal("Field - out of range", msg)
    End Sub

    <Fact>
    Public Sub IntervalLength_DeviceName()
        Dim msg As String = Nothing
        Assert.True(check("Generator 1", V.eValidationType.INTERVAL_LENGTH, 1, 100, msg))
        ' Nothing is refused here, not treated as a zero-length string.
        Assert.False(check(Nothing, V.eValidationType.INTERVAL_LENGTH, 1, 100, msg))
        Assert.False(check(New String("x"c, 101), V.eValidationType.INTERVAL_LENGTH, 1, 100, msg))
    End Sub

    <Fact>
    Public Sub MinMaxAllowEmpty_ChartDescription()
        Dim msg As String = Nothing
        ' An empty string passes despite the minimum of 4. "Load" passes at exactly 4, while "abc"
        ' fails at 3.
        Assert.True(check("", V.eValidationType.MIN_MAX_ALLOW_EMPTY, 4, 50, msg))
        Assert.True(check("Load", V.eValidationType.MIN_MAX_ALLOW_EMPTY, 4, 50, msg))
        Assert.False(check("abc", V.eValidationType.MIN_MAX_ALLOW_EMPTY, 4, 50, msg))
        Assert.False(check(New String("x"c, 51), V.eValidationType.MIN_MAX_ALLOW_EMPTY, 4, 50, msg))
    End Sub

    <Fact>
    Public Sub EmailAddress_UserEditor()
        Dim msg As String = Nothing
        ' The bounds are zero here. The result is expected to depend on the address form alone:
        ' the longer top-level domain passes and the address without "@" fails.
        Assert.True(check("service@example.com", V.eValidationType.VALID_EMAIL_ADDRESS, 0, 0, msg))
        Assert.True(check("service@example.travel", V.eValidationType.VALID_EMAIL_ADDRESS, 0, 0, msg))
        Assert.False(check("service.example.com", V.eValidationType.VALID_EMAIL_ADDRESS, 0, 0, msg))
    End Sub

    <Fact>
    Public Sub Handler_ItemAddedLaterIsChecked()
        ' ViewModelDevice adds the Modbus node rule after building the handler.
        Dim handler As New QuavaTo.ValidationHandler(New QuavaTo.IValidationItem() {New V(3, V.eValidationType.NOT_ZERO, Nothing, "zero", "Channel")})
        ' The item list is open to change after construction. validationResult is read after the
        ' Add, so the new item is counted. The first item passes with 3, the second fails with 0,
        ' and the message names only the failing item.
        handler.validationItems.Add(New V(0, V.eValidationType.NODE_MODBUS, Nothing, "node 1..255", "Node"))
        Assert.False(handler.validationResult)
        Assert.Equal("Node - node 1..255", handler.errorMessage)
    End Sub

End Class
