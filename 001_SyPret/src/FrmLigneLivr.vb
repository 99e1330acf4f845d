Option Strict Off
Option Explicit On
Partial Friend Class FrmLigneLivr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Default warehouse and address of the part, read from pieces.defmag/defadr in
    ''' FrmLigneLivr_Load. RdbPiece0_Click copies them into TxtMag0/TxtMag1 whenever that option is
    ''' chosen.
    ''' </summary>
    Private strMagDef As String
    Private strAdrDef As String

    ''' <summary>
    ''' Passes the values of TxtPieces2, TxtPieces18 and TxtPieces19 into a modal FrmModifLigneCde.
    ''' Nothing is read back from it after it closes.
    ''' </summary>
    Private Sub CmdModif_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdModif.Click
        Dim objFrmModLigneCde As New FrmModifLigneCde
        objFrmModLigneCde.TxtPieces0.Text = TxtPieces2.Text
        objFrmModLigneCde.TxtPieces1.Text = TxtPieces18.Text
        objFrmModLigneCde.TxtPieces2.Text = TxtPieces19.Text
        objFrmModLigneCde.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sets button images and captions, then prepares one of two layouts chosen by vgTypeLigneCde.
    ''' A value of 0 shows FraType0 for a parts order line; any other value shows FraType1 for a
    ''' service line.
    ''' </summary>
    Private Sub FrmLigneLivr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim MonDS As DataSet
        Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
        Obj_Res_SYP.InitBouton(CmdModif, 39, 0, 66)

        Me.Text = LireChaine(504)

        If vgTypeLigneCde = 0 Then 'Pour une ligne de commandes de pièces
            FraType0.Visible = True
            LblPieces0.Text = LireChaine(320)  'Libéllé de la pièce
            LblPieces1.Text = strTabVocab(11)
            LblPieces2.Text = LireChaine(325)  'Quantité commandée"
            LblPieces3.Text = LireChaine(123)  'Quantité livrée"
            LblPieces4.Text = LireChaine(338) 'Prix actualisé"
            LblPieces5.Text = LireChaine(505) 'Quantité à livrer"
            LblPieces6.Text = LireChaine(326) 'Montant"
            LblPieces7.Text = LireChaine(434) 'Date de livraison prévisionnel"
            LblPieces8.Text = LireChaine(478) 'Quantité facturée
            LblPieces9.Text = LireChaine(447) 'Montant facturé
            LblPieces18.Text = LireChaine(114) 'Qté
            LblPieces19.Text = LireChaine(101) 'Prix Unit Px Act HT    
            RdbPiece0.Text = LireChaine(129) 'dans
            RdbPiece1.Text = LireChaine(516) 'vers
            ChkEmplDef.Text = LireChaine(817) 'Emplacement par défaut

            ' The parts date defaults to the current date and time with format 1. The service
            ' branch uses Today with format 0, which matches the separate date-time and date-only
            ' handlers of TxtPieces7 and TxtPieces15.
            TxtPieces7.Text = AfficheDate(1, Now)
            ' Only defmag decides the mode. When it is set, PerformClick raises RdbPiece0_Click,
            ' which fills TxtMag0/TxtMag1 with the defaults. Otherwise RdbPiece1 is forced and
            ' RdbPiece0 is disabled, so a location must be picked before validating.
            OuvrirDataSet("select defmag,defadr from pieces where id_piece=" & FcStr(vgIdPiece), MonDS)
            If Not IsDBNull(MonDS.Tables(0).Rows(0).Item(0)) Then
                strMagDef = MonDS.Tables(0).Rows(0).Item(0)
                strAdrDef = MonDS.Tables(0).Rows(0).Item(1)
                RdbPiece0.PerformClick()
            Else
                RdbPiece1.PerformClick()
                RdbPiece0.Enabled = False
            End If
            MonDS.Dispose()
        Else 'Pour une ligne de commandes de prestations
            FraType1.Visible = True
            LblPieces10.Text = LireChaine(320)  'Libéllé de la prestation
            LblPieces11.Text = LireChaine(29)   'Description
            LblPieces12.Text = LireChaine(325)  'Quantité commandée
            LblPieces13.Text = LireChaine(505)  'Quantité la livrer
            LblPieces14.Text = LireChaine(326)  'Montant
            LblPieces15.Text = LireChaine(434)  'Date de livraison prévisionnel
            LblPieces16.Text = LireChaine(478)  'Quantité facturée
            LblPieces17.Text = LireChaine(447)  'Montant facturé
            LblPieces20.Text = LireChaine(114)  'Qté
            LblPieces21.Text = LireChaine(101)  'Prix Unit Px Act HT"
            RdbType0.Text = LireChaine(479)     'Mise à disposition
            RdbType1.Text = LireChaine(480)     'Prestation à effectuer

            TxtPieces15.Text = AfficheDate(0, Today)
        End If
    End Sub

    ''' <summary>
    ''' Validates the entry and writes the delivery in one transaction. Parts lines with a positive
    ''' quantity receive stock, negative quantities return it, and service lines only update the
    ''' order line. Each rejection or rollback exits early with message 26 or 546 and leaves the
    ''' form open. Only success reaches the final lines that set vgBoolCalcEcrPiece and close the
    ''' form.
    ''' </summary>
    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
        Dim MonDS As DataSet
        Dim strReq As String
        Dim strIdInterv As String
        Dim dblPxActHT As Single
        Dim dblPxActHTMvt As Single
        Dim dblPxAvHT As Single
        Dim dblQteBlRocu As Single
        Dim dblQteStock As Single
        Dim dblAEntrerEnStock As Single
        Dim dblPrixMvt As Single
        Dim dblPrixAct As Single
        Dim intUnicite As Short

        If vgTypeLigneCde = 0 Then 'livraison pour une ligne de commandes de pièces
            If TxtPieces6.Text = "" Or Not TesterNumerique_TxtBox(TxtPieces6) Or Not TesterNumerique_TxtBox(TxtPieces8) Or Not TesterNumerique_TxtBox(TxtPieces9) Or Not IsDate(TxtPieces7.Text) Then
                Beep()
                Obj_Res_SYP.Message(26, "")
                Exit Sub
            End If

            ' Refuses these cases: RdbPiece1 with no address in TxtMag1, a zero quantity in
            ' TxtPieces6, negative values in TxtPieces8 or TxtPieces9, or a date that DateDiff
            ' puts at least one whole day after Now.
            If (RdbPiece1.Checked And TxtMag1.Text = "") Or CSng(TxtPieces6.Text) = 0 Or CSng(TxtPieces8.Text) < 0 Or CSng(TxtPieces9.Text) < 0 Or DateDiff(DateInterval.Day, CDate(TxtPieces7.Text), Now) < 0 Then
                Beep()
                Obj_Res_SYP.Message(26, "")
                Exit Sub
            End If

            ' A positive quantity is a receipt. TxtPieces4 scales line units to stock units: with
            ' TxtPieces4 = 2 and TxtPieces6 = 5, dblQteBlRocu is 10.
            If CSng(TxtPieces6.Text) > 0 Then
                dblQteBlRocu = CSng(TxtPieces4.Text) * CSng(TxtPieces6.Text)
                OuvrirDataSet("select prix,v_remise,qt_livr,qt_alivrer from lignes where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & TxtPieces0.Text, MonDS)
                ' dblPxAvHT is the discounted line price times the total delivered after this
                ' entry. dblPxActHT is the discounted price per stock unit after vgValChange, e.g.
                ' price 100, discount 10, vgValChange 1 and factor 2 give 45.
                dblPxAvHT = MonDS.Tables(0).Rows(0).Item(0) * (1 - MonDS.Tables(0).Rows(0).Item(1) / 100) * (MonDS.Tables(0).Rows(0).Item(2) + TxtPieces6.Text)
                dblPxActHT = MonDS.Tables(0).Rows(0).Item(0) * (1 - MonDS.Tables(0).Rows(0).Item(1) / 100) * vgValChange / CSng(TxtPieces4.Text)
                ' qt_cde of the part is lowered only by what was still outstanding on the line.
                ' With qt_alivrer 3, TxtPieces6 5 and factor 2, it drops by 6 rather than 10.
                If MonDS.Tables(0).Rows(0).Item(3) < CSng(TxtPieces6.Text) Then
                    dblPxActHTMvt = CSng(TxtPieces4.Text) * MonDS.Tables(0).Rows(0).Item(3)
                Else
                    dblPxActHTMvt = dblQteBlRocu
                End If
                MonDS.Dispose()

                'Récuperation du prix actuel de la pièce en stock pour le mouvement"
                OuvrirDataSet("select qte_stock,prix,unicite,idinterv from pieces where id_piece=" & FcStr(vgIdPiece), MonDS)
                ' strIdInterv is already quoted by FcStr, so it is concatenated as is into the
                ' movement insert.
                strIdInterv = FcStr(MonDS.Tables(0).Rows(0).Item(3))
                ' A negative stock absorbs part of the receipt first, and only the rest goes into
                ' a location. Stock -4 plus 10 received puts 6 into stock rows. Stock -12 gives
                ' -2, which sends the movement down the path with no location.
                If MonDS.Tables(0).Rows(0).Item(0) < 0 Then
                    dblPrixMvt = dblQteBlRocu + MonDS.Tables(0).Rows(0).Item(0)
                Else
                    dblPrixMvt = dblQteBlRocu
                End If
                intUnicite = MonDS.Tables(0).Rows(0).Item(2)
                ' Parts with unicite 1 are counted in whole units, so a fractional stock quantity
                ' is refused before anything is written.
                If (intUnicite = 1) And (dblQteBlRocu <> Int(dblQteBlRocu)) Then
                    Beep()
                    Obj_Res_SYP.Message(26, "")
                    Exit Sub
                End If
                dblQteStock = MonDS.Tables(0).Rows(0).Item(0) + dblQteBlRocu
                ' The new price is the weighted average of stock on hand and the receipt: 10 at 40
                ' plus 10 at 45 gives 850 / 20 = 42.5. When stock is negative, the received unit
                ' price is taken as is.
                If MonDS.Tables(0).Rows(0).Item(0) < 0 Then
                    dblPrixAct = CDbl(dblPxActHT)
                Else
                    dblPrixAct = (MonDS.Tables(0).Rows(0).Item(0) * MonDS.Tables(0).Rows(0).Item(1) + dblQteBlRocu * dblPxActHT) / dblQteStock
                End If
                MonDS.Dispose()

                ' strReq is appended to the final pieces update, so qte_stock and qt_dispo move by
                ' the same stock quantity as the movement record.
                strReq = ",qte_stock=qte_stock+" & FcNum(dblQteBlRocu) & _
                ",qt_dispo=qt_dispo+" & FcNum(dblQteBlRocu)


                ' Every write below runs on vgTransaction. Any exception rolls all of them back
                ' and leaves the form open.
                vgTransaction = vgConnexion.BeginTransaction
                Try

                    ' A positive located quantity updates the stock row and records the movement
                    ' against TxtMag0/TxtMag1. Otherwise no stock row changes and the movement has
                    ' null location fields.
                    If dblPrixMvt > 0 Then

                        OuvrirDataSet("select qte_stockee from stock where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(TxtMag0.Text) & " and id_adr=" & FcStr(TxtMag1.Text), MonDS)

                        ' Adds to the row for this part, warehouse and address, or creates it when
                        ' none exists.
                        If MonDS.Tables(0).Rows.Count = 0 Then
                            ExecuteSQL("insert into stock values(" & FcStr(vgIdPiece) & "," & FcStr(TxtMag0.Text) & "," & FcStr(TxtMag1.Text) & "," & FcNum(dblPrixMvt) & ")")
                        Else
                            ExecuteSQL("update stock set qte_stockee=qte_stockee+" & FcNum(dblPrixMvt) & " where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(TxtMag0.Text) & " and id_adr=" & FcStr(TxtMag1.Text))
                        End If
                        MonDS.Dispose()

                        'Mise à jour du stock et création du mouvement de stock correspondant
                        ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(LireChaine(509) & " " & vgIdCde) & "," & _
                        FcDate(2, TxtPieces7.Text) & "," & FcNum(dblQteBlRocu) & "," & FcNum(dblQteStock) & "," & FcNum(dblPxActHT) & ",null," & _
                        FcStr(vgIdCde) & "," & TxtPieces0.Text & "," & FcStr(TxtMag0.Text) & "," & FcStr(TxtMag1.Text) & "," & strIdInterv & ",null,null,null,1,null,null,null,null,null,null," & FcStr(vgId_Util) & ")")
                    Else
                        'Mise à jour du stock et création du mouvement de stock correspondant
                        ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(LireChaine(509) & " " & vgIdCde) & "," & _
                        FcDate(2, TxtPieces7.Text) & "," & FcNum(dblQteBlRocu) & "," & FcNum(dblQteStock) & "," & FcNum(dblPxActHT) & ",null," & _
                        FcStr(vgIdCde) & "," & TxtPieces0.Text & ",null,null," & strIdInterv & ",null,null,null,3,null,null,null,null,null,null," & FcStr(vgId_Util) & ")")
                    End If

                    'Mise à jour des quantités livrées/à livrer de la ligne
                    dblAEntrerEnStock = TxtPieces2.Text - TxtPieces5.Text - TxtPieces6.Text
                    ' Computes TxtPieces2 minus TxtPieces5 minus TxtPieces6, floored at zero: 20 -
                    ' 8 - 5 gives 7, while 20 - 18 - 5 gives 0 rather than -2. qt_livr grows by
                    ' TxtPieces6 in line units, not stock units.
                    If dblAEntrerEnStock < 0 Then dblAEntrerEnStock = 0
                    ExecuteSQL("update lignes set qt_livr=qt_livr+" & FcNum(TxtPieces6.Text) & ",qt_alivrer=" & FcNum(dblAEntrerEnStock) & ",qtefact=" & FcNum(TxtPieces8.Text) & ",mt_fact=" & FcNum(TxtPieces9.Text) & ",mt_actu=" & FcNum(dblPxAvHT) & ",dd_livr=" & FcDate(1, TxtPieces7.Text) & " where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & TxtPieces0.Text)

                    ' The chosen location becomes the part's default only when it was picked
                    ' through RdbPiece1 with ChkEmplDef ticked.
                    If RdbPiece1.Checked And ChkEmplDef.CheckState = CheckState.Checked Then
                        strReq = strReq & ",defmag=" & FcStr(TxtMag0.Text) & ",defadr=" & FcStr(TxtMag1.Text)
                    End If

                    'Mise à jour du prix, de la quantité commandée de la pièce
                    ExecuteSQL("update pieces set prix=" & FcNum(dblPrixAct) & ",qt_cde=qt_cde-" & FcNum(dblPxActHTMvt) & strReq & " where id_piece=" & FcStr(vgIdPiece))
                    vgTransaction.Commit()
                Catch
                    vgTransaction.Rollback()
                    Obj_Res_SYP.Message(26, "")
                    Exit Sub
                End Try

                ' For unicite parts, FrmGestionUniques opens after the commit. The receiving
                ' location and the integer part of the new stock are placed in vg globals just
                ' before it opens.
                If intUnicite = 1 Then
                    vgActionUniques = 1
                    vgIdMagasin = TxtMag0.Text
                    vgIdAdresse = TxtMag1.Text
                    vgQteUniques = Int(dblQteStock)
                    Dim objFrmGestUnique As New FrmGestionUniques
                    objFrmGestUnique.ShowDialog()
                End If
                RetourValide = True
            Else
                ' A negative quantity is a return, and the sum with TxtPieces5 must stay
                ' non-negative. With 8 in TxtPieces5, -3 is accepted and -10 refused.
                If (CSng(TxtPieces6.Text) + CSng(TxtPieces5.Text)) >= 0 Then
                    dblQteBlRocu = CSng(TxtPieces4.Text) * CSng(TxtPieces6.Text)
                    OuvrirDataSet("select prix,v_remise,qt_livr,qt_alivrer,vol_cde from lignes where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & TxtPieces0.Text, MonDS)
                    dblPxAvHT = MonDS.Tables(0).Rows(0).Item(0) * (1 - MonDS.Tables(0).Rows(0).Item(1) / 100) * (MonDS.Tables(0).Rows(0).Item(2) + CSng(TxtPieces6.Text))
                    dblPxActHT = MonDS.Tables(0).Rows(0).Item(0) * (1 - MonDS.Tables(0).Rows(0).Item(1) / 100) * vgValChange / CSng(TxtPieces4.Text)
                    ' Ordered quantity is given back to the part. When the line has nothing left
                    ' to deliver, only the share beyond vol_cde - qt_livr counts: vol_cde 10,
                    ' qt_livr 10, return -3 and factor 1 give 3, floored at zero. Otherwise the
                    ' whole returned stock quantity is added back.
                    If MonDS.Tables(0).Rows(0).Item(3) <= 0 Then
                        dblPxActHTMvt = (MonDS.Tables(0).Rows(0).Item(4) - MonDS.Tables(0).Rows(0).Item(2) - CSng(TxtPieces6.Text)) * CSng(TxtPieces4.Text)
                        If dblPxActHTMvt < 0 Then dblPxActHTMvt = 0
                    Else
                        dblPxActHTMvt = dblQteBlRocu * -1
                    End If
                    MonDS.Dispose()

                    'Récuperation du prix actuel de la pièce et de la quantité totale en stock pour le mouvement
                    OuvrirDataSet("select qte_stock,prix,unicite,qt_dispo,idinterv from pieces where id_piece =" & FcStr(vgIdPiece), MonDS)
                    strIdInterv = FcStr(MonDS.Tables(0).Rows(0).Item(4))
                    intUnicite = MonDS.Tables(0).Rows(0).Item(2)
                    ' The same whole-unit check as for a receipt applies to the returned quantity.
                    If (intUnicite = 1) And (dblQteBlRocu <> Int(dblQteBlRocu)) Then
                        Beep()
                        Obj_Res_SYP.Message(26, "")
                        Exit Sub
                    End If
                    ' The return must be covered by qt_dispo. Otherwise message 546 is shown and
                    ' nothing is written.
                    If MonDS.Tables(0).Rows(0).Item(3) + dblQteBlRocu >= 0 Then
                        dblPrixMvt = dblQteBlRocu
                        dblQteStock = MonDS.Tables(0).Rows(0).Item(0) + dblQteBlRocu
                        ' The weighted average also works with a negative quantity: 20 at 42.5
                        ' minus 10 at 45 gives 400 / 10 = 40. If stock falls to exactly 0, the
                        ' current price is kept so there is no division by zero.
                        If MonDS.Tables(0).Rows(0).Item(0) < 0 Then
                            dblPrixAct = CDbl(dblPxActHT)
                        Else
                            If dblQteStock = 0 Then
                                dblPrixAct = MonDS.Tables(0).Rows(0).Item(1)
                            Else
                                dblPrixAct = (MonDS.Tables(0).Rows(0).Item(0) * MonDS.Tables(0).Rows(0).Item(1) + dblQteBlRocu * dblPxActHT) / dblQteStock
                            End If
                        End If

                        strReq = ",qte_stock=qte_stock+" & FcNum(dblQteBlRocu) & ",qt_dispo=qt_dispo+" & FcNum(dblQteBlRocu)
                        MonDS.Dispose()

                        vgTransaction = vgConnexion.BeginTransaction
                        Try
                            ' Stock rows are emptied largest first. Item(3) is qte_stockee, and
                            ' Items 1 and 2 are the warehouse and address, in the column order
                            ' used by the receipt insert. To remove 7 from rows of 5 and 4, the 5
                            ' row is deleted leaving 2, then the 4 row is lowered by 2 and the
                            ' count reaches -2, ending the loop. If the rows run out first,
                            ' indexing past them throws and the Catch rolls back.
                            OuvrirDataSet("select * from stock where id_piece=" & FcStr(vgIdPiece) & " order by qte_stockee desc", MonDS)
                            Dim intCpt As Integer = 0
                            Dim dblQteATraiter As Single
                            dblQteATraiter = dblPrixMvt * -1
                            Do While dblQteATraiter > 0
                                If MonDS.Tables(0).Rows(intCpt).Item(3) <= dblQteATraiter Then
                                    ExecuteSQL("delete from stock where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(MonDS.Tables(0).Rows(intCpt).Item(1)) & " and id_adr=" & FcStr(MonDS.Tables(0).Rows(intCpt).Item(2)))
                                Else
                                    ExecuteSQL("update stock set qte_stockee=qte_stockee-" & FcNum(dblQteATraiter) & " where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(MonDS.Tables(0).Rows(intCpt).Item(1)) & " and id_adr=" & FcStr(MonDS.Tables(0).Rows(intCpt).Item(2)))
                                End If
                                dblQteATraiter = dblQteATraiter - MonDS.Tables(0).Rows(intCpt).Item(3)
                                intCpt = intCpt + 1
                            Loop
                            MonDS.Dispose()

                            'Mise à jour du stock et création du mouvement de stock correspondant
                            ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(LireChaine(547) & " " & vgIdCde) & "," & _
                                FcDate(2, TxtPieces7.Text) & "," & FcNum(dblQteBlRocu) & "," & FcNum(dblQteStock) & "," & FcNum(dblPxActHT) & ",null," & _
                                FcStr(vgIdCde) & "," & TxtPieces0.Text & "," & FcStr(TxtMag0.Text) & "," & FcStr(TxtMag1.Text) & "," & strIdInterv & ",null,null,null,4,null,null,null,null,null,null," & FcStr(vgId_Util) & ")")

                            'Mise à jour des quantités livrées/à livrer de la ligne
                            dblAEntrerEnStock = TxtPieces2.Text - TxtPieces5.Text - TxtPieces6.Text
                            If dblAEntrerEnStock < 0 Then dblAEntrerEnStock = 0
                            ' This is the same line update as for a receipt. Because TxtPieces6 is
                            ' negative, qt_livr decreases and qt_alivrer grows.
                            ExecuteSQL("update lignes set qt_livr=qt_livr+" & FcNum(TxtPieces6.Text) & ",qt_alivrer=" & FcNum(dblAEntrerEnStock) & ",qtefact=" & FcNum(TxtPieces8.Text) & ",mt_fact=" & FcNum(TxtPieces9.Text) & ",mt_actu=" & FcNum(dblPxAvHT) & ",dd_livr=" & FcDate(1, TxtPieces7.Text) & " where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & TxtPieces0.Text)

                            'Mise à jour du prix, de la quantité commandée de la pièce
                            ExecuteSQL("update pieces set prix=" & FcNum(dblPrixAct) & ",qt_cde=qt_cde+" & FcNum(dblPxActHTMvt) & strReq & " where id_piece=" & FcStr(vgIdPiece))
                            vgTransaction.Commit()
                        Catch
                            vgTransaction.Rollback()
                            Obj_Res_SYP.Message(26, "")
                            Exit Sub
                        End Try

                        ' vgIdMagasin and vgIdAdresse are cleared, since the returned quantity may
                        ' have come from several stock rows.
                        If intUnicite = 1 Then
                            vgActionUniques = 1
                            vgIdMagasin = ""
                            vgIdAdresse = ""
                            vgQteUniques = Int(dblQteStock)
                            Dim objFrmGestUnique As New FrmGestionUniques
                            objFrmGestUnique.ShowDialog()
                        End If
                        RetourValide = True
                    Else
                        MonDS.Dispose()
                        Beep()
                        Obj_Res_SYP.Message(546, "")
                        Exit Sub
                    End If
                Else
                    Beep()
                    Obj_Res_SYP.Message(26, "")
                    Exit Sub
                End If
            End If
        Else  'Pour une ligne de commandes de prestations
            ' On a service line, TxtPieces14 is the quantity. TxtPieces12, TxtPieces20 and
            ' TxtPieces21 are checked too, because they are written back as vol_cde, prix and
            ' v_remise.
            If TxtPieces14.Text = "" Or Not TesterNumerique_TxtBox(TxtPieces14) Or Not TesterNumerique_TxtBox(TxtPieces16) Or Not TesterNumerique_TxtBox(TxtPieces17) Or Not IsDate(TxtPieces15.Text) Or Not TesterNumerique_TxtBox(TxtPieces12) Or Not TesterNumerique_TxtBox(TxtPieces20) Or Not TesterNumerique_TxtBox(TxtPieces21) Then
                Beep()
                Obj_Res_SYP.Message(26, "")
                Exit Sub
            End If

            ' Refuses negative values in TxtPieces16 or TxtPieces17 and any date after Today.
            If CSng(TxtPieces16.Text) < 0 Or CSng(TxtPieces17.Text) < 0 Or CDate(TxtPieces15.Text) > Today Then
                Beep()
                Obj_Res_SYP.Message(26, "")
                Exit Sub
            End If

            dblQteBlRocu = CSng(TxtPieces14.Text)
            ' No stock is touched for services; only the order line changes. dblPxAvHT is price
            ' times discount factor times the new delivered total: 50, 10 % and TxtPieces13 2 plus
            ' 3 give 50 × 0.9 × 5 = 225.
            If dblQteBlRocu > 0 Then
                dblPxAvHT = CSng(TxtPieces20.Text) * (1 - CSng(TxtPieces21.Text) / 100) * (CSng(TxtPieces13.Text) + dblQteBlRocu)
                vgTransaction = vgConnexion.BeginTransaction
                Try
                    'Réduction de la quantité à entrée en stock
                    dblAEntrerEnStock = TxtPieces12.Text - TxtPieces13.Text - TxtPieces14.Text
                    If dblAEntrerEnStock < 0 Then dblAEntrerEnStock = 0

                    'Mise à jour des quantités livrées/à livrer de la ligne
                    ExecuteSQL("update lignes set vol_cde=" & FcNum(TxtPieces12.Text) & _
                    ",prix=" & FcNum(TxtPieces20.Text) & ",v_remise=" & FcNum(TxtPieces21.Text) & _
                    ",qt_livr=qt_livr+" & FcNum(dblQteBlRocu) & ",qt_alivrer=" & FcNum(dblAEntrerEnStock) & _
                    ",qtefact=" & FcNum(TxtPieces16.Text) & ",mt_fact=" & FcNum(TxtPieces17.Text) & _
                    ",mt_actu=" & FcNum(dblPxAvHT) & ",dd_livr=" & FcDate(1, TxtPieces15.Text) & _
                    " where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & TxtPieces10.Text)
                    vgTransaction.Commit()
                Catch
                    vgTransaction.Rollback()
                    Obj_Res_SYP.Message(26, "")
                    Exit Sub
                End Try
                RetourValide = True
            Else
                ' Zero and negative quantities come here. A zero passes, since the test only needs
                ' the sum with TxtPieces13 to stay non-negative, and a return larger than
                ' TxtPieces13 is refused. The update that follows is the same as for a positive
                ' quantity.
                If (dblQteBlRocu + CSng(TxtPieces13.Text)) >= 0 Then
                    dblPxAvHT = CSng(TxtPieces20.Text) * (1 - CSng(TxtPieces21.Text) / 100) * (CSng(TxtPieces13.Text) + dblQteBlRocu)
                    vgTransaction = vgConnexion.BeginTransaction
                    Try
                        'Réduction de la quantité à entrée en stock
                        dblAEntrerEnStock = TxtPieces12.Text - TxtPieces13.Text - TxtPieces14.Text
                        If dblAEntrerEnStock < 0 Then dblAEntrerEnStock = 0

                        'Mise à jour des quantités livrées /à livrer de la ligne
                        ExecuteSQL("update lignes set vol_cde=" & FcNum(TxtPieces12.Text) & _
                        ",prix=" & FcNum(TxtPieces20.Text) & ",v_remise=" & FcNum(TxtPieces21.Text) & _
                        ",qt_livr=qt_livr+" & FcNum(dblQteBlRocu) & ",qt_alivrer=" & FcNum(dblAEntrerEnStock) & _
                        ",qtefact=" & FcNum(TxtPieces16.Text) & ",mt_fact=" & FcNum(TxtPieces17.Text) & _
                        ",mt_actu=" & FcNum(dblPxAvHT) & ",dd_livr=" & FcDate(1, TxtPieces15.Text) & _
                        " where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & TxtPieces10.Text)
                        vgTransaction.Commit()
                    Catch
                        vgTransaction.Rollback()
                        Obj_Res_SYP.Message(26, "")
                        Exit Sub
                    End Try
                    RetourValide = True
                Else
                    Beep()
                    Obj_Res_SYP.Message(26, "")
                    Exit Sub
                End If
            End If
        End If

        ' Reached only on success, after RetourValide has been set to True.
        vgBoolCalcEcrPiece = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the tree picker modally after setting SelectGroupe to False and NumDElem to 10. The
    ''' shared RetourValide flag tells whether a choice was made. Cancelling clears both location
    ''' fields, which CmdVa0_Click then refuses when RdbPiece1 is checked.
    ''' </summary>
    Private Sub CmdMag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdMag.Click
        SelectGroupe = False
        NumDElem = 10
        Dim objDArbo As New FrmDArboElem
        objDArbo.ShowDialog()

        If RetourValide Then
            TxtMag0.Text = objDArbo.LblChoix0.Text
            TxtMag1.Text = objDArbo.LblChoix1.Text
        Else
            TxtMag0.Text = ""
            TxtMag1.Text = ""
        End If

        objDArbo.Dispose()
    End Sub
   
    ''' <summary>
    ''' TxtPieces15 holds a date only and TxtPieces7 a date and time, hence the two families of
    ''' helpers. Both fields share the TextChanged handler below.
    ''' </summary>
    Private Sub TxtPieces15_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPieces15.DoubleClick
        DoubleClicChampDate(TxtPieces15)
    End Sub
    Private Sub TxtPieces15_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPieces15.Leave
        QuitteChampDate(TxtPieces15)
    End Sub

    Private Sub TxtPieces7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPieces7.DoubleClick
        DoubleClicChampDH(TxtPieces7)
    End Sub
    Private Sub TxtPieces7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPieces7.Leave
        QuitteChampDH(TxtPieces7)
    End Sub
    Private Sub TxtPieces_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces7.TextChanged, TxtPieces15.TextChanged
        ChangeChampDate(eventSender)
    End Sub

    ''' <summary>
    ''' In default-location mode the fields show strMagDef/strAdrDef, and the picker and ChkEmplDef
    ''' are hidden. The default cannot be rewritten from this mode.
    ''' </summary>
    Private Sub RdbPiece0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbPiece0.Click
        If sender.Checked Then
            TxtMag0.Visible = True
            TxtMag1.Visible = True
            CmdMag.Visible = False
            ChkEmplDef.Visible = False
            TxtMag0.Text = strMagDef
            TxtMag1.Text = strAdrDef
        End If
    End Sub

    ''' <summary>
    ''' Shows the picker and ChkEmplDef. TxtMag0/TxtMag1 keep their current text until CmdMag
    ''' replaces it.
    ''' </summary>
    Private Sub RdbPiece1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbPiece1.Click
        If sender.Checked Then
            TxtMag0.Visible = True
            TxtMag1.Visible = True
            CmdMag.Visible = True
            ChkEmplDef.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Cancels by setting RetourValide to False and closing the form, without setting
    ''' vgBoolCalcEcrPiece.
    ''' </summary>
    Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
        RetourValide = False
        Me.Close()
    End Sub
End Class
