' Handles the events of a line-editing form: it opens modal pickers (part search, store and
' address choice, unique-item choice, element creation) and copies what they return into the
' form's boxes and combos. The form and the pickers talk through shared variables: some are set
' before ShowDialog (vgParamMagAdr, vgIdPiece, vgQteUniques, vgEtatUniquesChoisis,
' vgControleDateMvtUnique, NumDElem), and others are read after it, but only when RetourValide is
' true. The date boxes share handlers that pass the sender to common date routines. Lookups run
' through OuvrirDataSet, with values wrapped by FcStr inside the SQL text.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Friend Class FrmEditionLigne
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After the part search, reads row 0 of pieces for vgIdPiece with no row-count check, so it
    ''' expects the picker to return an existing piece id.
    ''' </summary>
    Private Sub CmdPiece1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdPiece1.Click
        Dim rs As DataSet
        Dim FrmCherchePiece As New FrmCherchePiece
        FrmCherchePiece.ShowDialog()
        If RetourValide Then
            ' The select's column order must match the Item indexes 0 to 6 used below. Reordering
            ' the columns would put values in the wrong boxes.
            OuvrirDataSet("select cbarres,des_piece,qte_stock,defmag,defadr,ref_fab,champ_cb from pieces where id_piece=" & FcStr(vgIdPiece), rs)
            TxtTaches26.Text = vgIdPiece 'N° de pièce
            TxtTaches27.Text = AfficheStr(rs.Tables(0).Rows(0).Item(0)) 'Codebarre
            TxtTaches28.Text = rs.Tables(0).Rows(0).Item(1) 'Désignation 
            TxtTaches29.Text = AfficheNum(4, rs.Tables(0).Rows(0).Item(2)) 'quantite en stock
            TxtTaches30.Text = AfficheStr(rs.Tables(0).Rows(0).Item(3)) 'magasin par defaut
            TxtTaches31.Text = AfficheStr(rs.Tables(0).Rows(0).Item(4)) 'adresse par defaut
            TxtTaches32.Text = AfficheStr(rs.Tables(0).Rows(0).Item(5)) 'ref fab
            TxtTaches33.Text = AfficheStr(rs.Tables(0).Rows(0).Item(6)) 'champ cb
            rs.Dispose()
        End If
        FrmCherchePiece.Dispose()
    End Sub

    ''' <summary>
    ''' Mode 0 of the store and address picker. cmdRetour2 uses mode 1 for the same dialog.
    ''' vgIdMagasin and vgIdAdresse are copied only when the choice is confirmed.
    ''' </summary>
    Private Sub CmdMag3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdMag3.Click
        vgParamMagAdr = 0
        Dim FrmChoixAdrMag As New FrmChoixAdrMag
        FrmChoixAdrMag.ShowDialog()
        If RetourValide Then
            TxtPU2.Text = vgIdMagasin
            TxtPU3.Text = vgIdAdresse
        End If
    End Sub

    ''' <summary>
    ''' One handler serves six date boxes. eventSender tells ChangeChampDate which box changed.
    ''' </summary>
    Private Sub TxtDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTaches8.TextChanged, TxtPU4.TextChanged, TxtPU7.TextChanged, TxtPU8.TextChanged, TxtPU10.TextChanged, TxtPieces5.TextChanged
        ChangeChampDate(eventSender)
    End Sub

    ''' <summary>
    ''' After the shared double-click routine, focus moves to CmdVA0 and away from the date box.
    ''' </summary>
    Private Sub TxtDate_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTaches8.DoubleClick, TxtPU4.DoubleClick, TxtPU7.DoubleClick, TxtPU8.DoubleClick, TxtPU10.DoubleClick, TxtPieces5.DoubleClick
        DoubleClicChampDate(eventSender)
        CmdVA0.Focus()
    End Sub

    ''' <summary>
    ''' Only these two boxes use QuitteChampDate on Leave. The four other date boxes have their own
    ''' handlers below, which blank any text that is not a date.
    ''' </summary>
    Private Sub TxtDate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtTaches8.Leave, TxtPieces5.Leave
        QuitteChampDate(eventSender)
    End Sub

    ''' <summary>
    ''' For example, leaving TxtPU7 with "abc" fails IsDate, so the box is emptied.
    ''' </summary>
    Private Sub TxtPU7_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPU7.Leave
        If Not IsDate(TxtPU7.Text) Then TxtPU7.Text = ""
    End Sub

    Private Sub TxtPU8_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPU8.Leave
        If Not IsDate(TxtPU8.Text) Then TxtPU8.Text = ""
    End Sub

    Private Sub TxtPU4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPU4.Leave
        If Not IsDate(TxtPU4.Text) Then TxtPU4.Text = ""
    End Sub

    Private Sub TxtPU10_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPU10.Leave
        If Not IsDate(TxtPU10.Text) Then TxtPU10.Text = ""
    End Sub

    ''' <summary>
    ''' Picks one unique item (quantity 1, state 1) with an availability check against the departure
    ''' and return dates. Prechargement must run before ShowDialog so the grid is loaded when the
    ''' dialog opens.
    ''' </summary>
    Private Sub cmdUniques_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUniques.Click
        Dim i As Short
        vgIdPiece = TxtTaches5.Text
        vgQteUniques = 1
        Dim FrmChoixUniques As New FrmChoixUniques
        vgEtatUniquesChoisis = 1
        vgControleDateMvtUnique = 1 ' controle dans frmchoixuniques que le matos a été libéré jusqe la date de sortie
        ' An invalid date box is first reset to today's date, so the CDate just after it always
        ' gets parseable text.
        If Not IsDate(TxtTaches8.Text) Then TxtTaches8.Text = AfficheDate(0, Today)
        vgDateDepMvt = CDate(TxtTaches8.Text)
        If Not IsDate(TxtPieces5.Text) Then TxtPieces5.Text = AfficheDate(0, Today)
        vgDateRetMvt = CDate(TxtPieces5.Text)
        FrmChoixUniques.Prechargement()
        FrmChoixUniques.ShowDialog()
        If RetourValide Then
            'recup de la sup
            i = 1
            ' Scans grid rows from index 1 for the first row whose column 0 is True. Column 1
            ' gives the serial, and columns 3 and 4 give the store and address. The loop has no
            ' bound, so it relies on a confirmed dialog leaving one row checked.
            Do While FrmChoixUniques.C1FGUniques.Item(i, 0) <> True
                i = i + 1
            Loop
            TxtPieces6.Text = FrmChoixUniques.C1FGUniques.Item(i, 1)
            TxtMag4.Text = FrmChoixUniques.C1FGUniques.Item(i, 3)
            TxtMag5.Text = FrmChoixUniques.C1FGUniques.Item(i, 4)
        End If
        FrmChoixUniques.Dispose()
    End Sub

    ''' <summary>
    ''' Index 1 acts as a "create" entry. It opens FrmDElem in mode 0, then refills the combo and
    ''' selects the newly created value, or index 0 when vgDernValCrea is empty.
    ''' </summary>
    Private Sub CboEtats_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CboEtats.SelectedIndexChanged
        If CboEtats.SelectedIndex = 1 Then
            NumDElem = 0
            Dim FrmDElem As New FrmDElem
            FrmDElem.ShowDialog()
            RemplirCbo("etats", "id_etat", "", CboEtats, True, False, True)
            If vgDernValCrea = "" Then
                CboEtats.SelectedIndex = 0
            Else
                CboEtats.SelectedItem = vgDernValCrea
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mode 1 of the same picker. The result fills the return store and address boxes, not the
    ''' TxtPU boxes.
    ''' </summary>
    Private Sub cmdRetour2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRetour2.Click
        'retour a 99% donc pistage particulier on choisit l'adresse
        vgParamMagAdr = 1
        Dim FrmChoixAdrMag As New FrmChoixAdrMag
        FrmChoixAdrMag.ShowDialog()
        If RetourValide Then
            TxtRetour6.Text = vgIdMagasin
            TxtRetour7.Text = vgIdAdresse
        End If
    End Sub

    ''' <summary>
    ''' A positive index means a loan number was picked. Exactly one matching loan fills TxtRetour5
    ''' and strPret; zero or several matches clear both. Index 0 or none clears strPret only.
    ''' </summary>
    Private Sub C1CboRetour_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C1CboRetour.LostFocus
        Dim rs As DataSet
        If C1CboRetour.SelectedIndex > 0 Then
            OuvrirDataSet("select id_elem from prets where num_pr=" & FcStr(C1CboRetour.Text), rs)
            If rs.Tables(0).Rows.Count = 1 Then
                TxtRetour5.Text = rs.Tables(0).Rows(0).Item(0)
                strPret = C1CboRetour.Text
            Else
                TxtRetour5.Text = ""
                strPret = ""
            End If
            rs.Dispose()
        Else
            strPret = ""
        End If
    End Sub

    ''' <summary>
    ''' Picks a unique item in state 2 without the date availability check, so no departure or
    ''' return dates are set before Prechargement.
    ''' </summary>
    Private Sub cmdRetour1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRetour1.Click
        Dim i As Short
        vgIdPiece = TxtRetour1.Text
        vgQteUniques = 1
        Dim FrmChoixUniques As New FrmChoixUniques
        vgEtatUniquesChoisis = 2
        vgControleDateMvtUnique = 0 ' pas de controle de dispo
        FrmChoixUniques.Prechargement()
        FrmChoixUniques.ShowDialog()
        If RetourValide Then
            'recup de la sup
            i = 1
            Do While FrmChoixUniques.C1FGUniques.Item(i, 0) <> True
                i = i + 1
            Loop
            Dim rs As DataSet
            ' Only loan lines with etat at most 1 count. If several lines match, the first row is
            ' used.
            OuvrirDataSet("select num_pr,id_elem from lignes_prets where id_piece=" & FcStr(vgIdPiece) & " and numserie=" & FcStr(FrmChoixUniques.C1FGUniques.Item(i, 1)) & " and etat <=1", rs)
            If rs.Tables(0).Rows.Count = 0 Then
                ' No open loan line was found for that serial, so a message is shown and no box is
                ' filled.
                Obj_Res_SYP.Message(867, "")
            Else
                TxtRetour2.Text = FrmChoixUniques.C1FGUniques.Item(i, 1)
                C1CboRetour.Text = rs.Tables(0).Rows(0).Item(0)
                strPret = rs.Tables(0).Rows(0).Item(0)
                TxtRetour5.Text = rs.Tables(0).Rows(0).Item(1)
                'recup de la sup
                TxtRetour6.Text = FrmChoixUniques.C1FGUniques.Item(i, 3)
                TxtRetour7.Text = FrmChoixUniques.C1FGUniques.Item(i, 4)
            End If
            rs.Dispose()
        End If
        FrmChoixUniques.Dispose()
    End Sub

    ''' <summary>
    ''' Closing the dropdown moves focus to TxtPU9.
    ''' </summary>
    Private Sub C1Cbo_Tiers_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Tiers.Close
        TxtPU9.Select()
    End Sub

    ''' <summary>
    ''' Index 1 is the "create provider" entry (mode 21). After creation the list is reloaded with
    ''' presta=1 rows, and the text is reset to LireChaine(109) instead of the new entry.
    ''' </summary>
    Private Sub C1Cbo_Tiers_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C1Cbo_Tiers.LostFocus
        If C1Cbo_Tiers.SelectedIndex = 1 Then
            NumDElem = 21
            Dim FrmDElem As New FrmDElem
            FrmDElem.ShowDialog()
            RemplirC1Combo(C1Cbo_Tiers, LireChaine(360), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where presta=1", "id_tiers", True, False, True, False) 'nom du prestataire
            C1Cbo_Tiers.Text = LireChaine(109)
        End If
    End Sub

    ''' <summary>
    ''' Closing the dropdown moves focus to TxtPU7.
    ''' </summary>
    Private Sub C1Cbo_Referent_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Referent.Close
        TxtPU7.Select()
    End Sub

    ''' <summary>
    ''' Same create-then-reload pattern in mode 7. The list keeps only rows with present=1, and the
    ''' text is reset to LireChaine(109).
    ''' </summary>
    Private Sub C1Cbo_Referent_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles C1Cbo_Referent.LostFocus
        If C1Cbo_Referent.SelectedIndex = 1 Then
            NumDElem = 7
            Dim FrmDElem As New FrmDElem
            FrmDElem.ShowDialog()
            RemplirC1Combo(C1Cbo_Referent, LireChaine(511), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "where present=1", "idinterv", True, False, True, False) 'referant
            C1Cbo_Referent.Text = LireChaine(109)
        End If
    End Sub

    ''' <summary>
    ''' TxtPU10 and its label show only while chkLoc is checked.
    ''' </summary>
    Private Sub chkLoc_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkLoc.CheckedChanged
        TxtPU10.Visible = chkLoc.Checked
        lblPU14.Visible = TxtPU10.Visible
    End Sub

    ''' <summary>
    ''' When the form is activated, the chkLoc visibility rule is applied again, but only when
    ''' vgTypeChoixG is 7.
    ''' </summary>
    Private Sub FrmEditionLigne_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If vgTypeChoixG = 7 Then
            TxtPU10.Visible = chkLoc.Checked
            lblPU14.Visible = TxtPU10.Visible
        End If
    End Sub

End Class
