<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCreaAdrBS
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
	Public WithEvents CmdVa0 As System.Windows.Forms.Button
	Public WithEvents CmdVa1 As System.Windows.Forms.Button
	Public WithEvents TxtAdrBS6 As System.Windows.Forms.TextBox
	Public WithEvents TxtAdrBS3 As System.Windows.Forms.TextBox
	Public WithEvents TxtAdrBS5 As System.Windows.Forms.TextBox
	Public WithEvents TxtAdrBS4 As System.Windows.Forms.TextBox
	Public WithEvents TxtAdrBS0 As System.Windows.Forms.TextBox
	Public WithEvents TxtAdrBS1 As System.Windows.Forms.TextBox
	Public WithEvents TxtAdrBS2 As System.Windows.Forms.TextBox
	Public WithEvents _TlbFonctions_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbFonctions_Button2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbFonctions_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbFonctions_Button4 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbFonctions_Button5 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFonctions As System.Windows.Forms.ToolStrip
	Public WithEvents lblAdrBS4 As System.Windows.Forms.Label
	Public WithEvents lblAdrBS3 As System.Windows.Forms.Label
	Public WithEvents lblAdrBS2 As System.Windows.Forms.Label
	Public WithEvents lblAdrBS0 As System.Windows.Forms.Label
	Public WithEvents lblAdrBS1 As System.Windows.Forms.Label
	Public WithEvents FraPret As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.CmdVa0 = New System.Windows.Forms.Button
		Me.CmdVa1 = New System.Windows.Forms.Button
		Me.FraPret = New System.Windows.Forms.GroupBox
		Me.TxtDateRetDem = New System.Windows.Forms.TextBox
		Me.LblRetDem = New System.Windows.Forms.Label
		Me.TxtDateDepDem = New System.Windows.Forms.TextBox
		Me.LblSortDem = New System.Windows.Forms.Label
		Me.TxtCout = New System.Windows.Forms.TextBox
		Me.LblLigne3 = New System.Windows.Forms.Label
		Me.C1FGLignes = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.TxtAdrBS7 = New System.Windows.Forms.TextBox
		Me.lblAdrBS5 = New System.Windows.Forms.Label
		Me.TxtAdrBS6 = New System.Windows.Forms.TextBox
		Me.TxtAdrBS3 = New System.Windows.Forms.TextBox
		Me.TxtAdrBS5 = New System.Windows.Forms.TextBox
		Me.TxtAdrBS4 = New System.Windows.Forms.TextBox
		Me.TxtAdrBS0 = New System.Windows.Forms.TextBox
		Me.TxtAdrBS1 = New System.Windows.Forms.TextBox
		Me.TxtAdrBS2 = New System.Windows.Forms.TextBox
		Me.TlbFonctions = New System.Windows.Forms.ToolStrip
		Me._TlbFonctions_Button1 = New System.Windows.Forms.ToolStripButton
		Me._TlbFonctions_Button2 = New System.Windows.Forms.ToolStripSeparator
		Me._TlbFonctions_Button3 = New System.Windows.Forms.ToolStripButton
		Me._TlbFonctions_Button4 = New System.Windows.Forms.ToolStripSeparator
		Me._TlbFonctions_Button5 = New System.Windows.Forms.ToolStripButton
		Me.lblAdrBS4 = New System.Windows.Forms.Label
		Me.lblAdrBS3 = New System.Windows.Forms.Label
		Me.lblAdrBS2 = New System.Windows.Forms.Label
		Me.lblAdrBS0 = New System.Windows.Forms.Label
		Me.lblAdrBS1 = New System.Windows.Forms.Label
		Me.FraPret.SuspendLayout()
		CType(Me.C1FGLignes, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TlbFonctions.SuspendLayout()
		Me.SuspendLayout()
		Me.CmdVa0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVa0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVa0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVa0.Location = New System.Drawing.Point(299, 427)
		Me.CmdVa0.Name = "CmdVa0"
		Me.CmdVa0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVa0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVa0.TabIndex = 31
		Me.CmdVa0.UseVisualStyleBackColor = False
		Me.CmdVa1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVa1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVa1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVa1.Location = New System.Drawing.Point(435, 427)
		Me.CmdVa1.Name = "CmdVa1"
		Me.CmdVa1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVa1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVa1.TabIndex = 32
		Me.CmdVa1.UseVisualStyleBackColor = False
		Me.FraPret.BackColor = System.Drawing.SystemColors.Control
		Me.FraPret.Controls.Add(Me.TxtDateRetDem)
		Me.FraPret.Controls.Add(Me.LblRetDem)
		Me.FraPret.Controls.Add(Me.TxtDateDepDem)
		Me.FraPret.Controls.Add(Me.LblSortDem)
		Me.FraPret.Controls.Add(Me.TxtCout)
		Me.FraPret.Controls.Add(Me.LblLigne3)
		Me.FraPret.Controls.Add(Me.C1FGLignes)
		Me.FraPret.Controls.Add(Me.TxtAdrBS7)
		Me.FraPret.Controls.Add(Me.lblAdrBS5)
		Me.FraPret.Controls.Add(Me.TxtAdrBS6)
		Me.FraPret.Controls.Add(Me.TxtAdrBS3)
		Me.FraPret.Controls.Add(Me.TxtAdrBS5)
		Me.FraPret.Controls.Add(Me.TxtAdrBS4)
		Me.FraPret.Controls.Add(Me.TxtAdrBS0)
		Me.FraPret.Controls.Add(Me.TxtAdrBS1)
		Me.FraPret.Controls.Add(Me.TxtAdrBS2)
		Me.FraPret.Controls.Add(Me.TlbFonctions)
		Me.FraPret.Controls.Add(Me.lblAdrBS4)
		Me.FraPret.Controls.Add(Me.lblAdrBS3)
		Me.FraPret.Controls.Add(Me.lblAdrBS2)
		Me.FraPret.Controls.Add(Me.lblAdrBS0)
		Me.FraPret.Controls.Add(Me.lblAdrBS1)
		Me.FraPret.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraPret.Location = New System.Drawing.Point(8, 8)
		Me.FraPret.Name = "FraPret"
		Me.FraPret.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraPret.Size = New System.Drawing.Size(768, 413)
		Me.FraPret.TabIndex = 3
		Me.FraPret.TabStop = False
		Me.TxtDateRetDem.AcceptsReturn = True
		Me.TxtDateRetDem.BackColor = System.Drawing.SystemColors.Window
		Me.TxtDateRetDem.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtDateRetDem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtDateRetDem.Location = New System.Drawing.Point(406, 107)
		Me.TxtDateRetDem.MaxLength = 255
		Me.TxtDateRetDem.Name = "TxtDateRetDem"
		Me.TxtDateRetDem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtDateRetDem.Size = New System.Drawing.Size(76, 20)
		Me.TxtDateRetDem.TabIndex = 14
		Me.TxtDateRetDem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.LblRetDem.BackColor = System.Drawing.Color.Transparent
		Me.LblRetDem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblRetDem.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblRetDem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblRetDem.Location = New System.Drawing.Point(255, 107)
		Me.LblRetDem.Name = "LblRetDem"
		Me.LblRetDem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblRetDem.Size = New System.Drawing.Size(145, 17)
		Me.LblRetDem.TabIndex = 98
		Me.LblRetDem.Text = "Label1"
		Me.LblRetDem.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.TxtDateDepDem.AcceptsReturn = True
		Me.TxtDateDepDem.BackColor = System.Drawing.SystemColors.Window
		Me.TxtDateDepDem.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtDateDepDem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtDateDepDem.Location = New System.Drawing.Point(159, 107)
		Me.TxtDateDepDem.MaxLength = 255
		Me.TxtDateDepDem.Name = "TxtDateDepDem"
		Me.TxtDateDepDem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtDateDepDem.Size = New System.Drawing.Size(76, 20)
		Me.TxtDateDepDem.TabIndex = 13
		Me.TxtDateDepDem.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.LblSortDem.BackColor = System.Drawing.Color.Transparent
		Me.LblSortDem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblSortDem.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblSortDem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblSortDem.Location = New System.Drawing.Point(8, 106)
		Me.LblSortDem.Name = "LblSortDem"
		Me.LblSortDem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblSortDem.Size = New System.Drawing.Size(145, 17)
		Me.LblSortDem.TabIndex = 97
		Me.LblSortDem.Text = "Label1"
		Me.LblSortDem.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.TxtCout.AcceptsReturn = True
		Me.TxtCout.BackColor = System.Drawing.SystemColors.Window
		Me.TxtCout.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtCout.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtCout.Location = New System.Drawing.Point(525, 78)
		Me.TxtCout.MaxLength = 255
		Me.TxtCout.Name = "TxtCout"
		Me.TxtCout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtCout.Size = New System.Drawing.Size(66, 20)
		Me.TxtCout.TabIndex = 12
		Me.TxtCout.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.LblLigne3.BackColor = System.Drawing.Color.Transparent
		Me.LblLigne3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblLigne3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblLigne3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblLigne3.Location = New System.Drawing.Point(382, 80)
		Me.LblLigne3.Name = "LblLigne3"
		Me.LblLigne3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblLigne3.Size = New System.Drawing.Size(137, 17)
		Me.LblLigne3.TabIndex = 95
		Me.LblLigne3.Text = "Label1"
		Me.LblLigne3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.C1FGLignes.AutoResize = True
		Me.C1FGLignes.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
		Me.C1FGLignes.ColumnInfo = "4,0,0,0,0,95,Columns:0{Width:159;}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Style:""TextAlign" & _
			":RightCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Style:""TextAlign:CenterCenter;"";}" & Global.Microsoft.VisualBasic.ChrW(9) & ""
		Me.C1FGLignes.Location = New System.Drawing.Point(8, 238)
		Me.C1FGLignes.Name = "C1FGLignes"
		Me.C1FGLignes.Rows.Count = 1
		Me.C1FGLignes.Rows.DefaultSize = 19
		Me.C1FGLignes.Size = New System.Drawing.Size(519, 131)
		Me.C1FGLignes.TabIndex = 17
		Me.TxtAdrBS7.AcceptsReturn = True
		Me.TxtAdrBS7.BackColor = System.Drawing.SystemColors.Window
		Me.TxtAdrBS7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtAdrBS7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtAdrBS7.Location = New System.Drawing.Point(143, 159)
		Me.TxtAdrBS7.MaxLength = 255
		Me.TxtAdrBS7.Multiline = True
		Me.TxtAdrBS7.Name = "TxtAdrBS7"
		Me.TxtAdrBS7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtAdrBS7.Size = New System.Drawing.Size(618, 74)
		Me.TxtAdrBS7.TabIndex = 16
		Me.lblAdrBS5.BackColor = System.Drawing.Color.Transparent
		Me.lblAdrBS5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAdrBS5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAdrBS5.ForeColor = System.Drawing.Color.Black
		Me.lblAdrBS5.Location = New System.Drawing.Point(8, 161)
		Me.lblAdrBS5.Name = "lblAdrBS5"
		Me.lblAdrBS5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAdrBS5.Size = New System.Drawing.Size(129, 17)
		Me.lblAdrBS5.TabIndex = 17
		Me.lblAdrBS5.Text = "Label1"
		Me.lblAdrBS5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.TxtAdrBS6.AcceptsReturn = True
		Me.TxtAdrBS6.BackColor = System.Drawing.SystemColors.Window
		Me.TxtAdrBS6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtAdrBS6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtAdrBS6.Location = New System.Drawing.Point(143, 133)
		Me.TxtAdrBS6.MaxLength = 255
		Me.TxtAdrBS6.Name = "TxtAdrBS6"
		Me.TxtAdrBS6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtAdrBS6.Size = New System.Drawing.Size(617, 20)
		Me.TxtAdrBS6.TabIndex = 15
		Me.TxtAdrBS3.AcceptsReturn = True
		Me.TxtAdrBS3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtAdrBS3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtAdrBS3.Enabled = False
		Me.TxtAdrBS3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtAdrBS3.Location = New System.Drawing.Point(304, 40)
		Me.TxtAdrBS3.MaxLength = 255
		Me.TxtAdrBS3.Name = "TxtAdrBS3"
		Me.TxtAdrBS3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtAdrBS3.Size = New System.Drawing.Size(457, 20)
		Me.TxtAdrBS3.TabIndex = 14
		Me.TxtAdrBS5.AcceptsReturn = True
		Me.TxtAdrBS5.BackColor = System.Drawing.SystemColors.Window
		Me.TxtAdrBS5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtAdrBS5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtAdrBS5.Location = New System.Drawing.Point(296, 80)
		Me.TxtAdrBS5.MaxLength = 255
		Me.TxtAdrBS5.Name = "TxtAdrBS5"
		Me.TxtAdrBS5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtAdrBS5.Size = New System.Drawing.Size(65, 20)
		Me.TxtAdrBS5.TabIndex = 11
		Me.TxtAdrBS4.AcceptsReturn = True
		Me.TxtAdrBS4.BackColor = System.Drawing.SystemColors.Window
		Me.TxtAdrBS4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtAdrBS4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtAdrBS4.Location = New System.Drawing.Point(112, 80)
		Me.TxtAdrBS4.MaxLength = 255
		Me.TxtAdrBS4.Name = "TxtAdrBS4"
		Me.TxtAdrBS4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtAdrBS4.Size = New System.Drawing.Size(41, 20)
		Me.TxtAdrBS4.TabIndex = 10
		Me.TxtAdrBS0.AcceptsReturn = True
		Me.TxtAdrBS0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtAdrBS0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtAdrBS0.Enabled = False
		Me.TxtAdrBS0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtAdrBS0.Location = New System.Drawing.Point(112, 16)
		Me.TxtAdrBS0.MaxLength = 50
		Me.TxtAdrBS0.Name = "TxtAdrBS0"
		Me.TxtAdrBS0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtAdrBS0.Size = New System.Drawing.Size(185, 20)
		Me.TxtAdrBS0.TabIndex = 0
		Me.TxtAdrBS0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.TxtAdrBS1.AcceptsReturn = True
		Me.TxtAdrBS1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtAdrBS1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtAdrBS1.Enabled = False
		Me.TxtAdrBS1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtAdrBS1.Location = New System.Drawing.Point(304, 16)
		Me.TxtAdrBS1.MaxLength = 255
		Me.TxtAdrBS1.Name = "TxtAdrBS1"
		Me.TxtAdrBS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtAdrBS1.Size = New System.Drawing.Size(457, 20)
		Me.TxtAdrBS1.TabIndex = 1
		Me.TxtAdrBS2.AcceptsReturn = True
		Me.TxtAdrBS2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtAdrBS2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtAdrBS2.Enabled = False
		Me.TxtAdrBS2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtAdrBS2.Location = New System.Drawing.Point(112, 40)
		Me.TxtAdrBS2.MaxLength = 0
		Me.TxtAdrBS2.Multiline = True
		Me.TxtAdrBS2.Name = "TxtAdrBS2"
		Me.TxtAdrBS2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtAdrBS2.Size = New System.Drawing.Size(185, 19)
		Me.TxtAdrBS2.TabIndex = 2
		Me.TlbFonctions.Dock = System.Windows.Forms.DockStyle.None
		Me.TlbFonctions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbFonctions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbFonctions_Button1, Me._TlbFonctions_Button2, Me._TlbFonctions_Button3, Me._TlbFonctions_Button4, Me._TlbFonctions_Button5})
		Me.TlbFonctions.Location = New System.Drawing.Point(8, 372)
		Me.TlbFonctions.Name = "TlbFonctions"
		Me.TlbFonctions.Size = New System.Drawing.Size(84, 25)
		Me.TlbFonctions.TabIndex = 18
		Me._TlbFonctions_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbFonctions_Button1.Name = "_TlbFonctions_Button1"
		Me._TlbFonctions_Button1.Size = New System.Drawing.Size(23, 22)
		Me._TlbFonctions_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me._TlbFonctions_Button2.Name = "_TlbFonctions_Button2"
		Me._TlbFonctions_Button2.Size = New System.Drawing.Size(6, 25)
		Me._TlbFonctions_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbFonctions_Button3.Name = "_TlbFonctions_Button3"
		Me._TlbFonctions_Button3.Size = New System.Drawing.Size(23, 22)
		Me._TlbFonctions_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me._TlbFonctions_Button4.Name = "_TlbFonctions_Button4"
		Me._TlbFonctions_Button4.Size = New System.Drawing.Size(6, 25)
		Me._TlbFonctions_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbFonctions_Button5.Name = "_TlbFonctions_Button5"
		Me._TlbFonctions_Button5.Size = New System.Drawing.Size(23, 22)
		Me._TlbFonctions_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.lblAdrBS4.BackColor = System.Drawing.Color.Transparent
		Me.lblAdrBS4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAdrBS4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAdrBS4.ForeColor = System.Drawing.Color.Black
		Me.lblAdrBS4.Location = New System.Drawing.Point(8, 135)
		Me.lblAdrBS4.Name = "lblAdrBS4"
		Me.lblAdrBS4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAdrBS4.Size = New System.Drawing.Size(129, 17)
		Me.lblAdrBS4.TabIndex = 15
		Me.lblAdrBS4.Text = "Label1"
		Me.lblAdrBS4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblAdrBS3.BackColor = System.Drawing.Color.Transparent
		Me.lblAdrBS3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAdrBS3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAdrBS3.ForeColor = System.Drawing.Color.Black
		Me.lblAdrBS3.Location = New System.Drawing.Point(168, 80)
		Me.lblAdrBS3.Name = "lblAdrBS3"
		Me.lblAdrBS3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAdrBS3.Size = New System.Drawing.Size(121, 17)
		Me.lblAdrBS3.TabIndex = 10
		Me.lblAdrBS3.Text = "Label1"
		Me.lblAdrBS3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblAdrBS2.BackColor = System.Drawing.Color.Transparent
		Me.lblAdrBS2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAdrBS2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAdrBS2.ForeColor = System.Drawing.Color.Black
		Me.lblAdrBS2.Location = New System.Drawing.Point(8, 80)
		Me.lblAdrBS2.Name = "lblAdrBS2"
		Me.lblAdrBS2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAdrBS2.Size = New System.Drawing.Size(97, 17)
		Me.lblAdrBS2.TabIndex = 8
		Me.lblAdrBS2.Text = "Label1"
		Me.lblAdrBS2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblAdrBS0.BackColor = System.Drawing.Color.Transparent
		Me.lblAdrBS0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAdrBS0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAdrBS0.ForeColor = System.Drawing.Color.Black
		Me.lblAdrBS0.Location = New System.Drawing.Point(8, 16)
		Me.lblAdrBS0.Name = "lblAdrBS0"
		Me.lblAdrBS0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAdrBS0.Size = New System.Drawing.Size(97, 17)
		Me.lblAdrBS0.TabIndex = 5
		Me.lblAdrBS0.Text = "Label1"
		Me.lblAdrBS0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblAdrBS1.BackColor = System.Drawing.Color.Transparent
		Me.lblAdrBS1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAdrBS1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAdrBS1.ForeColor = System.Drawing.Color.Black
		Me.lblAdrBS1.Location = New System.Drawing.Point(8, 40)
		Me.lblAdrBS1.Name = "lblAdrBS1"
		Me.lblAdrBS1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAdrBS1.Size = New System.Drawing.Size(97, 17)
		Me.lblAdrBS1.TabIndex = 4
		Me.lblAdrBS1.Text = "Label1"
		Me.lblAdrBS1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(783, 474)
		Me.ControlBox = False
		Me.Controls.Add(Me.CmdVa0)
		Me.Controls.Add(Me.CmdVa1)
		Me.Controls.Add(Me.FraPret)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(1, 1)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmCreaAdrBS"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraPret.ResumeLayout(False)
		Me.FraPret.PerformLayout()
		CType(Me.C1FGLignes, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TlbFonctions.ResumeLayout(False)
		Me.TlbFonctions.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents TxtAdrBS7 As System.Windows.Forms.TextBox
	Public WithEvents lblAdrBS5 As System.Windows.Forms.Label
	Friend WithEvents C1FGLignes As C1.Win.C1FlexGrid.C1FlexGrid
	Public WithEvents TxtCout As System.Windows.Forms.TextBox
	Public WithEvents LblLigne3 As System.Windows.Forms.Label
	Public WithEvents LblSortDem As System.Windows.Forms.Label
	Public WithEvents TxtDateDepDem As System.Windows.Forms.TextBox
	Public WithEvents TxtDateRetDem As System.Windows.Forms.TextBox
	Public WithEvents LblRetDem As System.Windows.Forms.Label
#End Region
End Class
