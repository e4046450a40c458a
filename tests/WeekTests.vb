Imports Mono.Data.Sqlite

Public Class WeekTests

    ''' <summary>
    ''' Counts the rows of one table in the working file; the table name is joined straight into the
    ''' SQL.
    ''' </summary>
    Private Shared Function Rows(ByVal table As String) As Long
        Using db As New SqliteConnection("Data Source=" & IO.Path.Combine(Folder, "saves", "working.pwf"))
            db.Open()
            Using cmd As New SqliteCommand("SELECT COUNT(*) FROM " & table, db)
                Return CLng(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Counts the projects owned by one company, walking the 1-based ProjectList.
    ''' </summary>
    Private Shared Function Owned(ByVal company As Integer) As Integer
        Dim count As Integer = 0
        For i As Integer = 1 To ProjectList.Count
            If ProjectList.Item(i).ProjectOwner = company Then count += 1
        Next
        Return count
    End Function

    <Fact>
    Public Sub AdvanceRunsTheWeekAndTheAIFoundsItsFirstParks()
        PlayNewGame("week")
        ' The array has indexes 0 to 5, so money(i) matches company i and index 0 is unused.
        Dim money(5) As Long
        For i As Integer = 1 To 5
            money(i) = CompanyList.Item(i).Money
        Next

        Click(Forms.frmTopBar.butAdvance)

        ' A new game is at week 1, turn 1, and one advance makes both 2.
        Assert.Equal({2S, 2S}, {GameFile.GameWeek, GameFile.TurnNum})
        Assert.Contains("Turn 2", Forms.frmTopBar.labTurn.Text)
        ' The human's money and parks are untouched, while each computer company, 2 to 5, founds
        ' one park and spends on it.
        Assert.Equal(money(1), CompanyList.Item(1).Money)
        Assert.Equal(0, Owned(1))
        For i As Integer = 2 To 5
            Assert.Equal(1, Owned(i))
            Assert.True(CompanyList.Item(i).Money < money(i))
        Next
        ' The first project founded is of type 1 and was started in turn 1.
        Assert.Equal(1S, ProjectList.Item(1).ProjectType)
        Assert.Equal(1S, ProjectList.Item(1).TurnStarted)
        Assert.True(Forms.frmHome.Visible)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub CompanyPastItsCreditLineMakesNoDecisions()
        PlayNewGame("broke")
        ' -600,000,000 is past company 2's credit line, so it founds nothing while company 3 still
        ' founds its park.
        CompanyList.Item(2).Money = -600000000

        Click(Forms.frmTopBar.butAdvance)

        Assert.Equal(0, Owned(2))
        Assert.Equal(1, Owned(3))
    End Sub

    <Fact>
    Public Sub YearEndArchivesTheYearAndStartsWeekOne()
        PlayNewGame("yearend")
        Click(Forms.frmTopBar.butAdvance)
        ' After the first week the AI parks exist, and week 53 makes this advance the year end.
        GameFile.GameWeek = 53
        Dim transactions As Integer = TransactionList.Count

        Click(Forms.frmTopBar.butAdvance)

        Assert.Equal({1S, 2027S}, {GameFile.GameWeek, GameFile.GameYear})
        ' The year's transactions move into the working file and the list is emptied;
        ' CompanyHistory gets one row for each of the 5 companies.
        Assert.Equal(CLng(transactions), Rows("Transactions"))
        Assert.Equal(5L, Rows("CompanyHistory"))
        Assert.Equal(0, CInt(TransactionList.Count))
        Assert.DoesNotContain("GAME OVER", Forms.frmTopBar.labTurn.Text)

        ' The next week runs with a finished attraction whose capacity times hours passes a Short.
        Dim park As clsProject = ProjectList.Item(1)
        park.TurnCompleted = 1
        park.TurnsLeft = 0
        park.HoursOpen = 24
        AttractionList.Item(park.GetAttractionID(1)).TurnsLeft = 0
        ' 20,000 × 24 hours is 480,000, far past a Short's 32,767.
        AttractionList.Item(park.GetAttractionID(1)).AttractionCapacity = 20000
        Click(Forms.frmTopBar.butAdvance)
        Assert.Equal(2S, GameFile.GameWeek)
    End Sub

    <Fact>
    Public Sub AwardsPageListsTheYearsWinner()
        PlayNewGame("awards")
        Click(Forms.frmTopBar.butAdvance)
        Dim coaster As clsAttraction = AttractionList.Item(1)
        coaster.AttractionType = 13
        coaster.TurnCompleted = 1
        coaster.SetAttractionRev_Guests(5000, 2)
        ' A bankrupt company's released park and ride, though busier, win nothing.
        Dim released As clsProject = ProjectList.Item(2)
        Dim ride As clsAttraction = AttractionList.Item(released.GetAttractionID(1))
        ' Owner -1 marks a released park and ride.
        released.ProjectOwner = -1
        released.SetProjectRev_Guests(9000, 2)
        ride.AttractionOwner = -1
        ride.AttractionType = 13
        ride.TurnCompleted = 1
        ride.SetAttractionRev_Guests(9000, 2)
        ' Turn 20 and week 53 make this advance close the year, so the awards are given.
        GameFile.TurnNum = 20
        GameFile.GameWeek = 53
        Click(Forms.frmTopBar.butAdvance)

        Click(Forms.frmTopBar.butAward)
        Forms.frmAward.cmbAward.SelectedIndex = 1

        Assert.True(Forms.frmAward.AwardGrid.Visible)
        ' Row 0, column 1 holds the winning company: the coaster's owner, not the busier released
        ' ride.
        Assert.Equal(CompanyList.Item(coaster.AttractionOwner).GetCompanyName, CStr(Forms.frmAward.AwardGrid.Rows(0).Cells(1).Value))
    End Sub

    <Fact>
    Public Sub PointsGoalEndsTheGameAtTheYearEnd()
        PlayNewGame("winner")
        ' EndSetting 1 is the points goal: company 3's 1000 points win at year end, and TurnNum -1
        ' marks the game as over.
        GameFile.EndSetting = 1
        CompanyList.Item(3).Points = 1000
        GameFile.GameWeek = 53

        Click(Forms.frmTopBar.butAdvance)

        Assert.Equal(-1S, GameFile.TurnNum)
        Assert.Contains("GAME OVER", Forms.frmTopBar.labTurn.Text)
        Assert.True(Forms.frmWinner.Visible)
        Assert.Equal(CompanyList.Item(3).GetCompanyName, Forms.frmWinner.labWinner.Text)

        ' Where no company has a point, the first company leads.
        Forms.frmWinner.Close()
        For i As Integer = 1 To CompanyList.Count
            CompanyList.Item(i).Points = 0
        Next
        Dim errorsBefore As Integer = Errors.Count
        ' The form is shown again as an MDI child of the background, with all points at 0 and no
        ' new entry in Errors.
        Forms.frmWinner.MdiParent = Forms.frmBackground
        Forms.frmWinner.Show()
        Assert.Equal(errorsBefore, Errors.Count)
        Assert.Equal(CompanyList.Item(1).GetCompanyName, Forms.frmWinner.labWinner.Text)
    End Sub

    <Fact>
    Public Sub LastCompanyStandingGoesOnWhileCreditCoversTheShortfalls()
        PlayNewGame("standing")
        GameFile.EndSetting = 3
        ' No cash but credit left, as AgeWorld leaves a covered shortfall.
        For i As Integer = 2 To 5
            CompanyList.Item(i).Money = 0
        Next
        GameFile.GameWeek = 53

        Click(Forms.frmTopBar.butAdvance)

        ' The year rolls over to week 1 and the game continues.
        Assert.Equal(1S, GameFile.GameWeek)
        Assert.DoesNotContain("GAME OVER", Forms.frmTopBar.labTurn.Text)
    End Sub

    <Fact>
    Public Sub BusyAIParkIsDeveloped()
        PlayNewGame("develop")
        Click(Forms.frmTopBar.butAdvance)
        ' This is the first park that company 2 founded.
        Dim park As clsProject = Enumerable.Range(1, ProjectList.Count).Select(Function(i) ProjectList.Item(i)).First(Function(p) p.ProjectOwner = 2)
        park.TurnCompleted = 1
        park.Capacity = 1000
        ' 4,300,000 is 100 × 43,000; the expansion is expected to stay at or below 6,450,000,
        ' which is 150 × 43,000.
        park.LandOwned = 100 * 43000
        For week As Short = 1 To 52
            ' 7,000 guests each week against a capacity of 1,000 make the park busy.
            park.SetProjectRev_Guests(7000, week)
        Next
        For slot As Short = 1 To 1000
            ' Slots holding 0 are empty, and every attraction in use is marked finished.
            If park.GetAttractionID(slot) > 0 Then AttractionList.Item(park.GetAttractionID(slot)).TurnCompleted = 1
        Next
        GameFile.GameWeek = 30
        Dim owned As Long = park.LandOwned
        ' This gives company 2 enough cash to pay for the expansion.
        CompanyList.Item(2).Money = 900000000

        ResolveTurn()

        Assert.True(park.LandOwned > owned)
        Assert.True(park.LandOwned <= 6450000)
        Assert.Contains(Enumerable.Range(1, TransactionList.Count).Select(Function(i) TransactionList.Item(i)), Function(t) t.CompanyID = 2 And t.GetAction.Contains("has expanded " & park.GetProjectName))
    End Sub

End Class
