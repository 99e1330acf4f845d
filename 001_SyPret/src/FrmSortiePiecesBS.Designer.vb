<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSortiePiecesBS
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
	Public WithEvents TxtMag0 As System.Windows.Forms.TextBox
	Public WithEvents TxtMag1 As System.Windows.Forms.TextBox
	Public WithEvents CmdMag As System.Windows.Forms.Button
	Public WithEvents _TlbLignes_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbLignes As System.Windows.Forms.ToolStrip
	Public WithEvents RdbFiltre2 As System.Windows.Forms.RadioButton
	Public WithEvents RdbFiltre1 As System.Windows.Forms.RadioButton
	Public WithEvents TxtFam1 As System.Windows.Forms.TextBox
	Public WithEvents TxtFam0 As System.Windows.Forms.TextBox
	Public WithEvents FraFam As System.Windows.Forms.GroupBox
	Public WithEvents CmdGrFam As System.Windows.Forms.Button
	Public WithEvents ChkSortir As System.Windows.Forms.CheckBox
	Public WithEvents __TlbFonctions_1_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFonctions1 As System.Windows.Forms.ToolStrip
	Public WithEvents __TlbFonctions_0_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents __TlbFonctions_0_Button2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents __TlbFonctions_0_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFonctions0 As System.Windows.Forms.ToolStrip
	Public WithEvents __TlbFonctions_2_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFonctions2 As System.Windows.Forms.ToolStrip
	Public WithEvents FraCde As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSortiePiecesBS))
        Me.TxtMag0 = New System.Windows.Forms.TextBox()
        Me.TxtMag1 = New System.Windows.Forms.TextBox()
        Me.CmdMag = New System.Windows.Forms.Button()
        Me.TlbLignes = New System.Windows.Forms.ToolStrip()
        Me._TlbLignes_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.RdbFiltre2 = New System.Windows.Forms.RadioButton()
        Me.RdbFiltre1 = New System.Windows.Forms.RadioButton()
        Me.FraFam = New System.Windows.Forms.GroupBox()
        Me.TxtFam1 = New System.Windows.Forms.TextBox()
        Me.TxtFam0 = New System.Windows.Forms.TextBox()
        Me.CmdGrFam = New System.Windows.Forms.Button()
        Me.FraCde = New System.Windows.Forms.GroupBox()
        Me.C1FGSorties = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FGGene = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.ChkSortir = New System.Windows.Forms.CheckBox()
        Me.TlbFonctions1 = New System.Windows.Forms.ToolStrip()
        Me.__TlbFonctions_1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.TlbFonctions0 = New System.Windows.Forms.ToolStrip()
        Me.__TlbFonctions_0_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.__TlbFonctions_0_Button2 = New System.Windows.Forms.ToolStripSeparator()
        Me.__TlbFonctions_0_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.TlbFonctions2 = New System.Windows.Forms.ToolStrip()
        Me.__TlbFonctions_2_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.LblNS = New System.Windows.Forms.Label()
        Me.txtIdPiece = New System.Windows.Forms.TextBox()
        Me.TlbLignes.SuspendLayout()
        Me.FraFam.SuspendLayout()
        Me.FraCde.SuspendLayout()
        CType(Me.C1FGSorties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FGGene, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbFonctions1.SuspendLayout()
        Me.TlbFonctions0.SuspendLayout()
        Me.TlbFonctions2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtMag0
        '
        Me.TxtMag0.AcceptsReturn = True
        Me.TxtMag0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMag0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMag0.Enabled = False
        Me.TxtMag0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMag0.Location = New System.Drawing.Point(300, 77)
        Me.TxtMag0.MaxLength = 80
        Me.TxtMag0.Name = "TxtMag0"
        Me.TxtMag0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMag0.Size = New System.Drawing.Size(137, 20)
        Me.TxtMag0.TabIndex = 17
        '
        'TxtMag1
        '
        Me.TxtMag1.AcceptsReturn = True
        Me.TxtMag1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMag1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMag1.Enabled = False
        Me.TxtMag1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMag1.Location = New System.Drawing.Point(300, 101)
        Me.TxtMag1.MaxLength = 80
        Me.TxtMag1.Name = "TxtMag1"
        Me.TxtMag1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMag1.Size = New System.Drawing.Size(137, 20)
        Me.TxtMag1.TabIndex = 16
        '
        'CmdMag
        '
        Me.CmdMag.BackColor = System.Drawing.SystemColors.Control
        Me.CmdMag.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdMag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdMag.Location = New System.Drawing.Point(444, 77)
        Me.CmdMag.Name = "CmdMag"
        Me.CmdMag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdMag.Size = New System.Drawing.Size(19, 21)
        Me.CmdMag.TabIndex = 15
        Me.CmdMag.Text = "?"
        Me.CmdMag.UseVisualStyleBackColor = False
        '
        'TlbLignes
        '
        Me.TlbLignes.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbLignes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbLignes_Button1})
        Me.TlbLignes.Location = New System.Drawing.Point(0, 0)
        Me.TlbLignes.Name = "TlbLignes"
        Me.TlbLignes.Size = New System.Drawing.Size(794, 25)
        Me.TlbLignes.TabIndex = 10
        '
        '_TlbLignes_Button1
        '
        Me._TlbLignes_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbLignes_Button1.Name = "_TlbLignes_Button1"
        Me._TlbLignes_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbLignes_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'RdbFiltre2
        '
        Me.RdbFiltre2.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFiltre2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFiltre2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFiltre2.Location = New System.Drawing.Point(300, 48)
        Me.RdbFiltre2.Name = "RdbFiltre2"
        Me.RdbFiltre2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFiltre2.Size = New System.Drawing.Size(161, 17)
        Me.RdbFiltre2.TabIndex = 9
        Me.RdbFiltre2.Text = "Option1"
        Me.RdbFiltre2.UseVisualStyleBackColor = False
        '
        'RdbFiltre1
        '
        Me.RdbFiltre1.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFiltre1.Checked = True
        Me.RdbFiltre1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFiltre1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFiltre1.Location = New System.Drawing.Point(8, 48)
        Me.RdbFiltre1.Name = "RdbFiltre1"
        Me.RdbFiltre1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFiltre1.Size = New System.Drawing.Size(233, 17)
        Me.RdbFiltre1.TabIndex = 8
        Me.RdbFiltre1.TabStop = True
        Me.RdbFiltre1.Text = "Option1"
        Me.RdbFiltre1.UseVisualStyleBackColor = False
        '
        'FraFam
        '
        Me.FraFam.BackColor = System.Drawing.SystemColors.Control
        Me.FraFam.Controls.Add(Me.TxtFam1)
        Me.FraFam.Controls.Add(Me.TxtFam0)
        Me.FraFam.Enabled = False
        Me.FraFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraFam.Location = New System.Drawing.Point(8, 64)
        Me.FraFam.Name = "FraFam"
        Me.FraFam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraFam.Size = New System.Drawing.Size(232, 62)
        Me.FraFam.TabIndex = 3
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
        Me.TxtFam1.Size = New System.Drawing.Size(225, 20)
        Me.TxtFam1.TabIndex = 5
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
        Me.TxtFam0.Size = New System.Drawing.Size(162, 20)
        Me.TxtFam0.TabIndex = 4
        '
        'CmdGrFam
        '
        Me.CmdGrFam.BackColor = System.Drawing.SystemColors.Control
        Me.CmdGrFam.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdGrFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdGrFam.Location = New System.Drawing.Point(246, 72)
        Me.CmdGrFam.Name = "CmdGrFam"
        Me.CmdGrFam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdGrFam.Size = New System.Drawing.Size(22, 19)
        Me.CmdGrFam.TabIndex = 2
        Me.CmdGrFam.Text = "?"
        Me.CmdGrFam.UseVisualStyleBackColor = False
        '
        'FraCde
        '
        Me.FraCde.BackColor = System.Drawing.SystemColors.Control
        Me.FraCde.Controls.Add(Me.C1FGSorties)
        Me.FraCde.Controls.Add(Me.C1FGGene)
        Me.FraCde.Controls.Add(Me.ChkSortir)
        Me.FraCde.Controls.Add(Me.TlbFonctions1)
        Me.FraCde.Controls.Add(Me.TlbFonctions0)
        Me.FraCde.Controls.Add(Me.TlbFonctions2)
        Me.FraCde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraCde.Location = New System.Drawing.Point(0, 128)
        Me.FraCde.Name = "FraCde"
        Me.FraCde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraCde.Size = New System.Drawing.Size(785, 388)
        Me.FraCde.TabIndex = 0
        Me.FraCde.TabStop = False
        '
        'C1FGSorties
        '
        Me.C1FGSorties.AutoResize = True
        Me.C1FGSorties.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGSorties.ColumnInfo = "18,0,0,0,0,95,Columns:0{Width:159;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.C1FGSorties.ExtendLastCol = True
        Me.C1FGSorties.Location = New System.Drawing.Point(4, 204)
        Me.C1FGSorties.Name = "C1FGSorties"
        Me.C1FGSorties.Rows.Count = 2
        Me.C1FGSorties.Rows.DefaultSize = 19
        Me.C1FGSorties.Size = New System.Drawing.Size(776, 136)
        Me.C1FGSorties.TabIndex = 92
        '
        'C1FGGene
        '
        Me.C1FGGene.AutoResize = True
        Me.C1FGGene.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGGene.ColumnInfo = resources.GetString("C1FGGene.ColumnInfo")
        Me.C1FGGene.ExtendLastCol = True
        Me.C1FGGene.Location = New System.Drawing.Point(4, 8)
        Me.C1FGGene.Name = "C1FGGene"
        Me.C1FGGene.Rows.Count = 2
        Me.C1FGGene.Rows.DefaultSize = 19
        Me.C1FGGene.Size = New System.Drawing.Size(776, 164)
        Me.C1FGGene.TabIndex = 91
        '
        'ChkSortir
        '
        Me.ChkSortir.BackColor = System.Drawing.SystemColors.Control
        Me.ChkSortir.Checked = True
        Me.ChkSortir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSortir.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkSortir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkSortir.Location = New System.Drawing.Point(88, 184)
        Me.ChkSortir.Name = "ChkSortir"
        Me.ChkSortir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkSortir.Size = New System.Drawing.Size(361, 17)
        Me.ChkSortir.TabIndex = 19
        Me.ChkSortir.UseVisualStyleBackColor = False
        '
        'TlbFonctions1
        '
        Me.TlbFonctions1.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFonctions1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFonctions1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.__TlbFonctions_1_Button1})
        Me.TlbFonctions1.Location = New System.Drawing.Point(8, 176)
        Me.TlbFonctions1.Name = "TlbFonctions1"
        Me.TlbFonctions1.Size = New System.Drawing.Size(26, 25)
        Me.TlbFonctions1.TabIndex = 11
        '
        '__TlbFonctions_1_Button1
        '
        Me.__TlbFonctions_1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.__TlbFonctions_1_Button1.Name = "__TlbFonctions_1_Button1"
        Me.__TlbFonctions_1_Button1.Size = New System.Drawing.Size(23, 22)
        Me.__TlbFonctions_1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TlbFonctions0
        '
        Me.TlbFonctions0.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFonctions0.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFonctions0.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.__TlbFonctions_0_Button1, Me.__TlbFonctions_0_Button2, Me.__TlbFonctions_0_Button3})
        Me.TlbFonctions0.Location = New System.Drawing.Point(8, 344)
        Me.TlbFonctions0.Name = "TlbFonctions0"
        Me.TlbFonctions0.Size = New System.Drawing.Size(55, 25)
        Me.TlbFonctions0.TabIndex = 12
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
        Me.TlbFonctions2.Location = New System.Drawing.Point(656, 176)
        Me.TlbFonctions2.Name = "TlbFonctions2"
        Me.TlbFonctions2.Size = New System.Drawing.Size(26, 25)
        Me.TlbFonctions2.TabIndex = 20
        '
        '__TlbFonctions_2_Button1
        '
        Me.__TlbFonctions_2_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.__TlbFonctions_2_Button1.Name = "__TlbFonctions_2_Button1"
        Me.__TlbFonctions_2_Button1.Size = New System.Drawing.Size(23, 22)
        Me.__TlbFonctions_2_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LblNS
        '
        Me.LblNS.AutoSize = True
        Me.LblNS.Location = New System.Drawing.Point(509, 80)
        Me.LblNS.Name = "LblNS"
        Me.LblNS.Size = New System.Drawing.Size(39, 13)
        Me.LblNS.TabIndex = 20
        Me.LblNS.Text = "Label1"
        '
        'txtIdPiece
        '
        Me.txtIdPiece.AcceptsReturn = True
        Me.txtIdPiece.Location = New System.Drawing.Point(506, 102)
        Me.txtIdPiece.MaxLength = 50
        Me.txtIdPiece.Name = "txtIdPiece"
        Me.txtIdPiece.Size = New System.Drawing.Size(196, 20)
        Me.txtIdPiece.TabIndex = 19
        '
        'FrmSortiePiecesBS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(794, 520)
        Me.Controls.Add(Me.LblNS)
        Me.Controls.Add(Me.txtIdPiece)
        Me.Controls.Add(Me.TxtMag0)
        Me.Controls.Add(Me.TxtMag1)
        Me.Controls.Add(Me.CmdMag)
        Me.Controls.Add(Me.TlbLignes)
        Me.Controls.Add(Me.RdbFiltre2)
        Me.Controls.Add(Me.RdbFiltre1)
        Me.Controls.Add(Me.FraFam)
        Me.Controls.Add(Me.CmdGrFam)
        Me.Controls.Add(Me.FraCde)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "FrmSortiePiecesBS"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TlbLignes.ResumeLayout(False)
        Me.TlbLignes.PerformLayout()
        Me.FraFam.ResumeLayout(False)
        Me.FraFam.PerformLayout()
        Me.FraCde.ResumeLayout(False)
        Me.FraCde.PerformLayout()
        CType(Me.C1FGSorties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FGGene, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbFonctions1.ResumeLayout(False)
        Me.TlbFonctions1.PerformLayout()
        Me.TlbFonctions0.ResumeLayout(False)
        Me.TlbFonctions0.PerformLayout()
        Me.TlbFonctions2.ResumeLayout(False)
        Me.TlbFonctions2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1FGGene As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGSorties As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents LblNS As System.Windows.Forms.Label
    Friend WithEvents txtIdPiece As System.Windows.Forms.TextBox
#End Region
End Class
