' Maintains the tiers table and its related contacts, trade links, catalogue and order history in
' a single form. Loading sets the captions, fills the currency combo and the trade filter, and
' RemplirCboFiltre then calls LectureTiers. LectureTiers fills the list grid from oDataSetTiers
' and selects its first row. AfficheDonnee copies that row into the text boxes and reloads the
' four side grids keyed on TxtTiers0. Toolbar buttons 0 and 2 switch to edit mode by storing their
' index in NumActionEnCours and the current id in ValCle. CmdVA0 saves and CmdVA1 cancels, and
' both reset NumActionEnCours to -1, which the focus and tab handlers read.
Option Strict Off
Option Explicit On

Imports C1.Win.C1List
Imports C1.Win.C1FlexGrid
Imports System.Data
Imports VB = Microsoft.VisualBasic
Friend Class FrmTiers
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Cached tiers result shared by several methods: LectureTiers disposes and reopens it,
	''' AfficheDonnee looks up rows in it by id, CmdVA1 checks its row count, and the close button
	''' disposes it.
	''' </summary>
	Dim oDataSetTiers As DataSet
	
	''' <summary>
	''' Holds -1 while browsing and otherwise the toolbar index that started editing: 0 means add
	''' and 2 means modify.
	''' </summary>
	Dim NumActionEnCours As Short
	
	'Variable de navigation dans le tableau
	Dim ValCle As String
	
	
	''' <summary>
	''' Lists the orders of the displayed tiers whose etat_cde is above 0, sorted by date, and pairs
	''' each dataset column with one format letter.
	''' </summary>
	Private Sub AfficheVSFHisto()
		Dim oDs As DataSet
		
		'Affiche des pièces déjà commandée
		
		OuvrirDataSet("select n_cde,dcde,mt_cde,emetteur " & "from commandes where etat_cde >0 and id_tiers=" & FcStr(TxtTiers0.Text) & " order by dcde", oDs)
		RemplirC1FG_DS(C1FGHisto, oDs, 1, 0, 4, New Short() {0, 1, 2, 3}, New Char() {"T", "D", "N", "T"}, True)
		' The local dataset is released once the grid has been filled, and the same happens in the
		' other three side-grid loaders.
		oDs.Dispose()
	End Sub
	
	Private Sub AfficheVsFMetiers()
		Dim oDs As DataSet
		
		' Joins the link table metiers_de with metiers_tiers so that each trade code linked to
		' this tiers shows with its label.
		OuvrirDataSet("select metiers_de.id_mt,lib_mt from metiers_de,metiers_tiers " & "where metiers_de.id_mt=metiers_tiers.id_mt and metiers_de.id_tiers=" & FcStr(TxtTiers0.Text) & " order by metiers_de.id_mt", oDs)
		
		RemplirC1FG_DS(C1FGMetiers, oDs, 1, 0, 2, New Short() {0, 1}, New Char() {"T", "T"}, True)
		oDs.Dispose()
	End Sub
	
	Private Sub AfficheVsFCatalogue()
		Dim oDs As DataSet
		
		
		' Joins catalogues with pieces to show each part this tiers supplies, with its price, the
		' tiers' reference and the lead time.
		OuvrirDataSet("select catalogues.id_piece,des_piece,prix_cat,ref_tiers,delai " & "from catalogues,pieces " & "where catalogues.id_piece=pieces.id_piece and catalogues.id_tiers=" & FcStr(TxtTiers0.Text) & " order by catalogues.id_piece", oDs)
		RemplirC1FG_DS(C1FGCatalogue, oDs, 1, 0, 5, New Short() {0, 1, 2, 3, 4}, New Char() {"T", "T", "V", "T", "S"}, True)
		oDs.Dispose()
		
	End Sub
	
	Private Sub AfficheVsFContacts()
		Dim oDs As DataSet
		
		
		
		OuvrirDataSet("select * " & "from contacts " & "where contacts.id_tiers=" & FcStr(TxtTiers0.Text) & " order by nom_ct", oDs)
		
		' Dataset columns 1 to 7 go into grid columns 0 to 6 and column 0 is skipped, because the
		' contact insert below puts the tiers id first.
		RemplirC1FG_DS(C1FGContacts, oDs, 1, 0, 7, New Short() {1, 2, 3, 4, 5, 6, 7}, New Char() {"T", "T", "T", "T", "T", "T", "T"}, True)
		oDs.Dispose()
	End Sub
	
	Private Sub CboDevise_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CboDevise.SelectedIndexChanged
		
		' Index 1 opens FrmDElem (NumDElem 5) to create a currency. Index 0 acts as "no currency":
		' saving writes Null for it, and a DBNull currency selects it again.
		If CboDevise.SelectedIndex = 1 Then
			NumDElem = 5
			Dim NewForm = New FrmDElem
			NewForm.ShowDialog()
			NewForm.Dispose()
			' Refills the combo so that a new entry is present. Then it selects the value reported
			' in vgDernValCrea, or falls back to index 0 when nothing was created.
			RemplirCbo("devises", "id_devise", "", CboDevise, True, False, True)
			
			If vgDernValCrea = "" Then
				CboDevise.SelectedIndex = 0
			Else
				CboDevise.SelectedItem = vgDernValCrea
			End If
		End If
	End Sub
	
	Private Sub FrmTiers_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Text = LireChaine(87)
		
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
		
		Dim i As Short
		' Toolbar items sit at even indices 0 to 10, and TlbTiers_ButtonClick switches on those
		' same indices.
		Obj_Res_SYP.InitToolStrip(TlbTiers, 6, New Short() {0, 2, 4, 6, 8, 10}, New Short() {30, 22, 23, 77, 26, 27}, New Short() {75, 17, 18, 555, 21, 22})
		
		Obj_Res_SYP.InitToolStrip(TlbFct0, 1, New Short() {0}, New Short() {37}, New Short() {203})
		Obj_Res_SYP.InitToolStrip(TlbFct1, 1, New Short() {0}, New Short() {37}, New Short() {203})
		
		Obj_Res_SYP.InitToolStrip(TlbContacts, 3, New Short() {0, 2, 4}, New Short() {38, 39, 40}, New Short() {212, 213, 214})
		
		C1FGMetiers.Cols(0).Caption = LireChaine(28)
		C1FGMetiers.Cols(1).Caption = LireChaine(29)
		Init_C1FG(C1FGMetiers, 1)
		
		C1FGCatalogue.Cols(0).Caption = strTabVocab(11)
		C1FGCatalogue.Cols(1).Caption = LireChaine(29)
		C1FGCatalogue.Cols(2).Caption = LireChaine(114)
		C1FGCatalogue.Cols(3).Caption = LireChaine(300)
		C1FGCatalogue.Cols(4).Caption = LireChaine(321)
		Init_C1FG(C1FGCatalogue, 1)
		
		C1FGContacts.Cols(0).Caption = LireChaine(88)
		C1FGContacts.Cols(1).Caption = LireChaine(142)
		C1FGContacts.Cols(2).Caption = LireChaine(734)
		C1FGContacts.Cols(3).Caption = LireChaine(95)
		C1FGContacts.Cols(4).Caption = LireChaine(735)
		C1FGContacts.Cols(5).Caption = LireChaine(96)
		C1FGContacts.Cols(6).Caption = LireChaine(97)
        Init_C1FG(C1FGContacts, 1)
		
		C1FGHisto.Cols(0).Caption = LireChaine(264)
		C1FGHisto.Cols(1).Caption = LireChaine(248)
		C1FGHisto.Cols(2).Caption = LireChaine(428)
		C1FGHisto.Cols(3).Caption = LireChaine(407)
		Init_C1FG(C1FGHisto, 1)
		
		LblTiers0.Text = LireChaine(28)
		LblTiers1.Text = LireChaine(88)
		LblTiers2.Text = LireChaine(91)
		LblTiers3.Text = LireChaine(92)
		LblTiers4.Text = LireChaine(93)
		LblTiers5.Text = LireChaine(94)
		LblTiers6.Text = LireChaine(95)
		LblTiers7.Text = LireChaine(96)
		LblTiers8.Text = LireChaine(97)
		
		LblTiers9.Text = LireChaine(31)
		LblTiers10.Text = LireChaine(98)
		LblTiers11.Text = LireChaine(39)
		LblTiers12.Text = LireChaine(99)
		LblTiers13.Text = LireChaine(100)
		LblTiers14.Text = LireChaine(101)
		LblTiers15.Text = LireChaine(102)
		LblTiers16.Text = LireChaine(103)
		
		LblTiers18.Text = LireChaine(821)
		LblTiers19.Text = LireChaine(824)
		LblTiers20.Text = LireChaine(825)
		
		ChkNature0.Text = LireChaine(104)
		ChkNature1.Text = LireChaine(360)
		ChkNature2.Text = LireChaine(51)
		
		TabPage1.Text = LireChaine(196)
		TabPage2.Text = LireChaine(197)
		TabPage3.Text = LireChaine(345)
		TabPage4.Text = LireChaine(344)
		TabPage5.Text = LireChaine(346)
		TabPage7.Text = LireChaine(245)
		
		C1FGTiers1.Cols(0).Caption = LireChaine(28)
		C1FGTiers1.Cols(1).Caption = LireChaine(88)
		Init_C1FG(C1FGTiers1, 2)
		
		' Unless the third character of the rights string is "1", items 0 to 9 are hidden and only
		' item 10, which closes the form, stays usable. The function toolbars and the contact
		' toolbar are hidden as well.
		If (Mid(DroitsTLBEnvi, 3, 1) <> "1") Then
			For i = 0 To 9
				TlbTiers.Items(i).Visible = False
			Next i
			TlbFct0.Visible = False
			TlbFct1.Visible = False
			TlbContacts.Visible = False
		End If
		
		
		' Items 5 and 6 are hidden when vgUtiliseCB is 0, and item 6 is the button that opens
		' FrmCBarres.
		If vgUtiliseCB = 0 Then
			TlbTiers.Items(5).Visible = False
			TlbTiers.Items(6).Visible = False
		End If
		
		' The currency combo must be filled before RemplirCboFiltre, because that call reaches
		' AfficheDonnee, which sets CboDevise.
		RemplirCbo("devises", "id_devise", "", CboDevise, True, False, True)
		CboDevise.SelectedIndex = 0
		
		RemplirCboFiltre()
		
		' Browse mode is only declared after the initial load. Until this line the field holds its
		' default value of 0.
		NumActionEnCours = -1
		
		Me.Left = 0
		' The form spans the full width of the primary screen, and FrmTiers_Resize then lays out
		' the grid, tabs and buttons.
		Me.Width = Screen.PrimaryScreen.Bounds.Width
		
		
	End Sub
	
	''' <summary>
	''' Index 0 adds a contact, 2 edits the selected one and 4 deletes it. Any runtime error in
	''' these branches shows message 11.
	''' </summary>
	Private Sub TlbContacts_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbContacts_Button1.Click, _TlbContacts_Button2.Click, _TlbContacts_Button3.Click, _TlbContacts_Button4.Click, _TlbContacts_Button5.Click
		Dim Bouton As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
		
		On Error GoTo L0
		
		Select Case Bouton.Owner.Items.IndexOf(Bouton)
			Case 0
				' The global value 16 is set before PreChargement runs on the shared line-edit
				' form.
				vgTypeChoixG = 16
				
				Dim NewForm = New FrmEditionLigne
				
				NewForm.PreChargement()
				
				NewForm.ShowDialog()
				
				' RetourValide is a global flag set by the dialog, and the database and grid are
				' touched only when it is True.
				If RetourValide = True Then
					' The values are positional, with the tiers id first and then the seven fields
					' in grid column order.
					ExecuteSQL("insert into contacts values(" & FcStr(TxtTiers0.Text) & "," & FcStr(NewForm.TxtTaches44.Text) & "," & FcStr(NewForm.TxtTaches45.Text) & "," & FcStr(NewForm.TxtTaches46.Text) & "," & FcStr(NewForm.TxtTaches47.Text) & "," & FcStr(NewForm.TxtTaches48.Text) & "," & FcStr(NewForm.TxtTaches49.Text) & "," & FcStr(NewForm.TxtTaches50.Text) & ")")
					
					' AddItem splits the tab-separated text across consecutive columns and appends
					' the row without re-sorting.
					C1FGContacts.AddItem(NewForm.TxtTaches44.Text & Chr(9) & NewForm.TxtTaches45.Text & Chr(9) & NewForm.TxtTaches46.Text & Chr(9) & NewForm.TxtTaches47.Text & Chr(9) & NewForm.TxtTaches48.Text & Chr(9) & NewForm.TxtTaches49.Text & Chr(9) & NewForm.TxtTaches50.Text)
					
					C1FGContacts.AutoSizeCols()
					
				End If
				NewForm.Dispose()
				
			Case 2
				' Row 0 is the header row, so a data row must be selected.
				If C1FGContacts.Row > 0 Then
					vgTypeChoixG = 16
					Dim NewForm = New FrmEditionLigne
					
					NewForm.PreChargement()
					
					NewForm.TxtTaches44.Text = C1FGContacts.Item(C1FGContacts.Row, 0)
					NewForm.TxtTaches45.Text = C1FGContacts.Item(C1FGContacts.Row, 1)
					NewForm.TxtTaches46.Text = C1FGContacts.Item(C1FGContacts.Row, 2)
					NewForm.TxtTaches47.Text = C1FGContacts.Item(C1FGContacts.Row, 3)
					NewForm.TxtTaches48.Text = C1FGContacts.Item(C1FGContacts.Row, 4)
					NewForm.TxtTaches49.Text = C1FGContacts.Item(C1FGContacts.Row, 5)
					NewForm.TxtTaches50.Text = C1FGContacts.Item(C1FGContacts.Row, 6)
					
					NewForm.ShowDialog()
					If RetourValide = True Then
						' Rows are matched on the old nom_ct, read from the grid before the grid
						' is overwritten, and on the tiers id. This lets a contact be renamed, and
						' it also means every contact of this tiers with the same name is updated.
						ExecuteSQL("update contacts set nom_ct=" & FcStr(NewForm.TxtTaches44.Text) & ",prenom_ct=" & FcStr(NewForm.TxtTaches45.Text) & ",fonction_ct=" & FcStr(NewForm.TxtTaches46.Text) & ",numport=" & FcStr(NewForm.TxtTaches48.Text) & ",email=" & FcStr(NewForm.TxtTaches50.Text) & ",numtel=" & FcStr(NewForm.TxtTaches47.Text) & ",numfax=" & FcStr(NewForm.TxtTaches49.Text) & " where nom_ct = " & FcStr(C1FGContacts.Item(C1FGContacts.Row, 0)) & " and id_tiers = " & FcStr(TxtTiers0.Text))
						
						' The grid is changed only after ExecuteSQL returns. If the SQL fails,
						' control jumps to L0 and the grid keeps its old values.
						C1FGContacts.Item(C1FGContacts.Row, 0) = NewForm.TxtTaches44.Text
						C1FGContacts.Item(C1FGContacts.Row, 1) = NewForm.TxtTaches45.Text
						C1FGContacts.Item(C1FGContacts.Row, 2) = NewForm.TxtTaches46.Text
						C1FGContacts.Item(C1FGContacts.Row, 3) = NewForm.TxtTaches47.Text
						C1FGContacts.Item(C1FGContacts.Row, 4) = NewForm.TxtTaches48.Text
						C1FGContacts.Item(C1FGContacts.Row, 5) = NewForm.TxtTaches49.Text
						C1FGContacts.Item(C1FGContacts.Row, 6) = NewForm.TxtTaches50.Text
						
						C1FGContacts.AutoSizeCols()
					End If
					NewForm.Dispose()
				End If
				
			Case 4
				If C1FGContacts.Row > 0 Then
					If Obj_Res_SYP.Dialogue(23, 732, "", "", "", "") Then
						' The delete matches on name and tiers id in the same way as the update,
						' so duplicate names for one tiers are all removed, while only the
						' selected grid row is removed.
						ExecuteSQL("delete from contacts where nom_ct=" & FcStr(C1FGContacts.Item(C1FGContacts.Row, 0)) & " and id_tiers=" & FcStr(TxtTiers0.Text))
						C1FGContacts.RemoveItem(C1FGContacts.Row)
					End If
				End If
		End Select
		
		Exit Sub
L0: 
		
		Obj_Res_SYP.Message(11, "")
		
	End Sub
	
	''' <summary>
	''' Returns focus to the list grid when it is enabled, or to the toolbar otherwise.
	''' </summary>
	Private Sub C1Cbo_Metiers_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Metiers.Close
		If C1FGTiers1.Enabled = True Then
			C1FGTiers1.Select()
		Else
			TlbTiers.Select()
		End If
	End Sub
	
	Private Sub C1Cbo_Metiers_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Metiers.LostFocus
		' Runs only in browse mode, so that changing the filter cannot reload the list in the
		' middle of an edit.
		If NumActionEnCours = -1 Then
			' Index 2 opens FrmDElem with NumDElem 4 and then rebuilds the filter, which also
			' reloads the list. Any other choice just reloads the list with the new filter.
			If C1Cbo_Metiers.SelectedIndex = 2 Then
				NumDElem = 4
				
				Dim NewForm = New FrmDElem
				NewForm.ShowDialog()
				NewForm.Dispose()
				RemplirCboFiltre()
			Else
				LectureTiers("")
			End If
		End If
	End Sub
	
	Private Sub RemplirCboFiltre()
		' Rebuilding the filter combo is always followed by a reload, so the list matches the
		' filter.
		RemplirC1Combo(C1Cbo_Metiers, LireChaine(89), "metiers_tiers", 2, LireChaine(28) & ";" & LireChaine(29), "*", "", "id_mt", True, True, True, False)
		LectureTiers("")
	End Sub
	
	
	''' <summary>
	''' Reloads oDataSetTiers according to the filter. strSelection is the id to reselect after the
	''' reload, and an empty string selects the first row.
	''' </summary>
	Private Sub LectureTiers(ByVal strSelection As String)
		
		Dim strs As String
		' Index 0 gives tiers with no trade link. Index 1 or -1 gives all tiers, so for example
		' the query becomes "select * from tiers  order by id_tiers". Higher indices give tiers
		' linked to the trade code shown in the combo.
		If C1Cbo_Metiers.SelectedIndex = 0 Then
			strs = "where id_tiers not in (select id_tiers from metiers_de)"
		Else
			If C1Cbo_Metiers.SelectedIndex = 1 Or C1Cbo_Metiers.SelectedIndex = -1 Then
				strs = ""
			Else
				strs = "where id_tiers in " & "(select id_tiers from metiers_de where id_mt=" & FcStr(C1Cbo_Metiers.Text) & ")"
			End If
		End If
		
		' The previous dataset is released before it is replaced.
		If Not IsNothing(oDataSetTiers) Then oDataSetTiers.Dispose()
		OuvrirDataSet("select * from tiers " & strs & " order by id_tiers", oDataSetTiers)
		
		' The list shows dataset columns 0 and 2, which the insert order makes the id and the
		' name.
		RemplirC1FG_DS(C1FGTiers1, oDataSetTiers, 1, 0, 2, New Short() {0, 2}, New Char() {"T", "T"}, True)
		
		' More than one row means at least one data row exists below the header.
		If C1FGTiers1.Rows.Count > 1 Then
			C1FGTiers1.Enabled = True
			
			C1FGTiers1.Row = 1
			
			' Modify, delete and barcodes are enabled only when there is a record to act on.
			TlbTiers.Items(2).Enabled = True
			TlbTiers.Items(4).Enabled = True
			TlbTiers.Items(6).Enabled = True
			If strSelection <> "" Then
				AfficheElement(strSelection)
			Else
				AfficheDonnee()
			End If
		Else
			EffaceEcran()
			C1FGTiers1.Enabled = False
			TlbTiers.Items(2).Enabled = False
			TlbTiers.Items(4).Enabled = False
			TlbTiers.Items(6).Enabled = False
			
		End If
		
	End Sub
	
	''' <summary>
	''' Resets the fields for a new entry, using the default nature (first box checked) and the
	''' default currency vgDevise.
	''' </summary>
	Private Sub EffaceEcran()
		TxtTiers0.Text = ""
		TxtTiers1.Text = ""
		TxtTiers2.Text = ""
		TxtTiers3.Text = ""
		TxtTiers4.Text = ""
		TxtTiers5.Text = ""
		TxtTiers6.Text = ""
		TxtTiers7.Text = ""
		TxtTiers8.Text = ""
		TxtTiers9.Text = ""
		TxtTiers10.Text = ""
		TxtTiers11.Text = ""
		TxtTiers12.Text = ""
		TxtTiers13.Text = ""
		TxtTiers14.Text = ""
		TxtTiers15.Text = ""
		
		TxtTiers17.Text = ""
		TxtTiers18.Text = ""
		TxtTiers19.Text = ""
		
		ChkNature0.CheckState = System.Windows.Forms.CheckState.Checked
		ChkNature1.CheckState = System.Windows.Forms.CheckState.Unchecked
		ChkNature2.CheckState = System.Windows.Forms.CheckState.Unchecked
        CboDevise.Text = vgDevise
    End Sub
	
	Private Sub AfficheDonnee()
		Dim oDT As DataRow
		If C1FGTiers1.Row > 0 Then
			Try
				' DataTable.Select returns an empty array when no row has this id, so the (0)
				' index throws. The Catch then falls back to the first dataset row.
				oDT = oDataSetTiers.Tables(0).Select("id_tiers=" & FcStr(C1FGTiers1.Item(C1FGTiers1.Row, 0)))(0)
			Catch
				oDT = oDataSetTiers.Tables(0).Rows(0)
			End Try
			
			' Column indices follow the insert order in CmdVa0_Click. For example, column 3 is
			' id_compta and goes into TxtTiers11, column 11 is delai and goes into TxtTiers10, and
			' column 12 is comm and goes into TxtTiers9.
			TxtTiers0.Text = oDT(0)
			' A DBNull currency maps to combo index 0, which mirrors the save writing Null for
			' index 0.
			If IsDBNull(oDT(1)) = True Then
				CboDevise.SelectedIndex = 0
			Else
				CboDevise.Text = oDT(1)
			End If
			TxtTiers1.Text = AfficheStr(oDT(2))
			TxtTiers2.Text = AfficheStr(oDT(4))
			TxtTiers3.Text = AfficheStr(oDT(5))
			TxtTiers4.Text = AfficheStr(oDT(6))
			TxtTiers5.Text = AfficheStr(oDT(7))
			TxtTiers6.Text = AfficheStr(oDT(8))
			TxtTiers7.Text = AfficheStr(oDT(9))
			TxtTiers8.Text = AfficheStr(oDT(10))
			TxtTiers9.Text = AfficheStr(oDT(12))
			TxtTiers10.Text = AfficheStr(oDT(11))
			TxtTiers11.Text = AfficheStr(oDT(3))
			TxtTiers12.Text = AfficheStr(oDT(13))
			TxtTiers13.Text = AfficheStr(oDT(14))
			TxtTiers14.Text = AfficheNum(5, oDT(15))
			TxtTiers15.Text = AfficheNum(5, oDT(16))
			TxtTiers17.Text = AfficheStr(oDT(20))
			TxtTiers18.Text = AfficheStr(oDT(21))
			TxtTiers19.Text = AfficheStr(oDT(22))
			
			' Columns 17 to 19 hold the three nature flags. Only the value 1 checks a box, and any
			' other value leaves it unchecked.
			If oDT(17) = 1 Then
				ChkNature0.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				ChkNature0.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			If oDT(18) = 1 Then
				ChkNature1.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				ChkNature1.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			If oDT(19) = 1 Then
				ChkNature2.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				ChkNature2.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			
			' These loaders read TxtTiers0, so they must run after the id has been copied into it.
			AfficheVsFMetiers()
			AfficheVsFCatalogue()
			AfficheVSFHisto()
			AfficheVsFContacts()
		End If
	End Sub
	
	Private Sub AfficheElement(ByVal vIdent As String)
		' Searches grid column 0 from row 1 for the requested id, scrolls that row into view and
		' displays it.
		C1FGTiers1.Row = C1FGTiers1.FindRow(vIdent, 1, 0, True, True, False)
		C1FGTiers1.ShowCell(C1FGTiers1.Row, 0)
		AfficheDonnee()
	End Sub
	
	''' <summary>
	''' Index 0 adds, 2 modifies, 4 deletes, 6 opens barcodes, 8 prints and 10 closes the form.
	''' </summary>
	Private Sub TlbTiers_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbTiers_Button1.Click, _TlbTiers_Button2.Click, _TlbTiers_Button3.Click, _TlbTiers_Button4.Click, _TlbTiers_Button5.Click, _TlbTiers_Button6.Click, _TlbTiers_Button7.Click, _TlbTiers_Button8.Click, _TlbTiers_Button9.Click, _TlbTiers_Button10.Click, _TlbTiers_Button11.Click
		Dim Bouton As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
		Select Case Bouton.Owner.Items.IndexOf(Bouton)
			Case 0, 2
				
				TlbTiers.Enabled = False
				C1FGTiers1.Enabled = False
				CmdVA0.Visible = True
				CmdVA1.Visible = True
				FraTiers0.Enabled = True
				FraTiers1.Enabled = True
				
				' Storing the button index gives 0 for add and 2 for modify, and CmdVa0_Click
				' relies on these values.
				NumActionEnCours = Bouton.Owner.Items.IndexOf(Bouton)
				
				If NumActionEnCours = 0 Then
					EffaceEcran()
					
					TabCTiers.SelectedIndex = 0
				Else
					' While editing, only the first two tabs may stay selected, and
					' TabCTiers_SelectedIndexChanged enforces the same rule.
					If TabCTiers.SelectedIndex > 1 Then TabCTiers.SelectedIndex = 0
				End If
				
				' Keeps the id from before editing so that the update's where clause finds the
				' original row even if the user changes TxtTiers0.
				ValCle = TxtTiers0.Text
				
				If FraTiers0.Visible = True Then
					TxtTiers0.Focus()
				Else
					TxtTiers10.Focus()
				End If
				
			Case 4
				
				If Obj_Res_SYP.Dialogue(23, 46, "", "", "", "") Then
					
					' The error handler becomes active only from here on, so a failed delete shows
					' message 73 and the list is not reloaded.
					On Error GoTo L0
					
					ExecuteSQL("delete from tiers where id_tiers=" & FcStr(TxtTiers0.Text))
					LectureTiers("")
					' The global flag is raised after a delete and after a modification, but not
					' after an add.
					vgBoolCalcEcrPiece = True
				End If
				
			Case 6
				
				' Barcodes require a non-empty list and the first nature box checked. Otherwise
				' the click only beeps.
				If C1FGTiers1.Rows.Count > 1 And ChkNature0.CheckState = System.Windows.Forms.CheckState.Checked Then
					Dim NewForm = New FrmCBarres
					NewForm.iNatureDesCB = 0
					NewForm.Prechargement()
					' Prechargement sets RetourValide, and the dialog is shown only when that
					' preparation succeeded.
					If RetourValide Then
						NewForm.C1Cbo_Fourni.Text = TxtTiers0.Text
						NewForm.RdbFiltre2.Checked = True
						NewForm.ShowDialog()
						NewForm.Dispose()
					Else
						NewForm.Dispose()
					End If
				Else
					Beep()
				End If
				
			Case 8
				
				If vgUtilImprime = 1 Then
					ObjImpression.IdFonction = 4
					' The short parameter restricts printing to the displayed id. The long
					' parameter follows the same filter rules as LectureTiers, so indices 0, 1 and
					' -1 add no trade condition.
					ObjImpression.ParamCourt = "({tiers.id_tiers} = """ & TxtTiers0.Text & """)"
					If C1Cbo_Metiers.SelectedIndex = 0 Then
						ObjImpression.ParamLong = ""
					Else
						If C1Cbo_Metiers.SelectedIndex = 1 Or C1Cbo_Metiers.SelectedIndex = -1 Then
							ObjImpression.ParamLong = ""
						Else
							ObjImpression.ParamLong = "({metiers_de.id_mt} = """ & C1Cbo_Metiers.Text & """)"
						End If
					End If
					ObjImpression.Titre = LireChaine(332)
					ObjImpression.Imprime()
				End If
			Case 10
				' The cached dataset is released before the form closes.
				oDataSetTiers.Dispose()
				Me.Close()
		End Select
		
		Exit Sub
L0: 
		Obj_Res_SYP.Message(73, "")
	End Sub
	
	''' <summary>
	''' Saves the add or the modification. Because the edit-mode reset comes after the SQL, any
	''' error shows message 26 and leaves the form in edit mode with the user's input intact.
	''' </summary>
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		'MODIFICATION EDITION
		Dim Devise As String
		Dim TypeNature0 As Short
		Dim TypeNature1 As Short
		Dim TypeNature2 As Short
		
		On Error GoTo L0
		
		' The id is uppercased before it is used in the insert, the update and ValCle.
		TxtTiers0.Text = UCase(TxtTiers0.Text)
		
		' Combo index 0 is stored as SQL Null, and any other index is stored as the currency text
		' passed through FcStr.
		If CboDevise.SelectedIndex = 0 Then
			Devise = "Null"
		Else
			Devise = FcStr(CboDevise.Text)
		End If
		
		' This can only check nature boxes, never clear them, so a tiers that has orders stays
		' marked with the first nature whatever the user chose.
		VerifNatureTiers()
		
		If ChkNature0.CheckState = System.Windows.Forms.CheckState.Checked Then
			TypeNature0 = 1
		Else
			TypeNature0 = 0
		End If
		
		If ChkNature1.CheckState = System.Windows.Forms.CheckState.Checked Then
			TypeNature1 = 1
		Else
			TypeNature1 = 0
		End If
		
		If ChkNature2.CheckState = System.Windows.Forms.CheckState.Checked Then
			TypeNature2 = 1
		Else
			TypeNature2 = 0
		End If
		
		If NumActionEnCours = 0 Then 'ajout
			
			' Column order is id, currency, name, id_compta, then the address fields.
			' AfficheDonnee reads the same positions.
			ExecuteSQL("insert into tiers values(" & FcStr(TxtTiers0.Text) & "," & Devise & "," & FcStr(TxtTiers1.Text) & "," & FcStr(TxtTiers11.Text) & "," & FcStr(TxtTiers2.Text) & "," & FcStr(TxtTiers3.Text) & "," & FcStr(TxtTiers4.Text) & "," & FcStr(TxtTiers5.Text) & "," & FcStr(TxtTiers6.Text) & "," & FcStr(TxtTiers7.Text) & "," & FcStr(TxtTiers8.Text) & "," & FcNum(TxtTiers10.Text) & "," & FcStr(TxtTiers9.Text) & "," & FcStr(TxtTiers12.Text) & "," & FcStr(TxtTiers13.Text) & "," & FcNum(TxtTiers14.Text) & "," & FcNum(TxtTiers15.Text) & "," & TypeNature0 & "," & TypeNature1 & "," & TypeNature2 & "," & FcStr(TxtTiers17.Text) & "," & FcStr(TxtTiers18.Text) & "," & FcStr(TxtTiers19.Text) & ")")
			
			' An index above 2 is a real trade code, since 0, 1 and 2 are the special entries. The
			' new tiers is linked to that code so that it stays visible under the current filter.
			If C1Cbo_Metiers.SelectedIndex > 2 Then ExecuteSQL("insert into metiers_de values(" & FcStr(TxtTiers0.Text) & "," & FcStr(C1Cbo_Metiers.Text) & ")")
			
		Else 'modification
			' The where clause uses ValCle, so changing the id renames the existing row instead of
			' creating a new one.
			ExecuteSQL("update tiers set id_tiers=" & FcStr(TxtTiers0.Text) & ",id_devise=" & Devise & ",nom_tiers=" & FcStr(TxtTiers1.Text) & ",adresse=" & FcStr(TxtTiers2.Text) & ",cp=" & FcStr(TxtTiers3.Text) & ",ville=" & FcStr(TxtTiers4.Text) & ",pays=" & FcStr(TxtTiers5.Text) & ",numtel=" & FcStr(TxtTiers6.Text) & ",numfax=" & FcStr(TxtTiers7.Text) & ",email=" & FcStr(TxtTiers8.Text) & ",delai=" & FcNum(TxtTiers10.Text) & ",comm=" & FcStr(TxtTiers9.Text) & ",c_paie=" & FcStr(TxtTiers12.Text) & ",c_livr=" & FcStr(TxtTiers13.Text) & ",v_remise=" & FcNum(TxtTiers14.Text) & ",v_tva=" & FcNum(TxtTiers15.Text) & ",id_compta=" & FcStr(TxtTiers11.Text) & ",fourni=" & TypeNature0 & ",presta=" & TypeNature1 & ",transport=" & TypeNature2 & ",siret=" & FcStr(TxtTiers17.Text) & ",code_ape=" & FcStr(TxtTiers18.Text) & ",tva_intra=" & FcStr(TxtTiers19.Text) & " where id_tiers=" & FcStr(ValCle))
			vgBoolCalcEcrPiece = True
		End If
		
		ValCle = TxtTiers0.Text
		C1FGTiers1.Enabled = True
		' Reloading with the saved id reselects the row through AfficheElement.
		LectureTiers(ValCle)
		
		CmdVA0.Visible = False
		CmdVA1.Visible = False
		FraTiers0.Enabled = False
		FraTiers1.Enabled = False
		TlbTiers.Enabled = True
		
		NumActionEnCours = -1
		
		Exit Sub
L0: 
		
		Obj_Res_SYP.Message(26, "")
		
	End Sub
	
	''' <summary>
	''' Checks a nature box when the tiers appears in orders, repairs or the be table. For example,
	''' a single matching row in reparations checks ChkNature1.
	''' </summary>
	Private Sub VerifNatureTiers()
		Dim oDS As DataSet
		
		OuvrirDataSet("select n_cde from commandes where id_tiers=" & FcStr(TxtTiers0.Text), oDS)
		If oDS.Tables(0).Rows.Count > 0 Then
			ChkNature0.Checked = True
		End If
		oDS.Dispose()
		
		OuvrirDataSet("select id_repa from reparations where id_tiers=" & FcStr(TxtTiers0.Text), oDS)
		If oDS.Tables(0).Rows.Count > 0 Then
			ChkNature1.Checked = True
		End If
		oDS.Dispose()
		
		OuvrirDataSet("select num_be from be where id_tiers=" & FcStr(TxtTiers0.Text), oDS)
		If oDS.Tables(0).Rows.Count > 0 Then
			ChkNature2.Checked = True
		End If
		oDS.Dispose()
	End Sub
	
	Private Sub TabCTiers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabCTiers.SelectedIndexChanged
		' While an add or modification is in progress, tabs above index 1 are blocked by snapping
		' back to the first tab.
		If NumActionEnCours <> -1 Then
			If TabCTiers.SelectedIndex > 1 Then
				TabCTiers.SelectedIndex = 0
			End If
		End If
	End Sub
	
	Private Sub TlbFct1_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbFct1_Button1.Click
		If C1FGTiers1.Rows.Count > 1 Then
			' The global value 14 is set before FrmChoixGrille opens, and the catalogue grid
			' reloads only when the dialog reports a valid result.
			vgTypeChoixG = 14
			Dim NewForm = New FrmChoixGrille
			NewForm.strTiers = TxtTiers0.Text
			NewForm.ShowDialog()
			If RetourValide Then AfficheVsFCatalogue()
		End If
	End Sub
	
	Private Sub TlbFct0_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbFct0_Button1.Click
		If C1FGTiers1.Rows.Count > 1 Then
			Dim NewForm = New FrmMetiersTiers
			' The id is handed over already passed through FcStr, and the trade grid reloads only
			' when RetourValide is set.
			NewForm.strTiersF = FcStr(TxtTiers0.Text)
			NewForm.ShowDialog()
			NewForm.Dispose()
			If RetourValide Then AfficheVsFMetiers()
		End If
	End Sub
	
	''' <summary>
	''' Cancels by redisplaying the selected row from the cached dataset, which overwrites every
	''' edit. If the dataset is empty, the fields are cleared instead.
	''' </summary>
	Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
		If oDataSetTiers.Tables(0).Rows.Count <> 0 Then
			AfficheDonnee()
			C1FGTiers1.Enabled = True
		Else
			EffaceEcran()
			C1FGTiers1.Enabled = False
		End If
		CmdVA0.Visible = False
		CmdVA1.Visible = False
		FraTiers0.Enabled = False
		FraTiers1.Enabled = False
		TlbTiers.Enabled = True
		NumActionEnCours = -1
	End Sub
	
	''' <summary>
	''' Sorting moves records under the selected row index, so the detail fields are refreshed.
	''' </summary>
	Private Sub C1FGTiers1_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles C1FGTiers1.AfterSort
		AfficheDonnee()
	End Sub
	
	Private Sub C1FGTiers1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C1FGTiers1.Click
		AfficheDonnee()
	End Sub
	
	Private Sub C1FGTiers1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C1FGTiers1.DoubleClick
		AfficheDonnee()
		' Shows the clicked row, then clicks _TlbTiers_Button3 so that the toolbar handler runs
		' with that button's index.
		_TlbTiers_Button3.PerformClick()
		
	End Sub
	
	Private Sub C1FGTiers1_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles C1FGTiers1.KeyUp
        ' Keeps the detail fields in step after keyboard navigation in the list.
        AfficheDonnee()
    End Sub

    Private Sub C1FGCatalogue_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles C1FGCatalogue.MouseDown
        ' Right-clicking a catalogue row publishes the piece id, the grid and the form title
        ' through globals, then attaches the shared piece menu to the form.
        If eventArgs.Button = Windows.Forms.MouseButtons.Right And C1FGCatalogue.Row > 0 Then
            vgIdPiece_Info = C1FGCatalogue.Item(C1FGCatalogue.Row, 0)
            vgC1FGPrGrid = C1FGCatalogue
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub

    Private Sub C1FG_MouseDown(eventSender As Object, eventArgs As System.Windows.Forms.MouseEventArgs) Handles C1FGTiers1.MouseDown, C1FGContacts.MouseDown, C1FGHisto.MouseDown
        If eventArgs.Button = Windows.Forms.MouseButtons.Right Then
            ' The form-level context menu is replaced on every right-click, so the grid clicked
            ' last decides which menu appears.
            vgC1FGPrGrid = eventSender
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPrGrid
        End If
    End Sub
	
	Private Sub FrmTiers_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		' An error in any assignment is ignored and the remaining layout lines still run.
		On Error Resume Next
		C1FGTiers1.Height = Me.ClientSize.Height - C1FGTiers1.Top
		
		' Above 792 pixels the list fills the space left of the tab control, less a 10-pixel gap.
		' For example, with ClientSize.Width 1000, Left 0 and TabCTiers.Width 600, the list is 390
		' wide. At 792 or less it stays at 265.
		If Me.Width > 792 Then
			C1FGTiers1.Width = Me.ClientSize.Width - C1FGTiers1.Left - TabCTiers.Width - 10
		Else
			C1FGTiers1.Width = 265
		End If
		
		TabCTiers.Left = C1FGTiers1.Width + 5
		' Centres the two buttons under the tab control. With TabCTiers.Left 395 and width 600,
		' CmdVA0 goes to 395 + 300 - 50 = 645 and CmdVA1 to 745.
		CmdVA0.Left = TabCTiers.Left + CShort(TabCTiers.Width / 2) - 50
		CmdVA1.Left = CmdVA0.Left + 100
	End Sub
End Class
