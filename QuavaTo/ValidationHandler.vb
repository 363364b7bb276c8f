''' <summary>
''' Runs each item in list order and stops at the first failure, whose message becomes
''' errorMessage.
''' </summary>
Public Class ValidationHandler

    Friend _log As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Public Property validationItems As List(Of IValidationItem)
    Public ReadOnly Property validationResult As Boolean
        Get
            ' The result is computed once on first read; later reads return the cached value until
            ' revalidate is called.
            If Not _validationResult.HasValue Then
                revalidate()
            End If

            Return _validationResult
        End Get
    End Property
    Public Property errorMessage As String
    Private _validationResult As Boolean?

    Sub New(validationItems As IValidationItem())
        Me.validationItems = If(validationItems Is Nothing, Nothing, New List(Of IValidationItem)(validationItems))
    End Sub

    Public Function revalidate() As Boolean
        ' With no items, or an empty array, the result is True.
        _validationResult = True   'be optimistic
        If Me.validationItems IsNot Nothing Then
            For Each iv As IValidationItem In validationItems
                Try
                    ' If an item throws, the exception is logged and the loop moves on.
                    ' _validationResult keeps the previous item's value.
                    _validationResult = iv.getValidationResult()
                    If Not _validationResult Then
                        'The validation rule for this item failed.  Stop the
                        'loop and go to set the error message.
                        Me.errorMessage = iv.getErrorMessage()
                        Exit For
                    End If
                Catch ex As Exception
                    _log.Error(String.Format("{0} {1}{2}{3}", Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()), ex.Message, vbNewLine, ex.StackTrace))
                End Try
            Next
        End If
        Return _validationResult
    End Function

End Class
