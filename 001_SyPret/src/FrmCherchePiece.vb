' Lets the user pick a part from a filtered list and, optionally, one of its individual units,
' then hands the choice back through shared globals. The filter controls all lead to
' RemplirGrPieces, which builds a SQL where clause and refills C1FGPieces. When ChkUniques is
' checked, AfficheUniques lists the units of the current part row in C1FGUniques.
' vBoolPasDeChoixUnique records whether a unit row was clicked since the last refill.
' SortieAvecChoix copies the current rows into vgIdPiece, vgDesignPiece, vgNS and RetourValide,
' then closes the dialog with DialogResult.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports ObjNet_API_SyPret.ClRSyP

Friend Class FrmCherchePiece
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Built in the Load handler and applied by AfficheUniques to unit rows whose column 6 is 0. It
	''' draws them in red on light yellow.
	''' </summary>
	Private inutileStyle As C1.Win.C1FlexGrid.CellStyle
	''' <summary>
	''' Scratch range, reused for each styled unit row.
	''' </summary>
	Dim rg As C1.Win.C1FlexGrid.CellRange
	''' <summary>
	''' Reset to True by every refill of either grid. Only ChoixUnique sets it to False, and only
	''' when the unit grid has data rows. The OK button reads it to decide whether a serial number
	''' is returned.
	''' </summary>
	Private vBoolPasDeChoixUnique As Boolean

	''' <summary>
	''' Three outcomes come from the tree dialog. RdbChoix0 copies the group and family ids from the
	''' globals. RdbChoix1 sets both boxes to "*", which means no family filter. Any other choice
	''' empties both boxes, which selects parts with a null group. The grid is refilled only when
	''' the dialog returned RetourValide.
	''' </summary>
	Private Sub CmdFam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFam.Click

		Dim ChoixArb As FrmChoixDArbo

		NumDElem = 6
		ChoixArb = New FrmChoixDArbo
		ChoixArb.ShowDialog()
		If RetourValide Then
			If ChoixArb.RdbChoix0.Checked Then
				TxtFam0.Text = vgIdGroupe
				TxtFam1.Text = vgIdFamille
			Else
				If ChoixArb.RdbChoix1.Checked Then
					TxtFam0.Text = "*"
					TxtFam1.Text = "*"
				Else
					TxtFam0.Text = ""
					TxtFam1.Text = ""

				End If
			End If
		End If
		ChoixArb.Dispose()
		ChoixArb.Dispose()
		If RetourValide Then

			'MODIF 06 12 2005
			RemplirGrPieces()

		End If

	End Sub

	''' <summary>
	''' With no unit clicked since the last refill, only the part is returned and vgNS is cleared.
	''' </summary>
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click

		'Clic bouton O.k.

		If vBoolPasDeChoixUnique Then
			SortieAvecChoix(0)
		Else
			SortieAvecChoix(1)
		End If

	End Sub

	''' <summary>
	''' Row 0 is the header, so a result is set only when a data row is current. With iValeur 1 the
	''' serial comes from column 0 of the current unit row. In every case the dialog closes with OK,
	''' so callers must test RetourValide.
	''' </summary>
	Private Sub SortieAvecChoix(ByVal iValeur As Short)

		If C1FGPieces.Row > 0 Then

			vgIdPiece = CStr(C1FGPieces(C1FGPieces.Row, 0))
			vgDesignPiece = C1FGPieces(C1FGPieces.Row, 1)
			If iValeur = 0 Then
				vgNS = ""
			Else
				vgNS = CStr(C1FGUniques(C1FGUniques.Row, 0))
			End If

			RetourValide = True

		Else
			RetourValide = False
		End If

		' The dialog ends (hidden, not disposed) by DialogResult in every case: a modal window
		' only hidden leaves the other windows disabled under Mono. Results travel through
		' RetourValide and the shared vg values.
		Me.DialogResult = DialogResult.OK

	End Sub

	''' <summary>
	''' Both combos are filled before the first RemplirGrPieces call because that method reads their
	''' SelectedIndex and Text. The captions are set in the same column order that the fill routines
	''' use.
	''' </summary>
	Private Sub FrmCherchePiece_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)

		Me.Text = LireChaine(295)
		LblFiltre0.Text = strTabVocab(7)
		LblFiltre1.Text = LireChaine(36)
		LblFiltre2.Text = LireChaine(104)
		LblFiltre3.Text = LireChaine(511)
		LblFiltre4.Text = LireChaine(296)
		ChkUniques.Text = LireChaine(898)
		RdbFiltre0.Text = strTabVocab(11)
		RdbFiltre1.Text = LireChaine(29)
		RdbFiltre2.Text = LireChaine(35)
		RdbFiltre3.Text = LireChaine(300)
		RdbFiltre4.Text = strTabVocab(12)
		RdbFiltre5.Text = strTabVocab(13)

		RdbSup0.Text = LireChaine(297)
		RdbSup1.Text = LireChaine(298)
		RdbSup2.Text = LireChaine(299)

		C1FGPieces.Cols(0).Caption = strTabVocab(11)
		C1FGPieces.Cols(1).Caption = LireChaine(29)
		C1FGPieces.Cols(2).Caption = LireChaine(121)
		C1FGPieces.Cols(3).Caption = LireChaine(35)
		C1FGPieces.Cols(4).Caption = LireChaine(300)
		C1FGPieces.Cols(5).Caption = LireChaine(44)

		Init_C1FG(C1FGPieces, 1)

		' "*" in both boxes makes RemplirGrPieces apply no family filter on the first fill.
		TxtFam0.Text = "*"
		TxtFam1.Text = "*"

		'MODIF 02/07/04
		RemplirC1Combo(C1Cbo_Marque, LireChaine(36), "marques", 2, LireChaine(28) & _
				";" & LireChaine(29), "id_marque,lib_marque", "", "id_marque", False, True, False, False)

		RemplirC1Combo(C1Cbo_Fourni, LireChaine(104), "tiers", 2, LireChaine(28) & _
				";" & LireChaine(88), "id_tiers,nom_tiers", "where fourni = 1", "id_tiers", False, True, False, False)

		'FIN MODIF 02/07/04

		RemplirC1Combo(C1Cbo_Referent, LireChaine(511), "intervenants", 3,
						LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142),
						"idinterv,nominterv,printerv",
						"where present=1", "idinterv", False, True, False, False)

		RemplirGrPieces()

		C1FGUniques.Cols(0).Caption = strTabVocab(12)
		C1FGUniques.Cols(1).Caption = strTabVocab(13)
		C1FGUniques.Cols(2).Caption = LireChaine(33)
		C1FGUniques.Cols(3).Caption = LireChaine(226)
		C1FGUniques.Cols(4).Caption = LireChaine(398)
		C1FGUniques.Cols(5).Caption = strTabVocab(2)
		C1FGUniques.Cols(6).Caption = strTabVocab(3)

		C1FGUniques.Cols(7).Caption = LireChaine(511)
		C1FGUniques.Cols(8).Caption = LireChaine(681)
		C1FGUniques.Cols(9).Caption = LireChaine(876)
		C1FGUniques.Cols(10).Caption = LireChaine(172)
		C1FGUniques.Cols(11).Caption = LireChaine(877)
		C1FGUniques.Cols(12).Caption = LireChaine(12)
		C1FGUniques.Cols(13).Caption = LireChaine(14)

		Init_C1FG(C1FGUniques, 1)


		'MODIF 04 12 2005

		C1FGUniques.Cols(0).TextAlign = TextAlignEnum.LeftCenter
		C1FGUniques.Cols(1).TextAlign = TextAlignEnum.LeftCenter
		C1FGUniques.Cols(2).TextAlign = TextAlignEnum.LeftCenter
		C1FGUniques.Cols(3).TextAlign = TextAlignEnum.LeftCenter
		C1FGUniques.Cols(4).TextAlign = TextAlignEnum.LeftCenter
		C1FGUniques.Cols(5).TextAlign = TextAlignEnum.LeftCenter
		C1FGUniques.Cols(6).TextAlign = TextAlignEnum.LeftCenter
		C1FGUniques.Cols(7).TextAlign = TextAlignEnum.LeftCenter
		C1FGUniques.Cols(8).TextAlign = TextAlignEnum.CenterCenter
		C1FGUniques.Cols(9).TextAlign = TextAlignEnum.CenterCenter
		C1FGUniques.Cols(10).TextAlign = TextAlignEnum.LeftCenter
		C1FGUniques.Cols(11).TextAlign = TextAlignEnum.CenterCenter

		'FIN MODIF 02/07/04

		inutileStyle = C1FGUniques.Styles(CellStyleEnum.FirstCustomStyle)
		inutileStyle.Name = "inutileStyle"
		inutileStyle.ForeColor = Color.Red
		inutileStyle.BackColor = Color.LightYellow

	End Sub

	''' <summary>
	''' Builds two parts separately. Crit is a where clause on parts, with terms joined by " and ".
	''' CritCata is either a subquery on uniques or a text match. How they merge depends on whether
	''' a supplier is chosen. Example: family box "3", sub-family "*", a brand chosen and no text
	''' gives "where id_grfp=… and  id_marque=…".
	''' </summary>
	Private Sub RemplirGrPieces()

		Dim RsP As DataSet
		Dim CritCata As String
		Dim Crit As String

		Cursor.Current = Cursors.WaitCursor
		Crit = ""
		CritCata = ""

		'Choix famille
		If TxtFam0.Text = "*" Then
			'Pas de filtre de famille
		Else
			If TxtFam1.Text <> "*" Then
				'Sous famille connue
				Crit = "where id_grfp=" & FcStr(TxtFam0.Text) & " and id_fp=" & FcStr(TxtFam1.Text)
			Else
				If TxtFam0.Text <> "" Then
					'Seulement groupe connu
					Crit = "where id_grfp=" & FcStr(TxtFam0.Text)
				Else
					'Pas de groupe connu
					Crit = "where id_grfp is null"
				End If
			End If
		End If

		' Index 0 and -1 both count as no brand. The same rule holds for the referent and supplier
		' combos below.
		If C1Cbo_Marque.SelectedIndex > 0 Then
			'Une marque est choisie
			If Crit = "" Then
				Crit = "where "
			Else
				Crit = Crit & " and "
			End If
			Crit = Crit & " id_marque=" & FcStr(C1Cbo_Marque.Text)
		End If
		' For unique parts, the referent is matched through a subquery on uniques, and only when
		' there is no search text. In that case the text branch below builds its own subquery that
		' already includes the referent. Without ChkUniques, the referent is compared as a column
		' of the part query itself.
		If ChkUniques.Checked Then
			If Crit = "" Then
				Crit = "where "
			Else
				Crit = Crit & " and "
			End If
			Crit = Crit & " unicite=1"
			If TxtChamp.Text = "" Then
				'pas de choix de N/S
				If C1Cbo_Referent.SelectedIndex > 0 Then
					CritCata = " pieces.id_piece in (select id_piece from uniques where idinterv= " _
									& FcStr(C1Cbo_Referent.Text) & ")"
				End If
			End If
		Else
			'modif du 27 06 2005
			'le filtre sur le référent n'a d'intérêt que si on
			'cherche les pièces uniques

			If C1Cbo_Referent.SelectedIndex > 0 Then
				If Crit = "" Then
					Crit = "where "
				Else
					Crit = Crit & " and "
				End If
				Crit = Crit & " idinterv=" & FcStr(C1Cbo_Referent.Text)
			End If

		End If
		' RdbFiltre4 searches serial numbers and RdbFiltre5 searches configurations inside a
		' uniques subquery. The other filters search part columns. Match mode: RdbSup0 means
		' "contains", RdbSup1 means "starts with", anything else means "ends with". Example: "AB"
		' with RdbSup1 becomes FcStr("AB%").
		If TxtChamp.Text <> "" Then

			If RdbFiltre4.Checked Or RdbFiltre5.Checked Then
				CritCata = " pieces.id_piece in (select id_piece from uniques where "
				If C1Cbo_Referent.SelectedIndex > 0 Then
					CritCata = CritCata & "idinterv= " _
									 & FcStr(C1Cbo_Referent.Text) & " and "
				End If

				If RdbFiltre4.Checked Then
					CritCata = CritCata & "num_serie"
				Else
					CritCata = CritCata & "configuration"
				End If
				CritCata = CritCata & " like "
				If RdbSup0.Checked Then
					'Sous chaîne
					CritCata = CritCata & FcStr("%" & TxtChamp.Text & "%")

				ElseIf RdbSup1.Checked Then
					'Début chaine
					CritCata = CritCata & FcStr(TxtChamp.Text & "%")

				Else
					'Fin de chaîne
					CritCata = CritCata & FcStr("%" & TxtChamp.Text)
				End If
				CritCata = CritCata + ") "

			Else
				' The referent subquery is put in front and ends with " and ", so the field test
				' that follows joins onto it.
				If ChkUniques.Checked Then
					If C1Cbo_Referent.SelectedIndex > 0 Then

						CritCata = " pieces.id_piece in (select id_piece from uniques where idinterv= " _
										& FcStr(C1Cbo_Referent.Text) & ") and "
					End If
				End If

				If RdbFiltre0.Checked Then
					'Filtre sur code
					CritCata = CritCata & "pieces.id_piece"
				Else
					If RdbFiltre1.Checked Then
						CritCata = CritCata & "des_piece"
					Else
						If RdbFiltre2.Checked Then
							CritCata = CritCata & "ref_fab"
						Else
							CritCata = CritCata & "ref_tiers"
						End If
					End If
				End If
				CritCata = CritCata & " like "
				If RdbSup0.Checked Then
					'Sous chaîne
					CritCata = CritCata & FcStr("%" & TxtChamp.Text & "%")
				Else
					If RdbSup1.Checked Then
						'Début chaine
						CritCata = CritCata & FcStr(TxtChamp.Text & "%")
					Else
						'Fin de chaîne
						CritCata = CritCata & FcStr("%" & TxtChamp.Text)
					End If
				End If

				'MODIF 02 07 2004
				If RdbFiltre3.Checked And (C1Cbo_Fourni.SelectedIndex = 0 Or C1Cbo_Fourni.SelectedIndex = -1) Then
					'Sinon, on ne peut pas trier sur le ref fournisseur
					CritCata = ""
					If ChkUniques.Checked And C1Cbo_Referent.SelectedIndex > 0 Then
						CritCata = " pieces.id_piece in (select id_piece from uniques where idinterv= " _
										& FcStr(C1Cbo_Referent.Text) & ")"
					End If
				End If
			End If
		End If


		' A supplier joins catalogues and shows column 4, where ref_tiers appears. Here CritCata
		' is always added to Crit.
		If C1Cbo_Fourni.SelectedIndex > 0 Then
			If Crit = "" Then
				Crit = "where "
			Else
				Crit = Crit & " and "
			End If
			Crit = Crit & " pieces.id_piece=catalogues.id_piece and id_tiers=" & FcStr(C1Cbo_Fourni.Text)
			If CritCata <> "" Then
				Crit = Crit & " and " & CritCata
			End If
			C1FGPieces.Cols(4).Visible = True
			OuvrirDataSet("select pieces.id_piece,pieces.des_piece,cbarres,pieces.ref_fab,catalogues.ref_tiers,pieces.f_image from pieces,catalogues " _
						  & Crit & " order by pieces.id_piece", RsP)
			RemplirC1FG_DS(C1FGPieces, RsP, 1, 0, 5, (New Short() {0, 1, 2, 3, 4, 5}), (New Char() {"T"c, "T"c, "T"c, "T"c, "T"c, "T"c}), True)
		Else
			' This query returns five fields. Its index list reuses 0 at position four, the column
			' hidden just above, and sends field 4 (f_image) to column 5.
			C1FGPieces.Cols(4).Visible = False
			If CritCata <> "" Then
				If Crit = "" Then
					Crit = "where " & CritCata
				Else
					Crit = Crit & " and " & CritCata
				End If
			End If
			OuvrirDataSet("select id_piece,des_piece,cbarres,ref_fab,f_image from pieces " _
				  & Crit & " order by id_piece", RsP)
			RemplirC1FG_DS(C1FGPieces, RsP, 1, 0, 5, (New Short() {0, 1, 2, 3, 0, 4}), (New Char() {"T"c, "T"c, "T"c, "T"c, "T"c, "T"c}), True)
		End If

		RsP.Dispose()

		' Row 1 is made current so AfficheUniques reads the first part. An empty result clears the
		' unit grid down to its header.
		If C1FGPieces.Rows.Count > 1 Then
			C1FGPieces.Row = 1
			If ChkUniques.Checked Then
				AfficheUniques()
			End If
		Else
			C1FGUniques.Rows.Count = 1
		End If

		' An earlier unit click must not carry over to a list it no longer belongs to.
		vBoolPasDeChoixUnique = True
		Cursor.Current = Cursors.Default

	End Sub

	''' <summary>
	''' Clears the unit grid, then loads the units of the current part. It applies the same referent
	''' filter and serial or configuration text filter as RemplirGrPieces. Fields are read by
	''' position from "select *", so the code depends on the column order of uniques. Redraw stays
	''' off during the load.
	''' </summary>
	Private Sub AfficheUniques()

		Dim Rs2 As DataSet
		Dim i As Integer
		Dim CritUni As String
		Dim Descr As String

		CritUni = ""

		C1FGUniques.Rows.Count = 1
		vBoolPasDeChoixUnique = True

		If C1FGPieces.Rows.Count > 1 Then
			C1FGUniques.Redraw = False
			If C1Cbo_Referent.SelectedIndex > 0 Then
				CritUni = " and idinterv=" & FcStr(C1Cbo_Referent.Text)
			End If
			If TxtChamp.Text <> "" Then
				If RdbFiltre4.Checked Or RdbFiltre5.Checked Then
					'MODIF 13 07 2005
					If RdbFiltre4.Checked Then
						CritUni = CritUni & " and num_serie like "
					Else
						CritUni = CritUni & " and configuration like "
					End If
					If RdbSup0.Checked Then
						'Sous chaîne
						CritUni = CritUni & FcStr("%" & TxtChamp.Text & "%")
					Else
						If RdbSup1.Checked Then
							'Début chaine
							CritUni = CritUni & FcStr(TxtChamp.Text & "%")
						Else
							'Fin de chaîne
							CritUni = CritUni & FcStr("%" & TxtChamp.Text)
						End If
					End If
				End If
			End If
			OuvrirDataSet("select * from uniques where id_piece=" & FcStr(C1FGPieces(C1FGPieces.Row, 0)) & CritUni _
				& " order by num_serie", Rs2)

			If Rs2.Tables(0).Rows.Count > 0 Then
				For i = 0 To (Rs2.Tables(0).Rows.Count - 1)

					' Maps state codes 0 to 3 in field 13 to the matching state labels.
					Select Case Rs2.Tables(0).Rows(i).Item(13)
						Case 0
							Descr = vgStrEtatDispo
						Case 1
							Descr = vgstrEtatEnPret
						Case 2
							Descr = vgstrEtatEnRepa
						Case 3
							Descr = vgstrEtatEnVerif
					End Select

					C1FGUniques.AddItem(Rs2.Tables(0).Rows(i).Item(1) & vbTab & Rs2.Tables(0).Rows(i).Item(5) & vbTab & Rs2.Tables(0).Rows(i).Item(2) _
						& vbTab & Descr & vbTab & Rs2.Tables(0).Rows(i).Item(8) & vbTab & Rs2.Tables(0).Rows(i).Item(3) & vbTab & Rs2.Tables(0).Rows(i).Item(4) & vbTab _
						& Rs2.Tables(0).Rows(i).Item(20) & vbTab & AfficheDate(0, Rs2.Tables(0).Rows(i).Item(10)) & vbTab & AfficheDate(0, Rs2.Tables(0).Rows(i).Item(7)) & vbTab _
						& Rs2.Tables(0).Rows(i).Item(16) & vbTab & AfficheDate(0, Rs2.Tables(0).Rows(i).Item(18)))

					' Field 6 equal to 0 paints grid columns 0 to 11 of the row just added with
					' inutileStyle.
					If Rs2.Tables(0).Rows(i).Item(6) = 0 Then
						'Rebut, couleur de fond particulière
						rg = C1FGUniques.GetCellRange(C1FGUniques.Rows.Count - 1, 0, C1FGUniques.Rows.Count - 1, 11)
						rg.Style = inutileStyle
					End If

					' A date in field 18 that is before today marks columns 9 to 11 with the
					' Subtotal1 style.
					If IsDate(Rs2.Tables(0).Rows(i).Item(18)) Then
						If Rs2.Tables(0).Rows(i).Item(18) < Today Then
							rg = C1FGUniques.GetCellRange(C1FGUniques.Rows.Count - 1, 9, C1FGUniques.Rows.Count - 1, 11)
							rg.Style = C1FGUniques.Styles(CellStyleEnum.Subtotal1)
						End If
					End If

					' Field 17 equal to 0 blanks column 11, which had shown the date from field
					' 18.
					If Not IsDBNull(Rs2.Tables(0).Rows(i).Item(17)) Then
						If Rs2.Tables(0).Rows(i).Item(17) = 0 Then
							'Affiche que c'est à prêter
							C1FGUniques(C1FGUniques.Rows.Count - 1, 11) = ""
						End If
					End If

					' Field 22 equal to 1 ticks column 12 and shows the date from field 23 in
					' column 13. Any other value clears both.
					If Rs2.Tables(0).Rows(i).Item(22) = 1 Then
						C1FGUniques(C1FGUniques.Rows.Count - 1, 12) = True
						C1FGUniques(C1FGUniques.Rows.Count - 1, 13) = AfficheDate(0, Rs2.Tables(0).Rows(i).Item(23))
					Else
						C1FGUniques(C1FGUniques.Rows.Count - 1, 12) = False
						C1FGUniques(C1FGUniques.Rows.Count - 1, 13) = ""
					End If
				Next i
				C1FGUniques.AutoSizeCols()
			End If
			Rs2.Dispose()
			C1FGUniques.Redraw = True
		End If
	End Sub


	''' <summary>
	''' Option Strict Off lets Checked be read late-bound on the sender. The refill runs only for
	''' the button that ends up checked.
	''' </summary>
	Private Sub RdbFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
		RdbFiltre3.Click, RdbFiltre2.Click, RdbFiltre1.Click, RdbFiltre0.Click, RdbFiltre4.Click, RdbFiltre5.Click

		'MODIF 06 12 2005

		If eventSender.Checked Then RemplirGrPieces()

	End Sub

	Private Sub RdbSup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
		RdbSup2.Click, RdbSup1.Click, RdbSup0.Click

		'MODIF 06 12 2005

		If eventSender.Checked Then RemplirGrPieces()

	End Sub

	''' <summary>
	''' The buttons stay disabled while the search box has focus. TxtChamp_Leave refills the grid
	''' and then enables them again, so the dialog cannot close on a list built from the old text.
	''' </summary>
	Private Sub TxtChamp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtChamp.GotFocus
		'30 09 2010

		CmdVA0.Enabled = False
		CmdVA1.Enabled = False

	End Sub

	''' <summary>
	''' Enter is swallowed and moves focus to the parts grid. That raises Leave, which refills the
	''' list.
	''' </summary>
	Private Sub TxtChamp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtChamp.KeyPress

		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If KeyAscii = 13 Then
			KeyAscii = 0
			C1FGPieces.Select()
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If

	End Sub

	Private Sub TxtChamp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtChamp.Leave

		'MODIF 06 12 2005
		RemplirGrPieces()

		'MODIF 30 09 2010

		CmdVA0.Enabled = True
		CmdVA1.Enabled = True

	End Sub

	''' <summary>
	''' Closing a combo moves focus to the grid. The LostFocus handler below then refills the list.
	''' </summary>
	Private Sub C1Cbo_Close(ByVal sender As Object, ByVal e As System.EventArgs) _
		Handles C1Cbo_Referent.Close, C1Cbo_Marque.Close, C1Cbo_Fourni.Close

		C1FGPieces.Select()

	End Sub

	Private Sub C1Cbo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
		Handles C1Cbo_Referent.LostFocus, C1Cbo_Marque.LostFocus, C1Cbo_Fourni.LostFocus

		RemplirGrPieces()

	End Sub

	''' <summary>
	''' Cancel clears RetourValide, so callers ignore the vg values.
	''' </summary>
	Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
		'MODIF 21 02 2013

		RetourValide = False
		Me.DialogResult = DialogResult.Cancel

	End Sub


	''' <summary>
	''' Sorting, clicking or a key in the parts grid can change the current part, so its unit list
	''' is reloaded.
	''' </summary>
	Private Sub C1FGPieces_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles C1FGPieces.AfterSort
		If ChkUniques.Checked Then AfficheUniques()
	End Sub

	Private Sub C1FGPieces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.Click
		If ChkUniques.Checked Then AfficheUniques()
	End Sub

	''' <summary>
	''' A double-click returns the part without a serial number.
	''' </summary>
	Private Sub C1FGPieces_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.DoubleClick
		'MODIF 15 01 2013

		If C1FGPieces.Rows.Count > 1 Then SortieAvecChoix(0)

	End Sub

	Private Sub C1FGPieces_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FGPieces.KeyUp
		If ChkUniques.Checked Then AfficheUniques()
	End Sub

	''' <summary>
	''' Serial and configuration search only make sense for unique parts. Unchecking falls back to
	''' RdbFiltre0 so the search text does not target uniques fields. The parts grid shrinks to 260
	''' to share the space with the unit grid and grows back to 412.
	''' </summary>
	Private Sub ChkUniques_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkUniques.CheckedChanged
		'MODIF 07 07 2013
		'si c'est cochée
		If ChkUniques.Checked Then
			RdbFiltre4.Enabled = True
			RdbFiltre5.Enabled = True
			C1FGPieces.Height = 260
			C1FGUniques.Visible = True
		Else 'Décoché
			C1FGUniques.Visible = False
			C1FGUniques.Rows.Count = 1
			C1FGPieces.Height = 412
			RdbFiltre4.Enabled = False
			RdbFiltre5.Enabled = False

			If RdbFiltre4.Checked Or RdbFiltre5.Checked Then RdbFiltre0.Checked = True
		End If

		RemplirGrPieces()
	End Sub

	''' <summary>
	''' A double-click on a unit returns the part and that unit's serial number.
	''' </summary>
	Private Sub C1FGUniques_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGUniques.DoubleClick
		If C1FGUniques.Rows.Count > 1 Then SortieAvecChoix(1)
	End Sub

	''' <summary>
	''' A click or key only counts as a unit choice when the grid has data rows.
	''' </summary>
	Private Sub ChoixUnique() Handles C1FGUniques.Click, C1FGUniques.KeyUp

		If C1FGUniques.Rows.Count > 1 Then
			vBoolPasDeChoixUnique = False
		End If
	End Sub

	''' <summary>
	''' A right-click on a data row stores the part id, the grid and the form title in globals, then
	''' attaches vgMenuPiece as the form's context menu.
	''' </summary>
	Private Sub C1FGPieces_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseDown

		If e.Button = Windows.Forms.MouseButtons.Right And C1FGPieces.Row > 0 Then
			vgIdPiece_Info = C1FGPieces(C1FGPieces.Row, 0)
			vgC1FGPrGrid = C1FGPieces
			vgTitrePrGrid = Me.Text
			Me.ContextMenuStrip = vgMenuPiece
		End If

	End Sub
End Class
