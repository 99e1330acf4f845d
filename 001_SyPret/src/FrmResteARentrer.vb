''' <summary>
''' Settling a loan with parts still out: lists the lines of loan TxtAdrBS0 / element TxtAdrBS1
''' whose parts are not all back, and asks whether to write them off. RetourValide gives the
''' answer; the caller does every database write.
''' </summary>
Friend Class FrmResteARentrer

	Private Sub FrmResteARentrer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ds As New DataSet

		Me.Text = LireChaine(1204)

		Obj_Res_SYP.InitBouton(Me.CmdVa0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(Me.CmdVa1, 3, 0, 0)

		lblAdrBS0.Text = LireChaine(40)
		lblAdrBS1.Text = LireChaine(427)
		LblMess.Text = LireChaine(1205)
		LstvLignes.Columns(0).Text = LireChaine(205)
		LstvLignes.Columns(1).Text = strTabVocab(11)
		LstvLignes.Columns(2).Text = LireChaine(29)
		LstvLignes.Columns(3).Text = strTabVocab(12)
		LstvLignes.Columns(4).Text = LireChaine(177)
		LstvLignes.Columns(5).Text = LireChaine(388)
		LstvLignes.Columns(6).Text = LireChaine(1204)

		RetourValide = False

		' The same lines the caller books out: those with fewer parts back than issued.
		Using Commande As New System.Data.OleDb.OleDbCommand("select nl_pr,lignes_prets.id_piece,des_piece,numserie,qs_pr,qretour,qs_pr-qretour" &
			" from lignes_prets,pieces where lignes_prets.id_piece=pieces.id_piece and lignes_prets.num_pr=? and lignes_prets.id_elem=?" &
			" and qretour<qs_pr order by nl_pr", vgConnexion)
			Commande.Parameters.AddWithValue("num_pr", TxtAdrBS0.Text)
			Commande.Parameters.AddWithValue("id_elem", TxtAdrBS1.Text)
			If Not IsNothing(vgTransaction) Then Commande.Transaction = vgTransaction
			Using Adaptateur As New System.Data.OleDb.OleDbDataAdapter(Commande)
				Adaptateur.Fill(ds)
			End Using
		End Using
		RemplirLstV(LstvLignes, ds, 7, New Short() {0, 1, 2, 3, 4, 5, 6}, New Char() {"T"c, "T"c, "T"c, "T"c, "S"c, "S"c, "S"c})
		ds.Dispose()

	End Sub

	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVa0.Click
		RetourValide = True
		Me.Close()
	End Sub

	Private Sub CmdVa1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVa1.Click
		RetourValide = False
		Me.Close()
	End Sub
End Class
