<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAcquisitionSignature
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAcquisitionSignature))
        Me.FraSignature = New System.Windows.Forms.GroupBox()
        Me.pBoxSignature = New System.Windows.Forms.PictureBox()
        Me.cmdEffacer = New System.Windows.Forms.Button()
        Me.cmdAnnuler = New System.Windows.Forms.Button()
        Me.cmdValider = New System.Windows.Forms.Button()
        Me.txtTexteInclus = New System.Windows.Forms.TextBox()
        Me.FraSignature.SuspendLayout()
        CType(Me.pBoxSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FraSignature
        '
        Me.FraSignature.Controls.Add(Me.txtTexteInclus)
        Me.FraSignature.Controls.Add(Me.pBoxSignature)
        Me.FraSignature.Controls.Add(Me.cmdEffacer)
        Me.FraSignature.Location = New System.Drawing.Point(5, 5)
        Me.FraSignature.Name = "FraSignature"
        Me.FraSignature.Size = New System.Drawing.Size(1227, 622)
        Me.FraSignature.TabIndex = 6
        Me.FraSignature.TabStop = False
        Me.FraSignature.Text = "Signature"
        '
        'pBoxSignature
        '
        Me.pBoxSignature.BackColor = System.Drawing.Color.White
        Me.pBoxSignature.Location = New System.Drawing.Point(5, 20)
        Me.pBoxSignature.Name = "pBoxSignature"
        Me.pBoxSignature.Size = New System.Drawing.Size(1208, 541)
        Me.pBoxSignature.TabIndex = 5
        Me.pBoxSignature.TabStop = False
        '
        'cmdEffacer
        '
        Me.cmdEffacer.Location = New System.Drawing.Point(6, 566)
        Me.cmdEffacer.Name = "cmdEffacer"
        Me.cmdEffacer.Size = New System.Drawing.Size(75, 29)
        Me.cmdEffacer.TabIndex = 0
        Me.cmdEffacer.Text = "E"
        Me.cmdEffacer.UseVisualStyleBackColor = True
        '
        'cmdAnnuler
        '
        Me.cmdAnnuler.Image = CType(resources.GetObject("cmdAnnuler.Image"), System.Drawing.Image)
        Me.cmdAnnuler.Location = New System.Drawing.Point(1169, 633)
        Me.cmdAnnuler.Name = "cmdAnnuler"
        Me.cmdAnnuler.Size = New System.Drawing.Size(56, 48)
        Me.cmdAnnuler.TabIndex = 2
        Me.cmdAnnuler.UseVisualStyleBackColor = True
        '
        'cmdValider
        '
        Me.cmdValider.Image = CType(resources.GetObject("cmdValider.Image"), System.Drawing.Image)
        Me.cmdValider.Location = New System.Drawing.Point(1095, 633)
        Me.cmdValider.Name = "cmdValider"
        Me.cmdValider.Size = New System.Drawing.Size(56, 48)
        Me.cmdValider.TabIndex = 1
        Me.cmdValider.UseVisualStyleBackColor = True
        '
        'txtTexteInclus
        '
        Me.txtTexteInclus.Location = New System.Drawing.Point(687, 572)
        Me.txtTexteInclus.Name = "txtTexteInclus"
        Me.txtTexteInclus.Size = New System.Drawing.Size(525, 20)
        Me.txtTexteInclus.TabIndex = 6
        '
        'FrmAcquisitionSignature
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1244, 687)
        Me.Controls.Add(Me.cmdValider)
        Me.Controls.Add(Me.cmdAnnuler)
        Me.Controls.Add(Me.FraSignature)
        Me.Name = "FrmAcquisitionSignature"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmAcquisitionSignature"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.FraSignature.ResumeLayout(False)
        Me.FraSignature.PerformLayout()
        CType(Me.pBoxSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FraSignature As GroupBox
    Friend WithEvents cmdEffacer As Button
    Friend WithEvents cmdAnnuler As Button
    Friend WithEvents cmdValider As Button
    Friend WithEvents pBoxSignature As PictureBox
    Friend WithEvents txtTexteInclus As TextBox
End Class
