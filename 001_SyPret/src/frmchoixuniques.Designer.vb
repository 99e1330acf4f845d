<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmChoixUniques
#Region "Code généré par le Concepteur Windows Form "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()
    End Sub
    'La méthode substituée Dispose du formulaire pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer
    Public WithEvents CmdVa1 As System.Windows.Forms.Button
    Public WithEvents CmdVa0 As System.Windows.Forms.Button
    Public WithEvents LblId As System.Windows.Forms.Label
    Public WithEvents LblStock As System.Windows.Forms.Label
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmChoixUniques))
        Me.CmdVa1 = New System.Windows.Forms.Button()
        Me.CmdVa0 = New System.Windows.Forms.Button()
        Me.LblId = New System.Windows.Forms.Label()
        Me.LblStock = New System.Windows.Forms.Label()
        Me.C1FGUniques = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TabUniques = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.C1FGPrets = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.C1FGMvts = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.C1FGUniques, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabUniques.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.C1FGMvts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmdVa1
        '
        Me.CmdVa1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVa1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVa1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdVa1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVa1.Location = New System.Drawing.Point(428, 568)
        Me.CmdVa1.Name = "CmdVa1"
        Me.CmdVa1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVa1.Size = New System.Drawing.Size(49, 41)
        Me.CmdVa1.TabIndex = 4
        Me.CmdVa1.UseVisualStyleBackColor = False
        '
        'CmdVa0
        '
        Me.CmdVa0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVa0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVa0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVa0.Location = New System.Drawing.Point(300, 568)
        Me.CmdVa0.Name = "CmdVa0"
        Me.CmdVa0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVa0.Size = New System.Drawing.Size(49, 41)
        Me.CmdVa0.TabIndex = 3
        Me.CmdVa0.UseVisualStyleBackColor = False
        '
        'LblId
        '
        Me.LblId.BackColor = System.Drawing.SystemColors.Control
        Me.LblId.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblId.Location = New System.Drawing.Point(4, 560)
        Me.LblId.Name = "LblId"
        Me.LblId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblId.Size = New System.Drawing.Size(241, 17)
        Me.LblId.TabIndex = 2
        Me.LblId.Text = "Label1"
        '
        'LblStock
        '
        Me.LblStock.BackColor = System.Drawing.SystemColors.Control
        Me.LblStock.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblStock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblStock.Location = New System.Drawing.Point(4, 584)
        Me.LblStock.Name = "LblStock"
        Me.LblStock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblStock.Size = New System.Drawing.Size(249, 17)
        Me.LblStock.TabIndex = 1
        Me.LblStock.Text = "Label1"
        '
        'C1FGUniques
        '
        Me.C1FGUniques.AutoResize = True
        Me.C1FGUniques.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGUniques.ColumnInfo = resources.GetString("C1FGUniques.ColumnInfo")
        Me.C1FGUniques.Location = New System.Drawing.Point(4, 4)
        Me.C1FGUniques.Name = "C1FGUniques"
        Me.C1FGUniques.Rows.Count = 1
        Me.C1FGUniques.Rows.DefaultSize = 19
        Me.C1FGUniques.Size = New System.Drawing.Size(780, 300)
        Me.C1FGUniques.StyleInfo = resources.GetString("C1FGUniques.StyleInfo")
        Me.C1FGUniques.TabIndex = 97
        '
        'TabUniques
        '
        Me.TabUniques.Controls.Add(Me.TabPage1)
        Me.TabUniques.Controls.Add(Me.TabPage2)
        Me.TabUniques.Location = New System.Drawing.Point(4, 308)
        Me.TabUniques.Name = "TabUniques"
        Me.TabUniques.SelectedIndex = 0
        Me.TabUniques.Size = New System.Drawing.Size(824, 228)
        Me.TabUniques.TabIndex = 98
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.C1FGPrets)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(816, 202)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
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
        Me.C1FGPrets.Size = New System.Drawing.Size(816, 200)
        Me.C1FGPrets.StyleInfo = resources.GetString("C1FGPrets.StyleInfo")
        Me.C1FGPrets.TabIndex = 98
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.C1FGMvts)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(816, 202)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'C1FGMvts
        '
        Me.C1FGMvts.AutoResize = True
        Me.C1FGMvts.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromCursor
        Me.C1FGMvts.ColumnInfo = resources.GetString("C1FGMvts.ColumnInfo")
        Me.C1FGMvts.ExtendLastCol = True
        Me.C1FGMvts.Location = New System.Drawing.Point(0, 0)
        Me.C1FGMvts.Name = "C1FGMvts"
        Me.C1FGMvts.Rows.Count = 1
        Me.C1FGMvts.Rows.DefaultSize = 19
        Me.C1FGMvts.Size = New System.Drawing.Size(812, 200)
        Me.C1FGMvts.TabIndex = 94
        '
        'FrmChoixUniques
        '
        Me.AcceptButton = Me.CmdVa0
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CmdVa1
        Me.ClientSize = New System.Drawing.Size(1129, 613)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabUniques)
        Me.Controls.Add(Me.C1FGUniques)
        Me.Controls.Add(Me.CmdVa1)
        Me.Controls.Add(Me.CmdVa0)
        Me.Controls.Add(Me.LblId)
        Me.Controls.Add(Me.LblStock)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Location = New System.Drawing.Point(152, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmChoixUniques"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.C1FGUniques, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabUniques.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.C1FGPrets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.C1FGMvts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1FGUniques As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents TabUniques As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents C1FGPrets As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGMvts As C1.Win.C1FlexGrid.C1FlexGrid
#End Region
End Class
