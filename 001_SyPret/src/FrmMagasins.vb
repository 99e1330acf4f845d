Friend Class FrmMagasins
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Index of the TlbMagasins button whose edit is in progress (0, 2 or 4), or -1 when no edit is
    ''' open; CmdVa0_Click reads it to choose between insert and update.
    ''' </summary>
    Dim NumActionEnCours As Short
    ''' <summary>
    ''' Node whose data the right-hand panel shows; address nodes are recognised by ImageIndex 2 and
    ''' their Parent is the store node, which the stock queries rely on.
    ''' </summary>
    Dim NodeEnCours As TreeNode
    ''' <summary>
    ''' ActionSurGroupe is True when the open edit works on a store and False when it works on an
    ''' address; AvecVide is True while the grid of absent pieces is shown and changes the layout in
    ''' Resize.
    ''' </summary>
    Dim ActionSurGroupe, AvecVide As Boolean

    Private Sub CboZMag_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CboZMag.SelectedIndexChanged
        ' Index 1 of the zone combo opens the creation dialog instead of being a zone; index 0
        ' stands for no zone, as CmdVa0_Click writes null for any index below 2.
        If CboZMag.SelectedIndex = 1 Then
            NumDElem = 20
            Dim FrmSaisieDElem As New FrmDElem
            FrmSaisieDElem.ShowDialog()

            ' The list is refilled so a zone just created appears before it is selected.
            RemplirCbo("zmag", "id_zmag", "", CboZMag, True, False, True)

            ' If vgDernValCrea is empty the selection goes back to index 0, otherwise the value it
            ' holds is selected.
            If vgDernValCrea = "" Then
                CboZMag.SelectedIndex = 0
            Else
                CboZMag.SelectedItem = vgDernValCrea
            End If
        End If
    End Sub

    Private Sub FrmMagasins_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = LireChaine(270)
        LblMag0.Text = strTabVocab(2)
        LblMag1.Text = LireChaine(29)
        LblMag2.Text = strTabVocab(1)
        LblExplique.Text = LireChaine(531)

        ' The three icons land at image indices 0, 1 and 2, which the tree code uses as tags: 0
        ' and 1 for store nodes (closed or open, or 1 for a store read with no address), 2 for
        ' address nodes.
        ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(6))
        ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(7))
        ImlDArbo.Images.Add(Obj_Res_SYP.LireResIcone(8))

        TRVMagasins.ImageList = ImlDArbo

        With Obj_Res_SYP
            .InitBouton(CmdVA0, 2, 0, 0)
            .InitBouton(CmdVA1, 3, 0, 0)
        End With

        ' The absent-pieces grid starts hidden, so Resize gives the whole height to the stock
        ' grid.
        AvecVide = False

        C1FGStocks.Cols(0).Caption = strTabVocab(11)
        C1FGStocks.Cols(1).Caption = LireChaine(204)
        C1FGStocks.Cols(2).Caption = LireChaine(29)
        ' Both grids are initialised after their captions are set.
        Init_C1FG(C1FGStocks, 1)

        C1FGAbsents.Cols(0).Caption = LireChaine(28)
        C1FGAbsents.Cols(1).Caption = LireChaine(29)
        C1FGAbsents.Cols(2).Caption = LireChaine(115)
        Init_C1FG(C1FGAbsents, 1)

        With Obj_Res_SYP
            ' Each call receives the button count, the item positions and two parallel arrays of
            ' resource numbers, one entry per button at positions 0, 2, 4 and so on.
            .InitToolStrip(TlbMagasins, 7, _
                            New Short() {0, 2, 4, 6, 8, 10, 12}, _
                            New Short() {20, 21, 22, 23, 77, 26, 27}, _
                            New Short() {71, 275, 17, 18, 555, 21, 22})

            .InitToolStrip(TlbFonctions, 6, _
                            New Short() {0, 2, 4, 6, 8, 10}, _
                            New Short() {55, 44, 45, 51, 43, 90}, _
                            New Short() {636, 279, 280, 532, 281, 52})

        End With

        ' The zone combo must be filled before SelectedIndex is set to 0 below; setting index 0
        ' raises SelectedIndexChanged, which acts only on index 1.
        RemplirCbo("zmag", "id_zmag", "", CboZMag, True, False, True)

        ' When the first character of DroitsTLBPieces is not "1", every TlbMagasins item from 0 to
        ' 11 is hidden, leaving only the close button at 12, and TlbFonctions items 1 to 9 are
        ' hidden, leaving the toggle at 0 and the item at 10.
        If Mid(DroitsTLBPieces, 1, 1) <> "1" Then
            For I As Short = 0 To 11
                TlbMagasins.Items(I).Visible = False
            Next

            For I As Short = 1 To 9
                TlbFonctions.Items(I).Visible = False
            Next
        Else
            ' With vgUtiliseCB at 0 the barcode button at 8 and the item after it are hidden; both
            ' statements sit on the single-line If, so both depend on the test.
            If vgUtiliseCB = 0 Then TlbMagasins.Items(8).Visible = False : TlbMagasins.Items(9).Visible = False
        End If

        CboZMag.SelectedIndex = 0

        ' -1 marks that no create or edit is pending.
        NumActionEnCours = -1

        ' Fills the filter combo and then builds the tree through LectureMag, so the first node is
        ' selected and displayed when the form opens.
        RemplirCboFiltre()
    End Sub

    Private Sub FrmMagasins_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Any error while setting sizes is skipped and the remaining layout lines still run.
        On Error Resume Next

        ' The tree takes a third of the width and the zone filter combo is kept the same width.
        TRVMagasins.Width = CShort(Me.ClientSize.Width / 3)
        C1Cbo_ZMag.Width = TRVMagasins.Width
        TRVMagasins.Height = Me.ClientSize.Height - TRVMagasins.Top - 2

        FraMagasins.Left = TRVMagasins.Width + 3
        C1FGStocks.Left = FraMagasins.Left

        C1FGStocks.Width = Me.ClientSize.Width - TRVMagasins.Width
        C1FGAbsents.Width = C1FGStocks.Width
        C1FGAbsents.Left = C1FGStocks.Left

        ' With the absent grid shown, the stock grid takes two thirds of the free height; for a
        ' height of 600, grid top 40 and toolbar height 25 it gets (600-40-25-10)/3*2 = 350, the
        ' absent grid starts at 395 with height 600-395-25-12 = 168, and the toolbar sits at 565.
        If AvecVide Then
            C1FGStocks.Height = CShort((Me.ClientSize.Height - C1FGStocks.Top - TlbFonctions.Height - 10) / 3 * 2)
            C1FGAbsents.Top = C1FGStocks.Top + C1FGStocks.Height + 5
            C1FGAbsents.Height = Me.ClientSize.Height - C1FGAbsents.Top - TlbFonctions.Height - 12

            ' The function toolbar is always placed just under the lower visible grid.
            TlbFonctions.Top = C1FGAbsents.Top + C1FGAbsents.Height + 2
        Else
            C1FGStocks.Height = Me.ClientSize.Height - C1FGStocks.Top - TlbFonctions.Height - 12
            TlbFonctions.Top = C1FGStocks.Top + C1FGStocks.Height + 2
        End If	
        TlbFonctions.Left = FraMagasins.Left

        CmdVA0.Top = TlbFonctions.Top
        CmdVA1.Top = CmdVA0.Top
        
        ' The two validation buttons share the toolbar row, centred on the stock grid with 120
        ' pixels between their left edges.
        CmdVA0.Left = C1FGStocks.Left + C1FGStocks.Width / 2 - 60
        CmdVA1.Left = CmdVA0.Left + 120
	End Sub

    Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button11.Click, _TlbFonctions_Button10.Click, _TlbFonctions_Button9.Click, _TlbFonctions_Button8.Click, _TlbFonctions_Button7.Click, _TlbFonctions_Button6.Click, _TlbFonctions_Button5.Click, _TlbFonctions_Button4.Click, _TlbFonctions_Button3.Click, _TlbFonctions_Button2.Click, _TlbFonctions_Button1.Click
        ' The sender is resolved to its position in TlbFonctions, so the cases below depend on the
        ' order of the toolbar items.
        Dim Index As Short = TlbFonctions.Items.IndexOf(CType(eventSender, ToolStripItem))
        Select Case Index
            Case 0
                ' Index 0 toggles the absent-pieces grid, but only when the tree has at least one
                ' node.
                If TRVMagasins.GetNodeCount(True) > 0 Then
                    AvecVide = Not AvecVide
                    If AvecVide Then
                        AfficheAbsents()
                    Else
                        CacheAbsents()
                    End If
                End If
            ' Stock entries need an address node; on a store node or an empty tree message 533 is
            ' shown instead.
            Case 4, 6
                If TRVMagasins.GetNodeCount(True) > 0 Then
                    If NodeEnCours.ImageIndex = 2 Then
                        vgIdMagasin = NodeEnCours.Parent.Name
                        ' The store and address are put in shared variables for the dialog that
                        ' follows.
                        vgIdAdresse = ExtCodeFamille(NodeEnCours)

                        If Index = 4 Then
                            Dim FrmEMouv As New FrmAjoutPiece
                            FrmEMouv.LblLieu0.Text = strTabVocab(2) & " : " & vgIdMagasin
                            FrmEMouv.LblLieu1.Text = strTabVocab(3) & " : " & vgIdAdresse

                            ' When the absent grid is shown and a data row is selected (row 0 is
                            ' the header), its piece id and description are pre-filled in the
                            ' entry dialog and its validation button is enabled.
                            If C1FGAbsents.Visible Then
                                If C1FGAbsents.Row > 0 Then
                                    FrmEMouv.TxtPieces0.Text = C1FGAbsents.Item(C1FGAbsents.Row, 0)
                                    FrmEMouv.TxtPieces1.Text = C1FGAbsents.Item(C1FGAbsents.Row, 1)
                                    FrmEMouv.CmdVA0.Enabled = True
                                End If
                            End If
                            FrmEMouv.ShowDialog()
                            If RetourValide Then
                                Dim vQte_Depart As Single
                                Dim vQte_Mvt As Single
                                Dim VIdPiece As String

                                ' The piece id is taken from vgIdPiece after the dialog and kept
                                ' locally, because the unique-item dialog later reads vgIdPiece
                                ' again.
                                VIdPiece = vgIdPiece
                                vQte_Mvt = FrmEMouv.TxtPieces2.Text

                                ' From here until Commit, any error jumps to MAJ_Annule, which
                                ' rolls back this transaction.
                                vgTransaction = vgConnexion.BeginTransaction

                                On Error GoTo MAJ_Annule

                                Dim DsTemp As DataSet

                                ' On verifie que la piece n'excedait pas le stock
                                OuvrirDataSet("select qte_stock from pieces where id_piece=" & FcStr(VIdPiece), DsTemp)
                                ' Total stock of the piece before the entry, used below to adjust
                                ' the quantity logged in the movement.
                                vQte_Depart = DsTemp.Tables(0).Rows(0).Item(0)
                                DsTemp.Dispose()

                                OuvrirDataSet("select qte_stockee from stock where id_mag=" & FcStr(vgIdMagasin) & " and id_adr=" & FcStr(vgIdAdresse) & " and id_piece=" & FcStr(VIdPiece), DsTemp)
                                ' Adds the quantity to the existing stock row for this piece at
                                ' this store and address, or inserts a new row when none exists.
                                If DsTemp.Tables(0).Rows.Count > 0 Then
                                    ExecuteSQL("update stock set qte_stockee=qte_stockee + " & FcNum(vQte_Mvt) & " where id_adr=" & FcStr(vgIdAdresse) & " and id_mag=" & FcStr(vgIdMagasin) & " and id_piece=" & FcStr(VIdPiece))
                                Else
                                    ExecuteSQL("insert into stock values(" & FcStr(VIdPiece) & "," & FcStr(vgIdMagasin) & "," & FcStr(vgIdAdresse) & "," & FcNum(vQte_Mvt) & ")")
                                End If
                                DsTemp.Dispose()

                                ' Only the logged movement changes here, not the stock row: with a
                                ' starting stock of -3 and an entry of 5, the movement passed on
                                ' is 5 - (-3) = 8 while the stock row still gains 5.
                                If vQte_Depart < 0 Then vQte_Mvt = vQte_Mvt - vQte_Depart

                                ' Enregistrer le Mvt
                                If MajPiecesMvt(VIdPiece, vQte_Mvt, LireChaine(286), vgIdMagasin, vgIdAdresse, 8) Then
                                    ' A False result from MajPiecesMvt jumps to the rollback path
                                    ' instead of committing.
                                    vgTransaction.Commit()
                                    ' After Commit the error handler is switched off, so a failure
                                    ' in the follow-up reads cannot reach MAJ_Annule and roll back
                                    ' a finished transaction.
                                    On Error Resume Next
                                    OuvrirDataSet("select qte_stock,unicite from pieces where id_piece=" & FcStr(VIdPiece), DsTemp)

                                    ' For a piece with unicite set to 1, FrmGestionUniques is
                                    ' opened with the piece, action 1 and the piece's new total
                                    ' stock in the shared variables.
                                    If DsTemp.Tables(0).Rows(0).Item(1) = 1 Then
                                        vgIdPiece = VIdPiece : vgActionUniques = 1 : vgQteUniques = DsTemp.Tables(0).Rows(0).Item(0)
                                        Dim FrmGestUniques As New FrmGestionUniques
                                        FrmGestUniques.ShowDialog()
                                    End If

                                    DsTemp.Dispose()
                                Else
                                    GoTo MAJ_Annule
                                End If
                                ' When ChkEmpl is checked this store and address become the
                                ' piece's default location, which also decides whether it appears
                                ' in the absent grid.
                                If FrmEMouv.ChkEmpl.CheckState = CheckState.Checked Then ExecuteSQL("update pieces set defmag=" & FcStr(vgIdMagasin) & ",defadr=" & FcStr(vgIdAdresse) & " where id_piece=" & FcStr(VIdPiece))

                                vgBoolCalcEcrPiece = True
                                ' Reloads the stock grid (and the absent grid when shown) so the
                                ' new quantity appears.
                                AfficheVSFStocks()
                            End If
                            FrmEMouv.Dispose()
                        Else
                            ' Index 6 opens FrmEntrerPieces; the grid is reloaded only when it
                            ' returns RetourValide.
                            Dim FrmE As New FrmEntrerPieces
                            FrmE.ShowDialog()
                            If RetourValide Then AfficheVSFStocks()

                            vgBoolCalcEcrPiece = True
                        End If
                    Else
                        Obj_Res_SYP.Message(533, "")
                    End If
                Else
                    Obj_Res_SYP.Message(533, "")
                End If
            Case Else
                ' Every remaining button acts on the selected row of the stock grid; with no data
                ' row selected message 282 is shown.
                If C1FGStocks.Row > 0 Then
                    ' Index 10 removes stock of one piece through FrmSortieUnePiece, which is
                    ' given the location, the piece id, its description and its current quantity.
                    If Index = 10 Then
                        Dim FrmSortie As New FrmSortieUnePiece

                        ' NodeEnCours is an address here, because the stock grid only holds rows
                        ' while an address node is displayed.
                        vgIdMagasin = NodeEnCours.Parent.Name
                        vgIdAdresse = ExtCodeFamille(NodeEnCours)
                        FrmSortie.Text = LireChaine(76) & " : (" & vgIdMagasin & " / " & vgIdAdresse & ")"
                        vgIdPiece = C1FGStocks.Item(C1FGStocks.Row, 0)

                        FrmSortie.LblIDPiece0.Text = vgIdPiece
                        FrmSortie.LblIDPiece1.Text = C1FGStocks.Item(C1FGStocks.Row, 2)
                        FrmSortie.TxtPieces3.Text = C1FGStocks.Item(C1FGStocks.Row, 1)

                        FrmSortie.ShowDialog()

                        If RetourValide Then AfficheVSFStocks()
                    Else
                        ' Index 2 sets a new absolute quantity for the selected piece at this
                        ' address.
                        If Index = 2 Then
                            '' Modification nombre
                            Dim VIdPiece As String
                            Dim vQte_Depart, vQte_Mvt As Single
                            Dim FrmECum As New FrmLectNumExplic
                            ' Shared flag read by the numeric entry dialog; it is set before the
                            ' dialog opens.
                            ValObligPositive = True
                            FrmECum.TxtVNum.Text = C1FGStocks.Item(C1FGStocks.Row, 1)
                            FrmECum.LblVNum.Text = LireChaine(284)
                            FrmECum.ShowDialog()
                            If RetourValide Then
                                VIdPiece = C1FGStocks.Item(C1FGStocks.Row, 0)
                                vQte_Mvt = FrmECum.TxtVNum.Text
                                ' The old quantity comes from the grid, so the logged movement is
                                ' the difference between the grid value and the value typed.
                                vQte_Depart = C1FGStocks.Item(C1FGStocks.Row, 1)

                                vgIdMagasin = NodeEnCours.Parent.Name
                                vgIdAdresse = ExtCodeFamille(NodeEnCours)

                                On Error GoTo MAJ_Annule


                                vgTransaction = vgConnexion.BeginTransaction
                                ' A new quantity of 0 deletes the stock row and the grid row; any
                                ' other value overwrites qte_stockee and the grid cell.
                                If vQte_Mvt = 0 Then
                                    ExecuteSQL("delete from stock where id_adr=" & FcStr(vgIdAdresse) & " and id_mag=" & FcStr(vgIdMagasin) & " and id_piece=" & FcStr(VIdPiece))
                                    C1FGStocks.RemoveItem(C1FGStocks.Row)
                                Else
                                    ExecuteSQL("update stock set qte_stockee=" & FcNum(vQte_Mvt) & " where id_adr=" & FcStr(vgIdAdresse) & " and id_mag=" & FcStr(vgIdMagasin) & " and id_piece=" & FcStr(VIdPiece))
                                    C1FGStocks.Item(C1FGStocks.Row, 1) = AfficheNum(5, vQte_Mvt)
                                End If

                                ' The movement logged is new minus old: from 10 to 7 gives -3; the
                                ' description is cut to 255 characters.
                                If MajPiecesMvt(VIdPiece, vQte_Mvt - vQte_Depart, Microsoft.VisualBasic.Left(LireChaine(286) & " : " & FrmECum.TxtExplic.Text, 255), vgIdMagasin, vgIdAdresse, 8) Then
                                    vgTransaction.Commit()
                                    ' As above, errors after Commit are ignored instead of rolling
                                    ' back.
                                    On Error Resume Next

                                    Dim DsTemp As DataSet

                                    OuvrirDataSet("select qte_stock,unicite from pieces where id_piece=" & FcStr(VIdPiece), DsTemp)

                                    If DsTemp.Tables(0).Rows(0).Item(1) = 1 Then
                                        vgIdPiece = VIdPiece : vgActionUniques = 1 : vgQteUniques = DsTemp.Tables(0).Rows(0).Item(0)
                                        Dim FrmGestUniques As New FrmGestionUniques
                                        FrmGestUniques.ShowDialog()
                                    End If

                                    DsTemp.Dispose()

                                Else
                                    GoTo MAJ_Annule
                                End If
                            End If
                            FrmECum.Dispose()
                        Else
                            '' Chgt Mag / Adr
                            Dim vQte_Diminue, vQte_Depart_Src As Single
                            Dim FrmECum As New FrmLectNumExplic
                            ValObligPositive = True
                            FrmECum.TxtVNum.Text = C1FGStocks.Item(C1FGStocks.Row, 1)
                            FrmECum.LblVNum.Text = LireChaine(287)

                            FrmECum.ShowDialog()


                            If RetourValide Then
                                vQte_Diminue = FrmECum.TxtVNum.Text
                                vQte_Depart_Src = C1FGStocks.Item(C1FGStocks.Row, 1)

                                '' On incremente la quantite su mag/adr destinatire et on la diminue sur la source
                                If vQte_Diminue <= vQte_Depart_Src Then
                                    ' vgParamMagAdr is set to 2 before FrmChoixAdrMag opens; after
                                    ' the dialog, vgIdMagasin and vgIdAdresse hold the destination
                                    ' and vgParamMagAdr is tested again below.
                                    vgParamMagAdr = 2
                                    Dim FrmGetMagAdr As New FrmChoixAdrMag
                                    FrmGetMagAdr.ShowDialog()

                                    If RetourValide Then
                                        ' The destination must differ from the source in store or
                                        ' address; otherwise message 289 is shown and nothing is
                                        ' written.
                                        If NodeEnCours.Parent.Name <> vgIdMagasin Or ExtCodeFamille(NodeEnCours) <> vgIdAdresse Then
                                            vgIdPiece = C1FGStocks.Item(C1FGStocks.Row, 0)
                                            ' Diminuer la qte sur la source  . Supprimer le Stock s'il n'y a aucune quantite et update de la qte
                                            On Error GoTo MAJ_Annule
                                            vgTransaction = vgConnexion.BeginTransaction
                                            ' Moving the whole quantity deletes the source row;
                                            ' moving part of it leaves the rest, for example 10
                                            ' minus 4 leaves 6.
                                            If vQte_Diminue = vQte_Depart_Src Then
                                                ExecuteSQL("delete from stock where id_adr=" & FcStr(ExtCodeFamille(NodeEnCours)) & " and id_mag=" & FcStr(NodeEnCours.Parent.Name) & " and id_piece=" & FcStr(vgIdPiece))
                                                C1FGStocks.RemoveItem(C1FGStocks.Row)
                                            Else
                                                ExecuteSQL("update stock set qte_stockee=" & FcNum(vQte_Depart_Src - vQte_Diminue) & " where id_adr=" & FcStr(ExtCodeFamille(NodeEnCours)) & " and id_mag=" & FcStr(NodeEnCours.Parent.Name) & " and id_piece=" & FcStr(vgIdPiece))
                                                C1FGStocks.Item(C1FGStocks.Row, 1) = AfficheNum(5, vQte_Depart_Src - vQte_Diminue)
                                            End If
                                            ' Incremenetr sur la destination . Insert ou update
                                            Dim DsAugment As DataSet
                                            ' The destination row is increased if it exists,
                                            ' otherwise inserted with the moved quantity.
                                            OuvrirDataSet("select qte_stockee from stock where id_mag=" & FcStr(vgIdMagasin) & " and id_adr=" & FcStr(vgIdAdresse) & " and id_piece=" & FcStr(vgIdPiece), DsAugment)
                                            If DsAugment.Tables(0).Rows.Count > 0 Then
                                                DsAugment.Dispose()
                                                ExecuteSQL("update stock set qte_stockee=qte_stockee + " & FcNum(vQte_Diminue) & " where id_adr=" & FcStr(vgIdAdresse) & " and id_mag=" & FcStr(vgIdMagasin) & " and id_piece=" & FcStr(vgIdPiece))
                                            Else
                                                DsAugment.Dispose()
                                                ExecuteSQL("insert into stock values(" & FcStr(vgIdPiece) & "," & FcStr(vgIdMagasin) & "," & FcStr(vgIdAdresse) & "," & FcNum(vQte_Diminue) & ")")
                                            End If

                                            ' When the dialog leaves vgParamMagAdr at 0 the
                                            ' destination also becomes the piece's default
                                            ' location.
                                            If vgParamMagAdr = 0 Then ExecuteSQL("update pieces set defmag=" & FcStr(vgIdMagasin) & ",defadr=" & FcStr(vgIdAdresse) & " where id_piece=" & FcStr(vgIdPiece))

                                            ' The commit covers only the stock changes; the
                                            ' movement rows below are written after it with errors
                                            ' ignored.
                                            vgTransaction.Commit()
                                            On Error Resume Next

                                            ' When VerifUnicite returns 0, one movement row
                                            ' records the whole quantity moved, with the piece's
                                            ' stock, price and idinterv read from pieces.
                                            If VerifUnicite() = 0 Then
                                                Dim DsTemp As DataSet
                                                OuvrirDataSet("select qte_stock,prix,idinterv from pieces where id_piece=" & FcStr(vgIdPiece), DsTemp)

                                                ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(Microsoft.VisualBasic.Left(LireChaine(625) & " : " & FrmECum.TxtExplic.Text, 255)) & "," & FcDate(2, Now) & "," & FcNum(vQte_Diminue) & "," _
                                                        & FcNum(DsTemp.Tables(0).Rows(0).Item(0)) & "," & FcNum(DsTemp.Tables(0).Rows(0).Item(1)) & ",null,null,null," & FcStr(vgIdMagasin) & "," & FcStr(vgIdAdresse) & "," & FcStr(DsTemp.Tables(0).Rows(0).Item(2)) _
                                                        & ",null,null,null,-1,null,null,null,null,null,null," & FcStr(vgId_Util) & ")")

                                                DsTemp.Dispose()

                                            Else
                                                ' Otherwise the user picks the serial numbers to
                                                ' move in FrmChoixEditPU, starting from the moved
                                                ' quantity in vgQteUniques.
                                                vgQteUniques = vQte_Diminue
                                                Dim FrmChoixEdit As New FrmChoixEditPU
                                                FrmChoixEdit.ShowDialog()


                                                Dim DsTemp As DataSet
                                                OuvrirDataSet("select qte_stock,prix from pieces where id_piece=" & FcStr(vgIdPiece), DsTemp)

                                                Dim Indice, Compteur As Short
                                                Compteur = 0
                                                Indice = 1

                                                ' Rows are scanned from 1, skipping the header; each
                                                ' checked row moves one unique item to the
                                                ' destination and logs a movement of 1, and the loop
                                                ' ends once the number of checked rows handled
                                                ' equals vgQteUniques as it stands after the dialog.
                                                While Compteur <> vgQteUniques
                                                    If FrmChoixEdit.C1FGPieces.Item(Indice, 0) = True Then
                                                        ExecuteSQL("update uniques set id_mag=" & FcStr(vgIdMagasin) & ",id_adr=" & FcStr(vgIdAdresse) _
                                                                & " where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(FrmChoixEdit.C1FGPieces.Item(Indice, 1)))

                                                        ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(Microsoft.VisualBasic.Left(LireChaine(625) & " : " & FrmECum.TxtExplic.Text, 255)) & "," & FcDate(2, Now) & ",1," _
                                                                & FcNum(DsTemp.Tables(0).Rows(0).Item(0)) & "," & FcNum(DsTemp.Tables(0).Rows(0).Item(1)) & ",null,null,null," & FcStr(vgIdMagasin) & "," & FcStr(vgIdAdresse) & "," _
                                                                & LireReferent(1, vgIdPiece, FrmChoixEdit.C1FGPieces.Item(Indice, 1)) & ",null,null,null,-1,null," _
                                                                & FcStr(FrmChoixEdit.C1FGPieces.Item(Indice, 1)) & "," _
                                                                & FcStr(FrmChoixEdit.C1FGPieces.Item(Indice, 2)) & "," _
                                                                & FcStr(FrmChoixEdit.C1FGPieces.Item(Indice, 6)) & ",null,null," & FcStr(vgId_Util) & ")")
                                                        Compteur = Compteur + 1
                                                    End If
                                                    Indice = Indice + 1
                                                End While
                                                DsTemp.Dispose() : FrmChoixEdit.Dispose()
                                            End If
                                            On Error Resume Next
                                        Else
                                            Obj_Res_SYP.Message(289, "")
                                        End If
                                    End If
                                Else
                                    Beep()
                                End If
                            End If
                            FrmECum.Dispose()
                        End If
                    End If
                    ' Set after each action on a selected stock row, whatever the dialogs
                    ' returned.
                    vgBoolCalcEcrPiece = True
                Else
                    Obj_Res_SYP.Message(282, "")
                End If
        End Select
        ' Keeps normal flow from running into the rollback label.
        Exit Sub

MAJ_Annule:
        ' Reached only through On Error GoTo or an explicit GoTo while vgTransaction is open; it
        ' undoes every stock change of the current action and shows message 285.
        vgTransaction.Rollback()
        Obj_Res_SYP.Message(285, "")
    End Sub

    Private Sub C1Cbo_ZMag_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_ZMag.Close
        ' After the filter list closes, focus goes to the tree when it is enabled, otherwise to
        ' the function toolbar.
        If TRVMagasins.Enabled Then TRVMagasins.Select() Else TlbFonctions.Select()
    End Sub
    Private Sub C1Cbo_ZMag_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_ZMag.LostFocus
        ' Index 2 of the filter combo opens the zone creation dialog; afterwards both zone combos
        ' and the tree are rebuilt. Any other choice just reloads the tree with the new filter.
        If C1Cbo_ZMag.SelectedIndex = 2 Then
            NumDElem = 20
            Dim FrmSaisieDElem As New FrmDElem
            FrmSaisieDElem.ShowDialog()

            RemplirCbo("zmag", "id_zmag", "", CboZMag, True, False, True)

            RemplirCboFiltre()
        Else
            LectureMag()
        End If
    End Sub
    Private Sub RemplirCboFiltre()
        ' Fills the zone filter combo and then rebuilds the tree for its current selection.
        RemplirC1Combo(C1Cbo_ZMag, strTabVocab(1), "zmag", 2, LireChaine(28) & ";" & LireChaine(29), "*", "", "id_zmag", True, True, True, False)
        LectureMag()
    End Sub
    
	Private Sub LectureMag()
        ' strCleTmp holds the store id of the previous row so a root node is added only when the
        ' store changes.
        Dim strFiltreTmp As String = "", i As Integer
        Dim DsTemp As DataSet, Node, NodeAdr As TreeNode
        Dim strCleTmp As String = ""
        ' BeginUpdate and EndUpdate stop the tree from redrawing while it is rebuilt.
        TRVMagasins.BeginUpdate()
        TRVMagasins.Nodes.Clear()

        ' Filter index 0 keeps stores without a zone, index 1 or no selection keeps all stores,
        ' and any other index keeps the zone named by the combo text.
        If C1Cbo_ZMag.SelectedIndex = 0 Then
            strFiltreTmp = "where id_zmag is null"
        ElseIf C1Cbo_ZMag.SelectedIndex = -1 Or C1Cbo_ZMag.SelectedIndex = 1 Then
            strFiltreTmp = ""
        Else
            strFiltreTmp = "where id_zmag=" & FcStr(C1Cbo_ZMag.Text)
        End If

        ' The left outer join returns one row per address plus one row with a null address for a
        ' store that has none; ordering by store then address keeps each store's rows together,
        ' which the key change test below needs.
        OuvrirDataSet("select magasins.id_mag,lib_mag,id_adr,des_adr from magasins left outer join ad_stockage on magasins.id_mag=ad_stockage.id_mag " & strFiltreTmp & " order by magasins.id_mag,id_adr", DsTemp)

        For i = 0 To DsTemp.Tables(0).Rows.Count - 1
            If strCleTmp <> DsTemp.Tables(0).Rows(i).Item(0) Then
                Node = TRVMagasins.Nodes.Add(DsTemp.Tables(0).Rows(i).Item(0), DsTemp.Tables(0).Rows(i).Item(0) & " - " & DsTemp.Tables(0).Rows(i).Item(1))
                Node.ImageIndex = 0
                Node.SelectedImageIndex = 0
                strCleTmp = DsTemp.Tables(0).Rows(i).Item(0)
            End If

            If Not IsDBNull(DsTemp.Tables(0).Rows(i).Item(2)) Then
                ' Address nodes get the key store id followed by address id (store M1 with address
                ' A01 gives M1A01) and image 2; ExtCodeFamille depends on this key layout.
                NodeAdr = TRVMagasins.Nodes.Find(Node.Name, True)(0).Nodes.Add(CStr(Node.Name & DsTemp.Tables(0).Rows(i).Item(2)), CObj(DsTemp.Tables(0).Rows(i).Item(2) & " - " & DsTemp.Tables(0).Rows(i).Item(3)), 2, 2)
            Else
                ' A store read with no address is shown with image 1.
                Node.ImageIndex = 1
                Node.SelectedImageIndex = 1
            End If
        Next

        DsTemp.Dispose()
        TRVMagasins.EndUpdate()

        ' With no node at all the panel is cleared, the tree is disabled and buttons 2, 4 and 6 of
        ' TlbMagasins, which need a selected node, are disabled.
        If TRVMagasins.GetNodeCount(True) = 0 Then
            EffaceEcran()
            TRVMagasins.Enabled = False

            TlbMagasins.Items(2).Enabled = False
            TlbMagasins.Items(4).Enabled = False
            TlbMagasins.Items(6).Enabled = False
        Else
            TRVMagasins.Enabled = True

            TlbMagasins.Items(2).Enabled = True
            TlbMagasins.Items(4).Enabled = True
            TlbMagasins.Items(6).Enabled = True

            ' Otherwise the first store is made current and displayed.
            NodeEnCours = TRVMagasins.Nodes.Item(0)
            AfficheApresSelection(NodeEnCours)
        End If

    End Sub
    Private Sub EffaceEcran()
        TxtMag0.Text = "" : TxtMag1.Text = "" : CboZMag.SelectedIndex = 0
        ' Setting Rows.Count to 1 keeps only the header row of each grid.
        C1FGStocks.Rows.Count = 1

        C1FGAbsents.Rows.Count = 1
    End Sub
    Private Sub AfficheVSFStocks()
        Dim DsTemp As DataSet
        ' Requires NodeEnCours to be an address node and TxtMag0 to hold its address code, as
        ' AfficheApresSelection leaves them.
        OuvrirDataSet("select stock.id_piece,stock.qte_stockee,pieces.des_piece from stock,pieces where stock.id_piece=pieces.id_piece and id_mag=" & FcStr(NodeEnCours.Parent.Name) & " and id_adr=" & FcStr(TxtMag0.Text) & " order by stock.id_piece", DsTemp)

        If DsTemp.Tables(0).Rows.Count = 0 Then
            C1FGStocks.Rows.Count = 1
        Else
            ' Columns are piece id, quantity and description, typed text, number and text for
            ' display.
            RemplirC1FG_DS(C1FGStocks, DsTemp, 1, 0, 3, New Short() {0, 1, 2}, New Char() {"T"c, "N"c, "T"c}, True)
        End If
        DsTemp.Dispose()

        ' The absent grid is refreshed only while it is shown.
        If AvecVide Then RemplirAbsents()
    End Sub

    Private Sub RemplirAbsents()
        ' Nothing is read when the current node is a store.
        If NodeEnCours.ImageIndex = 2 Then
            Dim DsTemp As DataSet
            ' Selects pieces whose default store and address are the current location but which
            ' have no stock row there.
            OuvrirDataSet("select id_piece,des_piece,qte_stock from pieces where defmag=" & FcStr(NodeEnCours.Parent.Name) & " and defadr=" & FcStr(TxtMag0.Text) & " and id_piece not in (select id_piece from stock where id_mag=" & FcStr(NodeEnCours.Parent.Name) & " and id_adr=" & FcStr(TxtMag0.Text) & ") order by id_piece", DsTemp)

            If DsTemp.Tables(0).Rows.Count = 0 Then
                C1FGAbsents.Rows.Count = 1
            Else
                RemplirC1FG_DS(C1FGAbsents, DsTemp, 1, 0, 3, New Short() {0, 1, 2}, New Char() {"T"c, "T"c, "N"c}, True)
            End If
            DsTemp.Dispose()
        End If
    End Sub

    Private Sub AfficheAbsents()
        RemplirAbsents()

        ' Same split as in Resize, except that the third is rounded to a Short before being
        ' doubled.
        C1FGStocks.Height = CShort((Me.ClientSize.Height - C1FGStocks.Top - TlbFonctions.Height - 10) / 3) * 2
        C1FGAbsents.Top = C1FGStocks.Top + C1FGStocks.Height + 5
        C1FGAbsents.Height = Me.ClientSize.Height - C1FGAbsents.Top - TlbFonctions.Height - 12

        TlbFonctions.Top = C1FGAbsents.Top + C1FGAbsents.Height + 2

        C1FGAbsents.Visible = True
    End Sub
    Private Sub CacheAbsents()
        ' Hiding the absent grid gives its height back to the stock grid and moves the toolbar up.
        C1FGAbsents.Visible = False

        C1FGStocks.Height = Me.ClientSize.Height - C1FGStocks.Top - TlbFonctions.Height - 12

        TlbFonctions.Top = C1FGStocks.Top + C1FGStocks.Height + 2
    End Sub
    ''' <summary>
    ''' Only nodes with children expand or collapse, and in this tree those are store nodes, whose
    ''' icon switches between 0 and 1.
    ''' </summary>
    Private Sub trvmagasins_AfterCollapse(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeViewEventArgs) Handles TRVMagasins.AfterCollapse
        Dim Node As Windows.Forms.TreeNode
        Node = eventArgs.Node
        Node.ImageIndex = 0
    End Sub
    Private Sub trvmagasins_AfterExpand(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.TreeViewEventArgs) Handles TRVMagasins.AfterExpand
        Dim Node As Windows.Forms.TreeNode
        Node = eventArgs.Node
        Node.ImageIndex = 1
    End Sub

    Private Sub TRVMagasins_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TRVMagasins.AfterSelect
        Dim Node As Windows.Forms.TreeNode

        Node = e.Node
        AfficheApresSelection(Node)
    End Sub
    Private Sub AfficheApresSelection(ByRef Node As TreeNode)
        NodeEnCours = Node
        ' Image 2 marks an address node: the label switches to the address wording, the zone
        ' controls are hidden and the stock grid is loaded.
        If Node.ImageIndex = 2 Then
            LblMag0.Text = strTabVocab(3)

            TxtMag0.Text = ExtCodeFamille(Node)
            ' The description is the node text without the "code - " prefix: for "A01 - Shelf" (11
            ' characters) and code "A01" it keeps the last 11-3-3 = 5 characters, "Shelf".
            TxtMag1.Text = Microsoft.VisualBasic.Right(Node.Text, Len(Node.Text) - Len(TxtMag0.Text) - 3)

            LblMag2.Visible = False
            CboZMag.Visible = False

            AfficheVSFStocks()
        Else
            LblMag0.Text = strTabVocab(2)

            ' For a store the key is the store id itself, the zone is shown and both grids are
            ' emptied, since stock is only listed per address.
            TxtMag0.Text = Node.Name
            TxtMag1.Text = Microsoft.VisualBasic.Right(Node.Text, Len(Node.Text) - Len(Node.Name) - 3)
            LblMag2.Visible = True
            AfficheZMagasin(TxtMag0.Text)
            CboZMag.Visible = True

            C1FGStocks.Rows.Count = 1
            C1FGAbsents.Rows.Count = 1
        End If
    End Sub
    Private Sub AfficheZMagasin(ByVal IdMaga As String)
        Dim DsTemp As DataSet
        OuvrirDataSet("select id_zmag from magasins where id_mag=" & FcStr(IdMaga), DsTemp)
        ' A null zone selects entry 0; otherwise the zone id is placed in the combo as text.
        If IsDBNull(DsTemp.Tables(0).Rows(0).Item(0)) Then CboZMag.SelectedIndex = 0 Else CboZMag.Text = DsTemp.Tables(0).Rows(0).Item(0)
        DsTemp.Dispose()
    End Sub
    Private Function ExtCodeFamille(ByVal vNode As Windows.Forms.TreeNode) As String
        ' Drops the parent's key from the node key: with parent "M1" and node "M1A01", Mid starts
        ' at position 3 and returns "A01". The node must have a parent.
        ExtCodeFamille = Mid(vNode.Name, Len(vNode.Parent.Name) + 1)
    End Function

    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
        Dim NodeEnfant As Windows.Forms.TreeNode
        Dim bChoixNewMag As Boolean = False
        Dim vZMag As String

        ' Ids are stored upper case and trimmed; a purely numeric id gets a leading "*", so "12"
        ' is saved as "*12".
        TxtMag0.Text = UCase$(Trim$(TxtMag0.Text))
        If IsNumeric(TxtMag0.Text) Then TxtMag0.Text = "*" & TxtMag0.Text

        Try
            If ActionSurGroupe Then
                ' Zone index 0 or 1 is saved as null; from index 2 the selected zone name is
                ' quoted.
                If CboZMag.SelectedIndex > 1 Then
                    vZMag = FcStr(CboZMag.Text)
                Else
                    vZMag = "null"
                End If

                If NumActionEnCours = 0 Then
                    ExecuteSQL("insert into magasins values(" & FcStr(TxtMag0.Text) & "," & vZMag & "," & FcStr(TxtMag1.Text) & ")")

                    NodeEnCours = TRVMagasins.Nodes.Add(TxtMag0.Text, TxtMag0.Text & " - " & TxtMag1.Text)
                Else
                    ' Renaming a store also moves the default store of every piece that pointed to
                    ' the old id.
                    ExecuteSQL("update magasins set id_mag=" & FcStr(TxtMag0.Text) & ",lib_mag=" & FcStr(TxtMag1.Text) & ",id_zmag=" & vZMag & " where id_mag=" & FcStr(NodeEnCours.Name))
                    ExecuteSQL("update pieces set defmag=" & FcStr(TxtMag0.Text) & " where defmag=" & FcStr(NodeEnCours.Name))

                    ' The child keys start with the old store id, so each one is rebuilt from the
                    ' new id plus the part after the old prefix: with old "M1", new "M2", "M1A01"
                    ' becomes "M2A01". With no children the loop does not run.
                    Dim NumLong As Short = Len(NodeEnCours.Name) + 1
                    NodeEnCours.Name = TxtMag0.Text
                    NodeEnCours.Text = TxtMag0.Text & " - " & TxtMag1.Text
                    NodeEnfant = NodeEnCours.FirstNode

                    Dim Numx As Short
                    For Numx = 1 To CShort(NodeEnCours.GetNodeCount(False))
                        NodeEnfant.Name = TxtMag0.Text & Mid(NodeEnfant.Name, NumLong)
                        If Numx <> NodeEnCours.GetNodeCount(False) Then NodeEnfant = NodeEnfant.NextNode
                    Next
                End If
            Else
                ' Buttons 0 and 2 both insert an address here; the parent store is the current
                ' node or, for an address node, its parent.
                If NumActionEnCours = 0 Or NumActionEnCours = 2 Then
                    Dim IDMagTemp As String

                    If NodeEnCours.ImageIndex = 2 Then IDMagTemp = NodeEnCours.Parent.Name Else IDMagTemp = NodeEnCours.Name
                    ExecuteSQL("insert into ad_stockage values(" & FcStr(IDMagTemp) & "," & FcStr(TxtMag0.Text) & "," & FcStr(TxtMag1.Text) & ")")
                    ' The new address node uses the same key layout as LectureMag and becomes the
                    ' current node.
                    NodeEnCours = TRVMagasins.Nodes.Find(IDMagTemp, True)(0).Nodes.Add(IDMagTemp & TxtMag0.Text, TxtMag0.Text & " - " & TxtMag1.Text, 2, 2)
                    ' After an address insert the form stays in edit mode with empty fields, so
                    ' further addresses can be typed for the same store.
                    bChoixNewMag = True
                Else
                    ' Renaming an address also moves the default address of pieces that pointed to
                    ' the old one in this store, then rebuilds the node key.
                    ExecuteSQL("update ad_stockage set id_adr=" & FcStr(TxtMag0.Text) & ",des_adr=" & FcStr(TxtMag1.Text) & " where id_adr=" & FcStr(ExtCodeFamille(NodeEnCours)) & " and id_mag=" & FcStr(NodeEnCours.Parent.Name))
                    ExecuteSQL("update pieces set defadr=" & FcStr(TxtMag0.Text) & " where defadr=" & FcStr(ExtCodeFamille(NodeEnCours)) & " and defmag=" & FcStr(NodeEnCours.Parent.Name))
                    NodeEnCours.Name = NodeEnCours.Parent.Name & TxtMag0.Text
                    NodeEnCours.Text = TxtMag0.Text & " - " & TxtMag1.Text
                End If
            End If

            If TRVMagasins.GetNodeCount(True) > 0 Then
                If Not bChoixNewMag Then TRVMagasins.Enabled = True

                NodeEnCours.EnsureVisible()
                TRVMagasins.SelectedNode = NodeEnCours

                TlbMagasins.Items(2).Enabled = True
                TlbMagasins.Items(4).Enabled = True
                TlbMagasins.Items(6).Enabled = True

                ' When a single root node is left, the tree is re-read through LectureMag, which
                ' reselects its first node and refreshes the panel.
                If TRVMagasins.Nodes.Count = 1 And Not bChoixNewMag Then LectureMag()
            End If

            ' Except after an address insert, the edit mode ends and the controls locked by
            ' TlbMagasins are released.
            If Not bChoixNewMag Then
                LblExplique.Visible = False
                CmdVA0.Visible = False
                CmdVA1.Visible = False
                FraMagasins.Enabled = False
                TlbFonctions.Visible = True
                TlbMagasins.Enabled = True
                C1FGStocks.Enabled = True
                C1Cbo_ZMag.Enabled = True
                NumActionEnCours = -1
            Else
                TxtMag0.Text = "" : TxtMag1.Text = ""
                TxtMag0.Focus()
            End If

            vgBoolCalcEcrPiece = True
        Catch ex As Exception
            ' Any error in the inserts, updates or tree changes shows message 26 and leaves the
            ' form in edit mode.
            Obj_Res_SYP.Message(26, "")
        End Try
    End Sub
    Private Sub TlbMagasins_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbMagasins_Button13.Click, _TlbMagasins_Button12.Click, _TlbMagasins_Button11.Click, _TlbMagasins_Button10.Click, _TlbMagasins_Button9.Click, _TlbMagasins_Button8.Click, _TlbMagasins_Button7.Click, _TlbMagasins_Button6.Click, _TlbMagasins_Button5.Click, _TlbMagasins_Button4.Click, _TlbMagasins_Button3.Click, _TlbMagasins_Button2.Click, _TlbMagasins_Button1.Click

        Select Case TlbMagasins.Items.IndexOf(CType(eventSender, ToolStripItem))
            ' Buttons 0, 2 and 4 open the edit mode: the tree, toolbars and grids are locked and
            ' only the detail frame and CmdVA0 and CmdVA1 stay usable.
            Case 0, 2, 4
                C1Cbo_ZMag.Enabled = False
                FraMagasins.Enabled = True
                TRVMagasins.Enabled = False
                TlbFonctions.Visible = False
                TlbMagasins.Enabled = False
                CmdVA0.Visible = True
                CmdVA1.Visible = True
                TxtMag0.Focus()
                C1FGStocks.Enabled = False

                NumActionEnCours = TlbMagasins.Items.IndexOf(CType(eventSender, ToolStripItem))

                ' Button 4 edits the displayed values, so the fields are kept; buttons 0 and 2
                ' start from empty fields.
                If NumActionEnCours <> 4 Then EffaceEcran()

                ' With an empty tree the only possible action is creating a store, with the zone
                ' pre-set from the filter when a real zone is filtered.
                If TRVMagasins.GetNodeCount(True) = 0 Then
                    ActionSurGroupe = True
                    LblMag0.Text = strTabVocab(2)
                    LblMag2.Visible = True
                    CboZMag.Visible = True

                    If C1Cbo_ZMag.SelectedIndex > 1 Then
                        CboZMag.Text = C1Cbo_ZMag.Text
                    Else
                        CboZMag.SelectedIndex = 0
                    End If
                Else
                    ' On an address node every button works on addresses; the explanation label is
                    ' shown except for button 4.
                    If NodeEnCours.ImageIndex = 2 Then
                        If TlbMagasins.Items.IndexOf(CType(eventSender, ToolStripItem)) <> 4 Then LblExplique.Visible = True

                        ActionSurGroupe = False
                    Else
                        ' On a store node, button 2 adds an address under it; buttons 0 and 4
                        ' create or edit a store.
                        If NumActionEnCours = 2 Then
                            LblMag0.Text = strTabVocab(3)
                            ActionSurGroupe = False
                            LblMag2.Visible = False
                            CboZMag.Visible = False
                            LblExplique.Visible = True
                        Else
                            ActionSurGroupe = True
                            If TlbMagasins.Items.IndexOf(CType(eventSender, ToolStripItem)) = 4 Then
                                ' TxtMag0 still holds the store id here because EffaceEcran is
                                ' skipped for button 4.
                                AfficheZMagasin(TxtMag0.Text)
                            Else
                                If C1Cbo_ZMag.SelectedIndex > 1 Then
                                    Me.CboZMag.Text = C1Cbo_ZMag.Text
                                Else
                                    CboZMag.SelectedIndex = 0
                                End If
                            End If
                        End If
                    End If
                End If
            Case 6
                ' Deletion runs only when the confirmation dialog returns True; errors go to
                ' Err_Suppression.
                If Obj_Res_SYP.Dialogue(23, 46, "", "", "", "") Then
                    On Error GoTo Err_Suppression

                    If NodeEnCours.ImageIndex = 2 Then
                        ExecuteSQL("delete from ad_stockage where id_adr=" & FcStr(ExtCodeFamille(NodeEnCours)) & " and id_mag=" & FcStr(NodeEnCours.Parent.Name))
                    Else
                        ExecuteSQL("delete from magasins where id_mag=" & FcStr(NodeEnCours.Name))
                    End If
                    ' The parent is saved before Remove, which detaches the node.
                    Dim NodeParent As TreeNode = NodeEnCours.Parent
                    NodeEnCours.Remove()
                    ' Mono selects no node when the removed one was the last of the tree; Windows selects its parent.
                    If TRVMagasins.SelectedNode Is Nothing And Not NodeParent Is Nothing Then NodeEnCours = NodeParent

                    On Error Resume Next

                    If TRVMagasins.GetNodeCount(True) > 0 Then
                        ' A current node no longer attached to a tree is replaced by the first
                        ' root node before being displayed.
                        If NodeEnCours.TreeView Is Nothing Then NodeEnCours = TRVMagasins.Nodes.Item(0)
                        TRVMagasins.SelectedNode = NodeEnCours
                        NodeEnCours.EnsureVisible()
                        AfficheApresSelection(NodeEnCours)
                    Else
                        ' When the tree became empty, LectureMag disables the tree and the buttons
                        ' that need a node.
                        LectureMag()
                    End If
                End If
                ' Keeps normal flow from reaching the error label below.
                Exit Sub
            Case 8
                If TRVMagasins.GetNodeCount(True) > 0 Then

                    Dim FrmCBarres As FrmCBarres
                    FrmCBarres = New FrmCBarres
                    FrmCBarres.iNatureDesCB = 0 '' CBs d'emplacements
                    ' Prechargement runs before the form is shown; RetourValide decides whether it
                    ' opens or is disposed.
                    FrmCBarres.Prechargement()

                    If RetourValide Then
                        ' For an address node the dialog gets its store and address; for a store
                        ' node it gets the store and "*" as address.
                        If NodeEnCours.ImageIndex = 2 Then
                            FrmCBarres.TxtMag0.Text = NodeEnCours.Parent.Name
                            FrmCBarres.TxtMag1.Text = ExtCodeFamille(NodeEnCours)
                        Else
                            FrmCBarres.TxtMag0.Text = NodeEnCours.Name
                            FrmCBarres.TxtMag1.Text = "*"
                        End If

                        FrmCBarres.RdbFiltre3.Checked = True
                        FrmCBarres.ShowDialog()
                    Else
                        FrmCBarres.Dispose()
                    End If
                End If
                Exit Sub
            Case 10 'Imprimer
                ' Printing runs only when vgUtilImprime is 1.
                If vgUtilImprime = 1 Then
                    ObjImpression.IdFonction = 8
                    If TRVMagasins.GetNodeCount(True) > 0 Then
                        If NodeEnCours.ImageIndex = 2 Then
                            ' ParamCourt limits the report to the current address or store; values
                            ' are wrapped in double quotes with Chr(34). An empty tree sends an
                            ' empty value.
                            ObjImpression.ParamCourt = "({ad_stockage.id_adr}=" & Chr(34) & ExtCodeFamille(NodeEnCours) & Chr(34) & " AND {ad_stockage.id_mag}=" & Chr(34) & NodeEnCours.Parent.Name & Chr(34) & ")"
                        Else
                            ObjImpression.ParamCourt = "({magasins.id_mag}=" & Chr(34) & NodeEnCours.Name & Chr(34) & ")"
                        End If
                    Else
                        ObjImpression.ParamCourt = ""
                    End If

                    ' ParamLong repeats the zone filter of LectureMag in the report's own field
                    ' syntax.
                    If C1Cbo_ZMag.SelectedIndex = 0 Then
                        ObjImpression.ParamLong = "isnull({magasins.id_zmag})"
                    ElseIf C1Cbo_ZMag.SelectedIndex = 1 Or C1Cbo_ZMag.SelectedIndex = -1 Then
                        ObjImpression.ParamLong = ""
                    Else
                        ObjImpression.ParamLong = "({magasins.id_zmag}=" & Chr(34) & C1Cbo_ZMag.Text & Chr(34) & ")"
                    End If
                    ObjImpression.Titre = LireChaine(330)
                    ObjImpression.Imprime()
                End If
                Exit Sub
            Case 12
                Me.Close()
                Exit Sub
        End Select
        Exit Sub

' Reached only from a failed delete; the tree is left unchanged and message 73 is shown.
Err_Suppression:
        Obj_Res_SYP.Message(73, "")
    End Sub

    Private Sub CmdVA1_Click( _
                            ByVal sender As System.Object, _
                            ByVal e As System.EventArgs) _
                            Handles CmdVA1.Click
        ' Cancelling redisplays the current node, since the edit may have cleared or changed the
        ' fields, and re-enables the tree and its buttons when it has nodes.
        If TRVMagasins.GetNodeCount(True) > 0 Then

            NodeEnCours.EnsureVisible()
            AfficheApresSelection(NodeEnCours)
            TRVMagasins.SelectedNode = NodeEnCours
            TRVMagasins.Enabled = True

            TlbMagasins.Items(2).Enabled = True
            TlbMagasins.Items(4).Enabled = True
            TlbMagasins.Items(6).Enabled = True

        End If
        ' These lines undo the locking done when TlbMagasins opened the edit mode.
        LblExplique.Visible = False
        CmdVA0.Visible = False
        CmdVA1.Visible = False
        FraMagasins.Enabled = False
        TlbFonctions.Visible = True
        TlbMagasins.Enabled = True
        C1FGStocks.Enabled = True
        C1Cbo_ZMag.Enabled = True
        NumActionEnCours = -1
    End Sub

    Private Sub C1FGAbsents_MouseDown( _
                                    ByVal sender As Object, _
                                    ByVal e As System.Windows.Forms.MouseEventArgs) _
                                    Handles C1FGAbsents.MouseDown
        ' A right click with a data row selected stores the current row's piece id, the grid and
        ' the form title in shared variables and attaches the shared piece menu to the form; the
        ' row used is the grid's current row, not necessarily the one under the mouse.
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGAbsents.Row > 0 Then
            vgIdPiece_Info = C1FGAbsents.Item(C1FGAbsents.Row, 0)
            vgC1FGPrGrid = C1FGAbsents
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub

    Private Sub C1FGStocks_MouseDown( _
                            ByVal sender As Object, _
                            ByVal e As System.Windows.Forms.MouseEventArgs) _
                            Handles C1FGStocks.MouseDown
        ' Same as for the absent grid, using the stock grid's current row.
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGStocks.Row > 0 Then
            vgIdPiece_Info = C1FGStocks.Item(C1FGStocks.Row, 0)
            vgC1FGPrGrid = C1FGStocks
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub
End Class
