<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChoixHabilitations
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
	Public WithEvents CmdFiltre As System.Windows.Forms.Button
	Public WithEvents TxtFam1 As System.Windows.Forms.TextBox
	Public WithEvents TxtFam0 As System.Windows.Forms.TextBox
	Public WithEvents FraArticle As System.Windows.Forms.GroupBox
	Public WithEvents CmdSelect0 As System.Windows.Forms.Button
	Public WithEvents CmdSelect1 As System.Windows.Forms.Button
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	Public WithEvents _LstvPieces_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvPieces_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents LstvItems As System.Windows.Forms.ListView
	Public WithEvents _LstvChoisi_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvChoisi_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents LstvChoisi As System.Windows.Forms.ListView
	Public WithEvents LblTitre As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChoixHabilitations))
		Me.CmdFiltre = New System.Windows.Forms.Button()
		Me.FraArticle = New System.Windows.Forms.GroupBox()
		Me.TxtFam1 = New System.Windows.Forms.TextBox()
		Me.TxtFam0 = New System.Windows.Forms.TextBox()
		Me.CmdSelect0 = New System.Windows.Forms.Button()
		Me.CmdSelect1 = New System.Windows.Forms.Button()
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.CmdVA1 = New System.Windows.Forms.Button()
		Me.LstvItems = New System.Windows.Forms.ListView()
		Me._LstvPieces_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader()
		Me._LstvPieces_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader()
		Me.LstvChoisi = New System.Windows.Forms.ListView()
		Me._LstvChoisi_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader()
		Me._LstvChoisi_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader()
		Me.LblTitre = New System.Windows.Forms.Label()
		Me.C1Cbo_Habil = New C1.Win.C1List.C1Combo()
		Me.TxtFiltreEmpr = New System.Windows.Forms.TextBox()
		Me.lblHabil = New System.Windows.Forms.Label()
		Me.RdbActionInsert = New System.Windows.Forms.RadioButton()
		Me.RdbActionDelete = New System.Windows.Forms.RadioButton()
		Me.FraArticle.SuspendLayout()
		CType(Me.C1Cbo_Habil, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'CmdFiltre
		'
		Me.CmdFiltre.BackColor = System.Drawing.SystemColors.Control
		Me.CmdFiltre.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdFiltre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdFiltre.Location = New System.Drawing.Point(260, 81)
		Me.CmdFiltre.Name = "CmdFiltre"
		Me.CmdFiltre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdFiltre.Size = New System.Drawing.Size(22, 19)
		Me.CmdFiltre.TabIndex = 9
		Me.CmdFiltre.Text = "?"
		Me.CmdFiltre.UseVisualStyleBackColor = False
		'
		'FraArticle
		'
		Me.FraArticle.BackColor = System.Drawing.SystemColors.Control
		Me.FraArticle.Controls.Add(Me.TxtFam1)
		Me.FraArticle.Controls.Add(Me.TxtFam0)
		Me.FraArticle.Enabled = False
		Me.FraArticle.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FraArticle.Location = New System.Drawing.Point(17, 38)
		Me.FraArticle.Name = "FraArticle"
		Me.FraArticle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FraArticle.Size = New System.Drawing.Size(232, 62)
		Me.FraArticle.TabIndex = 6
		Me.FraArticle.TabStop = False
		'
		'TxtFam1
		'
		Me.TxtFam1.AcceptsReturn = True
		Me.TxtFam1.BackColor = System.Drawing.SystemColors.Window
		Me.TxtFam1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtFam1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtFam1.Location = New System.Drawing.Point(3, 35)
		Me.TxtFam1.MaxLength = 0
		Me.TxtFam1.Name = "TxtFam1"
		Me.TxtFam1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtFam1.Size = New System.Drawing.Size(225, 20)
		Me.TxtFam1.TabIndex = 8
		'
		'TxtFam0
		'
		Me.TxtFam0.AcceptsReturn = True
		Me.TxtFam0.BackColor = System.Drawing.SystemColors.Window
		Me.TxtFam0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TxtFam0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtFam0.Location = New System.Drawing.Point(4, 13)
		Me.TxtFam0.MaxLength = 0
		Me.TxtFam0.Name = "TxtFam0"
		Me.TxtFam0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtFam0.Size = New System.Drawing.Size(162, 20)
		Me.TxtFam0.TabIndex = 7
		Me.TxtFam0.Text = "*"
		'
		'CmdSelect0
		'
		Me.CmdSelect0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSelect0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSelect0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSelect0.Location = New System.Drawing.Point(337, 120)
		Me.CmdSelect0.Name = "CmdSelect0"
		Me.CmdSelect0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdSelect0.Size = New System.Drawing.Size(33, 25)
		Me.CmdSelect0.TabIndex = 1
		Me.CmdSelect0.Text = ">>"
		Me.CmdSelect0.UseVisualStyleBackColor = False
		'
		'CmdSelect1
		'
		Me.CmdSelect1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdSelect1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdSelect1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdSelect1.Location = New System.Drawing.Point(337, 152)
		Me.CmdSelect1.Name = "CmdSelect1"
		Me.CmdSelect1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdSelect1.Size = New System.Drawing.Size(33, 25)
		Me.CmdSelect1.TabIndex = 3
		Me.CmdSelect1.Text = "<<"
		Me.CmdSelect1.UseVisualStyleBackColor = False
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA0.Location = New System.Drawing.Point(245, 582)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 4
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'CmdVA1
		'
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdVA1.Location = New System.Drawing.Point(415, 582)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 5
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'LstvItems
		'
		Me.LstvItems.AllowColumnReorder = True
		Me.LstvItems.BackColor = System.Drawing.SystemColors.Window
		Me.LstvItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LstvPieces_ColumnHeader_1, Me._LstvPieces_ColumnHeader_2})
		Me.LstvItems.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LstvItems.FullRowSelect = True
		Me.LstvItems.Location = New System.Drawing.Point(17, 108)
		Me.LstvItems.Name = "LstvItems"
		Me.LstvItems.Size = New System.Drawing.Size(313, 468)
		Me.LstvItems.TabIndex = 0
		Me.LstvItems.UseCompatibleStateImageBehavior = False
		Me.LstvItems.View = System.Windows.Forms.View.Details
		'
		'_LstvPieces_ColumnHeader_1
		'
		Me._LstvPieces_ColumnHeader_1.Width = 154
		'
		'_LstvPieces_ColumnHeader_2
		'
		Me._LstvPieces_ColumnHeader_2.Width = 1176
		'
		'LstvChoisi
		'
		Me.LstvChoisi.BackColor = System.Drawing.SystemColors.Window
		Me.LstvChoisi.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LstvChoisi_ColumnHeader_1, Me._LstvChoisi_ColumnHeader_2})
		Me.LstvChoisi.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LstvChoisi.FullRowSelect = True
		Me.LstvChoisi.HideSelection = False
		Me.LstvChoisi.Location = New System.Drawing.Point(376, 108)
		Me.LstvChoisi.Name = "LstvChoisi"
		Me.LstvChoisi.Size = New System.Drawing.Size(312, 412)
		Me.LstvChoisi.TabIndex = 2
		Me.LstvChoisi.UseCompatibleStateImageBehavior = False
		Me.LstvChoisi.View = System.Windows.Forms.View.Details
		'
		'_LstvChoisi_ColumnHeader_1
		'
		Me._LstvChoisi_ColumnHeader_1.Width = 175
		'
		'_LstvChoisi_ColumnHeader_2
		'
		Me._LstvChoisi_ColumnHeader_2.Width = 1176
		'
		'LblTitre
		'
		Me.LblTitre.BackColor = System.Drawing.SystemColors.Control
		Me.LblTitre.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblTitre.ForeColor = System.Drawing.Color.Black
		Me.LblTitre.Location = New System.Drawing.Point(377, 84)
		Me.LblTitre.Name = "LblTitre"
		Me.LblTitre.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblTitre.Size = New System.Drawing.Size(311, 21)
		Me.LblTitre.TabIndex = 14
		Me.LblTitre.Text = "Label1"
		Me.LblTitre.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'C1Cbo_Habil
		'
		Me.C1Cbo_Habil.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
		Me.C1Cbo_Habil.Caption = ""
		Me.C1Cbo_Habil.CaptionHeight = 17
		Me.C1Cbo_Habil.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
		Me.C1Cbo_Habil.ColumnCaptionHeight = 17
		Me.C1Cbo_Habil.ColumnFooterHeight = 17
		Me.C1Cbo_Habil.ContentHeight = 15
		Me.C1Cbo_Habil.DeadAreaBackColor = System.Drawing.Color.Empty
		Me.C1Cbo_Habil.EditorBackColor = System.Drawing.SystemColors.Window
		Me.C1Cbo_Habil.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.C1Cbo_Habil.EditorForeColor = System.Drawing.SystemColors.WindowText
		Me.C1Cbo_Habil.EditorHeight = 15
		Me.C1Cbo_Habil.Images.Add(CType(resources.GetObject("C1Cbo_Habil.Images"), System.Drawing.Image))
		Me.C1Cbo_Habil.ItemHeight = 15
		Me.C1Cbo_Habil.Location = New System.Drawing.Point(199, 12)
		Me.C1Cbo_Habil.MatchEntryTimeout = CType(2000, Long)
		Me.C1Cbo_Habil.MaxDropDownItems = CType(5, Short)
		Me.C1Cbo_Habil.MaxLength = 32767
		Me.C1Cbo_Habil.MouseCursor = System.Windows.Forms.Cursors.Default
		Me.C1Cbo_Habil.Name = "C1Cbo_Habil"
		Me.C1Cbo_Habil.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
		Me.C1Cbo_Habil.RowSubDividerColor = System.Drawing.Color.DarkGray
		Me.C1Cbo_Habil.Size = New System.Drawing.Size(313, 21)
		Me.C1Cbo_Habil.TabIndex = 60
		Me.C1Cbo_Habil.Text = "C1Combo1"
		Me.C1Cbo_Habil.PropBag = resources.GetString("C1Cbo_Habil.PropBag")
		'
		'TxtFiltreEmpr
		'
		Me.TxtFiltreEmpr.AcceptsReturn = True
		Me.TxtFiltreEmpr.BackColor = System.Drawing.SystemColors.Window
		Me.TxtFiltreEmpr.Enabled = False
		Me.TxtFiltreEmpr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TxtFiltreEmpr.Location = New System.Drawing.Point(17, 55)
		Me.TxtFiltreEmpr.MaxLength = 0
		Me.TxtFiltreEmpr.Name = "TxtFiltreEmpr"
		Me.TxtFiltreEmpr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TxtFiltreEmpr.Size = New System.Drawing.Size(265, 20)
		Me.TxtFiltreEmpr.TabIndex = 61
		'
		'lblHabil
		'
		Me.lblHabil.BackColor = System.Drawing.SystemColors.Control
		Me.lblHabil.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblHabil.ForeColor = System.Drawing.Color.Black
		Me.lblHabil.Location = New System.Drawing.Point(17, 12)
		Me.lblHabil.Name = "lblHabil"
		Me.lblHabil.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblHabil.Size = New System.Drawing.Size(152, 21)
		Me.lblHabil.TabIndex = 62
		Me.lblHabil.Text = "Label1"
		Me.lblHabil.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'RdbActionInsert
		'
		Me.RdbActionInsert.AutoSize = True
		Me.RdbActionInsert.Checked = True
		Me.RdbActionInsert.Location = New System.Drawing.Point(374, 526)
		Me.RdbActionInsert.Name = "RdbActionInsert"
		Me.RdbActionInsert.Size = New System.Drawing.Size(90, 17)
		Me.RdbActionInsert.TabIndex = 63
		Me.RdbActionInsert.TabStop = True
		Me.RdbActionInsert.Text = "RadioButton1"
		Me.RdbActionInsert.UseVisualStyleBackColor = True
		'
		'RdbActionDelete
		'
		Me.RdbActionDelete.AutoSize = True
		Me.RdbActionDelete.Location = New System.Drawing.Point(374, 549)
		Me.RdbActionDelete.Name = "RdbActionDelete"
		Me.RdbActionDelete.Size = New System.Drawing.Size(90, 17)
		Me.RdbActionDelete.TabIndex = 64
		Me.RdbActionDelete.Text = "RadioButton1"
		Me.RdbActionDelete.UseVisualStyleBackColor = True
		'
		'FrmChoixHabilitations
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(705, 635)
		Me.ControlBox = False
		Me.Controls.Add(Me.RdbActionDelete)
		Me.Controls.Add(Me.RdbActionInsert)
		Me.Controls.Add(Me.lblHabil)
		Me.Controls.Add(Me.FraArticle)
		Me.Controls.Add(Me.TxtFiltreEmpr)
		Me.Controls.Add(Me.C1Cbo_Habil)
		Me.Controls.Add(Me.CmdFiltre)
		Me.Controls.Add(Me.CmdSelect0)
		Me.Controls.Add(Me.CmdSelect1)
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.CmdVA1)
		Me.Controls.Add(Me.LstvItems)
		Me.Controls.Add(Me.LstvChoisi)
		Me.Controls.Add(Me.LblTitre)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Location = New System.Drawing.Point(1, 1)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmChoixHabilitations"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.FraArticle.ResumeLayout(False)
		Me.FraArticle.PerformLayout()
		CType(Me.C1Cbo_Habil, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents C1Cbo_Habil As C1.Win.C1List.C1Combo
	Public WithEvents TxtFiltreEmpr As System.Windows.Forms.TextBox
	Public WithEvents lblHabil As System.Windows.Forms.Label
	Friend WithEvents RdbActionInsert As System.Windows.Forms.RadioButton
	Friend WithEvents RdbActionDelete As System.Windows.Forms.RadioButton
#End Region 
End Class
