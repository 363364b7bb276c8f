' Holds one device command: the target device, node, Modbus protocol and address, the value, a
' description, and a password word. Setting Psw also recalculates RebootRequest from one bit of
' that word. The full constructor assigns Psw last, so the flag always follows the value that was
' passed in.
Imports Common

Public Class Command

    Private _psw As Integer = 0
    ''' <summary>
    ''' if True the infoview of successfull send command suggest to reboot the 
    ''' GSM Device (the NR07 is A700 GSM Device)
    ''' </summary>
    Private _rebootRequest As Boolean = False
    Public Property IdDispositivo As Long?
    Public Property IndirizzoNodo As Long?
    Public Property ProtocolloModbus As Long?
    Public Property IndirizzoModbus As String
    Public Property Valore As Long?
    Public Property Descrizione As String

    Public Property Psw As Integer
        Get
            Return _psw
        End Get
        Set(ByVal value As Integer)
            _psw = value
            ' The flag is cleared first, so it stays False if the conversion below fails.
            _rebootRequest = False
            Try
                ' Bit 5 lands at index 10 of the padded 16-character binary string. For example,
                ' 32 becomes 0000000000100000, whose index 10 is 1. Values wider than 16 bits
                ' produce longer strings, so index 10 then counts from the top of the string.
                Dim pswArray As Char() = Convert.ToString(value, 2).PadLeft(16, "0"c).ToCharArray()
                Dim c As Char = pswArray(10)
                _rebootRequest = c = "1"
            Catch ex As Exception
                _rebootRequest = False
            End Try
        End Set
    End Property

    Public ReadOnly Property RebootRequest As Boolean
        Get
            Return _rebootRequest
        End Get
    End Property

    Public Sub New()
        IdDispositivo = Nothing
        IndirizzoNodo = Nothing
        ProtocolloModbus = Nothing
        IndirizzoModbus = Nothing
        Valore = Nothing
        Descrizione = Nothing
    End Sub

    Public Sub New(ByVal idDispositivo As Long?, ByVal indirizzoNodo As Long?, ByVal protocolloModbus As Long?, ByVal indirizzoModbus As String, ByVal valore As Long?, ByVal descrizione As String, ByVal psw As Long)
        Me.IdDispositivo = Nothing
        Me.IndirizzoNodo = Nothing
        Me.ProtocolloModbus = Nothing
        Me.IndirizzoModbus = Nothing
        Me.Valore = Nothing
        Me.Descrizione = Nothing
        Me.IdDispositivo = idDispositivo
        Me.IndirizzoNodo = indirizzoNodo
        Me.ProtocolloModbus = protocolloModbus
        Me.IndirizzoModbus = indirizzoModbus
        Me.Valore = valore
        Me.Descrizione = descrizione
        ' CInt throws if the Long does not fit in an Integer.
        Me.Psw = CInt(psw)
    End Sub

End Class
