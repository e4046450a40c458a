<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoadGame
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
        Me.labTitle = New System.Windows.Forms.Label()
        Me.cmbCompany = New System.Windows.Forms.ComboBox()
        Me.imgCompanyLogo = New System.Windows.Forms.PictureBox()
        Me.labPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.butContinue = New System.Windows.Forms.Button()
        Me.butMaster = New System.Windows.Forms.Button()
        CType(Me.imgCompanyLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labTitle
        '
        Me.labTitle.ForeColor = System.Drawing.Color.White
        Me.labTitle.Location = New System.Drawing.Point(30, 30)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(490, 20)
        Me.labTitle.Text = "Choose your company"
        '
        'cmbCompany
        '
        Me.cmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompany.Location = New System.Drawing.Point(30, 60)
        Me.cmbCompany.Name = "cmbCompany"
        Me.cmbCompany.Size = New System.Drawing.Size(300, 21)
        Me.cmbCompany.TabIndex = 0
        '
        'imgCompanyLogo
        '
        Me.imgCompanyLogo.Location = New System.Drawing.Point(360, 60)
        Me.imgCompanyLogo.Name = "imgCompanyLogo"
        Me.imgCompanyLogo.Size = New System.Drawing.Size(160, 160)
        Me.imgCompanyLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgCompanyLogo.TabStop = False
        '
        'labPassword
        '
        Me.labPassword.ForeColor = System.Drawing.Color.White
        Me.labPassword.Location = New System.Drawing.Point(30, 110)
        Me.labPassword.Name = "labPassword"
        Me.labPassword.Size = New System.Drawing.Size(300, 20)
        Me.labPassword.Text = "Password"
        Me.labPassword.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(30, 130)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(300, 20)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.Visible = False
        '
        'butContinue
        '
        Me.butContinue.Location = New System.Drawing.Point(295, 299)
        Me.butContinue.Name = "butContinue"
        Me.butContinue.Size = New System.Drawing.Size(101, 24)
        Me.butContinue.TabIndex = 2
        Me.butContinue.Text = "Continue"
        Me.butContinue.BackColor = System.Drawing.SystemColors.Control
        Me.butContinue.UseVisualStyleBackColor = True
        '
        'butMaster
        '
        Me.butMaster.Location = New System.Drawing.Point(414, 299)
        Me.butMaster.Name = "butMaster"
        Me.butMaster.Size = New System.Drawing.Size(101, 24)
        Me.butMaster.TabIndex = 3
        Me.butMaster.Text = "Game Master"
        Me.butMaster.BackColor = System.Drawing.SystemColors.Control
        Me.butMaster.UseVisualStyleBackColor = True
        Me.butMaster.Visible = False
        '
        'frmLoadGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(553, 341)
        Me.Controls.Add(Me.labTitle)
        Me.Controls.Add(Me.cmbCompany)
        Me.Controls.Add(Me.imgCompanyLogo)
        Me.Controls.Add(Me.labPassword)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.butContinue)
        Me.Controls.Add(Me.butMaster)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmLoadGame"
        CType(Me.imgCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents cmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents imgCompanyLogo As System.Windows.Forms.PictureBox
    Friend WithEvents labPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents butContinue As System.Windows.Forms.Button
    Friend WithEvents butMaster As System.Windows.Forms.Button
End Class
