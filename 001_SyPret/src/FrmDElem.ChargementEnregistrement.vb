Option Strict Off
Option Explicit On
Imports Microsoft.Win32
Partial Friend Class FrmDElem
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Saves the entry being added or edited. NumActionEnCours, set by the toolbar handler, picks
	''' an insert when it is 0 and an update otherwise. ValCle, captured there before typing, holds
	''' the key the row had before the edit, so an update can rename the key. After each write,
	''' ValCle takes the new key so the reloaded list can select it.
	''' </summary>
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		Dim SqlStr As String
		Dim NewModeV, ChkNat0, ChkNat2, ChkNat3, Util, EtatAff As Short
		Dim ValfJ As Single
		
		Try
			
			Select Case NumDElem
				
				Case 0
					
					' The key is trimmed and upper-cased in the box itself before writing, so the
					' stored key, ValCle and the list text all match. Every other case does the
					' same with its own key box.
					TxtDElem48.Text = UCase(Trim(TxtDElem48.Text))
					If chkUtilisable.CheckState = System.Windows.Forms.CheckState.Checked Then
						Util = 1
					Else
						Util = 0
					End If
					If NumActionEnCours = 0 Then
						' Inserts give no column list, so values bind by table column position:
						' key, description, then the usable flag as 1 or 0.
						ExecuteSQL("insert into etats values(" & FcStr(TxtDElem48.Text) & "," & FcStr(TxtDElem47.Text) & "," & CStr(Util) & ")")
					Else 
						' The WHERE uses ValCle, the old key, so a changed code renames the
						' existing row instead of adding one.
						ExecuteSQL("update etats set id_etat=" & FcStr(TxtDElem48.Text) & ",des_etat=" & FcStr(TxtDElem47.Text) & ",etatutil=" & CStr(Util) & " where id_etat=" & FcStr(ValCle))
						'Propagation dans la table uniques (qui a suivi le code)
						ExecuteSQL("update uniques set etatutil=" & CStr(Util) & " where id_etat=" & FcStr(TxtDElem48.Text))
						'Propagation dans la table des mouvements de pièces
						ExecuteSQL("update mvts_pieces set idetat=" & FcStr(TxtDElem48.Text) & " where idetat=" & FcStr(ValCle))
					End If
					
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem48.Text
					
				Case 2
					
					TxtDElem3.Text = UCase(Trim(TxtDElem3.Text))
					If NumActionEnCours = 0 Then
						ExecuteSQL("insert into marques values(" & FcStr(TxtDElem3.Text) & "," & FcStr(TxtDElem4.Text) & ")")
					Else 
						ExecuteSQL("update marques set id_marque=" & FcStr(TxtDElem3.Text) & ",lib_marque=" & FcStr(TxtDElem4.Text) & " where id_marque=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem3.Text
					
				Case 3
					
					TxtDElem49.Text = UCase(Trim(TxtDElem49.Text))
					If NumActionEnCours = 0 Then
						ExecuteSQL("insert into habilitations values(" & FcStr(TxtDElem49.Text) & "," & FcStr(TxtDElem50.Text) & "," & FcStr(TxtDElem51.Text) & ")")
					Else 
						ExecuteSQL("update habilitations set id_habilitation=" & FcStr(TxtDElem49.Text) & ",des_habilitation=" & FcStr(TxtDElem50.Text) & ",alerte_empr=" & FcStr(TxtDElem51.Text) & " where id_habilitation=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem49.Text
					
				Case 4
					
					TxtDElem3.Text = UCase(Trim(TxtDElem3.Text))
					If NumActionEnCours = 0 Then
						ExecuteSQL("insert into metiers_tiers values(" & FcStr(TxtDElem3.Text) & "," & FcStr(TxtDElem4.Text) & ")")
					Else 
						' Cases 2 and 4 share TxtDElem3 and TxtDElem4 but write different tables,
						' so NumDElem alone decides where the text goes.
						ExecuteSQL("update metiers_tiers set id_mt=" & FcStr(TxtDElem3.Text) & ",lib_mt=" & FcStr(TxtDElem4.Text) & " where id_mt=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem3.Text
					
				Case 5
					
					TxtDElem5.Text = UCase(Trim(TxtDElem5.Text))
					If NumActionEnCours = 0 Then
						' The rate goes through FcNum while the code goes through FcStr.
						' EffaceEcran pre-fills the rate with 1 for a new currency.
						ExecuteSQL("insert into devises values(" & FcStr(TxtDElem5.Text) & "," & FcNum(TxtDElem6.Text) & ")")
					Else 
						' Renaming a currency also rewrites it in catalogues on the next
						' statement, matched on the old code in ValCle.
						ExecuteSQL("update devises set id_devise=" & FcStr(TxtDElem5.Text) & ",v_change=" & FcNum(TxtDElem6.Text) & " where id_devise=" & FcStr(ValCle))
						ExecuteSQL("update catalogues set devise=" & FcStr(TxtDElem5.Text) & " where devise=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem5.Text
					
				Case 7
					
					' The presence box becomes 1 or 0 for the last value of the intervenants
					' insert.
					If ChkPresent.CheckState = System.Windows.Forms.CheckState.Checked Then
						Util = 1
					Else
						Util = 0
					End If
					
					TxtInterv0.Text = UCase(Trim(TxtInterv0.Text))
					If NumActionEnCours = 0 Then
						ExecuteSQL("insert into intervenants values(" & FcStr(TxtInterv0.Text) & "," & FcStr(TxtInterv1.Text) & "," & FcStr(TxtInterv2.Text) & "," & FcStr(TxtInterv3.Text) & "," & FcStr(TxtInterv4.Text) & "," & FcStr(TxtInterv5.Text) & "," & FcStr(TxtInterv6.Text) & "," & CStr(Util) & ")")
					Else 
						ExecuteSQL("update intervenants set idinterv=" & FcStr(TxtInterv0.Text) & ",nominterv= " & FcStr(TxtInterv1.Text) & ",printerv=" & FcStr(TxtInterv2.Text) & ",reminterv=" & FcStr(TxtInterv3.Text) & ",numtel= " & FcStr(TxtInterv4.Text) & ",numport= " & FcStr(TxtInterv5.Text) & ",email= " & FcStr(TxtInterv6.Text) & ",present=" & CStr(Util) & " where idinterv=" & FcStr(ValCle))
						' A renamed participant is carried into pieces_sorties and retours. Both
						' are matched on the old key in ValCle.
						ExecuteSQL("update pieces_sorties set id_interv=" & FcStr(TxtInterv0.Text) & " where id_interv=" & FcStr(ValCle))
						ExecuteSQL("update retours set id_interv=" & FcStr(TxtInterv0.Text) & " where id_interv=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtInterv0.Text
					
				Case 8
					
					'Conversion de la valeur de la fréquence
					TxtDElem9.Text = UCase(Trim(TxtDElem9.Text))
					' ValfJ turns the entered value into days: kept as is for mode 0, times 7 for
					' mode 1, times 30 for mode 2. For example, 3 in mode 1 gives 21, and 2 in
					' mode 2 gives 60. Text that does not convert raises an exception and ends in
					' message 26.
					If RdbFreq0.Checked = True Then 
						NewModeV = 0
						ValfJ = CSng(TxtDElem10.Text)
					Else
						If RdbFreq1.Checked = True Then 
							NewModeV = 1
							' The Double product is narrowed to Single when stored in ValfJ.
							ValfJ = CDbl(TxtDElem10.Text) * 7
						Else
							NewModeV = 2
							ValfJ = CDbl(TxtDElem10.Text) * 30
						End If
					End If
					If NumActionEnCours = 0 Then
						' The raw value, the mode and the derived day count are all stored.
						ExecuteSQL("insert into frequences values(" & FcStr(TxtDElem9.Text) & "," & FcNum(TxtDElem10.Text) & "," & CStr(NewModeV) & "," & FcNum(ValfJ) & ")")
					Else 
						ExecuteSQL("update frequences set id_freq=" & FcStr(TxtDElem9.Text) & ",valf=" & FcNum(TxtDElem10.Text) & ",type_vf =" & CStr(NewModeV) & ",valj=" & FcNum(ValfJ) & " where id_freq=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem9.Text
					
				Case 9
					
					TxtDElem11.Text = UCase(Trim(TxtDElem11.Text))
					If NumActionEnCours = 0 Then
						ExecuteSQL("insert into u_stocks values(" & FcStr(TxtDElem11.Text) & "," & FcStr(TxtDElem12.Text) & "," & FcNum(TxtDElem13.Text) & ")")
					Else 
						ExecuteSQL("update u_stocks set id_unit=" & FcStr(TxtDElem11.Text) & ",des_unit=" & FcStr(TxtDElem12.Text) & ",val_conv=" & FcNum(TxtDElem13.Text) & " where id_unit=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem11.Text
					
				Case 16
					
					TxtDElem49.Text = UCase(Trim(TxtDElem49.Text))
					' The flag is inverted: a checked box writes 0 and an unchecked one writes 1.
					If chkEtatAffaire.Checked Then
						EtatAff = 0
					Else
						EtatAff = 1
					End If
					If NumActionEnCours = 0 Then
						ExecuteSQL("insert into affaires values(" & FcStr(TxtDElem49.Text) & "," & FcStr(TxtDElem50.Text) & "," & FcStr(TxtDElem51.Text) & "," & CStr(EtatAff) & ")")
					Else 
						ExecuteSQL("update affaires set id_affaire=" & FcStr(TxtDElem49.Text) & ",lib_affaire=" & FcStr(TxtDElem50.Text) & ",liblgaff=" & FcStr(TxtDElem51.Text) & ",etataff=" & CStr(EtatAff) & " where id_affaire=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem49.Text
					
				Case 20
					
					TxtDElem23.Text = UCase(Trim(TxtDElem23.Text))
					If NumActionEnCours = 0 Then
						ExecuteSQL("insert into zmag values(" & FcStr(TxtDElem23.Text) & "," & FcStr(TxtDElem24.Text) & ")")
					Else 
						ExecuteSQL("update zmag set id_zmag=" & FcStr(TxtDElem23.Text) & ",lib_zmag=" & FcStr(TxtDElem24.Text) & " where id_zmag=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem23.Text
					
				Case 21
					
					TxtDElem7.Text = UCase(Trim(TxtDElem7.Text))
					' Each of the three nature boxes maps to 1 when checked and 0 otherwise.
					If ChkNature0.CheckState = System.Windows.Forms.CheckState.Checked Then
						ChkNat0 = 1
					Else
						ChkNat0 = 0
					End If
					If ChkNature2.CheckState = System.Windows.Forms.CheckState.Checked Then
						ChkNat2 = 1
					Else
						ChkNat2 = 0
					End If
					If ChkNature3.CheckState = System.Windows.Forms.CheckState.Checked Then
						ChkNat3 = 1
					Else
						ChkNat3 = 0
					End If
					
					If NumActionEnCours = 0 Then
						' The insert fills the other tiers columns by position with null or 0 and
						' takes the currency from vgDevise, quoted directly rather than through
						' FcStr. The flags go in the order Nat0, Nat3, Nat2. The update below
						' names these fourni, presta and transport, the same order LectureDE
						' selects them in.
						ExecuteSQL("insert into tiers values(" & FcStr(TxtDElem7.Text) & "," & "'" & vgDevise & "'" & "," & FcStr(TxtDElem8.Text) & ",null,null,null,null,null,null,null,null,0,null,null,null,0,0," & CStr(ChkNat0) & "," & CStr(ChkNat3) & "," & CStr(ChkNat2) & ",null,null,null)")
					Else 
						ExecuteSQL("update tiers set id_tiers=" & FcStr(TxtDElem7.Text) & ",nom_tiers=" & FcStr(TxtDElem8.Text) & ",fourni=" & CStr(ChkNat0) & ",transport=" & CStr(ChkNat2) & ",presta=" & CStr(ChkNat3) & " where id_tiers=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem7.Text
					
				Case 22
					
					TxtDElem25.Text = UCase(Trim(TxtDElem25.Text))
					If NumActionEnCours = 0 Then
						ExecuteSQL("insert into centre_charge values(" & FcStr(TxtDElem25.Text) & "," & FcStr(TxtDElem26.Text) & ")")
					Else 
						ExecuteSQL("update centre_charge set id_cc=" & FcStr(TxtDElem25.Text) & ",des_cc=" & FcStr(TxtDElem26.Text) & " where id_cc=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem25.Text
					
				Case 23
					
					TxtDElem27.Text = UCase(Trim(TxtDElem27.Text))
					If NumActionEnCours = 0 Then
						' The sixth column of adr_fact is left null. adr_livr below follows the
						' same layout.
						ExecuteSQL("insert into adr_fact values(" & FcStr(TxtDElem27.Text) & "," & FcStr(TxtDElem28.Text) & "," & FcStr(TxtDElem29.Text) & "," & FcStr(TxtDElem30.Text) & "," & FcStr(TxtDElem31.Text) & ",null)")
					Else 
						ExecuteSQL("update adr_fact set id_adrfact=" & FcStr(TxtDElem27.Text) & ",adresse=" & FcStr(TxtDElem28.Text) & ",cp=" & FcStr(TxtDElem29.Text) & ",ville=" & FcStr(TxtDElem30.Text) & ",pays=" & FcStr(TxtDElem31.Text) & " where id_adrfact=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem27.Text
					
				Case 24
					
					TxtDElem32.Text = UCase(Trim(TxtDElem32.Text))
					If NumActionEnCours = 0 Then
						ExecuteSQL("insert into adr_livr values(" & FcStr(TxtDElem32.Text) & "," & FcStr(TxtDElem33.Text) & "," & FcStr(TxtDElem34.Text) & "," & FcStr(TxtDElem35.Text) & "," & FcStr(TxtDElem36.Text) & ",null)")
					Else 
						ExecuteSQL("update adr_livr set id_adrlivr=" & FcStr(TxtDElem32.Text) & ",adresse=" & FcStr(TxtDElem33.Text) & ",cp=" & FcStr(TxtDElem34.Text) & ",ville=" & FcStr(TxtDElem35.Text) & ",pays=" & FcStr(TxtDElem36.Text) & " where id_adrlivr=" & FcStr(ValCle))
					End If
					'Force à ce qu'on se place sur l'enregistrement en cours de modif
					ValCle = TxtDElem32.Text
					
			End Select
			
			' This line is reached only when every statement succeeded. On an exception the list
			' stays locked.
			LstDElem.Enabled = True
			
		Catch ex As Exception
			' Any exception from a conversion or from ExecuteSQL ends here, and the form stays in
			' edit mode with the box open and the toolbar locked, so the user can correct the
			' entry or cancel. No transaction wraps these statements, so in a case with several
			' statements, those run before the failure remain.
			Obj_Res_SYP.Message(26, "")
			Exit Sub
		End Try
		
		' LectureDE reloads the list and selects its first row. The selection is then set to
		' ValCle, which each case changed to the new key, so an insert or a renamed key is pointed
		' to again.
		LectureDE()
		LstDElem.SelectedItem = ValCle
		'Positionnement sur la nouvelle entrée
		If NumActionEnCours = 0 Then
			' Only creations are recorded in vgDernValCrea, which the Load handler clears each
			' time the form opens.
			vgDernValCrea = ValCle
		End If
		
		CmdVA0.Visible = False
		CmdVA1.Visible = False
		
		' Each case locks the group box that the toolbar handler opened for it, matching the
		' cancel handler's list. A NumDElem added there needs a line here too.
		Select Case NumDElem
			
			Case 0
				FraDelem17.Enabled = False
			Case 2
				FraDelem2.Enabled = False
			Case 4
				FraDelem2.Enabled = False
			Case 5
				FraDelem3.Enabled = False
			Case 7
				FraInterv.Enabled = False
			Case 8
				FraDelem5.Enabled = False
			Case 21
				FraDelem4.Enabled = False
			Case 9
				FraDelem6.Enabled = False
			Case 16
				FraDelem18.Enabled = False
			Case 3
				FraDelem18.Enabled = False
			Case 20
				FraDelem12.Enabled = False
			Case 22
				FraDelem13.Enabled = False
			Case 23
				FraDelem14.Enabled = False
			Case 24
				FraDelem15.Enabled = False
			
		End Select
		
		' The toolbar comes back only after the box is locked, which ends edit mode.
		TlbDElem.Enabled = True
		
	End Sub
	
	Private Sub FrmDElem_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
		
		' The five toolbar buttons sit at item indexes 0, 2, 4, 6 and 8, the same positions the
		' click handler switches on. These arrays and that Select Case must change together.
		Obj_Res_SYP.InitToolStrip(TlbDElem, 5, New Short(4) {0, 2, 4, 6, 8}, New Short(4) {30, 22, 23, 77, 27}, New Short(4) {75, 17, 18, 555, 22})
		
		'On traduit les titres des dico
		Select Case NumDElem
			
			' Each case titles the form, shows only the group box for the chosen dictionary and
			' loads label texts through LireChaine. NumDElem must already be set before the form
			' loads.
			Case 0
				Me.Text = LireChaine(689)
				FraDelem17.Visible = True
				LblDElem50.Text = LireChaine(28)
				LblDElem49.Text = LireChaine(29)
				chkUtilisable.Text = LireChaine(146) 'Utilisable
				
			Case 2
				Me.Text = LireChaine(357)
				FraDelem2.Visible = True
				LblDElem3.Text = LireChaine(28)
				LblDElem4.Text = LireChaine(29)
				' Cases 2 and 4 share these boxes, so each case sets its own length limits on
				' them.
				TxtDElem3.MaxLength = 60
				TxtDElem4.MaxLength = 250
				
			Case 3
				Me.Text = LireChaine(926)
				FraDelem18.Visible = True
				LblDElem51.Text = LireChaine(28)
				LblDElem52.Text = LireChaine(29)
				LblDElem53.Text = LireChaine(927) 'Alerte
				TxtDElem49.MaxLength = 50
				TxtDElem50.MaxLength = 250
				TxtDElem51.MaxLength = 250
				' Cases 3 and 16 share FraDelem18. The state box is hidden here and shown for case
				' 16.
				chkEtatAffaire.Visible = False
				
			Case 4
				Me.Text = LireChaine(90)
				FraDelem2.Visible = True
				LblDElem3.Text = LireChaine(28)
				LblDElem4.Text = LireChaine(29)
				TxtDElem3.MaxLength = 30
				TxtDElem4.MaxLength = 80
				
			Case 5
				Me.Text = LireChaine(106)
				FraDelem3.Visible = True
				LblDElem5.Text = LireChaine(103)
				LblDElem6.Text = LireChaine(108)
				
			Case 7
				Me.Text = LireChaine(494)
				FraInterv.Visible = True
				
				LblInterv0.Text = LireChaine(28)
				LblInterv1.Text = LireChaine(88)
				LblInterv2.Text = LireChaine(142)
				LblInterv3.Text = LireChaine(31)
				LblInterv4.Text = LireChaine(95)
				LblInterv5.Text = LireChaine(735)
				LblInterv6.Text = LireChaine(97)
				ChkPresent.Text = LireChaine(77)
				
				' Only participants show items 6 and 7. Item 6 is the one the click handler uses
				' to open the barcode dialog.
				TlbDElem.Items(6).Visible = True
				TlbDElem.Items(7).Visible = True
				
			Case 8
				Me.Text = LireChaine(869)
				FraDelem5.Visible = True
				LblDElem9.Text = LireChaine(28)
				LblDElem10.Text = LireChaine(132)
				RdbFreq0.Text = LireChaine(870)
				RdbFreq1.Text = LireChaine(871)
				RdbFreq2.Text = LireChaine(872)
				
			Case 9
				Me.Text = LireChaine(136)
				FraDelem6.Visible = True
				LblDElem11.Text = LireChaine(28)
				LblDElem12.Text = LireChaine(29)
				LblDElem13.Text = LireChaine(137)
				
			Case 16
				Me.Text = LireChaine(835)
				FraDelem18.Visible = True
				LblDElem51.Text = LireChaine(28)
				LblDElem52.Text = LireChaine(29)
				LblDElem53.Text = LireChaine(31)
				chkEtatAffaire.Text = LireChaine(159)
				TxtDElem49.MaxLength = 30
				TxtDElem50.MaxLength = 255
				' A MaxLength of 0 removes the fixed limit on the third box, which case 3 sets to
				' 250.
				TxtDElem51.MaxLength = 0
				chkEtatAffaire.Visible = True
				
			Case 20
				' Cases 20 and 22 take their title from strTabVocab instead of LireChaine.
				Me.Text = strTabVocab(1)
				FraDelem12.Visible = True
				LblDElem24.Text = LireChaine(28)
				LblDElem25.Text = LireChaine(29)
				
			Case 21
				Me.Text = LireChaine(337)
				FraDelem4.Visible = True
				LblDElem7.Text = LireChaine(28)
				LblDElem8.Text = LireChaine(88)
				ChkNature0.Text = LireChaine(104)
				ChkNature2.Text = LireChaine(51)
				ChkNature3.Text = LireChaine(360)
				
			Case 22
				Me.Text = strTabVocab(6)
				FraDelem13.Visible = True
				LblDElem26.Text = LireChaine(28)
				LblDElem27.Text = LireChaine(29)
				
			Case 23
				Me.Text = LireChaine(450)
				FraDelem14.Visible = True
				LblDElem28.Text = LireChaine(28)
				LblDElem29.Text = LireChaine(91)
				LblDElem30.Text = LireChaine(92)
				LblDElem31.Text = LireChaine(93)
				LblDElem32.Text = LireChaine(94)
				
			Case 24
				Me.Text = LireChaine(451)
				FraDelem15.Visible = True
				LblDElem33.Text = LireChaine(28)
				LblDElem34.Text = LireChaine(91)
				LblDElem35.Text = LireChaine(92)
				LblDElem36.Text = LireChaine(93)
				LblDElem37.Text = LireChaine(94)
				
		End Select
		
		' DroitsTLBEnvi holds one character per right. Position 1 governs every dictionary except
		' tiers, and position 3 governs tiers. Without a 1 there, items 0 to 5 are hidden, which
		' covers add, edit and delete but leaves quit at index 8.
		If NumDElem <> 21 Then
			If Mid(DroitsTLBEnvi, 1, 1) <> CStr(1) Then
				'Cache les boutons des ateliers (dico_elem)
				For I As Short = 0 To 5
					TlbDElem.Items.Item(I).Visible = False
				Next I
			End If
		Else
			If Mid(DroitsTLBEnvi, 3, 1) <> CStr(1) Then
				'Cache les boutons des tiers
				For I As Short = 0 To 5
					TlbDElem.Items.Item(I).Visible = False
				Next I
			End If
		End If
		
		
		' Cleared before loading, so it only holds a key created while this form is open.
		vgDernValCrea = ""
		
		LectureDE()
		
	End Sub
	
	''' <summary>
	''' Loads the rows of the current dictionary into oDataSetDElem and fills LstDElem with the
	''' first column of each row, so every query must return the key first. The tiers query names
	''' its columns to keep id_tiers first.
	''' </summary>
	Private Sub LectureDE()
		
		Dim SqlStr As String
		Dim I As Integer
		
		'Sélection de la base
		Select Case NumDElem
			
			Case 0
				SqlStr = "select * from etats order by id_etat"
			Case 2
				SqlStr = "select * from marques order by id_marque"
			Case 3
				SqlStr = "select * from habilitations order by id_habilitation"
			Case 4
				SqlStr = "select * from metiers_tiers order by id_mt"
			Case 5
				SqlStr = "select * from devises order by id_devise"
			Case 7
				SqlStr = "select * from intervenants order by idinterv"
			Case 8
				SqlStr = "select * from frequences order by id_freq"
			Case 21
				SqlStr = "select id_tiers,nom_tiers,fourni,presta,transport from tiers order by id_tiers"
			Case 9
				SqlStr = "select * from u_stocks order by id_unit"
			Case 16
				SqlStr = "select * from affaires order by id_affaire"
			Case 20
				SqlStr = "select * from zmag order by id_zmag"
			Case 22
				SqlStr = "select * from centre_charge order by id_cc"
			Case 23
				SqlStr = "select * from adr_fact order by id_adrfact"
			Case 24
				SqlStr = "select * from adr_livr order by id_adrlivr"
				
		End Select
		
		' The previous dataset is released before OuvrirDataSet fills the variable again.
		If Not IsNothing(oDataSetDElem) Then oDataSetDElem.Dispose()
		
		LstDElem.Items.Clear()
		
		OuvrirDataSet(SqlStr, oDataSetDElem)
		
		'Chargement de la liste
		For I = 0 To oDataSetDElem.Tables(0).Rows.Count - 1
			LstDElem.Items.Add(oDataSetDElem.Tables(0).Rows(I).Item(0))
		Next I
		
		' With rows, the first entry is selected and edit and delete come back, along with the
		' barcode item for participants only. With none, the screen is cleared and the list, edit,
		' delete and barcode items are disabled, leaving add as the only way forward.
		If LstDElem.Items.Count > 0 Then
			LstDElem.SelectedIndex = 0
			TlbDElem.Items(2).Enabled = True
			TlbDElem.Items(4).Enabled = True
			If NumDElem = 7 Then
				TlbDElem.Items(6).Enabled = True
			End If
		Else
			Call EffaceEcran()
			LstDElem.Enabled = False
			TlbDElem.Items(2).Enabled = False
			TlbDElem.Items(4).Enabled = False
			TlbDElem.Items(6).Enabled = False
		End If
		
	End Sub
	
	''' <summary>
	''' Resets the boxes of the current dictionary to the values a new entry starts with. Fields get
	''' empty text, or defaults where one is needed: a rate or conversion of 1, checked flags, and
	''' the first mode for frequencies. It runs before an add, and when the list is empty.
	''' </summary>
	Private Sub EffaceEcran()
		
		Select Case NumDElem
			
			Case 0
				TxtDElem48.Text = ""
				TxtDElem47.Text = ""
				chkUtilisable.CheckState = System.Windows.Forms.CheckState.Checked
			Case 2
				TxtDElem3.Text = ""
				TxtDElem4.Text = ""
			Case 3
				TxtDElem49.Text = ""
				TxtDElem50.Text = ""
				TxtDElem51.Text = ""
			Case 4
				TxtDElem3.Text = ""
				TxtDElem4.Text = ""
			Case 5
				TxtDElem5.Text = ""
				TxtDElem6.Text = "1"
			Case 7
				TxtInterv0.Text = ""
				TxtInterv1.Text = ""
				TxtInterv2.Text = ""
				TxtInterv3.Text = ""
				TxtInterv4.Text = ""
				TxtInterv5.Text = ""
				TxtInterv6.Text = ""
				ChkPresent.Checked = True
			Case 8
				TxtDElem9.Text = ""
				TxtDElem10.Text = ""
				RdbFreq0.Checked = True
			Case 21
				TxtDElem7.Text = ""
				TxtDElem8.Text = ""
				ChkNature0.CheckState = System.Windows.Forms.CheckState.Checked
				ChkNature2.CheckState = System.Windows.Forms.CheckState.Checked
				ChkNature3.CheckState = System.Windows.Forms.CheckState.Checked
			Case 9
				TxtDElem11.Text = ""
				TxtDElem12.Text = ""
				TxtDElem13.Text = "1"
			Case 16
				TxtDElem49.Text = ""
				TxtDElem50.Text = ""
				TxtDElem51.Text = ""
			Case 20
				TxtDElem23.Text = ""
				TxtDElem24.Text = ""
			Case 22
				TxtDElem25.Text = ""
				TxtDElem26.Text = ""
			Case 23
				TxtDElem27.Text = ""
				TxtDElem28.Text = ""
				TxtDElem29.Text = ""
				TxtDElem30.Text = ""
				TxtDElem31.Text = ""
			Case 24
				TxtDElem32.Text = ""
				TxtDElem33.Text = ""
				TxtDElem34.Text = ""
				TxtDElem35.Text = ""
				TxtDElem36.Text = ""
		End Select
	End Sub
	
End Class
