<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLectNum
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
	Public WithEvents LblVNum As System.Windows.Forms.Label
	Public WithEvents TxtVNum As System.Windows.Forms.TextBox
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.LblVNum = New System.Windows.Forms.Label()
		Me.TxtVNum = New System.Windows.Forms.TextBox()
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.CmdVA1 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'LblVNum
		'
		Me.LblVNum.BackColor = System.Drawing.SystemColors.Control
		Me.LblVNum.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblVNum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblVNum.Location = New System.Drawing.Point(8, 12)
		Me.LblVNum.Name = "LblVNum"
		Me.LblVNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblVNum.Size = New System.Drawing.Size(200, 33)
		Me.LblVNum.TabIndex = 3
		'
		'TxtVNum
		'
		Me.TxtVNum.BackColor = System.Drawing.SystemColors.Window
		Me.TxtVNum.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtVNum.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtVNum.Location = New System.Drawing.Point(216, 12)
		Me.TxtVNum.MaxLength = 15
		Me.TxtVNum.Name = "TxtVNum"
		Me.TxtVNum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtVNum.Size = New System.Drawing.Size(89, 20)
		Me.TxtVNum.TabIndex = 0
		Me.TxtVNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA0.Location = New System.Drawing.Point(88, 56)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 1
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'CmdVA1
		'
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA1.Location = New System.Drawing.Point(176, 56)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 2
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'FrmLectNum
		'
		Me.AcceptButton = Me.CmdVA0
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.CmdVA1
		Me.ClientSize = New System.Drawing.Size(313, 105)
		Me.ControlBox = False
		Me.Controls.Add(Me.LblVNum)
		Me.Controls.Add(Me.TxtVNum)
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.CmdVA1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmLectNum"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
