' Takes out of stock the remaining quantity of every open line of the loan element selected in
' C1FGPrets, one lignes_prets line at a time, and records each withdrawal on that line. A line
' with an address draws from its own magasin and address, while a line without one draws from the
' piece's default location in pieces. Quantities are capped by qte_stockee. Serial-tracked pieces
' go out one unit at a time, using either the serial already on the line or units picked in
' FrmChoixUniques, and other pieces go out in a single movement. Each withdrawal pairs
' SortirPieceMagAdr with an update of lignes_prets inside its own transaction on the shared
' vgConnexion and vgTransaction. Any shortfall, refusal, cancel or error only clears a flag, which
' produces message 529 once all lines are done.
Partial Friend Class FrmGestionBS
    Inherits System.Windows.Forms.Form

    Private Sub ToutSortir()
        Dim vl_NumPr, vl_IdElem, lId, lMag, lAdr, lNumSerie, lNumConfig, lCommentaire, vl_DefMag, vl_DefAdr As String
        Dim vl_QteAPrevoir, vl_QtePrevue, vl_CoutPret As Single
        ' vl_Unicite first holds the unicite flag of the piece and is then reused as the grid row
        ' index in the unit-selection loops, while nl_pr serves as the count of units already
        ' taken out.
        Dim vl_Unicite, nl_pr As Short
        Dim vl_Ok As Boolean
        Dim i As Integer
        Dim lFrmChoix As FrmChoixUniques
        ' vl_Ok starts True and is cleared by any line that could not be taken out in full, so one
        ' message at the end covers every problem.
        vl_Ok = True
        ' Column 4 of the grid's current row gives the loan number and column 12 the element; no
        ' other grid row is read, and the loan number is also copied to the global vgNumPret.
        vl_NumPr = C1FGPrets.Item(C1FGPrets.Row, 4)
        vgNumPret = vl_NumPr
        vl_IdElem = C1FGPrets.Item(C1FGPrets.Row, 12)
        Dim DS, DS2 As DataSet

        ' Only lines of this loan element with etat below 2 are read, and each line processed
        ' below is set to etat 1; an empty result runs no iteration and shows no message.
        OuvrirDataSet("select * from lignes_prets where num_pr=" & FcStr(vl_NumPr) & " and id_elem=" & FcStr(vl_IdElem) & " and etat<2", DS)
        For i = 0 To DS.Tables(0).Rows.Count - 1
            ' The remaining quantity is column 6 minus column 8 of the line, e.g. 5 and 2 give 3;
            ' a line already covered (0 or less) is skipped without flagging.
            vl_QteAPrevoir = DS.Tables(0).Rows(i).Item(6) - DS.Tables(0).Rows(i).Item(8)
            If vl_QteAPrevoir <= 0 Then Continue For
            ' Each line has its own Try, so an error rolls back the current transaction, flags the
            ' run and the loop goes on with the next line.
            Try
                ' Column 5 holds the address: when set, stock is drawn from the line's magasin
                ' (column 4) and that address, otherwise the piece's default location is used in
                ' the Else branch.
                If Not IsDBNull(DS.Tables(0).Rows(i).Item(5)) Then
                    OuvrirDataSet("select qte_stockee from stock where id_piece=" & FcStr(DS.Tables(0).Rows(i).Item(3)) & " and id_mag=" & FcStr(DS.Tables(0).Rows(i).Item(4)) & " and id_adr=" & FcStr(DS.Tables(0).Rows(i).Item(5)), DS2)
                    If DS2.Tables(0).Rows.Count > 0 Then
                        ' The quantity is capped to what is stored there, e.g. 3 wanted with 2 in
                        ' stock takes out 2 and flags the shortfall; with no stock row the line is
                        ' skipped and flagged.
                        If DS2.Tables(0).Rows(0).Item(0) < vl_QteAPrevoir Then
                            vl_QteAPrevoir = DS2.Tables(0).Rows(0).Item(0)
                            vl_Ok = False
                        End If
                        DS2.Dispose()
                        ' DS2 is reused for the piece, column 0 being coutpret and column 1
                        ' unicite; the non-unique branch later reads its cost from this same
                        ' result.
                        OuvrirDataSet("select coutpret,unicite from pieces where id_piece=" & FcStr(DS.Tables(0).Rows(i).Item(3)), DS2)
                        ' unicite equal to 1 marks a piece tracked by serial number, which is
                        ' taken out one unit at a time.
                        If DS2.Tables(0).Rows(0).Item(1) = 1 Then
                            ' A fractional quantity, e.g. 2.5 left after capping, cannot be split
                            ' into units, so message 616 is shown and the line is left untouched.
                            If vl_QteAPrevoir <> Int(vl_QteAPrevoir) Then
                                Obj_Res_SYP.Message(616, "")
                                vl_Ok = False
                            Else
                                If IsDBNull(DS.Tables(0).Rows(i).Item(7)) Then
                                    lCommentaire = ""
                                Else
                                    lCommentaire = DS.Tables(0).Rows(i).Item(7)
                                End If
                                ' Column 14 is a serial number already set on the line; when
                                ' present only that single unit is taken out, whatever the
                                ' remaining quantity.
                                If Not IsDBNull(DS.Tables(0).Rows(i).Item(14)) Then
                                    ' The unit goes out only if RetourneEtat_U returns 0 for this
                                    ' piece and serial; any other value flags the line and changes
                                    ' nothing.
                                    If RetourneEtat_U(DS.Tables(0).Rows(i).Item(3), DS.Tables(0).Rows(i).Item(14)) = 0 Then
                                        If Not IsDBNull(DS.Tables(0).Rows(i).Item(15)) Then
                                            lNumConfig = DS.Tables(0).Rows(i).Item(15)
                                        Else
                                            lNumConfig = ""
                                        End If
                                        ' The stock movement and the line update share one
                                        ' transaction, so an error in either is rolled back
                                        ' together by the Catch.
                                        vgTransaction = vgConnexion.BeginTransaction
                                        SortirPieceMagAdr(DS.Tables(0).Rows(i).Item(3), 1, DS.Tables(0).Rows(i).Item(2), DS.Tables(0).Rows(i).Item(4), DS.Tables(0).Rows(i).Item(5), lCommentaire, Today, vl_IdElem, DS.Tables(0).Rows(i).Item(14), lNumConfig)
                                        DS2.Dispose()
                                        ' The cost written to the line comes from the uniques row
                                        ' of this serial, not from pieces.
                                        OuvrirDataSet("select coutpret from uniques where id_piece=" & FcStr(DS.Tables(0).Rows(i).Item(3)) & " and num_serie=" & FcStr(DS.Tables(0).Rows(i).Item(14)), DS2)
                                        ' The line gains one unit taken out, moves to etat 1 and
                                        ' gets today as both ddate and dd_pr_reel.
                                        ExecuteSQL("update lignes_prets set qs_pr=qs_pr+1,etat=1,ddate=" & FcDate(1, Today) & ",dd_pr_reel=" & FcDate(1, Today) & ",cout=" & FcNum(DS2.Tables(0).Rows(0).Item(0)) & " where num_pr=" & FcStr(vl_NumPr) & " and id_elem=" & FcStr(vl_IdElem) & " and nl_pr=" & DS.Tables(0).Rows(i).Item(2))
                                        vgTransaction.Commit()
                                    Else
                                        vl_Ok = False
                                    End If
                                Else
                                    ' With no serial on the line, the user picks units in
                                    ' FrmChoixUniques, which is driven by the globals set here:
                                    ' the piece, the quantity wanted and the movement dates.
                                    vgIdPiece = DS.Tables(0).Rows(i).Item(3)
                                    vgQteUniques = vl_QteAPrevoir
                                    lFrmChoix = New FrmChoixUniques
                                    With lFrmChoix
                                        ' All these globals are assigned before Prechargement and
                                        ' ShowDialog, with today as start date and column 18 of
                                        ' the line as return date.
                                        vgEtatUniquesChoisis = 1
                                        vgControleDateMvtUnique = 1
                                        vgDateDepMvt = Today
                                        vgDateRetMvt = DS.Tables(0).Rows(i).Item(18)
                                        .Prechargement()
                                        ' Row 0 is left out of the count, so a wish above
                                        ' Rows.Count minus 1 is lowered, e.g. 6 wanted with 5 grid
                                        ' rows becomes 4, and LblStock shows text 614 followed by
                                        ' 4.
                                        If Not vgQteUniques <= .C1FGUniques.Rows.Count - 1 Then
                                            vgQteUniques = .C1FGUniques.Rows.Count - 1
                                            .LblStock.Text = LireChaine(614) & vgQteUniques
                                        End If
                                        .ShowDialog()
                                    End With
                                    ' Only when RetourValide is set are the chosen units taken
                                    ' out; otherwise nothing changes and the line is flagged.
                                    If RetourValide Then
                                        nl_pr = 0
                                        vl_Unicite = 1
                                        ' nl_pr counts units taken out while vl_Unicite walks the
                                        ' grid from row 1, e.g. with rows 2 and 4 ticked and 2
                                        ' wanted: skip 1, use 2, skip 3, use 4, then stop.
                                        While nl_pr <> vgQteUniques
                                            ' Column 0 of a grid row is its tick box, and unticked
                                            ' rows are passed over.
                                            While lFrmChoix.C1FGUniques.Item(vl_Unicite, 0) <> True
                                                vl_Unicite = vl_Unicite + 1
                                            End While
                                            ' Each unit gets its own transaction, so units
                                            ' committed before an error stay taken out and only
                                            ' the current one is rolled back.
                                            vgTransaction = vgConnexion.BeginTransaction
                                            SortirPieceMagAdr(DS.Tables(0).Rows(i).Item(3), 1, DS.Tables(0).Rows(i).Item(2), DS.Tables(0).Rows(i).Item(4), DS.Tables(0).Rows(i).Item(5), lCommentaire, Today, vl_IdElem, lFrmChoix.C1FGUniques.Item(vl_Unicite, 1), lFrmChoix.C1FGUniques.Item(vl_Unicite, 2))
                                            DS2.Dispose()
                                            OuvrirDataSet("select coutpret from uniques where id_piece=" & FcStr(DS.Tables(0).Rows(i).Item(3)) & " and num_serie=" & FcStr(lFrmChoix.C1FGUniques.Item(vl_Unicite, 1)), DS2)
                                            ' Every unit updates the same line, adding 1 to qs_pr
                                            ' and writing the grid's serial (column 1),
                                            ' configuration (column 2) and column 7 as id_etat_av;
                                            ' the nl_pr in the SQL is column 2 of the line, not
                                            ' the local counter of the same name.
                                            ExecuteSQL("update lignes_prets set qs_pr=qs_pr+1,etat=1,ddate=" & FcDate(1, Today) & ",dd_pr_reel=" & FcDate(1, Today) & ",cout=" & FcNum(DS2.Tables(0).Rows(0).Item(0)) & ",numserie=" & FcStr(lFrmChoix.C1FGUniques.Item(vl_Unicite, 1)) & ",numconfig=" & FcStr(lFrmChoix.C1FGUniques.Item(vl_Unicite, 2)) & ",id_etat_av=" & FcStr(lFrmChoix.C1FGUniques.Item(vl_Unicite, 7)) & " where num_pr= " & FcStr(vl_NumPr) & " and id_elem = " & FcStr(vl_IdElem) & " and nl_pr=" & DS.Tables(0).Rows(i).Item(2))
                                            vgTransaction.Commit()
                                            vl_Unicite = vl_Unicite + 1
                                            nl_pr = nl_pr + 1
                                        End While
                                    Else
                                        vl_Ok = False
                                    End If
                                    ' The chooser is disposed once its grid has been read by the
                                    ' loop above.
                                    lFrmChoix.Dispose()
                                End If
                            End If
                        Else 'piece multiple
                            If IsDBNull(DS.Tables(0).Rows(i).Item(7)) Then
                                lCommentaire = ""
                            Else
                                lCommentaire = DS.Tables(0).Rows(i).Item(7)
                            End If
                            ' A non-unique piece goes out in one movement of the whole capped
                            ' quantity, with an empty serial and configuration.
                            vgTransaction = vgConnexion.BeginTransaction
                            SortirPieceMagAdr(DS.Tables(0).Rows(i).Item(3), vl_QteAPrevoir, DS.Tables(0).Rows(i).Item(2), DS.Tables(0).Rows(i).Item(4), DS.Tables(0).Rows(i).Item(5), lCommentaire, Today, vl_IdElem, "", "")
                            ' qs_pr grows by that quantity, and cout takes coutpret from the
                            ' pieces query still held in DS2.
                            ExecuteSQL("update lignes_prets set qs_pr=qs_pr+" & FcNum(vl_QteAPrevoir) & ",etat=1,ddate=" & FcDate(1, Today) & ",dd_pr_reel=" & FcDate(1, Today) & ",cout=" & FcNum(DS2.Tables(0).Rows(0).Item(0)) & " where num_pr= " & FcStr(vl_NumPr) & " and id_elem = " & FcStr(vl_IdElem) & " and nl_pr=" & DS.Tables(0).Rows(i).Item(2))
                            vgTransaction.Commit()
                        End If
                    Else
                        ' No stock row at the line's own location, so nothing is taken out.
                        vl_Ok = False
                    End If
                    DS2.Dispose()
                Else
                    ' Without an address, defmag and defadr of the piece give the location, and
                    ' coutpret and unicite come from the same query.
                    OuvrirDataSet("select defmag,defadr,coutpret,unicite from pieces where id_piece=" & FcStr(DS.Tables(0).Rows(i).Item(3)), DS2)
                    ' A piece with no default magasin cannot be located, so the line is flagged
                    ' and left untouched.
                    If Not IsDBNull(DS2.Tables(0).Rows(0).Item(0)) Then
                        vl_DefMag = DS2.Tables(0).Rows(0).Item(0)
                        vl_DefAdr = DS2.Tables(0).Rows(0).Item(1)
                        vl_CoutPret = DS2.Tables(0).Rows(0).Item(2)
                        vl_Unicite = DS2.Tables(0).Rows(0).Item(3)
                        DS2.Dispose()
                        OuvrirDataSet("select qte_stockee from stock where id_piece=" & FcStr(DS.Tables(0).Rows(i).Item(3)) & " and id_mag=" & FcStr(vl_DefMag) & " and id_adr=" & FcStr(vl_DefAdr), DS2)
                        If DS2.Tables(0).Rows.Count > 0 Then
                            ' Same cap as in the addressed branch, now against the default
                            ' location's stock.
                            If DS2.Tables(0).Rows(0).Item(0) < vl_QteAPrevoir Then
                                vl_QteAPrevoir = DS2.Tables(0).Rows(0).Item(0)
                                vl_Ok = False
                            End If
                            'on doit sortir vl_QteAPrevoir article si piece non unique, 1 article et 1 numsere le cas des uniques, ce qui est plus compliqu 
                            If vl_Unicite = 1 Then
                                ' Int drops any fraction of the capped quantity, e.g. 2.7 becomes
                                ' 2, and unlike the addressed branch no message is shown.
                                vgQteUniques = Int(vl_QteAPrevoir)
                                If IsDBNull(DS.Tables(0).Rows(i).Item(7)) Then
                                    lCommentaire = ""
                                Else
                                    lCommentaire = DS.Tables(0).Rows(i).Item(7)
                                End If
                                ' From here the paths mirror the addressed branch, but stock
                                ' leaves from vl_DefMag and vl_DefAdr.
                                If Not IsDBNull(DS.Tables(0).Rows(i).Item(14)) Then
                                    If RetourneEtat_U(DS.Tables(0).Rows(i).Item(3), DS.Tables(0).Rows(i).Item(14)) = 0 Then
                                        If Not IsDBNull(DS.Tables(0).Rows(i).Item(15)) Then
                                            lNumConfig = DS.Tables(0).Rows(i).Item(15)
                                        Else
                                            lNumConfig = ""
                                        End If
                                        vgTransaction = vgConnexion.BeginTransaction
                                        SortirPieceMagAdr(DS.Tables(0).Rows(i).Item(3), 1, DS.Tables(0).Rows(i).Item(2), vl_DefMag, vl_DefAdr, lCommentaire, Today, vl_IdElem, DS.Tables(0).Rows(i).Item(14), lNumConfig)
                                        DS2.Dispose()
                                        OuvrirDataSet("select coutpret from uniques where id_piece=" & FcStr(DS.Tables(0).Rows(i).Item(3)) & " and num_serie=" & FcStr(DS.Tables(0).Rows(i).Item(14)), DS2)
                                        ExecuteSQL("update lignes_prets set qs_pr=qs_pr+1,etat=1,ddate=" & FcDate(1, Today) & ",dd_pr_reel=" & FcDate(1, Today) & ",cout=" & FcNum(DS2.Tables(0).Rows(0).Item(0)) & " where num_pr=" & FcStr(vl_NumPr) & " and id_elem=" & FcStr(vl_IdElem) & " and nl_pr=" & DS.Tables(0).Rows(i).Item(2))
                                        vgTransaction.Commit()
                                    Else
                                        vl_Ok = False
                                    End If
                                Else
                                    vgIdPiece = DS.Tables(0).Rows(i).Item(3)
                                    ' This chooser is not kept in lFrmChoix, so only the Dispose
                                    ' at the end of the With block releases it; the Catch does not
                                    ' reach it.
                                    With New FrmChoixUniques
                                        vgEtatUniquesChoisis = 1
                                        vgControleDateMvtUnique = 1
                                        vgDateDepMvt = Today
                                        vgDateRetMvt = DS.Tables(0).Rows(i).Item(18)
                                        .Prechargement()
                                        If Not vgQteUniques <= .C1FGUniques.Rows.Count - 1 Then
                                            vgQteUniques = .C1FGUniques.Rows.Count - 1
                                            .LblStock.Text = LireChaine(614) & vgQteUniques
                                        End If
                                        .ShowDialog()
                                        ' The grid is read inside the With block, so the form is
                                        ' still alive throughout the selection loop.
                                        If RetourValide Then
                                            nl_pr = 0
                                            vl_Unicite = 1
                                            While nl_pr <> vgQteUniques
                                                While .C1FGUniques.Item(vl_Unicite, 0) <> True
                                                    vl_Unicite = vl_Unicite + 1
                                                End While
                                                vgTransaction = vgConnexion.BeginTransaction
                                                SortirPieceMagAdr(DS.Tables(0).Rows(i).Item(3), 1, DS.Tables(0).Rows(i).Item(2), vl_DefMag, vl_DefAdr, lCommentaire, Today, vl_IdElem, .C1FGUniques.Item(vl_Unicite, 1), .C1FGUniques.Item(vl_Unicite, 2))
                                                DS2.Dispose()
                                                OuvrirDataSet("select coutpret from uniques where id_piece=" & FcStr(DS.Tables(0).Rows(i).Item(3)) & " and num_serie=" & FcStr(.C1FGUniques.Item(vl_Unicite, 1)), DS2)
                                                ExecuteSQL("update lignes_prets set qs_pr=qs_pr+1,etat=1,ddate=" & FcDate(1, Today) & ",dd_pr_reel=" & FcDate(1, Today) & ",cout=" & FcNum(DS2.Tables(0).Rows(0).Item(0)) & ",numserie=" & FcStr(.C1FGUniques.Item(vl_Unicite, 1)) & ",numconfig=" & FcStr(.C1FGUniques.Item(vl_Unicite, 2)) & ",id_etat_av=" & FcStr(.C1FGUniques.Item(vl_Unicite, 7)) & " where num_pr= " & FcStr(vl_NumPr) & " and id_elem = " & FcStr(vl_IdElem) & " and nl_pr=" & DS.Tables(0).Rows(i).Item(2))
                                                vgTransaction.Commit()
                                                vl_Unicite = vl_Unicite + 1
                                                nl_pr = nl_pr + 1
                                            End While
                                        Else
                                            vl_Ok = False
                                        End If
                                        .Dispose()
                                    End With
                                End If
                            Else 'piece multiple
                                If IsDBNull(DS.Tables(0).Rows(i).Item(7)) Then
                                    lCommentaire = ""
                                Else
                                    lCommentaire = DS.Tables(0).Rows(i).Item(7)
                                End If
                                vgTransaction = vgConnexion.BeginTransaction
                                SortirPieceMagAdr(DS.Tables(0).Rows(i).Item(3), vl_QteAPrevoir, DS.Tables(0).Rows(i).Item(2), vl_DefMag, vl_DefAdr, lCommentaire, Today, vl_IdElem, "", "")
                                ' The cost is the coutpret read with the default location, kept in
                                ' vl_CoutPret because DS2 was reused for the stock query.
                                ExecuteSQL("update lignes_prets set qs_pr=qs_pr+" & FcNum(vl_QteAPrevoir) & ",etat=1,ddate=" & FcDate(1, Today) & ",dd_pr_reel=" & FcDate(1, Today) & ",cout=" & FcNum(vl_CoutPret) & " where num_pr= " & FcStr(vl_NumPr) & " and id_elem = " & FcStr(vl_IdElem) & " and nl_pr=" & DS.Tables(0).Rows(i).Item(2))
                                vgTransaction.Commit()
                            End If
                        Else
                            ' No stock row at the default location, so nothing is taken out.
                            vl_Ok = False
                        End If
                    Else
                        ' Flags a piece that has no default magasin.
                        vl_Ok = False
                    End If
                    DS2.Dispose()
                End If
            Catch
                ' The Connection check restricts Rollback to a transaction still attached to its
                ' connection, leaving units or lines already committed as they are.
                If Not IsNothing(vgTransaction) AndAlso Not IsNothing(vgTransaction.Connection) Then vgTransaction.Rollback()
                ' lFrmChoix is set only by the addressed unique branch and keeps its value from
                ' one line to the next.
                If Not IsNothing(lFrmChoix) Then lFrmChoix.Dispose()
                vl_Ok = False
            End Try
        Next i
        DS.Dispose()
        ' Message 529 is shown once, after all lines, if any line was capped, refused, cancelled
        ' or failed.
        If Not vl_Ok Then
            Obj_Res_SYP.Message(529, "")
        End If
    End Sub

End Class
