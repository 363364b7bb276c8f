''' <summary>
''' Value range and unit of a chart scale; Min and Max are stored as given, unchecked.
''' </summary>
Public Class ChartScale

    ''' <summary>
    ''' Min Value of Scale
    ''' </summary>
    Public Property Min As Long

    ''' <summary>
    ''' Max value of Scale
    ''' </summary>
    Public Property Max As Long

    ''' <summary>
    ''' Um of scale
    ''' </summary>
    Public Property UM As String


    Public Sub New(ByVal min As Long, ByVal max As Long, ByVal UM As String)
        Me.Min = min
        Me.Max = max
        Me.UM = UM
    End Sub
End Class
