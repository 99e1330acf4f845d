<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInformationTiers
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
	Public WithEvents LblTiers0 As System.Windows.Forms.Label
	Public WithEvents TxtTiers0 As System.Windows.Forms.TextBox
	Public WithEvents LblTiers1 As System.Windows.Forms.Label
	Public WithEvents TxtTiers1 As System.Windows.Forms.TextBox
	Public WithEvents LblTiers2 As System.Windows.Forms.Label
	Public WithEvents TxtTiers2 As System.Windows.Forms.TextBox
	Public WithEvents LblTiers3 As System.Windows.Forms.Label
	Public WithEvents TxtTiers3 As System.Windows.Forms.TextBox
	Public WithEvents LblTiers4 As System.Windows.Forms.Label
	Public WithEvents TxtTiers4 As System.Windows.Forms.TextBox
	Public WithEvents LblTiers5 As System.Windows.Forms.Label
	Public WithEvents TxtTiers5 As System.Windows.Forms.TextBox
	Public WithEvents LblTiers6 As System.Windows.Forms.Label
	Public WithEvents TxtTiers6 As System.Windows.Forms.TextBox
	Public WithEvents LblTiers7 As System.Windows.Forms.Label
	Public WithEvents TxtTiers7 As System.Windows.Forms.TextBox
	Public WithEvents LblTiers8 As System.Windows.Forms.Label
	Public WithEvents TxtTiers8 As System.Windows.Forms.TextBox
	Public WithEvents LblTiers9 As System.Windows.Forms.Label
	Public WithEvents TxtTiers9 As System.Windows.Forms.TextBox
	Public WithEvents LblTiers16 As System.Windows.Forms.Label
	Public WithEvents TxtTiers16 As System.Windows.Forms.TextBox
	Public WithEvents ChkNature0 As System.Windows.Forms.CheckBox
	Public WithEvents ChkNature1 As System.Windows.Forms.CheckBox
	Public WithEvents ChkNature2 As System.Windows.Forms.CheckBox
	Public WithEvents LstvMetiers As System.Windows.Forms.ListView
	Public WithEvents _LstvMetiers_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvMetiers_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents LstvContacts As System.Windows.Forms.ListView
	Public WithEvents _LstvContacts_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvContacts_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvContacts_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvContacts_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvContacts_ColumnHeader_5 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvContacts_ColumnHeader_6 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvContacts_ColumnHeader_7 As System.Windows.Forms.ColumnHeader
	Public WithEvents FraTiers0 As System.Windows.Forms.GroupBox
	Public WithEvents TabCTiers As System.Windows.Forms.TabControl
	Public WithEvents TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.LblTiers0 = New System.Windows.Forms.Label()
		Me.TxtTiers0 = New System.Windows.Forms.TextBox()
		Me.LblTiers1 = New System.Windows.Forms.Label()
		Me.TxtTiers1 = New System.Windows.Forms.TextBox()
		Me.LblTiers2 = New System.Windows.Forms.Label()
		Me.TxtTiers2 = New System.Windows.Forms.TextBox()
		Me.LblTiers3 = New System.Windows.Forms.Label()
		Me.TxtTiers3 = New System.Windows.Forms.TextBox()
		Me.LblTiers4 = New System.Windows.Forms.Label()
		Me.TxtTiers4 = New System.Windows.Forms.TextBox()
		Me.LblTiers5 = New System.Windows.Forms.Label()
		Me.TxtTiers5 = New System.Windows.Forms.TextBox()
		Me.LblTiers6 = New System.Windows.Forms.Label()
		Me.TxtTiers6 = New System.Windows.Forms.TextBox()
		Me.LblTiers7 = New System.Windows.Forms.Label()
		Me.TxtTiers7 = New System.Windows.Forms.TextBox()
		Me.LblTiers8 = New System.Windows.Forms.Label()
		Me.TxtTiers8 = New System.Windows.Forms.TextBox()
		Me.LblTiers9 = New System.Windows.Forms.Label()
		Me.TxtTiers9 = New System.Windows.Forms.TextBox()
		Me.LblTiers16 = New System.Windows.Forms.Label()
		Me.TxtTiers16 = New System.Windows.Forms.TextBox()
		Me.ChkNature0 = New System.Windows.Forms.CheckBox()
		Me.ChkNature1 = New System.Windows.Forms.CheckBox()
		Me.ChkNature2 = New System.Windows.Forms.CheckBox()
		Me.LstvMetiers = New System.Windows.Forms.ListView()
		Me._LstvMetiers_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader()
		Me._LstvMetiers_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader()
		Me.LstvContacts = New System.Windows.Forms.ListView()
		Me._LstvContacts_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader()
		Me._LstvContacts_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader()
		Me._LstvContacts_ColumnHeader_3 = New System.Windows.Forms.ColumnHeader()
		Me._LstvContacts_ColumnHeader_4 = New System.Windows.Forms.ColumnHeader()
		Me._LstvContacts_ColumnHeader_5 = New System.Windows.Forms.ColumnHeader()
		Me._LstvContacts_ColumnHeader_6 = New System.Windows.Forms.ColumnHeader()
		Me._LstvContacts_ColumnHeader_7 = New System.Windows.Forms.ColumnHeader()
		Me.FraTiers0 = New System.Windows.Forms.GroupBox()
		Me.TabCTiers = New System.Windows.Forms.TabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.TabPage3 = New System.Windows.Forms.TabPage()
		Me.TabPage5 = New System.Windows.Forms.TabPage()
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.FraTiers0.SuspendLayout()
		Me.TabCTiers.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.TabPage5.SuspendLayout()
		Me.SuspendLayout()
		'
		'FraTiers0
		'
		Me.FraTiers0.BackColor = System.Drawing.SystemColors.Control
		Me.FraTiers0.Controls.Add(Me.LblTiers0)
		Me.FraTiers0.Controls.Add(Me.TxtTiers0)
		Me.FraTiers0.Controls.Add(Me.LblTiers1)
		Me.FraTiers0.Controls.Add(Me.TxtTiers1)
		Me.FraTiers0.Controls.Add(Me.LblTiers2)
		Me.FraTiers0.Controls.Add(Me.TxtTiers2)
		Me.FraTiers0.Controls.Add(Me.LblTiers3)
		Me.FraTiers0.Controls.Add(Me.TxtTiers3)
		Me.FraTiers0.Controls.Add(Me.LblTiers4)
		Me.FraTiers0.Controls.Add(Me.TxtTiers4)
		Me.FraTiers0.Controls.Add(Me.LblTiers5)
		Me.FraTiers0.Controls.Add(Me.TxtTiers5)
		Me.FraTiers0.Controls.Add(Me.LblTiers6)
		Me.FraTiers0.Controls.Add(Me.TxtTiers6)
		Me.FraTiers0.Controls.Add(Me.LblTiers7)
		Me.FraTiers0.Controls.Add(Me.TxtTiers7)
		Me.FraTiers0.Controls.Add(Me.LblTiers8)
		Me.FraTiers0.Controls.Add(Me.TxtTiers8)
		Me.FraTiers0.Controls.Add(Me.LblTiers9)
		Me.FraTiers0.Controls.Add(Me.TxtTiers9)
		Me.FraTiers0.Controls.Add(Me.LblTiers16)
		Me.FraTiers0.Controls.Add(Me.TxtTiers16)
		Me.FraTiers0.Controls.Add(Me.ChkNature0)
		Me.FraTiers0.Controls.Add(Me.ChkNature1)
		Me.FraTiers0.Controls.Add(Me.ChkNature2)
		Me.FraTiers0.Enabled = False
		Me.FraTiers0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraTiers0.Location = New System.Drawing.Point(4, 4)
		Me.FraTiers0.Name = "FraTiers0"
		Me.FraTiers0.Size = New System.Drawing.Size(584, 300)
		Me.FraTiers0.TabStop = False
		'
		'LblTiers0
		'
		Me.LblTiers0.BackColor = System.Drawing.Color.Transparent
		Me.LblTiers0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblTiers0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblTiers0.Location = New System.Drawing.Point(8, 16)
		Me.LblTiers0.Name = "LblTiers0"
		Me.LblTiers0.Size = New System.Drawing.Size(129, 17)
		Me.LblTiers0.Text = "Label1"
		Me.LblTiers0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtTiers0
		'
		Me.TxtTiers0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTiers0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTiers0.Location = New System.Drawing.Point(143, 16)
		Me.TxtTiers0.Name = "TxtTiers0"
		Me.TxtTiers0.Size = New System.Drawing.Size(150, 20)
		'
		'LblTiers1
		'
		Me.LblTiers1.BackColor = System.Drawing.Color.Transparent
		Me.LblTiers1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblTiers1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblTiers1.Location = New System.Drawing.Point(8, 40)
		Me.LblTiers1.Name = "LblTiers1"
		Me.LblTiers1.Size = New System.Drawing.Size(129, 17)
		Me.LblTiers1.Text = "Label1"
		Me.LblTiers1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtTiers1
		'
		Me.TxtTiers1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTiers1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTiers1.Location = New System.Drawing.Point(143, 40)
		Me.TxtTiers1.Name = "TxtTiers1"
		Me.TxtTiers1.Size = New System.Drawing.Size(417, 20)
		'
		'LblTiers2
		'
		Me.LblTiers2.BackColor = System.Drawing.Color.Transparent
		Me.LblTiers2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblTiers2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblTiers2.Location = New System.Drawing.Point(8, 64)
		Me.LblTiers2.Name = "LblTiers2"
		Me.LblTiers2.Size = New System.Drawing.Size(129, 17)
		Me.LblTiers2.Text = "Label1"
		Me.LblTiers2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtTiers2
		'
		Me.TxtTiers2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTiers2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTiers2.Location = New System.Drawing.Point(143, 64)
		Me.TxtTiers2.Multiline = True
		Me.TxtTiers2.Name = "TxtTiers2"
		Me.TxtTiers2.Size = New System.Drawing.Size(417, 40)
		'
		'LblTiers3
		'
		Me.LblTiers3.BackColor = System.Drawing.Color.Transparent
		Me.LblTiers3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblTiers3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblTiers3.Location = New System.Drawing.Point(8, 110)
		Me.LblTiers3.Name = "LblTiers3"
		Me.LblTiers3.Size = New System.Drawing.Size(129, 17)
		Me.LblTiers3.Text = "Label1"
		Me.LblTiers3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtTiers3
		'
		Me.TxtTiers3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTiers3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTiers3.Location = New System.Drawing.Point(143, 110)
		Me.TxtTiers3.Name = "TxtTiers3"
		Me.TxtTiers3.Size = New System.Drawing.Size(100, 20)
		'
		'LblTiers4
		'
		Me.LblTiers4.BackColor = System.Drawing.Color.Transparent
		Me.LblTiers4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblTiers4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblTiers4.Location = New System.Drawing.Point(305, 110)
		Me.LblTiers4.Name = "LblTiers4"
		Me.LblTiers4.Size = New System.Drawing.Size(129, 17)
		Me.LblTiers4.Text = "Label1"
		Me.LblTiers4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtTiers4
		'
		Me.TxtTiers4.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTiers4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTiers4.Location = New System.Drawing.Point(440, 110)
		Me.TxtTiers4.Name = "TxtTiers4"
		Me.TxtTiers4.Size = New System.Drawing.Size(120, 20)
		'
		'LblTiers5
		'
		Me.LblTiers5.BackColor = System.Drawing.Color.Transparent
		Me.LblTiers5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblTiers5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblTiers5.Location = New System.Drawing.Point(8, 134)
		Me.LblTiers5.Name = "LblTiers5"
		Me.LblTiers5.Size = New System.Drawing.Size(129, 17)
		Me.LblTiers5.Text = "Label1"
		Me.LblTiers5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtTiers5
		'
		Me.TxtTiers5.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTiers5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTiers5.Location = New System.Drawing.Point(143, 134)
		Me.TxtTiers5.Name = "TxtTiers5"
		Me.TxtTiers5.Size = New System.Drawing.Size(150, 20)
		'
		'LblTiers6
		'
		Me.LblTiers6.BackColor = System.Drawing.Color.Transparent
		Me.LblTiers6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblTiers6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblTiers6.Location = New System.Drawing.Point(8, 158)
		Me.LblTiers6.Name = "LblTiers6"
		Me.LblTiers6.Size = New System.Drawing.Size(129, 17)
		Me.LblTiers6.Text = "Label1"
		Me.LblTiers6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtTiers6
		'
		Me.TxtTiers6.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTiers6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTiers6.Location = New System.Drawing.Point(143, 158)
		Me.TxtTiers6.Name = "TxtTiers6"
		Me.TxtTiers6.Size = New System.Drawing.Size(150, 20)
		'
		'LblTiers7
		'
		Me.LblTiers7.BackColor = System.Drawing.Color.Transparent
		Me.LblTiers7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblTiers7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblTiers7.Location = New System.Drawing.Point(305, 158)
		Me.LblTiers7.Name = "LblTiers7"
		Me.LblTiers7.Size = New System.Drawing.Size(129, 17)
		Me.LblTiers7.Text = "Label1"
		Me.LblTiers7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtTiers7
		'
		Me.TxtTiers7.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTiers7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTiers7.Location = New System.Drawing.Point(440, 158)
		Me.TxtTiers7.Name = "TxtTiers7"
		Me.TxtTiers7.Size = New System.Drawing.Size(120, 20)
		'
		'LblTiers8
		'
		Me.LblTiers8.BackColor = System.Drawing.Color.Transparent
		Me.LblTiers8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblTiers8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblTiers8.Location = New System.Drawing.Point(8, 182)
		Me.LblTiers8.Name = "LblTiers8"
		Me.LblTiers8.Size = New System.Drawing.Size(129, 17)
		Me.LblTiers8.Text = "Label1"
		Me.LblTiers8.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtTiers8
		'
		Me.TxtTiers8.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTiers8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTiers8.Location = New System.Drawing.Point(143, 182)
		Me.TxtTiers8.Name = "TxtTiers8"
		Me.TxtTiers8.Size = New System.Drawing.Size(417, 20)
		'
		'LblTiers9
		'
		Me.LblTiers9.BackColor = System.Drawing.Color.Transparent
		Me.LblTiers9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblTiers9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblTiers9.Location = New System.Drawing.Point(8, 206)
		Me.LblTiers9.Name = "LblTiers9"
		Me.LblTiers9.Size = New System.Drawing.Size(129, 17)
		Me.LblTiers9.Text = "Label1"
		Me.LblTiers9.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtTiers9
		'
		Me.TxtTiers9.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTiers9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTiers9.Location = New System.Drawing.Point(143, 206)
		Me.TxtTiers9.Multiline = True
		Me.TxtTiers9.Name = "TxtTiers9"
		Me.TxtTiers9.Size = New System.Drawing.Size(417, 50)
		'
		'LblTiers16
		'
		Me.LblTiers16.BackColor = System.Drawing.Color.Transparent
		Me.LblTiers16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblTiers16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblTiers16.Location = New System.Drawing.Point(305, 16)
		Me.LblTiers16.Name = "LblTiers16"
		Me.LblTiers16.Size = New System.Drawing.Size(129, 17)
		Me.LblTiers16.Text = "Label1"
		Me.LblTiers16.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtTiers16
		'
		Me.TxtTiers16.BackColor = System.Drawing.SystemColors.Window
		Me.TxtTiers16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtTiers16.Location = New System.Drawing.Point(440, 16)
		Me.TxtTiers16.Name = "TxtTiers16"
		Me.TxtTiers16.Size = New System.Drawing.Size(120, 20)
		'
		'ChkNature0
		'
		Me.ChkNature0.Location = New System.Drawing.Point(8, 264)
		Me.ChkNature0.Name = "ChkNature0"
		Me.ChkNature0.Size = New System.Drawing.Size(180, 17)
		Me.ChkNature0.Text = "Check1"
		'
		'ChkNature1
		'
		Me.ChkNature1.Location = New System.Drawing.Point(200, 264)
		Me.ChkNature1.Name = "ChkNature1"
		Me.ChkNature1.Size = New System.Drawing.Size(180, 17)
		Me.ChkNature1.Text = "Check1"
		'
		'ChkNature2
		'
		Me.ChkNature2.Location = New System.Drawing.Point(392, 264)
		Me.ChkNature2.Name = "ChkNature2"
		Me.ChkNature2.Size = New System.Drawing.Size(180, 17)
		Me.ChkNature2.Text = "Check1"
		'
		'LstvMetiers
		'
		Me.LstvMetiers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LstvMetiers_ColumnHeader_1, Me._LstvMetiers_ColumnHeader_2})
		Me.LstvMetiers.FullRowSelect = True
		Me.LstvMetiers.HideSelection = False
		Me.LstvMetiers.Location = New System.Drawing.Point(0, 0)
		Me.LstvMetiers.Name = "LstvMetiers"
		Me.LstvMetiers.Size = New System.Drawing.Size(592, 314)
		Me.LstvMetiers.UseCompatibleStateImageBehavior = False
		Me.LstvMetiers.View = System.Windows.Forms.View.Details
		'
		'_LstvMetiers_ColumnHeader_1
		'
		Me._LstvMetiers_ColumnHeader_1.Width = 120
		'
		'_LstvMetiers_ColumnHeader_2
		'
		Me._LstvMetiers_ColumnHeader_2.Width = 400
		Me.LstvMetiers.Dock = System.Windows.Forms.DockStyle.Fill
		'
		'LstvContacts
		'
		Me.LstvContacts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LstvContacts_ColumnHeader_1, Me._LstvContacts_ColumnHeader_2, Me._LstvContacts_ColumnHeader_3, Me._LstvContacts_ColumnHeader_4, Me._LstvContacts_ColumnHeader_5, Me._LstvContacts_ColumnHeader_6, Me._LstvContacts_ColumnHeader_7})
		Me.LstvContacts.FullRowSelect = True
		Me.LstvContacts.HideSelection = False
		Me.LstvContacts.Location = New System.Drawing.Point(0, 0)
		Me.LstvContacts.Name = "LstvContacts"
		Me.LstvContacts.Size = New System.Drawing.Size(592, 314)
		Me.LstvContacts.UseCompatibleStateImageBehavior = False
		Me.LstvContacts.View = System.Windows.Forms.View.Details
		'
		'_LstvContacts_ColumnHeader_1
		'
		Me._LstvContacts_ColumnHeader_1.Width = 100
		'
		'_LstvContacts_ColumnHeader_2
		'
		Me._LstvContacts_ColumnHeader_2.Width = 100
		'
		'_LstvContacts_ColumnHeader_3
		'
		Me._LstvContacts_ColumnHeader_3.Width = 100
		'
		'_LstvContacts_ColumnHeader_4
		'
		Me._LstvContacts_ColumnHeader_4.Width = 80
		'
		'_LstvContacts_ColumnHeader_5
		'
		Me._LstvContacts_ColumnHeader_5.Width = 80
		'
		'_LstvContacts_ColumnHeader_6
		'
		Me._LstvContacts_ColumnHeader_6.Width = 80
		'
		'_LstvContacts_ColumnHeader_7
		'
		Me._LstvContacts_ColumnHeader_7.Width = 140
		Me.LstvContacts.Dock = System.Windows.Forms.DockStyle.Fill
		'
		'TabCTiers
		'
		Me.TabCTiers.Controls.Add(Me.TabPage1)
		Me.TabCTiers.Controls.Add(Me.TabPage3)
		Me.TabCTiers.Controls.Add(Me.TabPage5)
		Me.TabCTiers.Location = New System.Drawing.Point(8, 8)
		Me.TabCTiers.Name = "TabCTiers"
		Me.TabCTiers.SelectedIndex = 0
		Me.TabCTiers.Size = New System.Drawing.Size(600, 340)
		Me.TabCTiers.TabIndex = 1
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.FraTiers0)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Text = "TabPage1"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.LstvMetiers)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Text = "TabPage3"
		Me.TabPage3.UseVisualStyleBackColor = True
		'
		'TabPage5
		'
		Me.TabPage5.Controls.Add(Me.LstvContacts)
		Me.TabPage5.Name = "TabPage5"
		Me.TabPage5.Text = "TabPage5"
		Me.TabPage5.UseVisualStyleBackColor = True
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Location = New System.Drawing.Point(559, 354)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 0
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'frmInformationTiers
		'
		Me.AcceptButton = Me.CmdVA0
		Me.CancelButton = Me.CmdVA0
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(616, 402)
		Me.ControlBox = False
		Me.Controls.Add(Me.TabCTiers)
		Me.Controls.Add(Me.CmdVA0)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmInformationTiers"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraTiers0.ResumeLayout(False)
		Me.FraTiers0.PerformLayout()
		Me.TabCTiers.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage3.ResumeLayout(False)
		Me.TabPage5.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
