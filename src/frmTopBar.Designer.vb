<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTopBar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTopBar))
        Me.picLogo = New System.Windows.Forms.PictureBox()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.fraTopBarMenu = New System.Windows.Forms.Panel()
        Me.fraUser = New System.Windows.Forms.Panel()
        Me.imgSmallLogo = New System.Windows.Forms.PictureBox()
        Me.butLoad = New System.Windows.Forms.Button()
        Me.butCreate = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.butOptions = New System.Windows.Forms.Button()
        Me.labCompany = New System.Windows.Forms.Label()
        Me.labMoney = New System.Windows.Forms.Label()
        Me.labScore = New System.Windows.Forms.Label()
        Me.labTurn = New System.Windows.Forms.Label()
        Me.cmbPlayers = New System.Windows.Forms.ComboBox()
        Me.butClipboard = New System.Windows.Forms.Button()
        Me.butAdvance = New System.Windows.Forms.Button()
        Me.butExit = New System.Windows.Forms.Button()
        Me.butHome = New System.Windows.Forms.Button()
        Me.butBuild = New System.Windows.Forms.Button()
        Me.butManage = New System.Windows.Forms.Button()
        Me.butRnD = New System.Windows.Forms.Button()
        Me.butTransactions = New System.Windows.Forms.Button()
        Me.butFinance = New System.Windows.Forms.Button()
        Me.butReports = New System.Windows.Forms.Button()
        Me.butScore = New System.Windows.Forms.Button()
        Me.butAward = New System.Windows.Forms.Button()
        Me.butEmail = New System.Windows.Forms.Button()
        Me.fraTopBarMenu.SuspendLayout()
        Me.fraUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'picLogo
        '
        Me.picLogo.BackgroundImage = CType(resources.GetObject("picLogo.BackgroundImage"), System.Drawing.Image)
        Me.picLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picLogo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picLogo.Location = New System.Drawing.Point(0, 0)
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New System.Drawing.Size(150, 107)
        Me.picLogo.TabStop = False
        '
        'imgLogo
        '
        Me.imgLogo.BackgroundImage = CType(resources.GetObject("imgLogo.BackgroundImage"), System.Drawing.Image)
        Me.imgLogo.Location = New System.Drawing.Point(0, 0)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(150, 107)
        Me.imgLogo.TabStop = False
        Me.imgLogo.Visible = False
        '
        'fraTopBarMenu
        '
        Me.fraTopBarMenu.Controls.Add(Me.butLoad)
        Me.fraTopBarMenu.Controls.Add(Me.butCreate)
        Me.fraTopBarMenu.Controls.Add(Me.butSave)
        Me.fraTopBarMenu.Controls.Add(Me.butOptions)
        Me.fraTopBarMenu.Location = New System.Drawing.Point(156, 4)
        Me.fraTopBarMenu.Name = "fraTopBarMenu"
        Me.fraTopBarMenu.Size = New System.Drawing.Size(340, 28)
        Me.fraTopBarMenu.Visible = False
        '
        'fraUser
        '
        Me.fraUser.Controls.Add(Me.imgSmallLogo)
        Me.fraUser.Controls.Add(Me.labCompany)
        Me.fraUser.Controls.Add(Me.labMoney)
        Me.fraUser.Controls.Add(Me.labScore)
        Me.fraUser.Controls.Add(Me.labTurn)
        Me.fraUser.Location = New System.Drawing.Point(156, 36)
        Me.fraUser.Name = "fraUser"
        Me.fraUser.Size = New System.Drawing.Size(340, 68)
        Me.fraUser.Visible = False
        '
        'imgSmallLogo
        '
        Me.imgSmallLogo.Location = New System.Drawing.Point(0, 2)
        Me.imgSmallLogo.Name = "imgSmallLogo"
        Me.imgSmallLogo.Size = New System.Drawing.Size(64, 64)
        Me.imgSmallLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgSmallLogo.TabStop = False
        '
        'butLoad
        '
        Me.butLoad.Location = New System.Drawing.Point(0, 2)
        Me.butLoad.Name = "butLoad"
        Me.butLoad.Size = New System.Drawing.Size(80, 24)
        Me.butLoad.Text = "Load"
        Me.butLoad.BackColor = System.Drawing.SystemColors.Control
        Me.butLoad.UseVisualStyleBackColor = True
        Me.butLoad.Enabled = False
        '
        'butCreate
        '
        Me.butCreate.Location = New System.Drawing.Point(84, 2)
        Me.butCreate.Name = "butCreate"
        Me.butCreate.Size = New System.Drawing.Size(80, 24)
        Me.butCreate.Text = "New"
        Me.butCreate.BackColor = System.Drawing.SystemColors.Control
        Me.butCreate.UseVisualStyleBackColor = True
        Me.butCreate.Enabled = False
        '
        'butSave
        '
        Me.butSave.Location = New System.Drawing.Point(168, 2)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(80, 24)
        Me.butSave.Text = "Save"
        Me.butSave.BackColor = System.Drawing.SystemColors.Control
        Me.butSave.UseVisualStyleBackColor = True
        Me.butSave.Enabled = False
        '
        'butOptions
        '
        Me.butOptions.Location = New System.Drawing.Point(252, 2)
        Me.butOptions.Name = "butOptions"
        Me.butOptions.Size = New System.Drawing.Size(80, 24)
        Me.butOptions.Text = "Options"
        Me.butOptions.BackColor = System.Drawing.SystemColors.Control
        Me.butOptions.UseVisualStyleBackColor = True
        Me.butOptions.Enabled = False
        '
        'labCompany
        '
        Me.labCompany.ForeColor = System.Drawing.Color.White
        Me.labCompany.Location = New System.Drawing.Point(70, 2)
        Me.labCompany.Name = "labCompany"
        Me.labCompany.Size = New System.Drawing.Size(270, 16)
        Me.labCompany.Visible = False
        '
        'labMoney
        '
        Me.labMoney.ForeColor = System.Drawing.Color.White
        Me.labMoney.Location = New System.Drawing.Point(70, 18)
        Me.labMoney.Name = "labMoney"
        Me.labMoney.Size = New System.Drawing.Size(270, 16)
        Me.labMoney.Visible = False
        '
        'labScore
        '
        Me.labScore.ForeColor = System.Drawing.Color.White
        Me.labScore.Location = New System.Drawing.Point(70, 34)
        Me.labScore.Name = "labScore"
        Me.labScore.Size = New System.Drawing.Size(270, 16)
        Me.labScore.Visible = False
        '
        'labTurn
        '
        Me.labTurn.ForeColor = System.Drawing.Color.White
        Me.labTurn.Location = New System.Drawing.Point(70, 50)
        Me.labTurn.Name = "labTurn"
        Me.labTurn.Size = New System.Drawing.Size(270, 16)
        Me.labTurn.Visible = False
        '
        'cmbPlayers
        '
        Me.cmbPlayers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayers.Location = New System.Drawing.Point(500, 6)
        Me.cmbPlayers.Name = "cmbPlayers"
        Me.cmbPlayers.Size = New System.Drawing.Size(160, 21)
        Me.cmbPlayers.Visible = False
        '
        'butClipboard
        '
        Me.butClipboard.Location = New System.Drawing.Point(500, 40)
        Me.butClipboard.Name = "butClipboard"
        Me.butClipboard.Size = New System.Drawing.Size(78, 24)
        Me.butClipboard.Text = "Notes"
        Me.butClipboard.BackColor = System.Drawing.SystemColors.Control
        Me.butClipboard.UseVisualStyleBackColor = True
        Me.butClipboard.Visible = False
        '
        'butAdvance
        '
        Me.butAdvance.Location = New System.Drawing.Point(582, 40)
        Me.butAdvance.Name = "butAdvance"
        Me.butAdvance.Size = New System.Drawing.Size(78, 24)
        Me.butAdvance.Text = "Advance"
        Me.butAdvance.BackColor = System.Drawing.SystemColors.Control
        Me.butAdvance.UseVisualStyleBackColor = True
        Me.butAdvance.Visible = False
        '
        'butExit
        '
        Me.butExit.Location = New System.Drawing.Point(582, 76)
        Me.butExit.Name = "butExit"
        Me.butExit.Size = New System.Drawing.Size(78, 24)
        Me.butExit.Text = "Exit"
        Me.butExit.BackColor = System.Drawing.SystemColors.Control
        Me.butExit.UseVisualStyleBackColor = True
        '
        'butHome
        '
        Me.butHome.Location = New System.Drawing.Point(666, 6)
        Me.butHome.Name = "butHome"
        Me.butHome.Size = New System.Drawing.Size(66, 24)
        Me.butHome.Text = "Home"
        Me.butHome.BackColor = System.Drawing.SystemColors.Control
        Me.butHome.UseVisualStyleBackColor = True
        Me.butHome.Visible = False
        '
        'butBuild
        '
        Me.butBuild.Location = New System.Drawing.Point(736, 6)
        Me.butBuild.Name = "butBuild"
        Me.butBuild.Size = New System.Drawing.Size(66, 24)
        Me.butBuild.Text = "Build"
        Me.butBuild.BackColor = System.Drawing.SystemColors.Control
        Me.butBuild.UseVisualStyleBackColor = True
        Me.butBuild.Visible = False
        '
        'butManage
        '
        Me.butManage.Location = New System.Drawing.Point(806, 6)
        Me.butManage.Name = "butManage"
        Me.butManage.Size = New System.Drawing.Size(66, 24)
        Me.butManage.Text = "Manage"
        Me.butManage.BackColor = System.Drawing.SystemColors.Control
        Me.butManage.UseVisualStyleBackColor = True
        Me.butManage.Visible = False
        '
        'butRnD
        '
        Me.butRnD.Location = New System.Drawing.Point(876, 6)
        Me.butRnD.Name = "butRnD"
        Me.butRnD.Size = New System.Drawing.Size(66, 24)
        Me.butRnD.Text = "R&&D"
        Me.butRnD.BackColor = System.Drawing.SystemColors.Control
        Me.butRnD.UseVisualStyleBackColor = True
        Me.butRnD.Visible = False
        '
        'butTransactions
        '
        Me.butTransactions.Location = New System.Drawing.Point(946, 6)
        Me.butTransactions.Name = "butTransactions"
        Me.butTransactions.Size = New System.Drawing.Size(66, 24)
        Me.butTransactions.Text = "Transactions"
        Me.butTransactions.BackColor = System.Drawing.SystemColors.Control
        Me.butTransactions.UseVisualStyleBackColor = True
        Me.butTransactions.Visible = False
        '
        'butFinance
        '
        Me.butFinance.Location = New System.Drawing.Point(666, 40)
        Me.butFinance.Name = "butFinance"
        Me.butFinance.Size = New System.Drawing.Size(66, 24)
        Me.butFinance.Text = "Finance"
        Me.butFinance.BackColor = System.Drawing.SystemColors.Control
        Me.butFinance.UseVisualStyleBackColor = True
        Me.butFinance.Visible = False
        '
        'butReports
        '
        Me.butReports.Location = New System.Drawing.Point(736, 40)
        Me.butReports.Name = "butReports"
        Me.butReports.Size = New System.Drawing.Size(66, 24)
        Me.butReports.Text = "Reports"
        Me.butReports.BackColor = System.Drawing.SystemColors.Control
        Me.butReports.UseVisualStyleBackColor = True
        Me.butReports.Visible = False
        '
        'butScore
        '
        Me.butScore.Location = New System.Drawing.Point(806, 40)
        Me.butScore.Name = "butScore"
        Me.butScore.Size = New System.Drawing.Size(66, 24)
        Me.butScore.Text = "Score"
        Me.butScore.BackColor = System.Drawing.SystemColors.Control
        Me.butScore.UseVisualStyleBackColor = True
        Me.butScore.Visible = False
        '
        'butAward
        '
        Me.butAward.Location = New System.Drawing.Point(876, 40)
        Me.butAward.Name = "butAward"
        Me.butAward.Size = New System.Drawing.Size(66, 24)
        Me.butAward.Text = "Awards"
        Me.butAward.BackColor = System.Drawing.SystemColors.Control
        Me.butAward.UseVisualStyleBackColor = True
        Me.butAward.Visible = False
        '
        'butEmail
        '
        Me.butEmail.Location = New System.Drawing.Point(946, 40)
        Me.butEmail.Name = "butEmail"
        Me.butEmail.Size = New System.Drawing.Size(66, 24)
        Me.butEmail.Text = "E-mail"
        Me.butEmail.BackColor = System.Drawing.SystemColors.Control
        Me.butEmail.UseVisualStyleBackColor = True
        Me.butEmail.Visible = False
        '
        'frmTopBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1018, 107)
        Me.Controls.Add(Me.picLogo)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.fraTopBarMenu)
        Me.Controls.Add(Me.fraUser)
        Me.Controls.Add(Me.cmbPlayers)
        Me.Controls.Add(Me.butClipboard)
        Me.Controls.Add(Me.butAdvance)
        Me.Controls.Add(Me.butExit)
        Me.Controls.Add(Me.butHome)
        Me.Controls.Add(Me.butBuild)
        Me.Controls.Add(Me.butManage)
        Me.Controls.Add(Me.butRnD)
        Me.Controls.Add(Me.butTransactions)
        Me.Controls.Add(Me.butFinance)
        Me.Controls.Add(Me.butReports)
        Me.Controls.Add(Me.butScore)
        Me.Controls.Add(Me.butAward)
        Me.Controls.Add(Me.butEmail)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTopBar"
        Me.fraTopBarMenu.ResumeLayout(False)
        Me.fraUser.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents fraTopBarMenu As System.Windows.Forms.Panel
    Friend WithEvents fraUser As System.Windows.Forms.Panel
    Friend WithEvents imgSmallLogo As System.Windows.Forms.PictureBox
    Friend WithEvents butLoad As System.Windows.Forms.Button
    Friend WithEvents butCreate As System.Windows.Forms.Button
    Friend WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents butOptions As System.Windows.Forms.Button
    Friend WithEvents labCompany As System.Windows.Forms.Label
    Friend WithEvents labMoney As System.Windows.Forms.Label
    Friend WithEvents labScore As System.Windows.Forms.Label
    Friend WithEvents labTurn As System.Windows.Forms.Label
    Friend WithEvents cmbPlayers As System.Windows.Forms.ComboBox
    Friend WithEvents butClipboard As System.Windows.Forms.Button
    Friend WithEvents butAdvance As System.Windows.Forms.Button
    Friend WithEvents butExit As System.Windows.Forms.Button
    Friend WithEvents butHome As System.Windows.Forms.Button
    Friend WithEvents butBuild As System.Windows.Forms.Button
    Friend WithEvents butManage As System.Windows.Forms.Button
    Friend WithEvents butRnD As System.Windows.Forms.Button
    Friend WithEvents butTransactions As System.Windows.Forms.Button
    Friend WithEvents butFinance As System.Windows.Forms.Button
    Friend WithEvents butReports As System.Windows.Forms.Button
    Friend WithEvents butScore As System.Windows.Forms.Button
    Friend WithEvents butAward As System.Windows.Forms.Button
    Friend WithEvents butEmail As System.Windows.Forms.Button
End Class
