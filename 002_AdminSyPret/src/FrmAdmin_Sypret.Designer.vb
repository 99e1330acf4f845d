Partial Class FrmAdmin_Sypret
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

    End Sub

    'La méthode substituée Dispose remplace les composants de nettoyage de la liste de composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not StateFlag Then
                StateFlag = True
            End If
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents FraMenu5 As System.Windows.Forms.GroupBox
    Public WithEvents _TlbUtil_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbUtil_Button2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbUtil_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbUtil_Button4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbUtil_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbUtil As System.Windows.Forms.ToolStrip
    Public WithEvents _LstvUtil_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents _LstvUtil_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
    Public WithEvents LstvUtil As System.Windows.Forms.ListView
    Public WithEvents FraDroitsUtil As System.Windows.Forms.GroupBox
    Public WithEvents ChkIdUtil3 As System.Windows.Forms.CheckBox
    Public WithEvents ChkIdUtil1 As System.Windows.Forms.CheckBox
    Public WithEvents TxtUtil5 As System.Windows.Forms.TextBox
    Public WithEvents TxtUtil4 As System.Windows.Forms.TextBox
    Public WithEvents TxtUtil3 As System.Windows.Forms.TextBox
    Public WithEvents TxtUtil2 As System.Windows.Forms.TextBox
    Public WithEvents TxtUtil1 As System.Windows.Forms.TextBox
    Public WithEvents TxtUtil0 As System.Windows.Forms.TextBox
    Public WithEvents LblUtil5 As System.Windows.Forms.Label
    Public WithEvents LblUtil4 As System.Windows.Forms.Label
    Public WithEvents LblUtil3 As System.Windows.Forms.Label
    Public WithEvents LblUtil2 As System.Windows.Forms.Label
    Public WithEvents LblUtil1 As System.Windows.Forms.Label
    Public WithEvents LblUtil0 As System.Windows.Forms.Label
    Public WithEvents FraUtil As System.Windows.Forms.GroupBox
    Public WithEvents FraMenu4 As System.Windows.Forms.GroupBox
    Public WithEvents _TlbCB_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbCB_Button2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbCB_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbCB_Button4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbCB_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents _TlbCB_Button6 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents _TlbCB_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbCB As System.Windows.Forms.ToolStrip
    Public WithEvents _LstvCB_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents LstvCB As System.Windows.Forms.ListView
    Public WithEvents TxtCB9 As System.Windows.Forms.TextBox
    Public WithEvents TxtCB8 As System.Windows.Forms.TextBox
    Public WithEvents TxtCB7 As System.Windows.Forms.TextBox
    Public WithEvents TxtCB6 As System.Windows.Forms.TextBox
    Public WithEvents TxtCB5 As System.Windows.Forms.TextBox
    Public WithEvents TxtCB4 As System.Windows.Forms.TextBox
    Public WithEvents TxtCB3 As System.Windows.Forms.TextBox
    Public WithEvents TxtCB2 As System.Windows.Forms.TextBox
    Public WithEvents TxtCB1 As System.Windows.Forms.TextBox
    Public WithEvents TxtCB0 As System.Windows.Forms.TextBox
    Public WithEvents CboPapier As System.Windows.Forms.ComboBox
    Public WithEvents RdbOrient0 As System.Windows.Forms.RadioButton
    Public WithEvents RdbOrient1 As System.Windows.Forms.RadioButton
    Public WithEvents LblCB10 As System.Windows.Forms.Label
    Public WithEvents LblCB9 As System.Windows.Forms.Label
    Public WithEvents LblCB8 As System.Windows.Forms.Label
    Public WithEvents LblCB7 As System.Windows.Forms.Label
    Public WithEvents LblCB6 As System.Windows.Forms.Label
    Public WithEvents LblCB5 As System.Windows.Forms.Label
    Public WithEvents LblCB4 As System.Windows.Forms.Label
    Public WithEvents LblCB3 As System.Windows.Forms.Label
    Public WithEvents LblCB2 As System.Windows.Forms.Label
    Public WithEvents LblCB1 As System.Windows.Forms.Label
    Public WithEvents LblCB0 As System.Windows.Forms.Label
    Public WithEvents ImgOrient0 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOrient1 As System.Windows.Forms.PictureBox
    Public WithEvents FraCB0 As System.Windows.Forms.GroupBox
    Public WithEvents RdbCodif1 As System.Windows.Forms.RadioButton
    Public WithEvents RdbCodif0 As System.Windows.Forms.RadioButton
    Public WithEvents TxtPosition6 As System.Windows.Forms.TextBox
End Class
