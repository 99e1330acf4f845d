Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEnteteRepa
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
	Public WithEvents TxtCde3 As System.Windows.Forms.TextBox
    Public WithEvents TxtCde2 As System.Windows.Forms.TextBox
	Public WithEvents TxtCde5 As System.Windows.Forms.TextBox
	Public WithEvents TxtCde4 As System.Windows.Forms.TextBox
	Public WithEvents TxtCde1 As System.Windows.Forms.TextBox
	Public WithEvents TxtCde0 As System.Windows.Forms.TextBox
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents LblCde3 As System.Windows.Forms.Label
	Public WithEvents LblCde2 As System.Windows.Forms.Label
	Public WithEvents LblCde5 As System.Windows.Forms.Label
	Public WithEvents LblCde4 As System.Windows.Forms.Label
	Public WithEvents LblCde1 As System.Windows.Forms.Label
	Public WithEvents LblCde0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEnteteRepa))
        Me.TxtCde3 = New System.Windows.Forms.TextBox()
        Me.TxtCde2 = New System.Windows.Forms.TextBox()
        Me.TxtCde5 = New System.Windows.Forms.TextBox()
        Me.TxtCde4 = New System.Windows.Forms.TextBox()
        Me.TxtCde1 = New System.Windows.Forms.TextBox()
        Me.TxtCde0 = New System.Windows.Forms.TextBox()
        Me.CmdVA1 = New System.Windows.Forms.Button()
        Me.CmdVA0 = New System.Windows.Forms.Button()
        Me.LblCde3 = New System.Windows.Forms.Label()
        Me.LblCde2 = New System.Windows.Forms.Label()
        Me.LblCde5 = New System.Windows.Forms.Label()
        Me.LblCde4 = New System.Windows.Forms.Label()
        Me.LblCde1 = New System.Windows.Forms.Label()
        Me.LblCde0 = New System.Windows.Forms.Label()
        Me.CboFK0 = New System.Windows.Forms.ComboBox()
        Me.LblCde6 = New System.Windows.Forms.Label()
        Me.C1Cbo_Tiers = New C1.Win.C1List.C1Combo()
        Me.LblCde7 = New System.Windows.Forms.Label()
        Me.RdbNature0 = New System.Windows.Forms.RadioButton()
        Me.RdbNature1 = New System.Windows.Forms.RadioButton()
        Me.LblCde8 = New System.Windows.Forms.Label()
        Me.TxtCde6 = New System.Windows.Forms.TextBox()
        CType(Me.C1Cbo_Tiers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtCde3
        '
        Me.TxtCde3.AcceptsReturn = True
        Me.TxtCde3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCde3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCde3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCde3.Location = New System.Drawing.Point(383, 94)
        Me.TxtCde3.MaxLength = 50
        Me.TxtCde3.Name = "TxtCde3"
        Me.TxtCde3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCde3.Size = New System.Drawing.Size(81, 20)
        Me.TxtCde3.TabIndex = 6
        '
        'TxtCde2
        '
        Me.TxtCde2.AcceptsReturn = True
        Me.TxtCde2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCde2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCde2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCde2.Location = New System.Drawing.Point(152, 94)
        Me.TxtCde2.MaxLength = 50
        Me.TxtCde2.Name = "TxtCde2"
        Me.TxtCde2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCde2.Size = New System.Drawing.Size(73, 20)
        Me.TxtCde2.TabIndex = 5
        '
        'TxtCde5
        '
        Me.TxtCde5.AcceptsReturn = True
        Me.TxtCde5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCde5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCde5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCde5.Location = New System.Drawing.Point(112, 154)
        Me.TxtCde5.MaxLength = 0
        Me.TxtCde5.Multiline = True
        Me.TxtCde5.Name = "TxtCde5"
        Me.TxtCde5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCde5.Size = New System.Drawing.Size(593, 92)
        Me.TxtCde5.TabIndex = 8
        '
        'TxtCde4
        '
        Me.TxtCde4.AcceptsReturn = True
        Me.TxtCde4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCde4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCde4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCde4.Location = New System.Drawing.Point(112, 124)
        Me.TxtCde4.MaxLength = 255
        Me.TxtCde4.Name = "TxtCde4"
        Me.TxtCde4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCde4.Size = New System.Drawing.Size(593, 20)
        Me.TxtCde4.TabIndex = 7
        '
        'TxtCde1
        '
        Me.TxtCde1.AcceptsReturn = True
        Me.TxtCde1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCde1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCde1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCde1.Location = New System.Drawing.Point(112, 65)
        Me.TxtCde1.MaxLength = 50
        Me.TxtCde1.Name = "TxtCde1"
        Me.TxtCde1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCde1.Size = New System.Drawing.Size(81, 20)
        Me.TxtCde1.TabIndex = 4
        '
        'TxtCde0
        '
        Me.TxtCde0.AcceptsReturn = True
        Me.TxtCde0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCde0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCde0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCde0.Location = New System.Drawing.Point(112, 8)
        Me.TxtCde0.MaxLength = 30
        Me.TxtCde0.Name = "TxtCde0"
        Me.TxtCde0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCde0.Size = New System.Drawing.Size(201, 20)
        Me.TxtCde0.TabIndex = 0
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(404, 332)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA1.TabIndex = 12
        Me.CmdVA1.UseVisualStyleBackColor = False
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(264, 332)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA0.TabIndex = 11
        Me.CmdVA0.UseVisualStyleBackColor = False
        '
        'LblCde3
        '
        Me.LblCde3.BackColor = System.Drawing.Color.Transparent
        Me.LblCde3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCde3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCde3.ForeColor = System.Drawing.Color.Blue
        Me.LblCde3.Location = New System.Drawing.Point(240, 96)
        Me.LblCde3.Name = "LblCde3"
        Me.LblCde3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCde3.Size = New System.Drawing.Size(137, 17)
        Me.LblCde3.TabIndex = 46
        Me.LblCde3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCde2
        '
        Me.LblCde2.BackColor = System.Drawing.Color.Transparent
        Me.LblCde2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCde2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCde2.ForeColor = System.Drawing.Color.Blue
        Me.LblCde2.Location = New System.Drawing.Point(8, 94)
        Me.LblCde2.Name = "LblCde2"
        Me.LblCde2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCde2.Size = New System.Drawing.Size(137, 17)
        Me.LblCde2.TabIndex = 45
        Me.LblCde2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCde5
        '
        Me.LblCde5.BackColor = System.Drawing.Color.Transparent
        Me.LblCde5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCde5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCde5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblCde5.Location = New System.Drawing.Point(9, 156)
        Me.LblCde5.Name = "LblCde5"
        Me.LblCde5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCde5.Size = New System.Drawing.Size(97, 18)
        Me.LblCde5.TabIndex = 42
        Me.LblCde5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCde4
        '
        Me.LblCde4.BackColor = System.Drawing.Color.Transparent
        Me.LblCde4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCde4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCde4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblCde4.Location = New System.Drawing.Point(8, 124)
        Me.LblCde4.Name = "LblCde4"
        Me.LblCde4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCde4.Size = New System.Drawing.Size(97, 17)
        Me.LblCde4.TabIndex = 41
        Me.LblCde4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCde1
        '
        Me.LblCde1.BackColor = System.Drawing.Color.Transparent
        Me.LblCde1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCde1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCde1.ForeColor = System.Drawing.Color.Blue
        Me.LblCde1.Location = New System.Drawing.Point(8, 65)
        Me.LblCde1.Name = "LblCde1"
        Me.LblCde1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCde1.Size = New System.Drawing.Size(97, 17)
        Me.LblCde1.TabIndex = 31
        Me.LblCde1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCde0
        '
        Me.LblCde0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblCde0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCde0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCde0.ForeColor = System.Drawing.Color.Blue
        Me.LblCde0.Location = New System.Drawing.Point(8, 8)
        Me.LblCde0.Name = "LblCde0"
        Me.LblCde0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCde0.Size = New System.Drawing.Size(97, 17)
        Me.LblCde0.TabIndex = 30
        Me.LblCde0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CboFK0
        '
        Me.CboFK0.BackColor = System.Drawing.SystemColors.Window
        Me.CboFK0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboFK0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFK0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboFK0.Location = New System.Drawing.Point(112, 260)
        Me.CboFK0.Name = "CboFK0"
        Me.CboFK0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboFK0.Size = New System.Drawing.Size(137, 21)
        Me.CboFK0.TabIndex = 9
        '
        'LblCde6
        '
        Me.LblCde6.BackColor = System.Drawing.Color.Transparent
        Me.LblCde6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCde6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCde6.ForeColor = System.Drawing.Color.Blue
        Me.LblCde6.Location = New System.Drawing.Point(8, 260)
        Me.LblCde6.Name = "LblCde6"
        Me.LblCde6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCde6.Size = New System.Drawing.Size(97, 17)
        Me.LblCde6.TabIndex = 48
        Me.LblCde6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'C1Cbo_Tiers
        '
        Me.C1Cbo_Tiers.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Cbo_Tiers.Caption = ""
        Me.C1Cbo_Tiers.CaptionHeight = 17
        Me.C1Cbo_Tiers.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Cbo_Tiers.ColumnCaptionHeight = 17
        Me.C1Cbo_Tiers.ColumnFooterHeight = 17
        Me.C1Cbo_Tiers.ContentHeight = 15
        Me.C1Cbo_Tiers.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Cbo_Tiers.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Cbo_Tiers.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Cbo_Tiers.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Cbo_Tiers.EditorHeight = 15
        Me.C1Cbo_Tiers.Images.Add(CType(resources.GetObject("C1Cbo_Tiers.Images"), System.Drawing.Image))
        Me.C1Cbo_Tiers.ItemHeight = 15
        Me.C1Cbo_Tiers.Location = New System.Drawing.Point(112, 34)
        Me.C1Cbo_Tiers.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Tiers.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Tiers.MaxLength = 32767
        Me.C1Cbo_Tiers.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Tiers.Name = "C1Cbo_Tiers"
        Me.C1Cbo_Tiers.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Tiers.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Tiers.Size = New System.Drawing.Size(262, 21)
        Me.C1Cbo_Tiers.TabIndex = 1
        Me.C1Cbo_Tiers.Text = "C1Combo1"
        Me.C1Cbo_Tiers.PropBag = resources.GetString("C1Cbo_Tiers.PropBag")
        '
        'LblCde7
        '
        Me.LblCde7.BackColor = System.Drawing.Color.Transparent
        Me.LblCde7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCde7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCde7.ForeColor = System.Drawing.Color.Blue
        Me.LblCde7.Location = New System.Drawing.Point(8, 34)
        Me.LblCde7.Name = "LblCde7"
        Me.LblCde7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCde7.Size = New System.Drawing.Size(97, 17)
        Me.LblCde7.TabIndex = 50
        Me.LblCde7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RdbNature0
        '
        Me.RdbNature0.AutoSize = True
        Me.RdbNature0.Checked = True
        Me.RdbNature0.Location = New System.Drawing.Point(424, 8)
        Me.RdbNature0.Name = "RdbNature0"
        Me.RdbNature0.Size = New System.Drawing.Size(14, 13)
        Me.RdbNature0.TabIndex = 2
        Me.RdbNature0.TabStop = True
        Me.RdbNature0.UseVisualStyleBackColor = True
        Me.RdbNature0.Visible = False
        '
        'RdbNature1
        '
        Me.RdbNature1.AutoSize = True
        Me.RdbNature1.Location = New System.Drawing.Point(424, 32)
        Me.RdbNature1.Name = "RdbNature1"
        Me.RdbNature1.Size = New System.Drawing.Size(14, 13)
        Me.RdbNature1.TabIndex = 3
        Me.RdbNature1.UseVisualStyleBackColor = True
        Me.RdbNature1.Visible = False
        '
        'LblCde8
        '
        Me.LblCde8.BackColor = System.Drawing.Color.Transparent
        Me.LblCde8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblCde8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCde8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblCde8.Location = New System.Drawing.Point(8, 292)
        Me.LblCde8.Name = "LblCde8"
        Me.LblCde8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCde8.Size = New System.Drawing.Size(144, 17)
        Me.LblCde8.TabIndex = 53
        Me.LblCde8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtCde6
        '
        Me.TxtCde6.AcceptsReturn = True
        Me.TxtCde6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtCde6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtCde6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtCde6.Location = New System.Drawing.Point(160, 292)
        Me.TxtCde6.MaxLength = 255
        Me.TxtCde6.Name = "TxtCde6"
        Me.TxtCde6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtCde6.Size = New System.Drawing.Size(541, 20)
        Me.TxtCde6.TabIndex = 10
        '
        'FrmEnteteRepa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(711, 384)
        Me.ControlBox = False
        Me.Controls.Add(Me.TxtCde6)
        Me.Controls.Add(Me.LblCde8)
        Me.Controls.Add(Me.RdbNature1)
        Me.Controls.Add(Me.RdbNature0)
        Me.Controls.Add(Me.LblCde7)
        Me.Controls.Add(Me.C1Cbo_Tiers)
        Me.Controls.Add(Me.CboFK0)
        Me.Controls.Add(Me.LblCde6)
        Me.Controls.Add(Me.TxtCde3)
        Me.Controls.Add(Me.TxtCde2)
        Me.Controls.Add(Me.TxtCde5)
        Me.Controls.Add(Me.TxtCde4)
        Me.Controls.Add(Me.TxtCde1)
        Me.Controls.Add(Me.TxtCde0)
        Me.Controls.Add(Me.CmdVA1)
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.LblCde3)
        Me.Controls.Add(Me.LblCde2)
        Me.Controls.Add(Me.LblCde5)
        Me.Controls.Add(Me.LblCde4)
        Me.Controls.Add(Me.LblCde1)
        Me.Controls.Add(Me.LblCde0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(1, 1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEnteteRepa"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.C1Cbo_Tiers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public WithEvents CboFK0 As System.Windows.Forms.ComboBox
    Public WithEvents LblCde6 As System.Windows.Forms.Label
    Friend WithEvents C1Cbo_Tiers As C1.Win.C1List.C1Combo
    Public WithEvents LblCde7 As System.Windows.Forms.Label
    Friend WithEvents RdbNature0 As System.Windows.Forms.RadioButton
    Friend WithEvents RdbNature1 As System.Windows.Forms.RadioButton
    Public WithEvents LblCde8 As System.Windows.Forms.Label
    Public WithEvents TxtCde6 As System.Windows.Forms.TextBox
#End Region
End Class
