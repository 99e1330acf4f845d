''' <summary>
''' Shows the stored signature image and its text for one loan, read from a file named after the
''' loan reference. AfficheSignPret must run first, because the toolbar actions reuse the file name
''' and loan it records.
''' </summary>
Friend Class FrmAfficheSignature

	Private ObjSign As New Classe_ObjSignatureSyPret()
	Private strPretEnCours As String

	Sub AfficheSignPret(ByVal strPret As String)

		Me.Text = strPret
		pBoxSignature.Image = Nothing

		' Slashes in the loan reference become underscores so it can be a file name, e.g. "12/34"
		' gives "12_34.osa" in the signatures folder.
		Dim strNomFichierSignature As String = vgStrDossierSignatures & "\" & Replace(strPret, "/", "_") & ".osa"

		txtTexteTrouve.Text = ""
		strPretEnCours = strPret

		' Set before the existence check, so Effacer targets this file even when none was found.
		ObjSign.NomDuFichier = strNomFichierSignature
		If System.IO.File.Exists(strNomFichierSignature) Then
			If ObjSign.LireFichierSignature(strNomFichierSignature) Then
				txtTexteTrouve.Text = ObjSign.TexteInclus
				pBoxSignature.Image = ObjSign.BitMapSignature
			End If
		End If

	End Sub

	Private Sub FrmAfficheSignature_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Obj_Res_SYP.InitToolStrip(TlbSign, 3, New Short() {0, 2, 4}, New Short() {62, 23, 27}, New Short() {707, 18, 22})
	End Sub

	Private Sub TlbSign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlbSign_Button1.Click, TlbSign_Button2.Click, TlbSign_Button3.Click
		Dim Item As ToolStripItem = CType(sender, ToolStripItem)

		Select Case Item.Owner.Items.IndexOf(Item)

			Case 0 'Signer de nouveau
				' The form stays hidden during acquisition, then reloads the loan so the new
				' signature appears.
				Me.Visible = False
				AcquisitionSignature(strPretEnCours)
				AfficheSignPret(strPretEnCours)
				Me.Visible = True
			Case 2 'Effacer
				If Obj_Res_SYP.Dialogue(23, 46, "", "", "", "") Then
					Try
						If System.IO.File.Exists(ObjSign.NomDuFichier) Then
							System.IO.File.Delete(ObjSign.NomDuFichier)
						End If
					Catch ex As Exception
						Obj_Res_SYP.Message(3, ex.Message)
					End Try
					' Display is cleared after confirmation even if the deletion failed.
					pBoxSignature.Image = Nothing
					txtTexteTrouve.Text = ""
				End If
			Case 4 'Quitter
				Me.Close()
		End Select

	End Sub

End Class
