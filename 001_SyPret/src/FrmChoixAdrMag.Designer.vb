<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChoixAdrMag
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
	Public WithEvents TRVMag As System.Windows.Forms.TreeView
	Public WithEvents ImlDArbo As System.Windows.Forms.ImageList
	Public WithEvents ChkDefaut As System.Windows.Forms.CheckBox
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.TRVMag = New System.Windows.Forms.TreeView()
		Me.ImlDArbo = New System.Windows.Forms.ImageList(Me.components)
		Me.ChkDefaut = New System.Windows.Forms.CheckBox()
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.CmdVA1 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'TRVMag
		'
		Me.TRVMag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TRVMag.HideSelection = False
		Me.TRVMag.Indent = 24
		Me.TRVMag.Location = New System.Drawing.Point(0, 8)
		Me.TRVMag.Name = "TRVMag"
		Me.TRVMag.Size = New System.Drawing.Size(370, 295)
		Me.TRVMag.TabIndex = 0
		'
		'ImlDArbo
		'
		Me.ImlDArbo.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.ImlDArbo.ImageSize = New System.Drawing.Size(12, 12)
		Me.ImlDArbo.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		'
		'ChkDefaut
		'
		Me.ChkDefaut.BackColor = System.Drawing.SystemColors.Control
		Me.ChkDefaut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkDefaut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkDefaut.Location = New System.Drawing.Point(8, 310)
		Me.ChkDefaut.Name = "ChkDefaut"
		Me.ChkDefaut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkDefaut.Size = New System.Drawing.Size(360, 17)
		Me.ChkDefaut.TabIndex = 1
		Me.ChkDefaut.UseVisualStyleBackColor = False
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA0.Location = New System.Drawing.Point(110, 334)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 2
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'CmdVA1
		'
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA1.Location = New System.Drawing.Point(210, 334)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 3
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'FrmChoixAdrMag
		'
		Me.AcceptButton = Me.CmdVA0
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.CmdVA1
		Me.ClientSize = New System.Drawing.Size(370, 382)
		Me.ControlBox = False
		Me.Controls.Add(Me.TRVMag)
		Me.Controls.Add(Me.ChkDefaut)
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.CmdVA1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmChoixAdrMag"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
