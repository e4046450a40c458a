''' <summary>
''' Shown after a game is loaded or made: offers the game's human companies. In a regular
''' multiplayer game the company's password is asked for, and the master password opens the game
''' master's screen. A choice loads the company and puts the top bar in its in-game state.
''' </summary>
Public Class frmLoadGame

    Public Sub New()
        InitializeComponent()
        ' Parented before it is shown: Mono runs a shown form's Load again when its MdiParent is set.
        Me.MdiParent = frmBackground
    End Sub

    Private Sub frmLoadGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iCounter As Short
        Dim Humans As New ArrayList

        Me.Left = Int((frmBackground.ClientSize.Width - Me.Width) / 2)
        Me.Top = Int((frmBackground.ClientSize.Height - Me.Height) / 2)

        ' A missing save leaves no companies behind it, and the main menu stays as it was.
        If CompanyList.Count = 0 Then
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If

        For iCounter = 1 To CompanyList.Count
            If CompanyList.Item(iCounter).IsHuman Then
                Humans.Add(New ValueDescriptionPair(CompanyList.Item(iCounter).CompanyID, CompanyList.Item(iCounter).GetCompanyName))
            End If
        Next iCounter
        cmbCompany.DisplayMember = "Description"
        cmbCompany.ValueMember = "Value"
        cmbCompany.DataSource = Humans
        frmTopBar.cmbPlayers.DisplayMember = "Description"
        frmTopBar.cmbPlayers.ValueMember = "Value"
        frmTopBar.cmbPlayers.DataSource = Humans.Clone()

        labPassword.Visible = GameFile.IsMPReg
        txtPassword.Visible = GameFile.IsMPReg
        butMaster.Visible = GameFile.IsMPReg

    End Sub

    Private Sub cmbCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCompany.SelectedIndexChanged

        Dim sLogo As String

        If cmbCompany.SelectedIndex < 0 Then Exit Sub
        sLogo = My.Application.Info.DirectoryPath & "\graphics\logos\" & CompanyList.Item(CShort(cmbCompany.SelectedValue)).GetCompanyLogo
        If CompanyList.Item(CShort(cmbCompany.SelectedValue)).GetCompanyLogo <> "" And fileExists(sLogo) Then
            imgCompanyLogo.Image = Image.FromFile(sLogo.Replace("\", "/"))
        Else
            imgCompanyLogo.Image = Nothing
        End If

    End Sub

    Private Sub butContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butContinue.Click

        Dim iCompany As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If cmbCompany.SelectedIndex < 0 Then Exit Sub
        iCompany = CShort(cmbCompany.SelectedValue)
        If GameFile.IsMPReg And txtPassword.Text <> CompanyList.Item(iCompany).GetCompanyPassword Then
            MsgBox("The password is not correct for this company.", MsgBoxStyle.Exclamation, "Password")
            Exit Sub
        End If
        Me.Close()
        LoadCompany(iCompany)

    End Sub

    Private Sub butMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butMaster.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If txtPassword.Text <> GameFile.GetMasterPassword Then
            MsgBox("The password is not correct for the game master.", MsgBoxStyle.Exclamation, "Password")
            Exit Sub
        End If
        Me.Close()
        frmGameMaster.MdiParent = frmBackground
        frmGameMaster.Show()

    End Sub

    ''' <summary>
    ''' Makes the company the loaded one, puts the top bar in its in-game state (the inverse of
    ''' what frmExitGame does) and opens the home page. The top bar's player list calls this too.
    ''' </summary>
    Public Sub LoadCompany(ByVal iCompany As Short)

        CompanyLoaded = iCompany
        PlayerLoaded = iCompany

        With frmTopBar
            .fraTopBarMenu.Visible = True
            .fraUser.Visible = True
            .butLoad.Enabled = True
            .butCreate.Enabled = True
            .butSave.Enabled = True
            .butOptions.Enabled = True

            .cmbPlayers.Visible = GameFile.IsMPHot
            .cmbPlayers.SelectedValue = iCompany
            .butClipboard.Visible = True
            .labTurn.Visible = True
            .labCompany.Visible = True
            .labMoney.Visible = True
            .labScore.Visible = True
            .butAdvance.Visible = True

            .butHome.Visible = True
            .butBuild.Visible = True
            .butTransactions.Visible = True
            .butManage.Visible = True
            .butFinance.Visible = True
            .butReports.Visible = True
            .butRnD.Visible = True
            .butEmail.Visible = True
            .butScore.Visible = True
            .butAward.Visible = True
        End With

        ShowDate()
        frmTopBar.picLogo.BackgroundImage = frmTopBar.imgSmallLogo.Image

        UnloadActiveForms("frmHome")
        frmHome.MdiParent = frmBackground
        frmHome.Show()
        frmHome.BringToFront()
        frmHome.UpdateHome()

    End Sub

End Class
