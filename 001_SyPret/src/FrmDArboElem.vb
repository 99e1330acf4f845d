Option Strict Off
Option Explicit On
''' <summary>
''' Two-level tree chosen by NumDElem: 1 equipment groups and families (gr_felem, felem), 6 part
''' groups and families (grf_pieces, fpieces), 10 stores and their locations (magasins,
''' ad_stockage). As a picker it returns the group in LblChoix0 and the family in LblChoix1, "*"
''' for a whole group (allowed only when SelectGroupe is True), with RetourValide True. For 1 and 6
''' its toolbar also adds, edits and deletes groups and families.
''' </summary>
Friend Class FrmDArboElem
	Inherits System.Windows.Forms.Form
	
	Dim NodeEnCours As System.Windows.Forms.TreeNode
	''' <summary>
	''' -1 when idle, otherwise the toolbar index of the entry under way: 0 new group, 2 new
	''' family, 4 edit of the selected node.
	''' </summary>
	Dim NumActionEnCours As Short = -1
	''' <summary>
	''' Tables and columns of the current tree, and the table whose rows use its families. The
	''' family table and the user table name the group and family columns as ColGr and ColFam.
	''' </summary>
	Dim TabGr, ColGr, DesGr, TabFam, ColFam, DesFam, TabUtil As String
	
	Private Sub FrmDArboElem_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
		Obj_Res_SYP.InitToolStrip(TlbDArbo, 4, New Short() {0, 2, 4, 6}, New Short() {20, 21, 22, 23}, New Short() {953, 954, 17, 18})
		' Cancel also ends an entry, so it must not close the dialog by itself.
		CmdVA1.DialogResult = System.Windows.Forms.DialogResult.None
		
		Select Case NumDElem
			Case 1
				Me.Text = LireChaine(111)
				TabGr = "gr_felem" : ColGr = "id_grpfam" : DesGr = "des_grpfam"
				TabFam = "felem" : ColFam = "id_felem" : DesFam = "des_felem"
				TabUtil = "elements"
			Case 6
				Me.Text = LireChaine(112)
				TabGr = "grf_pieces" : ColGr = "id_grfp" : DesGr = "des_grfp"
				TabFam = "fpieces" : ColFam = "id_fp" : DesFam = "lib_fp"
				TabUtil = "pieces"
			Case 10
				Me.Text = LireChaine(270)
				TabGr = "magasins" : ColGr = "id_mag" : DesGr = "lib_mag"
				TabFam = "ad_stockage" : ColFam = "id_adr" : DesFam = "des_adr"
		End Select
		If NumDElem = 10 Then
			LblTitre0.Text = strTabVocab(2)
			LblTitre1.Text = strTabVocab(3)
		Else
			LblTitre0.Text = LireChaine(951)
			LblTitre1.Text = LireChaine(952)
		End If
		LblDArbo0.Text = LireChaine(28)
		LblDArbo1.Text = LireChaine(29)
		
		' Order sets the indexes: 0 and 1 for groups, 2 for families.
		ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(6))
		ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(7))
		ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(8))
		TRVDArbo.ImageList = ImlDArbo
		
		' Stores are edited in FrmMagasins. The other trees are edited with the rights of the
		' dictionaries (FrmDElem).
		If NumDElem = 10 Or Mid(DroitsTLBEnvi, 1, 1) <> "1" Then TlbDArbo.Visible = False
		
		LectureArbo("")
	End Sub
	
	''' <summary>
	''' Reloads the tree, then selects the node keyed CleSel if it is given. Group keys are "K1"
	''' followed by the group id, family keys the group key followed by the family id, as in
	''' FrmChoixDArbo; Tag holds the id itself.
	''' </summary>
	Private Sub LectureArbo(ByVal CleSel As String)
		Dim i As Integer
		Dim rd_r As DataSet
		Dim CleEnCours As String = ""
		Dim Nodex As System.Windows.Forms.TreeNode
		Dim NodeFils As System.Windows.Forms.TreeNode
		
		TRVDArbo.BeginUpdate()
		TRVDArbo.Nodes.Clear()
		OuvrirDataSet("select " & TabGr & "." & ColGr & "," & DesGr & "," & ColFam & "," & DesFam & " from " & TabGr & " left outer join " & TabFam & " on " & TabGr & "." & ColGr & "=" & TabFam & "." & ColGr & " order by " & TabGr & "." & ColGr & "," & ColFam, rd_r)
		With rd_r.Tables(0)
			For i = 0 To .Rows.Count - 1
				' Rows come sorted by group id, so each group gets a single node.
				If CleEnCours <> .Rows(i).Item(0) Then
					Nodex = TRVDArbo.Nodes.Add("K1" & .Rows(i).Item(0), .Rows(i).Item(0) & " - " & AfficheStr(.Rows(i).Item(1)), 0, 0)
					Nodex.Tag = CStr(.Rows(i).Item(0))
					CleEnCours = .Rows(i).Item(0)
				End If
				' The outer join yields null family columns for a group without families; that
				' group gets image 1.
				If Not IsDBNull(.Rows(i).Item(2)) Then
					NodeFils = Nodex.Nodes.Add(Nodex.Name & .Rows(i).Item(2), .Rows(i).Item(2) & " - " & AfficheStr(.Rows(i).Item(3)), 2, 2)
					NodeFils.Tag = CStr(.Rows(i).Item(2))
				Else
					Nodex.ImageIndex = 1
					Nodex.SelectedImageIndex = 1
				End If
			Next
		End With
		rd_r.Dispose()
		TRVDArbo.EndUpdate()
		
		NodeEnCours = Nothing
		AfficheApresSelection()
		
		' With no rows there is nothing to pick, edit or delete.
		TRVDArbo.Enabled = (TRVDArbo.GetNodeCount(True) > 0)
		TlbDArbo.Items(2).Enabled = TRVDArbo.Enabled
		TlbDArbo.Items(4).Enabled = TRVDArbo.Enabled
		TlbDArbo.Items(6).Enabled = TRVDArbo.Enabled
		
		If CleSel <> "" Then
			Dim Trouves() As System.Windows.Forms.TreeNode = TRVDArbo.Nodes.Find(CleSel, True)
			If Trouves.Length > 0 Then
				Trouves(0).EnsureVisible()
				TRVDArbo.SelectedNode = Trouves(0)
			End If
		End If
	End Sub
	
	''' <summary>
	''' Shows NodeEnCours: its group and family in LblChoix0 and LblChoix1 ("*" for a group), its id
	''' and designation in the entry frame. Confirming needs a family, or a group when SelectGroupe
	''' is True.
	''' </summary>
	Private Sub AfficheApresSelection()
		If NodeEnCours Is Nothing Then
			LblChoix0.Text = "" : LblChoix1.Text = ""
			TxtDArbo0.Text = "" : TxtDArbo1.Text = ""
			CmdVA0.Enabled = False
			Exit Sub
		End If
		If NodeEnCours.Parent Is Nothing Then
			LblChoix0.Text = NodeEnCours.Tag
			LblChoix1.Text = "*"
			CmdVA0.Enabled = SelectGroupe
		Else
			LblChoix0.Text = NodeEnCours.Parent.Tag
			LblChoix1.Text = NodeEnCours.Tag
			CmdVA0.Enabled = True
		End If
		' Node text is "id - designation".
		TxtDArbo0.Text = NodeEnCours.Tag
		TxtDArbo1.Text = Mid(NodeEnCours.Text, Len(NodeEnCours.Tag) + 4)
	End Sub
	
	Private Sub TRVDArbo_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TRVDArbo.AfterSelect
		NodeEnCours = e.Node
		AfficheApresSelection()
	End Sub
	
	Private Sub TRVDArbo_AfterCollapse(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeViewEventArgs) Handles TRVDArbo.AfterCollapse
		eventArgs.Node.ImageIndex = 0
	End Sub
	
	Private Sub TRVDArbo_AfterExpand(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeViewEventArgs) Handles TRVDArbo.AfterExpand
		eventArgs.Node.ImageIndex = 1
	End Sub
	
	''' <summary>
	''' New group (0), new family in the selected group (2), edit (4) or delete (6) of the selected
	''' node. An entry is saved with CmdVA0 and dropped with CmdVA1.
	''' </summary>
	Private Sub TlbDArbo_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbDArbo_Button1.Click, _TlbDArbo_Button3.Click, _TlbDArbo_Button5.Click, _TlbDArbo_Button7.Click
		Dim Index As Short = TlbDArbo.Items.IndexOf(CType(eventSender, System.Windows.Forms.ToolStripItem))
		
		If Index <> 0 And NodeEnCours Is Nothing Then Exit Sub
		Select Case Index
			Case 0, 2, 4
				NumActionEnCours = Index
				If Index <> 4 Then TxtDArbo0.Text = "" : TxtDArbo1.Text = ""
				If Index = 0 OrElse (Index = 4 AndAlso NodeEnCours.Parent Is Nothing) Then
					FraDArbo.Text = LblTitre0.Text
				Else
					FraDArbo.Text = LblTitre1.Text
				End If
				FraDArbo.Enabled = True
				TRVDArbo.Enabled = False
				TlbDArbo.Enabled = False
				CmdVA0.Enabled = True
				TxtDArbo0.Focus()
			Case 6
				If Obj_Res_SYP.Dialogue(23, 46, "", "", "", "") Then Supprimer()
		End Select
	End Sub
	
	Private Sub FinSaisie()
		NumActionEnCours = -1
		FraDArbo.Text = ""
		FraDArbo.Enabled = False
		TRVDArbo.Enabled = (TRVDArbo.GetNodeCount(True) > 0)
		TlbDArbo.Enabled = True
	End Sub
	
	''' <summary>
	''' Saves the entry. A changed id is carried to the group's families and to the rows that use
	''' the group or family, as FrmMagasins does for a renamed store. Any error shows message 26 and
	''' leaves the entry open.
	''' </summary>
	Private Sub Enregistrer()
		Dim IdGr As String = ""
		Dim AncId As String
		Dim CleSel As String
		Dim SurGroupe As Boolean
		
		TxtDArbo0.Text = UCase(Trim(TxtDArbo0.Text))
		If TxtDArbo0.Text = "" Then
			Beep()
			TxtDArbo0.Focus()
			Exit Sub
		End If
		SurGroupe = (NumActionEnCours = 0) OrElse (NumActionEnCours = 4 AndAlso NodeEnCours.Parent Is Nothing)
		' A family belongs to the selected group, or to the group of the selected family.
		If Not SurGroupe Then
			If NodeEnCours.Parent Is Nothing Then IdGr = NodeEnCours.Tag Else IdGr = NodeEnCours.Parent.Tag
		End If
		
		vgTransaction = vgConnexion.BeginTransaction
		Try
			Select Case NumActionEnCours
				Case 0
					Ecrire("insert into " & TabGr & " (" & ColGr & "," & DesGr & ") values(?,?)", TxtDArbo0.Text, Texte(TxtDArbo1.Text))
				Case 2
					Ecrire("insert into " & TabFam & " (" & ColGr & "," & ColFam & "," & DesFam & ") values(?,?,?)", IdGr, TxtDArbo0.Text, Texte(TxtDArbo1.Text))
				Case 4
					AncId = NodeEnCours.Tag
					If SurGroupe Then
						Ecrire("update " & TabGr & " set " & ColGr & "=?," & DesGr & "=? where " & ColGr & "=?", TxtDArbo0.Text, Texte(TxtDArbo1.Text), AncId)
						If AncId <> TxtDArbo0.Text Then
							Ecrire("update " & TabFam & " set " & ColGr & "=? where " & ColGr & "=?", TxtDArbo0.Text, AncId)
							Ecrire("update " & TabUtil & " set " & ColGr & "=? where " & ColGr & "=?", TxtDArbo0.Text, AncId)
						End If
					Else
						Ecrire("update " & TabFam & " set " & ColFam & "=?," & DesFam & "=? where " & ColGr & "=? and " & ColFam & "=?", TxtDArbo0.Text, Texte(TxtDArbo1.Text), IdGr, AncId)
						If AncId <> TxtDArbo0.Text Then
							Ecrire("update " & TabUtil & " set " & ColFam & "=? where " & ColGr & "=? and " & ColFam & "=?", TxtDArbo0.Text, IdGr, AncId)
						End If
					End If
			End Select
			vgTransaction.Commit()
		Catch ex As Exception
			vgTransaction.Rollback()
			Obj_Res_SYP.Message(26, "")
			Exit Sub
		End Try
		
		If NumDElem = 6 Then vgBoolCalcEcrPiece = True
		If SurGroupe Then CleSel = "K1" & TxtDArbo0.Text Else CleSel = "K1" & IdGr & TxtDArbo0.Text
		FinSaisie()
		LectureArbo(CleSel)
	End Sub
	
	''' <summary>
	''' Deletes the selected family, or the selected group with its families. A group or family
	''' still used by TabUtil is refused with message 73, as a dictionary entry that cannot go.
	''' </summary>
	Private Sub Supprimer()
		Dim DsTemp As New DataSet
		Dim strWhere As String
		Dim Valeurs() As Object
		
		If NodeEnCours.Parent Is Nothing Then
			strWhere = " where " & ColGr & "=?"
			Valeurs = New Object() {NodeEnCours.Tag}
		Else
			strWhere = " where " & ColGr & "=? and " & ColFam & "=?"
			Valeurs = New Object() {NodeEnCours.Parent.Tag, NodeEnCours.Tag}
		End If
		Dim Adaptateur As New System.Data.OleDb.OleDbDataAdapter(Commande("select count(*) from " & TabUtil & strWhere, Valeurs))
		Adaptateur.Fill(DsTemp)
		If DsTemp.Tables(0).Rows(0).Item(0) > 0 Then
			DsTemp.Dispose()
			Obj_Res_SYP.Message(73, "")
			Exit Sub
		End If
		DsTemp.Dispose()
		
		vgTransaction = vgConnexion.BeginTransaction
		Try
			Ecrire("delete from " & TabFam & strWhere, Valeurs)
			If NodeEnCours.Parent Is Nothing Then Ecrire("delete from " & TabGr & strWhere, Valeurs)
			vgTransaction.Commit()
		Catch ex As Exception
			vgTransaction.Rollback()
			Obj_Res_SYP.Message(73, "")
			Exit Sub
		End Try
		LectureArbo("")
	End Sub
	
	''' <summary>
	''' A command on vgConnexion (in vgTransaction if one is open) whose ? marks take the values
	''' given, in order.
	''' </summary>
	Private Function Commande(ByVal strRequete As String, ByVal ParamArray Valeurs() As Object) As System.Data.OleDb.OleDbCommand
		Commande = New System.Data.OleDb.OleDbCommand(strRequete, vgConnexion)
		If Not IsNothing(vgTransaction) Then Commande.Transaction = vgTransaction
		For i As Integer = 0 To Valeurs.Length - 1
			Commande.Parameters.AddWithValue("p" & i, Valeurs(i))
		Next i
	End Function
	
	Private Sub Ecrire(ByVal strRequete As String, ByVal ParamArray Valeurs() As Object)
		Commande(strRequete, Valeurs).ExecuteNonQuery()
	End Sub
	
	''' <summary>
	''' An empty designation is stored as null.
	''' </summary>
	Private Function Texte(ByVal Valeur As String) As Object
		If Valeur = "" Then Return DBNull.Value
		Return Valeur
	End Function
	
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		If NumActionEnCours <> -1 Then
			Enregistrer()
		Else
			RetourValide = True
			Me.Close()
		End If
	End Sub
	
	Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdVA1.Click
		If NumActionEnCours <> -1 Then
			' Drops the entry and shows the selected node again.
			FinSaisie()
			AfficheApresSelection()
		Else
			RetourValide = False
			Me.Close()
		End If
	End Sub
End Class
