<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChoixDArbo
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
    Public WithEvents RdbChoix2 As System.Windows.Forms.RadioButton
    Public WithEvents RdbChoix1 As System.Windows.Forms.RadioButton
    Public WithEvents RdbChoix0 As System.Windows.Forms.RadioButton
    Public WithEvents FraChoix As System.Windows.Forms.GroupBox
    Public WithEvents ImlDArbo As System.Windows.Forms.ImageList
    Public WithEvents CmdVA0 As System.Windows.Forms.Button
    Public WithEvents CmdVA1 As System.Windows.Forms.Button
    Public WithEvents TRVDArbo As System.Windows.Forms.TreeView
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.FraChoix = New System.Windows.Forms.GroupBox()
		Me.RdbChoix2 = New System.Windows.Forms.RadioButton()
		Me.RdbChoix1 = New System.Windows.Forms.RadioButton()
		Me.RdbChoix0 = New System.Windows.Forms.RadioButton()
		Me.ImlDArbo = New System.Windows.Forms.ImageList(Me.components)
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.CmdVA1 = New System.Windows.Forms.Button()
		Me.TRVDArbo = New System.Windows.Forms.TreeView()
		Me.FraChoix.SuspendLayout()
		Me.SuspendLayout()
		'
		'FraChoix
		'
		Me.FraChoix.BackColor = System.Drawing.SystemColors.Control
		Me.FraChoix.Controls.Add(Me.RdbChoix2)
		Me.FraChoix.Controls.Add(Me.RdbChoix1)
		Me.FraChoix.Controls.Add(Me.RdbChoix0)
		Me.FraChoix.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraChoix.Location = New System.Drawing.Point(322, 8)
		Me.FraChoix.Name = "FraChoix"
		Me.FraChoix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraChoix.Size = New System.Drawing.Size(393, 105)
		Me.FraChoix.TabIndex = 3
		Me.FraChoix.TabStop = False
		'
		'RdbChoix2
		'
		Me.RdbChoix2.BackColor = System.Drawing.SystemColors.Control
		Me.RdbChoix2.Cursor = System.Windows.Forms.Cursors.Default
		Me.RdbChoix2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RdbChoix2.Location = New System.Drawing.Point(8, 80)
		Me.RdbChoix2.Name = "RdbChoix2"
		Me.RdbChoix2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RdbChoix2.Size = New System.Drawing.Size(369, 17)
		Me.RdbChoix2.TabIndex = 6
		Me.RdbChoix2.TabStop = True
		Me.RdbChoix2.Text = "Option1"
		Me.RdbChoix2.UseVisualStyleBackColor = False
		'
		'RdbChoix1
		'
		Me.RdbChoix1.BackColor = System.Drawing.SystemColors.Control
		Me.RdbChoix1.Cursor = System.Windows.Forms.Cursors.Default
		Me.RdbChoix1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RdbChoix1.Location = New System.Drawing.Point(8, 48)
		Me.RdbChoix1.Name = "RdbChoix1"
		Me.RdbChoix1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RdbChoix1.Size = New System.Drawing.Size(361, 17)
		Me.RdbChoix1.TabIndex = 5
		Me.RdbChoix1.TabStop = True
		Me.RdbChoix1.Text = "Option1"
		Me.RdbChoix1.UseVisualStyleBackColor = False
		'
		'RdbChoix0
		'
		Me.RdbChoix0.BackColor = System.Drawing.SystemColors.Control
		Me.RdbChoix0.Checked = True
		Me.RdbChoix0.Cursor = System.Windows.Forms.Cursors.Default
		Me.RdbChoix0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RdbChoix0.Location = New System.Drawing.Point(8, 16)
		Me.RdbChoix0.Name = "RdbChoix0"
		Me.RdbChoix0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RdbChoix0.Size = New System.Drawing.Size(369, 17)
		Me.RdbChoix0.TabIndex = 4
		Me.RdbChoix0.TabStop = True
		Me.RdbChoix0.Text = "Option1"
		Me.RdbChoix0.UseVisualStyleBackColor = False
		'
		'ImlDArbo
		'
		Me.ImlDArbo.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.ImlDArbo.ImageSize = New System.Drawing.Size(12, 12)
		Me.ImlDArbo.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA0.Location = New System.Drawing.Point(450, 241)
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
		Me.CmdVA1.Location = New System.Drawing.Point(529, 241)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 1
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'TRVDArbo
		'
		Me.TRVDArbo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TRVDArbo.HideSelection = False
		Me.TRVDArbo.Indent = 24
		Me.TRVDArbo.Location = New System.Drawing.Point(0, 8)
		Me.TRVDArbo.Name = "TRVDArbo"
		Me.TRVDArbo.ShowPlusMinus = False
		Me.TRVDArbo.ShowRootLines = False
		Me.TRVDArbo.Size = New System.Drawing.Size(316, 295)
		Me.TRVDArbo.TabIndex = 0
		'
		'FrmChoixDArbo
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(721, 306)
		Me.ControlBox = False
		Me.Controls.Add(Me.FraChoix)
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.CmdVA1)
		Me.Controls.Add(Me.TRVDArbo)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(1, 1)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmChoixDArbo"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraChoix.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
