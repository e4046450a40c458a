<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmail))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.butCancel = New System.Windows.Forms.PictureBox()
        Me.chkDeleteAll = New System.Windows.Forms.CheckBox()
        Me.EmailGrid = New System.Windows.Forms.DataGridView()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.butNext = New System.Windows.Forms.Button()
        Me.butLast = New System.Windows.Forms.Button()
        Me.butDelete = New System.Windows.Forms.Button()
        Me.butAction3 = New System.Windows.Forms.Button()
        Me.butAction2 = New System.Windows.Forms.Button()
        Me.butAction1 = New System.Windows.Forms.Button()
        Me.labDate = New System.Windows.Forms.Label()
        Me.labSubject = New System.Windows.Forms.Label()
        Me.labFrom = New System.Windows.Forms.Label()
        Me.EmailGridSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmailGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butCancel
        '
        Me.butCancel.Image = CType(resources.GetObject("butCancel.Image"), System.Drawing.Image)
        Me.butCancel.Location = New System.Drawing.Point(881, 12)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(22, 21)
        Me.butCancel.TabIndex = 692
        Me.butCancel.TabStop = False
        '
        'chkDeleteAll
        '
        Me.chkDeleteAll.AutoSize = True
        Me.chkDeleteAll.BackColor = System.Drawing.Color.Transparent
        Me.chkDeleteAll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDeleteAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.chkDeleteAll.Location = New System.Drawing.Point(406, 506)
        Me.chkDeleteAll.Name = "chkDeleteAll"
        Me.chkDeleteAll.Size = New System.Drawing.Size(118, 18)
        Me.chkDeleteAll.TabIndex = 704
        Me.chkDeleteAll.Text = "Delete ALL Email"
        Me.chkDeleteAll.UseVisualStyleBackColor = False
        '
        'EmailGrid
        '
        Me.EmailGrid.AllowUserToAddRows = False
        Me.EmailGrid.AllowUserToDeleteRows = False
        Me.EmailGrid.AllowUserToResizeColumns = False
        Me.EmailGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.EmailGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.EmailGrid.BackgroundColor = System.Drawing.Color.Black
        Me.EmailGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.EmailGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EmailGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.EmailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.EmailGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EmailGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.EmailGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.EmailGrid.GridColor = System.Drawing.Color.Black
        Me.EmailGrid.Location = New System.Drawing.Point(29, 110)
        Me.EmailGrid.MultiSelect = False
        Me.EmailGrid.Name = "EmailGrid"
        Me.EmailGrid.ReadOnly = True
        Me.EmailGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EmailGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.EmailGrid.RowHeadersVisible = False
        Me.EmailGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.EmailGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.EmailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.EmailGrid.Size = New System.Drawing.Size(855, 95)
        Me.EmailGrid.TabIndex = 703
        '
        'txtEmail
        '
        Me.txtEmail.AcceptsReturn = True
        Me.txtEmail.BackColor = System.Drawing.Color.Black
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.White
        Me.txtEmail.Location = New System.Drawing.Point(29, 319)
        Me.txtEmail.Multiline = True
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmail.Size = New System.Drawing.Size(857, 142)
        Me.txtEmail.TabIndex = 702
        Me.txtEmail.Text = "Here is some sample text for the box"
        '
        'butNext
        '
        Me.butNext.FlatAppearance.BorderSize = 0
        Me.butNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNext.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butNext.Location = New System.Drawing.Point(775, 504)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(101, 21)
        Me.butNext.TabIndex = 701
        Me.butNext.Text = "Next Message"
        Me.butNext.UseVisualStyleBackColor = True
        '
        'butLast
        '
        Me.butLast.FlatAppearance.BorderSize = 0
        Me.butLast.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butLast.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butLast.Location = New System.Drawing.Point(657, 504)
        Me.butLast.Name = "butLast"
        Me.butLast.Size = New System.Drawing.Size(101, 21)
        Me.butLast.TabIndex = 700
        Me.butLast.Text = "Last Message"
        Me.butLast.UseVisualStyleBackColor = True
        '
        'butDelete
        '
        Me.butDelete.FlatAppearance.BorderSize = 0
        Me.butDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDelete.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butDelete.Location = New System.Drawing.Point(540, 504)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(101, 21)
        Me.butDelete.TabIndex = 699
        Me.butDelete.Text = "Delete Email"
        Me.butDelete.UseVisualStyleBackColor = True
        '
        'butAction3
        '
        Me.butAction3.Enabled = False
        Me.butAction3.FlatAppearance.BorderSize = 0
        Me.butAction3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAction3.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAction3.Location = New System.Drawing.Point(791, 292)
        Me.butAction3.Name = "butAction3"
        Me.butAction3.Size = New System.Drawing.Size(95, 21)
        Me.butAction3.TabIndex = 698
        Me.butAction3.UseVisualStyleBackColor = True
        '
        'butAction2
        '
        Me.butAction2.Enabled = False
        Me.butAction2.FlatAppearance.BorderSize = 0
        Me.butAction2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAction2.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAction2.Location = New System.Drawing.Point(680, 292)
        Me.butAction2.Name = "butAction2"
        Me.butAction2.Size = New System.Drawing.Size(95, 21)
        Me.butAction2.TabIndex = 697
        Me.butAction2.UseVisualStyleBackColor = True
        '
        'butAction1
        '
        Me.butAction1.Enabled = False
        Me.butAction1.FlatAppearance.BorderSize = 0
        Me.butAction1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAction1.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAction1.Location = New System.Drawing.Point(569, 292)
        Me.butAction1.Name = "butAction1"
        Me.butAction1.Size = New System.Drawing.Size(95, 21)
        Me.butAction1.TabIndex = 696
        Me.butAction1.UseVisualStyleBackColor = True
        '
        'labDate
        '
        Me.labDate.AutoSize = True
        Me.labDate.BackColor = System.Drawing.Color.Transparent
        Me.labDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labDate.Location = New System.Drawing.Point(572, 275)
        Me.labDate.Name = "labDate"
        Me.labDate.Size = New System.Drawing.Size(31, 14)
        Me.labDate.TabIndex = 695
        Me.labDate.Text = "Date"
        '
        'labSubject
        '
        Me.labSubject.AutoSize = True
        Me.labSubject.BackColor = System.Drawing.Color.Transparent
        Me.labSubject.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSubject.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labSubject.Location = New System.Drawing.Point(86, 296)
        Me.labSubject.Name = "labSubject"
        Me.labSubject.Size = New System.Drawing.Size(48, 14)
        Me.labSubject.TabIndex = 694
        Me.labSubject.Text = "Subject"
        '
        'labFrom
        '
        Me.labFrom.AutoSize = True
        Me.labFrom.BackColor = System.Drawing.Color.Transparent
        Me.labFrom.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.labFrom.Location = New System.Drawing.Point(83, 275)
        Me.labFrom.Name = "labFrom"
        Me.labFrom.Size = New System.Drawing.Size(36, 14)
        Me.labFrom.TabIndex = 693
        Me.labFrom.Text = "From"
        '
        'frmEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(921, 539)
        Me.Controls.Add(Me.chkDeleteAll)
        Me.Controls.Add(Me.EmailGrid)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.butLast)
        Me.Controls.Add(Me.butDelete)
        Me.Controls.Add(Me.butAction3)
        Me.Controls.Add(Me.butAction2)
        Me.Controls.Add(Me.butAction1)
        Me.Controls.Add(Me.labDate)
        Me.Controls.Add(Me.labSubject)
        Me.Controls.Add(Me.labFrom)
        Me.Controls.Add(Me.butCancel)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmailGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butCancel As System.Windows.Forms.PictureBox
    Friend WithEvents chkDeleteAll As System.Windows.Forms.CheckBox
    Friend WithEvents EmailGrid As System.Windows.Forms.DataGridView
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents butNext As System.Windows.Forms.Button
    Friend WithEvents butLast As System.Windows.Forms.Button
    Friend WithEvents butDelete As System.Windows.Forms.Button
    Friend WithEvents butAction3 As System.Windows.Forms.Button
    Friend WithEvents butAction2 As System.Windows.Forms.Button
    Friend WithEvents butAction1 As System.Windows.Forms.Button
    Friend WithEvents labDate As System.Windows.Forms.Label
    Friend WithEvents labSubject As System.Windows.Forms.Label
    Friend WithEvents labFrom As System.Windows.Forms.Label
    Friend WithEvents EmailGridSource As System.Windows.Forms.BindingSource
End Class
