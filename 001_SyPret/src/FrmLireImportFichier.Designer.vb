<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLireImportFichier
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
	Public WithEvents CmdFichier As System.Windows.Forms.Button
	Public WithEvents TxtFichier As System.Windows.Forms.TextBox
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents lblFichier As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.CmdFichier = New System.Windows.Forms.Button
		Me.TxtFichier = New System.Windows.Forms.TextBox
		Me.CmdVA1 = New System.Windows.Forms.Button
		Me.CmdVA0 = New System.Windows.Forms.Button
		Me.lblFichier = New System.Windows.Forms.Label
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.SuspendLayout()
		Me.CmdFichier.BackColor = System.Drawing.SystemColors.Control
		Me.CmdFichier.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdFichier.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdFichier.Location = New System.Drawing.Point(515, 36)
		Me.CmdFichier.Name = "CmdFichier"
		Me.CmdFichier.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdFichier.Size = New System.Drawing.Size(25, 17)
		Me.CmdFichier.TabIndex = 4
		Me.CmdFichier.Text = "..."
		Me.CmdFichier.UseVisualStyleBackColor = False
		Me.TxtFichier.AcceptsReturn = True
		Me.TxtFichier.BackColor = System.Drawing.SystemColors.Window
		Me.TxtFichier.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtFichier.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtFichier.Location = New System.Drawing.Point(12, 36)
		Me.TxtFichier.MaxLength = 0
		Me.TxtFichier.Name = "TxtFichier"
		Me.TxtFichier.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtFichier.Size = New System.Drawing.Size(494, 20)
		Me.TxtFichier.TabIndex = 3
		Me.TxtFichier.Text = "Text1"
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA1.Location = New System.Drawing.Point(311, 72)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 1
		Me.CmdVA1.UseVisualStyleBackColor = False
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA0.Location = New System.Drawing.Point(200, 72)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 0
		Me.CmdVA0.UseVisualStyleBackColor = False
		Me.lblFichier.BackColor = System.Drawing.Color.Transparent
		Me.lblFichier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblFichier.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFichier.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblFichier.Location = New System.Drawing.Point(12, 9)
		Me.lblFichier.Name = "lblFichier"
		Me.lblFichier.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFichier.Size = New System.Drawing.Size(528, 17)
		Me.lblFichier.TabIndex = 2
		Me.lblFichier.Text = "Fichier"
		Me.OpenFileDialog1.FileName = "OpenFileDialog1"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(552, 125)
		Me.ControlBox = False
		Me.Controls.Add(CmdFichier)
		Me.Controls.Add(TxtFichier)
		Me.Controls.Add(CmdVA1)
		Me.Controls.Add(CmdVA0)
		Me.Controls.Add(lblFichier)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(105, 23)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmISCB_AdStocks"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
#End Region
End Class
