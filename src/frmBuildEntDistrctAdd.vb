''' <summary>
''' Lets the loaded company add a new attraction to one of its district projects (ProjectType 4),
''' preview the land, cost and build time it needs, pay for it, and place or move attraction icons
''' on the district map. SetupForm must run before the form is used, because it fills the checkbox
''' and label arrays that the event handlers index and binds the district combo, whose selection
''' drives SelectedDistChanged and LoadAttractions to redraw counts and icons. Checking one of the
''' nine attraction boxes runs OptionSelected and AttTurnsUpdate, which leave land, cost, weeks and
''' type in fields that butConfirm_Click and FinalizeBuildAtt then read. FinalizeBuildAtt creates
''' the attraction, updates the district, company and transaction list, and sets IsMapMode so the
''' next click on fraPark places the new icon. Clicking an existing icon sets isAttSet and attID so
''' the next map click moves that attraction instead.
''' </summary>
Public Class frmBuildEntDistrctAdd
    ''' <summary>
    ''' Guard flag: while False, the size, quality and theme handlers and OnlyOneCheck1 skip their
    ''' work, so state changes made by code do not start another recalculation; SelectedDistChanged
    ''' leaves it True when it ends.
    ''' </summary>
    Dim ButtonPressed As Boolean
    ''' <summary>
    ''' Set by AttTurnsUpdate from cmbQuality as 1 + index * 0.5, giving 1.0 to 3.0 for "1 star" to
    ''' "5 star", or 0.5 when nothing is selected.
    ''' </summary>
    Dim btnThemeLevel As Double
    ''' <summary>
    ''' Set by AttTurnsUpdate from cmbTheme as index + 1, giving 1 to 5, or 0 when nothing is
    ''' selected.
    ''' </summary>
    Dim btnHSF As Double
    ''' <summary>
    ''' Index of the checked attraction box (1 to 9), or 0 when none is checked; written by
    ''' AttTurnsUpdate and read by FinalizeBuildAtt.
    ''' </summary>
    Dim AttType As Short '1 through 9
    ''' <summary>
    ''' Cost last computed by AttTurnsUpdate; butConfirm_Click compares it with the company's money
    ''' and FinalizeBuildAtt charges it.
    ''' </summary>
    Dim AttCosts As Long
    ''' <summary>
    ''' Square feet last computed by AttTurnsUpdate; checked against the district's LandAvail and
    ''' then subtracted from it.
    ''' </summary>
    Dim AttractionLand As Long
    ''' <summary>
    ''' Build time in weeks from AttTurnsUpdate; stored as the attraction's TurnsLeft and shown as
    ''' weeks and turns.
    ''' </summary>
    Dim AttExpectedWeeks As Short
    ''' <summary>
    ''' True from the end of FinalizeBuildAtt until the next click on fraPark, which places the
    ''' newest attraction at the click point.
    ''' </summary>
    Dim IsMapMode As Boolean
    ''' <summary>
    ''' Whether the loaded company owns any district; butConfirm is only shown when this is True.
    ''' </summary>
    Dim CanBuildAtADistrictExists As Boolean
    ''' <summary>
    ''' True after an icon is clicked, so the next map click moves that attraction; LoadAttractions
    ''' clears it on every redraw.
    ''' </summary>
    Dim isAttSet As Boolean
    ''' <summary>
    ''' Attraction ID read back from the clicked icon label's Name.
    ''' </summary>
    Dim attID As Short
    ''' <summary>
    ''' Labels indexed 1 to 9, each showing how many attractions of that type the selected district
    ''' holds.
    ''' </summary>
    Dim eachTypeOfBuilding() As Label
    ''' <summary>
    ''' Checkboxes indexed 1 to 9, one per attraction type; OnlyOneCheck1 keeps at most one of them
    ''' checked.
    ''' </summary>
    Dim eachAttner() As CheckBox
    ''' <summary>
    ''' ValueDescriptionPair items bound to cmbDistricts; Value is the project ID used as the
    ''' ProjectList key and Description is the project name.
    ''' </summary>
    Dim ProjectDescs As New ArrayList
    ''' <summary>
    ''' Sizes the form to the background form minus 50 pixels, centres it, and leaves a 335-pixel
    ''' strip on the left of fraPark where fraPanel sits.
    ''' </summary>
    Private Sub frmBuildEntDistrctAdd_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        'setup form
        Me.MdiParent = frmBackground
        Me.Visible = False
        Me.Width = frmBackground.Width - 50
        Me.Height = frmBackground.Height - 50
        ' Centring example: a background 1000 pixels wide gives a form 950 wide whose Left is the
        ' background's Left plus 25.
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = (frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2))
        Me.fraSideBack.Height = Me.Height - 8
        Me.fraSideBack.Width = Me.Width - 8

        Me.fraPark.Height = fraSideBack.Height - 59
        Me.fraPark.Width = fraSideBack.Width - 335

        Me.Visible = True
        Me.fraPanel.Left = 335
        Me.fraPanel.Top = 381

        IsMapMode = False

    End Sub
    Private Sub butCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub
    ''' <summary>
    ''' Builds the control arrays, fills the district list sorted by name and the size, theme and
    ''' quality lists, then resets the attraction inputs; it must run before any handler that
    ''' indexes eachAttner.
    ''' </summary>
    Public Sub SetupForm()
        Dim DistrictCount As Short, cnt As Short, z As Short
        Dim DistrictNames(1000) As String, DistrictIDs(1000) As Short, SwapI As Short
        Dim SwapName As String
        'Setup Form

        eachTypeOfBuilding = ControlArrayUtils.getControlArrayPanel(Me, fraSideBack, "labBuildType", "")
        eachAttner = ControlArrayUtils.getControlArrayPanel(Me, fraSideBack, "chkAttraction", "")
        ' Uses indexes 1 to 9, so the arrays from getControlArrayPanel must hold those positions.
        For cnt = 1 To 9
            AddHandler eachAttner(cnt).CheckStateChanged, AddressOf OnlyOneCheck1
        Next

        'setup combobox
        ProjectDescs.Clear()
        Me.cmbDistricts.DataSource = Nothing
        Me.cmbDistricts.Items.Clear()
        ' Keeps only projects that the loaded company owns and that have ProjectType 4, storing
        ' names and IDs from index 1 into arrays that reach index 1000.
        For cnt = 1 To ProjectList.Count
            If (ProjectList.Item(cnt).ProjectOwner = CompanyLoaded And ProjectList.Item(cnt).ProjectType = 4) Then
                DistrictCount += 1
                DistrictNames(DistrictCount) = ProjectList.Item(cnt).GetProjectName
                DistrictIDs(DistrictCount) = ProjectList.Item(cnt).ProjectID
            End If
        Next
        'sort project descriptions and ids
        For z = 1 To DistrictCount
            For cnt = 1 To DistrictCount - 1
                If DistrictNames(cnt) > DistrictNames(cnt + 1) Then
                    SwapName = DistrictNames(cnt)
                    DistrictNames(cnt) = DistrictNames(cnt + 1)
                    DistrictNames(cnt + 1) = SwapName
                    SwapI = DistrictIDs(cnt)
                    DistrictIDs(cnt) = DistrictIDs(cnt + 1)
                    DistrictIDs(cnt + 1) = SwapI
                End If
            Next cnt
        Next z

        For cnt = 1 To DistrictCount
            ProjectDescs.Add(New ValueDescriptionPair(DistrictIDs(cnt), DistrictNames(cnt)))
        Next

        ' The placeholder has value 0, and SelectedDistChanged and butSelectMap_Click act only
        ' when SelectedValue is above 0, so choosing it loads no district.
        If DistrictCount = 0 Then
            'if no projects exist, then still blank but with special text (no projects to build at)
            ProjectDescs.Add(New ValueDescriptionPair(0, "<no districts>"))
            CanBuildAtADistrictExists = False
        Else
            CanBuildAtADistrictExists = True
        End If

        ' With these members set, the combo shows each project name and SelectedValue returns its
        ' project ID.
        With cmbDistricts
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ProjectDescs
        End With

        'Setup combos with default selection
        Me.cmbSize.Items.Clear()
        Me.cmbSize.Items.Add("Very Small")
        Me.cmbSize.Items.Add("Small")
        Me.cmbSize.Items.Add("Average")
        Me.cmbSize.Items.Add("Large")
        Me.cmbSize.Items.Add("Very Large")


        ' Theme index becomes btnHSF (1 to 5) and the attraction's ThemeLevel.
        Me.cmbTheme.Items.Clear()
        Me.cmbTheme.Items.Add("1 star")
        Me.cmbTheme.Items.Add("2 star")
        Me.cmbTheme.Items.Add("3 star")
        Me.cmbTheme.Items.Add("4 star")
        Me.cmbTheme.Items.Add("5 star")

        ' Quality index becomes btnThemeLevel, QualityLevel and the LTQ value.
        Me.cmbQuality.Items.Clear()
        Me.cmbQuality.Items.Add("1 star")
        Me.cmbQuality.Items.Add("2 star")
        Me.cmbQuality.Items.Add("3 star")
        Me.cmbQuality.Items.Add("4 star")
        Me.cmbQuality.Items.Add("5 star")


        Me.labCosts.Text = ""
        Me.labAttTurns.Text = ""
        Me.labPropertyNeeded.Text = ""

        ' ResetAttraction below runs AttTurnsUpdate, which hides butConfirm again whenever no
        ' attraction box is checked.
        If CanBuildAtADistrictExists = True Then
            'i can build in a district
            Me.butConfirm.Visible = True
        Else
            'i cannot build in a district
            Me.butConfirm.Visible = False
        End If


        ResetAttraction()
    End Sub
    Private Sub cmbDistricts_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbDistricts.SelectedIndexChanged
        SelectedDistChanged()
    End Sub
    ''' <summary>
    ''' Shows the selected district's per-type attraction counts, its available land and its owner's
    ''' money, then redraws its map.
    ''' </summary>
    Private Sub SelectedDistChanged()
        Dim BuiltCount(9) As Short
        Dim Z As Short, CurAtt As clsAttraction
        ButtonPressed = True
        ' The "<no districts>" placeholder has value 0, so nothing is loaded for it.
        If cmbDistricts.SelectedValue > 0 Then
            Dim CurDist As clsProject

            CurDist = ProjectList.Item(cmbDistricts.SelectedValue)

            ButtonPressed = False
            'here we use builtcount array to count how many of each type of
            'building is built at a district
            'first count up
            For Z = 1 To 9
                BuiltCount(Z) = 0
            Next
            ' Checks all 1000 attraction slots and counts every nonzero ID, so an empty slot in
            ' the middle does not stop the count.
            For Z = 1 To 1000
                If CurDist.GetAttractionID(Z) > 0 Then
                    CurAtt = AttractionList.Item(CurDist.GetAttractionID(Z))
                    ' The attraction's type (1 to 9) indexes BuiltCount directly; two QSRs (type
                    ' 2) leave BuiltCount(2) at 2.
                    BuiltCount(CurAtt.AttractionType) = BuiltCount(CurAtt.AttractionType) + 1
                    CurAtt = Nothing
                End If
            Next

            'then show development closer/increase physical buildings closer
            If CurDist.LandAvail >= 1000 Then
                Me.labDevAcres.Text = Format(CurDist.LandAvail, "0,000") & " SqFt"
            Else
                Me.labDevAcres.Text = CurDist.LandAvail & " SqFt"
            End If
            'max budget
            If CompanyList.Item(CurDist.ProjectOwner).Money >= 1000 Then
                Me.labBudget.Text = "$" & Format(CompanyList.Item(CurDist.ProjectOwner).Money, "#,##0")
            Else
                Me.labBudget.Text = "$" & CompanyList.Item(CurDist.ProjectOwner).Money
            End If

            'attraction costs/land needed/attraction turns
            For Z = 1 To 9
                eachTypeOfBuilding(Z).Text = BuiltCount(Z)
            Next
            ' The cost label is cleared on every district change; AttTurnsUpdate writes it again
            ' on the next change to the inputs.
            Me.labCosts.Text = "N/A"

            'show development on the park
            LoadAttractions(cmbDistricts.SelectedValue)

            ButtonPressed = True
            CurDist = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Re-enables every attraction input, sets the default name and clears the figures, then
    ''' recalculates from whichever box is still checked.
    ''' </summary>
    Private Sub ResetAttraction()
        Dim cnt As Short
        'resetting allows user to choose new attraction
        'setup new attraction designations
        Me.txtAttractionName.Enabled = True
        Me.cmbSize.Enabled = True
        Me.cmbType.Enabled = True
        Me.chkCharacters.Enabled = True
        Me.chkShow.Enabled = True
        Me.cmbQuality.Enabled = True
        Me.cmbTheme.Enabled = True
        For cnt = 1 To 9
            Me.eachAttner(cnt).Enabled = True
        Next

        Me.txtAttractionName.Text = "New Attraction"
        Me.labAttTurns.Text = "N/A"
        Me.labPropertyNeeded.Text = "N/A"
        Me.labCosts.Text = "N/A"
        AttCosts = 0
        AttTurnsUpdate()
    End Sub
    ''' <summary>
    ''' Finds which box raised the event by matching its Name, then makes it the only checked box.
    ''' </summary>
    Private Sub OnlyOneCheck1(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CheckedButton As Short, z As Short
        For z = 1 To 9
            If Me.eachAttner(z).Name = sender.name Then
                'sender is last button clicked value = last number clicked
                CheckedButton = z
            End If
        Next z
        ' Setting CheckState below raises CheckStateChanged on each changed box; clearing
        ' ButtonPressed first makes those nested calls skip, so OptionSelected and AttTurnsUpdate
        ' run once. Clicking the box that is already checked sets it back to Checked, so once a
        ' type is chosen one box always stays checked.
        If ButtonPressed Then
            ButtonPressed = False
            For z = 1 To 9
                If z = CheckedButton Then
                    eachAttner(z).CheckState = CheckState.Checked
                Else
                    eachAttner(z).CheckState = CheckState.Unchecked
                End If
            Next
            ButtonPressed = True
            OptionSelected(CheckedButton)
            AttTurnsUpdate()
        End If
    End Sub
    ''' <summary>
    ''' Fills cmbType with the choices for the attraction kind and shows fraPanel using that kind's
    ''' background image. Kinds 1, 4, 7 and 9 get only "N/A"; kinds 2 and 3 get 30 food types, 5
    ''' gets 7 store types, 6 gets 8 club types and 8 gets 6 show types. Clearing the list also
    ''' clears its selection, so the user must pick a type again before confirming. Any other attnum
    ''' leaves everything unchanged.
    ''' </summary>
    Private Sub OptionSelected(ByVal attnum As Short)
        'This:
        'Changes the background

        If attnum = 1 Then
            'snack stand
            Me.cmbType.Items.Clear()
            Me.cmbType.Items.Add("N/A")

            Me.fraPanel.BackgroundImage = fraSnack.BackgroundImage
            Me.fraPanel.Visible = True
        ElseIf attnum = 2 Then
            'QSR
            Me.cmbType.Items.Clear()

            Dim tempcnt As Short, tempStr As String
            For tempcnt = 1 To 30
                tempStr = GetFoodType(tempcnt)
                Me.cmbType.Items.Add(tempStr)
            Next

            Me.fraPanel.BackgroundImage = fraQSR.BackgroundImage
            Me.fraPanel.Visible = True
        ElseIf attnum = 3 Then
            'FSR
            Me.cmbType.Items.Clear()

            Dim tempcnt As Short, tempStr As String
            For tempcnt = 1 To 30
                tempStr = GetFoodType(tempcnt)
                Me.cmbType.Items.Add(tempStr)
            Next

            Me.fraPanel.BackgroundImage = fraFSR.BackgroundImage
            Me.fraPanel.Visible = True
        ElseIf attnum = 4 Then
            'kiosk
            Me.cmbType.Items.Clear()
            Me.cmbType.Items.Add("N/A")

            Me.fraPanel.BackgroundImage = fraKiosk.BackgroundImage
            Me.fraPanel.Visible = True
        ElseIf attnum = 5 Then
            'shopping
            Me.cmbType.Items.Clear()

            Dim tempcnt As Short, tempStr As String
            For tempcnt = 1 To 7
                tempStr = GetStoreType(tempcnt)
                Me.cmbType.Items.Add(tempStr)
            Next

            Me.fraPanel.BackgroundImage = fraStore.BackgroundImage
            Me.fraPanel.Visible = True
        ElseIf attnum = 6 Then
            'nightclub
            Me.cmbType.Items.Clear()

            Dim tempcnt As Short, tempStr As String
            For tempcnt = 1 To 8
                tempStr = GetClubType(tempcnt)
                Me.cmbType.Items.Add(tempStr)
            Next

            Me.fraPanel.BackgroundImage = fraClub.BackgroundImage
            Me.fraPanel.Visible = True
        ElseIf attnum = 7 Then
            'movietheatre
            Me.cmbType.Items.Clear()
            Me.cmbType.Items.Add("N/A")

            Me.fraPanel.BackgroundImage = fraMovie.BackgroundImage
            Me.fraPanel.Visible = True
        ElseIf attnum = 8 Then
            'performance theatre
            Me.cmbType.Items.Clear()

            Dim tempcnt As Short, tempStr As String
            For tempcnt = 1 To 6
                tempStr = GetShowType(tempcnt)
                Me.cmbType.Items.Add(tempStr)
            Next

            Me.fraPanel.BackgroundImage = fraTheatre.BackgroundImage
            Me.fraPanel.Visible = True
        ElseIf attnum = 9 Then
            'golf
            Me.cmbType.Items.Clear()
            Me.cmbType.Items.Add("N/A")

            Me.fraPanel.BackgroundImage = fraGolf.BackgroundImage
            Me.fraPanel.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Size, a type entry, theme and quality are required. For kinds whose list holds only "N/A",
    ''' that entry must still be picked. Money and land are checked here, not in FinalizeBuildAtt.
    ''' </summary>
    Private Sub butConfirm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butConfirm.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        'Confirm addition of attraction
        If Me.cmbSize.SelectedIndex >= 0 And Me.cmbType.SelectedIndex >= 0 And Me.cmbTheme.SelectedIndex >= 0 And Me.cmbQuality.SelectedIndex >= 0 Then
            'can build
            If AttCosts > CompanyList.Item(CompanyLoaded).Money Then
                MsgBox("You do not have enough money for this attraction")
            ElseIf AttractionLand > ProjectList.Item(cmbDistricts.SelectedValue).LandAvail Then
                MsgBox("You do not have enough land to develop this attraction")
            Else
                FinalizeBuildAtt()
            End If
        Else
            MsgBox("You need to fill out all attraction information first!")
        End If
    End Sub
    ''' <summary>
    ''' Works out land, cost and weeks for the checked attraction type from size, theme (btnHSF) and
    ''' quality (btnThemeLevel), stores them in the form fields and updates the labels and
    ''' butConfirm. It runs after every change to size, theme, quality or the checked box.
    ''' </summary>
    Private Sub AttTurnsUpdate()


        ' Example: theme "3 star" (index 2) gives btnHSF 3, and quality "3 star" gives
        ' btnThemeLevel 2.0; these values are used in the examples below.
        btnHSF = Me.cmbTheme.SelectedIndex * 1 + 1
        btnThemeLevel = 1 + Me.cmbQuality.SelectedIndex * 0.5

        Dim cnt As Short, SelectedAtt As Short
        'check which attraction is selected
        SelectedAtt = 0
        ' If more than one box were checked, the highest index would win; 0 means none.
        For cnt = 1 To 9
            If eachAttner(cnt).CheckState = CheckState.Checked Then
                SelectedAtt = cnt
            End If
        Next
        AttType = SelectedAtt   'sets the global variable to be used fro confirm button
        If SelectedAtt > 0 Then


            'determine attraction time in relation size (based on land width?)
            If SelectedAtt = 1 Then
                'snack stand
                AttractionLand = Int(1.5 * btnHSF * 24)
                ' Size plays no part for snack stands: with btnHSF 3 and btnThemeLevel 2.0, land
                ' is Int(108) = 108 SqFt, cost is 2000 * 2.0 * 3 = 12,000 and weeks are 3 + 1 = 4.
                AttCosts = 2000 * btnThemeLevel * btnHSF
                AttExpectedWeeks = Int(1 * btnHSF) + 1
            ElseIf SelectedAtt = 2 Then
                'QSR
                AttractionLand = (Me.cmbSize.SelectedIndex + 1) * 100 * 28 'per 100 sf
                ' Example with size "Average" (index 2): land is 3 * 100 * 28 = 8,400; cost is
                ' Int(125 + 2.0 * 5 * 3) = 155 per square foot, giving 1,302,000; weeks are 3 * 6
                ' + Int(9) = 27.
                AttCosts = Int((125 + (btnThemeLevel * 5 * btnHSF))) * AttractionLand
                AttExpectedWeeks = (Me.cmbSize.SelectedIndex + 1) * 6 + Int(btnHSF * 3)
            ElseIf SelectedAtt = 3 Then
                'FSR
                AttractionLand = (Me.cmbSize.SelectedIndex + 1) * 100 * 32 'per 100 sf
                ' Same pattern as QSR with 32, 135 and 8 weeks per size step; "Average" needs
                ' 9,600 SqFt.
                AttCosts = Int((135 + (btnThemeLevel * 5 * btnHSF))) * AttractionLand
                AttExpectedWeeks = (Me.cmbSize.SelectedIndex + 1) * 8 + Int(btnHSF * 3)
            ElseIf SelectedAtt = 4 Then
                'kiosk
                AttractionLand = Int(1.5 * btnHSF * 24)
                ' Same land and weeks as the snack stand, but with a base cost of 1500.
                AttCosts = 1500 * btnThemeLevel * btnHSF
                AttExpectedWeeks = Int(1 * btnHSF) + 1
            ElseIf SelectedAtt = 5 Then
                'shopping
                AttractionLand = 3000
                ' Land grows by 3000 * (cnt - 1) for each size step, with 10,000 extra at the
                ' fifth: sizes give 3,000, 6,000, 12,000, 21,000 and 43,000 SqFt. With no size
                ' selected the loop does not run and land stays 3,000.
                For cnt = 1 To Me.cmbSize.SelectedIndex + 1
                    AttractionLand = AttractionLand + (3000 * (cnt - 1))
                    If cnt = 5 Then
                        AttractionLand = AttractionLand + 10000
                    End If
                Next
                AttCosts = Int((80 + (btnThemeLevel * 5 * btnHSF))) * AttractionLand
                AttExpectedWeeks = (Me.cmbSize.SelectedIndex + 1) * 4 + Int(btnHSF * 2)
            ElseIf SelectedAtt = 6 Then
                'nightclub
                AttractionLand = 5000 + (Me.cmbSize.SelectedIndex * 8000)
                ' "Average" gives 5000 + 2 * 8000 = 21,000 SqFt; weeks are Int(21000 / (800 -
                ' 150)) = 32 with btnHSF 3, so a higher theme makes the build take longer.
                AttCosts = Int((100 + (btnThemeLevel * 5 * btnHSF))) * AttractionLand
                AttExpectedWeeks = Int(AttractionLand / (800 - (btnHSF * 50)))
            ElseIf SelectedAtt = 7 Then
                'movietheatre
                AttractionLand = (200 + Me.cmbSize.SelectedIndex * 700) * 15
                ' "Average" gives (200 + 1400) * 15 = 24,000 SqFt; weeks are Int(24000 / 800) = 30
                ' with btnHSF 3.
                AttCosts = Int((110 + (btnThemeLevel * 5 * btnHSF))) * AttractionLand
                AttExpectedWeeks = Int(AttractionLand / (950 - (btnHSF * 50)))
            ElseIf SelectedAtt = 8 Then
                'performance theatre
                AttractionLand = 10000 + (Me.cmbSize.SelectedIndex * 22500)
                ' "Average" gives 10000 + 45000 = 55,000 SqFt; weeks are Int(55000 / 1100) = 50
                ' with btnHSF 3.
                AttCosts = Int((115 + (btnThemeLevel * 5 * btnHSF))) * AttractionLand
                AttExpectedWeeks = Int(AttractionLand / (1250 - (btnHSF * 50)))
            ElseIf SelectedAtt = 9 Then
                'golf
                AttractionLand = Int(21500 * btnHSF)
                ' Land, cost and weeks for golf depend on theme and quality only; size affects
                ' only capacity, in FinalizeBuildAtt.
                AttCosts = 150000 * btnThemeLevel * btnHSF
                AttExpectedWeeks = Int(6 * btnHSF)
            End If

            If AttractionLand >= 1000 Then
                Me.labPropertyNeeded.Text = Format(AttractionLand, "0,000") & " SqFt"
            Else
                Me.labPropertyNeeded.Text = AttractionLand & " SqFt"
            End If
            Me.labCosts.Text = "$" & Format(AttCosts, "0,000")
            'display attraction weeks or turns
            If Int(AttExpectedWeeks / GameFile.TurnSpeed) = AttExpectedWeeks / GameFile.TurnSpeed Then
                Me.labAttTurns.Text = AttExpectedWeeks & " weeks (" & Int(AttExpectedWeeks / GameFile.TurnSpeed) & " turns)"
            Else
                Me.labAttTurns.Text = AttExpectedWeeks & " weeks (" & Int(AttExpectedWeeks / GameFile.TurnSpeed) + 1 & " turns)"
            End If

            If CanBuildAtADistrictExists = True Then
                'i can build in a district
                Me.butConfirm.Visible = True
            End If

        Else
            'no attraction selected
            AttractionLand = 0

            AttCosts = 0


            ' With no type chosen, all figures are zero and butConfirm is hidden, so confirming is
            ' impossible until a box is checked.
            AttExpectedWeeks = 0
            Me.labCosts.Text = "N/A"
            Me.labPropertyNeeded.Text = "N/A"
            Me.labAttTurns.Text = "N/A"

            Me.butConfirm.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Builds the new attraction from the current inputs and the values AttTurnsUpdate last stored,
    ''' links it into its district, updates the district's land and cost and the company's money,
    ''' logs a transaction, and then switches to map mode so the next fraPark click places it.
    ''' </summary>
    Public Sub FinalizeBuildAtt()
        Dim Multiplier As Double
        Dim cnt As Short
        Dim tempTrans As New clsTransaction
        Dim CurAtt As New clsAttraction

        'Confirm addition of attraction

        'can build
        If cmbQuality.SelectedIndex = 0 Then

            Multiplier = 0.8

        ElseIf cmbQuality.SelectedIndex = 1 Then

            Multiplier = 0.9

        ElseIf cmbQuality.SelectedIndex = 2 Then

            Multiplier = 1

        ElseIf cmbQuality.SelectedIndex = 3 Then

            Multiplier = 1.1

        ElseIf cmbQuality.SelectedIndex = 4 Then

            Multiplier = 1.2

        End If

        'create att
        CurAtt = New clsAttraction
        With CurAtt

            .AttractionCost = AttCosts
            ' The new ID is the list count + 1 and the attraction is added at the end, so its ID
            ' matches its list position; AttractionList.Item(ID) lookups and fraPark_MouseClick's
            ' use of Item(Count) depend on this.
            .AttractionID = AttractionList.Count + 1
            .AttractionOwner = CompanyLoaded
            .AttractionPrice = 0
            ' A list with more than one entry has real choices, so the theme stores the 1-based
            ' choice (the fifth food type gives 5); kinds with only "N/A" store 0.
            If cmbType.Items.Count > 1 Then
                .AttractionTheme = (cmbType.SelectedIndex + 1)
            Else
                .AttractionTheme = 0
            End If
            .AttractionThrill = 0
            .AttractionType = AttType
            If .AttractionType = 1 Then
                .SetDescription("Snack Stand")
                ' Capacities at size "Average": snack 1500, QSR 600, FSR 300, kiosk 1500, shopping
                ' 180; nightclub, cinema and theatre use land instead (21000 / 25 = 840, 24000 /
                ' 30 = 800, 55000 / 50 = 1100); golf is 72 + 2 * 18 = 108.
                .AttractionCapacity = (cmbSize.SelectedIndex + 1) * 500
            ElseIf .AttractionType = 2 Then
                .SetDescription("Quick Service Restaurant")
                .AttractionCapacity = (cmbSize.SelectedIndex + 1) * 100 * 2
            ElseIf .AttractionType = 3 Then
                .SetDescription("Full Service Restaurant")
                .AttractionCapacity = (cmbSize.SelectedIndex + 1) * 100
            ElseIf .AttractionType = 4 Then
                .SetDescription("Shopping Kiosk")
                .AttractionCapacity = (cmbSize.SelectedIndex + 1) * 500
            ElseIf .AttractionType = 5 Then
                .SetDescription("Shopping")
                .AttractionCapacity = (cmbSize.SelectedIndex + 1) * 60
            ElseIf .AttractionType = 6 Then
                .SetDescription("Night Club")
                .AttractionCapacity = Int(AttractionLand / 25)
            ElseIf .AttractionType = 7 Then
                .SetDescription("Movie Theatre")
                .AttractionCapacity = Int(AttractionLand / 30)
            ElseIf .AttractionType = 8 Then
                .SetDescription("Performance Theatre")
                .AttractionCapacity = Int(AttractionLand / 50)
            ElseIf .AttractionType = 9 Then
                .SetDescription("Mini-Golf Course")
                .AttractionCapacity = 72 + (cmbSize.SelectedIndex * 18)
            End If
            .DailyUsesLeft = 0
            .HasCharacters = Me.chkCharacters.Checked  'checked = true unchecked = false
            .HasPerformers = Me.chkShow.Checked
            ' The district's project ID, which is also used below to find the district's slots and
            ' land.
            .InProject = cmbDistricts.SelectedValue
            .LandUsed = AttractionLand
            .QualityLevel = cmbQuality.SelectedIndex + 1
            ' Quality 1 to 5 gives LTQ 0, 200, 400, 600 or 700; STQ starts at 300 for every
            ' attraction.
            If .QualityLevel = 1 Then
                'lowest quality
                .LTQ = 0
            ElseIf .QualityLevel = 2 Then
                'low quality
                .LTQ = 200
            ElseIf .QualityLevel = 3 Then
                'average quality
                .LTQ = 400
            ElseIf .QualityLevel = 4 Then
                'high quality
                .LTQ = 600
            ElseIf .QualityLevel = 5 Then
                'highest quality
                .LTQ = 700
            End If

            .STQ = 300

            .Refurb = False
            .Repair = False
            .RideID = 0
            .SetAttractionName(Me.txtAttractionName.Text)
            .ThemeLevel = (cmbTheme.SelectedIndex + 1)
            ' TurnsLeft is given the week count, not the rounded turn count shown in labAttTurns.
            .TurnsLeft = AttExpectedWeeks
            .TurnStarted = GameFile.TurnNum
            .TurnCompleted = 0
            'history and projected
            For cnt = 1 To 52
                .SetAttractionCosts_COGS(0, cnt)
                .SetAttractionCosts_Staff(0, cnt)
                .SetAttractionRev_Guests(0, cnt)
                .SetAttractionRev_Sales(0, cnt)
            Next
            .SetAttractionPhoto("default.jpg")

            'price
            If .AttractionType <= 5 Then
                'retail shoppping
                If .AttractionType = 1 Then
                    'snack
                    .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (0.24 * .QualityLevel)
                ElseIf .AttractionType = 2 Then
                    'QSR
                    .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (1 + (0.4 * .QualityLevel))
                ElseIf .AttractionType = 3 Then
                    'FSR
                    .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.4 + (1.25 * .QualityLevel))
                ElseIf .AttractionType = 4 Then
                    'kiosk
                    .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (0.49 * .QualityLevel)
                ElseIf .AttractionType = 5 Then
                    'shopping
                    .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.9 + (1 * .QualityLevel))
                End If
            End If

            ' Puts the ID into the district's first empty slot (ID 0); setting cnt to 1000 makes
            ' Next end the loop. LoadAttractions stops at the first empty slot, so filling the
            ' first gap keeps the new attraction visible.
            For cnt = 1 To 1000
                If ProjectList.Item(.InProject).GetAttractionID(cnt) = 0 Then
                    ProjectList.Item(.InProject).SetAttractionID(.AttractionID, cnt)
                    cnt = 1000
                End If
            Next cnt
            ProjectList.Item(.InProject).ProjectCost = ProjectList.Item(.InProject).ProjectCost + AttCosts
            ' Example: 50,000 SqFt available minus 8,400 leaves 41,600, and LandUsed rises by the
            ' same 8,400.
            ProjectList.Item(.InProject).LandAvail = ProjectList.Item(.InProject).LandAvail - AttractionLand
            ProjectList.Item(.InProject).LandUsed = ProjectList.Item(.InProject).LandUsed + AttractionLand
        End With

        ' Added last, so AttractionList.Item(AttractionList.Count) is this attraction when
        ' fraPark_MouseClick places it.
        AttractionList.Add(CurAtt)

        'update transactions
        '-transaction = "x began work on [attraction name] at [district name]
        'expected weeks to completion:  [expected weeks] for cost of [cost] at district [district name]
        Dim TransAct As String
        TransAct = (CompanyList.Item(CompanyLoaded).GetCompanyName & " began work on " & Me.txtAttractionName.Text & " at " & ProjectList.Item(cmbDistricts.SelectedValue).GetProjectName & ". The project is expected to be completed in " & AttExpectedWeeks & " weeks at a cost of $" & Format(AttCosts, "0,000"))
        tempTrans = New clsTransaction
        tempTrans.CompanyID = CompanyLoaded
        tempTrans.GameWeek = GameFile.GameWeek
        tempTrans.GameYear = GameFile.GameYear
        tempTrans.SetAction(TransAct)
        TransactionList.Add(tempTrans)
        'deduct the cost of the attraction
        CompanyList.Item(CompanyLoaded).Money = CompanyList.Item(CompanyLoaded).Money - AttCosts
        CompanyList.Item(CompanyLoaded).NewAttractionCost = CompanyList.Item(CompanyLoaded).NewAttractionCost + AttCosts
        'Update Money Top Bar
        frmTopBar.labMoney.Text = "$" & Format(CompanyList.Item(CompanyLoaded).Money, "#,##0")

        MsgBox("Attraction Scheduled! - Please click on the map to place it")

        'Turn off the build attraction menu and set main game to add final
        'attraction to selected location
        Me.fraPanel.Visible = False
        ' The next click on fraPark places the new attraction; SelectedDistChanged then refreshes
        ' the counts and redraws the map.
        IsMapMode = True
        isAttSet = False
        SelectedDistChanged()
    End Sub
    ''' <summary>
    ''' Skipped while ButtonPressed is False, so setting the combos from code does not trigger a
    ''' recalculation.
    ''' </summary>
    Private Sub cmbSize_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSize.SelectedIndexChanged
        If ButtonPressed Then
            AttTurnsUpdate()
        End If
    End Sub
    Private Sub cmbQuality_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbQuality.SelectedIndexChanged
        If ButtonPressed Then
            AttTurnsUpdate()
        End If
    End Sub
    Private Sub cmbTheme_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTheme.SelectedIndexChanged
        If ButtonPressed Then
            AttTurnsUpdate()
        End If
    End Sub
    ''' <summary>
    ''' Handles one of two modes: placing the newest attraction after FinalizeBuildAtt, or moving
    ''' the attraction whose icon was last clicked. The icon's font size grows with the attraction's
    ''' LandUsed in bands from 20 to 100, then is scaled by 10 / sqrt(LandOwned / 43000). Example:
    ''' 8,400 SqFt falls in the 5,000 band, giving 40 + Int(3400 / 5000 * 10) = 46; a district
    ''' owning 4,300,000 gives a factor of 1, so the size stays 46.
    ''' </summary>
    Private Sub fraPark_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles fraPark.MouseClick
        Dim CurAtt As clsAttraction, lblbefore As Short
        Dim labAtt As Label
        'map mode runs if user clicks on the empty map w/o selecting anything (else the label)

        If IsMapMode Then
            'adding att

            CurAtt = AttractionList.Item(AttractionList.Count)
            If CurAtt.LandUsed >= 300000 Then
                'Theming = 100
                lblbefore = 100
            ElseIf CurAtt.LandUsed >= 200000 Then
                'Theming = 90 + ((LandUsed - 200000) / 100000) * 10
                lblbefore = 90 + Int(((CurAtt.LandUsed - 200000) / 100000) * 10)
            ElseIf CurAtt.LandUsed >= 100000 Then
                'Theming = 80 + ((LandUsed - 100000) / 100000) * 10
                lblbefore = 80 + Int(((CurAtt.LandUsed - 100000) / 100000) * 10)
            ElseIf CurAtt.LandUsed >= 50000 Then
                'Theming = 70 + ((LandUsed - 50000) / 50000) * 10
                lblbefore = 70 + Int(((CurAtt.LandUsed - 50000) / 50000) * 10)
            ElseIf CurAtt.LandUsed >= 25000 Then
                'Theming = 60 + ((LandUsed - 25000) / 25000) * 10
                lblbefore = 60 + Int(((CurAtt.LandUsed - 25000) / 25000) * 10)
            ElseIf CurAtt.LandUsed >= 10000 Then
                'Theming = 50 + ((LandUsed - 10000) / 15000) * 10
                lblbefore = 50 + Int(((CurAtt.LandUsed - 10000) / 15000) * 10)
            ElseIf CurAtt.LandUsed >= 5000 Then
                'Theming = 40 + ((LandUsed - 5000) / 5000) * 10
                lblbefore = 40 + Int(((CurAtt.LandUsed - 5000) / 5000) * 10)
            ElseIf CurAtt.LandUsed >= 1000 Then
                'Theming = 30 + ((LandUsed - 1000) / 4000) * 10
                lblbefore = 30 + Int(((CurAtt.LandUsed - 1000) / 4000) * 10)
            Else
                'Theming = 20 + (LandUsed / 1000) * 10
                lblbefore = 20 + Int(((CurAtt.LandUsed) / 1000) * 10)
            End If
            Dim xfer As Double
            xfer = Math.Sqrt(ProjectList.Item(CurAtt.InProject).LandOwned / 43000)
            lblbefore = Int(lblbefore * (10 / xfer))
            labAtt = New Label
            With labAtt
                .Location = New Point(e.X, e.Y)
                .AutoSize = True
                .BackColor = Color.Transparent
                ' The ID is kept in the Name so AttractionClick can read it back with Val.
                .Name = CurAtt.AttractionID
                .Font = New  _
           Font("Webdings", lblbefore, FontStyle.Regular)

                ' Each type gets its own colour and Webdings text.
                If CurAtt.AttractionType = 1 Then
                    'snack stand
                    .ForeColor = Color.FromArgb(255, 204, 204)
                    .Text = "ê"
                ElseIf CurAtt.AttractionType = 2 Then
                    'QSR
                    .ForeColor = Color.FromArgb(255, 102, 102)
                    .Text = "æ"
                ElseIf CurAtt.AttractionType = 3 Then
                    'FSR
                    .ForeColor = Color.FromArgb(255, 0, 0)
                    .Text = "ä"
                ElseIf CurAtt.AttractionType = 4 Then
                    'kiosk
                    .ForeColor = Color.FromArgb(255, 255, 0)
                    .Text = "e"
                ElseIf CurAtt.AttractionType = 5 Then
                    'shopping
                    .ForeColor = Color.FromArgb(255, 102, 0)
                    .Text = "ç"
                ElseIf CurAtt.AttractionType = 6 Then
                    'nightclub
                    .ForeColor = Color.FromArgb(153, 102, 255)
                    .Text = "å"
                ElseIf CurAtt.AttractionType = 7 Then
                    'movietheatre
                    .ForeColor = Color.FromArgb(102, 255, 255)
                    .Text = "¸"
                ElseIf CurAtt.AttractionType = 8 Then
                    'performingtheatre
                    .ForeColor = Color.FromArgb(0, 153, 255)
                    .Text = "®"
                ElseIf CurAtt.AttractionType = 9 Then
                    'golf
                    .ForeColor = Color.FromArgb(0, 204, 0)
                    .Text = "w"
                End If
                ' The click point is saved on the attraction, and LoadAttractions redraws the icon
                ' from these coordinates.
                CurAtt.AttractionX = e.X
                CurAtt.AttractionY = e.Y
                .Visible = True

                'builds are instantly added to the main map within a user's empire

                Me.fraPark.Controls.Add(labAtt)
                ' LoadAttractions clears and rebuilds every icon just below, so this label is
                ' replaced by one drawn from the saved coordinates.
                AddHandler labAtt.Click, AddressOf AttractionClick
            End With


            IsMapMode = False

            LoadAttractions(Me.cmbDistricts.SelectedValue)

            CurAtt = Nothing
        ElseIf isAttSet Then
            ' Moves the attraction chosen in AttractionClick to the click point; setting attID to
            ' Nothing makes it 0.
            AttractionList.Item(attID).AttractionX = e.X
            AttractionList.Item(attID).AttractionY = e.Y
            isAttSet = False
            attID = Nothing
            LoadAttractions(Me.cmbDistricts.SelectedValue)
        End If

    End Sub
    ''' <summary>
    ''' Clears fraPark, loads the district's background, and draws one icon label for each
    ''' attraction slot until the first empty one. fraPark stays hidden while it is rebuilt, and
    ''' isAttSet is cleared so no move is pending afterwards.
    ''' </summary>
    Friend Sub LoadAttractions(distID As Short)
        'assumes fra Park has the district background
        'Displays icons for buildings on the map
        'same as district loading, except has no click event
        isAttSet = False
        Me.fraPark.Visible = False
        ' Dispose also removes the control from fraPark.Controls, so the count drops each pass and
        ' index 0 is always the next control.
        Do While Me.fraPark.Controls.Count > 0
            Me.fraPark.Controls(0).Dispose()
        Loop
        Dim lblbefore As Short, labAtt As Label
        Dim CurDist As clsProject
        Dim CurAtt As clsAttraction, z As Short
        Dim xfer As Double

        'show that it has been built (area of land equal to the district)
        CurDist = ProjectList.Item(distID)

        ' Image.FromFile keeps its file open until the image is disposed, so the old background is
        ' released before a new one is loaded.
        If Me.fraPark.BackgroundImage IsNot Nothing Then
            Me.fraPark.BackgroundImage.Dispose()
        End If

        ' Only the file name is stored on the project, so the path is rebuilt from the
        ' application's maps folder; if the file is missing, the map has no background.
        If fileExists(My.Application.Info.DirectoryPath & "\graphics\maps\" & CurDist.GetProjectBG) Then
            Me.fraPark.BackgroundImage = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\maps\" & CurDist.GetProjectBG).Replace("\", "/"))
        Else
            Me.fraPark.BackgroundImage = Nothing
        End If
        Me.fraPark.BackgroundImageLayout = ImageLayout.Stretch


        ' Setting z to 1000 at the first empty slot ends the loop, so any attraction after a gap
        ' is not drawn, even though SelectedDistChanged counts it.
        For z = 1 To 1000
            'any map is 500 x 750 so 375,000 (yeah!)
            If CurDist.GetAttractionID(z) > 0 Then

                CurAtt = AttractionList.Item(CurDist.GetAttractionID(z))
                If CurAtt.LandUsed >= 300000 Then
                    'Theming = 100
                    lblbefore = 100
                ElseIf CurAtt.LandUsed >= 200000 Then
                    'Theming = 90 + ((LandUsed - 200000) / 100000) * 10
                    lblbefore = 90 + Int(((CurAtt.LandUsed - 200000) / 100000) * 10)
                ElseIf CurAtt.LandUsed >= 100000 Then
                    'Theming = 80 + ((LandUsed - 100000) / 100000) * 10
                    lblbefore = 80 + Int(((CurAtt.LandUsed - 100000) / 100000) * 10)
                ElseIf CurAtt.LandUsed >= 50000 Then
                    'Theming = 70 + ((LandUsed - 50000) / 50000) * 10
                    lblbefore = 70 + Int(((CurAtt.LandUsed - 50000) / 50000) * 10)
                ElseIf CurAtt.LandUsed >= 25000 Then
                    'Theming = 60 + ((LandUsed - 25000) / 25000) * 10
                    lblbefore = 60 + Int(((CurAtt.LandUsed - 25000) / 25000) * 10)
                ElseIf CurAtt.LandUsed >= 10000 Then
                    'Theming = 50 + ((LandUsed - 10000) / 15000) * 10
                    lblbefore = 50 + Int(((CurAtt.LandUsed - 10000) / 15000) * 10)
                ElseIf CurAtt.LandUsed >= 5000 Then
                    'Theming = 40 + ((LandUsed - 5000) / 5000) * 10
                    lblbefore = 40 + Int(((CurAtt.LandUsed - 5000) / 5000) * 10)
                ElseIf CurAtt.LandUsed >= 1000 Then
                    'Theming = 30 + ((LandUsed - 1000) / 4000) * 10
                    lblbefore = 30 + Int(((CurAtt.LandUsed - 1000) / 4000) * 10)
                Else
                    'Theming = 20 + (LandUsed / 1000) * 10
                    lblbefore = 20 + Int(((CurAtt.LandUsed) / 1000) * 10)
                End If

                'need to bring things together to concourse (so park is nice city hotspot)
                xfer = Math.Sqrt(ProjectList.Item(CurAtt.InProject).LandOwned / 43000)
                ' Larger districts get smaller icons: LandOwned of 172,000 gives xfer 2, so the
                ' size is multiplied by 5.
                lblbefore = Int(lblbefore * (10 / xfer))

                labAtt = New Label
                With labAtt
                    .Location = New Point(CurAtt.AttractionX, CurAtt.AttractionY)
                    .AutoSize = True
                    .BackColor = Color.Transparent
                    .Name = CurAtt.AttractionID
                    .Font = New  _
               Font("Webdings", lblbefore, FontStyle.Regular)

                    If CurAtt.AttractionType = 1 Then
                        'snack stand
                        .ForeColor = Color.FromArgb(255, 204, 204)
                        .Text = "ê"
                    ElseIf CurAtt.AttractionType = 2 Then
                        'QSR
                        .ForeColor = Color.FromArgb(255, 102, 102)
                        .Text = "æ"
                    ElseIf CurAtt.AttractionType = 3 Then
                        'FSR
                        .ForeColor = Color.FromArgb(255, 0, 0)
                        .Text = "ä"
                    ElseIf CurAtt.AttractionType = 4 Then
                        'kiosk
                        .ForeColor = Color.FromArgb(255, 255, 0)
                        .Text = "e"
                    ElseIf CurAtt.AttractionType = 5 Then
                        'shopping
                        .ForeColor = Color.FromArgb(255, 102, 0)
                        .Text = "ç"
                    ElseIf CurAtt.AttractionType = 6 Then
                        'nightclub
                        .ForeColor = Color.FromArgb(153, 102, 255)
                        .Text = "å"
                    ElseIf CurAtt.AttractionType = 7 Then
                        'movietheatre
                        .ForeColor = Color.FromArgb(102, 255, 255)
                        .Text = "¸"
                    ElseIf CurAtt.AttractionType = 8 Then
                        'performingtheatre
                        .ForeColor = Color.FromArgb(0, 153, 255)
                        .Text = "®"
                    ElseIf CurAtt.AttractionType = 9 Then
                        'golf
                        .ForeColor = Color.FromArgb(0, 204, 0)
                        .Text = "w"
                    End If
                    .Visible = True

                    'builds are instantly added to the main map within a user's empire

                    Me.fraPark.Controls.Add(labAtt)
                    ' Clicking an icon starts a move through AttractionClick.
                    AddHandler labAtt.Click, AddressOf AttractionClick
                End With
                CurAtt = Nothing

            Else
                'we leave the loop if attraction book is empty
                'no more found attractions exit loop
                z = 1000
            End If
        Next
        CurDist = Nothing

        Me.fraPark.Visible = True
    End Sub
    ''' <summary>
    ''' Lets the user choose a .jpg or .gif map from the maps folder as the selected district's
    ''' background, then redraws the map.
    ''' </summary>
    Private Sub butSelectMap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butSelectMap.Click
        '2. pops up file select for background of park
        'show the dialog
        Dim OpenFile As System.Windows.Forms.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Dim DialogValue As Integer
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        OpenFile.InitialDirectory = My.Application.Info.DirectoryPath & "\graphics\maps"
        OpenFile.Title = "Available Maps"
        OpenFile.Filter = "Park Wars Map Files|*.jpg;*.gif"
        DialogValue = OpenFile.ShowDialog()

        'test the result
        If DialogValue <> System.Windows.Forms.DialogResult.Cancel And cmbDistricts.SelectedValue > 0 Then
            Dim filePath As String = OpenFile.FileName
            ' Only the file name is saved, so LoadAttractions finds the file only if it is in the
            ' maps folder.
            ProjectList.Item(cmbDistricts.SelectedValue).SetProjectBG(OpenFile.SafeFileName)
            'display
            LoadAttractions(cmbDistricts.SelectedValue)
        End If
    End Sub
    ''' <summary>
    ''' The first icon click marks it gray and remembers its attraction ID; further clicks are
    ''' ignored until a map click moves it or LoadAttractions clears isAttSet.
    ''' </summary>
    Private Sub AttractionClick(sender As Object, e As System.EventArgs)
        '1. change color to indicate that attraction is moving
        Dim curatt As Label
        curatt = sender

        If Not isAttSet Then
            isAttSet = True
            attID = Val(curatt.Name)
            curatt.BackColor = Color.Gray
        End If
    End Sub

End Class
