Option Explicit On

''' <summary>
''' One analog sensor table of a .sns file (see Sensors): a header with the abscissa range and
''' four rows of NumSamples + 1 resistance values, each row with an id and a label. The device
''' layout is given by Buffer (values) and LabelsBuffer (row labels), read back by
''' BaseViewModel.manageSensRead.
''' </summary>
Public Class Sensor
    Public Enum PRESS_UM
        BAR
        PSI
    End Enum

    Public Enum TEMP_UM
        CELSIUS
        FAHRENHEIT
    End Enum

    ' Rows of the device table: 4 rows of 32 values, 4 bytes each (512 bytes); labels of 16
    ' characters, one per register (128 bytes).
    Private Const ROW_POINTS As Integer = 32
    Private Const LABEL_CHARS As Integer = 16

    Public Property TableId As String = String.Empty
    Public Property XLabel As String = String.Empty
    Public Property XLabelExt As String = String.Empty
    Public Property XMin As Integer
    Public Property XMax As Integer
    Public Property NumSamples As Integer
    Public Property ToIgnore1 As String = String.Empty
    Public Property ToIgnore2 As String = String.Empty
    Public Property ToIgnore3 As String = String.Empty
    Public Property TabLabel_EN As String = String.Empty
    Public Property TabLabel_IT As String = String.Empty
    Public Property TabLabel_FR As String = String.Empty
    Public Property TabLabel_PT As String = String.Empty
    Public Property TabLabel_ES As String = String.Empty
    Public Property TabLabel_User_Culture As String = String.Empty
    Public Property XValues() As Double()
    Public Property XaxisGraphLabel As String = String.Empty
    Public Property YaxisGraphLabel As String = String.Empty
    Public Property RowId1 As String = String.Empty
    Public Property RowId2 As String = String.Empty
    Public Property RowId3 As String = String.Empty
    Public Property RowId4 As String = String.Empty
    Public Property RowLabel1 As String = String.Empty
    Public Property RowLabel2 As String = String.Empty
    Public Property RowLabel3 As String = String.Empty
    Public Property RowLabel4 As String = String.Empty
    Public Property Row1() As Integer()
    Public Property Row2() As Integer()
    Public Property Row3() As Integer()
    Public Property Row4() As Integer()
    Public Property Row1Deleted As Boolean
    Public Property Row2Deleted As Boolean
    Public Property Row3Deleted As Boolean
    Public Property Row4Deleted As Boolean
    ' A value is two bytes on the device, so interpolation clamps to 65535 ohm.
    Public Property MaxSensorOhm As Integer = UShort.MaxValue
    ' The file holds bar and Celsius.
    Public Property PressureUm As PRESS_UM = PRESS_UM.BAR
    Public Property TemperatureUm As TEMP_UM = TEMP_UM.CELSIUS

    ''' <summary>The first row, indexed as sensor(i).</summary>
    Default Public Property Item(index As Integer) As Integer
        Get
            Return Row1(index)
        End Get
        Set(value As Integer)
            Row1(index) = value
        End Set
    End Property

    Public ReadOnly Property IsPressureBAR As Boolean
        Get
            Return PressureUm = PRESS_UM.BAR
        End Get
    End Property

    Public ReadOnly Property IsTemperatureCelsius As Boolean
        Get
            Return TemperatureUm = TEMP_UM.CELSIUS
        End Get
    End Property

    Public ReadOnly Property Row1ToString() As String
        Get
            Return rowToString(Row1)
        End Get
    End Property

    Public ReadOnly Property Row2ToString() As String
        Get
            Return rowToString(Row2)
        End Get
    End Property

    Public ReadOnly Property Row3ToString() As String
        Get
            Return rowToString(Row3)
        End Get
    End Property

    Public ReadOnly Property Row4ToString() As String
        Get
            Return rowToString(Row4)
        End Get
    End Property

    ''' <summary>
    ''' 512 bytes, rows at bytes 1, 129, 257 and 385; each value takes 4 bytes with its high byte at
    ''' offset and its low byte at offset + 2. Values past the 32nd of a row are not sent.
    ''' </summary>
    Public ReadOnly Property Buffer() As Byte()
        Get
            Dim retBuffer(ROW_POINTS * 4 * 4 - 1) As Byte
            Dim rows()() As Integer = {Row1, Row2, Row3, Row4}
            Dim btFrame() As Byte
            For r As Integer = 0 To 3
                For i As Integer = 0 To Math.Min(rows(r).Length, ROW_POINTS) - 1
                    btFrame = ModbusProtocol.Utility.fromUIToBytes(rows(r)(i))
                    retBuffer(r * ROW_POINTS * 4 + i * 4 + 1) = btFrame(0)
                    retBuffer(r * ROW_POINTS * 4 + i * 4 + 3) = btFrame(1)
                Next
            Next
            Return retBuffer
        End Get
    End Property

    ''' <summary>
    ''' The four row labels, 16 characters each, one character per register in its low byte (odd
    ''' byte); shorter labels are padded with zeros.
    ''' </summary>
    Public ReadOnly Property LabelsBuffer() As Byte()
        Get
            Dim retBuffer(LABEL_CHARS * 2 * 4 - 1) As Byte
            Dim labels() As String = {RowLabel1, RowLabel2, RowLabel3, RowLabel4}
            For r As Integer = 0 To 3
                For i As Integer = 0 To Math.Min(If(labels(r), "").Length, LABEL_CHARS) - 1
                    retBuffer(r * LABEL_CHARS * 2 + i * 2 + 1) = CByte(Asc(labels(r)(i)) And &HFF)
                Next
            Next
            Return retBuffer
        End Get
    End Property

    ' Values separated by spaces, each in a column of 8 characters, as Sensors.load reads them.
    Private Shared Function rowToString(row() As Integer) As String
        Dim strRet As String = String.Empty
        For Each In_Row In row
            strRet &= In_Row.ToString.PadRight(8, Space(1))
        Next
        Return strRet
    End Function

End Class
