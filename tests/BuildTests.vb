Public Class BuildTests

    Private Shared Sub MapClick(ByVal map As Control, ByVal x As Integer, ByVal y As Integer)
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(map, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>A new theme park of the player's, and two rides placed on its map.</summary>
    Private Shared Function ThemeParkWithTwoRides() As clsProject
        PlayNewGame("park")
        Messages.Clear()
        Click(Forms.frmTopBar.butBuild)
        Click(Forms.frmBuild.imgNewTheme)
        Forms.frmBuildThemePark.txtParkName.Text = "Lakeside"
        Click(Forms.frmBuildThemePark.butConfirm)
        Click(Forms.frmTopBar.butBuild)
        Click(Forms.frmBuild.imgEditTheme)
        For Each place As Point In {New Point(40, 60), New Point(200, 150)}
            Forms.frmBuildThemeParkAdd.chkAttraction1.Checked = False
            Click(Forms.frmBuildThemeParkAdd.chkAttraction1)
            Forms.frmBuildThemeParkAdd.cmbAttraction.SelectedIndex = If(place.X = 40, 0, 1)
            Click(Forms.frmBuildThemeParkAdd.butConfirm)
            MapClick(Forms.frmBuildThemeParkAdd.fraPark, place.X, place.Y)
        Next
        Return ProjectList.Item(ProjectList.Count)
    End Function

    <Fact>
    Public Sub ThemeParkGetsRidesPlacedOnItsMap()
        Dim park As clsProject = ThemeParkWithTwoRides()

        Assert.Equal("Lakeside", park.GetProjectName)
        Assert.Equal(1S, park.ProjectOwner)
        Dim first As clsAttraction = AttractionList.Item(park.GetAttractionID(1))
        Dim second As clsAttraction = AttractionList.Item(park.GetAttractionID(2))
        Assert.Equal({40S, 60S, 200S, 150S}, {first.AttractionX, first.AttractionY, second.AttractionX, second.AttractionY})
        Assert.Equal({1S, 2S}, {first.RideID, second.RideID})
        Assert.Equal(park.ProjectID, CInt(second.InProject))
        Assert.Equal(2, Forms.frmBuildThemeParkAdd.fraPark.Controls.Count)
        Assert.Equal(1000000000L - park.ProjectCost, CompanyList.Item(1).Money)
        Assert.Equal(2, Messages.Count)
        Assert.All(Messages, Sub(m) Assert.StartsWith("Attraction Scheduled! - Please click on the map", m))
    End Sub

    <Fact>
    Public Sub PropertyMapShowsAMarkerAtEachAttraction()
        Dim park As clsProject = ThemeParkWithTwoRides()
        Click(Forms.frmTopBar.butManage)
        Forms.frmManage.cmbVenue.SelectedValue = CShort(park.ProjectID)

        Click(Forms.frmManage.butViewMap)

        Assert.True(Forms.frmPropertyMap.Visible)
        Dim markers As Point() = Forms.frmPropertyMap.fraPark.Controls.Cast(Of Control).Select(Function(c) c.Location).ToArray()
        Assert.Equal({New Point(40, 60), New Point(200, 150)}, markers)
    End Sub

End Class
