<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChoixRetourLoca
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			Static fTerminateCalled As Boolean
			If Not fTerminateCalled Then
				fTerminateCalled = True
			End If
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents C1FGPieces As C1.Win.C1FlexGrid.C1FlexGrid
	Public WithEvents CmdFam As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents FraFam As System.Windows.Forms.GroupBox
	Public WithEvents TxtFam0 As System.Windows.Forms.TextBox
	Public WithEvents TxtFam1 As System.Windows.Forms.TextBox
	Public WithEvents TxtDate As System.Windows.Forms.TextBox
	Public WithEvents lblPU As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChoixRetourLoca))
Me.C1FGPieces = New C1.Win.C1FlexGrid.C1FlexGrid()
Me.CmdFam = New System.Windows.Forms.Button()
Me.CmdVA1 = New System.Windows.Forms.Button()
Me.CmdVA0 = New System.Windows.Forms.Button()
Me.FraFam = New System.Windows.Forms.GroupBox()
Me.TxtFam0 = New System.Windows.Forms.TextBox()
Me.TxtFam1 = New System.Windows.Forms.TextBox()
Me.TxtDate = New System.Windows.Forms.TextBox()
Me.lblPU = New System.Windows.Forms.Label()
CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).BeginInit()
Me.FraFam.SuspendLayout()
Me.SuspendLayout()
Me.C1FGPieces.AutoResize = True
Me.C1FGPieces.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
Me.C1FGPieces.ColumnInfo = resources.GetString("C1FGPieces.ColumnInfo")
Me.C1FGPieces.ExtendLastCol = True
Me.C1FGPieces.Location = New System.Drawing.Point(2, 71)
Me.C1FGPieces.Name = "C1FGPieces"
Me.C1FGPieces.Rows.Count = 2
Me.C1FGPieces.Rows.DefaultSize = 19
Me.C1FGPieces.Size = New System.Drawing.Size(782, 348)
Me.C1FGPieces.StyleInfo = resources.GetString("C1FGPieces.StyleInfo")
Me.C1FGPieces.TabIndex = 91
Me.CmdFam.BackColor = System.Drawing.SystemColors.Control
Me.CmdFam.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdFam.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdFam.Location = New System.Drawing.Point(240, 12)
Me.CmdFam.Name = "CmdFam"
Me.CmdFam.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CmdFam.Size = New System.Drawing.Size(22, 19)
Me.CmdFam.TabIndex = 92
Me.CmdFam.Text = "?"
Me.CmdFam.UseVisualStyleBackColor = False
Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdVA1.Location = New System.Drawing.Point(456, 425)
Me.CmdVA1.Name = "CmdVA1"
Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
Me.CmdVA1.TabIndex = 95
Me.CmdVA1.UseVisualStyleBackColor = False
Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
Me.CmdVA0.Location = New System.Drawing.Point(280, 425)
Me.CmdVA0.Name = "CmdVA0"
Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
Me.CmdVA0.TabIndex = 94
Me.CmdVA0.UseVisualStyleBackColor = False
Me.FraFam.BackColor = System.Drawing.SystemColors.Control
Me.FraFam.Controls.Add(Me.TxtFam0)
Me.FraFam.Controls.Add(Me.TxtFam1)
Me.FraFam.Enabled = False
Me.FraFam.ForeColor = System.Drawing.SystemColors.ControlText
Me.FraFam.Location = New System.Drawing.Point(2, 3)
Me.FraFam.Name = "FraFam"
Me.FraFam.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.FraFam.Size = New System.Drawing.Size(232, 62)
Me.FraFam.TabIndex = 96
Me.FraFam.TabStop = False
Me.TxtFam0.AcceptsReturn = True
Me.TxtFam0.BackColor = System.Drawing.SystemColors.Window
Me.TxtFam0.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtFam0.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtFam0.Location = New System.Drawing.Point(4, 13)
Me.TxtFam0.MaxLength = 0
Me.TxtFam0.Name = "TxtFam0"
Me.TxtFam0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtFam0.Size = New System.Drawing.Size(162, 20)
Me.TxtFam0.TabIndex = 35
Me.TxtFam1.AcceptsReturn = True
Me.TxtFam1.BackColor = System.Drawing.SystemColors.Window
Me.TxtFam1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtFam1.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtFam1.Location = New System.Drawing.Point(3, 35)
Me.TxtFam1.MaxLength = 0
Me.TxtFam1.Name = "TxtFam1"
Me.TxtFam1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtFam1.Size = New System.Drawing.Size(225, 20)
Me.TxtFam1.TabIndex = 34
Me.TxtDate.AcceptsReturn = True
Me.TxtDate.BackColor = System.Drawing.SystemColors.Window
Me.TxtDate.Cursor = System.Windows.Forms.Cursors.IBeam
Me.TxtDate.ForeColor = System.Drawing.SystemColors.WindowText
Me.TxtDate.Location = New System.Drawing.Point(327, 39)
Me.TxtDate.MaxLength = 255
Me.TxtDate.Name = "TxtDate"
Me.TxtDate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.TxtDate.Size = New System.Drawing.Size(88, 20)
Me.TxtDate.TabIndex = 178
Me.TxtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.lblPU.BackColor = System.Drawing.Color.Transparent
Me.lblPU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblPU.Cursor = System.Windows.Forms.Cursors.Default
Me.lblPU.ForeColor = System.Drawing.SystemColors.WindowText
Me.lblPU.Location = New System.Drawing.Point(310, 19)
Me.lblPU.Name = "lblPU"
Me.lblPU.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblPU.Size = New System.Drawing.Size(124, 17)
Me.lblPU.TabIndex = 179
Me.lblPU.Text = "Label1"
Me.lblPU.TextAlign = System.Drawing.ContentAlignment.TopCenter
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(786, 476)
Me.ControlBox = False
Me.Controls.Add(Me.TxtDate)
Me.Controls.Add(Me.lblPU)
Me.Controls.Add(Me.FraFam)
Me.Controls.Add(Me.CmdVA1)
Me.Controls.Add(Me.CmdVA0)
Me.Controls.Add(Me.CmdFam)
Me.Controls.Add(Me.C1FGPieces)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Location = New System.Drawing.Point(152, 22)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "FrmChoixRetourLoca"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).EndInit()
Me.FraFam.ResumeLayout(False)
Me.FraFam.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
#End Region
End Class
