<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWidgetGameLeaders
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWidgetGameLeaders))
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.imgLogo1 = New System.Windows.Forms.PictureBox()
        Me.imgLogo2 = New System.Windows.Forms.PictureBox()
        Me.imgLogo3 = New System.Windows.Forms.PictureBox()
        Me.imgLogo4 = New System.Windows.Forms.PictureBox()
        Me.imgLogo5 = New System.Windows.Forms.PictureBox()
        Me.labScore5 = New System.Windows.Forms.Label()
        Me.labScore4 = New System.Windows.Forms.Label()
        Me.labScore3 = New System.Windows.Forms.Label()
        Me.labScore2 = New System.Windows.Forms.Label()
        Me.labScore1 = New System.Windows.Forms.Label()
        Me.labCash5 = New System.Windows.Forms.Label()
        Me.labCash4 = New System.Windows.Forms.Label()
        Me.labCash3 = New System.Windows.Forms.Label()
        Me.labCash2 = New System.Windows.Forms.Label()
        Me.labCash1 = New System.Windows.Forms.Label()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgHeader
        '
        Me.imgHeader.BackColor = System.Drawing.Color.Transparent
        Me.imgHeader.BackgroundImage = CType(resources.GetObject("imgHeader.BackgroundImage"), System.Drawing.Image)
        Me.imgHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeader.Image = CType(resources.GetObject("imgHeader.Image"), System.Drawing.Image)
        Me.imgHeader.Location = New System.Drawing.Point(0, 0)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(1014, 130)
        Me.imgHeader.TabIndex = 708
        Me.imgHeader.TabStop = False
        '
        'imgLogo1
        '
        Me.imgLogo1.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo1.Location = New System.Drawing.Point(17, 31)
        Me.imgLogo1.Name = "imgLogo1"
        Me.imgLogo1.Size = New System.Drawing.Size(67, 67)
        Me.imgLogo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo1.TabIndex = 743
        Me.imgLogo1.TabStop = False
        '
        'imgLogo2
        '
        Me.imgLogo2.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo2.Location = New System.Drawing.Point(217, 31)
        Me.imgLogo2.Name = "imgLogo2"
        Me.imgLogo2.Size = New System.Drawing.Size(67, 67)
        Me.imgLogo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo2.TabIndex = 744
        Me.imgLogo2.TabStop = False
        '
        'imgLogo3
        '
        Me.imgLogo3.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo3.Location = New System.Drawing.Point(417, 31)
        Me.imgLogo3.Name = "imgLogo3"
        Me.imgLogo3.Size = New System.Drawing.Size(67, 67)
        Me.imgLogo3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo3.TabIndex = 745
        Me.imgLogo3.TabStop = False
        '
        'imgLogo4
        '
        Me.imgLogo4.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo4.Location = New System.Drawing.Point(617, 31)
        Me.imgLogo4.Name = "imgLogo4"
        Me.imgLogo4.Size = New System.Drawing.Size(67, 67)
        Me.imgLogo4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo4.TabIndex = 746
        Me.imgLogo4.TabStop = False
        '
        'imgLogo5
        '
        Me.imgLogo5.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo5.Location = New System.Drawing.Point(817, 31)
        Me.imgLogo5.Name = "imgLogo5"
        Me.imgLogo5.Size = New System.Drawing.Size(67, 67)
        Me.imgLogo5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo5.TabIndex = 747
        Me.imgLogo5.TabStop = False
        '
        'labScore5
        '
        Me.labScore5.AutoSize = True
        Me.labScore5.BackColor = System.Drawing.Color.Transparent
        Me.labScore5.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labScore5.Location = New System.Drawing.Point(949, 34)
        Me.labScore5.Name = "labScore5"
        Me.labScore5.Size = New System.Drawing.Size(58, 24)
        Me.labScore5.TabIndex = 752
        Me.labScore5.Text = "1000"
        '
        'labScore4
        '
        Me.labScore4.AutoSize = True
        Me.labScore4.BackColor = System.Drawing.Color.Transparent
        Me.labScore4.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labScore4.Location = New System.Drawing.Point(748, 34)
        Me.labScore4.Name = "labScore4"
        Me.labScore4.Size = New System.Drawing.Size(58, 24)
        Me.labScore4.TabIndex = 751
        Me.labScore4.Text = "1000"
        '
        'labScore3
        '
        Me.labScore3.AutoSize = True
        Me.labScore3.BackColor = System.Drawing.Color.Transparent
        Me.labScore3.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labScore3.Location = New System.Drawing.Point(549, 34)
        Me.labScore3.Name = "labScore3"
        Me.labScore3.Size = New System.Drawing.Size(58, 24)
        Me.labScore3.TabIndex = 750
        Me.labScore3.Text = "1000"
        '
        'labScore2
        '
        Me.labScore2.AutoSize = True
        Me.labScore2.BackColor = System.Drawing.Color.Transparent
        Me.labScore2.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labScore2.Location = New System.Drawing.Point(348, 34)
        Me.labScore2.Name = "labScore2"
        Me.labScore2.Size = New System.Drawing.Size(58, 24)
        Me.labScore2.TabIndex = 749
        Me.labScore2.Text = "1000"
        '
        'labScore1
        '
        Me.labScore1.AutoSize = True
        Me.labScore1.BackColor = System.Drawing.Color.Transparent
        Me.labScore1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labScore1.Location = New System.Drawing.Point(148, 34)
        Me.labScore1.Name = "labScore1"
        Me.labScore1.Size = New System.Drawing.Size(58, 24)
        Me.labScore1.TabIndex = 748
        Me.labScore1.Text = "1000"
        '
        'labCash5
        '
        Me.labCash5.AutoSize = True
        Me.labCash5.BackColor = System.Drawing.Color.Transparent
        Me.labCash5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCash5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labCash5.Location = New System.Drawing.Point(897, 86)
        Me.labCash5.Name = "labCash5"
        Me.labCash5.Size = New System.Drawing.Size(86, 16)
        Me.labCash5.TabIndex = 757
        Me.labCash5.Text = "$100,000,000"
        '
        'labCash4
        '
        Me.labCash4.AutoSize = True
        Me.labCash4.BackColor = System.Drawing.Color.Transparent
        Me.labCash4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCash4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labCash4.Location = New System.Drawing.Point(697, 86)
        Me.labCash4.Name = "labCash4"
        Me.labCash4.Size = New System.Drawing.Size(86, 16)
        Me.labCash4.TabIndex = 756
        Me.labCash4.Text = "$100,000,000"
        '
        'labCash3
        '
        Me.labCash3.AutoSize = True
        Me.labCash3.BackColor = System.Drawing.Color.Transparent
        Me.labCash3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCash3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labCash3.Location = New System.Drawing.Point(498, 86)
        Me.labCash3.Name = "labCash3"
        Me.labCash3.Size = New System.Drawing.Size(86, 16)
        Me.labCash3.TabIndex = 755
        Me.labCash3.Text = "$100,000,000"
        '
        'labCash2
        '
        Me.labCash2.AutoSize = True
        Me.labCash2.BackColor = System.Drawing.Color.Transparent
        Me.labCash2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCash2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labCash2.Location = New System.Drawing.Point(298, 86)
        Me.labCash2.Name = "labCash2"
        Me.labCash2.Size = New System.Drawing.Size(86, 16)
        Me.labCash2.TabIndex = 754
        Me.labCash2.Text = "$100,000,000"
        '
        'labCash1
        '
        Me.labCash1.AutoSize = True
        Me.labCash1.BackColor = System.Drawing.Color.Transparent
        Me.labCash1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCash1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labCash1.Location = New System.Drawing.Point(98, 86)
        Me.labCash1.Name = "labCash1"
        Me.labCash1.Size = New System.Drawing.Size(86, 16)
        Me.labCash1.TabIndex = 753
        Me.labCash1.Text = "$100,000,000"
        '
        'frmWidgetGameLeaders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 130)
        Me.Controls.Add(Me.labCash5)
        Me.Controls.Add(Me.labCash4)
        Me.Controls.Add(Me.labCash3)
        Me.Controls.Add(Me.labCash2)
        Me.Controls.Add(Me.labCash1)
        Me.Controls.Add(Me.labScore5)
        Me.Controls.Add(Me.labScore4)
        Me.Controls.Add(Me.labScore3)
        Me.Controls.Add(Me.labScore2)
        Me.Controls.Add(Me.labScore1)
        Me.Controls.Add(Me.imgLogo5)
        Me.Controls.Add(Me.imgLogo4)
        Me.Controls.Add(Me.imgLogo3)
        Me.Controls.Add(Me.imgLogo2)
        Me.Controls.Add(Me.imgLogo1)
        Me.Controls.Add(Me.imgHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmWidgetGameLeaders"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo5 As System.Windows.Forms.PictureBox
    Friend WithEvents labScore5 As System.Windows.Forms.Label
    Friend WithEvents labScore4 As System.Windows.Forms.Label
    Friend WithEvents labScore3 As System.Windows.Forms.Label
    Friend WithEvents labScore2 As System.Windows.Forms.Label
    Friend WithEvents labScore1 As System.Windows.Forms.Label
    Friend WithEvents labCash5 As System.Windows.Forms.Label
    Friend WithEvents labCash4 As System.Windows.Forms.Label
    Friend WithEvents labCash3 As System.Windows.Forms.Label
    Friend WithEvents labCash2 As System.Windows.Forms.Label
    Friend WithEvents labCash1 As System.Windows.Forms.Label
End Class
