''' <summary>
''' Shows a company's award stars and award history inside an MDI child window, with a news list
''' beside it when the window is wide enough. Load moves the stars onto the header image and the
''' list and grid onto the body image, then builds the award table and sets the window's parent.
''' DoInits sizes and lays out the window from the widget flags and runs again on each Resize once
''' Load has finished. SetupAwardCriteria shows stars from the loaded company's goals. Picking an
''' award reads that award's rows from the working save database into the grid, and ShowNewsGrid
''' lists last week's transactions.
''' </summary>
Public Class frmAward

    Private Visible As Boolean
    Private Leaving As Boolean
    Private NewsData As New DataTable
    Private AwardData As New DataTable
    Private imgStar() As PictureBox

    Private Sub frmAward_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Count As Short

        ' Stays False until setup is done, so any Resize raised while the parent is assigned or
        ' DoInits runs does not start a second layout pass.
        Visible = False
        imgStar = ControlArrayUtils.getControlArray(Me, "imgStar", "")
        For Count = 1 To 9 Step 1
            ' A child's Location is relative to its parent, so the point goes to screen and back
            ' into the header's coordinates. This keeps each star where it was drawn. The loop
            ' covers indices 1 through 9 only.
            imgStar(Count).Location = imgHeader.PointToClient(Me.PointToScreen(imgStar(Count).Location))
            imgStar(Count).Parent = imgHeader
        Next
        cmbAward.Location = imgBody.PointToClient(Me.PointToScreen(cmbAward.Location))
        cmbAward.Parent = imgBody
        AwardGrid.Location = imgBody.PointToClient(Me.PointToScreen(AwardGrid.Location))
        AwardGrid.Parent = imgBody

        cmbAward.Items.Clear()
        cmbAward.Items.Add("<Select Award>")
        cmbAward.Items.Add("#1 Coaster")
        cmbAward.Items.Add("#1 Thrill Ride")
        cmbAward.Items.Add("#1 Dark Ride")
        cmbAward.Items.Add("#1 Tame Ride")
        cmbAward.Items.Add("#1 Non-Ride")
        cmbAward.Items.Add("#1 Restaurant")
        cmbAward.Items.Add("#1 Store")
        cmbAward.Items.Add("Cleanest")
        ' This raises SelectedIndexChanged, but index 0 is the placeholder, so no query runs.
        cmbAward.SelectedIndex = 0

        'just an idea
        AwardData.Columns.Add("Year", GetType(String))
        AwardData.Columns.Add("Company", GetType(String))
        AwardData.Columns.Add("Attraction", GetType(String))

        AwardGridSource.DataSource = AwardData
        Me.AwardGrid.DataSource = AwardGridSource

        ' Grid columns exist only after binding, and indices 0 to 2 follow the Year, Company and
        ' Attraction order of AwardData.
        AwardGrid.Columns(0).Width = 227
        AwardGrid.Columns(1).Width = 320
        AwardGrid.Columns(2).Width = 330

        AwardGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AwardGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AwardGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AwardGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AwardGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        AwardGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'finally set parent and stuff
        Me.MdiParent = frmBackground
        DoInits()

        Visible = True
        SetupAwardCriteria()
    End Sub

    Private Sub frmAward_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Leaving is True while DoInits changes Width and Height itself, which stops those resizes
        ' from calling DoInits again.
        If Visible = True And Leaving = False Then
            DoInits()
        End If
    End Sub

    Private Sub DoInits()
        Dim Top As Short

        Call DisplayWidgets()

        ' Me.Top only counts the tips and crowd widgets, but the height also subtracts the game
        ' leaders and bottom space. With tips and crowd on and leaders off, Top is 207 and the
        ' height is the background height minus 245.
        Top = 0
        Top = Top + 107 '92 + 15
        If bWidget_Tips = True Then
            Top = Top + 50 '35 + 15
            frmWidgetTips.imgTipBox.Image = frmWidgetTips.Awards.Image
        End If
        If bWidget_Crowd = True Then
            Top = Top + 50 '35 + 15
        End If
        Me.Left = 0
        Me.Top = Top
        If bWidget_GameLeaders = True Then
            Top = Top + 130
        End If
        Top = Top + 38 '23 + 15

        Leaving = True
        Me.Width = frmTopBar.Width
        Me.Height = frmBackground.Height - Top
        Leaving = False

        ' Centres the body in the height left under the header, and Int drops the fraction.
        imgBody.Top = Int((Me.Height - imgBody.Height - imgHeader.Height) / 2) + imgHeader.Height

        ' From 1387 wide up, the news frame is Width minus 1014, capped at 600. A width of 1400
        ' gives 386. The space left beside the body is split in three, so the body, the gap and
        ' the news frame each get one equal share of padding.
        If Me.Width >= 1281 + 106 Then
            'position other (right) widgets
            fraNewsGrid.Top = imgBody.Top
            fraNewsGrid.Width = Me.Width - 1014
            If fraNewsGrid.Width > 600 Then fraNewsGrid.Width = 600
            NewsGrid.Width = fraNewsGrid.Width - 23
            imgBody.Left = Int((Me.Width - imgBody.Width - fraNewsGrid.Width) / 3)
            fraNewsGrid.Left = imgBody.Left + imgBody.Width + imgBody.Left
            fraNewsGrid.Visible = True
            ShowNewsGrid()
        Else
            'position center widget
            imgBody.Left = Int((Me.Width - imgBody.Width) / 2)
            fraNewsGrid.Visible = False
        End If

        imgHeader.Width = Me.Width
    End Sub

    Private Sub SetupAwardCriteria()
        Dim ParkVisitors As Long
        Dim Count As Short

        ' The visitor thresholds add up: 12,000,000 visitors shows stars 1 to 3. Stars 6 to 9
        ' follow the company's boolean goals.
        ParkVisitors = CompanyList.Item(CompanyLoaded).Goal_ParkVisitors

        'clear all awards
        For Count = 1 To 9 Step 1
            imgStar(Count).Visible = False
        Next

        If ParkVisitors >= 1000000 Then
            imgStar(1).Visible = True
        End If

        If ParkVisitors >= 5000000 Then
            imgStar(2).Visible = True
        End If

        If ParkVisitors >= 10000000 Then
            imgStar(3).Visible = True
        End If

        If ParkVisitors >= 15000000 Then
            imgStar(4).Visible = True
        End If

        If ParkVisitors >= 20000000 Then
            imgStar(5).Visible = True
        End If

        imgStar(6).Visible = CompanyList.Item(CompanyLoaded).Goal_NewAttraction
        imgStar(7).Visible = CompanyList.Item(CompanyLoaded).Goal_NewRestaurant
        imgStar(8).Visible = CompanyList.Item(CompanyLoaded).Goal_NewStore
        imgStar(9).Visible = CompanyList.Item(CompanyLoaded).Goal_RnD
    End Sub

    Private Sub cmbAward_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbAward.SelectedIndexChanged
        ' Index 0 is the placeholder and is not queried.
        If cmbAward.SelectedIndex > 0 Then
            ShowAwardDetails()
        End If
    End Sub
    Private Sub ShowAwardDetails()

        'clear athe record set
        AwardData.Clear()

        Dim db As DAO.Database
        Dim rs As DAO.Recordset
        Dim Name As String = My.Application.Info.DirectoryPath & "\saves\working.pwf"

        'open the WORKING database
        db = DAODBEngine_definst.OpenDatabase(Name, False, False)

        'populate award list
        rs = db.OpenRecordset("SELECT * FROM Awards WHERE AwardID = " & cmbAward.SelectedIndex & " ORDER BY YearID DESC")
        While Not (rs.EOF)
            AwardData.Rows.Add(rs.Fields("YearID").Value, rs.Fields("Company").Value, rs.Fields("Attraction").Value)
            rs.MoveNext()
        End While
        rs.Close()

        db.Close()
        AwardGrid.Visible = True
    End Sub

    Public Sub ShowNewsGrid()
        Dim Count As Integer
        Dim RecordCount As Integer

        NewsGrid.Visible = False
        ' The table is rebuilt each call with one unnamed column, and the grid is hidden while
        ' that happens.
        NewsData.Columns.Clear()
        NewsData.Clear()
        NewsData.Columns.Add("", GetType(String))

        NewsGridSource.DataSource = NewsData

        Me.NewsGrid.DataSource = NewsGridSource

        NewsGrid.Columns(0).Width = NewsGrid.Width - 20

        RecordCount = TransactionList.Count
        For Count = 1 To RecordCount Step 1
            ' Only transactions from the previous game week are listed, in list order from index 1
            ' to Count.
            If TransactionList.Item(Count).GameWeek = GameFile.GameWeek - 1 Then
                NewsData.Rows.Add(TransactionList.Item(Count).GetAction)
            End If
        Next
        NewsGrid.Visible = True
    End Sub


End Class
