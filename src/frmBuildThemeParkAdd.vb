''' <summary>
''' Lets the player configure a new attraction for one of their theme parks, shows its derived cost,
''' land, build weeks and capacity, charges for it, and places its icon on the park map. SetupForm
''' must run first: it builds the label and checkbox arrays and binds the park list, whose selection
''' drives loadZones and loadLocations. Every input change ends in bcrlResults, which leaves its
''' figures in form fields that butConfirm_Click checks and FinalizeBuildAtt copies into a new
''' clsAttraction. MapAvailable then lets the next map click position it, and GoodToFinalize lets a
''' clicked icon be moved. CanContinue suppresses recalculation while code changes controls.
''' </summary>
Public Class frmBuildThemeParkAdd
    ''' <summary>
    ''' Lowered while code itself changes combo selections or checkbox states, so the change
    ''' handlers skip bcrlResults and chkAttraction_Click does not re-enter itself; raised again
    ''' once the update is done.
    ''' </summary>
    Dim CanContinue As Boolean
    ''' <summary>
    ''' In bcrlResults this starts as quality index * 0.5 + 1 (1.0 to 3.0 for 1 to 5 stars), but for
    ''' rides it is replaced by a factor from the company's R&amp;D level for that ride.
    ''' </summary>
    Dim [cType] As Double 'cost increases based on quality attracitons, percentage multiplier
    ''' <summary>
    ''' Theme index + 1, so 1 to 5 for 1 to 5 stars.
    ''' </summary>
    Dim tType As Double 'theme cost multiplier over base
    ''' <summary>
    ''' Type code stored on the new attraction: 1 to 3 for food, 4 and 5 for shops, 10 to 15 for
    ''' rides (9 + category), 16 for exhibits; also picks the map icon.
    ''' </summary>
    Dim attType As Short
    ''' <summary>
    ''' Becomes the attraction's QualityLevel: the ride's R&amp;D level for rides, otherwise the
    ''' chosen quality index + 1.
    ''' </summary>
    Dim panelNeeded As Short
    ''' <summary>
    ''' Thrill value; sets the width of imgThrill and feeds AttractionThrill in FinalizeBuildAtt.
    ''' </summary>
    Dim panelTooltypes As Short
    ''' <summary>
    ''' Guests per hour shown in labCapacity and stored as AttractionCapacity.
    ''' </summary>
    Dim panelCapacity As Integer
    ''' <summary>
    ''' Dollar cost from the last bcrlResults call; checked against the company's money on confirm
    ''' and then charged.
    ''' </summary>
    Dim aCost As Long
    ''' <summary>
    ''' Square feet of land the attraction needs; checked against the park's LandAvail and then
    ''' subtracted from it.
    ''' </summary>
    Dim propPerc As Long
    Dim tValue As Short 'number of weeks for attraction construction - depends on type / theme
    Dim aTitle As String
    Dim curBuildType As Short
    ''' <summary>
    ''' Maps a cmbAttraction position to a RideID: item index k is stored at attractionID(k + 1),
    ''' and slot 0 is never written, so it reads as 0.
    ''' </summary>
    Dim attractionID(1000) As Short
    ''' <summary>
    ''' True between FinalizeBuildAtt and the next click on fraPark, which then places the newest
    ''' attraction.
    ''' </summary>
    Dim MapAvailable As Boolean
    ''' <summary>
    ''' True only when the player owns at least one theme park; gates butConfirm's visibility.
    ''' </summary>
    Dim CanBuild As Boolean
    ''' <summary>
    ''' Set when an existing map icon is clicked; the next click on fraPark moves that attraction to
    ''' the click point.
    ''' </summary>
    Dim GoodToFinalize As Boolean
    ''' <summary>
    ''' Attraction ID of the icon selected for moving, read from the label's Name.
    ''' </summary>
    Dim attID As Short
    Dim labBuildTypeArray() As Label
    Dim chkAttractionArray() As CheckBox
    ''' <summary>
    ''' Value/description pairs bound to cmbParks; the value is the project ID.
    ''' </summary>
    Dim aZones As New ArrayList
    ''' <summary>
    ''' Zone pairs bound to both cmbZones and cmbAttZone; the value is the zone's slot number in the
    ''' project.
    ''' </summary>
    Dim zList As New ArrayList

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Becomes a child window of the background form, then is sized 50 pixels smaller than it
        ' and centred, e.g. a 1000-pixel-wide background gives a 950-pixel form at Left + 25.
        MdiParent = frmBackground
        Me.Visible = False

        Me.Width = frmBackground.Width - 50
        Me.Height = frmBackground.Height - 50
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)

        ' Inner frames are sized from the form, leaving fraPark 335 pixels narrower than
        ' fraSideBack for the side controls.
        fraSideBack.Height = Me.Height - 8
        fraSideBack.Width = Me.Width - 8
        fraPark.Height = fraSideBack.Height - 59
        fraPark.Width = fraSideBack.Width - 335

        Me.Visible = True

        'defaults
        fraPanel.Left = 335
        fraPanel.Top = 381

        ' No attraction is waiting to be placed, so map clicks do nothing until FinalizeBuildAtt
        ' or an icon click.
        MapAvailable = False

    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butCancel.Click
        ' Plays the interface beep before closing, as the other buttons do.
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Close()
    End Sub

    ''' <summary>
    ''' Resets every input for a fresh attraction and lists the player's parks; the form's other
    ''' handlers depend on the control arrays it builds, so it must be called before the form is
    ''' used.
    ''' </summary>
    Public Sub SetupForm()

        Dim ListSize As Short
        ' Holds park names at positions 1 to ListSize, so at most 1000 parks fit.
        Dim BTA(1000) As String 'building type array - original names
        ' Parallel to BTA: holds each park's ProjectID at the same position.
        Dim BTC(1000) As Short 'building type count
        Dim tName As String
        Dim tID As Short

        ' Collects the numbered labels and checkboxes into arrays, used from index 1 to 9
        ' throughout the form.
        labBuildTypeArray = ControlArrayUtils.getControlArrayPanel(Me, fraSideBack, "labBuildType", "")
        chkAttractionArray = ControlArrayUtils.getControlArrayPanel(Me, fraSideBack, "chkAttraction", "")

        ' All nine category checkboxes share one handler, which works out which box fired by
        ' comparing names.
        For i As Short = 1 To 9
            AddHandler chkAttractionArray(i).CheckStateChanged, AddressOf chkAttraction_Click
        Next

        cmbSize.Items.Clear()
        cmbSize.Items.Add("Very Small")
        cmbSize.Items.Add("Small")
        cmbSize.Items.Add("Average")
        cmbSize.Items.Add("Large")
        cmbSize.Items.Add("Very Large")
        ' Default size is Average (index 2); theme and quality have no selection until a park or
        ' the player sets one.
        cmbSize.SelectedIndex = 2

        cmbTheme.Items.Clear()
        cmbTheme.Items.Add("1 star")
        cmbTheme.Items.Add("2 star")
        cmbTheme.Items.Add("3 star")
        cmbTheme.Items.Add("4 star")
        cmbTheme.Items.Add("5 star")

        cmbQuality.Items.Clear()
        cmbQuality.Items.Add("1 star")
        cmbQuality.Items.Add("2 star")
        cmbQuality.Items.Add("3 star")
        cmbQuality.Items.Add("4 star")
        cmbQuality.Items.Add("5 star")

        'prepare list for sorting
        aZones.Clear()

        ' A bound ComboBox's Items cannot be edited, so the data source is detached before
        ' clearing.
        cmbParks.DataSource = Nothing
        cmbParks.Items.Clear()

        'count number of theme parks you have
        For i As Short = 1 To ProjectList.Count
            'check what it is first

            If ProjectList.Item(i).ProjectOwner = CompanyLoaded And ProjectList.Item(i).ProjectType = 1 Then
                'need to go through and add
                ListSize = ListSize + 1
                BTA(ListSize) = ProjectList.Item(i).GetProjectName
                ' The ID is later passed to ProjectList.Item, so it must match the project's
                ' position in ProjectList.
                BTC(ListSize) = ProjectList.Item(i).ProjectID
            End If
        Next

        'sort on names
        For h As Short = 1 To ListSize
            For j As Short = 1 To ListSize - 1
                If BTA(j) > BTA(j + 1) Then
                    tName = BTA(j)
                    BTA(j) = BTA(j + 1)
                    BTA(j + 1) = tName

                    tID = BTC(j)
                    BTC(j) = BTC(j + 1)
                    BTC(j + 1) = tID
                End If
            Next
        Next

        For g As Short = 1 To ListSize
            aZones.Add(New ValueDescriptionPair(BTC(g), BTA(g)))
        Next

        ' With no parks, a placeholder with value 0 is bound; loadAttractionSelectedPark ignores
        ' value 0 and the confirm button stays hidden.
        If ListSize = 0 Then
            aZones.Add(New ValueDescriptionPair(0, "<no theme parks>"))
            CanBuild = False
        Else
            CanBuild = True
        End If

        With cmbParks
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Setting the data source selects the first park, which raises SelectedIndexChanged
            ' and loads that park's data.
            .DataSource = aZones
        End With

        labCosts.Text = ""
        labAttTurns.Text = ""
        labPropertyNeeded.Text = ""

        If CanBuild Then
            butConfirm.Visible = True
        Else
            butConfirm.Visible = False
        End If

        ' Resets the name and result labels and re-enables the inputs.
        loadNewAttraction()

    End Sub

    Private Sub cmbParks_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbParks.SelectedIndexChanged
        loadAttractionSelectedPark()
    End Sub
    ''' <summary>
    ''' Shows the selected park's attraction counts per category, free land and company money, then
    ''' reloads its zones and map; does nothing for the placeholder value 0.
    ''' </summary>
    Private Sub loadAttractionSelectedPark()
        Dim attCount(18) As Short
        Dim bT(9) As Short 'building type

        ' Raised first so the checkboxes still work when no park is listed.
        CanContinue = True
        If cmbParks.SelectedValue > 0 Then

            'grab pointer for that park
            Dim p As clsProject = ProjectList.Item(cmbParks.SelectedValue)

            ' Lowered so that setting cmbTheme below does not recalculate with half-loaded state.
            CanContinue = False

            'get theme level
            cmbTheme.SelectedIndex = p.ThemeLevel - 1

            'zero out
            For g As Short = 1 To 18
                attCount(g) = 0
            Next

            'how many of each type?
            For i As Short = 1 To 1000
                If p.GetAttractionID(i) > 0 Then
                    Dim a As clsAttraction = AttractionList.Item(p.GetAttractionID(i))
                    attCount(a.AttractionType) = attCount(a.AttractionType) + 1
                    a = Nothing
                End If
            Next

            'get system totals
            bT(1) = attCount(10) 'tame rides
            bT(2) = attCount(11) 'dark rides
            bT(3) = attCount(12) 'thrill rides
            bT(4) = attCount(13) 'coasters
            bT(5) = attCount(14) 'animals
            bT(6) = attCount(8) + attCount(15) 'theaters
            bT(7) = attCount(16) 'characters
            bT(8) = attCount(1) + attCount(2) + attCount(3) 'food
            bT(9) = attCount(4) + attCount(5) 'shops

            ' The "0,000" pattern pads to four digits, so values under 1000 are shown unformatted
            ' to avoid output like 0,950.
            If p.LandAvail >= 1000 Then
                labDevAcres.Text = Format(p.LandAvail, "0,000") & " SqFt"
            Else
                labDevAcres.Text = p.LandAvail & " SqFt"
            End If

            If CompanyList.Item(p.ProjectOwner).Money >= 1000 Then
                labBudget.Text = "$" & Format(CompanyList.Item(p.ProjectOwner).Money, "#,##0")
            Else
                labBudget.Text = "$" & CompanyList.Item(p.ProjectOwner).Money
            End If

            For g As Short = 1 To 9
                labBuildTypeArray(g).Text = bT(g)
            Next

            ' The previous cost no longer applies after switching parks.
            labCosts.Text = "N/A"

            ' Zones must be loaded before the map so both reflect the newly selected park.
            loadZones()
            loadLocations(cmbParks.SelectedValue)

            CanContinue = True
            p = Nothing
        End If


    End Sub
    ''' <summary>
    ''' Rebuilds the zone lists for the selected park, sorted by name, and puts the zone buttons
    ''' back in their default state.
    ''' </summary>
    Private Sub loadZones()
        Dim zCount As Short
        Dim BTA(50) As String 'building type array - original names
        Dim BTC(50) As Short 'building type count
        Dim tName As String
        Dim tID As Short

        'repopulate zones based on current park
        butNewZone.Enabled = True
        ' The button's Text is the edit state read by butEditZone_Click, so resetting it here ends
        ' any add or edit in progress.
        butEditZone.Text = "Edit Zone"
        butEditZone.Enabled = False
        txtZoneName.Enabled = False

        zList.Clear()

        cmbZones.DataSource = Nothing
        cmbAttZone.DataSource = Nothing
        cmbZones.Items.Clear()
        cmbAttZone.Items.Clear()

        'count number of current zones the park you're currently editing has
        For j As Integer = 1 To 50
            If ProjectList.Item(cmbParks.SelectedValue).GetZoneName(j) <> "" Then
                zCount = zCount + 1
                BTA(zCount) = ProjectList.Item(cmbParks.SelectedValue).GetZoneName(j)
                ' Keeps the slot number so saving writes back to the same slot.
                BTC(zCount) = j
            Else
                j = 50
            End If
        Next

        'sort on names
        For h As Integer = 1 To zCount
            For k As Integer = 1 To zCount - 1
                If BTA(k) > BTA(k + 1) Then
                    tName = BTA(k)
                    BTA(k) = BTA(k + 1)
                    BTA(k + 1) = tName

                    tID = BTC(k)
                    BTC(k) = BTC(k + 1)
                    BTC(k + 1) = tID
                End If
            Next
        Next

        For g As Integer = 1 To zCount
            zList.Add(New ValueDescriptionPair(BTC(g), BTA(g)))
        Next

        If zCount = 0 Then
            ' Placeholder value 0 tells cmbZones_SelectedIndexChanged there is nothing to edit.
            zList.Add(New ValueDescriptionPair(0, "<no zones>"))
        End If

        With cmbZones
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Both combos bind the same list object, so within the form's BindingContext they
            ' share one current position.
            .DataSource = zList
        End With
        With cmbAttZone
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = zList
        End With

    End Sub

    Private Sub cmbZones_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbZones.SelectedIndexChanged
        ' Value 0 is the no-zones placeholder; otherwise the name is looked up by slot number and
        ' shown read-only until Edit is pressed.
        If cmbZones.SelectedValue = 0 Then
            'no zones so turn off edit
            butEditZone.Enabled = False
            txtZoneName.Enabled = False
            txtZoneName.Text = ""
        Else
            butEditZone.Enabled = True
            txtZoneName.Enabled = False
            txtZoneName.Text = ProjectList.Item(cmbParks.SelectedValue).GetZoneName(cmbZones.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' Puts the zone editor in add mode; the button caption "Add Zone" is what butEditZone_Click
    ''' checks.
    ''' </summary>
    Private Sub butNewZone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butNewZone.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        'create a new zone in listing
        txtZoneName.Text = "New Zone"
        txtZoneName.Enabled = True
        butEditZone.Text = "Add Zone"
        butEditZone.Enabled = True

    End Sub

    ''' <summary>
    ''' Acts as a three-state button driven by its own caption: Edit Zone unlocks the name, Save
    ''' Zone writes it to the selected slot, Add Zone writes it to the first empty slot.
    ''' </summary>
    Private Sub butEditZone_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butEditZone.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        If butEditZone.Text = "Edit Zone" Then
            butEditZone.Text = "Save Zone"
            txtZoneName.Enabled = True
        ElseIf butEditZone.Text = "Save Zone" Then
            ProjectList.Item(cmbParks.SelectedValue).SetZoneName(txtZoneName.Text, cmbZones.SelectedValue)
            ' Reloading re-sorts the list and sets the caption back to Edit Zone.
            loadZones()
        ElseIf butEditZone.Text = "Add Zone" Then
            ' Finds the first empty slot and exits by pushing z to the loop end; if all 50 slots
            ' are named nothing is added.
            For z As Short = 1 To 50
                If ProjectList.Item(cmbParks.SelectedValue).GetZoneName(z) = "" Then
                    'found next open zone
                    ProjectList.Item(cmbParks.SelectedValue).SetZoneName(txtZoneName.Text, z)
                    z = 50
                End If
            Next
            loadZones()
        End If

    End Sub

    ''' <summary>
    ''' Restores an editable blank attraction; aCost is zeroed so an old cost is not carried over.
    ''' </summary>
    Private Sub loadNewAttraction()
        txtAttractionName.Enabled = True
        cmbSize.Enabled = True
        cmbAttZone.Enabled = True
        cmbTheme.Enabled = True

        For t As Short = 1 To 9
            chkAttractionArray(t).Enabled = True
        Next

        txtAttractionName.Text = "New Attraction"
        labAttTurns.Text = "N/A"
        labPropertyNeeded.Text = "N/A"
        labCosts.Text = "N/A"
        aCost = 0
    End Sub
    ''' <summary>
    ''' Keeps exactly one category checked and loads that category's choices. Setting the other
    ''' boxes raises this handler again, and CanContinue being false makes those nested calls do
    ''' nothing.
    ''' </summary>
    Private Sub chkAttraction_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim attClicked As Short

        For t As Short = 1 To 9
            ' Late-bound name comparison finds which of the nine boxes raised the event.
            If chkAttractionArray(t).Name = sender.name Then
                attClicked = t
            End If
        Next
        If CanContinue Then
            CanContinue = False

            'uncheck others
            For t As Short = 1 To 9
                If t = attClicked Then
                    ' The clicked box is forced checked, so clicking a checked box does not clear
                    ' it.
                    chkAttractionArray(t).CheckState = CheckState.Checked
                Else
                    chkAttractionArray(t).CheckState = CheckState.Unchecked
                End If
            Next
            CanContinue = True

            loadAttractionDetail(attClicked)

        End If

    End Sub

    ''' <summary>
    ''' Fills cmbAttraction for category 1 to 9 and sets which inputs and background picture show.
    ''' Categories 1 to 6 list rides whose RideCat is 9 + category (10 to 15); 7 to 9 use fixed item
    ''' lists.
    ''' </summary>
    Private Sub loadAttractionDetail(ByVal buildType As Short)
        'use control array to determine what to do
        Dim highIndex As Short
        Dim tName As String

        ' Remembered for bcrlResults, cmbAttraction_SelectedIndexChanged and butConfirm_Click.
        curBuildType = buildType

        ' Clears the thrill bar and capacity until a new item is chosen.
        imgThrill.Width = 0
        labCapacity.Text = ""

        If buildType = 1 Then
            'tame rides
            'reset array
            cmbAttraction.Items.Clear()

            ' Clears the whole ID map so stale IDs from another category cannot be matched to new
            ' positions.
            For t As Short = 1 To 1000
                attractionID(t) = 0
            Next
            highIndex = 0
            ' Builds the ID map in step with the combo, so item k has its RideID at attractionID(k
            ' + 1).
            For h As Short = 1 To RideList.Count
                If RideList.Item(h).RideCat = 10 Then
                    highIndex = highIndex + 1
                    attractionID(highIndex) = RideList.Item(h).RideID
                    cmbAttraction.Items.Add(RideList.Item(h).GetRideName)
                End If
            Next

            ' Rides in this category have no theme variants, so the type list is emptied and
            ' hidden; FinalizeBuildAtt then stores theme 0.
            cmbType.Items.Clear()
            cmbType.Visible = False
            cmbQuality.Visible = False
            chkCharacters.Visible = False
            chkShow.Visible = False
            imgThrill.Visible = True

            fraPanel.BackgroundImage = fraThrill.BackgroundImage
            fraPanel.Visible = True

        ElseIf buildType = 2 Then
            'dark rides
            'reset array
            cmbAttraction.Items.Clear()

            For t As Short = 1 To 1000
                attractionID(t) = 0
            Next
            highIndex = 0
            For h As Short = 1 To RideList.Count
                If RideList.Item(h).RideCat = 11 Then
                    highIndex = highIndex + 1
                    attractionID(highIndex) = RideList.Item(h).RideID
                    cmbAttraction.Items.Add(RideList.Item(h).GetRideName)
                End If
            Next

            cmbType.Items.Clear()
            cmbType.Visible = False
            cmbQuality.Visible = False
            chkCharacters.Visible = False
            chkShow.Visible = False
            imgThrill.Visible = True

            fraPanel.BackgroundImage = fraTame.BackgroundImage
            fraPanel.Visible = True

        ElseIf buildType = 3 Then
            'thrill rides
            'reset array
            cmbAttraction.Items.Clear()

            For t As Short = 1 To 1000
                attractionID(t) = 0
            Next
            highIndex = 0
            For h As Short = 1 To RideList.Count
                If RideList.Item(h).RideCat = 12 Then
                    highIndex = highIndex + 1
                    attractionID(highIndex) = RideList.Item(h).RideID
                    cmbAttraction.Items.Add(RideList.Item(h).GetRideName)
                End If
            Next

            ' Category 3 offers 25 variants from GetDarkType; the chosen index + 1 becomes
            ' AttractionTheme.
            cmbType.Items.Clear()
            For m As Short = 1 To 25
                tName = GetDarkType(m)
                cmbType.Items.Add(tName)
            Next
            cmbType.Visible = True
            cmbQuality.Visible = False
            chkCharacters.Visible = False
            chkShow.Visible = False
            imgThrill.Visible = True

            fraPanel.BackgroundImage = fraDark.BackgroundImage
            fraPanel.Visible = True

        ElseIf buildType = 4 Then
            'coasters
            'reset array
            cmbAttraction.Items.Clear()

            For t As Short = 1 To 1000
                attractionID(t) = 0
            Next
            highIndex = 0
            For h As Short = 1 To RideList.Count
                If RideList.Item(h).RideCat = 13 Then
                    highIndex = highIndex + 1
                    attractionID(highIndex) = RideList.Item(h).RideID
                    cmbAttraction.Items.Add(RideList.Item(h).GetRideName)
                End If
            Next

            cmbType.Items.Clear()
            ' Category 4 offers 4 variants from GetCoasterType; bcrlResults uses indexes 1, 2 and
            ' 3 to adjust coaster land and cost.
            For m As Short = 1 To 4
                tName = GetCoasterType(m)
                cmbType.Items.Add(tName)
            Next
            cmbType.Visible = True
            cmbQuality.Visible = False
            chkCharacters.Visible = False
            chkShow.Visible = False
            imgThrill.Visible = True

            fraPanel.BackgroundImage = fraCoaster.BackgroundImage
            fraPanel.Visible = True

        ElseIf buildType = 5 Then
            'animals
            'reset array
            cmbAttraction.Items.Clear()

            For t As Short = 1 To 1000
                attractionID(t) = 0
            Next
            highIndex = 0
            For h As Short = 1 To RideList.Count
                If RideList.Item(h).RideCat = 14 Then
                    highIndex = highIndex + 1
                    attractionID(highIndex) = RideList.Item(h).RideID
                    cmbAttraction.Items.Add(RideList.Item(h).GetRideName)
                End If
            Next

            cmbType.Items.Clear()
            cmbType.Visible = False
            cmbQuality.Visible = False
            chkCharacters.Visible = False
            chkShow.Visible = False
            imgThrill.Visible = True

            fraPanel.BackgroundImage = fraAnimal.BackgroundImage
            fraPanel.Visible = True

        ElseIf buildType = 6 Then
            'theaters
            'reset array
            cmbAttraction.Items.Clear()

            For t As Short = 1 To 1000
                attractionID(t) = 0
            Next
            highIndex = 0
            For h As Short = 1 To RideList.Count
                If RideList.Item(h).RideCat = 15 Then
                    highIndex = highIndex + 1
                    attractionID(highIndex) = RideList.Item(h).RideID
                    cmbAttraction.Items.Add(RideList.Item(h).GetRideName)
                End If
            Next

            cmbType.Items.Clear()
            cmbType.Visible = False
            cmbQuality.Visible = False
            chkCharacters.Visible = False
            chkShow.Visible = False
            imgThrill.Visible = True

            fraPanel.BackgroundImage = fraTheater.BackgroundImage
            fraPanel.Visible = True

        ElseIf buildType = 7 Then
            'exhibits 
            cmbAttraction.Items.Clear()
            cmbAttraction.Items.Add("Walkthrough")
            cmbAttraction.Items.Add("Hands-On")
            ' Selecting the first item raises cmbAttraction_SelectedIndexChanged, which fills the
            ' variant list and recalculates; ride categories wait until the player picks a ride.
            cmbAttraction.SelectedIndex = 0

            ' Non-ride categories use the quality combo for their quality multiplier and level.
            cmbQuality.Visible = True
            chkCharacters.Visible = False
            chkShow.Visible = False
            imgThrill.Visible = False

            fraPanel.BackgroundImage = fraExhibits.BackgroundImage
            fraPanel.Visible = True

        ElseIf buildType = 8 Then
            'rest
            cmbAttraction.Items.Clear()
            cmbAttraction.Items.Add("Snack Kiosk")
            cmbAttraction.Items.Add("Quick Service Rest.")
            cmbAttraction.Items.Add("Full Service Rest.")
            cmbAttraction.SelectedIndex = 0

            cmbQuality.Visible = True
            chkCharacters.Visible = False
            chkShow.Visible = False
            imgThrill.Visible = False

            fraPanel.BackgroundImage = fraRest.BackgroundImage
            fraPanel.Visible = True

        ElseIf buildType = 9 Then
            'shops
            cmbAttraction.Items.Clear()
            cmbAttraction.Items.Add("Souvenir Kiosk")
            cmbAttraction.Items.Add("Store")
            cmbAttraction.SelectedIndex = 0

            cmbQuality.Visible = True
            chkCharacters.Visible = False
            chkShow.Visible = False
            ' Shops never use characters or shows, so both flags are cleared to keep them off the
            ' saved attraction.
            chkCharacters.CheckState = CheckState.Unchecked
            chkShow.CheckState = CheckState.Unchecked
            imgThrill.Visible = False

            fraPanel.BackgroundImage = fraShops.BackgroundImage
            fraPanel.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Fills the variant list for the chosen item, or for rides shows the company's R&amp;D level,
    ''' then always recalculates.
    ''' </summary>
    Private Sub cmbAttraction_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbAttraction.SelectedIndexChanged
        Dim tName As String
        If curBuildType <= 6 Then
            ' The ride is found through the ID map filled by loadAttractionDetail.
            Dim r As clsRide = RideList.Item(attractionID(cmbAttraction.SelectedIndex + 1))

            'get theme cap
            picStars.Width = Int(CompanyList.Item(CompanyLoaded).GetRideRnDLevel(r.RideID) / 5 * 69)
            r = Nothing
        ElseIf curBuildType = 7 Then
            'exhibits
            If cmbAttraction.SelectedIndex = 0 Then
                'Walkthrough
                cmbType.Items.Clear()
                For m As Short = 1 To 4
                    tName = GetWalkShow(m)
                    cmbType.Items.Add(tName)
                Next
            ElseIf cmbAttraction.SelectedIndex = 1 Then
                'hands on
                cmbType.Items.Clear()
                For m As Short = 1 To 7
                    tName = GetHandsShow(m)
                    cmbType.Items.Add(tName)
                Next
            End If
            cmbType.Visible = True

        ElseIf curBuildType = 8 Then
            'rest
            If cmbAttraction.SelectedIndex = 0 Then
                'snack kiosk
                cmbType.Items.Clear()
                ' A single N/A item leaves AttractionTheme at 0, since FinalizeBuildAtt only uses
                ' the variant when more than one is listed.
                cmbType.Items.Add("N/A")
                chkCharacters.Visible = False
                chkShow.Visible = False
                ' Characters and shows only apply to full-service restaurants, so they are cleared
                ' for other food outlets.
                chkCharacters.CheckState = CheckState.Unchecked
                chkShow.CheckState = CheckState.Unchecked

            ElseIf cmbAttraction.SelectedIndex = 1 Then
                'quick service
                cmbType.Items.Clear()
                For m As Short = 1 To 30
                    tName = GetFoodType(m)
                    cmbType.Items.Add(tName)
                Next
                chkCharacters.Visible = False
                chkShow.Visible = False
                chkCharacters.CheckState = CheckState.Unchecked
                chkShow.CheckState = CheckState.Unchecked

            ElseIf cmbAttraction.SelectedIndex = 2 Then
                'full service
                cmbType.Items.Clear()
                For m As Short = 1 To 30
                    tName = GetFoodType(m)
                    cmbType.Items.Add(tName)
                Next
                ' Only full service exposes the characters and show options.
                chkCharacters.Visible = True
                chkShow.Visible = True

            End If
            cmbType.Visible = True

        ElseIf curBuildType = 9 Then
            'shops
            If cmbAttraction.SelectedIndex = 0 Then
                cmbType.Items.Clear()
                cmbType.Items.Add("N/A")

            ElseIf cmbAttraction.SelectedIndex = 1 Then
                cmbType.Items.Clear()
                For m As Short = 1 To 7
                    tName = GetStoreType(m)
                    cmbType.Items.Add(tName)
                Next
            End If
            cmbType.Visible = True

        End If
        ' Not guarded by CanContinue, so choosing an item always recalculates.
        bcrlResults()
    End Sub

    ''' <summary>
    ''' Derives land, cost, build weeks, capacity, thrill, title and type code for the current
    ''' choices and shows them. Results stay in the form fields for butConfirm_Click and
    ''' FinalizeBuildAtt.
    ''' </summary>
    Private Sub bcrlResults()

        ' An unselected combo has index -1, which gives 0 for tType and 0.5 for cType.
        tType = cmbTheme.SelectedIndex * 1 + 1
        [cType] = cmbQuality.SelectedIndex * 0.5 + 1

        'Now let's go get the costs of things

        If curBuildType <= 6 Then

            'tame / dark / thrill rides

            If attractionID(cmbAttraction.SelectedIndex + 1) = 0 Then
                Exit Sub
            End If

            attType = 9 + curBuildType

            Dim r As clsRide = RideList.Item(attractionID(cmbAttraction.SelectedIndex + 1))

            'get quality multiplier on attraction
            [cType] = (CompanyList.Item(CompanyLoaded).GetRideRnDLevel(r.RideID) - 1) * 0.1 + 1
            panelNeeded = CompanyList.Item(CompanyLoaded).GetRideRnDLevel(r.RideID)

            panelTooltypes = r.ThrillLevel

            aTitle = r.GetDescription

            'land sized
            If attType = 13 Then
                'multiplier for theme
                If cmbType.SelectedIndex = 1 Or cmbType.SelectedIndex = 3 Then
                    If cmbType.SelectedIndex = 3 Then
                        'fixer
                        propPerc = Int(r.LandSize * (cmbTheme.SelectedIndex * 0.25 + 1) * 1.25)
                        'cost 
                        aCost = Int(r.Cost * [cType] * (tType * 0.75) * 1.02)
                    Else
                        'horrible
                        'big
                        propPerc = Int(r.LandSize * (cmbTheme.SelectedIndex * 0.25 + 1))
                        'cost 
                        aCost = Int(r.Cost * [cType] * tType * 0.85)
                    End If
                ElseIf cmbType.SelectedIndex = 2 Then
                    'fabulous
                    'big
                    propPerc = Int(r.LandSize * (cmbTheme.SelectedIndex * 0.25 + 1) * 1.25)
                    'cost 
                    aCost = Int(r.Cost * [cType] * (tType * 0.75) * 1.2)
                Else
                    'nuestral 
                    'normal
                    propPerc = Int(r.LandSize * (cmbTheme.SelectedIndex * 0.25 + 1))
                    'cost
                    aCost = Int(r.Cost * [cType] * tType)
                End If
            Else
                'normal
                propPerc = Int(r.LandSize * (cmbTheme.SelectedIndex * 0.25 + 1))
                'cost
                aCost = Int(r.Cost * [cType] * tType)
            End If

            'capacity
            panelCapacity = r.Capacity

            ' Thrill 0 to 100 maps to a bar up to 102 pixels wide, e.g. 50 gives 51.
            imgThrill.Width = Int(panelTooltypes / 100 * 102)

            'turns
            If propPerc <= 1000000 Then
                tValue = Int(propPerc / 6000 * (cmbTheme.SelectedIndex * 0.25 + 1)) + 2
            Else
                tValue = Int(propPerc / 80000 * (cmbTheme.SelectedIndex * 0.25 + 1))
            End If

            r = Nothing

        ElseIf curBuildType = 7 Then
            'exhibits
            attType = 16
            panelNeeded = cmbQuality.SelectedIndex + 1
            If cmbAttraction.SelectedIndex = 0 Then
                'walkthrough
                If cmbType.SelectedIndex = 0 Then

                    'iconic building
                    panelCapacity = 0

                    'attraction size multiplier - all are smaller but 8,000 sq ft each
                    propPerc = 8000 * (cmbSize.SelectedIndex + 1)

                    'cost
                    aCost = Int(140 + [cType] * 10 * tType) * propPerc

                    'turns
                    tValue = propPerc / 4000 * tType + 2
                    panelTooltypes = 9
                    aTitle = "Iconic Building"

                ElseIf cmbType.SelectedIndex <= 3 Then
                    'large exhibit box
                    propPerc = 1000
                    For f As Short = 1 To cmbSize.SelectedIndex + 1
                        propPerc = propPerc + 3000 * (f - 1)
                        If f = 5 Then
                            propPerc = propPerc + 10000
                        End If
                    Next

                    'cost 
                    aCost = Int(80 + [cType] * 5 * tType) * propPerc
                    'turns
                    tValue = ((cmbSize.SelectedIndex + 1) * 6) + Int(tType * 2)
                    ' Example: 10,000 sq ft gives Int(166.7) × 6 = 996 per hour.
                    panelCapacity = Int(propPerc / 2 / 30) * 6

                    If cmbType.SelectedIndex = 1 Then
                        panelTooltypes = 7
                        aTitle = "Historical Display"

                    ElseIf cmbType.SelectedIndex = 2 Then
                        panelTooltypes = 5
                        aTitle = "Art Gallery"

                    ElseIf cmbType.SelectedIndex = 3 Then
                        panelTooltypes = 3
                        aTitle = "Educational Display"
                    End If

                End If

            ElseIf cmbAttraction.SelectedIndex = 1 Then
                'Hands-on
                If cmbType.SelectedIndex = 0 Then
                    'arcade thrill
                    propPerc = Int(500 * (cmbSize.SelectedIndex + 1))
                    aCost = Int(5000 * [cType] * tType * (cmbSize.SelectedIndex + 1))
                    tValue = ((cmbSize.SelectedIndex + 1) * 1) + Int(tType * 2)
                    panelCapacity = Int(propPerc / 2 / 20) * 20
                    panelTooltypes = 11
                    aTitle = "Shooting Arcade"
                ElseIf cmbType.SelectedIndex = 1 Then
                    'video arcade
                    propPerc = Int(1000 * (cmbSize.SelectedIndex + 1))
                    aCost = Int(10000 * [cType] * tType * (cmbSize.SelectedIndex + 1))
                    tValue = ((cmbSize.SelectedIndex + 1) * 1) + Int(tType * 2)
                    panelCapacity = Int(propPerc / 2 / 30) * 12
                    panelTooltypes = 12
                    aTitle = "Video Game Arcade"
                ElseIf cmbType.SelectedIndex = 2 Then
                    'interactive game
                    propPerc = Int(100 * (cmbSize.SelectedIndex + 1))
                    aCost = Int(2000 * [cType] * tType * (cmbSize.SelectedIndex + 1))
                    tValue = ((cmbSize.SelectedIndex + 1) * 1) + Int(tType * 2)
                    panelCapacity = (cmbSize.SelectedIndex + 1) * 40
                    panelTooltypes = 13
                    aTitle = "Interactive Game"
                ElseIf cmbType.SelectedIndex = 3 Then
                    'virtual game
                    propPerc = Int(75 * (cmbSize.SelectedIndex + 1))
                    aCost = Int(3000 * [cType] * tType * (cmbSize.SelectedIndex + 1))

                    tValue = ((cmbSize.SelectedIndex + 1) * 1) + Int(tType * 2)
                    panelCapacity = (cmbSize.SelectedIndex + 1) * 15
                    panelTooltypes = 25
                    aTitle = "Virtual Reality Game"
                ElseIf cmbType.SelectedIndex = 4 Then
                    'carnival booth
                    propPerc = Int(36 * (cmbSize.SelectedIndex + 1))
                    aCost = Int(1000 * [cType] * tType * (cmbSize.SelectedIndex + 1))
                    tValue = Int(tType * 1)
                    panelCapacity = (cmbSize.SelectedIndex + 1) * 3000
                    panelTooltypes = 10
                    aTitle = "Carnival Booth Game"

                ElseIf cmbType.SelectedIndex = 5 Then
                    'scavenger hunt
                    propPerc = 1000 'adventureland
                    ' Fixed 1000 sq ft; cost is a rate per 1000 sq ft plus a 10,000 × cType
                    ' surcharge.
                    aCost = Int(25 + [cType] * 5 * tType) * 1000 + ([cType] * 10000)
                    tValue = 4
                    panelCapacity = 250
                    panelTooltypes = 15
                    aTitle = "Scavenger Hunt"

                ElseIf cmbType.SelectedIndex = 6 Then
                    'playground
                    propPerc = 4000
                    For f As Short = 1 To cmbSize.SelectedIndex + 1
                        propPerc = propPerc + 4000 * (f - 1)
                        If f = 5 Then
                            propPerc = propPerc + 5000
                        End If
                    Next
                    'cost 
                    aCost = Int(8 + [cType] * 3 * tType) * propPerc
                    'turns
                    tValue = ((cmbSize.SelectedIndex + 1) * 1) + Int(tType * 2)
                    ' Example: 16,000 sq ft gives Int(1066.7) × 3 = 3198 per hour.
                    panelCapacity = Int(propPerc / 15) * 3
                    panelTooltypes = 17
                    aTitle = "Playground"

                End If
            End If

            ' Exhibit thrill values are fixed per variant, not read from the quality input.
            imgThrill.Width = Int(panelTooltypes / 100 * 102)

            ' Replaces the weeks computed by each exhibit branch; the Double result is rounded on
            ' assignment to Short, e.g. 1000 / 4000 × 1 + 2 = 2.25 becomes 2.
            tValue = propPerc / 4000 * tType + 2

        ElseIf curBuildType = 8 Then
            'rest
            panelNeeded = cmbQuality.SelectedIndex + 1
            ' Food outlets carry no thrill and take a fixed description in FinalizeBuildAtt.
            panelTooltypes = 0
            aTitle = ""

            If cmbAttraction.SelectedIndex = 0 Then
                'snack kiosk
                attType = 1
                propPerc = Int(36 * (cmbSize.SelectedIndex + 1))
                aCost = 2000 * [cType] * tType
                tValue = Int(tType * 1) + 1
                panelCapacity = (cmbSize.SelectedIndex + 1) * 500
            ElseIf cmbAttraction.SelectedIndex = 1 Then
                'quick service
                attType = 2
                ' 2800 sq ft per size step, e.g. Average gives 8400; at 1 star quality and theme
                ' the cost is 130 × 8400 = 1,092,000.
                propPerc = (cmbSize.SelectedIndex + 1) * 100 * 28
                aCost = Int(125 + [cType] * 5 * tType) * propPerc
                tValue = ((cmbSize.SelectedIndex + 1) * 6) + Int(tType * 3)
                panelCapacity = (cmbSize.SelectedIndex + 1) * 100 * 2
            ElseIf cmbAttraction.SelectedIndex = 2 Then
                'full service
                attType = 3
                ' Full service uses 3200 sq ft per size step and half the quick-service capacity
                ' per step.
                propPerc = (cmbSize.SelectedIndex + 1) * 100 * 32
                aCost = Int(135 + [cType] * 5 * tType) * propPerc
                tValue = ((cmbSize.SelectedIndex + 1) * 8) + Int(tType * 3)
                panelCapacity = (cmbSize.SelectedIndex + 1) * 100
            End If

        ElseIf curBuildType = 9 Then
            'shops 
            panelNeeded = cmbQuality.SelectedIndex + 1
            panelTooltypes = 0
            aTitle = ""

            If cmbAttraction.SelectedIndex = 0 Then
                'souvenir kiosk
                attType = 4

                ' Souvenir kiosk land depends on theme, not size, while its capacity depends on
                ' size.
                propPerc = Int(36 * tType)
                'multiplier for theme
                aCost = 1500 * [cType] * tType
                tValue = Int(tType * 1) + 1
                panelCapacity = (cmbSize.SelectedIndex + 1) * 500
            ElseIf cmbAttraction.SelectedIndex = 1 Then
                'gift shop
                attType = 5
                propPerc = 3000
                ' Same growth pattern as the exhibit box from a 3000 sq ft base: 3000, 6000,
                ' 12,000, 21,000, 43,000.
                For f As Short = 1 To cmbSize.SelectedIndex + 1
                    propPerc = propPerc + 3000 * (f - 1)
                    If f = 5 Then
                        propPerc = propPerc + 10000
                    End If
                Next
                aCost = Int(80 + [cType] * 5 * tType) * propPerc
                tValue = ((cmbSize.SelectedIndex + 1) * 4) + Int(tType * 2)
                panelCapacity = (cmbSize.SelectedIndex + 1) * 60
            End If
        End If


        If panelCapacity >= 1000 Then
            labCapacity.Text = Format(panelCapacity, "0,000") & " per hour"
        Else
            labCapacity.Text = panelCapacity & " per hour"
        End If
        ' Weeks are rounded up to whole turns, e.g. 9 weeks at TurnSpeed 4 shows 3 turns, while 8
        ' weeks shows exactly 2.
        If Int(tValue / GameFile.TurnSpeed) = tValue / GameFile.TurnSpeed Then
            labAttTurns.Text = tValue & " weeks (" & Int(tValue / GameFile.TurnSpeed) & " turns)"
        Else
            labAttTurns.Text = tValue & " weeks (" & Int(tValue / GameFile.TurnSpeed) + 1 & " turns)"
        End If
        labCosts.Text = "$" & Format(aCost, "0,000")
        If propPerc >= 1000 Then
            labPropertyNeeded.Text = Format(propPerc, "0,000") & " SqFt"
        Else
            labPropertyNeeded.Text = propPerc & " SqFt"
        End If

        ' Shown only when there is a park to build in.
        If CanBuild Then
            butConfirm.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' These four handlers recalculate only when CanContinue is true, so setting selections in code
    ''' does not trigger it.
    ''' </summary>
    Private Sub cmbType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbType.SelectedIndexChanged
        If CanContinue Then
            bcrlResults()
        End If
    End Sub
    Private Sub cmbSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSize.SelectedIndexChanged
        If CanContinue Then
            bcrlResults()
        End If
    End Sub
    Private Sub cmbQuality_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbQuality.SelectedIndexChanged
        If CanContinue Then
            bcrlResults()
        End If
    End Sub

    Private Sub cmbTheme_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTheme.SelectedIndexChanged
        If CanContinue Then
            bcrlResults()
        End If
    End Sub

    Private Sub butConfirm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butConfirm.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' For non-ride categories a size and quality must be chosen. Rides need a ride picked,
        ' and their land comes from the ride itself.
        If curBuildType >= 7 And cmbSize.SelectedIndex >= 0 And cmbQuality.SelectedIndex >= 0 Then

            ' Money is checked before land; only when both suffice is the attraction created.
            If aCost > CompanyList.Item(CompanyLoaded).Money Then
                MsgBox("You do not have enough money for this attraction")
            ElseIf propPerc > ProjectList.Item(cmbParks.SelectedValue).LandAvail Then
                MsgBox("You do not have enough land to develop this attraction")
            Else
                FinalizeBuildAtt()
            End If
        ElseIf curBuildType >= 7 OrElse curBuildType < 1 OrElse attractionID(cmbAttraction.SelectedIndex + 1) = 0 Then
            MsgBox("You need to fill out all attraction information first!")
        Else
            If aCost > CompanyList.Item(CompanyLoaded).Money Then
                MsgBox("You do not have enough money for this attraction")
            ElseIf propPerc > ProjectList.Item(cmbParks.SelectedValue).LandAvail Then
                MsgBox("You do not have enough land to develop this attraction")
            Else
                FinalizeBuildAtt()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Turns the figures from the last bcrlResults call into a new attraction in the selected park,
    ''' logs a transaction, charges the company and arms map placement.
    ''' </summary>
    Public Sub FinalizeBuildAtt()
        Dim NewTrans As New clsTransaction
        Dim BuildAtt As New clsAttraction
        Dim PrintTrans As String

        'Create new attraction object 
        BuildAtt = New clsAttraction

        'insert name, company ID, and build time, etc.

        With BuildAtt

            'ID
            .AttractionCost = aCost
            ' The new ID is the next list position, which matches AttractionList.Item lookups by
            ' ID elsewhere on this form.
            .AttractionID = AttractionList.Count + 1
            .AttractionOwner = CompanyLoaded

            .AttractionPrice = 0

            'theme type
            If curBuildType = 3 Or curBuildType = 4 Or curBuildType >= 7 Then
                ' Variant index + 1 is kept only when a real list was offered; a single N/A item
                ' or an empty list stores 0.
                If cmbType.Items.Count > 1 Then
                    .AttractionTheme = cmbType.SelectedIndex + 1
                Else
                    .AttractionTheme = 0
                End If
            Else
                .AttractionTheme = 0
            End If

            ' Thrill rises 2% per quality level, e.g. thrill 50 at level 3 gives Int(50 + 3) = 53.
            .AttractionThrill = Int(panelTooltypes + (panelTooltypes * (panelNeeded * 2 / 100)))
            .AttractionType = attType

            ' Food and shop types get fixed descriptions; rides and exhibits use the title from
            ' bcrlResults.
            If .AttractionType = 1 Then
                .SetDescription("Snack Stand")
                .AttractionCapacity = panelCapacity
            ElseIf .AttractionType = 2 Then
                .SetDescription("Quick Service Restaurant")
                .AttractionCapacity = panelCapacity
            ElseIf .AttractionType = 3 Then
                .SetDescription("Full Service Restaurant")
                .AttractionCapacity = panelCapacity
            ElseIf .AttractionType = 4 Then
                .SetDescription("Shopping Kiosk")
                .AttractionCapacity = panelCapacity
            ElseIf .AttractionType = 5 Then
                .SetDescription("Store")
                .AttractionCapacity = panelCapacity
            Else
                .SetDescription(aTitle)
                .AttractionCapacity = panelCapacity
            End If

            .DailyUsesLeft = 0
            .HasCharacters = chkCharacters.Checked
            .HasPerformers = chkShow.Checked
            .InProject = cmbParks.SelectedValue
            .LandUsed = propPerc
            .QualityLevel = panelNeeded

            ' Quality level 1 to 5 sets the starting LTQ value: 0, 200, 400, 600 or 700.
            If .QualityLevel = 1 Then
                .LTQ = 0
            ElseIf .QualityLevel = 2 Then
                .LTQ = 200
            ElseIf .QualityLevel = 3 Then
                .LTQ = 400
            ElseIf .QualityLevel = 4 Then
                .LTQ = 600
            ElseIf .QualityLevel = 5 Then
                .LTQ = 700
            End If

            .STQ = 300
            .Refurb = False
            .Repair = False

            ' Only ride types 10 to 15 link back to a ride record; food, shops and exhibits store
            ' 0.
            If attType >= 10 And attType <> 16 Then
                .RideID = RideList.Item(attractionID(cmbAttraction.SelectedIndex + 1)).RideID
            Else
                .RideID = 0
            End If

            .SetAttractionName(txtAttractionName.Text)
            .ThemeLevel = cmbTheme.SelectedIndex + 1
            ' Build time is stored in weeks from tValue, starting at the current turn.
            .TurnsLeft = tValue
            .TurnStarted = GameFile.TurnNum
            .TurnCompleted = 0
            .ZoneID = cmbZones.SelectedValue

            ' Clears 52 weekly slots of costs and revenue.
            For i As Short = 1 To 52
                .SetAttractionCosts_COGS(0, i)
                .SetAttractionCosts_Staff(0, i)
                .SetAttractionRev_Guests(0, i)
                .SetAttractionRev_Sales(0, i)
            Next

            .SetAttractionPhoto("default.jpg")

            ' Food and shop prices scale with (LTQ + STQ) / 500 and ThemeLevel, e.g. a full
            ' service restaurant at quality 3 and theme 2 gives 1.4 × 2 × 6.15 = 17.22.
            If .AttractionType <= 5 Then
                If .AttractionType = 1 Then
                    .AttractionPrice = ((.LTQ + .STQ) / 500) * .ThemeLevel * (0.24 * .QualityLevel)
                ElseIf .AttractionType = 2 Then
                    .AttractionPrice = ((.LTQ + .STQ) / 500) * .ThemeLevel * (1 + (0.4 * .QualityLevel))
                ElseIf .AttractionType = 3 Then
                    .AttractionPrice = ((.LTQ + .STQ) / 500) * .ThemeLevel * (2.4 + (1.25 * .QualityLevel))
                ElseIf .AttractionType = 4 Then
                    .AttractionPrice = ((.LTQ + .STQ) / 500) * .ThemeLevel * (0.49 * .QualityLevel)
                ElseIf .AttractionType = 5 Then
                    .AttractionPrice = ((.LTQ + .STQ) / 500) * .ThemeLevel * (2.9 + (.QualityLevel))
                End If
            End If

            ' Links the attraction into the project's first empty slot and exits by pushing y to
            ' the loop end; with all 1000 slots used it is not linked.
            For y As Short = 1 To 1000

                If ProjectList.Item(.InProject).GetAttractionID(y) = 0 Then

                    ProjectList.Item(.InProject).SetAttractionID(.AttractionID, y)
                    y = 1000
                End If
            Next

            ' The project's running cost and land totals move by the same amounts charged and
            ' checked on confirm.
            ProjectList.Item(.InProject).ProjectCost = ProjectList.Item(.InProject).ProjectCost + aCost
            ProjectList.Item(.InProject).LandAvail = ProjectList.Item(.InProject).LandAvail - propPerc
            ProjectList.Item(.InProject).LandUsed = ProjectList.Item(.InProject).LandUsed + propPerc

        End With

        ' Added after linking to the project, so its ID equals the new list count as assumed
        ' above.
        AttractionList.Add(BuildAtt)

        PrintTrans = CompanyList.Item(CompanyLoaded).GetCompanyName & " began work on " & txtAttractionName.Text & " at " & ProjectList.Item(cmbParks.SelectedValue).GetProjectName & ". The project is expected to be completed in " & tValue & " weeks at a cost of $" & Format(aCost, "0,000")

        NewTrans = New clsTransaction
        NewTrans.CompanyID = CompanyLoaded
        NewTrans.GameWeek = GameFile.GameWeek
        NewTrans.GameYear = GameFile.GameYear
        NewTrans.SetAction(PrintTrans)
        TransactionList.Add(NewTrans)

        'Pay for it
        CompanyList.Item(CompanyLoaded).Money = CompanyList.Item(CompanyLoaded).Money - aCost

        CompanyList.Item(CompanyLoaded).NewAttractionCost = CompanyList.Item(CompanyLoaded).NewAttractionCost + aCost

        frmTopBar.labMoney.Text = "$" & Format(CompanyList.Item(CompanyLoaded).Money, "#,##0") 'subject to inaccuracies with ints vs. longs

        MsgBox("Attraction Scheduled! - Please click on the map to place it")
        fraPanel.Visible = False
        ' Arms placement: the next click on fraPark positions this attraction.
        MapAvailable = True
        GoodToFinalize = False
        ' Refreshes counts, money and the map; the map reload also clears GoodToFinalize.
        loadAttractionSelectedPark()

    End Sub

    Private Sub imgZoneHelp_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles imgZoneHelp.MouseEnter
        picZoneHelp.Visible = True
    End Sub

    Private Sub imgZoneHelp_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles imgZoneHelp.MouseLeave
        picZoneHelp.Visible = False
    End Sub

    ''' <summary>
    ''' On fraPark clicks either places the attraction just built at the click point or moves the
    ''' icon selected through attraction_Click; does nothing otherwise.
    ''' </summary>
    Private Sub addAttractionLocation(ByVal sender As Object, ByVal e As MouseEventArgs) Handles fraPark.MouseClick
        Dim aA As clsAttraction
        Dim attWidth As Short
        Dim baseHeight As Double
        Dim aL As Control

        If MapAvailable Then
            ' The newest entry in AttractionList is the one FinalizeBuildAtt just added.
            aA = AttractionList.Item(AttractionList.Count)

            'if greater than 5 acres - high = 20, low - =10
            If aA.LandUsed >= 300000 Then
                attWidth = 100
            ElseIf aA.LandUsed >= 200000 Then
                'high = 10, low = 9
                attWidth = 90 + Int((aA.LandUsed - 200000) / 100000 * 10)
            ElseIf aA.LandUsed >= 100000 Then
                'high = 9, low = 8
                attWidth = 80 + Int((aA.LandUsed - 100000) / 100000 * 10)
            ElseIf aA.LandUsed >= 50000 Then
                'high = 8, low = 7
                attWidth = 70 + Int((aA.LandUsed - 50000) / 50000 * 10)
            ElseIf aA.LandUsed >= 25000 Then
                'high = 7, low = 6
                attWidth = 60 + Int((aA.LandUsed - 25000) / 25000 * 10)
            ElseIf aA.LandUsed >= 10000 Then
                'high = 6, low = 5
                attWidth = 50 + Int((aA.LandUsed - 10000) / 15000 * 10)
            ElseIf aA.LandUsed >= 5000 Then
                'high = 5, low = 4
                attWidth = 40 + Int((aA.LandUsed - 5000) / 5000 * 10)
            ElseIf aA.LandUsed >= 1000 Then
                'high = 4, low = 3
                attWidth = 30 + Int((aA.LandUsed - 1000) / 4000 * 10)
            Else
                'high = 2, low = 1
                attWidth = 20 + Int((aA.LandUsed) / 1000 * 10)
            End If

            ' Icons shrink as the park owns more land: 430,000 owned gives √10 ≈ 3.16, so 46
            ' becomes Int(145.5) = 145; 4,300,000 owned gives 10 and leaves 46 unchanged.
            baseHeight = Math.Sqrt(ProjectList.Item(aA.InProject).LandOwned / 43000)

            attWidth = Int(attWidth * (10 / baseHeight))

            aL = New Label
            aL.Location = New Point(e.X, e.Y)
            aL.AutoSize = True
            aL.BackColor = Color.Transparent
            ' The label name holds the attraction ID so attraction_Click can recover it.
            aL.Name = aA.AttractionID
            ' The icon is a Webdings glyph sized by the scaled width.
            aL.Font = New System.Drawing.Font("Webdings", attWidth, FontStyle.Regular)

            'set image
            If aA.AttractionType = 1 Then
                aL.ForeColor = Color.FromArgb(255, 204, 204)
                aL.Text = "ê"
            ElseIf aA.AttractionType = 2 Then
                aL.ForeColor = Color.FromArgb(255, 102, 102)
                aL.Text = "æ"
            ElseIf aA.AttractionType = 3 Then
                aL.ForeColor = Color.FromArgb(255, 0, 0)
                aL.Text = "ä"
            ElseIf aA.AttractionType = 4 Then
                aL.ForeColor = Color.FromArgb(255, 255, 0)
                aL.Text = "e"
            ElseIf aA.AttractionType = 5 Then
                aL.ForeColor = Color.FromArgb(255, 102, 0)
                aL.Text = "ç"
            ElseIf aA.AttractionType = 10 Then
                'tame
                aL.ForeColor = Color.FromArgb(0, 255, 153)
                aL.Text = "~"
            ElseIf aA.AttractionType = 11 Then
                'dark
                aL.ForeColor = Color.FromArgb(102, 255, 0)
                aL.Text = "á"
            ElseIf aA.AttractionType = 12 Then
                'thrill
                aL.ForeColor = Color.FromArgb(0, 204, 0)
                aL.Text = "`"
            ElseIf aA.AttractionType = 13 Then
                'roller coaster
                aL.ForeColor = Color.FromArgb(204, 153, 102)
                aL.Text = "+"
            ElseIf aA.AttractionType = 14 Then
                'animal
                aL.ForeColor = Color.FromArgb(102, 204, 255)
                aL.Text = "õ"
            ElseIf aA.AttractionType = 15 Then
                'performing arts
                aL.ForeColor = Color.FromArgb(0, 153, 255)
                aL.Text = "®"
            ElseIf aA.AttractionType = 16 Then
                'attraction 
                If aA.AttractionThrill < 10 Then
                    aL.ForeColor = Color.FromArgb(153, 102, 204)
                    aL.Text = "¢"
                Else
                    aL.ForeColor = Color.FromArgb(153, 153, 255)
                    aL.Text = "Ä"
                End If
            End If

            ' The click position is saved on the attraction so loadLocations can redraw it there.
            aA.AttractionX = e.X
            aA.AttractionY = e.Y

            aL.Visible = True
            'add new control
            fraPark.Controls.Add(aL)
            AddHandler aL.Click, AddressOf attraction_Click
            MapAvailable = False
            ' The map is rebuilt from stored positions, replacing the label just added.
            loadLocations(cmbParks.SelectedValue)
            aA = Nothing
        ElseIf GoodToFinalize Then
            ' Moves the selected attraction and clears the selection.
            AttractionList.Item(attID).AttractionX = e.X
            AttractionList.Item(attID).AttractionY = e.Y
            GoodToFinalize = False
            attID = 0
            loadLocations(cmbParks.SelectedValue)
        End If


    End Sub
    ''' <summary>
    ''' Clears fraPark, loads the project's background map and draws one icon per attraction at its
    ''' stored position.
    ''' </summary>
    Friend Sub loadLocations(ByVal projID As Short)

        Dim attXoffset As Double
        Dim panArray As Control
        Dim attWidth As Short

        ' The panel is hidden while its children are rebuilt and shown again at the end.
        fraPark.Visible = False
        ' Disposing a control removes it from its parent's Controls, so taking item 0 each time
        ' empties the panel.
        Do While fraPark.Controls.Count > 0
            fraPark.Controls(0).Dispose()
        Loop
        ' Old icons are gone, so any pending move selection is dropped.
        GoodToFinalize = False

        Dim p As clsProject = ProjectList.Item(projID)

        ' The previous map image is disposed before loading a new one, releasing the file and
        ' memory that Image.FromFile holds.
        If fraPark.BackgroundImage IsNot Nothing Then
            fraPark.BackgroundImage.Dispose()
        End If

        ' Maps are looked up by file name in graphics\maps; if the file is missing the panel has
        ' no background.
        If fileExists(My.Application.Info.DirectoryPath & "\graphics\maps\" & p.GetProjectBG) Then
            fraPark.BackgroundImage = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\maps\" & p.GetProjectBG).Replace("\", "/"))
        Else
            fraPark.BackgroundImage = Nothing
        End If

        fraPark.BackgroundImageLayout = ImageLayout.Stretch

        'handle labels for attractions
        For q As Short = 1 To 1000
            If p.GetAttractionID(q) > 0 Then
                Dim a As clsAttraction = AttractionList.Item(p.GetAttractionID(q))

                'resize and put in field

                'if greater than 5 acres - high = 20, low - =10
                If a.LandUsed >= 300000 Then
                    attWidth = 100
                ElseIf a.LandUsed >= 200000 Then
                    'high = 10, low = 9
                    attWidth = 90 + Int((a.LandUsed - 200000) / 100000 * 10)
                ElseIf a.LandUsed >= 100000 Then
                    'high = 9, low = 8
                    attWidth = 80 + Int((a.LandUsed - 100000) / 100000 * 10)
                ElseIf a.LandUsed >= 50000 Then
                    'high = 8, low = 7
                    attWidth = 70 + Int((a.LandUsed - 50000) / 50000 * 10)
                ElseIf a.LandUsed >= 25000 Then
                    'high = 7, low = 6
                    attWidth = 60 + Int((a.LandUsed - 25000) / 25000 * 10)
                ElseIf a.LandUsed >= 10000 Then
                    'high = 6, low = 5
                    attWidth = 50 + Int((a.LandUsed - 10000) / 15000 * 10)
                ElseIf a.LandUsed >= 5000 Then
                    'high = 5, low = 4
                    attWidth = 40 + Int((a.LandUsed - 5000) / 5000 * 10)
                ElseIf a.LandUsed >= 1000 Then
                    'high = 4, low = 3
                    attWidth = 30 + Int((a.LandUsed - 1000) / 4000 * 10)
                Else
                    'high = 2, low = 1
                    attWidth = 20 + Int((a.LandUsed) / 1000 * 10)
                End If

                ' Scaled by the same land-owned factor as in addAttractionLocation.
                attXoffset = Math.Sqrt(ProjectList.Item(a.InProject).LandOwned / 43000)

                attWidth = Int(attWidth * (10 / attXoffset))

                panArray = New Label
                panArray.Location = New Point(a.AttractionX, a.AttractionY)
                panArray.AutoSize = True
                panArray.BackColor = Color.Transparent
                panArray.Name = a.AttractionID
                panArray.Font = New System.Drawing.Font("Webdings", attWidth, FontStyle.Regular)
                'set image
                If a.AttractionType = 1 Then
                    panArray.ForeColor = Color.FromArgb(255, 204, 204)
                    panArray.Text = "ê"
                ElseIf a.AttractionType = 2 Then
                    panArray.ForeColor = Color.FromArgb(255, 102, 102)
                    panArray.Text = "æ"
                ElseIf a.AttractionType = 3 Then
                    panArray.ForeColor = Color.FromArgb(255, 0, 0)
                    panArray.Text = "ä"
                ElseIf a.AttractionType = 4 Then
                    panArray.ForeColor = Color.FromArgb(255, 255, 0)
                    panArray.Text = "e"
                ElseIf a.AttractionType = 5 Then
                    panArray.ForeColor = Color.FromArgb(255, 102, 0)
                    panArray.Text = "ç"
                ElseIf a.AttractionType = 10 Then
                    'tame
                    panArray.ForeColor = Color.FromArgb(0, 255, 153)
                    panArray.Text = "~"
                ElseIf a.AttractionType = 11 Then
                    'dark
                    panArray.ForeColor = Color.FromArgb(102, 255, 0)
                    panArray.Text = "á"
                ElseIf a.AttractionType = 12 Then
                    'thrill
                    panArray.ForeColor = Color.FromArgb(0, 204, 0)
                    panArray.Text = "`"
                ElseIf a.AttractionType = 13 Then
                    'roller coaster
                    panArray.ForeColor = Color.FromArgb(204, 153, 102)
                    panArray.Text = "+"
                ElseIf a.AttractionType = 14 Then
                    'animal
                    panArray.ForeColor = Color.FromArgb(102, 204, 255)
                    panArray.Text = "õ"
                ElseIf a.AttractionType = 15 Then
                    'performing arts
                    panArray.ForeColor = Color.FromArgb(0, 153, 255)
                    panArray.Text = "®"
                ElseIf a.AttractionType = 16 Then
                    'attraction 
                    If a.AttractionThrill < 10 Then
                        panArray.ForeColor = Color.FromArgb(153, 102, 204)
                        panArray.Text = "¢"
                    Else
                        panArray.ForeColor = Color.FromArgb(153, 153, 255)
                        panArray.Text = "Ä"
                    End If
                End If

                panArray.Visible = True
                'add new control
                fraPark.Controls.Add(panArray)
                ' Clicking an icon selects it for moving.
                AddHandler panArray.Click, AddressOf attraction_Click
                a = Nothing
            Else
                q = 1000
            End If
        Next

        p = Nothing

        fraPark.Visible = True

    End Sub

    ''' <summary>
    ''' Lets the player pick a map image and saves it as the selected park's background, then
    ''' redraws the map.
    ''' </summary>
    Private Sub selectMap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butSelectMap.Click
        Dim newMap As New OpenFileDialog
        Dim imgReturn As Integer

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        newMap.InitialDirectory = My.Application.Info.DirectoryPath & "\graphics\maps"
        newMap.Title = "Available Maps"
        newMap.Filter = "Park Wars Map Files|*.jpg;*.gif"
        ' ShowDialog returns a DialogResult, and 2 is DialogResult.Cancel.
        imgReturn = newMap.ShowDialog()
        'for help with these options, see the showdialogresult enumeration
        If imgReturn <> 2 And cmbParks.SelectedValue > 0 Then
            'if not cancel, and a park is chosen
            Dim fileName As String = newMap.FileName

            'first put in projects
            ProjectList.Item(cmbParks.SelectedValue).SetProjectBG(newMap.SafeFileName)
            'then put on form
            loadLocations(cmbParks.SelectedValue)
        End If
    End Sub
    ''' <summary>
    ''' Selects an icon for moving: the first click records its attraction ID and greys it; further
    ''' icon clicks are ignored until a map click places it or the map is reloaded.
    ''' </summary>
    Private Sub attraction_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim c As Label = CType(sender, Label)
        If Not GoodToFinalize Then
            GoodToFinalize = True
            ' Val turns the label name back into the attraction ID set when the label was created.
            attID = Val(c.Name)
            c.BackColor = Color.Gray
        End If
    End Sub

End Class
