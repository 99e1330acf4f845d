<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChercheEquip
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
	Public WithEvents FraFiltre As System.Windows.Forms.GroupBox
	Public WithEvents RdbFiltre0 As System.Windows.Forms.RadioButton
	Public WithEvents RdbFiltre1 As System.Windows.Forms.RadioButton
	Public WithEvents TxtChamp As System.Windows.Forms.TextBox
	Public WithEvents LstvEquip As System.Windows.Forms.ListView
	Public WithEvents _LstvEquip_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvEquip_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.FraFiltre = New System.Windows.Forms.GroupBox()
		Me.RdbFiltre0 = New System.Windows.Forms.RadioButton()
		Me.RdbFiltre1 = New System.Windows.Forms.RadioButton()
		Me.TxtChamp = New System.Windows.Forms.TextBox()
		Me.LstvEquip = New System.Windows.Forms.ListView()
		Me._LstvEquip_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader()
		Me._LstvEquip_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader()
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.CmdVA1 = New System.Windows.Forms.Button()
		Me.FraFiltre.SuspendLayout()
		Me.SuspendLayout()
		'
		'FraFiltre
		'
		Me.FraFiltre.BackColor = System.Drawing.SystemColors.Control
		Me.FraFiltre.Controls.Add(Me.TxtChamp)
		Me.FraFiltre.Controls.Add(Me.RdbFiltre0)
		Me.FraFiltre.Controls.Add(Me.RdbFiltre1)
		Me.FraFiltre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraFiltre.Location = New System.Drawing.Point(8, 8)
		Me.FraFiltre.Name = "FraFiltre"
		Me.FraFiltre.Size = New System.Drawing.Size(440, 68)
		Me.FraFiltre.TabIndex = 0
		Me.FraFiltre.TabStop = False
		'
		'TxtChamp
		'
		Me.TxtChamp.Location = New System.Drawing.Point(8, 16)
		Me.TxtChamp.MaxLength = 255
		Me.TxtChamp.Name = "TxtChamp"
		Me.TxtChamp.Size = New System.Drawing.Size(424, 20)
		Me.TxtChamp.TabIndex = 0
		'
		'RdbFiltre0
		'
		Me.RdbFiltre0.Checked = True
		Me.RdbFiltre0.Location = New System.Drawing.Point(8, 42)
		Me.RdbFiltre0.Name = "RdbFiltre0"
		Me.RdbFiltre0.Size = New System.Drawing.Size(200, 17)
		Me.RdbFiltre0.TabIndex = 1
		Me.RdbFiltre0.TabStop = True
		Me.RdbFiltre0.Text = "Option1"
		'
		'RdbFiltre1
		'
		Me.RdbFiltre1.Location = New System.Drawing.Point(220, 42)
		Me.RdbFiltre1.Name = "RdbFiltre1"
		Me.RdbFiltre1.Size = New System.Drawing.Size(200, 17)
		Me.RdbFiltre1.TabIndex = 2
		Me.RdbFiltre1.Text = "Option1"
		'
		'LstvEquip
		'
		Me.LstvEquip.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LstvEquip_ColumnHeader_1, Me._LstvEquip_ColumnHeader_2})
		Me.LstvEquip.FullRowSelect = True
		Me.LstvEquip.HideSelection = False
		Me.LstvEquip.Location = New System.Drawing.Point(8, 82)
		Me.LstvEquip.MultiSelect = False
		Me.LstvEquip.Name = "LstvEquip"
		Me.LstvEquip.Size = New System.Drawing.Size(440, 300)
		Me.LstvEquip.TabIndex = 1
		Me.LstvEquip.UseCompatibleStateImageBehavior = False
		Me.LstvEquip.View = System.Windows.Forms.View.Details
		'
		'_LstvEquip_ColumnHeader_1
		'
		Me._LstvEquip_ColumnHeader_1.Width = 140
		'
		'_LstvEquip_ColumnHeader_2
		'
		Me._LstvEquip_ColumnHeader_2.Width = 280
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Location = New System.Drawing.Point(296, 388)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 2
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'CmdVA1
		'
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Location = New System.Drawing.Point(376, 388)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 3
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'FrmChercheEquip
		'
		Me.AcceptButton = Me.CmdVA0
		Me.CancelButton = Me.CmdVA1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(456, 436)
		Me.ControlBox = False
		Me.Controls.Add(Me.FraFiltre)
		Me.Controls.Add(Me.LstvEquip)
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.CmdVA1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmChercheEquip"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraFiltre.ResumeLayout(False)
		Me.FraFiltre.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
