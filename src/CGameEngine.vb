Option Strict Off
Option Explicit On

''' <summary>
''' Runs one game week. InitializeSim scores and ranks projects, Make_Customer_Itineraries
''' builds customer groups and books ride-project rooms, and Make_LOC_Resort_Trip sends parties
''' to venues day by day. Arrays are used from index 1, with wealth slots from 0. Project and
''' attraction IDs are used directly as indexes into ProjectList, AttractionList and the copy
''' arrays, so IDs must equal list positions.
''' </summary>
Public Class CGameEngine

    Private Declare Function GetTickCount Lib "kernel32" () As System.Int64

    'Project Variables - folks that play the game
    Private i_Projects_Humans As Short
    ''' <summary>
    ''' Count of type 2 projects copied this week. InitializeSim zeroes it and raises it once for
    ''' each qualifying project before that project's copy is written. The same value then bounds
    ''' every loop over u_Projects_AI_Data and row 2 of d_Projects_SortArray, here and in the -2
    ''' ranking of Make_LOC_Resort_Trip. When it is 0 that ranking loop and both sorts do nothing,
    ''' LOC_Rank(1) stays 0, and a party on a -2 day is sent nowhere.
    ''' </summary>
    Private i_Projects_AI As Short
    ''' <summary>
    ''' Count of type 3 projects copied this week, and so the length of the ranking held in
    ''' i_Projects_SortOrder. The sort below, the room search and the room-income pass in
    ''' Make_Customer_Itineraries, and the stay pass at the end of Make_LOC_Resort_Trip all run from
    ''' 1 to this value. None of them look at slots left over from an earlier call.
    ''' </summary>
    Private i_Projects_Rides As Short
    ''' <summary>
    ''' Count of type 4 projects, the bound for u_Projects_Zoos_Data and row 4 of the score array.
    ''' The -4 branch of Make_LOC_Resort_Trip ranks exactly this many entries. When it is 0, every
    ''' LOC_Rank entry stays at the 0 it was cleared to, the highest-rank scan finds nothing above
    ''' 0, and a party on a feature day goes nowhere.
    ''' </summary>
    Private i_Projects_Resorts As Short
    ''' <summary>
    ''' Number of attractions copied. It is zeroed with the project counters and rises in step with
    ''' the AttractionList loop, so it ends equal to AttractionList.Count. The copies themselves are
    ''' written by list position.
    ''' </summary>
    Private i_Attractions_Count As Short
    ''' <summary>
    ''' The row is the project type (1 to 4) and the column is the project's slot in the
    ''' matching copy array. Only row 3 is sorted.
    ''' </summary>
    Private d_Projects_SortArray(4, 500) As Double
    ''' <summary>
    ''' Sort buffers for the ride projects, holding score and slot in u_Projects_Rides_Data. The
    ''' same swaps keep them in step, so position 1 holds the best after sorting.
    ''' </summary>
    Private d_Projects_SortOrder(500) As Double
    ''' <summary>
    ''' Holds copy slot numbers, not ProjectIDs. The booking loop and the stay pass reach a project
    ''' through u_Projects_Rides_Data(i_Projects_SortOrder(k)) and only then read its ProjectID.
    ''' Positions above i_Projects_Rides are reset to 0 on each call, and no loop reads past
    ''' i_Projects_Rides.
    ''' </summary>
    Private i_Projects_SortOrder(500) As Short
    ''' <summary>
    ''' The first index is the rank position in i_Projects_SortOrder, not the project slot; the
    ''' second is wealth 0 to 5. It counts people from parties with TimeInPark 2 that booked a
    ''' room.
    ''' </summary>
    Private i_GuestsStay_Total(500, 5) As Integer
    ''' <summary>
    ''' Same layout, counting people from parties with TimeInPark 1 or 2 that booked a room. The
    ''' stay pass at the end of Make_LOC_Resort_Trip adds both arrays, so a TimeInPark 2 party
    ''' is served twice.
    ''' </summary>
    Private i_AttractionAdv_SortArray(500, 5) As Integer
    ''' <summary>
    ''' Slot 0 holds every person generated this week. Slots 1 to 5 hold party members booked
    ''' into ride-project rooms, per owning company.
    ''' </summary>
    Private l_AttractionAdv_Totals(5) As Long
    ''' <summary>
    ''' Decayed advertising total for every project that passes QualifiesAs as type 1. It is a sum
    ''' of money spent, not of people. Each type 1 project's own decayed sum is divided by it to
    ''' give a share of 25 ranking points. When the total is 0 the ad term is skipped rather than
    ''' divided.
    ''' </summary>
    Private l_TotalGuests_Thys As Long
    ''' <summary>
    ''' The same decayed advertising total for qualifying type 2 projects, used as the divisor for
    ''' the ad points in row 2. It is rebuilt from 0 on every InitializeSim call.
    ''' </summary>
    Private l_TotalGuests_Luxs As Long
    ''' <summary>
    ''' The same total for qualifying type 3 projects. The per-project sums in the type 3 branch are
    ''' truncated week by week in the same way, so a single advertiser's sum equals this total. That
    ''' advertiser gets a share of exactly 1, which is the full 25 points before the price division.
    ''' </summary>
    Private l_TotalGuests_Locs As Long
    ''' <summary>
    ''' The same total for qualifying type 4 projects, used as the divisor for the ad points in row
    ''' 4.
    ''' </summary>
    Private l_TotalGuests_Spcs As Long
    ''' <summary>
    ''' Copies of qualifying projects: type 1 here, then types 2, 3 and 4 in the next three
    ''' arrays. At most 100 qualifying projects of types 1, 2 and 4 fit, and 500 of type 3; slot
    ''' 0 is never used.
    ''' </summary>
    Private u_Projects_Humans_Data(100) As Project_Input
    ''' <summary>
    ''' Type 2 copies, filled from slot 1 in ProjectList order. Only slots that receive a new copy
    ''' are initialized, so slots above i_Projects_AI can still hold data from an earlier call.
    ''' Every reader stops at the counter.
    ''' </summary>
    Private u_Projects_AI_Data(100) As Project_Input
    ''' <summary>
    ''' Type 3 copies. Their NumRooms is the booking stock that Make_Customer_Itineraries draws down
    ''' by one room per party. After booking it holds the rooms left, and the room-income pass
    ''' subtracts that from the ProjectList room count to get rooms sold.
    ''' </summary>
    Private u_Projects_Rides_Data(500) As Project_Input
    ''' <summary>
    ''' Type 4 copies. Their Price includes the prices of attractions above type 5, so the -4
    ''' ranking divides by a larger figure than the gate price, which is taken from ProjectList.
    ''' </summary>
    Private u_Projects_Zoos_Data(100) As Project_Input
    ''' <summary>
    ''' Indexed by AttractionList position, which every lookup treats as the attraction ID.
    ''' Holds up to 5000.
    ''' </summary>
    Private u_Attractions_Data(5000) As Attraction_Input

    'Customer Variables
    Private l_GuestsCostToStay As Long
    Private l_GuestsCostIncome As Long

    ''' <summary>
    ''' The one test used both for the advertising totals and for routing projects into the copy
    ''' arrays, so both count the same projects. It reads the live ProjectList entry, so it sees the
    ''' Capacity rebuilt at the top of InitializeSim; before that rebuild it would see whatever
    ''' Capacity was stored earlier. Example: a type 3 project with NumRooms 0 gets Capacity 0 from
    ''' the rebuild and fails here. It then gets no copy, no score and no bookings.
    ''' </summary>
    Private Function QualifiesAs(ByVal projectIndex As Short, ByVal projectType As Short) As Boolean
        With ProjectList.Item(projectIndex)
            ' And evaluates all four comparisons every time. The result is True only when the type
            ' matches and the completion turn, owner and capacity are all above 0.
            Return .ProjectType = projectType And .TurnCompleted > 0 And .ProjectOwner > 0 And .Capacity > 0
        End With
    End Function

    'Start of Sim - resets everything
    Public Sub InitializeSim()
        ' Entry point of a week's run, and the order matters. Capacities are rebuilt first
        ' because qualification needs Capacity > 0. Ride projects are ranked before
        ' Make_Customer_Itineraries books rooms in that order. Booking must finish before
        ' Make_LOC_Resort_Trip reads the stay counts.
        Dim g As Double
        ' Swap temporary for the descending bubble sort of the ride-project scores near the end of
        ' this method.
        Dim t_Rank As Double
        ' Decay weight in percent for the per-project advertising sums inside each type branch. It
        ' starts at 100 and loses 5 each week, reaching 0 after 20 weeks.
        Dim x_PercentLeft As Short
        ' One attraction's contribution to its host's capacity. It is reset to 0 for each
        ' attraction, so an attraction that fails the test adds nothing.
        Dim TempCapacity As Integer
        ' x_Percent is the decay weight for the four totals loops. i, c and j are loop indexes; j
        ' is also reused inside the type branches for the attraction scans while i walks
        ' ProjectList. pos_array carries a slot number through each sort swap.
        Dim x_Percent, i, c, j, pos_array As Short
        ' One project's decayed advertising sum, compared with its type's total to give the ad
        ' share. It is set to 0 before each project's week loop.
        Dim l_AdvGuests As Long
        Dim End_Of_Game As Short
        ' The project count is read once, for the capacity reset loop only; the later loops read
        ' ProjectList.Count directly.
        End_Of_Game = ProjectList.Count

        'set the capacity to zero (safeguard)
        For i = 1 To End_Of_Game
            ' Type 3 projects start from their room count and, by the test below, take nothing
            ' from their attractions. Every other type starts at 0 and sums attraction
            ' capacity.
            ProjectList.Item(i).Capacity = 0
            ' A type 3 project's capacity is its full room count even while it is building. The
            ' 90% room cut further down applies only to the copy's NumRooms, so QualifiesAs and
            ' the stored Capacity both see the uncut figure.
            If ProjectList.Item(i).ProjectType = 3 Then
                ProjectList.Item(i).Capacity = ProjectList.Item(i).NumRooms
            End If
        Next i
        ' Second half of the capacity rebuild. Here capacity is only ever added to, never
        ' assigned. This loop must therefore run after the reset above, or last week's capacity
        ' would be counted again. Each attraction adds to the project named by its InProject,
        ' whatever order AttractionList is in.
        For i = 1 To AttractionList.Count
            TempCapacity = 0
            ' Example: a finished type 2 attraction of capacity 400 in a finished host gives
            ' Int(400 × 1.1) = 440. Scaling by type then gives Int(440 × 0.75) = 330, which is
            ' added to the host's capacity.
            With AttractionList.Item(i)
                ' VB's And does not short-circuit, so ProjectList.Item(.InProject) is read for
                ' every attraction, unowned or unfinished ones included. InProject must always
                ' be a valid project index.
                If .TurnsLeft = 0 And .AttractionOwner > 0 And ProjectList.Item(.InProject).ProjectType <> 3 Then
                    ' The host's TurnsLeft, not the attraction's, chooses between 110% and 90%.
                    ' The attraction itself must already have TurnsLeft 0 to reach this test.
                    If ProjectList.Item(.InProject).TurnsLeft = 0 Then
                        ' A finished host gives 110% of the attraction's capacity and a host
                        ' still building gives 90%, each truncated: capacity 1000 becomes 1100
                        ' or 900.
                        TempCapacity = Int(.AttractionCapacity * 1.1)
                    Else
                        TempCapacity = Int(.AttractionCapacity * 0.9)
                    End If

                    ' The result is then scaled by attraction type. Types 1 and 4 count 0.5%,
                    ' types 2 and 5 count 75%, type 3 and types 10 and up count in full, and
                    ' types 6 to 9 count 150%. Example: 1100 of type 1 adds Int(5.5) = 5, and
                    ' of type 2 adds 825.
                    If .AttractionType = 1 Or .AttractionType = 4 Then
                        TempCapacity = Int(TempCapacity * 0.005)
                    ElseIf .AttractionType = 2 Or .AttractionType = 5 Then
                        TempCapacity = Int(TempCapacity * 0.75)
                    ElseIf .AttractionType = 3 Then
                        TempCapacity = TempCapacity
                    ' Types 1 to 5 are caught by the tests above, so this bound only separates
                    ' types 6 to 9 from types 10 and up.
                    ElseIf .AttractionType <= 9 Then
                        TempCapacity = Int(TempCapacity * 1.5)
                    Else
                        TempCapacity = TempCapacity
                    End If
                End If

                ' Runs for every attraction. TempCapacity stays 0 when the test above fails,
                ' so those attractions add nothing.
                ProjectList.Item(.InProject).Capacity = ProjectList.Item(.InProject).Capacity + TempCapacity
            End With
        Next i

        'Calculate Total Guests
        'Thyone's
        l_TotalGuests_Thys = 0
        ' These totals read ProjectList directly and count only projects that pass the same
        ' qualifying test used below, so they match this week's copies.
        For j = 1 To ProjectList.Count
            ' The weight restarts at 100 for each project, so every project's newest week counts
            ' in full.
            x_Percent = 100
            ' Weighted sum of advertising over at most the last 20 weeks. This week counts
            ' 100% and each earlier week 5 points less. After the 5% week, z is forced to 1 so
            ' Next ends the loop. Each term is truncated. Example: 1000 spent this week and
            ' 1000 last week gives 1000 + 950 = 1950. The copy loops fill weeks 1 to 52 only.
            For z As Integer = GameFile.GameWeek To 1 Step -1
                ' AndAlso skips the advertising read when the project does not qualify. The
                ' qualification check sits inside the week loop and is repeated for each week, but
                ' its answer does not change between weeks. With GameWeek 0 the week loop does not
                ' run and the total stays 0.
                If QualifiesAs(j, 1) AndAlso ProjectList.Item(j).GetProjectCosts_Advertising(z) > 0 Then
                    ' Each term is truncated on its own, exactly as the type branches build
                    ' l_AdvGuests. The per-project sums for one type therefore add up to this
                    ' total, their shares add up to 1, and the truncated ad points across that
                    ' type add up to at most 25.
                    l_TotalGuests_Thys = l_TotalGuests_Thys + Int(ProjectList.Item(j).GetProjectCosts_Advertising(z) * (x_Percent / 100))
                End If
                x_Percent = x_Percent - 5
                ' Setting z to 1 makes Next step it to 0, below the end value, so the loop stops
                ' after the 5% week. With GameWeek 30 the weeks counted are 30 down to 11. With
                ' GameWeek 8 all eight weeks count, weighted 100% down to 65%.
                If x_Percent = 0 Then z = 1
            Next z
        Next j

        'Luxor's
        l_TotalGuests_Luxs = 0
        ' Type 2 total, built the same way. l_TotalGuests_Luxs becomes the divisor for the ad
        ' points in row 2.
        For j = 1 To ProjectList.Count
            x_Percent = 100
            For z As Integer = GameFile.GameWeek To 1 Step -1
                If QualifiesAs(j, 2) AndAlso ProjectList.Item(j).GetProjectCosts_Advertising(z) > 0 Then
                    l_TotalGuests_Luxs = l_TotalGuests_Luxs + Int(ProjectList.Item(j).GetProjectCosts_Advertising(z) * (x_Percent / 100))
                End If
                x_Percent = x_Percent - 5
                If x_Percent = 0 Then z = 1
            Next z
        Next j

        'Locs
        l_TotalGuests_Locs = 0
        ' Type 3 total. It must be complete before the type 3 branch below divides by it, which is
        ' why all four totals are built before the routing loop starts.
        For j = 1 To ProjectList.Count
            x_Percent = 100
            For z As Integer = GameFile.GameWeek To 1 Step -1
                If QualifiesAs(j, 3) AndAlso ProjectList.Item(j).GetProjectCosts_Advertising(z) > 0 Then
                    l_TotalGuests_Locs = l_TotalGuests_Locs + Int(ProjectList.Item(j).GetProjectCosts_Advertising(z) * (x_Percent / 100))
                End If
                x_Percent = x_Percent - 5
                If x_Percent = 0 Then z = 1
            Next z
        Next j

        'LuCCs
        l_TotalGuests_Spcs = 0
        ' Type 4 total, the divisor for the ad points in row 4.
        For j = 1 To ProjectList.Count
            x_Percent = 100
            For z As Integer = GameFile.GameWeek To 1 Step -1
                If QualifiesAs(j, 4) AndAlso ProjectList.Item(j).GetProjectCosts_Advertising(z) > 0 Then
                    l_TotalGuests_Spcs = l_TotalGuests_Spcs + Int(ProjectList.Item(j).GetProjectCosts_Advertising(z) * (x_Percent / 100))
                End If
                x_Percent = x_Percent - 5
                If x_Percent = 0 Then z = 1
            Next z
        Next j

        'Reset arrays/counters/variables
        For i = 1 To 4
            ' Scores are built with +, so every slot must start at 0 each call. Type 3 instead
            ' assigns its first term.
            For c = 1 To 500
                d_Projects_SortArray(i, c) = 0
            Next c
        Next i

        'counters
        i_Projects_Humans = 0
        ' The counters double as next-slot pointers. Each is raised before its copy is written, so
        ' the first project of a type lands in slot 1 and slot 0 stays unused.
        i_Projects_AI = 0
        i_Projects_Rides = 0
        i_Projects_Resorts = 0
        ' The attraction counter is reset here and counted up again by the attraction copy loop
        ' below.
        i_Attractions_Count = 0

        'sort projects into the arrays
        For i = 1 To ProjectList.Count
            ' A project qualifies only when it has a completion turn, an owner and capacity
            ' from above. Anything else gets no copy and no customers this week.
            If QualifiesAs(i, 1) Then 'THY
                ' Copy slots follow ProjectList order but skip the other types, so they seldom
                ' equal ProjectList positions. If positions 2 and 5 are the only qualifying type 1
                ' projects, they fill slots 1 and 2. ProjectID is copied so later code can find
                ' the live project again.
                i_Projects_Humans = i_Projects_Humans + 1

                ' Initialize runs on the slot before any field is written. The array members are
                ' then written by index, so they must hold at least 52 weeks of each series, 1000
                ' attraction slots and 50 zone names.
                u_Projects_Humans_Data(i_Projects_Humans).Initialize()

                ' Every field is read from the live project. Later changes made to the copy, such
                ' as the travel-agent price sum in this branch or the room cut for type 3, never
                ' flow back into ProjectList.
                With ProjectList.Item(i)
                    u_Projects_Humans_Data(i_Projects_Humans).AdvWeek = .AdvWeek
                    u_Projects_Humans_Data(i_Projects_Humans).Arcade = .Arcade
                    ' This is the capacity rebuilt at the top of this method. Make_LOC_Resort_Trip
                    ' stops ranking a project once the day's head count for it reaches this
                    ' figure.
                    u_Projects_Humans_Data(i_Projects_Humans).Capacity = .Capacity
                    u_Projects_Humans_Data(i_Projects_Humans).CleanDays = .CleanDays
                    u_Projects_Humans_Data(i_Projects_Humans).CleanPoints = .CleanPoints
                    u_Projects_Humans_Data(i_Projects_Humans).DeluxePool = .DeluxePool
                    u_Projects_Humans_Data(i_Projects_Humans).HoursOpen = .HoursOpen
                    u_Projects_Humans_Data(i_Projects_Humans).LandAvail = .LandAvail
                    u_Projects_Humans_Data(i_Projects_Humans).LandOwned = .LandOwned
                    u_Projects_Humans_Data(i_Projects_Humans).LandUsed = .LandUsed
                    u_Projects_Humans_Data(i_Projects_Humans).LTQ = .LTQ
                    u_Projects_Humans_Data(i_Projects_Humans).MaintStaff = .MaintStaff
                    u_Projects_Humans_Data(i_Projects_Humans).MaintWage = .MaintWage
                    u_Projects_Humans_Data(i_Projects_Humans).NumRooms = .NumRooms
                    u_Projects_Humans_Data(i_Projects_Humans).PoolSF = .PoolSF
                    ' Copied unchanged here and raised by g further down. Only the copy carries
                    ' the raised price.
                    u_Projects_Humans_Data(i_Projects_Humans).Price = .Price
                    u_Projects_Humans_Data(i_Projects_Humans).ProjectCost = .ProjectCost
                    ' Make_LOC_Resort_Trip stores this ID in arrproject and then uses it both as a
                    ' ProjectList index and as a Cust_Ride index.
                    u_Projects_Humans_Data(i_Projects_Humans).ProjectID = .ProjectID
                    u_Projects_Humans_Data(i_Projects_Humans).ProjectName = .GetProjectName
                    u_Projects_Humans_Data(i_Projects_Humans).ProjectOwner = .ProjectOwner
                    u_Projects_Humans_Data(i_Projects_Humans).ProjectType = .ProjectType
                    u_Projects_Humans_Data(i_Projects_Humans).QualityLevel = .QualityLevel
                    u_Projects_Humans_Data(i_Projects_Humans).ServiceStaff = .ServiceStaff
                    u_Projects_Humans_Data(i_Projects_Humans).ServiceWage = .ServiceWage
                    u_Projects_Humans_Data(i_Projects_Humans).Spa = .Spa
                    u_Projects_Humans_Data(i_Projects_Humans).Spacing = .Spacing
                    u_Projects_Humans_Data(i_Projects_Humans).SpaRating = .SpaRating
                    u_Projects_Humans_Data(i_Projects_Humans).STQ = .STQ
                    u_Projects_Humans_Data(i_Projects_Humans).ThemeLevel = .ThemeLevel
                    u_Projects_Humans_Data(i_Projects_Humans).TurnCompleted = .TurnCompleted
                    u_Projects_Humans_Data(i_Projects_Humans).TurnsLeft = .TurnsLeft
                    u_Projects_Humans_Data(i_Projects_Humans).TurnStarted = .TurnStarted

                    u_Projects_Humans_Data(i_Projects_Humans).Parade = .Parade
                    u_Projects_Humans_Data(i_Projects_Humans).Fireworks = .Fireworks
                    u_Projects_Humans_Data(i_Projects_Humans).WaterPageant = .WaterPageant
                    u_Projects_Humans_Data(i_Projects_Humans).LaserShow = .LaserShow

                    ' Copies weeks 1 to 52 of each cost and revenue series. The advertising decay
                    ' loops in this method read the same figures from ProjectList, not from this
                    ' copy.
                    For c = 1 To 52
                        u_Projects_Humans_Data(i_Projects_Humans).ProjectCosts_Advertising(c) = .GetProjectCosts_Advertising(c)
                        u_Projects_Humans_Data(i_Projects_Humans).ProjectCosts_GenStaff(c) = .GetProjectCosts_GenStaff(c)
                        u_Projects_Humans_Data(i_Projects_Humans).ProjectCosts_Maint(c) = .GetProjectCosts_Maint(c)
                        u_Projects_Humans_Data(i_Projects_Humans).ProjectCosts_OpHours(c) = .GetProjectCosts_OpHours(c)
                        u_Projects_Humans_Data(i_Projects_Humans).ProjectCosts_Ops(c) = .GetProjectCosts_Ops(c)
                        u_Projects_Humans_Data(i_Projects_Humans).ProjectCosts_Service(c) = .GetProjectCosts_Service(c)
                        u_Projects_Humans_Data(i_Projects_Humans).ProjectRev_Guests(c) = .GetProjectRev_Guests(c)
                        u_Projects_Humans_Data(i_Projects_Humans).ProjectRev_Sales(c) = .GetProjectRev_Sales(c)
                    Next c
                    ' All 1000 attraction slots are copied, zeros included, so the copy's list
                    ' ends at the same first zero that every later scan stops on.
                    For c = 1 To 1000
                        u_Projects_Humans_Data(i_Projects_Humans).AttractionID(c) = .GetAttractionID(c)
                    Next c
                    For c = 1 To 50
                        u_Projects_Humans_Data(i_Projects_Humans).ZoneName(c) = .GetZoneName(c)
                    Next c

                    'see if the resort has travel agent ride first
                    g = 0
                    ' Adds the prices of attractions of type 10 and up to the copy's price
                    ' only, and that raised price feeds the ranking in Make_LOC_Resort_Trip.
                    ' The ProjectList entry keeps its own price, which is what the gate charge
                    ' uses. The scan stops at the first zero ID, so attraction IDs must be
                    ' packed from slot 1.
                    For j = 1 To 1000
                        ' Each nonzero ID is used directly as an AttractionList index, so it must
                        ' lie between 1 and AttractionList.Count.
                        If .GetAttractionID(j) > 0 Then
                            With AttractionList.Item(.GetAttractionID(j))
                                ' Only attractions of type 10 and up count here; attractions of
                                ' types up to 9 leave the copy's price alone.
                                If .AttractionType >= 10 Then
                                    If .AttractionPrice > 0 Then
                                        g = g + .AttractionPrice
                                    End If
                                End If
                            End With
                        Else
                            j = 1000
                        End If
                    Next j
                    ' Example: a gate price of 40 with two type 10+ attractions priced 5 and 7
                    ' gives a copy price of 52. Attractions priced 0 or less add nothing, so a
                    ' negative price cannot lower the total.
                    u_Projects_Humans_Data(i_Projects_Humans).Price = u_Projects_Humans_Data(i_Projects_Humans).Price + g

                    ' This per-project decay repeats the totals loop for this one project, so its
                    ' sum is exactly one term of l_TotalGuests_Thys.
                    x_PercentLeft = 100
                    l_AdvGuests = 0
                    For z As Integer = GameFile.GameWeek To 1 Step -1
                        If .GetProjectCosts_Advertising(z) > 0 Then
                            l_AdvGuests = l_AdvGuests + Int(.GetProjectCosts_Advertising(z) * (x_PercentLeft / 100))
                        End If
                        x_PercentLeft = x_PercentLeft - 5
                        If x_PercentLeft = 0 Then z = 1
                    Next z
                    'see if percentage has to be determined
                    If l_TotalGuests_Thys > 0 Then
                        'determine percent each resort is of the whole
                        d_Projects_SortArray(1, i_Projects_Humans) = d_Projects_SortArray(1, i_Projects_Humans) + Int((l_AdvGuests / l_TotalGuests_Thys) * 25)
                    End If
                    ' Example: an ad share of 1950 out of 7800 added Int(6.25) = 6 just above.
                    ' Here CleanPoints 80 adds 8 and STQ+LTQ of 150 adds 15.
                    d_Projects_SortArray(1, i_Projects_Humans) = d_Projects_SortArray(1, i_Projects_Humans) + Int((10 * .CleanPoints) / 100) + Int((10 * (.STQ + .LTQ)) / 100)
                    ' Spacing values other than 0 and 2 leave the score unchanged.
                    If .Spacing = 0 Then 'crowded
                        ' Spacing 0 costs 5 points and spacing 2 gains 5, so the two differ by 10
                        ' points.
                        d_Projects_SortArray(1, i_Projects_Humans) = d_Projects_SortArray(1, i_Projects_Humans) - 5
                    ElseIf .Spacing = 2 Then 'open
                        d_Projects_SortArray(1, i_Projects_Humans) = d_Projects_SortArray(1, i_Projects_Humans) + 5
                    End If

                    ' Show bonuses for types 1 to 3 are parade 2, fireworks 10, laser 5 and
                    ' water pageant 7. Type 4 uses 2, 4, 6 and 8 instead.
                    If .Parade Then
                        ' Each flag adds on its own, so a project running all four shows gains 24
                        ' points here. The type 4 weights add up to 20.
                        d_Projects_SortArray(1, i_Projects_Humans) = d_Projects_SortArray(1, i_Projects_Humans) + 2
                    End If
                    If .Fireworks Then
                        d_Projects_SortArray(1, i_Projects_Humans) = d_Projects_SortArray(1, i_Projects_Humans) + 10
                    End If
                    If .LaserShow Then
                        d_Projects_SortArray(1, i_Projects_Humans) = d_Projects_SortArray(1, i_Projects_Humans) + 5
                    End If
                    If .WaterPageant Then
                        d_Projects_SortArray(1, i_Projects_Humans) = d_Projects_SortArray(1, i_Projects_Humans) + 7
                    End If
                End With
            ElseIf QualifiesAs(i, 2) Then 'LUX
                ' Type 2 branch. The copy, travel-agent sum, ad share, spacing points and show
                ' points follow the type 1 branch. Only the copy array, the counter and the score
                ' row differ.
                i_Projects_AI = i_Projects_AI + 1

                u_Projects_AI_Data(i_Projects_AI).Initialize()

                With ProjectList.Item(i)
                    u_Projects_AI_Data(i_Projects_AI).AdvWeek = .AdvWeek
                    u_Projects_AI_Data(i_Projects_AI).Arcade = .Arcade
                    u_Projects_AI_Data(i_Projects_AI).Capacity = .Capacity
                    u_Projects_AI_Data(i_Projects_AI).CleanDays = .CleanDays
                    u_Projects_AI_Data(i_Projects_AI).CleanPoints = .CleanPoints
                    u_Projects_AI_Data(i_Projects_AI).DeluxePool = .DeluxePool
                    u_Projects_AI_Data(i_Projects_AI).HoursOpen = .HoursOpen
                    u_Projects_AI_Data(i_Projects_AI).LandAvail = .LandAvail
                    u_Projects_AI_Data(i_Projects_AI).LandOwned = .LandOwned
                    u_Projects_AI_Data(i_Projects_AI).LandUsed = .LandUsed
                    u_Projects_AI_Data(i_Projects_AI).LTQ = .LTQ
                    u_Projects_AI_Data(i_Projects_AI).MaintStaff = .MaintStaff
                    u_Projects_AI_Data(i_Projects_AI).MaintWage = .MaintWage
                    u_Projects_AI_Data(i_Projects_AI).NumRooms = .NumRooms
                    u_Projects_AI_Data(i_Projects_AI).PoolSF = .PoolSF
                    u_Projects_AI_Data(i_Projects_AI).Price = .Price
                    u_Projects_AI_Data(i_Projects_AI).ProjectCost = .ProjectCost
                    u_Projects_AI_Data(i_Projects_AI).ProjectID = .ProjectID
                    u_Projects_AI_Data(i_Projects_AI).ProjectName = .GetProjectName
                    u_Projects_AI_Data(i_Projects_AI).ProjectOwner = .ProjectOwner
                    u_Projects_AI_Data(i_Projects_AI).ProjectType = .ProjectType
                    u_Projects_AI_Data(i_Projects_AI).QualityLevel = .QualityLevel
                    u_Projects_AI_Data(i_Projects_AI).ServiceStaff = .ServiceStaff
                    u_Projects_AI_Data(i_Projects_AI).ServiceWage = .ServiceWage
                    u_Projects_AI_Data(i_Projects_AI).Spa = .Spa
                    u_Projects_AI_Data(i_Projects_AI).Spacing = .Spacing
                    u_Projects_AI_Data(i_Projects_AI).SpaRating = .SpaRating
                    u_Projects_AI_Data(i_Projects_AI).STQ = .STQ
                    u_Projects_AI_Data(i_Projects_AI).ThemeLevel = .ThemeLevel
                    u_Projects_AI_Data(i_Projects_AI).TurnCompleted = .TurnCompleted
                    u_Projects_AI_Data(i_Projects_AI).TurnsLeft = .TurnsLeft
                    u_Projects_AI_Data(i_Projects_AI).TurnStarted = .TurnStarted

                    u_Projects_AI_Data(i_Projects_AI).Parade = .Parade
                    u_Projects_AI_Data(i_Projects_AI).Fireworks = .Fireworks
                    u_Projects_AI_Data(i_Projects_AI).WaterPageant = .WaterPageant
                    u_Projects_AI_Data(i_Projects_AI).LaserShow = .LaserShow

                    For c = 1 To 52
                        u_Projects_AI_Data(i_Projects_AI).ProjectCosts_Advertising(c) = .GetProjectCosts_Advertising(c)
                        u_Projects_AI_Data(i_Projects_AI).ProjectCosts_GenStaff(c) = .GetProjectCosts_GenStaff(c)
                        u_Projects_AI_Data(i_Projects_AI).ProjectCosts_Maint(c) = .GetProjectCosts_Maint(c)
                        u_Projects_AI_Data(i_Projects_AI).ProjectCosts_OpHours(c) = .GetProjectCosts_OpHours(c)
                        u_Projects_AI_Data(i_Projects_AI).ProjectCosts_Ops(c) = .GetProjectCosts_Ops(c)
                        u_Projects_AI_Data(i_Projects_AI).ProjectCosts_Service(c) = .GetProjectCosts_Service(c)
                        u_Projects_AI_Data(i_Projects_AI).ProjectRev_Guests(c) = .GetProjectRev_Guests(c)
                        u_Projects_AI_Data(i_Projects_AI).ProjectRev_Sales(c) = .GetProjectRev_Sales(c)
                    Next c
                    For c = 1 To 1000
                        u_Projects_AI_Data(i_Projects_AI).AttractionID(c) = .GetAttractionID(c)
                    Next c
                    For c = 1 To 50
                        u_Projects_AI_Data(i_Projects_AI).ZoneName(c) = .GetZoneName(c)
                    Next c

                    'see if projects has a travel ag istle, if so add in the cost, not the price so costs dont skyrocket with guests
                    g = 0
                    ' The amount added is each attraction's AttractionPrice, for types 10 and up
                    ' only, as in the type 1 branch. The scan stops at the first zero ID.
                    For j = 1 To 1000
                        If .GetAttractionID(j) > 0 Then
                            With AttractionList.Item(.GetAttractionID(j))
                                If .AttractionType >= 10 Then
                                    If .AttractionPrice > 0 Then
                                        g = g + .AttractionPrice
                                    End If
                                End If
                            End With
                        Else
                            j = 1000
                        End If
                    Next j
                    ' Example: price 60 with one type 12 attraction priced 10 gives 70 on the
                    ' copy, while ProjectList keeps 60.
                    u_Projects_AI_Data(i_Projects_AI).Price = u_Projects_AI_Data(i_Projects_AI).Price + g

                    'get the total guests the resort gets when it has an ad campaign
                    x_PercentLeft = 100
                    l_AdvGuests = 0
                    ' The same 20-week decay for this project alone, compared with
                    ' l_TotalGuests_Luxs below.
                    For z As Integer = GameFile.GameWeek To 1 Step -1
                        If .GetProjectCosts_Advertising(z) > 0 Then
                            l_AdvGuests = l_AdvGuests + Int(.GetProjectCosts_Advertising(z) * (x_PercentLeft / 100))
                        End If
                        x_PercentLeft = x_PercentLeft - 5
                        If x_PercentLeft = 0 Then z = 1
                    Next z
                    'see if percentage has to be determined
                    If l_TotalGuests_Luxs > 0 Then
                        'determine percent each resort is of the whole
                        d_Projects_SortArray(2, i_Projects_AI) = d_Projects_SortArray(2, i_Projects_AI) + Int((l_AdvGuests / l_TotalGuests_Luxs) * 25)
                    End If
                    'Add in other attributes
                    d_Projects_SortArray(2, i_Projects_AI) = d_Projects_SortArray(2, i_Projects_AI) + Int((10 * .CleanPoints) / 100) + Int((10 * (.STQ + .LTQ)) / 100)
                    ' The spacing and show points match the type 1 branch point for point.
                    If .Spacing = 0 Then 'crowded
                        d_Projects_SortArray(2, i_Projects_AI) = d_Projects_SortArray(2, i_Projects_AI) - 5
                    ElseIf .Spacing = 2 Then 'open
                        d_Projects_SortArray(2, i_Projects_AI) = d_Projects_SortArray(2, i_Projects_AI) + 5
                    End If

                    If .Parade Then
                        d_Projects_SortArray(2, i_Projects_AI) = d_Projects_SortArray(2, i_Projects_AI) + 2
                    End If
                    If .Fireworks Then
                        d_Projects_SortArray(2, i_Projects_AI) = d_Projects_SortArray(2, i_Projects_AI) + 10
                    End If
                    If .LaserShow Then
                        d_Projects_SortArray(2, i_Projects_AI) = d_Projects_SortArray(2, i_Projects_AI) + 5
                    End If
                    If .WaterPageant Then
                        d_Projects_SortArray(2, i_Projects_AI) = d_Projects_SortArray(2, i_Projects_AI) + 7
                    End If
                End With
            ElseIf QualifiesAs(i, 3) Then 'LOC
                ' Type 3 branch. Its slots run to 500, matching the columns of
                ' d_Projects_SortArray and the sort buffers. Its score is built differently from
                ' the other types: it starts from theme, adds the ad share, cleanliness, quality,
                ' facilities and shows, and is then divided by price and checked against a floor
                ' for its quality level.
                i_Projects_Rides = i_Projects_Rides + 1

                u_Projects_Rides_Data(i_Projects_Rides).Initialize()

                With ProjectList.Item(i)
                    u_Projects_Rides_Data(i_Projects_Rides).AdvWeek = .AdvWeek
                    u_Projects_Rides_Data(i_Projects_Rides).Arcade = .Arcade
                    u_Projects_Rides_Data(i_Projects_Rides).Capacity = .Capacity
                    u_Projects_Rides_Data(i_Projects_Rides).CleanDays = .CleanDays
                    u_Projects_Rides_Data(i_Projects_Rides).CleanPoints = .CleanPoints
                    u_Projects_Rides_Data(i_Projects_Rides).DeluxePool = .DeluxePool
                    u_Projects_Rides_Data(i_Projects_Rides).HoursOpen = .HoursOpen
                    u_Projects_Rides_Data(i_Projects_Rides).LandAvail = .LandAvail
                    u_Projects_Rides_Data(i_Projects_Rides).LandOwned = .LandOwned
                    u_Projects_Rides_Data(i_Projects_Rides).LandUsed = .LandUsed
                    u_Projects_Rides_Data(i_Projects_Rides).LTQ = .LTQ
                    u_Projects_Rides_Data(i_Projects_Rides).MaintStaff = .MaintStaff
                    u_Projects_Rides_Data(i_Projects_Rides).MaintWage = .MaintWage
                    ' This NumRooms becomes the booking stock. Make_Customer_Itineraries takes one
                    ' room per party and, after all groups are placed, subtracts what is left from
                    ' the ProjectList room count to get rooms sold.
                    u_Projects_Rides_Data(i_Projects_Rides).NumRooms = .NumRooms
                    u_Projects_Rides_Data(i_Projects_Rides).PoolSF = .PoolSF
                    ' No travel-agent sum is added for type 3, so this is the live price. The
                    ' score below divides by it, and for wealth 0 to 3 booking compares it with
                    ' quality × 60 + 110.
                    u_Projects_Rides_Data(i_Projects_Rides).Price = .Price
                    u_Projects_Rides_Data(i_Projects_Rides).ProjectCost = .ProjectCost
                    u_Projects_Rides_Data(i_Projects_Rides).ProjectID = .ProjectID
                    u_Projects_Rides_Data(i_Projects_Rides).ProjectName = .GetProjectName
                    u_Projects_Rides_Data(i_Projects_Rides).ProjectOwner = .ProjectOwner
                    u_Projects_Rides_Data(i_Projects_Rides).ProjectType = .ProjectType
                    ' Booking reads this copy's quality for the quality limits of wealth 4 and 5
                    ' and for the price ceiling of wealth 0 to 3.
                    u_Projects_Rides_Data(i_Projects_Rides).QualityLevel = .QualityLevel
                    u_Projects_Rides_Data(i_Projects_Rides).ServiceStaff = .ServiceStaff
                    u_Projects_Rides_Data(i_Projects_Rides).ServiceWage = .ServiceWage
                    u_Projects_Rides_Data(i_Projects_Rides).Spa = .Spa
                    u_Projects_Rides_Data(i_Projects_Rides).Spacing = .Spacing
                    u_Projects_Rides_Data(i_Projects_Rides).SpaRating = .SpaRating
                    u_Projects_Rides_Data(i_Projects_Rides).STQ = .STQ
                    u_Projects_Rides_Data(i_Projects_Rides).ThemeLevel = .ThemeLevel
                    u_Projects_Rides_Data(i_Projects_Rides).TurnCompleted = .TurnCompleted
                    u_Projects_Rides_Data(i_Projects_Rides).TurnsLeft = .TurnsLeft
                    ' A type 3 project still under construction sells only 90% of its rooms,
                    ' truncated, so 200 rooms become 180.
                    If u_Projects_Rides_Data(i_Projects_Rides).TurnsLeft > 0 Then
                        u_Projects_Rides_Data(i_Projects_Rides).NumRooms = Int(u_Projects_Rides_Data(i_Projects_Rides).NumRooms * 0.9)
                    End If
                    u_Projects_Rides_Data(i_Projects_Rides).TurnStarted = .TurnStarted

                    u_Projects_Rides_Data(i_Projects_Rides).Parade = .Parade
                    u_Projects_Rides_Data(i_Projects_Rides).Fireworks = .Fireworks
                    u_Projects_Rides_Data(i_Projects_Rides).WaterPageant = .WaterPageant
                    u_Projects_Rides_Data(i_Projects_Rides).LaserShow = .LaserShow

                    For c = 1 To 52
                        u_Projects_Rides_Data(i_Projects_Rides).ProjectCosts_Advertising(c) = .GetProjectCosts_Advertising(c)
                        u_Projects_Rides_Data(i_Projects_Rides).ProjectCosts_GenStaff(c) = .GetProjectCosts_GenStaff(c)
                        u_Projects_Rides_Data(i_Projects_Rides).ProjectCosts_Maint(c) = .GetProjectCosts_Maint(c)
                        u_Projects_Rides_Data(i_Projects_Rides).ProjectCosts_OpHours(c) = .GetProjectCosts_OpHours(c)
                        u_Projects_Rides_Data(i_Projects_Rides).ProjectCosts_Ops(c) = .GetProjectCosts_Ops(c)
                        u_Projects_Rides_Data(i_Projects_Rides).ProjectCosts_Service(c) = .GetProjectCosts_Service(c)
                        u_Projects_Rides_Data(i_Projects_Rides).ProjectRev_Guests(c) = .GetProjectRev_Guests(c)
                        u_Projects_Rides_Data(i_Projects_Rides).ProjectRev_Sales(c) = .GetProjectRev_Sales(c)
                    Next c
                    For c = 1 To 1000
                        u_Projects_Rides_Data(i_Projects_Rides).AttractionID(c) = .GetAttractionID(c)
                    Next c
                    For c = 1 To 50
                        u_Projects_Rides_Data(i_Projects_Rides).ZoneName(c) = .GetZoneName(c)
                    Next c

                    'use the Theme Level as the first point for sorting
                    d_Projects_SortArray(3, i_Projects_Rides) = .ThemeLevel * 3

                    '25 points based on the amount of guests this resort gets thru ad campaigns
                    x_PercentLeft = 100
                    l_AdvGuests = 0
                    ' Uses j as the loop variable, with the same 20-week decay as above, ended
                    ' by forcing j to 1.
                    For j = GameFile.GameWeek To 1 Step -1
                        If .GetProjectCosts_Advertising(j) > 0 Then
                            l_AdvGuests = l_AdvGuests + Int(.GetProjectCosts_Advertising(j) * (x_PercentLeft / 100))
                        End If
                        x_PercentLeft = x_PercentLeft - 5
                        If x_PercentLeft = 0 Then j = 1
                    Next j
                    'see if percentage has to be determined
                    If l_TotalGuests_Locs > 0 Then
                        'determine percent each resort is of the whole
                        d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + Int((l_AdvGuests / l_TotalGuests_Locs) * 25)
                    End If

                    'Add in other attributes
                    d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + Int((10 * .CleanPoints) / 100) + Int((10 * (.STQ + .LTQ)) / 100)
                    ' 5 points per quality level. A deluxe pool beats a plain pool, and a
                    ' plain pool needs PoolSF above 0.
                    d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + (5 * .QualityLevel)
                    ' The pool test is an If/ElseIf, so a deluxe pool gives 5, not 7, even when
                    ' PoolSF is also above 0.
                    If .DeluxePool Then
                        d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 5
                    ElseIf .PoolSF > 0 Then
                        d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 2
                    End If
                    ' Arcade and spa add independently of the pool, so a deluxe pool, an arcade
                    ' and a spa together add 10 before the price division.
                    If .Arcade Then
                        d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 2
                    End If
                    If .Spa Then
                        d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 3
                    End If
                    ' Shows of types 2 and 5 add 1 and type 3 adds 2, plus 1 more with
                    ' characters or performers. The scan stops at the first zero ID.
                    For j = 1 To 1000
                        If .GetAttractionID(j) > 0 Then
                            ' u_Attractions_Data is only filled after the routing loop, so this
                            ' scan reads AttractionList to get this week's values. The
                            ' attraction's own TurnsLeft is not tested here, so a show still
                            ' building earns its points. Example: two type 2 shows and one type 3
                            ' show with characters add 1 + 1 + 2 + 1 = 5.
                            If AttractionList.Item(.GetAttractionID(j)).AttractionType = 2 Or AttractionList.Item(.GetAttractionID(j)).AttractionType = 5 Then
                                d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 1
                            ElseIf AttractionList.Item(.GetAttractionID(j)).AttractionType = 3 Then
                                d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 2
                                If AttractionList.Item(.GetAttractionID(j)).HasCharacters Or AttractionList.Item(.GetAttractionID(j)).HasPerformers Then
                                    d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 1
                                End If
                            End If
                        Else
                            j = 1000
                        End If
                    Next j
                    ' Spacing and show points are added before the price division, so their worth
                    ' shrinks with price. At price 50 they count at face value, and at price 150
                    ' at half.
                    If .Spacing = 0 Then 'crowded
                        d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) - 5
                    ElseIf .Spacing = 2 Then 'open
                        d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 5
                    End If
                    If .Parade Then
                        d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 2
                    End If
                    If .Fireworks Then
                        d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 10
                    End If
                    If .LaserShow Then
                        d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 5
                    End If
                    If .WaterPageant Then
                        d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) + 7
                    End If

                    'only add in price as it affects the points
                    d_Projects_SortArray(3, i_Projects_Rides) = d_Projects_SortArray(3, i_Projects_Rides) / (.Price + 50) * 100

                    ' The score was just divided by price + 50 and scaled by 100, so 60 points
                    ' at price 150 give 30. Scores below a floor for each quality level (24,
                    ' 22, 22, 17, 15 for levels 1 to 5) drop to 0; other quality levels keep
                    ' their score. A zero only sorts the project last. Booking still uses it
                    ' once better projects are full or ruled out, because booking checks
                    ' rooms, price and quality, not score.
                    If .QualityLevel = 1 Then
                        If d_Projects_SortArray(3, i_Projects_Rides) < (20 + 4) Then
                            d_Projects_SortArray(3, i_Projects_Rides) = 0
                        End If
                    ElseIf .QualityLevel = 2 Then
                        If d_Projects_SortArray(3, i_Projects_Rides) < (20 + 2) Then
                            d_Projects_SortArray(3, i_Projects_Rides) = 0
                        End If
                    ElseIf .QualityLevel = 3 Then
                        ' Worked through at quality 3: theme 4 gives 12, a 25% ad share 6,
                        ' CleanPoints 80 give 8, STQ+LTQ 150 gives 15, quality 15, and a deluxe
                        ' pool 5, making 61. At price 150 this becomes 30.5, above the floor of
                        ' 22, so it stands. At price 300 the same project scores about 17.4 and
                        ' drops to 0.
                        If d_Projects_SortArray(3, i_Projects_Rides) < 22 Then
                            d_Projects_SortArray(3, i_Projects_Rides) = 0
                        End If
                    ElseIf .QualityLevel = 4 Then
                        If d_Projects_SortArray(3, i_Projects_Rides) < 17 Then
                            d_Projects_SortArray(3, i_Projects_Rides) = 0
                        End If
                    ElseIf .QualityLevel = 5 Then
                        If d_Projects_SortArray(3, i_Projects_Rides) < 15 Then
                            d_Projects_SortArray(3, i_Projects_Rides) = 0
                        End If
                    End If
                End With
            ElseIf QualifiesAs(i, 4) Then 'LUC
                ' Type 4 branch. It differs from types 1 and 2 in two places: the price sum takes
                ' every attraction above type 5, and the show weights are 2, 4, 6 and 8.
                i_Projects_Resorts = i_Projects_Resorts + 1

                u_Projects_Zoos_Data(i_Projects_Resorts).Initialize()

                With ProjectList.Item(i)
                    u_Projects_Zoos_Data(i_Projects_Resorts).AdvWeek = .AdvWeek
                    u_Projects_Zoos_Data(i_Projects_Resorts).Arcade = .Arcade
                    u_Projects_Zoos_Data(i_Projects_Resorts).Capacity = .Capacity
                    u_Projects_Zoos_Data(i_Projects_Resorts).CleanDays = .CleanDays
                    u_Projects_Zoos_Data(i_Projects_Resorts).CleanPoints = .CleanPoints
                    u_Projects_Zoos_Data(i_Projects_Resorts).DeluxePool = .DeluxePool
                    u_Projects_Zoos_Data(i_Projects_Resorts).HoursOpen = .HoursOpen
                    u_Projects_Zoos_Data(i_Projects_Resorts).LandAvail = .LandAvail
                    u_Projects_Zoos_Data(i_Projects_Resorts).LandOwned = .LandOwned
                    u_Projects_Zoos_Data(i_Projects_Resorts).LandUsed = .LandUsed
                    u_Projects_Zoos_Data(i_Projects_Resorts).LTQ = .LTQ
                    u_Projects_Zoos_Data(i_Projects_Resorts).MaintStaff = .MaintStaff
                    u_Projects_Zoos_Data(i_Projects_Resorts).MaintWage = .MaintWage
                    u_Projects_Zoos_Data(i_Projects_Resorts).NumRooms = .NumRooms
                    u_Projects_Zoos_Data(i_Projects_Resorts).PoolSF = .PoolSF
                    u_Projects_Zoos_Data(i_Projects_Resorts).Price = .Price
                    u_Projects_Zoos_Data(i_Projects_Resorts).ProjectCost = .ProjectCost
                    u_Projects_Zoos_Data(i_Projects_Resorts).ProjectID = .ProjectID
                    u_Projects_Zoos_Data(i_Projects_Resorts).ProjectName = .GetProjectName
                    u_Projects_Zoos_Data(i_Projects_Resorts).ProjectOwner = .ProjectOwner
                    u_Projects_Zoos_Data(i_Projects_Resorts).ProjectType = .ProjectType
                    u_Projects_Zoos_Data(i_Projects_Resorts).QualityLevel = .QualityLevel
                    u_Projects_Zoos_Data(i_Projects_Resorts).ServiceStaff = .ServiceStaff
                    u_Projects_Zoos_Data(i_Projects_Resorts).ServiceWage = .ServiceWage
                    u_Projects_Zoos_Data(i_Projects_Resorts).Spa = .Spa
                    u_Projects_Zoos_Data(i_Projects_Resorts).Spacing = .Spacing
                    u_Projects_Zoos_Data(i_Projects_Resorts).SpaRating = .SpaRating
                    u_Projects_Zoos_Data(i_Projects_Resorts).STQ = .STQ
                    u_Projects_Zoos_Data(i_Projects_Resorts).ThemeLevel = .ThemeLevel
                    u_Projects_Zoos_Data(i_Projects_Resorts).TurnCompleted = .TurnCompleted
                    u_Projects_Zoos_Data(i_Projects_Resorts).TurnsLeft = .TurnsLeft
                    u_Projects_Zoos_Data(i_Projects_Resorts).TurnStarted = .TurnStarted

                    u_Projects_Zoos_Data(i_Projects_Resorts).Parade = .Parade
                    u_Projects_Zoos_Data(i_Projects_Resorts).Fireworks = .Fireworks
                    u_Projects_Zoos_Data(i_Projects_Resorts).WaterPageant = .WaterPageant
                    u_Projects_Zoos_Data(i_Projects_Resorts).LaserShow = .LaserShow

                    For c = 1 To 52
                        u_Projects_Zoos_Data(i_Projects_Resorts).ProjectCosts_Advertising(c) = .GetProjectCosts_Advertising(c)
                        u_Projects_Zoos_Data(i_Projects_Resorts).ProjectCosts_GenStaff(c) = .GetProjectCosts_GenStaff(c)
                        u_Projects_Zoos_Data(i_Projects_Resorts).ProjectCosts_Maint(c) = .GetProjectCosts_Maint(c)
                        u_Projects_Zoos_Data(i_Projects_Resorts).ProjectCosts_OpHours(c) = .GetProjectCosts_OpHours(c)
                        u_Projects_Zoos_Data(i_Projects_Resorts).ProjectCosts_Ops(c) = .GetProjectCosts_Ops(c)
                        u_Projects_Zoos_Data(i_Projects_Resorts).ProjectCosts_Service(c) = .GetProjectCosts_Service(c)
                        u_Projects_Zoos_Data(i_Projects_Resorts).ProjectRev_Guests(c) = .GetProjectRev_Guests(c)
                        u_Projects_Zoos_Data(i_Projects_Resorts).ProjectRev_Sales(c) = .GetProjectRev_Sales(c)
                    Next c
                    For c = 1 To 1000
                        u_Projects_Zoos_Data(i_Projects_Resorts).AttractionID(c) = .GetAttractionID(c)
                    Next c
                    For c = 1 To 50
                        u_Projects_Zoos_Data(i_Projects_Resorts).ZoneName(c) = .GetZoneName(c)
                    Next c

                    'see if projects has a travel at istle, if so add in the cost, not the price so costs dont skyrocket with guests
                    g = 0
                    For j = 1 To 1000
                        If .GetAttractionID(j) > 0 Then
                            With AttractionList.Item(.GetAttractionID(j))
                                ' Type 4 projects add the prices of every attraction above
                                ' type 5, not only type 10 and up as for types 1 and 2.
                                If .AttractionType > 5 Then
                                    If .AttractionPrice > 0 Then
                                        g = g + .AttractionPrice
                                    End If
                                End If
                            End With
                        Else
                            j = 1000
                        End If
                    Next j
                    ' Example: a gate price of 30, a type 7 attraction priced 20 and a type 11
                    ' attraction priced 5 give a copy price of 55. A type 4 attraction adds
                    ' nothing, whatever its price.
                    u_Projects_Zoos_Data(i_Projects_Resorts).Price = u_Projects_Zoos_Data(i_Projects_Resorts).Price + g

                    'get the total guests the resort gets when it has an ad campaign
                    x_PercentLeft = 100
                    l_AdvGuests = 0
                    ' The same 20-week decay; the result is compared with l_TotalGuests_Spcs.
                    For z As Integer = GameFile.GameWeek To 1 Step -1
                        If .GetProjectCosts_Advertising(z) > 0 Then
                            l_AdvGuests = l_AdvGuests + Int(.GetProjectCosts_Advertising(z) * (x_PercentLeft / 100))
                        End If
                        x_PercentLeft = x_PercentLeft - 5
                        If x_PercentLeft = 0 Then z = 1
                    Next z
                    'see if percentage has to be determined
                    If l_TotalGuests_Spcs > 0 Then
                        'determine percent each resort is of the whole
                        d_Projects_SortArray(4, i_Projects_Resorts) = d_Projects_SortArray(4, i_Projects_Resorts) + Int((l_AdvGuests / l_TotalGuests_Spcs) * 25)
                    End If
                    'Add in other attributes
                    d_Projects_SortArray(4, i_Projects_Resorts) = d_Projects_SortArray(4, i_Projects_Resorts) + Int((10 * .CleanPoints) / 100) + Int((10 * (.STQ + .LTQ)) / 100)
                    If .Spacing = 0 Then 'crowded
                        d_Projects_SortArray(4, i_Projects_Resorts) = d_Projects_SortArray(4, i_Projects_Resorts) - 5
                    ElseIf .Spacing = 2 Then 'open
                        d_Projects_SortArray(4, i_Projects_Resorts) = d_Projects_SortArray(4, i_Projects_Resorts) + 5
                    End If

                    If .Parade Then
                        d_Projects_SortArray(4, i_Projects_Resorts) = d_Projects_SortArray(4, i_Projects_Resorts) + 2
                    End If
                    If .Fireworks Then
                        d_Projects_SortArray(4, i_Projects_Resorts) = d_Projects_SortArray(4, i_Projects_Resorts) + 4
                    End If
                    If .LaserShow Then
                        d_Projects_SortArray(4, i_Projects_Resorts) = d_Projects_SortArray(4, i_Projects_Resorts) + 6
                    End If
                    If .WaterPageant Then
                        d_Projects_SortArray(4, i_Projects_Resorts) = d_Projects_SortArray(4, i_Projects_Resorts) + 8
                    End If
                End With
            End If
        Next i

        ' Copies every attraction, finished or not, into u_Attractions_Data at its list position.
        ' Make_LOC_Resort_Trip later overwrites AttractionValue and DailyUsesLeft on these copies
        ' only, so AttractionList keeps its stored figures.
        For i = 1 To AttractionList.Count
            i_Attractions_Count = i_Attractions_Count + 1

            ' i_Attractions_Count rises in step with i from 0, so Initialize on that slot and
            ' the writes on slot i touch the same entry.
            u_Attractions_Data(i_Attractions_Count).Initialize()

            With AttractionList.Item(i)
                u_Attractions_Data(i).AttractionCapacity = .AttractionCapacity
                u_Attractions_Data(i).AttractionCost = .AttractionCost
                u_Attractions_Data(i).AttractionID = .AttractionID
                u_Attractions_Data(i).AttractionName = .GetAttractionName
                u_Attractions_Data(i).AttractionOwner = .AttractionOwner
                u_Attractions_Data(i).AttractionPrice = .AttractionPrice
                u_Attractions_Data(i).AttractionTheme = .AttractionTheme
                u_Attractions_Data(i).AttractionThrill = .AttractionThrill
                u_Attractions_Data(i).AttractionType = .AttractionType
                ' Make_LOC_Resort_Trip replaces this with a value worked out from STQ, LTQ, theme,
                ' quality, thrill and price for every type from 1 upward.
                u_Attractions_Data(i).AttractionValue = .AttractionValue
                u_Attractions_Data(i).DailyUsesLeft = .DailyUsesLeft
                u_Attractions_Data(i).Description = .GetDescription
                u_Attractions_Data(i).HasCharacters = .HasCharacters
                u_Attractions_Data(i).HasPerformers = .HasPerformers
                ' InProject is used later as a ProjectList index to read the host's TurnsLeft and
                ' HoursOpen when daily uses are set.
                u_Attractions_Data(i).InProject = .InProject
                u_Attractions_Data(i).LandUsed = .LandUsed
                u_Attractions_Data(i).LTQ = .LTQ
                u_Attractions_Data(i).QualityLevel = .QualityLevel
                u_Attractions_Data(i).Refurb = .Refurb
                u_Attractions_Data(i).Repair = .Repair
                u_Attractions_Data(i).RideID = .RideID
                u_Attractions_Data(i).STQ = .STQ
                u_Attractions_Data(i).ThemeLevel = .ThemeLevel
                u_Attractions_Data(i).TurnCompleted = .TurnCompleted
                ' Every pick loop in Make_LOC_Resort_Trip requires TurnsLeft 0, and daily uses are
                ' set to 0 while it is above 0, so an attraction still building takes no guests.
                u_Attractions_Data(i).TurnsLeft = .TurnsLeft
                u_Attractions_Data(i).TurnStarted = .TurnStarted
                u_Attractions_Data(i).ZoneID = .ZoneID
                For c = 1 To 52
                    u_Attractions_Data(i).AttractionCosts_COGS(c) = .GetAttractionCosts_COGS(c)
                    u_Attractions_Data(i).AttractionCosts_Staff(c) = .GetAttractionCosts_Staff(c)
                    u_Attractions_Data(i).AttractionRev_Guests(c) = .GetAttractionRev_Guests(c)
                    u_Attractions_Data(i).AttractionRev_Sales(c) = .GetAttractionRev_Sales(c)
                Next c
            End With
        Next i

        ' now go through the projects and set-up the rides and resps (not lucs) y amounts of guests they need
        For i = 1 To 500
            ' Both per-rank count arrays are cleared for all 500 positions and wealth 0 to 5
            ' before Make_Customer_Itineraries adds bookings into them. The sort buffers are
            ' cleared in the same pass.
            i_Projects_SortOrder(i) = 0
            d_Projects_SortOrder(i) = 0
            For c = 0 To 5
                i_GuestsStay_Total(i, c) = 0
                i_AttractionAdv_SortArray(i, c) = 0
            Next c
        Next i

        ' The sort buffers start as identity: position i holds slot i and its row 3 score.
        For i = 1 To i_Projects_Rides
            i_Projects_SortOrder(i) = i
            d_Projects_SortOrder(i) = d_Projects_SortArray(3, i)
        Next i

        'sort the rides by their ranking
        For i = 1 To i_Projects_Rides
            ' Descending bubble sort. It makes i_Projects_Rides passes over adjacent pairs,
            ' swapping when the left score is lower. Equal scores never swap, so ties keep
            ' ascending slot order. Example: scores 10, 30, 20 in slots 1, 2, 3 end as 30, 20, 10
            ' with slots 2, 3, 1, so booking tries slot 2 first.
            For c = 1 To i_Projects_Rides - 1
                If d_Projects_SortOrder(c) < d_Projects_SortOrder(c + 1) Then
                    t_Rank = d_Projects_SortOrder(c)
                    d_Projects_SortOrder(c) = d_Projects_SortOrder(c + 1)
                    d_Projects_SortOrder(c + 1) = t_Rank
                    ' pos_array moves the slot number through the same swap, keeping
                    ' i_Projects_SortOrder paired with d_Projects_SortOrder.
                    pos_array = i_Projects_SortOrder(c)
                    i_Projects_SortOrder(c) = i_Projects_SortOrder(c + 1)
                    i_Projects_SortOrder(c + 1) = pos_array
                End If
            Next c
        Next i

        ' Progress steps bracket each phase. Make_Customer_Itineraries must run first because
        ' Make_LOC_Resort_Trip reads the customer list and the booking totals it leaves.
        frmPopup.labMessage.Text = "Making Customer Itineraries"
        ' Each phase is bracketed by two increments, and each called method adds one more at its
        ' end, so a full InitializeSim call advances iIncrements by six.
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        Call Make_Customer_Itineraries()
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        frmPopup.labMessage.Text = "Evaluating Customer Decisions"
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        Call Make_LOC_Resort_Trip()
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
    End Sub

    ''' <summary>
    ''' Builds 1260 customer groups (6 wealth levels × 10 party sizes × 7 thrill caps × 3 stay
    ''' lengths) from this week's visitor total. Each group gets a plan for 7 days, and one
    ''' ride-project room is booked per party, with room income paid to the owners.
    ''' </summary>
    Private Sub Make_Customer_Itineraries()
        ' bit_yes is reused. It first flags that a free day was found for the -4 draw, and then
        ' that a project is allowed in the room search. AI_Game records whether any project
        ' qualified.
        Dim bit_yes, AI_Game As Boolean
        ' Fractions read from GameFile's level tables for one segment; their product scales the
        ' week's total down to one group's size. diff holds a project's price while room income is
        ' paid.
        Dim MaxGroup, diff, MaxThrill, MaxTime, MaxWealth As Double
        ' prank is the party's wealth for the booking rules, and l_num_rooms the rooms one ride
        ' project sold. rGroupRank is a roll from 1 to 100 and is also reused as a day number from
        ' 1 to 7.
        Dim prank, CleanGuests, i, j, nwealth, ntime, CloneParty, rGroupRank, l_num_rooms As Short
        ' Holds the rank position of the project a party booked, which is the first index into
        ' i_GuestsStay_Total and i_AttractionAdv_SortArray.
        Dim Num_Attractions As Short = 0
        Dim FinalThrillLevel As Short = 0
        ' l_num_guests holds the chosen slot in u_Projects_Rides_Data, or 0 when none was found.
        ' CloneTime and CloneWealth carry the loop's stay and wealth values into each new group.
        Dim CloneTime, l_num_guests, CloneWealth As Short
        ' x_temp_num first holds the week's total guests. Once the groups exist, it holds the
        ' people of one group still to be placed. l_RoomIncome is one project's room income for
        ' the week.
        Dim l_RoomIncome, x_temp_num As Long
        ' A fresh object is created for every group below, so no later change to NewCustomer
        ' reaches a group already added.
        Dim NewCustomer As New clsCustomer()

        ' CleanGuests is read as parts per 10,000 of MaxVisitors: 2500 of 2,000,000 gives
        ' 500,000 guests this week. The figure is stored as attendance before any group is
        ' made.
        CleanGuests = GetGuests(GameFile.GameWeek)
        'total guests this week
        x_temp_num = Int(GameFile.MaxVisitors * (CleanGuests / 10000))
        'set guests total
        GameFile.SetAttendance(x_temp_num, GameFile.GameWeek)

        'reset variables for customer list
        CustomerList = Nothing
        ' A new list replaces last week's, so every group, day plan and booking is rebuilt on each
        ' call. Make_LOC_Resort_Trip reads this list afterwards.
        CustomerList = New clsCustomerList()

        ' Slot 0 and the five owner slots restart at 0, so the owner shares read in
        ' Make_LOC_Resort_Trip cover only this week's bookings.
        For i = 0 To 5
            l_AttractionAdv_Totals(i) = 0
        Next i

        'loops thru and creates the entire customer list, by segment
        For nwealth = 5 To 0 Step -1
            ' Groups are made richest segment first, so CustomerList starts with the wealth 5
            ' groups. Make_LOC_Resort_Trip walks the list in order each day, so those groups reach
            ' project capacity and attraction uses before poorer ones do.
            MaxWealth = 0
            ' Level tables are 1-based, so wealth 0 reads entry 1.
            MaxWealth = GameFile.GetWealthLevels(nwealth + 1)
            CloneWealth = nwealth
            ' The party slot is also the party size: slot 4 makes parties of 4, and the slots run
            ' up to parties of 10.
            For i = 1 To 10
                MaxGroup = 0
                MaxGroup = GameFile.GetPartyLevels(i)
                CloneParty = i
                For j = 1 To 7
                    MaxThrill = 0
                    ' MaxThrill is the fraction of guests in this thrill slot. The cap itself
                    ' comes from the slot number below.
                    MaxThrill = GameFile.GetThrillLevels(j)
                    ' Thrill slots 1 to 7 map to caps 40 to 100 in steps of 10.
                    If j = 1 Then
                        FinalThrillLevel = 40
                    ElseIf j = 2 Then
                        FinalThrillLevel = 50
                    ElseIf j = 3 Then
                        FinalThrillLevel = 60
                    ElseIf j = 4 Then
                        FinalThrillLevel = 70
                    ElseIf j = 5 Then
                        FinalThrillLevel = 80
                    ElseIf j = 6 Then
                        FinalThrillLevel = 90
                    ElseIf j = 7 Then
                        FinalThrillLevel = 100
                    End If
                    For ntime = 1 To 3
                        MaxTime = 0
                        ' The stay fraction for this slot, the last of the four factors in the
                        ' group size.
                        MaxTime = GameFile.GetTimeLevels(ntime)

                        ' Stay slots 1 to 3 become TimeInPark 0, 1 and 2.
                        If ntime = 1 Then
                            CloneTime = 0
                        ElseIf ntime = 2 Then
                            CloneTime = 1
                        Else
                            CloneTime = 2
                        End If

                        NewCustomer = New clsCustomer()
                        With NewCustomer
                            ' Group size is the week's total times the four segment fractions,
                            ' truncated: 500,000 × 0.2 × 0.1 × 0.15 × 0.3 = 450 people.
                            .TotalInGroup = Int(x_temp_num * (MaxGroup * MaxThrill * MaxWealth * MaxTime))
                            .NumInParty = CloneParty
                            ' Slot 0 sums every group and is the denominator for each owner's
                            ' share in Make_LOC_Resort_Trip.
                            l_AttractionAdv_Totals(0) = l_AttractionAdv_Totals(0) + .TotalInGroup
                            ' Parties of 5 and 6 are capped at thrill 40 whatever their
                            ' segment.
                            If CloneParty = 5 Or CloneParty = 6 Then
                                .ThrillCap = 40
                            Else
                                .ThrillCap = FinalThrillLevel
                            End If
                            ' TimeInPark 0, 1 or 2 later decides the booking counts, the ride
                            ' formula, the number of food picks and the number of evening shows.
                            .TimeInPark = CloneTime
                            .Wealth = CloneWealth
                            ' Party 6 is raised to at least wealth 4 and party 5 to at least
                            ' 2. CloneWealth keeps the segment value, but every later wealth
                            ' lookup uses the raised .Wealth.
                            If (CloneParty = 6 And .Wealth < 4) Then
                                .Wealth = 4
                            ElseIf (CloneParty = 5 And .Wealth < 2) Then
                                .Wealth = 2
                            End If
                        End With
                        ' Groups are added in loop order, 6 × 10 × 7 × 3 = 1260 of them. A group
                        ' whose size truncates to 0 is still added, and every later party loop
                        ' skips it because its count is not above 0.
                        CustomerList.Add(NewCustomer)
                    Next ntime
                Next j
            Next i
        Next nwealth
        'increments bar
        iProgress = iProgress + 1

        ' AI_Game is True only when no project of any type qualified. In that case no day
        ' plans or rooms are set.
        AI_Game = True
        If i_Projects_Humans + i_Projects_AI + i_Projects_Rides + i_Projects_Resorts > 0 Then
            AI_Game = False
        End If

        If AI_Game = False Then
            ' Each group gets its own random day plan, drawn with Rnd, and its own room bookings.
            For i = 1 To CustomerList.Count()
                With CustomerList.Item(i)

                    ' -1 days pick among type 1 projects, -2 days among type 2 and -4 days
                    ' among type 4.
                    For j = 1 To 7
                        ' Days start at 0, meaning unplanned, so the -4 draw below can tell which
                        ' days are still free.
                        .SetAttending(0, j)
                    Next j

                    'Assign who goes to what - mostly double duty
                    '==TravelRide==
                    rGroupRank = Int(100 * Rnd()) + 1
                    ' 15% of groups get one -3 day. On a plan just cleared to 0 every day is free,
                    ' so the day is set without a check.
                    If rGroupRank <= 15 Then
                        rGroupRank = Int(7 * Rnd()) + 1
                        .SetAttending(-3, rGroupRank)
                    End If
                    '==FeatureRide==
                    bit_yes = False
                    ' 35% of groups get one -4 day. The retry loop always ends because at most
                    ' one day is already taken, leaving six free.
                    rGroupRank = Int(100 * Rnd()) + 1
                    If rGroupRank <= 35 Then
                        Do While bit_yes = False
                            rGroupRank = Int(7 * Rnd()) + 1
                            If .GetAttending(rGroupRank) = 0 Then
                                .SetAttending(-4, rGroupRank)
                                bit_yes = True
                            End If
                        Loop
                    End If

                    ' Every day still at 0 becomes -1 or -2. After this loop no day is left at 0,
                    ' and each of the 7 days holds a code from -1 to -4.
                    For j = 1 To 7
                        If .GetAttending(j) = 0 Then
                            rGroupRank = Int(100 * Rnd()) + 1
                            'Assign Regular Loc
                            If (GameFile.GameWeek >= 17 And GameFile.GameWeek <= 40) Then
                                ' During weeks 17 to 40 a free day goes to type 2 with a 14%
                                ' chance, and in other weeks with a 5% chance. The rest go to type
                                ' 1.
                                If rGroupRank <= 14 Then
                                    .SetAttending(-2, j)
                                Else
                                    .SetAttending(-1, j)
                                End If
                            Else
                                If rGroupRank <= 5 Then
                                    .SetAttending(-2, j)
                                Else
                                    .SetAttending(-1, j)
                                End If
                            End If
                        End If
                    Next j

                    'Assign where each group goes to play (loc)
                    prank = .Wealth
                    ' Parties above 6 book no room. Each pass below books one room for one
                    ' whole party, whatever its size, and takes NumInParty off the group, so
                    ' 450 people in parties of 4 take 113 passes.
                    If .NumInParty <= 6 Then
                        ' From here x_temp_num counts the people of this group still to be placed;
                        ' it no longer holds the week's total.
                        x_temp_num = .TotalInGroup

                        'loop until entire party has gone somewhere
                        Do While x_temp_num > 0

                            ' 0 means no project has been found; any slot the search chooses is at
                            ' least 1.
                            l_num_guests = 0

                            ' Walks ride projects best-first and takes the first with rooms
                            ' left that the wealth rule allows. Wealth 0 to 3 refuse a price
                            ' above quality × 60 + 110 (290 at quality 3). Wealth 4 needs
                            ' quality 3 or more, and wealth 5 needs quality 4 or more.
                            For j = 1 To i_Projects_Rides
                                With u_Projects_Rides_Data(i_Projects_SortOrder(j))
                                    'see if they have any rooms to spare
                                    bit_yes = True
                                    ' Rooms are drawn from the copies, so a project that sells out
                                    ' early is skipped by every later group this week. Parties of
                                    ' 6 always have wealth 4 or 5, so they only book projects of
                                    ' quality 3 or more.
                                    If .NumRooms <= 0 Or .TurnCompleted = 0 Then
                                        'no rooms left in that project
                                        bit_yes = False
                                    ElseIf prank <= 3 Then
                                        'if poor they can only afford a cheaper resort
                                        If .Price > (.QualityLevel * 60) + 110 Then
                                            ' Example: quality 2 allows a price up to 230. At 231
                                            ' a wealth 0 to 3 party passes the project by and
                                            ' tries the next one in rank order.
                                            bit_yes = False
                                        End If
                                    ElseIf prank = 4 Then
                                        'if rich they only like to go to a resort thats a quality level 3, 4 or 5
                                        If .QualityLevel < 3 Then
                                            ' Wealth 4 ignores price entirely and needs only
                                            ' quality 3 or more.
                                            bit_yes = False
                                        End If
                                    ElseIf prank = 5 Then
                                        'if very rich they like to go to a resort thats a quality level 4 or 5
                                        If .QualityLevel < 4 Then
                                            ' Wealth 5 also ignores price and accepts quality 4 or
                                            ' 5 only.
                                            bit_yes = False
                                        End If
                                    End If
                                    If bit_yes Then
                                        ' l_num_guests holds the chosen slot in
                                        ' u_Projects_Rides_Data and Num_Attractions its rank
                                        ' position. Setting j to the limit ends the search.
                                        l_num_guests = i_Projects_SortOrder(j)
                                        Num_Attractions = j
                                        j = i_Projects_Rides
                                    End If
                                End With
                            Next j
                            ' One room per party whatever its size, so a party of 6 and a party of
                            ' 1 each use one room.
                            If l_num_guests > 0 Then
                                ' The room is taken from the copy's stock; the live ProjectList
                                ' room count is not changed here.
                                u_Projects_Rides_Data(l_num_guests).NumRooms = u_Projects_Rides_Data(l_num_guests).NumRooms - 1
                                'got a resort that the person(s) can go to
                                .ResortID = 1
                                ' Owner IDs must be 1 to 5 to fit l_AttractionAdv_Totals.
                                l_AttractionAdv_Totals(u_Projects_Rides_Data(l_num_guests).ProjectOwner) = l_AttractionAdv_Totals(u_Projects_Rides_Data(l_num_guests).ProjectOwner) + .NumInParty
                                ' TimeInPark 0 parties take a room and count toward the owner
                                ' total above, but they are in neither per-rank array, so they
                                ' get no stay-pass spending later.
                                If .TimeInPark <> 0 Then
                                    If .TimeInPark = 1 Then
                                        ' Counts are keyed by rank position and by the party's
                                        ' wealth after any raise, so the stay pass serves these
                                        ' people at that wealth level.
                                        i_AttractionAdv_SortArray(Num_Attractions, .Wealth) = i_AttractionAdv_SortArray(Num_Attractions, .Wealth) + .NumInParty
                                    ElseIf .TimeInPark = 2 Then
                                        'if group is staying the night, we will count them as guests staying AND coming to resorts
                                        i_GuestsStay_Total(Num_Attractions, .Wealth) = i_GuestsStay_Total(Num_Attractions, .Wealth) + .NumInParty
                                        i_AttractionAdv_SortArray(Num_Attractions, .Wealth) = i_AttractionAdv_SortArray(Num_Attractions, .Wealth) + .NumInParty
                                    End If
                                End If
                            Else
                                'no resorts found so, goes home.....
                                .ResortID = 0
                            End If

                            'take guests out of the entire group and do it all over again
                            x_temp_num = x_temp_num - .NumInParty
                        Loop
                    Else
                        'guess party is too large to organize
                        .ResortID = 0
                    End If

                End With
            Next i

            'reset the capacity of the rides
            For i = 1 To i_Projects_Rides
                ' Finds the live project by ProjectID rather than by position, then ends the scan
                ' by setting j to ProjectList.Count.
                For j = 1 To ProjectList.Count()
                    With ProjectList.Item(j)
                        If .ProjectID = u_Projects_Rides_Data(i).ProjectID Then
                            ' Rooms sold is the starting stock minus the rooms left. The IIf
                            ' repeats the 90% cut for a project still building, so the starting
                            ' figure matches the copy's. Example: 200 rooms while building start
                            ' at 180, and 150 left means 30 sold.
                            l_num_rooms = IIf(u_Projects_Rides_Data(i).TurnsLeft > 0, Int(.NumRooms * 0.9), .NumRooms) - u_Projects_Rides_Data(i).NumRooms
                            ' diff takes the live price. Type 3 copies carry no attraction sum, so
                            ' this equals the price the copy was booked at.
                            diff = .Price
                            ' Each booked room earns seven nights at the live price: 30 rooms at
                            ' 100 give 21,000.
                            l_RoomIncome = Int(diff * l_num_rooms * 7)
                            ' The guest figure stored here is rooms sold, not people.
                            .SetProjectRev_Guests(l_num_rooms, GameFile.GameWeek)
                            .SetProjectRev_Sales(l_RoomIncome, GameFile.GameWeek)
                            ' ProjectOwner is used directly as a CompanyList index.
                            CompanyList.Item(.ProjectOwner).Money = CompanyList.Item(.ProjectOwner).Money + l_RoomIncome
                            j = ProjectList.Count
                        End If
                    End With
                Next j
            Next i
        End If

        'increments bar
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
    End Sub

    ''' <summary>
    ''' Runs seven days of visits. Each customer group is sent party by party to one project per
    ''' day according to its day code, then spends at that project's rides, food, shows, shops
    ''' and lodging within each attraction's daily uses. Afterwards, ride-project guests spend
    ''' at shops and shows, weekly attraction results are stored, and visitor milestones award
    ''' points.
    ''' </summary>
    Private Sub Make_LOC_Resort_Trip()
        ' b_pass_flag decides whether type 6 attractions add their quality in the -4 ranking. The
        ' two show flags plan the evening, b_CanAfford gates food, type 3 shows and shops, and
        ' b_Done ends each pick loop.
        Dim b_pass_flag, b_SecondShow, b_CanAfford, b_EveningShow, b_Done, b_NoProjects As Boolean
        Dim d_ThemeTotal As Double
        Dim emailDatabase As DAO.Database
        ' d_Spent is spending per person at one project, used by the affordability test. d_COGS is
        ' the cost of one pick, and d_Highest the best rank found in a scan.
        Dim d_COGS, d_Spent, d_Price, t_Rank, d_Highest As Double
        ' c1 counts a project's attractions for the average theme. iProject is the project a party
        ' visits, and iAttraction the ID of the attraction being used.
        Dim c1, iProject, iAttraction As Short
        ' a counts ranking entries, smax fixes a pick loop's bound, and iPicks and iRides are
        ' planned pick counts. s_count and l_quality feed the ride bonus, x_group_sent is the
        ' party size and x_time the stay length. iTurnHotel walks attractions, then days, then
        ' wealth levels.
        Dim random_show, a, smax, Thrill, iPicks, s_count, i, iTurnHotel, j, z, x_group_sent, random_num, x_time As Short
        ' The ProjectID a party is sent to, or 0. During the sorts it also serves as the swap
        ' temporary.
        Dim Rank_To_Send As Short = 0
        ' aa is the slot of the best pick found; Num_Attractions is the count of filled slots in a
        ' project's attraction list.
        Dim aa, Num_Attractions, iRides As Short
        ' People sent to each project today, indexed by ProjectID, so IDs must be 500 or less.
        Dim Cust_Ride(500) As Integer
        ' Per-slot ranks for one project's attraction list, reused by every pick loop.
        Dim Attract_Rank(1000) As Double
        ' iFull is today's head count as a percent of capacity; prank is the party's wealth.
        Dim iFull, prank As Short
        ' Park visitors for owners 1 to 5, summed at the end for the milestone awards.
        Dim l_Totals(5) As Long
        ' LOC_Rank and arrproject are paired by entry, holding a project's rank and its ProjectID,
        ' and they are sorted together.
        Dim LOC_Rank(500) As Double
        Dim l_group_left, l_quality As Long
        Dim arrproject(500) As Short
        ' Indexed by attraction ID, up to 5000.
        Dim RemainingUses(5000) As Long
        ' Weekly per-attraction accumulators indexed by attraction ID and written to
        ' AttractionList at the end. As locals of this call they start at 0, including when the
        ' day loop is skipped.
        Dim Num_Guests(5000) As Long
        Dim Revenue(5000) As Long
        Dim COGS(5000) As Long
        Dim emails As DAO.Recordset

        ' When no project has been completed the whole day loop is skipped. The writes after
        ' it still run and store zeros for every attraction this week.
        b_NoProjects = True
        ' Any project with a completion turn lets the days run, even one with no owner; the
        ' rankings then find no copy for it. i is forced to the end after the first match.
        For i = 1 To ProjectList.Count
            If ProjectList.Item(i).TurnCompleted > 0 Then
                b_NoProjects = False
                i = ProjectList.Count
            End If
        Next i

        If Not b_NoProjects Then
            'reset variables
            For iTurnHotel = 1 To 5000
                ' All 5000 entries are cleared, though only the first AttractionList.Count are
                ' used.
                COGS(iTurnHotel) = 0
                Num_Guests(iTurnHotel) = 0
                Revenue(iTurnHotel) = 0
            Next iTurnHotel

            'set the value and daily uses of each attraction
            For iTurnHotel = 1 To AttractionList.Count
                ' Values and daily uses are set once per week, on the copies. AttractionValue
                ' becomes the base rank in every pick loop, and a pick needs a rank above 0, so an
                ' attraction whose value is 0 or less is never chosen.
                With u_Attractions_Data(iTurnHotel)
                    If .AttractionType = 1 Then
                        ' Example: STQ+LTQ 500, theme 4 and quality 2 give 1 × 4 × 0.5 = 2. At
                        ' price 1 the value is 1; at price 2 it is 0 and the stand is never
                        ' picked.
                        .AttractionValue = (.STQ + .LTQ) / 500 * .ThemeLevel * (.QualityLevel * 0.25) - .AttractionPrice
                    ElseIf .AttractionType = 2 Then
                        ' Example: STQ+LTQ 1000, theme 3 and quality 2 give 2 × 3 × 2 = 12, so
                        ' price 5 leaves 7.
                        .AttractionValue = (.STQ + .LTQ) / 500 * .ThemeLevel * (1 + .QualityLevel * 0.5) - .AttractionPrice
                    ElseIf .AttractionType = 3 Then
                        ' Type 3 values grow fastest with quality: at quality 3 the factor is 2.4
                        ' + 3.9 = 6.3, against 2.5 for type 2.
                        .AttractionValue = (.STQ + .LTQ) / 500 * .ThemeLevel * (2.4 + 1.3 * .QualityLevel) - .AttractionPrice
                    ElseIf .AttractionType = 4 Then
                        .AttractionValue = (.STQ + .LTQ) / 500 * .ThemeLevel * (.QualityLevel * 0.5) - .AttractionPrice
                    ElseIf .AttractionType = 5 Then
                        .AttractionValue = (.STQ + .LTQ) / 500 * .ThemeLevel * (3 + .QualityLevel * 1) - .AttractionPrice
                    ElseIf .AttractionType = 6 Then
                        .AttractionValue = (.STQ + .LTQ) / 500 * .ThemeLevel * (1 + .QualityLevel) - .AttractionPrice
                    ElseIf .AttractionType = 7 Then
                        ' This formula has no quality factor, and the theme term is halved before
                        ' a flat 11 is added. STQ+LTQ 1000 and theme 4 give 11 + 4 = 15 before the
                        ' price is taken off.
                        .AttractionValue = 11 + (.LTQ + .STQ) / 500 * .ThemeLevel / 2 - .AttractionPrice
                    ElseIf .AttractionType = 8 Then
                        ' Example: STQ+LTQ 500, theme 2 and quality 2 give 1 × 2 × 9.5 = 19 before
                        ' the price.
                        .AttractionValue = (.STQ + .LTQ) / 500 * .ThemeLevel * (5 + .QualityLevel * 2.25) - .AttractionPrice
                    ElseIf .AttractionType = 9 Then
                        .AttractionValue = (.STQ + .LTQ) / 500 * .ThemeLevel * (1 + .QualityLevel * 0.25) - .AttractionPrice
                    ElseIf .AttractionType >= 10 Then
                        ' No price is subtracted and there is no division by 500, so ride values
                        ' run far higher than the other types. They only compete with each other,
                        ' because the ride pick takes types 10 and up only. Example: STQ+LTQ 600,
                        ' theme 3 and thrill 50 give 600 × 3 × 1 = 1800.
                        .AttractionValue = (.STQ + .LTQ) * .ThemeLevel * (.AttractionThrill * 2 / 100)
                    End If
                    ' Uses per day: none while the attraction is building, 90% of capacity ×
                    ' hours while its host is building, otherwise capacity × hours. Example:
                    ' capacity 100 open 12 hours gives 1200, or 1080 with the host building.
                    If .TurnsLeft > 0 Then
                        .DailyUsesLeft = 0
                    ElseIf ProjectList.Item(.InProject).TurnsLeft > 0 Then
                        .DailyUsesLeft = Int(.AttractionCapacity * 0.9 * ProjectList.Item(.InProject).HoursOpen)
                    Else
                        .DailyUsesLeft = CLng(.AttractionCapacity) * ProjectList.Item(.InProject).HoursOpen
                    End If
                End With
            Next iTurnHotel

            'Start loops for each day
            For iTurnHotel = 1 To 7
                ' Uses are refilled from DailyUsesLeft at the start of each day, and nothing
                ' reduces that field, so every day starts with full uses.
                For i = 1 To 5000
                    ' Entries past AttractionList.Count stay 0, so no pick can use them.
                    RemainingUses(i) = 0
                Next i
                For i = 1 To AttractionList.Count
                    With u_Attractions_Data(i)
                        RemainingUses(i) = .DailyUsesLeft
                    End With
                Next i
                ' Head counts restart each day, so capacity limits one day's parties, not the
                ' week's.
                For i = 1 To 500
                    Cust_Ride(i) = 0
                Next i

                'Start loop for the customer itineraries
                For i = 1 To CustomerList.Count
                    ' Groups are visited in list order, richest segment first, and each group
                    ' sends all its parties before the next group starts.
                    With CustomerList.Item(i)
                        ' Each pass sends one party of NumInParty and takes it off the group
                        ' until none remain.
                        l_group_left = .TotalInGroup
                        Do While l_group_left > 0
                            'random number to help sorting(jumbling)
                            random_num = Int(Rnd() * 100) + 1
                            ' The cap is read here for the ride count in the ranking and read
                            ' again inside the spending block.
                            Thrill = .ThrillCap

                            ' The type 1 ranking is rebuilt for every party, because head counts
                            ' and random draws change between parties.
                            If .GetAttending(iTurnHotel) = -1 Then 'standard loc
                                ' a counts entries, keeping LOC_Rank(a) and arrproject(a) paired
                                ' as a rank and its ProjectID.
                                a = 0
                                ' All 500 entries are cleared, so positions past the type's count
                                ' hold 0 and cannot be sent.
                                For j = 1 To 500
                                    LOC_Rank(j) = 0
                                    arrproject(j) = 0
                                Next j

                                ' With no type 1 projects this loop and both sorts do nothing,
                                ' LOC_Rank(1) stays 0, and the party goes nowhere today.
                                For j = 1 To i_Projects_Humans
                                    With u_Projects_Humans_Data(j)
                                        a = a + 1
                                        arrproject(a) = .ProjectID
                                        ' A project whose head count today has reached its
                                        ' capacity gets rank 0 and is never chosen.
                                        If Cust_Ride(.ProjectID) >= .Capacity Then
                                            'Out of space, so zero out the rank
                                            LOC_Rank(a) = 0
                                        ElseIf random_num <= 20 Then
                                            'random chance that they wont go on the same ride
                                            LOC_Rank(a) = Int(Rnd() * 100) + 1
                                        Else
                                            'reset variables
                                            c1 = 0
                                            ' The four accumulators start at 0 for each project,
                                            ' since each one feeds only that project's rank.
                                            d_ThemeTotal = 0
                                            s_count = 0
                                            l_quality = 0
                                            ' Counts the project's attractions and sums their
                                            ' theme, and counts finished attractions of type 10
                                            ' and up within the party's thrill cap together with
                                            ' their STQ+LTQ. It stops at the first zero ID.
                                            For z = 1 To 1000
                                                ' IDs come from the copy's list. The scan ends at
                                                ' the first zero, and c1 counts every attraction
                                                ' before it, finished or not.
                                                If .AttractionID(z) > 0 Then
                                                    ' Reads the attraction copies, so the thrill and
                                                    ' TurnsLeft tests see this week's copied values.
                                                    With u_Attractions_Data(.AttractionID(z))
                                                        c1 = c1 + 1
                                                        d_ThemeTotal = d_ThemeTotal + .ThemeLevel
                                                        ' A party capped at thrill 40, as every party of 5
                                                        ' or 6 is, counts fewer rides here than a thrill-100
                                                        ' party at the same project.
                                                        If .AttractionThrill <= Thrill And .AttractionType >= 10 And .TurnsLeft = 0 Then
                                                            s_count = s_count + 1
                                                            ' l_quality sums STQ+LTQ over the qualifying rides
                                                            ' only, so dividing it by s_count gives their
                                                            ' average.
                                                            l_quality = l_quality + .STQ + .LTQ
                                                        End If
                                                    End With
                                                Else
                                                    z = 1000
                                                End If
                                            Next z
                                            LOC_Rank(a) = d_Projects_SortArray(1, j)
                                            ' Rank is the project's theme × 0.75 plus the
                                            ' average attraction theme × 2.25, truncated. Theme
                                            ' 4 with an average of 3 gives 9.
                                            LOC_Rank(a) = Int(.ThemeLevel * 0.75 + d_ThemeTotal / c1 * 2.25)
                                            ' The ride bonus is 50 × average STQ+LTQ / 1000. It
                                            ' is scaled down when there are fewer qualifying
                                            ' rides than price / 5. Example: price 50 wants 10
                                            ' rides; 5 rides averaging 400 give 50 × 0.5 × 0.4 =
                                            ' 10 instead of 20. The price here is the copy's,
                                            ' including the travel-agent sum.
                                            If s_count = 0 Then
                                            ElseIf s_count >= .Price / 5 Then
                                                ' With enough rides: 5 rides averaging 400 at price
                                                ' 20, which wants 4 rides, add Int(50 × 0.4) = 20.
                                                LOC_Rank(a) = LOC_Rank(a) + Int(50 * (l_quality / s_count / 1000))
                                            Else
                                                LOC_Rank(a) = LOC_Rank(a) + Int(50 * (s_count / (.Price / 5)) * (l_quality / s_count / 1000))
                                            End If
                                            ' The chance of a 1.2× boost is the owner's
                                            ' room-booked guests as a percent of all guests this
                                            ' week: 45,000 of 450,000 gives 10%.
                                            If l_AttractionAdv_Totals(0) > 0 Then
                                                random_num = Int(Rnd() * 100) + 1
                                                ' Int truncates the share, so an owner with 9.9% of
                                                ' this week's bookings gets a 9% chance. An owner
                                                ' with no ride-project bookings never gets the
                                                ' boost.
                                                If random_num <= Int(l_AttractionAdv_Totals(u_Projects_Humans_Data(j).ProjectOwner) / l_AttractionAdv_Totals(0) * 100) Then
                                                    LOC_Rank(a) = LOC_Rank(a) * 1.2
                                                End If
                                            End If
                                            'loc_rank and price
                                            LOC_Rank(a) = LOC_Rank(a) / (.Price + 25) * 100
                                        End If
                                    End With
                                Next j

                                'sort all projects
                                For j = 1 To i_Projects_Humans
                                    ' Descending bubble sort over the first i_Projects_Humans
                                    ' entries, moving ProjectIDs with their ranks; equal ranks
                                    ' keep list order. The ranks sorted here are already divided
                                    ' by price + 25, so a rank of 30 at price 25 stands at 60.
                                    For z = 1 To i_Projects_Humans - 1
                                        If LOC_Rank(z) < LOC_Rank(z + 1) Then
                                            t_Rank = LOC_Rank(z)
                                            LOC_Rank(z) = LOC_Rank(z + 1)
                                            LOC_Rank(z + 1) = t_Rank
                                            ' Rank_To_Send serves as the swap temporary here and
                                            ' gets its real value after the sorts.
                                            Rank_To_Send = arrproject(z)
                                            arrproject(z) = arrproject(z + 1)
                                            arrproject(z + 1) = Rank_To_Send
                                        End If
                                    Next z
                                Next j
                                ' On day d the top d-1 ranks are cut to 75% and the list is
                                ' sorted again, so a project just below them can overtake.
                                ' Example for day 3: 40, 35, 32 become 30, 26.25, 32, and the
                                ' third project goes first.
                                For j = iTurnHotel - 1 To 1 Step -1
                                    ' On day 1 the range runs from 0 down to 1 and is empty, so
                                    ' nothing is cut; on day 7 the top six ranks are cut.
                                    LOC_Rank(j) = LOC_Rank(j) * 0.75
                                Next j
                                'sort all projects
                                For j = 1 To i_Projects_Humans
                                    ' The list is sorted again after the cut, so position 1 once
                                    ' more holds the highest rank.
                                    For z = 1 To i_Projects_Humans - 1
                                        If LOC_Rank(z) < LOC_Rank(z + 1) Then
                                            t_Rank = LOC_Rank(z)
                                            LOC_Rank(z) = LOC_Rank(z + 1)
                                            LOC_Rank(z + 1) = t_Rank
                                            Rank_To_Send = arrproject(z)
                                            arrproject(z) = arrproject(z + 1)
                                            arrproject(z + 1) = Rank_To_Send
                                        End If
                                    Next z
                                Next j
                                ' Only a positive rank sends the party. arrproject holds
                                ' ProjectIDs, which are used directly as ProjectList indexes.
                                If LOC_Rank(1) > 0 Then
                                    ' Position 1 holds the best rank after the second sort. If
                                    ' even that is 0, every type 1 project is full or none exists.
                                    Rank_To_Send = arrproject(1)
                                Else
                                    Rank_To_Send = 0
                                End If
                                If Rank_To_Send > 0 Then
                                    ' The party is added to the project's guest count for the
                                    ' week and to today's head count used by the capacity
                                    ' test.
                                    ProjectList.Item(Rank_To_Send).SetProjectRev_Guests(ProjectList.Item(Rank_To_Send).GetProjectRev_Guests(GameFile.GameWeek) + .NumInParty, GameFile.GameWeek)
                                    ' The capacity test runs before a party is added, so the last
                                    ' party can carry the head count past Capacity: at 998 of 1000
                                    ' a party of 4 still gets in and leaves 1002.
                                    Cust_Ride(Rank_To_Send) = Cust_Ride(Rank_To_Send) + .NumInParty
                                End If
                            ElseIf .GetAttending(iTurnHotel) = -2 Then 'Resp
                                a = 0
                                For j = 1 To 500
                                    LOC_Rank(j) = 0
                                    arrproject(j) = 0
                                Next j

                                ' With no type 2 projects nothing is ranked, LOC_Rank(1) stays 0,
                                ' and the party spends its -2 day nowhere.
                                For j = 1 To i_Projects_AI
                                    With u_Projects_AI_Data(j)
                                        a = a + 1
                                        arrproject(a) = .ProjectID
                                        ' Same steps as the -1 branch for type 2 projects,
                                        ' with a 10% random-rank test and price + 10 as the
                                        ' divisor.
                                        If Cust_Ride(.ProjectID) >= .Capacity Then
                                            LOC_Rank(a) = 0
                                        ElseIf random_num <= 10 Then
                                            'random chance that they wont go on the same ride
                                            LOC_Rank(a) = Int(Rnd() * 100) + 1
                                        Else
                                            'reset variables
                                            c1 = 0
                                            d_ThemeTotal = 0
                                            s_count = 0
                                            l_quality = 0
                                            For z = 1 To 1000
                                                If .AttractionID(z) > 0 Then
                                                    With u_Attractions_Data(.AttractionID(z))
                                                        c1 = c1 + 1
                                                        d_ThemeTotal = d_ThemeTotal + .ThemeLevel
                                                        If .AttractionThrill <= Thrill And .AttractionType >= 10 And .TurnsLeft = 0 Then
                                                            s_count = s_count + 1
                                                            l_quality = l_quality + .STQ + .LTQ
                                                        End If
                                                    End With
                                                Else
                                                    z = 1000
                                                End If
                                            Next z
                                            LOC_Rank(a) = d_Projects_SortArray(2, j)
                                            LOC_Rank(a) = Int(.ThemeLevel * 0.75 + d_ThemeTotal / c1 * 2.25)
                                            If s_count = 0 Then
                                            ElseIf s_count >= .Price / 5 Then
                                                ' The divisor in this branch is price + 10. A rank
                                                ' of 20 at price 30 becomes 20 / 40 × 100 = 50,
                                                ' where the type 1 divisor of price + 25 would give
                                                ' about 36.4.
                                                LOC_Rank(a) = LOC_Rank(a) + Int(50 * (l_quality / s_count / 1000))
                                            Else
                                                LOC_Rank(a) = LOC_Rank(a) + Int(50 * (s_count / (.Price / 5)) * (l_quality / s_count / 1000))
                                            End If
                                            If l_AttractionAdv_Totals(0) > 0 Then
                                                random_num = Int(Rnd() * 100) + 1
                                                If random_num <= Int(l_AttractionAdv_Totals(u_Projects_AI_Data(j).ProjectOwner) / l_AttractionAdv_Totals(0) * 100) Then
                                                    LOC_Rank(a) = LOC_Rank(a) * 1.2
                                                End If
                                            End If
                                            'loc_rank and price
                                            LOC_Rank(a) = LOC_Rank(a) / (.Price + 10) * 100
                                        End If
                                    End With
                                Next j

                                'sort all projects
                                For j = 1 To i_Projects_AI
                                    For z = 1 To i_Projects_AI - 1
                                        If LOC_Rank(z) < LOC_Rank(z + 1) Then
                                            t_Rank = LOC_Rank(z)
                                            LOC_Rank(z) = LOC_Rank(z + 1)
                                            LOC_Rank(z + 1) = t_Rank
                                            Rank_To_Send = arrproject(z)
                                            arrproject(z) = arrproject(z + 1)
                                            arrproject(z + 1) = Rank_To_Send
                                        End If
                                    Next z
                                Next j
                                ' The same 75% cut and re-sort as in the -1 branch. The cut falls
                                ' on whichever ranks are highest today, not on projects the party
                                ' visited on earlier days.
                                For j = iTurnHotel - 1 To 1 Step -1
                                    LOC_Rank(j) = LOC_Rank(j) * 0.75
                                Next j
                                'sort all projects
                                For j = 1 To i_Projects_AI
                                    For z = 1 To i_Projects_AI - 1
                                        If LOC_Rank(z) < LOC_Rank(z + 1) Then
                                            t_Rank = LOC_Rank(z)
                                            LOC_Rank(z) = LOC_Rank(z + 1)
                                            LOC_Rank(z + 1) = t_Rank
                                            Rank_To_Send = arrproject(z)
                                            arrproject(z) = arrproject(z + 1)
                                            arrproject(z + 1) = Rank_To_Send
                                        End If
                                    Next z
                                Next j
                                If LOC_Rank(1) > 0 Then
                                    Rank_To_Send = arrproject(1)
                                Else
                                    Rank_To_Send = 0
                                End If
                                If Rank_To_Send > 0 Then
                                    ' Type 2 visits add to the project's weekly guest figure,
                                    ' which later counts toward its owner's milestone total.
                                    ProjectList.Item(Rank_To_Send).SetProjectRev_Guests(ProjectList.Item(Rank_To_Send).GetProjectRev_Guests(GameFile.GameWeek) + .NumInParty, GameFile.GameWeek)
                                    Cust_Ride(Rank_To_Send) = Cust_Ride(Rank_To_Send) + .NumInParty
                                End If
                            ElseIf .GetAttending(iTurnHotel) = -3 Then 'travel Ride
                                ' Travel days send nobody. Rank_To_Send 0 skips the spending
                                ' block, and the party is still counted off the group below.
                                Rank_To_Send = 0
                            ElseIf .GetAttending(iTurnHotel) = -4 Then 'feature Ride
                                ' Type 4 ranking. Unlike the other two branches it has no capacity
                                ' test, so a full type 4 project can still be chosen.
                                a = 0
                                For j = 1 To 500
                                    LOC_Rank(j) = 0
                                    arrproject(j) = 0
                                Next j

                                ' Parties of 1, 2, or 7 and more let type 6 attractions add
                                ' their quality; other parties count those attractions without
                                ' quality.
                                If .NumInParty <= 2 Or .NumInParty > 6 Then
                                    b_pass_flag = True
                                Else
                                    b_pass_flag = False
                                End If

                                ' This branch does not check capacity and has no price / 5
                                ' ride scaling. Price + 1 is the divisor.
                                For j = 1 To i_Projects_Resorts
                                    With u_Projects_Zoos_Data(j)
                                        a = a + 1
                                        arrproject(a) = .ProjectID
                                        ' With a roll of 10 or less the project gets a random rank
                                        ' from 1 to 100 in place of the computed one.
                                        If random_num <= 10 Then
                                            LOC_Rank(a) = Int(Rnd() * 100) + 1
                                        Else
                                            'reset variables
                                            c1 = 0
                                            d_ThemeTotal = 0
                                            s_count = 0
                                            l_quality = 0
                                            For z = 1 To 1000
                                                If .AttractionID(z) > 0 Then
                                                    With u_Attractions_Data(.AttractionID(z))
                                                        c1 = c1 + 1
                                                        d_ThemeTotal = d_ThemeTotal + .ThemeLevel
                                                        ' Every attraction is counted in s_count whatever
                                                        ' its type, thrill or state. Only a finished type 6
                                                        ' attraction can lose its quality, and only for
                                                        ' parties of 3 to 6.
                                                        If .AttractionType = 6 And .TurnsLeft = 0 Then
                                                            If b_pass_flag = True Then
                                                                s_count = s_count + 1
                                                                l_quality = l_quality + .STQ + .LTQ
                                                            Else
                                                                s_count = s_count + 1
                                                            End If
                                                        Else
                                                            s_count = s_count + 1
                                                            l_quality = l_quality + .STQ + .LTQ
                                                        End If
                                                    End With
                                                Else
                                                    z = 1000
                                                End If
                                            Next z
                                            LOC_Rank(a) = d_Projects_SortArray(4, j)
                                            LOC_Rank(a) = Int(.ThemeLevel * 0.75 + d_ThemeTotal / c1 * 2.25)
                                            ' s_count equals c1 here, so the bonus is 50 × average
                                            ' STQ+LTQ / 1000; an average of 400 adds 20.
                                            LOC_Rank(a) = LOC_Rank(a) + Int(50 * (l_quality / s_count / 1000))
                                            If l_AttractionAdv_Totals(0) > 0 Then
                                                random_num = Int(Rnd() * 100) + 1
                                                ' The same owner-share boost as in the other
                                                ' branches, from the owner's share of ride-project
                                                ' bookings.
                                                If random_num <= Int(l_AttractionAdv_Totals(u_Projects_Zoos_Data(j).ProjectOwner) / l_AttractionAdv_Totals(0) * 100) Then
                                                    LOC_Rank(a) = LOC_Rank(a) * 1.2
                                                End If
                                            End If
                                            'loc_rank and price
                                            LOC_Rank(a) = LOC_Rank(a) / (.Price + 1) * 100
                                        End If
                                    End With
                                Next j

                                ' Picks the highest rank by a scan instead of a sort. Ties go
                                ' to the first slot, and a rank of 0 sends nobody.
                                ' Rank_To_Send is a slot here and becomes a ProjectID below.
                                t_Rank = 0
                                Rank_To_Send = 0
                                ' Scans all 500 entries. Those past i_Projects_Resorts were
                                ' cleared to 0, and only a rank above 0 can win.
                                For j = 1 To 500
                                    If LOC_Rank(j) > t_Rank Then
                                        t_Rank = LOC_Rank(j)
                                        Rank_To_Send = j
                                    End If
                                Next j

                                If Rank_To_Send > 0 Then
                                    ' Cust_Ride is kept for type 4 projects too. This branch never
                                    ' tests it, but iFull in the spending block reads it.
                                    ProjectList.Item(arrproject(Rank_To_Send)).SetProjectRev_Guests(ProjectList.Item(arrproject(Rank_To_Send)).GetProjectRev_Guests(GameFile.GameWeek) + .NumInParty, GameFile.GameWeek)
                                    Cust_Ride(arrproject(Rank_To_Send)) = Cust_Ride(arrproject(Rank_To_Send)) + .NumInParty
                                    ' Rank_To_Send turns from an entry number into a ProjectID,
                                    ' the form the spending block expects.
                                    Rank_To_Send = arrproject(Rank_To_Send)
                                End If
                            End If

                            'the group spends its day at the chosen project
                            If Rank_To_Send > 0 Then
                                ' From here on the party of x_group_sent people pays and uses each
                                ' attraction together, and every use takes that many uses off the
                                ' attraction.
                                x_group_sent = .NumInParty
                                Thrill = .ThrillCap
                                ' prank is the wealth after any party-size raise made in
                                ' Make_Customer_Itineraries.
                                prank = .Wealth
                                x_time = .TimeInPark
                                iProject = Rank_To_Send
                                d_Spent = 0
                                b_EveningShow = False
                                b_SecondShow = False
                                If iProject > 0 Then
                                    With ProjectList.Item(iProject)
                                        d_Price = .Price
                                        ' Each person pays the ProjectList price at the gate,
                                        ' which leaves out the travel-agent sum added to the
                                        ' copy. d_Spent tracks spending per person for the
                                        ' affordability test.
                                        .SetProjectRev_Sales(.GetProjectRev_Sales(GameFile.GameWeek) + x_group_sent * d_Price, GameFile.GameWeek)
                                        ' Example: a party of 4 at price 40 adds 160 to the
                                        ' project's weekly sales and to its owner's money.
                                        CompanyList.Item(.ProjectOwner).Money = CompanyList.Item(.ProjectOwner).Money + x_group_sent * d_Price
                                        ' d_Spent starts with the gate price and gains each ride
                                        ' price below, all per person.
                                        d_Spent = d_Spent + d_Price
                                        ' iFull is today's head count as a percent of
                                        ' capacity, floored at 15, so fuller projects allow
                                        ' fewer rides. Example: x_time 0, open 10 hours, iFull
                                        ' 20 gives 40 / 20 × 5 = 10 rides; at the floor of 15
                                        ' the same day gives 13.
                                        iFull = Int(Cust_Ride(.ProjectID) / .Capacity * 100)
                                        ' Cust_Ride already includes this party, so iFull counts
                                        ' it. A party of 4 alone at capacity 100 makes 4%, which
                                        ' is raised to the floor of 15.
                                        If .Capacity > 0 And iFull < 15 Then
                                            iFull = 15
                                        End If
                                        ' There are three formulas by stay length, and longer
                                        ' stays take more rides per hour. Example for TimeInPark 2
                                        ' at a type 1 project open 10 hours with iFull 25: 50 / 25
                                        ' × (9 − 2) = 14 rides.
                                        If x_time = 0 Then
                                            If .HoursOpen >= 12 Then
                                                iRides = Int(40 / iFull * (.HoursOpen * 0.5 - 1))
                                            Else
                                                iRides = Int(40 / iFull * (.HoursOpen * 0.5))
                                            End If
                                        ElseIf x_time = 1 Or .ProjectType = 2 Then
                                            ' Reached for TimeInPark 1 at any type, and for type 2
                                            ' projects at TimeInPark 2. TimeInPark 0 is handled
                                            ' above for every type.
                                            If .HoursOpen >= 12 Then
                                                iRides = Int(45 / iFull * (.HoursOpen * 0.7 - 2))
                                            Else
                                                iRides = Int(45 / iFull * (.HoursOpen * 0.7 - 1))
                                            End If
                                        Else
                                            ' Full stays get the most rides: 0.9 × hours − 2,
                                            ' against 0.7 and 0.5 times the hours for shorter
                                            ' stays.
                                            iRides = Int(50 / iFull * (.HoursOpen * 0.9 - 2))
                                        End If

                                        ' Types 1 and 2 run rides, food, shows and shops. The
                                        ' other branch is reached by type 4 projects from -4
                                        ' days and runs shops, food, one show, late-night
                                        ' attractions for couples, and lodging.
                                        If .ProjectType <= 2 Then
                                            'rides
                                            Num_Attractions = 0
                                            ' Attract_Rank is indexed by slot in the project's
                                            ' list. Num_Attractions becomes the count before the
                                            ' first zero ID.
                                            For j = 1 To 1000
                                                ' Each pick loop clears the slots it tests, so ranks
                                                ' from the previous loop cannot carry over. Slots
                                                ' past the first zero are never scanned.
                                                Attract_Rank(j) = 0
                                                If .GetAttractionID(j) > 0 Then
                                                    With u_Attractions_Data(.GetAttractionID(j))
                                                        ' A ride must be finished, of type 10 or higher, and
                                                        ' within the party's thrill cap.
                                                        If .TurnsLeft = 0 And .AttractionType >= 10 And Thrill >= .AttractionThrill Then
                                                            ' The base rank is the ride's AttractionValue from
                                                            ' the start of the week, the same for every party.
                                                            Attract_Rank(j) = .AttractionValue
                                                        End If
                                                    End With
                                                Else
                                                    Num_Attractions = j - 1
                                                    j = 1000
                                                End If
                                            Next j
                                            ' The For bound is fixed when the loop starts. An
                                            ' early end is made by setting j to smax, not by
                                            ' changing iRides.
                                            smax = iRides
                                            ' Each pick takes the best remaining rank, and
                                            ' remaining uses must be strictly greater than the
                                            ' party size. A ride that is taken has its rank
                                            ' halved, so it can be picked again behind others.
                                            ' One without room is zeroed and the next is tried.
                                            ' When nothing is left, iRides becomes the pick
                                            ' reached and the loop ends.
                                            For j = 1 To smax
                                                ' The inner loop retries until a ride with room is
                                                ' found or every rank has reached 0.
                                                b_Done = False
                                                Do While b_Done = False
                                                    aa = 0
                                                    d_Highest = 0
                                                    ' Linear scan for the highest rank. Ties go to the
                                                    ' earliest slot, and aa stays 0 when every rank is 0
                                                    ' or less.
                                                    For z = 1 To Num_Attractions
                                                        If Attract_Rank(z) > d_Highest Then
                                                            d_Highest = Attract_Rank(z)
                                                            aa = z
                                                        End If
                                                    Next z
                                                    If aa > 0 Then
                                                        iAttraction = .GetAttractionID(aa)
                                                        With u_Attractions_Data(iAttraction)
                                                            ' The test is strictly greater: with 4 uses left a
                                                            ' party of 4 is turned away, and with 5 it rides and
                                                            ' leaves 1.
                                                            If RemainingUses(iAttraction) > x_group_sent Then
                                                                d_Price = .AttractionPrice
                                                                RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                                Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                                Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                                ' Attraction income goes to the attraction's owner,
                                                                ' which need not be the project's owner.
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                                ' A ride ranked 100 falls to 50 after one pick and
                                                                ' 25 after two, so a rival ranked 60 wins the second
                                                                ' pick.
                                                                Attract_Rank(aa) = Attract_Rank(aa) * 0.5
                                                                d_Spent = d_Spent + d_Price
                                                                b_Done = True
                                                            Else
                                                                Attract_Rank(aa) = 0
                                                                b_Done = False
                                                            End If
                                                        End With
                                                    Else
                                                        ' Example: if nothing is left at pick 4, iRides
                                                        ' becomes 4 and the rest of the planned picks are
                                                        ' dropped.
                                                        iRides = j
                                                        j = smax
                                                        b_Done = True
                                                    End If
                                                Loop
                                            Next j

                                            ' iRides keeps its planned count unless choices ran
                                            ' out. It is then scaled: type 1 by 1.8, 1.7 or 1
                                            ' depending on stay length, type 2 by 1.8.
                                            If .ProjectType = 1 Then
                                                ' Type 1 scales day trips by 1.8, one-night stays by
                                                ' 1.7 and full stays by 1.
                                                If x_time = 0 Then
                                                    iRides = Int(iRides * 1.8)
                                                ElseIf x_time = 1 Then
                                                    iRides = Int(iRides * 1.7)
                                                Else
                                                    iRides = Int(iRides * 1)
                                                End If
                                            Else
                                                iRides = Int(iRides * 1.8)
                                            End If

                                            ' A day is affordable when the scaled ride count is
                                            ' at least a fifth of the spend per person. Example:
                                            ' a gate of 40 plus 5 rides at 2 makes 50, needing
                                            ' 10 rides; 5 × 1.8 = 9 fails.
                                            If iRides >= d_Spent / 5 Then
                                                ' With iRides 0 no ride is taken, and the day counts
                                                ' as affordable only when nothing was spent.
                                                b_CanAfford = True
                                            Else
                                                b_CanAfford = False
                                            End If

                                            'food
                                            If b_CanAfford And prank > 0 Then
                                                ' Food needs affordability and wealth above 0: one
                                                ' pick for TimeInPark 0 or 1, two for 2. Each stand
                                                ' is used at most once per party and costs 0.25 ×
                                                ' quality per person, so a party of 4 at quality 3
                                                ' costs 3.
                                                If x_time = 0 Then
                                                    ' One food pick for day trips and one-night stays,
                                                    ' and two for full stays.
                                                    iPicks = 1
                                                ElseIf x_time = 1 Then
                                                    iPicks = 1
                                                Else
                                                    iPicks = 2
                                                End If
                                                Num_Attractions = 0
                                                For j = 1 To 1000
                                                    Attract_Rank(j) = 0
                                                    If .GetAttractionID(j) > 0 Then
                                                        With u_Attractions_Data(.GetAttractionID(j))
                                                            ' Food stands must be finished type 1 attractions;
                                                            ' the thrill cap does not apply.
                                                            If .TurnsLeft = 0 And .AttractionType = 1 Then
                                                                Attract_Rank(j) = .AttractionValue
                                                            End If
                                                        End With
                                                    Else
                                                        Num_Attractions = j - 1
                                                        j = 1000
                                                    End If
                                                Next j
                                                smax = iPicks
                                                For j = 1 To smax
                                                    b_Done = False
                                                    Do While b_Done = False
                                                        aa = 0
                                                        d_Highest = 0
                                                        For z = 1 To Num_Attractions
                                                            If Attract_Rank(z) > d_Highest Then
                                                                d_Highest = Attract_Rank(z)
                                                                aa = z
                                                            End If
                                                        Next z
                                                        If aa > 0 Then
                                                            iAttraction = .GetAttractionID(aa)
                                                            With u_Attractions_Data(iAttraction)
                                                                ' The same strictly-greater uses test as for rides.
                                                                If RemainingUses(iAttraction) > x_group_sent Then
                                                                    d_Price = .AttractionPrice
                                                                    RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                                    Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                                    Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                                    d_COGS = x_group_sent * (.QualityLevel * 0.25)
                                                                    ' The cost is charged to the attraction owner's
                                                                    ' money and added to COGS for the weekly record,
                                                                    ' alongside the revenue above.
                                                                    COGS(iAttraction) = COGS(iAttraction) + d_COGS
                                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - d_COGS
                                                                    Attract_Rank(aa) = 0
                                                                    b_Done = True
                                                                Else
                                                                    Attract_Rank(aa) = 0
                                                                    b_Done = False
                                                                End If
                                                            End With
                                                        Else
                                                            ' When no stand is left, the remaining food picks
                                                            ' are dropped.
                                                            iPicks = j
                                                            j = smax
                                                            b_Done = True
                                                        End If
                                                    Loop
                                                Next j
                                            End If

                                            ' No show for TimeInPark 0. One evening show for
                                            ' TimeInPark 1 or any type 2 project. Two shows for
                                            ' a full stay at type 1.
                                            If x_time = 0 Then
                                                b_SecondShow = False
                                                b_EveningShow = False
                                            ElseIf x_time = 1 Or .ProjectType = 2 Then
                                                b_EveningShow = True
                                                b_SecondShow = False
                                            Else
                                                b_EveningShow = True
                                                b_SecondShow = True
                                            End If

                                            'shows
                                            If b_EveningShow Then
                                                ' Type 2 shows get ×1.25 when the 1-to-100 roll
                                                ' exceeds wealth × 15, which wealth 0 always does.
                                                ' Type 3 shows are closed to wealth 0 and 1 and to
                                                ' unaffordable days, and get ×1.25 when the roll is
                                                ' at most wealth × 15 (75% at wealth 5). Wealth 5
                                                ' adds ×1.15 to both.
                                                Num_Attractions = 0
                                                ' One roll serves the whole list, so either every
                                                ' type 2 show gets the boost or none does.
                                                random_show = Int(Rnd() * 100) + 1
                                                For j = 1 To 1000
                                                    Attract_Rank(j) = 0
                                                    If .GetAttractionID(j) > 0 Then
                                                        With u_Attractions_Data(.GetAttractionID(j))
                                                            ' Only finished shows of type 2 or 3 are ranked.
                                                            If .TurnsLeft = 0 And (.AttractionType = 2 Or .AttractionType = 3) Then
                                                                If .AttractionType = 2 Then
                                                                    If prank <= 4 Then
                                                                        Attract_Rank(j) = .AttractionValue
                                                                    Else
                                                                        Attract_Rank(j) = .AttractionValue * 1.15
                                                                    End If
                                                                    ' At wealth 2 a roll above 30 boosts type 2, and a
                                                                    ' roll of 30 or less boosts type 3, so on any pick
                                                                    ' exactly one kind gets the × 1.25.
                                                                    If random_show > prank * 15 Then
                                                                        Attract_Rank(j) = Attract_Rank(j) * 1.25
                                                                    End If
                                                                Else
                                                                    ' A type 3 rank zeroed here stays 0 through the ×
                                                                    ' 1.25 step below and cannot be picked.
                                                                    If prank <= 1 Or Not b_CanAfford Then
                                                                        Attract_Rank(j) = 0
                                                                    ElseIf prank <= 4 Then
                                                                        Attract_Rank(j) = .AttractionValue
                                                                    Else
                                                                        Attract_Rank(j) = .AttractionValue * 1.15
                                                                    End If
                                                                    If random_show <= prank * 15 Then
                                                                        Attract_Rank(j) = Attract_Rank(j) * 1.25
                                                                    End If
                                                                End If
                                                            End If
                                                        End With
                                                    Else
                                                        Num_Attractions = j - 1
                                                        j = 1000
                                                    End If
                                                Next j
                                                ' Books one show, ending on the first success or
                                                ' when no rank is left.
                                                b_Done = False
                                                ' Unlike rides and food, only one show is booked
                                                ' here. A show without enough uses is zeroed and the
                                                ' next best is tried.
                                                Do While b_Done = False
                                                    aa = 0
                                                    d_Highest = 0
                                                    For z = 1 To Num_Attractions
                                                        If Attract_Rank(z) > d_Highest Then
                                                            d_Highest = Attract_Rank(z)
                                                            aa = z
                                                        End If
                                                    Next z
                                                    If aa > 0 Then
                                                        iAttraction = .GetAttractionID(aa)
                                                        With u_Attractions_Data(iAttraction)
                                                            If RemainingUses(iAttraction) > x_group_sent Then
                                                                d_Price = .AttractionPrice
                                                                RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                                Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                                Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                                ' Cost depends on the show type: a party of 4 at
                                                                ' quality 3 costs 10 at a type 2 show and 48 at a
                                                                ' type 3 show.
                                                                If .AttractionType = 2 Then
                                                                    ' Show cost per person is 0.5 × quality + 1 for type
                                                                    ' 2 and 2 × quality + 6 for type 3: 2.5 and 12 at
                                                                    ' quality 3.
                                                                    d_COGS = x_group_sent * (.QualityLevel * 0.5 + 1)
                                                                ElseIf .AttractionType = 3 Then
                                                                    d_COGS = x_group_sent * (.QualityLevel * 2 + 6)
                                                                End If
                                                                COGS(iAttraction) = COGS(iAttraction) + d_COGS
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - d_COGS
                                                                Attract_Rank(aa) = 0
                                                                b_Done = True
                                                            Else
                                                                Attract_Rank(aa) = 0
                                                                b_Done = False
                                                            End If
                                                        End With
                                                    Else
                                                        b_Done = True
                                                    End If
                                                Loop
                                            End If

                                            If b_SecondShow Then
                                                ' Ranks are rebuilt, so the second show may be the
                                                ' same as the first if uses remain.
                                                Num_Attractions = 0
                                                ' A fresh roll, so the second show may favour the
                                                ' other show type from the first.
                                                random_show = Int(Rnd() * 100) + 1
                                                For j = 1 To 1000
                                                    Attract_Rank(j) = 0
                                                    If .GetAttractionID(j) > 0 Then
                                                        With u_Attractions_Data(.GetAttractionID(j))
                                                            If .TurnsLeft = 0 And (.AttractionType = 2 Or .AttractionType = 3) Then
                                                                If .AttractionType = 2 Then
                                                                    If prank <= 4 Then
                                                                        Attract_Rank(j) = .AttractionValue
                                                                    Else
                                                                        Attract_Rank(j) = .AttractionValue * 1.15
                                                                    End If
                                                                    If random_show > prank * 15 Then
                                                                        Attract_Rank(j) = Attract_Rank(j) * 1.25
                                                                    End If
                                                                Else
                                                                    If prank <= 1 Or Not b_CanAfford Then
                                                                        Attract_Rank(j) = 0
                                                                    ElseIf prank <= 4 Then
                                                                        Attract_Rank(j) = .AttractionValue
                                                                    Else
                                                                        Attract_Rank(j) = .AttractionValue * 1.15
                                                                    End If
                                                                    If random_show <= prank * 15 Then
                                                                        Attract_Rank(j) = Attract_Rank(j) * 1.25
                                                                    End If
                                                                End If
                                                            End If
                                                        End With
                                                    Else
                                                        Num_Attractions = j - 1
                                                        j = 1000
                                                    End If
                                                Next j
                                                b_Done = False
                                                Do While b_Done = False
                                                    aa = 0
                                                    d_Highest = 0
                                                    For z = 1 To Num_Attractions
                                                        If Attract_Rank(z) > d_Highest Then
                                                            d_Highest = Attract_Rank(z)
                                                            aa = z
                                                        End If
                                                    Next z
                                                    If aa > 0 Then
                                                        iAttraction = .GetAttractionID(aa)
                                                        With u_Attractions_Data(iAttraction)
                                                            If RemainingUses(iAttraction) > x_group_sent Then
                                                                d_Price = .AttractionPrice
                                                                RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                                Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                                Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                                If .AttractionType = 2 Then
                                                                    d_COGS = x_group_sent * (.QualityLevel * 0.5 + 1)
                                                                ElseIf .AttractionType = 3 Then
                                                                    d_COGS = x_group_sent * (.QualityLevel * 2 + 6)
                                                                End If
                                                                COGS(iAttraction) = COGS(iAttraction) + d_COGS
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - d_COGS
                                                                Attract_Rank(aa) = 0
                                                                b_Done = True
                                                            Else
                                                                Attract_Rank(aa) = 0
                                                                b_Done = False
                                                            End If
                                                        End With
                                                    Else
                                                        b_Done = True
                                                    End If
                                                Loop
                                            End If

                                            'shops
                                            If b_CanAfford And prank > 0 Then
                                                ' Shops take one pick up to wealth 3 and two above.
                                                ' Type 5 shops are closed to wealth 0 to 2. Cost per
                                                ' person is 0.5 × quality for type 4 and quality + 3
                                                ' for type 5.
                                                If prank <= 3 Then
                                                    ' Wealth 1 to 3 take one shop pick, and wealth 4 and
                                                    ' 5 take two.
                                                    iPicks = 1
                                                Else
                                                    iPicks = 2
                                                End If
                                                Num_Attractions = 0
                                                For j = 1 To 1000
                                                    Attract_Rank(j) = 0
                                                    If .GetAttractionID(j) > 0 Then
                                                        With u_Attractions_Data(.GetAttractionID(j))
                                                            If .TurnsLeft = 0 And (.AttractionType = 4 Or .AttractionType = 5) Then
                                                                If .AttractionType = 4 Then
                                                                    If prank <= 4 Then
                                                                        Attract_Rank(j) = .AttractionValue
                                                                    Else
                                                                        Attract_Rank(j) = .AttractionValue * 1.15
                                                                    End If
                                                                ElseIf prank <= 2 Then
                                                                    ' Wealth 0 to 2 get rank 0 for type 5 shops, so in
                                                                    ' practice they only use type 4.
                                                                    Attract_Rank(j) = 0
                                                                ElseIf prank <= 4 Then
                                                                    Attract_Rank(j) = .AttractionValue
                                                                Else
                                                                    Attract_Rank(j) = .AttractionValue * 1.15
                                                                End If
                                                            End If
                                                        End With
                                                    Else
                                                        Num_Attractions = j - 1
                                                        j = 1000
                                                    End If
                                                Next j
                                                smax = iPicks
                                                For j = 1 To smax
                                                    b_Done = False
                                                    Do While b_Done = False
                                                        aa = 0
                                                        d_Highest = 0
                                                        For z = 1 To Num_Attractions
                                                            If Attract_Rank(z) > d_Highest Then
                                                                d_Highest = Attract_Rank(z)
                                                                aa = z
                                                            End If
                                                        Next z
                                                        If aa > 0 Then
                                                            iAttraction = .GetAttractionID(aa)
                                                            With u_Attractions_Data(iAttraction)
                                                                If RemainingUses(iAttraction) > x_group_sent Then
                                                                    d_Price = .AttractionPrice
                                                                    RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                                    Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                                    Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                                    ' Example: a party of 3 at quality 2 costs 3 at a
                                                                    ' type 4 shop and 15 at a type 5 shop.
                                                                    If .AttractionType = 4 Then
                                                                        d_COGS = x_group_sent * (.QualityLevel * 0.5)
                                                                    ElseIf .AttractionType = 5 Then
                                                                        d_COGS = x_group_sent * (.QualityLevel * 1 + 3)
                                                                    End If
                                                                    COGS(iAttraction) = COGS(iAttraction) + d_COGS
                                                                    CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - d_COGS
                                                                    ' Zeroed, so a party uses each shop at most once per
                                                                    ' day.
                                                                    Attract_Rank(aa) = 0
                                                                    b_Done = True
                                                                Else
                                                                    Attract_Rank(aa) = 0
                                                                    b_Done = False
                                                                End If
                                                            End With
                                                        Else
                                                            iPicks = j
                                                            j = smax
                                                            b_Done = True
                                                        End If
                                                    Loop
                                                Next j
                                            End If
                                        Else
                                            'shops
                                            If prank <= 3 Then
                                                ' In this branch shops and food do not check
                                                ' affordability, and wealth 0 still shops.
                                                iPicks = 1
                                            Else
                                                ' Wealth 4 and 5 take two shop picks here, as in the
                                                ' other branch.
                                                iPicks = 2
                                            End If
                                            Num_Attractions = 0
                                            For j = 1 To 1000
                                                Attract_Rank(j) = 0
                                                If .GetAttractionID(j) > 0 Then
                                                    With u_Attractions_Data(.GetAttractionID(j))
                                                        If .TurnsLeft = 0 And (.AttractionType = 4 Or .AttractionType = 5) Then
                                                            If .AttractionType = 4 Then
                                                                If prank <= 4 Then
                                                                    Attract_Rank(j) = .AttractionValue
                                                                Else
                                                                    Attract_Rank(j) = .AttractionValue * 1.15
                                                                End If
                                                            ElseIf prank <= 2 Then
                                                                Attract_Rank(j) = 0
                                                            ElseIf prank <= 4 Then
                                                                Attract_Rank(j) = .AttractionValue
                                                            Else
                                                                Attract_Rank(j) = .AttractionValue * 1.15
                                                            End If
                                                        End If
                                                    End With
                                                Else
                                                    Num_Attractions = j - 1
                                                    j = 1000
                                                End If
                                            Next j
                                            smax = iPicks
                                            For j = 1 To smax
                                                b_Done = False
                                                Do While b_Done = False
                                                    aa = 0
                                                    d_Highest = 0
                                                    For z = 1 To Num_Attractions
                                                        If Attract_Rank(z) > d_Highest Then
                                                            d_Highest = Attract_Rank(z)
                                                            aa = z
                                                        End If
                                                    Next z
                                                    If aa > 0 Then
                                                        iAttraction = .GetAttractionID(aa)
                                                        With u_Attractions_Data(iAttraction)
                                                            If RemainingUses(iAttraction) > x_group_sent Then
                                                                d_Price = .AttractionPrice
                                                                RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                                Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                                Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                                If .AttractionType = 4 Then
                                                                    d_COGS = x_group_sent * (.QualityLevel * 0.5)
                                                                ElseIf .AttractionType = 5 Then
                                                                    d_COGS = x_group_sent * (.QualityLevel * 1 + 3)
                                                                End If
                                                                COGS(iAttraction) = COGS(iAttraction) + d_COGS
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - d_COGS
                                                                Attract_Rank(aa) = 0
                                                                b_Done = True
                                                            Else
                                                                Attract_Rank(aa) = 0
                                                                b_Done = False
                                                            End If
                                                        End With
                                                    Else
                                                        iPicks = j
                                                        j = smax
                                                        b_Done = True
                                                    End If
                                                Loop
                                            Next j

                                            'food
                                            If x_time = 0 Then
                                                ' Food picks follow stay length as in the other
                                                ' branch: one for TimeInPark 0 or 1 and two for
                                                ' TimeInPark 2.
                                                iPicks = 1
                                            ElseIf x_time = 1 Then
                                                iPicks = 1
                                            Else
                                                iPicks = 2
                                            End If
                                            Num_Attractions = 0
                                            For j = 1 To 1000
                                                Attract_Rank(j) = 0
                                                If .GetAttractionID(j) > 0 Then
                                                    With u_Attractions_Data(.GetAttractionID(j))
                                                        If .TurnsLeft = 0 And .AttractionType = 1 Then
                                                            Attract_Rank(j) = .AttractionValue
                                                        End If
                                                    End With
                                                Else
                                                    Num_Attractions = j - 1
                                                    j = 1000
                                                End If
                                            Next j
                                            smax = iPicks
                                            For j = 1 To smax
                                                b_Done = False
                                                Do While b_Done = False
                                                    aa = 0
                                                    d_Highest = 0
                                                    For z = 1 To Num_Attractions
                                                        If Attract_Rank(z) > d_Highest Then
                                                            d_Highest = Attract_Rank(z)
                                                            aa = z
                                                        End If
                                                    Next z
                                                    If aa > 0 Then
                                                        iAttraction = .GetAttractionID(aa)
                                                        With u_Attractions_Data(iAttraction)
                                                            If RemainingUses(iAttraction) > x_group_sent Then
                                                                d_Price = .AttractionPrice
                                                                RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                                Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                                Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                                d_COGS = x_group_sent * (.QualityLevel * 0.25)
                                                                COGS(iAttraction) = COGS(iAttraction) + d_COGS
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - d_COGS
                                                                Attract_Rank(aa) = 0
                                                                b_Done = True
                                                            Else
                                                                Attract_Rank(aa) = 0
                                                                b_Done = False
                                                            End If
                                                        End With
                                                    Else
                                                        iPicks = j
                                                        j = smax
                                                        b_Done = True
                                                    End If
                                                Loop
                                            Next j

                                            'shows
                                            Num_Attractions = 0
                                            ' Only one show here. Type 3 is closed to wealth 0
                                            ' and 1 whatever the affordability.
                                            b_SecondShow = False
                                            ' The roll works as in the other branch, boosting
                                            ' either the type 2 or the type 3 shows for this
                                            ' party.
                                            random_show = Int(Rnd() * 100) + 1
                                            For j = 1 To 1000
                                                Attract_Rank(j) = 0
                                                If .GetAttractionID(j) > 0 Then
                                                    With u_Attractions_Data(.GetAttractionID(j))
                                                        If .TurnsLeft = 0 And (.AttractionType = 2 Or .AttractionType = 3) Then
                                                            If .AttractionType = 2 Then
                                                                If prank <= 4 Then
                                                                    Attract_Rank(j) = .AttractionValue
                                                                Else
                                                                    Attract_Rank(j) = .AttractionValue * 1.15
                                                                End If
                                                                If random_show > prank * 15 Then
                                                                    Attract_Rank(j) = Attract_Rank(j) * 1.25
                                                                End If
                                                            Else
                                                                If prank <= 1 Then
                                                                    Attract_Rank(j) = 0
                                                                ElseIf prank <= 4 Then
                                                                    Attract_Rank(j) = .AttractionValue
                                                                Else
                                                                    Attract_Rank(j) = .AttractionValue * 1.15
                                                                End If
                                                                If random_show <= prank * 15 Then
                                                                    Attract_Rank(j) = Attract_Rank(j) * 1.25
                                                                End If
                                                            End If
                                                        End If
                                                    End With
                                                Else
                                                    Num_Attractions = j - 1
                                                    j = 1000
                                                End If
                                            Next j
                                            b_Done = False
                                            Do While b_Done = False
                                                aa = 0
                                                d_Highest = 0
                                                For z = 1 To Num_Attractions
                                                    If Attract_Rank(z) > d_Highest Then
                                                        d_Highest = Attract_Rank(z)
                                                        aa = z
                                                    End If
                                                Next z
                                                If aa > 0 Then
                                                    iAttraction = .GetAttractionID(aa)
                                                    With u_Attractions_Data(iAttraction)
                                                        If RemainingUses(iAttraction) > x_group_sent Then
                                                            d_Price = .AttractionPrice
                                                            RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                            Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                            Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                            CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                            If .AttractionType = 2 Then
                                                                d_COGS = x_group_sent * (.QualityLevel * 0.5 + 1)
                                                            ElseIf .AttractionType = 3 Then
                                                                d_COGS = x_group_sent * (.QualityLevel * 2 + 6)
                                                            End If
                                                            COGS(iAttraction) = COGS(iAttraction) + d_COGS
                                                            CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - d_COGS
                                                            Attract_Rank(aa) = 0
                                                            b_Done = True
                                                        Else
                                                            Attract_Rank(aa) = 0
                                                            b_Done = False
                                                        End If
                                                    End With
                                                Else
                                                    b_Done = True
                                                End If
                                            Loop

                                            'late night attractions for couples
                                            If .HoursOpen >= 14 And x_group_sent = 2 Then
                                                ' Only for projects open 14 hours or more and
                                                ' parties of exactly 2. Type 6 is closed to wealth 0
                                                ' to 2.
                                                Num_Attractions = 0
                                                For j = 1 To 1000
                                                    Attract_Rank(j) = 0
                                                    If .GetAttractionID(j) > 0 Then
                                                        With u_Attractions_Data(.GetAttractionID(j))
                                                            ' Only finished type 6 attractions are ranked for
                                                            ' the late-night pick.
                                                            If .TurnsLeft = 0 And .AttractionType = 6 Then
                                                                If prank <= 2 Then
                                                                    Attract_Rank(j) = 0
                                                                ElseIf prank <= 4 Then
                                                                    Attract_Rank(j) = .AttractionValue
                                                                Else
                                                                    Attract_Rank(j) = .AttractionValue * 1.15
                                                                End If
                                                            End If
                                                        End With
                                                    Else
                                                        Num_Attractions = j - 1
                                                        j = 1000
                                                    End If
                                                Next j
                                                b_Done = False
                                                Do While b_Done = False
                                                    aa = 0
                                                    d_Highest = 0
                                                    For z = 1 To Num_Attractions
                                                        If Attract_Rank(z) > d_Highest Then
                                                            d_Highest = Attract_Rank(z)
                                                            aa = z
                                                        End If
                                                    Next z
                                                    If aa > 0 Then
                                                        iAttraction = .GetAttractionID(aa)
                                                        With u_Attractions_Data(iAttraction)
                                                            ' Late-night uses are taken two at a time, since
                                                            ' only couples reach this point.
                                                            If RemainingUses(iAttraction) > x_group_sent Then
                                                                ' The price per person rises by party × 5 × quality:
                                                                ' price 20 at quality 3 becomes 50 each, 100 for the
                                                                ' couple.
                                                                d_Price = .AttractionPrice + x_group_sent * 5 * .QualityLevel
                                                                RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                                Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                                Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                                Attract_Rank(aa) = 0
                                                                b_Done = True
                                                                ' For the couple at quality 3 and price 20 the cost
                                                                ' is 2 × (6 + 1 + 6) = 26, against revenue of 100.
                                                                d_COGS = x_group_sent * (.QualityLevel * 2 + 1 + x_group_sent * .QualityLevel)
                                                                COGS(iAttraction) = COGS(iAttraction) + d_COGS
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - d_COGS
                                                            Else
                                                                Attract_Rank(aa) = 0
                                                                b_Done = False
                                                            End If
                                                        End With
                                                    Else
                                                        b_Done = True
                                                    End If
                                                Loop
                                            End If

                                            'lodging
                                            random_show = Int(Rnd() * 100) + 1
                                            ' Lodging is always tried when the project has a
                                            ' price, and for 25% of parties when it is free.
                                            b_Done = False
                                            ' The test reads the live project price, which leaves
                                            ' out the attraction prices added to the copy.
                                            If .Price = 0 Then
                                                If random_show <= 25 Then
                                                    b_Done = True
                                                    d_Spent = 0
                                                End If
                                            Else
                                                b_Done = True
                                                d_Spent = .Price
                                            End If
                                            ' When lodging is skipped, no uses, money or costs
                                            ' change.
                                            If b_Done Then
                                                Num_Attractions = 0
                                                For j = 1 To 1000
                                                    Attract_Rank(j) = 0
                                                    If .GetAttractionID(j) > 0 Then
                                                        With u_Attractions_Data(.GetAttractionID(j))
                                                            ' Type 8 lodging is closed to wealth 0 and 1.
                                                            If .TurnsLeft = 0 And (.AttractionType >= 7 And .AttractionType <= 9) Then
                                                                ' Type 7 and type 9 lodging is open to every wealth
                                                                ' level, and wealth 5 ranks it × 1.15.
                                                                If .AttractionType = 7 Then
                                                                    If prank <= 4 Then
                                                                        Attract_Rank(j) = .AttractionValue
                                                                    Else
                                                                        Attract_Rank(j) = .AttractionValue * 1.15
                                                                    End If
                                                                ElseIf .AttractionType = 8 Then
                                                                    If prank <= 1 Then
                                                                        Attract_Rank(j) = 0
                                                                    ElseIf prank <= 4 Then
                                                                        Attract_Rank(j) = .AttractionValue
                                                                    Else
                                                                        Attract_Rank(j) = .AttractionValue * 1.15
                                                                    End If
                                                                ElseIf prank <= 4 Then
                                                                    Attract_Rank(j) = .AttractionValue
                                                                Else
                                                                    Attract_Rank(j) = .AttractionValue * 1.15
                                                                End If
                                                            End If
                                                        End With
                                                    Else
                                                        Num_Attractions = j - 1
                                                        j = 1000
                                                    End If
                                                Next j
                                                b_Done = False
                                                Do While b_Done = False
                                                    aa = 0
                                                    d_Highest = 0
                                                    For z = 1 To Num_Attractions
                                                        If Attract_Rank(z) > d_Highest Then
                                                            d_Highest = Attract_Rank(z)
                                                            aa = z
                                                        End If
                                                    Next z
                                                    If aa > 0 Then
                                                        iAttraction = .GetAttractionID(aa)
                                                        With u_Attractions_Data(iAttraction)
                                                            ' Only one lodging pick is made. One without enough
                                                            ' uses is zeroed and the next best is tried.
                                                            If RemainingUses(iAttraction) > x_group_sent Then
                                                                If .AttractionType = 7 Then
                                                                    ' Type 7 price per person rises by party × 3 ×
                                                                    ' theme. Costs are 11 × quality × party + theme +
                                                                    ' party for type 7, (5 + 4 × quality) × party for
                                                                    ' type 8, and a flat quality for type 9. Example: a
                                                                    ' party of 4 at quality 2 and theme 3 costs 88 + 3 +
                                                                    ' 4 = 95 at type 7.
                                                                    d_Price = .AttractionPrice + x_group_sent * 3 * .ThemeLevel
                                                                ElseIf .AttractionType = 8 Then
                                                                    d_Price = .AttractionPrice
                                                                Else
                                                                    d_Price = .AttractionPrice
                                                                End If
                                                                RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                                Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                                Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                                If .AttractionType = 7 Then
                                                                    d_COGS = 11 * .QualityLevel * x_group_sent + .ThemeLevel + x_group_sent
                                                                ElseIf .AttractionType = 8 Then
                                                                    ' Example: a party of 4 at quality 2 costs (5 + 8) ×
                                                                    ' 4 = 52 at type 8.
                                                                    d_COGS = (5 + .QualityLevel * 4) * x_group_sent
                                                                Else
                                                                    ' The type 9 cost does not scale with the party:
                                                                    ' quality 3 costs 3 whether 1 or 6 people stay.
                                                                    d_COGS = .QualityLevel
                                                                End If
                                                                COGS(iAttraction) = COGS(iAttraction) + d_COGS
                                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - d_COGS
                                                                Attract_Rank(aa) = 0
                                                                b_Done = True
                                                            Else
                                                                Attract_Rank(aa) = 0
                                                                b_Done = False
                                                            End If
                                                        End With
                                                    Else
                                                        b_Done = True
                                                    End If
                                                Loop
                                            End If
                                        End If
                                    End With
                                End If
                            End If
                            ' Each pass removes one party whether it was sent or not. A group of
                            ' 300 in parties of 7 makes 43 passes a day, and the loop always ends.
                            l_group_left = l_group_left - .NumInParty
                        Loop
                    End With
                Next i 'Continues sending the rest of the group to loc/resorts
            Next iTurnHotel

            'guests staying at each ride resort spend at its shops and shows
            For i = 1 To i_Projects_Rides
                ' This runs after all seven days, so it draws on the uses left at the end of
                ' day 7. Index i is the rank position, matching how the booking loop filled
                ' i_GuestsStay_Total and i_AttractionAdv_SortArray. The ProjectID is used as a
                ' ProjectList index.
                With ProjectList.Item(u_Projects_Rides_Data(i_Projects_SortOrder(i)).ProjectID)
                    ' Wealth 5 is served first, so it gets first call on the remaining uses.
                    For iTurnHotel = 5 To 0 Step -1
                        ' The wealth level doubles as the loop index, so prank runs from 5 down to
                        ' 0.
                        prank = iTurnHotel
                        ' A wealth level with nobody booked at this rank position is skipped.
                        If i_GuestsStay_Total(i, iTurnHotel) > 0 Or i_AttractionAdv_SortArray(i, iTurnHotel) > 0 Then
                            ' Example: at one rank position, 8 wealth 4 people with TimeInPark 2
                            ' and 3 with TimeInPark 1 give 8 + 11 = 19 people to serve.
                            l_group_left = i_GuestsStay_Total(i, iTurnHotel) + i_AttractionAdv_SortArray(i, iTurnHotel)
                            Do While l_group_left > 0
                                ' People go in groups of at most 5, so 12 people make groups
                                ' of 5, 5 and 2.
                                If l_group_left >= 5 Then
                                    x_group_sent = 5
                                Else
                                    x_group_sent = l_group_left
                                End If

                                ' Wealth 0 skips the shops but still sees one show.
                                If prank > 0 Then
                                    ' Wealth 1 to 3 take one shop pick and wealth 4 and 5 two.
                                    ' This pass has no affordability test.
                                    If prank <= 3 Then
                                        iPicks = 1
                                    Else
                                        iPicks = 2
                                    End If
                                    Num_Attractions = 0
                                    For j = 1 To 1000
                                        Attract_Rank(j) = 0
                                        If .GetAttractionID(j) > 0 Then
                                            With u_Attractions_Data(.GetAttractionID(j))
                                                ' The shops and shows used here belong to the type 3
                                                ' project itself, reached through its ProjectList
                                                ' entry.
                                                If .TurnsLeft = 0 And (.AttractionType = 4 Or .AttractionType = 5) Then
                                                    If .AttractionType = 4 Then
                                                        If prank <= 4 Then
                                                            Attract_Rank(j) = .AttractionValue
                                                        Else
                                                            Attract_Rank(j) = .AttractionValue * 1.15
                                                        End If
                                                    ElseIf prank <= 2 Then
                                                        Attract_Rank(j) = 0
                                                    ElseIf prank <= 4 Then
                                                        Attract_Rank(j) = .AttractionValue
                                                    Else
                                                        Attract_Rank(j) = .AttractionValue * 1.15
                                                    End If
                                                End If
                                            End With
                                        Else
                                            Num_Attractions = j - 1
                                            j = 1000
                                        End If
                                    Next j
                                    smax = iPicks
                                    For j = 1 To smax
                                        b_Done = False
                                        Do While b_Done = False
                                            aa = 0
                                            d_Highest = 0
                                            For z = 1 To Num_Attractions
                                                If Attract_Rank(z) > d_Highest Then
                                                    d_Highest = Attract_Rank(z)
                                                    aa = z
                                                End If
                                            Next z
                                            If aa > 0 Then
                                                iAttraction = .GetAttractionID(aa)
                                                With u_Attractions_Data(iAttraction)
                                                    ' Shops draw on the uses left at the end of day 7,
                                                    ' so an attraction used up that day serves no
                                                    ' staying guest.
                                                    If RemainingUses(iAttraction) > x_group_sent Then
                                                        d_Price = .AttractionPrice
                                                        RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                        Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                        Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                        CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                        If .AttractionType = 4 Then
                                                            d_COGS = x_group_sent * (.QualityLevel * 0.5)
                                                        ElseIf .AttractionType = 5 Then
                                                            d_COGS = x_group_sent * (.QualityLevel * 1 + 3)
                                                        End If
                                                        COGS(iAttraction) = COGS(iAttraction) + d_COGS
                                                        CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - d_COGS
                                                        Attract_Rank(aa) = 0
                                                        b_Done = True
                                                    Else
                                                        Attract_Rank(aa) = 0
                                                        b_Done = False
                                                    End If
                                                End With
                                            Else
                                                iPicks = j
                                                j = smax
                                                b_Done = True
                                            End If
                                        Loop
                                    Next j
                                End If

                                ' Every wealth level, 0 included, gets one show pick for each
                                ' group of up to 5.
                                Num_Attractions = 0
                                random_show = Int(Rnd() * 100) + 1
                                For j = 1 To 1000
                                    Attract_Rank(j) = 0
                                    If .GetAttractionID(j) > 0 Then
                                        With u_Attractions_Data(.GetAttractionID(j))
                                            If .TurnsLeft = 0 And (.AttractionType = 2 Or .AttractionType = 3) Then
                                                If .AttractionType = 2 Then
                                                    If prank <= 4 Then
                                                        Attract_Rank(j) = .AttractionValue
                                                    Else
                                                        Attract_Rank(j) = .AttractionValue * 1.15
                                                    End If
                                                    If random_show > prank * 15 Then
                                                        Attract_Rank(j) = Attract_Rank(j) * 1.25
                                                    End If
                                                Else
                                                    If prank <= 1 Then
                                                        Attract_Rank(j) = 0
                                                    ElseIf prank <= 4 Then
                                                        Attract_Rank(j) = .AttractionValue
                                                    Else
                                                        Attract_Rank(j) = .AttractionValue * 1.15
                                                    End If
                                                    If random_show <= prank * 15 Then
                                                        Attract_Rank(j) = Attract_Rank(j) * 1.25
                                                    End If
                                                End If
                                            End If
                                        End With
                                    Else
                                        Num_Attractions = j - 1
                                        j = 1000
                                    End If
                                Next j
                                b_Done = False
                                Do While b_Done = False
                                    aa = 0
                                    d_Highest = 0
                                    For z = 1 To Num_Attractions
                                        If Attract_Rank(z) > d_Highest Then
                                            d_Highest = Attract_Rank(z)
                                            aa = z
                                        End If
                                    Next z
                                    If aa > 0 Then
                                        iAttraction = .GetAttractionID(aa)
                                        With u_Attractions_Data(iAttraction)
                                            If RemainingUses(iAttraction) > x_group_sent Then
                                                d_Price = .AttractionPrice
                                                RemainingUses(iAttraction) = RemainingUses(iAttraction) - x_group_sent
                                                Num_Guests(iAttraction) = Num_Guests(iAttraction) + x_group_sent
                                                Revenue(iAttraction) = Revenue(iAttraction) + x_group_sent * d_Price
                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money + x_group_sent * d_Price
                                                If .AttractionType = 2 Then
                                                    d_COGS = x_group_sent * (.QualityLevel * 0.5 + 1)
                                                ElseIf .AttractionType = 3 Then
                                                    d_COGS = x_group_sent * (.QualityLevel * 2 + 6)
                                                End If
                                                COGS(iAttraction) = COGS(iAttraction) + d_COGS
                                                CompanyList.Item(.AttractionOwner).Money = CompanyList.Item(.AttractionOwner).Money - d_COGS
                                                Attract_Rank(aa) = 0
                                                b_Done = True
                                            Else
                                                Attract_Rank(aa) = 0
                                                b_Done = False
                                            End If
                                        End With
                                    Else
                                        b_Done = True
                                    End If
                                Loop
                                ' Subtracts the group actually sent, so 19 people take four
                                ' passes: 5, 5, 5 and 4.
                                l_group_left = l_group_left - x_group_sent
                            Loop
                        End If
                    Next iTurnHotel
                End With
            Next i
        End If

        'set total revenue for the ride and add the guests that visited the ride
        For i = 1 To AttractionList.Count
            ' Each attraction's weekly figures come from the accumulators. Indexes are list
            ' positions, matching the IDs used while accumulating.
            With AttractionList.Item(i)
                ' The stored values cover all seven days and the stay pass; an attraction nobody
                ' used stores 0.
                .SetAttractionRev_Guests(Num_Guests(i), GameFile.GameWeek)
                .SetAttractionRev_Sales(Revenue(i), GameFile.GameWeek)
                ' COGS comes from food, shows, shops, late-night attractions and lodging; ride use
                ' adds no cost.
                .SetAttractionCosts_COGS(COGS(i), GameFile.GameWeek)
            End With
        Next i

        'stores the guests that came to each company's parks
        For i = 1 To 5
            ' Per-owner park visitors for owners 1 to 5. Only type 1 and 2 projects count, so
            ' type 4 guests and type 3 room guests are left out.
            l_Totals(i) = 0
        Next i
        ' Reads each project's guest figure for the week, built up party by party in the -1 and -2
        ' branches.
        For i = 1 To ProjectList.Count
            With ProjectList.Item(i)
                ' ProjectOwner must be 1 to 5 to fit l_Totals.
                If .ProjectType <= 2 And .ProjectOwner > 0 Then
                    ' The week's guest figure holds the people sent to the project over all seven
                    ' days.
                    l_Totals(.ProjectOwner) = l_Totals(.ProjectOwner) + .GetProjectRev_Guests(GameFile.GameWeek)
                End If
            End With
        Next i

        ' Company i reads l_Totals(i), so CompanyList position i must be the company recorded as
        ' owner i, and CompanyList.Count must be 5 or less.
        For i = 1 To CompanyList.Count
            With CompanyList.Item(i)

                ' Milestones are tested against the total from before this week's guests are
                ' added, so a milestone fires in the week it is crossed: 980,000 plus 30,000
                ' crosses 1,000,000. The ElseIf chain awards at most one point per company per
                ' week, even if a week crosses two milestones. No point is given once Points
                ' reaches 950.
                If .Goal_ParkVisitors < 1000000 And .Goal_ParkVisitors + l_Totals(i) >= 1000000 Then
                    If .Points < 950 Then
                        .Points = .Points + 1
                        ' Only human companies get mail, as a record in the Emails table of
                        ' the save database named after the company in the saves folder. The
                        ' sound plays only for the company currently loaded.
                        If .IsHuman = True Then
                            ' The save database is opened for this one record, exclusive and
                            ' writable (DAO Options True, ReadOnly False), and closed again after
                            ' the record is saved.
                            emailDatabase = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath + "\saves\" + .GetCompanyName() + ".pyr", True, False, ";pwd=SAVE_DB_PASSWORD")
                            emails = emailDatabase.OpenRecordset("Emails")
                            ' The sound depends on the global EmailSoundPlay setting as well as on
                            ' which company is loaded.
                            If EmailSoundPlay And CompanyLoaded = .CompanyID Then
                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                            End If

                            ' AddNew starts a new row. The fields set below are saved only when
                            ' Update runs, which must happen before Close.
                            emails.AddNew()
                            emails.Fields("From").Value = "Game Master"
                            emails.Fields("Subject").Value = "Bonus Point Awarded"
                            emails.Fields("Message").Value = "Congratulations! You have just gone over 1 million visitors to your parks this year. You have been awarded one point to your score!"
                            ' The record carries the turn number, the game week and the company it
                            ' belongs to.
                            emails.Fields("Turn").Value = GameFile.TurnNum
                            emails.Fields("GameWeek").Value = GameFile.GameWeek
                            emails.Fields("CompanyID").Value = .CompanyID
                            emails.Fields("ActionNeeded").Value = 0
                            emails.Fields("ActionTaken").Value = 0
                            emails.Fields("Read").Value = 0
                            emails.Fields("Player").Value = 0
                            emails.Fields("Type").Value = "bonus"
                            emails.Update()
                            ' The recordset is closed before its database.
                            emails.Close()
                            emailDatabase.Close()
                        End If
                    End If
                ' Each ElseIf repeats the award with its own threshold and message. Example: a
                ' company going from 4.9 million to 10.1 million in one week passes the 5 million
                ' test first and gets one point. It never gets the 10 million point, because its
                ' total starts above 10 million the next week.
                ElseIf .Goal_ParkVisitors < 5000000 And .Goal_ParkVisitors + l_Totals(i) >= 5000000 Then
                    If .Points < 950 Then
                        .Points = .Points + 1
                        If .IsHuman = True Then
                            emailDatabase = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath + "\saves\" + .GetCompanyName() + ".pyr", True, False, ";pwd=SAVE_DB_PASSWORD")
                            emails = emailDatabase.OpenRecordset("Emails")
                            If EmailSoundPlay And CompanyLoaded = .CompanyID Then
                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                            End If

                            emails.AddNew()
                            emails.Fields("From").Value = "Game Master"
                            emails.Fields("Subject").Value = "Bonus Point Awarded"
                            emails.Fields("Message").Value = "Congratulations! You have just gone over 5 million visitors to your parks this year. You have been awarded one point to your score!"
                            emails.Fields("Turn").Value = GameFile.TurnNum
                            emails.Fields("GameWeek").Value = GameFile.GameWeek
                            emails.Fields("CompanyID").Value = .CompanyID
                            emails.Fields("ActionNeeded").Value = 0
                            emails.Fields("ActionTaken").Value = 0
                            emails.Fields("Read").Value = 0
                            emails.Fields("Player").Value = 0
                            emails.Fields("Type").Value = "bonus"
                            emails.Update()
                            emails.Close()
                            emailDatabase.Close()
                        End If
                    End If
                ' The 10 million milestone; the body matches the others except for the message.
                ElseIf .Goal_ParkVisitors < 10000000 And .Goal_ParkVisitors + l_Totals(i) >= 10000000 Then
                    If .Points < 950 Then
                        .Points = .Points + 1
                        If .IsHuman = True Then
                            emailDatabase = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath + "\saves\" + .GetCompanyName() + ".pyr", True, False, ";pwd=SAVE_DB_PASSWORD")
                            emails = emailDatabase.OpenRecordset("Emails")
                            If EmailSoundPlay And CompanyLoaded = .CompanyID Then
                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                            End If

                            emails.AddNew()
                            emails.Fields("From").Value = "Game Master"
                            emails.Fields("Subject").Value = "Bonus Point Awarded"
                            emails.Fields("Message").Value = "Congratulations! You have just gone over 10 million visitors to your parks this year. You have been awarded one point to your score!"
                            emails.Fields("Turn").Value = GameFile.TurnNum
                            emails.Fields("GameWeek").Value = GameFile.GameWeek
                            emails.Fields("CompanyID").Value = .CompanyID
                            emails.Fields("ActionNeeded").Value = 0
                            emails.Fields("ActionTaken").Value = 0
                            emails.Fields("Read").Value = 0
                            emails.Fields("Player").Value = 0
                            emails.Fields("Type").Value = "bonus"
                            emails.Update()
                            emails.Close()
                            emailDatabase.Close()
                        End If
                    End If
                ' The 15 million milestone, following the same pattern.
                ElseIf .Goal_ParkVisitors < 15000000 And .Goal_ParkVisitors + l_Totals(i) >= 15000000 Then
                    If .Points < 950 Then
                        .Points = .Points + 1
                        If .IsHuman = True Then
                            emailDatabase = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath + "\saves\" + .GetCompanyName() + ".pyr", True, False, ";pwd=SAVE_DB_PASSWORD")
                            emails = emailDatabase.OpenRecordset("Emails")
                            If EmailSoundPlay And CompanyLoaded = .CompanyID Then
                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                            End If

                            emails.AddNew()
                            emails.Fields("From").Value = "Game Master"
                            emails.Fields("Subject").Value = "Bonus Point Awarded"
                            emails.Fields("Message").Value = "Congratulations! You have just gone over 15 million visitors to your parks this year. You have been awarded one point to your score!"
                            emails.Fields("Turn").Value = GameFile.TurnNum
                            emails.Fields("GameWeek").Value = GameFile.GameWeek
                            emails.Fields("CompanyID").Value = .CompanyID
                            emails.Fields("ActionNeeded").Value = 0
                            emails.Fields("ActionTaken").Value = 0
                            emails.Fields("Read").Value = 0
                            emails.Fields("Player").Value = 0
                            emails.Fields("Type").Value = "bonus"
                            emails.Update()
                            emails.Close()
                            emailDatabase.Close()
                        End If
                    End If
                ' 20 million is the last milestone; totals past it earn nothing more here.
                ElseIf .Goal_ParkVisitors < 20000000 And .Goal_ParkVisitors + l_Totals(i) >= 20000000 Then
                    If .Points < 950 Then
                        .Points = .Points + 1
                        If .IsHuman = True Then
                            emailDatabase = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath + "\saves\" + .GetCompanyName() + ".pyr", True, False, ";pwd=SAVE_DB_PASSWORD")
                            emails = emailDatabase.OpenRecordset("Emails")
                            If EmailSoundPlay And CompanyLoaded = .CompanyID Then
                                PlayNonLoopSound(True, "\audio\interface\email.wav")
                            End If

                            emails.AddNew()
                            emails.Fields("From").Value = "Game Master"
                            emails.Fields("Subject").Value = "Bonus Point Awarded"
                            emails.Fields("Message").Value = "Congratulations! You have just gone over 20 million visitors to your parks this year. You have been awarded one point to your score!"
                            emails.Fields("Turn").Value = GameFile.TurnNum
                            emails.Fields("GameWeek").Value = GameFile.GameWeek
                            emails.Fields("CompanyID").Value = .CompanyID
                            emails.Fields("ActionNeeded").Value = 0
                            emails.Fields("ActionTaken").Value = 0
                            emails.Fields("Read").Value = 0
                            emails.Fields("Player").Value = 0
                            emails.Fields("Type").Value = "bonus"
                            emails.Update()
                            emails.Close()
                            emailDatabase.Close()
                        End If
                    End If
                End If

                ' This must follow the milestone tests, which read the old total.
                .Goal_ParkVisitors = .Goal_ParkVisitors + l_Totals(i)
            End With
        Next i

        'increments bar
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

    End Sub

End Class
