' Collects one delivery or repair line through a modal dialog: two state combos that can open
' FrmDElem to create a state, a location picked in FrmDArboElem, a date, a number and, depending
' on vgiNatureEntretien, a verification date. Prechargement must run before the form is shown,
' because it sets the captions and fills both combos. OK and cancel report through the shared
' RetourValide flag and DialogResult, so the caller can still read the fields afterwards.
Option Strict Off
Option Explicit On

Friend Class FrmLivrLigneRepa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index 1 is the create-new entry. After FrmDElem closes, the list is refilled and the
    ''' selection moves to vgDernValCrea, or back to index 0 when nothing was created. That change
    ''' fires this handler again, but it no longer reopens the dialog.
    ''' </summary>
    Private Sub CboEtat_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CboEtatAvant.SelectedIndexChanged
        'Si on clique sur créer nouveau
        If CboEtatAvant.SelectedIndex = 1 Then
            'Il faut créer un nouveau type d'élément
            NumDElem = 0
            Dim NewFrmElement As New FrmDElem
            NewFrmElement.ShowDialog()
            NewFrmElement.Dispose()
            RemplirCbo("etats", "id_etat", "", CboEtatAvant, True, False, True)
            If vgDernValCrea = "" Then
                CboEtatAvant.SelectedIndex = 0
            Else
                CboEtatAvant.SelectedItem = vgDernValCrea
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the before-state combo, for the after-state list.
    ''' </summary>
    Private Sub CboEtatApres_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CboEtatApres.SelectedIndexChanged
        'Si on clique sur créer nouveau
        If CboEtatApres.SelectedIndex = 1 Then
            'Il faut créer un nouveau type d'élément
            NumDElem = 0
            Dim NewFrmElement As New FrmDElem
            NewFrmElement.ShowDialog()
            NewFrmElement.Dispose()
            RemplirCbo("etats", "id_etat", "", CboEtatApres, True, False, True)
            If vgDernValCrea = "" Then
                CboEtatApres.SelectedIndex = 0
            Else
                CboEtatApres.SelectedItem = vgDernValCrea
            End If
        End If
    End Sub

    Public Sub Prechargement()
        Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
        ' Value 0 hides the verification date, and any other value shows it. CmdVa0 only requires
        ' that date when the value is 1.
        If vgiNatureEntretien = 0 Then
            Me.Text = LireChaine(363)
            LblPieces7.Text = LireChaine(365)
            LblVerif.Visible = False
            TxtVerif.Visible = False
        Else
            Me.Text = LireChaine(671)
            LblPieces7.Text = LireChaine(666)
            LblVerif.Text = LireChaine(876)
        End If
        'Remplir les combos
        RemplirCbo("etats", "id_etat", "", CboEtatAvant, True, False, True)
        RemplirCbo("etats", "id_etat", "", CboEtatApres, True, False, True)
        ' Starting at index 0 keeps the handlers from opening the create dialog while the form
        ' loads.
        CboEtatAvant.SelectedIndex = 0
        CboEtatApres.SelectedIndex = 0

        LblPieces0.Text = strTabVocab(11)
        LblPieces1.Text = LireChaine(29)
        LblPieces2.Text = strTabVocab(12)
        LblPieces3.Text = strTabVocab(13)

        LblPieces4.Text = LireChaine(669)
        LblPieces5.Text = LireChaine(670)
        LblPieces6.Text = LireChaine(180)
        LblPieces8.Text = LireChaine(184)
        LblPieces9.Text = LireChaine(622)

        RdbPiece0.Text = LireChaine(129)
        RdbPiece1.Text = LireChaine(516)
    End Sub

    Private Sub CmdMag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdMag.Click
        ' SelectGroupe and NumDElem are set as shared state before the picker opens. Its chosen
        ' labels are copied only when RetourValide is true, and the picker is disposed only after
        ' they are read.
        SelectGroupe = False
        NumDElem = 10
        Dim NewDArbo As New FrmDArboElem
        NewDArbo.ShowDialog()
        If RetourValide Then
            TxtMag0.Text = NewDArbo.LblChoix0.Text
            TxtMag1.Text = NewDArbo.LblChoix1.Text
        Else
            TxtMag0.Text = ""
            TxtMag1.Text = ""
        End If
        NewDArbo.Dispose()
    End Sub

    Private Sub RdbPiece0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbPiece0.Click

        ' Under Option Strict Off, sender is late bound. RdbPiece0 hides the location button and
        ' RdbPiece1 shows it again.
        If sender.Checked Then CmdMag.Visible = False
    End Sub

    Private Sub RdbPiece1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdbPiece1.Click

        If sender.Checked Then CmdMag.Visible = True
    End Sub

    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
        ' Or and And evaluate every operand. For example, a TxtPieces8 of "abc" fails IsNumeric,
        ' so the user hears a beep, gets message 26, and the dialog stays open. A location is only
        ' demanded while FraRange is visible.
        If Not IsDate(TxtPieces6.Text) _
                Or Not IsNumeric(TxtPieces8.Text) _
                Or (FraRange.Visible _
                And TxtMag1.Text = "") _
                Or (vgiNatureEntretien = 1 _
                And Not IsDate(TxtVerif.Text)) Then
            Beep()
            Obj_Res_SYP.Message(26, "")
        Else
            RetourValide = True
            ' Ended by DialogResult, not disposed, so the caller can still read the fields and
            ' RetourValide after ShowDialog returns (a modal window only hidden leaves the others
            ' disabled under Mono).
            DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' TxtPieces6 is the only box wired to these date helpers, and each helper receives the box
    ''' itself.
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

    Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
        ' RetourValide is shared, so it is cleared here in case the location picker left it true.
        RetourValide = False
        ' Ended the same way, so the caller's form object stays usable on cancel.
        DialogResult = DialogResult.Cancel
    End Sub
End Class
