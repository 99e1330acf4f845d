<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FrmLigneLivr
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
	Public WithEvents CmdModif As System.Windows.Forms.Button
	Public WithEvents TxtPieces18 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces19 As System.Windows.Forms.TextBox
	Public WithEvents ChkEmplDef As System.Windows.Forms.CheckBox
	Public WithEvents TxtMag0 As System.Windows.Forms.TextBox
	Public WithEvents TxtMag1 As System.Windows.Forms.TextBox
	Public WithEvents CmdMag As System.Windows.Forms.Button
	Public WithEvents RdbPiece1 As System.Windows.Forms.RadioButton
	Public WithEvents RdbPiece0 As System.Windows.Forms.RadioButton
	Public WithEvents TxtPieces9 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces8 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces7 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces6 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces5 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces4 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces3 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces0 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces1 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces2 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces18 As System.Windows.Forms.Label
	Public WithEvents LblPieces19 As System.Windows.Forms.Label
	Public WithEvents LblPieces9 As System.Windows.Forms.Label
	Public WithEvents LblPieces8 As System.Windows.Forms.Label
	Public WithEvents LblPieces7 As System.Windows.Forms.Label
	Public WithEvents LblPieces6 As System.Windows.Forms.Label
	Public WithEvents LblPieces5 As System.Windows.Forms.Label
	Public WithEvents LblPieces4 As System.Windows.Forms.Label
	Public WithEvents LblPieces3 As System.Windows.Forms.Label
	Public WithEvents LblPieces0 As System.Windows.Forms.Label
	Public WithEvents LblPieces1 As System.Windows.Forms.Label
	Public WithEvents LblPieces2 As System.Windows.Forms.Label
	Public WithEvents FraType0 As System.Windows.Forms.GroupBox
	Public WithEvents TxtPieces20 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces21 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces17 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces10 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces11 As System.Windows.Forms.TextBox
	Public WithEvents RdbType0 As System.Windows.Forms.RadioButton
	Public WithEvents RdbType1 As System.Windows.Forms.RadioButton
	Public WithEvents TxtPieces12 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces13 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces14 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces15 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces16 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces20 As System.Windows.Forms.Label
	Public WithEvents LblPieces21 As System.Windows.Forms.Label
	Public WithEvents LblPieces10 As System.Windows.Forms.Label
	Public WithEvents LblPieces11 As System.Windows.Forms.Label
	Public WithEvents LblPieces12 As System.Windows.Forms.Label
	Public WithEvents LblPieces13 As System.Windows.Forms.Label
	Public WithEvents LblPieces14 As System.Windows.Forms.Label
	Public WithEvents LblPieces15 As System.Windows.Forms.Label
	Public WithEvents LblPieces16 As System.Windows.Forms.Label
	Public WithEvents LblPieces17 As System.Windows.Forms.Label
	Public WithEvents FraType1 As System.Windows.Forms.GroupBox
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.FraType0 = New System.Windows.Forms.GroupBox
Me.CmdModif = New System.Windows.Forms.Button
Me.TxtPieces18 = New System.Windows.Forms.TextBox
Me.TxtPieces19 = New System.Windows.Forms.TextBox
Me.ChkEmplDef = New System.Windows.Forms.CheckBox
Me.TxtMag0 = New System.Windows.Forms.TextBox
Me.TxtMag1 = New System.Windows.Forms.TextBox
Me.CmdMag = New System.Windows.Forms.Button
Me.RdbPiece1 = New System.Windows.Forms.RadioButton
Me.RdbPiece0 = New System.Windows.Forms.RadioButton
Me.TxtPieces9 = New System.Windows.Forms.TextBox
Me.TxtPieces8 = New System.Windows.Forms.TextBox
Me.TxtPieces7 = New System.Windows.Forms.TextBox
Me.TxtPieces6 = New System.Windows.Forms.TextBox
Me.TxtPieces5 = New System.Windows.Forms.TextBox
Me.TxtPieces4 = New System.Windows.Forms.TextBox
Me.TxtPieces3 = New System.Windows.Forms.TextBox
Me.TxtPieces0 = New System.Windows.Forms.TextBox
Me.TxtPieces1 = New System.Windows.Forms.TextBox
Me.TxtPieces2 = New System.Windows.Forms.TextBox
Me.LblPieces18 = New System.Windows.Forms.Label
Me.LblPieces19 = New System.Windows.Forms.Label
Me.LblPieces9 = New System.Windows.Forms.Label
Me.LblPieces8 = New System.Windows.Forms.Label
Me.LblPieces7 = New System.Windows.Forms.Label
Me.LblPieces6 = New System.Windows.Forms.Label
Me.LblPieces5 = New System.Windows.Forms.Label
Me.LblPieces4 = New System.Windows.Forms.Label
Me.LblPieces3 = New System.Windows.Forms.Label
Me.LblPieces0 = New System.Windows.Forms.Label
Me.LblPieces1 = New System.Windows.Forms.Label
Me.LblPieces2 = New System.Windows.Forms.Label
Me.FraType1 = New System.Windows.Forms.GroupBox
Me.TxtPieces20 = New System.Windows.Forms.TextBox
Me.TxtPieces21 = New System.Windows.Forms.TextBox
Me.TxtPieces17 = New System.Windows.Forms.TextBox
Me.TxtPieces10 = New System.Windows.Forms.TextBox
Me.TxtPieces11 = New System.Windows.Forms.TextBox
Me.RdbType0 = New System.Windows.Forms.RadioButton
Me.RdbType1 = New System.Windows.Forms.RadioButton
Me.TxtPieces12 = New System.Windows.Forms.TextBox
Me.TxtPieces13 = New System.Windows.Forms.TextBox
Me.TxtPieces14 = New System.Windows.Forms.TextBox
Me.TxtPieces15 = New System.Windows.Forms.TextBox
Me.TxtPieces16 = New System.Windows.Forms.TextBox
Me.LblPieces20 = New System.Windows.Forms.Label
Me.LblPieces21 = New System.Windows.Forms.Label
Me.LblPieces10 = New System.Windows.Forms.Label
Me.LblPieces11 = New System.Windows.Forms.Label
Me.LblPieces12 = New System.Windows.Forms.Label
Me.LblPieces13 = New System.Windows.Forms.Label
Me.LblPieces14 = New System.Windows.Forms.Label
Me.LblPieces15 = New System.Windows.Forms.Label
Me.LblPieces16 = New System.Windows.Forms.Label
Me.LblPieces17 = New System.Windows.Forms.Label
Me.CmdVA0 = New System.Windows.Forms.Button
Me.CmdVA1 = New System.Windows.Forms.Button
Me.FraType0.SuspendLayout()
Me.FraType1.SuspendLayout()
Me.SuspendLayout()
'
'FraType0
'
Me.FraType0.BackColor = System.Drawing.SystemColors.Control
Me.FraType0.Controls.Add(Me.CmdModif)
Me.FraType0.Controls.Add(Me.TxtPieces18)
Me.FraType0.Controls.Add(Me.TxtPieces19)
Me.FraType0.Controls.Add(Me.ChkEmplDef)
Me.FraType0.Controls.Add(Me.TxtMag0)
Me.FraType0.Controls.Add(Me.TxtMag1)
Me.FraType0.Controls.Add(Me.CmdMag)
Me.FraType0.Controls.Add(Me.RdbPiece1)
Me.FraType0.Controls.Add(Me.RdbPiece0)
Me.FraType0.Controls.Add(Me.TxtPieces9)
Me.FraType0.Controls.Add(Me.TxtPieces8)
Me.FraType0.Controls.Add(Me.TxtPieces7)
Me.FraType0.Controls.Add(Me.TxtPieces6)
Me.FraType0.Controls.Add(Me.TxtPieces5)
Me.FraType0.Controls.Add(Me.TxtPieces4)
Me.FraType0.Controls.Add(Me.TxtPieces3)
Me.FraType0.Controls.Add(Me.TxtPieces0)
Me.FraType0.Controls.Add(Me.TxtPieces1)
Me.FraType0.Controls.Add(Me.TxtPieces2)
Me.FraType0.Controls.Add(Me.LblPieces18)
Me.FraType0.Controls.Add(Me.LblPieces19)
Me.FraType0.Controls.Add(Me.LblPieces9)
Me.FraType0.Controls.Add(Me.LblPieces8)
Me.FraType0.Controls.Add(Me.LblPieces7)
Me.FraType0.Controls.Add(Me.LblPieces6)
Me.FraType0.Controls.Add(Me.LblPieces5)
Me.FraType0.Controls.Add(Me.LblPieces4)
Me.FraType0.Controls.Add(Me.LblPieces3)
Me.FraType0.Controls.Add(Me.LblPieces0)
Me.FraType0.Controls.Add(Me.LblPieces1)
Me.FraType0.Controls.Add(Me.LblPieces2)
Me.FraType0.ForeColor = System.Drawing.SystemColors.ControlText
Me.FraType0.Location = New System.Drawing.Point(8, 0)
Me.FraType0.Name = "FraType0"
Me.FraType0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.FraType0.Size = New System.Drawing.Size(473, 383)
Me.FraType0.TabIndex = 12
Me.FraType0.TabStop = False
Me.FraType0.Visible = False
'
'CmdModif
'
Me.CmdModif.BackColor = System.Drawing.SystemColors.Control
Me.CmdModif.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdModif.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdModif.Location = New System.Drawing.Point(408, 128)
Me.CmdModif.Name = "CmdModif"
Me.CmdModif.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CmdModif.Size = New System.Drawing.Size(49, 41)
Me.CmdModif.TabIndex = 58
Me.CmdModif.UseVisualStyleBackColor = False
'
'TxtPieces18
'
Me.TxtPieces18.AcceptsReturn = True
Me.TxtPieces18.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces18.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces18.Enabled = False
Me.TxtPieces18.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces18.Location = New System.Drawing.Point(112, 144)
Me.TxtPieces18.MaxLength = 50
Me.TxtPieces18.Name = "TxtPieces18"
Me.TxtPieces18.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces18.Size = New System.Drawing.Size(73, 20)
Me.TxtPieces18.TabIndex = 51
'
'TxtPieces19
'
Me.TxtPieces19.AcceptsReturn = True
Me.TxtPieces19.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces19.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces19.Enabled = False
Me.TxtPieces19.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces19.Location = New System.Drawing.Point(304, 144)
Me.TxtPieces19.MaxLength = 50
Me.TxtPieces19.Name = "TxtPieces19"
Me.TxtPieces19.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces19.Size = New System.Drawing.Size(57, 20)
Me.TxtPieces19.TabIndex = 50
'
'ChkEmplDef
'
Me.ChkEmplDef.BackColor = System.Drawing.SystemColors.Control
Me.ChkEmplDef.Cursor = System.Windows.Forms.Cursors.Default
Me.ChkEmplDef.ForeColor = System.Drawing.SystemColors.ControlText
Me.ChkEmplDef.Location = New System.Drawing.Point(8, 352)
Me.ChkEmplDef.Name = "ChkEmplDef"
Me.ChkEmplDef.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ChkEmplDef.Size = New System.Drawing.Size(457, 25)
Me.ChkEmplDef.TabIndex = 49
Me.ChkEmplDef.UseVisualStyleBackColor = False
Me.ChkEmplDef.Visible = False
'
'TxtMag0
'
Me.TxtMag0.AcceptsReturn = True
Me.TxtMag0.BackColor = System.Drawing.SystemColors.Window
Me.TxtMag0.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtMag0.Enabled = False
Me.TxtMag0.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtMag0.Location = New System.Drawing.Point(168, 296)
Me.TxtMag0.MaxLength = 80
Me.TxtMag0.Name = "TxtMag0"
Me.TxtMag0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtMag0.Size = New System.Drawing.Size(137, 20)
Me.TxtMag0.TabIndex = 47
'
'TxtMag1
'
Me.TxtMag1.AcceptsReturn = True
Me.TxtMag1.BackColor = System.Drawing.SystemColors.Window
Me.TxtMag1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtMag1.Enabled = False
Me.TxtMag1.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtMag1.Location = New System.Drawing.Point(168, 320)
Me.TxtMag1.MaxLength = 80
Me.TxtMag1.Name = "TxtMag1"
Me.TxtMag1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtMag1.Size = New System.Drawing.Size(137, 20)
Me.TxtMag1.TabIndex = 46
'
'CmdMag
'
Me.CmdMag.BackColor = System.Drawing.SystemColors.Control
Me.CmdMag.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdMag.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdMag.Location = New System.Drawing.Point(312, 320)
Me.CmdMag.Name = "CmdMag"
Me.CmdMag.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CmdMag.Size = New System.Drawing.Size(19, 21)
Me.CmdMag.TabIndex = 45
Me.CmdMag.Text = "..."
Me.CmdMag.UseVisualStyleBackColor = False
Me.CmdMag.Visible = False
'
'RdbPiece1
'
Me.RdbPiece1.BackColor = System.Drawing.SystemColors.Control
Me.RdbPiece1.Cursor = System.Windows.Forms.Cursors.Default
Me.RdbPiece1.ForeColor = System.Drawing.SystemColors.ControlText
Me.RdbPiece1.Location = New System.Drawing.Point(8, 304)
Me.RdbPiece1.Name = "RdbPiece1"
Me.RdbPiece1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.RdbPiece1.Size = New System.Drawing.Size(145, 17)
Me.RdbPiece1.TabIndex = 42
Me.RdbPiece1.TabStop = True
Me.RdbPiece1.Text = "Option1"
Me.RdbPiece1.UseVisualStyleBackColor = False
'
'RdbPiece0
'
Me.RdbPiece0.BackColor = System.Drawing.SystemColors.Control
Me.RdbPiece0.Cursor = System.Windows.Forms.Cursors.Default
Me.RdbPiece0.ForeColor = System.Drawing.SystemColors.ControlText
Me.RdbPiece0.Location = New System.Drawing.Point(8, 280)
Me.RdbPiece0.Name = "RdbPiece0"
Me.RdbPiece0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.RdbPiece0.Size = New System.Drawing.Size(145, 17)
Me.RdbPiece0.TabIndex = 41
Me.RdbPiece0.TabStop = True
Me.RdbPiece0.Text = "Option1"
Me.RdbPiece0.UseVisualStyleBackColor = False
'
'TxtPieces9
'
Me.TxtPieces9.AcceptsReturn = True
Me.TxtPieces9.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces9.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces9.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces9.Location = New System.Drawing.Point(112, 248)
Me.TxtPieces9.MaxLength = 50
Me.TxtPieces9.Name = "TxtPieces9"
Me.TxtPieces9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces9.Size = New System.Drawing.Size(89, 20)
Me.TxtPieces9.TabIndex = 9
Me.TxtPieces9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'TxtPieces8
'
Me.TxtPieces8.AcceptsReturn = True
Me.TxtPieces8.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces8.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces8.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces8.Location = New System.Drawing.Point(112, 224)
Me.TxtPieces8.MaxLength = 50
Me.TxtPieces8.Name = "TxtPieces8"
Me.TxtPieces8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces8.Size = New System.Drawing.Size(73, 20)
Me.TxtPieces8.TabIndex = 8
Me.TxtPieces8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'TxtPieces7
'
Me.TxtPieces7.AcceptsReturn = True
Me.TxtPieces7.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces7.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces7.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces7.Location = New System.Drawing.Point(112, 200)
Me.TxtPieces7.MaxLength = 0
Me.TxtPieces7.Name = "TxtPieces7"
Me.TxtPieces7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces7.Size = New System.Drawing.Size(137, 20)
Me.TxtPieces7.TabIndex = 7
'
'TxtPieces6
'
Me.TxtPieces6.AcceptsReturn = True
Me.TxtPieces6.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces6.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces6.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces6.Location = New System.Drawing.Point(112, 176)
Me.TxtPieces6.MaxLength = 50
Me.TxtPieces6.Name = "TxtPieces6"
Me.TxtPieces6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces6.Size = New System.Drawing.Size(73, 20)
Me.TxtPieces6.TabIndex = 6
Me.TxtPieces6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'TxtPieces5
'
Me.TxtPieces5.AcceptsReturn = True
Me.TxtPieces5.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces5.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces5.Enabled = False
Me.TxtPieces5.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces5.Location = New System.Drawing.Point(112, 120)
Me.TxtPieces5.MaxLength = 50
Me.TxtPieces5.Name = "TxtPieces5"
Me.TxtPieces5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces5.Size = New System.Drawing.Size(73, 20)
Me.TxtPieces5.TabIndex = 5
'
'TxtPieces4
'
Me.TxtPieces4.AcceptsReturn = True
Me.TxtPieces4.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces4.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces4.Enabled = False
Me.TxtPieces4.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces4.Location = New System.Drawing.Point(336, 72)
Me.TxtPieces4.MaxLength = 50
Me.TxtPieces4.Name = "TxtPieces4"
Me.TxtPieces4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces4.Size = New System.Drawing.Size(49, 20)
Me.TxtPieces4.TabIndex = 4
Me.TxtPieces4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'TxtPieces3
'
Me.TxtPieces3.AcceptsReturn = True
Me.TxtPieces3.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces3.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces3.Enabled = False
Me.TxtPieces3.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces3.Location = New System.Drawing.Point(112, 72)
Me.TxtPieces3.MaxLength = 50
Me.TxtPieces3.Name = "TxtPieces3"
Me.TxtPieces3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces3.Size = New System.Drawing.Size(113, 20)
Me.TxtPieces3.TabIndex = 3
Me.TxtPieces3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'TxtPieces0
'
Me.TxtPieces0.AcceptsReturn = True
Me.TxtPieces0.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces0.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces0.Enabled = False
Me.TxtPieces0.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces0.Location = New System.Drawing.Point(112, 16)
Me.TxtPieces0.MaxLength = 50
Me.TxtPieces0.Name = "TxtPieces0"
Me.TxtPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces0.Size = New System.Drawing.Size(57, 20)
Me.TxtPieces0.TabIndex = 0
'
'TxtPieces1
'
Me.TxtPieces1.AcceptsReturn = True
Me.TxtPieces1.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces1.Enabled = False
Me.TxtPieces1.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces1.Location = New System.Drawing.Point(112, 40)
Me.TxtPieces1.MaxLength = 50
Me.TxtPieces1.Name = "TxtPieces1"
Me.TxtPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces1.Size = New System.Drawing.Size(353, 20)
Me.TxtPieces1.TabIndex = 1
'
'TxtPieces2
'
Me.TxtPieces2.AcceptsReturn = True
Me.TxtPieces2.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces2.Enabled = False
Me.TxtPieces2.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces2.Location = New System.Drawing.Point(112, 96)
Me.TxtPieces2.MaxLength = 50
Me.TxtPieces2.Name = "TxtPieces2"
Me.TxtPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces2.Size = New System.Drawing.Size(73, 20)
Me.TxtPieces2.TabIndex = 2
Me.TxtPieces2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'LblPieces18
'
Me.LblPieces18.BackColor = System.Drawing.Color.Transparent
Me.LblPieces18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces18.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces18.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces18.Location = New System.Drawing.Point(8, 144)
Me.LblPieces18.Name = "LblPieces18"
Me.LblPieces18.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces18.Size = New System.Drawing.Size(97, 17)
Me.LblPieces18.TabIndex = 53
Me.LblPieces18.Text = "Label1"
Me.LblPieces18.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces19
'
Me.LblPieces19.BackColor = System.Drawing.Color.Transparent
Me.LblPieces19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces19.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces19.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces19.Location = New System.Drawing.Point(200, 144)
Me.LblPieces19.Name = "LblPieces19"
Me.LblPieces19.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces19.Size = New System.Drawing.Size(97, 17)
Me.LblPieces19.TabIndex = 52
Me.LblPieces19.Text = "Label1"
Me.LblPieces19.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces9
'
Me.LblPieces9.BackColor = System.Drawing.Color.Transparent
Me.LblPieces9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces9.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces9.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces9.Location = New System.Drawing.Point(8, 248)
Me.LblPieces9.Name = "LblPieces9"
Me.LblPieces9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces9.Size = New System.Drawing.Size(97, 17)
Me.LblPieces9.TabIndex = 22
Me.LblPieces9.Text = "Label1"
Me.LblPieces9.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces8
'
Me.LblPieces8.BackColor = System.Drawing.Color.Transparent
Me.LblPieces8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces8.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces8.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces8.Location = New System.Drawing.Point(8, 224)
Me.LblPieces8.Name = "LblPieces8"
Me.LblPieces8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces8.Size = New System.Drawing.Size(97, 17)
Me.LblPieces8.TabIndex = 21
Me.LblPieces8.Text = "Label1"
Me.LblPieces8.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces7
'
Me.LblPieces7.BackColor = System.Drawing.Color.Transparent
Me.LblPieces7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces7.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces7.ForeColor = System.Drawing.Color.Blue
Me.LblPieces7.Location = New System.Drawing.Point(8, 200)
Me.LblPieces7.Name = "LblPieces7"
Me.LblPieces7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces7.Size = New System.Drawing.Size(97, 17)
Me.LblPieces7.TabIndex = 20
Me.LblPieces7.Text = "Label1"
Me.LblPieces7.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces6
'
Me.LblPieces6.BackColor = System.Drawing.Color.Transparent
Me.LblPieces6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces6.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces6.ForeColor = System.Drawing.Color.Blue
Me.LblPieces6.Location = New System.Drawing.Point(8, 176)
Me.LblPieces6.Name = "LblPieces6"
Me.LblPieces6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces6.Size = New System.Drawing.Size(97, 17)
Me.LblPieces6.TabIndex = 19
Me.LblPieces6.Text = "Label1"
Me.LblPieces6.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces5
'
Me.LblPieces5.BackColor = System.Drawing.Color.Transparent
Me.LblPieces5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces5.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces5.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces5.Location = New System.Drawing.Point(8, 120)
Me.LblPieces5.Name = "LblPieces5"
Me.LblPieces5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces5.Size = New System.Drawing.Size(97, 17)
Me.LblPieces5.TabIndex = 18
Me.LblPieces5.Text = "Label1"
Me.LblPieces5.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces4
'
Me.LblPieces4.BackColor = System.Drawing.Color.Transparent
Me.LblPieces4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces4.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces4.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces4.Location = New System.Drawing.Point(232, 72)
Me.LblPieces4.Name = "LblPieces4"
Me.LblPieces4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces4.Size = New System.Drawing.Size(97, 17)
Me.LblPieces4.TabIndex = 17
Me.LblPieces4.Text = "Label1"
Me.LblPieces4.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces3
'
Me.LblPieces3.BackColor = System.Drawing.Color.Transparent
Me.LblPieces3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces3.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces3.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces3.Location = New System.Drawing.Point(8, 72)
Me.LblPieces3.Name = "LblPieces3"
Me.LblPieces3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces3.Size = New System.Drawing.Size(97, 17)
Me.LblPieces3.TabIndex = 16
Me.LblPieces3.Text = "Label1"
Me.LblPieces3.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces0
'
Me.LblPieces0.BackColor = System.Drawing.Color.Transparent
Me.LblPieces0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces0.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces0.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces0.Location = New System.Drawing.Point(8, 16)
Me.LblPieces0.Name = "LblPieces0"
Me.LblPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces0.Size = New System.Drawing.Size(97, 17)
Me.LblPieces0.TabIndex = 15
Me.LblPieces0.Text = "Label1"
Me.LblPieces0.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
Me.LblPieces1.Size = New System.Drawing.Size(97, 17)
Me.LblPieces1.TabIndex = 14
Me.LblPieces1.Text = "Label1"
Me.LblPieces1.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces2
'
Me.LblPieces2.BackColor = System.Drawing.Color.Transparent
Me.LblPieces2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces2.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces2.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces2.Location = New System.Drawing.Point(8, 96)
Me.LblPieces2.Name = "LblPieces2"
Me.LblPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces2.Size = New System.Drawing.Size(97, 17)
Me.LblPieces2.TabIndex = 13
Me.LblPieces2.Text = "Label1"
Me.LblPieces2.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'FraType1
'
Me.FraType1.BackColor = System.Drawing.SystemColors.Control
Me.FraType1.Controls.Add(Me.TxtPieces20)
Me.FraType1.Controls.Add(Me.TxtPieces21)
Me.FraType1.Controls.Add(Me.TxtPieces17)
Me.FraType1.Controls.Add(Me.TxtPieces10)
Me.FraType1.Controls.Add(Me.TxtPieces11)
Me.FraType1.Controls.Add(Me.RdbType0)
Me.FraType1.Controls.Add(Me.RdbType1)
Me.FraType1.Controls.Add(Me.TxtPieces12)
Me.FraType1.Controls.Add(Me.TxtPieces13)
Me.FraType1.Controls.Add(Me.TxtPieces14)
Me.FraType1.Controls.Add(Me.TxtPieces15)
Me.FraType1.Controls.Add(Me.TxtPieces16)
Me.FraType1.Controls.Add(Me.LblPieces20)
Me.FraType1.Controls.Add(Me.LblPieces21)
Me.FraType1.Controls.Add(Me.LblPieces10)
Me.FraType1.Controls.Add(Me.LblPieces11)
Me.FraType1.Controls.Add(Me.LblPieces12)
Me.FraType1.Controls.Add(Me.LblPieces13)
Me.FraType1.Controls.Add(Me.LblPieces14)
Me.FraType1.Controls.Add(Me.LblPieces15)
Me.FraType1.Controls.Add(Me.LblPieces16)
Me.FraType1.Controls.Add(Me.LblPieces17)
Me.FraType1.ForeColor = System.Drawing.SystemColors.ControlText
Me.FraType1.Location = New System.Drawing.Point(8, 0)
Me.FraType1.Name = "FraType1"
Me.FraType1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.FraType1.Size = New System.Drawing.Size(473, 289)
Me.FraType1.TabIndex = 23
Me.FraType1.TabStop = False
Me.FraType1.Visible = False
'
'TxtPieces20
'
Me.TxtPieces20.AcceptsReturn = True
Me.TxtPieces20.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces20.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces20.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces20.Location = New System.Drawing.Point(112, 136)
Me.TxtPieces20.MaxLength = 50
Me.TxtPieces20.Name = "TxtPieces20"
Me.TxtPieces20.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces20.Size = New System.Drawing.Size(81, 20)
Me.TxtPieces20.TabIndex = 55
'
'TxtPieces21
'
Me.TxtPieces21.AcceptsReturn = True
Me.TxtPieces21.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces21.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces21.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces21.Location = New System.Drawing.Point(304, 136)
Me.TxtPieces21.MaxLength = 50
Me.TxtPieces21.Name = "TxtPieces21"
Me.TxtPieces21.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces21.Size = New System.Drawing.Size(57, 20)
Me.TxtPieces21.TabIndex = 54
'
'TxtPieces17
'
Me.TxtPieces17.AcceptsReturn = True
Me.TxtPieces17.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces17.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces17.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces17.Location = New System.Drawing.Point(112, 248)
Me.TxtPieces17.MaxLength = 50
Me.TxtPieces17.Name = "TxtPieces17"
Me.TxtPieces17.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces17.Size = New System.Drawing.Size(89, 20)
Me.TxtPieces17.TabIndex = 44
Me.TxtPieces17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'TxtPieces10
'
Me.TxtPieces10.AcceptsReturn = True
Me.TxtPieces10.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces10.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces10.Enabled = False
Me.TxtPieces10.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces10.Location = New System.Drawing.Point(112, 16)
Me.TxtPieces10.MaxLength = 50
Me.TxtPieces10.Name = "TxtPieces10"
Me.TxtPieces10.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces10.Size = New System.Drawing.Size(57, 20)
Me.TxtPieces10.TabIndex = 24
'
'TxtPieces11
'
Me.TxtPieces11.AcceptsReturn = True
Me.TxtPieces11.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces11.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces11.Enabled = False
Me.TxtPieces11.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces11.Location = New System.Drawing.Point(112, 40)
Me.TxtPieces11.MaxLength = 255
Me.TxtPieces11.Multiline = True
Me.TxtPieces11.Name = "TxtPieces11"
Me.TxtPieces11.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces11.Size = New System.Drawing.Size(345, 43)
Me.TxtPieces11.TabIndex = 27
'
'RdbType0
'
Me.RdbType0.BackColor = System.Drawing.SystemColors.Control
Me.RdbType0.Cursor = System.Windows.Forms.Cursors.Default
Me.RdbType0.Enabled = False
Me.RdbType0.ForeColor = System.Drawing.SystemColors.ControlText
Me.RdbType0.Location = New System.Drawing.Point(192, 16)
Me.RdbType0.Name = "RdbType0"
Me.RdbType0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.RdbType0.Size = New System.Drawing.Size(121, 17)
Me.RdbType0.TabIndex = 25
Me.RdbType0.TabStop = True
Me.RdbType0.Text = "Option1"
Me.RdbType0.UseVisualStyleBackColor = False
'
'RdbType1
'
Me.RdbType1.BackColor = System.Drawing.SystemColors.Control
Me.RdbType1.Cursor = System.Windows.Forms.Cursors.Default
Me.RdbType1.Enabled = False
Me.RdbType1.ForeColor = System.Drawing.SystemColors.ControlText
Me.RdbType1.Location = New System.Drawing.Point(336, 16)
Me.RdbType1.Name = "RdbType1"
Me.RdbType1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.RdbType1.Size = New System.Drawing.Size(121, 17)
Me.RdbType1.TabIndex = 26
Me.RdbType1.TabStop = True
Me.RdbType1.Text = "Option1"
Me.RdbType1.UseVisualStyleBackColor = False
'
'TxtPieces12
'
Me.TxtPieces12.AcceptsReturn = True
Me.TxtPieces12.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces12.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces12.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces12.Location = New System.Drawing.Point(112, 88)
Me.TxtPieces12.MaxLength = 50
Me.TxtPieces12.Name = "TxtPieces12"
Me.TxtPieces12.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces12.Size = New System.Drawing.Size(73, 20)
Me.TxtPieces12.TabIndex = 28
'
'TxtPieces13
'
Me.TxtPieces13.AcceptsReturn = True
Me.TxtPieces13.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces13.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces13.Enabled = False
Me.TxtPieces13.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces13.Location = New System.Drawing.Point(112, 112)
Me.TxtPieces13.MaxLength = 0
Me.TxtPieces13.Name = "TxtPieces13"
Me.TxtPieces13.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces13.Size = New System.Drawing.Size(73, 20)
Me.TxtPieces13.TabIndex = 29
'
'TxtPieces14
'
Me.TxtPieces14.AcceptsReturn = True
Me.TxtPieces14.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces14.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces14.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces14.Location = New System.Drawing.Point(112, 176)
Me.TxtPieces14.MaxLength = 50
Me.TxtPieces14.Name = "TxtPieces14"
Me.TxtPieces14.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces14.Size = New System.Drawing.Size(73, 20)
Me.TxtPieces14.TabIndex = 30
Me.TxtPieces14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'TxtPieces15
'
Me.TxtPieces15.AcceptsReturn = True
Me.TxtPieces15.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces15.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces15.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces15.Location = New System.Drawing.Point(112, 200)
Me.TxtPieces15.MaxLength = 50
Me.TxtPieces15.Name = "TxtPieces15"
Me.TxtPieces15.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces15.Size = New System.Drawing.Size(89, 20)
Me.TxtPieces15.TabIndex = 31
Me.TxtPieces15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'TxtPieces16
'
Me.TxtPieces16.AcceptsReturn = True
Me.TxtPieces16.BackColor = System.Drawing.SystemColors.Window
Me.TxtPieces16.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtPieces16.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtPieces16.Location = New System.Drawing.Point(112, 224)
Me.TxtPieces16.MaxLength = 50
Me.TxtPieces16.Name = "TxtPieces16"
Me.TxtPieces16.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtPieces16.Size = New System.Drawing.Size(73, 20)
Me.TxtPieces16.TabIndex = 32
Me.TxtPieces16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'LblPieces20
'
Me.LblPieces20.BackColor = System.Drawing.Color.Transparent
Me.LblPieces20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces20.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces20.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces20.Location = New System.Drawing.Point(8, 136)
Me.LblPieces20.Name = "LblPieces20"
Me.LblPieces20.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces20.Size = New System.Drawing.Size(97, 17)
Me.LblPieces20.TabIndex = 57
Me.LblPieces20.Text = "Label1"
Me.LblPieces20.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces21
'
Me.LblPieces21.BackColor = System.Drawing.Color.Transparent
Me.LblPieces21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces21.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces21.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces21.Location = New System.Drawing.Point(200, 136)
Me.LblPieces21.Name = "LblPieces21"
Me.LblPieces21.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces21.Size = New System.Drawing.Size(97, 17)
Me.LblPieces21.TabIndex = 56
Me.LblPieces21.Text = "Label1"
Me.LblPieces21.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces10
'
Me.LblPieces10.BackColor = System.Drawing.Color.Transparent
Me.LblPieces10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces10.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces10.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces10.Location = New System.Drawing.Point(8, 16)
Me.LblPieces10.Name = "LblPieces10"
Me.LblPieces10.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces10.Size = New System.Drawing.Size(97, 17)
Me.LblPieces10.TabIndex = 40
Me.LblPieces10.Text = "Label1"
Me.LblPieces10.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces11
'
Me.LblPieces11.BackColor = System.Drawing.Color.Transparent
Me.LblPieces11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces11.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces11.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces11.Location = New System.Drawing.Point(8, 40)
Me.LblPieces11.Name = "LblPieces11"
Me.LblPieces11.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces11.Size = New System.Drawing.Size(97, 17)
Me.LblPieces11.TabIndex = 39
Me.LblPieces11.Text = "Label1"
Me.LblPieces11.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces12
'
Me.LblPieces12.BackColor = System.Drawing.Color.Transparent
Me.LblPieces12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces12.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces12.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces12.Location = New System.Drawing.Point(8, 88)
Me.LblPieces12.Name = "LblPieces12"
Me.LblPieces12.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces12.Size = New System.Drawing.Size(97, 17)
Me.LblPieces12.TabIndex = 38
Me.LblPieces12.Text = "Label1"
Me.LblPieces12.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces13
'
Me.LblPieces13.BackColor = System.Drawing.Color.Transparent
Me.LblPieces13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces13.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces13.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces13.Location = New System.Drawing.Point(8, 112)
Me.LblPieces13.Name = "LblPieces13"
Me.LblPieces13.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces13.Size = New System.Drawing.Size(97, 17)
Me.LblPieces13.TabIndex = 37
Me.LblPieces13.Text = "Label1"
Me.LblPieces13.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces14
'
Me.LblPieces14.BackColor = System.Drawing.Color.Transparent
Me.LblPieces14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces14.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces14.ForeColor = System.Drawing.Color.Blue
Me.LblPieces14.Location = New System.Drawing.Point(8, 176)
Me.LblPieces14.Name = "LblPieces14"
Me.LblPieces14.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces14.Size = New System.Drawing.Size(97, 17)
Me.LblPieces14.TabIndex = 36
Me.LblPieces14.Text = "Label1"
Me.LblPieces14.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces15
'
Me.LblPieces15.BackColor = System.Drawing.Color.Transparent
Me.LblPieces15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces15.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces15.ForeColor = System.Drawing.Color.Blue
Me.LblPieces15.Location = New System.Drawing.Point(8, 200)
Me.LblPieces15.Name = "LblPieces15"
Me.LblPieces15.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces15.Size = New System.Drawing.Size(97, 17)
Me.LblPieces15.TabIndex = 35
Me.LblPieces15.Text = "Label1"
Me.LblPieces15.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces16
'
Me.LblPieces16.BackColor = System.Drawing.Color.Transparent
Me.LblPieces16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces16.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces16.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces16.Location = New System.Drawing.Point(8, 224)
Me.LblPieces16.Name = "LblPieces16"
Me.LblPieces16.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces16.Size = New System.Drawing.Size(97, 17)
Me.LblPieces16.TabIndex = 34
Me.LblPieces16.Text = "Label1"
Me.LblPieces16.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'LblPieces17
'
Me.LblPieces17.BackColor = System.Drawing.Color.Transparent
Me.LblPieces17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.LblPieces17.Cursor = System.Windows.Forms.Cursors.Default
Me.LblPieces17.ForeColor = System.Drawing.SystemColors.WindowText
Me.LblPieces17.Location = New System.Drawing.Point(8, 248)
Me.LblPieces17.Name = "LblPieces17"
Me.LblPieces17.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.LblPieces17.Size = New System.Drawing.Size(97, 17)
Me.LblPieces17.TabIndex = 33
Me.LblPieces17.Text = "Label1"
Me.LblPieces17.TextAlign = System.Drawing.ContentAlignment.TopCenter
'
'CmdVA0
'
Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdVA0.Location = New System.Drawing.Point(152, 389)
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
Me.CmdVA1.Location = New System.Drawing.Point(288, 389)
Me.CmdVA1.Name = "CmdVA1"
Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
Me.CmdVA1.TabIndex = 11
Me.CmdVA1.UseVisualStyleBackColor = False
'
'FrmLigneLivr
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(488, 436)
Me.ControlBox = False
Me.Controls.Add(Me.FraType0)
Me.Controls.Add(Me.FraType1)
Me.Controls.Add(Me.CmdVA0)
Me.Controls.Add(Me.CmdVA1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
Me.Location = New System.Drawing.Point(1, 1)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "FrmLigneLivr"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.FraType0.ResumeLayout(False)
Me.FraType0.PerformLayout()
Me.FraType1.ResumeLayout(False)
Me.FraType1.PerformLayout()
Me.ResumeLayout(False)

End Sub
#End Region 
End Class
