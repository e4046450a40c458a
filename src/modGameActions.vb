' Advances the simulation weekly and closes each game year. AgeWorld is the weekly pass: it may
' refresh the wage averages through RandomDisaster, moves R&D counters, counts down construction,
' rehab and refurbishment, decays quality and cleanliness, and charges each owned project's costs,
' then charges interest and handles bankruptcy. EndYear archives the year into working.pwf, awards
' points and clears the yearly figures and goal flags. It then either rolls to week 1 of the next
' year or sets TurnNum to -1, which ShowDate shows as GAME OVER. All share GameFile, CompanyList,
' ProjectList, AttractionList and TransactionList, and mail human players through their .pyr
' saves.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports DAO
Imports System.IO
Imports System.Reflection
Module modGameActions
    ''' <summary>
    ''' Builds the month from GameFile.GameWeek and writes the window title and the frmTopBar
    ''' labels, so call it after any change to the week, turn or loaded company. Week 53 matches no
    ''' band and leaves sMonth empty, which is why the week-53 branch below writes its own text
    ''' without a month.
    ''' </summary>
    Sub ShowDate()
        Dim sMonth As String
        sMonth = ""
        ' Month bands by week: 1-4 January, 5-8 February, 9-13 March, 14-17 April, 18-22 May,
        ' 23-26 June, 27-30 July, 31-35 August, 36-39 September, 40-44 October, 45-48 November and
        ' 49-52 December. For example week 9 is past the February limit of 8 and shows March.
        If GameFile.GameWeek <= 4 Then
            sMonth = "January"
        ElseIf GameFile.GameWeek <= 8 Then
            sMonth = "February"
        ElseIf GameFile.GameWeek <= 13 Then
            sMonth = "March"
        ElseIf GameFile.GameWeek <= 17 Then
            sMonth = "April"
        ElseIf GameFile.GameWeek <= 22 Then
            sMonth = "May"
        ElseIf GameFile.GameWeek <= 26 Then
            sMonth = "June"
        ElseIf GameFile.GameWeek <= 30 Then
            sMonth = "July"
        ElseIf GameFile.GameWeek <= 35 Then
            sMonth = "August"
        ElseIf GameFile.GameWeek <= 39 Then
            sMonth = "September"
        ElseIf GameFile.GameWeek <= 44 Then
            sMonth = "October"
        ElseIf GameFile.GameWeek <= 48 Then
            sMonth = "November"
        ElseIf GameFile.GameWeek <= 52 Then
            sMonth = "December"
        End If
        ' The title is first written with the month for every case; the week-53 branch below
        ' replaces it with the end-of-year title.
        frmBackground.Text = "Park Wars       " & GameFile.GetSaveName & " - " & sMonth & " - " & CStr(GameFile.GameYear) & " - Turn " & CStr(GameFile.TurnNum)
        ' TurnNum of -1 is the game-over marker that EndYear sets when the end condition is met.
        If GameFile.TurnNum <> -1 Then
            If GameFile.GameWeek = 53 Then
                frmTopBar.labTurn.Text = "END OF YEAR"
                ' At week 53 the title drops both the turn number and the month and shows END OF
                ' YEAR in their place.
                frmBackground.Text = "Park Wars       " & GameFile.GetSaveName & " -  END OF YEAR  - " & CStr(GameFile.GameYear)
            Else
                frmTopBar.labTurn.Text = sMonth & " - " & CStr(GameFile.GameYear) & " - Turn " & CStr(GameFile.TurnNum)
            End If
        Else
            ' Game over shows the month and year with GAME OVER in place of the turn number.
            frmTopBar.labTurn.Text = sMonth & " - " & CStr(GameFile.GameYear) & " - GAME OVER"
        End If
        Dim objCompany As clsCompany
        ' CompanyLoaded picks the company whose figures fill the top bar; 0 and negative values
        ' both clear the logo and the company, money and score labels.
        If CompanyLoaded > 0 Then
            objCompany = CompanyList.Item(CompanyLoaded)
            ' The logo is loaded only when the named file exists under graphics\logos; otherwise
            ' the picture is cleared so a previously shown company's logo does not stay on screen.
            If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & objCompany.GetCompanyLogo) Then
                ' Backslashes become forward slashes before the path goes to Bitmap.FromFile,
                ' while the existence check above uses the path as built.
                frmTopBar.imgSmallLogo.Image = Bitmap.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & objCompany.GetCompanyLogo).Replace("\", "/"))
            Else
                frmTopBar.imgSmallLogo.Image = Nothing
            End If
            frmTopBar.labCompany.Text = objCompany.GetCompanyName
            ' Money is shown with thousands separators and no decimals, so 1234567.8 shows as
            ' $1,234,568.
            frmTopBar.labMoney.Text = "$" & Format(objCompany.Money, "#,##0")
            frmTopBar.labScore.Text = CStr(objCompany.Points)
            objCompany = Nothing
        ElseIf CompanyLoaded = 0 Then
            frmTopBar.imgSmallLogo.Image = Nothing
            frmTopBar.labCompany.Text = ""
            frmTopBar.labMoney.Text = ""
            frmTopBar.labScore.Text = ""
        Else
            frmTopBar.imgSmallLogo.Image = Nothing
            frmTopBar.labCompany.Text = ""
            frmTopBar.labMoney.Text = ""
            frmTopBar.labScore.Text = ""
        End If
        ' Sets TickerCount back to 1 and fills only slot 1 of the four ticker lists, with fixed
        ' upper-case text in the second list and blanks in the others.
        TickerCount = 1
        TickerList1(TickerCount) = " "
        TickerList2(TickerCount) = UCase("For more info log onto www.game-studio.example")
        TickerList3(TickerCount) = " "
        TickerList4(TickerCount) = " "
        frmPowerBar.labMessage.Text = "Visit www.game-studio.example to discuss Park Wars"
    End Sub

    ''' <summary>
    ''' Call once per game week. The order of its passes matters: the wage averages may be refreshed
    ''' first, R&amp;D runs per company, projects and then attractions age, costs are charged
    ''' against the averages, and interest and bankruptcy run last so they see the week's full
    ''' spending. Values set in one pass are read by later passes of the same call; for example the
    ''' TurnsLeft that the attraction pass counts down is read again by the refurbishment step in
    ''' the cost pass.
    ''' </summary>
    Sub AgeWorld()
        'Sub: AgeWorld
        'Job: Runs through every aging activity every week
        'ISA: GameFile object has been instantiated already
        'Dependencies: GameFile, CompanyList, ProjectList, AttractionList
        Dim sMessage As String
        Dim objProject As clsProject
        Dim objAttraction As clsAttraction
        Dim objCompany As clsCompany
        Dim bLevelUp As Boolean
        Dim iStaffCount As Integer
        Dim dSpecialVar As Double
        Dim bSpent As Boolean
        Dim dAvgWageMaint As Double
        Dim lSpent As Int64
        Dim lServTotal As Int64
        Dim lOpsTotal As Int64
        Dim db As DAO.Database
        Dim rst As DAO.Recordset
        ' Created once here but replaced with a fresh instance before each transaction is added,
        ' so every TransactionList entry is a separate object.
        Dim objTransaction As New clsTransaction
        Dim dAvgWageServ As Double
        Dim iRNDAdjustLevel As Int16
        Dim dLandCost As Double
        Dim iRand As Int16
        'Very first thing that needs to be done is to figure out if there are random disasters this week
        iRand = Int(Rnd() * 100) + 1
        If iRand <= 2 Then
            ' RandomDisaster recomputes GameFile.ServAvg and GameFile.MaintAvg from current wages;
            ' because it runs before those averages are read further down, a refresh takes effect
            ' in this same week.
            Call RandomDisaster()
        End If

        Dim lServForce As Short
        Dim lInterest As Integer
        Dim iProjCounter As Short
        Dim iCompCounter As Short
        Dim iAttCounter As Short
        Dim iCounter As Short
        Dim iCounter2 As Int16
        Dim iGuestSpendFactor As Int16
        Dim lBaseOpsCosts As Int64
        Dim iCompID As Int16
        Dim iDay As Int16
        Dim iMaint As Int16

        'R&D progress for every company
        For iCompCounter = 1 To CompanyList.Count
            ' Each company holds a counter and a level for ride IDs 1 to 1000. A negative counter
            ' means research is running and climbs by one for each funded week; a positive counter
            ' is a countdown toward losing a level; 0 is idle, and neither branch below touches
            ' it.
            objCompany = CompanyList.Item(iCompCounter)
            For iCounter = 1 To 1000
                If objCompany.GetRnDWeeksLeft(iCounter) < 0 Then
                    bSpent = False
                    ' Weekly research cost is 15000 per current level, so a level 3 ride costs
                    ' 45000 a week.
                    lSpent = CLng(objCompany.GetRideRnDLevel(iCounter) * 15000)
                    If objCompany.Money >= lSpent Then
                        ' Cash pays the whole bill when it can, and the cost is also added to
                        ' RnDCost, the yearly total that EndYear saves in CompanyHistory.
                        objCompany.Money = objCompany.Money - lSpent
                        objCompany.RnDCost = objCompany.RnDCost + lSpent
                        bSpent = True
                    Else
                        ' When cash falls short, the credit line pays only the shortfall and cash
                        ' goes to 0; with 30000 cash and a 45000 bill, 15000 comes off LOCAvail.
                        ' If the line cannot cover the shortfall nothing is paid and the counter
                        ' does not move this week.
                        If objCompany.LOCAvail >= lSpent - objCompany.Money Then
                            objCompany.LOCAvail = objCompany.LOCAvail - (lSpent - objCompany.Money)
                            objCompany.Money = 0
                            objCompany.RnDCost = objCompany.RnDCost + lSpent
                            bSpent = True
                        End If
                    End If
                    bLevelUp = False
                    If bSpent Then
                        ' Progress is made only on a funded week, so a company short of money
                        ' stalls without losing research already done.
                        objCompany.SetRnDWeeksLeft(objCompany.GetRnDWeeksLeft(iCounter) + 1, iCounter)

                        ' A level-up happens when the counter reaches 0, or when it lands exactly
                        ' on one of the negative marks while the ride is at the level paired with
                        ' that mark; landing on a mark at another level does nothing. For example
                        ' a level 3 ride at -53 pays, moves to -52, matches the level 3 mark and
                        ' becomes level 4, and research carries on from -52.
                        If objCompany.GetRnDWeeksLeft(iCounter) = 0 Then
                            bLevelUp = True
                        ElseIf objCompany.GetRnDWeeksLeft(iCounter) = -91 And objCompany.GetRideRnDLevel(iCounter) = 1 Then
                            bLevelUp = True
                        ElseIf objCompany.GetRnDWeeksLeft(iCounter) = -78 And objCompany.GetRideRnDLevel(iCounter) = 2 Then
                            bLevelUp = True
                        ElseIf objCompany.GetRnDWeeksLeft(iCounter) = -52 And objCompany.GetRideRnDLevel(iCounter) = 3 Then
                            bLevelUp = True
                        ElseIf objCompany.GetRnDWeeksLeft(iCounter) = -39 And objCompany.GetRideRnDLevel(iCounter) = 2 Then
                            bLevelUp = True
                        ElseIf objCompany.GetRnDWeeksLeft(iCounter) = -26 And objCompany.GetRideRnDLevel(iCounter) = 3 Then
                            bLevelUp = True
                        ElseIf objCompany.GetRnDWeeksLeft(iCounter) = -13 And objCompany.GetRideRnDLevel(iCounter) = 2 Then
                            bLevelUp = True
                        End If
                        If bLevelUp Then
                            ' Level is capped at 5; a level-up at 5 still resets the counter and
                            ' sends mail but cannot raise the level.
                            If objCompany.GetRideRnDLevel(iCounter) < 5 Then
                                objCompany.SetRideRnDLevel(objCompany.GetRideRnDLevel(iCounter) + 1, iCounter)
                            End If
                            ' Finishing at 0 starts a 520-week countdown, which moves the ride
                            ' into the decay branch below.
                            If objCompany.GetRnDWeeksLeft(iCounter) = 0 Then
                                objCompany.SetRnDWeeksLeft(520, iCounter)
                            End If
                            ' The R&D goal pays one point once per year: Goal_RnD blocks a repeat
                            ' until EndYear clears it, and no goal point is given to a company
                            ' already at 950 points or more.
                            If objCompany.GetRideRnDLevel(iCounter) = 5 Then
                                If objCompany.Points < 950 And objCompany.Goal_RnD = False Then
                                    objCompany.Points = objCompany.Points + 1
                                    objCompany.Goal_RnD = True
                                    If objCompany.IsHuman = True Then
                                        ' Mail goes into the Emails table of the company's own
                                        ' .pyr save, opened and closed for each message; the sound
                                        ' plays only when that company is the one loaded on
                                        ' screen.
                                        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & objCompany.GetCompanyName & ".pyr", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                        rst = db.OpenRecordset("Emails")
                                        If EmailSoundPlay = True And CompanyLoaded = objCompany.CompanyID Then
                                            Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                                        End If
                                        rst.AddNew()
                                        rst.Fields("From").Value = "Game Master"
                                        rst.Fields("Subject").Value = "Bonus Point Awarded"
                                        rst.Fields("Message").Value = "Congratulations! You have reached the 5 star R&D goal. You have been awarded one point to your score!"
                                        rst.Fields("Turn").Value = GameFile.TurnNum
                                        rst.Fields("GameWeek").Value = GameFile.GameWeek
                                        rst.Fields("CompanyID").Value = objCompany.CompanyID
                                        rst.Fields("ActionNeeded").Value = 0
                                        rst.Fields("ActionTaken").Value = 0
                                        rst.Fields("Read").Value = 0
                                        rst.Fields("Player").Value = 0
                                        rst.Fields("Type").Value = "bonus"
                                        rst.Update(1, False)
                                        rst.Close()
                                        db.Close()
                                    End If

                                End If

                            End If
                            ' Each level-up of a human company sends this R&D mail, including the
                            ' one that also earned the goal bonus above, so a level-5 finish
                            ' produces two messages.
                            If objCompany.IsHuman = True Then
                                db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & objCompany.GetCompanyName & ".pyr", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                rst = db.OpenRecordset("Emails")
                                If EmailSoundPlay = True And CompanyLoaded = objCompany.CompanyID Then
                                    Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                                End If
                                rst.AddNew()
                                rst.Fields("From").Value = "Research & Development"
                                rst.Fields("Subject").Value = "New Level Reached"
                                ' The ride is named by looking up RideList with the same index as
                                ' the R&D slot, so slot numbers serve as ride IDs.
                                rst.Fields("Message").Value = "Just wanted to drop you a quick note to let you know that we have reached a new level in regards to " & RideList.Item(iCounter).GetRideName
                                rst.Fields("Turn").Value = GameFile.TurnNum
                                rst.Fields("GameWeek").Value = GameFile.GameWeek
                                rst.Fields("CompanyID").Value = objCompany.CompanyID
                                rst.Fields("ActionNeeded").Value = 0
                                rst.Fields("ActionTaken").Value = 0
                                rst.Fields("Read").Value = 0
                                rst.Fields("Player").Value = 0
                                rst.Fields("Type").Value = "rnd_up"
                                rst.Update(1, False)
                                rst.Close()
                                db.Close()
                            End If

                        End If
                    End If
                ElseIf objCompany.GetRnDWeeksLeft(iCounter) > 0 Then
                    ' Countdown branch: one week comes off each turn, at no cost.
                    objCompany.SetRnDWeeksLeft(objCompany.GetRnDWeeksLeft(iCounter) - 1, iCounter)
                    ' At 0 a ride above level 1 loses a level, the countdown restarts at 520 and
                    ' every attraction this company has on that ride drops one quality level
                    ' through UpdateAttLevel. A level 1 ride that reaches 0 stays at 0 and is then
                    ' idle.
                    If objCompany.GetRnDWeeksLeft(iCounter) = 0 And objCompany.GetRideRnDLevel(iCounter) > 1 Then
                        objCompany.SetRideRnDLevel(objCompany.GetRideRnDLevel(iCounter) - 1, iCounter)
                        objCompany.SetRnDWeeksLeft(520, iCounter)
                        Call UpdateAttLevel(objCompany.CompanyID, iCounter, -1)
                        If objCompany.IsHuman = True Then
                            db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & objCompany.GetCompanyName & ".pyr", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                            rst = db.OpenRecordset("Emails")
                            If EmailSoundPlay = True And CompanyLoaded = objCompany.CompanyID Then
                                Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                            End If
                            rst.AddNew()
                            rst.Fields("From").Value = "Research & Development"
                            rst.Fields("Subject").Value = "Level Decrease"
                            rst.Fields("Message").Value = "It has been quite a while since we have done development work on " & RideList.Item(iCounter).GetRideName & ". The technology is becoming outdated. I suggest we invest some money into R&D."
                            rst.Fields("Turn").Value = GameFile.TurnNum
                            rst.Fields("GameWeek").Value = GameFile.GameWeek
                            rst.Fields("CompanyID").Value = objCompany.CompanyID
                            rst.Fields("ActionNeeded").Value = 0
                            rst.Fields("ActionTaken").Value = 0
                            rst.Fields("Read").Value = 0
                            rst.Fields("Player").Value = 0
                            rst.Fields("Type").Value = "rnd_down"
                            rst.Update(1, False)
                            rst.Close()
                            db.Close()
                        End If
                    End If
                End If
            Next
            objCompany = Nothing
        Next

        'Start with projects first, equipment purchases and operating hours. Then attraction loops
        'next (for refurb). This will allow refurb data to be stored this week but computer next
        'Loop 1- do projects
        'Loop 2- do attractions
        'Loop 3- go back and do projects again
        dAvgWageMaint = GameFile.MaintAvg
        For iProjCounter = 1 To ProjectList.Count
            objProject = ProjectList.Item(iProjCounter)
            ' Three states are told apart: under construction (TurnCompleted 0 with turns left),
            ' under rehab after completion (TurnCompleted set with turns left) and operating
            ' (TurnCompleted set, no turns left). Projects without an owner above 0, including
            ' those released by bankruptcy with owner -1, are skipped.
            If objProject.TurnsLeft > 0 And objProject.TurnCompleted = 0 And objProject.ProjectOwner > 0 Then
                'Control code here
                objProject.TurnsLeft = objProject.TurnsLeft - 1
                ' On the last construction week a transaction is logged and TurnCompleted records
                ' the turn, which moves the project into the operating state from next week.
                If objProject.TurnsLeft = 0 Then
                    'Done building
                    sMessage = CompanyList.Item(objProject.ProjectOwner).GetCompanyName & " has completed work on " & objProject.GetProjectName
                    objTransaction = New clsTransaction
                    objTransaction.CompanyID = objProject.ProjectOwner
                    objTransaction.GameWeek = GameFile.GameWeek
                    objTransaction.GameYear = GameFile.GameYear
                    objTransaction.SetAction(sMessage)
                    TransactionList.Add(objTransaction)
                    objProject.TurnCompleted = GameFile.TurnNum
                End If
            ElseIf objProject.TurnCompleted > 0 And objProject.ProjectOwner > 0 Then
                ' Rehab adds 5 to LTQ each week and holds every attraction in the project at the
                ' LTQ cap for the project's quality level.
                If objProject.TurnsLeft > 0 Then
                    ' The countdown and the LTQ gain both happen on every rehab week, including
                    ' the last.
                    objProject.TurnsLeft = objProject.TurnsLeft - 1
                    'Rehab the park from the new owner's vision
                    objProject.LTQ = objProject.LTQ + 5

                    'Determine quality based on rating level
                    If objProject.QualityLevel = 5 Then
                        iRNDAdjustLevel = 700
                    ElseIf objProject.QualityLevel = 4 Then
                        iRNDAdjustLevel = 600
                    ElseIf objProject.QualityLevel = 3 Then
                        iRNDAdjustLevel = 400
                    ElseIf objProject.QualityLevel = 2 Then
                        iRNDAdjustLevel = 200
                    Else
                        iRNDAdjustLevel = 0
                    End If
                    ' Caps by quality level are 700 for 5, 600 for 4, 400 for 3, 200 for 2 and 0
                    ' otherwise. Attractions still building are cut to one below the cap if they
                    ' exceed it; finished attractions are set exactly to the cap, which can raise
                    ' as well as lower their LTQ. In a level 4 project a finished attraction at
                    ' 450 goes to 600.
                    For iCounter = 1 To 1000
                        If objProject.GetAttractionID(iCounter) > 0 Then
                            If AttractionList.Item(objProject.GetAttractionID(iCounter)).LTQ > iRNDAdjustLevel Then
                                If AttractionList.Item(objProject.GetAttractionID(iCounter)).TurnsLeft = 0 Then
                                    AttractionList.Item(objProject.GetAttractionID(iCounter)).LTQ = iRNDAdjustLevel
                                Else
                                    AttractionList.Item(objProject.GetAttractionID(iCounter)).LTQ = iRNDAdjustLevel - 1
                                End If
                            End If
                            If AttractionList.Item(objProject.GetAttractionID(iCounter)).TurnsLeft = 0 Then
                                AttractionList.Item(objProject.GetAttractionID(iCounter)).LTQ = iRNDAdjustLevel
                            End If
                        End If
                    Next

                    'Refurb upping equipment quality
                    CompanyList.Item(objProject.ProjectOwner).RefurbCost = CompanyList.Item(objProject.ProjectOwner).RefurbCost + (40 * objProject.MaintWage)
                    ' This week's maintenance figure is reduced by the same 40 hours at the
                    ' maintenance wage that were just added to the company's yearly refurbishment
                    ' total.
                    objProject.SetProjectCosts_Maint(objProject.GetProjectCosts_Maint(GameFile.GameWeek) - (40 * objProject.MaintWage), GameFile.GameWeek)

                    ' When rehab finishes a transaction is logged; TurnCompleted keeps its earlier
                    ' value.
                    If objProject.TurnsLeft = 0 Then
                        'Done building
                        sMessage = CompanyList.Item(objProject.ProjectOwner).GetCompanyName & " has completed rehab work on " & objProject.GetProjectName
                        objTransaction = New clsTransaction
                        objTransaction.CompanyID = objProject.ProjectOwner
                        objTransaction.GameWeek = GameFile.GameWeek
                        objTransaction.GameYear = GameFile.GameYear
                        objTransaction.SetAction(sMessage)
                        TransactionList.Add(objTransaction)
                    End If
                Else
                    'Overall Dirtiness (or Cleanliness)
                    objProject.CleanPoints = objProject.CleanPoints - 21
                    ' Cleanliness loses 21 each week here and is floored at 0; the cost pass later
                    ' adds points back from service wages and cleaning days and caps the result at
                    ' 100.
                    If objProject.CleanPoints < 0 Then
                        objProject.CleanPoints = 0
                    End If

                    'Staff to Guest Ratio
                    If objProject.ProjectType <> 3 Then
                        'Not a water park
                        If objProject.HoursOpen <= 12 Then
                            iDay = 0
                        ElseIf objProject.HoursOpen = 14 Then
                            iDay = 1
                        ElseIf objProject.HoursOpen = 16 Then
                            iDay = 2
                        End If
                    Else
                        ' Water parks use iDay 0, so their opening hours do not speed up decay.
                        iDay = 0
                    End If

                    ' Staff quality decays faster when combined STQ and LTQ are low, and longer
                    ' opening hours add to the drop through iDay (1 for 14 hours, 2 for 16). For
                    ' example STQ 250 plus LTQ 500 is 750, above 700, so a park open 16 hours
                    ' loses 4 + 2 = 6 STQ.
                    If (objProject.STQ + objProject.LTQ) > 900 Then
                        objProject.STQ = objProject.STQ - 3 - iDay
                    ElseIf (objProject.STQ + objProject.LTQ) > 700 Then
                        objProject.STQ = objProject.STQ - 4 - iDay
                    ElseIf (objProject.STQ + objProject.LTQ) > 500 Then
                        objProject.STQ = objProject.STQ - 5 - iDay
                    ElseIf (objProject.STQ + objProject.LTQ) > 300 Then
                        objProject.STQ = objProject.STQ - 6 - iDay
                    Else
                        objProject.STQ = objProject.STQ - 7 - iDay
                    End If

                    'Equipment deterioration at project level
                    If GameFile.TurnNum Mod 2 = 0 Then objProject.LTQ = objProject.LTQ - 1

                    ' LTQ drops by one only on even turns, about once every two weeks, and both
                    ' qualities are then floored at 0.
                    If objProject.STQ < 0 Then
                        objProject.STQ = 0
                    End If

                    If objProject.LTQ < 0 Then objProject.LTQ = 0
                End If
            End If
            objProject = Nothing
        Next


        'This is the 2nd loop for attraction work
        For iAttCounter = 1 To AttractionList.Count
            ' Attractions with turns left count down whether they are being built or refurbished;
            ' refurbishment's extra weeks come from the cost pass adding a turn back when
            ' maintenance hours run short.
            objAttraction = AttractionList.Item(iAttCounter)
            If objAttraction.TurnsLeft > 0 And objAttraction.AttractionOwner > 0 Then
                'Control code here
                objAttraction.TurnsLeft = objAttraction.TurnsLeft - 1
                If objAttraction.TurnsLeft = 0 Then
                    ' Only the first completion is announced and rewarded: once TurnCompleted is
                    ' set, later countdowns that reach 0, such as the end of a refurbishment, do
                    ' nothing here.
                    If objAttraction.TurnCompleted = 0 Then
                        'Done building
                        sMessage = CompanyList.Item(objAttraction.AttractionOwner).GetCompanyName & " has completed work on " & objAttraction.GetAttractionName


                        objTransaction = New clsTransaction
                        ' The transaction carries the owner plus the current week and year, which
                        ' EndYear copies into the Transactions archive.
                        objTransaction.CompanyID = objAttraction.AttractionOwner
                        objTransaction.GameWeek = GameFile.GameWeek
                        objTransaction.GameYear = GameFile.GameYear
                        objTransaction.SetAction(sMessage)
                        TransactionList.Add(objTransaction)
                        objAttraction.TurnCompleted = GameFile.TurnNum
                        ' Goal bonuses follow attraction type: 2 and 3 count toward the restaurant
                        ' goal, 5 toward the store goal and 6 or higher toward the attraction
                        ' goal, while types 1 and 4 earn none. Each goal pays one point once per
                        ' year under the same 950-point limit as the R&D goal.
                        If objAttraction.AttractionType = 2 Or objAttraction.AttractionType = 3 Then 'Added Jan. 27th 2011 for new goals
                            ' The owner is looked up in CompanyList by AttractionOwner, so owner
                            ' IDs double as list indexes.
                            If CompanyList.Item(objAttraction.AttractionOwner).Points < 950 And CompanyList.Item(objAttraction.AttractionOwner).Goal_NewRestaurant = False Then
                                CompanyList.Item(objAttraction.AttractionOwner).Points = CompanyList.Item(objAttraction.AttractionOwner).Points + 1
                                CompanyList.Item(objAttraction.AttractionOwner).Goal_NewRestaurant = True
                                If CompanyList.Item(objAttraction.AttractionOwner).IsHuman = True Then
                                    db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & CompanyList.Item(objAttraction.AttractionOwner).GetCompanyName & ".pyr", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                    rst = db.OpenRecordset("Emails")
                                    If EmailSoundPlay = True And CompanyLoaded = CompanyList.Item(objAttraction.AttractionOwner).CompanyID Then
                                        Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                                    End If
                                    rst.AddNew()
                                    rst.Fields("From").Value = "Game Master"
                                    rst.Fields("Subject").Value = "Bonus Point Awarded"
                                    rst.Fields("Message").Value = "Congratulations! You have reached the build new restaurant goal. You have been awarded one point to your score!"
                                    rst.Fields("Turn").Value = GameFile.TurnNum
                                    rst.Fields("GameWeek").Value = GameFile.GameWeek
                                    rst.Fields("CompanyID").Value = CompanyList.Item(objAttraction.AttractionOwner).CompanyID
                                    rst.Fields("ActionNeeded").Value = 0
                                    rst.Fields("ActionTaken").Value = 0
                                    rst.Fields("Read").Value = 0
                                    rst.Fields("Player").Value = 0
                                    rst.Fields("Type").Value = "bonus"
                                    rst.Update(1, False)
                                    rst.Close()
                                    db.Close()
                                End If
                            End If
                        ElseIf objAttraction.AttractionType = 5 Then 'Added Jan. 27th 2011 for new goals
                            If CompanyList.Item(objAttraction.AttractionOwner).Points < 950 And CompanyList.Item(objAttraction.AttractionOwner).Goal_NewStore = False Then
                                CompanyList.Item(objAttraction.AttractionOwner).Points = CompanyList.Item(objAttraction.AttractionOwner).Points + 1
                                CompanyList.Item(objAttraction.AttractionOwner).Goal_NewStore = True
                                If CompanyList.Item(objAttraction.AttractionOwner).IsHuman = True Then
                                    db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & CompanyList.Item(objAttraction.AttractionOwner).GetCompanyName & ".pyr", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                    rst = db.OpenRecordset("Emails")
                                    If EmailSoundPlay = True And CompanyLoaded = CompanyList.Item(objAttraction.AttractionOwner).CompanyID Then
                                        Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                                    End If
                                    rst.AddNew()
                                    rst.Fields("From").Value = "Game Master"
                                    rst.Fields("Subject").Value = "Bonus Point Awarded"
                                    rst.Fields("Message").Value = "Congratulations! You have reached the build new store goal. You have been awarded one point to your score!"
                                    rst.Fields("Turn").Value = GameFile.TurnNum
                                    rst.Fields("GameWeek").Value = GameFile.GameWeek
                                    rst.Fields("CompanyID").Value = CompanyList.Item(objAttraction.AttractionOwner).CompanyID
                                    rst.Fields("ActionNeeded").Value = 0
                                    rst.Fields("ActionTaken").Value = 0
                                    rst.Fields("Read").Value = 0
                                    rst.Fields("Player").Value = 0
                                    rst.Fields("Type").Value = "bonus"
                                    rst.Update(1, False)
                                    rst.Close()
                                    db.Close()
                                End If
                            End If
                        ElseIf objAttraction.AttractionType >= 6 Then
                            If CompanyList.Item(objAttraction.AttractionOwner).Points < 950 And CompanyList.Item(objAttraction.AttractionOwner).Goal_NewAttraction = False Then
                                CompanyList.Item(objAttraction.AttractionOwner).Points = CompanyList.Item(objAttraction.AttractionOwner).Points + 1
                                CompanyList.Item(objAttraction.AttractionOwner).Goal_NewAttraction = True
                                If CompanyList.Item(objAttraction.AttractionOwner).IsHuman = True Then
                                    db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & CompanyList.Item(objAttraction.AttractionOwner).GetCompanyName & ".pyr", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                                    rst = db.OpenRecordset("Emails")
                                    If EmailSoundPlay = True And CompanyLoaded = CompanyList.Item(objAttraction.AttractionOwner).CompanyID Then
                                        Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                                    End If
                                    rst.AddNew()
                                    rst.Fields("From").Value = "Game Master"
                                    rst.Fields("Subject").Value = "Bonus Point Awarded"
                                    rst.Fields("Message").Value = "Congratulations! You have reached the build new attraction goal. You have been awarded one point to your score!"
                                    rst.Fields("Turn").Value = GameFile.TurnNum
                                    rst.Fields("GameWeek").Value = GameFile.GameWeek
                                    rst.Fields("CompanyID").Value = CompanyList.Item(objAttraction.AttractionOwner).CompanyID
                                    rst.Fields("ActionNeeded").Value = 0
                                    rst.Fields("ActionTaken").Value = 0
                                    rst.Fields("Read").Value = 0
                                    rst.Fields("Player").Value = 0
                                    rst.Fields("Type").Value = "bonus"
                                    rst.Update(1, False)
                                    rst.Close()
                                    db.Close()
                                End If
                            End If
                        End If
                    End If
                End If
            ElseIf objAttraction.AttractionOwner > 0 And ProjectList.Item(objAttraction.InProject).TurnCompleted > 0 And ProjectList.Item(objAttraction.InProject).TurnsLeft = 0 Then
                'then second control code needed here for the rehab/refurb process
                'First drop general STQ
                If ProjectList.Item(objAttraction.InProject).ProjectType <> 3 Then
                    'Not a water park
                    If ProjectList.Item(objAttraction.InProject).HoursOpen <= 12 Then
                        iDay = 0
                    ElseIf ProjectList.Item(objAttraction.InProject).HoursOpen = 14 Then
                        iDay = 1
                    ElseIf ProjectList.Item(objAttraction.InProject).HoursOpen = 16 Then
                        iDay = 2
                    End If
                Else
                    iDay = 0
                End If

                ' Owned attractions in an operating project, completed and not under rehab, decay
                ' here with the same bands and opening-hour add-on as projects; attractions with
                ' turns left skip this decay.
                If (objAttraction.STQ + objAttraction.LTQ) > 900 Then
                    objAttraction.STQ = objAttraction.STQ - 3 - iDay
                ElseIf (objAttraction.STQ + objAttraction.LTQ) > 700 Then
                    objAttraction.STQ = objAttraction.STQ - 4 - iDay
                ElseIf (objAttraction.STQ + objAttraction.LTQ) > 500 Then
                    objAttraction.STQ = objAttraction.STQ - 5 - iDay
                ElseIf (objAttraction.STQ + objAttraction.LTQ) > 300 Then
                    objAttraction.STQ = objAttraction.STQ - 6 - iDay
                Else
                    objAttraction.STQ = objAttraction.STQ - 7 - iDay
                End If

                'Equipment deterioration at attraction level
                If GameFile.TurnNum Mod 2 = 0 Then objAttraction.LTQ = objAttraction.LTQ - 1

                ' A further 3 comes off LTQ while it sits above the cap for the attraction's
                ' quality level (600, 400, 200 or 0 for levels 4 to 1); level 5 has no extra drop.
                ' A level 2 attraction at 250 LTQ thus loses 3 more, or 4 in all on an even turn.
                If objAttraction.QualityLevel = 4 And objAttraction.LTQ > 600 Then
                    objAttraction.LTQ = objAttraction.LTQ - 3
                ElseIf objAttraction.QualityLevel = 3 And objAttraction.LTQ > 400 Then
                    objAttraction.LTQ = objAttraction.LTQ - 3
                ElseIf objAttraction.QualityLevel = 2 And objAttraction.LTQ > 200 Then
                    objAttraction.LTQ = objAttraction.LTQ - 3
                ElseIf objAttraction.QualityLevel = 1 And objAttraction.LTQ > 0 Then
                    objAttraction.LTQ = objAttraction.LTQ - 3
                End If

                ' Both qualities are floored at 0 after the decay.
                If objAttraction.STQ < 0 Then
                    objAttraction.STQ = 0
                End If

                If objAttraction.LTQ < 0 Then objAttraction.LTQ = 0
            End If
            objAttraction = Nothing
        Next


        'Figure salary averages for companies
        dAvgWageServ = GameFile.ServAvg

        ' Cost pass: runs for every completed, owned project, including those under rehab, and
        ' totals the week's spending in lServTotal, which is taken from the owner's cash at the
        ' end. Both wage averages from GameFile are compared with this project's wages as ratios.
        For iProjCounter = 1 To ProjectList.Count
            objProject = ProjectList.Item(iProjCounter)
            ' Projects still under construction or without an owner go to the Else branch at the
            ' bottom, which only records figures.
            If (objProject.TurnCompleted > 0) And (objProject.ProjectOwner > 0) Then


                ''Start calculations for Service Quality
                If (objProject.ServiceWage / dAvgWageServ) < 0.9 Then
                    'Drop mod
                    objProject.CleanPoints = objProject.CleanPoints + Int(objProject.CleanDays * 2.75)
                ElseIf (objProject.ServiceWage / dAvgWageServ) < 1 Then
                    objProject.CleanPoints = objProject.CleanPoints + Int(objProject.CleanDays * 3.25)
                ElseIf (objProject.ServiceWage / dAvgWageServ) < 1.1 Then
                    objProject.CleanPoints = objProject.CleanPoints + Int(objProject.CleanDays * 4)
                ElseIf (objProject.ServiceWage / dAvgWageServ) < 1.25 Then
                    objProject.CleanPoints = objProject.CleanPoints + Int(objProject.CleanDays * 5)
                ElseIf (objProject.ServiceWage / dAvgWageServ) >= 1.25 Then
                    objProject.CleanPoints = objProject.CleanPoints + Int(objProject.CleanDays * 6.25)
                End If
                ' Cleaning added CleanDays times a factor set by the service wage against the
                ' average: below 0.9 gives 2.75, below 1.0 gives 3.25, below 1.1 gives 4, below
                ' 1.25 gives 5 and 1.25 or more gives 6.25, each truncated with Int. A wage of 11
                ' against an average of 10 is ratio 1.1, the factor 5 band, so 7 cleaning days add
                ' 35. The total is now held between 0 and 100.
                If objProject.CleanPoints > 100 Then
                    objProject.CleanPoints = 100
                ElseIf objProject.CleanPoints < 0 Then
                    objProject.CleanPoints = 0
                End If

                ' The three totals restart at 0 for each project so no previous project's spending
                ' carries over.
                lServTotal = 0
                lSpent = 0
                lOpsTotal = 0

                If objProject.AutoManage = True Then
                    'If park is on auto-pilot, you have to have someone hired for events
                    lOpsTotal = 2000
                End If

                'Figure out % of park developed to determine # of staff needed
                If objProject.ServiceStaff = 5 Then
                    ' Service headcount is land in use divided by an area per worker that shrinks
                    ' as the staffing level rises, truncated: 94000 in use at level 5 gives
                    ' Int(94000 / 4700) = 20 workers, while level 1 divides by 15500 and gives 6.
                    lServForce = Int(objProject.LandUsed / 4700)
                ElseIf objProject.ServiceStaff = 4 Then
                    lServForce = Int(objProject.LandUsed / 5900)
                ElseIf objProject.ServiceStaff = 3 Then
                    lServForce = Int(objProject.LandUsed / 7800)
                ElseIf objProject.ServiceStaff = 2 Then
                    lServForce = Int(objProject.LandUsed / 11700)
                Else
                    lServForce = Int(objProject.LandUsed / 15500)
                End If

                'Now do oversupply and undersupply,
                If objProject.ServiceStaff < objProject.QualityLevel Then
                    'Major drop in staff quality
                    objProject.STQ = objProject.STQ - (10 * (objProject.QualityLevel - objProject.ServiceStaff))
                    ' Staffing below the quality level cuts STQ by 10 per level of shortfall, so
                    ' level 2 staff in a level 5 park lose 30.
                    If objProject.STQ < 0 Then objProject.STQ = 0

                ElseIf objProject.ServiceStaff = objProject.QualityLevel Then
                    'Slight increase
                    If objProject.STQ + 7 > 300 Then
                        ' At matching levels STQ gains 5, and any STQ above 293 is set straight to
                        ' 300; overstaffing gains 10 with the same 300 ceiling.
                        objProject.STQ = 300
                    Else
                        objProject.STQ = objProject.STQ + 5
                    End If
                Else
                    'Rapid increase
                    If objProject.STQ + 10 > 300 Then
                        objProject.STQ = 300
                    Else
                        objProject.STQ = objProject.STQ + 10
                    End If
                End If


                'Start project level costs here
                If objProject.ProjectType <= 2 Then
                    'Regular park, regular calculations


                    'Spent on park (general staff)
                    lSpent = Int((lServForce * objProject.ServiceWage * objProject.HoursOpen * 7) * 1.5)
                    ' General staff cost is workers times service wage times opening hours times 7
                    ' days, with a 1.5 multiplier: 20 workers at 10 for 12 hours give 20 * 10 * 12
                    ' * 7 * 1.5 = 25200.
                    objProject.SetProjectCosts_GenStaff(lSpent, GameFile.GameWeek)
                    lServTotal = lServTotal + lSpent

                    'Spent on park (service staff)
                    lSpent = Int((lServForce * objProject.ServiceWage * 8 * objProject.CleanDays) * 1.5)

                    ' Service staff cost uses 8-hour shifts on each cleaning day with the same
                    ' multiplier: 20 * 10 * 8 * 7 * 1.5 = 16800 for 7 cleaning days.
                    objProject.SetProjectCosts_Service(lSpent, GameFile.GameWeek)
                    lServTotal = lServTotal + lSpent


                    'Set Selected Operating hours in project cost hours
                    objProject.SetProjectCosts_OpHours(objProject.HoursOpen, GameFile.GameWeek)

                    'Now calculate guest spend at gate (given that spending locks are off)
                    iGuestSpendFactor = 5 * objProject.QualityLevel
                    ' Operating cost has three parts: 2 per open hour for each 10000 units of
                    ' unused land, 5 times the quality level per open hour for each 10000 units in
                    ' use, and last week's guest revenue figure, each over 7 days. With 12 hours,
                    ' 50000 unused, 100000 used and quality 3 the first two parts are 840 and
                    ' 12600.
                    lOpsTotal = Int(2 * objProject.HoursOpen * ((objProject.LandOwned - objProject.LandUsed) / 10000) * 7)
                    lOpsTotal = lOpsTotal + Int((iGuestSpendFactor * objProject.HoursOpen) * (objProject.LandUsed / 10000) * 7)
                    ' Reads the previous week's guest figure, so at week 1 the lookup uses index
                    ' 0.
                    lOpsTotal = lOpsTotal + Int(objProject.GetProjectRev_Guests(GameFile.GameWeek - 1) * 1)

                    'Maintenance staff
                    lSpent = Int(((objProject.MaintStaff * objProject.MaintWage * 8 * 7) + ((objProject.LandUsed / 150) * objProject.MaintWage)) * 1.5)
                    ' Maintenance cost is staff hours (8 a day, 7 days) at the maintenance wage
                    ' plus one wage unit per 150 units of land in use, all times 1.5.
                    objProject.SetProjectCosts_Maint(lSpent, GameFile.GameWeek)
                    lServTotal = lServTotal + lSpent

                    'Set weekly operating capacity
                    objProject.SetProjectCapacity(objProject.Capacity * 7, GameFile.GameWeek)

                ElseIf objProject.ProjectType = 3 Then
                    'Special Calculations because a water park

                    'Spent on park (general staff)
                    lSpent = Int((lServForce * objProject.ServiceWage * 18 * 7) * 1.5)
                    ' Water parks use a fixed 18 hours a day instead of HoursOpen for staffing and
                    ' gate spend, and record 24 as their operating hours.
                    objProject.SetProjectCosts_GenStaff(lSpent, GameFile.GameWeek)
                    lServTotal = lServTotal + lSpent

                    'Spent on park (service staff)
                    lSpent = Int((lServForce * objProject.ServiceWage * 8 * objProject.CleanDays) * 1.5)
                    objProject.SetProjectCosts_Service(lSpent, GameFile.GameWeek)
                    lServTotal = lServTotal + lSpent

                    'Set Selected Operating hours in project cost hours
                    objProject.SetProjectCosts_OpHours(24, GameFile.GameWeek)

                    'Now calculate guest spend at gate (given that spending locks are off)
                    iGuestSpendFactor = 5 + objProject.QualityLevel
                    ' Gate spend treats 30% of owned land as unused and 70% as in use regardless
                    ' of LandUsed, the spend factor is 5 plus the quality level rather than 5
                    ' times it, and no previous-week guest figure is added.
                    lOpsTotal = Int(18 * 2 * ((objProject.LandOwned * 0.3) / 10000) * 7)
                    lOpsTotal = lOpsTotal + Int((iGuestSpendFactor * 18) * ((objProject.LandOwned * 0.7) / 10000) * 7)

                    'Maintenance staff
                    lSpent = Int(((objProject.MaintStaff * objProject.MaintWage * 8 * 7) + (objProject.NumRooms * objProject.MaintWage)) * 1.5)
                    ' Maintenance adds one wage unit per room instead of per area of land, and the
                    ' weekly capacity below is stored without the 7-day multiplier.
                    objProject.SetProjectCosts_Maint(lSpent, GameFile.GameWeek)
                    lServTotal = lServTotal + lSpent

                    'Set weekly operating capacity
                    objProject.SetProjectCapacity(objProject.Capacity, GameFile.GameWeek)

                Else
                    'Special Calculations because a sports club
                    lServForce = Int(lServForce * 0.25)

                    'Spent on park (general staff)
                    lSpent = Int(((lServForce * objProject.ServiceWage * objProject.HoursOpen * 7) * 1.5))
                    ' Any other project type is handled as a sports club using a quarter of the
                    ' computed service force, truncated, so 20 workers become 5.
                    objProject.SetProjectCosts_GenStaff(lSpent, GameFile.GameWeek)
                    lServTotal = lServTotal + lSpent

                    'Spent on park (service staff)
                    lSpent = Int((lServForce * objProject.ServiceWage * 8 * objProject.CleanDays) * 1.5)
                    objProject.SetProjectCosts_Service(lSpent, GameFile.GameWeek)
                    lServTotal = lServTotal + lSpent

                    'Set Selected Operating hours in project cost hours
                    objProject.SetProjectCosts_OpHours(objProject.HoursOpen, GameFile.GameWeek)

                    'Now calculate guest spend at gate (given that spending locks are off)
                    iGuestSpendFactor = 5 + objProject.QualityLevel
                    ' Gate spend counts 1 per open hour on unused land, uses 5 plus the quality
                    ' level on used land, and adds a quarter of last week's guest figure.
                    lOpsTotal = Int(1 * objProject.HoursOpen * ((objProject.LandOwned - objProject.LandUsed) / 10000) * 7)
                    lOpsTotal = lOpsTotal + Int((iGuestSpendFactor * objProject.HoursOpen) * (objProject.LandUsed / 10000) * 7)

                    lOpsTotal = lOpsTotal + Int(objProject.GetProjectRev_Guests(GameFile.GameWeek - 1) * 0.25)

                    'Maintenance staff
                    lSpent = Int(((objProject.MaintStaff * objProject.MaintWage * 8 * 7) + ((objProject.LandUsed / 1000) * objProject.MaintWage)) * 1.5)
                    ' Land-based maintenance here is one wage unit per 1000 units in use.
                    objProject.SetProjectCosts_Maint(lSpent, GameFile.GameWeek)
                    lServTotal = lServTotal + lSpent

                    'Set weekly operating capacity
                    objProject.SetProjectCapacity(objProject.Capacity * 7, GameFile.GameWeek)

                End If

                'Add in event specials here (parade, lasershow, etc.)
                If objProject.Parade = True Then
                    ' Each event adds its rate times the quality level for 7 days, and several
                    ' events stack; fireworks at quality 3 add 5000 * 3 * 7 = 105000.
                    lOpsTotal = lOpsTotal + (1000 * objProject.QualityLevel * 7)
                End If
                If objProject.Fireworks = True Then
                    lOpsTotal = lOpsTotal + (5000 * objProject.QualityLevel * 7)
                End If
                If objProject.LaserShow = True Then
                    lOpsTotal = lOpsTotal + (8000 * objProject.QualityLevel * 7)
                End If
                If objProject.WaterPageant = True Then
                    lOpsTotal = lOpsTotal + (15000 * objProject.QualityLevel * 7)
                End If

                'Spent on advertising
                objProject.SetProjectCosts_Advertising(objProject.AdvWeek, GameFile.GameWeek)
                ' Advertising is the weekly AdvWeek amount, recorded and added to the total
                ' unchanged.
                lServTotal = lServTotal + objProject.AdvWeek

                'Spent on park operating costs
                objProject.SetProjectCosts_Ops(lOpsTotal, GameFile.GameWeek)
                ' Ops is recorded now and raised further below by each finished attraction's
                ' running cost.
                lServTotal = lServTotal + lOpsTotal


                'Refurb begins here
                iStaffCount = objProject.MaintStaff * 8 * 7
                ' Maintenance labour pool is MaintStaff times 56 hours. Refurbishment and repairs
                ' below draw from it in the project's attraction order, so early attractions can
                ' use it up before later ones get any.
                dSpecialVar = objProject.MaintWage

                ' iMaint is the hours per STQ point of repair, cheaper for better-paid staff:
                ' below 0.9 of the average wage costs 5 hours a point, below 1.0 costs 4, below
                ' 1.1 costs 3, below 1.2 costs 2 and 1.2 or more costs 1.
                If dSpecialVar / dAvgWageMaint < 0.9 Then
                    iMaint = 5
                ElseIf dSpecialVar / dAvgWageMaint < 1 Then
                    iMaint = 4
                ElseIf dSpecialVar / dAvgWageMaint < 1.1 Then
                    iMaint = 3
                ElseIf dSpecialVar / dAvgWageMaint < 1.2 Then
                    iMaint = 2
                ElseIf dSpecialVar / dAvgWageMaint >= 1.2 Then
                    iMaint = 1
                End If

                ' From here iDay holds opening hours, dLandCost the maintenance wage and
                ' dSpecialVar the service wage for the attraction loop.
                iCompID = objProject.ProjectOwner
                iDay = objProject.HoursOpen
                dLandCost = objProject.MaintWage
                dSpecialVar = objProject.ServiceWage

                ' Walks the project's attraction slots; slots holding 0 are skipped. lBaseOpsCosts
                ' is cleared per slot so only this attraction's cost is added.
                For iCounter = 1 To 1000
                    lBaseOpsCosts = 0
                    If objProject.GetAttractionID(iCounter) > 0 Then
                        ' The attraction object is fetched once per slot and released after its
                        ' costs are worked out.
                        objAttraction = AttractionList.Item(objProject.GetAttractionID(iCounter))
                        If objAttraction.Refurb = True Then
                            ' A refurbishment week needs more than 80 hours left in the pool; it
                            ' uses 80 and adds 8 LTQ and 4 STQ.
                            If iStaffCount > 80 Then
                                iStaffCount = iStaffCount - 80
                                objAttraction.LTQ = objAttraction.LTQ + 8
                                objAttraction.STQ = objAttraction.STQ + 4

                                ' Refurbishment ends when the attraction's countdown, reduced in
                                ' the attraction pass, is at 0; the transaction is logged and
                                ' Refurb is cleared.
                                If objAttraction.TurnsLeft = 0 Then
                                    'Done building
                                    sMessage = CompanyList.Item(iCompID).GetCompanyName & " has completed the refurbishment work on " & objAttraction.GetAttractionName
                                    objTransaction = New clsTransaction
                                    objTransaction.CompanyID = iCompID
                                    objTransaction.GameWeek = GameFile.GameWeek
                                    objTransaction.GameYear = GameFile.GameYear
                                    objTransaction.SetAction(sMessage)
                                    TransactionList.Add(objTransaction)
                                    objAttraction.Refurb = False
                                End If

                                'Set LTQ up to park level
                                If objAttraction.QualityLevel < CompanyList.Item(iCompID).GetRideRnDLevel(objAttraction.RideID) Then objAttraction.QualityLevel = CompanyList.Item(iCompID).GetRideRnDLevel(objAttraction.RideID)

                                'Start LTQ caps
                                If objAttraction.QualityLevel = 5 Then
                                    iRNDAdjustLevel = 700
                                ElseIf objAttraction.QualityLevel = 4 Then
                                    iRNDAdjustLevel = 600
                                ElseIf objAttraction.QualityLevel = 3 Then
                                    iRNDAdjustLevel = 400
                                ElseIf objAttraction.QualityLevel = 2 Then
                                    iRNDAdjustLevel = 200
                                Else
                                    iRNDAdjustLevel = 0
                                End If
                                ' Refurbishing raises quality to the company's current R&D level
                                ' for the ride, never lowers it, then caps LTQ by that level as in
                                ' rehab: running work stops one below the cap and finished work
                                ' lands on it. A level 4 attraction at 605 LTQ with turns left
                                ' goes to 599.
                                If objAttraction.LTQ > iRNDAdjustLevel Then
                                    If objAttraction.TurnsLeft = 0 Then
                                        objAttraction.LTQ = iRNDAdjustLevel
                                    Else
                                        objAttraction.LTQ = iRNDAdjustLevel - 1
                                    End If
                                End If

                                ' STQ is capped at 300, or 299 while work continues, and a
                                ' finished refurbishment sets STQ to 300 whatever it was.
                                If objAttraction.STQ > 300 Then
                                    If objAttraction.TurnsLeft = 0 Then
                                        objAttraction.STQ = 300
                                    Else
                                        objAttraction.STQ = 299
                                    End If
                                ElseIf objAttraction.TurnsLeft = 0 Then
                                    objAttraction.STQ = 300
                                End If

                                'Add to total maint costs
                                CompanyList.Item(iCompID).RefurbCost = CompanyList.Item(iCompID).RefurbCost + (80 * dLandCost)

                                ' The 80 hours at the maintenance wage just added to the company's
                                ' refurbishment total are taken off this project's maintenance
                                ' figure for the week.
                                ProjectList.Item(iProjCounter).SetProjectCosts_Maint(ProjectList.Item(iProjCounter).GetProjectCosts_Maint(GameFile.GameWeek) - (80 * dLandCost), GameFile.GameWeek)
                            Else
                                ' Without enough hours the countdown gets back the week the
                                ' attraction pass took, so the refurbishment is delayed rather
                                ' than advanced.
                                objAttraction.TurnsLeft = objAttraction.TurnsLeft + 1
                            End If
                        Else
                            'Not refurbing, so just repairing
                            If objAttraction.Repair = True Then
                                ' Repair buys one STQ point per iMaint hours until STQ reaches 300
                                ' or the pool runs short. With STQ 280, iMaint 3 and 30 hours
                                ' left, 10 points are bought and STQ ends at 290; an attraction at
                                ' 300 or above gets none.
                                iCounter2 = 300 - objAttraction.STQ
                                ' The upper bound is read once when the loop starts, so reusing
                                ' iCounter2 as the counter still runs 300 - STQ times.
                                For iCounter2 = 1 To iCounter2
                                    If iStaffCount >= iMaint Then
                                        objAttraction.STQ = objAttraction.STQ + 1
                                        iStaffCount = iStaffCount - iMaint
                                    End If
                                Next
                            End If

                            ' Running cost applies only to attractions with no turns left. It is a
                            ' daily figure of worker slots from capacity times service wage times
                            ' opening hours: type 1 or 4 uses one slot per 500 capacity, type 2
                            ' one per 100 plus 2, type 5 one per 100 and types 6 to 9 one per 125.
                            ' The staff cost stored on the attraction is that daily figure times
                            ' 7.
                            If objAttraction.TurnsLeft = 0 Then
                                If objAttraction.AttractionType = 1 Or objAttraction.AttractionType = 4 Then
                                    ' Assigning the Double result to the Int64 rounds it to a
                                    ' whole number. Capacity 1000, wage 10 and 12 hours give 2 *
                                    ' 10 * 12 = 240 a day and 1680 stored for the week.
                                    lBaseOpsCosts = (objAttraction.AttractionCapacity / 500) * dSpecialVar * iDay
                                    objAttraction.SetAttractionCosts_Staff(lBaseOpsCosts * 7, GameFile.GameWeek)
                                ElseIf objAttraction.AttractionType = 2 Then
                                    lBaseOpsCosts = ((objAttraction.AttractionCapacity / 100) + 2) * dSpecialVar * iDay
                                    objAttraction.SetAttractionCosts_Staff(lBaseOpsCosts * 7, GameFile.GameWeek)
                                ElseIf objAttraction.AttractionType = 3 Then
                                    'Employment factor plays a role here, characters add 6 employees, performing adds 6
                                    If objAttraction.HasCharacters = True Or objAttraction.HasPerformers = True Then
                                        lBaseOpsCosts = ((objAttraction.AttractionCapacity / 200) + 10) * dSpecialVar * iDay
                                    Else
                                        lBaseOpsCosts = ((objAttraction.AttractionCapacity / 200) + 4) * dSpecialVar * iDay
                                    End If
                                    'Other employees play a general role
                                    objAttraction.SetAttractionCosts_Staff(lBaseOpsCosts * 7, GameFile.GameWeek)
                                ElseIf objAttraction.AttractionType = 5 Then
                                    lBaseOpsCosts = (objAttraction.AttractionCapacity / 100) * dSpecialVar * iDay
                                    objAttraction.SetAttractionCosts_Staff(lBaseOpsCosts * 7, GameFile.GameWeek)
                                ElseIf objAttraction.AttractionType <= 9 Then
                                    lBaseOpsCosts = (objAttraction.AttractionCapacity / 125) * dSpecialVar * iDay
                                    objAttraction.SetAttractionCosts_Staff(lBaseOpsCosts * 7, GameFile.GameWeek)
                                Else
                                    'Do summative here, carnival and special rides do both functions
                                    lBaseOpsCosts = ((objAttraction.AttractionCapacity * 0.005) + 1) * dSpecialVar * iDay
                                    ' Types above 9 pay half a worker per 100 capacity plus one,
                                    ' then add an equipment cost that grows with thrill, quality
                                    ' level, hours and land used; only the staff part is stored on
                                    ' the attraction, but both reach the project.
                                    objAttraction.SetAttractionCosts_Staff(lBaseOpsCosts * 7, GameFile.GameWeek)
                                    ' For thrill 40, quality 3, 12 hours and 20000 land the
                                    ' equipment part is (2 + 1) * 3 * 12 * 20000 * 0.0001 = 216 a
                                    ' day.
                                    lBaseOpsCosts = lBaseOpsCosts + (((objAttraction.AttractionThrill / 20) + 1) * objAttraction.QualityLevel * iDay * objAttraction.LandUsed * 0.0001)
                                End If

                                ' Turns the daily figure into the week's cost for the project.
                                lBaseOpsCosts = Int(lBaseOpsCosts * 7)
                            End If

                        End If
                        objAttraction = Nothing
                        ' A slot with no cost, such as a refurbishing or still-building
                        ' attraction, adds nothing; otherwise the cost is added on top of the Ops
                        ' figure set earlier this week, so the week's Ops combines the park's own
                        ' operating cost and every finished attraction's cost.
                        If lBaseOpsCosts > 0 Then
                            objProject.SetProjectCosts_Ops(objProject.GetProjectCosts_Ops(GameFile.GameWeek) + lBaseOpsCosts, GameFile.GameWeek)
                            lServTotal = lServTotal + lBaseOpsCosts
                        End If
                    End If
                Next

                ' The week's total is taken from the owner's cash even if that makes it negative;
                ' the interest pass below covers the deficit from credit or ends the company.
                CompanyList.Item(objProject.ProjectOwner).Money = CompanyList.Item(objProject.ProjectOwner).Money - lServTotal
            Else
                'Data for loan and interest purposes
                objProject.SetProjectCosts_Advertising(objProject.AdvWeek, GameFile.GameWeek)
                ' Projects not completed or not owned still record advertising, and the other
                ' weekly figures are set to 0.
                objProject.SetProjectCosts_GenStaff(0, GameFile.GameWeek)
                objProject.SetProjectCosts_Maint(0, GameFile.GameWeek)
                objProject.SetProjectCosts_OpHours(0, GameFile.GameWeek)
                objProject.SetProjectCosts_Ops(0, GameFile.GameWeek)
                objProject.SetProjectCosts_Service(0, GameFile.GameWeek)

            End If

            objProject = Nothing
        Next

        'Figure out interest amounts here
        For iCompCounter = 1 To CompanyList.Count
            objCompany = CompanyList.Item(iCompCounter)
            ' Interest is charged on the credit drawn against a 500,000,000 line, at 5% a year
            ' split over 52 weeks: with 400,000,000 left, 100,000,000 is drawn and Int(5,000,000 /
            ' 52) = 96153 is charged. A SkillSetting of 0, as bankruptcy sets, stops interest.
            If objCompany.LOCAvail < 500000000 And objCompany.SkillSetting > 0 Then
                lInterest = Int(((500000000 - objCompany.LOCAvail) * 0.05) / 52)

                objCompany.Money = objCompany.Money - lInterest
                objCompany.IntExpense = objCompany.IntExpense + lInterest

            End If

            ' Negative cash is covered by the credit line when the line is larger than the
            ' deficit.
            If objCompany.Money < 0 Then
                'Start bankruptcy code
                If objCompany.LOCAvail > (objCompany.Money * -1) Then
                    ' Cash of -50000 with 200000 of credit leaves 150000 of credit and cash at 0.
                    objCompany.LOCAvail = objCompany.LOCAvail + objCompany.Money
                    objCompany.Money = 0
                Else
                    'Bankrupt
                    'Display bankrupt and game over here
                    If objCompany.IsHuman = True Then
                        ' Human players get the bankruptcy mail before their holdings are
                        ' released.
                        db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & objCompany.GetCompanyName & ".pyr", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                        rst = db.OpenRecordset("Emails")
                        If EmailSoundPlay = True And CompanyLoaded = objCompany.CompanyID Then
                            Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                        End If
                        rst.AddNew()
                        rst.Fields("From").Value = "Game Master"
                        rst.Fields("Subject").Value = "Bankrupt"
                        rst.Fields("Message").Value = "Unfortunately you're out of cash and out of money to borrow so you're company has been forced into bankruptcy. Your game of Park Wars is over."
                        rst.Fields("Turn").Value = GameFile.TurnNum
                        rst.Fields("GameWeek").Value = GameFile.GameWeek
                        rst.Fields("CompanyID").Value = objCompany.CompanyID
                        rst.Fields("ActionNeeded").Value = 0
                        rst.Fields("ActionTaken").Value = 0
                        rst.Fields("Read").Value = 0
                        rst.Fields("Player").Value = 0
                        rst.Fields("Type").Value = "bankrupt"
                        rst.Update(1, False)
                        rst.Close()
                        db.Close()
                    End If
                    ' A bankrupt company releases every project and attraction it owns by setting
                    ' the owner to -1, which keeps them out of the owner-based passes; the company
                    ' stays in CompanyList with skill, cash and credit at 0.
                    For iProjCounter = 1 To ProjectList.Count
                        If ProjectList.Item(iProjCounter).ProjectOwner = objCompany.CompanyID Then
                            ProjectList.Item(iProjCounter).ProjectOwner = -1
                        End If
                    Next
                    For iAttCounter = 1 To AttractionList.Count
                        If AttractionList.Item(iAttCounter).AttractionOwner = objCompany.CompanyID Then
                            AttractionList.Item(iAttCounter).AttractionOwner = -1
                        End If
                    Next
                    objCompany.SkillSetting = 0
                    objCompany.Money = 0
                    objCompany.LOCAvail = 0
                End If
            End If

            objCompany = Nothing
        Next

    End Sub

    ''' <summary>
    ''' Shifts QualityLevel by iVal on every attraction owned by company iComp built on ride iRide.
    ''' AgeWorld calls it with -1 when R&amp;D on a ride lapses, so existing attractions follow the
    ''' company's ride level down.
    ''' </summary>
    Private Sub UpdateAttLevel(ByVal iComp As Int16, ByVal iRide As Int16, ByVal iVal As Int16)


        Dim iCounter As Short
        Dim objAttraction As clsAttraction
        For iCounter = 1 To AttractionList.Count
            objAttraction = AttractionList.Item(iCounter)
            If objAttraction.AttractionOwner = iComp And objAttraction.RideID = iRide Then

                ' Results are held between 1 and 5, so with iVal -1 a level 1 attraction stays at
                ' 1.
                objAttraction.QualityLevel = objAttraction.QualityLevel + iVal
                If objAttraction.QualityLevel > 5 Then
                    objAttraction.QualityLevel = 5
                ElseIf objAttraction.QualityLevel < 1 Then
                    objAttraction.QualityLevel = 1
                End If
            End If
            objAttraction = Nothing
        Next iCounter
    End Sub

    ''' <summary>
    ''' Recomputes the wage averages kept in GameFile from the owned projects: each company's
    ''' average service and maintenance wage is found first, and GameFile gets the plain mean of
    ''' those company averages, so a company with many projects weighs no more than one with a
    ''' single project. Company averages of 10 and 14 give 12 whatever the project counts. Owner IDs
    ''' are used as array indexes, so they must lie between 1 and 5.
    ''' </summary>
    Private Sub RandomDisaster()
        Dim dAvgServ As Double
        Dim dAvgMaint As Double
        Dim iProjCount(5) As Short
        Dim dServCount(5) As Double
        Dim dMaintCount(5) As Double
        Dim iTotComps As Short
        Dim iCount As Short
        Dim bItWorked As Boolean
        Dim objProject As clsProject
        'Start with averages, first for all players then individually
        iCount = 1
        ' Slots 1 to 5 are cleared; slot 0 is not used.
        Do Until iCount > 5
            dServCount(iCount) = 0
            dMaintCount(iCount) = 0
            iProjCount(iCount) = 0
            iCount = iCount + 1
        Loop
        bItWorked = False
        For iCount = 1 To ProjectList.Count
            objProject = ProjectList.Item(iCount)
            If objProject.ProjectOwner > 0 Then
                ' Wages are summed per owner; unowned projects add nothing to the sums.
                dMaintCount(objProject.ProjectOwner) = dMaintCount(objProject.ProjectOwner) + objProject.MaintWage
                dServCount(objProject.ProjectOwner) = dServCount(objProject.ProjectOwner) + objProject.ServiceWage
                iProjCount(objProject.ProjectOwner) = iProjCount(objProject.ProjectOwner) + 1
            End If
            ' bItWorked is set for any project in the list, owned or not, so only an empty
            ' ProjectList leaves the averages untouched.
            bItWorked = True
            objProject = Nothing
        Next
        dAvgMaint = 0
        dAvgServ = 0
        iTotComps = 0
        For iCount = 1 To 5
            ' Companies with no owned projects are left out of both the sum and the count.
            If iProjCount(iCount) > 0 Then
                dAvgMaint = dAvgMaint + (dMaintCount(iCount) / iProjCount(iCount))
                dAvgServ = dAvgServ + (dServCount(iCount) / iProjCount(iCount))
                iTotComps = iTotComps + 1
            End If
        Next

        If bItWorked = True Then
            'Splash averages to GameFile
            GameFile.ServAvg = Format((dAvgServ / iTotComps), "0.00")
            GameFile.MaintAvg = Format((dAvgMaint / iTotComps), "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Closes a game year. It reads weeks 1 to 52 of each project and attraction, so it must run
    ''' after the year's last weekly pass. It archives, then scores, then clears the yearly figures,
    ''' and only then tests the end condition, so points just awarded count toward it. frmPopup
    ''' moves one step per stage through iIncrements.
    ''' </summary>
    Sub EndYear()
        'ISA: Year is ending
        'Dependencies: GameFile, ProjectList (with fiscal info), AttractionList (with fiscal info)
        Dim iScoreHistory(5) As Int64
        Dim sTempSave As String
        Dim db As DAO.Database
        Dim rst As DAO.Recordset
        Dim iCounter As Int16
        Dim iProjCount(5) As Int16
        Dim lServTotal As Int64
        Dim iTSCount(5) As Int32
        Dim dServTotal As Double
        Dim dMaintTotal As Double
        Dim dTemp As Double
        Dim iWeek As Int16
        Dim lMaxAttractions As Int64
        Dim iRand As Int32
        Dim objCompany As clsCompany
        Dim objProject As clsProject
        Dim objAttraction As clsAttraction
        Dim iProjType As Int16
        Dim lBest(3) As Int64
        Dim iBestComp(3) As Short
        Dim sAwardList As String
        Dim iAwardPoints(5) As Int16
        Dim iTotFamCount As Int16
        Dim ltotGuests As Int64
        Dim iTotComps As Int16
        Dim bContinue As Boolean

        PSDoevents()
        frmPopup.labMessage.Text = "Storing Historical Data"
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        'First, move transaction data over to the main file from the work file
        sTempSave = My.Application.Info.DirectoryPath & "\saves\working.pwf"
        ' The year's transactions are appended to the Transactions table of working.pwf; entries
        ' whose company ID is not above 0 are stored under N/A instead of a company lookup.
        db = DAODBEngine_definst.OpenDatabase(sTempSave, False, False)
        rst = db.OpenRecordset("Transactions")
        For iCounter = 1 To TransactionList.Count
            rst.AddNew()
            rst.Fields("CompanyID").Value = TransactionList.Item(iCounter).CompanyID
            If TransactionList.Item(iCounter).CompanyID > 0 Then
                rst.Fields("CompanyName").Value = CompanyList.Item(TransactionList.Item(iCounter).CompanyID).GetCompanyName
            Else
                rst.Fields("CompanyName").Value = "N/A"
            End If
            rst.Fields("GameWeek").Value = TransactionList.Item(iCounter).GameWeek
            rst.Fields("GameYear").Value = TransactionList.Item(iCounter).GameYear
            rst.Fields("Transaction").Value = TransactionList.Item(iCounter).GetAction
            rst.Update(1, False)
        Next
        rst.Close()

        rst = db.OpenRecordset("CompanyHistory")
        ' One CompanyHistory row per company holds the yearly cost totals, which are reset to 0
        ' further down.
        For iCounter = 1 To CompanyList.Count
            objCompany = CompanyList.Item(iCounter)
            rst.AddNew()
            rst.Fields("CompanyID").Value = objCompany.CompanyID
            rst.Fields("YearID").Value = GameFile.GameYear
            dTemp = objCompany.IntExpense
            rst.Fields("IntExpense").Value = dTemp
            dTemp = objCompany.LandCost
            rst.Fields("LandCost").Value = dTemp
            dTemp = objCompany.NewAttractionCost
            rst.Fields("NewAttCost").Value = dTemp
            dTemp = objCompany.RefurbCost
            rst.Fields("RefurbCost").Value = dTemp
            dTemp = objCompany.RnDCost
            rst.Fields("RnDCost").Value = dTemp
            rst.Update(1, False)
            objCompany = Nothing
        Next
        rst.Close()

        'Project and attraction transfer
        rst = db.OpenRecordset("ProjectHistory")
        ' ProjectHistory gets 52 rows per project, one per week, whatever the project's state, so
        ' a year with P projects adds 52 * P rows.
        For iCounter = 1 To ProjectList.Count
            objProject = ProjectList.Item(iCounter)
            For iWeek = 1 To 52
                rst.AddNew()
                rst.Fields("ProjectID").Value = objProject.ProjectID
                rst.Fields("WeekID").Value = iWeek
                rst.Fields("YearID").Value = GameFile.GameYear
                dTemp = objProject.GetProjectCosts_Advertising(iWeek)
                rst.Fields("Advertising").Value = dTemp
                dTemp = objProject.GetProjectCosts_GenStaff(iWeek)
                rst.Fields("GenStaff").Value = dTemp
                dTemp = objProject.GetProjectCosts_Maint(iWeek)
                rst.Fields("Maint").Value = dTemp
                dTemp = objProject.GetProjectCosts_OpHours(iWeek)
                rst.Fields("OpHours").Value = dTemp
                dTemp = objProject.GetProjectCosts_Ops(iWeek)
                rst.Fields("Ops").Value = dTemp
                dTemp = objProject.GetProjectCosts_Service(iWeek)
                rst.Fields("Service").Value = dTemp
                dTemp = objProject.GetProjectRev_Guests(iWeek)
                rst.Fields("Guests").Value = dTemp
                dTemp = objProject.GetProjectRev_Sales(iWeek)
                rst.Fields("Sales").Value = dTemp
                dTemp = objProject.GetProjectCapacity(iWeek)
                rst.Fields("Capacity").Value = dTemp
                rst.Update(1, False)
            Next iWeek
            objProject = Nothing
        Next iCounter
        rst.Close()

        rst = db.OpenRecordset("AttractionHistory")
        ' AttractionHistory likewise gets 52 rows per attraction.
        For iCounter = 1 To AttractionList.Count
            objAttraction = AttractionList.Item(iCounter)
            For iWeek = 1 To 52
                rst.AddNew()
                rst.Fields("AttractionID").Value = objAttraction.AttractionID
                rst.Fields("WeekID").Value = iWeek
                rst.Fields("YearID").Value = GameFile.GameYear
                dTemp = objAttraction.GetAttractionCosts_COGS(iWeek)
                rst.Fields("COGS").Value = dTemp
                dTemp = objAttraction.GetAttractionCosts_Staff(iWeek)
                rst.Fields("Staff").Value = dTemp
                dTemp = objAttraction.GetAttractionRev_Guests(iWeek)
                rst.Fields("Guests").Value = dTemp
                dTemp = objAttraction.GetAttractionRev_Sales(iWeek)
                rst.Fields("Sales").Value = dTemp
                rst.Update(1, False)
            Next
            objAttraction = Nothing
        Next
        rst.Close()
        db.Close()

        For iCounter = 1 To CompanyList.Count
            ' All mail in each human company's save is deleted at year end before the award mail
            ' is sent.
            If CompanyList.Item(iCounter).IsHuman = True Then
                'Start email purging here
                db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & CompanyList.Item(iCounter).GetCompanyName & ".pyr", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                rst = db.OpenRecordset("Emails")
                While Not rst.EOF
                    rst.Delete()
                    rst.MoveNext()
                End While
                rst.Close()
                db.Close()
            End If
        Next iCounter


        PSDoevents()
        frmPopup.labMessage.Text = "Awarding Points"
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' iScoreHistory collects each owner's profit for the year: project sales less the five
        ' project cost figures, plus attraction sales less cost of goods. Owners are indexed 1 to
        ' 5.
        For iCounter = 1 To 5
            iScoreHistory(iCounter) = 0
        Next

        For iCounter = 1 To ProjectList.Count
            objProject = ProjectList.Item(iCounter)
            If objProject.ProjectOwner > 0 Then
                For iWeek = 1 To 52
                    iScoreHistory(objProject.ProjectOwner) = iScoreHistory(objProject.ProjectOwner) + objProject.GetProjectRev_Sales(iWeek) - objProject.GetProjectCosts_Advertising(iWeek) - objProject.GetProjectCosts_GenStaff(iWeek) - objProject.GetProjectCosts_Maint(iWeek) - objProject.GetProjectCosts_Ops(iWeek) - objProject.GetProjectCosts_Service(iWeek)
                Next
            End If

            objProject = Nothing
        Next

        For iCounter = 1 To AttractionList.Count
            objAttraction = AttractionList.Item(iCounter)
            If objAttraction.AttractionOwner > 0 Then
                For iWeek = 1 To 52
                    ' Only COGS is taken from attraction sales because attraction running costs
                    ' were already added to the project's Ops during the year.
                    iScoreHistory(objAttraction.AttractionOwner) = iScoreHistory(objAttraction.AttractionOwner) + objAttraction.GetAttractionRev_Sales(iWeek) - objAttraction.GetAttractionCosts_COGS(iWeek)
                Next iWeek
            End If
            objAttraction = Nothing
        Next

        ' Places 1 to 3 are found by taking the highest profit, paying it and zeroing that
        ' company's entry before the next round; places pay 30, 18 and 12 points. Only profits
        ' above 0 place, and on a tie the lower company ID wins. For profits 500, -20 and 800,
        ' company 3 is first, company 1 second and third place is unpaid.
        For iCounter = 1 To 3
            lBest(1) = 0
            iBestComp(1) = 0
            For iWeek = 1 To 5
                If iScoreHistory(iWeek) > lBest(1) Then
                    lBest(1) = iScoreHistory(iWeek)
                    iBestComp(1) = iWeek
                End If
            Next iWeek
            If iBestComp(1) > 0 Then
                iScoreHistory(iBestComp(1)) = 0
                If iCounter = 1 Then
                    CompanyList.Item(iBestComp(1)).Points = CompanyList.Item(iBestComp(1)).Points + 30
                ElseIf iCounter = 2 Then
                    CompanyList.Item(iBestComp(1)).Points = CompanyList.Item(iBestComp(1)).Points + 18
                ElseIf iCounter = 3 Then
                    CompanyList.Item(iBestComp(1)).Points = CompanyList.Item(iBestComp(1)).Points + 12
                End If
            End If
        Next
        ' For each project type, the three owned projects with the most guests earn points for
        ' their owners; a released project (owner -1) takes no place. One company can hold several
        ' places and collect all of them. Points by place:
        ' type 1 gives 15/9/6, type 3 gives 10/6/4, and types 2 and 4 give 5/3/2.
        For iProjType = 1 To 4
            For iCounter = 1 To 3
                lBest(iCounter) = 0
                iBestComp(iCounter) = 0
            Next iCounter
            For iCounter = 1 To ProjectList.Count
                objProject = ProjectList.Item(iCounter)
                lServTotal = 0
                ' Guest totals are summed over all 52 weeks per project.
                If objProject.ProjectType = iProjType And objProject.ProjectOwner > 0 Then
                    For iWeek = 1 To 52
                        lServTotal = lServTotal + objProject.GetProjectRev_Guests(iWeek)
                    Next iWeek
                    ' Inserts this total into the running top three, shifting lower places down;
                    ' an equal total does not displace an earlier project, and a project with 0
                    ' guests never places.
                    If lServTotal > lBest(1) Then
                        lBest(3) = lBest(2)
                        iBestComp(3) = iBestComp(2)
                        lBest(2) = lBest(1)
                        iBestComp(2) = iBestComp(1)
                        lBest(1) = lServTotal
                        iBestComp(1) = objProject.ProjectOwner
                    ElseIf lServTotal > lBest(2) Then
                        lBest(3) = lBest(2)
                        iBestComp(3) = iBestComp(2)
                        lBest(2) = lServTotal
                        iBestComp(2) = objProject.ProjectOwner
                    ElseIf lServTotal > lBest(3) Then
                        lBest(3) = lServTotal
                        iBestComp(3) = objProject.ProjectOwner
                    End If
                End If
                objProject = Nothing
            Next
            If iProjType = 1 Then
                For iCounter = 1 To 5
                    iAwardPoints(iCounter) = 0
                Next iCounter
                ' An unfilled place leaves its company at 0, so its points land in slot 0, which
                ' the payout loop below does not read.
                iAwardPoints(iBestComp(1)) = iAwardPoints(iBestComp(1)) + 15
                iAwardPoints(iBestComp(2)) = iAwardPoints(iBestComp(2)) + 9
                iAwardPoints(iBestComp(3)) = iAwardPoints(iBestComp(3)) + 6
                For iCounter = 1 To 5
                    If iAwardPoints(iCounter) > 0 Then
                        CompanyList.Item(iCounter).Points = CompanyList.Item(iCounter).Points + iAwardPoints(iCounter)
                    End If
                Next iCounter
            ElseIf iProjType = 2 Then
                For iCounter = 1 To 5
                    iAwardPoints(iCounter) = 0
                Next iCounter
                iAwardPoints(iBestComp(1)) = iAwardPoints(iBestComp(1)) + 5
                iAwardPoints(iBestComp(2)) = iAwardPoints(iBestComp(2)) + 3
                iAwardPoints(iBestComp(3)) = iAwardPoints(iBestComp(3)) + 2
                For iCounter = 1 To 5
                    If iAwardPoints(iCounter) > 0 Then
                        CompanyList.Item(iCounter).Points = CompanyList.Item(iCounter).Points + iAwardPoints(iCounter)
                    End If
                Next iCounter
            ElseIf iProjType = 3 Then
                For iCounter = 1 To 5
                    iAwardPoints(iCounter) = 0
                Next iCounter
                iAwardPoints(iBestComp(1)) = iAwardPoints(iBestComp(1)) + 10
                iAwardPoints(iBestComp(2)) = iAwardPoints(iBestComp(2)) + 6
                iAwardPoints(iBestComp(3)) = iAwardPoints(iBestComp(3)) + 4
                For iCounter = 1 To 5
                    If iAwardPoints(iCounter) > 0 Then
                        CompanyList.Item(iCounter).Points = CompanyList.Item(iCounter).Points + iAwardPoints(iCounter)
                    End If
                Next iCounter
            ElseIf iProjType = 4 Then
                For iCounter = 1 To 5
                    iAwardPoints(iCounter) = 0
                Next iCounter
                iAwardPoints(iBestComp(1)) = iAwardPoints(iBestComp(1)) + 5
                iAwardPoints(iBestComp(2)) = iAwardPoints(iBestComp(2)) + 3
                iAwardPoints(iBestComp(3)) = iAwardPoints(iBestComp(3)) + 2
                For iCounter = 1 To 5
                    If iAwardPoints(iCounter) > 0 Then
                        CompanyList.Item(iCounter).Points = CompanyList.Item(iCounter).Points + iAwardPoints(iCounter)
                    End If
                Next iCounter
            End If
        Next
        ' Award rows go into the Awards table of working.pwf, and the same winners build
        ' sAwardList for the mail; lServTotal and iTotFamCount are reused as the best guest total
        ' and the winning attraction's list index.
        sTempSave = My.Application.Info.DirectoryPath & "\saves\working.pwf"
        db = DAODBEngine_definst.OpenDatabase(sTempSave, False, False)
        rst = db.OpenRecordset("Awards")
        sAwardList = ""
        lServTotal = 0
        iTotFamCount = 0
        For iCounter = 1 To AttractionList.Count
            objAttraction = AttractionList.Item(iCounter)
            ltotGuests = 0
            ' The coaster award goes to the type 13 attraction with the most guests this year,
            ' counting only those completed at least 12 turns ago and still owned. A winner needs
            ' more than 0 guests. Each attraction award below works the same way and is worth 2
            ' points.
            If objAttraction.AttractionType = 13 And objAttraction.TurnCompleted <= GameFile.TurnNum - 12 And objAttraction.AttractionOwner > 0 Then
                For iWeek = 1 To 52
                    ltotGuests = ltotGuests + objAttraction.GetAttractionRev_Guests(iWeek)
                Next
                ' A tie keeps the attraction found earlier in the list.
                If ltotGuests > lServTotal Then
                    lServTotal = ltotGuests
                    iTotFamCount = iCounter
                End If
            End If
            objAttraction = Nothing
        Next
        ' The winner's owner gets 2 points, and a line naming the attraction and company starts
        ' the award text.
        If iTotFamCount > 0 Then
            CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points + 2
            sAwardList = "#1 Coaster - " & AttractionList.Item(iTotFamCount).GetAttractionName & " - " & CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName & vbCrLf
            rst.AddNew()
            rst.Fields("AwardID").Value = 1
            rst.Fields("YearID").Value = GameFile.GameYear
            rst.Fields("Company").Value = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName
            rst.Fields("Attraction").Value = AttractionList.Item(iTotFamCount).GetAttractionName
            rst.Update(1, False)
        End If
        ' Both trackers restart at 0 so the previous award's best total cannot block this one.
        lServTotal = 0
        iTotFamCount = 0
        For iCounter = 1 To AttractionList.Count
            objAttraction = AttractionList.Item(iCounter)
            ltotGuests = 0
            If objAttraction.AttractionType = 10 And objAttraction.TurnCompleted <= GameFile.TurnNum - 12 And objAttraction.AttractionOwner > 0 Then
                For iWeek = 1 To 52
                    ltotGuests = ltotGuests + objAttraction.GetAttractionRev_Guests(iWeek)
                Next
                If ltotGuests > lServTotal Then
                    lServTotal = ltotGuests
                    iTotFamCount = iCounter
                End If
            End If
            objAttraction = Nothing
        Next
        If iTotFamCount > 0 Then
            CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points + 2
            sAwardList = sAwardList & "#1 Thrill Ride - " & AttractionList.Item(iTotFamCount).GetAttractionName & " - " & CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName & vbCrLf
            rst.AddNew()
            rst.Fields("AwardID").Value = 2
            rst.Fields("YearID").Value = GameFile.GameYear
            rst.Fields("Company").Value = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName
            rst.Fields("Attraction").Value = AttractionList.Item(iTotFamCount).GetAttractionName
            rst.Update(1, False)
        End If
        lServTotal = 0
        iTotFamCount = 0
        For iCounter = 1 To AttractionList.Count
            objAttraction = AttractionList.Item(iCounter)
            ltotGuests = 0
            If objAttraction.AttractionType = 12 And objAttraction.TurnCompleted <= GameFile.TurnNum - 12 And objAttraction.AttractionOwner > 0 Then
                For iWeek = 1 To 52
                    ltotGuests = ltotGuests + objAttraction.GetAttractionRev_Guests(iWeek)
                Next
                If ltotGuests > lServTotal Then
                    lServTotal = ltotGuests
                    iTotFamCount = iCounter
                End If
            End If
            objAttraction = Nothing
        Next
        If iTotFamCount > 0 Then
            CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points + 2
            sAwardList = sAwardList & "#1 Dark Ride - " & AttractionList.Item(iTotFamCount).GetAttractionName & " - " & CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName & vbCrLf
            rst.AddNew()
            rst.Fields("AwardID").Value = 3
            rst.Fields("YearID").Value = GameFile.GameYear
            rst.Fields("Company").Value = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName
            rst.Fields("Attraction").Value = AttractionList.Item(iTotFamCount).GetAttractionName
            rst.Update(1, False)
        End If
        lServTotal = 0
        iTotFamCount = 0
        For iCounter = 1 To AttractionList.Count
            objAttraction = AttractionList.Item(iCounter)
            ltotGuests = 0
            If objAttraction.AttractionType = 11 And objAttraction.TurnCompleted <= GameFile.TurnNum - 12 And objAttraction.AttractionOwner > 0 Then
                For iWeek = 1 To 52
                    ltotGuests = ltotGuests + objAttraction.GetAttractionRev_Guests(iWeek)
                Next
                If ltotGuests > lServTotal Then
                    lServTotal = ltotGuests
                    iTotFamCount = iCounter
                End If
            End If
            objAttraction = Nothing
        Next
        If iTotFamCount > 0 Then
            CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points + 2
            sAwardList = sAwardList & "#1 Tame Ride - " & AttractionList.Item(iTotFamCount).GetAttractionName & " - " & CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName & vbCrLf
            rst.AddNew()
            rst.Fields("AwardID").Value = 4
            rst.Fields("YearID").Value = GameFile.GameYear
            rst.Fields("Company").Value = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName
            rst.Fields("Attraction").Value = AttractionList.Item(iTotFamCount).GetAttractionName
            rst.Update(1, False)
        End If
        lServTotal = 0
        iTotFamCount = 0
        For iCounter = 1 To AttractionList.Count
            objAttraction = AttractionList.Item(iCounter)
            ltotGuests = 0
            ' The non-ride award pools types 14 to 16 into a single contest.
            If objAttraction.AttractionType >= 14 And objAttraction.AttractionType <= 16 And objAttraction.TurnCompleted <= GameFile.TurnNum - 12 And objAttraction.AttractionOwner > 0 Then
                For iWeek = 1 To 52
                    ltotGuests = ltotGuests + objAttraction.GetAttractionRev_Guests(iWeek)
                Next
                If ltotGuests > lServTotal Then
                    lServTotal = ltotGuests
                    iTotFamCount = iCounter
                End If
            End If
            objAttraction = Nothing
        Next
        If iTotFamCount > 0 Then
            CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points + 2
            sAwardList = sAwardList & "#1 Non-Ride - " & AttractionList.Item(iTotFamCount).GetAttractionName & " - " & CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName & vbCrLf
            rst.AddNew()
            rst.Fields("AwardID").Value = 5
            rst.Fields("YearID").Value = GameFile.GameYear
            rst.Fields("Company").Value = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName
            rst.Fields("Attraction").Value = AttractionList.Item(iTotFamCount).GetAttractionName
            rst.Update(1, False)
        End If
        lServTotal = 0
        iTotFamCount = 0
        For iCounter = 1 To AttractionList.Count
            objAttraction = AttractionList.Item(iCounter)
            ltotGuests = 0
            ' Here only type 3 counts as a restaurant, narrower than the restaurant goal in
            ' AgeWorld, which also counts type 2.
            If objAttraction.AttractionType = 3 And objAttraction.TurnCompleted <= GameFile.TurnNum - 12 And objAttraction.AttractionOwner > 0 Then
                For iWeek = 1 To 52
                    ltotGuests = ltotGuests + objAttraction.GetAttractionRev_Guests(iWeek)
                Next
                If ltotGuests > lServTotal Then
                    lServTotal = ltotGuests
                    iTotFamCount = iCounter
                End If
            End If
            objAttraction = Nothing
        Next
        If iTotFamCount > 0 Then
            CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points + 2
            sAwardList = sAwardList & "#1 Restaurant - " & AttractionList.Item(iTotFamCount).GetAttractionName & " - " & CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName & vbCrLf
            rst.AddNew()
            rst.Fields("AwardID").Value = 6
            rst.Fields("YearID").Value = GameFile.GameYear
            rst.Fields("Company").Value = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName
            rst.Fields("Attraction").Value = AttractionList.Item(iTotFamCount).GetAttractionName
            rst.Update(1, False)
        End If
        lServTotal = 0
        iTotFamCount = 0
        For iCounter = 1 To AttractionList.Count
            objAttraction = AttractionList.Item(iCounter)
            ltotGuests = 0
            ' The store award uses type 5, the same type as the store goal.
            If objAttraction.AttractionType = 5 And objAttraction.TurnCompleted <= GameFile.TurnNum - 12 And objAttraction.AttractionOwner > 0 Then
                For iWeek = 1 To 52
                    ltotGuests = ltotGuests + objAttraction.GetAttractionRev_Guests(iWeek)
                Next
                If ltotGuests > lServTotal Then
                    lServTotal = ltotGuests
                    iTotFamCount = iCounter
                End If
            End If
            objAttraction = Nothing
        Next
        If iTotFamCount > 0 Then
            CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).Points + 2
            sAwardList = sAwardList & "#1 Store - " & AttractionList.Item(iTotFamCount).GetAttractionName & " - " & CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName & vbCrLf
            rst.AddNew()
            rst.Fields("AwardID").Value = 7
            rst.Fields("YearID").Value = GameFile.GameYear
            rst.Fields("Company").Value = CompanyList.Item(AttractionList.Item(iTotFamCount).AttractionOwner).GetCompanyName
            rst.Fields("Attraction").Value = AttractionList.Item(iTotFamCount).GetAttractionName
            rst.Update(1, False)
        End If
        For iCounter = 1 To 5
            iTSCount(iCounter) = 0
            iProjCount(iCounter) = 0
        Next
        ' Cleanest park goes to the company with the highest average CleanPoints over its
        ' completed, owned projects; two projects at 80 and 60 average 70.
        For iCounter = 1 To ProjectList.Count
            objProject = ProjectList.Item(iCounter)
            If objProject.TurnCompleted > 0 And objProject.ProjectOwner > 0 Then
                iProjCount(objProject.ProjectOwner) = iProjCount(objProject.ProjectOwner) + 1
                iTSCount(objProject.ProjectOwner) = iTSCount(objProject.ProjectOwner) + objProject.CleanPoints
            End If
            objProject = Nothing
        Next
        iTotComps = 0
        dServTotal = 0
        dMaintTotal = 0
        For iCounter = 1 To CompanyList.Count
            ' A company with no such projects gives 0 / 0, which in Double division is NaN and
            ' never compares greater, so it cannot win.
            dMaintTotal = iTSCount(iCounter) / iProjCount(iCounter)
            If dMaintTotal > dServTotal Then
                dServTotal = dMaintTotal
                iTotComps = iCounter
            End If
        Next
        ' iTotComps now holds the winning company's index rather than a count.
        If iTotComps > 0 Then
            CompanyList.Item(iTotComps).Points = CompanyList.Item(iTotComps).Points + 2
            ' This entry ends without a line break because it is the last one in the text.
            sAwardList = sAwardList & "Cleanest - " & CompanyList.Item(iTotComps).GetCompanyName
            rst.AddNew()
            rst.Fields("AwardID").Value = 8
            rst.Fields("YearID").Value = GameFile.GameYear
            rst.Fields("Company").Value = CompanyList.Item(iTotComps).GetCompanyName
            rst.Fields("Attraction").Value = " "
            rst.Update(1, False)
        End If
        ' working.pwf is closed before the per-company mail files are opened.
        rst.Close()
        db.Close()

        For iCounter = 1 To CompanyList.Count
            If CompanyList.Item(iCounter).IsHuman = True Then
                'Send award email in here
                db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & CompanyList.Item(iCounter).GetCompanyName & ".pyr", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                rst = db.OpenRecordset("Emails")
                ' The mailbox is emptied again and reopened before the award mail is added, so
                ' afterwards it holds the award mail, plus the attendance mail below if play
                ' continues.
                While Not rst.EOF
                    rst.Delete()
                    rst.MoveNext()
                End While
                rst.Close()
                rst = db.OpenRecordset("Emails")
                If EmailSoundPlay = True And CompanyLoaded = CompanyList.Item(iCounter).CompanyID Then
                    Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                End If
                rst.AddNew()
                rst.Fields("From").Value = "Tourism Bureau"
                rst.Fields("Subject").Value = "Annual Awards!"
                ' Every human company receives the same award text listing all winners.
                rst.Fields("Message").Value = "Here is a list of this year's award winners!" & vbCrLf & vbCrLf & sAwardList
                rst.Fields("Turn").Value = GameFile.TurnNum
                rst.Fields("GameWeek").Value = GameFile.GameWeek
                rst.Fields("CompanyID").Value = CompanyList.Item(iCounter).CompanyID
                rst.Fields("ActionNeeded").Value = 0
                rst.Fields("ActionTaken").Value = 0
                rst.Fields("Read").Value = 0
                rst.Fields("Player").Value = 0
                rst.Fields("Type").Value = "bonus"
                rst.Update(1, False)
                rst.Close()
                db.Close()
            End If
        Next

        PSDoevents()
        frmPopup.labMessage.Text = "Cleaning Data"
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' Clears all 52 weeks of project and attraction figures; this must follow the archive and
        ' scoring above, or both would see zeros.
        For iCounter = 1 To ProjectList.Count
            objProject = ProjectList.Item(iCounter)
            For iWeek = 1 To 52
                objProject.SetProjectCosts_Advertising(0, iWeek)
                objProject.SetProjectCosts_GenStaff(0, iWeek)
                objProject.SetProjectCosts_Maint(0, iWeek)
                objProject.SetProjectCosts_OpHours(0, iWeek)
                objProject.SetProjectCosts_Ops(0, iWeek)
                objProject.SetProjectCosts_Service(0, iWeek)
                objProject.SetProjectRev_Guests(0, iWeek)
                objProject.SetProjectRev_Sales(0, iWeek)
            Next iWeek
            objProject = Nothing
        Next iCounter


        For iCounter = 1 To AttractionList.Count
            objAttraction = AttractionList.Item(iCounter)
            For iWeek = 1 To 52
                objAttraction.SetAttractionCosts_COGS(0, iWeek)
                objAttraction.SetAttractionCosts_Staff(0, iWeek)
                objAttraction.SetAttractionRev_Guests(0, iWeek)
                objAttraction.SetAttractionRev_Sales(0, iWeek)
            Next iWeek
            objAttraction = Nothing
        Next iCounter

        'Clear transactions
        TransactionList = Nothing
        ' A fresh list replaces the one just archived, so next year's Transactions rows do not
        ' repeat this year's.
        TransactionList = New clsTransactionList

        For iCounter = 1 To CompanyList.Count
            objCompany = CompanyList.Item(iCounter)
            ' Resets the yearly cost totals that CompanyHistory stores and the goal flags, so each
            ' goal bonus can be earned again next year.
            objCompany.IntExpense = 0
            objCompany.LandCost = 0
            objCompany.NewAttractionCost = 0
            objCompany.RefurbCost = 0
            objCompany.RnDCost = 0
            objCompany.Goal_NewAttraction = False
            objCompany.Goal_NewRestaurant = False
            objCompany.Goal_NewStore = False
            objCompany.Goal_ParkVisitors = 0
            objCompany.Goal_RnD = False
            objCompany = Nothing
        Next iCounter

        ' EndSetting picks the end condition: 1 ends once any company holds 1000 points, 2 ends on
        ' turn 2600 exactly, and 3 is the solvency rule below. Any other value leaves bContinue
        ' False, so the year ends the game.
        If GameFile.EndSetting = 1 Then
            bContinue = True
            For iCounter = 1 To CompanyList.Count
                ' Points are checked after this year's awards, so a company that crosses 1000
                ' through awards ends the game now.
                If CompanyList.Item(iCounter).Points >= 1000 Then bContinue = False
            Next
        ElseIf GameFile.EndSetting = 2 Then
            If GameFile.TurnNum = 2600 Then
                bContinue = False
            Else
                bContinue = True
            End If
        ElseIf GameFile.EndSetting = 3 Then
            ' Counts companies still solvent: cash on hand, or debt the credit line can cover (Money
            ' 0 with credit left, as AgeWorld leaves a covered shortfall). The game goes on while
            ' more than one remains.
            lServTotal = 0
            bContinue = False
            For iCounter = 1 To CompanyList.Count
                If CompanyList.Item(iCounter).Money > 0 Or (CompanyList.Item(iCounter).Money <= 0 And CompanyList.Item(iCounter).LOCAvail > (CompanyList.Item(iCounter).Money * -1)) Then
                    lServTotal = lServTotal + 1
                End If
            Next
            If lServTotal > 1 Then bContinue = True
            ' After turn 260, a leader whose points at least equal the sum of all other companies
            ' wins outright. With 400, 150, 120 and 100 points, 400 against 370 ends the game.
            If bContinue = True And GameFile.TurnNum > 260 Then
                'Whoever is leading the points wins!
                iBestComp(1) = 0
                lBest(1) = 0
                lServTotal = 0
                For iCounter = 1 To CompanyList.Count
                    ' Only a company with points above 0 can lead, and on a tie the lower index
                    ' leads.
                    If CompanyList.Item(iCounter).Points > lBest(1) Then
                        lBest(1) = CompanyList.Item(iCounter).Points
                        iBestComp(1) = iCounter
                    End If
                Next
                For iCounter = 1 To CompanyList.Count
                    If iCounter <> iBestComp(1) Then lServTotal = lServTotal + CompanyList.Item(iCounter).Points
                Next
                If lBest(1) >= lServTotal Then
                    bContinue = False
                    For iCounter = 1 To CompanyList.Count
                        If iCounter <> iBestComp(1) Then
                            ' Losers get cash, credit and skill set to 0, the same fields
                            ' bankruptcy clears, while their projects stay owned.
                            CompanyList.Item(iCounter).Money = 0
                            CompanyList.Item(iCounter).LOCAvail = 0
                            CompanyList.Item(iCounter).SkillSetting = 0
                        End If
                    Next
                End If
            End If
        End If

        If bContinue = True Then
            'All players still playing, only multiplier is maximum guests
            'January - December change comes here
            PSDoevents()
            frmPopup.labMessage.Text = "Adjusting Guests"
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()

            ' lMaxAttractions keeps last year's figure for the attendance mail.
            lMaxAttractions = GameFile.MaxVisitors
            ' Visitor growth slows as the game goes on: up to turn 156 a random 50 to 100%, to 260
            ' 15 to 50%, to 520 10 to 20%, to 1040 5 to 10%, and after that 0 to 5%. At turn 104
            ' with a draw of 60, 1,000,000 becomes 1,600,000.
            If GameFile.TurnNum <= 156 Then
                'Manage the multiplier with the maximum guests in the GameFile object
                iRand = Int(Rnd() * 51) + 50
                GameFile.MaxVisitors = Int(GameFile.MaxVisitors * (1 + (iRand / 100)))
            ElseIf GameFile.TurnNum <= 260 Then
                iRand = Int(Rnd() * 36) + 15
                GameFile.MaxVisitors = Int(GameFile.MaxVisitors * (1 + (iRand / 100)))
            ElseIf GameFile.TurnNum <= 520 Then
                iRand = Int(Rnd() * 11) + 10
                GameFile.MaxVisitors = Int(GameFile.MaxVisitors * (1 + (iRand / 100)))
            ElseIf GameFile.TurnNum <= 1040 Then
                iRand = Int(Rnd() * 6) + 5
                GameFile.MaxVisitors = Int(GameFile.MaxVisitors * (1 + (iRand / 100)))
            Else
                iRand = Int(Rnd() * 6)
                GameFile.MaxVisitors = Int(GameFile.MaxVisitors * (1 + (iRand / 100)))
            End If
            ' Above 12,000,000 a further 0 to 0.9% is applied on top of the band's growth.
            If GameFile.MaxVisitors > 12000000 Then
                iRand = Int(Rnd() * 10)
                GameFile.MaxVisitors = Int(GameFile.MaxVisitors * (1 + (iRand / 1000)))
            End If
            'Start marketing newyear data ouput here
            For iCounter = 1 To CompanyList.Count
                ' Sent only while play continues, and only to human companies.
                If CompanyList.Item(iCounter).IsHuman = True Then
                    db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & CompanyList.Item(iCounter).GetCompanyName & ".pyr", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                    rst = db.OpenRecordset("Emails")
                    If EmailSoundPlay = True And CompanyLoaded = CompanyList.Item(iCounter).CompanyID Then
                        Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                    rst.AddNew()
                    rst.Fields("From").Value = "Tourism Bureau"
                    ' The attendance mail is dated turn 0 and week 0 and compares next year's
                    ' estimate with last year's.
                    rst.Fields("Subject").Value = "Expected Attendance For " & CStr(GameFile.GameYear + 1)
                    rst.Fields("Message").Value = "Just a quick note to let you know that this year we're expecting somewhere in the neighborhood of " & Format(GameFile.MaxVisitors, "0,000") & " visitors to the area compared to last year's estimate of " & Format(lMaxAttractions, "0,000") & " visitors. We've also provided you a ranking scale of 1-10 each week on how busy we expect that week to be in terms of guests."
                    rst.Fields("Turn").Value = 0
                    rst.Fields("GameWeek").Value = 0
                    rst.Fields("CompanyID").Value = CompanyList.Item(iCounter).CompanyID
                    rst.Fields("ActionNeeded").Value = 0
                    rst.Fields("ActionTaken").Value = 0
                    rst.Fields("Read").Value = 0
                    rst.Fields("Player").Value = 0
                    rst.Fields("Type").Value = "expectedattend"
                    rst.Update(1, False)
                    rst.Close()
                    db.Close()
                End If
            Next

            ' Rolls to week 1 of the next year only when play continues; the game-over path leaves
            ' the week and year as they were.
            GameFile.GameWeek = 1
            GameFile.GameYear = GameFile.GameYear + 1
        Else
            'Player Victory here
            GameFile.TurnNum = -1
            ' Parented before it is shown: Mono runs a shown form's Load again when its MdiParent is set.
            frmWinner.MdiParent = frmBackground
            frmWinner.Show()
        End If


    End Sub

    ''' <summary>
    ''' Returns the fixed table value for a week, boxed as an Object holding an Integer. Weeks 1 to
    ''' 52 each have their own value, the largest being week 52; any other week, including 0 or 53,
    ''' returns 0.
    ''' </summary>
    Function GetGuests(ByVal iWeek As Int16) As Object
        'Sub: GetGuests
        'Job: Gets the base guests request for the week provided
        'ISA: Week must be passed
        'Dependencies: None
        Dim lQtr As Object
        ' Set to 0 first so an out-of-range week returns 0 rather than Nothing.
        lQtr = 0
        If iWeek = 1 Then
            lQtr = 217
        ElseIf iWeek = 2 Then
            lQtr = 129
        ElseIf iWeek = 3 Then
            lQtr = 186
        ElseIf iWeek = 4 Then
            lQtr = 98
        ElseIf iWeek = 5 Then
            lQtr = 98
        ElseIf iWeek = 6 Then
            lQtr = 135
        ElseIf iWeek = 7 Then
            lQtr = 197
        ElseIf iWeek = 8 Then
            lQtr = 321
        ElseIf iWeek = 9 Then
            lQtr = 119
        ElseIf iWeek = 10 Then
            lQtr = 155
        ElseIf iWeek = 11 Then
            lQtr = 295
        ElseIf iWeek = 12 Then
            lQtr = 311
        ElseIf iWeek = 13 Then
            lQtr = 295
        ElseIf iWeek = 14 Then
            lQtr = 300
        ElseIf iWeek = 15 Then
            lQtr = 311
        ElseIf iWeek = 16 Then
            lQtr = 155
        ElseIf iWeek = 17 Then
            lQtr = 88
        ElseIf iWeek = 18 Then
            lQtr = 135
        ElseIf iWeek = 19 Then
            lQtr = 150
        ElseIf iWeek = 20 Then
            lQtr = 202
        ElseIf iWeek = 21 Then
            lQtr = 274
        ElseIf iWeek = 22 Then
            lQtr = 197
        ElseIf iWeek = 23 Then
            lQtr = 186
        ElseIf iWeek = 24 Then
            lQtr = 238
        ElseIf iWeek = 25 Then
            lQtr = 254
        ElseIf iWeek = 26 Then
            lQtr = 259
        ElseIf iWeek = 27 Then
            lQtr = 331
        ElseIf iWeek = 28 Then
            lQtr = 290
        ElseIf iWeek = 29 Then
            lQtr = 290
        ElseIf iWeek = 30 Then
            lQtr = 264
        ElseIf iWeek = 31 Then
            lQtr = 259
        ElseIf iWeek = 32 Then
            lQtr = 274
        ElseIf iWeek = 33 Then
            lQtr = 285
        ElseIf iWeek = 34 Then
            lQtr = 254
        ElseIf iWeek = 35 Then
            lQtr = 145
        ElseIf iWeek = 36 Then
            lQtr = 166
        ElseIf iWeek = 37 Then
            lQtr = 93
        ElseIf iWeek = 38 Then
            lQtr = 67
        ElseIf iWeek = 39 Then
            lQtr = 78
        ElseIf iWeek = 40 Then
            lQtr = 72
        ElseIf iWeek = 41 Then
            lQtr = 160
        ElseIf iWeek = 42 Then
            lQtr = 83
        ElseIf iWeek = 43 Then
            lQtr = 83
        ElseIf iWeek = 44 Then
            lQtr = 129
        ElseIf iWeek = 45 Then
            lQtr = 145
        ElseIf iWeek = 46 Then
            lQtr = 129
        ElseIf iWeek = 47 Then
            lQtr = 248
        ElseIf iWeek = 48 Then
            lQtr = 181
        ElseIf iWeek = 49 Then
            lQtr = 67
        ElseIf iWeek = 50 Then
            lQtr = 65
        ElseIf iWeek = 51 Then
            lQtr = 181
        ElseIf iWeek = 52 Then
            lQtr = 354
        End If
        GetGuests = lQtr
    End Function

End Module
