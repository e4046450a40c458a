<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExpand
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExpand))
        Me.butCancel = New System.Windows.Forms.PictureBox()
        Me.labCosts = New System.Windows.Forms.Label()
        Me.cmbVenue = New System.Windows.Forms.ComboBox()
        Me.txtAcres = New System.Windows.Forms.TextBox()
        Me.labAcres = New System.Windows.Forms.Label()
        Me.labCurrentLand = New System.Windows.Forms.Label()
        Me.labCurrentAvail = New System.Windows.Forms.Label()
        Me.labDevAcres = New System.Windows.Forms.Label()
        Me.labPerAcre = New System.Windows.Forms.Label()
        Me.labLandBack = New System.Windows.Forms.Label()
        Me.cmbAttraction = New System.Windows.Forms.ComboBox()
        Me.cmbZones = New System.Windows.Forms.ComboBox()
        Me.chkCloseAll = New System.Windows.Forms.CheckBox()
        Me.butConfirm = New System.Windows.Forms.PictureBox()
        Me.butCloseVenue = New System.Windows.Forms.PictureBox()
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butCloseVenue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butCancel
        '
        Me.butCancel.Image = CType(resources.GetObject("butCancel.Image"), System.Drawing.Image)
        Me.butCancel.Location = New System.Drawing.Point(881, 12)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(22, 21)
        Me.butCancel.TabIndex = 694
        Me.butCancel.TabStop = False
        '
        'labCosts
        '
        Me.labCosts.AutoSize = True
        Me.labCosts.BackColor = System.Drawing.Color.Transparent
        Me.labCosts.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCosts.ForeColor = System.Drawing.Color.White
        Me.labCosts.Location = New System.Drawing.Point(455, 466)
        Me.labCosts.Name = "labCosts"
        Me.labCosts.Size = New System.Drawing.Size(130, 23)
        Me.labCosts.TabIndex = 693
        Me.labCosts.Text = "$100,000,000"
        '
        'cmbVenue
        '
        Me.cmbVenue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVenue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbVenue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVenue.FormattingEnabled = True
        Me.cmbVenue.Location = New System.Drawing.Point(158, 93)
        Me.cmbVenue.Name = "cmbVenue"
        Me.cmbVenue.Size = New System.Drawing.Size(258, 22)
        Me.cmbVenue.TabIndex = 717
        '
        'txtAcres
        '
        Me.txtAcres.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres.Location = New System.Drawing.Point(686, 398)
        Me.txtAcres.Name = "txtAcres"
        Me.txtAcres.Size = New System.Drawing.Size(28, 20)
        Me.txtAcres.TabIndex = 718
        Me.txtAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labAcres
        '
        Me.labAcres.AutoSize = True
        Me.labAcres.BackColor = System.Drawing.Color.Transparent
        Me.labAcres.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcres.ForeColor = System.Drawing.Color.White
        Me.labAcres.Location = New System.Drawing.Point(721, 401)
        Me.labAcres.Name = "labAcres"
        Me.labAcres.Size = New System.Drawing.Size(137, 15)
        Me.labAcres.TabIndex = 719
        Me.labAcres.Text = "1,000,000 sf (35 acres)"
        '
        'labCurrentLand
        '
        Me.labCurrentLand.AutoSize = True
        Me.labCurrentLand.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentLand.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentLand.ForeColor = System.Drawing.Color.White
        Me.labCurrentLand.Location = New System.Drawing.Point(261, 401)
        Me.labCurrentLand.Name = "labCurrentLand"
        Me.labCurrentLand.Size = New System.Drawing.Size(137, 15)
        Me.labCurrentLand.TabIndex = 721
        Me.labCurrentLand.Text = "1,000,000 sf (35 acres)"
        '
        'labCurrentAvail
        '
        Me.labCurrentAvail.AutoSize = True
        Me.labCurrentAvail.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentAvail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentAvail.ForeColor = System.Drawing.Color.White
        Me.labCurrentAvail.Location = New System.Drawing.Point(261, 433)
        Me.labCurrentAvail.Name = "labCurrentAvail"
        Me.labCurrentAvail.Size = New System.Drawing.Size(137, 15)
        Me.labCurrentAvail.TabIndex = 722
        Me.labCurrentAvail.Text = "1,000,000 sf (35 acres)"
        '
        'labDevAcres
        '
        Me.labDevAcres.AutoSize = True
        Me.labDevAcres.BackColor = System.Drawing.Color.Transparent
        Me.labDevAcres.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDevAcres.ForeColor = System.Drawing.Color.White
        Me.labDevAcres.Location = New System.Drawing.Point(683, 433)
        Me.labDevAcres.Name = "labDevAcres"
        Me.labDevAcres.Size = New System.Drawing.Size(137, 15)
        Me.labDevAcres.TabIndex = 723
        Me.labDevAcres.Text = "1,000,000 sf (35 acres)"
        '
        'labPerAcre
        '
        Me.labPerAcre.AutoSize = True
        Me.labPerAcre.BackColor = System.Drawing.Color.Transparent
        Me.labPerAcre.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPerAcre.ForeColor = System.Drawing.Color.White
        Me.labPerAcre.Location = New System.Drawing.Point(261, 370)
        Me.labPerAcre.Name = "labPerAcre"
        Me.labPerAcre.Size = New System.Drawing.Size(137, 15)
        Me.labPerAcre.TabIndex = 752
        Me.labPerAcre.Text = "1,000,000 sf (35 acres)"
        '
        'labLandBack
        '
        Me.labLandBack.AutoSize = True
        Me.labLandBack.BackColor = System.Drawing.Color.Transparent
        Me.labLandBack.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLandBack.ForeColor = System.Drawing.Color.White
        Me.labLandBack.Location = New System.Drawing.Point(177, 258)
        Me.labLandBack.Name = "labLandBack"
        Me.labLandBack.Size = New System.Drawing.Size(137, 15)
        Me.labLandBack.TabIndex = 753
        Me.labLandBack.Text = "1,000,000 sf (35 acres)"
        '
        'cmbAttraction
        '
        Me.cmbAttraction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAttraction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAttraction.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAttraction.FormattingEnabled = True
        Me.cmbAttraction.Location = New System.Drawing.Point(191, 225)
        Me.cmbAttraction.Name = "cmbAttraction"
        Me.cmbAttraction.Size = New System.Drawing.Size(237, 22)
        Me.cmbAttraction.TabIndex = 771
        '
        'cmbZones
        '
        Me.cmbZones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZones.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbZones.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZones.FormattingEnabled = True
        Me.cmbZones.Location = New System.Drawing.Point(161, 195)
        Me.cmbZones.Name = "cmbZones"
        Me.cmbZones.Size = New System.Drawing.Size(237, 22)
        Me.cmbZones.TabIndex = 770
        '
        'chkCloseAll
        '
        Me.chkCloseAll.AutoSize = True
        Me.chkCloseAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCloseAll.Enabled = False
        Me.chkCloseAll.Location = New System.Drawing.Point(581, 97)
        Me.chkCloseAll.Name = "chkCloseAll"
        Me.chkCloseAll.Size = New System.Drawing.Size(15, 14)
        Me.chkCloseAll.TabIndex = 772
        Me.chkCloseAll.UseVisualStyleBackColor = False
        '
        'butConfirm
        '
        Me.butConfirm.Image = CType(resources.GetObject("butConfirm.Image"), System.Drawing.Image)
        Me.butConfirm.Location = New System.Drawing.Point(737, 468)
        Me.butConfirm.Name = "butConfirm"
        Me.butConfirm.Size = New System.Drawing.Size(139, 21)
        Me.butConfirm.TabIndex = 794
        Me.butConfirm.TabStop = False
        '
        'butCloseVenue
        '
        Me.butCloseVenue.Image = CType(resources.GetObject("butCloseVenue.Image"), System.Drawing.Image)
        Me.butCloseVenue.Location = New System.Drawing.Point(737, 252)
        Me.butCloseVenue.Name = "butCloseVenue"
        Me.butCloseVenue.Size = New System.Drawing.Size(139, 21)
        Me.butCloseVenue.TabIndex = 795
        Me.butCloseVenue.TabStop = False
        '
        'frmExpand
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(921, 539)
        Me.Controls.Add(Me.butCloseVenue)
        Me.Controls.Add(Me.butConfirm)
        Me.Controls.Add(Me.chkCloseAll)
        Me.Controls.Add(Me.cmbAttraction)
        Me.Controls.Add(Me.cmbZones)
        Me.Controls.Add(Me.labLandBack)
        Me.Controls.Add(Me.labPerAcre)
        Me.Controls.Add(Me.labDevAcres)
        Me.Controls.Add(Me.labCurrentAvail)
        Me.Controls.Add(Me.labCurrentLand)
        Me.Controls.Add(Me.txtAcres)
        Me.Controls.Add(Me.labAcres)
        Me.Controls.Add(Me.cmbVenue)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.labCosts)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmExpand"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmExpand"
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butCloseVenue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butCancel As System.Windows.Forms.PictureBox
    Friend WithEvents labCosts As System.Windows.Forms.Label
    Friend WithEvents cmbVenue As System.Windows.Forms.ComboBox
    Friend WithEvents txtAcres As System.Windows.Forms.TextBox
    Friend WithEvents labAcres As System.Windows.Forms.Label
    Friend WithEvents labCurrentLand As System.Windows.Forms.Label
    Friend WithEvents labCurrentAvail As System.Windows.Forms.Label
    Friend WithEvents labDevAcres As System.Windows.Forms.Label
    Friend WithEvents labPerAcre As System.Windows.Forms.Label
    Friend WithEvents labLandBack As System.Windows.Forms.Label
    Friend WithEvents cmbAttraction As System.Windows.Forms.ComboBox
    Friend WithEvents cmbZones As System.Windows.Forms.ComboBox
    Friend WithEvents chkCloseAll As System.Windows.Forms.CheckBox
    Friend WithEvents butConfirm As System.Windows.Forms.PictureBox
    Friend WithEvents butCloseVenue As System.Windows.Forms.PictureBox
End Class
