<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAfficheSignature
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtTexteTrouve = New System.Windows.Forms.TextBox()
        Me.pBoxSignature = New System.Windows.Forms.PictureBox()
        Me.TlbSign = New System.Windows.Forms.ToolStrip()
        Me.TlbSign_Button1 = New System.Windows.Forms.ToolStripButton()
        Me.sep1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlbSign_Button2 = New System.Windows.Forms.ToolStripButton()
        Me.sep2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TlbSign_Button3 = New System.Windows.Forms.ToolStripButton()
        CType(Me.pBoxSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TlbSign.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTexteTrouve
        '
        Me.txtTexteTrouve.Enabled = False
        Me.txtTexteTrouve.Location = New System.Drawing.Point(7, 164)
        Me.txtTexteTrouve.Name = "txtTexteTrouve"
        Me.txtTexteTrouve.Size = New System.Drawing.Size(225, 20)
        Me.txtTexteTrouve.TabIndex = 7
        '
        'pBoxSignature
        '
        Me.pBoxSignature.BackColor = System.Drawing.Color.White
        Me.pBoxSignature.Location = New System.Drawing.Point(7, 28)
        Me.pBoxSignature.Name = "pBoxSignature"
        Me.pBoxSignature.Size = New System.Drawing.Size(225, 130)
        Me.pBoxSignature.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pBoxSignature.TabIndex = 8
        Me.pBoxSignature.TabStop = False
        '
        'TlbSign
        '
        Me.TlbSign.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TlbSign.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TlbSign_Button1, Me.sep1, Me.TlbSign_Button2, Me.sep2, Me.TlbSign_Button3})
        Me.TlbSign.Location = New System.Drawing.Point(0, 0)
        Me.TlbSign.Name = "TlbSign"
        Me.TlbSign.Size = New System.Drawing.Size(236, 25)
        Me.TlbSign.TabIndex = 129
        '
        'TlbSign_Button1
        '
        Me.TlbSign_Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TlbSign_Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbSign_Button1.Name = "TlbSign_Button1"
        Me.TlbSign_Button1.Size = New System.Drawing.Size(23, 22)
        Me.TlbSign_Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sep1
        '
        Me.sep1.Name = "sep1"
        Me.sep1.Size = New System.Drawing.Size(6, 25)
        '
        'TlbSign_Button2
        '
        Me.TlbSign_Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TlbSign_Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbSign_Button2.Name = "TlbSign_Button2"
        Me.TlbSign_Button2.Size = New System.Drawing.Size(23, 22)
        Me.TlbSign_Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'sep2
        '
        Me.sep2.Name = "sep2"
        Me.sep2.Size = New System.Drawing.Size(6, 25)
        '
        'TlbSign_Button3
        '
        Me.TlbSign_Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TlbSign_Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.TlbSign_Button3.Name = "TlbSign_Button3"
        Me.TlbSign_Button3.Size = New System.Drawing.Size(23, 22)
        Me.TlbSign_Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'FrmAfficheSignature
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(236, 189)
        Me.Controls.Add(Me.TlbSign)
        Me.Controls.Add(Me.pBoxSignature)
        Me.Controls.Add(Me.txtTexteTrouve)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmAfficheSignature"
        Me.Text = "AfficheSignature"
        Me.TopMost = True
        CType(Me.pBoxSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TlbSign.ResumeLayout(False)
        Me.TlbSign.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTexteTrouve As System.Windows.Forms.TextBox
    Friend WithEvents pBoxSignature As System.Windows.Forms.PictureBox
    Public WithEvents TlbSign As System.Windows.Forms.ToolStrip
    Public WithEvents TlbSign_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TlbSign_Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TlbSign_Button3 As System.Windows.Forms.ToolStripButton
End Class
