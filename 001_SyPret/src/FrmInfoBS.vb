Option Strict Off
Option Explicit On
''' <summary>
''' Read-only card of the loan slip vgPret_Info of element vgIdElem_Info: its header and its lines.
''' </summary>
Friend Class FrmInfoBS
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Both queries filter on vgPret_Info and vgIdElem_Info, so the caller must set them before the
	''' form loads; the labels and column headers are filled first.
	''' </summary>
	Private Sub FrmInfoBS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ds As DataSet

		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)

		Me.Text = LireChaine(13) & " " & LireChaine(40) & " " & vgPret_Info
		LblBS0.Text = LireChaine(40) 'N° BS
		LblBS1.Text = LireChaine(427) 'Emprunteur
		LblBS2.Text = LireChaine(33) 'Etat
		LblBS3.Text = LireChaine(433) 'Date de création
		LblBS4.Text = LireChaine(126) 'Affaire
		LblBS5.Text = LireChaine(183) 'Priorité
		LblBS6.Text = LireChaine(127) 'Date du prêt
		LblBS7.Text = LireChaine(128) 'Date de retour
		LblBS8.Text = LireChaine(498) 'Demandeur
		LblBS9.Text = LireChaine(314) 'Objet
		LblBS10.Text = LireChaine(31) 'Commentaires

		LstvLignes.Columns(0).Text = LireChaine(205)
		LstvLignes.Columns(1).Text = strTabVocab(11)
		LstvLignes.Columns(2).Text = LireChaine(29)
		LstvLignes.Columns(3).Text = LireChaine(760)
		LstvLignes.Columns(4).Text = LireChaine(177)
		LstvLignes.Columns(5).Text = LireChaine(388)
		LstvLignes.Columns(6).Text = strTabVocab(12)
		LstvLignes.Columns(7).Text = LireChaine(128)

		' The left outer join keeps the slip even when its element row is missing, in which case
		' des_elem comes back null. Fields are read by position, so Item(0) to Item(11) follow
		' this select list.
		ds = LireDonnees("select prets.num_pr,prets.id_elem,des_elem,prets.etat,prets.dcrea_bs,prets.id_affaire,prets.priorite," &
			"prets.ddprdem,prets.drprdem,prets.idinterv,prets.objet,prets.comm from prets left outer join elements on prets.id_elem=elements.id_elem" &
			" where prets.num_pr=? and prets.id_elem=?", vgPret_Info, vgIdElem_Info)
		' When no slip matches, the header boxes stay as the designer left them, and the lines
		' query below still runs.
		If ds.Tables(0).Rows.Count > 0 Then
			With ds.Tables(0).Rows(0)
				TxtBS0.Text = .Item(0)
				TxtBS1.Text = .Item(1) & " - " & AfficheStr(.Item(2))
				' The same four states as the loan list.
				Select Case .Item(3)
					' A state outside 0 to 3 matches no case and leaves TxtBS2 unchanged.
					Case 0
						TxtBS2.Text = LireChaine(455)
					Case 1
						TxtBS2.Text = LireChaine(159)
					Case 2
						TxtBS2.Text = LireChaine(175)
					Case 3
						TxtBS2.Text = LireChaine(173)
				End Select
				TxtBS3.Text = AfficheDate(0, .Item(4))
				TxtBS4.Text = AfficheStr(.Item(5))
				TxtBS5.Text = AfficheNum(4, .Item(6))
				TxtBS6.Text = AfficheDate(0, .Item(7))
				TxtBS7.Text = AfficheDate(0, .Item(8))
				TxtBS8.Text = AfficheStr(.Item(9))
				TxtBS9.Text = AfficheStr(.Item(10))
				TxtBS10.Text = AfficheStr(.Item(11))
			End With
		End If
		ds.Dispose()

		' The join with pieces keeps only lines whose part exists there, ordered by line number.
		ds = LireDonnees("select nl_pr,lignes_prets.id_piece,des_piece,qte_pr,qs_pr,qretour,numserie,dr_pr_dem from lignes_prets,pieces" &
			" where lignes_prets.id_piece=pieces.id_piece and lignes_prets.num_pr=? and lignes_prets.id_elem=? order by nl_pr", vgPret_Info, vgIdElem_Info)
		' The index array and the format-code array both have eight entries matching the eight
		' selected fields, so a new field needs an entry at the same position in each.
		RemplirLstV(LstvLignes, ds, 8, New Short() {0, 1, 2, 3, 4, 5, 6, 7}, New Char() {"T"c, "T"c, "T"c, "S"c, "S"c, "S"c, "T"c, "D"c})
		ds.Dispose()
	End Sub

	''' <summary>
	''' Only closes the form, since nothing on it is saved.
	''' </summary>
	Private Sub CmdVA0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		Me.Close()
	End Sub
End Class
