<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMetiersTiers
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents LstvMetiers As System.Windows.Forms.ListView
	Public WithEvents _LstvMetiers_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
	Public WithEvents _LstvMetiers_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
	Public WithEvents CmdVA0 As System.Windows.Forms.Button
	Public WithEvents CmdVA1 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.LstvMetiers = New System.Windows.Forms.ListView()
		Me._LstvMetiers_ColumnHeader_1 = New System.Windows.Forms.ColumnHeader()
		Me._LstvMetiers_ColumnHeader_2 = New System.Windows.Forms.ColumnHeader()
		Me.CmdVA0 = New System.Windows.Forms.Button()
		Me.CmdVA1 = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'LstvMetiers
		'
		Me.LstvMetiers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._LstvMetiers_ColumnHeader_1, Me._LstvMetiers_ColumnHeader_2})
		Me.LstvMetiers.FullRowSelect = True
		Me.LstvMetiers.HideSelection = False
		Me.LstvMetiers.Location = New System.Drawing.Point(8, 8)
		Me.LstvMetiers.Name = "LstvMetiers"
		Me.LstvMetiers.Size = New System.Drawing.Size(400, 330)
		Me.LstvMetiers.UseCompatibleStateImageBehavior = False
		Me.LstvMetiers.View = System.Windows.Forms.View.Details
		'
		'_LstvMetiers_ColumnHeader_1
		'
		Me._LstvMetiers_ColumnHeader_1.Width = 120
		'
		'_LstvMetiers_ColumnHeader_2
		'
		Me._LstvMetiers_ColumnHeader_2.Width = 260
		Me.LstvMetiers.CheckBoxes = True
		Me.LstvMetiers.TabIndex = 0
		'
		'CmdVA0
		'
		Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA0.Location = New System.Drawing.Point(256, 344)
		Me.CmdVA0.Name = "CmdVA0"
		Me.CmdVA0.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA0.TabIndex = 1
		Me.CmdVA0.UseVisualStyleBackColor = False
		'
		'CmdVA1
		'
		Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
		Me.CmdVA1.Location = New System.Drawing.Point(336, 344)
		Me.CmdVA1.Name = "CmdVA1"
		Me.CmdVA1.Size = New System.Drawing.Size(49, 41)
		Me.CmdVA1.TabIndex = 2
		Me.CmdVA1.UseVisualStyleBackColor = False
		'
		'FrmMetiersTiers
		'
		Me.AcceptButton = Me.CmdVA0
		Me.CancelButton = Me.CmdVA1
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(416, 392)
		Me.ControlBox = False
		Me.Controls.Add(Me.LstvMetiers)
		Me.Controls.Add(Me.CmdVA0)
		Me.Controls.Add(Me.CmdVA1)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "FrmMetiersTiers"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
