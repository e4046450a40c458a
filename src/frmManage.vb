''' <summary>
''' Shows and edits one company's venues and the attractions inside them, reading and writing the
''' global CompanyList, ProjectList, AttractionList and TransactionList. Control runs down a chain
''' of combo boxes. Picking a company fills the venue list. Picking a venue fills the venue panel
''' and zone list through PopulateVenueInfo. Picking a zone fills the attraction list, and picking
''' an attraction fills its details through PopulateAttractionInfo. Each list is filtered,
''' bubble-sorted by name with IDs moved in step, and bound as ValueDescriptionPair items whose
''' Value is the key into the global lists. The save buttons write edited controls back to the
''' selected project or attraction, checking minimum wages and refurbishment cost.
''' </summary>
Public Class frmManage

    ''' <summary>
    ''' Set True only at the very end of frmManage_Load; until then Resize events do not call
    ''' UpdateDimensions, because the controls have not yet been reparented onto imgHeader and
    ''' imgBody.
    ''' </summary>
    Private bLoadComplete As Boolean
    ''' <summary>
    ''' Gates the cmbVenue and cmbAttraction handlers: while False, the list binding done during
    ''' load does not call PopulateVenueInfo or PopulateAttractionInfo, and Load turns it on and
    ''' then calls PopulateVenueInfo itself.
    ''' </summary>
    Private bAllowLoad As Boolean
    ''' <summary>
    ''' True while UpdateDimensions assigns Width and Height, which raise Resize; frmManage_Resize
    ''' checks it so UpdateDimensions is not entered again from inside itself.
    ''' </summary>
    Private bResizing As Boolean

    ''' <summary>
    ''' These ArrayLists hold ValueDescriptionPair items and are the DataSource of cmbCompany,
    ''' cmbVenue, cmbZones and cmbAttraction; they are fields so the bound lists outlive the method
    ''' that fills them, and each is cleared only after its combo box's DataSource is set to
    ''' Nothing.
    ''' </summary>
    Private dctCompanyList As New ArrayList
    Private dctProjectList As New ArrayList
    Private dctZoneList As New ArrayList
    Private dctAttList As New ArrayList

    ''' <summary>
    ''' ID of the company picked in cmbCompany, used directly as the CompanyList key;
    ''' CalcMaintenance and butHire_Click read it, so cmbCompany_SelectedIndexChanged must have run
    ''' before either.
    ''' </summary>
    Private intCompanyIndex As Short
    ''' <summary>
    ''' Attraction filter used by cmbZones_SelectedIndexChanged: 0 lists every attraction in the
    ''' venue, -1 means no zone is selected, and any other value is a zone slot number.
    ''' </summary>
    Private intZoneIndex As Short

    ''' <summary>
    ''' Labels returned by ControlArrayUtils.getControlArray; every loop here reads entries 1 to 9,
    ''' so the form must supply those nine.
    ''' </summary>
    Private buildArray As Label()

    Private Sub frmManage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Slots 1 to CompanyList.Count are used, so these arrays hold at most five companies;
        ' intIndex is reused later as a loop bound.
        Dim szCompanyName(5) As String
        Dim intCompanyIDTemp(5) As Short
        Dim intIndex As Short

        ' Both flags start False so the Resize and cascading SelectedIndexChanged events raised
        ' below do not load venue data before the form is ready.
        bLoadComplete = False
        bAllowLoad = False

        ' The meters are sized by width, so width 0 hides them; the texts stay blank until a venue
        ' or attraction is loaded.
        imgThemeVenue.Width = 0
        imgQualityVenue.Width = 0
        labQualityMaxVenue.Text = ""
        labCleanliness.Text = ""
        labMaintHours.Text = ""
        labBuiltVenue.Text = ""
        labCostVenue.Text = ""
        labSizeVenue.Text = ""
        labCapacity.Text = ""

        imgThrill.Width = 0
        imgThemeAtt.Width = 0
        imgQualityAtt.Width = 0
        labQualityMaxAtt.Text = ""
        labBuiltAtt.Text = ""
        labCostAtt.Text = ""
        labSizeAtt.Text = ""
        labCharacters.Text = ""
        labPerform.Text = ""
        labAttTheme.Text = ""
        labDescription.Text = ""


        buildArray = ControlArrayUtils.getControlArray(Me, "labBuildType", "")


        ' Each control's location is converted from form client coordinates to screen and then
        ' into imgHeader's client coordinates before Parent changes, so it stays where it was
        ' drawn. The order matters, because PointToScreen here belongs to the form. As children of
        ' imgHeader or imgBody, the controls then move with those boxes when UpdateDimensions
        ' repositions them.
        imgLogo.Location = imgHeader.PointToClient(PointToScreen(imgLogo.Location))
        imgLogo.Parent = imgHeader

        labCompanyName.Location = imgHeader.PointToClient(PointToScreen(labCompanyName.Location))
        labCompanyName.Parent = imgHeader

        cmbCompany.Location = imgHeader.PointToClient(PointToScreen(cmbCompany.Location))
        cmbCompany.Parent = imgHeader

        cmbVenue.Location = imgHeader.PointToClient(PointToScreen(cmbVenue.Location))
        cmbVenue.Parent = imgHeader

        labQualityMaxVenue.Location = imgHeader.PointToClient(PointToScreen(labQualityMaxVenue.Location))
        labQualityMaxVenue.Parent = imgHeader

        imgQualityVenue.Location = imgHeader.PointToClient(PointToScreen(imgQualityVenue.Location))
        imgQualityVenue.Parent = imgHeader

        imgThemeVenue.Location = imgHeader.PointToClient(PointToScreen(imgThemeVenue.Location))
        imgThemeVenue.Parent = imgHeader

        labCleanliness.Location = imgHeader.PointToClient(PointToScreen(labCleanliness.Location))
        labCleanliness.Parent = imgHeader

        labMaintHours.Location = imgHeader.PointToClient(PointToScreen(labMaintHours.Location))
        labMaintHours.Parent = imgHeader

        labBuiltVenue.Location = imgHeader.PointToClient(PointToScreen(labBuiltVenue.Location))
        labBuiltVenue.Parent = imgHeader

        labCostVenue.Location = imgHeader.PointToClient(PointToScreen(labCostVenue.Location))
        labCostVenue.Parent = imgHeader

        labSizeVenue.Location = imgHeader.PointToClient(PointToScreen(labSizeVenue.Location))
        labSizeVenue.Parent = imgHeader

        ' From here on, controls are moved onto imgBody in the same way, so they follow imgBody
        ' when it is centred.
        chkManager.Location = imgBody.PointToClient(PointToScreen(chkManager.Location))
        chkManager.Parent = imgBody

        txtFeeVenue.Location = imgBody.PointToClient(PointToScreen(txtFeeVenue.Location))
        txtFeeVenue.Parent = imgBody

        cmbClose.Location = imgBody.PointToClient(PointToScreen(cmbClose.Location))
        cmbClose.Parent = imgBody

        txtMaintWage.Location = imgBody.PointToClient(PointToScreen(txtMaintWage.Location))
        txtMaintWage.Parent = imgBody

        cmbAdv.Location = imgBody.PointToClient(PointToScreen(cmbAdv.Location))
        cmbAdv.Parent = imgBody

        cmbCleanDays.Location = imgBody.PointToClient(PointToScreen(cmbCleanDays.Location))
        cmbCleanDays.Parent = imgBody

        butHire.Location = imgBody.PointToClient(PointToScreen(butHire.Location))
        butHire.Parent = imgBody

        butFire.Location = imgBody.PointToClient(PointToScreen(butFire.Location))
        butFire.Parent = imgBody

        labMaintMembers.Location = imgBody.PointToClient(PointToScreen(labMaintMembers.Location))
        labMaintMembers.Parent = imgBody

        txtStaffWage.Location = imgBody.PointToClient(PointToScreen(txtStaffWage.Location))
        txtStaffWage.Parent = imgBody

        cmbStaffSize.Location = imgBody.PointToClient(PointToScreen(cmbStaffSize.Location))
        cmbStaffSize.Parent = imgBody

        imgList1.Location = imgBody.PointToClient(PointToScreen(imgList1.Location))
        imgList1.Parent = imgBody

        imgList2.Location = imgBody.PointToClient(PointToScreen(imgList2.Location))
        imgList2.Parent = imgBody

        chkParade.Location = imgBody.PointToClient(PointToScreen(chkParade.Location))
        chkParade.Parent = imgBody

        chkFireworks.Location = imgBody.PointToClient(PointToScreen(chkFireworks.Location))
        chkFireworks.Parent = imgBody

        chkWater.Location = imgBody.PointToClient(PointToScreen(chkWater.Location))
        chkWater.Parent = imgBody

        chkLaser.Location = imgBody.PointToClient(PointToScreen(chkLaser.Location))
        chkLaser.Parent = imgBody

        labShowCost.Location = imgBody.PointToClient(PointToScreen(labShowCost.Location))
        labShowCost.Parent = imgBody

        butSaveVenue.Location = imgBody.PointToClient(PointToScreen(butSaveVenue.Location))
        butSaveVenue.Parent = imgBody

        ' Covers indices 1 to 9 of buildArray, the same range every other loop over it uses.
        For i = 1 To 9
            buildArray(i).Location = imgBody.PointToClient(PointToScreen(buildArray(i).Location))
            buildArray(i).Parent = imgBody
        Next

        chkRefubVenue.Location = imgBody.PointToClient(PointToScreen(chkRefubVenue.Location))
        chkRefubVenue.Parent = imgBody

        cmbZones.Location = imgBody.PointToClient(PointToScreen(cmbZones.Location))
        cmbZones.Parent = imgBody

        cmbAttraction.Location = imgBody.PointToClient(PointToScreen(cmbAttraction.Location))
        cmbAttraction.Parent = imgBody

        txtFeeAtt.Location = imgBody.PointToClient(PointToScreen(txtFeeAtt.Location))
        txtFeeAtt.Parent = imgBody

        labCapacity.Location = imgBody.PointToClient(PointToScreen(labCapacity.Location))
        labCapacity.Parent = imgBody

        imgThrill.Location = imgBody.PointToClient(PointToScreen(imgThrill.Location))
        imgThrill.Parent = imgBody

        imgQualityAtt.Location = imgBody.PointToClient(PointToScreen(imgQualityAtt.Location))
        imgQualityAtt.Parent = imgBody

        labQualityMaxAtt.Location = imgBody.PointToClient(PointToScreen(labQualityMaxAtt.Location))
        labQualityMaxAtt.Parent = imgBody

        imgThemeAtt.Location = imgBody.PointToClient(PointToScreen(imgThemeAtt.Location))
        imgThemeAtt.Parent = imgBody

        chkRepair.Location = imgBody.PointToClient(PointToScreen(chkRepair.Location))
        chkRepair.Parent = imgBody

        chkRefurb.Location = imgBody.PointToClient(PointToScreen(chkRefurb.Location))
        chkRefurb.Parent = imgBody

        imgIcon.Location = imgBody.PointToClient(PointToScreen(imgIcon.Location))
        imgIcon.Parent = imgBody

        labBuiltAtt.Location = imgBody.PointToClient(PointToScreen(labBuiltAtt.Location))
        labBuiltAtt.Parent = imgBody

        labCostAtt.Location = imgBody.PointToClient(PointToScreen(labCostAtt.Location))
        labCostAtt.Parent = imgBody

        labSizeAtt.Location = imgBody.PointToClient(PointToScreen(labSizeAtt.Location))
        labSizeAtt.Parent = imgBody

        labCharacters.Location = imgBody.PointToClient(PointToScreen(labCharacters.Location))
        labCharacters.Parent = imgBody

        labPerform.Location = imgBody.PointToClient(PointToScreen(labPerform.Location))
        labPerform.Parent = imgBody

        labAttTheme.Location = imgBody.PointToClient(PointToScreen(labAttTheme.Location))
        labAttTheme.Parent = imgBody

        labDescription.Location = imgBody.PointToClient(PointToScreen(labDescription.Location))
        labDescription.Parent = imgBody

        butSaveAtt.Location = imgBody.PointToClient(PointToScreen(butSaveAtt.Location))
        butSaveAtt.Parent = imgBody
        'Draw boxes

        cmbClose.Items.Clear()
        ' Item order matters: indices 0 to 4 stand for HoursOpen 8, 10, 12, 14 and 16 in
        ' PopulateVenueInfo and butSaveVenue_Click, and cmbClose_SelectedIndexChanged caps water
        ' parks at index 1.
        cmbClose.Items.Add("5 pm")
        cmbClose.Items.Add("7 pm")
        cmbClose.Items.Add("9 pm")
        cmbClose.Items.Add("11 pm")
        cmbClose.Items.Add("1 am")

        cmbStaffSize.Items.Clear()
        ' Index plus one is the project's ServiceStaff value, so "1 star" is index 0 and
        ' ServiceStaff 1.
        cmbStaffSize.Items.Add("1 star")
        cmbStaffSize.Items.Add("2 star")
        cmbStaffSize.Items.Add("3 star")
        cmbStaffSize.Items.Add("4 star")
        cmbStaffSize.Items.Add("5 star")

        cmbCleanDays.Items.Clear()
        ' Index plus one is the project's CleanDays value, 1 to 7.
        cmbCleanDays.Items.Add("1")
        cmbCleanDays.Items.Add("2")
        cmbCleanDays.Items.Add("3")
        cmbCleanDays.Items.Add("4")
        cmbCleanDays.Items.Add("5")
        cmbCleanDays.Items.Add("6")
        cmbCleanDays.Items.Add("7")

        'ADV Costs
        cmbAdv.Items.Clear()
        ' Index times 50000 is the stored AdvWeek: index 0 "NONE" stores 0, index 3 shows
        ' "$150,000" and stores 150000, and index 40 stores 2,000,000.
        cmbAdv.Items.Add("NONE")
        For i = 1 To 40
            cmbAdv.Items.Add("$" & Format(i * 50000, "0,000"))
        Next

        'COMPANIES
        dctCompanyList.Clear()
        ' DataSource is set to Nothing first because Windows Forms does not allow Items to be
        ' changed while a combo box is data-bound.
        cmbCompany.DataSource = Nothing
        cmbCompany.Items.Clear()
        ' Copies names and IDs into 1-based parallel arrays so they can be sorted together.
        For intIndex = 1 To CompanyList.Count
            szCompanyName(intIndex) = CompanyList.Item(intIndex).GetCompanyName
            intCompanyIDTemp(intIndex) = CompanyList.Item(intIndex).CompanyID
        Next intIndex

        Dim strCompanyTemp As String
        Dim intCompanyTemp As Short
        ' Bubble sort by name with Count passes; each swap moves the ID with its name, so every
        ' Value still matches its Description after binding.
        For intOuter = 1 To CompanyList.Count
            For intInner = 1 To CompanyList.Count - 1
                If szCompanyName(intInner) > szCompanyName(intInner + 1) Then
                    strCompanyTemp = szCompanyName(intInner)
                    szCompanyName(intInner) = szCompanyName(intInner + 1)
                    szCompanyName(intInner + 1) = strCompanyTemp

                    intCompanyTemp = intCompanyIDTemp(intInner)
                    intCompanyIDTemp(intInner) = intCompanyIDTemp(intInner + 1)
                    intCompanyIDTemp(intInner + 1) = intCompanyTemp
                End If
            Next intInner
        Next intOuter

        For intIndex = 1 To CompanyList.Count

            Dim strNewItem As String = szCompanyName(intIndex)

            dctCompanyList.Add(New ValueDescriptionPair(intCompanyIDTemp(intIndex), strNewItem))

        Next intIndex

        ' DisplayMember and ValueMember are set before DataSource so the binding uses them at
        ' once; binding a non-empty list selects the first company and raises
        ' cmbCompany_SelectedIndexChanged, which fills cmbVenue.
        With cmbCompany
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = dctCompanyList
        End With

        ' When the loop above ends, intIndex holds CompanyList.Count + 1, so this runs from 0 to
        ' Count - 1, the zero-based positions in dctCompanyList; with three companies intIndex is
        ' 4 and the loop covers 0, 1 and 2. Selecting the CompanyLoaded match raises the company
        ' handler again for that company.
        For intIndex = 0 To intIndex - 2

            ' Late-bound read of the pair's Value, since ArrayList items are typed Object.
            If dctCompanyList(intIndex).value = CompanyLoaded Then

                cmbCompany.SelectedIndex = intIndex
            End If

        Next intIndex

        ' Only now may venue and attraction selection changes load details; the explicit
        ' PopulateVenueInfo call below covers the venue that was selected during binding.
        bAllowLoad = True

        ' Becomes an MDI child of frmBackground before sizing, since UpdateDimensions takes its
        ' size from frmBackground and frmTopBar.
        Me.MdiParent = frmBackground
        UpdateDimensions()
        If cmbVenue.SelectedIndex >= 0 Then
            PopulateVenueInfo()
        End If

        bLoadComplete = True
    End Sub

    ''' <summary>
    ''' Lays out again only after loading is complete, and never while UpdateDimensions is itself
    ''' changing the size.
    ''' </summary>
    Private Sub frmManage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If bLoadComplete And bResizing = False Then
            UpdateDimensions()
        End If
    End Sub

    ''' <summary>
    ''' Sizes the form below the top widgets and lays out the header, body and news panel. intLeft
    ''' is a vertical offset. It starts at 107 for the bar, and the tips and crowd widgets add 50
    ''' each to give Me.Top. The game leaders widget adds 130 and a further 38 follows, and that
    ''' total comes off the background height. With tips and crowd on and leaders off, Top is 207
    ''' and Height is frmBackground.Height - 245.
    ''' </summary>
    Private Sub UpdateDimensions()
        DisplayWidgets()
        Dim intLeft As Short = 0
        intLeft = intLeft + 107 ' Metro Bar

        ' Each enabled widget adds its height to the offset; the tips widget also gets this
        ' screen's image in its tip box.
        If bWidget_Tips Then
            intLeft = intLeft + 50
            frmWidgetTips.imgTipBox.Image = frmWidgetTips.Manage.Image
        End If

        If bWidget_Crowd Then intLeft = intLeft + 50

        Me.Left = 0
        Me.Top = intLeft

        If bWidget_GameLeaders Then intLeft = intLeft + 130

        intLeft = intLeft + 38

        ' The Width and Height assignments raise Resize, and the flag stops frmManage_Resize from
        ' calling back in.
        bResizing = True
        Me.Width = frmTopBar.Width
        Me.Height = frmBackground.Height - intLeft

        bResizing = False

        ' Centres imgBody vertically in the space under the header: with Height 800, body 500 and
        ' header 100, Int((800 - 500 - 100) / 2) + 100 = 200.
        imgBody.Top = Int(((Me.Height - imgBody.Height - imgHeader.Height) / 2)) + imgHeader.Height
        ' At 1387 pixels or wider the news panel fits beside the body. Its width is Me.Width -
        ' 1014, capped at 600. imgBody's left gap is a third of the spare width, and the panel
        ' starts one gap after the body, giving about equal gaps on the left, middle and right. At
        ' width 1500 with a 900-pixel body, the panel is 486 wide, the gap is Int(114 / 3) = 38
        ' and the panel's left edge is 976.
        If Me.Width >= 1387 Then
            fraNewsGrid.Top = imgBody.Top
            fraNewsGrid.Width = Me.Width - 1014
            If fraNewsGrid.Width > 600 Then fraNewsGrid.Width = 600

            NewsGrid.Width = fraNewsGrid.Width - 23

            imgBody.Left = Int(((Me.Width - imgBody.Width - fraNewsGrid.Width) / 3))

            fraNewsGrid.Left = imgBody.Left + imgBody.Width + imgBody.Left
            fraNewsGrid.Visible = True

            ' The news rows are rebuilt on every wide layout pass, not only once.
            ShowNewsGrid()
        Else
            ' A narrower form centres the body horizontally and hides the news panel.
            imgBody.Left = Int(((Me.Width - imgBody.Width) / 2))
            fraNewsGrid.Visible = False

        End If

        imgHeader.Width = Me.Width
        ' The logo is pinned 170 pixels from the header's right edge, and the company name ends 10
        ' pixels to its left; cmbCompany_SelectedIndexChanged repeats the name step after setting
        ' new text.
        imgLogo.Left = imgHeader.Width - 170
        labCompanyName.Left = imgLogo.Left - labCompanyName.Width - 10

    End Sub

    ''' <summary>
    ''' Runs whenever the company selection changes, including the selection made while
    ''' frmManage_Load binds the list, and does not check bAllowLoad. It reloads the logo and name,
    ''' rebuilds the venue list for that company, and sets the enabled state of every editing
    ''' control.
    ''' </summary>
    Private Sub cmbCompany_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCompany.SelectedIndexChanged
        Dim intIndex As Short
        Dim intProjectCount As Short
        Dim strNewItem As String
        ' Up to 100 projects per company fit, using slots 1 to 100.
        Dim szProjectName(100) As String
        Dim intProjectIDTemp(100) As Short
        Dim strProjectTemp As String
        Dim intProjectTemp As Short

        'Check Current Company For
        intCompanyIndex = CShort(cmbCompany.SelectedValue)

        'Load Company Logo
        If imgLogo.Image IsNot Nothing Then imgLogo.Image.Dispose()
        ' The previous logo is disposed first because Image.FromFile keeps its file open until the
        ' image is disposed; when no logo file exists, the box is left empty.
        If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & CompanyList.Item(intCompanyIndex).GetCompanyLogo) Then
            imgLogo.Image = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & CompanyList.Item(intCompanyIndex).GetCompanyLogo).Replace("\", "/"))
        Else
            imgLogo.Image = Nothing
        End If
        labCompanyName.Text = CompanyList.Item(intCompanyIndex).GetCompanyName
        labCompanyName.Left = imgLogo.Left - labCompanyName.Width - 10

        'PROJECTS
        dctProjectList.Clear()
        cmbVenue.DataSource = Nothing
        cmbVenue.Items.Clear()
        intProjectCount = 0
        ' Keeps only projects whose ProjectOwner equals the selected company ID, counting them
        ' into slots 1 onward.
        For intIndex = 1 To ProjectList.Count
            If ProjectList.Item(intIndex).ProjectOwner = intCompanyIndex Then
                intProjectCount = intProjectCount + 1
                szProjectName(intProjectCount) = ProjectList.Item(intIndex).GetProjectName
                intProjectIDTemp(intProjectCount) = ProjectList.Item(intIndex).ProjectID
            End If
        Next intIndex

        ' Same bubble sort as for companies, moving each project ID with its name.
        For intOuter = 1 To intProjectCount
            For intInner = 1 To intProjectCount - 1
                If szProjectName(intInner) > szProjectName(intInner + 1) Then
                    strProjectTemp = szProjectName(intInner)
                    szProjectName(intInner) = szProjectName(intInner + 1)
                    szProjectName(intInner + 1) = strProjectTemp

                    intProjectTemp = intProjectIDTemp(intInner)
                    intProjectIDTemp(intInner) = intProjectIDTemp(intInner + 1)
                    intProjectIDTemp(intInner + 1) = intProjectTemp
                End If
            Next intInner
        Next intOuter

        ' With no projects, both panels are cleared; cmbVenue is still bound below, to the empty
        ' list.
        If intProjectCount = 0 Then
            ClearVenueInfo()
        Else

            For intIndex = 1 To intProjectCount

                strNewItem = szProjectName(intIndex)

                dctProjectList.Add(New ValueDescriptionPair(intProjectIDTemp(intIndex), strNewItem))

            Next intIndex
        End If

        ' Binding a non-empty list selects the first venue and raises
        ' cmbVenue_SelectedIndexChanged, which fills details only once bAllowLoad is True.
        With cmbVenue
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = dctProjectList
        End With

        'Determine if current company is human
        If CompanyList.Item(intCompanyIndex).IsHuman And intProjectCount > 0 Then
            chkManager.Enabled = True
            cmbAdv.Enabled = True
            txtFeeVenue.Enabled = True
            cmbClose.Enabled = True
            txtMaintWage.Enabled = True
            butHire.Enabled = True
            butFire.Enabled = True
            txtStaffWage.Enabled = True
            cmbStaffSize.Enabled = True
            cmbCleanDays.Enabled = True
            chkFireworks.Enabled = True
            chkParade.Enabled = True
            chkWater.Enabled = True
            chkLaser.Enabled = True

            ' A ticked venue refurbish box means a refurbishment is already running, so it stays
            ' locked; otherwise it is offered only when the selected venue's QualityLevel is above
            ' 1.
            If chkRefubVenue.CheckState = CheckState.Checked Then
                chkRefubVenue.Enabled = False
            ElseIf cmbVenue.SelectedIndex >= 0 AndAlso ProjectList.Item(cmbVenue.SelectedValue).QualityLevel > 1 Then
                chkRefubVenue.Enabled = True
            Else
                chkRefubVenue.Enabled = False
            End If
            butSaveVenue.Visible = True

            txtFeeAtt.Enabled = True
            ' The same rule for the attraction refurbish box; PopulateAttractionInfo adjusts it
            ' again for each attraction.
            If chkRefurb.CheckState = CheckState.Checked Then
                chkRefurb.Enabled = False
            Else
                chkRefurb.Enabled = True
            End If
            chkRepair.Enabled = True
            butSaveAtt.Visible = True

        Else
            chkManager.Enabled = False
            cmbAdv.Enabled = False
            txtFeeVenue.Enabled = False
            cmbClose.Enabled = False
            txtMaintWage.Enabled = False
            butHire.Enabled = False
            butFire.Enabled = False
            txtStaffWage.Enabled = False
            cmbStaffSize.Enabled = False
            cmbCleanDays.Enabled = False
            chkRefubVenue.Enabled = False
            chkFireworks.Enabled = False
            chkParade.Enabled = False
            chkWater.Enabled = False
            chkLaser.Enabled = False
            chkRefubVenue.Enabled = False
            butSaveVenue.Visible = False

            txtFeeAtt.Enabled = False
            chkRefurb.Enabled = False
            chkRepair.Enabled = False
            butSaveAtt.Visible = False

        End If

    End Sub

    Private Sub cmbVenue_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVenue.SelectedIndexChanged
        ' Skips loading during frmManage_Load and when no venue is selected, for example while the
        ' list is being rebound.
        If bAllowLoad And cmbVenue.SelectedValue <> Nothing Then
            PopulateVenueInfo()

        End If

    End Sub

    ''' <summary>
    ''' Resets both panels for a company with no venues. Build counts go to 0 and are hidden, meters
    ''' go to zero width, texts are blanked and lists return to their first item. The zone and
    ''' attraction lists are unbound and emptied. Unticking a ticked show box raises its
    ''' CheckedChanged handler.
    ''' </summary>
    Private Sub ClearVenueInfo()
        Dim n As Short
        For n = 1 To 9
            buildArray(n).Text = CStr(0)
            buildArray(n).Visible = False
        Next n

        imgList1.Image = Nothing
        imgList2.Image = Nothing

        imgThemeVenue.Width = 0
        imgQualityVenue.Width = 0
        labQualityMaxVenue.Text = ""
        labCleanliness.Text = ""
        labMaintHours.Text = ""
        labBuiltVenue.Text = ""
        labCostVenue.Text = ""
        labSizeVenue.Text = ""

        chkRefubVenue.CheckState = CheckState.Unchecked
        chkRefubVenue.Enabled = False

        txtFeeVenue.Text = ""
        ' Index 0 exists because frmManage_Load fills these lists before it binds cmbCompany, the
        ' first point at which this can run.
        cmbClose.SelectedIndex = 0
        cmbAdv.SelectedIndex = 0
        txtMaintWage.Text = ""
        labMaintMembers.Text = ""
        txtStaffWage.Text = ""
        cmbStaffSize.SelectedIndex = 0
        cmbCleanDays.SelectedIndex = 0
        chkParade.CheckState = CheckState.Unchecked
        chkFireworks.CheckState = CheckState.Unchecked
        chkWater.CheckState = CheckState.Unchecked
        chkLaser.CheckState = CheckState.Unchecked
        labShowCost.Text = ""

        'TABLE 2

        imgIcon.Image = Nothing
        labAttTheme.Text = ""
        txtFeeAtt.Text = ""
        labCapacity.Text = ""

        imgThrill.Width = 0
        imgThemeAtt.Width = 0
        imgQualityAtt.Width = 0
        labQualityMaxAtt.Text = ""
        chkRefurb.CheckState = CheckState.Unchecked
        chkRefurb.Enabled = False
        chkRepair.CheckState = CheckState.Unchecked
        labBuiltAtt.Text = ""
        labCostAtt.Text = ""
        labSizeAtt.Text = ""
        labCharacters.Text = ""
        labPerform.Text = ""
        labDescription.Text = ""

        dctZoneList.Clear()
        cmbZones.DataSource = Nothing
        cmbZones.Items.Clear()
        dctAttList.Clear()
        cmbAttraction.DataSource = Nothing
        cmbAttraction.Items.Clear()

    End Sub


    ''' <summary>
    ''' Fills the venue panel and the zone list for the venue in cmbVenue; SelectedValue is the
    ''' project ID and is the ProjectList key in every lookup here. Build counts come from tallying
    ''' attraction types, the meters from theme and quality, and the editing controls from the
    ''' project's stored settings.
    ''' </summary>
    Private Sub PopulateVenueInfo()

        Dim n As Short
        ' intTypeCount is indexed by AttractionType, so types 0 to 18 fit; intListCount holds the
        ' nine label values at indices 1 to 9.
        Dim intTypeCount(18) As Short
        Dim intListCount(9) As Short
        Dim ShowPrice As Integer

        Dim intIndex As Short
        Dim intZoneCount As Short

        Dim strZoneTemp As String
        Dim szZoneName(50) As String
        Dim intZoneID(50) As Short
        Dim strListName As String
        Dim intListID As Short

        'CHECK MANAGE STATUS
        If ProjectList.Item(cmbVenue.SelectedValue).AutoManage Then
            chkManager.CheckState = CheckState.Checked
        Else
            chkManager.CheckState = CheckState.Unchecked
        End If

        ' The map button shows only for a human-owned venue whose ProjectType is not 3.
        If Not ProjectList.Item(cmbVenue.SelectedValue).ProjectType = 3 And CompanyList.Item(ProjectList.Item(cmbVenue.SelectedValue).ProjectOwner).IsHuman Then
            butViewMap.Visible = True
        Else
            butViewMap.Visible = False
        End If

        ' Every label starts at 0 and visible, and each project-type branch below hides the labels
        ' it does not use; a ProjectType outside 1 to 4 leaves all nine showing 0.
        For n = 1 To 9
            buildArray(n).Text = CStr(0)
            buildArray(n).Visible = True
            intTypeCount(n) = 0
        Next n

        If ProjectList.Item(cmbVenue.SelectedValue).ProjectType = 1 Then 'Boutique Shop
            imgList1.Image = PictureBox24.Image
            imgList2.Image = PictureBox23.Image
            ' Scans the project's attraction slots 1 to 1000; a slot value above 0 is an
            ' AttractionList key, and that attraction's type is tallied. Each branch repeats this
            ' scan.
            For n = 1 To 1000
                If ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n) > 0 Then
                    Dim attWork As clsAttraction
                    attWork = AttractionList.Item(ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n))
                    intTypeCount(attWork.AttractionType) = intTypeCount(attWork.AttractionType) + 1
                    attWork = Nothing
                End If
            Next n

            ' Folds the type tallies into nine labels. Label 6 adds types 8 and 15, label 8 adds
            ' types 1, 2 and 3, and label 9 adds types 4 and 5. Labels 1 to 5 take types 10 to 14,
            ' and label 7 takes type 16.
            intListCount(1) = intTypeCount(10)
            intListCount(2) = intTypeCount(11)
            intListCount(3) = intTypeCount(12)
            intListCount(4) = intTypeCount(13)
            intListCount(5) = intTypeCount(14)
            intListCount(6) = intTypeCount(8) + intTypeCount(15)
            intListCount(7) = intTypeCount(16)
            intListCount(8) = intTypeCount(1) + intTypeCount(2) + intTypeCount(3)
            intListCount(9) = intTypeCount(4) + intTypeCount(5)

            For n = 1 To 9
                buildArray(n).Text = CStr(intListCount(n))
            Next n

        ElseIf ProjectList.Item(cmbVenue.SelectedValue).ProjectType = 2 Then ' Water Park
            imgList1.Image = PictureBox26.Image
            imgList2.Image = PictureBox25.Image
            For n = 1 To 1000
                If ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n) > 0 Then
                    Dim attWork As clsAttraction
                    attWork = AttractionList.Item(ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n))
                    intTypeCount(attWork.AttractionType) = intTypeCount(attWork.AttractionType) + 1
                    attWork = Nothing
                End If
            Next n

            ' Labels 1 and 2 take types 17 and 18, labels 3 to 7 take types 1 to 5, and labels 8
            ' and 9 are hidden.
            intListCount(1) = intTypeCount(17)
            intListCount(2) = intTypeCount(18)
            intListCount(3) = intTypeCount(1)
            intListCount(4) = intTypeCount(2)
            intListCount(5) = intTypeCount(3)
            intListCount(6) = intTypeCount(4)
            intListCount(7) = intTypeCount(5)
            buildArray(8).Visible = False
            buildArray(9).Visible = False

            For n = 1 To 7
                buildArray(n).Text = CStr(intListCount(n))
            Next n

        ElseIf ProjectList.Item(cmbVenue.SelectedValue).ProjectType = 3 Then 'Hotel
            imgList1.Image = PictureBox20.Image
            imgList2.Image = PictureBox19.Image
            For n = 1 To 1000
                If ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n) > 0 Then
                    Dim attWork As clsAttraction
                    attWork = AttractionList.Item(ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n))
                    intTypeCount(attWork.AttractionType) = intTypeCount(attWork.AttractionType) + 1
                    attWork = Nothing
                End If
            Next n

            ' Label 1 shows the project's NumRooms instead of a tally. Labels 2 to 4 show types 2,
            ' 3 and 5, and label 5 is hidden. Labels 6 to 8 show Y or N from PoolSF, Arcade and
            ' Spa, and label 9 is hidden.
            buildArray(1).Text = CStr(ProjectList.Item(cmbVenue.SelectedValue).NumRooms)
            buildArray(2).Text = CStr(intTypeCount(2))
            buildArray(3).Text = CStr(intTypeCount(3))
            buildArray(4).Text = CStr(intTypeCount(5))
            buildArray(5).Visible = False

            If ProjectList.Item(cmbVenue.SelectedValue).PoolSF > 0 Then
                buildArray(6).Text = "Y"
            Else
                buildArray(6).Text = "N"
            End If
            If ProjectList.Item(cmbVenue.SelectedValue).Arcade Then
                buildArray(7).Text = "Y"
            Else
                buildArray(7).Text = "N"
            End If
            If ProjectList.Item(cmbVenue.SelectedValue).Spa Then
                buildArray(8).Text = "Y"
            Else
                buildArray(8).Text = "N"
            End If
            buildArray(9).Visible = False

        ElseIf ProjectList.Item(cmbVenue.SelectedValue).ProjectType = 4 Then 'Theme Park
            imgList1.Image = PictureBox22.Image
            imgList2.Image = PictureBox21.Image
            For n = 1 To 1000
                If ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n) > 0 Then
                    Dim attWork As clsAttraction
                    attWork = AttractionList.Item(ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n))
                    intTypeCount(attWork.AttractionType) = intTypeCount(attWork.AttractionType) + 1
                    attWork = Nothing
                End If
            Next n

            ' Labels 1 to 9 show the tallies of types 1 to 9, one to one.
            For n = 1 To 9
                buildArray(n).Text = CStr(intTypeCount(n))
            Next n
        End If

        'GET VENUE STATUS / PRICES / CONTRACT INFO
        imgThemeVenue.Width = Int(69 * (ProjectList.Item(cmbVenue.SelectedValue).ThemeLevel / 5))
        ' The quality meter steps by the sum STQ + LTQ, so a sum of 650 falls in the third band
        ' and draws 41 pixels; PopulateAttractionInfo uses the same bands.
        If ProjectList.Item(cmbVenue.SelectedValue).STQ + ProjectList.Item(cmbVenue.SelectedValue).LTQ > 900 Then
            imgQualityVenue.Width = 69
        ElseIf ProjectList.Item(cmbVenue.SelectedValue).STQ + ProjectList.Item(cmbVenue.SelectedValue).LTQ > 700 Then
            imgQualityVenue.Width = 55
        ElseIf ProjectList.Item(cmbVenue.SelectedValue).STQ + ProjectList.Item(cmbVenue.SelectedValue).LTQ > 500 Then
            imgQualityVenue.Width = 41
        ElseIf ProjectList.Item(cmbVenue.SelectedValue).STQ + ProjectList.Item(cmbVenue.SelectedValue).LTQ > 300 Then
            imgQualityVenue.Width = 27
        Else
            imgQualityVenue.Width = 13
        End If
        labQualityMaxVenue.Text = "(max. " & CStr(ProjectList.Item(cmbVenue.SelectedValue).QualityLevel) & " star)"

        labCleanliness.Text = CStr(ProjectList.Item(cmbVenue.SelectedValue).CleanPoints) & "/100"
        ' Capacity is staff × 8 hours × 7 days, so 3 staff give 168 hours. The hours from
        ' CalcMaintenance are shown as a share of that: 84 of 168 shows "50.0%", and the "00.0"
        ' format pads 5% to "05.0%". With no staff but work needed, the comparison fails and the
        ' overflow text shows, so nothing is divided by zero.
        Dim intMaxMaint As Integer = ProjectList.Item(cmbVenue.SelectedValue).MaintStaff * 8 * 7
        Dim intUsedMaint As Integer = CInt(CalcMaintenance())

        If intUsedMaint = 0 Then
            labMaintHours.Text = "0%"
        ElseIf intUsedMaint <= intMaxMaint Then
            labMaintHours.Text = Format(intUsedMaint / intMaxMaint * 100, "00.0") & "%"
        Else
            labMaintHours.Text = "100% + Unfinished Jobs"
        End If

        If ProjectList.Item(cmbVenue.SelectedValue).TurnCompleted > 0 Then
            labBuiltVenue.Text = "Turn " & CStr(ProjectList.Item(cmbVenue.SelectedValue).TurnCompleted)
        Else
            labBuiltVenue.Text = "In Progress"
        End If
        labCostVenue.Text = "$" & Format(ProjectList.Item(cmbVenue.SelectedValue).ProjectCost, "0,000")
        ' The percentage used is Int((1 - LandAvail / LandOwned) * 100): 10,000 owned with 2,500
        ' available shows "10,000 SqFt (75% used)".
        labSizeVenue.Text = Format(ProjectList.Item(cmbVenue.SelectedValue).LandOwned, "0,000") & " SqFt (" & Int((1 - (ProjectList.Item(cmbVenue.SelectedValue).LandAvail / ProjectList.Item(cmbVenue.SelectedValue).LandOwned)) * 100) & "% used)"

        ' A completed venue with TurnsLeft above 0 is mid-refurbishment, so the box is ticked and
        ' locked; butSaveVenue_Click is what sets TurnsLeft.
        If ProjectList.Item(cmbVenue.SelectedValue).TurnCompleted > 0 And ProjectList.Item(cmbVenue.SelectedValue).TurnsLeft > 0 Then
            chkRefubVenue.CheckState = CheckState.Checked
            chkRefubVenue.Enabled = False
        ElseIf ProjectList.Item(cmbVenue.SelectedValue).QualityLevel > 1 Then
            chkRefubVenue.CheckState = CheckState.Unchecked
            chkRefubVenue.Enabled = True
        Else
            chkRefubVenue.CheckState = CheckState.Unchecked
            chkRefubVenue.Enabled = False
        End If

        'GET VENUE PRICES/ STAFF
        txtFeeVenue.Text = Format(ProjectList.Item(cmbVenue.SelectedValue).Price, "0.00")
        ' The inverse of the mapping in butSaveVenue_Click; any other HoursOpen value leaves
        ' cmbClose's previous selection. For a water park, an index above 1 is pulled back by
        ' cmbClose_SelectedIndexChanged.
        If ProjectList.Item(cmbVenue.SelectedValue).HoursOpen = 8 Then
            cmbClose.SelectedIndex = 0
        ElseIf ProjectList.Item(cmbVenue.SelectedValue).HoursOpen = 10 Then
            cmbClose.SelectedIndex = 1
        ElseIf ProjectList.Item(cmbVenue.SelectedValue).HoursOpen = 12 Then
            cmbClose.SelectedIndex = 2
        ElseIf ProjectList.Item(cmbVenue.SelectedValue).HoursOpen = 14 Then
            cmbClose.SelectedIndex = 3
        ElseIf ProjectList.Item(cmbVenue.SelectedValue).HoursOpen = 16 Then
            cmbClose.SelectedIndex = 4
        End If

        ' AdvWeek is stored in steps of 50000, so 150000 selects index 3.
        cmbAdv.SelectedIndex = ProjectList.Item(cmbVenue.SelectedValue).AdvWeek / 50000

        txtMaintWage.Text = Format(ProjectList.Item(cmbVenue.SelectedValue).MaintWage, "0.00")
        labMaintMembers.Text = CStr(ProjectList.Item(cmbVenue.SelectedValue).MaintStaff)
        txtStaffWage.Text = Format(ProjectList.Item(cmbVenue.SelectedValue).ServiceWage, "0.00")
        ' ServiceStaff and CleanDays are stored from 1, while the list indices start at 0.
        cmbStaffSize.SelectedIndex = ProjectList.Item(cmbVenue.SelectedValue).ServiceStaff - 1

        cmbCleanDays.SelectedIndex = ProjectList.Item(cmbVenue.SelectedValue).CleanDays - 1

        If ProjectList.Item(cmbVenue.SelectedValue).Parade Then
            chkParade.CheckState = CheckState.Checked
        Else
            chkParade.CheckState = CheckState.Unchecked
        End If

        If ProjectList.Item(cmbVenue.SelectedValue).Fireworks Then
            chkFireworks.CheckState = CheckState.Checked
        Else
            chkFireworks.CheckState = CheckState.Unchecked
        End If

        If ProjectList.Item(cmbVenue.SelectedValue).WaterPageant Then
            chkWater.CheckState = CheckState.Checked
        Else
            chkWater.CheckState = CheckState.Unchecked
        End If

        If ProjectList.Item(cmbVenue.SelectedValue).LaserShow Then
            chkLaser.CheckState = CheckState.Checked
        Else
            chkLaser.CheckState = CheckState.Unchecked
        End If

        ' Setting the show boxes above has already raised CheckedChanged wherever a state changed;
        ' this recomputes once for the final state. Values under 1000 use CStr because the "0,000"
        ' pattern would pad them, turning 500 into "0,500".
        ShowPrice = CInt(CalcShowCost())
        If ShowPrice = 0 Then
            labShowCost.Text = "N/A"
        ElseIf ShowPrice < 1000 Then
            labShowCost.Text = "$" & CStr(ShowPrice)
        Else
            labShowCost.Text = "$" & Format(ShowPrice, "0,000")
        End If

        '3rd Box
        dctZoneList.Clear()
        cmbZones.DataSource = Nothing
        cmbZones.Items.Clear()
        intZoneCount = 0

        ' Each zone slot 1 to 50 with a non-empty name becomes an entry whose Value is the slot
        ' number itself.
        For n = 1 To 50
            If ProjectList.Item(cmbVenue.SelectedValue).GetZoneName(n) <> "" Then
                intZoneCount = intZoneCount + 1
                szZoneName(intZoneCount) = ProjectList.Item(cmbVenue.SelectedValue).GetZoneName(n)
                intZoneID(intZoneCount) = n
            End If
        Next

        ' Same bubble sort, keeping zone slot numbers with their names.
        For intOuter = 1 To intZoneCount
            For intInner = 1 To intZoneCount - 1
                If szZoneName(intInner) > szZoneName(intInner + 1) Then
                    strZoneTemp = szZoneName(intInner)
                    szZoneName(intInner) = szZoneName(intInner + 1)
                    szZoneName(intInner + 1) = strZoneTemp

                    intListID = intZoneID(intInner)
                    intZoneID(intInner) = intZoneID(intInner + 1)
                    intZoneID(intInner + 1) = intListID
                End If
            Next intInner
        Next intOuter
        ' "View All" with Value 0 is added before the sorted zones, so it always comes first;
        ' binding below selects it, and cmbZones_SelectedIndexChanged then lists every attraction.
        dctZoneList.Add(New ValueDescriptionPair(0, "View All"))

        For intIndex = 1 To intZoneCount

            strListName = szZoneName(intIndex)
            intListID = intZoneID(intIndex)

            dctZoneList.Add(New ValueDescriptionPair(intListID, strListName))

        Next intIndex

        With cmbZones
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = dctZoneList
        End With

    End Sub


    ''' <summary>
    ''' Rebuilds cmbAttraction from the venue's attraction slots, keeping those in the selected
    ''' zone, or all of them for "View All". Here szZoneName and intZoneID hold attraction names and
    ''' attraction IDs in slots 1 to 1000. When nothing matches, cmbAttraction is left unbound and
    ''' empty.
    ''' </summary>
    Private Sub cmbZones_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbZones.SelectedIndexChanged
        Dim n As Integer
        Dim intAttID As Short
        Dim intAttIndex As Short
        Dim strZoneTemp As String
        Dim szZoneName(1000) As String
        Dim intZoneID(1000) As Short
        Dim strListName As String
        Dim intListID As Short

        ' With no venue selected there is nothing to list, for example while cmbVenue is being
        ' rebound.
        If cmbVenue.SelectedValue = Nothing Then
            Exit Sub
        End If

        ' No selection gives -1, so only an attraction whose ZoneID is -1 could match; 0 turns the
        ' filter off.
        If cmbZones.SelectedIndex < 0 Then intZoneIndex = -1 Else intZoneIndex = CShort(cmbZones.SelectedValue)
        dctAttList.Clear()
        cmbAttraction.DataSource = Nothing
        cmbAttraction.Items.Clear()
        intAttIndex = 0

        For n = 1 To 1000

            If (ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n) > 0) Then
                ' The Or joins the zone match with the "View All" case, so with intZoneIndex 0
                ' every occupied slot is kept.
                If (AttractionList.Item(ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n)).ZoneID = intZoneIndex) Or intZoneIndex = 0 Then
                    intAttIndex = intAttIndex + 1

                    szZoneName(intAttIndex) = AttractionList.Item(ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n)).GetAttractionName
                    intZoneID(intAttIndex) = (ProjectList.Item(cmbVenue.SelectedValue).GetAttractionID(n))
                End If
            End If

        Next

        If intAttIndex > 0 Then

            For intOuter = 1 To intAttIndex
                For intInner = 1 To intAttIndex - 1
                    ' Bubble sort of attraction names, moving each attraction ID with its name.
                    If szZoneName(intInner) > szZoneName(intInner + 1) Then
                        strZoneTemp = szZoneName(intInner)
                        szZoneName(intInner) = szZoneName(intInner + 1)
                        szZoneName(intInner + 1) = strZoneTemp

                        intAttID = intZoneID(intInner)
                        intZoneID(intInner) = intZoneID(intInner + 1)
                        intZoneID(intInner + 1) = intAttID
                    End If
                Next intInner
            Next intOuter

            For intIndex = 1 To intAttIndex

                strListName = szZoneName(intIndex)
                intListID = intZoneID(intIndex)

                dctAttList.Add(New ValueDescriptionPair(intListID, strListName))

            Next intIndex

            ' Binding selects the first attraction and raises cmbAttraction_SelectedIndexChanged,
            ' which loads it once bAllowLoad is True.
            With cmbAttraction
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = dctAttList
            End With

        End If
    End Sub

    Private Sub cmbAttraction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAttraction.SelectedIndexChanged
        If bAllowLoad And cmbAttraction.SelectedValue <> Nothing Then
            PopulateAttractionInfo()
        End If
    End Sub

    ''' <summary>
    ''' Fills the attraction panel from AttractionList, keyed by the attraction ID in cmbAttraction.
    ''' Each AttractionType from 1 to 18 shows the icon from the PictureBox with the same number.
    ''' Types 2, 3, 5, 6, 8, 12 and 13 also show a theme name from the matching Get...Type helper,
    ''' and the other types clear it. Any other type keeps the previous icon and theme text.
    ''' </summary>
    Private Sub PopulateAttractionInfo()

        Dim ThisAttraction As clsAttraction = AttractionList.Item(cmbAttraction.SelectedValue)

        If ThisAttraction.AttractionType = 1 Then
            imgIcon.Image = PictureBox1.Image
            labAttTheme.Text = ""

        ElseIf ThisAttraction.AttractionType = 2 Then
            imgIcon.Image = PictureBox2.Image
            labAttTheme.Text = GetFoodType(ThisAttraction.AttractionTheme)

        ElseIf ThisAttraction.AttractionType = 3 Then
            imgIcon.Image = PictureBox3.Image
            labAttTheme.Text = GetFoodType(ThisAttraction.AttractionTheme)

        ElseIf ThisAttraction.AttractionType = 4 Then
            imgIcon.Image = PictureBox4.Image
            labAttTheme.Text = ""

        ElseIf ThisAttraction.AttractionType = 5 Then
            imgIcon.Image = PictureBox5.Image
            labAttTheme.Text = GetStoreType(ThisAttraction.AttractionTheme)

        ElseIf ThisAttraction.AttractionType = 6 Then
            imgIcon.Image = PictureBox6.Image
            labAttTheme.Text = GetClubType(ThisAttraction.AttractionTheme)

        ElseIf ThisAttraction.AttractionType = 7 Then
            imgIcon.Image = PictureBox7.Image
            labAttTheme.Text = ""

        ElseIf ThisAttraction.AttractionType = 8 Then
            imgIcon.Image = PictureBox8.Image
            labAttTheme.Text = GetShowType(ThisAttraction.AttractionTheme)

        ElseIf ThisAttraction.AttractionType = 9 Then
            imgIcon.Image = PictureBox9.Image
            labAttTheme.Text = ""

        ElseIf ThisAttraction.AttractionType = 10 Then
            imgIcon.Image = PictureBox10.Image
            labAttTheme.Text = ""

        ElseIf ThisAttraction.AttractionType = 11 Then
            imgIcon.Image = PictureBox11.Image
            labAttTheme.Text = ""

        ElseIf ThisAttraction.AttractionType = 12 Then
            imgIcon.Image = PictureBox12.Image
            labAttTheme.Text = GetDarkType(ThisAttraction.AttractionTheme)

        ElseIf ThisAttraction.AttractionType = 13 Then
            imgIcon.Image = PictureBox13.Image
            labAttTheme.Text = GetCoasterType(ThisAttraction.AttractionTheme)

        ElseIf ThisAttraction.AttractionType = 14 Then
            imgIcon.Image = PictureBox14.Image
            labAttTheme.Text = ""

        ElseIf ThisAttraction.AttractionType = 15 Then
            imgIcon.Image = PictureBox15.Image
            labAttTheme.Text = ""

        ElseIf ThisAttraction.AttractionType = 16 Then
            imgIcon.Image = PictureBox16.Image
            labAttTheme.Text = ""

        ElseIf ThisAttraction.AttractionType = 17 Then
            imgIcon.Image = PictureBox17.Image
            labAttTheme.Text = ""

        ElseIf ThisAttraction.AttractionType = 18 Then
            imgIcon.Image = PictureBox18.Image
            labAttTheme.Text = ""
        End If

        txtFeeAtt.Text = Format(ThisAttraction.AttractionPrice, "0.00")
        ' Counts above 1000 use the grouped format, and smaller ones use CStr so the "0,000"
        ' pattern does not pad them; exactly 1000 goes through CStr.
        If ThisAttraction.AttractionCapacity > 1000 Then
            labCapacity.Text = Format(ThisAttraction.AttractionCapacity, "0,000")
        Else
            labCapacity.Text = CStr(ThisAttraction.AttractionCapacity)
        End If
        ' The thrill meter is 102 pixels at AttractionThrill 100: a thrill of 50 gives Int(51) =
        ' 51.
        imgThrill.Width = Int(ThisAttraction.AttractionThrill / 100 * 102)
        imgThemeAtt.Width = Int(69 * (ThisAttraction.ThemeLevel / 5))

        If ThisAttraction.STQ + ThisAttraction.LTQ > 900 Then
            imgQualityAtt.Width = 69
        ElseIf ThisAttraction.STQ + ThisAttraction.LTQ > 700 Then
            imgQualityAtt.Width = 55
        ElseIf ThisAttraction.STQ + ThisAttraction.LTQ > 500 Then
            imgQualityAtt.Width = 41
        ElseIf ThisAttraction.STQ + ThisAttraction.LTQ > 300 Then
            imgQualityAtt.Width = 27
        Else
            imgQualityAtt.Width = 13
        End If
        ' Shows the higher of the attraction's QualityLevel and its owner's R&D level for its
        ' RideID. This is the comparison butSaveAtt_Click makes to pick a refurbishment target,
        ' though that method reads CompanyLoaded's level.
        If ThisAttraction.QualityLevel < CompanyList.Item(ThisAttraction.AttractionOwner).GetRideRnDLevel(ThisAttraction.RideID) Then
            labQualityMaxAtt.Text = "(max. " & CStr(CompanyList.Item(ThisAttraction.AttractionOwner).GetRideRnDLevel(ThisAttraction.RideID)) & " star)"
        Else
            labQualityMaxAtt.Text = "(max. " & CStr(ThisAttraction.QualityLevel) & " star)"
        End If

        ' A running refurbishment ticks and locks the box. When none is running, the tick is
        ' cleared, but Enabled keeps whatever cmbCompany_SelectedIndexChanged or an earlier
        ' attraction left. The QualityLevel 1 test comes last and wins, so such an attraction
        ' always shows unticked and locked.
        If ThisAttraction.Refurb Then
            chkRefurb.CheckState = CheckState.Checked
            chkRefurb.Enabled = False
        Else
            chkRefurb.CheckState = CheckState.Unchecked
        End If
        If ThisAttraction.QualityLevel = 1 Then
            chkRefurb.CheckState = CheckState.Unchecked
            chkRefurb.Enabled = False
        End If

        If ThisAttraction.Repair Then
            chkRepair.CheckState = CheckState.Checked
        Else
            chkRepair.CheckState = CheckState.Unchecked
        End If

        If ThisAttraction.TurnCompleted > 0 Then
            labBuiltAtt.Text = "Turn " & CStr(ThisAttraction.TurnCompleted)
        Else
            labBuiltAtt.Text = "In Progress"
        End If
        labCostAtt.Text = "$" & Format(ThisAttraction.AttractionCost, "0,000")
        ' Same padding reason as for capacity, though here exactly 1000 uses the grouped format.
        If ThisAttraction.LandUsed >= 1000 Then
            labSizeAtt.Text = Format(ThisAttraction.LandUsed, "0,000") & " SqFt"
        Else
            labSizeAtt.Text = CStr(ThisAttraction.LandUsed) & " SqFt"
        End If

        If ThisAttraction.HasCharacters Then
            labCharacters.Text = "Y"
        Else
            labCharacters.Text = "N"
        End If

        If ThisAttraction.HasPerformers Then
            labPerform.Text = "Y"
        Else
            labPerform.Text = "N"
        End If

        labDescription.Text = ThisAttraction.GetDescription
        ThisAttraction = Nothing

    End Sub


    ''' <summary>
    ''' Each of the four show boxes recomputes the cost line when it changes, with the same
    ''' formatting as PopulateVenueInfo; CalcShowCost prices them by the selected venue's
    ''' QualityLevel.
    ''' </summary>
    Private Sub chkParade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkParade.CheckedChanged
        Dim ShowPrice As Integer = CInt(CalcShowCost())
        If ShowPrice = 0 Then
            labShowCost.Text = "N/A"
        ElseIf ShowPrice < 1000 Then
            labShowCost.Text = "$" & CStr(ShowPrice)
        Else
            labShowCost.Text = "$" & Format(ShowPrice, "0,000")
        End If
    End Sub

    Private Sub chkWater_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWater.CheckedChanged
        Dim ShowPrice As Integer = CInt(CalcShowCost())
        If ShowPrice = 0 Then
            labShowCost.Text = "N/A"
        ElseIf ShowPrice < 1000 Then
            labShowCost.Text = "$" & CStr(ShowPrice)
        Else
            labShowCost.Text = "$" & Format(ShowPrice, "0,000")
        End If
    End Sub

    Private Sub chkFireworks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFireworks.CheckedChanged
        Dim ShowPrice As Integer = CInt(CalcShowCost())
        If ShowPrice = 0 Then
            labShowCost.Text = "N/A"
        ElseIf ShowPrice < 1000 Then
            labShowCost.Text = "$" & CStr(ShowPrice)
        Else
            labShowCost.Text = "$" & Format(ShowPrice, "0,000")
        End If
    End Sub

    Private Sub chkLaser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLaser.CheckedChanged
        Dim ShowPrice As Integer = CInt(CalcShowCost())
        If ShowPrice = 0 Then
            labShowCost.Text = "N/A"
        ElseIf ShowPrice < 1000 Then
            labShowCost.Text = "$" & CStr(ShowPrice)
        Else
            labShowCost.Text = "$" & Format(ShowPrice, "0,000")
        End If
    End Sub

    ''' <summary>
    ''' Copies the venue controls into the selected project. Both wage checks run before anything is
    ''' written, so one failure saves nothing, and the failing box is reset to the minimum so a
    ''' second click can pass. Val reads a leading number and gives 0 for text that does not start
    ''' with one.
    ''' </summary>
    Private Sub butSaveVenue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSaveVenue.Click
        'MOUSE CLICK SOUND
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim bAllow As Boolean
        bAllow = True
        'Chcek for minwage
        If Val(txtStaffWage.Text) < GameFile.MinWage_Serv Then
            ' The minimums come from GameFile; an empty wage box reads as 0 and fails any positive
            ' minimum.
            MsgBox("You cannont pay staff wages less than $" & Format(GameFile.MinWage_Serv, "0.00") & " per hour")
            txtStaffWage.Text = Format(GameFile.MinWage_Serv, "0.00")
            bAllow = False
        End If
        If Val(txtMaintWage.Text) < GameFile.MinWage_Maint Then
            MsgBox("You cannont pay maintenance wages less than $" & Format(GameFile.MinWage_Maint, "0.00") & " per hour")
            txtMaintWage.Text = Format(GameFile.MinWage_Maint, "0.00")
            bAllow = False
        End If

        If bAllow Then
            Dim intRefurbStar As Short

            Dim refVenue As clsProject = ProjectList.Item(cmbVenue.SelectedValue)

            If chkManager.CheckState = CheckState.Checked Then
                refVenue.AutoManage = True
            Else
                refVenue.AutoManage = False
            End If
            ' The reverse of the list mappings in PopulateVenueInfo: index 3 stores AdvWeek
            ' 150000, and CleanDays and ServiceStaff are index plus one.
            refVenue.AdvWeek = cmbAdv.SelectedIndex * 50000
            refVenue.CleanDays = cmbCleanDays.SelectedIndex + 1

            refVenue.Price = Val(txtFeeVenue.Text)
            refVenue.MaintWage = Val(txtMaintWage.Text)
            ' cmbClose indices 0 to 4 become HoursOpen 8 to 16 in steps of 2; with no selection,
            ' HoursOpen is left unchanged.
            If cmbClose.SelectedIndex = 0 Then
                refVenue.HoursOpen = 8
            ElseIf cmbClose.SelectedIndex = 1 Then
                refVenue.HoursOpen = 10
            ElseIf cmbClose.SelectedIndex = 2 Then
                refVenue.HoursOpen = 12
            ElseIf cmbClose.SelectedIndex = 3 Then
                refVenue.HoursOpen = 14
            ElseIf cmbClose.SelectedIndex = 4 Then
                refVenue.HoursOpen = 16
            End If
            refVenue.ServiceWage = Val(txtStaffWage.Text)
            refVenue.ServiceStaff = cmbStaffSize.SelectedIndex + 1
            ' The show flags come straight from the boxes that CalcShowCost priced.
            refVenue.Fireworks = chkFireworks.Checked
            refVenue.Parade = chkParade.Checked
            refVenue.WaterPageant = chkWater.Checked
            refVenue.LaserShow = chkLaser.Checked

            'CHECK FOR VENUE REFURB (ADD LTQ) - Find existing
            If chkRefubVenue.CheckState = CheckState.Checked And refVenue.TurnsLeft = 0 And refVenue.TurnCompleted > 0 Then
                'REFURB/UPGRADE THE VENUE
                If refVenue.QualityLevel = 5 Then
                    intRefurbStar = 700
                ElseIf refVenue.QualityLevel = 4 Then
                    intRefurbStar = 600
                ElseIf refVenue.QualityLevel = 3 Then
                    intRefurbStar = 400
                ElseIf refVenue.QualityLevel = 2 Then
                    intRefurbStar = 200
                Else
                    intRefurbStar = 0
                End If
                ' A refurbishment starts only when the box is ticked, none is running and the
                ' venue is complete. intRefurbStar holds a target LTQ for the current
                ' QualityLevel, and TurnsLeft is the gap divided by 5 and truncated: QualityLevel
                ' 3 with LTQ 150 gives Int((400 - 150) / 5) = 50.
                refVenue.TurnsLeft = Int((intRefurbStar - refVenue.LTQ) / 5)

            End If

            refVenue = Nothing
            MsgBox("Changes Accepted")
        End If

    End Sub

    ''' <summary>
    ''' Saves the attraction's price every time, starts a refurbishment when the box is newly
    ''' ticked, and stores the repair tick. The refurbishment uses CompanyLoaded's money and R&amp;D
    ''' level, not intCompanyIndex. When funds are short, the refusal message appears, yet the price
    ''' and repair setting are still saved and "Changes Accepted" still follows.
    ''' </summary>
    Private Sub butSaveAtt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSaveAtt.Click
        Dim intRefurbStar As Short
        Dim intRefurbTurns As Short
        Dim curCost As Long
        Dim tmpTransaction As New clsTransaction

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        Dim strAction As String
        Dim ThisAttraction As clsAttraction
        ThisAttraction = AttractionList.Item(cmbAttraction.SelectedValue)
        ' The price is written before any check, so it is kept even when a refurbishment is
        ' refused.
        ThisAttraction.AttractionPrice = Val(txtFeeAtt.Text)
        Dim intDowntime As Short

        'CHECK FOR REFURB
        If Not ThisAttraction.Refurb And chkRefurb.CheckState = CheckState.Checked Then

            ' The target star is the higher of the company's R&D level for this RideID and the
            ' current QualityLevel, so a refurbishment never lowers quality.
            If CompanyList.Item(CompanyLoaded).GetRideRnDLevel(ThisAttraction.RideID) > ThisAttraction.QualityLevel Then
                intRefurbStar = CompanyList.Item(CompanyLoaded).GetRideRnDLevel(ThisAttraction.RideID)
            Else
                intRefurbStar = ThisAttraction.QualityLevel
            End If
            ' intRefurbTurns holds a target LTQ for the target star: 200, 400, 600 or 700, or 0
            ' for one star.
            If intRefurbStar = 5 Then
                intRefurbTurns = 700
            ElseIf intRefurbStar = 4 Then
                intRefurbTurns = 600
            ElseIf intRefurbStar = 3 Then
                intRefurbTurns = 400
            ElseIf intRefurbStar = 2 Then
                intRefurbTurns = 200
            Else
                intRefurbTurns = 0
            End If

            ' Downtime in weeks is the LTQ gap over 8, truncated, plus 1: a target of 600 with LTQ
            ' 200 gives Int(400 / 8) + 1 = 51.
            intDowntime = Int((intRefurbTurns - ThisAttraction.LTQ) / 8) + 1
            ' Only an upgrade costs money: Int(ThemeLevel × stars gained × ride Cost × 0.75).
            ' ThemeLevel 2, one star gained and a ride Cost of 100,000 give 150,000. A plain
            ' refurbishment costs 0 and always passes the money check.
            If intRefurbStar > ThisAttraction.QualityLevel Then
                curCost = Int((ThisAttraction.ThemeLevel * (intRefurbStar - ThisAttraction.QualityLevel)) * RideList.Item(ThisAttraction.RideID).Cost * 0.75)
            Else
                curCost = 0
            End If

            If curCost <= CompanyList.Item(CompanyLoaded).Money Then
                ThisAttraction.TurnsLeft = intDowntime
                ThisAttraction.Refurb = True
                If curCost > 0 Then
                    strAction = CompanyList.Item(CompanyLoaded).GetCompanyName & " began refurbishment and upgrade work on " & ThisAttraction.GetAttractionName() & " at " & ProjectList.Item(ThisAttraction.InProject).GetProjectName & ". The project is expected to be completed in " & CStr(intDowntime) & " weeks at a cost of $" & Format(curCost, "0,000")
                Else
                    strAction = CompanyList.Item(CompanyLoaded).GetCompanyName & " began refurbishment work on " & ThisAttraction.GetAttractionName() & " at " & ProjectList.Item(ThisAttraction.InProject).GetProjectName & ". The project is expected to be completed in " & CStr(intDowntime) & " weeks."
                End If

                ' Logs the action as a transaction stamped with the current game week and year;
                ' ShowNewsGrid lists it during the following week.
                tmpTransaction = New clsTransaction
                tmpTransaction.CompanyID = CompanyLoaded
                tmpTransaction.GameWeek = GameFile.GameWeek
                tmpTransaction.GameYear = GameFile.GameYear
                tmpTransaction.SetAction(strAction)
                TransactionList.Add(tmpTransaction)

                ' Money goes down and the company's running RefurbCost goes up by the same amount.
                CompanyList.Item(CompanyLoaded).Money = CompanyList.Item(CompanyLoaded).Money - curCost
                CompanyList.Item(CompanyLoaded).RefurbCost = CompanyList.Item(CompanyLoaded).RefurbCost + curCost
                ' Locks the box so the same refurbishment cannot be started a second time from
                ' this screen.
                chkRefurb.Enabled = False
            Else
                MsgBox("You do not have enough money to perform this refurb/upgrade!")
            End If

        End If
        ' Repair is stored whatever happened with the refurbishment; CalcMaintenance counts repair
        ' hours from it.
        ThisAttraction.Repair = chkRepair.Checked
        ThisAttraction = Nothing
        MsgBox("Changes Accepted")
    End Sub

    ''' <summary>
    ''' Hiring takes 500 from the selected company and adds one maintenance member to the venue;
    ''' with less than 500, the click does nothing and shows no message.
    ''' </summary>
    Private Sub butHire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butHire.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        If CompanyList.Item(intCompanyIndex).Money >= 500 Then
            CompanyList.Item(intCompanyIndex).Money = CompanyList.Item(intCompanyIndex).Money - 500
            ProjectList.Item(cmbVenue.SelectedValue).MaintStaff = ProjectList.Item(cmbVenue.SelectedValue).MaintStaff + 1
            labMaintMembers.Text = CStr(ProjectList.Item(cmbVenue.SelectedValue).MaintStaff)
            MsgBox("New Maintenance Staff Member Hired!")
        End If
    End Sub

    Private Sub ButFire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butFire.Click
        ' Firing returns no money and stops at zero staff.
        If ProjectList.Item(cmbVenue.SelectedValue).MaintStaff > 0 Then
            ProjectList.Item(cmbVenue.SelectedValue).MaintStaff = ProjectList.Item(cmbVenue.SelectedValue).MaintStaff - 1
            labMaintMembers.Text = CStr(ProjectList.Item(cmbVenue.SelectedValue).MaintStaff)
            MsgBox("One Maintenance Staff Member Fired!")
        End If
    End Sub


    ''' <summary>
    ''' Estimates the maintenance hours the selected venue needs, which PopulateVenueInfo compares
    ''' with staff capacity. The venue's MaintWage divided by GameFile.MaintAvg sets a multiplier
    ''' from 5 (below 0.9) down to 1 (1.2 or above). A wage of 9 against an average of 10 gives a
    ''' ratio of 0.9 and a multiplier of 4. The function returns Object, so callers convert with
    ''' CInt.
    ''' </summary>
    Private Function CalcMaintenance()
        Dim intUsedHours As Integer
        Dim intBase, intWage As Double
        Dim intMultiply As Short

        intUsedHours = 0

        CalcMaintenance = 0

        intBase = GameFile.MaintAvg
        intWage = ProjectList.Item(cmbVenue.SelectedValue).MaintWage

        If intWage / intBase < 0.9 Then
            intMultiply = 5
        ElseIf intWage / intBase < 1 Then
            intMultiply = 4
        ElseIf intWage / intBase < 1.1 Then
            intMultiply = 3
        ElseIf intWage / intBase < 1.2 Then
            intMultiply = 2
        ElseIf intWage / intBase >= 1.2 Then
            intMultiply = 1
        End If

        ' Scans every attraction, keeping those owned by the selected company and inside the
        ' selected venue. An attraction under repair needs (300 - STQ) × multiplier hours, so STQ
        ' 250 with multiplier 4 needs 200. A refurbishing attraction adds a flat 80, and repair
        ' wins when both flags are set.
        For n = 1 To AttractionList.Count()
            Dim workAtt As clsAttraction = AttractionList.Item(n)
            If workAtt.AttractionOwner = intCompanyIndex And workAtt.InProject = cmbVenue.SelectedValue Then
                If workAtt.Repair Then
                    intUsedHours = intUsedHours + ((300 - workAtt.STQ) * intMultiply)
                ElseIf workAtt.Refurb Then
                    intUsedHours = intUsedHours + 80
                End If
            End If
            workAtt = Nothing
        Next

        CalcMaintenance = intUsedHours
    End Function


    ''' <summary>
    ''' Sums the ticked shows, each priced per venue QualityLevel: fireworks 5000, parade 1000,
    ''' laser 8000, water 15000. At QualityLevel 3 with fireworks and parade ticked, the cost is
    ''' 15000 + 3000 = 18000, shown as "$18,000". It reads the checkboxes, not the saved project, so
    ''' unsaved choices are priced too.
    ''' </summary>
    Private Function CalcShowCost()
        Dim curShowCost As Integer

        curShowCost = 0
        If chkFireworks.CheckState = CheckState.Checked Then
            curShowCost = curShowCost + (ProjectList.Item(cmbVenue.SelectedValue).QualityLevel * 5000)
        End If
        If chkParade.CheckState = CheckState.Checked Then
            curShowCost = curShowCost + (ProjectList.Item(cmbVenue.SelectedValue).QualityLevel * 1000)
        End If
        If chkLaser.CheckState = CheckState.Checked Then
            curShowCost = curShowCost + (ProjectList.Item(cmbVenue.SelectedValue).QualityLevel * 8000)
        End If
        If chkWater.CheckState = CheckState.Checked Then
            curShowCost = curShowCost + (ProjectList.Item(cmbVenue.SelectedValue).QualityLevel * 15000)
        End If

        CalcShowCost = curShowCost

    End Function

    ''' <summary>
    ''' For ProjectType 2, the closing choice is capped at index 1, "7 pm". Setting SelectedIndex
    ''' inside the handler raises it again, and that second run passes because the index is then 1.
    ''' </summary>
    Private Sub cmbClose_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbClose.SelectedIndexChanged
        If cmbVenue.SelectedValue = Nothing Then
            Exit Sub
        End If
        If ProjectList.Item(cmbVenue.SelectedValue).ProjectType = 2 Then
            If cmbClose.SelectedIndex > 1 Then
                cmbClose.SelectedIndex = 1
                MsgBox("Water Parks cannot stay open past 7pm")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Table behind the news grid, reused across calls and emptied on each rebuild.
    ''' </summary>
    Dim dt As New DataTable

    ''' <summary>
    ''' Rebuilds the news grid as one untitled text column holding the action text of each
    ''' transaction from the previous game week of the current year. The grid is hidden while rows
    ''' are added. The column width is the grid width minus 20. In week 1, only transactions stamped
    ''' week 0 match.
    ''' </summary>
    Public Sub ShowNewsGrid()
        NewsGrid.Visible = False
        ' Columns are cleared and added again on every call, so repeated layout passes do not
        ' stack duplicate columns.
        dt.Columns.Clear()
        dt.Clear()
        dt.Columns.Add("", GetType(String))
        NewsGridSource.DataSource = dt
        NewsGrid.DataSource = NewsGridSource
        NewsGrid.Columns(0).Width = NewsGrid.Width - 20
        For n = 1 To TransactionList.Count
            If TransactionList.Item(n).GameWeek = (GameFile.GameWeek - 1) And TransactionList.Item(n).GameYear = GameFile.GameYear Then
                dt.Rows.Add(TransactionList.Item(n).GetAction)
            End If
        Next
        NewsGrid.Visible = True
    End Sub


    Private Sub butViewMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butViewMap.Click
        'MOUSE CLICK SOUND
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Passes the venue's ProjectID to frmPropertyMap before showing it; PopulateVenueInfo
        ' shows this button only for human-owned venues whose ProjectType is not 3.
        frmPropertyMap.ShowProperty(ProjectList.Item(cmbVenue.SelectedValue).ProjectID)
        frmPropertyMap.Show()
    End Sub
End Class
