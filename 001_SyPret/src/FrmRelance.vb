Option Strict Off
Option Explicit On
Public Class FrmRelance
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' vgNumPret and vgIdElem must be set before this form is shown.
    ''' </summary>
    Private Sub FrmRelance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rsRel As DataSet

        Me.Text = LireChaine(537)  'Relances
        'Regle les boutons de la Toolstrip
        Call Obj_Res_SYP.InitToolStrip(Me.TlbRelances, 7, New Short() {0, 2, 4, 6}, New Short() {30, 33, 25, 27}, New Short() {75, 545, 20, 22})

        'Entete
        LblPret0.Text = LireChaine(40)  'Numero
        LblPret1.Text = LireChaine(126)  'Nom prenom
        LblPret2.Text = LireChaine(427)  'Type element
        LblPret3.Text = LireChaine(183)  'Service CT
        LblPret4.Text = LireChaine(314)  'Gestionnaire incident
        LblPret5.Text = LireChaine(31)  'Adresse avenue
        LblPret6.Text = LireChaine(433)  'Etat
        LblPret7.Text = LireChaine(127)  'Date de
        LblPret8.Text = LireChaine(128)  'Date a
        LblPret9.Text = LireChaine(498)  'Commentaire
        'Relance
        lblRel1.Text = LireChaine(573)  'Date de relance
        lblRel2.Text = LireChaine(62)  'Objet
        lblRel3.Text = LireChaine(2)  'Message
        lblRel5.Text = LireChaine(574)  'Reponse
        'Init textbox
        TxtPret0.Text = vgNumPret
        TxtPret2.Text = vgIdElem
        'Remplit textbox
        Call OuvrirDataSet("select * from prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem), rsRel)
        ' Columns are read by position from select *, so these indexes follow the prets table's
        ' column order. Rows(0) assumes the loan record exists.
        TxtPret1.Text = AfficheStr(rsRel.Tables(0).Rows(0).Item(2))
        TxtPret9.Text = AfficheStr(rsRel.Tables(0).Rows(0).Item(26))
        TxtPret3.Text = AfficheNum(4, rsRel.Tables(0).Rows(0).Item(10))
        TxtPret4.Text = AfficheStr(rsRel.Tables(0).Rows(0).Item(5))
        TxtPret5.Text = AfficheStr(rsRel.Tables(0).Rows(0).Item(6))
        TxtPret6.Text = AfficheDate(0, rsRel.Tables(0).Rows(0).Item(7))
        TxtPret7.Text = AfficheDate(0, rsRel.Tables(0).Rows(0).Item(8))
        TxtPret8.Text = AfficheDate(0, rsRel.Tables(0).Rows(0).Item(9))
        rsRel.Dispose()
        'Affiche relances
        Call AfficheRelances()
    End Sub

    Private Sub AfficheRelances()

        Dim rsMsg As DataSet
        Dim i As Integer

        ' Newest first, so tab 0 is the latest reminder and is the one selected below.
        Call OuvrirDataSet("select dateh from relances where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " order by dateh desc", rsMsg)
        If rsMsg.Tables(0).Rows.Count > 0 Then
            TabRelances.TabPages.Clear()
            TabRelances.Visible = True
            FraRelance.Visible = True
            For i = 0 To rsMsg.Tables(0).Rows.Count - 1
                TabRelances.TabPages.Add(AfficheDate(1, rsMsg.Tables(0).Rows(i).Item(0)))
            Next i
            TabRelances.SelectedIndex = 0
            Call AfficheRelanceTab()
        Else
            ' With no reminders, the tabs and frame are hidden rather than cleared.
            TabRelances.Visible = False
            FraRelance.Visible = False
        End If
        rsMsg.Dispose()

    End Sub

    Private Sub TlbRelances_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TlbCdes_Button1.Click, _TlbCdes_Button3.Click, _TlbCdes_Button5.Click, _TlbCdes_Button7.Click
        Dim Index As Integer
        Dim CtlTlb As System.Windows.Forms.ToolStripItem
        Dim frmCreaRel As FrmCreaRelance
        Dim rsRel As DataSet

        CtlTlb = DirectCast(sender, System.Windows.Forms.ToolStripItem)
        ' Separators take the odd toolbar positions, so the buttons sit at 0, 2, 4 and 6. Adding
        ' or reordering toolbar items shifts these cases.
        Index = CtlTlb.Owner.Items.IndexOf(CtlTlb)
        Select Case Index
            Case 0 'Nouvelle
                If vgEmailUtil <> "" Then
                    ' vgActionPret tells FrmCreaRelance which mode to open in: 0 new, 1 modify, 2
                    ' answer.
                    vgActionPret = 0
                    ' Preset to True before the dialog opens. The value left after ShowDialog
                    ' decides whether the tabs are reloaded.
                    RetourValide = True
                    frmCreaRel = New FrmCreaRelance
                    frmCreaRel.ShowDialog()
                    'Affiche relances si reponse valide
                    If RetourValide Then AfficheRelances()
                Else
                    Obj_Res_SYP.Message(579, "")  'Vous ne pouvez pas creer de relances car vous n avez aucun email associe
                End If
            Case 2 'Modif
                If TabRelances.TabCount > 0 Then
                    vgActionPret = 1
                    frmCreaRel = New FrmCreaRelance
                    'Recupere etat
                    Call OuvrirDataSet("select etatrel from relances where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) _
                    & " and dateh=" & FcDate(2, TabRelances.SelectedTab.Text), rsRel)
                    ' Assumes the selected tab's row still exists. An answered reminder (etatrel =
                    ' 1) still opens, but with the reply frame and CmdVa0 disabled.
                    If rsRel.Tables(0).Rows(0).Item(0) = 1 Then
                        Obj_Res_SYP.Message(577, "")  'Vous ne pouvez modifier cette relance car elle a deja repondue
                        frmCreaRel.FraReponse.Enabled = False
                        frmCreaRel.CmdVa0.Enabled = False
                    End If
                    rsRel.Dispose()
                    ' The tab caption is the only key back to the reminder row. AfficheDate(1,
                    ' ...) must round-trip through FcDate(2, ...) for the lookup to match dateh.
                    frmCreaRel.TxtRel6.Text = TabRelances.SelectedTab.Text
                    frmCreaRel.ShowDialog()
                    'Affiche relances si reponse valide
                    If RetourValide Then
                        Call AfficheRelances()
                    End If
                Else
                    Beep()
                End If
            Case 4 'Repondre : on ne peut pas repondre si on est pas connecte  car il faut etre connecte pour recupere le nom d utillisateur
                If vgEmailUtil <> "" Then
                    If TabRelances.TabCount > 0 Then
                        vgActionPret = 2
                        frmCreaRel = New FrmCreaRelance
                        frmCreaRel.TxtRel6.Text = TabRelances.SelectedTab.Text
                        frmCreaRel.ShowDialog()
                        'Affiche relances si reponse valide
                        If RetourValide Then
                            Call AfficheRelances()
                        End If
                    Else
                        Beep()
                    End If
                Else
                    Obj_Res_SYP.Message(579, "")  'Vous ne pouvez pas creer de message de reponse car vous n avez aucun email associe
                End If
            Case 6 'Fermer
                Me.Close()
        End Select
    End Sub

    Private Sub AfficheRelanceTab()
        Dim rs As DataSet

        ' Any failure here, such as no selected tab or no matching row, clears the reminder fields.
        On Error GoTo FinA
        Call OuvrirDataSet("select * from relances where num_pr=" & FcStr(vgNumPret) & " and id_elem=" _
              & FcStr(vgIdElem) & " and dateh=" & FcDate(2, TabRelances.SelectedTab.Text), rs)
        ' Positional columns of relances as well.
        TxtRel1.Text = AfficheStr(rs.Tables(0).Rows(0).Item(11))
        TxtRel2.Text = AfficheStr(rs.Tables(0).Rows(0).Item(8))
        TxtRel3.Text = AfficheStr(rs.Tables(0).Rows(0).Item(10))
        TxtRel5.Text = AfficheStr(rs.Tables(0).Rows(0).Item(12))
        rs.Dispose()
        Exit Sub
FinA:
        TxtRel1.Text = ""
        TxtRel2.Text = ""
        TxtRel3.Text = ""
        TxtRel5.Text = ""
    End Sub

    Private Sub TabRelances_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabRelances.SelectedIndexChanged
        Call AfficheRelanceTab()
    End Sub
End Class
