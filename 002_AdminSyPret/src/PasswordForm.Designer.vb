<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordForm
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
    Public WithEvents PasswordTextBox1 As System.Windows.Forms.TextBox
    Public WithEvents PasswordTextBox0 As System.Windows.Forms.TextBox
    Public WithEvents CmdVA1 As System.Windows.Forms.Button
    Public WithEvents CmdVA0 As System.Windows.Forms.Button
    Public WithEvents PasswordLabel1 As System.Windows.Forms.Label
    Public WithEvents PasswordLabel0 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.PasswordTextBox1 = New System.Windows.Forms.TextBox()
        Me.PasswordTextBox0 = New System.Windows.Forms.TextBox()
        Me.CmdVA1 = New System.Windows.Forms.Button()
        Me.CmdVA0 = New System.Windows.Forms.Button()
        Me.PasswordLabel1 = New System.Windows.Forms.Label()
        Me.PasswordLabel0 = New System.Windows.Forms.Label()
        Me.ImgCle = New System.Windows.Forms.PictureBox()
        CType(Me.ImgCle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PasswordTextBox1
        '
        Me.PasswordTextBox1.AcceptsReturn = True
        Me.PasswordTextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.PasswordTextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PasswordTextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PasswordTextBox1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.PasswordTextBox1.Location = New System.Drawing.Point(233, 36)
        Me.PasswordTextBox1.MaxLength = 0
        Me.PasswordTextBox1.Name = "PasswordTextBox1"
        Me.PasswordTextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PasswordTextBox1.Size = New System.Drawing.Size(121, 20)
        Me.PasswordTextBox1.TabIndex = 1
        '
        'PasswordTextBox0
        '
        Me.PasswordTextBox0.AcceptsReturn = True
        Me.PasswordTextBox0.BackColor = System.Drawing.SystemColors.Window
        Me.PasswordTextBox0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PasswordTextBox0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PasswordTextBox0.Location = New System.Drawing.Point(233, 12)
        Me.PasswordTextBox0.MaxLength = 0
        Me.PasswordTextBox0.Name = "PasswordTextBox0"
        Me.PasswordTextBox0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PasswordTextBox0.Size = New System.Drawing.Size(121, 20)
        Me.PasswordTextBox0.TabIndex = 0
        '
        'CmdVA1
        '
        Me.CmdVA1.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CmdVA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA1.Location = New System.Drawing.Point(217, 76)
        Me.CmdVA1.Name = "CmdVA1"
        Me.CmdVA1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA1.Size = New System.Drawing.Size(57, 49)
        Me.CmdVA1.TabIndex = 3
        Me.CmdVA1.UseVisualStyleBackColor = False
        '
        'CmdVA0
        '
        Me.CmdVA0.BackColor = System.Drawing.SystemColors.Control
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CmdVA0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CmdVA0.Location = New System.Drawing.Point(97, 76)
        Me.CmdVA0.Name = "CmdVA0"
        Me.CmdVA0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmdVA0.Size = New System.Drawing.Size(57, 49)
        Me.CmdVA0.TabIndex = 2
        Me.CmdVA0.UseVisualStyleBackColor = False
        '
        'PasswordLabel1
        '
        Me.PasswordLabel1.BackColor = System.Drawing.SystemColors.Menu
        Me.PasswordLabel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PasswordLabel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PasswordLabel1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PasswordLabel1.Location = New System.Drawing.Point(97, 36)
        Me.PasswordLabel1.Name = "PasswordLabel1"
        Me.PasswordLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PasswordLabel1.Size = New System.Drawing.Size(121, 17)
        Me.PasswordLabel1.TabIndex = 5
        Me.PasswordLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PasswordLabel0
        '
        Me.PasswordLabel0.BackColor = System.Drawing.SystemColors.Menu
        Me.PasswordLabel0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PasswordLabel0.Cursor = System.Windows.Forms.Cursors.Default
        Me.PasswordLabel0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PasswordLabel0.Location = New System.Drawing.Point(97, 12)
        Me.PasswordLabel0.Name = "PasswordLabel0"
        Me.PasswordLabel0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PasswordLabel0.Size = New System.Drawing.Size(121, 17)
        Me.PasswordLabel0.TabIndex = 4
        Me.PasswordLabel0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ImgCle
        '
        Me.ImgCle.Location = New System.Drawing.Point(21, 12)
        Me.ImgCle.Name = "ImgCle"
        Me.ImgCle.Size = New System.Drawing.Size(54, 54)
        Me.ImgCle.TabIndex = 8
        Me.ImgCle.TabStop = False
        '
        'PasswordForm
        '
        Me.AcceptButton = Me.CmdVA0
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CmdVA1
        Me.ClientSize = New System.Drawing.Size(375, 128)
        Me.ControlBox = False
        Me.Controls.Add(Me.ImgCle)
        Me.Controls.Add(Me.PasswordTextBox1)
        Me.Controls.Add(Me.PasswordTextBox0)
        Me.Controls.Add(Me.CmdVA1)
        Me.Controls.Add(Me.CmdVA0)
        Me.Controls.Add(Me.PasswordLabel1)
        Me.Controls.Add(Me.PasswordLabel0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Location = New System.Drawing.Point(166, 171)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PasswordForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SyPret"
        CType(Me.ImgCle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImgCle As System.Windows.Forms.PictureBox
#End Region 
End Class
