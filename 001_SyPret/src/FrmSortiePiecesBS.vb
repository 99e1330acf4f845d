' Manages the parts released on one loan for one element. The upper grid lists candidate parts,
' filtered either by group and family from pieces or by store and address from stock. The lower
' grid lists the loan's lignes_prets rows. A part is added from the toolbar, by double-click, or
' by typing a serial number, barcode or part id into txtIdPiece; the form asks for a quantity or
' serial numbers, passes each release to SortiePieceSurPret, then reloads the lower grid. Editing
' a line opens FrmCreaAdrBS, and deleting one first puts any released quantity back into stock
' through RetournePiecesLigne. The form talks to its dialogs through shared globals such as
' RetourValide, vgIdPiece and vgQteUniques, which are set before each dialog opens.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Partial Friend Class FrmSortiePiecesBS
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Element this form works on, copied from vgIdElem at load so that later changes to the global
	''' do not redirect its queries. It is written back to vgIdElem before the line editor opens and
	''' when the form closes.
	''' </summary>
	Dim strLocalIdElem As String
	''' <summary>
	''' Requested departure and return dates of the loan, read once at load. The return date is
	''' passed on every release; the departure date is used for releases made while ChkSortir is
	''' unchecked.
	''' </summary>
	Dim vDateRetourDem As Date, vDateDepartDem As Date
	''' <summary>
	''' Scan box text last handled. The lookup runs only when the box differs from it, and it is
	''' reset together with the box after a handled scan.
	''' </summary>
	Dim strIdChoisi As String = ""
	
	''' <summary>
	''' Opens the store/address picker. On confirmation, the chosen store and address (read back
	''' from vgIdMagasin and vgIdAdresse) become the stock filter and the upper list is reloaded. If
	''' the user cancels while no store was ever chosen, the form switches back to the family
	''' filter, so the stock query does not run with an empty store.
	''' </summary>
	Private Sub CmdMag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdMag.Click
		vgParamMagAdr = 0
		Dim F As New FrmChoixAdrMag
		
		F.ShowDialog() '--- charger la liste d'adresses
		
		If RetourValide Then
			TxtMag0.Text = vgIdMagasin
			TxtMag1.Text = vgIdAdresse
            AffichePiecesChoix()
        Else
            If TxtMag0.Text = "" Then RdbFiltre1.PerformClick()
        End If
        F.Dispose()
    End Sub
	
	''' <summary>
	''' Opens the group/family picker and turns its choice into the TxtFam0/TxtFam1 pair that
	''' AffichePiecesChoix reads: a real group and family, '*' in both for all parts, or empty for
	''' parts with no group. A cancelled picker changes nothing.
	''' </summary>
	Private Sub CmdGrFam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdGrFam.Click
		NumDElem = 6
		Dim F As New FrmChoixDArbo
		
		F.ShowDialog()
		
		If RetourValide Then
            If F.RdbChoix0.Checked Then
                TxtFam0.Text = vgIdGroupe
                TxtFam1.Text = vgIdFamille
            Else
                If F.RdbChoix1.Checked Then
                    TxtFam0.Text = "*"
                    TxtFam1.Text = "*"
                Else
                    TxtFam0.Text = ""
                    TxtFam1.Text = ""
                End If
            End If
            AffichePiecesChoix()
		End If
		
		F.Dispose()
	End Sub
	
	''' <summary>
	''' Loads the lower grid with the lignes_prets rows of the current loan and element, joined to
	''' pieces for the description and ordered by line number.
	''' </summary>
	Private Sub AffichePiecesSorties()
		Dim R As DataSet
		
		OuvrirDataSet("select nl_pr,lignes_prets.id_piece,des_piece,qte_pr,qs_pr,objet,numserie,numconfig,qretour,cout,dd_pr_dem,dd_pr_reel,dr_pr_dem,dr_pr_reel,id_etat_av,id_etat_apr,comdep,comret from lignes_prets,pieces where lignes_prets.id_piece=pieces.id_piece and num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(strLocalIdElem) & " order by nl_pr", R)

        ' The index list reorders query fields into grid columns. In this order, column 4 holds
        ' qs_pr, 5 qretour, 7 numserie, 9 cout, and 10 and 12 the requested dates. The toolbar
        ' handler reads these columns by position, so changing the select or this list shifts what
        ' it reads.
        RemplirC1FG_DS(C1FGSorties, R, 1, 0, 18, {0, 1, 2, 3, 4, 8, 5, 6, 7, 9, 10, 11, 12, 13, 14, 15, 16, 17}, {"N"c, "T"c, "T"c, "N"c, "N"c, "N"c, "T"c, "T"c, "T"c, "S"c, "D"c, "D"c, "D"c, "D"c, "T"c, "T"c, "T"c, "T"c}, True)

        R.Dispose()
	End Sub
	
	''' <summary>
	''' Captures the element, sets captions from the string tables, fills the lower grid, and reads
	''' the loan's requested dates. ChkSortir starts checked unless the requested departure is still
	''' in the future; for example, a departure tomorrow leaves it unchecked. The upper list is
	''' loaded only after that, and the form is stretched across the full primary screen width.
	''' </summary>
	Private Sub FrmSortiePiecesBS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim R As DataSet
		
		strLocalIdElem = vgIdElem
		
		'-- initialiser les tbbars
		Obj_Res_SYP.InitToolStrip(TlbLignes, 1, {0}, {27}, {22})
        Obj_Res_SYP.InitToolStrip(TlbFonctions0, 2, {0, 2}, {39, 40}, {213, 214})
        Obj_Res_SYP.InitToolStrip(TlbFonctions1, 1, {0}, {41}, {211})
        Obj_Res_SYP.InitToolStrip(TlbFonctions2, 1, {0}, {46}, {295})

        Me.Text = LireChaine(224) & " " & vgNumPret
		RdbFiltre1.Text = LireChaine(225) & " " & strTabVocab(8)
		RdbFiltre2.Text = LireChaine(225) & " " & strTabVocab(2)
		ChkSortir.Text = LireChaine(640)
		
		TxtFam0.Text = "*"
		LblNS.Text = LireChaine(607)
		
		C1FGGene.Cols(0).Caption = strTabVocab(11)
		C1FGGene.Cols(1).Caption = LireChaine(116)
		C1FGGene.Cols(2).Caption = LireChaine(29)
		C1FGGene.Cols(3).Caption = LireChaine(36)
		C1FGGene.Cols(4).Caption = strTabVocab(2)
		C1FGGene.Cols(5).Caption = strTabVocab(3)
		C1FGGene.Cols(6).Caption = LireChaine(511)
		Init_C1FG(C1FGGene, 2)
		
		C1FGSorties.Cols(0).Caption = LireChaine(205)
		C1FGSorties.Cols(1).Caption = strTabVocab(11)
		C1FGSorties.Cols(2).Caption = LireChaine(29)
		C1FGSorties.Cols(3).Caption = LireChaine(760)
		C1FGSorties.Cols(4).Caption = LireChaine(177)
		C1FGSorties.Cols(5).Caption = LireChaine(388)
		C1FGSorties.Cols(6).Caption = LireChaine(314)
		C1FGSorties.Cols(7).Caption = strTabVocab(12)
		C1FGSorties.Cols(8).Caption = strTabVocab(13)
		C1FGSorties.Cols(9).Caption = LireChaine(685)
		C1FGSorties.Cols(10).Caption = LireChaine(127)
		C1FGSorties.Cols(11).Caption = LireChaine(192)
		C1FGSorties.Cols(12).Caption = LireChaine(128)
		C1FGSorties.Cols(13).Caption = LireChaine(180)
		C1FGSorties.Cols(14).Caption = LireChaine(669)
		C1FGSorties.Cols(15).Caption = LireChaine(670)
		C1FGSorties.Cols(16).Caption = LireChaine(352)
		C1FGSorties.Cols(17).Caption = LireChaine(394)
		Init_C1FG(C1FGSorties, 2)
		
		AffichePiecesSorties()
		
		' Only the first returned row is read, so the prets row for this loan and element must
		' exist.
		OuvrirDataSet("select ddprdem,drprdem from prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(strLocalIdElem), R)
		
		vDateDepartDem = R.Tables(0).Rows(0).Item(0)
		vDateRetourDem = R.Tables(0).Rows(0).Item(1)
		
		R.Dispose()

        ' Sets the default of ChkSortir, which later selects between the release branches of the
        ' add handlers; a departure today or earlier checks it.
        If vDateDepartDem > Today() Then
            ChkSortir.Checked = False
        Else
            ChkSortir.Checked = True
        End If

        AffichePiecesChoix()

        Me.Left = 0
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width

        txtIdPiece.Focus()

    End Sub
	
	''' <summary>
	''' Rebuilds the upper grid from one of two queries, chosen by the radio buttons. Under the
	''' family filter, an empty TxtFam0 lists parts with no group and '*' lists all parts. A group
	''' with family '*' lists the whole group; otherwise group and family must both match. For
	''' example, TxtFam0 'G' with TxtFam1 '*' gives where id_grfp= followed by the FcStr form of
	''' 'G'.
	''' </summary>
	Private Sub AffichePiecesChoix()
		Dim R As DataSet
		Dim StrCrit As String
		
		If RdbFiltre1.Checked = True Then
            If TxtFam0.Text = "" Then
                StrCrit = "where id_grfp is null"
            Else
                If TxtFam0.Text = "*" Then
                    StrCrit = ""
                Else
                    If TxtFam1.Text = "*" Then
                        StrCrit = "where id_grfp=" & FcStr(TxtFam0.Text)
                    Else
                        StrCrit = "where id_grfp=" & FcStr(TxtFam0.Text) & " and id_fp=" & FcStr(TxtFam1.Text)
                    End If
                End If
            End If
			OuvrirDataSet("select id_piece,qt_dispo,des_piece,id_marque,defmag,defadr,idinterv from pieces " & StrCrit & " order by id_piece", R)
		Else
            ' Under the store filter, the criterion starts with 'and' because it is appended to
            ' the join condition. TxtMag1 '*' keeps every address of the store.
            If RdbFiltre2.Checked = True Then
                If TxtMag1.Text = "*" Then
                    StrCrit = "and id_mag=" & FcStr(TxtMag0.Text)
                Else
                    StrCrit = "and id_mag=" & FcStr(TxtMag0.Text) & " and id_adr=" & FcStr(TxtMag1.Text)
                End If
                OuvrirDataSet("select stock.id_piece,qte_stockee,des_piece,id_marque,id_mag,id_adr,idinterv from pieces,stock where stock.id_piece=pieces.id_piece " & StrCrit & " order by stock.id_piece", R)
            End If
		End If
		
		' Both queries return seven fields in the same roles: part id, quantity, description,
		' id_marque, then defmag/defadr or id_mag/id_adr, then idinterv. One column layout
		' therefore serves both, and the add handlers read store and address from columns 4 and 5.
		RemplirC1FG_DS(C1FGGene, R, 1, 0, 7, {0, 1, 2, 3, 4, 5, 6}, {"T"c, "S"c, "T"c, "T"c, "T"c, "T"c, "T"c}, True)
		
		R.Dispose()
	End Sub
	
    ''' <summary>
    ''' The frame fills the client area, the upper grid takes half the frame height less the toolbar
    ''' under it, and the lower grid fills the rest above TlbFonctions0. With frame height 600,
    ''' C1FGGene.Top 20 and toolbars 25 high: the upper grid is 255 high, TlbFonctions1 sits at 277,
    ''' the lower grid starts at 304 and is 267 high, and TlbFonctions0 lands at 573.
    ''' </summary>
    Private Sub FrmSortiePiecesBS_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' An exception in one sizing step is skipped and the following steps still run.
        On Error Resume Next
        FraCde.Width = Me.ClientSize.Width - FraCde.Left
        C1FGGene.Width = FraCde.Width - C1FGGene.Left
        C1FGSorties.Width = FraCde.Width - C1FGSorties.Left

        FraCde.Height = Me.ClientSize.Height - FraCde.Top
        C1FGGene.Height = CShort(FraCde.Height / 2) - C1FGGene.Top - TlbFonctions1.Height
        TlbFonctions1.Top = C1FGGene.Height + C1FGGene.Top + 2

        TlbFonctions2.Top = TlbFonctions1.Top
        ' Right-aligns the search toolbar on the same row as TlbFonctions1, 5 pixels in from the
        ' upper grid's right edge.
        TlbFonctions2.Left = C1FGGene.Width - TlbFonctions2.Width - 5

        ChkSortir.Top = TlbFonctions1.Top + 15

        C1FGSorties.Top = TlbFonctions1.Top + TlbFonctions1.Height + 2
        C1FGSorties.Height = FraCde.Height - C1FGSorties.Top - TlbFonctions0.Height - 4

        TlbFonctions0.Top = C1FGSorties.Height + C1FGSorties.Top + 2

    End Sub
	
	''' <summary>
	''' Handles both buttons of TlbFonctions0 by their index in the strip: index 0 edits the
	''' selected loan line, and any other index deletes it. vPosDep keeps the upper grid row so it
	''' can be restored after the list is reloaded.
	''' </summary>
	Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles __TlbFonctions_0_Button1.Click, __TlbFonctions_0_Button3.Click
		Dim SDMode As System.Windows.Forms.ToolStripItem
		SDMode = CType(eventSender, System.Windows.Forms.ToolStripItem)
		Dim Retour As Boolean
		Dim I As Short
		Dim vPosDep As Short
		
		vPosDep = C1FGGene.Row
		
		Select Case SDMode.Owner.Items.IndexOf(SDMode)
			Case 0
                ' Row 0 is the header, so a data row must be selected.
                If C1FGSorties.Row > 0 Then
                    I = C1FGSorties.Row
                    ' The line editor receives its loan line through these globals and the text
                    ' boxes below. vgIdPiece is set before VerifUnicite is called.
                    vgIdElem = strLocalIdElem
                    vgNLPret = C1FGSorties.Item(I, 0)
                    vgIdPiece = CStr(C1FGSorties.Item(I, 1))

                    Dim F As New FrmCreaAdrBS

                    F.TxtAdrBS0.Text = vgNumPret
                    F.TxtAdrBS1.Text = strLocalIdElem
                    F.TxtAdrBS2.Text = vgIdPiece
                    F.TxtAdrBS3.Text = CStr(C1FGSorties.Item(I, 2))
                    F.TxtAdrBS4.Text = vgNLPret
                    F.TxtAdrBS5.Text = CStr(C1FGSorties.Item(I, 3))
                    ' For serial-numbered parts the quantity box is locked, and the line's serial
                    ' number (column 7) is handed over instead.
                    If VerifUnicite() = 1 Then
                        F.TxtAdrBS5.Enabled = False
                        F.strNS = C1FGSorties.Item(I, 7)
                    End If
                    F.TxtAdrBS6.Text = CStr(C1FGSorties.Item(I, 6))
                    F.TxtCout.Text = CStr(C1FGSorties.Item(C1FGSorties.Row, 9))
                    F.TxtDateDepDem.Text = CStr(C1FGSorties.Item(C1FGSorties.Row, 10))
                    F.TxtDateRetDem.Text = CStr(C1FGSorties.Item(C1FGSorties.Row, 12))
                    F.TxtAdrBS7.Text = CStr(C1FGSorties.Item(I, 16))
                    ' Once some quantity has come back (column 5 above zero), the editor opens
                    ' without its toolbar.
                    If CSingle(C1FGSorties.Item(C1FGSorties.Row, 5)) > 0 Then
                        F.TlbFonctions.Visible = False
                    End If
                    F.ShowDialog()
                    F.Dispose()

                    AffichePiecesChoix()
                    ' The previous upper row is restored only if it still exists after the reload;
                    ' Rows.Count includes the header row.
                    If C1FGGene.Rows.Count > 1 And vPosDep < C1FGGene.Rows.Count Then
                        C1FGGene.Row = vPosDep
                        C1FGGene.ShowCell(C1FGGene.Row, 0)
                    End If
                    AffichePiecesSorties()
                    ' Keeps the edited line selected when it still exists, otherwise falls back to
                    ' the first line.
                    If I < C1FGSorties.Rows.Count Then
                        C1FGSorties.Row = I
                    Else
                        If C1FGSorties.Rows.Count > 0 Then
                            C1FGSorties.Row = 1
                        End If
                    End If
                    C1FGSorties.ShowCell(C1FGSorties.Row, 0)

                End If

            Case Else
                If C1FGSorties.Row > 0 Then
                    ' Only lines with nothing returned can be deleted; otherwise the user gets a
                    ' beep and message 389.
                    If CSingle(C1FGSorties.Item(C1FGSorties.Row, 5)) = 0 Then 'Si la pièce n'a pas été entrée
                        ' Remembers the line above, so the selection lands there after the delete.
                        ' Deleting the first line gives 0, and the selection goes to row 1
                        ' instead.
                        I = C1FGSorties.Row - 1
				
                        If Obj_Res_SYP.Dialogue(606, 584, "", "", "", "") Then 'êtes-vous sûr...
                            If CSingle(C1FGSorties.Item(C1FGSorties.Row, 4)) > 0 Then  'Si la pièce a été sortie
                                ' Released quantity must first go back to stock. The line is
                                ' deleted and ModifEtatPret is run only when RetournePiecesLigne
                                ' reports that every adr_bs row was put back; otherwise message
                                ' 228 is shown and the line stays.
                                Retour = RetournePiecesLigne(C1FGSorties.Item(C1FGSorties.Row, 0), CStr(C1FGSorties.Item(C1FGSorties.Row, 1)))
                                If Retour = True Then
                                    ExecuteSQL("delete from lignes_prets where id_elem=" & FcStr(strLocalIdElem) & " and num_pr=" & FcStr(vgNumPret) & " and nl_pr=" & C1FGSorties.Item(C1FGSorties.Row, 0))
                                    ModifEtatPret(strLocalIdElem)
                                Else
                                    Obj_Res_SYP.Message(228, "")
                                End If
                            Else
                                ' Nothing was released, so the line is removed without touching
                                ' stock.
                                ExecuteSQL("delete from lignes_prets where id_elem=" & FcStr(strLocalIdElem) & " and num_pr=" & FcStr(vgNumPret) & " and nl_pr=" & C1FGSorties.Item(C1FGSorties.Row, 0))
                                ModifEtatPret(strLocalIdElem)
                            End If

                            AffichePiecesChoix()
                            If C1FGGene.Rows.Count > 1 And vPosDep < C1FGGene.Rows.Count Then
                                C1FGGene.Row = vPosDep
                                C1FGGene.ShowCell(C1FGGene.Row, 0)
                            End If
                            AffichePiecesSorties()
                            If C1FGSorties.Rows.Count > 1 Then
                                If I > 0 Then
                                    C1FGSorties.Row = I
                                Else
                                    C1FGSorties.Row = 1
                                End If
                                C1FGSorties.ShowCell(C1FGSorties.Row, 0)
                            End If
                        End If
                    Else
                        Beep()
                        Obj_Res_SYP.Message(389, "") 'la pièce a déjà été entrée...
                    End If
                End If
        End Select
    End Sub
	
	''' <summary>
	''' Points the upper grid at the part in vgIdPiece. It copies the part's group and family into
	''' the filter boxes, switches to the family filter (whose click handler reloads the list), then
	''' selects the part's row. A part with no group gets empty boxes, which AffichePiecesChoix
	''' turns into 'id_grfp is null', so the part is still listed.
	''' </summary>
	Private Sub AffichePieceChoisie()
		Dim R As DataSet
		Dim P As Short
		
		' Only the first row is read, so vgIdPiece must name an existing part.
		OuvrirDataSet("select id_grfp,id_fp from pieces where id_piece=" & FcStr(vgIdPiece), R)
				
		If IsDBNull(R.Tables(0).Rows(0).Item(0)) Then
            TxtFam0.Text = ""
            TxtFam1.Text = ""
        Else
            TxtFam0.Text = R.Tables(0).Rows(0).Item(0)
            TxtFam1.Text = R.Tables(0).Rows(0).Item(1)
        End If
		
		R.Dispose()
		
        RdbFiltre1.PerformClick()
		
		'-- trouver la ligne en cours
		P = C1FGGene.FindRow(vgIdPiece, 1, 0, False, True, False)
		' FindRow searches column 0 from row 1 and returns -1 when the part is not listed. In that
		' case the selection is left as it was.
		If P > 0 Then
			C1FGGene.Row = P
			C1FGGene.ShowCell(P, 0)
		End If
	End Sub
	
    ''' <summary>
    ''' Puts the released quantity of one loan line back into stock, working through its adr_bs rows
    ''' (store, address, quantity released, price). Each row gets its own transaction: it adds back
    ''' to qt_dispo and takes off qt_pret, logs mvts_pieces, and raises or creates stock. For
    ''' example, qte_sort 3 turns qt_dispo 10 and qt_pret 5 into 13 and 2. A failing row is rolled
    ''' back and makes the result False, but rows already committed stay committed and the loop
    ''' continues.
    ''' </summary>
    Private Function RetournePiecesLigne(ByVal iNumLigne As Short, ByVal strPiece As String) As Boolean
        Dim R As DataSet
        Dim Rs As DataSet
        Dim strMag As String, strAdrMag As String, strCondMagAdr As String
        Dim iUni As Short
        Dim L As Integer
        Dim sngQteSortie, sngQteStock, sngPrix As Single

        ' Stock and unicite are read once before the loop, so every movement row logs the same
        ' stock figure from before the return. A unicite of 1 selects the serial-number branch.
        OuvrirDataSet("select qte_stock,unicite from pieces where id_piece=" & FcStr(strPiece), R)
        sngQteStock = R.Tables(0).Rows(0).Item(0)
        iUni = R.Tables(0).Rows(0).Item(1)
        R.Dispose()

        ' Starts as True; only a caught exception below turns it False.
        RetournePiecesLigne = True

        OuvrirDataSet("select id_mag,id_adr,qte_sort,prix from adr_bs where id_elem=" & FcStr(strLocalIdElem) & " and num_pr=" & FcStr(vgNumPret) & " and nl_pr=" & CStr(iNumLigne), Rs)

        For L = 0 To Rs.Tables(0).Rows.Count - 1
            ' Store and address are kept already formatted by FcStr, so they go straight into each
            ' statement below.
            strMag = FcStr(Rs.Tables(0).Rows(L).Item(0))
            strAdrMag = FcStr(Rs.Tables(0).Rows(L).Item(1))
            sngQteSortie = Rs.Tables(0).Rows(L).Item(2)
            sngPrix = Rs.Tables(0).Rows(L).Item(3)

            strCondMagAdr = " id_mag=" & strMag & " and id_adr=" & strAdrMag

            vgTransaction = vgConnexion.BeginTransaction()
            Try
                OuvrirDataSet("select * from ad_stockage where" & strCondMagAdr, R)
                ' The existence check uses store and address only. Missing storage-address and
                ' store rows are created, so the stock row written later has both.
                If R.Tables(0).Rows.Count = 0 Then 'S'il n'existe aucun stockage de cette piece a cette adresse

                    R.Dispose()

                    OuvrirDataSet("select * from magasins where id_mag=" & strMag, R)
                    If R.Tables(0).Rows.Count = 0 Then 'S'il n'existe aucun stockage de cette piece dans ce magasin
                        ExecuteSQL("insert into magasins values(" & strMag & ",null,'')")
                    End If
                    ExecuteSQL("insert into ad_stockage values(" & strMag & "," & strAdrMag & ",'')")
				
                End If
                R.Dispose()

                ExecuteSQL("update pieces set qt_dispo=qt_dispo+" & FcNum(sngQteSortie) & ",qt_pret=qt_pret-" & FcNum(sngQteSortie) & " where id_piece=" & FcStr(strPiece))

                ' For serial-numbered parts, the line's numserie and numconfig go into the
                ' movement, and the unit's etat_u is reset to 0, the value the scan box requires
                ' before a definitive release.
                If iUni = 1 Then
                    OuvrirDataSet("select numserie,numconfig from lignes_prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(strLocalIdElem) & " and nl_pr=" & CStr(iNumLigne), R)

                    ExecuteSQL("insert into mvts_pieces values(" & FcStr(strPiece) & "," & FcStr(LireChaine(542)) & "," & FcDate(ModeDate.ModDateHeur, Now) & "," & FcNum(sngQteSortie) & "," & FcNum(sngQteStock) & "," & FcNum(sngPrix) & "," & FcStr(strLocalIdElem) & ",null,null," & strMag & "," & strAdrMag & "," & LireReferent(1, strPiece, R.Tables(0).Rows(0).Item(0)) & ",null," & FcStr(vgNumPret) & ",null,6,null," & FcStr(R.Tables(0).Rows(0).Item(0)) & "," & FcStr(R.Tables(0).Rows(0).Item(1)) & ",null,null,null," & FcStr(vgId_Util) & ")")

                    ExecuteSQL("update uniques set etat_u=0 where id_piece=" & FcStr(strPiece) & " and num_serie=" & FcStr(R.Tables(0).Rows(0).Item(0)))

                    R.Dispose()
                Else
                    ExecuteSQL("insert into mvts_pieces values(" & FcStr(strPiece) & "," & FcStr(LireChaine(542)) & "," & FcDate(ModeDate.ModDateHeur, Now) & "," & FcNum(sngQteSortie) & "," & FcNum(sngQteStock) & "," & FcNum(sngPrix) & "," & FcStr(strLocalIdElem) & ",null,null," & strMag & "," & strAdrMag & "," & LireReferent(0, strPiece, "") & ",null," & FcStr(vgNumPret) & ",null,6,null,null,null,null,null,null," & FcStr(vgId_Util) & ")")
                End If
                ' Adds to the existing stock row at this store and address, or creates one holding
                ' just the returned quantity.
                OuvrirDataSet("select qte_stockee from stock where " & strCondMagAdr & " and id_piece=" & FcStr(strPiece), R)
                If R.Tables(0).Rows.Count > 0 Then
                    ExecuteSQL("update stock set qte_stockee=qte_stockee+" & FcNum(sngQteSortie) & " where " & strCondMagAdr & " and id_piece=" & FcStr(strPiece))
                Else
                    ExecuteSQL("insert into stock values(" & FcStr(strPiece) & "," & strMag & "," & strAdrMag & "," & FcNum(sngQteSortie) & ")")
                End If
                R.Dispose()

                vgTransaction.Commit()

            Catch
                vgTransaction.Rollback()
                R.Dispose()
                RetournePiecesLigne = False
            End Try
        Next
        Rs.Dispose()

        ' Set on every call, even when rows failed or the line had no adr_bs rows.
        vgBoolCalcEcrPiece = True

    End Function 'ok pour les mouvements de retour
	
	''' <summary>
	''' Closes the form after putting its element back into vgIdElem.
	''' </summary>
	Private Sub TlbLignes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbLignes_Button1.Click
		vgIdElem = strLocalIdElem
		Me.Close()
	End Sub
	
	''' <summary>
	''' When the family filter becomes active, relabels ChkSortir and reloads the list. It also runs
	''' through PerformClick from CmdMag_Click and AffichePieceChoisie.
	''' </summary>
	Private Sub RdbFiltre1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbFiltre1.Click
		If sender.Checked = True Then
			ChkSortir.Text = LireChaine(640)
			ChkSortir.Visible = True
			AffichePiecesChoix()
		End If
	End Sub
	
	''' <summary>
	''' Switching to the store filter asks for a store first if none is set. If the picker is
	''' cancelled, the form switches back to the family filter, and the reload below then runs the
	''' family query because RdbFiltre2 is no longer checked.
	''' </summary>
	Private Sub RdbFiltre2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbFiltre2.Click
		If sender.Checked Then
			ChkSortir.Text = LireChaine(227)
			ChkSortir.Visible = True
			If TxtMag0.Text = "" Then
				CmdMag_Click(CmdMag, New System.EventArgs())
			End If
            AffichePiecesChoix()
        End If
    End Sub
	
	''' <summary>
	''' Adds the selected upper-grid part to the loan once VerifHabilitations returns 1 and the user
	''' confirms a quantity (default 1). If ChkSortir is checked, the part is released today against
	''' the row's store stock; if unchecked, it is recorded with the requested departure date.
	''' Serial-numbered parts go through FrmChoixUniques and reach SortiePieceSurPret one unit per
	''' call; other parts go in one call with the whole quantity.
	''' </summary>
	Private Sub __TlbFonctions_1_Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles __TlbFonctions_1_Button1.Click
		Dim I As Short
		Dim J, QR As Integer
		Dim X As Single
		
		
		If C1FGGene.Row > 0 Then
            vgIdPiece = CStr(C1FGGene.Item(C1FGGene.Row, 0))
            If VerifHabilitations(FcStr(vgIdPiece), FcStr(strLocalIdElem)) = 1 Then
                Dim FN As New FrmLectNum

                ValObligPositive = True
				
                FN.LblVNum.Text = LireChaine(541)
                FN.TxtVNum.Text = "1"
                FN.ShowDialog()
                If RetourValide Then
                    ' Option Strict Off lets the text convert implicitly to Single.
                    X = FN.TxtVNum.Text
                End If
                FN.Dispose()

                '-- contrôle de la quantité
                If RetourValide Then
                    I = C1FGGene.Row 'Ligne en cours

                    If ChkSortir.CheckState = System.Windows.Forms.CheckState.Checked Then 'Si la pièce est définitivement sortie du créneau
                        ' ControleQuantite gets the store and address of the upper row (columns 4
                        ' and 5) and the requested quantity.
                        If ControleQuantite(vgIdPiece, CStr(C1FGGene.Item(C1FGGene.Row, 4)), CStr(C1FGGene.Item(C1FGGene.Row, 5)), X) Then 'Si la quantité est inférieure à celle en stock

                            If VerifUnicite() = 1 Then 'S'il y a un numéro unique associé à la piece
                                ' Int drops any fraction, so a request of 2.7 asks for 2 units.
                                vgQteUniques = Int(X)

                                Dim F As New FrmChoixUniques

                                ' These globals configure FrmChoixUniques and are set before
                                ' Prechargement, after which its grid rows are counted.
                                vgEtatUniquesChoisis = 1
                                vgControleDateMvtUnique = 1
                                vgDateDepMvt = Today()
                                vgDateRetMvt = vDateRetourDem

                                F.Prechargement()

                                ' Caps the request at the units listed (Rows.Count less the header
                                ' row). Asking for 5 with 3 units listed gives 3, and the label
                                ' shows the new figure.
                                If vgQteUniques > F.C1FGUniques.Rows.Count - 1 Then
                                    vgQteUniques = F.C1FGUniques.Rows.Count - 1
                                    F.LblStock.Text = LireChaine(614) & vgQteUniques
                                End If

                                ' X follows the capped count, so the quantity shown in the upper
                                ' grid drops by the units actually chosen.
                                X = vgQteUniques
                                F.ShowDialog()
                                If RetourValide Then
                                    J = 0
                                    QR = 1
                                    ' Walks forward from row 1, taking the next checked row each
                                    ' time, so at least vgQteUniques rows must be checked. Each
                                    ' unit goes out with 1 and 1 as its quantities and with its
                                    ' serial data from columns 1 and 2.
                                    Do Until J = vgQteUniques
                                        Do Until F.C1FGUniques.Item(QR, 0) = True 'Recherche de la prochaine ligne cochée
                                            QR = QR + 1
                                        Loop
                                        SortiePieceSurPret(vgIdPiece, 1, 1, CStr(C1FGGene.Item(C1FGGene.Row, 4)), CStr(C1FGGene.Item(C1FGGene.Row, 5)), "", Today(), strLocalIdElem, 1, "", vDateRetourDem, F.C1FGUniques.Item(QR, 1), F.C1FGUniques.Item(QR, 2))
                                        QR = QR + 1
                                        J = J + 1
                                    Loop
                                Else
                                    ' A cancelled choice bumps I, so the final row move leaves the
                                    ' selection on this row.
                                    I = I + 1
                                End If
                                F.Dispose()
                            Else 'S'il n'y a pas de numéro unique associé à la pièce
                                SortiePieceSurPret(vgIdPiece, X, X, CStr(C1FGGene.Item(C1FGGene.Row, 4)), CStr(C1FGGene.Item(C1FGGene.Row, 5)), "", Today(), strLocalIdElem, 1, "", vDateRetourDem, "", "")
                            End If
                            ' Lowers only the available quantity shown in the upper row; the list
                            ' is not requeried. In the serial branch this tests the outcome of the
                            ' selection dialog.
                            If RetourValide Then
                                C1FGGene.Item(C1FGGene.Row, 1) = C1FGGene.Item(C1FGGene.Row, 1) - X
                            End If
                        Else 'Si la quantité est supérieure à celle en stock
                            If VerifUnicite() = 1 Then 'S'il y a un numéro unique associé à la piece
                                vgQteUniques = Int(X)
                                J = 0
                                ' With too little stock, lines are still created, passing 0 as the
                                ' second argument, one line per unit for serial-numbered parts.
                                ' The user then gets a beep and message 897.
                                Do Until J = vgQteUniques
                                    SortiePieceSurPret(vgIdPiece, 0, 1, CStr(C1FGGene.Item(C1FGGene.Row, 4)), CStr(C1FGGene.Item(C1FGGene.Row, 5)), "", Today(), strLocalIdElem, 1, "", vDateRetourDem, "", "")
                                    J = J + 1
                                Loop
                            Else 'S'il n'y a pas de numéro unique associé à la pièce
                                SortiePieceSurPret(vgIdPiece, 0, X, CStr(C1FGGene.Item(C1FGGene.Row, 4)), CStr(C1FGGene.Item(C1FGGene.Row, 5)), "", Today(), strLocalIdElem, 1, "", vDateRetourDem, "", "")
                            End If
                            Beep()
                            Obj_Res_SYP.Message(897, "")
                        End If
                    Else 'Si la pièce est sortie du créneau, mais pas définitivement
                        If VerifUnicite() = 1 Then 'S'il y a un numéro unique associé à la piece
                            vgQteUniques = Int(X)

                            Dim F As New FrmChoixUniques

                            ' Unlike the checked branch, the state flag is 0 and the movement
                            ' starts at the requested departure date.
                            vgEtatUniquesChoisis = 0
                            vgControleDateMvtUnique = 1
                            vgDateDepMvt = vDateDepartDem
                            vgDateRetMvt = vDateRetourDem

                            F.Prechargement()

                            If vgQteUniques > F.C1FGUniques.Rows.Count - 1 Then
                                vgQteUniques = F.C1FGUniques.Rows.Count - 1
                                F.LblStock.Text = LireChaine(614) & vgQteUniques
                            End If

                            F.ShowDialog()
                            If RetourValide Then
                                J = 0
                                QR = 1
                                Do Until J = vgQteUniques
                                    Do Until F.C1FGUniques.Item(QR, 0) = True 'Recherche de la prochaine ligne cochée
                                        QR = QR + 1
                                    Loop
                                    ' Store and address here come from the chosen unit's row
                                    ' (columns 3 and 4), not from the upper grid.
                                    SortiePieceSurPret(vgIdPiece, 0, 1, F.C1FGUniques.Item(QR, 3), F.C1FGUniques.Item(QR, 4), "", vDateDepartDem, strLocalIdElem, 1, "", vDateRetourDem, F.C1FGUniques.Item(QR, 1), F.C1FGUniques.Item(QR, 2))
                                    QR = QR + 1
                                    J = J + 1
                                Loop
                            Else
                                ' If the choice is cancelled, the requested number of lines is
                                ' still created, without serial data and with the upper row's
                                ' store and address.
                                J = 0
                                Do Until J = vgQteUniques
                                    SortiePieceSurPret(vgIdPiece, 0, 1, CStr(C1FGGene.Item(C1FGGene.Row, 4)), CStr(C1FGGene.Item(C1FGGene.Row, 5)), "", vDateDepartDem, strLocalIdElem, 1, "", vDateRetourDem, "", "")
                                    J = J + 1
                                Loop
                            End If
                        Else 'S'il n'y a pas de numéro unique associé à la pièce
                            SortiePieceSurPret(vgIdPiece, 0, X, CStr(C1FGGene.Item(C1FGGene.Row, 4)), CStr(C1FGGene.Item(C1FGGene.Row, 5)), "", vDateDepartDem, strLocalIdElem, 1, "", vDateRetourDem, "", "")
                        End If
                    End If
				
                    ' After an add, the selection moves up one row, and row 1 stays put. For
                    ' example, I = 5 ends on row 4, or on row 5 if a cancel bumped I.
                    If C1FGGene.Rows.Count > 1 Then
                        If I = 1 Then I = 2
                        C1FGGene.Row = I - 1
                        C1FGGene.ShowCell(C1FGGene.Row, 0)
                    End If
                    AffichePiecesSorties()
                    ' Selects the last line, which under the order by nl_pr is the one with the
                    ' highest line number.
                    C1FGSorties.Row = C1FGSorties.Rows.Count - 1
                    C1FGSorties.ShowCell(C1FGSorties.Row, 0)

                End If
            End If
        End If
    End Sub
	
	''' <summary>
	''' Searches for a part with FrmCherchePiece and, when confirmed, shows it through
	''' AffichePieceChoisie, which reads vgIdPiece.
	''' </summary>
	Private Sub __TlbFonctions_2_Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles __TlbFonctions_2_Button1.Click
		
		Dim F As New FrmCherchePiece
		
		F.ShowDialog()
		
		If RetourValide Then
			AffichePieceChoisie()
		End If
		
		F.Dispose()
	End Sub
	
	''' <summary>
	''' Double-clicking a candidate part runs the add button.
	''' </summary>
	Private Sub C1FGGene_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGGene.DoubleClick
		__TlbFonctions_1_Button1.PerformClick()
	End Sub
	
	''' <summary>
	''' A right-click on a data row stores the part, the grid and the window title in globals, then
	''' attaches the shared vgMenuPiece to the form.
	''' </summary>
	Private Sub C1FGGene_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGGene.MouseDown
		If e.Button = Windows.Forms.MouseButtons.Right And C1FGGene.Row > 0 Then
            vgIdPiece_Info = CStr(C1FGGene.Item(C1FGGene.Row, 0))
            vgC1FGPrGrid = C1FGGene
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub
	
	''' <summary>
	''' Double-clicking a loan line opens it in the editor (index 0 of TlbFonctions0).
	''' </summary>
	Private Sub C1FGSorties_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGSorties.DoubleClick
		__TlbFonctions_0_Button1.PerformClick()
	End Sub
	
	Private Sub C1FGSorties_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGSorties.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGSorties.Row > 0 Then
            ' In this grid the part id is in column 1, after the line number.
            vgIdPiece_Info = C1FGSorties.Item(C1FGSorties.Row, 1)
            vgC1FGPrGrid = C1FGSorties
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus to the grid, which makes the box raise Validated and run the lookup.
    ''' </summary>
    Private Sub txtIdPiece_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdPiece.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar) 'en attente de pb de rafraichissement
        If KeyAscii = 13 Then
            Me.C1FGGene.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Resolves the typed or scanned text to a part, trying a serial number in uniques, then a
    ''' barcode in pieces.cbarres, then a part id; with no match it shows message 11 and clears the
    ''' box. The part is then selected in the upper grid, whose columns 4 and 5 supply store and
    ''' address for the release. A part without a serial goes through the add button; a matched
    ''' serial opens FrmChoixUniques for one unit with that serial pre-checked.
    ''' </summary>
    Private Sub txtIdPiece_Validated(sender As Object, e As EventArgs) Handles txtIdPiece.Validated
        Dim S As DataSet
        Dim strUnicite As Boolean
        If Me.txtIdPiece.Text <> strIdChoisi Then
            OuvrirDataSet("select id_piece,etat_u from uniques where num_serie=" & FcStr(Me.txtIdPiece.Text), S)
            If S.Tables(0).Rows.Count = 0 Then
                S.Dispose()
                strUnicite = False
                OuvrirDataSet("select id_piece from pieces where cbarres=" & FcStr(Me.txtIdPiece.Text), S)
                If S.Tables(0).Rows.Count = 0 Then
                    S.Dispose()
                    OuvrirDataSet("select id_piece from pieces where id_piece=" & FcStr(Me.txtIdPiece.Text), S)
                    If S.Tables(0).Rows.Count = 0 Then
                        Obj_Res_SYP.Message(11, "")
                        Me.txtIdPiece.Text = ""
                        Exit Sub
                    Else
                        strUnicite = False
                    End If
                Else
                    strUnicite = False
                End If
            Else
                ' A serial whose etat_u is not 0 cannot be released while ChkSortir is checked;
                ' message 621 is shown and nothing is added.
                If Me.ChkSortir.CheckState = CheckState.Checked And S.Tables(0).Rows(0).Item(1) <> 0 Then
                    Obj_Res_SYP.Message(621, "")
                    Me.txtIdPiece.Text = ""
                    Exit Sub
                Else
                    strUnicite = True
                End If
            End If
            ' Whichever lookup matched, S holds its result, and the first row gives the part id.
            vgIdPiece = S.Tables(0).Rows(0).Item(0)
            S.Dispose()

            AffichePieceChoisie()

            ' If this check fails, the box keeps its text.
            If VerifHabilitations(FcStr(vgIdPiece), FcStr(strLocalIdElem)) = 1 Then
                If strUnicite = False Then
                    __TlbFonctions_1_Button1.PerformClick()
                Else 'S'il y a un numéro unique associé à la pièce
                    ' One unit only. The dates and state flag follow the same two cases as the add
                    ' button, chosen again by ChkSortir.
                    vgQteUniques = 1
                    vgControleDateMvtUnique = 1
                    vgDateRetMvt = vDateRetourDem
                    If ChkSortir.CheckState = CheckState.Checked Then
                        vgEtatUniquesChoisis = 1
                        vgDateDepMvt = Today()
                    Else
                        vgEtatUniquesChoisis = 0
                        vgDateDepMvt = vDateDepartDem
                    End If

                    Dim F As New FrmChoixUniques
                    Dim QR As Integer
                    Dim I As Short
                    F.Prechargement()
                    If F.C1FGUniques.Rows.Count > 1 Then
                        F.LblStock.Text = LireChaine(614) & vgQteUniques

                        ' Searches the serial column (1) from row 1 and pre-checks the matching
                        ' unit if it is listed; otherwise the user picks it.
                        QR = F.C1FGUniques.FindRow(Me.txtIdPiece.Text, 1, 1, False)
                        If QR > 0 Then
                            F.C1FGUniques.Item(QR, 0) = True
                            F.C1FGUniques.Row = QR
                            F.C1FGUniques.ShowCell(QR, 1)
                        End If
                    End If
                    F.ShowDialog()

                    If RetourValide Then
                        I = 0
                        QR = 1
                        Do Until I = vgQteUniques
                            Do Until F.C1FGUniques.Item(QR, 0) = True
                                QR = QR + 1
                            Loop
                            ' CheckState value 1 is Checked, the same test as the other ChkSortir
                            ' checks.
                            If ChkSortir.CheckState = 1 Then
                                SortiePieceSurPret(vgIdPiece, 1, 1, CStr(C1FGGene.Item(C1FGGene.Row, 4)), CStr(C1FGGene.Item(C1FGGene.Row, 5)), "", Today(), strLocalIdElem, 1, "", vDateRetourDem, F.C1FGUniques.Item(QR, 1), F.C1FGUniques.Item(QR, 2))
                            Else
                                SortiePieceSurPret(vgIdPiece, 0, 1, F.C1FGUniques.Item(QR, 3), F.C1FGUniques.Item(QR, 4), "", vDateDepartDem, strLocalIdElem, 1, "", vDateRetourDem, F.C1FGUniques.Item(QR, 1), F.C1FGUniques.Item(QR, 2))
                            End If
                            QR = QR + 1
                            I = I + 1
                        Loop
                        If ChkSortir.CheckState = CheckState.Checked Then
                            ' Only a release made with ChkSortir checked lowers the shown
                            ' available quantity, here by one unit.
                            C1FGGene.Item(C1FGGene.Row, 1) = C1FGGene.Item(C1FGGene.Row, 1) - vgQteUniques
                        End If
                        AffichePiecesSorties()
                        C1FGSorties.Row = C1FGSorties.Rows.Count - 1
                        C1FGSorties.ShowCell(C1FGSorties.Row, 0)
                    End If
                    F.Dispose()

                End If
                ' Clears the box and strIdChoisi so the next scan starts fresh.
                strIdChoisi = ""
                Me.txtIdPiece.Text = ""
            End If
        End If
    End Sub
End Class
