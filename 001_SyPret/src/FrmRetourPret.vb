' Lets the user record the return of the lines of one loan, identified by the globals vgNumPret
' and vgIdElem. On load, the grid is filled from lignes_prets joined with pieces, one row per
' line. Every action that writes to the database then calls RemplirVsFLignes again, so the grid
' shows the new state. The bulk returns (all lines, or only the checked lines) walk the loan's
' adr_bs rows and hand each quantity back through RetourStockAdrBS. The single-line return instead
' opens FrmRetourLignePret and applies a complete, partial or serial-number return, with stock
' moves inside one transaction.
Option Strict Off
Option Explicit On
Friend Class FrmRetourPret
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Captions come from LireChaine and strTabVocab. Alignments are applied after Init_C1FG, and
	''' the grid is filled last.
	''' </summary>
	Private Sub FrmRetourPret_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Obj_Res_SYP.InitToolStrip(TlbLignes, 2, New Short() {0, 1}, New Short() {27}, New Short() {22})
		Obj_Res_SYP.InitToolStrip(TlbFonctions, 3, New Short() {0, 2, 4}, New Short() {83, 85, 39}, New Short() {392, 399, 213})
		
		Me.Text = LireChaine(390)
		
		' Column 0 holds the check mark. Columns 1 to 16 match, in order, the fields appended by
		' RemplirVsFLignes: line number, state text, piece id, designation, three quantities,
		' serial and configuration numbers, object, three dates, states before and after, and
		' return comment.
		C1FGLignes.Cols(1).Caption = LireChaine(320)
		C1FGLignes.Cols(2).Caption = LireChaine(33)
		C1FGLignes.Cols(3).Caption = strTabVocab(11)
		C1FGLignes.Cols(4).Caption = LireChaine(29)
		C1FGLignes.Cols(5).Caption = LireChaine(760)
		C1FGLignes.Cols(6).Caption = LireChaine(177)
		C1FGLignes.Cols(7).Caption = LireChaine(388)
		C1FGLignes.Cols(8).Caption = strTabVocab(12)
		C1FGLignes.Cols(9).Caption = strTabVocab(13)
		C1FGLignes.Cols(10).Caption = LireChaine(314)
		C1FGLignes.Cols(11).Caption = LireChaine(128)
		C1FGLignes.Cols(12).Caption = LireChaine(192)
		C1FGLignes.Cols(13).Caption = LireChaine(180)
		C1FGLignes.Cols(14).Caption = LireChaine(669)
		C1FGLignes.Cols(15).Caption = LireChaine(670)
		C1FGLignes.Cols(16).Caption = LireChaine(394)
		
		Init_C1FG(C1FGLignes, 1)
		
		' The line number and the three quantity columns are right-aligned, the three date columns
		' are centered, and the text columns are left-aligned.
		C1FGLignes.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
		C1FGLignes.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGLignes.Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGLignes.Cols(4).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGLignes.Cols(5).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
		C1FGLignes.Cols(6).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
		C1FGLignes.Cols(7).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
		C1FGLignes.Cols(8).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGLignes.Cols(9).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGLignes.Cols(10).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGLignes.Cols(11).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
		C1FGLignes.Cols(12).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
		C1FGLignes.Cols(13).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
		C1FGLignes.Cols(14).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGLignes.Cols(15).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGLignes.Cols(16).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		
		
		RemplirVsFLignes()
		
	End Sub
	
	''' <summary>
	''' Rebuilds the grid for the current loan from the database, which also drops every check mark.
	''' It is called on load and after each return action.
	''' </summary>
	Private Sub RemplirVsFLignes()
		
		Dim nligne As Integer
		Dim rsql As DataSet
		Dim strEtat As String
		
		' Keeping only row 0 leaves the header and removes every data row.
		C1FGLignes.Rows.Count = 1
		
		' The join on pieces supplies des_piece. Ordering by nl_pr keeps rows in the same order
		' between refills, which the single-line return relies on to reselect its row.
		OuvrirDataSet("select nl_pr,etat,lignes_prets.id_piece,des_piece,qte_pr,qs_pr,qretour,numserie,numconfig,objet," & "dr_pr_dem,dd_pr_reel,dr_pr_reel,id_etat_av,id_etat_apr,comret" & " from lignes_prets,pieces" & " where num_pr= " & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and lignes_prets.id_piece=pieces.id_piece" & " order by nl_pr",  rSql)
		
		For nligne = 0 To rSql.Tables(0).Rows.Count - 1
			
			strEtat = ""
			
			' The etat column becomes display text: 0, 1 and 2 each map to a resource string, and
			' any other value leaves the cell blank. Other handlers compare this text, not the
			' number, to decide what a line allows.
			Select Case rSql.Tables(0).Rows(nligne).Item(1)
				Case 0
					strEtat = LireChaine(455)
				Case 1
					strEtat = LireChaine(159)
				Case 2
					strEtat = LireChaine(175)
			End Select
			
			' The leading "0" leaves the check cell unchecked. The sixteen tab-separated fields
			' after it fill columns 1 to 16, formatted through AfficheNum, AfficheDate or
			' AfficheStr.
			C1FGLignes.AddItem("0" & vbTab & rSql.Tables(0).Rows(nligne).Item(0) & vbTab & strEtat & vbTab & rSql.Tables(0).Rows(nligne).Item(2) & vbTab & rSql.Tables(0).Rows(nligne).Item(3) & vbTab & AfficheNum(4, rSql.Tables(0).Rows(nligne).Item(4)) & vbTab & AfficheNum(4, rSql.Tables(0).Rows(nligne).Item(5)) & vbTab & AfficheNum(4, rSql.Tables(0).Rows(nligne).Item(6)) & vbTab & AfficheStr(rSql.Tables(0).Rows(nligne).Item(7)) & vbTab & AfficheStr(rSql.Tables(0).Rows(nligne).Item(8)) & vbTab & AfficheStr(rSql.Tables(0).Rows(nligne).Item(9)) & vbTab & AfficheDate(0, rSql.Tables(0).Rows(nligne).Item(10)) & vbTab & AfficheDate(0, rSql.Tables(0).Rows(nligne).Item(11)) & vbTab & AfficheDate(0, rSql.Tables(0).Rows(nligne).Item(12)) & vbTab & AfficheStr(rSql.Tables(0).Rows(nligne).Item(13)) & vbTab & AfficheStr(rSql.Tables(0).Rows(nligne).Item(14)) & vbTab & AfficheStr(rSql.Tables(0).Rows(nligne).Item(15)))
			
		Next 
		
		C1FGLignes.AutoSizeCols()
		rSql.Dispose()
		
	End Sub
	
	''' <summary>
	''' Returns every outstanding storage allocation of the loan, and only after the user confirms
	''' the dialog.
	''' </summary>
	Private Sub _TlbFonctions_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TlbFonctions_Button1.Click
		
		If Obj_Res_SYP.Dialogue(526, 527, "", "", "", "") Then
			
			ToutRentrer()
			
		End If
		
	End Sub
	
	''' <summary>
	''' Walks all adr_bs rows of the loan and puts each row's quantity back in stock. When a row's
	''' stock return succeeds, its quantity is added to qretour, its line gets etat 2 with today as
	''' the real return date, and the row is deleted. A failed row is kept and only flagged, so the
	''' loop goes on with the others and one message is shown at the end.
	''' </summary>
	Private Sub ToutRentrer()
		
		Dim lCorrect As Boolean
		Dim rSqlAdr As DataSet
		Dim rSqlNLPiece As DataSet
		Dim nligneAdr As Integer
		
		lCorrect = True
		
		' Fields are read by position: 2 is nl_pr, 3 is id_mag, 4 is id_adr and 5 is the quantity,
		' as their use in the filters below shows. A different column order in adr_bs would break
		' this loop.
		OuvrirDataSet("select * from adr_bs" & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem),  rSqlAdr)
		
		For nligneAdr = 0 To rSqlAdr.Tables(0).Rows.Count - 1
			
			' Looks up the piece id of the row's line. Rows(0) assumes the line still exists in
			' lignes_prets.
			OuvrirDataSet("select id_piece from lignes_prets" & " where num_pr= " & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(rSqlAdr.Tables(0).Rows(nligneAdr).Item(2))),  rSqlNLPiece)
			vgIdPiece = CStr(rSqlNLPiece.Tables(0).Rows(0).Item(0))
			rSqlNLPiece.Dispose()
			
			' vgIdPiece and vgNLPret are assigned before RetourStockAdrBS, which receives only the
			' quantity, store and address as arguments.
			vgNLPret = CShort(rSqlAdr.Tables(0).Rows(nligneAdr).Item(2))
			
			
			If RetourStockAdrBS(CSng(rSqlAdr.Tables(0).Rows(nligneAdr).Item(5)), CStr(rSqlAdr.Tables(0).Rows(nligneAdr).Item(3)), CStr(rSqlAdr.Tables(0).Rows(nligneAdr).Item(4))) Then
				
				' qretour is incremented rather than set. Two adr_bs rows for the same line, for
				' example 2 units at one address and 3 at another, therefore add up to 5.
				ExecuteSQL("update lignes_prets set qretour=qretour+" & FcNum(rSqlAdr.Tables(0).Rows(nligneAdr).Item(5)) & ",etat=2,dr_pr_reel=" & FcDate(1, Today) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret)
				
				' The delete filters on line, store and address, so only the row just returned
				' disappears and other allocations of the same line remain.
				ExecuteSQL("delete from adr_bs" & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret) & " and id_mag=" & FcStr(rSqlAdr.Tables(0).Rows(nligneAdr).Item(3)) & " and id_adr=" & FcStr(rSqlAdr.Tables(0).Rows(nligneAdr).Item(4)))
				
			Else
				
				lCorrect = False
				
			End If
			
		Next 
		
		rSqlAdr.Dispose()
		
		' The grid is refilled before the failure message, so it already shows the returned lines
		' when the message appears.
		RemplirVsFLignes()
		
		If Not (lCorrect) Then
			
			'Echec du retour de stock
			Obj_Res_SYP.Message(528, "")
			
		End If
		
	End Sub
	
	''' <summary>
	''' Does the same walk as ToutRentrer, restricted to checked rows: for each checked line, its
	''' adr_bs rows are returned one by one. A failed stock return is skipped without a message, and
	''' its adr_bs row stays in place. The grid is refilled even when the user declines the
	''' confirmation.
	''' </summary>
	Private Sub _TlbFonctions_Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TlbFonctions_Button2.Click
		
		Dim nligne As Integer
		Dim rSqlAdr As DataSet
		Dim rSqlNLPiece As DataSet
		Dim nligneAdr As Integer
		
		If Obj_Res_SYP.Dialogue(526, 583, "", "", "", "") Then
			
			For nligne = 1 To C1FGLignes.Rows.Count - 1
				
				' Column 0 is the check cell toggled by the double-click and mouse-down handlers.
				If C1FGLignes.Item(nligne, 0) = True Then
					
					' Column 1 holds nl_pr, which is converted to Short before it goes into the
					' filter.
					OuvrirDataSet("select * from adr_bs" & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(C1FGLignes.Item(nligne, 1))),  rSqlAdr)
					
					For nligneAdr = 0 To rSqlAdr.Tables(0).Rows.Count - 1
						
						OuvrirDataSet("select id_piece from lignes_prets" & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(rSqlAdr.Tables(0).Rows(nligneAdr).Item(2))),  rSqlNLPiece)
						vgIdPiece = CStr(rSqlNLPiece.Tables(0).Rows(0).Item(0))
						rSqlNLPiece.Dispose()
						
						vgNLPret = CShort(rSqlAdr.Tables(0).Rows(nligneAdr).Item(2))
						
						
						If RetourStockAdrBS(CSng(rSqlAdr.Tables(0).Rows(nligneAdr).Item(5)), CStr(rSqlAdr.Tables(0).Rows(nligneAdr).Item(3)), CStr(rSqlAdr.Tables(0).Rows(nligneAdr).Item(4))) Then
							
							ExecuteSQL("update lignes_prets set qretour=qretour+" & FcNum(rSqlAdr.Tables(0).Rows(nligneAdr).Item(5)) & ",etat=2,dr_pr_reel=" & FcDate(1, Today) & " where num_pr= " & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret)
							
							ExecuteSQL("delete from adr_bs" & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret) & " and id_mag=" & FcStr(rSqlAdr.Tables(0).Rows(nligneAdr).Item(3)) & " and id_adr=" & FcStr(rSqlAdr.Tables(0).Rows(nligneAdr).Item(4)))
							
						End If
						
					Next 
					
					rSqlAdr.Dispose()
					
				End If
				
			Next 
			
		End If
		
		RemplirVsFLignes()
		
	End Sub
	
	''' <summary>
	''' Records the return of the selected line through FrmRetourLignePret. Two switches decide the
	''' path. lRetourComplet is set when the quantity out (column 6) equals the quantity already
	''' returned (column 7). lActPlageNumeroSerie is set when the line has a serial number.
	''' </summary>
	Private Sub TlbFonctions3_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button3.Click
		
		Dim r_form As FrmRetourLignePret
		Dim rSql As DataSet
		Dim nLigneSel As Short
		Dim lRetourComplet As Short
		Dim lActPlageNumeroSerie As Short
		Dim nEtatUtilisation As Short
		Dim nEtatPiece As Short
		Dim lQtePriseAutorisee As Single
		Dim lQtePrise As Single
		Dim strIdEtatAvant As String
		Dim strIdEtatApres As String
		Dim strIdMag As String
		Dim strIdAdr As String
		
		If C1FGLignes.Row > 0 Then
			
			nLigneSel = C1FGLignes.Row
			
			' Only lines whose state text matches etat 1 or 2 can be opened. Lines in etat 0 or
			' with a blank state get message 395.
			If (C1FGLignes.Item(C1FGLignes.Row, 2) = LireChaine(159)) Or (C1FGLignes.Item(C1FGLignes.Row, 2) = LireChaine(175)) Then
				
				' The comparison uses the formatted grid strings. For example, 5 out and 5
				' returned counts as a complete return.
				If C1FGLignes.Item(C1FGLignes.Row, 6) = C1FGLignes.Item(C1FGLignes.Row, 7) Then
					
					'Cas retour complet
					lRetourComplet = 1
				Else
					lRetourComplet = 0
				End If
				
				vgIdPiece = CStr(C1FGLignes.Item(C1FGLignes.Row, 3))
				
				r_form = New FrmRetourLignePret
				
				r_form.Prechargement()
				r_form.TxtPieces0.Text = vgIdPiece
				r_form.TxtPieces1.Text = CStr(C1FGLignes.Item(C1FGLignes.Row, 4))
				' A non-blank serial number means the line holds one unique item. Its quantity is
				' fixed at 1, the before-state combo shows the recorded state, and the after-state
				' starts at the same index.
				If Trim(CStr(C1FGLignes.Item(C1FGLignes.Row, 8))) <> "" Then
					r_form.TxtPieces2.Text = CStr(C1FGLignes.Item(C1FGLignes.Row, 8))
					r_form.TxtPieces3.Text = CStr(C1FGLignes.Item(C1FGLignes.Row, 9))
					If C1FGLignes.Item(C1FGLignes.Row, 14) <> "" Then
						r_form.CboEtatAvant.Text = CStr(C1FGLignes.Item(C1FGLignes.Row, 14))
					End If
					r_form.CboEtatApres.SelectedIndex = r_form.CboEtatAvant.SelectedIndex
					lActPlageNumeroSerie = 1
					r_form.TxtPieces8.Text = "1"
				Else
					' Without a serial number, the serial, configuration and state fields are
					' hidden, and the quantity offered is what is still out. For example, qs_pr 5
					' with qretour 2 proposes 3, which also becomes the upper bound
					' lQtePriseAutorisee.
					r_form.LblPieces2.Visible = False
					r_form.TxtPieces2.Visible = False
					r_form.LblPieces3.Visible = False
					r_form.TxtPieces3.Visible = False
					r_form.LblPieces4.Visible = False
					r_form.CboEtatAvant.Visible = False
					r_form.LblPieces5.Visible = False
					r_form.CboEtatApres.Visible = False
					r_form.TxtPieces8.Text = CStr(CSng(C1FGLignes.Item(C1FGLignes.Row, 6)) - CSng(C1FGLignes.Item(C1FGLignes.Row, 7)))
					lQtePriseAutorisee = CSng(r_form.TxtPieces8.Text)
					
					lActPlageNumeroSerie = 0
					
				End If
				
				
				If lRetourComplet = 1 Then
					
					'Retour Complet
					If (C1FGLignes.Item(C1FGLignes.Row, 15) <> "") And (lActPlageNumeroSerie = 1) Then
						
						r_form.CboEtatApres.Text = CStr(C1FGLignes.Item(C1FGLignes.Row, 15))
						
					End If
					
					' A complete return reloads the recorded real return date and comment. It
					' hides the quantity field and the range frame, since no stock moves.
					r_form.TxtPieces6.Text = CStr(C1FGLignes.Item(C1FGLignes.Row, 13))
					r_form.TxtPieces7.Text = CStr(C1FGLignes.Item(C1FGLignes.Row, 16))
					
					r_form.FraRange.Visible = False
					r_form.LblPieces8.Visible = False
					r_form.TxtPieces8.Visible = False
					
				Else
					
					'Retour Partiel
					Call OuvrirDataSet("select id_mag,id_adr from adr_bs where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(C1FGLignes.Item(C1FGLignes.Row, 1))), rSql)
					' The first adr_bs row of the line gives the fallback store and address.
					' Rows(0) assumes the line still has an allocation.
					strIdMag = CStr(rSql.Tables(0).Rows(0).Item(0))
					strIdAdr = CStr(rSql.Tables(0).Rows(0).Item(1))
					rSql.Dispose()
					
					' The proposed destination is the serial item's current location in uniques,
					' or the piece's default location in pieces. When that store is null, the
					' adr_bs location is used instead.
					If lActPlageNumeroSerie = 1 Then
						
						Call OuvrirDataSet("select id_mag,id_adr from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGLignes.Item(C1FGLignes.Row, 8)), rSql)
						
					Else
						
						Call OuvrirDataSet("select defmag,defadr from pieces where id_piece=" & FcStr(vgIdPiece), rSql)
						
					End If
					
					If IsDBNull(rSql.Tables(0).Rows(0).Item(0)) Then
						
						r_form.TxtMag0.Text = AfficheStr(strIdMag)
						r_form.TxtMag1.Text = AfficheStr(strIdAdr)
						
					Else
						
						r_form.TxtMag0.Text = AfficheStr(rSql.Tables(0).Rows(0).Item(0))
						r_form.TxtMag1.Text = AfficheStr(rSql.Tables(0).Rows(0).Item(1))
						
					End If
					
					rSql.Dispose()
					
				End If
				
				' RetourValide is read after the modal dialog closes. When it is false, nothing is
				' written and the grid is not refilled.
				r_form.ShowDialog()
				
				If RetourValide Then
					
					' Index 0 of each state combo stands for no state and is written as the
					' unquoted SQL literal null. Any other entry is quoted through FcStr.
					If r_form.CboEtatAvant.SelectedIndex = 0 Then
						strIdEtatAvant = "null"
					Else
						strIdEtatAvant = FcStr(r_form.CboEtatAvant.Text)
					End If
					
					If r_form.CboEtatApres.SelectedIndex = 0 Then
						strIdEtatApres = "null"
					Else
						strIdEtatApres = FcStr(r_form.CboEtatApres.Text)
					End If
					
					' A complete return only rewrites the states, the real return date and the
					' comment. Quantities and stock are left untouched.
					If lRetourComplet = 1 Then
						
						ExecuteSQL("update lignes_prets set" & " id_etat_av=" & strIdEtatAvant & "," & "id_etat_apr=" & strIdEtatApres & "," & "dr_pr_reel=" & FcDate(1, r_form.TxtPieces6.Text) & "," & "comret=" & FcStr(r_form.TxtPieces7.Text) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(C1FGLignes.Item(C1FGLignes.Row, 1))))
						
					Else
						
						' The destination typed in the dialog must exist in ad_stockage before any
						' stock moves. Otherwise message 37 is shown and nothing is written.
						OuvrirDataSet("select id_mag,id_adr from ad_stockage" & " where id_mag=" & FcStr(r_form.TxtMag0.Text) & " and id_adr=" & FcStr(r_form.TxtMag1.Text), rSql)
						
						If rSql.Tables(0).Rows.Count > 0 Then
							
							rSql.Dispose()
							
							' Every write up to Commit shares this transaction. Any exception,
							' including a non-numeric quantity, rolls all of them back and leaves
							' through Exit Sub after disposing r_form, so the grid is not
							' refilled.
							vgTransaction = vgConnexion.BeginTransaction

							Try
								
								' For a serial item, the quantity field decides the outcome. Left
								' at 1, the item is fully returned (etat 2) and goes back to
								' stock. Any other value only sets etat 1 and records the states,
								' date and comment.
								If lActPlageNumeroSerie = 1 Then
									
									'Retour plage d'un numéro de serie
									If CSng(r_form.TxtPieces8.Text) = 1 Then
										
										nEtatPiece = 2
										
									Else
										
										nEtatPiece = 1
										
									End If
									
									If nEtatPiece = 2 Then
										
										'Récupération dans la ligne de tous les enregistrements
										ExecuteSQL("update lignes_prets set" & " etat=" & CStr(nEtatPiece) & "," & "id_etat_av=" & strIdEtatAvant & "," & "id_etat_apr=" & strIdEtatApres & "," & "dr_pr_reel=" & FcDate(1, r_form.TxtPieces6.Text) & "," & "comret=" & FcStr(r_form.TxtPieces7.Text) & "," & "qretour=1" & " where num_pr= " & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(C1FGLignes.Item(C1FGLignes.Row, 1))))
										
										' The single item moves from lent to available in the
										' piece totals.
										ExecuteSQL("update pieces set" & " qt_pret=qt_pret-1," & "qt_dispo=qt_dispo+1" & " where id_piece=" & FcStr(vgIdPiece))
										
										' etatutil comes from the after-state through LireUtile,
										' or is 1 when no after-state was chosen.
										If strIdEtatApres = "null" Then
											nEtatUtilisation = 1
										Else
											nEtatUtilisation = LireUtile(strIdEtatApres)
										End If
										
										' etat_u is reset to 0, and the item's location becomes
										' the chosen destination.
										ExecuteSQL("update uniques set" & " etat_u=" & CStr(0) & "," & "id_mag=" & FcStr(r_form.TxtMag0.Text) & "," & "id_adr=" & FcStr(r_form.TxtMag1.Text) & "," & "id_etat=" & strIdEtatApres & "," & "etatutil=" & CStr(nEtatUtilisation) & " where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGLignes.Item(C1FGLignes.Row, 8)))
										
										' Stock is keyed by store, address and piece. An existing
										' row is incremented by 1; otherwise a new row is inserted
										' with quantity 1.
										Call OuvrirDataSet("select qte_stockee from stock where id_mag=" & FcStr(r_form.TxtMag0.Text) & " and id_adr=" & FcStr(r_form.TxtMag1.Text) & " and id_piece=" & FcStr(vgIdPiece), rSql)
										If rSql.Tables(0).Rows.Count > 0 Then
											ExecuteSQL("update stock set" & " qte_stockee=qte_stockee+1" & " where id_mag=" & FcStr(r_form.TxtMag0.Text) & " and id_adr=" & FcStr(r_form.TxtMag1.Text) & " and id_piece= " & FcStr(vgIdPiece))
										Else
											ExecuteSQL("insert into stock values(" & FcStr(vgIdPiece) & "," & FcStr(r_form.TxtMag0.Text) & "," & FcStr(r_form.TxtMag1.Text) & ",1)")
										End If
										rSql.Dispose()
										
										' Values are positional and follow the column order of
										' mvts_pieces. This path passes the serial number, the
										' configuration number and the after-state, which the
										' quantity path leaves null.
										ExecuteSQL("insert into mvts_pieces" & " values(" & FcStr(vgIdPiece) & "," & FcStr(LireChaine(542)) & "," & FcDate(2, Now) & "," & "1" & "," & "0" & "," & "0" & "," & FcStr(vgIdElem) & "," & "null" & "," & CStr(CShort(C1FGLignes.Item(C1FGLignes.Row, 1))) & "," & FcStr(r_form.TxtMag0.Text) & "," & FcStr(r_form.TxtMag1.Text) & "," & LireReferent(1, vgIdPiece, CStr(C1FGLignes.Item(C1FGLignes.Row, 8))) & "," & "null" & "," & FcStr(vgNumPret) & "," & "null" & "," & "6" & "," & "null" & "," & FcStr(C1FGLignes.Item(C1FGLignes.Row, 8)) & "," & FcStr(C1FGLignes.Item(C1FGLignes.Row, 9)) & "," & strIdEtatApres & "," & "null" & "," & FcStr(r_form.TxtPieces7.Text) & "," & FcStr(vgId_Util) & ")")
										
										' Every adr_bs row of the line is removed, since its
										' single item is back.
										ExecuteSQL("delete from adr_bs" & " where num_pr= " & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(C1FGLignes.Item(C1FGLignes.Row, 1))))
										
									Else
										
										ExecuteSQL("update lignes_prets set" & " etat=" & CStr(nEtatPiece) & "," & "id_etat_av=" & strIdEtatAvant & "," & "id_etat_apr=" & strIdEtatApres & "," & "dr_pr_reel=" & FcDate(1, r_form.TxtPieces6.Text) & "," & "comret=" & FcStr(r_form.TxtPieces7.Text) & " where num_pr= " & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(C1FGLignes.Item(C1FGLignes.Row, 1))))
										
									End If
									
								Else
									
									'Retour non plage d'un numéro de serien Cas Retour Partiel je retourne à l'adresse bs le nombre saisi
									lQtePrise = CSng(r_form.TxtPieces8.Text)
									
									' The entered quantity is clamped to the range 0 to
									' lQtePriseAutorisee. With 3 allowed, 5 becomes 3 and gives
									' etat 2; 2 stays 2 and gives etat 1; -1 becomes 0.
									If lQtePrise > lQtePriseAutorisee Then
										lQtePrise = lQtePriseAutorisee
									End If
									If lQtePrise < 0 Then
										lQtePrise = 0
									End If
									
									If lQtePrise = lQtePriseAutorisee Then
										
										nEtatPiece = 2
										
									Else
										
										nEtatPiece = 1
										
									End If
									
									' A zero quantity moves no stock. It only records the states,
									' date and comment, and leaves etat unchanged.
									If lQtePrise > 0 Then
										
										ExecuteSQL("update lignes_prets set" & " etat=" & CStr(nEtatPiece) & "," & "id_etat_av=" & strIdEtatAvant & "," & "id_etat_apr=" & strIdEtatApres & "," & "dr_pr_reel=" & FcDate(1, r_form.TxtPieces6.Text) & "," & "comret=" & FcStr(r_form.TxtPieces7.Text) & "," & "qretour=qretour+" & FcNum(lQtePrise) & " where num_pr= " & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(C1FGLignes.Item(C1FGLignes.Row, 1))))
										
										' The piece totals, the stock row and the movement all use
										' the same clamped lQtePrise, so qt_pret, qt_dispo and
										' qte_stockee move by the same amount.
										ExecuteSQL("update pieces set" & " qt_pret=qt_pret-" & FcNum(lQtePrise) & "," & "qt_dispo=qt_dispo+" & FcNum(lQtePrise) & " where id_piece= " & FcStr(vgIdPiece))
										
										
										'Retour de la quantité vers l'adresse BS
										Call OuvrirDataSet("select qte_stockee from stock where id_mag=" & FcStr(r_form.TxtMag0.Text) & " and id_adr=" & FcStr(r_form.TxtMag1.Text) & " and id_piece=" & FcStr(vgIdPiece), rSql)
										If rSql.Tables(0).Rows.Count > 0 Then
											ExecuteSQL("update stock set" & " qte_stockee=qte_stockee+" & FcNum(lQtePrise) & " where id_mag=" & FcStr(r_form.TxtMag0.Text) & " and id_adr=" & FcStr(r_form.TxtMag1.Text) & " and id_piece= " & FcStr(vgIdPiece))
										Else
											ExecuteSQL("insert into stock values(" & FcStr(vgIdPiece) & "," & FcStr(r_form.TxtMag0.Text) & "," & FcStr(r_form.TxtMag1.Text) & "," & FcNum(lQtePrise) & ")")
										End If
										rSql.Dispose()
										
										ExecuteSQL("insert into mvts_pieces" & " values(" & FcStr(vgIdPiece) & "," & FcStr(LireChaine(542)) & "," & FcDate(2, Now) & "," & FcNum(lQtePrise) & "," & FcNum(lQtePrise) & "," & "0" & "," & FcStr(vgIdElem) & "," & "null" & "," & CStr(CShort(C1FGLignes.Item(C1FGLignes.Row, 1))) & "," & FcStr(r_form.TxtMag0.Text) & "," & FcStr(r_form.TxtMag1.Text) & "," & LireReferent(0, vgIdPiece, "") & "," & "null" & "," & FcStr(vgNumPret) & "," & "null" & "," & "6" & "," & "null" & "," & "null" & "," & "null" & "," & "null" & "," & "null" & "," & FcStr(r_form.TxtPieces7.Text) & "," & FcStr(vgId_Util) & ")")

										' A full return deletes the adr_bs row at the fallback
										' store and address read earlier. A partial return lowers
										' that row's qte_sort by the returned amount; for example,
										' 5 minus 2 leaves 3.
										If nEtatPiece = 2 Then
											
											ExecuteSQL("delete from adr_bs" & " where num_pr= " & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(C1FGLignes.Item(C1FGLignes.Row, 1))) & " and id_mag=" & FcStr(strIdMag) & " and id_adr=" & FcStr(strIdAdr))
										Else
											
											ExecuteSQL("update adr_bs" & " set qte_sort=qte_sort-" & FcNum(lQtePrise) & " where num_pr= " & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(C1FGLignes.Item(C1FGLignes.Row, 1))) & " and id_mag=" & FcStr(strIdMag) & " and id_adr=" & FcStr(strIdAdr))
											
										End If
										
									Else
										
										ExecuteSQL("update lignes_prets set" & " id_etat_av=" & strIdEtatAvant & "," & "id_etat_apr=" & strIdEtatApres & "," & "dr_pr_reel=" & FcDate(1, r_form.TxtPieces6.Text) & "," & "comret=" & FcStr(r_form.TxtPieces7.Text) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(CShort(C1FGLignes.Item(C1FGLignes.Row, 1))))
										
									End If
								End If
								
								vgTransaction.Commit()
							Catch
								vgTransaction.Rollback()
								Beep()
								Obj_Res_SYP.Message(387, "")
								r_form.Dispose()
								Exit Sub
							End Try
							
						Else
							
							rSql.Dispose()
							Beep()
							Obj_Res_SYP.Message(37, "")
							
						End If
						
					End If
					
					' After a write, the grid is rebuilt and the same row index is reselected.
					' Because rows are ordered by nl_pr, that index points back to the same line
					' as long as no line was added or removed.
					RemplirVsFLignes()
					C1FGLignes.Row = nLigneSel
					C1FGLignes.ShowCell(nLigneSel, 0)
					
				End If
				
				r_form.Dispose()
				
			Else
				
				Obj_Res_SYP.Message(395, "")
				
			End If
			
		Else
			
			Beep()
			Obj_Res_SYP.Message(282, "")
			
		End If
		
	End Sub
	
	''' <summary>
	''' Closes the form, after marking the loan etat 2 when no line is in any state other than 2. A
	''' loan with no lines at all is also marked.
	''' </summary>
	Private Sub TlbLignes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbLignes_Button1.Click
		
		Dim rSql As DataSet
		
		ouvrirDataSet("select nl_pr from lignes_prets" & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and etat<>2", rSql)
		
		If rSql.Tables(0).Rows.Count = 0 Then
			ExecuteSQL("update prets set" & " etat=2" & " where num_pr= " & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem))
		End If
		
		rSql.Dispose()
		
		Me.Close()
		
	End Sub
	
	
	''' <summary>
	''' On column 0, a double-click toggles check marks: on the header it toggles every row,
	''' otherwise only the current row. On any other column, it opens the single-line return of the
	''' current row by clicking the third function button.
	''' </summary>
	Private Sub C1FGLignes_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1FGLignes.DoubleClick
		
		'Double clic sur le vsFLignes
		
		Dim nligne As Short
		
		If C1FGLignes.MouseCol = 0 Then
			
			If C1FGLignes.MouseRow = 0 Then
				
				For nligne = 1 To C1FGLignes.Rows.Count - 1
					
					C1FGLignes.Item(nligne, 0) = Not C1FGLignes.Item(nligne, 0)
					
				Next 
				
			Else
				
				C1FGLignes.Item(C1FGLignes.Row, 0) = Not C1FGLignes.Item(C1FGLignes.Row, 0)
				
			End If
			
			
		Else
			
			If C1FGLignes.Row > 0 Then
				
				_TlbFonctions_Button3.PerformClick()
				
			End If
			
		End If
		
	End Sub
	
	''' <summary>
	''' A press in column 0 of a data row flips its check mark. A right-click on any other column
	''' stores the row's piece id in vgIdPiece_Info and assigns vgMenuPiece as the form's context
	''' menu.
	''' </summary>
	Private Sub C1FGLignes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGLignes.MouseDown
		
		'Clic droit sur le VsFlex Lignes
		
		If C1FGLignes.Row > 0 Then
			
			If C1FGLignes.Col = 0 Then
				
				C1FGLignes.Item(C1FGLignes.Row, 0) = Not C1FGLignes.Item(C1FGLignes.Row, 0)
				
			Else
				
				If e.Button = Windows.Forms.MouseButtons.Right Then
					
					vgIdPiece_Info = CStr(C1FGLignes.Item(C1FGLignes.Row, 3))
					
					ContextMenuStrip = vgMenuPiece
					
				End If
				
			End If
			
		End If
		
	End Sub
	
End Class
