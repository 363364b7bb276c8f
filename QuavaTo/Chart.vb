Public Class Chart

    ''' <summary>
    ''' Id of graphic into XPR_Grafici table
    ''' </summary>
    Public Property IdGrafico As Long

    Public Property IdDispositivo As Long

    Public Property Descrizione As String

    Public Property DescrizioneDispositivo As String

    Public Sub New()
    End Sub

    Public Sub New(ByVal idGrafico As Long, ByVal idDispositivo As Long, ByVal descrizione As String, ByVal descrizioneDispositivo As String)
        Me.IdGrafico = idGrafico
        Me.IdDispositivo = idDispositivo
        Me.Descrizione = descrizione
        Me.DescrizioneDispositivo = descrizioneDispositivo
    End Sub

    ''' <summary>
    ''' override equal method for Compare and comparing elements through IdGrafico
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    Public Overrides Function Equals(obj As Object) As Boolean

        If obj Is Nothing Then
            Return False
        End If

        ' Equal only to an object of exactly type Chart with the same IdGrafico. Descriptions and
        ' device are ignored, and derived types never compare equal.
        Return obj.GetType() = GetType(Chart) AndAlso CType(obj, Chart).IdGrafico = Me.IdGrafico

    End Function

End Class
