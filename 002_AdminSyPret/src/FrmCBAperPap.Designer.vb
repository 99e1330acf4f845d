<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCBAperPap
  Inherits System.Windows.Forms.Form
  Private components As System.ComponentModel.IContainer
  Public ToolTip1 As System.Windows.Forms.ToolTip
    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
  'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
  'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
  'Ne la modifiez pas à l'aide de l'éditeur de code.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.PictPapier = New System.Windows.Forms.PictureBox()
    CType(Me.PictPapier, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'PictPapier
    '
    Me.PictPapier.BackColor = System.Drawing.SystemColors.Window
    Me.PictPapier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.PictPapier.Cursor = System.Windows.Forms.Cursors.Default
    Me.PictPapier.ForeColor = System.Drawing.SystemColors.WindowText
    Me.PictPapier.Location = New System.Drawing.Point(-1, 3)
    Me.PictPapier.Name = "PictPapier"
    Me.PictPapier.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.PictPapier.Size = New System.Drawing.Size(271, 381)
    Me.PictPapier.TabIndex = 0
    Me.PictPapier.TabStop = False
    Me.PictPapier.WaitOnLoad = True
    '
    'FrmCBAperPap
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(277, 384)
    Me.Controls.Add(Me.PictPapier)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Location = New System.Drawing.Point(3, 19)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FrmCBAperPap"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Form1"
    CType(Me.PictPapier, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Private WithEvents PictPapier As System.Windows.Forms.PictureBox
End Class
