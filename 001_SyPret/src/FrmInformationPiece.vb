''' <summary>
''' Read-only form that shows everything stored about one part, the one whose id is in the shared
''' vgIdPiece_Info. On load it sets localized text for labels, tab titles and grid column captions,
''' then LecturePiece fills the text boxes from the pieces row and the list of required
''' habilitations. LecturePiece then calls AfficheGrilles, which runs one query per grid (uniques,
''' repairs, stock, loans, catalogues, order lines and the last twelve months of movements) and
''' fills each grid. intUnique is set by LecturePiece and read by AfficheGrilles to decide whether
''' the uniques and repairs grids are filled or hidden. The toolbar's first button opens a search
''' dialog that is created once and reused; a valid result replaces the shared id and reloads the
''' form.
''' </summary>
Friend Class FrmInformationPiece
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds column 23 of the pieces row; only the value 1 makes AfficheGrilles fill the uniques
    ''' and repairs grids, and any other value hides both.
    ''' </summary>
    Dim intUnique As Short
    ''' <summary>
    ''' True once vFrmCherchePiece has been created, so the search dialog is built only on the first
    ''' search and is disposed on close only if it exists.
    ''' </summary>
    Dim boolCherche As Boolean

    ''' <summary>
    ''' Created on first use by the toolbar handler and kept for later searches, so the dialog is
    ''' reused rather than rebuilt.
    ''' </summary>
    Dim vFrmCherchePiece As FrmCherchePiece

    ''' <summary>
    ''' Captions are assigned by column index, so each grid's column count and order here must match
    ''' the tab-separated fields or RemplirC1FG_DS columns that AfficheGrilles sends to the same
    ''' grid.
    ''' </summary>
    Private Sub FrmInformationPiece_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call Obj_Res_SYP.InitToolStrip(Me.TlbPieces, 2, New Short() {0, 2}, New Short() {46, 27}, New Short() {295, 22})

        ' Some labels take their text from strTabVocab with a TAB_ constant, the others from
        ' LireChaine with a named constant or a literal number.
        LblPieces0.Text = strTabVocab(TAB_REF)
        LblPieces1.Text = LireChaine(_LlDesignation)
        LblPieces2.Text = LireChaine(270)
        LblPieces3.Text = strTabVocab(TAB_FAMILLE)
        LblPieces4.Text = LireChaine(_LlMarque)
        LblPieces5.Text = LireChaine(272)
        LblPieces6.Text = LireChaine(_LlPrixAchatMoyen)
        LblPieces7.Text = LireChaine(312)
        LblPieces8.Text = LireChaine(843)
        LblPieces9.Text = LireChaine(_LlQteCommandee)
        LblPieces10.Text = LireChaine(_LlQteDemandee)
        LblPieces13.Text = LireChaine(_LlImage)
        LblPieces14.Text = LireChaine(865)
        LblPieces15.Text = LireChaine(866)
        LblPieces16.Text = LireChaine(_LlUnite)
        LblPieces17.Text = LireChaine(_LlPieMagDat)
        LblPieces11.Text = LireChaine(480)
        LblPieces12.Text = LireChaine(_LlEnReparation)
        LblPieces18.Text = LireChaine(511)
        LblPieces19.Text = LireChaine(685)
        LblPieces20.Text = LireChaine(_LlRepertoire)
        lblHabil.Text = LireChaine(926)

        '-->Initialisation des titres
        TabPage1.Text = LireChaine(243) 'General
        TabPage3.Text = LireChaine(613) 'Uniques
        TabPage5.Text = LireChaine(316) 'Stocks
        TabPage6.Text = LireChaine(305) 'Catalogue
        TabPage2.Text = LireChaine(308) 'Mouvement
        TabPage4.Text = LireChaine(354) 'Réparations

        ' Three columns, in the same order as the qte_stockee, id_mag and id_adr columns of the
        ' stock query in AfficheGrilles.
        LblVsF1.Text = LireChaine(_LlListDepotStocke)
        With Me.C1FGPieces1
            .Cols(0).Caption = LireChaine(_LlQuantite)
            .Cols(1).Caption = strTabVocab(TAB_MAGASIN)
            .Cols(2).Caption = strTabVocab(TAB_ADRESSE)
        End With
        Call Init_C1FG(Me.C1FGPieces1, 1)

        LblVsF3.Text = LireChaine(_LlPretConsultPiece)
        ' Sixteen columns. AfficheGrilles fills them by AddItem in an order that differs from the
        ' lignes_prets select order, so both lists must be kept in step.
        With C1FGPrets
            .Cols(0).Caption = LireChaine(30)
            .Cols(1).Caption = LireChaine(_LlNumLigne)
            .Cols(2).Caption = LireChaine(_LlPortLigPret)
            .Cols(3).Caption = LireChaine(_LlQuantitePret)
            .Cols(4).Caption = strTabVocab(TAB_NUM_SERIE)
            .Cols(5).Caption = strTabVocab(TAB_CONFIGURATION)
            .Cols(6).Caption = LireChaine(_LlCout)
            .Cols(7).Caption = LireChaine(_LlDatePretDemandee)
            .Cols(8).Caption = LireChaine(_LlDatePretReelle)
            .Cols(9).Caption = LireChaine(_LlDateRetourDemandee)
            .Cols(10).Caption = LireChaine(490)
            .Cols(11).Caption = LireChaine(_LlNumCmande)
            .Cols(12).Caption = LireChaine(_LlEtatDepart)
            .Cols(13).Caption = LireChaine(_LlEtatRetour)
            .Cols(14).Caption = LireChaine(_LlCommentaireDepart)
            .Cols(15).Caption = LireChaine(_LlCommentaireRetour)
        End With
        Call Init_C1FG(Me.C1FGPrets, 1)

        LblVsF4.Text = LireChaine(317)
        ' Six columns matching the six catalogues columns read in AfficheGrilles, in select order.
        With C1FGPieces3
            .Cols(0).Caption = LireChaine(_LlCatLibeTier)
            .Cols(1).Caption = LireChaine(_LlCatRefCdtTi)
            .Cols(2).Caption = LireChaine(_LlPrixCatalogue)
            .Cols(3).Caption = LireChaine(_LlDevise)
            .Cols(4).Caption = LireChaine(_LlEffeDelaLivr)
            .Cols(5).Caption = LireChaine(31)
        End With
        Call Init_C1FG(Me.C1FGPieces3, 1)

        LblVsF5.Text = LireChaine(318)
        ' Seven columns for order lines not in state 0. The text columns are aligned left and the
        ' four numeric ones (2 to 5) right, with the state text in column 6 aligned left.
        With C1FGPieces4
            .Cols(0).Caption = LireChaine(_LlFournisseur)
            .Cols(1).Caption = LireChaine(_LlNumCommandeCde)
            .Cols(2).Caption = LireChaine(_LlNumLigneCde)
            .Cols(3).Caption = LireChaine(_LlQteCommandeeLigne)
            .Cols(4).Caption = LireChaine(_LlPrixUnitaire)
            .Cols(5).Caption = LireChaine(_LlPieLigCmdQteLivr)
            .Cols(6).Caption = LireChaine(33)
            .Cols(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
            .Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
            .Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
            .Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
            .Cols(4).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
            .Cols(5).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
            .Cols(6).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
        End With
        Call Init_C1FG(Me.C1FGPieces4, 1)

        Me.LblVsF6.Text = LireChaine(319)
        ' Same first six captions as C1FGPieces4 but no state column, because the query for this
        ' grid keeps only lines whose order state is 0.
        With C1FGPIeces5
            .Cols(0).Caption = LireChaine(_LlFournisseur)
            .Cols(1).Caption = LireChaine(_LlNumCommandeCde)
            .Cols(2).Caption = LireChaine(_LlNumLigneCde)
            .Cols(3).Caption = LireChaine(_LlQteCommandeeLigne)
            .Cols(4).Caption = LireChaine(_LlPrixUnitaire)
            .Cols(5).Caption = LireChaine(_LlPieLigCmdQteLivr)
        End With
        Call Init_C1FG(Me.C1FGPIeces5, 1)

        ' Fourteen columns. AfficheGrilles fills 0 to 11 through AddItem and sets 12 and 13
        ' afterwards, cell by cell. Columns 8 and 12 share caption 33.
        With C1FGRepa
            .Cols(0).Caption = LireChaine(_LlNumReparation)
            .Cols(1).Caption = LireChaine(_LlLibelRepar)
            .Cols(2).Caption = LireChaine(_LlTypeReparation)
            .Cols(3).Caption = LireChaine(_LlTiersReparation)
            .Cols(4).Caption = LireChaine(_LlObjetReparation)
            .Cols(5).Caption = strTabVocab(TAB_NUM_SERIE)
            .Cols(6).Caption = strTabVocab(TAB_CONFIGURATION)
            .Cols(7).Caption = LireChaine(_LlDateDepartReelle)
            .Cols(8).Caption = LireChaine(33)
            .Cols(9).Caption = LireChaine(180) 'Date de retour réelle
            .Cols(10).Caption = LireChaine(670) 'État après
            .Cols(11).Caption = LireChaine(669) 'État avant
            .Cols(12).Caption = LireChaine(33)
            .Cols(13).Caption = LireChaine(_LlNumCmande)
        End With
        Call Init_C1FG(Me.C1FGRepa, 1)

        Me.LblVsF8.Text = LireChaine(323)
        ' Eleven columns, one per mvts_pieces column in the movements query, in select order.
        With C1FGMvts
            .Cols(0).Caption = LireChaine(248) 'date mouvement
            .Cols(1).Caption = strTabVocab(TAB_NUM_SERIE) 'numserie
            .Cols(2).Caption = LireChaine(204) 'quantité
            .Cols(3).Caption = LireChaine(_LlPortLigPret)
            .Cols(4).Caption = LireChaine(_LlNumCmande)
            .Cols(5).Caption = LireChaine(246)
            .Cols(6).Caption = LireChaine(33) 'repa
            .Cols(7).Caption = LireChaine(_LlLibelRepar)
            .Cols(8).Caption = strTabVocab(TAB_MAGASIN)
            .Cols(9).Caption = strTabVocab(TAB_ADRESSE)
            .Cols(10).Caption = LireChaine(314)
        End With
        Call Init_C1FG(Me.C1FGMvts, 1)

        'Affichage de l'historique des mouvements
        LblHisto.Text = LireChaine(324)

        ' Eighteen columns. Column 13 is written after AddItem, column 16 takes a Boolean and
        ' column 17 a date, both set per row in AfficheGrilles.
        With Me.C1FGUniq
            .Cols(0).Caption = LireChaine(_LlNumSerie)
            .Cols(1).Caption = LireChaine(_LlConfiguration)
            .Cols(2).Caption = LireChaine(33)
            .Cols(3).Caption = LireChaine(_LlStatut)
            .Cols(4).Caption = LireChaine(_LlElementReservation)
            .Cols(5).Caption = LireChaine(_LlMagasin)
            .Cols(6).Caption = LireChaine(220)
            .Cols(7).Caption = LireChaine(_LlReferent)
            .Cols(8).Caption = LireChaine(31)
            .Cols(9).Caption = LireChaine(114)
            .Cols(10).Caption = LireChaine(_LlFrequenceVerif)
            .Cols(11).Caption = LireChaine(877)
            .Cols(12).Caption = LireChaine(106)
            .Cols(13).Caption = LireChaine(33)
            .Cols(14).Caption = LireChaine(121)
            .Cols(15).Caption = LireChaine(_LlPieMagDat)
            .Cols(16).Caption = LireChaine(_LlEnLocation)
            .Cols(17).Caption = LireChaine(_LlDateRetourLocation)
        End With

        Call Init_C1FG(Me.C1FGUniq, 1)

        ' No search dialog exists yet, so the toolbar handler must create one before first use.
        boolCherche = False
        ' Runs after every grid has its captions, so the first fill lands in prepared grids.
        Call LecturePiece()

    End Sub

    'Retourne toutes les informations des pieces
    Private Sub LecturePiece()
        Dim adoTemp As DataSet

        ' The caption is set before the query, so it shows the requested id even when no pieces
        ' row is found.
        Me.Text = LireChaine(302) & " " & vgIdPiece_Info
        ' The id is concatenated into the SQL through FcStr; select * means every field below is
        ' read by position, so a change in the pieces table's column order shifts every field.
        Call OuvrirDataSet("select * from pieces where id_piece=" & FcStr(vgIdPiece_Info), adoTemp)
        ' When no row matches, only the caption changes: the text boxes, habilitations and grids
        ' keep whatever the previous part left in them.
        If adoTemp.Tables(0).Rows.Count > 0 Then
            ' Column 0 is assigned directly, while the other text columns go through AfficheStr
            ' and the numeric ones through AfficheNum.
            Me.TxtPieces0.Text = adoTemp.Tables(0).Rows(0).Item(0)
            Me.TxtPieces1.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(5))
            Me.TxtPieces2.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(7))
            Me.TxtPieces3.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(2))
            Me.TxtPieces4.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(3))
            Me.TxtPieces5.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(9))
            Me.TxtPieces6.Text = AfficheNum(7, adoTemp.Tables(0).Rows(0).Item(10))
            Me.TxtPieces7.Text = AfficheNum(4, adoTemp.Tables(0).Rows(0).Item(11))
            Me.TxtPieces8.Text = AfficheNum(4, adoTemp.Tables(0).Rows(0).Item(25))
            Me.TxtPieces9.Text = AfficheNum(4, adoTemp.Tables(0).Rows(0).Item(18))
            Me.TxtPieces10.Text = AfficheNum(4, adoTemp.Tables(0).Rows(0).Item(19))
            Me.TxtPieces13.Text = AfficheNum(4, adoTemp.Tables(0).Rows(0).Item(26))
            Me.TxtPieces14.Text = AfficheNum(4, adoTemp.Tables(0).Rows(0).Item(27))
            ' Read before the grids are filled, because AfficheGrilles uses it to choose between
            ' filling and hiding the uniques and repairs grids.
            intUnique = adoTemp.Tables(0).Rows(0).Item(23)
            ' For a unique part the label joins string 603 with the serial-number vocabulary word;
            ' otherwise it is cleared, so text from a previous part does not stay.
            If intUnique = 1 Then
                LblUniques.Text = LireChaine(603) & strTabVocab(TAB_NUM_SERIE)
            Else : LblUniques.Text = ""
            End If
            Me.TxtPieces15.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(20))
            Me.TxtPieces16.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(6))
            Me.TxtPieces17.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(8))
            Me.TxtPieces18.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(21))
            Me.TxtPieces19.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(22))
            Me.TxtPieces20.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(4))
            Me.TxtPieces21.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(1))
            Me.TxtPieces22.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(28))
            Me.TxtPieces23.Text = AfficheNum(7, adoTemp.Tables(0).Rows(0).Item(24))
            Me.TxtPieces24.Text = AfficheStr(adoTemp.Tables(0).Rows(0).Item(30))
            ' Column 20 (also shown in TxtPieces15) is used as the image path. Any failure to load
            ' it, such as a missing or unreadable file, is caught and just hides the picture.
            Try
                ' A null path hides the picture, so the image of a previously shown part does not
                ' stay on screen.
                If Not IsDBNull(adoTemp.Tables(0).Rows(0).Item(20)) Then
                    Me.ImgPiece.Load(CStr(adoTemp.Tables(0).Rows(0).Item(20)))
                    Me.ImgPiece.Visible = True
                Else
                    Me.ImgPiece.Visible = False
                End If
            Catch

                Me.ImgPiece.Visible = False
            End Try
            ' The same adoTemp variable is reused for each query, so each DataSet is disposed
            ' before the next OuvrirDataSet call.
            adoTemp.Dispose()
            ' Cleared first so the loop below can tell the first habilitation from the following
            ' ones.
            Me.txthabil.Text = ""
            ' Habilitations are joined in id order with " / ", so rows A, B and C give "A / B /
            ' C", and no rows leave the box empty.
            Call OuvrirDataSet("select id_habilitation from necessite where id_piece=" & FcStr(vgIdPiece_Info) & " order by id_habilitation", adoTemp)
            If adoTemp.Tables(0).Rows.Count > 0 Then
                Dim i As Short
                For i = 0 To adoTemp.Tables(0).Rows.Count - 1
                    If Me.txthabil.Text = "" Then
                        Me.txthabil.Text = adoTemp.Tables(0).Rows(i).Item(0)
                    Else
                        Me.txthabil.Text = Me.txthabil.Text & " / " & adoTemp.Tables(0).Rows(i).Item(0)
                    End If
                Next
            End If
            adoTemp.Dispose()
            ' The grids are refreshed only when the pieces row exists.
            Call AfficheGrilles()
        Else
            adoTemp.Dispose()
        End If

    End Sub

    'Affichage des informations dans les grilles
    Private Sub AfficheGrilles()

        Dim adoTemp As DataSet
        Dim i As Integer
        Dim stringEtatReparation As String
        Dim stringEtatReparation1 As String

        Try

            ' Only the first block uses the With target; every later grid is named explicitly.
            With C1FGUniq
                If intUnique = 1 Then 'Pièce unique
                    ' Uniques come in serial-number order. Column 13 of each row drives the state
                    ' text and columns 6, 17, 18 and 22 drive styling and the rental columns.
                    Call OuvrirDataSet("select * from uniques where id_piece=" & FcStr(vgIdPiece_Info) & " order by num_serie", adoTemp)
                    ' Painting is suspended while rows are added, and resumed after the loop
                    ' whether or not rows were found.
                    .Redraw = False
                    'Pas d'erreur lors de la lecture
                    .Rows.Count = 1
                    If adoTemp.Tables(0).Rows.Count > 0 Then
                        ' The grid's first custom style slot is renamed and recolored (red on
                        ' light yellow) on each fill, then applied to whole rows below.
                        Dim inutileStyle As C1.Win.C1FlexGrid.CellStyle
                        inutileStyle = Me.C1FGUniq.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.FirstCustomStyle)
                        inutileStyle.Name = "inutileStyle"
                        inutileStyle.ForeColor = System.Drawing.Color.Red
                        inutileStyle.BackColor = System.Drawing.Color.LightYellow
                        Dim cellRange As C1.Win.C1FlexGrid.CellRange

                        For i = 0 To adoTemp.Tables(0).Rows.Count - 1
                            ' Only values 0 to 3 are mapped. There is no Case Else, so any other
                            ' value keeps the text set for the previous row.
                            Select Case adoTemp.Tables(0).Rows(i).Item(13)
                                Case 0
                                    stringEtatReparation1 = vgStrEtatDispo
                                Case 1
                                    stringEtatReparation1 = vgstrEtatEnPret
                                Case 2
                                    stringEtatReparation1 = vgstrEtatEnRepa
                                Case 3
                                    stringEtatReparation1 = vgstrEtatEnVerif
                            End Select
                            ' Sixteen tab-separated fields fill columns 0 to 15. The empty field
                            ' at position 13 is filled just below, and columns 16 and 17 are set
                            ' after the state checks.
                            .AddItem(adoTemp.Tables(0).Rows(i).Item(1) & vbTab & adoTemp.Tables(0).Rows(i).Item(5) & vbTab _
                                     & adoTemp.Tables(0).Rows(i).Item(2) & vbTab & stringEtatReparation1 & vbTab _
                                     & adoTemp.Tables(0).Rows(i).Item(8) & vbTab & adoTemp.Tables(0).Rows(i).Item(3) & vbTab _
                                     & adoTemp.Tables(0).Rows(i).Item(4) & vbTab & adoTemp.Tables(0).Rows(i).Item(20) & vbTab _
                                     & AfficheDate(0, adoTemp.Tables(0).Rows(i).Item(10)) & vbTab _
                                     & AfficheDate(0, adoTemp.Tables(0).Rows(i).Item(7)) & vbTab _
                                     & adoTemp.Tables(0).Rows(i).Item(16) & vbTab _
                                     & AfficheDate(0, adoTemp.Tables(0).Rows(i).Item(18)) & vbTab _
                                     & adoTemp.Tables(0).Rows(i).Item(15) & vbTab & vbTab _
                                     & AfficheNum(7, adoTemp.Tables(0).Rows(i).Item(11)) & vbTab _
                                     & AfficheNum(7, adoTemp.Tables(0).Rows(i).Item(9)))
                            ' When column 6 is 0, grid columns 0 to 13 of the row just added get
                            ' the red-on-yellow style.
                            If adoTemp.Tables(0).Rows(i).Item(6) = 0 Then
                                cellRange = Me.C1FGUniq.GetCellRange(Me.C1FGUniq.Rows.Count - 1, 0, Me.C1FGUniq.Rows.Count - 1, 13)
                                cellRange.Style = inutileStyle
                            End If
                            ' Only a real date past today (strict less-than, so today itself is
                            ' not marked) styles columns 9 to 11 with the Subtotal1 style; column
                            ' 11 shows this date.
                            If IsDate(adoTemp.Tables(0).Rows(i).Item(18)) Then
                                If adoTemp.Tables(0).Rows(i).Item(18) < Today() Then
                                    cellRange = Me.C1FGUniq.GetCellRange(Me.C1FGUniq.Rows.Count - 1, 9, Me.C1FGUniq.Rows.Count - 1, 11)
                                    cellRange.Style = Me.C1FGUniq.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Subtotal1)
                                End If
                            End If
                            ' Column 13 is written separately so it passes through AfficheStr
                            ' rather than raw concatenation.
                            Me.C1FGUniq.Item(Me.C1FGUniq.Rows.Count - 1, 13) = AfficheStr(adoTemp.Tables(0).Rows(i).Item(14))
                            ' A value of 0 in column 17 blanks the date in grid column 11. This
                            ' runs after the styling above, so a past-date style can remain on an
                            ' empty cell.
                            If Not IsDBNull(adoTemp.Tables(0).Rows(i).Item(17)) Then
                                If adoTemp.Tables(0).Rows(i).Item(17) = 0 Then
                                    Me.C1FGUniq.Item(Me.C1FGUniq.Rows.Count - 1, 11) = ""
                                End If
                            End If
                            ' Rental flag: 1 shows a checked cell with the return date from column
                            ' 23; any other value gives False and an empty date.
                            If adoTemp.Tables(0).Rows(i).Item(22) = 1 Then
                                Me.C1FGUniq.Item(Me.C1FGUniq.Rows.Count - 1, 16) = True
                                Me.C1FGUniq.Item(Me.C1FGUniq.Rows.Count - 1, 17) = AfficheDate(0, adoTemp.Tables(0).Rows(i).Item(23))
                            Else
                                Me.C1FGUniq.Item(Me.C1FGUniq.Rows.Count - 1, 16) = False
                                Me.C1FGUniq.Item(Me.C1FGUniq.Rows.Count - 1, 17) = ""
                            End If
                        Next i
                        ' Column sizing and showing the grid happen only when at least one unique
                        ' exists.
                        Me.C1FGUniq.AutoSizeCols()
                        Me.C1FGUniq.Visible = True
                    End If
                    Me.C1FGUniq.Redraw = True
                    adoTemp.Dispose()

                    'Affichage des reparations
                    Call OuvrirDataSet("select reparations.id_repa,nl_repa,type_rep,id_tiers,lignes_repa.objet,numserie," _
                                       & "numconfig,ddrep_reel,lignes_repa.etat,drrep_reel,id_etatav,id_etatap,remavant,remapres " _
                                       & "from reparations,lignes_repa " _
                                       & "where reparations.id_repa=lignes_repa.id_repa " _
                                       & "and id_piece=" & FcStr(Me.TxtPieces0.Text) _
                                       & " order by dc_repa desc,reparations.id_repa,nl_repa", adoTemp)
                    Me.C1FGRepa.Rows.Count = 1
                    If adoTemp.Tables(0).Rows.Count > 0 Then
                        For i = 0 To adoTemp.Tables(0).Rows.Count - 1
                            ' Column 8 (line state) maps 0 to 3 to display text, and column 2
                            ' (repair type) maps 0 and 1. Neither has a Case Else, so other values
                            ' reuse the previous row's text.
                            Select Case adoTemp.Tables(0).Rows(i).Item(8)
                                Case 0
                                    stringEtatReparation = LireChaine(455) '_LlReparationDem
                                Case 1
                                    stringEtatReparation = LireChaine(159) '_LlReparationVal
                                Case 2
                                    stringEtatReparation = LireChaine(133) '_LlReparationCou
                                Case 3
                                    stringEtatReparation = LireChaine(454) '_LlReparationTer
                            End Select
                            Select Case adoTemp.Tables(0).Rows(i).Item(2)
                                Case 0
                                    stringEtatReparation1 = LireChaine(38) '_LlInternReparation
                                Case 1
                                    stringEtatReparation1 = LireChaine(134) '_LlExternReparation
                            End Select
                            ' Twelve fields fill columns 0 to 11, and the two remark columns 12
                            ' and 13 are then set through AfficheStr.
                            Me.C1FGRepa.AddItem(adoTemp.Tables(0).Rows(i).Item(0) & vbTab & adoTemp.Tables(0).Rows(i).Item(1) & vbTab _
                                                & stringEtatReparation1 & vbTab & adoTemp.Tables(0).Rows(i).Item(3) & vbTab _
                                                & adoTemp.Tables(0).Rows(i).Item(4) & vbTab & adoTemp.Tables(0).Rows(i).Item(5) & vbTab _
                                                & adoTemp.Tables(0).Rows(i).Item(6) & vbTab & AfficheDate(0, adoTemp.Tables(0).Rows(i).Item(7)) _
                                                & vbTab & stringEtatReparation & vbTab & AfficheDate(0, adoTemp.Tables(0).Rows(i).Item(9)) _
                                                & vbTab & adoTemp.Tables(0).Rows(i).Item(10) & vbTab & adoTemp.Tables(0).Rows(i).Item(11))
                            Me.C1FGRepa.Item(Me.C1FGRepa.Rows.Count - 1, 12) = AfficheStr(adoTemp.Tables(0).Rows(i).Item(12))
                            Me.C1FGRepa.Item(Me.C1FGRepa.Rows.Count - 1, 13) = AfficheStr(adoTemp.Tables(0).Rows(i).Item(13))
                        Next i
                        Me.C1FGRepa.AutoSizeCols()
                        Me.C1FGRepa.AutoSizeRows()
                        Me.C1FGRepa.Visible = True
                        Me.C1FGRepa.Redraw = True
                    End If
                    adoTemp.Dispose()

                Else
                    ' For a part that is not unique both grids are only hidden, not emptied.
                    Me.C1FGUniq.Visible = False
                    Me.C1FGRepa.Visible = False
                End If

                ' Stock rows are ordered by store then address, and their three columns match
                ' C1FGPieces1.
                Call OuvrirDataSet("select qte_stockee,id_mag,id_adr from stock where id_piece=" & FcStr(vgIdPiece_Info) & " order by id_mag,id_adr", adoTemp)
                'Affichage dans la grille
                Me.C1FGPieces1.Rows.Count = 1
                If adoTemp.Tables(0).Rows.Count > 0 Then
                    ' The count 3, the index array and the letter array all describe the same
                    ' three query columns, in select order. Change them together. When the query
                    ' returns nothing, the grid keeps only its header.
                    Call RemplirC1FG_DS(Me.C1FGPieces1, adoTemp, 1, 0, 3, New Short() {0, 1, 2}, New Char() {"N"c, "T"c, "T"c}, True)
                End If
                adoTemp.Dispose()

                ' Loan lines for the id in TxtPieces0, latest requested return date first. AddItem
                ' sends query columns 0, 1, 2, 3, 10, 11, 12, 13, 14, 9 and 15, then the state
                ' text, then 5 to 8, to grid columns 0 to 15.
                Call OuvrirDataSet("select num_pr,nl_pr,id_elem,qte_pr,etat,id_etat_av,id_etat_apr,comdep,comret,dr_pr_dem," _
                                               & "numserie,numconfig,cout,dd_pr_dem,dd_pr_reel,dr_pr_reel" _
                                               & " from lignes_prets where id_piece=" _
                                               & FcStr(Me.TxtPieces0.Text) & " order by dr_pr_dem desc,num_pr,nl_pr", adoTemp)

                Me.C1FGPrets.Rows.Count = 1
                'Affichage dans le grid de l'objet
                If adoTemp.Tables(0).Rows.Count > 0 Then
                    For i = 0 To adoTemp.Tables(0).Rows.Count - 1

                        ' Column 4 is the state. Unlike the other mappings here it has a Case
                        ' Else, so an unknown value shows blank instead of the previous row's
                        ' text.
                        Select Case adoTemp.Tables(0).Rows(i).Item(4)
                            Case 0
                                stringEtatReparation1 = LireChaine(455) '_LlReparationDem
                            Case 1
                                stringEtatReparation1 = LireChaine(159) '_LlReparationVal
                            Case 2
                                stringEtatReparation1 = LireChaine(175) '_LlReparationArr
                            Case 3
                                stringEtatReparation1 = LireChaine(173) '_LlReparationLiv
                            Case Else
                                stringEtatReparation1 = ""
                        End Select
                        Me.C1FGPrets.AddItem(adoTemp.Tables(0).Rows(i).Item(0) & vbTab & adoTemp.Tables(0).Rows(i).Item(1) & vbTab _
                                             & adoTemp.Tables(0).Rows(i).Item(2) & vbTab & adoTemp.Tables(0).Rows(i).Item(3) & vbTab _
                                             & adoTemp.Tables(0).Rows(i).Item(10) & vbTab & adoTemp.Tables(0).Rows(i).Item(11) & vbTab _
                                             & adoTemp.Tables(0).Rows(i).Item(12) & vbTab & AfficheDate(0, adoTemp.Tables(0).Rows(i).Item(13)) _
                                             & vbTab & AfficheDate(0, adoTemp.Tables(0).Rows(i).Item(14)) _
                                             & vbTab & AfficheDate(0, adoTemp.Tables(0).Rows(i).Item(9)) & vbTab _
                                             & AfficheDate(0, adoTemp.Tables(0).Rows(i).Item(15)) & vbTab _
                                             & stringEtatReparation1 & vbTab & adoTemp.Tables(0).Rows(i).Item(5) & vbTab _
                                             & adoTemp.Tables(0).Rows(i).Item(6) & vbTab & adoTemp.Tables(0).Rows(i).Item(7) & vbTab _
                                             & adoTemp.Tables(0).Rows(i).Item(8))
                    Next i
                    Me.C1FGPrets.AutoSizeCols()
                End If
                adoTemp.Dispose()

                ' Catalogue entries ordered by id_tiers, six columns typed text or numeric in the
                ' same order as the select list.
                Call OuvrirDataSet("select id_tiers,ref_tiers,prix_cat,devise,delai,commentaire from catalogues where id_piece=" & FcStr(vgIdPiece_Info) & " order by id_tiers", adoTemp)
                Me.C1FGPieces3.Rows.Count = 1
                If adoTemp.Tables(0).Rows.Count > 0 Then
                    Call RemplirC1FG_DS(Me.C1FGPieces3, adoTemp, 1, 0, 6, New Short() {0, 1, 2, 3, 4, 5}, New Char() {"T"c, "T"c, "N"c, "T"c, "N"c, "T"c}, True)
                End If
                adoTemp.Dispose()

                'Modification le 20 02 2006 : Ajout de l'état de la ligne
                Call OuvrirDataSet("select id_tiers,lignes.n_cde,id_ligne,vol_cde,prix,qt_livr,etat_cde from lignes,commandes" _
                                   & " where commandes.n_cde=lignes.n_cde" _
                                   & " and etat_cde <> 0" _
                                   & " and id_piece=" & FcStr(vgIdPiece_Info) _
                                   & " order by lignes.n_cde,id_ligne", adoTemp)
                'Affichage dans le grid de l'objet
                Me.C1FGPieces4.Rows.Count = 1
                ' No row-count check is needed: on an empty result the loop runs zero times and
                ' the grid keeps only its header. etat_cde values 1 to 5 map to text, and any
                ' other value keeps the previous row's text.
                For i = 0 To adoTemp.Tables(0).Rows.Count - 1
                    Select Case adoTemp.Tables(0).Rows(i).Item(6)
                        Case 1
                            stringEtatReparation = LireChaine(455) '_LlReparationDem
                        Case 2
                            stringEtatReparation = LireChaine(456) '_LlCmdeNonConfi
                        Case 3
                            stringEtatReparation = LireChaine(457) '_LlCmdeLiv_Part
                        Case 4
                            stringEtatReparation = LireChaine(458) '_LlCmdeLivreeCf
                        Case 5
                            stringEtatReparation = LireChaine(454) '_LlReparationTer
                    End Select
                    Me.C1FGPieces4.AddItem(adoTemp.Tables(0).Rows(i).Item(0) & vbTab & adoTemp.Tables(0).Rows(i).Item(1) & vbTab _
                                           & adoTemp.Tables(0).Rows(i).Item(2) & vbTab & AfficheNum(5, adoTemp.Tables(0).Rows(i).Item(3)) & vbTab _
                                           & AfficheNum(7, adoTemp.Tables(0).Rows(i).Item(4)) & vbTab & AfficheNum(5, adoTemp.Tables(0).Rows(i).Item(5)) & vbTab _
                                           & stringEtatReparation)
                Next i
                adoTemp.Dispose()
                ' Sized even when empty, so header-only columns still fit their captions.
                Me.C1FGPieces4.AutoSizeCols()

                'AFFICHAGE DES COMMANDES
                Call OuvrirDataSet("select id_tiers,lignes.n_cde,id_ligne,vol_cde,prix,qt_livr from lignes,commandes " _
                        & "where commandes.n_cde=lignes.n_cde and etat_cde=0 and id_piece=" & FcStr(vgIdPiece_Info) _
                        & " order by lignes.n_cde,id_ligne", adoTemp)
                'Affichage dans le grid de l'objet
                Me.C1FGPIeces5.Rows.Count = 1
                ' Only lines of orders whose state is 0 are shown here; the same lines never
                ' appear in C1FGPieces4, which excludes state 0.
                If adoTemp.Tables(0).Rows.Count > 0 Then
                    Call RemplirC1FG_DS(Me.C1FGPIeces5, adoTemp, 1, 0, 6, New Short() {0, 1, 2, 3, 4, 5}, New Char() {"T"c, "T"c, "T"c, "N"c, "N"c, "N"c}, True)
                End If
                adoTemp.Dispose()

                'Affichage de l'historique des mouvements d'Achats--------
                Call OuvrirDataSet("select date_ev,numserie,qte,element,numpr,idrepa,idetat,numcde,idmag,idadr,objet from mvts_pieces where id_piece=" & FcStr(vgIdPiece_Info) & " and date_ev >= " & FcDate(1, DateAdd(Microsoft.VisualBasic.DateInterval.Month, -12, Today())) & " order by date_ev desc", adoTemp)

                ' The movements query keeps rows whose date_ev is no earlier than twelve months
                ' before today, computed with DateAdd on Today() and formatted by FcDate, newest
                ' first.
                Me.C1FGMvts.Rows.Count = 1
                If adoTemp.Tables(0).Rows.Count > 0 Then
                    'Pas d'erreur lors de la lecture
                    Call RemplirC1FG_DS(Me.C1FGMvts, adoTemp, 1, 0, 11, New Short() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10}, New Char() {"D"c, "T"c, "N"c, "T"c, "T"c, "T"c, "T"c, "T"c, "T"c, "T"c, "T"c}, True)
                End If
                adoTemp.Dispose()

            End With
        Catch

        End Try

    End Sub

    'Affichage seulement de la piece
    Private Sub TlbPieces_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbPieces_Button2.Click, _TlbPieces_Button1.Click, _TlbPieces_Button3.Click
        ' One handler serves three buttons; the position of the clicked item in TlbPieces.Items
        ' picks the action, with 0 meaning search and any other position meaning close.
        Dim Index As Short = TlbPieces.Items.IndexOf(CType(eventSender, System.Windows.Forms.ToolStripItem))
        If Index = 0 Then
            ' Created only once, so later searches reopen the same dialog instance.
            If boolCherche = False Then
                vFrmCherchePiece = New FrmCherchePiece
                boolCherche = True
            End If
            ' Modal call. RetourValide and vgIdPiece are read only after the dialog closes.
            vFrmCherchePiece.ShowDialog()
            If RetourValide Then
                ' Copies the chosen id into vgIdPiece_Info before reloading, because LecturePiece
                ' and AfficheGrilles read that shared value.
                vgIdPiece_Info = vgIdPiece
                LecturePiece()
            End If
        Else
            ' Disposes the search dialog only if it was ever created, then closes this form.
            If boolCherche = True Then
                vFrmCherchePiece.Dispose()
            End If
            Me.Close()
        End If
    End Sub
End Class
