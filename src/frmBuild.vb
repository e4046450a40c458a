' Acts as the build menu, shown as an MDI child of frmBackground. On load it moves the header and
' body controls onto their background images, shows the loaded company's logo and name, then lays
' itself out once through BuildForm_Resize. BuildForm_Resize sizes the form from the enabled
' widget strips and centres the body image; on windows at least 1387 wide it also shows the news
' grid, which ShowNewsGrid fills. Each picture button beeps and opens a build screen.
' BuildCompleted and Resizing gate the Resize event, so layout runs only after load and is not
' re-entered while layout sets Width and Height itself.
Option Strict Off
Option Explicit On

Public Class frmBuild
    Private LoadingInProgress As Boolean
    Private BuildCompleted As Boolean   'Stops events being called before load up is complete
    Private Resizing As Boolean   'Stops the events being called while form is resized
    Dim NewsGridFile As String
    Dim NewsGridLoaded As Boolean

    ''' <summary>
    ''' Created once and reused; ShowNewsGrid clears its columns and rows on every call, so repeated
    ''' layout passes never stack duplicate columns or rows.
    ''' </summary>
    Dim NewsTable As DataTable = New DataTable()

    Private Sub frmBuild_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadingInProgress = False
        BuildCompleted = False

        'Put controls onto the header and body images
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        ' The location is converted from form to header coordinates before the parent changes, so
        ' the logo keeps its screen position; reversing the two lines would read the old offset as
        ' header-relative and shift the control.
        imgLogo.Parent = imgHeader
        labCompanyName.Location = imgHeader.PointToClient(Me.PointToScreen(labCompanyName.Location))
        labCompanyName.Parent = imgHeader

        imgNewTheme.Location = imgBody.PointToClient(Me.PointToScreen(imgNewTheme.Location))
        imgNewTheme.Parent = imgBody

        imgEditTheme.Location = imgBody.PointToClient(Me.PointToScreen(imgEditTheme.Location))
        imgEditTheme.Parent = imgBody

        imgNewWater.Location = imgBody.PointToClient(Me.PointToScreen(imgNewWater.Location))
        imgNewWater.Parent = imgBody

        imgEditWater.Location = imgBody.PointToClient(Me.PointToScreen(imgEditWater.Location))
        imgEditWater.Parent = imgBody

        imgNewDistrict.Location = imgBody.PointToClient(Me.PointToScreen(imgNewDistrict.Location))
        imgNewDistrict.Parent = imgBody

        imgEditDistrict.Location = imgBody.PointToClient(Me.PointToScreen(imgEditDistrict.Location))
        imgEditDistrict.Parent = imgBody

        imgNewHotel.Location = imgBody.PointToClient(Me.PointToScreen(imgNewHotel.Location))
        imgNewHotel.Parent = imgBody

        imgExpand.Location = imgBody.PointToClient(Me.PointToScreen(imgExpand.Location))
        imgExpand.Parent = imgBody

        'Load Company Logo
        If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & _
            CompanyList.Item(CompanyLoaded).GetCompanyLogo) = True Then
            ' Image.FromFile throws when the file is absent, so the existence check comes first; a
            ' missing logo leaves the image empty instead.
            imgLogo.Image = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & _
                CompanyList.Item(CompanyLoaded).GetCompanyLogo).Replace("\", "/"))
        Else
            imgLogo.Image = Nothing
        End If

        labCompanyName.Text = CompanyList.Item(CompanyLoaded).GetCompanyName

        LoadingInProgress = True

        Me.MdiParent = frmBackground

        ' Called directly because frmBuild_Resize ignores events until BuildCompleted is set on
        ' the next line.
        BuildForm_Resize()

        BuildCompleted = True

    End Sub

    Private Sub frmBuild_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        If BuildCompleted = False Then Exit Sub 'Stops method being called when form is loading
        If Resizing = True Then Exit Sub
        BuildForm_Resize()
    End Sub

    Private Sub BuildForm_Resize()

        DisplayWidgets()

        Dim intTopMargin As Short
        intTopMargin = 0

        'Add the height of  the title bar
        intTopMargin = intTopMargin + 107

        ' Every enabled strip above the form adds 50 to the 107 base, so with tips and crowd both
        ' on the form's Top becomes 207.
        If bWidget_Tips = True Then
            intTopMargin = intTopMargin + 50
            frmWidgetTips.imgTipBox.Image = frmWidgetTips.Build.Image
        End If

        If bWidget_Crowd = True Then
            intTopMargin = intTopMargin + 50
        End If

        ' Top is fixed here, so the game leaders strip and the extra 38 below only reduce the
        ' height. With all three widgets on, Top is 207 and the margin is 207 + 130 + 38 = 375.
        Me.Left = 0
        Me.Top = intTopMargin

        If bWidget_GameLeaders = True Then
            intTopMargin = intTopMargin + 130
        End If

        intTopMargin = intTopMargin + 38

        ' Setting Width and Height raises Resize; the flag makes frmBuild_Resize return instead of
        ' re-entering this method.
        Resizing = True

        Me.Width = frmTopBar.Width
        Me.Height = frmBackground.Height - intTopMargin

        Resizing = False

        ' Centres the body in the space under the header. For a height of 700, a body of 400 and a
        ' header of 100: Int(200 / 2) + 100 = 200.
        imgBody.Top = Int(((Me.Height - imgBody.Height) - imgHeader.Height) / 2) + imgHeader.Height

        ' The grid is Width - 1014 wide, capped at 600. For a width of 1500 and a body of 800 the
        ' grid is 486 wide. The body Left is then Int(214 / 3) = 71 and the grid Left is 942,
        ' which leaves gaps of roughly equal size on both sides and between the two.
        If Me.Width >= 1387 Then
            fraNewsGrid.Top = imgBody.Top
            fraNewsGrid.Width = Me.Width - 1014
            If fraNewsGrid.Width > 600 Then fraNewsGrid.Width = 600
            NewsGrid.Width = fraNewsGrid.Width - 23

            imgBody.Left = Int((Me.Width - imgBody.Width - fraNewsGrid.Width) / 3)
            fraNewsGrid.Left = imgBody.Left + imgBody.Width + imgBody.Left
            fraNewsGrid.Visible = True
            ShowNewsGrid()
        Else
            imgBody.Left = Int((Me.Width - imgBody.Width) / 2)
            fraNewsGrid.Visible = False
        End If

        imgHeader.Width = Me.Width

        ' The logo sits 170 from the header's right edge, and the company name ends 10 to the left
        ' of the logo.
        imgLogo.Left = imgHeader.Width - 170
        labCompanyName.Left = imgLogo.Left - labCompanyName.Width - 10

    End Sub

    ' Each build screen is parented before it is shown: Mono runs a shown form's Load again when
    ' its MdiParent is set there, and messages for the first window then reach a closed form.
    Private Sub imgNewTheme_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNewTheme.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmBuildThemePark.MdiParent = frmBackground
        frmBuildThemePark.SetupForm()
        frmBuildThemePark.Show()
    End Sub

    Private Sub imgEditTheme_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEditTheme.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmBuildThemeParkAdd.MdiParent = frmBackground
        frmBuildThemeParkAdd.SetupForm()
        frmBuildThemeParkAdd.Show()
    End Sub

    Private Sub imgNewWater_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNewWater.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmBuildWaterPark.MdiParent = frmBackground
        frmBuildWaterPark.SetupForm()
        frmBuildWaterPark.Show()
    End Sub

    Private Sub imgEditWater_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEditWater.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmBuildWaterParkAdd.MdiParent = frmBackground
        frmBuildWaterParkAdd.SetupForm()
        frmBuildWaterParkAdd.Show()
    End Sub

    Private Sub imgNewDistrict_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNewDistrict.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmBuildDistrict.MdiParent = frmBackground
        frmBuildDistrict.SetupForm()
        frmBuildDistrict.Show()
    End Sub

    Private Sub imgEditDistrict_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgEditDistrict.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmBuildEntDistrctAdd.MdiParent = frmBackground
        frmBuildEntDistrctAdd.SetupForm()
        frmBuildEntDistrctAdd.Show()
    End Sub

    Private Sub imgNewHotel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgNewHotel.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmBuildHotel.MdiParent = frmBackground
        frmBuildHotel.SetupForm()
        frmBuildHotel.Show()
    End Sub

    Private Sub imgExpand_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles imgExpand.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmExpand.MdiParent = frmBackground
        frmExpand.SetupForm()
        frmExpand.Show()
    End Sub

    ''' <summary>
    ''' The grid is hidden while it is rebuilt. The single column is given a blank header and made
    ''' 20 narrower than the grid.
    ''' </summary>
    Public Sub ShowNewsGrid()
        NewsGrid.Visible = False
        NewsTable.Columns.Clear()
        NewsTable.Clear()
        NewsTable.Columns.Add(" ", GetType(String))
        NewsGridSource.DataSource = NewsTable
        NewsGrid.DataSource = NewsGridSource
        NewsGrid.Columns(0).Width = NewsGrid.Width - 20

        Dim intCounter As Integer
        ' The list is read with indexes 1 to Count. Only actions from the previous game week are
        ' listed, in list order; if there are none, the grid is empty.
        For intCounter = 1 To TransactionList.Count()
            If TransactionList.Item(intCounter).GameWeek = GameFile.GameWeek - 1 Then
                NewsTable.Rows.Add(New Object() {TransactionList.Item(intCounter).GetAction})
            End If
        Next

        NewsGrid.Visible = True

    End Sub

End Class
