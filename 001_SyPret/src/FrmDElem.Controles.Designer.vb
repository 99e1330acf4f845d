Partial Class FrmDElem
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FraDelem17 = New System.Windows.Forms.GroupBox()
        Me.chkUtilisable = New System.Windows.Forms.CheckBox()
        Me.TxtDElem48 = New System.Windows.Forms.TextBox()
        Me.TxtDElem47 = New System.Windows.Forms.TextBox()
        Me.LblDElem50 = New System.Windows.Forms.Label()
        Me.LblDElem49 = New System.Windows.Forms.Label()
        Me.FraDelem12 = New System.Windows.Forms.GroupBox()
        Me.TxtDElem24 = New System.Windows.Forms.TextBox()
        Me.TxtDElem23 = New System.Windows.Forms.TextBox()
        Me.LblDElem25 = New System.Windows.Forms.Label()
        Me.LblDElem24 = New System.Windows.Forms.Label()
        Me.FraDelem18 = New System.Windows.Forms.GroupBox()
        Me.TxtDElem51 = New System.Windows.Forms.TextBox()
        Me.TxtDElem50 = New System.Windows.Forms.TextBox()
        Me.TxtDElem49 = New System.Windows.Forms.TextBox()
        Me.LblDElem53 = New System.Windows.Forms.Label()
        Me.LblDElem52 = New System.Windows.Forms.Label()
        Me.LblDElem51 = New System.Windows.Forms.Label()
        Me.FraDelem4 = New System.Windows.Forms.GroupBox()
        Me.ChkNature3 = New System.Windows.Forms.CheckBox()
        Me.ChkNature2 = New System.Windows.Forms.CheckBox()
        Me.ChkNature0 = New System.Windows.Forms.CheckBox()
        Me.TxtDElem8 = New System.Windows.Forms.TextBox()
        Me.TxtDElem7 = New System.Windows.Forms.TextBox()
        Me.LblDElem8 = New System.Windows.Forms.Label()
        Me.LblDElem7 = New System.Windows.Forms.Label()
        Me.FraDelem15 = New System.Windows.Forms.GroupBox()
        Me.TxtDElem32 = New System.Windows.Forms.TextBox()
        Me.TxtDElem33 = New System.Windows.Forms.TextBox()
        Me.TxtDElem34 = New System.Windows.Forms.TextBox()
        Me.TxtDElem35 = New System.Windows.Forms.TextBox()
        Me.TxtDElem36 = New System.Windows.Forms.TextBox()
        Me.LblDElem33 = New System.Windows.Forms.Label()
        Me.LblDElem34 = New System.Windows.Forms.Label()
        Me.LblDElem35 = New System.Windows.Forms.Label()
        Me.LblDElem36 = New System.Windows.Forms.Label()
        Me.LblDElem37 = New System.Windows.Forms.Label()
        Me.FraDelem14 = New System.Windows.Forms.GroupBox()
        Me.TxtDElem31 = New System.Windows.Forms.TextBox()
        Me.TxtDElem30 = New System.Windows.Forms.TextBox()
        Me.TxtDElem29 = New System.Windows.Forms.TextBox()
        Me.TxtDElem28 = New System.Windows.Forms.TextBox()
        Me.TxtDElem27 = New System.Windows.Forms.TextBox()
        Me.LblDElem32 = New System.Windows.Forms.Label()
        Me.LblDElem31 = New System.Windows.Forms.Label()
        Me.LblDElem30 = New System.Windows.Forms.Label()
        Me.LblDElem29 = New System.Windows.Forms.Label()
        Me.LblDElem28 = New System.Windows.Forms.Label()
        Me.FraDelem13 = New System.Windows.Forms.GroupBox()
        Me.TxtDElem26 = New System.Windows.Forms.TextBox()
        Me.TxtDElem25 = New System.Windows.Forms.TextBox()
        Me.LblDElem26 = New System.Windows.Forms.Label()
        Me.LblDElem27 = New System.Windows.Forms.Label()
        Me.FraDelem6 = New System.Windows.Forms.GroupBox()
        Me.TxtDElem13 = New System.Windows.Forms.TextBox()
        Me.TxtDElem12 = New System.Windows.Forms.TextBox()
        Me.TxtDElem11 = New System.Windows.Forms.TextBox()
        Me.LblDElem13 = New System.Windows.Forms.Label()
        Me.LblDElem12 = New System.Windows.Forms.Label()
        Me.LblDElem11 = New System.Windows.Forms.Label()
        Me.FraDelem3 = New System.Windows.Forms.GroupBox()
        Me.TxtDElem6 = New System.Windows.Forms.TextBox()
        Me.TxtDElem5 = New System.Windows.Forms.TextBox()
        Me.LblDElem6 = New System.Windows.Forms.Label()
        Me.LblDElem5 = New System.Windows.Forms.Label()
        Me.FraDelem2 = New System.Windows.Forms.GroupBox()
        Me.TxtDElem4 = New System.Windows.Forms.TextBox()
        Me.TxtDElem3 = New System.Windows.Forms.TextBox()
        Me.LblDElem4 = New System.Windows.Forms.Label()
        Me.LblDElem3 = New System.Windows.Forms.Label()
        Me.CmdVA1 = New System.Windows.Forms.Button()
        Me.CmdVA0 = New System.Windows.Forms.Button()
        Me.LstDElem = New System.Windows.Forms.ListBox()
        Me.TlbDElem = New System.Windows.Forms.ToolStrip()
        Me._TlbDElem_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._TlbDElem_Button2 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbDElem_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._TlbDElem_Button4 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbDElem_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._TlbDElem_Button6 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbDElem_Button7 = New System.Windows.Forms.ToolStripButton()
        Me._TlbDElem_Button8 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbDElem_Button9 = New System.Windows.Forms.ToolStripButton()
        Me.FraInterv = New System.Windows.Forms.GroupBox()
        Me.TxtInterv6 = New System.Windows.Forms.TextBox()
        Me.LblInterv6 = New System.Windows.Forms.Label()
        Me.TxtInterv5 = New System.Windows.Forms.TextBox()
        Me.TxtInterv4 = New System.Windows.Forms.TextBox()
        Me.LblInterv5 = New System.Windows.Forms.Label()
        Me.LblInterv4 = New System.Windows.Forms.Label()
        Me.ChkPresent = New System.Windows.Forms.CheckBox()
        Me.TxtInterv2 = New System.Windows.Forms.TextBox()
        Me.TxtInterv0 = New System.Windows.Forms.TextBox()
        Me.TxtInterv1 = New System.Windows.Forms.TextBox()
        Me.TxtInterv3 = New System.Windows.Forms.TextBox()
        Me.LblInterv3 = New System.Windows.Forms.Label()
        Me.LblInterv2 = New System.Windows.Forms.Label()
        Me.LblInterv1 = New System.Windows.Forms.Label()
        Me.LblInterv0 = New System.Windows.Forms.Label()
        Me.FraDelem5 = New System.Windows.Forms.GroupBox()
        Me.RdbFreq2 = New System.Windows.Forms.RadioButton()
        Me.RdbFreq1 = New System.Windows.Forms.RadioButton()
        Me.RdbFreq0 = New System.Windows.Forms.RadioButton()
        Me.TxtDElem10 = New System.Windows.Forms.TextBox()
        Me.TxtDElem9 = New System.Windows.Forms.TextBox()
        Me.LblDElem10 = New System.Windows.Forms.Label()
        Me.LblDElem9 = New System.Windows.Forms.Label()
        Me.chkEtatAffaire = New System.Windows.Forms.CheckBox()
        Me.FraDelem17.SuspendLayout()
        Me.FraDelem12.SuspendLayout()
        Me.FraDelem18.SuspendLayout()
        Me.FraDelem4.SuspendLayout()
        Me.FraDelem15.SuspendLayout()
        Me.FraDelem14.SuspendLayout()
        Me.FraDelem13.SuspendLayout()
        Me.FraDelem6.SuspendLayout()
        Me.FraDelem3.SuspendLayout()
        Me.FraDelem2.SuspendLayout()
        Me.TlbDElem.SuspendLayout()
        Me.FraInterv.SuspendLayout()
        Me.FraDelem5.SuspendLayout()
        Me.SuspendLayout()
        '
        'FraDelem17
        '
        Me.FraDelem17.BackColor = System.Drawing.SystemColors.Control
        Me.FraDelem17.Controls.Add(Me.chkUtilisable)
        Me.FraDelem17.Controls.Add(Me.TxtDElem48)
        Me.FraDelem17.Controls.Add(Me.TxtDElem47)
        Me.FraDelem17.Controls.Add(Me.LblDElem50)
        Me.FraDelem17.Controls.Add(Me.LblDElem49)
        Me.FraDelem17.Enabled = False
        Me.FraDelem17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraDelem17.Location = New System.Drawing.Point(251, 47)
        Me.FraDelem17.Name = "FraDelem17"
        Me.FraDelem17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraDelem17.Size = New System.Drawing.Size(401, 105)
        Me.FraDelem17.TabIndex = 122
        Me.FraDelem17.TabStop = False
        Me.FraDelem17.Visible = False
        '
        'chkUtilisable
        '
        Me.chkUtilisable.BackColor = System.Drawing.SystemColors.Control
        Me.chkUtilisable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUtilisable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUtilisable.Location = New System.Drawing.Point(112, 80)
        Me.chkUtilisable.Name = "chkUtilisable"
        Me.chkUtilisable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUtilisable.Size = New System.Drawing.Size(281, 17)
        Me.chkUtilisable.TabIndex = 134
        Me.chkUtilisable.Text = "Util"
        Me.chkUtilisable.UseVisualStyleBackColor = False
        '
        'TxtDElem48
        '
        Me.TxtDElem48.AcceptsReturn = True
        Me.TxtDElem48.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem48.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem48.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem48.Location = New System.Drawing.Point(112, 16)
        Me.TxtDElem48.MaxLength = 30
        Me.TxtDElem48.Name = "TxtDElem48"
        Me.TxtDElem48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem48.Size = New System.Drawing.Size(169, 20)
        Me.TxtDElem48.TabIndex = 123
        '
        'TxtDElem47
        '
        Me.TxtDElem47.AcceptsReturn = True
        Me.TxtDElem47.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem47.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem47.Location = New System.Drawing.Point(112, 48)
        Me.TxtDElem47.MaxLength = 150
        Me.TxtDElem47.Name = "TxtDElem47"
        Me.TxtDElem47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem47.Size = New System.Drawing.Size(281, 20)
        Me.TxtDElem47.TabIndex = 124
        '
        'LblDElem50
        '
        Me.LblDElem50.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDElem50.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem50.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem50.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem50.Location = New System.Drawing.Point(8, 16)
        Me.LblDElem50.Name = "LblDElem50"
        Me.LblDElem50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem50.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem50.TabIndex = 126
        Me.LblDElem50.Text = "Label1"
        Me.LblDElem50.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem49
        '
        Me.LblDElem49.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem49.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem49.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem49.Location = New System.Drawing.Point(8, 48)
        Me.LblDElem49.Name = "LblDElem49"
        Me.LblDElem49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem49.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem49.TabIndex = 125
        Me.LblDElem49.Text = "Label1"
        Me.LblDElem49.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraDelem12
        '
        Me.FraDelem12.BackColor = System.Drawing.SystemColors.Control
        Me.FraDelem12.Controls.Add(Me.TxtDElem24)
        Me.FraDelem12.Controls.Add(Me.TxtDElem23)
        Me.FraDelem12.Controls.Add(Me.LblDElem25)
        Me.FraDelem12.Controls.Add(Me.LblDElem24)
        Me.FraDelem12.Enabled = False
        Me.FraDelem12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraDelem12.Location = New System.Drawing.Point(251, 47)
        Me.FraDelem12.Name = "FraDelem12"
        Me.FraDelem12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraDelem12.Size = New System.Drawing.Size(401, 81)
        Me.FraDelem12.TabIndex = 41
        Me.FraDelem12.TabStop = False
        Me.FraDelem12.Visible = False
        '
        'TxtDElem24
        '
        Me.TxtDElem24.AcceptsReturn = True
        Me.TxtDElem24.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem24.Location = New System.Drawing.Point(112, 48)
        Me.TxtDElem24.MaxLength = 50
        Me.TxtDElem24.Name = "TxtDElem24"
        Me.TxtDElem24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem24.Size = New System.Drawing.Size(281, 20)
        Me.TxtDElem24.TabIndex = 43
        '
        'TxtDElem23
        '
        Me.TxtDElem23.AcceptsReturn = True
        Me.TxtDElem23.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem23.Location = New System.Drawing.Point(112, 16)
        Me.TxtDElem23.MaxLength = 30
        Me.TxtDElem23.Name = "TxtDElem23"
        Me.TxtDElem23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem23.Size = New System.Drawing.Size(185, 20)
        Me.TxtDElem23.TabIndex = 42
        '
        'LblDElem25
        '
        Me.LblDElem25.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem25.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem25.Location = New System.Drawing.Point(8, 48)
        Me.LblDElem25.Name = "LblDElem25"
        Me.LblDElem25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem25.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem25.TabIndex = 45
        Me.LblDElem25.Text = "Label1"
        Me.LblDElem25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem24
        '
        Me.LblDElem24.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDElem24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem24.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem24.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem24.Location = New System.Drawing.Point(8, 16)
        Me.LblDElem24.Name = "LblDElem24"
        Me.LblDElem24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem24.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem24.TabIndex = 44
        Me.LblDElem24.Text = "Label1"
        Me.LblDElem24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraDelem18
        '
        Me.FraDelem18.BackColor = System.Drawing.SystemColors.Control
        Me.FraDelem18.Controls.Add(Me.chkEtatAffaire)
        Me.FraDelem18.Controls.Add(Me.TxtDElem51)
        Me.FraDelem18.Controls.Add(Me.TxtDElem50)
        Me.FraDelem18.Controls.Add(Me.TxtDElem49)
        Me.FraDelem18.Controls.Add(Me.LblDElem53)
        Me.FraDelem18.Controls.Add(Me.LblDElem52)
        Me.FraDelem18.Controls.Add(Me.LblDElem51)
        Me.FraDelem18.Enabled = False
        Me.FraDelem18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraDelem18.Location = New System.Drawing.Point(251, 47)
        Me.FraDelem18.Name = "FraDelem18"
        Me.FraDelem18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraDelem18.Size = New System.Drawing.Size(475, 222)
        Me.FraDelem18.TabIndex = 127
        Me.FraDelem18.TabStop = False
        Me.FraDelem18.Visible = False
        '
        'TxtDElem51
        '
        Me.TxtDElem51.AcceptsReturn = True
        Me.TxtDElem51.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem51.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem51.Location = New System.Drawing.Point(112, 80)
        Me.TxtDElem51.MaxLength = 0
        Me.TxtDElem51.Multiline = True
        Me.TxtDElem51.Name = "TxtDElem51"
        Me.TxtDElem51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem51.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtDElem51.Size = New System.Drawing.Size(353, 97)
        Me.TxtDElem51.TabIndex = 130
        '
        'TxtDElem50
        '
        Me.TxtDElem50.AcceptsReturn = True
        Me.TxtDElem50.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem50.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem50.Location = New System.Drawing.Point(112, 48)
        Me.TxtDElem50.MaxLength = 255
        Me.TxtDElem50.Name = "TxtDElem50"
        Me.TxtDElem50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem50.Size = New System.Drawing.Size(353, 20)
        Me.TxtDElem50.TabIndex = 129
        '
        'TxtDElem49
        '
        Me.TxtDElem49.AcceptsReturn = True
        Me.TxtDElem49.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem49.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem49.Location = New System.Drawing.Point(112, 16)
        Me.TxtDElem49.MaxLength = 30
        Me.TxtDElem49.Name = "TxtDElem49"
        Me.TxtDElem49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem49.Size = New System.Drawing.Size(281, 20)
        Me.TxtDElem49.TabIndex = 128
        '
        'LblDElem53
        '
        Me.LblDElem53.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem53.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem53.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem53.Location = New System.Drawing.Point(8, 80)
        Me.LblDElem53.Name = "LblDElem53"
        Me.LblDElem53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem53.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem53.TabIndex = 133
        Me.LblDElem53.Text = "L"
        Me.LblDElem53.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem52
        '
        Me.LblDElem52.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem52.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem52.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem52.Location = New System.Drawing.Point(8, 48)
        Me.LblDElem52.Name = "LblDElem52"
        Me.LblDElem52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem52.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem52.TabIndex = 132
        Me.LblDElem52.Text = "Label1"
        Me.LblDElem52.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem51
        '
        Me.LblDElem51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDElem51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem51.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem51.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem51.Location = New System.Drawing.Point(8, 16)
        Me.LblDElem51.Name = "LblDElem51"
        Me.LblDElem51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem51.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem51.TabIndex = 131
        Me.LblDElem51.Text = "Label1"
        Me.LblDElem51.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraDelem4
        '
        Me.FraDelem4.BackColor = System.Drawing.SystemColors.Control
        Me.FraDelem4.Controls.Add(Me.ChkNature3)
        Me.FraDelem4.Controls.Add(Me.ChkNature2)
        Me.FraDelem4.Controls.Add(Me.ChkNature0)
        Me.FraDelem4.Controls.Add(Me.TxtDElem8)
        Me.FraDelem4.Controls.Add(Me.TxtDElem7)
        Me.FraDelem4.Controls.Add(Me.LblDElem8)
        Me.FraDelem4.Controls.Add(Me.LblDElem7)
        Me.FraDelem4.Enabled = False
        Me.FraDelem4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraDelem4.Location = New System.Drawing.Point(251, 47)
        Me.FraDelem4.Name = "FraDelem4"
        Me.FraDelem4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraDelem4.Size = New System.Drawing.Size(401, 177)
        Me.FraDelem4.TabIndex = 21
        Me.FraDelem4.TabStop = False
        Me.FraDelem4.Visible = False
        '
        'ChkNature3
        '
        Me.ChkNature3.BackColor = System.Drawing.SystemColors.Control
        Me.ChkNature3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkNature3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkNature3.Location = New System.Drawing.Point(6, 134)
        Me.ChkNature3.Name = "ChkNature3"
        Me.ChkNature3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkNature3.Size = New System.Drawing.Size(145, 17)
        Me.ChkNature3.TabIndex = 68
        Me.ChkNature3.Text = "Check1"
        Me.ChkNature3.UseVisualStyleBackColor = False
        '
        'ChkNature2
        '
        Me.ChkNature2.BackColor = System.Drawing.SystemColors.Control
        Me.ChkNature2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkNature2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkNature2.Location = New System.Drawing.Point(6, 107)
        Me.ChkNature2.Name = "ChkNature2"
        Me.ChkNature2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkNature2.Size = New System.Drawing.Size(145, 17)
        Me.ChkNature2.TabIndex = 67
        Me.ChkNature2.Text = "Check1"
        Me.ChkNature2.UseVisualStyleBackColor = False
        '
        'ChkNature0
        '
        Me.ChkNature0.BackColor = System.Drawing.SystemColors.Control
        Me.ChkNature0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkNature0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkNature0.Location = New System.Drawing.Point(6, 80)
        Me.ChkNature0.Name = "ChkNature0"
        Me.ChkNature0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkNature0.Size = New System.Drawing.Size(145, 17)
        Me.ChkNature0.TabIndex = 65
        Me.ChkNature0.Text = "Check1"
        Me.ChkNature0.UseVisualStyleBackColor = False
        '
        'TxtDElem8
        '
        Me.TxtDElem8.AcceptsReturn = True
        Me.TxtDElem8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem8.Location = New System.Drawing.Point(112, 48)
        Me.TxtDElem8.MaxLength = 50
        Me.TxtDElem8.Name = "TxtDElem8"
        Me.TxtDElem8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem8.Size = New System.Drawing.Size(273, 20)
        Me.TxtDElem8.TabIndex = 23
        '
        'TxtDElem7
        '
        Me.TxtDElem7.AcceptsReturn = True
        Me.TxtDElem7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem7.Location = New System.Drawing.Point(112, 16)
        Me.TxtDElem7.MaxLength = 40
        Me.TxtDElem7.Name = "TxtDElem7"
        Me.TxtDElem7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem7.Size = New System.Drawing.Size(161, 20)
        Me.TxtDElem7.TabIndex = 22
        '
        'LblDElem8
        '
        Me.LblDElem8.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem8.ForeColor = System.Drawing.Color.Black
        Me.LblDElem8.Location = New System.Drawing.Point(8, 48)
        Me.LblDElem8.Name = "LblDElem8"
        Me.LblDElem8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem8.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem8.TabIndex = 25
        Me.LblDElem8.Text = "Label1"
        Me.LblDElem8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem7
        '
        Me.LblDElem7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDElem7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem7.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem7.Location = New System.Drawing.Point(8, 16)
        Me.LblDElem7.Name = "LblDElem7"
        Me.LblDElem7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem7.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem7.TabIndex = 24
        Me.LblDElem7.Text = "Label1"
        Me.LblDElem7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraDelem15
        '
        Me.FraDelem15.BackColor = System.Drawing.SystemColors.Control
        Me.FraDelem15.Controls.Add(Me.TxtDElem32)
        Me.FraDelem15.Controls.Add(Me.TxtDElem33)
        Me.FraDelem15.Controls.Add(Me.TxtDElem34)
        Me.FraDelem15.Controls.Add(Me.TxtDElem35)
        Me.FraDelem15.Controls.Add(Me.TxtDElem36)
        Me.FraDelem15.Controls.Add(Me.LblDElem33)
        Me.FraDelem15.Controls.Add(Me.LblDElem34)
        Me.FraDelem15.Controls.Add(Me.LblDElem35)
        Me.FraDelem15.Controls.Add(Me.LblDElem36)
        Me.FraDelem15.Controls.Add(Me.LblDElem37)
        Me.FraDelem15.Enabled = False
        Me.FraDelem15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraDelem15.Location = New System.Drawing.Point(251, 47)
        Me.FraDelem15.Name = "FraDelem15"
        Me.FraDelem15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraDelem15.Size = New System.Drawing.Size(401, 185)
        Me.FraDelem15.TabIndex = 62
        Me.FraDelem15.TabStop = False
        Me.FraDelem15.Visible = False
        '
        'TxtDElem32
        '
        Me.TxtDElem32.AcceptsReturn = True
        Me.TxtDElem32.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem32.Location = New System.Drawing.Point(112, 16)
        Me.TxtDElem32.MaxLength = 10
        Me.TxtDElem32.Name = "TxtDElem32"
        Me.TxtDElem32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem32.Size = New System.Drawing.Size(129, 20)
        Me.TxtDElem32.TabIndex = 63
        '
        'TxtDElem33
        '
        Me.TxtDElem33.AcceptsReturn = True
        Me.TxtDElem33.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem33.Location = New System.Drawing.Point(112, 40)
        Me.TxtDElem33.MaxLength = 200
        Me.TxtDElem33.Multiline = True
        Me.TxtDElem33.Name = "TxtDElem33"
        Me.TxtDElem33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem33.Size = New System.Drawing.Size(273, 59)
        Me.TxtDElem33.TabIndex = 64
        '
        'TxtDElem34
        '
        Me.TxtDElem34.AcceptsReturn = True
        Me.TxtDElem34.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem34.Location = New System.Drawing.Point(112, 104)
        Me.TxtDElem34.MaxLength = 10
        Me.TxtDElem34.Name = "TxtDElem34"
        Me.TxtDElem34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem34.Size = New System.Drawing.Size(89, 20)
        Me.TxtDElem34.TabIndex = 65
        '
        'TxtDElem35
        '
        Me.TxtDElem35.AcceptsReturn = True
        Me.TxtDElem35.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem35.Location = New System.Drawing.Point(112, 128)
        Me.TxtDElem35.MaxLength = 60
        Me.TxtDElem35.Name = "TxtDElem35"
        Me.TxtDElem35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem35.Size = New System.Drawing.Size(265, 20)
        Me.TxtDElem35.TabIndex = 66
        '
        'TxtDElem36
        '
        Me.TxtDElem36.AcceptsReturn = True
        Me.TxtDElem36.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem36.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem36.Location = New System.Drawing.Point(112, 152)
        Me.TxtDElem36.MaxLength = 50
        Me.TxtDElem36.Name = "TxtDElem36"
        Me.TxtDElem36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem36.Size = New System.Drawing.Size(169, 20)
        Me.TxtDElem36.TabIndex = 67
        '
        'LblDElem33
        '
        Me.LblDElem33.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDElem33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem33.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem33.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem33.Location = New System.Drawing.Point(8, 16)
        Me.LblDElem33.Name = "LblDElem33"
        Me.LblDElem33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem33.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem33.TabIndex = 72
        Me.LblDElem33.Text = "Label1"
        Me.LblDElem33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem34
        '
        Me.LblDElem34.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem34.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem34.Location = New System.Drawing.Point(8, 40)
        Me.LblDElem34.Name = "LblDElem34"
        Me.LblDElem34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem34.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem34.TabIndex = 71
        Me.LblDElem34.Text = "Label1"
        Me.LblDElem34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem35
        '
        Me.LblDElem35.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem35.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem35.Location = New System.Drawing.Point(8, 104)
        Me.LblDElem35.Name = "LblDElem35"
        Me.LblDElem35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem35.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem35.TabIndex = 70
        Me.LblDElem35.Text = "Label1"
        Me.LblDElem35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem36
        '
        Me.LblDElem36.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem36.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem36.Location = New System.Drawing.Point(8, 128)
        Me.LblDElem36.Name = "LblDElem36"
        Me.LblDElem36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem36.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem36.TabIndex = 69
        Me.LblDElem36.Text = "Label1"
        Me.LblDElem36.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem37
        '
        Me.LblDElem37.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem37.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem37.Location = New System.Drawing.Point(8, 152)
        Me.LblDElem37.Name = "LblDElem37"
        Me.LblDElem37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem37.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem37.TabIndex = 68
        Me.LblDElem37.Text = "Label1"
        Me.LblDElem37.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraDelem14
        '
        Me.FraDelem14.BackColor = System.Drawing.SystemColors.Control
        Me.FraDelem14.Controls.Add(Me.TxtDElem31)
        Me.FraDelem14.Controls.Add(Me.TxtDElem30)
        Me.FraDelem14.Controls.Add(Me.TxtDElem29)
        Me.FraDelem14.Controls.Add(Me.TxtDElem28)
        Me.FraDelem14.Controls.Add(Me.TxtDElem27)
        Me.FraDelem14.Controls.Add(Me.LblDElem32)
        Me.FraDelem14.Controls.Add(Me.LblDElem31)
        Me.FraDelem14.Controls.Add(Me.LblDElem30)
        Me.FraDelem14.Controls.Add(Me.LblDElem29)
        Me.FraDelem14.Controls.Add(Me.LblDElem28)
        Me.FraDelem14.Enabled = False
        Me.FraDelem14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraDelem14.Location = New System.Drawing.Point(251, 47)
        Me.FraDelem14.Name = "FraDelem14"
        Me.FraDelem14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraDelem14.Size = New System.Drawing.Size(401, 185)
        Me.FraDelem14.TabIndex = 51
        Me.FraDelem14.TabStop = False
        Me.FraDelem14.Visible = False
        '
        'TxtDElem31
        '
        Me.TxtDElem31.AcceptsReturn = True
        Me.TxtDElem31.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem31.Location = New System.Drawing.Point(112, 152)
        Me.TxtDElem31.MaxLength = 50
        Me.TxtDElem31.Name = "TxtDElem31"
        Me.TxtDElem31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem31.Size = New System.Drawing.Size(169, 20)
        Me.TxtDElem31.TabIndex = 56
        '
        'TxtDElem30
        '
        Me.TxtDElem30.AcceptsReturn = True
        Me.TxtDElem30.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem30.Location = New System.Drawing.Point(112, 128)
        Me.TxtDElem30.MaxLength = 60
        Me.TxtDElem30.Name = "TxtDElem30"
        Me.TxtDElem30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem30.Size = New System.Drawing.Size(265, 20)
        Me.TxtDElem30.TabIndex = 55
        '
        'TxtDElem29
        '
        Me.TxtDElem29.AcceptsReturn = True
        Me.TxtDElem29.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem29.Location = New System.Drawing.Point(112, 104)
        Me.TxtDElem29.MaxLength = 10
        Me.TxtDElem29.Name = "TxtDElem29"
        Me.TxtDElem29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem29.Size = New System.Drawing.Size(89, 20)
        Me.TxtDElem29.TabIndex = 54
        '
        'TxtDElem28
        '
        Me.TxtDElem28.AcceptsReturn = True
        Me.TxtDElem28.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem28.Location = New System.Drawing.Point(112, 40)
        Me.TxtDElem28.MaxLength = 200
        Me.TxtDElem28.Multiline = True
        Me.TxtDElem28.Name = "TxtDElem28"
        Me.TxtDElem28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem28.Size = New System.Drawing.Size(273, 59)
        Me.TxtDElem28.TabIndex = 53
        '
        'TxtDElem27
        '
        Me.TxtDElem27.AcceptsReturn = True
        Me.TxtDElem27.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem27.Location = New System.Drawing.Point(112, 16)
        Me.TxtDElem27.MaxLength = 10
        Me.TxtDElem27.Name = "TxtDElem27"
        Me.TxtDElem27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem27.Size = New System.Drawing.Size(129, 20)
        Me.TxtDElem27.TabIndex = 52
        '
        'LblDElem32
        '
        Me.LblDElem32.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem32.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem32.Location = New System.Drawing.Point(8, 152)
        Me.LblDElem32.Name = "LblDElem32"
        Me.LblDElem32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem32.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem32.TabIndex = 61
        Me.LblDElem32.Text = "Label1"
        Me.LblDElem32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem31
        '
        Me.LblDElem31.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem31.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem31.Location = New System.Drawing.Point(8, 128)
        Me.LblDElem31.Name = "LblDElem31"
        Me.LblDElem31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem31.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem31.TabIndex = 60
        Me.LblDElem31.Text = "Label1"
        Me.LblDElem31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem30
        '
        Me.LblDElem30.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem30.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem30.Location = New System.Drawing.Point(8, 104)
        Me.LblDElem30.Name = "LblDElem30"
        Me.LblDElem30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem30.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem30.TabIndex = 59
        Me.LblDElem30.Text = "Label1"
        Me.LblDElem30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem29
        '
        Me.LblDElem29.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem29.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem29.Location = New System.Drawing.Point(8, 40)
        Me.LblDElem29.Name = "LblDElem29"
        Me.LblDElem29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem29.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem29.TabIndex = 58
        Me.LblDElem29.Text = "Label1"
        Me.LblDElem29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem28
        '
        Me.LblDElem28.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDElem28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem28.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem28.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem28.Location = New System.Drawing.Point(8, 16)
        Me.LblDElem28.Name = "LblDElem28"
        Me.LblDElem28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem28.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem28.TabIndex = 57
        Me.LblDElem28.Text = "Label1"
        Me.LblDElem28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraDelem13
        '
        Me.FraDelem13.BackColor = System.Drawing.SystemColors.Control
        Me.FraDelem13.Controls.Add(Me.TxtDElem26)
        Me.FraDelem13.Controls.Add(Me.TxtDElem25)
        Me.FraDelem13.Controls.Add(Me.LblDElem26)
        Me.FraDelem13.Controls.Add(Me.LblDElem27)
        Me.FraDelem13.Enabled = False
        Me.FraDelem13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraDelem13.Location = New System.Drawing.Point(251, 47)
        Me.FraDelem13.Name = "FraDelem13"
        Me.FraDelem13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraDelem13.Size = New System.Drawing.Size(401, 81)
        Me.FraDelem13.TabIndex = 46
        Me.FraDelem13.TabStop = False
        Me.FraDelem13.Visible = False
        '
        'TxtDElem26
        '
        Me.TxtDElem26.AcceptsReturn = True
        Me.TxtDElem26.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem26.Location = New System.Drawing.Point(112, 48)
        Me.TxtDElem26.MaxLength = 25
        Me.TxtDElem26.Name = "TxtDElem26"
        Me.TxtDElem26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem26.Size = New System.Drawing.Size(273, 20)
        Me.TxtDElem26.TabIndex = 48
        '
        'TxtDElem25
        '
        Me.TxtDElem25.AcceptsReturn = True
        Me.TxtDElem25.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem25.Location = New System.Drawing.Point(112, 16)
        Me.TxtDElem25.MaxLength = 50
        Me.TxtDElem25.Name = "TxtDElem25"
        Me.TxtDElem25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem25.Size = New System.Drawing.Size(153, 20)
        Me.TxtDElem25.TabIndex = 47
        '
        'LblDElem26
        '
        Me.LblDElem26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDElem26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem26.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem26.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem26.Location = New System.Drawing.Point(8, 16)
        Me.LblDElem26.Name = "LblDElem26"
        Me.LblDElem26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem26.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem26.TabIndex = 50
        Me.LblDElem26.Text = "Label1"
        Me.LblDElem26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem27
        '
        Me.LblDElem27.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem27.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem27.Location = New System.Drawing.Point(8, 48)
        Me.LblDElem27.Name = "LblDElem27"
        Me.LblDElem27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem27.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem27.TabIndex = 49
        Me.LblDElem27.Text = "Label1"
        Me.LblDElem27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraDelem6
        '
        Me.FraDelem6.BackColor = System.Drawing.SystemColors.Control
        Me.FraDelem6.Controls.Add(Me.TxtDElem13)
        Me.FraDelem6.Controls.Add(Me.TxtDElem12)
        Me.FraDelem6.Controls.Add(Me.TxtDElem11)
        Me.FraDelem6.Controls.Add(Me.LblDElem13)
        Me.FraDelem6.Controls.Add(Me.LblDElem12)
        Me.FraDelem6.Controls.Add(Me.LblDElem11)
        Me.FraDelem6.Enabled = False
        Me.FraDelem6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraDelem6.Location = New System.Drawing.Point(251, 47)
        Me.FraDelem6.Name = "FraDelem6"
        Me.FraDelem6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraDelem6.Size = New System.Drawing.Size(401, 121)
        Me.FraDelem6.TabIndex = 34
        Me.FraDelem6.TabStop = False
        Me.FraDelem6.Visible = False
        '
        'TxtDElem13
        '
        Me.TxtDElem13.AcceptsReturn = True
        Me.TxtDElem13.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem13.Location = New System.Drawing.Point(112, 72)
        Me.TxtDElem13.MaxLength = 50
        Me.TxtDElem13.Name = "TxtDElem13"
        Me.TxtDElem13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem13.Size = New System.Drawing.Size(49, 20)
        Me.TxtDElem13.TabIndex = 40
        '
        'TxtDElem12
        '
        Me.TxtDElem12.AcceptsReturn = True
        Me.TxtDElem12.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem12.Location = New System.Drawing.Point(112, 40)
        Me.TxtDElem12.MaxLength = 50
        Me.TxtDElem12.Name = "TxtDElem12"
        Me.TxtDElem12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem12.Size = New System.Drawing.Size(273, 20)
        Me.TxtDElem12.TabIndex = 36
        '
        'TxtDElem11
        '
        Me.TxtDElem11.AcceptsReturn = True
        Me.TxtDElem11.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem11.Location = New System.Drawing.Point(112, 16)
        Me.TxtDElem11.MaxLength = 50
        Me.TxtDElem11.Name = "TxtDElem11"
        Me.TxtDElem11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem11.Size = New System.Drawing.Size(97, 20)
        Me.TxtDElem11.TabIndex = 35
        '
        'LblDElem13
        '
        Me.LblDElem13.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem13.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem13.Location = New System.Drawing.Point(8, 72)
        Me.LblDElem13.Name = "LblDElem13"
        Me.LblDElem13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem13.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem13.TabIndex = 39
        Me.LblDElem13.Text = "Label1"
        Me.LblDElem13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem12
        '
        Me.LblDElem12.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem12.Location = New System.Drawing.Point(8, 40)
        Me.LblDElem12.Name = "LblDElem12"
        Me.LblDElem12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem12.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem12.TabIndex = 38
        Me.LblDElem12.Text = "Label1"
        Me.LblDElem12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem11
        '
        Me.LblDElem11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDElem11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem11.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem11.Location = New System.Drawing.Point(8, 16)
        Me.LblDElem11.Name = "LblDElem11"
        Me.LblDElem11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem11.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem11.TabIndex = 37
        Me.LblDElem11.Text = "Label1"
        Me.LblDElem11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraDelem3
        '
        Me.FraDelem3.BackColor = System.Drawing.SystemColors.Control
        Me.FraDelem3.Controls.Add(Me.TxtDElem6)
        Me.FraDelem3.Controls.Add(Me.TxtDElem5)
        Me.FraDelem3.Controls.Add(Me.LblDElem6)
        Me.FraDelem3.Controls.Add(Me.LblDElem5)
        Me.FraDelem3.Enabled = False
        Me.FraDelem3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraDelem3.Location = New System.Drawing.Point(251, 47)
        Me.FraDelem3.Name = "FraDelem3"
        Me.FraDelem3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraDelem3.Size = New System.Drawing.Size(401, 81)
        Me.FraDelem3.TabIndex = 16
        Me.FraDelem3.TabStop = False
        Me.FraDelem3.Visible = False
        '
        'TxtDElem6
        '
        Me.TxtDElem6.AcceptsReturn = True
        Me.TxtDElem6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem6.Location = New System.Drawing.Point(112, 48)
        Me.TxtDElem6.MaxLength = 30
        Me.TxtDElem6.Name = "TxtDElem6"
        Me.TxtDElem6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem6.Size = New System.Drawing.Size(57, 20)
        Me.TxtDElem6.TabIndex = 18
        '
        'TxtDElem5
        '
        Me.TxtDElem5.AcceptsReturn = True
        Me.TxtDElem5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem5.Location = New System.Drawing.Point(112, 16)
        Me.TxtDElem5.MaxLength = 5
        Me.TxtDElem5.Name = "TxtDElem5"
        Me.TxtDElem5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem5.Size = New System.Drawing.Size(73, 20)
        Me.TxtDElem5.TabIndex = 17
        '
        'LblDElem6
        '
        Me.LblDElem6.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem6.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem6.Location = New System.Drawing.Point(8, 48)
        Me.LblDElem6.Name = "LblDElem6"
        Me.LblDElem6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem6.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem6.TabIndex = 20
        Me.LblDElem6.Text = "Label1"
        Me.LblDElem6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem5
        '
        Me.LblDElem5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDElem5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem5.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem5.Location = New System.Drawing.Point(8, 16)
        Me.LblDElem5.Name = "LblDElem5"
        Me.LblDElem5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem5.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem5.TabIndex = 19
        Me.LblDElem5.Text = "Label1"
        Me.LblDElem5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraDelem2
        '
        Me.FraDelem2.BackColor = System.Drawing.SystemColors.Control
        Me.FraDelem2.Controls.Add(Me.TxtDElem4)
        Me.FraDelem2.Controls.Add(Me.TxtDElem3)
        Me.FraDelem2.Controls.Add(Me.LblDElem4)
        Me.FraDelem2.Controls.Add(Me.LblDElem3)
        Me.FraDelem2.Enabled = False
        Me.FraDelem2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraDelem2.Location = New System.Drawing.Point(251, 47)
        Me.FraDelem2.Name = "FraDelem2"
        Me.FraDelem2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraDelem2.Size = New System.Drawing.Size(401, 81)
        Me.FraDelem2.TabIndex = 11
        Me.FraDelem2.TabStop = False
        Me.FraDelem2.Visible = False
        '
        'TxtDElem4
        '
        Me.TxtDElem4.AcceptsReturn = True
        Me.TxtDElem4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem4.Location = New System.Drawing.Point(112, 48)
        Me.TxtDElem4.MaxLength = 60
        Me.TxtDElem4.Name = "TxtDElem4"
        Me.TxtDElem4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem4.Size = New System.Drawing.Size(273, 20)
        Me.TxtDElem4.TabIndex = 13
        '
        'TxtDElem3
        '
        Me.TxtDElem3.AcceptsReturn = True
        Me.TxtDElem3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem3.Location = New System.Drawing.Point(112, 16)
        Me.TxtDElem3.MaxLength = 30
        Me.TxtDElem3.Name = "TxtDElem3"
        Me.TxtDElem3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem3.Size = New System.Drawing.Size(273, 20)
        Me.TxtDElem3.TabIndex = 12
        '
        'LblDElem4
        '
        Me.LblDElem4.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblDElem4.Location = New System.Drawing.Point(8, 48)
        Me.LblDElem4.Name = "LblDElem4"
        Me.LblDElem4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem4.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem4.TabIndex = 15
        Me.LblDElem4.Text = "Label1"
        Me.LblDElem4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem3
        '
        Me.LblDElem3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDElem3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem3.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem3.Location = New System.Drawing.Point(8, 16)
        Me.LblDElem3.Name = "LblDElem3"
        Me.LblDElem3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem3.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem3.TabIndex = 14
        Me.LblDElem3.Text = "Label1"
        Me.LblDElem3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(467, 301)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA1.TabIndex = 5
        Me.CmdVA1.UseVisualStyleBackColor = False
        Me.CmdVA1.Visible = False
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(387, 301)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA0.TabIndex = 4
        Me.CmdVA0.UseVisualStyleBackColor = False
        Me.CmdVA0.Visible = False
        '
        'LstDElem
        '
        Me.LstDElem.BackColor = System.Drawing.SystemColors.Window
        Me.LstDElem.Cursor = System.Windows.Forms.Cursors.Default
        Me.LstDElem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LstDElem.Location = New System.Drawing.Point(0, 48)
        Me.LstDElem.Name = "LstDElem"
        Me.LstDElem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LstDElem.Size = New System.Drawing.Size(245, 342)
        Me.LstDElem.TabIndex = 3
        '
        'TlbDElem
        '
        Me.TlbDElem.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbDElem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbDElem_Button1, Me._TlbDElem_Button2, Me._TlbDElem_Button3, Me._TlbDElem_Button4, Me._TlbDElem_Button5, Me._TlbDElem_Button6, Me._TlbDElem_Button7, Me._TlbDElem_Button8, Me._TlbDElem_Button9})
        Me.TlbDElem.Location = New System.Drawing.Point(0, 0)
        Me.TlbDElem.Name = "TlbDElem"
        Me.TlbDElem.Size = New System.Drawing.Size(738, 25)
        Me.TlbDElem.TabIndex = 128
        '
        '_TlbDElem_Button1
        '
        Me._TlbDElem_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbDElem_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbDElem_Button1.Name = "_TlbDElem_Button1"
        Me._TlbDElem_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbDElem_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbDElem_Button2
        '
        Me._TlbDElem_Button2.Name = "_TlbDElem_Button2"
        Me._TlbDElem_Button2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbDElem_Button3
        '
        Me._TlbDElem_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbDElem_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbDElem_Button3.Name = "_TlbDElem_Button3"
        Me._TlbDElem_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbDElem_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbDElem_Button4
        '
        Me._TlbDElem_Button4.Name = "_TlbDElem_Button4"
        Me._TlbDElem_Button4.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbDElem_Button5
        '
        Me._TlbDElem_Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbDElem_Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbDElem_Button5.Name = "_TlbDElem_Button5"
        Me._TlbDElem_Button5.Size = New System.Drawing.Size(23, 22)
        Me._TlbDElem_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbDElem_Button6
        '
        Me._TlbDElem_Button6.Name = "_TlbDElem_Button6"
        Me._TlbDElem_Button6.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbDElem_Button7
        '
        Me._TlbDElem_Button7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbDElem_Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbDElem_Button7.Name = "_TlbDElem_Button7"
        Me._TlbDElem_Button7.Size = New System.Drawing.Size(23, 22)
        Me._TlbDElem_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me._TlbDElem_Button7.Visible = False
        '
        '_TlbDElem_Button8
        '
        Me._TlbDElem_Button8.Name = "_TlbDElem_Button8"
        Me._TlbDElem_Button8.Size = New System.Drawing.Size(6, 25)
        Me._TlbDElem_Button8.Visible = False
        '
        '_TlbDElem_Button9
        '
        Me._TlbDElem_Button9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbDElem_Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbDElem_Button9.Name = "_TlbDElem_Button9"
        Me._TlbDElem_Button9.Size = New System.Drawing.Size(23, 22)
        '
        'FraInterv
        '
        Me.FraInterv.BackColor = System.Drawing.SystemColors.Control
        Me.FraInterv.Controls.Add(Me.TxtInterv6)
        Me.FraInterv.Controls.Add(Me.LblInterv6)
        Me.FraInterv.Controls.Add(Me.TxtInterv5)
        Me.FraInterv.Controls.Add(Me.TxtInterv4)
        Me.FraInterv.Controls.Add(Me.LblInterv5)
        Me.FraInterv.Controls.Add(Me.LblInterv4)
        Me.FraInterv.Controls.Add(Me.ChkPresent)
        Me.FraInterv.Controls.Add(Me.TxtInterv2)
        Me.FraInterv.Controls.Add(Me.TxtInterv0)
        Me.FraInterv.Controls.Add(Me.TxtInterv1)
        Me.FraInterv.Controls.Add(Me.TxtInterv3)
        Me.FraInterv.Controls.Add(Me.LblInterv3)
        Me.FraInterv.Controls.Add(Me.LblInterv2)
        Me.FraInterv.Controls.Add(Me.LblInterv1)
        Me.FraInterv.Controls.Add(Me.LblInterv0)
        Me.FraInterv.Enabled = False
        Me.FraInterv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraInterv.Location = New System.Drawing.Point(251, 47)
        Me.FraInterv.Name = "FraInterv"
        Me.FraInterv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraInterv.Size = New System.Drawing.Size(481, 237)
        Me.FraInterv.TabIndex = 129
        Me.FraInterv.TabStop = False
        Me.FraInterv.Visible = False
        '
        'TxtInterv6
        '
        Me.TxtInterv6.AcceptsReturn = True
        Me.TxtInterv6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtInterv6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtInterv6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtInterv6.Location = New System.Drawing.Point(112, 205)
        Me.TxtInterv6.MaxLength = 60
        Me.TxtInterv6.Name = "TxtInterv6"
        Me.TxtInterv6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtInterv6.Size = New System.Drawing.Size(209, 20)
        Me.TxtInterv6.TabIndex = 9
        '
        'LblInterv6
        '
        Me.LblInterv6.BackColor = System.Drawing.Color.Transparent
        Me.LblInterv6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInterv6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblInterv6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblInterv6.Location = New System.Drawing.Point(9, 205)
        Me.LblInterv6.Name = "LblInterv6"
        Me.LblInterv6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInterv6.Size = New System.Drawing.Size(97, 17)
        Me.LblInterv6.TabIndex = 18
        Me.LblInterv6.Text = "Label1"
        Me.LblInterv6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtInterv5
        '
        Me.TxtInterv5.AcceptsReturn = True
        Me.TxtInterv5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtInterv5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtInterv5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtInterv5.Location = New System.Drawing.Point(112, 181)
        Me.TxtInterv5.MaxLength = 20
        Me.TxtInterv5.Name = "TxtInterv5"
        Me.TxtInterv5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtInterv5.Size = New System.Drawing.Size(209, 20)
        Me.TxtInterv5.TabIndex = 8
        '
        'TxtInterv4
        '
        Me.TxtInterv4.AcceptsReturn = True
        Me.TxtInterv4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtInterv4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtInterv4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtInterv4.Location = New System.Drawing.Point(112, 157)
        Me.TxtInterv4.MaxLength = 20
        Me.TxtInterv4.Name = "TxtInterv4"
        Me.TxtInterv4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtInterv4.Size = New System.Drawing.Size(209, 20)
        Me.TxtInterv4.TabIndex = 7
        '
        'LblInterv5
        '
        Me.LblInterv5.BackColor = System.Drawing.Color.Transparent
        Me.LblInterv5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInterv5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblInterv5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblInterv5.Location = New System.Drawing.Point(9, 181)
        Me.LblInterv5.Name = "LblInterv5"
        Me.LblInterv5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInterv5.Size = New System.Drawing.Size(97, 17)
        Me.LblInterv5.TabIndex = 15
        Me.LblInterv5.Text = "Label1"
        Me.LblInterv5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblInterv4
        '
        Me.LblInterv4.BackColor = System.Drawing.Color.Transparent
        Me.LblInterv4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInterv4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblInterv4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblInterv4.Location = New System.Drawing.Point(9, 157)
        Me.LblInterv4.Name = "LblInterv4"
        Me.LblInterv4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInterv4.Size = New System.Drawing.Size(97, 17)
        Me.LblInterv4.TabIndex = 14
        Me.LblInterv4.Text = "Label1"
        Me.LblInterv4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ChkPresent
        '
        Me.ChkPresent.BackColor = System.Drawing.SystemColors.Control
        Me.ChkPresent.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkPresent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkPresent.Location = New System.Drawing.Point(304, 16)
        Me.ChkPresent.Name = "ChkPresent"
        Me.ChkPresent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkPresent.Size = New System.Drawing.Size(161, 17)
        Me.ChkPresent.TabIndex = 3
        Me.ChkPresent.UseVisualStyleBackColor = False
        '
        'TxtInterv2
        '
        Me.TxtInterv2.AcceptsReturn = True
        Me.TxtInterv2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtInterv2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtInterv2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtInterv2.Location = New System.Drawing.Point(112, 64)
        Me.TxtInterv2.MaxLength = 30
        Me.TxtInterv2.Name = "TxtInterv2"
        Me.TxtInterv2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtInterv2.Size = New System.Drawing.Size(209, 20)
        Me.TxtInterv2.TabIndex = 5
        '
        'TxtInterv0
        '
        Me.TxtInterv0.AcceptsReturn = True
        Me.TxtInterv0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtInterv0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtInterv0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtInterv0.Location = New System.Drawing.Point(112, 16)
        Me.TxtInterv0.MaxLength = 30
        Me.TxtInterv0.Name = "TxtInterv0"
        Me.TxtInterv0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtInterv0.Size = New System.Drawing.Size(177, 20)
        Me.TxtInterv0.TabIndex = 2
        '
        'TxtInterv1
        '
        Me.TxtInterv1.AcceptsReturn = True
        Me.TxtInterv1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtInterv1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtInterv1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtInterv1.Location = New System.Drawing.Point(112, 40)
        Me.TxtInterv1.MaxLength = 30
        Me.TxtInterv1.Name = "TxtInterv1"
        Me.TxtInterv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtInterv1.Size = New System.Drawing.Size(209, 20)
        Me.TxtInterv1.TabIndex = 4
        '
        'TxtInterv3
        '
        Me.TxtInterv3.AcceptsReturn = True
        Me.TxtInterv3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtInterv3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtInterv3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtInterv3.Location = New System.Drawing.Point(112, 96)
        Me.TxtInterv3.MaxLength = 250
        Me.TxtInterv3.Multiline = True
        Me.TxtInterv3.Name = "TxtInterv3"
        Me.TxtInterv3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtInterv3.Size = New System.Drawing.Size(361, 55)
        Me.TxtInterv3.TabIndex = 6
        '
        'LblInterv3
        '
        Me.LblInterv3.BackColor = System.Drawing.Color.Transparent
        Me.LblInterv3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInterv3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblInterv3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblInterv3.Location = New System.Drawing.Point(8, 96)
        Me.LblInterv3.Name = "LblInterv3"
        Me.LblInterv3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInterv3.Size = New System.Drawing.Size(97, 17)
        Me.LblInterv3.TabIndex = 13
        Me.LblInterv3.Text = "Label1"
        Me.LblInterv3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblInterv2
        '
        Me.LblInterv2.BackColor = System.Drawing.Color.Transparent
        Me.LblInterv2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInterv2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblInterv2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblInterv2.Location = New System.Drawing.Point(8, 64)
        Me.LblInterv2.Name = "LblInterv2"
        Me.LblInterv2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInterv2.Size = New System.Drawing.Size(97, 17)
        Me.LblInterv2.TabIndex = 12
        Me.LblInterv2.Text = "Label1"
        Me.LblInterv2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblInterv1
        '
        Me.LblInterv1.BackColor = System.Drawing.Color.Transparent
        Me.LblInterv1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInterv1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblInterv1.ForeColor = System.Drawing.Color.Blue
        Me.LblInterv1.Location = New System.Drawing.Point(8, 40)
        Me.LblInterv1.Name = "LblInterv1"
        Me.LblInterv1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInterv1.Size = New System.Drawing.Size(97, 17)
        Me.LblInterv1.TabIndex = 11
        Me.LblInterv1.Text = "Label1"
        Me.LblInterv1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblInterv0
        '
        Me.LblInterv0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblInterv0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblInterv0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblInterv0.ForeColor = System.Drawing.Color.Blue
        Me.LblInterv0.Location = New System.Drawing.Point(8, 16)
        Me.LblInterv0.Name = "LblInterv0"
        Me.LblInterv0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblInterv0.Size = New System.Drawing.Size(97, 17)
        Me.LblInterv0.TabIndex = 9
        Me.LblInterv0.Text = "Label1"
        Me.LblInterv0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FraDelem5
        '
        Me.FraDelem5.BackColor = System.Drawing.SystemColors.Control
        Me.FraDelem5.Controls.Add(Me.RdbFreq2)
        Me.FraDelem5.Controls.Add(Me.RdbFreq1)
        Me.FraDelem5.Controls.Add(Me.RdbFreq0)
        Me.FraDelem5.Controls.Add(Me.TxtDElem10)
        Me.FraDelem5.Controls.Add(Me.TxtDElem9)
        Me.FraDelem5.Controls.Add(Me.LblDElem10)
        Me.FraDelem5.Controls.Add(Me.LblDElem9)
        Me.FraDelem5.Enabled = False
        Me.FraDelem5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraDelem5.Location = New System.Drawing.Point(251, 47)
        Me.FraDelem5.Name = "FraDelem5"
        Me.FraDelem5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraDelem5.Size = New System.Drawing.Size(401, 121)
        Me.FraDelem5.TabIndex = 130
        Me.FraDelem5.TabStop = False
        Me.FraDelem5.Visible = False
        '
        'RdbFreq2
        '
        Me.RdbFreq2.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFreq2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFreq2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFreq2.Location = New System.Drawing.Point(192, 96)
        Me.RdbFreq2.Name = "RdbFreq2"
        Me.RdbFreq2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFreq2.Size = New System.Drawing.Size(89, 17)
        Me.RdbFreq2.TabIndex = 31
        Me.RdbFreq2.TabStop = True
        Me.RdbFreq2.Text = "Option1"
        Me.RdbFreq2.UseVisualStyleBackColor = False
        '
        'RdbFreq1
        '
        Me.RdbFreq1.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFreq1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFreq1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFreq1.Location = New System.Drawing.Point(192, 72)
        Me.RdbFreq1.Name = "RdbFreq1"
        Me.RdbFreq1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFreq1.Size = New System.Drawing.Size(89, 17)
        Me.RdbFreq1.TabIndex = 30
        Me.RdbFreq1.TabStop = True
        Me.RdbFreq1.Text = "Option1"
        Me.RdbFreq1.UseVisualStyleBackColor = False
        '
        'RdbFreq0
        '
        Me.RdbFreq0.BackColor = System.Drawing.SystemColors.Control
        Me.RdbFreq0.Cursor = System.Windows.Forms.Cursors.Default
        Me.RdbFreq0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RdbFreq0.Location = New System.Drawing.Point(192, 48)
        Me.RdbFreq0.Name = "RdbFreq0"
        Me.RdbFreq0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RdbFreq0.Size = New System.Drawing.Size(89, 17)
        Me.RdbFreq0.TabIndex = 29
        Me.RdbFreq0.TabStop = True
        Me.RdbFreq0.Text = "Option1"
        Me.RdbFreq0.UseVisualStyleBackColor = False
        '
        'TxtDElem10
        '
        Me.TxtDElem10.AcceptsReturn = True
        Me.TxtDElem10.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem10.Location = New System.Drawing.Point(112, 48)
        Me.TxtDElem10.MaxLength = 50
        Me.TxtDElem10.Name = "TxtDElem10"
        Me.TxtDElem10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem10.Size = New System.Drawing.Size(57, 20)
        Me.TxtDElem10.TabIndex = 28
        '
        'TxtDElem9
        '
        Me.TxtDElem9.AcceptsReturn = True
        Me.TxtDElem9.BackColor = System.Drawing.SystemColors.Window
        Me.TxtDElem9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDElem9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDElem9.Location = New System.Drawing.Point(112, 16)
        Me.TxtDElem9.MaxLength = 50
        Me.TxtDElem9.Name = "TxtDElem9"
        Me.TxtDElem9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDElem9.Size = New System.Drawing.Size(273, 20)
        Me.TxtDElem9.TabIndex = 25
        '
        'LblDElem10
        '
        Me.LblDElem10.BackColor = System.Drawing.Color.Transparent
        Me.LblDElem10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem10.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem10.Location = New System.Drawing.Point(8, 48)
        Me.LblDElem10.Name = "LblDElem10"
        Me.LblDElem10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem10.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem10.TabIndex = 27
        Me.LblDElem10.Text = "Label1"
        Me.LblDElem10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblDElem9
        '
        Me.LblDElem9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblDElem9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblDElem9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDElem9.ForeColor = System.Drawing.Color.Blue
        Me.LblDElem9.Location = New System.Drawing.Point(8, 16)
        Me.LblDElem9.Name = "LblDElem9"
        Me.LblDElem9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDElem9.Size = New System.Drawing.Size(97, 17)
        Me.LblDElem9.TabIndex = 26
        Me.LblDElem9.Text = "Label1"
        Me.LblDElem9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkEtatAffaire
        '
        Me.chkEtatAffaire.AutoSize = True
        Me.chkEtatAffaire.Location = New System.Drawing.Point(17, 191)
        Me.chkEtatAffaire.Name = "chkEtatAffaire"
        Me.chkEtatAffaire.Size = New System.Drawing.Size(81, 17)
        Me.chkEtatAffaire.TabIndex = 134
        Me.chkEtatAffaire.Text = "CheckBox1"
        Me.chkEtatAffaire.UseVisualStyleBackColor = True
        '
        'FrmDElem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(738, 395)
        Me.ControlBox = False
        Me.Controls.Add(Me.FraDelem18)
        Me.Controls.Add(Me.FraInterv)
        Me.Controls.Add(Me.FraDelem5)
        Me.Controls.Add(Me.FraDelem4)
        Me.Controls.Add(Me.TlbDElem)
        Me.Controls.Add(Me.FraDelem17)
        Me.Controls.Add(Me.FraDelem12)
        Me.Controls.Add(Me.FraDelem15)
        Me.Controls.Add(Me.FraDelem14)
        Me.Controls.Add(Me.FraDelem13)
        Me.Controls.Add(Me.FraDelem6)
        Me.Controls.Add(Me.FraDelem3)
        Me.Controls.Add(Me.FraDelem2)
        Me.Controls.Add(Me.CmdVA1)
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.LstDElem)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(1, 1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDElem"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FraDelem17.ResumeLayout(False)
        Me.FraDelem17.PerformLayout()
        Me.FraDelem12.ResumeLayout(False)
        Me.FraDelem12.PerformLayout()
        Me.FraDelem18.ResumeLayout(False)
        Me.FraDelem18.PerformLayout()
        Me.FraDelem4.ResumeLayout(False)
        Me.FraDelem4.PerformLayout()
        Me.FraDelem15.ResumeLayout(False)
        Me.FraDelem15.PerformLayout()
        Me.FraDelem14.ResumeLayout(False)
        Me.FraDelem14.PerformLayout()
        Me.FraDelem13.ResumeLayout(False)
        Me.FraDelem13.PerformLayout()
        Me.FraDelem6.ResumeLayout(False)
        Me.FraDelem6.PerformLayout()
        Me.FraDelem3.ResumeLayout(False)
        Me.FraDelem3.PerformLayout()
        Me.FraDelem2.ResumeLayout(False)
        Me.FraDelem2.PerformLayout()
        Me.TlbDElem.ResumeLayout(False)
        Me.TlbDElem.PerformLayout()
        Me.FraInterv.ResumeLayout(False)
        Me.FraInterv.PerformLayout()
        Me.FraDelem5.ResumeLayout(False)
        Me.FraDelem5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
