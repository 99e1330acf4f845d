''' <summary>
''' Builds a dialog for entering a repair line for the part vgIdPiece and the third party vgIdTiers.
''' Prechargement must run before the dialog is shown: it fills the captions, the state list and the
''' part description, and it sets bDejaDansCatalog through LireInfoCatalogue. CmdNS_Click fills the
''' serial-number fields and the state from a FrmChoixUniques selection. CmdVa0_Click checks the
''' entries, adds a catalogues row when the pair had none, and closes with RetourValide True; CmdVA1
''' closes with it False.
''' </summary>
Friend Class FrmLigneRepa
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Set only by Prechargement; if Prechargement never ran it stays False and validation inserts
    ''' a catalogues row.
    ''' </summary>
    Dim bDejaDansCatalog As Boolean

    Private Sub CboEtat_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CboEtat.SelectedIndexChanged

        ' The second entry opens FrmDElem; afterwards the list is refilled and the entry named by
        ' vgDernValCrea is selected, or the first entry when vgDernValCrea is empty.
        If Me.CboEtat.SelectedIndex = 1 Then
            NumDElem = 0
            Dim frm As New FrmDElem
            frm.ShowDialog()
            RemplirCbo("etats", "id_etat", "", Me.CboEtat, True, False, True)
            If vgDernValCrea = "" Then
                Me.CboEtat.SelectedIndex = 0
            Else
                Me.CboEtat.SelectedItem = vgDernValCrea
            End If
        End If

    End Sub

    Public Sub Prechargement()

        Dim RdoTmp As DataSet

        Obj_Res_SYP.InitBouton(Me.CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(Me.CmdVA1, 3, 0, 0)
        RemplirCbo("etats", "id_etat", "", Me.CboEtat, True, False, True)
        Me.CboEtat.SelectedIndex = 0

        Me.LblPieces0.Text = strTabVocab(11)
        Me.LblPieces1.Text = LireChaine(29)
        Me.LblPieces2.Text = strTabVocab(12)
        Me.LblPieces3.Text = strTabVocab(13)
        Me.LblPieces4.Text = LireChaine(247)
        Me.LblPieces5.Text = LireChaine(314)
        Me.LblPieces6.Text = LireChaine(128)
        ' A nonzero vgiNatureEntretien swaps the title and one label, and hides the serial-number
        ' picker button.
        If vgiNatureEntretien = 0 Then
            Me.Text = LireChaine(327)
            Me.LblPieces7.Text = LireChaine(32)
        Else
            Me.Text = LireChaine(662)
            Me.LblPieces7.Text = LireChaine(660)
            Me.CmdNS.Visible = False
        End If

        Me.LblPieces8.Text = LireChaine(1)
        Me.LblPieces9.Text = LireChaine(622)

        Me.TxtPieces0.Text = vgIdPiece
        ' vgIdPiece must name an existing part, since Rows(0) is read without checking the row
        ' count.
        OuvrirDataSet("select des_piece from pieces where id_piece =" & FcStr(vgIdPiece), RdoTmp)
        Me.TxtPieces1.Text = RdoTmp.Tables(0).Rows(0).Item(0)
        RdoTmp.Dispose()

        ' Starting at 0 satisfies the IsNumeric check on validation, and 0 is then the value
        ' inserted into catalogues.
        Me.TxtPieces8.Text = 0
        bDejaDansCatalog = LireInfoCatalogue()


    End Sub

    ''' <summary>
    ''' Returns whether a catalogues row exists for this part and third party; when one does, it
    ''' presets the date field to today plus delai days (delai 5 gives today + 5), or to today when
    ''' delai is null, and leaves the field alone otherwise.
    ''' </summary>
    Private Function LireInfoCatalogue() As Boolean

        Dim rdoTmp As DataSet


        OuvrirDataSet("select delai from catalogues where id_piece=" & FcStr(vgIdPiece) & " and id_tiers=" & FcStr(vgIdTiers), rdoTmp)

        If rdoTmp.Tables(0).Rows.Count > 0 Then

            If IsDBNull(rdoTmp.Tables(0).Rows(0).Item(0)) Then

                Me.TxtPieces6.Text = AfficheDate(0, Today)

            Else

                Me.TxtPieces6.Text = AfficheDate(0, DateAdd(Microsoft.VisualBasic.DateInterval.Day, rdoTmp.Tables(0).Rows(0).Item(0), Today))


            End If

            LireInfoCatalogue = True

        Else
            LireInfoCatalogue = False
        End If


        rdoTmp.Dispose()

    End Function

    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click

        ' Or evaluates all three tests; any single failure shows message 26 and keeps the dialog
        ' open.
        If Me.TxtPieces2.Text = "" Or Not IsDate(Me.TxtPieces6.Text) Or Not IsNumeric(Me.TxtPieces8.Text) Then
            Beep()
            Obj_Res_SYP.Message(26, "")
            Exit Sub
        End If

        If Not bDejaDansCatalog Then
            ' The values are positional, so they must follow the catalogues column order; only the
            ' third comes from the form.
            ExecuteSQL("insert into catalogues values(" & FcStr(vgIdTiers) & "," & FcStr(vgIdPiece) & "," & FcNum(Me.TxtPieces8.Text) & ",0," & FcStr(vgDevise) & ",0,null,1,1,0,'',0)")
        End If

        ' Ended by DialogResult, not disposed, so the caller can still read the fields and
        ' RetourValide after ShowDialog (a modal window only hidden leaves the others disabled under
        ' Mono).
        RetourValide = True
        Me.DialogResult = DialogResult.OK

    End Sub

    ''' <summary>
    ''' The date field's text, double-click and leave behaviour all go to shared date-field helpers.
    ''' </summary>
    Private Sub TxtPieces_TextChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles TxtPieces6.TextChanged

        ChangeChampDate(eventSender)

    End Sub

    Private Sub TxtPieces_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles TxtPieces6.DoubleClick

        DoubleClicChampDate(eventSender)

    End Sub

    Private Sub TxtPieces_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles TxtPieces6.Leave

        QuitteChampDate(eventSender)

    End Sub

    Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click

        RetourValide = False
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub CmdNS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNS.Click

        Dim frmNS As FrmChoixUniques
        ' These globals are set before frmNS.Prechargement is called; the return date falls back
        ' to today when the date field is not a valid date.
        vgQteUniques = 1
        frmNS = New FrmChoixUniques

        vgEtatUniquesChoisis = 1
        vgControleDateMvtUnique = 2
        If IsDate(Me.TxtPieces6.Text) Then
            vgDateRetMvt = CDate(Me.TxtPieces6.Text)
        Else
            vgDateRetMvt = Today
        End If

        frmNS.Prechargement()
        frmNS.ShowDialog()

        Dim rdoTmp As DataSet

        If RetourValide Then

            Dim i As Int16 = 1
            ' Starts at row 1 and stops at the first row checked in column 0; the scan has no
            ' upper bound, so a checked row must exist.
            Do While frmNS.C1FGUniques.Item(i, 0) <> True
                i = i + 1
            Loop

            Me.TxtPieces2.Text = frmNS.C1FGUniques.Item(i, 1)
            Me.TxtPieces3.Text = frmNS.C1FGUniques.Item(i, 2)

            ' A serial already on a lignes_repa row with etat 0 is refused with message 336 and
            ' the fields are cleared.
            OuvrirDataSet("select id_repa from lignes_repa " & _
                        "where etat=0 and id_piece=" & FcStr(vgIdPiece) & " " & _
                        "and numserie=" & FcStr(Me.TxtPieces2.Text), rdoTmp)

            If rdoTmp.Tables(0).Rows.Count = 0 Then

                rdoTmp.Dispose()

                OuvrirDataSet("select id_etat from uniques " & _
                                "where id_piece=" & FcStr(vgIdPiece) & " " & _
                                "and num_serie=" & FcStr(Me.TxtPieces2.Text), rdoTmp)

                ' A null state selects the first entry; otherwise the id_etat value is written
                ' into the combo text.
                If IsDBNull(rdoTmp.Tables(0).Rows(0).Item(0)) Then
                    Me.CboEtat.SelectedIndex = 0
                Else
                    Me.CboEtat.Text = rdoTmp.Tables(0).Rows(0).Item(0)
                End If

            Else
                Obj_Res_SYP.Message(336, "")
                Me.TxtPieces2.Text = ""
                Me.TxtPieces3.Text = ""
            End If
            rdoTmp.Dispose()

        End If

        ' The picker is disposed only after its grid has been read.
        frmNS.Dispose()

    End Sub


End Class
