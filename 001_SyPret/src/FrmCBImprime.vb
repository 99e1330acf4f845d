Option Strict Off
Option Explicit On
''' <summary>
''' Asked before the labels are printed. The caller sets strModele (the mod_cb template) and, when
''' RetourValide is True, prints after skipping TxtVNum label cells of the first sheet.
''' </summary>
Friend Class FrmCBImprime
	Inherits System.Windows.Forms.Form
	
	Public strModele As String
	' Cells on one sheet of the template (rows x columns); 0 when the template is not found.
	Dim NbCases As Integer
	
	Private Sub FrmCBImprime_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim dsModele As DataSet
		
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
		Me.Text = LireChaine(21) & " : " & strModele
		LblVNum.Text = LireChaine(956)
		TxtVNum.Text = "0"
		
		' Columns 5 and 6 of mod_cb are the rows and columns of labels on a sheet, as PreparePapier
		' reads them.
		dsModele = New DataSet
		Using Commande As New System.Data.OleDb.OleDbCommand("select * from mod_cb where id_modcb=?", vgConnexion)
			Commande.Parameters.AddWithValue("id_modcb", strModele)
			If Not IsNothing(vgTransaction) Then Commande.Transaction = vgTransaction
			Using Adaptateur As New System.Data.OleDb.OleDbDataAdapter(Commande)
				Adaptateur.Fill(dsModele)
			End Using
		End Using
		If dsModele.Tables(0).Rows.Count > 0 Then
			NbCases = dsModele.Tables(0).Rows(0).Item(5) * dsModele.Tables(0).Rows(0).Item(6)
		Else
			NbCases = 0
		End If
		dsModele.Dispose()
		TxtVNum.SelectAll()
	End Sub
	
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		' A whole number from 0 to one less than the cells of a sheet; otherwise the dialog stays
		' open.
		If Not IsNumeric(TxtVNum.Text) Then GoTo Rep_Invalide
		If CDbl(TxtVNum.Text) <> Int(CDbl(TxtVNum.Text)) Or CDbl(TxtVNum.Text) < 0 Then GoTo Rep_Invalide
		If NbCases > 0 And CDbl(TxtVNum.Text) >= NbCases Then GoTo Rep_Invalide
		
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
