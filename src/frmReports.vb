' Builds the reports screen: four report tables filled on demand from the in-memory project and
' attraction lists and, when the history box is ticked, from the ProjectHistory and
' AttractionHistory tables of the working save database opened through DAO. Load binds each
' DataTable to its grid once. After that, choosing a report, venue or zone calls ShowReport, which
' clears and refills the matching table and leaves only its grid visible. The venue-type check
' boxes rebuild the venue list, and the venue choice sets _Venue and rebuilds the zone list. The
' zone choice sets _Zone, which only the attraction report reads. SizeThings lays the form out
' below the enabled widgets and, on wide forms, shows a news column of last week's transactions.
Imports DAO

Public Class frmReports
    ''' <summary>
    ''' False until Load has finished; the Resize handler checks it so layout never runs on a
    ''' half-built form.
    ''' </summary>
    Private FormSet As Boolean

    Private Data As Boolean
    ''' <summary>
    ''' True only while SizeThings assigns Width and Height, so the Resize events those assignments
    ''' raise do not call SizeThings again.
    ''' </summary>
    Private FormSizingB As Boolean

    ''' <summary>
    ''' Holds the ProjectID of the chosen venue, or 0 for none; the loaders use it directly as the
    ''' key into ProjectList and skip the venue-based parts while it is 0.
    ''' </summary>
    Private _Venue As Short
    ''' <summary>
    ''' Holds the chosen zone slot number (1 to 50), or 0 for all zones; only LoadReport_Attendance3
    ''' filters on it.
    ''' </summary>
    Private _Zone As Short

    ''' <summary>
    ''' Each table backs one grid through its binding source; every column is a string, so the
    ''' loaders format each number before adding a row.
    ''' </summary>
    Private _TempTable_Attendance As DataTable = New DataTable
    Private _TempTable_Attendance3 As DataTable = New DataTable
    Private _TempTable_Attendance2 As DataTable = New DataTable
    Private _TempTable_Financial As DataTable = New DataTable
    Private News As DataTable = New DataTable

    ''' <summary>
    ''' Venues and Zones hold the ValueDescriptionPair entries bound as data sources of cmbVenue and
    ''' cmbZones.
    ''' </summary>
    Private Venues As ArrayList = New ArrayList
    Private Reports As ArrayList = New ArrayList
    Private Zones As ArrayList = New ArrayList


    ''' <summary>
    ''' Runs once at load: moves the overlay controls onto the picture boxes, fills the report list,
    ''' defines and binds the four tables, then loads venues and lays the form out. FormSet stays
    ''' False until the end so Resize events raised along the way are ignored.
    ''' </summary>
    Private Sub frmDayShift_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormSet = False
        Data = False

        ' Place the Company logo
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        ' The location is converted into the header's client coordinates before Parent changes,
        ' because Location is relative to the current parent; doing it after the reparent would
        ' shift the control. Each control below follows the same pattern.
        imgLogo.Parent = Me.imgHeader

        ' Place the Company name label
        labCompanyName.Location = imgHeader.PointToClient(Me.PointToScreen(labCompanyName.Location))
        labCompanyName.Parent = Me.imgHeader

        ' Put over the data table 1
        AttendanceGrid.Location = imgBody.PointToClient(Me.PointToScreen(AttendanceGrid.Location))
        AttendanceGrid.Parent = Me.imgBody

        ' Put over the data table 2
        AttendanceGrid2.Location = imgBody.PointToClient(Me.PointToScreen(AttendanceGrid2.Location))
        AttendanceGrid2.Parent = Me.imgBody

        ' Put over the data table 3
        AttendanceGrid3.Location = imgBody.PointToClient(Me.PointToScreen(AttendanceGrid3.Location))
        AttendanceGrid3.Parent = Me.imgBody

        ' Put over the financial table
        FinancialGrid.Location = imgBody.PointToClient(Me.PointToScreen(FinancialGrid.Location))
        FinancialGrid.Parent = Me.imgBody

        Data = True

        ' The logo file name comes from the loaded company's record and is looked up under
        ' graphics\logos in the application folder; when the file is missing the picture is
        ' cleared rather than left showing an earlier image.
        If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & CompanyList.Item(CompanyLoaded).GetCompanyLogo) = True Then
            Me.imgLogo.Image = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & CompanyList.Item(CompanyLoaded).GetCompanyLogo).Replace("\", "/"))
        Else
            Me.imgLogo.Image = Nothing
        End If
        Me.labCompanyName.Text = CompanyList.Item(CompanyLoaded).GetCompanyName


        ' The item order is fixed: ShowReport maps indexes 1 to 4 to the four loaders, so adding
        ' or moving an entry here needs the same change there. Index 0 is a placeholder.
        cmbReport.Items.Clear()
        cmbReport.Items.Add("<choose report>")
        cmbReport.Items.Add("Attendance - Weekly By Venue")
        cmbReport.Items.Add("Attendance - YTD By Venue")
        cmbReport.Items.Add("Financials - Weekly By Venue")
        cmbReport.Items.Add("Attraction Data")
        ' Selecting index 0 raises SelectedIndexChanged, but that handler only acts on indexes
        ' above 0, so no report runs yet.
        cmbReport.SelectedIndex = 0

        ' Attendance table 1
        _TempTable_Attendance.Columns.Add("Date", GetType(String))
        _TempTable_Attendance.Columns.Add("Venue", GetType(String))
        _TempTable_Attendance.Columns.Add("Attendance", GetType(String))
        _TempTable_Attendance.Columns.Add("Capacity %", GetType(String))
        ' These column names set the order of the values each Rows.Add in LoadReport_Attendance
        ' passes: date label, venue, guests, capacity percent.
        AttendanceGridSource.DataSource = _TempTable_Attendance
        AttendanceGrid.DataSource = AttendanceGridSource
        ' Grid columns are generated only once DataSource is set, so widths are applied after
        ' binding; only the first two columns are left-aligned, and the number columns keep the
        ' grid default.
        AttendanceGrid.Columns(0).Width = 227
        AttendanceGrid.Columns(1).Width = 320
        AttendanceGrid.Columns(2).Width = 200
        AttendanceGrid.Columns(3).Width = 130
        AttendanceGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AttendanceGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AttendanceGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AttendanceGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Attendance table 2
        _TempTable_Attendance2.Columns.Add("Year", GetType(String))
        _TempTable_Attendance2.Columns.Add("Venue", GetType(String))
        _TempTable_Attendance2.Columns.Add("Guests", GetType(String))
        ' Columns: year, venue, guests, in the order LoadReport_Attendance2 adds them.
        AttendanceGrid2Source.DataSource = _TempTable_Attendance2
        AttendanceGrid2.DataSource = AttendanceGrid2Source
        AttendanceGrid2.Columns(0).Width = 87
        AttendanceGrid2.Columns(1).Width = 300
        AttendanceGrid2.Columns(2).Width = 510
        AttendanceGrid2.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AttendanceGrid2.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AttendanceGrid2.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AttendanceGrid2.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Attendance table 3
        _TempTable_Attendance3.Columns.Add("Year", GetType(String))
        _TempTable_Attendance3.Columns.Add("Attraction", GetType(String))
        _TempTable_Attendance3.Columns.Add("Guests", GetType(String))
        _TempTable_Attendance3.Columns.Add("Capacity %", GetType(String))
        _TempTable_Attendance3.Columns.Add("COGS", GetType(String))
        _TempTable_Attendance3.Columns.Add("Sales Rev.", GetType(String))
        ' Columns: year, attraction, guests, capacity percent, COGS, sales, in the order
        ' LoadReport_Attendance3 adds them.
        AttendanceGrid3Source.DataSource = _TempTable_Attendance3
        AttendanceGrid3.DataSource = AttendanceGrid3Source
        AttendanceGrid3.Columns(0).Width = 87
        AttendanceGrid3.Columns(1).Width = 250
        AttendanceGrid3.Columns(2).Width = 150
        AttendanceGrid3.Columns(3).Width = 110
        AttendanceGrid3.Columns(5).Width = 150
        AttendanceGrid3.Columns(4).Width = 150
        AttendanceGrid3.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AttendanceGrid3.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AttendanceGrid3.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AttendanceGrid3.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Financial table 1
        _TempTable_Financial.Columns.Add("Date", GetType(String))
        _TempTable_Financial.Columns.Add("Venue", GetType(String))
        _TempTable_Financial.Columns.Add("Sales", GetType(String))
        _TempTable_Financial.Columns.Add("Advertising", GetType(String))
        _TempTable_Financial.Columns.Add("Operations", GetType(String))
        _TempTable_Financial.Columns.Add("Gen. Staff", GetType(String))
        _TempTable_Financial.Columns.Add("Service Staff", GetType(String))
        _TempTable_Financial.Columns.Add("Maintenance", GetType(String))
        _TempTable_Financial.Columns.Add("COGS", GetType(String))
        ' Nine columns: date and venue, then t(1) to t(7) as built in LoadReport_Financial.
        FinancialGridSource.DataSource = _TempTable_Financial
        FinancialGrid.DataSource = FinancialGridSource
        FinancialGrid.Columns(0).Width = 97
        FinancialGrid.Columns(1).Width = 150
        FinancialGrid.Columns(2).Width = 90
        FinancialGrid.Columns(3).Width = 90
        FinancialGrid.Columns(4).Width = 90
        FinancialGrid.Columns(5).Width = 90
        FinancialGrid.Columns(6).Width = 90
        FinancialGrid.Columns(7).Width = 90
        FinancialGrid.Columns(8).Width = 90
        FinancialGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        FinancialGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        FinancialGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        FinancialGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' No venue or zone is chosen yet, so the venue-based reports add no rows until the user
        ' picks a venue.
        _Venue = 0
        _Zone = 0

        ' Fills cmbVenue from the check boxes' current states.
        LoadVenues()

        Me.MdiParent = frmBackground

        ' First layout is run explicitly; later layouts come from the Resize handler once FormSet
        ' turns True.
        SizeThings()

        FormSet = True
    End Sub

    ''' <summary>
    ''' Re-lays the form on resize, but only after Load has finished and never while SizeThings
    ''' itself is changing the size.
    ''' </summary>
    Private Sub frmDayShift_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If FormSet = True And FormSizingB = False Then
            SizeThings()
        End If
    End Sub

    ''' <summary>
    ''' h collects pixel heights: 107 for the header area plus 50 for each enabled tips or crowd
    ''' widget. Top is taken before the game-leaders strip (130) and the final 38 are added, so
    ''' those later amounts only shrink the height. Example: tips and crowd on, leaders off gives
    ''' Top = 207 and Height = frmBackground.Height - 245.
    ''' </summary>
    Private Sub SizeThings()
        DisplayWidgets()
        Dim h As Short = 0

        h = h + 107

        If bWidget_Tips = True Then
            h = h + 50
            ' With the tips widget shown, its tip box gets this screen's image from frmWidgetTips.
            frmWidgetTips.imgTipBox.Image = frmWidgetTips.Reports.Image
        End If

        If bWidget_Crowd = True Then
            h = h + 50
        End If

        Me.Left = 0
        Me.Top = h


        If bWidget_GameLeaders = True Then
            h = h + 130
        End If

        h = h + 38

        ' Assigning Width and Height raises Resize; the flag makes the handler skip those events.
        FormSizingB = True

        Me.Width = frmTopBar.Width
        Me.Height = frmBackground.Height - h

        FormSizingB = False

        ' Centres the body vertically in the space below the header: with Height 900, header 100
        ' and body 600, Top = Int(200 / 2) + 100 = 200.
        Me.imgBody.Top = Int((Me.Height - Me.imgBody.Height - Me.imgHeader.Height) / 2) + Me.imgHeader.Height

        ' At 1387 pixels or wider a news column fits beside the body. Its width is Width - 1014,
        ' capped at 600: at Width 1500 it is 486, and the inner grid is 463.
        If Me.Width >= 1387 Then
            Me.fraNewsGrid.Top = Me.imgBody.Top
            Me.fraNewsGrid.Width = Me.Width - 1014
            If Me.fraNewsGrid.Width > 600 Then Me.fraNewsGrid.Width = 600

            Me.NewsGrid.Width = Me.fraNewsGrid.Width - 23

            ' Splits the spare width into three equal gaps: left of the body, between body and
            ' news, and right of the news. With Width 1500, news 486 and a body 900 wide, each gap
            ' is Int(114 / 3) = 38, so the news column starts at 976.
            Me.imgBody.Left = Int((Me.Width - Me.imgBody.Width - Me.fraNewsGrid.Width) / 3)
            Me.fraNewsGrid.Left = Me.imgBody.Left + Me.imgBody.Width + Me.imgBody.Left
            Me.fraNewsGrid.Visible = True

            ' The news list is rebuilt on every wide layout, so a resize also refreshes it.
            ShowNewsGrid()
        Else
            ' Narrow forms hide the news column and centre the body horizontally.
            Me.imgBody.Left = Int((Me.Width - Me.imgBody.Width) / 2)
            Me.fraNewsGrid.Visible = False
        End If


        Me.imgHeader.Width = Me.Width

        ' The logo sits 170 pixels from the header's right edge, and the company name ends 10
        ' pixels to its left.
        Me.imgLogo.Left = Me.imgHeader.Width - 170
        Me.labCompanyName.Left = Me.imgLogo.Left - Me.labCompanyName.Width - 10
    End Sub

    Private Sub cmbReport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReport.SelectedIndexChanged
        ' Picking the placeholder leaves the current grid as it is.
        If cmbReport.SelectedIndex > 0 Then
            ShowReport()
        End If
    End Sub

    ''' <summary>
    ''' Runs the loader for the chosen report; it is also called after venue and zone changes, and
    ''' with index 0 it does nothing. Each loader clears its own table before refilling it.
    ''' </summary>
    Private Sub ShowReport()
        If cmbReport.SelectedIndex = 1 Then
            LoadReport_Attendance()
        ElseIf cmbReport.SelectedIndex = 2 Then
            LoadReport_Attendance2()
        ElseIf cmbReport.SelectedIndex = 3 Then
            LoadReport_Financial()
        ElseIf cmbReport.SelectedIndex = 4 Then
            ' Index 4, Attraction Data, is served by the loader named Attendance3.
            LoadReport_Attendance3()
        End If
    End Sub


    ''' <summary>
    ''' Each venue-type box rebuilds the venue list, which puts cmbVenue back on its placeholder; no
    ''' report is rerun here, though the YTD report reads these boxes directly.
    ''' </summary>
    Private Sub chkTheme_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTheme.CheckedChanged
        LoadVenues()
    End Sub

    Private Sub chkWater_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWater.CheckedChanged
        LoadVenues()
    End Sub

    Private Sub chkHotel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHotel.CheckedChanged
        LoadVenues()
    End Sub

    Private Sub chkDistrict_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDistrict.CheckedChanged
        LoadVenues()
    End Sub

    ''' <summary>
    ''' Rebuilds cmbVenue from ProjectList. A project is kept when its ProjectType matches a ticked
    ''' box (1 with chkTheme, 2 with chkWater, 3 with chkHotel, 4 with chkDistrict). The list is
    ''' sorted by name, behind a '&lt;choose venue&gt;' entry of value 0.
    ''' </summary>
    Private Sub LoadVenues()
        Dim i As Short
        Dim c As Short

        Dim LoadThis As Boolean
        ' Parallel arrays used from slot 1; slot 0 is never filled, and at most 1000 matching
        ' projects fit.
        Dim VenueNames(1000) As String
        Dim VenueValues(1000) As Short
        Dim t As Short
        Dim a As String
        Dim n As Integer
        Dim s As String

        For i = 1 To 1000
            VenueValues(i) = 0
            VenueNames(i) = ""
        Next i

        Venues.Clear()

        ' DataSource has to be cleared before Items.Clear, because a bound ComboBox does not allow
        ' its Items to be changed directly.
        cmbVenue.DataSource = Nothing
        cmbVenue.Items.Clear()


        c = 0
        For i = 1 To ProjectList.Count()
            LoadThis = False

            ' Comparisons bind tighter than And, so each test reads (type matches) And ((box state
            ' = Checked) = True).
            If ProjectList.Item(i).ProjectType = 1 And chkTheme.CheckState = CheckState.Checked = True Then
                LoadThis = True
            ElseIf ProjectList.Item(i).ProjectType = 2 And chkWater.CheckState = CheckState.Checked = True Then
                LoadThis = True
            ElseIf ProjectList.Item(i).ProjectType = 3 And chkHotel.CheckState = CheckState.Checked = True Then
                LoadThis = True
            ElseIf ProjectList.Item(i).ProjectType = 4 And chkDistrict.CheckState = CheckState.Checked = True Then
                LoadThis = True
            End If

            ' c counts the kept projects and is the slot the next one goes into.
            If LoadThis = True Then
                c = c + 1

                VenueNames(c) = ProjectList.Item(i).GetProjectName
                VenueValues(c) = ProjectList.Item(i).ProjectID
            End If
        Next i

        ' Sort the venues
        'Sort into alphanumeric
        For i = 1 To c
            ' Bubble sort over slots 1 to c: c passes of adjacent swaps. Names and IDs are swapped
            ' together so each ID stays with its name; ['Zoo', 'Aqua'] with IDs [7, 3] becomes
            ' ['Aqua', 'Zoo'] with [3, 7]. String > follows the Option Compare setting.
            For n = 1 To c - 1
                If VenueNames(n) > VenueNames(n + 1) Then
                    s = VenueNames(n)
                    VenueNames(n) = VenueNames(n + 1)
                    VenueNames(n + 1) = s

                    t = VenueValues(n)
                    VenueValues(n) = VenueValues(n + 1)
                    VenueValues(n + 1) = t
                End If
            Next n
        Next i


        ' The placeholder's value 0 is what the venue handler ignores; real entries carry the
        ' ProjectID that becomes _Venue.
        Venues.Add(New ValueDescriptionPair(0, "<choose venue>"))
        For i = 1 To c
            a = VenueNames(i)
            Venues.Add(New ValueDescriptionPair(VenueValues(i), a))
        Next i

        ' Setting DataSource after DisplayMember and ValueMember makes the combo show Description
        ' and return Value from SelectedValue; binding puts the selection on the placeholder.
        With cmbVenue
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = Venues
        End With
    End Sub

    ''' <summary>
    ''' Handles a real venue choice. It stores the ProjectID, resets the zone filter and reruns the
    ''' report. For venues the loaded company owns, it also rebuilds the zone list. Choosing the
    ''' placeholder changes nothing, so _Venue keeps its last value.
    ''' </summary>
    Private Sub cmbVenue_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVenue.SelectedIndexChanged
        Dim i As Short
        Dim c As Short
        Dim ZoneNames(50) As String
        Dim ZoneValues(50) As Short

        Dim t As Short
        Dim a As String
        Dim n As Integer
        Dim s As String

        If cmbVenue.SelectedIndex > 0 Then
            ' SelectedValue is the ProjectID from the bound pair, used as the key into ProjectList
            ' below and in every loader.
            _Venue = cmbVenue.SelectedValue
            _Zone = 0

            ' The zone filter starts at all zones for the new venue. Resetting cmbZones below
            ' runs the report again.
            ShowReport()

            ' Load the Zones
            Zones.Clear()

            ' Unbinding first lets Items.Clear run; if the venue is not owned by the loaded
            ' company, the zone combo stays empty and _Zone stays 0, meaning all zones.
            cmbZones.DataSource = Nothing
            cmbZones.Items.Clear()

            If ProjectList.Item(_Venue).ProjectOwner = CompanyLoaded Then
                ' Each project has zone slots 1 to 50; an empty name marks an unused slot.
                For i = 1 To 50
                    ZoneValues(i) = 0
                    ZoneNames(i) = ""
                Next i


                c = 0
                For i = 1 To 50
                    If ProjectList.Item(_Venue).GetZoneName(i) <> "" Then
                        c = c + 1

                        ZoneNames(c) = ProjectList.Item(_Venue).GetZoneName(i)
                        ' The stored value is the original slot number, which is what an
                        ' attraction's ZoneID is compared with, not the sorted position.
                        ZoneValues(c) = i
                    End If
                Next i

                'Sort into alphanumeric
                For i = 1 To c
                    ' Same paired bubble sort as in LoadVenues.
                    For n = 1 To c - 1
                        If ZoneNames(n) > ZoneNames(n + 1) Then
                            s = ZoneNames(n)
                            ZoneNames(n) = ZoneNames(n + 1)
                            ZoneNames(n + 1) = s

                            t = ZoneValues(n)
                            ZoneValues(n) = ZoneValues(n + 1)
                            ZoneValues(n + 1) = t
                        End If
                    Next n
                Next i


                ' Value 0 means no zone filter in the attraction report.
                Zones.Add(New ValueDescriptionPair(0, "ALL ZONES"))
                For i = 1 To c
                    a = ZoneNames(i)
                    Zones.Add(New ValueDescriptionPair(ZoneValues(i), a))
                Next i

                With cmbZones
                    .DisplayMember = "Description"
                    .ValueMember = "Value"
                    .DataSource = Zones
                End With

                cmbZones.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the zone slot number and reruns the report. While the list is unbound, SelectedValue
    ''' can be Nothing, which converts to 0, all zones.
    ''' </summary>
    Private Sub cmbZones_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbZones.SelectedIndexChanged
        _Zone = cmbZones.SelectedValue
        ShowReport()
    End Sub


    ''' <summary>
    ''' Weekly attendance for the chosen venue, newest first. Current-year weeks come from the
    ''' project's in-memory arrays. If history is ticked, every ProjectHistory row for the project
    ''' follows. Weeks with zero guests are left out.
    ''' </summary>
    Private Sub LoadReport_Attendance()
        Dim GuestNumber_S As String
        Dim RateNumber_S As String

        Dim i As Short

        ' First, clear out the DataGridView
        _TempTable_Attendance.Clear()


        ' Needs a chosen venue and at least one completed week; in week 1 there is no current-year
        ' data.
        If GameFile.GameWeek > 1 And _Venue > 0 Then
            ' Loop through each week of data
            ' Or until Current Game Week

            For i = GameFile.GameWeek - 1 To 1 Step -1
                ' The per-week arrays stop at week 52, so a later game week starts the descending
                ' loop at 52.
                If i > 52 Then i = 52

                With ProjectList.Item(_Venue)
                    ' Format '0,000' pads small values with zeros (42 would become '0,042'), so it
                    ' is used only from 1000 up; 12345 gives '12,345'. The rate is guests over
                    ' that week's capacity: 850 of 1000 gives '85.0%'.
                    If .GetProjectRev_Guests(i) >= 1000 Then
                        GuestNumber_S = Format(.GetProjectRev_Guests(i), "0,000")
                        RateNumber_S = Format(.GetProjectRev_Guests(i) / .GetProjectCapacity(i) * 100, "0.0") & "%"
                    Else
                        GuestNumber_S = .GetProjectRev_Guests(i)

                        ' Zero guests short-circuit to '0.0%' without dividing; such weeks are
                        ' then dropped below.
                        If .GetProjectRev_Guests(i) = 0 Then
                            RateNumber_S = "0.0%"
                        Else
                            RateNumber_S = Format(.GetProjectRev_Guests(i) / .GetProjectCapacity(i) * 100, "0.0") & "%"
                        End If
                    End If

                    If .GetProjectRev_Guests(i) = 0 Then
                        ' Do nothing, so display nothing
                    Else
                        ' The date label is 'Week n - ' followed by GetTransDate for that week of
                        ' the current game year.
                        _TempTable_Attendance.Rows.Add("Week " & i & " - " & GetTransDate(i, GameFile.GameYear), .GetProjectName, GuestNumber_S, RateNumber_S)
                    End If
                End With
            Next i
        End If

        ' History comes from the working save database. DAO opens it non-exclusive and writable
        ' (both flags False), and it is closed again before the grid is shown.
        If chkHistory.CheckState = CheckState.Checked And _Venue > 0 Then
            Dim tempP As clsProject = ProjectList.Item(_Venue)
            Dim df As String
            Dim db As Database

            Dim rs As Recordset

            df = My.Application.Info.DirectoryPath & "\saves\working.pwf"
            db = DAODBEngine_definst.OpenDatabase(df, False, False)

            ' Historical sales data
            rs = db.OpenRecordset("SELECT * FROM ProjectHistory WHERE ProjectID = " & tempP.ProjectID & " ORDER BY WeekID DESC")
            ' Rows come back ordered by WeekID only, highest first; each row's own YearID feeds
            ' its date label.
            With rs
                Do While .EOF = False
                    ' Reset per row, so a row whose Capacity is 0 shows an empty rate instead of
                    ' the previous row's value.
                    RateNumber_S = ""
                    If .Fields("Guests").Value >= 1000 Then
                        GuestNumber_S = Format(.Fields("Guests").Value, "0,000")

                        If .Fields("Capacity").Value > 0 Then RateNumber_S = Format(.Fields("Guests").Value / .Fields("Capacity").Value * 100, "0.0") & "%"
                    Else
                        GuestNumber_S = .Fields("Guests").Value

                        If .Fields("Guests").Value = 0 Then
                            RateNumber_S = "0.0%"
                        ElseIf .Fields("Capacity").Value > 0 Then
                            RateNumber_S = Format(.Fields("Guests").Value / .Fields("Capacity").Value * 100, "0.0") & "%"
                        End If
                    End If

                    If .Fields("Guests").Value = 0 Then
                        ' Do nothing, so display nothing
                    Else
                        _TempTable_Attendance.Rows.Add("Week " & .Fields("WeekID").Value & " - " & GetTransDate(.Fields("WeekID").Value, .Fields("YearID").Value), tempP.GetProjectName, GuestNumber_S, RateNumber_S)
                    End If

                    .MoveNext()
                Loop
                .Close()
            End With

            db.Close()

            tempP = Nothing
        End If

        ' Show the attendance table 1
        Me.AttendanceGrid.Visible = True
        ' Only the weekly attendance grid stays visible; each loader ends by showing its own grid
        ' and hiding the other three.
        Me.AttendanceGrid2.Visible = False
        Me.AttendanceGrid3.Visible = False
        Me.FinancialGrid.Visible = False
    End Sub

    ''' <summary>
    ''' Per-attraction totals for the chosen venue, optionally limited to one zone. One row per
    ''' attraction is built for the current year from in-memory weekly values. Then rows per
    ''' attraction per earlier year are built from AttractionHistory.
    ''' </summary>
    Private Sub LoadReport_Attendance3()
        Dim GuestNumber_S As String
        Dim RateNumber_S As String
        Dim COGSNumber_S As String
        Dim SalesNumber_S As String

        Dim GuestNumber As Long
        Dim COGSNumber As Long
        Dim SalesNumber As Long
        Dim RecordCount As Long

        Dim i As Short
        Dim k As Short
        Dim LastWeek As Short
        Dim OpHours As Short

        ' First, clear out the DataGridView
        _TempTable_Attendance3.Clear()

        If GameFile.GameWeek > 1 And _Venue > 0 Then

            ' Scans all 1000 attraction slots of the venue and skips slots holding 0; unlike the
            ' financial report, the scan does not stop at the first empty slot.
            For k = 1 To 1000
                GuestNumber = 0
                COGSNumber = 0
                SalesNumber = 0
                OpHours = 0

                ' Slot values are attraction IDs, used as keys into AttractionList.
                If ProjectList.Item(_Venue).GetAttractionID(k) > 0 Then
                    Dim tempA As clsAttraction = AttractionList.Item(ProjectList.Item(_Venue).GetAttractionID(k))

                    ' _Zone 0 takes every attraction; otherwise only attractions whose ZoneID
                    ' equals the chosen zone slot.
                    If _Zone = 0 Or tempA.ZoneID = _Zone Then

                        ' Loop through each week of data
                        ' up to the previous game week
                        LastWeek = GameFile.GameWeek - 1
                        ' Sums weeks 1 to the last completed week, capped at 52; the venue's
                        ' operating hours are summed over the same weeks for the rate.
                        If LastWeek > 52 Then LastWeek = 52

                        For i = 1 To LastWeek
                            GuestNumber = GuestNumber + tempA.GetAttractionRev_Guests(i)
                            COGSNumber = COGSNumber + tempA.GetAttractionCosts_COGS(i)
                            SalesNumber = SalesNumber + tempA.GetAttractionRev_Sales(i)
                            OpHours = OpHours + ProjectList.Item(_Venue).GetProjectCosts_OpHours(i)
                        Next i

                        If GuestNumber >= 1000 Then
                            GuestNumber_S = Format(GuestNumber, "0,000")
                            ' Rate = guests / operating hours / (capacity * 7) * 100. Example:
                            ' 14000 guests, 100 hours and capacity 20 give 14000 / 100 / 140 * 100
                            ' = '100.0%'.
                            RateNumber_S = Format(GuestNumber / OpHours / (tempA.AttractionCapacity * 7) * 100, "0.0") & "%"
                        Else
                            GuestNumber_S = GuestNumber

                            If GuestNumber = 0 Then
                                RateNumber_S = "0.0 %"
                            Else
                                RateNumber_S = Format(GuestNumber / OpHours / (tempA.AttractionCapacity * 7) * 100, "0.0") & "%"
                            End If
                        End If

                        If COGSNumber >= 1000 Then
                            COGSNumber_S = Format(COGSNumber, "0,000")
                        Else
                            COGSNumber_S = COGSNumber
                        End If

                        If SalesNumber >= 1000 Then
                            SalesNumber_S = Format(SalesNumber, "0,000")
                        Else
                            SalesNumber_S = SalesNumber
                        End If

                        ' The year column is the current game year for every current-year row.
                        _TempTable_Attendance3.Rows.Add(GameFile.GameYear, tempA.GetAttractionName, GuestNumber_S, RateNumber_S, COGSNumber_S, SalesNumber_S)
                    End If

                    tempA = Nothing
                End If
            Next k
        End If

        ' History walks back one year at a time from the year before the current one; each pass
        ' adds one row per matching attraction for that year.
        If chkHistory.CheckState = CheckState.Checked And _Venue > 0 Then
            Dim db As Database
            Dim df As String
            Dim Recordset As Recordset

            Dim LoopForever As Boolean


            df = My.Application.Info.DirectoryPath & "\saves\working.pwf"
            db = DAODBEngine_definst.OpenDatabase(df, False, False)

            LoopForever = True
            ' k is reused here as the year being read and is decremented at the top of each pass.
            k = GameFile.GameYear
            Do While LoopForever = True
                RecordCount = 0
                k = k - 1

                ' Loop through each attraction for that year
                For i = 1 To 1000
                    GuestNumber = 0
                    COGSNumber = 0
                    SalesNumber = 0
                    OpHours = 0

                    If ProjectList.Item(_Venue).GetAttractionID(i) > 0 Then
                        Dim tempA As clsAttraction = AttractionList.Item(ProjectList.Item(_Venue).GetAttractionID(i))

                        If _Zone = 0 Or tempA.ZoneID = _Zone Then

                            ' One query per attraction per year; all of that year's weekly records
                            ' are summed into a single row.
                            Recordset = db.OpenRecordset("SELECT * FROM AttractionHistory WHERE AttractionID = " & tempA.AttractionID & " AND YearID = " & k)
                            Do While Recordset.EOF = False
                                RecordCount = RecordCount + 1
                                GuestNumber = GuestNumber + Recordset.Fields("Guests").Value
                                COGSNumber = COGSNumber + Recordset.Fields("COGS").Value
                                SalesNumber = SalesNumber + Recordset.Fields("Sales").Value
                                OpHours = OpHours + Recordset.Fields("OpHours").Value

                                Recordset.MoveNext()
                            Loop

                            If GuestNumber >= 1000 Then
                                GuestNumber_S = Format(GuestNumber, "0,000")
                                RateNumber_S = Format(GuestNumber / OpHours / (tempA.AttractionCapacity * 7) * 100, "0.0") & "%"
                            Else
                                GuestNumber_S = GuestNumber

                                If GuestNumber = 0 Then
                                    RateNumber_S = "0.0 %"
                                Else
                                    RateNumber_S = Format(GuestNumber / OpHours / (tempA.AttractionCapacity * 7) * 100, "0.0") & "%"
                                End If
                            End If

                            If COGSNumber >= 1000 Then
                                COGSNumber_S = Format(COGSNumber, "0,000")
                            Else
                                COGSNumber_S = COGSNumber
                            End If

                            If SalesNumber >= 1000 Then
                                SalesNumber_S = Format(SalesNumber, "0,000")
                            Else
                                SalesNumber_S = SalesNumber
                            End If

                            _TempTable_Attendance3.Rows.Add(k, tempA.GetAttractionName, GuestNumber_S, RateNumber_S, COGSNumber_S, SalesNumber_S)

                            ' The recordset is closed inside the zone branch, right after its row
                            ' is added.
                            Recordset.Close()
                        End If

                        tempA = Nothing
                    End If
                Next i


                ' The walk stops after the first year in which no matching attraction has any
                ' history record; if no attraction matches the zone, it stops after one year.
                If RecordCount > 0 Then
                    LoopForever = True
                    ' Continue the Years
                Else
                    LoopForever = False
                    ' Get out
                End If
            Loop

            db.Close()
        End If

        ' Show the attendance table 3
        Me.AttendanceGrid.Visible = False
        Me.AttendanceGrid2.Visible = False
        Me.AttendanceGrid3.Visible = True
        Me.FinancialGrid.Visible = False
    End Sub

    ''' <summary>
    ''' Year-to-date guests for every project of a ticked type, regardless of the venue and zone
    ''' choices. One current-year row is built per project. With history ticked, one row per project
    ''' per earlier year follows from ProjectHistory.
    ''' </summary>
    Private Sub LoadReport_Attendance2()
        Dim GuestNumber_S As String

        Dim GuestNumber As Long
        Dim RecordCount As Long
        Dim i1 As Short
        Dim i2 As Short
        Dim LastWeek As Short
        Dim f As Boolean

        ' First, clear out the DataGridView 2
        _TempTable_Attendance2.Clear()


        ' Within this block, every project of a ticked type gets a row, even when its total is 0.
        If GameFile.GameWeek > 1 Then
            For i1 = 1 To ProjectList.Count()
                GuestNumber = 0

                f = False

                If ProjectList.Item(i1).ProjectType = 1 And chkTheme.CheckState = CheckState.Checked = True Then
                    f = True
                ElseIf ProjectList.Item(i1).ProjectType = 2 And chkWater.CheckState = CheckState.Checked = True Then
                    f = True
                ElseIf ProjectList.Item(i1).ProjectType = 3 And chkHotel.CheckState = CheckState.Checked = True Then
                    f = True
                ElseIf ProjectList.Item(i1).ProjectType = 4 And chkDistrict.CheckState = CheckState.Checked = True Then
                    f = True
                End If

                If f = True Then
                    ' Loop through each week of data
                    ' up to the previous game week
                    LastWeek = GameFile.GameWeek - 1
                    If LastWeek > 52 Then LastWeek = 52

                    ' Sums weeks 1 to the last completed week, capped at 52: in game week 10 that
                    ' is weeks 1 to 9.
                    For i2 = 1 To LastWeek
                        GuestNumber = GuestNumber + ProjectList.Item(i1).GetProjectRev_Guests(i2)
                    Next i2

                    If GuestNumber >= 1000 Then
                        GuestNumber_S = Format(GuestNumber, "0,000")
                    Else
                        GuestNumber_S = GuestNumber
                    End If

                    _TempTable_Attendance2.Rows.Add(GameFile.GameYear, ProjectList.Item(i1).GetProjectName, GuestNumber_S)
                End If
            Next i1
        End If

        If chkHistory.CheckState = CheckState.Checked Then
            Dim db As Database
            Dim df As String
            Dim Recordset As Recordset

            Dim LoopForever As Boolean


            df = My.Application.Info.DirectoryPath & "\saves\working.pwf"
            db = DAODBEngine_definst.OpenDatabase(df, False, False)

            LoopForever = True
            ' i2 now holds a year, starting at the current game year and stepping down before each
            ' pass.
            i2 = GameFile.GameYear
            Do While LoopForever = True
                RecordCount = 0
                i2 = i2 - 1

                ' Loop through each venue for that year
                For i1 = 1 To ProjectList.Count()
                    GuestNumber = 0

                    f = False

                    ' Make sure its the one we want, Theme, Water, Hotel, or District
                    If ProjectList.Item(i1).ProjectType = 1 And chkTheme.CheckState = CheckState.Checked = True Then
                        f = True
                    ElseIf ProjectList.Item(i1).ProjectType = 2 And chkWater.CheckState = CheckState.Checked = True Then
                        f = True
                    ElseIf ProjectList.Item(i1).ProjectType = 3 And chkHotel.CheckState = CheckState.Checked = True Then
                        f = True
                    ElseIf ProjectList.Item(i1).ProjectType = 4 And chkDistrict.CheckState = CheckState.Checked = True Then
                        f = True
                    End If

                    If f = True Then
                        ' All of the project's weekly records for that year are summed into one
                        ' row.
                        Recordset = db.OpenRecordset("SELECT * FROM ProjectHistory WHERE ProjectID = " & ProjectList.Item(i1).ProjectID & " AND YearID = " & i2)
                        Do While Recordset.EOF = False
                            RecordCount = RecordCount + 1
                            GuestNumber = GuestNumber + Recordset.Fields("Guests").Value

                            Recordset.MoveNext()
                        Loop

                        If GuestNumber >= 1000 Then
                            GuestNumber_S = Format(GuestNumber, "0,000")
                        Else
                            GuestNumber_S = GuestNumber
                        End If

                        _TempTable_Attendance2.Rows.Add(i2, ProjectList.Item(i1).GetProjectName, GuestNumber_S)

                        Recordset.Close()
                    End If
                Next i1

                ' Stops after the first year with no ProjectHistory records for any listed
                ' project.
                If RecordCount > 0 Then
                    LoopForever = True
                    ' Continue the Years
                Else
                    LoopForever = False
                    ' Get out
                End If
            Loop

            db.Close()
        End If


        ' Show the attendance table 2
        Me.AttendanceGrid.Visible = False
        Me.AttendanceGrid2.Visible = True
        Me.AttendanceGrid3.Visible = False
        Me.FinancialGrid.Visible = False
    End Sub

    ''' <summary>
    ''' Weekly income and costs for the chosen venue, newest first. Sales add the attractions' sales
    ''' to the project's own sales, and COGS comes only from the attractions. The five other columns
    ''' are the project's own cost values for that week.
    ''' </summary>
    Private Sub LoadReport_Financial()
        Dim SalesNumber As Long
        Dim COGSNumber As Long

        Dim i As Short
        Dim k As Short
        ' t(1) to t(7) hold the formatted Sales, Advertising, Operations, Gen. Staff, Service
        ' Staff, Maintenance and COGS values; t(0) is not used.
        Dim t(7) As String

        For i = 1 To 7
            t(i) = ""
        Next i


        _TempTable_Financial.Clear()

        If GameFile.GameWeek > 1 And _Venue > 0 Then
            ' Loop through each week of data
            ' Or until Current Game Week

            For i = GameFile.GameWeek - 1 To 1 Step -1
                ' As in the attendance report, a game week past 52 starts the loop at 52.
                If i > 52 Then i = 52

                With ProjectList.Item(_Venue)
                    SalesNumber = 0
                    COGSNumber = 0

                    ' Attraction slots are read in order until the first 0; setting k to 1000 ends
                    ' the For loop after this pass, so IDs after an empty slot are not counted.
                    For k = 1 To 1000
                        If .GetAttractionID(k) > 0 Then
                            SalesNumber = SalesNumber + AttractionList.Item(.GetAttractionID(k)).GetAttractionRev_Sales(i)
                            COGSNumber = COGSNumber + AttractionList.Item(.GetAttractionID(k)).GetAttractionCosts_COGS(i)
                        Else
                            k = 1000
                        End If
                    Next k

                    ' Example: attractions selling 3000 and 1500 plus project sales of 500 give
                    ' Sales 5000, shown as '5,000'.
                    SalesNumber = SalesNumber + .GetProjectRev_Sales(i)

                    If SalesNumber >= 1000 Then
                        t(1) = Format(SalesNumber, "0,000")
                    Else
                        t(1) = SalesNumber
                    End If

                    ' Each cost follows the same rule: '0,000' grouping from 1000 up, the plain
                    ' number below.
                    If .GetProjectCosts_Advertising(i) >= 1000 Then
                        t(2) = Format(.GetProjectCosts_Advertising(i), "0,000")
                    Else
                        t(2) = .GetProjectCosts_Advertising(i)
                    End If

                    If .GetProjectCosts_Ops(i) >= 1000 Then
                        t(3) = Format(.GetProjectCosts_Ops(i), "0,000")
                    Else
                        t(3) = .GetProjectCosts_Ops(i)
                    End If

                    If .GetProjectCosts_GenStaff(i) >= 1000 Then
                        t(4) = Format(.GetProjectCosts_GenStaff(i), "0,000")
                    Else
                        t(4) = .GetProjectCosts_GenStaff(i)
                    End If

                    If .GetProjectCosts_Service(i) >= 1000 Then
                        t(5) = Format(.GetProjectCosts_Service(i), "0,000")
                    Else
                        t(5) = .GetProjectCosts_Service(i)
                    End If

                    If .GetProjectCosts_Maint(i) >= 1000 Then
                        t(6) = Format(.GetProjectCosts_Maint(i), "0,000")
                    Else
                        t(6) = .GetProjectCosts_Maint(i)
                    End If

                    If COGSNumber >= 1000 Then
                        t(7) = Format(COGSNumber, "0,000")
                    Else
                        t(7) = COGSNumber
                    End If

                    ' Nine values, in the column order set up in Load.
                    _TempTable_Financial.Rows.Add("Week " & i & " - " & GetTransDate(i, GameFile.GameYear), .GetProjectName, t(1), t(2), t(3), t(4), t(5), t(6), t(7))
                End With
            Next i
        End If


        ' History repeats the weekly layout for every ProjectHistory row of the venue, ordered by
        ' WeekID only, highest first.
        If chkHistory.CheckState = CheckState.Checked And _Venue > 0 Then
            Dim tempP As clsProject = ProjectList.Item(_Venue)
            Dim df As String
            Dim RecordSet As Recordset
            Dim tempRecordset As Recordset
            Dim db As Database

            df = My.Application.Info.DirectoryPath & "\saves\working.pwf"
            db = DAODBEngine_definst.OpenDatabase(df, False, False)

            ' Historical sales data
            RecordSet = db.OpenRecordset("SELECT * FROM ProjectHistory WHERE ProjectID = " & tempP.ProjectID & " ORDER BY WeekID DESC")
            Do While RecordSet.EOF = False
                SalesNumber = 0
                COGSNumber = 0

                ' For each history week, each attraction of the venue is queried by its ID and
                ' that row's YearID and WeekID; an attraction with no record for that week adds
                ' nothing.
                For k = 1 To 1000
                    If tempP.GetAttractionID(k) > 0 Then
                        tempRecordset = db.OpenRecordset("SELECT * FROM AttractionHistory WHERE AttractionID = " & tempP.GetAttractionID(k) & " AND YearID = " & RecordSet.Fields("YearID").Value & " AND WeekID = " & RecordSet.Fields("WeekID").Value)

                        If tempRecordset.EOF = False Then
                            SalesNumber = SalesNumber + tempRecordset.Fields("Sales").Value
                            COGSNumber = COGSNumber + tempRecordset.Fields("COGS").Value
                        End If

                        tempRecordset.Close()
                    Else
                        ' Stops at the first empty attraction slot, as in the current-year part.
                        k = 1000
                    End If
                Next k

                ' The project's own historical sales are added to the attractions' total; the cost
                ' columns come straight from the ProjectHistory fields.
                SalesNumber = SalesNumber + RecordSet.Fields("Sales").Value

                If SalesNumber >= 1000 Then
                    t(1) = Format(SalesNumber, "0,000")
                Else
                    t(1) = SalesNumber
                End If

                If RecordSet.Fields("Advertising").Value >= 1000 Then
                    t(2) = Format(RecordSet.Fields("Advertising").Value, "0,000")
                Else
                    t(2) = RecordSet.Fields("Advertising").Value
                End If

                If RecordSet.Fields("Ops").Value >= 1000 Then
                    t(3) = Format(RecordSet.Fields("Ops").Value, "0,000")
                Else
                    t(3) = RecordSet.Fields("Ops").Value
                End If

                If RecordSet.Fields("GenStaff").Value >= 1000 Then
                    t(4) = Format(RecordSet.Fields("GenStaff").Value, "0,000")
                Else
                    t(4) = RecordSet.Fields("GenStaff").Value
                End If

                If RecordSet.Fields("Service").Value >= 1000 Then
                    t(5) = Format(RecordSet.Fields("Service").Value, "0,000")
                Else
                    t(5) = RecordSet.Fields("Service").Value
                End If

                If RecordSet.Fields("Maint").Value >= 1000 Then
                    t(6) = Format(RecordSet.Fields("Maint").Value, "0,000")
                Else
                    t(6) = RecordSet.Fields("Maint").Value
                End If

                If COGSNumber >= 1000 Then
                    t(7) = Format(COGSNumber, "0,000")
                Else
                    t(7) = COGSNumber
                End If

                _TempTable_Financial.Rows.Add("Week " & RecordSet.Fields("WeekID").Value & " - " & GetTransDate(RecordSet.Fields("WeekID").Value, RecordSet.Fields("YearID").Value), tempP.GetProjectName, t(1), t(2), t(3), t(4), t(5), t(6), t(7))

                RecordSet.MoveNext()
            Loop
            RecordSet.Close()

            db.Close()

            tempP = Nothing
        End If

        ' Show the financial table 1
        Me.AttendanceGrid.Visible = False
        Me.AttendanceGrid2.Visible = False
        Me.AttendanceGrid3.Visible = False
        Me.FinancialGrid.Visible = True
    End Sub

    ''' <summary>
    ''' Called from SizeThings on wide layouts. Rebuilds a one-column table holding the action text
    ''' of each transaction from the last completed game week, in TransactionList order.
    ''' </summary>
    Public Sub ShowNewsGrid()
        ' Place the grid
        NewsGrid.Visible = False

        ' First, clear out the DataGridView
        Me.News.Columns.Clear()
        ' Columns are removed and re-added on each call, so repeated calls never stack extra
        ' columns.
        Me.News.Clear()


        Me.News.Columns.Add("", GetType(String))

        ' Rebinding after the column change makes the grid regenerate its single column before its
        ' width is set.
        Me.NewsGridSource.DataSource = Me.News
        Me.NewsGrid.DataSource = Me.NewsGridSource

        ' Table2
        Me.NewsGrid.Columns(0).Width = Me.NewsGrid.Width - 20

        Dim j As Integer
        For j = 1 To TransactionList.Count
            ' Only transactions whose GameWeek equals the current week minus one are listed.
            If TransactionList.Item(j).GameWeek = GameFile.GameWeek - 1 Then
                Me.News.Rows.Add(TransactionList.Item(j).GetAction)
            End If
        Next j

        NewsGrid.Visible = True
    End Sub

End Class
