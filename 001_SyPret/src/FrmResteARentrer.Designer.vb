<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmResteARentrer
	Inherits System.Windows.Forms.Form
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
	Public WithEvents CmdVa0 As System.Windows.Forms.Button
	Public WithEvents CmdVa1 As System.Windows.Forms.Button
	Public WithEvents TxtAdrBS0 As System.Windows.Forms.TextBox
	Public WithEvents TxtAdrBS1 As System.Windows.Forms.TextBox
	Public WithEvents lblAdrBS0 As System.Windows.Forms.Label
	Public WithEvents lblAdrBS1 As System.Windows.Forms.Label
	Public WithEvents LblMess As System.Windows.Forms.Label
	Public WithEvents FraPret As System.Windows.Forms.GroupBox
	Public WithEvents LstvLignes As System.Windows.Forms.ListView
	Public WithEvents _LstvLignes_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_4 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_5 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_6 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvLignes_ColumnHeader_7 As System.Windows.Forms.ColumnHeader
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.CmdVa0 = New System.Windows.Forms.Button()
		Me.CmdVa1 = New System.Windows.Forms.Button()
		Me.FraPret = New System.Windows.Forms.GroupBox()
		Me.TxtAdrBS0 = New System.Windows.Forms.TextBox()
		Me.TxtAdrBS1 = New System.Windows.Forms.TextBox()
		Me.lblAdrBS0 = New System.Windows.Forms.Label()
		Me.lblAdrBS1 = New System.Windows.Forms.Label()
		Me.LblMess = New System.Windows.Forms.Label()
		Me.LstvLignes = New System.Windows.Forms.ListView()
		Me._LstvLignes_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_3 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_4 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_5 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_6 = New System.Windows.Forms.ColumnHeader()
		Me._LstvLignes_ColumnHeader_7 = New System.Windows.Forms.ColumnHeader()
		Me.FraPret.SuspendLayout()
		Me.SuspendLayout()
		'
		'CmdVa0
		'
		Me.CmdVa0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVa0.Location = New System.Drawing.Point(299, 427)
		Me.CmdVa0.Name = "CmdVa0"
		Me.CmdVa0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVa0.TabIndex = 1
		Me.CmdVa0.UseVisualStyleBackColor = False
		'
		'CmdVa1
		'
		Me.CmdVa1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVa1.Location = New System.Drawing.Point(435, 427)
		Me.CmdVa1.Name = "CmdVa1"
		Me.CmdVa1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVa1.TabIndex = 2
		Me.CmdVa1.UseVisualStyleBackColor = False
		'
		'FraPret
		'
		Me.FraPret.BackColor = System.Drawing.SystemColors.Control
		Me.FraPret.Controls.Add(Me.lblAdrBS0)
		Me.FraPret.Controls.Add(Me.TxtAdrBS0)
		Me.FraPret.Controls.Add(Me.lblAdrBS1)
		Me.FraPret.Controls.Add(Me.TxtAdrBS1)
		Me.FraPret.Controls.Add(Me.LstvLignes)
		Me.FraPret.Controls.Add(Me.LblMess)
		Me.FraPret.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraPret.Location = New System.Drawing.Point(8, 8)
		Me.FraPret.Name = "FraPret"
		Me.FraPret.Size = New System.Drawing.Size(768, 413)
		Me.FraPret.TabIndex = 0
		Me.FraPret.TabStop = False
		'
		'lblAdrBS0
		'
		Me.lblAdrBS0.BackColor = System.Drawing.Color.Transparent
		Me.lblAdrBS0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAdrBS0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblAdrBS0.Location = New System.Drawing.Point(8, 16)
		Me.lblAdrBS0.Name = "lblAdrBS0"
		Me.lblAdrBS0.Size = New System.Drawing.Size(97, 17)
		Me.lblAdrBS0.Text = "Label1"
		Me.lblAdrBS0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtAdrBS0
		'
		Me.TxtAdrBS0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtAdrBS0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtAdrBS0.Location = New System.Drawing.Point(112, 16)
		Me.TxtAdrBS0.Name = "TxtAdrBS0"
		Me.TxtAdrBS0.Size = New System.Drawing.Size(185, 20)
		'
		'lblAdrBS1
		'
		Me.lblAdrBS1.BackColor = System.Drawing.Color.Transparent
		Me.lblAdrBS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAdrBS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblAdrBS1.Location = New System.Drawing.Point(8, 40)
		Me.lblAdrBS1.Name = "lblAdrBS1"
		Me.lblAdrBS1.Size = New System.Drawing.Size(97, 17)
		Me.lblAdrBS1.Text = "Label1"
		Me.lblAdrBS1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TxtAdrBS1
		'
		Me.TxtAdrBS1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtAdrBS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtAdrBS1.Location = New System.Drawing.Point(112, 40)
		Me.TxtAdrBS1.Name = "TxtAdrBS1"
		Me.TxtAdrBS1.Size = New System.Drawing.Size(457, 20)
		Me.TxtAdrBS0.Enabled = False
		Me.TxtAdrBS1.Enabled = False
		'
		'LstvLignes
		'
		Me.LstvLignes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LstvLignes_ColumnHeader_1, Me._LstvLignes_ColumnHeader_2, Me._LstvLignes_ColumnHeader_3, Me._LstvLignes_ColumnHeader_4, Me._LstvLignes_ColumnHeader_5, Me._LstvLignes_ColumnHeader_6, Me._LstvLignes_ColumnHeader_7})
		Me.LstvLignes.FullRowSelect = True
		Me.LstvLignes.HideSelection = False
		Me.LstvLignes.Location = New System.Drawing.Point(8, 68)
		Me.LstvLignes.Name = "LstvLignes"
		Me.LstvLignes.Size = New System.Drawing.Size(752, 290)
		Me.LstvLignes.UseCompatibleStateImageBehavior = False
		Me.LstvLignes.View = System.Windows.Forms.View.Details
		'
		'_LstvLignes_ColumnHeader_1
		'
		Me._LstvLignes_ColumnHeader_1.Width = 50
		'
		'_LstvLignes_ColumnHeader_2
		'
		Me._LstvLignes_ColumnHeader_2.Width = 120
		'
		'_LstvLignes_ColumnHeader_3
		'
		Me._LstvLignes_ColumnHeader_3.Width = 220
		'
		'_LstvLignes_ColumnHeader_4
		'
		Me._LstvLignes_ColumnHeader_4.Width = 110
		'
		'_LstvLignes_ColumnHeader_5
		'
		Me._LstvLignes_ColumnHeader_5.Width = 80
		'
		'_LstvLignes_ColumnHeader_6
		'
		Me._LstvLignes_ColumnHeader_6.Width = 80
		'
		'_LstvLignes_ColumnHeader_7
		'
		Me._LstvLignes_ColumnHeader_7.Width = 80
		Me.LstvLignes.TabIndex = 0
		'
		'LblMess
		'
		Me.LblMess.ForeColor = System.Drawing.Color.Red
		Me.LblMess.Location = New System.Drawing.Point(8, 366)
		Me.LblMess.Name = "LblMess"
		Me.LblMess.Size = New System.Drawing.Size(752, 40)
		Me.LblMess.Text = "Label1"
		'
		'FrmResteARentrer
		'
		Me.AcceptButton = Me.CmdVa0
		Me.CancelButton = Me.CmdVa1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(783, 474)
		Me.ControlBox = False
		Me.Controls.Add(Me.CmdVa0)
		Me.Controls.Add(Me.CmdVa1)
		Me.Controls.Add(Me.FraPret)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmResteARentrer"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraPret.ResumeLayout(False)
		Me.FraPret.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
