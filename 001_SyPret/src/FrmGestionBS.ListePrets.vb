' Manages the loan-voucher list screen. On load, the form localises its captions, sets up the
' toolbars and applies the user's rights, proposes a date range, and then calls AfficheListePrets.
' AfficheListePrets builds a SQL filter from the filter controls and fills C1FGPrets. It reloads
' only when the filter text differs from strReqEnCours. CmdFiltre_Click sets vlTypeElem and
' strFiltreEmprunteur, which AfficheListePrets reads on its next call. The resize handler lays out
' the list grid and the detail frame, depending on bLignesVisible.
#Region "Imports"
Imports VB = Microsoft.VisualBasic
Imports Avetech_ObjGraphique64.ClGraphique64
Imports Avetech_ObjImpression64.ClImpression64
Imports ObjNet_API_SyPret.ClRSyP
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List
Imports C1.Win.C1List.DropDownList
#End Region
Partial Friend Class FrmGestionBS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form opens. It prepares every control before making the first call to
    ''' AfficheListePrets, because the filter controls must hold their defaults before the query
    ''' text is built.
    ''' </summary>
    Private Sub FrmGestionBS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rsTmp As DataSet

        Me.Text = LireChaine(201) ' Gestion des prêts  
        ' Propiétés des contrôles
        'Les lignes sont cachées si pas de prêt sélectionné
        bLignesVisible = False
        LblDate0.Text = LireChaine(252)  '"Date de (D. création) : "
        LblDate1.Text = LireChaine(253)  '"à (D. création) : "
        LblEmpr.Text = LireChaine(427)   '"Emprunteur :"
        lblintervenant.Text = LireChaine(498) ' demandeur

        'Date de création des bons dans la base prêts
        If OuvrirDataSet("select min(dcrea_bs) from prets where etat<>3", rsTmp) = True Then
            ' MIN returns a single row even when no loan matches, so Rows(0) exists. Its value is
            ' DBNull when the table has no loan with etat other than 3, and in that case the start
            ' date falls back to today.
            If IsDBNull(rsTmp.Tables(0).Rows(0).Item(0)) Then
                TxtDate0.Text = AfficheDate(0, VB.Today)
            Else
                TxtDate0.Text = AfficheDate(0, rsTmp.Tables(0).Rows(0).Item(0))
            End If
        Else
            TxtDate0.Text = AfficheDate(0, VB.Today)
        End If
        rsTmp.Dispose()
        ' The default end of the range is six months after today. For example, a load on 15
        ' January proposes 15 July.
        TxtDate1.Text = AfficheDate(0, DateAdd(DateInterval.Month, 6, VB.Today))
        LblPiece.Text = LireChaine(219) '"Pièce :"
        lblAffaire.Text = LireChaine(126) '"Affaire : "
        ' ///////////////////////////////////////////////////////////////////////////////////////////
        'Nombre maxi d'items du ToolStrip, (ici=numéro du 1er item de la 2ème barre (07/12/2015)
        Obj_Res_SYP.InitToolStrip(TlbPrets, 15, New Short() {0, 2, 4, 6, 8, 10, 12, 14, 16, 18, 20, 22, 24, 26, 28},
                      New Short() {30, 22, 23, 84, 11, 12, 75, 49, 102, 14, 16, 56, 61, 26, 27},
            New Short() {75, 17, 18, 522, 523, 554, 179, 322, 883, 852, 853, 924, 710, 21, 22}) ' tous les créer avec images 16 puis 32

        Obj_Res_SYP.InitToolStrip(TlbFonctions, 1, New Short() {0}, New Short() {39}, New Short() {234}) '"Exporter"
        Obj_Res_SYP.InitBouton(CmdPiece, 46, 0, 295) '"Sélectionner une pièce"
        If vgSignatures = 0 Then
            ' Without signature handling, toolbar items 23 and 24 are hidden, and no
            ' FrmAfficheSignature is created.
            TlbPrets.Items(23).Visible = False ' IconeArrivSansSignature
            TlbPrets.Items(24).Visible = False ' IcoMailPretSign
        Else
            vFrmSignature = New FrmAfficheSignature
        End If

        ' The second character of DroitsTLBAcquisitions grants the rights. Any value other than
        ' "1" hides toolbar items 0 to 27 and the whole TlbFonctions toolbar.
        If Mid(DroitsTLBAcquisitions, 2, 1) <> "1" Then
            Dim k As Short
            For k = 0 To 27
                TlbPrets.Items(k).Visible = False
            Next k
            TlbFonctions.Visible = False
        End If
        'En-tête des colonnes de la grille prêts
        C1FGPrets.Cols(1).Caption = LireChaine(433) ' Date de création
        C1FGPrets.Cols(2).Caption = LireChaine(427) ' Emprunteur
        C1FGPrets.Cols(3).Caption = LireChaine(33) ' Type
        C1FGPrets.Cols(4).Caption = LireChaine(40) ' N°BS
        C1FGPrets.Cols(5).Caption = LireChaine(126) ' Affaire
        C1FGPrets.Cols(6).Caption = LireChaine(183) ' Priorité
        C1FGPrets.Cols(7).Caption = LireChaine(127) ' Date du prêt
        C1FGPrets.Cols(8).Caption = LireChaine(128) ' Date r/To
        C1FGPrets.Cols(9).Caption = LireChaine(915) ' "Urgent"
        C1FGPrets.Cols(10).Caption = LireChaine(498) ' demandeur"
        C1FGPrets.Cols(11).Caption = LireChaine(314) ' code matériel"

        ' Init_C1FG is called only after all column captions are set.
        Init_C1FG(C1FGPrets, 2)
        C1FGPrets.Cols(1).TextAlign = TextAlignEnum.CenterCenter
        C1FGPrets.Cols(7).TextAlign = TextAlignEnum.CenterCenter
        C1FGPrets.Cols(8).TextAlign = TextAlignEnum.CenterCenter

        'Grille des lignes de bons de prets
        C1FGLignes.Cols(0).Caption = LireChaine(205) 'Ligne
        C1FGLignes.Cols(1).Caption = strTabVocab(11) 'Elément
        C1FGLignes.Cols(2).Caption = LireChaine(29) 'Designation
        C1FGLignes.Cols(3).Caption = LireChaine(760) 'Reference"
        C1FGLignes.Cols(4).Caption = LireChaine(177) 'Affectation
        C1FGLignes.Cols(5).Caption = LireChaine(388) 'Niveau
        C1FGLignes.Cols(6).Caption = LireChaine(314) 'N°serie
        C1FGLignes.Cols(7).Caption = strTabVocab(12)
        C1FGLignes.Cols(8).Caption = strTabVocab(13)
        C1FGLignes.Cols(9).Caption = LireChaine(685) 'Opérateur
        C1FGLignes.Cols(10).Caption = LireChaine(127) 'Date pret
        C1FGLignes.Cols(11).Caption = LireChaine(192) 'Date retour
        C1FGLignes.Cols(12).Caption = LireChaine(128) 'Date R/TO
        C1FGLignes.Cols(13).Caption = LireChaine(180) 'Marque
        C1FGLignes.Cols(14).Caption = LireChaine(669) 'Durée
        C1FGLignes.Cols(15).Caption = LireChaine(670) 'Durée prévue
        C1FGLignes.Cols(16).Caption = LireChaine(352) 'Détail
        C1FGLignes.Cols(17).Caption = LireChaine(394) 'Note"
        Init_C1FG(C1FGLignes, 2)
        ' Type d'affichage par défaut
        vlTypeElem = 4   ' Emprunteur = Tous
        ' "*" with vlTypeElem = 4 means that no element filter is applied. CmdFiltre_Click
        ' restores the same pair when the user picks "all".
        strFiltreEmprunteur = "*"
        TxtFiltreVisible.Text = "*"
        'Etat du bon de prêt
        'Les textes ont été mis dans le code car étaient invisibles les chckbox à sélectionner
        ChkEtat0.Text = LireChaine(455) 'En demande
        ChkEtat1.Text = LireChaine(159) 'En prêt
        ChkEtat2.Text = LireChaine(304) 'Annulé
        ChkEtat3.Text = LireChaine(125) 'Clos
        ' Column 12 is hidden. AfficheListePrets fills it with the raw id_elem of each row.
        C1FGPrets.Cols(12).Visible = False

        ' N° affaires
        RemplirC1Combo(C1Cbo_Affaires, LireChaine(835), "affaires", 2, LireChaine(28) & ";" & LireChaine(29), "id_affaire,lib_affaire", "", "id_affaire", True, True, False, False)

        ' N° demandeur
        RemplirC1Combo(C1Cbo_Dem, LireChaine(489), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "", "idinterv", True, True, False, False)

        'Couleur spéciales pour les zones
        PersoStyle = C1FGPrets.Styles(CellStyleEnum.FirstCustomStyle)
        ' PersoStyle marks overdue cells with red text on a light yellow background.
        ' AfficheListePrets applies it row by row.
        PersoStyle.Name = "PersoStyle"
        PersoStyle.ForeColor = Color.Red
        PersoStyle.BackColor = Color.LightYellow
        ' ///////////////////////////////////////////////////////////////////////////////////////////
        strReqEnCours = LireChaine(20) ' Sélection
        ' Affichage de la liste des prêts
        AfficheListePrets()
    End Sub

    'Remplit la liste des bons de prêts
    Private Sub AfficheListePrets()
        ' Each fragment opens or extends a single parenthesised OR group on etat. For example,
        ' checking states 0 and 2 gives " and (etat=0 or etat=2)". If no box is checked, the query
        ' has no etat condition at all.
        Const cBlanc As String = "" ' Chaine vide
        Const cBs0 As String = " and (etat=0" ' En demande
        Const cES0 As String = " and (etat=1 " ' En prêt
        Const cES1 As String = " or etat=1"
        Const cRS0 As String = " and (etat=2 " ' Annulé
        Const cRS1 As String = " or etat=2"
        Const cBsC As String = " or etat=3)"

        Dim strReqBs As String
        Dim strReqEt As String
        Dim strEtatBs As String
        Dim strLibEtat As String
        Dim rsPrets As DataSet
        Dim iCount As Integer
        Dim strFiltre As String

        Cursor.Current = Cursors.WaitCursor 'Icône d'attente
        ' Only cases 0 and 1 use strFiltre. The group and family cases read vgIdGroupeEquip and
        ' vgIdFamilleEquip directly.
        strFiltre = FcStr(strFiltreEmprunteur)
        'Sélection prêt
        Select Case vlTypeElem
            Case 0   'Elément
                strReqEt = " and prets.id_elem=" & strFiltre
            Case 1    'Ensemble
                ' "Ensemble" matches the element itself, plus any element whose pn1 to pn6 column
                ' equals the chosen id.
                strReqEt = " and (prets.id_elem in (select id_elem from elements where" &
                    " id_elem=" & strFiltre & " or pn1=" & strFiltre & " or pn2=" & strFiltre & " or pn3=" & strFiltre &
                    " or pn4=" & strFiltre & " or pn5=" & strFiltre & " or pn6=" & strFiltre & "))"
            Case 2   'Groupe
                strReqEt = " and prets.id_elem in (select id_elem from elements where" &
                    " id_grpfam=" & FcStr(vgIdGroupeEquip) & ")"
            Case 3   'Famille
                strReqEt = " and prets.id_elem in (select id_elem from elements where" &
                    " id_grpfam=" & FcStr(vgIdGroupeEquip) & " and id_felem=" & FcStr(vgIdFamilleEquip) & ")"
            Case 4   'Tous
                strReqEt = cBlanc
        End Select
        ' ///////////////////////////////////////////////////////////////////////////////////////////
        If TxtPiece.Text <> "" Then
            ' The piece filter keeps only vouchers that have a line with this piece. When a serial
            ' number is typed, that same line must also carry the serial number.
            If TxtNS.Text = "" Then  ' Si pas de jeu cherche sur piece sans NS dans les ligne de prets
                strReqEt = strReqEt & " and num_pr in (select num_pr from lignes_prets where" &
                                      " id_piece=" & FcStr(TxtPiece.Text) & ")"
            Else 'Recherche aussi sur le n°de Série
                strReqEt = strReqEt & " and num_pr in (select num_pr from lignes_prets where" &
                                      " id_piece=" & FcStr(TxtPiece.Text) & " and numserie=" & FcStr(TxtNS.Text) & ")"
            End If
        End If
        ' ///////////////////////////////////////////////////////////////////////////////////////////
        'Affaires
        If Not C1Cbo_Affaires.SelectedIndex = -1 And Not C1Cbo_Affaires.SelectedIndex = 1 Then
            ' A SelectedIndex of -1 or 1 adds no condition. Index 0 keeps only vouchers with a
            ' null id_affaire, and any higher index filters on the displayed text.
            If C1Cbo_Affaires.SelectedIndex > 0 Then
                strReqEt = strReqEt & " and id_affaire=" & FcStr(C1Cbo_Affaires.Text)
            Else
                strReqEt = strReqEt & " and id_affaire is null" 'si on veut d'affaire vide
            End If

        End If
        ' Demandeur
        If Not C1Cbo_Dem.SelectedIndex = -1 And Not C1Cbo_Dem.SelectedIndex = 1 Then
            ' The requester combo uses the same index rules as the project combo: -1 or 1 adds no
            ' filter, 0 keeps a null idinterv, and higher indexes filter on the text.
            If C1Cbo_Dem.SelectedIndex > 0 Then
                strReqEt = strReqEt & " and idinterv=" & FcStr(C1Cbo_Dem.Text)
            Else
                strReqEt = strReqEt & " and idinterv is null"
            End If

        End If
        ' ///////////////////////////////////////////////////////////////////////////////////////////

        'Etat du bon de prêt
        'Etat = 0 Demande
        'Etat = 1 Prêt
        'Etat = 2 Annulé
        'Etat = 3 Clos
        If ChkEtat0.CheckState = CheckState.Checked Then
            strEtatBs = cBs0
        Else
            strEtatBs = cBlanc
        End If
        ' PRETS EN COURS
        If ChkEtat1.CheckState = CheckState.Checked Then
            If strEtatBs = cBlanc Then
                ' The first checked state opens the parenthesis, and later states add " or
                ' etat=n".
                strEtatBs = cES0
            Else
                strEtatBs = strEtatBs & cES1
            End If
        End If
        ' PRETS ANNULES
        If ChkEtat2.CheckState = CheckState.Checked Then
            If strEtatBs = cBlanc Then
                strEtatBs = cRS0
            Else
                strEtatBs = strEtatBs & cRS1
            End If
        End If
        ' PRETS CLOS
        If ChkEtat3.CheckState = CheckState.Checked Then
            If strEtatBs = cBlanc Then
                ' When "closed" is the only state checked, the fragment closes itself. When other
                ' states precede it, cBsC both adds etat=3 and supplies the closing parenthesis.
                strEtatBs = " and (etat=3) "
            Else
                strEtatBs = strEtatBs & cBsC
            End If
            If vgGestionFinanciere <> 0 Then
                ' Toolbar button 14 and its separator appear only when closed vouchers are listed
                ' and financial management is enabled.
                TlbPrets_Button14.Visible = True
                sep13.Visible = True
            End If
        Else
            If strEtatBs <> cBlanc Then
                ' When closed vouchers are not included, an opened group still needs its
                ' parenthesis. For example, " and (etat=1 " becomes " and (etat=1 )".
                strEtatBs = strEtatBs & ")"
            End If
            TlbPrets_Button14.Visible = False
            sep13.Visible = False
        End If
        '
        'Calcul du filtre
        strReqBs = FcDate(1, TxtDate0.Text) & " and dcrea_bs<=" & FcDate(1, TxtDate1.Text) & strReqEt & strEtatBs
        ' Lance la requete si nouvelle requete
        If strReqBs <> strReqEnCours Then ' Pas refaire Req si identique
            ' Sauvegarde de la requete en cours pour éviter rafraichissement prématuré
            strReqEnCours = strReqBs
            ' Redraw is switched off while rows are added. Setting the row count to 1 keeps only
            ' the header row before refilling.
            C1FGPrets.Redraw = False
            C1FGPrets.Rows.Count = 1
            OuvrirDataSet("select dcrea_bs,prets.id_elem,prets.etat,num_pr,id_affaire,priorite,ddprdem,drprdem" &
                             ",prets.objet,des_elem,prets.idinterv,id_util" &
                             " from prets,elements where prets.id_elem=elements.id_elem and dcrea_bs>=" & strReqBs & " order by dcrea_bs,prets.id_elem", rsPrets)

            For iCount = 0 To rsPrets.Tables(0).Rows.Count - 1
                ' The state code in column 2 is turned into its localised label. The label shown
                ' for each code comes from a different string than the check box of the same
                ' state.
                Select Case rsPrets.Tables(0).Rows(iCount).Item(2)
                    Case 0
                        strLibEtat = LireChaine(455) ' "0=En demande"
                    Case 1
                        strLibEtat = LireChaine(159) ' "1=En prêt"
                    Case 2
                        strLibEtat = LireChaine(175) ' "2=Annulé"
                    Case 3
                        strLibEtat = LireChaine(173) '"3=Clos"
                End Select
                ' Tab-separated cells fill the grid in this order: 0 is an unchecked selection
                ' box; 1 is the creation date; 2 is id_elem and des_elem; 3 is the state label; 4
                ' is num_pr; 5 is the project; 6 is the priority; 7 and 8 are the two requested
                ' dates; 9 is the name from id_util; 10 is idinterv.
                C1FGPrets.AddItem(False & Chr(9) & AfficheDate(0, rsPrets.Tables(0).Rows(iCount).Item(0)) & Chr(9) & rsPrets.Tables(0).Rows(iCount).Item(1) & " - " & AfficheStr(rsPrets.Tables(0).Rows(iCount).Item(9)) & Chr(9) & strLibEtat & Chr(9) & rsPrets.Tables(0).Rows(iCount).Item(3) & Chr(9) & AfficheStr(rsPrets.Tables(0).Rows(iCount).Item(4)) & Chr(9) & rsPrets.Tables(0).Rows(iCount).Item(5) & Chr(9) & AfficheDate(0, rsPrets.Tables(0).Rows(iCount).Item(6)) & Chr(9) & AfficheDate(0, rsPrets.Tables(0).Rows(iCount).Item(7)) & Chr(9) & LireNomPrenom(rsPrets.Tables(0).Rows(iCount).Item(11)) & Chr(9) & AfficheStr(rsPrets.Tables(0).Rows(iCount).Item(10)))
                ' The objet column and the raw id_elem are written after AddItem, into the cells
                ' of the row that was just added.
                C1FGPrets.Item(C1FGPrets.Rows.Count - 1, 11) = AfficheStr(rsPrets.Tables(0).Rows(iCount).Item(8))
                C1FGPrets.Item(C1FGPrets.Rows.Count - 1, 12) = rsPrets.Tables(0).Rows(iCount).Item(1)
                ' A request (state 0) whose loan date is already past gets only column 7
                ' highlighted. Otherwise, a request or a current loan (state below 2) whose return
                ' date is past gets columns 1 to 11 highlighted.
                If rsPrets.Tables(0).Rows(iCount).Item(6) < Today And rsPrets.Tables(0).Rows(iCount).Item(2) = 0 Then
                    ' Style pour la colonne Date Prêt 
                    rg = C1FGPrets.GetCellRange(C1FGPrets.Rows.Count - 1, 7, C1FGPrets.Rows.Count - 1, 7)
                    rg.Style = PersoStyle
                ElseIf rsPrets.Tables(0).Rows(iCount).Item(7) < Today And rsPrets.Tables(0).Rows(iCount).Item(2) < 2 Then
                    ' Style pour les colonnes 1 à 11
                    rg = C1FGPrets.GetCellRange(C1FGPrets.Rows.Count - 1, 1, C1FGPrets.Rows.Count - 1, 11)
                    rg.Style = PersoStyle
                End If
            Next iCount

            rsPrets.Dispose()
            ' Column widths are computed once, after all rows are in, and then drawing resumes.
            C1FGPrets.AutoSizeCols()
            C1FGPrets.Redraw = True
            If C1FGPrets.Rows.Count > 1 Then
                ' Sélectionne le 1er Prêt et affiche ses lignes et la signature
                C1FGPrets.Row = 1
                RemplirLignesPret()
                If vgSignatures = 1 Then
                    AfficheLaSignature()
                End If
            Else
                ' When the list is empty, the detail grid is reduced to its header so that it does
                ' not show lines from the previous list.
                C1FGLignes.Rows.Count = 1
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' SelGrEquip and vgInutilisableOK are set before the shared selection dialog opens. The filter
    ''' changes only when the dialog reports RetourValide.
    ''' </summary>
    Private Sub CmdFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFiltre.Click
        SelGrEquip = 3
        vgInutilisableOK = True
        vgFrmRechDesti.ShowDialog()

        If RetourValide = True Then
            'Type de sélection
            vlTypeElem = TypeSelEquip
            Select Case vlTypeElem
                Case 0  'ELEMENT
                    ' Element and assembly both filter on the element id and display it with its
                    ' label.
                    strFiltreEmprunteur = vgIdElem
                    TxtFiltreVisible.Text = vgIdElem & " - " & vgLibElem
                Case 1  'ENSEMBLE
                    strFiltreEmprunteur = vgIdElem
                    TxtFiltreVisible.Text = vgIdElem & " - " & vgLibElem
                Case 2  'GROUPE
                    ' For group and family, strFiltreEmprunteur only records the choice, because
                    ' the query reads the global group and family ids.
                    strFiltreEmprunteur = vgIdGroupeEquip
                    TxtFiltreVisible.Text = strTabVocab(5) & " : " & vgIdGroupeEquip
                Case 3  'FAMILLE
                    strFiltreEmprunteur = vgIdFamilleEquip
                    TxtFiltreVisible.Text = strTabVocab(4) & " : " & vgIdFamilleEquip
                Case 4  'TOUS
                    strFiltreEmprunteur = "*"
                    TxtFiltreVisible.Text = "*"
            End Select
            ' The list reloads only if the new filter text differs from strReqEnCours.
            AfficheListePrets()
        End If
    End Sub

    Private Sub FrmGestionBS_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Errors while resizing are ignored, so that any size a control rejects leaves the layout
        ' as it was.
        On Error Resume Next
        C1FGPrets.Width = ClientSize.Width - C1FGPrets.Left
        FraDetail.Left = C1FGPrets.Left
        FraDetail.Width = C1FGPrets.Width
        C1FGLignes.Width = FraDetail.Width - C1FGLignes.Left - 2
        ' While voucher lines are shown, the list grid stops above FraDetail and the frame is
        ' docked under it. Otherwise, the list takes the full client height.
        If bLignesVisible = True Then
            C1FGPrets.Height = ClientSize.Height - FraDetail.Height - C1FGPrets.Top
            FraDetail.Top = C1FGPrets.Top + C1FGPrets.Height
        Else
            C1FGPrets.Height = ClientSize.Height - C1FGPrets.Top
        End If
    End Sub

    ''' <summary>
    ''' Returns the state code of the voucher that matches both the element and the voucher number.
    ''' It reads the first row without checking the row count, so an unknown pair raises an error.
    ''' </summary>
    Private Function LireEtatPret(ByVal strElem As String, ByVal strBS As String) As Short
        Dim rsPrets As DataSet
        OuvrirDataSet("select etat from prets where id_elem=" & FcStr(strElem) & " and num_pr=" & FcStr(strBS), rsPrets)
        LireEtatPret = rsPrets.Tables(0).Rows(0).Item(0)
        rsPrets.Dispose()
    End Function
    ' Fonction Compte le nombre de cases cochées dans la grille  C1FGPrets
    Private Function CompteSelection() As Short
        Dim iLig As Short
        Dim iCount As Short

        iCount = 0
        ' Counting starts at row 1 to skip the header. Column 0 holds the selection box that
        ' AfficheListePrets creates as False for each voucher.
        For iLig = 1 To C1FGPrets.Rows.Count - 1
            If C1FGPrets.Item(iLig, 0) = True Then iCount = iCount + 1
        Next iLig
        Return iCount
    End Function
End Class
