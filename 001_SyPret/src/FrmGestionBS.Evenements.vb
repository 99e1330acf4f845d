' Handles events on a loan form. Changes to the date boxes or to the two combo boxes reload the
' loan list in C1FGPrets. Clicking or pressing a key on a loan row refills its lines and, when
' signatures are on, shows the loan's signature. A right-click on either grid copies that row's
' identifiers and the grid into shared variables, then switches the form's context menu so the
' menu's handlers can read them. Column 0 of C1FGPrets holds a Boolean selection flag.
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb

Partial Friend Class FrmGestionBS
    Inherits System.Windows.Forms.Form

    Private Sub TxtDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.TextChanged, TxtDate1.TextChanged
        Call ChangeChampDate(eventSender)
    End Sub

    Private Sub TxtDate_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.DoubleClick, TxtDate1.DoubleClick
        Call DoubleClicPlageDate(TxtDate0, TxtDate1)
        C1FGPrets.Select()
    End Sub

    Private Sub TxtDate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.Leave, TxtDate1.Leave
        Call QuitteChampDate(eventSender)
        ' The list is reloaded only after QuitteChampDate has handled the box being left, so the
        ' reload uses the finished date.
        Call AfficheListePrets()
    End Sub

    Private Sub FrmGestionBS_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Clicks CmdLigne as soon as the form first appears, so its handler runs before any user
        ' action.
        CmdLigne.PerformClick()
    End Sub

    Private Sub C1FGLignes_DoubleClick(sender As Object, e As EventArgs) Handles C1FGLignes.DoubleClick
        If TlbFonctions.Visible Then _TlbFonctions_Button1.PerformClick()
    End Sub

    Private Sub C1FGLignes_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FGLignes.MouseDown
        ' Row 0 is the header, so only a data row sets the shared piece id, which is taken from
        ' column 1.
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGLignes.Row > 0 Then
            vgIdPiece_Info = C1FGLignes(C1FGLignes.Row, 1)
            vgC1FGPrGrid = C1FGLignes
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece     ' je bascule sur le menu contextuel
        End If
    End Sub


    Private Sub C1FGPrets_Click(sender As Object, e As EventArgs) Handles C1FGPrets.Click
        If bLignesVisible And C1FGPrets.Row > 0 Then RemplirLignesPret()
        If vgSignatures = 1 Then AfficheLaSignature()
    End Sub

    Private Sub C1FGPrets_DoubleClick(sender As Object, e As EventArgs) Handles C1FGPrets.DoubleClick
        If C1FGPrets.MouseCol = 0 Then
            ' Double-clicking the column 0 header inverts every row, so flags True, False, True
            ' become False, True, False.
            If C1FGPrets.MouseRow = 0 Then
                Dim i As Short
                For i = 1 To C1FGPrets.Rows.Count - 1
                    C1FGPrets(i, 0) = Not (C1FGPrets(i, 0))
                Next i
            Else
                C1FGPrets(C1FGPrets.Row, 0) = Not (C1FGPrets(C1FGPrets.Row, 0))
            End If
        Else
            C1FGPrets(C1FGPrets.Row, 0) = Not (C1FGPrets(C1FGPrets.Row, 0))
        End If
    End Sub

    Private Sub AfficheLaSignature()
        ' Needs a selected data row and toolbar button 22 checked. A disposed signature form is
        ' rebuilt before reuse. Column 4 supplies the loan number.
        If C1FGPrets.Row > 0 Then
            If TlbPrets_Button22.Checked Then
                If vFrmSignature.IsDisposed Then vFrmSignature = New FrmAfficheSignature
                vgNumPret = C1FGPrets(C1FGPrets.Row, 4)
                vFrmSignature.AfficheSignPret(vgNumPret)
                vFrmSignature.Show()
            End If
        End If
    End Sub

    Private Sub C1FGPrets_KeyUp(sender As Object, e As KeyEventArgs) Handles C1FGPrets.KeyUp
        If bLignesVisible And C1FGPrets.Row > 0 Then RemplirLignesPret()
        If vgSignatures = 1 Then AfficheLaSignature()
    End Sub

    Private Sub C1FGPrets_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FGPrets.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGPrets.Row > 0 Then
            ' The menu reads the element id from column 12 and the loan number from column 4.
            vgIdElem_Info = C1FGPrets(C1FGPrets.Row, 12)
            vgPret_Info = C1FGPrets(C1FGPrets.Row, 4)
            vgC1FGPrGrid = C1FGPrets
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuBS     ' je bascule sur le menu contextuel
        End If
        ' A left click on column 0 of a data row flips only that row's flag.
        If e.Button = Windows.Forms.MouseButtons.Left And C1FGPrets.Row > 0 And C1FGPrets.Col = 0 Then
            If C1FGPrets(C1FGPrets.Row, 0) = True Then
                C1FGPrets(C1FGPrets.Row, 0) = False
            Else
                C1FGPrets(C1FGPrets.Row, 0) = True
            End If
        End If
    End Sub

    Private Sub C1Cbo_Affaires_Close(sender As Object, e As EventArgs) Handles C1Cbo_Affaires.Close
        ' Moving focus to the grid raises this combo's LostFocus, which reloads the list.
        C1FGPrets.Focus()
    End Sub

    Private Sub C1Cbo_Affaires_LostFocus(sender As Object, e As EventArgs) Handles C1Cbo_Affaires.LostFocus
        AfficheListePrets()
    End Sub

    Private Sub C1Cbo_Dem_Close(sender As Object, e As EventArgs) Handles C1Cbo_Dem.Close
        C1FGPrets.Focus()
    End Sub

    Private Sub C1Cbo_Dem_LostFocus(sender As Object, e As EventArgs) Handles C1Cbo_Dem.LostFocus
        AfficheListePrets()
    End Sub

End Class
