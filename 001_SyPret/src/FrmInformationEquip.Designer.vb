<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInformationEquip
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
	Public WithEvents TxtEquip2 As System.Windows.Forms.TextBox
	Public WithEvents TxtEquip8 As System.Windows.Forms.TextBox
	Public WithEvents TxtEquip9 As System.Windows.Forms.TextBox
	Public WithEvents TxtEquip6 As System.Windows.Forms.TextBox
	Public WithEvents TxtEquip7 As System.Windows.Forms.TextBox
	Public WithEvents TxtEquip1 As System.Windows.Forms.TextBox
	Public WithEvents TxtEquip3 As System.Windows.Forms.TextBox
	Public WithEvents TxtEquip4 As System.Windows.Forms.TextBox
	Public WithEvents TxtEquip5 As System.Windows.Forms.TextBox
	Public WithEvents LblEquip2 As System.Windows.Forms.Label
	Public WithEvents LblEquip7 As System.Windows.Forms.Label
	Public WithEvents LblEquip8 As System.Windows.Forms.Label
	Public WithEvents LblEquip5 As System.Windows.Forms.Label
	Public WithEvents LblEquip6 As System.Windows.Forms.Label
	Public WithEvents LblEquip1 As System.Windows.Forms.Label
	Public WithEvents LblEquip3 As System.Windows.Forms.Label
	Public WithEvents LblEquip4 As System.Windows.Forms.Label
	Public WithEvents FraEquip0 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.FraEquip0 = New System.Windows.Forms.GroupBox
		Me.lblArbo = New System.Windows.Forms.Label
		Me.ImgEmpr = New System.Windows.Forms.PictureBox
		Me.TxtEquip11 = New System.Windows.Forms.TextBox
		Me.TxtEquip10 = New System.Windows.Forms.TextBox
		Me.LblEquip10 = New System.Windows.Forms.Label
		Me.LblEquip9 = New System.Windows.Forms.Label
		Me.ChkIntExt = New System.Windows.Forms.CheckBox
		Me.ChkUtilisable = New System.Windows.Forms.CheckBox
		Me.TxtEquip2 = New System.Windows.Forms.TextBox
		Me.TxtEquip8 = New System.Windows.Forms.TextBox
		Me.TxtEquip9 = New System.Windows.Forms.TextBox
		Me.TxtEquip6 = New System.Windows.Forms.TextBox
		Me.TxtEquip7 = New System.Windows.Forms.TextBox
		Me.TxtEquip1 = New System.Windows.Forms.TextBox
		Me.TxtEquip3 = New System.Windows.Forms.TextBox
		Me.TxtEquip4 = New System.Windows.Forms.TextBox
		Me.TxtEquip5 = New System.Windows.Forms.TextBox
		Me.LblEquip2 = New System.Windows.Forms.Label
		Me.LblEquip7 = New System.Windows.Forms.Label
		Me.LblEquip8 = New System.Windows.Forms.Label
		Me.LblEquip5 = New System.Windows.Forms.Label
		Me.LblEquip6 = New System.Windows.Forms.Label
		Me.LblEquip1 = New System.Windows.Forms.Label
		Me.LblEquip3 = New System.Windows.Forms.Label
		Me.LblEquip4 = New System.Windows.Forms.Label
		Me.TlbEquip = New System.Windows.Forms.ToolStrip
		Me._TlbEquip_Button1 = New System.Windows.Forms.ToolStripButton
		Me._TlbEquip_Button2 = New System.Windows.Forms.ToolStripSeparator
		Me._TlbEquip_Button3 = New System.Windows.Forms.ToolStripButton
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.TabPage5 = New System.Windows.Forms.TabPage
		Me.C1FGPrets = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.lblHabil = New System.Windows.Forms.Label
		Me.txthabil = New System.Windows.Forms.TextBox
		Me.FraEquip0.SuspendLayout()
		CType(Me.ImgEmpr, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TlbEquip.SuspendLayout()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage5.SuspendLayout()
		CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'FraEquip0
		'
		Me.FraEquip0.BackColor = System.Drawing.SystemColors.Control
		Me.FraEquip0.Controls.Add(Me.txthabil)
		Me.FraEquip0.Controls.Add(Me.lblHabil)
		Me.FraEquip0.Controls.Add(Me.lblArbo)
		Me.FraEquip0.Controls.Add(Me.ImgEmpr)
		Me.FraEquip0.Controls.Add(Me.TxtEquip11)
		Me.FraEquip0.Controls.Add(Me.TxtEquip10)
		Me.FraEquip0.Controls.Add(Me.LblEquip10)
		Me.FraEquip0.Controls.Add(Me.LblEquip9)
		Me.FraEquip0.Controls.Add(Me.ChkIntExt)
		Me.FraEquip0.Controls.Add(Me.ChkUtilisable)
		Me.FraEquip0.Controls.Add(Me.TxtEquip2)
		Me.FraEquip0.Controls.Add(Me.TxtEquip8)
		Me.FraEquip0.Controls.Add(Me.TxtEquip9)
		Me.FraEquip0.Controls.Add(Me.TxtEquip6)
		Me.FraEquip0.Controls.Add(Me.TxtEquip7)
		Me.FraEquip0.Controls.Add(Me.TxtEquip1)
		Me.FraEquip0.Controls.Add(Me.TxtEquip3)
		Me.FraEquip0.Controls.Add(Me.TxtEquip4)
		Me.FraEquip0.Controls.Add(Me.TxtEquip5)
		Me.FraEquip0.Controls.Add(Me.LblEquip2)
		Me.FraEquip0.Controls.Add(Me.LblEquip7)
		Me.FraEquip0.Controls.Add(Me.LblEquip8)
		Me.FraEquip0.Controls.Add(Me.LblEquip5)
		Me.FraEquip0.Controls.Add(Me.LblEquip6)
		Me.FraEquip0.Controls.Add(Me.LblEquip1)
		Me.FraEquip0.Controls.Add(Me.LblEquip3)
		Me.FraEquip0.Controls.Add(Me.LblEquip4)
		Me.FraEquip0.Enabled = False
		Me.FraEquip0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraEquip0.Location = New System.Drawing.Point(0, 0)
		Me.FraEquip0.Name = "FraEquip0"
		Me.FraEquip0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraEquip0.Size = New System.Drawing.Size(577, 409)
		Me.FraEquip0.TabIndex = 2
		Me.FraEquip0.TabStop = False
		'
		'lblArbo
		'
		Me.lblArbo.BackColor = System.Drawing.Color.Transparent
		Me.lblArbo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblArbo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblArbo.Location = New System.Drawing.Point(10, 16)
		Me.lblArbo.Name = "lblArbo"
		Me.lblArbo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblArbo.Size = New System.Drawing.Size(561, 17)
		Me.lblArbo.TabIndex = 54
		Me.lblArbo.Text = "Label1"
		Me.lblArbo.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'ImgEmpr
		'
		Me.ImgEmpr.Location = New System.Drawing.Point(417, 202)
		Me.ImgEmpr.Name = "ImgEmpr"
		Me.ImgEmpr.Size = New System.Drawing.Size(154, 144)
		Me.ImgEmpr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.ImgEmpr.TabIndex = 53
		Me.ImgEmpr.TabStop = False
		'
		'TxtEquip11
		'
		Me.TxtEquip11.AcceptsReturn = True
		Me.TxtEquip11.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEquip11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEquip11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEquip11.Location = New System.Drawing.Point(146, 355)
		Me.TxtEquip11.MaxLength = 255
		Me.TxtEquip11.Name = "TxtEquip11"
		Me.TxtEquip11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEquip11.Size = New System.Drawing.Size(425, 20)
		Me.TxtEquip11.TabIndex = 52
		'
		'TxtEquip10
		'
		Me.TxtEquip10.AcceptsReturn = True
		Me.TxtEquip10.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEquip10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEquip10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEquip10.Location = New System.Drawing.Point(146, 329)
		Me.TxtEquip10.MaxLength = 255
		Me.TxtEquip10.Name = "TxtEquip10"
		Me.TxtEquip10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEquip10.Size = New System.Drawing.Size(265, 20)
		Me.TxtEquip10.TabIndex = 51
		'
		'LblEquip10
		'
		Me.LblEquip10.BackColor = System.Drawing.Color.Transparent
		Me.LblEquip10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEquip10.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquip10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEquip10.Location = New System.Drawing.Point(10, 355)
		Me.LblEquip10.Name = "LblEquip10"
		Me.LblEquip10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquip10.Size = New System.Drawing.Size(129, 17)
		Me.LblEquip10.TabIndex = 50
		Me.LblEquip10.Text = "Label2"
		Me.LblEquip10.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEquip9
		'
		Me.LblEquip9.BackColor = System.Drawing.Color.Transparent
		Me.LblEquip9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEquip9.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquip9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEquip9.Location = New System.Drawing.Point(10, 329)
		Me.LblEquip9.Name = "LblEquip9"
		Me.LblEquip9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquip9.Size = New System.Drawing.Size(129, 17)
		Me.LblEquip9.TabIndex = 49
		Me.LblEquip9.Text = "Label1"
		Me.LblEquip9.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'ChkIntExt
		'
		Me.ChkIntExt.BackColor = System.Drawing.SystemColors.Control
		Me.ChkIntExt.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkIntExt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkIntExt.Location = New System.Drawing.Point(10, 202)
		Me.ChkIntExt.Name = "ChkIntExt"
		Me.ChkIntExt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkIntExt.Size = New System.Drawing.Size(129, 17)
		Me.ChkIntExt.TabIndex = 48
		Me.ChkIntExt.Text = "Check1"
		Me.ChkIntExt.UseVisualStyleBackColor = False
		'
		'ChkUtilisable
		'
		Me.ChkUtilisable.BackColor = System.Drawing.SystemColors.Control
		Me.ChkUtilisable.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChkUtilisable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChkUtilisable.Location = New System.Drawing.Point(228, 202)
		Me.ChkUtilisable.Name = "ChkUtilisable"
		Me.ChkUtilisable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChkUtilisable.Size = New System.Drawing.Size(129, 17)
		Me.ChkUtilisable.TabIndex = 47
		Me.ChkUtilisable.Text = "Check1"
		Me.ChkUtilisable.UseVisualStyleBackColor = False
		'
		'TxtEquip2
		'
		Me.TxtEquip2.AcceptsReturn = True
		Me.TxtEquip2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEquip2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEquip2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEquip2.Location = New System.Drawing.Point(146, 70)
		Me.TxtEquip2.MaxLength = 0
		Me.TxtEquip2.Name = "TxtEquip2"
		Me.TxtEquip2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEquip2.Size = New System.Drawing.Size(281, 20)
		Me.TxtEquip2.TabIndex = 29
		'
		'TxtEquip8
		'
		Me.TxtEquip8.AcceptsReturn = True
		Me.TxtEquip8.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEquip8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEquip8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEquip8.Location = New System.Drawing.Point(146, 278)
		Me.TxtEquip8.MaxLength = 0
		Me.TxtEquip8.Name = "TxtEquip8"
		Me.TxtEquip8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEquip8.Size = New System.Drawing.Size(185, 20)
		Me.TxtEquip8.TabIndex = 18
		'
		'TxtEquip9
		'
		Me.TxtEquip9.AcceptsReturn = True
		Me.TxtEquip9.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEquip9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEquip9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEquip9.Location = New System.Drawing.Point(146, 302)
		Me.TxtEquip9.MaxLength = 0
		Me.TxtEquip9.Name = "TxtEquip9"
		Me.TxtEquip9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEquip9.Size = New System.Drawing.Size(265, 20)
		Me.TxtEquip9.TabIndex = 17
		'
		'TxtEquip6
		'
		Me.TxtEquip6.AcceptsReturn = True
		Me.TxtEquip6.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEquip6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEquip6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEquip6.Location = New System.Drawing.Point(146, 228)
		Me.TxtEquip6.MaxLength = 0
		Me.TxtEquip6.Name = "TxtEquip6"
		Me.TxtEquip6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEquip6.Size = New System.Drawing.Size(265, 20)
		Me.TxtEquip6.TabIndex = 13
		'
		'TxtEquip7
		'
		Me.TxtEquip7.AcceptsReturn = True
		Me.TxtEquip7.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEquip7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEquip7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEquip7.Location = New System.Drawing.Point(146, 252)
		Me.TxtEquip7.MaxLength = 0
		Me.TxtEquip7.Name = "TxtEquip7"
		Me.TxtEquip7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEquip7.Size = New System.Drawing.Size(185, 20)
		Me.TxtEquip7.TabIndex = 12
		'
		'TxtEquip1
		'
		Me.TxtEquip1.AcceptsReturn = True
		Me.TxtEquip1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEquip1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEquip1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEquip1.Location = New System.Drawing.Point(146, 46)
		Me.TxtEquip1.MaxLength = 0
		Me.TxtEquip1.Name = "TxtEquip1"
		Me.TxtEquip1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEquip1.Size = New System.Drawing.Size(425, 20)
		Me.TxtEquip1.TabIndex = 6
		'
		'TxtEquip3
		'
		Me.TxtEquip3.AcceptsReturn = True
		Me.TxtEquip3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEquip3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEquip3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEquip3.Location = New System.Drawing.Point(146, 94)
		Me.TxtEquip3.MaxLength = 0
		Me.TxtEquip3.Multiline = True
		Me.TxtEquip3.Name = "TxtEquip3"
		Me.TxtEquip3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEquip3.Size = New System.Drawing.Size(425, 75)
		Me.TxtEquip3.TabIndex = 5
		'
		'TxtEquip4
		'
		Me.TxtEquip4.AcceptsReturn = True
		Me.TxtEquip4.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEquip4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEquip4.Enabled = False
		Me.TxtEquip4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEquip4.Location = New System.Drawing.Point(146, 174)
		Me.TxtEquip4.MaxLength = 0
		Me.TxtEquip4.Name = "TxtEquip4"
		Me.TxtEquip4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEquip4.Size = New System.Drawing.Size(185, 20)
		Me.TxtEquip4.TabIndex = 4
		'
		'TxtEquip5
		'
		Me.TxtEquip5.AcceptsReturn = True
		Me.TxtEquip5.BackColor = System.Drawing.SystemColors.Window
		Me.TxtEquip5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtEquip5.Enabled = False
		Me.TxtEquip5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtEquip5.Location = New System.Drawing.Point(338, 174)
		Me.TxtEquip5.MaxLength = 0
		Me.TxtEquip5.Name = "TxtEquip5"
		Me.TxtEquip5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtEquip5.Size = New System.Drawing.Size(185, 20)
		Me.TxtEquip5.TabIndex = 3
		'
		'LblEquip2
		'
		Me.LblEquip2.BackColor = System.Drawing.Color.Transparent
		Me.LblEquip2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEquip2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquip2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEquip2.Location = New System.Drawing.Point(10, 70)
		Me.LblEquip2.Name = "LblEquip2"
		Me.LblEquip2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquip2.Size = New System.Drawing.Size(129, 17)
		Me.LblEquip2.TabIndex = 28
		Me.LblEquip2.Text = "Label1"
		Me.LblEquip2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEquip7
		'
		Me.LblEquip7.BackColor = System.Drawing.Color.Transparent
		Me.LblEquip7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEquip7.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquip7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEquip7.Location = New System.Drawing.Point(10, 278)
		Me.LblEquip7.Name = "LblEquip7"
		Me.LblEquip7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquip7.Size = New System.Drawing.Size(129, 17)
		Me.LblEquip7.TabIndex = 20
		Me.LblEquip7.Text = "Label1"
		Me.LblEquip7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEquip8
		'
		Me.LblEquip8.BackColor = System.Drawing.Color.Transparent
		Me.LblEquip8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEquip8.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquip8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEquip8.Location = New System.Drawing.Point(10, 302)
		Me.LblEquip8.Name = "LblEquip8"
		Me.LblEquip8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquip8.Size = New System.Drawing.Size(129, 17)
		Me.LblEquip8.TabIndex = 19
		Me.LblEquip8.Text = "Label1"
		Me.LblEquip8.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEquip5
		'
		Me.LblEquip5.BackColor = System.Drawing.Color.Transparent
		Me.LblEquip5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEquip5.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquip5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEquip5.Location = New System.Drawing.Point(10, 228)
		Me.LblEquip5.Name = "LblEquip5"
		Me.LblEquip5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquip5.Size = New System.Drawing.Size(129, 17)
		Me.LblEquip5.TabIndex = 16
		Me.LblEquip5.Text = "Label1"
		Me.LblEquip5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEquip6
		'
		Me.LblEquip6.BackColor = System.Drawing.Color.Transparent
		Me.LblEquip6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEquip6.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquip6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEquip6.Location = New System.Drawing.Point(10, 252)
		Me.LblEquip6.Name = "LblEquip6"
		Me.LblEquip6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquip6.Size = New System.Drawing.Size(129, 17)
		Me.LblEquip6.TabIndex = 15
		Me.LblEquip6.Text = "Label1"
		Me.LblEquip6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEquip1
		'
		Me.LblEquip1.BackColor = System.Drawing.Color.Transparent
		Me.LblEquip1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEquip1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquip1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEquip1.Location = New System.Drawing.Point(10, 46)
		Me.LblEquip1.Name = "LblEquip1"
		Me.LblEquip1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquip1.Size = New System.Drawing.Size(129, 17)
		Me.LblEquip1.TabIndex = 10
		Me.LblEquip1.Text = "Label1"
		Me.LblEquip1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEquip3
		'
		Me.LblEquip3.BackColor = System.Drawing.Color.Transparent
		Me.LblEquip3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEquip3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquip3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEquip3.Location = New System.Drawing.Point(10, 94)
		Me.LblEquip3.Name = "LblEquip3"
		Me.LblEquip3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquip3.Size = New System.Drawing.Size(129, 17)
		Me.LblEquip3.TabIndex = 9
		Me.LblEquip3.Text = "Label1"
		Me.LblEquip3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'LblEquip4
		'
		Me.LblEquip4.BackColor = System.Drawing.Color.Transparent
		Me.LblEquip4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblEquip4.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblEquip4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblEquip4.Location = New System.Drawing.Point(10, 174)
		Me.LblEquip4.Name = "LblEquip4"
		Me.LblEquip4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblEquip4.Size = New System.Drawing.Size(129, 17)
		Me.LblEquip4.TabIndex = 8
		Me.LblEquip4.Text = "Label1"
		Me.LblEquip4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'TlbEquip
		'
		Me.TlbEquip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TlbEquip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbEquip_Button1, Me._TlbEquip_Button2, Me._TlbEquip_Button3})
		Me.TlbEquip.Location = New System.Drawing.Point(0, 0)
		Me.TlbEquip.Name = "TlbEquip"
		Me.TlbEquip.Size = New System.Drawing.Size(593, 25)
		Me.TlbEquip.TabIndex = 33
		'
		'_TlbEquip_Button1
		'
		Me._TlbEquip_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbEquip_Button1.Name = "_TlbEquip_Button1"
		Me._TlbEquip_Button1.Size = New System.Drawing.Size(23, 22)
		Me._TlbEquip_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'_TlbEquip_Button2
		'
		Me._TlbEquip_Button2.Name = "_TlbEquip_Button2"
		Me._TlbEquip_Button2.Size = New System.Drawing.Size(6, 25)
		'
		'_TlbEquip_Button3
		'
		Me._TlbEquip_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me._TlbEquip_Button3.Name = "_TlbEquip_Button3"
		Me._TlbEquip_Button3.Size = New System.Drawing.Size(23, 22)
		Me._TlbEquip_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		'
		'TabControl1
		'
		Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Bottom
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage5)
		Me.TabControl1.Location = New System.Drawing.Point(0, 45)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(593, 438)
		Me.TabControl1.TabIndex = 34
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.FraEquip0)
		Me.TabPage1.Location = New System.Drawing.Point(4, 4)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(585, 412)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "TabPage1"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'TabPage5
		'
		Me.TabPage5.Controls.Add(Me.C1FGPrets)
		Me.TabPage5.Location = New System.Drawing.Point(4, 4)
		Me.TabPage5.Name = "TabPage5"
		Me.TabPage5.Size = New System.Drawing.Size(585, 412)
		Me.TabPage5.TabIndex = 4
		Me.TabPage5.Text = "TabPage5"
		Me.TabPage5.UseVisualStyleBackColor = True
		'
		'C1FGPrets
		'
		Me.C1FGPrets.AutoResize = True
		Me.C1FGPrets.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
		Me.C1FGPrets.ColumnInfo = "3,0,0,0,0,95,Columns:0{Width:159;}" & Global.Microsoft.VisualBasic.ChrW(9)
		Me.C1FGPrets.ExtendLastCol = True
		Me.C1FGPrets.Location = New System.Drawing.Point(0, 0)
		Me.C1FGPrets.Name = "C1FGPrets"
		Me.C1FGPrets.Rows.Count = 1
		Me.C1FGPrets.Rows.DefaultSize = 19
		Me.C1FGPrets.Size = New System.Drawing.Size(584, 412)
		Me.C1FGPrets.TabIndex = 91
		'
		'lblHabil
		'
		Me.lblHabil.BackColor = System.Drawing.Color.Transparent
		Me.lblHabil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblHabil.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblHabil.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblHabil.Location = New System.Drawing.Point(10, 381)
		Me.lblHabil.Name = "lblHabil"
		Me.lblHabil.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblHabil.Size = New System.Drawing.Size(129, 17)
		Me.lblHabil.TabIndex = 55
		Me.lblHabil.Text = "Label2"
		Me.lblHabil.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'txthabil
		'
		Me.txthabil.AcceptsReturn = True
		Me.txthabil.BackColor = System.Drawing.SystemColors.Window
		Me.txthabil.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txthabil.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txthabil.Location = New System.Drawing.Point(146, 381)
		Me.txthabil.MaxLength = 0
		Me.txthabil.Name = "txthabil"
		Me.txthabil.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txthabil.Size = New System.Drawing.Size(425, 20)
		Me.txthabil.TabIndex = 56
		'
		'FrmInformationEquip
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(593, 505)
		Me.ControlBox = False
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.TlbEquip)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(6, 50)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmInformationEquip"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraEquip0.ResumeLayout(False)
		Me.FraEquip0.PerformLayout()
		CType(Me.ImgEmpr, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TlbEquip.ResumeLayout(False)
		Me.TlbEquip.PerformLayout()
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage5.ResumeLayout(False)
		CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents TlbEquip As System.Windows.Forms.ToolStrip
	Public WithEvents _TlbEquip_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbEquip_Button2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbEquip_Button3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents ChkIntExt As System.Windows.Forms.CheckBox
	Public WithEvents ChkUtilisable As System.Windows.Forms.CheckBox
	Friend WithEvents C1FGPrets As C1.Win.C1FlexGrid.C1FlexGrid
	Public WithEvents TxtEquip11 As System.Windows.Forms.TextBox
	Public WithEvents TxtEquip10 As System.Windows.Forms.TextBox
	Public WithEvents LblEquip10 As System.Windows.Forms.Label
	Public WithEvents LblEquip9 As System.Windows.Forms.Label
	Friend WithEvents ImgEmpr As System.Windows.Forms.PictureBox
	Public WithEvents lblArbo As System.Windows.Forms.Label
    Public WithEvents txthabil As System.Windows.Forms.TextBox
    Public WithEvents lblHabil As System.Windows.Forms.Label
#End Region
End Class
