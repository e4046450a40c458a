''' <summary>
''' An R&amp;D screen where the player picks a ride category, then a ride, then a target star level,
''' and starts research on that ride for the loaded company. The load event moves controls onto the
''' header and body images, fills the category list and sets the logo. FormResized then sizes and
''' places everything, and it also runs on each later resize. The category handler fills
''' cmbRideList. The ride and upgrade handlers read the ride's star level and weeks left, and fill
''' the shared UpgradeWeeks and UpgradeCost fields. butConfirm reads those fields, so a ride and an
''' upgrade must be chosen before it is clicked. A negative weeks-left value marks research that is
''' already running.
''' </summary>
Public Class frmRnD

    ''' <summary>
    ''' Stays False until the first layout in load has finished, so Resize events raised while
    ''' loading are ignored.
    ''' </summary>
    Dim appActivated As Boolean = False
    Dim bIntializing As Boolean = False
    ''' <summary>
    ''' Set around the Width and Height changes in FormResized, so the Resize events those changes
    ''' raise don't call FormResized again.
    ''' </summary>
    Dim bIsResizing As Boolean = False

    ''' <summary>
    ''' Duration and price of the currently selected upgrade, set by the ride and upgrade handlers
    ''' and read by butConfirm_Click.
    ''' </summary>
    Dim UpgradeWeeks As Short
    Dim UpgradeCost As Long
    ''' <summary>
    ''' Backing table for NewsGrid, rebuilt from scratch on each ShowNewsGrid call.
    ''' </summary>
    Dim NewsGridTable As New DataTable
    ''' <summary>
    ''' ValueDescriptionPair items (ride ID, ride name) bound to cmbRideList, so SelectedValue
    ''' yields the ride ID.
    ''' </summary>
    Dim DisplayList As New ArrayList

    Private Sub frmRnD_load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        appActivated = False
        bIntializing = False

        'Set the graphic object parents
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        ' Each control's location is converted from form coordinates to the image's client
        ' coordinates before reparenting, so it stays in the same place on screen while drawing on
        ' top of the image.
        imgLogo.Parent = imgHeader
        labCompanyName.Location = imgHeader.PointToClient(Me.PointToScreen(labCompanyName.Location))
        labCompanyName.Parent = imgHeader

        imgStars.Location = imgBody.PointToClient(Me.PointToScreen(imgStars.Location))
        imgStars.Parent = imgBody
        labCost.Location = imgBody.PointToClient(Me.PointToScreen(labCost.Location))
        labCost.Parent = imgBody
        labTime.Location = imgBody.PointToClient(Me.PointToScreen(labTime.Location))
        labTime.Parent = imgBody
        cmbRideType.Location = imgBody.PointToClient(Me.PointToScreen(cmbRideType.Location))
        cmbRideType.Parent = imgBody
        cmbRideList.Location = imgBody.PointToClient(Me.PointToScreen(cmbRideList.Location))
        cmbRideList.Parent = imgBody
        cmbUpgrade.Location = imgBody.PointToClient(Me.PointToScreen(cmbUpgrade.Location))
        cmbUpgrade.Parent = imgBody
        butConfirm.Location = imgBody.PointToClient(Me.PointToScreen(butConfirm.Location))
        butConfirm.Parent = imgBody

        'Setup the comboboxes
        cmbRideType.Items.Clear()
        cmbRideType.Items.Add("Thrilling Rides")
        cmbRideType.Items.Add("Tame Rides")
        cmbRideType.Items.Add("Dark Rides")
        cmbRideType.Items.Add("Roller Coasters")
        cmbRideType.Items.Add("Animal Based Ride/Show")
        cmbRideType.Items.Add("Theater Based Show")
        cmbRideType.Items.Add("Water Park Thrill Rides")
        cmbRideType.Items.Add("Water Park Tame Rides")

        ' No ride is chosen yet, so the cost and time show N/A and the star strip is hidden by
        ' setting its width to zero.
        labCost.Text = "N/A"
        labTime.Text = "N/A"
        imgStars.Width = 0
        bIntializing = True

        'Setup the logos
        If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & CompanyList.Item(CompanyLoaded).GetCompanyLogo) = True Then
            imgLogo.Image = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & CompanyList.Item(CompanyLoaded).GetCompanyLogo).Replace("\", "/"))
        Else
            imgLogo.Image = Nothing
        End If
        labCompanyName.Text = CompanyList.Item(CompanyLoaded).GetCompanyName

        'Set the form parent
        Me.MdiParent = frmBackground

        'Set the formsize and load the transactions
        Call FormResized()

        ' Set only after the first FormResized, which opens the Resize handler to later size
        ' changes.
        appActivated = True
    End Sub

    'When the form is resized you have to acount for both the sidemenu resizing as well as it's own window being resized
    Private Sub frmRnD_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        If appActivated = True And bIsResizing = False Then
            Call FormResized()
        End If

    End Sub

    Private Sub FormResized()
        Dim MenuHeight As Short = 0

        Call DisplayWidgets()
        ' Heights are summed top-down. The tips and crowd widgets sit above this form, so they
        ' count towards Top. Game leaders and the menu bar are added after Top is set, so they
        ' only shrink Height. Example: tips and crowd on, leaders off gives Top = 207 and Height =
        ' background height - 245.
        MenuHeight = MenuHeight + 107 'the top bar 
        If bWidget_Tips = True Then
            MenuHeight = MenuHeight + 50
            ' Points the tip widget at the R&D tip image while this screen is shown.
            frmWidgetTips.imgTipBox.Image = frmWidgetTips.RnD.Image
        End If
        If bWidget_Crowd = True Then MenuHeight = MenuHeight + 50
        Me.Left = 0
        Me.Top = MenuHeight
        If bWidget_GameLeaders = True Then MenuHeight = MenuHeight + 130
        MenuHeight = MenuHeight + 38 'the menu bar 

        bIsResizing = True
        Me.Width = frmTopBar.Width
        Me.Height = frmBackground.Height - MenuHeight
        bIsResizing = False

        'Resize and reposition the bit at the bottom
        imgBody.Top = Int((Me.Height - imgBody.Height - imgHeader.Height) / 2) + imgHeader.Height


        'Populate the news grid if screen is big enough
        If Me.Width >= 1387 Then

            fraNewsGrid.Top = imgBody.Top
            ' Grid width is whatever exceeds 1014 pixels, capped at 600. For example, a width of
            ' 1400 gives 386, and any width of 1614 or more gives 600.
            fraNewsGrid.Width = Me.Width - 1014

            If fraNewsGrid.Width > 600 Then fraNewsGrid.Width = 600
            NewsGrid.Width = fraNewsGrid.Width - 23

            ' The spare width is split in three, so the gap left of the body equals the gap
            ' between the body and the grid, and the last third lies to the right of the grid.
            imgBody.Left = Int((Me.Width - imgBody.Width - fraNewsGrid.Width) / 3)
            fraNewsGrid.Left = imgBody.Left + imgBody.Width + imgBody.Left


            fraNewsGrid.Visible = True
            Call ShowNewsGrid()

        Else

            imgBody.Left = Int((Me.Width - imgBody.Width) / 2)

            fraNewsGrid.Visible = False

        End If

        imgHeader.Width = Me.Width
        ' The logo sits 170 pixels from the right edge, with the company name right-aligned 10
        ' pixels to its left.
        imgLogo.Left = imgHeader.Width - 170
        labCompanyName.Left = imgLogo.Left - labCompanyName.Width - 10

    End Sub

    Private Sub cmbRideType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRideType.SelectedIndexChanged
        Dim RideCount As Short = 0
        Dim RideID(1000) As Short
        Dim RideName(1000) As String
        Dim i As Short
        Dim RideCat As Short
        Dim OutOfOrder As Integer
        Dim Temp As String
        Dim Temp1 As Short

        'Get a list of all Rides in that catagory that this company has bought
        DisplayList.Clear()
        ' The bound DataSource is dropped first, because a combo box's Items can't be cleared
        ' while it is data-bound.
        cmbRideList.DataSource = Nothing
        ' Maps the list index to a category code: indices 0 to 5 give 10 to 15, then index 6 gives
        ' 17 and index 7 gives 18, so code 16 is never requested.
        RideCat = cmbRideType.SelectedIndex + 10
        If cmbRideType.SelectedIndex >= 6 Then RideCat = RideCat + 1 'because the index of 5 doesn't exist (Animal and theather shows share an index)
        RideCount = 0
        cmbRideList.Items.Clear()
        ' Collects every ride in RideList whose category matches, into arrays filled from index 1.
        For i = 1 To RideList.Count
            If RideList.Item(i).RideCat = RideCat Then
                RideCount = RideCount + 1
                RideName(RideCount) = RideList.Item(i).GetRideName
                RideID(RideCount) = RideList.Item(i).RideID
            End If
        Next i
        ' A bubble sort by ride name, making RideCount passes; IDs are swapped along with names so
        ' each ID stays paired with its name.
        For i = 1 To RideCount
            For OutOfOrder = 1 To RideCount - 1
                If RideName(OutOfOrder) > RideName(OutOfOrder + 1) Then
                    Temp = RideName(OutOfOrder)
                    RideName(OutOfOrder) = RideName(OutOfOrder + 1)
                    RideName(OutOfOrder + 1) = Temp
                    Temp1 = RideID(OutOfOrder)
                    RideID(OutOfOrder) = RideID(OutOfOrder + 1)
                    RideID(OutOfOrder + 1) = Temp1
                End If
            Next
        Next
        For i = 1 To RideCount
            DisplayList.Add(New ValueDescriptionPair(RideID(i), RideName(i)))
        Next

        With cmbRideList
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' DisplayMember and ValueMember are set before the DataSource so the bound items show
            ' names and return IDs straight away.
            .DataSource = DisplayList
        End With
    End Sub

    Private Sub cmbRideList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRideList.SelectedIndexChanged
        Dim SelectedRideID As Short
        Dim TempRideLevel As Short
        Dim i As Short

        SelectedRideID = cmbRideList.SelectedValue
        TempRideLevel = CompanyList.Item(CompanyLoaded).GetRideRnDLevel(SelectedRideID)

        cmbUpgrade.Items.Clear()
        'If the ride is 5 star have no more to buy - otherwise let them research     
        If TempRideLevel = 5 Then
            imgStars.Width = 500
            cmbUpgrade.Items.Add("Maintain 5 star")
            ' Zero or more weeks left means no research is running; a negative value is the
            ' remaining weeks stored negated by butConfirm_Click.
            If CompanyList.Item(CompanyLoaded).GetRnDWeeksLeft(SelectedRideID) >= 0 Then
                cmbUpgrade.Enabled = True
                ' Setting SelectedIndex raises cmbUpgrade_SelectedIndexChanged, which hides the
                ' button and shows N/A for a 5-star ride; the lines below then overwrite that.
                cmbUpgrade.SelectedIndex = 0
                butConfirm.Visible = True
                UpgradeWeeks = 52
                UpgradeCost = UpgradeWeeks * 60000
                ' Turns are weeks divided by TurnSpeed, rounded up. For 52 weeks, a TurnSpeed of 4
                ' gives 13 turns, while a TurnSpeed of 3 gives 17.33, shown as 18 turns.
                If Int(UpgradeWeeks / GameFile.TurnSpeed) = UpgradeWeeks / GameFile.TurnSpeed Then
                    labTime.Text = UpgradeWeeks & " weeks (" & Int(UpgradeWeeks / GameFile.TurnSpeed) & " turns)"
                Else
                    labTime.Text = UpgradeWeeks & " weeks (" & Int(UpgradeWeeks / GameFile.TurnSpeed) + 1 & " turns)"
                End If
                ' "0,000" adds thousands separators, so 3120000 shows as $3,120,000.
                labCost.Text = "$" & Format(UpgradeCost, "0,000")
            Else
                cmbUpgrade.Enabled = False
                butConfirm.Visible = False
                ' Negating the stored value shows the remaining weeks as a positive number.
                labTime.Text = CompanyList.Item(CompanyLoaded).GetRnDWeeksLeft(SelectedRideID) * -1 & " weeks left"
                labCost.Text = ""
            End If
        Else
            ' The star strip is 100 pixels per star.
            imgStars.Width = TempRideLevel * 100
            ' Only levels above the current one are offered, so upgrade index k means a target of
            ' level + k + 1 stars.
            For i = TempRideLevel + 1 To 5
                cmbUpgrade.Items.Add(i & " star")
            Next
            If CompanyList.Item(CompanyLoaded).GetRnDWeeksLeft(SelectedRideID) >= 0 Then
                cmbUpgrade.Enabled = True
                cmbUpgrade.SelectedIndex = 0
                butConfirm.Visible = True
                ' Each multi-step price is the sum of single steps: 1 to 2 stars is 13 weeks at
                ' 15,000, 2 to 3 is 13 weeks at 30,000, 3 to 4 is 26 weeks at 45,000, and 4 to 5
                ' is 52 weeks at 60,000. So 1 to 4 stars is 52 weeks and 195,000 + 390,000 +
                ' 1,170,000 = 1,755,000. This table must stay in step with the one in
                ' cmbUpgrade_SelectedIndexChanged.
                If TempRideLevel = 1 Then
                    If cmbUpgrade.SelectedIndex = 0 Then
                        UpgradeWeeks = 13
                        UpgradeCost = UpgradeWeeks * 15000
                    ElseIf cmbUpgrade.SelectedIndex = 1 Then
                        UpgradeWeeks = 26
                        UpgradeCost = 585000
                    ElseIf cmbUpgrade.SelectedIndex = 2 Then
                        UpgradeWeeks = 52
                        UpgradeCost = 1755000
                    ElseIf cmbUpgrade.SelectedIndex = 3 Then
                        UpgradeWeeks = 104
                        UpgradeCost = 4875000
                    End If
                ElseIf TempRideLevel = 2 Then
                    If cmbUpgrade.SelectedIndex = 0 Then
                        UpgradeWeeks = 13
                        UpgradeCost = UpgradeWeeks * 30000
                    ElseIf cmbUpgrade.SelectedIndex = 1 Then
                        UpgradeWeeks = 39
                        UpgradeCost = 1560000
                    ElseIf cmbUpgrade.SelectedIndex = 2 Then
                        UpgradeWeeks = 91
                        UpgradeCost = 4680000
                    End If
                ElseIf TempRideLevel = 3 Then
                    If cmbUpgrade.SelectedIndex = 0 Then
                        UpgradeWeeks = 26
                        UpgradeCost = UpgradeWeeks * 45000
                    ElseIf cmbUpgrade.SelectedIndex = 1 Then
                        UpgradeWeeks = 78
                        UpgradeCost = 4290000
                    End If
                ElseIf TempRideLevel = 4 Then
                    UpgradeWeeks = 52
                    UpgradeCost = UpgradeWeeks * 60000 '52 is the number of weeks in a year & 60000 is the cost per week = $3,120,000
                End If
                If Int(UpgradeWeeks / GameFile.TurnSpeed) = UpgradeWeeks / GameFile.TurnSpeed Then
                    labTime.Text = UpgradeWeeks & " weeks (" & Int(UpgradeWeeks / GameFile.TurnSpeed) & " turns)"
                Else
                    labTime.Text = UpgradeWeeks & " weeks (" & Int(UpgradeWeeks / GameFile.TurnSpeed) + 1 & " turns)"
                End If
                labCost.Text = "$" & Format(UpgradeCost, "0,000")
            Else
                cmbUpgrade.Enabled = False
                butConfirm.Visible = False
                labTime.Text = CompanyList.Item(CompanyLoaded).GetRnDWeeksLeft(SelectedRideID) * -1 & " weeks left"
                labCost.Text = ""
            End If
        End If
    End Sub

    Private Sub butConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butConfirm.Click
        Dim SelectedRideID As Short

        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        SelectedRideID = cmbRideList.SelectedValue
        ' Research starts only when a category and an upgrade are selected; the ride ID comes from
        ' the bound ride list.
        If cmbRideType.SelectedIndex >= 0 And cmbUpgrade.SelectedIndex >= 0 Then
            ' The chosen duration is stored as a negative weeks-left value, which makes the ride
            ' and upgrade handlers show "weeks left" and block new research on this ride.
            CompanyList.Item(CompanyLoaded).SetRnDWeeksLeft(UpgradeWeeks * -1, SelectedRideID)
            MsgBox("Research has begun on this attraction!")
            butConfirm.Visible = False
        End If
    End Sub

    Private Sub cmbUpgrade_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUpgrade.SelectedIndexChanged
        Dim SelectedRideID As Short
        Dim TempRideLevel As Short

        SelectedRideID = cmbRideList.SelectedValue
        TempRideLevel = CompanyList.Item(CompanyLoaded).GetRideRnDLevel(SelectedRideID)

        'If the ride is 5 star have no more to buy - otherwise let them research     
        If TempRideLevel = 5 Then
            imgStars.Width = 500
            butConfirm.Visible = False
            labCost.Text = "N/A"
            labTime.Text = "N/A"
        Else
            ' Recomputes weeks and cost for the newly chosen target level with the same table as
            ' the ride handler, so UpgradeWeeks matches what butConfirm will store.
            If CompanyList.Item(CompanyLoaded).GetRnDWeeksLeft(SelectedRideID) >= 0 Then
                butConfirm.Visible = True
                If TempRideLevel = 1 Then
                    If cmbUpgrade.SelectedIndex = 0 Then
                        UpgradeWeeks = 13
                        UpgradeCost = UpgradeWeeks * 15000
                    ElseIf cmbUpgrade.SelectedIndex = 1 Then
                        UpgradeWeeks = 26
                        UpgradeCost = 585000
                    ElseIf cmbUpgrade.SelectedIndex = 2 Then
                        UpgradeWeeks = 52
                        UpgradeCost = 1755000
                    ElseIf cmbUpgrade.SelectedIndex = 3 Then
                        UpgradeWeeks = 104
                        UpgradeCost = 4875000
                    End If
                ElseIf TempRideLevel = 2 Then
                    If cmbUpgrade.SelectedIndex = 0 Then
                        UpgradeWeeks = 13
                        UpgradeCost = UpgradeWeeks * 30000
                    ElseIf cmbUpgrade.SelectedIndex = 1 Then
                        UpgradeWeeks = 39
                        UpgradeCost = 1560000
                    ElseIf cmbUpgrade.SelectedIndex = 2 Then
                        UpgradeWeeks = 91
                        UpgradeCost = 4680000
                    End If
                ElseIf TempRideLevel = 3 Then
                    If cmbUpgrade.SelectedIndex = 0 Then
                        UpgradeWeeks = 26
                        UpgradeCost = UpgradeWeeks * 45000
                    ElseIf cmbUpgrade.SelectedIndex = 1 Then
                        UpgradeWeeks = 78
                        UpgradeCost = 4290000
                    End If
                ElseIf TempRideLevel = 4 Then
                    UpgradeWeeks = 52
                    UpgradeCost = UpgradeWeeks * 60000 '52 is the number of weeks in a year & 60000 is the cost per week = $3,120,000
                End If
                If Int(UpgradeWeeks / GameFile.TurnSpeed) = UpgradeWeeks / GameFile.TurnSpeed Then
                    labTime.Text = UpgradeWeeks & " weeks (" & Int(UpgradeWeeks / GameFile.TurnSpeed) & " turns)"
                Else
                    labTime.Text = UpgradeWeeks & " weeks (" & Int(UpgradeWeeks / GameFile.TurnSpeed) + 1 & " turns)"
                End If
                labCost.Text = "$" & Format(UpgradeCost, "0,000")
            Else
                butConfirm.Visible = False
                labTime.Text = CompanyList.Item(CompanyLoaded).GetRnDWeeksLeft(SelectedRideID) * -1 & " weeks left"
                labCost.Text = ""
            End If
        End If
    End Sub

    Public Sub ShowNewsGrid()
        Dim i As Integer

        'This sub loads the News DataGridView into the panel, it is also used to add news items
        'Rows can not be added at the when your form loads so has to be delayed to this call.

        NewsGrid.Visible = False
        ' Columns and rows are both cleared because FormResized calls this on every resize, and
        ' without clearing each call would add another column and repeat the rows.
        NewsGridTable.Columns.Clear()
        NewsGridTable.Clear()

        'Add Column and format it
        NewsGridTable.Columns.Add("", GetType(System.String))
        NewsGridSource.DataSource = NewsGridTable
        NewsGrid.DataSource = NewsGridSource
        ' The column is made 20 pixels narrower than the grid itself.
        NewsGrid.Columns(0).Width = NewsGrid.Width - 20

        ' Only transactions from the previous game week (GameWeek - 1) are listed.
        For i = 1 To TransactionList.Count
            If TransactionList.Item(i).GameWeek = GameFile.GameWeek - 1 Then
                NewsGridTable.Rows.Add(TransactionList.Item(i).GetAction)
            End If
        Next

        NewsGrid.Visible = True

    End Sub

End Class
