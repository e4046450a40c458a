<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuildHotel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuildHotel))
        Me.labAvgPrice = New System.Windows.Forms.Label
        Me.txtPrice = New System.Windows.Forms.TextBox
        Me.chkDeluxe = New System.Windows.Forms.CheckBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.cmbHotelTheme = New System.Windows.Forms.ComboBox
        Me.chkDeluxePool = New System.Windows.Forms.CheckBox
        Me.chkRegPool = New System.Windows.Forms.CheckBox
        Me.chkArcade = New System.Windows.Forms.CheckBox
        Me.chkSpa = New System.Windows.Forms.CheckBox
        Me.txtRooms = New System.Windows.Forms.TextBox
        Me.chkLuxury = New System.Windows.Forms.CheckBox
        Me.chkModerate = New System.Windows.Forms.CheckBox
        Me.chkValue = New System.Windows.Forms.CheckBox
        Me.chkEconomy = New System.Windows.Forms.CheckBox
        Me.chkRest3Char = New System.Windows.Forms.CheckBox
        Me.chkRest3Show = New System.Windows.Forms.CheckBox
        Me.chkRest2Char = New System.Windows.Forms.CheckBox
        Me.chkRest2Show = New System.Windows.Forms.CheckBox
        Me.chkRest1Char = New System.Windows.Forms.CheckBox
        Me.chkRest1Show = New System.Windows.Forms.CheckBox
        Me.cmbRestaurant3Type = New System.Windows.Forms.ComboBox
        Me.cmbRestaurant2Type = New System.Windows.Forms.ComboBox
        Me.cmbRestaurant1Type = New System.Windows.Forms.ComboBox
        Me.cmbRestaurant3 = New System.Windows.Forms.ComboBox
        Me.txtRestaurant3 = New System.Windows.Forms.TextBox
        Me.cmbRestaurant2 = New System.Windows.Forms.ComboBox
        Me.txtRestaurant2 = New System.Windows.Forms.TextBox
        Me.cmbRestaurant1 = New System.Windows.Forms.ComboBox
        Me.txtRestaurant1 = New System.Windows.Forms.TextBox
        Me.cmbRestaurant = New System.Windows.Forms.ComboBox
        Me.chkRestaurant = New System.Windows.Forms.CheckBox
        Me.cmbFoodCourt3Type = New System.Windows.Forms.ComboBox
        Me.cmbFoodCourt2Type = New System.Windows.Forms.ComboBox
        Me.cmbFoodCourt1Type = New System.Windows.Forms.ComboBox
        Me.cmbFoodCourt3 = New System.Windows.Forms.ComboBox
        Me.txtFoodCourt3 = New System.Windows.Forms.TextBox
        Me.cmbFoodCourt2 = New System.Windows.Forms.ComboBox
        Me.txtFoodCourt2 = New System.Windows.Forms.TextBox
        Me.cmbFoodCourt1 = New System.Windows.Forms.ComboBox
        Me.txtFoodCourt1 = New System.Windows.Forms.TextBox
        Me.cmbFoodCourt = New System.Windows.Forms.ComboBox
        Me.chkFoodCourt = New System.Windows.Forms.CheckBox
        Me.cmbShop3Type = New System.Windows.Forms.ComboBox
        Me.cmbShop2Type = New System.Windows.Forms.ComboBox
        Me.cmbShop1Type = New System.Windows.Forms.ComboBox
        Me.cmbShop3 = New System.Windows.Forms.ComboBox
        Me.txtShop3 = New System.Windows.Forms.TextBox
        Me.cmbShop2 = New System.Windows.Forms.ComboBox
        Me.txtShop2 = New System.Windows.Forms.TextBox
        Me.cmbShop1 = New System.Windows.Forms.ComboBox
        Me.txtShop1 = New System.Windows.Forms.TextBox
        Me.cmbShops = New System.Windows.Forms.ComboBox
        Me.chkShops = New System.Windows.Forms.CheckBox
        Me.labCosts = New System.Windows.Forms.Label
        Me.labTurns = New System.Windows.Forms.Label
        Me.labPropertyNeeded = New System.Windows.Forms.Label
        Me.labLargeAmenCosts = New System.Windows.Forms.Label
        Me.labSmallAmenCosts = New System.Windows.Forms.Label
        Me.labRoomCosts = New System.Windows.Forms.Label
        Me.labPerRoom = New System.Windows.Forms.Label
        Me.butCancel = New System.Windows.Forms.PictureBox
        Me.cmbSpacing = New System.Windows.Forms.ComboBox
        Me.butConfirm = New System.Windows.Forms.PictureBox
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labAvgPrice
        '
        Me.labAvgPrice.AutoSize = True
        Me.labAvgPrice.BackColor = System.Drawing.Color.Transparent
        Me.labAvgPrice.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAvgPrice.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labAvgPrice.Location = New System.Drawing.Point(122, 132)
        Me.labAvgPrice.Name = "labAvgPrice"
        Me.labAvgPrice.Size = New System.Drawing.Size(65, 15)
        Me.labAvgPrice.TabIndex = 550
        Me.labAvgPrice.Text = "$50 / night"
        '
        'txtPrice
        '
        Me.txtPrice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrice.Location = New System.Drawing.Point(286, 129)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(75, 20)
        Me.txtPrice.TabIndex = 549
        '
        'chkDeluxe
        '
        Me.chkDeluxe.AutoSize = True
        Me.chkDeluxe.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDeluxe.Location = New System.Drawing.Point(771, 89)
        Me.chkDeluxe.Name = "chkDeluxe"
        Me.chkDeluxe.Size = New System.Drawing.Size(15, 14)
        Me.chkDeluxe.TabIndex = 548
        Me.chkDeluxe.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(150, 85)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(250, 20)
        Me.txtName.TabIndex = 546
        '
        'cmbHotelTheme
        '
        Me.cmbHotelTheme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHotelTheme.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHotelTheme.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHotelTheme.FormattingEnabled = True
        Me.cmbHotelTheme.Location = New System.Drawing.Point(311, 106)
        Me.cmbHotelTheme.Name = "cmbHotelTheme"
        Me.cmbHotelTheme.Size = New System.Drawing.Size(89, 22)
        Me.cmbHotelTheme.TabIndex = 545
        '
        'chkDeluxePool
        '
        Me.chkDeluxePool.AutoSize = True
        Me.chkDeluxePool.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkDeluxePool.Location = New System.Drawing.Point(700, 126)
        Me.chkDeluxePool.Name = "chkDeluxePool"
        Me.chkDeluxePool.Size = New System.Drawing.Size(15, 14)
        Me.chkDeluxePool.TabIndex = 544
        Me.chkDeluxePool.UseVisualStyleBackColor = False
        '
        'chkRegPool
        '
        Me.chkRegPool.AutoSize = True
        Me.chkRegPool.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRegPool.Location = New System.Drawing.Point(700, 111)
        Me.chkRegPool.Name = "chkRegPool"
        Me.chkRegPool.Size = New System.Drawing.Size(15, 14)
        Me.chkRegPool.TabIndex = 543
        Me.chkRegPool.UseVisualStyleBackColor = False
        '
        'chkArcade
        '
        Me.chkArcade.AutoSize = True
        Me.chkArcade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkArcade.Location = New System.Drawing.Point(773, 111)
        Me.chkArcade.Name = "chkArcade"
        Me.chkArcade.Size = New System.Drawing.Size(15, 14)
        Me.chkArcade.TabIndex = 542
        Me.chkArcade.UseVisualStyleBackColor = False
        '
        'chkSpa
        '
        Me.chkSpa.AutoSize = True
        Me.chkSpa.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSpa.Location = New System.Drawing.Point(831, 111)
        Me.chkSpa.Name = "chkSpa"
        Me.chkSpa.Size = New System.Drawing.Size(15, 14)
        Me.chkSpa.TabIndex = 541
        Me.chkSpa.UseVisualStyleBackColor = False
        '
        'txtRooms
        '
        Me.txtRooms.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRooms.Location = New System.Drawing.Point(145, 106)
        Me.txtRooms.Name = "txtRooms"
        Me.txtRooms.Size = New System.Drawing.Size(75, 20)
        Me.txtRooms.TabIndex = 540
        Me.txtRooms.Text = "50"
        '
        'chkLuxury
        '
        Me.chkLuxury.AutoSize = True
        Me.chkLuxury.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLuxury.Location = New System.Drawing.Point(831, 89)
        Me.chkLuxury.Name = "chkLuxury"
        Me.chkLuxury.Size = New System.Drawing.Size(15, 14)
        Me.chkLuxury.TabIndex = 539
        Me.chkLuxury.UseVisualStyleBackColor = False
        '
        'chkModerate
        '
        Me.chkModerate.AutoSize = True
        Me.chkModerate.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkModerate.Location = New System.Drawing.Point(707, 89)
        Me.chkModerate.Name = "chkModerate"
        Me.chkModerate.Size = New System.Drawing.Size(15, 14)
        Me.chkModerate.TabIndex = 538
        Me.chkModerate.UseVisualStyleBackColor = False
        '
        'chkValue
        '
        Me.chkValue.AutoSize = True
        Me.chkValue.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkValue.Location = New System.Drawing.Point(628, 89)
        Me.chkValue.Name = "chkValue"
        Me.chkValue.Size = New System.Drawing.Size(15, 14)
        Me.chkValue.TabIndex = 537
        Me.chkValue.UseVisualStyleBackColor = False
        '
        'chkEconomy
        '
        Me.chkEconomy.AutoSize = True
        Me.chkEconomy.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkEconomy.Checked = True
        Me.chkEconomy.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEconomy.Location = New System.Drawing.Point(573, 89)
        Me.chkEconomy.Name = "chkEconomy"
        Me.chkEconomy.Size = New System.Drawing.Size(15, 14)
        Me.chkEconomy.TabIndex = 536
        Me.chkEconomy.UseVisualStyleBackColor = False
        '
        'chkRest3Char
        '
        Me.chkRest3Char.AutoSize = True
        Me.chkRest3Char.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRest3Char.Enabled = False
        Me.chkRest3Char.Location = New System.Drawing.Point(723, 413)
        Me.chkRest3Char.Name = "chkRest3Char"
        Me.chkRest3Char.Size = New System.Drawing.Size(15, 14)
        Me.chkRest3Char.TabIndex = 535
        Me.chkRest3Char.UseVisualStyleBackColor = False
        '
        'chkRest3Show
        '
        Me.chkRest3Show.AutoSize = True
        Me.chkRest3Show.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRest3Show.Enabled = False
        Me.chkRest3Show.Location = New System.Drawing.Point(854, 413)
        Me.chkRest3Show.Name = "chkRest3Show"
        Me.chkRest3Show.Size = New System.Drawing.Size(15, 14)
        Me.chkRest3Show.TabIndex = 534
        Me.chkRest3Show.UseVisualStyleBackColor = False
        '
        'chkRest2Char
        '
        Me.chkRest2Char.AutoSize = True
        Me.chkRest2Char.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRest2Char.Enabled = False
        Me.chkRest2Char.Location = New System.Drawing.Point(723, 335)
        Me.chkRest2Char.Name = "chkRest2Char"
        Me.chkRest2Char.Size = New System.Drawing.Size(15, 14)
        Me.chkRest2Char.TabIndex = 533
        Me.chkRest2Char.UseVisualStyleBackColor = False
        '
        'chkRest2Show
        '
        Me.chkRest2Show.AutoSize = True
        Me.chkRest2Show.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRest2Show.Enabled = False
        Me.chkRest2Show.Location = New System.Drawing.Point(854, 335)
        Me.chkRest2Show.Name = "chkRest2Show"
        Me.chkRest2Show.Size = New System.Drawing.Size(15, 14)
        Me.chkRest2Show.TabIndex = 532
        Me.chkRest2Show.UseVisualStyleBackColor = False
        '
        'chkRest1Char
        '
        Me.chkRest1Char.AutoSize = True
        Me.chkRest1Char.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRest1Char.Enabled = False
        Me.chkRest1Char.Location = New System.Drawing.Point(723, 257)
        Me.chkRest1Char.Name = "chkRest1Char"
        Me.chkRest1Char.Size = New System.Drawing.Size(15, 14)
        Me.chkRest1Char.TabIndex = 531
        Me.chkRest1Char.UseVisualStyleBackColor = False
        '
        'chkRest1Show
        '
        Me.chkRest1Show.AutoSize = True
        Me.chkRest1Show.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRest1Show.Enabled = False
        Me.chkRest1Show.Location = New System.Drawing.Point(854, 257)
        Me.chkRest1Show.Name = "chkRest1Show"
        Me.chkRest1Show.Size = New System.Drawing.Size(15, 14)
        Me.chkRest1Show.TabIndex = 530
        Me.chkRest1Show.UseVisualStyleBackColor = False
        '
        'cmbRestaurant3Type
        '
        Me.cmbRestaurant3Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRestaurant3Type.Enabled = False
        Me.cmbRestaurant3Type.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbRestaurant3Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRestaurant3Type.FormattingEnabled = True
        Me.cmbRestaurant3Type.Location = New System.Drawing.Point(774, 389)
        Me.cmbRestaurant3Type.Name = "cmbRestaurant3Type"
        Me.cmbRestaurant3Type.Size = New System.Drawing.Size(112, 22)
        Me.cmbRestaurant3Type.TabIndex = 529
        '
        'cmbRestaurant2Type
        '
        Me.cmbRestaurant2Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRestaurant2Type.Enabled = False
        Me.cmbRestaurant2Type.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbRestaurant2Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRestaurant2Type.FormattingEnabled = True
        Me.cmbRestaurant2Type.Location = New System.Drawing.Point(774, 311)
        Me.cmbRestaurant2Type.Name = "cmbRestaurant2Type"
        Me.cmbRestaurant2Type.Size = New System.Drawing.Size(112, 22)
        Me.cmbRestaurant2Type.TabIndex = 528
        '
        'cmbRestaurant1Type
        '
        Me.cmbRestaurant1Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRestaurant1Type.Enabled = False
        Me.cmbRestaurant1Type.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbRestaurant1Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRestaurant1Type.FormattingEnabled = True
        Me.cmbRestaurant1Type.Location = New System.Drawing.Point(774, 233)
        Me.cmbRestaurant1Type.Name = "cmbRestaurant1Type"
        Me.cmbRestaurant1Type.Size = New System.Drawing.Size(112, 22)
        Me.cmbRestaurant1Type.TabIndex = 527
        '
        'cmbRestaurant3
        '
        Me.cmbRestaurant3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRestaurant3.Enabled = False
        Me.cmbRestaurant3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbRestaurant3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRestaurant3.FormattingEnabled = True
        Me.cmbRestaurant3.Location = New System.Drawing.Point(655, 389)
        Me.cmbRestaurant3.Name = "cmbRestaurant3"
        Me.cmbRestaurant3.Size = New System.Drawing.Size(75, 22)
        Me.cmbRestaurant3.TabIndex = 526
        '
        'txtRestaurant3
        '
        Me.txtRestaurant3.Enabled = False
        Me.txtRestaurant3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRestaurant3.Location = New System.Drawing.Point(666, 368)
        Me.txtRestaurant3.Name = "txtRestaurant3"
        Me.txtRestaurant3.Size = New System.Drawing.Size(218, 20)
        Me.txtRestaurant3.TabIndex = 525
        '
        'cmbRestaurant2
        '
        Me.cmbRestaurant2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRestaurant2.Enabled = False
        Me.cmbRestaurant2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbRestaurant2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRestaurant2.FormattingEnabled = True
        Me.cmbRestaurant2.Location = New System.Drawing.Point(655, 311)
        Me.cmbRestaurant2.Name = "cmbRestaurant2"
        Me.cmbRestaurant2.Size = New System.Drawing.Size(75, 22)
        Me.cmbRestaurant2.TabIndex = 524
        '
        'txtRestaurant2
        '
        Me.txtRestaurant2.Enabled = False
        Me.txtRestaurant2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRestaurant2.Location = New System.Drawing.Point(666, 290)
        Me.txtRestaurant2.Name = "txtRestaurant2"
        Me.txtRestaurant2.Size = New System.Drawing.Size(218, 20)
        Me.txtRestaurant2.TabIndex = 523
        '
        'cmbRestaurant1
        '
        Me.cmbRestaurant1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRestaurant1.Enabled = False
        Me.cmbRestaurant1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbRestaurant1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRestaurant1.FormattingEnabled = True
        Me.cmbRestaurant1.Location = New System.Drawing.Point(655, 233)
        Me.cmbRestaurant1.Name = "cmbRestaurant1"
        Me.cmbRestaurant1.Size = New System.Drawing.Size(75, 22)
        Me.cmbRestaurant1.TabIndex = 522
        '
        'txtRestaurant1
        '
        Me.txtRestaurant1.Enabled = False
        Me.txtRestaurant1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRestaurant1.Location = New System.Drawing.Point(666, 212)
        Me.txtRestaurant1.Name = "txtRestaurant1"
        Me.txtRestaurant1.Size = New System.Drawing.Size(218, 20)
        Me.txtRestaurant1.TabIndex = 521
        '
        'cmbRestaurant
        '
        Me.cmbRestaurant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRestaurant.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbRestaurant.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRestaurant.FormattingEnabled = True
        Me.cmbRestaurant.Location = New System.Drawing.Point(809, 174)
        Me.cmbRestaurant.Name = "cmbRestaurant"
        Me.cmbRestaurant.Size = New System.Drawing.Size(75, 22)
        Me.cmbRestaurant.TabIndex = 520
        '
        'chkRestaurant
        '
        Me.chkRestaurant.AutoSize = True
        Me.chkRestaurant.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRestaurant.Location = New System.Drawing.Point(711, 178)
        Me.chkRestaurant.Name = "chkRestaurant"
        Me.chkRestaurant.Size = New System.Drawing.Size(15, 14)
        Me.chkRestaurant.TabIndex = 519
        Me.chkRestaurant.UseVisualStyleBackColor = False
        '
        'cmbFoodCourt3Type
        '
        Me.cmbFoodCourt3Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFoodCourt3Type.Enabled = False
        Me.cmbFoodCourt3Type.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbFoodCourt3Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFoodCourt3Type.FormattingEnabled = True
        Me.cmbFoodCourt3Type.Location = New System.Drawing.Point(481, 396)
        Me.cmbFoodCourt3Type.Name = "cmbFoodCourt3Type"
        Me.cmbFoodCourt3Type.Size = New System.Drawing.Size(112, 22)
        Me.cmbFoodCourt3Type.TabIndex = 518
        '
        'cmbFoodCourt2Type
        '
        Me.cmbFoodCourt2Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFoodCourt2Type.Enabled = False
        Me.cmbFoodCourt2Type.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbFoodCourt2Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFoodCourt2Type.FormattingEnabled = True
        Me.cmbFoodCourt2Type.Location = New System.Drawing.Point(481, 322)
        Me.cmbFoodCourt2Type.Name = "cmbFoodCourt2Type"
        Me.cmbFoodCourt2Type.Size = New System.Drawing.Size(112, 22)
        Me.cmbFoodCourt2Type.TabIndex = 517
        '
        'cmbFoodCourt1Type
        '
        Me.cmbFoodCourt1Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFoodCourt1Type.Enabled = False
        Me.cmbFoodCourt1Type.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbFoodCourt1Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFoodCourt1Type.FormattingEnabled = True
        Me.cmbFoodCourt1Type.Location = New System.Drawing.Point(481, 250)
        Me.cmbFoodCourt1Type.Name = "cmbFoodCourt1Type"
        Me.cmbFoodCourt1Type.Size = New System.Drawing.Size(112, 22)
        Me.cmbFoodCourt1Type.TabIndex = 516
        '
        'cmbFoodCourt3
        '
        Me.cmbFoodCourt3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFoodCourt3.Enabled = False
        Me.cmbFoodCourt3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbFoodCourt3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFoodCourt3.FormattingEnabled = True
        Me.cmbFoodCourt3.Location = New System.Drawing.Point(362, 396)
        Me.cmbFoodCourt3.Name = "cmbFoodCourt3"
        Me.cmbFoodCourt3.Size = New System.Drawing.Size(75, 22)
        Me.cmbFoodCourt3.TabIndex = 515
        '
        'txtFoodCourt3
        '
        Me.txtFoodCourt3.Enabled = False
        Me.txtFoodCourt3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoodCourt3.Location = New System.Drawing.Point(373, 374)
        Me.txtFoodCourt3.Name = "txtFoodCourt3"
        Me.txtFoodCourt3.Size = New System.Drawing.Size(218, 20)
        Me.txtFoodCourt3.TabIndex = 514
        '
        'cmbFoodCourt2
        '
        Me.cmbFoodCourt2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFoodCourt2.Enabled = False
        Me.cmbFoodCourt2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbFoodCourt2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFoodCourt2.FormattingEnabled = True
        Me.cmbFoodCourt2.Location = New System.Drawing.Point(362, 322)
        Me.cmbFoodCourt2.Name = "cmbFoodCourt2"
        Me.cmbFoodCourt2.Size = New System.Drawing.Size(75, 22)
        Me.cmbFoodCourt2.TabIndex = 513
        '
        'txtFoodCourt2
        '
        Me.txtFoodCourt2.Enabled = False
        Me.txtFoodCourt2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoodCourt2.Location = New System.Drawing.Point(373, 301)
        Me.txtFoodCourt2.Name = "txtFoodCourt2"
        Me.txtFoodCourt2.Size = New System.Drawing.Size(218, 20)
        Me.txtFoodCourt2.TabIndex = 512
        '
        'cmbFoodCourt1
        '
        Me.cmbFoodCourt1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFoodCourt1.Enabled = False
        Me.cmbFoodCourt1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbFoodCourt1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFoodCourt1.FormattingEnabled = True
        Me.cmbFoodCourt1.Location = New System.Drawing.Point(362, 250)
        Me.cmbFoodCourt1.Name = "cmbFoodCourt1"
        Me.cmbFoodCourt1.Size = New System.Drawing.Size(75, 22)
        Me.cmbFoodCourt1.TabIndex = 511
        '
        'txtFoodCourt1
        '
        Me.txtFoodCourt1.Enabled = False
        Me.txtFoodCourt1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFoodCourt1.Location = New System.Drawing.Point(373, 229)
        Me.txtFoodCourt1.Name = "txtFoodCourt1"
        Me.txtFoodCourt1.Size = New System.Drawing.Size(218, 20)
        Me.txtFoodCourt1.TabIndex = 510
        '
        'cmbFoodCourt
        '
        Me.cmbFoodCourt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFoodCourt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbFoodCourt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbFoodCourt.FormattingEnabled = True
        Me.cmbFoodCourt.Location = New System.Drawing.Point(516, 179)
        Me.cmbFoodCourt.Name = "cmbFoodCourt"
        Me.cmbFoodCourt.Size = New System.Drawing.Size(75, 22)
        Me.cmbFoodCourt.TabIndex = 509
        '
        'chkFoodCourt
        '
        Me.chkFoodCourt.AutoSize = True
        Me.chkFoodCourt.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkFoodCourt.Location = New System.Drawing.Point(420, 183)
        Me.chkFoodCourt.Name = "chkFoodCourt"
        Me.chkFoodCourt.Size = New System.Drawing.Size(15, 14)
        Me.chkFoodCourt.TabIndex = 508
        Me.chkFoodCourt.UseVisualStyleBackColor = False
        '
        'cmbShop3Type
        '
        Me.cmbShop3Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShop3Type.Enabled = False
        Me.cmbShop3Type.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbShop3Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShop3Type.FormattingEnabled = True
        Me.cmbShop3Type.Location = New System.Drawing.Point(183, 396)
        Me.cmbShop3Type.Name = "cmbShop3Type"
        Me.cmbShop3Type.Size = New System.Drawing.Size(112, 22)
        Me.cmbShop3Type.TabIndex = 507
        '
        'cmbShop2Type
        '
        Me.cmbShop2Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShop2Type.Enabled = False
        Me.cmbShop2Type.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbShop2Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShop2Type.FormattingEnabled = True
        Me.cmbShop2Type.Location = New System.Drawing.Point(183, 323)
        Me.cmbShop2Type.Name = "cmbShop2Type"
        Me.cmbShop2Type.Size = New System.Drawing.Size(112, 22)
        Me.cmbShop2Type.TabIndex = 506
        '
        'cmbShop1Type
        '
        Me.cmbShop1Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShop1Type.Enabled = False
        Me.cmbShop1Type.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbShop1Type.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShop1Type.FormattingEnabled = True
        Me.cmbShop1Type.Location = New System.Drawing.Point(183, 250)
        Me.cmbShop1Type.Name = "cmbShop1Type"
        Me.cmbShop1Type.Size = New System.Drawing.Size(112, 22)
        Me.cmbShop1Type.TabIndex = 505
        '
        'cmbShop3
        '
        Me.cmbShop3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShop3.Enabled = False
        Me.cmbShop3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbShop3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShop3.FormattingEnabled = True
        Me.cmbShop3.Location = New System.Drawing.Point(64, 396)
        Me.cmbShop3.Name = "cmbShop3"
        Me.cmbShop3.Size = New System.Drawing.Size(75, 22)
        Me.cmbShop3.TabIndex = 504
        '
        'txtShop3
        '
        Me.txtShop3.Enabled = False
        Me.txtShop3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShop3.Location = New System.Drawing.Point(75, 374)
        Me.txtShop3.Name = "txtShop3"
        Me.txtShop3.Size = New System.Drawing.Size(218, 20)
        Me.txtShop3.TabIndex = 503
        '
        'cmbShop2
        '
        Me.cmbShop2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShop2.Enabled = False
        Me.cmbShop2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbShop2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShop2.FormattingEnabled = True
        Me.cmbShop2.Location = New System.Drawing.Point(64, 323)
        Me.cmbShop2.Name = "cmbShop2"
        Me.cmbShop2.Size = New System.Drawing.Size(75, 22)
        Me.cmbShop2.TabIndex = 502
        '
        'txtShop2
        '
        Me.txtShop2.Enabled = False
        Me.txtShop2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShop2.Location = New System.Drawing.Point(75, 301)
        Me.txtShop2.Name = "txtShop2"
        Me.txtShop2.Size = New System.Drawing.Size(218, 20)
        Me.txtShop2.TabIndex = 501
        '
        'cmbShop1
        '
        Me.cmbShop1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShop1.Enabled = False
        Me.cmbShop1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbShop1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShop1.FormattingEnabled = True
        Me.cmbShop1.Location = New System.Drawing.Point(64, 250)
        Me.cmbShop1.Name = "cmbShop1"
        Me.cmbShop1.Size = New System.Drawing.Size(75, 22)
        Me.cmbShop1.TabIndex = 500
        '
        'txtShop1
        '
        Me.txtShop1.Enabled = False
        Me.txtShop1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShop1.Location = New System.Drawing.Point(75, 229)
        Me.txtShop1.Name = "txtShop1"
        Me.txtShop1.Size = New System.Drawing.Size(218, 20)
        Me.txtShop1.TabIndex = 499
        '
        'cmbShops
        '
        Me.cmbShops.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShops.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbShops.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbShops.FormattingEnabled = True
        Me.cmbShops.Location = New System.Drawing.Point(218, 179)
        Me.cmbShops.Name = "cmbShops"
        Me.cmbShops.Size = New System.Drawing.Size(75, 22)
        Me.cmbShops.TabIndex = 498
        '
        'chkShops
        '
        Me.chkShops.AutoSize = True
        Me.chkShops.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkShops.Location = New System.Drawing.Point(124, 183)
        Me.chkShops.Name = "chkShops"
        Me.chkShops.Size = New System.Drawing.Size(15, 14)
        Me.chkShops.TabIndex = 497
        Me.chkShops.UseVisualStyleBackColor = False
        '
        'labCosts
        '
        Me.labCosts.AutoSize = True
        Me.labCosts.BackColor = System.Drawing.Color.Transparent
        Me.labCosts.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCosts.ForeColor = System.Drawing.Color.White
        Me.labCosts.Location = New System.Drawing.Point(524, 504)
        Me.labCosts.Name = "labCosts"
        Me.labCosts.Size = New System.Drawing.Size(32, 23)
        Me.labCosts.TabIndex = 496
        Me.labCosts.Text = "$0"
        '
        'labTurns
        '
        Me.labTurns.AutoSize = True
        Me.labTurns.BackColor = System.Drawing.Color.Transparent
        Me.labTurns.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTurns.ForeColor = System.Drawing.Color.White
        Me.labTurns.Location = New System.Drawing.Point(738, 475)
        Me.labTurns.Name = "labTurns"
        Me.labTurns.Size = New System.Drawing.Size(144, 18)
        Me.labTurns.TabIndex = 495
        Me.labTurns.Text = "52 weeks (52 turns)"
        '
        'labPropertyNeeded
        '
        Me.labPropertyNeeded.AutoSize = True
        Me.labPropertyNeeded.BackColor = System.Drawing.Color.Transparent
        Me.labPropertyNeeded.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPropertyNeeded.ForeColor = System.Drawing.Color.White
        Me.labPropertyNeeded.Location = New System.Drawing.Point(726, 453)
        Me.labPropertyNeeded.Name = "labPropertyNeeded"
        Me.labPropertyNeeded.Size = New System.Drawing.Size(142, 18)
        Me.labPropertyNeeded.TabIndex = 494
        Me.labPropertyNeeded.Text = "150,000 sf (2 acres)"
        '
        'labLargeAmenCosts
        '
        Me.labLargeAmenCosts.AutoSize = True
        Me.labLargeAmenCosts.BackColor = System.Drawing.Color.Transparent
        Me.labLargeAmenCosts.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLargeAmenCosts.ForeColor = System.Drawing.Color.White
        Me.labLargeAmenCosts.Location = New System.Drawing.Point(466, 453)
        Me.labLargeAmenCosts.Name = "labLargeAmenCosts"
        Me.labLargeAmenCosts.Size = New System.Drawing.Size(80, 18)
        Me.labLargeAmenCosts.TabIndex = 493
        Me.labLargeAmenCosts.Text = "$1,000,000"
        '
        'labSmallAmenCosts
        '
        Me.labSmallAmenCosts.AutoSize = True
        Me.labSmallAmenCosts.BackColor = System.Drawing.Color.Transparent
        Me.labSmallAmenCosts.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSmallAmenCosts.ForeColor = System.Drawing.Color.White
        Me.labSmallAmenCosts.Location = New System.Drawing.Point(509, 475)
        Me.labSmallAmenCosts.Name = "labSmallAmenCosts"
        Me.labSmallAmenCosts.Size = New System.Drawing.Size(80, 18)
        Me.labSmallAmenCosts.TabIndex = 492
        Me.labSmallAmenCosts.Text = "$1,000,000"
        '
        'labRoomCosts
        '
        Me.labRoomCosts.AutoSize = True
        Me.labRoomCosts.BackColor = System.Drawing.Color.Transparent
        Me.labRoomCosts.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRoomCosts.ForeColor = System.Drawing.Color.White
        Me.labRoomCosts.Location = New System.Drawing.Point(217, 475)
        Me.labRoomCosts.Name = "labRoomCosts"
        Me.labRoomCosts.Size = New System.Drawing.Size(80, 18)
        Me.labRoomCosts.TabIndex = 491
        Me.labRoomCosts.Text = "$1,000,000"
        '
        'labPerRoom
        '
        Me.labPerRoom.AutoSize = True
        Me.labPerRoom.BackColor = System.Drawing.Color.Transparent
        Me.labPerRoom.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPerRoom.ForeColor = System.Drawing.Color.White
        Me.labPerRoom.Location = New System.Drawing.Point(174, 453)
        Me.labPerRoom.Name = "labPerRoom"
        Me.labPerRoom.Size = New System.Drawing.Size(108, 18)
        Me.labPerRoom.TabIndex = 490
        Me.labPerRoom.Text = "$50,000 / room"
        '
        'butCancel
        '
        Me.butCancel.Image = CType(resources.GetObject("butCancel.Image"), System.Drawing.Image)
        Me.butCancel.Location = New System.Drawing.Point(881, 12)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(22, 21)
        Me.butCancel.TabIndex = 488
        Me.butCancel.TabStop = False
        '
        'cmbSpacing
        '
        Me.cmbSpacing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpacing.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbSpacing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSpacing.FormattingEnabled = True
        Me.cmbSpacing.Location = New System.Drawing.Point(475, 106)
        Me.cmbSpacing.Name = "cmbSpacing"
        Me.cmbSpacing.Size = New System.Drawing.Size(89, 22)
        Me.cmbSpacing.TabIndex = 551
        '
        'butConfirm
        '
        Me.butConfirm.Image = CType(resources.GetObject("butConfirm.Image"), System.Drawing.Image)
        Me.butConfirm.Location = New System.Drawing.Point(707, 505)
        Me.butConfirm.Name = "butConfirm"
        Me.butConfirm.Size = New System.Drawing.Size(139, 21)
        Me.butConfirm.TabIndex = 661
        Me.butConfirm.TabStop = False
        '
        'frmBuildHotel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(921, 539)
        Me.Controls.Add(Me.butConfirm)
        Me.Controls.Add(Me.cmbSpacing)
        Me.Controls.Add(Me.labAvgPrice)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.chkDeluxe)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.cmbHotelTheme)
        Me.Controls.Add(Me.chkDeluxePool)
        Me.Controls.Add(Me.chkRegPool)
        Me.Controls.Add(Me.chkArcade)
        Me.Controls.Add(Me.chkSpa)
        Me.Controls.Add(Me.txtRooms)
        Me.Controls.Add(Me.chkLuxury)
        Me.Controls.Add(Me.chkModerate)
        Me.Controls.Add(Me.chkValue)
        Me.Controls.Add(Me.chkEconomy)
        Me.Controls.Add(Me.chkRest3Char)
        Me.Controls.Add(Me.chkRest3Show)
        Me.Controls.Add(Me.chkRest2Char)
        Me.Controls.Add(Me.chkRest2Show)
        Me.Controls.Add(Me.chkRest1Char)
        Me.Controls.Add(Me.chkRest1Show)
        Me.Controls.Add(Me.cmbRestaurant3Type)
        Me.Controls.Add(Me.cmbRestaurant2Type)
        Me.Controls.Add(Me.cmbRestaurant1Type)
        Me.Controls.Add(Me.cmbRestaurant3)
        Me.Controls.Add(Me.txtRestaurant3)
        Me.Controls.Add(Me.cmbRestaurant2)
        Me.Controls.Add(Me.txtRestaurant2)
        Me.Controls.Add(Me.cmbRestaurant1)
        Me.Controls.Add(Me.txtRestaurant1)
        Me.Controls.Add(Me.cmbRestaurant)
        Me.Controls.Add(Me.chkRestaurant)
        Me.Controls.Add(Me.cmbFoodCourt3Type)
        Me.Controls.Add(Me.cmbFoodCourt2Type)
        Me.Controls.Add(Me.cmbFoodCourt1Type)
        Me.Controls.Add(Me.cmbFoodCourt3)
        Me.Controls.Add(Me.txtFoodCourt3)
        Me.Controls.Add(Me.cmbFoodCourt2)
        Me.Controls.Add(Me.txtFoodCourt2)
        Me.Controls.Add(Me.cmbFoodCourt1)
        Me.Controls.Add(Me.txtFoodCourt1)
        Me.Controls.Add(Me.cmbFoodCourt)
        Me.Controls.Add(Me.chkFoodCourt)
        Me.Controls.Add(Me.cmbShop3Type)
        Me.Controls.Add(Me.cmbShop2Type)
        Me.Controls.Add(Me.cmbShop1Type)
        Me.Controls.Add(Me.cmbShop3)
        Me.Controls.Add(Me.txtShop3)
        Me.Controls.Add(Me.cmbShop2)
        Me.Controls.Add(Me.txtShop2)
        Me.Controls.Add(Me.cmbShop1)
        Me.Controls.Add(Me.txtShop1)
        Me.Controls.Add(Me.cmbShops)
        Me.Controls.Add(Me.chkShops)
        Me.Controls.Add(Me.labCosts)
        Me.Controls.Add(Me.labTurns)
        Me.Controls.Add(Me.labPropertyNeeded)
        Me.Controls.Add(Me.labLargeAmenCosts)
        Me.Controls.Add(Me.labSmallAmenCosts)
        Me.Controls.Add(Me.labRoomCosts)
        Me.Controls.Add(Me.labPerRoom)
        Me.Controls.Add(Me.butCancel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmBuildHotel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labAvgPrice As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents chkDeluxe As System.Windows.Forms.CheckBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cmbHotelTheme As System.Windows.Forms.ComboBox
    Friend WithEvents chkDeluxePool As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegPool As System.Windows.Forms.CheckBox
    Friend WithEvents chkArcade As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpa As System.Windows.Forms.CheckBox
    Friend WithEvents txtRooms As System.Windows.Forms.TextBox
    Friend WithEvents chkLuxury As System.Windows.Forms.CheckBox
    Friend WithEvents chkModerate As System.Windows.Forms.CheckBox
    Friend WithEvents chkValue As System.Windows.Forms.CheckBox
    Friend WithEvents chkEconomy As System.Windows.Forms.CheckBox
    Friend WithEvents chkRest3Char As System.Windows.Forms.CheckBox
    Friend WithEvents chkRest3Show As System.Windows.Forms.CheckBox
    Friend WithEvents chkRest2Char As System.Windows.Forms.CheckBox
    Friend WithEvents chkRest2Show As System.Windows.Forms.CheckBox
    Friend WithEvents chkRest1Char As System.Windows.Forms.CheckBox
    Friend WithEvents chkRest1Show As System.Windows.Forms.CheckBox
    Friend WithEvents cmbRestaurant3Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRestaurant2Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRestaurant1Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRestaurant3 As System.Windows.Forms.ComboBox
    Friend WithEvents txtRestaurant3 As System.Windows.Forms.TextBox
    Friend WithEvents cmbRestaurant2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtRestaurant2 As System.Windows.Forms.TextBox
    Friend WithEvents cmbRestaurant1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtRestaurant1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbRestaurant As System.Windows.Forms.ComboBox
    Friend WithEvents chkRestaurant As System.Windows.Forms.CheckBox
    Friend WithEvents cmbFoodCourt3Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFoodCourt2Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFoodCourt1Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFoodCourt3 As System.Windows.Forms.ComboBox
    Friend WithEvents txtFoodCourt3 As System.Windows.Forms.TextBox
    Friend WithEvents cmbFoodCourt2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtFoodCourt2 As System.Windows.Forms.TextBox
    Friend WithEvents cmbFoodCourt1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtFoodCourt1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbFoodCourt As System.Windows.Forms.ComboBox
    Friend WithEvents chkFoodCourt As System.Windows.Forms.CheckBox
    Friend WithEvents cmbShop3Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmbShop2Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmbShop1Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmbShop3 As System.Windows.Forms.ComboBox
    Friend WithEvents txtShop3 As System.Windows.Forms.TextBox
    Friend WithEvents cmbShop2 As System.Windows.Forms.ComboBox
    Friend WithEvents txtShop2 As System.Windows.Forms.TextBox
    Friend WithEvents cmbShop1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtShop1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbShops As System.Windows.Forms.ComboBox
    Friend WithEvents chkShops As System.Windows.Forms.CheckBox
    Friend WithEvents labCosts As System.Windows.Forms.Label
    Friend WithEvents labTurns As System.Windows.Forms.Label
    Friend WithEvents labPropertyNeeded As System.Windows.Forms.Label
    Friend WithEvents labLargeAmenCosts As System.Windows.Forms.Label
    Friend WithEvents labSmallAmenCosts As System.Windows.Forms.Label
    Friend WithEvents labRoomCosts As System.Windows.Forms.Label
    Friend WithEvents labPerRoom As System.Windows.Forms.Label
    Friend WithEvents butCancel As System.Windows.Forms.PictureBox
    Friend WithEvents cmbSpacing As System.Windows.Forms.ComboBox
    Friend WithEvents butConfirm As System.Windows.Forms.PictureBox
End Class
