<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInformationPiece
#Region "Code généré par le Concepteur Windows Form "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'Cet appel est requis par le Concepteur Windows Form.
		InitializeComponent()
	End Sub
	'La méthode substituée Dispose du formulaire pour nettoyer la liste des composants.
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
	'Requise par le Concepteur Windows Form
	Private components As System.ComponentModel.IContainer
    Public WithEvents LblHisto As System.Windows.Forms.Label
    Public WithEvents LblVsF8 As System.Windows.Forms.Label
    Public WithEvents Frapiece5 As System.Windows.Forms.GroupBox
    Public WithEvents TxtPieces17 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces16 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces15 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces21 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces20 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces1 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces0 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces2 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces3 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces4 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces5 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces6 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces7 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces9 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces10 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces18 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces19 As System.Windows.Forms.TextBox
    Public WithEvents LblUniques As System.Windows.Forms.Label
    Public WithEvents LblPieces15 As System.Windows.Forms.Label
    Public WithEvents LblPieces14 As System.Windows.Forms.Label
    Public WithEvents LblPieces13 As System.Windows.Forms.Label
    Public WithEvents LblPieces1 As System.Windows.Forms.Label
    Public WithEvents LblPieces0 As System.Windows.Forms.Label
    Public WithEvents LblPieces2 As System.Windows.Forms.Label
    Public WithEvents LblPieces3 As System.Windows.Forms.Label
    Public WithEvents LblPieces4 As System.Windows.Forms.Label
    Public WithEvents LblPieces5 As System.Windows.Forms.Label
    Public WithEvents LblPieces6 As System.Windows.Forms.Label
    Public WithEvents LblPieces7 As System.Windows.Forms.Label
    Public WithEvents LblPieces9 As System.Windows.Forms.Label
    Public WithEvents LblPieces10 As System.Windows.Forms.Label
    Public WithEvents LblPieces16 As System.Windows.Forms.Label
    Public WithEvents LblPieces17 As System.Windows.Forms.Label
    Public WithEvents Frapiece0 As System.Windows.Forms.GroupBox
    Public WithEvents LblVsF6 As System.Windows.Forms.Label
    Public WithEvents LblVsF5 As System.Windows.Forms.Label
    Public WithEvents LblVsF4 As System.Windows.Forms.Label
    Public WithEvents Frapiece4 As System.Windows.Forms.GroupBox
    Public WithEvents TlbPieces As System.Windows.Forms.ToolStrip
    Public WithEvents _TlbPieces_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbPieces_Button2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPieces_Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabCPiece As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents Frapiece3 As System.Windows.Forms.GroupBox
    Public WithEvents LblVsF1 As System.Windows.Forms.Label
    Public WithEvents LblVsF3 As System.Windows.Forms.Label
    Public WithEvents TxtPieces14 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces13 As System.Windows.Forms.TextBox
    Public WithEvents LblPieces12 As System.Windows.Forms.Label
    Public WithEvents LblPieces11 As System.Windows.Forms.Label
    Public WithEvents TxtPieces8 As System.Windows.Forms.TextBox
    Public WithEvents LblPieces8 As System.Windows.Forms.Label
    Public WithEvents LblPieces18 As System.Windows.Forms.Label
    Public WithEvents TxtPieces22 As System.Windows.Forms.TextBox
    Friend WithEvents C1FGUniq As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGPieces1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGPrets As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGMvts As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGPieces3 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGPieces4 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGPIeces5 As C1.Win.C1FlexGrid.C1FlexGrid
    Public WithEvents TxtPieces23 As System.Windows.Forms.TextBox
    Public WithEvents LblPieces19 As System.Windows.Forms.Label
    Friend WithEvents ImgPiece As System.Windows.Forms.PictureBox
    Public WithEvents TxtPieces24 As System.Windows.Forms.TextBox
    Public WithEvents LblPieces20 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents C1FGRepa As C1.Win.C1FlexGrid.C1FlexGrid
    Public WithEvents txthabil As System.Windows.Forms.TextBox
    Public WithEvents lblHabil As System.Windows.Forms.Label
	'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmInformationPiece))
        Me.Frapiece5 = New System.Windows.Forms.GroupBox
        Me.C1FGMvts = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.LblHisto = New System.Windows.Forms.Label
        Me.LblVsF8 = New System.Windows.Forms.Label
        Me.Frapiece0 = New System.Windows.Forms.GroupBox
        Me.TxtPieces24 = New System.Windows.Forms.TextBox
        Me.LblPieces20 = New System.Windows.Forms.Label
        Me.ImgPiece = New System.Windows.Forms.PictureBox
        Me.TxtPieces23 = New System.Windows.Forms.TextBox
        Me.LblPieces19 = New System.Windows.Forms.Label
        Me.TxtPieces22 = New System.Windows.Forms.TextBox
        Me.LblPieces18 = New System.Windows.Forms.Label
        Me.TxtPieces8 = New System.Windows.Forms.TextBox
        Me.LblPieces8 = New System.Windows.Forms.Label
        Me.TxtPieces14 = New System.Windows.Forms.TextBox
        Me.TxtPieces13 = New System.Windows.Forms.TextBox
        Me.LblPieces12 = New System.Windows.Forms.Label
        Me.LblPieces11 = New System.Windows.Forms.Label
        Me.TxtPieces17 = New System.Windows.Forms.TextBox
        Me.TxtPieces16 = New System.Windows.Forms.TextBox
        Me.TxtPieces15 = New System.Windows.Forms.TextBox
        Me.TxtPieces21 = New System.Windows.Forms.TextBox
        Me.TxtPieces20 = New System.Windows.Forms.TextBox
        Me.TxtPieces1 = New System.Windows.Forms.TextBox
        Me.TxtPieces0 = New System.Windows.Forms.TextBox
        Me.TxtPieces2 = New System.Windows.Forms.TextBox
        Me.TxtPieces3 = New System.Windows.Forms.TextBox
        Me.TxtPieces4 = New System.Windows.Forms.TextBox
        Me.TxtPieces5 = New System.Windows.Forms.TextBox
        Me.TxtPieces6 = New System.Windows.Forms.TextBox
        Me.TxtPieces7 = New System.Windows.Forms.TextBox
        Me.TxtPieces9 = New System.Windows.Forms.TextBox
        Me.TxtPieces10 = New System.Windows.Forms.TextBox
        Me.TxtPieces18 = New System.Windows.Forms.TextBox
        Me.TxtPieces19 = New System.Windows.Forms.TextBox
        Me.LblUniques = New System.Windows.Forms.Label
        Me.LblPieces15 = New System.Windows.Forms.Label
        Me.LblPieces14 = New System.Windows.Forms.Label
        Me.LblPieces13 = New System.Windows.Forms.Label
        Me.LblPieces1 = New System.Windows.Forms.Label
        Me.LblPieces0 = New System.Windows.Forms.Label
        Me.LblPieces2 = New System.Windows.Forms.Label
        Me.LblPieces3 = New System.Windows.Forms.Label
        Me.LblPieces4 = New System.Windows.Forms.Label
        Me.LblPieces5 = New System.Windows.Forms.Label
        Me.LblPieces6 = New System.Windows.Forms.Label
        Me.LblPieces7 = New System.Windows.Forms.Label
        Me.LblPieces9 = New System.Windows.Forms.Label
        Me.LblPieces10 = New System.Windows.Forms.Label
        Me.LblPieces16 = New System.Windows.Forms.Label
        Me.LblPieces17 = New System.Windows.Forms.Label
        Me.Frapiece4 = New System.Windows.Forms.GroupBox
        Me.C1FGPIeces5 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1FGPieces4 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1FGPieces3 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.LblVsF6 = New System.Windows.Forms.Label
        Me.LblVsF5 = New System.Windows.Forms.Label
        Me.LblVsF4 = New System.Windows.Forms.Label
        Me.TlbPieces = New System.Windows.Forms.ToolStrip
        Me._TlbPieces_Button1 = New System.Windows.Forms.ToolStripButton
        Me._TlbPieces_Button2 = New System.Windows.Forms.ToolStripSeparator
        Me._TlbPieces_Button3 = New System.Windows.Forms.ToolStripButton
        Me.TabCPiece = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.C1FGUniq = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Frapiece3 = New System.Windows.Forms.GroupBox
        Me.C1FGPrets = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1FGPieces1 = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.LblVsF3 = New System.Windows.Forms.Label
        Me.LblVsF1 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.C1FGRepa = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.txthabil = New System.Windows.Forms.TextBox
        Me.lblHabil = New System.Windows.Forms.Label
        Me.Frapiece5.SuspendLayout()
        CType(Me.C1FGMvts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frapiece0.SuspendLayout()
        CType(Me.ImgPiece, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frapiece4.SuspendLayout()
        CType(Me.C1FGPIeces5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FGPieces4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FGPieces3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbPieces.SuspendLayout()
        Me.TabCPiece.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.C1FGUniq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.Frapiece3.SuspendLayout()
        CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1FGPieces1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.C1FGRepa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frapiece5
        '
        Me.Frapiece5.BackColor = System.Drawing.SystemColors.Control
        Me.Frapiece5.Controls.Add(Me.C1FGMvts)
        Me.Frapiece5.Controls.Add(Me.LblHisto)
        Me.Frapiece5.Controls.Add(Me.LblVsF8)
        Me.Frapiece5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frapiece5.Location = New System.Drawing.Point(0, 0)
        Me.Frapiece5.Name = "Frapiece5"
        Me.Frapiece5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frapiece5.Size = New System.Drawing.Size(755, 441)
        Me.Frapiece5.TabIndex = 64
        Me.Frapiece5.TabStop = False
        '
        'C1FGMvts
        '
        Me.C1FGMvts.AutoResize = True
        Me.C1FGMvts.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGMvts.ColumnInfo = resources.GetString("C1FGMvts.ColumnInfo")
        Me.C1FGMvts.ExtendLastCol = True
        Me.C1FGMvts.Location = New System.Drawing.Point(-1, 36)
        Me.C1FGMvts.Name = "C1FGMvts"
        Me.C1FGMvts.Rows.Count = 1
        Me.C1FGMvts.Rows.DefaultSize = 19
        Me.C1FGMvts.Size = New System.Drawing.Size(756, 352)
        Me.C1FGMvts.TabIndex = 93
        '
        'LblHisto
        '
        Me.LblHisto.BackColor = System.Drawing.SystemColors.Control
        Me.LblHisto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblHisto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblHisto.Location = New System.Drawing.Point(8, 400)
        Me.LblHisto.Name = "LblHisto"
        Me.LblHisto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblHisto.Size = New System.Drawing.Size(489, 17)
        Me.LblHisto.TabIndex = 67
        Me.LblHisto.Text = "Label1"
        '
        'LblVsF8
        '
        Me.LblVsF8.BackColor = System.Drawing.SystemColors.Control
        Me.LblVsF8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblVsF8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblVsF8.Location = New System.Drawing.Point(8, 16)
        Me.LblVsF8.Name = "LblVsF8"
        Me.LblVsF8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblVsF8.Size = New System.Drawing.Size(281, 17)
        Me.LblVsF8.TabIndex = 66
        Me.LblVsF8.Text = "Label1"
        '
        'Frapiece0
        '
        Me.Frapiece0.BackColor = System.Drawing.SystemColors.Control
        Me.Frapiece0.Controls.Add(Me.txthabil)
        Me.Frapiece0.Controls.Add(Me.lblHabil)
        Me.Frapiece0.Controls.Add(Me.TxtPieces24)
        Me.Frapiece0.Controls.Add(Me.LblPieces20)
        Me.Frapiece0.Controls.Add(Me.ImgPiece)
        Me.Frapiece0.Controls.Add(Me.TxtPieces23)
        Me.Frapiece0.Controls.Add(Me.LblPieces19)
        Me.Frapiece0.Controls.Add(Me.TxtPieces22)
        Me.Frapiece0.Controls.Add(Me.LblPieces18)
        Me.Frapiece0.Controls.Add(Me.TxtPieces8)
        Me.Frapiece0.Controls.Add(Me.LblPieces8)
        Me.Frapiece0.Controls.Add(Me.TxtPieces14)
        Me.Frapiece0.Controls.Add(Me.TxtPieces13)
        Me.Frapiece0.Controls.Add(Me.LblPieces12)
        Me.Frapiece0.Controls.Add(Me.LblPieces11)
        Me.Frapiece0.Controls.Add(Me.TxtPieces17)
        Me.Frapiece0.Controls.Add(Me.TxtPieces16)
        Me.Frapiece0.Controls.Add(Me.TxtPieces15)
        Me.Frapiece0.Controls.Add(Me.TxtPieces21)
        Me.Frapiece0.Controls.Add(Me.TxtPieces20)
        Me.Frapiece0.Controls.Add(Me.TxtPieces1)
        Me.Frapiece0.Controls.Add(Me.TxtPieces0)
        Me.Frapiece0.Controls.Add(Me.TxtPieces2)
        Me.Frapiece0.Controls.Add(Me.TxtPieces3)
        Me.Frapiece0.Controls.Add(Me.TxtPieces4)
        Me.Frapiece0.Controls.Add(Me.TxtPieces5)
        Me.Frapiece0.Controls.Add(Me.TxtPieces6)
        Me.Frapiece0.Controls.Add(Me.TxtPieces7)
        Me.Frapiece0.Controls.Add(Me.TxtPieces9)
        Me.Frapiece0.Controls.Add(Me.TxtPieces10)
        Me.Frapiece0.Controls.Add(Me.TxtPieces18)
        Me.Frapiece0.Controls.Add(Me.TxtPieces19)
        Me.Frapiece0.Controls.Add(Me.LblUniques)
        Me.Frapiece0.Controls.Add(Me.LblPieces15)
        Me.Frapiece0.Controls.Add(Me.LblPieces14)
        Me.Frapiece0.Controls.Add(Me.LblPieces13)
        Me.Frapiece0.Controls.Add(Me.LblPieces1)
        Me.Frapiece0.Controls.Add(Me.LblPieces0)
        Me.Frapiece0.Controls.Add(Me.LblPieces2)
        Me.Frapiece0.Controls.Add(Me.LblPieces3)
        Me.Frapiece0.Controls.Add(Me.LblPieces4)
        Me.Frapiece0.Controls.Add(Me.LblPieces5)
        Me.Frapiece0.Controls.Add(Me.LblPieces6)
        Me.Frapiece0.Controls.Add(Me.LblPieces7)
        Me.Frapiece0.Controls.Add(Me.LblPieces9)
        Me.Frapiece0.Controls.Add(Me.LblPieces10)
        Me.Frapiece0.Controls.Add(Me.LblPieces16)
        Me.Frapiece0.Controls.Add(Me.LblPieces17)
        Me.Frapiece0.Enabled = False
        Me.Frapiece0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frapiece0.Location = New System.Drawing.Point(2, 0)
        Me.Frapiece0.Name = "Frapiece0"
        Me.Frapiece0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frapiece0.Size = New System.Drawing.Size(755, 441)
        Me.Frapiece0.TabIndex = 2
        Me.Frapiece0.TabStop = False
        '
        'TxtPieces24
        '
        Me.TxtPieces24.AcceptsReturn = True
        Me.TxtPieces24.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces24.Location = New System.Drawing.Point(112, 328)
        Me.TxtPieces24.MaxLength = 255
        Me.TxtPieces24.Name = "TxtPieces24"
        Me.TxtPieces24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces24.Size = New System.Drawing.Size(637, 20)
        Me.TxtPieces24.TabIndex = 105
        '
        'LblPieces20
        '
        Me.LblPieces20.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces20.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces20.Location = New System.Drawing.Point(8, 328)
        Me.LblPieces20.Name = "LblPieces20"
        Me.LblPieces20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces20.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces20.TabIndex = 104
        Me.LblPieces20.Text = "Label1"
        '
        'ImgPiece
        '
        Me.ImgPiece.Location = New System.Drawing.Point(590, 12)
        Me.ImgPiece.Name = "ImgPiece"
        Me.ImgPiece.Size = New System.Drawing.Size(147, 136)
        Me.ImgPiece.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgPiece.TabIndex = 103
        Me.ImgPiece.TabStop = False
        '
        'TxtPieces23
        '
        Me.TxtPieces23.AcceptsReturn = True
        Me.TxtPieces23.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces23.Location = New System.Drawing.Point(694, 270)
        Me.TxtPieces23.MaxLength = 40
        Me.TxtPieces23.Name = "TxtPieces23"
        Me.TxtPieces23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces23.Size = New System.Drawing.Size(56, 20)
        Me.TxtPieces23.TabIndex = 90
        '
        'LblPieces19
        '
        Me.LblPieces19.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces19.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces19.Location = New System.Drawing.Point(590, 270)
        Me.LblPieces19.Name = "LblPieces19"
        Me.LblPieces19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces19.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces19.TabIndex = 87
        Me.LblPieces19.Text = "Label1"
        '
        'TxtPieces22
        '
        Me.TxtPieces22.AcceptsReturn = True
        Me.TxtPieces22.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces22.Location = New System.Drawing.Point(552, 154)
        Me.TxtPieces22.MaxLength = 30
        Me.TxtPieces22.Name = "TxtPieces22"
        Me.TxtPieces22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces22.Size = New System.Drawing.Size(161, 20)
        Me.TxtPieces22.TabIndex = 86
        '
        'LblPieces18
        '
        Me.LblPieces18.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces18.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces18.Location = New System.Drawing.Point(417, 154)
        Me.LblPieces18.Name = "LblPieces18"
        Me.LblPieces18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces18.Size = New System.Drawing.Size(129, 17)
        Me.LblPieces18.TabIndex = 85
        Me.LblPieces18.Text = "Label1"
        '
        'TxtPieces8
        '
        Me.TxtPieces8.AcceptsReturn = True
        Me.TxtPieces8.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces8.Location = New System.Drawing.Point(296, 238)
        Me.TxtPieces8.MaxLength = 40
        Me.TxtPieces8.Name = "TxtPieces8"
        Me.TxtPieces8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces8.Size = New System.Drawing.Size(57, 20)
        Me.TxtPieces8.TabIndex = 84
        '
        'LblPieces8
        '
        Me.LblPieces8.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces8.Location = New System.Drawing.Point(192, 240)
        Me.LblPieces8.Name = "LblPieces8"
        Me.LblPieces8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces8.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces8.TabIndex = 83
        Me.LblPieces8.Text = "Label1"
        '
        'TxtPieces14
        '
        Me.TxtPieces14.AcceptsReturn = True
        Me.TxtPieces14.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces14.Location = New System.Drawing.Point(648, 240)
        Me.TxtPieces14.MaxLength = 40
        Me.TxtPieces14.Name = "TxtPieces14"
        Me.TxtPieces14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces14.Size = New System.Drawing.Size(41, 20)
        Me.TxtPieces14.TabIndex = 82
        '
        'TxtPieces13
        '
        Me.TxtPieces13.AcceptsReturn = True
        Me.TxtPieces13.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces13.Location = New System.Drawing.Point(479, 240)
        Me.TxtPieces13.MaxLength = 40
        Me.TxtPieces13.Name = "TxtPieces13"
        Me.TxtPieces13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces13.Size = New System.Drawing.Size(41, 20)
        Me.TxtPieces13.TabIndex = 81
        '
        'LblPieces12
        '
        Me.LblPieces12.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces12.Location = New System.Drawing.Point(544, 240)
        Me.LblPieces12.Name = "LblPieces12"
        Me.LblPieces12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces12.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces12.TabIndex = 80
        Me.LblPieces12.Text = "Label1"
        '
        'LblPieces11
        '
        Me.LblPieces11.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces11.Location = New System.Drawing.Point(376, 240)
        Me.LblPieces11.Name = "LblPieces11"
        Me.LblPieces11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces11.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces11.TabIndex = 79
        Me.LblPieces11.Text = "Label1"
        '
        'TxtPieces17
        '
        Me.TxtPieces17.AcceptsReturn = True
        Me.TxtPieces17.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces17.Location = New System.Drawing.Point(375, 360)
        Me.TxtPieces17.MaxLength = 60
        Me.TxtPieces17.Multiline = True
        Me.TxtPieces17.Name = "TxtPieces17"
        Me.TxtPieces17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces17.Size = New System.Drawing.Size(289, 43)
        Me.TxtPieces17.TabIndex = 39
        '
        'TxtPieces16
        '
        Me.TxtPieces16.AcceptsReturn = True
        Me.TxtPieces16.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces16.Location = New System.Drawing.Point(112, 360)
        Me.TxtPieces16.MaxLength = 50
        Me.TxtPieces16.Name = "TxtPieces16"
        Me.TxtPieces16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces16.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces16.TabIndex = 38
        '
        'TxtPieces15
        '
        Me.TxtPieces15.AcceptsReturn = True
        Me.TxtPieces15.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces15.Location = New System.Drawing.Point(112, 305)
        Me.TxtPieces15.MaxLength = 255
        Me.TxtPieces15.Name = "TxtPieces15"
        Me.TxtPieces15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces15.Size = New System.Drawing.Size(637, 20)
        Me.TxtPieces15.TabIndex = 37
        '
        'TxtPieces21
        '
        Me.TxtPieces21.AcceptsReturn = True
        Me.TxtPieces21.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces21.Location = New System.Drawing.Point(112, 211)
        Me.TxtPieces21.MaxLength = 80
        Me.TxtPieces21.Name = "TxtPieces21"
        Me.TxtPieces21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces21.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces21.TabIndex = 31
        '
        'TxtPieces20
        '
        Me.TxtPieces20.AcceptsReturn = True
        Me.TxtPieces20.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces20.Location = New System.Drawing.Point(112, 181)
        Me.TxtPieces20.MaxLength = 80
        Me.TxtPieces20.Name = "TxtPieces20"
        Me.TxtPieces20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces20.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces20.TabIndex = 30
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
        Me.TxtPieces1.Size = New System.Drawing.Size(434, 20)
        Me.TxtPieces1.TabIndex = 16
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
        Me.TxtPieces0.Size = New System.Drawing.Size(273, 20)
        Me.TxtPieces0.TabIndex = 15
        '
        'TxtPieces2
        '
        Me.TxtPieces2.AcceptsReturn = True
        Me.TxtPieces2.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces2.Location = New System.Drawing.Point(112, 64)
        Me.TxtPieces2.MaxLength = 0
        Me.TxtPieces2.Multiline = True
        Me.TxtPieces2.Name = "TxtPieces2"
        Me.TxtPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces2.Size = New System.Drawing.Size(434, 75)
        Me.TxtPieces2.TabIndex = 14
        '
        'TxtPieces3
        '
        Me.TxtPieces3.AcceptsReturn = True
        Me.TxtPieces3.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces3.Location = New System.Drawing.Point(112, 152)
        Me.TxtPieces3.MaxLength = 20
        Me.TxtPieces3.Name = "TxtPieces3"
        Me.TxtPieces3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces3.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces3.TabIndex = 13
        '
        'TxtPieces4
        '
        Me.TxtPieces4.AcceptsReturn = True
        Me.TxtPieces4.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces4.Location = New System.Drawing.Point(256, 152)
        Me.TxtPieces4.MaxLength = 25
        Me.TxtPieces4.Name = "TxtPieces4"
        Me.TxtPieces4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces4.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces4.TabIndex = 12
        '
        'TxtPieces5
        '
        Me.TxtPieces5.AcceptsReturn = True
        Me.TxtPieces5.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces5.Location = New System.Drawing.Point(392, 181)
        Me.TxtPieces5.MaxLength = 80
        Me.TxtPieces5.Name = "TxtPieces5"
        Me.TxtPieces5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces5.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces5.TabIndex = 11
        '
        'TxtPieces6
        '
        Me.TxtPieces6.AcceptsReturn = True
        Me.TxtPieces6.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces6.Location = New System.Drawing.Point(509, 270)
        Me.TxtPieces6.MaxLength = 40
        Me.TxtPieces6.Name = "TxtPieces6"
        Me.TxtPieces6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces6.Size = New System.Drawing.Size(57, 20)
        Me.TxtPieces6.TabIndex = 10
        '
        'TxtPieces7
        '
        Me.TxtPieces7.AcceptsReturn = True
        Me.TxtPieces7.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces7.Location = New System.Drawing.Point(112, 240)
        Me.TxtPieces7.MaxLength = 40
        Me.TxtPieces7.Name = "TxtPieces7"
        Me.TxtPieces7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces7.Size = New System.Drawing.Size(57, 20)
        Me.TxtPieces7.TabIndex = 9
        '
        'TxtPieces9
        '
        Me.TxtPieces9.AcceptsReturn = True
        Me.TxtPieces9.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces9.Location = New System.Drawing.Point(150, 270)
        Me.TxtPieces9.MaxLength = 40
        Me.TxtPieces9.Name = "TxtPieces9"
        Me.TxtPieces9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces9.Size = New System.Drawing.Size(41, 20)
        Me.TxtPieces9.TabIndex = 7
        '
        'TxtPieces10
        '
        Me.TxtPieces10.AcceptsReturn = True
        Me.TxtPieces10.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces10.Location = New System.Drawing.Point(345, 270)
        Me.TxtPieces10.MaxLength = 40
        Me.TxtPieces10.Name = "TxtPieces10"
        Me.TxtPieces10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces10.Size = New System.Drawing.Size(41, 20)
        Me.TxtPieces10.TabIndex = 6
        '
        'TxtPieces18
        '
        Me.TxtPieces18.AcceptsReturn = True
        Me.TxtPieces18.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces18.Location = New System.Drawing.Point(392, 211)
        Me.TxtPieces18.MaxLength = 80
        Me.TxtPieces18.Name = "TxtPieces18"
        Me.TxtPieces18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces18.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces18.TabIndex = 4
        '
        'TxtPieces19
        '
        Me.TxtPieces19.AcceptsReturn = True
        Me.TxtPieces19.BackColor = System.Drawing.SystemColors.Window
        Me.TxtPieces19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtPieces19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtPieces19.Location = New System.Drawing.Point(536, 211)
        Me.TxtPieces19.MaxLength = 80
        Me.TxtPieces19.Name = "TxtPieces19"
        Me.TxtPieces19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtPieces19.Size = New System.Drawing.Size(137, 20)
        Me.TxtPieces19.TabIndex = 3
        '
        'LblUniques
        '
        Me.LblUniques.BackColor = System.Drawing.SystemColors.Control
        Me.LblUniques.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblUniques.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblUniques.Location = New System.Drawing.Point(392, 16)
        Me.LblUniques.Name = "LblUniques"
        Me.LblUniques.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblUniques.Size = New System.Drawing.Size(265, 17)
        Me.LblUniques.TabIndex = 78
        Me.LblUniques.Text = "Label1"
        '
        'LblPieces15
        '
        Me.LblPieces15.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces15.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces15.Location = New System.Drawing.Point(272, 360)
        Me.LblPieces15.Name = "LblPieces15"
        Me.LblPieces15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces15.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces15.TabIndex = 43
        Me.LblPieces15.Text = "Label1"
        '
        'LblPieces14
        '
        Me.LblPieces14.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces14.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces14.Location = New System.Drawing.Point(8, 360)
        Me.LblPieces14.Name = "LblPieces14"
        Me.LblPieces14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces14.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces14.TabIndex = 42
        Me.LblPieces14.Text = "Label1"
        '
        'LblPieces13
        '
        Me.LblPieces13.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces13.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces13.Location = New System.Drawing.Point(8, 305)
        Me.LblPieces13.Name = "LblPieces13"
        Me.LblPieces13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces13.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces13.TabIndex = 41
        Me.LblPieces13.Text = "Label1"
        '
        'LblPieces1
        '
        Me.LblPieces1.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces1.Location = New System.Drawing.Point(8, 40)
        Me.LblPieces1.Name = "LblPieces1"
        Me.LblPieces1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces1.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces1.TabIndex = 29
        Me.LblPieces1.Text = "Label1"
        '
        'LblPieces0
        '
        Me.LblPieces0.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces0.Location = New System.Drawing.Point(8, 16)
        Me.LblPieces0.Name = "LblPieces0"
        Me.LblPieces0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces0.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces0.TabIndex = 28
        Me.LblPieces0.Text = "Label1"
        '
        'LblPieces2
        '
        Me.LblPieces2.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces2.Location = New System.Drawing.Point(8, 64)
        Me.LblPieces2.Name = "LblPieces2"
        Me.LblPieces2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces2.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces2.TabIndex = 27
        Me.LblPieces2.Text = "Label1"
        '
        'LblPieces3
        '
        Me.LblPieces3.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces3.Location = New System.Drawing.Point(8, 152)
        Me.LblPieces3.Name = "LblPieces3"
        Me.LblPieces3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces3.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces3.TabIndex = 26
        Me.LblPieces3.Text = "Label1"
        '
        'LblPieces4
        '
        Me.LblPieces4.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces4.Location = New System.Drawing.Point(8, 181)
        Me.LblPieces4.Name = "LblPieces4"
        Me.LblPieces4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces4.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces4.TabIndex = 25
        Me.LblPieces4.Text = "Label1"
        '
        'LblPieces5
        '
        Me.LblPieces5.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces5.Location = New System.Drawing.Point(256, 181)
        Me.LblPieces5.Name = "LblPieces5"
        Me.LblPieces5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces5.Size = New System.Drawing.Size(129, 17)
        Me.LblPieces5.TabIndex = 24
        Me.LblPieces5.Text = "Label1"
        '
        'LblPieces6
        '
        Me.LblPieces6.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces6.Location = New System.Drawing.Point(407, 270)
        Me.LblPieces6.Name = "LblPieces6"
        Me.LblPieces6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces6.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces6.TabIndex = 23
        Me.LblPieces6.Text = "Label1"
        '
        'LblPieces7
        '
        Me.LblPieces7.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces7.Location = New System.Drawing.Point(8, 240)
        Me.LblPieces7.Name = "LblPieces7"
        Me.LblPieces7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces7.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces7.TabIndex = 22
        Me.LblPieces7.Text = "Label1"
        '
        'LblPieces9
        '
        Me.LblPieces9.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces9.Location = New System.Drawing.Point(8, 270)
        Me.LblPieces9.Name = "LblPieces9"
        Me.LblPieces9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces9.Size = New System.Drawing.Size(137, 17)
        Me.LblPieces9.TabIndex = 20
        Me.LblPieces9.Text = "Label1"
        '
        'LblPieces10
        '
        Me.LblPieces10.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces10.Location = New System.Drawing.Point(210, 270)
        Me.LblPieces10.Name = "LblPieces10"
        Me.LblPieces10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces10.Size = New System.Drawing.Size(129, 17)
        Me.LblPieces10.TabIndex = 19
        Me.LblPieces10.Text = "Label1"
        '
        'LblPieces16
        '
        Me.LblPieces16.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces16.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces16.Location = New System.Drawing.Point(8, 211)
        Me.LblPieces16.Name = "LblPieces16"
        Me.LblPieces16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces16.Size = New System.Drawing.Size(97, 17)
        Me.LblPieces16.TabIndex = 18
        Me.LblPieces16.Text = "Label1"
        '
        'LblPieces17
        '
        Me.LblPieces17.BackColor = System.Drawing.Color.Transparent
        Me.LblPieces17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblPieces17.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblPieces17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblPieces17.Location = New System.Drawing.Point(256, 211)
        Me.LblPieces17.Name = "LblPieces17"
        Me.LblPieces17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblPieces17.Size = New System.Drawing.Size(129, 17)
        Me.LblPieces17.TabIndex = 17
        Me.LblPieces17.Text = "Label1"
        '
        'Frapiece4
        '
        Me.Frapiece4.BackColor = System.Drawing.SystemColors.Control
        Me.Frapiece4.Controls.Add(Me.C1FGPIeces5)
        Me.Frapiece4.Controls.Add(Me.C1FGPieces4)
        Me.Frapiece4.Controls.Add(Me.C1FGPieces3)
        Me.Frapiece4.Controls.Add(Me.LblVsF6)
        Me.Frapiece4.Controls.Add(Me.LblVsF5)
        Me.Frapiece4.Controls.Add(Me.LblVsF4)
        Me.Frapiece4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frapiece4.Location = New System.Drawing.Point(0, 0)
        Me.Frapiece4.Name = "Frapiece4"
        Me.Frapiece4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frapiece4.Size = New System.Drawing.Size(760, 441)
        Me.Frapiece4.TabIndex = 55
        Me.Frapiece4.TabStop = False
        '
        'C1FGPIeces5
        '
        Me.C1FGPIeces5.AutoResize = True
        Me.C1FGPIeces5.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPIeces5.ColumnInfo = resources.GetString("C1FGPIeces5.ColumnInfo")
        Me.C1FGPIeces5.ExtendLastCol = True
        Me.C1FGPIeces5.Location = New System.Drawing.Point(0, 328)
        Me.C1FGPIeces5.Name = "C1FGPIeces5"
        Me.C1FGPIeces5.Rows.Count = 1
        Me.C1FGPIeces5.Rows.DefaultSize = 19
        Me.C1FGPIeces5.Size = New System.Drawing.Size(760, 112)
        Me.C1FGPIeces5.TabIndex = 94
        '
        'C1FGPieces4
        '
        Me.C1FGPieces4.AutoResize = True
        Me.C1FGPieces4.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPieces4.ColumnInfo = resources.GetString("C1FGPieces4.ColumnInfo")
        Me.C1FGPieces4.ExtendLastCol = True
        Me.C1FGPieces4.Location = New System.Drawing.Point(0, 200)
        Me.C1FGPieces4.Name = "C1FGPieces4"
        Me.C1FGPieces4.Rows.Count = 1
        Me.C1FGPieces4.Rows.DefaultSize = 19
        Me.C1FGPieces4.Size = New System.Drawing.Size(760, 108)
        Me.C1FGPieces4.TabIndex = 93
        '
        'C1FGPieces3
        '
        Me.C1FGPieces3.AutoResize = True
        Me.C1FGPieces3.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPieces3.ColumnInfo = resources.GetString("C1FGPieces3.ColumnInfo")
        Me.C1FGPieces3.ExtendLastCol = True
        Me.C1FGPieces3.Location = New System.Drawing.Point(0, 32)
        Me.C1FGPieces3.Name = "C1FGPieces3"
        Me.C1FGPieces3.Rows.Count = 1
        Me.C1FGPieces3.Rows.DefaultSize = 19
        Me.C1FGPieces3.Size = New System.Drawing.Size(760, 144)
        Me.C1FGPieces3.TabIndex = 92
        '
        'LblVsF6
        '
        Me.LblVsF6.BackColor = System.Drawing.SystemColors.Control
        Me.LblVsF6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblVsF6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblVsF6.Location = New System.Drawing.Point(8, 312)
        Me.LblVsF6.Name = "LblVsF6"
        Me.LblVsF6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblVsF6.Size = New System.Drawing.Size(281, 17)
        Me.LblVsF6.TabIndex = 60
        Me.LblVsF6.Text = "Label1"
        '
        'LblVsF5
        '
        Me.LblVsF5.BackColor = System.Drawing.SystemColors.Control
        Me.LblVsF5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblVsF5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblVsF5.Location = New System.Drawing.Point(8, 184)
        Me.LblVsF5.Name = "LblVsF5"
        Me.LblVsF5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblVsF5.Size = New System.Drawing.Size(281, 17)
        Me.LblVsF5.TabIndex = 59
        Me.LblVsF5.Text = "Label1"
        '
        'LblVsF4
        '
        Me.LblVsF4.BackColor = System.Drawing.SystemColors.Control
        Me.LblVsF4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblVsF4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblVsF4.Location = New System.Drawing.Point(8, 16)
        Me.LblVsF4.Name = "LblVsF4"
        Me.LblVsF4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblVsF4.Size = New System.Drawing.Size(281, 17)
        Me.LblVsF4.TabIndex = 58
        Me.LblVsF4.Text = "Label1"
        '
        'TlbPieces
        '
        Me.TlbPieces.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbPieces.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._TlbPieces_Button1, Me._TlbPieces_Button2, Me._TlbPieces_Button3})
        Me.TlbPieces.Location = New System.Drawing.Point(0, 0)
        Me.TlbPieces.Name = "TlbPieces"
        Me.TlbPieces.Size = New System.Drawing.Size(769, 25)
        Me.TlbPieces.TabIndex = 77
        '
        '_TlbPieces_Button1
        '
        Me._TlbPieces_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbPieces_Button1.Name = "_TlbPieces_Button1"
        Me._TlbPieces_Button1.Size = New System.Drawing.Size(23, 22)
        Me._TlbPieces_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        '_TlbPieces_Button2
        '
        Me._TlbPieces_Button2.Name = "_TlbPieces_Button2"
        Me._TlbPieces_Button2.Size = New System.Drawing.Size(6, 25)
        '
        '_TlbPieces_Button3
        '
        Me._TlbPieces_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me._TlbPieces_Button3.Name = "_TlbPieces_Button3"
        Me._TlbPieces_Button3.Size = New System.Drawing.Size(23, 22)
        Me._TlbPieces_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'TabCPiece
        '
        Me.TabCPiece.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.TabCPiece.Controls.Add(Me.TabPage1)
        Me.TabCPiece.Controls.Add(Me.TabPage3)
        Me.TabCPiece.Controls.Add(Me.TabPage5)
        Me.TabCPiece.Controls.Add(Me.TabPage6)
        Me.TabCPiece.Controls.Add(Me.TabPage4)
        Me.TabCPiece.Controls.Add(Me.TabPage2)
        Me.TabCPiece.Location = New System.Drawing.Point(0, 42)
        Me.TabCPiece.Name = "TabCPiece"
        Me.TabCPiece.SelectedIndex = 0
        Me.TabCPiece.Size = New System.Drawing.Size(768, 469)
        Me.TabCPiece.TabIndex = 79
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Frapiece0)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(760, 443)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.C1FGUniq)
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(760, 443)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "TabPage3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'C1FGUniq
        '
        Me.C1FGUniq.AutoResize = True
        Me.C1FGUniq.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGUniq.ColumnInfo = resources.GetString("C1FGUniq.ColumnInfo")
        Me.C1FGUniq.ExtendLastCol = True
        Me.C1FGUniq.Location = New System.Drawing.Point(0, 0)
        Me.C1FGUniq.Name = "C1FGUniq"
        Me.C1FGUniq.Rows.Count = 2
        Me.C1FGUniq.Rows.DefaultSize = 19
        Me.C1FGUniq.Size = New System.Drawing.Size(760, 440)
        Me.C1FGUniq.StyleInfo = resources.GetString("C1FGUniq.StyleInfo")
        Me.C1FGUniq.TabIndex = 91
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Frapiece3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(760, 443)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Frapiece3
        '
        Me.Frapiece3.BackColor = System.Drawing.SystemColors.Control
        Me.Frapiece3.Controls.Add(Me.C1FGPrets)
        Me.Frapiece3.Controls.Add(Me.C1FGPieces1)
        Me.Frapiece3.Controls.Add(Me.LblVsF3)
        Me.Frapiece3.Controls.Add(Me.LblVsF1)
        Me.Frapiece3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frapiece3.Location = New System.Drawing.Point(0, 0)
        Me.Frapiece3.Name = "Frapiece3"
        Me.Frapiece3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frapiece3.Size = New System.Drawing.Size(757, 441)
        Me.Frapiece3.TabIndex = 47
        Me.Frapiece3.TabStop = False
        '
        'C1FGPrets
        '
        Me.C1FGPrets.AutoResize = True
        Me.C1FGPrets.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPrets.ColumnInfo = resources.GetString("C1FGPrets.ColumnInfo")
        Me.C1FGPrets.ExtendLastCol = True
        Me.C1FGPrets.Location = New System.Drawing.Point(0, 172)
        Me.C1FGPrets.Name = "C1FGPrets"
        Me.C1FGPrets.Rows.Count = 1
        Me.C1FGPrets.Rows.DefaultSize = 19
        Me.C1FGPrets.Size = New System.Drawing.Size(756, 268)
        Me.C1FGPrets.TabIndex = 92
        '
        'C1FGPieces1
        '
        Me.C1FGPieces1.AutoResize = True
        Me.C1FGPieces1.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGPieces1.ColumnInfo = resources.GetString("C1FGPieces1.ColumnInfo")
        Me.C1FGPieces1.ExtendLastCol = True
        Me.C1FGPieces1.Location = New System.Drawing.Point(0, 32)
        Me.C1FGPieces1.Name = "C1FGPieces1"
        Me.C1FGPieces1.Rows.Count = 1
        Me.C1FGPieces1.Rows.DefaultSize = 19
        Me.C1FGPieces1.Size = New System.Drawing.Size(756, 108)
        Me.C1FGPieces1.TabIndex = 91
        '
        'LblVsF3
        '
        Me.LblVsF3.BackColor = System.Drawing.SystemColors.Control
        Me.LblVsF3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblVsF3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblVsF3.Location = New System.Drawing.Point(8, 150)
        Me.LblVsF3.Name = "LblVsF3"
        Me.LblVsF3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblVsF3.Size = New System.Drawing.Size(281, 17)
        Me.LblVsF3.TabIndex = 54
        Me.LblVsF3.Text = "Label1"
        '
        'LblVsF1
        '
        Me.LblVsF1.BackColor = System.Drawing.SystemColors.Control
        Me.LblVsF1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblVsF1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblVsF1.Location = New System.Drawing.Point(8, 16)
        Me.LblVsF1.Name = "LblVsF1"
        Me.LblVsF1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblVsF1.Size = New System.Drawing.Size(281, 17)
        Me.LblVsF1.TabIndex = 52
        Me.LblVsF1.Text = "Label1"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Frapiece4)
        Me.TabPage6.Location = New System.Drawing.Point(4, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(760, 443)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.C1FGRepa)
        Me.TabPage4.Location = New System.Drawing.Point(4, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(760, 443)
        Me.TabPage4.TabIndex = 6
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'C1FGRepa
        '
        Me.C1FGRepa.AutoResize = True
        Me.C1FGRepa.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGRepa.ColumnInfo = resources.GetString("C1FGRepa.ColumnInfo")
        Me.C1FGRepa.ExtendLastCol = True
        Me.C1FGRepa.Location = New System.Drawing.Point(2, 3)
        Me.C1FGRepa.Name = "C1FGRepa"
        Me.C1FGRepa.Rows.Count = 1
        Me.C1FGRepa.Rows.DefaultSize = 19
        Me.C1FGRepa.Size = New System.Drawing.Size(756, 440)
        Me.C1FGRepa.TabIndex = 93
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Frapiece5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(760, 443)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'txthabil
        '
        Me.txthabil.AcceptsReturn = True
        Me.txthabil.BackColor = System.Drawing.SystemColors.Window
        Me.txthabil.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txthabil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txthabil.Location = New System.Drawing.Point(112, 411)
        Me.txthabil.MaxLength = 0
        Me.txthabil.Name = "txthabil"
        Me.txthabil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txthabil.Size = New System.Drawing.Size(637, 20)
        Me.txthabil.TabIndex = 107
        '
        'lblHabil
        '
        Me.lblHabil.BackColor = System.Drawing.Color.Transparent
        Me.lblHabil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHabil.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHabil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblHabil.Location = New System.Drawing.Point(8, 411)
        Me.lblHabil.Name = "lblHabil"
        Me.lblHabil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHabil.Size = New System.Drawing.Size(97, 17)
        Me.lblHabil.TabIndex = 106
        Me.lblHabil.Text = "Label2"
        Me.lblHabil.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FrmInformationPiece
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(769, 523)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabCPiece)
        Me.Controls.Add(Me.TlbPieces)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(6, 50)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInformationPiece"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Frapiece5.ResumeLayout(False)
        CType(Me.C1FGMvts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frapiece0.ResumeLayout(False)
        Me.Frapiece0.PerformLayout()
        CType(Me.ImgPiece, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frapiece4.ResumeLayout(False)
        CType(Me.C1FGPIeces5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FGPieces4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FGPieces3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbPieces.ResumeLayout(False)
        Me.TlbPieces.PerformLayout()
        Me.TabCPiece.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.C1FGUniq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.Frapiece3.ResumeLayout(False)
        CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1FGPieces1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.C1FGRepa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
