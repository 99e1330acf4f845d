' Modal form whose labels and caption come from localized string lookups; the validate button
' closes it with OK only when TxtPieces4 and TxtPieces5 hold numbers, the other closes it with
' Cancel, and each sets RetourValide to match.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Friend Class FrmLigneFacture
	Inherits System.Windows.Forms.Form

    Sub Prechargement()
        Dim dsTmp As DataSet

        Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)

        LblPieces0.Text = LireChaine(320) '"Composant"
		LblPieces1.Text = strTabVocab(11) '"Code" 
		LblPieces2.Text = strTabVocab(12) '"Désignation"
		LblPieces3.Text = LireChaine(204) '"Qte"
		LblPieces4.Text = LireChaine(912) '"Prix Net"
		LblPieces5.Text = LireChaine(685) '"Remise"
        Text = LireChaine(562) '"Ligne de facture"
    End Sub

	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		' If either field fails IsNumeric, including empty text, this jumps to the warning and
		' leaves the dialog open.
		If Not IsNumeric(TxtPieces4.Text) Or Not IsNumeric(TxtPieces5.Text) Then GoTo Rep_Invalide

		RetourValide = True
		DialogResult = DialogResult.OK
		Exit Sub

Rep_Invalide: 
		Beep()
		Obj_Res_SYP.Message(26, "")
        
	End Sub

	Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdVA1.Click
		
		RetourValide = False
		DialogResult = DialogResult.Cancel
		Exit Sub
	End Sub

End Class
