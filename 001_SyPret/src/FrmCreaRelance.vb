Imports System.Net.Mail

Friend Class FrmCreaRelance

    ''' <summary>
    ''' Identifier of the chosen intervenant. Load fills it from the loan or from the existing
    ''' reminder row, and the combo's LostFocus handler changes it. CmdVa0 writes it as the fourth
    ''' value of the new relances row.
    ''' </summary>
    Dim strInterv As String
    ''' <summary>
    ''' Filter passed to RemplirC1Combo. It is "where present=1" in creation modes and empty in
    ''' reply mode, and it is kept so the combo can be refilled with the same filter after FrmDElem
    ''' closes.
    ''' </summary>
    Dim strAvecAbsent As String
    ''' <summary>
    ''' Copy of vgIdElem taken at the very end of Load. CmdEquip reads vgIdElem again after its
    ''' search dialog, and the copy keeps the saved row tied to the loan's element.
    ''' </summary>
    Dim StrElem As String

    ''' <summary>
    ''' Resets the search filters, then opens the recipient search. On a valid return it puts the
    ''' element in TxtRel0 and appends that element's email to TxtRel1, joined by the configured
    ''' Separ.
    ''' </summary>
    Private Sub CmdEquip_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdEquip.Click
        Dim AdoRechDesti As DataSet

        SelGrEquip = 0
        vgInutilisableOK = False
        vgFrmRechDesti.ShowDialog()
        If RetourValide Then
            TxtRel0.Text = vgIdElem
            ' Only the first column of the first row is read.
            OuvrirDataSet("select email from elements where id_elem = " & FcStr(vgIdElem), AdoRechDesti)
            If IsDBNull(AdoRechDesti.Tables(0).Rows(0).Item(0)) = False Then
                ' If the text assignment throws, the dataset is disposed and the handler leaves
                ' without moving the focus.
                Try
                    If TxtRel1.Text = "" Then
                        TxtRel1.Text = AdoRechDesti.Tables(0).Rows(0).Item(0)
                    Else
                        TxtRel1.Text = TxtRel1.Text & ObjImpression.StructMessagerie.Separ & AdoRechDesti.Tables(0).Rows(0).Item(0)
                    End If
                Catch
                    AdoRechDesti.Dispose()
                    Exit Sub
                End Try
            End If
            AdoRechDesti.Dispose()
            TxtRel1.Focus()
        Else
            ' On cancel only the element field is cleared; addresses already in TxtRel1 stay.
            TxtRel0.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' In modes 0 and 2 a reminder is created: an address is required, mail is sent by the
    ''' configured method, and the relances row is inserted only if sending succeeded. Other modes
    ''' store the reply date and text on the existing row and set etatrel to 1. Any exception shows
    ''' message 26 and leaves the form open.
    ''' </summary>
    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVa0.Click

        Try
            If vgActionPret = 0 Or vgActionPret = 2 Then
                If TxtRel1.Text = "" Then
                    Obj_Res_SYP.Message(578, "")
                    Exit Sub
                Else
                    If EnvoiMailRelance() = False Then
                        Exit Sub
                    End If
                End If
                ' Gives vgIdElem back the loan's element, since the recipient search may have
                ' replaced it.
                vgIdElem = StrElem
                ' Value order is element, loan, now, intervenant, TxtRel0, three zeros, subject,
                ' null, body, recipients, null. Load reads the row back by the same positions: 3
                ' intervenant, 4 TxtRel0, 8 subject, 10 body, 11 recipients.
                ExecuteSQL("insert into relances values(" & FcStr(StrElem) & "," & FcStr(vgNumPret) & "," & FcDate(2, Now) & "," & FcStr(strInterv) & "," & FcStr(TxtRel0.Text) & ",0,0,0," & FcStr(TxtRel2.Text) & ",null," & FcStr(TxtRel3.Text) & "," & FcStr(TxtRel1.Text) & ",null)")
            Else
                ' The row is found by loan, element and the timestamp in TxtRel6. No code in this
                ' class writes TxtRel6, so its text when Load and this handler run decides the
                ' row.
                ExecuteSQL("update relances set daterep=" & FcDate(1, TxtRel4.Text) & ",texterep=" & FcStr(TxtRel5.Text) & ",etatrel=1 where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(StrElem) & " and dateh=" & FcDate(2, TxtRel6.Text))
            End If
            ' Set only after both sending and the SQL statement succeeded.
            RetourValide = True
            Close()
        Catch
            Obj_Res_SYP.Message(26, "")
        End Try
    End Sub

    ''' <summary>
    ''' Chooses the sending method from vgMethEnvoiMail. A value outside 0 to 3 matches no case, so
    ''' the function returns its default False and CmdVa0 stops without saving.
    ''' </summary>
    Private Function EnvoiMailRelance() As Boolean
        Select Case vgMethEnvoiMail
            Case 0
                EnvoiMailRelance = EnvoiSMTP()
            Case 1
                EnvoiMailRelance = EnvoiMailTo()
            Case 2
                EnvoiMailRelance = EnvoiCdeMessagerie()
            Case 3
                EnvoiMailRelance = EnvoiParLogiciel()
        End Select
    End Function

    ''' <summary>
    ''' Host and port come from the messaging settings. When AuthentifSMTP is 1, the user name and
    ''' password are used only if both are filled; otherwise the current account's default
    ''' credentials are used. Any other value sets no credentials.
    ''' </summary>
    Private Function EnvoiSMTP() As Boolean
        Dim ClientSMTP As SmtpClient
        Dim MessageSMTP As MailMessage
        Try
            ClientSMTP = New SmtpClient
            MessageSMTP = New MailMessage

            ClientSMTP.Host = ObjImpression.StructMessagerie.Serveur
            ClientSMTP.Port = ObjImpression.StructMessagerie.NumPortSMTP

            'Authentification du Compte d'envoi
            If ObjImpression.StructMessagerie.AuthentifSMTP = 1 Then
                If ObjImpression.StructMessagerie.UserSMTP <> "" And ObjImpression.StructMessagerie.PasswSMTP <> "" Then
                    ClientSMTP.Credentials = New System.Net.NetworkCredential(ObjImpression.StructMessagerie.UserSMTP, ObjImpression.StructMessagerie.PasswSMTP)
                Else
                    ClientSMTP.UseDefaultCredentials = True
                End If
            End If
            MessageSMTP.Subject = TxtRel2.Text
            ' The whole of TxtRel1 is passed as one string. MailAddressCollection.Add splits it on
            ' commas, and a malformed address throws into the Catch.
            MessageSMTP.To.Add(TxtRel1.Text)
            'Permet d'indiquer une adresse différente celle utilisée pour configuerer le compte utilisé pour l'envoi
            'à ne pas utiliser si le mail n'est pas un alias
            'Emouvoir l'expediteur originale n'a pas les droits équivalents au nouvel expediteur
            If vgEmailUtil <> "" Then
                MessageSMTP.From = New MailAddress(vgEmailUtil)
            End If
            MessageSMTP.IsBodyHtml = False
            MessageSMTP.Body = TxtRel3.Text
            ClientSMTP.Send(MessageSMTP)
            EnvoiSMTP = True
        Catch ex As Exception
            Obj_Res_SYP.Message(348, ex.ToString)
            EnvoiSMTP = False
        Finally
            ' Runs on success and on failure. A variable is still Nothing if its constructor
            ' threw.
            If MessageSMTP IsNot Nothing Then MessageSMTP.Dispose()
            If ClientSMTP IsNot Nothing Then ClientSMTP.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Builds PhraseExpa + recipients + PhraseSujet + subject + PhraseCorps + body and starts it
    ''' through the shell. Only subject and body are escaped, for example "Prêt 12" becomes
    ''' "Pr%C3%AAt%2012". True means the launch worked, not that mail left.
    ''' </summary>
    Private Function EnvoiMailTo() As Boolean
        Dim Commande As String

        Commande = ObjImpression.StructMessagerie.PhraseExpa & TxtRel1.Text

        Commande = Commande & ObjImpression.StructMessagerie.PhraseSujet & Uri.EscapeDataString(TxtRel2.Text) & ObjImpression.StructMessagerie.PhraseCorps & Uri.EscapeDataString(TxtRel3.Text)

        Try
            System.Diagnostics.Process.Start(Commande)
            EnvoiMailTo = True
        Catch ex As Exception
            Obj_Res_SYP.Message(348, ex.ToString)
            EnvoiMailTo = False
        End Try
    End Function

    ''' <summary>
    ''' Same pieces as EnvoiMailTo, prefixed with PhraseCde and run with Shell. Nothing is escaped,
    ''' so subject and body reach the command line as typed.
    ''' </summary>
    Private Function EnvoiCdeMessagerie() As Boolean
        Dim Commande As String

        Commande = ObjImpression.StructMessagerie.PhraseCde & ObjImpression.StructMessagerie.PhraseExpa & TxtRel1.Text

        Commande = Commande & ObjImpression.StructMessagerie.PhraseSujet & TxtRel2.Text & ObjImpression.StructMessagerie.PhraseCorps & TxtRel3.Text

        Try
            Shell(Commande, AppWinStyle.NormalFocus)
            EnvoiCdeMessagerie = True
        Catch ex As Exception
            Obj_Res_SYP.Message(348, ex.ToString)
            EnvoiCdeMessagerie = False
        End Try
    End Function

    ''' <summary>
    ''' Adds TxtRel1 as one recipient string, then sends with the subject and body.
    ''' </summary>
    Private Function EnvoiParLogiciel() As Boolean
        Try
            Dim VarAppelDLL As New Melnotra_ObjImpression64.classe_Courrier
            VarAppelDLL.AjoutDestinataire(TxtRel1.Text)
            VarAppelDLL.EnvoiCourrier(1, TxtRel2.Text, TxtRel3.Text)
            EnvoiParLogiciel = True
        Catch ex As Exception
            Obj_Res_SYP.Message(348, ex.ToString)
            EnvoiParLogiciel = False
        End Try
    End Function

    ''' <summary>
    ''' Sets captions from resource strings, then branches on vgActionPret. Mode 0 prefills a new
    ''' reminder from the element, the configuration and the loan. Mode 2 loads an existing reminder
    ''' row. Every other value opens reply mode, with the reminder frame disabled.
    ''' </summary>
    Private Sub FrmCreaRelance_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim AdoRes As DataSet

        Obj_Res_SYP.InitBouton(CmdVa0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVa1, 3, 0, 0)

        lblRel0.Text = LireChaine(571)
        lblRel1.Text = LireChaine(573)
        lblRel2.Text = LireChaine(62)
        lblRel3.Text = LireChaine(2)
        FraReponse.Text = LireChaine(574)
        lblRel4.Text = LireChaine(248)
        lblRel5.Text = LireChaine(2)

        If vgActionPret = 0 Or vgActionPret = 2 Then
            Me.Text = LireChaine(575) & vgNumPret
            FraReponse.Enabled = False
            ' In creation modes the combo lists only present intervenants.
            strAvecAbsent = "where present=1"
            RemplirC1Combo(C1Cbo_Interv, LireChaine(489), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", strAvecAbsent, "idinterv", True, False, True, False)
            If vgActionPret = 0 Then
                TxtRel0.Text = vgIdElem
                ' Subject is resource string 40, a space, then the loan number, e.g. "<string 40>
                ' 12" for loan 12.
                TxtRel2.Text = LireChaine(40) & " " & vgNumPret
                OuvrirDataSet("select email from elements where id_elem = " & FcStr(vgIdElem), AdoRes)
                If IsDBNull(AdoRes.Tables(0).Rows(0).Item(0)) = False Then
                    TxtRel1.Text = AdoRes.Tables(0).Rows(0).Item(0)
                End If
                AdoRes.Dispose()

                OuvrirDataSet("select textetyperel from configuration", AdoRes)
                If IsDBNull(AdoRes.Tables(0).Rows(0).Item(0)) = False Then
                    TxtRel3.Text = AdoRes.Tables(0).Rows(0).Item(0)
                End If
                AdoRes.Dispose()

                ' If the loan has an intervenant, it is preselected and its email is added to the
                ' recipients.
                OuvrirDataSet("select idinterv from prets where num_pr = " & FcStr(vgNumPret) & " and id_elem = " & FcStr(vgIdElem), AdoRes)
                If IsDBNull(AdoRes.Tables(0).Rows(0).Item(0)) = True Then
                    strInterv = ""
                Else
                    strInterv = AdoRes.Tables(0).Rows(0).Item(0)
                End If
                If strInterv <> "" Then
                    C1Cbo_Interv.Text = strInterv
                    ' The dataset is disposed before AdoRes is reused; the last one opened is
                    ' disposed after the branches.
                    AdoRes.Dispose()
                    OuvrirDataSet("select email from intervenants where idinterv = " & FcStr(strInterv), AdoRes)
                    If IsDBNull(AdoRes.Tables(0).Rows(0).Item(0)) = False Then
                        If TxtRel1.Text = "" Then
                            TxtRel1.Text = AdoRes.Tables(0).Rows(0).Item(0)
                        Else
                            TxtRel1.Text = TxtRel1.Text & ObjImpression.StructMessagerie.Separ & AdoRes.Tables(0).Rows(0).Item(0)
                        End If
                    End If
                End If
            Else
                ' Mode 2 fills the reminder fields from the row positions written by CmdVa0, with
                ' no reply fields.
                OuvrirDataSet("select * from relances where num_pr = " & FcStr(vgNumPret) & " and id_elem = " & FcStr(vgIdElem) & " and dateh=" & FcDate(2, TxtRel6.Text), AdoRes)
                TxtRel0.Text = AfficheStr(AdoRes.Tables(0).Rows(0).Item(4))
                TxtRel1.Text = AfficheStr(AdoRes.Tables(0).Rows(0).Item(11))
                TxtRel2.Text = AfficheStr(AdoRes.Tables(0).Rows(0).Item(8))
                TxtRel3.Text = AfficheStr(AdoRes.Tables(0).Rows(0).Item(10))
                If IsDBNull(AdoRes.Tables(0).Rows(0).Item(3)) = False Then
                    strInterv = AdoRes.Tables(0).Rows(0).Item(3)
                    C1Cbo_Interv.Text = strInterv
                Else
                    strInterv = ""
                End If
            End If
        Else
            Me.Text = LireChaine(576) & vgNumPret
            FraRelance.Enabled = False
            strAvecAbsent = ""
            RemplirC1Combo(C1Cbo_Interv, LireChaine(489), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "", "idinterv", True, False, True, False)
            OuvrirDataSet("select * from relances where num_pr = " & FcStr(vgNumPret) & " and id_elem = " & FcStr(vgIdElem) & " and dateh=" & FcDate(2, TxtRel6.Text), AdoRes)
            TxtRel0.Text = AfficheStr(AdoRes.Tables(0).Rows(0).Item(4))
            TxtRel1.Text = AfficheStr(AdoRes.Tables(0).Rows(0).Item(11))
            TxtRel2.Text = AfficheStr(AdoRes.Tables(0).Rows(0).Item(8))
            TxtRel3.Text = AfficheStr(AdoRes.Tables(0).Rows(0).Item(10))
            ' Position 9 holds the reply date; when it is empty the field defaults to today.
            TxtRel4.Text = AfficheDate(0, AdoRes.Tables(0).Rows(0).Item(9))
            If TxtRel4.Text = "" Then TxtRel4.Text = AfficheDate(0, Today)
            TxtRel5.Text = AfficheStr(AdoRes.Tables(0).Rows(0).Item(12))
            If IsDBNull(AdoRes.Tables(0).Rows(0).Item(3)) = False Then
                C1Cbo_Interv.Text = AdoRes.Tables(0).Rows(0).Item(3)
            End If
        End If
        ' Disposes whichever dataset each branch opened last.
        AdoRes.Dispose()
        StrElem = vgIdElem
    End Sub

    Private Sub TxtRel4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtRel4.TextChanged
        ' Date entry behaviour is delegated to the shared date field helpers.
        ChangeChampDate(CType(eventSender, System.Windows.Forms.TextBox))
    End Sub

    Private Sub TxtRel4_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtRel4.DoubleClick
        DoubleClicChampDate(CType(eventSender, System.Windows.Forms.TextBox))
    End Sub

    Private Sub TxtRel4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtRel4.Leave
        QuitteChampDate(CType(eventSender, System.Windows.Forms.TextBox))
    End Sub

    Private Sub CmdVa1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVa1.Click
        ' Cancel reports no change to the caller.
        RetourValide = False
        Me.Close()
    End Sub

    Private Sub C1Cbo_Interv_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Interv.Close
        ' Moving the focus away after the dropdown closes raises LostFocus, which applies the
        ' selection.
        TxtRel1.Select()
    End Sub

    ''' <summary>
    ''' Index 1 opens FrmDElem with NumDElem 7, refills the combo with the same filter and clears
    ''' strInterv. Any other positive index takes the combo text as the intervenant id and appends
    ''' its email unless the list already has it. Index 0 or -1 clears strInterv.
    ''' </summary>
    Private Sub C1Cbo_Interv_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Interv.LostFocus
        Dim ado_Interv As DataSet

        If C1Cbo_Interv.SelectedIndex = 1 Then
            NumDElem = 7
            Dim DimFrmDElem As FrmDElem = New FrmDElem
            DimFrmDElem.ShowDialog()
            RemplirC1Combo(C1Cbo_Interv, LireChaine(489), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", strAvecAbsent, "idinterv", True, False, True, False)
            strInterv = ""
        ElseIf C1Cbo_Interv.SelectedIndex > 0 Then
            strInterv = C1Cbo_Interv.Text
            OuvrirDataSet("select email from intervenants where idinterv = " & FcStr(strInterv), ado_Interv)
            If IsDBNull(ado_Interv.Tables(0).Rows(0).Item(0)) = False Then
                ' From here an error jumps to Fin_Precaution, which only disposes the dataset.
                On Error GoTo Fin_Precaution
                If TxtRel1.Text = "" Then
                    TxtRel1.Text = ado_Interv.Tables(0).Rows(0).Item(0)
                ElseIf Array.IndexOf(Split(TxtRel1.Text, ObjImpression.StructMessagerie.Separ), CStr(ado_Interv.Tables(0).Rows(0).Item(0))) < 0 Then
                    TxtRel1.Text = TxtRel1.Text & ObjImpression.StructMessagerie.Separ & ado_Interv.Tables(0).Rows(0).Item(0)
                End If
            End If
            ado_Interv.Dispose()
        Else
            strInterv = ""
        End If
        ' Keeps the normal path from reaching the label and disposing the dataset a second time.
        Exit Sub
Fin_Precaution:
        ado_Interv.Dispose()
    End Sub
End Class
