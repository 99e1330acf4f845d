<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCBarres
#Region "Код, автоматически созданный конструктором форм Windows "
    Inherits System.Windows.Forms.Form
    'Форма переопределяет dispose для очистки списка компонентов.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
            Static fTerminateCalled As Boolean
            If Not fTerminateCalled Then
                fTerminateCalled = True
            End If
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer
    Public WithEvents ctlCB As ctlCB_SyPret
    Public WithEvents _TlbPieces_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbPieces_Button2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPieces_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbPieces_Button4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPieces_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbPieces As System.Windows.Forms.ToolStrip
    Public WithEvents _TlbFonctions_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbFonctions_Button2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbFonctions_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbFonctions_Button4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbFonctions_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbFonctions As System.Windows.Forms.ToolStrip
    'ПРИМЕЧАНИЕ: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения  используйте конструктор форм Windows Form.  Не изменяйте ее в редакторе исходного кода.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCBarres))
        Me.TlbPieces = New System.Windows.Forms.ToolStrip()
        Me._TlbPieces_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._TlbPieces_Button2 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbPieces_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._TlbPieces_Button4 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbPieces_Button5 = New System.Windows.Forms.ToolStripButton()
        Me.TlbFonctions = New System.Windows.Forms.ToolStrip()
        Me._TlbFonctions_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._TlbFonctions_Button2 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbFonctions_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._TlbFonctions_Button4 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbFonctions_Button5 = New System.Windows.Forms.ToolStripButton()
        Me.C1FGPieces = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.FraPiece = New System.Windows.Forms.GroupBox()
        Me.RdbFiltre4 = New System.Windows.Forms.RadioButton()
        Me.CmdPiece = New System.Windows.Forms.Button()
        Me.TxtPiece = New System.Windows.Forms.TextBox()
        Me.C1Cbo_Fourni = New C1.Win.C1List.C1Combo()
        Me.C1Cbo_Cdes = New C1.Win.C1List.C1Combo()
        Me.RdbFiltre3 = New System.Windows.Forms.RadioButton()
        Me.RdbFiltre2 = New System.Windows.Forms.RadioButton()
        Me.RdbFiltre1 = New System.Windows.Forms.RadioButton()
        Me.RdbFiltre0 = New System.Windows.Forms.RadioButton()
        Me.CmdMag = New System.Windows.Forms.Button()
        Me.FraMag = New System.Windows.Forms.GroupBox()
        Me.TxtMag0 = New System.Windows.Forms.TextBox()
        Me.TxtMag1 = New System.Windows.Forms.TextBox()
        Me.FraFam = New System.Windows.Forms.GroupBox()
        Me.TxtFam1 = New System.Windows.Forms.TextBox()
        Me.TxtFam0 = New System.Windows.Forms.TextBox()
        Me.CmdFam = New System.Windows.Forms.Button()
        Me.CboModeles = New System.Windows.Forms.ComboBox()
        Me.LblFiltre4 = New System.Windows.Forms.Label()
        Me.FraDesti = New System.Windows.Forms.GroupBox()
        Me.TxtFiltreCache = New System.Windows.Forms.TextBox()
        Me.TxtFiltreVisible = New System.Windows.Forms.TextBox()
        Me.CmdFiltre = New System.Windows.Forms.Button()
        Me.ctlCB = New ctlCB_SyPret()
        Me.TlbPieces.SuspendLayout()
        Me.TlbFonctions.SuspendLayout()
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraPiece.SuspendLayout()
        CType(Me.C1Cbo_Fourni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Cbo_Cdes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraMag.SuspendLayout()
        Me.FraFam.SuspendLayout()
        Me.FraDesti.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlbPieces
        '
        Me.TlbPieces.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbPieces.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbPieces_Button1, Me._TlbPieces_Button2, Me._TlbPieces_Button3, Me._TlbPieces_Button4, Me._TlbPieces_Button5})
        Me.TlbPieces.Location = New System.Drawing.Point(0, 0)
        Me.TlbPieces.Name = "TlbPieces"
        Me.TlbPieces.Size = New System.Drawing.Size(1150, 25)
        Me.TlbPieces.TabIndex = 12
        '
        '_TlbPieces_Button1
        '
        Me._TlbPieces_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbPieces_Button1.Name = "_TlbPieces_Button1"
        Me._TlbPieces_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbPieces_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbPieces_Button2
        '
        Me._TlbPieces_Button2.Name = "_TlbPieces_Button2"
        Me._TlbPieces_Button2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button3
        '
        Me._TlbPieces_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbPieces_Button3.Name = "_TlbPieces_Button3"
        Me._TlbPieces_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbPieces_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbPieces_Button4
        '
        Me._TlbPieces_Button4.Name = "_TlbPieces_Button4"
        Me._TlbPieces_Button4.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button5
        '
        Me._TlbPieces_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbPieces_Button5.Name = "_TlbPieces_Button5"
        Me._TlbPieces_Button5.Size = New System.Drawing.Size(23, 22)
        Me._TlbPieces_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TlbFonctions
        '
        Me.TlbFonctions.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFonctions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFonctions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbFonctions_Button1, Me._TlbFonctions_Button2, Me._TlbFonctions_Button3, Me._TlbFonctions_Button4, Me._TlbFonctions_Button5})
        Me.TlbFonctions.Location = New System.Drawing.Point(3, 460)
        Me.TlbFonctions.Name = "TlbFonctions"
        Me.TlbFonctions.Size = New System.Drawing.Size(84, 25)
        Me.TlbFonctions.TabIndex = 13
        '
        '_TlbFonctions_Button1
        '
        Me._TlbFonctions_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbFonctions_Button1.Name = "_TlbFonctions_Button1"
        Me._TlbFonctions_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbFonctions_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbFonctions_Button2
        '
        Me._TlbFonctions_Button2.Name = "_TlbFonctions_Button2"
        Me._TlbFonctions_Button2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbFonctions_Button3
        '
        Me._TlbFonctions_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbFonctions_Button3.Name = "_TlbFonctions_Button3"
        Me._TlbFonctions_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbFonctions_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbFonctions_Button4
        '
        Me._TlbFonctions_Button4.Name = "_TlbFonctions_Button4"
        Me._TlbFonctions_Button4.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbFonctions_Button5
        '
        Me._TlbFonctions_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbFonctions_Button5.Name = "_TlbFonctions_Button5"
        Me._TlbFonctions_Button5.Size = New System.Drawing.Size(23, 22)
        Me._TlbFonctions_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'C1FGPieces
        '
        Me.C1FGPieces.AutoResize = True
        Me.C1FGPieces.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPieces.ColumnInfo = "8,0,0,0,0,95,Columns:0{Width:159;Style:""TextAlign:LeftCenter;"";StyleFixed:""Text" &
    "Align:LeftCenter;"";}" & vbTab & "1{Style:""TextAlign:LeftCenter;"";StyleFixed:""TextAlign:LeftCen" &
    "ter;"";}" & vbTab
        Me.C1FGPieces.ExtendLastCol = True
        Me.C1FGPieces.Location = New System.Drawing.Point(4, 189)
        Me.C1FGPieces.Name = "C1FGPieces"
        Me.C1FGPieces.Rows.Count = 1
        Me.C1FGPieces.Rows.DefaultSize = 19
        Me.C1FGPieces.Size = New System.Drawing.Size(824, 267)
        Me.C1FGPieces.TabIndex = 91
        '
        'FraPiece
        '
        Me.FraPiece.Controls.Add(Me.RdbFiltre4)
        Me.FraPiece.Controls.Add(Me.CmdPiece)
        Me.FraPiece.Controls.Add(Me.TxtPiece)
        Me.FraPiece.Controls.Add(Me.C1Cbo_Fourni)
        Me.FraPiece.Controls.Add(Me.C1Cbo_Cdes)
        Me.FraPiece.Controls.Add(Me.RdbFiltre3)
        Me.FraPiece.Controls.Add(Me.RdbFiltre2)
        Me.FraPiece.Controls.Add(Me.RdbFiltre1)
        Me.FraPiece.Controls.Add(Me.RdbFiltre0)
        Me.FraPiece.Controls.Add(Me.CmdMag)
        Me.FraPiece.Controls.Add(Me.FraMag)
        Me.FraPiece.Controls.Add(Me.FraFam)
        Me.FraPiece.Controls.Add(Me.CmdFam)
        Me.FraPiece.Location = New System.Drawing.Point(3, 40)
        Me.FraPiece.Name = "FraPiece"
        Me.FraPiece.Size = New System.Drawing.Size(998, 116)
        Me.FraPiece.TabIndex = 92
        Me.FraPiece.TabStop = False
        '
        'RdbFiltre4
        '
        Me.RdbFiltre4.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFiltre4.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFiltre4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFiltre4.Location = New System.Drawing.Point(804, 19)
        Me.RdbFiltre4.Name = "RdbFiltre4"
        Me.RdbFiltre4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFiltre4.Size = New System.Drawing.Size(153, 17)
        Me.RdbFiltre4.TabIndex = 91
        Me.RdbFiltre4.TabStop = True
        Me.RdbFiltre4.Text = "Option1"
        Me.RdbFiltre4.UseVisualStyleBackColor = False
        '
        'CmdPiece
        '
        Me.CmdPiece.BackColor = System.Drawing.SystemColors.Control
        Me.CmdPiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdPiece.Location = New System.Drawing.Point(952, 78)
        Me.CmdPiece.Name = "CmdPiece"
        Me.CmdPiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdPiece.Size = New System.Drawing.Size(33, 33)
        Me.CmdPiece.TabIndex = 90
        Me.CmdPiece.UseVisualStyleBackColor = False
        '
        'TxtPiece
        '
        Me.TxtPiece.AcceptsReturn = True
        Me.TxtPiece.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPiece.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPiece.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPiece.Location = New System.Drawing.Point(797, 52)
        Me.TxtPiece.MaxLength = 0
        Me.TxtPiece.Name = "TxtPiece"
        Me.TxtPiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPiece.Size = New System.Drawing.Size(188, 20)
        Me.TxtPiece.TabIndex = 89
        Me.TxtPiece.TabStop = False
        '
        'C1Cbo_Fourni
        '
        Me.C1Cbo_Fourni.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Cbo_Fourni.Caption = ""
        Me.C1Cbo_Fourni.CaptionHeight = 17
        Me.C1Cbo_Fourni.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Cbo_Fourni.ColumnCaptionHeight = 17
        Me.C1Cbo_Fourni.ColumnFooterHeight = 17
        Me.C1Cbo_Fourni.ContentHeight = 15
        Me.C1Cbo_Fourni.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Cbo_Fourni.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Cbo_Fourni.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Cbo_Fourni.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Cbo_Fourni.EditorHeight = 15
        Me.C1Cbo_Fourni.Images.Add(CType(resources.GetObject("C1Cbo_Fourni.Images"), System.Drawing.Image))
        Me.C1Cbo_Fourni.ItemHeight = 15
        Me.C1Cbo_Fourni.Location = New System.Drawing.Point(401, 51)
        Me.C1Cbo_Fourni.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Fourni.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Fourni.MaxLength = 32767
        Me.C1Cbo_Fourni.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Fourni.Name = "C1Cbo_Fourni"
        Me.C1Cbo_Fourni.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Fourni.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Fourni.Size = New System.Drawing.Size(194, 21)
        Me.C1Cbo_Fourni.TabIndex = 22
        Me.C1Cbo_Fourni.Text = "C1Combo1"
        Me.C1Cbo_Fourni.PropBag = resources.GetString("C1Cbo_Fourni.PropBag")
        '
        'C1Cbo_Cdes
        '
        Me.C1Cbo_Cdes.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Cbo_Cdes.Caption = ""
        Me.C1Cbo_Cdes.CaptionHeight = 17
        Me.C1Cbo_Cdes.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Cbo_Cdes.ColumnCaptionHeight = 17
        Me.C1Cbo_Cdes.ColumnFooterHeight = 17
        Me.C1Cbo_Cdes.ContentHeight = 15
        Me.C1Cbo_Cdes.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Cbo_Cdes.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Cbo_Cdes.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Cbo_Cdes.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Cbo_Cdes.EditorHeight = 15
        Me.C1Cbo_Cdes.Images.Add(CType(resources.GetObject("C1Cbo_Cdes.Images"), System.Drawing.Image))
        Me.C1Cbo_Cdes.ItemHeight = 15
        Me.C1Cbo_Cdes.Location = New System.Drawing.Point(201, 51)
        Me.C1Cbo_Cdes.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Cdes.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Cdes.MaxLength = 32767
        Me.C1Cbo_Cdes.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Cdes.Name = "C1Cbo_Cdes"
        Me.C1Cbo_Cdes.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Cdes.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Cdes.Size = New System.Drawing.Size(194, 21)
        Me.C1Cbo_Cdes.TabIndex = 21
        Me.C1Cbo_Cdes.Text = "C1Combo1"
        Me.C1Cbo_Cdes.PropBag = resources.GetString("C1Cbo_Cdes.PropBag")
        '
        'RdbFiltre3
        '
        Me.RdbFiltre3.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFiltre3.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFiltre3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFiltre3.Location = New System.Drawing.Point(601, 19)
        Me.RdbFiltre3.Name = "RdbFiltre3"
        Me.RdbFiltre3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFiltre3.Size = New System.Drawing.Size(153, 17)
        Me.RdbFiltre3.TabIndex = 30
        Me.RdbFiltre3.TabStop = True
        Me.RdbFiltre3.Text = "Option1"
        Me.RdbFiltre3.UseVisualStyleBackColor = False
        '
        'RdbFiltre2
        '
        Me.RdbFiltre2.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFiltre2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFiltre2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFiltre2.Location = New System.Drawing.Point(401, 19)
        Me.RdbFiltre2.Name = "RdbFiltre2"
        Me.RdbFiltre2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFiltre2.Size = New System.Drawing.Size(153, 17)
        Me.RdbFiltre2.TabIndex = 29
        Me.RdbFiltre2.TabStop = True
        Me.RdbFiltre2.Text = "Option1"
        Me.RdbFiltre2.UseVisualStyleBackColor = False
        '
        'RdbFiltre1
        '
        Me.RdbFiltre1.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFiltre1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFiltre1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFiltre1.Location = New System.Drawing.Point(201, 19)
        Me.RdbFiltre1.Name = "RdbFiltre1"
        Me.RdbFiltre1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFiltre1.Size = New System.Drawing.Size(153, 17)
        Me.RdbFiltre1.TabIndex = 28
        Me.RdbFiltre1.TabStop = True
        Me.RdbFiltre1.Text = "Option1"
        Me.RdbFiltre1.UseVisualStyleBackColor = False
        '
        'RdbFiltre0
        '
        Me.RdbFiltre0.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFiltre0.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFiltre0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFiltre0.Location = New System.Drawing.Point(17, 19)
        Me.RdbFiltre0.Name = "RdbFiltre0"
        Me.RdbFiltre0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFiltre0.Size = New System.Drawing.Size(153, 17)
        Me.RdbFiltre0.TabIndex = 27
        Me.RdbFiltre0.TabStop = True
        Me.RdbFiltre0.Text = "Option1"
        Me.RdbFiltre0.UseVisualStyleBackColor = False
        '
        'CmdMag
        '
        Me.CmdMag.BackColor = System.Drawing.SystemColors.Control
        Me.CmdMag.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdMag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdMag.Location = New System.Drawing.Point(769, 51)
        Me.CmdMag.Name = "CmdMag"
        Me.CmdMag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdMag.Size = New System.Drawing.Size(22, 19)
        Me.CmdMag.TabIndex = 24
        Me.CmdMag.Text = "?"
        Me.CmdMag.UseVisualStyleBackColor = False
        '
        'FraMag
        '
        Me.FraMag.BackColor = System.Drawing.SystemColors.Control
        Me.FraMag.Controls.Add(Me.TxtMag0)
        Me.FraMag.Controls.Add(Me.TxtMag1)
        Me.FraMag.Enabled = False
        Me.FraMag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraMag.Location = New System.Drawing.Point(601, 43)
        Me.FraMag.Name = "FraMag"
        Me.FraMag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraMag.Size = New System.Drawing.Size(168, 62)
        Me.FraMag.TabIndex = 23
        Me.FraMag.TabStop = False
        '
        'TxtMag0
        '
        Me.TxtMag0.AcceptsReturn = True
        Me.TxtMag0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMag0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMag0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMag0.Location = New System.Drawing.Point(4, 13)
        Me.TxtMag0.MaxLength = 0
        Me.TxtMag0.Name = "TxtMag0"
        Me.TxtMag0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMag0.Size = New System.Drawing.Size(122, 20)
        Me.TxtMag0.TabIndex = 8
        '
        'TxtMag1
        '
        Me.TxtMag1.AcceptsReturn = True
        Me.TxtMag1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMag1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMag1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMag1.Location = New System.Drawing.Point(3, 35)
        Me.TxtMag1.MaxLength = 0
        Me.TxtMag1.Name = "TxtMag1"
        Me.TxtMag1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMag1.Size = New System.Drawing.Size(161, 20)
        Me.TxtMag1.TabIndex = 7
        '
        'FraFam
        '
        Me.FraFam.BackColor = System.Drawing.SystemColors.Control
        Me.FraFam.Controls.Add(Me.TxtFam1)
        Me.FraFam.Controls.Add(Me.TxtFam0)
        Me.FraFam.Enabled = False
        Me.FraFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraFam.Location = New System.Drawing.Point(9, 43)
        Me.FraFam.Name = "FraFam"
        Me.FraFam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraFam.Size = New System.Drawing.Size(160, 62)
        Me.FraFam.TabIndex = 20
        Me.FraFam.TabStop = False
        '
        'TxtFam1
        '
        Me.TxtFam1.AcceptsReturn = True
        Me.TxtFam1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFam1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFam1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFam1.Location = New System.Drawing.Point(3, 35)
        Me.TxtFam1.MaxLength = 0
        Me.TxtFam1.Name = "TxtFam1"
        Me.TxtFam1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFam1.Size = New System.Drawing.Size(153, 20)
        Me.TxtFam1.TabIndex = 3
        '
        'TxtFam0
        '
        Me.TxtFam0.AcceptsReturn = True
        Me.TxtFam0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFam0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFam0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFam0.Location = New System.Drawing.Point(4, 13)
        Me.TxtFam0.MaxLength = 0
        Me.TxtFam0.Name = "TxtFam0"
        Me.TxtFam0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFam0.Size = New System.Drawing.Size(122, 20)
        Me.TxtFam0.TabIndex = 2
        '
        'CmdFam
        '
        Me.CmdFam.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFam.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFam.Location = New System.Drawing.Point(169, 51)
        Me.CmdFam.Name = "CmdFam"
        Me.CmdFam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdFam.Size = New System.Drawing.Size(22, 19)
        Me.CmdFam.TabIndex = 19
        Me.CmdFam.Text = "?"
        Me.CmdFam.UseVisualStyleBackColor = False
        '
        'CboModeles
        '
        Me.CboModeles.BackColor = System.Drawing.SystemColors.Window
        Me.CboModeles.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboModeles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboModeles.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboModeles.Location = New System.Drawing.Point(184, 162)
        Me.CboModeles.Name = "CboModeles"
        Me.CboModeles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboModeles.Size = New System.Drawing.Size(161, 21)
        Me.CboModeles.TabIndex = 94
        '
        'LblFiltre4
        '
        Me.LblFiltre4.BackColor = System.Drawing.Color.Transparent
        Me.LblFiltre4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblFiltre4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblFiltre4.ForeColor = System.Drawing.Color.Blue
        Me.LblFiltre4.Location = New System.Drawing.Point(7, 162)
        Me.LblFiltre4.Name = "LblFiltre4"
        Me.LblFiltre4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblFiltre4.Size = New System.Drawing.Size(161, 17)
        Me.LblFiltre4.TabIndex = 93
        Me.LblFiltre4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraDesti
        '
        Me.FraDesti.Controls.Add(Me.TxtFiltreCache)
        Me.FraDesti.Controls.Add(Me.TxtFiltreVisible)
        Me.FraDesti.Controls.Add(Me.CmdFiltre)
        Me.FraDesti.Location = New System.Drawing.Point(3, 45)
        Me.FraDesti.Name = "FraDesti"
        Me.FraDesti.Size = New System.Drawing.Size(309, 65)
        Me.FraDesti.TabIndex = 95
        Me.FraDesti.TabStop = False
        Me.FraDesti.Visible = False
        '
        'TxtFiltreCache
        '
        Me.TxtFiltreCache.AcceptsReturn = True
        Me.TxtFiltreCache.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFiltreCache.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFiltreCache.Enabled = False
        Me.TxtFiltreCache.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFiltreCache.Location = New System.Drawing.Point(6, 19)
        Me.TxtFiltreCache.MaxLength = 0
        Me.TxtFiltreCache.Name = "TxtFiltreCache"
        Me.TxtFiltreCache.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFiltreCache.Size = New System.Drawing.Size(265, 20)
        Me.TxtFiltreCache.TabIndex = 18
        Me.TxtFiltreCache.Visible = False
        '
        'TxtFiltreVisible
        '
        Me.TxtFiltreVisible.AcceptsReturn = True
        Me.TxtFiltreVisible.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFiltreVisible.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFiltreVisible.Enabled = False
        Me.TxtFiltreVisible.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFiltreVisible.Location = New System.Drawing.Point(6, 27)
        Me.TxtFiltreVisible.MaxLength = 0
        Me.TxtFiltreVisible.Name = "TxtFiltreVisible"
        Me.TxtFiltreVisible.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFiltreVisible.Size = New System.Drawing.Size(265, 20)
        Me.TxtFiltreVisible.TabIndex = 17
        '
        'CmdFiltre
        '
        Me.CmdFiltre.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFiltre.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFiltre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFiltre.Location = New System.Drawing.Point(278, 27)
        Me.CmdFiltre.Name = "CmdFiltre"
        Me.CmdFiltre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdFiltre.Size = New System.Drawing.Size(22, 19)
        Me.CmdFiltre.TabIndex = 16
        Me.CmdFiltre.Text = "?"
        Me.CmdFiltre.UseVisualStyleBackColor = False
        '
        'ctlCB
        '
        Me.ctlCB.AccessibleName = "ctlCB_SyPret"
        Me.ctlCB.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.ctlCB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctlCB.Location = New System.Drawing.Point(512, 462)
        Me.ctlCB.Name = "ctlCB"
        Me.ctlCB.Size = New System.Drawing.Size(57, 41)
        Me.ctlCB.TabIndex = 20
        Me.ctlCB.Visible = False
        Me.ctlCB.VoirConfig = CType(0, Short)
        Me.ctlCB.VoirNS = CType(0, Short)
        '
        'FrmCBarres
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1150, 506)
        Me.Controls.Add(Me.FraDesti)
        Me.Controls.Add(Me.CboModeles)
        Me.Controls.Add(Me.LblFiltre4)
        Me.Controls.Add(Me.FraPiece)
        Me.Controls.Add(Me.C1FGPieces)
        Me.Controls.Add(Me.ctlCB)
        Me.Controls.Add(Me.TlbPieces)
        Me.Controls.Add(Me.TlbFonctions)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(152, 22)
        Me.Name = "FrmCBarres"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TlbPieces.ResumeLayout(False)
        Me.TlbPieces.PerformLayout()
        Me.TlbFonctions.ResumeLayout(False)
        Me.TlbFonctions.PerformLayout()
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraPiece.ResumeLayout(False)
        Me.FraPiece.PerformLayout()
        CType(Me.C1Cbo_Fourni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Cbo_Cdes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraMag.ResumeLayout(False)
        Me.FraMag.PerformLayout()
        Me.FraFam.ResumeLayout(False)
        Me.FraFam.PerformLayout()
        Me.FraDesti.ResumeLayout(False)
        Me.FraDesti.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1FGPieces As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents FraPiece As System.Windows.Forms.GroupBox
    Friend WithEvents C1Cbo_Fourni As C1.Win.C1List.C1Combo
    Friend WithEvents C1Cbo_Cdes As C1.Win.C1List.C1Combo
    Public WithEvents RdbFiltre3 As System.Windows.Forms.RadioButton
    Public WithEvents RdbFiltre2 As System.Windows.Forms.RadioButton
    Public WithEvents RdbFiltre1 As System.Windows.Forms.RadioButton
    Public WithEvents RdbFiltre0 As System.Windows.Forms.RadioButton
    Public WithEvents CmdMag As System.Windows.Forms.Button
    Public WithEvents FraMag As System.Windows.Forms.GroupBox
    Public WithEvents TxtMag0 As System.Windows.Forms.TextBox
    Public WithEvents TxtMag1 As System.Windows.Forms.TextBox
    Public WithEvents FraFam As System.Windows.Forms.GroupBox
    Public WithEvents TxtFam1 As System.Windows.Forms.TextBox
    Public WithEvents TxtFam0 As System.Windows.Forms.TextBox
    Public WithEvents CmdFam As System.Windows.Forms.Button
    Public WithEvents CboModeles As System.Windows.Forms.ComboBox
    Public WithEvents LblFiltre4 As System.Windows.Forms.Label
    Friend WithEvents FraDesti As System.Windows.Forms.GroupBox
    Public WithEvents TxtFiltreCache As System.Windows.Forms.TextBox
    Public WithEvents TxtFiltreVisible As System.Windows.Forms.TextBox
    Public WithEvents CmdFiltre As System.Windows.Forms.Button
    Public WithEvents RdbFiltre4 As System.Windows.Forms.RadioButton
    Public WithEvents CmdPiece As System.Windows.Forms.Button
    Public WithEvents TxtPiece As System.Windows.Forms.TextBox
#End Region
End Class
