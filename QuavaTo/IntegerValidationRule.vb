' Passes a WPF-bound value only when its text is a whole number that fits in an Integer. Any other
' value fails with a single message, prefixed by ControlName when one is set.
Imports System.Globalization
Imports System.Windows.Controls
Public Class IntegerValidationRule
    Inherits ValidationRule

    Public Property ControlName As String = String.Empty

    Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult
        Dim str As String = Nothing
        Dim errString As String = Nothing
        Dim int_val As Integer
        Try
            If value Is Nothing Then
                str = String.Empty
            Else
                str = value
            End If
        Catch ex As Exception
            errString = String.Format("{0} {1}", Application.InteractionLayer.getResource("1077"), ex.Message)
            Return New ValidationResult(False, errString)
        End Try

        Try
            ' IsNumeric alone would accept decimals and values too large for an Integer, so
            ' Integer.TryParse must also succeed. "42" passes, "1.5" and "3000000000" pass
            ' IsNumeric but fail TryParse, and "abc" fails both.
            If Not String.IsNullOrEmpty(str) _
            AndAlso Not String.IsNullOrWhiteSpace(str) _
            AndAlso IsNumeric(str) _
            AndAlso Integer.TryParse(str, int_val) _
             Then
                Return New ValidationResult(True, Nothing)
            Else
                ' Empty, blank and non-integer input all get this same message.
                errString = Application.InteractionLayer.getResource("1083")
                If Not ControlName = String.Empty Then
                    errString = String.Format("{0} - {1}", ControlName, errString)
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
