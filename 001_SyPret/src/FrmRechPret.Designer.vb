<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRechPret
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Static terminateCalled As Boolean
		If Disposing Then
			If Not terminateCalled Then
				terminateCalled = True
			End If
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents CmdFiltre As System.Windows.Forms.Button
	Public WithEvents TxtFiltre As System.Windows.Forms.TextBox
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.CmdFiltre = New System.Windows.Forms.Button
        Me.TxtFiltre = New System.Windows.Forms.TextBox
        Me.CmdVA0 = New System.Windows.Forms.Button
        Me.CmdVA1 = New System.Windows.Forms.Button
        Me.C1FGRech = New C1.Win.C1FlexGrid.C1FlexGrid
        CType(Me.C1FGRech, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdFiltre
        '
        Me.CmdFiltre.BackColor = System.Drawing.SystemColors.Control
        Me.CmdFiltre.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdFiltre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdFiltre.Location = New System.Drawing.Point(280, 8)
        Me.CmdFiltre.Name = "CmdFiltre"
        Me.CmdFiltre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdFiltre.Size = New System.Drawing.Size(22, 19)
        Me.CmdFiltre.TabIndex = 4
        Me.CmdFiltre.Text = "?"
        Me.CmdFiltre.UseVisualStyleBackColor = False
        '
        'TxtFiltre
        '
        Me.TxtFiltre.AcceptsReturn = True
        Me.TxtFiltre.BackColor = System.Drawing.SystemColors.Window
        Me.TxtFiltre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtFiltre.Enabled = False
        Me.TxtFiltre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtFiltre.Location = New System.Drawing.Point(8, 8)
        Me.TxtFiltre.MaxLength = 0
        Me.TxtFiltre.Name = "TxtFiltre"
        Me.TxtFiltre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtFiltre.Size = New System.Drawing.Size(265, 20)
        Me.TxtFiltre.TabIndex = 3
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(288, 376)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA0.TabIndex = 1
        Me.CmdVA0.UseVisualStyleBackColor = False
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(408, 376)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVA1.TabIndex = 0
        Me.CmdVA1.UseVisualStyleBackColor = False
        '
        'C1FGRech
        '
        Me.C1FGRech.AutoResize = True
        Me.C1FGRech.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGRech.ColumnInfo = "6,0,0,0,0,95,Columns:0{Width:159;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.C1FGRech.ExtendLastCol = True
        Me.C1FGRech.Location = New System.Drawing.Point(4, 32)
        Me.C1FGRech.Name = "C1FGRech"
        Me.C1FGRech.Rows.Count = 2
        Me.C1FGRech.Rows.DefaultSize = 19
        Me.C1FGRech.Size = New System.Drawing.Size(736, 336)
        Me.C1FGRech.TabIndex = 91
        '
        'FrmRechPret
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(743, 424)
        Me.ControlBox = False
        Me.Controls.Add(Me.C1FGRech)
        Me.Controls.Add(Me.CmdFiltre)
        Me.Controls.Add(Me.TxtFiltre)
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.CmdVA1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(1, 1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRechPret"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.C1FGRech, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents C1FGRech As C1.Win.C1FlexGrid.C1FlexGrid
#End Region 
End Class
