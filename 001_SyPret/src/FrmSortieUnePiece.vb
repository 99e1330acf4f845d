''' <summary>
''' Records a stock exit of a part toward a destination, optionally tied to an existing loan, and
''' reports the outcome through the shared RetourValide flag. Loading fills labels, the loan combo
''' and defaults. Choosing a destination or a loan updates the destination box, the return date and
''' the two private strings. Validation checks the inputs, then issues either one movement for the
''' whole quantity or, when VerifUnicite returns 1, one movement per row the user ticks in
''' FrmChoixUniques.
''' </summary>
Friend Class FrmSortieUnePiece
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Holds the idinterv value of the selected loan row, or empty when no loan is linked; it is
	''' passed unchanged to SortiePieceSurPret.
	''' </summary>
	Dim strInterv As String
	''' <summary>
	''' Holds the chosen loan number; an empty string means the exit is not linked to a loan.
	''' </summary>
	Dim strPret As String
	
	Private Sub CmdFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFiltre.Click
		SelGrEquip = 0
		vgInutilisableOK = False
		vgFrmRechDesti.ShowDialog()
		' A destination picked here replaces any loan-derived one, so the loan selection and its
		' idinterv are reset to keep them consistent.
		If RetourValide Then
			TxtPieces4.Text = vgIdElem
			C1Cbo_Pret.Text = LireChaine(56)
			strPret = ""
			strInterv = ""
		End If
	End Sub
	Private Sub FrmSortieUnePiece_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Obj_Res_SYP.InitBouton(CmdVA0, 2S, 0S, 0S)
		Obj_Res_SYP.InitBouton(CmdVA1, 3S, 0S, 0S)
		
		LblPieces0.Text = strTabVocab(11)
		LblPieces1.Text = LireChaine(29)
		LblPieces2.Text = LireChaine(204)
		LblPieces3.Text = LireChaine(248)
		LblPieces4.Text = LireChaine(314)
		LblPieces5.Text = LireChaine(427)
		LblPieces6.Text = LireChaine(40)
		LblPieces7.Text = LireChaine(128)
		
		' Lists loans whose etat is not 3; LostFocus treats index 0 as no loan and index 1 as
		' opening the loan search.
		RemplirC1Combo(C1Cbo_Pret, LireChaine(40), "prets", 3, LireChaine(40) & ";" & LireChaine(427) & ";" & LireChaine(314), "num_pr,id_elem,objet", "where etat <> 3", "num_pr", False, False, True, True)
		
		strPret = ""
		
		strInterv = ""
		
		' Defaults: quantity 1, departure today, and a return date equal to the departure.
		TxtPieces0.Text = "1"
		TxtPieces1.Text = AfficheDate(0, Today)
		TxtPieces2.Text = LireChaine(832)
		
		TxtPieces4.Text = vgIdElem
		TxtPieces5.Text = TxtPieces1.Text
	End Sub
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		
		Dim vppret As Short
		Dim vNbSorties As Short
		Dim vLigne As Short
		Dim bMvtOK As Boolean
		
		TxtPieces4.Text = Trim(TxtPieces4.Text)
		
		' VB's Or does not short-circuit, so every check runs even after one fails.
		If Not TesterNumerique_TxtBox(TxtPieces0) Or Not IsDate(TxtPieces1.Text) Or Not IsDate(TxtPieces5.Text) Or TxtPieces4.Text = "" Then
			Beep()
			Obj_Res_SYP.Message((11S), "")
			Exit Sub
		End If
		
		' Quantity must lie in (0, TxtPieces3] and departure cannot be after today; for example, 5
		' against "3" is rejected.
		If CSng(TxtPieces0.Text) <= 0 Or CSng(TxtPieces0.Text) > CSng(TxtPieces3.Text) Or Date.Compare(CDate(TxtPieces1.Text), Today) > 0 Then
			Beep()
			Obj_Res_SYP.Message((11S), "")
			Exit Sub
		End If
		
		If VerifHabilitations(FcStr(vgIdPiece), FcStr(TxtPieces4.Text)) = 1 Then
			' Any combo entry past index 0 flags the exit as on loan.
			If C1Cbo_Pret.SelectedIndex > 0 Then
				vppret = 1
				vgNumPret = strPret
				
			Else
				vppret = 0
			End If
			If VerifUnicite() = 1 Then
				' Itemised exits need a whole count; 2.5 is refused with message 616.
				If CDbl(TxtPieces0.Text) <> Int(CDbl(TxtPieces0.Text)) Then
					Obj_Res_SYP.Message((616S), "")
					Exit Sub
				End If
				
				vgQteUniques = CShort(TxtPieces0.Text)
				Dim prCh As New FrmChoixUniques
				
				vgEtatUniquesChoisis = 1
				vgControleDateMvtUnique = 1
				vgDateDepMvt = CDate(TxtPieces1.Text)
				vgDateRetMvt = CDate(TxtPieces5.Text)
				prCh.Prechargement()
				
				' Grid row 0 is the header, so 4 rows offer 3 items; a request for 5 is cut to 3
				' and the stock label shows it.
				If vgQteUniques > prCh.C1FGUniques.Rows.Count - 1 Then
					vgQteUniques = prCh.C1FGUniques.Rows.Count - 1
					prCh.LblStock.Text = LireChaine(614) & vgQteUniques
				End If
					
				prCh.ShowDialog()
				
				If RetourValide Then
					
					vNbSorties = 0
					vLigne = 1
					' Each pass finds the next row whose column 0 is True, starting at row 1, and
					' issues a quantity-1 exit using that row's columns 1 and 2.
					While vNbSorties <> vgQteUniques
						
						While prCh.C1FGUniques.Item(vLigne, 0) <> True
							vLigne = vLigne + 1
						End While
						
						If SortiePieceSurPret(vgIdPiece, 1, 0, vgIdMagasin, vgIdAdresse, TxtPieces2.Text, vgDateDepMvt, TxtPieces4.Text, vppret, strInterv, vgDateRetMvt, prCh.C1FGUniques.Item(vLigne, 1), prCh.C1FGUniques.Item(vLigne, 2)) Then bMvtOK = True
						
						vLigne = vLigne + 1
						
						' From the second movement on, the loan flag is forced to 1.
						vppret = 1
						vNbSorties = vNbSorties + 1
					End While
					' Success is reported if at least one of the movements succeeded.
					RetourValide = bMvtOK
					
					prCh.Dispose()
				Else
					prCh.Dispose()
					Exit Sub
				End If
				
			Else
				' Single movement for the whole quantity, identified by LblIDPiece0 rather than
				' vgIdPiece.
				If SortiePieceSurPret(LblIDPiece0.Text, CSng(TxtPieces0.Text), 0, vgIdMagasin, vgIdAdresse, TxtPieces2.Text, CDate(TxtPieces1.Text), TxtPieces4.Text, vppret, strInterv, CDate(TxtPieces5.Text), "", "") Then
					RetourValide = True
				Else
					RetourValide = False
				End If
			End If
			
		Else
			RetourValide = False
		End If
		Me.Close()
		
	End Sub
	
	Private Sub TxtPieces1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces1.TextChanged
		ChangeChampDate(TxtPieces1)
	End Sub
	Private Sub TxtPieces1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces1.DoubleClick
		DoubleClicChampDate(TxtPieces1)
		TxtPieces2.Focus()
	End Sub
	Private Sub TxtPieces1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces1.Leave
		QuitteChampDate(TxtPieces1)
	End Sub
	Private Sub TxtPieces5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces5.TextChanged
		ChangeChampDate(TxtPieces5)
	End Sub
	Private Sub TxtPieces5_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces5.DoubleClick
		DoubleClicChampDate(TxtPieces5)
		TxtPieces2.Focus()
	End Sub
	Private Sub TxtPieces5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces5.Leave
		QuitteChampDate(TxtPieces5)
	End Sub
	Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
		RetourValide = False
		Me.Close()
	End Sub
	Private Sub C1Cbo_Pret_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Pret.Close
		Me.TxtPieces0.Select()
	End Sub
	Private Sub C1Cbo_Pret_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Pret.LostFocus
		Dim PChRech As FrmRechPret
		Dim objrs As DataSet = Nothing
		
		' FrmRechPret returns its outcome through RetourValide and the chosen number through
		' vgNumPretChoisi.
		If C1Cbo_Pret.SelectedIndex = 1 Then
			PChRech = New FrmRechPret
			PChRech.ShowDialog()
			PChRech.Dispose()
			
			If RetourValide Then
				C1Cbo_Pret.Text = vgNumPretChoisi
				strPret = vgNumPretChoisi
			Else
				C1Cbo_Pret.Text = LireChaine(56)
				strPret = ""
				strInterv = ""
			End If
		Else
			If C1Cbo_Pret.SelectedIndex = 0 Then
				strPret = ""
				strInterv = ""
			Else
				strPret = C1Cbo_Pret.Text
			End If
		End If
		
		' Exactly one matching loan fills the destination, idinterv and return date (drprdem); any
		' other row count clears the destination.
		If strPret <> "" Then
			OuvrirDataSet("select id_elem,idinterv,drprdem from prets where num_pr=" & FcStr(strPret), objrs)
			
			If objrs.Tables(0).Rows.Count = 1 Then
				TxtPieces4.Text = objrs.Tables(0).Rows(0).Item(0)
				
				If Not IsDBNull(objrs.Tables(0).Rows(0).Item(1)) Then
					strInterv = CStr(objrs.Tables(0).Rows(0).Item(1))
				Else
					strInterv = ""
				End If
				
				TxtPieces5.Text = AfficheDate(0, objrs.Tables(0).Rows(0).Item(2))
				
			Else
				TxtPieces4.Text = ""
			End If
			
			objrs.Dispose()
		End If
		
		
	End Sub
End Class
