<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmImpRetoursPieces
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
    Public WithEvents _TlbPlan_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPlan_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPlan_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPlan_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPlan_Button9 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbPlan As System.Windows.Forms.ToolStrip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmImpRetoursPieces))
        Me.TlbPlan = New System.Windows.Forms.ToolStrip
        Me._TlbPlan_Button0 = New System.Windows.Forms.ToolStripButton
        Me.sep0 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPlan_Button1 = New System.Windows.Forms.ToolStripButton
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPlan_Button3 = New System.Windows.Forms.ToolStripButton
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPlan_Button5 = New System.Windows.Forms.ToolStripButton
        Me.sep3 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPlan_Button7 = New System.Windows.Forms.ToolStripButton
        Me.sep4 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPlan_Button9 = New System.Windows.Forms.ToolStripButton
        Me.C1FGPieces = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.TlbPlan.SuspendLayout()
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlbPlan
        '
        Me.TlbPlan.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbPlan.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbPlan_Button0, Me.sep0, Me._TlbPlan_Button1, Me.sep1, Me._TlbPlan_Button3, Me.sep2, Me._TlbPlan_Button5, Me.sep3, Me._TlbPlan_Button7, Me.sep4, Me._TlbPlan_Button9})
        Me.TlbPlan.Location = New System.Drawing.Point(0, 0)
        Me.TlbPlan.Name = "TlbPlan"
        Me.TlbPlan.Size = New System.Drawing.Size(1129, 25)
        Me.TlbPlan.TabIndex = 0
        '
        '_TlbPlan_Button0
        '
        Me._TlbPlan_Button0.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPlan_Button0.ImageTransparentColor = System.Drawing.Color.White
        Me._TlbPlan_Button0.Name = "_TlbPlan_Button0"
        Me._TlbPlan_Button0.Size = New System.Drawing.Size(23, 22)
        Me._TlbPlan_Button0.Text = "ToolStripButton1"
        '
        'sep0
        '
        Me.sep0.Name = "sep0"
        Me.sep0.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPlan_Button1
        '
        Me._TlbPlan_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbPlan_Button1.Name = "_TlbPlan_Button1"
        Me._TlbPlan_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbPlan_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        Me.sep1.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPlan_Button3
        '
        Me._TlbPlan_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbPlan_Button3.Name = "_TlbPlan_Button3"
        Me._TlbPlan_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbPlan_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        Me.sep2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPlan_Button5
        '
        Me._TlbPlan_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbPlan_Button5.Name = "_TlbPlan_Button5"
        Me._TlbPlan_Button5.Size = New System.Drawing.Size(23, 22)
        Me._TlbPlan_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sep3
        '
        Me.sep3.Name = "sep3"
        Me.sep3.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPlan_Button7
        '
        Me._TlbPlan_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbPlan_Button7.Name = "_TlbPlan_Button7"
        Me._TlbPlan_Button7.Size = New System.Drawing.Size(23, 22)
        Me._TlbPlan_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sep4
        '
        Me.sep4.Name = "sep4"
        Me.sep4.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPlan_Button9
        '
        Me._TlbPlan_Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbPlan_Button9.Name = "_TlbPlan_Button9"
        Me._TlbPlan_Button9.Size = New System.Drawing.Size(23, 22)
        Me._TlbPlan_Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'C1FGPieces
        '
        Me.C1FGPieces.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FGPieces.AllowEditing = False
        Me.C1FGPieces.AutoGenerateColumns = False
        Me.C1FGPieces.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.C1FGPieces.ColumnInfo = resources.GetString("C1FGPieces.ColumnInfo")
        Me.C1FGPieces.Location = New System.Drawing.Point(0, 44)
        Me.C1FGPieces.Name = "C1FGPieces"
        Me.C1FGPieces.Rows.Count = 1
        Me.C1FGPieces.Rows.DefaultSize = 19
        Me.C1FGPieces.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FGPieces.Size = New System.Drawing.Size(1120, 376)
        Me.C1FGPieces.TabIndex = 40
        '
        'FrmImpRetoursPieces
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1129, 423)
        Me.Controls.Add(Me.C1FGPieces)
        Me.Controls.Add(Me.TlbPlan)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "FrmImpRetoursPieces"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TlbPlan.ResumeLayout(False)
        Me.TlbPlan.PerformLayout()
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _TlbPlan_Button0 As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep0 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents C1FGPieces As C1.Win.C1FlexGrid.C1FlexGrid
#End Region
End Class
