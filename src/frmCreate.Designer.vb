<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreate))
        Me.txtSaveName = New System.Windows.Forms.TextBox()
        Me.txtGameYear = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.chkMPReg = New System.Windows.Forms.CheckBox()
        Me.chkSolo = New System.Windows.Forms.CheckBox()
        Me.chkMPHot = New System.Windows.Forms.CheckBox()
        Me.chkTime = New System.Windows.Forms.CheckBox()
        Me.chkDominate = New System.Windows.Forms.CheckBox()
        Me.chkPoints = New System.Windows.Forms.CheckBox()
        Me.butCancel = New System.Windows.Forms.PictureBox()
        Me.butNext = New System.Windows.Forms.PictureBox()
        Me.imgBody = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSaveName
        '
        Me.txtSaveName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSaveName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSaveName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaveName.Location = New System.Drawing.Point(154, 343)
        Me.txtSaveName.Name = "txtSaveName"
        Me.txtSaveName.Size = New System.Drawing.Size(146, 20)
        Me.txtSaveName.TabIndex = 358
        Me.txtSaveName.Text = "MNG"
        '
        'txtGameYear
        '
        Me.txtGameYear.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtGameYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGameYear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGameYear.Location = New System.Drawing.Point(208, 382)
        Me.txtGameYear.Name = "txtGameYear"
        Me.txtGameYear.Size = New System.Drawing.Size(62, 20)
        Me.txtGameYear.TabIndex = 360
        Me.txtGameYear.Text = "2012"
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Enabled = False
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(162, 423)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(146, 20)
        Me.txtPassword.TabIndex = 369
        Me.txtPassword.Text = "password"
        Me.txtPassword.Visible = False
        '
        'chkMPReg
        '
        Me.chkMPReg.AutoSize = True
        Me.chkMPReg.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkMPReg.Location = New System.Drawing.Point(752, 441)
        Me.chkMPReg.Name = "chkMPReg"
        Me.chkMPReg.Size = New System.Drawing.Size(15, 14)
        Me.chkMPReg.TabIndex = 371
        Me.chkMPReg.UseVisualStyleBackColor = False
        Me.chkMPReg.Visible = False
        '
        'chkSolo
        '
        Me.chkSolo.AutoSize = True
        Me.chkSolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSolo.Checked = True
        Me.chkSolo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSolo.Location = New System.Drawing.Point(752, 341)
        Me.chkSolo.Name = "chkSolo"
        Me.chkSolo.Size = New System.Drawing.Size(15, 14)
        Me.chkSolo.TabIndex = 370
        Me.chkSolo.UseVisualStyleBackColor = False
        '
        'chkMPHot
        '
        Me.chkMPHot.AutoSize = True
        Me.chkMPHot.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkMPHot.Location = New System.Drawing.Point(752, 391)
        Me.chkMPHot.Name = "chkMPHot"
        Me.chkMPHot.Size = New System.Drawing.Size(15, 14)
        Me.chkMPHot.TabIndex = 377
        Me.chkMPHot.UseVisualStyleBackColor = False
        '
        'chkTime
        '
        Me.chkTime.AutoSize = True
        Me.chkTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTime.Location = New System.Drawing.Point(360, 384)
        Me.chkTime.Name = "chkTime"
        Me.chkTime.Size = New System.Drawing.Size(15, 14)
        Me.chkTime.TabIndex = 380
        Me.chkTime.UseVisualStyleBackColor = False
        '
        'chkDominate
        '
        Me.chkDominate.AutoSize = True
        Me.chkDominate.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDominate.Location = New System.Drawing.Point(360, 444)
        Me.chkDominate.Name = "chkDominate"
        Me.chkDominate.Size = New System.Drawing.Size(15, 14)
        Me.chkDominate.TabIndex = 379
        Me.chkDominate.UseVisualStyleBackColor = False
        '
        'chkPoints
        '
        Me.chkPoints.AutoSize = True
        Me.chkPoints.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPoints.Checked = True
        Me.chkPoints.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPoints.Location = New System.Drawing.Point(360, 332)
        Me.chkPoints.Name = "chkPoints"
        Me.chkPoints.Size = New System.Drawing.Size(15, 14)
        Me.chkPoints.TabIndex = 378
        Me.chkPoints.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.Color.Transparent
        Me.butCancel.Image = CType(resources.GetObject("butCancel.Image"), System.Drawing.Image)
        Me.butCancel.Location = New System.Drawing.Point(416, 42)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(27, 26)
        Me.butCancel.TabIndex = 605
        Me.butCancel.TabStop = False
        '
        'butNext
        '
        Me.butNext.BackColor = System.Drawing.Color.Transparent
        Me.butNext.Image = CType(resources.GetObject("butNext.Image"), System.Drawing.Image)
        Me.butNext.Location = New System.Drawing.Point(366, 42)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(28, 26)
        Me.butNext.TabIndex = 604
        Me.butNext.TabStop = False
        '
        'imgBody
        '
        Me.imgBody.BackColor = System.Drawing.Color.Transparent
        Me.imgBody.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.imgBody.Image = CType(resources.GetObject("imgBody.Image"), System.Drawing.Image)
        Me.imgBody.Location = New System.Drawing.Point(0, 81)
        Me.imgBody.Name = "imgBody"
        Me.imgBody.Size = New System.Drawing.Size(1014, 465)
        Me.imgBody.TabIndex = 603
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
        Me.imgHeader.Size = New System.Drawing.Size(1014, 80)
        Me.imgHeader.TabIndex = 602
        Me.imgHeader.TabStop = False
        '
        'frmCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.chkTime)
        Me.Controls.Add(Me.chkDominate)
        Me.Controls.Add(Me.chkPoints)
        Me.Controls.Add(Me.chkMPHot)
        Me.Controls.Add(Me.chkMPReg)
        Me.Controls.Add(Me.chkSolo)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtGameYear)
        Me.Controls.Add(Me.txtSaveName)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.imgBody)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmCreate"
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSaveName As System.Windows.Forms.TextBox
    Friend WithEvents txtGameYear As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkMPReg As System.Windows.Forms.CheckBox
    Friend WithEvents chkSolo As System.Windows.Forms.CheckBox
    Friend WithEvents chkMPHot As System.Windows.Forms.CheckBox
    Friend WithEvents chkTime As System.Windows.Forms.CheckBox
    Friend WithEvents chkDominate As System.Windows.Forms.CheckBox
    Friend WithEvents chkPoints As System.Windows.Forms.CheckBox
    Friend WithEvents butCancel As System.Windows.Forms.PictureBox
    Friend WithEvents butNext As System.Windows.Forms.PictureBox
    Friend WithEvents imgBody As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
End Class
