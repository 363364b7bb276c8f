' Keeps eight short text rows and moves them between four forms: the single row properties, one
' newline-joined string, a text file with one row per line, and a fixed 320-byte array. The
' AllRows setter wraps its input at 20 characters per row, and load cuts each line to 20
' characters, which is the width Buffer expects. Text set directly through Row1 to Row8 is not
' cut, so Buffer then returns Nothing for a row longer than 20. save writes what load reads,
' although load also trims each row.
Option Explicit On

Public Class InfoPage

#Region "Private data"
    ''' <summary>
    ''' The fields start empty, so the getters, AllRows and Buffer see a string rather than Nothing
    ''' until a row is assigned.
    ''' </summary>
    Private _row1 As String = String.Empty
    Private _row2 As String = String.Empty
    Private _row3 As String = String.Empty
    Private _row4 As String = String.Empty
    Private _row5 As String = String.Empty
    Private _row6 As String = String.Empty
    Private _row7 As String = String.Empty
    Private _row8 As String = String.Empty
#End Region

#Region "Const"

#End Region

#Region "Public properties"
    Public Property Row1() As String
        Get
            Return _row1
        End Get
        Set(ByVal value As String)
            _row1 = value
        End Set
    End Property

    Public Property Row2() As String
        Get
            Return _row2
        End Get
        Set(ByVal value As String)
            _row2 = value
        End Set
    End Property

    Public Property Row3() As String
        Get
            Return _row3
        End Get
        Set(ByVal value As String)
            _row3 = value
        End Set
    End Property

    Public Property Row4() As String
        Get
            Return _row4
        End Get
        Set(ByVal value As String)
            _row4 = value
        End Set
    End Property

    Public Property Row5() As String
        Get
            Return _row5
        End Get
        Set(ByVal value As String)
            _row5 = value
        End Set
    End Property

    Public Property Row6() As String
        Get
            Return _row6
        End Get
        Set(ByVal value As String)
            _row6 = value
        End Set
    End Property

    Public Property Row7() As String
        Get
            Return _row7
        End Get
        Set(ByVal value As String)
            _row7 = value
        End Set
    End Property

    Public Property Row8() As String
        Get
            Return _row8
        End Get
        Set(ByVal value As String)
            _row8 = value
        End Set
    End Property

    ''' <summary>
    ''' The getter always joins all eight rows, so it yields seven line breaks even when every row
    ''' is empty.
    ''' </summary>
    Public Property AllRows As String
        Get
            Return _row1 & Environment.NewLine & _row2 & Environment.NewLine & _row3 & Environment.NewLine & _row4 & Environment.NewLine & _row5 & Environment.NewLine & _row6 & Environment.NewLine & _row7 & Environment.NewLine & _row8
        End Get
        Set(ByVal value As String)

            ' All rows are cleared first, so any row the new text does not reach ends up empty
            ' instead of keeping its old value.
            _row1 = ""
            _row2 = ""
            _row3 = ""
            _row4 = ""
            _row5 = ""
            _row6 = ""
            _row7 = ""
            _row8 = ""

            ' i is the target row, rowcount is the number of characters already placed in that
            ' row, and c is the position in the input.
            Dim i, rowcount, c As Integer
            Dim line(7) As String

            i = 0
            rowcount = 0

            ' Example: 25 characters with no breaks give Row1 the first 20 and Row2 the last 5.
            ' "AB" & vbCrLf & "CD" gives Row1 "AB" and Row2 "CD". Once i passes 7, any remaining
            ' text is dropped.
            For c = 0 To value.Length - 1
                If (i > 7) Then Exit For
                ' A lone line feed matches none of the branches, so it never starts a new row on
                ' its own.
                If (value(c) <> vbCr) AndAlso (value(c) <> vbLf) AndAlso (rowcount < 20) Then
                    line(i) += value(c)
                ElseIf (value(c) = vbCr) AndAlso (rowcount < 20) Then
                    ' A carriage return followed by a line feed is consumed as a single break by
                    ' skipping the line feed.
                    If (((c + 1) < value.Length) AndAlso (value(c + 1) = vbLf)) Then
                        c += 1
                    End If
                    i += 1
                    ' The value is set to -1 because the increment at the end of the loop body
                    ' brings it back to 0 for the new row.
                    rowcount = -1
                ElseIf (rowcount = 20) Then
                    ' The 21st character has no room in a full row, so stepping c back makes the
                    ' next pass place it as the first character of the next row.
                    If (value(c) <> vbCr) Then
                        c -= 1
                        i += 1
                    Else
                        If (((c + 1) < value.Length) AndAlso (value(c + 1) = vbLf)) Then
                            c += 1
                        End If
                        i += 1
                    End If
                    rowcount = -1
                End If
                rowcount += 1
            Next

            ' Array slots that were never filled are Nothing, so these checks make every row an
            ' empty string instead.
            _row1 = If(String.IsNullOrEmpty(line(0)), "", line(0))
            _row2 = If(String.IsNullOrEmpty(line(1)), "", line(1))
            _row3 = If(String.IsNullOrEmpty(line(2)), "", line(2))
            _row4 = If(String.IsNullOrEmpty(line(3)), "", line(3))
            _row5 = If(String.IsNullOrEmpty(line(4)), "", line(4))
            _row6 = If(String.IsNullOrEmpty(line(5)), "", line(5))
            _row7 = If(String.IsNullOrEmpty(line(6)), "", line(6))
            _row8 = If(String.IsNullOrEmpty(line(7)), "", line(7))

        End Set
    End Property

    Public ReadOnly Property Buffer() As Byte()
        Get
            ' Each character takes two bytes: a zero byte at the even index and its Asc value at
            ' the odd index. Row1 fills bytes 0 to 39, Row2 fills bytes 40 to 79, and so on.
            Dim buf(319) As Byte ' 8 row x 20 letters x 2 byte (unicode)
            ' Starting at 1 and stepping by 2 writes only the odd indexes, so the even bytes stay
            ' zero.
            Dim data As Integer = 1

            Try

                ' Row-1
                For Each r As Char In Row1.PadRight(20, Microsoft.VisualBasic.Space(1))
                    buf(data) = CByte(Asc(r))
                    data += 2
                Next

                ' Row-2
                For Each r As Char In Row2.PadRight(20, Microsoft.VisualBasic.Space(1))
                    buf(data) = CByte(Asc(r))
                    data += 2
                Next

                ' Row-3
                For Each r As Char In Row3.PadRight(20, Microsoft.VisualBasic.Space(1))
                    buf(data) = CByte(Asc(r))
                    data += 2
                Next

                ' Row-4
                For Each r As Char In Row4.PadRight(20, Microsoft.VisualBasic.Space(1))
                    buf(data) = CByte(Asc(r))
                    data += 2
                Next

                ' Row-5
                For Each r As Char In Row5.PadRight(20, Microsoft.VisualBasic.Space(1))
                    buf(data) = CByte(Asc(r))
                    data += 2
                Next

                ' Row-6
                For Each r As Char In Row6.PadRight(20, Microsoft.VisualBasic.Space(1))
                    buf(data) = CByte(Asc(r))
                    data += 2
                Next

                ' Row-7
                For Each r As Char In Row7.PadRight(20, Microsoft.VisualBasic.Space(1))
                    buf(data) = CByte(Asc(r))
                    data += 2
                Next

                ' Row-8
                For Each r As Char In Row8.PadRight(20, Microsoft.VisualBasic.Space(1))
                    buf(data) = CByte(Asc(r))
                    data += 2
                Next

            Catch ex As Exception
                ' A row longer than 20 characters runs past the array, and a character whose Asc
                ' value does not fit in a byte overflows CByte. Either case makes the whole
                ' property return Nothing.
                buf = Nothing
            End Try

            Return buf
        End Get
    End Property
#End Region

#Region "Public methods"

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Reads at most the first eight lines of the file into the rows in order. Each line is cut to
    ''' 20 characters and then trimmed. Rows beyond the last line in the file keep their previous
    ''' values, because nothing clears them.
    ''' </summary>
    Public Sub load(ByVal fileName As String)
        Dim line As String
        Dim reader As System.IO.StreamReader = Nothing
        Dim index As Integer = 0

        Try

            reader = New System.IO.StreamReader(fileName)

            Do
                ' Stopping at eight lines leaves any later lines in the file unread.
                If (index >= 8) Then
                    Exit Do
                End If

                line = reader.ReadLine
                If line IsNot Nothing Then
                    Select Case index
                        ' The line is cut to 20 characters before it is trimmed, so leading spaces
                        ' count toward the limit and can push text out of the row.
                        Case 0 : _row1 = line.Substring(0, Math.Min(20, line.Length)).Trim
                            Exit Select
                        Case 1 : _row2 = line.Substring(0, Math.Min(20, line.Length)).Trim
                            Exit Select
                        Case 2 : _row3 = line.Substring(0, Math.Min(20, line.Length)).Trim
                            Exit Select
                        Case 3 : _row4 = line.Substring(0, Math.Min(20, line.Length)).Trim
                            Exit Select
                        Case 4 : _row5 = line.Substring(0, Math.Min(20, line.Length)).Trim
                            Exit Select
                        Case 5 : _row6 = line.Substring(0, Math.Min(20, line.Length)).Trim
                            Exit Select
                        Case 6 : _row7 = line.Substring(0, Math.Min(20, line.Length)).Trim
                            Exit Select
                        Case 7 : _row8 = line.Substring(0, Math.Min(20, line.Length)).Trim
                            Exit Select
                    End Select

                End If
                index += 1

            Loop While (line IsNot Nothing)

        Catch ex As Exception
            ' Errors from opening or reading the file are passed on to the caller. The Finally
            ' block still closes the reader.
            Throw ex
        Finally
            If reader IsNot Nothing Then
                reader.Close()
                reader.Dispose()
            End If

            reader = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Writes the eight rows as eight lines, replacing any existing file. It returns True whenever
    ''' it returns normally, and failures reach the caller as exceptions.
    ''' </summary>
    Public Function save(ByVal fileName As String) As Boolean
        Dim result As Boolean = True
        Dim writer As System.IO.StreamWriter = Nothing

        Try

            ' Passing False overwrites the file instead of appending. Encoding.UTF8 writes a byte
            ' order mark at the start of the file.
            writer = New System.IO.StreamWriter(fileName, False, System.Text.Encoding.UTF8)

            writer.WriteLine(_row1)
            writer.WriteLine(_row2)
            writer.WriteLine(_row3)
            writer.WriteLine(_row4)
            writer.WriteLine(_row5)
            writer.WriteLine(_row6)
            writer.WriteLine(_row7)
            writer.WriteLine(_row8)


        Catch ex As Exception
            Throw ex
        Finally
            If writer IsNot Nothing Then
                writer.Close()
                writer.Dispose()
            End If

            writer = Nothing
        End Try

        Return result

    End Function

#End Region

End Class
