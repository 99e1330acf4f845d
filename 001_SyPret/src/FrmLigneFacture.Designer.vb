<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLigneFacture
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
	Public WithEvents TxtPieces2 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces5 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces1 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces4 As System.Windows.Forms.Label
	Public WithEvents LblPieces2 As System.Windows.Forms.Label
	Public WithEvents LblPieces5 As System.Windows.Forms.Label
	Public WithEvents LblPieces1 As System.Windows.Forms.Label
	Public WithEvents LblPieces3 As System.Windows.Forms.Label
	Public WithEvents FraLigne As System.Windows.Forms.GroupBox
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.FraLigne = New System.Windows.Forms.GroupBox
		Me.LblPieces0 = New System.Windows.Forms.Label
		Me.TxtPieces0 = New System.Windows.Forms.TextBox
		Me.TxtPieces4 = New System.Windows.Forms.TextBox
		Me.TxtPieces3 = New System.Windows.Forms.TextBox
		Me.TxtPieces2 = New System.Windows.Forms.TextBox
		Me.TxtPieces5 = New System.Windows.Forms.TextBox
		Me.TxtPieces1 = New System.Windows.Forms.TextBox
		Me.LblPieces4 = New System.Windows.Forms.Label
		Me.LblPieces2 = New System.Windows.Forms.Label
		Me.LblPieces5 = New System.Windows.Forms.Label
		Me.LblPieces1 = New System.Windows.Forms.Label
		Me.LblPieces3 = New System.Windows.Forms.Label
		Me.CmdVA0 = New System.Windows.Forms.Button
		Me.CmdVA1 = New System.Windows.Forms.Button
		Me.FraLigne.SuspendLayout()
		Me.SuspendLayout()
		'
		'FraLigne
		'
		Me.FraLigne.BackColor = System.Drawing.SystemColors.Control
		Me.FraLigne.Controls.Add(Me.LblPieces0)
		Me.FraLigne.Controls.Add(Me.TxtPieces0)
		Me.FraLigne.Controls.Add(Me.TxtPieces4)
		Me.FraLigne.Controls.Add(Me.TxtPieces3)
		Me.FraLigne.Controls.Add(Me.TxtPieces2)
		Me.FraLigne.Controls.Add(Me.TxtPieces5)
		Me.FraLigne.Controls.Add(Me.TxtPieces1)
		Me.FraLigne.Controls.Add(Me.LblPieces4)
		Me.FraLigne.Controls.Add(Me.LblPieces2)
		Me.FraLigne.Controls.Add(Me.LblPieces5)
		Me.FraLigne.Controls.Add(Me.LblPieces1)
		Me.FraLigne.Controls.Add(Me.LblPieces3)
		Me.FraLigne.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraLigne.Location = New System.Drawing.Point(8, 4)
		Me.FraLigne.Name = "FraLigne"
		Me.FraLigne.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraLigne.Size = New System.Drawing.Size(552, 212)
		Me.FraLigne.TabIndex = 29
		Me.FraLigne.TabStop = False
		'
		'LblPieces0
		'
		Me.LblPieces0.BackColor = System.Drawing.Color.Transparent
		Me.LblPieces0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblPieces0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblPieces0.Location = New System.Drawing.Point(8, 12)
		Me.LblPieces0.Name = "LblPieces0"
		Me.LblPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces0.Size = New System.Drawing.Size(177, 17)
		Me.LblPieces0.TabIndex = 62
		Me.LblPieces0.Text = "Label1"
		Me.LblPieces0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtPieces0
		'
		Me.TxtPieces0.AcceptsReturn = True
		Me.TxtPieces0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces0.Enabled = False
		Me.TxtPieces0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces0.Location = New System.Drawing.Point(192, 11)
		Me.TxtPieces0.MaxLength = 50
		Me.TxtPieces0.Name = "TxtPieces0"
		Me.TxtPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces0.Size = New System.Drawing.Size(52, 20)
		Me.TxtPieces0.TabIndex = 9
		Me.TxtPieces0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TxtPieces4
		'
		Me.TxtPieces4.AcceptsReturn = True
		Me.TxtPieces4.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces4.Location = New System.Drawing.Point(192, 144)
		Me.TxtPieces4.MaxLength = 50
		Me.TxtPieces4.Name = "TxtPieces4"
		Me.TxtPieces4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces4.Size = New System.Drawing.Size(92, 20)
		Me.TxtPieces4.TabIndex = 0
		'
		'TxtPieces3
		'
		Me.TxtPieces3.AcceptsReturn = True
		Me.TxtPieces3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces3.Enabled = False
		Me.TxtPieces3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces3.Location = New System.Drawing.Point(192, 92)
		Me.TxtPieces3.MaxLength = 50
		Me.TxtPieces3.Name = "TxtPieces3"
		Me.TxtPieces3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces3.Size = New System.Drawing.Size(52, 20)
		Me.TxtPieces3.TabIndex = 2
		'
		'TxtPieces2
		'
		Me.TxtPieces2.AcceptsReturn = True
		Me.TxtPieces2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces2.Enabled = False
		Me.TxtPieces2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces2.Location = New System.Drawing.Point(192, 64)
		Me.TxtPieces2.MaxLength = 150
		Me.TxtPieces2.Name = "TxtPieces2"
		Me.TxtPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces2.Size = New System.Drawing.Size(345, 20)
		Me.TxtPieces2.TabIndex = 1
		'
		'TxtPieces5
		'
		Me.TxtPieces5.AcceptsReturn = True
		Me.TxtPieces5.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces5.Location = New System.Drawing.Point(192, 172)
		Me.TxtPieces5.MaxLength = 50
		Me.TxtPieces5.Name = "TxtPieces5"
		Me.TxtPieces5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces5.Size = New System.Drawing.Size(92, 20)
		Me.TxtPieces5.TabIndex = 1
		Me.TxtPieces5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TxtPieces1
		'
		Me.TxtPieces1.AcceptsReturn = True
		Me.TxtPieces1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces1.Enabled = False
		Me.TxtPieces1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces1.Location = New System.Drawing.Point(192, 40)
		Me.TxtPieces1.MaxLength = 50
		Me.TxtPieces1.Name = "TxtPieces1"
		Me.TxtPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces1.Size = New System.Drawing.Size(345, 20)
		Me.TxtPieces1.TabIndex = 0
		'
		'LblPieces4
		'
		Me.LblPieces4.BackColor = System.Drawing.Color.Transparent
		Me.LblPieces4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblPieces4.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblPieces4.Location = New System.Drawing.Point(8, 144)
		Me.LblPieces4.Name = "LblPieces4"
		Me.LblPieces4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces4.Size = New System.Drawing.Size(178, 17)
		Me.LblPieces4.TabIndex = 56
		Me.LblPieces4.Text = "Label1"
		Me.LblPieces4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblPieces2
		'
		Me.LblPieces2.BackColor = System.Drawing.Color.Transparent
		Me.LblPieces2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblPieces2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblPieces2.Location = New System.Drawing.Point(8, 64)
		Me.LblPieces2.Name = "LblPieces2"
		Me.LblPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces2.Size = New System.Drawing.Size(178, 17)
		Me.LblPieces2.TabIndex = 54
		Me.LblPieces2.Text = "Label1"
		Me.LblPieces2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblPieces5
		'
		Me.LblPieces5.BackColor = System.Drawing.Color.Transparent
		Me.LblPieces5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblPieces5.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblPieces5.Location = New System.Drawing.Point(9, 172)
		Me.LblPieces5.Name = "LblPieces5"
		Me.LblPieces5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces5.Size = New System.Drawing.Size(177, 17)
		Me.LblPieces5.TabIndex = 39
		Me.LblPieces5.Text = "Label1"
		Me.LblPieces5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblPieces1
		'
		Me.LblPieces1.BackColor = System.Drawing.Color.Transparent
		Me.LblPieces1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblPieces1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblPieces1.Location = New System.Drawing.Point(8, 40)
		Me.LblPieces1.Name = "LblPieces1"
		Me.LblPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces1.Size = New System.Drawing.Size(178, 17)
		Me.LblPieces1.TabIndex = 31
		Me.LblPieces1.Text = "Label1"
		Me.LblPieces1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblPieces3
		'
		Me.LblPieces3.BackColor = System.Drawing.Color.Transparent
		Me.LblPieces3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblPieces3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblPieces3.Location = New System.Drawing.Point(8, 92)
		Me.LblPieces3.Name = "LblPieces3"
		Me.LblPieces3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces3.Size = New System.Drawing.Size(178, 17)
		Me.LblPieces3.TabIndex = 30
		Me.LblPieces3.Text = "Label1"
		Me.LblPieces3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA0.Location = New System.Drawing.Point(208, 224)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 2
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'CmdVA1
		'
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA1.Location = New System.Drawing.Point(320, 224)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 3
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'FrmLigneFacture
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(567, 270)
		Me.ControlBox = False
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.CmdVA1)
		Me.Controls.Add(Me.FraLigne)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(1, 1)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmLigneFacture"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraLigne.ResumeLayout(False)
		Me.FraLigne.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents TxtPieces4 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces3 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces0 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces0 As System.Windows.Forms.Label
#End Region
End Class
