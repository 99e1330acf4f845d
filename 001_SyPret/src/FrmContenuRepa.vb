' Shows and edits the content of one repair, identified by the shared vgIdRepa, as two grids: the
' top grid lists parts that can be added and the bottom grid lists the repair's lines. Load reads
' the repair's state and dates, hides the editing tools for states 1 and 2, then fills both grids.
' Lines are added through FrmLigneRepa, from the selected part or from a scanned serial number,
' barcode or part id; each grid change is matched by an insert, update or delete on lignes_repa
' keyed by nl_repa. The closing button stores the cost total and, for a state-0 repair, can send
' it: EnvoiRepa moves every unit out of stock in one transaction. Dialogs are fed through shared
' vg* variables set just before they open, and their result is read back from RetourValide.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Friend Class FrmContenuRepa
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' State code read from reparations.etat on load. 0 leaves editing open, 1 and 2 hide the add
	''' tools and the delete button, and 1 also makes the line grid read lignes_retour instead of
	''' lignes_repa.
	''' </summary>
	Dim iEtatRepa As Short
	''' <summary>
	''' vlDateRetDem comes from dr_repadem and pre-fills the return date of each new line;
	''' vlDateDepDem comes from dd_repaprev or today when that is null. Both are handed to
	''' FrmChoixUniques through vgDateRetMvt and vgDateDepMvt.
	''' </summary>
	Dim vlDateRetDem, vlDateDepDem As Date
	
	''' <summary>
	''' Order matters here: the repair state must be read before the toolbars are hidden and before
	''' the line query picks its table, and the line grid must be filled before the vgActionRepa 3
	''' search runs over it.
	''' </summary>
	Private Sub FrmContenuRepa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim strEtat As String
		
		Dim DsRepa, ds As DataSet
		
		Dim iNumLigne As Integer
		
		'*** Parm√®trage de la barre d'outils LIGNES REPARATION ***
		
		Obj_Res_SYP.InitToolStrip(TlbLignes, 2, New Short() {0, 2}, New Short() {74, 27}, New Short() {467, 22})
		
		'*** Parm√®trage de la barre d'outils PIECES ***
		
		Obj_Res_SYP.InitToolStrip(TlbFonctions0, 2, New Short() {0, 2}, New Short() {39, 40}, New Short() {213, 214})
		
		'*** Titre et chaines statiques ***
		
		Me.Text = LireChaine(145)
		RdbFiltre0.Text = LireChaine(468)
		RdbFiltre1.Text = LireChaine(344)
		LblNS.Text = LireChaine(607)
		'*** Consultation du flag etat de la reparation ***
		
		OuvrirDataSet("select etat,dr_repadem,dd_repaprev from reparations where id_repa=" & FcStr(vgIdRepa), DsRepa)
		
		' The repair row must exist: Rows(0) of an empty result fails before anything is shown.
		iEtatRepa = CShort(DsRepa.Tables(0).Rows(0).Item(0))
		' Unlike dd_repaprev below, dr_repadem is assigned without a null check, so the code
		' expects it to hold a date.
		vlDateRetDem = DsRepa.Tables(0).Rows(0).Item(1)
		'Date demand√©e de retour des √©l√©ments
		If IsDBNull(DsRepa.Tables(0).Rows(0).Item(2)) Then
			vlDateDepDem = Today
		Else
			vlDateDepDem = DsRepa.Tables(0).Rows(0).Item(2)
		End If
		'OK Je prends la date de jour
		
		DsRepa.Dispose()
		
		' In states 1 and 2 the part-adding and search bars are hidden, and item 2 of
		' TlbFonctions0 is disabled; TlbFonctions_0_Click sends every index other than 0 to the
		' delete branch, so this blocks deletion while editing stays possible.
		Select Case iEtatRepa
			Case 1, 2
				TlbFonctions1.Visible = False
				TlbFonctions2.Visible = False
				TlbFonctions0.Items.Item(2).Enabled = False
				LblNS.Visible = False
				txtIdPiece.Visible = False
		End Select
		
		' These two bars are still initialised after being hidden, so they keep their buttons
		' whatever the state.
		Obj_Res_SYP.InitToolStrip(TlbFonctions1, 1, New Short() {0}, New Short() {41}, New Short() {211})
		Obj_Res_SYP.InitToolStrip(TlbFonctions2, 1, New Short() {0}, New Short() {46}, New Short() {295})
		
		'--------------------------------------------------
		'*** Grilles ***
		
		'*** Grille des pieces ***
		
		C1FGPieces.Cols(0).Caption = strTabVocab(11) 'REFERENCE DE LA PIECE
		' Part grid columns 0 to 4 follow the select order in RemplirC1FGPieces, which fills them
		' by index.
		C1FGPieces.Cols(1).Caption = LireChaine(29) 'DESIGNATION DE LA PIECE
		C1FGPieces.Cols(2).Caption = LireChaine(115) 'QUANTITE EN STOCK
		C1FGPieces.Cols(3).Caption = LireChaine(116) 'QUANTITE DISPONIBLE
		C1FGPieces.Cols(4).Caption = LireChaine(220) 'QUANTITE PRETEE
		Init_C1FG(C1FGPieces, 2)
		
		'*** Grille des lignes de reparation ***
		
		C1FGLignes.Cols(0).Caption = LireChaine(320) 'NUM_LIGNE
		' Line grid columns 0 to 14 follow the select order below and the tab-separated AddItem
		' strings; other methods address cells by these indices, e.g. 0 line number, 2 part id, 4
		' serial, 7 requested return date, 10 before state, 12 cost, 13 remark, 14 refdoc.
		C1FGLignes.Cols(1).Caption = LireChaine(33) 'ETAT
		C1FGLignes.Cols(2).Caption = strTabVocab(11) 'REFERENCE DE LA PIECE
		C1FGLignes.Cols(3).Caption = LireChaine(29) 'DESIGNATION DE LA PIECE
		C1FGLignes.Cols(4).Caption = strTabVocab(12) 'N¬∞ SERIE
		C1FGLignes.Cols(5).Caption = strTabVocab(13) 'N¬∞ CONFIG
		C1FGLignes.Cols(6).Caption = LireChaine(314) 'OBJET
		C1FGLignes.Cols(7).Caption = LireChaine(128) 'DATE RETOUR DEMANDEE
		C1FGLignes.Cols(8).Caption = LireChaine(192) 'DATE DEPART DEMANDE
		C1FGLignes.Cols(9).Caption = LireChaine(180) 'DATE RETOUR REELLE
		C1FGLignes.Cols(10).Caption = LireChaine(669) 'ETAT AVANT
		C1FGLignes.Cols(11).Caption = LireChaine(670) 'ETAT APRES
		C1FGLignes.Cols(12).Caption = LireChaine(184) 'COUT REPARATION
		C1FGLignes.Cols(13).Caption = LireChaine(32) 'REMARQUE AVANT
		C1FGLignes.Cols(14).Caption = LireChaine(622) 'REFDOC
		
		C1FGLignes.Cols(0).TextAlign = TextAlignEnum.RightCenter
		C1FGLignes.Cols(1).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(2).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(3).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(4).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(5).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(6).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(7).TextAlign = TextAlignEnum.CenterCenter
		C1FGLignes.Cols(8).TextAlign = TextAlignEnum.CenterCenter
		C1FGLignes.Cols(9).TextAlign = TextAlignEnum.CenterCenter
		C1FGLignes.Cols(10).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(11).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(12).TextAlign = TextAlignEnum.RightCenter
		C1FGLignes.Cols(13).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(14).TextAlign = TextAlignEnum.LeftCenter
		
		Init_C1FG(C1FGLignes, 2)
		
		'*** Remplissage des lignes de retour ***
		
		If iEtatRepa = 1 Then
			' Both queries return the same fifteen columns in the same order, so one fill loop
			' serves either table; only state 1 reads lignes_retour.
			OuvrirDataSet("select nl_repa,etat,lignes_retour.id_piece,des_piece,numserie," & "numconfig,objet,drrep_dem,ddrep_reel,drrep_reel,id_etatav," & "id_etatap,coutrepa,remavant,refdoc " & "from lignes_retour,pieces " & "where id_repa =" & FcStr(vgIdRepa) & " and lignes_retour.id_piece=pieces.id_piece " & "order by nl_repa", ds)
		Else
			OuvrirDataSet("select nl_repa,etat,lignes_repa.id_piece,des_piece,numserie," & "numconfig,objet,drrep_dem,ddrep_reel,drrep_reel,id_etatav," & "id_etatap,coutrepa,remavant,refdoc " & "from lignes_repa,pieces " & "where id_repa =" & FcStr(vgIdRepa) & " and lignes_repa.id_piece=pieces.id_piece " & "order by nl_repa", ds)
		End If
		
		If ds.Tables(0).Rows.Count > 0 Then
			' Each row becomes one tab-separated AddItem string; nullable text goes through
			' AfficheStr, the three dates through AfficheDate(0, ...) and the cost through
			' AfficheNum(7, ...).
			For iNumLigne = 0 To ds.Tables(0).Rows.Count - 1
				' Maps the line state code 0 to 3 to its display text; any other code matches no
				' case and keeps strEtat from the previous row.
				Select Case ds.Tables(0).Rows(iNumLigne).Item(1)
					Case 0
						strEtat = LireChaine(455) 'EN COURS
					Case 1
						strEtat = LireChaine(159) 'VALIDE
					Case 2
						strEtat = LireChaine(133) 'ERREUR
					Case 3
						strEtat = LireChaine(454) 'ANNULE
				End Select
				
				'Cette ligne est provisoire pour afficher les numserie avec le format choisi (1C ou 010C)
				C1FGLignes.AddItem(ds.Tables(0).Rows(iNumLigne).Item(0) & Chr(9) & strEtat & Chr(9) & ds.Tables(0).Rows(iNumLigne).Item(2) & Chr(9) & ds.Tables(0).Rows(iNumLigne).Item(3) & Chr(9) & ds.Tables(0).Rows(iNumLigne).Item(4) & Chr(9) & AfficheStr(ds.Tables(0).Rows(iNumLigne).Item(5)) & Chr(9) & AfficheStr(ds.Tables(0).Rows(iNumLigne).Item(6)) & Chr(9) & AfficheDate(0, ds.Tables(0).Rows(iNumLigne).Item(7)) & Chr(9) & AfficheDate(0, ds.Tables(0).Rows(iNumLigne).Item(8)) & Chr(9) & AfficheDate(0, ds.Tables(0).Rows(iNumLigne).Item(9)) & Chr(9) & AfficheStr(ds.Tables(0).Rows(iNumLigne).Item(10)) & Chr(9) & AfficheStr(ds.Tables(0).Rows(iNumLigne).Item(11)) & Chr(9) & AfficheNum(7, ds.Tables(0).Rows(iNumLigne).Item(12)) & Chr(9) & AfficheStr(ds.Tables(0).Rows(iNumLigne).Item(13)) & Chr(9) & AfficheStr(ds.Tables(0).Rows(iNumLigne).Item(14)))
			Next 
		End If
		
		C1FGLignes.AutoSizeCols()
		ds.Dispose()
		
		'--------------------------------------------------
		
		'*** Remplissage de la grille pieces ***
		
		TxtFam0.Text = "*"
		' "*" in TxtFam0 means no family filter, so RemplirC1FGPieces first lists every part with
		' unicite=1.
		RemplirC1FGPieces()
		'OK j'affiche tout au dÈpart
		
		Me.Left = 0
		' The form spans the full primary screen width; the Resize handler then lays out the grids
		' and toolbars.
		Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
		' With vgActionRepa 3 the caller asks to open one line directly: the loop walks down from
		' row 1 until column 0 equals vgNumLigneRepa, so that line must be in the grid, then the
		' modify button is clicked in code.
		If vgActionRepa = 3 Then
			C1FGLignes.Row = 1
			Do While C1FGLignes.Item(C1FGLignes.Row, 0) <> vgNumLigneRepa
				
				C1FGLignes.Row = C1FGLignes.Row + 1
			Loop 
			__TlbFonctions_0_Button1.PerformClick()
		End If
	End Sub
	''' <summary>
	''' Rebuilds the part grid from the family fields and the filter radio. TxtFam0 empty selects
	''' parts with no group, "*" selects all, a group with TxtFam1 "*" selects that group, and a
	''' group and family select that family; e.g. TxtFam0 "G", TxtFam1 "*" adds "and id_grfp="
	''' followed by FcStr("G").
	''' </summary>
	Private Sub RemplirC1FGPieces()
		Dim rsPieces As DataSet
		Dim Filtre As String
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		If TxtFam0.Text = "" Then
			Filtre = "and id_grfp is null"
		ElseIf TxtFam0.Text = "*" Then 
			Filtre = ""
		ElseIf TxtFam1.Text = "*" Then 
			'*** Toutes les pieces du groupe de famille choisi ***
			
			Filtre = "and id_grfp=" & FcStr(TxtFam0.Text)
		Else
			'*** Toutes les pieces de la famille choisie ***
			
			Filtre = "and id_grfp=" & FcStr(TxtFam0.Text) & " and id_fp=" & FcStr(TxtFam1.Text)
		End If
		
		
		' The unconstrained query lists all parts with unicite=1; the other joins catalogues so
		' only parts listed for the current vgIdTiers are kept, with the family filter still
		' applied.
		If RdbFiltre0.Checked Then 'Sans contrainte
			OuvrirDataSet("select id_piece,des_piece,qte_stock,qt_dispo,qt_pret " & "from pieces " & "where unicite=1 " & Filtre & " " & "order by id_piece", rsPieces)
		Else 'Avec contrainte(pieces catalogue)
			Filtre = Filtre & " and pieces.id_piece=catalogues.id_piece and catalogues.id_tiers=" & FcStr(vgIdTiers)
			OuvrirDataSet("select catalogues.id_piece,des_piece,qte_stock,qt_dispo,qt_pret" & " from pieces,catalogues where unicite=1 " & Filtre & " order by catalogues.id_piece", rsPieces)
		End If
		
		' Copies the five query columns into grid columns 0 to 4, the first two as text and the
		' quantities as numbers.
		RemplirC1FG_DS(C1FGPieces, rsPieces, 1, 0, 5, New Short() {0, 1, 2, 3, 4}, New Char() {"T"c, "T"c, "N"c, "N"c, "N"c}, True)
		rsPieces.Dispose()
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
	End Sub
	
	''' <summary>
	''' Re-displays the part grid around vgIdPiece: its group and family go into the filter fields,
	''' a null group clears both so the "id_grfp is null" filter applies, and the row is then
	''' selected and scrolled into view. Parts whose unicite is not 1 only get message 328.
	''' </summary>
	Private Sub AffichePieceChoisie()
		Dim rsId As DataSet
		Dim Ligne As Short
		
		OuvrirDataSet("select id_grfp,id_fp,unicite from pieces where id_piece=" & FcStr(vgIdPiece), rsId)
		' Rows(0) expects vgIdPiece to exist in pieces.
		If rsId.Tables(0).Rows(0).Item(2) = 1 Then
			If IsDBNull(rsId.Tables(0).Rows(0).Item(0)) Then
				TxtFam0.Text = ""
				TxtFam1.Text = ""
			Else
				TxtFam0.Text = rsId.Tables(0).Rows(0).Item(0)
				TxtFam1.Text = rsId.Tables(0).Rows(0).Item(1)
			End If
			' PerformClick checks the unconstrained radio, and RdbFiltre_Click then refills the
			' grid with the family fields just set.
			RdbFiltre0.PerformClick()
			
			' Searches column 0 from row 1 for a full, case-insensitive match without wrapping;
			' FindRow returns -1 when the part is absent, so the selection is left unchanged.
			Ligne = C1FGPieces.FindRow(vgIdPiece, 1, 0, False, True, False)
			If Ligne > 0 Then
				C1FGPieces.Row = Ligne
				C1FGPieces.ShowCell(Ligne, 1)
			End If
		Else
			Obj_Res_SYP.Message(328, "")
		End If
		rsId.Dispose()
	End Sub
	
	''' <summary>
	''' Splits the frame vertically: part grid in the upper half, its toolbars under it, line grid
	''' below and TlbFonctions0 at the bottom. On Error Resume Next lets every later assignment run
	''' even if one fails.
	''' </summary>
	Private Sub FrmContenuRepa_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		On Error Resume Next
		FraRepa.Width = Me.ClientSize.Width - FraRepa.Left
		C1FGPieces.Width = FraRepa.Width - C1FGPieces.Left
		
		C1FGLignes.Left = C1FGPieces.Left
		C1FGLignes.Width = C1FGPieces.Width
		
		FraRepa.Height = Me.ClientSize.Height - FraRepa.Top
		' E.g. a frame height of 600 with the grid top at 20 and a 25-pixel toolbar gives 600/2 -
		' 20 - 25 = 255.
		C1FGPieces.Height = FraRepa.Height / 2 - C1FGPieces.Top - TlbFonctions1.Height
		
		TlbFonctions1.Top = C1FGPieces.Height + C1FGPieces.Top + 2
		'Left inchangÈ
		
		TlbFonctions2.Top = TlbFonctions1.Top
		' TlbFonctions2 shares the row of TlbFonctions1 but is pushed to the right edge of the
		' part grid.
		TlbFonctions2.Left = C1FGPieces.Width - TlbFonctions2.Width - 2
		
		'Top inchangÈ
		C1FGLignes.Top = TlbFonctions1.Top + TlbFonctions1.Height + 2
		C1FGLignes.Height = FraRepa.Height - C1FGLignes.Top - TlbFonctions0.Height - 5
		
		'Left inchangÈ
		TlbFonctions0.Top = C1FGLignes.Top + C1FGLignes.Height + 2
	End Sub
	
	Private Function ProchainNumLigne() As Short
		'*** Dans repair dans lignes_reparation NL_REPA est en cl√© primaire ***
		'*** Formule qualit√© NL_REPA est un compteur et pas un identifiant ***
		
		Dim NumLigne, Compteur As Short
		
		NumLigne = 1
		For Compteur = 1 To C1FGLignes.Rows.Count - 1
			If NumLigne <= C1FGLignes.Item(Compteur, 0) Then
				NumLigne = C1FGLignes.Item(Compteur, 0) + 1
			End If
		Next 
		ProchainNumLigne = NumLigne
	End Function
	
	Private Sub RdbFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdbFiltre0.Click, RdbFiltre1.Click
		' Both radios share this handler; checking one fires Click on both, and only the
		' now-checked one refills the grid, so it is loaded once.
		If eventSender.Checked Then
			RemplirC1FGPieces()
		End If
	End Sub
	
	''' <summary>
	''' Index 0 opens the supplier information dialog for vgIdTiers; index 2 stores the repair cost,
	''' may send the repair, and closes the form in every case; other indices do nothing.
	''' </summary>
	Private Sub TlbLignes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbLignes_Button1.Click, _TlbLignes_Button2.Click, _TlbLignes_Button3.Click
		Dim Bouton As System.Windows.Forms.ToolStripItem = eventSender
		Dim rsCout As DataSet
		Dim cout As Single
		Select Case Bouton.Owner.Items.IndexOf(Bouton)
			Case 0
				vgIdTiers_Info = vgIdTiers
				Dim FrmInfos As frmInformationTiers = New frmInformationTiers
				FrmInfos.ShowDialog()
			Case 2
				' A row count of 1 is the header row alone, so an empty repair gets cost 0.
				If C1FGLignes.Rows.Count = 1 Then
					ExecuteSQL("update reparations set coutrepa=0 where id_repa=" & FcStr(vgIdRepa))
				Else
					' The total is summed from lignes_repa in the database, not from the grid; a
					' null sum (no cost values) is stored as 0.
					OuvrirDataSet("select sum(coutrepa) from lignes_repa where id_repa=" & FcStr(vgIdRepa), rsCout)
					If IsDBNull(rsCout.Tables(0).Rows(0).Item(0)) Then
						cout = 0
					Else
						cout = rsCout.Tables(0).Rows(0).Item(0)
					End If
					rsCout.Dispose()
					ExecuteSQL("update reparations set coutrepa=" & FcNum(cout) & " where id_repa=" & FcStr(vgIdRepa))
					' Sending is offered only for a state-0 repair and after confirmation: the
					' unit check must pass first, then EnvoiRepa; each failure shows its own
					' message and nothing is sent.
					If Me.iEtatRepa = 0 Then
						If Obj_Res_SYP.Dialogue(216, 202, "", "", "", "") Then
							If VerifUniquesPourRepa() Then
								If EnvoiRepa() Then
									' Printing is offered only when vgUtilImprime is 1, and only
									' after a successful send.
									If vgUtilImprime = 1 Then
										If Obj_Res_SYP.Dialogue(235, 242, "", "", "", "") Then
											
											'Impression demandee
											ObjImpression.IdFonction = 13
											' The print filter selects this repair by id_repa,
											' with the id enclosed in double quotes.
											ObjImpression.ParamCourt = "({reparations.id_repa}=""" & vgIdRepa & """)"
											ObjImpression.ParamLong = ""
											ObjImpression.Titre = LireChaine(176)
											PrepareExportImpressionRepa(vgIdRepa)
											ObjImpression.Imprime()
										End If
									End If
									
								Else
									Obj_Res_SYP.Message(311, "") 'STOCK MINIMUM ATTEINT
								End If
							Else
								Obj_Res_SYP.Message(249, "") 'SERIALISATION INCOMPLETE
							End If
						End If
					End If
				End If
				Me.Close()
		End Select
	End Sub
	
	''' <summary>
	''' Returns False when any line's part and serial give a non-zero RetourneEtat_U state; the loop
	''' still checks every line, and a repair with no lines returns True.
	''' </summary>
	Private Function VerifUniquesPourRepa() As Boolean
		Dim rsNS As DataSet
		Dim rsEtat As Short
		Dim iNumLigne As Integer
		
		VerifUniquesPourRepa = True
		OuvrirDataSet("select id_piece,numserie from lignes_repa where id_repa=" & FcStr(vgIdRepa), rsNS)
		For iNumLigne = 0 To rsNS.Tables(0).Rows.Count - 1
			rsEtat = RetourneEtat_U(rsNS.Tables(0).Rows(iNumLigne).Item(0), rsNS.Tables(0).Rows(iNumLigne).Item(1))
			'1 si uniques pret
			'2 si uniques manquants
			'3 si uniques r√©form√©s
			'0 si uniques inconnu
			'4 si uniques a d√©truire
			
			If rsEtat <> 0 Then
				VerifUniquesPourRepa = False
			End If
		Next 
		rsNS.Dispose()
	End Function
	
	''' <summary>
	''' Sends the repair in one transaction held in vgTransaction. For each line the unit's store,
	''' address and idinterv are read, its stock row must exist, and then the line gets today's
	''' departure date, the part gets qt_repa+1 and qt_dispo-1, the unit gets etat_u 2, the stock is
	''' reduced and a movement is logged. A missing stock row rolls back and returns False, as does
	''' any exception through the Catch.
	''' </summary>
	Private Function EnvoiRepa() As Boolean
		'***************************************************
		
		'*** Gestion de la transaction au niveau compteur ***
		
		Dim rsNS, rsQte, rsIdiu As DataSet
		
		Dim iNumLigne As Integer
		Dim IdPiece, Idiu As String
		EnvoiRepa = True
		
		vgTransaction = vgConnexion.BeginTransaction
		Try
			OuvrirDataSet("select id_piece,numserie,coutrepa,nl_repa,numconfig,id_etatav,remavant from lignes_repa where id_repa=" & FcStr(vgIdRepa), rsNS)
			
			For iNumLigne = 0 To rsNS.Tables(0).Rows.Count - 1
				IdPiece = FcStr(rsNS.Tables(0).Rows(iNumLigne).Item(0))
				OuvrirDataSet("select id_mag,id_adr,idinterv from uniques where id_piece=" & IdPiece & " and num_serie=" & FcStr(rsNS.Tables(0).Rows(iNumLigne).Item(1)), rsIdiu)
				' Rows(0) expects a uniques row for the line's part and serial; if none is found
				' the exception reaches the Catch and everything is rolled back.
				Idiu = FcStr(rsIdiu.Tables(0).Rows(0).Item(2))
				OuvrirDataSet("select qte_stockee from stock where id_piece= " & IdPiece & " and id_mag=" & FcStr(rsIdiu.Tables(0).Rows(0).Item(0)) & " and id_adr=" & FcStr(rsIdiu.Tables(0).Rows(0).Item(1)), rsQte)
				
				If rsQte.Tables(0).Rows.Count = 0 Then
					rsQte.Dispose()
					rsIdiu.Dispose()
					EnvoiRepa = False
					vgTransaction.Rollback()
					Exit Function
				End If
				
				'*** Le fichier pieces ***
				
				
				ExecuteSQL("update lignes_repa set ddrep_reel=" & FcDate(1, Today) & " " & "where id_repa=" & FcStr(vgIdRepa) & " and nl_repa=" & rsNS.Tables(0).Rows(iNumLigne).Item(3))
				ExecuteSQL("update pieces set qt_repa=qt_repa+1,qt_dispo=qt_dispo-1 where id_piece=" & IdPiece)
				
				'*** Le num√©ro de s√©rie ***
				'Remarque definition qui dit que le uniques plus en reparation passe en bon etat
				'et etat_avant a vide si myid=0
				
				ExecuteSQL("update uniques set etat_u=2 where id_piece=" & IdPiece & " and num_serie=" & FcStr(rsNS.Tables(0).Rows(iNumLigne).Item(1)))
				rsQte.Dispose()
				Dim rsNs2 As DataSet
				' The stock quantity decides between removing the row and decrementing it: e.g.
				' qte_stockee 3 becomes 2, while 1 deletes the row rather than leaving a zero.
				OuvrirDataSet("select qte_stockee from stock where id_piece=" & IdPiece & " and id_mag=" & FcStr(rsIdiu.Tables(0).Rows(0).Item(0)) & " and id_adr=" & FcStr(rsIdiu.Tables(0).Rows(0).Item(1)), rsNs2)
				
				'*** Le stock de la piece ***
				
				
				If rsNs2.Tables(0).Rows(0).Item(0) = 1 Then
					ExecuteSQL("delete from stock where id_piece =" & IdPiece & " and id_mag=" & FcStr(rsIdiu.Tables(0).Rows(0).Item(0)) & " and id_adr=" & FcStr(rsIdiu.Tables(0).Rows(0).Item(1)))
				Else
					ExecuteSQL("update stock set qte_stockee=qte_stockee-1 where id_piece =" & IdPiece & " and id_mag=" & FcStr(rsIdiu.Tables(0).Rows(0).Item(0)) & " and id_adr=" & FcStr(rsIdiu.Tables(0).Rows(0).Item(1)))
				End If
				
				' The values are positional, so their order must follow the mvts_pieces column
				' order; the row records quantity -1, the line cost and number, the unit's
				' location and idinterv, this repair, code 12, serial, config, before state,
				' remark and the current user.
				ExecuteSQL("insert into mvts_pieces values(" & IdPiece & "," & FcStr(LireChaine(342)) & "," & FcDate(2, Now) & "," & "-1,0," & FcNum(rsNS.Tables(0).Rows(iNumLigne).Item(2)) & ",null,null," & rsNS.Tables(0).Rows(iNumLigne).Item(3) & "," & FcStr(rsIdiu.Tables(0).Rows(0).Item(0)) & "," & FcStr(rsIdiu.Tables(0).Rows(0).Item(1)) & "," & Idiu & ",null,null," & FcStr(vgIdRepa) & ",12,null," & FcStr(rsNS.Tables(0).Rows(iNumLigne).Item(1)) & "," & FcStr(rsNS.Tables(0).Rows(iNumLigne).Item(4)) & "," & FcStr(rsNS.Tables(0).Rows(iNumLigne).Item(5)) & "," & FcStr(rsNS.Tables(0).Rows(iNumLigne).Item(6)) & ",null," & FcStr(vgId_Util) & ")")
				
				rsNs2.Dispose()
				rsIdiu.Dispose()
			Next 
			rsNS.Dispose()
			
			' Both updates run inside the transaction, so the repair and its lines switch to state
			' 1 together or not at all; on the next load, state 1 hides the add tools.
			ExecuteSQL("update reparations set etat=1 where id_repa=" & FcStr(vgIdRepa))
			ExecuteSQL("update lignes_repa set etat=1 where id_repa=" & FcStr(vgIdRepa))
			
			vgTransaction.Commit()
		Catch ex As Exception
			vgTransaction.Rollback()
			EnvoiRepa = False
		End Try
	End Function
	
	''' <summary>
	''' Adds a line for the part selected in the top grid: FrmLigneRepa is pre-filled with the
	''' repair's requested return date and, once validated, the line is appended to the grid and
	''' inserted in lignes_repa. A serial already present in this repair gets message 397 and
	''' nothing is added.
	''' </summary>
	Private Sub __TlbFonctions_1_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles __TlbFonctions_1_Button1.Click
		Dim vIEtat As String
		Dim vINum_Ligne As Short
		Dim vIFrmChoix As FrmLigneRepa
		Dim rsNoSerieAdd As DataSet
		
		If C1FGPieces.Row > 0 Then
			vgIdPiece = C1FGPieces.Item(C1FGPieces.Row, 0)
			vIFrmChoix = New FrmLigneRepa
			vIFrmChoix.Prechargement()
			vIFrmChoix.TxtPieces6.Text = AfficheDate(0, vlDateRetDem)
			vIFrmChoix.ShowDialog()
			If RetourValide Then
				'*** Insertion nouvelle ligne ***
				OuvrirDataSet("select nl_repa from lignes_repa where id_repa=" & FcStr(vgIdRepa) & " and numserie=" & FcStr(vIFrmChoix.TxtPieces2.Text), rsNoSerieAdd)
				
				If rsNoSerieAdd.Tables(0).Rows.Count = 0 Then
					' Combo index 0 means no before state; it is shown as empty and stored as
					' null.
					If vIFrmChoix.CboEtat.SelectedIndex = 0 Then
						vIEtat = ""
					Else
						vIEtat = vIFrmChoix.CboEtat.Text
					End If
					
					vINum_Ligne = ProchainNumLigne()
					' The new row shows the text LireChaine(455), the same text Load uses for
					' state 0; the grid and the insert share vINum_Ligne, so later edits and
					' deletes find the row by nl_repa.
					C1FGLignes.AddItem(vINum_Ligne & Chr(9) & LireChaine(455) & Chr(9) & vgIdPiece & Chr(9) & vIFrmChoix.TxtPieces1.Text & Chr(9) & vIFrmChoix.TxtPieces2.Text & Chr(9) & vIFrmChoix.TxtPieces3.Text & Chr(9) & vIFrmChoix.TxtPieces5.Text & Chr(9) & vIFrmChoix.TxtPieces6.Text & Chr(9) & Chr(9) & Chr(9) & vIEtat & Chr(9) & Chr(9) & vIFrmChoix.TxtPieces8.Text & Chr(9) & Chr(9) & vIFrmChoix.TxtPieces9.Text)
					' The remark is written by cell rather than in the tab-separated string, so a
					' tab inside it cannot shift the following columns.
					C1FGLignes.Item(C1FGLignes.Rows.Count - 1, 13) = vIFrmChoix.TxtPieces7.Text
					C1FGLignes.AutoSizeCols()
					C1FGLignes.Row = C1FGLignes.Rows.Count - 1
					C1FGLignes.ShowCell(C1FGLignes.Row, 0)
					
					If vIEtat = "" Then
						vIEtat = "null"
					Else
						vIEtat = FcStr(vIEtat)
					End If
					
					' The insert is positional, so the values must follow the lignes_repa column
					' order; the date is converted from the dialog's text by FcDate(1, ...).
					ExecuteSQL("insert into lignes_repa values(" & FcStr(vgIdRepa) & "," & vINum_Ligne & "," & FcStr(vgIdPiece) & "," & vIEtat & "," & "null," & FcStr(vIFrmChoix.TxtPieces5.Text) & "," & "0,null," & FcDate(1, vIFrmChoix.TxtPieces6.Text) & "," & "null," & FcStr(vIFrmChoix.TxtPieces7.Text) & "," & "null," & FcStr(vIFrmChoix.TxtPieces2.Text) & "," & FcStr(vIFrmChoix.TxtPieces3.Text) & "," & FcNum(vIFrmChoix.TxtPieces8.Text) & "," & FcStr(vIFrmChoix.TxtPieces9.Text) & ")")
					'1ier txtpiece6 problematique(prenant la date dem)
				Else
					Obj_Res_SYP.Message(397, "")
					'NP est deja dans la reparation
				End If
				rsNoSerieAdd.Dispose()
				
			End If
			vIFrmChoix.Dispose()
		End If
	End Sub
	''' <summary>
	''' Index 0 edits the selected line through FrmLigneRepa and writes the changed fields to both
	''' the grid and lignes_repa; any other index deletes it after confirmation. Both branches find
	''' the database row by repair id and the line number in column 0.
	''' </summary>
	Private Sub TlbFonctions_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles __TlbFonctions_0_Button1.Click, __TlbFonctions_0_Button3.Click
		Dim Choix As System.Windows.Forms.ToolStripItem = sender
		Dim vIEtat As String
		Dim vIFrmChoix As FrmLigneRepa
		Select Case Choix.Owner.Items.IndexOf(Choix)
			Case 0 'Modifier
				If C1FGLignes.Row > 0 Then
					vIFrmChoix = New FrmLigneRepa
					' vgIdPiece must be set before Prechargement so the dialog loads the line's
					' part; the part itself cannot be changed here.
					vgIdPiece = C1FGLignes.Item(C1FGLignes.Row, 2) 'id de la piece
					vIFrmChoix.Prechargement()
					vIFrmChoix.TxtPieces2.Text = C1FGLignes.Item(C1FGLignes.Row, 4) 'N¬∞ serie
					vIFrmChoix.TxtPieces3.Text = C1FGLignes.Item(C1FGLignes.Row, 5) 'N¬∞ congif
					vIFrmChoix.TxtPieces5.Text = C1FGLignes.Item(C1FGLignes.Row, 6) 'objet
					vIFrmChoix.TxtPieces6.Text = C1FGLignes.Item(C1FGLignes.Row, 7) 'Date retour lors de l'insert=Date dem lors du modif
					
					' An empty column 10 leaves the combo as Prechargement set it.
					If C1FGLignes.Item(C1FGLignes.Row, 10) <> "" Then 'Ce cas se produit lorsque c'est un insert titi dans la bd(seul insert possible devant l'application)
						vIFrmChoix.CboEtat.Text = C1FGLignes.Item(C1FGLignes.Row, 10) 'Id etat
						
					End If
					vIFrmChoix.TxtPieces7.Text = C1FGLignes.Item(C1FGLignes.Row, 13) 'Remarque
					vIFrmChoix.TxtPieces8.Text = C1FGLignes.Item(C1FGLignes.Row, 12) 'Cout
					vIFrmChoix.TxtPieces9.Text = C1FGLignes.Item(C1FGLignes.Row, 14) 'REFDOC
					
					' Only a state-0 repair keeps the CmdNS button of the dialog.
					If iEtatRepa <> 0 Then
						vIFrmChoix.CmdNS.Visible = False
					End If
					vIFrmChoix.ShowDialog()
					If RetourValide Then
						If vIFrmChoix.CboEtat.SelectedIndex = 0 Then
							vIEtat = ""
						Else
							vIEtat = vIFrmChoix.CboEtat.Text
						End If
						
						C1FGLignes.Item(C1FGLignes.Row, 4) = vIFrmChoix.TxtPieces2.Text 'Num de Serie
						C1FGLignes.Item(C1FGLignes.Row, 5) = vIFrmChoix.TxtPieces3.Text 'Num de Config
						C1FGLignes.Item(C1FGLignes.Row, 6) = vIFrmChoix.TxtPieces5.Text 'OBJET
						C1FGLignes.Item(C1FGLignes.Row, 7) = vIFrmChoix.TxtPieces6.Text 'Date retour
						C1FGLignes.Item(C1FGLignes.Row, 10) = vIEtat 'etat avant
						C1FGLignes.Item(C1FGLignes.Row, 12) = vIFrmChoix.TxtPieces8.Text
						
						C1FGLignes.Item(C1FGLignes.Row, 13) = vIFrmChoix.TxtPieces7.Text
						C1FGLignes.Item(C1FGLignes.Row, 14) = vIFrmChoix.TxtPieces9.Text
						'Attention √† l'√©tat de la ligne
						If vIEtat = "" Then
							vIEtat = "null"
						Else
							vIEtat = FcStr(vIEtat)
						End If
						' The WHERE clause uses the unchanged line number from column 0, so the
						' update touches only this line of this repair.
						ExecuteSQL("update lignes_repa set id_etatav=" & vIEtat & "," & "objet=" & FcStr(vIFrmChoix.TxtPieces5.Text) & "," & "drrep_dem=" & FcDate(1, vIFrmChoix.TxtPieces6.Text) & "," & "remavant=" & FcStr(vIFrmChoix.TxtPieces7.Text) & "," & "numserie=" & FcStr(vIFrmChoix.TxtPieces2.Text) & "," & "numconfig=" & FcStr(vIFrmChoix.TxtPieces3.Text) & "," & "coutrepa=" & FcNum(vIFrmChoix.TxtPieces8.Text) & "," & "refdoc=" & FcStr(vIFrmChoix.TxtPieces9.Text) & "" & " where id_repa=" & FcStr(vgIdRepa) & " and nl_repa=" & C1FGLignes.Item(C1FGLignes.Row, 0))
					End If
					vIFrmChoix.Dispose()
				End If
			Case Else
				If C1FGLignes.Row > 0 Then
					If Obj_Res_SYP.Dialogue(23, 335, "", "", "", "") Then
						' The table row is deleted before the grid row, because the line number is
						' read from the grid row being removed.
						ExecuteSQL("delete from lignes_repa where id_repa=" & FcStr(vgIdRepa) & " and nl_repa=" & C1FGLignes.Item(C1FGLignes.Row, 0))
						C1FGLignes.RemoveItem(C1FGLignes.Row)
					End If
				End If
		End Select
	End Sub
	
	''' <summary>
	''' After a part search, PerformClick resets the filter to unconstrained and refills the grid;
	''' AffichePieceChoisie then sets the part's family and locates it.
	''' </summary>
	Private Sub __TlbFonctions_2_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles __TlbFonctions_2_Button1.Click
		Dim FrmRechPie As FrmCherchePiece = New FrmCherchePiece
		FrmRechPie.ShowDialog()
		If RetourValide Then
			vgIdPiece_Info = vgIdPiece
			RdbFiltre0.PerformClick()
			AffichePieceChoisie()
		End If
		FrmRechPie.Dispose()
	End Sub
	
	''' <summary>
	''' NumDElem is set to 6 before FrmChoixDArbo opens. The first choice copies the chosen group
	''' and family from vgIdGroupe and vgIdFamille, the second sets "*" for all parts, and any other
	''' clears both fields for parts without a group; the grid is refilled only when the dialog was
	''' validated.
	''' </summary>
	Private Sub CmdGrFam0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdGrFam0.Click
		NumDElem = 6
		Dim FrmDArbo As FrmChoixDArbo = New FrmChoixDArbo
		FrmDArbo.ShowDialog()
		
		If RetourValide Then
			If FrmDArbo.RdbChoix0.Checked Then
				TxtFam0.Text = vgIdGroupe
				TxtFam1.Text = vgIdFamille
			Else
				If FrmDArbo.RdbChoix1.Checked Then
					TxtFam0.Text = "*"
					TxtFam1.Text = "*"
				Else
					TxtFam0.Text = ""
					TxtFam1.Text = ""
				End If
			End If
		End If
		
		FrmDArbo.Dispose()
		
		If RetourValide Then
			RemplirC1FGPieces()
		End If
	End Sub
	
	''' <summary>
	''' Same as CmdGrFam0 but through FrmDArboElem with SelectGroupe set; the filter fields take the
	''' dialog's two labels.
	''' </summary>
	Private Sub CmdGrFam1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdGrFam1.Click
		NumDElem = 6
		SelectGroupe = True
		Dim FrmElem As FrmDArboElem = New FrmDArboElem
		FrmElem.ShowDialog()
		If RetourValide Then
			TxtFam0.Text = FrmElem.LblChoix0.Text
			TxtFam1.Text = FrmElem.LblChoix1.Text
		End If
		FrmElem.Dispose()
		
		If RetourValide Then
			RemplirC1FGPieces()
		End If
	End Sub
	
	Private Sub C1FGLignes_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles C1FGLignes.DoubleClick
		' Double-clicking a line acts as the modify button.
		__TlbFonctions_0_Button1.PerformClick()
	End Sub
	
	Private Sub C1FGPieces_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles C1FGPieces.DoubleClick
		' Double-clicking a part adds it only for a state-0 repair.
		If iEtatRepa = 0 Then
			__TlbFonctions_1_Button1.PerformClick()
		End If
	End Sub
	
	Private Sub C1FGPieces_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseDown
		' A right click on the part grid, with a row selected, fills the shared values read by
		' vgMenuPiece and attaches that menu to the form; the current row is used, not the row
		' under the cursor.
		If e.Button = System.Windows.Forms.MouseButtons.Right And C1FGPieces.Row > 0 Then
			vgIdPiece_Info = C1FGPieces.Item(C1FGPieces.Row, 0)
			vgC1FGPrGrid = C1FGPieces
			vgTitrePrGrid = Me.Text
			Me.ContextMenuStrip = vgMenuPiece
		End If
	End Sub
	''' <summary>
	''' Stays empty in the shown code, so the early exit in txtIdPiece_Validated fires only when the
	''' field is empty, such as after it is cleared at the end of a lookup.
	''' </summary>
	Private strIdChoisi As String = ""
	Private Sub txtIdPiece_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIdPiece.KeyPress
		Dim KeyAscii As Short = Asc(e.KeyChar)
		
		' Enter moves focus to the part grid, which makes the text box raise Validated and run the
		' lookup.
		If KeyAscii = 13 Then
			C1FGPieces.Focus()
		End If
	End Sub
	''' <summary>
	''' Resolves the typed value first as a serial in uniques, then as a barcode, then as a part id;
	''' a part must have unicite 1 and a unit must have etat_u 0. The part is then shown,
	''' FrmChoixUniques lets the user pick one unit and FrmLigneRepa completes the line, which is
	''' added as by the add button.
	''' </summary>
	Private Sub txtIdPiece_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles txtIdPiece.Validated
		Dim rsId As DataSet
		Dim Ligne As Integer
		
		If txtIdPiece.Text = strIdChoisi Then Exit Sub
		
		OuvrirDataSet("select id_piece,etat_u from uniques where num_serie=" & FcStr(txtIdPiece.Text), rsId)
		
		If rsId.Tables(0).Rows.Count = 0 Then
			rsId.Dispose()
			OuvrirDataSet("select id_piece,unicite from pieces where cbarres=" & FcStr(txtIdPiece.Text), rsId)
			
			If rsId.Tables(0).Rows.Count = 0 Then
				rsId.Dispose()
				OuvrirDataSet("select id_piece,unicite from pieces where id_piece=" & FcStr(txtIdPiece.Text), rsId)
				If rsId.Tables(0).Rows.Count = 0 Then
					Obj_Res_SYP.Message(11, "")
					txtIdPiece.Text = ""
					Exit Sub
				End If
			End If
			
			' On the barcode or id path, column 1 is unicite; only value 1 is accepted.
			If rsId.Tables(0).Rows(0).Item(1) <> 1 Then
				Obj_Res_SYP.Message(642, "") 'PAS DE PIECE
				txtIdPiece.Text = ""
				Exit Sub
			End If
		Else
			' On the serial path, column 1 is etat_u; only 0 is accepted.
			If rsId.Tables(0).Rows(0).Item(1) <> 0 Then
				Obj_Res_SYP.Message(621, "") 'CE NO SERIE N'EST PAS DISPONIBLE
				txtIdPiece.Text = ""
				Exit Sub
			End If
		End If
		
		vgIdPiece = rsId.Tables(0).Rows(0).Item(0)
		rsId.Dispose()
		
		AffichePieceChoisie()
		
		' Shared settings read by FrmChoixUniques: one unit, unit state 1, date control mode 2,
		' and the repair's return and departure dates.
		vgQteUniques = 1
		vgEtatUniquesChoisis = 1
		vgControleDateMvtUnique = 2
		vgDateRetMvt = vlDateRetDem
		vgDateDepMvt = vlDateDepDem
		Dim FrmUNI As FrmChoixUniques
		Dim sEtatAvant As String
		
		Dim iCmpt As Integer
		
		FrmUNI = New FrmChoixUniques
		FrmUNI.Prechargement()
		If FrmUNI.C1FGUniques.Rows.Count > 1 Then
			
			' Searches unit column 1 from row 1 without case sensitivity for the typed text, so a
			' scanned serial comes up already ticked; a part id or barcode usually matches no row.
			Ligne = FrmUNI.C1FGUniques.FindRow(txtIdPiece.Text, 1, 1, False)
			If Ligne > 0 Then
				FrmUNI.C1FGUniques.Item(Ligne, 0) = True
				FrmUNI.C1FGUniques.Row = Ligne
				FrmUNI.C1FGUniques.ShowCell(Ligne, 1)
			End If
		End If
		FrmUNI.ShowDialog()
		If RetourValide Then
			
			Dim OBJ_REPA As FrmLigneRepa
			
			OBJ_REPA = New FrmLigneRepa
			'*** Prechargement ***
			OBJ_REPA.Prechargement()
			OBJ_REPA.TxtPieces6.Text = AfficheDate(0, vlDateRetDem)
			'NumSerie
			iCmpt = 1
			' Stops at the first ticked unit in column 0; the loop expects at least one row to be
			' ticked after validation.
			While FrmUNI.C1FGUniques.Item(iCmpt, 0) <> True
				iCmpt = iCmpt + 1
			End While
			OBJ_REPA.TxtPieces2.Text = FrmUNI.C1FGUniques.Item(iCmpt, 1)
			OBJ_REPA.TxtPieces3.Text = FrmUNI.C1FGUniques.Item(iCmpt, 2)
			
			
			
			' A serial already on a state-0 line of any repair gets message 336, and the serial
			' and config fields are cleared; otherwise the before state is pre-filled from the
			' unit's id_etat, or index 0 when that is null.
			OuvrirDataSet("select id_repa from lignes_repa where etat=0 and id_piece=" & FcStr(vgIdPiece) & " and numserie=" & FcStr(FrmUNI.C1FGUniques.Item(iCmpt, 1)), rsId)
			If rsId.Tables(0).Rows.Count = 0 Then
				rsId.Dispose()
				OuvrirDataSet("select id_etat from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(FrmUNI.C1FGUniques.Item(iCmpt, 1)), rsId)
				
				' Rows(0) expects the unit to exist in uniques for the part and serial.
				If IsDBNull(rsId.Tables(0).Rows(0).Item(0)) Then
					OBJ_REPA.CboEtat.SelectedIndex = 0
				Else
					OBJ_REPA.CboEtat.Text = rsId.Tables(0).Rows(0).Item(0)
				End If
			Else
				Obj_Res_SYP.Message(336, "")
				OBJ_REPA.TxtPieces2.Text = ""
				OBJ_REPA.TxtPieces3.Text = ""
			End If
			rsId.Dispose()
			OBJ_REPA.ShowDialog()
			
			If RetourValide Then
				'*** Insertion nouvelle ligne ***
				OuvrirDataSet("select nl_repa from lignes_repa where id_repa=" & FcStr(vgIdRepa) & " and numserie=" & FcStr(OBJ_REPA.TxtPieces2.Text), rsId)
				
				If rsId.Tables(0).Rows.Count = 0 Then
					If OBJ_REPA.CboEtat.SelectedIndex = 0 Then
						' sEtatAvant holds the before-state text here, as vIEtat does in the add
						' button, and goes to the database as null when empty.
						sEtatAvant = ""
					Else
						sEtatAvant = OBJ_REPA.CboEtat.Text
					End If
					
					Ligne = ProchainNumLigne()
					C1FGLignes.AddItem(Ligne & Chr(9) & LireChaine(455) & Chr(9) & vgIdPiece & Chr(9) & OBJ_REPA.TxtPieces1.Text & Chr(9) & OBJ_REPA.TxtPieces2.Text & Chr(9) & OBJ_REPA.TxtPieces3.Text & Chr(9) & OBJ_REPA.TxtPieces5.Text & Chr(9) & OBJ_REPA.TxtPieces6.Text & Chr(9) & Chr(9) & Chr(9) & sEtatAvant & Chr(9) & Chr(9) & OBJ_REPA.TxtPieces8.Text & Chr(9) & Chr(9) & OBJ_REPA.TxtPieces9.Text)
					C1FGLignes.Item(C1FGLignes.Rows.Count - 1, 13) = OBJ_REPA.TxtPieces7.Text
					C1FGLignes.AutoSizeCols()
					C1FGLignes.Row = C1FGLignes.Rows.Count - 1
					C1FGLignes.ShowCell(C1FGLignes.Row, 0)
					
					If sEtatAvant = "" Then
						sEtatAvant = "null"
					Else
						sEtatAvant = FcStr(sEtatAvant)
					End If
					
					' Same positional insert as in the add button, using the line number shared
					' with the grid row.
					ExecuteSQL("insert into lignes_repa values(" & FcStr(vgIdRepa) & "," & Ligne & "," & FcStr(vgIdPiece) & "," & sEtatAvant & "," & "null," & FcStr(OBJ_REPA.TxtPieces5.Text) & "," & "0,null," & FcDate(1, OBJ_REPA.TxtPieces6.Text) & "," & "null," & FcStr(OBJ_REPA.TxtPieces7.Text) & "," & "null," & FcStr(OBJ_REPA.TxtPieces2.Text) & "," & FcStr(OBJ_REPA.TxtPieces3.Text) & "," & FcNum(OBJ_REPA.TxtPieces8.Text) & "," & FcStr(OBJ_REPA.TxtPieces9.Text) & ")")
				Else
					Obj_Res_SYP.Message(397, "")
				End If
				rsId.Dispose()
			End If
			OBJ_REPA.Dispose()
		End If
		FrmUNI.Dispose()
		
		' Both are cleared so the field is ready for the next scan and an empty field skips the
		' next lookup.
		strIdChoisi = ""
		txtIdPiece.Text = ""
		
	End Sub
End Class
