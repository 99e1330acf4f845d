' Declares a Windows Forms dialog's combo box and check box with WithEvents, plus public fields
' that outside code can set or read directly.
Imports Melnotra_ObjGraphique
Imports C1.Win.C1List


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class FrmEditionLigne
    Inherits System.Windows.Forms.Form
    Dim br As Boolean

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because of WithEvents, assigning a new control to this field moves any Handles-clause event
    ''' handlers onto that control.
    ''' </summary>
    Friend WithEvents C1Cbo_Referent As C1.Win.C1List.C1Combo
    Friend WithEvents chkLoc As System.Windows.Forms.CheckBox

    Public strPret As String
    Public strInterv As String
    Public iGestionNS As Short
    Public strNS As String

End Class
