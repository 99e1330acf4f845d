Option Strict Off
Option Explicit On
''' <summary>
''' Borrower search, kept in vgFrmRechDesti: built and filled once by PreChargement, shown again
''' with ShowDialog and hidden, not closed, on OK or cancel. It reads SelGrEquip (0: one element;
''' 3: also an element with its children, a group, a family or all) and vgInutilisableOK, and
''' returns RetourValide, TypeSelEquip, vgIdElem, vgLibElem, vgIdGroupeEquip and vgIdFamilleEquip.
''' </summary>
Friend Class FrmRechDesti
	Inherits System.Windows.Forms.Form

	' Rows of elements: 0 id_elem, 1 des_elem, 2 niv, 3 utilisable, 4 to 9 pn1 to pn6.
	Private dtElements As DataTable
	Private dicNoeuds As New Dictionary(Of String, TreeNode)

	''' <summary>
	''' Reads the elements into their tree and the groups with their families, so that each
	''' ShowDialog opens at once.
	''' </summary>
	Public Sub PreChargement()
		Dim ds As DataSet
		Dim i As Integer
		Dim Noeud As TreeNode
		Dim NoeudGroupe As TreeNode = Nothing
		Dim strIdPere As String

		OuvrirDataSet("select id_elem,des_elem,niv,utilisable,pn1,pn2,pn3,pn4,pn5,pn6 from elements order by niv,id_elem", ds)
		dtElements = ds.Tables(0)
		dicNoeuds.Clear()
		TRVDesti.BeginUpdate()
		TRVDesti.Nodes.Clear()
		For i = 0 To dtElements.Rows.Count - 1
			With dtElements.Rows(i)
				Noeud = New TreeNode(.Item(0) & " - " & AfficheStr(.Item(1)))
				Noeud.Name = .Item(0)
				Noeud.Tag = dtElements.Rows(i)
				If .Item(3) <> 1 Then Noeud.ForeColor = Color.Tomato
				' Rows come by level, so the parent is already there. It is held in pn of the level
				' above: pn1 for level 2 ... pn6 for level 7.
				strIdPere = ""
				If .Item(2) > 1 Then
					If Not IsDBNull(.Item(CInt(.Item(2)) + 2)) Then strIdPere = .Item(CInt(.Item(2)) + 2)
				End If
				If dicNoeuds.ContainsKey(strIdPere) Then
					dicNoeuds(strIdPere).Nodes.Add(Noeud)
				Else
					TRVDesti.Nodes.Add(Noeud)
				End If
				dicNoeuds(Noeud.Name) = Noeud
			End With
		Next i
		TRVDesti.EndUpdate()

		TRVGroupes.BeginUpdate()
		TRVGroupes.Nodes.Clear()
		OuvrirDataSet("select gr_felem.id_grpfam,des_grpfam,id_felem,des_felem " & "from gr_felem left outer join felem on gr_felem.id_grpfam=felem.id_grpfam order by gr_felem.id_grpfam,id_felem", ds)
		For i = 0 To ds.Tables(0).Rows.Count - 1
			With ds.Tables(0).Rows(i)
				' One node per group; the outer join gives a group without families one row with
				' null family columns.
				If NoeudGroupe Is Nothing OrElse NoeudGroupe.Tag <> .Item(0) Then
					NoeudGroupe = TRVGroupes.Nodes.Add(.Item(0) & " - " & AfficheStr(.Item(1)))
					NoeudGroupe.Tag = .Item(0)
				End If
				If Not IsDBNull(.Item(2)) Then
					Noeud = NoeudGroupe.Nodes.Add(.Item(2) & " - " & AfficheStr(.Item(3)))
					Noeud.Tag = .Item(2)
				End If
			End With
		Next i
		ds.Dispose()
		TRVGroupes.EndUpdate()
	End Sub

	Private Sub FrmRechDesti_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)

		Me.Text = LireChaine(241) & LireChaine(427)
		FraChoix.Text = LireChaine(74)
		RdbChoix0.Text = LireChaine(1201)
		RdbChoix1.Text = LireChaine(1202)
		RdbChoix2.Text = strTabVocab(5)
		RdbChoix3.Text = strTabVocab(4)
		RdbChoix4.Text = LireChaine(1203)
		FraFiltre.Text = LireChaine(296)
		RdbFiltre0.Text = strTabVocab(9)
		RdbFiltre1.Text = LireChaine(29)
		LstvResult.Columns(0).Text = strTabVocab(9)
		LstvResult.Columns(1).Text = LireChaine(29)
	End Sub

	''' <summary>
	''' Runs at each ShowDialog: the caller's settings may have changed since the last one.
	''' </summary>
	Private Sub FrmRechDesti_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
		If Me.Visible Then
			RetourValide = False
			' Only an element can be chosen unless the caller accepts groups and families.
			If SelGrEquip <> 3 Then RdbChoix0.Checked = True
			FraChoix.Enabled = (SelGrEquip = 3)
			RemplirListe()
			TxtChamp.Select()
		End If
	End Sub

	''' <summary>
	''' Lists the elements whose code or designation contains the text typed, leaving out unusable
	''' ones unless vgInutilisableOK, and selects the first.
	''' </summary>
	Private Sub RemplirListe()
		Dim Ligne As DataRow
		Dim Item As ListViewItem
		Dim iChamp As Integer

		If IsNothing(dtElements) Then Exit Sub
		If RdbFiltre0.Checked Then iChamp = 0 Else iChamp = 1
		LstvResult.BeginUpdate()
		LstvResult.Items.Clear()
		For Each Ligne In dtElements.Select("", "id_elem")
			If vgInutilisableOK Or Ligne.Item(3) = 1 Then
				If InStr(1, AfficheStr(Ligne.Item(iChamp)), TxtChamp.Text, CompareMethod.Text) > 0 Or TxtChamp.Text = "" Then
					Item = LstvResult.Items.Add(CStr(Ligne.Item(0)))
					Item.Name = Item.Text
					Item.SubItems.Add(AfficheStr(Ligne.Item(1)))
				End If
			End If
		Next
		LstvResult.EndUpdate()
		If LstvResult.Items.Count > 0 Then LstvResult.Items(0).Selected = True
	End Sub

	Private Sub TxtChamp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtChamp.TextChanged
		RemplirListe()
	End Sub

	Private Sub RdbFiltre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbFiltre0.CheckedChanged, RdbFiltre1.CheckedChanged
		If sender.Checked Then RemplirListe()
	End Sub

	''' <summary>
	''' The element picked in the list becomes the selected node of the tree, which OK reads.
	''' </summary>
	Private Sub LstvResult_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstvResult.SelectedIndexChanged
		If LstvResult.SelectedItems.Count > 0 Then
			If dicNoeuds.ContainsKey(LstvResult.SelectedItems(0).Name) Then
				TRVDesti.SelectedNode = dicNoeuds(LstvResult.SelectedItems(0).Name)
				TRVDesti.SelectedNode.EnsureVisible()
			End If
		End If
	End Sub

	''' <summary>
	''' Choices 0 and 1 pick in the element tree, 2 and 3 in the group tree, 4 needs no pick.
	''' </summary>
	Private Sub RdbChoix_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbChoix0.CheckedChanged, RdbChoix1.CheckedChanged, RdbChoix2.CheckedChanged, RdbChoix3.CheckedChanged, RdbChoix4.CheckedChanged
		TRVGroupes.Visible = RdbChoix2.Checked Or RdbChoix3.Checked
		TRVDesti.Visible = Not TRVGroupes.Visible
		TRVDesti.Enabled = Not RdbChoix4.Checked
		FraFiltre.Enabled = RdbChoix0.Checked Or RdbChoix1.Checked
		LstvResult.Enabled = FraFiltre.Enabled
	End Sub

	Private Sub CmdVA0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		Dim Noeud As TreeNode

		If RdbChoix0.Checked Or RdbChoix1.Checked Then
			Noeud = TRVDesti.SelectedNode
			' An unusable element can be chosen only when the caller allows it.
			If Noeud Is Nothing Then Beep() : Exit Sub
			If Not vgInutilisableOK And Noeud.Tag.Item(3) <> 1 Then Beep() : Exit Sub
			vgIdElem = Noeud.Name
			vgLibElem = AfficheStr(Noeud.Tag.Item(1))
			If RdbChoix0.Checked Then TypeSelEquip = 0 Else TypeSelEquip = 1
		ElseIf RdbChoix2.Checked Or RdbChoix3.Checked Then
			Noeud = TRVGroupes.SelectedNode
			If Noeud Is Nothing Then Beep() : Exit Sub
			If RdbChoix2.Checked Then
				' A family node stands for its group.
				If Not Noeud.Parent Is Nothing Then Noeud = Noeud.Parent
				vgIdGroupeEquip = Noeud.Tag
				TypeSelEquip = 2
			Else
				' A family is known by its group and its own id.
				If Noeud.Parent Is Nothing Then Beep() : Exit Sub
				vgIdGroupeEquip = Noeud.Parent.Tag
				vgIdFamilleEquip = Noeud.Tag
				TypeSelEquip = 3
			End If
		Else
			TypeSelEquip = 4
		End If
		RetourValide = True
		Me.Hide()
	End Sub

	Private Sub CmdVA1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA1.Click
		RetourValide = False
		Me.Hide()
	End Sub

	Private Sub Choix_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstvResult.DoubleClick, TRVDesti.DoubleClick, TRVGroupes.DoubleClick
		CmdVA0_Click(CmdVA0, e)
	End Sub
End Class
