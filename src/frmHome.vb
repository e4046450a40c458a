''' <summary>
''' Shows the loaded company's home screen: a crowd rating, rotating labels about its venues and, on
''' wide windows, a grid of last week's transactions. UpdateHome refreshes everything. It calls
''' UpdateInfo, which rebuilds the finished, under-construction and refurbishing lists from
''' ProjectList and AttractionList and restarts InfoTimer, whose ticks page those lists into the 44
''' labels. Load moves the labels onto the header and body images before the first UpdateHome.
''' ReSizeWindow then lays the form out below whichever widgets are on, with bLoaded and bResizing
''' keeping Resize events from running it too early or re-entering it.
''' </summary>
Public Class frmHome

#Region "Variables"

    ''' <summary>
    ''' Stays False until Load has finished, so Resize events raised while the form is still being
    ''' set up skip ReSizeWindow.
    ''' </summary>
    Private bLoaded As Boolean

    ''' <summary>
    ''' True only while ReSizeWindow assigns Width and Height, so the Resize events those
    ''' assignments raise are ignored.
    ''' </summary>
    Private bResizing As Boolean

    Private GuestCount(4) As Short
    ''' <summary>
    ''' Count of finished projects per project type; the count is also the last filled index in the
    ''' three two-dimensional arrays for that type.
    ''' </summary>
    Private ProjectsFinished(4) As Short
    ''' <summary>
    ''' Holds last week's GetProjectRev_Guests value, which the labels show as a guest count.
    ''' </summary>
    Private ProjectRevenue(4, 100) As Long
    Private ProjectGuests(4, 100) As Double
    Private ProjectName(4, 100) As String

    ''' <summary>
    ''' Offset of the first news entry the next tick shows; it moves ten at a time, and slots past
    ''' NewsCount stay blank because UpdateInfo clears all 500.
    ''' </summary>
    Private NewsIndex As Short
    Private NewsCount As Short
    Private NewsText(500) As String
    Private NewsTurnsLeft(500) As Short

    ''' <summary>
    ''' Same paging as NewsIndex, but four at a time over the refurbishing attractions counted by
    ''' ProjectsFinished_Attraction.
    ''' </summary>
    Private AttractionIndex As Short
    Private ProjectsFinished_Attraction As Short
    Private AttractionName(100) As String
    Private AttractionTurnsLeft(100) As Short

    ''' <summary>
    ''' Tick counter that restarts at 1 on each UpdateInfo and picks which finished project each
    ''' type shows.
    ''' </summary>
    Private InfoCount As Short

    Private NewsGridTable As New DataTable

    Private lblInfo() As Label

#End Region

    Public Sub New()

        InitializeComponent()

        AddHandler InfoTimer.Tick, AddressOf InfoTimer_Tick

    End Sub

    Private Sub frmHome_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim X As Short

        bLoaded = False

        ' Used with indexes 1 to 44: 1 to 12 belong to the header and 13 to 44 to the body.
        lblInfo = ControlArrayUtils.getControlArray(Me, "Label", "")

        ' Mapping through screen coordinates before changing Parent keeps the label at the same
        ' place on screen while it is now drawn on top of the image.
        labCrowd.Location = imgHeader.PointToClient(PointToScreen(labCrowd.Location))
        labCrowd.Parent = imgHeader

        For X = 1 To 12
            lblInfo(X).Location = imgHeader.PointToClient(PointToScreen(lblInfo(X).Location))
            lblInfo(X).Parent = imgHeader
        Next X

        For X = 13 To 44
            lblInfo(X).Location = imgBody.PointToClient(PointToScreen(lblInfo(X).Location))
            lblInfo(X).Parent = imgBody
        Next X

        For X = 1 To 44
            ' Blank until the first InfoTimer tick fills them.
            lblInfo(X).Text = ""
        Next X

        UpdateHome()

        MdiParent = frmBackground

        Call ReSizeWindow()

        ' Set only after the first layout, so Resize events raised during Load are skipped.
        bLoaded = True

    End Sub

    Private Sub frmHome_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize

        If bLoaded = True And bResizing = False Then

            Call ReSizeWindow()

        End If

    End Sub

    Private Sub ReSizeWindow()

        Dim X As Short

        DisplayWidgets()

        X = 0
        ' Top offset is 107 plus 50 for each of the tips and crowd widgets. With both on, Top is
        ' 207; adding game leaders (130) and 38 gives a height of frmBackground.Height minus 375.
        X = X + 107

        If bWidget_Tips = True Then

            X = X + 50
            frmWidgetTips.imgTipBox.Image = frmWidgetTips.Home.Image

        End If

        If bWidget_Crowd Then

            X = X + 50

        End If

        Left = 0
        Top = CInt(X)

        If bWidget_GameLeaders Then

            X = X + 130

        End If

        X = X + 38

        bResizing = True
        Me.Width = frmTopBar.Width
        Me.Height = frmBackground.Height - X
        bResizing = False

        ' Centres imgBody in the space under the header. With Height 800, body 500 and header 100,
        ' Top is Int(200 / 2) + 100 = 200.
        imgBody.Top = CInt(Int((Height - imgBody.Height - imgHeader.Height) / 2) + imgHeader.Height)

        ' The news grid is shown only when the form is at least 1387 wide.
        If Me.Width >= (1014 + 373) Then

            'Show News Widget

            fraNewsGrid.Top = imgBody.Top
            ' Width 1500 gives 486; width 1700 gives 686, which is capped to 600.
            fraNewsGrid.Width = Width - 1014
            If fraNewsGrid.Width > 600 Then fraNewsGrid.Width = 600

            NewsGrid.Width = fraNewsGrid.Width - 23

            imgBody.Left = CInt(Int((Width - imgBody.Width - fraNewsGrid.Width) / 3))
            ' The gap on the left equals the gap between the body and the grid, each one third of
            ' the space the two leave free.
            fraNewsGrid.Left = imgBody.Left + imgBody.Width + imgBody.Left

            fraNewsGrid.Visible = True

            Call ShowNewsGrid()

        Else

            'Hide News Widget

            imgBody.Left = CInt(Int((Width - imgBody.Width) / 2))
            fraNewsGrid.Visible = False

        End If

        imgHeader.Width = Width

    End Sub

    Public Sub UpdateHome()

        Dim Guests As Short

        Call UpdateInfo()

        ' A GetGuests value of 180 gives Int(7.2) - 2 = 5; a value of 30 gives -1, which is raised
        ' to 1, so the crowd rating always lies in 1 to 10.
        Guests = CShort(Int(GetGuests(GameFile.GameWeek) / 25) - 2)

        If Guests < 1 Then Guests = 1
        If Guests > 10 Then Guests = 10

        If GameFile.GameWeek = 53 Then
            labCrowd.Text = "-"
        Else
            labCrowd.Text = CStr(Guests)
        End If

        If bWidget_Tips = True Then

            frmWidgetTips.imgTipBox.Image = frmWidgetTips.Home.Image

        End If

        ' Uses the same width threshold as ReSizeWindow, so the grid is refreshed only when it is
        ' visible.
        If Me.Width >= (1014 + 373) Then

            Call ShowNewsGrid()

        End If

    End Sub

    Private Sub UpdateInfo()

        Dim p As Short
        Dim A As Short

        For A = 1 To 4

            GuestCount(A) = 0
            ProjectsFinished(A) = 0

            For p = 1 To 100

                ProjectRevenue(A, p) = 0
                ProjectGuests(A, p) = 0
                ProjectName(A, p) = ""

            Next p

        Next A

        ' Week 1 fills nothing, because every figure is read for GameWeek - 1.
        If GameFile.GameWeek > 1 Then

            For p = 1 To ProjectList.Count

                With ProjectList.Item(p)

                    ' Finished projects are grouped by ProjectType, and each group's incremented
                    ' count is the slot the new entry goes into.
                    If .ProjectOwner = CompanyLoaded And .TurnsLeft = 0 Then

                        ProjectsFinished(.ProjectType) = ProjectsFinished(.ProjectType) + 1

                        ProjectRevenue(.ProjectType, ProjectsFinished(.ProjectType)) = .GetProjectRev_Guests(CShort(GameFile.GameWeek - 1))
                        ' Percentage of capacity: 600 guests against a capacity of 800 gives 75.
                        ProjectGuests(.ProjectType, ProjectsFinished(.ProjectType)) = (.GetProjectRev_Guests(CShort(GameFile.GameWeek - 1)) / .GetProjectCapacity(CShort(GameFile.GameWeek - 1))) * 100
                        ProjectName(.ProjectType, ProjectsFinished(.ProjectType)) = .GetProjectName

                    End If

                End With

            Next p

        End If


        NewsIndex = 0
        NewsCount = 0

        For p = 1 To 500
            NewsText(p) = ""
            NewsTurnsLeft(p) = 0
        Next p

        If GameFile.GameWeek > 1 Then

            For p = 1 To ProjectList.Count

                With ProjectList.Item(p)

                    ' Projects and attractions with turns left and no completed turn share one
                    ' numbered news list, with projects first.
                    If .ProjectOwner = CompanyLoaded And .TurnsLeft > 0 And .TurnCompleted = 0 Then

                        NewsCount = NewsCount + 1
                        NewsText(NewsCount) = .GetProjectName
                        NewsTurnsLeft(NewsCount) = .TurnsLeft

                    End If

                End With

            Next p

            For p = 1 To AttractionList.Count

                With AttractionList.Item(p)

                    If .AttractionOwner = CompanyLoaded And .TurnsLeft > 0 And .TurnCompleted = 0 Then

                        NewsCount = NewsCount + 1
                        NewsText(NewsCount) = .GetAttractionName
                        NewsTurnsLeft(NewsCount) = .TurnsLeft

                    End If

                End With

            Next p

        End If

        AttractionIndex = 0
        ProjectsFinished_Attraction = 0

        For p = 1 To 100

            AttractionName(p) = ""
            AttractionTurnsLeft(p) = 0

        Next p

        If GameFile.GameWeek > 1 Then

            For p = 1 To AttractionList.Count

                With AttractionList.Item(p)

                    ' Unlike the news list, this takes attractions that have turns left after
                    ' TurnCompleted was set; the ticks label these "Refurbishing".
                    If .AttractionOwner = CompanyLoaded And .TurnsLeft > 0 And .TurnCompleted > 0 Then

                        ProjectsFinished_Attraction = ProjectsFinished_Attraction + 1

                        AttractionName(ProjectsFinished_Attraction) = .GetAttractionName
                        AttractionTurnsLeft(ProjectsFinished_Attraction) = .TurnsLeft

                    End If

                End With

            Next p

        End If

        ' Restarts the rotation from the first entry after every rebuild.
        InfoCount = 1
        InfoTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Every 3 seconds the info labels turn to the next of what UpdateInfo prepared: one finished
    ''' venue of each type in the header (Label1 to Label12, three labels a type), the next ten
    ''' projects and attractions under construction (Label13 to Label32, a pair each), and the next
    ''' four attractions being refurbished (Label33 to Label44, three labels each).
    ''' </summary>
    Private Sub InfoTimer_Tick(ByVal sender As Object, ByVal e As EventArgs)

        Dim A As Short
        Dim p As Short
        Dim X As Short

        For A = 1 To 4
            X = (A - 1) * 3 + 1
            If ProjectsFinished(A) > 0 Then
                ' Cycles within each type: with 3 finished projects, InfoCount 1, 2, 3, 4 picks
                ' entries 1, 2, 3, 1.
                p = ((InfoCount - 1) Mod ProjectsFinished(A)) + 1
                lblInfo(X).Text = ProjectName(A, p)
                lblInfo(X + 1).Text = Format(ProjectRevenue(A, p), "#,##0") & " guests"
                lblInfo(X + 2).Text = Format(ProjectGuests(A, p), "0") & "% of capacity"
            Else
                lblInfo(X).Text = ""
                lblInfo(X + 1).Text = ""
                lblInfo(X + 2).Text = ""
            End If
        Next A

        ' Wraps to the start: with 13 entries, the ticks show 1–10, then 11–20 (14–20 blank), then
        ' 1–10 again. A count of 0 leaves every slot blank.
        If NewsIndex >= NewsCount Then NewsIndex = 0
        For X = 0 To 9
            p = NewsIndex + X + 1
            lblInfo(13 + X * 2).Text = NewsText(p)
            ' Cleared slots have 0 turns left, so their second label stays empty.
            lblInfo(14 + X * 2).Text = IIf(NewsTurnsLeft(p) > 0, NewsTurnsLeft(p) & " weeks left", "")
        Next X
        NewsIndex = NewsIndex + 10

        If AttractionIndex >= ProjectsFinished_Attraction Then AttractionIndex = 0
        For X = 0 To 3
            p = AttractionIndex + X + 1
            lblInfo(33 + X * 3).Text = AttractionName(p)
            lblInfo(34 + X * 3).Text = IIf(AttractionTurnsLeft(p) > 0, "Refurbishing", "")
            lblInfo(35 + X * 3).Text = IIf(AttractionTurnsLeft(p) > 0, AttractionTurnsLeft(p) & " weeks left", "")
        Next X
        AttractionIndex = AttractionIndex + 4

        InfoCount = InfoCount + 1

    End Sub

    Public Sub ShowNewsGrid()

        Dim X As Integer

        ' Hidden while its source is rebuilt, then shown again at the end.
        NewsGrid.Visible = False

        With NewsGridTable

            ' Clearing the columns and rows drops last call's content, and the grid rebinds to a
            ' single unnamed text column each time.
            .Columns.Clear()
            .Clear()
            .Columns.Add("", GetType(String))

        End With

        NewsGridSource.DataSource = NewsGridTable
        NewsGrid.DataSource = NewsGridSource

        NewsGrid.Columns(0).Width = NewsGrid.Width - 20

        For X = 1 To TransactionList.Count
            ' Only transactions from the previous week are listed, the same week UpdateInfo reads.
            If TransactionList.Item(X).GameWeek = GameFile.GameWeek - 1 Then
                NewsGridTable.Rows.Add(TransactionList.Item(X).GetAction)
            End If
        Next X

        NewsGrid.Visible = True

    End Sub

End Class
