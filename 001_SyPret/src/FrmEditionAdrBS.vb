' Records a part leaving a stock address for a loan line, or edits the date and quantity of an
' existing address movement, depending on vgActionLignePret when the form loads and validates. In
' the first mode, the load step fills C1FGSorties with the available stock per store and address
' through RemplirDispo. In edit mode, the original quantity and date are read from the Tag of
' TxtLigne0 and TxtLigne1. CmdVa_Click checks the entries, writes the stock movement and the
' lignes_prets update inside a transaction on vgConnexion, then sets RetourValide to True and
' closes; CmdVa1 sets RetourValide to False and closes.
Partial Friend Class FrmEditionAdrBS
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' This field is not assigned in this form; whatever it holds at validation is passed unchanged
    ''' to each SortirPieceMagAdr call.
    ''' </summary>
    Public strObjetLigneBS As String

    Private Sub CmdVa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVa0.Click
        '****************************
        '* VALIDATION DES SAISIES
        '****************************
        Dim DsUnique As DataSet
        Dim DsPretMvt As DataSet
        Dim strNumConfig As String
        Dim sngDiffQte As Single
        Dim sngLigne0 As Single
        Dim sngQteInit As Single
        Dim IdxUnique As Short


        ' Any error before a transaction starts jumps to NoOk, which shows message 11 and leaves
        ' the form open; a non-numeric TxtLigne0 on the next line fails there too.
        On Error GoTo NoOk
        sngLigne0 = TxtLigne0.Text
        ' Zero passes this check; the first mode rejects it just below, while in edit mode zero
        ' means the whole quantity goes back.
        If TesterNumerique_TxtBox(TxtLigne0) And IsDate(TxtLigne1.Text) And (sngLigne0 >= 0) Then
            If vgActionLignePret = 0 Then 'Validation sortie de piece d'une adresse de bon de sortie
                If CSng(TxtLigne0.Text) <= 0 Then
                    Beep()
                    Obj_Res_SYP.Message(11, "")
                    Exit Sub
                End If
                ' The text is converted implicitly for the comparison, so a date later than today
                ' is refused with message 239.
                If TxtLigne1.Text > Today Then
                    Obj_Res_SYP.Message(239, "")
                    Exit Sub
                End If
                'Test des quantites
                If C1FGSorties.Row > 0 Then
                    If CSng(C1FGSorties.Item(C1FGSorties.Row, 0)) < CSng(TxtLigne0.Text) Then
                        Obj_Res_SYP.Message(238, "")
                        Exit Sub
                    End If
                Else
                    Obj_Res_SYP.Message(237, "")
                    Exit Sub
                End If
                vgDateDepMvt = TxtLigne1.Text
                'traitement des uniques
                OuvrirDataSet("select unicite from pieces where id_piece=" & FcStr(vgIdPiece), DsUnique)
                ' When unicite is 1, units are tracked one by one, so only a quantity of exactly 1
                ' is accepted.
                If DsUnique.Tables(0).Rows(0).Item(0) = 1 Then
                    DsUnique.Dispose()
                    If sngLigne0 <> 1 Then
                        Obj_Res_SYP.Message(618, "")
                        Exit Sub
                    End If
                    vgQteUniques = CShort(sngLigne0)
                    OuvrirDataSet("select numserie,numconfig,dr_pr_dem from lignes_prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret), DsPretMvt)
                    ' dr_pr_dem is the planned return date; pctrempret is later computed as the
                    ' number of days from departure to it, e.g. departure on the 3rd and return on
                    ' the 10th gives 7.
                    vgDateRetMvt = DsPretMvt.Tables(0).Rows(0).Item(2)
                    ' If the loan line already carries a serial number, that unit is moved
                    ' directly, provided RetourneEtat_U returns 0; otherwise the user picks a unit
                    ' in FrmChoixUniques.
                    If Not IsDBNull(DsPretMvt.Tables(0).Rows(0).Item(0)) Then
                        If RetourneEtat_U(vgIdPiece, DsPretMvt.Tables(0).Rows(0).Item(0)) = 0 Then
                            If Not IsDBNull(DsPretMvt.Tables(0).Rows(0).Item(1)) Then strNumConfig = DsPretMvt.Tables(0).Rows(0).Item(1) Else strNumConfig = ""
                            vgTransaction = vgConnexion.BeginTransaction()
                            ' From here on errors go to NoOk2, which rolls back before showing the
                            ' message.
                            On Error GoTo NoOk2
                            'TG_ADRBS_Mvt
                            SortirPieceMagAdr(vgIdPiece, 1, vgNLPret, C1FGSorties.Item(C1FGSorties.Row, 1), C1FGSorties.Item(C1FGSorties.Row, 2), strObjetLigneBS, CDate(TxtLigne1.Text), vgIdElem, DsPretMvt.Tables(0).Rows(0).Item(0), strNumConfig)
                            ' For a single unit, qs_pr is raised by 1 and etat set to 1 in the
                            ' same transaction as the movement.
                            ExecuteSQL("update lignes_prets set qs_pr=qs_pr+1,etat=1,ddate=" & FcDate(1, vgDateDepMvt) & ",dd_pr_reel=" & FcDate(1, vgDateDepMvt) & ",pctrempret=" & FcNum(DateDiff(Microsoft.VisualBasic.DateInterval.Day, vgDateDepMvt, vgDateRetMvt)) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret))
                            vgTransaction.Commit()
                        Else
                            Obj_Res_SYP.Message(621, "")
                            DsPretMvt.Dispose()
                            Exit Sub
                        End If
                        DsPretMvt.Dispose()
                    Else
                        vgEtatUniquesChoisis = 1
                        vgControleDateMvtUnique = 1
                        DsPretMvt.Dispose()
                        Dim FrmChx As New FrmChoixUniques
                        FrmChx.Prechargement()
                        ' Caps the quantity at the number of unit rows, which is the grid count
                        ' minus the header, and shows the cap in LblStock; e.g. 3 grid rows gives
                        ' 2.
                        If vgQteUniques > FrmChx.C1FGUniques.Rows.Count - 1 Then
                            vgQteUniques = FrmChx.C1FGUniques.Rows.Count - 1
                            FrmChx.LblStock.Text = LireChaine(614) & CStr(vgQteUniques)
                        End If
                        FrmChx.ShowDialog()
                        ' RetourValide is shared with the chooser; leaving it with Escape keeps it
                        ' False, and nothing is written.
                        If RetourValide Then 'on est pas sorti du choix des uniques sur la touche Echap
                            IdxUnique = 1
                            ' Takes the first checked row, scanning from row 1; this expects at
                            ' least one checked row whenever the chooser returns valid.
                            Do While FrmChx.C1FGUniques.Item(IdxUnique, 0) <> True
                                IdxUnique += 1
                            Loop
                            ' The chosen unit's coutpret becomes the loan line's cout in the
                            ' update below.
                            OuvrirDataSet("select coutpret from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(FrmChx.C1FGUniques.Item(IdxUnique, 1)), DsUnique)
                            vgTransaction = vgConnexion.BeginTransaction()
                            On Error GoTo NoOk2
                            'TG_ADRBS_Mvt
                            SortirPieceMagAdr(vgIdPiece, 1, vgNLPret, C1FGSorties.Item(C1FGSorties.Row, 1), C1FGSorties.Item(C1FGSorties.Row, 2), strObjetLigneBS, vgDateDepMvt, vgIdElem, FrmChx.C1FGUniques.Item(IdxUnique, 1), FrmChx.C1FGUniques.Item(IdxUnique, 2))
                            ' Besides the quantity and dates, this stores the chosen serial, its
                            ' config and the id_etat_av from column 7 of the chooser grid.
                            ExecuteSQL("update lignes_prets set qs_pr=qs_pr+1,etat=1,ddate=" & FcDate(1, vgDateDepMvt) & ",dd_pr_reel=" & FcDate(1, vgDateDepMvt) & ",cout=" & FcNum(DsUnique.Tables(0).Rows(0).Item(0)) & ",pctrempret=" & FcNum(DateDiff(Microsoft.VisualBasic.DateInterval.Day, vgDateDepMvt, vgDateRetMvt)) & ",numserie=" & FcStr(FrmChx.C1FGUniques.Item(IdxUnique, 1)) & ",numconfig=" & FcStr(FrmChx.C1FGUniques.Item(IdxUnique, 2)) & ",id_etat_av=" & FcStr(FrmChx.C1FGUniques.Item(IdxUnique, 7)) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret)
                            vgTransaction.Commit()
                            DsUnique.Dispose()
                            IdxUnique = IdxUnique + 1
                            FrmChx.Dispose()
                        Else
                            FrmChx.Dispose()
                            Exit Sub
                        End If
                    End If
                Else 'traitement des consommables
                    DsUnique.Dispose()
                    ' For consumables, only the planned return date is needed, and the whole
                    ' quantity entered goes out in one movement, with no serial or config.
                    OuvrirDataSet("select dr_pr_dem from lignes_prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret), DsUnique)
                    vgDateRetMvt = DsUnique.Tables(0).Rows(0).Item(0)
                    DsUnique.Dispose()
                    vgTransaction = vgConnexion.BeginTransaction()
                    On Error GoTo NoOk2
                    'TG_ADRBS_Mvt
                    SortirPieceMagAdr(vgIdPiece, sngLigne0, vgNLPret, C1FGSorties.Item(C1FGSorties.Row, 1), C1FGSorties.Item(C1FGSorties.Row, 2), strObjetLigneBS, vgDateDepMvt, vgIdElem, "", "")
                    ExecuteSQL("update lignes_prets set qs_pr=qs_pr+" & FcNum(sngLigne0) & ",etat=1,ddate=" & FcDate(1, vgDateDepMvt) & ",dd_pr_reel=" & FcDate(1, vgDateDepMvt) & ",pctrempret=" & FcNum(DateDiff(Microsoft.VisualBasic.DateInterval.Day, vgDateDepMvt, vgDateRetMvt)) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret))
                    vgTransaction.Commit()
                End If
            Else  'Edition de mvt adresse
                ' The Tags hold the original quantity and date, so each field is compared with its
                ' starting value.
                sngQteInit = TxtLigne0.Tag
                If TxtLigne1.Text <> TxtLigne1.Tag Then 'mise a jour des dates
                    ExecuteSQL("update adr_bs set d_sort=" & FcDate(1, TxtLigne1.Text) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret) & " and id_mag=" & FcStr(TxtMag0.Text) & " and id_adr=" & FcStr(TxtMag1.Text))
                    ' The adr_bs date changes whenever the date changes, but the loan line's dates
                    ' follow only if the new date is later or the quantity is unchanged.
                    If CDate(TxtLigne1.Text) > CDate(TxtLigne1.Tag) Or sngLigne0 = sngQteInit Then
                        ExecuteSQL("update lignes_prets set ddate=" & FcDate(1, TxtLigne1.Text) & ",dd_pr_reel=" & FcDate(1, TxtLigne1.Text) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret))
                    End If
                End If
                If sngLigne0 <> sngQteInit Then
                    ' E.g. an original 4 changed to 6 gives +2 to take out, while changing it to 1
                    ' gives -3 to return.
                    sngDiffQte = sngLigne0 - sngQteInit
                    If sngDiffQte > 0 Then 'Sortie
                        'controle de la qte a sortir de l'adresse
                        OuvrirDataSet("select qte_stockee from stock where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(TxtMag0.Text) & " and id_adr=" & FcStr(TxtMag1.Text), DsUnique)
                        If DsUnique.Tables(0).Rows.Count > 0 Then
                            If DsUnique.Tables(0).Rows(0).Item(0) >= sngDiffQte Then
                                DsUnique.Dispose()
                                vgTransaction = vgConnexion.BeginTransaction()
                                On Error GoTo NoOk2
                                'TG_ADRBS_Mvt
                                SortirPieceMagAdr(vgIdPiece, sngDiffQte, vgNLPret, TxtMag0.Text, TxtMag1.Text, strObjetLigneBS, CDate(TxtLigne1.Text), vgIdElem, "", "")
                                ExecuteSQL("update lignes_prets set etat=1,qs_pr=qs_pr+" & FcNum(sngDiffQte) & ",ddate=" & FcDate(1, TxtLigne1.Text) & ",dd_pr_reel=" & FcDate(1, TxtLigne1.Text) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret))
                                vgTransaction.Commit()
                            Else
                                DsUnique.Dispose()
                                Obj_Res_SYP.Message(238, "")
                                Exit Sub
                            End If
                        Else
                            DsUnique.Dispose()
                            Obj_Res_SYP.Message(238, "")
                            Exit Sub
                        End If
                    Else 'Retour
                        ' The return quantity is passed as a positive number; if RetourStockAdrBS
                        ' returns False, nothing more is written, yet the form still closes with
                        ' RetourValide set to True.
                        If RetourStockAdrBS(sngDiffQte * -1, TxtMag0.Text, TxtMag1.Text) Then
                            vgTransaction = vgConnexion.BeginTransaction()
                            On Error GoTo NoOk2
                            ' A new quantity of zero removes the address movement row instead of
                            ' storing zero.
                            If sngLigne0 = 0 Then
                                ExecuteSQL("delete from adr_bs where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret) & " and id_mag = " & FcStr(TxtMag0.Text) & " and id_adr=" & FcStr(TxtMag1.Text))
                            Else
                                ExecuteSQL("update adr_bs set qte_sort=" & FcNum(TxtLigne0.Text) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret) & " and id_mag=" & FcStr(TxtMag0.Text) & " and id_adr=" & FcStr(TxtMag1.Text))
                            End If
                            ' sngDiffQte is negative here, so qs_pr goes down by the returned
                            ' quantity.
                            ExecuteSQL("update lignes_prets set qs_pr=qs_pr+" & FcNum(sngDiffQte) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret))
                            vgTransaction.Commit()
                            ' After the commit, the remaining quantity is read back; if none is
                            ' still out, the line goes back to etat 0 and ModifEtatPret runs, both
                            ' outside the transaction.
                            OuvrirDataSet("select qs_pr from lignes_prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret), DsUnique)
                            If DsUnique.Tables(0).Rows(0).Item(0) = 0 Then
                                ExecuteSQL("update lignes_prets set etat=0 where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret))
                                ModifEtatPret(vgIdElem)
                            End If
                            DsUnique.Dispose()
                        End If
                    End If
                End If 'maj quantites
            End If
        Else
            Obj_Res_SYP.Message(236, "")
            Exit Sub
        End If
        RetourValide = True
        Me.Close()
        Exit Sub
' NoOk2 is only targeted after BeginTransaction; it rolls back, then falls through to the message
' at NoOk.
NoOk2:
        vgTransaction.Rollback()
NoOk:
        Obj_Res_SYP.Message(11, "")
    End Sub

    ''' <summary>
    ''' In the first mode, the date is prefilled with today, the edit frame is hidden and the stock
    ''' grid is shown; in edit mode only the labels and title change.
    ''' </summary>
    Private Sub FrmEditionAdrBS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Obj_Res_SYP.InitBouton(CmdVa0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVa1, 3, 0, 0)
        LblLigne1.Text = LireChaine(177)
        LblLigne2.Text = LireChaine(192)
        If vgActionLignePret = 0 Then
            Me.Text = LireChaine(233) 'Choix d'adresse pour le mvt
            'saisie de la date de sortie de piece d'un bon de sortie
            TxtLigne1.Text = AfficheDate(0, Today)
            FraModif.Visible = False
            LblLigne0.Visible = False
            C1FGSorties.Visible = True
            C1FGSorties.Cols(0).Caption = LireChaine(116)
            C1FGSorties.Cols(1).Caption = strTabVocab(2)
            C1FGSorties.Cols(2).Caption = strTabVocab(3)
            ' Column captions are set before Init_C1FG and RemplirDispo fill the grid.
            Init_C1FG(C1FGSorties, 1)
            RemplirDispo()
        Else
            'Modification d'un mvt sur l'adresse d'un bon de sortie
            LblLigne0.Text = strTabVocab(2)
            Me.Text = LireChaine(234) 'Modification de mvt d'adresse de bs
        End If
    End Sub
    ''' <summary>
    ''' Lists each store and address holding the part, ordered by store then address; with no stock,
    ''' only the header row stays and validation is disabled.
    ''' </summary>
    Private Sub RemplirDispo()
        Dim DsDispo As DataSet
        'remplissage du choix des disponibles
        OuvrirDataSet("select qte_stockee,id_mag,id_adr from stock where id_piece=" & FcStr(vgIdPiece) & " order by id_mag,id_adr", DsDispo)
        If DsDispo.Tables(0).Rows.Count = 0 Then
            C1FGSorties.Rows.Count = 1
            CmdVa0.Enabled = False
        Else
            ' The columns are the quantity, store and address, in the order used by CmdVa_Click's
            ' Item(Row, 0..2) reads.
            RemplirC1FG_DS(C1FGSorties, DsDispo, 1, 0, 3, (New Short() {0, 1, 2}), (New Char() {"S"c, "T"c, "T"c}), True)
        End If
        DsDispo.Dispose()
        ' Two rows means the header plus a single location, which is then selected so the user can
        ' validate at once.
        If C1FGSorties.Rows.Count = 2 Then C1FGSorties.Row = 1
    End Sub
    ''' <summary>
    ''' Date entry behaviour for TxtLigne1 is delegated to shared helpers for change, double-click
    ''' and leave.
    ''' </summary>
    Private Sub Txtligne_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLigne1.TextChanged
        ChangeChampDate(TxtLigne1)
    End Sub

    Private Sub Txtligne_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLigne1.DoubleClick
        DoubleClicChampDate(TxtLigne1)
    End Sub
    Private Sub Txtligne_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtLigne1.Leave
        QuitteChampDate(TxtLigne1)
    End Sub
    ''' <summary>
    ''' Cancels without writing anything; the caller sees RetourValide as False.
    ''' </summary>
    Private Sub CmdVa1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVa1.Click
        RetourValide = False
        Me.Close()
    End Sub
End Class
