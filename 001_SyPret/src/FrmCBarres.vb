' Lets the user list parts, elements or intervenants in the C1FGPieces grid, pick a barcode label
' model and print sheets of labels through the Imprimante document. Prechargement must run first:
' it fills the model list, shapes the grid from iNatureDesCB and attaches PrDoc_PrintPage to
' Imprimante; the first Activated event then fills the grid once. Filter buttons and radio buttons
' read values the choice dialogs leave in global variables, then rebuild the grid through
' RemplirC1FGPieces, RemplirC1FGDesti or RemplirC1FGInterv. ImpCB sets up the label control from
' the model and calls Print once per page; PrDoc_PrintPage walks the grid rows, printing column 3
' copies of each, and keeps its position in form fields between pages.
Imports ObjNet_API_SyPret.ClRSyP
Imports ObjNet_API_SyPret.WIN_SyPret
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Drawing.Font
Imports System.Drawing
Imports System.Data.OleDb
Friend Class FrmCBarres

    ''' <summary>
    ''' Set by Prechargement and cleared by the first Activated event; while it is True,
    ''' RemplirC1FGPieces and CboModeles_SelectedValueChanged do nothing.
    ''' </summary>
    Dim AffichageNumUn As Boolean
    Dim iNbEtiquettes As Short 'Nombre d'étiquettes imprimé
    Dim iLignEtiq As Short 'Ligne de l'étiquette à imprimée ex: 3 lignes, 7 colonnes, si indice=9,iLignEtiq=2 et iColEtiq=2
    Dim iColEtiq As Short 'Colonne de l'étiquette à imprimée (voir ci-dessus)
    Dim PositHoriz As Integer 'Position Horizontale de l'étiquette à imprimer
    Dim PositVerti As Integer 'Position verticale de l'étiquette à imprimer
    Dim iNbCopie As Short 'Nombre de copie à imprimer pour la réf en cours de traitement dans la GC
    Dim iNBCopieImprimee As Short 'Nombre d'étiquette d'une réf déjà imprimées
    ''' <summary>
    ''' Grid row whose label is being printed; ImpCB sets it to the first row with a non-zero count
    ''' and PrDoc_PrintPage advances it, keeping it from one page to the next.
    ''' </summary>
    Dim shNumLigneGrille As Short
    ''' <summary>
    ''' Counts the labels printed so far across every page of one ImpCB run; both print loops stop
    ''' once it reaches iNbEtiquettes.
    ''' </summary>
    Dim iCompteur As Short 'Compteur de remplissage pour gérer l'arrêt du remplissage de la variable tableau associé au type du champ Union
    ''' <summary>
    ''' True when the selected model's v_ns or v_config is above zero; switches the grid to
    ''' serial-number rows and puts column 1 on the label as NS.
    ''' </summary>
    Dim boolVoirNS As Boolean
    ''' <summary>
    ''' 0 lists parts from the pieces table, 1 lists rows of the elements table, any other value
    ''' lists intervenants; it must be set before Prechargement, which shapes the grid from it.
    ''' </summary>
    Public iNatureDesCB As Integer
    ''' <summary>
    ''' Kind of destination filter, 0 to 4, taken from TypeSelEquip or set by Prechargement;
    ''' RemplirC1FGDesti picks its where clause from it.
    ''' </summary>
    Dim vlTypeElem As Short
    ''' <summary>
    ''' Mono (libgdiplus) places and measures printed text otherwise than .NET: see PrDoc_PrintPage and
    ''' TrouveFonte.
    ''' </summary>
    Private Shared ReadOnly SousMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
    ''' <summary>
    ''' NumDElem is set to 6 before FrmChoixDArbo opens. On a valid return, the first choice copies
    ''' vgIdGroupe and vgIdFamille, the second puts "*" in both boxes, and any other empties both,
    ''' which RemplirC1FGPieces turns into a filter on parts whose id_grfp is null.
    ''' </summary>
    Private Sub CmdFam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFam.Click
        NumDElem = 6
        Dim Frm As New FrmChoixDArbo
        Frm.ShowDialog()
        If RetourValide Then
            If Frm.RdbChoix0.Checked Then
                TxtFam0.Text = vgIdGroupe : TxtFam1.Text = vgIdFamille
            Else
                If Frm.RdbChoix1.Checked Then TxtFam0.Text = "*" : TxtFam1.Text = "*" Else TxtFam0.Text = "" : TxtFam1.Text = ""
            End If
            ' The grid is refilled only while the family filter is the active one; otherwise the
            ' new values wait until that radio button is clicked.
            If RdbFiltre0.Checked Then RemplirC1FGPieces()
        End If
        Frm.Close() : Frm.Dispose()
    End Sub

    ''' <summary>
    ''' SelGrEquip and vgInutilisableOK are set before the vgFrmRechDesti dialog is shown. After a
    ''' valid return, TypeSelEquip decides what is stored: TxtFiltreCache keeps the identifier that
    ''' RemplirC1FGDesti filters on, and TxtFiltreVisible keeps the text shown to the user.
    ''' </summary>
    Private Sub CmdFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFiltre.Click
        SelGrEquip = 3
        vgInutilisableOK = True
        vgFrmRechDesti.ShowDialog()
        If RetourValide Then
            'Mise en place du filtre
            vlTypeElem = TypeSelEquip
            Select Case vlTypeElem
                Case 0 : TxtFiltreCache.Text = vgIdElem : TxtFiltreVisible.Text = vgIdElem & " - " & vgLibElem 'Un elem.
                Case 1 : TxtFiltreCache.Text = vgIdElem : TxtFiltreVisible.Text = vgIdElem & " - " & vgLibElem 'Un elem. avec inclusion
                Case 2 : TxtFiltreCache.Text = vgIdGroupeEquip : TxtFiltreVisible.Text = strTabVocab(6) & " : " & vgIdGroupeEquip 'Un groupe
                Case 3 : TxtFiltreCache.Text = vgIdFamilleEquip : TxtFiltreVisible.Text = strTabVocab(5) & " : " & vgIdFamilleEquip 'Une famille
                Case 4 : TxtFiltreCache.Text = "*" : TxtFiltreVisible.Text = "*" 'Tous
            End Select
            RemplirC1FGDesti()
        End If

    End Sub

    ''' <summary>
    ''' vgParamMagAdr is cleared before FrmChoixAdrMag opens; the store and address are then read
    ''' from vgIdMagasin and vgIdAdresse, and a "*" at either level means no filter on that level.
    ''' </summary>
    Private Sub CmdMag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdMag.Click
        vgParamMagAdr = 0
        Dim Frm As New FrmChoixAdrMag
        Frm.ShowDialog()
        If RetourValide Then
            TxtMag0.Text = vgIdMagasin
            TxtMag1.Text = vgIdAdresse
            If RdbFiltre3.Checked Then RemplirC1FGPieces()
        End If
        Frm.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the grid only on the first activation after Prechargement, so later activations keep
    ''' the user's edits.
    ''' </summary>
    Private Sub FrmCBarres_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If AffichageNumUn Then
            ' The flag is cleared before the fill because RemplirC1FGPieces exits while it is
            ' still True.
            AffichageNumUn = False
            If iNatureDesCB = 0 Then
                RemplirC1FGPieces()
            Else
                If iNatureDesCB = 1 Then
                    RemplirC1FGDesti()
                    ' With the destination frame shown, the model label, model combo and grid are
                    ' moved below it; for intervenants the frame stays hidden, so they start at
                    ' its top instead.
                    LblFiltre4.Top = FraDesti.Top + FraDesti.Height + 3
                    CboModeles.Top = LblFiltre4.Top
                    C1FGPieces.Top = LblFiltre4.Top + LblFiltre4.Height + 7
                Else
                    RemplirC1FGInterv()
                    LblFiltre4.Top = FraDesti.Top + 2
                    CboModeles.Top = LblFiltre4.Top
                    C1FGPieces.Top = LblFiltre4.Top + LblFiltre4.Height + 7
                End If
            End If
            ' Stretches the form across the primary screen; FrmCBarres_Resize then fits the grid
            ' to the new width.
            Me.Left = 0 : Me.Width = Screen.PrimaryScreen.Bounds.Width
        End If
    End Sub

    ''' <summary>
    ''' Lists the elements chosen by the destination filter, one label each. Type 1 also matches
    ''' elements whose pn1 to pn6 columns equal the chosen id. Case 4 adds no where clause, so every
    ''' element is listed.
    ''' </summary>
    Private Sub RemplirC1FGDesti()
        Me.Cursor = Cursors.WaitCursor
        Dim v_Select As String
        ' Only types 0 and 1 filter on TxtFiltreCache; types 2 and 3 read the group and family
        ' from the global variables.
        Dim Str_Codage As String = FcStr(TxtFiltreCache.Text)
        Select Case vlTypeElem
            Case 0 : v_Select = "where id_elem=" & Str_Codage
            Case 1 : v_Select = "where id_elem=" & Str_Codage & " or pn1=" & Str_Codage & " or pn2=" & Str_Codage & " or pn3=" & Str_Codage & " or pn4=" & Str_Codage & " or pn5=" & Str_Codage & " or pn6=" & Str_Codage
            Case 2 : v_Select = "where id_grpfam=" & FcStr(vgIdGroupeEquip)
            Case 3 : v_Select = "where id_grpfam=" & FcStr(vgIdGroupeEquip) & " and id_felem=" & FcStr(vgIdFamilleEquip)
            Case 4
        End Select
        Dim i As Integer
        Dim dsGrille As DataSet
        OuvrirDataSet("select id_elem,id_second,des_elem from elements " & v_Select & " order by id_elem", dsGrille)
        ' Rows.Count 1 keeps only row 0; every read of data rows in this form starts at row 1.
        C1FGPieces.Rows.Count = 1
        For i = 0 To dsGrille.Tables(0).Rows.Count - 1
            ' Each row holds id, id_second, des_elem and a count of 1, which ImpCB reads from
            ' column 3 as the number of labels for that row.
            C1FGPieces.AddItem(dsGrille.Tables(0).Rows(i).Item(0) & vbTab & dsGrille.Tables(0).Rows(i).Item(1) & vbTab & dsGrille.Tables(0).Rows(i).Item(2) & vbTab & "1")
        Next
        dsGrille.Dispose()
        C1FGPieces.AutoSizeCols()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lists every intervenant, one label each: columns 0 and 1 both get idinterv, column 2 gets
    ''' nominterv and printerv joined by a space, and column 3 gets the count.
    ''' </summary>
    Private Sub RemplirC1FGInterv()
        'Intervenant
        Dim i As Integer
        Dim dsInterv As DataSet
        OuvrirDataSet("select idinterv,nominterv,printerv from intervenants order by idinterv", dsInterv)
        C1FGPieces.Rows.Count = 1
        For i = 0 To dsInterv.Tables(0).Rows.Count - 1
            C1FGPieces.AddItem(dsInterv.Tables(0).Rows(i).Item(0) & vbTab & dsInterv.Tables(0).Rows(i).Item(0) & vbTab & dsInterv.Tables(0).Rows(i).Item(1) & " " & dsInterv.Tables(0).Rows(i).Item(2) & vbTab & "1")
        Next
        dsInterv.Dispose()
        C1FGPieces.AutoSizeCols()
    End Sub

    ''' <summary>
    ''' Must run before the form is shown. It fills the model combo in rg_mod order and stops with
    ''' message 559 and RetourValide False when no model exists. Otherwise it sets captions,
    ''' toolbars and grid columns for iNatureDesCB.
    ''' </summary>
    Public Sub Prechargement()
        Dim i As Integer
        Dim dsCBarres As DataSet
        OuvrirDataSet("select id_modcb from mod_cb order by rg_mod", dsCBarres)
        For i = 0 To dsCBarres.Tables(0).Rows.Count - 1
            CboModeles.Items.Add(dsCBarres.Tables(0).Rows(i).Item(0))
        Next
        dsCBarres.Dispose()
        If CboModeles.Items.Count = 0 Then
            Obj_Res_SYP.Message(559, "") : RetourValide = False
            Exit Sub
        End If
        AffichageNumUn = True 'Pour éviter le remplissage du C1FG dans le CboModel_SelectedValueChange
        Me.Text = LireChaine(555)
        Obj_Res_SYP.InitToolStrip(TlbPieces, 3, New Short() {0, 2, 4}, New Short() {78, 26, 27}, New Short() {556, 21, 22})
        Obj_Res_SYP.InitToolStrip(TlbFonctions, 3, New Short() {0, 2, 4}, New Short() {38, 39, 40}, New Short() {212, 213, 214})
        LblFiltre4.Text = LireChaine(557)
        If iNatureDesCB = 0 Then
            FraDesti.Visible = False
            FraPiece.Visible = True 'Visible qd  Pièce
            RdbFiltre0.Text = LireChaine(538)
            RdbFiltre1.Text = LireChaine(560)
            RdbFiltre2.Text = LireChaine(561)
            RdbFiltre3.Text = LireChaine(539)
            RdbFiltre4.Text = LireChaine(225) & " " & strTabVocab(11)
            Obj_Res_SYP.InitBouton(CmdPiece, 46, 0, 295)
            C1FGPieces.Cols(0).Caption = strTabVocab(11)
            C1FGPieces.Cols(1).Caption = LireChaine(121) ' "Désignation"
            C1FGPieces.Cols(2).Caption = LireChaine(29) ' "Référence fabricant"
            C1FGPieces.Cols(3).Caption = LireChaine(558) ' "Champ libre"
            C1FGPieces.Cols(4).Caption = strTabVocab(2) ' "Magasin"
            C1FGPieces.Cols(5).Caption = strTabVocab(3) ' "Adresse"
            C1FGPieces.Cols(6).Caption = LireChaine(35) ' "Qté"
            C1FGPieces.Cols(7).Caption = LireChaine(122) ' "Nombre d'étiquettes"
            Init_C1FG(C1FGPieces, 1)
            ' All part filters start at "*", so the family filter and the store filter both begin
            ' unrestricted.
            TxtFam0.Text = "*" : TxtFam1.Text = "*" : TxtMag0.Text = "*" : TxtMag1.Text = "*"
            ' The order combo lists orders whose etat_cde is not 5; the supplier combo lists every
            ' row of tiers.
            RemplirC1Combo(C1Cbo_Cdes, LireChaine(264), "commandes", 2, LireChaine(264) & ";" & LireChaine(84), "n_cde,id_tiers", "where etat_cde <> 5", "n_cde", True, False, False, False)
            RemplirC1Combo(C1Cbo_Fourni, LireChaine(104), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "", "id_tiers", True, False, False, False)
        Else
            FraPiece.Visible = False 'Visible qd  Pièce
            ' Items 0 to 3 are hidden; item 4 falls into the Case Else of
            ' TlbFonctions_ButtonClick, which removes the selected row.
            TlbFonctions.Items(0).Visible = False : TlbFonctions.Items(1).Visible = False : TlbFonctions.Items(2).Visible = False : TlbFonctions.Items(3).Visible = False
            ' Four columns match the four fields written by RemplirC1FGDesti and
            ' RemplirC1FGInterv, with the label count in column 3.
            C1FGPieces.Cols.Count = 4
            C1FGPieces.Cols(0).Caption = LireChaine(28) ' "Id.interv"
            C1FGPieces.Cols(1).Caption = LireChaine(121) ' "Libellé
            C1FGPieces.Cols(2).Caption = LireChaine(29) ' "Rép"
            C1FGPieces.Cols(3).Caption = LireChaine(558) ' "Nbre d'étiquettes"
            Init_C1FG(C1FGPieces, 1)
            If iNatureDesCB = 1 Then
                FraDesti.Visible = True 'Visible qd = Destination
                ' When vgIdElem is set, the filter starts on that element with the pn1 to pn6
                ' match (type 1); otherwise it starts on all elements (type 4).
                If vgIdElem <> "" Then
                    vlTypeElem = 1 : TxtFiltreCache.Text = vgIdElem : TxtFiltreVisible.Text = vgIdElem & " - " & vgLibElem
                Else
                    vlTypeElem = 4 : TxtFiltreCache.Text = "*" : TxtFiltreVisible.Text = "*"
                End If
            End If
        End If
        ' RetourValide is False only after the no-model exit above and True on this path, which
        ' tells the caller whether loading succeeded.
        RetourValide = True
        ' Selecting the first model raises SelectedValueChanged, which has no effect yet because
        ' AffichageNumUn is still True.
        CboModeles.SelectedIndex = 0
        ' ImpCB's Print calls reach this form's label drawing only through this handler, so
        ' printing requires that Prechargement ran.
        AddHandler Imprimante.PrintPage, AddressOf PrDoc_PrintPage 'Pour l'impression 
    End Sub

    ''' <summary>
    ''' A valid return copies vgIdPiece into TxtPiece and refreshes the grid when the single-part
    ''' filter is active; cancelling empties TxtPiece.
    ''' </summary>
    Private Sub CmdPiece_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdPiece.Click
        Dim Frm As New FrmCherchePiece
        Frm.ShowDialog()
        If RetourValide Then
            TxtPiece.Text = vgIdPiece
            If RdbFiltre4.Checked Then RemplirC1FGPieces()
        Else
            TxtPiece.Text = ""
        End If
        Frm.Dispose()
    End Sub

    ''' <summary>
    ''' Rebuilds the part grid from the active radio filter. Every query returns the same eight
    ''' fields in the same order (id_piece, cbarres, des_piece, a quantity, store, address, ref_fab,
    ''' champ_cb), so grid columns 0 to 7 line up whatever the filter. The quantity in column 3
    ''' becomes the copy count ImpCB prints.
    ''' </summary>
    Private Sub RemplirC1FGPieces()
        If AffichageNumUn Then Exit Sub
        Dim str_Select As String
        Dim dsPieces, dsUniques, dsModeles As DataSet
        Dim i As Integer
        Dim j As Integer
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        OuvrirDataSet("select v_ns,v_config from mod_cb where id_modcb=" & FcStr(CboModeles.Text), dsModeles)
        ' The model decides serial-number mode, which changes both how this grid is filled and
        ' what CompositionEtiquette prints.
        If (dsModeles.Tables(0).Rows(0).Item(0) > 0) Or (dsModeles.Tables(0).Rows(0).Item(1) > 0) Then boolVoirNS = True Else boolVoirNS = False
        dsModeles.Dispose()
        Dim strCond As String
        If RdbFiltre0.Checked Then
            If TxtFam0.Text <> "*" Then
                ' Group "*" leaves strCond empty, so all parts are listed. Otherwise a family
                ' other than "*" filters on group and family. A family of "*" filters on the group
                ' alone, or on parts with no group when the group box is empty.
                If TxtFam1.Text <> "*" Then strCond = "where id_grfp=" & FcStr(TxtFam0.Text) & " and id_fp=" & FcStr(TxtFam1.Text) Else If TxtFam0.Text <> "" Then strCond = "where id_grfp=" & FcStr(TxtFam0.Text) Else strCond = "where id_grfp is null"
            End If
            str_Select = "select id_piece,cbarres,des_piece,qte_stock,defmag,defadr,ref_fab,champ_cb from pieces " & strCond & " order by id_piece"
        Else
            If RdbFiltre1.Checked Then
                If C1Cbo_Cdes.Text <> "" Then
                    ' On the order filter the quantity is vol_cde from the order lines, so each
                    ' part gets as many labels as units ordered.
                    str_Select = "select pieces.id_piece,cbarres,des_piece,vol_cde,defmag,defadr,ref_fab,champ_cb from pieces,lignes where pieces.id_piece=lignes.id_piece and n_cde =" & FcStr(C1Cbo_Cdes.Text) & " order by pieces.id_piece"
                Else
                    ' With no order chosen, the grid keeps only row 0 and no query is run.
                    C1FGPieces.Rows.Count = 1 : Exit Sub
                End If
            Else
                If RdbFiltre2.Checked Then
                    ' Only an entry after the first one in the supplier combo filters; otherwise
                    ' the grid is emptied.
                    If C1Cbo_Fourni.SelectedIndex > 0 Then
                        str_Select = "select catalogues.id_piece,cbarres,des_piece,qte_stock,defmag,defadr,ref_fab,champ_cb from pieces,catalogues where catalogues.id_piece=pieces.id_piece and  id_tiers = " & FcStr(C1Cbo_Fourni.Text) & " order by catalogues.id_piece"
                    Else
                        C1FGPieces.Rows.Count = 1 : Exit Sub
                    End If
                Else
                    If RdbFiltre3.Checked Then
                        ' A store other than "*" joins the stock table and takes qte_stockee per
                        ' store and address; an address of "*" covers every address of that store.
                        ' A store of "*" lists every part with its default store and address.
                        If TxtMag0.Text <> "*" Then
                            If TxtMag1.Text = "*" Then strCond = "and id_mag=" & FcStr(TxtMag0.Text) Else strCond = " and id_mag=" & FcStr(TxtMag0.Text) & " and id_adr=" & FcStr(TxtMag1.Text)
                            str_Select = "select stock.id_piece,cbarres,des_piece,qte_stockee,id_mag,id_adr,ref_fab,champ_cb from pieces,stock where stock.id_piece = pieces.id_piece " & strCond & " order by stock.id_piece"
                        Else
                            str_Select = "select id_piece,cbarres,des_piece,qte_stock,defmag,defadr,ref_fab,champ_cb from pieces order by id_piece"
                        End If
                    Else
                        ' Any remaining case is the single-part filter on TxtPiece.
                        str_Select = "select id_piece,cbarres,des_piece,qte_stock,defmag,defadr,ref_fab,champ_cb from pieces where id_piece=" & FcStr(TxtPiece.Text)
                    End If
                End If
            End If
        End If
        OuvrirDataSet(str_Select, dsPieces)
        ' Without serial numbers the data set goes straight into the grid; the quantity field is
        ' the only one flagged "N".
        If Not boolVoirNS Then
            C1FGPieces.Cols(1).Caption = LireChaine(121) ' "Désignation"
            RemplirC1FG_DS(C1FGPieces, _
                           dsPieces, _
                           1, 0, 8, _
                           New Short() {0, _
                                        1, _
                                        2, _
                                        3, _
                                        4, _
                                        5, _
                                        6, _
                                        7}, _
                           New Char() {"T"c, _
                                       "T"c, _
                                       "T"c, _
                                       "N"c, _
                                       "T"c, _
                                       "T"c, _
                                       "T"c, _
                                       "T"c}, _
                           True)
        Else
            ' Serial-number mode: a part whose unicite is 0 gets one row as in plain mode. Any
            ' other part gets one row per num_serie in uniques, with the serial in column 1 in
            ' place of the barcode and a count of 1. Example: a part with three serials gives
            ' three rows of one label each.
            C1FGPieces.Rows.Count = 1
            C1FGPieces.Cols(1).Caption = strTabVocab(12) ' "N° Serie"
            For i = 0 To dsPieces.Tables(0).Rows.Count - 1
                OuvrirDataSet("select unicite from pieces where id_piece=" & FcStr(dsPieces.Tables(0).Rows(i).Item(0)), dsUniques)
                If dsUniques.Tables(0).Rows(0).Item(0) = 0 Then
                    'La pièce n'a pas unicité....on affiche une ligne
                    C1FGPieces.AddItem(AfficheStr(dsPieces.Tables(0).Rows(i).Item(0)) & vbTab & _
                                       AfficheStr(dsPieces.Tables(0).Rows(i).Item(1)) & vbTab & _
                                       AfficheStr(dsPieces.Tables(0).Rows(i).Item(2)) & vbTab & _
                                       AfficheNum(4, dsPieces.Tables(0).Rows(i).Item(3)) & vbTab & _
                                       AfficheStr(dsPieces.Tables(0).Rows(i).Item(4)) & vbTab & _
                                       AfficheStr(dsPieces.Tables(0).Rows(i).Item(5)) & vbTab & _
                                       AfficheStr(dsPieces.Tables(0).Rows(i).Item(6)) & vbTab & _
                                       AfficheStr(dsPieces.Tables(0).Rows(i).Item(7)))
                Else
                    dsUniques.Dispose()
                    ' The data set is released before being reused to hold this part's serial
                    ' numbers.
                    OuvrirDataSet("select num_serie from uniques where id_piece=" & FcStr(dsPieces.Tables(0).Rows(i).Item(0)), dsUniques)
                    For j = 0 To dsUniques.Tables(0).Rows.Count - 1
                        C1FGPieces.AddItem(AfficheStr(dsPieces.Tables(0).Rows(i).Item(0)) & vbTab & _
                                           AfficheStr(dsUniques.Tables(0).Rows(j).Item(0)) & vbTab & _
                                           AfficheStr(dsPieces.Tables(0).Rows(i).Item(2)) & vbTab & "1" & vbTab & _
                                           AfficheStr(dsPieces.Tables(0).Rows(i).Item(4)) & vbTab & _
                                           AfficheStr(dsPieces.Tables(0).Rows(i).Item(5)) & vbTab & _
                                           AfficheStr(dsPieces.Tables(0).Rows(i).Item(6)) & vbTab & _
                                           AfficheStr(dsPieces.Tables(0).Rows(i).Item(7)))
                    Next
                End If
                dsUniques.Dispose()
            Next
            C1FGPieces.AutoSizeCols()
        End If
        dsPieces.Dispose() : System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles the TlbFonctions buttons by index: 0 adds a row, 2 edits the selected row, and any
    ''' other index removes the selected row. Editing and removing need a selected row above row 0.
    ''' </summary>
    Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click, _TlbFonctions_Button2.Click, _TlbFonctions_Button3.Click, _TlbFonctions_Button4.Click, _TlbFonctions_Button5.Click
        Dim Button As ToolStripItem = CType(eventSender, ToolStripItem)
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                vgTypeChoixG = 3
                Dim Frm As New FrmEditionLigne
                Frm.PreChargement()
                ' The new row starts with a count of 1; the dialog's TxtTaches26 to TxtTaches33
                ' map to grid columns 0 to 7.
                Frm.TxtTaches29.Text = "1"
                Frm.ShowDialog()
                If RetourValide Then _
                    C1FGPieces.AddItem(Frm.TxtTaches26.Text & vbTab & Frm.TxtTaches27.Text & vbTab & Frm.TxtTaches28.Text & vbTab & Frm.TxtTaches29.Text & vbTab & Frm.TxtTaches30.Text & vbTab & Frm.TxtTaches31.Text & vbTab & Frm.TxtTaches32.Text & vbTab & Frm.TxtTaches33.Text)
                Frm.Dispose() : Frm.Dispose()
            Case 2 'Modifier Pièce
                If C1FGPieces.Row > 0 Then
                    ' vgTypeChoixG 9 opens FrmEditionLigne on an existing row, filled from the
                    ' eight columns of the selected row.
                    vgTypeChoixG = 9
                    Dim Frm As New FrmEditionLigne
                    Frm.PreChargement()
                    Frm.TxtTaches26.Text = C1FGPieces.Item(C1FGPieces.Row, 0)
                    Frm.TxtTaches27.Text = C1FGPieces.Item(C1FGPieces.Row, 1)
                    Frm.TxtTaches28.Text = C1FGPieces.Item(C1FGPieces.Row, 2)
                    Frm.TxtTaches29.Text = C1FGPieces.Item(C1FGPieces.Row, 3)
                    Frm.TxtTaches30.Text = C1FGPieces.Item(C1FGPieces.Row, 4)
                    Frm.TxtTaches31.Text = C1FGPieces.Item(C1FGPieces.Row, 5)
                    Frm.TxtTaches32.Text = C1FGPieces.Item(C1FGPieces.Row, 6)
                    Frm.TxtTaches33.Text = C1FGPieces.Item(C1FGPieces.Row, 7)
                    Frm.ShowDialog()
                    If RetourValide Then
                        'Modif faites....on maj la GC
                        C1FGPieces.Item(C1FGPieces.Row, 3) = Frm.TxtTaches29.Text : C1FGPieces.Item(C1FGPieces.Row, 4) = Frm.TxtTaches30.Text : C1FGPieces.Item(C1FGPieces.Row, 5) = Frm.TxtTaches31.Text : C1FGPieces.Item(C1FGPieces.Row, 6) = Frm.TxtTaches32.Text : C1FGPieces.Item(C1FGPieces.Row, 7) = Frm.TxtTaches33.Text
                        'Si on a modifié le codebarres
                        If Frm.TxtTaches27.Text <> C1FGPieces.Item(C1FGPieces.Row, 1) Then
                            ' The grid takes the new barcode first. The pieces table is updated
                            ' only when CBExisteDeja returns False for that part and barcode;
                            ' otherwise message 851 is shown.
                            C1FGPieces.Item(C1FGPieces.Row, 1) = Frm.TxtTaches27.Text
                            If CBExisteDeja(FcStr(C1FGPieces.Item(C1FGPieces.Row, 0)), FcStr(Frm.TxtTaches27.Text)) Then
                                Obj_Res_SYP.Message(851, "") 'On a rentré un code barres qui existe déjà
                            Else
                                ExecuteSQL("update pieces set cbarres=" & FcStr(Frm.TxtTaches27.Text) & " where id_piece=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 0)))
                            End If
                        End If
                        If C1FGPieces.Rows.Count > 2 Then 'Ca ne sert à rien de faire l'appilcation qd il y a moins de 2 lignes
                            ' When the user accepts question 563, the edited row's count in column
                            ' 3 is copied to every data row. Example: setting 2 on one of five
                            ' rows makes all five print two labels.
                            If Obj_Res_SYP.Dialogue(563, 564, "", "", "", "") Then
                                Dim i As Short
                                Dim X As Short = C1FGPieces.Item(C1FGPieces.Row, 3)
                                For i = 1 To C1FGPieces.Rows.Count - 1
                                    C1FGPieces.Item(i, 3) = X
                                Next i
                            End If
                        End If
                    End If
                    Frm.Dispose() : Frm.Dispose()
                End If
            Case Else : If C1FGPieces.Row > 0 Then C1FGPieces.RemoveItem(C1FGPieces.Row) 'Effacer
        End Select
    End Sub

    ''' <summary>
    ''' Handles TlbPieces by index: 0 shows the page preview and then the label preview for the
    ''' chosen model, one after the other; 2 asks FrmCBImprime for print settings; 4 closes the
    ''' form.
    ''' </summary>
    Private Sub TlbPieces_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbPieces_Button1.Click, _TlbPieces_Button2.Click, _TlbPieces_Button3.Click, _TlbPieces_Button4.Click, _TlbPieces_Button5.Click
        Dim Button As ToolStripItem = CType(eventSender, ToolStripItem)
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0 'Aperçu PAP
                Dim Frm As New FrmCBAperPap
                Frm.strModele = CboModeles.Text
                Frm.Prechargement()
                Frm.ShowDialog()
                Frm.Dispose()

                Dim Frm2 As New FrmCBAperCodeBarres
                Frm2.iNatureDesCB = iNatureDesCB
                Frm2.strModele = CboModeles.Text
                Frm2.ShowDialog()
                Frm2.Dispose()
            Case 2 'Imprimer
                Dim Frm As New FrmCBImprime
                Frm.strModele = CboModeles.Text
                Frm.ShowDialog()
                If RetourValide Then
                    ' TxtVNum gives the number of label positions to leave blank at the start of
                    ' the first sheet.
                    ImpCB(CShort(Frm.TxtVNum.Text))
                End If
                Frm.Dispose()
            Case 4 : Me.Close() 'Sortie
        End Select
    End Sub

    Private Sub C1Cbo_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Cbo_Cdes.Close, C1Cbo_Fourni.Close
        'requis sinon bug toujours présent...déclanchement sans cesse du remplissage de la grille??? 16/10/2013
        'Le focus est perdu par le C1Combo, et récupéré par le C1Flexgrid
        C1FGPieces.Select()
    End Sub

    ''' <summary>
    ''' Because C1Cbo_Close moves focus to the grid, closing the order list ends here and refreshes
    ''' the grid when the order filter is active.
    ''' </summary>
    Private Sub C1Cbo_Cdes_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Cdes.LostFocus
        If RdbFiltre1.Checked Then RemplirC1FGPieces()
    End Sub

    ''' <summary>
    ''' Same as for orders, applied to the supplier filter.
    ''' </summary>
    Private Sub C1Cbo_Fourni_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Fourni.LostFocus
        If RdbFiltre2.Checked Then RemplirC1FGPieces()
    End Sub

    ''' <summary>
    ''' Prints the labels listed in the grid. The total is the sum of column 3, and
    ''' iNbEtiquettesVide positions at the start of the first sheet are skipped. The model row sets
    ''' paper, orientation and the label control ctlCB, and Print is then called once per page while
    ''' labels remain.
    ''' </summary>
    Private Sub ImpCB(ByVal iNbEtiquettesVide As Short)

        'Cette procédure imprime des étiquettes dont le nombre est au moins égal à iNbEtiquettes
        'La procédure calcule le nombre d'étiquettes à imprimer en cumulant les nb contenus dans chaque ligne de la grille C1FGPieces: iNbEtiquettes
        Dim dsModele As DataSet 'Charger le dataset comportant les infos concernant le modèle du code à barres à imprimer
        OuvrirDataSet("select * from mod_cb where id_modcb=" & FcStr(CboModeles.Text), dsModele)
        Dim Ecart As Short
        Dim i As Short
        ' The paper is named from the model's fourth field only when the printer's default size is
        ' custom; value 3 leaves the name unchanged.
        If Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.Kind = PaperKind.Custom Then
            Select Case dsModele.Tables(0).Rows(0).Item(3)
                Case 0 'A5
                    Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "A5"
                Case 1 'A4
                    Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "A4"
                Case 2 'A3
                    Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.PaperName = "A3"
                Case 3 'A2
            End Select
        End If
        If dsModele.Tables(0).Rows(0).Item(4) = 0 Then 'Calage de l'impression Portrait/paysage
            Imprimante.PrinterSettings.DefaultPageSettings.Landscape = False
        Else
            Imprimante.PrinterSettings.DefaultPageSettings.Landscape = True
        End If
        ' When PreparePapier returns False, nothing is printed. The sheet values used below
        ' (NbLignEtiq, NbColEtiq, margins, label size and gaps) are read only after this call.
        If Not PreparePapier(dsModele) Then dsModele.Dispose() : Exit Sub 'Active le papier choisi et les marges
        ' The model fields give the code type and the label and bar sizes; for parts, fields 14 to
        ' 22 choose what each label shows.
        ctlCB.Codification = dsModele.Tables(0).Rows(0).Item(2) : ctlCB.LargeurEtiquette = dsModele.Tables(0).Rows(0).Item(7)
        ctlCB.HauteurEtiquette = dsModele.Tables(0).Rows(0).Item(8) : ctlCB.HauteurBarre = dsModele.Tables(0).Rows(0).Item(13)
        If iNatureDesCB = 0 Then
            ctlCB.VoirBarres = dsModele.Tables(0).Rows(0).Item(14) : ctlCB.VoirTxtCodifie = dsModele.Tables(0).Rows(0).Item(15)
            ctlCB.VoirIdentifiant = dsModele.Tables(0).Rows(0).Item(16) : ctlCB.VoirDesignation = dsModele.Tables(0).Rows(0).Item(17)
            ctlCB.VoirRefFabriquant = dsModele.Tables(0).Rows(0).Item(18) : ctlCB.VoirAdresse = dsModele.Tables(0).Rows(0).Item(19)
            ctlCB.VoirChampLibre = dsModele.Tables(0).Rows(0).Item(20) : ctlCB.VoirNS = dsModele.Tables(0).Rows(0).Item(21)
            ctlCB.VoirConfig = dsModele.Tables(0).Rows(0).Item(22)
        Else
            ' Destinations and intervenants use fixed display settings instead of the model's
            ' choices.
            ctlCB.VoirBarres = 2 : ctlCB.VoirTxtCodifie = 0
            ctlCB.VoirIdentifiant = 1 : ctlCB.VoirDesignation = 3
            ctlCB.VoirRefFabriquant = 0 : ctlCB.VoirAdresse = 0 : ctlCB.VoirChampLibre = 0
            ctlCB.VoirNS = 0 : ctlCB.VoirConfig = 0
        End If
        iNbEtiquettes = 0 : Ecart = 0
        For i = 1 To C1FGPieces.Rows.Count - 1
            ' Column 3 holds the copies for each row, including rows added or edited by hand.
            iNbEtiquettes += CShort(C1FGPieces.Item(i, 3))
        Next i
        ' Ecart bounds the number of Print calls, one page per call. Example: 3 rows by 7 columns
        ' hold 21 labels; 30 labels plus 5 blanks make 35, Int(35/21)=1, plus 1 gives 2. The loop
        ' below then allows at most three calls (Ecart 2, 1, 0) while labels remain.
        Ecart = Int((iNbEtiquettes + iNbEtiquettesVide) / (NbLignEtiq * NbColEtiq)) + 1
        If iNbEtiquettesVide = 0 Then
            iLignEtiq = 1 : iColEtiq = 1
            PositHoriz = CInt(MargeGaucheChoisie) : PositVerti = CInt(MargeHauteChoisie)
        Else
            ' The first printed position follows the blanks, counted row by row. Example: 9 blanks
            ' with 7 columns give row Int(9/7)+1=2, and after the loop subtracts 7, column 2+1=3.
            iLignEtiq = Int(iNbEtiquettesVide / NbColEtiq) + 1
            i = iNbEtiquettesVide
            Do Until i < NbColEtiq
                i -= NbColEtiq
            Loop
            iColEtiq = i + 1
            ' Example: a left margin of 10, label width of 60 and column gap of 5 put column 3 at
            ' 10+2*65=140; the vertical position is found the same way.
            PositHoriz = CInt(MargeGaucheChoisie + ((iColEtiq - 1) * (LargeurEtiquette + EspaceInterColonnes)))
            PositVerti = CInt(MargeHauteChoisie + ((iLignEtiq - 1) * (HauteurEtiquette + EspaceInterLignes)))
        End If
        'Récup du Nb de copie à imprimer
        If C1FGPieces.Rows.Count < 2 Then dsModele.Dispose() : Exit Sub
        ' The first row with a non-zero count is searched for. If every count is 0, the last row
        ' is kept and nothing prints, because iNbEtiquettes is then 0.
        shNumLigneGrille = 1
        iNbCopie = C1FGPieces.Item(shNumLigneGrille, 3)
        Do While iNbCopie = 0 And shNumLigneGrille < (C1FGPieces.Rows.Count - 1)
            shNumLigneGrille += 1
            iNbCopie = C1FGPieces.Item(shNumLigneGrille, 3)
        Loop
        ' The counters are reset before the first page; PrDoc_PrintPage carries them from one page
        ' to the next.
        iNBCopieImprimee = 0 : iCompteur = 0
        ' The first label is composed here; PrDoc_PrintPage composes the next ones only when the
        ' current row's copies are done.
        CompositionEtiquette(shNumLigneGrille)
        Try
            Do While Ecart >= 0 And iCompteur < iNbEtiquettes
                Ecart -= 1
                Imprimante.Print()
            Loop
        Catch ex As Exception
            Obj_Res_SYP.Message(3, ex.Message)
        End Try
        dsModele.Dispose()
    End Sub

    ''' <summary>
    ''' Draws one page, filling positions row by row and column by column from the current iLignEtiq
    ''' and iColEtiq. It stops when the sheet is full or iCompteur reaches iNbEtiquettes. Each grid
    ''' row prints iNbCopie times before the next row with a non-zero count is composed. Positions
    ''' and counters live in form fields, so the next Print call resumes where this page stopped, at
    ''' the top left of a new sheet.
    ''' </summary>
    Private Sub PrDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim policeRef As New System.Drawing.Font("Arial", 10, FontStyle.Regular, GraphicsUnit.Point) 'C'est la Police de réf (Cadratin) de 10
        Dim MPolice As System.Drawing.Font 'Cette police est modifiée au fur et à mesure, de sorte qu'elle donnera la police idéale
        Dim sf As New StringFormat
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center

        e.Graphics.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        ' Mono's printer Graphics (PostScript; the preview draws on a bitmap) takes the text
        ' rectangles in points whatever its PageUnit, but the images and the clip to a text
        ' rectangle in hundredths of an inch (PageUnit Display). With PageUnit Point and a scale of
        ' 0.72 point to the unit, all of them take hundredths of an inch, as under .NET. The scale is
        ' set, not multiplied: the handler of every FrmCBarres opened so far runs on this page too.
        If SousMono AndAlso Not Imprimante.PrintController.IsPreview Then
            e.Graphics.PageUnit = GraphicsUnit.Point
            e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        End If
        Dim rectPrint As Rectangle
        Do While iLignEtiq <= NbLignEtiq And iCompteur < iNbEtiquettes
            Do While iColEtiq <= NbColEtiq And iCompteur < iNbEtiquettes
                'Gestion de passage à une étiquette suivante
                If iNBCopieImprimee >= iNbCopie Then
                    ' The next row with a non-zero count is searched for; CompositionEtiquette
                    ' loads its values into ctlCB, and the copy count starts again at 0.
                    shNumLigneGrille += 1
                    iNbCopie = C1FGPieces.Item(shNumLigneGrille, 3)
                    Do While iNbCopie = 0 And shNumLigneGrille < C1FGPieces.Rows.Count
                        shNumLigneGrille += 1
                        iNbCopie = C1FGPieces.Item(shNumLigneGrille, 3)
                    Loop
                    CompositionEtiquette(shNumLigneGrille)
                    iNBCopieImprimee = 0
                End If

                'Imprimer le texte du haut
                If ctlCB.EtiquetteImpr.TexteHaut <> "" Then
                    rectPrint = ctlCB.EtiquetteImpr.RectangleTH 'Objet Rectangle contenant les propriétés du rectangle d'impression
                    ' Rectangles from ctlCB are relative to one label; adding PositHoriz and
                    ' PositVerti moves them to the current position on the sheet.
                    rectPrint.X = rectPrint.X + PositHoriz
                    rectPrint.Y = rectPrint.Y + PositVerti
                    'Déterminer la police à utiliser
                    MPolice = TrouveFonte(e.Graphics, ctlCB.EtiquetteImpr.TexteHaut, policeRef, rectPrint.Size)
                    'Imprimer le texte selon les propriétés contenues dans l'objet Rectangle
                    e.Graphics.DrawString(ctlCB.EtiquetteImpr.TexteHaut, MPolice, Brushes.Black, rectPrint, sf)
                    ' TrouveFonte returns a new font for each text, and it is disposed right after
                    ' drawing.
                    MPolice.Dispose()
                End If

                'Imprimer le codabarre
                If ctlCB.EtiquetteImpr.DessinCB.Width <> 0 Then
                    rectPrint = ctlCB.EtiquetteImpr.RectangleImage 'Objet Rectangle contenant les propriétés du rectangle d'impression
                    rectPrint.X = rectPrint.X + PositHoriz
                    rectPrint.Y = rectPrint.Y + PositVerti
                    e.Graphics.DrawImage(ctlCB.EtiquetteImpr.DessinCB, rectPrint)
                End If

                'Imprimer le texte du bas
                If ctlCB.EtiquetteImpr.TexteBas <> "" Then
                    rectPrint = ctlCB.EtiquetteImpr.RectangleTB 'Objet Rectangle contenant les propriétés du rectangle d'impression
                    rectPrint.X = rectPrint.X + PositHoriz
                    rectPrint.Y = rectPrint.Y + PositVerti
                    'Déterminer la police à utiliser
                    MPolice = TrouveFonte(e.Graphics, ctlCB.EtiquetteImpr.TexteBas, policeRef, rectPrint.Size)
                    'Imprimer le texte selon les propriétés contenues dans l'objet Rectangle
                    e.Graphics.DrawString(ctlCB.EtiquetteImpr.TexteBas, MPolice, Brushes.Black, rectPrint, sf)
                    MPolice.Dispose()
                End If

                ' A label counts as printed even when its three parts were all empty, so the
                ' counters stay in step with the positions.
                iNBCopieImprimee += 1
                iCompteur += 1

                PositHoriz = CInt(PositHoriz + LargeurEtiquette + EspaceInterColonnes)
                iColEtiq += 1
            Loop 'Colonne
            ' At the end of a sheet row, the position moves down one label height plus the row gap
            ' and returns to the left margin at column 1.
            PositVerti = CInt(PositVerti + HauteurEtiquette + EspaceInterLignes)
            iLignEtiq += 1
            PositHoriz = CInt(MargeGaucheChoisie)
            iColEtiq = 1
        Loop 'Ligne
        ' The row and vertical position go back to the top of the sheet for the next page; the
        ' column is already 1 after the inner loop.
        iLignEtiq = 1
        PositVerti = CInt(MargeHauteChoisie)
        sf.Dispose() : policeRef.Dispose()
    End Sub

    ''' <summary>
    ''' Returns a font of the reference family sized so the text fits the rectangle. The text is
    ''' measured with the reference font, and the font size is multiplied by the smaller of the
    ''' height and width ratios. Example: a 150 by 20 rectangle and a 100 by 16 measure give ratios
    ''' 1.5 and 1.25, so 10 points become 12.5. Callers pass only non-empty text and dispose the
    ''' result.
    ''' </summary>
    Private Function TrouveFonte(ByRef ObjG As System.Drawing.Graphics, ByVal strChaine As String, ByVal objFont As Font, ByVal Espace As Size) As Font
        'Cette fonction détermine une fonte adaptée à la taille du rectangle d'impression.
        'Les paramètres d'entrée sont le texte à imprimer et une police de base
        'Quelque soit la police de base choisie, elle définit le rapport entre la largeur et la hauteur
        Dim sizF As SizeF = ObjG.MeasureString(strChaine, objFont) 'Largeur et hauteur nécessaires au texte avec la police de base
        Dim RapportH As Single = Espace.Height / sizF.Height ' Hauteur disponible / hauteur nécessaire pour imprimer 
        Dim RapportL As Single = Espace.Width / sizF.Width 'Largeur disponible / largeur nécessaire pour imprimer 
        Dim NouvFonte As Single
        If RapportH < RapportL Then
            NouvFonte = RapportH * objFont.Size
        Else
            NouvFonte = RapportL * objFont.Size
        End If
        ' Mono rounds the widths it measures to whole units at each size, so that the size scaled
        ' from the 10 point measure can leave the text a few percent too wide, and DrawString then
        ' wraps it onto a line that the rectangle cuts off: the size is lowered until its own measure
        ' fits.
        If SousMono Then
            Using f As New System.Drawing.Font(objFont.FontFamily, NouvFonte)
                sizF = ObjG.MeasureString(strChaine, f)
            End Using
            ' Each pass lowers the size by 2% and measures again, stopping once the text fits or
            ' the size is no more than 1.
            Do While NouvFonte > 1 And (sizF.Width > Espace.Width Or sizF.Height > Espace.Height)
                NouvFonte = NouvFonte * 0.98F
                Using f As New System.Drawing.Font(objFont.FontFamily, NouvFonte)
                    sizF = ObjG.MeasureString(strChaine, f)
                End Using
            Loop
        End If
        Return New System.Drawing.Font(objFont.FontFamily, NouvFonte)
    End Function

    ''' <summary>
    ''' Loads grid row i into the label control ctlCB and has it compose the printable label. The
    ''' identifier always comes from column 0. The address (columns 4 and 5), free field (7) and
    ''' reference (6) are used only when iNatureDesCB is 0.
    ''' </summary>
    Private Sub CompositionEtiquette(ByVal i As Short)
        ' The text to encode and the designation are fixed strings here, whatever the row.
        ctlCB.ChaineACodifier = "SyPret"
        ctlCB.Identifiant = C1FGPieces.Item(i, 0)
        If iNatureDesCB = 0 Then ctlCB.Adresse = C1FGPieces.Item(i, 4) & " - " & C1FGPieces.Item(i, 5)
        If iNatureDesCB = 0 Then
            ctlCB.ChampLibre = C1FGPieces.Item(i, 7)
        End If
        ctlCB.Designation = "SyPret démonstration"
        Dim dsConfig As DataSet
        If iNatureDesCB = 0 Then
            ctlCB.ReferenceFab = C1FGPieces.Item(i, 6)
            ' In serial-number mode, column 1 holds the serial, or the barcode for a part whose
            ' unicite is 0. When the model also shows the configuration, it is read from uniques
            ' for that part and value, and a missing row clears both NS and Config.
            If boolVoirNS Then ctlCB.NS = C1FGPieces.Item(i, 1)
            If boolVoirNS And ctlCB.VoirConfig Then
                OuvrirDataSet("select configuration from uniques where id_piece = " & FcStr(C1FGPieces.Item(i, 0)) & " and num_serie=" & FcStr(C1FGPieces.Item(i, 1)), dsConfig)
                If dsConfig.Tables(0).Rows.Count > 0 Then
                    If IsDBNull(dsConfig.Tables(0).Rows(0).Item(0)) Then ctlCB.Config = "" Else ctlCB.Config = dsConfig.Tables(0).Rows(0).Item(0)
                Else
                    ctlCB.NS = "" : ctlCB.Config = ""
                End If
                dsConfig.Dispose()
            End If
        End If
        ' ComposerImpression runs last, after every value is set; PrDoc_PrintPage then draws from
        ' ctlCB.EtiquetteImpr.
        ctlCB.ComposerImpression()
    End Sub

    ''' <summary>
    ''' The sender is read late-bound, and the grid is refilled only for a button that ends up
    ''' checked.
    ''' </summary>
    Private Sub RdbFiltre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbFiltre0.Click, RdbFiltre1.Click, RdbFiltre2.Click, RdbFiltre3.Click, RdbFiltre4.Click
        If sender.Checked Then RemplirC1FGPieces()
    End Sub

    ''' <summary>
    ''' Only the part grid depends on the model, because the model decides serial-number mode;
    ''' during loading, AffichageNumUn blocks the refill.
    ''' </summary>
    Private Sub CboModeles_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboModeles.SelectedValueChanged
        If Not AffichageNumUn And iNatureDesCB = 0 Then RemplirC1FGPieces()
    End Sub

    ''' <summary>
    ''' A double-click on a data row performs _TlbFonctions_Button3, running
    ''' TlbFonctions_ButtonClick as if that button had been clicked.
    ''' </summary>
    Private Sub C1FGPieces_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.DoubleClick
        If C1FGPieces.Row > 0 Then _TlbFonctions_Button3.PerformClick()
    End Sub

    ''' <summary>
    ''' A right click on a data row stores the part id, the grid and the form title in global
    ''' variables and sets vgMenuPiece as the form's context menu.
    ''' </summary>
    Private Sub C1FGPieces_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right And C1FGPieces.Row > 0 Then
            vgIdPiece_Info = C1FGPieces.Item(C1FGPieces.Row, 0) : vgC1FGPrGrid = C1FGPieces : vgTitrePrGrid = Me.Text : Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub

    ''' <summary>
    ''' The grid fills the client area to the right of its left edge and above the function toolbar,
    ''' which sits 2 units below it.
    ''' </summary>
    Private Sub FrmCBarres_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        C1FGPieces.Width = Me.ClientRectangle.Width - C1FGPieces.Left
        C1FGPieces.Height = Me.ClientRectangle.Height - C1FGPieces.Top - TlbFonctions.Height - 3
        TlbFonctions.Top = C1FGPieces.Top + C1FGPieces.Height + 2
    End Sub

    ''' <summary>
    ''' The part id is trimmed and uppercased; the grid is refilled only for a non-empty id while
    ''' the single-part filter is active.
    ''' </summary>
    Private Sub TxtPiece_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPiece.Validated
        TxtPiece.Text = Trim(UCase(TxtPiece.Text))
        If TxtPiece.Text <> "" Then If RdbFiltre4.Checked Then RemplirC1FGPieces()
    End Sub
End Class
