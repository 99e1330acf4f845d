' Dispatches clicks on the loan toolbar to the loan actions of the main loan-management form:
' creating a loan, editing, deleting, returning, settling, invoicing and printing loans, plus
' opening related windows. The action is chosen by the clicked item's position in its toolbar.
' Most actions work on the loan grid C1FGPrets, using either every row ticked in column 0 or, when
' none are ticked, the current row. A loan is identified by the id in column 12 and the number in
' column 4. Several actions copy these into the shared vgIdElem and vgNumPret before opening a
' dialog, and reset strReqEnCours before calling AfficheListePrets to rebuild the list.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class FrmGestionBS
    Inherits System.Windows.Forms.Form

    '-------GESTION SIGNATURE------------

    Private Sub TlbPrets_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TlbPrets_Button1.Click, TlbPrets_Button3.Click, TlbPrets_Button5.Click, TlbPrets_Button7.Click, TlbPrets_Button9.Click, TlbPrets_Button11.Click, TlbPrets_Button13.Click, TlbPrets_Button15.Click, TlbPrets_Button17.Click, TlbPrets_Button19.Click, TlbPrets_Button21.Click, TlbPrets_Button23.Click, TlbPrets_Button14.Click, TlbPrets_Button25.Click, TlbPrets_Button22.Click
        ' One handler serves many toolbar items, so the sender is cast back to a ToolStripItem to
        ' find out which item was clicked.
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The index is the item's position among all items of the owning toolbar, not its number
        ' in the control name. Only the even positions 0 to 28 are handled, and any other position
        ' falls through the Select Case and does nothing.
        Dim Index As Short = Button.Owner.Items.IndexOf(Button)
        Dim l As Short

        ' Tracks whether a state filter has already opened its parenthesis while the print formula
        ' is being built in case 26.
        Dim bFlagEtatCoche As Boolean

        Select Case Index
            Case 0
                '----------CREATION DE PIECES INFORMATIQUES--------------
                vgActionPret = 0 'Création dossier
                ' Set to True before the creation dialog opens. The exit and print steps run only
                ' if it is still True once the dialog closes, so anything that clears it while the
                ' dialog is open stops the whole chain.
                RetourValide = True
                Dim FrmCreaBS As New FrmCreaBS
                FrmCreaBS.ShowDialog()
                If RetourValide = True Then
                    '----------SORTIE DES PIECES INFORMATIQUES--------------
                    Dim FrmSortiesPieceBS As New FrmSortiePiecesBS
                    ' The exit dialog opens only after the creation dialog has been accepted, so
                    ' the creation and exit steps always run in that order.
                    FrmSortiesPieceBS.ShowDialog()

                    'Demande de signature si besoin
                    If vgSignatures = 1 Then
                        ' The signature prompt appears only when vgSignatures is 1 and the user
                        ' confirms. It uses vgNumPret as it stands after the two dialogs.
                        If Obj_Res_SYP.Dialogue(707, 708) Then AcquisitionSignature(vgNumPret)
                    End If

                    'Impression des bons de sorties
                    '------------IMPRESSION DU BON DE SORTIE------------------------
                    If vgUtilImprime = 1 Then 'utilisation avec impression
                        If Obj_Res_SYP.Dialogue(217, 218) Then
                            ' Function 14 is the same print function that case 26 uses. Here the
                            ' formula is limited to the single loan whose number and id are held
                            ' in vgNumPret and vgIdElem.
                            ObjImpression.IdFonction = 14
                            ObjImpression.ParamCourt = "({prets.num_pr} = """ & vgNumPret & """ and {prets.id_elem} = """ & vgIdElem & """)"
                            ' For a single new loan, the long formula is the same as the short
                            ' one, so no date, state or element filter is added.
                            ObjImpression.ParamLong = ObjImpression.ParamCourt
                            ObjImpression.Titre = LireChaine(221)
                            PrepareExportImpressionPret(vgNumPret, vgIdElem)
                            ObjImpression.Imprime()
                        End If
                    End If

                    ' The current query is cleared before AfficheListePrets runs, and the list is
                    ' reloaded only when creation was accepted.
                    strReqEnCours = "" 'on recharge la liste

                    AfficheListePrets()

                End If

            Case 2
                '------MODIFICATION D'un PRET ------
                If C1FGPrets.Row > 0 Then
                    If CompteSelection() > 0 Then
                        'si des pret sont cochés
                        For l = 1 To C1FGPrets.Rows.Count - 1
                            If C1FGPrets(l, 0) = True Then
                                ' Each ticked row is edited in grid order, and the row index is
                                ' passed along with the loan's id (column 12) and number (column
                                ' 4).
                                ModifierPret(C1FGPrets(l, 12), C1FGPrets(l, 4), l)
                            End If
                        Next l
                    Else 'modif piece standard
                        ' The row is converted to Short to match the type of the loop variable
                        ' passed in the ticked-row branch.
                        ModifierPret(C1FGPrets(C1FGPrets.Row, 12), C1FGPrets(C1FGPrets.Row, 4), CShort(C1FGPrets.Row))
                    End If
                Else
                    Beep()
                End If

            Case 4
                '-----SUPPRESSION D'UNE PIECE
                If C1FGPrets.Rows.Count > 1 Then
                    If CompteSelection() > 0 Then
                        'si des pret sont cochés
                        For l = 1 To C1FGPrets.Rows.Count - 1
                            If C1FGPrets(l, 0) = True Then
                                ' Every ticked row is deleted whatever its state. The list is
                                ' rebuilt only after the loop, so the row indices stay stable
                                ' while it runs.
                                SupprimerPret(C1FGPrets(l, 12), C1FGPrets(l, 4))
                            End If
                        Next l
                    Else
                        If C1FGPrets.Row > 0 Then
                            SupprimerPret(C1FGPrets(C1FGPrets.Row, 12), C1FGPrets(C1FGPrets.Row, 4))
                        End If
                    End If
                    strReqEnCours = "" 'on recharge la liste
                    ' Resetting the detail grid to a single row keeps its header and drops the
                    ' lines of the deleted loans.
                    C1FGLignes.Rows.Count = 1
                    AfficheListePrets()
                Else
                    Beep()
                End If
            Case 6
                '---------VALIDATION DU RETOUR D UNE PIECE DOSSIER
                If C1FGPrets.Row > 0 Then
                    ' A return is allowed only while the loan state is 0 or 1. State 2 or higher
                    ' gets message 396 instead.
                    If LireEtatPret(C1FGPrets(C1FGPrets.Row, 12), C1FGPrets(C1FGPrets.Row, 4)) < 2 Then
                        If Obj_Res_SYP.Dialogue(524, 525) Then
                            ToutSortir()
                            ControleEtatLigne()
                            If bLignesVisible = True Then RemplirLignesPret()
                            ' Like the other actions that change loans in this handler, this one
                            ' sets vgBoolCalcEcrPiece to True once it is done.
                            vgBoolCalcEcrPiece = True
                        End If
                    Else
                        Obj_Res_SYP.Message(396) '"Attention, cet équipement ne peut plus être retourné. Seule une interv. peut le remettre en état d'être sortie."
                    End If
                Else
                    Beep()
                End If

            Case 8
                '---------VALIDATION DU RETOUR D UNE PIECE DOSSIER EN ETAT DE REPARATION
                If C1FGPrets.Row > 0 Then
                    ' The shared loan id and number are set before FrmRetourPret opens. After the
                    ' dialog closes, the same values are used again to read back the loan's new
                    ' state.
                    vgIdElem = C1FGPrets(C1FGPrets.Row, 12)
                    vgNumPret = C1FGPrets(C1FGPrets.Row, 4)
                    If LireEtatPret(vgIdElem, vgNumPret) < 2 Then
                        Dim FrmRetourP As New FrmRetourPret()
                        FrmRetourP.ShowDialog()
                        ' Only the status text in column 3 of the current row is updated, rather
                        ' than reloading the whole list. Example: a return that leaves the loan in
                        ' state 2 writes string 175. A state outside 0 to 3 leaves the text
                        ' unchanged.
                        Select Case LireEtatPret(vgIdElem, vgNumPret)
                            Case 0
                                C1FGPrets(C1FGPrets.Row, 3) = LireChaine(455)
                            Case 1
                                C1FGPrets(C1FGPrets.Row, 3) = LireChaine(159)
                            Case 2
                                C1FGPrets(C1FGPrets.Row, 3) = LireChaine(175)
                            Case 3
                                C1FGPrets(C1FGPrets.Row, 3) = LireChaine(173)
                        End Select

                        ControleEtatLigne()
                        If bLignesVisible = True Then RemplirLignesPret()
                        vgBoolCalcEcrPiece = True
                    Else
                        Obj_Res_SYP.Message(396)
                    End If
                Else
                    Beep()
                End If
            Case 10
                '----------------------------------------------
                'RELANCE EMPRUNTEUR
                '--------------------------------------------
                If C1FGPrets.Rows.Count > 1 And C1FGPrets.Row > 0 Then
                    vgIdElem = C1FGPrets(C1FGPrets.Row, 12)
                    vgNumPret = C1FGPrets(C1FGPrets.Row, 4)
                    Dim FrmRelance As New FrmRelance
                    FrmRelance.ShowDialog()
                Else
                    Beep()
                End If

            Case 12
                '-------------------------------------------"
                'SOLDE DES PRETS
                '------------------------------------------
                If C1FGPrets.Rows.Count > 1 Then
                    If CompteSelection() > 0 Then
                        ' Settling ticked loans asks for confirmation once for the whole
                        ' selection. Loans already in state 3 are skipped without any message.
                        If Obj_Res_SYP.Dialogue(207, 210) Then
                            'si des pret sont cochés
                            For l = 1 To C1FGPrets.Rows.Count - 1
                                If C1FGPrets(l, 0) = True Then
                                    If LireEtatPret(C1FGPrets(l, 12), C1FGPrets(l, 4)) < 3 Then
                                        SolderPret(C1FGPrets(l, 12), C1FGPrets(l, 4))
                                    End If

                                End If
                            Next l
                        End If
                    Else
                        If C1FGPrets.Row > 0 Then
                            ' A single selected loan that is already in state 3 triggers a beep
                            ' and message 181. Exit Sub then also skips the reload below.
                            If LireEtatPret(C1FGPrets(C1FGPrets.Row, 12), C1FGPrets(C1FGPrets.Row, 4)) < 3 Then
                                If Obj_Res_SYP.Dialogue(207, 215) Then
                                    SolderPret(C1FGPrets(C1FGPrets.Row, 12), C1FGPrets(C1FGPrets.Row, 4))
                                End If
                            Else
                                Beep()
                                Obj_Res_SYP.Message(181)
                                Exit Sub
                            End If
                        End If
                    End If
                    ' The list is reloaded even when the user declined the confirmation or no loan
                    ' was settled.
                    strReqEnCours = "" 'on recharge la liste
                    C1FGLignes.Rows.Count = 1
                    AfficheListePrets()
                Else
                    Beep()
                End If
            Case 14

                '------------------------------------------------------------------------------------------------------------------
                '   FACTURATION D'UN PRET
                '------------------------------------------------------------------------------------------------------------------
                If C1FGPrets.Row > 0 Then
                    vgIdElem = C1FGPrets(C1FGPrets.Row, 12)
                    vgNumPret = C1FGPrets(C1FGPrets.Row, 4)

                    ' Only a loan in state 3 can be invoiced. The invoicing dialog opens after
                    ' vgIdElem and vgNumPret have been set to the current row.
                    If LireEtatPret(vgIdElem, vgNumPret) = 3 Then
                        Dim FrmFact As New FrmFacturation
                        FrmFact.ShowDialog()
                    Else
                        Obj_Res_SYP.Message(899) '"Seule les prêts soldés peuvent être facturés."
                    End If

                Else
                    Beep()
                End If
            Case 16
                '------------------------------------------------------------------------------------------------------------------
                '   MOUVEMENTS RAPIDES DE PIECES
                '------------------------------------------------------------------------------------------------------------------
                Dim FrmMvt As New FrmMvtsRapides
                FrmMvt.ShowDialog()
                ' The quick-movement dialog can change many loans, so the list is always reloaded
                ' afterwards, whatever the user did in the dialog.
                vgBoolCalcEcrPiece = True
                strReqEnCours = "" 'on recharge la liste
                C1FGLignes.Rows.Count = 1
                AfficheListePrets()
            Case 18
                'IMPRESSION DES SORTIES DE PIECES
                Dim FrmImpSortiesP As New FrmImpSortiesPieces
                ' Prechargement is called before ShowDialog, so the print form is prepared before
                ' it is displayed. The same order is used for the returns print form and the
                ' planning.
                FrmImpSortiesP.Prechargement()
                FrmImpSortiesP.ShowDialog()
                vgBoolCalcEcrPiece = True
                strReqEnCours = "" 'on recharge la liste
                C1FGLignes.Rows.Count = 1
                AfficheListePrets()
            Case 20
                'IMPRESSION DES RETOURS DE PIECES
                Dim FrmImpRetoursP As New FrmImpRetoursPieces
                FrmImpRetoursP.Prechargement()
                FrmImpRetoursP.ShowDialog()
                vgBoolCalcEcrPiece = True
                strReqEnCours = "" 'on recharge la liste
                C1FGLignes.Rows.Count = 1
                AfficheListePrets()
            Case 22
                '---------AFFICHE LE PLANNING---------------
                Dim FrmPlan As New frmPlanning
                FrmPlan.Prechargement()
                ' The planning receives copies of this form's date range, state boxes, combo
                ' selections and text filters, so it opens with the same filter. It is shown
                ' without blocking this form, so later changes here do not reach it.
                FrmPlan.TxtDate0.Text = Me.TxtDate0.Text
                FrmPlan.TxtDate1.Text = Me.TxtDate1.Text

                FrmPlan.ChkEtat0.Checked = Me.ChkEtat0.Checked
                FrmPlan.ChkEtat1.Checked = Me.ChkEtat1.Checked
                FrmPlan.ChkEtat2.Checked = Me.ChkEtat2.Checked
                FrmPlan.ChkEtat3.Checked = Me.ChkEtat3.Checked

                FrmPlan.TxtFiltreVisible.Text = Me.TxtFiltreVisible.Text
                FrmPlan.C1Cbo_Affaires.SelectedIndex = Me.C1Cbo_Affaires.SelectedIndex
                FrmPlan.C1Cbo_Dem.SelectedIndex = Me.C1Cbo_Dem.SelectedIndex
                FrmPlan.TxtPiece.Text = Me.TxtPiece.Text
                FrmPlan.TxtNS.Text = Me.TxtNS.Text
                FrmPlan.TxtNS.Visible = Me.TxtNS.Visible
                FrmPlan.Show()
            Case 24
                '---------AFFICHAGE DE LA SIGNATURE DU PRET---------------
                If C1FGPrets.Rows.Count > 1 And C1FGPrets.Row > 0 Then
                    ' The item acts as a toggle. When checked, the signature window is reused
                    ' unless it was never created or has been disposed. When unchecked, the window
                    ' is closed if it exists.
                    If TlbPrets_Button22.Checked Then
                        If vFrmSignature Is Nothing OrElse vFrmSignature.IsDisposed Then vFrmSignature = New FrmAfficheSignature
                        vgNumPret = C1FGPrets(C1FGPrets.Row, 4)
                        vFrmSignature.AfficheSignPret(vgNumPret)
                        vFrmSignature.Show()
                    Else
                        If IsNothing(vFrmSignature) = False Then vFrmSignature.Close()
                    End If
                Else
                    Beep()
                End If
            Case 26
                ' Printing needs at least one data row and vgUtilImprime set to 1. Otherwise the
                ' action only beeps.
                If C1FGPrets.Rows.Count > 1 And vgUtilImprime = 1 Then
                    ObjImpression.ParamCourt = ""
                    ObjImpression.IdFonction = 14
                    If CompteSelection() > 0 Then
                        'si des pret sont cochés
                        For l = 1 To C1FGPrets.Rows.Count - 1
                            If C1FGPrets(l, 0) = True Then
                                ' Each ticked loan adds a condition followed by " Or ". With two
                                ' ticked loans A and B this gives "(A) Or (B) Or ", and the Mid on
                                ' the next step cuts the last three characters to leave "(A) Or
                                ' (B) ".
                                ObjImpression.ParamCourt = ObjImpression.ParamCourt & "({prets.num_pr}=""" & C1FGPrets(l, 4) & """ and {prets.id_elem}=""" & C1FGPrets(l, 12) & """) Or "
                            End If
                        Next l
                        ObjImpression.ParamCourt = Mid(ObjImpression.ParamCourt, 1, Len(ObjImpression.ParamCourt) - 3)
                    Else
                        ' With no ticked rows, the short formula is built from the current row.
                        ' This branch does not check that Row is above 0.
                        ObjImpression.ParamCourt = "({prets.num_pr} = """ & C1FGPrets(C1FGPrets.Row, 4) & """ and {prets.id_elem} = """ & C1FGPrets(C1FGPrets.Row, 12) & """)"
                    End If
                    ' CDate must be able to parse both date boxes. The dates are written as
                    ' yyyy,MM,dd to fit the date(...) syntax of the report formula.
                    ObjImpression.ParamLong = "({prets.dcrea_bs} in date (" & VB.Format(CDate(TxtDate0.Text), "yyyy,MM,dd") & ") to date (" & VB.Format(CDate(TxtDate1.Text), "yyyy,MM,dd") & "))"

                    ' In both combo boxes, index 0 filters on a null value, index 1 adds no
                    ' filter, and any higher index filters on the selected text.
                    If C1Cbo_Affaires.SelectedIndex = 0 Then
                        ObjImpression.ParamLong = ObjImpression.ParamLong & " and isnull({prets.id_affaire})"
                    Else
                        If C1Cbo_Affaires.SelectedIndex > 1 Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({prets.id_affaire}=""" & C1Cbo_Affaires.Text & """)"
                        End If
                    End If

                    If C1Cbo_Dem.SelectedIndex = 0 Then
                        ObjImpression.ParamLong = ObjImpression.ParamLong & " and isnull({prets.idinterv})"
                    Else
                        If C1Cbo_Dem.SelectedIndex > 1 Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({prets.idinterv}=""" & C1Cbo_Dem.Text & """)"
                        End If
                    End If

                    bFlagEtatCoche = False
                    ' The first ticked state opens " and (" and any later ticked states add " or
                    ' ". Example: with only boxes 1 and 3 ticked, this gives " and ({prets.etat} =
                    ' 1  or {prets.etat} = 3 )". With no box ticked, no state filter is added.
                    If ChkEtat0.CheckState = CheckState.Checked Then
                        ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({prets.etat} = 0 "
                        bFlagEtatCoche = True
                    End If

                    If ChkEtat1.CheckState = CheckState.Checked Then
                        If bFlagEtatCoche = True Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " or {prets.etat} = 1 "
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({prets.etat} = 1 "
                            bFlagEtatCoche = True
                        End If
                    End If

                    If ChkEtat2.CheckState = CheckState.Checked Then
                        If bFlagEtatCoche = True Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " or {prets.etat} = 2 "
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({prets.etat} = 2 "
                            bFlagEtatCoche = True
                        End If
                    End If

                    If ChkEtat3.CheckState = CheckState.Checked Then
                        If bFlagEtatCoche = True Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " or {prets.etat} = 3 "
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({prets.etat} = 3 "
                            bFlagEtatCoche = True
                        End If
                    End If
                    ' The closing parenthesis is added only when some state opened one, which
                    ' keeps the formula balanced.
                    If bFlagEtatCoche = True Then ObjImpression.ParamLong = ObjImpression.ParamLong & ")"

                    ' The element filter depends on vlTypeElem. Value 0 matches the loan's element
                    ' id, 1 matches any of six part-number fields or the element id, 2 matches the
                    ' group, and 3 matches both group and family. Value 4, or any other value,
                    ' adds nothing.
                    Select Case vlTypeElem
                        Case 0
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({prets.id_elem}= """ & strFiltreEmprunteur & """)"
                        Case 1
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({elements.pn1} = """ & strFiltreEmprunteur & """ OR {elements.pn2} = """ & strFiltreEmprunteur & """ OR {Elements.pn3}= """ & strFiltreEmprunteur & """ OR {Elements.pn4}= """ & strFiltreEmprunteur & """ OR {Elements.pn5}= """ & strFiltreEmprunteur & """ OR {Elements.pn6}= """ & strFiltreEmprunteur & """ OR {Elements.id_elem}= """ & strFiltreEmprunteur & """)"
                        Case 2
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({elements.id_grpfam} = """ & vgIdGroupeEquip & """)"
                        Case 3
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({elements.id_grpfam} = """ & vgIdGroupeEquip & """ and {elements.id_felem} = """ & vgIdFamilleEquip & """)"
                        Case 4
                    End Select
                    ObjImpression.Titre = LireChaine(221)
                    ' The export is prepared from the current row's loan even when several ticked
                    ' loans are being printed.
                    PrepareExportImpressionPret(C1FGPrets(C1FGPrets.Row, 4), C1FGPrets(C1FGPrets.Row, 12))
                    ObjImpression.Imprime()
                Else
                    Beep()
                End If
            Case 28 '- fermeture
                ' The separate signature window is closed first, so it does not stay open after
                ' this form closes.
                If IsNothing(vFrmSignature) = False Then vFrmSignature.Close()
                Me.Close()

        End Select
    End Sub
End Class
