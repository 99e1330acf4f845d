' Shows the lines of the repair order identified by vgIdRepa in a grid and records the return of
' each repaired piece. On load the form reads the order's type and third party, sets the window
' and column captions, and fills the grid through RemplirVsFLignes. Picking a line with the button
' or a double-click opens FrmLivrLigneRepa prefilled from the grid. When RetourValide is True
' afterwards, the handler either updates a line already returned or, in one transaction, marks the
' line returned, puts the unit back in stock and logs a movement, then refills the grid. Values
' pass to other forms and helpers through global vg variables.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports ObjNet_API_SyPret.ClRSyP


Friend Class FrmRetourRepa

	
	''' <summary>
	''' The first row of the order supplies vgiNatureEntretien and vgIdTiers; a value of 0 chooses
	''' one title and column 13 caption, any other value the other, and later handlers treat 1 as a
	''' maintenance check with dates.
	''' </summary>
	Private Sub FrmRetourRepa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Sda As DataSet
		Dim ssql As String

		ssql = "select type_rep,id_tiers from reparations where id_repa=" & FcStr(vgIdRepa)
		OuvrirDataSet(ssql, Sda)

		vgiNatureEntretien = Sda.Tables(0).Rows(0).Item(0)
		If vgiNatureEntretien = 0 Then
			Text = LireChaine(362)
		Else
			Text = LireChaine(663)
		End If
		vgIdTiers = Sda.Tables(0).Rows(0).Item(1)
		Sda.Dispose()
        Obj_Res_SYP.InitToolStrip(TlbLignes, 2, New Short() {0, 2}, New Short() {74, 27}, New Short() {467, 22})
        Obj_Res_SYP.InitToolStrip(TlbFonctions, 2, New Short() {0}, New Short() {39}, New Short() {213})
        ' The grid column order matches the column order of the SELECT in RemplirVsFLignes, and
        ' other handlers read cells back by position: 0 line number, 1 state text, 2 piece id, 4
        ' serial number.
        C1FGLignes.Cols(0).Caption = LireChaine(320)
		C1FGLignes.Cols(1).Caption = LireChaine(33)
		C1FGLignes.Cols(2).Caption = strTabVocab(11)
		C1FGLignes.Cols(3).Caption = LireChaine(29)
		C1FGLignes.Cols(4).Caption = strTabVocab(12)
		C1FGLignes.Cols(5).Caption = strTabVocab(13)
		C1FGLignes.Cols(6).Caption = LireChaine(314)
		C1FGLignes.Cols(7).Caption = LireChaine(128)
		C1FGLignes.Cols(8).Caption = LireChaine(192)
		C1FGLignes.Cols(9).Caption = LireChaine(180)
		C1FGLignes.Cols(10).Caption = LireChaine(669)
		C1FGLignes.Cols(11).Caption = LireChaine(670)
		C1FGLignes.Cols(12).Caption = LireChaine(184)
		If vgiNatureEntretien = 0 Then
			C1FGLignes.Cols(13).Caption = LireChaine(365)
		Else
			C1FGLignes.Cols(13).Caption = LireChaine(666)
		End If
		C1FGLignes.Cols(14).Caption = LireChaine(622)

		'initialiser le vsflex
		Init_C1FG(C1FGLignes, 1)

		'définir l'alignement des colonnes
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

		RemplirVsFLignes()
	End Sub

	
	Private Sub RemplirVsFLignes()
		Dim Sda As DataSet
		Dim ll As Integer
		Dim ssql As String
		Dim ssEtat As String

		' Keeping only the header row makes each refill replace the rows instead of appending
		' duplicates.
		C1FGLignes.Rows.Count = 1


		ssql = "select nl_repa,etat,lignes_repa.id_piece,des_piece,numserie,numconfig,objet,drrep_dem," & "ddrep_reel,drrep_reel,id_etatav,id_etatap,coutrepa,remapres,refdoc" & " from lignes_repa,pieces" & " where id_repa =" & FcStr(vgIdRepa) & " and lignes_repa.id_piece = pieces.id_piece" & " order by nl_repa"
		OuvrirDataSet(ssql, Sda)

		For ll = 0 To Sda.Tables(0).Rows.Count - 1
			' State 1 and state 2 map to two texts, and TlbFonctions_ButtonClick compares the grid
			' text with LireChaine(133) to detect state 2.
			Select Case Sda.Tables(0).Rows(ll).Item(1)
				Case 1
					ssEtat = LireChaine(159)
				Case 2
					ssEtat = LireChaine(133)
			End Select
			' Each record becomes one tab-separated row in the SELECT's column order, with fields
			' 7 to 9 shown as dates and field 12 through AfficheNum.
			C1FGLignes.AddItem(Sda.Tables(0).Rows(ll).Item(0) & vbTab & ssEtat & vbTab & Sda.Tables(0).Rows(ll).Item(2) & vbTab & Sda.Tables(0).Rows(ll).Item(3) & vbTab & Sda.Tables(0).Rows(ll).Item(4) & vbTab & AfficheStr(Sda.Tables(0).Rows(ll).Item(5)) & vbTab & AfficheStr(Sda.Tables(0).Rows(ll).Item(6)) & vbTab & AfficheDate(0, Sda.Tables(0).Rows(ll).Item(7)) & vbTab & AfficheDate(0, Sda.Tables(0).Rows(ll).Item(8)) & vbTab & AfficheDate(0, Sda.Tables(0).Rows(ll).Item(9)) & vbTab & AfficheStr(Sda.Tables(0).Rows(ll).Item(10)) & vbTab & AfficheStr(Sda.Tables(0).Rows(ll).Item(11)) & vbTab & AfficheNum(7, Sda.Tables(0).Rows(ll).Item(12)) & vbTab & AfficheStr(Sda.Tables(0).Rows(ll).Item(13)) & vbTab & AfficheStr(Sda.Tables(0).Rows(ll).Item(14)))
		Next ll
		C1FGLignes.AutoSizeCols()
		Sda.Dispose()
	End Sub

	
	Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click
		Dim ligneSelect, typ_oper As Short
		Dim FrmLivr As FrmLivrLigneRepa
        Dim Sdb As DataSet
		Dim ssql As String
		Dim ssEtatApres, ssEtatAv As String
		Dim iduti As Short

		' Row 0 is the header, so a data row must be selected or message 282 is shown.
		If C1FGLignes.Row > 0 Then
			ligneSelect = C1FGLignes.Row
			' typ_oper 1 marks a line already in state 2, where only the line's data is edited; 0
			' marks a first return, which also moves the unit back into stock.
			If C1FGLignes(C1FGLignes.Row, 1) = LireChaine(133) Then
				typ_oper = 1
			Else
				typ_oper = 0
			End If

			' vgIdPiece is set here and used by every later query of this handler and by
			' LireReferent.
			vgIdPiece = C1FGLignes(C1FGLignes.Row, 2)

			FrmLivr = New FrmLivrLigneRepa
			FrmLivr.Prechargement()
			FrmLivr.TxtPieces0.Text = vgIdPiece
			FrmLivr.TxtPieces1.Text = C1FGLignes(C1FGLignes.Row, 3)
			FrmLivr.TxtPieces2.Text = C1FGLignes(C1FGLignes.Row, 4)
			FrmLivr.TxtPieces3.Text = C1FGLignes(C1FGLignes.Row, 5)
			' Empty state cells are skipped so the combo keeps its default entry.
			If C1FGLignes(C1FGLignes.Row, 10) <> "" Then
				FrmLivr.CboEtatAvant.Text = C1FGLignes(C1FGLignes.Row, 10)
			End If
			FrmLivr.TxtPieces8.Text = C1FGLignes(C1FGLignes.Row, 12)
			FrmLivr.TxtPieces9.Text = C1FGLignes(C1FGLignes.Row, 14)

			If typ_oper = 1 Then
				If C1FGLignes(C1FGLignes.Row, 11) <> "" Then
					FrmLivr.CboEtatApres.Text = C1FGLignes(C1FGLignes.Row, 11)
				End If
				' For a line already returned, the saved return date and remark are shown, the
				' location frame is hidden, and for maintenance the last check date comes from
				' uniques by piece id and serial number.
				FrmLivr.TxtPieces6.Text = C1FGLignes(C1FGLignes.Row, 9)
				FrmLivr.TxtPieces7.Text = C1FGLignes(C1FGLignes.Row, 13)
				FrmLivr.FraRange.Visible = False
				If vgiNatureEntretien = 1 Then
					ssql = "select datcq from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGLignes(C1FGLignes.Row, 4))
					OuvrirDataSet(ssql, Sdb)
					FrmLivr.TxtVerif.Text = AfficheDate(0, Sdb.Tables(0).Rows(0).Item(0))
					Sdb.Dispose()
				End If
			Else
				' For a first return the return date and, for maintenance, the check date default
				' to today, and the unit's current store and address prefill the location fields.
				FrmLivr.TxtPieces6.Text = AfficheDate(, Today)
				If vgiNatureEntretien = 1 Then FrmLivr.TxtVerif.Text = AfficheDate(, Today)
				ssql = "select id_mag,id_adr from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGLignes(C1FGLignes.Row, 4))
				OuvrirDataSet(ssql, Sdb)
				FrmLivr.TxtMag0.Text = AfficheStr(Sdb.Tables(0).Rows(0).Item(0))
				FrmLivr.TxtMag1.Text = AfficheStr(Sdb.Tables(0).Rows(0).Item(1))
				Sdb.Dispose()
			End If

			FrmLivr.ShowDialog()
			If RetourValide = True Then
				' Combo index 0 is stored as SQL null; any other entry is stored as its text.
				If FrmLivr.CboEtatAvant.SelectedIndex = 0 Then
					ssEtatAv = "null"
				Else
					ssEtatAv = FcStr(FrmLivr.CboEtatAvant.Text)
				End If
				If FrmLivr.CboEtatApres.SelectedIndex = 0 Then
					ssEtatApres = "null"
				Else
					ssEtatApres = FcStr(FrmLivr.CboEtatApres.Text)
				End If

				If typ_oper = 1 Then
					ExecuteSQL("update lignes_repa set id_etatav=" & ssEtatAv & ",id_etatap=" & ssEtatApres & ",drrep_reel=" & FcDate(1, FrmLivr.TxtPieces6.Text) & ",remapres=" & FcStr(FrmLivr.TxtPieces7.Text) & ",coutrepa=" & FcNum(FrmLivr.TxtPieces8.Text) & ",refdoc=" & FcStr(FrmLivr.TxtPieces9.Text) & " where id_repa=" & FcStr(vgIdRepa) & " and nl_repa=" & C1FGLignes(C1FGLignes.Row, 0))
				Else
					' The chosen store and address must exist in ad_stockage; otherwise message 37
					' is shown and nothing is written.
					OuvrirDataSet("select id_mag,id_adr from ad_stockage where id_mag=" & FcStr(FrmLivr.TxtMag0.Text) & " and id_adr=" & FcStr(FrmLivr.TxtMag1.Text), Sdb)
					If Sdb.Tables(0).Rows.Count > 0 Then
						Sdb.Dispose()
						' All writes of a first return share this transaction; any exception rolls
						' them back, shows message 387 and leaves without refreshing the grid.
						vgTransaction = vgConnexion.BeginTransaction
						Try
							ExecuteSQL("update lignes_repa set etat=2,id_etatav=" & ssEtatAv & ",id_etatap=" & ssEtatApres & ",drrep_reel=" & FcDate(1, FrmLivr.TxtPieces6.Text) & ",remapres=" & FcStr(FrmLivr.TxtPieces7.Text) & ",coutrepa=" & FcNum(FrmLivr.TxtPieces8.Text) & ",refdoc=" & FcStr(FrmLivr.TxtPieces9.Text) & " where id_repa=" & FcStr(vgIdRepa) & " and nl_repa=" & C1FGLignes(C1FGLignes.Row, 0))
							' One unit leaves the repair count and becomes available again.
							ExecuteSQL("update pieces set qt_repa=qt_repa-1,qt_dispo=qt_dispo+1 where id_piece=" & FcStr(vgIdPiece))
							' Without an after-repair state iduti is 1; otherwise LireUtile
							' derives it from that state.
							If ssEtatApres = "null" Then iduti = 1 Else iduti = LireUtile(ssEtatApres)
							' For maintenance the unit's frequency sets the next check date from
							' the entered check date: valf 3 with type_vf 1 gives check date plus
							' 21 days, with type_vf 2 plus 3 months. No frequency, no frequencies
							' row or another type_vf leaves only datcq.
							If vgiNatureEntretien = 1 Then
								ssql = "select id_freq from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGLignes(C1FGLignes.Row, 4))
								OuvrirDataSet(ssql, Sdb)
								If IsDBNull(Sdb.Tables(0).Rows(0).Item(0)) Then
									ssql = ""
								Else
									ssql = Sdb.Tables(0).Rows(0).Item(0)
								End If
								Sdb.Dispose()
								If ssql <> "" Then
									OuvrirDataSet("select valf,type_vf from frequences where id_freq=" & FcStr(ssql), Sdb)
									ssql = ""
									If Sdb.Tables(0).Rows.Count <> 0 Then
										Select Case Sdb.Tables(0).Rows(0).Item(1)
											Case 0 'jour
												ssql = ",dprochverif=" & FcDate(1, DateAdd(Microsoft.VisualBasic.DateInterval.Day, Sdb.Tables(0).Rows(0).Item(0), CDate(FrmLivr.TxtVerif.Text)))
											Case 1 'semaine
												ssql = ",dprochverif=" & FcDate(1, DateAdd(Microsoft.VisualBasic.DateInterval.Day, Sdb.Tables(0).Rows(0).Item(0) * 7, CDate(FrmLivr.TxtVerif.Text)))
											Case 2 'mois
												ssql = ",dprochverif=" & FcDate(1, DateAdd(Microsoft.VisualBasic.DateInterval.Month, Sdb.Tables(0).Rows(0).Item(0), CDate(FrmLivr.TxtVerif.Text)))
										End Select
									End If
									Sdb.Dispose()
								End If
								' datcq is put in front so any dprochverif clause follows it in
								' the SET list.
								ssql = ",datcq=" & FcDate(1, FrmLivr.TxtVerif.Text) & ssql
							Else
								ssql = ""
							End If
							' The unit gets etat_u 0, the new location, the after-repair state and
							' iduti, plus any date clauses built above.
							ssql = "update uniques set etat_u=0,id_mag=" & FcStr(FrmLivr.TxtMag0.Text) & ",id_adr=" & FcStr(FrmLivr.TxtMag1.Text) & ",id_etat=" & ssEtatApres & ",etatutil=" & iduti & ssql & " where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGLignes(C1FGLignes.Row, 4))
							ExecuteSQL(ssql)

							' An existing stock row for this store, address and piece gains one
							' unit; otherwise a row with quantity 1 is inserted.
							OuvrirDataSet("select qte_stockee from stock where id_mag=" & FcStr(FrmLivr.TxtMag0.Text) & " and id_adr=" & FcStr(FrmLivr.TxtMag1.Text) & " and id_piece=" & FcStr(vgIdPiece), Sdb)

							If Sdb.Tables(0).Rows.Count > 0 Then
								ExecuteSQL("update stock set qte_stockee=qte_stockee+1 where id_mag=" & FcStr(FrmLivr.TxtMag0.Text) & " and id_adr=" & FcStr(FrmLivr.TxtMag1.Text) & " and id_piece=" & FcStr(vgIdPiece))
							Else
								ExecuteSQL("insert into stock values(" & FcStr(vgIdPiece) & "," & FcStr(FrmLivr.TxtMag0.Text) & "," & FcStr(FrmLivr.TxtMag1.Text) & ",1)")
							End If
							' The movement row records the return with the cost, the line number,
							' the location, the serial and config numbers, the after-repair state,
							' the remark and vgId_Util.
							ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(LireChaine(366)) & "," & FcDate(2, Now) & ",1,0," & FcNum(FrmLivr.TxtPieces8.Text) & ",null,null," & C1FGLignes(C1FGLignes.Row, 0) & "," & FcStr(FrmLivr.TxtMag0.Text) & "," & FcStr(FrmLivr.TxtMag1.Text) & "," & LireReferent(1, vgIdPiece, C1FGLignes(C1FGLignes.Row, 4)) & ",null,null," & FcStr(vgIdRepa) & ",13,null," & FcStr(C1FGLignes(C1FGLignes.Row, 4)) & "," & FcStr(C1FGLignes(C1FGLignes.Row, 5)) & "," & ssEtatApres & ",null," & FcStr(FrmLivr.TxtPieces7.Text) & "," & FcStr(vgId_Util) & ")")
							' Commit runs only after every statement above has succeeded.
							vgTransaction.Commit()
						Catch
							vgTransaction.Rollback()
							FrmLivr.Dispose()
							Beep()
							Obj_Res_SYP.Message(387)

							Exit Sub
						End Try
					Else
						Beep()
						Obj_Res_SYP.Message(37)
					End If
					Sdb.Dispose()
				End If
				' The refill keeps nl_repa order, so restoring the previous row index reselects
				' the same line.
				RemplirVsFLignes()

				C1FGLignes.Row = ligneSelect
				C1FGLignes.ShowCell(ligneSelect, 0)
			End If
			FrmLivr.Dispose()
		Else
			Beep()
            Obj_Res_SYP.Message(282)
		End If
	End Sub


    Private Sub TlbLignes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbLignes_Button1.Click, _TlbLignes_Button2.Click, _TlbLignes_Button3.Click
        Dim Sda As DataSet

        ' The clicked item's index in its toolbar selects the action: 0 shows the third party's
        ' information, 2 validates; other indexes do nothing.
        Select Case CType(eventSender, System.Windows.Forms.ToolStripItem).Owner.Items.IndexOf(CType(eventSender, System.Windows.Forms.ToolStripItem))
            Case 0 'Info réparateur

                vgIdTiers_Info = vgIdTiers
                Dim frmInfoTiers As New frmInformationTiers
                frmInfoTiers.ShowDialog()

            Case 2 'Valider réparations
                ' The order's cost becomes the sum of its line costs.
                OuvrirDataSet("select sum(coutrepa) from lignes_repa where id_repa=" & FcStr(vgIdRepa), Sda)
                ExecuteSQL("update reparations set coutrepa=" & FcNum(Sda.Tables(0).Rows(0).Item(0)) & " where id_repa=" & FcStr(vgIdRepa))
                Sda.Dispose()
                ' The order moves to state 2 only when no line has a state other than 2.
                OuvrirDataSet("select nl_repa from lignes_repa where id_repa=" & FcStr(vgIdRepa) & " and etat<>2", Sda)
                If Sda.Tables(0).Rows.Count = 0 Then
                    ExecuteSQL("update reparations set etat=2 where id_repa=" & FcStr(vgIdRepa))
                End If
                Sda.Dispose()
                Close()
        End Select
    End Sub

    Private Sub C1FGLignes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGLignes.DoubleClick
        ' A double-click runs the same return handler as the toolbar button.
        Me._TlbFonctions_Button1.PerformClick()
    End Sub

	Private Sub C1FGLignes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGLignes.MouseDown

		' A right click on a data row sets vgIdPiece_Info from the currently selected row and
		' attaches vgMenuPiece as the form's context menu.
		If e.Button = System.Windows.Forms.MouseButtons.Right And C1FGLignes.Row > 0 Then
			vgIdPiece_Info = C1FGLignes(C1FGLignes.Row, 2)
            Me.ContextMenuStrip = vgMenuPiece
        End If
	End Sub
End Class
