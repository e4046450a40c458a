' Runs automatic management for one company's parks. For each project the company owns with
' AutoManage set, it derives cleaning frequency and wages from the company's BuildAgr and the
' project's CleanPoints, then sets admission price, opening hours and advertising according to
' ProjectType. Inside each project it walks the attraction slots in order. For each attraction it
' resets the price, may start a paid refurbishment that charges the owning company and logs a
' clsTransaction, and sets the repair flag. The attraction count and refurbishment count collected
' in that walk then size the maintenance staff, so staffing must come after the walk. All state
' lives in the shared ProjectList, AttractionList, CompanyList, RideList, TransactionList and
' GameFile, and several choices depend on Rnd.
Partial Module modAILogic
    'Purpose: Manage parks that have auto-manage turned on
    Private Sub AIResolveCompany(ByVal lCompanyID As Short)
        ' lCompanyID is both the value compared with each project's ProjectOwner and the index
        ' into CompanyList for BuildAgr, FinanceAgr and SkillSetting, so it must be a valid
        ' CompanyList index.
        Dim lProjectSearch As Short
        Dim lAttractionSearch As Short
        ' T is replaced by a new instance before each refurbishment message is logged, so each
        ' entry added to TransactionList is built on its own object rather than on fields
        ' rewritten from the last one.
        Dim T As New clsTransaction

        Dim lProjectCount As Short

        ' Running totals of the maintenance and service wages paid on other companies' projects,
        ' filled by the first project loop.
        Dim lSumMWage, lSumSWage As Double
        ' Set only when a project's attraction walk reaches an empty slot, then read by the
        ' staffing step; it is not reset between projects.
        Dim lAttractionCount As Short
        ' Attractions in the current project that are under refurbishment, new or ongoing; each
        ' adds two maintenance staff at the end, and it is reset per project.
        Dim lRefurbCount As Short
        ' Reused for every percentage roll: Int(Rnd() * 100) + 1 yields an integer from 1 to 100,
        ' so a test "<= n" passes with roughly n percent chance.
        Dim lRandom As Short
        Dim lRefurbDays As Short
        Dim lRefurbCost As Long
        ' The higher of the attraction's QualityLevel and its owner's research level for that
        ' ride, i.e. the quality a refurbishment aims to reach.
        Dim lMaxQL As Short

        lRefurbCount = 0
        lSumSWage = 0
        lSumMWage = 0

        'Sum the wages of the projects of all other companies
        For lProjectSearch = 1 To ProjectList.Count
            With ProjectList.Item(lProjectSearch)

                If .ProjectOwner <> lCompanyID Then
                    lProjectCount = lProjectCount + 1
                    lSumMWage = lSumMWage + .MaintWage
                    lSumSWage = lSumSWage + .ServiceWage
                End If

            End With
        Next lProjectSearch

        ' Second pass: only projects owned by lCompanyID with AutoManage set are changed, and
        ' every other project is left as it is.
        For lProjectSearch = 1 To ProjectList.Count
            With ProjectList.Item(lProjectSearch)
                If .ProjectOwner = lCompanyID And .AutoManage = True Then
                    lRefurbCount = 0
                    ' BuildAgr bands are tested from the top down and the first one met wins; e.g.
                    ' BuildAgr 8 fails ">= 9" and takes the ">= 7" band: cleaning value 6,
                    ' maintenance at 1.1 and service at 1.0 times the averages.
                    If CompanyList.Item(lCompanyID).BuildAgr >= 9 Then
                        'Maint and Service Salary to 1.1 Maint Avg
                        .CleanDays = 7
                        ' GameFile.MaintAvg and ServAvg are the reference wages; the staffing step
                        ' later divides MaintWage by MaintAvg, so the multipliers chosen here also
                        ' pick the staffing band.
                        .MaintWage = GameFile.MaintAvg * 1.1
                        .ServiceWage = GameFile.ServAvg * 1.1
                    ElseIf CompanyList.Item(lCompanyID).BuildAgr >= 7 Then
                        .CleanDays = 6
                        .MaintWage = GameFile.MaintAvg * 1.1
                        .ServiceWage = GameFile.ServAvg * 1.0
                    ElseIf CompanyList.Item(lCompanyID).BuildAgr >= 5 Then
                        .CleanDays = 5
                        .MaintWage = GameFile.MaintAvg * 1.0
                        .ServiceWage = GameFile.ServAvg * 1.0
                    ElseIf CompanyList.Item(lCompanyID).BuildAgr >= 3 Then
                        .CleanDays = 4
                        .MaintWage = GameFile.MaintAvg * 1.0
                        .ServiceWage = GameFile.ServAvg * 1.0
                    Else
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
                    ' Low cleanliness adds to the band's CleanDays and lifts ServiceWage, but only
                    ' when it sits below ServAvg; among the bands above that happens only in the
                    ' lowest one. A CleanPoints value under 50 adds 3 days and sets service to 1.2
                    ' times the average.
                    If .CleanPoints < 50 Then
                        .CleanDays = .CleanDays + 3
                        If .ServiceWage < GameFile.ServAvg Then .ServiceWage = GameFile.ServAvg * 1.2
                    ' The remaining thresholds grow with SkillSetting: at SkillSetting 5 this test
                    ' is CleanPoints < 85 and the next is <= 95, and anything above that leaves
                    ' CleanDays and ServiceWage unchanged.
                    ElseIf .CleanPoints < 70 + (CompanyList.Item(lCompanyID).SkillSetting * 3) Then
                        .CleanDays = .CleanDays + 2
                        If .ServiceWage < GameFile.ServAvg Then .ServiceWage = GameFile.ServAvg * 1.1
                    ElseIf .CleanPoints <= 90 + CompanyList.Item(lCompanyID).SkillSetting Then
                        .CleanDays = .CleanDays + 1
                        If .ServiceWage < GameFile.ServAvg Then .ServiceWage = GameFile.ServAvg
                    End If
                    ' Caps the total; e.g. band value 6 plus 3 for CleanPoints 40 gives 9, stored
                    ' as 7.
                    If .CleanDays > 7 Then .CleanDays = 7
                    ' Each ProjectType branch sets its own admission, hours and advert, then walks
                    ' the attractions. For type 1, admission is 25 + QualityLevel * ThemeLevel *
                    ' 2, e.g. 3 and 4 give 49. Project types other than 1 to 4 skip all of this,
                    ' including the walk.
                    If .ProjectType = 1 Then
                        'Make Admission Higher
                        .Price = 25 + ((.QualityLevel * .ThemeLevel) * 2)
                        'Set Hours Open
                        If Int(GetGuests(GameFile.GameWeek) / 65) = 1 Then
                            ' Each test recomputes Int(GetGuests(GameWeek) / 65); e.g. 200 guests
                            ' gives 3, which misses 1 and 2 and falls in the "<= 4" band for 12
                            ' hours. A quotient of 0 also lands in that band.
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
                        'Set Advert
                        If .TurnsLeft <= 8 Then
                            ' Advertising changes only while TurnsLeft is 8 or less, otherwise
                            ' AdvWeek keeps its previous value; e.g. BuildAgr 6 and FinanceAgr 4
                            ' give 50000 * 10 = 500000.
                            .AdvWeek = 50000 * (CompanyList.Item(lCompanyID).BuildAgr + CompanyList.Item(lCompanyID).FinanceAgr)
                        End If
                        'Refurb or Repair All Attractions
                        For lAttractionSearch = 1 To 1000
                            If .GetAttractionID(lAttractionSearch) > 0 Then
                                With AttractionList.Item(.GetAttractionID(lAttractionSearch))
                                    ' Price is (LTQ + STQ) / 500 times ThemeLevel times a factor
                                    ' per AttractionType; e.g. type 2 with LTQ 300, STQ 200,
                                    ' ThemeLevel 2 and QualityLevel 3 gives 1 * 2 * (1 + 1.2) =
                                    ' 4.4. Types outside 1 to 5 keep their current price here.
                                    If .AttractionType = 1 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (0.24 * .QualityLevel)
                                    ElseIf .AttractionType = 2 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (1 + ((2 / 5) * .QualityLevel))
                                    ElseIf .AttractionType = 3 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.4 + (5 / 4 * .QualityLevel))
                                    ElseIf .AttractionType = 4 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (0.49 * .QualityLevel)
                                    ElseIf .AttractionType = 5 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.9 + (1 * .QualityLevel))
                                    End If
                                    ' A refurbishment can start only when none is running,
                                    ' QualityLevel is above 1 and LTQ is below (QualityLevel - 1)
                                    ' * 80 + 25, e.g. 185 at level 3; then a 20 percent roll
                                    ' decides.
                                    If .Refurb = False Then
                                        If .LTQ < ((.QualityLevel - 1) * 80) + 25 And .QualityLevel > 1 Then
                                            lRandom = Int(Rnd() * 100) + 1
                                            If lRandom <= 20 Then
                                                ' The research level is read from the attraction's
                                                ' AttractionOwner, not from lCompanyID; when it is
                                                ' higher the refurbishment becomes an upgrade,
                                                ' otherwise it only restores the current level.
                                                If CompanyList.Item(.AttractionOwner).GetRideRnDLevel(.RideID) > .QualityLevel Then
                                                    lMaxQL = CompanyList.Item(.AttractionOwner).GetRideRnDLevel(.RideID)
                                                Else
                                                    lMaxQL = .QualityLevel
                                                End If
                                                Dim ltargetLTQ As Short
                                                ' Target LTQ for the aimed level; level 1 or any
                                                ' value outside 2 to 5 maps to 0.
                                                If lMaxQL = 5 Then
                                                    ltargetLTQ = 700
                                                ElseIf lMaxQL = 4 Then
                                                    ltargetLTQ = 600
                                                ElseIf lMaxQL = 3 Then
                                                    ltargetLTQ = 400
                                                ElseIf lMaxQL = 2 Then
                                                    ltargetLTQ = 200
                                                Else
                                                    ltargetLTQ = 0
                                                End If

                                                ' Duration assumes 8 LTQ restored per turn, rounded
                                                ' down, plus one; e.g. a level 3 attraction with LTQ
                                                ' 150 aimed at level 4 gives Int((600 - 150) / 8) +
                                                ' 1 = 57.
                                                lRefurbDays = Int((ltargetLTQ - .LTQ) / 8) + 1
                                                ' Only an upgrade costs money: ThemeLevel times
                                                ' levels gained times three quarters of the ride's
                                                ' Cost; e.g. ThemeLevel 2, one level and Cost 100000
                                                ' give 150000. A plain restore costs 0.
                                                If lMaxQL > .QualityLevel Then lRefurbCost = Int((.ThemeLevel * (lMaxQL - .QualityLevel)) * RideList.Item(.RideID).Cost * (3 / 4)) Else lRefurbCost = 0
                                                ' The owner must hold at least the full cost;
                                                ' otherwise nothing starts on this pass. A zero-cost
                                                ' restore passes whenever Money is not negative.
                                                If lRefurbCost <= CompanyList.Item(.AttractionOwner).Money Then
                                                    ' TurnsLeft takes the computed duration, which the
                                                    ' message reports as weeks.
                                                    .TurnsLeft = lRefurbDays
                                                    .Refurb = True
                                                    lRefurbCount = lRefurbCount + 1
                                                    Dim strMsg As String
                                                    ' The upgrade text adds the cost formatted with
                                                    ' digit grouping; a zero-cost restore uses the
                                                    ' shorter text without an amount.
                                                    If lRefurbCost > 0 Then
                                                        strMsg = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment and upgrade work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & CStr(lRefurbDays) & " weeks at a cost of $" & Format(lRefurbCost, "0,000")
                                                    Else
                                                        strMsg = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & CStr(lRefurbDays) & " weeks."
                                                    End If

                                                    T = New clsTransaction
                                                    T.CompanyID = .AttractionOwner
                                                    T.GameWeek = GameFile.GameWeek
                                                    T.GameYear = GameFile.GameYear
                                                    T.SetAction(strMsg)
                                                    ' The log entry carries the owner's ID and the
                                                    ' current GameWeek and GameYear, and is added before
                                                    ' the money is taken.
                                                    TransactionList.Add(T)

                                                    ' The cost is both subtracted from Money and added
                                                    ' to the company's running RefurbCost total.
                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - lRefurbCost
                                                    CompanyList.Item(.AttractionOwner).RefurbCost = CompanyList.Item(.AttractionOwner).RefurbCost + lRefurbCost
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' Attractions already under refurbishment still count, so
                                        ' staffing covers every refurbishment in progress and not
                                        ' only those begun now.
                                        lRefurbCount = lRefurbCount + 1
                                    End If
                                    ' Checked again after the refurbishment step, so an attraction
                                    ' that has just started one keeps its previous Repair flag.
                                    ' Others are flagged when STQ is under QualityLevel * 30 (120
                                    ' at level 4) or on a 10 percent roll, and cleared otherwise.
                                    If .Refurb = False Then
                                        lRandom = Int(Rnd() * 100) + 1
                                        If .STQ < .QualityLevel * 30 Or lRandom <= 10 Then
                                            .Repair = True
                                        Else
                                            .Repair = False
                                        End If
                                    End If
                                End With
                            Else
                                ' At the first empty slot the filled count is the slot number
                                ' minus one, e.g. empty slot 13 means 12 attractions. Setting the
                                ' counter to 1000 lets Next end the loop.
                                lAttractionCount = lAttractionSearch - 1
                                lAttractionSearch = 1000
                            End If
                        Next lAttractionSearch
                    ' ProjectType 2: admission 20 + QualityLevel * ThemeLevel (3 and 4 give 32), a
                    ' fixed 10 hours, and advertising decided by a roll.
                    ElseIf .ProjectType = 2 Then
                        'Make Admission Higher
                        .Price = 20 + (.QualityLevel * .ThemeLevel)
                        'Set Hours Open
                        .HoursOpen = 10
                        'Set Advert
                        lRandom = Int(Rnd() * 100) + 1
                        ' Advert chance is BuildAgr * 1.5 percent, e.g. rolls up to 9 at BuildAgr
                        ' 6; a miss sets AdvWeek to 0 rather than keeping the old value.
                        If lRandom <= CompanyList.Item(lCompanyID).BuildAgr * 1.5 Then
                            .AdvWeek = 35000 * (CompanyList.Item(lCompanyID).BuildAgr + CompanyList.Item(lCompanyID).FinanceAgr)
                        Else
                            .AdvWeek = 0
                        End If
                        'Refurb or Repair All Attractions
                        For lAttractionSearch = 1 To 1000
                            ' Same slot walk as type 1: pricing for types 1 to 5, the
                            ' refurbishment test, then the repair flag.
                            If .GetAttractionID(lAttractionSearch) > 0 Then
                                With AttractionList.Item(.GetAttractionID(lAttractionSearch))
                                    If .AttractionType = 1 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (0.24 * .QualityLevel)
                                    ElseIf .AttractionType = 2 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (1 + ((2 / 5) * .QualityLevel))
                                    ElseIf .AttractionType = 3 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.4 + (5 / 4 * .QualityLevel))
                                    ElseIf .AttractionType = 4 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (0.49 * .QualityLevel)
                                    ElseIf .AttractionType = 5 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.9 + (1 * .QualityLevel))
                                    End If
                                    If .Refurb = False Then
                                        ' With LTQ below the threshold, e.g. 105 at level 2, only
                                        ' one roll in five leads on to a refurbishment.
                                        If .LTQ < ((.QualityLevel - 1) * 80) + 25 And .QualityLevel > 1 Then
                                            lRandom = Int(Rnd() * 100) + 1
                                            If lRandom <= 20 Then
                                                ' An owner research level of 5 on a level 2
                                                ' attraction sets lMaxQL to 5 and the target LTQ to
                                                ' 700.
                                                If CompanyList.Item(.AttractionOwner).GetRideRnDLevel(.RideID) > .QualityLevel Then
                                                    lMaxQL = CompanyList.Item(.AttractionOwner).GetRideRnDLevel(.RideID)
                                                Else
                                                    lMaxQL = .QualityLevel
                                                End If
                                                Dim ltargetLTQ As Short
                                                If lMaxQL = 5 Then
                                                    ltargetLTQ = 700
                                                ElseIf lMaxQL = 4 Then
                                                    ltargetLTQ = 600
                                                ElseIf lMaxQL = 3 Then
                                                    ltargetLTQ = 400
                                                ElseIf lMaxQL = 2 Then
                                                    ltargetLTQ = 200
                                                Else
                                                    ltargetLTQ = 0
                                                End If

                                                lRefurbDays = Int((ltargetLTQ - .LTQ) / 8) + 1
                                                ' Cost grows with each level gained: raising level 2
                                                ' to 5 costs three times a one-level upgrade of the
                                                ' same ride and ThemeLevel.
                                                If lMaxQL > .QualityLevel Then lRefurbCost = Int((.ThemeLevel * (lMaxQL - .QualityLevel)) * RideList.Item(.RideID).Cost * (3 / 4)) Else lRefurbCost = 0
                                                ' If the owner cannot pay, Refurb stays False, so
                                                ' the repair roll below still runs for this
                                                ' attraction.
                                                If lRefurbCost <= CompanyList.Item(.AttractionOwner).Money Then
                                                    .TurnsLeft = lRefurbDays
                                                    .Refurb = True
                                                    lRefurbCount = lRefurbCount + 1
                                                    Dim strMsg As String
                                                    If lRefurbCost > 0 Then
                                                        strMsg = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment and upgrade work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & CStr(lRefurbDays) & " weeks at a cost of $" & Format(lRefurbCost, "0,000")
                                                    Else
                                                        strMsg = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & CStr(lRefurbDays) & " weeks."
                                                    End If

                                                    T = New clsTransaction
                                                    T.CompanyID = .AttractionOwner
                                                    T.GameWeek = GameFile.GameWeek
                                                    T.GameYear = GameFile.GameYear
                                                    T.SetAction(strMsg)
                                                    TransactionList.Add(T)

                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - lRefurbCost
                                                    CompanyList.Item(.AttractionOwner).RefurbCost = CompanyList.Item(.AttractionOwner).RefurbCost + lRefurbCost
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' Counting ongoing refurbishments here keeps lRefurbCount
                                        ' complete even when no new one starts.
                                        lRefurbCount = lRefurbCount + 1
                                    End If
                                    If .Refurb = False Then
                                        lRandom = Int(Rnd() * 100) + 1
                                        ' STQ is the figure checked for repair; LTQ only drives
                                        ' refurbishment.
                                        If .STQ < .QualityLevel * 30 Or lRandom <= 10 Then
                                            .Repair = True
                                        Else
                                            .Repair = False
                                        End If
                                    End If
                                End With
                            Else
                                ' The count found here replaces any value left from an earlier
                                ' project.
                                lAttractionCount = lAttractionSearch - 1
                                lAttractionSearch = 1000
                            End If
                        Next lAttractionSearch
                    ' ProjectType 3 draws a random base price by QualityLevel: 85 to 104 at level
                    ' 1, 130 to 159 at 2, 175 to 214 at 3, 270 to 319 at 4, and 370 to 419 at any
                    ' other level.
                    ElseIf .ProjectType = 3 Then
                        'Set Price
                        If .QualityLevel = 1 Then
                            .Price = Int(Rnd() * 20) + 85
                        ElseIf .QualityLevel = 2 Then
                            .Price = Int(Rnd() * 30) + 130
                        ElseIf .QualityLevel = 3 Then
                            .Price = Int(Rnd() * 40) + 175
                        ElseIf .QualityLevel = 4 Then
                            .Price = Int(Rnd() * 50) + 270
                        Else
                            .Price = Int(Rnd() * 50) + 370
                        End If
                        ' The base is then scaled by the guest quotient Int(GetGuests / 65) and
                        ' truncated; e.g. base 140 at quotient 1 becomes Int(105) = 105, and a
                        ' quotient above 7 raises it by 10 percent.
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
                        'Set Hours Open
                        .HoursOpen = 24
                        'Set Advert
                        lRandom = Int(Rnd() * 100) + 1
                        ' Advert chance is BuildAgr * 2.5 percent, e.g. 15 percent at BuildAgr 6,
                        ' spending 30000 per point of BuildAgr plus FinanceAgr.
                        If lRandom <= CompanyList.Item(lCompanyID).BuildAgr * 2.5 Then
                            .AdvWeek = 30000 * (CompanyList.Item(lCompanyID).BuildAgr + CompanyList.Item(lCompanyID).FinanceAgr)
                        Else
                            .AdvWeek = 0
                        End If
                        ' Attraction walk for type 3 follows the same steps, and again only types
                        ' 1 to 5 are repriced.
                        For lAttractionSearch = 1 To 1000
                            If .GetAttractionID(lAttractionSearch) > 0 Then
                                With AttractionList.Item(.GetAttractionID(lAttractionSearch))
                                    If .AttractionType = 1 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (0.24 * .QualityLevel)
                                    ElseIf .AttractionType = 2 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (1 + ((2 / 5) * .QualityLevel))
                                    ElseIf .AttractionType = 3 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.4 + (5 / 4 * .QualityLevel))
                                    ElseIf .AttractionType = 4 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (0.49 * .QualityLevel)
                                    ElseIf .AttractionType = 5 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.9 + (1 * .QualityLevel))
                                    End If
                                    If .Refurb = False Then
                                        ' At QualityLevel 5 the threshold is 4 * 80 + 25 = 345, so
                                        ' a level 5 attraction with LTQ 300 is eligible.
                                        If .LTQ < ((.QualityLevel - 1) * 80) + 25 And .QualityLevel > 1 Then
                                            lRandom = Int(Rnd() * 100) + 1
                                            If lRandom <= 20 Then
                                                If CompanyList.Item(.AttractionOwner).GetRideRnDLevel(.RideID) > .QualityLevel Then
                                                    lMaxQL = CompanyList.Item(.AttractionOwner).GetRideRnDLevel(.RideID)
                                                Else
                                                    lMaxQL = .QualityLevel
                                                End If
                                                Dim ltargetLTQ As Short
                                                If lMaxQL = 5 Then
                                                    ltargetLTQ = 700
                                                ElseIf lMaxQL = 4 Then
                                                    ltargetLTQ = 600
                                                ElseIf lMaxQL = 3 Then
                                                    ltargetLTQ = 400
                                                ElseIf lMaxQL = 2 Then
                                                    ltargetLTQ = 200
                                                Else
                                                    ltargetLTQ = 0
                                                End If

                                                ' A restore to level 5 from LTQ 300 takes Int(400 /
                                                ' 8) + 1 = 51 turns.
                                                lRefurbDays = Int((ltargetLTQ - .LTQ) / 8) + 1
                                                If lMaxQL > .QualityLevel Then lRefurbCost = Int((.ThemeLevel * (lMaxQL - .QualityLevel)) * RideList.Item(.RideID).Cost * (3 / 4)) Else lRefurbCost = 0
                                                ' Money is compared, and later charged, on the
                                                ' attraction's owner, which the shown loop takes to
                                                ' be this company only through the project's
                                                ' attraction slots.
                                                If lRefurbCost <= CompanyList.Item(.AttractionOwner).Money Then
                                                    .TurnsLeft = lRefurbDays
                                                    .Refurb = True
                                                    lRefurbCount = lRefurbCount + 1
                                                    Dim strMsg As String
                                                    If lRefurbCost > 0 Then
                                                        strMsg = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment and upgrade work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & CStr(lRefurbDays) & " weeks at a cost of $" & Format(lRefurbCost, "0,000")
                                                    Else
                                                        strMsg = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & CStr(lRefurbDays) & " weeks."
                                                    End If

                                                    T = New clsTransaction
                                                    T.CompanyID = .AttractionOwner
                                                    T.GameWeek = GameFile.GameWeek
                                                    T.GameYear = GameFile.GameYear
                                                    T.SetAction(strMsg)
                                                    TransactionList.Add(T)

                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - lRefurbCost
                                                    CompanyList.Item(.AttractionOwner).RefurbCost = CompanyList.Item(.AttractionOwner).RefurbCost + lRefurbCost
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' Ongoing refurbishments skip both the start test and the
                                        ' repair roll but still add to the count.
                                        lRefurbCount = lRefurbCount + 1
                                    End If
                                    If .Refurb = False Then
                                        lRandom = Int(Rnd() * 100) + 1
                                        If .STQ < .QualityLevel * 30 Or lRandom <= 10 Then
                                            .Repair = True
                                        Else
                                            .Repair = False
                                        End If
                                    End If
                                End With
                            Else
                                ' Stops the walk at the first empty slot and records how many
                                ' slots were filled.
                                lAttractionCount = lAttractionSearch - 1
                                lAttractionSearch = 1000
                            End If
                        Next lAttractionSearch
                    ' ProjectType 4 charges no admission and keeps HoursOpen at its current value.
                    ElseIf .ProjectType = 4 Then
                        'Set Price = 0
                        .Price = 0
                        'Do Nothing for Hours Open
                        .HoursOpen = .HoursOpen
                        'Set Advert
                        lRandom = Int(Rnd() * 100) + 1
                        ' Advert chance equals BuildAgr percent, spending 5000 per point of
                        ' BuildAgr plus FinanceAgr.
                        If lRandom <= CompanyList.Item(lCompanyID).BuildAgr Then
                            .AdvWeek = 5000 * (CompanyList.Item(lCompanyID).BuildAgr + CompanyList.Item(lCompanyID).FinanceAgr)
                        Else
                            .AdvWeek = 0
                        End If
                        ' This walk alone prices attraction types 6 to 9 besides 1 to 5.
                        For lAttractionSearch = 1 To 1000
                            If .GetAttractionID(lAttractionSearch) > 0 Then
                                With AttractionList.Item(.GetAttractionID(lAttractionSearch))
                                    If .AttractionType = 1 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (0.24 * .QualityLevel)
                                    ElseIf .AttractionType = 2 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (1 + ((2 / 5) * .QualityLevel))
                                    ElseIf .AttractionType = 3 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.4 + (5 / 4 * .QualityLevel))
                                    ElseIf .AttractionType = 4 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (0.49 * .QualityLevel)
                                    ElseIf .AttractionType = 5 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (2.9 + (1 * .QualityLevel))
                                    ElseIf .AttractionType = 6 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (1 + ((0.9 / 1) * .QualityLevel))
                                    ElseIf .AttractionType = 7 Then
                                        ' Type 7 is 10 plus half of (LTQ + STQ) / 500 *
                                        ' ThemeLevel, with no QualityLevel term; e.g. LTQ + STQ of
                                        ' 1000 and ThemeLevel 3 give 10 + 3 = 13.
                                        .AttractionPrice = 10 + (((.LTQ + .STQ) / 500 * .ThemeLevel) / 2)
                                    ElseIf .AttractionType = 8 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (5 + (.QualityLevel * 2))
                                    ElseIf .AttractionType = 9 Then
                                        .AttractionPrice = (.LTQ + .STQ) / 500 * .ThemeLevel * (0.75 + (.QualityLevel * 0.25))
                                    End If
                                    If .Refurb = False Then
                                        ' Refurbishment rules match the other project types: not
                                        ' already refurbishing, level above 1, LTQ under the level
                                        ' threshold, then a 20 percent roll.
                                        If .LTQ < ((.QualityLevel - 1) * 80) + 25 And .QualityLevel > 1 Then
                                            lRandom = Int(Rnd() * 100) + 1
                                            If lRandom <= 20 Then
                                                If CompanyList.Item(.AttractionOwner).GetRideRnDLevel(.RideID) > .QualityLevel Then
                                                    lMaxQL = CompanyList.Item(.AttractionOwner).GetRideRnDLevel(.RideID)
                                                Else
                                                    lMaxQL = .QualityLevel
                                                End If
                                                Dim ltargetLTQ As Short
                                                If lMaxQL = 5 Then
                                                    ltargetLTQ = 700
                                                ElseIf lMaxQL = 4 Then
                                                    ltargetLTQ = 600
                                                ElseIf lMaxQL = 3 Then
                                                    ltargetLTQ = 400
                                                ElseIf lMaxQL = 2 Then
                                                    ltargetLTQ = 200
                                                Else
                                                    ltargetLTQ = 0
                                                End If
                                                ' A restore at level 3 from LTQ 100 takes Int(300 /
                                                ' 8) + 1 = 38 turns.
                                                lRefurbDays = Int((ltargetLTQ - .LTQ) / 8) + 1
                                                If lMaxQL > .QualityLevel Then lRefurbCost = Int((.ThemeLevel * (lMaxQL - .QualityLevel)) * RideList.Item(.RideID).Cost * (3 / 4)) Else lRefurbCost = 0
                                                ' The check, log entry and charge all use
                                                ' AttractionOwner, so money moves only from the
                                                ' company that owns the attraction.
                                                If lRefurbCost <= CompanyList.Item(.AttractionOwner).Money Then
                                                    .TurnsLeft = lRefurbDays
                                                    .Refurb = True
                                                    lRefurbCount = lRefurbCount + 1
                                                    Dim strMsg As String
                                                    If lRefurbCost > 0 Then
                                                        strMsg = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment and upgrade work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & CStr(lRefurbDays) & " weeks at a cost of $" & Format(lRefurbCost, "0,000")
                                                    Else
                                                        strMsg = CompanyList.Item(.AttractionOwner).GetCompanyName & " began refurbishment work on " & .GetAttractionName & " at " & ProjectList.Item(.InProject).GetProjectName & ". The project is expected to be completed in " & CStr(lRefurbDays) & " weeks."
                                                    End If
                                                    T = New clsTransaction
                                                    T.CompanyID = .AttractionOwner
                                                    T.GameWeek = GameFile.GameWeek
                                                    T.GameYear = GameFile.GameYear
                                                    T.SetAction(strMsg)
                                                    TransactionList.Add(T)
                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - lRefurbCost
                                                    CompanyList.Item(.AttractionOwner).RefurbCost = CompanyList.Item(.AttractionOwner).RefurbCost + lRefurbCost
                                                End If
                                            End If
                                        End If
                                    Else
                                        lRefurbCount = lRefurbCount + 1
                                    End If
                                    ' A repair flag is set on about one pass in ten even when STQ
                                    ' is high enough.
                                    If .Refurb = False Then
                                        lRandom = Int(Rnd() * 100) + 1
                                        If .STQ < .QualityLevel * 30 Or lRandom <= 10 Then
                                            .Repair = True
                                        Else
                                            .Repair = False
                                        End If
                                    End If
                                End With
                            Else
                                ' Records the filled slot count for the staffing step below.
                                lAttractionCount = lAttractionSearch - 1
                                lAttractionSearch = 1000
                            End If
                        Next lAttractionSearch
                    End If
                    ' Staff come from the attraction count divided by a number that grows with the
                    ' wage ratio and with SkillSetting, so better pay or skill means fewer staff;
                    ' e.g. ratio 1.1, SkillSetting 1 and 16 attractions give Int(16 / 3.2 + 1) =
                    ' 6. A SkillSetting outside 1 to 5 leaves MaintStaff unchanged before the
                    ' refurbishment adjustment.
                    If .MaintWage / GameFile.MaintAvg >= 1.1 Then
                        If CompanyList.Item(lCompanyID).SkillSetting = 1 Then
                            .MaintStaff = Int((lAttractionCount / 3.2) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 2 Then
                            .MaintStaff = Int((lAttractionCount / 3.4) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 3 Then
                            .MaintStaff = Int((lAttractionCount / 3.8) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 4 Then
                            .MaintStaff = Int((lAttractionCount / 4.4) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 5 Then
                            .MaintStaff = Int((lAttractionCount / 5.3) + 1)
                        End If
                    ' Wages at exactly the average land here; e.g. SkillSetting 3 with 12
                    ' attractions gives Int(12 / 3.1 + 1) = 4.
                    ElseIf .MaintWage / GameFile.MaintAvg >= 1 Then
                        If CompanyList.Item(lCompanyID).SkillSetting = 1 Then
                            .MaintStaff = Int((lAttractionCount / 2.3) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 2 Then
                            .MaintStaff = Int((lAttractionCount / 2.6) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 3 Then
                            .MaintStaff = Int((lAttractionCount / 3.1) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 4 Then
                            .MaintStaff = Int((lAttractionCount / 3.7) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 5 Then
                            .MaintStaff = Int((lAttractionCount / 4.6) + 1)
                        End If
                    ' The lowest BuildAgr band reaches this tier, or a higher one when
                    ' MinWage_Maint lifted the wage above 0.9 of the average.
                    ElseIf .MaintWage / GameFile.MaintAvg >= 0.9 Then
                        If CompanyList.Item(lCompanyID).SkillSetting = 1 Then
                            .MaintStaff = Int((lAttractionCount / 1.75) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 2 Then
                            .MaintStaff = Int((lAttractionCount / 2) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 3 Then
                            .MaintStaff = Int((lAttractionCount / 2.3) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 4 Then
                            .MaintStaff = Int((lAttractionCount / 2.8) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 5 Then
                            .MaintStaff = Int((lAttractionCount / 3.5) + 1)
                        End If
                    Else
                        ' Smallest divisors; e.g. SkillSetting 1 with 7 attractions gives Int(7 /
                        ' 1.4 + 1) = 6.
                        If CompanyList.Item(lCompanyID).SkillSetting = 1 Then
                            .MaintStaff = Int((lAttractionCount / 1.4) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 2 Then
                            .MaintStaff = Int((lAttractionCount / 1.6) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 3 Then
                            .MaintStaff = Int((lAttractionCount / 1.8) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 4 Then
                            .MaintStaff = Int((lAttractionCount / 2.2) + 1)
                        ElseIf CompanyList.Item(lCompanyID).SkillSetting = 5 Then
                            .MaintStaff = Int((lAttractionCount / 2.8) + 1)
                        End If
                    End If
                    ' Each refurbishing attraction adds two staff; e.g. 4 base staff with two
                    ' refurbishments gives 8.
                    .MaintStaff = .MaintStaff + (lRefurbCount * 2)
                End If
            End With
        Next lProjectSearch
    End Sub

End Module
