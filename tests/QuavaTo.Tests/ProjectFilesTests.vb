''' <summary>
''' Project files that go to the device's EEPROM: each test writes a file, loads it with the
''' program's class, saves it and checks the device buffer.
''' </summary>
Public Class ProjectFilesTests

    ''' <summary>
    ''' Builds a unique path in the temp folder from a new GUID in "N" form (32 hex digits, no
    ''' hyphens) plus the given extension, so tests never share a file; the caller creates the file
    ''' and must delete it.
    ''' </summary>
    Private Shared Function tempFile(ext As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ext)
    End Function

    <Fact>
    Public Sub Protection_LoadSaveAndBuffer()
        Dim src As String = tempFile(".pro")
        Dim dst As String = tempFile(".pro")
        ' Header line: table id, sample count 4, then four X labels. Each row is an id line with
        ' its label, then one line of values. The ";" line ends the table.
        File.WriteAllLines(src, {
            "[THERM_PROT]  4    0050    0100    0150    0200",
            "[R1]               Curve1",
            "000200  000400  000800  001000",
            "[R2]               Curve2",
            "000003  000000  000100  000200",
            "[R3]               Curve3",
            "000001  000002  000004  000005",
            "[R4]               Curve4",
            "040000  020000  010000  005000",
            ";"})
        Try
            Dim p As New QuavaTo.Protection()
            p.load(src)
            Assert.Equal("[THERM_PROT]", p.TableId)
            Assert.Equal(4, p.NumSamples)
            ' The 28 labels not in the file continue in steps of 50 from the last one read.
            Assert.Equal({50, 100, 150, 200, 250}, p.XLabels.Take(5).ToArray())
            ' Index 31 is the 32nd label: 200 + 28 × 50 = 50 × 32 = 1600.
            Assert.Equal(1600, p.XLabels(31))
            ' Values are read as written, including the zero, with no scaling at load time.
            Assert.Equal({3, 0, 100, 200}, p.Row2)
            Assert.Equal("Curve4", p.RowLabel4)

            ' Saving and reloading must give back the same labels and rows. The row id, which
            ' comes only from the file, must also survive.
            p.save(dst)
            Dim q As New QuavaTo.Protection()
            q.load(dst)
            Assert.Equal(p.XLabels, q.XLabels)
            Assert.Equal(p.Row1, q.Row1)
            Assert.Equal(p.Row4, q.Row4)
            Assert.Equal("[R3]", q.RowId3)

            ' Device layout: 512 bytes, rows at 1, 129, 257, 385, each value 40000 / n as a
            ' big-endian INT16 spread over bytes offset and offset + 2.
            Dim buf As Byte() = q.Buffer
            Assert.Equal(512, buf.Length)
            ' Row 1's first value 200 is 0x00C8: high byte 0 at offset 1, low byte 200 at offset
            ' 3. Value k of a row starting at s has its high byte at s + 4k and its low byte at s
            ' + 4k + 2.
            Assert.Equal(0, buf(1)) : Assert.Equal(200, buf(3))         ' 40000 / 200
            Assert.Equal(100, buf(7))                                    ' 40000 / 400
            Assert.Equal(40, buf(15))                                    ' 40000 / 1000
            ' Integer division drops the fraction of 13333.33.
            Assert.Equal(&H34, buf(129)) : Assert.Equal(&H15, buf(131)) ' 40000 / 3 = 13333 = 0x3415
            Assert.Equal(0, buf(133)) : Assert.Equal(0, buf(135))       ' 0 stays 0
            Assert.Equal(&H9C, buf(257)) : Assert.Equal(&H40, buf(259)) ' 40000 / 1 = 0x9C40
            ' In row 4, 399 = 385 + 4 × 3 + 2, the low byte of the fourth value.
            Assert.Equal(1, buf(387)) : Assert.Equal(8, buf(399))       ' 40000 / 40000, 40000 / 5000
            ' The even bytes before each value stay zero in the layout the test expects.
            Assert.Equal(0, buf(0)) : Assert.Equal(0, buf(2))
        Finally
            ' Runs even when an assertion fails, so no temp files are left behind.
            File.Delete(src) : File.Delete(dst)
        End Try
    End Sub

    ' A table built in code with 32 labels and four rows of 32 values, saved and loaded again.
    Private Shared Function protectionRoundTrip(p As QuavaTo.Protection) As QuavaTo.Protection
        p.XLabels = Enumerable.Range(1, 32).Select(Function(i) i * 50).ToArray()
        ' Rows 2 to 4 refer to the same array as Row1. Each row of the file then gets the same 32
        ' values of 200.
        p.Row1 = Enumerable.Repeat(200, 32).ToArray() : p.Row2 = p.Row1 : p.Row3 = p.Row1 : p.Row4 = p.Row1
        Dim f As String = tempFile(".pro")
        Try
            ' Return inside Try still runs Finally first. The file is deleted before the caller
            ' gets q, which already holds the loaded data.
            p.save(f)
            Dim q As New QuavaTo.Protection()
            q.load(f)
            Return q
        Finally
            File.Delete(f)
        End Try
    End Function

    <Fact>
    Public Sub Protection_NewTableWithDefaultSampleCountReloads()
        ' NumSamples is left at its default. The reload must still produce 32 labels and 32 values
        ' per row.
        Dim q = protectionRoundTrip(New QuavaTo.Protection With {.TableId = "[THERM_PROT]"})
        Assert.Equal(1600, q.XLabels(31))
        Assert.Equal(32, q.Row4.Length)
    End Sub

    <Fact>
    Public Sub Protection_LongTableIdReloads()
        ' This table id is longer than the one in the hand-written file. The reload must give it
        ' back whole, with the count.
        Dim q = protectionRoundTrip(New QuavaTo.Protection With {.TableId = "[THERM_PROT_01]", .NumSamples = 32})
        Assert.Equal("[THERM_PROT_01]", q.TableId)
        Assert.Equal(32, q.NumSamples)
    End Sub

    <Fact>
    Public Sub Protection_LongRowIdReloads()
        ' A row id this long must reload intact, and its label must stay separate from it.
        Dim q = protectionRoundTrip(New QuavaTo.Protection With {.NumSamples = 32, .RowId2 = "[MOTOR_PROTECTION_2]", .RowLabel2 = "Curve2"})
        Assert.Equal("[MOTOR_PROTECTION_2]", q.RowId2)
        Assert.Equal("Curve2", q.RowLabel2)
    End Sub

    <Fact>
    Public Sub InfoPage_LoadSaveAndBuffer()
        Dim src As String = tempFile(".ipg")
        Dim dst As String = tempFile(".ipg")
        ' The second line has leading spaces and more than 20 characters.
        File.WriteAllLines(src, {"Service: ACME", "  Tel 0123456789012345678999", "Line 3"})
        Try
            Dim page As New QuavaTo.InfoPage()
            page.load(src)
            Assert.Equal("Service: ACME", page.Row1)
            ' Cut to 20 characters, then trimmed.
            Assert.Equal("Tel 01234567890123", page.Row2)
            Assert.Equal("Line 3", page.Row3)
            ' Rows the file does not supply come back as empty strings.
            Assert.Equal("", page.Row8)

            page.save(dst)
            Dim lines As String() = File.ReadAllLines(dst)
            ' The saved file always has all eight rows, even though the source had three.
            Assert.Equal(8, lines.Length)
            Assert.Equal("Tel 01234567890123", lines(1))

            ' 8 rows of 20 characters, one per register in its low byte, padded with spaces.
            Dim buf As Byte() = page.Buffer
            ' 8 rows × 20 characters × 2 bytes = 320. A row r starts at 40r, and character c sits
            ' at 40r + 2c + 1, after a zero high byte.
            Assert.Equal(320, buf.Length)
            Assert.Equal(0, buf(0))
            Assert.Equal(AscW("S"c), buf(1))
            ' Character 12 of "Service: ACME" is the final E, and character 13 is padding.
            Assert.Equal(AscW("E"c), buf(2 * 12 + 1))
            Assert.Equal(32, buf(2 * 13 + 1))
            Assert.Equal(AscW("T"c), buf(40 + 1))
            Assert.Equal(AscW("3"c), buf(80 + 2 * 5 + 1))
            ' 319 is the low byte of row 8's last character. The empty row is all spaces.
            Assert.Equal(32, buf(319))
        Finally
            File.Delete(src) : File.Delete(dst)
        End Try
    End Sub

    <Fact>
    Public Sub InfoPage_AllRowsWithALineOver20Characters_WrapsTheRestToTheNextRow()
        Dim page As New QuavaTo.InfoPage()
        ' The first line has 25 characters. Row 1 takes the first 20, and the remaining 5 become
        ' row 2. "Next" then moves down to row 3.
        page.AllRows = "ABCDEFGHIJKLMNOPQRSTUVWXY" & vbCrLf & "Next"

        Assert.Equal("ABCDEFGHIJKLMNOPQRST", page.Row1)
        Assert.Equal("UVWXY", page.Row2)
        Assert.Equal("Next", page.Row3)
        Assert.NotNull(page.Buffer)
    End Sub

    <Fact>
    Public Sub InfoPage_AllRowsWithMoreThanEightLines_KeepsTheFirstEight()
        Dim page As New QuavaTo.InfoPage()
        ' The ninth line is dropped.
        page.AllRows = String.Join(vbCrLf, {"1", "2", "3", "4", "5", "6", "7", "8", "9"})

        Assert.Equal("1", page.Row1)
        Assert.Equal("8", page.Row8)
    End Sub

End Class
