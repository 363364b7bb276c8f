''' <summary>
''' A device measure as the Model queries read it from Misura (each field taken from the model,
''' model-code or family level). The long constructor takes the query columns in order, with Scala
''' before Scalabile; the last argument is the ModelloMisuraOffline type where a query has one.
''' </summary>
Public Class Measure

    ''' <summary>
    ''' IdMisura values of measures the program looks for by name. The serial-number measure's id
    ''' belongs to the driver catalogue and no file gives it; 0 matches no Misura row, so until it
    ''' is set the model read asks for no serial number.
    ''' </summary>
    Public Enum INDICATORS_ENUM As Long
        NUMERO_SERIALE = 0
    End Enum

    Public Property IdDispositivo As Long?
    Public Property IndirizzoNodo As Long?
    Public Property ProtocolloModbus As Long?
    Public Property IdIndirizzo As Long?
    Public Property IdMisura As Long?
    Public Property IdMisuraMin As Long?
    Public Property IdMisuraMax As Long?
    Public Property IdMisuraAvg As Long?
    Public Property IndirizzoModbus As String
    Public Property Lunghezza As Short?
    Public Property Formato As String
    Public Property Accesso As String
    Public Property Scala As Long?
    Public Property Scalabile As Byte
    Public Property Mask As String
    Public Property FunzioneLettura As Short?
    Public Property Precisione As Short?
    Public Property IdMenuMisura As Short?
    Public Property IndicatoreDefault As String
    Public Property IndicatoreOrdine As Integer
    Public Property IndicatoreTipo As String
    Public Property IndicatoreNuovaRiga As Boolean
    Public Property FsIndicatore As Long?
    Public Property Descrizione As String
    Public Property DescrizioneBreve As String
    Public Property UM As String
    Public Property IdMisuraEnumeratore As Long?
    Public Property Tipo As Short?
    Public Property Tag As Object

    Public Sub New(ByVal idDispositivo As Long?, ByVal idMisura As Long?, ByVal descrizione As String)
        Me.IdDispositivo = idDispositivo
        Me.IdMisura = idMisura
        Me.Descrizione = descrizione
    End Sub

    Public Sub New(ByVal idDispositivo As Long?, ByVal indirizzoNodo As Long?, ByVal protocolloModbus As Long?, ByVal idIndirizzo As Long?,
                   ByVal idMisura As Long?, ByVal idMisuraMin As Long?, ByVal idMisuraMax As Long?, ByVal idMisuraAvg As Long?,
                   ByVal indirizzoModbus As String, ByVal lunghezza As Short?, ByVal formato As String, ByVal accesso As String,
                   ByVal scala As Long?, ByVal scalabile As Byte, ByVal mask As String, ByVal funzioneLettura As Short?,
                   ByVal precisione As Short?, ByVal idMenuMisura As Short?, ByVal indicatoreDefault As String, ByVal fsIndicatore As Long?,
                   ByVal descrizione As String, ByVal descrizioneBreve As String, ByVal um As String, ByVal idMisuraEnumeratore As Long?,
                   ByVal tipo As Short?)
        Me.New(idDispositivo, idMisura, descrizione)
        Me.IndirizzoNodo = indirizzoNodo
        Me.ProtocolloModbus = protocolloModbus
        Me.IdIndirizzo = idIndirizzo
        Me.IdMisuraMin = idMisuraMin
        Me.IdMisuraMax = idMisuraMax
        Me.IdMisuraAvg = idMisuraAvg
        Me.IndirizzoModbus = indirizzoModbus
        Me.Lunghezza = lunghezza
        Me.Formato = formato
        Me.Accesso = accesso
        Me.Scala = scala
        Me.Scalabile = scalabile
        Me.Mask = mask
        Me.FunzioneLettura = funzioneLettura
        Me.Precisione = precisione
        Me.IdMenuMisura = idMenuMisura
        Me.IndicatoreDefault = indicatoreDefault
        Me.FsIndicatore = fsIndicatore
        Me.DescrizioneBreve = descrizioneBreve
        Me.UM = um
        Me.IdMisuraEnumeratore = idMisuraEnumeratore
        Me.Tipo = tipo
    End Sub

End Class
