Public Class LicenceTests

    <Fact>
    Public Sub StoredSerialIsRefusedAndDemoOpensMainMenu()
        StartProgram()
        Assert.True(LicencePanelShown)

        StartDemo()

        Assert.True(Forms.frmMainMenu.Visible)
        Assert.Equal("DEMO VERSION", Forms.frmMainMenu.labLicense.Text)
        Assert.True(IsDemo)
    End Sub

End Class
