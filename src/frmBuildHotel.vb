''' <summary>
''' Lets the player design a new resort hotel, prices the design live, and on confirmation turns it
''' into a project with shop and dining attractions, a transaction record and a charge against the
''' loaded company. SetupForm fills the pick lists and calls SetupVariables, which resets the design
''' and recalculates. After that, every control's change handler calls UpdateForm, and the five tier
''' checkboxes call UpdateAttractions, which rebuilds the allowed amenity counts first. UpdateForm
''' leaves its totals in class fields that butConfirm_Click and FinalizeBuild read without
''' recomputing. The shared redrawingstuff flag suppresses recalculation while code is changing
''' controls in batches.
''' </summary>
Public Class frmBuildHotel

    ''' <summary>
    ''' Total dollar cost of the current design as last computed by UpdateForm: rooms plus both
    ''' amenity totals plus land bought. butConfirm_Click compares it with the company's money, and
    ''' FinalizeBuild charges it and reports it.
    ''' </summary>
    Dim TempCost As Long
    ''' <summary>
    ''' Land needed in square feet: pool area, amenity areas, room footprint, a tier allowance and
    ''' the spacing factor. FinalizeBuild records it as the project's owned and used land and adds
    ''' it to the company's LandOwned.
    ''' </summary>
    Dim TempLandRequired As Long
    ''' <summary>
    ''' Pool area in square feet. It is rooms times a per-tier figure, or 0 when no pool is checked.
    ''' It counts toward TempLandRequired and is stored as the project's PoolSF.
    ''' </summary>
    Dim TempPoolSF As Long
    ''' <summary>
    ''' Number of acres to buy, not dollars: Int(TempLandRequired / 43000) + 1, so it is at least 1.
    ''' The dollar amount is this times GameFile.LandCost.
    ''' </summary>
    Dim TempLandCost As Long

    ''' <summary>
    ''' Gate shared by the change handlers. While it is False they skip recalculation, so a batch of
    ''' programmatic control changes does not trigger one UpdateForm pass per control. The tier
    ''' checkbox handlers still run UpdateAttractions while it is False.
    ''' </summary>
    Dim redrawingstuff As Boolean
    Dim TempLength As String

    ''' <summary>
    ''' Build time in weeks from UpdateForm. FinalizeBuild gives it to the project and to every
    ''' attraction as TurnsLeft.
    ''' </summary>
    Dim TempWeeks As Short

    Dim TempAmens(0 To 3, 0 To 3) As Short 'Which amens are selected?
    ''' <summary>
    ''' Dollar cost of each priced amenity, written by UpdateForm and read by FinalizeBuild as
    ''' AttractionCost. Row 1 is shops, 2 food courts and 3 restaurants; the column is the slot 1 to
    ''' 3. Index 0 is not touched by the reset loop or the pricing.
    ''' </summary>
    Dim TempAmenCosts(0 To 3, 0 To 3) As Long 'How much are the chosen amens?
    ''' <summary>
    ''' Square feet of each priced amenity, with the same layout as TempAmenCosts. FinalizeBuild
    ''' copies these into each attraction's LandUsed.
    ''' </summary>
    Dim TempAmenSizes(0 To 3, 0 To 3) As Long 'What is the land use of each usable amen?

    ''' <summary>
    ''' Backing lists for the count combos cmbShops, cmbFoodCourt and cmbRestaurant.
    ''' UpdateAttractions clears and refills them whenever the tier changes.
    ''' </summary>
    Dim ListOfShops As ArrayList = New ArrayList
    Dim ListOfFoodCourt As ArrayList = New ArrayList
    Dim ListOfRestaurants As ArrayList = New ArrayList
    Dim ListOfBars As ArrayList = New ArrayList
    Dim ListOfClubs As ArrayList = New ArrayList

    ''' <summary>
    ''' Makes the form an MDI child of frmBackground and centres it over that form's area. The form
    ''' is hidden while Left and Top change so it is not drawn at its first position and then moved.
    ''' </summary>
    Private Sub frmBuildHotel_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Me.MdiParent = frmBackground

        Me.Visible = False
        ' Example: a background 1000 wide at Left 0 with a 760-wide form gives Left = 0 + Int(240
        ' / 2) = 120. Int drops any half pixel from an odd difference.
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)
        Me.Visible = True

    End Sub

    ''' <summary>
    ''' Closes without building. Nothing is written to ProjectList, AttractionList, TransactionList
    ''' or the company before FinalizeBuild, so cancelling discards the design.
    ''' </summary>
    Private Sub butCancel_Click(sender As Object, e As System.EventArgs) Handles butCancel.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills every pick list, then calls SetupVariables to set defaults and run the first
    ''' recalculation. All nine size combos get the same five entries, so SelectedIndex 0 to 4
    ''' drives the area formulas in UpdateForm and the capacities in FinalizeBuild. Their selection
    ''' is not set here and stays at -1 until the player picks a size.
    ''' </summary>
    Public Sub SetupForm()

        cmbSpacing.Items.Clear()
        cmbSpacing.Items.Add("Tight")
        cmbSpacing.Items.Add("Average")
        cmbSpacing.Items.Add("Open")
        ' Average is the default. In UpdateForm, index 0 (Tight) cuts land by 10% and index 2
        ' (Open) adds 10%. FinalizeBuild stores the index itself as the project's Spacing.
        cmbSpacing.SelectedIndex = 1

        ' Star theme index 0 to 4 gives a per-room cost factor of 1.0 to 2.0 and a whole star
        ' level of 1 to 5 in UpdateForm. FinalizeBuild stores index + 1 as ThemeLevel and
        ' SpaRating.
        cmbHotelTheme.Items.Clear()
        cmbHotelTheme.Items.Add("1 star")
        cmbHotelTheme.Items.Add("2 star")
        cmbHotelTheme.Items.Add("3 star")
        cmbHotelTheme.Items.Add("4 star")
        cmbHotelTheme.Items.Add("5 star")

        cmbShop1.Items.Clear()
        cmbShop1.Items.Add("Very Small")
        cmbShop1.Items.Add("Small")
        cmbShop1.Items.Add("Average")
        cmbShop1.Items.Add("Large")
        cmbShop1.Items.Add("Very Large")
        txtShop1.Text = ""

        cmbShop2.Items.Clear()
        cmbShop2.Items.Add("Very Small")
        cmbShop2.Items.Add("Small")
        cmbShop2.Items.Add("Average")
        cmbShop2.Items.Add("Large")
        cmbShop2.Items.Add("Very Large")
        txtShop2.Text = ""

        cmbShop3.Items.Clear()
        cmbShop3.Items.Add("Very Small")
        cmbShop3.Items.Add("Small")
        cmbShop3.Items.Add("Average")
        cmbShop3.Items.Add("Large")
        cmbShop3.Items.Add("Very Large")
        txtShop3.Text = ""

        cmbFoodCourt1.Items.Clear()
        cmbFoodCourt1.Items.Add("Very Small")
        cmbFoodCourt1.Items.Add("Small")
        cmbFoodCourt1.Items.Add("Average")
        cmbFoodCourt1.Items.Add("Large")
        cmbFoodCourt1.Items.Add("Very Large")
        txtFoodCourt1.Text = ""

        cmbFoodCourt2.Items.Clear()
        cmbFoodCourt2.Items.Add("Very Small")
        cmbFoodCourt2.Items.Add("Small")
        cmbFoodCourt2.Items.Add("Average")
        cmbFoodCourt2.Items.Add("Large")
        cmbFoodCourt2.Items.Add("Very Large")
        txtFoodCourt2.Text = ""

        cmbFoodCourt3.Items.Clear()
        cmbFoodCourt3.Items.Add("Very Small")
        cmbFoodCourt3.Items.Add("Small")
        cmbFoodCourt3.Items.Add("Average")
        cmbFoodCourt3.Items.Add("Large")
        cmbFoodCourt3.Items.Add("Very Large")
        txtFoodCourt3.Text = ""

        cmbRestaurant1.Items.Clear()
        cmbRestaurant1.Items.Add("Very Small")
        cmbRestaurant1.Items.Add("Small")
        cmbRestaurant1.Items.Add("Average")
        cmbRestaurant1.Items.Add("Large")
        cmbRestaurant1.Items.Add("Very Large")
        txtRestaurant1.Text = ""

        cmbRestaurant2.Items.Clear()
        cmbRestaurant2.Items.Add("Very Small")
        cmbRestaurant2.Items.Add("Small")
        cmbRestaurant2.Items.Add("Average")
        cmbRestaurant2.Items.Add("Large")
        cmbRestaurant2.Items.Add("Very Large")
        txtRestaurant2.Text = ""

        cmbRestaurant3.Items.Clear()
        cmbRestaurant3.Items.Add("Very Small")
        cmbRestaurant3.Items.Add("Small")
        cmbRestaurant3.Items.Add("Average")
        cmbRestaurant3.Items.Add("Large")
        cmbRestaurant3.Items.Add("Very Large")
        txtRestaurant3.Text = ""

        ' FinalizeBuild stores SelectedIndex + 1 as the shop's AttractionTheme, so this order
        ' fixes the theme numbers 1 to 7 for the three shop type combos.
        cmbShop1Type.Items.Clear()
        cmbShop1Type.Items.Add("General")
        cmbShop1Type.Items.Add("Clothing")
        cmbShop1Type.Items.Add("Souvenirs")
        cmbShop1Type.Items.Add("Jewlery")
        cmbShop1Type.Items.Add("Kids")
        cmbShop1Type.Items.Add("Art")
        cmbShop1Type.Items.Add("Market")

        cmbShop2Type.Items.Clear()
        cmbShop2Type.Items.Add("General")
        cmbShop2Type.Items.Add("Clothing")
        cmbShop2Type.Items.Add("Souvenirs")
        cmbShop2Type.Items.Add("Jewlery")
        cmbShop2Type.Items.Add("Kids")
        cmbShop2Type.Items.Add("Art")
        cmbShop2Type.Items.Add("Market")

        cmbShop3Type.Items.Clear()
        cmbShop3Type.Items.Add("General")
        cmbShop3Type.Items.Add("Clothing")
        cmbShop3Type.Items.Add("Souvenirs")
        cmbShop3Type.Items.Add("Jewlery")
        cmbShop3Type.Items.Add("Kids")
        cmbShop3Type.Items.Add("Art")
        cmbShop3Type.Items.Add("Market")


        cmbFoodCourt1Type.Items.Clear()
        cmbFoodCourt2Type.Items.Clear()
        cmbFoodCourt3Type.Items.Clear()
        cmbRestaurant1Type.Items.Clear()
        cmbRestaurant2Type.Items.Clear()
        cmbRestaurant3Type.Items.Clear()
        ' The same 30 names, in GetFoodType order, go into all six dining type combos.
        ' SelectedIndex + 1 in FinalizeBuild therefore gives back the number that was passed to
        ' GetFoodType.
        Dim FoodTypeName As String
        For i As Short = 1 To 30
            FoodTypeName = GetFoodType(i)
            cmbFoodCourt1Type.Items.Add(FoodTypeName)
            cmbFoodCourt2Type.Items.Add(FoodTypeName)
            cmbFoodCourt3Type.Items.Add(FoodTypeName)
            cmbRestaurant1Type.Items.Add(FoodTypeName)
            cmbRestaurant2Type.Items.Add(FoodTypeName)
            cmbRestaurant3Type.Items.Add(FoodTypeName)
        Next
        ' Runs only after every combo is filled, because its recalculation reads cmbSpacing,
        ' cmbHotelTheme and the size combos.
        SetupVariables()
    End Sub


    ''' <summary>
    ''' Resets the design to a 50-room, 1-star Economy resort named New Resort, clears amenity slots
    ''' 1 to 3 of both arrays, and recalculates. redrawingstuff is False during the control changes
    ''' so their handlers do not recalculate with half-set values. Checking chkEconomy when it was
    ''' not already checked still raises its handler, which runs UpdateAttractions.
    ''' UpdateAttractions sets redrawingstuff back to True before its own UpdateForm.
    ''' </summary>
    Private Sub SetupVariables()
        TempCost = 0
        TempLandRequired = 0
        For x As Integer = 1 To 3
            For j As Integer = 1 To 3
                TempAmens(x, j) = 0
                TempAmenCosts(x, j) = 0
                TempAmenSizes(x, j) = 0
            Next
        Next
        redrawingstuff = False
        txtName.Text = "New Resort"
        ' The integer is turned into the text "50"; txtRooms_TextChanged acts on it only when
        ' redrawingstuff is True.
        txtRooms.Text = 50
        txtPrice.Text = 0
        chkEconomy.CheckState = CheckState.Checked
        chkValue.CheckState = CheckState.Unchecked
        chkModerate.CheckState = CheckState.Unchecked
        chkDeluxe.CheckState = CheckState.Unchecked
        chkLuxury.CheckState = CheckState.Unchecked

        cmbHotelTheme.SelectedIndex = 0
        redrawingstuff = True

        ' A final recalculation makes the labels match these defaults whether or not the handlers
        ' above recalculated.
        UpdateForm()
    End Sub

    ''' <summary>
    ''' Blocks the build only when TempCost exceeds the company's money; an equal amount is allowed
    ''' and leaves Money at 0. TempCost is the figure from the last UpdateForm, and FinalizeBuild
    ''' charges that same figure.
    ''' </summary>
    Private Sub butConfirm_Click(sender As Object, e As System.EventArgs) Handles butConfirm.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        If TempCost > CompanyList.Item(CompanyLoaded).Money Then
            MsgBox("You do not have enough money for this project")
            Exit Sub
        End If

        FinalizeBuild()

    End Sub


    ''' <summary>
    ''' The five tier boxes act as one radio group. On a user change, the flag is cleared and the
    ''' states are forced so that only this box is checked. Each forced change that actually flips
    ''' another box raises that box's handler, which skips its block but still runs
    ''' UpdateAttractions. Clicking the box that is already checked unchecks it, and this block
    ''' checks it again, so one tier always stays selected.
    ''' </summary>
    Private Sub chkEconomy_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkEconomy.CheckedChanged
        If redrawingstuff = True Then
            redrawingstuff = False
            chkEconomy.CheckState = CheckState.Checked
            chkValue.CheckState = CheckState.Unchecked
            chkModerate.CheckState = CheckState.Unchecked
            chkDeluxe.CheckState = CheckState.Unchecked
            chkLuxury.CheckState = CheckState.Unchecked
            redrawingstuff = True
        End If

        ' Rebuilds the count lists for whichever tier ends up checked, resets the amenity choices,
        ' and recalculates.
        UpdateAttractions()
    End Sub

    ''' <summary>
    ''' Same radio-group handling as chkEconomy_CheckedChanged, with Value forced on and the other
    ''' four forced off.
    ''' </summary>
    Private Sub chkValue_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkValue.CheckedChanged
        If redrawingstuff = True Then
            redrawingstuff = False
            chkEconomy.CheckState = CheckState.Unchecked
            chkValue.CheckState = CheckState.Checked
            chkModerate.CheckState = CheckState.Unchecked
            chkDeluxe.CheckState = CheckState.Unchecked
            chkLuxury.CheckState = CheckState.Unchecked
            redrawingstuff = True
        End If
        UpdateAttractions()
    End Sub

    ''' <summary>
    ''' Radio-group handling with Moderate forced on. Flipping the other boxes raises their
    ''' handlers, as described for Economy.
    ''' </summary>
    Private Sub chkModerate_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkModerate.CheckedChanged
        If redrawingstuff = True Then
            redrawingstuff = False
            chkEconomy.CheckState = CheckState.Unchecked
            chkValue.CheckState = CheckState.Unchecked
            chkModerate.CheckState = CheckState.Checked
            chkDeluxe.CheckState = CheckState.Unchecked
            chkLuxury.CheckState = CheckState.Unchecked
            redrawingstuff = True
        End If
        UpdateAttractions()
    End Sub

    ''' <summary>
    ''' Radio-group handling with Deluxe forced on, which also lets UpdateAttractions enable the spa
    ''' and the deluxe pool.
    ''' </summary>
    Private Sub chkDeluxe_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkDeluxe.CheckedChanged
        If redrawingstuff = True Then
            redrawingstuff = False
            chkEconomy.CheckState = CheckState.Unchecked
            chkValue.CheckState = CheckState.Unchecked
            chkModerate.CheckState = CheckState.Unchecked
            chkDeluxe.CheckState = CheckState.Checked
            chkLuxury.CheckState = CheckState.Unchecked
            redrawingstuff = True
        End If
        UpdateAttractions()
    End Sub

    ''' <summary>
    ''' Radio-group handling with Luxury forced on, the only tier that offers three of each amenity.
    ''' </summary>
    Private Sub chkLuxury_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkLuxury.CheckedChanged
        If redrawingstuff = True Then
            redrawingstuff = False
            chkEconomy.CheckState = CheckState.Unchecked
            chkValue.CheckState = CheckState.Unchecked
            chkModerate.CheckState = CheckState.Unchecked
            chkDeluxe.CheckState = CheckState.Unchecked
            chkLuxury.CheckState = CheckState.Checked
            redrawingstuff = True
        End If
        UpdateAttractions()
    End Sub

    ''' <summary>
    ''' Rebuilds the three count combos for the checked tier and resets every amenity choice, so a
    ''' tier switch never keeps options the new tier does not offer. Allowed counts: Economy has
    ''' shops n/a, food courts 0 to 1 and restaurants n/a; Value has shops 0 to 1, food courts 0 to
    ''' 1 and restaurants n/a; Moderate has 0 to 1 of each; Deluxe 0 to 2 of each; Luxury 0 to 3 of
    ''' each. An n/a entry has value 0, the same as 0.
    ''' </summary>
    Private Sub UpdateAttractions()

        ListOfShops.Clear()
        ' DataSource is cleared before Items.Clear because a bound ComboBox does not allow its
        ' Items collection to be changed directly.
        cmbShops.DataSource = Nothing
        cmbShops.Items.Clear()
        ListOfFoodCourt.Clear()
        cmbFoodCourt.DataSource = Nothing
        cmbFoodCourt.Items.Clear()
        ListOfRestaurants.Clear()
        cmbRestaurant.DataSource = Nothing
        cmbRestaurant.Items.Clear()

        If chkEconomy.CheckState = CheckState.Checked Then
            ListOfShops.Add(New ValueDescriptionPair(0, "n/a"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(0, "0"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(1, "1"))
            ListOfRestaurants.Add(New ValueDescriptionPair(0, "n/a"))
        ElseIf chkValue.CheckState = CheckState.Checked Then
            ListOfShops.Add(New ValueDescriptionPair(0, "0"))
            ListOfShops.Add(New ValueDescriptionPair(1, "1"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(0, "0"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(1, "1"))
            ListOfRestaurants.Add(New ValueDescriptionPair(0, "n/a"))
        ElseIf chkModerate.CheckState = CheckState.Checked Then
            ListOfShops.Add(New ValueDescriptionPair(0, "0"))
            ListOfShops.Add(New ValueDescriptionPair(1, "1"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(0, "0"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(1, "1"))
            ListOfRestaurants.Add(New ValueDescriptionPair(0, "0"))
            ListOfRestaurants.Add(New ValueDescriptionPair(1, "1"))
        ElseIf chkDeluxe.CheckState = CheckState.Checked Then
            ListOfShops.Add(New ValueDescriptionPair(0, "0"))
            ListOfShops.Add(New ValueDescriptionPair(1, "1"))
            ListOfShops.Add(New ValueDescriptionPair(2, "2"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(0, "0"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(1, "1"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(2, "2"))
            ListOfRestaurants.Add(New ValueDescriptionPair(0, "0"))
            ListOfRestaurants.Add(New ValueDescriptionPair(1, "1"))
            ListOfRestaurants.Add(New ValueDescriptionPair(2, "2"))
        ElseIf chkLuxury.CheckState = CheckState.Checked Then
            ListOfShops.Add(New ValueDescriptionPair(0, "0"))
            ListOfShops.Add(New ValueDescriptionPair(1, "1"))
            ListOfShops.Add(New ValueDescriptionPair(2, "2"))
            ListOfShops.Add(New ValueDescriptionPair(3, "3"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(0, "0"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(1, "1"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(2, "2"))
            ListOfFoodCourt.Add(New ValueDescriptionPair(3, "3"))
            ListOfRestaurants.Add(New ValueDescriptionPair(0, "0"))
            ListOfRestaurants.Add(New ValueDescriptionPair(1, "1"))
            ListOfRestaurants.Add(New ValueDescriptionPair(2, "2"))
            ListOfRestaurants.Add(New ValueDescriptionPair(3, "3"))
        End If

        ' DisplayMember and ValueMember are set before DataSource so the binding uses them at
        ' once. SelectedValue then returns the pair's Value, which UpdateForm and FinalizeBuild
        ' compare with 1, 2 and 3. Assigning DataSource can raise SelectedIndexChanged; the
        ' handlers recalculate only when redrawingstuff is True.
        With cmbShops
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ListOfShops
        End With
        With cmbFoodCourt
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ListOfFoodCourt
        End With
        With cmbRestaurant
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ListOfRestaurants
        End With

        ' Every tier adds at least one entry, so each combo starts on its first entry, whose value
        ' 0 means none of that amenity.
        If cmbShops.Items.Count > 0 Then cmbShops.SelectedIndex = 0
        If cmbFoodCourt.Items.Count > 0 Then cmbFoodCourt.SelectedIndex = 0
        If cmbRestaurant.Items.Count > 0 Then cmbRestaurant.SelectedIndex = 0

        ' The flag is cleared so that resetting the room count and the amenity boxes does not run
        ' UpdateForm once per control. txtRooms_TextChanged also skips its checks while the flag
        ' is False.
        redrawingstuff = False
        txtRooms.Text = "50"

        chkRegPool.CheckState = CheckState.Unchecked
        chkDeluxePool.CheckState = CheckState.Unchecked
        If chkEconomy.CheckState = CheckState.Checked Then
            ' Economy gets no deluxe pool, matching UpdateForm, which prices only chkRegPool for
            ' that tier.
            chkDeluxePool.Enabled = False
        Else
            chkDeluxePool.Enabled = True
        End If
        chkArcade.CheckState = CheckState.Unchecked
        chkShops.CheckState = CheckState.Unchecked
        chkFoodCourt.CheckState = CheckState.Unchecked
        chkRestaurant.CheckState = CheckState.Unchecked
        chkSpa.CheckState = CheckState.Unchecked
        ' The spa is offered only for Deluxe and Luxury, the two tiers for which UpdateForm adds
        ' its cost and land.
        If chkEconomy.CheckState = CheckState.Checked Or chkValue.CheckState = CheckState.Checked Or chkModerate.CheckState = CheckState.Checked Then
            chkSpa.Enabled = False
        Else
            chkSpa.Enabled = True
        End If

        redrawingstuff = True

        ' These character and show boxes only feed HasCharacters and HasPerformers in
        ' FinalizeBuild and play no part in the price.
        chkRest1Char.CheckState = CheckState.Unchecked
        chkRest1Show.CheckState = CheckState.Unchecked
        chkRest2Char.CheckState = CheckState.Unchecked
        chkRest2Show.CheckState = CheckState.Unchecked
        chkRest3Char.CheckState = CheckState.Unchecked
        chkRest3Show.CheckState = CheckState.Unchecked

        ' Slot names are cleared so a name typed under the old tier does not carry over to a slot
        ' that may now be disabled.
        txtShop1.Text = ""
        txtShop2.Text = ""
        txtShop3.Text = ""
        txtFoodCourt1.Text = ""
        txtFoodCourt2.Text = ""
        txtFoodCourt3.Text = ""
        txtRestaurant1.Text = ""
        txtRestaurant2.Text = ""
        txtRestaurant3.Text = ""

        ' The price is blanked; FinalizeBuild reads it with Val, which turns empty text into 0.
        txtPrice.Text = ""

        ' One recalculation covers all of the resets above.
        UpdateForm()

    End Sub

    ''' <summary>
    ''' Recomputes cost, land, build weeks and the summary labels from the current controls, and
    ''' stores the results in the class fields. The order is: enable slot controls for the chosen
    ''' counts; price rooms, pool, arcade and the sized amenities; add the spa; add room footprint,
    ''' tier allowance and spacing to land; then work out acres, weeks and turns. The locals
    ''' TempLargeAmenLand and TempSmallAmenLand hold dollars: the first for shops and dining priced
    ''' per square foot, the second for pool, arcade and spa.
    ''' </summary>
    Private Sub UpdateForm()

        TempCost = 0
        TempLandRequired = 0

        TempWeeks = 0

        Dim TempCurrentCost As Long
        Dim TempLandUse As Long
        Dim TempLargeAmenLand As Long
        Dim TempSmallAmenLand As Long

        TempCurrentCost = 0
        TempLargeAmenLand = 0
        TempSmallAmenLand = 0

        'First, enable/disable attractions depending on selection:
        cmbShop1.Enabled = False
        ' Every slot control starts disabled here and is switched back on below only for the slots
        ' the chosen counts allow.
        cmbShop2.Enabled = False
        cmbShop3.Enabled = False
        cmbShop1Type.Enabled = False
        cmbShop2Type.Enabled = False
        cmbShop3Type.Enabled = False
        txtShop1.Enabled = False
        txtShop2.Enabled = False
        txtShop3.Enabled = False

        cmbFoodCourt1.Enabled = False
        cmbFoodCourt2.Enabled = False
        cmbFoodCourt3.Enabled = False
        cmbFoodCourt1Type.Enabled = False
        cmbFoodCourt2Type.Enabled = False
        cmbFoodCourt3Type.Enabled = False
        txtFoodCourt1.Enabled = False
        txtFoodCourt2.Enabled = False
        txtFoodCourt3.Enabled = False

        cmbRestaurant1.Enabled = False
        cmbRestaurant2.Enabled = False
        cmbRestaurant3.Enabled = False
        cmbRestaurant1Type.Enabled = False
        cmbRestaurant2Type.Enabled = False
        cmbRestaurant3Type.Enabled = False
        txtRestaurant1.Enabled = False
        txtRestaurant2.Enabled = False
        txtRestaurant3.Enabled = False
        chkRest1Show.Enabled = False
        chkRest1Char.Enabled = False

        chkRest2Show.Enabled = False
        chkRest2Char.Enabled = False

        chkRest3Show.Enabled = False
        chkRest3Char.Enabled = False

        ' SelectedValue is the bound pair's Value. A count of n enables slots 1 to n, and a count
        ' of 0 leaves all three shop slots disabled.
        If cmbShops.SelectedValue = 1 Then
            cmbShop1.Enabled = True
            cmbShop1Type.Enabled = True
            txtShop1.Enabled = True
        ElseIf cmbShops.SelectedValue = 2 Then
            cmbShop1.Enabled = True
            cmbShop1Type.Enabled = True
            txtShop1.Enabled = True
            cmbShop2.Enabled = True
            cmbShop2Type.Enabled = True
            txtShop2.Enabled = True
        ElseIf cmbShops.SelectedValue = 3 Then
            cmbShop1.Enabled = True
            cmbShop1Type.Enabled = True
            txtShop1.Enabled = True
            cmbShop2.Enabled = True
            cmbShop2Type.Enabled = True
            txtShop2.Enabled = True
            cmbShop3.Enabled = True
            cmbShop3Type.Enabled = True
            txtShop3.Enabled = True
        End If

        ' Food court slots follow the same count rule as shops.
        If cmbFoodCourt.SelectedValue = 1 Then
            cmbFoodCourt1.Enabled = True
            cmbFoodCourt1Type.Enabled = True
            txtFoodCourt1.Enabled = True
        ElseIf cmbFoodCourt.SelectedValue = 2 Then
            cmbFoodCourt1.Enabled = True
            cmbFoodCourt1Type.Enabled = True
            txtFoodCourt1.Enabled = True
            cmbFoodCourt2.Enabled = True
            cmbFoodCourt2Type.Enabled = True
            txtFoodCourt2.Enabled = True
        ElseIf cmbFoodCourt.SelectedValue = 3 Then
            cmbFoodCourt1.Enabled = True
            cmbFoodCourt1Type.Enabled = True
            txtFoodCourt1.Enabled = True
            cmbFoodCourt2.Enabled = True
            cmbFoodCourt2Type.Enabled = True
            txtFoodCourt2.Enabled = True
            cmbFoodCourt3.Enabled = True
            cmbFoodCourt3Type.Enabled = True
            txtFoodCourt3.Enabled = True
        End If

        ' Restaurants also enable the character and show boxes of each active slot.
        If cmbRestaurant.SelectedValue = 1 Then
            cmbRestaurant1.Enabled = True
            cmbRestaurant1Type.Enabled = True
            txtRestaurant1.Enabled = True
            chkRest1Char.Enabled = True
            chkRest1Show.Enabled = True
        ElseIf cmbRestaurant.SelectedValue = 2 Then
            cmbRestaurant1.Enabled = True
            cmbRestaurant1Type.Enabled = True
            txtRestaurant1.Enabled = True
            cmbRestaurant2.Enabled = True
            cmbRestaurant2Type.Enabled = True
            txtRestaurant2.Enabled = True
            chkRest1Char.Enabled = True
            chkRest1Show.Enabled = True
            chkRest2Char.Enabled = True
            chkRest2Show.Enabled = True
        ElseIf cmbRestaurant.SelectedValue = 3 Then
            cmbRestaurant1.Enabled = True
            cmbRestaurant1Type.Enabled = True
            txtRestaurant1.Enabled = True
            cmbRestaurant2.Enabled = True
            cmbRestaurant2Type.Enabled = True
            txtRestaurant2.Enabled = True
            cmbRestaurant3.Enabled = True
            cmbRestaurant3Type.Enabled = True
            txtRestaurant3.Enabled = True
            chkRest1Char.Enabled = True
            chkRest1Show.Enabled = True
            chkRest2Char.Enabled = True
            chkRest2Show.Enabled = True
            chkRest3Char.Enabled = True
            chkRest3Show.Enabled = True
        End If

        Dim TempStarLevel As Double
        Dim NightPrice As Double
        ' Star factor for the per-room cost: 1 star gives 1.0, 3 star gives 1.5 and 5 star gives
        ' 2.0. For example, Deluxe at 3 star costs Int(105000 * 1.5) = 157,500 per room.
        TempStarLevel = (cmbHotelTheme.SelectedIndex * 0.25) + 1

        ' NightPrice is a tier factor of 1 to 3. It is used only in the amenity rates below and is
        ' not a price shown to the player.
        If chkEconomy.CheckState = CheckState.Checked Then
            NightPrice = 1
            TempCurrentCost = Int(26000 * TempStarLevel)
        ElseIf chkValue.CheckState = CheckState.Checked Then
            NightPrice = 1.5
            TempCurrentCost = Int(44000 * TempStarLevel)
        ElseIf chkModerate.CheckState = CheckState.Checked Then
            NightPrice = 2
            TempCurrentCost = Int(55000 * TempStarLevel)
        ElseIf chkDeluxe.CheckState = CheckState.Checked Then
            NightPrice = 2.5
            TempCurrentCost = Int(105000 * TempStarLevel)
        ElseIf chkLuxury.CheckState = CheckState.Checked Then
            NightPrice = 3
            TempCurrentCost = Int(200000 * TempStarLevel)
        End If

        labPerRoom.Text = "$" & Format(TempCurrentCost, "0,000") & " per room"
        ' From here on the same variable holds a whole star number from 1 to 5, used for the
        ' amenity rates, the spa cost and the build weeks.
        TempStarLevel = cmbHotelTheme.SelectedIndex * 1 + 1

        'Work out costs for roomblocks:
        TempPoolSF = 0
        ' Room cost is the room count read with Val times the per-room cost. Example: 50 rooms at
        ' Economy 1 star gives 50 * 26000 = 1,300,000.
        TempCost = Val(txtRooms.Text) * TempCurrentCost
        ' Pool cost goes into TempSmallAmenLand and pool area into TempPoolSF, both per room.
        ' Example: Economy with 50 rooms and a regular pool costs 50 * 16500 = 825,000 and takes
        ' 50 * 110 = 5,500 sq ft. From Value up, a checked deluxe pool wins over a regular one,
        ' and the two differ only in cost, not area.
        If chkEconomy.CheckState = CheckState.Checked Then
            If chkRegPool.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + (Val(txtRooms.Text) * 16500)
                TempPoolSF = Val(txtRooms.Text) * 110
            End If
        ElseIf chkValue.CheckState = CheckState.Checked Then
            If chkDeluxePool.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + (Val(txtRooms.Text) * 26250)
                TempPoolSF = Val(txtRooms.Text) * 150
            ElseIf chkRegPool.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + (Val(txtRooms.Text) * 22500)
                TempPoolSF = Val(txtRooms.Text) * 150
            End If
        ElseIf chkModerate.CheckState = CheckState.Checked Then
            If chkDeluxePool.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + (Val(txtRooms.Text) * 37000)
                TempPoolSF = Val(txtRooms.Text) * 185
            ElseIf chkRegPool.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + (Val(txtRooms.Text) * 32375)
                TempPoolSF = Val(txtRooms.Text) * 185
            End If
        ElseIf chkDeluxe.CheckState = CheckState.Checked Then
            If chkDeluxePool.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + (Val(txtRooms.Text) * 45000)
                TempPoolSF = Val(txtRooms.Text) * 200
            ElseIf chkRegPool.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + (Val(txtRooms.Text) * 40000)
                TempPoolSF = Val(txtRooms.Text) * 200
            End If
        ElseIf chkLuxury.CheckState = CheckState.Checked Then
            If chkDeluxePool.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + (Val(txtRooms.Text) * 68750)
                TempPoolSF = Val(txtRooms.Text) * 275
            ElseIf chkRegPool.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + (Val(txtRooms.Text) * 61875)
                TempPoolSF = Val(txtRooms.Text) * 275
            End If
        End If
        ' Shows the room cost alone, before amenities and land are added to TempCost further down.
        labRoomCosts.Text = "$" & Format(TempCost, "0,000")
        TempLandRequired = TempLandRequired + TempPoolSF

        ' Arcade cost and area rise with the tier, from 20,000 dollars and 2,000 sq ft for Economy
        ' to 50,000 and 5,000 sq ft for Luxury.
        If chkEconomy.CheckState = CheckState.Checked Then
            If chkArcade.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + 20000
                TempLandRequired = TempLandRequired + 2000
            End If

            ' Food court area is (size index + 1) * 2,800 sq ft: Very Small is 2,800 and Very
            ' Large 14,000. With no size picked the index is -1 and the area is 0. Cost is that
            ' area times the rate Int(125 + star * 5 * NightPrice), truncated before multiplying.
            ' Example: Economy at 1 star gives a rate of 130, so a Very Small court costs 364,000.
            If chkFoodCourt.CheckState = CheckState.Checked Then
                TempLandUse = (cmbFoodCourt1.SelectedIndex + 1) * 100 * 28
                TempLandRequired = TempLandRequired + TempLandUse
                TempLargeAmenLand = TempLargeAmenLand + (Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                TempAmenSizes(2, 1) = TempLandUse
                TempAmenCosts(2, 1) = Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
            End If
        ElseIf chkValue.CheckState = CheckState.Checked Then

            If chkArcade.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + 25000
                TempLandRequired = TempLandRequired + 2500
            End If

            ' Shop area starts at 3,000 sq ft. Each loop step i up to size index + 1 adds 3,000 *
            ' (i - 1), and the fifth step adds 10,000 more. That gives Very Small 3,000, Small
            ' 6,000, Average 12,000, Large 21,000 and Very Large 43,000. With no size picked the
            ' loop does not run and the area stays 3,000.
            If chkShops.CheckState = CheckState.Checked Then
                TempLandUse = 3000 'General Store
                For i As Integer = 1 To cmbShop1.SelectedIndex + 1
                    TempLandUse = TempLandUse + (3000 * (i - 1))
                    If i = 5 Then TempLandUse = TempLandUse + 10000 'Add large amount of space for X5 store...
                Next
                TempLandRequired = TempLandRequired + TempLandUse
                ' The shop rate per square foot is Int(80 + star * 5 * NightPrice). Value at 1
                ' star gives Int(87.5) = 87, so a Small shop costs 6,000 * 87 = 522,000.
                TempLargeAmenLand = TempLargeAmenLand + (Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                ' Fills row 1, slot 1, which FinalizeBuild uses for the first shop attraction.
                TempAmenSizes(1, 1) = TempLandUse
                TempAmenCosts(1, 1) = Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
            End If

            If chkFoodCourt.CheckState = CheckState.Checked Then
                ' Same food court area and rate as in the Economy tier, with NightPrice 1.5
                ' raising the rate.
                TempLandUse = (cmbFoodCourt1.SelectedIndex + 1) * 100 * 28 'Is food court size...
                TempLandRequired = TempLandRequired + TempLandUse
                TempLargeAmenLand = TempLargeAmenLand + (Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                TempAmenSizes(2, 1) = TempLandUse
                TempAmenCosts(2, 1) = Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
            End If

        ElseIf chkModerate.CheckState = CheckState.Checked Then

            If chkArcade.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + 30000
                TempLandRequired = TempLandRequired + 3000
            End If

            If chkShops.CheckState = CheckState.Checked Then
                TempLandUse = 3000 'General Store
                For i As Integer = 1 To cmbShop1.SelectedIndex + 1
                    TempLandUse = TempLandUse + (3000 * (i - 1))
                    If i = 5 Then TempLandUse = TempLandUse + 10000 'Add large amount of space for X5 store...
                Next
                TempLandRequired = TempLandRequired + TempLandUse
                TempLargeAmenLand = TempLargeAmenLand + (Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                TempAmenSizes(1, 1) = TempLandUse
                TempAmenCosts(1, 1) = Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
            End If

            If chkFoodCourt.CheckState = CheckState.Checked Then
                TempLandUse = (cmbFoodCourt1.SelectedIndex + 1) * 100 * 28 'Is food court size...
                TempLandRequired = TempLandRequired + TempLandUse
                TempLargeAmenLand = TempLargeAmenLand + (Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                TempAmenSizes(2, 1) = TempLandUse
                TempAmenCosts(2, 1) = Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
            End If

            ' Restaurant area is (size index + 1) * 3,200 sq ft at the rate Int(135 + star * 5 *
            ' NightPrice). Moderate at 1 star gives a rate of 145, so an Average restaurant costs
            ' 9,600 * 145 = 1,392,000.
            If chkRestaurant.CheckState = CheckState.Checked Then
                TempLandUse = (cmbRestaurant1.SelectedIndex + 1) * 100 * 32 'Is restaurant size...
                TempLandRequired = TempLandRequired + TempLandUse
                TempLargeAmenLand = TempLargeAmenLand + (Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                TempAmenSizes(3, 1) = TempLandUse
                TempAmenCosts(3, 1) = Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
            End If

        ElseIf chkDeluxe.CheckState = CheckState.Checked Then

            If chkArcade.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + 40000
                TempLandRequired = TempLandRequired + 4000
            End If

            If chkShops.CheckState = CheckState.Checked Then
                TempLandUse = 3000 'General Store
                For i As Integer = 1 To cmbShop1.SelectedIndex + 1
                    TempLandUse = TempLandUse + (3000 * (i - 1))
                    If i = 5 Then TempLandUse = TempLandUse + 10000 'Add large amount of space for X5 store...
                Next
                TempLandRequired = TempLandRequired + TempLandUse
                TempLargeAmenLand = TempLargeAmenLand + (Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                TempAmenSizes(1, 1) = TempLandUse
                TempAmenCosts(1, 1) = Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse

                ' Deluxe offers at most two shops, so a second slot is priced only when the count
                ' is exactly 2, using the same size steps read from cmbShop2.
                If cmbShops.SelectedValue = 2 Then
                    TempLandUse = 3000 'General Store
                    For i As Integer = 1 To cmbShop2.SelectedIndex + 1
                        TempLandUse = TempLandUse + (3000 * (i - 1))
                        If i = 5 Then TempLandUse = TempLandUse + 10000 'Add large amount of space for X5 store...
                    Next
                    TempLandRequired = TempLandRequired + TempLandUse
                    TempLargeAmenLand = TempLargeAmenLand + (Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                    TempAmenSizes(1, 2) = TempLandUse
                    TempAmenCosts(1, 2) = Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
                End If

            End If

            If chkFoodCourt.CheckState = CheckState.Checked Then
                TempLandUse = (cmbFoodCourt1.SelectedIndex + 1) * 100 * 28 'Is food court size...
                TempLandRequired = TempLandRequired + TempLandUse
                TempLargeAmenLand = TempLargeAmenLand + (Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                TempAmenSizes(2, 1) = TempLandUse
                TempAmenCosts(2, 1) = Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse

                ' Second food court for a Deluxe count of 2, sized from cmbFoodCourt2 and stored
                ' in slot 2.
                If cmbFoodCourt.SelectedValue = 2 Then
                    TempLandUse = (cmbFoodCourt2.SelectedIndex + 1) * 100 * 28 'Is food court size...
                    TempLandRequired = TempLandRequired + TempLandUse
                    TempLargeAmenLand = TempLargeAmenLand + (Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                    TempAmenSizes(2, 2) = TempLandUse
                    TempAmenCosts(2, 2) = Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
                End If

            End If

            If chkRestaurant.CheckState = CheckState.Checked Then
                TempLandUse = (cmbRestaurant1.SelectedIndex + 1) * 100 * 32 'Is restaurant size...
                TempLandRequired = TempLandRequired + TempLandUse
                TempLargeAmenLand = TempLargeAmenLand + (Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                TempAmenSizes(3, 1) = TempLandUse
                TempAmenCosts(3, 1) = Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse

                ' Second restaurant for a Deluxe count of 2, sized from cmbRestaurant2 and stored
                ' in slot 2.
                If cmbRestaurant.SelectedValue = 2 Then
                    TempLandUse = (cmbRestaurant2.SelectedIndex + 1) * 100 * 32 'Is restaurant size...
                    TempLandRequired = TempLandRequired + TempLandUse
                    TempLargeAmenLand = TempLargeAmenLand + (Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                    TempAmenSizes(3, 2) = TempLandUse
                    TempAmenCosts(3, 2) = Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
                End If

            End If


        ElseIf chkLuxury.CheckState = CheckState.Checked Then

            ' Luxury allows up to three of each amenity: slot 2 is priced for counts of 2 or 3,
            ' and slot 3 only for 3.
            If chkArcade.CheckState = CheckState.Checked Then
                TempSmallAmenLand = TempSmallAmenLand + 50000
                TempLandRequired = TempLandRequired + 5000
            End If

            If chkShops.CheckState = CheckState.Checked Then
                TempLandUse = 3000 'General Store
                For i As Integer = 1 To cmbShop1.SelectedIndex + 1
                    TempLandUse = TempLandUse + (3000 * (i - 1))
                    If i = 5 Then TempLandUse = TempLandUse + 10000 'Add large amount of space for X5 store...
                Next
                TempLandRequired = TempLandRequired + TempLandUse
                TempLargeAmenLand = TempLargeAmenLand + (Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                TempAmenSizes(1, 1) = TempLandUse
                TempAmenCosts(1, 1) = Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse

                ' Second shop for a count of 2 or 3.
                If cmbShops.SelectedValue >= 2 Then
                    TempLandUse = 3000 'General Store
                    For i As Integer = 1 To cmbShop2.SelectedIndex + 1
                        TempLandUse = TempLandUse + (3000 * (i - 1))
                        If i = 5 Then TempLandUse = TempLandUse + 10000 'Add large amount of space for X5 store...
                    Next
                    TempLandRequired = TempLandRequired + TempLandUse
                    TempLargeAmenLand = TempLargeAmenLand + (Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                    TempAmenSizes(1, 2) = TempLandUse
                    TempAmenCosts(1, 2) = Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
                End If

                ' Third shop only for the full count of 3, stored in column 3 for the third shop
                ' attraction.
                If cmbShops.SelectedValue = 3 Then
                    TempLandUse = 3000 'General Store
                    For i As Integer = 1 To cmbShop3.SelectedIndex + 1
                        TempLandUse = TempLandUse + (3000 * (i - 1))
                        If i = 5 Then TempLandUse = TempLandUse + 10000 'Add large amount of space for X5 store...
                    Next
                    TempLandRequired = TempLandRequired + TempLandUse
                    TempLargeAmenLand = TempLargeAmenLand + (Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                    TempAmenSizes(1, 3) = TempLandUse
                    TempAmenCosts(1, 3) = Int(80 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
                End If

            End If

            If chkFoodCourt.CheckState = CheckState.Checked Then
                TempLandUse = (cmbFoodCourt1.SelectedIndex + 1) * 100 * 28 'Is food court size...
                TempLandRequired = TempLandRequired + TempLandUse
                TempLargeAmenLand = TempLargeAmenLand + (Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                TempAmenSizes(2, 1) = TempLandUse
                TempAmenCosts(2, 1) = Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse

                ' Second food court for a count of 2 or 3.
                If cmbFoodCourt.SelectedValue >= 2 Then
                    TempLandUse = (cmbFoodCourt2.SelectedIndex + 1) * 100 * 28 'Is food court size...
                    TempLandRequired = TempLandRequired + TempLandUse
                    TempLargeAmenLand = TempLargeAmenLand + (Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                    TempAmenSizes(2, 2) = TempLandUse
                    TempAmenCosts(2, 2) = Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
                End If

                ' Third food court only for a count of 3.
                If cmbFoodCourt.SelectedValue = 3 Then
                    TempLandUse = (cmbFoodCourt3.SelectedIndex + 1) * 100 * 28 'Is food court size...
                    TempLandRequired = TempLandRequired + TempLandUse
                    TempLargeAmenLand = TempLargeAmenLand + (Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                    TempAmenSizes(2, 3) = TempLandUse
                    TempAmenCosts(2, 3) = Int(125 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
                End If

            End If

            If chkRestaurant.CheckState = CheckState.Checked Then
                TempLandUse = (cmbRestaurant1.SelectedIndex + 1) * 100 * 32 'Is restaurant size...
                TempLandRequired = TempLandRequired + TempLandUse
                TempLargeAmenLand = TempLargeAmenLand + (Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                TempAmenSizes(3, 1) = TempLandUse
                TempAmenCosts(3, 1) = Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse

                ' Second restaurant for a count of 2 or 3.
                If cmbRestaurant.SelectedValue >= 2 Then
                    TempLandUse = (cmbRestaurant2.SelectedIndex + 1) * 100 * 32 'Is restaurant size...
                    TempLandRequired = TempLandRequired + TempLandUse
                    TempLargeAmenLand = TempLargeAmenLand + (Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                    TempAmenSizes(3, 2) = TempLandUse
                    TempAmenCosts(3, 2) = Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
                End If

                ' Third restaurant only for a count of 3.
                If cmbRestaurant.SelectedValue = 3 Then
                    TempLandUse = (cmbRestaurant3.SelectedIndex + 1) * 100 * 32 'Is restaurant size...
                    TempLandRequired = TempLandRequired + TempLandUse
                    TempLargeAmenLand = TempLargeAmenLand + (Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse)
                    TempAmenSizes(3, 3) = TempLandUse
                    TempAmenCosts(3, 3) = Int(135 + (TempStarLevel * 5 * NightPrice)) * TempLandUse
                End If

            End If


        End If

        ' The spa adds 86,000 sq ft and star * 400,000 + 500,000 dollars; at 3 star that is
        ' 1,700,000. It is priced only in the two tiers where chkSpa can be enabled.
        If chkDeluxe.CheckState = CheckState.Checked Then
            If chkSpa.CheckState = CheckState.Checked Then
                TempLandRequired = TempLandRequired + 86000
                TempSmallAmenLand = TempSmallAmenLand + ((TempStarLevel * 400000) + 500000)
            End If

        ElseIf chkLuxury.CheckState = CheckState.Checked Then

            If chkSpa.CheckState = CheckState.Checked Then
                TempLandRequired = TempLandRequired + 86000
                TempSmallAmenLand = TempSmallAmenLand + ((TempStarLevel * 400000) + 500000)
            End If

        End If


        ' labSmallAmenCosts shows the total for shops and dining priced per square foot, and
        ' labLargeAmenCosts shows the pool, arcade and spa total. N/A replaces a zero total, which
        ' the 0,000 pattern would show as 0,000; that pattern also pads small sums, so 500 would
        ' read 0,500.
        If TempLargeAmenLand > 0 Then
            labSmallAmenCosts.Text = "$" & Format(TempLargeAmenLand, "0,000")
        Else
            labSmallAmenCosts.Text = "N/A"
        End If

        If TempSmallAmenLand > 0 Then
            labLargeAmenCosts.Text = "$" & Format(TempSmallAmenLand, "0,000")
        Else
            labLargeAmenCosts.Text = "N/A"
        End If

        ' Room footprint is rooms * square feet per room * a factor, and then the whole land total
        ' is raised by a tier allowance. Example: Economy, 50 rooms, regular pool gives 5,500 +
        ' Int(50 * 300 * 1.1) = 22,000, then Int(22,000 * 1.35) = 29,700 sq ft.
        If chkEconomy.CheckState = CheckState.Checked Then
            TempLandRequired = TempLandRequired + Int(Val(txtRooms.Text) * 300 * 1.1)

            ' The average price label is a fixed figure per tier, higher when either pool is
            ' checked. It is not computed from txtPrice.
            If chkRegPool.CheckState = CheckState.Checked Or chkDeluxePool.CheckState = CheckState.Checked Then
                labAvgPrice.Text = "$95 / night"
            Else
                labAvgPrice.Text = "$55 / night"
            End If

            TempLandRequired = Int(TempLandRequired * 1.35) 'Wiggle room
        ElseIf chkValue.CheckState = CheckState.Checked Then
            ' Value uses 405 sq ft per room with a factor of 1.15 and then a 1.45 allowance. The
            ' allowance rises by 0.1 per tier up to 1.75 for Luxury.
            TempLandRequired = TempLandRequired + Int(Val(txtRooms.Text) * 405 * 1.15)
            If chkRegPool.CheckState = CheckState.Checked Or chkDeluxePool.CheckState = CheckState.Checked Then
                labAvgPrice.Text = "$145 / night"
            Else
                labAvgPrice.Text = "$85 / night"
            End If

            TempLandRequired = Int(TempLandRequired * 1.45) 'Wiggle room
        ElseIf chkModerate.CheckState = CheckState.Checked Then
            TempLandRequired = TempLandRequired + Int(Val(txtRooms.Text) * 525 * 1.2)
            If chkRegPool.CheckState = CheckState.Checked Or chkDeluxePool.CheckState = CheckState.Checked Then
                labAvgPrice.Text = "$195 / night"
            Else
                labAvgPrice.Text = "$115 / night"
            End If

            TempLandRequired = Int(TempLandRequired * 1.55) 'Wiggle room
        ElseIf chkDeluxe.CheckState = CheckState.Checked Then
            TempLandRequired = TempLandRequired + Int(Val(txtRooms.Text) * 600 * 1.2)
            If chkRegPool.CheckState = CheckState.Checked Or chkDeluxePool.CheckState = CheckState.Checked Then
                labAvgPrice.Text = "$295 / night"
            Else
                labAvgPrice.Text = "$175 / night"
            End If

            TempLandRequired = Int(TempLandRequired * 1.65) 'Wiggle room
        ElseIf chkLuxury.CheckState = CheckState.Checked Then
            TempLandRequired = TempLandRequired + Int(Val(txtRooms.Text) * 705 * 1.25)
            If chkRegPool.CheckState = CheckState.Checked Or chkDeluxePool.CheckState = CheckState.Checked Then
                labAvgPrice.Text = "$395 / night"
            Else
                labAvgPrice.Text = "$225 / night"
            End If
            TempLandRequired = Int(TempLandRequired * 1.75) 'Wiggle room
        End If

        ' Spacing is applied last. From 29,700 sq ft, Tight gives Int(29,700 * 0.9) = 26,730 and
        ' Open gives Int(29,700 * 1.1) = 32,670; Average leaves it unchanged.
        If cmbSpacing.SelectedIndex = 0 Then
            TempLandRequired = Int(TempLandRequired * 0.9)
        ElseIf cmbSpacing.SelectedIndex = 2 Then
            TempLandRequired = Int(TempLandRequired * 1.1)
        End If


        'Weeks:
        TempWeeks = 30 + (TempStarLevel * 2) + Int(Val(txtRooms.Text) / 50)

        ' Base weeks are 30 + star * 2 + Int(rooms / 50); for example, 1 star with 50 rooms gives
        ' 33. A checked spa adds 10 more weeks.
        If chkSpa.CheckState = CheckState.Checked Then TempWeeks = TempWeeks + 10

        ' One acre is taken as 43,000 sq ft. The + 1 rounds up and also adds an acre at an exact
        ' multiple, so 29,700 sq ft buys 1 acre and 43,000 buys 2.
        TempLandCost = Int(TempLandRequired / 43000) + 1

        ' Land is charged per acre bought, not per square foot used, so small designs pay for a
        ' whole acre.
        TempCost = TempCost + TempLargeAmenLand + TempSmallAmenLand + (TempLandCost * GameFile.LandCost)

        ' Turns are the weeks rounded up to whole turns of GameFile.TurnSpeed weeks. At 4 weeks a
        ' turn, 33 weeks is 8.25 and shows as 9 turns, while 32 weeks shows exactly 8.
        If Int(TempWeeks / GameFile.TurnSpeed) = (TempWeeks / GameFile.TurnSpeed) Then
            labTurns.Text = CStr(TempWeeks) & " weeks (" & Int(TempWeeks / GameFile.TurnSpeed) & " turns)"
        Else
            labTurns.Text = CStr(TempWeeks) & " weeks (" & Int(TempWeeks / GameFile.TurnSpeed) + 1 & " turns)"
        End If

        labCosts.Text = "$" & Format(TempCost, "0,000")
        labPropertyNeeded.Text = Format(TempLandRequired, "0,000") & " SqFt (" & TempLandCost & " acres)"

    End Sub

    'The following procedures are all "UpdateForm" calls:

    Private Sub chkRegPool_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkRegPool.CheckedChanged
        ' This handler and the ones below recalculate on a user change and return at once while
        ' redrawingstuff is False. That lets UpdateAttractions and SetupVariables set many
        ' controls and recalculate once at the end.
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub chkDeluxePool_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkDeluxePool.CheckedChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub chkArcade_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkArcade.CheckedChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub chkShops_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkShops.CheckedChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub chkFoodCourt_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkFoodCourt.CheckedChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub chkRestaurant_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkRestaurant.CheckedChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub chkSpa_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkSpa.CheckedChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    ''' <summary>
    ''' These count combos also raise this event when UpdateAttractions rebinds them; the flag at
    ''' that moment decides whether a recalculation runs.
    ''' </summary>
    Private Sub cmbShops_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbShops.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub cmbShop1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbShop1.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub cmbShop2_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbShop2.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub cmbShop3_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbShop3.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub cmbFoodCourt_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbFoodCourt.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub cmbFoodCourt1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbFoodCourt1.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub cmbFoodCourt2_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbFoodCourt2.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub cmbFoodCourt3_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbFoodCourt3.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub cmbRestaurant_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbRestaurant.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub cmbRestaurant1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbRestaurant1.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub cmbRestaurant2_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbRestaurant2.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    Private Sub cmbRestaurant3_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbRestaurant3.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    ''' <summary>
    ''' The star theme changes both the per-room cost factor and the whole star level used for
    ''' amenity rates, spa cost and weeks.
    ''' </summary>
    Private Sub cmbHotelTheme_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbHotelTheme.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    ''' <summary>
    ''' Empty text, a single space, text Val reads as 0 such as "abc", and zero or negative counts
    ''' are put back to 50; Val reads "12abc" as 12. Setting the text raises this handler again,
    ''' which passes the check and recalculates, and then the outer call recalculates once more.
    ''' </summary>
    Private Sub txtRooms_TextChanged(sender As Object, e As System.EventArgs) Handles txtRooms.TextChanged
        If redrawingstuff = True Then
            If txtRooms.Text = "" Or txtRooms.Text = " " Or Val(txtRooms.Text) <= 0 Then
                txtRooms.Text = "50"
            End If
            UpdateForm()
        End If
    End Sub

    ''' <summary>
    ''' Spacing only scales land, which changes the acre count and therefore the land cost.
    ''' </summary>
    Private Sub cmbSpacing_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbSpacing.SelectedIndexChanged
        If redrawingstuff = False Then Exit Sub
        UpdateForm()
    End Sub

    ''' <summary>
    ''' Turns the last UpdateForm results into game data: the project goes into ProjectList, its
    ''' land onto the company, one attraction per active slot into AttractionList, and a line into
    ''' TransactionList. Then TempCost is deducted, the top bar is updated and the form closes. The
    ''' project must be added before any attraction, because attractions look it up by
    ''' ProjectList.Count. Each attraction must be added before the next is built, because IDs come
    ''' from AttractionList.Count + 1.
    ''' </summary>
    Public Sub FinalizeBuild()

        'This procedure has multiple parts - didn't want to stretch over multiple procedures

        Dim TempTransaction As New clsTransaction 'Transaction log
        Dim TempProject As New clsProject 'Project to be added
        Dim TempAttraction As New clsAttraction
        Dim TempString As String

        Dim TempQualMult As Double

        With TempProject
            .AdvWeek = 0 '0 = no advertising. 1 = advertising 1 time (weeks 1-13 for projects; 14-25 for attractions)
            .Arcade = chkArcade.Checked
            .AutoManage = False 'Whether junior company runs it automatically. Starts off 0 always for player.
            .Capacity = 0 'Max ppl per turn can visit this project - depends on Travel and number of attractions
            .CleanDays = 7 'Out of 7 - percentage of days project was open that is was clean
            .CleanPoints = 100 'In a non-transient project, how clean is it this week? (0-100%)
            .DeluxePool = chkDeluxePool.Checked
            .HoursOpen = 24 'How many hours the project is open daily
            .LandAvail = 0 'How much land is left to build attractions
            ' Owned and used land are both the square feet from UpdateForm, which leaves LandAvail
            ' at 0.
            .LandOwned = TempLandRequired 'How much land does the company own in use here?
            .LandUsed = TempLandRequired 'Land owned that has actual attractions on it
            ' The tier sets QualityLevel 1 to 5 and a fixed LTQ of 0, 200, 400, 600 or 700. Every
            ' attraction copies both values from the project, and both feed its price.
            If chkEconomy.CheckState = CheckState.Checked Then
                .QualityLevel = 1 '1=Economy, 2=Value, 3=Standard, 4=Deluxe, 5=Luxury
                .LTQ = 0 'Quality included from amenities
                TempQualMult = 0.8
            ElseIf chkValue.CheckState = CheckState.Checked Then
                .QualityLevel = 2
                .LTQ = 200
                TempQualMult = 0.9
            ElseIf chkModerate.CheckState = CheckState.Checked Then
                .QualityLevel = 3 '1=Economy, 2=Value, 3=Standard, 4=Deluxe, 5=Luxury
                .LTQ = 400 'Quality included from amenities
                TempQualMult = 1
            ElseIf chkDeluxe.CheckState = CheckState.Checked Then
                .QualityLevel = 4 '1=Economy, 2=Value, 3=Standard, 4=Deluxe, 5=Luxury
                .LTQ = 600 'Quality included from amenities
                TempQualMult = 1.1
            ElseIf chkLuxury.CheckState = CheckState.Checked Then
                .QualityLevel = 5 '1=Economy, 2=Value, 3=Standard, 4=Deluxe, 5=Luxury
                .LTQ = 700 'Quality included from amenities
                TempQualMult = 1.2
            End If
            .MaintStaff = 1
            .MaintWage = GameFile.MinWage_Maint 'Wage for maintenance staff (currently = modGlobal.GameFile.MinWage_Maint)
            ' Val turns the text into the room count; txtRooms_TextChanged keeps that count above
            ' zero.
            .NumRooms = Val(txtRooms.Text) 'How many rooms are here
            .PoolSF = TempPoolSF 'How big the pool facilities are
            .ProjectCost = TempCost
            ' Empty price text gives 0.
            .Price = Val(txtPrice.Text) 'Price per room per week
            .SetProjectBG("grass.jpg") 'Projectbackground
            ' The ID is one past the current count, so once the project is added ProjectList.Count
            ' equals this ID. The attractions below use that count as InProject.
            .ProjectID = ProjectList.Count + 1 'What is the Project's ID?
            .ProjectOwner = CompanyLoaded 'Which company owns this Project?
            .ProjectType = 3
            ' Service staff starts at the tier number: 1 for Economy up to 5 for Luxury.
            .ServiceStaff = .QualityLevel
            .ServiceWage = GameFile.MinWage_Serv 'Wage for service staff (currently = modGlobal.GameFile.MinWage_Serv)
            ' All 1000 attraction slots start at 0, which the slot search below treats as empty,
            ' so the first attraction goes into slot 1.
            For i As Short = 1 To 1000
                .SetAttractionID(0, i) 'fills in all attraction slots with blanks
            Next
            For i As Short = 1 To 50
                .SetZoneName("", i) 'fills in all zone names with blanks
            Next
            .SetProjectName(txtName.Text) 'Project name
            .Spa = chkSpa.Checked
            .SpaRating = cmbHotelTheme.SelectedIndex + 1
            ' Stores the spacing index directly: 0 Tight, 1 Average, 2 Open.
            .Spacing = cmbSpacing.SelectedIndex 'Is project more open(2), average(1) or tight(0)?
            .STQ = 300
            .ThemeLevel = cmbHotelTheme.SelectedIndex + 1
            ' Turns left holds the week count; the label in UpdateForm converts weeks to turns
            ' separately.
            .TurnsLeft = TempWeeks
            .TurnStarted = GameFile.TurnNum
            .TurnCompleted = 0
            .Parade = False 'Whether project has entertainment daily. Starts off 0 always for player.
            .Fireworks = False
            .WaterPageant = False
            .LaserShow = False
            ' The 52 weekly cost and revenue entries all start at 0.
            For i As Short = 1 To 52
                .SetProjectCosts_Advertising(0, i)
                .SetProjectCosts_GenStaff(0, i)
                .SetProjectCosts_Maint(0, i)
                .SetProjectCosts_OpHours(0, i)
                .SetProjectCosts_Ops(0, i)
                .SetProjectCosts_Service(0, i)
                .SetProjectRev_Guests(0, i)
                .SetProjectRev_Sales(0, i)
            Next
        End With

        'Add resort to ProjectList.
        ProjectList.Add(TempProject)

        'Add land.
        CompanyList.Item(CompanyLoaded).LandOwned = CompanyList.Item(CompanyLoaded).LandOwned + TempLandRequired


        ' Shops are built only when the box is checked and the count is above 0; the count then
        ' decides how many slots are built. Each shop takes its cost and land from row 1 of
        ' TempAmenCosts and TempAmenSizes. Capacity is (size index + 1) * 60, from 60 for Very
        ' Small to 300 for Very Large.
        If chkShops.Checked AndAlso cmbShops.SelectedValue > 0 Then
            TempAttraction = New clsAttraction()
            With TempAttraction
                .AttractionCapacity = ((cmbShop1.SelectedIndex + 1) * 60)
                .AttractionCost = TempAmenCosts(1, 1)
                ' The ID is the next number after the current list size, so AttractionList.Add
                ' below must run before another attraction takes an ID.
                .AttractionID = AttractionList.Count + 1
                .AttractionOwner = CompanyLoaded
                .AttractionPrice = 0
                .AttractionTheme = cmbShop1Type.SelectedIndex + 1
                .AttractionThrill = 0
                .AttractionType = 5
                .DailyUsesLeft = 0 'Uses left in the day before maintenance is needed
                .SetDescription("Shopping")
                .HasCharacters = False
                .HasPerformers = False
                ' ProjectList.Count is the new resort's ID because it was the last project added
                ' above.
                .InProject = ProjectList.Count
                .LandUsed = TempAmenSizes(1, 1)
                .LTQ = ProjectList.Item(.InProject).LTQ 'Quality difference from theming
                .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                .Refurb = False
                .Repair = False
                .RideID = 0
                .SetAttractionName(txtShop1.Text)
                .STQ = 300
                .ThemeLevel = cmbHotelTheme.SelectedIndex + 1
                .TurnsLeft = TempWeeks
                .TurnStarted = GameFile.TurnNum
                .TurnCompleted = 0
                For i As Short = 1 To 52 'Reset all weekly costs and revenues
                    .SetAttractionCosts_COGS(0, i)
                    .SetAttractionCosts_Staff(0, i)
                    .SetAttractionRev_Guests(0, i)
                    .SetAttractionRev_Sales(0, i)
                Next
                .SetAttractionPhoto("default.jpg")
                ' Shop price scales with quality: (LTQ + STQ) / 500 * ThemeLevel * (2.9 +
                ' QualityLevel). Example: Luxury at 5 star gives (700 + 300) / 500 * 5 * 7.9 = 79,
                ' and Value at 1 star gives 1 * 1 * 4.9 = 4.9.
                .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.9 + .QualityLevel) 'Set at nominal levels
                ' Links the attraction to the first empty slot of the project. Setting i to 1000
                ' makes Next step past the limit and end the loop. With no empty slot, the
                ' attraction is still added to AttractionList but not linked.
                For i As Short = 1 To 1000
                    If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then 'Empty spot
                        ProjectList.Item(.InProject).SetAttractionID(.AttractionID, i) 'Add attraction to Project
                        i = 1000 'End loop
                    End If
                Next
            End With
            AttractionList.Add(TempAttraction)

            ' Second shop for a count of 2 or 3, built from cmbShop2 and column 2 of the arrays.
            If cmbShops.SelectedValue >= 2 Then
                TempAttraction = New clsAttraction()
                With TempAttraction
                    .AttractionCapacity = ((cmbShop2.SelectedIndex + 1) * 60)
                    .AttractionCost = TempAmenCosts(1, 2)
                    .AttractionID = AttractionList.Count + 1
                    .AttractionOwner = CompanyLoaded
                    .AttractionPrice = 0
                    .AttractionTheme = cmbShop2Type.SelectedIndex + 1
                    .AttractionType = 5
                    .AttractionThrill = 0
                    .DailyUsesLeft = 0 'Uses left in the day before maintenance is needed
                    .SetDescription("Shopping")
                    .HasCharacters = False
                    .HasPerformers = False
                    .InProject = ProjectList.Count
                    .LandUsed = TempAmenSizes(1, 2)
                    .LTQ = ProjectList.Item(.InProject).LTQ 'Quality difference from theming
                    .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                    .Refurb = False
                    .Repair = False
                    .RideID = 0
                    .SetAttractionName(txtShop2.Text)
                    .STQ = 300
                    .ThemeLevel = cmbHotelTheme.SelectedIndex + 1
                    .TurnsLeft = TempWeeks
                    .TurnStarted = GameFile.TurnNum
                    .TurnCompleted = 0
                    For i As Short = 1 To 52 'Reset all weekly costs and revenues
                        .SetAttractionCosts_COGS(0, i)
                        .SetAttractionCosts_Staff(0, i)
                        .SetAttractionRev_Guests(0, i)
                        .SetAttractionRev_Sales(0, i)
                    Next
                    .SetAttractionPhoto("default.jpg")
                    .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.9 + .QualityLevel) 'Set at nominal levels
                    For i As Short = 1 To 1000
                        If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then 'Empty spot
                            ProjectList.Item(.InProject).SetAttractionID(.AttractionID, i) 'Add attraction to Project
                            i = 1000 'End loop
                        End If
                    Next
                End With
                AttractionList.Add(TempAttraction)

                ' Third shop only for a count of 3, from cmbShop3 and column 3.
                If cmbShops.SelectedValue = 3 Then
                    TempAttraction = New clsAttraction()
                    With TempAttraction
                        .AttractionCapacity = ((cmbShop3.SelectedIndex + 1) * 60)
                        .AttractionCost = TempAmenCosts(1, 3)
                        .AttractionID = AttractionList.Count + 1
                        .AttractionOwner = CompanyLoaded
                        .AttractionPrice = 0
                        .AttractionTheme = cmbShop3Type.SelectedIndex + 1
                        .AttractionType = 5
                        .AttractionThrill = 0
                        .DailyUsesLeft = 0 'Uses left in the day before maintenance is needed
                        .SetDescription("Shopping")
                        .HasCharacters = False
                        .HasPerformers = False
                        .InProject = ProjectList.Count
                        .LandUsed = TempAmenSizes(1, 3)
                        .LTQ = ProjectList.Item(.InProject).LTQ 'Quality difference from theming
                        .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                        .Refurb = False
                        .Repair = False
                        .RideID = 0
                        .SetAttractionName(txtShop3.Text)
                        .STQ = 300
                        .ThemeLevel = cmbHotelTheme.SelectedIndex + 1
                        .TurnsLeft = TempWeeks
                        .TurnStarted = GameFile.TurnNum
                        .TurnCompleted = 0
                        For i As Short = 1 To 52 'Reset all weekly costs and revenues
                            .SetAttractionCosts_COGS(0, i)
                            .SetAttractionCosts_Staff(0, i)
                            .SetAttractionRev_Guests(0, i)
                            .SetAttractionRev_Sales(0, i)
                        Next
                        .SetAttractionPhoto("default.jpg")
                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.9 + .QualityLevel) 'Set at nominal levels
                        For i As Short = 1 To 1000
                            If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then 'Empty spot
                                ProjectList.Item(.InProject).SetAttractionID(.AttractionID, i) 'Add attraction to Project
                                i = 1000 'End loop
                            End If
                        Next
                    End With
                    AttractionList.Add(TempAttraction)
                End If

            End If

        End If

        ' Food courts follow the same pattern using row 2 of the arrays; capacity is (size index +
        ' 1) * 200, from 200 to 1,000.
        If chkFoodCourt.Checked AndAlso cmbFoodCourt.SelectedValue > 0 Then
            TempAttraction = New clsAttraction()
            With TempAttraction
                .AttractionCapacity = ((cmbFoodCourt1.SelectedIndex + 1) * 100 * 2)
                .AttractionCost = TempAmenCosts(2, 1)
                .AttractionID = AttractionList.Count + 1
                .AttractionOwner = CompanyLoaded
                .AttractionPrice = 0
                .AttractionTheme = cmbFoodCourt1Type.SelectedIndex + 1
                .AttractionType = 2
                .AttractionThrill = 0
                .DailyUsesLeft = 0 'Uses left in the day before maintenance is needed
                .SetDescription("Quick Service Restaurant")
                .HasCharacters = False
                .HasPerformers = False
                .InProject = ProjectList.Count
                .LandUsed = TempAmenSizes(2, 1)
                .LTQ = ProjectList.Item(.InProject).LTQ 'Quality difference from theming
                .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                .Refurb = False
                .Repair = False
                .RideID = 0
                .SetAttractionName(txtFoodCourt1.Text)
                .STQ = 300
                .ThemeLevel = cmbHotelTheme.SelectedIndex + 1
                .TurnsLeft = TempWeeks
                .TurnStarted = GameFile.TurnNum
                .TurnCompleted = 0
                For i As Short = 1 To 52 'Reset all weekly costs and revenues
                    .SetAttractionCosts_COGS(0, i)
                    .SetAttractionCosts_Staff(0, i)
                    .SetAttractionRev_Guests(0, i)
                    .SetAttractionRev_Sales(0, i)
                Next
                .SetAttractionPhoto("default.jpg")
                ' The food court price factor is 1 + 0.4 * QualityLevel. Example: Economy at 1
                ' star gives (0 + 300) / 500 * 1 * 1.4 = 0.84.
                .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (1 + (0.4 * .QualityLevel)) 'Set at nominal levels
                For i As Short = 1 To 1000
                    If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then 'Empty spot
                        ProjectList.Item(.InProject).SetAttractionID(.AttractionID, i) 'Add attraction to Project
                        i = 1000 'End loop
                    End If
                Next
            End With
            AttractionList.Add(TempAttraction)

            ' Second food court for a count of 2 or 3.
            If cmbFoodCourt.SelectedValue >= 2 Then
                TempAttraction = New clsAttraction()
                With TempAttraction
                    .AttractionCapacity = ((cmbFoodCourt2.SelectedIndex + 1) * 100 * 2)
                    .AttractionCost = TempAmenCosts(2, 2)
                    .AttractionID = AttractionList.Count + 1
                    .AttractionOwner = CompanyLoaded
                    .AttractionPrice = 0
                    .AttractionTheme = cmbFoodCourt2Type.SelectedIndex + 1
                    .AttractionType = 2
                    .AttractionThrill = 0
                    .DailyUsesLeft = 0 'Uses left in the day before maintenance is needed
                    .SetDescription("Quick Service Restaurant")
                    .HasCharacters = False
                    .HasPerformers = False
                    .InProject = ProjectList.Count
                    .LandUsed = TempAmenSizes(2, 2)
                    .LTQ = ProjectList.Item(.InProject).LTQ 'Quality difference from theming
                    .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                    .Refurb = False
                    .Repair = False
                    .RideID = 0
                    .SetAttractionName(txtFoodCourt2.Text)
                    .STQ = 300
                    .ThemeLevel = cmbHotelTheme.SelectedIndex + 1
                    .TurnsLeft = TempWeeks
                    .TurnStarted = GameFile.TurnNum
                    .TurnCompleted = 0
                    For i As Short = 1 To 52 'Reset all weekly costs and revenues
                        .SetAttractionCosts_COGS(0, i)
                        .SetAttractionCosts_Staff(0, i)
                        .SetAttractionRev_Guests(0, i)
                        .SetAttractionRev_Sales(0, i)
                    Next
                    .SetAttractionPhoto("default.jpg")
                    .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (1 + (0.4 * .QualityLevel)) 'Set at nominal levels
                    For i As Short = 1 To 1000
                        If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then 'Empty spot
                            ProjectList.Item(.InProject).SetAttractionID(.AttractionID, i) 'Add attraction to Project
                            i = 1000 'End loop
                        End If
                    Next
                End With
                AttractionList.Add(TempAttraction)

                ' Third food court only for a count of 3.
                If cmbFoodCourt.SelectedValue = 3 Then
                    TempAttraction = New clsAttraction()
                    With TempAttraction
                        .AttractionCapacity = ((cmbFoodCourt3.SelectedIndex + 1) * 100 * 2)
                        .AttractionCost = TempAmenCosts(2, 3)
                        .AttractionID = AttractionList.Count + 1
                        .AttractionOwner = CompanyLoaded
                        .AttractionPrice = 0
                        .AttractionTheme = cmbFoodCourt3Type.SelectedIndex + 1
                        .AttractionType = 2
                        .AttractionThrill = 0
                        .DailyUsesLeft = 0 'Uses left in the day before maintenance is needed
                        .SetDescription("Quick Service Restaurant")
                        .HasCharacters = False
                        .HasPerformers = False
                        .InProject = ProjectList.Count
                        .LandUsed = TempAmenSizes(2, 3)
                        .LTQ = ProjectList.Item(.InProject).LTQ 'Quality difference from theming
                        .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                        .Refurb = False
                        .Repair = False
                        .RideID = 0
                        .SetAttractionName(txtFoodCourt3.Text)
                        .STQ = 300
                        .ThemeLevel = cmbHotelTheme.SelectedIndex + 1
                        .TurnsLeft = TempWeeks
                        .TurnStarted = GameFile.TurnNum
                        .TurnCompleted = 0
                        For i As Short = 1 To 52 'Reset all weekly costs and revenues
                            .SetAttractionCosts_COGS(0, i)
                            .SetAttractionCosts_Staff(0, i)
                            .SetAttractionRev_Guests(0, i)
                            .SetAttractionRev_Sales(0, i)
                        Next
                        .SetAttractionPhoto("default.jpg")
                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (1 + (0.4 * .QualityLevel)) 'Set at nominal levels
                        For i As Short = 1 To 1000
                            If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then 'Empty spot
                                ProjectList.Item(.InProject).SetAttractionID(.AttractionID, i) 'Add attraction to Project
                                i = 1000 'End loop
                            End If
                        Next
                    End With
                    AttractionList.Add(TempAttraction)
                End If

            End If

        End If


        ' Restaurants use row 3 of the arrays. Capacity is (size index + 1) * 100, and the slot's
        ' character and show boxes set HasCharacters and HasPerformers; shops and food courts
        ' always get False for both.
        If chkRestaurant.Checked AndAlso cmbRestaurant.SelectedValue > 0 Then
            TempAttraction = New clsAttraction()
            With TempAttraction
                .AttractionCapacity = ((cmbRestaurant1.SelectedIndex + 1) * 100)
                .AttractionCost = TempAmenCosts(3, 1)
                .AttractionID = AttractionList.Count + 1
                .AttractionOwner = CompanyLoaded
                .AttractionPrice = 0
                .AttractionTheme = cmbRestaurant1Type.SelectedIndex + 1
                .AttractionType = 3
                .AttractionThrill = 0
                .DailyUsesLeft = 0 'Uses left in the day before maintenance is needed
                .SetDescription("Full Service Restaurant")
                .HasCharacters = chkRest1Char.Checked
                .HasPerformers = chkRest1Show.Checked
                .InProject = ProjectList.Count
                .LandUsed = TempAmenSizes(3, 1)
                .LTQ = ProjectList.Item(.InProject).LTQ 'Quality difference from theming
                .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                .Refurb = False
                .Repair = False
                .RideID = 0
                .SetAttractionName(txtRestaurant1.Text)
                .STQ = 300
                .ThemeLevel = cmbHotelTheme.SelectedIndex + 1
                .TurnsLeft = TempWeeks
                .TurnStarted = GameFile.TurnNum
                .TurnCompleted = 0
                For i As Short = 1 To 52 'Reset all weekly costs and revenues
                    .SetAttractionCosts_COGS(0, i)
                    .SetAttractionCosts_Staff(0, i)
                    .SetAttractionRev_Guests(0, i)
                    .SetAttractionRev_Sales(0, i)
                Next
                .SetAttractionPhoto("default.jpg")
                ' The restaurant price factor is 2.4 + 1.25 * QualityLevel. Example: Moderate at 3
                ' star gives (400 + 300) / 500 * 3 * 6.15 = 25.83.
                .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.4 + (1.25 * .QualityLevel)) 'Set at nominal levels
                For i As Short = 1 To 1000
                    If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then 'Empty spot
                        ProjectList.Item(.InProject).SetAttractionID(.AttractionID, i) 'Add attraction to Project
                        i = 1000 'End loop
                    End If
                Next
            End With
            AttractionList.Add(TempAttraction)

            ' Second restaurant for a count of 2 or 3; LandUsed is set earlier in this block than
            ' in the others, and nothing in between reads it.
            If cmbRestaurant.SelectedValue >= 2 Then
                TempAttraction = New clsAttraction()
                With TempAttraction
                    .AttractionCapacity = ((cmbRestaurant2.SelectedIndex + 1) * 100)
                    .AttractionCost = TempAmenCosts(3, 2)
                    .LandUsed = TempAmenSizes(3, 2)
                    .AttractionID = AttractionList.Count + 1
                    .AttractionOwner = CompanyLoaded
                    .AttractionPrice = 0
                    .AttractionTheme = cmbRestaurant2Type.SelectedIndex + 1
                    .AttractionType = 3
                    .AttractionThrill = 0
                    .DailyUsesLeft = 0 'Uses left in the day before maintenance is needed
                    .SetDescription("Full Service Restaurant")
                    .HasCharacters = chkRest2Char.Checked
                    .HasPerformers = chkRest2Show.Checked
                    .InProject = ProjectList.Count
                    .LTQ = ProjectList.Item(.InProject).LTQ 'Quality difference from theming
                    .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                    .Refurb = False
                    .Repair = False
                    .RideID = 0
                    .SetAttractionName(txtRestaurant2.Text)
                    .STQ = 300
                    .ThemeLevel = cmbHotelTheme.SelectedIndex + 1
                    .TurnsLeft = TempWeeks
                    .TurnStarted = GameFile.TurnNum
                    .TurnCompleted = 0
                    For i As Short = 1 To 52 'Reset all weekly costs and revenues
                        .SetAttractionCosts_COGS(0, i)
                        .SetAttractionCosts_Staff(0, i)
                        .SetAttractionRev_Guests(0, i)
                        .SetAttractionRev_Sales(0, i)
                    Next
                    .SetAttractionPhoto("default.jpg")
                    .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.4 + (1.25 * .QualityLevel)) 'Set at nominal levels
                    For i As Short = 1 To 1000
                        If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then 'Empty spot
                            ProjectList.Item(.InProject).SetAttractionID(.AttractionID, i) 'Add attraction to Project
                            i = 1000 'End loop
                        End If
                    Next
                End With
                AttractionList.Add(TempAttraction)

                ' Third restaurant only for a count of 3.
                If cmbRestaurant.SelectedValue = 3 Then
                    TempAttraction = New clsAttraction()
                    With TempAttraction
                        .AttractionCapacity = ((cmbRestaurant3.SelectedIndex + 1) * 100)
                        .AttractionCost = TempAmenCosts(3, 3)
                        .AttractionID = AttractionList.Count + 1
                        .AttractionOwner = CompanyLoaded
                        .AttractionPrice = 0
                        .AttractionTheme = cmbRestaurant3Type.SelectedIndex + 1
                        .AttractionType = 3
                        .AttractionThrill = 0
                        .DailyUsesLeft = 0 'Uses left in the day before maintenance is needed
                        .SetDescription("Full Service Restaurant")
                        .HasCharacters = chkRest3Char.Checked
                        .HasPerformers = chkRest3Show.Checked
                        .InProject = ProjectList.Count
                        .LandUsed = TempAmenSizes(3, 3)
                        .LTQ = ProjectList.Item(.InProject).LTQ 'Quality difference from theming
                        .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                        .Refurb = False
                        .Repair = False
                        .RideID = 0
                        .SetAttractionName(txtRestaurant3.Text)
                        .STQ = 300
                        .ThemeLevel = cmbHotelTheme.SelectedIndex + 1
                        .TurnsLeft = TempWeeks
                        .TurnStarted = GameFile.TurnNum
                        .TurnCompleted = 0
                        For i As Short = 1 To 52 'Reset all weekly costs and revenues
                            .SetAttractionCosts_COGS(0, i)
                            .SetAttractionCosts_Staff(0, i)
                            .SetAttractionRev_Guests(0, i)
                            .SetAttractionRev_Sales(0, i)
                        Next
                        .SetAttractionPhoto("default.jpg")
                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.4 + (1.25 * .QualityLevel)) 'Set at nominal levels
                        For i As Short = 1 To 1000
                            If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then 'Empty spot
                                ProjectList.Item(.InProject).SetAttractionID(.AttractionID, i) 'Add attraction to Project
                                i = 1000 'End loop
                            End If
                        Next
                    End With
                    AttractionList.Add(TempAttraction)
                End If

            End If

        End If


        ' The message reports the week count and the final TempCost, land included.
        TempString = CompanyList.Item(CompanyLoaded).GetCompanyName & " began work on " & txtName.Text & ". The resort is expected to be completed in " & TempWeeks & " weeks at a cost of $" & Format(TempCost, "0,000")
        'Set up the Transaction:
        TempTransaction = New clsTransaction
        ' Logged against the loaded company for the current game week and year.
        With TempTransaction
            .CompanyID = CompanyLoaded
            .GameWeek = GameFile.GameWeek
            .GameYear = GameFile.GameYear
            .SetAction(TempString)
        End With
        TransactionList.Add(TempTransaction)

        'Charge the company
        CompanyList.Item(CompanyLoaded).Money = CompanyList.Item(CompanyLoaded).Money - TempCost
        ' The cost is split across two company totals that add up to TempCost: land dollars go to
        ' LandCost and the rest to NewAttractionCost. Example: a TempCost of 2,000,000 with 1 acre
        ' at a LandCost of 100,000 adds 100,000 and 1,900,000.
        CompanyList.Item(CompanyLoaded).LandCost = CompanyList.Item(CompanyLoaded).LandCost + (TempLandCost * GameFile.LandCost)
        CompanyList.Item(CompanyLoaded).NewAttractionCost = CompanyList.Item(CompanyLoaded).NewAttractionCost + (TempCost - (TempLandCost * GameFile.LandCost))

        ' The top bar shows the new balance; the #,##0 pattern gives no leading zeros, unlike the
        ' 0,000 pattern used in this form's labels.
        frmTopBar.labMoney.Text = "$" & Format(CompanyList.Item(CompanyLoaded).Money, "#,##0")

        ' Closes only after the charge and every record above are complete.
        Me.Close()

    End Sub

End Class
