' Converts values to and from the big-endian byte sequences of Modbus-style 16-bit registers, in
' both directions. Encoders such as the from...ToBytes functions, fromStringToBytes and
' getParameterCode build register payloads. Decoders take a buffer, a start index and a byte
' length, and read one of three forms: raw binary, only the second byte of each register pair
' (convertToLongModem, convertToStringModem, fromS1990ToDateWaveForm), or ASCII hex digits. The
' ASCII paths map bytes to characters through getChr and getAsc, which use code page 1252. No
' state is shared except the logger used by applyMask. Most encoders catch failures and return
' Nothing, while most decoders let exceptions reach the caller.
Imports System.Text
Imports System.Reflection
Imports System.Globalization
Imports Common.Utility
Imports log4net

Public Class Utility

    ''' <summary>
    ''' Written to only by applyMask, which logs the value before and after masking.
    ''' </summary>
    Private Shared _log As ILog = log4net.LogManager.GetLogger((System.Reflection.MethodBase.GetCurrentMethod().DeclaringType))

    ''' <summary>
    ''' Writes the low 16 bits high byte first, so 4660 (0x1234) gives {0x12, 0x34}. If value
    ''' &gt;&gt; 8 does not fit in a byte, as for values above 65535 or below zero, the Byte
    ''' conversion overflows and the catch returns Nothing.
    ''' </summary>
    Public Shared Function fromUIToBytes(ByVal value As Long) As Byte()
        Try
            Dim buffer() As Byte = {CType((value >> 8), Byte), CType((value And &HFF), Byte)}
            Return buffer
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Four bytes, high first, so 0x01020304 gives {1, 2, 3, 4}. The top byte comes from a plain
    ''' shift, so a value of 2^32 or more, or a negative one, overflows it and the result is
    ''' Nothing.
    ''' </summary>
    Public Shared Function fromULToBytes(ByVal value As Long) As Byte()
        Try
            Dim buffer() As Byte = {CType((value >> 24), Byte), CType((value And &HFF0000) >> 16, Byte), CType((value And &HFF00) >> 8, Byte), CType((value And &HFF), Byte)}
            Return buffer
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' BitConverter gives all eight bytes of the Long in host order. Taking b(1) then b(0) yields
    ''' the low two bytes high first on a little-endian host, so -2 (FE FF FF ...) gives {0xFF,
    ''' 0xFE}. Bits above 16 are dropped without error.
    ''' </summary>
    Public Shared Function fromSIToBytes(ByVal value As Long) As Byte()
        Dim buffer(1) As Byte
        Try
            Dim b() As Byte = BitConverter.GetBytes(value)
            buffer = {b(1), b(0)}
            Return buffer
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same approach with four bytes, so -2 gives {0xFF, 0xFF, 0xFF, 0xFE} and bits above 32 are
    ''' dropped.
    ''' </summary>
    Public Shared Function fromSLToBytes(ByVal value As Long) As Byte()
        Dim buffer(3) As Byte
        Try
            Dim b() As Byte = BitConverter.GetBytes(value)
            buffer = {b(3), b(2), b(1), b(0)}
            Return buffer
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Padding only lengthens, so a string longer than len yields more than len bytes. A null value
    ''' throws inside the Try and returns Nothing.
    ''' </summary>
    Public Shared Function fromStringToBytes(ByVal value As String, ByVal len As Short) As Byte()
        Dim buffer() As Byte = Nothing
        Try
            'allineo la stringa alla lunghezza del registro e recupero il codice ascii 
            ' a partire dal carattere piu significativo
            value = value.PadRight(len, " ")
            ReDim buffer(value.Length - 1)
            For index As Integer = 0 To value.Length - 1
                buffer(index) = getAsc(value(index))
            Next

            Return buffer
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Widens each byte into a register whose high byte is zero, so {0x41, 0x42} becomes {0, 0x41,
    ''' 0, 0x42}. The output is twice the input length, and an empty input gives an empty array.
    ''' </summary>
    Public Shared Function getLSBArray(ByVal buffer As Byte()) As Byte()
        Dim lsbArray(buffer.Count * 2 - 1) As Byte
        Dim j As Integer = 0
        Dim i As Integer = 0

        Do While i < lsbArray.Count
            lsbArray(i) = 0
            i = i + 1
            lsbArray(i) = buffer(j)
            i = i + 1
            j = j + 1
        Loop

        Return lsbArray
    End Function

    ''' <summary>
    ''' Walks backwards from the last byte with rising powers of 256, reading an unsigned big-endian
    ''' number, so {0x01, 0x02} gives 258. The terms are computed through Math.Pow as Double.
    ''' </summary>
    Public Shared Function convertToULong(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As ULong
        Dim value As ULong = 0
        Dim power As Short = 0

        For index As Integer = startIndex + len - 1 To startIndex Step -1
            value += buffer(index) * Math.Pow(256, power)
            power += 1
        Next

        Return value
    End Function

    ''' <summary>
    ''' Right-aligns the len bytes in an 8-byte big-endian buffer whose high bytes stay zero, then
    ''' reverses it on little-endian hosts for BitConverter. There is no sign extension, so {0xFF,
    ''' 0xFE} with len 2 gives 65534, not -2. A len above 8 makes the copy throw.
    ''' </summary>
    Public Shared Function convertToLong(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As Long
        Dim b(7) As Byte
        Array.ConstrainedCopy(buffer, startIndex, b, 8 - len, len)
        If BitConverter.IsLittleEndian Then
            Array.Reverse(b)
        End If
        Return BitConverter.ToInt64(b, 0)

    End Function

    ''' <summary>
    ''' Keeps only the second byte of each pair, walking back from startIndex + len - 1 and filling
    ''' b from index 7 downward. Registers {00 12, 00 34} with len 4 give 0x1234. More than eight
    ''' pairs drives j below zero and throws.
    ''' </summary>
    Public Shared Function convertToLongModem(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As Long
        Dim b(7) As Byte
        Dim j As Integer = 7
        For index As Integer = startIndex + len - 1 To startIndex Step -2
            b(j) = buffer(index)
            j = j - 1
        Next
        If BitConverter.IsLittleEndian Then
            Array.Reverse(b)
        End If
        Return BitConverter.ToInt64(b, 0)

    End Function

    ''' <summary>
    ''' Same big-endian accumulation as convertToULong, but into an Integer, with each byte first
    ''' passed through Integer.Parse.
    ''' </summary>
    Public Shared Function convertToInteger(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As Integer
        Dim value As Integer = 0
        Dim power As Short = 0

        For index As Integer = startIndex + len - 1 To startIndex Step -1
            value += Integer.Parse(buffer(index)) * Math.Pow(256, power)
            power += 1
        Next

        Return value
    End Function

    ''' <summary>
    ''' The bytes are ASCII hex digits, not binary. Each is turned into a character by getChr and
    ''' the text is parsed in base 16, so the bytes of "1A" give 26. A non-hex character makes
    ''' Convert.ToInt64 throw.
    ''' </summary>
    Public Shared Function convertAsciiToLong(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As Long
        Dim str As String = ""
        For index As Integer = startIndex To startIndex + len - 1
            str += getChr(buffer(index))
        Next
        Return Convert.ToInt64(str, 16)
    End Function

    ''' <summary>
    ''' Reads len * 2 bytes, so len counts pairs of hex characters.
    ''' </summary>
    Public Shared Function convertAsciiToLongModem(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As Long
        Dim str As String = ""
        For index As Integer = startIndex To startIndex + len * 2 - 1
            str += getChr(buffer(index))
        Next
        Return Convert.ToInt64(str, 16)
    End Function

    ''' <summary>
    ''' Int32 form of convertAsciiToLong; more than eight hex digits overflow it.
    ''' </summary>
    Public Shared Function convertAsciiToInteger(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As Integer
        Dim str As String = ""
        For index As Integer = startIndex To startIndex + len - 1
            str += getChr(buffer(index))
        Next
        Return Convert.ToInt32(str, 16)
    End Function

    ''' <summary>
    ''' Each byte becomes the Unicode character with the same code, unlike getChr's code page 1252,
    ''' so the two mappings differ for bytes 0x80 to 0x9F.
    ''' </summary>
    Public Shared Function convertToString(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As String
        Dim str As String = String.Empty
        For index As Integer = startIndex To startIndex + len - 1
            str += Convert.ToChar(buffer(index))
        Next
        Return str
    End Function

    ''' <summary>
    ''' Starts at startIndex + 1 and steps by 2, reading the second byte of each pair, so {00 41, 00
    ''' 42} with len 4 gives "AB".
    ''' </summary>
    Public Shared Function convertToStringModem(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As String
        Dim str As String = String.Empty
        For index As Integer = startIndex + 1 To startIndex + len - 1 Step 2
            str += Convert.ToChar(buffer(index))
        Next
        Return str
    End Function

    ''' <summary>
    ''' The range is set by the buffer: from startIndex to four bytes before its end. Those bytes
    ''' are hex digits taken two at a time as character codes, so "4142" gives "AB". An odd digit
    ''' count makes the index + 1 read go out of range.
    ''' </summary>
    Public Shared Function convertAsciiToString(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As String
        Dim str As String = String.Empty
        Dim chrStr As String = String.Empty
        For index As Integer = startIndex To buffer.Length - 1 - 4
            chrStr += getChr(buffer(index))
        Next
        Dim strCharArray() As Char = chrStr.ToCharArray()
        For index As Integer = 0 To chrStr.Length - 1 Step 2
            'convert hex value to ascii with the second happned character on the left
            str += getChr(Convert.ToInt32(strCharArray(index).ToString() + strCharArray(index + 1).ToString(), 16))
        Next
        Return str
    End Function

    ''' <summary>
    ''' Uses four hex digits per character, so "00410042" gives "AB". The parsed value goes to
    ''' getChr, which takes a Byte, so a group above 00FF cannot convert.
    ''' </summary>
    Public Shared Function convertAsciiToStringModem(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As String
        Dim str As String = String.Empty
        Dim chrStr As String = String.Empty
        For index As Integer = startIndex To buffer.Length - 1 - 4
            chrStr += getChr(buffer(index))
        Next
        Dim strCharArray() As Char = chrStr.ToCharArray()
        For index As Integer = 0 To chrStr.Length - 1 Step 4
            'convert hex value to ascii with the second happned character on the left
            str += getChr(Convert.ToInt32((strCharArray(index).ToString() + strCharArray(index + 1).ToString() + strCharArray(index + 2).ToString() + strCharArray(index + 3).ToString()), 16))
        Next
        Return str
    End Function

    ''' <summary>
    ''' Parses pairs of ASCII hex digits into bytes, so the bytes of "0A1F" give {0x0A, 0x1F}. A
    ''' non-hex pair or an index past the buffer makes the result Nothing.
    ''' </summary>
    Public Shared Function convertAsciiToBuffer(ByVal buffer() As Byte, ByVal startIndex As Integer, ByVal len As Integer) As Byte()
        Dim numBytes() As Byte = New Byte((len / 2) - 1) {}
        Try
            Dim index As Integer = 0
            For i As Integer = startIndex To startIndex + len - 1 Step 2
                numBytes(index) = Byte.Parse(getChr(buffer(i)) + getChr(buffer(i + 1)), System.Globalization.NumberStyles.HexNumber)
                index += 1
            Next
        Catch ex As Exception
            numBytes = Nothing
        End Try
        Return numBytes
    End Function

    ''' <summary>
    ''' Reads len bytes as a big-endian count of seconds after the 1990 epoch, so {0, 0, 0x0E, 0x10}
    ''' is 3600 and gives 01:00:00 on the epoch day.
    ''' </summary>
    Public Shared Function fromS1990ToDate(ByVal buffer() As Byte, ByVal startIndex As Integer, ByVal len As Integer) As DateTime
        Dim dt As DateTime = New DateTime(1990, 1, 1, 0, 0, 0)
        Dim secs As Double = 0
        Dim pow As Integer = len - 1
        For index As Integer = startIndex To startIndex + len - 1
            secs += buffer(index) * Math.Pow(256, pow)
            pow = pow - 1
        Next

        dt = dt.AddSeconds(secs)
        Return dt
    End Function

    Public Shared Function fromS1990ToDateWaveForm(ByVal buffer() As Byte, ByVal startIndex As Integer, ByVal len As Integer) As DateTime
        Dim dt As DateTime = New DateTime(1990, 1, 1, 0, 0, 0)
        Dim secs As Double = 0
        'change byte because waveforms are retrieved in little endians format even if the slave is modicon
        Dim numBytes() As Byte = New Byte(((buffer.Length / 2) - 1)) {}
        Dim j As Integer = 0
        ' Collects the second byte of each pair, then reads the first four collected bytes
        ' big-endian. So 00 00 00 00 00 0E 00 10 gives 0x00000E10, which is 3600 seconds. A buffer
        ' shorter than eight bytes leaves numBytes too short and convertToLong throws.
        For index As Integer = startIndex + 1 To startIndex + len - 1 Step 2
            numBytes(j) = buffer(index)
            j = j + 1
        Next
        secs = convertToLong(0, numBytes, 4)
        dt = dt.AddSeconds(secs)
        Return dt
    End Function

    Public Shared Function convertToDate(ByVal startIndex As Integer, ByVal buffer() As Byte, ByVal len As Integer) As DateTime
        Dim dt As DateTime = New DateTime(1990, 1, 1, 0, 0, 0)
        Dim str As StringBuilder = New StringBuilder()
        Dim value As String = String.Empty
        'dal buffer ricevuto dal server la data è rappresentata in formato esadecimale e bisogna convertire 
        'per ogni coppia di byte in decimale
        For i As Integer = startIndex To startIndex + len - 2 Step 2
            ' Each pair is read big-endian and written in decimal, the first padded to four digits
            ' and the rest to two, so six pairs build the yyyyMMddHHmmss text. A pair 00 0C, for
            ' example, adds "12".
            value = UInteger.Parse(Convert.ToString(buffer(i), 16).PadLeft(2, "0").ToUpper() + Convert.ToString(buffer(i + 1), 16).PadLeft(2, "0").ToUpper(), Globalization.NumberStyles.HexNumber).ToString()
            If (i = startIndex) Then
                str.Append(value.PadLeft(4, "0"))
            Else
                str.Append(value.PadLeft(2, "0"))
            End If
        Next
        ' When parsing fails, TryParseExact sets dt to DateTime.MinValue, so the 1990 start value
        ' is never returned.
        DateTime.TryParseExact(str.ToString(), "yyyyMMddHHmmss", CultureInfo.InvariantCulture, DateTimeStyles.None, dt)
        Return dt
    End Function

    ''' <summary>
    ''' Components outside a valid calendar range make the DateTime constructor throw.
    ''' </summary>
    Public Shared Function convertBufferToDate(ByVal year As Integer, ByVal month As Integer, ByVal day As UInteger, ByVal hour As UInteger, ByVal min As UInteger, ByVal sec As UInteger) As DateTime
        Return New DateTime(year, month, day, hour, min, sec)
    End Function

    ''' <summary>
    ''' "STROFF" moves each code down by 32, so 'A' (65) becomes 33; any other tp returns the code
    ''' page 1252 value unchanged.
    ''' </summary>
    Public Shared Function getAsciiCode(ByVal tp As String, ByVal c As Char) As Integer
        If tp = "STROFF" Then
            Return getAsc(c) - 32
        Else
            Return getAsc(c)
        End If
    End Function

    ''' <summary>
    ''' Hex dump with a trailing space, so "AB" gives "41 42 "; a null message returns Nothing.
    ''' </summary>
    Public Shared Function DataStringToString(ByVal message As String) As String
        Dim outputString As New StringBuilder
        Try
            Dim chars() As Char = message.ToCharArray
            For Each x As Char In chars
                outputString.Append(Hex(getAsc(x)).PadLeft(2, "0"))
                outputString.Append(" ")
            Next
        Catch ex As Exception
            Return Nothing
        End Try
        Return outputString.ToString
    End Function

    ''' <summary>
    ''' Same dump for raw bytes, so {0x0A, 0xFF} gives "0A FF "; a null buffer returns Nothing.
    ''' </summary>
    Public Shared Function DataBufferToString(ByVal buffer() As Byte) As String
        Dim outputString As New StringBuilder
        Try
            For Each x As Byte In buffer
                outputString.Append(Convert.ToString(x, 16).PadLeft(2, "0").ToUpper())
                outputString.Append(" ")
            Next
        Catch ex As Exception
            Return Nothing
        End Try
        Return outputString.ToString
    End Function

    ''' <summary>
    ''' Subtracts a zone-less 1970 date from the local clock, so the result counts local-time
    ''' milliseconds, not UTC.
    ''' </summary>
    Public Shared Function getMsFrom1970() As Double
        'Li converte in millisecondi
        Return (Date.Now - New Date(1970, 1, 1)).TotalMilliseconds
    End Function

    Public Shared Function getMsFrom1970(ByVal dt As DateTime) As Double
        'Li converte in millisecondi
        Return (dt - New Date(1970, 1, 1)).TotalMilliseconds
    End Function

    ''' <summary>
    ''' Floors to whole seconds since 1990, so 90.5 s gives 90.
    ''' </summary>
    Public Shared Function getSFrom1990(ByVal dt As DateTime) As Long
        Return Int64.Parse(Math.Floor((dt - New Date(1990, 1, 1)).TotalMilliseconds / 1000))
    End Function

    ''' <summary>
    ''' Bits count from 0 at the least significant end. The field from maskBegin down to maskEnd is
    ''' returned shifted to bit 0, so value 0xF0 with maskBegin 7 and maskEnd 4 slices "1111" and
    ''' returns 15.
    ''' </summary>
    Public Shared Function applyMask(ByVal value As Long, ByVal maskBegin As Short, ByVal maskEnd As Short) As Long
        Dim s As String = Convert.ToString(value, 2).PadLeft(64, "0")
        _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) + String.Format("Decimal {0}, Bynary {1}", value.ToString(), s))
        ' Reduces to maskBegin - maskEnd + 1; a maskEnd above maskBegin gives a length below one.
        Dim len As Integer = (63 - maskEnd) + 1 - (63 - maskBegin)
        s = s.Substring(63 - maskBegin, len)
        Dim l = Convert.ToInt64(s, 2)
        _log.Info(Common.Utility.whoIAm(System.Reflection.MethodBase.GetCurrentMethod()) + String.Format("With mask: Decimal {0}, Binary {1}", l.ToString(), s))
        Return l
    End Function

    ''' <summary>
    ''' Round-trips every character through getAsciiCode and getChr, so with "STROFF" each character
    ''' moves 32 code points down.
    ''' </summary>
    Public Shared Function getAsciiString(ByVal tp As String, ByVal str As String) As String
        Dim newStr As String = String.Empty
        Dim chars() As Char = str.ToCharArray()
        For index As Integer = 0 To chars.Length - 1 Step 1
            newStr += getChr(getAsciiCode(tp, chars(index)))
        Next
        Return newStr
    End Function

    ''' <summary>
    ''' Each dotted field of "Pn.I.d" or "Pn.d" fills one register with a zero high byte. So
    ''' "P3.2.5" gives {0,3,0,2,0,5}, "P3.5" gives {0,3,0,0,0,5}, and toWrite appends one more zero
    ''' register.
    ''' </summary>
    Public Shared Function getParameterCode(ByVal parameterCode As String, ByVal toWrite As Boolean) As Byte()
        Dim buffer() As Byte = Nothing
        Dim partialString() As String = Nothing
        Try
            If (toWrite = True) Then
                ReDim buffer(7)
            Else
                ReDim buffer(5)
            End If
            partialString = parameterCode.Split(".")
            ' Pn.I.d 
            buffer(0) = 0
            buffer(1) = Byte.Parse(partialString(0).Replace("P", ""))
            If (partialString.Length = 2) Then
                buffer(2) = 0
                buffer(3) = 0
                buffer(4) = 0
                buffer(5) = Byte.Parse(partialString(1))
            Else
                buffer(2) = 0
                buffer(3) = Byte.Parse(partialString(1))
                buffer(4) = 0
                buffer(5) = Byte.Parse(partialString(2))
            End If
            If (toWrite = True) Then
                buffer(6) = 0
                buffer(7) = 0
            End If
        Catch ex As Exception
        End Try

        ' Parse failures are swallowed after the array is allocated, so "P300.1" returns the array
        ' still all zeros instead of Nothing.
        Return buffer
    End Function

    ''' <summary>
    ''' Number of registers per value format; an unrecognised format returns 0.
    ''' </summary>
    Public Shared Function getParameterLength(ByVal format As String, ByVal len As Short) As Integer
        Dim length As Integer = 0
        If format = "STR" Or format = "STROFF" Then
            ' Two characters per register, rounding up, so len 5 gives 3 and
            ' len 7 gives 4.
            length = (len + 1) \ 2
        ElseIf format = "UI" Then
            length = 1
        ElseIf format = "UL" Then
            length = 2
        ElseIf format = "SI" Then
            length = 1
        ElseIf format = "SL" Then
            length = 2
        ElseIf format = "IP" Then
            length = 2
        End If
        Return length
    End Function

    ''' <summary>
    ''' With a mask, len is divided by 8 and kept as Decimal, so 12 gives 1.5; without one, len is
    ''' returned as is.
    ''' </summary>
    Public Shared Function getComplexMeasureRegistersLength(ByVal len As Short, ByVal mask As String) As Decimal
        Dim length As Decimal = 0
        If (String.IsNullOrEmpty(mask)) Then
            length = len
        Else
            length = len / 8
        End If
        Return length
    End Function
    ''' <summary>
    ''' Maps one byte to a one-character string through code page 1252; if the call throws, the
    ''' empty string is returned.
    ''' </summary>
    Public Shared Function getChr(ByVal b As Byte) As String
        Dim str As String = String.Empty
        Try
            str = Encoding.GetEncoding(1252).GetChars(New Byte() {b})(0)
        Catch ex As Exception
        End Try
        Return str
    End Function

    ''' <summary>
    ''' Inverse of getChr. If the call throws, the function ends without a Return and so yields 0,
    ''' the Byte default.
    ''' </summary>
    Public Shared Function getAsc(ByVal c As Char) As Byte
        Try
            Return Encoding.GetEncoding(1252).GetBytes(New Char() {c})(0)
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Joins getChr of every byte, so each byte maps through code page 1252.
    ''' </summary>
    Private Shared Function getString(buffer As Byte()) As String
        Dim str As String = ""
        For Each b As Byte In buffer
            str += getChr(b)
        Next
        Return str
    End Function

End Class
