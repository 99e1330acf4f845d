' Shows the imported part-exit records (pieces_sorties joined to pieces for the description) in a
' grid with a tick box per row, and lets the user edit a row, fill in a missing store and address,
' delete ticked rows, or post ticked rows as exits on loans. Prechargement sets the captions and
' the error style, then AffichePieces loads the grid, which is reloaded after each import, delete
' or posting. The toolbar handler dispatches on the clicked item's index. Posting first runs
' TestLigne on every ticked row, which highlights faulty cells, and only if all pass calls
' SortirPieceImpSurPret row by row. Rows are matched in SQL by id_piece (column 1) plus dh_sortie
' (column 4), and the hidden column 13 holds 1 for pieces tracked by serial number in the uniques
' table.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Friend Class FrmImpSortiesPieces
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Red-on-light-yellow style that TestLigne puts on failing cells; it is created in
    ''' Prechargement, so validation must not run before that.
    ''' </summary>
    Dim PbStyle As CellStyle

    ''' <summary>
    ''' Must run before the form is shown: captions, grid set-up and PbStyle come first because
    ''' AffichePieces and later validation rely on them.
    ''' </summary>
    Sub Prechargement()
        Me.Text = LireChaine(400)

        '=========> TOOLBAR
        Call Obj_Res_SYP.InitToolStrip(Me.TlbPlan, 7, New Short() {0, 2, 4, 6, 8, 10}, New Short() {13, 22, 79, 23, 88, 27}, New Short() {854, 17, 588, 18, 767, 22})

        With Me.C1FGPieces
            .Cols(1).Caption = strTabVocab(11)
            .Cols(2).Caption = LireChaine(29)
            .Cols(3).Caption = LireChaine(30)
            .Cols(4).Caption = LireChaine(230)
            .Cols(5).Caption = LireChaine(204)
            .Cols(6).Caption = LireChaine(427)
            .Cols(7).Caption = LireChaine(40)
            .Cols(8).Caption = LireChaine(314)
            .Cols(9).Caption = strTabVocab(2)
            .Cols(10).Caption = strTabVocab(3)
            .Cols(11).Caption = LireChaine(498)
            .Cols(12).Caption = LireChaine(128)
            ' Column 13 stays hidden but drives logic everywhere: a value of 1 means the row's
            ' piece is serial-tracked, so quantity must be 1 and column 3 holds the serial number.
            .Cols(13).Visible = False
        End With

        Call Init_C1FG(C1FGPieces, 2)

        ' Based on FirstCustomStyle so that TestLigne can reset a row to that style before
        ' re-marking only the faulty cells.
        PbStyle = C1FGPieces.Styles.Add("PbStyle", C1FGPieces.Styles(CellStyleEnum.FirstCustomStyle))
        PbStyle.ForeColor = Color.Red
        PbStyle.BackColor = Color.LightYellow

        Call AffichePieces()

        ' A count of 1 means only the header row is left, so there are no exit records to show.
        If C1FGPieces.Rows.Count = 1 Then Call Obj_Res_SYP.Message(403)
    End Sub

    ''' <summary>
    ''' Reloads every exit record, oldest dh_sortie first, and clears all ticks; used at start-up,
    ''' after an import, after deletion and after posting.
    ''' </summary>
    Private Sub AffichePieces()
        Dim i As Short
        Dim DsPieces As DataSet

        Call OuvrirDataSet("select pieces_sorties.*,des_piece from pieces_sorties,pieces where pieces_sorties.id_piece=pieces.id_piece order by dh_sortie asc", DsPieces)

        ' Fills grid columns 1 to 13 from the dataset columns listed, in that order, with one type
        ' letter per column.
        Call RemplirC1FG_DS(C1FGPieces, DsPieces, 1, 1, 13, New Short() {0, 15, 9, 1, 4, 5, 8, 3, 6, 7, 11, 14, 12}, New Char() {"T", "T", "T", "H", "N", "T", "T", "T", "T", "T", "T", "D", "N"}, True)

        DsPieces.Dispose()
        For i = 1 To C1FGPieces.Rows.Count - 1
            ' Column 0 is the tick used by delete and posting, so every freshly loaded row starts
            ' unticked.
            C1FGPieces(i, 0) = False
        Next i
        C1FGPieces.AutoSizeCols()
    End Sub

    Private Sub FrmImpPieces_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        ' The grid keeps its top-left position and stretches to the form's right and bottom edges;
        ' any sizing error is ignored by the On Error above.
        Me.C1FGPieces.Width = Me.ClientSize.Width - Me.C1FGPieces.Left
        Me.C1FGPieces.Height = Me.ClientSize.Height - Me.C1FGPieces.Top
    End Sub

    ''' <summary>
    ''' Returns the id_elem of the loan whose number is in column 7 of the current row, or an empty
    ''' string unless exactly one loan row matches.
    ''' </summary>
    Private Function RetrouveEmprunteur() As String
        Dim sSql As String
        Dim DsRecup As DataSet

        sSql = "select id_elem from prets where num_pr = " & FcStr(C1FGPieces(C1FGPieces.Row, 7))

        Call OuvrirDataSet(sSql, DsRecup)
        If DsRecup.Tables(0).Rows.Count = 1 Then
            RetrouveEmprunteur = DsRecup.Tables(0).Rows(0).Item(0)
        Else
            RetrouveEmprunteur = ""
        End If
        DsRecup.Dispose()
    End Function

    Private Sub TlbPlan_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbPlan_Button3.Click, _TlbPlan_Button9.Click, _TlbPlan_Button7.Click, _TlbPlan_Button5.Click, _TlbPlan_Button1.Click, _TlbPlan_Button0.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)

        ' The index is the button's position among all items of its tool strip, which is why the
        ' tested values are the even numbers 0 to 10.
        Dim Index As Short = Button.Owner.Items.IndexOf(Button)

        Dim i, j As Short
        Dim TrouveLot As Boolean
        Dim DsRecup As DataSet

        ' Index 10 closes, 2 edits the current row, 4 fills missing store and address, 0 imports;
        ' 6 and 8 need at least one ticked row, otherwise message 768 is shown.
        If Index = 10 Then
            '=========> TOOLBAR
            Me.Close()
        ElseIf Index = 2 And C1FGPieces.Row > 0 Then
            '=========> Modification
            vgIdPiece = C1FGPieces.Item(C1FGPieces.Row, 1)
            ' i keeps the serial-tracked flag of the edited row so the result can be written back
            ' the same way it was shown.
            i = C1FGPieces.Item(C1FGPieces.Row, 13)
            ' From here, any runtime error in the rest of this handler jumps to errModif, which
            ' beeps and shows message 26.
            On Error GoTo errModif
            vgTypeChoixG = 2
            With New FrmEditionLigne
                Call .PreChargement()
                .TxtTaches5.Text = vgIdPiece
                .TxtTaches8.Text = C1FGPieces.Item(C1FGPieces.Row, 4)
                ' Non-serial rows hide the serial-number field and let the quantity be edited;
                ' serial rows show the serial number and lock the quantity at 1.
                If i <> 1 Then
                    .TxtPieces6.Visible = False
                    .LblPieces6.Visible = False
                    .cmdUniques.Visible = False
                    .TxtTaches9.Text = C1FGPieces.Item(C1FGPieces.Row, 5)
                Else
                    .TxtPieces6.Text = C1FGPieces.Item(C1FGPieces.Row, 3)
                    .TxtTaches9.Text = "1"
                    .TxtTaches9.Enabled = False
                End If
                .TxtTaches4.Text = C1FGPieces.Item(C1FGPieces.Row, 6)
                .TxtMag4.Text = C1FGPieces.Item(C1FGPieces.Row, 9)
                .TxtMag5.Text = C1FGPieces.Item(C1FGPieces.Row, 10)
                .TxtPieces5.Text = C1FGPieces.Item(C1FGPieces.Row, 12)
                .TxtPieces2.Text = C1FGPieces.Item(C1FGPieces.Row, 8)
                If C1FGPieces.Item(C1FGPieces.Row, 7) = "" Then
                    .C1Cbo_Prets.Text = LireChaine(109)
                    .strPret = ""
                Else
                    .strPret = C1FGPieces.Item(C1FGPieces.Row, 7)
                    .C1Cbo_Prets.Text = .strPret
                End If
                If C1FGPieces.Item(C1FGPieces.Row, 11) = "" Then
                    .C1Cbo_Dem.Text = LireChaine(109)
                    .strInterv = ""
                Else
                    .strInterv = C1FGPieces.Item(C1FGPieces.Row, 11)
                    .C1Cbo_Dem.Text = .strInterv
                End If
                .ShowDialog()
                If RetourValide Then
                    If i = 1 Then
                        C1FGPieces.Item(C1FGPieces.Row, 3) = .TxtPieces6.Text
                        C1FGPieces.Item(C1FGPieces.Row, 5) = "1"
                    Else
                        C1FGPieces.Item(C1FGPieces.Row, 5) = .TxtTaches9.Text
                    End If
                    C1FGPieces.Item(C1FGPieces.Row, 9) = .TxtMag4.Text
                    C1FGPieces.Item(C1FGPieces.Row, 10) = .TxtMag5.Text
                    ' Column 7 is written before RetrouveEmprunteur is called at 145, because that
                    ' function reads the loan number from column 7 of the current row; without a
                    ' loan, the element typed in the form is kept instead.
                    If .strPret = "" Then
                        C1FGPieces.Item(C1FGPieces.Row, 7) = ""
                        C1FGPieces.Item(C1FGPieces.Row, 6) = .TxtTaches4.Text
                    Else
                        C1FGPieces.Item(C1FGPieces.Row, 7) = .strPret
                        C1FGPieces.Item(C1FGPieces.Row, 6) = RetrouveEmprunteur()
                    End If
                    C1FGPieces.Item(C1FGPieces.Row, 8) = .TxtPieces2.Text
                    C1FGPieces.Item(C1FGPieces.Row, 11) = .strInterv
                    C1FGPieces.Item(C1FGPieces.Row, 12) = .TxtPieces5.Text
                    ' The WHERE clause uses columns 1 and 4, which the edit never changes, so it
                    ' still finds the stored record that was loaded.
                    Call ExecuteSQL("update pieces_sorties set objet=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 8)) & _
                    ",numserie=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 3)) & _
                    ",qte=" & FcNum(C1FGPieces.Item(C1FGPieces.Row, 5)) & _
                    ",idmag=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 9)) & _
                    ",idadr=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 10)) & _
                    ",idpr=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 7)) & _
                    ",element=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 6)) & _
                    ",id_interv=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 11)) & _
                    ",dhretour=" & FcDate(1, C1FGPieces.Item(C1FGPieces.Row, 12)) & " where id_piece = " & FcStr(C1FGPieces.Item(C1FGPieces.Row, 1)) & " and dh_sortie=" & FcDate(2, C1FGPieces.Item(C1FGPieces.Row, 4)))
                    C1FGPieces.AutoSizeCols()
                End If
                .Dispose()
                .Dispose()
            End With
        ElseIf Index = 4 Then
            '=========> Retrouver le magasin / adresse sur les pièces
            If C1FGPieces.Rows.Count > 1 Then
                ' Runs only after confirmation, and skips rows that already have both store
                ' (column 9) and address (column 10); otherwise both columns are overwritten.
                If Obj_Res_SYP.Dialogue(585, 586) Then
                    Me.Cursor = Cursors.WaitCursor
                    For i = 1 To C1FGPieces.Rows.Count - 1
                        If C1FGPieces(i, 9) = "" Or C1FGPieces(i, 10) = "" Then
                            ' Serial rows take store and address from their uniques record (and
                            ' are skipped if column 3 has no serial number); other rows take the
                            ' piece's default defmag and defadr.
                            If C1FGPieces(i, 13) = 1 Then
                                If C1FGPieces(i, 3) <> "" Then
                                    Call OuvrirDataSet("select id_mag,id_adr from uniques where id_piece=" & FcStr(C1FGPieces(i, 1)) & " and num_serie=" & FcStr(C1FGPieces(i, 3)), DsRecup)
                                    ' Nothing is written when the serial number is not found or
                                    ' its store is null.
                                    If DsRecup.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(DsRecup.Tables(0).Rows(0).Item(0)) Then
                                        C1FGPieces(i, 9) = DsRecup.Tables(0).Rows(0).Item(0)
                                        C1FGPieces(i, 10) = DsRecup.Tables(0).Rows(0).Item(1)
                                        Call ExecuteSQL("update pieces_sorties set idmag=" & FcStr(DsRecup.Tables(0).Rows(0).Item(0)) & _
                                        ",idadr=" & FcStr(DsRecup.Tables(0).Rows(0).Item(1)) & " where id_piece = " & FcStr(C1FGPieces(i, 1)) & " and dh_sortie=" & FcDate(2, C1FGPieces(i, 4)))
                                    End If
                                    DsRecup.Dispose()
                                End If
                            Else
                                Call OuvrirDataSet("select defmag,defadr from pieces where id_piece=" & FcStr(C1FGPieces(i, 1)), DsRecup)
                                If Not IsDBNull(DsRecup.Tables(0).Rows(0).Item(0)) Then
                                    C1FGPieces(i, 9) = DsRecup.Tables(0).Rows(0).Item(0)
                                    C1FGPieces(i, 10) = DsRecup.Tables(0).Rows(0).Item(1)
                                    Call ExecuteSQL("update pieces_sorties set idmag=" & FcStr(DsRecup.Tables(0).Rows(0).Item(0)) & _
                                    ",idadr=" & FcStr(DsRecup.Tables(0).Rows(0).Item(1)) & " where id_piece = " & FcStr(C1FGPieces(i, 1)) & " and dh_sortie=" & FcDate(2, C1FGPieces(i, 4)))
                                End If
                                DsRecup.Dispose()
                            End If
                        End If
                    Next i
                    C1FGPieces.AutoSizeCols()
                    Me.Cursor = Cursors.Default
                End If
            End If
        ElseIf Index = 0 Then
            '=========> 1 - IMPORT - lire à partir d'un fichier
            vgTypeImport = 0
            With New FrmLireImportFichier
                .ShowDialog()
                ' The grid is reloaded only when the import form reports success through
                ' RetourValide.
                If RetourValide Then
                    Call AffichePieces()
                End If
                .Dispose()
            End With
        Else
            ' j counts the ticked rows; the delete and posting loops below decrement it so they
            ' can stop at the last ticked row.
            j = 0
            For i = 1 To C1FGPieces.Rows.Count - 1
                If C1FGPieces(i, 0) = True Then j += 1
            Next i
            If j > 0 Then
                If Index = 6 Then
                    '=========> Supprimer le système ou la pièce cochée ou pointée
                    If Obj_Res_SYP.Dialogue(23, 772) Then
                        i = 1
                        If j > 0 Then
                            ' Stops when every ticked row has been deleted or the last grid row
                            ' has been passed, then reloads the grid from the database.
                            Do While j > 0 And (i <> C1FGPieces.Rows.Count)
                                If C1FGPieces(i, 0) = True Then
                                    Call ExecuteSQL("delete from pieces_sorties where id_piece = " & FcStr(C1FGPieces(i, 1)) & " and dh_sortie=" & FcDate(2, C1FGPieces(i, 4)))
                                    j -= 1
                                End If
                                i += 1
                            Loop
                            Call AffichePieces()
                        Else
                            Call ExecuteSQL("delete from pieces_sorties where id_piece=" & FcStr(C1FGPieces(C1FGPieces.Row, 1)) & " and dh_sortie=" & FcDate(2, C1FGPieces(C1FGPieces.Row, 4)))
                            C1FGPieces.RemoveItem(C1FGPieces.Row)
                        End If
                    End If
                ElseIf Index = 8 Then
                    '=========> Sortir les pièces sélectionnées sur emprunt
                    If Obj_Res_SYP.Dialogue(859, 501) Then
                        TrouveLot = True
                        ' Every ticked row is tested, not just up to the first failure, so all
                        ' faulty rows are highlighted in one pass.
                        For i = 1 To C1FGPieces.Rows.Count - 1
                            If C1FGPieces(i, 0) = True Then
                                If Not TestLigne(i) Then TrouveLot = False
                            End If
                        Next i
                        If TrouveLot Then                     'que des pièces prêtes
                            i = 1
                            ' Rows whose posting fails stay in pieces_sorties; j is still
                            ' decremented so the loop ends after the last ticked row.
                            Do While j > 0 And (i <> C1FGPieces.Rows.Count)
                                If C1FGPieces(i, 0) = True Then
                                    ' A successful posting can write a loan number into later
                                    ' rows' column 7, which changes how those rows are posted when
                                    ' the loop reaches them.
                                    If SortirPieceImpSurPret(i) Then
                                        Call ExecuteSQL("delete from pieces_sorties where id_piece=" & FcStr(C1FGPieces(i, 1)) & " and dh_sortie=" & FcDate(2, C1FGPieces(i, 4)))
                                    End If
                                    j -= 1
                                End If
                                i += 1
                            Loop
                            Call AffichePieces()
                        Else
                            ' If any ticked row fails, nothing is posted, and the highlighted
                            ' cells stay visible so the user can correct them.
                            Beep()
                            Call Obj_Res_SYP.Message(11)
                        End If
                    End If
                End If
            Else
                Call Obj_Res_SYP.Message(768)
            End If

        End If
        Exit Sub
errModif:
        Beep()
        Call Obj_Res_SYP.Message(26)
    End Sub

    ''' <summary>
    ''' Checks one row rule by rule and stops at the first failure, colouring only the offending
    ''' cells with PbStyle; the row is first reset to the plain style so marks from an earlier test
    ''' disappear.
    ''' </summary>
    Private Function TestLigne(ByVal iLigne As Short) As Boolean
        Dim DsRecup As DataSet
        Dim r As C1.Win.C1FlexGrid.CellRange
        Dim sId As String
        Dim CQte As Single

        r = C1FGPieces.GetCellRange(iLigne, 1, iLigne, 12)
        r.Style = C1FGPieces.Styles.Item(CellStyleEnum.FirstCustomStyle)
        sId = C1FGPieces(iLigne, 1) 'id_piece
        CQte = C1FGPieces(iLigne, 5) 'quantité
        TestLigne = True
        ' Example: a quantity of 0 or -2 marks column 5 only.
        If CQte <= 0 Then 'Controle de le qté de sortie : > 0
            r = C1FGPieces.GetCellRange(iLigne, 5)
            r.Style = PbStyle
            TestLigne = False 'Marque KO
        ElseIf CQte > 1 And C1FGPieces(iLigne, 13) = 1 Then
            r = C1FGPieces.GetCellRange(iLigne, 3)
            r.Style = PbStyle
            r = C1FGPieces.GetCellRange(iLigne, 5)
            r.Style = PbStyle
            TestLigne = False 'Marque KO
        ElseIf DateDiff(DateInterval.Hour, C1FGPieces(iLigne, 4), Now) < 0 Then
            r = C1FGPieces.GetCellRange(iLigne, 4)
            r.Style = PbStyle
            TestLigne = False 'Marque KO
        ElseIf C1FGPieces(iLigne, 7) = "" And C1FGPieces(iLigne, 6) = "" Then
            r = C1FGPieces.GetCellRange(iLigne, 6, iLigne, 7)
            r.Style = PbStyle
            TestLigne = False 'Marque KO
        ElseIf Trim(C1FGPieces(iLigne, 9)) = "" Or Trim(C1FGPieces(iLigne, 10)) = "" Then
            r = C1FGPieces.GetCellRange(iLigne, 9, iLigne, 10)
            r.Style = PbStyle
            TestLigne = False 'Marque KO
        Else
            ' Serial rows need a serial number and a quantity of exactly 1 before the database is
            ' queried.
            If C1FGPieces(iLigne, 13) = 1 Then
                If (CQte > 1) Or (C1FGPieces(iLigne, 3) = "") Then
                    If CQte > 1 Then
                        r = C1FGPieces.GetCellRange(iLigne, 5)
                    Else
                        r = C1FGPieces.GetCellRange(iLigne, 3)
                    End If
                    r.Style = PbStyle
                    TestLigne = False 'Marque KO
                Else ' QTE = 1 et numserie non vide
                    'Récupération de la qté en stock 
                    Call OuvrirDataSet("select qte_stockee from stock where id_piece = " & FcStr(sId) & " and id_mag= " & FcStr(C1FGPieces(iLigne, 9)) & " and id_adr =" & FcStr(C1FGPieces(iLigne, 10)), DsRecup)
                    If DsRecup.Tables(0).Rows.Count = 0 Then
                        r = C1FGPieces.GetCellRange(iLigne, 5)
                        r.Style = PbStyle
                        r = C1FGPieces.GetCellRange(iLigne, 9, iLigne, 10)
                        r.Style = PbStyle
                        TestLigne = False 'Marque KO
                    Else
                        DsRecup.Dispose()
                        Call OuvrirDataSet("select etat_u,id_mag,id_adr from uniques where id_piece=" & FcStr(sId) & " and num_serie=" & FcStr(C1FGPieces(iLigne, 3)), DsRecup)
                        ' The serial number must exist in uniques with etat_u equal to 0;
                        ' otherwise the whole row is marked.
                        If DsRecup.Tables(0).Rows.Count = 0 OrElse DsRecup.Tables(0).Rows(0).Item(0) <> 0 Then
                            r = C1FGPieces.GetCellRange(iLigne, 1, iLigne, 12)
                            r.Style = PbStyle
                            TestLigne = False 'Marque KO
                        Else
                            If IsDBNull(DsRecup.Tables(0).Rows(0).Item(1)) Or IsDBNull(DsRecup.Tables(0).Rows(0).Item(2)) Then
                                r = C1FGPieces.GetCellRange(iLigne, 9, iLigne, 10)
                                r.Style = PbStyle
                                TestLigne = False 'Marque KO
                            Else
                                ' The store and address recorded for the serial number must match
                                ' grid columns 9 and 10 exactly.
                                If DsRecup.Tables(0).Rows(0).Item(1) <> C1FGPieces(iLigne, 9) Or DsRecup.Tables(0).Rows(0).Item(2) <> C1FGPieces(iLigne, 10) Then
                                    r = C1FGPieces.GetCellRange(iLigne, 9, iLigne, 10)
                                    r.Style = PbStyle
                                    TestLigne = False 'Marque KO
                                End If
                            End If
                        End If
                    End If
                    DsRecup.Dispose()
                End If
            Else                            'PIECE non unique
                'Récupération de la qté dispo en stock 
                Call OuvrirDataSet("select qte_stockee from stock where id_piece=" & FcStr(sId) & " and id_mag=" & FcStr(C1FGPieces(iLigne, 9)) & " and id_adr=" & FcStr(C1FGPieces(iLigne, 10)), DsRecup)
                If DsRecup.Tables(0).Rows.Count = 0 Then
                    r = C1FGPieces.GetCellRange(iLigne, 5)
                    r.Style = PbStyle
                    r = C1FGPieces.GetCellRange(iLigne, 9, iLigne, 10)
                    r.Style = PbStyle
                    TestLigne = False 'Marque KO
                Else
                    If DsRecup.Tables(0).Rows(0).Item(0) < CQte Then
                        r = C1FGPieces.GetCellRange(iLigne, 5)
                        r.Style = PbStyle
                        r = C1FGPieces.GetCellRange(iLigne, 9, iLigne, 10)
                        r.Style = PbStyle
                        TestLigne = False 'Marque KO
                    End If
                End If
                DsRecup.Dispose()
            End If
        End If
    End Function

    ''' <summary>
    ''' Posts one grid row through SortiePieceSurPret and returns its result; an empty column 7
    ''' gives loan type 0, otherwise type 1 with the number placed in vgNumPret.
    ''' </summary>
    Private Function SortirPieceImpSurPret(ByVal iLigne As Short) As Boolean
        Dim sId, sConfig As String
        Dim dQte As Single
        Dim TypePret As Short
        Dim j As Short
        Dim DsRecup As DataSet

        sId = C1FGPieces(iLigne, 1)
        dQte = C1FGPieces(iLigne, 5)
        If C1FGPieces(iLigne, 7) = "" Then
            TypePret = 0
        Else
            TypePret = 1
            vgNumPret = C1FGPieces(iLigne, 7)
        End If
        ' The configuration is read from uniques only when a serial number is present; otherwise,
        ' or if none is stored, it is passed as an empty string.
        If C1FGPieces(iLigne, 3) <> "" Then
            Call OuvrirDataSet("select configuration from uniques where id_piece=" & FcStr(sId) & " and num_serie=" & FcStr(C1FGPieces(iLigne, 3)), DsRecup)
            If DsRecup.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(DsRecup.Tables(0).Rows(0).Item(0)) Then
                sConfig = DsRecup.Tables(0).Rows(0).Item(0)
            Else
                sConfig = ""
            End If
        Else
            sConfig = ""
        End If

        SortirPieceImpSurPret = SortiePieceSurPret(sId, dQte, 0, C1FGPieces(iLigne, 9), C1FGPieces(iLigne, 10), C1FGPieces(iLigne, 8), C1FGPieces(iLigne, 4), C1FGPieces(iLigne, 6), TypePret, C1FGPieces(iLigne, 11), C1FGPieces(iLigne, 12), C1FGPieces(iLigne, 3), sConfig)
        If SortirPieceImpSurPret Then     'on annonce le num de pret aux lignes suivantes
            ' After a success, each later row that has no loan number and the same element (column
            ' 6) and intervention (column 11) gets vgNumPret. Example: rows 3 and 5 both for
            ' element E1 with no intervention; once row 3 posts, row 5 is posted as type 1 on that
            ' same loan.
            j = iLigne + 1
            Do While j <> C1FGPieces.Rows.Count
                If C1FGPieces(j, 7) = "" Then
                    If C1FGPieces(j, 6) = C1FGPieces(iLigne, 6) Then
                        If C1FGPieces(j, 11) = C1FGPieces(iLigne, 11) Then
                            C1FGPieces(j, 7) = vgNumPret
                        End If
                    End If
                End If
                j += 1
            Loop
        End If

    End Function

    Private Sub C1FGPieces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.Click
        Dim i As Short
        ' A click on a row's tick cell inverts that row; a click on the column 0 header inverts
        ' every row rather than ticking them all.
        If C1FGPieces.Col = 0 And C1FGPieces.Row > 0 Then
            C1FGPieces.Item(C1FGPieces.Row, 0) = Not (C1FGPieces.Item(C1FGPieces.Row, 0))
        Else
            If C1FGPieces.Col = 0 And C1FGPieces.Row = 0 Then
                For i = 1 To C1FGPieces.Rows.Count - 1
                    C1FGPieces(i, 0) = Not (C1FGPieces.Item(i, 0))
                Next
            End If
        End If
    End Sub

    Private Sub C1FGPieces_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.DoubleClick
        Dim i As Short

        ' Uses the mouse position rather than the current cell, so a double click on the header
        ' inverts every tick.
        If C1FGPieces.MouseCol = 0 Then
            If C1FGPieces.MouseRow = 0 Then
                For i = 1 To C1FGPieces.Rows.Count - 1
                    C1FGPieces(i, 0) = Not (C1FGPieces.Item(i, 0))
                Next
            Else
                C1FGPieces.Item(C1FGPieces.Row, 0) = Not (C1FGPieces.Item(C1FGPieces.Row, 0))
            End If
        End If
    End Sub

    Private Sub C1FGPieces_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseDown
        ' A right click on a data row publishes the piece id, the grid and the form title through
        ' globals and attaches vgMenuPiece as the form's context menu, which stays attached
        ' afterwards.
        If e.Button = System.Windows.Forms.MouseButtons.Right And C1FGPieces.Row > 0 Then
            vgIdPiece_Info = C1FGPieces.Item(C1FGPieces.Row, 1)
            vgC1FGPrGrid = Me.C1FGPieces
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub

End Class
