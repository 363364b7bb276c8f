' Fails a WPF binding when the value is null, empty or only whitespace, and passes any other text.
' The conversion and the emptiness test each run in their own Try, so an error in either becomes a
' failed result rather than an exception.
Imports System.Windows.Controls
Imports System.Globalization

Public Class ComboBoxValidationRule
    Inherits ValidationRule

    Public Property ControlName As String = String.Empty

    Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult
        Dim str As String = Nothing
        Dim errString As String = Nothing
        Try
            If value Is Nothing Then
                str = String.Empty
            Else
                ' Under late binding the Object is converted to String here, so a value that
                ' cannot be converted throws and is reported by the Catch below.
                str = value
            End If
        Catch ex As Exception
            errString = String.Format("{0} {1}", Application.InteractionLayer.getResource("1077"), ex.Message)
            Return New ValidationResult(False, errString)
        End Try

        Try
            If String.IsNullOrEmpty(str) OrElse String.IsNullOrWhiteSpace(str) Then
                ' Without a ControlName the failure carries no message text.
                If Not ControlName = String.Empty Then
                    errString = String.Format("{0} - {1}", ControlName, Application.InteractionLayer.getResource("1081"))
                End If
                Return New ValidationResult(False, errString)
            End If
        Catch ex As Exception
            errString = String.Format("{0} {1}", Application.InteractionLayer.getResource("1077"), ex.Message)
            Return New ValidationResult(False, errString)
        End Try

        Return New ValidationResult(True, Nothing)
    End Function

End Class
