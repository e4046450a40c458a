' Lets the loaded company plan, pay for and place new attractions in one of its parks (its
' projects of type 2), and edit that park's zone names and map background. SetupForm must run
' first: it builds the checkbox and label arrays and fills the park combo. Selecting a park runs
' RefreshParkInfo, which counts existing attractions, loads zones and redraws the map. Choosing a
' category checkbox, an attraction and the size, quality and theme combos recomputes the Selected*
' fields in RefreshAttractionValues; butConfirm_Click checks money and land, and FinalizeBuildAtt
' records the attraction, transaction and costs. The next map click places the new attraction, and
' a click on a drawn attraction followed by a map click moves it, with RedrawAttractions
' rebuilding every map label from stored coordinates.
Option Explicit On

Public Class frmBuildWaterParkAdd
    'MODULE-LEVEL VARIABLES
    Dim Changing As Boolean
    ''' <summary>
    ''' These Selected* fields hold the figures RefreshAttractionValues last computed from the
    ''' current choices; butConfirm_Click tests SelectedCost and SelectedSize, and FinalizeBuildAtt
    ''' copies all of them into the new attraction.
    ''' </summary>
    Dim SelectedQual As Double
    Dim SelectedThemeability As Double
    Dim SelectedType As Short
    Dim SelectedQualLevel As Short
    Dim SelectedThrillLevel As Short
    Dim SelectedCapacity As Integer
    Dim SelectedCost As Long
    Dim SelectedSize As Long
    Dim SelectedTime As Short
    Dim SelectedDescription As String
    ''' <summary>
    ''' Category picked with the checkboxes: 1 thrill rides, 2 tame rides, 3 restaurants, 4 shops, 0
    ''' before any pick. It differs from SelectedType, which holds the stored attraction type (1 to
    ''' 5, 17 or 18).
    ''' </summary>
    Dim AttractionType As Short
    ''' <summary>
    ''' Maps cmbAttraction index + 1 to a RideID for the two ride categories. Slot 0 is never
    ''' written and stays 0, so a SelectedIndex of -1 reads 0, which butConfirm_Click treats as no
    ''' ride chosen.
    ''' </summary>
    Dim RideTempArray(1000) As Short
    ''' <summary>
    ''' True from a successful FinalizeBuildAtt until the next click on fraPark, which places the
    ''' attraction just added.
    ''' </summary>
    Dim MapSelected As Boolean
    ''' <summary>
    ''' True when the company owns at least one type-2 project; it decides whether butConfirm is
    ''' shown.
    ''' </summary>
    Dim CheckParks As Boolean
    ''' <summary>
    ''' Set by Attraction_Click on a map label. The next map click moves the attraction whose ID is
    ''' in MovingAttractionID, and RedrawAttractions always clears the flag.
    ''' </summary>
    Dim MovingAttraction As Boolean
    Dim MovingAttractionID As Short

    ''' <summary>
    ''' Category count labels, indexed 1 to 4 in the same order as the atts checkboxes.
    ''' </summary>
    Private Attractions As Label()

    Private atts As CheckBox()

    ''' <summary>
    ''' testData backs cmbParks and zoneData backs both zone combos. Both lists are refilled in
    ''' place, so each combo's DataSource is cleared before its items are cleared.
    ''' </summary>
    Dim testData As New ArrayList
    Dim zoneData As New ArrayList

    '==========================================================================
    ' Initialisation type stuff.

    Private Sub frmBuildWaterParkAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is made 50 pixels smaller than frmBackground each way and centred on it. For
        ' example, a background 1024 wide gives a form 974 wide whose Left is the background's
        ' Left + 25.
        Me.MdiParent = frmBackground
        Me.Visible = False
        Me.Width = frmBackground.Width - 50
        Me.Height = frmBackground.Height - 50
        Me.Left = CInt(frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2))
        Me.Top = CInt(frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2))

        fraSideBack.Height = Me.Height - 8
        fraSideBack.Width = Me.Width - 8
        ' fraPark fills the area to the right of a 335-pixel strip, the same offset used for
        ' fraPanel.Left below.
        fraPark.Height = fraSideBack.Height - 59
        fraPark.Width = fraSideBack.Width - 335

        Me.Visible = True

        fraPanel.Left = 335
        fraPanel.Top = 381

        MapSelected = False

    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        ' Closing discards nothing that was confirmed, because FinalizeBuildAtt writes the
        ' attraction, money and transaction at once.
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        Me.Close()
    End Sub

    ''' <summary>
    ''' Must be called before the user works with the form. Every other handler indexes atts and
    ''' Attractions from 1 to 4, and cmbParks must be bound before any park lookup.
    ''' </summary>
    Public Sub SetupForm()

        ' Parallel 1-based arrays, with index 0 unused. Slot u holds the name and ID of the u-th
        ' owned park found.
        Dim parkNames() As String = New String(1000) {}
        Dim parkIDs() As Short = New Short(1000) {}

        Dim sortValue As Short
        Dim sortDescription As String

        Dim i As Short

        ' The arrays containing the label and checkbox controls.
        Attractions = CType(getControlArrayPanel(Me, fraSideBack, "labBuildType", ""), Label())
        ' The checkboxes come from a runtime array, so their handler is attached here rather than
        ' with Handles.
        atts = CType(getControlArrayPanel(Me, fraSideBack, "chkAttraction", ""), CheckBox())

        For i = 1 To 4
            AddHandler atts(i).CheckStateChanged, AddressOf Me.AttractionCheckBoxes_Click
        Next

        'fill up the parks array
        '===========================================
        'sort the data, ascending by description
        testData.Clear()


        ' WinForms refuses changes to Items while DataSource is set, so the binding is removed
        ' before Items.Clear.
        Me.cmbParks.DataSource = Nothing
        Me.cmbParks.Items.Clear()

        'how many parks does this company own?
        Dim u As Short = 0
        ' Keeps only projects owned by CompanyLoaded with ProjectType 2. Names and IDs are stored
        ' at the same index u so they stay paired.
        For i = 1 To ProjectList.Count
            ' ONLY if a water park
            If ProjectList.Item(i).ProjectOwner = CompanyLoaded And ProjectList.Item(i).ProjectType = 2 Then
                u = CShort(u + 1)
                parkNames(u) = ProjectList.Item(i).GetProjectName
                parkIDs(u) = CShort(ProjectList.Item(i).ProjectID)
            End If
        Next i

        ' Bubble sort with u passes over the adjacent pairs 1 to u-1, swapping IDs together with
        ' names. For example, ("Surf Bay", 7), ("Aqua Land", 3) becomes ("Aqua Land", 3), ("Surf
        ' Bay", 7). Order follows VB's > string comparison.
        Dim j As Short
        For i = 1 To u
            For j = 1 To u - 1
                If parkNames(j) > parkNames(j + 1) Then
                    sortDescription = parkNames(j)
                    parkNames(j) = parkNames(j + 1)
                    parkNames(j + 1) = sortDescription

                    sortValue = parkIDs(j)
                    parkIDs(j) = parkIDs(j + 1)
                    parkIDs(j + 1) = sortValue
                End If
            Next j
        Next i

        For i = 1 To u
            testData.Add(New ValueDescriptionPair(parkIDs(i), parkNames(i)))
        Next i

        ' there are no saved items, add a prompting item.
        If u = 0 Then
            testData.Add(New ValueDescriptionPair(0, "<no water parks>"))
            CheckParks = False
        Else
            CheckParks = True
        End If

        ' now set the combo box to use the data source.
        With cmbParks
            ' SelectedValue therefore returns the project ID, which the rest of the form uses as
            ' the key into ProjectList.
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = testData
        End With
        '====================================

        Me.cmbSize.Items.Clear()
        Me.cmbSize.Items.Add("Very Small")
        Me.cmbSize.Items.Add("Small")
        Me.cmbSize.Items.Add("Average")
        Me.cmbSize.Items.Add("Large")
        Me.cmbSize.Items.Add("Very Large")

        Me.cmbTheme.Items.Clear()
        Me.cmbTheme.Items.Add("1 star")
        Me.cmbTheme.Items.Add("2 star")
        Me.cmbTheme.Items.Add("3 star")
        Me.cmbTheme.Items.Add("4 star")
        Me.cmbTheme.Items.Add("5 star")

        Me.cmbQuality.Items.Clear()
        Me.cmbQuality.Items.Add("1 star")
        Me.cmbQuality.Items.Add("2 star")
        Me.cmbQuality.Items.Add("3 star")
        Me.cmbQuality.Items.Add("4 star")
        Me.cmbQuality.Items.Add("5 star")

        Me.labCosts.Text = ""
        Me.labAttTurns.Text = ""
        Me.labPropertyNeeded.Text = ""

        ' With only the placeholder park there is nothing to build in, so confirming is hidden.
        If CheckParks = True Then
            Me.butConfirm.Visible = True
        Else
            Me.butConfirm.Visible = False
        End If

        ResetAttractionOptions()
    End Sub

    '=========================================================================================
    ' Park stuff.

    Private Sub cmbParks_SelectedIndexChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbParks.SelectedIndexChanged
        RefreshParkInfo()
    End Sub

    ''' <summary>
    ''' Recounts the selected park's attractions by category, shows its free land and the owner's
    ''' money, reloads zones and redraws the map. For the placeholder value 0 it only sets Changing
    ''' to True.
    ''' </summary>
    Private Sub RefreshParkInfo()
        Dim tempBuildArray(18) As Short
        Dim tempAllowed(4) As Short
        Dim i As Short

        ' Changing stays True when there is no real park. Otherwise it is False while the park is
        ' loaded and set back to True at the end.
        Changing = True

        If Me.cmbParks.SelectedValue > 0 Then
            Dim tempPark As clsProject
            tempPark = ProjectList.Item(Me.cmbParks.SelectedValue)

            Changing = False

            'zero out the build type array
            For i = 1 To 18
                tempBuildArray(i) = 0
            Next i

            ' Scans all 1000 slots and skips empty ones. RedrawAttractions, by contrast, stops at
            ' the first empty slot.
            For i = 1 To 1000
                'If the attraction exists, see what it is and increment by 1 in the tempbuildarray
                If tempPark.GetAttractionID(i) > 0 Then
                    Dim tempAttraction As clsAttraction
                    tempAttraction = AttractionList.Item(tempPark.GetAttractionID(i))
                    ' Types 17 and 18 are the ride categories (SelectedType = 16 + 1 or 2), 1 to 3
                    ' the restaurant kinds and 4 to 5 the shop kinds. The lines below fold these
                    ' counts into the four category totals.
                    tempBuildArray(tempAttraction.AttractionType) = CShort(tempBuildArray(tempAttraction.AttractionType) + 1)
                    tempAttraction = Nothing
                End If
            Next i

            'assign the number of building type existing to the tempAllowed Array.

            'thrill rides
            tempAllowed(1) = tempBuildArray(17)

            'tame rides
            tempAllowed(2) = tempBuildArray(18)

            'cafes and restraunts
            tempAllowed(3) = CShort(tempBuildArray(1) + tempBuildArray(2) + tempBuildArray(3))

            'shops and stores
            tempAllowed(4) = CShort(tempBuildArray(4) + tempBuildArray(5))

            ' The pattern "0,000" pads small numbers (500 would print as 0,500), so it is used
            ' only from 1000 up. For example, 43560 shows as "43,560 SqFt".
            If tempPark.LandAvail >= 1000 Then
                Me.labDevAcres.Text = Format(tempPark.LandAvail, "0,000") & " SqFt"
            Else
                Me.labDevAcres.Text = CStr(tempPark.LandAvail) & " SqFt"
            End If

            ' The park was filtered to CompanyLoaded, so its owner is the loaded company.
            If CompanyList.Item(tempPark.ProjectOwner).Money >= 1000 Then
                Me.labBudget.Text = "$" & Format(CompanyList.Item(tempPark.ProjectOwner).Money, "#,##0")
            Else
                Me.labBudget.Text = "$" & CStr(CompanyList.Item(tempPark.ProjectOwner).Money)
            End If

            For i = 1 To 4
                Attractions(i).Text = CStr(tempAllowed(i))
            Next i

            Me.labCosts.Text = "N/A"
            ' Zones are reloaded before the redraw so the zone combos match the new park.
            LoadZoneData()

            RedrawAttractions(CShort(Me.cmbParks.SelectedValue))

            Changing = True
            tempPark = Nothing
        End If
    End Sub

    '=========================================================================================
    ' Zone Name Stuff.

    Private Sub LoadZoneData()
        ' Zone names live in slots 1 to 50 of the project; index 0 of both arrays is unused.
        Dim zoneNames() As String = New String(50) {}
        Dim zoneNumbers() As Short = New Short(50) {}

        Dim sortValue As Short
        Dim sortDescription As String
        Dim i As Integer

        ' Returns the zone controls to browse state. Edit stays disabled until a real zone is
        ' selected.
        butNewZone.Enabled = True
        butEditZone.Text = "Edit Zone"
        butEditZone.Enabled = False
        txtZoneName.Enabled = False

        zoneData.Clear()
        cmbZones.DataSource = Nothing
        cmbAttZone.DataSource = Nothing

        Me.cmbZones.Items.Clear()
        Me.cmbAttZone.Items.Clear()

        'how many zone names are already used?
        Dim u As Short = 0
        ' Collects names until the first empty slot. Setting i to 50 makes Next step past the
        ' bound, so names must run from slot 1 without gaps, which the Add Zone branch keeps by
        ' filling the first empty slot.
        For i = 1 To 50
            If ProjectList.Item(Me.cmbParks.SelectedValue).GetZoneName(CShort(i)) <> "" Then
                u = CShort(u + 1)
                zoneNames(u) = ProjectList.Item(Me.cmbParks.SelectedValue).GetZoneName(CShort(i))
                zoneNumbers(u) = CShort(i)
            Else
                i = 50
            End If
        Next i

        Dim j As Integer
        ' Same paired bubble sort as in SetupForm, applied to zone names and numbers.
        For i = 1 To u
            For j = 1 To u - 1
                If zoneNames(j) > zoneNames(j + 1) Then
                    sortDescription = zoneNames(j)
                    zoneNames(j) = zoneNames(j + 1)
                    zoneNames(j + 1) = sortDescription

                    sortValue = zoneNumbers(j)
                    zoneNumbers(j) = zoneNumbers(j + 1)
                    zoneNumbers(j + 1) = sortValue
                End If
            Next j
        Next i

        For i = 1 To u
            zoneData.Add(New ValueDescriptionPair(zoneNumbers(i), zoneNames(i)))
        Next i

        ' there are no saved items, add a prompting item.
        If u = 0 Then
            ' Value 0 is the placeholder, which cmbZones_SelectedIndexChanged treats as nothing to
            ' edit.
            zoneData.Add(New ValueDescriptionPair(0, "<no zones>"))
        End If

        ' now set the combo boxes to use the data source.
        With cmbZones
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = zoneData
        End With
        With cmbAttZone
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = zoneData
        End With
        '====================================
    End Sub

    Private Sub cmbZones_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbZones.SelectedIndexChanged
        ' The placeholder has no stored name, so editing is disabled.
        If Me.cmbZones.SelectedValue = 0 Then
            butEditZone.Enabled = False
            txtZoneName.Enabled = False
            txtZoneName.Text = ""
        Else
            butEditZone.Enabled = True
            txtZoneName.Enabled = False
            ' The name shown is read back from the project by zone number rather than taken from
            ' the combo text.
            txtZoneName.Text = ProjectList.Item(Me.cmbParks.SelectedValue).GetZoneName(CShort(Me.cmbZones.SelectedValue))
        End If
    End Sub

    ''' <summary>
    ''' Only switches the controls into add mode. Nothing is stored until butEditZone is clicked
    ''' while its text reads "Add Zone".
    ''' </summary>
    Private Sub butNewZone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNewZone.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        txtZoneName.Text = "New Zone"
        txtZoneName.Enabled = True
        butEditZone.Text = "Add Zone"
        butEditZone.Enabled = True
    End Sub

    ''' <summary>
    ''' The button's text is its state: "Edit Zone" unlocks the name box, "Save Zone" renames the
    ''' selected zone, and "Add Zone" stores a new zone. LoadZoneData then returns the text to "Edit
    ''' Zone".
    ''' </summary>
    Private Sub butEditZone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butEditZone.Click
        Dim i As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        If butEditZone.Text = "Edit Zone" Then
            butEditZone.Text = "Save Zone"
            txtZoneName.Enabled = True
        ElseIf butEditZone.Text = "Save Zone" Then
            ProjectList.Item(Me.cmbParks.SelectedValue).SetZoneName(txtZoneName.Text, CShort(Me.cmbZones.SelectedValue))
            LoadZoneData()
        ElseIf butEditZone.Text = "Add Zone" Then
            ' Writes to the first empty slot and ends the loop by setting i to 50. When all 50
            ' slots are used the name is not stored, and LoadZoneData still resets the controls.
            For i = 1 To 50
                If ProjectList.Item(Me.cmbParks.SelectedValue).GetZoneName(i) = "" Then
                    ProjectList.Item(Me.cmbParks.SelectedValue).SetZoneName(txtZoneName.Text, i)
                    i = 50
                End If
            Next i
            LoadZoneData()
        End If
    End Sub

    '=========================================================================================
    ' Functional stuff.

    Private Sub ResetAttractionOptions()
        ' Re-enables the attraction inputs and clears the shown figures and the last computed
        ' cost.
        txtAttractionName.Enabled = True
        cmbSize.Enabled = True
        cmbAttZone.Enabled = True
        cmbTheme.Enabled = True

        Dim i As Short

        For i = 1 To 4
            atts(i).Enabled = True
        Next i

        Me.txtAttractionName.Text = "New Attraction"
        Me.labAttTurns.Text = "N/A"
        Me.labPropertyNeeded.Text = "N/A"
        Me.labCosts.Text = "N/A"
        SelectedCost = 0
    End Sub

    ''' <summary>
    ''' Makes the four category checkboxes act as one exclusive choice and then loads that category.
    ''' </summary>
    Private Sub AttractionCheckBoxes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Short
        Dim theCheck As Short

        'find the check box you clicked on from the array of check boxes, return index
        For i = 1 To 4
            ' Matches the clicked box by its Name through a late-bound call on sender.
            If atts(i).Name = sender.name Then
                theCheck = i
            End If
        Next i

        ' The CheckState assignments below raise CheckStateChanged again and re-enter this handler
        ' with Changing False, where they do nothing. Clicking an already checked box leaves it
        ' checked, since the clicked box is always set to Checked.
        If Me.Changing = True Then
            Me.Changing = False
            'if you click on a check box that is IN the array of room check boxes
            For i = 1 To 4
                If i = theCheck Then
                    'if you are on the one that you just clicked, perform action true
                    atts(i).CheckState = CheckState.Checked
                Else
                    'if you are clicking on any other check box in array, set to false
                    atts(i).CheckState = CheckState.Unchecked
                End If
            Next i
            Me.Changing = True

            SelectBuildType(theCheck)
        End If
    End Sub

    ''' <summary>
    ''' Sets AttractionType and fills cmbAttraction for the category: rides from RideList,
    ''' restaurants and shops from fixed lists. It then shows or hides the controls that category
    ''' uses.
    ''' </summary>
    Private Sub SelectBuildType(ByVal aValue As Short)
        Dim i As Short

        AttractionType = aValue
        Me.imgThrill.Width = 0
        Me.labCapacity.Text = ""

        If aValue = 1 Then   ' Thrill Rides

            Me.cmbAttraction.Items.Clear()

            'zero out the holding array
            For i = 1 To 1000
                RideTempArray(i) = 0
            Next i

            Dim j As Short = 0
            ' j counts matches, so RideTempArray(j) holds the ride shown as combo item j - 1.
            ' Category 17 feeds thrill rides and 18 tame rides.
            For i = 1 To RideList.Count
                If RideList.Item(i).RideCat = 17 Then
                    j = CShort(j + 1)
                    RideTempArray(j) = RideList.Item(i).RideID
                    Me.cmbAttraction.Items.Add(RideList.Item(i).GetRideName)
                End If
            Next i

            ' Rides hide the type and quality combos, because their quality comes from the
            ' company's research level for the ride.
            Me.cmbType.Items.Clear()
            Me.cmbType.Visible = False
            Me.cmbQuality.Visible = False
            Me.chkCharacters.Visible = False
            Me.chkShow.Visible = False
            Me.imgThrill.Visible = True
            Me.fraPanel.BackgroundImage = Me.fraThrill.BackgroundImage
            Me.fraPanel.Visible = True

        ElseIf aValue = 2 Then   ' Tame Rides

            Me.cmbAttraction.Items.Clear()

            'zero out the holding array
            For i = 1 To 1000
                RideTempArray(i) = 0
            Next i

            Dim j As Short = 0
            For i = 1 To RideList.Count
                If RideList.Item(i).RideCat = 18 Then
                    j = CShort(j + 1)
                    RideTempArray(j) = RideList.Item(i).RideID
                    Me.cmbAttraction.Items.Add(RideList.Item(i).GetRideName)
                End If
            Next i

            Me.cmbType.Items.Clear()
            Me.cmbType.Visible = False
            Me.cmbQuality.Visible = False
            Me.chkCharacters.Visible = False
            Me.chkShow.Visible = False
            Me.imgThrill.Visible = True
            Me.fraPanel.BackgroundImage = Me.fraTame.BackgroundImage
            Me.fraPanel.Visible = True

        ElseIf aValue = 3 Then   ' Restraunts

            Me.cmbAttraction.Items.Clear()
            Me.cmbAttraction.Items.Add("Snack Kiosk")
            Me.cmbAttraction.Items.Add("Quick Service Rest.")
            Me.cmbAttraction.Items.Add("Full Service Rest.")
            ' Setting the index raises cmbAttraction_SelectedIndexChanged, which fills cmbType and
            ' recomputes the figures.
            Me.cmbAttraction.SelectedIndex = 0

            Me.cmbQuality.Visible = True
            Me.chkCharacters.Visible = False
            Me.chkShow.Visible = False
            Me.imgThrill.Visible = False
            Me.fraPanel.BackgroundImage = Me.fraRest.BackgroundImage
            Me.fraPanel.Visible = True

        ElseIf aValue = 4 Then   ' Shops

            Me.cmbAttraction.Items.Clear()
            Me.cmbAttraction.Items.Add("Souvenir Kiosk")
            Me.cmbAttraction.Items.Add("Store")
            Me.cmbAttraction.SelectedIndex = 0

            Me.cmbQuality.Visible = True
            Me.chkCharacters.Visible = False
            Me.chkShow.Visible = False
            ' Shops never offer characters or shows, so both boxes are cleared and the new
            ' attraction stores False for them.
            Me.chkCharacters.CheckState = CheckState.Unchecked
            Me.chkShow.CheckState = CheckState.Unchecked
            Me.imgThrill.Visible = False
            Me.fraPanel.BackgroundImage = Me.fraShops.BackgroundImage
            Me.fraPanel.Visible = True
        End If
    End Sub

    Private Sub cmbAttraction_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAttraction.SelectedIndexChanged
        Dim tempRide As clsRide
        Dim i As Short
        Dim tempString As String

        ' Categories 1 and 2 use the ride research level; 3 and 4 fill cmbType with the kinds
        ' valid for the chosen item.
        If AttractionType <= 2 Then

            ' The star bar is 69 pixels at level 5 and scales down linearly. For example, level 3
            ' gives Int(3 / 5 * 69) = 41 pixels.
            tempRide = RideList.Item(RideTempArray(Me.cmbAttraction.SelectedIndex + 1))
            Me.picStars.Width = CInt(Int(CompanyList.Item(CompanyLoaded).GetRideRnDLevel(tempRide.RideID) / 5 * 69))
            tempRide = Nothing

        ElseIf AttractionType = 3 Then

            ' A snack kiosk has only "N/A" as its type. FinalizeBuildAtt sees a single item and
            ' stores theme 0.
            If Me.cmbAttraction.SelectedIndex = 0 Then

                Me.cmbType.Items.Clear()
                Me.cmbType.Items.Add("N/A")
                Me.chkCharacters.Visible = False
                Me.chkShow.Visible = False
                Me.chkCharacters.CheckState = CheckState.Unchecked
                Me.chkShow.CheckState = CheckState.Unchecked

            ElseIf Me.cmbAttraction.SelectedIndex = 1 Then

                Me.cmbType.Items.Clear()
                For i = 1 To 30
                    tempString = GetFoodType(i)
                    Me.cmbType.Items.Add(tempString)
                Next i
                Me.chkCharacters.Visible = False
                Me.chkShow.Visible = False
                Me.chkCharacters.CheckState = CheckState.Unchecked
                Me.chkShow.CheckState = CheckState.Unchecked

            ElseIf Me.cmbAttraction.SelectedIndex = 2 Then

                Me.cmbType.Items.Clear()
                For i = 1 To 30
                    tempString = GetFoodType(i)
                    Me.cmbType.Items.Add(tempString)
                Next i
                ' Only full-service restaurants expose the characters and show options; the other
                ' kinds hide and clear them.
                Me.chkCharacters.Visible = True
                Me.chkShow.Visible = True

            End If

            Me.cmbType.Visible = True
        ElseIf AttractionType = 4 Then

            If Me.cmbAttraction.SelectedIndex = 0 Then

                Me.cmbType.Items.Clear()
                Me.cmbType.Items.Add("N/A")

            ElseIf Me.cmbAttraction.SelectedIndex = 1 Then

                Me.cmbType.Items.Clear()
                ' Stores choose among 7 kinds from GetStoreType, while a souvenir kiosk has only
                ' "N/A".
                For i = 1 To 7
                    tempString = CStr(GetStoreType(i))
                    Me.cmbType.Items.Add(tempString)
                Next i

            End If

            Me.cmbType.Visible = True

        End If

        RefreshAttractionValues()
    End Sub

    ''' <summary>
    ''' Recomputes the Selected* fields from the category, item and combos, then shows capacity,
    ''' build time, cost and land. It runs on each item, size, quality or theme change.
    ''' </summary>
    Private Sub RefreshAttractionValues()
        ' Exits before any ride lookup when a ride category has no ride selected.
        If AttractionType <= 2 And Me.cmbAttraction.SelectedIndex < 0 Then Exit Sub
        ' Theme index 0 to 4 gives themeability 1 to 5. An unselected theme (-1) gives 0.
        SelectedThemeability = Me.cmbTheme.SelectedIndex * 1 + 1
        ' Quality index 0 to 4 gives multipliers 1, 1.5, 2, 2.5 and 3. An unselected quality gives
        ' 0.5. For rides this value is replaced below.
        SelectedQual = (Me.cmbQuality.SelectedIndex * 0.5) + 1

        If AttractionType <= 2 Then ' For rides only

            ' Yields 17 or 18, the same type numbers RefreshParkInfo counts as rides.
            SelectedType = CShort(16 + AttractionType)

            Dim tempRide As clsRide
            tempRide = RideList.Item(RideTempArray(Me.cmbAttraction.SelectedIndex + 1))

            ' Research level n gives quality 1 + 0.1 × (n - 1). For example, level 3 gives 1.2.
            SelectedQual = CType((CompanyList.Item(CompanyLoaded).GetRideRnDLevel(tempRide.RideID) - 1) * 0.1 + 1, Double)

            SelectedQualLevel = CompanyList.Item(CompanyLoaded).GetRideRnDLevel(tempRide.RideID)
            SelectedThrillLevel = tempRide.ThrillLevel
            SelectedDescription = tempRide.GetDescription
            SelectedCapacity = tempRide.Capacity
            ' The theme enlarges the footprint by 25% per step. For example, theme index 2 turns a
            ' LandSize of 20000 into 30000.
            SelectedSize = CType(Int(tempRide.LandSize * (Me.cmbTheme.SelectedIndex * 0.25 + 1)), Long)
            ' Example: ride cost 100000, quality 1.2 and themeability 3 give Int(360000) = 360000.
            SelectedCost = CType(Int(tempRide.Cost * SelectedQual * SelectedThemeability), Long)

            ' The theme factor enters both SelectedSize and this multiplier. Example: size 30000
            ' at factor 1.5 gives Int(7.5) + 2 = 9 weeks. Above 1,000,000 square feet the divisor
            ' is 80000 and no 2 weeks are added.
            If SelectedSize <= 1000000 Then
                SelectedTime = CType((Int(SelectedSize / 6000 * (Me.cmbTheme.SelectedIndex * 0.25 + 1))) + 2, Short)
            Else
                SelectedTime = CType((Int(SelectedSize / 80000 * (Me.cmbTheme.SelectedIndex * 0.25 + 1))), Short)
            End If

            ' The thrill bar's width in pixels is the ride's thrill level.
            Me.imgThrill.Width = SelectedThrillLevel

            tempRide = Nothing

        ElseIf AttractionType = 3 Then  ' For Restraunts only

            SelectedQualLevel = CShort(Me.cmbQuality.SelectedIndex + 1)
            SelectedThrillLevel = 0
            SelectedDescription = ""

            If Me.cmbAttraction.SelectedIndex = 0 Then   'Snack Restraunts

                SelectedType = 1

                ' Example: size "Average" (index 2) at 1-star quality and theme gives 108 square
                ' feet, a cost of 2000, 2 weeks and capacity 1500.
                SelectedSize = CType(Int(36 * (Me.cmbSize.SelectedIndex + 1)), Long)
                SelectedCost = CType(2000 * SelectedQual * SelectedThemeability, Long)
                SelectedTime = CType(Int(1 * SelectedThemeability) + 1, Short)
                SelectedCapacity = (Me.cmbSize.SelectedIndex + 1) * 500

            ElseIf Me.cmbAttraction.SelectedIndex = 1 Then  'Quick Serice Restraunts

                SelectedType = 2

                ' Each size step adds 2800 square feet. Example: index 2 with quality 1 and
                ' themeability 1 gives 8400, a cost of Int(130) × 8400 = 1,092,000, 18 + 3 = 21
                ' weeks and capacity 600.
                SelectedSize = (Me.cmbSize.SelectedIndex + 1) * 100 * 28
                SelectedCost = CType(Int(125 + SelectedQual * 5 * SelectedThemeability) * SelectedSize, Long)
                SelectedTime = CType((Me.cmbSize.SelectedIndex + 1) * 6 + Int(SelectedThemeability * 3), Short)
                SelectedCapacity = (Me.cmbSize.SelectedIndex + 1) * 100 * 2

            ElseIf Me.cmbAttraction.SelectedIndex = 2 Then  'Full Service Restraunts

                SelectedType = 3

                ' Same scheme as quick service with 3200 square feet per step, a base of 135 per
                ' square foot, 8 weeks per step and capacity 100 per step.
                SelectedSize = (Me.cmbSize.SelectedIndex + 1) * 100 * 32
                SelectedCost = CType(Int(135 + SelectedQual * 5 * SelectedThemeability) * SelectedSize, Long)
                SelectedTime = CType((Me.cmbSize.SelectedIndex + 1) * 8 + Int(SelectedThemeability * 3), Short)
                SelectedCapacity = (Me.cmbSize.SelectedIndex + 1) * 100

            End If
        ElseIf AttractionType = 4 Then   'For Shops only

            SelectedQualLevel = CShort(Me.cmbQuality.SelectedIndex + 1)
            SelectedThrillLevel = 0
            SelectedDescription = ""

            If Me.cmbAttraction.SelectedIndex = 0 Then

                SelectedType = 4

                ' A kiosk's footprint follows the theme, not the size combo. The size combo only
                ' sets its capacity, 500 per step.
                SelectedSize = CType(Int(36 * SelectedThemeability), Long)
                SelectedCost = CType(1500 * SelectedQual * SelectedThemeability, Long)
                SelectedTime = CType(Int(1 * SelectedThemeability) + 1, Short)
                SelectedCapacity = (Me.cmbSize.SelectedIndex + 1) * 500

            ElseIf Me.cmbAttraction.SelectedIndex = 1 Then

                Dim i As Short
                SelectedType = 5

                ' Footprints by size index 0 to 4 are 3000, 6000, 12000, 21000 and 43000. Step i
                ' adds 3000 × (i - 1), and the fifth step adds another 10000.
                SelectedSize = 3000
                For i = 1 To Me.cmbSize.SelectedIndex + 1
                    SelectedSize = SelectedSize + (3000 * (i - 1))
                    If i = 5 Then
                        SelectedSize = SelectedSize + 10000
                    End If
                Next i

                ' Example: size index 1 (6000 square feet) with quality 1 and themeability 1 costs
                ' Int(85) × 6000 = 510,000.
                SelectedCost = CType(Int(80 + SelectedQual * 5 * SelectedThemeability) * SelectedSize, Long)
                SelectedTime = CType((Me.cmbSize.SelectedIndex + 1) * 4 + Int(SelectedThemeability * 2), Short)
                SelectedCapacity = (Me.cmbSize.SelectedIndex + 1) * 60

            End If
        End If

        ' Same padding rule as the land label: "0,000" only from 1000 up.
        If SelectedCapacity >= 1000 Then
            Me.labCapacity.Text = Format(SelectedCapacity, "0,000") & " per hour"
        Else
            Me.labCapacity.Text = CStr(SelectedCapacity) & " per hour"
        End If

        ' Weeks are turned into whole turns by rounding up. With TurnSpeed 4, 8 weeks shows 2
        ' turns and 9 weeks shows 3 turns.
        If (Int(SelectedTime / GameFile.TurnSpeed)) = (SelectedTime / GameFile.TurnSpeed) Then
            Me.labAttTurns.Text = CStr(SelectedTime) & " weeks (" & CStr(Int(SelectedTime / GameFile.TurnSpeed)) & " turns)"
        Else
            Me.labAttTurns.Text = CStr(SelectedTime) & " weeks (" & CStr(Int(SelectedTime / GameFile.TurnSpeed) + 1) & " turns)"
        End If
        Me.labCosts.Text = "$" & Format(SelectedCost, "0,000")
        If SelectedSize >= 1000 Then
            Me.labPropertyNeeded.Text = Format(SelectedSize, "0,000") & " SqFt"
        Else
            Me.labPropertyNeeded.Text = CStr(SelectedSize) & " SqFt"
        End If

        ' Confirm is shown again only when the company owns a park.
        If CheckParks = True Then
            Me.butConfirm.Visible = True
        End If

    End Sub

    Private Sub cmbSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSize.SelectedIndexChanged
        ' Skipped while the form itself is changing controls, as tracked by Changing.
        If Changing = True Then
            RefreshAttractionValues()
        End If
    End Sub

    Private Sub cmbQuality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbQuality.SelectedIndexChanged
        If Changing = True Then
            RefreshAttractionValues()
        End If
    End Sub

    Private Sub cmbTheme_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTheme.SelectedIndexChanged
        If Changing = True Then
            RefreshAttractionValues()
        End If
    End Sub

    Private Sub butConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butConfirm.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Food and shops need a size and quality picked, because their area and cost come from
        ' them. Rides ignore the size combo but need a ride picked.
        If AttractionType >= 3 And Me.cmbSize.SelectedIndex >= 0 And Me.cmbQuality.SelectedIndex >= 0 Then
            If SelectedCost > CompanyList.Item(CompanyLoaded).Money Then
                MsgBox("You do not have enough money for this attraction")
            ElseIf SelectedSize > ProjectList.Item(Me.cmbParks.SelectedValue).LandAvail Then
                MsgBox("You do not have enough land to develop this attraction")
            Else
                FinalizeBuildAtt()
            End If
        ElseIf AttractionType >= 3 OrElse AttractionType < 1 OrElse RideTempArray(Me.cmbAttraction.SelectedIndex + 1) = 0 Then
            MsgBox("You need to fill out all attraction information first!")
        Else
            If SelectedCost > CompanyList.Item(CompanyLoaded).Money Then
                MsgBox("You do not have enough money for this attraction")
            ElseIf SelectedSize > ProjectList.Item(Me.cmbParks.SelectedValue).LandAvail Then
                MsgBox("You do not have enough land to develop this attraction")
            Else
                FinalizeBuildAtt()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the new attraction from the Selected* fields and the form, adds it to the park's
    ''' first free slot and to AttractionList, updates the park's cost and land, logs a transaction,
    ''' charges the company, and arms map placement.
    ''' </summary>
    Public Sub FinalizeBuildAtt()
        Dim buildTrans As clsTransaction
        buildTrans = New clsTransaction

        Dim newAttraction As New clsAttraction
        newAttraction = New clsAttraction
        With newAttraction
            .AttractionCost = SelectedCost
            ' The ID is one past the current count. After the Add below, the attraction is the
            ' list's last item, which is how fraPark_MouseClick finds it.
            .AttractionID = AttractionList.Count() + 1
            .AttractionOwner = CompanyLoaded
            .AttractionPrice = 0

            ' A theme is taken from cmbType only for restaurants and shops that offer more than
            ' the single "N/A" entry; otherwise it is 0.
            If AttractionType >= 3 Then
                If Me.cmbType.Items.Count > 1 Then
                    .AttractionTheme = CShort(Me.cmbType.SelectedIndex + 1)
                Else
                    .AttractionTheme = 0
                End If
            Else
                .AttractionTheme = 0
            End If

            ' Each quality level adds 2% to the thrill. Example: thrill 50 at level 3 gives Int(50
            ' + 3) = 53. Restaurants and shops have thrill 0, so they stay 0.
            .AttractionThrill = CType(Int(SelectedThrillLevel + (SelectedThrillLevel * (SelectedQualLevel * 2 / 100))), Short)
            .AttractionType = SelectedType

            ' Restaurant and shop types get a fixed description, and rides keep the description
            ' copied from the ride.
            If .AttractionType = 1 Then
                .SetDescription("Snack Stand")
                .AttractionCapacity = CShort(SelectedCapacity)
            ElseIf .AttractionType = 2 Then
                .SetDescription("Quick Service Restaurant")
                .AttractionCapacity = CShort(SelectedCapacity)
            ElseIf .AttractionType = 3 Then
                .SetDescription("Full Service Restaurant")
                .AttractionCapacity = CShort(SelectedCapacity)
            ElseIf .AttractionType = 4 Then
                .SetDescription("Shopping Kiosk")
                .AttractionCapacity = CShort(SelectedCapacity)
            ElseIf .AttractionType = 5 Then
                .SetDescription("Store")
                .AttractionCapacity = CShort(SelectedCapacity)
            Else
                .SetDescription(SelectedDescription)
                .AttractionCapacity = CShort(SelectedCapacity)
            End If

            .DailyUsesLeft = 0
            .HasCharacters = Me.chkCharacters.Checked
            .HasPerformers = Me.chkShow.Checked

            .InProject = CShort(Me.cmbParks.SelectedValue)
            .LandUsed = SelectedSize

            .QualityLevel = SelectedQualLevel

            ' Quality levels 1 to 5 map to LTQ values of 0, 200, 400, 600 and 700. Any other level
            ' leaves LTQ at its default.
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

            ' Only ride types (17 and 18) are linked back to their ride.
            If .AttractionType >= 17 Then
                .RideID = RideList.Item(RideTempArray(Me.cmbAttraction.SelectedIndex + 1)).RideID
            End If

            .SetAttractionName(Me.txtAttractionName.Text)

            ' Theme level is 1 to 5 from the theme combo; an unselected theme gives 0.
            .ThemeLevel = CShort(Me.cmbTheme.SelectedIndex + 1)

            .TurnsLeft = SelectedTime

            .TurnStarted = GameFile.TurnNum
            .TurnCompleted = 0

            .ZoneID = CShort(Me.cmbZones.SelectedValue)

            Dim u As Short
            ' Clears the 52 per-period cost and revenue slots.
            For u = 1 To 52
                .SetAttractionCosts_COGS(0, u)
                .SetAttractionCosts_Staff(0, u)
                .SetAttractionRev_Guests(0, u)
                .SetAttractionRev_Sales(0, u)
            Next u
            .SetAttractionPhoto("default.jpg")


            ' Price = (LTQ + STQ) / 500 × ThemeLevel × a factor per type. Example: quick service
            ' at quality 3 and theme 2 gives 700 / 500 × 2 × (1 + 1.2) = 6.16. Rides keep the
            ' price of 0 set above.
            If .AttractionType <= 5 Then
                If .AttractionType = 1 Then
                    .AttractionPrice = (.LTQ + .STQ) / 500 * (.ThemeLevel) * (0.24 * .QualityLevel)
                ElseIf .AttractionType = 2 Then
                    .AttractionPrice = (.LTQ + .STQ) / 500 * (.ThemeLevel) * (1 + 0.4 * .QualityLevel)
                ElseIf .AttractionType = 3 Then
                    .AttractionPrice = (.LTQ + .STQ) / 500 * (.ThemeLevel) * (2.4 + 1.25 * .QualityLevel)
                ElseIf .AttractionType = 4 Then
                    .AttractionPrice = (.LTQ + .STQ) / 500 * (.ThemeLevel) * (0.49 * .QualityLevel)
                ElseIf .AttractionType = 5 Then
                    .AttractionPrice = (.LTQ + .STQ) / 500 * (.ThemeLevel) * (2.9 + .QualityLevel)
                End If
            End If

            Dim k As Short
            ' Takes the first empty slot and ends the loop by setting k to 1000. Filling gaps
            ' first keeps the slots contiguous, which RedrawAttractions depends on because it
            ' stops at the first zero.
            For k = 1 To 1000
                'CHECK if the attraction slot is 0, If it is currently empty then add the attraction to that list item
                If ProjectList.Item(.InProject).GetAttractionID(k) = 0 Then
                    ProjectList.Item(.InProject).SetAttractionID(CShort(.AttractionID), k)
                    k = 1000
                End If
            Next k

            ' The park carries the build cost, and the footprint moves from its available land to
            ' its used land.
            ProjectList.Item(.InProject).ProjectCost = ProjectList.Item(.InProject).ProjectCost + SelectedCost
            ProjectList.Item(.InProject).LandAvail = ProjectList.Item(.InProject).LandAvail - SelectedSize
            ProjectList.Item(.InProject).LandUsed = ProjectList.Item(.InProject).LandUsed + SelectedSize
        End With

        AttractionList.Add(newAttraction)

        Dim myNewTrans As String
        myNewTrans = CompanyList.Item(CompanyLoaded).GetCompanyName & " began work on " & Me.txtAttractionName.Text & " at " & _
                     ProjectList.Item(Me.cmbParks.SelectedValue).GetProjectName & ". The project is expected to be completed in " & _
                     SelectedTime & " weeks at a cost of $" & Format(SelectedCost, "0,000")

        ' The transaction text includes company, attraction and park names, weeks and cost,
        ' stamped with the current game week and year.
        buildTrans = New clsTransaction
        buildTrans.CompanyID = CompanyLoaded
        buildTrans.GameWeek = GameFile.GameWeek
        buildTrans.GameYear = GameFile.GameYear

        buildTrans.SetAction(myNewTrans)
        TransactionList.Add(buildTrans)

        ' Money is debited here, after the checks in butConfirm_Click, and the top bar's balance
        ' label is updated to match.
        CompanyList.Item(CompanyLoaded).Money = CompanyList.Item(CompanyLoaded).Money - SelectedCost
        CompanyList.Item(CompanyLoaded).NewAttractionCost = CompanyList.Item(CompanyLoaded).NewAttractionCost + SelectedCost
        frmTopBar.labMoney.Text = "$" & Format(CompanyList.Item(CompanyLoaded).Money, "#,##0")

        MsgBox("Attraction Scheduled! - Please click on the map to place it")
        Me.fraPanel.Visible = False
        ' Arms placement for the next map click. RefreshParkInfo then updates the counts and land
        ' and redraws the map.
        MapSelected = True
        MovingAttraction = False
        RefreshParkInfo()
    End Sub

    '=========================================================================================
    ' Placing attractions on map.

    Private Sub imgZoneHelp_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgZoneHelp.MouseEnter
        Me.picZoneHelp.Visible = True
    End Sub

    Private Sub imgZoneHelp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgZoneHelp.MouseLeave
        Me.picZoneHelp.Visible = False
    End Sub

    ''' <summary>
    ''' Two modes. After a build, the click places the newest attraction. After a click on a map
    ''' label, the click moves that attraction.
    ''' </summary>
    Private Sub fraPark_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles fraPark.MouseClick
        '===================================================
        'THIS IS WHERE WE PLACE THE ATTRACTIONS ON TO THE MAP
        If MapSelected = True Then
            'get the newly created attraction
            Dim myAttraction As clsAttraction = AttractionList.Item(AttractionList.Count())
            'determine the size of the attraction depending on the area that it takes up
            Dim selectedImageSize As Short

            ' Label size grows piecewise with the footprint from 20 up to 100. Example: 30000
            ' square feet falls in the 25000 band and gives 60 + Int(5000 / 25000 × 10) = 62.
            If myAttraction.LandUsed >= 300000 Then
                selectedImageSize = 100
            ElseIf myAttraction.LandUsed >= 200000 Then
                selectedImageSize = CShort(90 + Int((myAttraction.LandUsed - 200000) / 100000 * 10))
            ElseIf myAttraction.LandUsed >= 100000 Then
                selectedImageSize = CShort(80 + Int((myAttraction.LandUsed - 100000) / 100000 * 10))
            ElseIf myAttraction.LandUsed >= 50000 Then
                selectedImageSize = CShort(70 + Int((myAttraction.LandUsed - 50000) / 50000 * 10))
            ElseIf myAttraction.LandUsed >= 25000 Then
                selectedImageSize = CShort(60 + Int((myAttraction.LandUsed - 25000) / 25000 * 10))
            ElseIf myAttraction.LandUsed >= 10000 Then
                selectedImageSize = CShort(50 + Int((myAttraction.LandUsed - 10000) / 15000 * 10))
            ElseIf myAttraction.LandUsed >= 5000 Then
                selectedImageSize = CShort(40 + Int((myAttraction.LandUsed - 5000) / 5000 * 10))
            ElseIf myAttraction.LandUsed >= 1000 Then
                selectedImageSize = CShort(30 + Int((myAttraction.LandUsed - 1000) / 4000 * 10))
            Else
                selectedImageSize = CShort(20 + Int(myAttraction.LandUsed / 1000 * 10))
            End If
            'Area of the current park
            Dim SqareRoot As Double
            ' Scales by 10 / sqrt(LandOwned / 43000). A park of 4,300,000 square feet keeps the
            ' size, and one of 1,075,000 doubles it.
            SqareRoot = (System.Math.Sqrt(ProjectList.Item(myAttraction.InProject).LandOwned / 43000))
            selectedImageSize = CShort(Int(selectedImageSize * (10 / SqareRoot)))


            Dim myLabel As Control
            myLabel = New Label

            myLabel.Location = New Drawing.Point(e.X, e.Y)
            myLabel.AutoSize = True
            myLabel.BackColor = Color.Transparent
            ' The label's Name is the attraction ID, which Attraction_Click reads back with Val.
            myLabel.Name = CStr(myAttraction.AttractionID)

            myLabel.Font = New System.Drawing.Font("Webdings", selectedImageSize, System.Drawing.FontStyle.Regular)
            'set the color of the attraction on the map, depending on the type
            If myAttraction.AttractionType = 1 Then
                myLabel.ForeColor = Color.FromArgb(CInt(255), CInt(204), CInt(204))
                myLabel.Text = "ê"
            ElseIf myAttraction.AttractionType = 2 Then
                myLabel.ForeColor = Color.FromArgb(CInt(255), CInt(102), CInt(102))
                myLabel.Text = "æ"
            ElseIf myAttraction.AttractionType = 3 Then
                myLabel.ForeColor = Color.FromArgb(CInt(255), CInt(0), CInt(0))
                myLabel.Text = "ä"
            ElseIf myAttraction.AttractionType = 4 Then
                myLabel.ForeColor = Color.FromArgb(CInt(255), CInt(255), CInt(0))
                myLabel.Text = "e"
            ElseIf myAttraction.AttractionType = 5 Then
                myLabel.ForeColor = Color.FromArgb(CInt(255), CInt(102), CInt(0))
                myLabel.Text = "ç"
            ElseIf myAttraction.AttractionType = 17 Then 'thrill rides
                myLabel.ForeColor = Color.FromArgb(CInt(0), CInt(255), CInt(153))
                myLabel.Text = "~"
            ElseIf myAttraction.AttractionType = 18 Then 'tame rides
                myLabel.ForeColor = Color.FromArgb(CInt(102), CInt(255), CInt(0))
                myLabel.Text = "á"
            End If

            ' The click point is stored on the attraction, so redraws use the same spot.
            myAttraction.AttractionX = CShort(e.X)
            myAttraction.AttractionY = CShort(e.Y)
            myLabel.Visible = True

            fraPark.Controls.Add(myLabel)
            AddHandler myLabel.Click, AddressOf Attraction_Click

            'redraw the park after placing the attraction
            MapSelected = False
            ' RedrawAttractions rebuilds every label from the stored coordinates, disposing the
            ' label just added.
            RedrawAttractions(CShort(Me.cmbParks.SelectedValue))
            myAttraction = Nothing
            'end this function with this IF statement
        ElseIf MovingAttraction = True Then
            'Change the location values for your moved attraction here
            AttractionList.Item(MovingAttractionID).AttractionX = CShort(e.X)
            AttractionList.Item(MovingAttractionID).AttractionY = CShort(e.Y)
            MovingAttraction = False
            MovingAttractionID = Nothing
            RedrawAttractions(CShort(Me.cmbParks.SelectedValue))
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the map for project aValue: it disposes the old labels, their fonts and the old
    ''' background, loads the park's background, and draws one label per attraction slot up to the
    ''' first empty one.
    ''' </summary>
    Friend Sub RedrawAttractions(ByVal aValue As Short)
        Dim selectedImageSize As Short

        ' Any pending move is cancelled by every redraw.
        MovingAttraction = False

        ' The panel is hidden while its controls are replaced and shown again at the end.
        fraPark.Visible = False

        'first delete all attraction images
        Dim oldControls(fraPark.Controls.Count - 1) As Control
        fraPark.Controls.CopyTo(oldControls, 0)
        fraPark.Controls.Clear()
        For Each oldControl As Control In oldControls
            Dim oldFont As System.Drawing.Font = Nothing
            If Not oldControl.Font Is fraPark.Font And Not oldControl.Font Is Control.DefaultFont Then oldFont = oldControl.Font
            oldControl.Dispose()
            If oldFont IsNot Nothing Then oldFont.Dispose()
        Next

        Dim myProject As clsProject = ProjectList.Item(aValue)

        're-draw all attractions
        Dim oldImage As System.Drawing.Image = fraPark.BackgroundImage
        ' The park's background name is resolved against the graphics\maps folder. When that file
        ' is missing, the map has no background.
        If fileExists(My.Application.Info.DirectoryPath & "\graphics\maps\" & (myProject.GetProjectBG)) = True Then
            fraPark.BackgroundImage = Global.System.Drawing.Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\maps\" & _
                       myProject.GetProjectBG).Replace("\", "/"))
        Else
            fraPark.BackgroundImage = Nothing
        End If
        ' The old image is disposed only after the new background is in place.
        If oldImage IsNot Nothing Then oldImage.Dispose()


        fraPark.BackgroundImageLayout = ImageLayout.Stretch

        Dim k As Short
        ' Stops at the first empty slot, so an attraction placed after a gap would not be drawn.
        ' FinalizeBuildAtt fills the first empty slot.
        For k = 1 To 1000
            'CHECK if the attraction slot is 0, If it is currently empty then add the attraction to that list item
            If myProject.GetAttractionID(k) > 0 Then
                Dim myAttraction As clsAttraction = AttractionList.Item(myProject.GetAttractionID(k))
                'new equation for adjusting sizing depending on area of attraction
                If myAttraction.LandUsed >= 300000 Then
                    selectedImageSize = 100
                ElseIf myAttraction.LandUsed >= 200000 Then
                    selectedImageSize = CShort(90 + Int((myAttraction.LandUsed - 200000) / 100000 * 10))
                ElseIf myAttraction.LandUsed >= 100000 Then
                    selectedImageSize = CShort(80 + Int((myAttraction.LandUsed - 100000) / 100000 * 10))
                ElseIf myAttraction.LandUsed >= 50000 Then
                    selectedImageSize = CShort(70 + Int((myAttraction.LandUsed - 50000) / 50000 * 10))
                ElseIf myAttraction.LandUsed >= 25000 Then
                    selectedImageSize = CShort(60 + Int((myAttraction.LandUsed - 25000) / 25000 * 10))
                ElseIf myAttraction.LandUsed >= 10000 Then
                    selectedImageSize = CShort(50 + Int((myAttraction.LandUsed - 10000) / 15000 * 10))
                ElseIf myAttraction.LandUsed >= 5000 Then
                    selectedImageSize = CShort(40 + Int((myAttraction.LandUsed - 5000) / 5000 * 10))
                ElseIf myAttraction.LandUsed >= 1000 Then
                    selectedImageSize = CShort(30 + Int((myAttraction.LandUsed - 1000) / 4000 * 10))
                Else
                    selectedImageSize = CShort(20 + Int(myAttraction.LandUsed / 1000 * 10))
                End If
                'Area of the current park
                Dim SqareRoot As Double
                SqareRoot = (System.Math.Sqrt(ProjectList.Item(myAttraction.InProject).LandOwned / 43000))
                selectedImageSize = CShort(Int(selectedImageSize * (10 / SqareRoot)))

                Dim myLabel As Control
                myLabel = New Label

                ' Labels sit at the stored coordinates, which are set by fraPark_MouseClick.
                myLabel.Location = New Drawing.Point(CInt(myAttraction.AttractionX), CInt(myAttraction.AttractionY))
                myLabel.AutoSize = True
                myLabel.BackColor = Color.Transparent
                myLabel.Name = CStr(myAttraction.AttractionID)

                ' Same size rule and type colours as in fraPark_MouseClick, so a redraw looks like
                ' the first placement.
                myLabel.Font = New System.Drawing.Font("Webdings", selectedImageSize, System.Drawing.FontStyle.Regular)

                If myAttraction.AttractionType = 1 Then
                    myLabel.ForeColor = Color.FromArgb(CInt(255), CInt(204), CInt(204))
                    myLabel.Text = "ê"
                ElseIf myAttraction.AttractionType = 2 Then
                    myLabel.ForeColor = Color.FromArgb(CInt(255), CInt(102), CInt(102))
                    myLabel.Text = "æ"
                ElseIf myAttraction.AttractionType = 3 Then
                    myLabel.ForeColor = Color.FromArgb(CInt(255), CInt(0), CInt(0))
                    myLabel.Text = "ä"
                ElseIf myAttraction.AttractionType = 4 Then
                    myLabel.ForeColor = Color.FromArgb(CInt(255), CInt(255), CInt(0))
                    myLabel.Text = "e"
                ElseIf myAttraction.AttractionType = 5 Then
                    myLabel.ForeColor = Color.FromArgb(CInt(255), CInt(102), CInt(0))
                    myLabel.Text = "ç"
                ElseIf myAttraction.AttractionType = 17 Then 'thrill rides
                    myLabel.ForeColor = Color.FromArgb(CInt(0), CInt(255), CInt(153))
                    myLabel.Text = "~"
                ElseIf myAttraction.AttractionType = 18 Then 'tame rides
                    myLabel.ForeColor = Color.FromArgb(CInt(102), CInt(255), CInt(0))
                    myLabel.Text = "á"
                End If

                myLabel.Visible = True

                fraPark.Controls.Add(myLabel)
                ' Each label takes the click handler, so any drawn attraction can be picked for
                ' moving.
                AddHandler myLabel.Click, AddressOf Attraction_Click

                myAttraction = Nothing
            Else
                k = 1000
            End If
        Next k

        myProject = Nothing

        fraPark.Visible = True
    End Sub

    '=========================================================================================
    ' Changing the map.

    Private Sub butSelectMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSelectMap.Click
        ' Lets the user choose a JPG or GIF as the selected park's map background.
        Dim MapDialog As New OpenFileDialog

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        MapDialog.InitialDirectory = My.Application.Info.DirectoryPath & "\graphics\maps"
        MapDialog.Title = "Available Maps"

        'show only map file types
        MapDialog.Filter = "Park Wars Map Files|*.jpg;*.gif"
        Dim Reply As Integer = CInt(MapDialog.ShowDialog()) ' Show the file dialog.

        ' 2 is DialogResult.Cancel. Any other result applies the chosen file to the chosen park;
        ' the placeholder (value 0) takes none.
        If Reply <> 2 And Me.cmbParks.SelectedValue > 0 Then
            Dim mapFileName As String
            mapFileName = MapDialog.FileName

            ' Only the file name is stored. RedrawAttractions looks it up under graphics\maps and
            ' shows no background if it is not there.
            ProjectList.Item(Me.cmbParks.SelectedValue).SetProjectBG(MapDialog.SafeFileName)
            RedrawAttractions(CShort(Me.cmbParks.SelectedValue))
        End If
    End Sub

    '=========================================================================================
    ' Comfirming what you want to do.

    Private Sub Attraction_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        '===========================================================
        'CREATES A LABEL OBJECT TO ASSOCIATE THE OBJECT WITH HERE
        Dim tmpLabel As Label
        ' The first click on a drawn attraction marks it for moving and greys its label. Further
        ' label clicks are ignored until a map click or a redraw clears MovingAttraction.
        tmpLabel = CType(sender, Label)
        '================================================================
        'SET A TWO PART TRIGGER. ONE INITITATES, THE OTHER TERMINATES
        'THIS IS THE FIRST PART OF THE EVENT, TURNING TRIGGER ON
        If Not (MovingAttraction = True) Then
            MovingAttraction = True
            MovingAttractionID = CType(Val(tmpLabel.Name), Short)
            tmpLabel.BackColor = Color.Gray
        End If
        '================================================================
    End Sub
End Class
