Public Class PageTests

    <Fact>
    Public Sub EachBarButtonOpensItsPage()
        PlayNewGame("pages")
        For Each page As KeyValuePair(Of Button, Form) In {
                New KeyValuePair(Of Button, Form)(Forms.frmTopBar.butBuild, Forms.frmBuild),
                New KeyValuePair(Of Button, Form)(Forms.frmTopBar.butManage, Forms.frmManage),
                New KeyValuePair(Of Button, Form)(Forms.frmTopBar.butRnD, Forms.frmRnD),
                New KeyValuePair(Of Button, Form)(Forms.frmTopBar.butTransactions, Forms.frmTransactions),
                New KeyValuePair(Of Button, Form)(Forms.frmTopBar.butReports, Forms.frmReports),
                New KeyValuePair(Of Button, Form)(Forms.frmTopBar.butScore, Forms.frmScore),
                New KeyValuePair(Of Button, Form)(Forms.frmTopBar.butAward, Forms.frmAward),
                New KeyValuePair(Of Button, Form)(Forms.frmTopBar.butEmail, Forms.frmEmail),
                New KeyValuePair(Of Button, Form)(Forms.frmTopBar.butHome, Forms.frmHome)}
            Click(page.Key)
            Assert.True(page.Value.Visible, page.Value.Name)
        Next
        Click(Forms.frmTopBar.butFinance)
        Assert.Equal("Financials - Weekly By Venue", Forms.frmReports.cmbReport.Text)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub DemoSaveOffersTheStoreAndWritesNothing()
        PlayNewGame("demosave")
        Dim file As String = IO.Path.Combine(Folder, "saves", "demosave.pwf")
        Dim written As Date = IO.File.GetLastWriteTime(file)

        Click(Forms.frmTopBar.butSave)

        Assert.True(Forms.frmDemo.Visible)
        Assert.Equal(written, IO.File.GetLastWriteTime(file))
    End Sub

    <Fact>
    Public Sub LeavingTheGameReturnsToTheMainMenu()
        PlayNewGame("leave")

        Click(Forms.frmTopBar.butLoad)
        Click(Forms.frmExitGame.butContinue)

        Assert.False(Forms.frmTopBar.fraUser.Visible Or Forms.frmTopBar.butAdvance.Visible Or Forms.frmTopBar.butHome.Visible)
        Assert.True(Forms.frmMainMenu.Visible)
        Assert.False(Forms.frmHome.Visible)
        Assert.False(IO.File.Exists(IO.Path.Combine(Folder, "saves", "working.pwf")))
    End Sub

    <Fact>
    Public Sub OptionsSetTheGameSpeed()
        PlayNewGame("options")

        Click(Forms.frmTopBar.butOptions)
        Forms.frmOptions.cmbGameSpeed.SelectedIndex = 1
        Click(Forms.frmOptions.butContinue)

        Assert.Equal(2S, GameFile.TurnSpeed)
        Click(Forms.frmTopBar.butAdvance)
        Assert.Equal(3S, GameFile.GameWeek)
    End Sub

    <Fact>
    Public Sub LogoOpensCreditsAndExitAsksFirst()
        StartDemo()

        Click(Forms.frmTopBar.picLogo)
        Assert.True(Forms.frmCredits.Visible)
        Click(Forms.frmTopBar.butExit)
        Assert.True(Forms.frmExitApp.Visible)
        Click(Forms.frmExitApp.butCancel)
        Assert.False(Forms.frmExitApp.Visible)
    End Sub

End Class
