<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCreaBS
#Region "Code généré par le Concepteur Windows Form "
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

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

	Private components As System.ComponentModel.IContainer
	
	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	Public WithEvents TxtPret5 As System.Windows.Forms.TextBox
	Public WithEvents TxtPret1 As System.Windows.Forms.TextBox
	Public WithEvents TxtPret0 As System.Windows.Forms.TextBox
	Public WithEvents TxtPret2 As System.Windows.Forms.TextBox
	Public WithEvents CmdEquip As System.Windows.Forms.Button
	Public WithEvents TxtPret3 As System.Windows.Forms.TextBox
	Public WithEvents TxtPret4 As System.Windows.Forms.TextBox
	Public WithEvents TxtPret6 As System.Windows.Forms.TextBox
	Public WithEvents lblmodop3 As System.Windows.Forms.Label
	Public WithEvents lblmodop7 As System.Windows.Forms.Label
	Public WithEvents lblmodop5 As System.Windows.Forms.Label
	Public WithEvents lblmodop1 As System.Windows.Forms.Label
	Public WithEvents lblmodop0 As System.Windows.Forms.Label
	Public WithEvents lblmodop2 As System.Windows.Forms.Label
	Public WithEvents lblmodop6 As System.Windows.Forms.Label
	Public WithEvents lblmodop4 As System.Windows.Forms.Label
	Public WithEvents FraOT0 As System.Windows.Forms.GroupBox
	Public WithEvents CmdVa1 As System.Windows.Forms.Button
	Public WithEvents CmdVa0 As System.Windows.Forms.Button
	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	'Elle peut être modifiée à l'aide du Concepteur Windows Form.
	'Ne la modifiez pas à l'aide de l'éditeur de code.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCreaBS))
		Me.FraOT0 = New System.Windows.Forms.GroupBox
		Me.ImgEmpr = New System.Windows.Forms.PictureBox
		Me.LblInterv = New System.Windows.Forms.Label
		Me.C1Cbo_Dem = New C1.Win.C1List.C1Combo
		Me.CboDP0 = New System.Windows.Forms.ComboBox
		Me.TxtPret7 = New System.Windows.Forms.TextBox
		Me.lblmodop8 = New System.Windows.Forms.Label
		Me.TxtPret5 = New System.Windows.Forms.TextBox
		Me.TxtPret1 = New System.Windows.Forms.TextBox
		Me.TxtPret0 = New System.Windows.Forms.TextBox
		Me.TxtPret2 = New System.Windows.Forms.TextBox
		Me.CmdEquip = New System.Windows.Forms.Button
		Me.TxtPret3 = New System.Windows.Forms.TextBox
		Me.TxtPret4 = New System.Windows.Forms.TextBox
		Me.TxtPret6 = New System.Windows.Forms.TextBox
		Me.lblmodop3 = New System.Windows.Forms.Label
		Me.lblmodop7 = New System.Windows.Forms.Label
		Me.lblmodop5 = New System.Windows.Forms.Label
		Me.lblmodop1 = New System.Windows.Forms.Label
		Me.lblmodop0 = New System.Windows.Forms.Label
		Me.lblmodop2 = New System.Windows.Forms.Label
		Me.lblmodop6 = New System.Windows.Forms.Label
		Me.lblmodop4 = New System.Windows.Forms.Label
		Me.CmdVa1 = New System.Windows.Forms.Button
		Me.CmdVa0 = New System.Windows.Forms.Button
		Me.FraOT0.SuspendLayout()
		CType(Me.ImgEmpr, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.C1Cbo_Dem, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.FraOT0.BackColor = System.Drawing.SystemColors.Control
		Me.FraOT0.Controls.Add(Me.ImgEmpr)
		Me.FraOT0.Controls.Add(Me.LblInterv)
		Me.FraOT0.Controls.Add(Me.C1Cbo_Dem)
		Me.FraOT0.Controls.Add(Me.CboDP0)
		Me.FraOT0.Controls.Add(Me.TxtPret7)
		Me.FraOT0.Controls.Add(Me.lblmodop8)
		Me.FraOT0.Controls.Add(Me.TxtPret5)
		Me.FraOT0.Controls.Add(Me.TxtPret1)
		Me.FraOT0.Controls.Add(Me.TxtPret0)
		Me.FraOT0.Controls.Add(Me.TxtPret2)
		Me.FraOT0.Controls.Add(Me.CmdEquip)
		Me.FraOT0.Controls.Add(Me.TxtPret3)
		Me.FraOT0.Controls.Add(Me.TxtPret4)
		Me.FraOT0.Controls.Add(Me.TxtPret6)
		Me.FraOT0.Controls.Add(Me.lblmodop3)
		Me.FraOT0.Controls.Add(Me.lblmodop7)
		Me.FraOT0.Controls.Add(Me.lblmodop5)
		Me.FraOT0.Controls.Add(Me.lblmodop1)
		Me.FraOT0.Controls.Add(Me.lblmodop0)
		Me.FraOT0.Controls.Add(Me.lblmodop2)
		Me.FraOT0.Controls.Add(Me.lblmodop6)
		Me.FraOT0.Controls.Add(Me.lblmodop4)
		Me.FraOT0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraOT0.Location = New System.Drawing.Point(8, 0)
		Me.FraOT0.Name = "FraOT0"
		Me.FraOT0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraOT0.Size = New System.Drawing.Size(625, 393)
		Me.FraOT0.TabIndex = 0
		Me.FraOT0.TabStop = False
		Me.ImgEmpr.Location = New System.Drawing.Point(430, 25)
		Me.ImgEmpr.Name = "ImgEmpr"
		Me.ImgEmpr.Size = New System.Drawing.Size(186, 165)
		Me.ImgEmpr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
		Me.ImgEmpr.TabIndex = 28
		Me.ImgEmpr.TabStop = False
		Me.LblInterv.BackColor = System.Drawing.Color.Transparent
		Me.LblInterv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LblInterv.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblInterv.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LblInterv.Location = New System.Drawing.Point(9, 227)
		Me.LblInterv.Name = "LblInterv"
		Me.LblInterv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblInterv.Size = New System.Drawing.Size(97, 17)
		Me.LblInterv.TabIndex = 27
		Me.LblInterv.Text = "Label1"
		Me.LblInterv.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.C1Cbo_Dem.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
		Me.C1Cbo_Dem.Caption = ""
		Me.C1Cbo_Dem.CaptionHeight = 17
		Me.C1Cbo_Dem.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.C1Cbo_Dem.ColumnCaptionHeight = 17
		Me.C1Cbo_Dem.ColumnFooterHeight = 17
		Me.C1Cbo_Dem.ContentHeight = 15
		Me.C1Cbo_Dem.DeadAreaBackColor = System.Drawing.Color.Empty
		Me.C1Cbo_Dem.EditorBackColor = System.Drawing.SystemColors.Window
		Me.C1Cbo_Dem.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.C1Cbo_Dem.EditorForeColor = System.Drawing.SystemColors.WindowText
		Me.C1Cbo_Dem.EditorHeight = 15
		Me.C1Cbo_Dem.Images.Add(CType(resources.GetObject("C1Cbo_Dem.Images"), System.Drawing.Image))
		Me.C1Cbo_Dem.ItemHeight = 15
		Me.C1Cbo_Dem.Location = New System.Drawing.Point(112, 223)
		Me.C1Cbo_Dem.MatchEntryTimeout = CType(2000, Long)
		Me.C1Cbo_Dem.MaxDropDownItems = CType(5, Short)
		Me.C1Cbo_Dem.MaxLength = 32767
		Me.C1Cbo_Dem.MouseCursor = System.Windows.Forms.Cursors.Default
		Me.C1Cbo_Dem.Name = "C1Cbo_Dem"
		Me.C1Cbo_Dem.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
		Me.C1Cbo_Dem.RowSubDividerColor = System.Drawing.Color.DarkGray
		Me.C1Cbo_Dem.Size = New System.Drawing.Size(265, 21)
		Me.C1Cbo_Dem.TabIndex = 6
		Me.C1Cbo_Dem.Text = "C1Combo1"
		Me.C1Cbo_Dem.PropBag = resources.GetString("C1Cbo_Dem.PropBag")
		Me.CboDP0.BackColor = System.Drawing.SystemColors.Window
		Me.CboDP0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CboDP0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CboDP0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CboDP0.Location = New System.Drawing.Point(112, 87)
		Me.CboDP0.Name = "CboDP0"
		Me.CboDP0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CboDP0.Size = New System.Drawing.Size(273, 21)
		Me.CboDP0.TabIndex = 4
		Me.TxtPret7.AcceptsReturn = True
		Me.TxtPret7.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPret7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPret7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPret7.Location = New System.Drawing.Point(459, 363)
		Me.TxtPret7.MaxLength = 10
		Me.TxtPret7.Name = "TxtPret7"
		Me.TxtPret7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPret7.Size = New System.Drawing.Size(73, 20)
		Me.TxtPret7.TabIndex = 8
		Me.lblmodop8.BackColor = System.Drawing.Color.Transparent
		Me.lblmodop8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblmodop8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblmodop8.ForeColor = System.Drawing.Color.Blue
		Me.lblmodop8.Location = New System.Drawing.Point(284, 365)
		Me.lblmodop8.Name = "lblmodop8"
		Me.lblmodop8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblmodop8.Size = New System.Drawing.Size(169, 17)
		Me.lblmodop8.TabIndex = 20
		Me.lblmodop8.Text = "Label1"
		Me.lblmodop8.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.TxtPret5.AcceptsReturn = True
		Me.TxtPret5.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPret5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPret5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPret5.Location = New System.Drawing.Point(112, 252)
		Me.TxtPret5.MaxLength = 0
		Me.TxtPret5.Multiline = True
		Me.TxtPret5.Name = "TxtPret5"
		Me.TxtPret5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPret5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.TxtPret5.Size = New System.Drawing.Size(505, 104)
		Me.TxtPret5.TabIndex = 6
		Me.TxtPret1.AcceptsReturn = True
		Me.TxtPret1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPret1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPret1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPret1.Location = New System.Drawing.Point(112, 39)
		Me.TxtPret1.MaxLength = 10
		Me.TxtPret1.Name = "TxtPret1"
		Me.TxtPret1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPret1.Size = New System.Drawing.Size(81, 20)
		Me.TxtPret1.TabIndex = 1
		Me.TxtPret0.AcceptsReturn = True
		Me.TxtPret0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPret0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPret0.Enabled = False
		Me.TxtPret0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPret0.Location = New System.Drawing.Point(112, 16)
		Me.TxtPret0.MaxLength = 50
		Me.TxtPret0.Name = "TxtPret0"
		Me.TxtPret0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPret0.Size = New System.Drawing.Size(121, 20)
		Me.TxtPret0.TabIndex = 0
		Me.TxtPret2.AcceptsReturn = True
		Me.TxtPret2.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPret2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPret2.Enabled = False
		Me.TxtPret2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPret2.Location = New System.Drawing.Point(112, 65)
		Me.TxtPret2.MaxLength = 50
		Me.TxtPret2.Name = "TxtPret2"
		Me.TxtPret2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPret2.Size = New System.Drawing.Size(276, 20)
		Me.TxtPret2.TabIndex = 3
		Me.CmdEquip.BackColor = System.Drawing.SystemColors.Control
		Me.CmdEquip.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdEquip.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdEquip.Location = New System.Drawing.Point(392, 65)
		Me.CmdEquip.Name = "CmdEquip"
		Me.CmdEquip.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdEquip.Size = New System.Drawing.Size(24, 21)
		Me.CmdEquip.TabIndex = 2
		Me.CmdEquip.Text = "..."
		Me.CmdEquip.UseVisualStyleBackColor = False
		Me.TxtPret3.AcceptsReturn = True
		Me.TxtPret3.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPret3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPret3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPret3.Location = New System.Drawing.Point(112, 113)
		Me.TxtPret3.MaxLength = 0
		Me.TxtPret3.Multiline = True
		Me.TxtPret3.Name = "TxtPret3"
		Me.TxtPret3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPret3.Size = New System.Drawing.Size(304, 78)
		Me.TxtPret3.TabIndex = 4
		Me.TxtPret4.AcceptsReturn = True
		Me.TxtPret4.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPret4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPret4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPret4.Location = New System.Drawing.Point(112, 197)
		Me.TxtPret4.MaxLength = 50
		Me.TxtPret4.Name = "TxtPret4"
		Me.TxtPret4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPret4.Size = New System.Drawing.Size(33, 20)
		Me.TxtPret4.TabIndex = 5
		Me.TxtPret4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.TxtPret6.AcceptsReturn = True
		Me.TxtPret6.BackColor = System.Drawing.SystemColors.Window
		Me.TxtPret6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtPret6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtPret6.Location = New System.Drawing.Point(183, 363)
		Me.TxtPret6.MaxLength = 10
		Me.TxtPret6.Name = "TxtPret6"
		Me.TxtPret6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtPret6.Size = New System.Drawing.Size(73, 20)
		Me.TxtPret6.TabIndex = 7
		Me.lblmodop3.BackColor = System.Drawing.Color.Transparent
		Me.lblmodop3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblmodop3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblmodop3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblmodop3.Location = New System.Drawing.Point(8, 113)
		Me.lblmodop3.Name = "lblmodop3"
		Me.lblmodop3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblmodop3.Size = New System.Drawing.Size(97, 17)
		Me.lblmodop3.TabIndex = 18
		Me.lblmodop3.Text = "Label1"
		Me.lblmodop3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblmodop7.BackColor = System.Drawing.Color.Transparent
		Me.lblmodop7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblmodop7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblmodop7.ForeColor = System.Drawing.Color.Blue
		Me.lblmodop7.Location = New System.Drawing.Point(8, 363)
		Me.lblmodop7.Name = "lblmodop7"
		Me.lblmodop7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblmodop7.Size = New System.Drawing.Size(169, 17)
		Me.lblmodop7.TabIndex = 17
		Me.lblmodop7.Text = "Label1"
		Me.lblmodop7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblmodop5.BackColor = System.Drawing.Color.Transparent
		Me.lblmodop5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblmodop5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblmodop5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblmodop5.Location = New System.Drawing.Point(8, 252)
		Me.lblmodop5.Name = "lblmodop5"
		Me.lblmodop5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblmodop5.Size = New System.Drawing.Size(97, 17)
		Me.lblmodop5.TabIndex = 16
		Me.lblmodop5.Text = "Label1"
		Me.lblmodop5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblmodop1.BackColor = System.Drawing.Color.Transparent
		Me.lblmodop1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblmodop1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblmodop1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblmodop1.Location = New System.Drawing.Point(8, 89)
		Me.lblmodop1.Name = "lblmodop1"
		Me.lblmodop1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblmodop1.Size = New System.Drawing.Size(97, 17)
		Me.lblmodop1.TabIndex = 15
		Me.lblmodop1.Text = "Label1"
		Me.lblmodop1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblmodop0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblmodop0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblmodop0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblmodop0.ForeColor = System.Drawing.Color.Blue
		Me.lblmodop0.Location = New System.Drawing.Point(8, 16)
		Me.lblmodop0.Name = "lblmodop0"
		Me.lblmodop0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblmodop0.Size = New System.Drawing.Size(97, 17)
		Me.lblmodop0.TabIndex = 14
		Me.lblmodop0.Text = "Label1"
		Me.lblmodop0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblmodop2.BackColor = System.Drawing.Color.Transparent
		Me.lblmodop2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblmodop2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblmodop2.ForeColor = System.Drawing.Color.Blue
		Me.lblmodop2.Location = New System.Drawing.Point(8, 65)
		Me.lblmodop2.Name = "lblmodop2"
		Me.lblmodop2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblmodop2.Size = New System.Drawing.Size(100, 17)
		Me.lblmodop2.TabIndex = 13
		Me.lblmodop2.Text = "Label1"
		Me.lblmodop2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblmodop6.BackColor = System.Drawing.Color.Transparent
		Me.lblmodop6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblmodop6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblmodop6.ForeColor = System.Drawing.Color.Blue
		Me.lblmodop6.Location = New System.Drawing.Point(8, 41)
		Me.lblmodop6.Name = "lblmodop6"
		Me.lblmodop6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblmodop6.Size = New System.Drawing.Size(97, 17)
		Me.lblmodop6.TabIndex = 12
		Me.lblmodop6.Text = "Label1"
		Me.lblmodop6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblmodop4.BackColor = System.Drawing.Color.Transparent
		Me.lblmodop4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblmodop4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblmodop4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblmodop4.Location = New System.Drawing.Point(8, 196)
		Me.lblmodop4.Name = "lblmodop4"
		Me.lblmodop4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblmodop4.Size = New System.Drawing.Size(97, 17)
		Me.lblmodop4.TabIndex = 11
		Me.lblmodop4.Text = "Label1"
		Me.lblmodop4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.CmdVa1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVa1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVa1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVa1.Location = New System.Drawing.Point(375, 399)
		Me.CmdVa1.Name = "CmdVa1"
		Me.CmdVa1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVa1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVa1.TabIndex = 10
		Me.CmdVa1.UseVisualStyleBackColor = False
		Me.CmdVa0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVa0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVa0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVa0.Location = New System.Drawing.Point(223, 399)
		Me.CmdVa0.Name = "CmdVa0"
		Me.CmdVa0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVa0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVa0.TabIndex = 9
		Me.CmdVa0.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(639, 452)
		Me.ControlBox = False
		Me.Controls.Add(Me.FraOT0)
		Me.Controls.Add(Me.CmdVa1)
		Me.Controls.Add(Me.CmdVa0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(1, 1)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmCreaBS"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraOT0.ResumeLayout(False)
		Me.FraOT0.PerformLayout()
		CType(Me.ImgEmpr, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.C1Cbo_Dem, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
	Public WithEvents TxtPret7 As System.Windows.Forms.TextBox
	Public WithEvents lblmodop8 As System.Windows.Forms.Label
	Public WithEvents CboDP0 As System.Windows.Forms.ComboBox
	Friend WithEvents C1Cbo_Dem As C1.Win.C1List.C1Combo
    Public WithEvents LblInterv As System.Windows.Forms.Label
    Friend WithEvents ImgEmpr As System.Windows.Forms.PictureBox
#End Region 
End Class
