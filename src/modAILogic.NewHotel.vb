' Lets an AI-controlled company plan a hotel of random quality and room count, price it in full
' and, if it can pay, record it with its shops and restaurants. AIAdjustToys3 draws quality from
' the company's skill and rooms from its build aggression, then derives a size band, room cost,
' pool, service buildings, an optional spa, land and build time. The total is checked against
' cash, then against a finance-aggression roll and the line of credit; a declined project changes
' no shared list or company field. On success the project is appended to ProjectList first,
' because every attraction record points at ProjectList.Count and copies quality data from it;
' attractions, a transaction message and the company charges follow.
Partial Module modAILogic

    ''' <summary>
    ''' AIIndex selects the company in CompanyList whose preferences drive every random draw and
    ''' whose money, credit line, land and cost totals change on success. Nothing is returned; the
    ''' outcome shows only in the appended list entries and the changed company fields.
    ''' </summary>
    Private Sub AIAdjustToys3(ByVal AIIndex As Short)
        Dim TransRec As New clsTransaction
        Dim ProjRec As New clsProject
        Dim AttractionRec As New clsAttraction
        Dim HotelServices(3, 3) As Short
        ' HotelBuildCost and HotelLandUsed share one layout: row 1 holds shopping buildings, row 2
        ' the quick-service restaurant and row 3 full-service restaurants, and the column gives
        ' the first, second or third building of that row. Each attraction record later takes its
        ' cost and land from the matching cell.
        Dim HotelBuildCost(3, 3) As Long
        Dim HotelLandUsed(3, 3) As Long
        ' ProjectCost starts as the room cost and later gains service buildings, construction and
        ' land; that single figure is checked against the company's money and then deducted.
        Dim ProjectCost As Long = 0
        Dim LandQty As Long = 0
        Dim WeeksToComplete As Short = 0
        Dim CostPerRoom As Long = 0
        Dim TotalServiceBuildCost As Long = 0
        Dim ConstructionCost As Long = 0
        ' Restaurant, Pool and RoomService count the shopping buildings, full-service restaurants
        ' and quick-service restaurants to create; zero means no record of that kind is written.
        Dim Restaurant As Short = 0
        Dim Pool As Short = 0
        Dim RoomService As Short = 0
        Dim PromptText As String
        Dim HotelName As String = ""
        Dim PoolType As String = ""
        Dim i, j As Short
        Dim ThemeLevel As Short
        Dim HotelSize As Short
        Dim PriceFactor As Double
        Dim PriceOptimum As Double
        Dim ThemeCost As Double
        Dim foundcost As Short
        Dim PoolSF As Long
        Dim ServiceSF As Long
        Dim LandUnits As Long
        Dim QualityLevel As Short
        Dim MaintenanceLevel As Short
        Dim RandomRoll As Short
        Dim Success, SpaAdded As Boolean

        ' Indexing starts at 1, so row and column 0 are never used; cells for buildings the chosen
        ' quality does not add stay at zero.
        For i = 1 To 3
            For j = 1 To 3
                HotelServices(i, j) = 0
                HotelBuildCost(i, j) = 0
                HotelLandUsed(i, j) = 0
            Next j
        Next i

        ' Pairs ThemePref values onto one level: 1 and 2 give 0, 3 and 4 give 1, and 7 gives
        ' Int(4) - 1 = 3. The project and its attractions store ThemeLevel + 1.
        ThemeLevel = Int((CompanyList.Item(AIIndex).ThemePref + 1) / 2) - 1
        ' Int(Rnd() * SkillSetting) + 1 lies between 1 and SkillSetting, so a skill of 3 can only
        ' yield economy, value or moderate hotels; every later If chain branches on the values 1
        ' to 5.
        QualityLevel = CShort(Int(Rnd() * CompanyList.Item(AIIndex).SkillSetting) + 1)  'quality is based on skill
        ' MaintenanceLevel serves as the room count: it becomes NumRooms and multiplies every
        ' per-room cost below. Int(Rnd() * BuildAgr) runs from 0 to BuildAgr - 1, so a BuildAgr of
        ' 4 gives 400, 600, 800 or 1000 rooms.
        MaintenanceLevel = CShort(Int(Rnd() * CompanyList.Item(AIIndex).BuildAgr) * 200 + 400)   'maintenance is tied to build aggression * 200

        'adjust maintenance based on hotel quality
        If QualityLevel = 5 Then
            'god-like hotels
            MaintenanceLevel = CShort(Int(MaintenanceLevel * 0.5))
        ElseIf QualityLevel = 4 Then
            'superior
            MaintenanceLevel = CShort(Int(MaintenanceLevel * 0.75))
        End If

        ' Buckets the room count into HotelSize 1 to 5, which sets service building footprints and
        ' attraction capacities. The quality cut above runs first, so 1000 rooms drawn for a
        ' quality 5 hotel become 500 and size 1, while 1000 at quality 4 become 750 and size 2.
        If MaintenanceLevel <= 500 Then
            HotelSize = 1
        ElseIf MaintenanceLevel <= 800 Then
            HotelSize = 2
        ElseIf MaintenanceLevel <= 1200 Then
            HotelSize = 3
        ElseIf MaintenanceLevel <= 1800 Then
            HotelSize = 4
        Else
            HotelSize = 5
        End If

        ' First use of ThemeCost: a 25% surcharge per theme level on the room price, so ThemeLevel
        ' 2 gives 1.5 and a moderate room costs Int(55000 * 1.5) = 82500.
        ThemeCost = ThemeLevel * 0.25 + 1

        'assign a cost per room from the hotel quality 1-5
        If QualityLevel = 1 Then     'economy
            ' PriceFactor rises from 1 to 3 in half steps with quality and scales the
            ' per-square-foot price of every service building below.
            PriceFactor = 1
            CostPerRoom = CLng(Int(26000 * ThemeCost))
        ElseIf QualityLevel = 2 Then  'value
            PriceFactor = 1.5
            CostPerRoom = CLng(Int(44000 * ThemeCost))
        ElseIf QualityLevel = 3 Then  'moderate
            PriceFactor = 2
            CostPerRoom = CLng(Int(55000 * ThemeCost))
        ElseIf QualityLevel = 4 Then  'deluxe
            PriceFactor = 2.5
            CostPerRoom = CLng(Int(105000 * ThemeCost))
        ElseIf QualityLevel = 5 Then  'luxury
            PriceFactor = 3
            CostPerRoom = CLng(Int(200000 * ThemeCost))
        End If

        ' ThemeCost is reassigned only after CostPerRoom is fixed; from here it equals ThemeLevel
        ' + 1 and feeds service costs and the spa, so moving this line above the room-cost chain
        ' would raise room prices at any theme level above 0.
        ThemeCost = ThemeLevel * 1 + 1
        PoolSF = 0
        ' Room cost seeds the project total; 600 rooms at 82500 give 49,500,000, which is why the
        ' totals are held in Long.
        ProjectCost = MaintenanceLevel * CostPerRoom

        ' Picks a regular ("r") or deluxe ("d") pool with a per-room construction cost and pool
        ' area; only "d" later sets DeluxePool. Higher quality switches to deluxe at a lower
        ' ThemePref: above 6 for value, above 4 for moderate, above 2 for deluxe, while economy is
        ' always regular and luxury always deluxe.
        If QualityLevel = 1 Then     'economy
            PoolType = "r"
            ConstructionCost = ConstructionCost + 16500 * MaintenanceLevel
            PoolSF = 110 * MaintenanceLevel
        ElseIf QualityLevel = 2 Then  'value
            If CompanyList.Item(AIIndex).ThemePref <= 6 Then
                PoolType = "r"
                ConstructionCost = ConstructionCost + 22500 * MaintenanceLevel
                PoolSF = 150 * MaintenanceLevel
            Else
                PoolType = "d"
                ConstructionCost = ConstructionCost + 26250 * MaintenanceLevel
                PoolSF = 150 * MaintenanceLevel
            End If
        ElseIf QualityLevel = 3 Then  'moderate
            If CompanyList.Item(AIIndex).ThemePref <= 4 Then
                PoolType = "r"
                ConstructionCost = ConstructionCost + 32375 * MaintenanceLevel
                PoolSF = 185 * MaintenanceLevel
            Else
                PoolType = "d"
                ConstructionCost = ConstructionCost + 37000 * MaintenanceLevel
                PoolSF = 185 * MaintenanceLevel
            End If
        ElseIf QualityLevel = 4 Then  'deluxe
            If CompanyList.Item(AIIndex).ThemePref <= 2 Then
                PoolType = "r"
                ConstructionCost = ConstructionCost + 40000 * MaintenanceLevel
                PoolSF = 200 * MaintenanceLevel
            Else
                PoolType = "d"
                ConstructionCost = ConstructionCost + 45000 * MaintenanceLevel
                PoolSF = 200 * MaintenanceLevel
            End If
        ElseIf QualityLevel = 5 Then  'luxury
            PoolType = "d"
            ConstructionCost = ConstructionCost + 68750 * MaintenanceLevel
            PoolSF = 275 * MaintenanceLevel
        End If

        ' Pool area is the first land counted; 600 moderate rooms give 185 * 600 = 111000 square
        ' feet.
        LandQty = LandQty + PoolSF

        ' Economy hotels get only a base construction and land charge and no service buildings, so
        ' all three counters stay zero and no attraction records are written for them.
        If QualityLevel = 1 Then
            Restaurant = 0
            Pool = 0
            RoomService = 0
            ConstructionCost = ConstructionCost + 20000
            LandQty = LandQty + 2000
        ElseIf QualityLevel = 2 Then
            Restaurant = 1
            Pool = 0
            RoomService = 1
            ConstructionCost = ConstructionCost + 25000
            LandQty = LandQty + 2500
            ' The shop footprint starts at 3000 and each step i adds 3000 * (i - 1), plus 10000 at
            ' step 5, so HotelSize 1 to 5 give 3000, 6000, 12000, 21000 and 43000 square feet. The
            ' same loop recurs for every shopping building.
            ServiceSF = 3000
            For i = 1 To HotelSize
                ServiceSF = ServiceSF + 3000 * (i - 1)
                If i = 5 Then
                    ServiceSF = ServiceSF + 10000
                End If
            Next i
            LandQty = LandQty + ServiceSF
            ' Price per square foot is Int(80 + PriceFactor * 5 * ThemeCost); for value quality
            ' (1.5) at ThemeLevel 1 (ThemeCost 2) that is 95, so a 6000 square foot shop costs
            ' 570000. The running total and this building's cell use the same expression, so they
            ' stay in step.
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(1, 1) = ServiceSF
            HotelBuildCost(1, 1) = CLng(Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            ' Quick-service footprint is 2800 square feet per size step, priced from a base of 125
            ' per square foot.
            ServiceSF = HotelSize * 100 * 28
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(125 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(2, 1) = ServiceSF
            HotelBuildCost(2, 1) = CLng(Int(125 + PriceFactor * 5 * ThemeCost) * ServiceSF)
        ElseIf QualityLevel = 3 Then
            ' Moderate keeps the value hotel's shop and quick-service restaurant and adds one
            ' full-service restaurant.
            Restaurant = 1
            Pool = 1
            RoomService = 1
            ConstructionCost = ConstructionCost + 30000
            LandQty = LandQty + 3000
            ServiceSF = 3000
            For i = 1 To HotelSize
                ServiceSF = ServiceSF + 3000 * (i - 1)
                If i = 5 Then
                    ServiceSF = ServiceSF + 10000
                End If
            Next i
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(1, 1) = ServiceSF
            HotelBuildCost(1, 1) = CLng(Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            ServiceSF = HotelSize * 100 * 28
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(125 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(2, 1) = ServiceSF
            HotelBuildCost(2, 1) = CLng(Int(125 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            ' Full-service footprint is 3200 square feet per size step, priced from a base of 135
            ' per square foot.
            ServiceSF = HotelSize * 100 * 32
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(3, 1) = ServiceSF
            HotelBuildCost(3, 1) = CLng(Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
        ElseIf QualityLevel = 4 Then
            ' Deluxe starts with one of each building; the second shop and second full-service
            ' restaurant depend on the size below.
            Restaurant = 1
            Pool = 1
            RoomService = 1
            ConstructionCost = ConstructionCost + 40000
            LandQty = LandQty + 4000
            ServiceSF = 3000
            For i = 1 To HotelSize
                ServiceSF = ServiceSF + 3000 * (i - 1)
                If i = 5 Then
                    ServiceSF = ServiceSF + 10000
                End If
            Next i
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(1, 1) = ServiceSF
            HotelBuildCost(1, 1) = CLng(Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            ' A second, smaller shop is built only from size 2 up; its loop runs to HotelSize - 1,
            ' so a size 3 deluxe hotel gets 12000 and 6000 square foot shops. Restaurant rises to
            ' 2 only here, so a size 1 deluxe hotel keeps one shop.
            If HotelSize - 1 > 0 Then
                Restaurant = 2
                ServiceSF = 3000
                For i = 1 To HotelSize - 1
                    ServiceSF = ServiceSF + 3000 * (i - 1)
                    If i = 5 Then
                        ServiceSF = ServiceSF + 10000
                    End If
                Next i
                LandQty = LandQty + ServiceSF
                TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
                HotelLandUsed(1, 2) = ServiceSF
                HotelBuildCost(1, 2) = CLng(Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            End If
            ServiceSF = HotelSize * 100 * 28
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(125 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(2, 1) = ServiceSF
            HotelBuildCost(2, 1) = CLng(Int(125 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            ServiceSF = HotelSize * 100 * 32
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(3, 1) = ServiceSF
            HotelBuildCost(3, 1) = CLng(Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            ' Likewise a second full-service restaurant of (HotelSize - 1) * 3200 square feet goes
            ' into cell (3, 2) only from size 2 up, and only then does Pool become 2.
            If HotelSize - 1 > 0 Then
                Pool = 2
                ServiceSF = (HotelSize - 1) * 100 * 32
                LandQty = LandQty + ServiceSF
                TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
                HotelLandUsed(3, 2) = ServiceSF
                HotelBuildCost(3, 2) = CLng(Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            End If
        ElseIf QualityLevel = 5 Then
            ' Luxury always has two full-size shops and two full-size full-service restaurants, so
            ' Restaurant and Pool start at 2 and rise to 3 only when HotelSize exceeds 1 and the
            ' smaller third building is added.
            Restaurant = 2
            Pool = 2
            RoomService = 1
            ConstructionCost = ConstructionCost + 50000
            LandQty = LandQty + 5000
            ServiceSF = 3000
            For i = 1 To HotelSize
                ServiceSF = ServiceSF + 3000 * (i - 1)
                If i = 5 Then
                    ServiceSF = ServiceSF + 10000
                End If
            Next i
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(1, 1) = ServiceSF
            HotelBuildCost(1, 1) = CLng(Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            ' The second luxury shop repeats the first shop's full-size footprint and goes into
            ' cell (1, 2).
            ServiceSF = 3000
            For i = 1 To HotelSize
                ServiceSF = ServiceSF + 3000 * (i - 1)
                If i = 5 Then
                    ServiceSF = ServiceSF + 10000
                End If
            Next i
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(1, 2) = ServiceSF
            HotelBuildCost(1, 2) = CLng(Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            ' The third shop uses the HotelSize - 1 footprint and cell (1, 3); a size 1 luxury
            ' hotel skips it.
            If HotelSize - 1 > 0 Then
                Restaurant = 3
                ServiceSF = 3000
                For i = 1 To HotelSize - 1
                    ServiceSF = ServiceSF + 3000 * (i - 1)
                    If i = 5 Then
                        ServiceSF = ServiceSF + 10000
                    End If
                Next i
                LandQty = LandQty + ServiceSF
                TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
                HotelLandUsed(1, 3) = ServiceSF
                HotelBuildCost(1, 3) = CLng(Int(80 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            End If
            ServiceSF = HotelSize * 100 * 28
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(125 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(2, 1) = ServiceSF
            HotelBuildCost(2, 1) = CLng(Int(125 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            ServiceSF = HotelSize * 100 * 32
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(3, 1) = ServiceSF
            HotelBuildCost(3, 1) = CLng(Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            ' The second luxury full-service restaurant repeats the full 3200-per-step footprint
            ' into cell (3, 2).
            ServiceSF = HotelSize * 100 * 32
            LandQty = LandQty + ServiceSF
            TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            HotelLandUsed(3, 2) = ServiceSF
            HotelBuildCost(3, 2) = CLng(Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            ' The third full-service restaurant uses (HotelSize - 1) * 3200 square feet and cell
            ' (3, 3), so it exists only from size 2 up.
            If HotelSize - 1 > 0 Then
                Pool = 3
                ServiceSF = (HotelSize - 1) * 100 * 32
                LandQty = LandQty + ServiceSF
                TotalServiceBuildCost = CLng(TotalServiceBuildCost + Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
                HotelLandUsed(3, 3) = ServiceSF
                HotelBuildCost(3, 3) = CLng(Int(135 + PriceFactor * 5 * ThemeCost) * ServiceSF)
            End If
        End If

        'complete the build cost
        If QualityLevel = 5 Then
            ' Only luxury hotels get a spa: 86000 extra square feet and ThemeCost * 400000 +
            ' 500000 in construction, so ThemeLevel 2 gives 3 * 400000 + 500000 = 1,700,000.
            ' SpaAdded also sets the project's Spa flag and adds 10 weeks.
            SpaAdded = True
            LandQty = LandQty + 86000
            ConstructionCost = CLng(ConstructionCost + (ThemeCost * 400000 + 500000))
        Else
            SpaAdded = False
        End If

        ' Adds room area as rooms times a per-quality base and uplift, then scales the whole land
        ' total by a per-quality factor; 500 luxury rooms add 500 * 705 * 1.25 = 440625 before the
        ' sum is multiplied by 1.75. foundcost becomes the project's Price.
        If QualityLevel = 1 Then
            LandQty = CLng(LandQty + Int(MaintenanceLevel * 300 * 1.1))
            foundcost = 95 'starting price
            LandQty = CLng(Int(LandQty * 1.35))
        ElseIf QualityLevel = 2 Then
            LandQty = CLng(LandQty + Int(MaintenanceLevel * 405 * 1.15))
            foundcost = 145 'starting price
            LandQty = CLng(Int(LandQty * 1.45))
        ElseIf QualityLevel = 3 Then
            LandQty = CLng(LandQty + Int(MaintenanceLevel * 525 * 1.2))
            foundcost = 195 'starting price
            LandQty = CLng(Int(LandQty * 1.55))
        ElseIf QualityLevel = 4 Then
            LandQty = CLng(LandQty + Int(MaintenanceLevel * 600 * 1.2))
            foundcost = 295 'starting price
            LandQty = CLng(Int(LandQty * 1.65))
        ElseIf QualityLevel = 5 Then
            LandQty = CLng(LandQty + Int(MaintenanceLevel * 705 * 1.25))
            foundcost = 395 'starting price
            LandQty = CLng(Int(LandQty * 1.75))
        End If

        ' Build time is 30 weeks plus 2 per theme level plus one per 50 rooms: 500 rooms at
        ' ThemeLevel 2 give 30 + 4 + 10 = 44, or 54 with the spa. The project and every attraction
        ' receive this figure as TurnsLeft.
        WeeksToComplete = CShort(30 + ThemeLevel * 2 + Int(MaintenanceLevel / 50))
        'add 10 weeks if we're buildng a spa
        If SpaAdded = True Then
            WeeksToComplete = WeeksToComplete + 10
        End If

        ' Land is paid in units of 43000 square feet; Int drops the remainder and 1 is added, so
        ' at least one unit is always charged, 440000 giving 11 units and 86000 giving 3.
        LandUnits = CLng(Int((LandQty / 43000)) + 1)

        ' Final total is rooms plus service buildings plus pool, base and spa construction plus
        ' the purchased land units at the game's land price.
        ProjectCost = ProjectCost + TotalServiceBuildCost + ConstructionCost + LandUnits * GameFile.LandCost

        Success = False
        ' Cash alone suffices when it covers ProjectCost. Otherwise a 1 to 10 roll at or below
        ' FinanceAgr permits borrowing, so a FinanceAgr of 3 tries only 30% of the time, and the
        ' cost must be at most half the available credit. The borrowed sum is moved into Money
        ' here, so the later deduction nets to a draw on the credit line.
        If ProjectCost <= CompanyList.Item(AIIndex).Money Then
            Success = True
        Else
            RandomRoll = CShort(Int(Rnd() * 10) + 1)
            If RandomRoll <= CompanyList.Item(AIIndex).FinanceAgr Then
                Success = True
                If ProjectCost <= CompanyList.Item(AIIndex).LOCAvail * 0.5 Then
                    CompanyList.Item(AIIndex).Money = CompanyList.Item(AIIndex).Money + ProjectCost
                    CompanyList.Item(AIIndex).LOCAvail = CompanyList.Item(AIIndex).LOCAvail - ProjectCost
                Else
                    'can't put theme park AI into debt
                    Success = False
                End If
            End If
        End If

        ' Every change to shared lists and company fields sits inside this block, so a declined
        ' project leaves no trace.
        If Success = True Then
            'write the project record
            With ProjRec
                .AdvWeek = 0
                .Arcade = True
                .AutoManage = True
                .Capacity = 0
                .CleanDays = 7
                .CleanPoints = 100
                If PoolType = "d" Then
                    .DeluxePool = True
                End If
                .HoursOpen = 24
                .LandAvail = 0
                ' The hotel records exactly LandQty as both owned and used with LandAvail at zero,
                ' while the payment covers LandUnits whole units.
                .LandOwned = LandQty
                .LandUsed = LandQty
                ' Quality fixes the project's QualityLevel and LTQ, with LTQ stepping 0, 200, 400,
                ' 600 and 700 from economy to luxury; attractions copy both from this record.
                If QualityLevel = 1 Then
                    .QualityLevel = 1
                    .LTQ = 0
                    PriceOptimum = 0.8
                ElseIf QualityLevel = 2 Then
                    .QualityLevel = 2
                    .LTQ = 200
                    PriceOptimum = 0.9
                ElseIf QualityLevel = 3 Then
                    .QualityLevel = 3
                    .LTQ = 400
                    PriceOptimum = 1
                ElseIf QualityLevel = 4 Then
                    .QualityLevel = 4
                    .LTQ = 600
                    PriceOptimum = 1.1
                ElseIf QualityLevel = 5 Then
                    .QualityLevel = 5
                    .LTQ = 700
                    PriceOptimum = 1.2
                End If
                .MaintStaff = 1
                .MaintWage = GameFile.MinWage_Maint
                .NumRooms = MaintenanceLevel
                .PoolSF = CInt(PoolSF)
                .ProjectCost = ProjectCost
                .Price = foundcost
                ' ProjectID is taken before the record is appended, so once added it equals
                ' ProjectList.Count, the value each attraction stores in InProject.
                .ProjectID = ProjectList.Count + 1
                .ProjectOwner = AIIndex
                .ProjectType = 3  'hotels
                ' Service staff count equals the quality level, 1 to 5.
                .ServiceStaff = .QualityLevel
                .ServiceWage = GameFile.MinWage_Serv

                ' Clears all 1000 attraction slots so the first-free-slot searches below start at
                ' slot 1 and fill slots in creation order: shops, then the quick-service
                ' restaurant, then full-service restaurants.
                For i = 1 To 1000
                    .SetAttractionID(0, i)
                Next i
                ' Clears the 50 zone names before the record is stored.
                For i = 1 To 50
                    .SetZoneName("", i)
                Next i
                If QualityLevel = 1 Then
                    HotelName = "Economy Hotel"
                ElseIf QualityLevel = 2 Then
                    HotelName = "Value Hotel"
                ElseIf QualityLevel = 3 Then
                    HotelName = "Moderate Hotel"
                ElseIf QualityLevel = 4 Then
                    HotelName = "Deluxe Hotel"
                ElseIf QualityLevel = 5 Then
                    HotelName = "Luxury Hotel"
                End If
                ' The company name prefixes the quality label, giving the project name and the
                ' name used in the transaction message.
                HotelName = CompanyList.Item(AIIndex).GetCompanyName() & " " & HotelName
                .SetProjectName(HotelName)
                .Spa = SpaAdded
                .SpaRating = CShort(ThemeLevel + 1)
                .Spacing = 1
                .STQ = 300
                .ThemeLevel = CShort(ThemeLevel + 1)
                .TurnsLeft = WeeksToComplete
                .TurnStarted = GameFile.TurnNum
                .TurnCompleted = 0
                .Parade = False
                .Fireworks = False
                .WaterPageant = False
                .LaserShow = False

                'Now clear out the weekly event arrays for the project
                For i = 1 To 52
                    ' Zeroes the 52 weekly cost and revenue entries, one per game week.
                    .SetProjectCosts_Advertising(0, i)
                    .SetProjectCosts_GenStaff(0, i)
                    .SetProjectCosts_Maint(0, i)
                    .SetProjectCosts_OpHours(0, i)
                    .SetProjectCosts_Ops(0, i)
                    .SetProjectCosts_Service(0, i)
                    .SetProjectRev_Guests(0, i)
                    .SetProjectRev_Sales(0, i)
                Next i
            End With
            ' Must be appended before any attraction is built, since each reads
            ' ProjectList.Item(ProjectList.Count) for LTQ and QualityLevel and writes its ID into
            ' this project's slots.
            ProjectList.Add(ProjRec)
            ' The company's land grows by LandQty, the same figure the project records, not by the
            ' units paid for.
            CompanyList.Item(AIIndex).LandOwned = CompanyList.Item(AIIndex).LandOwned + LandQty   'record the land owned
            'write the necessary attraction records
            'first shopping
            If Restaurant > 0 Then
                'shopping building
                AttractionRec = New clsAttraction
                With AttractionRec
                    ' Shop capacity grows 60 per size step; cost and land come from cell (1, 1).
                    .AttractionCapacity = CShort(HotelSize * 60)
                    .AttractionCost = HotelBuildCost(1, 1)
                    ' AttractionID is one past the current count and the record is appended only
                    ' after setup, so the ID equals its position once added, the same pattern as
                    ' ProjectID.
                    .AttractionID = AttractionList.Count + 1
                    .AttractionOwner = AIIndex
                    .AttractionPrice = 0
                    ' The first shop's theme is 1 or 2, passed to GetStoreType for the name.
                    .AttractionTheme = CShort(Int(Rnd() * 2) + 1)
                    .AttractionThrill = 0
                    .AttractionType = 5   'shopping building
                    .DailyUsesLeft = 0
                    .SetDescription("Shopping")
                    .HasCharacters = False
                    .HasPerformers = False
                    ' Read after the hotel was appended, so this points at the new hotel.
                    .InProject = ProjectList.Count
                    .LandUsed = HotelLandUsed(1, 1)
                    .LTQ = ProjectList.Item(.InProject).LTQ
                    .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                    .Refurb = False
                    .Repair = False
                    .RideID = 0
                    .SetAttractionName("Shopping - " & GetStoreType(.AttractionTheme))
                    .STQ = 300
                    .ThemeLevel = CShort(ThemeLevel + 1)
                    .TurnsLeft = WeeksToComplete
                    .TurnStarted = GameFile.TurnNum
                    .TurnCompleted = 0
                    For i = 1 To 52
                        .SetAttractionCosts_COGS(0, i)
                        .SetAttractionCosts_Staff(0, i)
                        .SetAttractionRev_Guests(0, i)
                        .SetAttractionRev_Sales(0, i)
                    Next i

                    'write the attraction to the project array
                    For i = 1 To 1000
                        ' Stores the ID in the first zero slot; assigning 1000 to i makes Next
                        ' step past the bound, so only one slot is written.
                        If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then
                            ProjectList.Item(.InProject).SetAttractionID(CShort(.AttractionID), i)
                            i = 1000
                        End If
                    Next i
                End With
                AttractionList.Add(AttractionRec)

                ' For quality 4 the second shop's capacity uses HotelSize - 1, matching its
                ' smaller footprint; the luxury second shop is full size like its footprint.
                If Restaurant >= 2 Then
                    AttractionRec = New clsAttraction
                    With AttractionRec
                        If QualityLevel = 4 Then
                            .AttractionCapacity = CShort((HotelSize - 1) * 60)
                        Else
                            .AttractionCapacity = CShort(HotelSize * 60)
                        End If
                        .AttractionCost = HotelBuildCost(1, 2)
                        .AttractionID = AttractionList.Count + 1
                        .AttractionOwner = AIIndex
                        .AttractionPrice = 0
                        ' The second shop's theme is 3, 4 or 5, so its store type differs from the
                        ' first shop's.
                        .AttractionTheme = CShort(Int(Rnd() * 3) + 3)
                        .AttractionType = 5   'shopping building
                        .AttractionThrill = 0
                        .DailyUsesLeft = 0
                        .SetDescription("Shopping")
                        .HasCharacters = False
                        .HasPerformers = False
                        .InProject = ProjectList.Count
                        .LandUsed = HotelLandUsed(1, 2)
                        .LTQ = ProjectList.Item(.InProject).LTQ
                        .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                        .Refurb = False
                        .Repair = False
                        .RideID = 0
                        .SetAttractionName("Shopping - " & GetStoreType(.AttractionTheme))
                        .STQ = 300
                        .ThemeLevel = CShort(ThemeLevel + 1)
                        .TurnsLeft = WeeksToComplete
                        .TurnStarted = GameFile.TurnNum
                        .TurnCompleted = 0
                        For i = 1 To 52
                            .SetAttractionCosts_COGS(0, i)
                            .SetAttractionCosts_Staff(0, i)
                            .SetAttractionRev_Guests(0, i)
                            .SetAttractionRev_Sales(0, i)
                        Next i

                        'write the attraction to the project array
                        For i = 1 To 1000
                            If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then
                                ProjectList.Item(.InProject).SetAttractionID(CShort(.AttractionID), i)
                                i = 1000
                            End If
                        Next i
                    End With
                    AttractionList.Add(AttractionRec)

                    ' Only a luxury hotel of size 2 or more reaches Restaurant = 3; this shop has
                    ' the smaller capacity and a theme of 6 or 7.
                    If Restaurant = 3 Then
                        AttractionRec = New clsAttraction
                        With AttractionRec
                            .AttractionCapacity = CShort((HotelSize - 1) * 60)
                            .AttractionCost = HotelBuildCost(1, 3)
                            .AttractionID = AttractionList.Count + 1
                            .AttractionOwner = AIIndex
                            .AttractionPrice = 0
                            .AttractionTheme = CShort(Int(Rnd() * 2) + 6)
                            .AttractionType = 5   'shopping building
                            .AttractionThrill = 0
                            .DailyUsesLeft = 0
                            .SetDescription("Shopping")
                            .HasCharacters = False
                            .HasPerformers = False
                            .InProject = ProjectList.Count
                            .LandUsed = HotelLandUsed(1, 3)
                            .LTQ = ProjectList.Item(.InProject).LTQ
                            .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                            .Refurb = False
                            .Repair = False
                            .RideID = 0
                            .SetAttractionName("Shopping - " & GetStoreType(.AttractionTheme))
                            .STQ = 300
                            .ThemeLevel = CShort(ThemeLevel + 1)
                            .TurnsLeft = WeeksToComplete
                            .TurnStarted = GameFile.TurnNum
                            .TurnCompleted = 0
                            For i = 1 To 52
                                .SetAttractionCosts_COGS(0, i)
                                .SetAttractionCosts_Staff(0, i)
                                .SetAttractionRev_Guests(0, i)
                                .SetAttractionRev_Sales(0, i)
                            Next i

                            'write the attraction to the project array
                            For i = 1 To 1000
                                If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then
                                    ProjectList.Item(.InProject).SetAttractionID(CShort(.AttractionID), i)
                                    i = 1000
                                End If
                            Next i
                        End With
                        AttractionList.Add(AttractionRec)
                    End If
                End If
            End If

            'now the quick serves
            If RoomService > 0 Then
                'quick serve building
                AttractionRec = New clsAttraction
                With AttractionRec
                    ' The quick-service restaurant seats 200 per size step, always uses theme 1
                    ' and takes cell (2, 1).
                    .AttractionCapacity = CShort(HotelSize * 100 * 2)
                    .AttractionCost = HotelBuildCost(2, 1)
                    .AttractionID = AttractionList.Count + 1
                    .AttractionOwner = AIIndex
                    .AttractionPrice = 0
                    .AttractionTheme = 1
                    .AttractionType = 2   'qsr
                    .AttractionThrill = 0
                    .DailyUsesLeft = 0
                    .SetDescription("Quick Service Restaurant")
                    .HasCharacters = False
                    .HasPerformers = False
                    .InProject = ProjectList.Count
                    .LandUsed = HotelLandUsed(2, 1)
                    .LTQ = ProjectList.Item(.InProject).LTQ
                    .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                    .Refurb = False
                    .Repair = False
                    .RideID = 0
                    .SetAttractionName("QSR - " & GetFoodType(.AttractionTheme))
                    .STQ = 300
                    .ThemeLevel = CShort(ThemeLevel + 1)
                    .TurnsLeft = WeeksToComplete
                    .TurnStarted = GameFile.TurnNum
                    .TurnCompleted = 0
                    For i = 1 To 52
                        .SetAttractionCosts_COGS(0, i)
                        .SetAttractionCosts_Staff(0, i)
                        .SetAttractionRev_Guests(0, i)
                        .SetAttractionRev_Sales(0, i)
                    Next i

                    'write the attraction to the project array
                    For i = 1 To 1000
                        If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then
                            ProjectList.Item(.InProject).SetAttractionID(CShort(.AttractionID), i)
                            i = 1000
                        End If
                    Next i
                End With
                AttractionList.Add(AttractionRec)
            End If

            'now the full serves
            If Pool > 0 Then
                'full serve building
                AttractionRec = New clsAttraction
                With AttractionRec
                    ' Full-service capacity is 100 per size step with theme 1, using cell (3, 1).
                    .AttractionCapacity = CShort(HotelSize * 100)
                    .AttractionCost = HotelBuildCost(3, 1)
                    .AttractionID = AttractionList.Count + 1
                    .AttractionOwner = AIIndex
                    .AttractionPrice = 0
                    .AttractionTheme = 1
                    .AttractionType = 3   'fsr
                    .AttractionThrill = 0
                    .DailyUsesLeft = 0
                    .SetDescription("Full Service Restaurant")
                    .HasCharacters = False
                    .HasPerformers = False
                    .InProject = ProjectList.Count
                    .LandUsed = HotelLandUsed(3, 1)
                    .LTQ = ProjectList.Item(.InProject).LTQ
                    .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                    .Refurb = False
                    .Repair = False
                    .RideID = 0
                    .SetAttractionName("FSR - " & GetFoodType(.AttractionTheme))
                    .STQ = 300
                    .ThemeLevel = CShort(ThemeLevel + 1)
                    .TurnsLeft = WeeksToComplete
                    .TurnStarted = GameFile.TurnNum
                    .TurnCompleted = 0
                    For i = 1 To 52
                        .SetAttractionCosts_COGS(0, i)
                        .SetAttractionCosts_Staff(0, i)
                        .SetAttractionRev_Guests(0, i)
                        .SetAttractionRev_Sales(0, i)
                    Next i

                    'write the attraction to the project array
                    For i = 1 To 1000
                        If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then
                            ProjectList.Item(.InProject).SetAttractionID(CShort(.AttractionID), i)
                            i = 1000
                        End If
                    Next i
                End With
                AttractionList.Add(AttractionRec)

                If Pool >= 2 Then
                    AttractionRec = New clsAttraction
                    With AttractionRec
                        ' As with shops, the quality 4 second full-service restaurant is sized on
                        ' HotelSize - 1 and the luxury one on the full size.
                        If QualityLevel = 4 Then
                            .AttractionCapacity = CShort((HotelSize - 1) * 100)
                        Else
                            .AttractionCapacity = CShort(HotelSize * 100)
                        End If
                        .AttractionCost = HotelBuildCost(3, 2)
                        .LandUsed = HotelLandUsed(3, 2)
                        .AttractionID = AttractionList.Count + 1
                        .AttractionOwner = AIIndex
                        .AttractionPrice = 0
                        ' The second full-service restaurant's theme is drawn from 2 to 30 and
                        ' named through GetFoodType.
                        .AttractionTheme = CShort(Int(Rnd() * 29) + 2)
                        .AttractionType = 3   'fsr
                        .AttractionThrill = 0
                        .DailyUsesLeft = 0
                        .SetDescription("Full Service Restaurant")
                        .HasCharacters = False
                        .HasPerformers = False
                        .InProject = ProjectList.Count
                        .LTQ = ProjectList.Item(.InProject).LTQ
                        .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                        .Refurb = False
                        .Repair = False
                        .RideID = 0
                        .SetAttractionName("FSR - " & GetFoodType(.AttractionTheme))
                        .STQ = 300
                        .ThemeLevel = CShort(ThemeLevel + 1)
                        .TurnsLeft = WeeksToComplete
                        .TurnStarted = GameFile.TurnNum
                        .TurnCompleted = 0
                        For i = 1 To 52
                            .SetAttractionCosts_COGS(0, i)
                            .SetAttractionCosts_Staff(0, i)
                            .SetAttractionRev_Guests(0, i)
                            .SetAttractionRev_Sales(0, i)
                        Next i

                        'write the attraction to the project array
                        For i = 1 To 1000
                            If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then
                                ProjectList.Item(.InProject).SetAttractionID(CShort(.AttractionID), i)
                                i = 1000
                            End If
                        Next i
                    End With
                    AttractionList.Add(AttractionRec)

                    ' The third full-service restaurant exists only for luxury hotels of size 2 or
                    ' more.
                    If Pool = 3 Then
                        AttractionRec = New clsAttraction
                        With AttractionRec
                            .AttractionCapacity = CShort((HotelSize - 1) * 100)
                            .AttractionCost = HotelBuildCost(3, 3)
                            .AttractionID = AttractionList.Count + 1
                            .AttractionOwner = AIIndex
                            .AttractionPrice = 0
                            .AttractionTheme = 1
                            .AttractionType = 3   'fsr
                            .AttractionThrill = 0
                            .DailyUsesLeft = 0
                            .SetDescription("Full Service Restaurant")
                            ' A fresh 1 to 100 roll gives even odds of characters or performers,
                            ' and exactly one of the two flags is set.
                            RandomRoll = CShort(Int((Rnd() * 100)) + 1)
                            If RandomRoll <= 50 Then
                                .HasCharacters = True
                                .HasPerformers = False
                            Else
                                .HasCharacters = False
                                .HasPerformers = True
                            End If
                            .InProject = ProjectList.Count
                            .LandUsed = HotelLandUsed(3, 3)
                            .LTQ = ProjectList.Item(.InProject).LTQ
                            .QualityLevel = ProjectList.Item(.InProject).QualityLevel
                            .Refurb = False
                            .Repair = False
                            .RideID = 0
                            .SetAttractionName("FSR - " & GetFoodType(.AttractionTheme))
                            .STQ = 300
                            .ThemeLevel = CShort(ThemeLevel + 1)
                            .TurnsLeft = WeeksToComplete
                            .TurnStarted = GameFile.TurnNum
                            .TurnCompleted = 0
                            For i = 1 To 52
                                .SetAttractionCosts_COGS(0, i)
                                .SetAttractionCosts_Staff(0, i)
                                .SetAttractionRev_Guests(0, i)
                                .SetAttractionRev_Sales(0, i)
                            Next i

                            'write the attraction to the project array
                            For i = 1 To 1000
                                If ProjectList.Item(.InProject).GetAttractionID(i) = 0 Then
                                    ProjectList.Item(.InProject).SetAttractionID(CShort(.AttractionID), i)
                                    i = 1000
                                End If
                            Next i
                        End With
                        AttractionList.Add(AttractionRec)
                    End If
                End If
            End If

            ' Format with "0,000" groups the cost with thousands separators in the message stored
            ' with the transaction.
            PromptText = CompanyList.Item(AIIndex).GetCompanyName() & " began work on " & HotelName & ". The resort is expected to be completed in " _
                & CStr(WeeksToComplete) & " weeks at a cost of $" & Format(ProjectCost, "0,000")
            'record the transaction
            TransRec = New clsTransaction
            With TransRec
                .CompanyID = AIIndex
                ' The transaction is stamped with the current game week and year.
                .GameWeek = GameFile.GameWeek
                .GameYear = GameFile.GameYear
                .SetAction(PromptText)
            End With
            TransactionList.Add(TransRec)
            ' Deducted only after all records exist; when financed, the credit draw added to Money
            ' earlier makes this net to no change in cash.
            CompanyList.Item(AIIndex).Money = CompanyList.Item(AIIndex).Money - ProjectCost 'remove money spent
            ' Splits the spend: the land units' price goes to LandCost and the remainder, covering
            ' rooms, service buildings, construction and spa, goes to NewAttractionCost, so the
            ' two increments sum to ProjectCost.
            CompanyList.Item(AIIndex).LandCost = CompanyList.Item(AIIndex).LandCost + LandUnits * GameFile.LandCost
            CompanyList.Item(AIIndex).NewAttractionCost = CompanyList.Item(AIIndex).NewAttractionCost + (ProjectCost - LandUnits * GameFile.LandCost)
        End If
    End Sub

End Module
