<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScore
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScore))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.imgBody = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.labEndGame = New System.Windows.Forms.Label()
        Me.labScore1 = New System.Windows.Forms.Label()
        Me.labScore2 = New System.Windows.Forms.Label()
        Me.labScore3 = New System.Windows.Forms.Label()
        Me.labScore4 = New System.Windows.Forms.Label()
        Me.labScore5 = New System.Windows.Forms.Label()
        Me.labPoints5 = New System.Windows.Forms.Label()
        Me.labPoints4 = New System.Windows.Forms.Label()
        Me.labPoints3 = New System.Windows.Forms.Label()
        Me.labPoints2 = New System.Windows.Forms.Label()
        Me.labPoints1 = New System.Windows.Forms.Label()
        Me.labPoints10 = New System.Windows.Forms.Label()
        Me.labPoints9 = New System.Windows.Forms.Label()
        Me.labPoints8 = New System.Windows.Forms.Label()
        Me.labPoints7 = New System.Windows.Forms.Label()
        Me.labPoints6 = New System.Windows.Forms.Label()
        Me.labPoints15 = New System.Windows.Forms.Label()
        Me.labPoints14 = New System.Windows.Forms.Label()
        Me.labPoints13 = New System.Windows.Forms.Label()
        Me.labPoints12 = New System.Windows.Forms.Label()
        Me.labPoints11 = New System.Windows.Forms.Label()
        Me.labPoints20 = New System.Windows.Forms.Label()
        Me.labPoints19 = New System.Windows.Forms.Label()
        Me.labPoints18 = New System.Windows.Forms.Label()
        Me.labPoints17 = New System.Windows.Forms.Label()
        Me.labPoints16 = New System.Windows.Forms.Label()
        Me.labPoints25 = New System.Windows.Forms.Label()
        Me.labPoints24 = New System.Windows.Forms.Label()
        Me.labPoints23 = New System.Windows.Forms.Label()
        Me.labPoints22 = New System.Windows.Forms.Label()
        Me.labPoints21 = New System.Windows.Forms.Label()
        Me.imgLogo5 = New System.Windows.Forms.PictureBox()
        Me.imgLogo4 = New System.Windows.Forms.PictureBox()
        Me.imgLogo3 = New System.Windows.Forms.PictureBox()
        Me.imgLogo2 = New System.Windows.Forms.PictureBox()
        Me.imgLogo1 = New System.Windows.Forms.PictureBox()
        Me.imgSide = New System.Windows.Forms.PictureBox()
        Me.NewsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraNewsGrid = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.NewsGrid = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.imgBody.TabIndex = 710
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
        Me.imgHeader.TabIndex = 709
        Me.imgHeader.TabStop = False
        '
        'labEndGame
        '
        Me.labEndGame.AutoSize = True
        Me.labEndGame.BackColor = System.Drawing.Color.Transparent
        Me.labEndGame.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEndGame.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labEndGame.Location = New System.Drawing.Point(190, 75)
        Me.labEndGame.Name = "labEndGame"
        Me.labEndGame.Size = New System.Drawing.Size(51, 16)
        Me.labEndGame.TabIndex = 711
        Me.labEndGame.Text = "Label1"
        '
        'labScore1
        '
        Me.labScore1.BackColor = System.Drawing.Color.Transparent
        Me.labScore1.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labScore1.Location = New System.Drawing.Point(125, 335)
        Me.labScore1.Name = "labScore1"
        Me.labScore1.Size = New System.Drawing.Size(175, 35)
        Me.labScore1.TabIndex = 712
        Me.labScore1.Text = "1000"
        Me.labScore1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labScore2
        '
        Me.labScore2.BackColor = System.Drawing.Color.Transparent
        Me.labScore2.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labScore2.Location = New System.Drawing.Point(300, 335)
        Me.labScore2.Name = "labScore2"
        Me.labScore2.Size = New System.Drawing.Size(175, 35)
        Me.labScore2.TabIndex = 713
        Me.labScore2.Text = "1000"
        Me.labScore2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labScore3
        '
        Me.labScore3.BackColor = System.Drawing.Color.Transparent
        Me.labScore3.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labScore3.Location = New System.Drawing.Point(475, 335)
        Me.labScore3.Name = "labScore3"
        Me.labScore3.Size = New System.Drawing.Size(175, 35)
        Me.labScore3.TabIndex = 714
        Me.labScore3.Text = "1000"
        Me.labScore3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labScore4
        '
        Me.labScore4.BackColor = System.Drawing.Color.Transparent
        Me.labScore4.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labScore4.Location = New System.Drawing.Point(650, 335)
        Me.labScore4.Name = "labScore4"
        Me.labScore4.Size = New System.Drawing.Size(175, 35)
        Me.labScore4.TabIndex = 715
        Me.labScore4.Text = "1000"
        Me.labScore4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labScore5
        '
        Me.labScore5.BackColor = System.Drawing.Color.Transparent
        Me.labScore5.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labScore5.Location = New System.Drawing.Point(825, 335)
        Me.labScore5.Name = "labScore5"
        Me.labScore5.Size = New System.Drawing.Size(175, 35)
        Me.labScore5.TabIndex = 716
        Me.labScore5.Text = "1000"
        Me.labScore5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints5
        '
        Me.labPoints5.BackColor = System.Drawing.Color.Transparent
        Me.labPoints5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints5.ForeColor = System.Drawing.Color.White
        Me.labPoints5.Location = New System.Drawing.Point(825, 404)
        Me.labPoints5.Name = "labPoints5"
        Me.labPoints5.Size = New System.Drawing.Size(175, 25)
        Me.labPoints5.TabIndex = 721
        Me.labPoints5.Text = "1000"
        Me.labPoints5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints4
        '
        Me.labPoints4.BackColor = System.Drawing.Color.Transparent
        Me.labPoints4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints4.ForeColor = System.Drawing.Color.White
        Me.labPoints4.Location = New System.Drawing.Point(650, 404)
        Me.labPoints4.Name = "labPoints4"
        Me.labPoints4.Size = New System.Drawing.Size(175, 25)
        Me.labPoints4.TabIndex = 720
        Me.labPoints4.Text = "1000"
        Me.labPoints4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints3
        '
        Me.labPoints3.BackColor = System.Drawing.Color.Transparent
        Me.labPoints3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints3.ForeColor = System.Drawing.Color.White
        Me.labPoints3.Location = New System.Drawing.Point(475, 404)
        Me.labPoints3.Name = "labPoints3"
        Me.labPoints3.Size = New System.Drawing.Size(175, 25)
        Me.labPoints3.TabIndex = 719
        Me.labPoints3.Text = "1000"
        Me.labPoints3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints2
        '
        Me.labPoints2.BackColor = System.Drawing.Color.Transparent
        Me.labPoints2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints2.ForeColor = System.Drawing.Color.White
        Me.labPoints2.Location = New System.Drawing.Point(300, 404)
        Me.labPoints2.Name = "labPoints2"
        Me.labPoints2.Size = New System.Drawing.Size(175, 25)
        Me.labPoints2.TabIndex = 718
        Me.labPoints2.Text = "1000"
        Me.labPoints2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints1
        '
        Me.labPoints1.BackColor = System.Drawing.Color.Transparent
        Me.labPoints1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints1.ForeColor = System.Drawing.Color.White
        Me.labPoints1.Location = New System.Drawing.Point(125, 404)
        Me.labPoints1.Name = "labPoints1"
        Me.labPoints1.Size = New System.Drawing.Size(175, 25)
        Me.labPoints1.TabIndex = 717
        Me.labPoints1.Text = "1000"
        Me.labPoints1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints10
        '
        Me.labPoints10.BackColor = System.Drawing.Color.Transparent
        Me.labPoints10.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints10.ForeColor = System.Drawing.Color.White
        Me.labPoints10.Location = New System.Drawing.Point(825, 429)
        Me.labPoints10.Name = "labPoints10"
        Me.labPoints10.Size = New System.Drawing.Size(175, 25)
        Me.labPoints10.TabIndex = 726
        Me.labPoints10.Text = "1000"
        Me.labPoints10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints9
        '
        Me.labPoints9.BackColor = System.Drawing.Color.Transparent
        Me.labPoints9.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints9.ForeColor = System.Drawing.Color.White
        Me.labPoints9.Location = New System.Drawing.Point(650, 429)
        Me.labPoints9.Name = "labPoints9"
        Me.labPoints9.Size = New System.Drawing.Size(175, 25)
        Me.labPoints9.TabIndex = 725
        Me.labPoints9.Text = "1000"
        Me.labPoints9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints8
        '
        Me.labPoints8.BackColor = System.Drawing.Color.Transparent
        Me.labPoints8.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints8.ForeColor = System.Drawing.Color.White
        Me.labPoints8.Location = New System.Drawing.Point(475, 429)
        Me.labPoints8.Name = "labPoints8"
        Me.labPoints8.Size = New System.Drawing.Size(175, 25)
        Me.labPoints8.TabIndex = 724
        Me.labPoints8.Text = "1000"
        Me.labPoints8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints7
        '
        Me.labPoints7.BackColor = System.Drawing.Color.Transparent
        Me.labPoints7.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints7.ForeColor = System.Drawing.Color.White
        Me.labPoints7.Location = New System.Drawing.Point(300, 429)
        Me.labPoints7.Name = "labPoints7"
        Me.labPoints7.Size = New System.Drawing.Size(175, 25)
        Me.labPoints7.TabIndex = 723
        Me.labPoints7.Text = "1000"
        Me.labPoints7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints6
        '
        Me.labPoints6.BackColor = System.Drawing.Color.Transparent
        Me.labPoints6.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints6.ForeColor = System.Drawing.Color.White
        Me.labPoints6.Location = New System.Drawing.Point(125, 429)
        Me.labPoints6.Name = "labPoints6"
        Me.labPoints6.Size = New System.Drawing.Size(175, 25)
        Me.labPoints6.TabIndex = 722
        Me.labPoints6.Text = "1000"
        Me.labPoints6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints15
        '
        Me.labPoints15.BackColor = System.Drawing.Color.Transparent
        Me.labPoints15.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints15.ForeColor = System.Drawing.Color.White
        Me.labPoints15.Location = New System.Drawing.Point(825, 454)
        Me.labPoints15.Name = "labPoints15"
        Me.labPoints15.Size = New System.Drawing.Size(175, 25)
        Me.labPoints15.TabIndex = 731
        Me.labPoints15.Text = "1000"
        Me.labPoints15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints14
        '
        Me.labPoints14.BackColor = System.Drawing.Color.Transparent
        Me.labPoints14.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints14.ForeColor = System.Drawing.Color.White
        Me.labPoints14.Location = New System.Drawing.Point(650, 454)
        Me.labPoints14.Name = "labPoints14"
        Me.labPoints14.Size = New System.Drawing.Size(175, 25)
        Me.labPoints14.TabIndex = 730
        Me.labPoints14.Text = "1000"
        Me.labPoints14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints13
        '
        Me.labPoints13.BackColor = System.Drawing.Color.Transparent
        Me.labPoints13.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints13.ForeColor = System.Drawing.Color.White
        Me.labPoints13.Location = New System.Drawing.Point(475, 454)
        Me.labPoints13.Name = "labPoints13"
        Me.labPoints13.Size = New System.Drawing.Size(175, 25)
        Me.labPoints13.TabIndex = 729
        Me.labPoints13.Text = "1000"
        Me.labPoints13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints12
        '
        Me.labPoints12.BackColor = System.Drawing.Color.Transparent
        Me.labPoints12.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints12.ForeColor = System.Drawing.Color.White
        Me.labPoints12.Location = New System.Drawing.Point(300, 454)
        Me.labPoints12.Name = "labPoints12"
        Me.labPoints12.Size = New System.Drawing.Size(175, 25)
        Me.labPoints12.TabIndex = 728
        Me.labPoints12.Text = "1000"
        Me.labPoints12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints11
        '
        Me.labPoints11.BackColor = System.Drawing.Color.Transparent
        Me.labPoints11.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints11.ForeColor = System.Drawing.Color.White
        Me.labPoints11.Location = New System.Drawing.Point(125, 454)
        Me.labPoints11.Name = "labPoints11"
        Me.labPoints11.Size = New System.Drawing.Size(175, 25)
        Me.labPoints11.TabIndex = 727
        Me.labPoints11.Text = "1000"
        Me.labPoints11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints20
        '
        Me.labPoints20.BackColor = System.Drawing.Color.Transparent
        Me.labPoints20.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints20.ForeColor = System.Drawing.Color.White
        Me.labPoints20.Location = New System.Drawing.Point(825, 479)
        Me.labPoints20.Name = "labPoints20"
        Me.labPoints20.Size = New System.Drawing.Size(175, 25)
        Me.labPoints20.TabIndex = 736
        Me.labPoints20.Text = "1000"
        Me.labPoints20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints19
        '
        Me.labPoints19.BackColor = System.Drawing.Color.Transparent
        Me.labPoints19.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints19.ForeColor = System.Drawing.Color.White
        Me.labPoints19.Location = New System.Drawing.Point(650, 479)
        Me.labPoints19.Name = "labPoints19"
        Me.labPoints19.Size = New System.Drawing.Size(175, 25)
        Me.labPoints19.TabIndex = 735
        Me.labPoints19.Text = "1000"
        Me.labPoints19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints18
        '
        Me.labPoints18.BackColor = System.Drawing.Color.Transparent
        Me.labPoints18.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints18.ForeColor = System.Drawing.Color.White
        Me.labPoints18.Location = New System.Drawing.Point(475, 479)
        Me.labPoints18.Name = "labPoints18"
        Me.labPoints18.Size = New System.Drawing.Size(175, 25)
        Me.labPoints18.TabIndex = 734
        Me.labPoints18.Text = "1000"
        Me.labPoints18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints17
        '
        Me.labPoints17.BackColor = System.Drawing.Color.Transparent
        Me.labPoints17.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints17.ForeColor = System.Drawing.Color.White
        Me.labPoints17.Location = New System.Drawing.Point(300, 479)
        Me.labPoints17.Name = "labPoints17"
        Me.labPoints17.Size = New System.Drawing.Size(175, 25)
        Me.labPoints17.TabIndex = 733
        Me.labPoints17.Text = "1000"
        Me.labPoints17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints16
        '
        Me.labPoints16.BackColor = System.Drawing.Color.Transparent
        Me.labPoints16.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints16.ForeColor = System.Drawing.Color.White
        Me.labPoints16.Location = New System.Drawing.Point(125, 479)
        Me.labPoints16.Name = "labPoints16"
        Me.labPoints16.Size = New System.Drawing.Size(175, 25)
        Me.labPoints16.TabIndex = 732
        Me.labPoints16.Text = "1000"
        Me.labPoints16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints25
        '
        Me.labPoints25.BackColor = System.Drawing.Color.Transparent
        Me.labPoints25.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints25.ForeColor = System.Drawing.Color.White
        Me.labPoints25.Location = New System.Drawing.Point(825, 504)
        Me.labPoints25.Name = "labPoints25"
        Me.labPoints25.Size = New System.Drawing.Size(175, 25)
        Me.labPoints25.TabIndex = 741
        Me.labPoints25.Text = "1000"
        Me.labPoints25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints24
        '
        Me.labPoints24.BackColor = System.Drawing.Color.Transparent
        Me.labPoints24.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints24.ForeColor = System.Drawing.Color.White
        Me.labPoints24.Location = New System.Drawing.Point(650, 504)
        Me.labPoints24.Name = "labPoints24"
        Me.labPoints24.Size = New System.Drawing.Size(175, 25)
        Me.labPoints24.TabIndex = 740
        Me.labPoints24.Text = "1000"
        Me.labPoints24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints23
        '
        Me.labPoints23.BackColor = System.Drawing.Color.Transparent
        Me.labPoints23.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints23.ForeColor = System.Drawing.Color.White
        Me.labPoints23.Location = New System.Drawing.Point(475, 504)
        Me.labPoints23.Name = "labPoints23"
        Me.labPoints23.Size = New System.Drawing.Size(175, 25)
        Me.labPoints23.TabIndex = 739
        Me.labPoints23.Text = "1000"
        Me.labPoints23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints22
        '
        Me.labPoints22.BackColor = System.Drawing.Color.Transparent
        Me.labPoints22.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints22.ForeColor = System.Drawing.Color.White
        Me.labPoints22.Location = New System.Drawing.Point(300, 504)
        Me.labPoints22.Name = "labPoints22"
        Me.labPoints22.Size = New System.Drawing.Size(175, 25)
        Me.labPoints22.TabIndex = 738
        Me.labPoints22.Text = "1000"
        Me.labPoints22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPoints21
        '
        Me.labPoints21.BackColor = System.Drawing.Color.Transparent
        Me.labPoints21.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints21.ForeColor = System.Drawing.Color.White
        Me.labPoints21.Location = New System.Drawing.Point(125, 504)
        Me.labPoints21.Name = "labPoints21"
        Me.labPoints21.Size = New System.Drawing.Size(175, 25)
        Me.labPoints21.TabIndex = 737
        Me.labPoints21.Text = "1000"
        Me.labPoints21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgLogo5
        '
        Me.imgLogo5.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo5.Location = New System.Drawing.Point(865, 224)
        Me.imgLogo5.Name = "imgLogo5"
        Me.imgLogo5.Size = New System.Drawing.Size(90, 90)
        Me.imgLogo5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo5.TabIndex = 746
        Me.imgLogo5.TabStop = False
        '
        'imgLogo4
        '
        Me.imgLogo4.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo4.Location = New System.Drawing.Point(690, 224)
        Me.imgLogo4.Name = "imgLogo4"
        Me.imgLogo4.Size = New System.Drawing.Size(90, 90)
        Me.imgLogo4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo4.TabIndex = 745
        Me.imgLogo4.TabStop = False
        '
        'imgLogo3
        '
        Me.imgLogo3.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo3.Location = New System.Drawing.Point(515, 224)
        Me.imgLogo3.Name = "imgLogo3"
        Me.imgLogo3.Size = New System.Drawing.Size(90, 90)
        Me.imgLogo3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo3.TabIndex = 744
        Me.imgLogo3.TabStop = False
        '
        'imgLogo2
        '
        Me.imgLogo2.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo2.Location = New System.Drawing.Point(340, 224)
        Me.imgLogo2.Name = "imgLogo2"
        Me.imgLogo2.Size = New System.Drawing.Size(90, 90)
        Me.imgLogo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo2.TabIndex = 743
        Me.imgLogo2.TabStop = False
        '
        'imgLogo1
        '
        Me.imgLogo1.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo1.Location = New System.Drawing.Point(165, 224)
        Me.imgLogo1.Name = "imgLogo1"
        Me.imgLogo1.Size = New System.Drawing.Size(90, 90)
        Me.imgLogo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo1.TabIndex = 742
        Me.imgLogo1.TabStop = False
        '
        'imgSide
        '
        Me.imgSide.Image = CType(resources.GetObject("imgSide.Image"), System.Drawing.Image)
        Me.imgSide.Location = New System.Drawing.Point(1042, 187)
        Me.imgSide.Name = "imgSide"
        Me.imgSide.Size = New System.Drawing.Size(250, 358)
        Me.imgSide.TabIndex = 801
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
        Me.fraNewsGrid.Location = New System.Drawing.Point(842, 551)
        Me.fraNewsGrid.Name = "fraNewsGrid"
        Me.fraNewsGrid.Size = New System.Drawing.Size(600, 365)
        Me.fraNewsGrid.TabIndex = 802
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
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.NewsGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.NewsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.NewsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.NewsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.NewsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.NewsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.NewsGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.DefaultCellStyle = DataGridViewCellStyle15
        Me.NewsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.NewsGrid.EnableHeadersVisualStyles = False
        Me.NewsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.NewsGrid.Location = New System.Drawing.Point(12, 46)
        Me.NewsGrid.MultiSelect = False
        Me.NewsGrid.Name = "NewsGrid"
        Me.NewsGrid.ReadOnly = True
        Me.NewsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.NewsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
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
        'frmScore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraNewsGrid)
        Me.Controls.Add(Me.imgSide)
        Me.Controls.Add(Me.imgLogo5)
        Me.Controls.Add(Me.imgLogo4)
        Me.Controls.Add(Me.imgLogo3)
        Me.Controls.Add(Me.imgLogo2)
        Me.Controls.Add(Me.imgLogo1)
        Me.Controls.Add(Me.labPoints25)
        Me.Controls.Add(Me.labPoints24)
        Me.Controls.Add(Me.labPoints23)
        Me.Controls.Add(Me.labPoints22)
        Me.Controls.Add(Me.labPoints21)
        Me.Controls.Add(Me.labPoints20)
        Me.Controls.Add(Me.labPoints19)
        Me.Controls.Add(Me.labPoints18)
        Me.Controls.Add(Me.labPoints17)
        Me.Controls.Add(Me.labPoints16)
        Me.Controls.Add(Me.labPoints15)
        Me.Controls.Add(Me.labPoints14)
        Me.Controls.Add(Me.labPoints13)
        Me.Controls.Add(Me.labPoints12)
        Me.Controls.Add(Me.labPoints11)
        Me.Controls.Add(Me.labPoints10)
        Me.Controls.Add(Me.labPoints9)
        Me.Controls.Add(Me.labPoints8)
        Me.Controls.Add(Me.labPoints7)
        Me.Controls.Add(Me.labPoints6)
        Me.Controls.Add(Me.labPoints5)
        Me.Controls.Add(Me.labPoints4)
        Me.Controls.Add(Me.labPoints3)
        Me.Controls.Add(Me.labPoints2)
        Me.Controls.Add(Me.labPoints1)
        Me.Controls.Add(Me.labScore5)
        Me.Controls.Add(Me.labScore4)
        Me.Controls.Add(Me.labScore3)
        Me.Controls.Add(Me.labScore2)
        Me.Controls.Add(Me.labScore1)
        Me.Controls.Add(Me.labEndGame)
        Me.Controls.Add(Me.imgBody)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmScore"
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraNewsGrid.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgBody As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents labEndGame As System.Windows.Forms.Label
    Friend WithEvents labScore1 As System.Windows.Forms.Label
    Friend WithEvents labScore2 As System.Windows.Forms.Label
    Friend WithEvents labScore3 As System.Windows.Forms.Label
    Friend WithEvents labScore4 As System.Windows.Forms.Label
    Friend WithEvents labScore5 As System.Windows.Forms.Label
    Friend WithEvents labPoints5 As System.Windows.Forms.Label
    Friend WithEvents labPoints4 As System.Windows.Forms.Label
    Friend WithEvents labPoints3 As System.Windows.Forms.Label
    Friend WithEvents labPoints2 As System.Windows.Forms.Label
    Friend WithEvents labPoints1 As System.Windows.Forms.Label
    Friend WithEvents labPoints10 As System.Windows.Forms.Label
    Friend WithEvents labPoints9 As System.Windows.Forms.Label
    Friend WithEvents labPoints8 As System.Windows.Forms.Label
    Friend WithEvents labPoints7 As System.Windows.Forms.Label
    Friend WithEvents labPoints6 As System.Windows.Forms.Label
    Friend WithEvents labPoints15 As System.Windows.Forms.Label
    Friend WithEvents labPoints14 As System.Windows.Forms.Label
    Friend WithEvents labPoints13 As System.Windows.Forms.Label
    Friend WithEvents labPoints12 As System.Windows.Forms.Label
    Friend WithEvents labPoints11 As System.Windows.Forms.Label
    Friend WithEvents labPoints20 As System.Windows.Forms.Label
    Friend WithEvents labPoints19 As System.Windows.Forms.Label
    Friend WithEvents labPoints18 As System.Windows.Forms.Label
    Friend WithEvents labPoints17 As System.Windows.Forms.Label
    Friend WithEvents labPoints16 As System.Windows.Forms.Label
    Friend WithEvents labPoints25 As System.Windows.Forms.Label
    Friend WithEvents labPoints24 As System.Windows.Forms.Label
    Friend WithEvents labPoints23 As System.Windows.Forms.Label
    Friend WithEvents labPoints22 As System.Windows.Forms.Label
    Friend WithEvents labPoints21 As System.Windows.Forms.Label
    Friend WithEvents imgLogo5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgSide As System.Windows.Forms.PictureBox
    Friend WithEvents NewsGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents fraNewsGrid As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NewsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
