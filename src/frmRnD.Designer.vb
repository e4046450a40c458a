<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRnD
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRnD))
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.labCompanyName = New System.Windows.Forms.Label()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.imgBody = New System.Windows.Forms.PictureBox()
        Me.imgStars = New System.Windows.Forms.PictureBox()
        Me.labTime = New System.Windows.Forms.Label()
        Me.labCost = New System.Windows.Forms.Label()
        Me.cmbUpgrade = New System.Windows.Forms.ComboBox()
        Me.cmbRideList = New System.Windows.Forms.ComboBox()
        Me.cmbRideType = New System.Windows.Forms.ComboBox()
        Me.imgSide = New System.Windows.Forms.PictureBox()
        Me.fraNewsGrid = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NewsGrid = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.NewsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.butConfirm = New System.Windows.Forms.PictureBox()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStars, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraNewsGrid.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 598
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
        Me.labCompanyName.TabIndex = 600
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
        Me.imgHeader.TabIndex = 599
        Me.imgHeader.TabStop = False
        '
        'imgBody
        '
        Me.imgBody.BackColor = System.Drawing.Color.Transparent
        Me.imgBody.BackgroundImage = CType(resources.GetObject("imgBody.BackgroundImage"), System.Drawing.Image)
        Me.imgBody.Location = New System.Drawing.Point(0, 187)
        Me.imgBody.Name = "imgBody"
        Me.imgBody.Size = New System.Drawing.Size(1014, 358)
        Me.imgBody.TabIndex = 700
        Me.imgBody.TabStop = False
        '
        'imgStars
        '
        Me.imgStars.BackColor = System.Drawing.Color.Transparent
        Me.imgStars.Image = CType(resources.GetObject("imgStars.Image"), System.Drawing.Image)
        Me.imgStars.Location = New System.Drawing.Point(443, 247)
        Me.imgStars.Name = "imgStars"
        Me.imgStars.Size = New System.Drawing.Size(500, 100)
        Me.imgStars.TabIndex = 706
        Me.imgStars.TabStop = False
        '
        'labTime
        '
        Me.labTime.AutoSize = True
        Me.labTime.BackColor = System.Drawing.Color.Transparent
        Me.labTime.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTime.ForeColor = System.Drawing.Color.White
        Me.labTime.Location = New System.Drawing.Point(33, 421)
        Me.labTime.Name = "labTime"
        Me.labTime.Size = New System.Drawing.Size(56, 22)
        Me.labTime.TabIndex = 705
        Me.labTime.Text = "Time"
        '
        'labCost
        '
        Me.labCost.AutoSize = True
        Me.labCost.BackColor = System.Drawing.Color.Transparent
        Me.labCost.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCost.ForeColor = System.Drawing.Color.White
        Me.labCost.Location = New System.Drawing.Point(33, 481)
        Me.labCost.Name = "labCost"
        Me.labCost.Size = New System.Drawing.Size(53, 22)
        Me.labCost.TabIndex = 704
        Me.labCost.Text = "Cost"
        '
        'cmbUpgrade
        '
        Me.cmbUpgrade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUpgrade.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbUpgrade.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUpgrade.FormattingEnabled = True
        Me.cmbUpgrade.Location = New System.Drawing.Point(33, 361)
        Me.cmbUpgrade.Name = "cmbUpgrade"
        Me.cmbUpgrade.Size = New System.Drawing.Size(228, 22)
        Me.cmbUpgrade.TabIndex = 703
        '
        'cmbRideList
        '
        Me.cmbRideList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRideList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbRideList.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRideList.FormattingEnabled = True
        Me.cmbRideList.Location = New System.Drawing.Point(33, 301)
        Me.cmbRideList.Name = "cmbRideList"
        Me.cmbRideList.Size = New System.Drawing.Size(228, 22)
        Me.cmbRideList.TabIndex = 702
        '
        'cmbRideType
        '
        Me.cmbRideType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRideType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbRideType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRideType.FormattingEnabled = True
        Me.cmbRideType.Location = New System.Drawing.Point(33, 241)
        Me.cmbRideType.Name = "cmbRideType"
        Me.cmbRideType.Size = New System.Drawing.Size(228, 22)
        Me.cmbRideType.TabIndex = 701
        '
        'imgSide
        '
        Me.imgSide.Image = CType(resources.GetObject("imgSide.Image"), System.Drawing.Image)
        Me.imgSide.Location = New System.Drawing.Point(1030, 187)
        Me.imgSide.Name = "imgSide"
        Me.imgSide.Size = New System.Drawing.Size(250, 358)
        Me.imgSide.TabIndex = 790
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
        Me.fraNewsGrid.Location = New System.Drawing.Point(667, 563)
        Me.fraNewsGrid.Name = "fraNewsGrid"
        Me.fraNewsGrid.Size = New System.Drawing.Size(600, 365)
        Me.fraNewsGrid.TabIndex = 791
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
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.NewsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.NewsGrid.EnableHeadersVisualStyles = False
        Me.NewsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.NewsGrid.Location = New System.Drawing.Point(12, 46)
        Me.NewsGrid.MultiSelect = False
        Me.NewsGrid.Name = "NewsGrid"
        Me.NewsGrid.ReadOnly = True
        Me.NewsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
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
        'butConfirm
        '
        Me.butConfirm.Image = CType(resources.GetObject("butConfirm.Image"), System.Drawing.Image)
        Me.butConfirm.Location = New System.Drawing.Point(266, 493)
        Me.butConfirm.Name = "butConfirm"
        Me.butConfirm.Size = New System.Drawing.Size(167, 32)
        Me.butConfirm.TabIndex = 792
        Me.butConfirm.TabStop = False
        '
        'frmRnD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.butConfirm)
        Me.Controls.Add(Me.fraNewsGrid)
        Me.Controls.Add(Me.imgSide)
        Me.Controls.Add(Me.imgStars)
        Me.Controls.Add(Me.labTime)
        Me.Controls.Add(Me.labCost)
        Me.Controls.Add(Me.cmbUpgrade)
        Me.Controls.Add(Me.cmbRideList)
        Me.Controls.Add(Me.cmbRideType)
        Me.Controls.Add(Me.imgBody)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.labCompanyName)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmRnD"
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStars, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraNewsGrid.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents labCompanyName As System.Windows.Forms.Label
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents imgBody As System.Windows.Forms.PictureBox
    Friend WithEvents imgStars As System.Windows.Forms.PictureBox
    Friend WithEvents labTime As System.Windows.Forms.Label
    Friend WithEvents labCost As System.Windows.Forms.Label
    Friend WithEvents cmbUpgrade As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRideList As System.Windows.Forms.ComboBox
    Friend WithEvents cmbRideType As System.Windows.Forms.ComboBox
    Friend WithEvents imgSide As System.Windows.Forms.PictureBox
    Friend WithEvents fraNewsGrid As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NewsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents NewsGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents butConfirm As System.Windows.Forms.PictureBox
End Class
