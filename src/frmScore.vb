' Shows a scoreboard for five companies: each company's logo and current points, plus award points
' worked out from project profits and guest totals. On load the form collects its control arrays
' and moves the labels and logos onto the header and body images so they draw over them. It then
' sets the end-game text, lays the form out and fills the table. The layout in call_SizeForm
' depends on which widgets are shown and on the form width, which decides whether the news grid of
' last week's transactions appears. Resize runs the layout again, but only after load has finished
' and never during the layout's own size changes.
Option Strict Off
Option Explicit On

Imports System.IO.StringReader
Imports System.Xml.XPath
Imports System.Xml.Serialization
Public Class frmScore

    ''' <summary>
    ''' Stays False until load has done its first layout, so Resize events raised while loading
    ''' don't run call_SizeForm early.
    ''' </summary>
    Dim sfrmReady As Boolean
    ''' <summary>
    ''' Set while call_SizeForm changes Width and Height itself, because those changes raise Resize
    ''' and would otherwise re-enter the layout.
    ''' </summary>
    Dim bDontReloadGraphs As Boolean
    ''' <summary>
    ''' Reused on every ShowNewsGrid call, which clears its columns and rows before refilling it.
    ''' </summary>
    Dim MessageTable As New DataTable
    Dim labPoints() As System.Windows.Forms.Label
    Dim labScore() As System.Windows.Forms.Label
    Dim imgLogo() As System.Windows.Forms.PictureBox

    Private Sub frmScore_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        sfrmReady = False

        ' The loops below index these arrays from 1: up to 5 for scores and logos, and up to 25
        ' for points labels.
        labPoints = ControlArrayUtils.getControlArray(Me, "labPoints", "")
        labScore = ControlArrayUtils.getControlArray(Me, "labScore", "")
        imgLogo = ControlArrayUtils.getControlArray(Me, "imgLogo", "")

        ' Mapping the location through screen coordinates keeps the label in the same visible spot
        ' once its parent becomes imgHeader. Setting Parent alone would shift it by the header's
        ' offset.
        labEndGame.Location = imgHeader.PointToClient(Me.PointToScreen(labEndGame.Location))
        labEndGame.Parent = imgHeader

        Dim i As Short

        For i = 1 To 5
            labScore(i).Location = imgBody.PointToClient(Me.PointToScreen(labScore(i).Location))
            labScore(i).Parent = imgBody
            imgLogo(i).Location = imgBody.PointToClient(Me.PointToScreen(imgLogo(i).Location))
            imgLogo(i).Parent = imgBody
        Next i

        For i = 1 To 25
            labPoints(i).Location = imgBody.PointToClient(Me.PointToScreen(labPoints(i).Location))
            labPoints(i).Parent = imgBody
        Next i

        If GameFile.EndSetting = 1 Then
            labEndGame.Text = "Points Challenge"
        ElseIf GameFile.EndSetting = 2 Then
            ' For example, TurnNum 104 gives Int(2) = 2, so the text reads 48 years remain.
            labEndGame.Text = "Time Based - " & 50 - Int(GameFile.TurnNum / 52) & " years remain"
        ElseIf GameFile.EndSetting = 3 Then
            labEndGame.Text = "Domination"
        End If

        Me.MdiParent = frmBackground
        call_SizeForm()
        sfrmReady = True

        PopulateScoreTable()

    End Sub

    Private Sub frmScore_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If sfrmReady = True And Not bDontReloadGraphs = True Then
            call_SizeForm()
        End If
    End Sub

    Private Sub call_SizeForm()

        DisplayWidgets()

        ' FormYPos adds up the vertical space the widgets take. Top is taken after the tips and
        ' crowd widgets, while the game-leaders space and the final 38 only shrink the height.
        ' With tips and crowd only, Top is 207 and the height is the background height minus 245.
        Dim FormYPos As Short = 0
        FormYPos += 107

        If bWidget_Tips = True Then
            FormYPos += 50

            frmWidgetTips.imgTipBox.Image = frmWidgetTips.Score.Image
        End If

        If bWidget_Crowd = True Then
            FormYPos += 50
        End If

        Me.Left = 0
        Me.Top = FormYPos

        If bWidget_GameLeaders = True Then
            FormYPos += 130
        End If

        FormYPos += 38

        bDontReloadGraphs = True     'resizing calls resize
        Me.Width = frmTopBar.Width
        Me.Height = frmBackground.Height - FormYPos
        bDontReloadGraphs = False

        ' Centres the body image in the space below the header.
        imgBody.Top = Int((Me.Height - imgBody.Height - imgHeader.Height) / 2) + imgHeader.Height

        ' At this width or more the news grid is shown. Its width is Me.Width minus 1014, capped
        ' at 600; at a width of 1500 it is 486. The body and the grid then share three equal gaps,
        ' left of the body, between them and implied after the grid.
        If Me.Width >= 1387 Then
            fraNewsGrid.Top = imgBody.Top
            fraNewsGrid.Width = Me.Width - 1014
            If fraNewsGrid.Width > 600 Then
                fraNewsGrid.Width = 600
            End If
            ' The grid sits 23 pixels narrower than its frame.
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

    End Sub

    ''' <summary>
    ''' Fills the logos and scores for companies 1 to 5, then three award sets. Net profit ranking
    ''' gives 30/18/12 in labPoints 1 to 5. Guest rankings for project types 1 to 4 fill labPoints 6
    ''' to 10, 11 to 15, 16 to 20 and 21 to 25.
    ''' </summary>
    Private Sub PopulateScoreTable()

        Dim lngValue(3) As Long, intCount(3) As Short, intKey(5) As Short, lngBonus(5) As Long
        Dim intTime As Short, intLoop As Short, intSec As Short, lngTemp As Long

        For intLoop = 1 To 5
            ' A missing logo file leaves the picture empty instead of calling FromFile on a path
            ' that doesn't exist.
            If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & CompanyList.Item(intLoop).GetCompanyLogo) = True Then
                imgLogo(intLoop).Image = System.Drawing.Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & CompanyList.Item(intLoop).GetCompanyLogo).Replace("\", "/"))
            Else
                imgLogo(intLoop).Image = Nothing
            End If
            labScore(intLoop).Text = CompanyList.Item(intLoop).Points
        Next intLoop

        'clear old results
        For intLoop = 1 To 5
            ' lngBonus holds net profit per owner and is indexed by ProjectOwner and
            ' AttractionOwner, so owners must lie in 1 to 5.
            lngBonus(intLoop) = 0
        Next intLoop

        'Get project profit points
        For intLoop = 1 To ProjectList.Count
            With ProjectList.Item(intLoop)

                ' Only finished weeks count, 1 to GameWeek - 1; in week 1 the loop runs zero
                ' times.
                For intTime = 1 To GameFile.GameWeek - 1
                    lngBonus(.ProjectOwner) = lngBonus(.ProjectOwner) _
                    + .GetProjectRev_Sales(intTime) _
                    - .GetProjectCosts_Advertising(intTime) _
                    - .GetProjectCosts_GenStaff(intTime) _
                    - .GetProjectCosts_Maint(intTime) _
                    - .GetProjectCosts_Ops(intTime) _
                    - .GetProjectCosts_Service(intTime)
                Next intTime

            End With
        Next intLoop

        'get attraction points
        For intLoop = 1 To AttractionList.Count
            With AttractionList.Item(intLoop)

                For intTime = 1 To GameFile.GameWeek - 1
                    lngBonus(.AttractionOwner) = lngBonus(.AttractionOwner) _
                    + .GetAttractionRev_Sales(intTime) _
                    - .GetAttractionCosts_COGS(intTime)
                Next intTime

            End With
        Next intLoop

        'set default
        For intLoop = 1 To 5
            labPoints(intLoop).Text = "-"
        Next intLoop

        'Easiest to just loop through the list of scores
        For intLoop = 1 To 3
            'Reset values each loop
            lngValue(1) = 0
            ' Each pass picks the largest remaining bonus, awards it and zeroes it so the next
            ' pass finds the runner-up. Only positive profits can win because the search starts at
            ' 0 with a strict test, and ties go to the lower company number. For bonuses 500, -20,
            ' 800, 0 and 300, company 3 gets 30, company 1 gets 18 and company 5 gets 12.
            intCount(1) = 0

            For intSec = 1 To 5
                If lngBonus(intSec) > lngValue(1) Then
                    lngValue(1) = lngBonus(intSec)
                    intCount(1) = intSec
                End If
            Next intSec

            ' If fewer than three companies made a profit, later passes leave intCount(1) at 0 and
            ' award nothing.
            If intCount(1) > 0 Then
                lngBonus(intCount(1)) = 0

                If intLoop = 1 Then
                    labPoints(intCount(1)).Text = "30"
                ElseIf intLoop = 2 Then
                    labPoints(intCount(1)).Text = "18"
                ElseIf intLoop = 3 Then
                    labPoints(intCount(1)).Text = "12"
                End If
            End If
        Next intLoop

        'attractions
        For intTime = 1 To 4

            'Get top 3 competitors
            For intLoop = 1 To 3
                ' The top three are reset for each project type.
                lngValue(intLoop) = 0
                intCount(intLoop) = 0
            Next intLoop

            For intLoop = 1 To ProjectList.Count
                With ProjectList.Item(intLoop)

                    lngTemp = 0

                    If .ProjectType = intTime Then
                        For intSec = 1 To GameFile.GameWeek - 1
                            lngTemp = lngTemp + .GetProjectRev_Guests(intSec)
                        Next intSec

                        ' Keeps the top three sorted in descending order. Each project competes on
                        ' its own, so one owner with several projects of this type can take more
                        ' than one place. A project with zero guests never places.
                        If lngTemp > lngValue(1) Then
                            lngValue(3) = lngValue(2)
                            intCount(3) = intCount(2)
                            lngValue(2) = lngValue(1)
                            intCount(2) = intCount(1)
                            lngValue(1) = lngTemp
                            intCount(1) = .ProjectOwner
                        ElseIf lngTemp > lngValue(2) Then
                            lngValue(3) = lngValue(2)
                            intCount(3) = intCount(2)
                            lngValue(2) = lngTemp
                            intCount(2) = .ProjectOwner
                        ElseIf lngTemp > lngValue(3) Then
                            lngValue(3) = lngTemp
                            intCount(3) = .ProjectOwner
                        End If
                    End If
                End With
            Next intLoop

            ' Type 1 pays 15/9/6, types 2 and 4 pay 5/3/2, and type 3 pays 10/6/4. The points go
            ' to labPoints at 5 times the type plus the owner.
            If intTime = 1 Then
                For intLoop = 1 To 5
                    intKey(intLoop) = 0
                Next intLoop
                ' An unfilled place has owner 0, so its points land in intKey(0), which the
                ' display loop never reads. An owner taking first and third gets 15 + 6 = 21.
                intKey(intCount(1)) = intKey(intCount(1)) + 15
                intKey(intCount(2)) = intKey(intCount(2)) + 9
                intKey(intCount(3)) = intKey(intCount(3)) + 6

                For intLoop = 1 To 5
                    If intKey(intLoop) > 0 Then
                        labPoints(5 + intLoop).Text = intKey(intLoop)
                    Else
                        labPoints(5 + intLoop).Text = "-"
                    End If
                Next intLoop
            ElseIf intTime = 2 Then

                For intLoop = 1 To 5
                    intKey(intLoop) = 0
                Next intLoop
                intKey(intCount(1)) = intKey(intCount(1)) + 5
                intKey(intCount(2)) = intKey(intCount(2)) + 3
                intKey(intCount(3)) = intKey(intCount(3)) + 2

                For intLoop = 1 To 5
                    If intKey(intLoop) > 0 Then
                        labPoints(10 + intLoop).Text = intKey(intLoop)
                    Else
                        labPoints(10 + intLoop).Text = "-"
                    End If
                Next intLoop
            ElseIf intTime = 3 Then

                For intLoop = 1 To 5
                    intKey(intLoop) = 0
                Next intLoop
                intKey(intCount(1)) = intKey(intCount(1)) + 10
                intKey(intCount(2)) = intKey(intCount(2)) + 6
                intKey(intCount(3)) = intKey(intCount(3)) + 4

                For intLoop = 1 To 5
                    If intKey(intLoop) > 0 Then
                        labPoints(15 + intLoop).Text = intKey(intLoop)
                    Else
                        labPoints(15 + intLoop).Text = "-"
                    End If
                Next intLoop
            ElseIf intTime = 4 Then

                For intLoop = 1 To 5
                    intKey(intLoop) = 0
                Next intLoop
                intKey(intCount(1)) = intKey(intCount(1)) + 5
                intKey(intCount(2)) = intKey(intCount(2)) + 3
                intKey(intCount(3)) = intKey(intCount(3)) + 2

                For intLoop = 1 To 5
                    If intKey(intLoop) > 0 Then
                        labPoints(20 + intLoop).Text = intKey(intLoop)
                    Else
                        labPoints(20 + intLoop).Text = "-"
                    End If
                Next intLoop
            End If
        Next intTime

    End Sub


    ''' <summary>
    ''' Rebuilds the grid as one unnamed string column listing the actions of last week's
    ''' transactions. The grid stays hidden while it is rebuilt.
    ''' </summary>
    Public Sub ShowNewsGrid()

        NewsGrid.Visible = False

        MessageTable.Columns.Clear()
        MessageTable.Clear()

        MessageTable.Columns.Add("", GetType(String))
        NewsGridSource.DataSource = MessageTable
        NewsGrid.DataSource = NewsGridSource

        ' The single column is kept 20 pixels narrower than the grid.
        NewsGrid.Columns(0).Width = NewsGrid.Width - 20

        Dim intLoop As Integer
        For intLoop = 1 To TransactionList.Count()
            ' Only transactions stamped with the previous week, GameWeek - 1, are listed.
            If TransactionList.Item(intLoop).GameWeek = GameFile.GameWeek - 1 Then
                MessageTable.Rows.Add(TransactionList.Item(intLoop).GetAction())
            End If
        Next intLoop

        NewsGrid.Visible = True

    End Sub
End Class
