''' <summary>
''' The round trip builds a project, an attraction and a transaction and changes company and game
''' values. It writes everything with StoreBinary, empties the lists with CleanStructures and reads
''' the file back with LoadGameBinary, then compares list sizes and each value set. The second test
''' loads a file that isn't there twice. During a game only a message results; after the lists are
''' emptied, the company chooser finds nothing to offer and closes itself.
''' </summary>
Public Class SaveLoadTests

    <Fact>
    Public Sub SavedGameLoadsBackTheSame()
        PlayNewGame("roundtrip")
        ' IDs one past the current counts put the new items last, which is where the checks below
        ' read them back.
        Dim project As New clsProject With {.ProjectID = ProjectList.Count + 1, .ProjectOwner = 1, .ProjectType = 2, .LandOwned = 430000, .Price = 42.5, .Fireworks = True}
        project.SetProjectName("Splash Bay")
        project.SetProjectBG("grass.jpg")
        project.SetZoneName("North", 3)
        ' Slot 1 of the project names the attraction added next, and that attraction's InProject
        ' names the project back.
        project.SetAttractionID(CShort(AttractionList.Count + 1), 1)
        project.SetProjectRev_Guests(1234, 52)
        ProjectList.Add(project)
        Dim attraction As New clsAttraction With {.AttractionID = AttractionList.Count + 1, .AttractionOwner = 1, .InProject = CShort(project.ProjectID), .AttractionX = 120, .AttractionY = 80, .Repair = True}
        attraction.SetAttractionName("Body Slide")
        attraction.SetAttractionCosts_COGS(77, 3)
        AttractionList.Add(attraction)
        Dim transaction As New clsTransaction With {.CompanyID = 1, .GameWeek = 1, .GameYear = 2026}
        transaction.SetAction("Company 1 began work on Splash Bay.")
        TransactionList.Add(transaction)
        CompanyList.Item(1).Money = 123456789
        CompanyList.Item(1).SetRideRnDLevel(4, 1000)
        GameFile.SetAttendance(99, 52)
        GameFile.SetFTPSite("none")
        ' These are the sizes of all five lists before the save, compared again after the load.
        Dim counts As Integer() = {CompanyList.Count, ProjectList.Count, AttractionList.Count, TransactionList.Count, RideList.Count}
        Dim file As String = IO.Path.Combine(Folder, "saves", "roundtrip.pwf")

        StoreBinary(file)
        CleanStructures()
        LoadGameBinary(file)

        Assert.Equal(counts, {CInt(CompanyList.Count), CInt(ProjectList.Count), CInt(AttractionList.Count), CInt(TransactionList.Count), CInt(RideList.Count)})
        Assert.Equal("Company 1", CompanyList.Item(1).GetCompanyName)
        Assert.Equal(123456789L, CompanyList.Item(1).Money)
        Assert.Equal(4S, CompanyList.Item(1).GetRideRnDLevel(1000))
        Assert.Equal("roundtrip", GameFile.GetSaveName)
        Assert.Equal(99L, GameFile.GetAttendance(52))
        Assert.Equal("none", GameFile.GetFTPSite)
        Dim loaded As clsProject = ProjectList.Item(ProjectList.Count)
        Assert.Equal("grass.jpg", loaded.GetProjectBG)
        Assert.Equal("North", loaded.GetZoneName(3))
        ' A zone slot that was never set loads back as an empty string.
        Assert.Equal("", loaded.GetZoneName(4))
        Assert.Equal(42.5, loaded.Price)
        Assert.True(loaded.Fireworks)
        Assert.Equal(1234L, loaded.GetProjectRev_Guests(52))
        Assert.Equal(CShort(AttractionList.Count), loaded.GetAttractionID(1))
        Dim loadedAttraction As clsAttraction = AttractionList.Item(AttractionList.Count)
        ' Trim lets the check ignore spaces around the loaded text.
        Assert.Equal("Body Slide", Trim(loadedAttraction.GetAttractionName))
        Assert.Equal(120S, loadedAttraction.AttractionX)
        Assert.Equal(77L, loadedAttraction.GetAttractionCosts_COGS(3))
        Assert.True(loadedAttraction.Repair)
        Assert.Equal("Company 1 began work on Splash Bay.", Trim(TransactionList.Item(TransactionList.Count).GetAction))
        ' The ride list, untouched here, comes back too, and its first ride is the Carousel.
        Assert.Equal("Carousel", Trim(RideList.Item(1).GetRideName))
    End Sub

    <Fact>
    Public Sub LoadingAMissingFileSaysSoAndChangesNothing()
        PlayNewGame("missing")
        Messages.Clear()
        Dim companies As Integer = CompanyList.Count

        LoadGameBinary(IO.Path.Combine(Folder, "saves", "nosuchgame.pwf"))

        Assert.Equal({"There is no save game to load!"}, Messages.ToArray())
        ' A failed load leaves the lists and the running game's save name as they were.
        Assert.Equal(companies, CInt(CompanyList.Count))
        Assert.Equal("missing", GameFile.GetSaveName)

        ' As the main menu's load goes on: the lists are emptied first, and the chooser then has
        ' no company to offer, so it leaves the menu as it was.
        CleanStructures()
        LoadGameBinary(IO.Path.Combine(Folder, "saves", "nosuchgame.pwf"))
        Dim chooser As frmLoadGame = Forms.frmLoadGame
        chooser.Show()
        ' Waits up to 5 seconds, pumping messages, for the chooser to dispose itself.
        Pump(Function() chooser.IsDisposed, 5)
        Assert.True(chooser.IsDisposed)
        Assert.True(Forms.frmMainMenu.Visible)
    End Sub

End Class
