<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuildWaterParkAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuildWaterParkAdd))
        Me.cmbTheme = New System.Windows.Forms.ComboBox
        Me.cmbAttZone = New System.Windows.Forms.ComboBox
        Me.cmbSize = New System.Windows.Forms.ComboBox
        Me.txtAttractionName = New System.Windows.Forms.TextBox
        Me.cmbParks = New System.Windows.Forms.ComboBox
        Me.labDevAcres = New System.Windows.Forms.Label
        Me.labBuildType4 = New System.Windows.Forms.Label
        Me.labBuildType3 = New System.Windows.Forms.Label
        Me.labBuildType2 = New System.Windows.Forms.Label
        Me.labBuildType1 = New System.Windows.Forms.Label
        Me.butEditZone = New System.Windows.Forms.Button
        Me.butNewZone = New System.Windows.Forms.Button
        Me.txtZoneName = New System.Windows.Forms.TextBox
        Me.cmbZones = New System.Windows.Forms.ComboBox
        Me.chkAttraction4 = New System.Windows.Forms.CheckBox
        Me.chkAttraction3 = New System.Windows.Forms.CheckBox
        Me.chkAttraction2 = New System.Windows.Forms.CheckBox
        Me.chkAttraction1 = New System.Windows.Forms.CheckBox
        Me.butCancel = New System.Windows.Forms.PictureBox
        Me.labCosts = New System.Windows.Forms.Label
        Me.labAttTurns = New System.Windows.Forms.Label
        Me.labPropertyNeeded = New System.Windows.Forms.Label
        Me.fraThrill = New System.Windows.Forms.Panel
        Me.fraTame = New System.Windows.Forms.Panel
        Me.fraRest = New System.Windows.Forms.Panel
        Me.fraShops = New System.Windows.Forms.Panel
        Me.imgThrill = New System.Windows.Forms.PictureBox
        Me.labCapacity = New System.Windows.Forms.Label
        Me.chkCharacters = New System.Windows.Forms.CheckBox
        Me.chkShow = New System.Windows.Forms.CheckBox
        Me.cmbQuality = New System.Windows.Forms.ComboBox
        Me.picStars = New System.Windows.Forms.PictureBox
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.cmbAttraction = New System.Windows.Forms.ComboBox
        Me.fraSideBack = New System.Windows.Forms.Panel
        Me.butConfirm = New System.Windows.Forms.PictureBox
        Me.butSelectMap = New System.Windows.Forms.PictureBox
        Me.imgHeader = New System.Windows.Forms.PictureBox
        Me.labBudget = New System.Windows.Forms.Label
        Me.picZoneHelp = New System.Windows.Forms.Panel
        Me.fraPanel = New System.Windows.Forms.Panel
        Me.imgZoneHelp = New System.Windows.Forms.PictureBox
        Me.fraPark = New System.Windows.Forms.Panel
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgThrill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStars, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSideBack.SuspendLayout()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butSelectMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPanel.SuspendLayout()
        CType(Me.imgZoneHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbTheme
        '
        Me.cmbTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTheme.Enabled = False
        Me.cmbTheme.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTheme.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTheme.FormattingEnabled = True
        Me.cmbTheme.Location = New System.Drawing.Point(112, 100)
        Me.cmbTheme.Name = "cmbTheme"
        Me.cmbTheme.Size = New System.Drawing.Size(176, 22)
        Me.cmbTheme.TabIndex = 743
        '
        'cmbAttZone
        '
        Me.cmbAttZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAttZone.Enabled = False
        Me.cmbAttZone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAttZone.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAttZone.FormattingEnabled = True
        Me.cmbAttZone.Location = New System.Drawing.Point(123, 54)
        Me.cmbAttZone.Name = "cmbAttZone"
        Me.cmbAttZone.Size = New System.Drawing.Size(176, 22)
        Me.cmbAttZone.TabIndex = 742
        '
        'cmbSize
        '
        Me.cmbSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSize.Enabled = False
        Me.cmbSize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbSize.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSize.FormattingEnabled = True
        Me.cmbSize.Location = New System.Drawing.Point(50, 77)
        Me.cmbSize.Name = "cmbSize"
        Me.cmbSize.Size = New System.Drawing.Size(154, 22)
        Me.cmbSize.TabIndex = 741
        '
        'txtAttractionName
        '
        Me.txtAttractionName.Enabled = False
        Me.txtAttractionName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttractionName.Location = New System.Drawing.Point(124, 32)
        Me.txtAttractionName.Name = "txtAttractionName"
        Me.txtAttractionName.Size = New System.Drawing.Size(218, 20)
        Me.txtAttractionName.TabIndex = 740
        '
        'cmbParks
        '
        Me.cmbParks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParks.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbParks.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbParks.FormattingEnabled = True
        Me.cmbParks.Location = New System.Drawing.Point(126, 77)
        Me.cmbParks.Name = "cmbParks"
        Me.cmbParks.Size = New System.Drawing.Size(188, 22)
        Me.cmbParks.TabIndex = 739
        '
        'labDevAcres
        '
        Me.labDevAcres.AutoSize = True
        Me.labDevAcres.BackColor = System.Drawing.Color.Transparent
        Me.labDevAcres.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDevAcres.ForeColor = System.Drawing.Color.White
        Me.labDevAcres.Location = New System.Drawing.Point(173, 104)
        Me.labDevAcres.Name = "labDevAcres"
        Me.labDevAcres.Size = New System.Drawing.Size(137, 15)
        Me.labDevAcres.TabIndex = 738
        Me.labDevAcres.Text = "1,000,000 sf (35 acres)"
        '
        'labBuildType4
        '
        Me.labBuildType4.AutoSize = True
        Me.labBuildType4.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType4.Location = New System.Drawing.Point(13, 237)
        Me.labBuildType4.Name = "labBuildType4"
        Me.labBuildType4.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType4.TabIndex = 737
        Me.labBuildType4.Text = "0"
        '
        'labBuildType3
        '
        Me.labBuildType3.AutoSize = True
        Me.labBuildType3.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType3.Location = New System.Drawing.Point(13, 214)
        Me.labBuildType3.Name = "labBuildType3"
        Me.labBuildType3.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType3.TabIndex = 736
        Me.labBuildType3.Text = "0"
        '
        'labBuildType2
        '
        Me.labBuildType2.AutoSize = True
        Me.labBuildType2.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType2.Location = New System.Drawing.Point(13, 191)
        Me.labBuildType2.Name = "labBuildType2"
        Me.labBuildType2.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType2.TabIndex = 735
        Me.labBuildType2.Text = "0"
        '
        'labBuildType1
        '
        Me.labBuildType1.AutoSize = True
        Me.labBuildType1.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType1.Location = New System.Drawing.Point(13, 168)
        Me.labBuildType1.Name = "labBuildType1"
        Me.labBuildType1.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType1.TabIndex = 734
        Me.labBuildType1.Text = "0"
        '
        'butEditZone
        '
        Me.butEditZone.Enabled = False
        Me.butEditZone.FlatAppearance.BorderSize = 0
        Me.butEditZone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butEditZone.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butEditZone.Location = New System.Drawing.Point(238, 327)
        Me.butEditZone.Name = "butEditZone"
        Me.butEditZone.Size = New System.Drawing.Size(80, 21)
        Me.butEditZone.TabIndex = 733
        Me.butEditZone.Text = "Edit Zone"
        Me.butEditZone.UseVisualStyleBackColor = True
        '
        'butNewZone
        '
        Me.butNewZone.Enabled = False
        Me.butNewZone.FlatAppearance.BorderSize = 0
        Me.butNewZone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNewZone.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNewZone.Location = New System.Drawing.Point(238, 297)
        Me.butNewZone.Name = "butNewZone"
        Me.butNewZone.Size = New System.Drawing.Size(80, 21)
        Me.butNewZone.TabIndex = 732
        Me.butNewZone.Text = "New Zone"
        Me.butNewZone.UseVisualStyleBackColor = True
        '
        'txtZoneName
        '
        Me.txtZoneName.Enabled = False
        Me.txtZoneName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZoneName.Location = New System.Drawing.Point(94, 328)
        Me.txtZoneName.Name = "txtZoneName"
        Me.txtZoneName.Size = New System.Drawing.Size(137, 20)
        Me.txtZoneName.TabIndex = 731
        '
        'cmbZones
        '
        Me.cmbZones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZones.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbZones.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZones.FormattingEnabled = True
        Me.cmbZones.Location = New System.Drawing.Point(97, 297)
        Me.cmbZones.Name = "cmbZones"
        Me.cmbZones.Size = New System.Drawing.Size(134, 22)
        Me.cmbZones.TabIndex = 730
        '
        'chkAttraction4
        '
        Me.chkAttraction4.AutoSize = True
        Me.chkAttraction4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction4.Enabled = False
        Me.chkAttraction4.Location = New System.Drawing.Point(15, 457)
        Me.chkAttraction4.Name = "chkAttraction4"
        Me.chkAttraction4.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction4.TabIndex = 729
        Me.chkAttraction4.UseVisualStyleBackColor = False
        '
        'chkAttraction3
        '
        Me.chkAttraction3.AutoSize = True
        Me.chkAttraction3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction3.Enabled = False
        Me.chkAttraction3.Location = New System.Drawing.Point(15, 434)
        Me.chkAttraction3.Name = "chkAttraction3"
        Me.chkAttraction3.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction3.TabIndex = 728
        Me.chkAttraction3.UseVisualStyleBackColor = False
        '
        'chkAttraction2
        '
        Me.chkAttraction2.AutoSize = True
        Me.chkAttraction2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction2.Enabled = False
        Me.chkAttraction2.Location = New System.Drawing.Point(15, 411)
        Me.chkAttraction2.Name = "chkAttraction2"
        Me.chkAttraction2.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction2.TabIndex = 727
        Me.chkAttraction2.UseVisualStyleBackColor = False
        '
        'chkAttraction1
        '
        Me.chkAttraction1.AutoSize = True
        Me.chkAttraction1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction1.Enabled = False
        Me.chkAttraction1.Location = New System.Drawing.Point(15, 388)
        Me.chkAttraction1.Name = "chkAttraction1"
        Me.chkAttraction1.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction1.TabIndex = 726
        Me.chkAttraction1.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.Image = CType(resources.GetObject("butCancel.Image"), System.Drawing.Image)
        Me.butCancel.Location = New System.Drawing.Point(302, 4)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(22, 21)
        Me.butCancel.TabIndex = 725
        Me.butCancel.TabStop = False
        '
        'labCosts
        '
        Me.labCosts.AutoSize = True
        Me.labCosts.BackColor = System.Drawing.Color.Transparent
        Me.labCosts.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCosts.ForeColor = System.Drawing.Color.White
        Me.labCosts.Location = New System.Drawing.Point(116, 668)
        Me.labCosts.Name = "labCosts"
        Me.labCosts.Size = New System.Drawing.Size(130, 23)
        Me.labCosts.TabIndex = 724
        Me.labCosts.Text = "$100,000,000"
        '
        'labAttTurns
        '
        Me.labAttTurns.AutoSize = True
        Me.labAttTurns.BackColor = System.Drawing.Color.Transparent
        Me.labAttTurns.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAttTurns.ForeColor = System.Drawing.Color.White
        Me.labAttTurns.Location = New System.Drawing.Point(153, 624)
        Me.labAttTurns.Name = "labAttTurns"
        Me.labAttTurns.Size = New System.Drawing.Size(65, 18)
        Me.labAttTurns.TabIndex = 722
        Me.labAttTurns.Text = "0 weeks"
        '
        'labPropertyNeeded
        '
        Me.labPropertyNeeded.AutoSize = True
        Me.labPropertyNeeded.BackColor = System.Drawing.Color.Transparent
        Me.labPropertyNeeded.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPropertyNeeded.ForeColor = System.Drawing.Color.White
        Me.labPropertyNeeded.Location = New System.Drawing.Point(137, 647)
        Me.labPropertyNeeded.Name = "labPropertyNeeded"
        Me.labPropertyNeeded.Size = New System.Drawing.Size(59, 18)
        Me.labPropertyNeeded.TabIndex = 721
        Me.labPropertyNeeded.Text = "0 acres"
        '
        'fraThrill
        '
        Me.fraThrill.BackgroundImage = CType(resources.GetObject("fraThrill.BackgroundImage"), System.Drawing.Image)
        Me.fraThrill.Location = New System.Drawing.Point(975, 269)
        Me.fraThrill.Name = "fraThrill"
        Me.fraThrill.Size = New System.Drawing.Size(670, 200)
        Me.fraThrill.TabIndex = 747
        Me.fraThrill.Visible = False
        '
        'fraTame
        '
        Me.fraTame.BackgroundImage = CType(resources.GetObject("fraTame.BackgroundImage"), System.Drawing.Image)
        Me.fraTame.Location = New System.Drawing.Point(1011, 208)
        Me.fraTame.Name = "fraTame"
        Me.fraTame.Size = New System.Drawing.Size(670, 200)
        Me.fraTame.TabIndex = 746
        Me.fraTame.Visible = False
        '
        'fraRest
        '
        Me.fraRest.BackgroundImage = CType(resources.GetObject("fraRest.BackgroundImage"), System.Drawing.Image)
        Me.fraRest.Location = New System.Drawing.Point(1056, 136)
        Me.fraRest.Name = "fraRest"
        Me.fraRest.Size = New System.Drawing.Size(670, 200)
        Me.fraRest.TabIndex = 745
        Me.fraRest.Visible = False
        '
        'fraShops
        '
        Me.fraShops.BackgroundImage = CType(resources.GetObject("fraShops.BackgroundImage"), System.Drawing.Image)
        Me.fraShops.Location = New System.Drawing.Point(1088, 109)
        Me.fraShops.Name = "fraShops"
        Me.fraShops.Size = New System.Drawing.Size(670, 200)
        Me.fraShops.TabIndex = 744
        Me.fraShops.Visible = False
        '
        'imgThrill
        '
        Me.imgThrill.BackColor = System.Drawing.Color.Transparent
        Me.imgThrill.Image = CType(resources.GetObject("imgThrill.Image"), System.Drawing.Image)
        Me.imgThrill.Location = New System.Drawing.Point(137, 172)
        Me.imgThrill.Name = "imgThrill"
        Me.imgThrill.Size = New System.Drawing.Size(102, 14)
        Me.imgThrill.TabIndex = 728
        Me.imgThrill.TabStop = False
        Me.imgThrill.Visible = False
        '
        'labCapacity
        '
        Me.labCapacity.AutoSize = True
        Me.labCapacity.BackColor = System.Drawing.Color.Transparent
        Me.labCapacity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCapacity.ForeColor = System.Drawing.Color.White
        Me.labCapacity.Location = New System.Drawing.Point(139, 151)
        Me.labCapacity.Name = "labCapacity"
        Me.labCapacity.Size = New System.Drawing.Size(43, 14)
        Me.labCapacity.TabIndex = 727
        Me.labCapacity.Text = "Label1"
        '
        'chkCharacters
        '
        Me.chkCharacters.AutoSize = True
        Me.chkCharacters.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCharacters.Location = New System.Drawing.Point(308, 164)
        Me.chkCharacters.Name = "chkCharacters"
        Me.chkCharacters.Size = New System.Drawing.Size(15, 14)
        Me.chkCharacters.TabIndex = 726
        Me.chkCharacters.UseVisualStyleBackColor = False
        '
        'chkShow
        '
        Me.chkShow.AutoSize = True
        Me.chkShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkShow.Location = New System.Drawing.Point(303, 182)
        Me.chkShow.Name = "chkShow"
        Me.chkShow.Size = New System.Drawing.Size(15, 14)
        Me.chkShow.TabIndex = 725
        Me.chkShow.UseVisualStyleBackColor = False
        '
        'cmbQuality
        '
        Me.cmbQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQuality.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbQuality.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQuality.FormattingEnabled = True
        Me.cmbQuality.Location = New System.Drawing.Point(109, 124)
        Me.cmbQuality.Name = "cmbQuality"
        Me.cmbQuality.Size = New System.Drawing.Size(174, 22)
        Me.cmbQuality.TabIndex = 723
        '
        'picStars
        '
        Me.picStars.BackColor = System.Drawing.Color.Transparent
        Me.picStars.Image = CType(resources.GetObject("picStars.Image"), System.Drawing.Image)
        Me.picStars.Location = New System.Drawing.Point(109, 129)
        Me.picStars.Name = "picStars"
        Me.picStars.Size = New System.Drawing.Size(69, 13)
        Me.picStars.TabIndex = 724
        Me.picStars.TabStop = False
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(454, 7)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(201, 22)
        Me.cmbType.TabIndex = 722
        '
        'cmbAttraction
        '
        Me.cmbAttraction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAttraction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAttraction.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAttraction.FormattingEnabled = True
        Me.cmbAttraction.Location = New System.Drawing.Point(130, 7)
        Me.cmbAttraction.Name = "cmbAttraction"
        Me.cmbAttraction.Size = New System.Drawing.Size(212, 22)
        Me.cmbAttraction.TabIndex = 721
        '
        'fraSideBack
        '
        Me.fraSideBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.fraSideBack.BackgroundImage = CType(resources.GetObject("fraSideBack.BackgroundImage"), System.Drawing.Image)
        Me.fraSideBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.fraSideBack.Controls.Add(Me.butConfirm)
        Me.fraSideBack.Controls.Add(Me.butSelectMap)
        Me.fraSideBack.Controls.Add(Me.imgHeader)
        Me.fraSideBack.Controls.Add(Me.labBudget)
        Me.fraSideBack.Controls.Add(Me.picZoneHelp)
        Me.fraSideBack.Controls.Add(Me.chkAttraction1)
        Me.fraSideBack.Controls.Add(Me.fraPanel)
        Me.fraSideBack.Controls.Add(Me.imgZoneHelp)
        Me.fraSideBack.Controls.Add(Me.labBuildType4)
        Me.fraSideBack.Controls.Add(Me.butCancel)
        Me.fraSideBack.Controls.Add(Me.labBuildType3)
        Me.fraSideBack.Controls.Add(Me.cmbParks)
        Me.fraSideBack.Controls.Add(Me.labCosts)
        Me.fraSideBack.Controls.Add(Me.labBuildType2)
        Me.fraSideBack.Controls.Add(Me.labBuildType1)
        Me.fraSideBack.Controls.Add(Me.txtZoneName)
        Me.fraSideBack.Controls.Add(Me.cmbZones)
        Me.fraSideBack.Controls.Add(Me.butEditZone)
        Me.fraSideBack.Controls.Add(Me.labAttTurns)
        Me.fraSideBack.Controls.Add(Me.butNewZone)
        Me.fraSideBack.Controls.Add(Me.labPropertyNeeded)
        Me.fraSideBack.Controls.Add(Me.chkAttraction4)
        Me.fraSideBack.Controls.Add(Me.chkAttraction3)
        Me.fraSideBack.Controls.Add(Me.chkAttraction2)
        Me.fraSideBack.Controls.Add(Me.fraPark)
        Me.fraSideBack.Location = New System.Drawing.Point(4, 4)
        Me.fraSideBack.Name = "fraSideBack"
        Me.fraSideBack.Size = New System.Drawing.Size(992, 722)
        Me.fraSideBack.TabIndex = 749
        '
        'butConfirm
        '
        Me.butConfirm.Image = CType(resources.GetObject("butConfirm.Image"), System.Drawing.Image)
        Me.butConfirm.Location = New System.Drawing.Point(79, 693)
        Me.butConfirm.Name = "butConfirm"
        Me.butConfirm.Size = New System.Drawing.Size(139, 21)
        Me.butConfirm.TabIndex = 743
        Me.butConfirm.TabStop = False
        Me.butConfirm.Visible = False
        '
        'butSelectMap
        '
        Me.butSelectMap.Image = CType(resources.GetObject("butSelectMap.Image"), System.Drawing.Image)
        Me.butSelectMap.Location = New System.Drawing.Point(602, 12)
        Me.butSelectMap.Name = "butSelectMap"
        Me.butSelectMap.Size = New System.Drawing.Size(227, 31)
        Me.butSelectMap.TabIndex = 742
        Me.butSelectMap.TabStop = False
        '
        'imgHeader
        '
        Me.imgHeader.Image = CType(resources.GetObject("imgHeader.Image"), System.Drawing.Image)
        Me.imgHeader.Location = New System.Drawing.Point(332, 5)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(520, 45)
        Me.imgHeader.TabIndex = 741
        Me.imgHeader.TabStop = False
        '
        'labBudget
        '
        Me.labBudget.AutoSize = True
        Me.labBudget.BackColor = System.Drawing.Color.Transparent
        Me.labBudget.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBudget.ForeColor = System.Drawing.Color.White
        Me.labBudget.Location = New System.Drawing.Point(99, 120)
        Me.labBudget.Name = "labBudget"
        Me.labBudget.Size = New System.Drawing.Size(83, 15)
        Me.labBudget.TabIndex = 740
        Me.labBudget.Text = "$100,000,000"
        '
        'picZoneHelp
        '
        Me.picZoneHelp.BackgroundImage = CType(resources.GetObject("picZoneHelp.BackgroundImage"), System.Drawing.Image)
        Me.picZoneHelp.Location = New System.Drawing.Point(9, 358)
        Me.picZoneHelp.Name = "picZoneHelp"
        Me.picZoneHelp.Size = New System.Drawing.Size(316, 89)
        Me.picZoneHelp.TabIndex = 718
        Me.picZoneHelp.Visible = False
        '
        'fraPanel
        '
        Me.fraPanel.BackColor = System.Drawing.SystemColors.ControlDark
        Me.fraPanel.Controls.Add(Me.cmbQuality)
        Me.fraPanel.Controls.Add(Me.picStars)
        Me.fraPanel.Controls.Add(Me.labCapacity)
        Me.fraPanel.Controls.Add(Me.imgThrill)
        Me.fraPanel.Controls.Add(Me.txtAttractionName)
        Me.fraPanel.Controls.Add(Me.cmbAttZone)
        Me.fraPanel.Controls.Add(Me.cmbTheme)
        Me.fraPanel.Controls.Add(Me.cmbSize)
        Me.fraPanel.Controls.Add(Me.cmbType)
        Me.fraPanel.Controls.Add(Me.chkCharacters)
        Me.fraPanel.Controls.Add(Me.chkShow)
        Me.fraPanel.Controls.Add(Me.cmbAttraction)
        Me.fraPanel.Location = New System.Drawing.Point(331, 377)
        Me.fraPanel.Name = "fraPanel"
        Me.fraPanel.Size = New System.Drawing.Size(670, 200)
        Me.fraPanel.TabIndex = 730
        Me.fraPanel.Visible = False
        '
        'imgZoneHelp
        '
        Me.imgZoneHelp.BackColor = System.Drawing.Color.Transparent
        Me.imgZoneHelp.Image = CType(resources.GetObject("imgZoneHelp.Image"), System.Drawing.Image)
        Me.imgZoneHelp.Location = New System.Drawing.Point(298, 270)
        Me.imgZoneHelp.Name = "imgZoneHelp"
        Me.imgZoneHelp.Size = New System.Drawing.Size(25, 25)
        Me.imgZoneHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgZoneHelp.TabIndex = 717
        Me.imgZoneHelp.TabStop = False
        '
        'fraPark
        '
        Me.fraPark.BackColor = System.Drawing.Color.Gray
        Me.fraPark.Location = New System.Drawing.Point(335, 59)
        Me.fraPark.Name = "fraPark"
        Me.fraPark.Size = New System.Drawing.Size(657, 663)
        Me.fraPark.TabIndex = 733
        '
        'frmBuildWaterParkAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1000, 730)
        Me.Controls.Add(Me.fraThrill)
        Me.Controls.Add(Me.fraTame)
        Me.Controls.Add(Me.fraRest)
        Me.Controls.Add(Me.fraShops)
        Me.Controls.Add(Me.labDevAcres)
        Me.Controls.Add(Me.fraSideBack)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBuildWaterParkAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgThrill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStars, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSideBack.ResumeLayout(False)
        Me.fraSideBack.PerformLayout()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butSelectMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPanel.ResumeLayout(False)
        Me.fraPanel.PerformLayout()
        CType(Me.imgZoneHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbTheme As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAttZone As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSize As System.Windows.Forms.ComboBox
    Friend WithEvents txtAttractionName As System.Windows.Forms.TextBox
    Friend WithEvents cmbParks As System.Windows.Forms.ComboBox
    Friend WithEvents labDevAcres As System.Windows.Forms.Label
    Friend WithEvents labBuildType4 As System.Windows.Forms.Label
    Friend WithEvents labBuildType3 As System.Windows.Forms.Label
    Friend WithEvents labBuildType2 As System.Windows.Forms.Label
    Friend WithEvents labBuildType1 As System.Windows.Forms.Label
    Friend WithEvents butEditZone As System.Windows.Forms.Button
    Friend WithEvents butNewZone As System.Windows.Forms.Button
    Friend WithEvents txtZoneName As System.Windows.Forms.TextBox
    Friend WithEvents cmbZones As System.Windows.Forms.ComboBox
    Friend WithEvents chkAttraction4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttraction3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttraction2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttraction1 As System.Windows.Forms.CheckBox
    Friend WithEvents butCancel As System.Windows.Forms.PictureBox
    Friend WithEvents labCosts As System.Windows.Forms.Label
    Friend WithEvents labAttTurns As System.Windows.Forms.Label
    Friend WithEvents labPropertyNeeded As System.Windows.Forms.Label
    Friend WithEvents fraThrill As System.Windows.Forms.Panel
    Friend WithEvents fraTame As System.Windows.Forms.Panel
    Friend WithEvents fraRest As System.Windows.Forms.Panel
    Friend WithEvents fraShops As System.Windows.Forms.Panel
    Friend WithEvents imgThrill As System.Windows.Forms.PictureBox
    Friend WithEvents labCapacity As System.Windows.Forms.Label
    Friend WithEvents chkCharacters As System.Windows.Forms.CheckBox
    Friend WithEvents chkShow As System.Windows.Forms.CheckBox
    Friend WithEvents cmbQuality As System.Windows.Forms.ComboBox
    Friend WithEvents picStars As System.Windows.Forms.PictureBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAttraction As System.Windows.Forms.ComboBox
    Friend WithEvents fraSideBack As System.Windows.Forms.Panel
    Friend WithEvents picZoneHelp As System.Windows.Forms.Panel
    Friend WithEvents fraPanel As System.Windows.Forms.Panel
    Friend WithEvents imgZoneHelp As System.Windows.Forms.PictureBox
    Friend WithEvents fraPark As System.Windows.Forms.Panel
    Friend WithEvents labBudget As System.Windows.Forms.Label
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents butSelectMap As System.Windows.Forms.PictureBox
    Friend WithEvents butConfirm As System.Windows.Forms.PictureBox
End Class
