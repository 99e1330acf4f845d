' Lets the user link habilitations to either parts (shTypeHabi = 0) or equipment elements (any
' other value) and add or remove those links. The load handler fills the habilitation combo and
' the source list LstvItems, the select buttons move rows between LstvItems and the chosen list
' LstvChoisi, and CmdVA0 writes one insert or delete per chosen row. The source list is rebuilt
' from the filter the form keeps: the TxtFam0/TxtFam1 boxes for parts, or TypeSelEquip with
' strMemoIdChoisi for equipment. That filter is also read from globals set by other dialogs, so
' shTypeHabi must be set before the form is shown.
Option Strict Off
Option Explicit On
Imports C1.Win.C1List
Friend Class FrmChoixHabilitations
	Inherits System.Windows.Forms.Form
	Public shTypeHabi As Short 'Articles / Equipements
	''' <summary>
	''' Sort direction shared by both list views: 0 sorts ascending, 1 sorts descending.
	''' </summary>
	Private iColMemoTri As Short
	''' <summary>
	''' Id last used to filter equipment, kept so the list can be rebuilt after a save.
	''' </summary>
	Private strMemoIdChoisi As String
	Private Sub FrmPiecesFam_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		'
		Me.Text = LireChaine(250)
		'
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
		'"Habilitation" :
		lblHabil.Text = LireChaine(251)
		LblTitre.Text = LireChaine(193)
		' Index 0 of this combo is treated as the add-new entry elsewhere, so real habilitations
		' start at index 1.
		RemplirC1Combo(C1Cbo_Habil, LireChaine(251), "habilitations", 3, LireChaine(28) & ";" & LireChaine(29) & ";" & LireChaine(927), "*", "", "id_habilitation", False, False, True, False)

		RdbActionInsert.Text = LireChaine(301) : RdbActionDelete.Text = LireChaine(306)
		LstvItems.Columns(0).Text = LireChaine(28)
		LstvItems.Columns(1).Text = LireChaine(29)
		LstvChoisi.Columns(0).Text = LstvItems.Columns(0).Text
		LstvChoisi.Columns(1).Text = LstvItems.Columns(1).Text
		If shTypeHabi = 0 Then
			TxtFiltreEmpr.Visible = False
			FraArticle.Visible = True
			LecturePieces()
		Else
			FraArticle.Visible = False
			TxtFiltreEmpr.Visible = True
			' Equipment mode starts with filter type 1 on the current global element, and records
			' that type and id so a later save reloads the same rows.
			LectureEmpr(1, vgIdElem)
			TypeSelEquip = 1
			strMemoIdChoisi = vgIdElem
		End If
	End Sub
	Private Sub C1Cbo_Habil_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Habil.Close
		LstvItems.Select()
	End Sub
	''' <summary>
	''' When the add entry (index 0) is still selected as focus leaves, it opens the entry dialog
	''' and then refills the combo so the new habilitation appears.
	''' </summary>
	Private Sub C1Cbo_Habil_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Habil.LostFocus
		'+ Si le user a choisi ADD
		If C1Cbo_Habil.SelectedIndex = 0 Then
			'Libelle:
			NumDElem = 3
			Dim frm As New FrmDElem
			frm.ShowDialog()
			'Recharger C1Cbo_Habil
			RemplirC1Combo(C1Cbo_Habil, LireChaine(251), "habilitations", 3, LireChaine(28) & ";" & LireChaine(29) & ";" & LireChaine(927), "*", "", "id_habilitation", False, False, True, False)
		End If
	End Sub
	''' <summary>
	''' Each click flips one shared direction, whatever list or column is clicked: from 0 the first
	''' click gives 1 (descending) and the next click gives 0 again.
	''' </summary>
	Private Sub Lstv_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LstvChoisi.ColumnClick, LstvItems.ColumnClick
		Dim lstvSorter As New ListViewItemComparer(e.Column)
		If iColMemoTri = 0 Then
			iColMemoTri = 1
		Else
			iColMemoTri = 0
		End If
		lstvSorter.OrdreTri = iColMemoTri
		'using the ColumnClickEventArgs.Column from the ColumnClick event args and sets the following property of the ListView: ListViewItemSorter	to an instance of the customer ListViewItemComparer
		sender.ListViewItemSorter = lstvSorter
	End Sub
	Public Class ListViewItemComparer
		Implements System.Collections.IComparer
		Private col As Integer
		Private Ordredetri As Short
		Public Sub New()
			col = 0
			Ordredetri = 0
		End Sub
		Public Sub New(ByVal column As Integer)
			col = column
			Ordredetri = 0
		End Sub
		Public Property OrdreTri() As Short
			Get
				Return Ordredetri
			End Get
			Set(ByVal Value As Short)
				' Any nonzero value becomes 1, so the comparer only ever knows two directions.
				If Value = 0 Then
					Ordredetri = 0
				Else
					Ordredetri = 1
				End If
			End Set
		End Property
		''' <summary>
		''' Compares the text of the chosen column. Descending order is made by swapping x and y. If
		''' the cast or the subitem index fails, the function returns 0, so those items count as
		''' equal.
		''' </summary>
		Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
			Try
				If Ordredetri = 0 Then
					Return String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
				Else
					Return String.Compare(CType(y, ListViewItem).SubItems(col).Text, CType(x, ListViewItem).SubItems(col).Text)
				End If
			Catch
			End Try
		End Function
	End Class
	Private Sub LecturePieces()
		Dim vntTab As DataSet
		Dim strClauseWhere As String

		' An empty group matches parts with no group, "*" removes the filter, and otherwise the
		' family is also used unless TxtFam1 is "*". For example, group A with family "*" gives
		' "where id_grfp = " plus FcStr of A.
		If TxtFam0.Text = "" Then
			strClauseWhere = "where id_grfp is null"
		ElseIf TxtFam0.Text = "*" Then
			strClauseWhere = ""
		Else
			If TxtFam1.Text = "*" Then
				strClauseWhere = "where id_grfp = " & FcStr(TxtFam0.Text)
			Else
				strClauseWhere = "where id_grfp = " & FcStr(TxtFam0.Text) & " and id_fp = " & FcStr(TxtFam1.Text)
			End If
		End If
		OuvrirDataSet("select id_piece,des_piece from pieces " & strClauseWhere & " order by id_piece", vntTab)
		RemplirLstV(LstvItems, vntTab, 2, New Short() {0, 1}, New Char() {"T"c, "T"c})
		vntTab.Dispose()

	End Sub
	Private Sub LectureEmpr(ByVal shTypeFiltre As Short, ByVal strIdChoisi As String)
		Dim vntTab As DataSet
		Dim strClauseWhere As String
		strIdChoisi = FcStr(strIdChoisi)
		Select Case shTypeFiltre
			Case 0
				strClauseWhere = "where id_elem=" & strIdChoisi
			Case 1
				' Type 1 matches the element itself or any row whose pn1 to pn6 column holds that
				' id.
				strClauseWhere = "where id_elem=" & strIdChoisi & " or pn1=" & strIdChoisi & " or pn2=" & strIdChoisi & " or pn3=" & strIdChoisi & " or pn4=" & strIdChoisi & " or pn5=" & strIdChoisi & " or pn6=" & strIdChoisi
			Case 2
				' Types 2 and 3 ignore strIdChoisi and read the global group and family ids.
				strClauseWhere = "where id_grpfam=" & FcStr(vgIdGroupeEquip)
			Case 3
				strClauseWhere = "where id_grpfam=" & FcStr(vgIdGroupeEquip) & " and id_felem=" & FcStr(vgIdFamilleEquip)
			Case 4
				' A type outside 0 to 4 leaves the clause as Nothing, which concatenates as an
				' empty string, so every element is read.
				strClauseWhere = ""
		End Select
		OuvrirDataSet("select id_elem,des_elem from elements " & strClauseWhere & " order by id_elem", vntTab)
		RemplirLstV(LstvItems, vntTab, 2, New Short() {0, 1}, New Char() {"T"c, "T"c})
		vntTab.Dispose()
	End Sub
	Private Sub LstvChoisi_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LstvChoisi.DoubleClick
		CmdSelect1_Click(eventSender, New System.EventArgs())
	End Sub
	Private Sub LstvItems_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LstvItems.DoubleClick
		CmdSelect0_Click(eventSender, New System.EventArgs())
	End Sub
	Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
		Me.Close()
	End Sub
	Private Sub CmdVA0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA0.Click
		Dim I As Short
		Dim strCode As String
		'
		If LstvChoisi.Items.Count > 0 Then
			' Index 0 is the add entry, so a real habilitation needs an index above 0. Otherwise
			' message 11 is shown.
			If C1Cbo_Habil.SelectedIndex > 0 Then
				strCode = FcStr(C1Cbo_Habil.Text)
				If RdbActionInsert.Checked Then
					' This is set only in the insert branch. A failing insert, such as a link that
					' already exists, moves on to the next row instead of stopping the loop.
					On Error Resume Next
					If shTypeHabi = 0 Then
						I = 0
						Do Until I = LstvChoisi.Items.Count
							ExecuteSQL("insert into necessite values(" & strCode & "," & FcStr(LstvChoisi.Items.Item(I).Text) & ")")
							I = I + 1
						Loop
					Else
						I = 0
						Do Until I = LstvChoisi.Items.Count
							ExecuteSQL("insert into est_habilite values(" & strCode & "," & FcStr(LstvChoisi.Items.Item(I).Text) & ")")
							I = I + 1
						Loop
					End If
				Else
					If shTypeHabi = 0 Then
						I = 0
						Do Until I = LstvChoisi.Items.Count
							ExecuteSQL("delete from necessite where id_habilitation=" & strCode & " and id_piece=" & FcStr(LstvChoisi.Items.Item(I).Text))
							I = I + 1
						Loop
					Else
						I = 0
						Do Until I = LstvChoisi.Items.Count
							ExecuteSQL("delete from est_habilite where id_habilitation=" & strCode & " and id_elem=" & FcStr(LstvChoisi.Items.Item(I).Text))
							I = I + 1
						Loop
					End If
				End If
				Obj_Res_SYP.Message(150, "")
				' The chosen list is emptied and the source list re-read with the stored filter,
				' so moved rows show up in the source list again.
				LstvChoisi.Items.Clear()
				If shTypeHabi = 0 Then
					LecturePieces()
				Else
					LectureEmpr(TypeSelEquip, strMemoIdChoisi)
				End If
			Else
				Obj_Res_SYP.Message(11, "")
			End If
		Else
			Obj_Res_SYP.Message(11, "")
		End If
	End Sub
	Private Sub CmdFiltre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFiltre.Click
		If shTypeHabi = 0 Then
			'Piece
			NumDElem = 6
			Dim dlg As New FrmChoixDArbo
			dlg.ShowDialog()
			If RetourValide Then
				' The radio buttons are read before dlg.Close, and RetourValide, a global set by
				' the dialog, decides whether anything changes.
				If dlg.RdbChoix0.Checked Then
					TxtFam0.Text = vgIdGroupe
					TxtFam1.Text = vgIdFamille
				Else
					If dlg.RdbChoix1.Checked Then
						TxtFam0.Text = "*"
						TxtFam1.Text = "*"
					Else
						TxtFam0.Text = ""
						TxtFam1.Text = ""
					End If
				End If
			End If
			dlg.Close()
			If RetourValide Then LecturePieces()
		Else
			SelGrEquip = 3
			vgInutilisableOK = True
			vgFrmRechDesti.ShowDialog()
			If RetourValide Then
				' The search dialog sets TypeSelEquip and the global ids. Each case shows a
				' matching label and keeps the id so CmdVA0 can reload with the same filter.
				Select Case TypeSelEquip
					Case 0, 1
						TxtFiltreEmpr.Text = vgIdElem & " - " & vgLibElem
						LectureEmpr(TypeSelEquip, vgIdElem)
						strMemoIdChoisi = vgIdElem
					Case 2
						TxtFiltreEmpr.Text = strTabVocab(5) & " : " & vgIdGroupeEquip
						LectureEmpr(TypeSelEquip, vgIdGroupeEquip)
						strMemoIdChoisi = vgIdGroupeEquip
					Case 3
						TxtFiltreEmpr.Text = strTabVocab(4) & " : " & vgIdFamilleEquip
						LectureEmpr(TypeSelEquip, vgIdFamilleEquip)
						strMemoIdChoisi = vgIdFamilleEquip
					Case 4
						TxtFiltreEmpr.Text = "*"
						LectureEmpr(TypeSelEquip, "*")
						strMemoIdChoisi = "*"
				End Select
			End If
		End If
	End Sub
	Private Sub CmdSelect0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect0.Click
		Dim lstvItem As System.Windows.Forms.ListViewItem
		Dim I As Short
		If LstvItems.Items.Count > 0 Then
			I = 0
			Do While I < LstvItems.Items.Count
				If LstvItems.Items.Item(I).Selected Then
					lstvItem = LstvChoisi.Items.Add(LstvItems.Items.Item(I).Text)
					If lstvItem.SubItems.Count > 1 Then
						lstvItem.SubItems.Item(0).Text = LstvItems.Items.Item(I).SubItems.Item(0).Text
					Else
						' A new item has only its text subitem, so the description from column 1
						' is inserted at position 1.
						lstvItem.SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, LstvItems.Items.Item(I).SubItems.Item(1).Text))
					End If
					LstvItems.Items.RemoveAt(I)
				Else
					I = I + 1
				End If
			Loop
		End If
	End Sub
	Private Sub CmdSelect1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect1.Click
		Dim lstvItem As System.Windows.Forms.ListViewItem
		' Only the focused row moves back, even when several rows are selected.
		If LstvChoisi.SelectedItems.Count > 0 Then
			lstvItem = LstvItems.Items.Add(LstvChoisi.FocusedItem.Text)
			If lstvItem.SubItems.Count > 1 Then
				lstvItem.SubItems.Item(0).Text = LstvChoisi.FocusedItem.SubItems.Item(0).Text
			Else
				lstvItem.SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, LstvChoisi.FocusedItem.SubItems.Item(1).Text))
			End If
			LstvChoisi.Items.RemoveAt(LstvChoisi.FocusedItem.Index)
		End If
	End Sub

End Class
