' Edits one loan line in lignes_prets, keyed by the shared globals vgNumPret, vgIdElem and
' vgNLPret, and lists the adr_bs rows attached to that line in a grid. Load sets captions and
' calls AfficheAdrBS to fill the grid. The toolbar opens FrmEditionAdrBS to add or modify a row
' and reloads the grid when RetourValide is set, or deletes a row once RetourStockAdrBS accepts
' it. CmdVa0 checks the dates, the line number and, in one case, availability, then writes the
' line back and closes.
Imports C1.Win.C1FlexGrid

Friend Class FrmCreaAdrBS
    'strNS : New Sortie
    Public strNS As String = ""

    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVa0.Click

        Dim RsTemp As DataSet

        ' Both demand dates must parse before anything else runs, because they are converted with
        ' CDate and FcDate below.
        If IsDate(Me.TxtDateDepDem.Text) = False Or IsDate(Me.TxtDateRetDem.Text) = False Then
            Obj_Res_SYP.Message(26, "")
            Exit Sub
        End If

        ' A numeric entry that differs from the current line number must not collide with another
        ' line of the same loan and element. When TesterNumerique_TxtBox returns False, the box is
        ' reset to vgNLPret, so the update keeps the key unchanged.
        If TesterNumerique_TxtBox(Me.TxtAdrBS4) Then
            If Me.TxtAdrBS4.Text <> vgNLPret Then
                OuvrirDataSet("select nl_pr from lignes_prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & FcNum(Me.TxtAdrBS4.Text), RsTemp)
                'Si il y a un enregistrement avec le meme numero de ligne, on avertit l'utilisateur
                If RsTemp.Tables(0).Rows.Count <> 0 Then
                    Obj_Res_SYP.Message(232, "")
                    RsTemp.Dispose()
                    Exit Sub
                End If
                RsTemp.Dispose()
            End If
        Else
            Me.TxtAdrBS4.Text = CStr(vgNLPret)
        End If

        'Si la partie est désactivée et qu'il existe une ligne, il peut avoir un problème
        'de disponibilité de l'élément
        If Me.TxtAdrBS5.Enabled = False And Me.C1FGLignes.Rows.Count > 1 Then
            vgControleDateMvtUnique = 1   'Controle la disponibilté de l'élément sur les dates de mvt
            vgDateDepMvt = CDate(TxtDateDepDem.Text)
            vgDateRetMvt = CDate(TxtDateRetDem.Text)
            If DisponibiliteOK(FcStr(vgIdPiece), strNS) Then
                'on valide la quantité
            Else
                Exit Sub
            End If
        End If

        Try
            ' The where clause uses the old vgNLPret, so the row is still found when nl_pr is
            ' renumbered to the value in TxtAdrBS4.
            ExecuteSQL("update lignes_prets set nl_pr=" & FcNum(Me.TxtAdrBS4.Text) & ",qte_pr=" & FcNum(Me.TxtAdrBS5.Text) & ",objet=" & FcStr(Me.TxtAdrBS6.Text) & ",comdep=" & FcStr(Me.TxtAdrBS7.Text) & ",cout=" & FcNum(TxtCout.Text) & ",dd_pr_dem=" & FcDate(1, Me.TxtDateDepDem.Text) & ",dr_pr_dem=" & FcDate(1, Me.TxtDateRetDem.Text) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret))
        Catch
            Obj_Res_SYP.Message(231, "")
        End Try

        ' Reached after a failed update too, so message 231 is the only trace of the failure.
        Me.Close()

    End Sub

    Private Sub FrmCreaAdrBS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Text = LireChaine(229)

        Obj_Res_SYP.InitBouton(Me.CmdVa0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(Me.CmdVa1, 3, 0, 0)
        Obj_Res_SYP.InitToolStrip(Me.TlbFonctions, 3, New Short() {0, 2, 4}, New Short() {38, 39, 40}, New Short() {709, 234, 711})

        Me.C1FGLignes.Cols(0).Caption = strTabVocab(2)
        Me.C1FGLignes.Cols(1).Caption = strTabVocab(3)
        Me.C1FGLignes.Cols(2).Caption = LireChaine(177)
        Me.C1FGLignes.Cols(3).Caption = LireChaine(192)
        ' Runs after the captions are set on columns 0 to 3.
        Init_C1FG(Me.C1FGLignes, 1)
        Me.C1FGLignes.ExtendLastCol = False

        lblAdrBS0.Text = LireChaine(40)
        lblAdrBS1.Text = LireChaine(219)
        lblAdrBS2.Text = LireChaine(320)
        lblAdrBS3.Text = LireChaine(760)
        lblAdrBS4.Text = LireChaine(314)
        lblAdrBS5.Text = LireChaine(352)
        LblLigne3.Text = LireChaine(685)
        LblSortDem.Text = LireChaine(127)
        LblRetDem.Text = LireChaine(128)

        AfficheAdrBS()

    End Sub

    Private Sub AfficheAdrBS()

        Dim RsTemp As DataSet
        Dim lgFG As Integer

        ' Keeps only the header row so reloading never duplicates lines.
        Me.C1FGLignes.Rows.Count = 1
        OuvrirDataSet("select id_mag,id_adr,qte_sort,d_sort from adr_bs where adr_bs.id_elem=" & FcStr(vgIdElem) & " and adr_bs.num_pr=" & FcStr(vgNumPret) & " and adr_bs.nl_pr=" & vgNLPret & " order by adr_bs.d_sort", RsTemp)
        For lgFG = 0 To RsTemp.Tables(0).Rows.Count - 1
            ' Tab-separated values fill the four columns in query order: store, address, quantity
            ' and date. Later code reads them back by index 0 to 3.
            Me.C1FGLignes.AddItem(RsTemp.Tables(0).Rows(lgFG).Item(0) & Chr(9) & RsTemp.Tables(0).Rows(lgFG).Item(1) & Chr(9) & AfficheNum(4, RsTemp.Tables(0).Rows(lgFG).Item(2)) & Chr(9) & AfficheDate(0, RsTemp.Tables(0).Rows(lgFG).Item(3)))
        Next lgFG
        RsTemp.Dispose()
        Me.C1FGLignes.AutoSizeCols()

    End Sub

    Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click, _TlbFonctions_Button2.Click, _TlbFonctions_Button3.Click, _TlbFonctions_Button4.Click, _TlbFonctions_Button5.Click

        Dim ButtonClicked As ToolStripItem = DirectCast(eventSender, ToolStripItem)
        Dim RsTemp As DataSet

        ' CmdVa0 passes this value to DisponibiliteOK, so it reflects the piece field as of the
        ' last toolbar click.
        vgIdPiece = Me.TxtAdrBS2.Text

        ' Buttons sit at positions 0, 2 and 4, matching the position array given to InitToolStrip
        ' in Load.
        Select Case ButtonClicked.Owner.Items.IndexOf(ButtonClicked)

            'Ajouter une ligne à la demande de prets
            Case 0
                ' When the quantity box is locked, only one output row may exist, so adding is
                ' refused with message 642.
                If Me.TxtAdrBS5.Enabled = False And Me.C1FGLignes.Rows.Count > 1 Then
                    Obj_Res_SYP.Message(642, "")
                Else
                    ' Mode flag set before the dialog opens: 0 here for add, 1 in the modify
                    ' branch.
                    vgActionLignePret = 0
                    With New FrmEditionAdrBS
                        .strObjetLigneBS = Me.TxtAdrBS6.Text
                        .TxtLigne0.Text = Me.TxtAdrBS5.Text
                        .TxtLigne0.Enabled = Me.TxtAdrBS5.Enabled
                        .ShowDialog()
                    End With
                    If RetourValide Then
                        AfficheAdrBS()
                    End If
                End If

                'Modifier
            Case 2
                'Double click dans la flex grid
                If Me.C1FGLignes.Row > 0 Then
                    vgActionLignePret = 1
                    With New FrmEditionAdrBS
                        .strObjetLigneBS = Me.TxtAdrBS6.Text
                        .TxtMag0.Text = C1FGLignes(Me.C1FGLignes.Row, 0)
                        .TxtMag1.Text = C1FGLignes(Me.C1FGLignes.Row, 1)
                        .TxtLigne0.Text = C1FGLignes(Me.C1FGLignes.Row, 2)
                        .TxtLigne0.Enabled = Me.TxtAdrBS5.Enabled
                        .TxtLigne1.Text = C1FGLignes(Me.C1FGLignes.Row, 3)
                        'Anciennes clés
                        .TxtLigne0.Tag = C1FGLignes(Me.C1FGLignes.Row, 2)
                        .TxtLigne1.Tag = C1FGLignes(Me.C1FGLignes.Row, 3)
                        .ShowDialog()
                    End With
                    If RetourValide Then
                        AfficheAdrBS()
                    End If
                Else
                    Beep()
                End If

                'Suprimer
            Case 4
                If Me.C1FGLignes.Row > 0 Then
                    If Obj_Res_SYP.Dialogue(23, 240, "", "", "", "") Then
                        ' Quantity, store and address are taken from the selected row. The
                        ' database is changed only when RetourStockAdrBS returns True.
                        If RetourStockAdrBS(C1FGLignes(Me.C1FGLignes.Row, 2), C1FGLignes(Me.C1FGLignes.Row, 0), C1FGLignes(Me.C1FGLignes.Row, 1)) Then
                            ' Lowers qs_pr by the row quantity, then re-reads it. For example, if
                            ' qs_pr is 5 and the row holds 5, it drops to 0 and the line's etat is
                            ' reset. If the row holds 2, it drops to 3 and etat is left alone.
                            ExecuteSQL("update lignes_prets set qs_pr=qs_pr-" & FcNum(C1FGLignes(Me.C1FGLignes.Row, 2)) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret)
                            OuvrirDataSet("select qs_pr from lignes_prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret, RsTemp)
                            ' Assumes the line still exists, because Rows(0) is read without a
                            ' count check.
                            If RsTemp.Tables(0).Rows(0).Item(0) = 0 Then
                                ExecuteSQL("update lignes_prets set etat=0 where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret)
                                ModifEtatPret(vgIdElem)
                            End If
                            RsTemp.Dispose()
                            ' The store and address identify the adr_bs row within the line. The
                            ' grid row is removed directly instead of reloading the whole grid.
                            ExecuteSQL("delete from adr_bs where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(vgNLPret) & " and id_mag=" & FcStr(C1FGLignes(Me.C1FGLignes.Row, 0)) & " and id_adr=" & FcStr(C1FGLignes(Me.C1FGLignes.Row, 1)))
                            Me.C1FGLignes.RemoveItem(Me.C1FGLignes.Row)
                        End If
                    End If
                Else
                    Beep()
                End If

        End Select

    End Sub

    Private Sub CmdVa1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVa1.Click

        Me.Close()

    End Sub

    Private Sub C1FGLignes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGLignes.DoubleClick

        ' Sends a double-click to the toolbar's third button, so it takes the same path through
        ' TlbFonctions_ButtonClick as a real click.
        Me._TlbFonctions_Button3.PerformClick()

    End Sub

    Private Sub TxtDateDem_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDateRetDem.DoubleClick, TxtDateDepDem.DoubleClick

        ' Both demand date boxes share the common date-field handlers for double-click, leave and
        ' text change.
        DoubleClicChampDate(sender)

    End Sub

    Private Sub TxtDateDem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDateRetDem.Leave, TxtDateDepDem.Leave

        QuitteChampDate(sender)

    End Sub

    Private Sub TxtDateDem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDateRetDem.TextChanged, TxtDateDepDem.TextChanged

        ChangeChampDate(sender)

    End Sub
End Class
