''' <summary>
''' Dialog confirming the end of the current game without closing the application. It centres itself
''' in the background MDI parent and Cancel just closes it. Continue returns the interface to a
''' no-game state: it closes forms through UnloadActiveForms and hides the top bar's game labels and
''' menu buttons. It also disables the top bar's load, create, save and options buttons, releases
''' the global game lists, and deletes the same save-folder files as the application exit.
''' </summary>
Public Class frmExitGame

    Private Sub frmExitGame_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.MdiParent = frmBackground
        Me.Visible = False
        ' Int drops the fraction of half the size gap, so a gap of 301 pixels gives an offset of
        ' 150.
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)
        Me.Visible = True

    End Sub

    Private Sub butCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCancel.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    Private Sub butContinue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butContinue.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        UnloadActiveForms("frmMainMenu")

        frmTopBar.picLogo.BackgroundImage = frmTopBar.imgLogo.BackgroundImage

        frmTopBar.fraTopBarMenu.Visible = False
        frmTopBar.fraUser.Visible = False
        frmTopBar.butLoad.Enabled = False
        frmTopBar.butCreate.Enabled = False
        frmTopBar.butSave.Enabled = False
        frmTopBar.butOptions.Enabled = False

        frmTopBar.cmbPlayers.Visible = False
        frmTopBar.butClipboard.Visible = False
        frmTopBar.labTurn.Visible = False
        frmTopBar.labCompany.Visible = False
        frmTopBar.labMoney.Visible = False
        frmTopBar.labScore.Visible = False
        frmTopBar.butAdvance.Visible = False

        'MENU

        frmTopBar.butHome.Visible = False
        frmTopBar.butBuild.Visible = False
        frmTopBar.butTransactions.Visible = False
        frmTopBar.butManage.Visible = False
        frmTopBar.butFinance.Visible = False
        frmTopBar.butReports.Visible = False
        frmTopBar.butRnD.Visible = False
        frmTopBar.butEmail.Visible = False
        frmTopBar.butScore.Visible = False
        frmTopBar.butAward.Visible = False

        ' Releasing these lists and zeroing PlayerLoaded leaves no game loaded. Unlike the
        ' application exit, bCanQuit is left unchanged and ExitApp is not called, so the program
        ' keeps running.
        Config = Nothing
        AttractionList = Nothing
        CompanyList = Nothing
        ProjectList = Nothing
        TransactionList = Nothing
        PlayerLoaded = 0

        If fileExists(My.Application.Info.DirectoryPath & "\saves\" & "working.pwf") Then

            'Delete the last exit game backup file

            Kill(My.Application.Info.DirectoryPath & "\saves\" & "working.pwf")

        End If

        If fileExists(My.Application.Info.DirectoryPath & "\saves\*.pyr") Then

            Kill(My.Application.Info.DirectoryPath & "\saves\*.pyr")

        End If

    End Sub

End Class
