Option Strict Off
Option Explicit On
''' <summary>
''' Adds stock of one part at the location the caller shows in LblLieu0 and LblLieu1. The part is
''' typed or scanned in TxtPieces0 or picked with CmdPiece; the quantity goes in TxtPieces2.
''' On confirmation vgIdPiece holds the part and RetourValide is True; the caller writes the
''' stock, the movement and, when ChkEmpl is checked, the part's default location.
''' </summary>
Friend Class FrmAjoutPiece
	Inherits System.Windows.Forms.Form
	
	Private Sub FrmAjoutPiece_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
		Obj_Res_SYP.InitBouton(CmdPiece, 46, 0, 295)
		
		Me.Text = LireChaine(280)
		LblPieces0.Text = strTabVocab(11)
		LblPieces1.Text = LireChaine(29)
		LblPieces2.Text = LireChaine(204)
		ChkEmpl.Text = LireChaine(955)
		
		If TxtPieces2.Text = "" Then TxtPieces2.Text = "1"
	End Sub
	
	Private Sub CmdPiece_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdPiece.Click
		Dim FrmCP As New FrmCherchePiece
		
		FrmCP.ShowDialog()
		If RetourValide Then TxtPieces0.Text = vgIdPiece
		FrmCP.Dispose()
		TxtPieces2.Focus()
	End Sub
	
	''' <summary>
	''' Each change of the part id looks the part up: a known part shows its designation and allows
	''' confirming, an unknown one clears it and blocks confirming.
	''' </summary>
	Private Sub TxtPieces0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces0.TextChanged
		Dim RsPiece As DataSet
		
		If Trim(TxtPieces0.Text) = "" Then
			TxtPieces1.Text = ""
			CmdVA0.Enabled = False
			Exit Sub
		End If
		RsPiece = New DataSet
		Using Commande As New System.Data.OleDb.OleDbCommand("select des_piece from pieces where id_piece=?", vgConnexion)
			Commande.Parameters.AddWithValue("id_piece", UCase(Trim(TxtPieces0.Text)))
			If Not IsNothing(vgTransaction) Then Commande.Transaction = vgTransaction
			Using Adaptateur As New System.Data.OleDb.OleDbDataAdapter(Commande)
				Adaptateur.Fill(RsPiece)
			End Using
		End Using
		If RsPiece.Tables(0).Rows.Count > 0 Then
			TxtPieces1.Text = AfficheStr(RsPiece.Tables(0).Rows(0).Item(0))
			CmdVA0.Enabled = True
		Else
			TxtPieces1.Text = ""
			CmdVA0.Enabled = False
		End If
		RsPiece.Dispose()
	End Sub
	
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		' The quantity must be a number above zero; otherwise the dialog stays open.
		If Not IsNumeric(TxtPieces2.Text) Then GoTo Rep_Invalide
		If CDbl(TxtPieces2.Text) <= 0 Then GoTo Rep_Invalide
		
		vgIdPiece = UCase(Trim(TxtPieces0.Text))
		RetourValide = True
		Me.Close()
		Exit Sub
		
Rep_Invalide: 
		Beep()
		Obj_Res_SYP.Message(26, "")
		TxtPieces2.Focus()
	End Sub
	
	Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdVA1.Click
		RetourValide = False
		Me.Close()
	End Sub
End Class
