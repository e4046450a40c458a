<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCredits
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCredits))
        Me.labFacebook = New System.Windows.Forms.Label()
        Me.labTwitter = New System.Windows.Forms.Label()
        Me.labWS = New System.Windows.Forms.Label()
        Me.butClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'labFacebook
        '
        Me.labFacebook.BackColor = System.Drawing.Color.Transparent
        Me.labFacebook.Location = New System.Drawing.Point(425, 195)
        Me.labFacebook.Name = "labFacebook"
        Me.labFacebook.Size = New System.Drawing.Size(71, 71)
        Me.labFacebook.TabIndex = 60
        '
        'labTwitter
        '
        Me.labTwitter.BackColor = System.Drawing.Color.Transparent
        Me.labTwitter.Location = New System.Drawing.Point(298, 195)
        Me.labTwitter.Name = "labTwitter"
        Me.labTwitter.Size = New System.Drawing.Size(71, 71)
        Me.labTwitter.TabIndex = 59
        '
        'labWS
        '
        Me.labWS.BackColor = System.Drawing.Color.Transparent
        Me.labWS.Location = New System.Drawing.Point(177, 195)
        Me.labWS.Name = "labWS"
        Me.labWS.Size = New System.Drawing.Size(71, 71)
        Me.labWS.TabIndex = 58
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.Red
        Me.butClose.Location = New System.Drawing.Point(509, 12)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(30, 30)
        Me.butClose.TabIndex = 57
        Me.butClose.UseVisualStyleBackColor = False
        '
        'frmCredits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(553, 341)
        Me.Controls.Add(Me.labFacebook)
        Me.Controls.Add(Me.labTwitter)
        Me.Controls.Add(Me.labWS)
        Me.Controls.Add(Me.butClose)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCredits"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents labFacebook As System.Windows.Forms.Label
    Friend WithEvents labTwitter As System.Windows.Forms.Label
    Friend WithEvents labWS As System.Windows.Forms.Label
    Friend WithEvents butClose As System.Windows.Forms.Button
End Class
