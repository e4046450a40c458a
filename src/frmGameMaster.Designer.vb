<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGameMaster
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGameMaster))
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.butSave = New System.Windows.Forms.Button()
        Me.imgBody = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.butUpdate = New System.Windows.Forms.Button()
        Me.butEmail = New System.Windows.Forms.Button()
        Me.txtFTPSite = New System.Windows.Forms.TextBox()
        Me.txtFTPUser = New System.Windows.Forms.TextBox()
        Me.txtFTPPassword = New System.Windows.Forms.TextBox()
        Me.butDownload = New System.Windows.Forms.Button()
        Me.txtMaxVisitors = New System.Windows.Forms.TextBox()
        Me.cmbGameSpeed = New System.Windows.Forms.ComboBox()
        Me.txtLandCost = New System.Windows.Forms.TextBox()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(233, 374)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(141, 20)
        Me.txtPassword.TabIndex = 322
        Me.txtPassword.Text = "password"
        '
        'butSave
        '
        Me.butSave.FlatAppearance.BorderSize = 0
        Me.butSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butSave.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSave.Location = New System.Drawing.Point(574, 266)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(139, 21)
        Me.butSave.TabIndex = 688
        Me.butSave.Text = "Save Information"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'imgBody
        '
        Me.imgBody.BackColor = System.Drawing.Color.Transparent
        Me.imgBody.BackgroundImage = CType(resources.GetObject("imgBody.BackgroundImage"), System.Drawing.Image)
        Me.imgBody.Location = New System.Drawing.Point(0, 187)
        Me.imgBody.Name = "imgBody"
        Me.imgBody.Size = New System.Drawing.Size(1014, 358)
        Me.imgBody.TabIndex = 706
        Me.imgBody.TabStop = False
        '
        'imgHeader
        '
        Me.imgHeader.BackColor = System.Drawing.Color.Transparent
        Me.imgHeader.BackgroundImage = CType(resources.GetObject("imgHeader.BackgroundImage"), System.Drawing.Image)
        Me.imgHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeader.Image = CType(resources.GetObject("imgHeader.Image"), System.Drawing.Image)
        Me.imgHeader.Location = New System.Drawing.Point(0, 0)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(1014, 180)
        Me.imgHeader.TabIndex = 705
        Me.imgHeader.TabStop = False
        '
        'butUpdate
        '
        Me.butUpdate.FlatAppearance.BorderSize = 0
        Me.butUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butUpdate.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butUpdate.Location = New System.Drawing.Point(574, 345)
        Me.butUpdate.Name = "butUpdate"
        Me.butUpdate.Size = New System.Drawing.Size(139, 21)
        Me.butUpdate.TabIndex = 707
        Me.butUpdate.Text = "Update Game Files"
        Me.butUpdate.UseVisualStyleBackColor = True
        '
        'butEmail
        '
        Me.butEmail.FlatAppearance.BorderSize = 0
        Me.butEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butEmail.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butEmail.Location = New System.Drawing.Point(574, 385)
        Me.butEmail.Name = "butEmail"
        Me.butEmail.Size = New System.Drawing.Size(139, 21)
        Me.butEmail.TabIndex = 708
        Me.butEmail.Text = "Check E-Mail"
        Me.butEmail.UseVisualStyleBackColor = True
        '
        'txtFTPSite
        '
        Me.txtFTPSite.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFTPSite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFTPSite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFTPSite.Location = New System.Drawing.Point(219, 424)
        Me.txtFTPSite.Name = "txtFTPSite"
        Me.txtFTPSite.Size = New System.Drawing.Size(210, 20)
        Me.txtFTPSite.TabIndex = 709
        Me.txtFTPSite.Text = "FTP"
        '
        'txtFTPUser
        '
        Me.txtFTPUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFTPUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFTPUser.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFTPUser.Location = New System.Drawing.Point(194, 447)
        Me.txtFTPUser.Name = "txtFTPUser"
        Me.txtFTPUser.Size = New System.Drawing.Size(141, 20)
        Me.txtFTPUser.TabIndex = 710
        Me.txtFTPUser.Text = "user"
        '
        'txtFTPPassword
        '
        Me.txtFTPPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFTPPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFTPPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFTPPassword.Location = New System.Drawing.Point(194, 470)
        Me.txtFTPPassword.Name = "txtFTPPassword"
        Me.txtFTPPassword.Size = New System.Drawing.Size(141, 20)
        Me.txtFTPPassword.TabIndex = 711
        Me.txtFTPPassword.Text = "password"
        '
        'butDownload
        '
        Me.butDownload.FlatAppearance.BorderSize = 0
        Me.butDownload.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDownload.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDownload.Location = New System.Drawing.Point(574, 306)
        Me.butDownload.Name = "butDownload"
        Me.butDownload.Size = New System.Drawing.Size(139, 21)
        Me.butDownload.TabIndex = 712
        Me.butDownload.Text = "Download Files"
        Me.butDownload.UseVisualStyleBackColor = True
        '
        'txtMaxVisitors
        '
        Me.txtMaxVisitors.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtMaxVisitors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxVisitors.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxVisitors.Location = New System.Drawing.Point(218, 324)
        Me.txtMaxVisitors.Name = "txtMaxVisitors"
        Me.txtMaxVisitors.Size = New System.Drawing.Size(141, 20)
        Me.txtMaxVisitors.TabIndex = 320
        Me.txtMaxVisitors.Text = "1000000"
        '
        'cmbGameSpeed
        '
        Me.cmbGameSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGameSpeed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGameSpeed.FormattingEnabled = True
        Me.cmbGameSpeed.Location = New System.Drawing.Point(165, 223)
        Me.cmbGameSpeed.Name = "cmbGameSpeed"
        Me.cmbGameSpeed.Size = New System.Drawing.Size(157, 22)
        Me.cmbGameSpeed.TabIndex = 321
        '
        'txtLandCost
        '
        Me.txtLandCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtLandCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLandCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLandCost.Location = New System.Drawing.Point(162, 274)
        Me.txtLandCost.Name = "txtLandCost"
        Me.txtLandCost.Size = New System.Drawing.Size(141, 20)
        Me.txtLandCost.TabIndex = 323
        Me.txtLandCost.Text = "50000"
        '
        'frmGameMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 557)
        Me.Controls.Add(Me.butDownload)
        Me.Controls.Add(Me.txtFTPPassword)
        Me.Controls.Add(Me.txtFTPUser)
        Me.Controls.Add(Me.txtFTPSite)
        Me.Controls.Add(Me.butEmail)
        Me.Controls.Add(Me.butUpdate)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.txtLandCost)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.cmbGameSpeed)
        Me.Controls.Add(Me.txtMaxVisitors)
        Me.Controls.Add(Me.imgBody)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmGameMaster"
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents imgBody As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents butUpdate As System.Windows.Forms.Button
    Friend WithEvents butEmail As System.Windows.Forms.Button
    Friend WithEvents txtFTPSite As System.Windows.Forms.TextBox
    Friend WithEvents txtFTPUser As System.Windows.Forms.TextBox
    Friend WithEvents txtFTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents butDownload As System.Windows.Forms.Button
    Friend WithEvents txtMaxVisitors As System.Windows.Forms.TextBox
    Friend WithEvents cmbGameSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents txtLandCost As System.Windows.Forms.TextBox
End Class
