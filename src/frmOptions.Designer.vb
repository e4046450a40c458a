<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.txtLandCost = New System.Windows.Forms.TextBox()
        Me.cmbGameSpeed = New System.Windows.Forms.ComboBox()
        Me.txtMaxVisitors = New System.Windows.Forms.TextBox()
        Me.butCancel = New System.Windows.Forms.PictureBox()
        Me.butContinue = New System.Windows.Forms.PictureBox()
        CType(Me.butCancel,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.butContinue,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'txtLandCost
        '
        Me.txtLandCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.txtLandCost.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLandCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtLandCost.Location = New System.Drawing.Point(164, 151)
        Me.txtLandCost.Name = "txtLandCost"
        Me.txtLandCost.Size = New System.Drawing.Size(141, 20)
        Me.txtLandCost.TabIndex = 326
        Me.txtLandCost.Text = "50000"
        '
        'cmbGameSpeed
        '
        Me.cmbGameSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGameSpeed.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbGameSpeed.FormattingEnabled = true
        Me.cmbGameSpeed.Location = New System.Drawing.Point(167, 100)
        Me.cmbGameSpeed.Name = "cmbGameSpeed"
        Me.cmbGameSpeed.Size = New System.Drawing.Size(157, 22)
        Me.cmbGameSpeed.TabIndex = 325
        '
        'txtMaxVisitors
        '
        Me.txtMaxVisitors.BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.txtMaxVisitors.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMaxVisitors.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtMaxVisitors.Location = New System.Drawing.Point(220, 201)
        Me.txtMaxVisitors.Name = "txtMaxVisitors"
        Me.txtMaxVisitors.Size = New System.Drawing.Size(141, 20)
        Me.txtMaxVisitors.TabIndex = 324
        Me.txtMaxVisitors.Text = "1000000"
        '
        'butCancel
        '
        Me.butCancel.Image = CType(resources.GetObject("butCancel.Image"),System.Drawing.Image)
        Me.butCancel.Location = New System.Drawing.Point(515, 15)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(22, 21)
        Me.butCancel.TabIndex = 489
        Me.butCancel.TabStop = false
        '
        'butContinue
        '
        Me.butContinue.Image = CType(resources.GetObject("butContinue.Image"),System.Drawing.Image)
        Me.butContinue.Location = New System.Drawing.Point(392, 299)
        Me.butContinue.Name = "butContinue"
        Me.butContinue.Size = New System.Drawing.Size(101, 21)
        Me.butContinue.TabIndex = 491
        Me.butContinue.TabStop = false
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"),System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(553, 341)
        Me.Controls.Add(Me.butContinue)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.txtLandCost)
        Me.Controls.Add(Me.cmbGameSpeed)
        Me.Controls.Add(Me.txtMaxVisitors)
        Me.DoubleBuffered = true
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.butCancel,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.butContinue,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents txtLandCost As System.Windows.Forms.TextBox
    Friend WithEvents cmbGameSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents txtMaxVisitors As System.Windows.Forms.TextBox
    Friend WithEvents butCancel As System.Windows.Forms.PictureBox
    Friend WithEvents butContinue As System.Windows.Forms.PictureBox
End Class
