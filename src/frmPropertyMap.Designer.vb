<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPropertyMap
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
        Me.fraPark = New System.Windows.Forms.Panel()
        Me.butClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'fraPark
        '
        Me.fraPark.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.fraPark.Location = New System.Drawing.Point(4, 4)
        Me.fraPark.Name = "fraPark"
        Me.fraPark.Size = New System.Drawing.Size(657, 663)
        '
        'butClose
        '
        Me.butClose.Location = New System.Drawing.Point(560, 672)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(101, 24)
        Me.butClose.TabIndex = 0
        Me.butClose.Text = "Close"
        Me.butClose.BackColor = System.Drawing.SystemColors.Control
        Me.butClose.UseVisualStyleBackColor = True
        '
        'frmPropertyMap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(665, 700)
        Me.Controls.Add(Me.fraPark)
        Me.Controls.Add(Me.butClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPropertyMap"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fraPark As System.Windows.Forms.Panel
    Friend WithEvents butClose As System.Windows.Forms.Button
End Class
