<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRetourLignePret
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not bg Then
				bg = True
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
	Public WithEvents CboEtatAvant As System.Windows.Forms.ComboBox
	Public WithEvents TxtPieces0 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces3 As System.Windows.Forms.Label
	Public WithEvents LblPieces1 As System.Windows.Forms.Label
	Public WithEvents LblPieces6 As System.Windows.Forms.Label
	Public WithEvents LblPieces7 As System.Windows.Forms.Label
	Public WithEvents LblPieces4 As System.Windows.Forms.Label
	Public WithEvents LblPieces0 As System.Windows.Forms.Label
	Public WithEvents LblPieces2 As System.Windows.Forms.Label
	Public WithEvents FraType0 As System.Windows.Forms.GroupBox
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	'You can modify the procedure using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.FraType0 = New System.Windows.Forms.GroupBox()
        Me.CboEtatApres = New System.Windows.Forms.ComboBox()
        Me.TxtPieces8 = New System.Windows.Forms.TextBox()
        Me.LblPieces8 = New System.Windows.Forms.Label()
        Me.TxtPieces3 = New System.Windows.Forms.TextBox()
        Me.TxtPieces2 = New System.Windows.Forms.TextBox()
        Me.TxtPieces1 = New System.Windows.Forms.TextBox()
        Me.TxtPieces6 = New System.Windows.Forms.TextBox()
        Me.TxtPieces7 = New System.Windows.Forms.TextBox()
        Me.CboEtatAvant = New System.Windows.Forms.ComboBox()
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
        Me.FraRange = New System.Windows.Forms.GroupBox()
        Me.TxtMag0 = New System.Windows.Forms.TextBox()
        Me.TxtMag1 = New System.Windows.Forms.TextBox()
        Me.CmdMag = New System.Windows.Forms.Button()
        Me.RdbPiece1 = New System.Windows.Forms.RadioButton()
        Me.RdbPiece0 = New System.Windows.Forms.RadioButton()
        Me.FraType0.SuspendLayout()
        Me.FraRange.SuspendLayout()
        Me.SuspendLayout()
        '
        'FraType0
        '
        Me.FraType0.BackColor = System.Drawing.SystemColors.Control
        Me.FraType0.Controls.Add(Me.FraRange)
        Me.FraType0.Controls.Add(Me.CboEtatApres)
        Me.FraType0.Controls.Add(Me.TxtPieces8)
        Me.FraType0.Controls.Add(Me.LblPieces8)
        Me.FraType0.Controls.Add(Me.TxtPieces3)
        Me.FraType0.Controls.Add(Me.TxtPieces2)
        Me.FraType0.Controls.Add(Me.TxtPieces1)
        Me.FraType0.Controls.Add(Me.TxtPieces6)
        Me.FraType0.Controls.Add(Me.TxtPieces7)
        Me.FraType0.Controls.Add(Me.CboEtatAvant)
        Me.FraType0.Controls.Add(Me.TxtPieces0)
        Me.FraType0.Controls.Add(Me.LblPieces3)
        Me.FraType0.Controls.Add(Me.LblPieces1)
        Me.FraType0.Controls.Add(Me.LblPieces6)
        Me.FraType0.Controls.Add(Me.LblPieces7)
        Me.FraType0.Controls.Add(Me.LblPieces5)
        Me.FraType0.Controls.Add(Me.LblPieces4)
        Me.FraType0.Controls.Add(Me.LblPieces0)
        Me.FraType0.Controls.Add(Me.LblPieces2)
        Me.FraType0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraType0.Location = New System.Drawing.Point(12, 0)
        Me.FraType0.Name = "FraType0"
        Me.FraType0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraType0.Size = New System.Drawing.Size(552, 388)
        Me.FraType0.TabIndex = 29
        Me.FraType0.TabStop = False
        '
        'CboEtatApres
        '
        Me.CboEtatApres.BackColor = System.Drawing.SystemColors.Window
        Me.CboEtatApres.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboEtatApres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEtatApres.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboEtatApres.Location = New System.Drawing.Point(192, 152)
        Me.CboEtatApres.Name = "CboEtatApres"
        Me.CboEtatApres.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboEtatApres.Size = New System.Drawing.Size(160, 21)
        Me.CboEtatApres.TabIndex = 62
        '
        'TxtPieces8
        '
        Me.TxtPieces8.AcceptsReturn = True
        Me.TxtPieces8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces8.Location = New System.Drawing.Point(192, 275)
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
        Me.LblPieces8.Location = New System.Drawing.Point(9, 275)
        Me.LblPieces8.Name = "LblPieces8"
        Me.LblPieces8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces8.Size = New System.Drawing.Size(177, 17)
        Me.LblPieces8.TabIndex = 61
        Me.LblPieces8.Text = "Label1"
        Me.LblPieces8.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.TxtPieces6.Location = New System.Drawing.Point(192, 186)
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
        Me.TxtPieces7.Location = New System.Drawing.Point(192, 221)
        Me.TxtPieces7.MaxLength = 255
        Me.TxtPieces7.Multiline = True
        Me.TxtPieces7.Name = "TxtPieces7"
        Me.TxtPieces7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces7.Size = New System.Drawing.Size(345, 43)
        Me.TxtPieces7.TabIndex = 8
        '
        'CboEtatAvant
        '
        Me.CboEtatAvant.BackColor = System.Drawing.SystemColors.Window
        Me.CboEtatAvant.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboEtatAvant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboEtatAvant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboEtatAvant.Location = New System.Drawing.Point(192, 125)
        Me.CboEtatAvant.Name = "CboEtatAvant"
        Me.CboEtatAvant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboEtatAvant.Size = New System.Drawing.Size(160, 21)
        Me.CboEtatAvant.TabIndex = 5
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
        Me.LblPieces6.Location = New System.Drawing.Point(9, 186)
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
        Me.LblPieces7.Location = New System.Drawing.Point(8, 221)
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
        Me.LblPieces5.Location = New System.Drawing.Point(8, 152)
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
        Me.CmdVA0.Location = New System.Drawing.Point(185, 395)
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
        Me.CmdVA1.Location = New System.Drawing.Point(348, 395)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA1.TabIndex = 11
        Me.CmdVA1.UseVisualStyleBackColor = False
        '
        'FraRange
        '
        Me.FraRange.Controls.Add(Me.TxtMag0)
        Me.FraRange.Controls.Add(Me.TxtMag1)
        Me.FraRange.Controls.Add(Me.CmdMag)
        Me.FraRange.Controls.Add(Me.RdbPiece1)
        Me.FraRange.Controls.Add(Me.RdbPiece0)
        Me.FraRange.Location = New System.Drawing.Point(15, 303)
        Me.FraRange.Name = "FraRange"
        Me.FraRange.Size = New System.Drawing.Size(521, 75)
        Me.FraRange.TabIndex = 63
        Me.FraRange.TabStop = False
        '
        'TxtMag0
        '
        Me.TxtMag0.AcceptsReturn = True
        Me.TxtMag0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMag0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMag0.Enabled = False
        Me.TxtMag0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMag0.Location = New System.Drawing.Point(175, 26)
        Me.TxtMag0.MaxLength = 80
        Me.TxtMag0.Name = "TxtMag0"
        Me.TxtMag0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMag0.Size = New System.Drawing.Size(158, 20)
        Me.TxtMag0.TabIndex = 52
        '
        'TxtMag1
        '
        Me.TxtMag1.AcceptsReturn = True
        Me.TxtMag1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMag1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMag1.Enabled = False
        Me.TxtMag1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMag1.Location = New System.Drawing.Point(175, 50)
        Me.TxtMag1.MaxLength = 80
        Me.TxtMag1.Name = "TxtMag1"
        Me.TxtMag1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMag1.Size = New System.Drawing.Size(158, 20)
        Me.TxtMag1.TabIndex = 51
        '
        'CmdMag
        '
        Me.CmdMag.BackColor = System.Drawing.SystemColors.Control
        Me.CmdMag.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdMag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdMag.Location = New System.Drawing.Point(339, 50)
        Me.CmdMag.Name = "CmdMag"
        Me.CmdMag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdMag.Size = New System.Drawing.Size(31, 21)
        Me.CmdMag.TabIndex = 50
        Me.CmdMag.Text = "..."
        Me.CmdMag.UseVisualStyleBackColor = False
        Me.CmdMag.Visible = False
        '
        'RdbPiece1
        '
        Me.RdbPiece1.BackColor = System.Drawing.SystemColors.Control
        Me.RdbPiece1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbPiece1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbPiece1.Location = New System.Drawing.Point(15, 34)
        Me.RdbPiece1.Name = "RdbPiece1"
        Me.RdbPiece1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbPiece1.Size = New System.Drawing.Size(145, 17)
        Me.RdbPiece1.TabIndex = 49
        Me.RdbPiece1.TabStop = True
        Me.RdbPiece1.Text = "Option1"
        Me.RdbPiece1.UseVisualStyleBackColor = False
        '
        'RdbPiece0
        '
        Me.RdbPiece0.BackColor = System.Drawing.SystemColors.Control
        Me.RdbPiece0.Checked = True
        Me.RdbPiece0.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbPiece0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbPiece0.Location = New System.Drawing.Point(15, 10)
        Me.RdbPiece0.Name = "RdbPiece0"
        Me.RdbPiece0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbPiece0.Size = New System.Drawing.Size(145, 17)
        Me.RdbPiece0.TabIndex = 48
        Me.RdbPiece0.TabStop = True
        Me.RdbPiece0.Text = "Option1"
        Me.RdbPiece0.UseVisualStyleBackColor = False
        '
        'FrmLivrLigneRepa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(574, 448)
        Me.ControlBox = False
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.CmdVA1)
        Me.Controls.Add(Me.FraType0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(1, 1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLivrLigneRepa"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FraType0.ResumeLayout(False)
        Me.FraType0.PerformLayout()
        Me.FraRange.ResumeLayout(False)
        Me.FraRange.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents TxtPieces3 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces2 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces8 As System.Windows.Forms.TextBox
    Public WithEvents LblPieces8 As System.Windows.Forms.Label
    Public WithEvents LblPieces5 As System.Windows.Forms.Label
	Public WithEvents CboEtatApres As System.Windows.Forms.ComboBox
	Friend WithEvents FraRange As System.Windows.Forms.GroupBox
	Public WithEvents TxtMag0 As System.Windows.Forms.TextBox
	Public WithEvents TxtMag1 As System.Windows.Forms.TextBox
	Public WithEvents CmdMag As System.Windows.Forms.Button
	Public WithEvents RdbPiece1 As System.Windows.Forms.RadioButton
	Public WithEvents RdbPiece0 As System.Windows.Forms.RadioButton
#End Region
End Class
