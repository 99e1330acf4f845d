' Sets up and drives a parts screen. The Load handler sets every caption from the localized string
' tables, prepares the grids and toolbars according to the rights strings, fills the combos, and
' then calls LecturePieces. LecturePieces builds a SQL filter from the family boxes
' TxtFam0/TxtFam1 and a sort from iOrdreTri. It loads the result into the shared oDataSetPieces,
' fills the list grid and then shows either a requested part or the current row. The part search
' button and AffichePieceCherchee widen or move that family filter so the chosen part is in the
' list before it is shown, and EffaceEcran blanks the detail fields when the list is empty.
Option Strict Off
Option Explicit On

Partial Friend Class FrmPieces
    Inherits System.Windows.Forms.Form
	
	Private Sub FrmPieces_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Me.Text = LireChaine(113)
		FraFam.Text = strTabVocab(7)
		
		LblPiece.Text = LireChaine(219)
		
		LblPieces0.Text = strTabVocab(11)
		LblPieces1.Text = LireChaine(29)
		LblPieces2.Text = LireChaine(31)
		LblPieces3.Text = strTabVocab(7)
		LblPieces4.Text = LireChaine(36)
		LblPieces5.Text = LireChaine(35)
		LblPieces6.Text = LireChaine(114)
		LblPieces7.Text = LireChaine(115)
		LblPieces8.Text = LireChaine(116)
		LblPieces9.Text = LireChaine(117)
		LblPieces10.Text = LireChaine(118)
		LblPieces11.Text = LireChaine(220)
		LblPieces12.Text = LireChaine(470)
		LblPieces13.Text = LireChaine(44)
		LblPieces14.Text = LireChaine(121)
		LblPieces15.Text = LireChaine(122)
		LblPieces16.Text = LireChaine(123)
		LblPieces17.Text = LireChaine(129)
		LblPieces18.Text = LireChaine(511)
		LblPieces19.Text = LireChaine(679)
		LblPieces20.Text = LireChaine(873)
		LblPieces21.Text = LireChaine(685)
		
		ChkUnique.Text = LireChaine(603) & strTabVocab(12)
		
		TabPage1.Text = LireChaine(196)
		TabPage2.Text = LireChaine(197)
		TabPage3.Text = LireChaine(613)
		TabPage4.Text = LireChaine(926)
		TabPage6.Text = LireChaine(276)
		TabPage7.Text = LireChaine(334)
		TabPage8.Text = LireChaine(206)
		
		' Fills the referent combo with three columns from intervenants, limited to rows where
		' present=1 and keyed on idinterv.
		Call RemplirC1Combo(C1Cbo_Referent, LireChaine(511), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "where present=1", "idinterv", True, False, True, False)
		
		C1FGStocks.Cols(0).Caption = LireChaine(204)
		C1FGStocks.Cols(1).Caption = strTabVocab(2)
		C1FGStocks.Cols(2).Caption = strTabVocab(3)
		Init_C1FG(C1FGStocks, 1)
		
		C1FGTiers.Cols(0).Caption = LireChaine(104)
		C1FGTiers.Cols(1).Caption = LireChaine(300)
		C1FGTiers.Cols(2).Caption = LireChaine(114)
		C1FGTiers.Cols(3).Caption = LireChaine(103)
		C1FGTiers.Cols(4).Caption = LireChaine(321)
		C1FGTiers.Cols(5).Caption = LireChaine(31)
		Init_C1FG(C1FGTiers, 1)
		
		C1FGPrets.Cols(0).Caption = LireChaine(40)
		C1FGPrets.Cols(1).Caption = LireChaine(320)
		C1FGPrets.Cols(2).Caption = LireChaine(427)
		C1FGPrets.Cols(3).Caption = LireChaine(204)
		C1FGPrets.Cols(4).Caption = LireChaine(33)
		Init_C1FG(C1FGPrets, 1)
		C1FGPrets.Cols(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGPrets.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
		C1FGPrets.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGPrets.Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
		C1FGPrets.Cols(4).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		
		C1FGHabil.Cols(0).Caption = LireChaine(28)
		C1FGHabil.Cols(1).Caption = LireChaine(29)
		C1FGHabil.Cols(2).Caption = LireChaine(927)
		Init_C1FG(C1FGHabil, 1)
		
		C1FGUniques.Cols(0).Caption = strTabVocab(12)
		C1FGUniques.Cols(1).Caption = strTabVocab(13)
		C1FGUniques.Cols(2).Caption = LireChaine(33)
		C1FGUniques.Cols(3).Caption = LireChaine(226)
		C1FGUniques.Cols(4).Caption = LireChaine(398)
		C1FGUniques.Cols(5).Caption = strTabVocab(2)
		C1FGUniques.Cols(6).Caption = strTabVocab(3)
		C1FGUniques.Cols(7).Caption = LireChaine(511)
		C1FGUniques.Cols(8).Caption = LireChaine(681)
		C1FGUniques.Cols(9).Caption = LireChaine(876)
		C1FGUniques.Cols(10).Caption = LireChaine(172)
		C1FGUniques.Cols(11).Caption = LireChaine(877)
		C1FGUniques.Cols(12).Caption = LireChaine(12)
		C1FGUniques.Cols(13).Caption = LireChaine(14)
		Init_C1FG(C1FGUniques, 1)
		C1FGUniques.Cols(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGUniques.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGUniques.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGUniques.Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGUniques.Cols(4).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGUniques.Cols(5).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGUniques.Cols(6).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGUniques.Cols(7).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGUniques.Cols(8).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
		C1FGUniques.Cols(9).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
		C1FGUniques.Cols(10).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGUniques.Cols(11).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
		
		
		' Registers a custom style on the uniques grid, red text on light yellow, so that other
		' code can apply it to cells by its name.
		inutileStyle = C1FGUniques.Styles(C1.Win.C1FlexGrid.CellStyleEnum.FirstCustomStyle)
		inutileStyle.Name = "inutileStyle"
		inutileStyle.ForeColor = System.Drawing.Color.Red
		inutileStyle.BackColor = System.Drawing.Color.LightYellow
		
		Obj_Res_SYP.InitToolStrip(TlbStocks, 2, New Short() {0, 2}, New Short() {44, 43}, New Short() {279, 281})
		
		C1FGPieces1.Cols(0).Caption = strTabVocab(11)
		C1FGPieces1.Cols(1).Caption = LireChaine(29)
		C1FGPieces1.Cols(2).Caption = LireChaine(115)
		C1FGPieces1.Cols(3).Caption = LireChaine(116)
		C1FGPieces1.Cols(4).Caption = LireChaine(220)
		C1FGPieces1.Cols(5).Caption = LireChaine(470)
		C1FGPieces1.Cols(6).Caption = LireChaine(36)
		C1FGPieces1.Cols(7).Caption = LireChaine(35)
		Init_C1FG(C1FGPieces1, 2)
		
		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
		Obj_Res_SYP.InitBouton(CmdPiece, 46, 0, 295)
		
		Obj_Res_SYP.InitToolStrip(TlbPieces, 9, New Short() {0, 2, 4, 6, 8, 10, 12, 14, 16}, New Short() {30, 22, 25, 19, 23, 4, 77, 26, 27}, New Short() {75, 17, 20, 701, 18, 919, 555, 21, 22})
		Dim i As Short
		
		' When the fourth character of DroitsTLBEnvi is not "1", toolbar items 0 to 15 and the
		' three function toolbars are hidden. An item at index 16 stays visible.
		If Mid(DroitsTLBEnvi, 4, 1) <> "1" Then
			For i = 0 To 15
				TlbPieces.Items(i).Visible = False
			Next i
			TlbFct0.Visible = False
			TlbFct3.Visible = False
			TlbHabil.Visible = False
		Else
			' With vgUtiliseCB at 0, items 12 and 13 are hidden even for users with the right.
			If vgUtiliseCB = 0 Then
				TlbPieces.Items(12).Visible = False
				TlbPieces.Items(13).Visible = False
			End If
			
			Obj_Res_SYP.InitToolStrip(TlbFct0, 1, New Short() {0}, New Short() {37}, New Short() {203})
			Obj_Res_SYP.InitToolStrip(TlbFct3, 1, New Short() {0}, New Short() {37}, New Short() {203})
			Obj_Res_SYP.InitToolStrip(TlbHabil, 1, New Short() {0}, New Short() {63}, New Short() {199})
		End If
		
		If Mid(DroitsTLBPieces, 1, 1) <> "1" Then
			TlbStocks.Visible = False
		End If
		
		RemplirCbo("marques", "id_marque", "", CboDP0, True, False, True)
		RemplirCbo("u_stocks", "id_unit", "", CboDP2, True, False, True)
		RemplirCbo("frequences", "id_freq", "", CboFreq, True, False, True)
		' "*" means no family filter, so the first LecturePieces call lists all parts, sorted by
		' id_piece ascending since iOrdreTri is 0.
		TxtFam0.Text = "*"
		
		NumActionEnCours = -1
		iOrdreTri = 0
		
		Call LecturePieces("")
		
		' Stretches the form across the primary screen, which also raises the Resize handler that
		' lays out the grid and tabs.
		Me.Left = 0
		Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width
	End Sub
	
	''' <summary>
	''' Opens the part search dialog modally, then reads the shared RetourValide flag and vgIdPiece
	''' to decide whether to show a part or clear the box.
	''' </summary>
	Private Sub CmdPiece_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdPiece.Click
		Dim FrmSP As New FrmCherchePiece
		
		FrmSP.ShowDialog()
		If RetourValide Then
			TxtPiece.Text = vgIdPiece
			AffichePieceCherchee()
		Else
			TxtPiece.Text = ""
		End If
	End Sub
	
	Private Sub AffichePieceCherchee()
		Dim rsT As DataSet
		
		' Upper-cases the id first, so both the lookup query and AfficheElement use the same form
		' of it.
		TxtPiece.Text = UCase(TxtPiece.Text)
		Call OuvrirDataSet("select id_piece,id_grfp,id_fp from pieces where id_piece=" & FcStr(TxtPiece.Text), rsT)
		If rsT.Tables(0).Rows.Count > 0 Then
			' A part with no group is already visible under "*" or "" (the no-group filter). Only
			' a specific group filter is reset to "*" and the list reloaded.
			If IsDBNull(rsT.Tables(0).Rows(0).Item(1)) Then
				If TxtFam0.Text <> "*" And TxtFam0.Text <> "" Then
					TxtFam0.Text = "*"
					TxtFam1.Text = "*"
					LecturePieces("")
				End If
			Else
				If TxtFam0.Text <> "*" And TxtFam0.Text <> rsT.Tables(0).Rows(0).Item(1) Or TxtFam0.Text = rsT.Tables(0).Rows(0).Item(1) And Not (TxtFam1.Text = rsT.Tables(0).Rows(0).Item(2) Or TxtFam1.Text = "*") Then
					TxtFam0.Text = rsT.Tables(0).Rows(0).Item(1)
					TxtFam1.Text = rsT.Tables(0).Rows(0).Item(2)
					LecturePieces("")
				End If
			End If
			AfficheElement(TxtPiece.Text)
		Else
			' The assertion only fires in debug builds. Release builds just show the unknown-part
			' message.
			System.Diagnostics.Debug.Assert(False)
			Obj_Res_SYP.Message(294, "") 'Pièce inconnue
		End If
		rsT.Dispose()
		
	End Sub
	Private Sub LecturePieces(ByVal strSelection As String)
		Dim strCond As String
        Dim strTri As String

        ' Clears strIDPourUnique on every reload so nothing from the previous list carries over.
        strIDPourUnique = ""

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		' An empty TxtFam0 selects parts with no group, while "*" drops the condition. TxtFam1
		' only narrows the filter when a specific group is set.
		If TxtFam0.Text = "" Then
			strCond = "where id_grfp is null"
		ElseIf TxtFam0.Text = "*" Then 
			strCond = ""
		Else 
			If TxtFam1.Text = "*" Then 
				strCond = "where id_grfp=" & FcStr(TxtFam0.Text)
			Else 
				strCond = "where id_grfp=" & FcStr(TxtFam0.Text) & " and id_fp=" & FcStr(TxtFam1.Text)
			End If
		End If
		' Disposes the previous dataset before it is replaced.
		If Not IsNothing(oDataSetPieces) Then oDataSetPieces.Dispose()

        ' An iOrdreTri outside 0 to 3 leaves strTri as Nothing, which concatenates as an empty
        ' string, so the query has no ORDER BY.
        Select Case iOrdreTri
        Case 0
            strTri = " order by id_piece asc"
        Case 1
            strTri = " order by id_piece desc"
        Case 2
            strTri = " order by des_piece asc"
        Case 3
            strTri = " order by des_piece desc"
        End Select

		If vgPiecesPB = 0 Then
			Call OuvrirDataSet("select * from pieces " & strCond & strTri, oDataSetPieces)
		Else
			' Turns the family condition into a prefix for the extra test. Example: no filter
			' gives "Where unicite=1 ...", and the no-group filter gives "where id_grfp is null
			' and unicite=1 ...".
			If strCond = "" Then
				strCond = "Where "
			Else
				strCond = strCond & " and "
			End If
			If vgPiecesPB = 1 Then
				' Keeps only parts with unicite=1 whose qte_stock differs from their count of
				' serial numbers in uniques.
				Call OuvrirDataSet("select * from pieces PIEC " & strCond & "unicite=1 and qte_stock <> (select count(uniques.num_serie) from uniques where uniques.id_piece=PIEC.id_piece) " & strTri, oDataSetPieces)
			End If
		End If
		
		' The eight source column indexes line up with the eight captions set on C1FGPieces1 in
		' the Load handler, each with a type letter.
		Call RemplirC1FG_DS(C1FGPieces1, oDataSetPieces, 1, 0, 8, New Short() {0, 5, 11, 25, 26, 27, 4, 9}, New Char() {"T"c, "T"c, "S"c, "S"c, "S"c, "S"c, "T"c, "T"c}, True)
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		' Row 0 holds the captions, so more than one row means at least one part was loaded.
		If C1FGPieces1.Rows.Count > 1 Then
			C1FGPieces1.Enabled = True
			C1FGPieces1.Row = 1
			TlbPieces.Items.Item(2).Enabled = True
			TlbPieces.Items.Item(4).Enabled = True
			TlbPieces.Items.Item(8).Enabled = True
			TlbPieces.Items.Item(12).Enabled = True
			TlbPieces.Items.Item(14).Enabled = True
			
			' A non-empty strSelection shows that part. Otherwise AfficheDonnee shows the current
			' row, which was just set to 1.
			If strSelection <> "" Then
				AfficheElement(strSelection)
			Else
				AfficheDonnee()
			End If
		Else 
			' With no parts, the detail fields are cleared and the same five toolbar items that
			' the branch above enables are disabled.
			EffaceEcran()
			C1FGPieces1.Enabled = False
			TlbPieces.Items.Item(2).Enabled = False
			TlbPieces.Items.Item(4).Enabled = False
			TlbPieces.Items.Item(8).Enabled = False
			TlbPieces.Items.Item(12).Enabled = False
			TlbPieces.Items.Item(14).Enabled = False
		End If
		
		vgBoolCalcEcrPiece = False
	End Sub

	
	Private Sub AfficheHabilitations()
		
		Dim rsHabil As DataSet
		
		' Keeps only the caption row before the part's authorizations are added.
		C1FGHabil.Rows.Count = 1
		' Joins necessite to habilitations for the part in TxtPieces0, giving the id, the
		' description and the alert flag.
		Call OuvrirDataSet("select necessite.id_habilitation,habilitations.des_habilitation,habilitations.alerte_empr from habilitations,necessite where habilitations.id_habilitation=necessite.id_habilitation and id_piece=" & FcStr(TxtPieces0.Text) & " order by necessite.id_habilitation", rsHabil)
		If rsHabil.Tables(0).Rows.Count > 0 Then
			Dim i As Integer
			For i = 0 To rsHabil.Tables(0).Rows.Count - 1
				' Tab-separated values fill the three grid columns in order.
				C1FGHabil.AddItem(rsHabil.Tables(0).Rows(i).Item(0) & vbTab & rsHabil.Tables(0).Rows(i).Item(1) & vbTab & rsHabil.Tables(0).Rows(i).Item(2))
			Next 
			C1FGHabil.AutoSizeCols()
		End If
		rsHabil.Dispose()
		
	End Sub
	
	Private Sub FrmPieces_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		' Any layout error in this handler is ignored.
		On Error Resume Next
		C1FGPieces1.Height = Me.ClientSize.Height - C1FGPieces1.Top
		' Above 1060 pixels the list grid takes all the width the tab control leaves. Otherwise it
		' is fixed at 515.
		If Me.Width > 1060 Then 
			C1FGPieces1.Width = Me.ClientSize.Width - TabCPieces.Width
		Else 
			C1FGPieces1.Width = 515
		End If
		TabCPieces.Left = C1FGPieces1.Width + 5
		' Example: grid width 515 puts the tabs at 520, so a 600-wide tab control places CmdVA0 at
		' 770 and CmdVA1 at 870.
		CmdVA0.Left = TabCPieces.Left + (TabCPieces.Width / 2) - 50
		CmdVA1.Left = CmdVA0.Left + 100
	End Sub
	
	Private Sub EffaceEcran()
		
		TxtPieces0.Text = ""
		TxtPieces1.Text = ""
		TxtPieces2.Text = ""
		TxtPieces3.Text = ""
		TxtPieces4.Text = ""
		TxtPieces5.Text = ""
		TxtPieces6.Text = ""
		' Fields 7 to 12 go back to "0" rather than empty, unlike the other fields.
		TxtPieces7.Text = "0"
		TxtPieces8.Text = "0"
		TxtPieces9.Text = "0"
		TxtPieces10.Text = "0"
		TxtPieces11.Text = "0"
		TxtPieces12.Text = "0"
		TxtPieces15.Text = ""
		TxtPieces16.Text = ""
		TxtPieces17.Text = ""
		TxtPieces18.Text = ""
		TxtPieces19.Text = ""
		TxtPieces20.Text = ""
		TxtPieces21.Text = ""
		ChkUnique.CheckState = System.Windows.Forms.CheckState.Unchecked
		' The three combos return to their first entry and the referent to its default label.
		' strInterv is cleared alongside them.
		CboDP0.SelectedIndex = 0
		CboDP2.SelectedIndex = 0
		CboFreq.SelectedIndex = 0
		C1Cbo_Referent.Text = LireChaine(109)
		strInterv = ""
	End Sub
End Class
