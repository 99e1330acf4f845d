Imports System.Data.OleDb
Partial Friend Class FrmAdmin_Sypret
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Validation button handler for the admin page shown in NumFrameVisible: it writes that page's
    ''' edits to the database, and on the user, barcode model and print model pages it then returns
    ''' the page to browse mode. When input is rejected or a caught write fails, the branch shows a
    ''' message and leaves with Exit Sub, so those closing steps are skipped and the page stays in
    ''' edit mode.
    ''' </summary>
    Private Sub CmdVA0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA0.Click
        'Valide la récupération d'une modif partielle sur la page d'admin concernée
        Select Case NumFrameVisible
            ' With no frame visible there is nothing to save, so only message 200 is shown.
            Case 0
                'Frame invisible, donc aucune modif en cours
                Message(200)

            ' Two independent purges, each run only when its checkbox is ticked and its new limit
            ' is a date later than the stored one; one click can run both. Each purge has its own
            ' connection and transaction, so its statements commit or roll back together.
            Case 2
                'Purges
                If ChkPurge0.CheckState = CheckState.Checked And IsDate(TxtPurge2.Text) Then
                    ' The limit can only move forward: stored 01/01/2020 and new 01/06/2020
                    ' passes, while an equal or earlier date does nothing and shows no message.
                    ' TxtPurge0 must hold a valid date, because this CDate is outside any Try.
                    If CDate(TxtPurge2.Text) > CDate(TxtPurge0.Text) Then
                        Dialogue(106, 107)
                        ' ReponseOui is read as the answer to the confirmation just asked by
                        ' Dialogue.
                        If ReponseOui Then
                            ' Both purge statements below run on this connection's transaction, so
                            ' the deleted movements and the new limit in configuration are
                            ' committed together.
                            Dim BaseTrans As OleDbConnection = New OleDbConnection(vgstrConnexionBdd)
                            BaseTrans.Open()
                            Dim TransacExec As OleDbTransaction = BaseTrans.BeginTransaction
                            Try
                                'les mouvemnts de pieces
                                ExecuteSQLsurTransaction("delete from mvts_pieces where date_ev<" & FcDate(1, TxtPurge2.Text), TransacExec)
                                'la configuration
                                ExecuteSQLsurTransaction("update configuration set limsuprhisto=" & FcDate(1, TxtPurge2.Text), TransacExec)
                                ' Commit is reached only when both statements have succeeded; any
                                ' exception jumps to Catch and undoes both.
                                TransacExec.Commit()
                                BaseTrans.Close()
                                ' The displayed stored limit becomes the new one, so a second
                                ' click with the same date fails the later-date test and does
                                ' nothing.
                                TxtPurge0.Text = TxtPurge2.Text
                                'maj du checkbox
                                ChkPurge0.CheckState = CheckState.Unchecked
                                Message(110)
                            Catch exp As Exception
                                ' Rolling back keeps mvts_pieces and configuration.limsuprhisto
                                ' consistent: either both changed or neither did.
                                TransacExec.Rollback()
                                BaseTrans.Close()
                                MessageErreur(exp.Source, exp.Message)
                                ' Leaving here also skips the second purge; Finally still runs
                                ' before the method returns.
                                Exit Sub
                            Finally
                                ' Finally runs on success and on failure, so Close is reached a
                                ' second time; calling Close on an already closed OleDbConnection
                                ' is allowed.
                                BaseTrans.Close()
                            End Try
                        End If
                    End If
                End If
                ' Second purge, same pattern, with its limit shown in TxtPurge1 and stored in
                ' configuration.limsuprcde; it only deletes rows in the given end states
                ' (etat_cde=5, etat=3).
                If ChkPurge1.CheckState = CheckState.Checked And IsDate(TxtPurge3.Text) Then
                    If CDate(TxtPurge3.Text) > CDate(TxtPurge1.Text) Then
                        Dialogue(108, 109)
                        If ReponseOui Then
                            ' A separate connection and transaction, so a failure here cannot undo
                            ' a first purge already committed in this click.
                            Dim BaseTrans As OleDbConnection = New OleDbConnection(vgstrConnexionBdd)
                            BaseTrans.Open()
                            Dim TransacExec As OleDbTransaction = BaseTrans.BeginTransaction
                            Try
                                'les commandes
                                ExecuteSQLsurTransaction("delete from commandes where etat_cde=5  and dcde<" & FcDate(1, TxtPurge3.Text), TransacExec)
                                'les reparations
                                ExecuteSQLsurTransaction("delete from reparations where etat=3 and dc_repa<" & FcDate(1, TxtPurge3.Text), TransacExec)
                                'les prets
                                ExecuteSQLsurTransaction("delete from lignes_prets where etat=3 and num_pr in (select num_pr from prets where etat =3 and dcrea_bs < " & FcDate(1, TxtPurge3.Text) & ")", TransacExec)
                                ' Loan lines go first, selected through a subquery on prets.
                                ' Deleting the parent prets rows first would leave the subquery
                                ' with nothing to match and the lines would stay.
                                ExecuteSQLsurTransaction("delete from prets where etat=3 and dcrea_bs<" & FcDate(1, TxtPurge3.Text), TransacExec)
                                'la configuration
                                ExecuteSQLsurTransaction("update configuration set limsuprcde=" & FcDate(1, TxtPurge3.Text), TransacExec)
                                ' The four deletions and the new limit are committed as one unit.
                                TransacExec.Commit()
                                BaseTrans.Close()
                                ' After commit the stored limit shown becomes the new date, and
                                ' the checkbox is cleared so a repeated click skips this purge.
                                TxtPurge1.Text = TxtPurge3.Text
                                'maj du checkbox
                                ChkPurge1.CheckState = CheckState.Unchecked
                                Message(111)
                            Catch
                                ' This Catch has no exception variable; the error is read from the
                                ' Err object, which the runtime fills for the caught exception.
                                TransacExec.Rollback()
                                BaseTrans.Close()
                                MessageErreur(CStr(Err.Number), Err.Description)
                                Exit Sub
                            Finally
                                ' As in the first purge, Finally closes the connection again on
                                ' both paths.
                                BaseTrans.Close()
                            End Try
                        End If
                    End If
                End If

            ' Mail sending settings: the radio buttons choose the method, stored in
            ' conf_email.typeenvoi as 0 for SMTP and 1, 2 or 3 for the others. Each UPDATE has no
            ' WHERE clause, so every row of conf_email gets the values.
            Case 3
                'Tarifs / Mail
                If RdbMethMess0.Checked Then
                    ' The port is a Short: a numeric entry beyond its range, such as 70000, makes
                    ' CType throw before the Try below is entered.
                    Dim strUserSMTP, strPasswSMTP As String
                    Dim intAuth, intPort As Short
                    'Envoi par Email
                    If ChkAuth.Checked Then
                        ' User and password are stored only with authentication ticked; otherwise
                        ' blanks are written, erasing any stored credentials.
                        intAuth = 1
                        strUserSMTP = TxtEmail1.Text
                        strPasswSMTP = TxtEmail2.Text
                    Else
                        intAuth = 0
                        strUserSMTP = ""
                        strPasswSMTP = ""
                    End If
                    ' A non-numeric port such as "" or "abc" falls back to 25. "2.5" is numeric
                    ' and CType rounds it to 2.
                    If IsNumeric(TxtEmail3.Text) Then
                        intPort = CType(TxtEmail3.Text, Short)
                    Else
                        intPort = 25
                    End If

                    Try
                        ' SMTP sending always stores a comma as the recipient separator; the other
                        ' methods take it from TxtEmail11.
                        ExecuteSQL("update conf_email set typeenvoi=0,server_smtp=" & FcStr(TxtEmail0.Text) & ",numportsmtp=" & intPort & ",auth=" & intAuth & ",user_smtp=" & FcStr(strUserSMTP) & ",passw_smtp=" & FcStr(strPasswSMTP) & ",sep_desti=','")
                    Catch excep As Exception
                        MessageErreur(excep.Source, excep.Message)
                        Exit Sub
                    End Try
                Else
                    Dim strPhraseCde As String
                    Dim intTypeEmail As Short

                    ' strPhraseCde is concatenated into the SQL as it stands, so each branch gives
                    ' it its own quotes. CDO stores an empty literal, metamail takes TxtEmail4
                    ' through FcStr, and Outlook stores a fixed quoted text.
                    If RdbMethMess1.Checked Then
                        'via cdo
                        intTypeEmail = 1
                        strPhraseCde = "''"
                    Else
                        If RdbMethMess2.Checked Then
                            'via métamail
                            intTypeEmail = 2
                            strPhraseCde = FcStr(TxtEmail4.Text)
                        Else
                            'via outlook
                            intTypeEmail = 3
                            strPhraseCde = "'Outlook.Application'"
                        End If
                    End If
                    ' Unlike the SMTP branch, this update has no Try of its own here.
                    ExecuteSQL("update conf_email set typeenvoi=" & intTypeEmail & ",phrase_cde=" & strPhraseCde & ",phrase_desti=" & FcStr(TxtEmail5.Text) & ",phrase_sujet=" & FcStr(TxtEmail7.Text) & ",phrase_corps=" _
                    & FcStr(TxtEmail8.Text) & ",phrase_attach=" & FcStr(TxtEmail9.Text) & ",phrase_fin=" & FcStr(TxtEmail10.Text) & ",phrase_cc=" & FcStr(TxtEmail6.Text) & ",sep_desti=" & FcStr(TxtEmail11.Text))
                End If

            Case 4
                'Utilisateurs
                Dim rsUtil As DataSet
                Dim strSauvID As String
                Dim intIdUtil1, intIdUtil3 As Short
                ' The name is uppercased and trimmed, and first name and password are trimmed,
                ' before the checks, so the uniqueness query compares the values that will be
                ' stored.
                TxtUtil0.Text = Trim(UCase(TxtUtil0.Text))
                TxtUtil1.Text = Trim(TxtUtil1.Text)
                TxtUtil2.Text = Trim(TxtUtil2.Text)

                ' Name, first name and password are all required; if any is blank after trimming,
                ' message 84 is shown and nothing is written.
                If TxtUtil0.Text = "" Or TxtUtil1.Text = "" Or TxtUtil2.Text = "" Then
                    Message(84)
                    Exit Sub
                End If
                ' Checkboxes become 0/1 flags; intIdUtil1 goes to the imprime column and
                ' intIdUtil3 to dr_admin.
                If ChkIdUtil1.CheckState = CheckState.Checked Then intIdUtil1 = 1 Else intIdUtil1 = 0
                If ChkIdUtil3.CheckState = CheckState.Checked Then intIdUtil3 = 1 Else intIdUtil3 = 0

                ' CreerModifier 0 means a new record and any other value means a change to
                ' IdUtilEnCours; it is set to -1 once saving succeeds.
                If CreerModifier = 0 Then 'creation d'un code utilisateur
                    'on verifie si l'utilisateur existe
                    OuvrirDataSet("select id_util from utilisateurs where nom=" & FcStr(TxtUtil0.Text) & " and prenom=" & FcStr(TxtUtil1.Text), rsUtil)
                    ' A user with the same name and first name already exists, so creation is
                    ' refused with message 85.
                    If rsUtil.Tables(0).Rows.Count > 0 Then
                        Message(85)
                        rsUtil.Dispose()
                        Exit Sub
                    Else
                        rsUtil.Dispose()
                    End If

                    ' CreationId_Util leaves the new key in IdUtilEnCours; the next query refuses
                    ' the creation with message 86 if that key is already taken.
                    CreationId_Util()
                    OuvrirDataSet("select id_util from utilisateurs where id_util=" & FcStr(IdUtilEnCours), rsUtil)
                    If rsUtil.Tables(0).Rows.Count > 0 Then
                        Message(86)
                        rsUtil.Dispose()
                        Exit Sub
                    Else
                        rsUtil.Dispose()
                    End If

                    'création de l'enregistrement dans la table
                    Try
                        ' The insert is positional, so the value order must match the column order
                        ' of utilisateurs; the two literal zeros fill the fifth and sixth columns.
                        ExecuteSQL("insert into utilisateurs values(" & FcStr(IdUtilEnCours) & "," & FcStr(TxtUtil0.Text) & "," & FcStr(TxtUtil1.Text) & "," & FcStr(TxtUtil2.Text) & ",0,0,'" & ConstruitChampDroits() & "'," _
                        & intIdUtil3 & "," & FcStr(TxtUtil3.Text) & "," & FcStr(TxtUtil4.Text) & "," & FcStr(TxtUtil5.Text) & "," & intIdUtil1 & ")")
                    Catch exp As Exception
                        MessageErreur(exp.Source, exp.Message)
                        Exit Sub
                    End Try
                Else
                    'modification de l'enregistrement
                    'on vérifie si les champs nom / prenom sont libres
                    OuvrirDataSet("select id_util from utilisateurs where nom = " & FcStr(TxtUtil0.Text) & " and prenom = " & FcStr(TxtUtil1.Text) & " and id_util <> " & FcStr(IdUtilEnCours), rsUtil)
                    ' For a change, the pair only has to be free among the other users (id_util <>
                    ' the current key), so keeping one's own name passes.
                    If rsUtil.Tables(0).Rows.Count > 0 Then
                        Message(85)
                        rsUtil.Dispose()
                        Exit Sub
                    Else
                        rsUtil.Dispose()
                    End If

                    ' The old key is saved because CreationId_Util replaces IdUtilEnCours. The
                    ' update sets id_util to the new key but finds the row through the old one.
                    strSauvID = IdUtilEnCours
                    CreationId_Util()
                    Try
                        ExecuteSQL("update utilisateurs set id_util =" & FcStr(IdUtilEnCours) & ",nom = " & FcStr(TxtUtil0.Text) & ",prenom=" & FcStr(TxtUtil1.Text) & ",mdp=" & FcStr(TxtUtil2.Text) _
                        & ",droits='" & ConstruitChampDroits() & "',dr_admin=" & intIdUtil3 & ",numtel=" & FcStr(TxtUtil3.Text) & ",numport=" & FcStr(TxtUtil4.Text) & ",email=" & FcStr(TxtUtil5.Text) & ",imprime=" & intIdUtil1 & " where id_util =" & FcStr(strSauvID))
                    Catch exp As Exception
                        MessageErreur(exp.Source, exp.Message)
                        Exit Sub
                    End Try
                End If

                ' Browse mode is restored: the list is refilled, the first item focused and shown
                ' by MajChampsUtil, and the toolbars and list re-enabled.
                RemplirLstvUtil()
                LstvUtil.FocusedItem = LstvUtil.Items(0)
                MajChampsUtil()
                FraUtil.Enabled = False
                CmdVA0.Visible = False
                CmdVA1.Visible = False
                TlbPrincipale.Enabled = True
                LstvUtil.Enabled = True
                TlbUtil.Visible = True
                ' -1 marks that no creation or change is pending.
                CreerModifier = -1

            ' Parameters page: checkbox values go to three tables, vocab, configuration and
            ' relancesauto.
            Case 5
                'PARAMETRAGE
                Dim VerifPer, Codesbarres, DoublonsNS, tarifs, intSignature, intJret As Short
                Dim intRelAuto, intRelAntcip, intReljret, intRelquotid As Short

                ' Barcode use is stored as 2 or 1, unlike the other options, which are stored as 1
                ' or 0.
                If ChkCodesBarres.Checked Then Codesbarres = 2 Else Codesbarres = 1
                If ChkVerifPer.Checked Then VerifPer = 1 Else VerifPer = 0
                If chkDoublonNS.Checked Then DoublonsNS = 1 Else DoublonsNS = 0
                If ChkTarifs.Checked Then tarifs = 1 Else tarifs = 0
                If chkSignatures.Checked Then intSignature = 1 Else intSignature = 0
                If chkRelAuto.Checked Then intRelAuto = 1 Else intRelAuto = 0
                If chkAnticip.Checked Then intRelAntcip = 1 Else intRelAntcip = 0
                If chkJRetour.Checked Then intReljret = 1 Else intReljret = 0
                If chkRetard.Checked Then intRelquotid = 1 Else intRelquotid = 0


                'les zones dans vocab
                Try
                    ' The three updates share one Try but no transaction, so a failure in a later
                    ' one leaves the earlier tables already changed.
                    ExecuteSQL("update vocab set nom_zone=" & FcStr(TxtVocab1.Text) & ",nom_mag=" & FcStr(TxtVocab2.Text) & ",nom_adr=" _
                    & FcStr(TxtVocab3.Text) & ",nom_famp=" & FcStr(TxtVocab8.Text) & ",nom_grfamp=" & FcStr(TxtVocab9.Text) & ",nom_idsecel=" _
                    & FcStr(TxtVocab14.Text) & ",nom_idpiece=" & FcStr(TxtVocab15.Text) & ",nom_num_serie=" & FcStr(TxtVocab16.Text) & ",nom_configuration=" & FcStr(TxtVocab17.Text))
                    'le reste dans configuration
                    ExecuteSQL("update configuration set util_cb=" & Codesbarres & ",gest_rech=" & DoublonsNS & ",textetyperel=" & FcStr(TxtParam1.Text) _
                    & ",repechange=" & FcStr(TxtParam0.Text) & ",gestion_verif=" & VerifPer & ",rspplages=" & tarifs & ",ireserv2=" & intSignature)

                    ' The number of anticipation days is at least 1: "7" stays 7, while "0", "-3"
                    ' or "abc" become 1.
                    If IsNumeric(txtJret.Text) Then
                        intJret = CType(txtJret.Text, Short)
                        If intJret <= 0 Then intJret = 1
                    Else
                        intJret = 1
                    End If
                    ' The text box is rewritten with the value actually stored, so the user sees
                    ' the correction.
                    txtJret.Text = CStr(intJret)

                    ExecuteSQL("update relancesauto set gestrelauto=" & intRelAuto & ",gestrelanticip=" & intRelAntcip & ",nbjanticip=" & intJret & ",reljourret=" & intReljret & ",relquotid=" & intRelquotid _
                    & ",txtrelanticip=" & FcStr(TxtRel1.Text) & ",txtreljourret=" & FcStr(TxtRel2.Text) & ",txtrelquotid=" & FcStr(TxtRel3.Text))
                Catch excep As Exception
                    ' No Exit Sub is needed, because nothing follows in this case.
                    MessageErreur(excep.Source, excep.Message)
                End Try
            ' Barcode label models: sizes, layout and the print position of each optional field.
            Case 6
                'Modèles code barres
                Dim intRang, intCodif, intPapier, intOrient, intNbligne, intNbcol As Short
                Dim sinLargeurEtiquette, sinHauteurEtiquette, sinMargeHaut, sinMargeGauche As Single
                Dim sinEspaceHz, sinEspaceVert, sinHauteurBarres As Single
                Dim intVoirLib, intVoirCodeBarres, intVoirId, intVoirDesignation, intVoirReffab, intVoirAdr As Short
                Dim intVoirChpl, intVoirNS, intVoirConfig As Short

                'récup des infos à valider
                TxtCB0.Text = Trim(UCase(TxtCB0.Text))
                'Code Modèle
                If Not IsNumeric(TxtCB1.Text) Or Not IsNumeric(TxtCB2.Text) Or Not IsNumeric(TxtCB3.Text) Or Not IsNumeric(TxtCB4.Text) Or Not IsNumeric(TxtCB5.Text) Or Not IsNumeric(TxtCB6.Text) _
                    Or Not IsNumeric(TxtCB7.Text) Or Not IsNumeric(TxtCB8.Text) Or Not IsNumeric(TxtCB9.Text) Or Not IsNumeric(TxtCB10.Text) Then
                    ' If any of the ten layout boxes is not numeric, message 163 is shown and
                    ' nothing is saved.
                    Message(163)
                    Exit Sub
                End If
                ' Counts go to Short and dimensions to Single; a numeric entry outside Short's
                ' range makes CType throw here, outside any Try.
                intRang = CType(TxtCB1.Text, Short)
                intNbligne = CType(TxtCB2.Text, Short)
                intNbcol = CType(TxtCB3.Text, Short)
                sinMargeHaut = CType(TxtCB4.Text, Single)
                sinMargeGauche = CType(TxtCB5.Text, Single)
                sinHauteurEtiquette = CType(TxtCB6.Text, Single)
                sinLargeurEtiquette = CType(TxtCB7.Text, Single)
                sinEspaceVert = CType(TxtCB8.Text, Single)
                sinEspaceHz = CType(TxtCB9.Text, Single)
                sinHauteurBarres = CType(TxtCB10.Text, Single)
                ' SelectedIndex is stored as it stands, so -1 is written when no paper size is
                ' selected.
                intPapier = CboPapier.SelectedIndex
                If RdbOrient0.Checked Then intOrient = 0 Else intOrient = 1
                ' Each optional field follows the same rule: 0 when its box is unticked, otherwise
                ' the number from its position box. A ticked field with a non-numeric position
                ' aborts with message 163, and a typed position of 0 is stored like a hidden
                ' field.
                If ChkVoir0.CheckState = CheckState.Unchecked Then
                    intVoirLib = 0
                Else
                    If Not IsNumeric(TxtPosition0.Text) Then
                        Message(163)
                        Exit Sub
                    End If
                    intVoirLib = CType(TxtPosition0.Text, Short)
                End If

                'CB
                If ChkVoir1.CheckState = CheckState.Unchecked Then
                    intVoirCodeBarres = 0
                Else
                    If Not IsNumeric(TxtPosition1.Text) Then
                        Message(163)
                        Exit Sub
                    End If
                    intVoirCodeBarres = CType(TxtPosition1.Text, Short)
                End If

                'id secel
                If ChkVoir2.CheckState = CheckState.Unchecked Then
                    intVoirId = 0
                Else
                    If Not IsNumeric(TxtPosition2.Text) Then
                        Message(163)
                        Exit Sub
                    End If
                    intVoirId = CType(TxtPosition2.Text, Short)
                End If
                'designation
                If ChkVoir3.CheckState = CheckState.Unchecked Then
                    intVoirDesignation = 0
                Else
                    If Not IsNumeric(TxtPosition3.Text) Then
                        Message(163)
                        Exit Sub
                    End If
                    intVoirDesignation = CType(TxtPosition3.Text, Short)
                End If
                If ChkVoir4.CheckState = CheckState.Unchecked Then
                    intVoirReffab = 0
                Else
                    If Not IsNumeric(TxtPosition4.Text) Then
                        Message(163)
                        Exit Sub
                    End If
                    intVoirReffab = CType(TxtPosition4.Text, Short)
                End If
                If ChkVoir5.CheckState = CheckState.Unchecked Then
                    intVoirAdr = 0
                Else
                    If Not IsNumeric(TxtPosition5.Text) Then
                        Message(163)
                        Exit Sub
                    End If
                    intVoirAdr = CType(TxtPosition5.Text, Short)
                End If
                If ChkVoir6.CheckState = CheckState.Unchecked Then
                    intVoirChpl = 0
                Else
                    If Not IsNumeric(TxtPosition6.Text) Then
                        Message(163)
                        Exit Sub
                    End If
                    intVoirChpl = CType(TxtPosition6.Text, Short)
                End If
                If ChkVoir7.CheckState = CheckState.Unchecked Then
                    intVoirNS = 0
                Else
                    If Not IsNumeric(TxtPosition7.Text) Then
                        Message(163)
                        Exit Sub
                    End If
                    intVoirNS = CType(TxtPosition7.Text, Short)
                End If
                If ChkVoir8.CheckState = CheckState.Unchecked Then
                    intVoirConfig = 0
                Else
                    If Not IsNumeric(TxtPosition8.Text) Then
                        Message(163)
                        Exit Sub
                    End If
                    intVoirConfig = CType(TxtPosition8.Text, Short)
                End If
                ' The first coding radio gives 0, and any other choice gives 1.
                If RdbCodif0.Checked Then intCodif = 0 Else intCodif = 1

                If CreerModifier = 0 Then
                    Try
                        ' The insert is positional, in the column order of mod_cb; Single values
                        ' go through FcNum after CStr.
                        ExecuteSQL("insert into mod_cb values(" & FcStr(TxtCB0.Text) & "," & intRang & "," & intCodif & "," & intPapier & "," & intOrient & "," & intNbligne _
                        & "," & intNbcol & "," & FcNum(CStr(sinLargeurEtiquette)) & "," & FcNum(CStr(sinHauteurEtiquette)) & "," & FcNum(CStr(sinMargeHaut)) & "," & FcNum(CStr(sinMargeGauche)) & "," _
                        & FcNum(CStr(sinEspaceHz)) & "," & FcNum(CStr(sinEspaceVert)) & "," & FcNum(CStr(sinHauteurBarres)) & "," & intVoirLib & "," & intVoirCodeBarres & "," & intVoirId & "," & intVoirDesignation _
                        & "," & intVoirReffab & "," & intVoirAdr & "," & intVoirChpl & "," & intVoirNS & "," & intVoirConfig & ")")
                    Catch exp As Exception
                        MessageErreur(exp.Source, exp.Message)
                        Exit Sub
                    End Try
                Else
                    ' The WHERE clause uses ModCBCourant, the code before editing, because
                    ' id_modcb itself is overwritten with the edited code. This update has no Try
                    ' of its own here.
                    ExecuteSQL("update mod_cb set id_modcb=" & FcStr(TxtCB0.Text) & ",rg_mod=" & intRang & ",codif=" & intCodif & ",t_pap=" & intPapier & ",o_pap=" & intOrient _
                    & ",nblignes=" & intNbligne & ",nbcol=" & intNbcol & ",larg_etiq=" & FcNum(CStr(sinLargeurEtiquette)) & ",ht_etiq=" & FcNum(CStr(sinHauteurEtiquette)) & ",marge_sup=" & FcNum(CStr(sinMargeHaut)) _
                    & ",marge_gau=" & FcNum(CStr(sinMargeGauche)) & ",esp_hz=" & FcNum(CStr(sinEspaceHz)) & ",esp_vert=" & FcNum(CStr(sinEspaceVert)) & ",ht_barres=" & FcNum(CStr(sinHauteurBarres)) _
                    & ",v_barres=" & intVoirLib & ",v_cbarres=" & intVoirCodeBarres & ",v_id=" & intVoirId & ",v_des=" & intVoirDesignation & ",v_reffab=" & intVoirReffab & ",v_adr=" & intVoirAdr & ",v_chpl=" & intVoirChpl _
                    & ",v_ns=" & intVoirNS & ",v_config=" & intVoirConfig & " where id_modcb =" & FcStr(ModCBCourant))
                End If

                'MAJ SUCCESSIVES
                RemplirLstvCB()
                ' The first list item is focused and its fields are reloaded through MajChampsCB.
                LstvCB.FocusedItem = LstvCB.Items(0)
                MajChampsCB()
                FraCB0.Enabled = False
                FraCB1.Enabled = False
                CmdVA0.Visible = False
                CmdVA1.Visible = False
                TlbPrincipale.Enabled = True
                LstvCB.Enabled = True
                TlbCB.Visible = True

            ' Print models: a name, a file and a number derived from the category node selected in
            ' TrvModImp.
            Case 7
                'Modèles d'impressions latex
                'modif enreg en cours
                Dim catmodele As String
                Dim rsModImp As DataSet
                Dim NouveauNode As TreeNode
                Dim nummodele As Single

                TxtModImp0.Text = Trim(TxtModImp0.Text)
                TxtModImp1.Text = Trim(TxtModImp1.Text)

                'controles à effectuer
                'nom du modèle 
                If TxtModImp0.Text = "" Or TxtModImp1.Text = "" Then Message(84) : Exit Sub

                'on controle la catégorie de modèles
                If TrvModImp.SelectedNode.ImageIndex = 3 Then
                    ' A node with image index 3 is a model node (the index given to new nodes
                    ' below), so its category is its parent's Name.
                    catmodele = TrvModImp.SelectedNode.Parent.Name
                Else
                    ' Otherwise the selected node is treated as the category itself. SelectedNode
                    ' must not be Nothing here.
                    catmodele = TrvModImp.SelectedNode.Name
                End If


                ' Each category key maps to a stored number; a key not listed leaves nummodele at
                ' 0.
                Select Case catmodele
                    Case "M1F1"
                        nummodele = 3
                    Case "M1F2"
                        nummodele = 4
                    Case "M1F3"
                        nummodele = 7
                    Case "M2F1"
                        nummodele = 8
                    Case "M2F2"
                        nummodele = 11
                    Case "M3F1"
                        nummodele = 13
                    Case "M3F2"
                        nummodele = 14
                    Case "M3F3"
                        nummodele = 9
                    Case "M4F1"
                        nummodele = 23
                End Select

                ' The second radio button stores the number negated: M2F1 gives -8 instead of 8.
                If RdbModImp1.Checked Then nummodele = -1 * nummodele

                If CreerModifier = 0 Then
                    ' A model name may appear only once in modeles_imp; a duplicate gives message
                    ' 101.
                    OuvrirDataSet("select modele from modeles_imp where modele=" & FcStr(TxtModImp0.Text), rsModImp)
                    If rsModImp.Tables(0).Rows.Count > 0 Then
                        Message(101)
                        rsModImp.Dispose()
                        Exit Sub
                    Else
                        rsModImp.Dispose()
                    End If

                    Try
                        ' The three values fill modele, fichier and num_mod in the table's column
                        ' order.
                        ExecuteSQL("insert into modeles_imp values(" & FcStr(TxtModImp0.Text) & "," & FcStr(TxtModImp1.Text) & "," & nummodele & ")")
                    Catch exp As Exception
                        MessageErreur(exp.Source, exp.Message)
                        Exit Sub
                    End Try

                    ' Nodes.Find with True searches the whole tree for the category key and takes
                    ' the first match. The new child uses the model name as key and text, with
                    ' image index 3, so the category test above recognises it.
                    NouveauNode = TrvModImp.Nodes.Find(catmodele, True)(0).Nodes.Add(TxtModImp0.Text, TxtModImp0.Text, 3)
                Else
                    'modification de l'enregistrement (on vérifie si la clé n'est pas déjà utilisée)
                    If TxtModImp0.Text <> idModImpEnCours Then
                        ' The duplicate check runs only when the name was changed, because an
                        ' unchanged name would find its own row.
                        OuvrirDataSet("select modele from modeles_imp where modele=" & FcStr(TxtModImp0.Text), rsModImp)
                        If rsModImp.Tables(0).Rows.Count > 0 Then
                            Message(101)
                            rsModImp.Dispose()
                            Exit Sub
                        Else
                            rsModImp.Dispose()
                        End If
                    End If

                    ' The row is found by idModImpEnCours, the name before editing, since modele
                    ' itself may be renamed.
                    ExecuteSQL("update modeles_imp set modele=" & FcStr(TxtModImp0.Text) & ",fichier=" & FcStr(TxtModImp1.Text) & ",num_mod=" & nummodele & " where modele=" & FcStr(idModImpEnCours))

                    ' Both Name and Text are renamed so that lookups by node key match the stored
                    ' name.
                    TrvModImp.SelectedNode.Name = TxtModImp0.Text
                    TrvModImp.SelectedNode.Text = TxtModImp0.Text

                End If
                ' The fields are refreshed and the page returns to browse mode; CreerModifier is
                ' not reset in this case.
                MajChampsModImp()
                FraModImp.Enabled = False
                CmdVA0.Visible = False
                CmdVA1.Visible = False
                TlbPrincipale.Enabled = True
                TrvModImp.Enabled = True
                TlbModeles.Visible = True
        End Select
    End Sub

End Class
