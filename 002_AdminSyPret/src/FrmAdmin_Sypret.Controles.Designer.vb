Partial Friend Class FrmAdmin_Sypret
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAdmin_Sypret))
		Me.FraMenu5 = New System.Windows.Forms.GroupBox()
		Me.TbsParam = New System.Windows.Forms.TabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.TxtVocab17 = New System.Windows.Forms.TextBox()
		Me.LblVocab17 = New System.Windows.Forms.Label()
		Me.TxtVocab16 = New System.Windows.Forms.TextBox()
		Me.TxtVocab15 = New System.Windows.Forms.TextBox()
		Me.TxtVocab14 = New System.Windows.Forms.TextBox()
		Me.TxtVocab9 = New System.Windows.Forms.TextBox()
		Me.TxtVocab8 = New System.Windows.Forms.TextBox()
		Me.TxtVocab3 = New System.Windows.Forms.TextBox()
		Me.TxtVocab2 = New System.Windows.Forms.TextBox()
		Me.TxtVocab1 = New System.Windows.Forms.TextBox()
		Me.LblVocab16 = New System.Windows.Forms.Label()
		Me.LblVocab15 = New System.Windows.Forms.Label()
		Me.LblVocab14 = New System.Windows.Forms.Label()
		Me.LblVocab9 = New System.Windows.Forms.Label()
		Me.LblVocab8 = New System.Windows.Forms.Label()
		Me.LblVocab3 = New System.Windows.Forms.Label()
		Me.LblVocab2 = New System.Windows.Forms.Label()
		Me.LblVocab1 = New System.Windows.Forms.Label()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me.ChkTarifs = New System.Windows.Forms.CheckBox()
		Me.chkDoublonNS = New System.Windows.Forms.CheckBox()
		Me.CmdXML = New System.Windows.Forms.Button()
		Me.ChkCodesBarres = New System.Windows.Forms.CheckBox()
		Me.cmdDossier = New System.Windows.Forms.Button()
		Me.TxtParam1 = New System.Windows.Forms.TextBox()
		Me.TxtParam0 = New System.Windows.Forms.TextBox()
		Me.LblParam1 = New System.Windows.Forms.Label()
		Me.LblParam0 = New System.Windows.Forms.Label()
		Me.ChkVerifPer = New System.Windows.Forms.CheckBox()
		Me.TabP3 = New System.Windows.Forms.TabPage()
		Me.TxtRel3 = New System.Windows.Forms.TextBox()
		Me.LblTxt3 = New System.Windows.Forms.Label()
		Me.chkRetard = New System.Windows.Forms.CheckBox()
		Me.TxtRel2 = New System.Windows.Forms.TextBox()
		Me.LblTxt2 = New System.Windows.Forms.Label()
		Me.chkJRetour = New System.Windows.Forms.CheckBox()
		Me.TxtRel1 = New System.Windows.Forms.TextBox()
		Me.LblTxt1 = New System.Windows.Forms.Label()
		Me.txtJret = New System.Windows.Forms.TextBox()
		Me.LblNbj = New System.Windows.Forms.Label()
		Me.chkAnticip = New System.Windows.Forms.CheckBox()
		Me.chkRelAuto = New System.Windows.Forms.CheckBox()
		Me.FraMenu4 = New System.Windows.Forms.GroupBox()
		Me.LstvUtil = New System.Windows.Forms.ListView()
		Me._LstvUtil_ColumnHeader_1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me._LstvUtil_ColumnHeader_2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.TlbUtil = New System.Windows.Forms.ToolStrip()
		Me._TlbUtil_Button1 = New System.Windows.Forms.ToolStripButton()
		Me._TlbUtil_Button2 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbUtil_Button3 = New System.Windows.Forms.ToolStripButton()
		Me._TlbUtil_Button4 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbUtil_Button5 = New System.Windows.Forms.ToolStripButton()
		Me.TbsUtil = New System.Windows.Forms.TabControl()
		Me.TabPage4 = New System.Windows.Forms.TabPage()
		Me.FraUtil = New System.Windows.Forms.GroupBox()
		Me.ChkIdUtil3 = New System.Windows.Forms.CheckBox()
		Me.ChkIdUtil1 = New System.Windows.Forms.CheckBox()
		Me.TxtUtil5 = New System.Windows.Forms.TextBox()
		Me.TxtUtil4 = New System.Windows.Forms.TextBox()
		Me.TxtUtil3 = New System.Windows.Forms.TextBox()
		Me.TxtUtil2 = New System.Windows.Forms.TextBox()
		Me.TxtUtil1 = New System.Windows.Forms.TextBox()
		Me.TxtUtil0 = New System.Windows.Forms.TextBox()
		Me.LblUtil5 = New System.Windows.Forms.Label()
		Me.LblUtil4 = New System.Windows.Forms.Label()
		Me.LblUtil3 = New System.Windows.Forms.Label()
		Me.LblUtil2 = New System.Windows.Forms.Label()
		Me.LblUtil1 = New System.Windows.Forms.Label()
		Me.LblUtil0 = New System.Windows.Forms.Label()
		Me.TabPage3 = New System.Windows.Forms.TabPage()
		Me.FraDroitsUtil = New System.Windows.Forms.GroupBox()
		Me.LblExpliq = New System.Windows.Forms.Label()
		Me.LblDroitsM4_0 = New System.Windows.Forms.Label()
		Me.LblDroitsM3_1 = New System.Windows.Forms.Label()
		Me.LblDroitsM3_0 = New System.Windows.Forms.Label()
		Me.LblDroitsM2_1 = New System.Windows.Forms.Label()
		Me.LblDroitsM2_0 = New System.Windows.Forms.Label()
		Me.LblDroitsM1_3 = New System.Windows.Forms.Label()
		Me.LblDroitsM1_2 = New System.Windows.Forms.Label()
		Me.LblDroitsM1_1 = New System.Windows.Forms.Label()
		Me.LblDroitsM1_0 = New System.Windows.Forms.Label()
		Me.FraMenu6 = New System.Windows.Forms.GroupBox()
		Me.TlbCB = New System.Windows.Forms.ToolStrip()
		Me._TlbCB_Button1 = New System.Windows.Forms.ToolStripButton()
		Me._TlbCB_Button2 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbCB_Button3 = New System.Windows.Forms.ToolStripButton()
		Me._TlbCB_Button4 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbCB_Button5 = New System.Windows.Forms.ToolStripButton()
		Me._TlbCB_Button6 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbCB_Button7 = New System.Windows.Forms.ToolStripButton()
		Me.LstvCB = New System.Windows.Forms.ListView()
		Me._LstvCB_ColumnHeader_1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.TbsCB = New System.Windows.Forms.TabControl()
		Me.TabPage5 = New System.Windows.Forms.TabPage()
		Me.FraCB0 = New System.Windows.Forms.GroupBox()
		Me.TxtCB9 = New System.Windows.Forms.TextBox()
		Me.TxtCB8 = New System.Windows.Forms.TextBox()
		Me.TxtCB7 = New System.Windows.Forms.TextBox()
		Me.TxtCB6 = New System.Windows.Forms.TextBox()
		Me.TxtCB5 = New System.Windows.Forms.TextBox()
		Me.TxtCB4 = New System.Windows.Forms.TextBox()
		Me.TxtCB3 = New System.Windows.Forms.TextBox()
		Me.TxtCB2 = New System.Windows.Forms.TextBox()
		Me.TxtCB1 = New System.Windows.Forms.TextBox()
		Me.TxtCB0 = New System.Windows.Forms.TextBox()
		Me.CboPapier = New System.Windows.Forms.ComboBox()
		Me.RdbOrient0 = New System.Windows.Forms.RadioButton()
		Me.RdbOrient1 = New System.Windows.Forms.RadioButton()
		Me.LblCB10 = New System.Windows.Forms.Label()
		Me.LblCB9 = New System.Windows.Forms.Label()
		Me.LblCB8 = New System.Windows.Forms.Label()
		Me.LblCB7 = New System.Windows.Forms.Label()
		Me.LblCB6 = New System.Windows.Forms.Label()
		Me.LblCB5 = New System.Windows.Forms.Label()
		Me.LblCB4 = New System.Windows.Forms.Label()
		Me.LblCB3 = New System.Windows.Forms.Label()
		Me.LblCB2 = New System.Windows.Forms.Label()
		Me.LblCB1 = New System.Windows.Forms.Label()
		Me.LblCB0 = New System.Windows.Forms.Label()
		Me.ImgOrient0 = New System.Windows.Forms.PictureBox()
		Me.ImgOrient1 = New System.Windows.Forms.PictureBox()
		Me.TabPage6 = New System.Windows.Forms.TabPage()
		Me.FraCB1 = New System.Windows.Forms.GroupBox()
		Me.TxtPosition8 = New System.Windows.Forms.TextBox()
		Me.TxtPosition7 = New System.Windows.Forms.TextBox()
		Me.LblPosition8 = New System.Windows.Forms.Label()
		Me.LblPosition7 = New System.Windows.Forms.Label()
		Me.ChkVoir8 = New System.Windows.Forms.CheckBox()
		Me.ChkVoir7 = New System.Windows.Forms.CheckBox()
		Me.RdbCodif1 = New System.Windows.Forms.RadioButton()
		Me.RdbCodif0 = New System.Windows.Forms.RadioButton()
		Me.TxtPosition6 = New System.Windows.Forms.TextBox()
		Me.TxtPosition5 = New System.Windows.Forms.TextBox()
		Me.TxtPosition4 = New System.Windows.Forms.TextBox()
		Me.TxtPosition3 = New System.Windows.Forms.TextBox()
		Me.TxtPosition2 = New System.Windows.Forms.TextBox()
		Me.TxtPosition1 = New System.Windows.Forms.TextBox()
		Me.TxtPosition0 = New System.Windows.Forms.TextBox()
		Me.ChkVoir6 = New System.Windows.Forms.CheckBox()
		Me.ChkVoir5 = New System.Windows.Forms.CheckBox()
		Me.ChkVoir4 = New System.Windows.Forms.CheckBox()
		Me.ChkVoir3 = New System.Windows.Forms.CheckBox()
		Me.ChkVoir2 = New System.Windows.Forms.CheckBox()
		Me.ChkVoir1 = New System.Windows.Forms.CheckBox()
		Me.ChkVoir0 = New System.Windows.Forms.CheckBox()
		Me.TxtCB10 = New System.Windows.Forms.TextBox()
		Me.LblPosition6 = New System.Windows.Forms.Label()
		Me.LblPosition5 = New System.Windows.Forms.Label()
		Me.LblPosition4 = New System.Windows.Forms.Label()
		Me.LblPosition3 = New System.Windows.Forms.Label()
		Me.LblPosition2 = New System.Windows.Forms.Label()
		Me.LblPosition1 = New System.Windows.Forms.Label()
		Me.LblPosition0 = New System.Windows.Forms.Label()
		Me.LblCB11 = New System.Windows.Forms.Label()
		Me.ImlModImp = New System.Windows.Forms.ImageList(Me.components)
		Me.CmdVA1 = New System.Windows.Forms.Button()
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.TlbPrincipale = New System.Windows.Forms.ToolStrip()
		Me._TlbPrincipale_Button1 = New System.Windows.Forms.ToolStripButton()
		Me._TlbPrincipale_Button4 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbPrincipale_Button5 = New System.Windows.Forms.ToolStripButton()
		Me._TlbPrincipale_Button6 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbPrincipale_Button7 = New System.Windows.Forms.ToolStripButton()
		Me._TlbPrincipale_Button8 = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
		Me._TlbPrincipale_Button10 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbPrincipale_Button12 = New System.Windows.Forms.ToolStripButton()
		Me.ComDialogOpen = New System.Windows.Forms.OpenFileDialog()
		Me.FraMenu3 = New System.Windows.Forms.GroupBox()
		Me.RdbMethMess3 = New System.Windows.Forms.RadioButton()
		Me.FraMethMess1 = New System.Windows.Forms.GroupBox()
		Me.TxtEmail11 = New System.Windows.Forms.TextBox()
		Me.LblEmail11 = New System.Windows.Forms.Label()
		Me.TxtEmail10 = New System.Windows.Forms.TextBox()
		Me.TxtEmail9 = New System.Windows.Forms.TextBox()
		Me.TxtEmail8 = New System.Windows.Forms.TextBox()
		Me.TxtEmail7 = New System.Windows.Forms.TextBox()
		Me.TxtEmail6 = New System.Windows.Forms.TextBox()
		Me.TxtEmail5 = New System.Windows.Forms.TextBox()
		Me.LblEmail10 = New System.Windows.Forms.Label()
		Me.LblEmail9 = New System.Windows.Forms.Label()
		Me.LblEmail8 = New System.Windows.Forms.Label()
		Me.LblEmail7 = New System.Windows.Forms.Label()
		Me.LblEmail6 = New System.Windows.Forms.Label()
		Me.LblEmail5 = New System.Windows.Forms.Label()
		Me.TxtEmail4 = New System.Windows.Forms.TextBox()
		Me.LblEmail4 = New System.Windows.Forms.Label()
		Me.FraMethMess0 = New System.Windows.Forms.GroupBox()
		Me.TxtEmail3 = New System.Windows.Forms.TextBox()
		Me.LblEmail3 = New System.Windows.Forms.Label()
		Me.ChkAuth = New System.Windows.Forms.CheckBox()
		Me.TxtEmail2 = New System.Windows.Forms.TextBox()
		Me.LblEmail2 = New System.Windows.Forms.Label()
		Me.TxtEmail1 = New System.Windows.Forms.TextBox()
		Me.TxtEmail0 = New System.Windows.Forms.TextBox()
		Me.LblEmail1 = New System.Windows.Forms.Label()
		Me.LblEmail0 = New System.Windows.Forms.Label()
		Me.RdbMethMess2 = New System.Windows.Forms.RadioButton()
		Me.RdbMethMess1 = New System.Windows.Forms.RadioButton()
		Me.RdbMethMess0 = New System.Windows.Forms.RadioButton()
		Me.FraMenu7 = New System.Windows.Forms.GroupBox()
		Me.FraModImp = New System.Windows.Forms.GroupBox()
		Me.CmdModImp = New System.Windows.Forms.Button()
		Me.TxtModImp1 = New System.Windows.Forms.TextBox()
		Me.TxtModImp0 = New System.Windows.Forms.TextBox()
		Me.RdbModImp1 = New System.Windows.Forms.RadioButton()
		Me.RdbModImp0 = New System.Windows.Forms.RadioButton()
		Me.LblModImp1 = New System.Windows.Forms.Label()
		Me.LblModImp0 = New System.Windows.Forms.Label()
		Me.TrvModImp = New System.Windows.Forms.TreeView()
		Me.TlbModeles = New System.Windows.Forms.ToolStrip()
		Me._TlbModeles_Button1 = New System.Windows.Forms.ToolStripButton()
		Me._TlbModeles_Button2 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbModeles_Button3 = New System.Windows.Forms.ToolStripButton()
		Me._TlbModeles_Button4 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbModeles_Button5 = New System.Windows.Forms.ToolStripButton()
		Me.FraMenu2 = New System.Windows.Forms.GroupBox()
		Me.TxtPurge3 = New System.Windows.Forms.TextBox()
		Me.TxtPurge2 = New System.Windows.Forms.TextBox()
		Me.ChkPurge1 = New System.Windows.Forms.CheckBox()
		Me.ChkPurge0 = New System.Windows.Forms.CheckBox()
		Me.TxtPurge1 = New System.Windows.Forms.TextBox()
		Me.TxtPurge0 = New System.Windows.Forms.TextBox()
		Me.LblPurge1 = New System.Windows.Forms.Label()
		Me.LblPurge0 = New System.Windows.Forms.Label()
		Me.FraMenu1 = New System.Windows.Forms.GroupBox()
		Me.LstvConnections = New System.Windows.Forms.ListView()
		Me._LstvConnections_ColumnHeader_1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me._LstvConnections_ColumnHeader_2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me._LstvConnections_ColumnHeader_3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
		Me.FraMenu0 = New System.Windows.Forms.GroupBox()
		Me.TxtBdd3 = New System.Windows.Forms.TextBox()
		Me.TxtBdd2 = New System.Windows.Forms.TextBox()
		Me.TxtBdd1 = New System.Windows.Forms.TextBox()
		Me.CmdBdd = New System.Windows.Forms.Button()
		Me.TxtBdd0 = New System.Windows.Forms.TextBox()
		Me.lblbdd3 = New System.Windows.Forms.Label()
		Me.lblbdd2 = New System.Windows.Forms.Label()
		Me.lblbdd1 = New System.Windows.Forms.Label()
		Me.lblbdd0 = New System.Windows.Forms.Label()
		Me.chkSignatures = New System.Windows.Forms.CheckBox()
		Me.FraMenu5.SuspendLayout()
		Me.TbsParam.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.TabP3.SuspendLayout()
		Me.FraMenu4.SuspendLayout()
		Me.TlbUtil.SuspendLayout()
		Me.TbsUtil.SuspendLayout()
		Me.TabPage4.SuspendLayout()
		Me.FraUtil.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.FraDroitsUtil.SuspendLayout()
		Me.FraMenu6.SuspendLayout()
		Me.TlbCB.SuspendLayout()
		Me.TbsCB.SuspendLayout()
		Me.TabPage5.SuspendLayout()
		Me.FraCB0.SuspendLayout()
		CType(Me.ImgOrient0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ImgOrient1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage6.SuspendLayout()
		Me.FraCB1.SuspendLayout()
		Me.TlbPrincipale.SuspendLayout()
		Me.FraMenu3.SuspendLayout()
		Me.FraMethMess1.SuspendLayout()
		Me.FraMethMess0.SuspendLayout()
		Me.FraMenu7.SuspendLayout()
		Me.FraModImp.SuspendLayout()
		Me.TlbModeles.SuspendLayout()
		Me.FraMenu2.SuspendLayout()
		Me.FraMenu1.SuspendLayout()
		Me.FraMenu0.SuspendLayout()
		Me.SuspendLayout()
		'
		'FraMenu5
		'
		Me.FraMenu5.BackColor = System.Drawing.SystemColors.Control
		Me.FraMenu5.Controls.Add(Me.TbsParam)
		Me.FraMenu5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraMenu5.Location = New System.Drawing.Point(8, 48)
		Me.FraMenu5.Name = "FraMenu5"
		Me.FraMenu5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraMenu5.Size = New System.Drawing.Size(773, 362)
		Me.FraMenu5.TabIndex = 15
		Me.FraMenu5.TabStop = False
		Me.FraMenu5.Visible = False
		'
		'TbsParam
		'
		Me.TbsParam.Alignment = System.Windows.Forms.TabAlignment.Bottom
		Me.TbsParam.Controls.Add(Me.TabPage1)
		Me.TbsParam.Controls.Add(Me.TabPage2)
		Me.TbsParam.Controls.Add(Me.TabP3)
		Me.TbsParam.Location = New System.Drawing.Point(6, 15)
		Me.TbsParam.Name = "TbsParam"
		Me.TbsParam.SelectedIndex = 0
		Me.TbsParam.Size = New System.Drawing.Size(761, 341)
		Me.TbsParam.TabIndex = 175
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.TxtVocab17)
		Me.TabPage1.Controls.Add(Me.LblVocab17)
		Me.TabPage1.Controls.Add(Me.TxtVocab16)
		Me.TabPage1.Controls.Add(Me.TxtVocab15)
		Me.TabPage1.Controls.Add(Me.TxtVocab14)
		Me.TabPage1.Controls.Add(Me.TxtVocab9)
		Me.TabPage1.Controls.Add(Me.TxtVocab8)
		Me.TabPage1.Controls.Add(Me.TxtVocab3)
		Me.TabPage1.Controls.Add(Me.TxtVocab2)
		Me.TabPage1.Controls.Add(Me.TxtVocab1)
		Me.TabPage1.Controls.Add(Me.LblVocab16)
		Me.TabPage1.Controls.Add(Me.LblVocab15)
		Me.TabPage1.Controls.Add(Me.LblVocab14)
		Me.TabPage1.Controls.Add(Me.LblVocab9)
		Me.TabPage1.Controls.Add(Me.LblVocab8)
		Me.TabPage1.Controls.Add(Me.LblVocab3)
		Me.TabPage1.Controls.Add(Me.LblVocab2)
		Me.TabPage1.Controls.Add(Me.LblVocab1)
		Me.TabPage1.Location = New System.Drawing.Point(4, 4)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(753, 315)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "TabPage1"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'TxtVocab17
		'
		Me.TxtVocab17.AcceptsReturn = True
		Me.TxtVocab17.BackColor = System.Drawing.SystemColors.Window
		Me.TxtVocab17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtVocab17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtVocab17.Location = New System.Drawing.Point(540, 110)
		Me.TxtVocab17.MaxLength = 30
		Me.TxtVocab17.Name = "TxtVocab17"
		Me.TxtVocab17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtVocab17.Size = New System.Drawing.Size(201, 20)
		Me.TxtVocab17.TabIndex = 228
		Me.TxtVocab17.Text = "Text1"
		'
		'LblVocab17
		'
		Me.LblVocab17.BackColor = System.Drawing.Color.Transparent
		Me.LblVocab17.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblVocab17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblVocab17.Location = New System.Drawing.Point(381, 110)
		Me.LblVocab17.Name = "LblVocab17"
		Me.LblVocab17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblVocab17.Size = New System.Drawing.Size(145, 17)
		Me.LblVocab17.TabIndex = 227
		Me.LblVocab17.Text = "Label1"
		'
		'TxtVocab16
		'
		Me.TxtVocab16.AcceptsReturn = True
		Me.TxtVocab16.BackColor = System.Drawing.SystemColors.Window
		Me.TxtVocab16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtVocab16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtVocab16.Location = New System.Drawing.Point(540, 81)
		Me.TxtVocab16.MaxLength = 30
		Me.TxtVocab16.Name = "TxtVocab16"
		Me.TxtVocab16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtVocab16.Size = New System.Drawing.Size(201, 20)
		Me.TxtVocab16.TabIndex = 226
		Me.TxtVocab16.Text = "Text1"
		'
		'TxtVocab15
		'
		Me.TxtVocab15.AcceptsReturn = True
		Me.TxtVocab15.BackColor = System.Drawing.SystemColors.Window
		Me.TxtVocab15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtVocab15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtVocab15.Location = New System.Drawing.Point(540, 52)
		Me.TxtVocab15.MaxLength = 30
		Me.TxtVocab15.Name = "TxtVocab15"
		Me.TxtVocab15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtVocab15.Size = New System.Drawing.Size(201, 20)
		Me.TxtVocab15.TabIndex = 224
		Me.TxtVocab15.Text = "Text1"
		'
		'TxtVocab14
		'
		Me.TxtVocab14.AcceptsReturn = True
		Me.TxtVocab14.BackColor = System.Drawing.SystemColors.Window
		Me.TxtVocab14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtVocab14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtVocab14.Location = New System.Drawing.Point(540, 23)
		Me.TxtVocab14.MaxLength = 30
		Me.TxtVocab14.Name = "TxtVocab14"
		Me.TxtVocab14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtVocab14.Size = New System.Drawing.Size(201, 20)
		Me.TxtVocab14.TabIndex = 222
		Me.TxtVocab14.Text = "Text1"
		'
		'TxtVocab9
		'
		Me.TxtVocab9.AcceptsReturn = True
		Me.TxtVocab9.BackColor = System.Drawing.SystemColors.Window
		Me.TxtVocab9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtVocab9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtVocab9.Location = New System.Drawing.Point(172, 141)
		Me.TxtVocab9.MaxLength = 30
		Me.TxtVocab9.Name = "TxtVocab9"
		Me.TxtVocab9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtVocab9.Size = New System.Drawing.Size(201, 20)
		Me.TxtVocab9.TabIndex = 220
		Me.TxtVocab9.Text = "Text1"
		'
		'TxtVocab8
		'
		Me.TxtVocab8.AcceptsReturn = True
		Me.TxtVocab8.BackColor = System.Drawing.SystemColors.Window
		Me.TxtVocab8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtVocab8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtVocab8.Location = New System.Drawing.Point(172, 110)
		Me.TxtVocab8.MaxLength = 30
		Me.TxtVocab8.Name = "TxtVocab8"
		Me.TxtVocab8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtVocab8.Size = New System.Drawing.Size(201, 20)
		Me.TxtVocab8.TabIndex = 218
		Me.TxtVocab8.Text = "Text1"
		'
		'TxtVocab3
		'
		Me.TxtVocab3.AcceptsReturn = True
		Me.TxtVocab3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtVocab3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtVocab3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtVocab3.Location = New System.Drawing.Point(172, 79)
		Me.TxtVocab3.MaxLength = 30
		Me.TxtVocab3.Name = "TxtVocab3"
		Me.TxtVocab3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtVocab3.Size = New System.Drawing.Size(201, 20)
		Me.TxtVocab3.TabIndex = 216
		Me.TxtVocab3.Text = "Text1"
		'
		'TxtVocab2
		'
		Me.TxtVocab2.AcceptsReturn = True
		Me.TxtVocab2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtVocab2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtVocab2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtVocab2.Location = New System.Drawing.Point(172, 48)
		Me.TxtVocab2.MaxLength = 30
		Me.TxtVocab2.Name = "TxtVocab2"
		Me.TxtVocab2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtVocab2.Size = New System.Drawing.Size(201, 20)
		Me.TxtVocab2.TabIndex = 214
		Me.TxtVocab2.Text = "Text1"
		'
		'TxtVocab1
		'
		Me.TxtVocab1.AcceptsReturn = True
		Me.TxtVocab1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtVocab1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtVocab1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtVocab1.Location = New System.Drawing.Point(172, 20)
		Me.TxtVocab1.MaxLength = 30
		Me.TxtVocab1.Name = "TxtVocab1"
		Me.TxtVocab1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtVocab1.Size = New System.Drawing.Size(201, 20)
		Me.TxtVocab1.TabIndex = 212
		Me.TxtVocab1.Text = "Text1"
		'
		'LblVocab16
		'
		Me.LblVocab16.BackColor = System.Drawing.Color.Transparent
		Me.LblVocab16.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblVocab16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblVocab16.Location = New System.Drawing.Point(381, 81)
		Me.LblVocab16.Name = "LblVocab16"
		Me.LblVocab16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblVocab16.Size = New System.Drawing.Size(145, 17)
		Me.LblVocab16.TabIndex = 225
		Me.LblVocab16.Text = "Label1"
		'
		'LblVocab15
		'
		Me.LblVocab15.BackColor = System.Drawing.Color.Transparent
		Me.LblVocab15.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblVocab15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblVocab15.Location = New System.Drawing.Point(381, 52)
		Me.LblVocab15.Name = "LblVocab15"
		Me.LblVocab15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblVocab15.Size = New System.Drawing.Size(145, 17)
		Me.LblVocab15.TabIndex = 223
		Me.LblVocab15.Text = "Label1"
		'
		'LblVocab14
		'
		Me.LblVocab14.BackColor = System.Drawing.Color.Transparent
		Me.LblVocab14.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblVocab14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblVocab14.Location = New System.Drawing.Point(381, 23)
		Me.LblVocab14.Name = "LblVocab14"
		Me.LblVocab14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblVocab14.Size = New System.Drawing.Size(145, 17)
		Me.LblVocab14.TabIndex = 221
		Me.LblVocab14.Text = "Label1"
		'
		'LblVocab9
		'
		Me.LblVocab9.BackColor = System.Drawing.Color.Transparent
		Me.LblVocab9.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblVocab9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblVocab9.Location = New System.Drawing.Point(7, 144)
		Me.LblVocab9.Name = "LblVocab9"
		Me.LblVocab9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblVocab9.Size = New System.Drawing.Size(145, 17)
		Me.LblVocab9.TabIndex = 219
		Me.LblVocab9.Text = "Label1"
		'
		'LblVocab8
		'
		Me.LblVocab8.BackColor = System.Drawing.Color.Transparent
		Me.LblVocab8.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblVocab8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblVocab8.Location = New System.Drawing.Point(7, 113)
		Me.LblVocab8.Name = "LblVocab8"
		Me.LblVocab8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblVocab8.Size = New System.Drawing.Size(161, 17)
		Me.LblVocab8.TabIndex = 217
		Me.LblVocab8.Text = "Label1"
		'
		'LblVocab3
		'
		Me.LblVocab3.BackColor = System.Drawing.Color.Transparent
		Me.LblVocab3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblVocab3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblVocab3.Location = New System.Drawing.Point(6, 82)
		Me.LblVocab3.Name = "LblVocab3"
		Me.LblVocab3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblVocab3.Size = New System.Drawing.Size(161, 17)
		Me.LblVocab3.TabIndex = 215
		Me.LblVocab3.Text = "Label1"
		'
		'LblVocab2
		'
		Me.LblVocab2.BackColor = System.Drawing.Color.Transparent
		Me.LblVocab2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblVocab2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblVocab2.Location = New System.Drawing.Point(6, 51)
		Me.LblVocab2.Name = "LblVocab2"
		Me.LblVocab2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblVocab2.Size = New System.Drawing.Size(161, 17)
		Me.LblVocab2.TabIndex = 213
		Me.LblVocab2.Text = "Label1"
		'
		'LblVocab1
		'
		Me.LblVocab1.BackColor = System.Drawing.Color.Transparent
		Me.LblVocab1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblVocab1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblVocab1.Location = New System.Drawing.Point(6, 20)
		Me.LblVocab1.Name = "LblVocab1"
		Me.LblVocab1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblVocab1.Size = New System.Drawing.Size(153, 17)
		Me.LblVocab1.TabIndex = 211
		Me.LblVocab1.Text = "Label1"
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.chkSignatures)
		Me.TabPage2.Controls.Add(Me.ChkTarifs)
		Me.TabPage2.Controls.Add(Me.chkDoublonNS)
		Me.TabPage2.Controls.Add(Me.CmdXML)
		Me.TabPage2.Controls.Add(Me.ChkCodesBarres)
		Me.TabPage2.Controls.Add(Me.cmdDossier)
		Me.TabPage2.Controls.Add(Me.TxtParam1)
		Me.TabPage2.Controls.Add(Me.TxtParam0)
		Me.TabPage2.Controls.Add(Me.LblParam1)
		Me.TabPage2.Controls.Add(Me.LblParam0)
		Me.TabPage2.Controls.Add(Me.ChkVerifPer)
		Me.TabPage2.Location = New System.Drawing.Point(4, 4)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Size = New System.Drawing.Size(753, 315)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "TabPage2"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'ChkTarifs
		'
		Me.ChkTarifs.AutoSize = True
		Me.ChkTarifs.Location = New System.Drawing.Point(356, 208)
		Me.ChkTarifs.Name = "ChkTarifs"
		Me.ChkTarifs.Size = New System.Drawing.Size(81, 17)
		Me.ChkTarifs.TabIndex = 227
		Me.ChkTarifs.Text = "CheckBox1"
		Me.ChkTarifs.UseVisualStyleBackColor = True
		'
		'chkDoublonNS
		'
		Me.chkDoublonNS.AutoSize = True
		Me.chkDoublonNS.Location = New System.Drawing.Point(356, 182)
		Me.chkDoublonNS.Name = "chkDoublonNS"
		Me.chkDoublonNS.Size = New System.Drawing.Size(81, 17)
		Me.chkDoublonNS.TabIndex = 225
		Me.chkDoublonNS.Text = "CheckBox1"
		Me.chkDoublonNS.UseVisualStyleBackColor = True
		'
		'CmdXML
		'
		Me.CmdXML.BackColor = System.Drawing.Color.Transparent
		Me.CmdXML.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdXML.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdXML.Location = New System.Drawing.Point(670, 37)
		Me.CmdXML.Name = "CmdXML"
		Me.CmdXML.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdXML.Size = New System.Drawing.Size(49, 42)
		Me.CmdXML.TabIndex = 222
		Me.CmdXML.UseVisualStyleBackColor = False
		'
		'ChkCodesBarres
		'
		Me.ChkCodesBarres.AutoSize = True
		Me.ChkCodesBarres.Location = New System.Drawing.Point(16, 182)
		Me.ChkCodesBarres.Name = "ChkCodesBarres"
		Me.ChkCodesBarres.Size = New System.Drawing.Size(81, 17)
		Me.ChkCodesBarres.TabIndex = 224
		Me.ChkCodesBarres.Text = "CheckBox1"
		Me.ChkCodesBarres.UseVisualStyleBackColor = True
		'
		'cmdDossier
		'
		Me.cmdDossier.Location = New System.Drawing.Point(724, 14)
		Me.cmdDossier.Name = "cmdDossier"
		Me.cmdDossier.Size = New System.Drawing.Size(24, 23)
		Me.cmdDossier.TabIndex = 221
		Me.cmdDossier.Text = "..."
		Me.cmdDossier.UseVisualStyleBackColor = True
		'
		'TxtParam1
		'
		Me.TxtParam1.AcceptsReturn = True
		Me.TxtParam1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtParam1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtParam1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtParam1.Location = New System.Drawing.Point(178, 85)
		Me.TxtParam1.MaxLength = 0
		Me.TxtParam1.Multiline = True
		Me.TxtParam1.Name = "TxtParam1"
		Me.TxtParam1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtParam1.Size = New System.Drawing.Size(554, 90)
		Me.TxtParam1.TabIndex = 223
		Me.TxtParam1.Text = "Text1"
		'
		'TxtParam0
		'
		Me.TxtParam0.AcceptsReturn = True
		Me.TxtParam0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtParam0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtParam0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtParam0.Location = New System.Drawing.Point(180, 16)
		Me.TxtParam0.MaxLength = 255
		Me.TxtParam0.Name = "TxtParam0"
		Me.TxtParam0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtParam0.Size = New System.Drawing.Size(538, 20)
		Me.TxtParam0.TabIndex = 220
		Me.TxtParam0.Text = "Text1"
		'
		'LblParam1
		'
		Me.LblParam1.BackColor = System.Drawing.Color.Transparent
		Me.LblParam1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblParam1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblParam1.Location = New System.Drawing.Point(8, 88)
		Me.LblParam1.Name = "LblParam1"
		Me.LblParam1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblParam1.Size = New System.Drawing.Size(161, 17)
		Me.LblParam1.TabIndex = 221
		Me.LblParam1.Text = "Label1"
		'
		'LblParam0
		'
		Me.LblParam0.BackColor = System.Drawing.Color.Transparent
		Me.LblParam0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblParam0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblParam0.Location = New System.Drawing.Point(8, 16)
		Me.LblParam0.Name = "LblParam0"
		Me.LblParam0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblParam0.Size = New System.Drawing.Size(153, 17)
		Me.LblParam0.TabIndex = 219
		Me.LblParam0.Text = "Label1"
		'
		'ChkVerifPer
		'
		Me.ChkVerifPer.AutoSize = True
		Me.ChkVerifPer.Location = New System.Drawing.Point(16, 208)
		Me.ChkVerifPer.Name = "ChkVerifPer"
		Me.ChkVerifPer.Size = New System.Drawing.Size(81, 17)
		Me.ChkVerifPer.TabIndex = 226
		Me.ChkVerifPer.Text = "CheckBox1"
		Me.ChkVerifPer.UseVisualStyleBackColor = True
		'
		'TabP3
		'
		Me.TabP3.Controls.Add(Me.TxtRel3)
		Me.TabP3.Controls.Add(Me.LblTxt3)
		Me.TabP3.Controls.Add(Me.chkRetard)
		Me.TabP3.Controls.Add(Me.TxtRel2)
		Me.TabP3.Controls.Add(Me.LblTxt2)
		Me.TabP3.Controls.Add(Me.chkJRetour)
		Me.TabP3.Controls.Add(Me.TxtRel1)
		Me.TabP3.Controls.Add(Me.LblTxt1)
		Me.TabP3.Controls.Add(Me.txtJret)
		Me.TabP3.Controls.Add(Me.LblNbj)
		Me.TabP3.Controls.Add(Me.chkAnticip)
		Me.TabP3.Controls.Add(Me.chkRelAuto)
		Me.TabP3.Location = New System.Drawing.Point(4, 4)
		Me.TabP3.Name = "TabP3"
		Me.TabP3.Padding = New System.Windows.Forms.Padding(3)
		Me.TabP3.Size = New System.Drawing.Size(753, 315)
		Me.TabP3.TabIndex = 2
		Me.TabP3.Text = "TabP3"
		Me.TabP3.UseVisualStyleBackColor = True
		'
		'TxtRel3
		'
		Me.TxtRel3.Location = New System.Drawing.Point(294, 196)
		Me.TxtRel3.MaxLength = 255
		Me.TxtRel3.Multiline = True
		Me.TxtRel3.Name = "TxtRel3"
		Me.TxtRel3.Size = New System.Drawing.Size(411, 62)
		Me.TxtRel3.TabIndex = 236
		'
		'LblTxt3
		'
		Me.LblTxt3.AutoSize = True
		Me.LblTxt3.Location = New System.Drawing.Point(235, 193)
		Me.LblTxt3.Name = "LblTxt3"
		Me.LblTxt3.Size = New System.Drawing.Size(50, 13)
		Me.LblTxt3.TabIndex = 235
		Me.LblTxt3.Text = "Message"
		'
		'chkRetard
		'
		Me.chkRetard.AutoSize = True
		Me.chkRetard.Location = New System.Drawing.Point(39, 191)
		Me.chkRetard.Name = "chkRetard"
		Me.chkRetard.Size = New System.Drawing.Size(81, 17)
		Me.chkRetard.TabIndex = 234
		Me.chkRetard.Text = "CheckBox2"
		Me.chkRetard.UseVisualStyleBackColor = True
		'
		'TxtRel2
		'
		Me.TxtRel2.Location = New System.Drawing.Point(294, 119)
		Me.TxtRel2.MaxLength = 255
		Me.TxtRel2.Multiline = True
		Me.TxtRel2.Name = "TxtRel2"
		Me.TxtRel2.Size = New System.Drawing.Size(411, 62)
		Me.TxtRel2.TabIndex = 233
		'
		'LblTxt2
		'
		Me.LblTxt2.AutoSize = True
		Me.LblTxt2.Location = New System.Drawing.Point(235, 118)
		Me.LblTxt2.Name = "LblTxt2"
		Me.LblTxt2.Size = New System.Drawing.Size(50, 13)
		Me.LblTxt2.TabIndex = 232
		Me.LblTxt2.Text = "Message"
		'
		'chkJRetour
		'
		Me.chkJRetour.AutoSize = True
		Me.chkJRetour.Location = New System.Drawing.Point(39, 117)
		Me.chkJRetour.Name = "chkJRetour"
		Me.chkJRetour.Size = New System.Drawing.Size(81, 17)
		Me.chkJRetour.TabIndex = 231
		Me.chkJRetour.Text = "CheckBox2"
		Me.chkJRetour.UseVisualStyleBackColor = True
		'
		'TxtRel1
		'
		Me.TxtRel1.Location = New System.Drawing.Point(294, 40)
		Me.TxtRel1.MaxLength = 255
		Me.TxtRel1.Multiline = True
		Me.TxtRel1.Name = "TxtRel1"
		Me.TxtRel1.Size = New System.Drawing.Size(411, 62)
		Me.TxtRel1.TabIndex = 230
		'
		'LblTxt1
		'
		Me.LblTxt1.AutoSize = True
		Me.LblTxt1.Location = New System.Drawing.Point(235, 36)
		Me.LblTxt1.Name = "LblTxt1"
		Me.LblTxt1.Size = New System.Drawing.Size(50, 13)
		Me.LblTxt1.TabIndex = 229
		Me.LblTxt1.Text = "Message"
		'
		'txtJret
		'
		Me.txtJret.Location = New System.Drawing.Point(126, 63)
		Me.txtJret.Name = "txtJret"
		Me.txtJret.Size = New System.Drawing.Size(22, 20)
		Me.txtJret.TabIndex = 228
		'
		'LblNbj
		'
		Me.LblNbj.AutoSize = True
		Me.LblNbj.Location = New System.Drawing.Point(62, 64)
		Me.LblNbj.Name = "LblNbj"
		Me.LblNbj.Size = New System.Drawing.Size(46, 13)
		Me.LblNbj.TabIndex = 227
		Me.LblNbj.Text = "Nb jours"
		'
		'chkAnticip
		'
		Me.chkAnticip.AutoSize = True
		Me.chkAnticip.Location = New System.Drawing.Point(39, 36)
		Me.chkAnticip.Name = "chkAnticip"
		Me.chkAnticip.Size = New System.Drawing.Size(81, 17)
		Me.chkAnticip.TabIndex = 226
		Me.chkAnticip.Text = "CheckBox1"
		Me.chkAnticip.UseVisualStyleBackColor = True
		'
		'chkRelAuto
		'
		Me.chkRelAuto.AutoSize = True
		Me.chkRelAuto.Location = New System.Drawing.Point(15, 11)
		Me.chkRelAuto.Name = "chkRelAuto"
		Me.chkRelAuto.Size = New System.Drawing.Size(81, 17)
		Me.chkRelAuto.TabIndex = 225
		Me.chkRelAuto.Text = "CheckBox1"
		Me.chkRelAuto.UseVisualStyleBackColor = True
		'
		'FraMenu4
		'
		Me.FraMenu4.BackColor = System.Drawing.SystemColors.Control
		Me.FraMenu4.Controls.Add(Me.LstvUtil)
		Me.FraMenu4.Controls.Add(Me.TlbUtil)
		Me.FraMenu4.Controls.Add(Me.TbsUtil)
		Me.FraMenu4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraMenu4.Location = New System.Drawing.Point(8, 48)
		Me.FraMenu4.Name = "FraMenu4"
		Me.FraMenu4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraMenu4.Size = New System.Drawing.Size(777, 337)
		Me.FraMenu4.TabIndex = 13
		Me.FraMenu4.TabStop = False
		Me.FraMenu4.Visible = False
		'
		'LstvUtil
		'
		Me.LstvUtil.BackColor = System.Drawing.SystemColors.Window
		Me.LstvUtil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LstvUtil.Columns.AddRange(New System.Windows.Forms.ColumnHeader(){Me._LstvUtil_ColumnHeader_1, Me._LstvUtil_ColumnHeader_2})
		Me.LstvUtil.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LstvUtil.FullRowSelect = True
		Me.LstvUtil.HideSelection = False
		Me.LstvUtil.Location = New System.Drawing.Point(8, 16)
		Me.LstvUtil.Name = "LstvUtil"
		Me.LstvUtil.Size = New System.Drawing.Size(226, 313)
		Me.LstvUtil.TabIndex = 0
		Me.LstvUtil.UseCompatibleStateImageBehavior = False
		Me.LstvUtil.View = System.Windows.Forms.View.Details
		'
		'_LstvUtil_ColumnHeader_1
		'
		Me._LstvUtil_ColumnHeader_1.Width = 125
		'
		'_LstvUtil_ColumnHeader_2
		'
		Me._LstvUtil_ColumnHeader_2.Width = 170
		'
		'TlbUtil
		'
		Me.TlbUtil.BackColor = System.Drawing.SystemColors.Control
		Me.TlbUtil.Dock = System.Windows.Forms.DockStyle.None
		Me.TlbUtil.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbUtil.ImageScalingSize = New System.Drawing.Size(32, 32)
		Me.TlbUtil.Items.AddRange(New System.Windows.Forms.ToolStripItem(){Me._TlbUtil_Button1, Me._TlbUtil_Button2, Me._TlbUtil_Button3, Me._TlbUtil_Button4, Me._TlbUtil_Button5})
		Me.TlbUtil.Location = New System.Drawing.Point(240, 284)
		Me.TlbUtil.MinimumSize = New System.Drawing.Size(0, 42)
		Me.TlbUtil.Name = "TlbUtil"
		Me.TlbUtil.Size = New System.Drawing.Size(84, 42)
		Me.TlbUtil.TabIndex = 41
		'
		'_TlbUtil_Button1
		'
		Me._TlbUtil_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbUtil_Button1.Name = "_TlbUtil_Button1"
		Me._TlbUtil_Button1.Size = New System.Drawing.Size(23, 39)
		Me._TlbUtil_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbUtil_Button2
		'
		Me._TlbUtil_Button2.Name = "_TlbUtil_Button2"
		Me._TlbUtil_Button2.Size = New System.Drawing.Size(6, 42)
		'
		'_TlbUtil_Button3
		'
		Me._TlbUtil_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbUtil_Button3.Name = "_TlbUtil_Button3"
		Me._TlbUtil_Button3.Size = New System.Drawing.Size(23, 39)
		Me._TlbUtil_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbUtil_Button4
		'
		Me._TlbUtil_Button4.Name = "_TlbUtil_Button4"
		Me._TlbUtil_Button4.Size = New System.Drawing.Size(6, 42)
		'
		'_TlbUtil_Button5
		'
		Me._TlbUtil_Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbUtil_Button5.Name = "_TlbUtil_Button5"
		Me._TlbUtil_Button5.Size = New System.Drawing.Size(23, 39)
		Me._TlbUtil_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'TbsUtil
		'
		Me.TbsUtil.Alignment = System.Windows.Forms.TabAlignment.Bottom
		Me.TbsUtil.Controls.Add(Me.TabPage4)
		Me.TbsUtil.Controls.Add(Me.TabPage3)
		Me.TbsUtil.Location = New System.Drawing.Point(244, 8)
		Me.TbsUtil.Name = "TbsUtil"
		Me.TbsUtil.SelectedIndex = 0
		Me.TbsUtil.Size = New System.Drawing.Size(524, 265)
		Me.TbsUtil.TabIndex = 43
		'
		'TabPage4
		'
		Me.TabPage4.Controls.Add(Me.FraUtil)
		Me.TabPage4.Location = New System.Drawing.Point(4, 4)
		Me.TabPage4.Name = "TabPage4"
		Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage4.Size = New System.Drawing.Size(516, 239)
		Me.TabPage4.TabIndex = 1
		Me.TabPage4.Text = "TabPage4"
		Me.TabPage4.UseVisualStyleBackColor = True
		'
		'FraUtil
		'
		Me.FraUtil.BackColor = System.Drawing.SystemColors.Control
		Me.FraUtil.Controls.Add(Me.ChkIdUtil3)
		Me.FraUtil.Controls.Add(Me.ChkIdUtil1)
		Me.FraUtil.Controls.Add(Me.TxtUtil5)
		Me.FraUtil.Controls.Add(Me.TxtUtil4)
		Me.FraUtil.Controls.Add(Me.TxtUtil3)
		Me.FraUtil.Controls.Add(Me.TxtUtil2)
		Me.FraUtil.Controls.Add(Me.TxtUtil1)
		Me.FraUtil.Controls.Add(Me.TxtUtil0)
		Me.FraUtil.Controls.Add(Me.LblUtil5)
		Me.FraUtil.Controls.Add(Me.LblUtil4)
		Me.FraUtil.Controls.Add(Me.LblUtil3)
		Me.FraUtil.Controls.Add(Me.LblUtil2)
		Me.FraUtil.Controls.Add(Me.LblUtil1)
		Me.FraUtil.Controls.Add(Me.LblUtil0)
		Me.FraUtil.Enabled = False
		Me.FraUtil.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraUtil.Location = New System.Drawing.Point(0, 0)
		Me.FraUtil.Name = "FraUtil"
		Me.FraUtil.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraUtil.Size = New System.Drawing.Size(513, 233)
		Me.FraUtil.TabIndex = 26
		Me.FraUtil.TabStop = False
		'
		'ChkIdUtil3
		'
		Me.ChkIdUtil3.BackColor = System.Drawing.SystemColors.Control
		Me.ChkIdUtil3.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkIdUtil3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkIdUtil3.Location = New System.Drawing.Point(8, 168)
		Me.ChkIdUtil3.Name = "ChkIdUtil3"
		Me.ChkIdUtil3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkIdUtil3.Size = New System.Drawing.Size(241, 17)
		Me.ChkIdUtil3.TabIndex = 67
		Me.ChkIdUtil3.Text = "Check1"
		Me.ChkIdUtil3.UseVisualStyleBackColor = False
		'
		'ChkIdUtil1
		'
		Me.ChkIdUtil1.BackColor = System.Drawing.SystemColors.Control
		Me.ChkIdUtil1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkIdUtil1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkIdUtil1.Location = New System.Drawing.Point(8, 144)
		Me.ChkIdUtil1.Name = "ChkIdUtil1"
		Me.ChkIdUtil1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkIdUtil1.Size = New System.Drawing.Size(217, 17)
		Me.ChkIdUtil1.TabIndex = 66
		Me.ChkIdUtil1.Text = "Check1"
		Me.ChkIdUtil1.UseVisualStyleBackColor = False
		'
		'TxtUtil5
		'
		Me.TxtUtil5.AcceptsReturn = True
		Me.TxtUtil5.BackColor = System.Drawing.SystemColors.Window
		Me.TxtUtil5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtUtil5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtUtil5.Location = New System.Drawing.Point(112, 112)
		Me.TxtUtil5.MaxLength = 0
		Me.TxtUtil5.Name = "TxtUtil5"
		Me.TxtUtil5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtUtil5.Size = New System.Drawing.Size(233, 20)
		Me.TxtUtil5.TabIndex = 32
		'
		'TxtUtil4
		'
		Me.TxtUtil4.AcceptsReturn = True
		Me.TxtUtil4.BackColor = System.Drawing.SystemColors.Window
		Me.TxtUtil4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtUtil4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtUtil4.Location = New System.Drawing.Point(360, 88)
		Me.TxtUtil4.MaxLength = 0
		Me.TxtUtil4.Name = "TxtUtil4"
		Me.TxtUtil4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtUtil4.Size = New System.Drawing.Size(145, 20)
		Me.TxtUtil4.TabIndex = 31
		'
		'TxtUtil3
		'
		Me.TxtUtil3.AcceptsReturn = True
		Me.TxtUtil3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtUtil3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtUtil3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtUtil3.Location = New System.Drawing.Point(112, 88)
		Me.TxtUtil3.MaxLength = 0
		Me.TxtUtil3.Name = "TxtUtil3"
		Me.TxtUtil3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtUtil3.Size = New System.Drawing.Size(145, 20)
		Me.TxtUtil3.TabIndex = 30
		'
		'TxtUtil2
		'
		Me.TxtUtil2.AcceptsReturn = True
		Me.TxtUtil2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtUtil2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtUtil2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtUtil2.Location = New System.Drawing.Point(112, 64)
		Me.TxtUtil2.MaxLength = 15
		Me.TxtUtil2.Name = "TxtUtil2"
		Me.TxtUtil2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtUtil2.Size = New System.Drawing.Size(233, 20)
		Me.TxtUtil2.TabIndex = 29
		'
		'TxtUtil1
		'
		Me.TxtUtil1.AcceptsReturn = True
		Me.TxtUtil1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtUtil1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtUtil1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtUtil1.Location = New System.Drawing.Point(112, 40)
		Me.TxtUtil1.MaxLength = 20
		Me.TxtUtil1.Name = "TxtUtil1"
		Me.TxtUtil1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtUtil1.Size = New System.Drawing.Size(233, 20)
		Me.TxtUtil1.TabIndex = 28
		'
		'TxtUtil0
		'
		Me.TxtUtil0.AcceptsReturn = True
		Me.TxtUtil0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtUtil0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtUtil0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtUtil0.Location = New System.Drawing.Point(112, 16)
		Me.TxtUtil0.MaxLength = 30
		Me.TxtUtil0.Name = "TxtUtil0"
		Me.TxtUtil0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtUtil0.Size = New System.Drawing.Size(233, 20)
		Me.TxtUtil0.TabIndex = 27
		'
		'LblUtil5
		'
		Me.LblUtil5.BackColor = System.Drawing.SystemColors.Control
		Me.LblUtil5.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblUtil5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblUtil5.Location = New System.Drawing.Point(8, 112)
		Me.LblUtil5.Name = "LblUtil5"
		Me.LblUtil5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblUtil5.Size = New System.Drawing.Size(97, 17)
		Me.LblUtil5.TabIndex = 40
		Me.LblUtil5.Text = "Label1"
		'
		'LblUtil4
		'
		Me.LblUtil4.BackColor = System.Drawing.SystemColors.Control
		Me.LblUtil4.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblUtil4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblUtil4.Location = New System.Drawing.Point(264, 88)
		Me.LblUtil4.Name = "LblUtil4"
		Me.LblUtil4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblUtil4.Size = New System.Drawing.Size(89, 17)
		Me.LblUtil4.TabIndex = 39
		Me.LblUtil4.Text = "Label1"
		'
		'LblUtil3
		'
		Me.LblUtil3.BackColor = System.Drawing.SystemColors.Control
		Me.LblUtil3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblUtil3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblUtil3.Location = New System.Drawing.Point(8, 88)
		Me.LblUtil3.Name = "LblUtil3"
		Me.LblUtil3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblUtil3.Size = New System.Drawing.Size(97, 17)
		Me.LblUtil3.TabIndex = 38
		Me.LblUtil3.Text = "Label1"
		'
		'LblUtil2
		'
		Me.LblUtil2.BackColor = System.Drawing.SystemColors.Control
		Me.LblUtil2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblUtil2.ForeColor = System.Drawing.Color.Blue
		Me.LblUtil2.Location = New System.Drawing.Point(8, 64)
		Me.LblUtil2.Name = "LblUtil2"
		Me.LblUtil2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblUtil2.Size = New System.Drawing.Size(113, 17)
		Me.LblUtil2.TabIndex = 37
		Me.LblUtil2.Text = "Label1"
		'
		'LblUtil1
		'
		Me.LblUtil1.BackColor = System.Drawing.SystemColors.Control
		Me.LblUtil1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblUtil1.ForeColor = System.Drawing.Color.Blue
		Me.LblUtil1.Location = New System.Drawing.Point(8, 40)
		Me.LblUtil1.Name = "LblUtil1"
		Me.LblUtil1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblUtil1.Size = New System.Drawing.Size(113, 17)
		Me.LblUtil1.TabIndex = 36
		Me.LblUtil1.Text = "Label1"
		'
		'LblUtil0
		'
		Me.LblUtil0.BackColor = System.Drawing.SystemColors.Control
		Me.LblUtil0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblUtil0.ForeColor = System.Drawing.Color.Blue
		Me.LblUtil0.Location = New System.Drawing.Point(8, 16)
		Me.LblUtil0.Name = "LblUtil0"
		Me.LblUtil0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblUtil0.Size = New System.Drawing.Size(97, 17)
		Me.LblUtil0.TabIndex = 35
		Me.LblUtil0.Text = "Label1"
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.FraDroitsUtil)
		Me.TabPage3.Location = New System.Drawing.Point(4, 4)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage3.Size = New System.Drawing.Size(516, 239)
		Me.TabPage3.TabIndex = 0
		Me.TabPage3.Text = "TabPage3"
		Me.TabPage3.UseVisualStyleBackColor = True
		'
		'FraDroitsUtil
		'
		Me.FraDroitsUtil.BackColor = System.Drawing.SystemColors.Control
		Me.FraDroitsUtil.Controls.Add(Me.LblExpliq)
		Me.FraDroitsUtil.Controls.Add(Me.LblDroitsM4_0)
		Me.FraDroitsUtil.Controls.Add(Me.LblDroitsM3_1)
		Me.FraDroitsUtil.Controls.Add(Me.LblDroitsM3_0)
		Me.FraDroitsUtil.Controls.Add(Me.LblDroitsM2_1)
		Me.FraDroitsUtil.Controls.Add(Me.LblDroitsM2_0)
		Me.FraDroitsUtil.Controls.Add(Me.LblDroitsM1_3)
		Me.FraDroitsUtil.Controls.Add(Me.LblDroitsM1_2)
		Me.FraDroitsUtil.Controls.Add(Me.LblDroitsM1_1)
		Me.FraDroitsUtil.Controls.Add(Me.LblDroitsM1_0)
		Me.FraDroitsUtil.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraDroitsUtil.Location = New System.Drawing.Point(0, 0)
		Me.FraDroitsUtil.Name = "FraDroitsUtil"
		Me.FraDroitsUtil.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraDroitsUtil.Size = New System.Drawing.Size(513, 236)
		Me.FraDroitsUtil.TabIndex = 42
		Me.FraDroitsUtil.TabStop = False
		'
		'LblExpliq
		'
		Me.LblExpliq.AutoSize = True
		Me.LblExpliq.Location = New System.Drawing.Point(13, 212)
		Me.LblExpliq.Name = "LblExpliq"
		Me.LblExpliq.Size = New System.Drawing.Size(39, 13)
		Me.LblExpliq.TabIndex = 108
		Me.LblExpliq.Text = "Label1"
		'
		'LblDroitsM4_0
		'
		Me.LblDroitsM4_0.BackColor = System.Drawing.SystemColors.Control
		Me.LblDroitsM4_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDroitsM4_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDroitsM4_0.Location = New System.Drawing.Point(6, 148)
		Me.LblDroitsM4_0.Name = "LblDroitsM4_0"
		Me.LblDroitsM4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDroitsM4_0.Size = New System.Drawing.Size(120, 17)
		Me.LblDroitsM4_0.TabIndex = 107
		Me.LblDroitsM4_0.Text = "Label1"
		Me.LblDroitsM4_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblDroitsM3_1
		'
		Me.LblDroitsM3_1.BackColor = System.Drawing.SystemColors.Control
		Me.LblDroitsM3_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDroitsM3_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDroitsM3_1.Location = New System.Drawing.Point(138, 103)
		Me.LblDroitsM3_1.Name = "LblDroitsM3_1"
		Me.LblDroitsM3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDroitsM3_1.Size = New System.Drawing.Size(120, 17)
		Me.LblDroitsM3_1.TabIndex = 106
		Me.LblDroitsM3_1.Text = "Label1"
		Me.LblDroitsM3_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblDroitsM3_0
		'
		Me.LblDroitsM3_0.BackColor = System.Drawing.SystemColors.Control
		Me.LblDroitsM3_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDroitsM3_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDroitsM3_0.Location = New System.Drawing.Point(6, 103)
		Me.LblDroitsM3_0.Name = "LblDroitsM3_0"
		Me.LblDroitsM3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDroitsM3_0.Size = New System.Drawing.Size(120, 17)
		Me.LblDroitsM3_0.TabIndex = 105
		Me.LblDroitsM3_0.Text = "Label1"
		Me.LblDroitsM3_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblDroitsM2_1
		'
		Me.LblDroitsM2_1.BackColor = System.Drawing.SystemColors.Control
		Me.LblDroitsM2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDroitsM2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDroitsM2_1.Location = New System.Drawing.Point(138, 58)
		Me.LblDroitsM2_1.Name = "LblDroitsM2_1"
		Me.LblDroitsM2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDroitsM2_1.Size = New System.Drawing.Size(120, 17)
		Me.LblDroitsM2_1.TabIndex = 104
		Me.LblDroitsM2_1.Text = "Label1"
		Me.LblDroitsM2_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblDroitsM2_0
		'
		Me.LblDroitsM2_0.BackColor = System.Drawing.SystemColors.Control
		Me.LblDroitsM2_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDroitsM2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDroitsM2_0.Location = New System.Drawing.Point(6, 59)
		Me.LblDroitsM2_0.Name = "LblDroitsM2_0"
		Me.LblDroitsM2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDroitsM2_0.Size = New System.Drawing.Size(120, 17)
		Me.LblDroitsM2_0.TabIndex = 103
		Me.LblDroitsM2_0.Text = "Label1"
		Me.LblDroitsM2_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblDroitsM1_3
		'
		Me.LblDroitsM1_3.BackColor = System.Drawing.SystemColors.Control
		Me.LblDroitsM1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDroitsM1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDroitsM1_3.Location = New System.Drawing.Point(390, 20)
		Me.LblDroitsM1_3.Name = "LblDroitsM1_3"
		Me.LblDroitsM1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDroitsM1_3.Size = New System.Drawing.Size(120, 17)
		Me.LblDroitsM1_3.TabIndex = 102
		Me.LblDroitsM1_3.Text = "Label1"
		Me.LblDroitsM1_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblDroitsM1_2
		'
		Me.LblDroitsM1_2.BackColor = System.Drawing.SystemColors.Control
		Me.LblDroitsM1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDroitsM1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDroitsM1_2.Location = New System.Drawing.Point(266, 18)
		Me.LblDroitsM1_2.Name = "LblDroitsM1_2"
		Me.LblDroitsM1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDroitsM1_2.Size = New System.Drawing.Size(120, 17)
		Me.LblDroitsM1_2.TabIndex = 101
		Me.LblDroitsM1_2.Text = "Label1"
		Me.LblDroitsM1_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblDroitsM1_1
		'
		Me.LblDroitsM1_1.BackColor = System.Drawing.SystemColors.Control
		Me.LblDroitsM1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDroitsM1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDroitsM1_1.Location = New System.Drawing.Point(138, 18)
		Me.LblDroitsM1_1.Name = "LblDroitsM1_1"
		Me.LblDroitsM1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDroitsM1_1.Size = New System.Drawing.Size(120, 17)
		Me.LblDroitsM1_1.TabIndex = 100
		Me.LblDroitsM1_1.Text = "Label1"
		Me.LblDroitsM1_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblDroitsM1_0
		'
		Me.LblDroitsM1_0.BackColor = System.Drawing.SystemColors.Control
		Me.LblDroitsM1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDroitsM1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDroitsM1_0.Location = New System.Drawing.Point(6, 16)
		Me.LblDroitsM1_0.Name = "LblDroitsM1_0"
		Me.LblDroitsM1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDroitsM1_0.Size = New System.Drawing.Size(120, 17)
		Me.LblDroitsM1_0.TabIndex = 99
		Me.LblDroitsM1_0.Text = "Label1"
		Me.LblDroitsM1_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'FraMenu6
		'
		Me.FraMenu6.BackColor = System.Drawing.SystemColors.Control
		Me.FraMenu6.Controls.Add(Me.TlbCB)
		Me.FraMenu6.Controls.Add(Me.LstvCB)
		Me.FraMenu6.Controls.Add(Me.TbsCB)
		Me.FraMenu6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraMenu6.Location = New System.Drawing.Point(8, 48)
		Me.FraMenu6.Name = "FraMenu6"
		Me.FraMenu6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraMenu6.Size = New System.Drawing.Size(777, 362)
		Me.FraMenu6.TabIndex = 16
		Me.FraMenu6.TabStop = False
		Me.FraMenu6.Visible = False
		'
		'TlbCB
		'
		Me.TlbCB.BackColor = System.Drawing.SystemColors.Control
		Me.TlbCB.Dock = System.Windows.Forms.DockStyle.None
		Me.TlbCB.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbCB.ImageScalingSize = New System.Drawing.Size(32, 32)
		Me.TlbCB.Items.AddRange(New System.Windows.Forms.ToolStripItem(){Me._TlbCB_Button1, Me._TlbCB_Button2, Me._TlbCB_Button3, Me._TlbCB_Button4, Me._TlbCB_Button5, Me._TlbCB_Button6, Me._TlbCB_Button7})
		Me.TlbCB.Location = New System.Drawing.Point(152, 309)
		Me.TlbCB.Name = "TlbCB"
		Me.TlbCB.Size = New System.Drawing.Size(113, 25)
		Me.TlbCB.TabIndex = 114
		'
		'_TlbCB_Button1
		'
		Me._TlbCB_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbCB_Button1.Name = "_TlbCB_Button1"
		Me._TlbCB_Button1.Size = New System.Drawing.Size(23, 22)
		Me._TlbCB_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbCB_Button2
		'
		Me._TlbCB_Button2.Name = "_TlbCB_Button2"
		Me._TlbCB_Button2.Size = New System.Drawing.Size(6, 25)
		'
		'_TlbCB_Button3
		'
		Me._TlbCB_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbCB_Button3.Name = "_TlbCB_Button3"
		Me._TlbCB_Button3.Size = New System.Drawing.Size(23, 22)
		Me._TlbCB_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbCB_Button4
		'
		Me._TlbCB_Button4.Name = "_TlbCB_Button4"
		Me._TlbCB_Button4.Size = New System.Drawing.Size(6, 25)
		'
		'_TlbCB_Button5
		'
		Me._TlbCB_Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbCB_Button5.Name = "_TlbCB_Button5"
		Me._TlbCB_Button5.Size = New System.Drawing.Size(23, 22)
		Me._TlbCB_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbCB_Button6
		'
		Me._TlbCB_Button6.Name = "_TlbCB_Button6"
		Me._TlbCB_Button6.Size = New System.Drawing.Size(6, 25)
		'
		'_TlbCB_Button7
		'
		Me._TlbCB_Button7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbCB_Button7.Name = "_TlbCB_Button7"
		Me._TlbCB_Button7.Size = New System.Drawing.Size(23, 22)
		Me._TlbCB_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'LstvCB
		'
		Me.LstvCB.BackColor = System.Drawing.SystemColors.Window
		Me.LstvCB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LstvCB.Columns.AddRange(New System.Windows.Forms.ColumnHeader(){Me._LstvCB_ColumnHeader_1})
		Me.LstvCB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LstvCB.FullRowSelect = True
		Me.LstvCB.HideSelection = False
		Me.LstvCB.Location = New System.Drawing.Point(8, 16)
		Me.LstvCB.Name = "LstvCB"
		Me.LstvCB.Size = New System.Drawing.Size(138, 340)
		Me.LstvCB.TabIndex = 0
		Me.LstvCB.UseCompatibleStateImageBehavior = False
		Me.LstvCB.View = System.Windows.Forms.View.Details
		'
		'_LstvCB_ColumnHeader_1
		'
		Me._LstvCB_ColumnHeader_1.Width = 236
		'
		'TbsCB
		'
		Me.TbsCB.Alignment = System.Windows.Forms.TabAlignment.Bottom
		Me.TbsCB.Controls.Add(Me.TabPage5)
		Me.TbsCB.Controls.Add(Me.TabPage6)
		Me.TbsCB.Location = New System.Drawing.Point(152, 12)
		Me.TbsCB.Name = "TbsCB"
		Me.TbsCB.SelectedIndex = 0
		Me.TbsCB.Size = New System.Drawing.Size(621, 287)
		Me.TbsCB.TabIndex = 115
		'
		'TabPage5
		'
		Me.TabPage5.Controls.Add(Me.FraCB0)
		Me.TabPage5.Location = New System.Drawing.Point(4, 4)
		Me.TabPage5.Name = "TabPage5"
		Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage5.Size = New System.Drawing.Size(613, 261)
		Me.TabPage5.TabIndex = 0
		Me.TabPage5.Text = "TabPage5"
		Me.TabPage5.UseVisualStyleBackColor = True
		'
		'FraCB0
		'
		Me.FraCB0.BackColor = System.Drawing.SystemColors.Control
		Me.FraCB0.Controls.Add(Me.TxtCB9)
		Me.FraCB0.Controls.Add(Me.TxtCB8)
		Me.FraCB0.Controls.Add(Me.TxtCB7)
		Me.FraCB0.Controls.Add(Me.TxtCB6)
		Me.FraCB0.Controls.Add(Me.TxtCB5)
		Me.FraCB0.Controls.Add(Me.TxtCB4)
		Me.FraCB0.Controls.Add(Me.TxtCB3)
		Me.FraCB0.Controls.Add(Me.TxtCB2)
		Me.FraCB0.Controls.Add(Me.TxtCB1)
		Me.FraCB0.Controls.Add(Me.TxtCB0)
		Me.FraCB0.Controls.Add(Me.CboPapier)
		Me.FraCB0.Controls.Add(Me.RdbOrient0)
		Me.FraCB0.Controls.Add(Me.RdbOrient1)
		Me.FraCB0.Controls.Add(Me.LblCB10)
		Me.FraCB0.Controls.Add(Me.LblCB9)
		Me.FraCB0.Controls.Add(Me.LblCB8)
		Me.FraCB0.Controls.Add(Me.LblCB7)
		Me.FraCB0.Controls.Add(Me.LblCB6)
		Me.FraCB0.Controls.Add(Me.LblCB5)
		Me.FraCB0.Controls.Add(Me.LblCB4)
		Me.FraCB0.Controls.Add(Me.LblCB3)
		Me.FraCB0.Controls.Add(Me.LblCB2)
		Me.FraCB0.Controls.Add(Me.LblCB1)
		Me.FraCB0.Controls.Add(Me.LblCB0)
		Me.FraCB0.Controls.Add(Me.ImgOrient0)
		Me.FraCB0.Controls.Add(Me.ImgOrient1)
		Me.FraCB0.Enabled = False
		Me.FraCB0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraCB0.Location = New System.Drawing.Point(0, 0)
		Me.FraCB0.Name = "FraCB0"
		Me.FraCB0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraCB0.Size = New System.Drawing.Size(609, 261)
		Me.FraCB0.TabIndex = 97
		Me.FraCB0.TabStop = False
		'
		'TxtCB9
		'
		Me.TxtCB9.AcceptsReturn = True
		Me.TxtCB9.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCB9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCB9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCB9.Location = New System.Drawing.Point(560, 184)
		Me.TxtCB9.MaxLength = 0
		Me.TxtCB9.Name = "TxtCB9"
		Me.TxtCB9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCB9.Size = New System.Drawing.Size(25, 20)
		Me.TxtCB9.TabIndex = 112
		'
		'TxtCB8
		'
		Me.TxtCB8.AcceptsReturn = True
		Me.TxtCB8.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCB8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCB8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCB8.Location = New System.Drawing.Point(255, 184)
		Me.TxtCB8.MaxLength = 0
		Me.TxtCB8.Name = "TxtCB8"
		Me.TxtCB8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCB8.Size = New System.Drawing.Size(26, 20)
		Me.TxtCB8.TabIndex = 111
		'
		'TxtCB7
		'
		Me.TxtCB7.AcceptsReturn = True
		Me.TxtCB7.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCB7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCB7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCB7.Location = New System.Drawing.Point(560, 152)
		Me.TxtCB7.MaxLength = 0
		Me.TxtCB7.Name = "TxtCB7"
		Me.TxtCB7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCB7.Size = New System.Drawing.Size(25, 20)
		Me.TxtCB7.TabIndex = 110
		'
		'TxtCB6
		'
		Me.TxtCB6.AcceptsReturn = True
		Me.TxtCB6.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCB6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCB6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCB6.Location = New System.Drawing.Point(255, 152)
		Me.TxtCB6.MaxLength = 0
		Me.TxtCB6.Name = "TxtCB6"
		Me.TxtCB6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCB6.Size = New System.Drawing.Size(26, 20)
		Me.TxtCB6.TabIndex = 109
		'
		'TxtCB5
		'
		Me.TxtCB5.AcceptsReturn = True
		Me.TxtCB5.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCB5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCB5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCB5.Location = New System.Drawing.Point(560, 120)
		Me.TxtCB5.MaxLength = 0
		Me.TxtCB5.Name = "TxtCB5"
		Me.TxtCB5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCB5.Size = New System.Drawing.Size(25, 20)
		Me.TxtCB5.TabIndex = 108
		'
		'TxtCB4
		'
		Me.TxtCB4.AcceptsReturn = True
		Me.TxtCB4.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCB4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCB4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCB4.Location = New System.Drawing.Point(255, 120)
		Me.TxtCB4.MaxLength = 0
		Me.TxtCB4.Name = "TxtCB4"
		Me.TxtCB4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCB4.Size = New System.Drawing.Size(26, 20)
		Me.TxtCB4.TabIndex = 107
		'
		'TxtCB3
		'
		Me.TxtCB3.AcceptsReturn = True
		Me.TxtCB3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCB3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCB3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCB3.Location = New System.Drawing.Point(455, 80)
		Me.TxtCB3.MaxLength = 0
		Me.TxtCB3.Name = "TxtCB3"
		Me.TxtCB3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCB3.Size = New System.Drawing.Size(33, 20)
		Me.TxtCB3.TabIndex = 106
		'
		'TxtCB2
		'
		Me.TxtCB2.AcceptsReturn = True
		Me.TxtCB2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCB2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCB2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCB2.Location = New System.Drawing.Point(192, 80)
		Me.TxtCB2.MaxLength = 0
		Me.TxtCB2.Name = "TxtCB2"
		Me.TxtCB2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCB2.Size = New System.Drawing.Size(33, 20)
		Me.TxtCB2.TabIndex = 105
		'
		'TxtCB1
		'
		Me.TxtCB1.AcceptsReturn = True
		Me.TxtCB1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCB1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCB1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCB1.Location = New System.Drawing.Point(424, 16)
		Me.TxtCB1.MaxLength = 0
		Me.TxtCB1.Name = "TxtCB1"
		Me.TxtCB1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCB1.Size = New System.Drawing.Size(33, 20)
		Me.TxtCB1.TabIndex = 101
		'
		'TxtCB0
		'
		Me.TxtCB0.AcceptsReturn = True
		Me.TxtCB0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCB0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCB0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCB0.Location = New System.Drawing.Point(136, 16)
		Me.TxtCB0.MaxLength = 0
		Me.TxtCB0.Name = "TxtCB0"
		Me.TxtCB0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCB0.Size = New System.Drawing.Size(153, 20)
		Me.TxtCB0.TabIndex = 100
		'
		'CboPapier
		'
		Me.CboPapier.BackColor = System.Drawing.SystemColors.Window
		Me.CboPapier.Cursor = System.Windows.Forms.Cursors.Default
		Me.CboPapier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CboPapier.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CboPapier.Location = New System.Drawing.Point(136, 48)
		Me.CboPapier.Name = "CboPapier"
		Me.CboPapier.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CboPapier.Size = New System.Drawing.Size(153, 21)
		Me.CboPapier.TabIndex = 102
		'
		'RdbOrient0
		'
		Me.RdbOrient0.BackColor = System.Drawing.SystemColors.Control
		Me.RdbOrient0.Checked = True
		Me.RdbOrient0.Cursor = System.Windows.Forms.Cursors.Default
		Me.RdbOrient0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RdbOrient0.Location = New System.Drawing.Point(328, 48)
		Me.RdbOrient0.Name = "RdbOrient0"
		Me.RdbOrient0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RdbOrient0.Size = New System.Drawing.Size(89, 17)
		Me.RdbOrient0.TabIndex = 103
		Me.RdbOrient0.TabStop = True
		Me.RdbOrient0.UseVisualStyleBackColor = False
		'
		'RdbOrient1
		'
		Me.RdbOrient1.BackColor = System.Drawing.SystemColors.Control
		Me.RdbOrient1.Cursor = System.Windows.Forms.Cursors.Default
		Me.RdbOrient1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RdbOrient1.Location = New System.Drawing.Point(472, 48)
		Me.RdbOrient1.Name = "RdbOrient1"
		Me.RdbOrient1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RdbOrient1.Size = New System.Drawing.Size(97, 17)
		Me.RdbOrient1.TabIndex = 104
		Me.RdbOrient1.TabStop = True
		Me.RdbOrient1.UseVisualStyleBackColor = False
		'
		'LblCB10
		'
		Me.LblCB10.BackColor = System.Drawing.Color.Transparent
		Me.LblCB10.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB10.Location = New System.Drawing.Point(288, 184)
		Me.LblCB10.Name = "LblCB10"
		Me.LblCB10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB10.Size = New System.Drawing.Size(266, 17)
		Me.LblCB10.TabIndex = 122
		Me.LblCB10.Text = "CB"
		Me.LblCB10.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblCB9
		'
		Me.LblCB9.BackColor = System.Drawing.Color.Transparent
		Me.LblCB9.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB9.Location = New System.Drawing.Point(8, 184)
		Me.LblCB9.Name = "LblCB9"
		Me.LblCB9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB9.Size = New System.Drawing.Size(241, 17)
		Me.LblCB9.TabIndex = 121
		Me.LblCB9.Text = "CB"
		Me.LblCB9.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblCB8
		'
		Me.LblCB8.BackColor = System.Drawing.Color.Transparent
		Me.LblCB8.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB8.Location = New System.Drawing.Point(288, 152)
		Me.LblCB8.Name = "LblCB8"
		Me.LblCB8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB8.Size = New System.Drawing.Size(266, 17)
		Me.LblCB8.TabIndex = 120
		Me.LblCB8.Text = "CB"
		Me.LblCB8.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblCB7
		'
		Me.LblCB7.BackColor = System.Drawing.Color.Transparent
		Me.LblCB7.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB7.Location = New System.Drawing.Point(8, 152)
		Me.LblCB7.Name = "LblCB7"
		Me.LblCB7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB7.Size = New System.Drawing.Size(241, 17)
		Me.LblCB7.TabIndex = 119
		Me.LblCB7.Text = "CB"
		Me.LblCB7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblCB6
		'
		Me.LblCB6.BackColor = System.Drawing.Color.Transparent
		Me.LblCB6.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB6.Location = New System.Drawing.Point(288, 120)
		Me.LblCB6.Name = "LblCB6"
		Me.LblCB6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB6.Size = New System.Drawing.Size(266, 17)
		Me.LblCB6.TabIndex = 118
		Me.LblCB6.Text = "CB"
		Me.LblCB6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblCB5
		'
		Me.LblCB5.BackColor = System.Drawing.Color.Transparent
		Me.LblCB5.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB5.Location = New System.Drawing.Point(8, 120)
		Me.LblCB5.Name = "LblCB5"
		Me.LblCB5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB5.Size = New System.Drawing.Size(241, 17)
		Me.LblCB5.TabIndex = 117
		Me.LblCB5.Text = "CB"
		Me.LblCB5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblCB4
		'
		Me.LblCB4.BackColor = System.Drawing.Color.Transparent
		Me.LblCB4.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB4.Location = New System.Drawing.Point(239, 80)
		Me.LblCB4.Name = "LblCB4"
		Me.LblCB4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB4.Size = New System.Drawing.Size(210, 17)
		Me.LblCB4.TabIndex = 116
		Me.LblCB4.Text = "CB"
		Me.LblCB4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblCB3
		'
		Me.LblCB3.BackColor = System.Drawing.Color.Transparent
		Me.LblCB3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB3.Location = New System.Drawing.Point(8, 80)
		Me.LblCB3.Name = "LblCB3"
		Me.LblCB3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB3.Size = New System.Drawing.Size(177, 17)
		Me.LblCB3.TabIndex = 115
		Me.LblCB3.Text = "CB"
		Me.LblCB3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblCB2
		'
		Me.LblCB2.BackColor = System.Drawing.Color.Transparent
		Me.LblCB2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB2.Location = New System.Drawing.Point(8, 48)
		Me.LblCB2.Name = "LblCB2"
		Me.LblCB2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB2.Size = New System.Drawing.Size(113, 17)
		Me.LblCB2.TabIndex = 113
		Me.LblCB2.Text = "CB"
		Me.LblCB2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblCB1
		'
		Me.LblCB1.BackColor = System.Drawing.Color.Transparent
		Me.LblCB1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB1.Location = New System.Drawing.Point(304, 16)
		Me.LblCB1.Name = "LblCB1"
		Me.LblCB1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB1.Size = New System.Drawing.Size(113, 17)
		Me.LblCB1.TabIndex = 99
		Me.LblCB1.Text = "CB"
		Me.LblCB1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblCB0
		'
		Me.LblCB0.BackColor = System.Drawing.Color.Transparent
		Me.LblCB0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB0.Location = New System.Drawing.Point(8, 16)
		Me.LblCB0.Name = "LblCB0"
		Me.LblCB0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB0.Size = New System.Drawing.Size(113, 17)
		Me.LblCB0.TabIndex = 98
		Me.LblCB0.Text = "CB"
		Me.LblCB0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'ImgOrient0
		'
		Me.ImgOrient0.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOrient0.Image = CType(resources.GetObject("ImgOrient0.Image"), System.Drawing.Image)
		Me.ImgOrient0.Location = New System.Drawing.Point(296, 40)
		Me.ImgOrient0.Name = "ImgOrient0"
		Me.ImgOrient0.Size = New System.Drawing.Size(32, 32)
		Me.ImgOrient0.TabIndex = 123
		Me.ImgOrient0.TabStop = False
		'
		'ImgOrient1
		'
		Me.ImgOrient1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ImgOrient1.Image = CType(resources.GetObject("ImgOrient1.Image"), System.Drawing.Image)
		Me.ImgOrient1.Location = New System.Drawing.Point(432, 40)
		Me.ImgOrient1.Name = "ImgOrient1"
		Me.ImgOrient1.Size = New System.Drawing.Size(32, 32)
		Me.ImgOrient1.TabIndex = 124
		Me.ImgOrient1.TabStop = False
		'
		'TabPage6
		'
		Me.TabPage6.Controls.Add(Me.FraCB1)
		Me.TabPage6.Location = New System.Drawing.Point(4, 4)
		Me.TabPage6.Name = "TabPage6"
		Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage6.Size = New System.Drawing.Size(613, 261)
		Me.TabPage6.TabIndex = 1
		Me.TabPage6.Text = "TabPage6"
		Me.TabPage6.UseVisualStyleBackColor = True
		'
		'FraCB1
		'
		Me.FraCB1.BackColor = System.Drawing.SystemColors.Control
		Me.FraCB1.Controls.Add(Me.TxtPosition8)
		Me.FraCB1.Controls.Add(Me.TxtPosition7)
		Me.FraCB1.Controls.Add(Me.LblPosition8)
		Me.FraCB1.Controls.Add(Me.LblPosition7)
		Me.FraCB1.Controls.Add(Me.ChkVoir8)
		Me.FraCB1.Controls.Add(Me.ChkVoir7)
		Me.FraCB1.Controls.Add(Me.RdbCodif1)
		Me.FraCB1.Controls.Add(Me.RdbCodif0)
		Me.FraCB1.Controls.Add(Me.TxtPosition6)
		Me.FraCB1.Controls.Add(Me.TxtPosition5)
		Me.FraCB1.Controls.Add(Me.TxtPosition4)
		Me.FraCB1.Controls.Add(Me.TxtPosition3)
		Me.FraCB1.Controls.Add(Me.TxtPosition2)
		Me.FraCB1.Controls.Add(Me.TxtPosition1)
		Me.FraCB1.Controls.Add(Me.TxtPosition0)
		Me.FraCB1.Controls.Add(Me.ChkVoir6)
		Me.FraCB1.Controls.Add(Me.ChkVoir5)
		Me.FraCB1.Controls.Add(Me.ChkVoir4)
		Me.FraCB1.Controls.Add(Me.ChkVoir3)
		Me.FraCB1.Controls.Add(Me.ChkVoir2)
		Me.FraCB1.Controls.Add(Me.ChkVoir1)
		Me.FraCB1.Controls.Add(Me.ChkVoir0)
		Me.FraCB1.Controls.Add(Me.TxtCB10)
		Me.FraCB1.Controls.Add(Me.LblPosition6)
		Me.FraCB1.Controls.Add(Me.LblPosition5)
		Me.FraCB1.Controls.Add(Me.LblPosition4)
		Me.FraCB1.Controls.Add(Me.LblPosition3)
		Me.FraCB1.Controls.Add(Me.LblPosition2)
		Me.FraCB1.Controls.Add(Me.LblPosition1)
		Me.FraCB1.Controls.Add(Me.LblPosition0)
		Me.FraCB1.Controls.Add(Me.LblCB11)
		Me.FraCB1.Enabled = False
		Me.FraCB1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraCB1.Location = New System.Drawing.Point(0, 1)
		Me.FraCB1.Name = "FraCB1"
		Me.FraCB1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraCB1.Size = New System.Drawing.Size(611, 261)
		Me.FraCB1.TabIndex = 94
		Me.FraCB1.TabStop = False
		'
		'TxtPosition8
		'
		Me.TxtPosition8.AcceptsReturn = True
		Me.TxtPosition8.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPosition8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPosition8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPosition8.Location = New System.Drawing.Point(436, 234)
		Me.TxtPosition8.MaxLength = 0
		Me.TxtPosition8.Name = "TxtPosition8"
		Me.TxtPosition8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPosition8.Size = New System.Drawing.Size(33, 20)
		Me.TxtPosition8.TabIndex = 158
		'
		'TxtPosition7
		'
		Me.TxtPosition7.AcceptsReturn = True
		Me.TxtPosition7.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPosition7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPosition7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPosition7.Location = New System.Drawing.Point(436, 212)
		Me.TxtPosition7.MaxLength = 0
		Me.TxtPosition7.Name = "TxtPosition7"
		Me.TxtPosition7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPosition7.Size = New System.Drawing.Size(33, 20)
		Me.TxtPosition7.TabIndex = 157
		'
		'LblPosition8
		'
		Me.LblPosition8.BackColor = System.Drawing.SystemColors.Control
		Me.LblPosition8.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPosition8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPosition8.Location = New System.Drawing.Point(332, 234)
		Me.LblPosition8.Name = "LblPosition8"
		Me.LblPosition8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPosition8.Size = New System.Drawing.Size(89, 17)
		Me.LblPosition8.TabIndex = 156
		Me.LblPosition8.Text = "P"
		'
		'LblPosition7
		'
		Me.LblPosition7.BackColor = System.Drawing.SystemColors.Control
		Me.LblPosition7.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPosition7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPosition7.Location = New System.Drawing.Point(332, 212)
		Me.LblPosition7.Name = "LblPosition7"
		Me.LblPosition7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPosition7.Size = New System.Drawing.Size(89, 17)
		Me.LblPosition7.TabIndex = 155
		Me.LblPosition7.Text = "P"
		'
		'ChkVoir8
		'
		Me.ChkVoir8.BackColor = System.Drawing.SystemColors.Control
		Me.ChkVoir8.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkVoir8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkVoir8.Location = New System.Drawing.Point(12, 234)
		Me.ChkVoir8.Name = "ChkVoir8"
		Me.ChkVoir8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkVoir8.Size = New System.Drawing.Size(305, 17)
		Me.ChkVoir8.TabIndex = 154
		Me.ChkVoir8.Text = "Check1"
		Me.ChkVoir8.UseVisualStyleBackColor = False
		'
		'ChkVoir7
		'
		Me.ChkVoir7.BackColor = System.Drawing.SystemColors.Control
		Me.ChkVoir7.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkVoir7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkVoir7.Location = New System.Drawing.Point(12, 212)
		Me.ChkVoir7.Name = "ChkVoir7"
		Me.ChkVoir7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkVoir7.Size = New System.Drawing.Size(305, 17)
		Me.ChkVoir7.TabIndex = 153
		Me.ChkVoir7.Text = "Check1"
		Me.ChkVoir7.UseVisualStyleBackColor = False
		'
		'RdbCodif1
		'
		Me.RdbCodif1.BackColor = System.Drawing.SystemColors.Control
		Me.RdbCodif1.Cursor = System.Windows.Forms.Cursors.Default
		Me.RdbCodif1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RdbCodif1.Location = New System.Drawing.Point(400, 11)
		Me.RdbCodif1.Name = "RdbCodif1"
		Me.RdbCodif1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RdbCodif1.Size = New System.Drawing.Size(121, 21)
		Me.RdbCodif1.TabIndex = 152
		Me.RdbCodif1.TabStop = True
		Me.RdbCodif1.Text = "Option1"
		Me.RdbCodif1.UseVisualStyleBackColor = False
		'
		'RdbCodif0
		'
		Me.RdbCodif0.BackColor = System.Drawing.SystemColors.Control
		Me.RdbCodif0.Cursor = System.Windows.Forms.Cursors.Default
		Me.RdbCodif0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RdbCodif0.Location = New System.Drawing.Point(240, 11)
		Me.RdbCodif0.Name = "RdbCodif0"
		Me.RdbCodif0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RdbCodif0.Size = New System.Drawing.Size(121, 21)
		Me.RdbCodif0.TabIndex = 151
		Me.RdbCodif0.TabStop = True
		Me.RdbCodif0.Text = "Option1"
		Me.RdbCodif0.UseVisualStyleBackColor = False
		'
		'TxtPosition6
		'
		Me.TxtPosition6.AcceptsReturn = True
		Me.TxtPosition6.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPosition6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPosition6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPosition6.Location = New System.Drawing.Point(436, 189)
		Me.TxtPosition6.MaxLength = 0
		Me.TxtPosition6.Name = "TxtPosition6"
		Me.TxtPosition6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPosition6.Size = New System.Drawing.Size(33, 20)
		Me.TxtPosition6.TabIndex = 145
		'
		'TxtPosition5
		'
		Me.TxtPosition5.AcceptsReturn = True
		Me.TxtPosition5.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPosition5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPosition5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPosition5.Location = New System.Drawing.Point(436, 165)
		Me.TxtPosition5.MaxLength = 0
		Me.TxtPosition5.Name = "TxtPosition5"
		Me.TxtPosition5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPosition5.Size = New System.Drawing.Size(33, 20)
		Me.TxtPosition5.TabIndex = 144
		'
		'TxtPosition4
		'
		Me.TxtPosition4.AcceptsReturn = True
		Me.TxtPosition4.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPosition4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPosition4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPosition4.Location = New System.Drawing.Point(436, 141)
		Me.TxtPosition4.MaxLength = 0
		Me.TxtPosition4.Name = "TxtPosition4"
		Me.TxtPosition4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPosition4.Size = New System.Drawing.Size(33, 20)
		Me.TxtPosition4.TabIndex = 143
		'
		'TxtPosition3
		'
		Me.TxtPosition3.AcceptsReturn = True
		Me.TxtPosition3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPosition3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPosition3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPosition3.Location = New System.Drawing.Point(436, 117)
		Me.TxtPosition3.MaxLength = 0
		Me.TxtPosition3.Name = "TxtPosition3"
		Me.TxtPosition3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPosition3.Size = New System.Drawing.Size(33, 20)
		Me.TxtPosition3.TabIndex = 142
		'
		'TxtPosition2
		'
		Me.TxtPosition2.AcceptsReturn = True
		Me.TxtPosition2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPosition2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPosition2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPosition2.Location = New System.Drawing.Point(436, 93)
		Me.TxtPosition2.MaxLength = 0
		Me.TxtPosition2.Name = "TxtPosition2"
		Me.TxtPosition2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPosition2.Size = New System.Drawing.Size(33, 20)
		Me.TxtPosition2.TabIndex = 141
		'
		'TxtPosition1
		'
		Me.TxtPosition1.AcceptsReturn = True
		Me.TxtPosition1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPosition1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPosition1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPosition1.Location = New System.Drawing.Point(436, 69)
		Me.TxtPosition1.MaxLength = 0
		Me.TxtPosition1.Name = "TxtPosition1"
		Me.TxtPosition1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPosition1.Size = New System.Drawing.Size(33, 20)
		Me.TxtPosition1.TabIndex = 140
		'
		'TxtPosition0
		'
		Me.TxtPosition0.AcceptsReturn = True
		Me.TxtPosition0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPosition0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPosition0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPosition0.Location = New System.Drawing.Point(436, 45)
		Me.TxtPosition0.MaxLength = 0
		Me.TxtPosition0.Name = "TxtPosition0"
		Me.TxtPosition0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPosition0.Size = New System.Drawing.Size(33, 20)
		Me.TxtPosition0.TabIndex = 139
		'
		'ChkVoir6
		'
		Me.ChkVoir6.BackColor = System.Drawing.SystemColors.Control
		Me.ChkVoir6.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkVoir6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkVoir6.Location = New System.Drawing.Point(12, 189)
		Me.ChkVoir6.Name = "ChkVoir6"
		Me.ChkVoir6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkVoir6.Size = New System.Drawing.Size(305, 17)
		Me.ChkVoir6.TabIndex = 131
		Me.ChkVoir6.Text = "Check1"
		Me.ChkVoir6.UseVisualStyleBackColor = False
		'
		'ChkVoir5
		'
		Me.ChkVoir5.BackColor = System.Drawing.SystemColors.Control
		Me.ChkVoir5.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkVoir5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkVoir5.Location = New System.Drawing.Point(12, 165)
		Me.ChkVoir5.Name = "ChkVoir5"
		Me.ChkVoir5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkVoir5.Size = New System.Drawing.Size(305, 17)
		Me.ChkVoir5.TabIndex = 130
		Me.ChkVoir5.Text = "Check1"
		Me.ChkVoir5.UseVisualStyleBackColor = False
		'
		'ChkVoir4
		'
		Me.ChkVoir4.BackColor = System.Drawing.SystemColors.Control
		Me.ChkVoir4.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkVoir4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkVoir4.Location = New System.Drawing.Point(12, 141)
		Me.ChkVoir4.Name = "ChkVoir4"
		Me.ChkVoir4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkVoir4.Size = New System.Drawing.Size(305, 17)
		Me.ChkVoir4.TabIndex = 129
		Me.ChkVoir4.Text = "Check1"
		Me.ChkVoir4.UseVisualStyleBackColor = False
		'
		'ChkVoir3
		'
		Me.ChkVoir3.BackColor = System.Drawing.SystemColors.Control
		Me.ChkVoir3.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkVoir3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkVoir3.Location = New System.Drawing.Point(12, 117)
		Me.ChkVoir3.Name = "ChkVoir3"
		Me.ChkVoir3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkVoir3.Size = New System.Drawing.Size(305, 17)
		Me.ChkVoir3.TabIndex = 128
		Me.ChkVoir3.Text = "Check1"
		Me.ChkVoir3.UseVisualStyleBackColor = False
		'
		'ChkVoir2
		'
		Me.ChkVoir2.BackColor = System.Drawing.SystemColors.Control
		Me.ChkVoir2.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkVoir2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkVoir2.Location = New System.Drawing.Point(12, 93)
		Me.ChkVoir2.Name = "ChkVoir2"
		Me.ChkVoir2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkVoir2.Size = New System.Drawing.Size(305, 17)
		Me.ChkVoir2.TabIndex = 127
		Me.ChkVoir2.Text = "Check1"
		Me.ChkVoir2.UseVisualStyleBackColor = False
		'
		'ChkVoir1
		'
		Me.ChkVoir1.BackColor = System.Drawing.SystemColors.Control
		Me.ChkVoir1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkVoir1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkVoir1.Location = New System.Drawing.Point(12, 69)
		Me.ChkVoir1.Name = "ChkVoir1"
		Me.ChkVoir1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkVoir1.Size = New System.Drawing.Size(305, 17)
		Me.ChkVoir1.TabIndex = 126
		Me.ChkVoir1.Text = "Check1"
		Me.ChkVoir1.UseVisualStyleBackColor = False
		'
		'ChkVoir0
		'
		Me.ChkVoir0.BackColor = System.Drawing.SystemColors.Control
		Me.ChkVoir0.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkVoir0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkVoir0.Location = New System.Drawing.Point(12, 45)
		Me.ChkVoir0.Name = "ChkVoir0"
		Me.ChkVoir0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkVoir0.Size = New System.Drawing.Size(305, 17)
		Me.ChkVoir0.TabIndex = 125
		Me.ChkVoir0.Text = "Check1"
		Me.ChkVoir0.UseVisualStyleBackColor = False
		'
		'TxtCB10
		'
		Me.TxtCB10.AcceptsReturn = True
		Me.TxtCB10.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCB10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCB10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCB10.Location = New System.Drawing.Point(176, 11)
		Me.TxtCB10.MaxLength = 0
		Me.TxtCB10.Name = "TxtCB10"
		Me.TxtCB10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCB10.Size = New System.Drawing.Size(33, 20)
		Me.TxtCB10.TabIndex = 123
		'
		'LblPosition6
		'
		Me.LblPosition6.BackColor = System.Drawing.SystemColors.Control
		Me.LblPosition6.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPosition6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPosition6.Location = New System.Drawing.Point(332, 189)
		Me.LblPosition6.Name = "LblPosition6"
		Me.LblPosition6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPosition6.Size = New System.Drawing.Size(89, 17)
		Me.LblPosition6.TabIndex = 138
		Me.LblPosition6.Text = "P"
		'
		'LblPosition5
		'
		Me.LblPosition5.BackColor = System.Drawing.SystemColors.Control
		Me.LblPosition5.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPosition5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPosition5.Location = New System.Drawing.Point(332, 165)
		Me.LblPosition5.Name = "LblPosition5"
		Me.LblPosition5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPosition5.Size = New System.Drawing.Size(89, 17)
		Me.LblPosition5.TabIndex = 137
		Me.LblPosition5.Text = "P"
		'
		'LblPosition4
		'
		Me.LblPosition4.BackColor = System.Drawing.SystemColors.Control
		Me.LblPosition4.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPosition4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPosition4.Location = New System.Drawing.Point(332, 141)
		Me.LblPosition4.Name = "LblPosition4"
		Me.LblPosition4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPosition4.Size = New System.Drawing.Size(89, 17)
		Me.LblPosition4.TabIndex = 136
		Me.LblPosition4.Text = "P"
		'
		'LblPosition3
		'
		Me.LblPosition3.BackColor = System.Drawing.SystemColors.Control
		Me.LblPosition3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPosition3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPosition3.Location = New System.Drawing.Point(332, 117)
		Me.LblPosition3.Name = "LblPosition3"
		Me.LblPosition3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPosition3.Size = New System.Drawing.Size(89, 17)
		Me.LblPosition3.TabIndex = 135
		Me.LblPosition3.Text = "P"
		'
		'LblPosition2
		'
		Me.LblPosition2.BackColor = System.Drawing.SystemColors.Control
		Me.LblPosition2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPosition2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPosition2.Location = New System.Drawing.Point(332, 93)
		Me.LblPosition2.Name = "LblPosition2"
		Me.LblPosition2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPosition2.Size = New System.Drawing.Size(89, 17)
		Me.LblPosition2.TabIndex = 134
		Me.LblPosition2.Text = "P"
		'
		'LblPosition1
		'
		Me.LblPosition1.BackColor = System.Drawing.SystemColors.Control
		Me.LblPosition1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPosition1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPosition1.Location = New System.Drawing.Point(332, 69)
		Me.LblPosition1.Name = "LblPosition1"
		Me.LblPosition1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPosition1.Size = New System.Drawing.Size(89, 17)
		Me.LblPosition1.TabIndex = 133
		Me.LblPosition1.Text = "P"
		'
		'LblPosition0
		'
		Me.LblPosition0.BackColor = System.Drawing.SystemColors.Control
		Me.LblPosition0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPosition0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPosition0.Location = New System.Drawing.Point(332, 45)
		Me.LblPosition0.Name = "LblPosition0"
		Me.LblPosition0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPosition0.Size = New System.Drawing.Size(89, 17)
		Me.LblPosition0.TabIndex = 132
		Me.LblPosition0.Text = "P"
		'
		'LblCB11
		'
		Me.LblCB11.BackColor = System.Drawing.Color.Transparent
		Me.LblCB11.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblCB11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblCB11.Location = New System.Drawing.Point(17, 11)
		Me.LblCB11.Name = "LblCB11"
		Me.LblCB11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblCB11.Size = New System.Drawing.Size(153, 17)
		Me.LblCB11.TabIndex = 124
		Me.LblCB11.Text = "CB"
		Me.LblCB11.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'ImlModImp
		'
		Me.ImlModImp.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.ImlModImp.ImageSize = New System.Drawing.Size(20, 20)
		Me.ImlModImp.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		'
		'CmdVA1
		'
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA1.Location = New System.Drawing.Point(444, 416)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA1.Size = New System.Drawing.Size(49, 42)
		Me.CmdVA1.TabIndex = 8
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA0.Location = New System.Drawing.Point(292, 416)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA0.Size = New System.Drawing.Size(49, 42)
		Me.CmdVA0.TabIndex = 7
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'TlbPrincipale
		'
		Me.TlbPrincipale.BackColor = System.Drawing.SystemColors.Control
		Me.TlbPrincipale.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbPrincipale.ImageScalingSize = New System.Drawing.Size(32, 32)
		Me.TlbPrincipale.Items.AddRange(New System.Windows.Forms.ToolStripItem(){Me._TlbPrincipale_Button1, Me._TlbPrincipale_Button4, Me._TlbPrincipale_Button5, Me._TlbPrincipale_Button6, Me._TlbPrincipale_Button7, Me._TlbPrincipale_Button8, Me.ToolStripButton7, Me.ToolStripSeparator1, Me.ToolStripButton3, Me.ToolStripButton2, Me._TlbPrincipale_Button10, Me._TlbPrincipale_Button12})
		Me.TlbPrincipale.Location = New System.Drawing.Point(0, 0)
		Me.TlbPrincipale.MinimumSize = New System.Drawing.Size(0, 40)
		Me.TlbPrincipale.Name = "TlbPrincipale"
		Me.TlbPrincipale.Size = New System.Drawing.Size(785, 40)
		Me.TlbPrincipale.TabIndex = 9
		'
		'_TlbPrincipale_Button1
		'
		Me._TlbPrincipale_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbPrincipale_Button1.Name = "_TlbPrincipale_Button1"
		Me._TlbPrincipale_Button1.Size = New System.Drawing.Size(23, 37)
		Me._TlbPrincipale_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbPrincipale_Button4
		'
		Me._TlbPrincipale_Button4.Name = "_TlbPrincipale_Button4"
		Me._TlbPrincipale_Button4.Size = New System.Drawing.Size(6, 40)
		'
		'_TlbPrincipale_Button5
		'
		Me._TlbPrincipale_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbPrincipale_Button5.Name = "_TlbPrincipale_Button5"
		Me._TlbPrincipale_Button5.Size = New System.Drawing.Size(23, 37)
		Me._TlbPrincipale_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbPrincipale_Button6
		'
		Me._TlbPrincipale_Button6.Name = "_TlbPrincipale_Button6"
		Me._TlbPrincipale_Button6.Size = New System.Drawing.Size(6, 40)
		'
		'_TlbPrincipale_Button7
		'
		Me._TlbPrincipale_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbPrincipale_Button7.Name = "_TlbPrincipale_Button7"
		Me._TlbPrincipale_Button7.Size = New System.Drawing.Size(23, 37)
		Me._TlbPrincipale_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbPrincipale_Button8
		'
		Me._TlbPrincipale_Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbPrincipale_Button8.Name = "_TlbPrincipale_Button8"
		Me._TlbPrincipale_Button8.Size = New System.Drawing.Size(23, 37)
		Me._TlbPrincipale_Button8.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'ToolStripButton7
		'
		Me.ToolStripButton7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.ToolStripButton7.Name = "ToolStripButton7"
		Me.ToolStripButton7.Size = New System.Drawing.Size(23, 37)
		Me.ToolStripButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 40)
		'
		'ToolStripButton3
		'
		Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.ToolStripButton3.Name = "ToolStripButton3"
		Me.ToolStripButton3.Size = New System.Drawing.Size(23, 37)
		Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'ToolStripButton2
		'
		Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.ToolStripButton2.Name = "ToolStripButton2"
		Me.ToolStripButton2.Size = New System.Drawing.Size(23, 37)
		Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbPrincipale_Button10
		'
		Me._TlbPrincipale_Button10.Name = "_TlbPrincipale_Button10"
		Me._TlbPrincipale_Button10.Size = New System.Drawing.Size(6, 40)
		'
		'_TlbPrincipale_Button12
		'
		Me._TlbPrincipale_Button12.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbPrincipale_Button12.Name = "_TlbPrincipale_Button12"
		Me._TlbPrincipale_Button12.Size = New System.Drawing.Size(23, 37)
		Me._TlbPrincipale_Button12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'FraMenu3
		'
		Me.FraMenu3.BackColor = System.Drawing.SystemColors.Control
		Me.FraMenu3.Controls.Add(Me.RdbMethMess3)
		Me.FraMenu3.Controls.Add(Me.FraMethMess1)
		Me.FraMenu3.Controls.Add(Me.FraMethMess0)
		Me.FraMenu3.Controls.Add(Me.RdbMethMess2)
		Me.FraMenu3.Controls.Add(Me.RdbMethMess1)
		Me.FraMenu3.Controls.Add(Me.RdbMethMess0)
		Me.FraMenu3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraMenu3.Location = New System.Drawing.Point(8, 48)
		Me.FraMenu3.Name = "FraMenu3"
		Me.FraMenu3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraMenu3.Size = New System.Drawing.Size(745, 299)
		Me.FraMenu3.TabIndex = 14
		Me.FraMenu3.TabStop = False
		Me.FraMenu3.Visible = False
		'
		'RdbMethMess3
		'
		Me.RdbMethMess3.AutoSize = True
		Me.RdbMethMess3.Location = New System.Drawing.Point(524, 19)
		Me.RdbMethMess3.Name = "RdbMethMess3"
		Me.RdbMethMess3.Size = New System.Drawing.Size(90, 17)
		Me.RdbMethMess3.TabIndex = 184
		Me.RdbMethMess3.Text = "RadioButton1"
		Me.RdbMethMess3.UseVisualStyleBackColor = True
		'
		'FraMethMess1
		'
		Me.FraMethMess1.Controls.Add(Me.TxtEmail11)
		Me.FraMethMess1.Controls.Add(Me.LblEmail11)
		Me.FraMethMess1.Controls.Add(Me.TxtEmail10)
		Me.FraMethMess1.Controls.Add(Me.TxtEmail9)
		Me.FraMethMess1.Controls.Add(Me.TxtEmail8)
		Me.FraMethMess1.Controls.Add(Me.TxtEmail7)
		Me.FraMethMess1.Controls.Add(Me.TxtEmail6)
		Me.FraMethMess1.Controls.Add(Me.TxtEmail5)
		Me.FraMethMess1.Controls.Add(Me.LblEmail10)
		Me.FraMethMess1.Controls.Add(Me.LblEmail9)
		Me.FraMethMess1.Controls.Add(Me.LblEmail8)
		Me.FraMethMess1.Controls.Add(Me.LblEmail7)
		Me.FraMethMess1.Controls.Add(Me.LblEmail6)
		Me.FraMethMess1.Controls.Add(Me.LblEmail5)
		Me.FraMethMess1.Controls.Add(Me.TxtEmail4)
		Me.FraMethMess1.Controls.Add(Me.LblEmail4)
		Me.FraMethMess1.Location = New System.Drawing.Point(8, 43)
		Me.FraMethMess1.Name = "FraMethMess1"
		Me.FraMethMess1.Size = New System.Drawing.Size(731, 250)
		Me.FraMethMess1.TabIndex = 183
		Me.FraMethMess1.TabStop = False
		Me.FraMethMess1.Visible = False
		'
		'TxtEmail11
		'
		Me.TxtEmail11.AcceptsReturn = True
		Me.TxtEmail11.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail11.Location = New System.Drawing.Point(178, 222)
		Me.TxtEmail11.MaxLength = 3
		Me.TxtEmail11.Name = "TxtEmail11"
		Me.TxtEmail11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail11.Size = New System.Drawing.Size(35, 20)
		Me.TxtEmail11.TabIndex = 195
		'
		'LblEmail11
		'
		Me.LblEmail11.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail11.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail11.Location = New System.Drawing.Point(10, 223)
		Me.LblEmail11.Name = "LblEmail11"
		Me.LblEmail11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail11.Size = New System.Drawing.Size(161, 17)
		Me.LblEmail11.TabIndex = 195
		Me.LblEmail11.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtEmail10
		'
		Me.TxtEmail10.AcceptsReturn = True
		Me.TxtEmail10.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail10.Location = New System.Drawing.Point(178, 194)
		Me.TxtEmail10.MaxLength = 20
		Me.TxtEmail10.Name = "TxtEmail10"
		Me.TxtEmail10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail10.Size = New System.Drawing.Size(315, 20)
		Me.TxtEmail10.TabIndex = 194
		'
		'TxtEmail9
		'
		Me.TxtEmail9.AcceptsReturn = True
		Me.TxtEmail9.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail9.Location = New System.Drawing.Point(178, 165)
		Me.TxtEmail9.MaxLength = 50
		Me.TxtEmail9.Name = "TxtEmail9"
		Me.TxtEmail9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail9.Size = New System.Drawing.Size(445, 20)
		Me.TxtEmail9.TabIndex = 193
		'
		'TxtEmail8
		'
		Me.TxtEmail8.AcceptsReturn = True
		Me.TxtEmail8.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail8.Location = New System.Drawing.Point(178, 136)
		Me.TxtEmail8.MaxLength = 50
		Me.TxtEmail8.Name = "TxtEmail8"
		Me.TxtEmail8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail8.Size = New System.Drawing.Size(445, 20)
		Me.TxtEmail8.TabIndex = 192
		'
		'TxtEmail7
		'
		Me.TxtEmail7.AcceptsReturn = True
		Me.TxtEmail7.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail7.Location = New System.Drawing.Point(178, 106)
		Me.TxtEmail7.MaxLength = 50
		Me.TxtEmail7.Name = "TxtEmail7"
		Me.TxtEmail7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail7.Size = New System.Drawing.Size(445, 20)
		Me.TxtEmail7.TabIndex = 191
		'
		'TxtEmail6
		'
		Me.TxtEmail6.AcceptsReturn = True
		Me.TxtEmail6.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail6.Location = New System.Drawing.Point(178, 78)
		Me.TxtEmail6.MaxLength = 50
		Me.TxtEmail6.Name = "TxtEmail6"
		Me.TxtEmail6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail6.Size = New System.Drawing.Size(445, 20)
		Me.TxtEmail6.TabIndex = 190
		'
		'TxtEmail5
		'
		Me.TxtEmail5.AcceptsReturn = True
		Me.TxtEmail5.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail5.Location = New System.Drawing.Point(178, 48)
		Me.TxtEmail5.MaxLength = 50
		Me.TxtEmail5.Name = "TxtEmail5"
		Me.TxtEmail5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail5.Size = New System.Drawing.Size(445, 20)
		Me.TxtEmail5.TabIndex = 189
		'
		'LblEmail10
		'
		Me.LblEmail10.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail10.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail10.Location = New System.Drawing.Point(10, 194)
		Me.LblEmail10.Name = "LblEmail10"
		Me.LblEmail10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail10.Size = New System.Drawing.Size(161, 17)
		Me.LblEmail10.TabIndex = 188
		Me.LblEmail10.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEmail9
		'
		Me.LblEmail9.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail9.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail9.Location = New System.Drawing.Point(10, 165)
		Me.LblEmail9.Name = "LblEmail9"
		Me.LblEmail9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail9.Size = New System.Drawing.Size(161, 17)
		Me.LblEmail9.TabIndex = 187
		Me.LblEmail9.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEmail8
		'
		Me.LblEmail8.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail8.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail8.Location = New System.Drawing.Point(10, 136)
		Me.LblEmail8.Name = "LblEmail8"
		Me.LblEmail8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail8.Size = New System.Drawing.Size(161, 17)
		Me.LblEmail8.TabIndex = 186
		Me.LblEmail8.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEmail7
		'
		Me.LblEmail7.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail7.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail7.Location = New System.Drawing.Point(10, 107)
		Me.LblEmail7.Name = "LblEmail7"
		Me.LblEmail7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail7.Size = New System.Drawing.Size(161, 17)
		Me.LblEmail7.TabIndex = 185
		Me.LblEmail7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEmail6
		'
		Me.LblEmail6.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail6.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail6.Location = New System.Drawing.Point(10, 78)
		Me.LblEmail6.Name = "LblEmail6"
		Me.LblEmail6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail6.Size = New System.Drawing.Size(161, 17)
		Me.LblEmail6.TabIndex = 184
		Me.LblEmail6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEmail5
		'
		Me.LblEmail5.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail5.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail5.Location = New System.Drawing.Point(10, 49)
		Me.LblEmail5.Name = "LblEmail5"
		Me.LblEmail5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail5.Size = New System.Drawing.Size(161, 17)
		Me.LblEmail5.TabIndex = 183
		Me.LblEmail5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtEmail4
		'
		Me.TxtEmail4.AcceptsReturn = True
		Me.TxtEmail4.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail4.Location = New System.Drawing.Point(178, 20)
		Me.TxtEmail4.MaxLength = 255
		Me.TxtEmail4.Name = "TxtEmail4"
		Me.TxtEmail4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail4.Size = New System.Drawing.Size(539, 20)
		Me.TxtEmail4.TabIndex = 181
		'
		'LblEmail4
		'
		Me.LblEmail4.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail4.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail4.Location = New System.Drawing.Point(10, 20)
		Me.LblEmail4.Name = "LblEmail4"
		Me.LblEmail4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail4.Size = New System.Drawing.Size(161, 17)
		Me.LblEmail4.TabIndex = 182
		Me.LblEmail4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'FraMethMess0
		'
		Me.FraMethMess0.Controls.Add(Me.TxtEmail3)
		Me.FraMethMess0.Controls.Add(Me.LblEmail3)
		Me.FraMethMess0.Controls.Add(Me.ChkAuth)
		Me.FraMethMess0.Controls.Add(Me.TxtEmail2)
		Me.FraMethMess0.Controls.Add(Me.LblEmail2)
		Me.FraMethMess0.Controls.Add(Me.TxtEmail1)
		Me.FraMethMess0.Controls.Add(Me.TxtEmail0)
		Me.FraMethMess0.Controls.Add(Me.LblEmail1)
		Me.FraMethMess0.Controls.Add(Me.LblEmail0)
		Me.FraMethMess0.Location = New System.Drawing.Point(10, 47)
		Me.FraMethMess0.Name = "FraMethMess0"
		Me.FraMethMess0.Size = New System.Drawing.Size(514, 158)
		Me.FraMethMess0.TabIndex = 182
		Me.FraMethMess0.TabStop = False
		'
		'TxtEmail3
		'
		Me.TxtEmail3.AcceptsReturn = True
		Me.TxtEmail3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail3.Location = New System.Drawing.Point(181, 123)
		Me.TxtEmail3.MaxLength = 120
		Me.TxtEmail3.Name = "TxtEmail3"
		Me.TxtEmail3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail3.Size = New System.Drawing.Size(58, 20)
		Me.TxtEmail3.TabIndex = 186
		'
		'LblEmail3
		'
		Me.LblEmail3.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail3.Location = New System.Drawing.Point(14, 123)
		Me.LblEmail3.Name = "LblEmail3"
		Me.LblEmail3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail3.Size = New System.Drawing.Size(161, 17)
		Me.LblEmail3.TabIndex = 187
		Me.LblEmail3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'ChkAuth
		'
		Me.ChkAuth.AutoSize = True
		Me.ChkAuth.Location = New System.Drawing.Point(13, 43)
		Me.ChkAuth.Name = "ChkAuth"
		Me.ChkAuth.Size = New System.Drawing.Size(81, 17)
		Me.ChkAuth.TabIndex = 185
		Me.ChkAuth.Text = "CheckBox1"
		Me.ChkAuth.UseVisualStyleBackColor = True
		'
		'TxtEmail2
		'
		Me.TxtEmail2.AcceptsReturn = True
		Me.TxtEmail2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail2.Location = New System.Drawing.Point(179, 89)
		Me.TxtEmail2.MaxLength = 120
		Me.TxtEmail2.Name = "TxtEmail2"
		Me.TxtEmail2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail2.Size = New System.Drawing.Size(210, 20)
		Me.TxtEmail2.TabIndex = 184
		'
		'LblEmail2
		'
		Me.LblEmail2.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail2.Location = New System.Drawing.Point(37, 89)
		Me.LblEmail2.Name = "LblEmail2"
		Me.LblEmail2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail2.Size = New System.Drawing.Size(136, 17)
		Me.LblEmail2.TabIndex = 183
		Me.LblEmail2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtEmail1
		'
		Me.TxtEmail1.AcceptsReturn = True
		Me.TxtEmail1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail1.Location = New System.Drawing.Point(179, 67)
		Me.TxtEmail1.MaxLength = 120
		Me.TxtEmail1.Name = "TxtEmail1"
		Me.TxtEmail1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail1.Size = New System.Drawing.Size(210, 20)
		Me.TxtEmail1.TabIndex = 182
		'
		'TxtEmail0
		'
		Me.TxtEmail0.AcceptsReturn = True
		Me.TxtEmail0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEmail0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEmail0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEmail0.Location = New System.Drawing.Point(180, 18)
		Me.TxtEmail0.MaxLength = 50
		Me.TxtEmail0.Name = "TxtEmail0"
		Me.TxtEmail0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEmail0.Size = New System.Drawing.Size(315, 20)
		Me.TxtEmail0.TabIndex = 179
		'
		'LblEmail1
		'
		Me.LblEmail1.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail1.Location = New System.Drawing.Point(37, 67)
		Me.LblEmail1.Name = "LblEmail1"
		Me.LblEmail1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail1.Size = New System.Drawing.Size(136, 17)
		Me.LblEmail1.TabIndex = 181
		Me.LblEmail1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEmail0
		'
		Me.LblEmail0.BackColor = System.Drawing.SystemColors.Menu
		Me.LblEmail0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEmail0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEmail0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEmail0.Location = New System.Drawing.Point(12, 18)
		Me.LblEmail0.Name = "LblEmail0"
		Me.LblEmail0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEmail0.Size = New System.Drawing.Size(161, 17)
		Me.LblEmail0.TabIndex = 180
		Me.LblEmail0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'RdbMethMess2
		'
		Me.RdbMethMess2.AutoSize = True
		Me.RdbMethMess2.Location = New System.Drawing.Point(331, 20)
		Me.RdbMethMess2.Name = "RdbMethMess2"
		Me.RdbMethMess2.Size = New System.Drawing.Size(90, 17)
		Me.RdbMethMess2.TabIndex = 181
		Me.RdbMethMess2.Text = "RadioButton1"
		Me.RdbMethMess2.UseVisualStyleBackColor = True
		'
		'RdbMethMess1
		'
		Me.RdbMethMess1.AutoSize = True
		Me.RdbMethMess1.Location = New System.Drawing.Point(176, 20)
		Me.RdbMethMess1.Name = "RdbMethMess1"
		Me.RdbMethMess1.Size = New System.Drawing.Size(90, 17)
		Me.RdbMethMess1.TabIndex = 180
		Me.RdbMethMess1.Text = "RadioButton1"
		Me.RdbMethMess1.UseVisualStyleBackColor = True
		'
		'RdbMethMess0
		'
		Me.RdbMethMess0.AutoSize = True
		Me.RdbMethMess0.Checked = True
		Me.RdbMethMess0.Location = New System.Drawing.Point(16, 20)
		Me.RdbMethMess0.Name = "RdbMethMess0"
		Me.RdbMethMess0.Size = New System.Drawing.Size(90, 17)
		Me.RdbMethMess0.TabIndex = 179
		Me.RdbMethMess0.TabStop = True
		Me.RdbMethMess0.Text = "RadioButton1"
		Me.RdbMethMess0.UseVisualStyleBackColor = True
		'
		'FraMenu7
		'
		Me.FraMenu7.BackColor = System.Drawing.SystemColors.Control
		Me.FraMenu7.Controls.Add(Me.FraModImp)
		Me.FraMenu7.Controls.Add(Me.TrvModImp)
		Me.FraMenu7.Controls.Add(Me.TlbModeles)
		Me.FraMenu7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraMenu7.Location = New System.Drawing.Point(8, 48)
		Me.FraMenu7.Name = "FraMenu7"
		Me.FraMenu7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraMenu7.Size = New System.Drawing.Size(777, 337)
		Me.FraMenu7.TabIndex = 22
		Me.FraMenu7.TabStop = False
		Me.FraMenu7.Visible = False
		'
		'FraModImp
		'
		Me.FraModImp.BackColor = System.Drawing.SystemColors.Control
		Me.FraModImp.Controls.Add(Me.CmdModImp)
		Me.FraModImp.Controls.Add(Me.TxtModImp1)
		Me.FraModImp.Controls.Add(Me.TxtModImp0)
		Me.FraModImp.Controls.Add(Me.RdbModImp1)
		Me.FraModImp.Controls.Add(Me.RdbModImp0)
		Me.FraModImp.Controls.Add(Me.LblModImp1)
		Me.FraModImp.Controls.Add(Me.LblModImp0)
		Me.FraModImp.Enabled = False
		Me.FraModImp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraModImp.Location = New System.Drawing.Point(368, 16)
		Me.FraModImp.Name = "FraModImp"
		Me.FraModImp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraModImp.Size = New System.Drawing.Size(401, 177)
		Me.FraModImp.TabIndex = 70
		Me.FraModImp.TabStop = False
		'
		'CmdModImp
		'
		Me.CmdModImp.BackColor = System.Drawing.SystemColors.Control
		Me.CmdModImp.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdModImp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdModImp.Location = New System.Drawing.Point(104, 80)
		Me.CmdModImp.Name = "CmdModImp"
		Me.CmdModImp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdModImp.Size = New System.Drawing.Size(25, 17)
		Me.CmdModImp.TabIndex = 75
		Me.CmdModImp.Text = "..."
		Me.CmdModImp.UseVisualStyleBackColor = False
		'
		'TxtModImp1
		'
		Me.TxtModImp1.AcceptsReturn = True
		Me.TxtModImp1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtModImp1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtModImp1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtModImp1.Location = New System.Drawing.Point(104, 56)
		Me.TxtModImp1.MaxLength = 0
		Me.TxtModImp1.Name = "TxtModImp1"
		Me.TxtModImp1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtModImp1.Size = New System.Drawing.Size(289, 20)
		Me.TxtModImp1.TabIndex = 74
		'
		'TxtModImp0
		'
		Me.TxtModImp0.AcceptsReturn = True
		Me.TxtModImp0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtModImp0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtModImp0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtModImp0.Location = New System.Drawing.Point(104, 24)
		Me.TxtModImp0.MaxLength = 0
		Me.TxtModImp0.Name = "TxtModImp0"
		Me.TxtModImp0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtModImp0.Size = New System.Drawing.Size(289, 20)
		Me.TxtModImp0.TabIndex = 73
		'
		'RdbModImp1
		'
		Me.RdbModImp1.BackColor = System.Drawing.SystemColors.Control
		Me.RdbModImp1.Cursor = System.Windows.Forms.Cursors.Default
		Me.RdbModImp1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RdbModImp1.Location = New System.Drawing.Point(8, 136)
		Me.RdbModImp1.Name = "RdbModImp1"
		Me.RdbModImp1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RdbModImp1.Size = New System.Drawing.Size(369, 33)
		Me.RdbModImp1.TabIndex = 77
		Me.RdbModImp1.TabStop = True
		Me.RdbModImp1.Text = "Option1"
		Me.RdbModImp1.UseVisualStyleBackColor = False
		'
		'RdbModImp0
		'
		Me.RdbModImp0.BackColor = System.Drawing.SystemColors.Control
		Me.RdbModImp0.Cursor = System.Windows.Forms.Cursors.Default
		Me.RdbModImp0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RdbModImp0.Location = New System.Drawing.Point(8, 104)
		Me.RdbModImp0.Name = "RdbModImp0"
		Me.RdbModImp0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RdbModImp0.Size = New System.Drawing.Size(369, 33)
		Me.RdbModImp0.TabIndex = 76
		Me.RdbModImp0.TabStop = True
		Me.RdbModImp0.Text = "Option1"
		Me.RdbModImp0.UseVisualStyleBackColor = False
		'
		'LblModImp1
		'
		Me.LblModImp1.BackColor = System.Drawing.SystemColors.Control
		Me.LblModImp1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblModImp1.ForeColor = System.Drawing.Color.Blue
		Me.LblModImp1.Location = New System.Drawing.Point(8, 56)
		Me.LblModImp1.Name = "LblModImp1"
		Me.LblModImp1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblModImp1.Size = New System.Drawing.Size(89, 17)
		Me.LblModImp1.TabIndex = 72
		Me.LblModImp1.Text = "Label1"
		'
		'LblModImp0
		'
		Me.LblModImp0.BackColor = System.Drawing.SystemColors.Control
		Me.LblModImp0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblModImp0.ForeColor = System.Drawing.Color.Blue
		Me.LblModImp0.Location = New System.Drawing.Point(8, 24)
		Me.LblModImp0.Name = "LblModImp0"
		Me.LblModImp0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblModImp0.Size = New System.Drawing.Size(89, 17)
		Me.LblModImp0.TabIndex = 71
		Me.LblModImp0.Text = "Label1"
		'
		'TrvModImp
		'
		Me.TrvModImp.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.TrvModImp.Location = New System.Drawing.Point(8, 16)
		Me.TrvModImp.Name = "TrvModImp"
		Me.TrvModImp.ShowRootLines = False
		Me.TrvModImp.Size = New System.Drawing.Size(353, 313)
		Me.TrvModImp.TabIndex = 69
		'
		'TlbModeles
		'
		Me.TlbModeles.BackColor = System.Drawing.SystemColors.Control
		Me.TlbModeles.Dock = System.Windows.Forms.DockStyle.None
		Me.TlbModeles.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbModeles.ImageScalingSize = New System.Drawing.Size(32, 32)
		Me.TlbModeles.Items.AddRange(New System.Windows.Forms.ToolStripItem(){Me._TlbModeles_Button1, Me._TlbModeles_Button2, Me._TlbModeles_Button3, Me._TlbModeles_Button4, Me._TlbModeles_Button5})
		Me.TlbModeles.Location = New System.Drawing.Point(368, 208)
		Me.TlbModeles.Name = "TlbModeles"
		Me.TlbModeles.Size = New System.Drawing.Size(84, 25)
		Me.TlbModeles.TabIndex = 68
		'
		'_TlbModeles_Button1
		'
		Me._TlbModeles_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbModeles_Button1.Name = "_TlbModeles_Button1"
		Me._TlbModeles_Button1.Size = New System.Drawing.Size(23, 22)
		Me._TlbModeles_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbModeles_Button2
		'
		Me._TlbModeles_Button2.Name = "_TlbModeles_Button2"
		Me._TlbModeles_Button2.Size = New System.Drawing.Size(6, 25)
		'
		'_TlbModeles_Button3
		'
		Me._TlbModeles_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbModeles_Button3.Name = "_TlbModeles_Button3"
		Me._TlbModeles_Button3.Size = New System.Drawing.Size(23, 22)
		Me._TlbModeles_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbModeles_Button4
		'
		Me._TlbModeles_Button4.Name = "_TlbModeles_Button4"
		Me._TlbModeles_Button4.Size = New System.Drawing.Size(6, 25)
		'
		'_TlbModeles_Button5
		'
		Me._TlbModeles_Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbModeles_Button5.Name = "_TlbModeles_Button5"
		Me._TlbModeles_Button5.Size = New System.Drawing.Size(23, 22)
		Me._TlbModeles_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'FraMenu2
		'
		Me.FraMenu2.BackColor = System.Drawing.SystemColors.Control
		Me.FraMenu2.Controls.Add(Me.TxtPurge3)
		Me.FraMenu2.Controls.Add(Me.TxtPurge2)
		Me.FraMenu2.Controls.Add(Me.ChkPurge1)
		Me.FraMenu2.Controls.Add(Me.ChkPurge0)
		Me.FraMenu2.Controls.Add(Me.TxtPurge1)
		Me.FraMenu2.Controls.Add(Me.TxtPurge0)
		Me.FraMenu2.Controls.Add(Me.LblPurge1)
		Me.FraMenu2.Controls.Add(Me.LblPurge0)
		Me.FraMenu2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraMenu2.Location = New System.Drawing.Point(144, 48)
		Me.FraMenu2.Name = "FraMenu2"
		Me.FraMenu2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraMenu2.Size = New System.Drawing.Size(473, 153)
		Me.FraMenu2.TabIndex = 12
		Me.FraMenu2.TabStop = False
		Me.FraMenu2.Visible = False
		'
		'TxtPurge3
		'
		Me.TxtPurge3.AcceptsReturn = True
		Me.TxtPurge3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPurge3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPurge3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPurge3.Location = New System.Drawing.Point(384, 104)
		Me.TxtPurge3.MaxLength = 0
		Me.TxtPurge3.Name = "TxtPurge3"
		Me.TxtPurge3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPurge3.Size = New System.Drawing.Size(73, 20)
		Me.TxtPurge3.TabIndex = 86
		'
		'TxtPurge2
		'
		Me.TxtPurge2.AcceptsReturn = True
		Me.TxtPurge2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPurge2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPurge2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPurge2.Location = New System.Drawing.Point(384, 40)
		Me.TxtPurge2.MaxLength = 0
		Me.TxtPurge2.Name = "TxtPurge2"
		Me.TxtPurge2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPurge2.Size = New System.Drawing.Size(73, 20)
		Me.TxtPurge2.TabIndex = 85
		'
		'ChkPurge1
		'
		Me.ChkPurge1.BackColor = System.Drawing.SystemColors.Control
		Me.ChkPurge1.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkPurge1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkPurge1.Location = New System.Drawing.Point(168, 104)
		Me.ChkPurge1.Name = "ChkPurge1"
		Me.ChkPurge1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkPurge1.Size = New System.Drawing.Size(241, 17)
		Me.ChkPurge1.TabIndex = 84
		Me.ChkPurge1.Text = "Check1"
		Me.ChkPurge1.UseVisualStyleBackColor = False
		'
		'ChkPurge0
		'
		Me.ChkPurge0.BackColor = System.Drawing.SystemColors.Control
		Me.ChkPurge0.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkPurge0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkPurge0.Location = New System.Drawing.Point(168, 40)
		Me.ChkPurge0.Name = "ChkPurge0"
		Me.ChkPurge0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkPurge0.Size = New System.Drawing.Size(241, 17)
		Me.ChkPurge0.TabIndex = 83
		Me.ChkPurge0.Text = "Check1"
		Me.ChkPurge0.UseVisualStyleBackColor = False
		'
		'TxtPurge1
		'
		Me.TxtPurge1.AcceptsReturn = True
		Me.TxtPurge1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPurge1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPurge1.Enabled = False
		Me.TxtPurge1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPurge1.Location = New System.Drawing.Point(384, 80)
		Me.TxtPurge1.MaxLength = 0
		Me.TxtPurge1.Name = "TxtPurge1"
		Me.TxtPurge1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPurge1.Size = New System.Drawing.Size(73, 20)
		Me.TxtPurge1.TabIndex = 82
		'
		'TxtPurge0
		'
		Me.TxtPurge0.AcceptsReturn = True
		Me.TxtPurge0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPurge0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPurge0.Enabled = False
		Me.TxtPurge0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPurge0.Location = New System.Drawing.Point(384, 16)
		Me.TxtPurge0.MaxLength = 0
		Me.TxtPurge0.Name = "TxtPurge0"
		Me.TxtPurge0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPurge0.Size = New System.Drawing.Size(73, 20)
		Me.TxtPurge0.TabIndex = 81
		'
		'LblPurge1
		'
		Me.LblPurge1.BackColor = System.Drawing.SystemColors.Control
		Me.LblPurge1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPurge1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPurge1.Location = New System.Drawing.Point(8, 80)
		Me.LblPurge1.Name = "LblPurge1"
		Me.LblPurge1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPurge1.Size = New System.Drawing.Size(401, 17)
		Me.LblPurge1.TabIndex = 80
		Me.LblPurge1.Text = "Label1"
		'
		'LblPurge0
		'
		Me.LblPurge0.BackColor = System.Drawing.SystemColors.Control
		Me.LblPurge0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPurge0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPurge0.Location = New System.Drawing.Point(8, 16)
		Me.LblPurge0.Name = "LblPurge0"
		Me.LblPurge0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPurge0.Size = New System.Drawing.Size(401, 17)
		Me.LblPurge0.TabIndex = 79
		Me.LblPurge0.Text = "Label1"
		'
		'FraMenu1
		'
		Me.FraMenu1.BackColor = System.Drawing.SystemColors.Control
		Me.FraMenu1.Controls.Add(Me.LstvConnections)
		Me.FraMenu1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraMenu1.Location = New System.Drawing.Point(8, 48)
		Me.FraMenu1.Name = "FraMenu1"
		Me.FraMenu1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraMenu1.Size = New System.Drawing.Size(497, 201)
		Me.FraMenu1.TabIndex = 11
		Me.FraMenu1.TabStop = False
		Me.FraMenu1.Visible = False
		'
		'LstvConnections
		'
		Me.LstvConnections.BackColor = System.Drawing.SystemColors.Window
		Me.LstvConnections.Columns.AddRange(New System.Windows.Forms.ColumnHeader(){Me._LstvConnections_ColumnHeader_1, Me._LstvConnections_ColumnHeader_2, Me._LstvConnections_ColumnHeader_3})
		Me.LstvConnections.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LstvConnections.GridLines = True
		Me.LstvConnections.HideSelection = False
		Me.LstvConnections.LabelEdit = True
		Me.LstvConnections.Location = New System.Drawing.Point(8, 16)
		Me.LstvConnections.Name = "LstvConnections"
		Me.LstvConnections.Size = New System.Drawing.Size(477, 177)
		Me.LstvConnections.TabIndex = 21
		Me.LstvConnections.UseCompatibleStateImageBehavior = False
		Me.LstvConnections.View = System.Windows.Forms.View.Details
		'
		'_LstvConnections_ColumnHeader_1
		'
		Me._LstvConnections_ColumnHeader_1.Width = 169
		'
		'_LstvConnections_ColumnHeader_2
		'
		Me._LstvConnections_ColumnHeader_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._LstvConnections_ColumnHeader_2.Width = 145
		'
		'_LstvConnections_ColumnHeader_3
		'
		Me._LstvConnections_ColumnHeader_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._LstvConnections_ColumnHeader_3.Width = 151
		'
		'FraMenu0
		'
		Me.FraMenu0.BackColor = System.Drawing.SystemColors.Control
		Me.FraMenu0.Controls.Add(Me.TxtBdd3)
		Me.FraMenu0.Controls.Add(Me.TxtBdd2)
		Me.FraMenu0.Controls.Add(Me.TxtBdd1)
		Me.FraMenu0.Controls.Add(Me.CmdBdd)
		Me.FraMenu0.Controls.Add(Me.TxtBdd0)
		Me.FraMenu0.Controls.Add(Me.lblbdd3)
		Me.FraMenu0.Controls.Add(Me.lblbdd2)
		Me.FraMenu0.Controls.Add(Me.lblbdd1)
		Me.FraMenu0.Controls.Add(Me.lblbdd0)
		Me.FraMenu0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraMenu0.Location = New System.Drawing.Point(8, 48)
		Me.FraMenu0.Name = "FraMenu0"
		Me.FraMenu0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraMenu0.Size = New System.Drawing.Size(553, 154)
		Me.FraMenu0.TabIndex = 23
		Me.FraMenu0.TabStop = False
		Me.FraMenu0.Visible = False
		'
		'TxtBdd3
		'
		Me.TxtBdd3.AcceptsReturn = True
		Me.TxtBdd3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBdd3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtBdd3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBdd3.Location = New System.Drawing.Point(144, 120)
		Me.TxtBdd3.MaxLength = 0
		Me.TxtBdd3.Name = "TxtBdd3"
		Me.TxtBdd3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtBdd3.Size = New System.Drawing.Size(401, 20)
		Me.TxtBdd3.TabIndex = 4
		'
		'TxtBdd2
		'
		Me.TxtBdd2.AcceptsReturn = True
		Me.TxtBdd2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBdd2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtBdd2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBdd2.Location = New System.Drawing.Point(144, 88)
		Me.TxtBdd2.MaxLength = 0
		Me.TxtBdd2.Name = "TxtBdd2"
		Me.TxtBdd2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtBdd2.Size = New System.Drawing.Size(401, 20)
		Me.TxtBdd2.TabIndex = 3
		'
		'TxtBdd1
		'
		Me.TxtBdd1.AcceptsReturn = True
		Me.TxtBdd1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBdd1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtBdd1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBdd1.Location = New System.Drawing.Point(144, 56)
		Me.TxtBdd1.MaxLength = 0
		Me.TxtBdd1.Name = "TxtBdd1"
		Me.TxtBdd1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtBdd1.Size = New System.Drawing.Size(401, 20)
		Me.TxtBdd1.TabIndex = 2
		'
		'CmdBdd
		'
		Me.CmdBdd.BackColor = System.Drawing.SystemColors.Control
		Me.CmdBdd.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdBdd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdBdd.Location = New System.Drawing.Point(520, 24)
		Me.CmdBdd.Name = "CmdBdd"
		Me.CmdBdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdBdd.Size = New System.Drawing.Size(25, 21)
		Me.CmdBdd.TabIndex = 1
		Me.CmdBdd.Text = "..."
		Me.CmdBdd.UseVisualStyleBackColor = False
		'
		'TxtBdd0
		'
		Me.TxtBdd0.AcceptsReturn = True
		Me.TxtBdd0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBdd0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtBdd0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBdd0.Location = New System.Drawing.Point(144, 24)
		Me.TxtBdd0.MaxLength = 0
		Me.TxtBdd0.Name = "TxtBdd0"
		Me.TxtBdd0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtBdd0.Size = New System.Drawing.Size(369, 20)
		Me.TxtBdd0.TabIndex = 0
		'
		'lblbdd3
		'
		Me.lblbdd3.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.lblbdd3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblbdd3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblbdd3.ForeColor = System.Drawing.Color.Black
		Me.lblbdd3.Location = New System.Drawing.Point(8, 120)
		Me.lblbdd3.Name = "lblbdd3"
		Me.lblbdd3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblbdd3.Size = New System.Drawing.Size(129, 17)
		Me.lblbdd3.TabIndex = 20
		Me.lblbdd3.Text = "Serveur"
		Me.lblbdd3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblbdd2
		'
		Me.lblbdd2.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.lblbdd2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblbdd2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblbdd2.ForeColor = System.Drawing.Color.Black
		Me.lblbdd2.Location = New System.Drawing.Point(8, 88)
		Me.lblbdd2.Name = "lblbdd2"
		Me.lblbdd2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblbdd2.Size = New System.Drawing.Size(129, 17)
		Me.lblbdd2.TabIndex = 19
		Me.lblbdd2.Text = "Serveur"
		Me.lblbdd2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblbdd1
		'
		Me.lblbdd1.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.lblbdd1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblbdd1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblbdd1.ForeColor = System.Drawing.Color.Black
		Me.lblbdd1.Location = New System.Drawing.Point(8, 56)
		Me.lblbdd1.Name = "lblbdd1"
		Me.lblbdd1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblbdd1.Size = New System.Drawing.Size(129, 17)
		Me.lblbdd1.TabIndex = 18
		Me.lblbdd1.Text = "Serveur"
		Me.lblbdd1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblbdd0
		'
		Me.lblbdd0.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.lblbdd0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblbdd0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblbdd0.ForeColor = System.Drawing.Color.Black
		Me.lblbdd0.Location = New System.Drawing.Point(8, 24)
		Me.lblbdd0.Name = "lblbdd0"
		Me.lblbdd0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblbdd0.Size = New System.Drawing.Size(129, 17)
		Me.lblbdd0.TabIndex = 17
		Me.lblbdd0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'chkSignatures
		'
		Me.chkSignatures.AutoSize = True
		Me.chkSignatures.Location = New System.Drawing.Point(16, 234)
		Me.chkSignatures.Name = "chkSignatures"
		Me.chkSignatures.Size = New System.Drawing.Size(81, 17)
		Me.chkSignatures.TabIndex = 228
		Me.chkSignatures.Text = "CheckBox1"
		Me.chkSignatures.UseVisualStyleBackColor = True
		'
		'FrmAdmin_Sypret
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(785, 460)
		Me.ControlBox = False
		Me.Controls.Add(Me.FraMenu5)
		Me.Controls.Add(Me.FraMenu4)
		Me.Controls.Add(Me.FraMenu0)
		Me.Controls.Add(Me.CmdVA1)
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.TlbPrincipale)
		Me.Controls.Add(Me.FraMenu1)
		Me.Controls.Add(Me.FraMenu2)
		Me.Controls.Add(Me.FraMenu3)
		Me.Controls.Add(Me.FraMenu7)
		Me.Controls.Add(Me.FraMenu6)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(105, 23)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmAdmin_Sypret"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraMenu5.ResumeLayout(False)
		Me.TbsParam.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage1.PerformLayout()
		Me.TabPage2.ResumeLayout(False)
		Me.TabPage2.PerformLayout()
		Me.TabP3.ResumeLayout(False)
		Me.TabP3.PerformLayout()
		Me.FraMenu4.ResumeLayout(False)
		Me.FraMenu4.PerformLayout()
		Me.TlbUtil.ResumeLayout(False)
		Me.TlbUtil.PerformLayout()
		Me.TbsUtil.ResumeLayout(False)
		Me.TabPage4.ResumeLayout(False)
		Me.FraUtil.ResumeLayout(False)
		Me.FraUtil.PerformLayout()
		Me.TabPage3.ResumeLayout(False)
		Me.FraDroitsUtil.ResumeLayout(False)
		Me.FraDroitsUtil.PerformLayout()
		Me.FraMenu6.ResumeLayout(False)
		Me.FraMenu6.PerformLayout()
		Me.TlbCB.ResumeLayout(False)
		Me.TlbCB.PerformLayout()
		Me.TbsCB.ResumeLayout(False)
		Me.TabPage5.ResumeLayout(False)
		Me.FraCB0.ResumeLayout(False)
		Me.FraCB0.PerformLayout()
		CType(Me.ImgOrient0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ImgOrient1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage6.ResumeLayout(False)
		Me.FraCB1.ResumeLayout(False)
		Me.FraCB1.PerformLayout()
		Me.TlbPrincipale.ResumeLayout(False)
		Me.TlbPrincipale.PerformLayout()
		Me.FraMenu3.ResumeLayout(False)
		Me.FraMenu3.PerformLayout()
		Me.FraMethMess1.ResumeLayout(False)
		Me.FraMethMess1.PerformLayout()
		Me.FraMethMess0.ResumeLayout(False)
		Me.FraMethMess0.PerformLayout()
		Me.FraMenu7.ResumeLayout(False)
		Me.FraMenu7.PerformLayout()
		Me.FraModImp.ResumeLayout(False)
		Me.FraModImp.PerformLayout()
		Me.TlbModeles.ResumeLayout(False)
		Me.TlbModeles.PerformLayout()
		Me.FraMenu2.ResumeLayout(False)
		Me.FraMenu2.PerformLayout()
		Me.FraMenu1.ResumeLayout(False)
		Me.FraMenu0.ResumeLayout(False)
		Me.FraMenu0.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
