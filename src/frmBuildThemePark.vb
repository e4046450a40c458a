''' <summary>
''' Lets the player configure and launch construction of a new theme park, then records it as a
''' project and charges the loaded company. SetupForm must run first: it fills the combo lists and
''' calls SetDefaults, which turns on CheckChanges so that later edits to acreage, weeks, quality,
''' theme or spacing rerun ReCalculate. ReCalculate fills the area, cost and turn labels and stores
''' LandUsed, ProjectCost and ProjectTurns in the form's fields. Confirm checks funds and minimum
''' acreage, then FinalizeBuild reads those fields and the controls to build a clsProject, logs a
''' clsTransaction, updates the company's totals and closes the form.
''' </summary>
Public Class frmBuildThemePark
    'common vars
    Dim CheckChanges As Boolean
    ''' <summary>
    ''' Set from the quality combo as 1 + 0.5 × index, so it ranges from 1 to 3.
    ''' </summary>
    Dim WageCostMultiplier As Double
    ''' <summary>
    ''' Set from the theme combo as index + 1, so it ranges from 1 to 5.
    ''' </summary>
    Dim LandCostMultiplier As Double
    ''' <summary>
    ''' Total cost from the last ReCalculate; Confirm compares it with the company's money and
    ''' FinalizeBuild charges it.
    ''' </summary>
    Dim ProjectCost As Long
    ''' <summary>
    ''' Acreage read by the last ReCalculate; each acre counts as 43000 sq ft throughout the form.
    ''' </summary>
    Dim LandUsed As Long
    ''' <summary>
    ''' Holds the number of weeks typed in txtWeeks, not a turn count.
    ''' </summary>
    Dim ProjectTurns As Short

#Region "Form Load"
    Private Sub frmBuildThemePark_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmBackground
        Me.Visible = False
        ' Centers the form over frmBackground, which is also its MDI parent, while it is hidden.
        ' For example, a 1000-wide background and a 400-wide form give a Left offset of 300.
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)
        Me.Visible = True
    End Sub
#End Region

#Region "Buttons"
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        'close form without saving
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Closing here saves nothing, because a project is only created in FinalizeBuild.
        Me.Close()
    End Sub
#End Region

    Public Sub SetupForm()
        'initialize form
        Me.cmbSpacing.Items.Clear()
        Me.cmbSpacing.Items.Add("Tight")
        Me.cmbSpacing.Items.Add("Average")
        Me.cmbSpacing.Items.Add("Open")
        ' Defaults to Average spacing and a 9 pm close; the theme and quality indexes are set
        ' later in SetDefaults.
        Me.cmbSpacing.SelectedIndex = 1

        Me.cmbClose.Items.Clear()
        Me.cmbClose.Items.Add("5 pm")
        Me.cmbClose.Items.Add("7 pm")
        Me.cmbClose.Items.Add("9 pm")
        Me.cmbClose.Items.Add("11 pm")
        Me.cmbClose.Items.Add("1 am")
        Me.cmbClose.SelectedIndex = 2

        Me.cmbParkTheme.Items.Clear()
        Me.cmbParkTheme.Items.Add("1 star")
        Me.cmbParkTheme.Items.Add("2 star")
        Me.cmbParkTheme.Items.Add("3 star")
        Me.cmbParkTheme.Items.Add("4 star")
        Me.cmbParkTheme.Items.Add("5 star")

        Me.cmbParkQuality.Items.Clear()
        Me.cmbParkQuality.Items.Add("1 star")
        Me.cmbParkQuality.Items.Add("2 star")
        Me.cmbParkQuality.Items.Add("3 star")
        Me.cmbParkQuality.Items.Add("4 star")
        Me.cmbParkQuality.Items.Add("5 star")

        Me.labTurns.Text = ""
        Me.labCosts.Text = ""

        ' Runs last, so every combo already has items when SetDefaults selects its indexes.
        Call SetDefaults()
    End Sub

    Private Sub SetDefaults()
        'set form defaults

        'set basic values to default
        Me.txtParkName.Text = "New Theme Park"
        Me.cmbParkTheme.SelectedIndex = 0
        Me.cmbParkQuality.SelectedIndex = 0

        Me.txtAcres.Text = 50
        Me.txtWeeks.Text = 53
        Me.labTurns.Text = "weeks (" & Int(53 / GameFile.TurnSpeed) & " turns)"
        Me.labAcres.Text = "N/A"
        Me.labCosts.Text = "N/A"
        ProjectCost = 0

        Me.txtAcres.Visible = True
        Me.txtWeeks.Visible = True

        ' Raised only after the defaults are written, so the text and combo changes above do not
        ' trigger recalculations halfway through setup; the single ReCalculate below then
        ' overwrites labTurns and the cost labels.
        CheckChanges = True

        'calculate project costs
        Call ReCalculate()

    End Sub

    Private Sub butConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butConfirm.Click
        'confirm selected options and initiate project
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'check values
        If ProjectCost > CompanyList.Item(CompanyLoaded).Money = True Then
            MsgBox("You do not have enough money for this project")
            Exit Sub
        End If
        ' The acres handler only resets values of zero or less, so entries from 1 to 49 reach this
        ' check and are refused.
        If Val(Me.txtAcres.Text) < 50 Then
            MsgBox("You cannot build a theme park less than 50 acres")
            Exit Sub
        End If

        Call FinalizeBuild()
    End Sub

    Private Sub txtAcres_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAcres.TextChanged
        ' Val returns 0 for non-numeric text, so such text falls back to 50 acres. Values above
        ' 500 are capped. Writing Text fires this handler again, and on that pass the value is
        ' already valid.
        If Val(Me.txtAcres.Text) <= 0 Or Me.txtAcres.Text = "" Or Me.txtAcres.Text = " " Then
            Me.txtAcres.Text = 50
        ElseIf Val(Me.txtAcres.Text) > 500 Then
            Me.txtAcres.Text = 500
        End If

        If CheckChanges = True Then
            Call ReCalculate()
        End If
    End Sub

    Private Sub txtWeeks_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWeeks.TextChanged
        If Val(Me.txtWeeks.Text) <= 0 Or Me.txtWeeks.Text = "" Or Me.txtWeeks.Text = " " Then
            ' Falls back to 52 weeks, while SetDefaults starts the box at 53.
            Me.txtWeeks.Text = 52
        ElseIf Val(Me.txtWeeks.Text) > Short.MaxValue Then
            Me.txtWeeks.Text = Short.MaxValue
        End If

        If CheckChanges = True Then
            Call ReCalculate()
        End If
    End Sub

    Private Sub txtFee_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFee.TextChanged
        ' The fee does not enter the cost formula, so no recalculation happens here; FinalizeBuild
        ' reads it as the park's Price.
        If Val(Me.txtFee.Text) < 0 Or Me.txtFee.Text = " " Or Me.txtFee.Text = "" Then
            Me.txtFee.Text = 0
        End If
    End Sub

    Private Sub ReCalculate()
        'determine total project costs based upon selected parameters
        'and update form

        LandUsed = Val(Me.txtAcres.Text)
        ' For example, 50 acres shows 2,150,000 SqFt.
        Me.labAcres.Text = Format(LandUsed * 43000, "0,000") & " SqFt (" & LandUsed & " acres)"

        ' Tight, Average and Open leave 60%, 50% and 40% of the land developable; with 50 acres at
        ' Average that is 1,075,000 SqFt.
        If Me.cmbSpacing.SelectedIndex = 0 Then
            Me.labDevAcres.Text = Format(Int((LandUsed * 43000) * 0.6), "0,000") & " SqFt"
        ElseIf Me.cmbSpacing.SelectedIndex = 1 Then
            Me.labDevAcres.Text = Format(Int((LandUsed * 43000) * 0.5), "0,000") & " SqFt"
        Else
            Me.labDevAcres.Text = Format(Int((LandUsed * 43000) * 0.4), "0,000") & " SqFt"
        End If

        If LandUsed > 0 = True Then
            Me.butConfirm.Visible = True
            ' The 0.6 and 0.4 shares are fixed here and do not follow the spacing choice. With 50
            ' acres and both multipliers at 1, the costs add up as follows: 2,150,000 × 0.6 × 1.25
            ' = 1,612,500, plus 2,150,000 × 0.4 / 375 × 4000 ≈ 9,173,333, plus 50 ×
            ' GameFile.LandCost. Int then truncates the sum.
            ProjectCost = Int(GameFile.LandCost * LandUsed + LandUsed * 43000 * 0.6 * (1.25 * WageCostMultiplier * LandCostMultiplier) + ((LandUsed * 43000) * 0.4 / 375) * 4000)
            'total cost = (base land cost)(land(financed)) + base maint costs + cost to construct all attractions.
            Me.labCosts.Text = "$" & Format(ProjectCost, "0,000")
            ' txtWeeks_TextChanged caps weeks at 32767, the largest value ProjectTurns (a Short)
            ' can hold.
            ProjectTurns = Val(Me.txtWeeks.Text)
            ' Rounds the turn count up when the weeks do not divide evenly; if TurnSpeed were 4,
            ' 53 weeks would give 13.25 and show 14 turns.
            If Int(ProjectTurns / GameFile.TurnSpeed) = ProjectTurns / GameFile.TurnSpeed Then
                Me.labTurns.Text = "weeks (" & Int(ProjectTurns / GameFile.TurnSpeed) & " turns)"
            Else
                Me.labTurns.Text = "weeks (" & Int(ProjectTurns / GameFile.TurnSpeed) + 1 & " turns)"
            End If

        Else

            ' Clearing the cost and hiding Confirm keeps a park with no land from being started.
            ProjectCost = 0
            Me.labCosts.Text = "N/A"
            Me.butConfirm.Visible = False

        End If

    End Sub

    Private Sub cmbParkQuality_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbParkQuality.SelectedIndexChanged
        'cost multiplier for quality of park
        WageCostMultiplier = (Me.cmbParkQuality.SelectedIndex * 0.5) + 1
        If CheckChanges = True Then
            Call ReCalculate()
        End If
    End Sub

    Private Sub cmbParkTheme_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbParkTheme.SelectedIndexChanged
        'cost multiplier for park theme
        LandCostMultiplier = Me.cmbParkTheme.SelectedIndex * 1 + 1
        If CheckChanges = True Then Call ReCalculate()
    End Sub

    ''' <summary>
    ''' Spacing changes only the developable-area label, not ProjectCost.
    ''' </summary>
    Private Sub cmbSpacing_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSpacing.SelectedIndexChanged
        'pop density between attractions
        If CheckChanges = True Then Call ReCalculate()
    End Sub

    ''' <summary>
    ''' Relies on LandUsed, ProjectCost and ProjectTurns as left by the last ReCalculate, and on the
    ''' combos having valid selections.
    ''' </summary>
    Public Sub FinalizeBuild()
        'creates the new theme park
        Dim Cnt As Short
        Dim newTransaction As New clsTransaction
        Dim newProj As New clsProject
        Dim newAttraction As New clsAttraction

        Dim sAction As String

        With newProj
            .AdvWeek = 0
            .Arcade = False
            .AutoManage = False
            .Capacity = 0
            .CleanDays = 7
            .CleanPoints = 100
            .DeluxePool = False
            ' Maps the five closing times, in index order, to 8, 10, 12, 14 and 16 open hours.
            If Me.cmbClose.SelectedIndex = 0 Then .HoursOpen = 8
            If Me.cmbClose.SelectedIndex = 1 Then .HoursOpen = 10
            If Me.cmbClose.SelectedIndex = 2 Then .HoursOpen = 12
            If Me.cmbClose.SelectedIndex = 3 Then .HoursOpen = 14
            If Me.cmbClose.SelectedIndex = 4 Then .HoursOpen = 16
            ' Uses the same fractions as ReCalculate, so LandAvail matches the developable area
            ' the player was shown.
            If Me.cmbSpacing.SelectedIndex = 0 Then .LandAvail = Int((LandUsed * 43000) * 0.6)
            If Me.cmbSpacing.SelectedIndex = 1 Then .LandAvail = Int((LandUsed * 43000) * 0.5)
            If Me.cmbSpacing.SelectedIndex = 2 Then .LandAvail = Int((LandUsed * 43000) * 0.4)
            .LandOwned = (LandUsed * 43000)
            .LandUsed = 0
            ' LTQ rises in steps of 200 up to 600, then by only 100 to reach 700.
            If Me.cmbParkQuality.SelectedIndex = 0 Then .LTQ = 0
            If Me.cmbParkQuality.SelectedIndex = 1 Then .LTQ = 200
            If Me.cmbParkQuality.SelectedIndex = 2 Then .LTQ = 400
            If Me.cmbParkQuality.SelectedIndex = 3 Then .LTQ = 600
            If Me.cmbParkQuality.SelectedIndex = 4 Then .LTQ = 700
            .MaintStaff = 1
            .MaintWage = GameFile.MinWage_Maint
            .NumRooms = 0
            .PoolSF = 0
            .Price = Val(Me.txtFee.Text)
            .SetProjectBG("grass.jpg")
            .ProjectCost = ProjectCost
            ' Equals the project's 1-based position in ProjectList once the Add below runs.
            .ProjectID = ProjectList.Count + 1
            .ProjectOwner = CompanyLoaded
            .ProjectType = 1
            .QualityLevel = (Me.cmbParkQuality.SelectedIndex + 1)
            ' Service staff starts at the quality level, from 1 to 5.
            .ServiceStaff = .QualityLevel
            .ServiceWage = GameFile.MinWage_Serv


            ' Clears 1000 attraction slots and 50 zone slots so the new project starts with none.
            For Cnt = 1 To 1000   'blank out all attraction data
                .SetAttractionID(0, Cnt)
            Next

            For Cnt = 1 To 50   'blank out all zone data
                .SetZoneName("", Cnt)
            Next

            .SetProjectName(Me.txtParkName.Text)
            .Spa = False
            .SpaRating = 0
            .Spacing = Me.cmbSpacing.SelectedIndex
            .STQ = 300
            .ThemeLevel = (Me.cmbParkTheme.SelectedIndex + 1)
            ' TurnsLeft receives the week count itself, not the rounded turn count shown in
            ' labTurns.
            .TurnsLeft = ProjectTurns
            .TurnStarted = GameFile.TurnNum
            .TurnCompleted = 0
            .Parade = False
            .Fireworks = False
            .WaterPageant = False
            .LaserShow = False

            'financial info
            For Cnt = 1 To 52
                ' Zeroes 52 weekly slots for each cost and revenue series.
                .SetProjectCosts_Advertising(0, Cnt)
                .SetProjectCosts_GenStaff(0, Cnt)
                .SetProjectCosts_Maint(0, Cnt)
                .SetProjectCosts_OpHours(0, Cnt)
                .SetProjectCosts_Ops(0, Cnt)
                .SetProjectCosts_Service(0, Cnt)

                .SetProjectRev_Guests(0, Cnt)
                .SetProjectRev_Sales(0, Cnt)
            Next
        End With

        ProjectList.Add(newProj)

        'write transaction
        sAction = CompanyList.Item(CompanyLoaded).GetCompanyName & " began work on " & Me.txtParkName.Text & ". The theme park is expected to be completed in " & ProjectTurns & " weeks"

        ' Records the start of construction, dated with the current game week and year.
        newTransaction = New clsTransaction
        With newTransaction
            .CompanyID = CompanyLoaded
            .GameWeek = GameFile.GameWeek
            .GameYear = GameFile.GameYear
            .SetAction(sAction)
        End With
        TransactionList.Add(newTransaction)

        'charge company
        CompanyList.Item(CompanyLoaded).Money = CompanyList.Item(CompanyLoaded).Money - ProjectCost
        ' LandOwned grows in square feet, while LandCost grows by the land share of the cost
        ' alone.
        CompanyList.Item(CompanyLoaded).LandOwned = CompanyList.Item(CompanyLoaded).LandOwned + (LandUsed * 43000)
        CompanyList.Item(CompanyLoaded).LandCost = CompanyList.Item(CompanyLoaded).LandCost + (GameFile.LandCost * LandUsed)
        ' Puts the rest of ProjectCost, the part left after the land share, under new attraction
        ' cost, so the two increments add up to the amount charged.
        CompanyList.Item(CompanyLoaded).NewAttractionCost = CompanyList.Item(CompanyLoaded).NewAttractionCost + (ProjectCost - (GameFile.LandCost * LandUsed))

        ' Refreshes the money shown on the top bar after the charge.
        frmTopBar.labMoney.Text = "$" & Format(CompanyList.Item(CompanyLoaded).Money, "#,##0")

        Me.Close()
    End Sub

End Class
