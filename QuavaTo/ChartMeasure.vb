''' <summary>
''' One measure plotted on a chart, with its scale range, drawing order and line colour.
''' </summary>
Public Class ChartMeasure

    ''' <summary>
    ''' Id of graphic into XPR_Grafico_Misura table
    ''' </summary>
    Public Property IdGrafico As Long

    ''' <summary>
    ''' Device's Id of Measure
    ''' </summary>
    Public Property IdDispositivo As Long

    ''' <summary>
    ''' Measure Id
    ''' </summary>
    Public Property IdMisura As Long

    ''' <summary>
    ''' minimum Value of scale
    ''' </summary>
    Public Property Min As Long

    ''' <summary>
    ''' maximum Value of scale
    ''' </summary>
    Public Property Max As Long

    ''' <summary>
    ''' z order 
    ''' </summary>
    Public Property Zorder As Long

    ''' <summary>
    ''' Color of line of chart
    ''' </summary>
    Public Property Colore As String

    ''' <summary>
    ''' Description
    ''' </summary>
    Public Property Descrizione As String

    ''' <summary>
    ''' Um of chart measure
    ''' </summary>
    Public Property UM As String


    ''' <summary>
    ''' Values are stored as given; nothing checks that Min is below Max or that Colore is a valid
    ''' colour.
    ''' </summary>
    Public Sub New(ByVal idGrafico As Long, ByVal idDispositivo As Long, ByVal idMisura As Long, ByVal min As Long, ByVal max As Long,
                   ByVal zOrder As Long, ByVal colore As String, ByVal descrizione As String, ByVal UM As String)
        Me.IdGrafico = idGrafico
        Me.IdDispositivo = idDispositivo
        Me.IdMisura = idMisura
        Me.Min = min
        Me.Max = max
        Me.Zorder = zOrder
        Me.Colore = colore
        Me.Descrizione = descrizione
        Me.UM = UM
    End Sub
End Class
