''' <summary>
''' Each test starts from a played new game, or from the demo's main menu, and works the top bar's
''' buttons and the pages they open through their click handlers. The tests check visibility,
''' control text, the GameFile and CompanyList state, and the save files. Errors collects the
''' exceptions the forms' message loop caught, and it is checked empty after the page sweeps. An
''' exception in a page's handler therefore fails the test even where the page still shows.
''' </summary>
Public Class PageTests

    <Fact>
    Public Sub EachBarButtonOpensItsPage()
        PlayNewGame("pages")
        ' Each bar button is paired with the page it should show, and the page's Name labels a
        ' failed assertion.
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
        ' This is the save's last write time before Save; an unchanged time proves the demo wrote
        ' nothing.
        Dim written As Date = IO.File.GetLastWriteTime(file)

        Click(Forms.frmTopBar.butSave)

        Assert.True(Forms.frmDemo.Visible)
        Assert.Equal(written, IO.File.GetLastWriteTime(file))
    End Sub

    <Fact>
    Public Sub LeavingTheGameReturnsToTheMainMenu()
        PlayNewGame("leave")

        Click(Forms.frmTopBar.butLoad)
        ' Leaving asks first on frmExitGame, and Continue ends the game.
        Click(Forms.frmExitGame.butContinue)

        Assert.False(Forms.frmTopBar.fraUser.Visible Or Forms.frmTopBar.butAdvance.Visible Or Forms.frmTopBar.butHome.Visible)
        Assert.True(Forms.frmMainMenu.Visible)
        Assert.False(Forms.frmHome.Visible)
        Assert.False(IO.File.Exists(IO.Path.Combine(Folder, "saves", "working.pwf")))
    End Sub

    <Fact>
    Public Sub NewFromTheBarDropsTheGameAndOpensTheSetup()
        PlayNewGame("again")

        Click(Forms.frmTopBar.butCreate)
        Click(Forms.frmCreateNew.butContinue)

        Assert.True(Forms.frmCreate.Visible)
        Assert.False(Forms.frmTopBar.fraTopBarMenu.Visible)
        ' Dropping the game sets CompanyList to Nothing.
        Assert.Null(CompanyList)
    End Sub

    <Fact>
    Public Sub OptionsSetTheGameSpeed()
        PlayNewGame("options")

        Click(Forms.frmTopBar.butOptions)
        Forms.frmOptions.cmbGameSpeed.SelectedIndex = 1
        Click(Forms.frmOptions.butContinue)

        Assert.Equal(2S, GameFile.TurnSpeed)
        ' A new game is at week 1, and at speed 2 one advance moves two weeks, to week 3.
        Click(Forms.frmTopBar.butAdvance)
        Assert.Equal(3S, GameFile.GameWeek)
    End Sub

    <Fact>
    Public Sub LogoOpensCreditsAndExitAsksFirst()
        StartDemo()

        Click(Forms.frmTopBar.picLogo)
        Assert.True(Forms.frmCredits.Visible)
        Click(Forms.frmCredits.labWS)
        Click(Forms.frmTopBar.butExit)
        Assert.True(Forms.frmExitApp.Visible)
        Click(Forms.frmExitApp.butCancel)
        Assert.False(Forms.frmExitApp.Visible)
    End Sub

    <Fact>
    Public Sub ResearchRunsAndIsPaidWeekByWeek()
        PlayNewGame("research")
        Click(Forms.frmTopBar.butRnD)
        ' The first entry of each list picks the ride type, ride and upgrade; the ride list's
        ' value is the ride ID used below.
        Forms.frmRnD.cmbRideType.SelectedIndex = 0
        Forms.frmRnD.cmbRideList.SelectedIndex = 0
        Forms.frmRnD.cmbUpgrade.SelectedIndex = 0
        Dim ride As Short = CShort(Forms.frmRnD.cmbRideList.SelectedValue)

        Click(Forms.frmRnD.butConfirm)
        Dim weeks As Short = CompanyList.Item(1).GetRnDWeeksLeft(ride)
        ' Weeks left are negative while research runs, and one advance adds 1, so a value of -4
        ' would become -3.
        Assert.True(weeks < 0)
        Click(Forms.frmTopBar.butAdvance)

        Assert.Equal(CShort(weeks + 1), CompanyList.Item(1).GetRnDWeeksLeft(ride))
        ' One week's research cost of 15,000 is taken from the starting 1,000,000,000.
        Assert.Equal(15000L, CompanyList.Item(1).RnDCost)
        Assert.Equal(1000000000L - 15000L, CompanyList.Item(1).Money)
    End Sub

    <Fact>
    Public Sub ReportsShowTheCompaniesVenues()
        PlayNewGame("reports")
        ' Two advances give the reports weeks of data to show.
        Click(Forms.frmTopBar.butAdvance)
        Click(Forms.frmTopBar.butAdvance)
        Click(Forms.frmTopBar.butReports)
        Forms.frmReports.chkHistory.Checked = True
        ' Every report is shown with history on, then again for the venue at index 1, so each
        ' report's handler runs both ways.
        For report As Integer = 1 To 4
            Forms.frmReports.cmbReport.SelectedIndex = report
        Next
        Forms.frmReports.chkHistory.Checked = False
        Forms.frmReports.cmbVenue.SelectedIndex = 1

        For report As Integer = 1 To 4
            Forms.frmReports.cmbReport.SelectedIndex = report
            ' For report 3, that venue's grid has 2 rows.
            If report = 3 Then Assert.Equal(2, Forms.frmReports.FinancialGrid.RowCount)
        Next

        Assert.Equal(5, Forms.frmReports.cmbVenue.Items.Count)
        Assert.Empty(Errors)
    End Sub

End Class
