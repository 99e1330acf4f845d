<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLigneRepa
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
	Public WithEvents TxtPieces1 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces6 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces7 As System.Windows.Forms.TextBox
	Public WithEvents CboEtat As System.Windows.Forms.ComboBox
	Public WithEvents TxtPieces5 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces0 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces3 As System.Windows.Forms.Label
	Public WithEvents LblPieces1 As System.Windows.Forms.Label
	Public WithEvents LblPieces6 As System.Windows.Forms.Label
	Public WithEvents LblPieces7 As System.Windows.Forms.Label
	Public WithEvents LblPieces5 As System.Windows.Forms.Label
	Public WithEvents LblPieces4 As System.Windows.Forms.Label
	Public WithEvents LblPieces0 As System.Windows.Forms.Label
	Public WithEvents LblPieces2 As System.Windows.Forms.Label
	Public WithEvents FraLigne As System.Windows.Forms.GroupBox
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	Public WithEvents TxtPieces3 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces2 As System.Windows.Forms.TextBox
	Public WithEvents CmdNS As System.Windows.Forms.Button
	Public WithEvents TxtPieces8 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces8 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.FraLigne = New System.Windows.Forms.GroupBox()
        Me.TxtPieces8 = New System.Windows.Forms.TextBox()
        Me.LblPieces8 = New System.Windows.Forms.Label()
        Me.CmdNS = New System.Windows.Forms.Button()
        Me.TxtPieces3 = New System.Windows.Forms.TextBox()
        Me.TxtPieces2 = New System.Windows.Forms.TextBox()
        Me.TxtPieces1 = New System.Windows.Forms.TextBox()
        Me.TxtPieces6 = New System.Windows.Forms.TextBox()
        Me.TxtPieces7 = New System.Windows.Forms.TextBox()
        Me.CboEtat = New System.Windows.Forms.ComboBox()
        Me.TxtPieces5 = New System.Windows.Forms.TextBox()
        Me.TxtPieces0 = New System.Windows.Forms.TextBox()
        Me.LblPieces3 = New System.Windows.Forms.Label()
        Me.LblPieces1 = New System.Windows.Forms.Label()
        Me.LblPieces6 = New System.Windows.Forms.Label()
        Me.LblPieces7 = New System.Windows.Forms.Label()
        Me.LblPieces5 = New System.Windows.Forms.Label()
        Me.LblPieces4 = New System.Windows.Forms.Label()
        Me.LblPieces0 = New System.Windows.Forms.Label()
        Me.LblPieces2 = New System.Windows.Forms.Label()
        Me.CmdVA0 = New System.Windows.Forms.Button()
        Me.CmdVA1 = New System.Windows.Forms.Button()
        Me.LblPieces9 = New System.Windows.Forms.Label()
        Me.TxtPieces9 = New System.Windows.Forms.TextBox()
        Me.FraLigne.SuspendLayout()
        Me.SuspendLayout()
        '
        'FraLigne
        '
        Me.FraLigne.BackColor = System.Drawing.SystemColors.Control
        Me.FraLigne.Controls.Add(Me.TxtPieces9)
        Me.FraLigne.Controls.Add(Me.LblPieces9)
        Me.FraLigne.Controls.Add(Me.TxtPieces8)
        Me.FraLigne.Controls.Add(Me.LblPieces8)
        Me.FraLigne.Controls.Add(Me.CmdNS)
        Me.FraLigne.Controls.Add(Me.TxtPieces3)
        Me.FraLigne.Controls.Add(Me.TxtPieces2)
        Me.FraLigne.Controls.Add(Me.TxtPieces1)
        Me.FraLigne.Controls.Add(Me.TxtPieces6)
        Me.FraLigne.Controls.Add(Me.TxtPieces7)
        Me.FraLigne.Controls.Add(Me.CboEtat)
        Me.FraLigne.Controls.Add(Me.TxtPieces5)
        Me.FraLigne.Controls.Add(Me.TxtPieces0)
        Me.FraLigne.Controls.Add(Me.LblPieces3)
        Me.FraLigne.Controls.Add(Me.LblPieces1)
        Me.FraLigne.Controls.Add(Me.LblPieces6)
        Me.FraLigne.Controls.Add(Me.LblPieces7)
        Me.FraLigne.Controls.Add(Me.LblPieces5)
        Me.FraLigne.Controls.Add(Me.LblPieces4)
        Me.FraLigne.Controls.Add(Me.LblPieces0)
        Me.FraLigne.Controls.Add(Me.LblPieces2)
        Me.FraLigne.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraLigne.Location = New System.Drawing.Point(12, 0)
        Me.FraLigne.Name = "FraLigne"
        Me.FraLigne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraLigne.Size = New System.Drawing.Size(552, 352)
        Me.FraLigne.TabIndex = 29
        Me.FraLigne.TabStop = False
        '
        'TxtPieces8
        '
        Me.TxtPieces8.AcceptsReturn = True
        Me.TxtPieces8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces8.Location = New System.Drawing.Point(192, 291)
        Me.TxtPieces8.MaxLength = 50
        Me.TxtPieces8.Name = "TxtPieces8"
        Me.TxtPieces8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces8.Size = New System.Drawing.Size(89, 20)
        Me.TxtPieces8.TabIndex = 9
        Me.TxtPieces8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblPieces8
        '
        Me.LblPieces8.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces8.Location = New System.Drawing.Point(9, 291)
        Me.LblPieces8.Name = "LblPieces8"
        Me.LblPieces8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces8.Size = New System.Drawing.Size(177, 17)
        Me.LblPieces8.TabIndex = 61
        Me.LblPieces8.Text = "Label1"
        Me.LblPieces8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdNS
        '
        Me.CmdNS.BackColor = System.Drawing.SystemColors.Control
        Me.CmdNS.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdNS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdNS.Location = New System.Drawing.Point(518, 95)
        Me.CmdNS.Name = "CmdNS"
        Me.CmdNS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdNS.Size = New System.Drawing.Size(29, 21)
        Me.CmdNS.TabIndex = 4
        Me.CmdNS.Text = "..."
        Me.CmdNS.UseVisualStyleBackColor = False
        '
        'TxtPieces3
        '
        Me.TxtPieces3.AcceptsReturn = True
        Me.TxtPieces3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces3.Enabled = False
        Me.TxtPieces3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces3.Location = New System.Drawing.Point(192, 95)
        Me.TxtPieces3.MaxLength = 50
        Me.TxtPieces3.Name = "TxtPieces3"
        Me.TxtPieces3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces3.Size = New System.Drawing.Size(319, 20)
        Me.TxtPieces3.TabIndex = 3
        '
        'TxtPieces2
        '
        Me.TxtPieces2.AcceptsReturn = True
        Me.TxtPieces2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces2.Enabled = False
        Me.TxtPieces2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces2.Location = New System.Drawing.Point(192, 71)
        Me.TxtPieces2.MaxLength = 50
        Me.TxtPieces2.Name = "TxtPieces2"
        Me.TxtPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces2.Size = New System.Drawing.Size(319, 20)
        Me.TxtPieces2.TabIndex = 2
        '
        'TxtPieces1
        '
        Me.TxtPieces1.AcceptsReturn = True
        Me.TxtPieces1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces1.Enabled = False
        Me.TxtPieces1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces1.Location = New System.Drawing.Point(192, 43)
        Me.TxtPieces1.MaxLength = 150
        Me.TxtPieces1.Name = "TxtPieces1"
        Me.TxtPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces1.Size = New System.Drawing.Size(345, 20)
        Me.TxtPieces1.TabIndex = 1
        '
        'TxtPieces6
        '
        Me.TxtPieces6.AcceptsReturn = True
        Me.TxtPieces6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces6.Location = New System.Drawing.Point(192, 151)
        Me.TxtPieces6.MaxLength = 50
        Me.TxtPieces6.Name = "TxtPieces6"
        Me.TxtPieces6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces6.Size = New System.Drawing.Size(89, 20)
        Me.TxtPieces6.TabIndex = 6
        Me.TxtPieces6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPieces7
        '
        Me.TxtPieces7.AcceptsReturn = True
        Me.TxtPieces7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces7.Location = New System.Drawing.Point(192, 237)
        Me.TxtPieces7.MaxLength = 255
        Me.TxtPieces7.Multiline = True
        Me.TxtPieces7.Name = "TxtPieces7"
        Me.TxtPieces7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces7.Size = New System.Drawing.Size(345, 43)
        Me.TxtPieces7.TabIndex = 8
        '
        'CboEtat
        '
        Me.CboEtat.BackColor = System.Drawing.SystemColors.Window
        Me.CboEtat.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboEtat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEtat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboEtat.Location = New System.Drawing.Point(192, 125)
        Me.CboEtat.Name = "CboEtat"
        Me.CboEtat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboEtat.Size = New System.Drawing.Size(160, 21)
        Me.CboEtat.TabIndex = 5
        '
        'TxtPieces5
        '
        Me.TxtPieces5.AcceptsReturn = True
        Me.TxtPieces5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces5.Location = New System.Drawing.Point(192, 186)
        Me.TxtPieces5.MaxLength = 255
        Me.TxtPieces5.Multiline = True
        Me.TxtPieces5.Name = "TxtPieces5"
        Me.TxtPieces5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces5.Size = New System.Drawing.Size(345, 45)
        Me.TxtPieces5.TabIndex = 7
        '
        'TxtPieces0
        '
        Me.TxtPieces0.AcceptsReturn = True
        Me.TxtPieces0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces0.Enabled = False
        Me.TxtPieces0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces0.Location = New System.Drawing.Point(192, 19)
        Me.TxtPieces0.MaxLength = 50
        Me.TxtPieces0.Name = "TxtPieces0"
        Me.TxtPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces0.Size = New System.Drawing.Size(345, 20)
        Me.TxtPieces0.TabIndex = 0
        '
        'LblPieces3
        '
        Me.LblPieces3.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces3.Location = New System.Drawing.Point(8, 98)
        Me.LblPieces3.Name = "LblPieces3"
        Me.LblPieces3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces3.Size = New System.Drawing.Size(178, 17)
        Me.LblPieces3.TabIndex = 56
        Me.LblPieces3.Text = "Label1"
        Me.LblPieces3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces1
        '
        Me.LblPieces1.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces1.Location = New System.Drawing.Point(8, 43)
        Me.LblPieces1.Name = "LblPieces1"
        Me.LblPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces1.Size = New System.Drawing.Size(178, 17)
        Me.LblPieces1.TabIndex = 54
        Me.LblPieces1.Text = "Label1"
        Me.LblPieces1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces6
        '
        Me.LblPieces6.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces6.Location = New System.Drawing.Point(9, 151)
        Me.LblPieces6.Name = "LblPieces6"
        Me.LblPieces6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces6.Size = New System.Drawing.Size(177, 17)
        Me.LblPieces6.TabIndex = 39
        Me.LblPieces6.Text = "Label1"
        Me.LblPieces6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces7
        '
        Me.LblPieces7.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces7.Location = New System.Drawing.Point(8, 237)
        Me.LblPieces7.Name = "LblPieces7"
        Me.LblPieces7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces7.Size = New System.Drawing.Size(178, 17)
        Me.LblPieces7.TabIndex = 38
        Me.LblPieces7.Text = "Label1"
        Me.LblPieces7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces5
        '
        Me.LblPieces5.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces5.Location = New System.Drawing.Point(8, 189)
        Me.LblPieces5.Name = "LblPieces5"
        Me.LblPieces5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces5.Size = New System.Drawing.Size(178, 17)
        Me.LblPieces5.TabIndex = 36
        Me.LblPieces5.Text = "Label1"
        Me.LblPieces5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces4
        '
        Me.LblPieces4.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces4.Location = New System.Drawing.Point(8, 125)
        Me.LblPieces4.Name = "LblPieces4"
        Me.LblPieces4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces4.Size = New System.Drawing.Size(178, 17)
        Me.LblPieces4.TabIndex = 35
        Me.LblPieces4.Text = "Label1"
        Me.LblPieces4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces0
        '
        Me.LblPieces0.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces0.Location = New System.Drawing.Point(8, 19)
        Me.LblPieces0.Name = "LblPieces0"
        Me.LblPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces0.Size = New System.Drawing.Size(178, 17)
        Me.LblPieces0.TabIndex = 31
        Me.LblPieces0.Text = "Label1"
        Me.LblPieces0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces2
        '
        Me.LblPieces2.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces2.Location = New System.Drawing.Point(8, 71)
        Me.LblPieces2.Name = "LblPieces2"
        Me.LblPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces2.Size = New System.Drawing.Size(178, 17)
        Me.LblPieces2.TabIndex = 30
        Me.LblPieces2.Text = "Label1"
        Me.LblPieces2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(185, 368)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA0.TabIndex = 10
        Me.CmdVA0.UseVisualStyleBackColor = False
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(348, 368)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA1.TabIndex = 11
        Me.CmdVA1.UseVisualStyleBackColor = False
        '
        'LblPieces9
        '
        Me.LblPieces9.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces9.Location = New System.Drawing.Point(8, 320)
        Me.LblPieces9.Name = "LblPieces9"
        Me.LblPieces9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces9.Size = New System.Drawing.Size(177, 17)
        Me.LblPieces9.TabIndex = 62
        Me.LblPieces9.Text = "Label1"
        Me.LblPieces9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPieces9
        '
        Me.TxtPieces9.AcceptsReturn = True
        Me.TxtPieces9.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces9.Location = New System.Drawing.Point(192, 320)
        Me.TxtPieces9.MaxLength = 255
        Me.TxtPieces9.Name = "TxtPieces9"
        Me.TxtPieces9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces9.Size = New System.Drawing.Size(345, 20)
        Me.TxtPieces9.TabIndex = 63
        '
        'FrmLigneRepa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(574, 417)
        Me.ControlBox = False
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.CmdVA1)
        Me.Controls.Add(Me.FraLigne)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(1, 1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLigneRepa"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FraLigne.ResumeLayout(False)
        Me.FraLigne.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents TxtPieces9 As System.Windows.Forms.TextBox
    Public WithEvents LblPieces9 As System.Windows.Forms.Label
#End Region
End Class
