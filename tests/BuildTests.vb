''' <summary>
''' Drives the game's build screens by clicking their controls and checks what the clicks leave in
''' the shared game lists. The lists are ProjectList, AttractionList and CompanyList, read 1-based,
''' plus Messages and Errors. Each test starts a game through PlayNewGame, and three of them build
''' on ThemeParkWithTwoRides. That helper founds a park, adds zones, and confirms and places two
''' rides, so the later tests can read that park back on the Manage, Property Map and Expand
''' screens. Messages is cleared before a step whose messages are counted, so earlier messages don't
''' count.
''' </summary>
Public Class BuildTests

    Private Shared Sub MapClick(ByVal map As Control, ByVal x As Integer, ByVal y As Integer)
        ' Control.OnMouseClick is protected, so reflection calls it to raise MouseClick as a left,
        ' single click at (x, y) on the map would.
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(map, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>A new theme park of the player's with zones North and East, and two rides placed on its map, the first in East.</summary>
    Private Shared Function ThemeParkWithTwoRides() As clsProject
        PlayNewGame("park")
        Messages.Clear()
        Click(Forms.frmTopBar.butBuild)
        Click(Forms.frmBuild.imgNewTheme)
        Forms.frmBuildThemePark.txtParkName.Text = "Lakeside"
        Click(Forms.frmBuildThemePark.butConfirm)
        Click(Forms.frmTopBar.butBuild)
        Click(Forms.frmBuild.imgEditTheme)
        For Each zone As String In {"North", "East"}
            Click(Forms.frmBuildThemeParkAdd.butNewZone)
            Forms.frmBuildThemeParkAdd.txtZoneName.Text = zone
            Click(Forms.frmBuildThemeParkAdd.butEditZone)
        Next
        For Each place As Point In {New Point(40, 60), New Point(200, 150)}
            ' The first ride takes zone index 0 and the second index 1. The test below expects
            ' these to be stored as ZoneID 2 and 1.
            Forms.frmBuildThemeParkAdd.cmbZones.SelectedIndex = If(place.X = 40, 0, 1)
            ' A click toggles the box, so unchecking it first means the click leaves it checked on
            ' every pass, whatever the pass before left.
            Forms.frmBuildThemeParkAdd.chkAttraction1.Checked = False
            Click(Forms.frmBuildThemeParkAdd.chkAttraction1)
            Forms.frmBuildThemeParkAdd.cmbAttraction.SelectedIndex = If(place.X = 40, 0, 1)
            Click(Forms.frmBuildThemeParkAdd.butConfirm)
            ' Confirm only schedules the ride. This click on the park frame places it at that
            ' point, and the test reads these points back as the ride's X and Y.
            MapClick(Forms.frmBuildThemeParkAdd.fraPark, place.X, place.Y)
        Next
        ' The park just founded is the last project in the 1-based list.
        Return ProjectList.Item(ProjectList.Count)
    End Function

    <Fact>
    Public Sub ThemeParkGetsRidesPlacedOnItsMap()
        Dim park As clsProject = ThemeParkWithTwoRides()

        Assert.Equal("Lakeside", park.GetProjectName)
        Assert.Equal(1S, park.ProjectOwner)
        Dim first As clsAttraction = AttractionList.Item(park.GetAttractionID(1))
        Dim second As clsAttraction = AttractionList.Item(park.GetAttractionID(2))
        ' Each ride keeps the exact map point it was clicked at: (40, 60) and (200, 150).
        Assert.Equal({40S, 60S, 200S, 150S}, {first.AttractionX, first.AttractionY, second.AttractionX, second.AttractionY})
        Assert.Equal({1S, 2S}, {first.RideID, second.RideID})
        Assert.Equal({2S, 1S}, {first.ZoneID, second.ZoneID})
        Assert.Equal(park.ProjectID, CInt(second.InProject))
        Assert.Equal(2, Forms.frmBuildThemeParkAdd.fraPark.Controls.Count)
        ' The player's company is expected to start with 1,000,000,000, so this checks that all
        ' the setup spent is what ProjectCost records.
        Assert.Equal(1000000000L - park.ProjectCost, CompanyList.Item(1).Money)
        ' One "Attraction Scheduled!" message for each confirmed ride, counted from the Clear in
        ' the helper.
        Assert.Equal(2, Messages.Count)
        Assert.All(Messages, Sub(m) Assert.StartsWith("Attraction Scheduled! - Please click on the map", m))
    End Sub

    <Fact>
    Public Sub PropertyMapShowsAMarkerAtEachAttraction()
        Dim park As clsProject = ThemeParkWithTwoRides()
        Click(Forms.frmTopBar.butManage)
        ' The value is given as a Short to match the type of the values in the list. A boxed
        ' Integer would not equal a boxed Short, so no item would be chosen.
        Forms.frmManage.cmbVenue.SelectedValue = CShort(park.ProjectID)
        Forms.frmManage.cmbZones.SelectedIndex = 1
        ' With zone index 1 chosen, only the first ride is listed.
        Assert.Equal({park.GetAttractionID(1)}, Forms.frmManage.cmbAttraction.Items.Cast(Of ValueDescriptionPair).Select(Function(p) CShort(p.Value)).ToArray())

        Click(Forms.frmManage.butViewMap)

        Assert.True(Forms.frmPropertyMap.Visible)
        Dim markers As Point() = Forms.frmPropertyMap.fraPark.Controls.Cast(Of Control).Select(Function(c) c.Location).ToArray()
        ' One marker for each attraction, at the same points and in the order they were placed.
        Assert.Equal({New Point(40, 60), New Point(200, 150)}, markers)
    End Sub

    <Fact>
    Public Sub WaterParkDistrictAndHotelAreFounded()
        PlayNewGame("venues")
        ' With no venue yet, Expand offers no Confirm.
        Click(Forms.frmTopBar.butBuild)
        Click(Forms.frmBuild.imgExpand)
        Assert.False(Forms.frmExpand.butConfirm.Visible)
        For Each venue As KeyValuePair(Of Control, Form) In {
                New KeyValuePair(Of Control, Form)(Forms.frmBuild.imgNewWater, Forms.frmBuildWaterPark),
                New KeyValuePair(Of Control, Form)(Forms.frmBuild.imgNewDistrict, Forms.frmBuildDistrict),
                New KeyValuePair(Of Control, Form)(Forms.frmBuild.imgNewHotel, Forms.frmBuildHotel)}
            Click(Forms.frmTopBar.butBuild)
            Click(venue.Key)
            ' Each founding form's button is found by name, searching child controls as well, and
            ' the first match is clicked.
            Click(CType(venue.Value.Controls.Find("butConfirm", True)(0), Control))
        Next

        Dim types As Short() = Enumerable.Range(1, ProjectList.Count).Select(Function(i) ProjectList.Item(i)).Where(Function(p) p.ProjectOwner = 1).Select(Function(p) p.ProjectType).ToArray()
        ' The player's projects in founding order: water park, district, hotel.
        Assert.Equal({2S, 4S, 3S}, types)
        Assert.Empty(Errors)

        Click(Forms.frmTopBar.butBuild)
        Click(Forms.frmBuild.imgEditWater)
        ' The attraction count is taken here so the two refused confirms below can be shown to add
        ' nothing.
        Dim attractions As Integer = AttractionList.Count
        Messages.Clear()
        Click(Forms.frmBuildWaterParkAdd.butConfirm)
        Assert.Equal({"You need to fill out all attraction information first!"}, Messages.ToArray())
        Assert.Equal(attractions, AttractionList.Count)

        ' A district's snack stand with size and type but no theme or quality is not built free.
        Click(Forms.frmTopBar.butBuild)
        Click(Forms.frmBuild.imgEditDistrict)
        Click(Forms.frmBuildEntDistrctAdd.chkAttraction1)
        Forms.frmBuildEntDistrctAdd.cmbSize.SelectedIndex = 0
        Forms.frmBuildEntDistrctAdd.cmbType.SelectedIndex = 0
        Messages.Clear()
        Click(Forms.frmBuildEntDistrctAdd.butConfirm)
        Assert.Equal({"You need to fill out all attraction information first!"}, Messages.ToArray())
        Assert.Equal(attractions, AttractionList.Count)
    End Sub

    <Fact>
    Public Sub LandIsBoughtAndAVenueClosed()
        Dim park As clsProject = ThemeParkWithTwoRides()
        Dim owned As Long = park.LandOwned
        Click(Forms.frmTopBar.butBuild)
        Click(Forms.frmBuild.imgExpand)
        Forms.frmExpand.cmbVenue.SelectedValue = CShort(park.ProjectID)
        ' The acre the box opens with is charged for.
        Dim money As Long = CompanyList.Item(1).Money
        Click(Forms.frmExpand.butConfirm)
        Assert.True(CompanyList.Item(1).Money < money)
        ' A part acre is rounded for the land as it is for the cost.
        Forms.frmExpand.txtAcres.Text = "10.4"
        Click(Forms.frmExpand.butConfirm)
        ' The default acre adds 43000, and 10.4 acres is rounded to 10, adding 430000.
        Assert.Equal(owned + 43000 + 430000, park.LandOwned)

        ' With no zone chosen, both of the park's rides are listed.
        Assert.Equal(2, Forms.frmExpand.cmbAttraction.Items.Count)
        Forms.frmExpand.cmbZones.SelectedIndex = 1
        Assert.Equal({park.GetAttractionID(1)}, Forms.frmExpand.cmbAttraction.Items.Cast(Of ValueDescriptionPair).Select(Function(p) CShort(p.Value)).ToArray())
        Click(Forms.frmTopBar.butBuild)
        Click(Forms.frmBuild.imgNewWater)
        ' The new water park becomes the last project, and it has no attractions.
        Click(Forms.frmBuildWaterPark.butConfirm)
        Click(Forms.frmTopBar.butBuild)
        Click(Forms.frmBuild.imgExpand)
        Forms.frmExpand.cmbVenue.SelectedValue = CShort(ProjectList.Count)
        Assert.Equal(0, Forms.frmExpand.cmbAttraction.Items.Count)
        ' Closing with no attraction chosen frees nothing.
        Dim avail As Long = ProjectList.Item(ProjectList.Count).LandAvail
        Click(Forms.frmExpand.butCloseVenue)
        Assert.Equal(avail, ProjectList.Item(ProjectList.Count).LandAvail)
        Forms.frmExpand.cmbVenue.SelectedValue = CShort(park.ProjectID)

        Forms.frmExpand.chkCloseAll.Checked = True
        ' With Close All checked, the whole venue closes. Both the park and its attractions are
        ' marked with owner -1.
        Click(Forms.frmExpand.butCloseVenue)
        Assert.Equal(-1S, park.ProjectOwner)
        Assert.Equal(-1S, AttractionList.Item(park.GetAttractionID(1)).AttractionOwner)
    End Sub

End Class
