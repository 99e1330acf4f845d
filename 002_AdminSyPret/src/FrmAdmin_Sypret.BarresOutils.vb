' These toolbar handlers of the admin form switch between menu panels and start create, edit,
' delete or test actions for barcode calculation modes and print templates. Each handler picks its
' action from the clicked item's position in its own toolbar. The main toolbar hides the current
' panel through CacherFrameEnCours, sets NumFrameVisible, loads the new panel's data, then
' AfficherFrameEnCours shows it. Create and edit actions lock the main toolbar and the list,
' unlock the edit frames, show CmdVA0 and CmdVA1, and store in CreerModifier which of the two was
' chosen.
Option Strict Off
Option Explicit On
Partial Friend Class FrmAdmin_Sypret
	Inherits System.Windows.Forms.Form
	
	'---MODULE consacré à la gestion des codes-barres
	Private Sub TlbCB_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbCB_Button1.Click, _TlbCB_Button2.Click, _TlbCB_Button3.Click, _TlbCB_Button4.Click, _TlbCB_Button5.Click, _TlbCB_Button6.Click, _TlbCB_Button7.Click
		Dim Btn As System.Windows.Forms.ToolStripItem = eventSender
		
		' The index counts every item of the owning toolbar, so 0, 2, 4 and 6 are positions, not
		' button numbers; moving items in the toolbar changes which action runs.
		Select Case Btn.Owner.Items.IndexOf(Btn)
			Case 0, 2 ' Créer/modifier un mode de calcul des codes barres
				TlbPrincipale.Enabled = False
				LstvCB.Enabled = False
				TlbCB.Visible = False
				FraCB0.Enabled = True
				FraCB1.Enabled = True
				CmdVA0.Visible = True
				CmdVA1.Visible = True
				' CreerModifier becomes 0 for create and 2 for edit, the same index that chose
				' this case.
				CreerModifier = Btn.Owner.Items.IndexOf(Btn)
				If CreerModifier = 0 Then
					EffaceCB()
				Else
					' Keeps the code as it stood when editing began, before TxtCB0 can be changed.
					ModCBCourant = TxtCB0.Text
				End If
				
			Case 4 ' Supprimer un mode de calcul des codes barres
				Call Dialogue(160, 161)
				' Nothing is deleted unless the user answered yes and a list item has focus.
				If ReponseOui = True AndAlso LstvCB.FocusedItem IsNot Nothing Then
					ExecuteSQL("delete from mod_cb where id_modcb=" & FcStr(LstvCB.FocusedItem.Text))
					Call RemplirLstvCB()
					' The deleted row was the focused one, so after the refill the first item is
					' focused and the fields are reloaded, or cleared if the list is now empty.
					If LstvCB.Items.Count = 0 Then
						EffaceCB()
					Else
						LstvCB.FocusedItem = LstvCB.Items.Item(0)
						Call MajChampsCB()
					End If
				End If
				
			Case 6 ' Tester les codes barres
				' The two test windows are modal and open one after the other; the second appears
				' only once the first is closed.
				Dim Test As New FrmCBAperCodeBarres
				Test.ShowDialog()
				Dim TestPap As New FrmCBAperPap
				TestPap.ShowDialog()
		End Select
	End Sub
	
	'*****MODULE de gestion*****

	'---MODULE de gestion des modèles d'impression---
	Private Sub TlbModeles_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbModeles_Button1.Click, _TlbModeles_Button2.Click, _TlbModeles_Button3.Click, _TlbModeles_Button4.Click, _TlbModeles_Button5.Click
		Dim Btn As System.Windows.Forms.ToolStripItem = eventSender
		Dim nd As System.Windows.Forms.TreeNode
		
		Select Case Btn.Owner.Items.IndexOf(Btn)
			Case 0, 2 'créer/modifier un modèle d'impression
				TlbPrincipale.Enabled = False
				TrvModImp.Enabled = False
				TlbModeles.Visible = False
				FraModImp.Enabled = True
				CmdVA0.Visible = True
				CmdVA1.Visible = True
				CreerModifier = Btn.Owner.Items.IndexOf(Btn)
				If CreerModifier = 0 Then
					TxtModImp0.Text = ""
					TxtModImp1.Text = ""
					RdbModImp0.Checked = True
				Else
					idModImpEnCours = TxtModImp0.Text
				End If
				TxtModImp0.Focus()
				
			Case 4 'supprimer un modèle d'impression
				' Only nodes with image index 3 can be deleted, and the row is found by the node's
				' text; any other node just beeps.
				If TrvModImp.SelectedNode.ImageIndex = 3 Then
					Call Dialogue(99, 100)
					If ReponseOui = True Then
						Call ExecuteSQL("delete from modeles_imp where modele=" & FcStr(TrvModImp.SelectedNode.Text))
						'supprime le noeud (modèle)
						nd = TrvModImp.SelectedNode.Parent
						TrvModImp.SelectedNode.Remove()
						TrvModImp.SelectedNode = nd
						MajChampsModImp()
					End If
				Else
					Beep()
				End If
		End Select
	End Sub
	
	''' <summary>
	''' Must run before NumFrameVisible changes, since it hides the panel the current value names; a
	''' value outside 0 to 7 hides nothing.
	''' </summary>
	Private Sub CacherFrameEnCours()
		Select Case NumFrameVisible
			Case 0
				FraMenu0.Visible = False
			Case 1
				FraMenu1.Visible = False
			Case 2
				FraMenu2.Visible = False
			Case 3
				FraMenu3.Visible = False
			Case 4
				FraMenu4.Visible = False
			Case 5
				FraMenu5.Visible = False
			Case 6
				FraMenu6.Visible = False
			Case 7
				FraMenu7.Visible = False
		End Select
	End Sub
	
	''' <summary>
	''' For panels 4 and 6 a non-empty list gets its first item focused and its fields loaded; panel
	''' 7 selects the tree's first root node.
	''' </summary>
	Private Sub AfficherFrameEnCours()
		Select Case NumFrameVisible
			Case 0
				FraMenu0.Visible = True
			Case 1
				FraMenu1.Visible = True
			Case 2
				FraMenu2.Visible = True
			Case 3
				FraMenu3.Visible = True
			Case 4
				FraMenu4.Visible = True
				If LstvUtil.Items.Count > 0 Then
					LstvUtil.FocusedItem = LstvUtil.Items.Item(0)
					Call MajChampsUtil()
				End If
			Case 5
				FraMenu5.Visible = True
			Case 6
				FraMenu6.Visible = True
				If LstvCB.Items.Count > 0 Then
					LstvCB.FocusedItem = LstvCB.Items.Item(0)
					Call MajChampsCB()
				End If
			Case 7
				FraMenu7.Visible = True
				TrvModImp.SelectedNode = TrvModImp.Nodes(0)
		End Select
	End Sub
	
	Private Sub TlbPrincipale_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbPrincipale_Button1.Click, _TlbPrincipale_Button5.Click, _TlbPrincipale_Button7.Click, _TlbPrincipale_Button8.Click, _TlbPrincipale_Button12.Click, ToolStripButton2.Click, ToolStripButton3.Click, ToolStripButton7.Click
		Dim Btn As System.Windows.Forms.ToolStripItem = eventSender
		Dim rs As System.Data.DataSet = Nothing
		
		' An index with no case leaves NumFrameVisible unchanged, and the current panel is shown
		' again below.
		Select Case Btn.Owner.Items.IndexOf(Btn)
			Case 0 ' Tableau de bord
				Call CacherFrameEnCours()
				NumFrameVisible = 0
				
			Case 2 ' Purge et archivsation des données
				' Both purge limits come from the first configuration row and are formatted by
				' AfficheDate.
				Call OuvrirDataSet("select limsuprhisto,limsuprcde from configuration", rs)
				TxtPurge0.Text = AfficheDate(0, rs.Tables(0).Rows(0).Item(0))
				TxtPurge1.Text = AfficheDate(0, rs.Tables(0).Rows(0).Item(1))
				rs.Dispose()
				Call CacherFrameEnCours()
				NumFrameVisible = 2
				
			' Panel numbers do not follow toolbar positions: position 4 opens panel 3, and no case
			' here opens panel 1.
			Case 4 ' Paramétrage et accessoires
				Call AffichageMethMess()
				Call CacherFrameEnCours()
				NumFrameVisible = 3
				
			Case 5 ' Gestion des Utilisateurs
				Call CacherFrameEnCours()
				NumFrameVisible = 4
				Call RemplirLstvUtil()
				
			Case 6 ' vocabulaire
				' Vocabulary columns are read by position from the first row; columns 0, 4 to 6
				' and 9 are not shown.
				Call OuvrirDataSet("select * from vocab", rs)
				TxtVocab1.Text = AfficheStr(rs.Tables(0).Rows(0).Item(1))
				TxtVocab2.Text = AfficheStr(rs.Tables(0).Rows(0).Item(2))
				TxtVocab3.Text = AfficheStr(rs.Tables(0).Rows(0).Item(3))
				TxtVocab8.Text = AfficheStr(rs.Tables(0).Rows(0).Item(7))
				TxtVocab9.Text = AfficheStr(rs.Tables(0).Rows(0).Item(8))
				TxtVocab14.Text = AfficheStr(rs.Tables(0).Rows(0).Item(10))
				TxtVocab15.Text = AfficheStr(rs.Tables(0).Rows(0).Item(11))
				TxtVocab16.Text = AfficheStr(rs.Tables(0).Rows(0).Item(12))
				TxtVocab17.Text = AfficheStr(rs.Tables(0).Rows(0).Item(13))
				rs.Dispose()
				'On affiche la configuration : type de relevé, RC et util_CB + réser2
				Call OuvrirDataSet("select textetyperel,repechange,util_cb,gestion_verif,gest_rech,rspplages,ireserv2 from configuration", rs)
				TxtParam0.Text = AfficheStr(rs.Tables(0).Rows(0).Item(1))
				TxtParam1.Text = AfficheStr(rs.Tables(0).Rows(0).Item(0))
				' The barcode box is ticked only when util_cb equals 2, while the other flags are
				' ticked when their value is 1.
				ChkCodesBarres.Checked = (rs.Tables(0).Rows(0).Item(2) = 2)
				ChkVerifPer.Checked = (rs.Tables(0).Rows(0).Item(3) = 1)
				chkDoublonNS.Checked = (rs.Tables(0).Rows(0).Item(4) = 1)
				ChkTarifs.Checked = (rs.Tables(0).Rows(0).Item(5) = 1)
				chkSignatures.Checked = (rs.Tables(0).Rows(0).Item(6) = 1)
				rs.Dispose()
				' Relances automatiques
				Call OuvrirDataSet("select * from relancesauto", rs)
				If rs.Tables(0).Rows(0).Item(0) = 1 Then
					chkRelAuto.CheckState = System.Windows.Forms.CheckState.Checked
				Else
					chkRelAuto.CheckState = System.Windows.Forms.CheckState.Unchecked
				End If
				If rs.Tables(0).Rows(0).Item(1) = 1 Then
					chkAnticip.CheckState = System.Windows.Forms.CheckState.Checked
				Else
					chkAnticip.CheckState = System.Windows.Forms.CheckState.Unchecked
				End If
				txtJret.Text = rs.Tables(0).Rows(0).Item(2)
				If rs.Tables(0).Rows(0).Item(3) = 1 Then
					chkJRetour.CheckState = System.Windows.Forms.CheckState.Checked
				Else
					chkJRetour.CheckState = System.Windows.Forms.CheckState.Unchecked
				End If
				If rs.Tables(0).Rows(0).Item(4) = 1 Then
					chkRetard.CheckState = System.Windows.Forms.CheckState.Checked
				Else
					chkRetard.CheckState = System.Windows.Forms.CheckState.Unchecked
				End If
				TxtRel1.Text = AfficheStr(rs.Tables(0).Rows(0).Item(5))
				TxtRel2.Text = AfficheStr(rs.Tables(0).Rows(0).Item(6))
				TxtRel3.Text = AfficheStr(rs.Tables(0).Rows(0).Item(7))
				rs.Dispose()
				
				Call CacherFrameEnCours()
				NumFrameVisible = 5
				
			Case 8 ' Codes-barres
				Call CacherFrameEnCours()
				NumFrameVisible = 6
				Call RemplirLstvCB()
				
			Case 9 ' Modèles d'impression
				Call CacherFrameEnCours()
				NumFrameVisible = 7
				Call RemplirTrvModeles()
				
			' End stops the whole application at once, without running the code below.
			Case 11 ' Quitter
				End
		End Select
		
		Call AfficherFrameEnCours()
		' CmdVA0 and CmdVA1 stay visible for panels 0, 2, 3 and 5. For example, opening the
		' barcode panel sets 6 and hides them until a create or edit action shows them again.
		If NumFrameVisible <> 1 Then
			If NumFrameVisible <> 4 And NumFrameVisible <> 6 And NumFrameVisible <> 7 Then
				CmdVA0.Visible = True
				CmdVA1.Visible = True
			Else
				CmdVA0.Visible = False
				CmdVA1.Visible = False
			End If
		Else
			CmdVA0.Visible = False
			CmdVA1.Visible = False
		End If
	End Sub
	
End Class
