''' <summary>
''' Adds two finished venues owned by company 1, refreshes the home page at week 2, and fires its
''' InfoTimer by invoking Timer's protected OnTick through reflection. Each call is then exactly one
''' tick with no waiting. The first tick shows the first venue and the second tick shows the next.
''' </summary>
Public Class HomeTests

    <Fact>
    Public Sub HomeInfoTurnsToTheNextVenueOnEachTick()
        PlayNewGame("home")
        For Each name As String In {"Alpha Park", "Beta Park"}
            Dim venue As New clsProject With {.ProjectID = ProjectList.Count + 1, .ProjectOwner = 1, .ProjectType = 1, .TurnCompleted = 1}
            venue.SetProjectName(name)
            venue.SetProjectRev_Guests(300, 1)
            venue.SetProjectCapacity(600, 1)
            ProjectList.Add(venue)
        Next
        GameFile.GameWeek = 2
        Forms.frmHome.UpdateHome()
        Dim tick As Reflection.MethodInfo = GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

        tick.Invoke(Forms.frmHome.InfoTimer, {EventArgs.Empty})
        Assert.Equal({"Alpha Park", "300 guests", "50% of capacity"}, {Forms.frmHome.Label1.Text, Forms.frmHome.Label2.Text, Forms.frmHome.Label3.Text})
        Assert.Equal("", Forms.frmHome.Label4.Text)

        tick.Invoke(Forms.frmHome.InfoTimer, {EventArgs.Empty})
        Assert.Equal("Beta Park", Forms.frmHome.Label1.Text)
    End Sub

End Class
