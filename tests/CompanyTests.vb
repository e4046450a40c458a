''' <summary>
''' Each test builds a game through NewGame or PlayNewGame, then works the company chooser, top bar
''' and dialogs through their click handlers and checks which company CompanyLoaded names and what
''' the bar, pages and files show. Tests share one running program and one Messages list, which
''' fills as message boxes are answered, so a test clears Messages just before the step whose boxes
''' it compares. The download test runs a local pyftpdlib FTP server and removes it and its files in
''' Finally.
''' </summary>
Public Class CompanyTests

    <Fact>
    Public Sub SoloGameLoadsCompanyOneWithItsLogo()
        ' With humans left at 1, only company 1 is human, so the chooser offers it first.
        NewGame("chooser", Forms.frmCreate.chkSolo)
        Assert.Equal("Company 1", Forms.frmLoadGame.cmbCompany.Text)

        Click(Forms.frmLoadGame.butContinue)

        Assert.Equal(1S, CompanyLoaded)
        Assert.True(Forms.frmHome.Visible)
        Assert.Equal("Company 1", Forms.frmTopBar.labCompany.Text)
        Assert.Equal("$1,000,000,000", Forms.frmTopBar.labMoney.Text)
        Assert.True(Forms.frmTopBar.butAdvance.Visible And Forms.frmTopBar.butSave.Enabled)
        Assert.False(Forms.frmTopBar.cmbPlayers.Visible)
        Assert.NotNull(Forms.frmTopBar.imgSmallLogo.Image)
        Click(Forms.frmTopBar.butBuild)
        Assert.NotNull(Forms.frmBuild.imgLogo.Image)
    End Sub

    <Fact>
    Public Sub LogoDialogsFolderOffersTheCompaniesLogosAndTransactionsShowThem()
        PlayNewGame("logo")
        ' These are the bare file names of the shipped .jpg logos, so each company's logo must be
        ' a name from that folder.
        Dim offered As String() = IO.Directory.GetFiles(IO.Path.Combine(Folder, "graphics", "logos"), "*.jpg").Select(Function(f) IO.Path.GetFileName(f)).ToArray()

        For company As Short = 2 To 5
            Assert.Contains(CompanyList.Item(company).GetCompanyLogo, offered)
        Next
        Click(Forms.frmTopBar.butTransactions)
        ' Setting the value runs the combo's selection handler, which is expected to load company
        ' 2's logo.
        Forms.frmTransactions.cmbCompany.SelectedValue = 2S
        Assert.NotNull(Forms.frmTransactions.imgLogo.Image)
    End Sub

    <Fact>
    Public Sub RegularMultiplayerAsksForTheCompanyPassword()
        NewGame("regular", Forms.frmCreate.chkMPReg, humans:=2)
        ' Clearing here means only the boxes raised by the wrong password are compared.
        Messages.Clear()
        Forms.frmLoadGame.cmbCompany.SelectedValue = 2S
        Forms.frmLoadGame.txtPassword.Text = "wrong"

        Click(Forms.frmLoadGame.butContinue)
        Assert.Equal({"The password is not correct for this company."}, Messages.ToArray())
        Assert.True(Forms.frmLoadGame.Visible)

        Forms.frmLoadGame.txtPassword.Text = "password"
        Click(Forms.frmLoadGame.butContinue)
        Assert.Equal(2S, CompanyLoaded)
        Assert.Equal("Player 2", Forms.frmTopBar.labCompany.Text)
    End Sub

    <Fact>
    Public Sub HotSeatPlayersTakeTheBarInTurn()
        NewGame("turns", Forms.frmCreate.chkMPHot, humans:=2)
        Click(Forms.frmLoadGame.butContinue)
        Assert.True(Forms.frmTopBar.cmbPlayers.Visible)

        Assert.Equal("Company 1", Forms.frmTopBar.cmbPlayers.Text)
        ' Index 1 is the second human, and choosing it loads that company in the bar.
        Forms.frmTopBar.cmbPlayers.SelectedIndex = 1

        Assert.Equal(2S, CompanyLoaded)
        Assert.Equal("Player 2", Forms.frmTopBar.labCompany.Text)
        ' A human at Expert starts with the human table's funds, not the AI's.
        Assert.Equal("$200,000,000", Forms.frmTopBar.labMoney.Text)
    End Sub

    <Fact>
    Public Sub GameMasterDownloadsTheCompanyFilesFromTheSite()
        Dim site As String = IO.Path.Combine(IO.Path.GetTempPath(), "pw-ftp-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(site)
        IO.File.WriteAllText(IO.Path.Combine(site, "Co1.tem"), "theme of company 1")
        ' Port 0 lets the system pick a free port, and the listener is stopped at once so the FTP
        ' server can bind that port.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        ' pyftpdlib serves the temp folder on that port with write rights (-w), which the download
        ' needs because it removes each fetched file from the site.
        Dim server As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & port & " -w -d " & site) With {.UseShellExecute = False, .RedirectStandardError = True})
        Try
            Threading.Thread.Sleep(1500)
            NewGame("master", Forms.frmCreate.chkMPReg, humans:=2)
            Forms.frmLoadGame.txtPassword.Text = "password"
            Click(Forms.frmLoadGame.butMaster)
            Assert.True(Forms.frmGameMaster.Visible)
            Forms.frmGameMaster.txtFTPSite.Text = "ftp://127.0.0.1:" & port & "/"
            Forms.frmGameMaster.txtFTPUser.Text = "anonymous"
            Click(Forms.frmGameMaster.butSave)
            Messages.Clear()
            ' Removing the local copy makes the later read prove that the download wrote it.
            IO.File.Delete(IO.Path.Combine(Folder, "Multiplayer", "masterCo1.tem"))

            Click(Forms.frmGameMaster.butDownload)

            ' Only Co1.tem exists on the site, so companies 2 to 5 each fail with their own box,
            ' in order, and the run still ends with its completion box.
            Assert.Equal({"Could not download Co2.tem from the FTP site.", "Could not download Co3.tem from the FTP site.", "Could not download Co4.tem from the FTP site.", "Could not download Co5.tem from the FTP site.", "Downloads Complete!"}, Messages.ToArray())
            Assert.Equal("theme of company 1", IO.File.ReadAllText(IO.Path.Combine(Folder, "Multiplayer", "masterCo1.tem")))
            Assert.False(IO.File.Exists(IO.Path.Combine(site, "Co1.tem")))
        Finally
            server.Kill()
            IO.Directory.Delete(site, True)
            IO.File.Delete(IO.Path.Combine(Folder, "Multiplayer", "masterCo1.tem"))
        End Try
    End Sub

End Class
