' Lists serialized pieces that are out on rental and due back on or before the typed date, and
' lets the user tick the rows whose return should be booked. The list can be narrowed to a group
' and family picked in a tree dialog. The grid is refilled on load, after a family choice and each
' time the date field is left. Confirming books each ticked row in its own transaction. The shared
' RetourValide flag tells the caller whether the form was confirmed.
Imports C1.Win.C1FlexGrid
Friend Class FrmChoixRetourLoca
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Sets the shared NumDElem before opening the tree dialog, then reads back the shared values
	''' it leaves behind. The first radio stores a specific group and family. The second stores "*"
	''' in both fields, which removes the family filter. Any other choice clears both fields, which
	''' lists only pieces with no group.
	''' </summary>
	Private Sub CmdFam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFam.Click
		
		NumDElem = 6
		
		Dim ObjFrm As New FrmChoixDArbo
		
		ObjFrm.ShowDialog()
		If RetourValide = True Then
			If ObjFrm.RdbChoix0.Checked = True Then
				TxtFam0.Text = vgIdGroupe
				TxtFam1.Text = vgIdFamille
			Else
				If ObjFrm.RdbChoix1.Checked = True Then
					TxtFam0.Text = "*"
					TxtFam1.Text = "*"
				Else
					TxtFam0.Text = ""
					TxtFam1.Text = ""
				End If
			End If
			RemplirC1FGPieces()
		End If
		ObjFrm.Close()
		ObjFrm.Dispose()
	End Sub
	
	''' <summary>
	''' Counts ticked rows in column 0, starting at row 1 so the header is skipped. CmdVA0_Click
	''' uses this count to know when to stop.
	''' </summary>
	Private Function CompteChoix() As Integer
		Dim I As Integer
		CompteChoix = 0
		For I = 1 To C1FGPieces.Rows.Count - 1
			If C1FGPieces.Item(I, 0) = True Then
				CompteChoix = CompteChoix + 1
			End If
		Next I
		
	End Function
	
	Private Sub FrmChoixRetourLoca_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Text = LireChaine(919)
		lblPU.Text = LireChaine(14)
		
		C1FGPieces.Cols(1).Caption = strTabVocab(11)
		C1FGPieces.Cols(2).Caption = LireChaine(29)
		C1FGPieces.Cols(3).Caption = strTabVocab(12)
		C1FGPieces.Cols(4).Caption = strTabVocab(13)
		C1FGPieces.Cols(5).Caption = LireChaine(681)
		C1FGPieces.Cols(6).Caption = LireChaine(14)
		C1FGPieces.Cols(7).Caption = strTabVocab(2)
		C1FGPieces.Cols(8).Caption = strTabVocab(3)
		C1FGPieces.Cols(9).Caption = LireChaine(33)
		C1FGPieces.Cols(10).Caption = LireChaine(511)
		C1FGPieces.Cols(11).Caption = LireChaine(31)
		
		' Captions are set before the shared grid setup runs.
		Init_C1FG(C1FGPieces, 1)
		
		Obj_Res_SYP.InitBouton(CmdVA0, 2, CStr(0), CStr(0))
		Obj_Res_SYP.InitBouton(CmdVA1, 3, CStr(0), CStr(0))
		
		' The date defaults to today, so the first fill shows pieces due by today.
		TxtDate.Text = AfficheDate(0, Today)
		
		
		RemplirC1FGPieces()
	End Sub
	
	Private Sub RemplirC1FGPieces()
		Dim I As Integer
		Dim rsPG As DataSet
		Dim strSQL As String
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		
		' Maps the two fields to a SQL tail. For example, "G1" and "*" keep only id_grfp G1; "*"
		' in the group field drops the filter; an empty group field keeps rows with no group.
		If TxtFam0.Text = "" Then
			strSQL = "and id_grfp is null"
		Else
			If TxtFam0.Text = "*" Then
				strSQL = ""
			Else
				If TxtFam1.Text = "*" Then
					strSQL = "and id_grfp=" & FcStr(TxtFam0.Text)
				Else
					strSQL = "and id_grfp=" & FcStr(TxtFam0.Text) & " and id_fp=" & FcStr(TxtFam1.Text)
				End If
			End If
		End If
		
		'Modif enlocation=2 exclut d'office les pieces qui sont ã la fois en loca et en dispo
		
		
		C1FGPieces.Rows.Count = 1
		' The grid has just been cut back to its header row. Only units with enlocation=1,
		' etat_u=0 and dretloca not after the chosen date are returned, sorted by serial number.
		OuvrirDataSet("select uniques.id_piece,des_piece,num_serie," & "configuration,dateacq,dretloca,id_mag,id_adr,id_etat,uniques.idinterv,remunique" & " from pieces,uniques where uniques.id_piece=pieces.id_piece and enlocation=1 and etat_u=0" & " and dretloca<=" & FcDate(1, TxtDate.Text) & " " & strSQL & " order by" & " num_serie", rsPG)
		If rsPG.Tables(0).Rows.Count > 0 Then
			For I = 0 To rsPG.Tables(0).Rows.Count - 1
				' The leading tab leaves the tick column empty, so query fields 0 to 9 land in
				' grid columns 1 to 10.
				C1FGPieces.AddItem(vbTab & rsPG.Tables(0).Rows(I).Item(0) & vbTab & rsPG.Tables(0).Rows(I).Item(1) & vbTab & rsPG.Tables(0).Rows(I).Item(2) & vbTab & rsPG.Tables(0).Rows(I).Item(3) & vbTab & AfficheDate(0, rsPG.Tables(0).Rows(I).Item(4)) & vbTab & AfficheDate(0, rsPG.Tables(0).Rows(I).Item(5)) & vbTab & rsPG.Tables(0).Rows(I).Item(6) & vbTab & rsPG.Tables(0).Rows(I).Item(7) & vbTab & rsPG.Tables(0).Rows(I).Item(8) & vbTab & rsPG.Tables(0).Rows(I).Item(9))
				' The remark goes into column 11 of the row just added, passed through AfficheStr
				' rather than the tab string.
				C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 11) = AfficheStr(rsPG.Tables(0).Rows(I).Item(10))
				
			Next 
		End If
		rsPG.Dispose()
		
		C1FGPieces.AutoSizeCols()
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		
	End Sub
	
	Private Sub C1FGPieces_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseDown
		
		' A right click on a data row hands this grid and its title to the shared print menu. A
		' left click in column 0 toggles that row's tick.
		If e.Button = System.Windows.Forms.MouseButtons.Right And C1FGPieces.Row > 0 Then
			vgC1FGPrGrid = C1FGPieces
			vgTitrePrGrid = Me.Text
			Me.ContextMenuStrip = vgMenuPrGrid
		Else
			If C1FGPieces.Row > 0 And C1FGPieces.Col = 0 Then
				C1FGPieces.Item(C1FGPieces.Row, 0) = Not (C1FGPieces.Item(C1FGPieces.Row, 0))
			End If
		End If
		
		
	End Sub
	
	Private Sub CmdVA0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA0.Click
		Dim i As Integer
		Dim rsPG As DataSet
		Dim strSQL As String
		Dim StockPiece As Single
		Dim key As Integer
		Dim BdOk As Boolean
		
		BdOk = True
		' key starts at the first data row. The loop ends once i ticked rows are handled. For
		' example, with ticks on rows 2 and 5, i is 2 and key visits rows 1 to 5.
		key = 1
		i = CompteChoix()
		
		If i > 0 Then
			If Obj_Res_SYP.Dialogue(921, 922, "", "", "", "") = True Then
				While i <> 0
					If C1FGPieces.Item(key, 0) = True Then
						C1FGPieces.Row = key
						vgIdPiece = C1FGPieces.Item(C1FGPieces.Row, 1)
						' The stock line is found by piece, warehouse (column 7) and address
						' (column 8). If no line exists, the row is skipped with no change and
						' BdOk turns False.
						strSQL = "select qte_stockee from stock where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 7)) & " and id_adr=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 8))
						OuvrirDataSet(strSQL, rsPG)
						If rsPG.Tables(0).Rows.Count = 0 Then
							BdOk = False
						Else
							StockPiece = rsPG.Tables(0).Rows(0).Item(0)
							vgTransaction = vgConnexion.BeginTransaction()
							' Stock, piece totals, the movement and the serial delete commit or
							' roll back together; a rollback skips this item and sets BdOk to
							' False.
							Try
								' At a quantity of 1 the stock line is deleted rather than left at
								' zero.
								If StockPiece = 1 Then
									ExecuteSQL("delete from stock where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 7)) & " and id_adr=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 8)))
								Else
									ExecuteSQL("update stock set qte_stockee=qte_stockee-1 where " & "id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 7)) & " and id_adr=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 8)))
								End If
								ExecuteSQL("update pieces set qte_stock=qte_stock-1,qt_dispo=qt_dispo-1 where id_piece=" & FcStr(vgIdPiece))
								'par defaut transaction de retour
								ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(LireChaine(920)) & "," & FcDate(2, Now) & ",-1,0,0,null,null,null," & FcStr(C1FGPieces.Item(C1FGPieces.Row, 7)) & "," & FcStr(C1FGPieces.Item(C1FGPieces.Row, 8)) & "," & FcStr(C1FGPieces.Item(C1FGPieces.Row, 10)) & ",null,null,null,98,null," & FcStr(C1FGPieces.Item(C1FGPieces.Row, 3)) & "," & FcStr(C1FGPieces.Item(C1FGPieces.Row, 4)) & "," & FcStr(C1FGPieces.Item(C1FGPieces.Row, 9)) & ",null,null," & FcStr(vgId_Util) & ")")
								' Removing the serial record takes the unit off this list for
								' good.
								ExecuteSQL("delete from uniques where " & "id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 3)))
								vgTransaction.Commit()
							Catch
								vgTransaction.Rollback()
								BdOk = False
							End Try
						End If
						rsPG.Dispose()
						
						i = i - 1
					End If
					key = key + 1
				End While
				
				' RetourValide is True even when some rows failed; message 923 reports the
				' failures once.
				RetourValide = True
				If BdOk = False Then
					Obj_Res_SYP.Message(923, "")
				End If
				Me.Close()
			End If
		Else
			
			' With nothing ticked, the form closes as a cancel.
			RetourValide = False
			Me.Close()
		End If
		
	End Sub
	
	Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
		RetourValide = False
		Me.Close()
	End Sub
	
	Private Sub TxtDate_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDate.DoubleClick
		DoubleClicChampDate(sender)
		CmdVA0.Focus()
	End Sub
	
	Private Sub TxtDate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDate.Leave
		QuitteChampDate(sender)
		' The list is refilled with the date as normalised by QuitteChampDate.
		RemplirC1FGPieces()
	End Sub
	
	Private Sub TxtDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDate.TextChanged
		ChangeChampDate(sender)
	End Sub
	
End Class
