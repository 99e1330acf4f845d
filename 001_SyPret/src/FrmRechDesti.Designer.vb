<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRechDesti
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
	Public WithEvents TRVDesti As System.Windows.Forms.TreeView
	Public WithEvents TRVGroupes As System.Windows.Forms.TreeView
	Public WithEvents FraChoix As System.Windows.Forms.GroupBox
	Public WithEvents RdbChoix0 As System.Windows.Forms.RadioButton
	Public WithEvents RdbChoix1 As System.Windows.Forms.RadioButton
	Public WithEvents RdbChoix2 As System.Windows.Forms.RadioButton
	Public WithEvents RdbChoix3 As System.Windows.Forms.RadioButton
	Public WithEvents RdbChoix4 As System.Windows.Forms.RadioButton
	Public WithEvents FraFiltre As System.Windows.Forms.GroupBox
	Public WithEvents RdbFiltre0 As System.Windows.Forms.RadioButton
	Public WithEvents RdbFiltre1 As System.Windows.Forms.RadioButton
	Public WithEvents TxtChamp As System.Windows.Forms.TextBox
	Public WithEvents LstvResult As System.Windows.Forms.ListView
	Public WithEvents _LstvResult_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvResult_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.TRVDesti = New System.Windows.Forms.TreeView()
		Me.TRVGroupes = New System.Windows.Forms.TreeView()
		Me.FraChoix = New System.Windows.Forms.GroupBox()
		Me.RdbChoix0 = New System.Windows.Forms.RadioButton()
		Me.RdbChoix1 = New System.Windows.Forms.RadioButton()
		Me.RdbChoix2 = New System.Windows.Forms.RadioButton()
		Me.RdbChoix3 = New System.Windows.Forms.RadioButton()
		Me.RdbChoix4 = New System.Windows.Forms.RadioButton()
		Me.FraFiltre = New System.Windows.Forms.GroupBox()
		Me.RdbFiltre0 = New System.Windows.Forms.RadioButton()
		Me.RdbFiltre1 = New System.Windows.Forms.RadioButton()
		Me.TxtChamp = New System.Windows.Forms.TextBox()
		Me.LstvResult = New System.Windows.Forms.ListView()
		Me._LstvResult_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader()
		Me._LstvResult_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader()
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.CmdVA1 = New System.Windows.Forms.Button()
		Me.FraChoix.SuspendLayout()
		Me.FraFiltre.SuspendLayout()
		Me.SuspendLayout()
		'
		'TRVDesti
		'
		Me.TRVDesti.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TRVDesti.HideSelection = False
		Me.TRVDesti.Location = New System.Drawing.Point(8, 8)
		Me.TRVDesti.Name = "TRVDesti"
		Me.TRVDesti.Size = New System.Drawing.Size(360, 400)
		Me.TRVDesti.TabIndex = 4
		'
		'TRVGroupes
		'
		Me.TRVGroupes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TRVGroupes.HideSelection = False
		Me.TRVGroupes.Location = New System.Drawing.Point(8, 8)
		Me.TRVGroupes.Name = "TRVGroupes"
		Me.TRVGroupes.Size = New System.Drawing.Size(360, 400)
		Me.TRVGroupes.TabIndex = 5
		Me.TRVGroupes.Visible = False
		'
		'FraChoix
		'
		Me.FraChoix.BackColor = System.Drawing.SystemColors.Control
		Me.FraChoix.Controls.Add(Me.RdbChoix0)
		Me.FraChoix.Controls.Add(Me.RdbChoix1)
		Me.FraChoix.Controls.Add(Me.RdbChoix2)
		Me.FraChoix.Controls.Add(Me.RdbChoix3)
		Me.FraChoix.Controls.Add(Me.RdbChoix4)
		Me.FraChoix.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraChoix.Location = New System.Drawing.Point(376, 8)
		Me.FraChoix.Name = "FraChoix"
		Me.FraChoix.Size = New System.Drawing.Size(376, 124)
		Me.FraChoix.TabIndex = 3
		Me.FraChoix.TabStop = False
		'
		'RdbChoix0
		'
		Me.RdbChoix0.Checked = True
		Me.RdbChoix0.Location = New System.Drawing.Point(8, 16)
		Me.RdbChoix0.Name = "RdbChoix0"
		Me.RdbChoix0.Size = New System.Drawing.Size(360, 17)
		Me.RdbChoix0.TabIndex = 0
		Me.RdbChoix0.TabStop = True
		Me.RdbChoix0.Text = "Option1"
		'
		'RdbChoix1
		'
		Me.RdbChoix1.Location = New System.Drawing.Point(8, 37)
		Me.RdbChoix1.Name = "RdbChoix1"
		Me.RdbChoix1.Size = New System.Drawing.Size(360, 17)
		Me.RdbChoix1.TabIndex = 1
		Me.RdbChoix1.Text = "Option1"
		'
		'RdbChoix2
		'
		Me.RdbChoix2.Location = New System.Drawing.Point(8, 58)
		Me.RdbChoix2.Name = "RdbChoix2"
		Me.RdbChoix2.Size = New System.Drawing.Size(360, 17)
		Me.RdbChoix2.TabIndex = 2
		Me.RdbChoix2.Text = "Option1"
		'
		'RdbChoix3
		'
		Me.RdbChoix3.Location = New System.Drawing.Point(8, 79)
		Me.RdbChoix3.Name = "RdbChoix3"
		Me.RdbChoix3.Size = New System.Drawing.Size(360, 17)
		Me.RdbChoix3.TabIndex = 3
		Me.RdbChoix3.Text = "Option1"
		'
		'RdbChoix4
		'
		Me.RdbChoix4.Location = New System.Drawing.Point(8, 100)
		Me.RdbChoix4.Name = "RdbChoix4"
		Me.RdbChoix4.Size = New System.Drawing.Size(360, 17)
		Me.RdbChoix4.TabIndex = 4
		Me.RdbChoix4.Text = "Option1"
		'
		'FraFiltre
		'
		Me.FraFiltre.BackColor = System.Drawing.SystemColors.Control
		Me.FraFiltre.Controls.Add(Me.TxtChamp)
		Me.FraFiltre.Controls.Add(Me.RdbFiltre0)
		Me.FraFiltre.Controls.Add(Me.RdbFiltre1)
		Me.FraFiltre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraFiltre.Location = New System.Drawing.Point(376, 136)
		Me.FraFiltre.Name = "FraFiltre"
		Me.FraFiltre.Size = New System.Drawing.Size(376, 68)
		Me.FraFiltre.TabIndex = 0
		Me.FraFiltre.TabStop = False
		'
		'TxtChamp
		'
		Me.TxtChamp.Location = New System.Drawing.Point(8, 16)
		Me.TxtChamp.MaxLength = 255
		Me.TxtChamp.Name = "TxtChamp"
		Me.TxtChamp.Size = New System.Drawing.Size(360, 20)
		Me.TxtChamp.TabIndex = 0
		'
		'RdbFiltre0
		'
		Me.RdbFiltre0.Checked = True
		Me.RdbFiltre0.Location = New System.Drawing.Point(8, 42)
		Me.RdbFiltre0.Name = "RdbFiltre0"
		Me.RdbFiltre0.Size = New System.Drawing.Size(170, 17)
		Me.RdbFiltre0.TabIndex = 1
		Me.RdbFiltre0.TabStop = True
		Me.RdbFiltre0.Text = "Option1"
		'
		'RdbFiltre1
		'
		Me.RdbFiltre1.Location = New System.Drawing.Point(190, 42)
		Me.RdbFiltre1.Name = "RdbFiltre1"
		Me.RdbFiltre1.Size = New System.Drawing.Size(170, 17)
		Me.RdbFiltre1.TabIndex = 2
		Me.RdbFiltre1.Text = "Option1"
		'
		'LstvResult
		'
		Me.LstvResult.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LstvResult_ColumnHeader_1, Me._LstvResult_ColumnHeader_2})
		Me.LstvResult.FullRowSelect = True
		Me.LstvResult.HideSelection = False
		Me.LstvResult.Location = New System.Drawing.Point(376, 210)
		Me.LstvResult.MultiSelect = False
		Me.LstvResult.Name = "LstvResult"
		Me.LstvResult.Size = New System.Drawing.Size(376, 198)
		Me.LstvResult.TabIndex = 1
		Me.LstvResult.UseCompatibleStateImageBehavior = False
		Me.LstvResult.View = System.Windows.Forms.View.Details
		'
		'_LstvResult_ColumnHeader_1
		'
		Me._LstvResult_ColumnHeader_1.Width = 120
		'
		'_LstvResult_ColumnHeader_2
		'
		Me._LstvResult_ColumnHeader_2.Width = 250
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Location = New System.Drawing.Point(600, 414)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 6
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'CmdVA1
		'
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Location = New System.Drawing.Point(680, 414)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 7
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'FrmRechDesti
		'
		Me.AcceptButton = Me.CmdVA0
		Me.CancelButton = Me.CmdVA1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(760, 462)
		Me.ControlBox = False
		Me.Controls.Add(Me.FraFiltre)
		Me.Controls.Add(Me.LstvResult)
		Me.Controls.Add(Me.FraChoix)
		Me.Controls.Add(Me.TRVDesti)
		Me.Controls.Add(Me.TRVGroupes)
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.CmdVA1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmRechDesti"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraChoix.ResumeLayout(False)
		Me.FraFiltre.ResumeLayout(False)
		Me.FraFiltre.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
