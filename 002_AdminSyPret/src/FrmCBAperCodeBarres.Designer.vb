<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCBAperCodeBarres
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
    Me.CtlCB = New Admin_SyPret.ctlCB_Sypret()
    Me.SuspendLayout()
    '
    'CtlCB
    '
    Me.CtlCB.AccessibleName = "ctlCB_SyPret"
    Me.CtlCB.BackColor = System.Drawing.SystemColors.ScrollBar
    Me.CtlCB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CtlCB.Location = New System.Drawing.Point(-2, 0)
    Me.CtlCB.Name = "CtlCB"
    Me.CtlCB.Size = New System.Drawing.Size(190, 147)
    Me.CtlCB.TabIndex = 0
    Me.CtlCB.VoirConfig = CType(0, Short)
    Me.CtlCB.VoirNS = CType(0, Short)
    '
    'FrmCBAperCodeBarres
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(201, 154)
    Me.Controls.Add(Me.CtlCB)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Location = New System.Drawing.Point(3, 19)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "FrmCBAperCodeBarres"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Ap CB"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents CtlCB As Admin_SyPret.ctlCB_Sypret
End Class
