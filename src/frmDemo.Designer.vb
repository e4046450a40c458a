<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDemo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDemo))
        Me.butReturn = New System.Windows.Forms.Button()
        Me.butWebstore = New System.Windows.Forms.PictureBox()
        CType(Me.butWebstore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butReturn
        '
        Me.butReturn.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butReturn.BackgroundImage = CType(resources.GetObject("butReturn.BackgroundImage"), System.Drawing.Image)
        Me.butReturn.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butReturn.FlatAppearance.BorderSize = 0
        Me.butReturn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butReturn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butReturn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butReturn.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butReturn.ForeColor = System.Drawing.Color.Red
        Me.butReturn.Location = New System.Drawing.Point(509, 12)
        Me.butReturn.Name = "butReturn"
        Me.butReturn.Size = New System.Drawing.Size(30, 30)
        Me.butReturn.TabIndex = 58
        Me.butReturn.UseVisualStyleBackColor = False
        '
        'butWebstore
        '
        Me.butWebstore.Image = CType(resources.GetObject("butWebstore.Image"), System.Drawing.Image)
        Me.butWebstore.Location = New System.Drawing.Point(406, 299)
        Me.butWebstore.Name = "butWebstore"
        Me.butWebstore.Size = New System.Drawing.Size(101, 21)
        Me.butWebstore.TabIndex = 113
        Me.butWebstore.TabStop = False
        '
        'frmDemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(553, 341)
        Me.Controls.Add(Me.butWebstore)
        Me.Controls.Add(Me.butReturn)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDemo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.butWebstore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butReturn As System.Windows.Forms.Button
    Friend WithEvents butWebstore As System.Windows.Forms.PictureBox
End Class
