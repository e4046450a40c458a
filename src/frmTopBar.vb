''' <summary>
''' Navigation bar docked at the top of frmBackground, 107 pixels high. Before a game it shows only
''' the logo and Exit (the state frmExitGame restores); frmLoadGame puts it in its in-game state.
''' </summary>
Public Class frmTopBar

    Public Sub New()
        InitializeComponent()
        ' Parented before it is shown: Mono runs a shown form's Load again when its MdiParent is set.
        Me.MdiParent = frmBackground
    End Sub

    Private Sub frmTopBar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Dock = DockStyle.Top
        Me.Height = 107

    End Sub

    ''' <summary>
    ''' Shows a form of the game, parented first, since Mono runs a shown form's Load again when
    ''' its MdiParent is set there, and messages for the first window then reach a closed form.
    ''' </summary>
    Private Sub Open(ByVal form As Form)

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        form.MdiParent = frmBackground
        form.Show()

    End Sub

    ''' <summary>
    ''' Opens a page as the code opens pages: every other page is closed first, then it is shown.
    ''' </summary>
    Private Sub ShowPage(ByVal page As Form)

        UnloadActiveForms(page.Name)
        Open(page)

    End Sub

#Region "Pages"

    Private Sub butHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butHome.Click
        ShowPage(frmHome)
        frmHome.UpdateHome()
    End Sub

    Private Sub butBuild_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butBuild.Click
        ShowPage(frmBuild)
    End Sub

    Private Sub butManage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butManage.Click
        ShowPage(frmManage)
    End Sub

    Private Sub butRnD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butRnD.Click
        ShowPage(frmRnD)
    End Sub

    Private Sub butTransactions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butTransactions.Click
        ShowPage(frmTransactions)
    End Sub

    ''' <summary>The company's finances are the reports page's weekly financial report.</summary>
    Private Sub butFinance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butFinance.Click
        ShowPage(frmReports)
        frmReports.cmbReport.SelectedIndex = 3
    End Sub

    Private Sub butReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butReports.Click
        ShowPage(frmReports)
    End Sub

    Private Sub butScore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butScore.Click
        ShowPage(frmScore)
    End Sub

    Private Sub butAward_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAward.Click
        ShowPage(frmAward)
    End Sub

    Private Sub butEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butEmail.Click
        ShowPage(frmEmail)
        frmEmail.ShowEmail()
    End Sub

    Private Sub butClipboard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClipboard.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        frmNotes.ShowNotes()
    End Sub

#End Region

#Region "File"

    ''' <summary>Games are loaded from the main menu, so Load leaves this game for it.</summary>
    Private Sub butLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butLoad.Click
        Open(frmExitGame)
    End Sub

    Private Sub butCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCreate.Click
        Open(frmCreateNew)
    End Sub

    ''' <summary>The demo does not save: it offers the store instead.</summary>
    Private Sub butSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSave.Click
        If IsDemo Then
            Open(frmDemo)
        Else
            PlayNonLoopSound(True, "\audio\interface\beep.wav")
            StoreBinary(My.Application.Info.DirectoryPath & "\saves\" & GameFile.GetSaveName() & ".pwf")
        End If
    End Sub

    Private Sub butOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butOptions.Click
        Open(frmOptions)
    End Sub

    Private Sub butExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butExit.Click
        Open(frmExitApp)
    End Sub

    Private Sub picLogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLogo.Click
        Open(frmCredits)
    End Sub

#End Region

    ''' <summary>
    ''' In a hot-seat game the players take the bar in turn: the chosen company becomes the loaded
    ''' one, as frmLoadGame does, however the choice is made (Mono raises no
    ''' SelectionChangeCommitted for the keyboard). The list is shown only once a company is loaded.
    ''' </summary>
    Private Sub cmbPlayers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPlayers.SelectedIndexChanged
        If cmbPlayers.Visible AndAlso cmbPlayers.SelectedIndex >= 0 AndAlso CShort(cmbPlayers.SelectedValue) <> CompanyLoaded Then
            frmLoadGame.LoadCompany(CShort(cmbPlayers.SelectedValue))
        End If
    End Sub

    ''' <summary>
    ''' One advance runs GameFile.TurnSpeed weeks. Each week the AI decides on what it has seen of
    ''' the weeks before, then the guests come (income) and the world ages (costs and interest);
    ''' week 53 is the year-end turn. TurnNum counts the weeks of play, so a 50-year game ends on
    ''' turn 2600.
    ''' </summary>
    Private Sub butAdvance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAdvance.Click

        Dim iWeek As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        butAdvance.Enabled = False
        UnloadActiveForms("frmHome")

        With frmPopup
            .Show()
            .imgProgressBar.Width = 0
            .imgProgressBar.Visible = True
            iProgress = 5 * GameFile.TurnSpeed + 1
            iIncrements = 0
        End With

        For iWeek = 1 To GameFile.TurnSpeed
            If GameFile.TurnNum = -1 Then Exit For
            frmPopup.labMessage.Text = "Advancing Week"
            PSDoevents()
            If GameFile.GameWeek = 53 Then
                EndYear()
            Else
                ResolveTurn()
                SimWeek.InitializeSim()
                AgeWorld()
                GameFile.GameWeek = GameFile.GameWeek + 1
            End If
            If GameFile.TurnNum <> -1 And GameFile.GameWeek <> 53 Then GameFile.TurnNum = GameFile.TurnNum + 1
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next iWeek

        frmPopup.Close()
        butAdvance.Enabled = True

        ShowDate()
        frmHome.MdiParent = frmBackground
        frmHome.Show()
        frmHome.UpdateHome()
        DisplayWidgets()

    End Sub

End Class
