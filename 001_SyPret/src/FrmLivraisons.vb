' Shows the lines of one order (vgIdCde) in a grid, receives their outstanding quantities into
' stock, edits a single line in a dialog, and closes the order with a new state and total. Load
' reads the order header into shared globals, including the exchange rate vgValChange that
' ReceptionLigne needs later, so Load must run before any reception. RemplirVsFLignes rebuilds the
' grid from the database after every change. The toolbar handlers read the grid back by fixed
' column index, so the column order it builds is shared by every method here. The order state is
' written to the database only when the form is closed through the Lines toolbar.
Option Strict Off
Option Explicit On

Friend Class FrmLivraisons
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets up toolbars, captions and alignment. The grid columns are: 0 line id, 1 ordered
    ''' quantity, 2 delivered quantity, 3 part reference (empty for free-text lines), 4 description,
    ''' 5 price, 6 discount, 7 unit, 8 conversion factor, 9 comment, 10 planned date.
    ''' </summary>
    Private Sub FrmLivraisons_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim BoolRet As Boolean
        Dim i As Integer
        Dim rsPieces As DataSet
        Dim rsStocks As DataSet

        Obj_Res_SYP.InitToolStrip(TlbLignes, 2, New Short() {0S, 2S}, New Short() {74S, 27S}, New Short() {467S, 22S})
        Obj_Res_SYP.InitToolStrip(TlbFonctions, 2, New Short() {0S, 2S}, New Short() {99S, 39S}, New Short() {637S, 213S})

        Me.Text = LireChaine(502)
        ChkLivr.Text = LireChaine(503)

        C1FGLignes.Cols.Item(0).Caption = LireChaine(320)
        C1FGLignes.Cols.Item(1).Caption = LireChaine(325)
        C1FGLignes.Cols.Item(2).Caption = LireChaine(326)
        C1FGLignes.Cols.Item(3).Caption = "Ref."
        C1FGLignes.Cols.Item(4).Caption = LireChaine(29)
        C1FGLignes.Cols.Item(5).Caption = LireChaine(114)
        C1FGLignes.Cols.Item(6).Caption = LireChaine(101)
        C1FGLignes.Cols.Item(7).Caption = LireChaine(123)
        C1FGLignes.Cols.Item(8).Caption = LireChaine(338)
        C1FGLignes.Cols.Item(9).Caption = LireChaine(31)
        C1FGLignes.Cols.Item(10).Caption = LireChaine(434)

        Call Init_C1FG(C1FGLignes, 2S)

        C1FGLignes.Cols(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
        C1FGLignes.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
        C1FGLignes.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
        C1FGLignes.Cols(3).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
        C1FGLignes.Cols(4).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
        C1FGLignes.Cols(5).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
        C1FGLignes.Cols(6).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
        C1FGLignes.Cols(7).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
        C1FGLignes.Cols(8).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
        C1FGLignes.Cols(9).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
        C1FGLignes.Cols(10).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

        ' Reads the order header. The order must exist, because row 0 is read without a check.
        OuvrirDataSet("select id_tiers,etat_cde,v_change from commandes where n_cde=" & FcStr(vgIdCde), rsPieces)
        vgIdTiers = rsPieces.Tables.Item(0).Rows(0)(0)
        vgEtatCde = rsPieces.Tables.Item(0).Rows(0)(1)
        vgValChange = rsPieces.Tables.Item(0).Rows(0)(2)
        rsPieces.Dispose()

        ' State 4 ticks the delivered box. Closing the form writes 4 back when the box is ticked
        ' and 3 when it is not.
        If vgEtatCde = 4 Then
            ChkLivr.CheckState = System.Windows.Forms.CheckState.Checked
        End If

        Call RemplirVsFLignes()

    End Sub
    ''' <summary>
    ''' Clears the grid down to its header row, then adds one row per order line in id_ligne order.
    ''' </summary>
    Private Sub RemplirVsFLignes()
        Dim i As Integer
        Dim rsPieces As DataSet
        Dim rsLibres As DataSet

        C1FGLignes.Rows.Count = 1

        OuvrirDataSet("select id_ligne,type_ligne,vol_cde,qt_livr,id_piece,prix,v_remise,id_unit,vconv_u,comm,dlprev,lib_mo from lignes where n_cde=" & FcStr(vgIdCde) & " order by id_ligne", rsPieces)

        For i = 0 To rsPieces.Tables.Item(0).Rows.Count - 1
            ' type_ligne 0 is a part line, and its description comes from a separate lookup in
            ' pieces. Any other type leaves column 3 empty and shows lib_mo instead. The other
            ' handlers use that empty reference to tell the two kinds apart.
            If rsPieces.Tables.Item(0).Rows(i)(1) = 0 Then
                OuvrirDataSet("select des_piece from pieces where id_piece=" & FcStr(rsPieces.Tables.Item(0).Rows(i)(4)), rsLibres)
                C1FGLignes.AddItem(rsPieces.Tables.Item(0).Rows(i)(0) & vbTab & AfficheNum(4, rsPieces.Tables.Item(0).Rows(i)(2)) & vbTab & AfficheNum(4, rsPieces.Tables.Item(0).Rows(i)(3)) & vbTab & rsPieces.Tables.Item(0).Rows(i)(4) & vbTab & rsLibres.Tables.Item(0).Rows(0)(0) & vbTab & AfficheNum(7, rsPieces.Tables.Item(0).Rows(i)(5)) & vbTab & AfficheNum(5, rsPieces.Tables.Item(0).Rows(i)(6)) & vbTab & rsPieces.Tables.Item(0).Rows(i)(7) & vbTab & AfficheNum(5, rsPieces.Tables.Item(0).Rows(i)(8)) & vbTab & rsPieces.Tables.Item(0).Rows(i)(9) & vbTab & AfficheDate(0, rsPieces.Tables.Item(0).Rows(i)(10)))
                rsLibres.Dispose()
            Else
                C1FGLignes.AddItem(rsPieces.Tables.Item(0).Rows(i)(0) & vbTab & AfficheNum(4, rsPieces.Tables.Item(0).Rows(i)(2)) & vbTab & AfficheNum(4, rsPieces.Tables.Item(0).Rows(i)(3)) & vbTab & "" & vbTab & rsPieces.Tables.Item(0).Rows(i)(11) & vbTab & AfficheNum(7, rsPieces.Tables.Item(0).Rows(i)(5)) & vbTab & AfficheNum(5, rsPieces.Tables.Item(0).Rows(i)(6)) & vbTab & rsPieces.Tables.Item(0).Rows(i)(7) & vbTab & AfficheNum(5, rsPieces.Tables.Item(0).Rows(i)(8)) & vbTab & rsPieces.Tables.Item(0).Rows(i)(9) & vbTab & AfficheDate(0, rsPieces.Tables.Item(0).Rows(i)(10)))
            End If
        Next
        rsPieces.Dispose()

        C1FGLignes.AutoSizeCols()

    End Sub
    Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click, _TlbFonctions_Button2.Click, _TlbFonctions_Button3.Click

        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The action is chosen by the button's position on its toolbar: 0 receives, 2 edits, and 1
        ' does nothing.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0 'Reception

                If Obj_Res_SYP.Dialogue(842S, 843S) Then
                    Dim BoolRet As Boolean
                    BoolRet = True
                    Dim i As Short
                    Dim rsStocks As DataSet

                    ' Rows whose ordered quantity is not above the delivered quantity are skipped.
                    ' A free-text row with an outstanding quantity cannot be received, so it only
                    ' marks the batch as failed. A part row with ordered 10 and delivered 4 goes
                    ' to ReceptionLigne, which receives 6.
                    For i = 1S To C1FGLignes.Rows.Count - 1
                        If Trim(C1FGLignes.Item(i, 3)) = "" Then
                            If CSng(C1FGLignes.Item(i, 1)) > CSng(C1FGLignes.Item(i, 2)) Then
                                BoolRet = False
                            End If
                        Else
                            If CSng(C1FGLignes.Item(i, 1)) > CSng(C1FGLignes.Item(i, 2)) Then
                                If Not ReceptionLigne(i) Then BoolRet = False
                            End If
                        End If
                    Next

                    ' Reloads the grid so column 2 shows the delivered quantities just written,
                    ' then moves the selection to the first row.
                    Call RemplirVsFLignes()
                    C1FGLignes.Row = 1
                    C1FGLignes.ShowCell(1, 0)

                    ' A single failed line shows the message and leaves the box unticked. Ticking
                    ' it here changes the screen only; the state is saved when the form closes.
                    If Not BoolRet Then
                        Obj_Res_SYP.Message(638S)
                    Else
                        ChkLivr.CheckState = System.Windows.Forms.CheckState.Checked
                    End If
                End If

            Case 1

            Case 2 'Modif

                ' Row 0 is the header, so a data row must be selected.
                If C1FGLignes.Row > 0 Then

                    If Trim(C1FGLignes.Item(C1FGLignes.Row, 3)) = "" Then
                        vgTypeLigneCde = 1S
                    Else
                        vgTypeLigneCde = 0S
                        vgIdPiece = C1FGLignes.Item(C1FGLignes.Row, 3)
                    End If

                    vgFrmLigneLivr = New FrmLigneLivr
                    Dim rsQte As DataSet

                    Dim i As Short
                    ' Keeps the selected row so it can be selected again after the grid is
                    ' rebuilt.
                    i = C1FGLignes.Row

                    If vgTypeLigneCde = 1 Then
                        vgFrmLigneLivr.TxtPieces10.Text = C1FGLignes.Item(C1FGLignes.Row, 0)
                        vgFrmLigneLivr.TxtPieces11.Text = C1FGLignes.Item(C1FGLignes.Row, 4)
                        vgFrmLigneLivr.TxtPieces12.Text = C1FGLignes.Item(C1FGLignes.Row, 1)
                        vgFrmLigneLivr.TxtPieces13.Text = C1FGLignes.Item(C1FGLignes.Row, 2)
                        ' Remaining quantity is ordered minus delivered, floored at zero. Ordered
                        ' 5 and delivered 7 gives -2, which is shown as "0".
                        vgFrmLigneLivr.TxtPieces14.Text = CSng(vgFrmLigneLivr.TxtPieces12.Text) - CSng(vgFrmLigneLivr.TxtPieces13.Text)
                        If CSng(vgFrmLigneLivr.TxtPieces14.Text) < 0 Then vgFrmLigneLivr.TxtPieces14.Text = "0"
                        vgFrmLigneLivr.TxtPieces20.Text = C1FGLignes.Item(C1FGLignes.Row, 5)
                        vgFrmLigneLivr.TxtPieces21.Text = C1FGLignes.Item(C1FGLignes.Row, 6)
                        ' Invoiced quantity and amount are not in the grid, so they are read from
                        ' the database for this line. The stored type_ligne 1 selects RdbType0;
                        ' any other value selects RdbType1.
                        OuvrirDataSet("select qtefact,mt_fact,type_ligne from lignes where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & CLng(C1FGLignes.Item(C1FGLignes.Row, 0)), rsQte)
                        vgFrmLigneLivr.TxtPieces16.Text = AfficheNum(4, rsQte.Tables.Item(0).Rows(0)(0))
                        vgFrmLigneLivr.TxtPieces17.Text = AfficheNum(4, rsQte.Tables.Item(0).Rows(0)(1))
                        If rsQte.Tables.Item(0).Rows(0)(2) = 1 Then
                            vgFrmLigneLivr.RdbType0.PerformClick()
                        Else
                            vgFrmLigneLivr.RdbType1.PerformClick()
                        End If
                    Else
                        vgFrmLigneLivr.TxtPieces0.Text = C1FGLignes.Item(C1FGLignes.Row, 0)
                        vgFrmLigneLivr.TxtPieces1.Text = vgIdPiece
                        vgFrmLigneLivr.TxtPieces2.Text = C1FGLignes.Item(C1FGLignes.Row, 1)
                        vgFrmLigneLivr.TxtPieces3.Text = C1FGLignes.Item(C1FGLignes.Row, 7)
                        vgFrmLigneLivr.TxtPieces4.Text = C1FGLignes.Item(C1FGLignes.Row, 8)
                        vgFrmLigneLivr.TxtPieces5.Text = C1FGLignes.Item(C1FGLignes.Row, 2)
                        ' Same remaining-quantity rule as for free-text lines, applied to the part
                        ' fields of the dialog.
                        vgFrmLigneLivr.TxtPieces6.Text = CSng(vgFrmLigneLivr.TxtPieces2.Text) - CSng(vgFrmLigneLivr.TxtPieces5.Text)
                        If CSng(vgFrmLigneLivr.TxtPieces6.Text) < 0 Then vgFrmLigneLivr.TxtPieces6.Text = "0"
                        vgFrmLigneLivr.TxtPieces18.Text = C1FGLignes.Item(C1FGLignes.Row, 5)
                        vgFrmLigneLivr.TxtPieces19.Text = C1FGLignes.Item(C1FGLignes.Row, 6)
                        OuvrirDataSet("select qtefact,mt_fact from lignes where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & CLng(C1FGLignes.Item(C1FGLignes.Row, 0)), rsQte)
                        vgFrmLigneLivr.TxtPieces8.Text = AfficheNum(4, rsQte.Tables.Item(0).Rows(0)(0))
                        vgFrmLigneLivr.TxtPieces9.Text = AfficheNum(4, rsQte.Tables.Item(0).Rows(0)(1))
                    End If
                    rsQte.Dispose()

                    ' The dialog is modal. The grid is reloaded only if the shared RetourValide
                    ' flag is set afterwards.
                    vgFrmLigneLivr.ShowDialog()
                    vgFrmLigneLivr.Dispose()

                    If RetourValide Then
                        Call RemplirVsFLignes()
                        C1FGLignes.Row = i
                        C1FGLignes.ShowCell(i, 0)
                    End If

                Else
                    Beep()
                    Obj_Res_SYP.Message(282S)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Receives the outstanding quantity of one part row. It updates stock, the movement log, the
    ''' order line and the part, and returns False when nothing was written or the writes were
    ''' rolled back.
    ''' </summary>
    Private Function ReceptionLigne(ByVal iLigne As Short) As Boolean
        Dim rsRcpt As DataSet
        Dim rsLigne As DataSet
        Dim rsPiece As DataSet
        Dim sgQte As Single 'qte réceptionnée
        Dim sgVal As Single 'montant de ces articles
        Dim sgPrTotCde As Single 'Nouveau montant de la ligne
        Dim sgPrixMoyen As Single 'nouveau prix moyen de l'article
        Dim dbPrixInit As Single 'ancien prix moyen de l'article
        Dim dbQteInit As Single 'ancien stock de l'article
        Dim bytUnic As Short 'gestion ou Non des uniques
        Dim sgQteUnic As Single
        Dim strUnic As String 'N°uniques de la réception
        Dim strMagasin As String 'Magasin de l'article
        Dim strAdresse As String 'Adresse de l'article
        Dim bytRetour As Short

        ReceptionLigne = True 'réception sans erreurs

        ' The part reference is put in the global vgIdPiece, and every query below uses it.
        vgIdPiece = C1FGLignes.Item(iLigne, 3)

        'On récupère l'adresse dans laquelle on stocke les articles
        '***********************************************************
        OuvrirDataSet("select defmag,defadr from pieces where id_piece=" & FcStr(vgIdPiece), rsRcpt)

        ' A part with no default store is refused before any write.
        If Not IsDBNull(rsRcpt.Tables.Item(0).Rows(0)(0)) Then

            strMagasin = rsRcpt.Tables.Item(0).Rows(0)(0)
            strAdresse = rsRcpt.Tables.Item(0).Rows(0)(1)
            rsRcpt.Dispose()
            'Calcul de la quantité réceptionnée
            '***********************************
            sgQte = CSng(C1FGLignes.Item(iLigne, 1)) - CSng(C1FGLignes.Item(iLigne, 2))
            'Calcul de la valeur de ces pièces
            '***********************************
            sgVal = CSng(C1FGLignes.Item(iLigne, 8)) * sgQte
            'Calcul montant de la ligne pour vérifier que le montant de la ligne de cde est != et sup au montant ligne livraisons déjà facturés
            OuvrirDataSet("select prix,v_remise,qt_livr from lignes where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & CLng(C1FGLignes.Item(iLigne, 0)), rsLigne)
            ' New line amount is net price times the database's delivered quantity plus the
            ' quantity received now. Price 100, discount 10, 4 delivered and 6 received gives 90 ×
            ' 10 = 900, which is stored in mt_actu.
            sgPrTotCde = rsLigne.Tables.Item(0).Rows(0)(0) * (1 - (rsLigne.Tables.Item(0).Rows(0)(1) / 100)) * (rsLigne.Tables.Item(0).Rows(0)(2) + sgQte)

            'Calcul du nouveau PUMP payé SAUF s'il est négatif
            '**************************************************
            sgPrixMoyen = (rsLigne.Tables.Item(0).Rows(0)(0) * (1 - (rsLigne.Tables.Item(0).Rows(0)(1) / 100)) * vgValChange) / CSng(C1FGLignes.Item(iLigne, 8))
            rsLigne.Dispose()

            'Récupération des stocks et prix actuels de l'article
            '*****************************************************
            OuvrirDataSet("select qte_stock,prix,unicite,idinterv from pieces where id_piece=" & FcStr(vgIdPiece), rsRcpt)
            strUnic = FcStr(rsRcpt.Tables.Item(0).Rows(0)(3))

            ' When current stock is negative, the stock location gets only what is left after
            ' covering the shortfall. Stock -10 and 72 received adds 62.
            If rsRcpt.Tables.Item(0).Rows(0)(0) < 0 Then
                sgQteUnic = sgVal + rsRcpt.Tables.Item(0).Rows(0)(0)
            Else
                sgQteUnic = sgVal
            End If

            bytUnic = rsRcpt.Tables.Item(0).Rows(0)(2)
            ' Parts tracked individually (unicite 1) must arrive in whole stock units. A
            ' fractional quantity such as 7.5 aborts before any write.
            If bytUnic = 1 And sgVal <> Int(sgVal) Then
                Beep()
                ReceptionLigne = False
                rsRcpt.Dispose()
                Exit Function
            End If

            ' Despite its name, dbQteInit holds the stock after the reception (current stock plus
            ' received). It is both the divisor of the weighted average and the balance written to
            ' the movement log.
            dbQteInit = rsRcpt.Tables.Item(0).Rows(0)(0) + sgVal

            'Nouveau PMP
            '************
            If rsRcpt.Tables.Item(0).Rows(0)(0) < 0 Then
                dbPrixInit = sgPrixMoyen
            Else
                dbPrixInit = ((rsRcpt.Tables.Item(0).Rows(0)(0) * rsRcpt.Tables.Item(0).Rows(0)(1)) + (sgVal * sgPrixMoyen)) / dbQteInit
            End If
            rsRcpt.Dispose()

            ' The transaction is stored in the shared vgTransaction. It commits after the last
            ' update and rolls back on any exception, leaving the grid unchanged so the caller
            ' carries on with the next row.
            vgTransaction = vgConnexion.BeginTransaction

            Try
                ' Stock is kept per part, store and address. A missing row is inserted with the
                ' received quantity; an existing row is increased by it.
                OuvrirDataSet("select qte_stockee from stock where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(strMagasin) & " and id_adr=" & FcStr(strAdresse), rsRcpt)
                If rsRcpt.Tables.Item(0).Rows.Count = 0 Then
                    ExecuteSQL("insert into stock values(" & FcStr(vgIdPiece) & "," & FcStr(strMagasin) & "," & FcStr(strAdresse) & "," & FcNum(sgQteUnic) & ")")
                Else
                    ExecuteSQL("update stock set qte_stockee=qte_stockee+" & FcNum(sgQteUnic) & " where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(strMagasin) & " and id_adr=" & FcStr(strAdresse))
                End If
                rsRcpt.Dispose()
                'MVT automatique ecriture mvts_pieces
                ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(LireChaine(509) & " " & vgIdCde) & "," & FcDate(2, Now) & "," & FcNum(sgVal) & "," & FcNum(dbQteInit) & "," & FcNum(sgPrixMoyen) & ",null," & FcStr(vgIdCde) & "," & CLng(C1FGLignes.Item(iLigne, 0)) & "," & FcStr(strMagasin) & "," & FcStr(strAdresse) & "," & strUnic & ",null,null,null,1,null,null,null,null,null,null," & FcStr(vgId_Util) & ")")
                'MAJ des tables pieces et lignes
                ExecuteSQL("update lignes set qt_livr=qt_livr+" & FcNum(sgQte) & ",qt_alivrer=0,mt_actu=" & FcNum(sgPrTotCde) & ",dd_livr=" & FcDate(1, Now) & " where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & CLng(C1FGLignes.Item(iLigne, 0)))
                ExecuteSQL("update pieces set prix=" & FcNum(dbPrixInit) & ",qt_cde=qt_cde-" & FcNum(sgVal) & ",qte_stock=qte_stock+" & FcNum(sgVal) & ",qt_dispo=qt_dispo+" & FcNum(sgVal) & " where id_piece=" & FcStr(vgIdPiece))
                vgTransaction.Commit()

            Catch

                vgTransaction.Rollback()
                ReceptionLigne = False
                rsRcpt.Dispose()
                Exit Function
            End Try

            ' For individually tracked parts, the serial-number dialog opens after the commit.
            ' Store, address and quantity are passed through globals, and vgQteUniques is set from
            ' the whole resulting stock.
            If bytUnic = 1 Then
                vgActionUniques = 1
                vgIdMagasin = strMagasin
                vgIdAdresse = strAdresse
                vgQteUniques = Int(dbQteInit)
                Dim Frm As FrmGestionUniques = New FrmGestionUniques
                Frm.ShowDialog()
                Frm.Dispose()
            End If

            ' Raised after every successful reception; this form never reads it.
            vgBoolCalcEcrPiece = True

        Else
            ReceptionLigne = False
            rsRcpt.Dispose()
        End If

    End Function

    ''' <summary>
    ''' Button 0 opens the third-party information for the order's tiers, and button 2 closes the
    ''' order.
    ''' </summary>
    Private Sub TlbLignes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbLignes_Button1.Click, _TlbLignes_Button2.Click, _TlbLignes_Button3.Click

        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                vgIdTiers_Info = vgIdTiers
                Dim Frm As frmInformationTiers = New frmInformationTiers
                Frm.ShowDialog()
            Case 1
            Case 2
                Dim i As Short
                Dim rsMt As DataSet
                If ChkLivr.CheckState = System.Windows.Forms.CheckState.Checked Then
                    i = 4S
                Else
                    i = 3S
                End If
                ' The order total is recomputed over all lines as price × ordered quantity × (1 −
                ' discount/100). Lines of 10 × 100 at 10% and 2 × 50 at 0% total 900 + 100 = 1000.
                ' It is saved with state 4 when the box is ticked and state 3 when it is not.
                OuvrirDataSet("select sum(prix*vol_cde*(1-(v_remise/100))) from lignes where n_cde=" & FcStr(vgIdCde), rsMt)
                ExecuteSQL("update commandes set etat_cde=" & i & ",mt_cde=" & FcNum(rsMt.Tables.Item(0).Rows(0)(0)) & " where n_cde=" & FcStr(vgIdCde))
                rsMt.Dispose()
                Me.Close()
        End Select
    End Sub
    Private Sub C1FGLignes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGLignes.DoubleClick
        ' A double-click runs the edit action, the third button on the functions toolbar.
        _TlbFonctions_Button3.PerformClick()
    End Sub
    Private Sub C1FGLignes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGLignes.MouseDown
        ' A right-click with a data row selected hands that row's part reference to the shared
        ' part menu. For a free-text row the reference is empty. The menu stays attached to the
        ' form afterwards.
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGLignes.Row > 0 Then
            vgIdPiece_Info = C1FGLignes.Item(C1FGLignes.Row, 3)
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub

End Class
