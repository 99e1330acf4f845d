' Handles the toolbar and the cancel button of a form that edits one kind of reference element at
' a time, chosen by NumDElem. A toolbar click is routed by the item's position. Positions 0 and 2
' open the matching entry frame, record the action in NumActionEnCours and copy the key text box
' into ValCle. Position 4 deletes the displayed record after confirmation and reloads with
' LectureDE. Position 6 opens FrmCBarres, and position 8 closes the form. The toolbar stays
' disabled during entry until the cancel handler restores the display from oDataSetDElem and
' re-enables it.
Partial Friend Class FrmDElem
    Inherits System.Windows.Forms.Form

    '*** Evènement clic sur un bouton de la barre d'outils
    ' Modif du 06/02/2012 pour libraire paquetage
    Private Sub TlbDElem_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbDElem_Button1.Click, _TlbDElem_Button3.Click, _TlbDElem_Button5.Click, _TlbDElem_Button7.Click, _TlbDElem_Button9.Click
        ' The action is chosen by the clicked item's position in its owner's Items list, not by
        ' which handled button fired, so reordering or inserting toolbar items changes which
        ' action runs.
        Dim Button As ToolStripItem = eventSender
        With Button.Owner
            Select Case .Items.IndexOf(Button)
                Case 0, 2 'Ajouter un élément
                    'Active/Désactive des composants du formulaire
                    TlbDElem.Enabled = False
                    LstDElem.Enabled = False
                    CmdVA0.Visible = True
                    CmdVA1.Visible = True

                    ' Only position 0 clears the fields first; position 2 starts from the values
                    ' of the record already displayed.
                    If .Items.IndexOf(Button) = 0 Then
                        EffaceEcran()
                    End If

                    ' Stores 0 or 2 so later code can tell which of the two entry actions is under
                    ' way.
                    NumActionEnCours = .Items.IndexOf(Button)
                    ' Each element kind enables its own frame, focuses its key box and keeps that
                    ' box's current text in ValCle; the same kind-to-frame mapping is repeated in
                    ' the cancel handler and must be kept in step with it.
                    Select Case NumDElem
                        Case 0 'Etat du matériel
                            FraDelem17.Enabled = True
                            TxtDElem48.Focus()
                            ValCle = TxtDElem48.Text
                        ' Both kinds share one frame and key box, so the delete branch also reads
                        ' TxtDElem3 for either table.
                        Case 2, 4 'Marque or Métier Tiers
                            FraDelem2.Enabled = True
                            TxtDElem3.Focus()
                            ValCle = TxtDElem3.Text
                        Case 5 'Devises
                            FraDelem3.Enabled = True
                            TxtDElem5.Focus()
                            ValCle = TxtDElem5.Text
                        Case 7 'lstIntervenant
                            FraInterv.Enabled = True
                            TxtInterv0.Focus()
                            ValCle = TxtInterv0.Text
                        Case 8 'Fréquences
                            FraDelem5.Enabled = True
                            TxtDElem9.Focus()
                            ValCle = TxtDElem9.Text
                        Case 21 ' tiers (* 17/10/03 *)
                            FraDelem4.Enabled = True
                            TxtDElem7.Focus()
                            ValCle = TxtDElem7.Text
                        Case 9 'Bases unitaires de stocks
                            FraDelem6.Enabled = True
                            TxtDElem11.Focus()
                            ValCle = TxtDElem11.Text
                        Case 3, 16 ' Habilitations ou Affaire
                            FraDelem18.Enabled = True
                            TxtDElem49.Focus()
                            ValCle = TxtDElem49.Text
                        Case 20
                            FraDelem12.Enabled = True
                            TxtDElem23.Focus()
                            ValCle = TxtDElem23.Text
                        Case 22
                            FraDelem13.Enabled = True
                            TxtDElem25.Focus()
                            ValCle = TxtDElem25.Text
                        Case 23
                            FraDelem14.Enabled = True
                            TxtDElem27.Focus()
                            ValCle = TxtDElem27.Text
                        Case 24
                            FraDelem15.Enabled = True
                            TxtDElem32.Focus()
                            ValCle = TxtDElem32.Text
                    End Select

                    'Supprimer un élément
                Case 4
                    'Effacement d'un enregistrement
                    If Obj_Res_SYP.Dialogue(23, 46, "", "", "", "") Then
                        'En cas d'erreur
                        On Error GoTo L1
                        Select Case NumDElem
                            Case 0 'Etat du matériel
                                ExecuteSQL("delete from etats where id_etat=" + FcStr(TxtDElem48.Text))
                            Case 2 'Marque
                                ExecuteSQL("delete from marques where id_marque=" + FcStr(TxtDElem3.Text))
                            Case 3 'Habilitations
                                ExecuteSQL("delete from habilitations where id_habilitation=" + FcStr(TxtDElem49.Text))
                            Case 4 'Métier tiers
                                ExecuteSQL("delete from metiers_tiers where id_mt=" + FcStr(TxtDElem3.Text))
                            Case 5 'Devises
                                ' Deleting the devise held in vgDevise is refused by jumping
                                ' straight to the same error message, before any SQL runs.
                                If TxtDElem5.Text = vgDevise Then GoTo L1
                                ExecuteSQL("delete from devises where id_devise=" + FcStr(TxtDElem5.Text))
                            Case 7 'lstIntervenant
                                ' References in pieces, uniques and prets are set to null before
                                ' the intervenant row is removed, so no row keeps pointing at a
                                ' missing id.
                                ExecuteSQL("update pieces set idinterv=null where idinterv=" + FcStr(TxtInterv0.Text))
                                ExecuteSQL("update uniques set idinterv=null where idinterv=" + FcStr(TxtInterv0.Text))
                                ExecuteSQL("update prets set idinterv=null where idinterv=" + FcStr(TxtInterv0.Text))
                                ExecuteSQL("delete from intervenants where idinterv=" + FcStr(TxtInterv0.Text))
                            Case 8 'Fréquences
                                ' Frequencies switch the error target to L2 and run inside a
                                ' transaction, so a failure on either statement rolls back the
                                ' nulling of pieces as well.
                                On Error GoTo L2
                                vgTransaction = vgConnexion.BeginTransaction
                                ExecuteSQL("update pieces set id_freq=null where id_freq=" + FcStr(TxtDElem9.Text))
                                ExecuteSQL("delete from frequences where id_freq=" + FcStr(TxtDElem9.Text))
                                vgTransaction.Commit()
                                ' Set only after a successful commit, so a rolled-back delete
                                ' leaves the flag unchanged.
                                vgBoolCalcEcrPiece = True
                            Case 21 ' tiers (* 17/10/03 *)
                                ExecuteSQL("delete from tiers where id_tiers=" + FcStr(TxtDElem7.Text))
                            Case 9 'Bases unitaires de stocks
                                ExecuteSQL("delete from u_stocks where id_unit=" + FcStr(TxtDElem11.Text))
                            Case 16 'Affaires
                                ExecuteSQL("delete from affaires where id_affaire=" + FcStr(TxtDElem49.Text))
                            Case 20
                                ' Kinds 20, 22, 23 and 24 follow the same order: clear the foreign
                                ' key in the referencing table, then delete the row.
                                ExecuteSQL("update magasins set id_zmag=null where id_zmag=" + FcStr(TxtDElem23.Text))
                                ExecuteSQL("delete from zmag where id_zmag=" + FcStr(TxtDElem23.Text))
                            Case 22
                                ExecuteSQL("update commandes set id_cc=null where id_cc=" + FcStr(TxtDElem25.Text))
                                ExecuteSQL("delete from centre_charge where id_cc=" + FcStr(TxtDElem25.Text))
                            Case 23
                                ExecuteSQL("update commandes set id_adrfact=null where id_adrfact=" + FcStr(TxtDElem27.Text))
                                ExecuteSQL("delete from adr_fact where id_adrfact=" + FcStr(TxtDElem27.Text))
                            Case 24
                                ExecuteSQL("update commandes set id_adrlivr=null where id_adrlivr=" + FcStr(TxtDElem32.Text))
                                ExecuteSQL("delete from adr_livr where id_adrlivr=" + FcStr(TxtDElem32.Text))
                        End Select
                        ' After a successful delete the element list is read again, and the Exit
                        ' Sub keeps execution from falling into the error labels below.
                        LectureDE()
                        Exit Sub
L1:
                        Obj_Res_SYP.Message(73, "")
                        ' Without this exit an error caught at L1 would fall through into L2 and
                        ' call Rollback.
                        Exit Sub
L2:
                        ' Undoes the open frequency transaction before reporting the same message
                        ' as L1.
                        vgTransaction.Rollback()
                        Obj_Res_SYP.Message(73, "")
                    End If

                Case 6
                    Dim FrmBarre As New FrmCBarres

                    ' The nature value must be set before Prechargement runs.
                    FrmBarre.iNatureDesCB = 2
                    FrmBarre.Prechargement()

                    ' RetourValide, checked after Prechargement, decides whether the dialog is
                    ' shown or just closed; it is disposed in either case.
                    If RetourValide Then
                        FrmBarre.ShowDialog()
                    Else
                        FrmBarre.Close()
                    End If
                    FrmBarre.Dispose()

                Case 8
                    'Quitter
                    oDataSetDElem.Dispose()
                    Me.Close()
            End Select
        End With
    End Sub
    '*** Evènement clic sur un bouton de la barre d'outils

    '*** Evènement clic bouton annuler
    Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdVA1.Click
        ' Cancel redisplays the current record when the dataset has rows; with none it clears the
        ' fields and keeps the list disabled, since there is nothing to select.
        If oDataSetDElem.Tables(0).Rows.Count <> 0 Then
            AfficheDonnee()
            LstDElem.Enabled = True
        Else
            EffaceEcran()
            LstDElem.Enabled = False
        End If
        ' Hides the two entry buttons that were shown when entry began.
        CmdVA0.Visible = False
        CmdVA1.Visible = False

        ' Disables the same frame that the entry action enabled for this kind.
        Select Case NumDElem
            Case 0 'Etat du matériel
                FraDelem17.Enabled = False
            Case 2, 4 'Marques et métier tiers
                FraDelem2.Enabled = False
            Case 5 'Devises
                FraDelem3.Enabled = False
            Case 7 'lstIntervenant
                FraInterv.Enabled = False
            Case 8 'Fréquences
                FraDelem5.Enabled = False
            Case 9 'Bases unitaires de stocks
                FraDelem6.Enabled = False
            Case 3, 16 ' Habilitations ou Affaire
                FraDelem18.Enabled = False
            Case 20
                FraDelem12.Enabled = False
            Case 21 ' tiers (* 17/10/03 *)
                FraDelem4.Enabled = False
            Case 22
                FraDelem13.Enabled = False
            Case 23
                FraDelem14.Enabled = False
            Case 24
                FraDelem15.Enabled = False
        End Select
        ' The toolbar is unlocked last, ending the entry state set at the start of the add
        ' actions.
        TlbDElem.Enabled = True
    End Sub
    '*** Evènement clic bouton annuler
End Class
