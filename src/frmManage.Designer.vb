<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManage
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmManage))
        Me.imgBody = New System.Windows.Forms.PictureBox()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.labCompanyName = New System.Windows.Forms.Label()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.imgIcon = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.imgList1 = New System.Windows.Forms.PictureBox()
        Me.imgList2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.cmbCompany = New System.Windows.Forms.ComboBox()
        Me.cmbVenue = New System.Windows.Forms.ComboBox()
        Me.imgQualityVenue = New System.Windows.Forms.PictureBox()
        Me.imgThemeVenue = New System.Windows.Forms.PictureBox()
        Me.labCleanliness = New System.Windows.Forms.Label()
        Me.labMaintHours = New System.Windows.Forms.Label()
        Me.labBuiltVenue = New System.Windows.Forms.Label()
        Me.labCostVenue = New System.Windows.Forms.Label()
        Me.labSizeVenue = New System.Windows.Forms.Label()
        Me.cmbClose = New System.Windows.Forms.ComboBox()
        Me.txtFeeVenue = New System.Windows.Forms.TextBox()
        Me.txtMaintWage = New System.Windows.Forms.TextBox()
        Me.txtStaffWage = New System.Windows.Forms.TextBox()
        Me.cmbStaffSize = New System.Windows.Forms.ComboBox()
        Me.labMaintMembers = New System.Windows.Forms.Label()
        Me.butHire = New System.Windows.Forms.Button()
        Me.butFire = New System.Windows.Forms.Button()
        Me.labQualityMaxVenue = New System.Windows.Forms.Label()
        Me.txtFeeAtt = New System.Windows.Forms.TextBox()
        Me.labCapacity = New System.Windows.Forms.Label()
        Me.imgThemeAtt = New System.Windows.Forms.PictureBox()
        Me.imgQualityAtt = New System.Windows.Forms.PictureBox()
        Me.labQualityMaxAtt = New System.Windows.Forms.Label()
        Me.chkRepair = New System.Windows.Forms.CheckBox()
        Me.chkRefurb = New System.Windows.Forms.CheckBox()
        Me.labBuiltAtt = New System.Windows.Forms.Label()
        Me.labSizeAtt = New System.Windows.Forms.Label()
        Me.labCostAtt = New System.Windows.Forms.Label()
        Me.labCharacters = New System.Windows.Forms.Label()
        Me.labPerform = New System.Windows.Forms.Label()
        Me.labDescription = New System.Windows.Forms.Label()
        Me.cmbAttraction = New System.Windows.Forms.ComboBox()
        Me.cmbZones = New System.Windows.Forms.ComboBox()
        Me.chkLaser = New System.Windows.Forms.CheckBox()
        Me.chkWater = New System.Windows.Forms.CheckBox()
        Me.chkParade = New System.Windows.Forms.CheckBox()
        Me.chkFireworks = New System.Windows.Forms.CheckBox()
        Me.labShowCost = New System.Windows.Forms.Label()
        Me.labAttTheme = New System.Windows.Forms.Label()
        Me.labBuildType9 = New System.Windows.Forms.Label()
        Me.labBuildType8 = New System.Windows.Forms.Label()
        Me.labBuildType7 = New System.Windows.Forms.Label()
        Me.labBuildType6 = New System.Windows.Forms.Label()
        Me.labBuildType5 = New System.Windows.Forms.Label()
        Me.labBuildType4 = New System.Windows.Forms.Label()
        Me.labBuildType3 = New System.Windows.Forms.Label()
        Me.labBuildType2 = New System.Windows.Forms.Label()
        Me.labBuildType1 = New System.Windows.Forms.Label()
        Me.cmbCleanDays = New System.Windows.Forms.ComboBox()
        Me.cmbAdv = New System.Windows.Forms.ComboBox()
        Me.chkRefubVenue = New System.Windows.Forms.CheckBox()
        Me.imgThrill = New System.Windows.Forms.PictureBox()
        Me.fraNewsGrid = New System.Windows.Forms.Panel()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.NewsGrid = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.chkManager = New System.Windows.Forms.CheckBox()
        Me.butViewMap = New System.Windows.Forms.PictureBox()
        Me.NewsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.butSaveVenue = New System.Windows.Forms.PictureBox()
        Me.butSaveAtt = New System.Windows.Forms.PictureBox()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQualityVenue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgThemeVenue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgThemeAtt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgQualityAtt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgThrill, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraNewsGrid.SuspendLayout()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butViewMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butSaveVenue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butSaveAtt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgBody
        '
        Me.imgBody.BackColor = System.Drawing.Color.Transparent
        Me.imgBody.BackgroundImage = CType(resources.GetObject("imgBody.BackgroundImage"), System.Drawing.Image)
        Me.imgBody.Location = New System.Drawing.Point(0, 187)
        Me.imgBody.Name = "imgBody"
        Me.imgBody.Size = New System.Drawing.Size(1014, 358)
        Me.imgBody.TabIndex = 704
        Me.imgBody.TabStop = False
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 701
        Me.imgLogo.TabStop = False
        '
        'labCompanyName
        '
        Me.labCompanyName.AutoSize = True
        Me.labCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.labCompanyName.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCompanyName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labCompanyName.Location = New System.Drawing.Point(728, 100)
        Me.labCompanyName.Name = "labCompanyName"
        Me.labCompanyName.Size = New System.Drawing.Size(107, 34)
        Me.labCompanyName.TabIndex = 703
        Me.labCompanyName.Text = "Label1"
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
        Me.imgHeader.TabIndex = 702
        Me.imgHeader.TabStop = False
        '
        'imgIcon
        '
        Me.imgIcon.BackColor = System.Drawing.Color.Transparent
        Me.imgIcon.Location = New System.Drawing.Point(686, 376)
        Me.imgIcon.Name = "imgIcon"
        Me.imgIcon.Size = New System.Drawing.Size(285, 45)
        Me.imgIcon.TabIndex = 705
        Me.imgIcon.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1025, 324)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox1.TabIndex = 706
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(1046, 347)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox2.TabIndex = 707
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(1066, 375)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox3.TabIndex = 708
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(1086, 398)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox4.TabIndex = 709
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(1109, 414)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox5.TabIndex = 710
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(1132, 426)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox6.TabIndex = 711
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(1153, 440)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox7.TabIndex = 712
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(1170, 449)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox8.TabIndex = 713
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(1195, 465)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox9.TabIndex = 714
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Visible = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(1316, 324)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox10.TabIndex = 715
        Me.PictureBox10.TabStop = False
        Me.PictureBox10.Visible = False
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(1337, 347)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox11.TabIndex = 716
        Me.PictureBox11.TabStop = False
        Me.PictureBox11.Visible = False
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(1357, 363)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox12.TabIndex = 717
        Me.PictureBox12.TabStop = False
        Me.PictureBox12.Visible = False
        '
        'PictureBox13
        '
        Me.PictureBox13.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(1377, 389)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox13.TabIndex = 718
        Me.PictureBox13.TabStop = False
        Me.PictureBox13.Visible = False
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(1400, 414)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox14.TabIndex = 719
        Me.PictureBox14.TabStop = False
        Me.PictureBox14.Visible = False
        '
        'PictureBox15
        '
        Me.PictureBox15.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(1423, 426)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox15.TabIndex = 720
        Me.PictureBox15.TabStop = False
        Me.PictureBox15.Visible = False
        '
        'PictureBox16
        '
        Me.PictureBox16.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(1444, 448)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox16.TabIndex = 721
        Me.PictureBox16.TabStop = False
        Me.PictureBox16.Visible = False
        '
        'PictureBox18
        '
        Me.PictureBox18.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox18.Image = CType(resources.GetObject("PictureBox18.Image"), System.Drawing.Image)
        Me.PictureBox18.Location = New System.Drawing.Point(1485, 488)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox18.TabIndex = 723
        Me.PictureBox18.TabStop = False
        Me.PictureBox18.Visible = False
        '
        'PictureBox17
        '
        Me.PictureBox17.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(1464, 465)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(285, 45)
        Me.PictureBox17.TabIndex = 722
        Me.PictureBox17.TabStop = False
        Me.PictureBox17.Visible = False
        '
        'imgList1
        '
        Me.imgList1.BackColor = System.Drawing.Color.Transparent
        Me.imgList1.Location = New System.Drawing.Point(625, 202)
        Me.imgList1.Name = "imgList1"
        Me.imgList1.Size = New System.Drawing.Size(150, 120)
        Me.imgList1.TabIndex = 724
        Me.imgList1.TabStop = False
        '
        'imgList2
        '
        Me.imgList2.BackColor = System.Drawing.Color.Transparent
        Me.imgList2.Location = New System.Drawing.Point(810, 202)
        Me.imgList2.Name = "imgList2"
        Me.imgList2.Size = New System.Drawing.Size(180, 120)
        Me.imgList2.TabIndex = 725
        Me.imgList2.TabStop = False
        '
        'PictureBox19
        '
        Me.PictureBox19.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox19.Image = CType(resources.GetObject("PictureBox19.Image"), System.Drawing.Image)
        Me.PictureBox19.Location = New System.Drawing.Point(1237, 31)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(180, 120)
        Me.PictureBox19.TabIndex = 727
        Me.PictureBox19.TabStop = False
        Me.PictureBox19.Visible = False
        '
        'PictureBox20
        '
        Me.PictureBox20.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox20.Image = CType(resources.GetObject("PictureBox20.Image"), System.Drawing.Image)
        Me.PictureBox20.Location = New System.Drawing.Point(1032, 31)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(150, 120)
        Me.PictureBox20.TabIndex = 726
        Me.PictureBox20.TabStop = False
        Me.PictureBox20.Visible = False
        '
        'PictureBox21
        '
        Me.PictureBox21.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox21.Image = CType(resources.GetObject("PictureBox21.Image"), System.Drawing.Image)
        Me.PictureBox21.Location = New System.Drawing.Point(1271, 70)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(180, 120)
        Me.PictureBox21.TabIndex = 729
        Me.PictureBox21.TabStop = False
        Me.PictureBox21.Visible = False
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox22.Image = CType(resources.GetObject("PictureBox22.Image"), System.Drawing.Image)
        Me.PictureBox22.Location = New System.Drawing.Point(1066, 70)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(150, 120)
        Me.PictureBox22.TabIndex = 728
        Me.PictureBox22.TabStop = False
        Me.PictureBox22.Visible = False
        '
        'PictureBox23
        '
        Me.PictureBox23.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox23.Image = CType(resources.GetObject("PictureBox23.Image"), System.Drawing.Image)
        Me.PictureBox23.Location = New System.Drawing.Point(1320, 111)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(180, 120)
        Me.PictureBox23.TabIndex = 731
        Me.PictureBox23.TabStop = False
        Me.PictureBox23.Visible = False
        '
        'PictureBox24
        '
        Me.PictureBox24.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox24.Image = CType(resources.GetObject("PictureBox24.Image"), System.Drawing.Image)
        Me.PictureBox24.Location = New System.Drawing.Point(1115, 111)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(150, 120)
        Me.PictureBox24.TabIndex = 730
        Me.PictureBox24.TabStop = False
        Me.PictureBox24.Visible = False
        '
        'PictureBox25
        '
        Me.PictureBox25.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox25.Image = CType(resources.GetObject("PictureBox25.Image"), System.Drawing.Image)
        Me.PictureBox25.Location = New System.Drawing.Point(1348, 158)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(180, 120)
        Me.PictureBox25.TabIndex = 733
        Me.PictureBox25.TabStop = False
        Me.PictureBox25.Visible = False
        '
        'PictureBox26
        '
        Me.PictureBox26.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox26.Image = CType(resources.GetObject("PictureBox26.Image"), System.Drawing.Image)
        Me.PictureBox26.Location = New System.Drawing.Point(1143, 158)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(150, 120)
        Me.PictureBox26.TabIndex = 732
        Me.PictureBox26.TabStop = False
        Me.PictureBox26.Visible = False
        '
        'cmbCompany
        '
        Me.cmbCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCompany.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbCompany.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCompany.FormattingEnabled = True
        Me.cmbCompany.Location = New System.Drawing.Point(173, 74)
        Me.cmbCompany.Name = "cmbCompany"
        Me.cmbCompany.Size = New System.Drawing.Size(187, 22)
        Me.cmbCompany.TabIndex = 734
        '
        'cmbVenue
        '
        Me.cmbVenue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVenue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbVenue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVenue.FormattingEnabled = True
        Me.cmbVenue.Location = New System.Drawing.Point(489, 74)
        Me.cmbVenue.Name = "cmbVenue"
        Me.cmbVenue.Size = New System.Drawing.Size(236, 22)
        Me.cmbVenue.TabIndex = 735
        '
        'imgQualityVenue
        '
        Me.imgQualityVenue.BackColor = System.Drawing.Color.Transparent
        Me.imgQualityVenue.Image = CType(resources.GetObject("imgQualityVenue.Image"), System.Drawing.Image)
        Me.imgQualityVenue.Location = New System.Drawing.Point(221, 109)
        Me.imgQualityVenue.Name = "imgQualityVenue"
        Me.imgQualityVenue.Size = New System.Drawing.Size(69, 13)
        Me.imgQualityVenue.TabIndex = 736
        Me.imgQualityVenue.TabStop = False
        '
        'imgThemeVenue
        '
        Me.imgThemeVenue.BackColor = System.Drawing.Color.Transparent
        Me.imgThemeVenue.Image = CType(resources.GetObject("imgThemeVenue.Image"), System.Drawing.Image)
        Me.imgThemeVenue.Location = New System.Drawing.Point(87, 109)
        Me.imgThemeVenue.Name = "imgThemeVenue"
        Me.imgThemeVenue.Size = New System.Drawing.Size(69, 13)
        Me.imgThemeVenue.TabIndex = 737
        Me.imgThemeVenue.TabStop = False
        '
        'labCleanliness
        '
        Me.labCleanliness.AutoSize = True
        Me.labCleanliness.BackColor = System.Drawing.Color.Transparent
        Me.labCleanliness.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCleanliness.ForeColor = System.Drawing.Color.White
        Me.labCleanliness.Location = New System.Drawing.Point(100, 132)
        Me.labCleanliness.Name = "labCleanliness"
        Me.labCleanliness.Size = New System.Drawing.Size(40, 14)
        Me.labCleanliness.TabIndex = 738
        Me.labCleanliness.Text = "97/100"
        '
        'labMaintHours
        '
        Me.labMaintHours.AutoSize = True
        Me.labMaintHours.BackColor = System.Drawing.Color.Transparent
        Me.labMaintHours.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMaintHours.ForeColor = System.Drawing.Color.White
        Me.labMaintHours.Location = New System.Drawing.Point(316, 132)
        Me.labMaintHours.Name = "labMaintHours"
        Me.labMaintHours.Size = New System.Drawing.Size(34, 14)
        Me.labMaintHours.TabIndex = 739
        Me.labMaintHours.Text = "100%"
        '
        'labBuiltVenue
        '
        Me.labBuiltVenue.AutoSize = True
        Me.labBuiltVenue.BackColor = System.Drawing.Color.Transparent
        Me.labBuiltVenue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuiltVenue.ForeColor = System.Drawing.Color.White
        Me.labBuiltVenue.Location = New System.Drawing.Point(60, 156)
        Me.labBuiltVenue.Name = "labBuiltVenue"
        Me.labBuiltVenue.Size = New System.Drawing.Size(72, 14)
        Me.labBuiltVenue.TabIndex = 740
        Me.labBuiltVenue.Text = "In Progress"
        '
        'labCostVenue
        '
        Me.labCostVenue.AutoSize = True
        Me.labCostVenue.BackColor = System.Drawing.Color.Transparent
        Me.labCostVenue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCostVenue.ForeColor = System.Drawing.Color.White
        Me.labCostVenue.Location = New System.Drawing.Point(205, 156)
        Me.labCostVenue.Name = "labCostVenue"
        Me.labCostVenue.Size = New System.Drawing.Size(73, 14)
        Me.labCostVenue.TabIndex = 741
        Me.labCostVenue.Text = "$100,000,000"
        '
        'labSizeVenue
        '
        Me.labSizeVenue.AutoSize = True
        Me.labSizeVenue.BackColor = System.Drawing.Color.Transparent
        Me.labSizeVenue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSizeVenue.ForeColor = System.Drawing.Color.White
        Me.labSizeVenue.Location = New System.Drawing.Point(379, 156)
        Me.labSizeVenue.Name = "labSizeVenue"
        Me.labSizeVenue.Size = New System.Drawing.Size(73, 14)
        Me.labSizeVenue.TabIndex = 742
        Me.labSizeVenue.Text = "$100,000,000"
        '
        'cmbClose
        '
        Me.cmbClose.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbClose.FormattingEnabled = True
        Me.cmbClose.Location = New System.Drawing.Point(293, 225)
        Me.cmbClose.Name = "cmbClose"
        Me.cmbClose.Size = New System.Drawing.Size(57, 22)
        Me.cmbClose.TabIndex = 743
        '
        'txtFeeVenue
        '
        Me.txtFeeVenue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFeeVenue.Location = New System.Drawing.Point(148, 226)
        Me.txtFeeVenue.Name = "txtFeeVenue"
        Me.txtFeeVenue.Size = New System.Drawing.Size(43, 20)
        Me.txtFeeVenue.TabIndex = 744
        Me.txtFeeVenue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMaintWage
        '
        Me.txtMaintWage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaintWage.Location = New System.Drawing.Point(200, 312)
        Me.txtMaintWage.Name = "txtMaintWage"
        Me.txtMaintWage.Size = New System.Drawing.Size(43, 20)
        Me.txtMaintWage.TabIndex = 745
        Me.txtMaintWage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStaffWage
        '
        Me.txtStaffWage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStaffWage.Location = New System.Drawing.Point(164, 250)
        Me.txtStaffWage.Name = "txtStaffWage"
        Me.txtStaffWage.Size = New System.Drawing.Size(43, 20)
        Me.txtStaffWage.TabIndex = 746
        Me.txtStaffWage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbStaffSize
        '
        Me.cmbStaffSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStaffSize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbStaffSize.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStaffSize.FormattingEnabled = True
        Me.cmbStaffSize.Location = New System.Drawing.Point(290, 250)
        Me.cmbStaffSize.Name = "cmbStaffSize"
        Me.cmbStaffSize.Size = New System.Drawing.Size(97, 22)
        Me.cmbStaffSize.TabIndex = 747
        '
        'labMaintMembers
        '
        Me.labMaintMembers.AutoSize = True
        Me.labMaintMembers.BackColor = System.Drawing.Color.Transparent
        Me.labMaintMembers.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMaintMembers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labMaintMembers.Location = New System.Drawing.Point(474, 315)
        Me.labMaintMembers.Name = "labMaintMembers"
        Me.labMaintMembers.Size = New System.Drawing.Size(15, 16)
        Me.labMaintMembers.TabIndex = 748
        Me.labMaintMembers.Text = "0"
        '
        'butHire
        '
        Me.butHire.FlatAppearance.BorderSize = 0
        Me.butHire.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHire.Location = New System.Drawing.Point(258, 312)
        Me.butHire.Name = "butHire"
        Me.butHire.Size = New System.Drawing.Size(48, 21)
        Me.butHire.TabIndex = 749
        Me.butHire.Text = "Hire"
        Me.butHire.UseVisualStyleBackColor = True
        '
        'butFire
        '
        Me.butFire.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFire.FlatAppearance.BorderSize = 0
        Me.butFire.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFire.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFire.Location = New System.Drawing.Point(312, 312)
        Me.butFire.Name = "butFire"
        Me.butFire.Size = New System.Drawing.Size(48, 21)
        Me.butFire.TabIndex = 750
        Me.butFire.Text = "Fire"
        Me.butFire.UseVisualStyleBackColor = True
        '
        'labQualityMaxVenue
        '
        Me.labQualityMaxVenue.AutoSize = True
        Me.labQualityMaxVenue.BackColor = System.Drawing.Color.Transparent
        Me.labQualityMaxVenue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQualityMaxVenue.ForeColor = System.Drawing.Color.White
        Me.labQualityMaxVenue.Location = New System.Drawing.Point(296, 108)
        Me.labQualityMaxVenue.Name = "labQualityMaxVenue"
        Me.labQualityMaxVenue.Size = New System.Drawing.Size(74, 14)
        Me.labQualityMaxVenue.TabIndex = 751
        Me.labQualityMaxVenue.Text = "(orig. 5 star)"
        '
        'txtFeeAtt
        '
        Me.txtFeeAtt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFeeAtt.Location = New System.Drawing.Point(135, 410)
        Me.txtFeeAtt.Name = "txtFeeAtt"
        Me.txtFeeAtt.Size = New System.Drawing.Size(43, 20)
        Me.txtFeeAtt.TabIndex = 752
        Me.txtFeeAtt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labCapacity
        '
        Me.labCapacity.AutoSize = True
        Me.labCapacity.BackColor = System.Drawing.Color.Transparent
        Me.labCapacity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCapacity.ForeColor = System.Drawing.Color.White
        Me.labCapacity.Location = New System.Drawing.Point(151, 437)
        Me.labCapacity.Name = "labCapacity"
        Me.labCapacity.Size = New System.Drawing.Size(34, 14)
        Me.labCapacity.TabIndex = 753
        Me.labCapacity.Text = "2,000"
        '
        'imgThemeAtt
        '
        Me.imgThemeAtt.BackColor = System.Drawing.Color.Transparent
        Me.imgThemeAtt.Image = CType(resources.GetObject("imgThemeAtt.Image"), System.Drawing.Image)
        Me.imgThemeAtt.Location = New System.Drawing.Point(101, 478)
        Me.imgThemeAtt.Name = "imgThemeAtt"
        Me.imgThemeAtt.Size = New System.Drawing.Size(69, 13)
        Me.imgThemeAtt.TabIndex = 755
        Me.imgThemeAtt.TabStop = False
        '
        'imgQualityAtt
        '
        Me.imgQualityAtt.BackColor = System.Drawing.Color.Transparent
        Me.imgQualityAtt.Image = CType(resources.GetObject("imgQualityAtt.Image"), System.Drawing.Image)
        Me.imgQualityAtt.Location = New System.Drawing.Point(269, 478)
        Me.imgQualityAtt.Name = "imgQualityAtt"
        Me.imgQualityAtt.Size = New System.Drawing.Size(69, 13)
        Me.imgQualityAtt.TabIndex = 756
        Me.imgQualityAtt.TabStop = False
        '
        'labQualityMaxAtt
        '
        Me.labQualityMaxAtt.AutoSize = True
        Me.labQualityMaxAtt.BackColor = System.Drawing.Color.Transparent
        Me.labQualityMaxAtt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQualityMaxAtt.ForeColor = System.Drawing.Color.White
        Me.labQualityMaxAtt.Location = New System.Drawing.Point(346, 477)
        Me.labQualityMaxAtt.Name = "labQualityMaxAtt"
        Me.labQualityMaxAtt.Size = New System.Drawing.Size(74, 14)
        Me.labQualityMaxAtt.TabIndex = 757
        Me.labQualityMaxAtt.Text = "(orig. 5 star)"
        '
        'chkRepair
        '
        Me.chkRepair.AutoSize = True
        Me.chkRepair.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRepair.Enabled = False
        Me.chkRepair.Location = New System.Drawing.Point(180, 496)
        Me.chkRepair.Name = "chkRepair"
        Me.chkRepair.Size = New System.Drawing.Size(15, 14)
        Me.chkRepair.TabIndex = 758
        Me.chkRepair.UseVisualStyleBackColor = False
        '
        'chkRefurb
        '
        Me.chkRefurb.AutoSize = True
        Me.chkRefurb.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRefurb.Enabled = False
        Me.chkRefurb.Location = New System.Drawing.Point(370, 496)
        Me.chkRefurb.Name = "chkRefurb"
        Me.chkRefurb.Size = New System.Drawing.Size(15, 14)
        Me.chkRefurb.TabIndex = 759
        Me.chkRefurb.UseVisualStyleBackColor = False
        '
        'labBuiltAtt
        '
        Me.labBuiltAtt.AutoSize = True
        Me.labBuiltAtt.BackColor = System.Drawing.Color.Transparent
        Me.labBuiltAtt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuiltAtt.ForeColor = System.Drawing.Color.White
        Me.labBuiltAtt.Location = New System.Drawing.Point(641, 429)
        Me.labBuiltAtt.Name = "labBuiltAtt"
        Me.labBuiltAtt.Size = New System.Drawing.Size(72, 14)
        Me.labBuiltAtt.TabIndex = 760
        Me.labBuiltAtt.Text = "In Progress"
        '
        'labSizeAtt
        '
        Me.labSizeAtt.AutoSize = True
        Me.labSizeAtt.BackColor = System.Drawing.Color.Transparent
        Me.labSizeAtt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSizeAtt.ForeColor = System.Drawing.Color.White
        Me.labSizeAtt.Location = New System.Drawing.Point(904, 429)
        Me.labSizeAtt.Name = "labSizeAtt"
        Me.labSizeAtt.Size = New System.Drawing.Size(73, 14)
        Me.labSizeAtt.TabIndex = 762
        Me.labSizeAtt.Text = "$100,000,000"
        '
        'labCostAtt
        '
        Me.labCostAtt.AutoSize = True
        Me.labCostAtt.BackColor = System.Drawing.Color.Transparent
        Me.labCostAtt.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCostAtt.ForeColor = System.Drawing.Color.White
        Me.labCostAtt.Location = New System.Drawing.Point(757, 429)
        Me.labCostAtt.Name = "labCostAtt"
        Me.labCostAtt.Size = New System.Drawing.Size(73, 14)
        Me.labCostAtt.TabIndex = 761
        Me.labCostAtt.Text = "$100,000,000"
        '
        'labCharacters
        '
        Me.labCharacters.AutoSize = True
        Me.labCharacters.BackColor = System.Drawing.Color.Transparent
        Me.labCharacters.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCharacters.ForeColor = System.Drawing.Color.White
        Me.labCharacters.Location = New System.Drawing.Point(702, 452)
        Me.labCharacters.Name = "labCharacters"
        Me.labCharacters.Size = New System.Drawing.Size(14, 14)
        Me.labCharacters.TabIndex = 763
        Me.labCharacters.Text = "N"
        '
        'labPerform
        '
        Me.labPerform.AutoSize = True
        Me.labPerform.BackColor = System.Drawing.Color.Transparent
        Me.labPerform.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPerform.ForeColor = System.Drawing.Color.White
        Me.labPerform.Location = New System.Drawing.Point(815, 452)
        Me.labPerform.Name = "labPerform"
        Me.labPerform.Size = New System.Drawing.Size(14, 14)
        Me.labPerform.TabIndex = 764
        Me.labPerform.Text = "N"
        '
        'labDescription
        '
        Me.labDescription.BackColor = System.Drawing.Color.Transparent
        Me.labDescription.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDescription.ForeColor = System.Drawing.Color.White
        Me.labDescription.Location = New System.Drawing.Point(674, 475)
        Me.labDescription.Name = "labDescription"
        Me.labDescription.Size = New System.Drawing.Size(316, 35)
        Me.labDescription.TabIndex = 765
        Me.labDescription.Text = "100%"
        '
        'cmbAttraction
        '
        Me.cmbAttraction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAttraction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAttraction.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAttraction.FormattingEnabled = True
        Me.cmbAttraction.Location = New System.Drawing.Point(148, 384)
        Me.cmbAttraction.Name = "cmbAttraction"
        Me.cmbAttraction.Size = New System.Drawing.Size(237, 22)
        Me.cmbAttraction.TabIndex = 769
        '
        'cmbZones
        '
        Me.cmbZones.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZones.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbZones.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbZones.FormattingEnabled = True
        Me.cmbZones.Location = New System.Drawing.Point(496, 384)
        Me.cmbZones.Name = "cmbZones"
        Me.cmbZones.Size = New System.Drawing.Size(168, 22)
        Me.cmbZones.TabIndex = 768
        '
        'chkLaser
        '
        Me.chkLaser.AutoSize = True
        Me.chkLaser.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLaser.Enabled = False
        Me.chkLaser.Location = New System.Drawing.Point(742, 342)
        Me.chkLaser.Name = "chkLaser"
        Me.chkLaser.Size = New System.Drawing.Size(15, 14)
        Me.chkLaser.TabIndex = 770
        Me.chkLaser.UseVisualStyleBackColor = False
        '
        'chkWater
        '
        Me.chkWater.AutoSize = True
        Me.chkWater.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWater.Enabled = False
        Me.chkWater.Location = New System.Drawing.Point(742, 326)
        Me.chkWater.Name = "chkWater"
        Me.chkWater.Size = New System.Drawing.Size(15, 14)
        Me.chkWater.TabIndex = 771
        Me.chkWater.UseVisualStyleBackColor = False
        '
        'chkParade
        '
        Me.chkParade.AutoSize = True
        Me.chkParade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkParade.Enabled = False
        Me.chkParade.Location = New System.Drawing.Point(661, 326)
        Me.chkParade.Name = "chkParade"
        Me.chkParade.Size = New System.Drawing.Size(15, 14)
        Me.chkParade.TabIndex = 773
        Me.chkParade.UseVisualStyleBackColor = False
        '
        'chkFireworks
        '
        Me.chkFireworks.AutoSize = True
        Me.chkFireworks.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkFireworks.Enabled = False
        Me.chkFireworks.Location = New System.Drawing.Point(661, 342)
        Me.chkFireworks.Name = "chkFireworks"
        Me.chkFireworks.Size = New System.Drawing.Size(15, 14)
        Me.chkFireworks.TabIndex = 772
        Me.chkFireworks.UseVisualStyleBackColor = False
        '
        'labShowCost
        '
        Me.labShowCost.AutoSize = True
        Me.labShowCost.BackColor = System.Drawing.Color.Transparent
        Me.labShowCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labShowCost.ForeColor = System.Drawing.Color.White
        Me.labShowCost.Location = New System.Drawing.Point(609, 343)
        Me.labShowCost.Name = "labShowCost"
        Me.labShowCost.Size = New System.Drawing.Size(52, 14)
        Me.labShowCost.TabIndex = 774
        Me.labShowCost.Text = "$100,000"
        '
        'labAttTheme
        '
        Me.labAttTheme.AutoSize = True
        Me.labAttTheme.BackColor = System.Drawing.Color.Transparent
        Me.labAttTheme.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAttTheme.ForeColor = System.Drawing.Color.White
        Me.labAttTheme.Location = New System.Drawing.Point(902, 452)
        Me.labAttTheme.Name = "labAttTheme"
        Me.labAttTheme.Size = New System.Drawing.Size(14, 14)
        Me.labAttTheme.TabIndex = 775
        Me.labAttTheme.Text = "N"
        '
        'labBuildType9
        '
        Me.labBuildType9.AutoSize = True
        Me.labBuildType9.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType9.Location = New System.Drawing.Point(792, 277)
        Me.labBuildType9.Name = "labBuildType9"
        Me.labBuildType9.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType9.TabIndex = 784
        Me.labBuildType9.Text = "0"
        '
        'labBuildType8
        '
        Me.labBuildType8.AutoSize = True
        Me.labBuildType8.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType8.Location = New System.Drawing.Point(792, 254)
        Me.labBuildType8.Name = "labBuildType8"
        Me.labBuildType8.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType8.TabIndex = 783
        Me.labBuildType8.Text = "0"
        '
        'labBuildType7
        '
        Me.labBuildType7.AutoSize = True
        Me.labBuildType7.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType7.Location = New System.Drawing.Point(792, 231)
        Me.labBuildType7.Name = "labBuildType7"
        Me.labBuildType7.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType7.TabIndex = 782
        Me.labBuildType7.Text = "0"
        '
        'labBuildType6
        '
        Me.labBuildType6.AutoSize = True
        Me.labBuildType6.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType6.Location = New System.Drawing.Point(792, 208)
        Me.labBuildType6.Name = "labBuildType6"
        Me.labBuildType6.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType6.TabIndex = 781
        Me.labBuildType6.Text = "0"
        '
        'labBuildType5
        '
        Me.labBuildType5.AutoSize = True
        Me.labBuildType5.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType5.Location = New System.Drawing.Point(608, 300)
        Me.labBuildType5.Name = "labBuildType5"
        Me.labBuildType5.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType5.TabIndex = 780
        Me.labBuildType5.Text = "0"
        '
        'labBuildType4
        '
        Me.labBuildType4.AutoSize = True
        Me.labBuildType4.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType4.Location = New System.Drawing.Point(608, 277)
        Me.labBuildType4.Name = "labBuildType4"
        Me.labBuildType4.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType4.TabIndex = 779
        Me.labBuildType4.Text = "0"
        '
        'labBuildType3
        '
        Me.labBuildType3.AutoSize = True
        Me.labBuildType3.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType3.Location = New System.Drawing.Point(608, 254)
        Me.labBuildType3.Name = "labBuildType3"
        Me.labBuildType3.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType3.TabIndex = 778
        Me.labBuildType3.Text = "0"
        '
        'labBuildType2
        '
        Me.labBuildType2.AutoSize = True
        Me.labBuildType2.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType2.Location = New System.Drawing.Point(608, 231)
        Me.labBuildType2.Name = "labBuildType2"
        Me.labBuildType2.Size = New System.Drawing.Size(14, 15)
        Me.labBuildType2.TabIndex = 777
        Me.labBuildType2.Text = "0"
        '
        'labBuildType1
        '
        Me.labBuildType1.BackColor = System.Drawing.Color.Transparent
        Me.labBuildType1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBuildType1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labBuildType1.Location = New System.Drawing.Point(585, 208)
        Me.labBuildType1.Name = "labBuildType1"
        Me.labBuildType1.Size = New System.Drawing.Size(38, 15)
        Me.labBuildType1.TabIndex = 776
        Me.labBuildType1.Text = "0"
        Me.labBuildType1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbCleanDays
        '
        Me.cmbCleanDays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCleanDays.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbCleanDays.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCleanDays.FormattingEnabled = True
        Me.cmbCleanDays.Location = New System.Drawing.Point(534, 250)
        Me.cmbCleanDays.Name = "cmbCleanDays"
        Me.cmbCleanDays.Size = New System.Drawing.Size(48, 22)
        Me.cmbCleanDays.TabIndex = 785
        '
        'cmbAdv
        '
        Me.cmbAdv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdv.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAdv.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAdv.FormattingEnabled = True
        Me.cmbAdv.Location = New System.Drawing.Point(482, 225)
        Me.cmbAdv.Name = "cmbAdv"
        Me.cmbAdv.Size = New System.Drawing.Size(99, 22)
        Me.cmbAdv.TabIndex = 786
        '
        'chkRefubVenue
        '
        Me.chkRefubVenue.AutoSize = True
        Me.chkRefubVenue.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRefubVenue.Enabled = False
        Me.chkRefubVenue.Location = New System.Drawing.Point(131, 297)
        Me.chkRefubVenue.Name = "chkRefubVenue"
        Me.chkRefubVenue.Size = New System.Drawing.Size(15, 14)
        Me.chkRefubVenue.TabIndex = 787
        Me.chkRefubVenue.UseVisualStyleBackColor = False
        '
        'imgThrill
        '
        Me.imgThrill.BackColor = System.Drawing.Color.Transparent
        Me.imgThrill.Image = CType(resources.GetObject("imgThrill.Image"), System.Drawing.Image)
        Me.imgThrill.Location = New System.Drawing.Point(111, 458)
        Me.imgThrill.Name = "imgThrill"
        Me.imgThrill.Size = New System.Drawing.Size(102, 14)
        Me.imgThrill.TabIndex = 788
        Me.imgThrill.TabStop = False
        '
        'fraNewsGrid
        '
        Me.fraNewsGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.fraNewsGrid.BackgroundImage = CType(resources.GetObject("fraNewsGrid.BackgroundImage"), System.Drawing.Image)
        Me.fraNewsGrid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraNewsGrid.Controls.Add(Me.PictureBox27)
        Me.fraNewsGrid.Controls.Add(Me.NewsGrid)
        Me.fraNewsGrid.Controls.Add(Me.Button2)
        Me.fraNewsGrid.Location = New System.Drawing.Point(716, 551)
        Me.fraNewsGrid.Name = "fraNewsGrid"
        Me.fraNewsGrid.Size = New System.Drawing.Size(600, 365)
        Me.fraNewsGrid.TabIndex = 790
        Me.fraNewsGrid.Visible = False
        '
        'PictureBox27
        '
        Me.PictureBox27.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox27.Image = CType(resources.GetObject("PictureBox27.Image"), System.Drawing.Image)
        Me.PictureBox27.Location = New System.Drawing.Point(10, 15)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(330, 28)
        Me.PictureBox27.TabIndex = 652
        Me.PictureBox27.TabStop = False
        '
        'NewsGrid
        '
        Me.NewsGrid.AllowUserToAddRows = False
        Me.NewsGrid.AllowUserToDeleteRows = False
        Me.NewsGrid.AllowUserToResizeColumns = False
        Me.NewsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.NewsGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.NewsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.NewsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NewsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.NewsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.NewsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.NewsGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.DefaultCellStyle = DataGridViewCellStyle4
        Me.NewsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.NewsGrid.EnableHeadersVisualStyles = False
        Me.NewsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.NewsGrid.Location = New System.Drawing.Point(12, 46)
        Me.NewsGrid.MultiSelect = False
        Me.NewsGrid.Name = "NewsGrid"
        Me.NewsGrid.ReadOnly = True
        Me.NewsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.NewsGrid.RowHeadersVisible = False
        Me.NewsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.NewsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.NewsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.NewsGrid.Size = New System.Drawing.Size(577, 305)
        Me.NewsGrid.TabIndex = 651
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Red
        Me.Button2.Location = New System.Drawing.Point(903, 14)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 30)
        Me.Button2.TabIndex = 43
        Me.Button2.UseVisualStyleBackColor = False
        '
        'chkManager
        '
        Me.chkManager.AutoSize = True
        Me.chkManager.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkManager.Enabled = False
        Me.chkManager.Location = New System.Drawing.Point(309, 206)
        Me.chkManager.Name = "chkManager"
        Me.chkManager.Size = New System.Drawing.Size(15, 14)
        Me.chkManager.TabIndex = 791
        Me.chkManager.UseVisualStyleBackColor = False
        '
        'butViewMap
        '
        Me.butViewMap.BackgroundImage = CType(resources.GetObject("butViewMap.BackgroundImage"), System.Drawing.Image)
        Me.butViewMap.Location = New System.Drawing.Point(382, 102)
        Me.butViewMap.Name = "butViewMap"
        Me.butViewMap.Size = New System.Drawing.Size(150, 25)
        Me.butViewMap.TabIndex = 792
        Me.butViewMap.TabStop = False
        Me.butViewMap.Visible = False
        '
        'butSaveVenue
        '
        Me.butSaveVenue.Image = CType(resources.GetObject("butSaveVenue.Image"), System.Drawing.Image)
        Me.butSaveVenue.Location = New System.Drawing.Point(858, 331)
        Me.butSaveVenue.Name = "butSaveVenue"
        Me.butSaveVenue.Size = New System.Drawing.Size(139, 21)
        Me.butSaveVenue.TabIndex = 793
        Me.butSaveVenue.TabStop = False
        '
        'butSaveAtt
        '
        Me.butSaveAtt.Image = CType(resources.GetObject("butSaveAtt.Image"), System.Drawing.Image)
        Me.butSaveAtt.Location = New System.Drawing.Point(858, 513)
        Me.butSaveAtt.Name = "butSaveAtt"
        Me.butSaveAtt.Size = New System.Drawing.Size(139, 21)
        Me.butSaveAtt.TabIndex = 794
        Me.butSaveAtt.TabStop = False
        '
        'frmManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.butSaveAtt)
        Me.Controls.Add(Me.butSaveVenue)
        Me.Controls.Add(Me.butViewMap)
        Me.Controls.Add(Me.chkManager)
        Me.Controls.Add(Me.fraNewsGrid)
        Me.Controls.Add(Me.imgThrill)
        Me.Controls.Add(Me.chkRefubVenue)
        Me.Controls.Add(Me.cmbAdv)
        Me.Controls.Add(Me.cmbCleanDays)
        Me.Controls.Add(Me.labBuildType9)
        Me.Controls.Add(Me.labBuildType8)
        Me.Controls.Add(Me.labBuildType7)
        Me.Controls.Add(Me.labBuildType6)
        Me.Controls.Add(Me.labBuildType5)
        Me.Controls.Add(Me.labBuildType4)
        Me.Controls.Add(Me.labBuildType3)
        Me.Controls.Add(Me.labBuildType2)
        Me.Controls.Add(Me.labBuildType1)
        Me.Controls.Add(Me.labAttTheme)
        Me.Controls.Add(Me.labShowCost)
        Me.Controls.Add(Me.chkParade)
        Me.Controls.Add(Me.chkFireworks)
        Me.Controls.Add(Me.chkWater)
        Me.Controls.Add(Me.chkLaser)
        Me.Controls.Add(Me.cmbAttraction)
        Me.Controls.Add(Me.cmbZones)
        Me.Controls.Add(Me.labDescription)
        Me.Controls.Add(Me.labPerform)
        Me.Controls.Add(Me.labCharacters)
        Me.Controls.Add(Me.labSizeAtt)
        Me.Controls.Add(Me.labCostAtt)
        Me.Controls.Add(Me.labBuiltAtt)
        Me.Controls.Add(Me.chkRefurb)
        Me.Controls.Add(Me.chkRepair)
        Me.Controls.Add(Me.labQualityMaxAtt)
        Me.Controls.Add(Me.imgQualityAtt)
        Me.Controls.Add(Me.imgThemeAtt)
        Me.Controls.Add(Me.labCapacity)
        Me.Controls.Add(Me.txtFeeAtt)
        Me.Controls.Add(Me.labQualityMaxVenue)
        Me.Controls.Add(Me.butFire)
        Me.Controls.Add(Me.butHire)
        Me.Controls.Add(Me.labMaintMembers)
        Me.Controls.Add(Me.cmbStaffSize)
        Me.Controls.Add(Me.txtStaffWage)
        Me.Controls.Add(Me.txtMaintWage)
        Me.Controls.Add(Me.txtFeeVenue)
        Me.Controls.Add(Me.cmbClose)
        Me.Controls.Add(Me.labSizeVenue)
        Me.Controls.Add(Me.labCostVenue)
        Me.Controls.Add(Me.labBuiltVenue)
        Me.Controls.Add(Me.labMaintHours)
        Me.Controls.Add(Me.labCleanliness)
        Me.Controls.Add(Me.imgThemeVenue)
        Me.Controls.Add(Me.imgQualityVenue)
        Me.Controls.Add(Me.cmbVenue)
        Me.Controls.Add(Me.cmbCompany)
        Me.Controls.Add(Me.PictureBox25)
        Me.Controls.Add(Me.PictureBox26)
        Me.Controls.Add(Me.PictureBox23)
        Me.Controls.Add(Me.PictureBox24)
        Me.Controls.Add(Me.PictureBox21)
        Me.Controls.Add(Me.PictureBox22)
        Me.Controls.Add(Me.PictureBox19)
        Me.Controls.Add(Me.PictureBox20)
        Me.Controls.Add(Me.imgList2)
        Me.Controls.Add(Me.imgList1)
        Me.Controls.Add(Me.PictureBox18)
        Me.Controls.Add(Me.PictureBox17)
        Me.Controls.Add(Me.PictureBox16)
        Me.Controls.Add(Me.PictureBox15)
        Me.Controls.Add(Me.PictureBox14)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.imgIcon)
        Me.Controls.Add(Me.imgBody)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.labCompanyName)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmManage"
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQualityVenue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgThemeVenue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgThemeAtt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgQualityAtt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgThrill, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraNewsGrid.ResumeLayout(False)
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butViewMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butSaveVenue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butSaveAtt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgBody As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents labCompanyName As System.Windows.Forms.Label
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents imgIcon As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents imgList1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgList2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbCompany As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVenue As System.Windows.Forms.ComboBox
    Friend WithEvents imgQualityVenue As System.Windows.Forms.PictureBox
    Friend WithEvents imgThemeVenue As System.Windows.Forms.PictureBox
    Friend WithEvents labCleanliness As System.Windows.Forms.Label
    Friend WithEvents labMaintHours As System.Windows.Forms.Label
    Friend WithEvents labBuiltVenue As System.Windows.Forms.Label
    Friend WithEvents labCostVenue As System.Windows.Forms.Label
    Friend WithEvents labSizeVenue As System.Windows.Forms.Label
    Friend WithEvents cmbClose As System.Windows.Forms.ComboBox
    Friend WithEvents txtFeeVenue As System.Windows.Forms.TextBox
    Friend WithEvents txtMaintWage As System.Windows.Forms.TextBox
    Friend WithEvents txtStaffWage As System.Windows.Forms.TextBox
    Friend WithEvents cmbStaffSize As System.Windows.Forms.ComboBox
    Friend WithEvents labMaintMembers As System.Windows.Forms.Label
    Friend WithEvents butHire As System.Windows.Forms.Button
    Friend WithEvents butFire As System.Windows.Forms.Button
    Friend WithEvents labQualityMaxVenue As System.Windows.Forms.Label
    Friend WithEvents txtFeeAtt As System.Windows.Forms.TextBox
    Friend WithEvents labCapacity As System.Windows.Forms.Label
    Friend WithEvents imgThemeAtt As System.Windows.Forms.PictureBox
    Friend WithEvents imgQualityAtt As System.Windows.Forms.PictureBox
    Friend WithEvents labQualityMaxAtt As System.Windows.Forms.Label
    Friend WithEvents chkRepair As System.Windows.Forms.CheckBox
    Friend WithEvents chkRefurb As System.Windows.Forms.CheckBox
    Friend WithEvents labBuiltAtt As System.Windows.Forms.Label
    Friend WithEvents labSizeAtt As System.Windows.Forms.Label
    Friend WithEvents labCostAtt As System.Windows.Forms.Label
    Friend WithEvents labCharacters As System.Windows.Forms.Label
    Friend WithEvents labPerform As System.Windows.Forms.Label
    Friend WithEvents labDescription As System.Windows.Forms.Label
    Friend WithEvents cmbAttraction As System.Windows.Forms.ComboBox
    Friend WithEvents cmbZones As System.Windows.Forms.ComboBox
    Friend WithEvents chkLaser As System.Windows.Forms.CheckBox
    Friend WithEvents chkWater As System.Windows.Forms.CheckBox
    Friend WithEvents chkParade As System.Windows.Forms.CheckBox
    Friend WithEvents chkFireworks As System.Windows.Forms.CheckBox
    Friend WithEvents labShowCost As System.Windows.Forms.Label
    Friend WithEvents labAttTheme As System.Windows.Forms.Label
    Friend WithEvents labBuildType9 As System.Windows.Forms.Label
    Friend WithEvents labBuildType8 As System.Windows.Forms.Label
    Friend WithEvents labBuildType7 As System.Windows.Forms.Label
    Friend WithEvents labBuildType6 As System.Windows.Forms.Label
    Friend WithEvents labBuildType5 As System.Windows.Forms.Label
    Friend WithEvents labBuildType4 As System.Windows.Forms.Label
    Friend WithEvents labBuildType3 As System.Windows.Forms.Label
    Friend WithEvents labBuildType2 As System.Windows.Forms.Label
    Friend WithEvents labBuildType1 As System.Windows.Forms.Label
    Friend WithEvents cmbCleanDays As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAdv As System.Windows.Forms.ComboBox
    Friend WithEvents chkRefubVenue As System.Windows.Forms.CheckBox
    Friend WithEvents imgThrill As System.Windows.Forms.PictureBox
    Friend WithEvents NewsGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents fraNewsGrid As System.Windows.Forms.Panel
    Friend WithEvents PictureBox27 As System.Windows.Forms.PictureBox
    Friend WithEvents NewsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents chkManager As System.Windows.Forms.CheckBox
    Friend WithEvents butViewMap As System.Windows.Forms.PictureBox
    Friend WithEvents butSaveVenue As System.Windows.Forms.PictureBox
    Friend WithEvents butSaveAtt As System.Windows.Forms.PictureBox

End Class
