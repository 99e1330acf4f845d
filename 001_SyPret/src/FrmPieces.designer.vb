Partial Class FrmPieces
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        objToolTip = New System.Windows.Forms.ToolTip()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
	
        If Disposing Then
            If Not ck Then
                ck = True
            End If
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents TxtPieces6 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces7 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces9 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces10 As System.Windows.Forms.TextBox
    Public WithEvents CboDP2 As System.Windows.Forms.ComboBox
    Public WithEvents TxtPieces18 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces19 As System.Windows.Forms.TextBox
    Public WithEvents CmdMag As System.Windows.Forms.Button
    Public WithEvents TxtPieces17 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces16 As System.Windows.Forms.TextBox
    Public WithEvents LblPieces6 As System.Windows.Forms.Label
    Public WithEvents LblPieces7 As System.Windows.Forms.Label
    Public WithEvents LblPieces9 As System.Windows.Forms.Label
    Public WithEvents LblPieces10 As System.Windows.Forms.Label
    Public WithEvents LblPieces16 As System.Windows.Forms.Label
    Public WithEvents LblPieces17 As System.Windows.Forms.Label
    Public WithEvents LblPieces15 As System.Windows.Forms.Label
    Public WithEvents LblPieces14 As System.Windows.Forms.Label
    Public WithEvents Frapieces1 As System.Windows.Forms.GroupBox
    Public WithEvents ChkUnique As System.Windows.Forms.CheckBox
    Public WithEvents TxtPieces5 As System.Windows.Forms.TextBox
    Public WithEvents CboDP0 As System.Windows.Forms.ComboBox
    Public WithEvents CmdFam As System.Windows.Forms.Button
    Public WithEvents TxtPieces4 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces3 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces2 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces0 As System.Windows.Forms.TextBox
    Public WithEvents TxtPieces1 As System.Windows.Forms.TextBox
    Public WithEvents LblPieces5 As System.Windows.Forms.Label
    Public WithEvents LblPieces4 As System.Windows.Forms.Label
    Public WithEvents LblPieces3 As System.Windows.Forms.Label
    Public WithEvents LblPieces2 As System.Windows.Forms.Label
    Public WithEvents LblPieces0 As System.Windows.Forms.Label
    Public WithEvents LblPieces1 As System.Windows.Forms.Label
    Public WithEvents Frapieces0 As System.Windows.Forms.GroupBox
    Public WithEvents CmdGrFam0 As System.Windows.Forms.Button
    Public WithEvents CmdGrFam1 As System.Windows.Forms.Button
    Public WithEvents TxtFam0 As System.Windows.Forms.TextBox
    Public WithEvents TxtFam1 As System.Windows.Forms.TextBox
    Public WithEvents FraFam As System.Windows.Forms.GroupBox
    Public WithEvents CmdVA0 As System.Windows.Forms.Button
    Public WithEvents CmdVA1 As System.Windows.Forms.Button
    Public WithEvents _TlbPieces_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPieces_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPieces_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPieces_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPieces_Button9 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPieces_Button11 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep6 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbPieces_Button13 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbPieces As System.Windows.Forms.ToolStrip
End Class
