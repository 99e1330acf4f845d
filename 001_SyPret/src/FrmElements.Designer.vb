<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmElements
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
    Public WithEvents _TlbMenuElements_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbMenuElements_Button2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbMenuElements_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbMenuElements_Button4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbMenuElements_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbMenuElements_Button6 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbMenuElements_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbMenuElements_Button8 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbMenuElements_Button9 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbMenuElements_Button10 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbMenuElements_Button11 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbMenuElements_Button12 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbMenuElements_Button13 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbMenuElements_Button14 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbMenuElements_Button15 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbMenuElements As System.Windows.Forms.ToolStrip
    Friend WithEvents TabCDesti As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents FraElements0 As System.Windows.Forms.GroupBox
    Public WithEvents TxtEquip_4 As System.Windows.Forms.TextBox
    Public WithEvents ChkUtilisable As System.Windows.Forms.CheckBox
    Public WithEvents TxtEquip_3 As System.Windows.Forms.TextBox
    Public WithEvents TxtEquip_0 As System.Windows.Forms.TextBox
    Public WithEvents TxtEquip_1 As System.Windows.Forms.TextBox
    Public WithEvents TxtEquip_2 As System.Windows.Forms.TextBox
    Public WithEvents TxtEquip_5 As System.Windows.Forms.TextBox
    Public WithEvents TxtEquip_6 As System.Windows.Forms.TextBox
    Public WithEvents CmdGroupe As System.Windows.Forms.Button
    Public WithEvents LblEquip_3 As System.Windows.Forms.Label
    Public WithEvents LblEquip_6 As System.Windows.Forms.Label
    Public WithEvents LblEquip_0 As System.Windows.Forms.Label
    Public WithEvents LblEquip_1 As System.Windows.Forms.Label
    Public WithEvents LblEquip_2 As System.Windows.Forms.Label
    Public WithEvents LblEquip_4 As System.Windows.Forms.Label
    Public WithEvents CmdVA1 As System.Windows.Forms.Button
    Public WithEvents CmdVA0 As System.Windows.Forms.Button
    Public WithEvents ChkIntExt As System.Windows.Forms.CheckBox
    Public WithEvents TxtEquip_9 As System.Windows.Forms.TextBox
    Public WithEvents TxtEquip_8 As System.Windows.Forms.TextBox
    Public WithEvents TxtEquip_7 As System.Windows.Forms.TextBox
    Public WithEvents LblEquip_9 As System.Windows.Forms.Label
    Public WithEvents LblEquip_8 As System.Windows.Forms.Label
    Public WithEvents LblEquip_7 As System.Windows.Forms.Label
    Friend WithEvents C1FGDesti As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGPrets As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents _TlbMenuElements_Button16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _TlbMenuElements_Button17 As System.Windows.Forms.ToolStripButton
    Public WithEvents LblEquip_11 As System.Windows.Forms.Label
    Public WithEvents LblEquip_10 As System.Windows.Forms.Label
    Public WithEvents TxtEquip_11 As System.Windows.Forms.TextBox
    Public WithEvents TxtEquip_10 As System.Windows.Forms.TextBox
    Public WithEvents CmdImage As System.Windows.Forms.Button
    Public WithEvents ComDImageOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents C1FGHabil As C1.Win.C1FlexGrid.C1FlexGrid
    Public WithEvents TlbFct0 As System.Windows.Forms.ToolStrip
    Public WithEvents TlbFct0_Button1 As System.Windows.Forms.ToolStripButton
#End Region

    ' L'instruction suivante est requise par le Concepteur Windows Form
    ' Elle peut être modifiée à l'aide du Concepteur Windows Form. 
    ' Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmElements))
        Me.TlbMenuElements = New System.Windows.Forms.ToolStrip()
        Me._TlbMenuElements_Button1 = New System.Windows.Forms.ToolStripButton()
        Me._TlbMenuElements_Button2 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbMenuElements_Button3 = New System.Windows.Forms.ToolStripButton()
        Me._TlbMenuElements_Button4 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbMenuElements_Button5 = New System.Windows.Forms.ToolStripButton()
        Me._TlbMenuElements_Button6 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbMenuElements_Button7 = New System.Windows.Forms.ToolStripButton()
        Me._TlbMenuElements_Button8 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbMenuElements_Button9 = New System.Windows.Forms.ToolStripButton()
        Me._TlbMenuElements_Button10 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbMenuElements_Button11 = New System.Windows.Forms.ToolStripButton()
        Me._TlbMenuElements_Button12 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbMenuElements_Button13 = New System.Windows.Forms.ToolStripButton()
        Me._TlbMenuElements_Button14 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbMenuElements_Button15 = New System.Windows.Forms.ToolStripButton()
        Me._TlbMenuElements_Button16 = New System.Windows.Forms.ToolStripSeparator()
        Me._TlbMenuElements_Button17 = New System.Windows.Forms.ToolStripButton()
        Me.TabCDesti = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.FraElements0 = New System.Windows.Forms.GroupBox()
        Me.CmdImage = New System.Windows.Forms.Button()
        Me.TxtEquip_11 = New System.Windows.Forms.TextBox()
        Me.TxtEquip_10 = New System.Windows.Forms.TextBox()
        Me.LblEquip_11 = New System.Windows.Forms.Label()
        Me.LblEquip_10 = New System.Windows.Forms.Label()
        Me.ChkIntExt = New System.Windows.Forms.CheckBox()
        Me.TxtEquip_9 = New System.Windows.Forms.TextBox()
        Me.TxtEquip_8 = New System.Windows.Forms.TextBox()
        Me.TxtEquip_7 = New System.Windows.Forms.TextBox()
        Me.LblEquip_9 = New System.Windows.Forms.Label()
        Me.LblEquip_8 = New System.Windows.Forms.Label()
        Me.LblEquip_7 = New System.Windows.Forms.Label()
        Me.TxtEquip_4 = New System.Windows.Forms.TextBox()
        Me.ChkUtilisable = New System.Windows.Forms.CheckBox()
        Me.TxtEquip_3 = New System.Windows.Forms.TextBox()
        Me.TxtEquip_0 = New System.Windows.Forms.TextBox()
        Me.TxtEquip_1 = New System.Windows.Forms.TextBox()
        Me.TxtEquip_2 = New System.Windows.Forms.TextBox()
        Me.TxtEquip_5 = New System.Windows.Forms.TextBox()
        Me.TxtEquip_6 = New System.Windows.Forms.TextBox()
        Me.CmdGroupe = New System.Windows.Forms.Button()
        Me.LblEquip_3 = New System.Windows.Forms.Label()
        Me.LblEquip_6 = New System.Windows.Forms.Label()
        Me.LblEquip_0 = New System.Windows.Forms.Label()
        Me.LblEquip_1 = New System.Windows.Forms.Label()
        Me.LblEquip_2 = New System.Windows.Forms.Label()
        Me.LblEquip_4 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TlbFct0 = New System.Windows.Forms.ToolStrip()
        Me.TlbFct0_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.C1FGHabil = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.C1FGPrets = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.CmdVA1 = New System.Windows.Forms.Button()
        Me.CmdVA0 = New System.Windows.Forms.Button()
        Me.C1FGDesti = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.ComDImageOpen = New System.Windows.Forms.OpenFileDialog()
        Me.TlbMenuElements.SuspendLayout()
        Me.TabCDesti.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.FraElements0.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TlbFct0.SuspendLayout()
        CType(Me.C1FGHabil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FGDesti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TlbMenuElements
        '
        Me.TlbMenuElements.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbMenuElements.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.TlbMenuElements.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbMenuElements_Button1, Me._TlbMenuElements_Button2, Me._TlbMenuElements_Button3, Me._TlbMenuElements_Button4, Me._TlbMenuElements_Button5, Me._TlbMenuElements_Button6, Me._TlbMenuElements_Button7, Me._TlbMenuElements_Button8, Me._TlbMenuElements_Button9, Me._TlbMenuElements_Button10, Me._TlbMenuElements_Button11, Me._TlbMenuElements_Button12, Me._TlbMenuElements_Button13, Me._TlbMenuElements_Button14, Me._TlbMenuElements_Button15, Me._TlbMenuElements_Button16, Me._TlbMenuElements_Button17})
        Me.TlbMenuElements.Location = New System.Drawing.Point(0, 0)
        Me.TlbMenuElements.Name = "TlbMenuElements"
        Me.TlbMenuElements.Size = New System.Drawing.Size(909, 25)
        Me.TlbMenuElements.TabIndex = 17
        '
        '_TlbMenuElements_Button1
        '
        Me._TlbMenuElements_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbMenuElements_Button1.Name = "_TlbMenuElements_Button1"
        Me._TlbMenuElements_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbMenuElements_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbMenuElements_Button2
        '
        Me._TlbMenuElements_Button2.Name = "_TlbMenuElements_Button2"
        Me._TlbMenuElements_Button2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbMenuElements_Button3
        '
        Me._TlbMenuElements_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbMenuElements_Button3.Name = "_TlbMenuElements_Button3"
        Me._TlbMenuElements_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbMenuElements_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbMenuElements_Button4
        '
        Me._TlbMenuElements_Button4.Name = "_TlbMenuElements_Button4"
        Me._TlbMenuElements_Button4.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbMenuElements_Button5
        '
        Me._TlbMenuElements_Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbMenuElements_Button5.Name = "_TlbMenuElements_Button5"
        Me._TlbMenuElements_Button5.Size = New System.Drawing.Size(23, 22)
        Me._TlbMenuElements_Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbMenuElements_Button6
        '
        Me._TlbMenuElements_Button6.Name = "_TlbMenuElements_Button6"
        Me._TlbMenuElements_Button6.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbMenuElements_Button7
        '
        Me._TlbMenuElements_Button7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbMenuElements_Button7.Name = "_TlbMenuElements_Button7"
        Me._TlbMenuElements_Button7.Size = New System.Drawing.Size(23, 22)
        Me._TlbMenuElements_Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbMenuElements_Button8
        '
        Me._TlbMenuElements_Button8.Name = "_TlbMenuElements_Button8"
        Me._TlbMenuElements_Button8.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbMenuElements_Button9
        '
        Me._TlbMenuElements_Button9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbMenuElements_Button9.Name = "_TlbMenuElements_Button9"
        Me._TlbMenuElements_Button9.Size = New System.Drawing.Size(23, 22)
        Me._TlbMenuElements_Button9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbMenuElements_Button10
        '
        Me._TlbMenuElements_Button10.Name = "_TlbMenuElements_Button10"
        Me._TlbMenuElements_Button10.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbMenuElements_Button11
        '
        Me._TlbMenuElements_Button11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbMenuElements_Button11.Name = "_TlbMenuElements_Button11"
        Me._TlbMenuElements_Button11.Size = New System.Drawing.Size(23, 22)
        Me._TlbMenuElements_Button11.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbMenuElements_Button12
        '
        Me._TlbMenuElements_Button12.Name = "_TlbMenuElements_Button12"
        Me._TlbMenuElements_Button12.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbMenuElements_Button13
        '
        Me._TlbMenuElements_Button13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbMenuElements_Button13.Name = "_TlbMenuElements_Button13"
        Me._TlbMenuElements_Button13.Size = New System.Drawing.Size(23, 22)
        Me._TlbMenuElements_Button13.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbMenuElements_Button14
        '
        Me._TlbMenuElements_Button14.Name = "_TlbMenuElements_Button14"
        Me._TlbMenuElements_Button14.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbMenuElements_Button15
        '
        Me._TlbMenuElements_Button15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbMenuElements_Button15.Name = "_TlbMenuElements_Button15"
        Me._TlbMenuElements_Button15.Size = New System.Drawing.Size(23, 22)
        Me._TlbMenuElements_Button15.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbMenuElements_Button16
        '
        Me._TlbMenuElements_Button16.Name = "_TlbMenuElements_Button16"
        Me._TlbMenuElements_Button16.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbMenuElements_Button17
        '
        Me._TlbMenuElements_Button17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._TlbMenuElements_Button17.Name = "_TlbMenuElements_Button17"
        Me._TlbMenuElements_Button17.Size = New System.Drawing.Size(23, 22)
        '
        'TabCDesti
        '
        Me.TabCDesti.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabCDesti.Controls.Add(Me.TabPage1)
        Me.TabCDesti.Controls.Add(Me.TabPage2)
        Me.TabCDesti.Controls.Add(Me.TabPage3)
        Me.TabCDesti.Location = New System.Drawing.Point(322, 54)
        Me.TabCDesti.Name = "TabCDesti"
        Me.TabCDesti.SelectedIndex = 0
        Me.TabCDesti.Size = New System.Drawing.Size(454, 423)
        Me.TabCDesti.TabIndex = 30
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FraElements0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(446, 397)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'FraElements0
        '
        Me.FraElements0.BackColor = System.Drawing.SystemColors.Control
        Me.FraElements0.Controls.Add(Me.CmdImage)
        Me.FraElements0.Controls.Add(Me.TxtEquip_11)
        Me.FraElements0.Controls.Add(Me.TxtEquip_10)
        Me.FraElements0.Controls.Add(Me.LblEquip_11)
        Me.FraElements0.Controls.Add(Me.LblEquip_10)
        Me.FraElements0.Controls.Add(Me.ChkIntExt)
        Me.FraElements0.Controls.Add(Me.TxtEquip_9)
        Me.FraElements0.Controls.Add(Me.TxtEquip_8)
        Me.FraElements0.Controls.Add(Me.TxtEquip_7)
        Me.FraElements0.Controls.Add(Me.LblEquip_9)
        Me.FraElements0.Controls.Add(Me.LblEquip_8)
        Me.FraElements0.Controls.Add(Me.LblEquip_7)
        Me.FraElements0.Controls.Add(Me.TxtEquip_4)
        Me.FraElements0.Controls.Add(Me.ChkUtilisable)
        Me.FraElements0.Controls.Add(Me.TxtEquip_3)
        Me.FraElements0.Controls.Add(Me.TxtEquip_0)
        Me.FraElements0.Controls.Add(Me.TxtEquip_1)
        Me.FraElements0.Controls.Add(Me.TxtEquip_2)
        Me.FraElements0.Controls.Add(Me.TxtEquip_5)
        Me.FraElements0.Controls.Add(Me.TxtEquip_6)
        Me.FraElements0.Controls.Add(Me.CmdGroupe)
        Me.FraElements0.Controls.Add(Me.LblEquip_3)
        Me.FraElements0.Controls.Add(Me.LblEquip_6)
        Me.FraElements0.Controls.Add(Me.LblEquip_0)
        Me.FraElements0.Controls.Add(Me.LblEquip_1)
        Me.FraElements0.Controls.Add(Me.LblEquip_2)
        Me.FraElements0.Controls.Add(Me.LblEquip_4)
        Me.FraElements0.Enabled = False
        Me.FraElements0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraElements0.Location = New System.Drawing.Point(0, 0)
        Me.FraElements0.Name = "FraElements0"
        Me.FraElements0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraElements0.Size = New System.Drawing.Size(443, 397)
        Me.FraElements0.TabIndex = 29
        Me.FraElements0.TabStop = False
        '
        'CmdImage
        '
        Me.CmdImage.BackColor = System.Drawing.SystemColors.Control
        Me.CmdImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdImage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdImage.Location = New System.Drawing.Point(411, 366)
        Me.CmdImage.Name = "CmdImage"
        Me.CmdImage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdImage.Size = New System.Drawing.Size(26, 21)
        Me.CmdImage.TabIndex = 45
        Me.CmdImage.Text = "..."
        Me.CmdImage.UseVisualStyleBackColor = False
        '
        'TxtEquip_11
        '
        Me.TxtEquip_11.AcceptsReturn = True
        Me.TxtEquip_11.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_11.Location = New System.Drawing.Point(143, 365)
        Me.TxtEquip_11.MaxLength = 255
        Me.TxtEquip_11.Name = "TxtEquip_11"
        Me.TxtEquip_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_11.Size = New System.Drawing.Size(262, 20)
        Me.TxtEquip_11.TabIndex = 14
        '
        'TxtEquip_10
        '
        Me.TxtEquip_10.AcceptsReturn = True
        Me.TxtEquip_10.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_10.Location = New System.Drawing.Point(144, 340)
        Me.TxtEquip_10.MaxLength = 255
        Me.TxtEquip_10.Name = "TxtEquip_10"
        Me.TxtEquip_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_10.Size = New System.Drawing.Size(281, 20)
        Me.TxtEquip_10.TabIndex = 13
        '
        'LblEquip_11
        '
        Me.LblEquip_11.BackColor = System.Drawing.Color.Transparent
        Me.LblEquip_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquip_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEquip_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblEquip_11.Location = New System.Drawing.Point(8, 365)
        Me.LblEquip_11.Name = "LblEquip_11"
        Me.LblEquip_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEquip_11.Size = New System.Drawing.Size(129, 17)
        Me.LblEquip_11.TabIndex = 44
        Me.LblEquip_11.Text = "Label1"
        Me.LblEquip_11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblEquip_10
        '
        Me.LblEquip_10.BackColor = System.Drawing.Color.Transparent
        Me.LblEquip_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquip_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEquip_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblEquip_10.Location = New System.Drawing.Point(8, 340)
        Me.LblEquip_10.Name = "LblEquip_10"
        Me.LblEquip_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEquip_10.Size = New System.Drawing.Size(129, 17)
        Me.LblEquip_10.TabIndex = 43
        Me.LblEquip_10.Text = "Label1"
        Me.LblEquip_10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ChkIntExt
        '
        Me.ChkIntExt.BackColor = System.Drawing.SystemColors.Control
        Me.ChkIntExt.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkIntExt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkIntExt.Location = New System.Drawing.Point(8, 217)
        Me.ChkIntExt.Name = "ChkIntExt"
        Me.ChkIntExt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkIntExt.Size = New System.Drawing.Size(129, 17)
        Me.ChkIntExt.TabIndex = 7
        Me.ChkIntExt.Text = "Check1"
        Me.ChkIntExt.UseVisualStyleBackColor = False
        '
        'TxtEquip_9
        '
        Me.TxtEquip_9.AcceptsReturn = True
        Me.TxtEquip_9.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_9.Location = New System.Drawing.Point(143, 315)
        Me.TxtEquip_9.MaxLength = 60
        Me.TxtEquip_9.Name = "TxtEquip_9"
        Me.TxtEquip_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_9.Size = New System.Drawing.Size(281, 20)
        Me.TxtEquip_9.TabIndex = 12
        '
        'TxtEquip_8
        '
        Me.TxtEquip_8.AcceptsReturn = True
        Me.TxtEquip_8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_8.Location = New System.Drawing.Point(144, 290)
        Me.TxtEquip_8.MaxLength = 20
        Me.TxtEquip_8.Name = "TxtEquip_8"
        Me.TxtEquip_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_8.Size = New System.Drawing.Size(185, 20)
        Me.TxtEquip_8.TabIndex = 11
        '
        'TxtEquip_7
        '
        Me.TxtEquip_7.AcceptsReturn = True
        Me.TxtEquip_7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_7.Location = New System.Drawing.Point(144, 265)
        Me.TxtEquip_7.MaxLength = 20
        Me.TxtEquip_7.Name = "TxtEquip_7"
        Me.TxtEquip_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_7.Size = New System.Drawing.Size(185, 20)
        Me.TxtEquip_7.TabIndex = 10
        '
        'LblEquip_9
        '
        Me.LblEquip_9.BackColor = System.Drawing.Color.Transparent
        Me.LblEquip_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquip_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEquip_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblEquip_9.Location = New System.Drawing.Point(8, 315)
        Me.LblEquip_9.Name = "LblEquip_9"
        Me.LblEquip_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEquip_9.Size = New System.Drawing.Size(129, 17)
        Me.LblEquip_9.TabIndex = 42
        Me.LblEquip_9.Text = "Label1"
        Me.LblEquip_9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblEquip_8
        '
        Me.LblEquip_8.BackColor = System.Drawing.Color.Transparent
        Me.LblEquip_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquip_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEquip_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblEquip_8.Location = New System.Drawing.Point(8, 290)
        Me.LblEquip_8.Name = "LblEquip_8"
        Me.LblEquip_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEquip_8.Size = New System.Drawing.Size(129, 17)
        Me.LblEquip_8.TabIndex = 41
        Me.LblEquip_8.Text = "Label1"
        Me.LblEquip_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblEquip_7
        '
        Me.LblEquip_7.BackColor = System.Drawing.Color.Transparent
        Me.LblEquip_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquip_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEquip_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblEquip_7.Location = New System.Drawing.Point(8, 265)
        Me.LblEquip_7.Name = "LblEquip_7"
        Me.LblEquip_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEquip_7.Size = New System.Drawing.Size(129, 17)
        Me.LblEquip_7.TabIndex = 40
        Me.LblEquip_7.Text = "Label1"
        Me.LblEquip_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TxtEquip_4
        '
        Me.TxtEquip_4.AcceptsReturn = True
        Me.TxtEquip_4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_4.Location = New System.Drawing.Point(144, 64)
        Me.TxtEquip_4.MaxLength = 50
        Me.TxtEquip_4.Name = "TxtEquip_4"
        Me.TxtEquip_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_4.Size = New System.Drawing.Size(281, 20)
        Me.TxtEquip_4.TabIndex = 4
        '
        'ChkUtilisable
        '
        Me.ChkUtilisable.BackColor = System.Drawing.SystemColors.Control
        Me.ChkUtilisable.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkUtilisable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkUtilisable.Location = New System.Drawing.Point(226, 217)
        Me.ChkUtilisable.Name = "ChkUtilisable"
        Me.ChkUtilisable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkUtilisable.Size = New System.Drawing.Size(129, 17)
        Me.ChkUtilisable.TabIndex = 8
        Me.ChkUtilisable.Text = "Check1"
        Me.ChkUtilisable.UseVisualStyleBackColor = False
        '
        'TxtEquip_3
        '
        Me.TxtEquip_3.AcceptsReturn = True
        Me.TxtEquip_3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_3.Location = New System.Drawing.Point(144, 240)
        Me.TxtEquip_3.MaxLength = 50
        Me.TxtEquip_3.Name = "TxtEquip_3"
        Me.TxtEquip_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_3.Size = New System.Drawing.Size(281, 20)
        Me.TxtEquip_3.TabIndex = 9
        '
        'TxtEquip_0
        '
        Me.TxtEquip_0.AcceptsReturn = True
        Me.TxtEquip_0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_0.Location = New System.Drawing.Point(144, 16)
        Me.TxtEquip_0.MaxLength = 50
        Me.TxtEquip_0.Name = "TxtEquip_0"
        Me.TxtEquip_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_0.Size = New System.Drawing.Size(281, 20)
        Me.TxtEquip_0.TabIndex = 2
        '
        'TxtEquip_1
        '
        Me.TxtEquip_1.AcceptsReturn = True
        Me.TxtEquip_1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_1.Location = New System.Drawing.Point(144, 40)
        Me.TxtEquip_1.MaxLength = 150
        Me.TxtEquip_1.Name = "TxtEquip_1"
        Me.TxtEquip_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_1.Size = New System.Drawing.Size(281, 20)
        Me.TxtEquip_1.TabIndex = 3
        '
        'TxtEquip_2
        '
        Me.TxtEquip_2.AcceptsReturn = True
        Me.TxtEquip_2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_2.Location = New System.Drawing.Point(144, 88)
        Me.TxtEquip_2.MaxLength = 255
        Me.TxtEquip_2.Multiline = True
        Me.TxtEquip_2.Name = "TxtEquip_2"
        Me.TxtEquip_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_2.Size = New System.Drawing.Size(281, 75)
        Me.TxtEquip_2.TabIndex = 5
        '
        'TxtEquip_5
        '
        Me.TxtEquip_5.AcceptsReturn = True
        Me.TxtEquip_5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_5.Enabled = False
        Me.TxtEquip_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_5.Location = New System.Drawing.Point(144, 168)
        Me.TxtEquip_5.MaxLength = 0
        Me.TxtEquip_5.Name = "TxtEquip_5"
        Me.TxtEquip_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_5.Size = New System.Drawing.Size(185, 20)
        Me.TxtEquip_5.TabIndex = 7
        '
        'TxtEquip_6
        '
        Me.TxtEquip_6.AcceptsReturn = True
        Me.TxtEquip_6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtEquip_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtEquip_6.Enabled = False
        Me.TxtEquip_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtEquip_6.Location = New System.Drawing.Point(144, 192)
        Me.TxtEquip_6.MaxLength = 0
        Me.TxtEquip_6.Name = "TxtEquip_6"
        Me.TxtEquip_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtEquip_6.Size = New System.Drawing.Size(185, 20)
        Me.TxtEquip_6.TabIndex = 8
        '
        'CmdGroupe
        '
        Me.CmdGroupe.BackColor = System.Drawing.SystemColors.Control
        Me.CmdGroupe.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdGroupe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdGroupe.Location = New System.Drawing.Point(336, 168)
        Me.CmdGroupe.Name = "CmdGroupe"
        Me.CmdGroupe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdGroupe.Size = New System.Drawing.Size(19, 21)
        Me.CmdGroupe.TabIndex = 6
        Me.CmdGroupe.Text = "..."
        Me.CmdGroupe.UseVisualStyleBackColor = False
        '
        'LblEquip_3
        '
        Me.LblEquip_3.BackColor = System.Drawing.Color.Transparent
        Me.LblEquip_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquip_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEquip_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblEquip_3.Location = New System.Drawing.Point(8, 64)
        Me.LblEquip_3.Name = "LblEquip_3"
        Me.LblEquip_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEquip_3.Size = New System.Drawing.Size(129, 17)
        Me.LblEquip_3.TabIndex = 39
        Me.LblEquip_3.Text = "Label1"
        Me.LblEquip_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblEquip_6
        '
        Me.LblEquip_6.BackColor = System.Drawing.Color.Transparent
        Me.LblEquip_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquip_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEquip_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblEquip_6.Location = New System.Drawing.Point(8, 240)
        Me.LblEquip_6.Name = "LblEquip_6"
        Me.LblEquip_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEquip_6.Size = New System.Drawing.Size(129, 17)
        Me.LblEquip_6.TabIndex = 35
        Me.LblEquip_6.Text = "Label1"
        Me.LblEquip_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblEquip_0
        '
        Me.LblEquip_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblEquip_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquip_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEquip_0.ForeColor = System.Drawing.Color.Blue
        Me.LblEquip_0.Location = New System.Drawing.Point(8, 16)
        Me.LblEquip_0.Name = "LblEquip_0"
        Me.LblEquip_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEquip_0.Size = New System.Drawing.Size(129, 17)
        Me.LblEquip_0.TabIndex = 33
        Me.LblEquip_0.Text = "Label1"
        Me.LblEquip_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblEquip_1
        '
        Me.LblEquip_1.BackColor = System.Drawing.Color.Transparent
        Me.LblEquip_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquip_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEquip_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblEquip_1.Location = New System.Drawing.Point(8, 40)
        Me.LblEquip_1.Name = "LblEquip_1"
        Me.LblEquip_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEquip_1.Size = New System.Drawing.Size(129, 17)
        Me.LblEquip_1.TabIndex = 32
        Me.LblEquip_1.Text = "Label1"
        Me.LblEquip_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblEquip_2
        '
        Me.LblEquip_2.BackColor = System.Drawing.Color.Transparent
        Me.LblEquip_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquip_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEquip_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblEquip_2.Location = New System.Drawing.Point(8, 88)
        Me.LblEquip_2.Name = "LblEquip_2"
        Me.LblEquip_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEquip_2.Size = New System.Drawing.Size(129, 17)
        Me.LblEquip_2.TabIndex = 31
        Me.LblEquip_2.Text = "Label1"
        Me.LblEquip_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblEquip_4
        '
        Me.LblEquip_4.BackColor = System.Drawing.Color.Transparent
        Me.LblEquip_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEquip_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEquip_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblEquip_4.Location = New System.Drawing.Point(8, 168)
        Me.LblEquip_4.Name = "LblEquip_4"
        Me.LblEquip_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEquip_4.Size = New System.Drawing.Size(129, 17)
        Me.LblEquip_4.TabIndex = 30
        Me.LblEquip_4.Text = "Label1"
        Me.LblEquip_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TlbFct0)
        Me.TabPage2.Controls.Add(Me.C1FGHabil)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(446, 397)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TlbFct0
        '
        Me.TlbFct0.Dock = System.Windows.Forms.DockStyle.None
        Me.TlbFct0.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbFct0.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbFct0_Button1})
        Me.TlbFct0.Location = New System.Drawing.Point(12, 350)
        Me.TlbFct0.Name = "TlbFct0"
        Me.TlbFct0.Size = New System.Drawing.Size(27, 25)
        Me.TlbFct0.TabIndex = 88
        '
        'TlbFct0_Button1
        '
        Me.TlbFct0_Button1.AutoSize = False
        Me.TlbFct0_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbFct0_Button1.Name = "TlbFct0_Button1"
        Me.TlbFct0_Button1.Size = New System.Drawing.Size(24, 22)
        Me.TlbFct0_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'C1FGHabil
        '
        Me.C1FGHabil.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FGHabil.AllowEditing = False
        Me.C1FGHabil.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FGHabil.AutoGenerateColumns = False
        Me.C1FGHabil.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGHabil.ColumnInfo = resources.GetString("C1FGHabil.ColumnInfo")
        Me.C1FGHabil.Location = New System.Drawing.Point(1, 1)
        Me.C1FGHabil.Name = "C1FGHabil"
        Me.C1FGHabil.Rows.Count = 1
        Me.C1FGHabil.Rows.DefaultSize = 19
        Me.C1FGHabil.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FGHabil.Size = New System.Drawing.Size(444, 346)
        Me.C1FGHabil.TabIndex = 36
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.C1FGPrets)
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(446, 397)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'C1FGPrets
        '
        Me.C1FGPrets.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FGPrets.AllowEditing = False
        Me.C1FGPrets.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FGPrets.AutoGenerateColumns = False
        Me.C1FGPrets.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPrets.ColumnInfo = resources.GetString("C1FGPrets.ColumnInfo")
        Me.C1FGPrets.Location = New System.Drawing.Point(0, 0)
        Me.C1FGPrets.Name = "C1FGPrets"
        Me.C1FGPrets.Rows.Count = 1
        Me.C1FGPrets.Rows.DefaultSize = 19
        Me.C1FGPrets.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FGPrets.Size = New System.Drawing.Size(444, 394)
        Me.C1FGPrets.TabIndex = 35
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(545, 497)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA1.TabIndex = 32
        Me.CmdVA1.UseVisualStyleBackColor = False
        Me.CmdVA1.Visible = False
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(469, 497)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA0.TabIndex = 31
        Me.CmdVA0.UseVisualStyleBackColor = False
        Me.CmdVA0.Visible = False
        '
        'C1FGDesti
        '
        Me.C1FGDesti.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.C1FGDesti.AllowEditing = False
        Me.C1FGDesti.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.C1FGDesti.AutoGenerateColumns = False
        Me.C1FGDesti.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGDesti.ColumnInfo = "2,0,0,0,0,95,Columns:"
        Me.C1FGDesti.Location = New System.Drawing.Point(0, 40)
        Me.C1FGDesti.Name = "C1FGDesti"
        Me.C1FGDesti.Rows.DefaultSize = 19
        Me.C1FGDesti.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.C1FGDesti.Size = New System.Drawing.Size(316, 508)
        Me.C1FGDesti.TabIndex = 34
        '
        'FrmElements
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(909, 549)
        Me.Controls.Add(Me.C1FGDesti)
        Me.Controls.Add(Me.CmdVA1)
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.TabCDesti)
        Me.Controls.Add(Me.TlbMenuElements)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "FrmElements"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.TlbMenuElements.ResumeLayout(False)
        Me.TlbMenuElements.PerformLayout()
        Me.TabCDesti.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.FraElements0.ResumeLayout(False)
        Me.FraElements0.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TlbFct0.ResumeLayout(False)
        Me.TlbFct0.PerformLayout()
        CType(Me.C1FGHabil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FGDesti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
