Option Strict Off
Option Explicit On
''' <summary>
''' Element search of the element card: returns the chosen element in vgIdElem_Info, with
''' RetourValide. It ends by DialogResult: under Mono a modal window only hidden leaves its owner
''' disabled.
''' </summary>
Friend Class FrmChercheEquip
	Inherits System.Windows.Forms.Form

	' Rows of elements: 0 id_elem, 1 des_elem, 2 utilisable.
	Private dtElements As DataTable

	Private Sub FrmChercheEquip_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ds As DataSet

		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)

		Me.Text = LireChaine(818)
		FraFiltre.Text = LireChaine(296)
		RdbFiltre0.Text = strTabVocab(9)
		RdbFiltre1.Text = LireChaine(29)
		LstvEquip.Columns(0).Text = strTabVocab(9)
		LstvEquip.Columns(1).Text = LireChaine(29)

		RetourValide = False
		OuvrirDataSet("select id_elem,des_elem,utilisable from elements order by id_elem", ds)
		dtElements = ds.Tables(0)
		RemplirListe()
	End Sub

	''' <summary>
	''' Lists the elements whose code or designation contains the text typed; unusable ones show
	''' in the colour the element screen gives them. The first is selected.
	''' </summary>
	Private Sub RemplirListe()
		Dim Ligne As DataRow
		Dim Item As ListViewItem
		Dim iChamp As Integer

		If IsNothing(dtElements) Then Exit Sub
		If RdbFiltre0.Checked Then iChamp = 0 Else iChamp = 1
		LstvEquip.BeginUpdate()
		LstvEquip.Items.Clear()
		For Each Ligne In dtElements.Rows
			If InStr(1, AfficheStr(Ligne.Item(iChamp)), TxtChamp.Text, CompareMethod.Text) > 0 Or TxtChamp.Text = "" Then
				Item = LstvEquip.Items.Add(CStr(Ligne.Item(0)))
				Item.SubItems.Add(AfficheStr(Ligne.Item(1)))
				If Ligne.Item(2) <> 1 Then Item.ForeColor = Color.Tomato
			End If
		Next
		LstvEquip.EndUpdate()
		If LstvEquip.Items.Count > 0 Then LstvEquip.Items(0).Selected = True
	End Sub

	Private Sub TxtChamp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtChamp.TextChanged
		RemplirListe()
	End Sub

	Private Sub RdbFiltre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbFiltre0.CheckedChanged, RdbFiltre1.CheckedChanged
		If sender.Checked Then RemplirListe()
	End Sub

	Private Sub CmdVA0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		If LstvEquip.SelectedItems.Count = 0 Then Beep() : Exit Sub
		vgIdElem_Info = LstvEquip.SelectedItems(0).Text
		RetourValide = True
		Me.DialogResult = DialogResult.OK
	End Sub

	Private Sub CmdVA1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA1.Click
		RetourValide = False
		Me.DialogResult = DialogResult.Cancel
	End Sub

	Private Sub LstvEquip_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstvEquip.DoubleClick
		CmdVA0_Click(CmdVA0, e)
	End Sub
End Class
