' Lets a computer-run company open a new theme park in one call. It sets a random spending budget
' from the company's cash and sizes the park in blocks of 43000 land units. When the block count
' is below a skill-based minimum, the method ends without changing any list or balance. Otherwise
' it appends a new project to ProjectList and charges the land and construction cost. It then
' repeats passes that each try one random ride or other attraction, one store and one food outlet,
' appending each purchase to AttractionList and to the project's attraction slots. The first
' priced pick that exceeds the park's free land or the remaining budget ends the passes, after
' which the park's build time is stretched to the longest attraction build and a TransactionList
' entry reports the result.
Partial Module modAILogic
    ''' <summary>
    ''' Company is used as the CompanyList index throughout, and the outcome depends on the Rnd
    ''' sequence. While attractions are added, the new project must be the last item of ProjectList,
    ''' because every pass reaches it as ProjectList.Item(ProjectList.Count).
    ''' </summary>
    Private Sub AIAdjustToys(ByVal Company As Short)
        ' Longest TurnsToBuild of any attraction bought in this call, used after the passes to
        ' stretch the park's build time.
        Dim TurnLength As Short
        Dim CounterB As Short
        Dim Found As Boolean
        ' Set when a priced pick does not fit the land or the budget; it skips the shop and food
        ' steps of that pass and ends the Do loop.
        Dim LimitBreak As Boolean
        ' Holds the land price plus the construction cost of the empty park, and the whole amount
        ' is charged to the company.
        Dim LandCost As Long
        ' Remaining budget; every purchase check compares against it after earlier costs have been
        ' taken off.
        Dim AICanSpend As Int64
        Dim AISpent As Int64
        ' Number of 43000-unit land blocks in the park, at most 500.
        Dim AllCaps As Short
        Dim AttractionCost As Long
        Dim Size As Long
        ' Set first to a skill factor, then reassigned on every pick to that pick's quality cost
        ' multiplier.
        Dim Temp As Double
        ' Theme factor Int((ThemePref + 1) / 2), used unchanged as a cost and build-time
        ' multiplier for every attraction.
        Dim Temp2 As Double
        ' Reused for percentile rolls and for RideList positions, so each branch must read it
        ' before the next roll overwrites it.
        Dim Tempa As Short
        Dim Temps As Short
        Dim TurnsToBuild As Short
        Dim ParkTurns As Short
        ' Holds the chosen ride's RideID, or 0 for attractions not taken from RideList; it becomes
        ' the attraction's RideID.
        Dim ProjectID As Short
        ' Holds the ride category, or a fixed attraction type (1 to 5 or 16), and is stored as
        ' AttractionType.
        Dim AttracID As Short
        Dim QualityLevel As Short
        Dim ThemeChoice As Short
        Dim ThrillLevel As Short
        Dim Roll As Short
        Dim UnitCount As Short
        Dim Capacity As Integer
        Dim Description As String                       'Stores ride description for new attraction.
        Dim RideLevel As Short                          'Used to set the ride level for auto-built parks.
        Dim Temp3 As Short
        Dim ParkName As String
        Dim X As Short
        Dim tran As clsTransaction = New clsTransaction()
        Dim Project As clsProject = New clsProject
        Dim Attraction As clsAttraction = New clsAttraction
        Dim Ride As clsRide

        'Determine how much money can be spent on the new project.
        AllCaps = 0
        AICanSpend = 0
        AISpent = 0
        TurnLength = 0
        ' Spends a random share of cash: FinanceAgr * 5 plus 35 to 45 percent, since Int(Rnd() *
        ' 11) is 0 to 10. Example: Money 160,000,000, FinanceAgr 2 and a roll of 5 give 10 + 5 +
        ' 35 = 50 percent, so the budget is 80,000,000.
        AICanSpend = CompanyList.Item(Company).Money * (((CompanyList.Item(Company).FinanceAgr * 5) + Int(Rnd() * 11) + 35) / 100)
        ' The budget is capped at one billion, whatever the company's cash.
        If AICanSpend > 1000000000 Then AICanSpend = 1000000000
        ' Skill 1 gives 1.0, skill 3 gives 2.0 and skill 5 gives 3.0. Temp * Temp2 divides the
        ' land share when the block count is set and multiplies the construction term of LandCost.
        Temp = ((CompanyList.Item(Company).SkillSetting) - 1) * 0.5 + 1
        ' ThemePref 1-2 gives 1, 5-6 gives 3 and 9-10 gives 5, because Int drops the half.
        Temp2 = Int((CompanyList.Item(Company).ThemePref + 1) / 2)
        Tempa = Int(Rnd() * ((Temp * Temp2) - Temp2)) + Temp2       'Average capacity per turn

        'Maximum number of attractions a project can have is 500.
        AllCaps = Math.Min(Int(((AICanSpend * 0.15) / GameFile.LandCost) / (Temp * Temp2)) + 1, 500)

        'The cost of a project is the land cost plus the construction costs.
        LandCost = Int(GameFile.LandCost * AllCaps + (AllCaps * 43000 * 0.6 * (1.25 * Temp * Temp2) + (AllCaps * 43000 * 0.4) / 375 * 4000))
        ' Minimum build time of the park: 36 plus 15 per skill point, so 81 turns at skill 3.
        ' Attractions can only lengthen it.
        ParkTurns = 36 + (CompanyList.Item(Company).SkillSetting) * 15
        ' The block count takes 15 percent of the budget, divides it by the game land price and by
        ' Temp * Temp2, adds 1 and caps the result at 500. Example: a budget of 80,000,000, a land
        ' price of 20,000 and Temp * Temp2 = 6 give 12,000,000 / 20,000 / 6 = 100, so 101 blocks.
        ' A park is only started when the count reaches 50 plus 15 per skill point above 1, which
        ' is 80 at skill 3.
        If AllCaps >= 50 + ((CompanyList.Item(Company).SkillSetting - 1) * 15) Then
            'Create the project.
            With Project
                .AdvWeek = 0
                .Arcade = False
                .AutoManage = True                  'True = Automatically manage the project.
                .Capacity = 0                       'This will be filled in later.
                .CleanDays = 7                      'Number of cleans park should get during the week.
                .CleanPoints = 100                  'used when AutoManage equals true.
                .DeluxePool = False
                .HoursOpen = 12                     'Initial hours open.
                'Determine spacing.
                If CompanyList.Item(Company).ThemePref <= 2 Then
                    ' Free land starts at 60, 50 or 40 percent of the owned blocks for ThemePref
                    ' up to 2, 3 to 8, and 9 or more. Example: 101 blocks own 4,343,000, and
                    ' ThemePref 6 leaves 2,171,500 free. Every pick's Size is checked against this
                    ' limit.
                    .LandAvail = Int(AllCaps * 43000 * 0.6)
                ElseIf CompanyList.Item(Company).ThemePref <= 8 Then
                    .LandAvail = Int(AllCaps * 43000 * 0.5)
                Else
                    .LandAvail = Int(AllCaps * 43000 * 0.4)
                End If
                .LandOwned = AllCaps * 43000

                .LandUsed = 0                       'Initial land used.
                'Initial proj's LAT is based on skill setting.
                If CompanyList.Item(Company).SkillSetting = 1 Then
                    ' LTQ follows skill: 0, 200, 400, 600 and 700 for skills 1 to 5. Attractions
                    ' use the same table for their quality level below.
                    .LTQ = 0
                ElseIf CompanyList.Item(Company).SkillSetting = 2 Then
                    .LTQ = 200
                ElseIf CompanyList.Item(Company).SkillSetting = 3 Then
                    .LTQ = 400
                ElseIf CompanyList.Item(Company).SkillSetting = 4 Then
                    .LTQ = 600
                ElseIf CompanyList.Item(Company).SkillSetting = 5 Then
                    .LTQ = 700
                End If

                .MaintStaff = 1                     'Maint staff level intially set at 1.
                .MaintWage = 8                      'Use min wage initially.
                .NumRooms = 0                       'Initial rooms allocated.
                .PoolSF = 0
                .Price = 50
                ' LandCost is the land price times the blocks plus two construction terms; only
                ' the second block term is divided by 375 and multiplied by 4000. Example with 101
                ' blocks, a land price of 20,000 and Temp * Temp2 = 6: 2,020,000 + 4,343,000 * 0.6
                ' * 7.5 (19,543,500) + 1,737,200 / 375 * 4000 (about 18,530,133) = 40,093,633.
                .ProjectCost = LandCost
                ' The ID is the list position the project takes when it is added further down.
                ' Attractions later store ProjectList.Count as InProject, which matches this ID
                ' because the project is appended last.
                .ProjectID = ProjectList.Count + 1  'Initial allocations.
                .ProjectOwner = Company
                .ProjectType = 1                    'All theme parks are the same initially.
                .QualityLevel = CompanyList.Item(Company).SkillSetting
                .ServiceStaff = .QualityLevel
                .ServiceWage = 7.25                 'Use min wage initially.

                ' A zero slot marks the end of the project's attraction list. The in-use scans
                ' stop at the first zero, and new attractions are written into it.
                For X = 1 To 1000
                    .SetAttractionID(0, X)          'Initially set this to zero. No attractions.
                Next

                For X = 1 To 50
                    .SetZoneName("", X)
                Next
                ' The name is kept in ParkName because the closing transaction message repeats it.
                ParkName = SelectNextPark(Company)
                .SetProjectName(ParkName)
                .Spa = False
                .SpaRating = 0
                'Determine spacing.
                If CompanyList.Item(Company).ThemePref <= 2 Then
                    ' Spacing uses the same ThemePref bands as the free-land share above: 0 with
                    ' 60 percent free, 1 with 50 and 2 with 40.
                    .Spacing = 0
                ElseIf CompanyList.Item(Company).ThemePref <= 8 Then
                    .Spacing = 1
                Else
                    .Spacing = 2
                End If

                .STQ = 300
                ' Same value as Temp2.
                .ThemeLevel = Int((CompanyList.Item(Company).ThemePref + 1) / 2)
                .TurnsLeft = ParkTurns              'Initial turns left to build.
                .TurnStarted = GameFile.TurnNum
                .TurnCompleted = 0
                ' Companies with ParkBalance 5 or more get a parade.
                If CompanyList.Item(Company).ParkBalance >= 5 Then
                    .Parade = True
                Else
                    .Parade = False
                End If
                .Fireworks = False
                .WaterPageant = False
                .LaserShow = False
                ' At ParkBalance 7 or more exactly one night show is added. A roll of 1 to 10
                ' gives fireworks on 1-6 (60 percent), a water pageant on 7-8 and a laser show on
                ' 9-10 (20 percent each).
                If CompanyList.Item(Company).ParkBalance >= 7 Then
                    Roll = Int(Rnd() * 10) + 1
                    If Roll <= 6 Then
                        .Fireworks = True
                    ElseIf Roll <= 8 Then
                        .WaterPageant = True
                    Else
                        .LaserShow = True
                    End If
                End If
                ' Clears 52 weekly slots of each cost and revenue series.
                For X = 1 To 52
                    .SetProjectCosts_Advertising(0, X)
                    .SetProjectCosts_GenStaff(0, X)
                    .SetProjectCosts_Maint(0, X)
                    .SetProjectCosts_OpHours(0, X)
                    .SetProjectCosts_Ops(0, X)
                    .SetProjectCosts_Service(0, X)
                    .SetProjectRev_Guests(0, X)
                    .SetProjectRev_Sales(0, X)
                Next
            End With
            ' Must come before the passes, which reach this project as the last item of
            ' ProjectList.
            ProjectList.Add(Project)
            ' The whole LandCost leaves the company's cash, but the company totals split it. The
            ' land price alone goes to LandCost and the construction remainder to
            ' NewAttractionCost, so the two together equal the amount charged.
            CompanyList.Item(Company).Money = CompanyList.Item(Company).Money - LandCost  'Subtract project costs out of company's money.
            'Allot land for project to company.
            CompanyList.Item(Company).LandOwned = CompanyList.Item(Company).LandOwned + ((AllCaps) * 43000)
            CompanyList.Item(Company).LandCost = CompanyList.Item(Company).LandCost + (GameFile.LandCost * AllCaps)
            CompanyList.Item(Company).NewAttractionCost = CompanyList.Item(Company).NewAttractionCost + (LandCost - (GameFile.LandCost * AllCaps))
            AISpent = AISpent + LandCost                            'Keep track of how much was spent.
            ' From here AICanSpend is the budget left for attractions, 39,906,367 in the running
            ' example. If the construction cost pushed it below zero, the first priced pick fails
            ' its check and ends the passes.
            AICanSpend = AICanSpend - LandCost          'Reduce amount cashed on hand for final total.

            Description = ""
            LimitBreak = False
            ' Each pass tries one ride or other attraction, then one store and one food outlet.
            ' Only LimitBreak ends the loop; a pass whose draws find or buy nothing just repeats.
            Do Until LimitBreak = True
                'Create attractions. Don't create them if they are already used.
                Roll = (100 - ((CompanyList.Item(Company).ParkBalance - 1) * 4))
                Tempa = Int(Rnd() * 100) + 1
                If Tempa <= Roll Then                       'Essy rides
                    ' RideBalance sets the percent chance of drawing from categories 10 and 13
                    ' instead of 11 and 12: 0 at RideBalance 1, 30 at RideBalance 4.
                    Temps = (CompanyList.Item(Company).RideBalance - 1) * 10
                    Tempa = Int(Rnd() * 100) + 1
                    If Tempa <= Temps Then                  'Include custom ride design.
                        CounterB = 0 : Found = False
                        ' Makes up to 500 random draws from RideList positions 1 to Count. A draw
                        ' of a wanted category sets Found, and the scan clears it again if any
                        ' attraction already in the new park has the same RideID. After 500 failed
                        ' draws Found stays False and this pass buys no ride.
                        Do Until Found = True Or CounterB = 500
                            CounterB = CounterB + 1
                            'randomly choose a ride.
                            Tempa = Int(Rnd() * RideList.Count) + 1
                            If RideList.Item(Tempa).RideCat = 10 Or RideList.Item(Tempa).RideCat = 13 Then
                                Found = True
                                'Determine if ride is in use.
                                For X = 1 To 1000
                                    'Don't have ride in a park already.
                                    'First Stop: Check the park.
                                    If ProjectList.Item(ProjectList.Count).GetAttractionID(X) > 0 Then
                                        With AttractionList.Item(ProjectList.Item(ProjectList.Count).GetAttractionID(X))
                                            If .RideID = RideList.Item(Tempa).RideID Then Found = False
                                        End With
                                    Else                'End of attractions.
                                        ' Setting X to 1000 makes Next end the scan at the first
                                        ' empty slot.
                                        X = 1000
                                    End If
                                Next
                            End If
                        Loop
                        If Found = True Then
                            'Category 13 rides may include a theme.
                            If RideList.Item(Tempa).RideCat = 13 Then
                                ' ThemeChoice is 1 for rolls 1-85, 3 for 86-95, 2 for 96-98 and 4
                                ' for 99-100. It is read only when a category 13 attraction is
                                ' created.
                                Temp3 = Int(Rnd() * 100) + 1
                                If Temp3 <= 85 Then ThemeChoice = 1
                                If Temp3 > 85 And Temp3 <= 95 Then ThemeChoice = 3
                                If Temp3 > 95 And Temp3 <= 98 Then ThemeChoice = 2
                                If Temp3 > 98 Then ThemeChoice = 4
                            End If
                            ' RideLevel adds 25 percent per level to the ride's land and build
                            ' time. ThemePref 9 or more gives level 3 (90 percent) or 4. ThemePref
                            ' 7-8 gives 2 (90 percent), 3 (8) or 4 (2). Below 7 the level is Temp2
                            ' - 1, so ThemePref 1-2 gives 0 and 5-6 gives 2.
                            If CompanyList.Item(Company).ThemePref >= 9 Then
                                Temp3 = Int(Rnd() * 100) + 1
                                If Temp3 <= 90 Then RideLevel = 3
                                If Temp3 > 90 Then RideLevel = 4
                            ElseIf CompanyList.Item(Company).ThemePref >= 7 Then
                                Temp3 = Int(Rnd() * 100) + 1
                                If Temp3 <= 90 Then RideLevel = 2
                                If Temp3 > 90 And Temp3 <= 98 Then RideLevel = 3
                                If Temp3 > 98 Then RideLevel = 4
                            Else
                                RideLevel = Int((CompanyList.Item(Company).ThemePref + 1) / 2) - 1
                            End If

                            Ride = RideList.Item(Tempa)
                            ProjectID = Ride.RideID
                            AttracID = Ride.RideCat
                            ' Quality is 1 up to the company's skill, each value equally likely.
                            ' Temp now becomes the ride cost multiplier, rising 10 percent per
                            ' level above 1, so quality 3 gives 1.2.
                            QualityLevel = Int(Rnd() * CompanyList.Item(Company).SkillSetting) + 1      'Determine quality level.
                            Temp = ((QualityLevel - 1) * 0.1) + 1                               'Adjust costs for set quality level.
                            ThrillLevel = Ride.ThrillLevel
                            Description = Ride.GetDescription()
                            'Transition gift shops
                            If RideList.Item(Tempa).RideCat = 13 Then
                                If ThemeChoice = 2 Or ThemeChoice = 4 Then
                                    If ThemeChoice = 4 Then
                                        Size = Int(Ride.LandSize * ((RideLevel * 0.25) + 1) * 1.25)
                                        AttractionCost = Int(Ride.Cost * Temp * (Temp2 * 0.75) * 1.02)
                                    Else
                                        Size = Int(Ride.LandSize * ((RideLevel * 0.25) + 1))
                                        AttractionCost = Int(Ride.Cost * Temp * Temp2 * 0.85)
                                    End If
                                ElseIf ThemeChoice = 3 Then
                                    Size = Int(Ride.LandSize * ((RideLevel * 0.25) + 1) * 1.25)
                                    AttractionCost = Int(Ride.Cost * Temp * (Temp2 * 0.75) * 1.2)
                                Else
                                    Size = Int(Ride.LandSize * ((RideLevel * 0.25) + 1))
                                    AttractionCost = Int(Ride.Cost * Temp * Temp2)
                                End If
                            Else
                                Size = Int(Ride.LandSize * ((RideLevel * 0.25) + 1))
                                AttractionCost = Int(Ride.Cost * Temp * Temp2)
                            End If
                            Capacity = Ride.Capacity
                            ' Build turns apply the RideLevel factor a second time. Up to
                            ' 1,000,000 land the formula is Int(Size / 6000 * factor) + 2, so Size
                            ' 30,000 at level 2 gives Int(7.5) + 2 = 9. Larger rides use Size /
                            ' 80000 * factor with no +2, so 1,200,000 at level 2 gives Int(22.5) =
                            ' 22.
                            If Size <= 1000000 Then
                                TurnsToBuild = Int((Size / 6000) * ((RideLevel * 0.25) + 1)) + 2
                            Else
                                TurnsToBuild = Int((Size / 80000) * ((RideLevel * 0.25) + 1))
                            End If
                        End If
                    Else                                'Don't include custom ride designs.
                        ' Same 500-draw search and in-park check, here for categories 11 and 12.
                        CounterB = 0 : Found = False
                        Do Until Found = True Or CounterB = 500
                            CounterB = CounterB + 1
                            'randomly choose a ride.
                            Tempa = Int(Rnd() * RideList.Count) + 1
                            If RideList.Item(Tempa).RideCat = 11 Or RideList.Item(Tempa).RideCat = 12 Then
                                Found = True
                                'Determine if ride is in use.
                                For X = 1 To 1000
                                    'Don't have ride in a park already.
                                    'First Stop: Check the park.
                                    If ProjectList.Item(ProjectList.Count).GetAttractionID(X) > 0 Then
                                        With AttractionList.Item(ProjectList.Item(ProjectList.Count).GetAttractionID(X))
                                            If .RideID = RideList.Item(Tempa).RideID Then Found = False
                                        End With
                                    Else                'End of attractions.
                                        X = 1000
                                    End If
                                Next
                            End If
                        Loop
                        If Found = True Then
                            ' Category 11 always gets the base level of its band: 3 at ThemePref 9
                            ' or more, 2 at 7-8. Only category 12 can be rolled higher, on the
                            ' same rolls as the ride levels above.
                            If CompanyList.Item(Company).ThemePref >= 9 Then
                                Temp3 = Int(Rnd() * 100) + 1
                                If Temp3 <= 90 Or RideList.Item(Tempa).RideCat = 11 Then RideLevel = 3
                                If Temp3 > 90 And RideList.Item(Tempa).RideCat = 12 Then RideLevel = 4
                            ElseIf CompanyList.Item(Company).ThemePref >= 7 Then
                                Temp3 = Int(Rnd() * 100) + 1
                                If Temp3 <= 90 Or RideList.Item(Tempa).RideCat = 11 Then RideLevel = 2
                                If Temp3 > 90 And Temp3 <= 98 And RideList.Item(Tempa).RideCat = 12 Then RideLevel = 3
                                If Temp3 > 98 And RideList.Item(Tempa).RideCat = 12 Then RideLevel = 4
                            Else
                                RideLevel = Int((CompanyList.Item(Company).ThemePref + 1) / 2) - 1
                            End If

                            Ride = RideList.Item(Tempa)
                            ProjectID = Ride.RideID
                            AttracID = Ride.RideCat

                            QualityLevel = Int(Rnd() * CompanyList.Item(Company).SkillSetting) + 1      'Determine quality level.
                            Temp = ((QualityLevel - 1) * 0.1) + 1                               'Adjust costs for set quality level.
                            ThrillLevel = Ride.ThrillLevel
                            Description = Ride.GetDescription()
                            Capacity = Ride.Capacity
                            ' Categories 11 and 12 use the plain land and cost formulas, with no
                            ' theme adjustment.
                            Size = Int(Ride.LandSize * ((RideLevel * 0.25) + 1))
                            AttractionCost = Int(Ride.Cost * Temp * Temp2)
                            If Size <= 1000000 Then
                                TurnsToBuild = Int((Size / 6000) * ((RideLevel * 0.25) + 1)) + 2
                            Else
                                TurnsToBuild = Int((Size / 80000) * ((RideLevel * 0.25) + 1))
                            End If

                        End If
                    End If
                Else                                    'No ride, add other atraction types.
                    ' A fresh roll for non-ride picks. Rolls 1-70 draw a category 14 or 15 entry
                    ' from RideList. Rolls 71-100 build a type 16 attraction from fixed figures,
                    ' and this same roll then selects which one.
                    Tempa = Int(Rnd() * 100) + 1
                    If Tempa <= 70 Then                 'Archway, F&G, Play, etc.
                        'Randomly choose a ride ID from the ride list.
                        CounterB = 0 : Found = False
                        Do Until Found = True Or CounterB = 500
                            CounterB = CounterB + 1
                            'randomly choose a ride.
                            Tempa = Int(Rnd() * RideList.Count) + 1

                            If RideList.Item(Tempa).RideCat = 14 Or RideList.Item(Tempa).RideCat = 15 Then
                                Found = True
                                'Determine if ride is in use.
                                For X = 1 To 1000
                                    'Don't have ride in a park already.
                                    'First Stop: Check the park.
                                    If ProjectList.Item(ProjectList.Count).GetAttractionID(X) > 0 Then
                                        With AttractionList.Item(ProjectList.Item(ProjectList.Count).GetAttractionID(X))
                                            If .RideID = RideList.Item(Tempa).RideID Then Found = False
                                        End With
                                    Else                'End of attractions.
                                        X = 1000
                                    End If

                                Next
                            End If
                        Loop
                        If Found = True Then
                            ' Levels for these picks: ThemePref 9 or more gives 3 (95 percent) or
                            ' 4, ThemePref 7-8 gives 2 or 3 on the same split, and lower values
                            ' give Temp2 - 1.
                            If CompanyList.Item(Company).ThemePref >= 9 Then
                                Temp3 = Int(Rnd() * 100) + 1
                                If Temp3 <= 95 Then RideLevel = 3
                                If Temp3 > 95 Then RideLevel = 4
                            ElseIf CompanyList.Item(Company).ThemePref >= 7 Then
                                Temp3 = Int(Rnd() * 100) + 1
                                If Temp3 <= 95 Then RideLevel = 2
                                If Temp3 > 95 Then RideLevel = 3
                            Else
                                RideLevel = Int((CompanyList.Item(Company).ThemePref + 1) / 2) - 1
                            End If

                            Ride = RideList.Item(Tempa)
                            ProjectID = Ride.RideID
                            AttracID = Ride.RideCat

                            QualityLevel = Int(Rnd() * CompanyList.Item(Company).SkillSetting) + 1      'Determine quality level.
                            Temp = ((QualityLevel - 1) * 0.1) + 1                               'Adjust costs for set quality level.
                            ThrillLevel = Ride.ThrillLevel
                            Description = Ride.GetDescription()
                            Capacity = Ride.Capacity
                            Size = Int(Ride.LandSize * ((RideLevel * 0.25) + 1))
                            AttractionCost = Int(Ride.Cost * Temp * Temp2)
                            If Size <= 1000000 Then
                                TurnsToBuild = Int((Size / 6000) * ((RideLevel * 0.25) + 1)) + 2
                            Else
                                TurnsToBuild = Int((Size / 80000) * ((RideLevel * 0.25) + 1))
                            End If
                        End If
                    Else
                        If CompanyList.Item(Company).ThemePref >= 9 Then
                            Temp3 = Int(Rnd() * 100) + 1
                            If Temp3 <= 95 Then RideLevel = 3
                            If Temp3 > 95 Then RideLevel = 4
                        ElseIf CompanyList.Item(Company).ThemePref >= 7 Then
                            Temp3 = Int(Rnd() * 100) + 1
                            If Temp3 <= 95 Then RideLevel = 2
                            If Temp3 > 95 Then RideLevel = 3
                        Else
                            RideLevel = Int((CompanyList.Item(Company).ThemePref + 1) / 2) - 1
                        End If

                        ' Type 16 attractions are not RideList entries, so RideID is 0 and Found
                        ' is forced True to send them to the fit check.
                        ProjectID = 0
                        AttracID = 16
                        Found = True
                        QualityLevel = Int(Rnd() * CompanyList.Item(Company).SkillSetting) + 1      'Determine quality level.
                        'Adjust costs for set quality level.
                        Temp = ((QualityLevel - 1) * 0.5) + 1
                        ' UnitCount is 1 to 5 and scales size, cost and capacity.
                        UnitCount = Int(Rnd() * 5) + 1
                        ' This branch only runs for rolls 71-100. Rolls 71-73 give a shooting
                        ' arcade, 74-76 a video arcade, 77-79 an interactive game, 80-82 virtual
                        ' reality and 83-85 a carnival booth. Rolls 86-88 give a scavenger hunt,
                        ' 89-95 a playground and 96-100 a display.
                        If Tempa <= 95 Then
                            If Tempa <= 73 Then
                                Size = Int(500 * UnitCount)
                                AttractionCost = Int(5000 * Temp * Temp2 * UnitCount)
                                TurnsToBuild = (UnitCount * 1) + Int(Temp2 * 2)
                                ' Capacity rounds half the size down to a multiple of 20. Three
                                ' units give Size 1500, and 750 / 20 = 37, so the capacity is 740.
                                Capacity = Int((Size / 2) / 20) * 20
                                ThrillLevel = 9
                                Description = "Shooting Arcade"
                            ElseIf Tempa <= 76 Then
                                Size = Int(1000 * UnitCount)
                                AttractionCost = Int(10000 * Temp * Temp2 * UnitCount)
                                TurnsToBuild = (UnitCount * 1) + Int(Temp2 * 2)
                                Capacity = Int((Size / 2) / 30) * 12
                                ThrillLevel = 11
                                Description = "Video Game Arcade"
                            ElseIf Tempa <= 79 Then
                                Size = Int(100 * UnitCount)
                                AttractionCost = Int(2000 * Temp * Temp2 * UnitCount)
                                TurnsToBuild = (UnitCount * 1) + Int(Temp2 * 2)
                                Capacity = UnitCount * 40
                                ThrillLevel = 13
                                Description = "Interactive Game"
                            ElseIf Tempa <= 82 Then
                                Size = Int(75 * UnitCount)
                                AttractionCost = Int(3000 * Temp * Temp2 * UnitCount)
                                TurnsToBuild = (UnitCount * 1) + Int(Temp2 * 2)
                                Capacity = UnitCount * 15
                                ThrillLevel = 25
                                Description = "Virtual Reality Game"
                            ElseIf Tempa <= 85 Then
                                Size = Int(36 * UnitCount)
                                AttractionCost = Int(1000 * Temp * Temp2 * UnitCount)
                                TurnsToBuild = Int(1 * Temp2)
                                Capacity = UnitCount * 3000
                                ThrillLevel = 8
                                Description = "Carnival Booth Game"
                            ElseIf Tempa <= 88 Then
                                Size = 1000
                                ' Example with Temp 2.0 and Temp2 3: Int(25 + 30) * 1000 + 20,000
                                ' = 75,000.
                                AttractionCost = Int(25 + ((Temp * 5) * Temp2)) * 1000 + (Temp * 10000)
                                TurnsToBuild = 4
                                Capacity = 250
                                ThrillLevel = 15
                                Description = "Scavenger Hunt"
                            ElseIf Tempa <= 95 Then
                                ' Each extra playground unit adds 4000 more than the one before,
                                ' plus 5000 extra at the fifth unit. Three units give 4000 + 0 +
                                ' 4000 + 8000 = 16,000, and five units give 49,000.
                                Size = 4000
                                For X = 1 To UnitCount
                                    Size = Size + (4000 * (X - 1))
                                    If X = 5 Then Size = Size + (5000)
                                Next
                                ' The cost per land unit is floored before multiplying. Temp 1.5
                                ' and Temp2 3 give Int(21.5) = 21, so 16,000 land costs 336,000.
                                AttractionCost = Int(8 + ((Temp * 3) * Temp2)) * Size
                                TurnsToBuild = (UnitCount * 1) + Int(Temp2 * 2)
                                Capacity = Int(Size / 15) * 3
                                ThrillLevel = 17
                                Description = "Playground"
                            End If
                        Else
                            ' Displays start at 1000 and add 3000 more per extra unit, plus 10,000
                            ' at the fifth unit. Two units give 4000, and five units give 41,000.
                            Size = 1000
                            For X = 1 To UnitCount
                                Size = Size + (3000 * (X - 1))
                                If X = 5 Then Size = Size + (10000)
                            Next
                            AttractionCost = Int(80 + ((Temp * 5) * Temp2)) * Size
                            TurnsToBuild = (UnitCount * 6) + Int(Temp2 * 2)
                            Capacity = Int((Size / 2) / 30) * 6
                            ' Rolls 96-97 give a historical display, 98 an art gallery, and 99-100
                            ' an educational display.
                            If Tempa <= 97 Then
                                ThrillLevel = 7
                                Description = "Historical Display"
                            ElseIf Tempa = 98 Then
                                ThrillLevel = 5
                                Description = "Art Gallery"
                            Else
                                ThrillLevel = 3
                                Description = "Educational Display"
                            End If
                        End If
                        ' This replaces every TurnsToBuild value set above for type 16. Assigning
                        ' the Double to a Short rounds to the nearest whole number. Size 16,000
                        ' with Temp2 3 gives 12 + 2 = 14, and Size 1500 gives 3.125, stored as 3.
                        TurnsToBuild = Size / 4000 * Temp2 + 2
                    End If                              'End of archway/F&G/Play/Display
                End If                                  'End of essy ride/other attraction else
                ' A pick is not bought if its Size exceeds the park's remaining free land or its
                ' cost exceeds the remaining budget. LimitBreak then skips the shop and food steps
                ' and ends the loop.
                If Found = False Then
                    ' Nothing was drawn this pass, so only the shop and food steps run.
                ElseIf Size > ProjectList.Item(ProjectList.Count).LandAvail Or AttractionCost > AICanSpend Then
                    LimitBreak = True
                Else
                    'Create the atraction.
                    Attraction = New clsAttraction()
                    With Attraction
                        .AttractionCost = AttractionCost
                        ' IDs are AttractionList positions. The in-park checks use GetAttractionID
                        ' values directly as AttractionList indexes, so the Add after this block
                        ' must append at the end.
                        .AttractionID = AttractionList.Count + 1
                        .AttractionOwner = Company
                        .AttractionPrice = 0
                        ' Category 12 gets a random theme from 1 to 25 and category 13 gets the
                        ' ThemeChoice rolled earlier. Every other type gets 0.
                        If AttracID = 12 Then
                            .AttractionTheme = Int(Rnd() * 25) + 1
                        ElseIf AttracID = 13 Then
                            .AttractionTheme = ThemeChoice
                        Else
                            .AttractionTheme = 0
                        End If
                        ' Thrill rises 2 percent per quality level and is floored, so thrill 20 at
                        ' quality 3 gives Int(21.2) = 21.
                        .AttractionThrill = Int(ThrillLevel + (ThrillLevel * ((QualityLevel * 2) / 100)))
                        .AttractionType = AttracID
                        .SetDescription(Description)
                        .AttractionCapacity = Capacity
                        .DailyUsesLeft = 0
                        .HasCharacters = False
                        .HasPerformers = False
                        ' The new park is the last project, so its list position is its ID.
                        .InProject = ProjectList.Count
                        .LandUsed = Size
                        .QualityLevel = QualityLevel
                        If .QualityLevel = 1 Then .LTQ = 0        'Initial Lifetime Quality.
                        If .QualityLevel = 2 Then .LTQ = 200       'Initial Lifetime Quality.
                        If .QualityLevel = 3 Then .LTQ = 400       'Initial Lifetime Quality.
                        If .QualityLevel = 4 Then .LTQ = 600       'Initial Lifetime Quality.
                        If .QualityLevel = 5 Then .LTQ = 700       'Initial Lifetime Quality.
                        .STQ = 300                  'Initial short term quality.
                        .Refurb = False
                        .Repair = False
                        .RideID = ProjectID

                        ' For RideList picks the name is read from RideList at position RideID.
                        ' Type 16 attractions are named by their description.
                        If ProjectID > 0 Then
                            .SetAttractionName(RideList.Item(ProjectID).GetRideName())
                        Else
                            .SetAttractionName(.GetDescription)
                        End If

                        ' RideLevel 0 to 4 is stored as ThemeLevel 1 to 5.
                        .ThemeLevel = RideLevel + 1
                        .TurnsLeft = TurnsToBuild
                        ' TurnLength keeps the longest build time for the closing park-turns step.
                        If TurnsToBuild > TurnLength Then TurnLength = TurnsToBuild
                        .TurnStarted = GameFile.TurnNum
                        .TurnCompleted = 0
                        .ZoneID = 0
                        For X = 1 To 52
                            .SetAttractionCosts_COGS(0, X)
                            .SetAttractionCosts_Staff(0, X)
                            .SetAttractionRev_Guests(0, X)
                            .SetAttractionRev_Sales(0, X)
                        Next
                        ' Writes the ID into the park's first empty slot. If all 1000 slots are in
                        ' use, the attraction is still added to AttractionList and charged, but it
                        ' appears in no slot.
                        For X = 1 To 1000               'Set which park the attraction is a part of.
                            If ProjectList.Item(.InProject).GetAttractionID(X) = 0 Then
                                ProjectList.Item(.InProject).SetAttractionID(.AttractionID, X)
                                X = 1000
                            End If
                        Next
                        ' Each purchase adds to the project's cost and moves its Size from free to
                        ' used land, which shrinks the limit for the next check.
                        ProjectList.Item(.InProject).ProjectCost = ProjectList.Item(.InProject).ProjectCost + AttractionCost
                        'Effects of purchase on land ownership, etc.
                        ProjectList.Item(.InProject).LandAvail = ProjectList.Item(.InProject).LandAvail - Size
                        ProjectList.Item(.InProject).LandUsed = ProjectList.Item(.InProject).LandUsed + Size
                    End With
                    AttractionList.Add(Attraction)                  'Add the ride into the list of rides.
                    ' The same cost comes off the budget and the company's cash and goes into
                    ' NewAttractionCost, keeping AISpent equal to everything charged in this call.
                    AICanSpend = AICanSpend - AttractionCost        'Reduce amount cashed on hand for final total.
                    AISpent = AISpent + AttractionCost              'Add to total spent value.
                    'subtract attraction cost from company's total cash.
                    CompanyList.Item(Company).Money = CompanyList.Item(Company).Money - AttractionCost
                    'Add to company's new attraction total.
                    CompanyList.Item(Company).NewAttractionCost = CompanyList.Item(Company).NewAttractionCost + AttractionCost
                End If
                ' The shop step runs unless this pass's pick could not be bought.
                If LimitBreak = False Then                      'Place gift shops
                    ' RideLevel is rolled again with the same rule as for non-ride attractions, so
                    ' the store's ThemeLevel does not depend on the earlier pick.
                    If CompanyList.Item(Company).ThemePref >= 9 Then
                        Temp3 = Int(Rnd() * 100) + 1
                        If Temp3 <= 95 Then RideLevel = 3
                        If Temp3 > 95 Then RideLevel = 4
                    ElseIf CompanyList.Item(Company).ThemePref >= 7 Then
                        Temp3 = Int(Rnd() * 100) + 1
                        If Temp3 <= 95 Then RideLevel = 2
                        If Temp3 > 95 Then RideLevel = 3
                    Else
                        RideLevel = Int((CompanyList.Item(Company).ThemePref + 1) / 2) - 1
                    End If

                    'Juvinile Rides * Kiddie Rides * Servery * Gift Shop
                    Tempa = Int(Rnd() * 100) + 1        'Randomly choose the store type.
                    ' Tempa 1-45 builds a kiosk (type 4), 46-90 a store (type 5), and 91-100
                    ' nothing for this step. Quality raises cost 50 percent per level here too.
                    QualityLevel = Int(Rnd() * CompanyList.Item(Company).SkillSetting) + 1
                    Temp = ((QualityLevel - 1) * 0.5) + 1       'Adjust costs for set quality level.
                    ThrillLevel = 0
                    Description = ""
                    UnitCount = Int(Rnd() * 5) + 1
                    'Determine store type (Theme) and costs.
                    'Set projectID = 0, Capacity, Size, Cost, ThrillLevel, Description
                    If Tempa <= 45 Then
                        AttracID = 4
                        ' Kiosk land and cost scale with Temp2, not with UnitCount, which only
                        ' sets capacity at 500 per unit.
                        Size = Int(36 * Temp2)
                        AttractionCost = 1500 * Temp * Temp2
                        TurnsToBuild = Int((1 * Temp2)) + 1
                        Capacity = UnitCount * 500
                    ElseIf Tempa <= 90 Then
                        AttracID = 5
                        ' Store size for three units is 3000 + 0 + 3000 + 6000 = 12,000. With Temp
                        ' 1.0 and Temp2 3 the cost is Int(80 + 15) * 12,000 = 1,140,000.
                        Size = 3000
                        For X = 1 To UnitCount
                            Size = Size + (3000 * (X - 1))
                            If X = 5 Then Size = Size + (10000)
                        Next
                        AttractionCost = Int(80 + ((Temp * 5) * Temp2)) * Size
                        TurnsToBuild = (UnitCount * 4) + Int(Temp2 * 2)
                        Capacity = UnitCount * 60
                    End If
                    If Tempa <= 90 Then
                        ' Same fit check as for the main pick; failing it also skips the food step
                        ' and ends the loop.
                        If Size > ProjectList.Item(ProjectList.Count).LandAvail Or AttractionCost > AICanSpend Then
                            LimitBreak = True
                        Else

                            'Create the store/kiosk.
                            Attraction = New clsAttraction()
                            With Attraction
                                .AttractionCost = AttractionCost
                                .AttractionID = AttractionList.Count + 1
                                .AttractionOwner = Company
                                .AttractionPrice = 0
                                ' Store theme is 1 for rolls 1-50, 2 for 51-65, 3 for 66-80, and
                                ' otherwise a random 4 to 7. GetStoreType turns it into the name
                                ' suffix.
                                Tempa = Int(Rnd() * 100) + 1
                                If Tempa <= 50 Then
                                    .AttractionTheme = 1
                                ElseIf Tempa <= 65 Then
                                    .AttractionTheme = 2
                                ElseIf Tempa <= 80 Then
                                    .AttractionTheme = 3
                                Else
                                    .AttractionTheme = Int(Rnd() * 4) + 4
                                End If
                                .AttractionThrill = Int(ThrillLevel + (ThrillLevel * ((QualityLevel * 2) / 100)))
                                .AttractionType = AttracID
                                If .AttractionType = 4 Then        'Shopping Kiosk
                                    .SetDescription("Shopping Kiosk")
                                    .AttractionCapacity = Capacity
                                Else                'Shopping Store
                                    .SetDescription("Store")
                                    .AttractionCapacity = Capacity
                                End If
                                .DailyUsesLeft = 0
                                .HasCharacters = False
                                .HasPerformers = False
                                .InProject = ProjectList.Count
                                .LandUsed = Size
                                .QualityLevel = QualityLevel
                                If .QualityLevel = 1 Then .LTQ = 0        'Initial Lifetime Quality.
                                If .QualityLevel = 2 Then .LTQ = 200       'Initial Lifetime Quality.
                                If .QualityLevel = 3 Then .LTQ = 400       'Initial Lifetime Quality.
                                If .QualityLevel = 4 Then .LTQ = 600       'Initial Lifetime Quality.
                                If .QualityLevel = 5 Then .LTQ = 700       'Initial Lifetime Quality.
                                .STQ = 300                  'Initial short term quality.
                                .Refurb = False
                                .Repair = False
                                .RideID = 0
                                .SetAttractionName(.GetDescription() & " - " & GetStoreType(.AttractionTheme))
                                .ThemeLevel = RideLevel + 1
                                .TurnsLeft = TurnsToBuild
                                If TurnsToBuild > TurnLength Then TurnLength = TurnsToBuild
                                .TurnStarted = GameFile.TurnNum
                                .TurnCompleted = 0
                                .ZoneID = 0
                                For X = 1 To 52
                                    .SetAttractionCosts_COGS(0, X)
                                    .SetAttractionCosts_Staff(0, X)
                                    .SetAttractionRev_Guests(0, X)
                                    .SetAttractionRev_Sales(0, X)
                                Next
                                For X = 1 To 1000               'Set which park the attraction is a part of.
                                    If ProjectList.Item(.InProject).GetAttractionID(X) = 0 Then
                                        ProjectList.Item(.InProject).SetAttractionID(.AttractionID, X)
                                        X = 1000
                                    End If
                                Next
                                ProjectList.Item(.InProject).ProjectCost = ProjectList.Item(.InProject).ProjectCost + AttractionCost
                                'Effects of purchase on land ownership, etc.
                                ProjectList.Item(.InProject).LandAvail = ProjectList.Item(.InProject).LandAvail - Size
                                ProjectList.Item(.InProject).LandUsed = ProjectList.Item(.InProject).LandUsed + Size
                            End With
                            AttractionList.Add(Attraction)                  'Add the ride into the list of rides.
                            AICanSpend = AICanSpend - AttractionCost        'Reduce amount cashed on hand for final total.
                            AISpent = AISpent + AttractionCost              'Add to total spent value.
                            'subtract attraction cost from company's total cash.
                            CompanyList.Item(Company).Money = CompanyList.Item(Company).Money - AttractionCost
                            'Add to company's new attraction total.
                            CompanyList.Item(Company).NewAttractionCost = CompanyList.Item(Company).NewAttractionCost + AttractionCost
                        End If
                    End If
                End If                      'End of gift shop
                If LimitBreak = False Then          'Food and restaurants.
                    If CompanyList.Item(Company).ThemePref >= 9 Then
                        Temp3 = Int(Rnd() * 100) + 1
                        If Temp3 <= 95 Then RideLevel = 3
                        If Temp3 > 95 Then RideLevel = 4
                    ElseIf CompanyList.Item(Company).ThemePref >= 7 Then
                        Temp3 = Int(Rnd() * 100) + 1
                        If Temp3 <= 95 Then RideLevel = 2
                        If Temp3 > 95 Then RideLevel = 3
                    Else
                        RideLevel = Int((CompanyList.Item(Company).ThemePref + 1) / 2) - 1
                    End If

                    ' Restaurant roll: 1-37 gives a snack stand (type 1), 38-58 quick service
                    ' (type 2), 59-73 full service (type 3), and 74-100 nothing this step.
                    Tempa = Int(Rnd() * 100) + 1        'Randomly choose the restaurant type.
                    QualityLevel = Int(Rnd() * CompanyList.Item(Company).SkillSetting) + 1
                    Temp = ((QualityLevel - 1) * 0.5) + 1       'Adjust costs for set quality level.
                    ThrillLevel = 0
                    Description = ""
                    UnitCount = Int(Rnd() * 5) + 1
                    'Determine store type (Theme) and costs.
                    'Set projectID = 0, Capacity, Size, Cost, ThrillLevel, Description
                    If Tempa <= 37 Then
                        AttracID = 1
                        ' Snack stands take 36 land per unit and a flat cost of 2000 * Temp *
                        ' Temp2.
                        Size = Int(36 * UnitCount)
                        AttractionCost = 2000 * Temp * Temp2
                        TurnsToBuild = Int((1 * Temp2)) + 1
                        Capacity = UnitCount * 500
                    ElseIf Tempa <= 58 Then
                        AttracID = 2
                        ' Quick service takes 2800 land and 200 capacity per unit. Two units with
                        ' Temp 1.5 and Temp2 3 take 5600 land at Int(147.5) = 147 per unit, for a
                        ' cost of 823,200.
                        Size = UnitCount * 100 * 28
                        AttractionCost = Int(125 + ((Temp * 5) * Temp2)) * Size
                        TurnsToBuild = (UnitCount * 6) + Int(Temp2 * 3)
                        Capacity = UnitCount * 100 * 2
                    ElseIf Tempa <= 73 Then
                        AttracID = 3
                        ' Full service takes 3200 land but gives only 100 capacity per unit. It
                        ' also has a higher rate per land unit and 8 build turns per unit.
                        Size = UnitCount * 100 * 32
                        AttractionCost = Int(135 + ((Temp * 5) * Temp2)) * Size
                        TurnsToBuild = (UnitCount * 8) + Int(Temp2 * 3)
                        Capacity = UnitCount * 100
                    End If
                    If Tempa <= 73 Then
                        If Size > ProjectList.Item(ProjectList.Count).LandAvail Or AttractionCost > AICanSpend Then
                            LimitBreak = True
                        Else

                        'Create the food stand/restaurant.
                        Attraction = New clsAttraction()
                        With Attraction
                            .AttractionCost = AttractionCost
                            .AttractionID = AttractionList.Count + 1
                            .AttractionOwner = Company
                            .AttractionPrice = 0
                            If AttracID = 1 Then
                                .AttractionTheme = 1
                            ElseIf AttracID = 2 Then
                                ' Quick service theme is 1 for rolls 1-75, 5 for 76-85, and 2 for
                                ' 86-100.
                                Tempa = Int(Rnd() * 100) + 1
                                If Tempa <= 75 Then
                                    .AttractionTheme = 1
                                ElseIf Tempa <= 85 Then
                                    .AttractionTheme = 5
                                ElseIf Tempa <= 85 Then
                                    .AttractionTheme = 21
                                Else
                                    .AttractionTheme = 2
                                End If
                            Else
                                ' Full service theme is 1 for rolls 1-48, then 2, 5, 10, 15, 21,
                                ' 26 and 28 for each following band of six, and a random 1 to 30
                                ' for 91-100.
                                Tempa = Int(Rnd() * 100) + 1
                                If Tempa <= 48 Then
                                    .AttractionTheme = 1
                                ElseIf Tempa <= 54 Then
                                    .AttractionTheme = 2
                                ElseIf Tempa <= 60 Then
                                    .AttractionTheme = 5
                                ElseIf Tempa <= 66 Then
                                    .AttractionTheme = 10
                                ElseIf Tempa <= 72 Then
                                    .AttractionTheme = 15
                                ElseIf Tempa <= 78 Then
                                    .AttractionTheme = 21
                                ElseIf Tempa <= 84 Then
                                    .AttractionTheme = 26
                                ElseIf Tempa <= 90 Then
                                    .AttractionTheme = 28
                                Else
                                    .AttractionTheme = Int(Rnd() * 30) + 1
                                End If
                            End If
                            .AttractionThrill = Int(ThrillLevel + (ThrillLevel * ((QualityLevel * 2) / 100)))
                            .AttractionType = AttracID
                            If .AttractionType = 1 Then         'Snack Stand
                                .SetDescription("Snack Stand")
                                .AttractionCapacity = Capacity
                            ElseIf .AttractionType = 2 Then     'Quick Service Restaurant
                                .SetDescription("Quick Service Restaurant")
                                .AttractionCapacity = Capacity
                            ElseIf .AttractionType = 3 Then     'Full Service Restaurant
                                .SetDescription("Full Service Restaurant")
                                .AttractionCapacity = Capacity
                            End If
                            .DailyUsesLeft = 0
                            .HasCharacters = False
                            .HasPerformers = False
                            .InProject = ProjectList.Count
                            .LandUsed = Size
                            .QualityLevel = QualityLevel
                            If .QualityLevel = 1 Then .LTQ = 0        'Initial Lifetime Quality.
                            If .QualityLevel = 2 Then .LTQ = 200       'Initial Lifetime Quality.
                            If .QualityLevel = 3 Then .LTQ = 400       'Initial Lifetime Quality.
                            If .QualityLevel = 4 Then .LTQ = 600       'Initial Lifetime Quality.
                            If .QualityLevel = 5 Then .LTQ = 700       'Initial Lifetime Quality.
                            .STQ = 300                  'Initial short term quality.
                            .Refurb = False
                            .Repair = False
                            .RideID = 0
                            ' GetFoodType turns the food theme number into the name suffix.
                            .SetAttractionName(.GetDescription() & " - " & GetFoodType(.AttractionTheme))
                            .ThemeLevel = RideLevel + 1
                            .TurnsLeft = TurnsToBuild
                            If TurnsToBuild > TurnLength Then TurnLength = TurnsToBuild
                            .TurnStarted = GameFile.TurnNum
                            .TurnCompleted = 0
                            .ZoneID = 0
                            For X = 1 To 52
                                .SetAttractionCosts_COGS(0, X)
                                .SetAttractionCosts_Staff(0, X)
                                .SetAttractionRev_Guests(0, X)
                                .SetAttractionRev_Sales(0, X)
                            Next
                            For X = 1 To 1000               'Set which park the attraction is a part of.
                                If ProjectList.Item(.InProject).GetAttractionID(X) = 0 Then
                                    ProjectList.Item(.InProject).SetAttractionID(.AttractionID, X)
                                    X = 1000
                                End If
                            Next
                            ProjectList.Item(.InProject).ProjectCost = ProjectList.Item(.InProject).ProjectCost + AttractionCost
                            'Effects of purchase on land ownership, etc.
                            ProjectList.Item(.InProject).LandAvail = ProjectList.Item(.InProject).LandAvail - Size
                            ProjectList.Item(.InProject).LandUsed = ProjectList.Item(.InProject).LandUsed + Size
                        End With
                        AttractionList.Add(Attraction)                  'Add the ride into the list of rides.
                        AICanSpend = AICanSpend - AttractionCost        'Reduce amount cashed on hand for cost total.
                        AISpent = AISpent + AttractionCost              'Add to total spent value.
                        'subtract attraction cost from company's total cash.
                        CompanyList.Item(Company).Money = CompanyList.Item(Company).Money - AttractionCost
                        'Add to company's new attraction total.
                        CompanyList.Item(Company).NewAttractionCost = CompanyList.Item(Company).NewAttractionCost + AttractionCost
                    End If
                    End If
                End If
            Loop
            ' The net effect is that the park takes the larger of TurnLength and 36 plus 15 per
            ' skill point. At skill 3 the floor is 81, so a longest attraction of 95 turns gives
            ' 95 and one of 40 gives 81.
            If ParkTurns > TurnLength Then
                If TurnLength > ((36 + ((CompanyList.Item(Company).SkillSetting) * 15))) Then
                    ParkTurns = TurnLength
                Else
                    ParkTurns = (36 + ((CompanyList.Item(Company).SkillSetting) * 15))
                End If
            Else
                ParkTurns = TurnLength
            End If

            ' Overwrites the provisional TurnsLeft set when the project was created.
            ProjectList.Item(ProjectList.Count).TurnsLeft = ParkTurns
            Dim Temp4 As String
            ' AISpent covers land, construction and every attraction bought in this call. The
            ' "0,000" format groups the digits by thousands.
            Temp4 = CompanyList.Item(Company).GetCompanyName() & " began work on " & ParkName &
                ". The theme park is expected to be completed in " & ParkTurns & " weeks at a cost of $" & Format(AISpent, "0,000")
            ' The transaction is tied to the company and stamped with the current game week and
            ' year.
            tran = New clsTransaction()
            tran.CompanyID = Company
            tran.GameWeek = GameFile.GameWeek
            tran.GameYear = GameFile.GameYear
            tran.SetAction(Temp4)
            TransactionList.Add(tran)
        End If

    End Sub

End Module
