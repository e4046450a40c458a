''' <summary>
''' Collects the five company slots of a new game, lets the player choose each rival and its
''' difficulty, then builds the save files and shared game objects. Load gathers the numbered
''' controls into slot-indexed arrays, fills the difficulty lists and calls loadPlayers. Its random
''' rival picks fire the player-list handlers, which load names, logos and levels. Those in turn
''' fire the level handlers that set each slot's starting funds in mCost. When Next is pressed,
''' butNext_Click copies template databases into a save folder and builds CompanyList, RideList and
''' GameFile in that order, because later steps read what earlier ones built. Mode, save name and
''' other settings are read straight from frmCreate, which must still be open.
''' </summary>
Public Class frmCreate2

    ''' <summary>
    ''' Holds back work that must wait until the controls are gathered and reparented. The Resize
    ''' handler lays out the form only when this is True, and loadPlayers does nothing unless it is
    ''' True. Load sets it False first and True just before loadPlayers.
    ''' </summary>
    Dim fromLoad As Boolean
    ''' <summary>
    ''' Slot-indexed views of the form's numbered controls, filled in Load. Slots 1 to 5 are used,
    ''' and slot 1 is always the human host company.
    ''' </summary>
    Dim cmbPlayer() As ComboBox
    Dim cmbLevel() As ComboBox
    Dim txtCompany() As TextBox
    Dim txtLogo() As TextBox
    Dim txtCPassword() As TextBox
    Dim imgLogo() As PictureBox
    Dim labFunds() As Label
    Dim abortDevelopment As Boolean
    ''' <summary>
    ''' Starting funds per slot, using indexes 1 to 5; index 0 is not used. The level handlers write
    ''' it and InitializePlayers copies it into each company's Money, so a slot whose handler never
    ''' ran starts with 0.
    ''' </summary>
    Dim mCost(5) As Long
    ''' <summary>
    ''' Set together with mCost by the level handlers: 20, 30, 50, 75 or 100 for funds of 200
    ''' million up to 1 billion.
    ''' </summary>
    Dim mLevel(5) As Short

    ''' <summary>
    ''' Builds the control arrays and moves the controls onto the header and body images. It then
    ''' fills the difficulty lists, sets the password boxes by game mode, picks random rivals and
    ''' docks the form inside frmBackground.
    ''' </summary>
    Private Sub frmCreate2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Kept False during the control setup below, so Resize events fired meanwhile do no
        ' layout.
        fromLoad = False

        ' Each array is indexed by the slot number the loops below use, 1 to 5, so the helper must
        ' return arrays holding those indexes for every prefix.
        cmbPlayer = CType(ControlArrayUtils.getControlArray(Me, "cmbPlayer", ""), ComboBox())
        cmbLevel = CType(ControlArrayUtils.getControlArray(Me, "cmbLevel", ""), ComboBox())
        txtCompany = CType(ControlArrayUtils.getControlArray(Me, "txtCompany", ""), TextBox())
        txtLogo = CType(ControlArrayUtils.getControlArray(Me, "txtLogo", ""), TextBox())
        txtCPassword = CType(ControlArrayUtils.getControlArray(Me, "txtCPassword", ""), TextBox())
        imgLogo = CType(ControlArrayUtils.getControlArray(Me, "imgLogo", ""), PictureBox())
        labFunds = CType(ControlArrayUtils.getControlArray(Me, "labFunds", ""), Label())

        ' One shared click handler serves all five logo boxes; imgLogoClick tells them apart by
        ' the sender's Name.
        For i As Short = 1 To 5

            AddHandler imgLogo(i).Click, AddressOf Me.imgLogoClick

        Next

        ' The location is converted from form coordinates to imgHeader's client coordinates before
        ' the parent changes, so the button keeps its spot on screen. Setting Parent first would
        ' make the old form-relative position count from the header's corner instead.
        butNext.Location = imgHeader.PointToClient(Me.PointToScreen(butNext.Location))
        butNext.Parent = imgHeader

        butCancel.Location = imgHeader.PointToClient(Me.PointToScreen(butCancel.Location))
        butCancel.Parent = imgHeader


        ' Each slot's controls are moved onto imgBody the same way, so they are placed relative to
        ' the body image and move with it when frmCreate2_Resize recenters the body.
        For i As Short = 1 To 5

            imgLogo(i).Location = imgBody.PointToClient(Me.PointToScreen(imgLogo(i).Location))
            imgLogo(i).Parent = imgBody

            txtCompany(i).Location = imgBody.PointToClient(Me.PointToScreen(txtCompany(i).Location))
            txtCompany(i).Parent = imgBody

            txtCPassword(i).Location = imgBody.PointToClient(Me.PointToScreen(txtCPassword(i).Location))
            txtCPassword(i).Parent = imgBody

            labFunds(i).Location = imgBody.PointToClient(Me.PointToScreen(labFunds(i).Location))
            labFunds(i).Parent = imgBody

            cmbPlayer(i).Location = imgBody.PointToClient(Me.PointToScreen(cmbPlayer(i).Location))
            cmbPlayer(i).Parent = imgBody

            cmbLevel(i).Location = imgBody.PointToClient(Me.PointToScreen(cmbLevel(i).Location))
            cmbLevel(i).Parent = imgBody

        Next

        ' The host's list runs from Beginner to Expert, while the rival lists below run the other
        ' way. Selecting index 0 here fires cmbLevel1's handler at once, which gives slot 1 the
        ' 1,000,000,000 funds of Beginner.
        cmbLevel1.Items.Clear()
        cmbLevel1.Items.Add("Beginner")
        cmbLevel1.Items.Add("Novice")
        cmbLevel1.Items.Add("Average")
        cmbLevel1.Items.Add("Tough")
        cmbLevel1.Items.Add("Expert")
        cmbLevel1.SelectedIndex = 0

        ' Rival lists start at Expert, so index 0 is the hardest. InitializePlayers turns the
        ' index into SkillSetting as 5 minus it: Expert at 0 gives 5 and Beginner at 4 gives 1. No
        ' index is selected here; the player handlers set it from each rival's stored level.
        cmbLevel2.Items.Clear()
        cmbLevel2.Items.Add("Expert")
        cmbLevel2.Items.Add("Tough")
        cmbLevel2.Items.Add("Average")
        cmbLevel2.Items.Add("Novice")
        cmbLevel2.Items.Add("Beginner")

        cmbLevel3.Items.Clear()
        cmbLevel3.Items.Add("Expert")
        cmbLevel3.Items.Add("Tough")
        cmbLevel3.Items.Add("Average")
        cmbLevel3.Items.Add("Novice")
        cmbLevel3.Items.Add("Beginner")

        cmbLevel4.Items.Clear()
        cmbLevel4.Items.Add("Expert")
        cmbLevel4.Items.Add("Tough")
        cmbLevel4.Items.Add("Average")
        cmbLevel4.Items.Add("Novice")
        cmbLevel4.Items.Add("Beginner")

        cmbLevel5.Items.Clear()
        cmbLevel5.Items.Add("Expert")
        cmbLevel5.Items.Add("Tough")
        cmbLevel5.Items.Add("Average")
        cmbLevel5.Items.Add("Novice")
        cmbLevel5.Items.Add("Beginner")

        ' Set True before loadPlayers, which skips all its work otherwise.
        fromLoad = True

        ' Password boxes are only usable in networked multiplayer; solo and hot-seat games disable
        ' them. With no mode box checked, they keep their prior state.
        If frmCreate.chkSolo.CheckState = CheckState.Checked Then

            Me.txtCPassword1.Enabled = False
            Me.txtCPassword2.Enabled = False
            Me.txtCPassword3.Enabled = False
            Me.txtCPassword4.Enabled = False
            Me.txtCPassword5.Enabled = False

        ElseIf frmCreate.chkMPReg.CheckState = CheckState.Checked Then

            Me.txtCPassword1.Enabled = True
            Me.txtCPassword2.Enabled = True
            Me.txtCPassword3.Enabled = True
            Me.txtCPassword4.Enabled = True
            Me.txtCPassword5.Enabled = True

        ElseIf frmCreate.chkMPHot.CheckState = CheckState.Checked Then

            Me.txtCPassword1.Enabled = False
            Me.txtCPassword2.Enabled = False
            Me.txtCPassword3.Enabled = False
            Me.txtCPassword4.Enabled = False
            Me.txtCPassword5.Enabled = False

        End If

        ' The random rival picks made here fire the cmbPlayer handlers, which fill each slot's
        ' name, logo, level and funds.
        loadPlayers()

        ' The direct layout call below lays out the form even if docking to fill the MDI parent
        ' raises no Resize.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        abortDevelopment = False
        frmCreate2_Resize()
        fromLoad = True


    End Sub

    ''' <summary>
    ''' Ignores Resize until Load has finished setting up the controls, then hands the work to the
    ''' parameterless layout routine.
    ''' </summary>
    Private Sub frmCreate2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If fromLoad = True Then

            frmCreate2_Resize()

        End If

    End Sub

    ''' <summary>
    ''' Stretches the header across the form and centers imgBody in the area below the top 80
    ''' pixels. For a 1024 by 680 form and an 800 by 400 body: Left = Int(224 / 2) = 112 and Top =
    ''' Int((680 - 400 - 80) / 2) + 80 = 180.
    ''' </summary>
    Private Sub frmCreate2_Resize()

        Me.imgHeader.Width = Me.Width
        Me.imgBody.Left = Int((Me.Width - Me.imgBody.Width) / 2)
        Me.imgBody.Top = Int((Me.Height - Me.imgBody.Height - 80) / 2) + 80

    End Sub

    ''' <summary>
    ''' Closes both setup pages, the first page as well as this one, so the new game is dropped
    ''' before any file has been written.
    ''' </summary>
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        frmCreate.Close()

        Me.Close()

    End Sub

    Private Sub imgLogoClick(ByVal sender As Object, ByVal e As System.EventArgs)

        'This subroutine pops up the image dialog and loads
        'the selected image to the image control that called this
        'subroutine

        Dim iResult As Integer
        Dim sFileName As String
        Dim OFD As New OpenFileDialog
        Dim i As Short
        Dim iWhich As Short

        ' Finds the slot whose logo box raised the click by comparing Names. The sender is
        ' late-bound, so this relies on it having a Name member.
        For i = 1 To 5
            If imgLogo(i).Name = sender.name Then

                iWhich = i

            End If
        Next

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Set the Initial Directory
        OFD.InitialDirectory = My.Application.Info.DirectoryPath & "\graphics\logos"

        'Set the Dialog Box Title
        OFD.Title = "Available Logos"

        'Only Display Certain File Types
        OFD.Filter = "Park Wars Logo Files|*.jpg;*.gif"

        'Show Dialog and Set iResult
        iResult = OFD.ShowDialog

        ' Any result other than Cancel loads the chosen picture into the slot's logo box; Cancel
        ' leaves the slot unchanged.
        Select Case iResult

            Case DialogResult.Cancel

                'Do Nothing

            Case Else

                'Set the Variable to the Selected File Name
                sFileName = OFD.FileName
                ' Only the file name, without its folder, is kept here; InitializePlayers later
                ' passes this text to SetCompanyLogo.
                txtLogo(iWhich).Text = OFD.SafeFileName
                'Display the Selected Image
                imgLogo(iWhich).Image = Image.FromFile(sFileName.Replace("\", "/"))

        End Select

    End Sub

    ''' <summary>
    ''' Host slot funds: easier levels give more money, from Beginner at index 0 with 1,000,000,000
    ''' down to Expert at index 4 with 200,000,000. Unlike the rival handlers, it does not look at a
    ''' player list, since slot 1 has none.
    ''' </summary>
    Private Sub cmbLevel1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLevel1.SelectedIndexChanged

        If cmbLevel1.SelectedIndex = 0 Then
            labFunds(1).Text = "$1,000,000,000"
            mCost(1) = 1000000000
            mLevel(1) = 100
        ElseIf cmbLevel1.SelectedIndex = 1 Then
            labFunds(1).Text = "$750,000,000"
            mCost(1) = 750000000
            mLevel(1) = 75
        ElseIf cmbLevel1.SelectedIndex = 2 Then
            labFunds(1).Text = "$500,000,000"
            mCost(1) = 500000000
            mLevel(1) = 50
        ElseIf cmbLevel1.SelectedIndex = 3 Then
            labFunds(1).Text = "$350,000,000"
            mCost(1) = 350000000
            mLevel(1) = 30
        ElseIf cmbLevel1.SelectedIndex = 4 Then
            labFunds(1).Text = "$200,000,000"
            mCost(1) = 200000000
            mLevel(1) = 20
        End If

    End Sub

    ''' <summary>
    ''' Funds for slot 2 depend on who holds it. For a rival, player index above 0, a harder level
    ''' gives the rival more money: Expert at index 0 gives 1,000,000,000. For a human, index 0, the
    ''' list is read the other way so an easier level still means more money: Expert gives
    ''' 200,000,000 and Beginner at index 4 gives 1,000,000,000. A player index of -1 leaves the
    ''' slot unchanged.
    ''' </summary>
    Private Sub cmbLevel2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLevel2.SelectedIndexChanged

        If cmbPlayer2.SelectedIndex > 0 Then
            If cmbLevel2.SelectedIndex = 0 Then
                labFunds(2).Text = "$1,000,000,000"
                mCost(2) = 1000000000
                mLevel(2) = 100
            ElseIf cmbLevel2.SelectedIndex = 1 Then
                labFunds(2).Text = "$750,000,000"
                mCost(2) = 750000000
                mLevel(2) = 75
            ElseIf cmbLevel2.SelectedIndex = 2 Then
                labFunds(2).Text = "$500,000,000"
                mCost(2) = 500000000
                mLevel(2) = 50
            ElseIf cmbLevel2.SelectedIndex = 3 Then
                labFunds(2).Text = "$350,000,000"
                mCost(2) = 350000000
                mLevel(2) = 30
            ElseIf cmbLevel2.SelectedIndex = 4 Then
                labFunds(2).Text = "$200,000,000"
                mCost(2) = 200000000
                mLevel(2) = 20
            End If

        ElseIf cmbPlayer2.SelectedIndex = 0 Then

            If cmbLevel2.SelectedIndex = 0 Then
                labFunds(2).Text = "$200,000,000"
                mCost(2) = 200000000
                mLevel(2) = 20
            ElseIf cmbLevel2.SelectedIndex = 1 Then
                labFunds(2).Text = "$350,000,000"
                mCost(2) = 350000000
                mLevel(2) = 30
            ElseIf cmbLevel2.SelectedIndex = 2 Then
                labFunds(2).Text = "$500,000,000"
                mCost(2) = 500000000
                mLevel(2) = 50
            ElseIf cmbLevel2.SelectedIndex = 3 Then
                labFunds(2).Text = "$750,000,000"
                mCost(2) = 750000000
                mLevel(2) = 75
            ElseIf cmbLevel2.SelectedIndex = 4 Then
                labFunds(2).Text = "$1,000,000,000"
                mCost(2) = 1000000000
                mLevel(2) = 100
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same funds rules as cmbLevel2_SelectedIndexChanged, applied to slot 3.
    ''' </summary>
    Private Sub cmbLevel3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLevel3.SelectedIndexChanged

        If cmbPlayer3.SelectedIndex > 0 Then

            If cmbLevel3.SelectedIndex = 0 Then
                labFunds(3).Text = "$1,000,000,000"
                mCost(3) = 1000000000
                mLevel(3) = 100
            ElseIf cmbLevel3.SelectedIndex = 1 Then
                labFunds(3).Text = "$750,000,000"
                mCost(3) = 750000000
                mLevel(3) = 75
            ElseIf cmbLevel3.SelectedIndex = 2 Then
                labFunds(3).Text = "$500,000,000"
                mCost(3) = 500000000
                mLevel(3) = 50
            ElseIf cmbLevel3.SelectedIndex = 3 Then
                labFunds(3).Text = "$350,000,000"
                mCost(3) = 350000000
                mLevel(3) = 30
            ElseIf cmbLevel3.SelectedIndex = 4 Then
                labFunds(3).Text = "$200,000,000"
                mCost(3) = 200000000
                mLevel(3) = 20
            End If

        ElseIf cmbPlayer3.SelectedIndex = 0 Then

            If cmbLevel3.SelectedIndex = 0 Then
                labFunds(3).Text = "$200,000,000"
                mCost(3) = 200000000
                mLevel(3) = 20
            ElseIf cmbLevel3.SelectedIndex = 1 Then
                labFunds(3).Text = "$350,000,000"
                mCost(3) = 350000000
                mLevel(3) = 30
            ElseIf cmbLevel3.SelectedIndex = 2 Then
                labFunds(3).Text = "$500,000,000"
                mCost(3) = 500000000
                mLevel(3) = 50
            ElseIf cmbLevel3.SelectedIndex = 3 Then
                labFunds(3).Text = "$750,000,000"
                mCost(3) = 750000000
                mLevel(3) = 75
            ElseIf cmbLevel3.SelectedIndex = 4 Then
                labFunds(3).Text = "$1,000,000,000"
                mCost(3) = 1000000000
                mLevel(3) = 100
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same funds rules as cmbLevel2_SelectedIndexChanged, applied to slot 4.
    ''' </summary>
    Private Sub cmbLevel4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLevel4.SelectedIndexChanged

        If cmbPlayer4.SelectedIndex > 0 Then

            If cmbLevel4.SelectedIndex = 0 Then
                labFunds(4).Text = "$1,000,000,000"
                mCost(4) = 1000000000
                mLevel(4) = 100
            ElseIf cmbLevel4.SelectedIndex = 1 Then
                labFunds(4).Text = "$750,000,000"
                mCost(4) = 750000000
                mLevel(4) = 75
            ElseIf cmbLevel4.SelectedIndex = 2 Then
                labFunds(4).Text = "$500,000,000"
                mCost(4) = 500000000
                mLevel(4) = 50
            ElseIf cmbLevel4.SelectedIndex = 3 Then
                labFunds(4).Text = "$350,000,000"
                mCost(4) = 350000000
                mLevel(4) = 30
            ElseIf cmbLevel4.SelectedIndex = 4 Then
                labFunds(4).Text = "$200,000,000"
                mCost(4) = 200000000
                mLevel(4) = 20
            End If

        ElseIf cmbPlayer4.SelectedIndex = 0 Then

            If cmbLevel4.SelectedIndex = 0 Then
                labFunds(4).Text = "$200,000,000"
                mCost(4) = 200000000
                mLevel(4) = 20
            ElseIf cmbLevel4.SelectedIndex = 1 Then
                labFunds(4).Text = "$350,000,000"
                mCost(4) = 350000000
                mLevel(4) = 30
            ElseIf cmbLevel4.SelectedIndex = 2 Then
                labFunds(4).Text = "$500,000,000"
                mCost(4) = 500000000
                mLevel(4) = 50
            ElseIf cmbLevel4.SelectedIndex = 3 Then
                labFunds(4).Text = "$750,000,000"
                mCost(4) = 750000000
                mLevel(4) = 75
            ElseIf cmbLevel4.SelectedIndex = 4 Then
                labFunds(4).Text = "$1,000,000,000"
                mCost(4) = 1000000000
                mLevel(4) = 100
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same funds rules as cmbLevel2_SelectedIndexChanged, applied to slot 5.
    ''' </summary>
    Private Sub cmbLevel5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLevel5.SelectedIndexChanged

        If cmbPlayer5.SelectedIndex > 0 Then

            If cmbLevel5.SelectedIndex = 0 Then
                labFunds(5).Text = "$1,000,000,000"
                mCost(5) = 1000000000
                mLevel(5) = 100
            ElseIf cmbLevel5.SelectedIndex = 1 Then
                labFunds(5).Text = "$750,000,000"
                mCost(5) = 750000000
                mLevel(5) = 75
            ElseIf cmbLevel5.SelectedIndex = 2 Then
                labFunds(5).Text = "$500,000,000"
                mCost(5) = 500000000
                mLevel(5) = 50
            ElseIf cmbLevel5.SelectedIndex = 3 Then
                labFunds(5).Text = "$350,000,000"
                mCost(5) = 350000000
                mLevel(5) = 30
            ElseIf cmbLevel5.SelectedIndex = 4 Then
                labFunds(5).Text = "$200,000,000"
                mCost(5) = 200000000
                mLevel(5) = 20
            End If

        ElseIf cmbPlayer5.SelectedIndex = 0 Then

            If cmbLevel5.SelectedIndex = 0 Then
                labFunds(5).Text = "$200,000,000"
                mCost(5) = 200000000
                mLevel(5) = 20
            ElseIf cmbLevel5.SelectedIndex = 1 Then
                labFunds(5).Text = "$350,000,000"
                mCost(5) = 350000000
                mLevel(5) = 30
            ElseIf cmbLevel5.SelectedIndex = 2 Then
                labFunds(5).Text = "$500,000,000"
                mCost(5) = 500000000
                mLevel(5) = 50
            ElseIf cmbLevel5.SelectedIndex = 3 Then
                labFunds(5).Text = "$750,000,000"
                mCost(5) = 750000000
                mLevel(5) = 75
            ElseIf cmbLevel5.SelectedIndex = 4 Then
                labFunds(5).Text = "$1,000,000,000"
                mCost(5) = 1000000000
                mLevel(5) = 100
            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds the new game on disk and in memory. It prepares the save folder and working database,
    ''' then creates the company, ride and game objects. Each human company gets its own database
    ''' with starter emails. Finally the results are copied into the saves folder and control passes
    ''' to frmLoadGame. Both buttons are disabled first so the build cannot be started twice or
    ''' cancelled midway.
    ''' </summary>
    Private Sub butNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNext.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        butNext.Enabled = False
        butCancel.Enabled = False

        'Develop a new game

        With frmPopup
            .Show()
            .imgProgressBar.Width = 0
            .imgProgressBar.Visible = True
            ' iProgress is the step count the popup works against. iIncrements is raised, and
            ' MoveBar called, exactly seven times below, once after each stage, matching this 7.
            iProgress = 7
            iIncrements = 0
            .labMessage.Text = "Creating Game World..."
            ' Lets the popup paint before the long file work starts on this same thread.
            Application.DoEvents()
        End With

        'Declare Variables
        Dim strDef As String
        Dim strSavedFile As String
        Dim dbW As DAO.Database
        Dim dbDef As DAO.Database
        Dim strMstrSave As String
        Dim strFile As String

        ' Path of the database that supplies the starting history tables for the working file.
        strDef = txtDefaultSource.Text

        ' Dir returns an empty string when the save folder does not exist, so it is created only
        ' then; every later copy into the folder needs it to exist.
        If Dir(My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text, vbDirectory) = "" Then

            MkDir(My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text)

        End If

        ' The blank career template goes into the save folder and is copied again as
        ' saves\working.pwf, the file the rest of this routine fills. The folder copy is replaced
        ' by the filled one at the end.
        Call FileCopy(My.Application.Info.DirectoryPath & "\career.dat", My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\career.pwf")

        Call FileCopy(My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\career.pwf", My.Application.Info.DirectoryPath & "\saves\working.pwf")

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        strSavedFile = My.Application.Info.DirectoryPath & "\saves\working.pwf"

        'Set Database Objects
        dbW = DAODBEngine_definst.OpenDatabase(strSavedFile, False, False)
        dbDef = DAODBEngine_definst.OpenDatabase(strDef)

        ' Each statement runs on the default database and uses SELECT ... INTO ... IN to create
        ' the named table, with its rows, inside the working file. The file path is quoted in the
        ' SQL, so paths with spaces work.
        dbDef.Execute("SELECT [AttractionHistory].*INTO[AttractionHistory]IN """ & strSavedFile & """ FROM [AttractionHistory]")
        dbDef.Execute("SELECT [Awards].*INTO[Awards]IN """ & strSavedFile & """ FROM [Awards]")
        dbDef.Execute("SELECT [CompanyHistory].*INTO[CompanyHistory]IN """ & strSavedFile & """ FROM [CompanyHistory]")
        dbDef.Execute("SELECT [ProjectHistory].*INTO[ProjectHistory]IN """ & strSavedFile & """ FROM [ProjectHistory]")
        dbDef.Execute("SELECT [Transactions].*INTO[Transactions]IN """ & strSavedFile & """ FROM [Transactions]")

        dbDef.Close()
        dbW.Close()

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        PSDoevents()
        frmPopup.labMessage.Text = "Initializing Players"

        'Intialize the Player List and Add Player Objects
        'as needed

        InitializePlayers()

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        PSDoevents()
        frmPopup.labMessage.Text = "Initializing Attractions"

        InitializeRides()

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        PSDoevents()
        ' InitializeGameFile reads company names from CompanyList for the opening transactions, so
        ' players must be initialized before it, as they are above.
        frmPopup.labMessage.Text = "Initializing Game"

        'Intialize the Game File
        InitializeGameFile()

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' lngS and lngE walk CompanyList by its 1-based Item index.
        Dim lngS As Integer
        Dim lngE As Integer

        ' Each human company gets a copy of user.dat named after its company name as typed, with
        ' the Emails and Notes tables of default.dat copied in. The name must therefore be valid
        ' as a file name, and two humans with the same name map to the same path.
        For lngS = 1 To CompanyList.Count()

            If CompanyList.Item(lngS).IsHuman = True Then

                'Set Game File File Name for Human Player
                Call FileCopy(My.Application.Info.DirectoryPath & "\user.dat", My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\" & CompanyList.Item(lngS).GetCompanyName & ".pyr")

                strFile = My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\" & CompanyList.Item(lngS).GetCompanyName & ".pyr"

                ' The company file is opened with a password connect string and default.dat
                ' without one; the copying itself runs from dbDef.
                dbW = DAODBEngine_definst.OpenDatabase(strFile, False, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                dbDef = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat")

                dbDef.Execute("SELECT [Emails].*INTO[Emails]IN """ & strFile & """ FROM [Emails]")
                dbDef.Execute("SELECT [Notes].*INTO[Notes]IN """ & strFile & """ FROM [Notes]")

                dbDef.Close()
                dbW.Close()

            End If

        Next

        'Create Master File
        Call FileCopy(My.Application.Info.DirectoryPath & "\user.dat", My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\master.pyr")

        ' master.pyr is built the same way as a company file but belongs to no company; the .pyr
        ' copy loop below also copies it into the saves folder.
        strFile = My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\master.pyr"

        dbW = DAODBEngine_definst.OpenDatabase(strFile, False, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
        dbDef = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat")

        dbDef.Execute("SELECT [Emails].*INTO[Emails]IN """ & strFile & """ FROM [Emails]")
        dbDef.Execute("SELECT [Notes].*INTO[Notes]IN """ & strFile & """ FROM [Notes]")

        dbDef.Close()
        dbW.Close()

        'Create Emails for Human Users
        Dim rstEmail As DAO.Recordset

        ' Second pass over the human companies, made after all their files exist. Each gets three
        ' starter messages in its Emails table, all with turn and game week 0, flags at 0 and its
        ' own CompanyID.
        For lngE = 1 To CompanyList.Count()

            If CompanyList.Item(lngE).IsHuman = True Then

                strFile = My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\" & CompanyList.Item(lngE).GetCompanyName & ".pyr"

                dbW = DAODBEngine_definst.OpenDatabase(strFile, False, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                rstEmail = dbW.OpenRecordset("Emails")

                With rstEmail
                    .AddNew()
                    .Fields("From").Value = "Park Wars Developer"
                    .Fields("Subject").Value = "Welcome To Park Wars!"
                    .Fields("Message").Value = "Welcome to Park Wars. Your email box will contain special and important messages" & _
                                               " throughout the game so be sure to check it when you are notified of a new message." & _
                                               vbCrLf & vbCrLf & "Good luck!" & vbCrLf & vbCrLf & vbCrLf & "Alex Morgan" & vbCrLf & _
                                               "Developer of Park Wars"
                    .Fields("Turn").Value = 0
                    .Fields("GameWeek").Value = 0
                    .Fields("CompanyID").Value = CompanyList.Item(lngE).CompanyID
                    .Fields("ActionNeeded").Value = 0
                    .Fields("ActionTaken").Value = 0
                    .Fields("Read").Value = 0
                    .Fields("Player").Value = 0
                    .Fields("Type").Value = "welcome"
                    .Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                End With

                With rstEmail
                    .AddNew()
                    .Fields("From").Value = "Park Wars Developer"
                    .Fields("Subject").Value = "Getting Started"
                    .Fields("Message").Value = "It's time to get started building your empire. Click on the " & _
                                               "tool shaped icon in the navigation menu to access the Build Menu. " & _
                                               "From there you can build venues and then build attractions in them. " & _
                                               "Remember once you begin work on a new venue you can immediately begin " & _
                                               "building attractions in it." & vbCrLf & vbCrLf & "Once you have venues and " & _
                                               "attractions build click the clipboard icon to Manage those items. Don't " & _
                                               "forget also to click the gears icon so that you can Research & Develop " & _
                                               "your attractions to higher levels. Good luck!"
                    .Fields("Turn").Value = 0
                    .Fields("GameWeek").Value = 0
                    .Fields("CompanyID").Value = CompanyList.Item(lngE).CompanyID
                    .Fields("ActionNeeded").Value = 0
                    .Fields("ActionTaken").Value = 0
                    .Fields("Read").Value = 0
                    .Fields("Player").Value = 0
                    .Fields("Type").Value = "expectedattend"
                    .Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                End With

                With rstEmail
                    .AddNew()
                    .Fields("From").Value = "Tourism Bureau"
                    ' Reads GameFile, which InitializeGameFile has already created: GameYear comes
                    ' from the first page, and the MaxVisitors of 400000 appears as 400,000
                    ' through the 0,000 format.
                    .Fields("Subject").Value = "Expected Attendance For " & GameFile.GameYear
                    .Fields("Message").Value = "Just a quick note to let you know that this year we're expecting " & _
                                               "somewhere in the neighborhood of " & Format(GameFile.MaxVisitors, "0,000") & _
                                               " visitors to the area. We've also provided you a ranking scale of 1-10 each " & _
                                               "week on how busy we expect that week to be in terms of guests."
                    .Fields("Turn").Value = 0
                    .Fields("GameWeek").Value = 0
                    .Fields("CompanyID").Value = CompanyList.Item(lngE).CompanyID
                    .Fields("ActionNeeded").Value = 0
                    .Fields("ActionTaken").Value = 0
                    .Fields("Read").Value = 0
                    .Fields("Player").Value = 0
                    .Fields("Type").Value = "expectedattend"
                    .Update(DAO.UpdateTypeEnum.dbUpdateRegular, False)
                    ' The recordset is closed only after the third message and the database right
                    ' after, so each company's file is released before the next is opened.
                    .Close()
                End With

                dbW.Close()

            End If

        Next

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        'copy newly created save files to saves folder

        Dim str1 As String
        Dim strPath As String
        Dim strFileName As String

        ' Dir with a pattern returns the first match, and Dir() with no arguments returns the
        ' next, ending with an empty string. Every .pyr in the save folder, master included, is
        ' copied up to the saves folder, overwriting same-named files there.
        str1 = "*.pyr"
        strPath = My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\"
        strFileName = Dir(strPath & str1, vbNormal)
        Do While strFileName <> ""
            Call FileCopy(strPath & strFileName, My.Application.Info.DirectoryPath & "\saves\" & strFileName)
            strFileName = Dir()
        Loop

        strMstrSave = frmCreate.txtSaveName.Text

        ' StoreBinary receives the path of saves\<save name>.pwf, a file beside the folder of the
        ' same name.
        StoreBinary((My.Application.Info.DirectoryPath & "\saves\" & strMstrSave & ".pwf"))

        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' Kill removes the blank template copied at the start, so the filled working.pwf takes its
        ' place as the folder's career.pwf.
        Kill(My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\career.pwf")
        FileCopy(My.Application.Info.DirectoryPath & "\saves\working.pwf", My.Application.Info.DirectoryPath & "\saves\" & frmCreate.txtSaveName.Text & "\career.pwf")

        ' Control passes to frmLoadGame; the popup and both setup pages close.
        frmLoadGame.Show()
        frmPopup.Close()

        frmCreate.Close()
        Me.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the shared CompanyList with five companies, IDs 1 to 5, matching the slot numbers
    ''' used by mCost and the control arrays. Slot 1 is always human. Slots 2 to 5 are human when
    ''' their player list sits on index 0, and otherwise are rivals whose skill is 5 minus the level
    ''' index. Example: a rival on Tough, index 1, gets SkillSetting 4 and, from its level handler,
    ''' Money of 750,000,000.
    ''' </summary>
    Private Sub InitializePlayers()

        CompanyList = New clsCompanyList

        'Add Ai Players

        Dim lngA As Short
        Dim objCompany As clsCompany
        objCompany = New clsCompany

        For lngA = 1 To 5

            objCompany = New clsCompany

            With objCompany

                'ID of Company
                .CompanyID = lngA

                'Human Player
                If lngA = 1 Then

                    ' Humans get skill 0; the ride loop below gives them research level 1 on every
                    ' ride instead.
                    .IsHuman = True
                    .SkillSetting = 0

                ElseIf lngA = 2 Then

                    If cmbPlayer2.SelectedIndex = 0 Then

                        .IsHuman = True
                        .SkillSetting = 0

                    Else

                        .IsHuman = False
                        .SkillSetting = 5 - cmbLevel2.SelectedIndex

                    End If

                ElseIf lngA = 3 Then

                    If cmbPlayer3.SelectedIndex = 0 Then

                        .IsHuman = True
                        .SkillSetting = 0

                    Else

                        .IsHuman = False
                        .SkillSetting = 5 - cmbLevel3.SelectedIndex

                    End If

                ElseIf lngA = 4 Then

                    If cmbPlayer4.SelectedIndex = 0 Then

                        .IsHuman = True
                        .SkillSetting = 0

                    Else

                        .IsHuman = False
                        .SkillSetting = 5 - cmbLevel4.SelectedIndex

                    End If

                ElseIf lngA = 5 Then

                    If cmbPlayer5.SelectedIndex = 0 Then

                        .IsHuman = True
                        .SkillSetting = 0

                    Else

                        .IsHuman = False
                        .SkillSetting = 5 - cmbLevel5.SelectedIndex

                    End If

                End If

                'Set Starting Values
                .LOCAvail = 500000000
                ' Money comes from mCost, which the level handlers keep in step with each slot's
                ' level and player choice; the other values start at zero or False.
                .Money = mCost(lngA)

                .LandOwned = 0
                .LandCost = 0
                .IntExpense = 0
                .NewAttractionCost = 0
                .RefurbCost = 0
                .RnDCost = 0
                .Points = 0

                'Set Capability and Goal Variable Defaults
                .Goal_NewAttraction = False
                .Goal_NewRestaurant = False
                .Goal_NewStore = False
                .Goal_ParkVisitors = 0
                .Goal_RnD = False

                'Set Company Logo
                .SetCompanyLogo(txtLogo(lngA).Text)

                'Set Company Name
                .SetCompanyName(txtCompany(lngA).Text)

                'Set Company Password
                .SetCompanyPassword(txtCPassword(lngA).Text)

                'Set RnD for Rides, etc

                Dim lngR As Short

                ' Ride research is set for ride numbers 1 to 1000, however many rides exist: level
                ' 1 for humans, the skill setting for rivals, and no research weeks pending for
                ' anyone.
                For lngR = 1 To 1000
                    If .IsHuman = True Then
                        'Case is for Human
                        .SetRideRnDLevel(1, lngR)
                        .SetRnDWeeksLeft(0, lngR)
                    Else
                        'Case is for AI
                        .SetRideRnDLevel(.SkillSetting, lngR)
                        .SetRnDWeeksLeft(0, lngR)
                    End If
                Next

                ' Rival behaviour values are read from players.dat, opened exclusive and read-only
                ' and closed again before the next company; humans get zeros for all six.
                If .IsHuman = False Then

                    'Now Select the Company Details from the
                    'Player Master File
                    Dim rstP As DAO.Recordset
                    Dim dbP As DAO.Database
                    dbP = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\players.dat", True, True)
                    ' Looked up by the name picked in the player list, with quotes doubled for
                    ' the SQL literal, so a company renamed in the name box keeps its row.
                    rstP = dbP.OpenRecordset("SELECT * FROM AI_Players WHERE CompanyName = '" & Replace(cmbPlayer(lngA).Text, "'", "''") & "'")
                    .BuildAgr = rstP.Fields("BuildAgr").Value
                    .FinanceAgr = rstP.Fields("FinanceAgr").Value
                    .ParkBalance = rstP.Fields("ParkBalance").Value
                    .ProjectInt = rstP.Fields("ProjectInt").Value
                    .RideBalance = rstP.Fields("RideBalance").Value
                    .ThemePref = rstP.Fields("ThemePref").Value
                    rstP.Close()
                    dbP.Close()

                Else
                    .BuildAgr = 0
                    .FinanceAgr = 0
                    .ParkBalance = 0
                    .ProjectInt = 0
                    .RideBalance = 0
                    .ThemePref = 0
                End If

            End With

            'Add company Object to List
            CompanyList.Add(objCompany)

        Next

    End Sub

    ''' <summary>
    ''' Loads every row of the Rides table in rides.dat into a new shared RideList in RideID order,
    ''' so the list order follows the ids. Each pass makes a fresh clsRide, so no two entries share
    ''' one object.
    ''' </summary>
    Private Sub InitializeRides()

        RideList = New clsRideList

        Dim objRide As New clsRide

        'Add Ride Types

        Dim dbR As DAO.Database
        Dim rstR As DAO.Recordset

        dbR = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\rides.dat", True, True)
        rstR = dbR.OpenRecordset("SELECT * FROM Rides ORDER BY RideID")

        Do While Not rstR.EOF

            objRide = New clsRide

            With objRide

                .Capacity = rstR.Fields("Capacity").Value
                .Cost = rstR.Fields("Cost").Value
                .LandSize = rstR.Fields("LandSize").Value
                .RideCat = rstR.Fields("RideCat").Value
                .RideID = rstR.Fields("RideID").Value
                .SetDescription(rstR.Fields("Description").Value)
                .SetRideName(rstR.Fields("RideName").Value)
                .ThrillLevel = rstR.Fields("ThrillLevel").Value

            End With

            'Add Object to Collection
            RideList.Add(objRide)

            rstR.MoveNext()

        Loop

        rstR.Close()
        dbR.Close()

    End Sub

    ''' <summary>
    ''' Creates the shared GameFile with fixed starting values, plus the year, end condition, mode,
    ''' master password and save name from frmCreate. It then empties the attraction, project and
    ''' transaction lists and writes the opening transactions. CompanyList must already hold five
    ''' companies.
    ''' </summary>
    Private Sub InitializeGameFile()

        Dim objTrans As clsTransaction
        objTrans = New clsTransaction

        GameFile = New clsGameFile

        With GameFile

            .GameWeek = 1
            .GameYear = Int(frmCreate.txtGameYear.Text)
            .LandCost = 50000
            .MaxVisitors = 400000
            .TurnSpeed = 1
            .TurnNum = 1
            .MinWage_Maint = 8
            .MinWage_Serv = 7.25
            .MaintAvg = 8
            .ServAvg = 7.25
            ' Each call passes a share and then a level number, and every group sums to 1. Party
            ' levels 1 to 10 give 0.03 + 0.10 + 0.15 + 0.25 + 0.20 + 0.07 + 4 × 0.05 = 1.00, and
            ' thrill levels 1 to 7, time levels 1 to 3 and wealth levels 1 to 6 add up the same
            ' way.
            .SetPartyLevels(0.03, 1)
            .SetPartyLevels(0.1, 2)
            .SetPartyLevels(0.15, 3)
            .SetPartyLevels(0.25, 4)
            .SetPartyLevels(0.2, 5)
            .SetPartyLevels(0.07, 6)
            .SetPartyLevels(0.05, 7)
            .SetPartyLevels(0.05, 8)
            .SetPartyLevels(0.05, 9)
            .SetPartyLevels(0.05, 10)
            .SetThrillLevels(0.15, 1)
            .SetThrillLevels(0.2, 2)
            .SetThrillLevels(0.15, 3)
            .SetThrillLevels(0.15, 4)
            .SetThrillLevels(0.15, 5)
            .SetThrillLevels(0.1, 6)
            .SetThrillLevels(0.1, 7)
            .SetTimeLevels(0.25, 1)
            .SetTimeLevels(0.55, 2)
            .SetTimeLevels(0.2, 3)
            .SetWealthLevels(0.15, 1)
            .SetWealthLevels(0.2, 2)
            .SetWealthLevels(0.2, 3)
            .SetWealthLevels(0.2, 4)
            .SetWealthLevels(0.2, 5)
            .SetWealthLevels(0.05, 6)

            ' End condition 1 is points, 2 is time and 3 is dominate, checked in that order; with
            ' none checked, EndSetting keeps whatever the new object holds.
            If frmCreate.chkPoints.CheckState = CheckState.Checked Then
                .EndSetting = 1
            ElseIf frmCreate.chkTime.CheckState = CheckState.Checked Then
                .EndSetting = 2
            ElseIf frmCreate.chkDominate.CheckState = CheckState.Checked Then
                .EndSetting = 3
            End If

            ' Solo clears both multiplayer flags and hot-seat sets IsMPHot; any other case,
            ' including no box checked, counts as networked multiplayer.
            If frmCreate.chkSolo.CheckState = CheckState.Checked Then
                .IsMPReg = False
                .IsMPHot = False
            ElseIf frmCreate.chkMPHot.CheckState = CheckState.Checked Then
                .IsMPReg = False
                .IsMPHot = True
            Else
                .IsMPReg = True
                .IsMPHot = False
            End If

            .SetMasterPassword(frmCreate.txtPassword.Text)

            .SetSaveName(frmCreate.txtSaveName.Text)

        End With


        'Blank Collection
        AttractionList = New clsAttractionList
        ProjectList = New clsProjectList
        TransactionList = New clsTransactionList

        'Initialize the Transaction List

        Dim lngT As Short

        ' One entered-the-game entry per company, IDs 1 to 5, at week 0 of the starting year;
        ' CompanyList.Item must exist for all five.
        For lngT = 1 To 5

            objTrans = New clsTransaction

            With objTrans
                .CompanyID = lngT
                .GameWeek = 0
                .GameYear = GameFile.GameYear
                .SetAction(CompanyList.Item(lngT).GetCompanyName & " has entered the game")
                TransactionList.Add(objTrans)
            End With

        Next

        'Add Last Transaction
        objTrans = New clsTransaction

        ' A closing game-wide entry uses CompanyID 0, which no company has.
        With objTrans
            .CompanyID = 0
            .GameWeek = 0
            .GameYear = GameFile.GameYear
            .SetAction("A new game of Park Wars has been started!")
            TransactionList.Add(objTrans)
        End With

    End Sub

    ''' <summary>
    ''' When slot 2 is set to a rival, loads that rival's name and logo from the AI_Players row
    ''' whose ID equals the list index. This works because loadPlayers fills the list in ID order
    ''' after one leading entry. A logo file missing from the logos folder clears the picture.
    ''' </summary>
    Private Sub cmbPlayer2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPlayer2.SelectedIndexChanged

        Dim rstP As DAO.Recordset
        Dim dbP As DAO.Database

        If Me.cmbPlayer2.SelectedIndex > 0 Then

            dbP = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\players.dat", False, False)
            rstP = dbP.OpenRecordset("SELECT * FROM AI_Players WHERE ID = " & cmbPlayer2.SelectedIndex)

            txtCompany(2).Text = rstP.Fields("CompanyName").Value
            txtLogo(2).Text = rstP.Fields("CompanyLogo").Value

            If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & txtLogo(2).Text) = True Then
                imgLogo(2).Image = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & txtLogo(2).Text).Replace("\", "/"))
            Else
                imgLogo(2).Image = Nothing
            End If

            ' A stored Level of 1 selects Expert and 5 selects Beginner. A changed index fires the
            ' level handler.
            Me.cmbLevel2.SelectedIndex = rstP.Fields("Level").Value - 1

            rstP.Close()

            dbP.Close()

        Else
            ' In solo games index 0 is the blank entry, so the slot is forced to the rival at
            ' index 1. Setting SelectedIndex re-enters this handler, which takes the rival branch
            ' before this call carries on.
            If frmCreate.chkSolo.CheckState = CheckState.Checked Then
                cmbPlayer2.SelectedIndex = 1
            End If
        End If
        ' The funds table follows who holds the slot, so it is read again even when the level
        ' index stays the same.
        cmbLevel2_SelectedIndexChanged(cmbLevel2, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Same as cmbPlayer2_SelectedIndexChanged for slot 3; in solo games a blank choice falls back
    ''' to the rival at index 2.
    ''' </summary>
    Private Sub cmbPlayer3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPlayer3.SelectedIndexChanged

        Dim rstP As DAO.Recordset
        Dim dbP As DAO.Database

        If Me.cmbPlayer3.SelectedIndex > 0 Then

            dbP = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\players.dat", False, False)
            rstP = dbP.OpenRecordset("SELECT * FROM AI_Players WHERE ID = " & cmbPlayer3.SelectedIndex)

            txtCompany(3).Text = rstP.Fields("CompanyName").Value
            txtLogo(3).Text = rstP.Fields("CompanyLogo").Value

            If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & txtLogo(3).Text) = True Then
                imgLogo(3).Image = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & txtLogo(3).Text).Replace("\", "/"))
            Else
                imgLogo(3).Image = Nothing
            End If

            Me.cmbLevel3.SelectedIndex = rstP.Fields("Level").Value - 1

            rstP.Close()

            dbP.Close()

        Else
            If frmCreate.chkSolo.CheckState = CheckState.Checked Then
                cmbPlayer3.SelectedIndex = 2
            End If
        End If
        cmbLevel3_SelectedIndexChanged(cmbLevel3, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Same as cmbPlayer2_SelectedIndexChanged for slot 4; in solo games a blank choice falls back
    ''' to the rival at index 3.
    ''' </summary>
    Private Sub cmbPlayer4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPlayer4.SelectedIndexChanged

        Dim rstP As DAO.Recordset
        Dim dbP As DAO.Database

        If Me.cmbPlayer4.SelectedIndex > 0 Then

            dbP = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\players.dat", False, False)
            rstP = dbP.OpenRecordset("SELECT * FROM AI_Players WHERE ID = " & cmbPlayer4.SelectedIndex)

            txtCompany(4).Text = rstP.Fields("CompanyName").Value
            txtLogo(4).Text = rstP.Fields("CompanyLogo").Value

            If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & txtLogo(4).Text) = True Then
                imgLogo(4).Image = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & txtLogo(4).Text).Replace("\", "/"))
            Else
                imgLogo(4).Image = Nothing
            End If

            Me.cmbLevel4.SelectedIndex = rstP.Fields("Level").Value - 1

            rstP.Close()

            dbP.Close()

        Else
            If frmCreate.chkSolo.CheckState = CheckState.Checked Then
                cmbPlayer4.SelectedIndex = 3
            End If
        End If
        cmbLevel4_SelectedIndexChanged(cmbLevel4, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Same as cmbPlayer2_SelectedIndexChanged for slot 5; in solo games a blank choice falls back
    ''' to the rival at index 4.
    ''' </summary>
    Private Sub cmbPlayer5_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPlayer5.SelectedIndexChanged

        Dim rstP As DAO.Recordset
        Dim dbP As DAO.Database

        If Me.cmbPlayer5.SelectedIndex > 0 Then

            dbP = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\players.dat", False, False)
            rstP = dbP.OpenRecordset("SELECT * FROM AI_Players WHERE ID = " & cmbPlayer5.SelectedIndex)

            txtCompany(5).Text = rstP.Fields("CompanyName").Value
            txtLogo(5).Text = rstP.Fields("CompanyLogo").Value

            If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & txtLogo(5).Text) = True Then
                imgLogo(5).Image = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & txtLogo(5).Text).Replace("\", "/"))
            Else
                imgLogo(5).Image = Nothing
            End If

            Me.cmbLevel5.SelectedIndex = rstP.Fields("Level").Value - 1

            rstP.Close()

            dbP.Close()

        Else
            If frmCreate.chkSolo.CheckState = CheckState.Checked Then
                cmbPlayer5.SelectedIndex = 4
            End If
        End If
        cmbLevel5_SelectedIndexChanged(cmbLevel5, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Sets the host's default logo, fills the four rival lists and picks four different random
    ''' rivals for slots 2 to 5. Each list gets a leading entry, Human Player in multiplayer or a
    ''' blank in solo, followed by every AI_Players name.
    ''' </summary>
    Private Sub loadPlayers()

        'First we need to create a string array to hold 
        'the level parameters and random number variables
        Dim strArray(4) As Short
        Dim boolUsed As Boolean
        Dim lngARec As Short
        Dim lngTotAI As Short
        Dim lngC As Short
        Dim lngD As Short
        Dim dbP As DAO.Database
        Dim rstP As DAO.Recordset

        If fromLoad = True Then

            ' The host slot always starts on default.png; if that file is not in the logos folder,
            ' the picture is cleared.
            Me.txtLogo(1).Text = "default.png"

            If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & txtLogo(1).Text) = True Then
                imgLogo(1).Image = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & txtLogo(1).Text).Replace("\", "/"))
            Else
                imgLogo(1).Image = Nothing
            End If

            Me.cmbPlayer2.Items.Clear()
            Me.cmbPlayer3.Items.Clear()
            Me.cmbPlayer4.Items.Clear()
            Me.cmbPlayer5.Items.Clear()

            If frmCreate.chkMPHot.CheckState = CheckState.Checked Or frmCreate.chkMPReg.CheckState = CheckState.Checked Then
                Me.cmbPlayer2.Items.Add("Human Player")
                Me.cmbPlayer3.Items.Add("Human Player")
                Me.cmbPlayer4.Items.Add("Human Player")
                Me.cmbPlayer5.Items.Add("Human Player")
            Else
                Me.cmbPlayer2.Items.Add("")
                Me.cmbPlayer3.Items.Add("")
                Me.cmbPlayer4.Items.Add("")
                Me.cmbPlayer5.Items.Add("")
            End If


            dbP = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\players.dat", False, False)
            ' Ordering by Id makes list index n the rival with ID n, which the player handlers
            ' rely on when they look a rival up by index.
            rstP = dbP.OpenRecordset("SELECT CompanyName FROM AI_Players ORDER BY Id")
            lngTotAI = 0

            Do While Not rstP.EOF

                lngTotAI = lngTotAI + 1
                cmbPlayer2.Items.Add(rstP.Fields("CompanyName").Value)
                cmbPlayer3.Items.Add(rstP.Fields("CompanyName").Value)
                cmbPlayer4.Items.Add(rstP.Fields("CompanyName").Value)
                cmbPlayer5.Items.Add(rstP.Fields("CompanyName").Value)
                rstP.MoveNext()

            Loop

            rstP.Close()
            dbP.Close()

            For lngC = 1 To 4

                strArray(lngC) = 0

            Next

            For lngC = 1 To 4

                boolUsed = False

                Do While boolUsed = False

                    ' Picks an integer from 1 to lngTotAI. With 10 rivals and Rnd returning 0.37:
                    ' Int(3.7) + 1 = 4. A pick already in strArray is drawn again, so at least
                    ' four rivals must exist or this loop cannot end.
                    lngARec = (Int(Rnd() * lngTotAI)) + 1
                    boolUsed = True


                    For lngD = 1 To 4

                        If strArray(lngD) = lngARec Then

                            boolUsed = False

                        End If

                    Next

                Loop

                strArray(lngC) = lngARec

            Next

            ' Each assignment fires that slot's player handler, which loads the rival and then its
            ' level and funds.
            Me.cmbPlayer2.SelectedIndex = strArray(1)
            Me.cmbPlayer3.SelectedIndex = strArray(2)
            Me.cmbPlayer4.SelectedIndex = strArray(3)
            Me.cmbPlayer5.SelectedIndex = strArray(4)

        End If

    End Sub
End Class
