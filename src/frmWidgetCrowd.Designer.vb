<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWidgetCrowd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWidgetCrowd))
        Me.labGame4 = New System.Windows.Forms.Label()
        Me.labDay4 = New System.Windows.Forms.Label()
        Me.labGame3 = New System.Windows.Forms.Label()
        Me.labDay3 = New System.Windows.Forms.Label()
        Me.labGame2 = New System.Windows.Forms.Label()
        Me.labDay2 = New System.Windows.Forms.Label()
        Me.fraHeader = New System.Windows.Forms.Panel()
        Me.labDay7 = New System.Windows.Forms.Label()
        Me.labGame7 = New System.Windows.Forms.Label()
        Me.labGame6 = New System.Windows.Forms.Label()
        Me.labDay6 = New System.Windows.Forms.Label()
        Me.labGame5 = New System.Windows.Forms.Label()
        Me.labDay5 = New System.Windows.Forms.Label()
        Me.labGame1 = New System.Windows.Forms.Label()
        Me.labDay1 = New System.Windows.Forms.Label()
        Me.fraHeader.SuspendLayout()
        Me.SuspendLayout()
        '
        'labGame4
        '
        Me.labGame4.AutoSize = True
        Me.labGame4.BackColor = System.Drawing.Color.Transparent
        Me.labGame4.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGame4.Location = New System.Drawing.Point(1126, 7)
        Me.labGame4.Name = "labGame4"
        Me.labGame4.Size = New System.Drawing.Size(53, 37)
        Me.labGame4.TabIndex = 121
        Me.labGame4.Text = "10"
        '
        'labDay4
        '
        Me.labDay4.AutoSize = True
        Me.labDay4.BackColor = System.Drawing.Color.Transparent
        Me.labDay4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDay4.ForeColor = System.Drawing.Color.White
        Me.labDay4.Location = New System.Drawing.Point(958, 13)
        Me.labDay4.Name = "labDay4"
        Me.labDay4.Size = New System.Drawing.Size(40, 16)
        Me.labDay4.TabIndex = 120
        Me.labDay4.Text = "12/25"
        '
        'labGame3
        '
        Me.labGame3.AutoSize = True
        Me.labGame3.BackColor = System.Drawing.Color.Transparent
        Me.labGame3.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGame3.Location = New System.Drawing.Point(889, 7)
        Me.labGame3.Name = "labGame3"
        Me.labGame3.Size = New System.Drawing.Size(53, 37)
        Me.labGame3.TabIndex = 118
        Me.labGame3.Text = "10"
        '
        'labDay3
        '
        Me.labDay3.AutoSize = True
        Me.labDay3.BackColor = System.Drawing.Color.Transparent
        Me.labDay3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDay3.ForeColor = System.Drawing.Color.White
        Me.labDay3.Location = New System.Drawing.Point(721, 13)
        Me.labDay3.Name = "labDay3"
        Me.labDay3.Size = New System.Drawing.Size(40, 16)
        Me.labDay3.TabIndex = 117
        Me.labDay3.Text = "12/25"
        '
        'labGame2
        '
        Me.labGame2.AutoSize = True
        Me.labGame2.BackColor = System.Drawing.Color.Transparent
        Me.labGame2.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGame2.Location = New System.Drawing.Point(652, 7)
        Me.labGame2.Name = "labGame2"
        Me.labGame2.Size = New System.Drawing.Size(53, 37)
        Me.labGame2.TabIndex = 115
        Me.labGame2.Text = "10"
        '
        'labDay2
        '
        Me.labDay2.AutoSize = True
        Me.labDay2.BackColor = System.Drawing.Color.Transparent
        Me.labDay2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDay2.ForeColor = System.Drawing.Color.White
        Me.labDay2.Location = New System.Drawing.Point(484, 13)
        Me.labDay2.Name = "labDay2"
        Me.labDay2.Size = New System.Drawing.Size(40, 16)
        Me.labDay2.TabIndex = 114
        Me.labDay2.Text = "12/25"
        '
        'fraHeader
        '
        Me.fraHeader.BackgroundImage = CType(resources.GetObject("fraHeader.BackgroundImage"), System.Drawing.Image)
        Me.fraHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraHeader.Controls.Add(Me.labDay7)
        Me.fraHeader.Controls.Add(Me.labGame7)
        Me.fraHeader.Controls.Add(Me.labGame6)
        Me.fraHeader.Controls.Add(Me.labDay6)
        Me.fraHeader.Controls.Add(Me.labGame5)
        Me.fraHeader.Controls.Add(Me.labDay5)
        Me.fraHeader.Controls.Add(Me.labGame4)
        Me.fraHeader.Controls.Add(Me.labDay4)
        Me.fraHeader.Controls.Add(Me.labGame3)
        Me.fraHeader.Controls.Add(Me.labDay3)
        Me.fraHeader.Controls.Add(Me.labGame2)
        Me.fraHeader.Controls.Add(Me.labDay2)
        Me.fraHeader.Controls.Add(Me.labGame1)
        Me.fraHeader.Controls.Add(Me.labDay1)
        Me.fraHeader.Location = New System.Drawing.Point(0, 1)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.Size = New System.Drawing.Size(1909, 48)
        Me.fraHeader.TabIndex = 251
        '
        'labDay7
        '
        Me.labDay7.AutoSize = True
        Me.labDay7.BackColor = System.Drawing.Color.Transparent
        Me.labDay7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDay7.ForeColor = System.Drawing.Color.White
        Me.labDay7.Location = New System.Drawing.Point(1671, 13)
        Me.labDay7.Name = "labDay7"
        Me.labDay7.Size = New System.Drawing.Size(40, 16)
        Me.labDay7.TabIndex = 129
        Me.labDay7.Text = "12/25"
        '
        'labGame7
        '
        Me.labGame7.AutoSize = True
        Me.labGame7.BackColor = System.Drawing.Color.Transparent
        Me.labGame7.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGame7.Location = New System.Drawing.Point(1838, 7)
        Me.labGame7.Name = "labGame7"
        Me.labGame7.Size = New System.Drawing.Size(53, 37)
        Me.labGame7.TabIndex = 130
        Me.labGame7.Text = "10"
        '
        'labGame6
        '
        Me.labGame6.AutoSize = True
        Me.labGame6.BackColor = System.Drawing.Color.Transparent
        Me.labGame6.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGame6.Location = New System.Drawing.Point(1601, 7)
        Me.labGame6.Name = "labGame6"
        Me.labGame6.Size = New System.Drawing.Size(53, 37)
        Me.labGame6.TabIndex = 127
        Me.labGame6.Text = "10"
        '
        'labDay6
        '
        Me.labDay6.AutoSize = True
        Me.labDay6.BackColor = System.Drawing.Color.Transparent
        Me.labDay6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDay6.ForeColor = System.Drawing.Color.White
        Me.labDay6.Location = New System.Drawing.Point(1433, 13)
        Me.labDay6.Name = "labDay6"
        Me.labDay6.Size = New System.Drawing.Size(40, 16)
        Me.labDay6.TabIndex = 126
        Me.labDay6.Text = "12/25"
        '
        'labGame5
        '
        Me.labGame5.AutoSize = True
        Me.labGame5.BackColor = System.Drawing.Color.Transparent
        Me.labGame5.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGame5.Location = New System.Drawing.Point(1363, 7)
        Me.labGame5.Name = "labGame5"
        Me.labGame5.Size = New System.Drawing.Size(53, 37)
        Me.labGame5.TabIndex = 124
        Me.labGame5.Text = "10"
        '
        'labDay5
        '
        Me.labDay5.AutoSize = True
        Me.labDay5.BackColor = System.Drawing.Color.Transparent
        Me.labDay5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDay5.ForeColor = System.Drawing.Color.White
        Me.labDay5.Location = New System.Drawing.Point(1195, 13)
        Me.labDay5.Name = "labDay5"
        Me.labDay5.Size = New System.Drawing.Size(40, 16)
        Me.labDay5.TabIndex = 123
        Me.labDay5.Text = "12/25"
        '
        'labGame1
        '
        Me.labGame1.AutoSize = True
        Me.labGame1.BackColor = System.Drawing.Color.Transparent
        Me.labGame1.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGame1.Location = New System.Drawing.Point(414, 7)
        Me.labGame1.Name = "labGame1"
        Me.labGame1.Size = New System.Drawing.Size(53, 37)
        Me.labGame1.TabIndex = 112
        Me.labGame1.Text = "10"
        '
        'labDay1
        '
        Me.labDay1.AutoSize = True
        Me.labDay1.BackColor = System.Drawing.Color.Transparent
        Me.labDay1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDay1.ForeColor = System.Drawing.Color.White
        Me.labDay1.Location = New System.Drawing.Point(245, 13)
        Me.labDay1.Name = "labDay1"
        Me.labDay1.Size = New System.Drawing.Size(40, 16)
        Me.labDay1.TabIndex = 111
        Me.labDay1.Text = "12/25"
        '
        'frmWidgetCrowd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 50)
        Me.Controls.Add(Me.fraHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmWidgetCrowd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraHeader.ResumeLayout(False)
        Me.fraHeader.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labGame4 As System.Windows.Forms.Label
    Friend WithEvents labDay4 As System.Windows.Forms.Label
    Friend WithEvents labGame3 As System.Windows.Forms.Label
    Friend WithEvents labDay3 As System.Windows.Forms.Label
    Friend WithEvents labGame2 As System.Windows.Forms.Label
    Friend WithEvents labDay2 As System.Windows.Forms.Label
    Friend WithEvents fraHeader As System.Windows.Forms.Panel
    Friend WithEvents labDay7 As System.Windows.Forms.Label
    Friend WithEvents labGame7 As System.Windows.Forms.Label
    Friend WithEvents labGame6 As System.Windows.Forms.Label
    Friend WithEvents labDay6 As System.Windows.Forms.Label
    Friend WithEvents labGame5 As System.Windows.Forms.Label
    Friend WithEvents labDay5 As System.Windows.Forms.Label
    Friend WithEvents labGame1 As System.Windows.Forms.Label
    Friend WithEvents labDay1 As System.Windows.Forms.Label
End Class
