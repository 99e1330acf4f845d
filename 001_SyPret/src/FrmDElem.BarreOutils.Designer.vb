Partial Class FrmDElem
    Inherits System.Windows.Forms.Form

    Public WithEvents TlbDElem As ToolStrip
    Public WithEvents _TlbDElem_Button1 As ToolStripButton
    Public WithEvents _TlbDElem_Button2 As ToolStripSeparator
    Public WithEvents _TlbDElem_Button3 As ToolStripButton
    Public WithEvents _TlbDElem_Button4 As ToolStripSeparator
    Public WithEvents _TlbDElem_Button5 As ToolStripButton
    Public WithEvents _TlbDElem_Button6 As ToolStripSeparator
    Public WithEvents _TlbDElem_Button7 As ToolStripButton
    Public WithEvents ChkNature2 As System.Windows.Forms.CheckBox
    Public WithEvents ChkNature0 As System.Windows.Forms.CheckBox
    Public WithEvents ChkNature3 As System.Windows.Forms.CheckBox
    Public WithEvents FraInterv As System.Windows.Forms.GroupBox
    Public WithEvents TxtInterv5 As System.Windows.Forms.TextBox
    Public WithEvents TxtInterv4 As System.Windows.Forms.TextBox
    Public WithEvents LblInterv5 As System.Windows.Forms.Label
    Public WithEvents LblInterv4 As System.Windows.Forms.Label
    Public WithEvents ChkPresent As System.Windows.Forms.CheckBox
    Public WithEvents TxtInterv2 As System.Windows.Forms.TextBox
    Public WithEvents TxtInterv0 As System.Windows.Forms.TextBox
    Public WithEvents TxtInterv1 As System.Windows.Forms.TextBox
    Public WithEvents TxtInterv3 As System.Windows.Forms.TextBox
    Public WithEvents LblInterv3 As System.Windows.Forms.Label
    Public WithEvents LblInterv2 As System.Windows.Forms.Label
    Public WithEvents LblInterv1 As System.Windows.Forms.Label
    Public WithEvents LblInterv0 As System.Windows.Forms.Label
    Public WithEvents TxtInterv6 As System.Windows.Forms.TextBox
    Public WithEvents LblInterv6 As System.Windows.Forms.Label
    Public WithEvents FraDelem5 As System.Windows.Forms.GroupBox
    Public WithEvents RdbFreq2 As System.Windows.Forms.RadioButton
    Public WithEvents RdbFreq1 As System.Windows.Forms.RadioButton
    Public WithEvents RdbFreq0 As System.Windows.Forms.RadioButton
    Public WithEvents TxtDElem10 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem9 As System.Windows.Forms.TextBox
    Public WithEvents LblDElem10 As System.Windows.Forms.Label
    Public WithEvents LblDElem9 As System.Windows.Forms.Label
    Friend WithEvents _TlbDElem_Button8 As ToolStripSeparator
    Friend WithEvents _TlbDElem_Button9 As ToolStripButton
    Friend WithEvents chkEtatAffaire As CheckBox
End Class
