Imports C1.Win.C1FlexGrid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmEditionAdrBS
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
	Public WithEvents TxtMag1 As System.Windows.Forms.TextBox
	Public WithEvents TxtMag0 As System.Windows.Forms.TextBox
	Public WithEvents FraModif As System.Windows.Forms.Panel
	Public WithEvents TxtLigne1 As System.Windows.Forms.TextBox
	Public WithEvents TxtLigne0 As System.Windows.Forms.TextBox
	Public WithEvents CmdVa1 As System.Windows.Forms.Button
	Public WithEvents CmdVa0 As System.Windows.Forms.Button
	Public WithEvents LblLigne2 As System.Windows.Forms.Label
	Public WithEvents LblLigne1 As System.Windows.Forms.Label
	Public WithEvents LblLigne0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.FraModif = New System.Windows.Forms.Panel()
        Me.TxtMag1 = New System.Windows.Forms.TextBox()
        Me.TxtMag0 = New System.Windows.Forms.TextBox()
        Me.TxtLigne1 = New System.Windows.Forms.TextBox()
        Me.TxtLigne0 = New System.Windows.Forms.TextBox()
        Me.CmdVa1 = New System.Windows.Forms.Button()
        Me.CmdVa0 = New System.Windows.Forms.Button()
        Me.LblLigne2 = New System.Windows.Forms.Label()
        Me.LblLigne1 = New System.Windows.Forms.Label()
        Me.LblLigne0 = New System.Windows.Forms.Label()
        Me.C1FGSorties = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.FraModif.SuspendLayout()
        CType(Me.C1FGSorties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FraModif
        '
        Me.FraModif.BackColor = System.Drawing.SystemColors.Control
        Me.FraModif.Controls.Add(Me.TxtMag1)
        Me.FraModif.Controls.Add(Me.TxtMag0)
        Me.FraModif.Cursor = System.Windows.Forms.Cursors.Default
        Me.FraModif.Enabled = False
        Me.FraModif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FraModif.Location = New System.Drawing.Point(112, 8)
        Me.FraModif.Name = "FraModif"
        Me.FraModif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FraModif.Size = New System.Drawing.Size(233, 65)
        Me.FraModif.TabIndex = 7
        '
        'TxtMag1
        '
        Me.TxtMag1.AcceptsReturn = True
        Me.TxtMag1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMag1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMag1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMag1.Location = New System.Drawing.Point(8, 32)
        Me.TxtMag1.MaxLength = 80
        Me.TxtMag1.Name = "TxtMag1"
        Me.TxtMag1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMag1.Size = New System.Drawing.Size(209, 20)
        Me.TxtMag1.TabIndex = 9
        '
        'TxtMag0
        '
        Me.TxtMag0.AcceptsReturn = True
        Me.TxtMag0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtMag0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtMag0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtMag0.Location = New System.Drawing.Point(8, 8)
        Me.TxtMag0.MaxLength = 80
        Me.TxtMag0.Name = "TxtMag0"
        Me.TxtMag0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtMag0.Size = New System.Drawing.Size(209, 20)
        Me.TxtMag0.TabIndex = 8
        '
        'TxtLigne1
        '
        Me.TxtLigne1.AcceptsReturn = True
        Me.TxtLigne1.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLigne1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtLigne1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtLigne1.Location = New System.Drawing.Point(320, 120)
        Me.TxtLigne1.MaxLength = 255
        Me.TxtLigne1.Name = "TxtLigne1"
        Me.TxtLigne1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtLigne1.Size = New System.Drawing.Size(74, 20)
        Me.TxtLigne1.TabIndex = 6
        Me.TxtLigne1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtLigne0
        '
        Me.TxtLigne0.AcceptsReturn = True
        Me.TxtLigne0.BackColor = System.Drawing.SystemColors.Window
        Me.TxtLigne0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtLigne0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtLigne0.Location = New System.Drawing.Point(112, 120)
        Me.TxtLigne0.MaxLength = 255
        Me.TxtLigne0.Name = "TxtLigne0"
        Me.TxtLigne0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtLigne0.Size = New System.Drawing.Size(53, 20)
        Me.TxtLigne0.TabIndex = 2
        Me.TxtLigne0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmdVa1
        '
        Me.CmdVa1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVa1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVa1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVa1.Location = New System.Drawing.Point(296, 176)
        Me.CmdVa1.Name = "CmdVa1"
        Me.CmdVa1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVa1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVa1.TabIndex = 1
        Me.CmdVa1.UseVisualStyleBackColor = False
        '
        'CmdVa0
        '
        Me.CmdVa0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVa0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVa0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVa0.Location = New System.Drawing.Point(176, 176)
        Me.CmdVa0.Name = "CmdVa0"
        Me.CmdVa0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVa0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVa0.TabIndex = 0
        Me.CmdVa0.UseVisualStyleBackColor = False
        '
        'LblLigne2
        '
        Me.LblLigne2.BackColor = System.Drawing.Color.Transparent
        Me.LblLigne2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLigne2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLigne2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblLigne2.Location = New System.Drawing.Point(176, 120)
        Me.LblLigne2.Name = "LblLigne2"
        Me.LblLigne2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLigne2.Size = New System.Drawing.Size(137, 17)
        Me.LblLigne2.TabIndex = 5
        Me.LblLigne2.Text = "Label1"
        Me.LblLigne2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblLigne1
        '
        Me.LblLigne1.BackColor = System.Drawing.Color.Transparent
        Me.LblLigne1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLigne1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLigne1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblLigne1.Location = New System.Drawing.Point(8, 120)
        Me.LblLigne1.Name = "LblLigne1"
        Me.LblLigne1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLigne1.Size = New System.Drawing.Size(97, 17)
        Me.LblLigne1.TabIndex = 4
        Me.LblLigne1.Text = "Label1"
        Me.LblLigne1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblLigne0
        '
        Me.LblLigne0.BackColor = System.Drawing.Color.Transparent
        Me.LblLigne0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblLigne0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblLigne0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LblLigne0.Location = New System.Drawing.Point(8, 16)
        Me.LblLigne0.Name = "LblLigne0"
        Me.LblLigne0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblLigne0.Size = New System.Drawing.Size(97, 17)
        Me.LblLigne0.TabIndex = 3
        Me.LblLigne0.Text = "Label1"
        Me.LblLigne0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'C1FGSorties
        '
        Me.C1FGSorties.AutoResize = True
        Me.C1FGSorties.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGSorties.ColumnInfo = "3,0,0,0,0,95,Columns:0{Width:159;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.C1FGSorties.ExtendLastCol = True
        Me.C1FGSorties.Location = New System.Drawing.Point(8, 6)
        Me.C1FGSorties.Name = "C1FGSorties"
        Me.C1FGSorties.Rows.Count = 1
        Me.C1FGSorties.Rows.DefaultSize = 19
        Me.C1FGSorties.Size = New System.Drawing.Size(506, 108)
        Me.C1FGSorties.TabIndex = 92
        Me.C1FGSorties.Visible = False
        '
        'FrmEditionAdrBS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(520, 223)
        Me.ControlBox = False
        Me.Controls.Add(Me.C1FGSorties)
        Me.Controls.Add(Me.FraModif)
        Me.Controls.Add(Me.TxtLigne1)
        Me.Controls.Add(Me.TxtLigne0)
        Me.Controls.Add(Me.CmdVa1)
        Me.Controls.Add(Me.CmdVa0)
        Me.Controls.Add(Me.LblLigne2)
        Me.Controls.Add(Me.LblLigne1)
        Me.Controls.Add(Me.LblLigne0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmEditionAdrBS"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.FraModif.ResumeLayout(False)
        Me.FraModif.PerformLayout()
        CType(Me.C1FGSorties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1FGSorties As C1FlexGrid
#End Region
End Class
