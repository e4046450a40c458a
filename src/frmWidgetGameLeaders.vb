''' <summary>
''' Shows the five companies in CompanyList ranked by points, each with its logo, score and cash,
''' drawn over the imgHeader picture. SetupWidget must run first: it fills the control arrays and
''' the controls. Its visibility toggle then shows the form, and on the first show Load moves every
''' entry onto the header. UpdateWidget_GameLeaders can be called again later to re-rank and refresh
''' the entries.
''' </summary>
Public Class frmWidgetGameLeaders
    Private labCash() As Label
    Private labScore() As Label
    Private imgLogo() As PictureBox

    Private Sub WidgetGameLeaders_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For x As Short = 1 To 5
            ' Converts the position from form to header coordinates, so each control keeps its
            ' place on screen once reparented; indexes 1 to 5 must exist in every array.
            labScore(x).Location = imgHeader.PointToClient(Me.PointToScreen(labScore(x).Location))
            labScore(x).Parent = imgHeader
            labCash(x).Location = imgHeader.PointToClient(Me.PointToScreen(labCash(x).Location))
            labCash(x).Parent = imgHeader
            imgLogo(x).Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo(x).Location))
            imgLogo(x).Parent = imgHeader
        Next x

        Me.MdiParent = frmBackground
    End Sub

    Public Sub SetupWidget()
        labCash = ControlArrayUtils.getControlArray(Me, "labCash", "")
        labScore = ControlArrayUtils.getControlArray(Me, "labScore", "")
        imgLogo = ControlArrayUtils.getControlArray(Me, "imgLogo", "")

        UpdateWidget_GameLeaders()

        Me.Visible = False
        Me.Visible = True

        Me.Top = modGlobal.TickerTop - 130
        Me.Left = 0

        Me.Width = frmTopBar.Width
    End Sub

    Public Sub UpdateWidget_GameLeaders()
        Dim Score(5) As Short
        Dim Sorder(5) As Short
        For c As Short = 1 To 5
            Score(c) = CompanyList.Item(c).Points
            Sorder(c) = c
        Next c

        ' sort by highest score
        For c As Short = 1 To 5
            ' A descending bubble sort that swaps scores and company indexes together; the strict
            ' less-than keeps ties in list order, so points 3, 7, 5, 0, 0 give Sorder 2, 3, 1, 4,
            ' 5.
            For d As Short = 1 To 4
                If Score(d) < Score(d + 1) Then
                    Dim temp As Short = Score(d)
                    Score(d) = Score(d + 1)
                    Score(d + 1) = temp
                    temp = Sorder(d)
                    Sorder(d) = Sorder(d + 1)
                    Sorder(d + 1) = temp
                End If
            Next d
        Next c


        For x As Short = 1 To 5
            Dim cComp As clsCompany = CompanyList.Item(Sorder(x))


            ' Detaches and disposes the previous logo first, so repeated updates release each
            ' image and its file.
            If imgLogo(x).Image IsNot Nothing Then
                Dim oldImage As Image = imgLogo(x).Image
                imgLogo(x).Image = Nothing
                oldImage.Dispose()
            End If

            ' A missing logo file leaves the slot blank instead of throwing.
            If fileExists(My.Application.Info.DirectoryPath & "\graphics\logos\" & cComp.GetCompanyLogo) Then
                imgLogo(x).Image = Image.FromFile((My.Application.Info.DirectoryPath & "\graphics\logos\" & cComp.GetCompanyLogo()).Replace("\", "/"))
            Else
                imgLogo(x).Image = Nothing
            End If

            labScore(x).Text = cComp.Points
            labCash(x).Text = "$" & Format(cComp.Money, "#,##0")

            cComp = Nothing
        Next x

        imgHeader.Width = frmTopBar.Width
        Me.BringToFront()
    End Sub

End Class
