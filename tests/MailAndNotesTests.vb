Imports Mono.Data.Sqlite

Public Class MailAndNotesTests

    ''' <summary>
    ''' Opens a save file under saves by its relative path and returns the first column of the first
    ''' row; both Using blocks close the command and connection as the Return leaves them.
    ''' </summary>
    Private Shared Function Scalar(ByVal file As String, ByVal sql As String) As Object
        Using db As New SqliteConnection("Data Source=" & IO.Path.Combine(Folder, "saves", file))
            db.Open()
            Using cmd As New SqliteCommand(sql, db)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub HotSeatGameGivesEachHumanItsOwnFileAndWelcome()
        NewGame("hotseat", Forms.frmCreate.chkMPHot, humans:=2)

        Assert.True(CompanyList.Item(2).IsHuman)
        ' Each human gets its own .pyr named after its company, holding three emails for its
        ' CompanyID.
        Assert.Equal(3L, CLng(Scalar(IO.Path.Combine("hotseat", "Company 1.pyr"), "SELECT COUNT(*) FROM Emails WHERE CompanyID = 1")))
        Assert.Equal(3L, CLng(Scalar(IO.Path.Combine("hotseat", "Player 2.pyr"), "SELECT COUNT(*) FROM Emails WHERE CompanyID = 2")))
        ' Computer companies get no file of their own.
        Assert.False(IO.File.Exists(IO.Path.Combine(Folder, "saves", "hotseat", CompanyList.Item(3).GetCompanyName & ".pyr")))
    End Sub

    <Fact>
    Public Sub EmailIsReadAndDeletedOneOrAll()
        PlayNewGame("mail")

        Click(Forms.frmTopBar.butEmail)
        Assert.Equal("Welcome To Park Wars!", Forms.frmEmail.labSubject.Text)
        ' Opening the mail page marks the shown email read.
        Assert.Equal(1L, CLng(Scalar("Company 1.pyr", "SELECT COUNT(*) FROM Emails WHERE Read = 1")))

        Click(Forms.frmEmail.butDelete)
        ' Deleting one email leaves 2 of the 3, both in the file and in the grid.
        Assert.Equal(2L, CLng(Scalar("Company 1.pyr", "SELECT COUNT(*) FROM Emails")))
        Assert.Equal(2, Forms.frmEmail.EmailGrid.RowCount)

        Forms.frmEmail.chkDeleteAll.Checked = True
        Click(Forms.frmEmail.butDelete)
        Assert.Equal(0L, CLng(Scalar("Company 1.pyr", "SELECT COUNT(*) FROM Emails")))
        Assert.False(Forms.frmEmail.EmailGrid.Visible)
    End Sub

    <Fact>
    Public Sub AnsweringAnActionDisablesTheOtherAnswers()
        PlayNewGame("action")
        Click(Forms.frmTopBar.butEmail)
        ' All three answers are enabled by hand so the check holds whichever actions the shown
        ' email offers.
        Forms.frmEmail.butAction1.Enabled = True
        Forms.frmEmail.butAction2.Enabled = True
        Forms.frmEmail.butAction3.Enabled = True

        Click(Forms.frmEmail.butAction2)

        Assert.False(Forms.frmEmail.butAction1.Enabled Or Forms.frmEmail.butAction2.Enabled Or Forms.frmEmail.butAction3.Enabled)
    End Sub

    <Fact>
    Public Sub NoteIsKeptWhenTheNotepadCloses()
        PlayNewGame("notes")

        Click(Forms.frmTopBar.butClipboard)
        ' A company without a note is shown the word none, and a new game's Notes table starts
        ' empty.
        Assert.Equal("none", Forms.frmNotes.txtNotes.Text)
        Forms.frmNotes.txtNotes.Text = "Buy land by the lake"
        ' Closing the notepad is the step that writes the note to the Notes table.
        Forms.frmNotes.Close()

        Assert.Equal("Buy land by the lake", CStr(Scalar("Company 1.pyr", "SELECT Note FROM Notes WHERE CompanyID = 1")))
        Click(Forms.frmTopBar.butClipboard)
        Assert.Equal("Buy land by the lake", Forms.frmNotes.txtNotes.Text)
        Forms.frmNotes.Close()
    End Sub

    <Fact>
    Public Sub MakeTableRefusesATableThatExists()
        PlayNewGame("maketable")
        Dim working As String = IO.Path.Combine(Folder, "saves", "working.pwf")
        Dim source As DAO.Database = DAODBEngine_definst.OpenDatabase(IO.Path.Combine(Folder, "default.dat"))

        ' A SELECT INTO with an IN clause would make Awards in working.pwf, which already has that
        ' table, so the engine refuses; ThrowsAny accepts any exception type.
        Dim refused As Exception = Assert.ThrowsAny(Of Exception)(Sub() source.Execute("SELECT [Awards].*INTO[Awards]IN """ & working & """ FROM [Awards]"))
        source.Close()

        Assert.Contains("already exists", refused.Message)
    End Sub

End Class
