' Shows a two-level tree of groups and their families, loaded from one joined query chosen by the
' global NumDElem, and lets the user pick an entry. On load the captions, icons and tree are
' built. Selecting a node writes the chosen group and family into the globals vgIdGroupe and
' vgIdFamille, with "*" as the family when a group itself is picked. The two buttons set
' RetourValide and close the dialog with OK or Cancel.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Friend Class FrmChoixDArbo
	Inherits System.Windows.Forms.Form
	
	Dim NodeEnCours As System.Windows.Forms.TreeNode
	Private Sub FrmChoixDArbo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
		
		FraChoix.Text = LireChaine(74)
		' Only NumDElem values 1 and 6 set this caption and the window title; any other value
		' keeps the designer text.
		Select Case NumDElem
			Case 1
                RdbChoix0.Text = LireChaine(712)
			Case 6
				RdbChoix0.Text = LireChaine(170)
		End Select
		RdbChoix1.Text = LireChaine(139)
		RdbChoix2.Text = LireChaine(140)
		Select Case NumDElem
			Case 1
				Me.Text = LireChaine(111)
			Case 6
				Me.Text = LireChaine(112)
		End Select
		
		' The order of the icons fixes the indexes: 0 for a group, 1 for an expanded group or one
		' with no families, and 2 for a family, which AfficheApresSelection tests.
		ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(6))
		ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(7))
		ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(8))
		
		TRVDArbo.ImageList = ImlDArbo
		CreationRecord
	End Sub
	
	Private Sub CreationRecord()
		Dim i As Integer
        Dim rd_r As DataSet
        Dim CleEnCours As String
        Dim Nodex As System.Windows.Forms.TreeNode
        Dim NodeFils As System.Windows.Forms.TreeNode
		CleEnCours = ""
		TRVDArbo.BeginUpdate
		
		Select Case NumDElem
			Case 1 'forme
				OuvrirDataSet("select gr_felem.id_grpfam,des_grpfam,id_felem,des_felem " & "from gr_felem left outer join felem on gr_felem.id_grpfam=felem.id_grpfam order by gr_felem.id_grpfam,id_felem", rd_r)
			Case 6
				OuvrirDataSet("select grf_pieces.id_grfp,des_grfp,id_fp,lib_fp " & "from grf_pieces left outer join fpieces on grf_pieces.id_grfp=fpieces.id_grfp order by grf_pieces.id_grfp,id_fp", rd_r)
		End Select
		
		With rd_r
			For i = 0 To .Tables(0).Rows.Count - 1
				' The rows are ordered by group id, so a group node is created once, when the id
				' changes from the previous row.
				If CleEnCours <> .Tables(0).Rows.Item(i).Item(0) Then
                    Nodex = TRVDArbo.Nodes.Add("K1" & .Tables(0).Rows.Item(i).Item(0), .Tables(0).Rows.Item(i).Item(0) & " - " & .Tables(0).Rows.Item(i).Item(1))
					Nodex.ImageIndex = 0
					Nodex.SelectedImageIndex = 0
					CleEnCours = .Tables(0).Rows.Item(i).Item(0)
				End If
				
				' The left outer join returns a null family column for a group with no families,
				' and that group gets icon 1 instead of a child node.
				If Not IsDBNull(.Tables(0).Rows.Item(i).Item(2)) = True Then
                    ' The child key is the parent key followed by the family id, for example
                    ' "K1A3" and "F12" give "K1A3F12".
                    NodeFils = TRVDArbo.Nodes.Find(Nodex.Name, True)(0).Nodes.Add(Nodex.Name & .Tables(0).Rows.Item(i).Item(2), .Tables(0).Rows.Item(i).Item(2) & " - " & .Tables(0).Rows.Item(i).Item(3), 2, 2)
				Else
					Nodex.ImageIndex = 1
					Nodex.SelectedImageIndex = 1
				End If
			Next 
			.Dispose()
		End With
		TRVDArbo.EndUpdate
		
		' With no rows, the tree and the OK button are disabled, so only Cancel can close the
		' form.
		If (TRVDArbo.GetNodeCount(True) = 0) Then
			CmdVA0.Enabled = False
			TRVDArbo.Enabled = False
		End If
	End Sub
	
	Private Sub TRVDArbo_AfterCollapse(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeViewEventArgs) Handles TRVDArbo.AfterCollapse
		Dim Node As System.Windows.Forms.TreeNode = eventArgs.Node
		Node.ImageIndex = 0
	End Sub
	
	Private Sub TRVDArbo_AfterExpand(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeViewEventArgs) Handles TRVDArbo.AfterExpand
		Dim Node As System.Windows.Forms.TreeNode = eventArgs.Node
		Node.ImageIndex = 1
	End Sub
	
	Private Sub AfficheApresSelection(ByRef Node As System.Windows.Forms.TreeNode)
		NodeEnCours = Node
		
		' Icon 2 marks a family node; any other index is treated as a group, and Mid from position
		' 3 drops the "K1" prefix.
		If Node.ImageIndex = 2 Then
			vgIdGroupe = Mid(Node.Parent.Name, 3)
			vgIdFamille = ExtCodeFamille(Node)
		Else
			vgIdGroupe = Mid(Node.Name, 3)
			vgIdFamille = "*"
		End If
	End Sub
	
    Private Sub TRVDArbo_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TRVDArbo.AfterSelect
        Dim Node As System.Windows.Forms.TreeNode = e.Node
        AfficheApresSelection(Node)
    End Sub

    Private Function ExtCodeFamille(ByVal vNode As System.Windows.Forms.TreeNode) As String
        ' Strips the parent key from the child key, so "K1A3F12" with parent "K1A3" gives Mid from
        ' position 5, which is "F12".
        ExtCodeFamille = Mid(vNode.Name, Len(vNode.Parent.Name) + 1)
    End Function
	
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		RetourValide = True
		Me.DialogResult = DialogResult.OK
	End Sub
	
	Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdVA1.Click
		RetourValide = False
		Me.DialogResult = DialogResult.Cancel
	End Sub
End Class
