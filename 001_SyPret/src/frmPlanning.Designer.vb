<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmPlanning
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	Public WithEvents TlbPlanning As System.Windows.Forms.ToolStrip
	Public WithEvents TlbPlanning_Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents C1FGPrets As C1.Win.C1FlexGrid.C1FlexGrid

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlanning))
        Me.TlbPlanning = New System.Windows.Forms.ToolStrip()
        Me.TlbPlanning_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.C1FGPrets = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.imgListTaches = New System.Windows.Forms.ImageList(Me.components)
        Me.CmdLigne = New System.Windows.Forms.Button()
        Me.FraFiltres = New System.Windows.Forms.GroupBox()
        Me.lblAffaire = New System.Windows.Forms.Label()
        Me.C1Cbo_Dem = New C1.Win.C1List.C1Combo()
        Me.lblintervenant = New System.Windows.Forms.Label()
        Me.C1Cbo_Affaires = New C1.Win.C1List.C1Combo()
        Me.TxtNS = New System.Windows.Forms.TextBox()
        Me.LblPiece = New System.Windows.Forms.Label()
        Me.CmdPiece = New System.Windows.Forms.Button()
        Me.TxtPiece = New System.Windows.Forms.TextBox()
        Me.ChkEtat3 = New System.Windows.Forms.CheckBox()
        Me.ChkEtat2 = New System.Windows.Forms.CheckBox()
        Me.ChkEtat1 = New System.Windows.Forms.CheckBox()
        Me.ChkEtat0 = New System.Windows.Forms.CheckBox()
        Me.TxtDate0 = New System.Windows.Forms.TextBox()
        Me.TxtDate1 = New System.Windows.Forms.TextBox()
        Me.TxtFiltreVisible = New System.Windows.Forms.TextBox()
        Me.CmdFiltre = New System.Windows.Forms.Button()
        Me.LblDate2 = New System.Windows.Forms.Label()
        Me.LblDate0 = New System.Windows.Forms.Label()
        Me.LblDate1 = New System.Windows.Forms.Label()
        Me.C1FGLignes = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TlbPlanning.SuspendLayout()
        CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFiltres.SuspendLayout()
        CType(Me.C1Cbo_Dem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Cbo_Affaires, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FGLignes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlbPlanning
        '
        Me.TlbPlanning.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbPlanning.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbPlanning_Button1})
        Me.TlbPlanning.Location = New System.Drawing.Point(0, 0)
        Me.TlbPlanning.Name = "TlbPlanning"
        Me.TlbPlanning.Size = New System.Drawing.Size(1025, 25)
        Me.TlbPlanning.TabIndex = 78
        '
        'TlbPlanning_Button1
        '
        Me.TlbPlanning_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbPlanning_Button1.Name = "TlbPlanning_Button1"
        Me.TlbPlanning_Button1.Size = New System.Drawing.Size(23, 22)
        Me.TlbPlanning_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'C1FGPrets
        '
        Me.C1FGPrets.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both
        Me.C1FGPrets.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FGPrets.AutoResize = True
        Me.C1FGPrets.ColumnInfo = "3,0,0,0,0,95,Columns:0{Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Style:""DataType:S" &
    "ystem.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.C1FGPrets.Location = New System.Drawing.Point(37, 169)
        Me.C1FGPrets.Name = "C1FGPrets"
        Me.C1FGPrets.Rows.Count = 2
        Me.C1FGPrets.Rows.DefaultSize = 19
        Me.C1FGPrets.Rows.Fixed = 2
        Me.C1FGPrets.Size = New System.Drawing.Size(981, 152)
        Me.C1FGPrets.StyleInfo = resources.GetString("C1FGPrets.StyleInfo")
        Me.C1FGPrets.TabIndex = 0
        '
        'imgListTaches
        '
        Me.imgListTaches.ImageStream = CType(resources.GetObject("imgListTaches.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListTaches.TransparentColor = System.Drawing.Color.Red
        Me.imgListTaches.Images.SetKeyName(0, "backvert.ico")
        Me.imgListTaches.Images.SetKeyName(1, "traitvert.ico")
        Me.imgListTaches.Images.SetKeyName(2, "suivantvert.ico")
        Me.imgListTaches.Images.SetKeyName(3, "backorange.ico")
        Me.imgListTaches.Images.SetKeyName(4, "traitorange.ico")
        Me.imgListTaches.Images.SetKeyName(5, "suivantorange.ico")
        Me.imgListTaches.Images.SetKeyName(6, "backrouge.ico")
        Me.imgListTaches.Images.SetKeyName(7, "traitrouge.ico")
        Me.imgListTaches.Images.SetKeyName(8, "suivantrouge.ico")
        '
        'CmdLigne
        '
        Me.CmdLigne.BackColor = System.Drawing.Color.Gold
        Me.CmdLigne.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdLigne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdLigne.Location = New System.Drawing.Point(6, 169)
        Me.CmdLigne.Name = "CmdLigne"
        Me.CmdLigne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdLigne.Size = New System.Drawing.Size(25, 25)
        Me.CmdLigne.TabIndex = 81
        Me.CmdLigne.Text = ">>"
        Me.CmdLigne.UseVisualStyleBackColor = False
        '
        'FraFiltres
        '
        Me.FraFiltres.BackColor = System.Drawing.SystemColors.Control
        Me.FraFiltres.Controls.Add(Me.lblAffaire)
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
        Me.FraFiltres.Controls.Add(Me.LblDate2)
        Me.FraFiltres.Controls.Add(Me.LblDate0)
        Me.FraFiltres.Controls.Add(Me.LblDate1)
        Me.FraFiltres.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraFiltres.Location = New System.Drawing.Point(6, 51)
        Me.FraFiltres.Name = "FraFiltres"
        Me.FraFiltres.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraFiltres.Size = New System.Drawing.Size(859, 112)
        Me.FraFiltres.TabIndex = 94
        Me.FraFiltres.TabStop = False
        '
        'lblAffaire
        '
        Me.lblAffaire.BackColor = System.Drawing.Color.Transparent
        Me.lblAffaire.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAffaire.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAffaire.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAffaire.Location = New System.Drawing.Point(574, 42)
        Me.lblAffaire.Name = "lblAffaire"
        Me.lblAffaire.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAffaire.Size = New System.Drawing.Size(128, 17)
        Me.lblAffaire.TabIndex = 32
        Me.lblAffaire.Text = "Label1"
        Me.lblAffaire.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.lblintervenant.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.TxtNS.Cursor = System.Windows.Forms.Cursors.IBeam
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
        Me.LblPiece.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.CmdPiece.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.TxtPiece.Cursor = System.Windows.Forms.Cursors.IBeam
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
        Me.ChkEtat3.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.ChkEtat2.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.ChkEtat1.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.ChkEtat0.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.TxtDate0.Cursor = System.Windows.Forms.Cursors.IBeam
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
        Me.TxtDate1.Cursor = System.Windows.Forms.Cursors.IBeam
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
        Me.TxtFiltreVisible.Cursor = System.Windows.Forms.Cursors.IBeam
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
        Me.CmdFiltre.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFiltre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFiltre.Location = New System.Drawing.Point(279, 39)
        Me.CmdFiltre.Name = "CmdFiltre"
        Me.CmdFiltre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdFiltre.Size = New System.Drawing.Size(22, 19)
        Me.CmdFiltre.TabIndex = 1
        Me.CmdFiltre.Text = "?"
        Me.CmdFiltre.UseVisualStyleBackColor = False
        '
        'LblDate2
        '
        Me.LblDate2.BackColor = System.Drawing.Color.Transparent
        Me.LblDate2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDate2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDate2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDate2.Location = New System.Drawing.Point(8, 16)
        Me.LblDate2.Name = "LblDate2"
        Me.LblDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDate2.Size = New System.Drawing.Size(265, 17)
        Me.LblDate2.TabIndex = 18
        Me.LblDate2.Text = "Label1"
        Me.LblDate2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDate0
        '
        Me.LblDate0.BackColor = System.Drawing.Color.Transparent
        Me.LblDate0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDate0.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.LblDate1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDate1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDate1.Location = New System.Drawing.Point(503, 15)
        Me.LblDate1.Name = "LblDate1"
        Me.LblDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDate1.Size = New System.Drawing.Size(97, 17)
        Me.LblDate1.TabIndex = 7
        Me.LblDate1.Text = "Label1"
        Me.LblDate1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'C1FGLignes
        '
        Me.C1FGLignes.AutoResize = True
        Me.C1FGLignes.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGLignes.ColumnInfo = resources.GetString("C1FGLignes.ColumnInfo")
        Me.C1FGLignes.ExtendLastCol = True
        Me.C1FGLignes.Location = New System.Drawing.Point(37, 337)
        Me.C1FGLignes.Name = "C1FGLignes"
        Me.C1FGLignes.Rows.Count = 1
        Me.C1FGLignes.Rows.DefaultSize = 19
        Me.C1FGLignes.Size = New System.Drawing.Size(752, 128)
        Me.C1FGLignes.TabIndex = 95
        Me.C1FGLignes.Visible = False
        '
        'frmPlanning
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1025, 522)
        Me.Controls.Add(Me.C1FGLignes)
        Me.Controls.Add(Me.FraFiltres)
        Me.Controls.Add(Me.CmdLigne)
        Me.Controls.Add(Me.C1FGPrets)
        Me.Controls.Add(Me.TlbPlanning)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPlanning"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Planning"
        Me.TlbPlanning.ResumeLayout(False)
        Me.TlbPlanning.PerformLayout()
        CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFiltres.ResumeLayout(False)
        Me.FraFiltres.PerformLayout()
        CType(Me.C1Cbo_Dem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Cbo_Affaires, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FGLignes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgListTaches As System.Windows.Forms.ImageList
    Public WithEvents CmdLigne As System.Windows.Forms.Button
    Public WithEvents FraFiltres As System.Windows.Forms.GroupBox
    Friend WithEvents C1Cbo_Dem As C1.Win.C1List.C1Combo
    Public WithEvents lblintervenant As System.Windows.Forms.Label
    Friend WithEvents C1Cbo_Affaires As C1.Win.C1List.C1Combo
    Public WithEvents TxtNS As System.Windows.Forms.TextBox
    Public WithEvents LblPiece As System.Windows.Forms.Label
    Public WithEvents CmdPiece As System.Windows.Forms.Button
    Public WithEvents TxtPiece As System.Windows.Forms.TextBox
    Public WithEvents ChkEtat3 As System.Windows.Forms.CheckBox
    Public WithEvents ChkEtat2 As System.Windows.Forms.CheckBox
    Public WithEvents ChkEtat1 As System.Windows.Forms.CheckBox
    Public WithEvents ChkEtat0 As System.Windows.Forms.CheckBox
    Public WithEvents TxtDate0 As System.Windows.Forms.TextBox
    Public WithEvents TxtDate1 As System.Windows.Forms.TextBox
    Public WithEvents TxtFiltreVisible As System.Windows.Forms.TextBox
    Public WithEvents CmdFiltre As System.Windows.Forms.Button
    Public WithEvents LblDate2 As System.Windows.Forms.Label
    Public WithEvents LblDate0 As System.Windows.Forms.Label
    Public WithEvents LblDate1 As System.Windows.Forms.Label
    Public WithEvents lblAffaire As System.Windows.Forms.Label
    Friend WithEvents C1FGLignes As C1.Win.C1FlexGrid.C1FlexGrid
#End Region
End Class
