' Stock and filter actions for the parts form. The stocks toolbar either overwrites the quantity
' at a selected magasin/adresse or moves part of it to another one. Stock and movement rows are
' written inside one transaction on the shared connection, and the part is then reloaded with
' LecturePieces. Dialogs exchange data through shared globals: fields such as vgIdPiece,
' vgActionUniques or NumDElem are set before ShowDialog, and RetourValide and values like
' vgIdMagasin are read afterwards. Parts managed by unique items go through FrmGestionUniques or
' FrmChoixEditPU so that uniques rows follow the quantity. The other handlers open the unique-item
' manager, the FrmChoixGrille chooser and the group/family filter dialogs.
Imports C1.Win.C1FlexGrid
Imports System.Drawing
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

Partial Friend Class FrmPieces
    Inherits System.Windows.Forms.Form

    ''Dans le rajout quantité (stocks), si même quantité : suppression de la ligne dans stock  28/01/19
    Private Sub TlbStocks_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _TlbStocks_Button1.Click, _TlbStocks_Button3.Click
        ' Both stock buttons share this handler, and the button's index in its toolbar picks the
        ' action: index 0 overwrites the quantity of the selected stock row, and any other index
        ' moves quantity from that row to another magasin/adresse.
        Dim Item As System.Windows.Forms.ToolStripItem = eventSender
        Dim FrmLectNumE As FrmLectNumExplic
        Dim sIdPiece As String
        Dim sIdMagasin As String
        Dim sIdAdresse As String
        Dim iQte As Single
        Dim iQteAvant As Single
        Dim rsAInfos As DataSet
        ' iCpt walks the FrmChoixEditPU grid rows from row 1, while iCptUniques counts the checked
        ' rows already processed.
        Dim iCpt As Short
        Dim iCptUniques As Short

        ' More than one row means the parts grid holds at least one part below its header row;
        ' otherwise message 282 is shown.
        If C1FGPieces1.Rows.Count > 1 Then

            If Item.Owner.Items.IndexOf(Item) = 0 Then   'modifier qté

                ' Row 0 of C1FGStocks is the header, so a data row must be selected. The columns
                ' used are 0 for quantity, 1 for magasin id and 2 for adresse id.
                If C1FGStocks.Row > 0 Then
                    FrmLectNumE = New FrmLectNumExplic()
                    ' ValObligPositive and RetourValide are globals shared with the input dialog:
                    ' the flag is set before ShowDialog and the result is read after it.
                    ValObligPositive = True
                    FrmLectNumE.LblVNum.Text = LireChaine(284)
                    FrmLectNumE.ShowDialog()

                    If RetourValide Then
                        sIdPiece = C1FGPieces1.Item(C1FGPieces1.Row, 0)
                        sIdMagasin = C1FGStocks.Item(C1FGStocks.Row, 1)
                        sIdAdresse = C1FGStocks.Item(C1FGStocks.Row, 2)
                        iQte = FrmLectNumE.TxtVNum.Text
                        ' The quantity shown before the change is kept so that only the difference
                        ' is logged as a movement.
                        iQteAvant = C1FGStocks.Item(C1FGStocks.Row, 0)

                        vgTransaction = vgConnexion.BeginTransaction
                        Try
                            ' Entering 0 deletes the stock row and its grid line instead of
                            ' keeping a row with an empty quantity.
                            If iQte = 0 Then
                                ExecuteSQL("delete from stock where id_adr=" & FcStr(sIdAdresse) & " and id_mag=" & FcStr(sIdMagasin) & " and id_piece=" & FcStr(sIdPiece))
                                C1FGStocks.RemoveItem(C1FGStocks.Row)
                            Else
                                ExecuteSQL("update stock set qte_stockee=" & FcNum(iQte) & " where id_adr=" & FcStr(sIdAdresse) & " and id_mag=" & FcStr(sIdMagasin) & " and id_piece=" & FcStr(sIdPiece))
                                C1FGStocks.Item(C1FGStocks.Row, 0) = AfficheNum(5, iQte)
                            End If

                            ' MajPiecesMvt receives the signed change, so 10 in stock and 7
                            ' entered gives -3. The explanation is cut to 255 characters. The
                            ' commit happens only if it returns True; False rolls back the stock
                            ' update as well.
                            If MajPiecesMvt(sIdPiece, iQte - iQteAvant, VB.Left(LireChaine(631) & " : " & FrmLectNumE.TxtExplic.Text, 255), sIdMagasin, sIdAdresse, 9) Then
                                vgBoolCalcEcrPiece = False
                                vgTransaction.Commit()
                                ' This read happens after the commit. When unicite (column 1)
                                ' equals 1, FrmGestionUniques is opened with the new total from
                                ' column 0 so the unique items can be matched to it.
                                OuvrirDataSet("select qte_stock,unicite from pieces where id_piece=" & FcStr(sIdPiece), rsAInfos)
                                If rsAInfos.Tables(0).Rows(0).Item(1) = 1 Then
                                    vgIdPiece = sIdPiece
                                    vgActionUniques = 1
                                    vgQteUniques = rsAInfos.Tables(0).Rows(0).Item(0)
                                    vgIdMagasin = sIdMagasin
                                    vgIdAdresse = sIdAdresse
                                    Dim FrmGU As New FrmGestionUniques
                                    FrmGU.ShowDialog()
                                End If
                                rsAInfos.Dispose()
                                LecturePieces(sIdPiece)
                            Else
                                vgTransaction.Rollback()
                                FrmLectNumE.Dispose()
                                Obj_Res_SYP.Message(285, "")
                            End If
                        Catch ex As Exception
                            ' After Commit or Rollback an ADO.NET transaction's Connection is
                            ' Nothing, so an exception raised after the commit, for example while
                            ' reading the part back, does not attempt a second rollback.
                            If vgTransaction.Connection IsNot Nothing Then vgTransaction.Rollback()
                            FrmLectNumE.Dispose()
                            Obj_Res_SYP.Message(285, "")
                        End Try

                    End If
                    FrmLectNumE.Dispose()
                Else
                    Obj_Res_SYP.Message(282, "")

                End If


            Else  'ajout stock
                If C1FGStocks.Row > 0 Then
                    FrmLectNumE = New FrmLectNumExplic()
                    ValObligPositive = True
                    ' The dialog is prefilled with the whole quantity of the selected row, so
                    ' accepting it unchanged moves everything.
                    FrmLectNumE.TxtVNum.Text = C1FGStocks.Item(C1FGStocks.Row, 0)
                    FrmLectNumE.LblVNum.Text = LireChaine(287)
                    FrmLectNumE.ShowDialog()

                    If RetourValide Then
                        iQte = FrmLectNumE.TxtVNum.Text
                        iQteAvant = C1FGStocks.Item(C1FGStocks.Row, 0)
                        ' At most the quantity held at the source can be moved; a larger value
                        ' only beeps.
                        If iQte <= iQteAvant Then
                            ' vgParamMagAdr = 2 configures FrmChoixAdrMag, which returns the
                            ' destination in vgIdMagasin/vgIdAdresse; vgParamMagAdr is tested
                            ' again after the dialog.
                            vgParamMagAdr = 2
                            Dim FrmChxMA As New FrmChoixAdrMag
                            FrmChxMA.ShowDialog()
                            If RetourValide Then
                                ' The destination must differ from the source in magasin or
                                ' adresse; choosing the same location shows message 289.
                                If (C1FGStocks.Item(C1FGStocks.Row, 1) <> vgIdMagasin Or C1FGStocks.Item(C1FGStocks.Row, 2) <> vgIdAdresse) Then
                                    vgIdPiece = C1FGPieces1.Item(C1FGPieces1.Row, 0)
                                    vgTransaction = vgConnexion.BeginTransaction
                                    Try
                                        ' Moving the whole quantity deletes the source row;
                                        ' otherwise the source keeps the remainder, so 10 held and
                                        ' 4 moved leaves 6.
                                        If iQte = iQteAvant Then
                                            ExecuteSQL("delete from stock where id_adr=" & FcStr(C1FGStocks.Item(C1FGStocks.Row, 2)) & " and id_mag=" & FcStr(C1FGStocks.Item(C1FGStocks.Row, 1)) & " and id_piece=" & FcStr(vgIdPiece))
                                        Else
                                            ExecuteSQL("update stock set qte_stockee=" & FcNum(iQteAvant - iQte) & " where id_adr=" & FcStr(C1FGStocks.Item(C1FGStocks.Row, 2)) & " and id_mag=" & FcStr(C1FGStocks.Item(C1FGStocks.Row, 1)) & " and id_piece=" & FcStr(vgIdPiece))
                                        End If
                                        ' If a stock row already exists at the destination it is
                                        ' increased, otherwise a new row is inserted with the
                                        ' moved quantity.
                                        OuvrirDataSet("select qte_stockee from stock where id_mag=" & FcStr(vgIdMagasin) & " and id_adr=" & FcStr(vgIdAdresse) & " and id_piece=" & FcStr(vgIdPiece), rsAInfos)
                                        If rsAInfos.Tables(0).Rows.Count > 0 Then
                                            rsAInfos.Dispose()
                                            ExecuteSQL("update stock set qte_stockee=qte_stockee + " & FcNum(iQte) & " where id_adr=" & FcStr(vgIdAdresse) & " and id_mag=" & FcStr(vgIdMagasin) & " and id_piece=" & FcStr(vgIdPiece))
                                        Else
                                            rsAInfos.Dispose()
                                            ExecuteSQL("insert into stock values(" & FcStr(vgIdPiece) & "," & FcStr(vgIdMagasin) & "," & FcStr(vgIdAdresse) & "," & FcNum(iQte) & ")")
                                        End If
                                        ' If vgParamMagAdr is 0 after the dialog, the destination
                                        ' also becomes the part's default magasin/adresse, both in
                                        ' the pieces table and on the form.
                                        If vgParamMagAdr = 0 Then
                                            ExecuteSQL("update pieces set defmag=" & FcStr(vgIdMagasin) & ",defadr=" & FcStr(vgIdAdresse) & " where id_piece=" & FcStr(vgIdPiece))
                                            TxtPieces18.Text = vgIdMagasin
                                            TxtPieces19.Text = vgIdAdresse
                                        End If

                                    ' A VerifUnicite result of 0 means the part is not managed by
                                    ' unique items. In that case one movement row is written for
                                    ' the whole quantity, using the current stock, price and
                                    ' idinterv read from pieces.
                                    If VerifUnicite() = 0 Then
                                        OuvrirDataSet("select qte_stock,prix,idinterv from pieces where id_piece=" & FcStr(vgIdPiece), rsAInfos)
                                        ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(VB.Left(LireChaine(625) & " : " & FrmLectNumE.TxtExplic.Text, 255)) & "," & FcDate(2, Now) & "," & FcNum(iQte) & "," & FcNum(rsAInfos.Tables(0).Rows(0).Item(0)) & "," & FcNum(rsAInfos.Tables(0).Rows(0).Item(1)) & ",null,null,null," & FcStr(vgIdMagasin) & "," & FcStr(vgIdAdresse) & "," & FcStr(rsAInfos.Tables(0).Rows(0).Item(2)) & ",null,null,null,-1,null,null,null,null,null,null," & FcStr(vgId_Util) & ")")
                                        rsAInfos.Dispose()
                                    Else
                                        ' For unique items the user picks which ones move, and
                                        ' vgQteUniques holds how many must be picked.
                                        vgQteUniques = iQte
                                        Dim FrmChxEUPU As New FrmChoixEditPU
                                        FrmChxEUPU.ShowDialog()
                                        OuvrirDataSet("select qte_stock,prix from pieces where id_piece=" & FcStr(vgIdPiece), rsAInfos)
                                        iCptUniques = 0
                                        iCpt = 1
                                        ' Each row checked in column 0 of the chooser grid has its
                                        ' uniques row relocated by serial number (column 1) and
                                        ' gets its own movement of quantity 1, using grid columns
                                        ' 2 and 6. The loop stops as soon as vgQteUniques rows are
                                        ' handled, so later rows are not read.
                                        While iCptUniques <> vgQteUniques
                                            If FrmChxEUPU.C1FGPieces.Item(iCpt, 0) = True Then  'cocher ds grille gestion unique
                                                ExecuteSQL("update uniques set id_mag=" & FcStr(vgIdMagasin) & ",id_adr=" & FcStr(vgIdAdresse) & " where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(FrmChxEUPU.C1FGPieces.Item(iCpt, 1)))
                                                ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(VB.Left(LireChaine(625) & " : " & FrmLectNumE.TxtExplic.Text, 255)) & "," & FcDate(2, Now) & ",1," & FcNum(rsAInfos.Tables(0).Rows(0).Item(0)) & "," & FcNum(rsAInfos.Tables(0).Rows(0).Item(1)) & ",null,null,null," & FcStr(vgIdMagasin) & "," & FcStr(vgIdAdresse) & "," & LireReferent(1, vgIdPiece, FrmChxEUPU.C1FGPieces.Item(iCpt, 1)) & ",null,null,null,-1,null," & FcStr(FrmChxEUPU.C1FGPieces.Item(iCpt, 1)) & "," & FcStr(FrmChxEUPU.C1FGPieces.Item(iCpt, 2)) & "," & FcStr(FrmChxEUPU.C1FGPieces.Item(iCpt, 6)) & ",null,null," & FcStr(vgId_Util) & ")")
                                                iCptUniques += 1
                                            End If
                                            iCpt += 1
                                        End While
                                        rsAInfos.Dispose()
                                        FrmChxEUPU.Dispose()
                                    End If

                                        ' The move is committed only once its movement is logged,
                                        ' so a failure while logging rolls back the stock change
                                        ' as well.
                                        vgTransaction.Commit()
                                    Catch ex As Exception
                                        ' Exit Sub skips both the reload and the final Dispose, so
                                        ' the dialog is disposed here.
                                        vgTransaction.Rollback()
                                        FrmLectNumE.Dispose()
                                        Obj_Res_SYP.Message(285, "")
                                        Exit Sub
                                    End Try

                                    ' The reload runs after the commit and outside the Try, so the
                                    ' form shows the moved quantities.
                                    LecturePieces(vgIdPiece)

                                Else
                                    Obj_Res_SYP.Message(289, "")
                                End If
                            End If

                        Else
                            Beep()
                        End If
                    End If
                    FrmLectNumE.Dispose()
                End If

            End If
        Else
            Obj_Res_SYP.Message(282, "")
        End If

    End Sub

#Region "Choix de la fiche Fournisseurs par le bouton Filtre"
    ''' <summary>
    ''' Opens the unique-item manager for the displayed part only when ChkUnique is checked, and
    ''' beeps otherwise. Int(CDbl(...)) floors the quantity text, so 3.7 becomes 3, before it is
    ''' passed in vgQteUniques.
    ''' </summary>
    Private Sub TlbFct0_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbFct0_Button1.Click
        Dim FrmU As FrmGestionUniques

        If ChkUnique.CheckState = System.Windows.Forms.CheckState.Checked Then
            vgIdPiece = TxtPieces0.Text
            vgActionUniques = 1
            vgQteUniques = Int(CDbl(TxtPieces7.Text))
            vgIdMagasin = TxtPieces18.Text
            vgIdAdresse = TxtPieces19.Text
            FrmU = New FrmGestionUniques
            FrmU.ShowDialog()
            LecturePieces(vgIdPiece)
        Else
            Beep()
        End If

    End Sub

    ''' <summary>
    ''' vgTypeChoixG = 5 selects the FrmChoixGrille mode for the part in TxtPieces0, and the grid is
    ''' refreshed only on a valid return.
    ''' </summary>
    Private Sub TlbFct3_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbFct3_Button1.Click

        Dim Frm As FrmChoixGrille
        Frm = New FrmChoixGrille
        Frm.strPiece = TxtPieces0.Text
        vgTypeChoixG = 5
        Frm.ShowDialog()
        If RetourValide Then
            AfficheVSFFournisseurs()
        End If


    End Sub

#End Region

#Region "Choix des filtres Groupes/Familles/Pièces"
    ''' <summary>
    ''' NumDElem = 6 configures the tree chooser. On a valid return the part filter is cleared, and
    ''' the group/family boxes receive vgIdGroupe/vgIdFamille, "*" for both, or empty, depending on
    ''' the selected radio button.
    ''' </summary>
    Private Sub CmdGrFam0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdGrFam0.Click
        NumDElem = 6
        Dim FrmChArb As FrmChoixDArbo
        FrmChArb = New FrmChoixDArbo
        FrmChArb.ShowDialog()
        If RetourValide Then


            TxtPiece.Text = ""
            If FrmChArb.RdbChoix0.Checked Then
                TxtFam0.Text = vgIdGroupe
                TxtFam1.Text = vgIdFamille
            Else
                If FrmChArb.RdbChoix1.Checked Then
                    TxtFam0.Text = "*"
                    TxtFam1.Text = "*"
                Else
                    TxtFam0.Text = ""
                    TxtFam1.Text = ""
                End If
            End If

        End If
        FrmChArb.Dispose()
        ' RetourValide is a global, so it can still be tested after Dispose. LecturePieces then
        ' reloads the list under the new filters with an empty part id.
        If RetourValide Then
            LecturePieces("")
        End If

    End Sub
    ''' <summary>
    ''' Follows the same flow as CmdGrFam0_Click but uses FrmDArboElem with SelectGroupe set, and
    ''' the filter values come from its two labels.
    ''' </summary>
    Private Sub CmdGrFam1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdGrFam1.Click
        NumDElem = 6
        SelectGroupe = True
        Dim Frm As FrmDArboElem
        Frm = New FrmDArboElem
        Frm.ShowDialog()
        If RetourValide Then


            TxtPiece.Text = ""
            TxtFam0.Text = Frm.LblChoix0.Text
            TxtFam1.Text = Frm.LblChoix1.Text

        End If
        Frm.Dispose()
        If RetourValide Then

            LecturePieces("")
        End If

    End Sub

#End Region


End Class
