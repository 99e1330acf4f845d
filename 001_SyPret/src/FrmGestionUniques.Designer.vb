<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGestionUniques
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
    Public WithEvents _TlbPieces_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbPieces As System.Windows.Forms.ToolStrip
    Public WithEvents _TlbFonctions_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbFonctions_sep1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbFonctions_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbFonctions_sep2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbFonctions_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbFonctions As System.Windows.Forms.ToolStrip
    Friend WithEvents C1FGPieces As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _TlbPieces_Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FraGU As System.Windows.Forms.GroupBox
    Public WithEvents CmdVerrou As System.Windows.Forms.Button
    Public WithEvents LblId As System.Windows.Forms.Label
    Public WithEvents LblStock As System.Windows.Forms.Label
    Friend WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _TlbPieces_Button3 As System.Windows.Forms.ToolStripButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGestionUniques))
        Me.TlbPieces = New System.Windows.Forms.ToolStrip
        Me._TlbPieces_Button1 = New System.Windows.Forms.ToolStripButton
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button2 = New System.Windows.Forms.ToolStripButton
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button3 = New System.Windows.Forms.ToolStripButton
        Me.TlbFonctions = New System.Windows.Forms.ToolStrip
        Me._TlbFonctions_Button1 = New System.Windows.Forms.ToolStripButton
        Me._TlbFonctions_sep1 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbFonctions_Button3 = New System.Windows.Forms.ToolStripButton
        Me._TlbFonctions_sep2 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbFonctions_Button5 = New System.Windows.Forms.ToolStripButton
        Me.C1FGPieces = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.FraGU = New System.Windows.Forms.GroupBox
        Me.CmdVerrou = New System.Windows.Forms.Button
        Me.LblId = New System.Windows.Forms.Label
        Me.LblStock = New System.Windows.Forms.Label
        Me.TlbPieces.SuspendLayout()
        Me.TlbFonctions.SuspendLayout()
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraGU.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlbPieces
        '
        Me.TlbPieces.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbPieces.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TlbPieces.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbPieces_Button1, Me.sep1, Me._TlbPieces_Button2, Me.sep2, Me._TlbPieces_Button3})
        Me.TlbPieces.Location = New System.Drawing.Point(0, 0)
        Me.TlbPieces.Name = "TlbPieces"
        Me.TlbPieces.Size = New System.Drawing.Size(792, 25)
        Me.TlbPieces.TabIndex = 1
        '
        '_TlbPieces_Button1
        '
        Me._TlbPieces_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button1.Name = "_TlbPieces_Button1"
        Me._TlbPieces_Button1.Size = New System.Drawing.Size(23, 22)
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        Me.sep1.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button2
        '
        Me._TlbPieces_Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button2.Name = "_TlbPieces_Button2"
        Me._TlbPieces_Button2.Size = New System.Drawing.Size(23, 22)
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        Me.sep2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button3
        '
        Me._TlbPieces_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button3.Name = "_TlbPieces_Button3"
        Me._TlbPieces_Button3.Size = New System.Drawing.Size(23, 22)
        '
        'TlbFonctions
        '
        Me.TlbFonctions.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TlbFonctions.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFonctions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFonctions.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TlbFonctions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbFonctions_Button1, Me._TlbFonctions_sep1, Me._TlbFonctions_Button3, Me._TlbFonctions_sep2, Me._TlbFonctions_Button5})
        Me.TlbFonctions.Location = New System.Drawing.Point(6, 419)
        Me.TlbFonctions.Name = "TlbFonctions"
        Me.TlbFonctions.Size = New System.Drawing.Size(84, 25)
        Me.TlbFonctions.TabIndex = 2
        '
        '_TlbFonctions_Button1
        '
        Me._TlbFonctions_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbFonctions_Button1.Name = "_TlbFonctions_Button1"
        Me._TlbFonctions_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbFonctions_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbFonctions_sep1
        '
        Me._TlbFonctions_sep1.Name = "_TlbFonctions_sep1"
        Me._TlbFonctions_sep1.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbFonctions_Button3
        '
        Me._TlbFonctions_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbFonctions_Button3.Name = "_TlbFonctions_Button3"
        Me._TlbFonctions_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbFonctions_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbFonctions_sep2
        '
        Me._TlbFonctions_sep2.Name = "_TlbFonctions_sep2"
        Me._TlbFonctions_sep2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbFonctions_Button5
        '
        Me._TlbFonctions_Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbFonctions_Button5.Name = "_TlbFonctions_Button5"
        Me._TlbFonctions_Button5.Size = New System.Drawing.Size(23, 22)
        Me._TlbFonctions_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'C1FGPieces
        '
        Me.C1FGPieces.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FGPieces.AutoResize = True
        Me.C1FGPieces.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPieces.ColumnInfo = resources.GetString("C1FGPieces.ColumnInfo")
        Me.C1FGPieces.ExtendLastCol = True
        Me.C1FGPieces.Location = New System.Drawing.Point(0, 40)
        Me.C1FGPieces.Name = "C1FGPieces"
        Me.C1FGPieces.Rows.Count = 1
        Me.C1FGPieces.Rows.DefaultSize = 19
        Me.C1FGPieces.Size = New System.Drawing.Size(780, 372)
        Me.C1FGPieces.StyleInfo = resources.GetString("C1FGPieces.StyleInfo")
        Me.C1FGPieces.TabIndex = 95
        '
        'FraGU
        '
        Me.FraGU.Controls.Add(Me.CmdVerrou)
        Me.FraGU.Controls.Add(Me.LblId)
        Me.FraGU.Controls.Add(Me.LblStock)
        Me.FraGU.Location = New System.Drawing.Point(461, 418)
        Me.FraGU.Name = "FraGU"
        Me.FraGU.Size = New System.Drawing.Size(319, 65)
        Me.FraGU.TabIndex = 96
        Me.FraGU.TabStop = False
        '
        'CmdVerrou
        '
        Me.CmdVerrou.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVerrou.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVerrou.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVerrou.Location = New System.Drawing.Point(266, 15)
        Me.CmdVerrou.Name = "CmdVerrou"
        Me.CmdVerrou.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVerrou.Size = New System.Drawing.Size(43, 41)
        Me.CmdVerrou.TabIndex = 7
        Me.CmdVerrou.UseVisualStyleBackColor = False
        '
        'LblId
        '
        Me.LblId.BackColor = System.Drawing.SystemColors.Control
        Me.LblId.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblId.Location = New System.Drawing.Point(6, 16)
        Me.LblId.Name = "LblId"
        Me.LblId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblId.Size = New System.Drawing.Size(241, 17)
        Me.LblId.TabIndex = 6
        Me.LblId.Text = "Label1"
        '
        'LblStock
        '
        Me.LblStock.BackColor = System.Drawing.SystemColors.Control
        Me.LblStock.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblStock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblStock.Location = New System.Drawing.Point(6, 40)
        Me.LblStock.Name = "LblStock"
        Me.LblStock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblStock.Size = New System.Drawing.Size(233, 17)
        Me.LblStock.TabIndex = 5
        Me.LblStock.Text = "Label1"
        '
        'FrmGestionUniques
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(792, 476)
        Me.ControlBox = False
        Me.Controls.Add(Me.FraGU)
        Me.Controls.Add(Me.C1FGPieces)
        Me.Controls.Add(Me.TlbPieces)
        Me.Controls.Add(Me.TlbFonctions)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(8, 8)
        Me.MinimizeBox = False
        Me.Name = "FrmGestionUniques"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TlbPieces.ResumeLayout(False)
        Me.TlbPieces.PerformLayout()
        Me.TlbFonctions.ResumeLayout(False)
        Me.TlbFonctions.PerformLayout()
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraGU.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
