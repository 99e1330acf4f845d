Partial Class FrmEditionLigne
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditionLigne))
		Me.FraEdition6 = New System.Windows.Forms.GroupBox
		Me.TxtTaches33 = New System.Windows.Forms.TextBox
		Me.TxtTaches32 = New System.Windows.Forms.TextBox
		Me.TxtTaches31 = New System.Windows.Forms.TextBox
		Me.TxtTaches30 = New System.Windows.Forms.TextBox
		Me.TxtTaches29 = New System.Windows.Forms.TextBox
		Me.CmdPiece1 = New System.Windows.Forms.Button
		Me.TxtTaches26 = New System.Windows.Forms.TextBox
		Me.TxtTaches27 = New System.Windows.Forms.TextBox
		Me.TxtTaches28 = New System.Windows.Forms.TextBox
		Me.lblTaches38 = New System.Windows.Forms.Label
		Me.lblTaches37 = New System.Windows.Forms.Label
		Me.lblTaches36 = New System.Windows.Forms.Label
		Me.lblTaches35 = New System.Windows.Forms.Label
		Me.lblTaches34 = New System.Windows.Forms.Label
		Me.lblTaches33 = New System.Windows.Forms.Label
		Me.lblTaches32 = New System.Windows.Forms.Label
		Me.lblTaches31 = New System.Windows.Forms.Label
		Me.CmdVA0 = New System.Windows.Forms.Button
		Me.CmdVA1 = New System.Windows.Forms.Button
		Me.FraEdition3 = New System.Windows.Forms.GroupBox
		Me.TxtPU10 = New System.Windows.Forms.TextBox
		Me.lblPU14 = New System.Windows.Forms.Label
		Me.lblLFourVal = New System.Windows.Forms.Label
		Me.LblLigneForfait = New System.Windows.Forms.Label
		Me.chkLoc = New System.Windows.Forms.CheckBox
		Me.TxtPU6 = New System.Windows.Forms.TextBox
		Me.lblPU6 = New System.Windows.Forms.Label
		Me.TxtPU5 = New System.Windows.Forms.TextBox
		Me.lblPU5 = New System.Windows.Forms.Label
		Me.cmdDateP = New System.Windows.Forms.Button
		Me.C1Cbo_Referent = New C1.Win.C1List.C1Combo
		Me.lblPU8 = New System.Windows.Forms.Label
		Me.TxtPU4 = New System.Windows.Forms.TextBox
		Me.lblPU4 = New System.Windows.Forms.Label
		Me.lblPU12 = New System.Windows.Forms.Label
		Me.C1Cbo_Tiers = New C1.Win.C1List.C1Combo
		Me.chkVerif = New System.Windows.Forms.CheckBox
		Me.TxtPU8 = New System.Windows.Forms.TextBox
		Me.CboFreq = New System.Windows.Forms.ComboBox
		Me.TxtPU7 = New System.Windows.Forms.TextBox
		Me.lblPU10 = New System.Windows.Forms.Label
		Me.lblPU11 = New System.Windows.Forms.Label
		Me.lblPU9 = New System.Windows.Forms.Label
		Me.TxtPU9 = New System.Windows.Forms.TextBox
		Me.lblPU13 = New System.Windows.Forms.Label
		Me.CboFK0 = New System.Windows.Forms.ComboBox
		Me.CmdMag3 = New System.Windows.Forms.Button
		Me.TxtPU1 = New System.Windows.Forms.TextBox
		Me.TxtPU0 = New System.Windows.Forms.TextBox
		Me.TxtPU3 = New System.Windows.Forms.TextBox
		Me.TxtPU2 = New System.Windows.Forms.TextBox
		Me.lblPU3 = New System.Windows.Forms.Label
		Me.lblPU1 = New System.Windows.Forms.Label
		Me.lblPU0 = New System.Windows.Forms.Label
		Me.lblPU7 = New System.Windows.Forms.Label
		Me.lblPU2 = New System.Windows.Forms.Label
		Me.FraEdition4 = New System.Windows.Forms.GroupBox
		Me.TxtTaches22 = New System.Windows.Forms.TextBox
		Me.TxtTaches21 = New System.Windows.Forms.TextBox
		Me.TxtTaches20 = New System.Windows.Forms.TextBox
		Me.TxtTaches19 = New System.Windows.Forms.TextBox
		Me.TxtTaches18 = New System.Windows.Forms.TextBox
		Me.TxtTaches17 = New System.Windows.Forms.TextBox
		Me.TxtTaches16 = New System.Windows.Forms.TextBox
		Me.TxtTaches15 = New System.Windows.Forms.TextBox
		Me.CboFK3 = New System.Windows.Forms.ComboBox
		Me.CboFK2 = New System.Windows.Forms.ComboBox
		Me.lblTaches27 = New System.Windows.Forms.Label
		Me.lblTaches26 = New System.Windows.Forms.Label
		Me.lblTaches25 = New System.Windows.Forms.Label
		Me.lblTaches24 = New System.Windows.Forms.Label
		Me.lblTaches23 = New System.Windows.Forms.Label
		Me.lblTaches22 = New System.Windows.Forms.Label
		Me.lblTaches21 = New System.Windows.Forms.Label
		Me.lblTaches20 = New System.Windows.Forms.Label
		Me.lblTaches19 = New System.Windows.Forms.Label
		Me.lblTaches18 = New System.Windows.Forms.Label
		Me.FraEdition10 = New System.Windows.Forms.GroupBox
		Me.TxtTaches50 = New System.Windows.Forms.TextBox
		Me.TxtTaches49 = New System.Windows.Forms.TextBox
		Me.TxtTaches48 = New System.Windows.Forms.TextBox
		Me.TxtTaches47 = New System.Windows.Forms.TextBox
		Me.TxtTaches46 = New System.Windows.Forms.TextBox
		Me.TxtTaches45 = New System.Windows.Forms.TextBox
		Me.TxtTaches44 = New System.Windows.Forms.TextBox
		Me.lblTaches59 = New System.Windows.Forms.Label
		Me.lblTaches58 = New System.Windows.Forms.Label
		Me.lblTaches57 = New System.Windows.Forms.Label
		Me.lblTaches56 = New System.Windows.Forms.Label
		Me.lblTaches55 = New System.Windows.Forms.Label
		Me.lblTaches54 = New System.Windows.Forms.Label
		Me.lblTaches53 = New System.Windows.Forms.Label
		Me.FraEdition13 = New System.Windows.Forms.GroupBox
		Me.cmdUniques = New System.Windows.Forms.Button
		Me.TxtPieces6 = New System.Windows.Forms.TextBox
		Me.LblPieces6 = New System.Windows.Forms.Label
		Me.TxtPieces2 = New System.Windows.Forms.TextBox
		Me.LblPieces4 = New System.Windows.Forms.Label
		Me.TxtPieces5 = New System.Windows.Forms.TextBox
		Me.LblPieces7 = New System.Windows.Forms.Label
		Me.C1Cbo_Dem = New C1.Win.C1List.C1Combo
		Me.C1Cbo_Prets = New C1.Win.C1List.C1Combo
		Me.TxtTaches4 = New System.Windows.Forms.TextBox
		Me.CmdFiltre1 = New System.Windows.Forms.Button
		Me.TxtTaches9 = New System.Windows.Forms.TextBox
		Me.TxtTaches8 = New System.Windows.Forms.TextBox
		Me.TxtTaches5 = New System.Windows.Forms.TextBox
		Me.CmdMag2 = New System.Windows.Forms.Button
		Me.TxtMag5 = New System.Windows.Forms.TextBox
		Me.TxtMag4 = New System.Windows.Forms.TextBox
		Me.lblTaches16 = New System.Windows.Forms.Label
		Me.lblTaches15 = New System.Windows.Forms.Label
		Me.lblTaches9 = New System.Windows.Forms.Label
		Me.lblTaches14 = New System.Windows.Forms.Label
		Me.lblTaches13 = New System.Windows.Forms.Label
		Me.lblTaches8 = New System.Windows.Forms.Label
		Me.lblTaches7 = New System.Windows.Forms.Label
		Me.lblTaches6 = New System.Windows.Forms.Label
		Me.FraEdition1 = New System.Windows.Forms.GroupBox
		Me.CboEtats = New System.Windows.Forms.ComboBox
		Me.LblRetour6 = New System.Windows.Forms.Label
		Me.cmdRetour1 = New System.Windows.Forms.Button
		Me.TxtRetour2 = New System.Windows.Forms.TextBox
		Me.LblRetour2 = New System.Windows.Forms.Label
		Me.TxtRetour8 = New System.Windows.Forms.TextBox
		Me.LblRetour10 = New System.Windows.Forms.Label
		Me.C1CboRetour = New C1.Win.C1List.C1Combo
		Me.TxtRetour5 = New System.Windows.Forms.TextBox
		Me.TxtRetour4 = New System.Windows.Forms.TextBox
		Me.TxtRetour3 = New System.Windows.Forms.TextBox
		Me.TxtRetour1 = New System.Windows.Forms.TextBox
		Me.cmdRetour2 = New System.Windows.Forms.Button
		Me.TxtRetour7 = New System.Windows.Forms.TextBox
		Me.TxtRetour6 = New System.Windows.Forms.TextBox
		Me.LblRetour7 = New System.Windows.Forms.Label
		Me.LblRetour5 = New System.Windows.Forms.Label
		Me.LblRetour9 = New System.Windows.Forms.Label
		Me.LblRetour8 = New System.Windows.Forms.Label
		Me.LblRetour4 = New System.Windows.Forms.Label
		Me.LblRetour3 = New System.Windows.Forms.Label
		Me.LblRetour1 = New System.Windows.Forms.Label
        Me.FraEdition6.SuspendLayout()
        Me.FraEdition3.SuspendLayout()
        CType(Me.C1Cbo_Referent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Cbo_Tiers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraEdition4.SuspendLayout()
        Me.FraEdition10.SuspendLayout()
        Me.FraEdition13.SuspendLayout()
        CType(Me.C1Cbo_Dem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Cbo_Prets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraEdition1.SuspendLayout()
        CType(Me.C1CboRetour, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FraEdition6
        '
        Me.FraEdition6.BackColor = System.Drawing.SystemColors.Control
        Me.FraEdition6.Controls.Add(Me.TxtTaches33)
        Me.FraEdition6.Controls.Add(Me.TxtTaches32)
        Me.FraEdition6.Controls.Add(Me.TxtTaches31)
        Me.FraEdition6.Controls.Add(Me.TxtTaches30)
        Me.FraEdition6.Controls.Add(Me.TxtTaches29)
        Me.FraEdition6.Controls.Add(Me.CmdPiece1)
        Me.FraEdition6.Controls.Add(Me.TxtTaches26)
        Me.FraEdition6.Controls.Add(Me.TxtTaches27)
        Me.FraEdition6.Controls.Add(Me.TxtTaches28)
        Me.FraEdition6.Controls.Add(Me.lblTaches38)
        Me.FraEdition6.Controls.Add(Me.lblTaches37)
        Me.FraEdition6.Controls.Add(Me.lblTaches36)
        Me.FraEdition6.Controls.Add(Me.lblTaches35)
        Me.FraEdition6.Controls.Add(Me.lblTaches34)
        Me.FraEdition6.Controls.Add(Me.lblTaches33)
        Me.FraEdition6.Controls.Add(Me.lblTaches32)
        Me.FraEdition6.Controls.Add(Me.lblTaches31)
        Me.FraEdition6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraEdition6.Location = New System.Drawing.Point(8, 8)
        Me.FraEdition6.Name = "FraEdition6"
        Me.FraEdition6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraEdition6.Size = New System.Drawing.Size(505, 249)
        Me.FraEdition6.TabIndex = 51
        Me.FraEdition6.TabStop = False
        Me.FraEdition6.Visible = False
        '
        'TxtTaches33
        '
        Me.TxtTaches33.AcceptsReturn = True
        Me.TxtTaches33.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches33.Enabled = False
        Me.TxtTaches33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches33.Location = New System.Drawing.Point(120, 166)
        Me.TxtTaches33.MaxLength = 80
        Me.TxtTaches33.Multiline = True
        Me.TxtTaches33.Name = "TxtTaches33"
        Me.TxtTaches33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches33.Size = New System.Drawing.Size(377, 51)
        Me.TxtTaches33.TabIndex = 68
        '
        'TxtTaches32
        '
        Me.TxtTaches32.AcceptsReturn = True
        Me.TxtTaches32.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches32.Enabled = False
        Me.TxtTaches32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches32.Location = New System.Drawing.Point(120, 141)
        Me.TxtTaches32.MaxLength = 255
        Me.TxtTaches32.Name = "TxtTaches32"
        Me.TxtTaches32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches32.Size = New System.Drawing.Size(347, 20)
        Me.TxtTaches32.TabIndex = 67
        '
        'TxtTaches31
        '
        Me.TxtTaches31.AcceptsReturn = True
        Me.TxtTaches31.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches31.Enabled = False
        Me.TxtTaches31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches31.Location = New System.Drawing.Point(367, 116)
        Me.TxtTaches31.MaxLength = 255
        Me.TxtTaches31.Name = "TxtTaches31"
        Me.TxtTaches31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches31.Size = New System.Drawing.Size(129, 20)
        Me.TxtTaches31.TabIndex = 66
        '
        'TxtTaches30
        '
        Me.TxtTaches30.AcceptsReturn = True
        Me.TxtTaches30.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches30.Enabled = False
        Me.TxtTaches30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches30.Location = New System.Drawing.Point(121, 116)
        Me.TxtTaches30.MaxLength = 255
        Me.TxtTaches30.Name = "TxtTaches30"
        Me.TxtTaches30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches30.Size = New System.Drawing.Size(129, 20)
        Me.TxtTaches30.TabIndex = 65
        '
        'TxtTaches29
        '
        Me.TxtTaches29.AcceptsReturn = True
        Me.TxtTaches29.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches29.Location = New System.Drawing.Point(121, 91)
        Me.TxtTaches29.MaxLength = 255
        Me.TxtTaches29.Name = "TxtTaches29"
        Me.TxtTaches29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches29.Size = New System.Drawing.Size(41, 20)
        Me.TxtTaches29.TabIndex = 64
        Me.TxtTaches29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmdPiece1
        '
        Me.CmdPiece1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdPiece1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdPiece1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdPiece1.Location = New System.Drawing.Point(472, 16)
        Me.CmdPiece1.Name = "CmdPiece1"
        Me.CmdPiece1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdPiece1.Size = New System.Drawing.Size(22, 19)
        Me.CmdPiece1.TabIndex = 58
        Me.CmdPiece1.Text = "?"
        Me.CmdPiece1.UseVisualStyleBackColor = False
        Me.CmdPiece1.Visible = False
        '
        'TxtTaches26
        '
        Me.TxtTaches26.AcceptsReturn = True
        Me.TxtTaches26.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches26.Enabled = False
        Me.TxtTaches26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches26.Location = New System.Drawing.Point(121, 16)
        Me.TxtTaches26.MaxLength = 255
        Me.TxtTaches26.Name = "TxtTaches26"
        Me.TxtTaches26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches26.Size = New System.Drawing.Size(344, 20)
        Me.TxtTaches26.TabIndex = 54
        '
        'TxtTaches27
        '
        Me.TxtTaches27.AcceptsReturn = True
        Me.TxtTaches27.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches27.Location = New System.Drawing.Point(121, 41)
        Me.TxtTaches27.MaxLength = 255
        Me.TxtTaches27.Name = "TxtTaches27"
        Me.TxtTaches27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches27.Size = New System.Drawing.Size(353, 20)
        Me.TxtTaches27.TabIndex = 53
        '
        'TxtTaches28
        '
        Me.TxtTaches28.AcceptsReturn = True
        Me.TxtTaches28.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches28.Enabled = False
        Me.TxtTaches28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches28.Location = New System.Drawing.Point(121, 66)
        Me.TxtTaches28.MaxLength = 255
        Me.TxtTaches28.Name = "TxtTaches28"
        Me.TxtTaches28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches28.Size = New System.Drawing.Size(376, 20)
        Me.TxtTaches28.TabIndex = 52
        '
        'lblTaches38
        '
        Me.lblTaches38.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches38.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches38.Location = New System.Drawing.Point(6, 168)
        Me.lblTaches38.Name = "lblTaches38"
        Me.lblTaches38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches38.Size = New System.Drawing.Size(106, 17)
        Me.lblTaches38.TabIndex = 63
        Me.lblTaches38.Text = "Label1"
        Me.lblTaches38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches37
        '
        Me.lblTaches37.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches37.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches37.Location = New System.Drawing.Point(6, 143)
        Me.lblTaches37.Name = "lblTaches37"
        Me.lblTaches37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches37.Size = New System.Drawing.Size(106, 17)
        Me.lblTaches37.TabIndex = 62
        Me.lblTaches37.Text = "Label1"
        Me.lblTaches37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches36
        '
        Me.lblTaches36.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches36.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches36.Location = New System.Drawing.Point(264, 119)
        Me.lblTaches36.Name = "lblTaches36"
        Me.lblTaches36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches36.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches36.TabIndex = 61
        Me.lblTaches36.Text = "Label1"
        Me.lblTaches36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches35
        '
        Me.lblTaches35.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches35.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches35.Location = New System.Drawing.Point(6, 116)
        Me.lblTaches35.Name = "lblTaches35"
        Me.lblTaches35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches35.Size = New System.Drawing.Size(106, 17)
        Me.lblTaches35.TabIndex = 60
        Me.lblTaches35.Text = "Label1"
        Me.lblTaches35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches34
        '
        Me.lblTaches34.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches34.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches34.Location = New System.Drawing.Point(6, 93)
        Me.lblTaches34.Name = "lblTaches34"
        Me.lblTaches34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches34.Size = New System.Drawing.Size(106, 17)
        Me.lblTaches34.TabIndex = 59
        Me.lblTaches34.Text = "Label1"
        Me.lblTaches34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches33
        '
        Me.lblTaches33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTaches33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches33.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches33.ForeColor = System.Drawing.Color.Blue
        Me.lblTaches33.Location = New System.Drawing.Point(6, 16)
        Me.lblTaches33.Name = "lblTaches33"
        Me.lblTaches33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches33.Size = New System.Drawing.Size(106, 17)
        Me.lblTaches33.TabIndex = 57
        Me.lblTaches33.Text = "Label1"
        Me.lblTaches33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches32
        '
        Me.lblTaches32.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches32.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches32.Location = New System.Drawing.Point(6, 44)
        Me.lblTaches32.Name = "lblTaches32"
        Me.lblTaches32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches32.Size = New System.Drawing.Size(106, 17)
        Me.lblTaches32.TabIndex = 56
        Me.lblTaches32.Text = "Label1"
        Me.lblTaches32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches31
        '
        Me.lblTaches31.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches31.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches31.Location = New System.Drawing.Point(6, 68)
        Me.lblTaches31.Name = "lblTaches31"
        Me.lblTaches31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches31.Size = New System.Drawing.Size(106, 17)
        Me.lblTaches31.TabIndex = 55
        Me.lblTaches31.Text = "Label1"
        Me.lblTaches31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(184, 408)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA0.TabIndex = 14
        Me.CmdVA0.UseVisualStyleBackColor = False
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(291, 408)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA1.TabIndex = 15
        Me.CmdVA1.UseVisualStyleBackColor = False
        '
        'FraEdition3
        '
        Me.FraEdition3.BackColor = System.Drawing.SystemColors.Control
        Me.FraEdition3.Controls.Add(Me.TxtPU10)
        Me.FraEdition3.Controls.Add(Me.lblPU14)
        Me.FraEdition3.Controls.Add(Me.lblLFourVal)
        Me.FraEdition3.Controls.Add(Me.LblLigneForfait)
        Me.FraEdition3.Controls.Add(Me.chkLoc)
        Me.FraEdition3.Controls.Add(Me.TxtPU6)
        Me.FraEdition3.Controls.Add(Me.lblPU6)
        Me.FraEdition3.Controls.Add(Me.TxtPU5)
        Me.FraEdition3.Controls.Add(Me.lblPU5)
        Me.FraEdition3.Controls.Add(Me.cmdDateP)
        Me.FraEdition3.Controls.Add(Me.C1Cbo_Referent)
        Me.FraEdition3.Controls.Add(Me.lblPU8)
        Me.FraEdition3.Controls.Add(Me.TxtPU4)
        Me.FraEdition3.Controls.Add(Me.lblPU4)
        Me.FraEdition3.Controls.Add(Me.lblPU12)
        Me.FraEdition3.Controls.Add(Me.C1Cbo_Tiers)
        Me.FraEdition3.Controls.Add(Me.chkVerif)
        Me.FraEdition3.Controls.Add(Me.TxtPU8)
        Me.FraEdition3.Controls.Add(Me.CboFreq)
        Me.FraEdition3.Controls.Add(Me.TxtPU7)
        Me.FraEdition3.Controls.Add(Me.lblPU10)
        Me.FraEdition3.Controls.Add(Me.lblPU11)
        Me.FraEdition3.Controls.Add(Me.lblPU9)
        Me.FraEdition3.Controls.Add(Me.TxtPU9)
        Me.FraEdition3.Controls.Add(Me.lblPU13)
        Me.FraEdition3.Controls.Add(Me.CboFK0)
        Me.FraEdition3.Controls.Add(Me.CmdMag3)
        Me.FraEdition3.Controls.Add(Me.TxtPU1)
        Me.FraEdition3.Controls.Add(Me.TxtPU0)
        Me.FraEdition3.Controls.Add(Me.TxtPU3)
        Me.FraEdition3.Controls.Add(Me.TxtPU2)
        Me.FraEdition3.Controls.Add(Me.lblPU3)
        Me.FraEdition3.Controls.Add(Me.lblPU1)
        Me.FraEdition3.Controls.Add(Me.lblPU0)
        Me.FraEdition3.Controls.Add(Me.lblPU7)
        Me.FraEdition3.Controls.Add(Me.lblPU2)
        Me.FraEdition3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraEdition3.Location = New System.Drawing.Point(8, 8)
        Me.FraEdition3.Name = "FraEdition3"
        Me.FraEdition3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraEdition3.Size = New System.Drawing.Size(505, 394)
        Me.FraEdition3.TabIndex = 155
        Me.FraEdition3.TabStop = False
        Me.FraEdition3.Visible = False
        '
        'TxtPU10
        '
        Me.TxtPU10.AcceptsReturn = True
        Me.TxtPU10.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPU10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU10.Location = New System.Drawing.Point(379, 298)
        Me.TxtPU10.MaxLength = 255
        Me.TxtPU10.Name = "TxtPU10"
        Me.TxtPU10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU10.Size = New System.Drawing.Size(88, 20)
        Me.TxtPU10.TabIndex = 23
        '
        'lblPU14
        '
        Me.lblPU14.BackColor = System.Drawing.Color.Transparent
        Me.lblPU14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU14.Location = New System.Drawing.Point(245, 298)
        Me.lblPU14.Name = "lblPU14"
        Me.lblPU14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU14.Size = New System.Drawing.Size(124, 17)
        Me.lblPU14.TabIndex = 177
        Me.lblPU14.Text = "Label1"
        Me.lblPU14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkLoc
        '
        Me.chkLoc.AutoSize = True
        Me.chkLoc.Location = New System.Drawing.Point(8, 298)
        Me.chkLoc.Name = "chkLoc"
        Me.chkLoc.Size = New System.Drawing.Size(81, 17)
        Me.chkLoc.TabIndex = 22
        Me.chkLoc.Text = "CheckBox1"
        Me.chkLoc.UseVisualStyleBackColor = True
        '
        'TxtPU6
        '
        Me.TxtPU6.AcceptsReturn = True
        Me.TxtPU6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPU6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU6.Location = New System.Drawing.Point(328, 128)
        Me.TxtPU6.MaxLength = 40
        Me.TxtPU6.Name = "TxtPU6"
        Me.TxtPU6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU6.Size = New System.Drawing.Size(68, 20)
        Me.TxtPU6.TabIndex = 13
        Me.TxtPU6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPU6
        '
        Me.lblPU6.BackColor = System.Drawing.Color.Transparent
        Me.lblPU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU6.Location = New System.Drawing.Point(200, 128)
        Me.lblPU6.Name = "lblPU6"
        Me.lblPU6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU6.Size = New System.Drawing.Size(120, 17)
        Me.lblPU6.TabIndex = 175
        Me.lblPU6.Text = "Label1"
        Me.lblPU6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPU5
        '
        Me.TxtPU5.AcceptsReturn = True
        Me.TxtPU5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPU5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU5.Location = New System.Drawing.Point(112, 124)
        Me.TxtPU5.MaxLength = 40
        Me.TxtPU5.Name = "TxtPU5"
        Me.TxtPU5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU5.Size = New System.Drawing.Size(68, 20)
        Me.TxtPU5.TabIndex = 12
        Me.TxtPU5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPU5
        '
        Me.lblPU5.BackColor = System.Drawing.Color.Transparent
        Me.lblPU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU5.Location = New System.Drawing.Point(8, 124)
        Me.lblPU5.Name = "lblPU5"
        Me.lblPU5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU5.Size = New System.Drawing.Size(96, 17)
        Me.lblPU5.TabIndex = 174
        Me.lblPU5.Text = "Label1"
        Me.lblPU5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdDateP
        '
        Me.cmdDateP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDateP.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDateP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDateP.Location = New System.Drawing.Point(475, 242)
        Me.cmdDateP.Name = "cmdDateP"
        Me.cmdDateP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDateP.Size = New System.Drawing.Size(19, 21)
        Me.cmdDateP.TabIndex = 20
        Me.cmdDateP.Text = "!"
        Me.cmdDateP.UseVisualStyleBackColor = False
        '
        'C1Cbo_Referent
        '
        Me.C1Cbo_Referent.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Cbo_Referent.Caption = ""
        Me.C1Cbo_Referent.CaptionHeight = 17
        Me.C1Cbo_Referent.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Cbo_Referent.ColumnCaptionHeight = 17
        Me.C1Cbo_Referent.ColumnFooterHeight = 17
        Me.C1Cbo_Referent.ContentHeight = 15
        Me.C1Cbo_Referent.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Cbo_Referent.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Cbo_Referent.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Cbo_Referent.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Cbo_Referent.EditorHeight = 15
        Me.C1Cbo_Referent.Images.Add(CType(resources.GetObject("C1Cbo_Referent.Images"), System.Drawing.Image))
        Me.C1Cbo_Referent.ItemHeight = 15
        Me.C1Cbo_Referent.Location = New System.Drawing.Point(140, 184)
        Me.C1Cbo_Referent.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Referent.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Referent.MaxLength = 32767
        Me.C1Cbo_Referent.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Referent.Name = "C1Cbo_Referent"
        Me.C1Cbo_Referent.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Referent.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Referent.Size = New System.Drawing.Size(260, 21)
        Me.C1Cbo_Referent.TabIndex = 15
        Me.C1Cbo_Referent.Text = "C1Combo1"
        Me.C1Cbo_Referent.PropBag = resources.GetString("C1Cbo_Referent.PropBag")
        '
        'lblPU8
        '
        Me.lblPU8.BackColor = System.Drawing.Color.Transparent
        Me.lblPU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU8.Location = New System.Drawing.Point(8, 184)
        Me.lblPU8.Name = "lblPU8"
        Me.lblPU8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU8.Size = New System.Drawing.Size(124, 17)
        Me.lblPU8.TabIndex = 171
        Me.lblPU8.Text = "Label1"
        Me.lblPU8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPU4
        '
        Me.TxtPU4.AcceptsReturn = True
        Me.TxtPU4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPU4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU4.Location = New System.Drawing.Point(424, 72)
        Me.TxtPU4.MaxLength = 255
        Me.TxtPU4.Name = "TxtPU4"
        Me.TxtPU4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU4.Size = New System.Drawing.Size(72, 20)
        Me.TxtPU4.TabIndex = 11
        '
        'lblPU4
        '
        Me.lblPU4.BackColor = System.Drawing.Color.Transparent
        Me.lblPU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU4.Location = New System.Drawing.Point(296, 72)
        Me.lblPU4.Name = "lblPU4"
        Me.lblPU4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU4.Size = New System.Drawing.Size(124, 17)
        Me.lblPU4.TabIndex = 169
        Me.lblPU4.Text = "Label1"
        Me.lblPU4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU12
        '
        Me.lblPU12.BackColor = System.Drawing.Color.Transparent
        Me.lblPU12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU12.Location = New System.Drawing.Point(8, 268)
        Me.lblPU12.Name = "lblPU12"
        Me.lblPU12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU12.Size = New System.Drawing.Size(124, 17)
        Me.lblPU12.TabIndex = 168
        Me.lblPU12.Text = "Label1"
        Me.lblPU12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'C1Cbo_Tiers
        '
        Me.C1Cbo_Tiers.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Cbo_Tiers.Caption = ""
        Me.C1Cbo_Tiers.CaptionHeight = 17
        Me.C1Cbo_Tiers.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Cbo_Tiers.ColumnCaptionHeight = 17
        Me.C1Cbo_Tiers.ColumnFooterHeight = 17
        Me.C1Cbo_Tiers.ContentHeight = 15
        Me.C1Cbo_Tiers.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Cbo_Tiers.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Cbo_Tiers.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Cbo_Tiers.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Cbo_Tiers.EditorHeight = 15
        Me.C1Cbo_Tiers.Images.Add(CType(resources.GetObject("C1Cbo_Tiers.Images"), System.Drawing.Image))
        Me.C1Cbo_Tiers.ItemHeight = 15
        Me.C1Cbo_Tiers.Location = New System.Drawing.Point(144, 268)
        Me.C1Cbo_Tiers.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Tiers.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Tiers.MaxLength = 32767
        Me.C1Cbo_Tiers.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Tiers.Name = "C1Cbo_Tiers"
        Me.C1Cbo_Tiers.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Tiers.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Tiers.Size = New System.Drawing.Size(256, 21)
        Me.C1Cbo_Tiers.TabIndex = 21
        Me.C1Cbo_Tiers.Text = "C1Combo1"
        Me.C1Cbo_Tiers.PropBag = resources.GetString("C1Cbo_Tiers.PropBag")
        '
        'chkVerif
        '
        Me.chkVerif.AutoSize = True
        Me.chkVerif.Location = New System.Drawing.Point(8, 210)
        Me.chkVerif.Name = "chkVerif"
        Me.chkVerif.Size = New System.Drawing.Size(81, 17)
        Me.chkVerif.TabIndex = 16
        Me.chkVerif.Text = "CheckBox1"
        Me.chkVerif.UseVisualStyleBackColor = True
        '
        'TxtPU8
        '
        Me.TxtPU8.AcceptsReturn = True
        Me.TxtPU8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPU8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU8.Location = New System.Drawing.Point(379, 242)
        Me.TxtPU8.MaxLength = 255
        Me.TxtPU8.Name = "TxtPU8"
        Me.TxtPU8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU8.Size = New System.Drawing.Size(88, 20)
        Me.TxtPU8.TabIndex = 19
        '
        'CboFreq
        '
        Me.CboFreq.BackColor = System.Drawing.SystemColors.Window
        Me.CboFreq.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFreq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboFreq.Location = New System.Drawing.Point(304, 211)
        Me.CboFreq.Name = "CboFreq"
        Me.CboFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboFreq.Size = New System.Drawing.Size(156, 21)
        Me.CboFreq.TabIndex = 17
        '
        'TxtPU7
        '
        Me.TxtPU7.AcceptsReturn = True
        Me.TxtPU7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPU7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU7.Location = New System.Drawing.Point(140, 240)
        Me.TxtPU7.MaxLength = 255
        Me.TxtPU7.Name = "TxtPU7"
        Me.TxtPU7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU7.Size = New System.Drawing.Size(88, 20)
        Me.TxtPU7.TabIndex = 18
        '
        'lblPU10
        '
        Me.lblPU10.BackColor = System.Drawing.Color.Transparent
        Me.lblPU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU10.Location = New System.Drawing.Point(245, 242)
        Me.lblPU10.Name = "lblPU10"
        Me.lblPU10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU10.Size = New System.Drawing.Size(124, 17)
        Me.lblPU10.TabIndex = 167
        Me.lblPU10.Text = "Label1"
        Me.lblPU10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU11
        '
        Me.lblPU11.BackColor = System.Drawing.Color.Transparent
        Me.lblPU11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU11.Location = New System.Drawing.Point(200, 212)
        Me.lblPU11.Name = "lblPU11"
        Me.lblPU11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU11.Size = New System.Drawing.Size(97, 17)
        Me.lblPU11.TabIndex = 166
        Me.lblPU11.Text = "Label1"
        Me.lblPU11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU9
        '
        Me.lblPU9.BackColor = System.Drawing.Color.Transparent
        Me.lblPU9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU9.Location = New System.Drawing.Point(8, 240)
        Me.lblPU9.Name = "lblPU9"
        Me.lblPU9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU9.Size = New System.Drawing.Size(124, 17)
        Me.lblPU9.TabIndex = 165
        Me.lblPU9.Text = "Label1"
        Me.lblPU9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPU9
        '
        Me.TxtPU9.AcceptsReturn = True
        Me.TxtPU9.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPU9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU9.Location = New System.Drawing.Point(113, 324)
        Me.TxtPU9.MaxLength = 255
        Me.TxtPU9.Multiline = True
        Me.TxtPU9.Name = "TxtPU9"
        Me.TxtPU9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU9.Size = New System.Drawing.Size(386, 64)
        Me.TxtPU9.TabIndex = 24
        '
        'lblPU13
        '
        Me.lblPU13.BackColor = System.Drawing.Color.Transparent
        Me.lblPU13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU13.Location = New System.Drawing.Point(8, 326)
        Me.lblPU13.Name = "lblPU13"
        Me.lblPU13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU13.Size = New System.Drawing.Size(97, 17)
        Me.lblPU13.TabIndex = 164
        Me.lblPU13.Text = "Label1"
        Me.lblPU13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CboFK0
        '
        Me.CboFK0.BackColor = System.Drawing.SystemColors.Window
        Me.CboFK0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboFK0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFK0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboFK0.Location = New System.Drawing.Point(112, 152)
        Me.CboFK0.Name = "CboFK0"
        Me.CboFK0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboFK0.Size = New System.Drawing.Size(193, 21)
        Me.CboFK0.TabIndex = 14
        '
        'CmdMag3
        '
        Me.CmdMag3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdMag3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdMag3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdMag3.Location = New System.Drawing.Point(256, 72)
        Me.CmdMag3.Name = "CmdMag3"
        Me.CmdMag3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdMag3.Size = New System.Drawing.Size(19, 21)
        Me.CmdMag3.TabIndex = 10
        Me.CmdMag3.Text = "?"
        Me.CmdMag3.UseVisualStyleBackColor = False
        '
        'TxtPU1
        '
        Me.TxtPU1.AcceptsReturn = True
        Me.TxtPU1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPU1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU1.Location = New System.Drawing.Point(112, 40)
        Me.TxtPU1.MaxLength = 255
        Me.TxtPU1.Name = "TxtPU1"
        Me.TxtPU1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU1.Size = New System.Drawing.Size(371, 20)
        Me.TxtPU1.TabIndex = 8
        '
        'TxtPU0
        '
        Me.TxtPU0.AcceptsReturn = True
        Me.TxtPU0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPU0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU0.Location = New System.Drawing.Point(112, 16)
        Me.TxtPU0.MaxLength = 255
        Me.TxtPU0.Name = "TxtPU0"
        Me.TxtPU0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU0.Size = New System.Drawing.Size(371, 20)
        Me.TxtPU0.TabIndex = 7
        '
        'TxtPU3
        '
        Me.TxtPU3.AcceptsReturn = True
        Me.TxtPU3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPU3.Enabled = False
        Me.TxtPU3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU3.Location = New System.Drawing.Point(112, 96)
        Me.TxtPU3.MaxLength = 255
        Me.TxtPU3.Name = "TxtPU3"
        Me.TxtPU3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU3.Size = New System.Drawing.Size(137, 20)
        Me.TxtPU3.TabIndex = 11
        '
        'TxtPU2
        '
        Me.TxtPU2.AcceptsReturn = True
        Me.TxtPU2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPU2.Enabled = False
        Me.TxtPU2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU2.Location = New System.Drawing.Point(112, 72)
        Me.TxtPU2.MaxLength = 255
        Me.TxtPU2.Name = "TxtPU2"
        Me.TxtPU2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU2.Size = New System.Drawing.Size(137, 20)
        Me.TxtPU2.TabIndex = 9
        '
        'lblPU3
        '
        Me.lblPU3.BackColor = System.Drawing.Color.Transparent
        Me.lblPU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPU3.Location = New System.Drawing.Point(8, 96)
        Me.lblPU3.Name = "lblPU3"
        Me.lblPU3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU3.Size = New System.Drawing.Size(97, 17)
        Me.lblPU3.TabIndex = 163
        Me.lblPU3.Text = "Label1"
        Me.lblPU3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU1
        '
        Me.lblPU1.BackColor = System.Drawing.Color.Transparent
        Me.lblPU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU1.Location = New System.Drawing.Point(8, 40)
        Me.lblPU1.Name = "lblPU1"
        Me.lblPU1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU1.Size = New System.Drawing.Size(97, 17)
        Me.lblPU1.TabIndex = 162
        Me.lblPU1.Text = "Label1"
        Me.lblPU1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU0
        '
        Me.lblPU0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPU0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU0.ForeColor = System.Drawing.Color.Blue
        Me.lblPU0.Location = New System.Drawing.Point(8, 16)
        Me.lblPU0.Name = "lblPU0"
        Me.lblPU0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU0.Size = New System.Drawing.Size(97, 17)
        Me.lblPU0.TabIndex = 161
        Me.lblPU0.Text = "Label1"
        Me.lblPU0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU7
        '
        Me.lblPU7.BackColor = System.Drawing.Color.Transparent
        Me.lblPU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU7.Location = New System.Drawing.Point(8, 152)
        Me.lblPU7.Name = "lblPU7"
        Me.lblPU7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU7.Size = New System.Drawing.Size(97, 17)
        Me.lblPU7.TabIndex = 159
        Me.lblPU7.Text = "Label1"
        Me.lblPU7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU2
        '
        Me.lblPU2.BackColor = System.Drawing.Color.Transparent
        Me.lblPU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPU2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPU2.Location = New System.Drawing.Point(8, 72)
        Me.lblPU2.Name = "lblPU2"
        Me.lblPU2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU2.Size = New System.Drawing.Size(97, 17)
        Me.lblPU2.TabIndex = 158
        Me.lblPU2.Text = "Label1"
        Me.lblPU2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraEdition4
        '
        Me.FraEdition4.BackColor = System.Drawing.SystemColors.Control
        Me.FraEdition4.Controls.Add(Me.TxtTaches22)
        Me.FraEdition4.Controls.Add(Me.TxtTaches21)
        Me.FraEdition4.Controls.Add(Me.TxtTaches20)
        Me.FraEdition4.Controls.Add(Me.TxtTaches19)
        Me.FraEdition4.Controls.Add(Me.TxtTaches18)
        Me.FraEdition4.Controls.Add(Me.TxtTaches17)
        Me.FraEdition4.Controls.Add(Me.TxtTaches16)
        Me.FraEdition4.Controls.Add(Me.TxtTaches15)
        Me.FraEdition4.Controls.Add(Me.CboFK3)
        Me.FraEdition4.Controls.Add(Me.CboFK2)
        Me.FraEdition4.Controls.Add(Me.lblTaches27)
        Me.FraEdition4.Controls.Add(Me.lblTaches26)
        Me.FraEdition4.Controls.Add(Me.lblTaches25)
        Me.FraEdition4.Controls.Add(Me.lblTaches24)
        Me.FraEdition4.Controls.Add(Me.lblTaches23)
        Me.FraEdition4.Controls.Add(Me.lblTaches22)
        Me.FraEdition4.Controls.Add(Me.lblTaches21)
        Me.FraEdition4.Controls.Add(Me.lblTaches20)
        Me.FraEdition4.Controls.Add(Me.lblTaches19)
        Me.FraEdition4.Controls.Add(Me.lblTaches18)
        Me.FraEdition4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraEdition4.Location = New System.Drawing.Point(8, 12)
        Me.FraEdition4.Name = "FraEdition4"
        Me.FraEdition4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraEdition4.Size = New System.Drawing.Size(505, 241)
        Me.FraEdition4.TabIndex = 23
        Me.FraEdition4.TabStop = False
        Me.FraEdition4.Visible = False
        '
        'TxtTaches22
        '
        Me.TxtTaches22.AcceptsReturn = True
        Me.TxtTaches22.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches22.Location = New System.Drawing.Point(112, 176)
        Me.TxtTaches22.MaxLength = 255
        Me.TxtTaches22.Name = "TxtTaches22"
        Me.TxtTaches22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches22.Size = New System.Drawing.Size(385, 20)
        Me.TxtTaches22.TabIndex = 33
        '
        'TxtTaches21
        '
        Me.TxtTaches21.AcceptsReturn = True
        Me.TxtTaches21.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches21.Location = New System.Drawing.Point(456, 48)
        Me.TxtTaches21.MaxLength = 50
        Me.TxtTaches21.Name = "TxtTaches21"
        Me.TxtTaches21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches21.Size = New System.Drawing.Size(41, 20)
        Me.TxtTaches21.TabIndex = 27
        '
        'TxtTaches20
        '
        Me.TxtTaches20.AcceptsReturn = True
        Me.TxtTaches20.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches20.Location = New System.Drawing.Point(336, 152)
        Me.TxtTaches20.MaxLength = 200
        Me.TxtTaches20.Name = "TxtTaches20"
        Me.TxtTaches20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches20.Size = New System.Drawing.Size(33, 20)
        Me.TxtTaches20.TabIndex = 32
        '
        'TxtTaches19
        '
        Me.TxtTaches19.AcceptsReturn = True
        Me.TxtTaches19.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches19.Location = New System.Drawing.Point(112, 128)
        Me.TxtTaches19.MaxLength = 50
        Me.TxtTaches19.Name = "TxtTaches19"
        Me.TxtTaches19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches19.Size = New System.Drawing.Size(385, 20)
        Me.TxtTaches19.TabIndex = 30
        '
        'TxtTaches18
        '
        Me.TxtTaches18.AcceptsReturn = True
        Me.TxtTaches18.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches18.Location = New System.Drawing.Point(112, 104)
        Me.TxtTaches18.MaxLength = 200
        Me.TxtTaches18.Name = "TxtTaches18"
        Me.TxtTaches18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches18.Size = New System.Drawing.Size(33, 20)
        Me.TxtTaches18.TabIndex = 29
        '
        'TxtTaches17
        '
        Me.TxtTaches17.AcceptsReturn = True
        Me.TxtTaches17.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches17.Location = New System.Drawing.Point(304, 48)
        Me.TxtTaches17.MaxLength = 50
        Me.TxtTaches17.Name = "TxtTaches17"
        Me.TxtTaches17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches17.Size = New System.Drawing.Size(41, 20)
        Me.TxtTaches17.TabIndex = 26
        '
        'TxtTaches16
        '
        Me.TxtTaches16.AcceptsReturn = True
        Me.TxtTaches16.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches16.Location = New System.Drawing.Point(112, 48)
        Me.TxtTaches16.MaxLength = 255
        Me.TxtTaches16.Name = "TxtTaches16"
        Me.TxtTaches16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches16.Size = New System.Drawing.Size(81, 20)
        Me.TxtTaches16.TabIndex = 25
        '
        'TxtTaches15
        '
        Me.TxtTaches15.AcceptsReturn = True
        Me.TxtTaches15.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches15.Enabled = False
        Me.TxtTaches15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches15.Location = New System.Drawing.Point(112, 16)
        Me.TxtTaches15.MaxLength = 255
        Me.TxtTaches15.Name = "TxtTaches15"
        Me.TxtTaches15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches15.Size = New System.Drawing.Size(385, 20)
        Me.TxtTaches15.TabIndex = 24
        '
        'CboFK3
        '
        Me.CboFK3.BackColor = System.Drawing.SystemColors.Window
        Me.CboFK3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboFK3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFK3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboFK3.Location = New System.Drawing.Point(112, 152)
        Me.CboFK3.Name = "CboFK3"
        Me.CboFK3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboFK3.Size = New System.Drawing.Size(97, 21)
        Me.CboFK3.TabIndex = 31
        '
        'CboFK2
        '
        Me.CboFK2.BackColor = System.Drawing.SystemColors.Window
        Me.CboFK2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboFK2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFK2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboFK2.Location = New System.Drawing.Point(112, 72)
        Me.CboFK2.Name = "CboFK2"
        Me.CboFK2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboFK2.Size = New System.Drawing.Size(145, 21)
        Me.CboFK2.TabIndex = 28
        '
        'lblTaches27
        '
        Me.lblTaches27.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches27.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches27.Location = New System.Drawing.Point(8, 176)
        Me.lblTaches27.Name = "lblTaches27"
        Me.lblTaches27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches27.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches27.TabIndex = 43
        Me.lblTaches27.Text = "Label1"
        Me.lblTaches27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches26
        '
        Me.lblTaches26.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches26.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches26.Location = New System.Drawing.Point(352, 48)
        Me.lblTaches26.Name = "lblTaches26"
        Me.lblTaches26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches26.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches26.TabIndex = 42
        Me.lblTaches26.Text = "Label1"
        Me.lblTaches26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches25
        '
        Me.lblTaches25.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches25.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches25.Location = New System.Drawing.Point(224, 152)
        Me.lblTaches25.Name = "lblTaches25"
        Me.lblTaches25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches25.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches25.TabIndex = 41
        Me.lblTaches25.Text = "Label1"
        Me.lblTaches25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches24
        '
        Me.lblTaches24.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches24.Location = New System.Drawing.Point(8, 152)
        Me.lblTaches24.Name = "lblTaches24"
        Me.lblTaches24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches24.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches24.TabIndex = 40
        Me.lblTaches24.Text = "Label1"
        Me.lblTaches24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches23
        '
        Me.lblTaches23.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches23.Location = New System.Drawing.Point(8, 128)
        Me.lblTaches23.Name = "lblTaches23"
        Me.lblTaches23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches23.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches23.TabIndex = 39
        Me.lblTaches23.Text = "Label1"
        Me.lblTaches23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches22
        '
        Me.lblTaches22.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches22.Location = New System.Drawing.Point(8, 104)
        Me.lblTaches22.Name = "lblTaches22"
        Me.lblTaches22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches22.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches22.TabIndex = 38
        Me.lblTaches22.Text = "Label1"
        Me.lblTaches22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches21
        '
        Me.lblTaches21.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches21.Location = New System.Drawing.Point(8, 72)
        Me.lblTaches21.Name = "lblTaches21"
        Me.lblTaches21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches21.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches21.TabIndex = 37
        Me.lblTaches21.Text = "Label1"
        Me.lblTaches21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches20
        '
        Me.lblTaches20.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches20.Location = New System.Drawing.Point(200, 48)
        Me.lblTaches20.Name = "lblTaches20"
        Me.lblTaches20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches20.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches20.TabIndex = 36
        Me.lblTaches20.Text = "Label1"
        Me.lblTaches20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches19
        '
        Me.lblTaches19.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches19.Location = New System.Drawing.Point(8, 48)
        Me.lblTaches19.Name = "lblTaches19"
        Me.lblTaches19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches19.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches19.TabIndex = 35
        Me.lblTaches19.Text = "Label1"
        Me.lblTaches19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches18
        '
        Me.lblTaches18.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTaches18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches18.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches18.ForeColor = System.Drawing.Color.Blue
        Me.lblTaches18.Location = New System.Drawing.Point(8, 16)
        Me.lblTaches18.Name = "lblTaches18"
        Me.lblTaches18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches18.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches18.TabIndex = 34
        Me.lblTaches18.Text = "Label1"
        Me.lblTaches18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraEdition10
        '
        Me.FraEdition10.BackColor = System.Drawing.SystemColors.Control
        Me.FraEdition10.Controls.Add(Me.TxtTaches50)
        Me.FraEdition10.Controls.Add(Me.TxtTaches49)
        Me.FraEdition10.Controls.Add(Me.TxtTaches48)
        Me.FraEdition10.Controls.Add(Me.TxtTaches47)
        Me.FraEdition10.Controls.Add(Me.TxtTaches46)
        Me.FraEdition10.Controls.Add(Me.TxtTaches45)
        Me.FraEdition10.Controls.Add(Me.TxtTaches44)
        Me.FraEdition10.Controls.Add(Me.lblTaches59)
        Me.FraEdition10.Controls.Add(Me.lblTaches58)
        Me.FraEdition10.Controls.Add(Me.lblTaches57)
        Me.FraEdition10.Controls.Add(Me.lblTaches56)
        Me.FraEdition10.Controls.Add(Me.lblTaches55)
        Me.FraEdition10.Controls.Add(Me.lblTaches54)
        Me.FraEdition10.Controls.Add(Me.lblTaches53)
        Me.FraEdition10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraEdition10.Location = New System.Drawing.Point(8, 8)
        Me.FraEdition10.Name = "FraEdition10"
        Me.FraEdition10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraEdition10.Size = New System.Drawing.Size(505, 232)
        Me.FraEdition10.TabIndex = 86
        Me.FraEdition10.TabStop = False
        Me.FraEdition10.Visible = False
        '
        'TxtTaches50
        '
        Me.TxtTaches50.AcceptsReturn = True
        Me.TxtTaches50.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches50.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches50.Location = New System.Drawing.Point(112, 200)
        Me.TxtTaches50.MaxLength = 60
        Me.TxtTaches50.Name = "TxtTaches50"
        Me.TxtTaches50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches50.Size = New System.Drawing.Size(289, 20)
        Me.TxtTaches50.TabIndex = 93
        '
        'TxtTaches49
        '
        Me.TxtTaches49.AcceptsReturn = True
        Me.TxtTaches49.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches49.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches49.Location = New System.Drawing.Point(112, 168)
        Me.TxtTaches49.MaxLength = 20
        Me.TxtTaches49.Name = "TxtTaches49"
        Me.TxtTaches49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches49.Size = New System.Drawing.Size(241, 20)
        Me.TxtTaches49.TabIndex = 92
        '
        'TxtTaches48
        '
        Me.TxtTaches48.AcceptsReturn = True
        Me.TxtTaches48.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches48.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches48.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches48.Location = New System.Drawing.Point(112, 136)
        Me.TxtTaches48.MaxLength = 20
        Me.TxtTaches48.Name = "TxtTaches48"
        Me.TxtTaches48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches48.Size = New System.Drawing.Size(241, 20)
        Me.TxtTaches48.TabIndex = 91
        '
        'TxtTaches47
        '
        Me.TxtTaches47.AcceptsReturn = True
        Me.TxtTaches47.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches47.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches47.Location = New System.Drawing.Point(112, 104)
        Me.TxtTaches47.MaxLength = 20
        Me.TxtTaches47.Name = "TxtTaches47"
        Me.TxtTaches47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches47.Size = New System.Drawing.Size(241, 20)
        Me.TxtTaches47.TabIndex = 90
        '
        'TxtTaches46
        '
        Me.TxtTaches46.AcceptsReturn = True
        Me.TxtTaches46.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches46.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches46.Location = New System.Drawing.Point(112, 72)
        Me.TxtTaches46.MaxLength = 30
        Me.TxtTaches46.Name = "TxtTaches46"
        Me.TxtTaches46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches46.Size = New System.Drawing.Size(289, 20)
        Me.TxtTaches46.TabIndex = 89
        '
        'TxtTaches45
        '
        Me.TxtTaches45.AcceptsReturn = True
        Me.TxtTaches45.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches45.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches45.Location = New System.Drawing.Point(112, 40)
        Me.TxtTaches45.MaxLength = 30
        Me.TxtTaches45.Name = "TxtTaches45"
        Me.TxtTaches45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches45.Size = New System.Drawing.Size(289, 20)
        Me.TxtTaches45.TabIndex = 88
        '
        'TxtTaches44
        '
        Me.TxtTaches44.AcceptsReturn = True
        Me.TxtTaches44.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches44.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches44.Location = New System.Drawing.Point(112, 16)
        Me.TxtTaches44.MaxLength = 30
        Me.TxtTaches44.Name = "TxtTaches44"
        Me.TxtTaches44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches44.Size = New System.Drawing.Size(289, 20)
        Me.TxtTaches44.TabIndex = 87
        '
        'lblTaches59
        '
        Me.lblTaches59.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches59.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches59.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches59.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches59.Location = New System.Drawing.Point(8, 200)
        Me.lblTaches59.Name = "lblTaches59"
        Me.lblTaches59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches59.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches59.TabIndex = 100
        Me.lblTaches59.Text = "Label1"
        Me.lblTaches59.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches58
        '
        Me.lblTaches58.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches58.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches58.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches58.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches58.Location = New System.Drawing.Point(8, 168)
        Me.lblTaches58.Name = "lblTaches58"
        Me.lblTaches58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches58.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches58.TabIndex = 99
        Me.lblTaches58.Text = "Label1"
        Me.lblTaches58.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches57
        '
        Me.lblTaches57.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches57.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches57.Location = New System.Drawing.Point(8, 136)
        Me.lblTaches57.Name = "lblTaches57"
        Me.lblTaches57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches57.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches57.TabIndex = 98
        Me.lblTaches57.Text = "Label1"
        Me.lblTaches57.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches56
        '
        Me.lblTaches56.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches56.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches56.Location = New System.Drawing.Point(8, 104)
        Me.lblTaches56.Name = "lblTaches56"
        Me.lblTaches56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches56.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches56.TabIndex = 97
        Me.lblTaches56.Text = "Label1"
        Me.lblTaches56.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches55
        '
        Me.lblTaches55.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches55.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches55.Location = New System.Drawing.Point(8, 72)
        Me.lblTaches55.Name = "lblTaches55"
        Me.lblTaches55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches55.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches55.TabIndex = 96
        Me.lblTaches55.Text = "Label1"
        Me.lblTaches55.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches54
        '
        Me.lblTaches54.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches54.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches54.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches54.Location = New System.Drawing.Point(8, 40)
        Me.lblTaches54.Name = "lblTaches54"
        Me.lblTaches54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches54.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches54.TabIndex = 95
        Me.lblTaches54.Text = "Label1"
        Me.lblTaches54.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches53
        '
        Me.lblTaches53.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches53.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches53.Location = New System.Drawing.Point(8, 16)
        Me.lblTaches53.Name = "lblTaches53"
        Me.lblTaches53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches53.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches53.TabIndex = 94
        Me.lblTaches53.Text = "Label1"
        Me.lblTaches53.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraEdition13
        '
        Me.FraEdition13.BackColor = System.Drawing.SystemColors.Control
        Me.FraEdition13.Controls.Add(Me.cmdUniques)
        Me.FraEdition13.Controls.Add(Me.TxtPieces6)
        Me.FraEdition13.Controls.Add(Me.LblPieces6)
        Me.FraEdition13.Controls.Add(Me.TxtPieces2)
        Me.FraEdition13.Controls.Add(Me.LblPieces4)
        Me.FraEdition13.Controls.Add(Me.TxtPieces5)
        Me.FraEdition13.Controls.Add(Me.LblPieces7)
        Me.FraEdition13.Controls.Add(Me.C1Cbo_Dem)
        Me.FraEdition13.Controls.Add(Me.C1Cbo_Prets)
        Me.FraEdition13.Controls.Add(Me.TxtTaches4)
        Me.FraEdition13.Controls.Add(Me.CmdFiltre1)
        Me.FraEdition13.Controls.Add(Me.TxtTaches9)
        Me.FraEdition13.Controls.Add(Me.TxtTaches8)
        Me.FraEdition13.Controls.Add(Me.TxtTaches5)
        Me.FraEdition13.Controls.Add(Me.CmdMag2)
        Me.FraEdition13.Controls.Add(Me.TxtMag5)
        Me.FraEdition13.Controls.Add(Me.TxtMag4)
        Me.FraEdition13.Controls.Add(Me.lblTaches16)
        Me.FraEdition13.Controls.Add(Me.lblTaches15)
        Me.FraEdition13.Controls.Add(Me.lblTaches9)
        Me.FraEdition13.Controls.Add(Me.lblTaches14)
        Me.FraEdition13.Controls.Add(Me.lblTaches13)
        Me.FraEdition13.Controls.Add(Me.lblTaches8)
        Me.FraEdition13.Controls.Add(Me.lblTaches7)
        Me.FraEdition13.Controls.Add(Me.lblTaches6)
        Me.FraEdition13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraEdition13.Location = New System.Drawing.Point(8, 12)
        Me.FraEdition13.Name = "FraEdition13"
        Me.FraEdition13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraEdition13.Size = New System.Drawing.Size(505, 288)
        Me.FraEdition13.TabIndex = 156
        Me.FraEdition13.TabStop = False
        Me.FraEdition13.Visible = False
        '
        'cmdUniques
        '
        Me.cmdUniques.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUniques.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUniques.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUniques.Location = New System.Drawing.Point(464, 36)
        Me.cmdUniques.Name = "cmdUniques"
        Me.cmdUniques.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUniques.Size = New System.Drawing.Size(22, 19)
        Me.cmdUniques.TabIndex = 118
        Me.cmdUniques.Text = "?"
        Me.cmdUniques.UseVisualStyleBackColor = False
        '
        'TxtPieces6
        '
        Me.TxtPieces6.AcceptsReturn = True
        Me.TxtPieces6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces6.Enabled = False
        Me.TxtPieces6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces6.Location = New System.Drawing.Point(112, 36)
        Me.TxtPieces6.MaxLength = 50
        Me.TxtPieces6.Name = "TxtPieces6"
        Me.TxtPieces6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces6.Size = New System.Drawing.Size(344, 20)
        Me.TxtPieces6.TabIndex = 172
        '
        'LblPieces6
        '
        Me.LblPieces6.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces6.Location = New System.Drawing.Point(8, 36)
        Me.LblPieces6.Name = "LblPieces6"
        Me.LblPieces6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces6.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces6.TabIndex = 171
        Me.LblPieces6.Text = "Label1"
        Me.LblPieces6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPieces2
        '
        Me.TxtPieces2.AcceptsReturn = True
        Me.TxtPieces2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces2.Location = New System.Drawing.Point(112, 262)
        Me.TxtPieces2.MaxLength = 255
        Me.TxtPieces2.Name = "TxtPieces2"
        Me.TxtPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces2.Size = New System.Drawing.Size(380, 20)
        Me.TxtPieces2.TabIndex = 169
        '
        'LblPieces4
        '
        Me.LblPieces4.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces4.Location = New System.Drawing.Point(8, 262)
        Me.LblPieces4.Name = "LblPieces4"
        Me.LblPieces4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces4.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces4.TabIndex = 170
        Me.LblPieces4.Text = "Label1"
        Me.LblPieces4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPieces5
        '
        Me.TxtPieces5.AcceptsReturn = True
        Me.TxtPieces5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces5.Location = New System.Drawing.Point(176, 154)
        Me.TxtPieces5.MaxLength = 12
        Me.TxtPieces5.Name = "TxtPieces5"
        Me.TxtPieces5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces5.Size = New System.Drawing.Size(73, 20)
        Me.TxtPieces5.TabIndex = 132
        '
        'LblPieces7
        '
        Me.LblPieces7.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LblPieces7.Location = New System.Drawing.Point(8, 154)
        Me.LblPieces7.Name = "LblPieces7"
        Me.LblPieces7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces7.Size = New System.Drawing.Size(160, 17)
        Me.LblPieces7.TabIndex = 168
        Me.LblPieces7.Text = "Lbl"
        Me.LblPieces7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'C1Cbo_Dem
        '
        Me.C1Cbo_Dem.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Cbo_Dem.Caption = ""
        Me.C1Cbo_Dem.CaptionHeight = 17
        Me.C1Cbo_Dem.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Cbo_Dem.ColumnCaptionHeight = 17
        Me.C1Cbo_Dem.ColumnFooterHeight = 17
        Me.C1Cbo_Dem.ContentHeight = 15
        Me.C1Cbo_Dem.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Cbo_Dem.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Cbo_Dem.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Cbo_Dem.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Cbo_Dem.EditorHeight = 15
        Me.C1Cbo_Dem.Images.Add(CType(resources.GetObject("C1Cbo_Dem.Images"), System.Drawing.Image))
        Me.C1Cbo_Dem.ItemHeight = 15
        Me.C1Cbo_Dem.Location = New System.Drawing.Point(112, 234)
        Me.C1Cbo_Dem.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Dem.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Dem.MaxLength = 32767
        Me.C1Cbo_Dem.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Dem.Name = "C1Cbo_Dem"
        Me.C1Cbo_Dem.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Dem.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Dem.Size = New System.Drawing.Size(265, 21)
        Me.C1Cbo_Dem.TabIndex = 134
        Me.C1Cbo_Dem.Text = "C1Combo1"
        Me.C1Cbo_Dem.PropBag = resources.GetString("C1Cbo_Dem.PropBag")
        '
        'C1Cbo_Prets
        '
        Me.C1Cbo_Prets.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Cbo_Prets.Caption = ""
        Me.C1Cbo_Prets.CaptionHeight = 17
        Me.C1Cbo_Prets.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Cbo_Prets.ColumnCaptionHeight = 17
        Me.C1Cbo_Prets.ColumnFooterHeight = 17
        Me.C1Cbo_Prets.ContentHeight = 15
        Me.C1Cbo_Prets.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Cbo_Prets.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Cbo_Prets.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Cbo_Prets.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Cbo_Prets.EditorHeight = 15
        Me.C1Cbo_Prets.Images.Add(CType(resources.GetObject("C1Cbo_Prets.Images"), System.Drawing.Image))
        Me.C1Cbo_Prets.ItemHeight = 15
        Me.C1Cbo_Prets.Location = New System.Drawing.Point(112, 88)
        Me.C1Cbo_Prets.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Prets.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Prets.MaxLength = 32767
        Me.C1Cbo_Prets.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Prets.Name = "C1Cbo_Prets"
        Me.C1Cbo_Prets.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Prets.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Prets.Size = New System.Drawing.Size(377, 21)
        Me.C1Cbo_Prets.TabIndex = 141
        Me.C1Cbo_Prets.Text = "C1Combo1"
        Me.C1Cbo_Prets.PropBag = resources.GetString("C1Cbo_Prets.PropBag")
        '
        'TxtTaches4
        '
        Me.TxtTaches4.AcceptsReturn = True
        Me.TxtTaches4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches4.Enabled = False
        Me.TxtTaches4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches4.Location = New System.Drawing.Point(112, 126)
        Me.TxtTaches4.MaxLength = 255
        Me.TxtTaches4.Name = "TxtTaches4"
        Me.TxtTaches4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches4.Size = New System.Drawing.Size(345, 20)
        Me.TxtTaches4.TabIndex = 131
        '
        'CmdFiltre1
        '
        Me.CmdFiltre1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFiltre1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFiltre1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFiltre1.Location = New System.Drawing.Point(464, 126)
        Me.CmdFiltre1.Name = "CmdFiltre1"
        Me.CmdFiltre1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdFiltre1.Size = New System.Drawing.Size(22, 19)
        Me.CmdFiltre1.TabIndex = 130
        Me.CmdFiltre1.Text = "?"
        Me.CmdFiltre1.UseVisualStyleBackColor = False
        '
        'TxtTaches9
        '
        Me.TxtTaches9.AcceptsReturn = True
        Me.TxtTaches9.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches9.Location = New System.Drawing.Point(352, 60)
        Me.TxtTaches9.MaxLength = 255
        Me.TxtTaches9.Name = "TxtTaches9"
        Me.TxtTaches9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches9.Size = New System.Drawing.Size(49, 20)
        Me.TxtTaches9.TabIndex = 119
        '
        'TxtTaches8
        '
        Me.TxtTaches8.AcceptsReturn = True
        Me.TxtTaches8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches8.Enabled = False
        Me.TxtTaches8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches8.Location = New System.Drawing.Point(112, 60)
        Me.TxtTaches8.MaxLength = 255
        Me.TxtTaches8.Name = "TxtTaches8"
        Me.TxtTaches8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches8.Size = New System.Drawing.Size(129, 20)
        Me.TxtTaches8.TabIndex = 118
        '
        'TxtTaches5
        '
        Me.TxtTaches5.AcceptsReturn = True
        Me.TxtTaches5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTaches5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTaches5.Enabled = False
        Me.TxtTaches5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTaches5.Location = New System.Drawing.Point(112, 12)
        Me.TxtTaches5.MaxLength = 50
        Me.TxtTaches5.Name = "TxtTaches5"
        Me.TxtTaches5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTaches5.Size = New System.Drawing.Size(380, 20)
        Me.TxtTaches5.TabIndex = 117
        '
        'CmdMag2
        '
        Me.CmdMag2.BackColor = System.Drawing.SystemColors.Control
        Me.CmdMag2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdMag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdMag2.Location = New System.Drawing.Point(296, 184)
        Me.CmdMag2.Name = "CmdMag2"
        Me.CmdMag2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdMag2.Size = New System.Drawing.Size(19, 21)
        Me.CmdMag2.TabIndex = 133
        Me.CmdMag2.Text = "?"
        Me.CmdMag2.UseVisualStyleBackColor = False
        '
        'TxtMag5
        '
        Me.TxtMag5.AcceptsReturn = True
        Me.TxtMag5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMag5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMag5.Enabled = False
        Me.TxtMag5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMag5.Location = New System.Drawing.Point(112, 208)
        Me.TxtMag5.MaxLength = 80
        Me.TxtMag5.Name = "TxtMag5"
        Me.TxtMag5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMag5.Size = New System.Drawing.Size(177, 20)
        Me.TxtMag5.TabIndex = 115
        '
        'TxtMag4
        '
        Me.TxtMag4.AcceptsReturn = True
        Me.TxtMag4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMag4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMag4.Enabled = False
        Me.TxtMag4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMag4.Location = New System.Drawing.Point(112, 184)
        Me.TxtMag4.MaxLength = 80
        Me.TxtMag4.Name = "TxtMag4"
        Me.TxtMag4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMag4.Size = New System.Drawing.Size(177, 20)
        Me.TxtMag4.TabIndex = 114
        '
        'lblTaches16
        '
        Me.lblTaches16.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches16.Location = New System.Drawing.Point(8, 126)
        Me.lblTaches16.Name = "lblTaches16"
        Me.lblTaches16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches16.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches16.TabIndex = 129
        Me.lblTaches16.Text = "Label1"
        Me.lblTaches16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches15
        '
        Me.lblTaches15.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches15.Location = New System.Drawing.Point(8, 232)
        Me.lblTaches15.Name = "lblTaches15"
        Me.lblTaches15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches15.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches15.TabIndex = 126
        Me.lblTaches15.Text = "Label1"
        Me.lblTaches15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches9
        '
        Me.lblTaches9.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches9.Location = New System.Drawing.Point(8, 86)
        Me.lblTaches9.Name = "lblTaches9"
        Me.lblTaches9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches9.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches9.TabIndex = 125
        Me.lblTaches9.Text = "Label1"
        Me.lblTaches9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches14
        '
        Me.lblTaches14.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches14.Location = New System.Drawing.Point(8, 208)
        Me.lblTaches14.Name = "lblTaches14"
        Me.lblTaches14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches14.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches14.TabIndex = 124
        Me.lblTaches14.Text = "Label1"
        Me.lblTaches14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches13
        '
        Me.lblTaches13.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches13.Location = New System.Drawing.Point(8, 184)
        Me.lblTaches13.Name = "lblTaches13"
        Me.lblTaches13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches13.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches13.TabIndex = 123
        Me.lblTaches13.Text = "Label1"
        Me.lblTaches13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches8
        '
        Me.lblTaches8.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches8.Location = New System.Drawing.Point(248, 60)
        Me.lblTaches8.Name = "lblTaches8"
        Me.lblTaches8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches8.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches8.TabIndex = 122
        Me.lblTaches8.Text = "Label1"
        Me.lblTaches8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches7
        '
        Me.lblTaches7.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches7.Location = New System.Drawing.Point(8, 60)
        Me.lblTaches7.Name = "lblTaches7"
        Me.lblTaches7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches7.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches7.TabIndex = 121
        Me.lblTaches7.Text = "Label1"
        Me.lblTaches7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTaches6
        '
        Me.lblTaches6.BackColor = System.Drawing.Color.Transparent
        Me.lblTaches6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTaches6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTaches6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTaches6.Location = New System.Drawing.Point(8, 12)
        Me.lblTaches6.Name = "lblTaches6"
        Me.lblTaches6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTaches6.Size = New System.Drawing.Size(97, 17)
        Me.lblTaches6.TabIndex = 120
        Me.lblTaches6.Text = "Label1"
        Me.lblTaches6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraEdition1
        '
        Me.FraEdition1.BackColor = System.Drawing.SystemColors.Control
        Me.FraEdition1.Controls.Add(Me.CboEtats)
        Me.FraEdition1.Controls.Add(Me.LblRetour6)
        Me.FraEdition1.Controls.Add(Me.cmdRetour1)
        Me.FraEdition1.Controls.Add(Me.TxtRetour2)
        Me.FraEdition1.Controls.Add(Me.LblRetour2)
        Me.FraEdition1.Controls.Add(Me.TxtRetour8)
        Me.FraEdition1.Controls.Add(Me.LblRetour10)
        Me.FraEdition1.Controls.Add(Me.C1CboRetour)
        Me.FraEdition1.Controls.Add(Me.TxtRetour5)
        Me.FraEdition1.Controls.Add(Me.TxtRetour4)
        Me.FraEdition1.Controls.Add(Me.TxtRetour3)
        Me.FraEdition1.Controls.Add(Me.TxtRetour1)
        Me.FraEdition1.Controls.Add(Me.cmdRetour2)
        Me.FraEdition1.Controls.Add(Me.TxtRetour7)
        Me.FraEdition1.Controls.Add(Me.TxtRetour6)
        Me.FraEdition1.Controls.Add(Me.LblRetour7)
        Me.FraEdition1.Controls.Add(Me.LblRetour5)
        Me.FraEdition1.Controls.Add(Me.LblRetour9)
        Me.FraEdition1.Controls.Add(Me.LblRetour8)
        Me.FraEdition1.Controls.Add(Me.LblRetour4)
        Me.FraEdition1.Controls.Add(Me.LblRetour3)
        Me.FraEdition1.Controls.Add(Me.LblRetour1)
        Me.FraEdition1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraEdition1.Location = New System.Drawing.Point(8, 12)
        Me.FraEdition1.Name = "FraEdition1"
        Me.FraEdition1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraEdition1.Size = New System.Drawing.Size(505, 288)
        Me.FraEdition1.TabIndex = 158
        Me.FraEdition1.TabStop = False
        Me.FraEdition1.Visible = False
        '
        'CboEtats
        '
        Me.CboEtats.Location = New System.Drawing.Point(112, 88)
        Me.CboEtats.Name = "CboEtats"
        Me.CboEtats.Size = New System.Drawing.Size(220, 21)
        Me.CboEtats.TabIndex = 174
        '
        'LblRetour6
        '
        Me.LblRetour6.BackColor = System.Drawing.Color.Transparent
        Me.LblRetour6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetour6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblRetour6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblRetour6.Location = New System.Drawing.Point(8, 124)
        Me.LblRetour6.Name = "LblRetour6"
        Me.LblRetour6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblRetour6.Size = New System.Drawing.Size(97, 17)
        Me.LblRetour6.TabIndex = 173
        Me.LblRetour6.Text = "Label1"
        Me.LblRetour6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdRetour1
        '
        Me.cmdRetour1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRetour1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRetour1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRetour1.Location = New System.Drawing.Point(464, 36)
        Me.cmdRetour1.Name = "cmdRetour1"
        Me.cmdRetour1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRetour1.Size = New System.Drawing.Size(22, 19)
        Me.cmdRetour1.TabIndex = 118
        Me.cmdRetour1.Text = "?"
        Me.cmdRetour1.UseVisualStyleBackColor = False
        '
        'TxtRetour2
        '
        Me.TxtRetour2.AcceptsReturn = True
        Me.TxtRetour2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRetour2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRetour2.Enabled = False
        Me.TxtRetour2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRetour2.Location = New System.Drawing.Point(112, 36)
        Me.TxtRetour2.MaxLength = 50
        Me.TxtRetour2.Name = "TxtRetour2"
        Me.TxtRetour2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRetour2.Size = New System.Drawing.Size(344, 20)
        Me.TxtRetour2.TabIndex = 172
        '
        'LblRetour2
        '
        Me.LblRetour2.BackColor = System.Drawing.Color.Transparent
        Me.LblRetour2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetour2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblRetour2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblRetour2.Location = New System.Drawing.Point(8, 36)
        Me.LblRetour2.Name = "LblRetour2"
        Me.LblRetour2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblRetour2.Size = New System.Drawing.Size(97, 17)
        Me.LblRetour2.TabIndex = 171
        Me.LblRetour2.Text = "Label1"
        Me.LblRetour2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtRetour8
        '
        Me.TxtRetour8.AcceptsReturn = True
        Me.TxtRetour8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRetour8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRetour8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRetour8.Location = New System.Drawing.Point(8, 260)
        Me.TxtRetour8.MaxLength = 255
        Me.TxtRetour8.Name = "TxtRetour8"
        Me.TxtRetour8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRetour8.Size = New System.Drawing.Size(488, 20)
        Me.TxtRetour8.TabIndex = 169
        '
        'LblRetour10
        '
        Me.LblRetour10.BackColor = System.Drawing.Color.Transparent
        Me.LblRetour10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetour10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblRetour10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblRetour10.Location = New System.Drawing.Point(8, 236)
        Me.LblRetour10.Name = "LblRetour10"
        Me.LblRetour10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblRetour10.Size = New System.Drawing.Size(192, 17)
        Me.LblRetour10.TabIndex = 170
        Me.LblRetour10.Text = "Label1"
        Me.LblRetour10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'C1CboRetour
        '
        Me.C1CboRetour.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1CboRetour.Caption = ""
        Me.C1CboRetour.CaptionHeight = 17
        Me.C1CboRetour.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1CboRetour.ColumnCaptionHeight = 17
        Me.C1CboRetour.ColumnFooterHeight = 17
        Me.C1CboRetour.ContentHeight = 15
        Me.C1CboRetour.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1CboRetour.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1CboRetour.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1CboRetour.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1CboRetour.EditorHeight = 15
        Me.C1CboRetour.Images.Add(CType(resources.GetObject("C1CboRetour.Images"), System.Drawing.Image))
        Me.C1CboRetour.ItemHeight = 15
        Me.C1CboRetour.Location = New System.Drawing.Point(112, 122)
        Me.C1CboRetour.MatchEntryTimeout = CType(2000, Long)
        Me.C1CboRetour.MaxDropDownItems = CType(5, Short)
        Me.C1CboRetour.MaxLength = 32767
        Me.C1CboRetour.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1CboRetour.Name = "C1CboRetour"
        Me.C1CboRetour.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1CboRetour.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1CboRetour.Size = New System.Drawing.Size(377, 21)
        Me.C1CboRetour.TabIndex = 141
        Me.C1CboRetour.Text = "C1Combo1"
        Me.C1CboRetour.PropBag = resources.GetString("C1CboRetour.PropBag")
        '
        'TxtRetour5
        '
        Me.TxtRetour5.AcceptsReturn = True
        Me.TxtRetour5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRetour5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRetour5.Enabled = False
        Me.TxtRetour5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRetour5.Location = New System.Drawing.Point(112, 152)
        Me.TxtRetour5.MaxLength = 255
        Me.TxtRetour5.Name = "TxtRetour5"
        Me.TxtRetour5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRetour5.Size = New System.Drawing.Size(345, 20)
        Me.TxtRetour5.TabIndex = 131
        '
        'TxtRetour4
        '
        Me.TxtRetour4.AcceptsReturn = True
        Me.TxtRetour4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRetour4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRetour4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRetour4.Location = New System.Drawing.Point(352, 60)
        Me.TxtRetour4.MaxLength = 255
        Me.TxtRetour4.Name = "TxtRetour4"
        Me.TxtRetour4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRetour4.Size = New System.Drawing.Size(49, 20)
        Me.TxtRetour4.TabIndex = 119
        '
        'TxtRetour3
        '
        Me.TxtRetour3.AcceptsReturn = True
        Me.TxtRetour3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRetour3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRetour3.Enabled = False
        Me.TxtRetour3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRetour3.Location = New System.Drawing.Point(112, 60)
        Me.TxtRetour3.MaxLength = 255
        Me.TxtRetour3.Name = "TxtRetour3"
        Me.TxtRetour3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRetour3.Size = New System.Drawing.Size(129, 20)
        Me.TxtRetour3.TabIndex = 118
        '
        'TxtRetour1
        '
        Me.TxtRetour1.AcceptsReturn = True
        Me.TxtRetour1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRetour1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRetour1.Enabled = False
        Me.TxtRetour1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRetour1.Location = New System.Drawing.Point(112, 12)
        Me.TxtRetour1.MaxLength = 50
        Me.TxtRetour1.Name = "TxtRetour1"
        Me.TxtRetour1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRetour1.Size = New System.Drawing.Size(380, 20)
        Me.TxtRetour1.TabIndex = 117
        '
        'cmdRetour2
        '
        Me.cmdRetour2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRetour2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRetour2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRetour2.Location = New System.Drawing.Point(296, 184)
        Me.cmdRetour2.Name = "cmdRetour2"
        Me.cmdRetour2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRetour2.Size = New System.Drawing.Size(19, 21)
        Me.cmdRetour2.TabIndex = 133
        Me.cmdRetour2.Text = "?"
        Me.cmdRetour2.UseVisualStyleBackColor = False
        '
        'TxtRetour7
        '
        Me.TxtRetour7.AcceptsReturn = True
        Me.TxtRetour7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRetour7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRetour7.Enabled = False
        Me.TxtRetour7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRetour7.Location = New System.Drawing.Point(112, 208)
        Me.TxtRetour7.MaxLength = 80
        Me.TxtRetour7.Name = "TxtRetour7"
        Me.TxtRetour7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRetour7.Size = New System.Drawing.Size(177, 20)
        Me.TxtRetour7.TabIndex = 115
        '
        'TxtRetour6
        '
        Me.TxtRetour6.AcceptsReturn = True
        Me.TxtRetour6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtRetour6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtRetour6.Enabled = False
        Me.TxtRetour6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtRetour6.Location = New System.Drawing.Point(112, 184)
        Me.TxtRetour6.MaxLength = 80
        Me.TxtRetour6.Name = "TxtRetour6"
        Me.TxtRetour6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtRetour6.Size = New System.Drawing.Size(177, 20)
        Me.TxtRetour6.TabIndex = 114
        '
        'LblRetour7
        '
        Me.LblRetour7.BackColor = System.Drawing.Color.Transparent
        Me.LblRetour7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetour7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblRetour7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblRetour7.Location = New System.Drawing.Point(8, 152)
        Me.LblRetour7.Name = "LblRetour7"
        Me.LblRetour7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblRetour7.Size = New System.Drawing.Size(97, 17)
        Me.LblRetour7.TabIndex = 129
        Me.LblRetour7.Text = "Label1"
        Me.LblRetour7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblRetour5
        '
        Me.LblRetour5.BackColor = System.Drawing.Color.Transparent
        Me.LblRetour5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetour5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblRetour5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblRetour5.Location = New System.Drawing.Point(8, 88)
        Me.LblRetour5.Name = "LblRetour5"
        Me.LblRetour5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblRetour5.Size = New System.Drawing.Size(97, 17)
        Me.LblRetour5.TabIndex = 125
        Me.LblRetour5.Text = "Label1"
        Me.LblRetour5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblRetour9
        '
        Me.LblRetour9.BackColor = System.Drawing.Color.Transparent
        Me.LblRetour9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetour9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblRetour9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblRetour9.Location = New System.Drawing.Point(8, 208)
        Me.LblRetour9.Name = "LblRetour9"
        Me.LblRetour9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblRetour9.Size = New System.Drawing.Size(97, 17)
        Me.LblRetour9.TabIndex = 124
        Me.LblRetour9.Text = "Label1"
        Me.LblRetour9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblRetour8
        '
        Me.LblRetour8.BackColor = System.Drawing.Color.Transparent
        Me.LblRetour8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetour8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblRetour8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblRetour8.Location = New System.Drawing.Point(8, 184)
        Me.LblRetour8.Name = "LblRetour8"
        Me.LblRetour8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblRetour8.Size = New System.Drawing.Size(97, 17)
        Me.LblRetour8.TabIndex = 123
        Me.LblRetour8.Text = "Label1"
        Me.LblRetour8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblRetour4
        '
        Me.LblRetour4.BackColor = System.Drawing.Color.Transparent
        Me.LblRetour4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetour4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblRetour4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblRetour4.Location = New System.Drawing.Point(248, 60)
        Me.LblRetour4.Name = "LblRetour4"
        Me.LblRetour4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblRetour4.Size = New System.Drawing.Size(97, 17)
        Me.LblRetour4.TabIndex = 122
        Me.LblRetour4.Text = "Label1"
        Me.LblRetour4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblRetour3
        '
        Me.LblRetour3.BackColor = System.Drawing.Color.Transparent
        Me.LblRetour3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetour3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblRetour3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblRetour3.Location = New System.Drawing.Point(8, 60)
        Me.LblRetour3.Name = "LblRetour3"
        Me.LblRetour3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblRetour3.Size = New System.Drawing.Size(97, 17)
        Me.LblRetour3.TabIndex = 121
        Me.LblRetour3.Text = "Label1"
        Me.LblRetour3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblRetour1
        '
        Me.LblRetour1.BackColor = System.Drawing.Color.Transparent
        Me.LblRetour1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRetour1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblRetour1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblRetour1.Location = New System.Drawing.Point(8, 12)
        Me.LblRetour1.Name = "LblRetour1"
        Me.LblRetour1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblRetour1.Size = New System.Drawing.Size(97, 17)
        Me.LblRetour1.TabIndex = 120
        Me.LblRetour1.Text = "Label1"
        Me.LblRetour1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FrmEditionLigne
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(522, 457)
        Me.ControlBox = False
        Me.Controls.Add(Me.FraEdition3)
        Me.Controls.Add(Me.FraEdition13)
        Me.Controls.Add(Me.FraEdition1)
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.CmdVA1)
        Me.Controls.Add(Me.FraEdition10)
        Me.Controls.Add(Me.FraEdition6)
        Me.Controls.Add(Me.FraEdition4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(8, 8)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEditionLigne"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FraEdition6.ResumeLayout(False)
        Me.FraEdition6.PerformLayout()
        Me.FraEdition3.ResumeLayout(False)
        Me.FraEdition3.PerformLayout()
        CType(Me.C1Cbo_Referent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Cbo_Tiers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraEdition4.ResumeLayout(False)
        Me.FraEdition4.PerformLayout()
        Me.FraEdition10.ResumeLayout(False)
        Me.FraEdition10.PerformLayout()
        Me.FraEdition13.ResumeLayout(False)
        Me.FraEdition13.PerformLayout()
        CType(Me.C1Cbo_Dem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Cbo_Prets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraEdition1.ResumeLayout(False)
        Me.FraEdition1.PerformLayout()
        CType(Me.C1CboRetour, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
