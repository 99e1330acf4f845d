<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmContenuRepa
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
	Public WithEvents RdbFiltre1 As System.Windows.Forms.RadioButton
	Public WithEvents RdbFiltre0 As System.Windows.Forms.RadioButton
	Public WithEvents TxtFam1 As System.Windows.Forms.TextBox
	Public WithEvents TxtFam0 As System.Windows.Forms.TextBox
	Public WithEvents FraFam As System.Windows.Forms.GroupBox
	Public WithEvents CmdGrFam1 As System.Windows.Forms.Button
	Public WithEvents CmdGrFam0 As System.Windows.Forms.Button
	Public WithEvents FraRepa As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmContenuRepa))
		Me.RdbFiltre1 = New System.Windows.Forms.RadioButton
		Me.RdbFiltre0 = New System.Windows.Forms.RadioButton
		Me.FraFam = New System.Windows.Forms.GroupBox
		Me.TxtFam1 = New System.Windows.Forms.TextBox
		Me.TxtFam0 = New System.Windows.Forms.TextBox
		Me.CmdGrFam1 = New System.Windows.Forms.Button
		Me.CmdGrFam0 = New System.Windows.Forms.Button
		Me.FraRepa = New System.Windows.Forms.GroupBox
		Me.TlbFonctions1 = New System.Windows.Forms.ToolStrip
		Me.__TlbFonctions_1_Button1 = New System.Windows.Forms.ToolStripButton
		Me.C1FGPieces = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.C1FGLignes = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.TlbFonctions0 = New System.Windows.Forms.ToolStrip
		Me.__TlbFonctions_0_Button1 = New System.Windows.Forms.ToolStripButton
		Me.__TlbFonctions_0_Button2 = New System.Windows.Forms.ToolStripSeparator
		Me.__TlbFonctions_0_Button3 = New System.Windows.Forms.ToolStripButton
		Me.TlbFonctions2 = New System.Windows.Forms.ToolStrip
		Me.__TlbFonctions_2_Button1 = New System.Windows.Forms.ToolStripButton
		Me.TlbLignes = New System.Windows.Forms.ToolStrip
		Me._TlbLignes_Button1 = New System.Windows.Forms.ToolStripButton
		Me._TlbLignes_Button2 = New System.Windows.Forms.ToolStripSeparator
		Me._TlbLignes_Button3 = New System.Windows.Forms.ToolStripButton
		Me.LblNS = New System.Windows.Forms.Label
		Me.txtIdPiece = New System.Windows.Forms.TextBox
		Me.FraFam.SuspendLayout()
		Me.FraRepa.SuspendLayout()
		Me.TlbFonctions1.SuspendLayout()
		CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.C1FGLignes, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TlbFonctions0.SuspendLayout()
		Me.TlbFonctions2.SuspendLayout()
		Me.TlbLignes.SuspendLayout()
		Me.SuspendLayout()
		'
		'RdbFiltre1
		'
		Me.RdbFiltre1.BackColor = System.Drawing.SystemColors.Control
		Me.RdbFiltre1.Checked = True
		Me.RdbFiltre1.Cursor = System.Windows.Forms.Cursors.Default
		Me.RdbFiltre1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RdbFiltre1.Location = New System.Drawing.Point(288, 72)
		Me.RdbFiltre1.Name = "RdbFiltre1"
		Me.RdbFiltre1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RdbFiltre1.Size = New System.Drawing.Size(191, 17)
		Me.RdbFiltre1.TabIndex = 9
		Me.RdbFiltre1.TabStop = True
		Me.RdbFiltre1.Text = "Option1"
		Me.RdbFiltre1.UseVisualStyleBackColor = False
		'
		'RdbFiltre0
		'
		Me.RdbFiltre0.BackColor = System.Drawing.SystemColors.Control
		Me.RdbFiltre0.Cursor = System.Windows.Forms.Cursors.Default
		Me.RdbFiltre0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RdbFiltre0.Location = New System.Drawing.Point(288, 48)
		Me.RdbFiltre0.Name = "RdbFiltre0"
		Me.RdbFiltre0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RdbFiltre0.Size = New System.Drawing.Size(191, 17)
		Me.RdbFiltre0.TabIndex = 8
		Me.RdbFiltre0.Text = "Option1"
		Me.RdbFiltre0.UseVisualStyleBackColor = False
		'
		'FraFam
		'
		Me.FraFam.BackColor = System.Drawing.SystemColors.Control
		Me.FraFam.Controls.Add(Me.TxtFam1)
		Me.FraFam.Controls.Add(Me.TxtFam0)
		Me.FraFam.Enabled = False
		Me.FraFam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraFam.Location = New System.Drawing.Point(0, 40)
		Me.FraFam.Name = "FraFam"
		Me.FraFam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraFam.Size = New System.Drawing.Size(232, 62)
		Me.FraFam.TabIndex = 4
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
		Me.TxtFam1.TabIndex = 6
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
		Me.TxtFam0.TabIndex = 5
		'
		'CmdGrFam1
		'
		Me.CmdGrFam1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdGrFam1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdGrFam1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdGrFam1.Location = New System.Drawing.Point(243, 80)
		Me.CmdGrFam1.Name = "CmdGrFam1"
		Me.CmdGrFam1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdGrFam1.Size = New System.Drawing.Size(22, 19)
		Me.CmdGrFam1.TabIndex = 3
		Me.CmdGrFam1.Text = "..."
		Me.CmdGrFam1.UseVisualStyleBackColor = False
		'
		'CmdGrFam0
		'
		Me.CmdGrFam0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdGrFam0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdGrFam0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdGrFam0.Location = New System.Drawing.Point(243, 48)
		Me.CmdGrFam0.Name = "CmdGrFam0"
		Me.CmdGrFam0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdGrFam0.Size = New System.Drawing.Size(22, 19)
		Me.CmdGrFam0.TabIndex = 2
		Me.CmdGrFam0.Text = "?"
		Me.CmdGrFam0.UseVisualStyleBackColor = False
		'
		'FraRepa
		'
		Me.FraRepa.BackColor = System.Drawing.SystemColors.Control
		Me.FraRepa.Controls.Add(Me.TlbFonctions1)
		Me.FraRepa.Controls.Add(Me.C1FGPieces)
		Me.FraRepa.Controls.Add(Me.C1FGLignes)
		Me.FraRepa.Controls.Add(Me.TlbFonctions0)
		Me.FraRepa.Controls.Add(Me.TlbFonctions2)
		Me.FraRepa.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraRepa.Location = New System.Drawing.Point(0, 96)
		Me.FraRepa.Name = "FraRepa"
		Me.FraRepa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraRepa.Size = New System.Drawing.Size(810, 427)
		Me.FraRepa.TabIndex = 0
		Me.FraRepa.TabStop = False
		'
		'TlbFonctions1
		'
		Me.TlbFonctions1.Dock = System.Windows.Forms.DockStyle.None
		Me.TlbFonctions1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbFonctions1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.__TlbFonctions_1_Button1})
		Me.TlbFonctions1.Location = New System.Drawing.Point(22, 180)
		Me.TlbFonctions1.Name = "TlbFonctions1"
		Me.TlbFonctions1.Size = New System.Drawing.Size(26, 25)
		Me.TlbFonctions1.TabIndex = 93
		'
		'__TlbFonctions_1_Button1
		'
		Me.__TlbFonctions_1_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.__TlbFonctions_1_Button1.Name = "__TlbFonctions_1_Button1"
		Me.__TlbFonctions_1_Button1.Size = New System.Drawing.Size(23, 22)
		Me.__TlbFonctions_1_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'C1FGPieces
		'
		Me.C1FGPieces.AutoResize = True
		Me.C1FGPieces.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
		Me.C1FGPieces.ColumnInfo = resources.GetString("C1FGPieces.ColumnInfo")
		Me.C1FGPieces.ExtendLastCol = True
		Me.C1FGPieces.Location = New System.Drawing.Point(0, 8)
		Me.C1FGPieces.Name = "C1FGPieces"
		Me.C1FGPieces.Rows.Count = 1
		Me.C1FGPieces.Rows.DefaultSize = 19
		Me.C1FGPieces.Size = New System.Drawing.Size(796, 168)
		Me.C1FGPieces.TabIndex = 92
		'
		'C1FGLignes
		'
		Me.C1FGLignes.AutoResize = True
		Me.C1FGLignes.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
		Me.C1FGLignes.ColumnInfo = resources.GetString("C1FGLignes.ColumnInfo")
		Me.C1FGLignes.ExtendLastCol = True
		Me.C1FGLignes.Location = New System.Drawing.Point(4, 220)
		Me.C1FGLignes.Name = "C1FGLignes"
		Me.C1FGLignes.Rows.Count = 1
		Me.C1FGLignes.Rows.DefaultSize = 19
		Me.C1FGLignes.Size = New System.Drawing.Size(792, 168)
		Me.C1FGLignes.TabIndex = 91
		'
		'TlbFonctions0
		'
		Me.TlbFonctions0.Dock = System.Windows.Forms.DockStyle.None
		Me.TlbFonctions0.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbFonctions0.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.__TlbFonctions_0_Button1, Me.__TlbFonctions_0_Button2, Me.__TlbFonctions_0_Button3})
		Me.TlbFonctions0.Location = New System.Drawing.Point(4, 388)
		Me.TlbFonctions0.Name = "TlbFonctions0"
		Me.TlbFonctions0.Size = New System.Drawing.Size(55, 25)
		Me.TlbFonctions0.TabIndex = 17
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
		Me.TlbFonctions2.Location = New System.Drawing.Point(728, 180)
		Me.TlbFonctions2.Name = "TlbFonctions2"
		Me.TlbFonctions2.Size = New System.Drawing.Size(26, 25)
		Me.TlbFonctions2.TabIndex = 16
		'
		'__TlbFonctions_2_Button1
		'
		Me.__TlbFonctions_2_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.__TlbFonctions_2_Button1.Name = "__TlbFonctions_2_Button1"
		Me.__TlbFonctions_2_Button1.Size = New System.Drawing.Size(23, 22)
		Me.__TlbFonctions_2_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'TlbLignes
		'
		Me.TlbLignes.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbLignes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbLignes_Button1, Me._TlbLignes_Button2, Me._TlbLignes_Button3})
		Me.TlbLignes.Location = New System.Drawing.Point(0, 0)
		Me.TlbLignes.Name = "TlbLignes"
		Me.TlbLignes.Size = New System.Drawing.Size(810, 25)
		Me.TlbLignes.TabIndex = 13
		'
		'_TlbLignes_Button1
		'
		Me._TlbLignes_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbLignes_Button1.Name = "_TlbLignes_Button1"
		Me._TlbLignes_Button1.Size = New System.Drawing.Size(23, 22)
		Me._TlbLignes_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbLignes_Button2
		'
		Me._TlbLignes_Button2.Name = "_TlbLignes_Button2"
		Me._TlbLignes_Button2.Size = New System.Drawing.Size(6, 25)
		'
		'_TlbLignes_Button3
		'
		Me._TlbLignes_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbLignes_Button3.Name = "_TlbLignes_Button3"
		Me._TlbLignes_Button3.Size = New System.Drawing.Size(23, 22)
		Me._TlbLignes_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'LblNS
		'
		Me.LblNS.AutoSize = True
		Me.LblNS.Location = New System.Drawing.Point(516, 51)
		Me.LblNS.Name = "LblNS"
		Me.LblNS.Size = New System.Drawing.Size(39, 13)
		Me.LblNS.TabIndex = 22
		Me.LblNS.Text = "Label1"
		'
		'txtIdPiece
		'
		Me.txtIdPiece.AcceptsReturn = True
		Me.txtIdPiece.Location = New System.Drawing.Point(513, 73)
		Me.txtIdPiece.MaxLength = 50
		Me.txtIdPiece.Name = "txtIdPiece"
		Me.txtIdPiece.Size = New System.Drawing.Size(196, 20)
		Me.txtIdPiece.TabIndex = 21
		'
		'FrmContenuRepa
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(810, 526)
		Me.ControlBox = False
		Me.Controls.Add(Me.LblNS)
		Me.Controls.Add(Me.txtIdPiece)
		Me.Controls.Add(Me.TlbLignes)
		Me.Controls.Add(Me.RdbFiltre1)
		Me.Controls.Add(Me.RdbFiltre0)
		Me.Controls.Add(Me.FraFam)
		Me.Controls.Add(Me.CmdGrFam1)
		Me.Controls.Add(Me.CmdGrFam0)
		Me.Controls.Add(Me.FraRepa)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(4, 4)
		Me.Name = "FrmContenuRepa"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraFam.ResumeLayout(False)
		Me.FraFam.PerformLayout()
		Me.FraRepa.ResumeLayout(False)
		Me.FraRepa.PerformLayout()
		Me.TlbFonctions1.ResumeLayout(False)
		Me.TlbFonctions1.PerformLayout()
		CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.C1FGLignes, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TlbFonctions0.ResumeLayout(False)
		Me.TlbFonctions0.PerformLayout()
		Me.TlbFonctions2.ResumeLayout(False)
		Me.TlbFonctions2.PerformLayout()
		Me.TlbLignes.ResumeLayout(False)
		Me.TlbLignes.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents TlbLignes As System.Windows.Forms.ToolStrip
	Public WithEvents _TlbLignes_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbLignes_Button2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbLignes_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFonctions0 As System.Windows.Forms.ToolStrip
	Public WithEvents __TlbFonctions_0_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents __TlbFonctions_0_Button2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents __TlbFonctions_0_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFonctions2 As System.Windows.Forms.ToolStrip
	Public WithEvents __TlbFonctions_2_Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents C1FGLignes As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents C1FGPieces As C1.Win.C1FlexGrid.C1FlexGrid
	Public WithEvents TlbFonctions1 As System.Windows.Forms.ToolStrip
	Public WithEvents __TlbFonctions_1_Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents LblNS As System.Windows.Forms.Label
	Friend WithEvents txtIdPiece As System.Windows.Forms.TextBox
#End Region
End Class
