' Has a computer-run company start a new water park. It sizes a land purchase from the company's
' build aggression, skill and theme preference, prices it, and checks that cash or a credit line
' covers ten times that price. It then adds a project record and fills it with random rides or
' areas, shops and food outlets until the land or the budget runs out. Last, it sets the park's
' completion time and logs a transaction. It reads and updates the global CompanyList,
' ProjectList, AttractionList, RideList, GameFile and TransactionList, and treats the newest
' ProjectList entry as the park being built.
Partial Module modAILogic
   ''' <summary>
   ''' CompID indexes CompanyList. When the company can neither pay nor borrow enough, the method
   ''' changes nothing.
   ''' </summary>
   Private Sub AIAdjustToys2(ByVal CompID As Int16)
      Dim ok As Boolean
      Dim attR, ThemeR, attA As Int16
      Dim PmCT, ThemeR1 As Double
      ' CountA holds the longest attraction build time seen. attA counts failed ride searches.
      ' repair is reused as a 1 to 5 size factor for shops and food.
      Dim repair, x, CountA, attF, attmax, z, cl1, qual, rideNo, atTurns As Int16
      ' DD is the base park cost. runtime first holds the cash the park needs and then becomes the
      ' remaining spend budget. yrs adds up every amount spent, for the closing message.
      Dim DD, runtime, landA, landCost, yrs As Int64
      Dim cap As Integer
      ThemeR = 0
      runtime = 0
      yrs = 0
      CountA = 0
      attA = 0
      Dim TR As New clsTransaction
      Dim WP As New clsProject
      Dim at As New clsAttraction

      'determine a total land purchase based on the build aggression and skill
      ThemeR = Int(Rnd() * CompanyList.Item(CompID).BuildAgr) * 4 + 25 + (CompanyList.Item(CompID).SkillSetting * 3)

      ' ThemeR, set just above, is the number of 43000-unit land blocks bought:
      ' Int(Rnd*BuildAgr)*4 + 25 + skill*3. For example, BuildAgr 5 with Rnd 0.5 and skill 3 gives
      ' 2*4+25+9 = 42. PmCT runs from 1 at skill 1 to 3 at skill 5, in steps of 0.5.
      PmCT = (CompanyList.Item(CompID).SkillSetting - 1) * 0.5 + 1 'setup modifer to buidling cost/time based on skill
      ' ThemeR1 turns ThemePref into a tier by flooring (pref+1)/2, so prefs 1 and 2 give 1, 5 and
      ' 6 give 3, and 9 and 10 give 5. It scales the park cost here and the attraction costs and
      ' build times below.
      ThemeR1 = Int(((CompanyList.Item(CompID).ThemePref + 1) / 2))
      ' The base cost is the land price, plus a build charge on 60% of the land scaled by
      ' 1.25*PmCT*ThemeR1, plus 4000 for every 375 units of the other 40%. With ThemeR 42, PmCT 2
      ' and ThemeR1 3, the 1,806,000 units give 8,127,000 + 7,705,600 = 15,832,600 on top of 42
      ' times GameFile.LandCost.
      DD = Int(GameFile.LandCost * ThemeR + ThemeR * 43000 * 0.6 * (1.25 * PmCT * ThemeR1) + ((ThemeR * 43000 * 0.4) / 375) * 4000)

      'decide if you have enough for a water park
      cl1 = 36 + CompanyList.Item(CompID).SkillSetting * 5 'set the time it take to build game

      ' The company must cover ten times the base cost, not just the cost. What is left of this
      ' figure is the whole budget the attraction loop may spend.
      runtime = DD * 10

      ok = False
      If runtime <= CompanyList.Item(CompID).Money Then ' you can afford it
         ok = True
      Else 'can we finance it
         ' A roll of 1 to 10 at or below FinanceAgr lets the company borrow. FinanceAgr 3 gives a
         ' 30% chance, 0 never borrows and 10 always tries.
         z = Int(Rnd() * 10) + 1
         If z <= CompanyList.Item(CompID).FinanceAgr Then
            ok = True
            ' Borrowing needs the whole ten-times figure to fit in half of LOCAvail. The full
            ' amount moves into Money at once. If the roll passes but credit is short, ok is reset
            ' and nothing is built.
            If runtime <= CompanyList.Item(CompID).LOCAvail * 0.5 Then
               CompanyList.Item(CompID).Money += runtime
               CompanyList.Item(CompID).LOCAvail = CompanyList.Item(CompID).LOCAvail - runtime
            Else
               ok = False
            End If
         End If
      End If
      'build the water park project and pay for it 
      If ok = True Then 'update the project information
         Dim PName As String = ""
         Dim AName As String

         ' Every field is set so the new record starts from known values. The 1000 attraction
         ' slots must be zeroed because the scans below treat the first zero slot as the end of
         ' the park's attraction list.
         With WP
            .AdvWeek = 0
            .Arcade = False
            .AutoManage = True
            .Capacity = 0
            .CleanDays = 7
            .CleanPoints = 100
            .DeluxePool = False
            .HoursOpen = 8
            ' The share of land left open for attractions falls as theme preference rises: 60% for
            ' pref up to 2, 50% up to 8, 40% above. For example, 42 blocks give 1,806,000 owned
            ' and 1,083,600 available at 60%.
            If CompanyList.Item(CompID).ThemePref <= 2 Then
               .LandAvail = Int((ThemeR * 43000) * (60 / 100))
            ElseIf CompanyList.Item(CompID).ThemePref <= 8 Then
               .LandAvail = Int((ThemeR * 43000) * (50 / 100))
            Else
               .LandAvail = Int((ThemeR * 43000) * (40 / 100))
            End If
            .LandOwned = ThemeR * 43000
            .LandUsed = 0
            ' LTQ rises with skill: 0, 200, 400, 600 and 700 for skills 1 to 5. Any other skill
            ' value leaves the field as the class set it.
            If CompanyList.Item(CompID).SkillSetting = 1 Then
               .LTQ = 0
            ElseIf CompanyList.Item(CompID).SkillSetting = 2 Then
               .LTQ = 200
            ElseIf CompanyList.Item(CompID).SkillSetting = 3 Then
               .LTQ = 400
            ElseIf CompanyList.Item(CompID).SkillSetting = 4 Then
               .LTQ = 600
            ElseIf CompanyList.Item(CompID).SkillSetting = 5 Then
               .LTQ = 700
            End If
            .MaintStaff = 1
            .MaintWage = 8
            .NumRooms = 0
            .PoolSF = 0
            .Price = 50
            .ProjectCost = DD
            ' The ID is the next 1-based position and the record is added below, so the rest of
            ' this method reaches the park as ProjectList.Item(ProjectList.Count).
            .ProjectID = ProjectList.Count + 1
            .ProjectOwner = CompID
            .ProjectType = 2
            .QualityLevel = CompanyList.Item(CompID).SkillSetting
            .ServiceStaff = .QualityLevel
            .ServiceWage = 7.25
            For x = 1 To 1000
               .SetAttractionID(0, x)
            Next
            For x = 1 To 50
               .SetZoneName("", x)
            Next
            ' The chosen name is also reused in the closing transaction text.
            PName = SelectNextWaterPark(CompID)
            .SetProjectName(PName)
            .Spa = False
            .SpaRating = 0
            ' Spacing uses the same theme brackets as the land share above, giving 0, 1 or 2.
            If CompanyList.Item(CompID).ThemePref <= 2 Then
               .Spacing = 0
            ElseIf CompanyList.Item(CompID).ThemePref <= 8 Then
               .Spacing = 1
            Else
               .Spacing = 2
            End If
            .STQ = 300
            .ThemeLevel = Int((CompanyList.Item(CompID).ThemePref + 1) / 2)
            ' This is only the skill-based starting value. It is overwritten once all attractions
            ' are placed.
            .TurnsLeft = cl1
            .TurnStarted = GameFile.TurnNum
            .TurnCompleted = 0
            .Parade = False
            .Fireworks = False
            .WaterPageant = False
            .LaserShow = False
            For x = 1 To 52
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
         ' Must come before the attraction loop, which reads and updates the newest list entry.
         ProjectList.Add(WP)

         'adjust the money for the company and the transactions made
         CompanyList.Item(CompID).Money = CompanyList.Item(CompID).Money - DD
         CompanyList.Item(CompID).LandOwned = CompanyList.Item(CompID).LandOwned + ThemeR * 43000
         CompanyList.Item(CompID).LandCost = CompanyList.Item(CompID).LandCost + (GameFile.LandCost * ThemeR) 'update land cost
         CompanyList.Item(CompID).NewAttractionCost = CompanyList.Item(CompID).NewAttractionCost + (DD - (GameFile.LandCost * ThemeR))
         ' runtime becomes the remaining budget, so 10*DD - DD leaves 9*DD for attractions.
         yrs = yrs + DD
         runtime = runtime - DD
         AName = ""

         'immediately build land, snacks shops and restaurants
         'smaller attractions
         Dim RidebyF As Boolean = False
         Dim nf As Boolean
         Dim check As Int16
         Dim r, y As Int16

         ' Each pass tries one ride or non-ride area, then one shop, then one food outlet. The
         ' loop ends the first time a chosen item needs more land than LandAvail or more money
         ' than the remaining budget, or after five failed ride searches.
         Do Until RidebyF = True
            ' RideBalance sets the percent chance of looking for a RideCat 17 ride instead of a
            ' RideCat 18 area: (balance-1)*10. Balance 6 gives 50%, and balance 1 never looks for
            ' a ride.
            check = (CompanyList.Item(CompID).RideBalance - 1) * 10
            r = Int(Rnd() * 100) + 1
            If r <= check Then
               y = 0
               nf = False
               ' Up to 500 random draws from RideList, indexed 1 to Count, look for an entry of
               ' the wanted category that the park does not already hold. A category match sets
               ' nf, and the slot scan clears it again when the park already holds that ride.
               Do Until nf = True Or y = 500
                  y = y + 1
                  r = Int(Rnd() * RideList.Count) + 1
                  If RideList.Item(r).RideCat = 17 Then
                     nf = True
                     ' Slots fill from 1 upward, so the first zero ends the scan. Setting x to
                     ' 1000 makes Next leave the loop.
                     For x = 1 To 1000
                        If ProjectList.Item(ProjectList.Count).GetAttractionID(x) > 0 Then
                           Dim rides As clsAttraction
                           rides = AttractionList.Item((ProjectList.Item(ProjectList.Count).GetAttractionID(x)))
                           If rides.RideID = RideList.Item(r).RideID Then 'does the park have this ride yet
                              nf = False
                           End If
                           rides = Nothing
                        Else
                           x = 1000
                        End If
                     Next
                  End If
               Loop
               ' attR is a theme rating from 0 to 4. Pref 9 or above gives 3 at 90% and 4
               ' otherwise. Pref 7 or 8 gives 2, 3 or 4 at 90, 8 and 2 percent. Lower prefs use
               ' floor((pref+1)/2)-1, so pref 4 gives 1 and pref 1 gives 0.
               If nf = True Then 'ride found that hasn't been added
                  If CompanyList.Item(CompID).ThemePref >= 9 Then
                     z = Int(Rnd() * 100) + 1
                     If z <= 90 Then
                        attR = 3
                     Else
                        attR = 4
                     End If
                  ElseIf CompanyList.Item(CompID).ThemePref >= 7 Then
                     z = Int(Rnd() * 100) + 1
                     If z <= 90 Then
                        attR = 2
                     ElseIf z <= 98 Then
                        attR = 3
                     Else
                        attR = 4
                     End If
                  Else
                     attR = Int((CompanyList.Item(CompID).ThemePref + 1) / 2) - 1
                  End If

                  With RideList.Item(r)
                     rideNo = .RideID
                     attF = .RideCat
                     ' qual is a random 1 to SkillSetting. Each quality step adds 10% to cost, and
                     ' each attR step adds 25% to land and build time.
                     qual = Int(Rnd() * CompanyList.Item(CompID).SkillSetting) + 1
                     PmCT = ((qual - 1) * 0.1 + 1) 'setup modifer to buidling cost/time based on skill
                     attmax = .ThrillLevel
                     AName = .GetDescription
                     cap = .Capacity
                     landA = Int((.LandSize * ((attR * 0.25) + 1)))
                     landCost = Int(.Cost * PmCT * ThemeR1)
                     ' Build time grows with land. Up to 1,000,000 units it is landA/6000 times
                     ' the theme factor, plus 2; above that it is landA/80000 times the factor. A
                     ' LandSize of 12,000 at attR 2 gives landA 18,000 and Int(3*1.5)+2 = 6 turns.
                     If landA <= 1000000 Then
                        atTurns = Int((landA / 6000) * ((attR * 0.25) + 1)) + 2
                     Else
                        atTurns = Int((landA / 80000) * ((attR * 0.25) + 1))
                     End If
                  End With
               End If
            Else 'areas not considered rides
               ' Same search, rating and sizing as the ride branch, but for RideCat 18 entries.
               y = 0
               nf = False
               Do Until nf = True Or y = 500
                  y = y + 1
                  r = Int(Rnd() * RideList.Count) + 1
                  If RideList.Item(r).RideCat = 18 Then
                     nf = True
                     For x = 1 To 1000
                        If ProjectList.Item(ProjectList.Count).GetAttractionID(x) > 0 Then
                           Dim rides As clsAttraction
                           rides = AttractionList.Item((ProjectList.Item(ProjectList.Count).GetAttractionID(x)))
                           If rides.RideID = RideList.Item(r).RideID Then 'does the park have this ride yet
                              nf = False
                           End If
                           rides = Nothing
                        Else
                           x = 1000
                        End If
                     Next
                  End If
               Loop
               If nf = True Then
                  If CompanyList.Item(CompID).ThemePref >= 9 Then
                     z = Int(Rnd() * 100) + 1
                     If z <= 90 Then
                        attR = 3
                     Else
                        attR = 4
                     End If
                  ElseIf CompanyList.Item(CompID).ThemePref >= 7 Then
                     z = Int(Rnd() * 100) + 1
                     If z <= 90 Then
                        attR = 2
                     ElseIf z <= 98 Then
                        attR = 3
                     Else
                        attR = 4
                     End If
                  Else
                     attR = Int((CompanyList.Item(CompID).ThemePref + 1) / 2) - 1
                  End If

                  With RideList.Item(r)
                     rideNo = .RideID
                     attF = .RideCat
                     qual = Int(Rnd() * CompanyList.Item(CompID).SkillSetting) + 1
                     PmCT = ((qual - 1) * 0.1 + 1) 'setup modifer to buidling cost/time based on skill
                     attmax = .ThrillLevel
                     AName = .GetDescription
                     cap = .Capacity
                     landA = Int((.LandSize * ((attR * 0.25) + 1)))
                     landCost = Int(.Cost * PmCT * ThemeR1)
                     If landA <= 1000000 Then
                        atTurns = Int((landA / 6000) * ((attR * 0.25) + 1)) + 2
                     Else
                        atTurns = Int((landA / 80000) * ((attR * 0.25) + 1))
                     End If
                  End With
               End If
            End If
            ' After five failed searches, the next pass forces nf to True. The limit check below
            ' then sees attA >= 5 and ends the loop without adding anything.
            If attA >= 5 Then
               nf = True
            End If

            ' A failed search only counts toward that limit. Shops and food sit in the Else, so
            ' they are skipped on that pass.
            If nf = False Then
               attA = attA + 1
            Else
               ' One item that does not fit ends the whole build-out, even if cheaper items would
               ' still fit.
               If landA > ProjectList.Item(ProjectList.Count).LandAvail Or landCost > runtime Or attA >= 5 Then 'add attraction if there is enough money and land
                  RidebyF = True
               Else
                  'build the ride or structure
                  at = New clsAttraction
                  With at
                     .AttractionCost = landCost
                     .AttractionID = AttractionList.Count + 1
                     .AttractionOwner = CompID
                     .AttractionPrice = 0 'set so there is costing and pricing
                     .AttractionTheme = 0
                     ' Thrill rises 2% per quality level. For example, ThrillLevel 50 at qual 3
                     ' gives Int(50+3) = 53.
                     .AttractionThrill = Int(attmax + attmax * ((qual * 2) / 100))
                     .AttractionType = attF
                     .SetDescription(AName)
                     .AttractionCapacity = cap
                     .DailyUsesLeft = 0
                     .HasCharacters = False
                     .HasPerformers = False
                     .InProject = ProjectList.Count
                     .LandUsed = landA
                     .QualityLevel = qual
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
                     .RideID = rideNo
                     ' The ride name is read by using RideID as the RideList index.
                     If rideNo > 0 Then
                        .SetAttractionName(RideList.Item(rideNo).GetRideName)
                     Else
                        .SetAttractionName(.GetDescription)
                     End If
                     ' Stores the theme rating as 1 to 5.
                     .ThemeLevel = attR + 1
                     .TurnsLeft = atTurns
                     ' CountA keeps the longest build so that the park's completion can wait for
                     ' it.
                     If atTurns > CountA Then
                        CountA = atTurns
                     End If
                     .TurnStarted = GameFile.TurnNum
                     .TurnCompleted = 0
                     .ZoneID = 0
                     For x = 1 To 52
                        .SetAttractionCosts_COGS(0, x)
                        .SetAttractionCosts_Staff(0, x)
                        .SetAttractionRev_Guests(0, x)
                        .SetAttractionRev_Sales(0, x)
                     Next

                     ' The ID goes into the park's first empty slot; if all 1000 are taken, it is
                     ' not recorded there. The park's cost, free land and used land then change by
                     ' the attraction's cost and land.
                     For x = 1 To 1000
                        If ProjectList.Item(.InProject).GetAttractionID(x) = 0 Then
                           ProjectList.Item(.InProject).SetAttractionID(.AttractionID, x)
                           x = 1000
                        End If
                     Next
                     ProjectList.Item(.InProject).ProjectCost = ProjectList.Item(.InProject).ProjectCost + landCost
                     ProjectList.Item(.InProject).LandAvail = ProjectList.Item(.InProject).LandAvail - landA
                     ProjectList.Item(.InProject).LandUsed = ProjectList.Item(.InProject).LandUsed + landA
                  End With
                  ' AttractionID was set to Count+1 before this Add, so the ID matches the list
                  ' position.
                  AttractionList.Add(at) 'add the attraction to the list
                  runtime = runtime - landCost 'subtract the cost of the attraction from the money grabbed at the beginning of this call
                  yrs = yrs + landCost 'used to subtract the total costs from the company financials
                  CompanyList.Item(CompID).Money = CompanyList.Item(CompID).Money - landCost
                  CompanyList.Item(CompID).NewAttractionCost = CompanyList.Item(CompID).NewAttractionCost + landCost
               End If

               'shops
               If RidebyF = False Then
                  ' Shops and food lean toward the lower rating of each bracket at 95%, and never
                  ' reach 4 in the 7 to 8 bracket.
                  If CompanyList.Item(CompID).ThemePref >= 9 Then
                     z = Int(Rnd() * 100) + 1
                     If z <= 95 Then
                        attR = 3
                     Else
                        attR = 4
                     End If
                  ElseIf CompanyList.Item(CompID).ThemePref >= 7 Then
                     z = Int(Rnd() * 100) + 1
                     If z <= 95 Then
                        attR = 2
                     Else
                        attR = 3
                     End If
                  Else
                     attR = Int((CompanyList.Item(CompID).ThemePref + 1) / 2) - 1
                  End If
                  ' One roll picks the shop: 1 to 20 is a kiosk (type 4), 21 to 25 is a store
                  ' (type 5), and above 25 builds nothing this pass. PmCT here adds 50% per
                  ' quality step, not 10%.
                  r = Int(Rnd() * 100) + 1
                  qual = Int(Rnd() * CompanyList.Item(CompID).SkillSetting) + 1
                  PmCT = ((qual - 1) * 0.5 + 1) 'setup modifer to buidling cost/time based on skill
                  attmax = 0
                  AName = ""
                  repair = Int(Rnd() * 5) + 1

                  If r <= 20 Then
                     attF = 4
                     ' Kiosk land depends only on the theme tier. ThemeR1 3 gives 108 units, a
                     ' cost of 4500*PmCT and 4 turns, with capacity 500 per size step.
                     landA = Int(36 * ThemeR1)
                     landCost = (1500 * PmCT * ThemeR1)
                     atTurns = Int(1 * ThemeR1) + 1
                     cap = repair * 500
                  ElseIf r <= 25 Then 'stores
                     attF = 5
                     landA = 3000
                     ' Store land grows by 3000*(x-1) at each step, with an extra 10,000 at size
                     ' 5. Sizes 1 to 5 give 3000, 6000, 12000, 21000 and 43000.
                     For x = 1 To repair
                        landA = landA + (3000 * (x - 1))
                        If x = 5 Then
                           landA = landA + 10000
                        End If
                     Next
                     ' Cost is a per-unit rate times land. At qual 1 and ThemeR1 3 the rate is
                     ' Int(80+15) = 95, so a size-3 store costs 1,140,000.
                     landCost = Int(80 + (PmCT * 5 * ThemeR1)) * landA
                     atTurns = (repair * 4) + Int(ThemeR1 * 2)
                     cap = repair * 60
                  End If
                  ' Only a rolled shop is checked and built. If it does not fit, the loop ends and
                  ' the food step is skipped too.
                  If r <= 25 Then
                     If landA > ProjectList.Item(ProjectList.Count).LandAvail Or landCost > runtime Then 'add attraction if there is enough money and land
                        RidebyF = True
                     Else
                        at = New clsAttraction
                        With at
                           .AttractionCost = landCost
                           .AttractionID = AttractionList.Count + 1
                           .AttractionOwner = CompID
                           .AttractionPrice = 0 'set so there is costing and pricing
                           ' Shop theme is type 1 at 50%, types 2 and 3 at 15% each, and otherwise
                           ' a random 4 to 7. The name adds GetStoreType of that theme.
                           r = Int(Rnd() * 100) + 1
                           If r <= 50 Then
                              .AttractionTheme = 1
                           ElseIf r <= 65 Then
                              .AttractionTheme = 2
                           ElseIf r <= 80 Then
                              .AttractionTheme = 3
                           Else
                              .AttractionTheme = Int(Rnd() * 4) + 4
                           End If
                           .AttractionThrill = Int(attmax + attmax * ((qual * 2) / 100))
                           .AttractionType = attF
                           If .AttractionType = 4 Then
                              .SetDescription("Shopping Kiosk")
                              .AttractionCapacity = cap
                           Else
                              .SetDescription("Store")
                              .AttractionCapacity = cap
                           End If
                           .DailyUsesLeft = 0
                           .HasCharacters = False
                           .HasPerformers = False
                           .InProject = ProjectList.Count
                           .LandUsed = landA
                           .QualityLevel = qual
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
                           .SetAttractionName(.GetDescription & " - " & GetStoreType(.AttractionTheme))
                           .ThemeLevel = attR + 1
                           .TurnsLeft = atTurns
                           If atTurns > CountA Then
                              CountA = atTurns
                           End If
                           .TurnStarted = GameFile.TurnNum
                           .TurnCompleted = 0
                           .ZoneID = 0
                           For x = 1 To 52
                              .SetAttractionCosts_COGS(0, x)
                              .SetAttractionCosts_Staff(0, x)
                              .SetAttractionRev_Guests(0, x)
                              .SetAttractionRev_Sales(0, x)
                           Next

                           For x = 1 To 1000
                              If ProjectList.Item(.InProject).GetAttractionID(x) = 0 Then
                                 ProjectList.Item(.InProject).SetAttractionID(.AttractionID, x)
                                 x = 1000
                              End If
                           Next
                           ProjectList.Item(.InProject).ProjectCost = ProjectList.Item(.InProject).ProjectCost + landCost
                           ProjectList.Item(.InProject).LandAvail = ProjectList.Item(.InProject).LandAvail - landA
                           ProjectList.Item(.InProject).LandUsed = ProjectList.Item(.InProject).LandUsed + landA
                        End With
                        AttractionList.Add(at) 'add the attraction to the list
                        runtime = runtime - landCost 'subtract the cost of the attraction from the money grabbed at the beginning of this call
                        yrs = yrs + landCost 'used to subtract the total costs from the company financials
                        CompanyList.Item(CompID).Money = CompanyList.Item(CompID).Money - landCost
                        CompanyList.Item(CompID).NewAttractionCost = CompanyList.Item(CompID).NewAttractionCost + landCost
                     End If
                  End If
               End If

               'adding of food stands only, not based on guest volume
               If RidebyF = False Then
                  If CompanyList.Item(CompID).ThemePref >= 9 Then
                     z = Int(Rnd() * 100) + 1
                     If z <= 95 Then
                        attR = 3
                     Else
                        attR = 4
                     End If
                  ElseIf CompanyList.Item(CompID).ThemePref >= 7 Then
                     z = Int(Rnd() * 100) + 1
                     If z <= 95 Then
                        attR = 2
                     Else
                        attR = 3
                     End If
                  Else
                     attR = Int((CompanyList.Item(CompID).ThemePref + 1) / 2) - 1
                  End If
                  ' One roll picks the outlet: 1 to 22 is a snack stand (type 1), 23 to 38 quick
                  ' service (type 2), 39 to 40 full service (type 3), and above 40 builds nothing.
                  r = Int(Rnd() * 100) + 1
                  qual = Int(Rnd() * CompanyList.Item(CompID).SkillSetting) + 1
                  PmCT = ((qual - 1) * 0.5 + 1) 'setup modifer to buidling cost/time based on skill
                  attmax = 0
                  AName = ""
                  repair = Int(Rnd() * 5) + 1

                  If r <= 22 Then
                     attF = 1
                     landA = Int(repair * 36)
                     landCost = (2000 * PmCT * ThemeR1)
                     atTurns = Int(1 * ThemeR1) + 1
                     cap = repair * 500
                  ElseIf r <= 38 Then 'QSR
                     attF = 2
                     ' Restaurants take 2800 or 3200 land units per size step and are priced per
                     ' unit. A size-2 quick service at qual 1 and ThemeR1 3 uses 5600 units at
                     ' Int(125+15) = 140 each, so it costs 784,000 and takes 12+9 = 21 turns.
                     landA = repair * 100 * 28
                     landCost = Int(125 + (PmCT * 5 * ThemeR1)) * landA
                     atTurns = (repair * 6) + Int(ThemeR1 * 3)
                     cap = repair * 100 * 2
                  ElseIf r <= 40 Then 'FSR
                     attF = 3
                     landA = repair * 100 * 32
                     landCost = Int(135 + (PmCT * 5 * ThemeR1)) * landA
                     atTurns = (repair * 8) + Int(ThemeR1 * 3)
                     cap = repair * 100
                  End If
                  If r <= 40 Then
                     If landA > ProjectList.Item(ProjectList.Count).LandAvail Or landCost > runtime Then 'add attraction if there is enough money and land
                        RidebyF = True
                     Else
                        at = New clsAttraction
                        With at
                           .AttractionCost = landCost
                           .AttractionID = AttractionList.Count + 1
                           .AttractionOwner = CompID
                           .AttractionPrice = 0 'set so there is costing and pricing
                           ' Snack stands always take theme 1.
                           If attF = 1 Then
                              .AttractionTheme = 1
                           ElseIf attF = 2 Then
                              ' Quick service gets theme 1 for rolls up to 75, theme 5 for 76 to
                              ' 85, and theme 2 above that.
                              r = Int(Rnd() * 100) + 1
                              If r <= 75 Then
                                 .AttractionTheme = 1
                              ElseIf r <= 85 Then
                                 .AttractionTheme = 5
                              ElseIf r <= 85 Then
                                 .AttractionTheme = 21
                              Else
                                 .AttractionTheme = 2
                              End If
                           Else
                              ' Full service gets theme 1 for rolls up to 48, then six-point bands
                              ' for themes 2, 5, 10, 15, 21, 26 and 28, and a random 1 to 30 above
                              ' 90. The name adds GetFoodType of that theme.
                              r = Int(Rnd() * 100) + 1
                              If r <= 48 Then
                                 .AttractionTheme = 1
                              ElseIf r <= 54 Then
                                 .AttractionTheme = 2
                              ElseIf r <= 60 Then
                                 .AttractionTheme = 5
                              ElseIf r <= 66 Then
                                 .AttractionTheme = 10
                              ElseIf r <= 72 Then
                                 .AttractionTheme = 15
                              ElseIf r <= 78 Then
                                 .AttractionTheme = 21
                              ElseIf r <= 84 Then
                                 .AttractionTheme = 26
                              ElseIf r <= 90 Then
                                 .AttractionTheme = 28
                              Else
                                 .AttractionTheme = Int(Rnd() * 30) + 1
                              End If
                           End If
                           .AttractionThrill = Int(attmax + attmax * ((qual * 2) / 100))
                           .AttractionType = attF
                           If .AttractionType = 1 Then
                              .SetDescription("Snack Stand")
                              .AttractionCapacity = cap
                           ElseIf .AttractionType = 2 Then
                              .SetDescription("Quick Service Restaurant")
                              .AttractionCapacity = cap
                           ElseIf .AttractionType = 3 Then
                              .SetDescription("Full Service Restaurant")
                              .AttractionCapacity = cap
                           End If
                           .DailyUsesLeft = 0
                           .HasCharacters = False
                           .HasPerformers = False
                           .InProject = ProjectList.Count
                           .LandUsed = landA
                           .QualityLevel = qual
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
                           .SetAttractionName(.GetDescription & " - " & GetFoodType(.AttractionTheme))
                           .ThemeLevel = attR + 1
                           .TurnsLeft = atTurns
                           If atTurns > CountA Then
                              CountA = atTurns
                           End If
                           .TurnStarted = GameFile.TurnNum
                           .TurnCompleted = 0
                           .ZoneID = 0
                           For x = 1 To 52
                              .SetAttractionCosts_COGS(0, x)
                              .SetAttractionCosts_Staff(0, x)
                              .SetAttractionRev_Guests(0, x)
                              .SetAttractionRev_Sales(0, x)
                           Next

                           For x = 1 To 1000
                              If ProjectList.Item(.InProject).GetAttractionID(x) = 0 Then
                                 ProjectList.Item(.InProject).SetAttractionID(.AttractionID, x)
                                 x = 1000
                              End If
                           Next
                           ProjectList.Item(.InProject).ProjectCost = ProjectList.Item(.InProject).ProjectCost + landCost
                           ProjectList.Item(.InProject).LandAvail = ProjectList.Item(.InProject).LandAvail - landA
                           ProjectList.Item(.InProject).LandUsed = ProjectList.Item(.InProject).LandUsed + landA
                        End With
                        AttractionList.Add(at) 'add the attraction to the list
                        runtime = runtime - landCost 'subtract the cost of the attraction from the money grabbed at the beginning of this call
                        yrs = yrs + landCost 'used to subtract the total costs from the company financials
                        CompanyList.Item(CompID).Money = CompanyList.Item(CompID).Money - landCost
                        CompanyList.Item(CompID).NewAttractionCost = CompanyList.Item(CompID).NewAttractionCost + landCost
                     End If
                  End If
               End If
            End If
         Loop
         'end of ride add transactions

         'at this time the rest of the project data has been stored. Now set the time for this park
         If cl1 > CountA Then 'sets the minimum time equal to the lowest value of either the addional attractions or peard by the skill level
            ' cl1 still holds the skill minimum here, so the result is the larger of 36+skill*5
            ' and the longest attraction build. Skill 3 gives 51, and a 60-turn store raises it to
            ' 60.
            If CountA > (36 + CompanyList.Item(CompID).SkillSetting * 5) Then
               cl1 = CountA
            Else
               cl1 = 36 + (CompanyList.Item(CompID).SkillSetting * 5)
            End If
         Else
            cl1 = CountA
         End If
         ' The completion time goes onto the newest project, replacing its starting value.
         ProjectList.Item(ProjectList.Count).TurnsLeft = cl1

         TR = New clsTransaction
         TR.CompanyID = CompID
         TR.GameWeek = GameFile.GameWeek
         TR.GameYear = GameFile.GameYear
         ' yrs is the base cost plus every attraction bought in this call, so the message shows
         ' the total spent.
         TR.SetAction(CompanyList.Item(CompID).GetCompanyName & " began work on " & PName & ". The water park is expected to be completed in " & cl1 & " weeks at a cost of $" & Format(yrs, "0,000"))
         TransactionList.Add(TR)
      End If
   End Sub

End Module
