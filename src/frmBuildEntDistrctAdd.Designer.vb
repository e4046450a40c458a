<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuildEntDistrctAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuildEntDistrctAdd))
        Me.fraPanel = New System.Windows.Forms.Panel()
        Me.cmbQuality = New System.Windows.Forms.ComboBox()
        Me.chkCharacters = New System.Windows.Forms.CheckBox()
        Me.chkShow = New System.Windows.Forms.CheckBox()
        Me.cmbType = New System.Windows.Forms.ComboBox()
        Me.txtAttractionName = New System.Windows.Forms.TextBox()
        Me.cmbTheme = New System.Windows.Forms.ComboBox()
        Me.cmbSize = New System.Windows.Forms.ComboBox()
        Me.fraSnack = New System.Windows.Forms.Panel()
        Me.fraQSR = New System.Windows.Forms.Panel()
        Me.fraFSR = New System.Windows.Forms.Panel()
        Me.fraStore = New System.Windows.Forms.Panel()
        Me.fraMovie = New System.Windows.Forms.Panel()
        Me.fraSideBack = New System.Windows.Forms.Panel()
        Me.butConfirm = New System.Windows.Forms.PictureBox()
        Me.butSelectMap = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.labBudget = New System.Windows.Forms.Label()
        Me.fraPark = New System.Windows.Forms.Panel()
        Me.labAttTurns = New System.Windows.Forms.Label()
        Me.labPropertyNeeded = New System.Windows.Forms.Label()
        Me.labCosts = New System.Windows.Forms.Label()
        Me.butCancel = New System.Windows.Forms.PictureBox()
        Me.cmbDistricts = New System.Windows.Forms.ComboBox()
        Me.labDevAcres = New System.Windows.Forms.Label()
        Me.chkAttraction9 = New System.Windows.Forms.CheckBox()
        Me.chkAttraction8 = New System.Windows.Forms.CheckBox()
        Me.chkAttraction7 = New System.Windows.Forms.CheckBox()
        Me.chkAttraction6 = New System.Windows.Forms.CheckBox()
        Me.chkAttraction5 = New System.Windows.Forms.CheckBox()
        Me.labBuildType9 = New System.Windows.Forms.Label()
        Me.chkAttraction4 = New System.Windows.Forms.CheckBox()
        Me.labBuildType8 = New System.Windows.Forms.Label()
        Me.chkAttraction3 = New System.Windows.Forms.CheckBox()
        Me.labBuildType7 = New System.Windows.Forms.Label()
        Me.chkAttraction2 = New System.Windows.Forms.CheckBox()
        Me.labBuildType6 = New System.Windows.Forms.Label()
        Me.chkAttraction1 = New System.Windows.Forms.CheckBox()
        Me.labBuildType5 = New System.Windows.Forms.Label()
        Me.labBuildType4 = New System.Windows.Forms.Label()
        Me.labBuildType3 = New System.Windows.Forms.Label()
        Me.labBuildType2 = New System.Windows.Forms.Label()
        Me.labBuildType1 = New System.Windows.Forms.Label()
        Me.fraKiosk = New System.Windows.Forms.Panel()
        Me.fraClub = New System.Windows.Forms.Panel()
        Me.fraTheatre = New System.Windows.Forms.Panel()
        Me.fraGolf = New System.Windows.Forms.Panel()
        Me.fraPanel.SuspendLayout()
        Me.fraSideBack.SuspendLayout()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butSelectMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraPanel
        '
        Me.fraPanel.BackColor = System.Drawing.SystemColors.ControlDark
        Me.fraPanel.Controls.Add(Me.cmbQuality)
        Me.fraPanel.Controls.Add(Me.chkCharacters)
        Me.fraPanel.Controls.Add(Me.chkShow)
        Me.fraPanel.Controls.Add(Me.cmbType)
        Me.fraPanel.Controls.Add(Me.txtAttractionName)
        Me.fraPanel.Controls.Add(Me.cmbTheme)
        Me.fraPanel.Controls.Add(Me.cmbSize)
        Me.fraPanel.Location = New System.Drawing.Point(331, 377)
        Me.fraPanel.Name = "fraPanel"
        Me.fraPanel.Size = New System.Drawing.Size(670, 200)
        Me.fraPanel.TabIndex = 730
        Me.fraPanel.Visible = False
        '
        'cmbQuality
        '
        Me.cmbQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbQuality.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbQuality.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbQuality.FormattingEnabled = True
        Me.cmbQuality.Location = New System.Drawing.Point(109, 122)
        Me.cmbQuality.Name = "cmbQuality"
        Me.cmbQuality.Size = New System.Drawing.Size(174, 22)
        Me.cmbQuality.TabIndex = 723
        '
        'chkCharacters
        '
        Me.chkCharacters.AutoSize = True
        Me.chkCharacters.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCharacters.Location = New System.Drawing.Point(124, 156)
        Me.chkCharacters.Name = "chkCharacters"
        Me.chkCharacters.Size = New System.Drawing.Size(15, 14)
        Me.chkCharacters.TabIndex = 726
        Me.chkCharacters.UseVisualStyleBackColor = False
        '
        'chkShow
        '
        Me.chkShow.AutoSize = True
        Me.chkShow.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkShow.Location = New System.Drawing.Point(119, 174)
        Me.chkShow.Name = "chkShow"
        Me.chkShow.Size = New System.Drawing.Size(15, 14)
        Me.chkShow.TabIndex = 725
        Me.chkShow.UseVisualStyleBackColor = False
        '
        'cmbType
        '
        Me.cmbType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Location = New System.Drawing.Point(123, 46)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(201, 22)
        Me.cmbType.TabIndex = 722
        '
        'txtAttractionName
        '
        Me.txtAttractionName.Enabled = False
        Me.txtAttractionName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttractionName.Location = New System.Drawing.Point(124, 22)
        Me.txtAttractionName.Name = "txtAttractionName"
        Me.txtAttractionName.Size = New System.Drawing.Size(218, 20)
        Me.txtAttractionName.TabIndex = 717
        '
        'cmbTheme
        '
        Me.cmbTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTheme.Enabled = False
        Me.cmbTheme.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTheme.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTheme.FormattingEnabled = True
        Me.cmbTheme.Location = New System.Drawing.Point(112, 96)
        Me.cmbTheme.Name = "cmbTheme"
        Me.cmbTheme.Size = New System.Drawing.Size(176, 22)
        Me.cmbTheme.TabIndex = 720
        '
        'cmbSize
        '
        Me.cmbSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSize.Enabled = False
        Me.cmbSize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbSize.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSize.FormattingEnabled = True
        Me.cmbSize.Location = New System.Drawing.Point(50, 71)
        Me.cmbSize.Name = "cmbSize"
        Me.cmbSize.Size = New System.Drawing.Size(154, 22)
        Me.cmbSize.TabIndex = 718
        '
        'fraSnack
        '
        Me.fraSnack.BackgroundImage = CType(resources.GetObject("fraSnack.BackgroundImage"), System.Drawing.Image)
        Me.fraSnack.Location = New System.Drawing.Point(967, 350)
        Me.fraSnack.Name = "fraSnack"
        Me.fraSnack.Size = New System.Drawing.Size(670, 200)
        Me.fraSnack.TabIndex = 740
        Me.fraSnack.Visible = False
        '
        'fraQSR
        '
        Me.fraQSR.BackgroundImage = CType(resources.GetObject("fraQSR.BackgroundImage"), System.Drawing.Image)
        Me.fraQSR.Location = New System.Drawing.Point(1010, 270)
        Me.fraQSR.Name = "fraQSR"
        Me.fraQSR.Size = New System.Drawing.Size(670, 200)
        Me.fraQSR.TabIndex = 739
        Me.fraQSR.Visible = False
        '
        'fraFSR
        '
        Me.fraFSR.BackgroundImage = CType(resources.GetObject("fraFSR.BackgroundImage"), System.Drawing.Image)
        Me.fraFSR.Location = New System.Drawing.Point(1045, 218)
        Me.fraFSR.Name = "fraFSR"
        Me.fraFSR.Size = New System.Drawing.Size(670, 200)
        Me.fraFSR.TabIndex = 738
        Me.fraFSR.Visible = False
        '
        'fraStore
        '
        Me.fraStore.BackgroundImage = CType(resources.GetObject("fraStore.BackgroundImage"), System.Drawing.Image)
        Me.fraStore.Location = New System.Drawing.Point(1180, 144)
        Me.fraStore.Name = "fraStore"
        Me.fraStore.Size = New System.Drawing.Size(670, 200)
        Me.fraStore.TabIndex = 735
        Me.fraStore.Visible = False
        '
        'fraMovie
        '
        Me.fraMovie.BackgroundImage = CType(resources.GetObject("fraMovie.BackgroundImage"), System.Drawing.Image)
        Me.fraMovie.Location = New System.Drawing.Point(1248, 66)
        Me.fraMovie.Name = "fraMovie"
        Me.fraMovie.Size = New System.Drawing.Size(670, 200)
        Me.fraMovie.TabIndex = 734
        Me.fraMovie.Visible = False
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
        Me.fraSideBack.Controls.Add(Me.fraPanel)
        Me.fraSideBack.Controls.Add(Me.fraPark)
        Me.fraSideBack.Controls.Add(Me.labAttTurns)
        Me.fraSideBack.Controls.Add(Me.labPropertyNeeded)
        Me.fraSideBack.Controls.Add(Me.labCosts)
        Me.fraSideBack.Controls.Add(Me.butCancel)
        Me.fraSideBack.Controls.Add(Me.cmbDistricts)
        Me.fraSideBack.Controls.Add(Me.labDevAcres)
        Me.fraSideBack.Controls.Add(Me.chkAttraction9)
        Me.fraSideBack.Controls.Add(Me.chkAttraction8)
        Me.fraSideBack.Controls.Add(Me.chkAttraction7)
        Me.fraSideBack.Controls.Add(Me.chkAttraction6)
        Me.fraSideBack.Controls.Add(Me.chkAttraction5)
        Me.fraSideBack.Controls.Add(Me.labBuildType9)
        Me.fraSideBack.Controls.Add(Me.chkAttraction4)
        Me.fraSideBack.Controls.Add(Me.labBuildType8)
        Me.fraSideBack.Controls.Add(Me.chkAttraction3)
        Me.fraSideBack.Controls.Add(Me.labBuildType7)
        Me.fraSideBack.Controls.Add(Me.chkAttraction2)
        Me.fraSideBack.Controls.Add(Me.labBuildType6)
        Me.fraSideBack.Controls.Add(Me.chkAttraction1)
        Me.fraSideBack.Controls.Add(Me.labBuildType5)
        Me.fraSideBack.Controls.Add(Me.labBuildType4)
        Me.fraSideBack.Controls.Add(Me.labBuildType3)
        Me.fraSideBack.Controls.Add(Me.labBuildType2)
        Me.fraSideBack.Controls.Add(Me.labBuildType1)
        Me.fraSideBack.Location = New System.Drawing.Point(4, 4)
        Me.fraSideBack.Name = "fraSideBack"
        Me.fraSideBack.Size = New System.Drawing.Size(992, 722)
        Me.fraSideBack.TabIndex = 741
        '
        'butConfirm
        '
        Me.butConfirm.Image = CType(resources.GetObject("butConfirm.Image"), System.Drawing.Image)
        Me.butConfirm.Location = New System.Drawing.Point(79, 693)
        Me.butConfirm.Name = "butConfirm"
        Me.butConfirm.Size = New System.Drawing.Size(139, 21)
        Me.butConfirm.TabIndex = 739
        Me.butConfirm.TabStop = False
        Me.butConfirm.Visible = False
        '
        'butSelectMap
        '
        Me.butSelectMap.Image = CType(resources.GetObject("butSelectMap.Image"), System.Drawing.Image)
        Me.butSelectMap.Location = New System.Drawing.Point(602, 12)
        Me.butSelectMap.Name = "butSelectMap"
        Me.butSelectMap.Size = New System.Drawing.Size(227, 31)
        Me.butSelectMap.TabIndex = 738
        Me.butSelectMap.TabStop = False
        '
        'imgHeader
        '
        Me.imgHeader.Image = CType(resources.GetObject("imgHeader.Image"), System.Drawing.Image)
        Me.imgHeader.Location = New System.Drawing.Point(332, 5)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(520, 45)
        Me.imgHeader.TabIndex = 737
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
        Me.labBudget.TabIndex = 734
        Me.labBudget.Text = "$100,000,000"
        '
        'fraPark
        '
        Me.fraPark.BackColor = System.Drawing.Color.Gray
        Me.fraPark.Location = New System.Drawing.Point(335, 59)
        Me.fraPark.Name = "fraPark"
        Me.fraPark.Size = New System.Drawing.Size(657, 663)
        Me.fraPark.TabIndex = 733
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
        Me.labAttTurns.TabIndex = 688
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
        Me.labPropertyNeeded.TabIndex = 687
        Me.labPropertyNeeded.Text = "0 acres"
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
        Me.labCosts.TabIndex = 690
        Me.labCosts.Text = "$100,000,000"
        '
        'butCancel
        '
        Me.butCancel.Image = CType(resources.GetObject("butCancel.Image"), System.Drawing.Image)
        Me.butCancel.Location = New System.Drawing.Point(302, 4)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(22, 21)
        Me.butCancel.TabIndex = 691
        Me.butCancel.TabStop = False
        '
        'cmbDistricts
        '
        Me.cmbDistricts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistricts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbDistricts.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDistricts.FormattingEnabled = True
        Me.cmbDistricts.Location = New System.Drawing.Point(126, 77)
        Me.cmbDistricts.Name = "cmbDistricts"
        Me.cmbDistricts.Size = New System.Drawing.Size(188, 22)
        Me.cmbDistricts.TabIndex = 716
        '
        'labDevAcres
        '
        Me.labDevAcres.AutoSize = True
        Me.labDevAcres.BackColor = System.Drawing.Color.Transparent
        Me.labDevAcres.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDevAcres.ForeColor = System.Drawing.Color.White
        Me.labDevAcres.Location = New System.Drawing.Point(169, 100)
        Me.labDevAcres.Name = "labDevAcres"
        Me.labDevAcres.Size = New System.Drawing.Size(137, 15)
        Me.labDevAcres.TabIndex = 715
        Me.labDevAcres.Text = "1,000,000 sf (35 acres)"
        '
        'chkAttraction9
        '
        Me.chkAttraction9.AutoSize = True
        Me.chkAttraction9.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction9.Enabled = False
        Me.chkAttraction9.Location = New System.Drawing.Point(15, 572)
        Me.chkAttraction9.Name = "chkAttraction9"
        Me.chkAttraction9.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction9.TabIndex = 700
        Me.chkAttraction9.UseVisualStyleBackColor = False
        '
        'chkAttraction8
        '
        Me.chkAttraction8.AutoSize = True
        Me.chkAttraction8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction8.Enabled = False
        Me.chkAttraction8.Location = New System.Drawing.Point(15, 539)
        Me.chkAttraction8.Name = "chkAttraction8"
        Me.chkAttraction8.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction8.TabIndex = 699
        Me.chkAttraction8.UseVisualStyleBackColor = False
        '
        'chkAttraction7
        '
        Me.chkAttraction7.AutoSize = True
        Me.chkAttraction7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction7.Enabled = False
        Me.chkAttraction7.Location = New System.Drawing.Point(15, 505)
        Me.chkAttraction7.Name = "chkAttraction7"
        Me.chkAttraction7.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction7.TabIndex = 698
        Me.chkAttraction7.UseVisualStyleBackColor = False
        '
        'chkAttraction6
        '
        Me.chkAttraction6.AutoSize = True
        Me.chkAttraction6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction6.Enabled = False
        Me.chkAttraction6.Location = New System.Drawing.Point(15, 469)
        Me.chkAttraction6.Name = "chkAttraction6"
        Me.chkAttraction6.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction6.TabIndex = 697
        Me.chkAttraction6.UseVisualStyleBackColor = False
        '
        'chkAttraction5
        '
        Me.chkAttraction5.AutoSize = True
        Me.chkAttraction5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction5.Enabled = False
        Me.chkAttraction5.Location = New System.Drawing.Point(15, 434)
        Me.chkAttraction5.Name = "chkAttraction5"
        Me.chkAttraction5.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction5.TabIndex = 696
        Me.chkAttraction5.UseVisualStyleBackColor = False
        '
        'labBuildType9
        '
        Me.labBuildType9.AutoSize = True
        Me.labBuildType9.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType9.Location = New System.Drawing.Point(150, 237)
        Me.labBuildType9.Name = "labBuildType9"
        Me.labBuildType9.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType9.TabIndex = 714
        Me.labBuildType9.Text = "0"
        '
        'chkAttraction4
        '
        Me.chkAttraction4.AutoSize = True
        Me.chkAttraction4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction4.Enabled = False
        Me.chkAttraction4.Location = New System.Drawing.Point(15, 400)
        Me.chkAttraction4.Name = "chkAttraction4"
        Me.chkAttraction4.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction4.TabIndex = 695
        Me.chkAttraction4.UseVisualStyleBackColor = False
        '
        'labBuildType8
        '
        Me.labBuildType8.AutoSize = True
        Me.labBuildType8.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType8.Location = New System.Drawing.Point(150, 214)
        Me.labBuildType8.Name = "labBuildType8"
        Me.labBuildType8.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType8.TabIndex = 713
        Me.labBuildType8.Text = "0"
        '
        'chkAttraction3
        '
        Me.chkAttraction3.AutoSize = True
        Me.chkAttraction3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction3.Enabled = False
        Me.chkAttraction3.Location = New System.Drawing.Point(15, 364)
        Me.chkAttraction3.Name = "chkAttraction3"
        Me.chkAttraction3.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction3.TabIndex = 694
        Me.chkAttraction3.UseVisualStyleBackColor = False
        '
        'labBuildType7
        '
        Me.labBuildType7.AutoSize = True
        Me.labBuildType7.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType7.Location = New System.Drawing.Point(150, 191)
        Me.labBuildType7.Name = "labBuildType7"
        Me.labBuildType7.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType7.TabIndex = 712
        Me.labBuildType7.Text = "0"
        '
        'chkAttraction2
        '
        Me.chkAttraction2.AutoSize = True
        Me.chkAttraction2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction2.Enabled = False
        Me.chkAttraction2.Location = New System.Drawing.Point(15, 329)
        Me.chkAttraction2.Name = "chkAttraction2"
        Me.chkAttraction2.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction2.TabIndex = 693
        Me.chkAttraction2.UseVisualStyleBackColor = False
        '
        'labBuildType6
        '
        Me.labBuildType6.AutoSize = True
        Me.labBuildType6.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType6.Location = New System.Drawing.Point(150, 168)
        Me.labBuildType6.Name = "labBuildType6"
        Me.labBuildType6.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType6.TabIndex = 711
        Me.labBuildType6.Text = "0"
        '
        'chkAttraction1
        '
        Me.chkAttraction1.AutoSize = True
        Me.chkAttraction1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAttraction1.Enabled = False
        Me.chkAttraction1.Location = New System.Drawing.Point(15, 299)
        Me.chkAttraction1.Name = "chkAttraction1"
        Me.chkAttraction1.Size = New System.Drawing.Size(15, 14)
        Me.chkAttraction1.TabIndex = 692
        Me.chkAttraction1.UseVisualStyleBackColor = False
        '
        'labBuildType5
        '
        Me.labBuildType5.AutoSize = True
        Me.labBuildType5.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType5.Location = New System.Drawing.Point(13, 250)
        Me.labBuildType5.Name = "labBuildType5"
        Me.labBuildType5.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType5.TabIndex = 710
        Me.labBuildType5.Text = "0"
        '
        'labBuildType4
        '
        Me.labBuildType4.AutoSize = True
        Me.labBuildType4.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType4.Location = New System.Drawing.Point(13, 227)
        Me.labBuildType4.Name = "labBuildType4"
        Me.labBuildType4.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType4.TabIndex = 709
        Me.labBuildType4.Text = "0"
        '
        'labBuildType3
        '
        Me.labBuildType3.AutoSize = True
        Me.labBuildType3.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType3.Location = New System.Drawing.Point(13, 204)
        Me.labBuildType3.Name = "labBuildType3"
        Me.labBuildType3.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType3.TabIndex = 708
        Me.labBuildType3.Text = "0"
        '
        'labBuildType2
        '
        Me.labBuildType2.AutoSize = True
        Me.labBuildType2.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType2.Location = New System.Drawing.Point(13, 181)
        Me.labBuildType2.Name = "labBuildType2"
        Me.labBuildType2.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType2.TabIndex = 707
        Me.labBuildType2.Text = "0"
        '
        'labBuildType1
        '
        Me.labBuildType1.AutoSize = True
        Me.labBuildType1.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType1.Location = New System.Drawing.Point(13, 158)
        Me.labBuildType1.Name = "labBuildType1"
        Me.labBuildType1.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType1.TabIndex = 706
        Me.labBuildType1.Text = "0"
        '
        'fraKiosk
        '
        Me.fraKiosk.BackgroundImage = CType(resources.GetObject("fraKiosk.BackgroundImage"), System.Drawing.Image)
        Me.fraKiosk.Location = New System.Drawing.Point(1094, 188)
        Me.fraKiosk.Name = "fraKiosk"
        Me.fraKiosk.Size = New System.Drawing.Size(670, 200)
        Me.fraKiosk.TabIndex = 737
        Me.fraKiosk.Visible = False
        '
        'fraClub
        '
        Me.fraClub.BackgroundImage = CType(resources.GetObject("fraClub.BackgroundImage"), System.Drawing.Image)
        Me.fraClub.Location = New System.Drawing.Point(1210, 117)
        Me.fraClub.Name = "fraClub"
        Me.fraClub.Size = New System.Drawing.Size(670, 200)
        Me.fraClub.TabIndex = 736
        Me.fraClub.Visible = False
        '
        'fraTheatre
        '
        Me.fraTheatre.BackgroundImage = CType(resources.GetObject("fraTheatre.BackgroundImage"), System.Drawing.Image)
        Me.fraTheatre.Location = New System.Drawing.Point(1308, 49)
        Me.fraTheatre.Name = "fraTheatre"
        Me.fraTheatre.Size = New System.Drawing.Size(670, 200)
        Me.fraTheatre.TabIndex = 733
        Me.fraTheatre.Visible = False
        '
        'fraGolf
        '
        Me.fraGolf.BackgroundImage = CType(resources.GetObject("fraGolf.BackgroundImage"), System.Drawing.Image)
        Me.fraGolf.Location = New System.Drawing.Point(1340, 22)
        Me.fraGolf.Name = "fraGolf"
        Me.fraGolf.Size = New System.Drawing.Size(670, 200)
        Me.fraGolf.TabIndex = 732
        Me.fraGolf.Visible = False
        '
        'frmBuildEntDistrctAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1000, 730)
        Me.Controls.Add(Me.fraSnack)
        Me.Controls.Add(Me.fraQSR)
        Me.Controls.Add(Me.fraFSR)
        Me.Controls.Add(Me.fraStore)
        Me.Controls.Add(Me.fraMovie)
        Me.Controls.Add(Me.fraSideBack)
        Me.Controls.Add(Me.fraKiosk)
        Me.Controls.Add(Me.fraClub)
        Me.Controls.Add(Me.fraTheatre)
        Me.Controls.Add(Me.fraGolf)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBuildEntDistrctAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.fraPanel.ResumeLayout(False)
        Me.fraPanel.PerformLayout()
        Me.fraSideBack.ResumeLayout(False)
        Me.fraSideBack.PerformLayout()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butSelectMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fraPanel As System.Windows.Forms.Panel
    Friend WithEvents cmbQuality As System.Windows.Forms.ComboBox
    Friend WithEvents chkCharacters As System.Windows.Forms.CheckBox
    Friend WithEvents chkShow As System.Windows.Forms.CheckBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents txtAttractionName As System.Windows.Forms.TextBox
    Friend WithEvents cmbTheme As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSize As System.Windows.Forms.ComboBox
    Friend WithEvents fraSnack As System.Windows.Forms.Panel
    Friend WithEvents fraQSR As System.Windows.Forms.Panel
    Friend WithEvents fraFSR As System.Windows.Forms.Panel
    Friend WithEvents fraStore As System.Windows.Forms.Panel
    Friend WithEvents fraMovie As System.Windows.Forms.Panel
    Friend WithEvents fraSideBack As System.Windows.Forms.Panel
    Friend WithEvents fraPark As System.Windows.Forms.Panel
    Friend WithEvents labAttTurns As System.Windows.Forms.Label
    Friend WithEvents labPropertyNeeded As System.Windows.Forms.Label
    Friend WithEvents labCosts As System.Windows.Forms.Label
    Friend WithEvents butCancel As System.Windows.Forms.PictureBox
    Friend WithEvents cmbDistricts As System.Windows.Forms.ComboBox
    Friend WithEvents labDevAcres As System.Windows.Forms.Label
    Friend WithEvents chkAttraction9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttraction8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttraction7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttraction6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAttraction5 As System.Windows.Forms.CheckBox
    Friend WithEvents labBuildType9 As System.Windows.Forms.Label
    Friend WithEvents chkAttraction4 As System.Windows.Forms.CheckBox
    Friend WithEvents labBuildType8 As System.Windows.Forms.Label
    Friend WithEvents chkAttraction3 As System.Windows.Forms.CheckBox
    Friend WithEvents labBuildType7 As System.Windows.Forms.Label
    Friend WithEvents chkAttraction2 As System.Windows.Forms.CheckBox
    Friend WithEvents labBuildType6 As System.Windows.Forms.Label
    Friend WithEvents chkAttraction1 As System.Windows.Forms.CheckBox
    Friend WithEvents labBuildType5 As System.Windows.Forms.Label
    Friend WithEvents labBuildType4 As System.Windows.Forms.Label
    Friend WithEvents labBuildType3 As System.Windows.Forms.Label
    Friend WithEvents labBuildType2 As System.Windows.Forms.Label
    Friend WithEvents labBuildType1 As System.Windows.Forms.Label
    Friend WithEvents fraKiosk As System.Windows.Forms.Panel
    Friend WithEvents fraClub As System.Windows.Forms.Panel
    Friend WithEvents fraTheatre As System.Windows.Forms.Panel
    Friend WithEvents fraGolf As System.Windows.Forms.Panel
    Friend WithEvents labBudget As System.Windows.Forms.Label
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents butSelectMap As System.Windows.Forms.PictureBox
    Friend WithEvents butConfirm As System.Windows.Forms.PictureBox
End Class
