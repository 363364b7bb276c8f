''' <summary>
''' Checks the shared Utility helpers against literal inputs: IP text to bytes and to a packed Long
''' and back, the two password-level decoders, menu-code extraction, and text files. The file test
''' works in a uniquely named temp directory and deletes it in Finally, so runs never share or leave
''' files.
''' </summary>
Public Class UtilityTests

    <Fact>
    Public Sub IpAddressConversions()
        Assert.Equal("7F-00-00-01", BitConverter.ToString(Utility.fromIpAddressToBytes("127.0.0.1")))
        ' &H7F000001 is the four octets 7F 00 00 01 packed high byte first, the same order
        ' fromIpAddressToBytes returns.
        Assert.Equal(&H7F000001L, Utility.fromIpToLong("127.0.0.1"))
        Assert.Equal("127.0.0.1", Utility.fromLongToIp(&H7F000001L))
    End Sub

    <Fact>
    Public Sub PasswordLevel_Bits4And3()
        Assert.Equal(Constants.PASSWORD_LEVEL.DEVICE_USER_AND_ADVANCED, Utility.getPasswordLevel(&H18))
        Assert.Equal(Constants.PASSWORD_LEVEL.DEVICE_ADVANCED, Utility.getPasswordLevel(&H10))
        Assert.Equal(Constants.PASSWORD_LEVEL.DEVICE_USER, Utility.getPasswordLevel(&H8))
        ' &H7 sets only bits 0 to 2, neither 8 nor 16, so the level falls back to APPLICATION.
        Assert.Equal(Constants.PASSWORD_LEVEL.APPLICATION, Utility.getPasswordLevel(&H7))
    End Sub

    <Fact>
    Public Sub MenuPasswordLevel_Bits2To0()
        Assert.Equal(Constants.PASSWORD_LEVEL.DEVICE_ADVANCED, Utility.getMenuPasswordLevel(4))
        Assert.Equal(Constants.PASSWORD_LEVEL.DEVICE_USER, Utility.getMenuPasswordLevel(2))
        Assert.Equal(Constants.PASSWORD_LEVEL.APPLICATION, Utility.getMenuPasswordLevel(1))
        ' &H10 has none of bits 0 to 2, so no menu level applies.
        Assert.Equal(Constants.PASSWORD_LEVEL.NO_PASSWORD, Utility.getMenuPasswordLevel(&H10)) ' none of the three
        ' With bits 1 and 2 both set, the result is APPLICATION, not either single-bit level.
        Assert.Equal(Constants.PASSWORD_LEVEL.APPLICATION, Utility.getMenuPasswordLevel(6)) ' two bits
    End Sub

    <Fact>
    Public Sub CurrentMenu_FromParameterCode()
        ' The expected code depends on the length: five characters after the P give the first two,
        ' and six give the first five.
        Assert.Equal("01", Utility.getCurrentMenu("P01020"))
        Assert.Equal("01020", Utility.getCurrentMenu("P010203"))
    End Sub

    <Fact>
    Public Sub TextFiles_SaveReadAndFindByEndOfName()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "CommonTests" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Try
            Dim f = IO.Path.Combine(dir, "menu.txt")
            Utility.saveTxtFile(f, "riga 1" & vbCrLf & "riga 2")
            Assert.Equal("riga 1" & vbCrLf & "riga 2", Utility.readTxtFile(f))
            ' A missing file reads as an empty string instead of throwing.
            Assert.Equal("", Utility.readTxtFile(IO.Path.Combine(dir, "none.txt")))
            ' Only the file name at the end of the path is matched, the old directory is ignored,
            ' and the full path inside dir is returned; no match gives "".
            Assert.Equal(f, Utility.GetFileByEndOfName("C:\old\place\menu.txt", dir))
            Assert.Equal("", Utility.GetFileByEndOfName("other.txt", dir))
        Finally
            IO.Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub SaveTxtFile_ReportsAFailedWrite()
        ' The random subdirectory is never created, so the write has nowhere to go.
        Dim f = IO.Path.Combine(IO.Path.GetTempPath(), "CommonTests" & Guid.NewGuid().ToString("N"), "menu.txt")
        ' ThrowsAny also accepts subclasses of IOException, such as a missing-directory error.
        Assert.ThrowsAny(Of IO.IOException)(Sub() Utility.saveTxtFile(f, "riga 1"))
    End Sub
End Class
