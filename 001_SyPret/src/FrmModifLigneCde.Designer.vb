<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FrmModifLigneCde
#Region "Code généré par le Concepteur Windows Form "
	Private components As System.ComponentModel.IContainer

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.TxtPieces2 = New System.Windows.Forms.TextBox
		Me.TxtPieces1 = New System.Windows.Forms.TextBox
		Me.TxtPieces0 = New System.Windows.Forms.TextBox
		Me.CmdVA1 = New System.Windows.Forms.Button
		Me.CmdVA0 = New System.Windows.Forms.Button
		Me.LblPieces2 = New System.Windows.Forms.Label
		Me.LblPieces1 = New System.Windows.Forms.Label
		Me.LblPieces0 = New System.Windows.Forms.Label
		Me.SuspendLayout()
		Me.TxtPieces2.AcceptsReturn = True
		Me.TxtPieces2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces2.Location = New System.Drawing.Point(168, 80)
		Me.TxtPieces2.MaxLength = 50
		Me.TxtPieces2.Name = "TxtPieces2"
		Me.TxtPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces2.Size = New System.Drawing.Size(73, 20)
		Me.TxtPieces2.TabIndex = 7
		Me.TxtPieces1.AcceptsReturn = True
		Me.TxtPieces1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces1.Location = New System.Drawing.Point(168, 48)
		Me.TxtPieces1.MaxLength = 50
		Me.TxtPieces1.Name = "TxtPieces1"
		Me.TxtPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces1.Size = New System.Drawing.Size(73, 20)
		Me.TxtPieces1.TabIndex = 6
		Me.TxtPieces0.AcceptsReturn = True
		Me.TxtPieces0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPieces0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPieces0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPieces0.Location = New System.Drawing.Point(168, 16)
		Me.TxtPieces0.MaxLength = 50
		Me.TxtPieces0.Name = "TxtPieces0"
		Me.TxtPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPieces0.Size = New System.Drawing.Size(73, 20)
		Me.TxtPieces0.TabIndex = 2
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA1.Location = New System.Drawing.Point(192, 128)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 1
		Me.CmdVA1.UseVisualStyleBackColor = False
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA0.Location = New System.Drawing.Point(64, 128)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 0
		Me.CmdVA0.UseVisualStyleBackColor = False
		Me.LblPieces2.BackColor = System.Drawing.Color.Transparent
		Me.LblPieces2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblPieces2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblPieces2.Location = New System.Drawing.Point(64, 80)
		Me.LblPieces2.Name = "LblPieces2"
		Me.LblPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces2.Size = New System.Drawing.Size(97, 17)
		Me.LblPieces2.TabIndex = 5
		Me.LblPieces2.Text = "Label1"
		Me.LblPieces2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.LblPieces1.BackColor = System.Drawing.Color.Transparent
		Me.LblPieces1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblPieces1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblPieces1.Location = New System.Drawing.Point(64, 48)
		Me.LblPieces1.Name = "LblPieces1"
		Me.LblPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces1.Size = New System.Drawing.Size(97, 17)
		Me.LblPieces1.TabIndex = 4
		Me.LblPieces1.Text = "Label1"
		Me.LblPieces1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.LblPieces0.BackColor = System.Drawing.Color.Transparent
		Me.LblPieces0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblPieces0.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblPieces0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblPieces0.Location = New System.Drawing.Point(64, 16)
		Me.LblPieces0.Name = "LblPieces0"
		Me.LblPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblPieces0.Size = New System.Drawing.Size(97, 17)
		Me.LblPieces0.TabIndex = 3
		Me.LblPieces0.Text = "Label1"
		Me.LblPieces0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(307, 173)
		Me.ControlBox = False
		Me.Controls.Add(TxtPieces2)
		Me.Controls.Add(TxtPieces1)
		Me.Controls.Add(TxtPieces0)
		Me.Controls.Add(CmdVA1)
		Me.Controls.Add(CmdVA0)
		Me.Controls.Add(LblPieces2)
		Me.Controls.Add(LblPieces1)
		Me.Controls.Add(LblPieces0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(1, 1)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmModifLigneCde"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Public WithEvents TxtPieces2 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces1 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces0 As System.Windows.Forms.TextBox
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents LblPieces2 As System.Windows.Forms.Label
	Public WithEvents LblPieces1 As System.Windows.Forms.Label
	Public WithEvents LblPieces0 As System.Windows.Forms.Label
#End Region 
End Class
