''' <summary>
''' A measure recorded by the device's data logger (ModelloMisuraOffline): its index in the log
''' record and its type (0 instantaneous, 1 average, 2 maximum, 3 minimum).
''' </summary>
Public Class MeasureOffline

    Public Property IdDispositivo As Long
    Public Property IdMisura As Long?
    Public Property IndiceMisura As Long?
    Public Property Tipo As Long?
    Public Property Descrizione As String
    Public Property UM As String
    ' Index into the comma-separated units of UM that the log view shows.
    Public Property CurrentUMApplied As Integer
    Public Property Formato As String
    Public Property Lunghezza As Short?
    Public Property Mask As String
    Public Property Precisione As Short?
    Public Property Scala As Long?
    Public Property IdMisuraEnumeratore As Long?
    Public Property Visibile As Boolean = True

    Public Sub New(ByVal idDispositivo As Long, ByVal idMisura As Long?, ByVal descrizione As String, ByVal indiceMisura As Long?, ByVal tipo As Long?)
        Me.IdDispositivo = idDispositivo
        Me.IdMisura = idMisura
        Me.Descrizione = descrizione
        Me.IndiceMisura = indiceMisura
        Me.Tipo = tipo
    End Sub

End Class
