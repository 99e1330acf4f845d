<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInfoBS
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
	Public WithEvents LblBS0 As System.Windows.Forms.Label
	Public WithEvents TxtBS0 As System.Windows.Forms.TextBox
	Public WithEvents LblBS1 As System.Windows.Forms.Label
	Public WithEvents TxtBS1 As System.Windows.Forms.TextBox
	Public WithEvents LblBS2 As System.Windows.Forms.Label
	Public WithEvents TxtBS2 As System.Windows.Forms.TextBox
	Public WithEvents LblBS3 As System.Windows.Forms.Label
	Public WithEvents TxtBS3 As System.Windows.Forms.TextBox
	Public WithEvents LblBS4 As System.Windows.Forms.Label
	Public WithEvents TxtBS4 As System.Windows.Forms.TextBox
	Public WithEvents LblBS5 As System.Windows.Forms.Label
	Public WithEvents TxtBS5 As System.Windows.Forms.TextBox
	Public WithEvents LblBS6 As System.Windows.Forms.Label
	Public WithEvents TxtBS6 As System.Windows.Forms.TextBox
	Public WithEvents LblBS7 As System.Windows.Forms.Label
	Public WithEvents TxtBS7 As System.Windows.Forms.TextBox
	Public WithEvents LblBS8 As System.Windows.Forms.Label
	Public WithEvents TxtBS8 As System.Windows.Forms.TextBox
	Public WithEvents LblBS9 As System.Windows.Forms.Label
	Public WithEvents TxtBS9 As System.Windows.Forms.TextBox
	Public WithEvents LblBS10 As System.Windows.Forms.Label
	Public WithEvents TxtBS10 As System.Windows.Forms.TextBox
	Public WithEvents LstvLignes As System.Windows.Forms.ListView
	Public WithEvents _LstvLignes_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_5 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_6 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_7 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_8 As System.Windows.Forms.ColumnHeader
	Public WithEvents FraBS As System.Windows.Forms.GroupBox
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.LblBS0 = New System.Windows.Forms.Label()
		Me.TxtBS0 = New System.Windows.Forms.TextBox()
		Me.LblBS1 = New System.Windows.Forms.Label()
		Me.TxtBS1 = New System.Windows.Forms.TextBox()
		Me.LblBS2 = New System.Windows.Forms.Label()
		Me.TxtBS2 = New System.Windows.Forms.TextBox()
		Me.LblBS3 = New System.Windows.Forms.Label()
		Me.TxtBS3 = New System.Windows.Forms.TextBox()
		Me.LblBS4 = New System.Windows.Forms.Label()
		Me.TxtBS4 = New System.Windows.Forms.TextBox()
		Me.LblBS5 = New System.Windows.Forms.Label()
		Me.TxtBS5 = New System.Windows.Forms.TextBox()
		Me.LblBS6 = New System.Windows.Forms.Label()
		Me.TxtBS6 = New System.Windows.Forms.TextBox()
		Me.LblBS7 = New System.Windows.Forms.Label()
		Me.TxtBS7 = New System.Windows.Forms.TextBox()
		Me.LblBS8 = New System.Windows.Forms.Label()
		Me.TxtBS8 = New System.Windows.Forms.TextBox()
		Me.LblBS9 = New System.Windows.Forms.Label()
		Me.TxtBS9 = New System.Windows.Forms.TextBox()
		Me.LblBS10 = New System.Windows.Forms.Label()
		Me.TxtBS10 = New System.Windows.Forms.TextBox()
		Me.LstvLignes = New System.Windows.Forms.ListView()
		Me._LstvLignes_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_3 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_4 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_5 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_6 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_7 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_8 = New System.Windows.Forms.ColumnHeader()
		Me.FraBS = New System.Windows.Forms.GroupBox()
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.FraBS.SuspendLayout()
		Me.SuspendLayout()
		'
		'FraBS
		'
		Me.FraBS.BackColor = System.Drawing.SystemColors.Control
		Me.FraBS.Controls.Add(Me.LblBS0)
		Me.FraBS.Controls.Add(Me.TxtBS0)
		Me.FraBS.Controls.Add(Me.LblBS1)
		Me.FraBS.Controls.Add(Me.TxtBS1)
		Me.FraBS.Controls.Add(Me.LblBS2)
		Me.FraBS.Controls.Add(Me.TxtBS2)
		Me.FraBS.Controls.Add(Me.LblBS3)
		Me.FraBS.Controls.Add(Me.TxtBS3)
		Me.FraBS.Controls.Add(Me.LblBS4)
		Me.FraBS.Controls.Add(Me.TxtBS4)
		Me.FraBS.Controls.Add(Me.LblBS5)
		Me.FraBS.Controls.Add(Me.TxtBS5)
		Me.FraBS.Controls.Add(Me.LblBS6)
		Me.FraBS.Controls.Add(Me.TxtBS6)
		Me.FraBS.Controls.Add(Me.LblBS7)
		Me.FraBS.Controls.Add(Me.TxtBS7)
		Me.FraBS.Controls.Add(Me.LblBS8)
		Me.FraBS.Controls.Add(Me.TxtBS8)
		Me.FraBS.Controls.Add(Me.LblBS9)
		Me.FraBS.Controls.Add(Me.TxtBS9)
		Me.FraBS.Controls.Add(Me.LblBS10)
		Me.FraBS.Controls.Add(Me.TxtBS10)
		Me.FraBS.Enabled = False
		Me.FraBS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraBS.Location = New System.Drawing.Point(8, 8)
		Me.FraBS.Name = "FraBS"
		Me.FraBS.Size = New System.Drawing.Size(680, 208)
		Me.FraBS.TabStop = False
		'
		'LblBS0
		'
		Me.LblBS0.BackColor = System.Drawing.Color.Transparent
		Me.LblBS0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblBS0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblBS0.Location = New System.Drawing.Point(8, 16)
		Me.LblBS0.Name = "LblBS0"
		Me.LblBS0.Size = New System.Drawing.Size(129, 17)
		Me.LblBS0.Text = "Label1"
		Me.LblBS0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtBS0
		'
		Me.TxtBS0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBS0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBS0.Location = New System.Drawing.Point(143, 16)
		Me.TxtBS0.Name = "TxtBS0"
		Me.TxtBS0.Size = New System.Drawing.Size(190, 20)
		'
		'LblBS1
		'
		Me.LblBS1.BackColor = System.Drawing.Color.Transparent
		Me.LblBS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblBS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblBS1.Location = New System.Drawing.Point(8, 40)
		Me.LblBS1.Name = "LblBS1"
		Me.LblBS1.Size = New System.Drawing.Size(129, 17)
		Me.LblBS1.Text = "Label1"
		Me.LblBS1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtBS1
		'
		Me.TxtBS1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBS1.Location = New System.Drawing.Point(143, 40)
		Me.TxtBS1.Name = "TxtBS1"
		Me.TxtBS1.Size = New System.Drawing.Size(527, 20)
		'
		'LblBS2
		'
		Me.LblBS2.BackColor = System.Drawing.Color.Transparent
		Me.LblBS2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblBS2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblBS2.Location = New System.Drawing.Point(345, 16)
		Me.LblBS2.Name = "LblBS2"
		Me.LblBS2.Size = New System.Drawing.Size(129, 17)
		Me.LblBS2.Text = "Label1"
		Me.LblBS2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtBS2
		'
		Me.TxtBS2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBS2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBS2.Location = New System.Drawing.Point(480, 16)
		Me.TxtBS2.Name = "TxtBS2"
		Me.TxtBS2.Size = New System.Drawing.Size(190, 20)
		'
		'LblBS3
		'
		Me.LblBS3.BackColor = System.Drawing.Color.Transparent
		Me.LblBS3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblBS3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblBS3.Location = New System.Drawing.Point(8, 64)
		Me.LblBS3.Name = "LblBS3"
		Me.LblBS3.Size = New System.Drawing.Size(129, 17)
		Me.LblBS3.Text = "Label1"
		Me.LblBS3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtBS3
		'
		Me.TxtBS3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBS3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBS3.Location = New System.Drawing.Point(143, 64)
		Me.TxtBS3.Name = "TxtBS3"
		Me.TxtBS3.Size = New System.Drawing.Size(190, 20)
		'
		'LblBS4
		'
		Me.LblBS4.BackColor = System.Drawing.Color.Transparent
		Me.LblBS4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblBS4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblBS4.Location = New System.Drawing.Point(345, 64)
		Me.LblBS4.Name = "LblBS4"
		Me.LblBS4.Size = New System.Drawing.Size(129, 17)
		Me.LblBS4.Text = "Label1"
		Me.LblBS4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtBS4
		'
		Me.TxtBS4.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBS4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBS4.Location = New System.Drawing.Point(480, 64)
		Me.TxtBS4.Name = "TxtBS4"
		Me.TxtBS4.Size = New System.Drawing.Size(190, 20)
		'
		'LblBS5
		'
		Me.LblBS5.BackColor = System.Drawing.Color.Transparent
		Me.LblBS5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblBS5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblBS5.Location = New System.Drawing.Point(8, 112)
		Me.LblBS5.Name = "LblBS5"
		Me.LblBS5.Size = New System.Drawing.Size(129, 17)
		Me.LblBS5.Text = "Label1"
		Me.LblBS5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtBS5
		'
		Me.TxtBS5.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBS5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBS5.Location = New System.Drawing.Point(143, 112)
		Me.TxtBS5.Name = "TxtBS5"
		Me.TxtBS5.Size = New System.Drawing.Size(190, 20)
		'
		'LblBS6
		'
		Me.LblBS6.BackColor = System.Drawing.Color.Transparent
		Me.LblBS6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblBS6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblBS6.Location = New System.Drawing.Point(8, 88)
		Me.LblBS6.Name = "LblBS6"
		Me.LblBS6.Size = New System.Drawing.Size(129, 17)
		Me.LblBS6.Text = "Label1"
		Me.LblBS6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtBS6
		'
		Me.TxtBS6.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBS6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBS6.Location = New System.Drawing.Point(143, 88)
		Me.TxtBS6.Name = "TxtBS6"
		Me.TxtBS6.Size = New System.Drawing.Size(190, 20)
		'
		'LblBS7
		'
		Me.LblBS7.BackColor = System.Drawing.Color.Transparent
		Me.LblBS7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblBS7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblBS7.Location = New System.Drawing.Point(345, 88)
		Me.LblBS7.Name = "LblBS7"
		Me.LblBS7.Size = New System.Drawing.Size(129, 17)
		Me.LblBS7.Text = "Label1"
		Me.LblBS7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtBS7
		'
		Me.TxtBS7.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBS7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBS7.Location = New System.Drawing.Point(480, 88)
		Me.TxtBS7.Name = "TxtBS7"
		Me.TxtBS7.Size = New System.Drawing.Size(190, 20)
		'
		'LblBS8
		'
		Me.LblBS8.BackColor = System.Drawing.Color.Transparent
		Me.LblBS8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblBS8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblBS8.Location = New System.Drawing.Point(345, 112)
		Me.LblBS8.Name = "LblBS8"
		Me.LblBS8.Size = New System.Drawing.Size(129, 17)
		Me.LblBS8.Text = "Label1"
		Me.LblBS8.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtBS8
		'
		Me.TxtBS8.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBS8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBS8.Location = New System.Drawing.Point(480, 112)
		Me.TxtBS8.Name = "TxtBS8"
		Me.TxtBS8.Size = New System.Drawing.Size(190, 20)
		'
		'LblBS9
		'
		Me.LblBS9.BackColor = System.Drawing.Color.Transparent
		Me.LblBS9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblBS9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblBS9.Location = New System.Drawing.Point(8, 136)
		Me.LblBS9.Name = "LblBS9"
		Me.LblBS9.Size = New System.Drawing.Size(129, 17)
		Me.LblBS9.Text = "Label1"
		Me.LblBS9.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtBS9
		'
		Me.TxtBS9.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBS9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBS9.Location = New System.Drawing.Point(143, 136)
		Me.TxtBS9.Name = "TxtBS9"
		Me.TxtBS9.Size = New System.Drawing.Size(527, 20)
		'
		'LblBS10
		'
		Me.LblBS10.BackColor = System.Drawing.Color.Transparent
		Me.LblBS10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblBS10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblBS10.Location = New System.Drawing.Point(8, 160)
		Me.LblBS10.Name = "LblBS10"
		Me.LblBS10.Size = New System.Drawing.Size(129, 17)
		Me.LblBS10.Text = "Label1"
		Me.LblBS10.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtBS10
		'
		Me.TxtBS10.BackColor = System.Drawing.SystemColors.Window
		Me.TxtBS10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtBS10.Location = New System.Drawing.Point(143, 160)
		Me.TxtBS10.Multiline = True
		Me.TxtBS10.Name = "TxtBS10"
		Me.TxtBS10.Size = New System.Drawing.Size(527, 40)
		'
		'LstvLignes
		'
		Me.LstvLignes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LstvLignes_ColumnHeader_1, Me._LstvLignes_ColumnHeader_2, Me._LstvLignes_ColumnHeader_3, Me._LstvLignes_ColumnHeader_4, Me._LstvLignes_ColumnHeader_5, Me._LstvLignes_ColumnHeader_6, Me._LstvLignes_ColumnHeader_7, Me._LstvLignes_ColumnHeader_8})
		Me.LstvLignes.FullRowSelect = True
		Me.LstvLignes.HideSelection = False
		Me.LstvLignes.Location = New System.Drawing.Point(8, 224)
		Me.LstvLignes.Name = "LstvLignes"
		Me.LstvLignes.Size = New System.Drawing.Size(680, 200)
		Me.LstvLignes.UseCompatibleStateImageBehavior = False
		Me.LstvLignes.View = System.Windows.Forms.View.Details
		'
		'_LstvLignes_ColumnHeader_1
		'
		Me._LstvLignes_ColumnHeader_1.Width = 50
		'
		'_LstvLignes_ColumnHeader_2
		'
		Me._LstvLignes_ColumnHeader_2.Width = 110
		'
		'_LstvLignes_ColumnHeader_3
		'
		Me._LstvLignes_ColumnHeader_3.Width = 180
		'
		'_LstvLignes_ColumnHeader_4
		'
		Me._LstvLignes_ColumnHeader_4.Width = 70
		'
		'_LstvLignes_ColumnHeader_5
		'
		Me._LstvLignes_ColumnHeader_5.Width = 70
		'
		'_LstvLignes_ColumnHeader_6
		'
		Me._LstvLignes_ColumnHeader_6.Width = 70
		'
		'_LstvLignes_ColumnHeader_7
		'
		Me._LstvLignes_ColumnHeader_7.Width = 110
		'
		'_LstvLignes_ColumnHeader_8
		'
		Me._LstvLignes_ColumnHeader_8.Width = 90
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Location = New System.Drawing.Point(639, 430)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 0
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'FrmInfoBS
		'
		Me.AcceptButton = Me.CmdVA0
		Me.CancelButton = Me.CmdVA0
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(696, 478)
		Me.ControlBox = False
		Me.Controls.Add(Me.FraBS)
		Me.Controls.Add(Me.LstvLignes)
		Me.Controls.Add(Me.CmdVA0)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmInfoBS"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraBS.ResumeLayout(False)
		Me.FraBS.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
