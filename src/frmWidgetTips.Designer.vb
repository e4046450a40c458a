<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWidgetTips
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWidgetTips))
        Me.imgTipBox = New System.Windows.Forms.PictureBox()
        Me.Home = New System.Windows.Forms.PictureBox()
        Me.Build = New System.Windows.Forms.PictureBox()
        Me.Manage = New System.Windows.Forms.PictureBox()
        Me.RnD = New System.Windows.Forms.PictureBox()
        Me.Finance = New System.Windows.Forms.PictureBox()
        Me.Reports = New System.Windows.Forms.PictureBox()
        Me.Awards = New System.Windows.Forms.PictureBox()
        Me.Score = New System.Windows.Forms.PictureBox()
        CType(Me.imgTipBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Home, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Build, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Manage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RnD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Finance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Reports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Awards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Score, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgTipBox
        '
        Me.imgTipBox.Location = New System.Drawing.Point(0, 0)
        Me.imgTipBox.Name = "imgTipBox"
        Me.imgTipBox.Size = New System.Drawing.Size(1014, 50)
        Me.imgTipBox.TabIndex = 0
        Me.imgTipBox.TabStop = False
        '
        'Home
        '
        Me.Home.BackColor = System.Drawing.Color.Transparent
        Me.Home.Image = CType(resources.GetObject("Home.Image"), System.Drawing.Image)
        Me.Home.Location = New System.Drawing.Point(0, 56)
        Me.Home.Name = "Home"
        Me.Home.Size = New System.Drawing.Size(1014, 50)
        Me.Home.TabIndex = 1
        Me.Home.TabStop = False
        Me.Home.Visible = False
        '
        'Build
        '
        Me.Build.BackColor = System.Drawing.Color.Transparent
        Me.Build.Image = CType(resources.GetObject("Build.Image"), System.Drawing.Image)
        Me.Build.Location = New System.Drawing.Point(24, 84)
        Me.Build.Name = "Build"
        Me.Build.Size = New System.Drawing.Size(1014, 50)
        Me.Build.TabIndex = 2
        Me.Build.TabStop = False
        Me.Build.Visible = False
        '
        'Manage
        '
        Me.Manage.BackColor = System.Drawing.Color.Transparent
        Me.Manage.Image = CType(resources.GetObject("Manage.Image"), System.Drawing.Image)
        Me.Manage.Location = New System.Drawing.Point(41, 112)
        Me.Manage.Name = "Manage"
        Me.Manage.Size = New System.Drawing.Size(1014, 50)
        Me.Manage.TabIndex = 3
        Me.Manage.TabStop = False
        Me.Manage.Visible = False
        '
        'RnD
        '
        Me.RnD.BackColor = System.Drawing.Color.Transparent
        Me.RnD.Image = CType(resources.GetObject("RnD.Image"), System.Drawing.Image)
        Me.RnD.Location = New System.Drawing.Point(67, 140)
        Me.RnD.Name = "RnD"
        Me.RnD.Size = New System.Drawing.Size(1014, 50)
        Me.RnD.TabIndex = 4
        Me.RnD.TabStop = False
        Me.RnD.Visible = False
        '
        'Finance
        '
        Me.Finance.BackColor = System.Drawing.Color.Transparent
        Me.Finance.Image = CType(resources.GetObject("Finance.Image"), System.Drawing.Image)
        Me.Finance.Location = New System.Drawing.Point(97, 168)
        Me.Finance.Name = "Finance"
        Me.Finance.Size = New System.Drawing.Size(1014, 50)
        Me.Finance.TabIndex = 5
        Me.Finance.TabStop = False
        Me.Finance.Visible = False
        '
        'Reports
        '
        Me.Reports.BackColor = System.Drawing.Color.Transparent
        Me.Reports.Image = CType(resources.GetObject("Reports.Image"), System.Drawing.Image)
        Me.Reports.Location = New System.Drawing.Point(122, 196)
        Me.Reports.Name = "Reports"
        Me.Reports.Size = New System.Drawing.Size(1014, 50)
        Me.Reports.TabIndex = 6
        Me.Reports.TabStop = False
        Me.Reports.Visible = False
        '
        'Awards
        '
        Me.Awards.BackColor = System.Drawing.Color.Transparent
        Me.Awards.Image = CType(resources.GetObject("Awards.Image"), System.Drawing.Image)
        Me.Awards.Location = New System.Drawing.Point(141, 224)
        Me.Awards.Name = "Awards"
        Me.Awards.Size = New System.Drawing.Size(1014, 50)
        Me.Awards.TabIndex = 7
        Me.Awards.TabStop = False
        Me.Awards.Visible = False
        '
        'Score
        '
        Me.Score.BackColor = System.Drawing.Color.Transparent
        Me.Score.Image = CType(resources.GetObject("Score.Image"), System.Drawing.Image)
        Me.Score.Location = New System.Drawing.Point(164, 252)
        Me.Score.Name = "Score"
        Me.Score.Size = New System.Drawing.Size(1014, 50)
        Me.Score.TabIndex = 8
        Me.Score.TabStop = False
        Me.Score.Visible = False
        '
        'frmWidgetTips
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 50)
        Me.Controls.Add(Me.Score)
        Me.Controls.Add(Me.Awards)
        Me.Controls.Add(Me.Reports)
        Me.Controls.Add(Me.Finance)
        Me.Controls.Add(Me.RnD)
        Me.Controls.Add(Me.Manage)
        Me.Controls.Add(Me.Build)
        Me.Controls.Add(Me.Home)
        Me.Controls.Add(Me.imgTipBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmWidgetTips"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgTipBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Home, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Build, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Manage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RnD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Finance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Reports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Awards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Score, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgTipBox As System.Windows.Forms.PictureBox
    Friend WithEvents Home As System.Windows.Forms.PictureBox
    Friend WithEvents Build As System.Windows.Forms.PictureBox
    Friend WithEvents Manage As System.Windows.Forms.PictureBox
    Friend WithEvents RnD As System.Windows.Forms.PictureBox
    Friend WithEvents Finance As System.Windows.Forms.PictureBox
    Friend WithEvents Reports As System.Windows.Forms.PictureBox
    Friend WithEvents Awards As System.Windows.Forms.PictureBox
    Friend WithEvents Score As System.Windows.Forms.PictureBox
End Class
