<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuildThemePark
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuildThemePark))
        Me.butCancel = New System.Windows.Forms.PictureBox
        Me.labCosts = New System.Windows.Forms.Label
        Me.labTurns = New System.Windows.Forms.Label
        Me.txtWeeks = New System.Windows.Forms.TextBox
        Me.labDevAcres = New System.Windows.Forms.Label
        Me.txtAcres = New System.Windows.Forms.TextBox
        Me.labAcres = New System.Windows.Forms.Label
        Me.cmbParkQuality = New System.Windows.Forms.ComboBox
        Me.cmbParkTheme = New System.Windows.Forms.ComboBox
        Me.txtParkName = New System.Windows.Forms.TextBox
        Me.cmbClose = New System.Windows.Forms.ComboBox
        Me.txtFee = New System.Windows.Forms.TextBox
        Me.cmbSpacing = New System.Windows.Forms.ComboBox
        Me.butConfirm = New System.Windows.Forms.PictureBox
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butCancel
        '
        Me.butCancel.Image = CType(resources.GetObject("butCancel.Image"), System.Drawing.Image)
        Me.butCancel.Location = New System.Drawing.Point(881, 12)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(22, 21)
        Me.butCancel.TabIndex = 689
        Me.butCancel.TabStop = False
        '
        'labCosts
        '
        Me.labCosts.AutoSize = True
        Me.labCosts.BackColor = System.Drawing.Color.Transparent
        Me.labCosts.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCosts.ForeColor = System.Drawing.Color.White
        Me.labCosts.Location = New System.Drawing.Point(524, 504)
        Me.labCosts.Name = "labCosts"
        Me.labCosts.Size = New System.Drawing.Size(130, 23)
        Me.labCosts.TabIndex = 688
        Me.labCosts.Text = "$100,000,000"
        '
        'labTurns
        '
        Me.labTurns.AutoSize = True
        Me.labTurns.BackColor = System.Drawing.Color.Transparent
        Me.labTurns.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTurns.ForeColor = System.Drawing.Color.White
        Me.labTurns.Location = New System.Drawing.Point(208, 462)
        Me.labTurns.Name = "labTurns"
        Me.labTurns.Size = New System.Drawing.Size(128, 18)
        Me.labTurns.TabIndex = 698
        Me.labTurns.Text = " weeks (52 turns)"
        '
        'txtWeeks
        '
        Me.txtWeeks.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeeks.Location = New System.Drawing.Point(175, 461)
        Me.txtWeeks.Name = "txtWeeks"
        Me.txtWeeks.Size = New System.Drawing.Size(28, 20)
        Me.txtWeeks.TabIndex = 697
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
        Me.labDevAcres.TabIndex = 696
        Me.labDevAcres.Text = "1,000,000 sf (35 acres)"
        '
        'txtAcres
        '
        Me.txtAcres.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAcres.Location = New System.Drawing.Point(112, 296)
        Me.txtAcres.Name = "txtAcres"
        Me.txtAcres.Size = New System.Drawing.Size(28, 20)
        Me.txtAcres.TabIndex = 693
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
        Me.labAcres.TabIndex = 695
        Me.labAcres.Text = "1,000,000 sf (35 acres)"
        '
        'cmbParkQuality
        '
        Me.cmbParkQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParkQuality.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbParkQuality.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParkQuality.FormattingEnabled = True
        Me.cmbParkQuality.Location = New System.Drawing.Point(134, 129)
        Me.cmbParkQuality.Name = "cmbParkQuality"
        Me.cmbParkQuality.Size = New System.Drawing.Size(139, 22)
        Me.cmbParkQuality.TabIndex = 692
        '
        'cmbParkTheme
        '
        Me.cmbParkTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParkTheme.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbParkTheme.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParkTheme.FormattingEnabled = True
        Me.cmbParkTheme.Location = New System.Drawing.Point(509, 129)
        Me.cmbParkTheme.Name = "cmbParkTheme"
        Me.cmbParkTheme.Size = New System.Drawing.Size(139, 22)
        Me.cmbParkTheme.TabIndex = 690
        '
        'txtParkName
        '
        Me.txtParkName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtParkName.Location = New System.Drawing.Point(157, 95)
        Me.txtParkName.Name = "txtParkName"
        Me.txtParkName.Size = New System.Drawing.Size(402, 20)
        Me.txtParkName.TabIndex = 691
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
        Me.cmbClose.TabIndex = 701
        '
        'txtFee
        '
        Me.txtFee.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFee.Location = New System.Drawing.Point(474, 212)
        Me.txtFee.Name = "txtFee"
        Me.txtFee.Size = New System.Drawing.Size(43, 20)
        Me.txtFee.TabIndex = 700
        Me.txtFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbSpacing
        '
        Me.cmbSpacing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpacing.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbSpacing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSpacing.FormattingEnabled = True
        Me.cmbSpacing.Location = New System.Drawing.Point(134, 354)
        Me.cmbSpacing.Name = "cmbSpacing"
        Me.cmbSpacing.Size = New System.Drawing.Size(139, 22)
        Me.cmbSpacing.TabIndex = 702
        '
        'butConfirm
        '
        Me.butConfirm.Image = CType(resources.GetObject("butConfirm.Image"), System.Drawing.Image)
        Me.butConfirm.Location = New System.Drawing.Point(707, 505)
        Me.butConfirm.Name = "butConfirm"
        Me.butConfirm.Size = New System.Drawing.Size(139, 21)
        Me.butConfirm.TabIndex = 703
        Me.butConfirm.TabStop = False
        '
        'frmBuildThemePark
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(921, 539)
        Me.Controls.Add(Me.butConfirm)
        Me.Controls.Add(Me.cmbSpacing)
        Me.Controls.Add(Me.cmbClose)
        Me.Controls.Add(Me.txtFee)
        Me.Controls.Add(Me.labTurns)
        Me.Controls.Add(Me.txtWeeks)
        Me.Controls.Add(Me.labDevAcres)
        Me.Controls.Add(Me.txtAcres)
        Me.Controls.Add(Me.labAcres)
        Me.Controls.Add(Me.cmbParkQuality)
        Me.Controls.Add(Me.cmbParkTheme)
        Me.Controls.Add(Me.txtParkName)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.labCosts)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBuildThemePark"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butCancel As System.Windows.Forms.PictureBox
    Friend WithEvents labCosts As System.Windows.Forms.Label
    Friend WithEvents labTurns As System.Windows.Forms.Label
    Friend WithEvents txtWeeks As System.Windows.Forms.TextBox
    Friend WithEvents labDevAcres As System.Windows.Forms.Label
    Friend WithEvents txtAcres As System.Windows.Forms.TextBox
    Friend WithEvents labAcres As System.Windows.Forms.Label
    Friend WithEvents cmbParkQuality As System.Windows.Forms.ComboBox
    Friend WithEvents cmbParkTheme As System.Windows.Forms.ComboBox
    Friend WithEvents txtParkName As System.Windows.Forms.TextBox
    Friend WithEvents cmbClose As System.Windows.Forms.ComboBox
    Friend WithEvents txtFee As System.Windows.Forms.TextBox
    Friend WithEvents cmbSpacing As System.Windows.Forms.ComboBox
    Friend WithEvents butConfirm As System.Windows.Forms.PictureBox
End Class
