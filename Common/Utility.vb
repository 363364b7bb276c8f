' Static helpers with no shared state: conversions of IPv4 addresses between dotted strings, byte
' arrays and 32-bit numbers, slicing and comparing parameter codes, small text-file and string
' utilities, millisecond timestamps counted from 1970, and decoding bit fields into
' Constants.PASSWORD_LEVEL. The Win32 imports come with LOWORD, MAKELCID and MAKELANGID, which
' split or pack the locale and language values those calls use. Several methods catch their own
' exceptions and return an empty string, zero, False or APPLICATION instead of throwing, so a
' caller cannot always tell failure from a genuine result.
Imports System.IO
Imports System.Runtime.InteropServices

Public Class Utility

#Region "CONST"

    Public Const LOCALE_IDEFAULTANSICODEPAGE As Integer = &H1004
    Public Const LOCALE_RETURN_NUMBER As Integer = &H20000000
    Public Const SORT_DEFAULT As Integer = 0

#End Region

#Region "DLL"
    ''' <summary>
    ''' With LOCALE_IDEFAULTANSICODEPAGE ORed with LOCALE_RETURN_NUMBER as lcType, the default ANSI
    ''' code page is written as a number into lpLCData rather than as text.
    ''' </summary>
    <DllImport("kernel32.dll", SetLastError:=True)>
    Public Shared Function GetLocaleInfo(ByVal locale As Int32, ByVal lcType As Int32, <Out()> ByRef lpLCData As UInt32, ByVal cchData As Int32) As Int32
    End Function

    ''' <summary>
    ''' The returned handle carries the language identifier in its low word, which LOWORD extracts.
    ''' </summary>
    <DllImport("user32.dll")>
    Public Shared Function GetKeyboardLayout(ByVal idThread As UInt32) As IntPtr
    End Function
#End Region

#Region "SUB/FUNCTION"

    ''' <summary>
    ''' Builds a "Namespace.Type.Method -" prefix from a MethodBase such as one from
    ''' MethodBase.GetCurrentMethod.
    ''' </summary>
    Public Shared Function whoIAm(ByVal mb As Reflection.MethodBase) As String
        Dim t As Type
        t = mb.DeclaringType
        Return t.FullName & "." & mb.Name & " -"
    End Function

    ''' <summary>
    ''' A 6-character code gives characters 1–2 ("A12345" gives "12"); any other length gives
    ''' characters 1–5, so a code shorter than 6 characters throws.
    ''' </summary>
    Public Shared Function getCurrentMenu(ByVal codiceParametro As String) As String
        If codiceParametro.Length = 6 Then
            Return codiceParametro.Substring(1, 2)
        Else
            Return codiceParametro.Substring(1, 5)
        End If
    End Function

    ''' <summary>
    ''' Expects at least four dot-separated parts of 0–255; extra parts are ignored, and fewer parts
    ''' or non-numeric text throw to the caller.
    ''' </summary>
    Public Shared Function fromIpAddressToBytes(ByVal ipAddress As String) As Byte()

        Dim ips() As String = ipAddress.Split("."c)
        Dim bytes(3) As Byte
        bytes(0) = Byte.Parse(ips(0))
        bytes(1) = Byte.Parse(ips(1))
        bytes(2) = Byte.Parse(ips(2))
        bytes(3) = Byte.Parse(ips(3))
        Return bytes

    End Function
    ''' <summary>
    ''' Converte un valore long in ipAddress
    ''' </summary>
    Public Shared Function fromLongToIp(ByVal value As Long) As String

        Dim ipAddress As String = String.Empty

        Try

            ipAddress = Convert.ToString(value, 2).PadLeft(32, "0"c)

            Dim a, b, c, d As Byte

            d = Convert.ToByte(ipAddress.Substring(0, 8), 2)
            c = Convert.ToByte(ipAddress.Substring(8, 8), 2)
            b = Convert.ToByte(ipAddress.Substring(16, 8), 2)
            a = Convert.ToByte(ipAddress.Substring(24, 8), 2)

            ipAddress = d.ToString & "." & c.ToString & "." & b.ToString & "." & a.ToString

        Catch ex As Exception

            ' An empty string is returned when conversion fails.
            ipAddress = String.Empty

        End Try

        Return ipAddress

    End Function

    ''' <summary>
    ''' Converte un ipAddress come stringa in un long
    ''' </summary>
    Public Shared Function fromIpToLong(ByVal value As String) As Long

        Dim ipAddress As String = String.Empty
        Dim toLong As Long = 0
        Dim parts() As String

        Try
            parts = value.Split("."c)

            For i As Integer = 0 To 3

                ipAddress += Convert.ToString(Byte.Parse(parts(i)), 2).PadLeft(8, "0"c)

            Next

            toLong = Convert.ToInt64(ipAddress, 2)

        Catch ex As Exception

            toLong = 0

        End Try

        Return toLong

    End Function

    ''' <summary>
    ''' True when the second code's last two characters are the number one above the first's, as
    ''' "...07" then "...08". An unparseable suffix counts as -1, so an unparseable first suffix
    ''' followed by "00" also gives True; a null or one-character code gives False.
    ''' </summary>
    Public Shared Function compareFollowingParameters(ByVal firstCodiceParametro As String, ByVal secondCodiceParametro As String) As Boolean
        Dim result As Boolean = False
        Dim firstNumFindNum, secondNumFindNum As Integer
        firstNumFindNum = 0
        secondNumFindNum = 0

        Try
            If Not Integer.TryParse(firstCodiceParametro.Substring(firstCodiceParametro.Length - 2), firstNumFindNum) Then
                firstNumFindNum = -1
            End If

            If Not Integer.TryParse(secondCodiceParametro.Substring(secondCodiceParametro.Length - 2), secondNumFindNum) Then
                secondNumFindNum = -1
            End If

            If (firstNumFindNum + 1) = secondNumFindNum Then
                result = True
            End If
        Catch ex As Exception
            result = False
        End Try
        Return result
    End Function
    Public Shared Function readTxtFile(ByVal fileName As String) As String
        Dim tmpString As String = String.Empty
        Try
            ' A missing file and a read error both give an empty string, the same as an empty
            ' file.
            If File.Exists(fileName) Then
                tmpString = File.ReadAllText(fileName)
            End If
        Catch ex As Exception
            tmpString = String.Empty
        End Try
        Return tmpString
    End Function

    Public Shared Sub saveTxtFile(ByVal fileName As String, ByVal text As String)
        Try
            ' Overwrites an existing file; a write error is passed on to the caller.
            File.WriteAllText(fileName, text)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Matches when the given name ends with a directory entry's name, so a full path finds its
    ''' file; the first match in GetFiles order wins. The directory is listed before the null check,
    ''' so a missing directory throws even for an empty name.
    ''' </summary>
    Public Shared Function GetFileByEndOfName(ByVal fileName As String, ByVal pathSearch As String) As String
        Dim dInfo As New DirectoryInfo(pathSearch)
        Dim arrFi() As FileInfo = dInfo.GetFiles()
        Dim tmpFile As String = String.Empty

        If String.IsNullOrEmpty(fileName) Then
            Return tmpFile
        End If

        For Each fInfo As FileInfo In arrFi
            If fileName.EndsWith(fInfo.Name) Then
                tmpFile = fInfo.FullName
                Exit For
            End If
        Next
        Return tmpFile
    End Function

    Public Shared Function replaceDoubleSpaces(ByVal text As String) As String
        Dim tmp As String = text
        Try

            ' Each pass halves runs of spaces, so the loop repeats until none remain: five spaces
            ' become 3, then 2, then 1. Tabs are left as they are.
            While tmp.Replace(Space(2), Space(1)) <> tmp
                tmp = tmp.Replace(Space(2), Space(1))
            End While

        Catch ex As Exception
            tmp = text
        End Try
        Return tmp
    End Function

    Public Shared Function getString(ByVal buffer() As Byte) As String
        Dim tmpString As String = ""

        For Each byt As Byte In buffer
            ' Chr maps each byte to one character through the current ANSI code page for values
            ' above 127.
            tmpString += Chr(byt)
        Next

        Return tmpString

    End Function

    Public Shared Function getPasswordLevel(ByVal value As Long) As Constants.PASSWORD_LEVEL
        Dim bitArray() As Char
        Dim passwordLevel As Constants.PASSWORD_LEVEL
        Dim deviceBit, deviceUserBit As Char

        passwordLevel = Constants.PASSWORD_LEVEL.APPLICATION

        Try

            ' Index 0 is the highest of the 16 digits, so indices 11 and 12 are bits 4 (16) and 3
            ' (8) only for values below 65536. Example: 24 sets both, giving
            ' DEVICE_USER_AND_ADVANCED; 16 alone gives DEVICE_ADVANCED; 8 alone gives DEVICE_USER;
            ' neither keeps APPLICATION.
            bitArray = Convert.ToString(value, 2).PadLeft(16, "0"c).ToCharArray()
            deviceUserBit = bitArray(11)
            deviceBit = bitArray(12)

            If deviceUserBit = "1" And deviceBit = "1" Then

                passwordLevel = Constants.PASSWORD_LEVEL.DEVICE_USER_AND_ADVANCED

            ElseIf deviceUserBit = "1" And deviceBit = "0" Then

                passwordLevel = Constants.PASSWORD_LEVEL.DEVICE_ADVANCED

            ElseIf deviceUserBit = "0" And deviceBit = "1" Then

                passwordLevel = Constants.PASSWORD_LEVEL.DEVICE_USER

            End If

        Catch ex As Exception
            passwordLevel = Constants.PASSWORD_LEVEL.APPLICATION
        End Try

        Return passwordLevel

    End Function

    Public Shared Function getMenuPasswordLevel(ByVal value As Long) As Constants.PASSWORD_LEVEL
        Dim bitArray() As Char
        Dim passwordLevel As Constants.PASSWORD_LEVEL
        Dim deviceBit, deviceUserBit, applicationBit As Char

        passwordLevel = Constants.PASSWORD_LEVEL.APPLICATION

        Try

            ' Indices 13–15 are bits 2, 1 and 0 (4, 2, 1). Exactly one set bit maps 4 to
            ' DEVICE_ADVANCED, 2 to DEVICE_USER and 1 to APPLICATION; none gives NO_PASSWORD, and
            ' two or more set bits keep APPLICATION.
            bitArray = Convert.ToString(value, 2).PadLeft(16, "0"c).ToCharArray()
            deviceUserBit = bitArray(13)
            applicationBit = bitArray(14)
            deviceBit = bitArray(15)

            If deviceUserBit = "1" And applicationBit = "0" And deviceBit = "0" Then

                passwordLevel = Constants.PASSWORD_LEVEL.DEVICE_ADVANCED

            ElseIf deviceUserBit = "0" And applicationBit = "1" And deviceBit = "0" Then

                passwordLevel = Constants.PASSWORD_LEVEL.DEVICE_USER

            ElseIf deviceUserBit = "0" And applicationBit = "0" And deviceBit = "1" Then

                passwordLevel = Constants.PASSWORD_LEVEL.APPLICATION

            ElseIf deviceUserBit = "0" And applicationBit = "0" And deviceBit = "0" Then

                passwordLevel = Constants.PASSWORD_LEVEL.NO_PASSWORD

            End If

        Catch ex As Exception
            passwordLevel = Constants.PASSWORD_LEVEL.APPLICATION
        End Try

        Return passwordLevel

    End Function

    ''' <summary>
    ''' Null and empty count as equal; otherwise the comparison is ordinal and case-sensitive.
    ''' </summary>
    Public Shared Function StringAreEqual(ByVal a As String, ByVal b As String) As Boolean
        If String.IsNullOrEmpty(a) Then
            Return String.IsNullOrEmpty(b)
        End If

        Return String.Equals(a, b)
    End Function


    Public Shared Function getMsFrom1970() As Double

        Dim startDate As DateTime
        Dim endDate As DateTime

        ' DateTime.Now is local time, so the count follows the local clock rather than UTC.
        endDate = DateTime.Now
        startDate = New DateTime(1970, 1, 1)

        Return (endDate - startDate).TotalMilliseconds

    End Function

    Public Shared Function getMsFrom1970(ByVal dt As DateTime) As Double

        Dim startDate As DateTime
        Dim endDate As DateTime

        endDate = dt
        startDate = New DateTime(1970, 1, 1)

        Return (endDate - startDate).TotalMilliseconds

    End Function

    Public Shared Function LOWORD(ByVal val As IntPtr) As Integer
        ' Keeps the low 16 bits of the handle, the language identifier for a keyboard layout.
        Return CInt(val.ToInt64) And &HFFFF
    End Function

    Public Shared Function MAKELCID(ByVal languageID As Integer, ByVal sortID As Integer) As Integer
        ' Language in the low 16 bits, sort ID in bits 16–19; with SORT_DEFAULT the result equals
        ' the language ID.
        Return (languageID And &HFFFF) Or ((sortID And &HF) << 16)
    End Function

    Public Shared Function MAKELANGID(ByVal primaryLang As Integer, ByVal subLang As Integer) As Integer
        ' The sublanguage sits 10 bits above the primary language: primary &H10 with sublanguage 1
        ' gives &H410.
        Return (CUShort(subLang) << 10) Or CUShort(primaryLang)
    End Function

#End Region

End Class
