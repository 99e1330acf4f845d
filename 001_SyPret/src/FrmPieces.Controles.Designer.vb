Partial Class FrmPieces
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPieces))
        Me.Frapieces1 = New System.Windows.Forms.GroupBox
        Me.TxtPieces21 = New System.Windows.Forms.TextBox
        Me.LblPieces21 = New System.Windows.Forms.Label
        Me.cmdRep = New System.Windows.Forms.Button
        Me.TxtPieces20 = New System.Windows.Forms.TextBox
        Me.LblPieces20 = New System.Windows.Forms.Label
        Me.LblPieces19 = New System.Windows.Forms.Label
        Me.CboFreq = New System.Windows.Forms.ComboBox
        Me.TxtPieces8 = New System.Windows.Forms.TextBox
        Me.LblPieces8 = New System.Windows.Forms.Label
        Me.TxtPieces12 = New System.Windows.Forms.TextBox
        Me.TxtPieces11 = New System.Windows.Forms.TextBox
        Me.LblPieces12 = New System.Windows.Forms.Label
        Me.LblPieces11 = New System.Windows.Forms.Label
        Me.TxtPieces6 = New System.Windows.Forms.TextBox
        Me.TxtPieces7 = New System.Windows.Forms.TextBox
        Me.TxtPieces9 = New System.Windows.Forms.TextBox
        Me.TxtPieces10 = New System.Windows.Forms.TextBox
        Me.CboDP2 = New System.Windows.Forms.ComboBox
        Me.TxtPieces18 = New System.Windows.Forms.TextBox
        Me.TxtPieces19 = New System.Windows.Forms.TextBox
        Me.CmdMag = New System.Windows.Forms.Button
        Me.TxtPieces17 = New System.Windows.Forms.TextBox
        Me.TxtPieces16 = New System.Windows.Forms.TextBox
        Me.LblPieces6 = New System.Windows.Forms.Label
        Me.LblPieces7 = New System.Windows.Forms.Label
        Me.LblPieces9 = New System.Windows.Forms.Label
        Me.LblPieces10 = New System.Windows.Forms.Label
        Me.LblPieces16 = New System.Windows.Forms.Label
        Me.LblPieces17 = New System.Windows.Forms.Label
        Me.LblPieces15 = New System.Windows.Forms.Label
        Me.LblPieces14 = New System.Windows.Forms.Label
        Me.Frapieces0 = New System.Windows.Forms.GroupBox
        Me.LblPieces18 = New System.Windows.Forms.Label
        Me.C1Cbo_Referent = New C1.Win.C1List.C1Combo
        Me.CmdImage = New System.Windows.Forms.Button
        Me.TxtPieces15 = New System.Windows.Forms.TextBox
        Me.LblPieces13 = New System.Windows.Forms.Label
        Me.ChkUnique = New System.Windows.Forms.CheckBox
        Me.TxtPieces5 = New System.Windows.Forms.TextBox
        Me.CboDP0 = New System.Windows.Forms.ComboBox
        Me.CmdFam = New System.Windows.Forms.Button
        Me.TxtPieces4 = New System.Windows.Forms.TextBox
        Me.TxtPieces3 = New System.Windows.Forms.TextBox
        Me.TxtPieces2 = New System.Windows.Forms.TextBox
        Me.TxtPieces0 = New System.Windows.Forms.TextBox
        Me.TxtPieces1 = New System.Windows.Forms.TextBox
        Me.LblPieces5 = New System.Windows.Forms.Label
        Me.LblPieces4 = New System.Windows.Forms.Label
        Me.LblPieces3 = New System.Windows.Forms.Label
        Me.LblPieces2 = New System.Windows.Forms.Label
        Me.LblPieces0 = New System.Windows.Forms.Label
        Me.LblPieces1 = New System.Windows.Forms.Label
        Me.CmdGrFam0 = New System.Windows.Forms.Button
        Me.CmdGrFam1 = New System.Windows.Forms.Button
        Me.FraFam = New System.Windows.Forms.GroupBox
        Me.TxtFam0 = New System.Windows.Forms.TextBox
        Me.TxtFam1 = New System.Windows.Forms.TextBox
        Me.CmdVA0 = New System.Windows.Forms.Button
        Me.CmdVA1 = New System.Windows.Forms.Button
        Me.TlbPieces = New System.Windows.Forms.ToolStrip
        Me._TlbPieces_Button1 = New System.Windows.Forms.ToolStripButton
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button3 = New System.Windows.Forms.ToolStripButton
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button5 = New System.Windows.Forms.ToolStripButton
        Me.sep3 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button7 = New System.Windows.Forms.ToolStripButton
        Me.sep4 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button9 = New System.Windows.Forms.ToolStripButton
        Me.sep5 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button11 = New System.Windows.Forms.ToolStripButton
        Me.sep6 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button13 = New System.Windows.Forms.ToolStripButton
        Me.sep7 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button15 = New System.Windows.Forms.ToolStripButton
        Me.sep8 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button17 = New System.Windows.Forms.ToolStripButton
        Me.ComDImageOpen = New System.Windows.Forms.OpenFileDialog
        Me.TabCPieces = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.C1FGUniques = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.TlbFct0 = New System.Windows.Forms.ToolStrip
        Me.TlbFct0_Button1 = New System.Windows.Forms.ToolStripButton
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TlbHabil = New System.Windows.Forms.ToolStrip
        Me.TlbHabil_Button1 = New System.Windows.Forms.ToolStripButton
        Me.C1FGHabil = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.C1FGStocks = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.TlbStocks = New System.Windows.Forms.ToolStrip
        Me._TlbStocks_Button1 = New System.Windows.Forms.ToolStripButton
        Me._TlbStocks_Button2 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbStocks_Button3 = New System.Windows.Forms.ToolStripButton
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.C1FGTiers = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.TlbFct3 = New System.Windows.Forms.ToolStrip
        Me.TlbFct3_Button1 = New System.Windows.Forms.ToolStripButton
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.C1FGPrets = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.LblPiece = New System.Windows.Forms.Label
        Me.CmdPiece = New System.Windows.Forms.Button
        Me.TxtPiece = New System.Windows.Forms.TextBox
        Me.C1FGPieces1 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Frapieces1.SuspendLayout()
        Me.Frapieces0.SuspendLayout()
        CType(Me.C1Cbo_Referent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraFam.SuspendLayout()
        Me.TlbPieces.SuspendLayout()
        Me.TabCPieces.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.C1FGUniques, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbFct0.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TlbHabil.SuspendLayout()
        CType(Me.C1FGHabil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.C1FGStocks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbStocks.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.C1FGTiers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbFct3.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FGPieces1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frapieces1
        '
        Me.Frapieces1.BackColor = System.Drawing.SystemColors.Control
        Me.Frapieces1.Controls.Add(Me.TxtPieces21)
        Me.Frapieces1.Controls.Add(Me.LblPieces21)
        Me.Frapieces1.Controls.Add(Me.cmdRep)
        Me.Frapieces1.Controls.Add(Me.TxtPieces20)
        Me.Frapieces1.Controls.Add(Me.LblPieces20)
        Me.Frapieces1.Controls.Add(Me.LblPieces19)
        Me.Frapieces1.Controls.Add(Me.CboFreq)
        Me.Frapieces1.Controls.Add(Me.TxtPieces8)
        Me.Frapieces1.Controls.Add(Me.LblPieces8)
        Me.Frapieces1.Controls.Add(Me.TxtPieces12)
        Me.Frapieces1.Controls.Add(Me.TxtPieces11)
        Me.Frapieces1.Controls.Add(Me.LblPieces12)
        Me.Frapieces1.Controls.Add(Me.LblPieces11)
        Me.Frapieces1.Controls.Add(Me.TxtPieces6)
        Me.Frapieces1.Controls.Add(Me.TxtPieces7)
        Me.Frapieces1.Controls.Add(Me.TxtPieces9)
        Me.Frapieces1.Controls.Add(Me.TxtPieces10)
        Me.Frapieces1.Controls.Add(Me.CboDP2)
        Me.Frapieces1.Controls.Add(Me.TxtPieces18)
        Me.Frapieces1.Controls.Add(Me.TxtPieces19)
        Me.Frapieces1.Controls.Add(Me.CmdMag)
        Me.Frapieces1.Controls.Add(Me.TxtPieces17)
        Me.Frapieces1.Controls.Add(Me.TxtPieces16)
        Me.Frapieces1.Controls.Add(Me.LblPieces6)
        Me.Frapieces1.Controls.Add(Me.LblPieces7)
        Me.Frapieces1.Controls.Add(Me.LblPieces9)
        Me.Frapieces1.Controls.Add(Me.LblPieces10)
        Me.Frapieces1.Controls.Add(Me.LblPieces16)
        Me.Frapieces1.Controls.Add(Me.LblPieces17)
        Me.Frapieces1.Controls.Add(Me.LblPieces15)
        Me.Frapieces1.Controls.Add(Me.LblPieces14)
        Me.Frapieces1.Enabled = False
        Me.Frapieces1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frapieces1.Location = New System.Drawing.Point(0, 0)
        Me.Frapieces1.Name = "Frapieces1"
        Me.Frapieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frapieces1.Size = New System.Drawing.Size(519, 345)
        Me.Frapieces1.TabIndex = 32
        Me.Frapieces1.TabStop = False
        '
        'TxtPieces21
        '
        Me.TxtPieces21.AcceptsReturn = True
        Me.TxtPieces21.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces21.Location = New System.Drawing.Point(432, 16)
        Me.TxtPieces21.MaxLength = 40
        Me.TxtPieces21.Name = "TxtPieces21"
        Me.TxtPieces21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces21.Size = New System.Drawing.Size(68, 20)
        Me.TxtPieces21.TabIndex = 14
        Me.TxtPieces21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblPieces21
        '
        Me.LblPieces21.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces21.Location = New System.Drawing.Point(260, 16)
        Me.LblPieces21.Name = "LblPieces21"
        Me.LblPieces21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces21.Size = New System.Drawing.Size(161, 17)
        Me.LblPieces21.TabIndex = 85
        Me.LblPieces21.Text = "Label1"
        Me.LblPieces21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdRep
        '
        Me.cmdRep.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRep.Location = New System.Drawing.Point(468, 224)
        Me.cmdRep.Name = "cmdRep"
        Me.cmdRep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRep.Size = New System.Drawing.Size(24, 21)
        Me.cmdRep.TabIndex = 25
        Me.cmdRep.Text = "..."
        Me.cmdRep.UseVisualStyleBackColor = False
        '
        'TxtPieces20
        '
        Me.TxtPieces20.AcceptsReturn = True
        Me.TxtPieces20.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces20.Location = New System.Drawing.Point(112, 224)
        Me.TxtPieces20.MaxLength = 50
        Me.TxtPieces20.Name = "TxtPieces20"
        Me.TxtPieces20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces20.Size = New System.Drawing.Size(352, 20)
        Me.TxtPieces20.TabIndex = 24
        '
        'LblPieces20
        '
        Me.LblPieces20.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces20.Location = New System.Drawing.Point(8, 224)
        Me.LblPieces20.Name = "LblPieces20"
        Me.LblPieces20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces20.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces20.TabIndex = 84
        Me.LblPieces20.Text = "Label1"
        Me.LblPieces20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces19
        '
        Me.LblPieces19.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces19.Location = New System.Drawing.Point(8, 188)
        Me.LblPieces19.Name = "LblPieces19"
        Me.LblPieces19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces19.Size = New System.Drawing.Size(161, 17)
        Me.LblPieces19.TabIndex = 83
        Me.LblPieces19.Text = "Qté"
        Me.LblPieces19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CboFreq
        '
        Me.CboFreq.BackColor = System.Drawing.SystemColors.Window
        Me.CboFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFreq.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboFreq.Location = New System.Drawing.Point(180, 188)
        Me.CboFreq.Name = "CboFreq"
        Me.CboFreq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboFreq.Size = New System.Drawing.Size(160, 21)
        Me.CboFreq.TabIndex = 23
        '
        'TxtPieces8
        '
        Me.TxtPieces8.AcceptsReturn = True
        Me.TxtPieces8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces8.Enabled = False
        Me.TxtPieces8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces8.Location = New System.Drawing.Point(428, 102)
        Me.TxtPieces8.MaxLength = 40
        Me.TxtPieces8.Name = "TxtPieces8"
        Me.TxtPieces8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces8.Size = New System.Drawing.Size(57, 20)
        Me.TxtPieces8.TabIndex = 81
        Me.TxtPieces8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblPieces8
        '
        Me.LblPieces8.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces8.Location = New System.Drawing.Point(256, 102)
        Me.LblPieces8.Name = "LblPieces8"
        Me.LblPieces8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces8.Size = New System.Drawing.Size(161, 17)
        Me.LblPieces8.TabIndex = 80
        Me.LblPieces8.Text = "Qté"
        Me.LblPieces8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPieces12
        '
        Me.TxtPieces12.AcceptsReturn = True
        Me.TxtPieces12.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces12.Enabled = False
        Me.TxtPieces12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces12.Location = New System.Drawing.Point(428, 160)
        Me.TxtPieces12.MaxLength = 40
        Me.TxtPieces12.Name = "TxtPieces12"
        Me.TxtPieces12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces12.Size = New System.Drawing.Size(57, 20)
        Me.TxtPieces12.TabIndex = 22
        Me.TxtPieces12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPieces11
        '
        Me.TxtPieces11.AcceptsReturn = True
        Me.TxtPieces11.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces11.Enabled = False
        Me.TxtPieces11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces11.Location = New System.Drawing.Point(180, 160)
        Me.TxtPieces11.MaxLength = 40
        Me.TxtPieces11.Name = "TxtPieces11"
        Me.TxtPieces11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces11.Size = New System.Drawing.Size(57, 20)
        Me.TxtPieces11.TabIndex = 21
        Me.TxtPieces11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblPieces12
        '
        Me.LblPieces12.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces12.Location = New System.Drawing.Point(256, 160)
        Me.LblPieces12.Name = "LblPieces12"
        Me.LblPieces12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces12.Size = New System.Drawing.Size(161, 17)
        Me.LblPieces12.TabIndex = 79
        Me.LblPieces12.Text = "Qté"
        Me.LblPieces12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces11
        '
        Me.LblPieces11.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces11.Location = New System.Drawing.Point(8, 160)
        Me.LblPieces11.Name = "LblPieces11"
        Me.LblPieces11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces11.Size = New System.Drawing.Size(161, 17)
        Me.LblPieces11.TabIndex = 78
        Me.LblPieces11.Text = "Qté"
        Me.LblPieces11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtPieces6
        '
        Me.TxtPieces6.AcceptsReturn = True
        Me.TxtPieces6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces6.Location = New System.Drawing.Point(180, 13)
        Me.TxtPieces6.MaxLength = 40
        Me.TxtPieces6.Name = "TxtPieces6"
        Me.TxtPieces6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces6.Size = New System.Drawing.Size(68, 20)
        Me.TxtPieces6.TabIndex = 13
        Me.TxtPieces6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPieces7
        '
        Me.TxtPieces7.AcceptsReturn = True
        Me.TxtPieces7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces7.Enabled = False
        Me.TxtPieces7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces7.Location = New System.Drawing.Point(180, 102)
        Me.TxtPieces7.MaxLength = 40
        Me.TxtPieces7.Name = "TxtPieces7"
        Me.TxtPieces7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces7.Size = New System.Drawing.Size(57, 20)
        Me.TxtPieces7.TabIndex = 18
        Me.TxtPieces7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPieces9
        '
        Me.TxtPieces9.AcceptsReturn = True
        Me.TxtPieces9.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces9.Enabled = False
        Me.TxtPieces9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces9.Location = New System.Drawing.Point(179, 131)
        Me.TxtPieces9.MaxLength = 40
        Me.TxtPieces9.Name = "TxtPieces9"
        Me.TxtPieces9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces9.Size = New System.Drawing.Size(57, 20)
        Me.TxtPieces9.TabIndex = 19
        Me.TxtPieces9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtPieces10
        '
        Me.TxtPieces10.AcceptsReturn = True
        Me.TxtPieces10.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces10.Enabled = False
        Me.TxtPieces10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces10.Location = New System.Drawing.Point(428, 131)
        Me.TxtPieces10.MaxLength = 40
        Me.TxtPieces10.Name = "TxtPieces10"
        Me.TxtPieces10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces10.Size = New System.Drawing.Size(57, 20)
        Me.TxtPieces10.TabIndex = 20
        Me.TxtPieces10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CboDP2
        '
        Me.CboDP2.BackColor = System.Drawing.SystemColors.Window
        Me.CboDP2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDP2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboDP2.Location = New System.Drawing.Point(364, 68)
        Me.CboDP2.Name = "CboDP2"
        Me.CboDP2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboDP2.Size = New System.Drawing.Size(137, 21)
        Me.CboDP2.TabIndex = 17
        '
        'TxtPieces18
        '
        Me.TxtPieces18.AcceptsReturn = True
        Me.TxtPieces18.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces18.Enabled = False
        Me.TxtPieces18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces18.Location = New System.Drawing.Point(180, 42)
        Me.TxtPieces18.MaxLength = 80
        Me.TxtPieces18.Name = "TxtPieces18"
        Me.TxtPieces18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces18.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces18.TabIndex = 14
        '
        'TxtPieces19
        '
        Me.TxtPieces19.AcceptsReturn = True
        Me.TxtPieces19.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces19.Enabled = False
        Me.TxtPieces19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces19.Location = New System.Drawing.Point(180, 66)
        Me.TxtPieces19.MaxLength = 80
        Me.TxtPieces19.Name = "TxtPieces19"
        Me.TxtPieces19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces19.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces19.TabIndex = 15
        '
        'CmdMag
        '
        Me.CmdMag.BackColor = System.Drawing.SystemColors.Control
        Me.CmdMag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdMag.Location = New System.Drawing.Point(324, 66)
        Me.CmdMag.Name = "CmdMag"
        Me.CmdMag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdMag.Size = New System.Drawing.Size(24, 21)
        Me.CmdMag.TabIndex = 16
        Me.CmdMag.Text = "..."
        Me.CmdMag.UseVisualStyleBackColor = False
        '
        'TxtPieces17
        '
        Me.TxtPieces17.AcceptsReturn = True
        Me.TxtPieces17.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces17.Location = New System.Drawing.Point(112, 274)
        Me.TxtPieces17.MaxLength = 60
        Me.TxtPieces17.Multiline = True
        Me.TxtPieces17.Name = "TxtPieces17"
        Me.TxtPieces17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces17.Size = New System.Drawing.Size(377, 43)
        Me.TxtPieces17.TabIndex = 27
        '
        'TxtPieces16
        '
        Me.TxtPieces16.AcceptsReturn = True
        Me.TxtPieces16.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces16.Location = New System.Drawing.Point(112, 250)
        Me.TxtPieces16.MaxLength = 50
        Me.TxtPieces16.Name = "TxtPieces16"
        Me.TxtPieces16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces16.Size = New System.Drawing.Size(377, 20)
        Me.TxtPieces16.TabIndex = 26
        '
        'LblPieces6
        '
        Me.LblPieces6.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces6.Location = New System.Drawing.Point(8, 13)
        Me.LblPieces6.Name = "LblPieces6"
        Me.LblPieces6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces6.Size = New System.Drawing.Size(161, 17)
        Me.LblPieces6.TabIndex = 77
        Me.LblPieces6.Text = "Label1"
        Me.LblPieces6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces7
        '
        Me.LblPieces7.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces7.Location = New System.Drawing.Point(8, 102)
        Me.LblPieces7.Name = "LblPieces7"
        Me.LblPieces7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces7.Size = New System.Drawing.Size(161, 17)
        Me.LblPieces7.TabIndex = 76
        Me.LblPieces7.Text = "Label1"
        Me.LblPieces7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces9
        '
        Me.LblPieces9.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces9.Location = New System.Drawing.Point(7, 131)
        Me.LblPieces9.Name = "LblPieces9"
        Me.LblPieces9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces9.Size = New System.Drawing.Size(161, 17)
        Me.LblPieces9.TabIndex = 74
        Me.LblPieces9.Text = "Qté"
        Me.LblPieces9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces10
        '
        Me.LblPieces10.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces10.Location = New System.Drawing.Point(256, 131)
        Me.LblPieces10.Name = "LblPieces10"
        Me.LblPieces10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces10.Size = New System.Drawing.Size(161, 17)
        Me.LblPieces10.TabIndex = 73
        Me.LblPieces10.Text = "Label1"
        Me.LblPieces10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces16
        '
        Me.LblPieces16.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces16.Location = New System.Drawing.Point(364, 44)
        Me.LblPieces16.Name = "LblPieces16"
        Me.LblPieces16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces16.Size = New System.Drawing.Size(136, 17)
        Me.LblPieces16.TabIndex = 72
        Me.LblPieces16.Text = "Label1"
        Me.LblPieces16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces17
        '
        Me.LblPieces17.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces17.Location = New System.Drawing.Point(8, 66)
        Me.LblPieces17.Name = "LblPieces17"
        Me.LblPieces17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces17.Size = New System.Drawing.Size(161, 17)
        Me.LblPieces17.TabIndex = 71
        Me.LblPieces17.Text = "Label1"
        Me.LblPieces17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces15
        '
        Me.LblPieces15.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces15.Location = New System.Drawing.Point(8, 274)
        Me.LblPieces15.Name = "LblPieces15"
        Me.LblPieces15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces15.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces15.TabIndex = 46
        Me.LblPieces15.Text = "Label1"
        Me.LblPieces15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces14
        '
        Me.LblPieces14.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces14.Location = New System.Drawing.Point(8, 250)
        Me.LblPieces14.Name = "LblPieces14"
        Me.LblPieces14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces14.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces14.TabIndex = 45
        Me.LblPieces14.Text = "Label1"
        Me.LblPieces14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frapieces0
        '
        Me.Frapieces0.BackColor = System.Drawing.SystemColors.Control
        Me.Frapieces0.Controls.Add(Me.LblPieces18)
        Me.Frapieces0.Controls.Add(Me.C1Cbo_Referent)
        Me.Frapieces0.Controls.Add(Me.CmdImage)
        Me.Frapieces0.Controls.Add(Me.TxtPieces15)
        Me.Frapieces0.Controls.Add(Me.LblPieces13)
        Me.Frapieces0.Controls.Add(Me.ChkUnique)
        Me.Frapieces0.Controls.Add(Me.TxtPieces5)
        Me.Frapieces0.Controls.Add(Me.CboDP0)
        Me.Frapieces0.Controls.Add(Me.CmdFam)
        Me.Frapieces0.Controls.Add(Me.TxtPieces4)
        Me.Frapieces0.Controls.Add(Me.TxtPieces3)
        Me.Frapieces0.Controls.Add(Me.TxtPieces2)
        Me.Frapieces0.Controls.Add(Me.TxtPieces0)
        Me.Frapieces0.Controls.Add(Me.TxtPieces1)
        Me.Frapieces0.Controls.Add(Me.LblPieces5)
        Me.Frapieces0.Controls.Add(Me.LblPieces4)
        Me.Frapieces0.Controls.Add(Me.LblPieces3)
        Me.Frapieces0.Controls.Add(Me.LblPieces2)
        Me.Frapieces0.Controls.Add(Me.LblPieces0)
        Me.Frapieces0.Controls.Add(Me.LblPieces1)
        Me.Frapieces0.Enabled = False
        Me.Frapieces0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frapieces0.Location = New System.Drawing.Point(1, 0)
        Me.Frapieces0.Name = "Frapieces0"
        Me.Frapieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frapieces0.Size = New System.Drawing.Size(518, 345)
        Me.Frapieces0.TabIndex = 28
        Me.Frapieces0.TabStop = False
        '
        'LblPieces18
        '
        Me.LblPieces18.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces18.Location = New System.Drawing.Point(10, 295)
        Me.LblPieces18.Name = "LblPieces18"
        Me.LblPieces18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces18.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces18.TabIndex = 49
        Me.LblPieces18.Text = "Label1"
        Me.LblPieces18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'C1Cbo_Referent
        '
        Me.C1Cbo_Referent.AddItemSeparator = ";"c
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
        Me.C1Cbo_Referent.Location = New System.Drawing.Point(113, 295)
        Me.C1Cbo_Referent.MatchEntryTimeout = CType(2000, Long)
        Me.C1Cbo_Referent.MaxDropDownItems = CType(5, Short)
        Me.C1Cbo_Referent.MaxLength = 32767
        Me.C1Cbo_Referent.MouseCursor = System.Windows.Forms.Cursors.Default
        Me.C1Cbo_Referent.Name = "C1Cbo_Referent"
        Me.C1Cbo_Referent.RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
        Me.C1Cbo_Referent.RowSubDividerColor = System.Drawing.Color.DarkGray
        Me.C1Cbo_Referent.Size = New System.Drawing.Size(240, 21)
        Me.C1Cbo_Referent.TabIndex = 13
        Me.C1Cbo_Referent.Text = "C1Combo1"
        Me.C1Cbo_Referent.PropBag = resources.GetString("C1Cbo_Referent.PropBag")
        '
        'CmdImage
        '
        Me.CmdImage.BackColor = System.Drawing.SystemColors.Control
        Me.CmdImage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdImage.Location = New System.Drawing.Point(478, 259)
        Me.CmdImage.Name = "CmdImage"
        Me.CmdImage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdImage.Size = New System.Drawing.Size(26, 21)
        Me.CmdImage.TabIndex = 12
        Me.CmdImage.Text = "..."
        Me.CmdImage.UseVisualStyleBackColor = False
        '
        'TxtPieces15
        '
        Me.TxtPieces15.AcceptsReturn = True
        Me.TxtPieces15.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces15.Location = New System.Drawing.Point(113, 259)
        Me.TxtPieces15.MaxLength = 255
        Me.TxtPieces15.Name = "TxtPieces15"
        Me.TxtPieces15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces15.Size = New System.Drawing.Size(359, 20)
        Me.TxtPieces15.TabIndex = 11
        '
        'LblPieces13
        '
        Me.LblPieces13.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces13.Location = New System.Drawing.Point(9, 259)
        Me.LblPieces13.Name = "LblPieces13"
        Me.LblPieces13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces13.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces13.TabIndex = 47
        Me.LblPieces13.Text = "Label1"
        Me.LblPieces13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ChkUnique
        '
        Me.ChkUnique.BackColor = System.Drawing.SystemColors.Control
        Me.ChkUnique.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkUnique.Location = New System.Drawing.Point(112, 64)
        Me.ChkUnique.Name = "ChkUnique"
        Me.ChkUnique.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkUnique.Size = New System.Drawing.Size(377, 17)
        Me.ChkUnique.TabIndex = 4
        Me.ChkUnique.Text = "Check1"
        Me.ChkUnique.UseVisualStyleBackColor = False
        '
        'TxtPieces5
        '
        Me.TxtPieces5.AcceptsReturn = True
        Me.TxtPieces5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces5.Location = New System.Drawing.Point(360, 224)
        Me.TxtPieces5.MaxLength = 80
        Me.TxtPieces5.Name = "TxtPieces5"
        Me.TxtPieces5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces5.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces5.TabIndex = 10
        '
        'CboDP0
        '
        Me.CboDP0.BackColor = System.Drawing.SystemColors.Window
        Me.CboDP0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDP0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboDP0.Location = New System.Drawing.Point(112, 224)
        Me.CboDP0.Name = "CboDP0"
        Me.CboDP0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboDP0.Size = New System.Drawing.Size(137, 21)
        Me.CboDP0.TabIndex = 9
        '
        'CmdFam
        '
        Me.CmdFam.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFam.Location = New System.Drawing.Point(256, 192)
        Me.CmdFam.Name = "CmdFam"
        Me.CmdFam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdFam.Size = New System.Drawing.Size(24, 21)
        Me.CmdFam.TabIndex = 8
        Me.CmdFam.Text = "..."
        Me.CmdFam.UseVisualStyleBackColor = False
        '
        'TxtPieces4
        '
        Me.TxtPieces4.AcceptsReturn = True
        Me.TxtPieces4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces4.Enabled = False
        Me.TxtPieces4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces4.Location = New System.Drawing.Point(112, 192)
        Me.TxtPieces4.MaxLength = 25
        Me.TxtPieces4.Name = "TxtPieces4"
        Me.TxtPieces4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces4.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces4.TabIndex = 7
        '
        'TxtPieces3
        '
        Me.TxtPieces3.AcceptsReturn = True
        Me.TxtPieces3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces3.Enabled = False
        Me.TxtPieces3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces3.Location = New System.Drawing.Point(112, 168)
        Me.TxtPieces3.MaxLength = 20
        Me.TxtPieces3.Name = "TxtPieces3"
        Me.TxtPieces3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces3.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces3.TabIndex = 6
        '
        'TxtPieces2
        '
        Me.TxtPieces2.AcceptsReturn = True
        Me.TxtPieces2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces2.Location = New System.Drawing.Point(112, 88)
        Me.TxtPieces2.MaxLength = 0
        Me.TxtPieces2.Multiline = True
        Me.TxtPieces2.Name = "TxtPieces2"
        Me.TxtPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces2.Size = New System.Drawing.Size(385, 75)
        Me.TxtPieces2.TabIndex = 5
        '
        'TxtPieces0
        '
        Me.TxtPieces0.AcceptsReturn = True
        Me.TxtPieces0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces0.Location = New System.Drawing.Point(112, 16)
        Me.TxtPieces0.MaxLength = 50
        Me.TxtPieces0.Name = "TxtPieces0"
        Me.TxtPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces0.Size = New System.Drawing.Size(306, 20)
        Me.TxtPieces0.TabIndex = 2
        '
        'TxtPieces1
        '
        Me.TxtPieces1.AcceptsReturn = True
        Me.TxtPieces1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces1.Location = New System.Drawing.Point(112, 40)
        Me.TxtPieces1.MaxLength = 120
        Me.TxtPieces1.Name = "TxtPieces1"
        Me.TxtPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces1.Size = New System.Drawing.Size(385, 20)
        Me.TxtPieces1.TabIndex = 3
        '
        'LblPieces5
        '
        Me.LblPieces5.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces5.Location = New System.Drawing.Point(256, 224)
        Me.LblPieces5.Name = "LblPieces5"
        Me.LblPieces5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces5.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces5.TabIndex = 41
        Me.LblPieces5.Text = "Label1"
        Me.LblPieces5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces4
        '
        Me.LblPieces4.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces4.Location = New System.Drawing.Point(8, 224)
        Me.LblPieces4.Name = "LblPieces4"
        Me.LblPieces4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces4.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces4.TabIndex = 40
        Me.LblPieces4.Text = "Label1"
        Me.LblPieces4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces3
        '
        Me.LblPieces3.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces3.Location = New System.Drawing.Point(8, 168)
        Me.LblPieces3.Name = "LblPieces3"
        Me.LblPieces3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces3.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces3.TabIndex = 39
        Me.LblPieces3.Text = "Label1"
        Me.LblPieces3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces2
        '
        Me.LblPieces2.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces2.Location = New System.Drawing.Point(9, 88)
        Me.LblPieces2.Name = "LblPieces2"
        Me.LblPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces2.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces2.TabIndex = 38
        Me.LblPieces2.Text = "Label1"
        Me.LblPieces2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces0
        '
        Me.LblPieces0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblPieces0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces0.ForeColor = System.Drawing.Color.Blue
        Me.LblPieces0.Location = New System.Drawing.Point(8, 16)
        Me.LblPieces0.Name = "LblPieces0"
        Me.LblPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces0.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces0.TabIndex = 30
        Me.LblPieces0.Text = "Label1"
        Me.LblPieces0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblPieces1
        '
        Me.LblPieces1.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces1.ForeColor = System.Drawing.Color.Blue
        Me.LblPieces1.Location = New System.Drawing.Point(8, 40)
        Me.LblPieces1.Name = "LblPieces1"
        Me.LblPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces1.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces1.TabIndex = 29
        Me.LblPieces1.Text = "Label1"
        Me.LblPieces1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdGrFam0
        '
        Me.CmdGrFam0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdGrFam0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdGrFam0.Location = New System.Drawing.Point(237, 56)
        Me.CmdGrFam0.Name = "CmdGrFam0"
        Me.CmdGrFam0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdGrFam0.Size = New System.Drawing.Size(22, 19)
        Me.CmdGrFam0.TabIndex = 36
        Me.CmdGrFam0.Text = "?"
        Me.CmdGrFam0.UseVisualStyleBackColor = False
        '
        'CmdGrFam1
        '
        Me.CmdGrFam1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdGrFam1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdGrFam1.Location = New System.Drawing.Point(237, 88)
        Me.CmdGrFam1.Name = "CmdGrFam1"
        Me.CmdGrFam1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdGrFam1.Size = New System.Drawing.Size(22, 19)
        Me.CmdGrFam1.TabIndex = 37
        Me.CmdGrFam1.Text = "..."
        Me.CmdGrFam1.UseVisualStyleBackColor = False
        '
        'FraFam
        '
        Me.FraFam.BackColor = System.Drawing.SystemColors.Control
        Me.FraFam.Controls.Add(Me.TxtFam0)
        Me.FraFam.Controls.Add(Me.TxtFam1)
        Me.FraFam.Enabled = False
        Me.FraFam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraFam.Location = New System.Drawing.Point(2, 47)
        Me.FraFam.Name = "FraFam"
        Me.FraFam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraFam.Size = New System.Drawing.Size(232, 62)
        Me.FraFam.TabIndex = 33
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
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(704, 500)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA0.TabIndex = 0
        Me.CmdVA0.UseVisualStyleBackColor = False
        Me.CmdVA0.Visible = False
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(861, 500)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA1.TabIndex = 1
        Me.CmdVA1.UseVisualStyleBackColor = False
        Me.CmdVA1.Visible = False
        '
        'TlbPieces
        '
        Me.TlbPieces.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbPieces.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TlbPieces.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbPieces_Button1, Me.sep1, Me._TlbPieces_Button3, Me.sep2, Me._TlbPieces_Button5, Me.sep3, Me._TlbPieces_Button7, Me.sep4, Me._TlbPieces_Button9, Me.sep5, Me._TlbPieces_Button11, Me.sep6, Me._TlbPieces_Button13, Me.sep7, Me._TlbPieces_Button15, Me.sep8, Me._TlbPieces_Button17})
        Me.TlbPieces.Location = New System.Drawing.Point(0, 0)
        Me.TlbPieces.Name = "TlbPieces"
        Me.TlbPieces.Size = New System.Drawing.Size(1052, 25)
        Me.TlbPieces.TabIndex = 27
        '
        '_TlbPieces_Button1
        '
        Me._TlbPieces_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button1.Name = "_TlbPieces_Button1"
        Me._TlbPieces_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbPieces_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me._TlbPieces_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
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
        Me._TlbPieces_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sep3
        '
        Me.sep3.Name = "sep3"
        Me.sep3.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button7
        '
        Me._TlbPieces_Button7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button7.Name = "_TlbPieces_Button7"
        Me._TlbPieces_Button7.Size = New System.Drawing.Size(23, 22)
        Me._TlbPieces_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sep4
        '
        Me.sep4.Name = "sep4"
        Me.sep4.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button9
        '
        Me._TlbPieces_Button9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button9.Name = "_TlbPieces_Button9"
        Me._TlbPieces_Button9.Size = New System.Drawing.Size(23, 22)
        '
        'sep5
        '
        Me.sep5.Name = "sep5"
        Me.sep5.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button11
        '
        Me._TlbPieces_Button11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button11.Name = "_TlbPieces_Button11"
        Me._TlbPieces_Button11.Size = New System.Drawing.Size(23, 22)
        '
        'sep6
        '
        Me.sep6.Name = "sep6"
        Me.sep6.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button13
        '
        Me._TlbPieces_Button13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button13.Name = "_TlbPieces_Button13"
        Me._TlbPieces_Button13.Size = New System.Drawing.Size(23, 22)
        Me._TlbPieces_Button13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sep7
        '
        Me.sep7.Name = "sep7"
        Me.sep7.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button15
        '
        Me._TlbPieces_Button15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button15.Name = "_TlbPieces_Button15"
        Me._TlbPieces_Button15.Size = New System.Drawing.Size(23, 22)
        '
        'sep8
        '
        Me.sep8.Name = "sep8"
        Me.sep8.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button17
        '
        Me._TlbPieces_Button17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbPieces_Button17.Name = "_TlbPieces_Button17"
        Me._TlbPieces_Button17.Size = New System.Drawing.Size(23, 22)
        Me._TlbPieces_Button17.ToolTipText = " "
        '
        'TabCPieces
        '
        Me.TabCPieces.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabCPieces.Controls.Add(Me.TabPage1)
        Me.TabCPieces.Controls.Add(Me.TabPage2)
        Me.TabCPieces.Controls.Add(Me.TabPage3)
        Me.TabCPieces.Controls.Add(Me.TabPage4)
        Me.TabCPieces.Controls.Add(Me.TabPage6)
        Me.TabCPieces.Controls.Add(Me.TabPage7)
        Me.TabCPieces.Controls.Add(Me.TabPage8)
        Me.TabCPieces.Location = New System.Drawing.Point(520, 112)
        Me.TabCPieces.Name = "TabCPieces"
        Me.TabCPieces.SelectedIndex = 0
        Me.TabCPieces.Size = New System.Drawing.Size(530, 373)
        Me.TabCPieces.TabIndex = 86
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Frapieces0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(522, 347)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Frapieces1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(522, 347)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.C1FGUniques)
        Me.TabPage3.Controls.Add(Me.TlbFct0)
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(522, 347)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'C1FGUniques
        '
        Me.C1FGUniques.AutoResize = True
        Me.C1FGUniques.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGUniques.ColumnInfo = resources.GetString("C1FGUniques.ColumnInfo")
        Me.C1FGUniques.ExtendLastCol = True
        Me.C1FGUniques.Location = New System.Drawing.Point(0, 0)
        Me.C1FGUniques.Name = "C1FGUniques"
        Me.C1FGUniques.Rows.Count = 1
        Me.C1FGUniques.Rows.DefaultSize = 19
        Me.C1FGUniques.Size = New System.Drawing.Size(520, 296)
        Me.C1FGUniques.StyleInfo = resources.GetString("C1FGUniques.StyleInfo")
        Me.C1FGUniques.TabIndex = 94
        '
        'TlbFct0
        '
        Me.TlbFct0.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFct0.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFct0.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbFct0_Button1})
        Me.TlbFct0.Location = New System.Drawing.Point(8, 300)
        Me.TlbFct0.Name = "TlbFct0"
        Me.TlbFct0.Size = New System.Drawing.Size(27, 25)
        Me.TlbFct0.TabIndex = 87
        '
        'TlbFct0_Button1
        '
        Me.TlbFct0_Button1.AutoSize = False
        Me.TlbFct0_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbFct0_Button1.Name = "TlbFct0_Button1"
        Me.TlbFct0_Button1.Size = New System.Drawing.Size(24, 22)
        Me.TlbFct0_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TlbHabil)
        Me.TabPage4.Controls.Add(Me.C1FGHabil)
        Me.TabPage4.Location = New System.Drawing.Point(4, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(522, 347)
        Me.TabPage4.TabIndex = 8
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TlbHabil
        '
        Me.TlbHabil.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbHabil.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbHabil.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbHabil_Button1})
        Me.TlbHabil.Location = New System.Drawing.Point(8, 300)
        Me.TlbHabil.Name = "TlbHabil"
        Me.TlbHabil.Size = New System.Drawing.Size(58, 25)
        Me.TlbHabil.TabIndex = 89
        '
        'TlbHabil_Button1
        '
        Me.TlbHabil_Button1.AutoSize = False
        Me.TlbHabil_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbHabil_Button1.Name = "TlbHabil_Button1"
        Me.TlbHabil_Button1.Size = New System.Drawing.Size(24, 22)
        Me.TlbHabil_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'C1FGHabil
        '
        Me.C1FGHabil.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FGHabil.AllowEditing = False
        Me.C1FGHabil.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FGHabil.AutoGenerateColumns = False
        Me.C1FGHabil.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGHabil.ColumnInfo = resources.GetString("C1FGHabil.ColumnInfo")
        Me.C1FGHabil.Location = New System.Drawing.Point(0, 0)
        Me.C1FGHabil.Name = "C1FGHabil"
        Me.C1FGHabil.Rows.Count = 1
        Me.C1FGHabil.Rows.DefaultSize = 19
        Me.C1FGHabil.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FGHabil.Size = New System.Drawing.Size(522, 296)
        Me.C1FGHabil.TabIndex = 37
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.C1FGStocks)
        Me.TabPage6.Controls.Add(Me.TlbStocks)
        Me.TabPage6.Location = New System.Drawing.Point(4, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(522, 347)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'C1FGStocks
        '
        Me.C1FGStocks.AutoResize = True
        Me.C1FGStocks.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGStocks.ColumnInfo = resources.GetString("C1FGStocks.ColumnInfo")
        Me.C1FGStocks.ExtendLastCol = True
        Me.C1FGStocks.Location = New System.Drawing.Point(0, 0)
        Me.C1FGStocks.Name = "C1FGStocks"
        Me.C1FGStocks.Rows.Count = 1
        Me.C1FGStocks.Rows.DefaultSize = 19
        Me.C1FGStocks.Size = New System.Drawing.Size(520, 296)
        Me.C1FGStocks.TabIndex = 93
        '
        'TlbStocks
        '
        Me.TlbStocks.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbStocks.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbStocks.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbStocks_Button1, Me._TlbStocks_Button2, Me._TlbStocks_Button3})
        Me.TlbStocks.Location = New System.Drawing.Point(8, 300)
        Me.TlbStocks.Name = "TlbStocks"
        Me.TlbStocks.Size = New System.Drawing.Size(55, 25)
        Me.TlbStocks.TabIndex = 85
        '
        '_TlbStocks_Button1
        '
        Me._TlbStocks_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbStocks_Button1.Name = "_TlbStocks_Button1"
        Me._TlbStocks_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbStocks_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbStocks_Button2
        '
        Me._TlbStocks_Button2.Name = "_TlbStocks_Button2"
        Me._TlbStocks_Button2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbStocks_Button3
        '
        Me._TlbStocks_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbStocks_Button3.Name = "_TlbStocks_Button3"
        Me._TlbStocks_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbStocks_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.C1FGTiers)
        Me.TabPage7.Controls.Add(Me.TlbFct3)
        Me.TabPage7.Location = New System.Drawing.Point(4, 4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(522, 347)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'C1FGTiers
        '
        Me.C1FGTiers.AutoResize = True
        Me.C1FGTiers.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGTiers.ColumnInfo = resources.GetString("C1FGTiers.ColumnInfo")
        Me.C1FGTiers.ExtendLastCol = True
        Me.C1FGTiers.Location = New System.Drawing.Point(0, 0)
        Me.C1FGTiers.Name = "C1FGTiers"
        Me.C1FGTiers.Rows.Count = 1
        Me.C1FGTiers.Rows.DefaultSize = 19
        Me.C1FGTiers.Size = New System.Drawing.Size(520, 296)
        Me.C1FGTiers.TabIndex = 92
        '
        'TlbFct3
        '
        Me.TlbFct3.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFct3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFct3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbFct3_Button1})
        Me.TlbFct3.Location = New System.Drawing.Point(8, 300)
        Me.TlbFct3.Name = "TlbFct3"
        Me.TlbFct3.Size = New System.Drawing.Size(27, 25)
        Me.TlbFct3.TabIndex = 90
        '
        'TlbFct3_Button1
        '
        Me.TlbFct3_Button1.AutoSize = False
        Me.TlbFct3_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbFct3_Button1.Name = "TlbFct3_Button1"
        Me.TlbFct3_Button1.Size = New System.Drawing.Size(24, 22)
        Me.TlbFct3_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.C1FGPrets)
        Me.TabPage8.Location = New System.Drawing.Point(4, 4)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(522, 347)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'C1FGPrets
        '
        Me.C1FGPrets.AutoResize = True
        Me.C1FGPrets.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPrets.ColumnInfo = resources.GetString("C1FGPrets.ColumnInfo")
        Me.C1FGPrets.ExtendLastCol = True
        Me.C1FGPrets.Location = New System.Drawing.Point(0, 0)
        Me.C1FGPrets.Name = "C1FGPrets"
        Me.C1FGPrets.Rows.Count = 1
        Me.C1FGPrets.Rows.DefaultSize = 19
        Me.C1FGPrets.Size = New System.Drawing.Size(520, 344)
        Me.C1FGPrets.TabIndex = 93
        '
        'LblPiece
        '
        Me.LblPiece.BackColor = System.Drawing.Color.Transparent
        Me.LblPiece.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPiece.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPiece.Location = New System.Drawing.Point(265, 60)
        Me.LblPiece.Name = "LblPiece"
        Me.LblPiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPiece.Size = New System.Drawing.Size(213, 17)
        Me.LblPiece.TabIndex = 89
        Me.LblPiece.Text = "Label1"
        Me.LblPiece.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdPiece
        '
        Me.CmdPiece.BackColor = System.Drawing.SystemColors.Control
        Me.CmdPiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdPiece.Location = New System.Drawing.Point(482, 44)
        Me.CmdPiece.Name = "CmdPiece"
        Me.CmdPiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdPiece.Size = New System.Drawing.Size(33, 33)
        Me.CmdPiece.TabIndex = 88
        Me.CmdPiece.UseVisualStyleBackColor = False
        '
        'TxtPiece
        '
        Me.TxtPiece.AcceptsReturn = True
        Me.TxtPiece.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPiece.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPiece.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPiece.Location = New System.Drawing.Point(265, 84)
        Me.TxtPiece.MaxLength = 0
        Me.TxtPiece.Name = "TxtPiece"
        Me.TxtPiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPiece.Size = New System.Drawing.Size(250, 20)
        Me.TxtPiece.TabIndex = 87
        Me.TxtPiece.TabStop = False
        '
        'C1FGPieces1
        '
        Me.C1FGPieces1.AutoResize = True
        Me.C1FGPieces1.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPieces1.ColumnInfo = resources.GetString("C1FGPieces1.ColumnInfo")
        Me.C1FGPieces1.ExtendLastCol = True
        Me.C1FGPieces1.Location = New System.Drawing.Point(4, 112)
        Me.C1FGPieces1.Name = "C1FGPieces1"
        Me.C1FGPieces1.Rows.Count = 2
        Me.C1FGPieces1.Rows.DefaultSize = 19
        Me.C1FGPieces1.Size = New System.Drawing.Size(516, 460)
        Me.C1FGPieces1.TabIndex = 90
        '
        'FrmPieces
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1052, 573)
        Me.Controls.Add(Me.C1FGPieces1)
        Me.Controls.Add(Me.LblPiece)
        Me.Controls.Add(Me.CmdPiece)
        Me.Controls.Add(Me.TxtPiece)
        Me.Controls.Add(Me.TabCPieces)
        Me.Controls.Add(Me.CmdGrFam0)
        Me.Controls.Add(Me.CmdGrFam1)
        Me.Controls.Add(Me.FraFam)
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.CmdVA1)
        Me.Controls.Add(Me.TlbPieces)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(11, 30)
        Me.Name = "FrmPieces"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Frapieces1.ResumeLayout(False)
        Me.Frapieces1.PerformLayout()
        Me.Frapieces0.ResumeLayout(False)
        Me.Frapieces0.PerformLayout()
        CType(Me.C1Cbo_Referent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraFam.ResumeLayout(False)
        Me.FraFam.PerformLayout()
        Me.TlbPieces.ResumeLayout(False)
        Me.TlbPieces.PerformLayout()
        Me.TabCPieces.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.C1FGUniques, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbFct0.ResumeLayout(False)
        Me.TlbFct0.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TlbHabil.ResumeLayout(False)
        Me.TlbHabil.PerformLayout()
        CType(Me.C1FGHabil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.C1FGStocks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbStocks.ResumeLayout(False)
        Me.TlbStocks.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.C1FGTiers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbFct3.ResumeLayout(False)
        Me.TlbFct3.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FGPieces1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
