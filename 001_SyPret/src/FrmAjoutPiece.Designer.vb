<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAjoutPiece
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
	Public WithEvents LblLieu0 As System.Windows.Forms.Label
	Public WithEvents LblLieu1 As System.Windows.Forms.Label
	Public WithEvents LblPieces0 As System.Windows.Forms.Label
	Public WithEvents TxtPieces0 As System.Windows.Forms.TextBox
	Public WithEvents CmdPiece As System.Windows.Forms.Button
	Public WithEvents LblPieces1 As System.Windows.Forms.Label
	Public WithEvents TxtPieces1 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces2 As System.Windows.Forms.Label
	Public WithEvents TxtPieces2 As System.Windows.Forms.TextBox
	Public WithEvents ChkEmpl As System.Windows.Forms.CheckBox
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.LblLieu0 = New System.Windows.Forms.Label()
		Me.LblLieu1 = New System.Windows.Forms.Label()
		Me.LblPieces0 = New System.Windows.Forms.Label()
		Me.TxtPieces0 = New System.Windows.Forms.TextBox()
		Me.CmdPiece = New System.Windows.Forms.Button()
		Me.LblPieces1 = New System.Windows.Forms.Label()
		Me.TxtPieces1 = New System.Windows.Forms.TextBox()
		Me.LblPieces2 = New System.Windows.Forms.Label()
		Me.TxtPieces2 = New System.Windows.Forms.TextBox()
		Me.ChkEmpl = New System.Windows.Forms.CheckBox()
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.CmdVA1 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'LblLieu0
		'
		Me.LblLieu0.BackColor = System.Drawing.SystemColors.Control
		Me.LblLieu0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblLieu0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblLieu0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblLieu0.Location = New System.Drawing.Point(8, 8)
		Me.LblLieu0.Name = "LblLieu0"
		Me.LblLieu0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblLieu0.Size = New System.Drawing.Size(384, 17)
		Me.LblLieu0.TabIndex = 9
		'
		'LblLieu1
		'
		Me.LblLieu1.BackColor = System.Drawing.SystemColors.Control
		Me.LblLieu1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblLieu1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblLieu1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblLieu1.Location = New System.Drawing.Point(8, 28)
		Me.LblLieu1.Name = "LblLieu1"
		Me.LblLieu1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblLieu1.Size = New System.Drawing.Size(384, 17)
		Me.LblLieu1.TabIndex = 10
		'
		'LblPieces0
		'
		Me.LblPieces0.BackColor = System.Drawing.SystemColors.Control
		Me.LblPieces0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPieces0.Location = New System.Drawing.Point(8, 58)
		Me.LblPieces0.Name = "LblPieces0"
		Me.LblPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces0.Size = New System.Drawing.Size(100, 17)
		Me.LblPieces0.TabIndex = 11
		'
		'TxtPieces0
		'
		Me.TxtPieces0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces0.Location = New System.Drawing.Point(112, 56)
		Me.TxtPieces0.Name = "TxtPieces0"
		Me.TxtPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces0.Size = New System.Drawing.Size(200, 20)
		Me.TxtPieces0.TabIndex = 0
		'
		'CmdPiece
		'
		Me.CmdPiece.BackColor = System.Drawing.SystemColors.Control
		Me.CmdPiece.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdPiece.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdPiece.Location = New System.Drawing.Point(320, 50)
		Me.CmdPiece.Name = "CmdPiece"
		Me.CmdPiece.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdPiece.Size = New System.Drawing.Size(33, 33)
		Me.CmdPiece.TabIndex = 1
		Me.CmdPiece.UseVisualStyleBackColor = False
		'
		'LblPieces1
		'
		Me.LblPieces1.BackColor = System.Drawing.SystemColors.Control
		Me.LblPieces1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPieces1.Location = New System.Drawing.Point(8, 90)
		Me.LblPieces1.Name = "LblPieces1"
		Me.LblPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces1.Size = New System.Drawing.Size(100, 17)
		Me.LblPieces1.TabIndex = 12
		'
		'TxtPieces1
		'
		Me.TxtPieces1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces1.Location = New System.Drawing.Point(112, 88)
		Me.TxtPieces1.Name = "TxtPieces1"
		Me.TxtPieces1.ReadOnly = True
		Me.TxtPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces1.Size = New System.Drawing.Size(280, 20)
		Me.TxtPieces1.TabIndex = 13
		Me.TxtPieces1.TabStop = False
		'
		'LblPieces2
		'
		Me.LblPieces2.BackColor = System.Drawing.SystemColors.Control
		Me.LblPieces2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblPieces2.Location = New System.Drawing.Point(8, 118)
		Me.LblPieces2.Name = "LblPieces2"
		Me.LblPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces2.Size = New System.Drawing.Size(100, 17)
		Me.LblPieces2.TabIndex = 14
		'
		'TxtPieces2
		'
		Me.TxtPieces2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces2.Location = New System.Drawing.Point(112, 116)
		Me.TxtPieces2.MaxLength = 15
		Me.TxtPieces2.Name = "TxtPieces2"
		Me.TxtPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces2.Size = New System.Drawing.Size(89, 20)
		Me.TxtPieces2.TabIndex = 2
		Me.TxtPieces2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ChkEmpl
		'
		Me.ChkEmpl.BackColor = System.Drawing.SystemColors.Control
		Me.ChkEmpl.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkEmpl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkEmpl.Location = New System.Drawing.Point(8, 146)
		Me.ChkEmpl.Name = "ChkEmpl"
		Me.ChkEmpl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkEmpl.Size = New System.Drawing.Size(384, 17)
		Me.ChkEmpl.TabIndex = 3
		Me.ChkEmpl.UseVisualStyleBackColor = False
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA0.Enabled = False
		Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA0.Location = New System.Drawing.Point(120, 172)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 4
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'CmdVA1
		'
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA1.Location = New System.Drawing.Point(232, 172)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 5
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'FrmAjoutPiece
		'
		Me.AcceptButton = Me.CmdVA0
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.CmdVA1
		Me.ClientSize = New System.Drawing.Size(400, 221)
		Me.ControlBox = False
		Me.Controls.Add(Me.LblLieu0)
		Me.Controls.Add(Me.LblLieu1)
		Me.Controls.Add(Me.LblPieces0)
		Me.Controls.Add(Me.TxtPieces0)
		Me.Controls.Add(Me.CmdPiece)
		Me.Controls.Add(Me.LblPieces1)
		Me.Controls.Add(Me.TxtPieces1)
		Me.Controls.Add(Me.LblPieces2)
		Me.Controls.Add(Me.TxtPieces2)
		Me.Controls.Add(Me.ChkEmpl)
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.CmdVA1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmAjoutPiece"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
