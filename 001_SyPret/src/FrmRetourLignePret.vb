' Dialog for recording the return of a loaned line. Prechargement sets localized captions, loads
' both state lists from the "etats" table and sets the date to today. Picking index 1 in either
' state list opens FrmDElem and then reloads that list. The zone option shows a picker whose
' FrmDArboElem result fills TxtMag0 and TxtMag1. Closing sets the shared RetourValide flag: True
' with OK after validation, False with Cancel.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class FrmRetourLignePret
       Inherits System.Windows.Forms.Form

#Region "variables privés"
       Private bg As Boolean
#End Region


       Private Sub CboEtat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CboEtatAvant.SelectedIndexChanged
           ' Index 1 opens FrmDElem with NumDElem 0, and the list is then refilled so any new
           ' state can be selected.
           If CboEtatAvant.SelectedIndex = 1 Then
               NumDElem = 0
               Dim Frm As New FrmDElem
               Frm.ShowDialog()
               Call RemplirCbo("etats", "id_etat", "",
                               CboEtatAvant, True, False, True)
               ' With an empty vgDernValCrea the list goes back to index 0, so index 1 does not
               ' stay selected.
               If vgDernValCrea = "" Then
                   CboEtatAvant.SelectedIndex = 0
               Else
                   CboEtatAvant.SelectedItem = vgDernValCrea
               End If
           End If
       End Sub

       ''' <summary>
       ''' Same flow as the before-state list, but applied to the after-state list.
       ''' </summary>
       Private Sub CboEtatApres_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CboEtatApres.SelectedIndexChanged
           If CboEtatApres.SelectedIndex = 1 Then
               NumDElem = 0
               Dim Frm As New FrmDElem
               Frm.ShowDialog()
               Call RemplirCbo("etats", "id_etat", "",
                               CboEtatApres, True, False, True)
               If vgDernValCrea = "" Then
                   CboEtatApres.SelectedIndex = 0
               Else
                   CboEtatApres.SelectedItem = vgDernValCrea
               End If
           End If
       End Sub

       Sub Prechargement()
           Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0) 'VA 
           Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0) 'ANNULER

           Me.Text = LireChaine(542)
           Call RemplirCbo("etats", "id_etat", "",
                          CboEtatAvant, True, False, True)
           Call RemplirCbo("etats", "id_etat", "",
               CboEtatApres, True, False, True)

           ' Index 0 is a safe default here, because only index 1 opens the dialog.
           CboEtatAvant.SelectedIndex = 0
           CboEtatApres.SelectedIndex = 0

           LblPieces0.Text = strTabVocab(11) 'REF
           LblPieces1.Text = LireChaine(29) 'DESIGNATION
           LblPieces2.Text = strTabVocab(12) 'N° de série
           LblPieces3.Text = strTabVocab(13) 'Configuration
           LblPieces4.Text = LireChaine(669) 'ANCIEN ETAT
           LblPieces5.Text = LireChaine(670) 'NOUVEAU ETAT
           LblPieces6.Text = LireChaine(180) 'DATE
           LblPieces7.Text = LireChaine(394) 'MOTIF
           LblPieces8.Text = LireChaine(388) 'MEMO

           ' The date field starts at today's date, formatted by AfficheDate in mode 0.
           TxtPieces6.Text = AfficheDate(0, VB.DateAndTime.Today)
           RdbPiece0.Text = LireChaine(129) 'MAGASIN
           RdbPiece1.Text = LireChaine(516) 'ZONE
       End Sub

       Private Sub CmdMag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdMag.Click
           ' SelectGroupe and NumDElem 10 must be set before FrmDArboElem opens. On cancel both
           ' boxes are cleared, so no old store or zone is kept.
           SelectGroupe = False
           NumDElem = 10 'MAGASIN ZONE
           Dim Frm As New FrmDArboElem
           Frm.ShowDialog()
           If RetourValide Then
               TxtMag0.Text = Frm.LblChoix0.Text
               TxtMag1.Text = Frm.LblChoix1.Text
           Else
               TxtMag0.Text = ""
               TxtMag1.Text = ""
           End If
           ' The labels are read before Dispose, since ShowDialog alone does not release the form.
           Frm.Dispose()
       End Sub

       Private Sub RdbPiece0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbPiece0.Click
           ' Checked is resolved at run time through late binding, which Option Strict Off allows.
           If sender.Checked Then CmdMag.Visible = False
       End Sub

       Private Sub RdbPiece1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbPiece1.Click
           If sender.Checked Then CmdMag.Visible = True
       End Sub

       Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
           ' And binds tighter than Or, so this reads: invalid date, or a visible non-numeric
           ' TxtPieces8, or a visible FraRange with an empty TxtMag1. For example, a date of
           ' "31/02" shows message 26 and the dialog stays open.
           If Not IsDate(TxtPieces6.Text) Or Not IsNumeric(TxtPieces8.Text) And TxtPieces8.Visible Or (FraRange.Visible And TxtMag1.Text = "") Then
               Beep()
               Obj_Res_SYP.Message(26, "")
               Exit Sub
           End If
           ' The caller reads RetourValide after the dialog closes.
           RetourValide = True
           Me.DialogResult = DialogResult.OK
       End Sub

       ''' <summary>
       ''' The three date field events pass the text box to shared date-field helpers.
       ''' </summary>
       Private Sub TxtPieces_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces6.TextChanged
           ChangeChampDate(eventSender)
       End Sub

       Private Sub TxtPieces_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces6.DoubleClick
           DoubleClicChampDate(eventSender)
       End Sub

       Private Sub TxtPieces_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces6.Leave
           QuitteChampDate(eventSender)
       End Sub

       Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
           RetourValide = False
           Me.DialogResult = DialogResult.Cancel
       End Sub
   End Class
