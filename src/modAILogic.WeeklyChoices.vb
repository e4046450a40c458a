' Runs one company's weekly AI decisions for every project it owns, working on the shared
' ProjectList, CompanyList, AttractionList, RideList and GameFile globals and appending log
' entries to TransactionList. For each project it first sets cleaning days and maintenance and
' service wages from the company's BuildAgr and the project's CleanPoints. It then sets price,
' opening hours and weekly advertising by ProjectType 1 to 4. Next it walks the project's
' attractions to reprice them, possibly start a paid refurbishment, and flag repairs. Maintenance
' staff is set last, because it depends on the attraction count and the refurbishing count
' gathered during that walk.
Partial Module modAILogic
	
	''' <summary>
	''' cNum is used both as the ProjectOwner value to match and as the CompanyList index for
	''' BuildAgr, FinanceAgr and SkillSetting. Refurbishment funds are checked against, and taken
	''' from, each attraction's AttractionOwner instead. All random choices come from Rnd, so two
	''' runs give the same decisions only if the generator is seeded the same way.
	''' </summary>
	Private Sub AISetUpTurn(ByVal cNum As Short)
		Dim iLoop As Short
		' A new clsTransaction is created before each log entry, so every entry added to
		' TransactionList is its own object. This first instance is replaced before it is ever
		' filled in.
		Dim clsTrans As New clsTransaction
		Dim sReport As String
		Dim iCount As Short
		Dim sCount As Short
		Dim dMaint As Double
		Dim dServ As Double
		' Holds a roll from 1 to 100, since Rnd returns a value in [0, 1) and Int(Rnd * 100) + 1
		' maps it to 1..100. A test of w_pct <= N therefore passes with a probability of about N
		' percent.
		Dim w_pct As Short
		' The long-term quality figure a refurbishment aims at; it sets how many weeks the work
		' takes.
		Dim maintFactor As Short
		Dim iAttrNum As Short
		Dim tileCost As Long
		Dim iTurns As Short
		' The quality level a refurbishment aims at. It is later capped at one level above the
		' attraction's current quality when the cost is worked out.
		Dim AddRefurb As Short
		' Counts, per project, the attractions that are refurbishing once the attraction walk has
		' handled them. Each one adds two maintenance staff at the end.
		Dim rCount As Short
		' These start at zero only once. Inside the project loop, sCount is overwritten only when
		' an attraction scan reaches an empty slot.
		iCount = 0
		sCount = 0
		dMaint = 0
		dServ = 0
        ' Tallies the projects owned by other companies into iCount, and sums their maintenance
        ' and service wages into dMaint and dServ.
        For iLoop = 1 To ProjectList.Count
            With ProjectList.Item(iLoop)
                If .ProjectOwner <> cNum Then
                    iCount = iCount + 1
                    dMaint = dMaint + .MaintWage
                    dServ = dServ + .ServiceWage
                End If
            End With
        Next iLoop
		
        ' Only projects owned by cNum are changed. Every step below reads and writes the project
        ' through the outer With block.
        For iLoop = 1 To ProjectList.Count
            With ProjectList.Item(iLoop)
                If .ProjectOwner = cNum Then
                    ' Reset for each project, so the refurbishment staff bonus counts only this
                    ' project's attractions.
                    rCount = 0
                    ' BuildAgr picks a tier of cleaning days and wage multipliers on the averages
                    ' in GameFile. For example, BuildAgr 8 gives 6 cleaning days, a maintenance
                    ' wage of 1.1 times MaintAvg and a service wage equal to ServAvg.
                    If CompanyList.Item(cNum).BuildAgr >= 9 Then
                        .CleanDays = 7
                        .MaintWage = GameFile.MaintAvg * 1.1
                        .ServiceWage = GameFile.ServAvg * 1.1
                    ElseIf CompanyList.Item(cNum).BuildAgr >= 7 Then 
                        .CleanDays = 6
                        .MaintWage = GameFile.MaintAvg * 1.1
                        .ServiceWage = GameFile.ServAvg * 1
                    ElseIf CompanyList.Item(cNum).BuildAgr >= 5 Then 
                        .CleanDays = 5
                        .MaintWage = GameFile.MaintAvg * 1
                        .ServiceWage = GameFile.ServAvg * 1
                    ElseIf CompanyList.Item(cNum).BuildAgr >= 3 Then 
                        .CleanDays = 4
                        .MaintWage = GameFile.MaintAvg * 1
                        .ServiceWage = GameFile.ServAvg * 1
                    Else
                        ' Below BuildAgr 3, both wages are 0.9 times the average but never less
                        ' than the matching minimum wage. For example, MaintAvg 10 with
                        ' MinWage_Maint 9.5 gives 9 < 9.5, so the wage is 9.5.
                        .CleanDays = 4
                        If GameFile.MaintAvg * 0.9 < GameFile.MinWage_Maint Then
                            .MaintWage = GameFile.MinWage_Maint
                        Else
                            .MaintWage = GameFile.MaintAvg * 0.9
                        End If
                        
                        If GameFile.ServAvg * 0.9 < GameFile.MinWage_Serv Then
                            .ServiceWage = GameFile.MinWage_Serv
                        Else
                            .ServiceWage = GameFile.ServAvg * 0.9
                        End If
                    End If
                    
                    ' Lower CleanPoints add more cleaning days; two of the thresholds rise with
                    ' SkillSetting. At SkillSetting 2 the bands are under 50 (+3), under 76 (+2)
                    ' and up to 92 (+1); above 92 nothing changes.
                    If .CleanPoints < 50 Then
                        .CleanDays = .CleanDays + 3
                        ' With a positive ServAvg, only the lowest BuildAgr tier can leave
                        ' ServiceWage below ServAvg, so only that tier is raised here.
                        If .ServiceWage < GameFile.ServAvg Then .ServiceWage = GameFile.ServAvg * 1.2
                    ElseIf .CleanPoints < 70 + (CompanyList.Item(cNum).SkillSetting * 3) Then 
                        .CleanDays = .CleanDays + 2
                        If .ServiceWage < GameFile.ServAvg Then .ServiceWage = GameFile.ServAvg * 1.1
                    ElseIf .CleanPoints <= 90 + (CompanyList.Item(cNum).SkillSetting) Then 
                        .CleanDays = .CleanDays + 1
                        If .ServiceWage < GameFile.ServAvg Then .ServiceWage = GameFile.ServAvg
                    End If
                    ' Caps the result of the additions. For example, BuildAgr 5 gives 5 days;
                    ' CleanPoints 40 adds 3, making 8, which is cut back to 7.
                    If .CleanDays > 7 Then .CleanDays = 7
                    ' Set Price
                    If .ProjectType = 1 Then
                        ' At QualityLevel 3 and ThemeLevel 4 the project price is 25 + 12 * 2 =
                        ' 49.
                        .Price = 25 + Int(((.QualityLevel * .ThemeLevel))) * 2 ' Price adjustment to remove cap at 50 past Quality 4, as a way to compensate for poor management AI
                        ' Guests are grouped into bands of 65: Int(200 / 65) = 3 falls in the "<=
                        ' 4" branch and gives 12 hours. Fewer than 65 guests gives band 0, which
                        ' matches neither 1 nor 2 and also lands in the 12-hour branch. Each
                        ' ElseIf calls GetGuests again.
                        If Int(GetGuests(GameFile.GameWeek) / 65) = 1 Then
                            .HoursOpen = 8
                        ElseIf Int(GetGuests(GameFile.GameWeek) / 65) = 2 Then 
                            .HoursOpen = 10
                        ElseIf Int(GetGuests(GameFile.GameWeek) / 65) <= 4 Then 
                            .HoursOpen = 12
                        ElseIf Int(GetGuests(GameFile.GameWeek) / 65) <= 7 Then 
                            .HoursOpen = 14
                        Else
                            .HoursOpen = 16
                        End If
                        ' Advertising is set only when the project's TurnsLeft is 8 or less;
                        ' otherwise AdvWeek keeps the value it already had. For example, BuildAgr
                        ' 6 and FinanceAgr 4 give 500000.
                        If .TurnsLeft <= 8 Then .AdvWeek = 50000 * (CompanyList.Item(cNum).BuildAgr + CompanyList.Item(cNum).FinanceAgr)
                        ' Scans the attraction slots in order. The first slot whose ID is not
                        ' positive sets sCount to the number of slots before it, and sets iAttrNum
                        ' to 1000 so that Next ends the loop. If all 1000 slots are filled, sCount
                        ' is left unchanged.
                        For iAttrNum = 1 To 1000
                            If .GetAttractionID(iAttrNum) > 0 Then
                                ' Inside this With, dotted names such as ThemeLevel, QualityLevel
                                ' and TurnsLeft refer to the attraction, not to the project.
                                With AttractionList.Item(.GetAttractionID(iAttrNum))
                                    ' The price is the rounded sum of LTQ and STQ divided by 500,
                                    ' times ThemeLevel, times a factor for the attraction type.
                                    ' For example, LTQ 300 and STQ 200 give 1; with ThemeLevel 3,
                                    ' type 3 at quality 2 gives 3 * (2.4 + 2.5) = 14.7. Types not
                                    ' listed keep their old price.
                                    Select Case .AttractionType
                                        Case 1
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (0.24 * .QualityLevel)
                                        Case 2
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (1 + (0.4 * .QualityLevel))
                                        Case 3
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (2.4 + (1.25 * .QualityLevel))
                                        Case 4
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (0.49 * .QualityLevel)
                                        Case 5
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (2.9 + (.QualityLevel))
                                    End Select
                                    
                                    ' A refurbishment is considered when long-term quality falls
                                    ' below (QualityLevel - 1) * 80 + 25, for example 185 at
                                    ' quality 3. The Else branch runs only for attractions already
                                    ' refurbishing, so only those add to rCount, here and in the
                                    ' project type 2, 3 and 4 blocks.
                                    If .Refurb = False Then
                                        ' The QualityLevel > 1 test keeps quality-1 attractions
                                        ' from ever starting a refurbishment here. VB's And
                                        ' evaluates both sides, with no short-circuit.
                                        If .LTQ < ((.QualityLevel - 1) * 80) + 25 And .QualityLevel > 1 Then
                                            ' Even when quality is low, a refurbishment starts on
                                            ' only about 20 percent of weeks.
                                            w_pct = Int(Rnd * 100) + 1
                                            If w_pct <= 20 Then
                                                ' The target level is the higher of the attraction's
                                                ' quality and the SkillSetting of cNum.
                                                If CompanyList.Item(cNum).SkillSetting > .QualityLevel Then
                                                    AddRefurb = CompanyList.Item(cNum).SkillSetting
                                                Else
                                                    AddRefurb = .QualityLevel
                                                End If
                                                ' maintFactor is chosen from the uncapped target,
                                                ' before AddRefurb is limited below. So quality 2
                                                ' with SkillSetting 5 uses 700 for the duration but
                                                ' charges for only one level of upgrade.
                                                If AddRefurb = 5 Then
                                                    maintFactor = 700
                                                ElseIf AddRefurb = 4 Then 
                                                    maintFactor = 600
                                                ElseIf AddRefurb = 3 Then 
                                                    maintFactor = 400
                                                ElseIf AddRefurb = 2 Then 
                                                    maintFactor = 200
                                                Else
                                                    maintFactor = 0
                                                End If
                                                
                                                ' Because LTQ is below the refurbishment threshold,
                                                ' maintFactor - LTQ is always positive here. For
                                                ' example, target 4 (600) with LTQ 150 gives Int(450
                                                ' / 8) + 1 = 57 weeks.
                                                iTurns = Int((maintFactor - .LTQ) / 8) + 1
                                                ' Cost applies only when the target is above the
                                                ' current quality, and then for at most one level.
                                                ' For example, ThemeLevel 4, one level, and a ride
                                                ' Cost of 100000 give Int(4 * 1 * 100000 * 0.75) =
                                                ' 300000.
                                                If AddRefurb > .QualityLevel Then
                                                    If AddRefurb > .QualityLevel + 1 Then
                                                        AddRefurb = .QualityLevel + 1
                                                    End If
                                                    tileCost = Int(.ThemeLevel * ((AddRefurb - .QualityLevel)) * RideList.Item(.RideID).Cost * 0.75)
                                                Else
                                                    tileCost = 0
                                                End If
                                                ' A zero-cost refurbishment still needs the owner's
                                                ' Money to be at least 0. If the check fails,
                                                ' nothing is charged or logged, and the attraction
                                                ' stays out of refurbishment and goes on to the
                                                ' repair roll below.
                                                If tileCost <= CompanyList.Item(.AttractionOwner).Money Then
                                                    ' This sets the attraction's TurnsLeft to the weeks
                                                    ' computed above, not the project's.
                                                    .TurnsLeft = iTurns
                                                    ' Set object refurbing
                                                    .Refurb = True
                                                    rCount = rCount + 1
                                                    If tileCost > 0 Then
                                                        ' Two wordings are used: the upgrade form includes
                                                        ' the cost, and the plain form is used when tileCost
                                                        ' is 0.
                                                        sReport = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment and upgrade work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & iTurns & " weeks at a cost of $" & Format(tileCost, "0,000")
                                                    Else
                                                        sReport = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & iTurns & " weeks."
                                                    End If
                                                    ' report sReport
                                                    clsTrans = New clsTransaction
                                                    ' The entry is filed under the paying owner and
                                                    ' stamped with the current game week and year.
                                                    clsTrans.CompanyID = .AttractionOwner
                                                    clsTrans.GameWeek = GameFile.GameWeek
                                                    clsTrans.GameYear = GameFile.GameYear
                                                    clsTrans.SetAction(sReport)
                                                    TransactionList.Add(clsTrans)
                                                    'End of Add
                                                    
                                                    'Deduct repair cost from owners' bank account
                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - tileCost
                                                    ' The cost is taken from Money at once and added to
                                                    ' the owner's running RefurbCost total, so later
                                                    ' attractions in the same pass see the reduced
                                                    ' balance.
                                                    CompanyList.Item(.AttractionOwner).RefurbCost = CompanyList.Item(.AttractionOwner).RefurbCost + tileCost
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' Attractions already refurbishing from an earlier week
                                        ' count toward this project's staff bonus, just like newly
                                        ' started ones.
                                        rCount = rCount + 1
                                    End If
                                    
                                    ' This checks Refurb after the step above, so an attraction
                                    ' that has just started refurbishing skips the repair roll and
                                    ' keeps its old Repair value.
                                    If .Refurb = False Then
                                        w_pct = Int(Rnd * 100) + 1
                                        ' A repair is forced when short-term quality is below 30
                                        ' per quality level (90 at quality 3); otherwise it is
                                        ' chosen on about 10 percent of rolls.
                                        If .STQ < .QualityLevel * 30 Or w_pct <= 10 Then
                                            .Repair = True
                                        Else
                                            .Repair = False
                                        End If
                                    End If
                                End With
                            Else
                                ' Assumes attraction IDs fill the slots with no gaps, since
                                ' everything after the first empty slot is ignored.
                                sCount = iAttrNum - 1
                                iAttrNum = 1000
                            End If
                        Next iAttrNum

                    ElseIf .ProjectType = 2 Then 
                        ' At QualityLevel 3 and ThemeLevel 4 this gives 20 + 12 = 32. There is no
                        ' multiplier here, unlike type 1.
                        .Price = 20 + Int(((.QualityLevel * .ThemeLevel)))
                        
                        ' Hours are fixed at 10 and do not depend on guest numbers.
                        .HoursOpen = 10
                        w_pct = Int(Rnd * 100) + 1
                        ' The chance of advertising is 1.5 percent per point of BuildAgr. For
                        ' example, BuildAgr 6 gives a 9 percent chance of 35000 * (BuildAgr +
                        ' FinanceAgr); otherwise advertising is set to 0.
                        If w_pct <= CompanyList.Item(cNum).BuildAgr * 1.5 Then
                            'increased advertising amounts by x1.4 as well as increased the build agencies effect on hiring advertising by x1.5 due to soft AI hiring problems
                            .AdvWeek = 35000 * (CompanyList.Item(cNum).BuildAgr + CompanyList.Item(cNum).FinanceAgr)
                        Else
                            .AdvWeek = 0
                        End If
                        ' The pricing, refurbishment and repair rules are the same as for project
                        ' type 1.
                        For iAttrNum = 1 To 1000
                            If .GetAttractionID(iAttrNum) > 0 Then
                                With AttractionList.Item(.GetAttractionID(iAttrNum))
                                    Select Case .AttractionType
                                        Case 1
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (0.24 * .QualityLevel)
                                        Case 2
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (1 + (0.4 * .QualityLevel))
                                        Case 3
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (2.4 + (1.25 * .QualityLevel))
                                        Case 4
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (0.49 * .QualityLevel)
                                        Case 5
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (2.9 + (.QualityLevel))
                                    End Select
                                    
                                    If .Refurb = False Then
                                        If .LTQ < ((.QualityLevel - 1) * 80) + 25 And .QualityLevel > 1 Then
                                            w_pct = Int(Rnd * 100) + 1
                                            If w_pct <= 20 Then
                                                If CompanyList.Item(cNum).SkillSetting > .QualityLevel Then
                                                    AddRefurb = CompanyList.Item(cNum).SkillSetting
                                                Else
                                                    AddRefurb = .QualityLevel
                                                End If
                                                If AddRefurb = 5 Then
                                                    maintFactor = 700
                                                ElseIf AddRefurb = 4 Then 
                                                    maintFactor = 600
                                                ElseIf AddRefurb = 3 Then 
                                                    maintFactor = 400
                                                ElseIf AddRefurb = 2 Then 
                                                    maintFactor = 200
                                                Else
                                                    maintFactor = 0
                                                End If
                                                
                                                ' At quality 5 LTQ must be under 345 to get here, so
                                                ' with the 700 target (700 - LTQ) / 8 exceeds 44.375
                                                ' and iTurns is at least 45.
                                                iTurns = Int((maintFactor - .LTQ) / 8) + 1
                                                If AddRefurb > .QualityLevel Then
                                                    If AddRefurb > .QualityLevel + 1 Then
                                                        AddRefurb = .QualityLevel + 1
                                                    End If
                                                    ' The cost uses the Cost of the ride that the
                                                    ' attraction's RideID points to, scaled by the
                                                    ' attraction's ThemeLevel.
                                                    tileCost = Int(.ThemeLevel * ((AddRefurb - .QualityLevel)) * RideList.Item(.RideID).Cost * 0.75)
                                                Else
                                                    tileCost = 0
                                                End If
                                                ' Money is reduced as soon as each refurbishment is
                                                ' accepted. Two attractions of the same owner in one
                                                ' pass can therefore pass or fail this check
                                                ' depending on their slot order.
                                                If tileCost <= CompanyList.Item(.AttractionOwner).Money Then
                                                    .TurnsLeft = iTurns
                                                    ' Set object refurbing
                                                    .Refurb = True
                                                    rCount = rCount + 1
                                                    If tileCost > 0 Then
                                                        sReport = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment and upgrade work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & iTurns & " weeks at a cost of $" & Format(tileCost, "0,000")
                                                    Else
                                                        sReport = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & iTurns & " weeks."
                                                    End If
                                                    ' report sReport
                                                    clsTrans = New clsTransaction
                                                    clsTrans.CompanyID = .AttractionOwner
                                                    clsTrans.GameWeek = GameFile.GameWeek
                                                    clsTrans.GameYear = GameFile.GameYear
                                                    clsTrans.SetAction(sReport)
                                                    TransactionList.Add(clsTrans)
                                                    'End of Add
                                                    
                                                    'Deduct repair cost from owners' bank account
                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - tileCost
                                                    CompanyList.Item(.AttractionOwner).RefurbCost = CompanyList.Item(.AttractionOwner).RefurbCost + tileCost
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' rCount grows for every refurbishing attraction, so a
                                        ' project with three such attractions gains six
                                        ' maintenance staff below.
                                        rCount = rCount + 1
                                    End If
                                    
                                    If .Refurb = False Then
                                        w_pct = Int(Rnd * 100) + 1
                                        ' Uses the same thresholds as type 1: for example, quality
                                        ' 2 forces a repair when STQ is below 60.
                                        If .STQ < .QualityLevel * 30 Or w_pct <= 10 Then
                                            .Repair = True
                                        Else
                                            .Repair = False
                                        End If
                                    End If
                                End With
                            Else
                                sCount = iAttrNum - 1
                                iAttrNum = 1000
                            End If
                        Next iAttrNum
                        
                    ElseIf .ProjectType = 3 Then 
                        ' The base price is a random value within a band per quality level: 85–104
                        ' at quality 1, 130–159 at 2, 175–214 at 3, 270–319 at 4 and 370–419
                        ' otherwise.
                        If .QualityLevel = 1 Then
                            .Price = (Int(Rnd * 20)) + 85
                        ElseIf .QualityLevel = 2 Then 
                            .Price = (Int(Rnd * 30)) + 130 
                        ElseIf .QualityLevel = 3 Then 
                            .Price = (Int(Rnd * 40)) + 175
                        ElseIf .QualityLevel = 4 Then 
                            .Price = (Int(Rnd * 50)) + 270
                        Else
                            .Price = (Int(Rnd * 50)) + 370
                        End If
                        ' Scales the base price by the guest band, using the same banding by 65 as
                        ' type 1 hours. For example, a base of 200 in band 2 gives Int(170) = 170.
                        ' Band 0 falls into the 0.95 branch.
                        If Int(GetGuests(GameFile.GameWeek) / 65) = 1 Then
                            .Price = Int(.Price * 0.75)
                        ElseIf Int(GetGuests(GameFile.GameWeek) / 65) = 2 Then 
                            .Price = Int(.Price * 0.85)
                        ElseIf Int(GetGuests(GameFile.GameWeek) / 65) <= 4 Then 
                            .Price = Int(.Price * 0.95)
                        ElseIf Int(GetGuests(GameFile.GameWeek) / 65) <= 7 Then 
                            .Price = Int(.Price * 1)
                        Else
                            .Price = Int(.Price * 1.1)
                        End If
                        ' These projects stay open around the clock, whatever the guest count.
                        .HoursOpen = 24
                        ' Higher premium prices need more ad money then the igor gives the ai for adv when the price is set higher they tend to lose $$$
                        w_pct = Int(Rnd * 100) + 1
                        ' The chance is 2 percent per point of BuildAgr. For example, BuildAgr 5
                        ' gives a 10 percent chance of 10000 * (BuildAgr + FinanceAgr); otherwise
                        ' advertising is 0.
                        If w_pct <= CompanyList.Item(cNum).BuildAgr * 2 Then
                            .AdvWeek = 10000 * (CompanyList.Item(cNum).BuildAgr + CompanyList.Item(cNum).FinanceAgr)
                            
                        Else
                            .AdvWeek = 0
                        End If
                        For iAttrNum = 1 To 1000
                            If .GetAttractionID(iAttrNum) > 0 Then
                                With AttractionList.Item(.GetAttractionID(iAttrNum))
                                    Select Case .AttractionType
                                        Case 1
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (0.24 * .QualityLevel)
                                        Case 2
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (1 + (0.4 * .QualityLevel))
                                        Case 3
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (2.4 + (1.25 * .QualityLevel))
                                        Case 4
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (0.49 * .QualityLevel)
                                        Case 5
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (2.9 + (.QualityLevel))
                                    End Select
                                    
                                    ' As in types 1 and 2, this Else runs only for attractions
                                    ' already refurbishing, so quality-1 attractions do not add to
                                    ' rCount.
                                    If .Refurb = False Then
                                        If .LTQ < ((.QualityLevel - 1) * 80) + 25 And .QualityLevel > 1 Then
                                            w_pct = Int(Rnd * 100) + 1
                                            If w_pct <= 20 Then
                                                If CompanyList.Item(cNum).SkillSetting > .QualityLevel Then
                                                    AddRefurb = CompanyList.Item(cNum).SkillSetting
                                                Else
                                                    AddRefurb = .QualityLevel
                                                End If
                                                If AddRefurb = 5 Then
                                                    maintFactor = 700
                                                ElseIf AddRefurb = 4 Then 
                                                    maintFactor = 600
                                                ElseIf AddRefurb = 3 Then 
                                                    maintFactor = 400
                                                ElseIf AddRefurb = 2 Then 
                                                    maintFactor = 200
                                                Else
                                                    maintFactor = 0
                                                End If
                                                
                                                ' The duration does not depend on the project type:
                                                ' the same target and LTQ give the same number of
                                                ' weeks as in types 1 and 2.
                                                iTurns = Int((maintFactor - .LTQ) / 8) + 1
                                                If AddRefurb > .QualityLevel Then
                                                    If AddRefurb > .QualityLevel + 1 Then
                                                        AddRefurb = .QualityLevel + 1
                                                    End If
                                                    tileCost = Int(.ThemeLevel * ((AddRefurb - .QualityLevel)) * RideList.Item(.RideID).Cost * 0.75)
                                                Else
                                                    tileCost = 0
                                                End If
                                                ' When the target equals the current quality,
                                                ' tileCost is 0. The plain report wording is then
                                                ' used, and no Money changes even though the
                                                ' deduction lines still run.
                                                If tileCost <= CompanyList.Item(.AttractionOwner).Money Then
                                                    .TurnsLeft = iTurns
                                                    ' Set object refurbing
                                                    .Refurb = True
                                                    rCount = rCount + 1
                                                    If tileCost > 0 Then
                                                        sReport = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment and upgrade work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & iTurns & " weeks at a cost of $" & Format(tileCost, "0,000")
                                                    Else
                                                        sReport = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & iTurns & " weeks."
                                                    End If
                                                    ' report sReport
                                                    clsTrans = New clsTransaction
                                                    clsTrans.CompanyID = .AttractionOwner
                                                    clsTrans.GameWeek = GameFile.GameWeek
                                                    clsTrans.GameYear = GameFile.GameYear
                                                    clsTrans.SetAction(sReport)
                                                    TransactionList.Add(clsTrans)
                                                    'End of Add
                                                    
                                                    'Deduct repair cost from owners' bank account
                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - tileCost
                                                    CompanyList.Item(.AttractionOwner).RefurbCost = CompanyList.Item(.AttractionOwner).RefurbCost + tileCost
                                                End If
                                            End If
                                        End If
                                    Else
                                        rCount = rCount + 1
                                    End If
                                    
                                    If .Refurb = False Then
                                        w_pct = Int(Rnd * 100) + 1
                                        ' Attractions whose refurbishment was refused for lack of
                                        ' funds reach this roll too, since their Refurb is still
                                        ' False.
                                        If .STQ < .QualityLevel * 30 Or w_pct <= 10 Then
                                            .Repair = True
                                        Else
                                            .Repair = False
                                        End If
                                    End If
                                End With
                            Else
                                ' With no attractions, the first slot is empty and sCount becomes
                                ' 0, which still yields one maintenance staff below.
                                sCount = iAttrNum - 1
                                iAttrNum = 1000
                            End If
                        Next iAttrNum
                        
                    ElseIf .ProjectType = 4 Then 
                        ' Price is 0 and opening hours are left as they were. These projects earn
                        ' only through the prices of their attractions.
                        .Price = 0
                        .HoursOpen = .HoursOpen
                        w_pct = Int(Rnd * 100) + 1
                        ' The chance is 1 percent per point of BuildAgr, so BuildAgr 7 advertises
                        ' on about 7 percent of weeks, at 5000 * (BuildAgr + FinanceAgr).
                        If w_pct <= CompanyList.Item(cNum).BuildAgr Then
                            .AdvWeek = 5000 * (CompanyList.Item(cNum).BuildAgr + CompanyList.Item(cNum).FinanceAgr)
                        Else
                            .AdvWeek = 0
                        End If
                        ' *** Set employees and wages
                        For iAttrNum = 1 To 1000
                            If .GetAttractionID(iAttrNum) > 0 Then
                                With AttractionList.Item(.GetAttractionID(iAttrNum))
                                    ' This project type prices attraction types 6 to 9 as well.
                                    ' For example, type 7 with LTQ + STQ of 500 and ThemeLevel 4
                                    ' costs 10 + 4 / 2 = 12, and type 8 at quality 2 costs 4 * 9 =
                                    ' 36.
                                    Select Case .AttractionType
                                        Case 1
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (0.24 * .QualityLevel)
                                        Case 2
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (1 + (0.4 * .QualityLevel))
                                        Case 3
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (2.4 + (1.25 * .QualityLevel))
                                        Case 4
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (0.49 * .QualityLevel)
                                        Case 5
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (2.9 + (.QualityLevel))
                                        Case 6
                                            .AttractionPrice = (CShort(.LTQ + .STQ) / 500) * .ThemeLevel * (1 + (0.9 * .QualityLevel))
                                        Case 7
                                            .AttractionPrice = 10 + ((CShort(.LTQ + .STQ) / 500) * .ThemeLevel / 2)
                                        Case 8
                                            .AttractionPrice = ((CShort(.LTQ + .STQ) / 500) * .ThemeLevel) * (5 + (.QualityLevel * 2))
                                        Case 9
                                            .AttractionPrice = ((CShort(.LTQ + .STQ) / 500) * .ThemeLevel) * (0.75 + (.QualityLevel * 0.25))
                                    End Select
                                    
                                    If .Refurb = False Then
                                        If .LTQ < ((.QualityLevel - 1) * 80) + 25 And .QualityLevel > 1 Then
                                            w_pct = Int(Rnd * 100) + 1
                                            If w_pct <= 20 Then
                                                If CompanyList.Item(cNum).SkillSetting > .QualityLevel Then
                                                    AddRefurb = CompanyList.Item(cNum).SkillSetting
                                                Else
                                                    AddRefurb = .QualityLevel
                                                End If
                                                If AddRefurb = 5 Then
                                                    maintFactor = 700
                                                ElseIf AddRefurb = 4 Then 
                                                    maintFactor = 600
                                                ElseIf AddRefurb = 3 Then 
                                                    maintFactor = 400
                                                ElseIf AddRefurb = 2 Then 
                                                    maintFactor = 200
                                                Else
                                                    maintFactor = 0
                                                End If
                                                
                                                iTurns = Int((maintFactor - .LTQ) / 8) + 1
                                                If AddRefurb > .QualityLevel Then
                                                    If AddRefurb > .QualityLevel + 1 Then
                                                        AddRefurb = .QualityLevel + 1
                                                    End If
                                                    ' As in the other types, the cost is checked against
                                                    ' the money of the attraction's owner, which is read
                                                    ' through the attraction rather than through cNum.
                                                    tileCost = Int(.ThemeLevel * ((AddRefurb - .QualityLevel)) * RideList.Item(.RideID).Cost * 0.75)
                                                Else
                                                    tileCost = 0
                                                End If
                                                If tileCost <= CompanyList.Item(.AttractionOwner).Money Then
                                                    .TurnsLeft = iTurns
                                                    ' Set object refurbing
                                                    .Refurb = True
                                                    rCount = rCount + 1
                                                    If tileCost > 0 Then
                                                        sReport = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment and upgrade work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & iTurns & " weeks at a cost of $" & Format(tileCost, "0,000")
                                                    Else
                                                        sReport = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & iTurns & " weeks."
                                                    End If
                                                    ' report sReport
                                                    clsTrans = New clsTransaction
                                                    clsTrans.CompanyID = .AttractionOwner
                                                    clsTrans.GameWeek = GameFile.GameWeek
                                                    clsTrans.GameYear = GameFile.GameYear
                                                    clsTrans.SetAction(sReport)
                                                    TransactionList.Add(clsTrans)
                                                    'End of Add
                                                    
                                                    'Deduct repair cost from owners' bank account
                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - tileCost
                                                    CompanyList.Item(.AttractionOwner).RefurbCost = CompanyList.Item(.AttractionOwner).RefurbCost + tileCost
                                                End If
                                            End If
                                        End If
                                    Else
                                        rCount = rCount + 1
                                    End If
                                    
                                    If .Refurb = False Then
                                        w_pct = Int(Rnd * 100) + 1
                                        ' A roll is made for every attraction that is not
                                        ' refurbishing, so repair flags change from week to week
                                        ' even when quality is steady.
                                        If .STQ < .QualityLevel * 30 Or w_pct <= 10 Then
                                            .Repair = True
                                        Else
                                            .Repair = False
                                        End If
                                    End If
                                End With
                            Else
                                sCount = iAttrNum - 1
                                iAttrNum = 1000
                            End If
                        Next iAttrNum
                    End If
                    
                    ' Staff count is sCount divided by a ratio that rises with the wage ratio and
                    ' with SkillSetting, plus one. For example, 20 attractions at a wage ratio of
                    ' 1.0 and SkillSetting 3 give Int(20 / 3.1) + 1 = 7.
                    If .MaintWage / GameFile.MaintAvg >= 1.1 Then
                        If CompanyList.Item(cNum).SkillSetting = 1 Then
                            .MaintStaff = Int(sCount / 7) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 2 Then 
                            .MaintStaff = Int(sCount / 8) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 3 Then 
                            .MaintStaff = Int(sCount / 9.3) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 4 Then 
                            .MaintStaff = Int(sCount / 11.2) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 5 Then 
                            .MaintStaff = Int(sCount / 14) + 1
                        End If
                    ElseIf .MaintWage / GameFile.MaintAvg >= 1 Then
                        If CompanyList.Item(cNum).SkillSetting = 1 Then
                            .MaintStaff = Int(sCount / 2.3) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 2 Then 
                            .MaintStaff = Int(sCount / 2.6) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 3 Then 
                            .MaintStaff = Int(sCount / 3.1) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 4 Then 
                            .MaintStaff = Int(sCount / 3.7) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 5 Then 
                            .MaintStaff = Int(sCount / 4.6) + 1
                        End If
                    ElseIf .MaintWage / GameFile.MaintAvg >= 0.9 Then 
                        If CompanyList.Item(cNum).SkillSetting = 1 Then
                            .MaintStaff = Int(sCount / 1.75) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 2 Then 
                            .MaintStaff = Int(sCount / 2) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 3 Then 
                            .MaintStaff = Int(sCount / 2.3) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 4 Then 
                            .MaintStaff = Int(sCount / 2.8) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 5 Then 
                            .MaintStaff = Int(sCount / 3.5) + 1
                        End If
                    Else
                        ' Wages below 0.9 times the average get the smallest divisors, and so the
                        ' most staff: for example, 20 attractions at SkillSetting 1 give Int(20 /
                        ' 1.4) + 1 = 15.
                        If CompanyList.Item(cNum).SkillSetting = 1 Then
                            .MaintStaff = Int(sCount / 1.4) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 2 Then 
                            .MaintStaff = Int(sCount / 1.6) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 3 Then 
                            .MaintStaff = Int(sCount / 1.8) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 4 Then 
                            .MaintStaff = Int(sCount / 2.2) + 1
                        ElseIf CompanyList.Item(cNum).SkillSetting = 5 Then 
                            .MaintStaff = Int(sCount / 2.8) + 1
                        End If
                    End If
                    ' Adds two staff per refurbishing attraction. If SkillSetting is outside 1 to
                    ' 5, no branch above sets MaintStaff, so the bonus is added to its previous
                    ' value.
                    .MaintStaff = .MaintStaff + (rCount * 2)
                End If
            End With
        Next iLoop
		
	End Sub
End Module
