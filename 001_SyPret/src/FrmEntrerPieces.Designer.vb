<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEntrerPieces
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents RdbFiltre2 As System.Windows.Forms.RadioButton
	Public WithEvents RdbFiltre1 As System.Windows.Forms.RadioButton
	Public WithEvents TxtFam1 As System.Windows.Forms.TextBox
	Public WithEvents TxtFam0 As System.Windows.Forms.TextBox
	Public WithEvents FraFam As System.Windows.Forms.GroupBox
	Public WithEvents CmdGrFam As System.Windows.Forms.Button
    Public WithEvents CmdVA0 As System.Windows.Forms.Button
    Public WithEvents CmdVA1 As System.Windows.Forms.Button
    Public WithEvents __TlbFonctions_1_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFonctions1 As System.Windows.Forms.ToolStrip
	Public WithEvents __TlbFonctions_0_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents __TlbFonctions_0_Button2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents __TlbFonctions_0_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFonctions0 As System.Windows.Forms.ToolStrip
	Public WithEvents __TlbFonctions_2_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFonctions2 As System.Windows.Forms.ToolStrip
	Public WithEvents FraCde As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEntrerPieces))
        Me.RdbFiltre2 = New System.Windows.Forms.RadioButton()
        Me.RdbFiltre1 = New System.Windows.Forms.RadioButton()
        Me.FraFam = New System.Windows.Forms.GroupBox()
        Me.TxtFam1 = New System.Windows.Forms.TextBox()
        Me.TxtFam0 = New System.Windows.Forms.TextBox()
        Me.CmdGrFam = New System.Windows.Forms.Button()
        Me.FraCde = New System.Windows.Forms.GroupBox()
        Me.C1FGStock = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FGPGene = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.CmdVA0 = New System.Windows.Forms.Button()
        Me.CmdVA1 = New System.Windows.Forms.Button()
        Me.TlbFonctions1 = New System.Windows.Forms.ToolStrip()
        Me.__TlbFonctions_1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.TlbFonctions0 = New System.Windows.Forms.ToolStrip()
        Me.__TlbFonctions_0_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.__TlbFonctions_0_Button2 = New System.Windows.Forms.ToolStripSeparator()
        Me.__TlbFonctions_0_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.TlbFonctions2 = New System.Windows.Forms.ToolStrip()
        Me.__TlbFonctions_2_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.C1Cbo_Tiers = New C1.Win.C1List.C1Combo()
        Me.FraFam.SuspendLayout
        Me.FraCde.SuspendLayout
        CType(Me.C1FGStock,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.C1FGPGene,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TlbFonctions1.SuspendLayout
        Me.TlbFonctions0.SuspendLayout
        Me.TlbFonctions2.SuspendLayout
        CType(Me.C1Cbo_Tiers,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'RdbFiltre2
        '
        Me.RdbFiltre2.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFiltre2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFiltre2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFiltre2.Location = New System.Drawing.Point(284, 4)
        Me.RdbFiltre2.Name = "RdbFiltre2"
        Me.RdbFiltre2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFiltre2.Size = New System.Drawing.Size(209, 17)
        Me.RdbFiltre2.TabIndex = 15
        Me.RdbFiltre2.TabStop = true
        Me.RdbFiltre2.Text = "Option1"
        Me.RdbFiltre2.UseVisualStyleBackColor = false
        '
        'RdbFiltre1
        '
        Me.RdbFiltre1.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFiltre1.Checked = true
        Me.RdbFiltre1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFiltre1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFiltre1.Location = New System.Drawing.Point(12, 4)
        Me.RdbFiltre1.Name = "RdbFiltre1"
        Me.RdbFiltre1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFiltre1.Size = New System.Drawing.Size(233, 17)
        Me.RdbFiltre1.TabIndex = 8
        Me.RdbFiltre1.TabStop = true
        Me.RdbFiltre1.Text = "Option1"
        Me.RdbFiltre1.UseVisualStyleBackColor = false
        '
        'FraFam
        '
        Me.FraFam.BackColor = System.Drawing.SystemColors.Control
        Me.FraFam.Controls.Add(Me.TxtFam1)
        Me.FraFam.Controls.Add(Me.TxtFam0)
        Me.FraFam.Enabled = false
        Me.FraFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraFam.Location = New System.Drawing.Point(12, 20)
        Me.FraFam.Name = "FraFam"
        Me.FraFam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraFam.Size = New System.Drawing.Size(232, 62)
        Me.FraFam.TabIndex = 3
        Me.FraFam.TabStop = false
        '
        'TxtFam1
        '
        Me.TxtFam1.AcceptsReturn = true
        Me.TxtFam1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFam1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFam1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFam1.Location = New System.Drawing.Point(3, 35)
        Me.TxtFam1.MaxLength = 0
        Me.TxtFam1.Name = "TxtFam1"
        Me.TxtFam1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFam1.Size = New System.Drawing.Size(225, 20)
        Me.TxtFam1.TabIndex = 5
        '
        'TxtFam0
        '
        Me.TxtFam0.AcceptsReturn = true
        Me.TxtFam0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFam0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFam0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFam0.Location = New System.Drawing.Point(4, 13)
        Me.TxtFam0.MaxLength = 0
        Me.TxtFam0.Name = "TxtFam0"
        Me.TxtFam0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFam0.Size = New System.Drawing.Size(162, 20)
        Me.TxtFam0.TabIndex = 4
        '
        'CmdGrFam
        '
        Me.CmdGrFam.BackColor = System.Drawing.SystemColors.Control
        Me.CmdGrFam.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdGrFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdGrFam.Location = New System.Drawing.Point(252, 28)
        Me.CmdGrFam.Name = "CmdGrFam"
        Me.CmdGrFam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdGrFam.Size = New System.Drawing.Size(22, 19)
        Me.CmdGrFam.TabIndex = 2
        Me.CmdGrFam.Text = "?"
        Me.CmdGrFam.UseVisualStyleBackColor = false
        '
        'FraCde
        '
        Me.FraCde.BackColor = System.Drawing.SystemColors.Control
        Me.FraCde.Controls.Add(Me.C1FGStock)
        Me.FraCde.Controls.Add(Me.C1FGPGene)
        Me.FraCde.Controls.Add(Me.CmdVA0)
        Me.FraCde.Controls.Add(Me.CmdVA1)
        Me.FraCde.Controls.Add(Me.TlbFonctions1)
        Me.FraCde.Controls.Add(Me.TlbFonctions0)
        Me.FraCde.Controls.Add(Me.TlbFonctions2)
        Me.FraCde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraCde.Location = New System.Drawing.Point(0, 80)
        Me.FraCde.Name = "FraCde"
        Me.FraCde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraCde.Size = New System.Drawing.Size(785, 436)
        Me.FraCde.TabIndex = 0
        Me.FraCde.TabStop = false
        '
        'C1FGStock
        '
        Me.C1FGStock.AutoResize = true
        Me.C1FGStock.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGStock.ColumnInfo = "4,0,0,0,0,95,Columns:0{Width:98;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.C1FGStock.ExtendLastCol = true
        Me.C1FGStock.Location = New System.Drawing.Point(0, 220)
        Me.C1FGStock.Name = "C1FGStock"
        Me.C1FGStock.Rows.Count = 1
        Me.C1FGStock.Rows.DefaultSize = 19
        Me.C1FGStock.Size = New System.Drawing.Size(780, 156)
        Me.C1FGStock.TabIndex = 92
        '
        'C1FGPGene
        '
        Me.C1FGPGene.AutoResize = true
        Me.C1FGPGene.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPGene.ColumnInfo = "3,0,0,0,0,95,Columns:0{Width:159;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.C1FGPGene.ExtendLastCol = true
        Me.C1FGPGene.Location = New System.Drawing.Point(4, 8)
        Me.C1FGPGene.Name = "C1FGPGene"
        Me.C1FGPGene.Rows.Count = 1
        Me.C1FGPGene.Rows.DefaultSize = 19
        Me.C1FGPGene.Size = New System.Drawing.Size(776, 164)
        Me.C1FGPGene.TabIndex = 91
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(312, 384)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA0.TabIndex = 17
        Me.CmdVA0.UseVisualStyleBackColor = false
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(424, 384)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA1.TabIndex = 16
        Me.CmdVA1.UseVisualStyleBackColor = false
        '
        'TlbFonctions1
        '
        Me.TlbFonctions1.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFonctions1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFonctions1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.__TlbFonctions_1_Button1})
        Me.TlbFonctions1.Location = New System.Drawing.Point(8, 176)
        Me.TlbFonctions1.Name = "TlbFonctions1"
        Me.TlbFonctions1.Size = New System.Drawing.Size(27, 25)
        Me.TlbFonctions1.TabIndex = 9
        '
        '__TlbFonctions_1_Button1
        '
        Me.__TlbFonctions_1_Button1.AutoSize = false
        Me.__TlbFonctions_1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.__TlbFonctions_1_Button1.Name = "__TlbFonctions_1_Button1"
        Me.__TlbFonctions_1_Button1.Size = New System.Drawing.Size(24, 22)
        Me.__TlbFonctions_1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TlbFonctions0
        '
        Me.TlbFonctions0.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFonctions0.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFonctions0.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.__TlbFonctions_0_Button1, Me.__TlbFonctions_0_Button2, Me.__TlbFonctions_0_Button3})
        Me.TlbFonctions0.Location = New System.Drawing.Point(8, 384)
        Me.TlbFonctions0.Name = "TlbFonctions0"
        Me.TlbFonctions0.Size = New System.Drawing.Size(55, 25)
        Me.TlbFonctions0.TabIndex = 10
        '
        '__TlbFonctions_0_Button1
        '
        Me.__TlbFonctions_0_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.__TlbFonctions_0_Button1.Name = "__TlbFonctions_0_Button1"
        Me.__TlbFonctions_0_Button1.Size = New System.Drawing.Size(23, 22)
        Me.__TlbFonctions_0_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '__TlbFonctions_0_Button2
        '
        Me.__TlbFonctions_0_Button2.Name = "__TlbFonctions_0_Button2"
        Me.__TlbFonctions_0_Button2.Size = New System.Drawing.Size(6, 25)
        '
        '__TlbFonctions_0_Button3
        '
        Me.__TlbFonctions_0_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.__TlbFonctions_0_Button3.Name = "__TlbFonctions_0_Button3"
        Me.__TlbFonctions_0_Button3.Size = New System.Drawing.Size(23, 22)
        Me.__TlbFonctions_0_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TlbFonctions2
        '
        Me.TlbFonctions2.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFonctions2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFonctions2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.__TlbFonctions_2_Button1})
        Me.TlbFonctions2.Location = New System.Drawing.Point(736, 176)
        Me.TlbFonctions2.Name = "TlbFonctions2"
        Me.TlbFonctions2.Size = New System.Drawing.Size(27, 25)
        Me.TlbFonctions2.TabIndex = 13
        '
        '__TlbFonctions_2_Button1
        '
        Me.__TlbFonctions_2_Button1.AutoSize = false
        Me.__TlbFonctions_2_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.__TlbFonctions_2_Button1.Name = "__TlbFonctions_2_Button1"
        Me.__TlbFonctions_2_Button1.Size = New System.Drawing.Size(24, 22)
        Me.__TlbFonctions_2_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me.C1Cbo_Tiers.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.C1Cbo_Tiers.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Cbo_Tiers.EditorHeight = 15
        Me.C1Cbo_Tiers.Images.Add(CType(resources.GetObject("C1Cbo_Tiers.Images"),System.Drawing.Image))
        Me.C1Cbo_Tiers.ItemHeight = 15
        Me.C1Cbo_Tiers.Location = New System.Drawing.Point(284, 28)
        Me.C1Cbo_Tiers.MatchEntryTimeout = CType(2000,Long)
        Me.C1Cbo_Tiers.MaxDropDownItems = CType(5,Short)
        Me.C1Cbo_Tiers.MaxLength = 32767
        Me.C1Cbo_Tiers.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Tiers.Name = "C1Cbo_Tiers"
        Me.C1Cbo_Tiers.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Tiers.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Tiers.Size = New System.Drawing.Size(262, 21)
        Me.C1Cbo_Tiers.TabIndex = 16
        Me.C1Cbo_Tiers.Text = "C1Combo1"
        Me.C1Cbo_Tiers.PropBag = resources.GetString("C1Cbo_Tiers.PropBag")
        '
        'FrmEntrerPieces
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(784, 520)
        Me.ControlBox = false
        Me.Controls.Add(Me.C1Cbo_Tiers)
        Me.Controls.Add(Me.RdbFiltre2)
        Me.Controls.Add(Me.RdbFiltre1)
        Me.Controls.Add(Me.FraFam)
        Me.Controls.Add(Me.CmdGrFam)
        Me.Controls.Add(Me.FraCde)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(4, 4)
        Me.Name = "FrmEntrerPieces"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FraFam.ResumeLayout(false)
        Me.FraFam.PerformLayout
        Me.FraCde.ResumeLayout(false)
        Me.FraCde.PerformLayout
        CType(Me.C1FGStock,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.C1FGPGene,System.ComponentModel.ISupportInitialize).EndInit
        Me.TlbFonctions1.ResumeLayout(false)
        Me.TlbFonctions1.PerformLayout
        Me.TlbFonctions0.ResumeLayout(false)
        Me.TlbFonctions0.PerformLayout
        Me.TlbFonctions2.ResumeLayout(false)
        Me.TlbFonctions2.PerformLayout
        CType(Me.C1Cbo_Tiers,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
	Friend WithEvents C1Cbo_Tiers As C1.Win.C1List.C1Combo
    Friend WithEvents C1FGPGene As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGStock As C1.Win.C1FlexGrid.C1FlexGrid
#End Region 
End Class
