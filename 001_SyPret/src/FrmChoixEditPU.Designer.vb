<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmChoixEditPU
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents _TlbPieces_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbPieces As System.Windows.Forms.ToolStrip
	Public WithEvents _TlbFonctions_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFonctions As System.Windows.Forms.ToolStrip
	Public WithEvents LblId As System.Windows.Forms.Label
	Public WithEvents LblStock As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChoixEditPU))
		Me.TlbPieces = New System.Windows.Forms.ToolStrip()
		Me._TlbPieces_Button1 = New System.Windows.Forms.ToolStripButton()
		Me.TlbFonctions = New System.Windows.Forms.ToolStrip()
		Me._TlbFonctions_Button1 = New System.Windows.Forms.ToolStripButton()
		Me.LblId = New System.Windows.Forms.Label()
		Me.LblStock = New System.Windows.Forms.Label()
		Me.C1FGPieces = New C1.Win.C1FlexGrid.C1FlexGrid()
		Me.TlbPieces.SuspendLayout()
		Me.TlbFonctions.SuspendLayout()
		CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'TlbPieces
		'
		Me.TlbPieces.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbPieces.ImageScalingSize = New System.Drawing.Size(32, 32)
		Me.TlbPieces.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbPieces_Button1})
		Me.TlbPieces.Location = New System.Drawing.Point(0, 0)
		Me.TlbPieces.Name = "TlbPieces"
		Me.TlbPieces.Size = New System.Drawing.Size(786, 25)
		Me.TlbPieces.TabIndex = 3
		'
		'_TlbPieces_Button1
		'
		Me._TlbPieces_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbPieces_Button1.Name = "_TlbPieces_Button1"
		Me._TlbPieces_Button1.Size = New System.Drawing.Size(23, 22)
		Me._TlbPieces_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'TlbFonctions
		'
		Me.TlbFonctions.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.TlbFonctions.Dock = System.Windows.Forms.DockStyle.None
		Me.TlbFonctions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbFonctions.ImageScalingSize = New System.Drawing.Size(32, 32)
		Me.TlbFonctions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbFonctions_Button1})
		Me.TlbFonctions.Location = New System.Drawing.Point(0, 376)
		Me.TlbFonctions.Name = "TlbFonctions"
		Me.TlbFonctions.Size = New System.Drawing.Size(26, 25)
		Me.TlbFonctions.TabIndex = 4
		'
		'_TlbFonctions_Button1
		'
		Me._TlbFonctions_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbFonctions_Button1.Name = "_TlbFonctions_Button1"
		Me._TlbFonctions_Button1.Size = New System.Drawing.Size(23, 22)
		Me._TlbFonctions_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'LblId
		'
		Me.LblId.BackColor = System.Drawing.SystemColors.Control
		Me.LblId.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblId.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblId.Location = New System.Drawing.Point(528, 376)
		Me.LblId.Name = "LblId"
		Me.LblId.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblId.Size = New System.Drawing.Size(241, 17)
		Me.LblId.TabIndex = 2
		Me.LblId.Text = "Label1"
		'
		'LblStock
		'
		Me.LblStock.BackColor = System.Drawing.SystemColors.Control
		Me.LblStock.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblStock.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblStock.Location = New System.Drawing.Point(528, 400)
		Me.LblStock.Name = "LblStock"
		Me.LblStock.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblStock.Size = New System.Drawing.Size(249, 17)
		Me.LblStock.TabIndex = 1
		Me.LblStock.Text = "Label1"
		'
		'C1FGPieces
		'
		Me.C1FGPieces.AutoResize = True
		Me.C1FGPieces.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
		Me.C1FGPieces.ColumnInfo = resources.GetString("C1FGPieces.ColumnInfo")
		Me.C1FGPieces.ExtendLastCol = True
		Me.C1FGPieces.Location = New System.Drawing.Point(0, 40)
		Me.C1FGPieces.Name = "C1FGPieces"
		Me.C1FGPieces.Rows.Count = 2
		Me.C1FGPieces.Rows.DefaultSize = 19
		Me.C1FGPieces.Size = New System.Drawing.Size(788, 328)
		Me.C1FGPieces.StyleInfo = resources.GetString("C1FGPieces.StyleInfo")
		Me.C1FGPieces.TabIndex = 91
		'
		'FrmChoixEditPU
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(786, 430)
		Me.ControlBox = False
		Me.Controls.Add(Me.C1FGPieces)
		Me.Controls.Add(Me.TlbPieces)
		Me.Controls.Add(Me.TlbFonctions)
		Me.Controls.Add(Me.LblId)
		Me.Controls.Add(Me.LblStock)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(152, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmChoixEditPU"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.TlbPieces.ResumeLayout(False)
		Me.TlbPieces.PerformLayout()
		Me.TlbFonctions.ResumeLayout(False)
		Me.TlbFonctions.PerformLayout()
		CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents C1FGPieces As C1.Win.C1FlexGrid.C1FlexGrid
#End Region
End Class
