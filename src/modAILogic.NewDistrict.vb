' Lets an AI company build a whole entertainment district in one call. It first secures a budget
' from cash on hand or, after a finance-aggressiveness roll, by drawing on half its credit line.
' It then creates a project sized by the company's skill and theme preferences and adds a
' performance theatre, then a movie theatre or a mini-golf course. After that it alternates retail
' and food picks until one no longer fits the project's remaining land or the budget. Each
' attraction goes into AttractionList, takes the first free slot in the newest project, and is
' charged to the project and the company; finally the project's build time is reset and a
' transaction is logged.
Partial Module modAILogic


    ''' <summary>
    ''' The only input is an index into CompanyList. Everything created is appended to the shared
    ''' ProjectList, AttractionList and TransactionList, and the company's Money, LOCAvail,
    ''' LandOwned, LandCost and NewAttractionCost are changed in place. If funding fails, nothing is
    ''' created and no company figures change.
    ''' </summary>
    Private Sub AIAdjustToys4(ByVal lngCompanyNum As Short)
        'this sub will have the AI build a new project if it is flush with
        'cash and wants to go on a building spree

        'declare variables
        Dim intCount As Short
        Dim intRoll As Short
        Dim strTrans As String
        Dim strLetter As String
        Dim strProjectName As String
        Dim sngSkill As Double
        Dim intTQ As Short
        Dim intLandOwned As Short
        Dim lngRideCost As Long
        Dim blnDone As Boolean
        Dim intDesignTQ As Short
        Dim sngTheme As Double
        Dim lngCostPerLand As Long
        Dim lngCurrentCost As Long
        Dim lngTotalCost As Long
        Dim intTurns As Short
        Dim intMaxTurns As Short
        Dim intProjectTurns As Short
        Dim curTrans As New clsTransaction
        Dim curProject As New clsProject
        Dim curAttraction As New clsAttraction
        ' lngCashAvail is a local budget, not the company's Money. It only limits what the retail
        ' and food loop may still build.
        Dim lngCashAvail As Long
        Dim intType As Short
        Dim intCapacity As Short
        Dim blnEnough As Boolean
        Dim intSkill As Short
        Dim intRand As Short
        Dim intThemeLevel As Short

        ' intMaxTurns tracks the longest TurnsLeft among the attractions built below, and later
        ' sets the project's own duration.
        intMaxTurns = 0

        ' The budget scales linearly with skill: SkillSetting 3 gives 150,000,000. The same figure
        ' is both the cash-on-hand threshold and the amount drawn from credit.
        lngCashAvail = CompanyList.Item(lngCompanyNum).SkillSetting * 50000000

        'make sure company has enough cash to do this
        blnEnough = False
        ' If cash on hand already covers the budget, the build goes ahead without borrowing.
        If lngCashAvail <= CompanyList.Item(lngCompanyNum).Money Then
            blnEnough = True
        Else
            ' The roll runs from 1 to 10, so a company with FinanceAgr 7 passes on rolls 1–7,
            ' about 70% of the time.
            intRoll = Int(Rnd() * 10) + 1
            If intRoll <= CompanyList.Item(lngCompanyNum).FinanceAgr Then
                blnEnough = True

                'get LOC for this
                If lngCashAvail <= CompanyList.Item(lngCompanyNum).LOCAvail * 0.5 Then
                    ' Borrowing happens only when the budget is at most half the available credit;
                    ' for example, LOCAvail 400,000,000 allows a 150,000,000 draw. The draw moves
                    ' from LOCAvail into Money.
                    CompanyList.Item(lngCompanyNum).Money += lngCashAvail
                    CompanyList.Item(lngCompanyNum).LOCAvail -= lngCashAvail
                Else
                    ' A passed roll still cancels the build when credit is too short, leaving
                    ' Money and LOCAvail untouched.
                    blnEnough = False
                End If

            End If
        End If

        If blnEnough = True Then

            'spend all cash available on the attractions
            sngSkill = ((CompanyList.Item(lngCompanyNum).SkillSetting) - 1) * 0.5 + 1
            ' sngSkill, computed just before, maps SkillSetting 1–5 to 1.0–3.0 in steps of 0.5.
            ' sngTheme halves ThemePref, rounding up, so ThemePref 6 gives Int(7/2) = 3. Both
            ' multiply most of the costs and build times below.
            sngTheme = Int((CompanyList.Item(lngCompanyNum).ThemePref + 1) / 2)
            ' Ten land units are bought per skill level, and each unit counts as 43000 in
            ' LandOwned, so SkillSetting 3 gives 30 units and 1,290,000.
            intLandOwned = CompanyList.Item(lngCompanyNum).SkillSetting * 10

            ' Project cost is the purchase price (GameFile.LandCost per unit), plus a skill- and
            ' theme-weighted charge on 60% of the area, plus a flat charge on the other 40%. With
            ' 30 units, sngSkill 2 and sngTheme 3, that is 774,000 × 7.5 = 5,805,000 and 516,000 /
            ' 375 × 4000 = 5,504,000, so lngRideCost = LandCost × 30 + 11,309,000.
            lngRideCost = Int(GameFile.LandCost * intLandOwned + intLandOwned * 43000 * 0.6 * ((1.25 * sngSkill) * sngTheme) + intLandOwned * 43000 * 0.4 / 375 * 4000)

            ' Provisional duration is 24 plus 8 per skill level (48 for skill 3). It only serves
            ' as a comparison once the attractions' own build times are known.
            intProjectTurns = 24 + (CompanyList.Item(lngCompanyNum).SkillSetting * 8)

            With curProject
                .AdvWeek = 0
                .Arcade = False
                .AutoManage = True

                .Capacity = 0
                .CleanDays = 7
                .CleanPoints = 100

                .DeluxePool = False

                .HoursOpen = 14

                ' Buildable land shrinks as theme preference rises: 60% for ThemePref up to 2, 50%
                ' up to 8 and 40% above. With 1,290,000 owned and ThemePref 6, LandAvail is
                ' 645,000, and every attraction below subtracts its land from this figure.
                If CompanyList.Item(lngCompanyNum).ThemePref <= 2 Then
                    .LandAvail = Int(intLandOwned * 43000 * 0.6)
                ElseIf CompanyList.Item(lngCompanyNum).ThemePref <= 8 Then
                    .LandAvail = Int(intLandOwned * 43000 * 0.5)
                Else
                    .LandAvail = Int(intLandOwned * 43000 * 0.4)
                End If

                .LandOwned = intLandOwned * 43000
                .LandUsed = 0

                ' LTQ follows quality 1–5 as 0, 200, 400, 600 and 700. Any other SkillSetting
                ' leaves LTQ as the new object had it.
                If CompanyList.Item(lngCompanyNum).SkillSetting = 1 Then
                    .LTQ = 0
                ElseIf CompanyList.Item(lngCompanyNum).SkillSetting = 2 Then
                    .LTQ = 200
                ElseIf CompanyList.Item(lngCompanyNum).SkillSetting = 3 Then
                    .LTQ = 400
                ElseIf CompanyList.Item(lngCompanyNum).SkillSetting = 4 Then
                    .LTQ = 600
                ElseIf CompanyList.Item(lngCompanyNum).SkillSetting = 5 Then
                    .LTQ = 700
                End If

                .MaintStaff = 1
                .MaintWage = 8.0#

                .NumRooms = 0
                .PoolSF = 0
                .Price = 0

                .ProjectCost = lngRideCost
                ' ProjectID equals the project's position after the Add below. Later code relies
                ' on that when it reads ProjectList.Item(ProjectList.Count) as this project.
                .ProjectID = ProjectList.Count + 1
                .ProjectOwner = lngCompanyNum
                .ProjectType = 4
                .QualityLevel = CompanyList.Item(lngCompanyNum).SkillSetting
                .ServiceStaff = .QualityLevel
                .ServiceWage = 7.25
                ' All 1000 attraction slots must start at 0, because the slot search below treats
                ' 0 as a free slot.
                For intCount = 1 To 1000
                    .SetAttractionID(0, intCount)
                Next
                For intCount = 1 To 50
                    .SetZoneName("", intCount)
                Next
                ' The chosen name is stored on the project and reused in the announcement letter.
                strProjectName = SelectNextShopping(lngCompanyNum)
                .SetProjectName(strProjectName)
                .Spa = False
                .SpaRating = 0

                ' Spacing uses the same ThemePref bands as LandAvail: 0, 1 or 2 as the theme
                ' preference rises.
                If CompanyList.Item(lngCompanyNum).ThemePref <= 2 Then
                    .Spacing = 0
                ElseIf CompanyList.Item(lngCompanyNum).ThemePref <= 8 Then
                    .Spacing = 1
                Else
                    .Spacing = 2
                End If

                .STQ = 300
                ' This uses the same rounding as sngTheme, so the project's ThemeLevel equals the
                ' theme multiplier used in the costs.
                .ThemeLevel = Int((CompanyList.Item(lngCompanyNum).ThemePref + 1) / 2)
                ' This TurnsLeft is overwritten once every attraction has been built.
                .TurnsLeft = intProjectTurns
                .TurnStarted = GameFile.TurnNum
                .TurnCompleted = 0
                .Parade = False
                .Fireworks = False
                .WaterPageant = False
                .LaserShow = False

                ' The 52 weekly entries of every cost and revenue series are zeroed so the new
                ' project starts with an empty history.
                For intCount = 1 To 52
                    .SetProjectCosts_Advertising(0, intCount)
                    .SetProjectCosts_GenStaff(0, intCount)
                    .SetProjectCosts_Maint(0, intCount)
                    .SetProjectCosts_OpHours(0, intCount)
                    .SetProjectCosts_Ops(0, intCount)
                    .SetProjectCosts_Service(0, intCount)
                    .SetProjectRev_Guests(0, intCount)
                    .SetProjectRev_Sales(0, intCount)
                Next
            End With

            'add the project to the collection and subtract the money
            ProjectList.Add(curProject)
            ' The full project cost, land purchase included, comes out of Money. LandCost records
            ' only the purchase part and NewAttractionCost the remainder, so the two add back to
            ' lngRideCost.
            CompanyList.Item(lngCompanyNum).Money -= lngRideCost
            CompanyList.Item(lngCompanyNum).LandOwned += (intLandOwned * 43000)
            CompanyList.Item(lngCompanyNum).LandCost += (GameFile.LandCost * intLandOwned)
            CompanyList.Item(lngCompanyNum).NewAttractionCost += lngRideCost - (GameFile.LandCost * intLandOwned)

            ' lngTotalCost starts at 0 and sums everything quoted in the letter, including the
            ' land purchase.
            lngTotalCost += lngRideCost
            lngCashAvail -= lngRideCost


            strTrans = ""
            ' Design quality is rolled from 1 up to the company's SkillSetting, so a skill-1
            ' company always gets quality 1.
            intDesignTQ = Int(Rnd() * CompanyList.Item(lngCompanyNum).SkillSetting) + 1
            intSkill = Int(Rnd() * 5) + 1
            ' The performance theatre's size comes from a 1–5 roll: 10,000 plus 22,500 per step,
            ' so intSkill 3 gives 55,000 land. Cost uses the company-wide sngSkill: with sngSkill
            ' 2 and sngTheme 3, Int(115 + 30) × 55,000 = 7,975,000. Build time is Int(55,000 /
            ' 1,100) = 50 turns, and capacity later becomes 55,000 / 50 = 1,100.
            lngCostPerLand = 10000 + ((intSkill - 1) * 22500)
            lngCurrentCost = Int(115 + (sngSkill * 5 * sngTheme)) * lngCostPerLand
            intTurns = Int(lngCostPerLand / (1250 - (sngTheme * 50)))

            ' ThemePref 9 and up gets theme level 3 in 95% of cases, otherwise 4; 7 or 8 gets 2
            ' or, rarely, 3. Lower values use half of ThemePref rounded up, minus one, so 6 gives
            ' 2 and 1 gives 0. The stored ThemeLevel is this plus one, and the same block runs
            ' before every attraction.
            If CompanyList.Item(lngCompanyNum).ThemePref >= 9 Then
                intRand = Int(Rnd() * 100) + 1

                If intRand <= 95 Then
                    intThemeLevel = 3
                Else
                    intThemeLevel = 4
                End If
            ElseIf CompanyList.Item(lngCompanyNum).ThemePref >= 7 Then
                intRand = Int(Rnd() * 100) + 1

                If intRand <= 95 Then
                    intThemeLevel = 2
                Else
                    intThemeLevel = 3
                End If
            Else
                intThemeLevel = Int((CompanyList.Item(lngCompanyNum).ThemePref + 1) / 2) - 1
            End If

            ' A fresh object is needed for each attraction, since AttractionList already holds the
            ' previous one.
            curAttraction = New clsAttraction
            With curAttraction
                .AttractionCost = lngCurrentCost
                ' AttractionID is the next position in AttractionList, and this is the value
                ' written into the project's slot.
                .AttractionID = AttractionList.Count + 1
                .AttractionOwner = lngCompanyNum
                .AttractionPrice = 0
                ' A random show theme from 1 to 7 is also passed to GetShowType to build the
                ' theatre's name.
                .AttractionTheme = Int(Rnd() * 7) + 1
                .AttractionThrill = 0
                .AttractionType = 8
                .SetDescription("Performance Theatre")
                .AttractionCapacity = Int(lngCostPerLand / 50)
                .DailyUsesLeft = 0
                .HasCharacters = False
                .HasPerformers = True
                ' InProject points at the project just added, the last item in ProjectList.
                .InProject = ProjectList.Count
                .LandUsed = lngCostPerLand
                .QualityLevel = intDesignTQ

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
                .RideID = 0
                .SetAttractionName(GetShowType(.AttractionTheme) & " Theatre")
                .ThemeLevel = intThemeLevel + 1
                .TurnsLeft = intTurns

                ' The longest build time seen so far is kept for the final project duration.
                If intTurns > intMaxTurns Then
                    intMaxTurns = intTurns
                End If

                .TurnStarted = GameFile.TurnNum
                .TurnCompleted = 0

                For intCount = 1 To 52
                    .SetAttractionCosts_COGS(0, intCount)
                    .SetAttractionCosts_Staff(0, intCount)
                    .SetAttractionRev_Guests(0, intCount)
                    .SetAttractionRev_Sales(0, intCount)
                Next

                For intCount = 1 To 1000
                    ' This finds the first slot holding 0 in the project's attraction list and
                    ' stores this attraction's ID; setting intCount to 1000 ends the For after
                    ' this pass. If no slot is free, the attraction is still added to
                    ' AttractionList but occupies no slot.
                    If ProjectList.Item(.InProject).GetAttractionID(intCount) = 0 Then
                        ProjectList.Item(.InProject).SetAttractionID(.AttractionID, intCount)
                        intCount = 1000
                    End If
                Next

                ' The project's running totals take this attraction's cost and land. The loop
                ' below compares new picks against the reduced LandAvail.
                ProjectList.Item(.InProject).ProjectCost += lngCurrentCost
                ProjectList.Item(.InProject).LandAvail -= lngCostPerLand
                ProjectList.Item(.InProject).LandUsed += lngCostPerLand
            End With

            ' The theatre is charged to both the local budget and Money without first comparing
            ' its cost or land to either. Only the retail and food loop checks fit.
            AttractionList.Add(curAttraction)
            lngCashAvail -= lngCurrentCost
            lngTotalCost += lngCurrentCost
            CompanyList.Item(lngCompanyNum).Money -= lngCurrentCost
            CompanyList.Item(lngCompanyNum).NewAttractionCost += lngCurrentCost

            ' For the second attraction, an even roll chooses a movie theatre (type 7) or a
            ' mini-golf course (type 9).
            intRand = Int(Rnd() * 100) + 1
            If intRand <= 50 Then
                intType = 7
                intDesignTQ = Int(Rnd() * CompanyList.Item(lngCompanyNum).SkillSetting) + 1
                intSkill = Int(Rnd() * 5) + 1
                ' Movie theatre land is 15 × (200 + 700 per step), so intSkill 3 gives 24,000.
                ' With sngSkill 2 and sngTheme 3, cost is Int(110 + 30) × 24,000 = 3,360,000, and
                ' time is Int(24,000 / 800) = 30 turns. Capacity later becomes land / 30 = 800.
                lngCostPerLand = (200 + ((intSkill - 1) * 700)) * 15
                lngCurrentCost = Int(110 + (sngSkill * 5 * sngTheme)) * lngCostPerLand
                intTurns = Int(lngCostPerLand / (950 - (sngTheme * 50)))

                If CompanyList.Item(lngCompanyNum).ThemePref >= 9 Then
                    intRand = Int(Rnd() * 100) + 1

                    If intRand <= 95 Then
                        intThemeLevel = 3
                    Else
                        intThemeLevel = 4
                    End If
                ElseIf CompanyList.Item(lngCompanyNum).ThemePref >= 7 Then
                    intRand = Int(Rnd() * 100) + 1

                    If intRand <= 95 Then
                        intThemeLevel = 2
                    Else
                        intThemeLevel = 3
                    End If
                Else
                    intThemeLevel = Int((CompanyList.Item(lngCompanyNum).ThemePref + 1) / 2) - 1
                End If
            Else
                intType = 9
                intDesignTQ = Int(Rnd() * CompanyList.Item(lngCompanyNum).SkillSetting) + 1
                intSkill = Int(Rnd() * 5) + 1
                ' Mini-golf land and cost depend only on skill and theme. sngTheme 3 gives 64,500
                ' land, 150,000 × 2 × 3 = 900,000 cost and 18 turns; intSkill only sets capacity,
                ' 72 plus 18 per step (108 for intSkill 3).
                lngCostPerLand = Int(21500 * sngTheme)
                lngCurrentCost = 150000 * sngSkill * sngTheme
                intTurns = Int(6 * sngTheme)

                If CompanyList.Item(lngCompanyNum).ThemePref >= 9 Then
                    intRand = Int(Rnd() * 100) + 1

                    If intRand <= 95 Then
                        intThemeLevel = 3
                    Else
                        intThemeLevel = 4
                    End If
                ElseIf CompanyList.Item(lngCompanyNum).ThemePref >= 7 Then
                    intRand = Int(Rnd() * 100) + 1

                    If intRand <= 95 Then
                        intThemeLevel = 2
                    Else
                        intThemeLevel = 3
                    End If
                Else
                    intThemeLevel = Int((CompanyList.Item(lngCompanyNum).ThemePref + 1) / 2) - 1
                End If
            End If

            curAttraction = New clsAttraction
            With curAttraction
                .AttractionCost = lngCurrentCost
                .AttractionID = AttractionList.Count + 1
                .AttractionOwner = lngCompanyNum
                .AttractionPrice = 0
                ' Both second-attraction types get theme 0 and a fixed name, with no theme lookup.
                .AttractionTheme = 0
                .AttractionThrill = 0
                .AttractionType = intType

                If intType = 7 Then
                    .SetDescription("Movie Theatre")
                    .AttractionCapacity = Int(lngCostPerLand / 30)
                Else
                    .SetDescription("Mini-Golf Course")
                    .AttractionCapacity = 72 + ((intSkill - 1) * 18)
                End If

                .DailyUsesLeft = 0
                .HasCharacters = False
                .HasPerformers = True
                .InProject = ProjectList.Count
                .LandUsed = lngCostPerLand
                .QualityLevel = intDesignTQ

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
                .RideID = 0
                If intType = 7 Then
                    .SetAttractionName("Movie Theater")
                Else
                    .SetAttractionName("Mini Golf Course")
                End If
                .ThemeLevel = intThemeLevel + 1
                .TurnsLeft = intTurns

                If intTurns > intMaxTurns Then
                    intMaxTurns = intTurns
                End If

                .TurnStarted = GameFile.TurnNum
                .TurnCompleted = 0

                For intCount = 1 To 52
                    .SetAttractionCosts_COGS(0, intCount)
                    .SetAttractionCosts_Staff(0, intCount)
                    .SetAttractionRev_Guests(0, intCount)
                    .SetAttractionRev_Sales(0, intCount)
                Next

                For intCount = 1 To 1000
                    If ProjectList.Item(.InProject).GetAttractionID(intCount) = 0 Then
                        ProjectList.Item(.InProject).SetAttractionID(.AttractionID, intCount)
                        intCount = 1000
                    End If
                Next

                ProjectList.Item(.InProject).ProjectCost += lngCurrentCost
                ProjectList.Item(.InProject).LandAvail -= lngCostPerLand
                ProjectList.Item(.InProject).LandUsed += lngCostPerLand
            End With

            AttractionList.Add(curAttraction)
            lngCashAvail -= lngCurrentCost
            lngTotalCost += lngCurrentCost
            CompanyList.Item(lngCompanyNum).Money -= lngCurrentCost
            CompanyList.Item(lngCompanyNum).NewAttractionCost += lngCurrentCost

            'build stores, snack stands and restaurants till land or cash runs out
            blnDone = False
            ' Each pass tries one retail pick and then one food pick. The first pick whose land
            ' exceeds the project's LandAvail, or whose cost exceeds lngCashAvail, sets blnDone
            ' and ends the loop, even if a cheaper type might still fit.
            While blnDone = False

                'build stores, using theme levels
                If blnDone = False Then
                    If CompanyList.Item(lngCompanyNum).ThemePref >= 9 Then
                        intRand = Int(Rnd() * 100) + 1

                        If intRand <= 95 Then
                            intThemeLevel = 3
                        Else
                            intThemeLevel = 4
                        End If
                    ElseIf CompanyList.Item(lngCompanyNum).ThemePref >= 7 Then
                        intRand = Int(Rnd() * 100) + 1

                        If intRand <= 95 Then
                            intThemeLevel = 2
                        Else
                            intThemeLevel = 3
                        End If
                    Else
                        intThemeLevel = Int((CompanyList.Item(lngCompanyNum).ThemePref + 1) / 2) - 1
                    End If

                    ' intRoll chooses the retail type: 1–30 gives a kiosk, 31–100 a store.
                    intRoll = Int(Rnd() * 100) + 1
                    intDesignTQ = Int(Rnd() * CompanyList.Item(lngCompanyNum).SkillSetting) + 1
                    ' From here on, sngSkill is rebuilt from each pick's own design quality
                    ' (quality 1 gives 1.0, quality 3 gives 2.0) rather than from the company's
                    ' skill. Retail and food costs therefore follow the rolled quality.
                    sngSkill = ((intDesignTQ - 1) * 0.5) + 1
                    ' intTQ stays 0, so the thrill formula further down always gives 0 for these
                    ' picks.
                    intTQ = 0
                    strTrans = ""

                    intSkill = Int(Rnd() * 5) + 1

                    If intRoll <= 30 Then
                        'shopping kiosk, most valuable
                        intType = 4   'shopping kiosk type
                        ' For a kiosk with sngTheme 3 and design quality 2 (sngSkill 1.5): land is
                        ' 108, cost 1500 × 1.5 × 3 = 6,750, and time Int(3) + 1 = 4 turns.
                        ' Capacity is 500 per intSkill step.
                        lngCostPerLand = Int(36 * sngTheme)
                        lngCurrentCost = 1500 * sngSkill * sngTheme
                        intTurns = Int(1 * sngTheme) + 1
                        intCapacity = intSkill * 500
                    ElseIf intRoll <= 100 Then
                        'store
                        intType = 5   'store
                        ' Store land adds 3000 × (step − 1) for each step up to intSkill, plus
                        ' 10,000 at step 5. So intSkill 3 gives 3000 + 0 + 3000 + 6000 = 12,000,
                        ' and intSkill 5 gives 43,000.
                        lngCostPerLand = 3000
                        For intCount = 1 To intSkill
                            lngCostPerLand += 3000 * (intCount - 1)
                            If intCount = 5 Then
                                lngCostPerLand += 10000
                            End If
                        Next
                        ' With sngSkill 1.5 and sngTheme 3, Int(80 + 22.5) = 102, so a 12,000
                        ' store costs 1,224,000. It takes 12 + 6 = 18 turns and has capacity 180.
                        lngCurrentCost = Int(80 + (sngSkill * 5 * sngTheme)) * lngCostPerLand
                        intTurns = (intSkill * 4) + Int(sngTheme * 2)
                        intCapacity = intSkill * 60
                    End If

                    If intRoll <= 100 Then
                        ' Fit is tested against the newest project's remaining land and the local
                        ' budget. A failure also skips this pass's food pick, because blnDone is
                        ' checked again before it.
                        If lngCostPerLand > ProjectList.Item(ProjectList.Count).LandAvail Or lngCurrentCost > lngCashAvail Then
                            blnDone = True
                        Else
                            curAttraction = New clsAttraction
                            With curAttraction
                                .AttractionCost = lngCurrentCost
                                .AttractionID = AttractionList.Count + 1
                                .AttractionOwner = lngCompanyNum
                                .AttractionPrice = 0

                                intRoll = Int(Rnd() * 100) + 1

                                ' Store themes: 50% theme 1, 15% each for themes 2 and 3, and the
                                ' remaining 20% a random 4–7. The number is passed to GetStoreType
                                ' for the name.
                                If intRoll <= 50 Then
                                    .AttractionTheme = 1
                                ElseIf intRoll <= 65 Then
                                    .AttractionTheme = 2
                                ElseIf intRoll <= 80 Then
                                    .AttractionTheme = 3
                                Else
                                    .AttractionTheme = Int(Rnd() * 4) + 4
                                End If

                                .AttractionThrill = Int(intTQ + intTQ * ((intDesignTQ * 2) / 100))
                                .AttractionType = intType

                                If .AttractionType = 4 Then
                                    .SetDescription("Shopping Kiosk")
                                    .AttractionCapacity = intCapacity
                                Else
                                    .SetDescription("Store")
                                    .AttractionCapacity = intCapacity
                                End If

                                .DailyUsesLeft = 0
                                .HasCharacters = False
                                .HasPerformers = False
                                .InProject = ProjectList.Count
                                .LandUsed = lngCostPerLand
                                .QualityLevel = intDesignTQ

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
                                .RideID = 0
                                ' The name joins the description with GetStoreType of the theme,
                                ' so the description has to be set first.
                                .SetAttractionName(.GetDescription & " - " & GetStoreType(.AttractionTheme))
                                .ThemeLevel = intThemeLevel + 1
                                .TurnsLeft = intTurns

                                If intTurns > intMaxTurns Then
                                    intMaxTurns = intTurns
                                End If

                                .TurnStarted = GameFile.TurnNum
                                .TurnCompleted = 0
                                ' Retail and food items get ZoneID 0; the theatres above leave
                                ' ZoneID as the new object had it.
                                .ZoneID = 0

                                For intCount = 1 To 52
                                    .SetAttractionCosts_COGS(0, intCount)
                                    .SetAttractionCosts_Staff(0, intCount)
                                    .SetAttractionRev_Guests(0, intCount)
                                    .SetAttractionRev_Sales(0, intCount)
                                Next

                                For intCount = 1 To 1000
                                    If ProjectList.Item(.InProject).GetAttractionID(intCount) = 0 Then
                                        ProjectList.Item(.InProject).SetAttractionID(.AttractionID, intCount)
                                        intCount = 1000
                                    End If
                                Next

                                ProjectList.Item(.InProject).ProjectCost += lngCurrentCost
                                ProjectList.Item(.InProject).LandAvail -= lngCostPerLand
                                ProjectList.Item(.InProject).LandUsed += lngCostPerLand
                            End With

                            AttractionList.Add(curAttraction)
                            lngCashAvail -= lngCurrentCost
                            lngTotalCost += lngCurrentCost
                            CompanyList.Item(lngCompanyNum).Money -= lngCurrentCost
                            CompanyList.Item(lngCompanyNum).NewAttractionCost += lngCurrentCost
                        End If
                    End If
                End If

                'build snack stands, QSRs and FSRs
                If blnDone = False Then
                    If CompanyList.Item(lngCompanyNum).ThemePref >= 9 Then
                        intRand = Int(Rnd() * 100) + 1

                        If intRand <= 95 Then
                            intThemeLevel = 3
                        Else
                            intThemeLevel = 4
                        End If
                    ElseIf CompanyList.Item(lngCompanyNum).ThemePref >= 7 Then
                        intRand = Int(Rnd() * 100) + 1

                        If intRand <= 95 Then
                            intThemeLevel = 2
                        Else
                            intThemeLevel = 3
                        End If
                    Else
                        intThemeLevel = Int((CompanyList.Item(lngCompanyNum).ThemePref + 1) / 2) - 1
                    End If

                    intRoll = Int(Rnd() * 100) + 1
                    intDesignTQ = Int(Rnd() * CompanyList.Item(lngCompanyNum).SkillSetting) + 1
                    sngSkill = ((intDesignTQ - 1) * 0.5) + 1
                    intTQ = 0
                    strTrans = ""

                    'determine type - must be Snack Stand, QSR or FSR
                    intSkill = Int(Rnd() * 5) + 1

                    ' The food type roll gives 1–20 a snack stand (type 1), 21–50 quick service
                    ' (type 2), and 51–100 full service (type 3).
                    If intRoll <= 20 Then
                        'snack stand
                        intType = 1   'food type
                        ' Snack stand land is 36 per intSkill step and is not scaled by theme. Its
                        ' cost is 2000 × sngSkill × sngTheme.
                        lngCostPerLand = Int(36 * intSkill)
                        lngCurrentCost = 2000 * sngSkill * sngTheme
                        intTurns = Int(1 * sngTheme) + 1
                        intCapacity = intSkill * 500
                    ElseIf intRoll <= 50 Then
                        'QSR
                        intType = 2   'food type
                        ' For quick service with intSkill 2, land is 200 × 28 = 5,600. With
                        ' sngSkill 1.5 and sngTheme 3, Int(125 + 22.5) = 147, so cost is 823,200.
                        ' Time is 12 + 9 = 21 turns and capacity 400.
                        lngCostPerLand = (intSkill * 100) * 28
                        lngCurrentCost = Int(125 + (sngSkill * 5 * sngTheme)) * lngCostPerLand
                        intTurns = (intSkill * 6) + Int(sngTheme * 3)
                        intCapacity = (intSkill * 100) * 2
                    ElseIf intRoll <= 100 Then
                        'FSR
                        intType = 3   'food type
                        ' Full service uses 32 land per 100-seat step and a base of 135. With
                        ' intSkill 2 and the same skill and theme, land is 6,400 and cost
                        ' Int(157.5) × 6,400 = 1,004,800. Time is 16 + 9 = 25 turns and capacity
                        ' 200.
                        lngCostPerLand = (intSkill * 100) * 32
                        lngCurrentCost = Int(135 + (sngSkill * 5 * sngTheme)) * lngCostPerLand
                        intTurns = (intSkill * 8) + Int(sngTheme * 3)
                        intCapacity = intSkill * 100
                    End If

                    If intRoll <= 100 Then
                        If lngCostPerLand > ProjectList.Item(ProjectList.Count).LandAvail Or lngCurrentCost > lngCashAvail Then
                            blnDone = True
                        Else
                            curAttraction = New clsAttraction
                            With curAttraction
                                .AttractionCost = lngCurrentCost
                                .AttractionID = AttractionList.Count + 1
                                .AttractionOwner = lngCompanyNum
                                .AttractionPrice = 0

                                ' Snack stands always get theme 1. Quick service gets theme 1 on
                                ' rolls 1–75, theme 5 on 76–85, and otherwise theme 2. Full
                                ' service gets theme 1 48% of the time, 6% each for themes 2, 5,
                                ' 10, 15, 21, 26 and 28, and 10% a random 1–30.
                                If intType = 1 Then
                                    .AttractionTheme = 1
                                ElseIf intType = 2 Then
                                    intRoll = Int(Rnd() * 100) + 1

                                    If intRoll <= 75 Then
                                        .AttractionTheme = 1
                                    ElseIf intRoll <= 85 Then
                                        .AttractionTheme = 5
                                    ElseIf intRoll <= 85 Then
                                        .AttractionTheme = 21
                                    Else
                                        .AttractionTheme = 2
                                    End If
                                Else
                                    intRoll = Int(Rnd() * 100) + 1

                                    If intRoll <= 48 Then
                                        .AttractionTheme = 1
                                    ElseIf intRoll <= 54 Then
                                        .AttractionTheme = 2
                                    ElseIf intRoll <= 60 Then
                                        .AttractionTheme = 5
                                    ElseIf intRoll <= 66 Then
                                        .AttractionTheme = 10
                                    ElseIf intRoll <= 72 Then
                                        .AttractionTheme = 15
                                    ElseIf intRoll <= 78 Then
                                        .AttractionTheme = 21
                                    ElseIf intRoll <= 84 Then
                                        .AttractionTheme = 26
                                    ElseIf intRoll <= 90 Then
                                        .AttractionTheme = 28
                                    Else
                                        .AttractionTheme = Int(Rnd() * 30) + 1
                                    End If
                                End If

                                .AttractionThrill = Int(intTQ + intTQ * ((intDesignTQ * 2) / 100))
                                .AttractionType = intType

                                If .AttractionType = 1 Then
                                    .SetDescription("Snack Stand")
                                    .AttractionCapacity = intCapacity
                                ElseIf .AttractionType = 2 Then
                                    .SetDescription("Quick Service Restaurant")
                                    .AttractionCapacity = intCapacity
                                ElseIf .AttractionType = 3 Then
                                    .SetDescription("Full Service Restaurant")
                                    .AttractionCapacity = intCapacity
                                End If

                                .DailyUsesLeft = 0
                                .HasCharacters = False
                                .HasPerformers = False
                                .InProject = ProjectList.Count
                                .LandUsed = lngCostPerLand
                                .QualityLevel = intDesignTQ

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
                                .RideID = 0
                                ' The name joins the description with GetFoodType of the theme
                                ' number chosen above.
                                .SetAttractionName(.GetDescription & " - " & GetFoodType(.AttractionTheme))
                                .ThemeLevel = intThemeLevel + 1
                                .TurnsLeft = intTurns

                                If intTurns > intMaxTurns Then
                                    intMaxTurns = intTurns
                                End If

                                .TurnStarted = GameFile.TurnNum
                                .TurnCompleted = 0
                                .ZoneID = 0

                                For intCount = 1 To 52
                                    .SetAttractionCosts_COGS(0, intCount)
                                    .SetAttractionCosts_Staff(0, intCount)
                                    .SetAttractionRev_Guests(0, intCount)
                                    .SetAttractionRev_Sales(0, intCount)
                                Next

                                For intCount = 1 To 1000
                                    If ProjectList.Item(.InProject).GetAttractionID(intCount) = 0 Then
                                        ProjectList.Item(.InProject).SetAttractionID(.AttractionID, intCount)
                                        intCount = 1000
                                    End If
                                Next

                                ProjectList.Item(.InProject).ProjectCost += lngCurrentCost
                                ProjectList.Item(.InProject).LandAvail -= lngCostPerLand
                                ProjectList.Item(.InProject).LandUsed += lngCostPerLand
                            End With

                            AttractionList.Add(curAttraction)
                            lngCashAvail -= lngCurrentCost
                            lngTotalCost += lngCurrentCost
                            CompanyList.Item(lngCompanyNum).Money -= lngCurrentCost
                            CompanyList.Item(lngCompanyNum).NewAttractionCost += lngCurrentCost
                        End If
                    End If
                End If
            End While

            'now that we are built, see what the max number of turns is and adjust accordingly
            If intProjectTurns > intMaxTurns Then
                ' Net effect: the project lasts as long as its slowest attraction, but never less
                ' than 26 turns. A slowest build of 50 gives 50, and one of 18 gives 26; the
                ' provisional 24 + 8 × skill value only decides which branch runs.
                If intMaxTurns > 26 Then
                    intProjectTurns = intMaxTurns
                Else
                    intProjectTurns = 26
                End If
            Else
                intProjectTurns = intMaxTurns
            End If
            ' This replaces the provisional TurnsLeft on the project created above, which is still
            ' the last item in ProjectList.
            ProjectList.Item(ProjectList.Count).TurnsLeft = intProjectTurns

            'send letter
            strLetter = CompanyList.Item(lngCompanyNum).GetCompanyName & " began work on " & strProjectName & ". The entertainment district is expected to be completed in " & intProjectTurns & " weeks at a cost of $" & Format(lngTotalCost, "0,000")

            'add transaction
            curTrans = New clsTransaction
            ' The letter holds the company name, district name, weeks and total cost with
            ' thousands separators. It is logged as a transaction for this company, stamped with
            ' the current game week and year.
            curTrans.CompanyID = lngCompanyNum
            curTrans.GameWeek = GameFile.GameWeek
            curTrans.GameYear = GameFile.GameYear
            curTrans.SetAction(strLetter)

            TransactionList.Add(curTrans)
        End If

    End Sub

End Module
