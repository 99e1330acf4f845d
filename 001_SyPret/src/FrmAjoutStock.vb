Option Strict Off
Option Explicit On
''' <summary>
''' Quantity (TxtPieces0) and unit price (TxtPieces1) of one receipt line for the part vgIdPiece.
''' The caller may preset both; the price otherwise starts from the part's price. The caller reads
''' them when RetourValide is True.
''' </summary>
Friend Class FrmAjoutStock
	Inherits System.Windows.Forms.Form
	
	Private Sub FrmAjoutStock_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim RsPiece As DataSet
		
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
		LblPieces0.Text = LireChaine(326)
		LblPieces1.Text = LireChaine(114)
		
		RsPiece = New DataSet
		Using Commande As New System.Data.OleDb.OleDbCommand("select des_piece,prix from pieces where id_piece=?", vgConnexion)
			Commande.Parameters.AddWithValue("id_piece", vgIdPiece)
			If Not IsNothing(vgTransaction) Then Commande.Transaction = vgTransaction
			Using Adaptateur As New System.Data.OleDb.OleDbDataAdapter(Commande)
				Adaptateur.Fill(RsPiece)
			End Using
		End Using
		If RsPiece.Tables(0).Rows.Count > 0 Then
			Me.Text = vgIdPiece & " - " & AfficheStr(RsPiece.Tables(0).Rows(0).Item(0))
			If TxtPieces1.Text = "" And Not IsDBNull(RsPiece.Tables(0).Rows(0).Item(1)) Then TxtPieces1.Text = CStr(RsPiece.Tables(0).Rows(0).Item(1))
		Else
			Me.Text = vgIdPiece
		End If
		RsPiece.Dispose()
		
		If TxtPieces0.Text = "" Then TxtPieces0.Text = "1"
		If TxtPieces1.Text = "" Then TxtPieces1.Text = "0"
		TxtPieces0.SelectAll()
	End Sub
	
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		' The quantity must be a number above zero and the price a number not below zero;
		' otherwise the dialog stays open.
		If Not IsNumeric(TxtPieces0.Text) Or Not IsNumeric(TxtPieces1.Text) Then GoTo Rep_Invalide
		If CDbl(TxtPieces0.Text) <= 0 Or CDbl(TxtPieces1.Text) < 0 Then GoTo Rep_Invalide
		
		RetourValide = True
		Me.Close()
		Exit Sub
		
Rep_Invalide: 
		Beep()
		Obj_Res_SYP.Message(26, "")
	End Sub
	
	Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdVA1.Click
		RetourValide = False
		Me.Close()
	End Sub
End Class
