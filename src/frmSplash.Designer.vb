<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplash))
        Me.fraLicense = New System.Windows.Forms.Panel()
        Me.butLicense = New System.Windows.Forms.PictureBox()
        Me.butDemo = New System.Windows.Forms.PictureBox()
        Me.butStore = New System.Windows.Forms.PictureBox()
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.fraLicense.SuspendLayout()
        CType(Me.butLicense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butDemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butStore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraLicense
        '
        Me.fraLicense.BackColor = System.Drawing.Color.Silver
        Me.fraLicense.BackgroundImage = CType(resources.GetObject("fraLicense.BackgroundImage"), System.Drawing.Image)
        Me.fraLicense.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.fraLicense.Controls.Add(Me.butLicense)
        Me.fraLicense.Controls.Add(Me.butDemo)
        Me.fraLicense.Controls.Add(Me.butStore)
        Me.fraLicense.Controls.Add(Me.txtSerialNumber)
        Me.fraLicense.Location = New System.Drawing.Point(231, 225)
        Me.fraLicense.Name = "fraLicense"
        Me.fraLicense.Size = New System.Drawing.Size(553, 341)
        Me.fraLicense.TabIndex = 98
        Me.fraLicense.Visible = False
        '
        'butLicense
        '
        Me.butLicense.Image = CType(resources.GetObject("butLicense.Image"), System.Drawing.Image)
        Me.butLicense.Location = New System.Drawing.Point(370, 237)
        Me.butLicense.Name = "butLicense"
        Me.butLicense.Size = New System.Drawing.Size(101, 21)
        Me.butLicense.TabIndex = 114
        Me.butLicense.TabStop = False
        '
        'butDemo
        '
        Me.butDemo.Image = CType(resources.GetObject("butDemo.Image"), System.Drawing.Image)
        Me.butDemo.Location = New System.Drawing.Point(370, 178)
        Me.butDemo.Name = "butDemo"
        Me.butDemo.Size = New System.Drawing.Size(101, 21)
        Me.butDemo.TabIndex = 113
        Me.butDemo.TabStop = False
        '
        'butStore
        '
        Me.butStore.Image = CType(resources.GetObject("butStore.Image"), System.Drawing.Image)
        Me.butStore.Location = New System.Drawing.Point(370, 142)
        Me.butStore.Name = "butStore"
        Me.butStore.Size = New System.Drawing.Size(101, 21)
        Me.butStore.TabIndex = 112
        Me.butStore.TabStop = False
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSerialNumber.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSerialNumber.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerialNumber.Location = New System.Drawing.Point(55, 237)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(214, 20)
        Me.txtSerialNumber.TabIndex = 110
        '
        'Timer1
        '
        Me.Timer1.Interval = 700
        '
        'frmSplash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1014, 780)
        Me.Controls.Add(Me.fraLicense)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmSplash"
        Me.fraLicense.ResumeLayout(False)
        Me.fraLicense.PerformLayout()
        CType(Me.butLicense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butDemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butStore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fraLicense As System.Windows.Forms.Panel
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents butLicense As System.Windows.Forms.PictureBox
    Friend WithEvents butDemo As System.Windows.Forms.PictureBox
    Friend WithEvents butStore As System.Windows.Forms.PictureBox
End Class
