' Recomputes the billed amount of one loan element from its lines, and opens the address-creation
' dialog for a selected loan line. MiseAJourCouts stores each line's day count, then writes the
' summed cost into the loan record. The toolbar handler requires a selected loan row in a state
' below 3 and a selected line row. It copies grid cells into shared variables and the dialog's
' fields, shows the dialog modally, then refills the lines grid.
Partial Friend Class FrmGestionBS
    Inherits System.Windows.Forms.Form

    Private Sub MiseAJourCouts(ByVal strElem As String, ByVal strNumPret As String)
        '---Correction multiplication par Nb temps pour chaque ligne
        Dim dtrQS As DataSet
        Dim fltMontant As Single
        Dim shtTEP As Short

        ' The loop reads columns by position, so this select order matters: 0 line number, 1 start
        ' date, 2 return date, 3 cost, 4 quantity.
        OuvrirDataSet("select nl_pr,dd_pr_reel,dr_pr_reel,cout,qs_pr from lignes_prets where num_pr=" & FcStr(strNumPret) & " and id_elem=" & FcStr(strElem), dtrQS)
        Try
            fltMontant = 0
            For i As Integer = 0 To dtrQS.Tables(0).Rows.Count - 1
                ' With no real return date, the line is counted up to today.
                If IsDBNull(dtrQS.Tables(0).Rows(i)(2)) Then
                    shtTEP = DateDiff(DateInterval.Day, CDate(dtrQS.Tables(0).Rows(i)(1)), Today)
                Else
                    shtTEP = DateDiff(DateInterval.Day, CDate(dtrQS.Tables(0).Rows(i)(1)), CDate(dtrQS.Tables(0).Rows(i)(2)))
                End If
                ' A start date later than today, or than the return date, gives a negative count,
                ' which is clamped so no line subtracts from the total.
                If shtTEP < 0 Then shtTEP = 0
                '---Init du nb de jours avec le nb. de TEP
                ExecuteSQL("update lignes_prets set pctrempret=" & shtTEP & " where num_pr=" & FcStr(strNumPret) & " and id_elem=" & FcStr(strElem) & " and nl_pr=" & dtrQS.Tables(0).Rows(i)(0))
                'Ajout
                If Not IsDBNull(dtrQS.Tables(0).Rows(i)(3)) And Not IsDBNull(dtrQS.Tables(0).Rows(i)(4)) Then
                    ' Example: 3 days × cost 2.5 × quantity 4 adds 30. A line with a null cost or
                    ' quantity still gets its day count written but adds nothing.
                    fltMontant += shtTEP * dtrQS.Tables(0).Rows(i)(3) * dtrQS.Tables(0).Rows(i)(4)
                End If
            Next i

            ' With no matching lines, the amount written is 0. Any failure above, including a day
            ' count too large for a Short, skips this update and shows message 914, while earlier
            ' per-line updates stay written.
            ExecuteSQL("update prets set mtfacture=" & FcNum(fltMontant) & " where num_pr=" & FcStr(strNumPret) & " and id_elem=" & FcStr(strElem))
        Catch
            Obj_Res_SYP.Message(914, "")
        End Try
        dtrQS.Dispose()
    End Sub

    Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click

        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        'Vérifie qu'on a bien une ligne de pret sélectionnée
        If C1FGPrets.Row > 0 Then
            'Vérifie qu'on ne facture plus ce BS
            If LireEtatPret(C1FGPrets(C1FGPrets.Row, 12), C1FGPrets(C1FGPrets.Row, 4)) < 3 Then
                'On peut créer une adresse si on a sélectionné une ligne de BS
                If C1FGLignes.Row > 0 Then
                    vgIdElem = C1FGPrets(C1FGPrets.Row, 12)
                    vgNumPret = C1FGPrets(C1FGPrets.Row, 4)
                    vgIdPiece = C1FGLignes(C1FGLignes.Row, 1)
                    vgNLPret = C1FGLignes(C1FGLignes.Row, 0)


                    Dim frmCrea As FrmCreaAdrBS = New FrmCreaAdrBS
                    'Affiche les infos dans la fenêtre de création
                    frmCrea.TxtAdrBS0.Text = vgNumPret
                    frmCrea.TxtAdrBS1.Text = vgIdElem
                    frmCrea.TxtAdrBS2.Text = vgIdPiece
                    frmCrea.TxtAdrBS3.Text = C1FGLignes(C1FGLignes.Row, 2)
                    frmCrea.TxtAdrBS4.Text = vgNLPret
                    frmCrea.TxtAdrBS5.Text = C1FGLignes(C1FGLignes.Row, 3)
                    'Pas de vérification doublon si matériaux indemne, on peut déjà préremplir le S/N
                    If VerifUnicite() = 1 Then
                        frmCrea.TxtAdrBS5.Enabled = False
                        frmCrea.strNS = C1FGLignes(C1FGLignes.Row, 7)
                    End If
                    frmCrea.TxtAdrBS6.Text = C1FGLignes(C1FGLignes.Row, 6)
                    frmCrea.TxtCout.Text = C1FGLignes(C1FGLignes.Row, 9)
                    frmCrea.TxtDateDepDem.Text = C1FGLignes(C1FGLignes.Row, 10)
                    frmCrea.TxtDateRetDem.Text = C1FGLignes(C1FGLignes.Row, 12)
                    frmCrea.TxtAdrBS7.Text = C1FGLignes(C1FGLignes.Row, 16)

                    ' A positive value in column 5 hides the dialog's toolbar. CSng throws if that
                    ' cell is not numeric.
                    If CSng(C1FGLignes(C1FGLignes.Row, 5)) > 0 Then frmCrea.TlbFonctions.Visible = False
                    frmCrea.ShowDialog()
                    frmCrea.Dispose()
                    ' Refilled after the dialog closes so the grid shows what it changed.
                    RemplirLignesPret()


                Else
                    Beep()
                End If
            Else
                Obj_Res_SYP.Message(396, "")
            End If
        Else
            Beep()
        End If
    End Sub

End Class
