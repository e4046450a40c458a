Partial Module modAILogic

    ''' <summary>
    ''' The owner of the project at index ProjNum develops it. It buys land up to the size that
    ''' ResolveTurn allows for the type (150 acres for a theme park, 90 for a water park, 180 for a
    ''' district), priced and booked as frmExpand books a player's expansion, then adds rides of the
    ''' type's categories (10 to 16 for a theme park, 17 and 18 for a water park) on that land, each
    ''' built, linked and paid as the type's builder does it, until land or budget runs out.
    ''' </summary>
    Private Sub AIBuildDev(ByVal ProjNum As Short)

        Dim Company As Short
        Dim AICanSpend As Int64
        Dim AISpent As Int64
        Dim CapAcres As Long
        Dim Acres As Long
        Dim ExpansionCost As Long
        Dim QualityValue As Double
        Dim AttractionCost As Long
        Dim Size As Long
        Dim QualityLevel As Short
        Dim LowCat As Short
        Dim HighCat As Short
        Dim Tries As Short
        Dim X As Short
        Dim Ride As clsRide
        Dim Attraction As clsAttraction
        Dim tran As clsTransaction

        With ProjectList.Item(ProjNum)
            Company = .ProjectOwner
            If .ProjectType = 1 Then
                CapAcres = 150 : LowCat = 10 : HighCat = 16
            ElseIf .ProjectType = 2 Then
                CapAcres = 90 : LowCat = 17 : HighCat = 18
            Else
                CapAcres = 180 : LowCat = 0 : HighCat = -1
            End If

            ' The budget share is the builders': FinanceAgr * 5 + 35..45 percent of cash.
            AICanSpend = CompanyList.Item(Company).Money * (((CompanyList.Item(Company).FinanceAgr * 5) + Int(Rnd() * 11) + 35) / 100)
            If AICanSpend > 1000000000 Then AICanSpend = 1000000000

            ' As many acres as 15 percent of the budget buys at the land price, up to the cap.
            QualityValue = ((.QualityLevel - 1) * 0.5) + 1
            Acres = Int((AICanSpend * 0.15) / GameFile.LandCost)
            If Acres > CapAcres - Int(.LandOwned / 43000) Then Acres = CapAcres - Int(.LandOwned / 43000)
            If Acres > 0 Then
                ExpansionCost = Int((GameFile.LandCost * Acres) + (Acres * 43000 * 0.6 * (1.25 * QualityValue * .ThemeLevel)) + (((Acres * 43000) * 0.4) / 375 * 4000))
                If ExpansionCost <= AICanSpend Then
                    .LandOwned = .LandOwned + Acres * 43000
                    If .Spacing = 0 Then
                        .LandAvail = .LandAvail + Int(Acres * 43000 * 0.6)
                    ElseIf .Spacing = 1 Then
                        .LandAvail = .LandAvail + Int(Acres * 43000 * 0.5)
                    Else
                        .LandAvail = .LandAvail + Int(Acres * 43000 * 0.4)
                    End If
                    CompanyList.Item(Company).Money = CompanyList.Item(Company).Money - ExpansionCost
                    CompanyList.Item(Company).LandOwned = CompanyList.Item(Company).LandOwned + Acres * 43000
                    CompanyList.Item(Company).LandCost = CompanyList.Item(Company).LandCost + (GameFile.LandCost * Acres)
                    CompanyList.Item(Company).NewAttractionCost = CompanyList.Item(Company).NewAttractionCost + (ExpansionCost - (GameFile.LandCost * Acres))
                    AICanSpend = AICanSpend - ExpansionCost
                    AISpent = ExpansionCost
                End If
            End If

            ' Rides are drawn at random from the type's categories, skipping any already in the park,
            ' as the builders draw them; the first that does not fit the land or the budget left ends
            ' the building.
            Tries = 0
            Do While HighCat >= LowCat And Tries < 500
                Tries = Tries + 1
                Ride = RideList.Item(Int(Rnd() * RideList.Count) + 1)
                If Ride.RideCat >= LowCat And Ride.RideCat <= HighCat Then
                    For X = 1 To 1000
                        If .GetAttractionID(X) = 0 Then Exit For
                        If AttractionList.Item(.GetAttractionID(X)).RideID = Ride.RideID Then Continue Do
                    Next X
                    QualityLevel = Int(Rnd() * CompanyList.Item(Company).SkillSetting) + 1
                    Size = Int(Ride.LandSize * ((.ThemeLevel - 1) * 0.25 + 1))
                    AttractionCost = Int(Ride.Cost * (((QualityLevel - 1) * 0.1) + 1) * .ThemeLevel)
                    If Size > .LandAvail Or AttractionCost > AICanSpend Then Exit Do

                    Attraction = New clsAttraction()
                    Attraction.AttractionCost = AttractionCost
                    Attraction.AttractionID = AttractionList.Count + 1
                    Attraction.AttractionOwner = Company
                    Attraction.AttractionPrice = 0
                    Attraction.AttractionTheme = 0
                    Attraction.AttractionThrill = Int(Ride.ThrillLevel + (Ride.ThrillLevel * ((QualityLevel * 2) / 100)))
                    Attraction.AttractionType = Ride.RideCat
                    Attraction.SetDescription(Ride.GetDescription())
                    Attraction.AttractionCapacity = Ride.Capacity
                    Attraction.InProject = ProjNum
                    Attraction.LandUsed = Size
                    Attraction.QualityLevel = QualityLevel
                    Attraction.LTQ = Choose(QualityLevel, 0, 200, 400, 600, 700)
                    Attraction.STQ = 300
                    Attraction.RideID = Ride.RideID
                    Attraction.SetAttractionName(Ride.GetRideName())
                    Attraction.ThemeLevel = .ThemeLevel
                    Attraction.TurnsLeft = Int((Size / 6000) * ((.ThemeLevel - 1) * 0.25 + 1)) + 2
                    Attraction.TurnStarted = GameFile.TurnNum
                    Attraction.TurnCompleted = 0
                    .SetAttractionID(Attraction.AttractionID, X)
                    .ProjectCost = .ProjectCost + AttractionCost
                    .LandAvail = .LandAvail - Size
                    .LandUsed = .LandUsed + Size
                    AttractionList.Add(Attraction)
                    AICanSpend = AICanSpend - AttractionCost
                    AISpent = AISpent + AttractionCost
                    CompanyList.Item(Company).Money = CompanyList.Item(Company).Money - AttractionCost
                    CompanyList.Item(Company).NewAttractionCost = CompanyList.Item(Company).NewAttractionCost + AttractionCost
                End If
            Loop

            If AISpent > 0 Then
                tran = New clsTransaction()
                tran.CompanyID = Company
                tran.GameWeek = GameFile.GameWeek
                tran.GameYear = GameFile.GameYear
                tran.SetAction(CompanyList.Item(Company).GetCompanyName() & " has expanded " & .GetProjectName() & " at a cost of $" & Format(AISpent, "0,000"))
                TransactionList.Add(tran)
            End If
        End With

    End Sub

End Module
