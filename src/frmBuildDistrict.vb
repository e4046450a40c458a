Public Class frmBuildDistrict

    Private critNumeric As Boolean 'Switch to determine if entry should be validated
    Private critWeeks As Double 'multiplier used to calculate final cost
    Private critStar As Double 'multiplier used to calculate final cost
    Private cAcreSize As Long 'size of attraction in terms of acres
    Private cCosts As Long 'total cost of all expenses in attraction
    Private cTurns As Short 'Total number of turns to complete project

    Private Sub frmRateRide_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmBackground
        Me.Visible = False
        ' The form is centred inside frmBackground while hidden, so it first appears already in
        ' place.
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)
        Me.Visible = True
    End Sub

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav") 'Play Button Noise
        Me.Close()
    End Sub

#Region "Setup Form"
    ''' <summary>
    ''' The dropdowns are filled before SetupFields selects index 0 in them, because setting
    ''' SelectedIndex on an empty ComboBox throws.
    ''' </summary>
    Public Sub SetupForm()

        cmbSpacing.Items.Clear()
        cmbSpacing.Items.Add("Tight")
        cmbSpacing.Items.Add("Average")
        cmbSpacing.Items.Add("Open") 'add items to dropdown
        cmbSpacing.SelectedIndex = 1 'set default as average

        cmbClose.Items.Clear()
        cmbClose.Items.Add("5 pm")
        cmbClose.Items.Add("7 pm")
        cmbClose.Items.Add("9 pm")
        cmbClose.Items.Add("11 pm")
        cmbClose.Items.Add("1 am")
        cmbClose.SelectedIndex = 2 'set default as average

        cmbDistrictTheme.Items.Clear()
        cmbDistrictTheme.Items.Add("1 star") 'add itesm to dropdown
        cmbDistrictTheme.Items.Add("2 star")
        cmbDistrictTheme.Items.Add("3 star")
        cmbDistrictTheme.Items.Add("4 star")
        cmbDistrictTheme.Items.Add("5 star")

        cmbDistrictQuality.Items.Clear()
        cmbDistrictQuality.Items.Add("1 star") 'add itesm to dropdown
        cmbDistrictQuality.Items.Add("2 star")
        cmbDistrictQuality.Items.Add("3 star")
        cmbDistrictQuality.Items.Add("4 star")
        cmbDistrictQuality.Items.Add("5 star")

        labTurns.Text = "" : labCosts.Text = ""

        Call SetupFields() 'set all fields to source data

    End Sub
#End Region

#Region "Setup Fields"
    Private Sub SetupFields()
        txtDistrictName.Text = "New District"
        cmbDistrictTheme.SelectedIndex = 0
        cmbDistrictQuality.SelectedIndex = 0
        txtAcres.Text = 25
        txtWeeks.Text = 13
        labTurns.Text = "weeks (" & Int(13 / GameFile.TurnSpeed) & " turns)"
        labAcres.Text = "N/A" : labCosts.Text = "N/A"
        cCosts = 0
        ' critNumeric stays False until the defaults are written. On the first setup, the
        ' TextChanged and SelectedIndexChanged events raised by the lines above therefore skip
        ' Calcs, and Calcs runs once below with every field set.
        txtAcres.Visible = True : txtWeeks.Visible = True : critNumeric = True
        Call Calcs()
    End Sub
#End Region

#Region "Confirm Purchase"
    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butConfirm.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav") 'Play Button Noise
        ' cCosts is the value from the last Calcs run, so it matches what labCosts shows.
        If cCosts > CompanyList.Item(CompanyLoaded).Money Then
            MsgBox("You do not have enough money for this project")
        ElseIf Val(txtAcres.Text) < 25 Then
            MsgBox("You cannot build an entertainment district less than 25 acres")
        Else

            Call FinalizeBuild()

        End If
    End Sub
#End Region

#Region "Text Changed"
    Private Sub txtAcres_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAcres.TextChanged
        ' Empty, non-numeric or non-positive text becomes 25, and text above 200 becomes 200.
        ' Writing Text raises this event again, and that second pass changes nothing. Values from
        ' 1 to 24 are allowed here and are rejected only at confirm.
        If Val(txtAcres.Text) <= 0 Or txtAcres.Text = " " Or txtAcres.Text = "" Then
            txtAcres.Text = 25
        ElseIf Val(txtAcres.Text) > 200 Then
            txtAcres.Text = 200 'limit max input
        End If
        If critNumeric = True Then 'if validation applicable
            Call Calcs() 'update form
        End If
    End Sub

    Private Sub txtWeeks_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtWeeks.TextChanged
        ' Empty or non-positive text becomes 13, and text too large for a Short becomes Short.MaxValue.
        If Val(txtWeeks.Text) <= 0 Or txtWeeks.Text = " " Or txtWeeks.Text = "" Then
            txtWeeks.Text = 13
        ElseIf Val(txtWeeks.Text) >= Short.MaxValue + 0.5 Then
            txtWeeks.Text = Short.MaxValue 'limit max input
        End If
        If critNumeric = True Then 'if validation applicable
            Call Calcs() 'update form
        End If
    End Sub

    Private Sub txtFee_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFee.TextChanged
        ' The fee never calls Calcs, so it does not change the cost. It is only read in
        ' FinalizeBuild.
        If Val(txtFee.Text) < 0 Or txtFee.Text = " " Or txtFee.Text = "" Then
            txtFee.Text = 0
        End If
    End Sub
#End Region

#Region "Calculate"
    Private Sub Calcs()

        cAcreSize = Val(txtAcres.Text)
        ' 43,000 square feet per acre is used throughout this form. For example, 25 acres gives
        ' 1,075,000.
        labAcres.Text = Format(cAcreSize * 43000, "0,000") & " SqFt (" & cAcreSize & " acres)"

        If cmbSpacing.SelectedIndex = 0 Then 'tight
            ' The developable share is 60%, 50% or 40% depending on spacing. The same shares are
            ' used for LandAvail when the project is built. For example, 25 acres at average
            ' spacing gives 537,500.
            labDevAcres.Text = Format(Int(cAcreSize * 43000 * 0.6), "0,000") & " SqFt"
        ElseIf cmbSpacing.SelectedIndex = 1 Then 'average
            labDevAcres.Text = Format(Int(cAcreSize * 43000 * 0.5), "0,000") & " SqFt"
        Else 'open
            labDevAcres.Text = Format(Int(cAcreSize * 43000 * 0.4), "0,000") & " SqFt"
        End If

        If cAcreSize > 0 Then
            butConfirm.Visible = True
            ' Worked example at 25 acres, theme and quality both 1 star (both multipliers 1): the
            ' build term is 25*43000*0.6*1.25 = 806,250 and the last term is 25*43000*0.4/375*4000
            ' ≈ 4,586,667, added to LandCost*25, then truncated by Int. The 0.6 and 0.4 here are
            ' fixed and do not follow the spacing choice.
            cCosts = Int((GameFile.LandCost * cAcreSize) + (cAcreSize * 43000 * 0.6 * ((1.25 * critWeeks * critStar))) + (cAcreSize * 43000 * 0.4 / 375 * 4000))
            labCosts.Text = "$" & Format(cCosts, "0,000")
            cTurns = Val(txtWeeks.Text)
            ' Partial turns round up. For example, 13 weeks at a TurnSpeed of 2 gives 6.5, shown
            ' as 7 turns.
            If Int(cTurns / GameFile.TurnSpeed) = cTurns / GameFile.TurnSpeed Then 'whole turns
                labTurns.Text = "weeks (" & Int(cTurns / GameFile.TurnSpeed) & " turns)"
            Else
                labTurns.Text = "weeks (" & Int(cTurns / GameFile.TurnSpeed) + 1 & " turns)"
            End If
        Else
            cCosts = 0 : labCosts.Text = "N/A" : butConfirm.Visible = False
        End If

    End Sub
#End Region

#Region "Change District Theme"
    Private Sub cmbDistrictTheme_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDistrictTheme.SelectedIndexChanged
        ' Theme index 0 to 4 gives critStar 1 to 5. It stays 0 until the first selection change
        ' fires.
        critStar = cmbDistrictTheme.SelectedIndex * 1 + 1
        If critNumeric = True Then 'if validation applicable
            Call Calcs() 'update form
        End If
    End Sub

    Private Sub cmbDistrictQuality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDistrictQuality.SelectedIndexChanged
        ' Quality index 0 to 4 gives critWeeks 1.0, 1.5, 2.0, 2.5 or 3.0.
        critWeeks = cmbDistrictQuality.SelectedIndex * 0.5 + 1
        If critNumeric = True Then 'if validation applicable
            Call Calcs() 'update form
        End If
    End Sub
#End Region

#Region "Finalize Build"
    Public Sub FinalizeBuild()

        'create dummy variables
        Dim nSequence As Short 'used to count through transaction weeks
        Dim nAttraction As clsAttraction
        Dim myProject As clsProject
        Dim myTransaction As clsTransaction = New clsTransaction
        myProject = New clsProject
        nAttraction = New clsAttraction
        Dim nAction As String
        With myProject 'reset values for detail variables
            .AdvWeek = 0
            .Arcade = False
            .AutoManage = False
            .Capacity = 0
            .CleanDays = 7
            .CleanPoints = 100
            .DeluxePool = False

            'determine hours open
            If cmbClose.SelectedIndex = 0 Then
                ' Each later closing time adds two hours, from 5 pm = 8 to 1 am = 16. Any other
                ' index leaves HoursOpen untouched.
                .HoursOpen = 8
            ElseIf cmbClose.SelectedIndex = 1 Then
                .HoursOpen = 10
            ElseIf cmbClose.SelectedIndex = 2 Then
                .HoursOpen = 12
            ElseIf cmbClose.SelectedIndex = 3 Then
                .HoursOpen = 14
            ElseIf cmbClose.SelectedIndex = 4 Then
                .HoursOpen = 16
            End If

            'determine dev acreage - can be used for rides, season passes, coupons, etc
            If cmbSpacing.SelectedIndex = 0 Then 'tight
                .LandAvail = Int(cAcreSize * 43000 * 0.6)
            ElseIf cmbSpacing.SelectedIndex = 1 Then 'average
                .LandAvail = Int(cAcreSize * 43000 * 0.5)
            ElseIf cmbSpacing.SelectedIndex = 2 Then 'open
                .LandAvail = Int(cAcreSize * 43000 * 0.4)
            End If
            'determine land owned
            .LandOwned = cAcreSize * 43000
            .LandUsed = 0 'reset land used
            'determine landscaping quality
            If cmbDistrictQuality.SelectedIndex = 0 Then 'average
                .LTQ = 0
            ElseIf cmbDistrictQuality.SelectedIndex = 1 Then 'landscape architect
                .LTQ = 200
            ElseIf cmbDistrictQuality.SelectedIndex = 2 Then 'new york
                .LTQ = 400
            ElseIf cmbDistrictQuality.SelectedIndex = 3 Then 'munchkin land
                .LTQ = 600
            ElseIf cmbDistrictQuality.SelectedIndex = 4 Then 'wizard of oz
                .LTQ = 700
            End If
            .MaintStaff = 1
            .MaintWage = GameFile.MinWage_Maint 'min wage
            .NumRooms = 0 'reset number of rooms
            .PoolSF = 0
            .Price = Val(txtFee.Text) 'listed cost
            .SetProjectBG("grass.jpg")
            .ProjectCost = cCosts
            ' IDs start at 1 and equal the project's position in ProjectList after the Add below.
            .ProjectID = ProjectList.Count + 1 'assign unique id
            .ProjectOwner = CompanyLoaded 'set owner
            .ProjectType = 4 'assign attraction type (entertainment district)
            .QualityLevel = cmbDistrictQuality.SelectedIndex + 1 'set to 1-5 star
            .ServiceStaff = .QualityLevel 'set number of service staff equal to quality level by default
            .ServiceWage = GameFile.MinWage_Serv 'set to base entry level wage
            For x As Short = 1 To 1000
                .SetAttractionID(0, x) 'reset existing reference numbers
            Next
            For x As Short = 1 To 50
                .SetZoneName("", x) 'reset zone names
            Next
            .SetProjectName(txtDistrictName.Text)
            .Spa = False 'ride spa
            .SpaRating = 0 'spa rating
            .Spacing = cmbSpacing.SelectedIndex 'landscape spacing
            .STQ = 300 'standard quality level
            .ThemeLevel = cmbDistrictTheme.SelectedIndex + 1 'set theme level to dropdown selection
            ' cTurns holds the week count from txtWeeks, not the rounded turn count shown in
            ' labTurns.
            .TurnsLeft = cTurns 'turns remaining is full ride build time
            .TurnStarted = GameFile.TurnNum 'set start turn to current turn
            .TurnCompleted = 0 'set completion time to 0 to start
            .Parade = False 'ride parade
            .Fireworks = False 'ride fireworks
            .WaterPageant = False 'ride water page
            .LaserShow = False 'ride laser show
            For x As Short = 1 To 52 'count through all weeks in a year and reset cost and revenue tracking
                .SetProjectCosts_Advertising(0, x)
                .SetProjectCosts_GenStaff(0, x)
                .SetProjectCosts_Maint(0, x)
                .SetProjectCosts_OpHours(0, x)
                .SetProjectCosts_Ops(0, x)
                .SetProjectCosts_Service(0, x)
                .SetProjectRev_Guests(0, x)
                .SetProjectRev_Sales(0, x)
            Next
        End With
        ' The project is added and the transaction logged before the money is deducted.
        ProjectList.Add(myProject) 'add newly created record to project collection

        nAction = CompanyList.Item(CompanyLoaded).GetCompanyName & " began work on " & txtDistrictName.Text & ". The district is expected to be completed in " & cTurns & " weeks"
        myTransaction = New clsTransaction
        myTransaction.CompanyID = CompanyLoaded
        myTransaction.GameWeek = GameFile.GameWeek
        myTransaction.GameYear = GameFile.GameYear
        myTransaction.SetAction(nAction)
        TransactionList.Add(myTransaction) 'add transaction
        CompanyList.Item(CompanyLoaded).Money = CompanyList.Item(CompanyLoaded).Money - cCosts
        CompanyList.Item(CompanyLoaded).LandOwned = CompanyList.Item(CompanyLoaded).LandOwned + (cAcreSize * 43000) 'update land owned figure
        ' The land tracker and the attraction tracker below together account for the whole cCosts.
        CompanyList.Item(CompanyLoaded).LandCost = CompanyList.Item(CompanyLoaded).LandCost + (GameFile.LandCost * cAcreSize) 'update land costs tracker
        CompanyList.Item(CompanyLoaded).NewAttractionCost = CompanyList.Item(CompanyLoaded).NewAttractionCost + (cCosts - (GameFile.LandCost * cAcreSize)) 'update new attraction costs tracker
        ' The top bar does not refresh on its own, so the new balance is written here.
        frmTopBar.labMoney.Text = "$" & Format(CompanyList.Item(CompanyLoaded).Money, "#,##0")
        Me.Close()
    End Sub
#End Region

End Class
