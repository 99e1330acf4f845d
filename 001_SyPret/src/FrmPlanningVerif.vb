' Shows the units whose periodic verification is active and has a frequency, ordered by next
' verification date, and lets the user edit, print or follow up on them. AffichePlanning turns the
' filter controls (referent, provider, family group, optional date cutoff) into extra SQL
' conditions and rebuilds the grid. The filter controls' events call it again, so the grid
' reflects the current filters. Editing opens FrmEditionLigne filled from the grid row and a
' second query, writes one update, then patches the grid row in place. Printing rebuilds the same
' filters in the report's formula syntax, so both filter builders must be changed together.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class FrmPlanningVerif

    ''' <summary>
    ''' Sets captions, combos and grid headers before the first AffichePlanning call, because that
    ''' call fills columns by position and reads the filter controls.
    ''' </summary>
    Private Sub FrmPlanningVerif_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Text = LireChaine(677)

        ' In TxtFam0, "*" means no family filter, "" means units whose piece has no group, and any
        ' other value is a group id. Both AffichePlanning and the print filter use this rule.
        TxtFam0.Text = "*"

        ChkDate.Text = LireChaine(690)

        'Le ToolStrip des pieces
		Obj_Res_SYP.InitToolStrip(TlbPieces, 3, New Short() {0, 2, 4}, New Short() {12, 26, 27}, New Short() {554, 21, 22})

        'Le ToolStrip des fonctions
		Obj_Res_SYP.InitToolStrip(TlbFonctions, 1, New Short() {0}, New Short() {39}, New Short() {213})

        'le combo des referents
        RemplirC1Combo(C1Cbo_Referent, LireChaine(511), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "where present=1", "idinterv", False, True, False, False)

        'le combo des prestataires
        RemplirC1Combo(C1Cbo_Prestataire, LireChaine(360), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where presta=1", "id_tiers", False, True, False, False)

        ' Grid column layout used by AffichePlanning and the edit handler: 0 piece id, 2 serial
        ' number, 3 configuration, 4 state label, 5 id_etat, 6 referent id, 7 acquisition date, 8
        ' datcq, 9 next verification, 10 frequency id, 11 remark, 12 tiers id, 13 id_mag, 14
        ' id_adr.
        C1FGPieces.Cols(0).Caption = strTabVocab(11)
        C1FGPieces.Cols(1).Caption = LireChaine(29)
        C1FGPieces.Cols(2).Caption = strTabVocab(12)
        C1FGPieces.Cols(3).Caption = strTabVocab(13)
        C1FGPieces.Cols(4).Caption = LireChaine(226)
        C1FGPieces.Cols(5).Caption = LireChaine(33)
        C1FGPieces.Cols(6).Caption = LireChaine(511)
        C1FGPieces.Cols(7).Caption = LireChaine(681)
        C1FGPieces.Cols(8).Caption = LireChaine(876)
        C1FGPieces.Cols(9).Caption = LireChaine(877)
        C1FGPieces.Cols(10).Caption = LireChaine(172)
        C1FGPieces.Cols(11).Caption = LireChaine(31)
        C1FGPieces.Cols(12).Caption = LireChaine(880)
        C1FGPieces.Cols(13).Caption = strTabVocab(2)
        C1FGPieces.Cols(14).Caption = strTabVocab(3)

        'init C1Flexgrid
        Init_C1FG(C1FGPieces, 2)

        'Affichage du planning par defaut pour aujourd'hui
        TxtDate.Text = AfficheDate(0, Today)
        ' TxtDate must be set first, because the date condition reads it whenever ChkDate is
        ' checked.
        AffichePlanning()

        ' Stretches the form across the primary screen width, which raises Resize to lay out the
        ' grid and toolbar.
        Me.Left = 0
        Me.Width = Screen.PrimaryScreen.Bounds.Width

    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid from one query. Each filter adds a fragment that starts with " and
    ''' ", so the fragments can be joined in any order after the fixed where clause. An empty
    ''' strCond lists every active unit.
    ''' </summary>
    Private Sub AffichePlanning()

        Dim StrEtat As String
        Dim strCond As String
        Dim RsAdo As DataSet
        Dim j As Integer
        Dim CellTmp As C1.Win.C1FlexGrid.CellRange

        Cursor.Current = Cursors.WaitCursor

        'Bloque fenetres
        C1FGPieces.Redraw = False

        'Pour avoir les retards en rouge et le fond couleur sable
        Dim StRetVerifRouge As C1.Win.C1FlexGrid.CellStyle = C1FGPieces.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Subtotal1)
        StRetVerifRouge.Name = "RetardVStyle"
        StRetVerifRouge.ForeColor = Color.Red
        StRetVerifRouge.BackColor = Color.Moccasin

        'Le style des cellules obtenues
		Dim CStyle As C1.Win.C1FlexGrid.CellStyle = C1FGPieces.Styles(C1.Win.C1FlexGrid.CellStyleEnum.FirstCustomStyle)
        CStyle.Name = "inutileStyle"
        CStyle.ForeColor = Color.Red
        CStyle.BackColor = Color.LightYellow

        ' A SelectedIndex of 0 or -1 means no referent filter. Otherwise the combo's Text is
        ' quoted with FcStr and compared with uniques.idinterv.
        If C1Cbo_Referent.SelectedIndex > 0 Then
            strCond = " and uniques.idinterv=" & FcStr(C1Cbo_Referent.Text)
        Else
            strCond = ""
        End If

        If C1Cbo_Prestataire.SelectedIndex > 0 Then
            strCond = strCond & " and uniques.id_tiers=" & FcStr(C1Cbo_Prestataire.Text)
        End If

        ' Example: TxtFam0 "G1" with TxtFam1 "*" adds the group condition only. With TxtFam1 "F2"
        ' it adds both the id_grfp and id_fp conditions.
        If TxtFam0.Text = "" Then
            'Les pieces sans famille ni sous famille
            strCond = strCond & " and pieces.id_grfp is null"
        ElseIf TxtFam0.Text <> "*" Then
            If TxtFam1.Text = "*" Then
                'La totalité d'un groupe
                strCond = strCond & " and pieces.id_grfp=" & FcStr(TxtFam0.Text)
            Else
                'Sélection ligne par ligne
                strCond = strCond & " and pieces.id_grfp=" & FcStr(TxtFam0.Text) & " and pieces.id_fp=" & FcStr(TxtFam1.Text)
            End If
        End If

        ' The cutoff is inclusive (<=), so overdue units and units due on the chosen date are both
        ' listed. When the box is unchecked, dates are ignored.
        If ChkDate.Checked Then
            strCond = strCond & " and dprochverif <=" & FcDate(1, TxtDate.Text)
        End If

        'la requete
        OuvrirDataSet("select uniques.id_piece,des_piece,num_serie,configuration,etat_u,id_etat,datcq," & "dprochverif,uniques.id_freq,remunique,etatutil,uniques.id_tiers,id_mag,id_adr,uniques.idinterv,dateacq" & " from pieces,uniques" & " where pieces.id_piece=uniques.id_piece" & " and verifactive=1 and uniques.id_freq is not null " & strCond & " order by dprochverif asc", RsAdo)

        'Initialisation de la grille
        C1FGPieces.Rows.Count = 1

        If RsAdo.Tables(0).Rows.Count > 0 Then
            For j = 0 To RsAdo.Tables(0).Rows.Count - 1
                'Etat
                Select Case RsAdo.Tables(0).Rows(j)(4)
                    Case 0
                        StrEtat = vgStrEtatDispo
                    Case 1
                        StrEtat = vgstrEtatEnPret
                    Case 2
                        StrEtat = vgstrEtatEnRepa
                    Case 3
                        StrEtat = vgstrEtatEnVerif
                End Select
                ' The row is a tab-separated string in column order. The double vbTab leaves
                ' column 11 empty for the remark. Query fields 14, 15, 6, 7 and 8 fill columns 6
                ' to 10, and fields 11, 12 and 13 fill columns 12 to 14.
                C1FGPieces.AddItem(RsAdo.Tables(0).Rows(j)(0) & vbTab & RsAdo.Tables(0).Rows(j)(1) & vbTab & RsAdo.Tables(0).Rows(j)(2) & vbTab & RsAdo.Tables(0).Rows(j)(3) & vbTab & StrEtat & vbTab & RsAdo.Tables(0).Rows(j)(5) & vbTab & RsAdo.Tables(0).Rows(j)(14) & vbTab & AfficheDate(0, RsAdo.Tables(0).Rows(j)(15)) & vbTab & AfficheDate(0, RsAdo.Tables(0).Rows(j)(6)) & vbTab & AfficheDate(0, RsAdo.Tables(0).Rows(j)(7)) & vbTab & RsAdo.Tables(0).Rows(j)(8) & vbTab & vbTab & RsAdo.Tables(0).Rows(j)(11) & vbTab & RsAdo.Tables(0).Rows(j)(12) & vbTab & RsAdo.Tables(0).Rows(j)(13))
                'Remarque
                C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 11) = AfficheStr(RsAdo.Tables(0).Rows(j)(9))

                'Si piece en location
                If RsAdo.Tables(0).Rows(j)(10) = 0 Then
                    CellTmp = C1FGPieces.GetCellRange(C1FGPieces.Rows.Count - 1, 0, C1FGPieces.Rows.Count - 1, 7)
                    CellTmp.Style = CStyle
                End If

                ' The comparison is strict: a unit due yesterday turns columns 8 to 10 red on
                ' moccasin, while one due today keeps the default style.
                If IsDate(RsAdo.Tables(0).Rows(j)(7)) Then
                    If RsAdo.Tables(0).Rows(j)(7) < Today Then
                        CellTmp = C1FGPieces.GetCellRange(C1FGPieces.Rows.Count - 1, 8, C1FGPieces.Rows.Count - 1, 10)
                        CellTmp.Style = StRetVerifRouge
                    End If
                End If
            Next
        End If
        RsAdo.Dispose()

        'Dimensionnement  auto des colonnes de C1FGPieces
        C1FGPieces.AutoSizeCols()

        'debloque fenetre
        C1FGPieces.Redraw = True

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Edits the selected unit through FrmEditionLigne. If the dialog returns valid, it writes one
    ''' update on uniques keyed by piece id and the old serial number, then copies the new values
    ''' back into the grid row without re-querying.
    ''' </summary>
    Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click

        Dim button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)

        Dim RsAdo As DataSet
        Dim StIdEtU As String
        Dim StIdMag As String
        Dim StIdAdr As String
        Dim StIdFreq As String
        Dim vsIdEtUtil As Short
        Dim vsVerifActive As Short
        Dim StIdTiers As String
        Dim StIdInterv As String
        Dim VarLoc As Short
        Dim frmPiece As FrmEditionLigne

        'Modification d'une piece
        If C1FGPieces.Row > 0 Then

            'Si l'unique n'est pas disponible
            If RetourneEtat_U(C1FGPieces.Item(C1FGPieces.Row, 0), C1FGPieces.Item(C1FGPieces.Row, 2)) <> 0 Then
                If Not Obj_Res_SYP.Dialogue(895, 896, "", "", "", "") Then Exit Sub
            End If

            ' These globals are set before the edit form is created and PreChargement is called.
            vgTypeChoixG = 7
            vgIdPiece = C1FGPieces.Item(C1FGPieces.Row, 0)

            'Chargement dans FrmEdtion de l'id et du Nom du Tiers et de la Piece
            frmPiece = New FrmEditionLigne
            frmPiece.PreChargement()

            'gestion des NS
            frmPiece.iGestionNS = 1
            frmPiece.strNS = C1FGPieces.Item(C1FGPieces.Row, 2)

            frmPiece.TxtPU0.Text = C1FGPieces.Item(C1FGPieces.Row, 2)
            frmPiece.TxtPU1.Text = C1FGPieces.Item(C1FGPieces.Row, 3)

            frmPiece.TxtPU2.Text = C1FGPieces.Item(C1FGPieces.Row, 13)
            frmPiece.TxtPU3.Text = C1FGPieces.Item(C1FGPieces.Row, 14)

            'FK0
            If C1FGPieces.Item(C1FGPieces.Row, 5) <> "" Then
                frmPiece.CboFK0.Text = C1FGPieces.Item(C1FGPieces.Row, 5)
            End If
            'Referent
            If C1FGPieces.Item(C1FGPieces.Row, 6) <> "" Then
                frmPiece.C1Cbo_Referent.Text = C1FGPieces.Item(C1FGPieces.Row, 6)
            End If
            ' GetDataDisplay returns the formatted text shown in the date columns, not the raw
            ' cell value.
            frmPiece.TxtPU4.Text = C1FGPieces.GetDataDisplay(C1FGPieces.Row, 7)
            frmPiece.TxtPU7.Text = C1FGPieces.GetDataDisplay(C1FGPieces.Row, 8)
            frmPiece.TxtPU8.Text = C1FGPieces.GetDataDisplay(C1FGPieces.Row, 9)
            ' A non-empty next verification date is what ticks the verification box in the form.
            If frmPiece.TxtPU8.Text <> "" Then
                frmPiece.chkVerif.Checked = True
            End If

            If C1FGPieces.Item(C1FGPieces.Row, 10) <> "" Then
                frmPiece.CboFreq.Text = C1FGPieces.Item(C1FGPieces.Row, 10)
            End If

            If C1FGPieces.Item(C1FGPieces.Row, 12) <> "" Then
                frmPiece.C1Cbo_Tiers.Text = C1FGPieces.Item(C1FGPieces.Row, 12)
            End If
            frmPiece.TxtPU9.Text = C1FGPieces.Item(C1FGPieces.Row, 11)

            ' Gets values not held in the grid. Rows(0) is read without a count check, so the
            ' piece id and serial pair taken from the grid must still exist in uniques.
            OuvrirDataSet("select coutpret,prixha,enlocation,dretloca,etat_u" & " from uniques" & " where id_piece=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 0)) & " and num_serie=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 2)), RsAdo)
            If Not IsDBNull(RsAdo.Tables(0).Rows(0)(0)) Then
                frmPiece.TxtPU6.Text = RsAdo.Tables(0).Rows(0)(0)
            End If

            If Not IsDBNull(RsAdo.Tables(0).Rows(0)(1)) Then
                frmPiece.TxtPU5.Text = RsAdo.Tables(0).Rows(0)(1)
            End If

            ' A unit whose stored etat_u is not 0 cannot have its serial number changed.
            If RsAdo.Tables(0).Rows(0)(4) <> 0 Then
                'Ne peut pas modifier le Numserie de la piece
                frmPiece.TxtPU0.Enabled = False
            End If

            ' Only enlocation = 1 counts as rented and fills the return date. Any other value
            ' clears both fields.
            If RsAdo.Tables(0).Rows(0)(2) = 1 Then
                frmPiece.chkLoc.Checked = True
                frmPiece.TxtPU10.Text = AfficheDate(0, RsAdo.Tables(0).Rows(0)(3))
            Else
                frmPiece.chkLoc.Checked = False
                frmPiece.TxtPU10.Text = ""
            End If

            RsAdo.Dispose()

            ' Modal. RetourValide is a global that is read after the dialog closes.
            frmPiece.ShowDialog()

            'si le retour est valide
            If RetourValide Then

                'cas CboFK0
                If frmPiece.CboFK0.SelectedIndex = 0 Then
                    StIdEtU = "null"
                    vsIdEtUtil = 1
                Else
                    StIdEtU = FcStr(frmPiece.CboFK0.Text)
                    vsIdEtUtil = LireUtile(StIdEtU)
                End If

                'cas magasin et valise
                If frmPiece.TxtPU2.Text = "" Then
                    StIdMag = "null"
                    StIdAdr = "null"
                Else
                    StIdMag = FcStr(frmPiece.TxtPU2.Text)
                    StIdAdr = FcStr(frmPiece.TxtPU3.Text)
                End If


                'le referent
                If frmPiece.C1Cbo_Referent.SelectedIndex > 0 Then
                    StIdInterv = FcStr(frmPiece.C1Cbo_Referent.Text)
                Else
                    StIdInterv = "null"
                End If

                ' When vgGestVerif is false, the verification fields are forced off: the date is
                ' cleared, frequency and tiers become null and verifactive becomes 0. The row then
                ' no longer matches the query, but it stays in the grid until the next
                ' AffichePlanning.
                If vgGestVerif Then ' partie verif et pieces pretes

                    If frmPiece.chkVerif.Checked Then
                        vsVerifActive = 1
                    Else
                        vsVerifActive = 0
                    End If

                    'groupe verification
                    If frmPiece.CboFreq.SelectedIndex = 0 Then
                        StIdFreq = "null"
                    Else
                        StIdFreq = FcStr(frmPiece.CboFreq.Text)
                    End If

                    'cas C1Cbo_Tiers
                    If frmPiece.C1Cbo_Tiers.SelectedIndex > 0 Then
                        StIdTiers = FcStr(frmPiece.C1Cbo_Tiers.Text)
                    Else
                        StIdTiers = "null"
                    End If

                Else
                    frmPiece.TxtPU8.Text = ""
                    StIdFreq = "null"
                    StIdTiers = "null"
                    vsVerifActive = 0
                End If

                If frmPiece.chkLoc.Checked Then
                    VarLoc = 1
                Else
                    VarLoc = 0
                End If


                ' From here on, a failure jumps to Err_Modif_Piece, which shows message 609 and
                ' skips the grid update.
                On Error GoTo Err_Modif_Piece

                ' The where clause uses the old serial number still in grid column 2. This works
                ' because the grid is only overwritten after the update, so renaming a serial
                ' number still finds its row.
                ExecuteSQL("update uniques" & " set num_serie=" & FcStr(frmPiece.TxtPU0.Text) & ",id_etat=" & StIdEtU & ",id_mag=" & StIdMag & ",id_adr=" & StIdAdr & ",configuration=" & FcStr(frmPiece.TxtPU1.Text) & ",etatutil=" & vsIdEtUtil & ",datcq=" & FcDate(1, frmPiece.TxtPU7.Text) & ",coutpret=" & FcNum(frmPiece.TxtPU6.Text) & ",dateacq=" & FcDate(1, frmPiece.TxtPU4.Text) & ",prixha=" & FcNum(frmPiece.TxtPU5.Text) & ",remunique=" & FcStr(frmPiece.TxtPU9.Text) & ",id_tiers=" & StIdTiers & ",id_freq=" & StIdFreq & ",verifactive=" & vsVerifActive & ",dprochverif=" & FcDate(1, frmPiece.TxtPU8.Text) & ",idinterv=" & StIdInterv & ",enlocation=" & VarLoc & ",dretloca=" & FcDate(1, frmPiece.TxtPU10.Text) & " where id_piece=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 0)) & " and num_serie=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 2)))

                'Afficher le libelle de certains champs  dans le tableau affiché
                If StIdEtU = "null" Then
                    StIdEtU = ""
                Else
                    StIdEtU = frmPiece.CboFK0.Text
                End If

                If StIdFreq = "null" Then
                    StIdFreq = ""
                Else
                    StIdFreq = frmPiece.CboFreq.Text
                End If

                If StIdTiers = "null" Then
                    StIdTiers = ""
                Else
                    StIdTiers = frmPiece.C1Cbo_Tiers.Text
                End If

                If StIdInterv = "null" Then
                    StIdInterv = ""
                Else
                    StIdInterv = frmPiece.C1Cbo_Referent.Text
                End If


                'On met à jour avec le tableau
                C1FGPieces(C1FGPieces.Row, 2) = frmPiece.TxtPU0.Text
                C1FGPieces(C1FGPieces.Row, 3) = frmPiece.TxtPU1.Text
                C1FGPieces(C1FGPieces.Row, 5) = StIdEtU
                C1FGPieces(C1FGPieces.Row, 6) = StIdInterv
                C1FGPieces(C1FGPieces.Row, 7) = frmPiece.TxtPU4.Text
                C1FGPieces(C1FGPieces.Row, 8) = frmPiece.TxtPU7.Text
                C1FGPieces(C1FGPieces.Row, 10) = StIdFreq
                ' Column 9 shows the next verification date only while verification is active,
                ' like the query, which lists only verifactive = 1.
                If vsVerifActive = 1 Then
                    C1FGPieces(C1FGPieces.Row, 9) = frmPiece.TxtPU8.Text
                Else
                    C1FGPieces(C1FGPieces.Row, 9) = ""
                End If
                C1FGPieces(C1FGPieces.Row, 12) = StIdTiers
                C1FGPieces(C1FGPieces.Row, 11) = frmPiece.TxtPU9.Text

                C1FGPieces(C1FGPieces.Row, 13) = frmPiece.TxtPU2.Text
                C1FGPieces(C1FGPieces.Row, 14) = frmPiece.TxtPU3.Text

                'Dimensionnement  auto des colonnes de C1FGPieces
                C1FGPieces.AutoSizeCols()

            End If
            ' The form is disposed whether the dialog was confirmed or cancelled.
            frmPiece.Dispose()

            ' The flag is set after every edit dialog that was opened, even a cancelled one.
            vgBoolCalcEcrPiece = True

        End If

        ' Keeps normal flow out of the error label below.
        Exit Sub

' Reached only through the On Error set just before the update. The grid row is left unchanged.
Err_Modif_Piece:

        Obj_Res_SYP.Message(609, "")
        frmPiece.Dispose()

    End Sub
    ''' <summary>
    ''' Returns True only when the unit's state is 1 and exactly one lignes_prets row with etat = 1
    ''' matches its piece id and serial number. In that case it also stores that row's element id
    ''' and loan number in vgIdElem and vgNumPret for the next form. Zero or several matching rows
    ''' give False.
    ''' </summary>
    Private Function OnPeutRelancer() As Boolean

        Dim RsAdo As DataSet
        Dim strSql As String

        'Si l'unique est en pret
        If RetourneEtat_U(C1FGPieces.Item(C1FGPieces.Row, 0), C1FGPieces.Item(C1FGPieces.Row, 2)) = 1 Then

            'A-t-on un prêt ?
            strSql = "select id_elem,num_pr from lignes_prets where id_piece=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 0)) & " and numserie=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 2))

            'Vérification État / Le pret
            OuvrirDataSet(strSql & " and etat=1", RsAdo)

            If RsAdo.Tables(0).Rows.Count = 1 Then
                vgIdElem = RsAdo.Tables(0).Rows(0)(0)
                vgNumPret = RsAdo.Tables(0).Rows(0)(1)
                OnPeutRelancer = True
            Else
                OnPeutRelancer = False
            End If

            RsAdo.Dispose()
        Else
            OnPeutRelancer = False
        End If

    End Function

    ''' <summary>
    ''' The button is found by its position in its ToolStrip (0, 2 or 4), the same positions given
    ''' to InitToolStrip in Load.
    ''' </summary>
    Private Sub TlbPieces_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbPieces_Button1.Click, _TlbPieces_Button5.Click, _TlbPieces_Button3.Click

        Dim button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        Dim Indice As Short

        Indice = button.Owner.Items.IndexOf(button)

        'Relancer pour rendre
        If Indice = 0 Then
            ' FrmRelance is opened only after OnPeutRelancer has set vgIdElem and vgNumPret.
            ' Otherwise there is just a beep.
            If OnPeutRelancer() Then
                Dim FrmRelance As New FrmRelance
                FrmRelance.ShowDialog()
                FrmRelance.Dispose()
            Else
                Beep()
            End If

            'Impression le planning
        ElseIf Indice = 2 Then

            'strIdInterv pour recuperer l'id du referent lors de l'impression
            If vgUtilImprime = 1 And C1FGPieces.Rows.Count > 1 Then

                ObjImpression.IdFonction = 9

                ' ParamCourt narrows the report to the selected unit when a data row is selected.
                ' ParamLong repeats AffichePlanning's conditions in report-formula syntax, with
                ' field names in braces and values in double quotes.
                If C1FGPieces.Row > 0 Then
                    ObjImpression.ParamCourt = "({uniques.id_piece} = """ & C1FGPieces.Item(C1FGPieces.Row, 0) & """ and {uniques.num_serie} = """ & C1FGPieces.Item(C1FGPieces.Row, 2) & """)"
                Else
                    ObjImpression.ParamCourt = ""
                End If

				ObjImpression.ParamLong = "{uniques.verifactive} = 1 and not isnull({uniques.id_freq})"

                If C1Cbo_Referent.SelectedIndex > 0 Then
                    ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({uniques.idinterv} = """ & C1Cbo_Referent.Text & """)"
                End If

                If C1Cbo_Prestataire.SelectedIndex > 0 Then
                    ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({uniques.id_tiers} = """ & C1Cbo_Prestataire.Text & """)"
                End If

                ' The same three-way family rule as in AffichePlanning, nested differently: "*"
                ' adds nothing, "" asks for a null group, anything else filters by group and
                ' possibly family.
                If TxtFam0.Text <> "*" Then
                    If TxtFam0.Text = "" Then
                        'Les pieces sans famille ni sous famille
                        ObjImpression.ParamLong = ObjImpression.ParamLong & " and isnull({pieces.id_grfp})"
                    Else
                        If TxtFam1.Text = "*" Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({pieces.id_grfp} = """ & TxtFam0.Text & """)"
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({pieces.id_grfp} = """ & TxtFam0.Text & """ and {pieces.id_fp} = """ & TxtFam1.Text & """)"
                        End If
                    End If
                End If

                If ChkDate.Checked Then
                    ' The date is parsed with CDate and passed to date() as year, month and day
                    ' separated by commas. This is the inclusive cutoff used in the grid query.
                    ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({uniques.dprochverif} <= date(" & VB.Format(CDate(TxtDate.Text), "yyyy,MM,dd") & "))"
                End If

                ObjImpression.Titre = LireChaine(684)
				ObjImpression.Imprime()

            Else
                Beep()
            End If

        ElseIf Indice = 4 Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' A double-click on a data row reuses the edit handler by clicking its toolbar button.
    ''' </summary>
    Private Sub C1FGPieces_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1FGPieces.DoubleClick

        If C1FGPieces.Row > 0 Then
            _TlbFonctions_Button1.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' A right-click puts the piece id, the grid and the form title into globals for the shared
    ''' vgMenuPiece menu, which is then attached to the form.
    ''' </summary>
    Private Sub C1FGPieces_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseDown
        'clic droit
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGPieces.Row > 0 Then

            vgIdPiece_Info = C1FGPieces.Item(C1FGPieces.Row, 0)
            vgC1FGPrGrid = C1FGPieces
            vgTitrePrGrid = Me.Text

            Me.ContextMenuStrip = vgMenuPiece

        End If
    End Sub

    ''' <summary>
    ''' The grid fills the client area to the right edge and leaves room below for TlbFonctions plus
    ''' a 2-pixel gap.
    ''' </summary>
    Private Sub FrmPlanningVerif_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        C1FGPieces.Width = Me.ClientSize.Width - C1FGPieces.Left
        C1FGPieces.Height = Me.ClientSize.Height - C1FGPieces.Top - TlbFonctions.Size.Height - 2

        TlbFonctions.Left = 0
        TlbFonctions.Top = C1FGPieces.Top + C1FGPieces.Height + 2

    End Sub

    ''' <summary>
    ''' Moving focus to the grid makes the combo lose focus, which raises LostFocus and refreshes
    ''' the planning.
    ''' </summary>
    Private Sub C1Cbo_Referent_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Referent.Close
        C1FGPieces.Select()
    End Sub
    ''' <summary>
    ''' The planning is refreshed every time the combo loses focus, even if the selection did not
    ''' change.
    ''' </summary>
    Private Sub C1Cbo_Referent_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Referent.LostFocus
        AffichePlanning()
    End Sub

    Private Sub C1Cbo_Prestataire_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Prestataire.Close
        C1FGPieces.Select()
    End Sub
    Private Sub C1Cbo_Prestataire_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Prestataire.LostFocus
        AffichePlanning()
    End Sub

    ''' <summary>
    ''' NumDElem is set before the chooser is created. The three radio outcomes map to a specific
    ''' group and family from the globals, "*" for all, or "" for units without a group.
    ''' </summary>
    Private Sub CmdGrFam0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdGrFam0.Click

        Dim FrmChoix As FrmChoixDArbo

        NumDElem = 6
        FrmChoix = New FrmChoixDArbo
        FrmChoix.ShowDialog()

        If RetourValide Then
            If FrmChoix.RdbChoix0.Checked Then
                TxtFam0.Text = vgIdGroupe
                TxtFam1.Text = vgIdFamille
            Else
                If FrmChoix.RdbChoix1.Checked Then
                    TxtFam0.Text = "*"
                    TxtFam1.Text = "*"
                Else
                    TxtFam0.Text = ""
                    TxtFam1.Text = ""
                End If
            End If
        End If

		FrmChoix.Dispose()

        'Affichage planning
        If RetourValide Then
            AffichePlanning()
        End If

    End Sub

    Private Sub TxtDate_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDate.DoubleClick
        DoubleClicChampDate(TxtDate)
    End Sub

    ''' <summary>
    ''' An unreadable date is replaced by today with a beep. The grid is refreshed only while the
    ''' date filter is on.
    ''' </summary>
    Private Sub TxtDate1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDate.Leave

        If Not IsDate(TxtDate.Text) Then
            Beep()
            TxtDate.Text = AfficheDate(0, Today)
        End If

        If ChkDate.Checked Then
            AffichePlanning()
        End If

    End Sub

    ''' <summary>
    ''' ChangeChampDate runs on every change. The date is only validated on Leave.
    ''' </summary>
    Private Sub TxtDate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDate.TextChanged
        ChangeChampDate(TxtDate)
    End Sub

    ''' <summary>
    ''' Ticking or unticking the box adds or removes the date cutoff, so the planning is rebuilt.
    ''' </summary>
    Private Sub ChkDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDate.Click
        AffichePlanning()
    End Sub

End Class
