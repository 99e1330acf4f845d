' Lets an administrator cancel edits on the current settings panel, follow list selections and
' switch the mail-sending options shown. CmdVA1 branches on NumFrameVisible. Some panels get their
' text boxes refilled from stored values or cleared. Others are locked again and the toolbar and
' list are re-enabled before the fields reload from the selection. The list selection handlers and
' radio buttons use the same refresh routines (MajChampsCB, MajChampsUtil, AfficheMethodeMess), so
' editing and browsing show the same data.
Partial Friend Class FrmAdmin_Sypret
  Inherits System.Windows.Forms.Form

#Region "Déclarations des variables propres au formulaire"

#End Region
#Region "Code associé aux contrôles du formulaire"


  Private Sub CmdVA1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA1.Click

    ' Only values 0, 2, 3, 4, 6 and 7 have a case, so for any other NumFrameVisible the click
    ' changes nothing.
    Select Case NumFrameVisible
      Case 0 'Base de données sélectionnée
        TxtBdd0.Text = NomBaseDeDonnees
        ' The server, user and password boxes are refilled only when TypeBaseDeDonnees is 1 or 2;
        ' for other types they keep whatever they hold.
        If TypeBaseDeDonnees = 1 Or TypeBaseDeDonnees = 2 Then
          TxtBdd1.Text = NomServeur
          TxtBdd2.Text = NomUser
          TxtBdd3.Text = PasswordUser
        End If
      Case 2 'Purger  la BDD
        TxtPurge2.Text = ""
        TxtPurge3.Text = ""
        ChkPurge0.CheckState = System.Windows.Forms.CheckState.Unchecked
        ChkPurge1.CheckState = System.Windows.Forms.CheckState.Unchecked
      Case 3 'Méthode d'envoi des messages et paramètres de la messagerie
        AffichageMethMess()
      Case 4 'Utilisateurs
        'affichage de la fiche utilisateur
        FraUtil.Enabled = False
        ' Hiding both buttons and re-enabling the toolbar and list takes the panel from edit mode
        ' back to browsing.
        CmdVA0.Visible = False
        CmdVA1.Visible = False
        TlbPrincipale.Enabled = True
        LstvUtil.Enabled = True
        TlbUtil.Visible = True
        MajChampsUtil()

      Case 6
        FraCB0.Enabled = False
        FraCB1.Enabled = False
        CmdVA0.Visible = False
        CmdVA1.Visible = False
        TlbPrincipale.Enabled = True
        LstvCB.Enabled = True
        TlbCB.Visible = True
        ' MajChampsCB runs only after the first item is focused; an empty list calls EffaceCB
        ' instead.
        If LstvCB.Items.Count() > 0 Then
          LstvCB.FocusedItem = LstvCB.Items(0)
          MajChampsCB()
        Else
          EffaceCB()
        End If

      Case 7
        FraModImp.Enabled = False
        CmdVA0.Visible = False
        CmdVA1.Visible = False
        TlbPrincipale.Enabled = True
        TrvModImp.Enabled = True
        TlbModeles.Visible = True
        MajChampsModImp()

    End Select

  End Sub

  Private Sub LstvCB_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles LstvCB.ItemSelectionChanged
    ' ItemSelectionChanged fires for the item losing selection too; testing IsSelected refreshes
    ' the fields once, for the new item.
    If e.IsSelected Then MajChampsCB()
  End Sub

  Private Sub LstvUtil_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs) Handles LstvUtil.ItemSelectionChanged
    If e.IsSelected Then MajChampsUtil()
  End Sub

#End Region

#Region "Code associé aux procédures evènementielles du formulaire"

#Region "FraMessagerie"
	
#End Region

#Region "Code associé aux contrôles du formulaire"

  ''' <summary>
  ''' All four radio buttons share this handler and recompute visibility from their checked states.
  ''' </summary>
  Private Sub RdbMethMess_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdbMethMess0.Click, RdbMethMess1.Click, RdbMethMess2.Click, RdbMethMess3.Click
    AfficheMethodeMess()
  End Sub

  Private Sub AfficheMethodeMess()
    'Affichage de la méthode d'envoi des messages
    If RdbMethMess0.Checked = True Then
      'aucune méthode d'envoi de message n'est choisie 
      FraMethMess1.Visible = False
      FraMethMess0.Visible = True
    Else
      FraMethMess0.Visible = False
      FraMethMess1.Visible = True
      ' RdbMethMess1 shows frame 1 without the fourth email field, and RdbMethMess2 shows it with
      ' that field.
      If RdbMethMess1.Checked = True Then
        'Client Outlook sélectionné
        LblEmail4.Visible = False
        TxtEmail4.Visible = False
      Else
        If RdbMethMess2.Checked = True Then
          'EnvoMail sélcetionné
          LblEmail4.Visible = True
          TxtEmail4.Visible = True
        Else
          ' With none of the first three checked, both frames end hidden.
          FraMethMess0.Visible = False
          FraMethMess1.Visible = False
        End If
      End If
    End If
  End Sub

#End Region

#Region "Procedures evenementielles des boutons"

  Private Sub CmdXML_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdXML.Click
    ' A form shown with ShowDialog is not disposed on close, so Using disposes it when the dialog
    ' returns.
    Using temp As New FrmTransfertXML
      temp.ShowDialog()
    End Using
  End Sub



#End Region
#End Region

End Class
