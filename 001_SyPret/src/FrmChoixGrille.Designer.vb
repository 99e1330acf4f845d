<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChoixGrille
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
	Public WithEvents TxtFam1 As System.Windows.Forms.TextBox
	Public WithEvents TxtFam0 As System.Windows.Forms.TextBox
	Public WithEvents FraFam As System.Windows.Forms.GroupBox
	Public WithEvents CmdGrFam1 As System.Windows.Forms.Button
	Public WithEvents CmdGrFam0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents FraChoixG4 As System.Windows.Forms.GroupBox
	Public WithEvents FraChoixG1 As System.Windows.Forms.GroupBox
    Public WithEvents TlbFonctions0 As System.Windows.Forms.ToolStrip
    Public WithEvents __TlbFonctions_0_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents __TlbFonctions_0_Button2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents __TlbFonctions_0_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbFonctions1 As System.Windows.Forms.ToolStrip
    Public WithEvents __TlbFonctions_1_Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents C1Cbo_Metiers As C1.Win.C1List.C1Combo
	Friend WithEvents C1FGBas As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents C1FGFourni As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents C1FGHaut As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents C1FGPieces As C1.Win.C1FlexGrid.C1FlexGrid
    Public WithEvents TlbChoixG As System.Windows.Forms.ToolStrip
    Public WithEvents _TlbChoixG_Button1 As System.Windows.Forms.ToolStripButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChoixGrille))
        Me.FraFam = New System.Windows.Forms.GroupBox()
        Me.TxtFam1 = New System.Windows.Forms.TextBox()
        Me.TxtFam0 = New System.Windows.Forms.TextBox()
        Me.CmdGrFam1 = New System.Windows.Forms.Button()
        Me.CmdGrFam0 = New System.Windows.Forms.Button()
        Me.CmdVA1 = New System.Windows.Forms.Button()
        Me.CmdVA0 = New System.Windows.Forms.Button()
        Me.TlbFonctions1 = New System.Windows.Forms.ToolStrip()
        Me.__TlbFonctions_1_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.TlbFonctions0 = New System.Windows.Forms.ToolStrip()
        Me.__TlbFonctions_0_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.__TlbFonctions_0_Button2 = New System.Windows.Forms.ToolStripSeparator()
        Me.__TlbFonctions_0_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.FraChoixG4 = New System.Windows.Forms.GroupBox()
        Me.C1FGFourni = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FGBas = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.FraChoixG1 = New System.Windows.Forms.GroupBox()
        Me.C1FGPieces = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1FGHaut = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.C1Cbo_Metiers = New C1.Win.C1List.C1Combo()
        Me.TlbChoixG = New System.Windows.Forms.ToolStrip()
        Me._TlbChoixG_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.FraFam.SuspendLayout()
        Me.TlbFonctions1.SuspendLayout()
        Me.TlbFonctions0.SuspendLayout()
        Me.FraChoixG4.SuspendLayout()
        CType(Me.C1FGFourni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FGBas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraChoixG1.SuspendLayout()
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FGHaut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Cbo_Metiers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbChoixG.SuspendLayout()
        Me.SuspendLayout()
        '
        'FraFam
        '
        Me.FraFam.BackColor = System.Drawing.SystemColors.Control
        Me.FraFam.Controls.Add(Me.TxtFam1)
        Me.FraFam.Controls.Add(Me.TxtFam0)
        Me.FraFam.Enabled = False
        Me.FraFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraFam.Location = New System.Drawing.Point(4, 0)
        Me.FraFam.Name = "FraFam"
        Me.FraFam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraFam.Size = New System.Drawing.Size(232, 62)
        Me.FraFam.TabIndex = 10
        Me.FraFam.TabStop = False
        Me.FraFam.Visible = False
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
        Me.TxtFam1.TabIndex = 12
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
        Me.TxtFam0.TabIndex = 11
        '
        'CmdGrFam1
        '
        Me.CmdGrFam1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdGrFam1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdGrFam1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdGrFam1.Location = New System.Drawing.Point(243, 33)
        Me.CmdGrFam1.Name = "CmdGrFam1"
        Me.CmdGrFam1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdGrFam1.Size = New System.Drawing.Size(22, 19)
        Me.CmdGrFam1.TabIndex = 9
        Me.CmdGrFam1.Text = "..."
        Me.CmdGrFam1.UseVisualStyleBackColor = False
        Me.CmdGrFam1.Visible = False
        '
        'CmdGrFam0
        '
        Me.CmdGrFam0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdGrFam0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdGrFam0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdGrFam0.Location = New System.Drawing.Point(243, 8)
        Me.CmdGrFam0.Name = "CmdGrFam0"
        Me.CmdGrFam0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdGrFam0.Size = New System.Drawing.Size(22, 19)
        Me.CmdGrFam0.TabIndex = 8
        Me.CmdGrFam0.Text = "?"
        Me.CmdGrFam0.UseVisualStyleBackColor = False
        Me.CmdGrFam0.Visible = False
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(412, 500)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA1.TabIndex = 2
        Me.CmdVA1.UseVisualStyleBackColor = False
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(268, 500)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA0.TabIndex = 1
        Me.CmdVA0.UseVisualStyleBackColor = False
        '
        'TlbFonctions1
        '
        Me.TlbFonctions1.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFonctions1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFonctions1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.__TlbFonctions_1_Button1})
        Me.TlbFonctions1.Location = New System.Drawing.Point(165, 452)
        Me.TlbFonctions1.Name = "TlbFonctions1"
        Me.TlbFonctions1.Size = New System.Drawing.Size(26, 25)
        Me.TlbFonctions1.TabIndex = 26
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
        Me.TlbFonctions0.Location = New System.Drawing.Point(4, 452)
        Me.TlbFonctions0.Name = "TlbFonctions0"
        Me.TlbFonctions0.Size = New System.Drawing.Size(55, 25)
        Me.TlbFonctions0.TabIndex = 26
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
        'FraChoixG4
        '
        Me.FraChoixG4.BackColor = System.Drawing.SystemColors.Control
        Me.FraChoixG4.Controls.Add(Me.C1FGFourni)
        Me.FraChoixG4.Controls.Add(Me.C1FGBas)
        Me.FraChoixG4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraChoixG4.Location = New System.Drawing.Point(0, 32)
        Me.FraChoixG4.Name = "FraChoixG4"
        Me.FraChoixG4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraChoixG4.Size = New System.Drawing.Size(721, 416)
        Me.FraChoixG4.TabIndex = 16
        Me.FraChoixG4.TabStop = False
        Me.FraChoixG4.Visible = False
        '
        'C1FGFourni
        '
        Me.C1FGFourni.AutoResize = True
        Me.C1FGFourni.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGFourni.ColumnInfo = resources.GetString("C1FGFourni.ColumnInfo")
        Me.C1FGFourni.ExtendLastCol = True
        Me.C1FGFourni.Location = New System.Drawing.Point(0, 12)
        Me.C1FGFourni.Name = "C1FGFourni"
        Me.C1FGFourni.Rows.Count = 1
        Me.C1FGFourni.Rows.DefaultSize = 19
        Me.C1FGFourni.Size = New System.Drawing.Size(716, 145)
        Me.C1FGFourni.TabIndex = 94
        '
        'C1FGBas
        '
        Me.C1FGBas.AutoResize = True
        Me.C1FGBas.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGBas.ColumnInfo = resources.GetString("C1FGBas.ColumnInfo")
        Me.C1FGBas.ExtendLastCol = True
        Me.C1FGBas.Location = New System.Drawing.Point(0, 286)
        Me.C1FGBas.Name = "C1FGBas"
        Me.C1FGBas.Rows.Count = 1
        Me.C1FGBas.Rows.DefaultSize = 19
        Me.C1FGBas.Size = New System.Drawing.Size(716, 122)
        Me.C1FGBas.TabIndex = 93
        '
        'FraChoixG1
        '
        Me.FraChoixG1.BackColor = System.Drawing.SystemColors.Control
        Me.FraChoixG1.Controls.Add(Me.C1FGPieces)
        Me.FraChoixG1.Controls.Add(Me.C1FGHaut)
        Me.FraChoixG1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraChoixG1.Location = New System.Drawing.Point(0, 60)
        Me.FraChoixG1.Name = "FraChoixG1"
        Me.FraChoixG1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraChoixG1.Size = New System.Drawing.Size(721, 388)
        Me.FraChoixG1.TabIndex = 3
        Me.FraChoixG1.TabStop = False
        Me.FraChoixG1.Visible = False
        '
        'C1FGPieces
        '
        Me.C1FGPieces.AutoResize = True
        Me.C1FGPieces.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPieces.ColumnInfo = resources.GetString("C1FGPieces.ColumnInfo")
        Me.C1FGPieces.ExtendLastCol = True
        Me.C1FGPieces.Location = New System.Drawing.Point(4, 216)
        Me.C1FGPieces.Name = "C1FGPieces"
        Me.C1FGPieces.Rows.Count = 1
        Me.C1FGPieces.Rows.DefaultSize = 19
        Me.C1FGPieces.Size = New System.Drawing.Size(712, 168)
        Me.C1FGPieces.TabIndex = 96
        '
        'C1FGHaut
        '
        Me.C1FGHaut.AutoResize = True
        Me.C1FGHaut.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGHaut.ColumnInfo = resources.GetString("C1FGHaut.ColumnInfo")
        Me.C1FGHaut.ExtendLastCol = True
        Me.C1FGHaut.Location = New System.Drawing.Point(4, 20)
        Me.C1FGHaut.Name = "C1FGHaut"
        Me.C1FGHaut.Rows.Count = 1
        Me.C1FGHaut.Rows.DefaultSize = 19
        Me.C1FGHaut.Size = New System.Drawing.Size(712, 148)
        Me.C1FGHaut.TabIndex = 95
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
        Me.C1Cbo_Metiers.Location = New System.Drawing.Point(5, 5)
        Me.C1Cbo_Metiers.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Metiers.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Metiers.MaxLength = 32767
        Me.C1Cbo_Metiers.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Metiers.Name = "C1Cbo_Metiers"
        Me.C1Cbo_Metiers.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Metiers.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Metiers.Size = New System.Drawing.Size(265, 21)
        Me.C1Cbo_Metiers.TabIndex = 69
        Me.C1Cbo_Metiers.Text = "C1Combo1"
        Me.C1Cbo_Metiers.Visible = False
        Me.C1Cbo_Metiers.PropBag = resources.GetString("C1Cbo_Metiers.PropBag")
        '
        'TlbChoixG
        '
        Me.TlbChoixG.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbChoixG.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbChoixG.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbChoixG_Button1})
        Me.TlbChoixG.Location = New System.Drawing.Point(334, 452)
        Me.TlbChoixG.Name = "TlbChoixG"
        Me.TlbChoixG.Size = New System.Drawing.Size(57, 25)
        Me.TlbChoixG.TabIndex = 70
        '
        '_TlbChoixG_Button1
        '
        Me._TlbChoixG_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbChoixG_Button1.Name = "_TlbChoixG_Button1"
        Me._TlbChoixG_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbChoixG_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'FrmChoixGrille
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(804, 568)
        Me.Controls.Add(Me.TlbChoixG)
        Me.Controls.Add(Me.TlbFonctions1)
        Me.Controls.Add(Me.FraFam)
        Me.Controls.Add(Me.CmdGrFam1)
        Me.Controls.Add(Me.TlbFonctions0)
        Me.Controls.Add(Me.CmdGrFam0)
        Me.Controls.Add(Me.CmdVA1)
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.C1Cbo_Metiers)
        Me.Controls.Add(Me.FraChoixG1)
        Me.Controls.Add(Me.FraChoixG4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(1, 1)
        Me.Name = "FrmChoixGrille"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FraFam.ResumeLayout(False)
        Me.FraFam.PerformLayout()
        Me.TlbFonctions1.ResumeLayout(False)
        Me.TlbFonctions1.PerformLayout()
        Me.TlbFonctions0.ResumeLayout(False)
        Me.TlbFonctions0.PerformLayout()
        Me.FraChoixG4.ResumeLayout(False)
        CType(Me.C1FGFourni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FGBas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraChoixG1.ResumeLayout(False)
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FGHaut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Cbo_Metiers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbChoixG.ResumeLayout(False)
        Me.TlbChoixG.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
