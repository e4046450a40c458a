''' <summary>
''' Lets the player set up a new water park: its size, spacing, theme, quality, closing time, build
''' weeks and entry fee. It shows a running cost and a turn estimate, then creates the project and
''' charges the company when the player confirms. SetupForm must run first; it fills the combo boxes
''' and calls ResetOptions, which writes the defaults and turns on CanCalc. After that, each input
''' handler clamps its value and reruns CalculateCosts, which leaves LandNeeded, CostPerSF and Weeks
''' in fields. FinalizeBuild then reads those fields to build a clsProject, log a clsTransaction and
''' update the company's money and land totals.
''' </summary>
Public Class frmBuildWaterPark
    ''' <summary>
    ''' Stays False until ResetOptions sets it, so the change handlers fired while the first
    ''' defaults are written skip CalculateCosts.
    ''' </summary>
    Dim CanCalc As Boolean
    ''' <summary>
    ''' ThemeModify runs from 1 to 5 and QualModify from 1 to 3 in steps of 0.5; both multiply the
    ''' build part of the cost.
    ''' </summary>
    Dim ThemeModify, QualModify As Double
    ''' <summary>
    ''' Acres; every square-foot figure uses 43000 square feet per acre.
    ''' </summary>
    Dim LandNeeded As Long
    ''' <summary>
    ''' Holds the whole project cost in dollars rather than a per-square-foot rate; confirm compares
    ''' it with the company's money and FinalizeBuild deducts it.
    ''' </summary>
    Dim CostPerSF As Long
    Dim Weeks As Short

    Private Sub frmBuildWaterPark_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdiParent = frmBackground

        Visible = False

        ' Centres the child form over frmBackground using half of each size difference.
        Left = frmBackground.Left + Int((frmBackground.Width - Width) / 2)
        Top = frmBackground.Top + Int((frmBackground.Height - Height) / 2)

        Visible = True
    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCancel.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Close()
    End Sub

    Public Sub SetupForm()
        cmbSpacing.Items.Clear()
        cmbSpacing.Items.Add("Tight")
        cmbSpacing.Items.Add("Average")
        cmbSpacing.Items.Add("Open")
        cmbSpacing.SelectedIndex = 1

        cmbClose.Items.Clear()
        cmbClose.Items.Add("5 pm")
        cmbClose.Items.Add("7 pm")
        cmbClose.SelectedIndex = 1

        cmbParkTheme.Items.Clear()
        cmbParkTheme.Items.Add("1 star")
        cmbParkTheme.Items.Add("2 star")
        cmbParkTheme.Items.Add("3 star")
        cmbParkTheme.Items.Add("4 star")
        cmbParkTheme.Items.Add("5 star")

        cmbParkQuality.Items.Clear()
        cmbParkQuality.Items.Add("1 star")
        cmbParkQuality.Items.Add("2 star")
        cmbParkQuality.Items.Add("3 star")
        cmbParkQuality.Items.Add("4 star")
        cmbParkQuality.Items.Add("5 star")

        labTurns.Text = ""
        labCosts.Text = ""

        ' Runs only after the combo boxes have items, because ResetOptions selects index 0 in the
        ' theme and quality lists.
        ResetOptions()
    End Sub

    Private Sub ResetOptions()
        txtParkName.Text = "New Water Park"
        cmbParkTheme.SelectedIndex = 0
        cmbParkQuality.SelectedIndex = 0

        txtAcres.Text = 25
        txtWeeks.Text = 53
        ' Int rounds down, giving 13 turns for 53 weeks at TurnSpeed 4; the CalculateCosts call
        ' below rewrites this label with the rounded-up value of 14.
        labTurns.Text = "weeks (" & Int(53 / GameFile.TurnSpeed) & " turns)"
        labAcres.Text = "N/A"
        labCosts.Text = "N/A"

        CostPerSF = 0
        txtAcres.Visible = True
        txtWeeks.Visible = True

        ' Enabled only after all defaults are written, so the call below computes with complete
        ' inputs.
        CanCalc = True
        CalculateCosts()
    End Sub

    Private Sub butConfirm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butConfirm.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        If CostPerSF > CompanyList.Item(CompanyLoaded).Money Then
            MsgBox("You do not have enough money for this project")
            Exit Sub
        End If

        ' The acre handler already replaces blank or non-positive entries with 25, so this check
        ' catches values such as 10 that it leaves alone.
        If Val(txtAcres.Text) < 25 Then
            MsgBox("You cannot build a water park less than 25 acres")
            Exit Sub
        End If

        FinalizeBuild()
    End Sub

    Private Sub txtAcres_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAcres.TextChanged
        ' Blank, zero or negative becomes 25, and anything above 100 becomes 100; writing Text
        ' here fires this handler again with the clamped value, which then passes.
        If Val(txtAcres.Text) <= 0 Or txtAcres.Text = "" Or txtAcres.Text = " " Then
            txtAcres.Text = 25
        ElseIf Val(txtAcres.Text) > 100 Then
            txtAcres.Text = 100
        End If

        If CanCalc Then
            CalculateCosts()
        End If
    End Sub

    Private Sub txtWeeks_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWeeks.TextChanged
        ' The cap keeps the later assignment into the Short field Weeks from overflowing.
        If Val(txtWeeks.Text) <= 0 Or txtWeeks.Text = "" Or txtWeeks.Text = " " Then
            txtWeeks.Text = 52
        ElseIf Val(txtWeeks.Text) > Short.MaxValue Then
            txtWeeks.Text = Short.MaxValue
        End If

        If CanCalc Then
            CalculateCosts()
        End If
    End Sub

    Private Sub txtFee_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFee.TextChanged
        ' The fee is not part of the cost, so no recalculation follows.
        If Val(txtFee.Text) < 0 Or txtFee.Text = " " Or txtFee.Text = "" Then
            txtFee.Text = 0
        End If
    End Sub

    Private Sub CalculateCosts()
        LandNeeded = Val(txtAcres.Text)

        ' Val reads only the leading number, so "30x" counts as 30 acres.
        labAcres.Text = Format(LandNeeded * 43000, "0,000") & " SqFt (" & LandNeeded & " acres)"

        ' Developable area is 60%, 50% or 40% of the land for Tight, Average or Open;
        ' FinalizeBuild repeats the same split for LandAvail.
        If cmbSpacing.SelectedIndex = 0 Then
            labDevAcres.Text = Format(Int(LandNeeded * 43000 * 0.6), "0,000") & " SqFt"
        ElseIf cmbSpacing.SelectedIndex = 1 Then
            labDevAcres.Text = Format(Int(LandNeeded * 43000 * 0.5), "0,000") & " SqFt"
        Else
            labDevAcres.Text = Format(Int(LandNeeded * 43000 * 0.4), "0,000") & " SqFt"
        End If

        If LandNeeded > 0 Then
            butConfirm.Visible = True

            ' Sums acres times the land price, 60% of the footage times 1.25 times both modifiers,
            ' and 4000 per 375 square feet of the other 40%, whatever the spacing. For 25 one-star
            ' acres: 645,000 × 1.25 = 806,250, plus 430,000 / 375 × 4000 ≈ 4,586,667, plus the
            ' land, truncated by Int.
            CostPerSF = Int(GameFile.LandCost * LandNeeded + LandNeeded * 43000 * 0.6 * (1.25 * ThemeModify * QualModify) + LandNeeded * 43000 * 0.4 / 375 * (500 * 8)) 'Build cost 1.25, Ride cost 500 per 375 SF
            labCosts.Text = "$" & Format(CostPerSF, "0,000")

            Weeks = Val(txtWeeks.Text)
            ' Rounds turns up: 52 weeks at TurnSpeed 4 is exactly 13 turns, while 53 weeks gives
            ' 13.25 and shows 14.
            If Int(Weeks / GameFile.TurnSpeed) = Weeks / GameFile.TurnSpeed Then
                labTurns.Text = "weeks (" & Int(Weeks / GameFile.TurnSpeed) & " turns)"
            Else
                labTurns.Text = "weeks (" & Int(Weeks / GameFile.TurnSpeed) + 1 & " turns)"
            End If
        Else
            ' Reached when the acre value converts to 0 as a Long, such as 0.4, which the text
            ' handler lets through because it is above zero.
            CostPerSF = 0
            labCosts.Text = "N/A"
            butConfirm.Visible = False
        End If
    End Sub

    Private Sub cmbParkQuality_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbParkQuality.SelectedIndexChanged
        ' One to five stars map to 1, 1.5, 2, 2.5 and 3.
        QualModify = (cmbParkQuality.SelectedIndex * 0.5) + 1

        If CanCalc Then
            CalculateCosts()
        End If
    End Sub

    Private Sub cmbParkTheme_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbParkTheme.SelectedIndexChanged
        ' One to five stars map to 1 through 5.
        ThemeModify = (cmbParkTheme.SelectedIndex * 1) + 1

        If CanCalc Then
            CalculateCosts()
        End If
    End Sub

    ''' <summary>
    ''' Does no checks of its own and relies on butConfirm_Click and on the fields left by the last
    ''' CalculateCosts.
    ''' </summary>
    Sub FinalizeBuild()
        Dim BuildingLot As Short
        Dim NewAttract As clsAttraction
        Dim NewWCS As clsProject
        Dim cTemp As clsTransaction

        cTemp = New clsTransaction

        NewWCS = New clsProject
        NewAttract = New clsAttraction

        With NewWCS
            .AdvWeek = Nothing
            .Arcade = False
            .AutoManage = False
            .Capacity = Nothing
            .CleanDays = 7
            .CleanPoints = 100
            .DeluxePool = False

            ' A 5 pm close gives 8 open hours and 7 pm gives 10.
            If cmbClose.SelectedIndex = 0 Then
                .HoursOpen = 8
            ElseIf cmbClose.SelectedIndex = 1 Then
                .HoursOpen = 10
            End If

            'Calculate Land Usage for Build
            If cmbSpacing.SelectedIndex = 0 Then '60%
                .LandAvail = Int(LandNeeded * 43000 * 0.6)
            ElseIf cmbSpacing.SelectedIndex = 1 Then '50%
                .LandAvail = Int(LandNeeded * 43000 * 0.5)
            ElseIf cmbSpacing.SelectedIndex = 2 Then '40%
                .LandAvail = Int(LandNeeded * 43000 * 0.4)
            End If

            .LandOwned = LandNeeded * 43000
            .LandUsed = 0

            ' Quality steps by 200 up to four stars, but five stars adds only 100.
            If cmbParkQuality.SelectedIndex = 0 Then
                .LTQ = 0
            ElseIf cmbParkQuality.SelectedIndex = 1 Then
                .LTQ = 200
            ElseIf cmbParkQuality.SelectedIndex = 2 Then
                .LTQ = 400
            ElseIf cmbParkQuality.SelectedIndex = 3 Then
                .LTQ = 600
            ElseIf cmbParkQuality.SelectedIndex = 4 Then
                .LTQ = 700
            End If

            .MaintStaff = 1 '1 per 3 attraction rides
            .MaintWage = GameFile.MinWage_Maint

            .NumRooms = Nothing
            .PoolSF = Nothing
            .Price = Val(txtFee.Text)
            .SetProjectBG("grass.jpg")
            .ProjectCost = CostPerSF
            .ProjectID = ProjectList.Count + 1
            .ProjectOwner = CompanyLoaded
            .ProjectType = 2

            .QualityLevel = cmbParkQuality.SelectedIndex + 1

            .ServiceStaff = .QualityLevel
            .ServiceWage = GameFile.MinWage_Serv

            ' Starts every 1-based slot empty: 1000 attraction IDs, 50 zone names and, below, 52
            ' weekly cost and revenue entries.
            For BuildingLot = 1 To 1000
                .SetAttractionID(0, BuildingLot)
            Next

            For BuildingLot = 1 To 50
                .SetZoneName("", BuildingLot)
            Next

            .SetProjectName(txtParkName.Text)

            .Spa = False
            .SpaRating = 0
            .Spacing = cmbSpacing.SelectedIndex
            .STQ = 300 '300 STQ

            .ThemeLevel = cmbParkTheme.SelectedIndex + 1
            ' Stores the week count from the last CalculateCosts, not the turn count shown on the
            ' form.
            .TurnsLeft = Weeks
            .TurnStarted = GameFile.TurnNum
            .TurnCompleted = 0

            'Events
            .Parade = False
            .Fireworks = False
            .WaterPageant = False
            .LaserShow = False

            For BuildingLot = 1 To 52
                .SetProjectCosts_Advertising(0, BuildingLot)
                .SetProjectCosts_GenStaff(0, BuildingLot)
                .SetProjectCosts_Maint(0, BuildingLot)
                .SetProjectCosts_OpHours(0, BuildingLot)
                .SetProjectCosts_Ops(0, BuildingLot)
                .SetProjectCosts_Service(0, BuildingLot)
                .SetProjectRev_Guests(0, BuildingLot)
                .SetProjectRev_Sales(0, BuildingLot)
            Next
        End With

        ProjectList.Add(NewWCS)

        Dim tempString As String = CompanyList.Item(CompanyLoaded).GetCompanyName & " began work on " & txtParkName.Text & ". The water park is expected to be completed in " & Weeks & " weeks"
        cTemp = New clsTransaction
        cTemp.CompanyID = CompanyLoaded
        cTemp.GameWeek = GameFile.GameWeek
        cTemp.GameYear = GameFile.GameYear
        cTemp.SetAction(tempString)

        TransactionList.Add(cTemp)

        ' The land share goes to LandCost and the rest to NewAttractionCost; because CostPerSF
        ' already went through Int, the two add up exactly to the amount deducted here.
        CompanyList.Item(CompanyLoaded).Money = CompanyList.Item(CompanyLoaded).Money - CostPerSF
        CompanyList.Item(CompanyLoaded).LandOwned = CompanyList.Item(CompanyLoaded).LandOwned + (LandNeeded * 43000)

        CompanyList.Item(CompanyLoaded).LandCost = CompanyList.Item(CompanyLoaded).LandCost + (GameFile.LandCost * LandNeeded)

        CompanyList.Item(CompanyLoaded).NewAttractionCost = CompanyList.Item(CompanyLoaded).NewAttractionCost + (CostPerSF - (GameFile.LandCost * LandNeeded))

        ' The top bar does not refresh on its own, so the new balance is written here before the
        ' form closes.
        frmTopBar.labMoney.Text = "$" & Format(CompanyList.Item(CompanyLoaded).Money, "#,##0")
        Close()
    End Sub
End Class
