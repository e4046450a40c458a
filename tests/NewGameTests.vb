Imports Mono.Data.Sqlite

Public Class NewGameTests

    Private Shared Function Count(ByVal file As String, ByVal sql As String, Optional ByVal name As String = Nothing) As Long
        Using db As New SqliteConnection("Data Source=" & file)
            db.Open()
            Using cmd As New SqliteCommand(sql, db)
                cmd.Parameters.AddWithValue("@name", name)
                Return CLng(cmd.ExecuteScalar())
            End Using
        End Using
    End Function

    <Fact>
    Public Sub CreateNewKeepsNextInItsHeader()
        StartDemo()
        If Not Forms.frmMainMenu.Visible Then Forms.frmMainMenu.Show()

        ' The menu's create button acts on mouse-up, so MouseUp rather than Click drives it.
        MouseUp(Forms.frmMainMenu.butCreateNew)

        ' Bounds are in the parent's coordinates and the header's client area starts at 0,0, so
        ' this checks that Next lies within the header's area.
        Assert.True(Forms.frmCreate.imgHeader.ClientRectangle.Contains(Forms.frmCreate.butNext.Bounds))
        Click(Forms.frmCreate.butNext)
        Assert.True(Forms.frmCreate2.Visible)
        Click(Forms.frmCreate2.butCancel)
    End Sub

    <Fact>
    Public Sub SoloGameLeavesItsFilesAndWelcomeEmails()
        Dim rival As String = Nothing
        ' This runs on the second setup screen before its Next: it keeps slot 3's chosen rival
        ' name, then renames that company.
        NewGame("solo", Forms.frmCreate.chkSolo, companies:=Sub()
                                                               rival = Forms.frmCreate2.cmbPlayer3.Text
                                                               Forms.frmCreate2.txtCompany3.Text = "Renamed Leisure"
                                                           End Sub)

        Dim saves As String = IO.Path.Combine(Folder, "saves")
        Assert.True(Forms.frmLoadGame.Visible)
        Assert.Equal(5, CInt(CompanyList.Count))
        Assert.True(CompanyList.Item(1).IsHuman)
        ' A renamed computer company keeps its own settings from players.dat.
        Assert.Equal("Renamed Leisure", CompanyList.Item(3).GetCompanyName)
        ' BuildAgr is looked up in players.dat under the rival's original name, not the new one.
        Assert.Equal(Count(IO.Path.Combine(Folder, "players.dat"), "SELECT BuildAgr FROM AI_Players WHERE CompanyName = @name", rival), CLng(CompanyList.Item(3).BuildAgr))
        Assert.True(IO.File.Exists(IO.Path.Combine(saves, "solo.pwf")))
        Assert.True(IO.File.Exists(IO.Path.Combine(saves, "solo", "career.pwf")))
        ' The working file's history tables begin empty.
        For Each table As String In {"AttractionHistory", "Awards", "CompanyHistory", "ProjectHistory", "Transactions"}
            Assert.Equal(0L, Count(IO.Path.Combine(saves, "working.pwf"), "SELECT COUNT(*) FROM " & table))
        Next
        Dim pyr As String = IO.Path.Combine(saves, "solo", "Company 1.pyr")
        ' Company 1 starts with three unread welcome emails.
        Assert.Equal(3L, Count(pyr, "SELECT COUNT(*) FROM Emails WHERE CompanyID = 1 AND Read = 0"))
        Assert.Equal(0L, Count(pyr, "SELECT COUNT(*) FROM Notes"))
        ' The game folder also holds master.pyr alongside the human's file.
        Assert.True(IO.File.Exists(IO.Path.Combine(saves, "solo", "master.pyr")))
    End Sub

End Class
