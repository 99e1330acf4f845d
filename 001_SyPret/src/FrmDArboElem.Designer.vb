<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDArboElem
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
	Public WithEvents TlbDArbo As System.Windows.Forms.ToolStrip
	Public WithEvents _TlbDArbo_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbDArbo_Button2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbDArbo_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbDArbo_Button4 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbDArbo_Button5 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbDArbo_Button6 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbDArbo_Button7 As System.Windows.Forms.ToolStripButton
	Public WithEvents TRVDArbo As System.Windows.Forms.TreeView
	Public WithEvents ImlDArbo As System.Windows.Forms.ImageList
	Public WithEvents FraDArbo As System.Windows.Forms.GroupBox
	Public WithEvents LblDArbo0 As System.Windows.Forms.Label
	Public WithEvents TxtDArbo0 As System.Windows.Forms.TextBox
	Public WithEvents LblDArbo1 As System.Windows.Forms.Label
	Public WithEvents TxtDArbo1 As System.Windows.Forms.TextBox
	Public WithEvents LblTitre0 As System.Windows.Forms.Label
	Public WithEvents LblChoix0 As System.Windows.Forms.Label
	Public WithEvents LblTitre1 As System.Windows.Forms.Label
	Public WithEvents LblChoix1 As System.Windows.Forms.Label
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.TlbDArbo = New System.Windows.Forms.ToolStrip()
		Me._TlbDArbo_Button1 = New System.Windows.Forms.ToolStripButton()
		Me._TlbDArbo_Button2 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbDArbo_Button3 = New System.Windows.Forms.ToolStripButton()
		Me._TlbDArbo_Button4 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbDArbo_Button5 = New System.Windows.Forms.ToolStripButton()
		Me._TlbDArbo_Button6 = New System.Windows.Forms.ToolStripSeparator()
		Me._TlbDArbo_Button7 = New System.Windows.Forms.ToolStripButton()
		Me.TRVDArbo = New System.Windows.Forms.TreeView()
		Me.ImlDArbo = New System.Windows.Forms.ImageList(Me.components)
		Me.FraDArbo = New System.Windows.Forms.GroupBox()
		Me.LblDArbo0 = New System.Windows.Forms.Label()
		Me.TxtDArbo0 = New System.Windows.Forms.TextBox()
		Me.LblDArbo1 = New System.Windows.Forms.Label()
		Me.TxtDArbo1 = New System.Windows.Forms.TextBox()
		Me.LblTitre0 = New System.Windows.Forms.Label()
		Me.LblChoix0 = New System.Windows.Forms.Label()
		Me.LblTitre1 = New System.Windows.Forms.Label()
		Me.LblChoix1 = New System.Windows.Forms.Label()
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.CmdVA1 = New System.Windows.Forms.Button()
		Me.TlbDArbo.SuspendLayout()
		Me.FraDArbo.SuspendLayout()
		Me.SuspendLayout()
		'
		'TlbDArbo
		'
		Me.TlbDArbo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbDArbo_Button1, Me._TlbDArbo_Button2, Me._TlbDArbo_Button3, Me._TlbDArbo_Button4, Me._TlbDArbo_Button5, Me._TlbDArbo_Button6, Me._TlbDArbo_Button7})
		Me.TlbDArbo.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbDArbo.Location = New System.Drawing.Point(0, 0)
		Me.TlbDArbo.Name = "TlbDArbo"
		Me.TlbDArbo.Size = New System.Drawing.Size(721, 25)
		Me.TlbDArbo.TabIndex = 10
		'
		'_TlbDArbo_Button1
		'
		Me._TlbDArbo_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbDArbo_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbDArbo_Button1.Name = "_TlbDArbo_Button1"
		Me._TlbDArbo_Button1.Size = New System.Drawing.Size(23, 22)
		Me._TlbDArbo_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbDArbo_Button2
		'
		Me._TlbDArbo_Button2.Name = "_TlbDArbo_Button2"
		Me._TlbDArbo_Button2.Size = New System.Drawing.Size(6, 25)
		'
		'_TlbDArbo_Button3
		'
		Me._TlbDArbo_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbDArbo_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbDArbo_Button3.Name = "_TlbDArbo_Button3"
		Me._TlbDArbo_Button3.Size = New System.Drawing.Size(23, 22)
		Me._TlbDArbo_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbDArbo_Button4
		'
		Me._TlbDArbo_Button4.Name = "_TlbDArbo_Button4"
		Me._TlbDArbo_Button4.Size = New System.Drawing.Size(6, 25)
		'
		'_TlbDArbo_Button5
		'
		Me._TlbDArbo_Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbDArbo_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbDArbo_Button5.Name = "_TlbDArbo_Button5"
		Me._TlbDArbo_Button5.Size = New System.Drawing.Size(23, 22)
		Me._TlbDArbo_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbDArbo_Button6
		'
		Me._TlbDArbo_Button6.Name = "_TlbDArbo_Button6"
		Me._TlbDArbo_Button6.Size = New System.Drawing.Size(6, 25)
		'
		'_TlbDArbo_Button7
		'
		Me._TlbDArbo_Button7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me._TlbDArbo_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbDArbo_Button7.Name = "_TlbDArbo_Button7"
		Me._TlbDArbo_Button7.Size = New System.Drawing.Size(23, 22)
		Me._TlbDArbo_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'TRVDArbo
		'
		Me.TRVDArbo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TRVDArbo.HideSelection = False
		Me.TRVDArbo.Indent = 24
		Me.TRVDArbo.Location = New System.Drawing.Point(0, 28)
		Me.TRVDArbo.Name = "TRVDArbo"
		Me.TRVDArbo.Size = New System.Drawing.Size(316, 305)
		Me.TRVDArbo.TabIndex = 0
		'
		'ImlDArbo
		'
		Me.ImlDArbo.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.ImlDArbo.ImageSize = New System.Drawing.Size(12, 12)
		Me.ImlDArbo.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		'
		'FraDArbo
		'
		Me.FraDArbo.Controls.Add(Me.LblDArbo0)
		Me.FraDArbo.Controls.Add(Me.TxtDArbo0)
		Me.FraDArbo.Controls.Add(Me.LblDArbo1)
		Me.FraDArbo.Controls.Add(Me.TxtDArbo1)
		Me.FraDArbo.BackColor = System.Drawing.SystemColors.Control
		Me.FraDArbo.Enabled = False
		Me.FraDArbo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraDArbo.Location = New System.Drawing.Point(322, 28)
		Me.FraDArbo.Name = "FraDArbo"
		Me.FraDArbo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraDArbo.Size = New System.Drawing.Size(393, 81)
		Me.FraDArbo.TabIndex = 1
		Me.FraDArbo.TabStop = False
		'
		'LblDArbo0
		'
		Me.LblDArbo0.BackColor = System.Drawing.SystemColors.Control
		Me.LblDArbo0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDArbo0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDArbo0.Location = New System.Drawing.Point(8, 22)
		Me.LblDArbo0.Name = "LblDArbo0"
		Me.LblDArbo0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDArbo0.Size = New System.Drawing.Size(100, 17)
		Me.LblDArbo0.TabIndex = 4
		'
		'TxtDArbo0
		'
		Me.TxtDArbo0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtDArbo0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtDArbo0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtDArbo0.Location = New System.Drawing.Point(112, 20)
		Me.TxtDArbo0.Name = "TxtDArbo0"
		Me.TxtDArbo0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtDArbo0.Size = New System.Drawing.Size(273, 20)
		Me.TxtDArbo0.TabIndex = 2
		'
		'LblDArbo1
		'
		Me.LblDArbo1.BackColor = System.Drawing.SystemColors.Control
		Me.LblDArbo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblDArbo1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblDArbo1.Location = New System.Drawing.Point(8, 50)
		Me.LblDArbo1.Name = "LblDArbo1"
		Me.LblDArbo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblDArbo1.Size = New System.Drawing.Size(100, 17)
		Me.LblDArbo1.TabIndex = 5
		'
		'TxtDArbo1
		'
		Me.TxtDArbo1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtDArbo1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtDArbo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtDArbo1.Location = New System.Drawing.Point(112, 48)
		Me.TxtDArbo1.Name = "TxtDArbo1"
		Me.TxtDArbo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtDArbo1.Size = New System.Drawing.Size(273, 20)
		Me.TxtDArbo1.TabIndex = 3
		'
		'LblTitre0
		'
		Me.LblTitre0.BackColor = System.Drawing.SystemColors.Control
		Me.LblTitre0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblTitre0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblTitre0.Location = New System.Drawing.Point(330, 130)
		Me.LblTitre0.Name = "LblTitre0"
		Me.LblTitre0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblTitre0.Size = New System.Drawing.Size(112, 17)
		Me.LblTitre0.TabIndex = 6
		'
		'LblChoix0
		'
		Me.LblChoix0.BackColor = System.Drawing.SystemColors.Control
		Me.LblChoix0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LblChoix0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblChoix0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblChoix0.Location = New System.Drawing.Point(448, 128)
		Me.LblChoix0.Name = "LblChoix0"
		Me.LblChoix0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblChoix0.Size = New System.Drawing.Size(267, 20)
		Me.LblChoix0.TabIndex = 7
		'
		'LblTitre1
		'
		Me.LblTitre1.BackColor = System.Drawing.SystemColors.Control
		Me.LblTitre1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblTitre1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblTitre1.Location = New System.Drawing.Point(330, 158)
		Me.LblTitre1.Name = "LblTitre1"
		Me.LblTitre1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblTitre1.Size = New System.Drawing.Size(112, 17)
		Me.LblTitre1.TabIndex = 8
		'
		'LblChoix1
		'
		Me.LblChoix1.BackColor = System.Drawing.SystemColors.Control
		Me.LblChoix1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LblChoix1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblChoix1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblChoix1.Location = New System.Drawing.Point(448, 156)
		Me.LblChoix1.Name = "LblChoix1"
		Me.LblChoix1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblChoix1.Size = New System.Drawing.Size(267, 20)
		Me.LblChoix1.TabIndex = 9
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA0.Location = New System.Drawing.Point(450, 280)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 11
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'CmdVA1
		'
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA1.Location = New System.Drawing.Point(529, 280)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 12
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'FrmDArboElem
		'
		Me.AcceptButton = Me.CmdVA0
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.CmdVA1
		Me.ClientSize = New System.Drawing.Size(721, 336)
		Me.ControlBox = False
		Me.Controls.Add(Me.TlbDArbo)
		Me.Controls.Add(Me.TRVDArbo)
		Me.Controls.Add(Me.FraDArbo)
		Me.Controls.Add(Me.LblTitre0)
		Me.Controls.Add(Me.LblChoix0)
		Me.Controls.Add(Me.LblTitre1)
		Me.Controls.Add(Me.LblChoix1)
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.CmdVA1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmDArboElem"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.TlbDArbo.ResumeLayout(False)
		Me.TlbDArbo.PerformLayout()
		Me.FraDArbo.ResumeLayout(False)
		Me.FraDArbo.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
