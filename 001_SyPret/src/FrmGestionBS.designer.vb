Partial Class FrmGestionBS
	Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGestionBS))
		Me.FraDetail = New System.Windows.Forms.GroupBox
		Me.C1FGLignes = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.TlbFonctions = New System.Windows.Forms.ToolStrip
		Me._TlbFonctions_Button1 = New System.Windows.Forms.ToolStripButton
		Me.CmdLigne = New System.Windows.Forms.Button
		Me.FraFiltres = New System.Windows.Forms.GroupBox
		Me.C1Cbo_Dem = New C1.Win.C1List.C1Combo
		Me.lblintervenant = New System.Windows.Forms.Label
		Me.C1Cbo_Affaires = New C1.Win.C1List.C1Combo
		Me.TxtNS = New System.Windows.Forms.TextBox
		Me.LblPiece = New System.Windows.Forms.Label
		Me.CmdPiece = New System.Windows.Forms.Button
		Me.TxtPiece = New System.Windows.Forms.TextBox
		Me.ChkEtat3 = New System.Windows.Forms.CheckBox
		Me.ChkEtat2 = New System.Windows.Forms.CheckBox
		Me.ChkEtat1 = New System.Windows.Forms.CheckBox
		Me.ChkEtat0 = New System.Windows.Forms.CheckBox
		Me.TxtDate0 = New System.Windows.Forms.TextBox
		Me.TxtDate1 = New System.Windows.Forms.TextBox
		Me.TxtFiltreVisible = New System.Windows.Forms.TextBox
		Me.CmdFiltre = New System.Windows.Forms.Button
		Me.LblEmpr = New System.Windows.Forms.Label
		Me.LblDate0 = New System.Windows.Forms.Label
		Me.LblDate1 = New System.Windows.Forms.Label
		Me.TlbPrets = New System.Windows.Forms.ToolStrip
		Me.TlbPrets_Button1 = New System.Windows.Forms.ToolStripButton
		Me.sep1 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button3 = New System.Windows.Forms.ToolStripButton
		Me.sep2 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button5 = New System.Windows.Forms.ToolStripButton
		Me.sep3 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button7 = New System.Windows.Forms.ToolStripButton
		Me.sep4 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button9 = New System.Windows.Forms.ToolStripButton
		Me.sep6 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button11 = New System.Windows.Forms.ToolStripButton
		Me.sep7 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button13 = New System.Windows.Forms.ToolStripButton
		Me.sep8 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button14 = New System.Windows.Forms.ToolStripButton
		Me.sep13 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button15 = New System.Windows.Forms.ToolStripButton
		Me.sep9 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button17 = New System.Windows.Forms.ToolStripButton
		Me.sep10 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button19 = New System.Windows.Forms.ToolStripButton
		Me.sep11 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button21 = New System.Windows.Forms.ToolStripButton
		Me.sep12 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button22 = New System.Windows.Forms.ToolStripButton
		Me.sep15 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button23 = New System.Windows.Forms.ToolStripButton
		Me.sep14 = New System.Windows.Forms.ToolStripSeparator
		Me.TlbPrets_Button25 = New System.Windows.Forms.ToolStripButton
		Me.C1FGPrets = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.lblAffaire = New System.Windows.Forms.Label
		Me.FraDetail.SuspendLayout()
		CType(Me.C1FGLignes, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TlbFonctions.SuspendLayout()
		Me.FraFiltres.SuspendLayout()
		CType(Me.C1Cbo_Dem, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.C1Cbo_Affaires, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TlbPrets.SuspendLayout()
		CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'FraDetail
		'
		Me.FraDetail.BackColor = System.Drawing.SystemColors.Control
		Me.FraDetail.Controls.Add(Me.C1FGLignes)
		Me.FraDetail.Controls.Add(Me.TlbFonctions)
		Me.FraDetail.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraDetail.Location = New System.Drawing.Point(24, 412)
		Me.FraDetail.Name = "FraDetail"
		Me.FraDetail.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraDetail.Size = New System.Drawing.Size(753, 184)
		Me.FraDetail.TabIndex = 13
		Me.FraDetail.TabStop = False
		Me.FraDetail.Visible = False
		'
		'C1FGLignes
		'
		Me.C1FGLignes.AutoResize = True
		Me.C1FGLignes.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
		Me.C1FGLignes.ColumnInfo = resources.GetString("C1FGLignes.ColumnInfo")
		Me.C1FGLignes.ExtendLastCol = True
		Me.C1FGLignes.Location = New System.Drawing.Point(0, 8)
		Me.C1FGLignes.Name = "C1FGLignes"
		Me.C1FGLignes.Rows.Count = 1
		Me.C1FGLignes.Rows.DefaultSize = 19
		Me.C1FGLignes.Size = New System.Drawing.Size(752, 128)
		Me.C1FGLignes.TabIndex = 92
		'
		'TlbFonctions
		'
		Me.TlbFonctions.Dock = System.Windows.Forms.DockStyle.None
		Me.TlbFonctions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbFonctions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbFonctions_Button1})
		Me.TlbFonctions.Location = New System.Drawing.Point(4, 140)
		Me.TlbFonctions.Name = "TlbFonctions"
		Me.TlbFonctions.Size = New System.Drawing.Size(26, 25)
		Me.TlbFonctions.TabIndex = 18
		'
		'_TlbFonctions_Button1
		'
		Me._TlbFonctions_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbFonctions_Button1.Name = "_TlbFonctions_Button1"
		Me._TlbFonctions_Button1.Size = New System.Drawing.Size(23, 22)
		Me._TlbFonctions_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'CmdLigne
		'
		Me.CmdLigne.BackColor = System.Drawing.Color.Gold
		Me.CmdLigne.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdLigne.Location = New System.Drawing.Point(0, 182)
		Me.CmdLigne.Name = "CmdLigne"
		Me.CmdLigne.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdLigne.Size = New System.Drawing.Size(25, 25)
		Me.CmdLigne.TabIndex = 12
		Me.CmdLigne.Text = ">>"
		Me.CmdLigne.UseVisualStyleBackColor = False
		'
		'FraFiltres
		'
		Me.FraFiltres.BackColor = System.Drawing.SystemColors.Control
		Me.FraFiltres.Controls.Add(Me.C1Cbo_Dem)
		Me.FraFiltres.Controls.Add(Me.lblintervenant)
		Me.FraFiltres.Controls.Add(Me.C1Cbo_Affaires)
		Me.FraFiltres.Controls.Add(Me.TxtNS)
		Me.FraFiltres.Controls.Add(Me.LblPiece)
		Me.FraFiltres.Controls.Add(Me.CmdPiece)
		Me.FraFiltres.Controls.Add(Me.TxtPiece)
		Me.FraFiltres.Controls.Add(Me.ChkEtat3)
		Me.FraFiltres.Controls.Add(Me.ChkEtat2)
		Me.FraFiltres.Controls.Add(Me.ChkEtat1)
		Me.FraFiltres.Controls.Add(Me.ChkEtat0)
		Me.FraFiltres.Controls.Add(Me.TxtDate0)
		Me.FraFiltres.Controls.Add(Me.TxtDate1)
		Me.FraFiltres.Controls.Add(Me.TxtFiltreVisible)
		Me.FraFiltres.Controls.Add(Me.CmdFiltre)
		Me.FraFiltres.Controls.Add(Me.LblEmpr)
		Me.FraFiltres.Controls.Add(Me.LblDate0)
		Me.FraFiltres.Controls.Add(Me.LblDate1)
		Me.FraFiltres.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraFiltres.Location = New System.Drawing.Point(0, 46)
		Me.FraFiltres.Name = "FraFiltres"
		Me.FraFiltres.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraFiltres.Size = New System.Drawing.Size(859, 112)
		Me.FraFiltres.TabIndex = 0
		Me.FraFiltres.TabStop = False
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
		Me.C1Cbo_Dem.Location = New System.Drawing.Point(710, 75)
		Me.C1Cbo_Dem.MatchEntryTimeout = CType(2000, Long)
		Me.C1Cbo_Dem.MaxDropDownItems = CType(5, Short)
		Me.C1Cbo_Dem.MaxLength = 32767
		Me.C1Cbo_Dem.MouseCursor = System.Windows.Forms.Cursors.Default
		Me.C1Cbo_Dem.Name = "C1Cbo_Dem"
		Me.C1Cbo_Dem.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
		Me.C1Cbo_Dem.RowSubDividerColor = System.Drawing.Color.DarkGray
		Me.C1Cbo_Dem.Size = New System.Drawing.Size(141, 21)
		Me.C1Cbo_Dem.TabIndex = 31
		Me.C1Cbo_Dem.Text = "C1Combo1"
		Me.C1Cbo_Dem.PropBag = resources.GetString("C1Cbo_Dem.PropBag")
		'
		'lblintervenant
		'
		Me.lblintervenant.BackColor = System.Drawing.Color.Transparent
		Me.lblintervenant.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblintervenant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblintervenant.Location = New System.Drawing.Point(574, 75)
		Me.lblintervenant.Name = "lblintervenant"
		Me.lblintervenant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblintervenant.Size = New System.Drawing.Size(128, 17)
		Me.lblintervenant.TabIndex = 30
		Me.lblintervenant.Text = "Label1"
		Me.lblintervenant.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'C1Cbo_Affaires
		'
		Me.C1Cbo_Affaires.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
		Me.C1Cbo_Affaires.Caption = ""
		Me.C1Cbo_Affaires.CaptionHeight = 17
		Me.C1Cbo_Affaires.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.C1Cbo_Affaires.ColumnCaptionHeight = 17
		Me.C1Cbo_Affaires.ColumnFooterHeight = 17
		Me.C1Cbo_Affaires.ContentHeight = 15
		Me.C1Cbo_Affaires.DeadAreaBackColor = System.Drawing.Color.Empty
		Me.C1Cbo_Affaires.EditorBackColor = System.Drawing.SystemColors.Window
		Me.C1Cbo_Affaires.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.C1Cbo_Affaires.EditorForeColor = System.Drawing.SystemColors.WindowText
		Me.C1Cbo_Affaires.EditorHeight = 15
		Me.C1Cbo_Affaires.Images.Add(CType(resources.GetObject("C1Cbo_Affaires.Images"), System.Drawing.Image))
		Me.C1Cbo_Affaires.ItemHeight = 15
		Me.C1Cbo_Affaires.Location = New System.Drawing.Point(708, 42)
		Me.C1Cbo_Affaires.MatchEntryTimeout = CType(2000, Long)
		Me.C1Cbo_Affaires.MaxDropDownItems = CType(5, Short)
		Me.C1Cbo_Affaires.MaxLength = 32767
		Me.C1Cbo_Affaires.MouseCursor = System.Windows.Forms.Cursors.Default
		Me.C1Cbo_Affaires.Name = "C1Cbo_Affaires"
		Me.C1Cbo_Affaires.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
		Me.C1Cbo_Affaires.RowSubDividerColor = System.Drawing.Color.DarkGray
		Me.C1Cbo_Affaires.Size = New System.Drawing.Size(143, 21)
		Me.C1Cbo_Affaires.TabIndex = 29
		Me.C1Cbo_Affaires.Text = "C1Combo1"
		Me.C1Cbo_Affaires.PropBag = resources.GetString("C1Cbo_Affaires.PropBag")
		'
		'TxtNS
		'
		Me.TxtNS.AcceptsReturn = True
		Me.TxtNS.BackColor = System.Drawing.SystemColors.Window
		Me.TxtNS.Enabled = False
		Me.TxtNS.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtNS.Location = New System.Drawing.Point(310, 86)
		Me.TxtNS.MaxLength = 0
		Me.TxtNS.Name = "TxtNS"
		Me.TxtNS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtNS.Size = New System.Drawing.Size(213, 20)
		Me.TxtNS.TabIndex = 28
		Me.TxtNS.Visible = False
		'
		'LblPiece
		'
		Me.LblPiece.BackColor = System.Drawing.Color.Transparent
		Me.LblPiece.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblPiece.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblPiece.Location = New System.Drawing.Point(310, 42)
		Me.LblPiece.Name = "LblPiece"
		Me.LblPiece.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPiece.Size = New System.Drawing.Size(213, 17)
		Me.LblPiece.TabIndex = 27
		Me.LblPiece.Text = "Label1"
		Me.LblPiece.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'CmdPiece
		'
		Me.CmdPiece.BackColor = System.Drawing.SystemColors.Control
		Me.CmdPiece.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdPiece.Location = New System.Drawing.Point(527, 40)
		Me.CmdPiece.Name = "CmdPiece"
		Me.CmdPiece.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdPiece.Size = New System.Drawing.Size(33, 33)
		Me.CmdPiece.TabIndex = 26
		Me.CmdPiece.UseVisualStyleBackColor = False
		'
		'TxtPiece
		'
		Me.TxtPiece.AcceptsReturn = True
		Me.TxtPiece.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPiece.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPiece.Location = New System.Drawing.Point(310, 62)
		Me.TxtPiece.MaxLength = 0
		Me.TxtPiece.Name = "TxtPiece"
		Me.TxtPiece.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPiece.Size = New System.Drawing.Size(213, 20)
		Me.TxtPiece.TabIndex = 25
		'
		'ChkEtat3
		'
		Me.ChkEtat3.BackColor = System.Drawing.SystemColors.Control
		Me.ChkEtat3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkEtat3.Location = New System.Drawing.Point(180, 88)
		Me.ChkEtat3.Name = "ChkEtat3"
		Me.ChkEtat3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkEtat3.Size = New System.Drawing.Size(105, 18)
		Me.ChkEtat3.TabIndex = 19
		Me.ChkEtat3.Text = "Check1"
		Me.ChkEtat3.UseVisualStyleBackColor = False
		'
		'ChkEtat2
		'
		Me.ChkEtat2.BackColor = System.Drawing.SystemColors.Control
		Me.ChkEtat2.Checked = True
		Me.ChkEtat2.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ChkEtat2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkEtat2.Location = New System.Drawing.Point(8, 88)
		Me.ChkEtat2.Name = "ChkEtat2"
		Me.ChkEtat2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkEtat2.Size = New System.Drawing.Size(105, 18)
		Me.ChkEtat2.TabIndex = 11
		Me.ChkEtat2.Text = "Check1"
		Me.ChkEtat2.UseVisualStyleBackColor = False
		'
		'ChkEtat1
		'
		Me.ChkEtat1.BackColor = System.Drawing.SystemColors.Control
		Me.ChkEtat1.Checked = True
		Me.ChkEtat1.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ChkEtat1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkEtat1.Location = New System.Drawing.Point(180, 65)
		Me.ChkEtat1.Name = "ChkEtat1"
		Me.ChkEtat1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkEtat1.Size = New System.Drawing.Size(105, 18)
		Me.ChkEtat1.TabIndex = 10
		Me.ChkEtat1.Text = "Check1"
		Me.ChkEtat1.UseVisualStyleBackColor = False
		'
		'ChkEtat0
		'
		Me.ChkEtat0.BackColor = System.Drawing.SystemColors.Control
		Me.ChkEtat0.Checked = True
		Me.ChkEtat0.CheckState = System.Windows.Forms.CheckState.Checked
		Me.ChkEtat0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkEtat0.Location = New System.Drawing.Point(8, 65)
		Me.ChkEtat0.Name = "ChkEtat0"
		Me.ChkEtat0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkEtat0.Size = New System.Drawing.Size(153, 18)
		Me.ChkEtat0.TabIndex = 9
		Me.ChkEtat0.Text = "Check1"
		Me.ChkEtat0.UseVisualStyleBackColor = False
		'
		'TxtDate0
		'
		Me.TxtDate0.AcceptsReturn = True
		Me.TxtDate0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtDate0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtDate0.Location = New System.Drawing.Point(413, 13)
		Me.TxtDate0.MaxLength = 0
		Me.TxtDate0.Name = "TxtDate0"
		Me.TxtDate0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtDate0.Size = New System.Drawing.Size(65, 20)
		Me.TxtDate0.TabIndex = 6
		Me.TxtDate0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TxtDate1
		'
		Me.TxtDate1.AcceptsReturn = True
		Me.TxtDate1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtDate1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtDate1.Location = New System.Drawing.Point(606, 13)
		Me.TxtDate1.MaxLength = 0
		Me.TxtDate1.Name = "TxtDate1"
		Me.TxtDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtDate1.Size = New System.Drawing.Size(65, 20)
		Me.TxtDate1.TabIndex = 5
		Me.TxtDate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TxtFiltreVisible
		'
		Me.TxtFiltreVisible.AcceptsReturn = True
		Me.TxtFiltreVisible.BackColor = System.Drawing.SystemColors.Window
		Me.TxtFiltreVisible.Enabled = False
		Me.TxtFiltreVisible.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtFiltreVisible.Location = New System.Drawing.Point(8, 39)
		Me.TxtFiltreVisible.MaxLength = 0
		Me.TxtFiltreVisible.Name = "TxtFiltreVisible"
		Me.TxtFiltreVisible.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtFiltreVisible.Size = New System.Drawing.Size(265, 20)
		Me.TxtFiltreVisible.TabIndex = 2
		'
		'CmdFiltre
		'
		Me.CmdFiltre.BackColor = System.Drawing.SystemColors.Control
		Me.CmdFiltre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdFiltre.Location = New System.Drawing.Point(279, 39)
		Me.CmdFiltre.Name = "CmdFiltre"
		Me.CmdFiltre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdFiltre.Size = New System.Drawing.Size(22, 19)
		Me.CmdFiltre.TabIndex = 1
		Me.CmdFiltre.Text = "?"
		Me.CmdFiltre.UseVisualStyleBackColor = False
		'
		'LblEmpr
		'
		Me.LblEmpr.BackColor = System.Drawing.Color.Transparent
		Me.LblEmpr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmpr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmpr.Location = New System.Drawing.Point(8, 16)
		Me.LblEmpr.Name = "LblEmpr"
		Me.LblEmpr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmpr.Size = New System.Drawing.Size(265, 17)
		Me.LblEmpr.TabIndex = 18
		Me.LblEmpr.Text = "Label1"
		Me.LblEmpr.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblDate0
		'
		Me.LblDate0.BackColor = System.Drawing.Color.Transparent
		Me.LblDate0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblDate0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblDate0.Location = New System.Drawing.Point(310, 16)
		Me.LblDate0.Name = "LblDate0"
		Me.LblDate0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDate0.Size = New System.Drawing.Size(97, 17)
		Me.LblDate0.TabIndex = 8
		Me.LblDate0.Text = "Label1"
		Me.LblDate0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblDate1
		'
		Me.LblDate1.BackColor = System.Drawing.Color.Transparent
		Me.LblDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblDate1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblDate1.Location = New System.Drawing.Point(503, 15)
		Me.LblDate1.Name = "LblDate1"
		Me.LblDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDate1.Size = New System.Drawing.Size(97, 17)
		Me.LblDate1.TabIndex = 7
		Me.LblDate1.Text = "Label1"
		Me.LblDate1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TlbPrets
		'
		Me.TlbPrets.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbPrets.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbPrets_Button1, Me.sep1, Me.TlbPrets_Button3, Me.sep2, Me.TlbPrets_Button5, Me.sep3, Me.TlbPrets_Button7, Me.sep4, Me.TlbPrets_Button9, Me.sep6, Me.TlbPrets_Button11, Me.sep7, Me.TlbPrets_Button13, Me.sep8, Me.TlbPrets_Button14, Me.sep13, Me.TlbPrets_Button15, Me.sep9, Me.TlbPrets_Button17, Me.sep10, Me.TlbPrets_Button19, Me.sep11, Me.TlbPrets_Button21, Me.sep12, Me.TlbPrets_Button22, Me.sep15, Me.TlbPrets_Button23, Me.sep14, Me.TlbPrets_Button25})
		Me.TlbPrets.Location = New System.Drawing.Point(0, 0)
		Me.TlbPrets.Name = "TlbPrets"
		Me.TlbPrets.Size = New System.Drawing.Size(975, 25)
		Me.TlbPrets.TabIndex = 14
		'
		'TlbPrets_Button1
		'
		Me.TlbPrets_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button1.Name = "TlbPrets_Button1"
		Me.TlbPrets_Button1.Size = New System.Drawing.Size(23, 22)
		Me.TlbPrets_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'sep1
		'
		Me.sep1.Name = "sep1"
		Me.sep1.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button3
		'
		Me.TlbPrets_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button3.Name = "TlbPrets_Button3"
		Me.TlbPrets_Button3.Size = New System.Drawing.Size(23, 22)
		Me.TlbPrets_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'sep2
		'
		Me.sep2.Name = "sep2"
		Me.sep2.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button5
		'
		Me.TlbPrets_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button5.Name = "TlbPrets_Button5"
		Me.TlbPrets_Button5.Size = New System.Drawing.Size(23, 22)
		Me.TlbPrets_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'sep3
		'
		Me.sep3.Name = "sep3"
		Me.sep3.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button7
		'
		Me.TlbPrets_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button7.Name = "TlbPrets_Button7"
		Me.TlbPrets_Button7.Size = New System.Drawing.Size(23, 22)
		Me.TlbPrets_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'sep4
		'
		Me.sep4.Name = "sep4"
		Me.sep4.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button9
		'
		Me.TlbPrets_Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button9.Name = "TlbPrets_Button9"
		Me.TlbPrets_Button9.Size = New System.Drawing.Size(23, 22)
		Me.TlbPrets_Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'sep6
		'
		Me.sep6.Name = "sep6"
		Me.sep6.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button11
		'
		Me.TlbPrets_Button11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button11.Name = "TlbPrets_Button11"
		Me.TlbPrets_Button11.Size = New System.Drawing.Size(23, 22)
		Me.TlbPrets_Button11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'sep7
		'
		Me.sep7.Name = "sep7"
		Me.sep7.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button13
		'
		Me.TlbPrets_Button13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.TlbPrets_Button13.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button13.Name = "TlbPrets_Button13"
		Me.TlbPrets_Button13.Size = New System.Drawing.Size(23, 22)
		'
		'sep8
		'
		Me.sep8.Name = "sep8"
		Me.sep8.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button14
		'
		Me.TlbPrets_Button14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.TlbPrets_Button14.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button14.Name = "TlbPrets_Button14"
		Me.TlbPrets_Button14.Size = New System.Drawing.Size(23, 22)
		Me.TlbPrets_Button14.Visible = False
		'
		'sep13
		'
		Me.sep13.Name = "sep13"
		Me.sep13.Size = New System.Drawing.Size(6, 25)
		Me.sep13.Visible = False
		'
		'TlbPrets_Button15
		'
		Me.TlbPrets_Button15.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button15.Name = "TlbPrets_Button15"
		Me.TlbPrets_Button15.Size = New System.Drawing.Size(23, 22)
		Me.TlbPrets_Button15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'sep9
		'
		Me.sep9.Name = "sep9"
		Me.sep9.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button17
		'
		Me.TlbPrets_Button17.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button17.Name = "TlbPrets_Button17"
		Me.TlbPrets_Button17.Size = New System.Drawing.Size(23, 22)
		Me.TlbPrets_Button17.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'sep10
		'
		Me.sep10.Name = "sep10"
		Me.sep10.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button19
		'
		Me.TlbPrets_Button19.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button19.Name = "TlbPrets_Button19"
		Me.TlbPrets_Button19.Size = New System.Drawing.Size(23, 22)
		Me.TlbPrets_Button19.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'sep11
		'
		Me.sep11.Name = "sep11"
		Me.sep11.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button21
		'
		Me.TlbPrets_Button21.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button21.Name = "TlbPrets_Button21"
		Me.TlbPrets_Button21.Size = New System.Drawing.Size(23, 22)
		Me.TlbPrets_Button21.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'sep12
		'
		Me.sep12.Name = "sep12"
		Me.sep12.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button22
		'
		Me.TlbPrets_Button22.CheckOnClick = True
		Me.TlbPrets_Button22.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button22.Name = "TlbPrets_Button22"
		Me.TlbPrets_Button22.Size = New System.Drawing.Size(23, 22)
		'
		'sep15
		'
		Me.sep15.Name = "sep15"
		Me.sep15.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button23
		'
		Me.TlbPrets_Button23.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button23.Name = "TlbPrets_Button23"
		Me.TlbPrets_Button23.Size = New System.Drawing.Size(23, 22)
		'
		'sep14
		'
		Me.sep14.Name = "sep14"
		Me.sep14.Size = New System.Drawing.Size(6, 25)
		'
		'TlbPrets_Button25
		'
		Me.TlbPrets_Button25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.TlbPrets_Button25.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.TlbPrets_Button25.Name = "TlbPrets_Button25"
		Me.TlbPrets_Button25.Size = New System.Drawing.Size(23, 22)
		'
		'C1FGPrets
		'
		Me.C1FGPrets.AutoResize = True
		Me.C1FGPrets.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
		Me.C1FGPrets.ColumnInfo = resources.GetString("C1FGPrets.ColumnInfo")
		Me.C1FGPrets.ExtendLastCol = True
		Me.C1FGPrets.Location = New System.Drawing.Point(24, 164)
		Me.C1FGPrets.Name = "C1FGPrets"
		Me.C1FGPrets.Rows.Count = 1
		Me.C1FGPrets.Rows.DefaultSize = 19
		Me.C1FGPrets.Size = New System.Drawing.Size(756, 240)
		Me.C1FGPrets.TabIndex = 96
		'
		'lblAffaire
		'
		Me.lblAffaire.BackColor = System.Drawing.Color.Transparent
		Me.lblAffaire.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAffaire.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblAffaire.Location = New System.Drawing.Point(574, 90)
		Me.lblAffaire.Name = "lblAffaire"
		Me.lblAffaire.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAffaire.Size = New System.Drawing.Size(128, 17)
		Me.lblAffaire.TabIndex = 29
		Me.lblAffaire.Text = "Label1"
		Me.lblAffaire.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'FrmGestionBS
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(975, 608)
		Me.Controls.Add(Me.lblAffaire)
		Me.Controls.Add(Me.C1FGPrets)
		Me.Controls.Add(Me.TlbPrets)
		Me.Controls.Add(Me.FraDetail)
		Me.Controls.Add(Me.CmdLigne)
		Me.Controls.Add(Me.FraFiltres)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "FrmGestionBS"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.FraDetail.ResumeLayout(False)
		Me.FraDetail.PerformLayout()
		CType(Me.C1FGLignes, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TlbFonctions.ResumeLayout(False)
		Me.TlbFonctions.PerformLayout()
		Me.FraFiltres.ResumeLayout(False)
		Me.FraFiltres.PerformLayout()
		CType(Me.C1Cbo_Dem, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.C1Cbo_Affaires, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TlbPrets.ResumeLayout(False)
		Me.TlbPrets.PerformLayout()
		CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
