Option Strict Off
Option Explicit On
''' <summary>
''' Asks for one number and the reason for it. The caller sets LblVNum (the question), TxtVNum
''' (the starting value) and ValObligPositive before ShowDialog, then reads TxtVNum and TxtExplic
''' when RetourValide is True.
''' </summary>
Friend Class FrmLectNumExplic
	Inherits System.Windows.Forms.Form
	
	Private Sub FrmLectNumExplic_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
		LblExplic.Text = LireChaine(394)
		TxtVNum.SelectAll()
	End Sub
	
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		' The value must be a number, and not below zero when ValObligPositive is set (zero is
		' allowed: callers treat it themselves). Otherwise the dialog stays open.
		If Not IsNumeric(TxtVNum.Text) Then GoTo Rep_Invalide
		If ValObligPositive And CDbl(TxtVNum.Text) < 0 Then GoTo Rep_Invalide
		
		RetourValide = True
		Me.Close()
		Exit Sub
		
Rep_Invalide: 
		Beep()
		Obj_Res_SYP.Message(26, "")
		TxtVNum.Focus()
	End Sub
	
	Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdVA1.Click
		RetourValide = False
		Me.Close()
	End Sub
End Class
