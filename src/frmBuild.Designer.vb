<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuild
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuild))
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.labCompanyName = New System.Windows.Forms.Label()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.imgNewTheme = New System.Windows.Forms.PictureBox()
        Me.imgEditTheme = New System.Windows.Forms.PictureBox()
        Me.imgNewWater = New System.Windows.Forms.PictureBox()
        Me.imgEditWater = New System.Windows.Forms.PictureBox()
        Me.imgExpand = New System.Windows.Forms.PictureBox()
        Me.imgNewHotel = New System.Windows.Forms.PictureBox()
        Me.imgEditDistrict = New System.Windows.Forms.PictureBox()
        Me.imgNewDistrict = New System.Windows.Forms.PictureBox()
        Me.imgBody = New System.Windows.Forms.PictureBox()
        Me.NewsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraNewsGrid = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NewsGrid = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNewTheme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEditTheme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNewWater, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEditWater, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgExpand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNewHotel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEditDistrict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNewDistrict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraNewsGrid.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 595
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
        Me.labCompanyName.TabIndex = 597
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
        Me.imgHeader.TabIndex = 596
        Me.imgHeader.TabStop = False
        '
        'imgNewTheme
        '
        Me.imgNewTheme.BackColor = System.Drawing.Color.Transparent
        Me.imgNewTheme.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgNewTheme.Image = CType(resources.GetObject("imgNewTheme.Image"), System.Drawing.Image)
        Me.imgNewTheme.Location = New System.Drawing.Point(88, 221)
        Me.imgNewTheme.Name = "imgNewTheme"
        Me.imgNewTheme.Size = New System.Drawing.Size(86, 73)
        Me.imgNewTheme.TabIndex = 598
        Me.imgNewTheme.TabStop = False
        '
        'imgEditTheme
        '
        Me.imgEditTheme.BackColor = System.Drawing.Color.Transparent
        Me.imgEditTheme.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgEditTheme.Image = CType(resources.GetObject("imgEditTheme.Image"), System.Drawing.Image)
        Me.imgEditTheme.Location = New System.Drawing.Point(88, 369)
        Me.imgEditTheme.Name = "imgEditTheme"
        Me.imgEditTheme.Size = New System.Drawing.Size(86, 73)
        Me.imgEditTheme.TabIndex = 600
        Me.imgEditTheme.TabStop = False
        '
        'imgNewWater
        '
        Me.imgNewWater.BackColor = System.Drawing.Color.Transparent
        Me.imgNewWater.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgNewWater.Image = CType(resources.GetObject("imgNewWater.Image"), System.Drawing.Image)
        Me.imgNewWater.Location = New System.Drawing.Point(338, 221)
        Me.imgNewWater.Name = "imgNewWater"
        Me.imgNewWater.Size = New System.Drawing.Size(86, 73)
        Me.imgNewWater.TabIndex = 601
        Me.imgNewWater.TabStop = False
        '
        'imgEditWater
        '
        Me.imgEditWater.BackColor = System.Drawing.Color.Transparent
        Me.imgEditWater.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgEditWater.Image = CType(resources.GetObject("imgEditWater.Image"), System.Drawing.Image)
        Me.imgEditWater.Location = New System.Drawing.Point(338, 369)
        Me.imgEditWater.Name = "imgEditWater"
        Me.imgEditWater.Size = New System.Drawing.Size(86, 73)
        Me.imgEditWater.TabIndex = 602
        Me.imgEditWater.TabStop = False
        '
        'imgExpand
        '
        Me.imgExpand.BackColor = System.Drawing.Color.Transparent
        Me.imgExpand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgExpand.Image = CType(resources.GetObject("imgExpand.Image"), System.Drawing.Image)
        Me.imgExpand.Location = New System.Drawing.Point(830, 369)
        Me.imgExpand.Name = "imgExpand"
        Me.imgExpand.Size = New System.Drawing.Size(86, 73)
        Me.imgExpand.TabIndex = 606
        Me.imgExpand.TabStop = False
        '
        'imgNewHotel
        '
        Me.imgNewHotel.BackColor = System.Drawing.Color.Transparent
        Me.imgNewHotel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgNewHotel.Image = CType(resources.GetObject("imgNewHotel.Image"), System.Drawing.Image)
        Me.imgNewHotel.Location = New System.Drawing.Point(830, 221)
        Me.imgNewHotel.Name = "imgNewHotel"
        Me.imgNewHotel.Size = New System.Drawing.Size(86, 73)
        Me.imgNewHotel.TabIndex = 605
        Me.imgNewHotel.TabStop = False
        '
        'imgEditDistrict
        '
        Me.imgEditDistrict.BackColor = System.Drawing.Color.Transparent
        Me.imgEditDistrict.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgEditDistrict.Image = CType(resources.GetObject("imgEditDistrict.Image"), System.Drawing.Image)
        Me.imgEditDistrict.Location = New System.Drawing.Point(580, 369)
        Me.imgEditDistrict.Name = "imgEditDistrict"
        Me.imgEditDistrict.Size = New System.Drawing.Size(86, 73)
        Me.imgEditDistrict.TabIndex = 604
        Me.imgEditDistrict.TabStop = False
        '
        'imgNewDistrict
        '
        Me.imgNewDistrict.BackColor = System.Drawing.Color.Transparent
        Me.imgNewDistrict.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgNewDistrict.Image = CType(resources.GetObject("imgNewDistrict.Image"), System.Drawing.Image)
        Me.imgNewDistrict.Location = New System.Drawing.Point(580, 221)
        Me.imgNewDistrict.Name = "imgNewDistrict"
        Me.imgNewDistrict.Size = New System.Drawing.Size(86, 73)
        Me.imgNewDistrict.TabIndex = 603
        Me.imgNewDistrict.TabStop = False
        '
        'imgBody
        '
        Me.imgBody.BackColor = System.Drawing.Color.Transparent
        Me.imgBody.BackgroundImage = CType(resources.GetObject("imgBody.BackgroundImage"), System.Drawing.Image)
        Me.imgBody.Location = New System.Drawing.Point(0, 187)
        Me.imgBody.Name = "imgBody"
        Me.imgBody.Size = New System.Drawing.Size(1014, 358)
        Me.imgBody.TabIndex = 701
        Me.imgBody.TabStop = False
        '
        'fraNewsGrid
        '
        Me.fraNewsGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.fraNewsGrid.BackgroundImage = CType(resources.GetObject("fraNewsGrid.BackgroundImage"), System.Drawing.Image)
        Me.fraNewsGrid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraNewsGrid.Controls.Add(Me.PictureBox1)
        Me.fraNewsGrid.Controls.Add(Me.NewsGrid)
        Me.fraNewsGrid.Controls.Add(Me.Button2)
        Me.fraNewsGrid.Location = New System.Drawing.Point(707, 551)
        Me.fraNewsGrid.Name = "fraNewsGrid"
        Me.fraNewsGrid.Size = New System.Drawing.Size(600, 365)
        Me.fraNewsGrid.TabIndex = 760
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
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.NewsGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.NewsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.NewsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NewsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.NewsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.NewsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.NewsGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.DefaultCellStyle = DataGridViewCellStyle21
        Me.NewsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.NewsGrid.EnableHeadersVisualStyles = False
        Me.NewsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.NewsGrid.Location = New System.Drawing.Point(12, 46)
        Me.NewsGrid.MultiSelect = False
        Me.NewsGrid.Name = "NewsGrid"
        Me.NewsGrid.ReadOnly = True
        Me.NewsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle22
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
        'frmBuild
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraNewsGrid)
        Me.Controls.Add(Me.imgExpand)
        Me.Controls.Add(Me.imgNewHotel)
        Me.Controls.Add(Me.imgEditDistrict)
        Me.Controls.Add(Me.imgNewDistrict)
        Me.Controls.Add(Me.imgEditWater)
        Me.Controls.Add(Me.imgNewWater)
        Me.Controls.Add(Me.imgEditTheme)
        Me.Controls.Add(Me.imgNewTheme)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.labCompanyName)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.imgBody)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmBuild"
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNewTheme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEditTheme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNewWater, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEditWater, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgExpand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNewHotel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEditDistrict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNewDistrict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraNewsGrid.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents labCompanyName As System.Windows.Forms.Label
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents imgNewTheme As System.Windows.Forms.PictureBox
    Friend WithEvents imgEditTheme As System.Windows.Forms.PictureBox
    Friend WithEvents imgNewWater As System.Windows.Forms.PictureBox
    Friend WithEvents imgEditWater As System.Windows.Forms.PictureBox
    Friend WithEvents imgExpand As System.Windows.Forms.PictureBox
    Friend WithEvents imgNewHotel As System.Windows.Forms.PictureBox
    Friend WithEvents imgEditDistrict As System.Windows.Forms.PictureBox
    Friend WithEvents imgNewDistrict As System.Windows.Forms.PictureBox
    Friend WithEvents imgBody As System.Windows.Forms.PictureBox
    Friend WithEvents NewsGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents fraNewsGrid As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NewsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
