<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAward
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAward))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.imgBody = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.imgStar1 = New System.Windows.Forms.PictureBox()
        Me.imgStar2 = New System.Windows.Forms.PictureBox()
        Me.imgStar3 = New System.Windows.Forms.PictureBox()
        Me.imgStar6 = New System.Windows.Forms.PictureBox()
        Me.imgStar5 = New System.Windows.Forms.PictureBox()
        Me.imgStar4 = New System.Windows.Forms.PictureBox()
        Me.imgStar9 = New System.Windows.Forms.PictureBox()
        Me.imgStar8 = New System.Windows.Forms.PictureBox()
        Me.imgStar7 = New System.Windows.Forms.PictureBox()
        Me.AwardGrid = New System.Windows.Forms.DataGridView()
        Me.AwardGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbAward = New System.Windows.Forms.ComboBox()
        Me.imgSide = New System.Windows.Forms.PictureBox()
        Me.NewsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraNewsGrid = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NewsGrid = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStar9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStar8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStar7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwardGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwardGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraNewsGrid.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgBody
        '
        Me.imgBody.BackColor = System.Drawing.Color.Transparent
        Me.imgBody.Image = CType(resources.GetObject("imgBody.Image"), System.Drawing.Image)
        Me.imgBody.Location = New System.Drawing.Point(0, 187)
        Me.imgBody.Name = "imgBody"
        Me.imgBody.Size = New System.Drawing.Size(1014, 358)
        Me.imgBody.TabIndex = 712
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
        Me.imgHeader.TabIndex = 711
        Me.imgHeader.TabStop = False
        '
        'imgStar1
        '
        Me.imgStar1.BackColor = System.Drawing.Color.Transparent
        Me.imgStar1.Image = CType(resources.GetObject("imgStar1.Image"), System.Drawing.Image)
        Me.imgStar1.Location = New System.Drawing.Point(68, 96)
        Me.imgStar1.Name = "imgStar1"
        Me.imgStar1.Size = New System.Drawing.Size(48, 46)
        Me.imgStar1.TabIndex = 713
        Me.imgStar1.TabStop = False
        Me.imgStar1.Visible = False
        '
        'imgStar2
        '
        Me.imgStar2.BackColor = System.Drawing.Color.Transparent
        Me.imgStar2.Image = CType(resources.GetObject("imgStar2.Image"), System.Drawing.Image)
        Me.imgStar2.Location = New System.Drawing.Point(155, 96)
        Me.imgStar2.Name = "imgStar2"
        Me.imgStar2.Size = New System.Drawing.Size(48, 46)
        Me.imgStar2.TabIndex = 714
        Me.imgStar2.TabStop = False
        Me.imgStar2.Visible = False
        '
        'imgStar3
        '
        Me.imgStar3.BackColor = System.Drawing.Color.Transparent
        Me.imgStar3.Image = CType(resources.GetObject("imgStar3.Image"), System.Drawing.Image)
        Me.imgStar3.Location = New System.Drawing.Point(242, 96)
        Me.imgStar3.Name = "imgStar3"
        Me.imgStar3.Size = New System.Drawing.Size(48, 46)
        Me.imgStar3.TabIndex = 715
        Me.imgStar3.TabStop = False
        Me.imgStar3.Visible = False
        '
        'imgStar6
        '
        Me.imgStar6.BackColor = System.Drawing.Color.Transparent
        Me.imgStar6.Image = CType(resources.GetObject("imgStar6.Image"), System.Drawing.Image)
        Me.imgStar6.Location = New System.Drawing.Point(504, 96)
        Me.imgStar6.Name = "imgStar6"
        Me.imgStar6.Size = New System.Drawing.Size(48, 46)
        Me.imgStar6.TabIndex = 718
        Me.imgStar6.TabStop = False
        Me.imgStar6.Visible = False
        '
        'imgStar5
        '
        Me.imgStar5.BackColor = System.Drawing.Color.Transparent
        Me.imgStar5.Image = CType(resources.GetObject("imgStar5.Image"), System.Drawing.Image)
        Me.imgStar5.Location = New System.Drawing.Point(418, 96)
        Me.imgStar5.Name = "imgStar5"
        Me.imgStar5.Size = New System.Drawing.Size(48, 46)
        Me.imgStar5.TabIndex = 717
        Me.imgStar5.TabStop = False
        Me.imgStar5.Visible = False
        '
        'imgStar4
        '
        Me.imgStar4.BackColor = System.Drawing.Color.Transparent
        Me.imgStar4.Image = CType(resources.GetObject("imgStar4.Image"), System.Drawing.Image)
        Me.imgStar4.Location = New System.Drawing.Point(330, 96)
        Me.imgStar4.Name = "imgStar4"
        Me.imgStar4.Size = New System.Drawing.Size(48, 46)
        Me.imgStar4.TabIndex = 716
        Me.imgStar4.TabStop = False
        Me.imgStar4.Visible = False
        '
        'imgStar9
        '
        Me.imgStar9.BackColor = System.Drawing.Color.Transparent
        Me.imgStar9.Image = CType(resources.GetObject("imgStar9.Image"), System.Drawing.Image)
        Me.imgStar9.Location = New System.Drawing.Point(765, 96)
        Me.imgStar9.Name = "imgStar9"
        Me.imgStar9.Size = New System.Drawing.Size(48, 46)
        Me.imgStar9.TabIndex = 721
        Me.imgStar9.TabStop = False
        Me.imgStar9.Visible = False
        '
        'imgStar8
        '
        Me.imgStar8.BackColor = System.Drawing.Color.Transparent
        Me.imgStar8.Image = CType(resources.GetObject("imgStar8.Image"), System.Drawing.Image)
        Me.imgStar8.Location = New System.Drawing.Point(678, 96)
        Me.imgStar8.Name = "imgStar8"
        Me.imgStar8.Size = New System.Drawing.Size(48, 46)
        Me.imgStar8.TabIndex = 720
        Me.imgStar8.TabStop = False
        Me.imgStar8.Visible = False
        '
        'imgStar7
        '
        Me.imgStar7.BackColor = System.Drawing.Color.Transparent
        Me.imgStar7.Image = CType(resources.GetObject("imgStar7.Image"), System.Drawing.Image)
        Me.imgStar7.Location = New System.Drawing.Point(591, 96)
        Me.imgStar7.Name = "imgStar7"
        Me.imgStar7.Size = New System.Drawing.Size(48, 46)
        Me.imgStar7.TabIndex = 719
        Me.imgStar7.TabStop = False
        Me.imgStar7.Visible = False
        '
        'AwardGrid
        '
        Me.AwardGrid.AllowUserToAddRows = False
        Me.AwardGrid.AllowUserToDeleteRows = False
        Me.AwardGrid.AllowUserToResizeColumns = False
        Me.AwardGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        Me.AwardGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.AwardGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.AwardGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AwardGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.AwardGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[None]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwardGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.AwardGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AwardGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.AwardGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.AwardGrid.EnableHeadersVisualStyles = False
        Me.AwardGrid.Location = New System.Drawing.Point(59, 246)
        Me.AwardGrid.MultiSelect = False
        Me.AwardGrid.Name = "AwardGrid"
        Me.AwardGrid.ReadOnly = True
        Me.AwardGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[None]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwardGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.AwardGrid.RowHeadersVisible = False
        Me.AwardGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.AwardGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AwardGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AwardGrid.Size = New System.Drawing.Size(897, 291)
        Me.AwardGrid.TabIndex = 775
        Me.AwardGrid.Visible = False
        '
        'cmbAward
        '
        Me.cmbAward.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAward.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAward.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAward.FormattingEnabled = True
        Me.cmbAward.Location = New System.Drawing.Point(151, 221)
        Me.cmbAward.Name = "cmbAward"
        Me.cmbAward.Size = New System.Drawing.Size(227, 22)
        Me.cmbAward.TabIndex = 774
        '
        'imgSide
        '
        Me.imgSide.Image = CType(resources.GetObject("imgSide.Image"), System.Drawing.Image)
        Me.imgSide.Location = New System.Drawing.Point(1037, 187)
        Me.imgSide.Name = "imgSide"
        Me.imgSide.Size = New System.Drawing.Size(250, 358)
        Me.imgSide.TabIndex = 802
        Me.imgSide.TabStop = False
        Me.imgSide.Visible = False
        '
        'fraNewsGrid
        '
        Me.fraNewsGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.fraNewsGrid.BackgroundImage = CType(resources.GetObject("fraNewsGrid.BackgroundImage"), System.Drawing.Image)
        Me.fraNewsGrid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraNewsGrid.Controls.Add(Me.PictureBox1)
        Me.fraNewsGrid.Controls.Add(Me.NewsGrid)
        Me.fraNewsGrid.Controls.Add(Me.Button2)
        Me.fraNewsGrid.Location = New System.Drawing.Point(836, 551)
        Me.fraNewsGrid.Name = "fraNewsGrid"
        Me.fraNewsGrid.Size = New System.Drawing.Size(600, 365)
        Me.fraNewsGrid.TabIndex = 803
        Me.fraNewsGrid.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(330, 28)
        Me.PictureBox1.TabIndex = 652
        Me.PictureBox1.TabStop = False
        '
        'NewsGrid
        '
        Me.NewsGrid.AllowUserToAddRows = False
        Me.NewsGrid.AllowUserToDeleteRows = False
        Me.NewsGrid.AllowUserToResizeColumns = False
        Me.NewsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.NewsGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.NewsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.NewsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NewsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.NewsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[None]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.NewsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.NewsGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.NewsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.NewsGrid.EnableHeadersVisualStyles = False
        Me.NewsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.NewsGrid.Location = New System.Drawing.Point(12, 46)
        Me.NewsGrid.MultiSelect = False
        Me.NewsGrid.Name = "NewsGrid"
        Me.NewsGrid.ReadOnly = True
        Me.NewsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[None]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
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
        'frmAward
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraNewsGrid)
        Me.Controls.Add(Me.imgSide)
        Me.Controls.Add(Me.AwardGrid)
        Me.Controls.Add(Me.cmbAward)
        Me.Controls.Add(Me.imgStar9)
        Me.Controls.Add(Me.imgStar8)
        Me.Controls.Add(Me.imgStar7)
        Me.Controls.Add(Me.imgStar6)
        Me.Controls.Add(Me.imgStar5)
        Me.Controls.Add(Me.imgStar4)
        Me.Controls.Add(Me.imgStar3)
        Me.Controls.Add(Me.imgStar2)
        Me.Controls.Add(Me.imgStar1)
        Me.Controls.Add(Me.imgBody)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAward"
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStar9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStar8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStar7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwardGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwardGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraNewsGrid.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgBody As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents imgStar1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgStar2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgStar3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgStar6 As System.Windows.Forms.PictureBox
    Friend WithEvents imgStar5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgStar4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgStar9 As System.Windows.Forms.PictureBox
    Friend WithEvents imgStar8 As System.Windows.Forms.PictureBox
    Friend WithEvents imgStar7 As System.Windows.Forms.PictureBox
    Friend WithEvents AwardGrid As System.Windows.Forms.DataGridView
    Friend WithEvents AwardGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents cmbAward As System.Windows.Forms.ComboBox
    Friend WithEvents imgSide As System.Windows.Forms.PictureBox
    Friend WithEvents NewsGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents fraNewsGrid As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NewsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
