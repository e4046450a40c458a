Partial Module modAILogic
    Public Sub ResolveTurn()

        Dim intLoopC As Short
        Dim intLoopC2 As Short
        Dim intProjNum As Short
        Dim blnProjectAI As Boolean
        Dim blnToys As Boolean
        Dim blnContinue As Boolean
        Dim intCapCheck As Short
        Dim shtDevelop As Short
        Dim shtOpenProjects As Short
        Dim shtProjNum As Short
        Dim lngProjectVisitors As Long
        Dim lngCapacity As Long
        Dim lngLOCAdd As Long

        For intLoopC = 1 To CompanyList.Count
            If CompanyList(intLoopC).IsHuman = False Then

                blnContinue = True
                ' A company whose debt is larger than its available credit line makes no decisions
                ' this turn.
                If CompanyList(intLoopC).Money < 0 And CompanyList(intLoopC).LOCAvail < (CompanyList(intLoopC).Money * -1) Then
                    blnContinue = False
                End If

                If blnContinue = True Then

                    'If the first turn, adjust the toys at the attractions.
                    If GameFile.TurnNum = 1 Then
                        AIAdjustToys(intLoopC)
                    End If

                    'Set up various flags.
                    AISetUpTurn(intLoopC)

                    'Check if they will want to build or adjust toys at any park.
                    For intLoopC2 = 1 To 4
                        ' These values are reset for each project type, so one type's result never
                        ' carries into the next.
                        blnProjectAI = False
                        blnToys = False
                        shtOpenProjects = 0
                        lngProjectVisitors = 0
                        lngCapacity = 0
                        shtProjNum = 0
                        'The AI only looks at expanding from week 26 on.
                        If GameFile.GameWeek >= 26 Then
                            'Total up the weekly guests and the capacity of the open projects of this type.
                            For intCapCheck = 1 To ProjectList.Count
                                If ProjectList(intCapCheck).ProjectType = intLoopC2 And ProjectList(intCapCheck).ProjectOwner = CompanyList(intLoopC).CompanyID And ProjectList(intCapCheck).TurnCompleted > 0 Then
                                    shtOpenProjects = shtOpenProjects + 1
                                    ' Each week adds its guests divided by 7 and the full capacity
                                    ' once, so both totals cover the same span of weeks. From week
                                    ' 26 at least 25 weeks are summed.
                                    For intProjNum = 1 To GameFile.GameWeek - 1
                                        lngProjectVisitors = lngProjectVisitors + Int(ProjectList(intCapCheck).GetProjectRev_Guests(intProjNum) / 7)
                                        lngCapacity = lngCapacity + ProjectList(intCapCheck).Capacity
                                    Next
                                End If
                            Next

                            If lngCapacity = 0 Then
                                'No open projects of this type, so there is only a small chance to build one,
                                'based on the market as a whole.
                                shtDevelop = Int(Rnd() * 100) + 1
                                If shtDevelop <= 10 Then
                                    ' The market test uses 3 percent of MaxVisitors against the
                                    ' capacity of every company's projects of this type, open or
                                    ' not. With 1,000,000 MaxVisitors that is 30,000, so
                                    ' attractions build only while total capacity is at most
                                    ' 40,000.
                                    lngProjectVisitors = GameFile.MaxVisitors * 0.03
                                    lngCapacity = 0
                                    For intCapCheck = 1 To ProjectList.Count
                                        If ProjectList(intCapCheck).ProjectType = intLoopC2 Then
                                            lngCapacity = lngCapacity + ProjectList(intCapCheck).Capacity
                                        End If
                                    Next
                                    If intLoopC2 = 1 Then
                                        If lngProjectVisitors >= lngCapacity * 0.75 Then
                                            blnProjectAI = True
                                        End If
                                    ElseIf intLoopC2 = 2 Or intLoopC2 = 4 Then
                                        If lngProjectVisitors * 0.14 >= lngCapacity * 0.75 Then
                                            blnProjectAI = True
                                        End If
                                    ElseIf lngProjectVisitors / 8 >= lngCapacity Then
                                        blnProjectAI = True
                                    End If
                                End If
                            ElseIf lngProjectVisitors / lngCapacity * 100 > 100 - CompanyList(intLoopC).BuildAgr * 3 Then
                                blnProjectAI = True
                                'If we have a project under construction, don't build something new
                                'until it opens.
                                For intCapCheck = 1 To ProjectList.Count
                                    ' An owned project of this type that is not finished yet
                                    ' blocks a new one until it opens.
                                    If ProjectList(intCapCheck).ProjectType = intLoopC2 And ProjectList(intCapCheck).ProjectOwner = CompanyList(intLoopC).CompanyID And ProjectList(intCapCheck).TurnCompleted = 0 Then
                                        blnProjectAI = False
                                    End If
                                Next
                                If blnProjectAI Then
                                    For intCapCheck = 1 To ProjectList.Count
                                        If ProjectList(intCapCheck).ProjectType = intLoopC2 And ProjectList(intCapCheck).ProjectOwner = CompanyList(intLoopC).CompanyID And ProjectList(intCapCheck).TurnCompleted > 0 Then
                                            ' Any attraction still under construction at an open
                                            ' project of this type stops the build. Setting the
                                            ' counter to 1000 ends the scan at the first one.
                                            For intProjNum = 1 To 1000
                                                If ProjectList(intCapCheck).GetAttractionID(intProjNum) > 0 Then
                                                    If AttractionList(ProjectList(intCapCheck).GetAttractionID(intProjNum)).TurnCompleted = 0 Then
                                                        blnProjectAI = False
                                                        intProjNum = 1000
                                                    End If
                                                End If
                                            Next
                                        End If
                                    Next
                                End If
                            End If
                        End If

                        If intLoopC2 <> 3 Then
                            'Decrease the chance by 10 percent for each project type.
                            If blnProjectAI And intLoopC2 <> 1 Then
                                shtDevelop = Int(Rnd() * 100) + 1
                                ' Resorts pass with (ProjectInt - 2) * 10 percent and arenas with
                                ' (ProjectInt - 4) * 10, so ProjectInt 7 gives 50 and 30. At or
                                ' below the type number the roll always fails.
                                If shtDevelop > (CompanyList(intLoopC).ProjectInt - intLoopC2) * 10 Then blnProjectAI = False
                            End If

                            If blnProjectAI Then
                                'If we will build, determine which park and also whether we can build or not.
                                For intCapCheck = 1 To ProjectList.Count
                                    'Make sure project belongs to the company, then set the project
                                    'number to it based on land available.
                                    If ProjectList(intCapCheck).ProjectType = intLoopC2 And ProjectList(intCapCheck).ProjectOwner = CompanyList(intLoopC).CompanyID Then
                                        ' Only owned projects below the land limit for their type
                                        ' qualify, and the last one in the list wins.
                                        If intLoopC2 = 1 Then
                                            'Attractions
                                            If ProjectList(intCapCheck).LandOwned < 6450000 Then shtProjNum = intCapCheck
                                        ElseIf intLoopC2 = 2 Then
                                            'Resorts
                                            If ProjectList(intCapCheck).LandOwned < 3870000 Then shtProjNum = intCapCheck
                                        ElseIf intLoopC2 = 4 Then
                                            'Arena
                                            If ProjectList(intCapCheck).LandOwned < 7740000 Then shtProjNum = intCapCheck
                                        End If
                                    End If
                                Next
                                'Now, if there is land to build on, keep blnProjectAI true.
                                'Otherwise set blnToys to true, and blnProjectAI to false
                                If shtProjNum > 0 Then
                                    ' With no qualifying project the company adjusts toys instead
                                    ' of building.
                                    blnProjectAI = True
                                    blnToys = False
                                Else
                                    blnProjectAI = False
                                    blnToys = True
                                End If
                            End If
                        ElseIf intLoopC2 = 3 Then
                            'Parks only get their toys adjusted.
                            If blnProjectAI Then
                                shtDevelop = Int(Rnd() * 100) + 1
                                ' Parks never build. A passed roll of ProjectInt * 10 percent only
                                ' turns into a toy adjustment.
                                If shtDevelop > (CompanyList(intLoopC).ProjectInt * 10) Then blnProjectAI = False
                            End If

                            If blnProjectAI Then
                                blnToys = True
                                blnProjectAI = False
                            End If
                        End If

                        'Now, what should we do?  Build, adjust toys, or just skip it!
                        If blnProjectAI Then
                            ' shtProjNum is an index into ProjectList, and it is always above 0
                            ' here.
                            AIBuildDev(shtProjNum)
                        ElseIf blnToys Then
                            'Use toy adjustment code based on project type.
                            If intLoopC2 = 1 Then
                                'Attractions
                                AIAdjustToys(intLoopC)
                            ElseIf intLoopC2 = 2 Then
                                'Resorts
                                AIAdjustToys2(intLoopC)
                            ElseIf intLoopC2 = 3 Then
                                'Parks
                                AIAdjustToys3(intLoopC)
                            ElseIf intLoopC2 = 4 Then
                                'Arena
                                AIAdjustToys4(intLoopC)
                            End If
                        End If
                    Next

                End If
                ' This top-up sits outside the solvency check, so it also runs for companies that
                ' skipped their decisions.
                If CompanyList(intLoopC).LOCAvail < 500000000 Then
                    'If available LOC is below 500000000, set it to 500000000 so projects and financing will be more developed.
                    lngLOCAdd = 500000000 - CompanyList(intLoopC).LOCAvail
                    If CompanyList(intLoopC).Money > lngLOCAdd Then
                        'Make sure we get the LOC on there
                        CompanyList(intLoopC).Money = CompanyList(intLoopC).Money - lngLOCAdd
                        CompanyList(intLoopC).LOCAvail = 500000000
                    Else
                        'If less cash then funds to max out, just add that in.
                        CompanyList(intLoopC).LOCAvail = CompanyList(intLoopC).LOCAvail + CompanyList(intLoopC).Money
                        CompanyList(intLoopC).Money = 0
                    End If
                End If
            Else
                ' Human companies are resolved here only while their debt is covered by their
                ' credit line.
                blnContinue = True
                If CompanyList(intLoopC).Money < 0 And CompanyList(intLoopC).LOCAvail < (CompanyList(intLoopC).Money * -1) Then
                    blnContinue = False
                End If
                If blnContinue = True Then
                    '4.0: Cleaned up the code on the AI Company Resolve to hide a lot of
                    '  junk in other functions that serves the same purpose for both AI
                    '  and the player.
                    AIResolveCompany(intLoopC)
                End If
            End If

        Next

    End Sub

End Module
