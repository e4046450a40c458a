Public Class frmEmail

	Dim EmailGridRow As Short 'stores current highlighted row
	Dim EmailId As Short
	Dim FromCompany As Short
	Dim DeleteEmail As Boolean
	Dim EmailType As String
	Dim FillEmailGrid As Boolean
	Dim ButList As DataTable = New DataTable()
	Private butAction() As Button
	Private BoldRowFont As Font
	Private RegularRowFont As Font

	Private Sub frmEmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		'Make sure form is sized & positioned correctly
		MdiParent = frmBackground
		Me.Visible = False
		' Centres the form over the background form. Background 1024 wide and form 921 gives an
		' offset of Int(51.5) = 51.
		Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
		Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)
		Me.Visible = True

		'initializes control array
		butAction = getControlArray(Me, "butAction", "")
		For i As Short = 1 To 3
			AddHandler butAction(i).Click, AddressOf butAction_Click
		Next i

		'set email grid id to zero
		EmailId = 0

		' Column order is date, subject, sender, due flag, ID. Code elsewhere reads column 3 for
		' the due flag and column 4 for the record ID by index.
		ButList.Columns.Add("", GetType(String))
		ButList.Columns.Add("", GetType(String))
		ButList.Columns.Add("", GetType(String))
		ButList.Columns.Add("", GetType(String))
		ButList.Columns.Add("", GetType(Short))
		EmailGridSource.DataSource = ButList
		EmailGrid.DataSource = EmailGridSource

		EmailGrid.Columns(0).Width = 75
		EmailGrid.Columns(1).Width = 410
		EmailGrid.Columns(2).Width = 325
		EmailGrid.Columns(3).Width = 30
		' The ID column is kept but hidden, because it is the key for every database lookup.
		EmailGrid.Columns(4).Visible = False

	End Sub

	Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		'exit form
		Me.Close()
	End Sub


	Private Sub EmailGrid_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles EmailGrid.CellClick

		'Selects new row and shows the email

		If EmailGrid.RowCount > 0 Then
			EmailGridRow = EmailGrid.CurrentRow.Index
			EmailId = CShort(EmailGrid.Item(4, EmailGridRow).Value)
			ShowEmailContent()
		End If

	End Sub


	Private Sub EmailGrid_SelectionChanged(sender As Object, e As EventArgs) Handles EmailGrid.SelectionChanged

		'Selects new row and shows the email

		If FillEmailGrid And EmailGrid.Visible And EmailGrid.RowCount > 0 Then
			EmailGridRow = EmailGrid.CurrentRow.Index
			EmailId = CShort(EmailGrid.Item(4, EmailGridRow).Value)
			ShowEmailContent()
		End If

	End Sub


	Private Sub butAction_Click(sender As Object, e As EventArgs)

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		'Only one action can be taken per email and no more ...
		'Must disable the other action buttons
		Dim AnswerIndex As Short

		' All three buttons are disabled whichever one was pressed, so only one answer can be
		' given per email.
		For i As Short = 1 To 3
			If CStr(butAction(i).Name) = sender.name Then
				AnswerIndex = i
			End If
			butAction(i).Enabled = False
		Next i

	End Sub


	Public Sub ShowEmail()

		'Should this email form display
		InitializeEmail()

		' The new-email bell stays off while the inbox is open. CheckEmail turns it back on after
		' listing.
		EmailSoundPlay = False		' Stop the new email bell from ringing
		frmPowerBar.labMessage.Text = ""

		' Call the email query sub
		CheckEmail()

		' Show First Email in List if available
		FillEmailGrid = True

		If EmailGrid.RowCount > 0 Then
			EmailGridRow = EmailGrid.CurrentRow.Index
			EmailId = CShort(EmailGrid.Item(4, EmailGridRow).Value)
			ShowEmailContent()
		End If

	End Sub


	Private Sub InitializeEmail()
		'Blank out the email text box and disable the delete, action, etc buttons

		txtEmail.Text = ""
		labFrom.Text = ""
		labSubject.Text = ""
		labDate.Text = ""

		For i As Integer = 1 To 3
			butAction(i).Text = ""
			butAction(i).Enabled = False
		Next i

		butLast.Enabled = False
		butNext.Enabled = False
		butDelete.Enabled = False

	End Sub


    Public Sub CheckEmail()

        Dim autodbfile As String
        Dim NewDB As DAO.Database
        Dim EmailsList As DAO.Recordset
        Dim TestString As String
        Dim Count As Short
        Dim UnRead As Short

        'If on network, use local copy of Company file
        autodbfile = My.Application.Info.DirectoryPath & "\saves\" & CompanyList.Item(CompanyLoaded).GetCompanyName & ".pyr"
        ' All reads and writes use the company file in the saves folder root. If it is not there,
        ' it is copied in from the current save's folder first.
        If fileExists(autodbfile) = True Then
        Else
			'Make local copy of Company file
			Dim file1 As String
			Dim CurPath As String
			CurPath = My.Application.Info.DirectoryPath & "\saves\" & GameFile.GetSaveName & "\"

			file1 = Dir$(CurPath & CompanyList.Item(CompanyLoaded).GetCompanyName & ".pyr")
			FileCopy(CurPath & file1, My.Application.Info.DirectoryPath & "\saves\" & file1)
		End If

		'Delete the contents of the email list
		ButList.Clear()

		' Opened exclusive and read-only because this only lists messages. The later opens are
		' exclusive and writable.
		NewDB = DAODBEngine_definst.OpenDatabase(autodbfile, True, True, ";pwd=DB_PASSWORD")

		'Get all the email records, newest turn first
		EmailsList = NewDB.OpenRecordset("SELECT * FROM Emails ORDER BY Turn DESC")
		Count = 0
		UnRead = 0
		If BoldRowFont Is Nothing Then BoldRowFont = New Font(EmailGrid.Font, FontStyle.Bold)
		If RegularRowFont Is Nothing Then RegularRowFont = New Font(EmailGrid.Font, FontStyle.Regular)
        Do Until EmailsList.EOF
            If EmailsList.Fields("CompanyID").Value = CompanyLoaded Then
                Count = Count + 1
                ' "Y" marks an email whose action is still open and due: action needed, not yet
                ' taken, and sent this turn or last. At turn 12, only emails from turns 11 and 12
                ' qualify.
                If EmailsList.Fields("ActionNeeded").Value = 1 And EmailsList.Fields("ActionTaken").Value = 0 And (GameFile.TurnNum = EmailsList.Fields("Turn").Value Or GameFile.TurnNum = EmailsList.Fields("Turn").Value + 1) Then
                    TestString = "Y"
                Else
                    TestString = " "
                End If
                ButList.Rows.Add(GetEmailDate(EmailsList.Fields("GameWeek").Value, GameFile.GameYear), EmailsList.Fields("Subject").Value, EmailsList.Fields("From").Value, TestString, EmailsList.Fields("ID").Value)
                'Format the unread emails in bold lettering
                If EmailsList.Fields("Read").Value = 0 Then
                    ' Count counts only this company's rows, so Count - 1 is the grid row just
                    ' added from ButList. The row must be added before it can be styled.
                    EmailGrid.Rows(Count - 1).DefaultCellStyle.Font = BoldRowFont
                    UnRead = UnRead + 1
                Else
                    EmailGrid.Rows(Count - 1).DefaultCellStyle.Font = RegularRowFont
                End If
            End If
            EmailsList.MoveNext()
        Loop

        EmailsList.Close()
        EmailsList = Nothing

        NewDB.Close()
        NewDB = Nothing

        EmailSoundPlay = True

        ' With no messages the grid is hidden, so SelectionChanged and the first-message display
        ' in ShowEmail do nothing.
        If Count = 0 Then
            EmailGrid.Enabled = False
            EmailGrid.Visible = False
            butDelete.Enabled = False
        Else
            EmailGrid.Visible = True
            EmailGrid.Enabled = True
            ' The first message is the current row, as binding makes it on Windows; Mono leaves none.
            EmailGrid.CurrentCell = EmailGrid.Item(0, 0)
        End If

        EmailGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        EmailGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

    End Sub


	Private Sub butNext_Click(sender As Object, e As EventArgs) Handles butNext.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		EmailGridRow = EmailGridRow + 1
		EmailId = CShort(EmailGrid.Item(4, EmailGridRow).Value)
		ShowEmailContent()

	End Sub


	Private Sub butLast_Click(sender As Object, e As EventArgs) Handles butLast.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		EmailGridRow = EmailGridRow - 1
		EmailId = CShort(EmailGrid.Item(4, EmailGridRow).Value)
		ShowEmailContent()
	End Sub


	Private Sub butDelete_Click(sender As Object, e As EventArgs) Handles butDelete.Click

		PlayNonLoopSound(True, "\audio\interface\beep.wav")
		'This button does one of two things.  It either works on just the selected email or it checks the box
		'to delete all messages.  If checked delete everything in the emails list.
		If chkDeleteAll.CheckState = CheckState.Unchecked Then

			EmailId = CShort(EmailGrid.Item(4, EmailGridRow).Value)

			'Make sure player has selected an answer for this email (if there is one)
			If butAction(1).Enabled = True Or butAction(2).Enabled = True Or butAction(3).Enabled = True Then
				MsgBox("You cannot delete this email until you perform an action!")
			Else
				DeleteEmailRecord()
			End If

		Else

			'Delete all the email
			DeleteEmail = False
			'Loop until all emails are deleted unless you run into an email that cannot be deleted yet
			Do Until EmailGrid.RowCount = 0 Or DeleteEmail = True

				' DeleteEmailRecord rebuilds the list after every delete, so the next message is
				' always at row 0.
				EmailGridRow = 0
				EmailId = CShort(EmailGrid.Item(4, EmailGridRow).Value)

				If butAction(1).Enabled = True Or butAction(2).Enabled = True Or butAction(3).Enabled = True Then
					MsgBox("You cannot delete this email until you perform an action!")
					' Stops the loop. Without it the same undeletable top row would be retried
					' forever.
					DeleteEmail = True
				Else
					DeleteEmailRecord()
				End If

			Loop

		End If

	End Sub


	Private Sub DeleteEmailRecord()

        Dim dbfile As String
        Dim NewDB As DAO.Database

        'Check that the email is not read, unactioned and due
        If EmailGrid.Item(3, EmailGridRow).Value = "Y" Then		'Column 3 displays "Y" if email is due to be acted on
            MsgBox("You cannot delete this email until you perform an action!")
            ' Tells the delete-all loop in butDelete_Click to stop.
            DeleteEmail = True
        Else
			dbfile = My.Application.Info.DirectoryPath & "\saves\" & CompanyList.Item(CompanyLoaded).GetCompanyName & ".pyr"
			DAODBEngine_definst.SetOption(62, 15000) 'windows registry
			NewDB = DAODBEngine_definst.OpenDatabase(dbfile, True, False, ";pwd=DB_PASSWORD")
			Dim TestRS As DAO.Recordset
			TestRS = NewDB.OpenRecordset("SELECT * FROM Emails WHERE ID = " & EmailId)

			'Delete the email record
			TestRS.Delete()

			TestRS.Close()
			TestRS = Nothing

			NewDB.Close()
			NewDB = Nothing
		End If

		'Start a new Email cycle
		EmailGridRow = -1
		InitializeEmail()
		' Hiding the grid makes SelectionChanged ignore selections while the list is rebuilt.
		' Otherwise each refill would load a message and mark it read.
		EmailGrid.Visible = False
		CheckEmail()

	End Sub


	Private Sub ShowEmailContent()

        Dim dbfile As String
        Dim NewDB As DAO.Database
        Dim TestRS As DAO.Recordset
        Dim EmailTurn As Short

        'Must be using the local copy of the data base
        dbfile = My.Application.Info.DirectoryPath & "\saves\" & CompanyList.Item(CompanyLoaded).GetCompanyName & ".pyr"
        DAODBEngine_definst.SetOption(62, 15000) 'windows registry
        NewDB = DAODBEngine_definst.OpenDatabase(dbfile, True, False, ";pwd=DB_PASSWORD")

        TestRS = NewDB.OpenRecordset("SELECT * FROM Emails WHERE ID = " & EmailId)

        'Fill in the Email text heading with from, date and text from email
        labFrom.Text = TestRS.Fields("From").Value
        labDate.Text = GetTransDate(TestRS.Fields("GameWeek").Value, GameFile.GameYear)
        EmailTurn = TestRS.Fields("Turn").Value
        labSubject.Text = TestRS.Fields("Subject").Value
        txtEmail.Text = TestRS.Fields("Message").Value
        FromCompany = TestRS.Fields("CompanyID").Value

        EmailType = TestRS.Fields("Type").Value

        'Set the email to read
        TestRS.Edit()
        TestRS.Fields("Read").Value = 1
        TestRS.Update(1, False)
        TestRS.Close()
        TestRS = Nothing

        NewDB.Close()
        NewDB = Nothing

        'Set the next and last buttons, depending on the selected row
        If EmailGridRow = 0 Then
            butLast.Enabled = False
        Else
            butLast.Enabled = True
        End If

        If EmailGridRow = EmailGrid.RowCount - 1 Then
            butNext.Enabled = False
        Else
            butNext.Enabled = True
        End If

        butDelete.Enabled = True

        'Check that the email is not unread, unactioned and due
        If EmailGrid.Item(3, EmailGridRow).Value = "Y" Then
            Exit Sub
        Else
            butAction(1).Text = " "
            butAction(2).Text = " "
            butAction(3).Text = " "
            butAction(1).Enabled = False
            butAction(2).Enabled = False
            butAction(3).Enabled = False
            Exit Sub
        End If

    End Sub

End Class
