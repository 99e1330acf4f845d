<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAnalysesCdes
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
    Public WithEvents TxtTotaux1 As System.Windows.Forms.TextBox
    Public WithEvents TxtTotaux0 As System.Windows.Forms.TextBox
    Public WithEvents RdbType1 As System.Windows.Forms.RadioButton
    Public WithEvents RdbType0 As System.Windows.Forms.RadioButton
    Public WithEvents FraType As System.Windows.Forms.GroupBox
    Public WithEvents RdbFiltre1 As System.Windows.Forms.RadioButton
    Public WithEvents RdbFiltre0 As System.Windows.Forms.RadioButton
    Public WithEvents TxtDate0 As System.Windows.Forms.TextBox
    Public WithEvents TxtDate1 As System.Windows.Forms.TextBox
    Public WithEvents LblDate0 As System.Windows.Forms.Label
    Public WithEvents LblDate1 As System.Windows.Forms.Label
    Public WithEvents FraFiltres As System.Windows.Forms.GroupBox
    Public WithEvents _TlbPannes_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbPannes_Button2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPannes_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbPannes As System.Windows.Forms.ToolStrip
    Public WithEvents LblTotaux1 As System.Windows.Forms.Label
    Public WithEvents LblTotaux0 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnalysesCdes))
        Me.TxtTotaux1 = New System.Windows.Forms.TextBox()
        Me.TxtTotaux0 = New System.Windows.Forms.TextBox()
        Me.FraFiltres = New System.Windows.Forms.GroupBox()
        Me.FraType = New System.Windows.Forms.GroupBox()
        Me.RdbType1 = New System.Windows.Forms.RadioButton()
        Me.RdbType0 = New System.Windows.Forms.RadioButton()
        Me.RdbFiltre1 = New System.Windows.Forms.RadioButton()
        Me.RdbFiltre0 = New System.Windows.Forms.RadioButton()
        Me.TxtDate0 = New System.Windows.Forms.TextBox()
        Me.TxtDate1 = New System.Windows.Forms.TextBox()
        Me.LblDate0 = New System.Windows.Forms.Label()
        Me.LblDate1 = New System.Windows.Forms.Label()
        Me.TlbPannes = New System.Windows.Forms.ToolStrip()
        Me._TlbPannes_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._TlbPannes_Button2 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbPannes_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.LblTotaux1 = New System.Windows.Forms.Label()
        Me.LblTotaux0 = New System.Windows.Forms.Label()
        Me.C1FGBilans = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.FraFiltres.SuspendLayout
        Me.FraType.SuspendLayout
        Me.TlbPannes.SuspendLayout
        CType(Me.C1FGBilans,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'TxtTotaux1
        '
        Me.TxtTotaux1.AcceptsReturn = true
        Me.TxtTotaux1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTotaux1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTotaux1.Enabled = false
        Me.TxtTotaux1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTotaux1.Location = New System.Drawing.Point(640, 128)
        Me.TxtTotaux1.MaxLength = 0
        Me.TxtTotaux1.Name = "TxtTotaux1"
        Me.TxtTotaux1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTotaux1.Size = New System.Drawing.Size(153, 20)
        Me.TxtTotaux1.TabIndex = 16
        Me.TxtTotaux1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtTotaux0
        '
        Me.TxtTotaux0.AcceptsReturn = true
        Me.TxtTotaux0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtTotaux0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtTotaux0.Enabled = false
        Me.TxtTotaux0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtTotaux0.Location = New System.Drawing.Point(640, 80)
        Me.TxtTotaux0.MaxLength = 0
        Me.TxtTotaux0.Name = "TxtTotaux0"
        Me.TxtTotaux0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtTotaux0.Size = New System.Drawing.Size(153, 20)
        Me.TxtTotaux0.TabIndex = 15
        Me.TxtTotaux0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'FraFiltres
        '
        Me.FraFiltres.BackColor = System.Drawing.SystemColors.Control
        Me.FraFiltres.Controls.Add(Me.FraType)
        Me.FraFiltres.Controls.Add(Me.RdbFiltre1)
        Me.FraFiltres.Controls.Add(Me.RdbFiltre0)
        Me.FraFiltres.Controls.Add(Me.TxtDate0)
        Me.FraFiltres.Controls.Add(Me.TxtDate1)
        Me.FraFiltres.Controls.Add(Me.LblDate0)
        Me.FraFiltres.Controls.Add(Me.LblDate1)
        Me.FraFiltres.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraFiltres.Location = New System.Drawing.Point(0, 48)
        Me.FraFiltres.Name = "FraFiltres"
        Me.FraFiltres.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraFiltres.Size = New System.Drawing.Size(633, 100)
        Me.FraFiltres.TabIndex = 0
        Me.FraFiltres.TabStop = false
        '
        'FraType
        '
        Me.FraType.BackColor = System.Drawing.SystemColors.Control
        Me.FraType.Controls.Add(Me.RdbType1)
        Me.FraType.Controls.Add(Me.RdbType0)
        Me.FraType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraType.Location = New System.Drawing.Point(400, 16)
        Me.FraType.Name = "FraType"
        Me.FraType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraType.Size = New System.Drawing.Size(225, 73)
        Me.FraType.TabIndex = 10
        Me.FraType.TabStop = false
        '
        'RdbType1
        '
        Me.RdbType1.BackColor = System.Drawing.SystemColors.Control
        Me.RdbType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbType1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbType1.Location = New System.Drawing.Point(8, 48)
        Me.RdbType1.Name = "RdbType1"
        Me.RdbType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbType1.Size = New System.Drawing.Size(201, 17)
        Me.RdbType1.TabIndex = 12
        Me.RdbType1.TabStop = true
        Me.RdbType1.Text = "Option1"
        Me.RdbType1.UseVisualStyleBackColor = false
        '
        'RdbType0
        '
        Me.RdbType0.BackColor = System.Drawing.SystemColors.Control
        Me.RdbType0.Checked = true
        Me.RdbType0.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbType0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbType0.Location = New System.Drawing.Point(8, 16)
        Me.RdbType0.Name = "RdbType0"
        Me.RdbType0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbType0.Size = New System.Drawing.Size(201, 17)
        Me.RdbType0.TabIndex = 11
        Me.RdbType0.TabStop = true
        Me.RdbType0.Text = "Option1"
        Me.RdbType0.UseVisualStyleBackColor = false
        '
        'RdbFiltre1
        '
        Me.RdbFiltre1.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFiltre1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFiltre1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFiltre1.Location = New System.Drawing.Point(200, 48)
        Me.RdbFiltre1.Name = "RdbFiltre1"
        Me.RdbFiltre1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFiltre1.Size = New System.Drawing.Size(169, 17)
        Me.RdbFiltre1.TabIndex = 7
        Me.RdbFiltre1.TabStop = true
        Me.RdbFiltre1.Text = "Option1"
        Me.RdbFiltre1.UseVisualStyleBackColor = false
        '
        'RdbFiltre0
        '
        Me.RdbFiltre0.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFiltre0.Checked = true
        Me.RdbFiltre0.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFiltre0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFiltre0.Location = New System.Drawing.Point(8, 48)
        Me.RdbFiltre0.Name = "RdbFiltre0"
        Me.RdbFiltre0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFiltre0.Size = New System.Drawing.Size(169, 17)
        Me.RdbFiltre0.TabIndex = 6
        Me.RdbFiltre0.TabStop = true
        Me.RdbFiltre0.Text = "Option1"
        Me.RdbFiltre0.UseVisualStyleBackColor = false
        '
        'TxtDate0
        '
        Me.TxtDate0.AcceptsReturn = true
        Me.TxtDate0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDate0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDate0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDate0.Location = New System.Drawing.Point(112, 16)
        Me.TxtDate0.MaxLength = 0
        Me.TxtDate0.Name = "TxtDate0"
        Me.TxtDate0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDate0.Size = New System.Drawing.Size(65, 20)
        Me.TxtDate0.TabIndex = 3
        Me.TxtDate0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtDate1
        '
        Me.TxtDate1.AcceptsReturn = true
        Me.TxtDate1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDate1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDate1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDate1.Location = New System.Drawing.Point(304, 16)
        Me.TxtDate1.MaxLength = 0
        Me.TxtDate1.Name = "TxtDate1"
        Me.TxtDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDate1.Size = New System.Drawing.Size(65, 20)
        Me.TxtDate1.TabIndex = 2
        Me.TxtDate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblDate0
        '
        Me.LblDate0.BackColor = System.Drawing.Color.Transparent
        Me.LblDate0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDate0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDate0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDate0.Location = New System.Drawing.Point(8, 16)
        Me.LblDate0.Name = "LblDate0"
        Me.LblDate0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDate0.Size = New System.Drawing.Size(97, 17)
        Me.LblDate0.TabIndex = 5
        Me.LblDate0.Text = "Label1"
        Me.LblDate0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDate1
        '
        Me.LblDate1.BackColor = System.Drawing.Color.Transparent
        Me.LblDate1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDate1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDate1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDate1.Location = New System.Drawing.Point(200, 16)
        Me.LblDate1.Name = "LblDate1"
        Me.LblDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDate1.Size = New System.Drawing.Size(97, 17)
        Me.LblDate1.TabIndex = 4
        Me.LblDate1.Text = "Label1"
        Me.LblDate1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TlbPannes
        '
        Me.TlbPannes.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbPannes.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TlbPannes.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbPannes_Button1, Me._TlbPannes_Button2, Me._TlbPannes_Button3})
        Me.TlbPannes.Location = New System.Drawing.Point(0, 0)
        Me.TlbPannes.Name = "TlbPannes"
        Me.TlbPannes.Size = New System.Drawing.Size(797, 25)
        Me.TlbPannes.TabIndex = 1
        '
        '_TlbPannes_Button1
        '
        Me._TlbPannes_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPannes_Button1.Name = "_TlbPannes_Button1"
        Me._TlbPannes_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbPannes_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbPannes_Button2
        '
        Me._TlbPannes_Button2.Name = "_TlbPannes_Button2"
        Me._TlbPannes_Button2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPannes_Button3
        '
        Me._TlbPannes_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPannes_Button3.Name = "_TlbPannes_Button3"
        Me._TlbPannes_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbPannes_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'LblTotaux1
        '
        Me.LblTotaux1.BackColor = System.Drawing.Color.Transparent
        Me.LblTotaux1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotaux1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTotaux1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTotaux1.Location = New System.Drawing.Point(640, 104)
        Me.LblTotaux1.Name = "LblTotaux1"
        Me.LblTotaux1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTotaux1.Size = New System.Drawing.Size(153, 17)
        Me.LblTotaux1.TabIndex = 14
        Me.LblTotaux1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblTotaux0
        '
        Me.LblTotaux0.BackColor = System.Drawing.Color.Transparent
        Me.LblTotaux0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTotaux0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblTotaux0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblTotaux0.Location = New System.Drawing.Point(640, 56)
        Me.LblTotaux0.Name = "LblTotaux0"
        Me.LblTotaux0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblTotaux0.Size = New System.Drawing.Size(153, 17)
        Me.LblTotaux0.TabIndex = 13
        Me.LblTotaux0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'C1FGBilans
        '
        Me.C1FGBilans.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FGBilans.AllowEditing = false
        Me.C1FGBilans.AutoGenerateColumns = false
        Me.C1FGBilans.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGBilans.ColumnInfo = "3,0,0,0,0,95,Columns:0{Style:""DataType:System.String;TextAlign:LeftCenter;"";}" & vbTab & "1{Style:""DataType:System.Decimal;TextAlign:GeneralCenter;"";}" & vbTab & "2{Style:""DataType:System.Decimal;TextAlign:GeneralCenter;"";}" & vbTab
        Me.C1FGBilans.Location = New System.Drawing.Point(4, 152)
        Me.C1FGBilans.Name = "C1FGBilans"
        Me.C1FGBilans.Rows.Count = 1
        Me.C1FGBilans.Rows.DefaultSize = 19
        Me.C1FGBilans.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FGBilans.Size = New System.Drawing.Size(788, 376)
        Me.C1FGBilans.TabIndex = 36
        '
        'FrmAnalysesCdes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(797, 533)
        Me.Controls.Add(Me.C1FGBilans)
        Me.Controls.Add(Me.TxtTotaux1)
        Me.Controls.Add(Me.TxtTotaux0)
        Me.Controls.Add(Me.FraFiltres)
        Me.Controls.Add(Me.TlbPannes)
        Me.Controls.Add(Me.LblTotaux1)
        Me.Controls.Add(Me.LblTotaux0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "FrmAnalysesCdes"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FraFiltres.ResumeLayout(false)
        Me.FraFiltres.PerformLayout
        Me.FraType.ResumeLayout(false)
        Me.TlbPannes.ResumeLayout(false)
        Me.TlbPannes.PerformLayout
        CType(Me.C1FGBilans,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents C1FGBilans As C1.Win.C1FlexGrid.C1FlexGrid
#End Region 
End Class
