' Shows the piece selected in the grid C1FGPieces1 on the form. AfficheDonnee finds that piece's
' row in oDataSetPieces by id and copies its columns into the text boxes, the check box and the
' combos. It then refreshes the dependent tabs. If the unique flag is set, AfficheUniques queries
' the uniques table for that id and rebuilds C1FGUniques, styling each row by its state and
' expiry. TxtPieces0 holds the displayed id, and both methods compare against it to skip a reload:
' AfficheDonnee checks it against the grid cell, and AfficheUniques checks it against
' strIDPourUnique.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List

Partial Friend Class FrmPieces
    Inherits System.Windows.Forms.Form

    Private Sub AfficheDonnee()
        ' Row 0 is the grid's fixed header, so nothing happens until a data row is selected.
        If C1FGPieces1.Row > 0 Then
            Dim drAffich As DataRow
            ' Column 0 of the grid holds the piece id; if it equals the id already in TxtPieces0,
            ' the piece is on screen and the whole reload is skipped.
            If C1FGPieces1.Item(C1FGPieces1.Row, 0) <> TxtPieces0.Text Then
                'Curseur sablier
                Cursor.Current = Cursors.WaitCursor

                'Affichage des données de cette pièce dans drAffich
                Try
                    ' Select returns every matching row and (0) takes the first; an id with no
                    ' match leaves an empty array, so indexing it throws.
                    drAffich = oDataSetPieces.Tables(0).Select("id_piece=" & FcStr(C1FGPieces1.Item(C1FGPieces1.Row, 0)))(0)
                Catch
                    ' Any failure in the lookup falls back to the first row of the table, so the
                    ' form still gets a row to show.
                    drAffich = oDataSetPieces.Tables(0).Rows(0)
                End Try

                ' The id is written first because AfficheUniques builds its query from TxtPieces0
                ' and compares it with strIDPourUnique.
                TxtPieces0.Text = drAffich(0)
                TxtPieces1.Text = AfficheStr(drAffich(5))
                TxtPieces2.Text = AfficheStr(drAffich(7))
                TxtPieces3.Text = AfficheStr(drAffich(2))
                TxtPieces4.Text = AfficheStr(drAffich(3))
                TxtPieces5.Text = AfficheStr(drAffich(9))
                TxtPieces6.Text = AfficheNum(7, drAffich(10))
                TxtPieces7.Text = AfficheNum(4, drAffich(11))
                TxtPieces8.Text = AfficheNum(4, drAffich(25))
                TxtPieces9.Text = AfficheNum(4, drAffich(18))
                TxtPieces10.Text = AfficheNum(4, drAffich(19))
                TxtPieces11.Text = AfficheNum(4, drAffich(26))
                TxtPieces12.Text = AfficheNum(4, drAffich(27))
                'Chargement de la case à cocher
                If drAffich(23) = 1 Then
                    ' Only the exact value 1 in column 23 checks the box; every other value leaves
                    ' it unchecked, which also decides below whether uniques are loaded.
                    ChkUnique.CheckState = CheckState.Checked
                Else
                    ChkUnique.CheckState = CheckState.Unchecked
                End If
                TxtPieces15.Text = AfficheStr(drAffich(20))
                TxtPieces16.Text = AfficheStr(drAffich(6))
                TxtPieces17.Text = AfficheStr(drAffich(8))
                TxtPieces18.Text = AfficheStr(drAffich(21))
                TxtPieces19.Text = AfficheStr(drAffich(22))
                TxtPieces20.Text = AfficheStr(drAffich(30))
                'Ref. Conception
                TxtPieces21.Text = AfficheNum(7, drAffich(24))
                If IsDBNull(drAffich(4)) Then
                    ' A null column selects the combo's first entry instead of assigning its Text;
                    ' the same pattern is used for CboDP2 and CboFreq.
                    CboDP0.SelectedIndex = 0
                Else
                    CboDP0.Text = drAffich(4)
                End If

                If IsDBNull(drAffich(1)) Then
                    CboDP2.SelectedIndex = 0
                Else
                    CboDP2.Text = drAffich(1)
                End If
                If IsDBNull(drAffich(29)) Then
                    CboFreq.SelectedIndex = 0
                Else
                    CboFreq.Text = drAffich(29)
                End If
                'Affichage des onglets dépendants
                AfficheHabilitations()
                'Affichage des stocks
                AfficheVSFStocks()
                AfficheVSFFournisseurs()
                AffichePrets()
                ' Non-unique pieces get the uniques grid cut back to its header row.
                ' strIDPourUnique is also emptied, so the next unique piece always passes the
                ' guard in AfficheUniques.
                If ChkUnique.CheckState = CheckState.Checked Then
                    AfficheUniques()
                Else
                    C1FGUniques.Rows.Count = 1
                    strIDPourUnique = ""
                End If
                'Charge affaire
                If Not IsDBNull(drAffich(28)) Then
                    ' strInterv keeps the referent from column 28 alongside the combo text; a null
                    ' column gives the text from LireChaine(109) and an empty strInterv.
                    strInterv = drAffich(28)
                    C1Cbo_Referent.Text = strInterv
                Else
                    C1Cbo_Referent.Text = LireChaine(109) 'Aucun Intervenant
                    strInterv = ""
                End If
                'Remettre la souris comme avant
                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub
    Private Sub AfficheUniques()
        ' Skips the query when the grid already holds the uniques of the displayed id.
        If TxtPieces0.Text = strIDPourUnique Then Exit Sub
        Dim oDrUniqueAffiche As DataRow
        Dim oDsUniqueAffiche As DataSet, lngLigneUniqueAffiche As Integer, strEtat As String
        ' Painting is suspended during the rebuild and only switched back on at the end of the
        ' method.
        C1FGUniques.Redraw = False
        OuvrirDataSet("select * from uniques where id_piece=" & FcStr(TxtPieces0.Text) & " order by num_serie", oDsUniqueAffiche)
        ' Setting Rows.Count to 1 keeps the header and drops the previous piece's rows before new
        ' ones are added.
        C1FGUniques.Rows.Count = 1
        'Ajout des pièces dans le C1FlexGrid1
        If oDsUniqueAffiche.Tables(0).Rows.Count > 0 Then
            For lngLigneUniqueAffiche = 0 To oDsUniqueAffiche.Tables(0).Rows.Count - 1
                'Traitement de l'état
                Select Case oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(13)
                    ' Column 13 maps 0 to 3 onto the four global state labels shown in the fourth
                    ' grid column.
                    Case 0
                        strEtat = vgStrEtatDispo
                    Case 1
                        strEtat = vgstrEtatEnPret
                    Case 2
                        strEtat = vgstrEtatEnRepa
                    Case 3
                        strEtat = vgstrEtatEnVerif
                End Select

                ' AddItem splits the tab-separated string across grid columns 0 to 11 in order,
                ' with three date columns formatted through AfficheDate.
                Me.C1FGUniques.AddItem(oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(1) & vbTab &
                                       oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(5) & vbTab &
                                       oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(2) & vbTab &
                                       strEtat & vbTab &
                                       oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(8) & vbTab &
                                       oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(3) & vbTab &
                                       oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(4) & vbTab &
                                       oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(20) & vbTab &
                                       AfficheDate(0, oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(10)) & vbTab &
                                       AfficheDate(0, oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(7)) & vbTab &
                                       oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(16) & vbTab &
                                       AfficheDate(0, oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(18)))
                'Vérification si l'état de la pièce est dispo (0)
                If oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(6) = 0 Then
                    'C'est dispo
                    rg = C1FGUniques.GetCellRange(C1FGUniques.Rows.Count - 1, 0, C1FGUniques.Rows.Count - 1, 11)
                    ' A 0 in column 6 gives cells 0 to 11 of the row just added inutileStyle.
                    rg.Style = inutileStyle
                End If

                'Test si c'est une DM
                If oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(22) = 1 Then
                    ' A 1 in column 22 ticks grid column 12 and puts the date from column 23 in
                    ' column 13; otherwise both are cleared.
                    C1FGUniques.Item(C1FGUniques.Rows.Count - 1, 12) = True
                    C1FGUniques.Item(C1FGUniques.Rows.Count - 1, 13) = AfficheDate(0, oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(23))
                Else
                    C1FGUniques.Item(C1FGUniques.Rows.Count - 1, 12) = False
                    C1FGUniques.Item(C1FGUniques.Rows.Count - 1, 13) = ""
                End If

                'Test si la colonne date de péremption est coché
                Try
                    ' A 0 in column 17 blanks grid column 11, the date taken from column 18.
                    ' Otherwise a date before Today styles cells 9 to 11 as Subtotal1: a date of
                    ' yesterday is styled, while today's date is not. Any exception here leaves
                    ' the row as added.
                    If oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(17) = 0 Then
                        'C'est pas coché alors on vide
                        C1FGUniques.Item(C1FGUniques.Rows.Count - 1, 11) = ""
                    Else
                        'C'est coché "on affiche"
                        If oDsUniqueAffiche.Tables(0).Rows(lngLigneUniqueAffiche).Item(18) < Today Then
                            'Date de péremption passée
                            rg = C1FGUniques.GetCellRange(C1FGUniques.Rows.Count - 1, 9, C1FGUniques.Rows.Count - 1, 11)
                            rg.Style = C1FGUniques.Styles(CellStyleEnum.Subtotal1)
                        End If

                    End If
                Catch ex As Exception

                End Try
            Next

            ' Column widths are fitted only once, after all rows are in place.
            Me.C1FGUniques.AutoSizeCols()
        End If
        ' The dataset is only needed to fill the grid, so it is released before painting resumes.
        oDsUniqueAffiche.Dispose()
        C1FGUniques.Redraw = True
    End Sub
End Class
