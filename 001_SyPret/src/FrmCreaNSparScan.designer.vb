<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCreaNSparScan
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCreaNSparScan))
        Me.C1FGPieces = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TlbFonctions = New System.Windows.Forms.ToolStrip()
        Me._TlbFonctions_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbFonctions_Button3 = New System.Windows.Forms.ToolStripButton()
        Me.FraNS = New System.Windows.Forms.GroupBox()
        Me.TxtPU10 = New System.Windows.Forms.TextBox()
        Me.lblPU14 = New System.Windows.Forms.Label()
        Me.chkLoc = New System.Windows.Forms.CheckBox()
        Me.TxtPU6 = New System.Windows.Forms.TextBox()
        Me.lblPU6 = New System.Windows.Forms.Label()
        Me.TxtPU5 = New System.Windows.Forms.TextBox()
        Me.lblPU5 = New System.Windows.Forms.Label()
        Me.cmdDateP = New System.Windows.Forms.Button()
        Me.C1Cbo_Referent = New C1.Win.C1List.C1Combo()
        Me.lblPU8 = New System.Windows.Forms.Label()
        Me.TxtPU4 = New System.Windows.Forms.TextBox()
        Me.lblPU4 = New System.Windows.Forms.Label()
        Me.lblPU12 = New System.Windows.Forms.Label()
        Me.C1Cbo_Tiers = New C1.Win.C1List.C1Combo()
        Me.chkVerif = New System.Windows.Forms.CheckBox()
        Me.TxtPU8 = New System.Windows.Forms.TextBox()
        Me.CboFreq = New System.Windows.Forms.ComboBox()
        Me.TxtPU7 = New System.Windows.Forms.TextBox()
        Me.lblPU10 = New System.Windows.Forms.Label()
        Me.lblPU11 = New System.Windows.Forms.Label()
        Me.lblPU9 = New System.Windows.Forms.Label()
        Me.TxtPU9 = New System.Windows.Forms.TextBox()
        Me.lblPU13 = New System.Windows.Forms.Label()
        Me.CboFK0 = New System.Windows.Forms.ComboBox()
        Me.CmdMag3 = New System.Windows.Forms.Button()
        Me.TxtPU3 = New System.Windows.Forms.TextBox()
        Me.TxtPU2 = New System.Windows.Forms.TextBox()
        Me.lblPU3 = New System.Windows.Forms.Label()
        Me.lblPU7 = New System.Windows.Forms.Label()
        Me.lblPU2 = New System.Windows.Forms.Label()
        Me.TxtPU1 = New System.Windows.Forms.TextBox()
        Me.TxtPU0 = New System.Windows.Forms.TextBox()
        Me.lblPU1 = New System.Windows.Forms.Label()
        Me.lblPU0 = New System.Windows.Forms.Label()
        Me.TlbPieces = New System.Windows.Forms.ToolStrip()
        Me._TlbPieces_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.chkAjout = New System.Windows.Forms.CheckBox()
        Me.chkIncrement = New System.Windows.Forms.CheckBox()
        Me.CmdVA0 = New System.Windows.Forms.Button()
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbFonctions.SuspendLayout()
        Me.FraNS.SuspendLayout()
        CType(Me.C1Cbo_Referent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Cbo_Tiers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbPieces.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1FGPieces
        '
        Me.C1FGPieces.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FGPieces.AutoResize = True
        Me.C1FGPieces.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPieces.ColumnInfo = resources.GetString("C1FGPieces.ColumnInfo")
        Me.C1FGPieces.ExtendLastCol = True
        Me.C1FGPieces.Location = New System.Drawing.Point(-2, 285)
        Me.C1FGPieces.Name = "C1FGPieces"
        Me.C1FGPieces.Rows.Count = 1
        Me.C1FGPieces.Rows.DefaultSize = 19
        Me.C1FGPieces.Size = New System.Drawing.Size(1021, 221)
        Me.C1FGPieces.StyleInfo = resources.GetString("C1FGPieces.StyleInfo")
        Me.C1FGPieces.TabIndex = 96
        '
        'TlbFonctions
        '
        Me.TlbFonctions.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TlbFonctions.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFonctions.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFonctions.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TlbFonctions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbFonctions_Button1, Me.sep1, Me._TlbFonctions_Button3})
        Me.TlbFonctions.Location = New System.Drawing.Point(-2, 509)
        Me.TlbFonctions.Name = "TlbFonctions"
        Me.TlbFonctions.Size = New System.Drawing.Size(55, 25)
        Me.TlbFonctions.TabIndex = 97
        '
        '_TlbFonctions_Button1
        '
        Me._TlbFonctions_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbFonctions_Button1.Name = "_TlbFonctions_Button1"
        Me._TlbFonctions_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbFonctions_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        Me.sep1.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbFonctions_Button3
        '
        Me._TlbFonctions_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbFonctions_Button3.Name = "_TlbFonctions_Button3"
        Me._TlbFonctions_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbFonctions_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'FraNS
        '
        Me.FraNS.BackColor = System.Drawing.SystemColors.Control
        Me.FraNS.Controls.Add(Me.TxtPU10)
        Me.FraNS.Controls.Add(Me.lblPU14)
        Me.FraNS.Controls.Add(Me.chkLoc)
        Me.FraNS.Controls.Add(Me.TxtPU6)
        Me.FraNS.Controls.Add(Me.lblPU6)
        Me.FraNS.Controls.Add(Me.TxtPU5)
        Me.FraNS.Controls.Add(Me.lblPU5)
        Me.FraNS.Controls.Add(Me.cmdDateP)
        Me.FraNS.Controls.Add(Me.C1Cbo_Referent)
        Me.FraNS.Controls.Add(Me.lblPU8)
        Me.FraNS.Controls.Add(Me.TxtPU4)
        Me.FraNS.Controls.Add(Me.lblPU4)
        Me.FraNS.Controls.Add(Me.lblPU12)
        Me.FraNS.Controls.Add(Me.C1Cbo_Tiers)
        Me.FraNS.Controls.Add(Me.chkVerif)
        Me.FraNS.Controls.Add(Me.TxtPU8)
        Me.FraNS.Controls.Add(Me.CboFreq)
        Me.FraNS.Controls.Add(Me.TxtPU7)
        Me.FraNS.Controls.Add(Me.lblPU10)
        Me.FraNS.Controls.Add(Me.lblPU11)
        Me.FraNS.Controls.Add(Me.lblPU9)
        Me.FraNS.Controls.Add(Me.TxtPU9)
        Me.FraNS.Controls.Add(Me.lblPU13)
        Me.FraNS.Controls.Add(Me.CboFK0)
        Me.FraNS.Controls.Add(Me.CmdMag3)
        Me.FraNS.Controls.Add(Me.TxtPU3)
        Me.FraNS.Controls.Add(Me.TxtPU2)
        Me.FraNS.Controls.Add(Me.lblPU3)
        Me.FraNS.Controls.Add(Me.lblPU7)
        Me.FraNS.Controls.Add(Me.lblPU2)
        Me.FraNS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraNS.Location = New System.Drawing.Point(11, 33)
        Me.FraNS.Name = "FraNS"
        Me.FraNS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraNS.Size = New System.Drawing.Size(984, 195)
        Me.FraNS.TabIndex = 156
        Me.FraNS.TabStop = False
        '
        'TxtPU10
        '
        Me.TxtPU10.AcceptsReturn = True
        Me.TxtPU10.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU10.Location = New System.Drawing.Point(386, 156)
        Me.TxtPU10.MaxLength = 255
        Me.TxtPU10.Name = "TxtPU10"
        Me.TxtPU10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU10.Size = New System.Drawing.Size(88, 20)
        Me.TxtPU10.TabIndex = 23
        '
        'lblPU14
        '
        Me.lblPU14.BackColor = System.Drawing.Color.Transparent
        Me.lblPU14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU14.Location = New System.Drawing.Point(252, 156)
        Me.lblPU14.Name = "lblPU14"
        Me.lblPU14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU14.Size = New System.Drawing.Size(124, 17)
        Me.lblPU14.TabIndex = 177
        Me.lblPU14.Text = "Label1"
        Me.lblPU14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkLoc
        '
        Me.chkLoc.AutoSize = True
        Me.chkLoc.Location = New System.Drawing.Point(15, 156)
        Me.chkLoc.Name = "chkLoc"
        Me.chkLoc.Size = New System.Drawing.Size(58, 17)
        Me.chkLoc.TabIndex = 22
        Me.chkLoc.Text = "chkloc"
        Me.chkLoc.UseVisualStyleBackColor = True
        '
        'TxtPU6
        '
        Me.TxtPU6.AcceptsReturn = True
        Me.TxtPU6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU6.Location = New System.Drawing.Point(830, 16)
        Me.TxtPU6.MaxLength = 40
        Me.TxtPU6.Name = "TxtPU6"
        Me.TxtPU6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU6.Size = New System.Drawing.Size(68, 20)
        Me.TxtPU6.TabIndex = 13
        Me.TxtPU6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPU6
        '
        Me.lblPU6.BackColor = System.Drawing.Color.Transparent
        Me.lblPU6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU6.Location = New System.Drawing.Point(702, 16)
        Me.lblPU6.Name = "lblPU6"
        Me.lblPU6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU6.Size = New System.Drawing.Size(120, 17)
        Me.lblPU6.TabIndex = 175
        Me.lblPU6.Text = "Label1"
        Me.lblPU6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPU5
        '
        Me.TxtPU5.AcceptsReturn = True
        Me.TxtPU5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU5.Location = New System.Drawing.Point(614, 16)
        Me.TxtPU5.MaxLength = 40
        Me.TxtPU5.Name = "TxtPU5"
        Me.TxtPU5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU5.Size = New System.Drawing.Size(68, 20)
        Me.TxtPU5.TabIndex = 12
        Me.TxtPU5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPU5
        '
        Me.lblPU5.BackColor = System.Drawing.Color.Transparent
        Me.lblPU5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU5.Location = New System.Drawing.Point(510, 16)
        Me.lblPU5.Name = "lblPU5"
        Me.lblPU5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU5.Size = New System.Drawing.Size(96, 17)
        Me.lblPU5.TabIndex = 174
        Me.lblPU5.Text = "Label1"
        Me.lblPU5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdDateP
        '
        Me.cmdDateP.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDateP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDateP.Location = New System.Drawing.Point(949, 97)
        Me.cmdDateP.Name = "cmdDateP"
        Me.cmdDateP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDateP.Size = New System.Drawing.Size(19, 21)
        Me.cmdDateP.TabIndex = 20
        Me.cmdDateP.Text = "!"
        Me.cmdDateP.UseVisualStyleBackColor = False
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
        Me.C1Cbo_Referent.Location = New System.Drawing.Point(450, 66)
        Me.C1Cbo_Referent.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Referent.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Referent.MaxLength = 32767
        Me.C1Cbo_Referent.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Referent.Name = "C1Cbo_Referent"
        Me.C1Cbo_Referent.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Referent.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Referent.Size = New System.Drawing.Size(260, 21)
        Me.C1Cbo_Referent.TabIndex = 15
        Me.C1Cbo_Referent.Text = "C1Combo1"
        Me.C1Cbo_Referent.PropBag = resources.GetString("C1Cbo_Referent.PropBag")
        '
        'lblPU8
        '
        Me.lblPU8.BackColor = System.Drawing.Color.Transparent
        Me.lblPU8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU8.Location = New System.Drawing.Point(318, 66)
        Me.lblPU8.Name = "lblPU8"
        Me.lblPU8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU8.Size = New System.Drawing.Size(124, 17)
        Me.lblPU8.TabIndex = 171
        Me.lblPU8.Text = "Label1"
        Me.lblPU8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPU4
        '
        Me.TxtPU4.AcceptsReturn = True
        Me.TxtPU4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU4.Location = New System.Drawing.Point(423, 16)
        Me.TxtPU4.MaxLength = 255
        Me.TxtPU4.Name = "TxtPU4"
        Me.TxtPU4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU4.Size = New System.Drawing.Size(72, 20)
        Me.TxtPU4.TabIndex = 11
        '
        'lblPU4
        '
        Me.lblPU4.BackColor = System.Drawing.Color.Transparent
        Me.lblPU4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU4.Location = New System.Drawing.Point(295, 16)
        Me.lblPU4.Name = "lblPU4"
        Me.lblPU4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU4.Size = New System.Drawing.Size(124, 17)
        Me.lblPU4.TabIndex = 169
        Me.lblPU4.Text = "Label1"
        Me.lblPU4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU12
        '
        Me.lblPU12.BackColor = System.Drawing.Color.Transparent
        Me.lblPU12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU12.Location = New System.Drawing.Point(7, 120)
        Me.lblPU12.Name = "lblPU12"
        Me.lblPU12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU12.Size = New System.Drawing.Size(124, 17)
        Me.lblPU12.TabIndex = 168
        Me.lblPU12.Text = "Label1"
        Me.lblPU12.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.C1Cbo_Tiers.Location = New System.Drawing.Point(143, 120)
        Me.C1Cbo_Tiers.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Tiers.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Tiers.MaxLength = 32767
        Me.C1Cbo_Tiers.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Tiers.Name = "C1Cbo_Tiers"
        Me.C1Cbo_Tiers.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Tiers.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Tiers.Size = New System.Drawing.Size(256, 21)
        Me.C1Cbo_Tiers.TabIndex = 21
        Me.C1Cbo_Tiers.Text = "C1Combo1"
        Me.C1Cbo_Tiers.PropBag = resources.GetString("C1Cbo_Tiers.PropBag")
        '
        'chkVerif
        '
        Me.chkVerif.AutoSize = True
        Me.chkVerif.Location = New System.Drawing.Point(15, 92)
        Me.chkVerif.Name = "chkVerif"
        Me.chkVerif.Size = New System.Drawing.Size(65, 17)
        Me.chkVerif.TabIndex = 16
        Me.chkVerif.Text = "chkVerif"
        Me.chkVerif.UseVisualStyleBackColor = True
        '
        'TxtPU8
        '
        Me.TxtPU8.AcceptsReturn = True
        Me.TxtPU8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU8.Location = New System.Drawing.Point(853, 97)
        Me.TxtPU8.MaxLength = 255
        Me.TxtPU8.Name = "TxtPU8"
        Me.TxtPU8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU8.Size = New System.Drawing.Size(88, 20)
        Me.TxtPU8.TabIndex = 19
        '
        'CboFreq
        '
        Me.CboFreq.BackColor = System.Drawing.SystemColors.Window
        Me.CboFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFreq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboFreq.Location = New System.Drawing.Point(311, 93)
        Me.CboFreq.Name = "CboFreq"
        Me.CboFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboFreq.Size = New System.Drawing.Size(156, 21)
        Me.CboFreq.TabIndex = 17
        '
        'TxtPU7
        '
        Me.TxtPU7.AcceptsReturn = True
        Me.TxtPU7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU7.Location = New System.Drawing.Point(614, 95)
        Me.TxtPU7.MaxLength = 255
        Me.TxtPU7.Name = "TxtPU7"
        Me.TxtPU7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU7.Size = New System.Drawing.Size(88, 20)
        Me.TxtPU7.TabIndex = 18
        '
        'lblPU10
        '
        Me.lblPU10.BackColor = System.Drawing.Color.Transparent
        Me.lblPU10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU10.Location = New System.Drawing.Point(719, 97)
        Me.lblPU10.Name = "lblPU10"
        Me.lblPU10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU10.Size = New System.Drawing.Size(124, 17)
        Me.lblPU10.TabIndex = 167
        Me.lblPU10.Text = "Label1"
        Me.lblPU10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU11
        '
        Me.lblPU11.BackColor = System.Drawing.Color.Transparent
        Me.lblPU11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU11.Location = New System.Drawing.Point(207, 94)
        Me.lblPU11.Name = "lblPU11"
        Me.lblPU11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU11.Size = New System.Drawing.Size(97, 17)
        Me.lblPU11.TabIndex = 166
        Me.lblPU11.Text = "Label1"
        Me.lblPU11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU9
        '
        Me.lblPU9.BackColor = System.Drawing.Color.Transparent
        Me.lblPU9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU9.Location = New System.Drawing.Point(482, 95)
        Me.lblPU9.Name = "lblPU9"
        Me.lblPU9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU9.Size = New System.Drawing.Size(124, 17)
        Me.lblPU9.TabIndex = 165
        Me.lblPU9.Text = "Label1"
        Me.lblPU9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPU9
        '
        Me.TxtPU9.AcceptsReturn = True
        Me.TxtPU9.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU9.Location = New System.Drawing.Point(587, 122)
        Me.TxtPU9.MaxLength = 255
        Me.TxtPU9.Multiline = True
        Me.TxtPU9.Name = "TxtPU9"
        Me.TxtPU9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU9.Size = New System.Drawing.Size(386, 64)
        Me.TxtPU9.TabIndex = 24
        '
        'lblPU13
        '
        Me.lblPU13.BackColor = System.Drawing.Color.Transparent
        Me.lblPU13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU13.Location = New System.Drawing.Point(482, 124)
        Me.lblPU13.Name = "lblPU13"
        Me.lblPU13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU13.Size = New System.Drawing.Size(97, 17)
        Me.lblPU13.TabIndex = 164
        Me.lblPU13.Text = "Label1"
        Me.lblPU13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CboFK0
        '
        Me.CboFK0.BackColor = System.Drawing.SystemColors.Window
        Me.CboFK0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFK0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboFK0.Location = New System.Drawing.Point(111, 66)
        Me.CboFK0.Name = "CboFK0"
        Me.CboFK0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboFK0.Size = New System.Drawing.Size(193, 21)
        Me.CboFK0.TabIndex = 14
        '
        'CmdMag3
        '
        Me.CmdMag3.BackColor = System.Drawing.SystemColors.Control
        Me.CmdMag3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdMag3.Location = New System.Drawing.Point(255, 16)
        Me.CmdMag3.Name = "CmdMag3"
        Me.CmdMag3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdMag3.Size = New System.Drawing.Size(19, 21)
        Me.CmdMag3.TabIndex = 10
        Me.CmdMag3.Text = "?"
        Me.CmdMag3.UseVisualStyleBackColor = False
        '
        'TxtPU3
        '
        Me.TxtPU3.AcceptsReturn = True
        Me.TxtPU3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU3.Enabled = False
        Me.TxtPU3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU3.Location = New System.Drawing.Point(111, 40)
        Me.TxtPU3.MaxLength = 255
        Me.TxtPU3.Name = "TxtPU3"
        Me.TxtPU3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU3.Size = New System.Drawing.Size(137, 20)
        Me.TxtPU3.TabIndex = 11
        '
        'TxtPU2
        '
        Me.TxtPU2.AcceptsReturn = True
        Me.TxtPU2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU2.Enabled = False
        Me.TxtPU2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU2.Location = New System.Drawing.Point(111, 16)
        Me.TxtPU2.MaxLength = 255
        Me.TxtPU2.Name = "TxtPU2"
        Me.TxtPU2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU2.Size = New System.Drawing.Size(137, 20)
        Me.TxtPU2.TabIndex = 9
        '
        'lblPU3
        '
        Me.lblPU3.BackColor = System.Drawing.Color.Transparent
        Me.lblPU3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPU3.Location = New System.Drawing.Point(7, 40)
        Me.lblPU3.Name = "lblPU3"
        Me.lblPU3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU3.Size = New System.Drawing.Size(97, 17)
        Me.lblPU3.TabIndex = 163
        Me.lblPU3.Text = "Label1"
        Me.lblPU3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU7
        '
        Me.lblPU7.BackColor = System.Drawing.Color.Transparent
        Me.lblPU7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU7.Location = New System.Drawing.Point(7, 66)
        Me.lblPU7.Name = "lblPU7"
        Me.lblPU7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU7.Size = New System.Drawing.Size(97, 17)
        Me.lblPU7.TabIndex = 159
        Me.lblPU7.Text = "Label1"
        Me.lblPU7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU2
        '
        Me.lblPU2.BackColor = System.Drawing.Color.Transparent
        Me.lblPU2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPU2.Location = New System.Drawing.Point(7, 16)
        Me.lblPU2.Name = "lblPU2"
        Me.lblPU2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU2.Size = New System.Drawing.Size(97, 17)
        Me.lblPU2.TabIndex = 158
        Me.lblPU2.Text = "Label1"
        Me.lblPU2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPU1
        '
        Me.TxtPU1.AcceptsReturn = True
        Me.TxtPU1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU1.Location = New System.Drawing.Point(114, 258)
        Me.TxtPU1.MaxLength = 255
        Me.TxtPU1.Name = "TxtPU1"
        Me.TxtPU1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU1.Size = New System.Drawing.Size(371, 20)
        Me.TxtPU1.TabIndex = 164
        '
        'TxtPU0
        '
        Me.TxtPU0.AcceptsReturn = True
        Me.TxtPU0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPU0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPU0.Location = New System.Drawing.Point(114, 234)
        Me.TxtPU0.MaxLength = 255
        Me.TxtPU0.Name = "TxtPU0"
        Me.TxtPU0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPU0.Size = New System.Drawing.Size(371, 20)
        Me.TxtPU0.TabIndex = 163
        '
        'lblPU1
        '
        Me.lblPU1.BackColor = System.Drawing.Color.Transparent
        Me.lblPU1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPU1.Location = New System.Drawing.Point(10, 258)
        Me.lblPU1.Name = "lblPU1"
        Me.lblPU1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU1.Size = New System.Drawing.Size(97, 17)
        Me.lblPU1.TabIndex = 166
        Me.lblPU1.Text = "Label1"
        Me.lblPU1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPU0
        '
        Me.lblPU0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPU0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPU0.ForeColor = System.Drawing.Color.Blue
        Me.lblPU0.Location = New System.Drawing.Point(10, 234)
        Me.lblPU0.Name = "lblPU0"
        Me.lblPU0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPU0.Size = New System.Drawing.Size(97, 17)
        Me.lblPU0.TabIndex = 165
        Me.lblPU0.Text = "Label1"
        Me.lblPU0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TlbPieces
        '
        Me.TlbPieces.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbPieces.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TlbPieces.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbPieces_Button1})
        Me.TlbPieces.Location = New System.Drawing.Point(0, 0)
        Me.TlbPieces.Name = "TlbPieces"
        Me.TlbPieces.Size = New System.Drawing.Size(1031, 25)
        Me.TlbPieces.TabIndex = 167
        '
        '_TlbPieces_Button1
        '
        Me._TlbPieces_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button1.Name = "_TlbPieces_Button1"
        Me._TlbPieces_Button1.Size = New System.Drawing.Size(23, 22)
        '
        'chkAjout
        '
        Me.chkAjout.AutoSize = True
        Me.chkAjout.Checked = True
        Me.chkAjout.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAjout.Location = New System.Drawing.Point(539, 235)
        Me.chkAjout.Name = "chkAjout"
        Me.chkAjout.Size = New System.Drawing.Size(68, 17)
        Me.chkAjout.TabIndex = 168
        Me.chkAjout.Text = "chkAjout"
        Me.chkAjout.UseVisualStyleBackColor = True
        '
        'chkIncrement
        '
        Me.chkIncrement.AutoSize = True
        Me.chkIncrement.Location = New System.Drawing.Point(539, 258)
        Me.chkIncrement.Name = "chkIncrement"
        Me.chkIncrement.Size = New System.Drawing.Size(91, 17)
        Me.chkIncrement.TabIndex = 169
        Me.chkIncrement.Text = "chkIncrement"
        Me.chkIncrement.UseVisualStyleBackColor = True
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(491, 229)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(30, 25)
        Me.CmdVA0.TabIndex = 170
        Me.CmdVA0.Text = "+"
        Me.CmdVA0.UseVisualStyleBackColor = False
        Me.CmdVA0.Visible = False
        '
        'FrmCreaNSparScan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1031, 543)
        Me.ControlBox = False
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.chkIncrement)
        Me.Controls.Add(Me.chkAjout)
        Me.Controls.Add(Me.TlbPieces)
        Me.Controls.Add(Me.TxtPU1)
        Me.Controls.Add(Me.TxtPU0)
        Me.Controls.Add(Me.lblPU1)
        Me.Controls.Add(Me.lblPU0)
        Me.Controls.Add(Me.FraNS)
        Me.Controls.Add(Me.TlbFonctions)
        Me.Controls.Add(Me.C1FGPieces)
        Me.Location = New System.Drawing.Point(8, 8)
        Me.MinimizeBox = False
        Me.Name = "FrmCreaNSparScan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.C1FGPieces, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbFonctions.ResumeLayout(False)
        Me.TlbFonctions.PerformLayout()
        Me.FraNS.ResumeLayout(False)
        Me.FraNS.PerformLayout()
        CType(Me.C1Cbo_Referent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Cbo_Tiers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbPieces.ResumeLayout(False)
        Me.TlbPieces.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1FGPieces As C1.Win.C1FlexGrid.C1FlexGrid
    Public WithEvents TlbFonctions As System.Windows.Forms.ToolStrip
    Public WithEvents _TlbFonctions_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbFonctions_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents FraNS As System.Windows.Forms.GroupBox
    Public WithEvents TxtPU10 As System.Windows.Forms.TextBox
    Public WithEvents lblPU14 As System.Windows.Forms.Label
    Friend WithEvents chkLoc As System.Windows.Forms.CheckBox
    Public WithEvents TxtPU6 As System.Windows.Forms.TextBox
    Public WithEvents lblPU6 As System.Windows.Forms.Label
    Public WithEvents TxtPU5 As System.Windows.Forms.TextBox
    Public WithEvents lblPU5 As System.Windows.Forms.Label
    Public WithEvents cmdDateP As System.Windows.Forms.Button
    Friend WithEvents C1Cbo_Referent As C1.Win.C1List.C1Combo
    Public WithEvents lblPU8 As System.Windows.Forms.Label
    Public WithEvents TxtPU4 As System.Windows.Forms.TextBox
    Public WithEvents lblPU4 As System.Windows.Forms.Label
    Public WithEvents lblPU12 As System.Windows.Forms.Label
    Friend WithEvents C1Cbo_Tiers As C1.Win.C1List.C1Combo
    Friend WithEvents chkVerif As System.Windows.Forms.CheckBox
    Public WithEvents TxtPU8 As System.Windows.Forms.TextBox
    Public WithEvents CboFreq As System.Windows.Forms.ComboBox
    Public WithEvents TxtPU7 As System.Windows.Forms.TextBox
    Public WithEvents lblPU10 As System.Windows.Forms.Label
    Public WithEvents lblPU11 As System.Windows.Forms.Label
    Public WithEvents lblPU9 As System.Windows.Forms.Label
    Public WithEvents TxtPU9 As System.Windows.Forms.TextBox
    Public WithEvents lblPU13 As System.Windows.Forms.Label
    Public WithEvents CboFK0 As System.Windows.Forms.ComboBox
    Public WithEvents CmdMag3 As System.Windows.Forms.Button
    Public WithEvents TxtPU3 As System.Windows.Forms.TextBox
    Public WithEvents TxtPU2 As System.Windows.Forms.TextBox
    Public WithEvents lblPU3 As System.Windows.Forms.Label
    Public WithEvents lblPU7 As System.Windows.Forms.Label
    Public WithEvents lblPU2 As System.Windows.Forms.Label
    Public WithEvents TxtPU1 As System.Windows.Forms.TextBox
    Public WithEvents TxtPU0 As System.Windows.Forms.TextBox
    Public WithEvents lblPU1 As System.Windows.Forms.Label
    Public WithEvents lblPU0 As System.Windows.Forms.Label
    Public WithEvents TlbPieces As System.Windows.Forms.ToolStrip
    Public WithEvents _TlbPieces_Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkAjout As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncrement As System.Windows.Forms.CheckBox
    Public WithEvents CmdVA0 As System.Windows.Forms.Button
End Class
