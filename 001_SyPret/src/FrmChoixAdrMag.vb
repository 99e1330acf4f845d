Option Strict Off
Option Explicit On
''' <summary>
''' Chooses a store and one of its locations. vgParamMagAdr is read on opening: 0 and 1 a plain
''' choice, 2 the destination of a transfer, where ChkDefaut is offered. On confirmation
''' vgIdMagasin and vgIdAdresse hold the choice, RetourValide is True, and when ChkDefaut was
''' checked vgParamMagAdr is set to 0 so that the caller also makes it the part's default location.
''' </summary>
Friend Class FrmChoixAdrMag
	Inherits System.Windows.Forms.Form
	
	Dim NodeEnCours As System.Windows.Forms.TreeNode
	
	Private Sub FrmChoixAdrMag_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
		
		Me.Text = strTabVocab(2) & " / " & strTabVocab(3)
		ChkDefaut.Text = LireChaine(955)
		ChkDefaut.Visible = (vgParamMagAdr = 2)
		
		' Same order as the other trees: 0 and 1 for stores, 2 for locations.
		ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(6))
		ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(7))
		ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(8))
		TRVMag.ImageList = ImlDArbo
		
		LectureMag()
	End Sub
	
	''' <summary>
	''' One node per store, with its locations below. Store nodes are keyed by the store id and
	''' location nodes by store id and location id, as in FrmMagasins; Tag holds the id itself.
	''' </summary>
	Private Sub LectureMag()
		Dim i As Integer
		Dim DsTemp As DataSet
		Dim Node As System.Windows.Forms.TreeNode
		Dim NodeAdr As System.Windows.Forms.TreeNode
		Dim strCleTmp As String = ""
		
		TRVMag.BeginUpdate()
		TRVMag.Nodes.Clear()
		OuvrirDataSet("select magasins.id_mag,lib_mag,id_adr,des_adr from magasins left outer join ad_stockage on magasins.id_mag=ad_stockage.id_mag order by magasins.id_mag,id_adr", DsTemp)
		For i = 0 To DsTemp.Tables(0).Rows.Count - 1
			If strCleTmp <> DsTemp.Tables(0).Rows(i).Item(0) Then
				Node = TRVMag.Nodes.Add(DsTemp.Tables(0).Rows(i).Item(0), DsTemp.Tables(0).Rows(i).Item(0) & " - " & AfficheStr(DsTemp.Tables(0).Rows(i).Item(1)), 0, 0)
				Node.Tag = CStr(DsTemp.Tables(0).Rows(i).Item(0))
				strCleTmp = DsTemp.Tables(0).Rows(i).Item(0)
			End If
			If Not IsDBNull(DsTemp.Tables(0).Rows(i).Item(2)) Then
				NodeAdr = Node.Nodes.Add(Node.Name & DsTemp.Tables(0).Rows(i).Item(2), DsTemp.Tables(0).Rows(i).Item(2) & " - " & AfficheStr(DsTemp.Tables(0).Rows(i).Item(3)), 2, 2)
				NodeAdr.Tag = CStr(DsTemp.Tables(0).Rows(i).Item(2))
			Else
				' A store without locations offers nothing to choose.
				Node.ImageIndex = 1
				Node.SelectedImageIndex = 1
			End If
		Next
		DsTemp.Dispose()
		TRVMag.EndUpdate()
		
		' Only a location can be confirmed.
		CmdVA0.Enabled = False
		If TRVMag.GetNodeCount(True) = 0 Then TRVMag.Enabled = False
	End Sub
	
	Private Sub TRVMag_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TRVMag.AfterSelect
		NodeEnCours = e.Node
		CmdVA0.Enabled = Not (e.Node.Parent Is Nothing)
	End Sub
	
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		If NodeEnCours Is Nothing Then Exit Sub
		If NodeEnCours.Parent Is Nothing Then Exit Sub
		
		vgIdMagasin = NodeEnCours.Parent.Tag
		vgIdAdresse = NodeEnCours.Tag
		' 0 tells the transfer's caller to make the destination the part's default location too.
		If vgParamMagAdr = 2 And ChkDefaut.Checked Then vgParamMagAdr = 0
		RetourValide = True
		Me.Close()
	End Sub
	
	Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdVA1.Click
		RetourValide = False
		Me.Close()
	End Sub
End Class
