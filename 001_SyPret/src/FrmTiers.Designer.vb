<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTiers
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	Public WithEvents _TlbTiers_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbTiers_Button2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbTiers_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbTiers_Button4 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbTiers_Button5 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbTiers_Button6 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbTiers_Button7 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbTiers_Button8 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbTiers_Button9 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbTiers_Button10 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbTiers_Button11 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbTiers As System.Windows.Forms.ToolStrip
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents TlbContacts As System.Windows.Forms.ToolStrip
	Public WithEvents _TlbContacts_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbContacts_Button2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbContacts_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbContacts_Button4 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbContacts_Button5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents TlbFct1 As System.Windows.Forms.ToolStrip
	Public WithEvents TlbFct1_Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents TlbFct0 As System.Windows.Forms.ToolStrip
	Public WithEvents TlbFct0_Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents FraTiers1 As System.Windows.Forms.GroupBox
    Public WithEvents TxtTiers19 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers18 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers17 As System.Windows.Forms.TextBox
    Public WithEvents LblTiers20 As System.Windows.Forms.Label
    Public WithEvents LblTiers19 As System.Windows.Forms.Label
    Public WithEvents LblTiers18 As System.Windows.Forms.Label
    Public WithEvents TxtTiers10 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers11 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers12 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers13 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers14 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers15 As System.Windows.Forms.TextBox
    Public WithEvents LblTiers10 As System.Windows.Forms.Label
    Public WithEvents LblTiers11 As System.Windows.Forms.Label
    Public WithEvents LblTiers12 As System.Windows.Forms.Label
    Public WithEvents LblTiers13 As System.Windows.Forms.Label
    Public WithEvents LblTiers14 As System.Windows.Forms.Label
    Public WithEvents LblTiers15 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents FraTiers0 As System.Windows.Forms.GroupBox
    Public WithEvents ChkNature2 As System.Windows.Forms.CheckBox
    Public WithEvents ChkNature1 As System.Windows.Forms.CheckBox
    Public WithEvents CboDevise As System.Windows.Forms.ComboBox
    Public WithEvents ChkNature0 As System.Windows.Forms.CheckBox
    Public WithEvents TxtTiers9 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers8 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers7 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers6 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers5 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers4 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers3 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers2 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers0 As System.Windows.Forms.TextBox
    Public WithEvents TxtTiers1 As System.Windows.Forms.TextBox
    Public WithEvents LblTiers16 As System.Windows.Forms.Label
    Public WithEvents LblTiers9 As System.Windows.Forms.Label
    Public WithEvents LblTiers8 As System.Windows.Forms.Label
    Public WithEvents LblTiers7 As System.Windows.Forms.Label
    Public WithEvents LblTiers6 As System.Windows.Forms.Label
    Public WithEvents LblTiers5 As System.Windows.Forms.Label
    Public WithEvents LblTiers4 As System.Windows.Forms.Label
    Public WithEvents LblTiers3 As System.Windows.Forms.Label
    Public WithEvents LblTiers2 As System.Windows.Forms.Label
    Public WithEvents LblTiers0 As System.Windows.Forms.Label
    Public WithEvents LblTiers1 As System.Windows.Forms.Label
    Friend WithEvents TabCTiers As System.Windows.Forms.TabControl
    Friend WithEvents C1Cbo_Metiers As C1.Win.C1List.C1Combo
    Friend WithEvents C1FGTiers1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGHisto As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGMetiers As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGCatalogue As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGContacts As C1.Win.C1FlexGrid.C1FlexGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTiers))
        Me.CmdVA0 = New System.Windows.Forms.Button()
        Me.CmdVA1 = New System.Windows.Forms.Button()
        Me.TlbTiers = New System.Windows.Forms.ToolStrip()
        Me._TlbTiers_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._TlbTiers_Button2 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbTiers_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._TlbTiers_Button4 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbTiers_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._TlbTiers_Button6 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbTiers_Button7 = New System.Windows.Forms.ToolStripButton()
        Me._TlbTiers_Button8 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbTiers_Button9 = New System.Windows.Forms.ToolStripButton()
        Me._TlbTiers_Button10 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbTiers_Button11 = New System.Windows.Forms.ToolStripButton()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.C1FGHisto = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.C1FGContacts = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TlbContacts = New System.Windows.Forms.ToolStrip()
        Me._TlbContacts_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._TlbContacts_Button2 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbContacts_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._TlbContacts_Button4 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbContacts_Button5 = New System.Windows.Forms.ToolStripButton()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.C1FGCatalogue = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TlbFct1 = New System.Windows.Forms.ToolStrip()
        Me.TlbFct1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.C1FGMetiers = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TlbFct0 = New System.Windows.Forms.ToolStrip()
        Me.TlbFct0_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.FraTiers1 = New System.Windows.Forms.GroupBox()
        Me.TxtTiers19 = New System.Windows.Forms.TextBox()
        Me.TxtTiers18 = New System.Windows.Forms.TextBox()
        Me.TxtTiers17 = New System.Windows.Forms.TextBox()
        Me.LblTiers20 = New System.Windows.Forms.Label()
        Me.LblTiers19 = New System.Windows.Forms.Label()
        Me.LblTiers18 = New System.Windows.Forms.Label()
        Me.TxtTiers10 = New System.Windows.Forms.TextBox()
        Me.TxtTiers11 = New System.Windows.Forms.TextBox()
        Me.TxtTiers12 = New System.Windows.Forms.TextBox()
        Me.TxtTiers13 = New System.Windows.Forms.TextBox()
        Me.TxtTiers14 = New System.Windows.Forms.TextBox()
        Me.TxtTiers15 = New System.Windows.Forms.TextBox()
        Me.LblTiers10 = New System.Windows.Forms.Label()
        Me.LblTiers11 = New System.Windows.Forms.Label()
        Me.LblTiers12 = New System.Windows.Forms.Label()
        Me.LblTiers13 = New System.Windows.Forms.Label()
        Me.LblTiers14 = New System.Windows.Forms.Label()
        Me.LblTiers15 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.FraTiers0 = New System.Windows.Forms.GroupBox()
        Me.ChkNature2 = New System.Windows.Forms.CheckBox()
        Me.ChkNature1 = New System.Windows.Forms.CheckBox()
        Me.CboDevise = New System.Windows.Forms.ComboBox()
        Me.ChkNature0 = New System.Windows.Forms.CheckBox()
        Me.TxtTiers9 = New System.Windows.Forms.TextBox()
        Me.TxtTiers8 = New System.Windows.Forms.TextBox()
        Me.TxtTiers7 = New System.Windows.Forms.TextBox()
        Me.TxtTiers6 = New System.Windows.Forms.TextBox()
        Me.TxtTiers5 = New System.Windows.Forms.TextBox()
        Me.TxtTiers4 = New System.Windows.Forms.TextBox()
        Me.TxtTiers3 = New System.Windows.Forms.TextBox()
        Me.TxtTiers2 = New System.Windows.Forms.TextBox()
        Me.TxtTiers0 = New System.Windows.Forms.TextBox()
        Me.TxtTiers1 = New System.Windows.Forms.TextBox()
        Me.LblTiers16 = New System.Windows.Forms.Label()
        Me.LblTiers9 = New System.Windows.Forms.Label()
        Me.LblTiers8 = New System.Windows.Forms.Label()
        Me.LblTiers7 = New System.Windows.Forms.Label()
        Me.LblTiers6 = New System.Windows.Forms.Label()
        Me.LblTiers5 = New System.Windows.Forms.Label()
        Me.LblTiers4 = New System.Windows.Forms.Label()
        Me.LblTiers3 = New System.Windows.Forms.Label()
        Me.LblTiers2 = New System.Windows.Forms.Label()
        Me.LblTiers0 = New System.Windows.Forms.Label()
        Me.LblTiers1 = New System.Windows.Forms.Label()
        Me.TabCTiers = New System.Windows.Forms.TabControl()
        Me.C1Cbo_Metiers = New C1.Win.C1List.C1Combo()
        Me.C1FGTiers1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TlbTiers.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.C1FGHisto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.C1FGContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbContacts.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.C1FGCatalogue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbFct1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.C1FGMetiers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbFct0.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.FraTiers1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.FraTiers0.SuspendLayout()
        Me.TabCTiers.SuspendLayout()
        CType(Me.C1Cbo_Metiers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FGTiers1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(452, 435)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA0.TabIndex = 0
        Me.CmdVA0.UseVisualStyleBackColor = False
        Me.CmdVA0.Visible = False
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(532, 435)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA1.TabIndex = 1
        Me.CmdVA1.UseVisualStyleBackColor = False
        Me.CmdVA1.Visible = False
        '
        'TlbTiers
        '
        Me.TlbTiers.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbTiers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbTiers_Button1, Me._TlbTiers_Button2, Me._TlbTiers_Button3, Me._TlbTiers_Button4, Me._TlbTiers_Button5, Me._TlbTiers_Button6, Me._TlbTiers_Button7, Me._TlbTiers_Button8, Me._TlbTiers_Button9, Me._TlbTiers_Button10, Me._TlbTiers_Button11})
        Me.TlbTiers.Location = New System.Drawing.Point(0, 0)
        Me.TlbTiers.Name = "TlbTiers"
        Me.TlbTiers.Size = New System.Drawing.Size(779, 25)
        Me.TlbTiers.TabIndex = 26
        '
        '_TlbTiers_Button1
        '
        Me._TlbTiers_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbTiers_Button1.Name = "_TlbTiers_Button1"
        Me._TlbTiers_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbTiers_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbTiers_Button2
        '
        Me._TlbTiers_Button2.Name = "_TlbTiers_Button2"
        Me._TlbTiers_Button2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbTiers_Button3
        '
        Me._TlbTiers_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbTiers_Button3.Name = "_TlbTiers_Button3"
        Me._TlbTiers_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbTiers_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbTiers_Button4
        '
        Me._TlbTiers_Button4.Name = "_TlbTiers_Button4"
        Me._TlbTiers_Button4.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbTiers_Button5
        '
        Me._TlbTiers_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbTiers_Button5.Name = "_TlbTiers_Button5"
        Me._TlbTiers_Button5.Size = New System.Drawing.Size(23, 22)
        Me._TlbTiers_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbTiers_Button6
        '
        Me._TlbTiers_Button6.Name = "_TlbTiers_Button6"
        Me._TlbTiers_Button6.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbTiers_Button7
        '
        Me._TlbTiers_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbTiers_Button7.Name = "_TlbTiers_Button7"
        Me._TlbTiers_Button7.Size = New System.Drawing.Size(23, 22)
        Me._TlbTiers_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbTiers_Button8
        '
        Me._TlbTiers_Button8.Name = "_TlbTiers_Button8"
        Me._TlbTiers_Button8.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbTiers_Button9
        '
        Me._TlbTiers_Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbTiers_Button9.Name = "_TlbTiers_Button9"
        Me._TlbTiers_Button9.Size = New System.Drawing.Size(23, 22)
        Me._TlbTiers_Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbTiers_Button10
        '
        Me._TlbTiers_Button10.Name = "_TlbTiers_Button10"
        Me._TlbTiers_Button10.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbTiers_Button11
        '
        Me._TlbTiers_Button11.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbTiers_Button11.Name = "_TlbTiers_Button11"
        Me._TlbTiers_Button11.Size = New System.Drawing.Size(23, 22)
        Me._TlbTiers_Button11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.C1FGHisto)
        Me.TabPage7.Location = New System.Drawing.Point(4, 4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(500, 331)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'C1FGHisto
        '
        Me.C1FGHisto.AutoResize = True
        Me.C1FGHisto.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGHisto.ColumnInfo = resources.GetString("C1FGHisto.ColumnInfo")
        Me.C1FGHisto.ExtendLastCol = True
        Me.C1FGHisto.Location = New System.Drawing.Point(0, 0)
        Me.C1FGHisto.Name = "C1FGHisto"
        Me.C1FGHisto.Rows.Count = 1
        Me.C1FGHisto.Rows.DefaultSize = 19
        Me.C1FGHisto.Size = New System.Drawing.Size(500, 328)
        Me.C1FGHisto.TabIndex = 70
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.C1FGContacts)
        Me.TabPage5.Controls.Add(Me.TlbContacts)
        Me.TabPage5.Location = New System.Drawing.Point(4, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(500, 331)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'C1FGContacts
        '
        Me.C1FGContacts.AutoResize = True
        Me.C1FGContacts.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGContacts.ColumnInfo = resources.GetString("C1FGContacts.ColumnInfo")
        Me.C1FGContacts.ExtendLastCol = True
        Me.C1FGContacts.Location = New System.Drawing.Point(0, 0)
        Me.C1FGContacts.Name = "C1FGContacts"
        Me.C1FGContacts.Rows.Count = 1
        Me.C1FGContacts.Rows.DefaultSize = 19
        Me.C1FGContacts.Size = New System.Drawing.Size(500, 279)
        Me.C1FGContacts.TabIndex = 72
        '
        'TlbContacts
        '
        Me.TlbContacts.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbContacts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbContacts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbContacts_Button1, Me._TlbContacts_Button2, Me._TlbContacts_Button3, Me._TlbContacts_Button4, Me._TlbContacts_Button5})
        Me.TlbContacts.Location = New System.Drawing.Point(1, 284)
        Me.TlbContacts.Name = "TlbContacts"
        Me.TlbContacts.Size = New System.Drawing.Size(84, 25)
        Me.TlbContacts.TabIndex = 59
        '
        '_TlbContacts_Button1
        '
        Me._TlbContacts_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbContacts_Button1.Name = "_TlbContacts_Button1"
        Me._TlbContacts_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbContacts_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbContacts_Button2
        '
        Me._TlbContacts_Button2.Name = "_TlbContacts_Button2"
        Me._TlbContacts_Button2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbContacts_Button3
        '
        Me._TlbContacts_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbContacts_Button3.Name = "_TlbContacts_Button3"
        Me._TlbContacts_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbContacts_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbContacts_Button4
        '
        Me._TlbContacts_Button4.Name = "_TlbContacts_Button4"
        Me._TlbContacts_Button4.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbContacts_Button5
        '
        Me._TlbContacts_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbContacts_Button5.Name = "_TlbContacts_Button5"
        Me._TlbContacts_Button5.Size = New System.Drawing.Size(23, 22)
        Me._TlbContacts_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.C1FGCatalogue)
        Me.TabPage4.Controls.Add(Me.TlbFct1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(500, 331)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'C1FGCatalogue
        '
        Me.C1FGCatalogue.AutoResize = True
        Me.C1FGCatalogue.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGCatalogue.ColumnInfo = resources.GetString("C1FGCatalogue.ColumnInfo")
        Me.C1FGCatalogue.ExtendLastCol = True
        Me.C1FGCatalogue.Location = New System.Drawing.Point(0, 0)
        Me.C1FGCatalogue.Name = "C1FGCatalogue"
        Me.C1FGCatalogue.Rows.Count = 1
        Me.C1FGCatalogue.Rows.DefaultSize = 19
        Me.C1FGCatalogue.Size = New System.Drawing.Size(500, 279)
        Me.C1FGCatalogue.TabIndex = 72
        '
        'TlbFct1
        '
        Me.TlbFct1.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFct1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFct1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbFct1_Button1})
        Me.TlbFct1.Location = New System.Drawing.Point(1, 284)
        Me.TlbFct1.Name = "TlbFct1"
        Me.TlbFct1.Size = New System.Drawing.Size(26, 25)
        Me.TlbFct1.TabIndex = 52
        '
        'TlbFct1_Button1
        '
        Me.TlbFct1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbFct1_Button1.Name = "TlbFct1_Button1"
        Me.TlbFct1_Button1.Size = New System.Drawing.Size(23, 22)
        Me.TlbFct1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.C1FGMetiers)
        Me.TabPage3.Controls.Add(Me.TlbFct0)
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(500, 331)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'C1FGMetiers
        '
        Me.C1FGMetiers.AutoResize = True
        Me.C1FGMetiers.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGMetiers.ColumnInfo = "2,0,0,0,0,95,Columns:0{Width:159;Style:""DataType:System.String;TextAlign:LeftC" & _
            "enter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "1{Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
        Me.C1FGMetiers.ExtendLastCol = True
        Me.C1FGMetiers.Location = New System.Drawing.Point(0, 1)
        Me.C1FGMetiers.Name = "C1FGMetiers"
        Me.C1FGMetiers.Rows.Count = 1
        Me.C1FGMetiers.Rows.DefaultSize = 19
        Me.C1FGMetiers.Size = New System.Drawing.Size(500, 279)
        Me.C1FGMetiers.TabIndex = 71
        '
        'TlbFct0
        '
        Me.TlbFct0.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFct0.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFct0.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbFct0_Button1})
        Me.TlbFct0.Location = New System.Drawing.Point(1, 284)
        Me.TlbFct0.Name = "TlbFct0"
        Me.TlbFct0.Size = New System.Drawing.Size(26, 25)
        Me.TlbFct0.TabIndex = 49
        '
        'TlbFct0_Button1
        '
        Me.TlbFct0_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbFct0_Button1.Name = "TlbFct0_Button1"
        Me.TlbFct0_Button1.Size = New System.Drawing.Size(23, 22)
        Me.TlbFct0_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.FraTiers1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(500, 331)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'FraTiers1
        '
        Me.FraTiers1.BackColor = System.Drawing.SystemColors.Control
        Me.FraTiers1.Controls.Add(Me.TxtTiers19)
        Me.FraTiers1.Controls.Add(Me.TxtTiers18)
        Me.FraTiers1.Controls.Add(Me.TxtTiers17)
        Me.FraTiers1.Controls.Add(Me.LblTiers20)
        Me.FraTiers1.Controls.Add(Me.LblTiers19)
        Me.FraTiers1.Controls.Add(Me.LblTiers18)
        Me.FraTiers1.Controls.Add(Me.TxtTiers10)
        Me.FraTiers1.Controls.Add(Me.TxtTiers11)
        Me.FraTiers1.Controls.Add(Me.TxtTiers12)
        Me.FraTiers1.Controls.Add(Me.TxtTiers13)
        Me.FraTiers1.Controls.Add(Me.TxtTiers14)
        Me.FraTiers1.Controls.Add(Me.TxtTiers15)
        Me.FraTiers1.Controls.Add(Me.LblTiers10)
        Me.FraTiers1.Controls.Add(Me.LblTiers11)
        Me.FraTiers1.Controls.Add(Me.LblTiers12)
        Me.FraTiers1.Controls.Add(Me.LblTiers13)
        Me.FraTiers1.Controls.Add(Me.LblTiers14)
        Me.FraTiers1.Controls.Add(Me.LblTiers15)
        Me.FraTiers1.Enabled = False
        Me.FraTiers1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraTiers1.Location = New System.Drawing.Point(1, 0)
        Me.FraTiers1.Name = "FraTiers1"
        Me.FraTiers1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraTiers1.Size = New System.Drawing.Size(497, 329)
        Me.FraTiers1.TabIndex = 39
        Me.FraTiers1.TabStop = False
        '
        'TxtTiers19
        '
        Me.TxtTiers19.AcceptsReturn = True
        Me.TxtTiers19.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers19.Location = New System.Drawing.Point(135, 254)
        Me.TxtTiers19.MaxLength = 30
        Me.TxtTiers19.Name = "TxtTiers19"
        Me.TxtTiers19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers19.Size = New System.Drawing.Size(233, 20)
        Me.TxtTiers19.TabIndex = 66
        '
        'TxtTiers18
        '
        Me.TxtTiers18.AcceptsReturn = True
        Me.TxtTiers18.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers18.Location = New System.Drawing.Point(135, 227)
        Me.TxtTiers18.MaxLength = 10
        Me.TxtTiers18.Name = "TxtTiers18"
        Me.TxtTiers18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers18.Size = New System.Drawing.Size(50, 20)
        Me.TxtTiers18.TabIndex = 65
        '
        'TxtTiers17
        '
        Me.TxtTiers17.AcceptsReturn = True
        Me.TxtTiers17.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers17.Location = New System.Drawing.Point(135, 201)
        Me.TxtTiers17.MaxLength = 20
        Me.TxtTiers17.Name = "TxtTiers17"
        Me.TxtTiers17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers17.Size = New System.Drawing.Size(233, 20)
        Me.TxtTiers17.TabIndex = 64
        '
        'LblTiers20
        '
        Me.LblTiers20.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers20.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers20.Location = New System.Drawing.Point(8, 256)
        Me.LblTiers20.Name = "LblTiers20"
        Me.LblTiers20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers20.Size = New System.Drawing.Size(121, 17)
        Me.LblTiers20.TabIndex = 63
        Me.LblTiers20.Text = "Label1"
        Me.LblTiers20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers19
        '
        Me.LblTiers19.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers19.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers19.Location = New System.Drawing.Point(8, 230)
        Me.LblTiers19.Name = "LblTiers19"
        Me.LblTiers19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers19.Size = New System.Drawing.Size(121, 17)
        Me.LblTiers19.TabIndex = 62
        Me.LblTiers19.Text = "Label1"
        Me.LblTiers19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers18
        '
        Me.LblTiers18.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers18.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers18.Location = New System.Drawing.Point(8, 204)
        Me.LblTiers18.Name = "LblTiers18"
        Me.LblTiers18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers18.Size = New System.Drawing.Size(121, 17)
        Me.LblTiers18.TabIndex = 61
        Me.LblTiers18.Text = "Label1"
        Me.LblTiers18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtTiers10
        '
        Me.TxtTiers10.AcceptsReturn = True
        Me.TxtTiers10.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers10.Location = New System.Drawing.Point(176, 16)
        Me.TxtTiers10.MaxLength = 40
        Me.TxtTiers10.Name = "TxtTiers10"
        Me.TxtTiers10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers10.Size = New System.Drawing.Size(49, 20)
        Me.TxtTiers10.TabIndex = 15
        Me.TxtTiers10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTiers11
        '
        Me.TxtTiers11.AcceptsReturn = True
        Me.TxtTiers11.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers11.Location = New System.Drawing.Point(136, 40)
        Me.TxtTiers11.MaxLength = 40
        Me.TxtTiers11.Name = "TxtTiers11"
        Me.TxtTiers11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers11.Size = New System.Drawing.Size(233, 20)
        Me.TxtTiers11.TabIndex = 16
        '
        'TxtTiers12
        '
        Me.TxtTiers12.AcceptsReturn = True
        Me.TxtTiers12.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers12.Location = New System.Drawing.Point(136, 64)
        Me.TxtTiers12.MaxLength = 250
        Me.TxtTiers12.Multiline = True
        Me.TxtTiers12.Name = "TxtTiers12"
        Me.TxtTiers12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers12.Size = New System.Drawing.Size(353, 43)
        Me.TxtTiers12.TabIndex = 17
        '
        'TxtTiers13
        '
        Me.TxtTiers13.AcceptsReturn = True
        Me.TxtTiers13.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers13.Location = New System.Drawing.Point(136, 112)
        Me.TxtTiers13.MaxLength = 150
        Me.TxtTiers13.Multiline = True
        Me.TxtTiers13.Name = "TxtTiers13"
        Me.TxtTiers13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers13.Size = New System.Drawing.Size(353, 43)
        Me.TxtTiers13.TabIndex = 18
        '
        'TxtTiers14
        '
        Me.TxtTiers14.AcceptsReturn = True
        Me.TxtTiers14.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers14.Location = New System.Drawing.Point(136, 160)
        Me.TxtTiers14.MaxLength = 40
        Me.TxtTiers14.Name = "TxtTiers14"
        Me.TxtTiers14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers14.Size = New System.Drawing.Size(41, 20)
        Me.TxtTiers14.TabIndex = 19
        Me.TxtTiers14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTiers15
        '
        Me.TxtTiers15.AcceptsReturn = True
        Me.TxtTiers15.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers15.Location = New System.Drawing.Point(336, 160)
        Me.TxtTiers15.MaxLength = 40
        Me.TxtTiers15.Name = "TxtTiers15"
        Me.TxtTiers15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers15.Size = New System.Drawing.Size(41, 20)
        Me.TxtTiers15.TabIndex = 20
        Me.TxtTiers15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblTiers10
        '
        Me.LblTiers10.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers10.Location = New System.Drawing.Point(8, 16)
        Me.LblTiers10.Name = "LblTiers10"
        Me.LblTiers10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers10.Size = New System.Drawing.Size(162, 17)
        Me.LblTiers10.TabIndex = 45
        Me.LblTiers10.Text = "Label1"
        Me.LblTiers10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers11
        '
        Me.LblTiers11.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers11.Location = New System.Drawing.Point(8, 40)
        Me.LblTiers11.Name = "LblTiers11"
        Me.LblTiers11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers11.Size = New System.Drawing.Size(121, 17)
        Me.LblTiers11.TabIndex = 44
        Me.LblTiers11.Text = "Label1"
        Me.LblTiers11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers12
        '
        Me.LblTiers12.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers12.Location = New System.Drawing.Point(8, 64)
        Me.LblTiers12.Name = "LblTiers12"
        Me.LblTiers12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers12.Size = New System.Drawing.Size(121, 43)
        Me.LblTiers12.TabIndex = 43
        Me.LblTiers12.Text = "Label1"
        Me.LblTiers12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers13
        '
        Me.LblTiers13.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers13.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers13.Location = New System.Drawing.Point(8, 112)
        Me.LblTiers13.Name = "LblTiers13"
        Me.LblTiers13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers13.Size = New System.Drawing.Size(121, 43)
        Me.LblTiers13.TabIndex = 42
        Me.LblTiers13.Text = "Label1"
        Me.LblTiers13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers14
        '
        Me.LblTiers14.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers14.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers14.Location = New System.Drawing.Point(8, 160)
        Me.LblTiers14.Name = "LblTiers14"
        Me.LblTiers14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers14.Size = New System.Drawing.Size(121, 17)
        Me.LblTiers14.TabIndex = 41
        Me.LblTiers14.Text = "Label1"
        Me.LblTiers14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers15
        '
        Me.LblTiers15.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers15.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers15.Location = New System.Drawing.Point(200, 160)
        Me.LblTiers15.Name = "LblTiers15"
        Me.LblTiers15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers15.Size = New System.Drawing.Size(121, 17)
        Me.LblTiers15.TabIndex = 40
        Me.LblTiers15.Text = "Label1"
        Me.LblTiers15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FraTiers0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(500, 331)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'FraTiers0
        '
        Me.FraTiers0.BackColor = System.Drawing.SystemColors.Control
        Me.FraTiers0.Controls.Add(Me.ChkNature2)
        Me.FraTiers0.Controls.Add(Me.ChkNature1)
        Me.FraTiers0.Controls.Add(Me.CboDevise)
        Me.FraTiers0.Controls.Add(Me.ChkNature0)
        Me.FraTiers0.Controls.Add(Me.TxtTiers9)
        Me.FraTiers0.Controls.Add(Me.TxtTiers8)
        Me.FraTiers0.Controls.Add(Me.TxtTiers7)
        Me.FraTiers0.Controls.Add(Me.TxtTiers6)
        Me.FraTiers0.Controls.Add(Me.TxtTiers5)
        Me.FraTiers0.Controls.Add(Me.TxtTiers4)
        Me.FraTiers0.Controls.Add(Me.TxtTiers3)
        Me.FraTiers0.Controls.Add(Me.TxtTiers2)
        Me.FraTiers0.Controls.Add(Me.TxtTiers0)
        Me.FraTiers0.Controls.Add(Me.TxtTiers1)
        Me.FraTiers0.Controls.Add(Me.LblTiers16)
        Me.FraTiers0.Controls.Add(Me.LblTiers9)
        Me.FraTiers0.Controls.Add(Me.LblTiers8)
        Me.FraTiers0.Controls.Add(Me.LblTiers7)
        Me.FraTiers0.Controls.Add(Me.LblTiers6)
        Me.FraTiers0.Controls.Add(Me.LblTiers5)
        Me.FraTiers0.Controls.Add(Me.LblTiers4)
        Me.FraTiers0.Controls.Add(Me.LblTiers3)
        Me.FraTiers0.Controls.Add(Me.LblTiers2)
        Me.FraTiers0.Controls.Add(Me.LblTiers0)
        Me.FraTiers0.Controls.Add(Me.LblTiers1)
        Me.FraTiers0.Enabled = False
        Me.FraTiers0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraTiers0.Location = New System.Drawing.Point(1, 0)
        Me.FraTiers0.Name = "FraTiers0"
        Me.FraTiers0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraTiers0.Size = New System.Drawing.Size(497, 329)
        Me.FraTiers0.TabIndex = 27
        Me.FraTiers0.TabStop = False
        '
        'ChkNature2
        '
        Me.ChkNature2.BackColor = System.Drawing.SystemColors.Control
        Me.ChkNature2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkNature2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkNature2.Location = New System.Drawing.Point(240, 224)
        Me.ChkNature2.Name = "ChkNature2"
        Me.ChkNature2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkNature2.Size = New System.Drawing.Size(99, 17)
        Me.ChkNature2.TabIndex = 62
        Me.ChkNature2.Text = "Check1"
        Me.ChkNature2.UseVisualStyleBackColor = False
        '
        'ChkNature1
        '
        Me.ChkNature1.BackColor = System.Drawing.SystemColors.Control
        Me.ChkNature1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkNature1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkNature1.Location = New System.Drawing.Point(126, 225)
        Me.ChkNature1.Name = "ChkNature1"
        Me.ChkNature1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkNature1.Size = New System.Drawing.Size(99, 17)
        Me.ChkNature1.TabIndex = 61
        Me.ChkNature1.Text = "Check1"
        Me.ChkNature1.UseVisualStyleBackColor = False
        '
        'CboDevise
        '
        Me.CboDevise.BackColor = System.Drawing.SystemColors.Window
        Me.CboDevise.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboDevise.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDevise.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboDevise.Location = New System.Drawing.Point(360, 144)
        Me.CboDevise.Name = "CboDevise"
        Me.CboDevise.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboDevise.Size = New System.Drawing.Size(129, 21)
        Me.CboDevise.TabIndex = 8
        '
        'ChkNature0
        '
        Me.ChkNature0.BackColor = System.Drawing.SystemColors.Control
        Me.ChkNature0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkNature0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkNature0.Location = New System.Drawing.Point(8, 224)
        Me.ChkNature0.Name = "ChkNature0"
        Me.ChkNature0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkNature0.Size = New System.Drawing.Size(97, 17)
        Me.ChkNature0.TabIndex = 12
        Me.ChkNature0.Text = "Check1"
        Me.ChkNature0.UseVisualStyleBackColor = False
        '
        'TxtTiers9
        '
        Me.TxtTiers9.AcceptsReturn = True
        Me.TxtTiers9.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers9.Location = New System.Drawing.Point(112, 248)
        Me.TxtTiers9.MaxLength = 0
        Me.TxtTiers9.Multiline = True
        Me.TxtTiers9.Name = "TxtTiers9"
        Me.TxtTiers9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers9.Size = New System.Drawing.Size(361, 75)
        Me.TxtTiers9.TabIndex = 14
        '
        'TxtTiers8
        '
        Me.TxtTiers8.AcceptsReturn = True
        Me.TxtTiers8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers8.Location = New System.Drawing.Point(112, 192)
        Me.TxtTiers8.MaxLength = 80
        Me.TxtTiers8.Name = "TxtTiers8"
        Me.TxtTiers8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers8.Size = New System.Drawing.Size(249, 20)
        Me.TxtTiers8.TabIndex = 11
        '
        'TxtTiers7
        '
        Me.TxtTiers7.AcceptsReturn = True
        Me.TxtTiers7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers7.Location = New System.Drawing.Point(360, 168)
        Me.TxtTiers7.MaxLength = 20
        Me.TxtTiers7.Name = "TxtTiers7"
        Me.TxtTiers7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers7.Size = New System.Drawing.Size(129, 20)
        Me.TxtTiers7.TabIndex = 10
        '
        'TxtTiers6
        '
        Me.TxtTiers6.AcceptsReturn = True
        Me.TxtTiers6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers6.Location = New System.Drawing.Point(112, 168)
        Me.TxtTiers6.MaxLength = 20
        Me.TxtTiers6.Name = "TxtTiers6"
        Me.TxtTiers6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers6.Size = New System.Drawing.Size(129, 20)
        Me.TxtTiers6.TabIndex = 9
        '
        'TxtTiers5
        '
        Me.TxtTiers5.AcceptsReturn = True
        Me.TxtTiers5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers5.Location = New System.Drawing.Point(112, 144)
        Me.TxtTiers5.MaxLength = 50
        Me.TxtTiers5.Name = "TxtTiers5"
        Me.TxtTiers5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers5.Size = New System.Drawing.Size(145, 20)
        Me.TxtTiers5.TabIndex = 7
        '
        'TxtTiers4
        '
        Me.TxtTiers4.AcceptsReturn = True
        Me.TxtTiers4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers4.Location = New System.Drawing.Point(288, 120)
        Me.TxtTiers4.MaxLength = 60
        Me.TxtTiers4.Name = "TxtTiers4"
        Me.TxtTiers4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers4.Size = New System.Drawing.Size(201, 20)
        Me.TxtTiers4.TabIndex = 6
        '
        'TxtTiers3
        '
        Me.TxtTiers3.AcceptsReturn = True
        Me.TxtTiers3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers3.Location = New System.Drawing.Point(112, 120)
        Me.TxtTiers3.MaxLength = 10
        Me.TxtTiers3.Name = "TxtTiers3"
        Me.TxtTiers3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers3.Size = New System.Drawing.Size(65, 20)
        Me.TxtTiers3.TabIndex = 5
        '
        'TxtTiers2
        '
        Me.TxtTiers2.AcceptsReturn = True
        Me.TxtTiers2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers2.Location = New System.Drawing.Point(112, 64)
        Me.TxtTiers2.MaxLength = 200
        Me.TxtTiers2.Multiline = True
        Me.TxtTiers2.Name = "TxtTiers2"
        Me.TxtTiers2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers2.Size = New System.Drawing.Size(377, 51)
        Me.TxtTiers2.TabIndex = 4
        '
        'TxtTiers0
        '
        Me.TxtTiers0.AcceptsReturn = True
        Me.TxtTiers0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers0.Location = New System.Drawing.Point(112, 16)
        Me.TxtTiers0.MaxLength = 40
        Me.TxtTiers0.Name = "TxtTiers0"
        Me.TxtTiers0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers0.Size = New System.Drawing.Size(273, 20)
        Me.TxtTiers0.TabIndex = 2
        '
        'TxtTiers1
        '
        Me.TxtTiers1.AcceptsReturn = True
        Me.TxtTiers1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTiers1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTiers1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTiers1.Location = New System.Drawing.Point(112, 40)
        Me.TxtTiers1.MaxLength = 50
        Me.TxtTiers1.Name = "TxtTiers1"
        Me.TxtTiers1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTiers1.Size = New System.Drawing.Size(321, 20)
        Me.TxtTiers1.TabIndex = 3
        '
        'LblTiers16
        '
        Me.LblTiers16.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers16.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers16.Location = New System.Drawing.Point(264, 144)
        Me.LblTiers16.Name = "LblTiers16"
        Me.LblTiers16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers16.Size = New System.Drawing.Size(89, 17)
        Me.LblTiers16.TabIndex = 46
        Me.LblTiers16.Text = "Label1"
        Me.LblTiers16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers9
        '
        Me.LblTiers9.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers9.Location = New System.Drawing.Point(8, 248)
        Me.LblTiers9.Name = "LblTiers9"
        Me.LblTiers9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers9.Size = New System.Drawing.Size(97, 17)
        Me.LblTiers9.TabIndex = 37
        Me.LblTiers9.Text = "Label1"
        Me.LblTiers9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers8
        '
        Me.LblTiers8.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers8.Location = New System.Drawing.Point(8, 192)
        Me.LblTiers8.Name = "LblTiers8"
        Me.LblTiers8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers8.Size = New System.Drawing.Size(97, 17)
        Me.LblTiers8.TabIndex = 36
        Me.LblTiers8.Text = "Label1"
        Me.LblTiers8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers7
        '
        Me.LblTiers7.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers7.Location = New System.Drawing.Point(256, 168)
        Me.LblTiers7.Name = "LblTiers7"
        Me.LblTiers7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers7.Size = New System.Drawing.Size(97, 17)
        Me.LblTiers7.TabIndex = 35
        Me.LblTiers7.Text = "Label1"
        Me.LblTiers7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers6
        '
        Me.LblTiers6.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers6.Location = New System.Drawing.Point(8, 168)
        Me.LblTiers6.Name = "LblTiers6"
        Me.LblTiers6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers6.Size = New System.Drawing.Size(97, 17)
        Me.LblTiers6.TabIndex = 34
        Me.LblTiers6.Text = "Label1"
        Me.LblTiers6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers5
        '
        Me.LblTiers5.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers5.Location = New System.Drawing.Point(8, 144)
        Me.LblTiers5.Name = "LblTiers5"
        Me.LblTiers5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers5.Size = New System.Drawing.Size(97, 17)
        Me.LblTiers5.TabIndex = 33
        Me.LblTiers5.Text = "Label1"
        Me.LblTiers5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers4
        '
        Me.LblTiers4.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers4.Location = New System.Drawing.Point(184, 120)
        Me.LblTiers4.Name = "LblTiers4"
        Me.LblTiers4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers4.Size = New System.Drawing.Size(97, 17)
        Me.LblTiers4.TabIndex = 32
        Me.LblTiers4.Text = "Label1"
        Me.LblTiers4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers3
        '
        Me.LblTiers3.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers3.Location = New System.Drawing.Point(8, 120)
        Me.LblTiers3.Name = "LblTiers3"
        Me.LblTiers3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers3.Size = New System.Drawing.Size(97, 17)
        Me.LblTiers3.TabIndex = 31
        Me.LblTiers3.Text = "Label1"
        Me.LblTiers3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers2
        '
        Me.LblTiers2.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers2.Location = New System.Drawing.Point(8, 64)
        Me.LblTiers2.Name = "LblTiers2"
        Me.LblTiers2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers2.Size = New System.Drawing.Size(97, 17)
        Me.LblTiers2.TabIndex = 30
        Me.LblTiers2.Text = "Label1"
        Me.LblTiers2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers0
        '
        Me.LblTiers0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblTiers0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers0.ForeColor = System.Drawing.Color.Blue
        Me.LblTiers0.Location = New System.Drawing.Point(8, 16)
        Me.LblTiers0.Name = "LblTiers0"
        Me.LblTiers0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers0.Size = New System.Drawing.Size(97, 17)
        Me.LblTiers0.TabIndex = 29
        Me.LblTiers0.Text = "Label1"
        Me.LblTiers0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTiers1
        '
        Me.LblTiers1.BackColor = System.Drawing.Color.Transparent
        Me.LblTiers1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTiers1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTiers1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTiers1.Location = New System.Drawing.Point(8, 40)
        Me.LblTiers1.Name = "LblTiers1"
        Me.LblTiers1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTiers1.Size = New System.Drawing.Size(97, 17)
        Me.LblTiers1.TabIndex = 28
        Me.LblTiers1.Text = "Label1"
        Me.LblTiers1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabCTiers
        '
        Me.TabCTiers.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabCTiers.Controls.Add(Me.TabPage1)
        Me.TabCTiers.Controls.Add(Me.TabPage2)
        Me.TabCTiers.Controls.Add(Me.TabPage3)
        Me.TabCTiers.Controls.Add(Me.TabPage4)
        Me.TabCTiers.Controls.Add(Me.TabPage5)
        Me.TabCTiers.Controls.Add(Me.TabPage7)
        Me.TabCTiers.Location = New System.Drawing.Point(271, 44)
        Me.TabCTiers.Name = "TabCTiers"
        Me.TabCTiers.SelectedIndex = 0
        Me.TabCTiers.Size = New System.Drawing.Size(508, 357)
        Me.TabCTiers.TabIndex = 66
        '
        'C1Cbo_Metiers
        '
        Me.C1Cbo_Metiers.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Cbo_Metiers.Caption = ""
        Me.C1Cbo_Metiers.CaptionHeight = 17
        Me.C1Cbo_Metiers.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Cbo_Metiers.ColumnCaptionHeight = 17
        Me.C1Cbo_Metiers.ColumnFooterHeight = 17
        Me.C1Cbo_Metiers.ContentHeight = 15
        Me.C1Cbo_Metiers.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Cbo_Metiers.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Cbo_Metiers.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Cbo_Metiers.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Cbo_Metiers.EditorHeight = 15
        Me.C1Cbo_Metiers.Images.Add(CType(resources.GetObject("C1Cbo_Metiers.Images"), System.Drawing.Image))
        Me.C1Cbo_Metiers.ItemHeight = 15
        Me.C1Cbo_Metiers.Location = New System.Drawing.Point(0, 44)
        Me.C1Cbo_Metiers.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Metiers.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Metiers.MaxLength = 32767
        Me.C1Cbo_Metiers.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Metiers.Name = "C1Cbo_Metiers"
        Me.C1Cbo_Metiers.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Metiers.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Metiers.Size = New System.Drawing.Size(265, 21)
        Me.C1Cbo_Metiers.TabIndex = 68
        Me.C1Cbo_Metiers.Text = "C1Combo1"
        Me.C1Cbo_Metiers.PropBag = resources.GetString("C1Cbo_Metiers.PropBag")
        '
        'C1FGTiers1
        '
        Me.C1FGTiers1.AutoResize = True
        Me.C1FGTiers1.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGTiers1.ColumnInfo = "2,0,0,0,0,95,Columns:0{Width:159;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.C1FGTiers1.ExtendLastCol = True
        Me.C1FGTiers1.Location = New System.Drawing.Point(0, 68)
        Me.C1FGTiers1.Name = "C1FGTiers1"
        Me.C1FGTiers1.Rows.Count = 2
        Me.C1FGTiers1.Rows.DefaultSize = 19
        Me.C1FGTiers1.Size = New System.Drawing.Size(268, 428)
        Me.C1FGTiers1.TabIndex = 69
        '
        'FrmTiers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(779, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.C1FGTiers1)
        Me.Controls.Add(Me.C1Cbo_Metiers)
        Me.Controls.Add(Me.TabCTiers)
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.CmdVA1)
        Me.Controls.Add(Me.TlbTiers)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(8, 8)
        Me.Name = "FrmTiers"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TlbTiers.ResumeLayout(False)
        Me.TlbTiers.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        CType(Me.C1FGHisto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.C1FGContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbContacts.ResumeLayout(False)
        Me.TlbContacts.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.C1FGCatalogue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbFct1.ResumeLayout(False)
        Me.TlbFct1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.C1FGMetiers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbFct0.ResumeLayout(False)
        Me.TlbFct0.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.FraTiers1.ResumeLayout(False)
        Me.FraTiers1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.FraTiers0.ResumeLayout(False)
        Me.FraTiers0.PerformLayout()
        Me.TabCTiers.ResumeLayout(False)
        CType(Me.C1Cbo_Metiers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FGTiers1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
