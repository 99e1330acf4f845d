<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPlanningVerif
    Inherits System.Windows.Forms.Form
#Region "Code généré par le Concepteur Windows Form "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
    End Sub
    'La méthode substituée Dispose du formulaire pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            Static fDisposing As Boolean
            If Not fDisposing Then
                fDisposing = True
            End If
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer
    Public WithEvents _TlbPieces_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbPieces As System.Windows.Forms.ToolStrip
    Public WithEvents _TlbFonctions_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFonctions As System.Windows.Forms.ToolStrip
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPlanningVerif))
        Me.TlbPieces = New System.Windows.Forms.ToolStrip
        Me._TlbPieces_Button1 = New System.Windows.Forms.ToolStripButton
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button3 = New System.Windows.Forms.ToolStripButton
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button5 = New System.Windows.Forms.ToolStripButton
        Me.TlbFonctions = New System.Windows.Forms.ToolStrip
        Me._TlbFonctions_Button1 = New System.Windows.Forms.ToolStripButton
        Me.C1FGPieces = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1Cbo_Referent = New C1.Win.C1List.C1Combo
        Me.C1Cbo_Prestataire = New C1.Win.C1List.C1Combo
        Me.CmdGrFam0 = New System.Windows.Forms.Button
        Me.FraFam = New System.Windows.Forms.GroupBox
        Me.TxtFam0 = New System.Windows.Forms.TextBox
        Me.TxtFam1 = New System.Windows.Forms.TextBox
        Me.TxtDate = New System.Windows.Forms.TextBox
        Me.ChkDate = New System.Windows.Forms.CheckBox
        Me.TlbPieces.SuspendLayout()
        Me.TlbFonctions.SuspendLayout()
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Cbo_Referent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Cbo_Prestataire, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFam.SuspendLayout()
        Me.SuspendLayout()
        '
        'TlbPieces
        '
        Me.TlbPieces.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbPieces.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TlbPieces.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbPieces_Button1, Me.sep1, Me._TlbPieces_Button3, Me.sep2, Me._TlbPieces_Button5})
        Me.TlbPieces.Location = New System.Drawing.Point(0, 0)
        Me.TlbPieces.Name = "TlbPieces"
        Me.TlbPieces.Size = New System.Drawing.Size(1084, 25)
        Me.TlbPieces.TabIndex = 2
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
        '_TlbPieces_Button3
        '
        Me._TlbPieces_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button3.Name = "_TlbPieces_Button3"
        Me._TlbPieces_Button3.Size = New System.Drawing.Size(23, 22)
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        Me.sep2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button5
        '
        Me._TlbPieces_Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button5.Name = "_TlbPieces_Button5"
        Me._TlbPieces_Button5.Size = New System.Drawing.Size(23, 22)
        Me._TlbPieces_Button5.Text = "ToolStripButton1"
        '
        'TlbFonctions
        '
        Me.TlbFonctions.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TlbFonctions.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFonctions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFonctions.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TlbFonctions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbFonctions_Button1})
        Me.TlbFonctions.Location = New System.Drawing.Point(149, 424)
        Me.TlbFonctions.Name = "TlbFonctions"
        Me.TlbFonctions.Size = New System.Drawing.Size(26, 25)
        Me.TlbFonctions.TabIndex = 1
        '
        '_TlbFonctions_Button1
        '
        Me._TlbFonctions_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbFonctions_Button1.Name = "_TlbFonctions_Button1"
        Me._TlbFonctions_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbFonctions_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'C1FGPieces
        '
        Me.C1FGPieces.AutoResize = True
        Me.C1FGPieces.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPieces.ColumnInfo = resources.GetString("C1FGPieces.ColumnInfo")
        Me.C1FGPieces.ExtendLastCol = True
        Me.C1FGPieces.Location = New System.Drawing.Point(0, 104)
        Me.C1FGPieces.Name = "C1FGPieces"
        Me.C1FGPieces.Rows.Count = 1
        Me.C1FGPieces.Rows.DefaultSize = 19
        Me.C1FGPieces.Size = New System.Drawing.Size(796, 316)
        Me.C1FGPieces.TabIndex = 0
        '
        'C1Cbo_Referent
        '
        Me.C1Cbo_Referent.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Cbo_Referent.Caption = ""
        Me.C1Cbo_Referent.CaptionHeight = 17
        Me.C1Cbo_Referent.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Cbo_Referent.ColumnCaptionHeight = 17
        Me.C1Cbo_Referent.ColumnFooterHeight = 17
        Me.C1Cbo_Referent.ContentHeight = 15
        Me.C1Cbo_Referent.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Cbo_Referent.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Cbo_Referent.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Cbo_Referent.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Cbo_Referent.EditorHeight = 15
        Me.C1Cbo_Referent.Images.Add(CType(resources.GetObject("C1Cbo_Referent.Images"), System.Drawing.Image))
        Me.C1Cbo_Referent.ItemHeight = 15
        Me.C1Cbo_Referent.Location = New System.Drawing.Point(288, 44)
        Me.C1Cbo_Referent.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Referent.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Referent.MaxLength = 32767
        Me.C1Cbo_Referent.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Referent.Name = "C1Cbo_Referent"
        Me.C1Cbo_Referent.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Referent.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Referent.Size = New System.Drawing.Size(260, 21)
        Me.C1Cbo_Referent.TabIndex = 3
        Me.C1Cbo_Referent.Text = "C1Combo1"
        Me.C1Cbo_Referent.PropBag = resources.GetString("C1Cbo_Referent.PropBag")
        '
        'C1Cbo_Prestataire
        '
        Me.C1Cbo_Prestataire.AddItemSeparator = Global.Microsoft.VisualBasic.ChrW(59)
        Me.C1Cbo_Prestataire.Caption = ""
        Me.C1Cbo_Prestataire.CaptionHeight = 17
        Me.C1Cbo_Prestataire.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.C1Cbo_Prestataire.ColumnCaptionHeight = 17
        Me.C1Cbo_Prestataire.ColumnFooterHeight = 17
        Me.C1Cbo_Prestataire.ContentHeight = 15
        Me.C1Cbo_Prestataire.DeadAreaBackColor = System.Drawing.Color.Empty
        Me.C1Cbo_Prestataire.EditorBackColor = System.Drawing.SystemColors.Window
        Me.C1Cbo_Prestataire.EditorFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.C1Cbo_Prestataire.EditorForeColor = System.Drawing.SystemColors.WindowText
        Me.C1Cbo_Prestataire.EditorHeight = 15
        Me.C1Cbo_Prestataire.Images.Add(CType(resources.GetObject("C1Cbo_Prestataire.Images"), System.Drawing.Image))
        Me.C1Cbo_Prestataire.ItemHeight = 15
        Me.C1Cbo_Prestataire.Location = New System.Drawing.Point(288, 76)
        Me.C1Cbo_Prestataire.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Prestataire.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Prestataire.MaxLength = 32767
        Me.C1Cbo_Prestataire.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Prestataire.Name = "C1Cbo_Prestataire"
        Me.C1Cbo_Prestataire.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Prestataire.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Prestataire.Size = New System.Drawing.Size(260, 21)
        Me.C1Cbo_Prestataire.TabIndex = 4
        Me.C1Cbo_Prestataire.Text = "C1Combo1"
        Me.C1Cbo_Prestataire.PropBag = resources.GetString("C1Cbo_Prestataire.PropBag")
        '
        'CmdGrFam0
        '
        Me.CmdGrFam0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdGrFam0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdGrFam0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdGrFam0.Location = New System.Drawing.Point(239, 45)
        Me.CmdGrFam0.Name = "CmdGrFam0"
        Me.CmdGrFam0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdGrFam0.Size = New System.Drawing.Size(22, 19)
        Me.CmdGrFam0.TabIndex = 38
        Me.CmdGrFam0.Text = "?"
        Me.CmdGrFam0.UseVisualStyleBackColor = False
        '
        'FraFam
        '
        Me.FraFam.BackColor = System.Drawing.SystemColors.Control
        Me.FraFam.Controls.Add(Me.TxtFam0)
        Me.FraFam.Controls.Add(Me.TxtFam1)
        Me.FraFam.Enabled = False
        Me.FraFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraFam.Location = New System.Drawing.Point(4, 36)
        Me.FraFam.Name = "FraFam"
        Me.FraFam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraFam.Size = New System.Drawing.Size(232, 62)
        Me.FraFam.TabIndex = 37
        Me.FraFam.TabStop = False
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
        Me.TxtFam0.TabIndex = 35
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
        Me.TxtFam1.TabIndex = 34
        '
        'TxtDate
        '
        Me.TxtDate.AcceptsReturn = True
        Me.TxtDate.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDate.Location = New System.Drawing.Point(688, 48)
        Me.TxtDate.MaxLength = 0
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDate.Size = New System.Drawing.Size(65, 20)
        Me.TxtDate.TabIndex = 39
        Me.TxtDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkDate
        '
        Me.ChkDate.AutoSize = True
        Me.ChkDate.Location = New System.Drawing.Point(572, 48)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(81, 17)
        Me.ChkDate.TabIndex = 40
        Me.ChkDate.Text = "CheckBox1"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'FrmPlanningVerif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1084, 470)
        Me.Controls.Add(Me.ChkDate)
        Me.Controls.Add(Me.TxtDate)
        Me.Controls.Add(Me.CmdGrFam0)
        Me.Controls.Add(Me.FraFam)
        Me.Controls.Add(Me.C1Cbo_Prestataire)
        Me.Controls.Add(Me.C1Cbo_Referent)
        Me.Controls.Add(Me.C1FGPieces)
        Me.Controls.Add(Me.TlbPieces)
        Me.Controls.Add(Me.TlbFonctions)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(152, 22)
        Me.Name = "FrmPlanningVerif"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TlbPieces.ResumeLayout(False)
        Me.TlbPieces.PerformLayout()
        Me.TlbFonctions.ResumeLayout(False)
        Me.TlbFonctions.PerformLayout()
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Cbo_Referent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Cbo_Prestataire, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFam.ResumeLayout(False)
        Me.FraFam.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1FGPieces As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _TlbPieces_Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents C1Cbo_Referent As C1.Win.C1List.C1Combo
    Friend WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _TlbPieces_Button5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents C1Cbo_Prestataire As C1.Win.C1List.C1Combo
    Public WithEvents CmdGrFam0 As System.Windows.Forms.Button
    Public WithEvents FraFam As System.Windows.Forms.GroupBox
    Public WithEvents TxtFam0 As System.Windows.Forms.TextBox
    Public WithEvents TxtFam1 As System.Windows.Forms.TextBox
    Public WithEvents TxtDate As System.Windows.Forms.TextBox
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
#End Region
End Class
