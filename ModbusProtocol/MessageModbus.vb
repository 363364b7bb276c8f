''' <summary>
''' Base class whose overridable getExpectedLen returns 0 unless overridden.
''' </summary>
Public Class MessageModbus

    Public Overridable Function getExpectedLen() As Byte
        Return 0
    End Function
End Class
