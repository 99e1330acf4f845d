' Shows a list of parameter categories and opens the matching maintenance dialog when an entry is
' double-clicked. On load, the form sets its title, toolbar and icon list from resources. It then
' fills the list with twelve entries, each keyed by a code such as P4. The double-click handler
' reads the focused entry's key and stores a category number in the shared NumDElem. It then opens
' either an element dialog or a tree dialog modally and disposes it once it closes.
Option Strict Off
Option Explicit On
Friend Class FrmParametres
	Inherits System.Windows.Forms.Form
	
	
	Private Sub FrmParametres_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Me.Text = LireChaine(674) 'paramétrages
		Obj_Res_SYP.InitToolStrip(TlbParam, 1, New Int16(0) {}, New Int16() {27}, New Int16() {22})
		ImlLstv.Images.Add("Pieces", Obj_Res_SYP.LireResIcone(10)) 'article
		ImlLstv.Images.Add("tiers", Obj_Res_SYP.LireResIcone(34)) 'Fournis
		ImlLstv.Images.Add("Equip", Obj_Res_SYP.LireResIcone(17)) 'Equippement
		ImlLstv.Images.Add("Prets", Obj_Res_SYP.LireResIcone(54))
		ImlLstv.Images.Add("Maga", Obj_Res_SYP.LireResIcone(32))
		ImlLstv.Images.Add("Interv", Obj_Res_SYP.LireResIcone(42))
		
		' Each entry's key becomes its Name, which the double-click handler matches against its
		' Case labels. The fourth argument is the image index in the list's image list. Display
		' order follows the insert position, not the number in the key.
		LstvParam.Items.Insert(0, "P0", LireChaine(689), 0) 'P0 devenus DICTIONNAIRE DE DONNEES
		LstvParam.Items.Insert(1, "P1", strTabVocab(4), 2)   'Elements Arbo=================> machine ==> avec arbo
		LstvParam.Items.Insert(2, "P2", LireChaine(835), 3) 'Elems Non Arbos=================> rouleau de fils
		LstvParam.Items.Insert(3, "P4", LireChaine(339), 1) 'Articles Stock
		LstvParam.Items.Insert(4, "P5", LireChaine(678), 0) 'elements equipements
		LstvParam.Items.Insert(5, "P6", strTabVocab(7), 0) 'Intervenants
		LstvParam.Items.Insert(6, "P9", LireChaine(680), 0) 'Magasins
		LstvParam.Items.Insert(7, "P20", strTabVocab(1), 4)  'Tiers
		'----------------------------------------------------------------------------------
		LstvParam.Items.Insert(8, "P3", LireChaine(340), 0) 'Articles Non Stockés
		LstvParam.Items.Insert(9, "P7", LireChaine(489), 5) 'Preteurs
		LstvParam.Items.Insert(10, "P8", LireChaine(868), 0) 'Conditionnement
		LstvParam.Items.Insert(11, "P10", LireChaine(926), 2) 'titre emploi equip
		
	End Sub
	
	Private Sub LstvParam_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LstvParam.DoubleClick
		Dim Param As String
		
		
		' The key's number is not always the value stored in NumDElem: P2 sets 16, P3 sets 2 and
		' P10 sets 3. A new entry therefore needs its own Case here with the right value. A key
		' with no matching Case does nothing.
		Param = LstvParam.FocusedItem.Name
		Select Case Param
			
			Case "P0"
				'dico donnees
				NumDElem = 0
				' ShowDialog blocks until the dialog closes, so Dispose runs only after the user
				' has finished. NumDElem is not reset afterwards and keeps the last value set.
				Dim FrmDico As New FrmDElem
				FrmDico.ShowDialog()
				FrmDico.Dispose()
			Case "P1"
				' The two tree-style entries, P1 and P6, also set SelectGroupe to False before
				' their tree dialog opens.
				NumDElem = 1
				SelectGroupe = False
				Dim FrmArbo As New FrmDArboElem
				FrmArbo.ShowDialog()
				FrmArbo.Dispose()
				Exit Sub
			Case "P2"
				'autre piece
				NumDElem = 16
				Dim FrmPiece As New FrmDElem
				FrmPiece.ShowDialog()
				FrmPiece.Dispose()
			Case "P3"
				'rouleau de fils
				NumDElem = 2
				Dim FrmRouleau As New FrmDElem
				FrmRouleau.ShowDialog()
				FrmRouleau.Dispose()
			Case "P4"
				'produit stk
				NumDElem = 4
				Dim FrmProduit As New FrmDElem
				FrmProduit.ShowDialog()
				FrmProduit.Dispose()
			Case "P5"
				'equippement
				NumDElem = 5
				Dim FrmEquip As New FrmDElem
				FrmEquip.ShowDialog()
				FrmEquip.Dispose()
			Case "P6"
				NumDElem = 6
				SelectGroupe = False
				Dim FrmArboInterv As New FrmDArboElem
				FrmArboInterv.ShowDialog()
				FrmArboInterv.Dispose()
				Exit Sub
			Case "P7"
				'preteurs
				NumDElem = 7
				Dim FrmPreteur As New FrmDElem
				FrmPreteur.ShowDialog()
				FrmPreteur.Dispose()
			Case "P8"
				'conditionnement
				NumDElem = 8
				Dim FrmCond As New FrmDElem
				FrmCond.ShowDialog()
				FrmCond.Dispose()
			Case "P9"
				NumDElem = 9
				Dim FrmMaga As New FrmDElem
				FrmMaga.ShowDialog()
				FrmMaga.Dispose()
			Case "P10"
				'type intervention
				NumDElem = 3
				Dim FrmType As New FrmDElem
				FrmType.ShowDialog()
				FrmType.Dispose()
			Case "P20"
				NumDElem = 20
				Dim FrmTiers As New FrmDElem
				FrmTiers.ShowDialog()
				FrmTiers.Dispose()
		End Select
	End Sub
	
	Private Sub TlbParam_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbParam_Button1.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' The single toolbar button only closes this form.
		Me.Close()
	End Sub
End Class
