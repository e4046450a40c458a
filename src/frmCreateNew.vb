''' <summary>
''' Offers a choice between cancelling, which beeps and closes the form, and continuing to a new
''' game. Continuing beeps, calls UnloadActiveForms with "frmMainMenu", locks down frmTopBar, clears
''' the shared game data and the PlayerLoaded flag, deletes save files, and only then opens
''' frmCreate. On load the form becomes an MDI child of frmBackground.
''' </summary>
Public Class frmCreateNew

    '// Form Load
    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '// Mdi Parent
        Me.MdiParent = frmBackground

        '// Hide Form
        Me.Visible = False

        '// Show Form
        Me.Visible = True

    End Sub

    '// Close form
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click

        '// Sound
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        '// Close
        Me.Close()

    End Sub

    '// Continue
    Private Sub butContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butContinue.Click

        '// Sound
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        '// Unload forms
        UnloadActiveForms("frmMainMenu")

        '// Update form
        With frmTopBar
            ' Every top-bar menu, status label and game button is hidden or disabled, so none can
            ' act on the game data cleared below.
            .fraTopBarMenu.Visible = False
            .fraUser.Visible = False
            .butLoad.Enabled = False
            .butCreate.Enabled = False
            .butSave.Enabled = False
            .butOptions.Enabled = False
            .cmbPlayers.Visible = False
            .butClipboard.Visible = False
            .labTurn.Visible = False
            .labCompany.Visible = False
            .labMoney.Visible = False
            .labScore.Visible = False
            .butAdvance.Visible = False
            .butHome.Visible = False
            .butBuild.Visible = False
            .butFinance.Visible = False
            .butTransactions.Visible = False
            .butManage.Visible = False
            .butReports.Visible = False
            .butRnD.Visible = False
            .butEmail.Visible = False
            .butScore.Visible = False
            .butAward.Visible = False
        End With

        '// Unload config
        Config = Nothing
        ' These shared objects stay Nothing until other code assigns them again, so any use before
        ' that fails.
        AttractionList = Nothing
        CompanyList = Nothing
        ProjectList = Nothing
        TransactionList = Nothing

        '// Player loaded
        PlayerLoaded = False

        '// Delete any saved games
        If (fileExists(My.Application.Info.DirectoryPath & "\saves\working.pwf")) Then
            ' The check comes first because Kill raises an error when no file matches.
            FileSystem.Kill(My.Application.Info.DirectoryPath & "\saves\working.pwf")
        End If

        '// Delete any .pyr files
        If (fileExists(My.Application.Info.DirectoryPath & "\saves\*.pyr")) Then
            ' The wildcard lets one Kill call remove every matching .pyr file at once.
            FileSystem.Kill(My.Application.Info.DirectoryPath & "\saves\*.pyr")
        End If

        ' This runs last, so the creation screen opens only after all the old state has been
        ' cleared.
        frmCreate.Show()

    End Sub

End Class
