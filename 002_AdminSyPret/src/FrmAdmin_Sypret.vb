' Windows Forms form that declares its controls and some form-level state as fields. Controls
' marked WithEvents let methods with a Handles clause receive their events, and assigning a new
' control to such a field moves those handlers to it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class FrmAdmin_Sypret
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Public and not WithEvents, so other code can use the dialog directly, but no Handles clause
    ''' can bind to its events.
    ''' </summary>
    Public ComDialogOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkDoublonNS As System.Windows.Forms.CheckBox
    Friend WithEvents RdbMethMess3 As System.Windows.Forms.RadioButton
    Friend WithEvents ChkTarifs As System.Windows.Forms.CheckBox
    Friend WithEvents TabP3 As System.Windows.Forms.TabPage
    Friend WithEvents chkRelAuto As System.Windows.Forms.CheckBox
    Friend WithEvents chkJRetour As System.Windows.Forms.CheckBox
    Friend WithEvents TxtRel1 As System.Windows.Forms.TextBox
    Friend WithEvents LblTxt1 As System.Windows.Forms.Label
    Friend WithEvents txtJret As System.Windows.Forms.TextBox
    Friend WithEvents LblNbj As System.Windows.Forms.Label
    Friend WithEvents chkAnticip As System.Windows.Forms.CheckBox
    Friend WithEvents TxtRel3 As System.Windows.Forms.TextBox
    Friend WithEvents LblTxt3 As System.Windows.Forms.Label
    Friend WithEvents chkRetard As System.Windows.Forms.CheckBox
    Friend WithEvents TxtRel2 As System.Windows.Forms.TextBox
    Friend WithEvents LblTxt2 As System.Windows.Forms.Label
    Friend WithEvents LblExpliq As System.Windows.Forms.Label
    Friend WithEvents chkSignatures As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Dim at class level makes these fields Private. The Int16 fields range from -32768 to 32767,
    ''' and the strings hold Nothing until assigned.
    ''' </summary>
    Dim NumFrameVisible As Int16
    Dim CreerModifier As Int16
    Dim IdUtilEnCours As String
    Dim idModImpEnCours As String
    Dim ModCBCourant As String
    Dim PasDePrenom As Boolean
    Dim StateFlag As Boolean
End Class
