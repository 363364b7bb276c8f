Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Validation rules named by ViewProject.xaml (xmlns validators). The sensor rules check one curve
''' value (ohm, stored as one INT16 word per point, see Sensor/Protection.Buffer); their error texts
''' are the PressRangeError / TempRangeError / FuelRangeError / AuxRangeError / Aux2RangeError
''' resources the view shows beside the curve.
''' </summary>
Namespace CustomValidators

    ''' <summary>Base of the numeric rules: empty text passes (TargetNullValue is String.Empty), other
    ''' text must be a number between Min and Max.</summary>
    Public MustInherit Class NumericRangeValidationRule
        Inherits ValidationRule

        Public Property Min As Double = Short.MinValue
        Public Property Max As Double = Short.MaxValue
        Protected ErrorKey As String

        Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult
            Dim str As String = If(value Is Nothing, String.Empty, value.ToString().Trim())
            Dim number As Double
            If str = String.Empty Then Return ValidationResult.ValidResult
            If Double.TryParse(str.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, number) AndAlso number >= Min AndAlso number <= Max Then
                Return ValidationResult.ValidResult
            End If
            Return New ValidationResult(False, If(Application.Current?.TryFindResource(ErrorKey), String.Format("{0} .. {1}", Min, Max)))
        End Function
    End Class

    Public Class PressurePositiveValuesValidationRule : Inherits NumericRangeValidationRule
        Public Sub New()
            Min = 0 : Max = Double.MaxValue : ErrorKey = "PressRangeError"
        End Sub
    End Class

    Public Class PressureRangeValidationRule : Inherits NumericRangeValidationRule
        Public Sub New()
            ErrorKey = "PressRangeError"
        End Sub
    End Class

    ''' <summary>The *Range rules take the INT16 range of a curve word; the temperature (climate) curve
    ''' also takes negative values, the *PositiveValues rules none.</summary>
    Public Class ClimatiCurveTempNegRangeValidationRule : Inherits NumericRangeValidationRule
        Public Sub New()
            ErrorKey = "TempRangeError"
        End Sub
    End Class

    Public Class LevelPositiveValuesValidationRule : Inherits NumericRangeValidationRule
        Public Sub New()
            Min = 0 : Max = Double.MaxValue : ErrorKey = "FuelRangeError"
        End Sub
    End Class

    Public Class LevelRangeValidationRule : Inherits NumericRangeValidationRule
        Public Sub New()
            ErrorKey = "FuelRangeError"
        End Sub
    End Class

    Public Class Aux1RangeValidationRule : Inherits NumericRangeValidationRule
        Public Sub New()
            ErrorKey = "AuxRangeError"
        End Sub
    End Class

    Public Class Aux2RangeValidationRule : Inherits NumericRangeValidationRule
        Public Sub New()
            ErrorKey = "Aux2RangeError"
        End Sub
    End Class

    ''' <summary>Memory position of a configuration variable: bit 0..7 of a byte.</summary>
    Public Class ConfigMemoryBitValidationRule : Inherits NumericRangeValidationRule
        Public Sub New()
            Min = 0 : Max = 7 : ErrorKey = "ConfigMemoryBitError"
        End Sub
    End Class

    ''' <summary>Byte offset of a configuration variable in its bank (0..65535).</summary>
    Public Class ConfigMemoryByteValidationRule : Inherits NumericRangeValidationRule
        Public Sub New()
            Min = 0 : Max = UShort.MaxValue : ErrorKey = "ConfigMemoryByteError"
        End Sub
    End Class

    Public Class ConfigMemoryBankValidationRule : Inherits NumericRangeValidationRule
        Public Sub New()
            Min = 0 : Max = Byte.MaxValue : ErrorKey = "ConfigMemoryBankError"
        End Sub
    End Class

    ''' <summary>Base of the name rules: the text must match Pattern.</summary>
    Public MustInherit Class PatternValidationRule
        Inherits ValidationRule

        Protected Pattern As String

        Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult
            Dim str As String = If(value Is Nothing, String.Empty, value.ToString())
            If Regex.IsMatch(str, Pattern) Then Return ValidationResult.ValidResult
            Return New ValidationResult(False, String.Format("'{0}'", str))
        End Function
    End Class

    ''' <summary>A variable name: a letter or '_' first, then letters, digits or '_'.</summary>
    Public Class ConfigNameValidationRule : Inherits PatternValidationRule
        Public Sub New()
            Pattern = "^[A-Za-z_][A-Za-z0-9_]*$"
        End Sub
    End Class

    ''' <summary>A name in a hierarchy: variable names joined by '.' (e.g. Group.Sub.Name).</summary>
    Public Class ConfigNameHierarchyValidationRule : Inherits PatternValidationRule
        Public Sub New()
            Pattern = "^[A-Za-z_][A-Za-z0-9_]*(\.[A-Za-z_][A-Za-z0-9_]*)*$"
        End Sub
    End Class

    ''' <summary>A tag written into the XML variable file: it must be a valid XML element name.</summary>
    Public Class ConfigNameXMLVariableTagExistenceValidationRule : Inherits ValidationRule
        Public Overrides Function Validate(value As Object, cultureInfo As CultureInfo) As ValidationResult
            Try
                Xml.XmlConvert.VerifyName(If(value Is Nothing, String.Empty, value.ToString()))
                Return ValidationResult.ValidResult
            Catch ex As Exception
                Return New ValidationResult(False, ex.Message)
            End Try
        End Function
    End Class

    ''' <summary>A tag must be given (not empty, no blanks).</summary>
    Public Class ConfigNameTagExistenceValidationRule : Inherits PatternValidationRule
        Public Sub New()
            Pattern = "^\S+$"
        End Sub
    End Class

    ''' <summary>A tag value: a number (dot or comma as decimal separator).</summary>
    Public Class ValueTagValidationRule : Inherits PatternValidationRule
        Public Sub New()
            Pattern = "^-?[0-9]+([.,][0-9]+)?$"
        End Sub
    End Class

End Namespace
