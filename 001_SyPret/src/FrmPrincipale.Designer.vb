<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FrmPrincipale
#Region "Code généré par le Concepteur Windows Form "
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
    Public WithEvents CmdCoherence As System.Windows.Forms.Button
    Public WithEvents LblCoherence As System.Windows.Forms.Label
    Public WithEvents FraCoherence As System.Windows.Forms.Panel
    Public WithEvents CmdEnvi2 As System.Windows.Forms.Button
    Public WithEvents CmdEnvi1 As System.Windows.Forms.Button
    Public WithEvents CmdEnvi0 As System.Windows.Forms.Button
    Public WithEvents CmdVA0 As System.Windows.Forms.Button
    Public WithEvents CmdVA1 As System.Windows.Forms.Button
    Public WithEvents TxtMdP0 As System.Windows.Forms.TextBox
    Public WithEvents TxtMdP1 As System.Windows.Forms.TextBox
    Public WithEvents LblMdP0 As System.Windows.Forms.Label
    Public WithEvents LblMdP1 As System.Windows.Forms.Label
    Public WithEvents FraMdp As System.Windows.Forms.GroupBox
    Public WithEvents CmdAnalyses0 As System.Windows.Forms.Button
    Public WithEvents CmdAcqui1 As System.Windows.Forms.Button
    Public WithEvents CmdAcqui0 As System.Windows.Forms.Button
    Public WithEvents CmdEnvi3 As System.Windows.Forms.Button
    Public WithEvents CmdPiec1 As System.Windows.Forms.Button
    Public WithEvents LblUtil As System.Windows.Forms.Label
    Friend WithEvents MnuBS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuBSF1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuBSF3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusep3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuBSF4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrGrid As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuPGF1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPieces As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuPiecesF1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPiecesF2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusep1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuPiecesF3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuElements As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuElementsF1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnusep2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuElementsF3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPGF2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuBSF5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPiecesF4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuElementsF4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuBSF6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPGF3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPiecesF5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuElementsF5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicLogo As System.Windows.Forms.PictureBox
    'Remarque : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  Ne pas tenter de la modifier
    'à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrincipale))
        Me.FraCoherence = New System.Windows.Forms.Panel()
        Me.CmdCoherence = New System.Windows.Forms.Button()
        Me.LblCoherence = New System.Windows.Forms.Label()
        Me.CmdEnvi2 = New System.Windows.Forms.Button()
        Me.CmdEnvi1 = New System.Windows.Forms.Button()
        Me.CmdEnvi0 = New System.Windows.Forms.Button()
        Me.PicLogo = New System.Windows.Forms.PictureBox()
        Me.FraMdp = New System.Windows.Forms.GroupBox()
        Me.ImgCle = New System.Windows.Forms.PictureBox()
        Me.CmdVA0 = New System.Windows.Forms.Button()
        Me.CmdVA1 = New System.Windows.Forms.Button()
        Me.TxtMdP0 = New System.Windows.Forms.TextBox()
        Me.TxtMdP1 = New System.Windows.Forms.TextBox()
        Me.LblMdP0 = New System.Windows.Forms.Label()
        Me.LblMdP1 = New System.Windows.Forms.Label()
        Me.CmdAnalyses0 = New System.Windows.Forms.Button()
        Me.CmdAcqui1 = New System.Windows.Forms.Button()
        Me.CmdAcqui0 = New System.Windows.Forms.Button()
        Me.CmdEnvi3 = New System.Windows.Forms.Button()
        Me.CmdPiec1 = New System.Windows.Forms.Button()
        Me.LblUtil = New System.Windows.Forms.Label()
        Me.MnuBS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuBSF1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuBSF3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusep3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuBSF4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuBSF6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuBSF5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPrGrid = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuPGF1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPGF3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPGF2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPieces = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuPiecesF1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPiecesF2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPiecesF6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuPiecesF3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPiecesF5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuPiecesF4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuElements = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuElementsF1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuElementsF2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnusep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MnuElementsF3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuElementsF5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuElementsF4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmdPrinci5 = New System.Windows.Forms.Button()
        Me.CmdPiec2 = New System.Windows.Forms.Button()
        Me.FraRetards = New System.Windows.Forms.Panel()
        Me.LblEtats2 = New System.Windows.Forms.Label()
        Me.LblVerifPer = New System.Windows.Forms.Label()
        Me.LblEtats0 = New System.Windows.Forms.Label()
        Me.LblEtats1 = New System.Windows.Forms.Label()
        Me.MnuPret = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MnuPretsF1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CboBases = New System.Windows.Forms.ComboBox()
        Me.FraCoherence.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraMdp.SuspendLayout()
        CType(Me.ImgCle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MnuBS.SuspendLayout()
        Me.MnuPrGrid.SuspendLayout()
        Me.MnuPieces.SuspendLayout()
        Me.MnuElements.SuspendLayout()
        Me.FraRetards.SuspendLayout()
        Me.MnuPret.SuspendLayout()
        Me.SuspendLayout()
        '
        'FraCoherence
        '
        Me.FraCoherence.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.FraCoherence.Controls.Add(Me.CmdCoherence)
        Me.FraCoherence.Controls.Add(Me.LblCoherence)
        Me.FraCoherence.Cursor = System.Windows.Forms.Cursors.Default
        Me.FraCoherence.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraCoherence.Location = New System.Drawing.Point(8, 441)
        Me.FraCoherence.Name = "FraCoherence"
        Me.FraCoherence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraCoherence.Size = New System.Drawing.Size(288, 33)
        Me.FraCoherence.TabIndex = 52
        Me.FraCoherence.Visible = False
        '
        'CmdCoherence
        '
        Me.CmdCoherence.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdCoherence.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdCoherence.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdCoherence.Location = New System.Drawing.Point(255, 8)
        Me.CmdCoherence.Name = "CmdCoherence"
        Me.CmdCoherence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdCoherence.Size = New System.Drawing.Size(25, 17)
        Me.CmdCoherence.TabIndex = 53
        Me.CmdCoherence.Text = "..."
        Me.CmdCoherence.UseVisualStyleBackColor = False
        '
        'LblCoherence
        '
        Me.LblCoherence.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LblCoherence.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCoherence.ForeColor = System.Drawing.Color.Red
        Me.LblCoherence.Location = New System.Drawing.Point(8, 8)
        Me.LblCoherence.Name = "LblCoherence"
        Me.LblCoherence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCoherence.Size = New System.Drawing.Size(241, 17)
        Me.LblCoherence.TabIndex = 54
        Me.LblCoherence.Text = "c"
        Me.LblCoherence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CmdEnvi2
        '
        Me.CmdEnvi2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdEnvi2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdEnvi2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdEnvi2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CmdEnvi2.Location = New System.Drawing.Point(299, 12)
        Me.CmdEnvi2.Name = "CmdEnvi2"
        Me.CmdEnvi2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdEnvi2.Size = New System.Drawing.Size(125, 58)
        Me.CmdEnvi2.TabIndex = 2
        Me.CmdEnvi2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdEnvi2.UseVisualStyleBackColor = False
        Me.CmdEnvi2.Visible = False
        '
        'CmdEnvi1
        '
        Me.CmdEnvi1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdEnvi1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdEnvi1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdEnvi1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CmdEnvi1.Location = New System.Drawing.Point(157, 12)
        Me.CmdEnvi1.Name = "CmdEnvi1"
        Me.CmdEnvi1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdEnvi1.Size = New System.Drawing.Size(125, 58)
        Me.CmdEnvi1.TabIndex = 1
        Me.CmdEnvi1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdEnvi1.UseVisualStyleBackColor = False
        Me.CmdEnvi1.Visible = False
        '
        'CmdEnvi0
        '
        Me.CmdEnvi0.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdEnvi0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdEnvi0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdEnvi0.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CmdEnvi0.Location = New System.Drawing.Point(15, 12)
        Me.CmdEnvi0.Name = "CmdEnvi0"
        Me.CmdEnvi0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdEnvi0.Size = New System.Drawing.Size(125, 58)
        Me.CmdEnvi0.TabIndex = 0
        Me.CmdEnvi0.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdEnvi0.UseVisualStyleBackColor = False
        Me.CmdEnvi0.Visible = False
        '
        'PicLogo
        '
        Me.PicLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PicLogo.Image = CType(resources.GetObject("PicLogo.Image"), System.Drawing.Image)
        Me.PicLogo.Location = New System.Drawing.Point(137, 76)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(306, 156)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PicLogo.TabIndex = 53
        Me.PicLogo.TabStop = False
        '
        'FraMdp
        '
        Me.FraMdp.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.FraMdp.Controls.Add(Me.CboBases)
        Me.FraMdp.Controls.Add(Me.ImgCle)
        Me.FraMdp.Controls.Add(Me.CmdVA0)
        Me.FraMdp.Controls.Add(Me.CmdVA1)
        Me.FraMdp.Controls.Add(Me.TxtMdP0)
        Me.FraMdp.Controls.Add(Me.TxtMdP1)
        Me.FraMdp.Controls.Add(Me.LblMdP0)
        Me.FraMdp.Controls.Add(Me.LblMdP1)
        Me.FraMdp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraMdp.Location = New System.Drawing.Point(112, 272)
        Me.FraMdp.Name = "FraMdp"
        Me.FraMdp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraMdp.Size = New System.Drawing.Size(363, 194)
        Me.FraMdp.TabIndex = 36
        Me.FraMdp.TabStop = False
        '
        'ImgCle
        '
        Me.ImgCle.Location = New System.Drawing.Point(14, 19)
        Me.ImgCle.Name = "ImgCle"
        Me.ImgCle.Size = New System.Drawing.Size(54, 54)
        Me.ImgCle.TabIndex = 41
        Me.ImgCle.TabStop = False
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(99, 119)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(57, 49)
        Me.CmdVA0.TabIndex = 2
        Me.CmdVA0.UseVisualStyleBackColor = False
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(214, 119)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(57, 49)
        Me.CmdVA1.TabIndex = 3
        Me.CmdVA1.UseVisualStyleBackColor = False
        '
        'TxtMdP0
        '
        Me.TxtMdP0.AcceptsReturn = True
        Me.TxtMdP0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMdP0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMdP0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMdP0.Location = New System.Drawing.Point(214, 19)
        Me.TxtMdP0.MaxLength = 0
        Me.TxtMdP0.Name = "TxtMdP0"
        Me.TxtMdP0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMdP0.Size = New System.Drawing.Size(132, 20)
        Me.TxtMdP0.TabIndex = 0
        '
        'TxtMdP1
        '
        Me.TxtMdP1.AcceptsReturn = True
        Me.TxtMdP1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMdP1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMdP1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMdP1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxtMdP1.Location = New System.Drawing.Point(214, 47)
        Me.TxtMdP1.MaxLength = 0
        Me.TxtMdP1.Name = "TxtMdP1"
        Me.TxtMdP1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtMdP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMdP1.Size = New System.Drawing.Size(132, 20)
        Me.TxtMdP1.TabIndex = 1
        '
        'LblMdP0
        '
        Me.LblMdP0.BackColor = System.Drawing.Color.White
        Me.LblMdP0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblMdP0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMdP0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblMdP0.Location = New System.Drawing.Point(87, 22)
        Me.LblMdP0.Name = "LblMdP0"
        Me.LblMdP0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMdP0.Size = New System.Drawing.Size(121, 17)
        Me.LblMdP0.TabIndex = 40
        Me.LblMdP0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblMdP1
        '
        Me.LblMdP1.BackColor = System.Drawing.Color.White
        Me.LblMdP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblMdP1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblMdP1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblMdP1.Location = New System.Drawing.Point(87, 47)
        Me.LblMdP1.Name = "LblMdP1"
        Me.LblMdP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblMdP1.Size = New System.Drawing.Size(121, 17)
        Me.LblMdP1.TabIndex = 39
        Me.LblMdP1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CmdAnalyses0
        '
        Me.CmdAnalyses0.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdAnalyses0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdAnalyses0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdAnalyses0.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CmdAnalyses0.Location = New System.Drawing.Point(15, 253)
        Me.CmdAnalyses0.Name = "CmdAnalyses0"
        Me.CmdAnalyses0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdAnalyses0.Size = New System.Drawing.Size(125, 58)
        Me.CmdAnalyses0.TabIndex = 9
        Me.CmdAnalyses0.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdAnalyses0.UseVisualStyleBackColor = False
        Me.CmdAnalyses0.Visible = False
        '
        'CmdAcqui1
        '
        Me.CmdAcqui1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdAcqui1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdAcqui1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdAcqui1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CmdAcqui1.Location = New System.Drawing.Point(157, 172)
        Me.CmdAcqui1.Name = "CmdAcqui1"
        Me.CmdAcqui1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdAcqui1.Size = New System.Drawing.Size(125, 58)
        Me.CmdAcqui1.TabIndex = 7
        Me.CmdAcqui1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdAcqui1.UseVisualStyleBackColor = False
        Me.CmdAcqui1.Visible = False
        '
        'CmdAcqui0
        '
        Me.CmdAcqui0.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdAcqui0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdAcqui0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdAcqui0.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CmdAcqui0.Location = New System.Drawing.Point(15, 172)
        Me.CmdAcqui0.Name = "CmdAcqui0"
        Me.CmdAcqui0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdAcqui0.Size = New System.Drawing.Size(125, 58)
        Me.CmdAcqui0.TabIndex = 6
        Me.CmdAcqui0.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdAcqui0.UseVisualStyleBackColor = False
        Me.CmdAcqui0.Visible = False
        '
        'CmdEnvi3
        '
        Me.CmdEnvi3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdEnvi3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdEnvi3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdEnvi3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CmdEnvi3.Location = New System.Drawing.Point(441, 12)
        Me.CmdEnvi3.Name = "CmdEnvi3"
        Me.CmdEnvi3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdEnvi3.Size = New System.Drawing.Size(125, 58)
        Me.CmdEnvi3.TabIndex = 3
        Me.CmdEnvi3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdEnvi3.UseVisualStyleBackColor = False
        Me.CmdEnvi3.Visible = False
        '
        'CmdPiec1
        '
        Me.CmdPiec1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdPiec1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdPiec1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdPiec1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CmdPiec1.Location = New System.Drawing.Point(15, 92)
        Me.CmdPiec1.Name = "CmdPiec1"
        Me.CmdPiec1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdPiec1.Size = New System.Drawing.Size(125, 58)
        Me.CmdPiec1.TabIndex = 4
        Me.CmdPiec1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdPiec1.UseVisualStyleBackColor = False
        Me.CmdPiec1.Visible = False
        '
        'LblUtil
        '
        Me.LblUtil.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.LblUtil.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblUtil.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblUtil.Location = New System.Drawing.Point(5, 482)
        Me.LblUtil.Name = "LblUtil"
        Me.LblUtil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblUtil.Size = New System.Drawing.Size(170, 17)
        Me.LblUtil.TabIndex = 25
        Me.LblUtil.Text = "c"
        Me.LblUtil.Visible = False
        '
        'MnuBS
        '
        Me.MnuBS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuBSF1, Me.MnuBSF3, Me.mnusep3, Me.MnuBSF4, Me.MnuBSF6, Me.MnuBSF5})
        Me.MnuBS.Name = "MnuBS"
        Me.MnuBS.Size = New System.Drawing.Size(184, 120)
        '
        'MnuBSF1
        '
        Me.MnuBSF1.Name = "MnuBSF1"
        Me.MnuBSF1.Size = New System.Drawing.Size(183, 22)
        Me.MnuBSF1.Text = "ToolStripMenuItem1"
        '
        'MnuBSF3
        '
        Me.MnuBSF3.Name = "MnuBSF3"
        Me.MnuBSF3.Size = New System.Drawing.Size(183, 22)
        Me.MnuBSF3.Text = "ToolStripMenuItem3"
        '
        'mnusep3
        '
        Me.mnusep3.Name = "mnusep3"
        Me.mnusep3.Size = New System.Drawing.Size(180, 6)
        '
        'MnuBSF4
        '
        Me.MnuBSF4.Name = "MnuBSF4"
        Me.MnuBSF4.Size = New System.Drawing.Size(183, 22)
        Me.MnuBSF4.Text = "ToolStripMenuItem4"
        '
        'MnuBSF6
        '
        Me.MnuBSF6.Name = "MnuBSF6"
        Me.MnuBSF6.Size = New System.Drawing.Size(183, 22)
        Me.MnuBSF6.Text = "ToolStripMenuItem1"
        '
        'MnuBSF5
        '
        Me.MnuBSF5.Name = "MnuBSF5"
        Me.MnuBSF5.Size = New System.Drawing.Size(183, 22)
        Me.MnuBSF5.Text = "ToolStripMenuItem1"
        '
        'MnuPrGrid
        '
        Me.MnuPrGrid.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPGF1, Me.MnuPGF3, Me.MnuPGF2})
        Me.MnuPrGrid.Name = "ContextMenuStrip1"
        Me.MnuPrGrid.Size = New System.Drawing.Size(184, 70)
        '
        'MnuPGF1
        '
        Me.MnuPGF1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MnuPGF1.Name = "MnuPGF1"
        Me.MnuPGF1.Size = New System.Drawing.Size(183, 22)
        Me.MnuPGF1.Text = "ToolStripMenuItem1"
        '
        'MnuPGF3
        '
        Me.MnuPGF3.Name = "MnuPGF3"
        Me.MnuPGF3.Size = New System.Drawing.Size(183, 22)
        Me.MnuPGF3.Text = "ToolStripMenuItem1"
        '
        'MnuPGF2
        '
        Me.MnuPGF2.Name = "MnuPGF2"
        Me.MnuPGF2.Size = New System.Drawing.Size(183, 22)
        Me.MnuPGF2.Text = "ToolStripMenuItem1"
        '
        'MnuPieces
        '
        Me.MnuPieces.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPiecesF1, Me.MnuPiecesF2, Me.MnuPiecesF6, Me.mnusep1, Me.MnuPiecesF3, Me.MnuPiecesF5, Me.MnuPiecesF4})
        Me.MnuPieces.Name = "MnuPieces"
        Me.MnuPieces.Size = New System.Drawing.Size(184, 142)
        '
        'MnuPiecesF1
        '
        Me.MnuPiecesF1.Name = "MnuPiecesF1"
        Me.MnuPiecesF1.Size = New System.Drawing.Size(183, 22)
        Me.MnuPiecesF1.Text = "ToolStripMenuItem1"
        '
        'MnuPiecesF2
        '
        Me.MnuPiecesF2.Name = "MnuPiecesF2"
        Me.MnuPiecesF2.Size = New System.Drawing.Size(183, 22)
        Me.MnuPiecesF2.Text = "ToolStripMenuItem2"
        '
        'MnuPiecesF6
        '
        Me.MnuPiecesF6.Name = "MnuPiecesF6"
        Me.MnuPiecesF6.Size = New System.Drawing.Size(183, 22)
        Me.MnuPiecesF6.Text = "ToolStripMenuItem1"
        '
        'mnusep1
        '
        Me.mnusep1.Name = "mnusep1"
        Me.mnusep1.Size = New System.Drawing.Size(180, 6)
        '
        'MnuPiecesF3
        '
        Me.MnuPiecesF3.Name = "MnuPiecesF3"
        Me.MnuPiecesF3.Size = New System.Drawing.Size(183, 22)
        Me.MnuPiecesF3.Text = "ToolStripMenuItem3"
        '
        'MnuPiecesF5
        '
        Me.MnuPiecesF5.Name = "MnuPiecesF5"
        Me.MnuPiecesF5.Size = New System.Drawing.Size(183, 22)
        Me.MnuPiecesF5.Text = "ToolStripMenuItem1"
        '
        'MnuPiecesF4
        '
        Me.MnuPiecesF4.Name = "MnuPiecesF4"
        Me.MnuPiecesF4.Size = New System.Drawing.Size(183, 22)
        Me.MnuPiecesF4.Text = "ToolStripMenuItem1"
        '
        'MnuElements
        '
        Me.MnuElements.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuElementsF1, Me.MnuElementsF2, Me.mnusep2, Me.MnuElementsF3, Me.MnuElementsF5, Me.MnuElementsF4})
        Me.MnuElements.Name = "MnuElements"
        Me.MnuElements.Size = New System.Drawing.Size(184, 120)
        '
        'MnuElementsF1
        '
        Me.MnuElementsF1.Name = "MnuElementsF1"
        Me.MnuElementsF1.Size = New System.Drawing.Size(183, 22)
        Me.MnuElementsF1.Text = "in"
        '
        'MnuElementsF2
        '
        Me.MnuElementsF2.Name = "MnuElementsF2"
        Me.MnuElementsF2.Size = New System.Drawing.Size(183, 22)
        Me.MnuElementsF2.Text = "i"
        '
        'mnusep2
        '
        Me.mnusep2.Name = "mnusep2"
        Me.mnusep2.Size = New System.Drawing.Size(180, 6)
        '
        'MnuElementsF3
        '
        Me.MnuElementsF3.Name = "MnuElementsF3"
        Me.MnuElementsF3.Size = New System.Drawing.Size(183, 22)
        Me.MnuElementsF3.Text = "ToolStripMenuItem3"
        '
        'MnuElementsF5
        '
        Me.MnuElementsF5.Name = "MnuElementsF5"
        Me.MnuElementsF5.Size = New System.Drawing.Size(183, 22)
        Me.MnuElementsF5.Text = "ToolStripMenuItem1"
        '
        'MnuElementsF4
        '
        Me.MnuElementsF4.Name = "MnuElementsF4"
        Me.MnuElementsF4.Size = New System.Drawing.Size(183, 22)
        Me.MnuElementsF4.Text = "ToolStripMenuItem1"
        '
        'CmdPrinci5
        '
        Me.CmdPrinci5.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdPrinci5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdPrinci5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdPrinci5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CmdPrinci5.Location = New System.Drawing.Point(441, 441)
        Me.CmdPrinci5.Name = "CmdPrinci5"
        Me.CmdPrinci5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdPrinci5.Size = New System.Drawing.Size(125, 58)
        Me.CmdPrinci5.TabIndex = 11
        Me.CmdPrinci5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdPrinci5.UseVisualStyleBackColor = False
        Me.CmdPrinci5.Visible = False
        '
        'CmdPiec2
        '
        Me.CmdPiec2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CmdPiec2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdPiec2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdPiec2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CmdPiec2.Location = New System.Drawing.Point(157, 92)
        Me.CmdPiec2.Name = "CmdPiec2"
        Me.CmdPiec2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdPiec2.Size = New System.Drawing.Size(125, 58)
        Me.CmdPiec2.TabIndex = 5
        Me.CmdPiec2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.CmdPiec2.UseVisualStyleBackColor = False
        Me.CmdPiec2.Visible = False
        '
        'FraRetards
        '
        Me.FraRetards.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.FraRetards.Controls.Add(Me.LblEtats2)
        Me.FraRetards.Controls.Add(Me.LblVerifPer)
        Me.FraRetards.Controls.Add(Me.LblEtats0)
        Me.FraRetards.Controls.Add(Me.LblEtats1)
        Me.FraRetards.Cursor = System.Windows.Forms.Cursors.Default
        Me.FraRetards.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraRetards.Location = New System.Drawing.Point(8, 331)
        Me.FraRetards.Name = "FraRetards"
        Me.FraRetards.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraRetards.Size = New System.Drawing.Size(449, 104)
        Me.FraRetards.TabIndex = 56
        Me.FraRetards.Visible = False
        '
        'LblEtats2
        '
        Me.LblEtats2.BackColor = System.Drawing.Color.Transparent
        Me.LblEtats2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEtats2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEtats2.ForeColor = System.Drawing.Color.Red
        Me.LblEtats2.Location = New System.Drawing.Point(129, 54)
        Me.LblEtats2.Name = "LblEtats2"
        Me.LblEtats2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEtats2.Size = New System.Drawing.Size(303, 17)
        Me.LblEtats2.TabIndex = 12
        Me.LblEtats2.Text = "Label1"
        Me.LblEtats2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblEtats2.Visible = False
        '
        'LblVerifPer
        '
        Me.LblVerifPer.BackColor = System.Drawing.Color.Transparent
        Me.LblVerifPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblVerifPer.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblVerifPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblVerifPer.Location = New System.Drawing.Point(128, 77)
        Me.LblVerifPer.Name = "LblVerifPer"
        Me.LblVerifPer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblVerifPer.Size = New System.Drawing.Size(304, 17)
        Me.LblVerifPer.TabIndex = 11
        Me.LblVerifPer.Text = "Label1"
        Me.LblVerifPer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblVerifPer.Visible = False
        '
        'LblEtats0
        '
        Me.LblEtats0.BackColor = System.Drawing.Color.Transparent
        Me.LblEtats0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEtats0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEtats0.ForeColor = System.Drawing.Color.Red
        Me.LblEtats0.Location = New System.Drawing.Point(129, 8)
        Me.LblEtats0.Name = "LblEtats0"
        Me.LblEtats0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEtats0.Size = New System.Drawing.Size(303, 17)
        Me.LblEtats0.TabIndex = 10
        Me.LblEtats0.Text = "Label1"
        Me.LblEtats0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblEtats0.Visible = False
        '
        'LblEtats1
        '
        Me.LblEtats1.BackColor = System.Drawing.Color.Transparent
        Me.LblEtats1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblEtats1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblEtats1.ForeColor = System.Drawing.Color.Red
        Me.LblEtats1.Location = New System.Drawing.Point(129, 31)
        Me.LblEtats1.Name = "LblEtats1"
        Me.LblEtats1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblEtats1.Size = New System.Drawing.Size(303, 17)
        Me.LblEtats1.TabIndex = 8
        Me.LblEtats1.Text = "Label1"
        Me.LblEtats1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblEtats1.Visible = False
        '
        'MnuPret
        '
        Me.MnuPret.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPretsF1})
        Me.MnuPret.Name = "ContextMenuStrip1"
        Me.MnuPret.Size = New System.Drawing.Size(138, 26)
        '
        'MnuPretsF1
        '
        Me.MnuPretsF1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MnuPretsF1.Name = "MnuPretsF1"
        Me.MnuPretsF1.Size = New System.Drawing.Size(137, 22)
        Me.MnuPretsF1.Text = "MnuPretsF1"
        '
        'CboBases
        '
        Me.CboBases.BackColor = System.Drawing.SystemColors.Window
        Me.CboBases.Cursor = System.Windows.Forms.Cursors.Default
        Me.CboBases.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboBases.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CboBases.Location = New System.Drawing.Point(87, 73)
        Me.CboBases.Name = "CboBases"
        Me.CboBases.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CboBases.Size = New System.Drawing.Size(257, 21)
        Me.CboBases.TabIndex = 52
        Me.CboBases.Visible = False
        '
        'FrmPrincipale
        '
        Me.AcceptButton = Me.CmdVA0
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(573, 508)
        Me.Controls.Add(Me.FraMdp)
        Me.Controls.Add(Me.CmdAcqui0)
        Me.Controls.Add(Me.CmdPiec2)
        Me.Controls.Add(Me.CmdEnvi2)
        Me.Controls.Add(Me.CmdAcqui1)
        Me.Controls.Add(Me.CmdEnvi0)
        Me.Controls.Add(Me.CmdEnvi1)
        Me.Controls.Add(Me.CmdPiec1)
        Me.Controls.Add(Me.CmdEnvi3)
        Me.Controls.Add(Me.LblUtil)
        Me.Controls.Add(Me.CmdAnalyses0)
        Me.Controls.Add(Me.CmdPrinci5)
        Me.Controls.Add(Me.PicLogo)
        Me.Controls.Add(Me.FraCoherence)
        Me.Controls.Add(Me.FraRetards)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "FrmPrincipale"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SyPret - MELNOTRA"
        Me.FraCoherence.ResumeLayout(False)
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraMdp.ResumeLayout(False)
        Me.FraMdp.PerformLayout()
        CType(Me.ImgCle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MnuBS.ResumeLayout(False)
        Me.MnuPrGrid.ResumeLayout(False)
        Me.MnuPieces.ResumeLayout(False)
        Me.MnuElements.ResumeLayout(False)
        Me.FraRetards.ResumeLayout(False)
        Me.MnuPret.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CmdPrinci5 As System.Windows.Forms.Button
    Public WithEvents CmdPiec2 As System.Windows.Forms.Button
    Public WithEvents FraRetards As System.Windows.Forms.Panel
    Public WithEvents LblEtats0 As System.Windows.Forms.Label
    Public WithEvents LblEtats1 As System.Windows.Forms.Label
    Friend WithEvents MnuPiecesF6 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents LblVerifPer As System.Windows.Forms.Label
    Friend WithEvents MnuPret As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MnuPretsF1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImgCle As System.Windows.Forms.PictureBox
    Friend WithEvents MnuElementsF2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents LblEtats2 As System.Windows.Forms.Label
    Public WithEvents CboBases As System.Windows.Forms.ComboBox
#End Region
End Class
