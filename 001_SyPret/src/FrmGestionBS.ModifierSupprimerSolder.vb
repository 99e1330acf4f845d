' Keeps loans (the prets table and its lignes_prets lines) in step with the C1FGPrets grid: it
' refreshes one row's status text and highlight, edits a loan through dialogs, deletes it, or
' settles it. Editing and deletion first read the loan's state with LireEtatPret and refuse with a
' message when it is too advanced (3 or more for editing, 2 or more for deletion). Dialogs
' exchange data through shared fields such as vgIdElem, vgNumPret, vgActionPret and RetourValide,
' so these are set before a dialog opens and read after it closes. Settling updates stock inside a
' transaction on vgConnexion, then puts the loan and its lines in state 3.
Imports System.IO

Imports Melnotra_ObjGraphique64.Graphique
Imports Melnotra_ObjImpression64.Impression
Imports C1.Win.C1FlexGrid
Partial Friend Class FrmGestionBS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Re-reads the state and both dates of the loan in the current grid row, keyed by column 12
    ''' (id_elem) and column 4 (num_pr). The loan must exist, since the first result row is read
    ''' without a count check.
    ''' </summary>
    Private Sub ControleEtatLigne()
        Dim i As Integer = C1FGPrets.Row
        Dim strRq As String = "select prets.etat,ddprdem,drprdem from prets where prets.id_elem=" & FcStr(C1FGPrets(i, 12)) & " and num_pr=" & FcStr(C1FGPrets(i, 4))
        Dim rssql As DataSet
        OuvrirDataSet(strRq, rssql)
        ' States 0 to 3 each map to a display text in column 3; any other value leaves that cell
        ' unchanged.
        Select Case rssql.Tables(0).Rows(0)(0)
            Case 0
                C1FGPrets.Item(i, 3) = LireChaine(455)
            Case 1
                C1FGPrets.Item(i, 3) = LireChaine(159)
            Case 2
                C1FGPrets.Item(i, 3) = LireChaine(175)
            Case 3
                C1FGPrets.Item(i, 3) = LireChaine(173)
        End Select
        ' Checks run in order: state 0 with a past ddprdem highlights only column 7, and columns 1
        ' to 11 keep their earlier style. Otherwise a past drprdem with state 0 or 1 highlights
        ' columns 1 to 11. For example, state 1 with drprdem yesterday highlights the whole row,
        ' while state 2 resets it to Normal.
        If rssql.Tables(0).Rows(0)(1) < Today And rssql.Tables(0).Rows(0)(0) = 0 Then
            rg = C1FGPrets.GetCellRange(i, 7, i, 7)
            rg.Style = PersoStyle
        Else
            If rssql.Tables(0).Rows(0)(2) < Today And rssql.Tables(0).Rows(0)(0) < 2 Then
                rg = C1FGPrets.GetCellRange(i, 1, i, 11)
                rg.Style = PersoStyle
            Else
                rg = C1FGPrets.GetCellRange(i, 1, i, 11)
                rg.Style = C1FGPrets.Styles.Item(CellStyleEnum.Normal)
            End If
        End If
        rssql.Dispose()
        C1FGPrets.AutoSizeCols()

    End Sub

    Private Sub ModifierPret(ByVal strElem As String, ByVal strNumPret As String, ByVal iLigne As Short)
        Dim rs As DataSet

        'A ce niveau, on vérifie qu'aucune sortie de pièces n'a été saisie
        If LireEtatPret(strElem, strNumPret) < 3 Then
            ' FrmCreaBS takes the loan from these shared fields, so they must be set before
            ' ShowDialog.
            vgIdElem = strElem
            vgNumPret = strNumPret
            vgActionPret = 2
            Dim f1 As New FrmCreaBS
            f1.ShowDialog()
            ' Reloads the loan joined with its element to refresh row iLigne. Column 2 shows the
            ' id and des_elem, e.g. "E1 - Pump". Columns 3, 4 and 9 are not touched here.
            OuvrirDataSet("select dcrea_bs,prets.id_elem,prets.etat,num_pr,id_affaire,priorite,ddprdem,drprdem,prets.objet,des_elem,prets.idinterv from prets,elements where prets.id_elem=elements.id_elem and prets.id_elem=" & FcStr(vgIdElem) & " and num_pr=" & FcStr(vgNumPret), rs)
            C1FGPrets.Item(iLigne, 1) = AfficheDate(0, rs.Tables(0).Rows(0)(0))
            C1FGPrets.Item(iLigne, 2) = vgIdElem & " - " & rs.Tables(0).Rows(0)(9)
            C1FGPrets.Item(iLigne, 5) = AfficheStr(rs.Tables(0).Rows(0)(4))
            C1FGPrets.Item(iLigne, 6) = rs.Tables(0).Rows(0)(5)
            C1FGPrets.Item(iLigne, 7) = AfficheDate(0, rs.Tables(0).Rows(0)(6))
            C1FGPrets.Item(iLigne, 8) = AfficheDate(0, rs.Tables(0).Rows(0)(7))
            C1FGPrets.Item(iLigne, 10) = AfficheStr(rs.Tables(0).Rows(0)(10))
            C1FGPrets.Item(iLigne, 11) = AfficheStr(rs.Tables(0).Rows(0)(8))
            C1FGPrets.Item(iLigne, 12) = vgIdElem
            rs.Dispose()
            ' The parts-issue dialog opens right after editing; the lines grid is rebuilt only
            ' while it is visible.
            Dim f19 As New FrmSortiePiecesBS
            f19.ShowDialog()
            If bLignesVisible Then RemplirLignesPret()
        Else
            Obj_Res_SYP.Message(181)
        End If
    End Sub

    Private Sub SupprimerPret(ByVal strElem As String, ByVal strNumPret As String)
        Dim rs As DataSet
        ' Deletion needs a state below 2 and no line with a quantity already issued (qs_pr > 0).
        If LireEtatPret(strElem, strNumPret) < 2 Then
            OuvrirDataSet("select qs_pr from lignes_prets where num_pr=" & FcStr(strNumPret) & " and id_elem=" & FcStr(strElem) & " and qs_pr>0", rs)
            If rs.Tables(0).Rows.Count = 0 Then
                rs.Dispose()
                If Obj_Res_SYP.Dialogue(23, 188, " (" & strNumPret & ")") Then
                    Try
                        ' Lines are deleted before the prets row they belong to.
                        ExecuteSQL("delete from lignes_prets where num_pr=" & FcStr(strNumPret) & " and id_elem=" & FcStr(strElem))
                        ExecuteSQL("delete from prets where num_pr=" & FcStr(strNumPret) & " and id_elem=" & FcStr(strElem))
                        If vgSignatures = 1 Then
                            ' Slashes in the loan number become underscores in the file name, e.g.
                            ' "12/3" gives "12_3.osa".
                            Dim srtFicSig As String = vgStrDossierSignatures & "\" & Replace(strNumPret, "/", "_") & ".osa"
                            ' This inner Try shows message 3 for a file error, so it does not
                            ' reach the outer message 190.
                            Try
                                If File.Exists(srtFicSig) Then File.Delete(srtFicSig)
                            Catch ex As Exception
                                Obj_Res_SYP.Message(3, ex.Message)
                            End Try
                        End If
                    Catch
                        Obj_Res_SYP.Message(190)
                    End Try
                End If
            Else
                rs.Dispose()
                Obj_Res_SYP.Message(189)
            End If
        Else
            Obj_Res_SYP.Message(181)
        End If
    End Sub

    Private Sub SolderPret(ByVal strElem As String, ByVal strNumPret As String)
        Dim Rscompl As DataSet
        Dim Rssql As DataSet
        Dim shUnicite As Short
        Dim j As Integer
        Dim sQteSortie As Single
        ' Rows in adr_bs mean items are still out; with none, the loan is settled directly, with
        ' RetourValide set to True.
        OuvrirDataSet("select * from adr_bs where num_pr=" & FcStr(strNumPret) & " and id_elem=" & FcStr(strElem), Rscompl)
        If Rscompl.Tables(0).Rows.Count > 0 Then
            Dim f19 As New FrmResteARentrer
            f19.TxtAdrBS0.Text = strNumPret
            f19.TxtAdrBS1.Text = strElem
            f19.ShowDialog()
            ' RetourValide is set by FrmResteARentrer and decides whether stock is written off.
            If RetourValide Then
                vgTransaction = vgConnexion.BeginTransaction
                Try
                    ' Only lines with less returned than issued (qretour < qs_pr) are read.
                    OuvrirDataSet("select qs_pr,qretour,lignes_prets.id_piece,unicite,prix,numserie,numconfig,nl_pr,id_etat_av from lignes_prets,pieces where id_elem= " & FcStr(strElem) & " and num_pr=" & FcStr(strNumPret) & " and qretour<qs_pr and lignes_prets.id_piece=pieces.id_piece", Rssql)
                    For j = 0 To Rssql.Tables(0).Rows.Count - 1
                        ' Outstanding quantity, e.g. qs_pr 5 and qretour 2 remove 3 from both
                        ' qte_stock and qt_pret.
                        sQteSortie = Rssql.Tables(0).Rows(j)(0) - Rssql.Tables(0).Rows(j)(1)
                        shUnicite = Rssql.Tables(0).Rows(j)(3)
                        ExecuteSQL("update pieces set qte_stock=qte_stock-" & FcNum(sQteSortie) & ",qt_pret=qt_pret-" & FcNum(sQteSortie) & " where id_piece=" & FcStr(Rssql.Tables(0).Rows(j)(2)))
                        ' A uniquely tracked part records a movement of quantity 1 with its serial
                        ' and configuration, and its uniques row is deleted. Other parts record
                        ' sQteSortie with null serial fields.
                        If shUnicite = 1 Then            'Gestion unique, on réintègre le stock
                            ExecuteSQL("insert into mvts_pieces values(" & FcStr(Rssql.Tables(0).Rows(j)(2)) & "," & FcStr(LireChaine(850)) & "," & FcDate(2, Now) & ",1," & FcNum(sQteSortie) & "," & FcNum(Rssql.Tables(0).Rows(j)(4)) & "," & FcStr(strElem) & ",null," & Rssql.Tables(0).Rows(j)(7) & ",null,null," & LireReferent(0, Rssql.Tables(0).Rows(j)(2), Rssql.Tables(0).Rows(j)(5)) & ",null," & FcStr(strNumPret) & ",null,20,null," & FcStr(Rssql.Tables(0).Rows(j)(5)) & "," & FcStr(Rssql.Tables(0).Rows(j)(6)) & "," & FcStr(Rssql.Tables(0).Rows(j)(8)) & ",null,null," & FcStr(vgId_Util) & ")")
                            ExecuteSQL("delete from uniques where id_piece=" & FcStr(Rssql.Tables(0).Rows(j)(2)) & " and num_serie=" & FcStr(Rssql.Tables(0).Rows(j)(5)))
                        Else
                            ExecuteSQL("insert into mvts_pieces values(" & FcStr(Rssql.Tables(0).Rows(j)(2)) & "," & FcStr(LireChaine(850)) & "," & FcDate(2, Now) & "," & FcNum(sQteSortie) & "," & FcNum(sQteSortie) & "," & FcNum(Rssql.Tables(0).Rows(j)(4)) & "," & FcStr(strElem) & ",null," & Rssql.Tables(0).Rows(j)(7) & ",null,null," & LireReferent(0, Rssql.Tables(0).Rows(j)(2)) & ",null," & FcStr(strNumPret) & ",null,20,null,null,null,null,null,null," & FcStr(vgId_Util) & ")")
                        End If
                    Next
                    Rssql.Dispose()
                    ' adr_bs rows are cleared last, so a failure anywhere rolls back the stock
                    ' changes too.
                    ExecuteSQL("delete from adr_bs where num_pr=" & FcStr(strNumPret) & " and id_elem=" & FcStr(strElem))
                    vgTransaction.Commit()
                Catch
                    ' Clearing RetourValide skips the state update below.
                    vgTransaction.Rollback()
                    RetourValide = False
                    Obj_Res_SYP.Message(191)
                End Try
            End If
        Else
            RetourValide = True
        End If
        ' These updates run after the transaction has ended; costs are recalculated only when
        ' vgGestionFinanciere is 1.
        If RetourValide Then
            'Maj des données prêt
            ExecuteSQL("update prets set etat=3 where num_pr=" & FcStr(strNumPret) & " and id_elem=" & FcStr(strElem))
            'Maj des données lignes_prets
            ExecuteSQL("update lignes_prets set etat=3,ddate=" & FcDate(1, Today) & " where num_pr=" & FcStr(strNumPret) & " and id_elem=" & FcStr(strElem))
            'Maj des couts
            If vgGestionFinanciere = 1 Then MiseAJourCouts(strElem, strNumPret)
        End If

        ' Rscompl is disposed on every path, whether or not the dialog was shown.
        Rscompl.Dispose()
    End Sub

End Class
