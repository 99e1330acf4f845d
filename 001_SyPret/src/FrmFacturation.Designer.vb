<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFacturation
#Region "Windows Form Designer generated code "
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerNonUserCode()> _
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
	Public WithEvents TxtF3 As System.Windows.Forms.TextBox
	Public WithEvents TxtF2 As System.Windows.Forms.TextBox
	Public WithEvents TxtF5 As System.Windows.Forms.TextBox
	Public WithEvents TxtF4 As System.Windows.Forms.TextBox
	Public WithEvents TxtF1 As System.Windows.Forms.TextBox
	Public WithEvents TxtF0 As System.Windows.Forms.TextBox
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents LblF3 As System.Windows.Forms.Label
	Public WithEvents LblF5 As System.Windows.Forms.Label
	Public WithEvents LblF4 As System.Windows.Forms.Label
	Public WithEvents LblF2 As System.Windows.Forms.Label
	Public WithEvents LblF0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.TxtF3 = New System.Windows.Forms.TextBox
		Me.TxtF2 = New System.Windows.Forms.TextBox
		Me.TxtF5 = New System.Windows.Forms.TextBox
		Me.TxtF4 = New System.Windows.Forms.TextBox
		Me.TxtF1 = New System.Windows.Forms.TextBox
		Me.TxtF0 = New System.Windows.Forms.TextBox
		Me.CmdVA1 = New System.Windows.Forms.Button
		Me.CmdVA0 = New System.Windows.Forms.Button
		Me.LblF3 = New System.Windows.Forms.Label
		Me.LblF5 = New System.Windows.Forms.Label
		Me.LblF4 = New System.Windows.Forms.Label
		Me.LblF2 = New System.Windows.Forms.Label
		Me.LblF0 = New System.Windows.Forms.Label
		Me.LblF1 = New System.Windows.Forms.Label
		Me.LblF8 = New System.Windows.Forms.Label
		Me.TxtF8 = New System.Windows.Forms.TextBox
		Me.TxtF7 = New System.Windows.Forms.TextBox
		Me.TxtF6 = New System.Windows.Forms.TextBox
		Me.LblF7 = New System.Windows.Forms.Label
		Me.LblF6 = New System.Windows.Forms.Label
		Me.TlbFonctions = New System.Windows.Forms.ToolStrip
		Me._TlbFonctions_Button1 = New System.Windows.Forms.ToolStripButton
		Me.TlbFonctions.SuspendLayout()
		Me.SuspendLayout()
		'
		'TxtF3
		'
		Me.TxtF3.AcceptsReturn = True
		Me.TxtF3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtF3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtF3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtF3.Location = New System.Drawing.Point(108, 280)
		Me.TxtF3.MaxLength = 50
		Me.TxtF3.Name = "TxtF3"
		Me.TxtF3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtF3.Size = New System.Drawing.Size(81, 20)
		Me.TxtF3.TabIndex = 7
		'
		'TxtF2
		'
		Me.TxtF2.AcceptsReturn = True
		Me.TxtF2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtF2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtF2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtF2.Location = New System.Drawing.Point(112, 44)
		Me.TxtF2.MaxLength = 50
		Me.TxtF2.Name = "TxtF2"
		Me.TxtF2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtF2.Size = New System.Drawing.Size(116, 20)
		Me.TxtF2.TabIndex = 2
		'
		'TxtF5
		'
		Me.TxtF5.AcceptsReturn = True
		Me.TxtF5.BackColor = System.Drawing.SystemColors.Window
		Me.TxtF5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtF5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtF5.Location = New System.Drawing.Point(112, 104)
		Me.TxtF5.MaxLength = 0
		Me.TxtF5.Multiline = True
		Me.TxtF5.Name = "TxtF5"
		Me.TxtF5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtF5.Size = New System.Drawing.Size(593, 68)
		Me.TxtF5.TabIndex = 4
		'
		'TxtF4
		'
		Me.TxtF4.AcceptsReturn = True
		Me.TxtF4.BackColor = System.Drawing.SystemColors.Window
		Me.TxtF4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtF4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtF4.Location = New System.Drawing.Point(188, 80)
		Me.TxtF4.MaxLength = 255
		Me.TxtF4.Name = "TxtF4"
		Me.TxtF4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtF4.Size = New System.Drawing.Size(116, 20)
		Me.TxtF4.TabIndex = 3
		'
		'TxtF1
		'
		Me.TxtF1.AcceptsReturn = True
		Me.TxtF1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtF1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtF1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtF1.Location = New System.Drawing.Point(516, 8)
		Me.TxtF1.MaxLength = 50
		Me.TxtF1.Name = "TxtF1"
		Me.TxtF1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtF1.Size = New System.Drawing.Size(116, 20)
		Me.TxtF1.TabIndex = 1
		'
		'TxtF0
		'
		Me.TxtF0.AcceptsReturn = True
		Me.TxtF0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtF0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtF0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtF0.Location = New System.Drawing.Point(112, 8)
		Me.TxtF0.MaxLength = 30
		Me.TxtF0.Name = "TxtF0"
		Me.TxtF0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtF0.Size = New System.Drawing.Size(201, 20)
		Me.TxtF0.TabIndex = 0
		'
		'CmdVA1
		'
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA1.Location = New System.Drawing.Point(404, 356)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 10
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA0.Location = New System.Drawing.Point(264, 356)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 9
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'LblF3
		'
		Me.LblF3.BackColor = System.Drawing.Color.Transparent
		Me.LblF3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblF3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblF3.ForeColor = System.Drawing.Color.Black
		Me.LblF3.Location = New System.Drawing.Point(8, 280)
		Me.LblF3.Name = "LblF3"
		Me.LblF3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblF3.Size = New System.Drawing.Size(96, 17)
		Me.LblF3.TabIndex = 46
		Me.LblF3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'LblF5
		'
		Me.LblF5.BackColor = System.Drawing.Color.Transparent
		Me.LblF5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblF5.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblF5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblF5.Location = New System.Drawing.Point(8, 108)
		Me.LblF5.Name = "LblF5"
		Me.LblF5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblF5.Size = New System.Drawing.Size(97, 48)
		Me.LblF5.TabIndex = 42
		Me.LblF5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'LblF4
		'
		Me.LblF4.BackColor = System.Drawing.Color.Transparent
		Me.LblF4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblF4.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblF4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblF4.Location = New System.Drawing.Point(8, 80)
		Me.LblF4.Name = "LblF4"
		Me.LblF4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblF4.Size = New System.Drawing.Size(172, 17)
		Me.LblF4.TabIndex = 41
		Me.LblF4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'LblF2
		'
		Me.LblF2.BackColor = System.Drawing.Color.Transparent
		Me.LblF2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblF2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblF2.ForeColor = System.Drawing.Color.Black
		Me.LblF2.Location = New System.Drawing.Point(8, 45)
		Me.LblF2.Name = "LblF2"
		Me.LblF2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblF2.Size = New System.Drawing.Size(97, 17)
		Me.LblF2.TabIndex = 31
		Me.LblF2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'LblF0
		'
		Me.LblF0.BackColor = System.Drawing.Color.Transparent
		Me.LblF0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblF0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblF0.ForeColor = System.Drawing.Color.Black
		Me.LblF0.Location = New System.Drawing.Point(8, 8)
		Me.LblF0.Name = "LblF0"
		Me.LblF0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblF0.Size = New System.Drawing.Size(97, 17)
		Me.LblF0.TabIndex = 30
		Me.LblF0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'LblF1
		'
		Me.LblF1.BackColor = System.Drawing.Color.Transparent
		Me.LblF1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblF1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblF1.ForeColor = System.Drawing.Color.Black
		Me.LblF1.Location = New System.Drawing.Point(352, 10)
		Me.LblF1.Name = "LblF1"
		Me.LblF1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblF1.Size = New System.Drawing.Size(156, 17)
		Me.LblF1.TabIndex = 50
		Me.LblF1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'LblF8
		'
		Me.LblF8.BackColor = System.Drawing.Color.Transparent
		Me.LblF8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblF8.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblF8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblF8.Location = New System.Drawing.Point(8, 312)
		Me.LblF8.Name = "LblF8"
		Me.LblF8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblF8.Size = New System.Drawing.Size(96, 17)
		Me.LblF8.TabIndex = 53
		Me.LblF8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'TxtF8
		'
		Me.TxtF8.AcceptsReturn = True
		Me.TxtF8.BackColor = System.Drawing.SystemColors.Window
		Me.TxtF8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtF8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtF8.Location = New System.Drawing.Point(108, 312)
		Me.TxtF8.MaxLength = 255
		Me.TxtF8.Name = "TxtF8"
		Me.TxtF8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtF8.Size = New System.Drawing.Size(116, 20)
		Me.TxtF8.TabIndex = 8
		'
		'TxtF7
		'
		Me.TxtF7.AcceptsReturn = True
		Me.TxtF7.BackColor = System.Drawing.SystemColors.Window
		Me.TxtF7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtF7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtF7.Location = New System.Drawing.Point(112, 200)
		Me.TxtF7.MaxLength = 0
		Me.TxtF7.Multiline = True
		Me.TxtF7.Name = "TxtF7"
		Me.TxtF7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtF7.Size = New System.Drawing.Size(593, 68)
		Me.TxtF7.TabIndex = 6
		'
		'TxtF6
		'
		Me.TxtF6.AcceptsReturn = True
		Me.TxtF6.BackColor = System.Drawing.SystemColors.Window
		Me.TxtF6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtF6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtF6.Location = New System.Drawing.Point(188, 176)
		Me.TxtF6.MaxLength = 255
		Me.TxtF6.Name = "TxtF6"
		Me.TxtF6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtF6.Size = New System.Drawing.Size(116, 20)
		Me.TxtF6.TabIndex = 5
		'
		'LblF7
		'
		Me.LblF7.BackColor = System.Drawing.Color.Transparent
		Me.LblF7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblF7.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblF7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblF7.Location = New System.Drawing.Point(8, 204)
		Me.LblF7.Name = "LblF7"
		Me.LblF7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblF7.Size = New System.Drawing.Size(97, 48)
		Me.LblF7.TabIndex = 57
		Me.LblF7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'LblF6
		'
		Me.LblF6.BackColor = System.Drawing.Color.Transparent
		Me.LblF6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblF6.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblF6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblF6.Location = New System.Drawing.Point(8, 176)
		Me.LblF6.Name = "LblF6"
		Me.LblF6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblF6.Size = New System.Drawing.Size(172, 17)
		Me.LblF6.TabIndex = 56
		Me.LblF6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'TlbFonctions
		'
		Me.TlbFonctions.Dock = System.Windows.Forms.DockStyle.None
		Me.TlbFonctions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbFonctions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbFonctions_Button1})
		Me.TlbFonctions.Location = New System.Drawing.Point(244, 36)
		Me.TlbFonctions.Name = "TlbFonctions"
		Me.TlbFonctions.Size = New System.Drawing.Size(57, 25)
		Me.TlbFonctions.TabIndex = 58
		'
		'_TlbFonctions_Button1
		'
		Me._TlbFonctions_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbFonctions_Button1.Name = "_TlbFonctions_Button1"
		Me._TlbFonctions_Button1.Size = New System.Drawing.Size(23, 22)
		Me._TlbFonctions_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'FrmFacturation
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(711, 406)
		Me.ControlBox = False
		Me.Controls.Add(Me.TlbFonctions)
		Me.Controls.Add(Me.TxtF7)
		Me.Controls.Add(Me.TxtF6)
		Me.Controls.Add(Me.LblF7)
		Me.Controls.Add(Me.LblF6)
		Me.Controls.Add(Me.TxtF8)
		Me.Controls.Add(Me.LblF8)
		Me.Controls.Add(Me.LblF1)
		Me.Controls.Add(Me.TxtF3)
		Me.Controls.Add(Me.TxtF2)
		Me.Controls.Add(Me.TxtF5)
		Me.Controls.Add(Me.TxtF4)
		Me.Controls.Add(Me.TxtF1)
		Me.Controls.Add(Me.TxtF0)
		Me.Controls.Add(Me.CmdVA1)
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.LblF3)
		Me.Controls.Add(Me.LblF5)
		Me.Controls.Add(Me.LblF4)
		Me.Controls.Add(Me.LblF2)
		Me.Controls.Add(Me.LblF0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(1, 1)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmFacturation"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.TlbFonctions.ResumeLayout(False)
		Me.TlbFonctions.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents LblF1 As System.Windows.Forms.Label
	Public WithEvents LblF8 As System.Windows.Forms.Label
	Public WithEvents TxtF8 As System.Windows.Forms.TextBox
	Public WithEvents TxtF7 As System.Windows.Forms.TextBox
	Public WithEvents TxtF6 As System.Windows.Forms.TextBox
	Public WithEvents LblF7 As System.Windows.Forms.Label
	Public WithEvents LblF6 As System.Windows.Forms.Label
	Public WithEvents TlbFonctions As System.Windows.Forms.ToolStrip
	Public WithEvents _TlbFonctions_Button1 As System.Windows.Forms.ToolStripButton
#End Region
End Class
