''' <summary>
''' One rule checked by ValidationHandler: its result, and the message shown when it fails.
''' </summary>
Public Interface IValidationItem
    Function getErrorMessage() As String
    Function getValidationResult() As Boolean
End Interface
