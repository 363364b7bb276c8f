''' <summary>
''' The level a command's or a menu's password bits ask for, as ViewModelCommand.CommandExecute_Execute
''' and BaseViewModel.GetMenuMeasuresAllowedByCurrentPwdLevel compare it.
''' </summary>
Public Class PasswordLevelTests

    ' Command Psw: bit 3 (8) device user password, bit 4 (16) advanced password; bit 5 (32) asks
    ' for a reboot and must not change the level.
    <Theory>
    <InlineData(24L, Constants.PASSWORD_LEVEL.DEVICE_USER_AND_ADVANCED)>
    <InlineData(16L, Constants.PASSWORD_LEVEL.DEVICE_ADVANCED)>
    <InlineData(8L, Constants.PASSWORD_LEVEL.DEVICE_USER)>
    <InlineData(0L, Constants.PASSWORD_LEVEL.APPLICATION)>
    <InlineData(48L, Constants.PASSWORD_LEVEL.DEVICE_ADVANCED)>
    Public Sub CommandPasswordBitsGiveTheLevelTheCommandChecks(psw As Long, expected As Constants.PASSWORD_LEVEL)
        Assert.Equal(expected, Utility.getPasswordLevel(psw))
    End Sub

    ' Menu Psw: 0 always shown, 1 any login, 2 device user password, 4 advanced password.
    <Theory>
    <InlineData(0L, Constants.PASSWORD_LEVEL.NO_PASSWORD)>
    <InlineData(1L, Constants.PASSWORD_LEVEL.APPLICATION)>
    <InlineData(2L, Constants.PASSWORD_LEVEL.DEVICE_USER)>
    <InlineData(4L, Constants.PASSWORD_LEVEL.DEVICE_ADVANCED)>
    Public Sub MenuPasswordCodeGivesTheLevelTheMenuFilterChecks(psw As Long, expected As Constants.PASSWORD_LEVEL)
        Assert.Equal(expected, Utility.getMenuPasswordLevel(psw))
    End Sub

End Class
