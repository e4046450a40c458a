<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreate2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreate2))
        Me.txtLogo5 = New System.Windows.Forms.TextBox()
        Me.txtLogo4 = New System.Windows.Forms.TextBox()
        Me.txtLogo3 = New System.Windows.Forms.TextBox()
        Me.txtLogo2 = New System.Windows.Forms.TextBox()
        Me.txtLogo1 = New System.Windows.Forms.TextBox()
        Me.txtCPassword5 = New System.Windows.Forms.TextBox()
        Me.txtCPassword4 = New System.Windows.Forms.TextBox()
        Me.txtCPassword3 = New System.Windows.Forms.TextBox()
        Me.txtCPassword2 = New System.Windows.Forms.TextBox()
        Me.txtCPassword1 = New System.Windows.Forms.TextBox()
        Me.cmbPlayer5 = New System.Windows.Forms.ComboBox()
        Me.cmbPlayer4 = New System.Windows.Forms.ComboBox()
        Me.cmbPlayer3 = New System.Windows.Forms.ComboBox()
        Me.cmbPlayer2 = New System.Windows.Forms.ComboBox()
        Me.labFunds5 = New System.Windows.Forms.Label()
        Me.cmbLevel5 = New System.Windows.Forms.ComboBox()
        Me.imgLogo5 = New System.Windows.Forms.PictureBox()
        Me.txtCompany5 = New System.Windows.Forms.TextBox()
        Me.labFunds4 = New System.Windows.Forms.Label()
        Me.cmbLevel4 = New System.Windows.Forms.ComboBox()
        Me.imgLogo4 = New System.Windows.Forms.PictureBox()
        Me.txtCompany4 = New System.Windows.Forms.TextBox()
        Me.labFunds3 = New System.Windows.Forms.Label()
        Me.cmbLevel3 = New System.Windows.Forms.ComboBox()
        Me.imgLogo3 = New System.Windows.Forms.PictureBox()
        Me.txtCompany3 = New System.Windows.Forms.TextBox()
        Me.labFunds2 = New System.Windows.Forms.Label()
        Me.cmbLevel2 = New System.Windows.Forms.ComboBox()
        Me.imgLogo2 = New System.Windows.Forms.PictureBox()
        Me.txtCompany2 = New System.Windows.Forms.TextBox()
        Me.labFunds1 = New System.Windows.Forms.Label()
        Me.cmbLevel1 = New System.Windows.Forms.ComboBox()
        Me.imgLogo1 = New System.Windows.Forms.PictureBox()
        Me.txtCompany1 = New System.Windows.Forms.TextBox()
        Me.butCancel = New System.Windows.Forms.PictureBox()
        Me.butNext = New System.Windows.Forms.PictureBox()
        Me.imgBody = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.cmbPlayer1 = New System.Windows.Forms.ComboBox()
        Me.txtDefaultSource = New System.Windows.Forms.TextBox()
        CType(Me.imgLogo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtLogo5
        '
        Me.txtLogo5.BackColor = System.Drawing.Color.Gray
        Me.txtLogo5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogo5.Location = New System.Drawing.Point(858, 559)
        Me.txtLogo5.Name = "txtLogo5"
        Me.txtLogo5.Size = New System.Drawing.Size(88, 20)
        Me.txtLogo5.TabIndex = 374
        Me.txtLogo5.Text = "default.jpg"
        Me.txtLogo5.Visible = False
        '
        'txtLogo4
        '
        Me.txtLogo4.BackColor = System.Drawing.Color.Gray
        Me.txtLogo4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogo4.Location = New System.Drawing.Point(755, 559)
        Me.txtLogo4.Name = "txtLogo4"
        Me.txtLogo4.Size = New System.Drawing.Size(88, 20)
        Me.txtLogo4.TabIndex = 373
        Me.txtLogo4.Text = "default.jpg"
        Me.txtLogo4.Visible = False
        '
        'txtLogo3
        '
        Me.txtLogo3.BackColor = System.Drawing.Color.Gray
        Me.txtLogo3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogo3.Location = New System.Drawing.Point(661, 559)
        Me.txtLogo3.Name = "txtLogo3"
        Me.txtLogo3.Size = New System.Drawing.Size(88, 20)
        Me.txtLogo3.TabIndex = 372
        Me.txtLogo3.Text = "default.jpg"
        Me.txtLogo3.Visible = False
        '
        'txtLogo2
        '
        Me.txtLogo2.BackColor = System.Drawing.Color.Gray
        Me.txtLogo2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogo2.Location = New System.Drawing.Point(542, 559)
        Me.txtLogo2.Name = "txtLogo2"
        Me.txtLogo2.Size = New System.Drawing.Size(88, 20)
        Me.txtLogo2.TabIndex = 371
        Me.txtLogo2.Text = "default.jpg"
        Me.txtLogo2.Visible = False
        '
        'txtLogo1
        '
        Me.txtLogo1.BackColor = System.Drawing.Color.Gray
        Me.txtLogo1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogo1.Location = New System.Drawing.Point(429, 559)
        Me.txtLogo1.Name = "txtLogo1"
        Me.txtLogo1.Size = New System.Drawing.Size(88, 20)
        Me.txtLogo1.TabIndex = 376
        Me.txtLogo1.Text = "default.jpg"
        Me.txtLogo1.Visible = False
        '
        'txtCPassword5
        '
        Me.txtCPassword5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCPassword5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPassword5.Enabled = False
        Me.txtCPassword5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPassword5.Location = New System.Drawing.Point(827, 438)
        Me.txtCPassword5.Name = "txtCPassword5"
        Me.txtCPassword5.Size = New System.Drawing.Size(146, 20)
        Me.txtCPassword5.TabIndex = 405
        Me.txtCPassword5.Text = "password"
        '
        'txtCPassword4
        '
        Me.txtCPassword4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCPassword4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPassword4.Enabled = False
        Me.txtCPassword4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPassword4.Location = New System.Drawing.Point(629, 438)
        Me.txtCPassword4.Name = "txtCPassword4"
        Me.txtCPassword4.Size = New System.Drawing.Size(146, 20)
        Me.txtCPassword4.TabIndex = 404
        Me.txtCPassword4.Text = "password"
        '
        'txtCPassword3
        '
        Me.txtCPassword3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCPassword3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPassword3.Enabled = False
        Me.txtCPassword3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPassword3.Location = New System.Drawing.Point(432, 438)
        Me.txtCPassword3.Name = "txtCPassword3"
        Me.txtCPassword3.Size = New System.Drawing.Size(146, 20)
        Me.txtCPassword3.TabIndex = 403
        Me.txtCPassword3.Text = "password"
        '
        'txtCPassword2
        '
        Me.txtCPassword2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCPassword2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPassword2.Enabled = False
        Me.txtCPassword2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPassword2.Location = New System.Drawing.Point(236, 438)
        Me.txtCPassword2.Name = "txtCPassword2"
        Me.txtCPassword2.Size = New System.Drawing.Size(146, 20)
        Me.txtCPassword2.TabIndex = 402
        Me.txtCPassword2.Text = "password"
        '
        'txtCPassword1
        '
        Me.txtCPassword1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCPassword1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCPassword1.Enabled = False
        Me.txtCPassword1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCPassword1.Location = New System.Drawing.Point(39, 438)
        Me.txtCPassword1.Name = "txtCPassword1"
        Me.txtCPassword1.Size = New System.Drawing.Size(146, 20)
        Me.txtCPassword1.TabIndex = 401
        Me.txtCPassword1.Text = "password"
        '
        'cmbPlayer5
        '
        Me.cmbPlayer5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayer5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlayer5.FormattingEnabled = True
        Me.cmbPlayer5.Location = New System.Drawing.Point(825, 270)
        Me.cmbPlayer5.Name = "cmbPlayer5"
        Me.cmbPlayer5.Size = New System.Drawing.Size(148, 22)
        Me.cmbPlayer5.TabIndex = 400
        '
        'cmbPlayer4
        '
        Me.cmbPlayer4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayer4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlayer4.FormattingEnabled = True
        Me.cmbPlayer4.Location = New System.Drawing.Point(629, 270)
        Me.cmbPlayer4.Name = "cmbPlayer4"
        Me.cmbPlayer4.Size = New System.Drawing.Size(148, 22)
        Me.cmbPlayer4.TabIndex = 399
        '
        'cmbPlayer3
        '
        Me.cmbPlayer3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayer3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlayer3.FormattingEnabled = True
        Me.cmbPlayer3.Location = New System.Drawing.Point(432, 270)
        Me.cmbPlayer3.Name = "cmbPlayer3"
        Me.cmbPlayer3.Size = New System.Drawing.Size(148, 22)
        Me.cmbPlayer3.TabIndex = 398
        '
        'cmbPlayer2
        '
        Me.cmbPlayer2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayer2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlayer2.FormattingEnabled = True
        Me.cmbPlayer2.Location = New System.Drawing.Point(236, 270)
        Me.cmbPlayer2.Name = "cmbPlayer2"
        Me.cmbPlayer2.Size = New System.Drawing.Size(148, 22)
        Me.cmbPlayer2.TabIndex = 397
        '
        'labFunds5
        '
        Me.labFunds5.AutoSize = True
        Me.labFunds5.BackColor = System.Drawing.Color.Transparent
        Me.labFunds5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFunds5.ForeColor = System.Drawing.Color.Black
        Me.labFunds5.Location = New System.Drawing.Point(847, 491)
        Me.labFunds5.Name = "labFunds5"
        Me.labFunds5.Size = New System.Drawing.Size(107, 19)
        Me.labFunds5.TabIndex = 396
        Me.labFunds5.Text = "$600,000,000"
        '
        'cmbLevel5
        '
        Me.cmbLevel5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel5.FormattingEnabled = True
        Me.cmbLevel5.Location = New System.Drawing.Point(825, 381)
        Me.cmbLevel5.Name = "cmbLevel5"
        Me.cmbLevel5.Size = New System.Drawing.Size(141, 22)
        Me.cmbLevel5.TabIndex = 395
        '
        'imgLogo5
        '
        Me.imgLogo5.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo5.Location = New System.Drawing.Point(847, 119)
        Me.imgLogo5.Name = "imgLogo5"
        Me.imgLogo5.Size = New System.Drawing.Size(100, 100)
        Me.imgLogo5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo5.TabIndex = 394
        Me.imgLogo5.TabStop = False
        '
        'txtCompany5
        '
        Me.txtCompany5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCompany5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany5.Location = New System.Drawing.Point(825, 328)
        Me.txtCompany5.Name = "txtCompany5"
        Me.txtCompany5.Size = New System.Drawing.Size(141, 20)
        Me.txtCompany5.TabIndex = 393
        Me.txtCompany5.Text = "Company 5"
        '
        'labFunds4
        '
        Me.labFunds4.AutoSize = True
        Me.labFunds4.BackColor = System.Drawing.Color.Transparent
        Me.labFunds4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFunds4.ForeColor = System.Drawing.Color.Black
        Me.labFunds4.Location = New System.Drawing.Point(649, 491)
        Me.labFunds4.Name = "labFunds4"
        Me.labFunds4.Size = New System.Drawing.Size(107, 19)
        Me.labFunds4.TabIndex = 392
        Me.labFunds4.Text = "$600,000,000"
        '
        'cmbLevel4
        '
        Me.cmbLevel4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel4.FormattingEnabled = True
        Me.cmbLevel4.Location = New System.Drawing.Point(629, 380)
        Me.cmbLevel4.Name = "cmbLevel4"
        Me.cmbLevel4.Size = New System.Drawing.Size(141, 22)
        Me.cmbLevel4.TabIndex = 391
        '
        'imgLogo4
        '
        Me.imgLogo4.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo4.Location = New System.Drawing.Point(649, 119)
        Me.imgLogo4.Name = "imgLogo4"
        Me.imgLogo4.Size = New System.Drawing.Size(100, 100)
        Me.imgLogo4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo4.TabIndex = 390
        Me.imgLogo4.TabStop = False
        '
        'txtCompany4
        '
        Me.txtCompany4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCompany4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany4.Location = New System.Drawing.Point(629, 328)
        Me.txtCompany4.Name = "txtCompany4"
        Me.txtCompany4.Size = New System.Drawing.Size(141, 20)
        Me.txtCompany4.TabIndex = 389
        Me.txtCompany4.Text = "Company 4"
        '
        'labFunds3
        '
        Me.labFunds3.AutoSize = True
        Me.labFunds3.BackColor = System.Drawing.Color.Transparent
        Me.labFunds3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFunds3.ForeColor = System.Drawing.Color.Black
        Me.labFunds3.Location = New System.Drawing.Point(452, 491)
        Me.labFunds3.Name = "labFunds3"
        Me.labFunds3.Size = New System.Drawing.Size(107, 19)
        Me.labFunds3.TabIndex = 388
        Me.labFunds3.Text = "$600,000,000"
        '
        'cmbLevel3
        '
        Me.cmbLevel3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel3.FormattingEnabled = True
        Me.cmbLevel3.Location = New System.Drawing.Point(432, 380)
        Me.cmbLevel3.Name = "cmbLevel3"
        Me.cmbLevel3.Size = New System.Drawing.Size(141, 22)
        Me.cmbLevel3.TabIndex = 387
        '
        'imgLogo3
        '
        Me.imgLogo3.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo3.Location = New System.Drawing.Point(452, 119)
        Me.imgLogo3.Name = "imgLogo3"
        Me.imgLogo3.Size = New System.Drawing.Size(100, 100)
        Me.imgLogo3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo3.TabIndex = 386
        Me.imgLogo3.TabStop = False
        '
        'txtCompany3
        '
        Me.txtCompany3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCompany3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany3.Location = New System.Drawing.Point(432, 328)
        Me.txtCompany3.Name = "txtCompany3"
        Me.txtCompany3.Size = New System.Drawing.Size(141, 20)
        Me.txtCompany3.TabIndex = 385
        Me.txtCompany3.Text = "Company 3"
        '
        'labFunds2
        '
        Me.labFunds2.AutoSize = True
        Me.labFunds2.BackColor = System.Drawing.Color.Transparent
        Me.labFunds2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFunds2.ForeColor = System.Drawing.Color.Black
        Me.labFunds2.Location = New System.Drawing.Point(256, 491)
        Me.labFunds2.Name = "labFunds2"
        Me.labFunds2.Size = New System.Drawing.Size(116, 19)
        Me.labFunds2.TabIndex = 384
        Me.labFunds2.Text = "$600m / 75x75"
        '
        'cmbLevel2
        '
        Me.cmbLevel2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel2.FormattingEnabled = True
        Me.cmbLevel2.Location = New System.Drawing.Point(236, 381)
        Me.cmbLevel2.Name = "cmbLevel2"
        Me.cmbLevel2.Size = New System.Drawing.Size(141, 22)
        Me.cmbLevel2.TabIndex = 383
        '
        'imgLogo2
        '
        Me.imgLogo2.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo2.Location = New System.Drawing.Point(256, 119)
        Me.imgLogo2.Name = "imgLogo2"
        Me.imgLogo2.Size = New System.Drawing.Size(100, 100)
        Me.imgLogo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo2.TabIndex = 382
        Me.imgLogo2.TabStop = False
        '
        'txtCompany2
        '
        Me.txtCompany2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCompany2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany2.Location = New System.Drawing.Point(236, 327)
        Me.txtCompany2.Name = "txtCompany2"
        Me.txtCompany2.Size = New System.Drawing.Size(141, 20)
        Me.txtCompany2.TabIndex = 381
        Me.txtCompany2.Text = "Company 2"
        '
        'labFunds1
        '
        Me.labFunds1.AutoSize = True
        Me.labFunds1.BackColor = System.Drawing.Color.Transparent
        Me.labFunds1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFunds1.ForeColor = System.Drawing.Color.Black
        Me.labFunds1.Location = New System.Drawing.Point(59, 491)
        Me.labFunds1.Name = "labFunds1"
        Me.labFunds1.Size = New System.Drawing.Size(107, 19)
        Me.labFunds1.TabIndex = 380
        Me.labFunds1.Text = "$600,000,000"
        '
        'cmbLevel1
        '
        Me.cmbLevel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLevel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLevel1.FormattingEnabled = True
        Me.cmbLevel1.Location = New System.Drawing.Point(39, 381)
        Me.cmbLevel1.Name = "cmbLevel1"
        Me.cmbLevel1.Size = New System.Drawing.Size(141, 22)
        Me.cmbLevel1.TabIndex = 379
        '
        'imgLogo1
        '
        Me.imgLogo1.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo1.Location = New System.Drawing.Point(59, 119)
        Me.imgLogo1.Name = "imgLogo1"
        Me.imgLogo1.Size = New System.Drawing.Size(100, 100)
        Me.imgLogo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo1.TabIndex = 378
        Me.imgLogo1.TabStop = False
        '
        'txtCompany1
        '
        Me.txtCompany1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCompany1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany1.Location = New System.Drawing.Point(39, 327)
        Me.txtCompany1.Name = "txtCompany1"
        Me.txtCompany1.Size = New System.Drawing.Size(141, 20)
        Me.txtCompany1.TabIndex = 377
        Me.txtCompany1.Text = "Company 1"
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.Color.Transparent
        Me.butCancel.Image = CType(resources.GetObject("butCancel.Image"), System.Drawing.Image)
        Me.butCancel.Location = New System.Drawing.Point(416, 42)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(27, 26)
        Me.butCancel.TabIndex = 609
        Me.butCancel.TabStop = False
        '
        'butNext
        '
        Me.butNext.BackColor = System.Drawing.Color.Transparent
        Me.butNext.Image = CType(resources.GetObject("butNext.Image"), System.Drawing.Image)
        Me.butNext.Location = New System.Drawing.Point(366, 42)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(28, 26)
        Me.butNext.TabIndex = 608
        Me.butNext.TabStop = False
        '
        'imgBody
        '
        Me.imgBody.BackColor = System.Drawing.Color.Transparent
        Me.imgBody.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.imgBody.Image = CType(resources.GetObject("imgBody.Image"), System.Drawing.Image)
        Me.imgBody.Location = New System.Drawing.Point(0, 81)
        Me.imgBody.Name = "imgBody"
        Me.imgBody.Size = New System.Drawing.Size(1014, 465)
        Me.imgBody.TabIndex = 607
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
        Me.imgHeader.Size = New System.Drawing.Size(1014, 80)
        Me.imgHeader.TabIndex = 606
        Me.imgHeader.TabStop = False
        '
        'cmbPlayer1
        '
        Me.cmbPlayer1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlayer1.FormattingEnabled = True
        Me.cmbPlayer1.Location = New System.Drawing.Point(32, 559)
        Me.cmbPlayer1.Name = "cmbPlayer1"
        Me.cmbPlayer1.Size = New System.Drawing.Size(148, 22)
        Me.cmbPlayer1.TabIndex = 610
        Me.cmbPlayer1.Visible = False
        '
        'txtDefaultSource
        '
        Me.txtDefaultSource.BackColor = System.Drawing.Color.Gray
        Me.txtDefaultSource.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefaultSource.Location = New System.Drawing.Point(186, 561)
        Me.txtDefaultSource.Name = "txtDefaultSource"
        Me.txtDefaultSource.Size = New System.Drawing.Size(88, 20)
        Me.txtDefaultSource.TabIndex = 611
        Me.txtDefaultSource.Text = "default.dat"
        Me.txtDefaultSource.Visible = False
        '
        'frmCreate2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(12, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.txtDefaultSource)
        Me.Controls.Add(Me.cmbPlayer1)
        Me.Controls.Add(Me.txtCPassword5)
        Me.Controls.Add(Me.txtCPassword4)
        Me.Controls.Add(Me.txtCPassword3)
        Me.Controls.Add(Me.txtCPassword2)
        Me.Controls.Add(Me.txtCPassword1)
        Me.Controls.Add(Me.cmbPlayer5)
        Me.Controls.Add(Me.cmbPlayer4)
        Me.Controls.Add(Me.cmbPlayer3)
        Me.Controls.Add(Me.cmbPlayer2)
        Me.Controls.Add(Me.labFunds5)
        Me.Controls.Add(Me.cmbLevel5)
        Me.Controls.Add(Me.imgLogo5)
        Me.Controls.Add(Me.txtCompany5)
        Me.Controls.Add(Me.labFunds4)
        Me.Controls.Add(Me.cmbLevel4)
        Me.Controls.Add(Me.imgLogo4)
        Me.Controls.Add(Me.txtCompany4)
        Me.Controls.Add(Me.labFunds3)
        Me.Controls.Add(Me.cmbLevel3)
        Me.Controls.Add(Me.imgLogo3)
        Me.Controls.Add(Me.txtCompany3)
        Me.Controls.Add(Me.labFunds2)
        Me.Controls.Add(Me.cmbLevel2)
        Me.Controls.Add(Me.imgLogo2)
        Me.Controls.Add(Me.txtCompany2)
        Me.Controls.Add(Me.labFunds1)
        Me.Controls.Add(Me.cmbLevel1)
        Me.Controls.Add(Me.imgLogo1)
        Me.Controls.Add(Me.txtCompany1)
        Me.Controls.Add(Me.txtLogo1)
        Me.Controls.Add(Me.txtLogo5)
        Me.Controls.Add(Me.txtLogo4)
        Me.Controls.Add(Me.txtLogo3)
        Me.Controls.Add(Me.txtLogo2)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.imgBody)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmCreate2"
        CType(Me.imgLogo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLogo5 As System.Windows.Forms.TextBox
    Friend WithEvents txtLogo4 As System.Windows.Forms.TextBox
    Friend WithEvents txtLogo3 As System.Windows.Forms.TextBox
    Friend WithEvents txtLogo2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLogo1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCPassword5 As System.Windows.Forms.TextBox
    Friend WithEvents txtCPassword4 As System.Windows.Forms.TextBox
    Friend WithEvents txtCPassword3 As System.Windows.Forms.TextBox
    Friend WithEvents txtCPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCPassword1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPlayer5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPlayer4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPlayer3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPlayer2 As System.Windows.Forms.ComboBox
    Friend WithEvents labFunds5 As System.Windows.Forms.Label
    Friend WithEvents cmbLevel5 As System.Windows.Forms.ComboBox
    Friend WithEvents imgLogo5 As System.Windows.Forms.PictureBox
    Friend WithEvents txtCompany5 As System.Windows.Forms.TextBox
    Friend WithEvents labFunds4 As System.Windows.Forms.Label
    Friend WithEvents cmbLevel4 As System.Windows.Forms.ComboBox
    Friend WithEvents imgLogo4 As System.Windows.Forms.PictureBox
    Friend WithEvents txtCompany4 As System.Windows.Forms.TextBox
    Friend WithEvents labFunds3 As System.Windows.Forms.Label
    Friend WithEvents cmbLevel3 As System.Windows.Forms.ComboBox
    Friend WithEvents imgLogo3 As System.Windows.Forms.PictureBox
    Friend WithEvents txtCompany3 As System.Windows.Forms.TextBox
    Friend WithEvents labFunds2 As System.Windows.Forms.Label
    Friend WithEvents cmbLevel2 As System.Windows.Forms.ComboBox
    Friend WithEvents imgLogo2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtCompany2 As System.Windows.Forms.TextBox
    Friend WithEvents labFunds1 As System.Windows.Forms.Label
    Friend WithEvents cmbLevel1 As System.Windows.Forms.ComboBox
    Friend WithEvents imgLogo1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtCompany1 As System.Windows.Forms.TextBox
    Friend WithEvents butCancel As System.Windows.Forms.PictureBox
    Friend WithEvents butNext As System.Windows.Forms.PictureBox
    Friend WithEvents imgBody As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents cmbPlayer1 As System.Windows.Forms.ComboBox
    Friend WithEvents txtDefaultSource As System.Windows.Forms.TextBox
End Class
