' Holds one thermal protection table: a header with an identifier, a sample count and 32 x-axis
' labels, followed by four identified and labelled rows of integer values. load parses the text
' layout that save writes: a header line, then for each row a line with id and label and a line of
' values, with a final ";" line. The *ToString properties build the fixed-width text that save
' writes. Buffer turns the four rows into a 512-byte image, passing each value through
' normalizeValue and then ModbusProtocol.Utility.fromUIToBytes.
Option Explicit On 

Imports System.IO
Imports ModbusProtocol
Imports Common

Public Class Protection
    Public Property TableId As String = String.Empty
    ''' <summary>
    ''' Starts at 32 but is replaced by the count read from the file header in load; the rows are
    ''' then sized to this value.
    ''' </summary>
    Public Property NumSamples As Integer = 32
    ''' <summary>
    ''' After load this always has 32 entries, even when NumSamples is smaller, because any missing
    ''' labels are extrapolated.
    ''' </summary>
    Public Property XLabels() As Integer()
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

    Public ReadOnly Property XLabelsToString() As String
        Get
            Dim strRet As String = String.Empty
            For Each In_Row In XLabels
                ' Each label is zero-padded to at least 4 digits and then space-padded to 8
                ' characters, so 50 becomes "0050" followed by four spaces.
                strRet &= In_Row.ToString.PadLeft(4, "0"c).PadRight(8, Space(1))
            Next
            Return strRet
        End Get
    End Property

    Public ReadOnly Property Row1ToString() As String
        Get
            Dim In_Width As Integer
            Dim strRet As String = String.Empty
            For Each In_Row In Row1
                ' Each value takes at least 6 digits plus 2 spaces. So 123 becomes "000123"
                ' followed by two spaces, while 1234567 keeps its 7 digits and gets two spaces,
                ' keeping the columns apart.
                In_Width = Math.Max(6, In_Row.ToString.Length)
                strRet &= In_Row.ToString.PadLeft(In_Width, "0"c).PadRight(In_Width + 2, Space(1))
            Next
            Return strRet
        End Get
    End Property

    Public ReadOnly Property Row2ToString() As String
        Get
            Dim In_Width As Integer
            Dim strRet As String = String.Empty
            For Each In_Row In Row2
                In_Width = Math.Max(6, In_Row.ToString.Length)
                strRet &= In_Row.ToString.PadLeft(In_Width, "0"c).PadRight(In_Width + 2, Space(1))
            Next
            Return strRet
        End Get
    End Property

    Public ReadOnly Property Row3ToString() As String
        Get
            Dim In_Width As Integer
            Dim strRet As String = String.Empty
            For Each In_Row In Row3
                In_Width = Math.Max(6, In_Row.ToString.Length)
                strRet &= In_Row.ToString.PadLeft(In_Width, "0"c).PadRight(In_Width + 2, Space(1))
            Next
            Return strRet
        End Get
    End Property

    Public ReadOnly Property Row4ToString() As String
        Get
            Dim In_Width As Integer
            Dim strRet As String = String.Empty
            For Each In_Row In Row4
                In_Width = Math.Max(6, In_Row.ToString.Length)
                strRet &= In_Row.ToString.PadLeft(In_Width, "0"c).PadRight(In_Width + 2, Space(1))
            Next
            Return strRet
        End Get
    End Property

    Public ReadOnly Property XLabelsListToString() As String
        Get
            Dim strRet As String = String.Empty
            For Each In_Row In XLabels
                ' Builds a comma list with no trailing separator; labels 50, 100 and 150 give
                ' "50,100,150".
                strRet += IIf(strRet <> String.Empty, ",", "") + In_Row.ToString
            Next
            Return strRet
        End Get
    End Property

    Public ReadOnly Property Buffer() As Byte()
        Get
            ' 512 bytes (indices 0 to 511). Every byte that is not written stays zero.
            Dim retBuffer(511) As Byte

            ' Byte 0 is left unused, and each value takes a 4-byte slot. Its first byte goes at
            ' offset and its second at offset+2, so offset+1 and offset+3 stay zero. With 32
            ' values, row 1 fills bytes 1 to 128.
            Dim offset As Integer = 1
            Dim btFrame() As Byte
            Try
                '0x0001: 32 words of thermal protection row 1, one INT16 for each value.
                '0x0081: 32 words of thermal protection row 2, one INT16 for each value.
                '0x0101: 32 words of thermal protection row 3, one INT16 for each value.
                '0x0181: 32 words of thermal protection row 4, one INT16 for each value.
                '
                '0x0001: 96 byte di protezione termica riga 1
                '0x0081: 96 byte di protezione termica riga 2
                '0x0101: 96 byte di protezione termica riga 3
                '0x0181: 96 byte di protezione termica riga 4

                '32 words
                For Each In_Row In Row1
                    ' Only the first two bytes returned by fromUIToBytes are placed in the buffer.
                    btFrame = ModbusProtocol.Utility.fromUIToBytes(normalizeValue(In_Row))
                    retBuffer(offset) = btFrame(0)
                    retBuffer(offset + 2) = btFrame(1)
                    '
                    offset += 4
                Next

                ' Each row block starts 128 bytes after the previous one (1, 129, 257, 385). With
                ' 32 values, row 4 ends exactly at byte 385 + 31*4 + 2 = 511.
                offset = 129
                For Each In_Row In Row2
                    btFrame = ModbusProtocol.Utility.fromUIToBytes(normalizeValue(In_Row))
                    retBuffer(offset) = btFrame(0)
                    retBuffer(offset + 2) = btFrame(1)
                    '
                    offset += 4
                Next

                offset = 257
                For Each In_Row In Row3
                    btFrame = ModbusProtocol.Utility.fromUIToBytes(normalizeValue(In_Row))
                    retBuffer(offset) = btFrame(0)
                    retBuffer(offset + 2) = btFrame(1)
                    '
                    offset += 4
                Next

                offset = 385
                For Each In_Row In Row4
                    btFrame = ModbusProtocol.Utility.fromUIToBytes(normalizeValue(In_Row))
                    retBuffer(offset) = btFrame(0)
                    retBuffer(offset + 2) = btFrame(1)
                    '
                    offset += 4
                Next
            Catch ex As Exception
                ' A row that is Nothing, or one with more than 32 values (which would index past
                ' 511), ends up here, and the caller receives Nothing instead of a partial buffer.
                retBuffer = Nothing
            End Try

            Return retBuffer
        End Get
    End Property

    Public Sub load(fileName As String)
        Dim arrStr() As String
        Dim strLine As String
        Dim reader As StreamReader = Nothing
        '
        Try
            '
            reader = New StreamReader(fileName)
            '
            strLine = reader.ReadLine      'intestazione
            ' save pads fields with runs of spaces, so each line is passed through
            ' replaceDoubleSpaces before being split on single spaces into tokens.
            strLine = Common.Utility.replaceDoubleSpaces(strLine)
            arrStr = strLine.Split(Space(1))
            '
            TableId = arrStr(0)
            ' Header tokens are the table id, the sample count, and then that many x-axis labels.
            NumSamples = Integer.Parse(arrStr(1))
            '
            ReDim XLabels(31)
            ' NumSamples must be at most 32 and the header must hold that many labels; otherwise
            ' indexing throws and load fails.
            For In_Count As Integer = 2 To 1 + NumSamples
                XLabels(In_Count - 2) = Integer.Parse(arrStr(In_Count))
            Next
            '
            ' se NumSamples < 31 allora proseguo a calcolare le ascisse
            For In_Index As Integer = NumSamples To 31
                ' Missing labels continue in steps of 50 from the last one read. For example,
                ' NumSamples 30 with a last label of 1500 gives 1550 and 1600. With NumSamples 32
                ' the loop runs from 32 to 31 and does nothing.
                XLabels(In_Index) = XLabels(In_Index - 1) + 50
            Next
            '
            strLine = reader.ReadLine      'riga-1
            strLine = Common.Utility.replaceDoubleSpaces(strLine)
            arrStr = strLine.Split(Space(1))
            '
            RowId1 = arrStr(0)
            RowLabel1 = arrStr(1)
            '
            ReDim Row1(NumSamples - 1)
            strLine = reader.ReadLine      'riga-1
            strLine = Common.Utility.replaceDoubleSpaces(strLine)
            arrStr = strLine.Split(Space(1))
            '
            For In_Index As Integer = 0 To NumSamples - 1
                ' The value line must contain at least NumSamples integer tokens. Extra tokens are
                ' ignored.
                Row1(In_Index) = Integer.Parse(arrStr(In_Index))
            Next
            '
            strLine = reader.ReadLine      'riga-2
            strLine = Common.Utility.replaceDoubleSpaces(strLine)
            arrStr = strLine.Split(Space(1))
            '
            RowId2 = arrStr(0)
            RowLabel2 = arrStr(1)
            '
            ReDim Row2(NumSamples - 1)
            strLine = reader.ReadLine      'riga-2
            strLine = Common.Utility.replaceDoubleSpaces(strLine)
            arrStr = strLine.Split(Space(1))
            '
            For In_Index As Integer = 0 To NumSamples - 1
                Row2(In_Index) = Integer.Parse(arrStr(In_Index))
            Next
            '
            strLine = reader.ReadLine      'riga-3
            strLine = Common.Utility.replaceDoubleSpaces(strLine)
            arrStr = strLine.Split(Space(1))
            '
            RowId3 = arrStr(0)
            RowLabel3 = arrStr(1)
            '
            ReDim Row3(NumSamples - 1)
            strLine = reader.ReadLine      'riga-3
            strLine = Common.Utility.replaceDoubleSpaces(strLine)
            arrStr = strLine.Split(Space(1))
            '
            For In_Index As Integer = 0 To NumSamples - 1
                Row3(In_Index) = Integer.Parse(arrStr(In_Index))
            Next
            '
            strLine = reader.ReadLine      'riga-4
            strLine = Common.Utility.replaceDoubleSpaces(strLine)
            arrStr = strLine.Split(Space(1))
            '
            RowId4 = arrStr(0)
            RowLabel4 = arrStr(1)
            '
            ReDim Row4(NumSamples - 1)
            strLine = reader.ReadLine      'riga-4
            strLine = Common.Utility.replaceDoubleSpaces(strLine)
            arrStr = strLine.Split(Space(1))
            '
            For In_Index As Integer = 0 To NumSamples - 1
                Row4(In_Index) = Integer.Parse(arrStr(In_Index))
            Next
            '
        Catch ex As Exception
            ' Errors reach the caller after the Finally block closes the file. Any properties
            ' already assigned before the failure keep their new values.
            Throw ex
        Finally
            If reader IsNot Nothing Then
                reader.Close()
                reader.Dispose()
            End If
            reader = Nothing
        End Try
    End Sub

    Public Function save(fileName As String) As Boolean
        Dim retVal As Boolean = True

        Dim writer As StreamWriter = Nothing
        '
        Try
            '
            writer = New StreamWriter(fileName, False, System.Text.Encoding.UTF8)
            ' The header pads the id to 13 characters and the count to 5, followed by the
            ' 8-character label columns, giving the space-separated layout that load expects.
            writer.WriteLine($"{TableId.PadRight(13, Space(1))} {NumSamples.ToString.PadRight(5, Space(1))}{XLabelsToString}")           'intestazione
            '
            writer.WriteLine($"{RowId1.PadRight(18, Space(1))} {RowLabel1}")           'riga-1
            writer.WriteLine(Row1ToString)
            '
            writer.WriteLine($"{RowId2.PadRight(18, Space(1))} {RowLabel2}")           'riga-2
            writer.WriteLine(Row2ToString)
            '
            writer.WriteLine($"{RowId3.PadRight(18, Space(1))} {RowLabel3}")           'riga-3
            writer.WriteLine(Row3ToString)
            '
            writer.WriteLine($"{RowId4.PadRight(18, Space(1))} {RowLabel4}")           'riga-4
            writer.WriteLine(Row4ToString)
            '
            writer.WriteLine(";")
            '
        Catch ex As Exception
            Throw ex
        Finally
            If writer IsNot Nothing Then
                writer.Close()
                writer.Dispose()
            End If
            writer = Nothing
        End Try

        ' The result is True whenever the method returns; a failure is reported by the rethrown
        ' exception instead.
        Return retVal
    End Function

    ''' <summary>
    ''' Converts a stored value to 40000 / n for the device buffer. The Double quotient is converted
    ''' to Long by rounding, so n = 300 gives 133.33, which becomes 133. A value of zero is passed
    ''' through as 0, which keeps the division from running at all.
    ''' </summary>
    Private Function normalizeValue(n As Integer) As Long
        Dim retVal As Long
        Try
            If n = 0 Then
                retVal = n
            Else
                retVal = 40000 / n
            End If
        Catch ex As Exception
            retVal = 0
        End Try
        Return retVal
    End Function

End Class
