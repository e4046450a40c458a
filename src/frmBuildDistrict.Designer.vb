<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuildDistrict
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuildDistrict))
        Me.labTurns = New System.Windows.Forms.Label()
        Me.txtWeeks = New System.Windows.Forms.TextBox()
        Me.labDevAcres = New System.Windows.Forms.Label()
        Me.txtAcres = New System.Windows.Forms.TextBox()
        Me.labAcres = New System.Windows.Forms.Label()
        Me.cmbDistrictQuality = New System.Windows.Forms.ComboBox()
        Me.cmbDistrictTheme = New System.Windows.Forms.ComboBox()
        Me.txtDistrictName = New System.Windows.Forms.TextBox()
        Me.labCosts = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.PictureBox()
        Me.cmbSpacing = New System.Windows.Forms.ComboBox()
        Me.txtFee = New System.Windows.Forms.TextBox()
        Me.cmbClose = New System.Windows.Forms.ComboBox()
        Me.butConfirm = New System.Windows.Forms.PictureBox()
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labTurns
        '
        Me.labTurns.AutoSize = True
        Me.labTurns.BackColor = System.Drawing.Color.Transparent
        Me.labTurns.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTurns.ForeColor = System.Drawing.Color.White
        Me.labTurns.Location = New System.Drawing.Point(209, 462)
        Me.labTurns.Name = "labTurns"
        Me.labTurns.Size = New System.Drawing.Size(128, 18)
        Me.labTurns.TabIndex = 652
        Me.labTurns.Text = " weeks (52 turns)"
        '
        'txtWeeks
        '
        Me.txtWeeks.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeeks.Location = New System.Drawing.Point(176, 461)
        Me.txtWeeks.Name = "txtWeeks"
        Me.txtWeeks.Size = New System.Drawing.Size(28, 20)
        Me.txtWeeks.TabIndex = 651
        Me.txtWeeks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labDevAcres
        '
        Me.labDevAcres.AutoSize = True
        Me.labDevAcres.BackColor = System.Drawing.Color.Transparent
        Me.labDevAcres.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDevAcres.ForeColor = System.Drawing.Color.White
        Me.labDevAcres.Location = New System.Drawing.Point(571, 354)
        Me.labDevAcres.Name = "labDevAcres"
        Me.labDevAcres.Size = New System.Drawing.Size(137, 15)
        Me.labDevAcres.TabIndex = 650
        Me.labDevAcres.Text = "1,000,000 sf (35 acres)"
        '
        'txtAcres
        '
        Me.txtAcres.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres.Location = New System.Drawing.Point(112, 296)
        Me.txtAcres.Name = "txtAcres"
        Me.txtAcres.Size = New System.Drawing.Size(28, 20)
        Me.txtAcres.TabIndex = 647
        Me.txtAcres.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labAcres
        '
        Me.labAcres.AutoSize = True
        Me.labAcres.BackColor = System.Drawing.Color.Transparent
        Me.labAcres.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcres.ForeColor = System.Drawing.Color.White
        Me.labAcres.Location = New System.Drawing.Point(147, 299)
        Me.labAcres.Name = "labAcres"
        Me.labAcres.Size = New System.Drawing.Size(137, 15)
        Me.labAcres.TabIndex = 649
        Me.labAcres.Text = "1,000,000 sf (35 acres)"
        '
        'cmbDistrictQuality
        '
        Me.cmbDistrictQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrictQuality.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbDistrictQuality.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDistrictQuality.FormattingEnabled = True
        Me.cmbDistrictQuality.Location = New System.Drawing.Point(134, 129)
        Me.cmbDistrictQuality.Name = "cmbDistrictQuality"
        Me.cmbDistrictQuality.Size = New System.Drawing.Size(139, 22)
        Me.cmbDistrictQuality.TabIndex = 646
        '
        'cmbDistrictTheme
        '
        Me.cmbDistrictTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrictTheme.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbDistrictTheme.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDistrictTheme.FormattingEnabled = True
        Me.cmbDistrictTheme.Location = New System.Drawing.Point(509, 129)
        Me.cmbDistrictTheme.Name = "cmbDistrictTheme"
        Me.cmbDistrictTheme.Size = New System.Drawing.Size(139, 22)
        Me.cmbDistrictTheme.TabIndex = 644
        '
        'txtDistrictName
        '
        Me.txtDistrictName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDistrictName.Location = New System.Drawing.Point(134, 95)
        Me.txtDistrictName.Name = "txtDistrictName"
        Me.txtDistrictName.Size = New System.Drawing.Size(402, 20)
        Me.txtDistrictName.TabIndex = 645
        '
        'labCosts
        '
        Me.labCosts.AutoSize = True
        Me.labCosts.BackColor = System.Drawing.Color.Transparent
        Me.labCosts.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCosts.ForeColor = System.Drawing.Color.White
        Me.labCosts.Location = New System.Drawing.Point(530, 504)
        Me.labCosts.Name = "labCosts"
        Me.labCosts.Size = New System.Drawing.Size(130, 23)
        Me.labCosts.TabIndex = 654
        Me.labCosts.Text = "$100,000,000"
        '
        'butCancel
        '
        Me.butCancel.Image = CType(resources.GetObject("butCancel.Image"), System.Drawing.Image)
        Me.butCancel.Location = New System.Drawing.Point(881, 12)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(22, 21)
        Me.butCancel.TabIndex = 656
        Me.butCancel.TabStop = False
        '
        'cmbSpacing
        '
        Me.cmbSpacing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpacing.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbSpacing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSpacing.FormattingEnabled = True
        Me.cmbSpacing.Location = New System.Drawing.Point(134, 352)
        Me.cmbSpacing.Name = "cmbSpacing"
        Me.cmbSpacing.Size = New System.Drawing.Size(139, 22)
        Me.cmbSpacing.TabIndex = 657
        '
        'txtFee
        '
        Me.txtFee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFee.Location = New System.Drawing.Point(474, 212)
        Me.txtFee.Name = "txtFee"
        Me.txtFee.Size = New System.Drawing.Size(43, 20)
        Me.txtFee.TabIndex = 658
        Me.txtFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbClose
        '
        Me.cmbClose.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClose.FormattingEnabled = True
        Me.cmbClose.Location = New System.Drawing.Point(134, 212)
        Me.cmbClose.Name = "cmbClose"
        Me.cmbClose.Size = New System.Drawing.Size(139, 22)
        Me.cmbClose.TabIndex = 659
        '
        'butConfirm
        '
        Me.butConfirm.Image = CType(resources.GetObject("butConfirm.Image"), System.Drawing.Image)
        Me.butConfirm.Location = New System.Drawing.Point(707, 505)
        Me.butConfirm.Name = "butConfirm"
        Me.butConfirm.Size = New System.Drawing.Size(139, 21)
        Me.butConfirm.TabIndex = 660
        Me.butConfirm.TabStop = False
        '
        'frmBuildDistrict
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(921, 539)
        Me.Controls.Add(Me.butConfirm)
        Me.Controls.Add(Me.cmbClose)
        Me.Controls.Add(Me.txtFee)
        Me.Controls.Add(Me.cmbSpacing)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.labCosts)
        Me.Controls.Add(Me.labTurns)
        Me.Controls.Add(Me.txtWeeks)
        Me.Controls.Add(Me.labDevAcres)
        Me.Controls.Add(Me.txtAcres)
        Me.Controls.Add(Me.labAcres)
        Me.Controls.Add(Me.cmbDistrictQuality)
        Me.Controls.Add(Me.cmbDistrictTheme)
        Me.Controls.Add(Me.txtDistrictName)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBuildDistrict"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labTurns As System.Windows.Forms.Label
    Friend WithEvents txtWeeks As System.Windows.Forms.TextBox
    Friend WithEvents labDevAcres As System.Windows.Forms.Label
    Friend WithEvents txtAcres As System.Windows.Forms.TextBox
    Friend WithEvents labAcres As System.Windows.Forms.Label
    Friend WithEvents cmbDistrictQuality As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDistrictTheme As System.Windows.Forms.ComboBox
    Friend WithEvents txtDistrictName As System.Windows.Forms.TextBox
    Friend WithEvents labCosts As System.Windows.Forms.Label
    Friend WithEvents butCancel As System.Windows.Forms.PictureBox
    Friend WithEvents cmbSpacing As System.Windows.Forms.ComboBox
    Friend WithEvents txtFee As System.Windows.Forms.TextBox
    Friend WithEvents cmbClose As System.Windows.Forms.ComboBox
    Friend WithEvents butConfirm As System.Windows.Forms.PictureBox
End Class
