''' <summary>
''' StartProgram stores a test serial before the splash checks it, then puts the player's own
''' settings back. These tests expect the check, a typed serial and deactivation all to be refused,
''' while the stored SerialNumber stays equal to SerialBefore.
''' </summary>
Public Class LicenceTests

    <Fact>
    Public Sub StoredSerialIsRefusedAndDemoOpensMainMenu()
        ' StartProgram only runs once per run, so LicencePanelShown keeps what the first start
        ' saw.
        StartProgram()
        Assert.True(LicencePanelShown)

        StartDemo()

        Assert.True(Forms.frmMainMenu.Visible)
        Assert.Equal("DEMO VERSION", Forms.frmMainMenu.labLicense.Text)
        Assert.True(IsDemo)
    End Sub

    <Fact>
    Public Sub EnteredSerialIsRefusedWithItsMessages()
        StartProgram()
        Messages.Clear()

        Forms.frmSplash.txtSerialNumber.Text = "pw 1234 5678"
        Click(Forms.frmSplash.butLicense)
        Assert.Equal({"Invalid Serial Number Entered"}, Messages.ToArray())
        Assert.True(Forms.frmSplash.butLicense.Enabled)
        Assert.Equal(SerialBefore, GetSetting("Park Wars", 1, "SerialNumber", "unset"))

        Messages.Clear()
        Forms.frmSplash.txtSerialNumber.Text = "AB-1234"
        Click(Forms.frmSplash.butLicense)
        ' A serial of this shape gets the specific box before the general one.
        Assert.Equal({"This is not a valid serial number for Park Wars", "Invalid Serial Number Entered"}, Messages.ToArray())
        Click(Forms.frmSplash.butStore)
    End Sub

    <Fact>
    Public Sub DeactivationFailsAndTheGameGoesOn()
        StartDemo()
        Messages.Clear()

        Click(Forms.frmMainMenu.labLicense)
        Assert.True(Forms.frmMainMenu.fraLicense.Visible)
        Click(Forms.frmMainMenu.butDeactivateGame)

        Assert.Equal({"Deactivation Failed"}, Messages.ToArray())
        Assert.True(Forms.frmMainMenu.butDeactivateGame.Enabled)
        Assert.Equal(SerialBefore, GetSetting("Park Wars", 1, "SerialNumber", "unset"))
    End Sub

End Class
