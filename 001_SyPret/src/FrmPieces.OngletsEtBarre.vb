' Fills the loan, stock and supplier tabs of the parts form and runs its toolbar and save button,
' all keyed on the part identifier shown in TxtPieces0. Toolbar buttons are told apart by their
' position in the toolbar: actions 0, 2 and 4 lock navigation, unlock the edit frames and record
' the action in NumActionEnCours and the pre-edit key in ValCleId. CmdVa0_Click then reads both
' values to insert or update the part inside vgTransaction, reloads the list with LecturePieces
' and sets NumActionEnCours back to -1. TabCPieces_SelectedIndexChanged also reads
' NumActionEnCours, so that while an edit is open only the first two tabs can be shown.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid

Partial Friend Class FrmPieces
    Inherits System.Windows.Forms.Form

#Region "Données diverses"
#End Region

    ''' <summary>
    ''' Lists the loan lines of the current part, joined to their elements and sorted by loan number
    ''' and then line number. Redraw stays off while rows are added so the grid repaints once, and
    ''' Rows.Count = 1 keeps only the header row before refilling.
    ''' </summary>
    Private Sub AffichePrets()
        Dim intCpt As Integer
        Dim vStat As String
        Dim RsPrets As DataSet

        With C1FGPrets
            .Redraw = False
            OuvrirDataSet("select num_pr,nl_pr,elements.id_elem,qte_pr,etat,des_elem from lignes_prets,elements where lignes_prets.id_elem=elements.id_elem and id_piece=" & FcStr(TxtPieces0.Text) & " order by num_pr,nl_pr", RsPrets)
            .Rows.Count = 1
            If RsPrets.Tables(0).Rows.Count > 0 Then
                For intCpt = 0 To RsPrets.Tables(0).Rows.Count - 1
                    ' The etat column (index 4) picks a localized label for states 0 to 3; any
                    ' other value leaves the status column empty.
                    Select Case RsPrets.Tables(0).Rows(intCpt).Item(4)
                        Case 0 : vStat = LireChaine(455)
                        Case 1 : vStat = LireChaine(159)
                        Case 2 : vStat = LireChaine(175)
                        Case 3 : vStat = LireChaine(173)
                        Case Else : vStat = ""
                    End Select
                    ' Each grid row holds the loan number, line number, "element id -
                    ' designation", quantity and status, separated by tabs.
                    .AddItem(RsPrets.Tables(0).Rows(intCpt).Item(0) & vbTab & RsPrets.Tables(0).Rows(intCpt).Item(1) & vbTab & RsPrets.Tables(0).Rows(intCpt).Item(2) & " - " & AfficheStr(RsPrets.Tables(0).Rows(intCpt).Item(5)) & vbTab & RsPrets.Tables(0).Rows(intCpt).Item(3) & vbTab & vStat)
                Next
                ' Column widths are only recalculated when at least one row was added.
                .AutoSizeCols()
            End If
            RsPrets.Dispose()
            .Redraw = True
        End With
    End Sub
    ''' <summary>
    ''' Loads the stored quantities of the current part, one row per store and address, into the
    ''' stock grid.
    ''' </summary>
    Private Sub AfficheVSFStocks()
        Dim RsStocks As DataSet

        OuvrirDataSet("select qte_stockee,id_mag,id_adr" & _
                      " from stock where id_piece=" & FcStr(TxtPieces0.Text) & _
                      " order by id_mag,id_adr", RsStocks)
        ' The quantity column is passed with the letter N and the store and address columns with
        ' T, in the same order as the select list.
        RemplirC1FG_DS(C1FGStocks, RsStocks, 1, 0, 3, New Short() {0, 1, 2}, New Char() {"N", "T", "T"}, True)
        RsStocks.Dispose()
    End Sub


    Private Sub AfficheVSFFournisseurs()
        Dim RsFourns As DataSet

        OuvrirDataSet("select id_tiers,ref_tiers,prix_cat,devise,delai,commentaire" & _
                      " from catalogues where id_piece=" & FcStr(TxtPieces0.Text) & _
                      " order by id_tiers", RsFourns)
        ' Of the six catalogue columns, prix_cat and delai are passed with N and the others with
        ' T, matching the order of the select list.
        RemplirC1FG_DS(C1FGTiers, RsFourns, 1, 0, 6, New Short() {0, 1, 2, 3, 4, 5}, New Char() {"T", "T", "N", "T", "N", "T"}, True)
        RsFourns.Dispose()
    End Sub

    ''' <summary>
    ''' Selects and displays the list row whose column 1 matches vIdent. If locating or showing that
    ''' row throws, it falls back to the first data row, and when the list has no data rows it
    ''' clears the screen and disables the grid.
    ''' </summary>
    Private Sub AfficheElement(ByVal vIdent As String)

        TxtPieces0.Text = ""
        Try
            With C1FGPieces1
                .Row = .FindRow(vIdent, 1, 0, True, True, False)
                .ShowCell(.Row, 0)
                AfficheDonnee()
            End With
        Catch
            With C1FGPieces1
                If .Rows.Count > 1 Then
                    .Row = 1
                    .ShowCell(.Row, 0)
                    AfficheDonnee()
                Else
                    EffaceEcran()
                    C1FGPieces1.Enabled = False
                    ' Items 2, 4 and 8 are the buttons whose actions in TlbPieces_ButtonClick need
                    ' a current part, so they stay disabled while the list is empty.
                    TlbPieces.Items.Item(2).Enabled = False
                    TlbPieces.Items.Item(4).Enabled = False
                    TlbPieces.Items.Item(8).Enabled = False
                End If
            End With
        End Try
    End Sub

    Private Sub TlbPieces_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbPieces_Button1.Click, _TlbPieces_Button3.Click, _TlbPieces_Button5.Click, _TlbPieces_Button7.Click, _TlbPieces_Button9.Click, _TlbPieces_Button11.Click, _TlbPieces_Button13.Click, _TlbPieces_Button15.Click, _TlbPieces_Button17.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        Dim vLigneCourante As Integer
        ' The case value is the button's index among all toolbar items, so inserting an item into
        ' the toolbar shifts every case below.
        Select Case Button.Owner.Items.IndexOf(Button)
            ' Actions 0 and 4 insert a new part and action 2 updates the current one; all three
            ' only edit the screen here and save in CmdVa0_Click.
            Case 0, 2, 4
                TlbPieces.Enabled = False
                CmdGrFam0.Enabled = False
                CmdGrFam1.Enabled = False
                CmdPiece.Enabled = False
                TxtPiece.Enabled = False
                C1FGPieces1.Enabled = False
                CmdVA0.Visible = True
                CmdVA1.Visible = True
                Frapieces0.Enabled = True
                Frapieces1.Enabled = True
                ' Read later by CmdVa0_Click to choose insert or update, and by the tab handler to
                ' restrict tabs.
                NumActionEnCours = Button.Owner.Items.IndexOf(Button)
                If NumActionEnCours = 0 Then
                    EffaceEcran()
                    ' A new part starts with the group and family of the current filter, unless
                    ' the filter is "*".
                    If TxtFam0.Text <> "*" Then TxtPieces3.Text = TxtFam0.Text
                    If TxtFam1.Text <> "*" Then TxtPieces4.Text = TxtFam1.Text
                    TabCPieces.SelectedIndex = 0
                Else
                    ' Same limit as in TabCPieces_SelectedIndexChanged: an edit cannot start on a
                    ' tab beyond index 1.
                    If TabCPieces.SelectedIndex > 1 Then TabCPieces.SelectedIndex = 0
                End If

                ' When updating, the stock quantity cannot be typed, since the update statement in
                ' CmdVa0_Click does not write it.
                If NumActionEnCours = 2 Then TxtPieces7.Enabled = False
                ' A unique-tracked part that still has a nonzero quantity cannot have its
                ' uniqueness flag changed during an update.
                If NumActionEnCours = 2 And ChkUnique.CheckState = System.Windows.Forms.CheckState.Checked _
                    And CSng(TxtPieces7.Text) <> 0 Then
                    ChkUnique.Enabled = False
                Else
                    ChkUnique.Enabled = True
                End If
                If NumActionEnCours = 4 Then
                    ' Action 4 keeps the displayed fields but zeroes the quantity fields and
                    ' clears the barcode, proposing the next automatic barcode when vgGestCB is 1
                    ' and the part is not unique-tracked.
                    TxtPieces7.Text = "0"
                    TxtPieces8.Text = "0"
                    TxtPieces9.Text = "0"
                    TxtPieces10.Text = "0"
                    TxtPieces11.Text = "0"
                    TxtPieces12.Text = "0"

                    TxtPieces16.Text = ""
                    If vgGestCB = 1 And ChkUnique.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                        TxtPieces16.Text = ProchainCBPiece()
                    End If
                End If
                ' Keeps the key as it was before editing; the update uses it in its where clause,
                ' so the identifier itself can be renamed.
                ValCleId = TxtPieces0.Text
                If Frapieces0.Visible = True Then
                    TxtPieces0.Focus()
                Else
                    CboDP2.Focus()
                End If
            Case 6
                ' vgTypeImport is set before FrmLireImportFichier opens, and the list is reloaded
                ' only when that dialog sets RetourValide.
                vgTypeImport = 2
                Dim Frm1 As New FrmLireImportFichier
                Frm1.ShowDialog()
                Frm1.Dispose()
                If RetourValide Then
                    LecturePieces("")
                End If
            Case 8
                ' The delete runs only after Dialogue returns True; if it fails, a message is
                ' shown and the list and selection are left untouched.
                If Obj_Res_SYP.Dialogue(23, 46, "", "", "", "") = True Then
                    Try
                        ExecuteSQL("delete from pieces where id_piece=" & FcStr(TxtPieces0.Text))
                    Catch
                        Obj_Res_SYP.Message(73, "")
                        Exit Sub
                    End Try

                    ' After the reload the same row position is reselected. Example: with a header
                    ' and 4 rows, deleting row 4 leaves Rows.Count at 4, so vLigneCourante goes
                    ' from 4 to 3, the new last row.
                    vLigneCourante = C1FGPieces1.Row
                    LecturePieces("")
                    With C1FGPieces1
                        If .Rows.Count > 1 Then
                            If vLigneCourante = .Rows.Count Then vLigneCourante = vLigneCourante - 1
                            .Row = vLigneCourante
                            .ShowCell(vLigneCourante, 0)
                            AfficheDonnee()
                        End If
                    End With
                End If
            Case 10
                'Loca
                Dim Frm1 As New FrmChoixRetourLoca
                ' The rental-return dialog receives the current group and family filters.
                Frm1.TxtFam0.Text = TxtFam0.Text
                Frm1.TxtFam1.Text = TxtFam1.Text
                Frm1.ShowDialog()
                Frm1.Dispose()
                If RetourValide Then
                    LecturePieces("")
                End If
            Case 12
                'C-Barres
                Dim Frm1 As New FrmCBarres
                Frm1.iNatureDesCB = 0 'A garder apparemment
                ' The barcode dialog is shown only if Prechargement leaves RetourValide True; it
                ' is disposed on both paths.
                Frm1.Prechargement()
                If RetourValide = True Then
                    Frm1.TxtFam0.Text = TxtFam0.Text
                    Frm1.TxtFam1.Text = TxtFam1.Text
                    Frm1.RdbFiltre0.Checked = True
                    Frm1.ShowDialog()
                    Frm1.Dispose()
                Else
                    Frm1.Dispose()
                End If
            Case 14
                'Imprimer
                If vgUtilImprime = 1 Then
                    ObjImpression.IdFonction = 7
                    ' ParamCourt selects the current part. ParamLong follows the filter: an empty
                    ' group gives the null-group condition, a family of "*" filters on the group
                    ' only, and otherwise on both. Example: group "A" with family "*" gives
                    ' ({pieces.id_grfp}="A").
                    ObjImpression.ParamCourt = "({pieces.id_piece}=" & Chr(34) & TxtPieces0.Text & Chr(34) & ")"

                    If TxtFam0.Text <> "*" Then
                        If TxtFam0.Text = "" Then
                            ObjImpression.ParamLong = "isnull({pieces.id_grfp})"
                        Else
                            If TxtFam1.Text = "*" Then
                                ObjImpression.ParamLong = "({pieces.id_grfp}=" & Chr(34) & TxtFam0.Text & Chr(34) & ")"
                            Else
                                ObjImpression.ParamLong = "({pieces.id_grfp}=" & Chr(34) & TxtFam0.Text & Chr(34) & " AND {pieces.id_fp}=" & Chr(34) & TxtFam1.Text & Chr(34) & ")"
                            End If
                        End If
                    Else
                        ObjImpression.ParamLong = ""
                    End If
                    ObjImpression.Titre = LireChaine(331)
                    ObjImpression.Imprime()
                Else
                    Beep()
                End If
            Case 16
                'Quitter
                Me.Hide()

        End Select
    End Sub
    ''' <summary>
    ''' Saves the part edited by toolbar action 0, 2 or 4: it settles the barcode, converts the
    ''' fields to SQL literals, inserts or updates inside vgTransaction, may open FrmGestionUniques,
    ''' and then restores the browsing state.
    ''' </summary>
    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
        Dim vPlusCBPiece As Boolean
        Dim vUnite, vMarque, vIdInterv As String
        Dim vStFreq As String
        Dim vUnicite As Short
        Dim viMagasin, viAdresse As String

        vPlusCBPiece = False

        ' Dernier CB proposé
        If TxtPieces16.Text = "" Then
            If vgGestCB = 1 And ChkUnique.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                TxtPieces16.Text = ProchainCBPiece()
                vPlusCBPiece = True
            Else
                TxtPieces16.Text = TxtPieces0.Text
            End If
        End If
        ' Vérif si CB existe déjà
        If (NumActionEnCours = 0 Or NumActionEnCours = 4 Or vPlusCBPiece = True) And _
            ChkUnique.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Without automatic barcodes a duplicate aborts the save. With them, the loop raises
            ' the configuration counter ireserv1 and asks for a new code until CBExisteDeja no
            ' longer finds it; these updates run before the transaction begins.
            If CBExisteDeja(FcStr(TxtPieces16.Text)) Then
                If vgGestCB <> 1 Then
                    Obj_Res_SYP.Message(851, "")
                    Exit Sub
                Else
                    'C.Barre auto
                    Do
                        ExecuteSQL("update configuration set ireserv1=ireserv1+1")

                        TxtPieces16.Text = ProchainCBPiece()
                    Loop While CBExisteDeja(FcStr(TxtPieces16.Text))
                End If
            End If
        End If
        ' Correction des zones longues (fp,marque,...
        TxtPieces0.Text = UCase(Trim(TxtPieces0.Text))
        ' Combo index 0 means no choice and becomes the SQL literal Null; any other choice is
        ' passed through FcStr.
        If CboDP0.SelectedIndex = 0 Then vMarque = "Null" Else vMarque = FcStr(CboDP0.Text)
        If CboDP2.SelectedIndex = 0 Then vUnite = "Null" Else vUnite = FcStr(CboDP2.Text)
        If strInterv = "" Then vIdInterv = "null" Else vIdInterv = FcStr(strInterv)
        ' A frequency is stored only for unique-tracked parts and is Null otherwise.
        If ChkUnique.CheckState = System.Windows.Forms.CheckState.Checked Then
            vUnicite = 1
            If CboFreq.SelectedIndex = 0 Then vStFreq = "Null" Else vStFreq = FcStr(CboFreq.Text)
        Else
            vUnicite = 0
            vStFreq = "Null"
        End If


        ' --> DEB Correction mise à jour Multi-Magasin
        If TxtPieces10.Text = "" Then TxtPieces10.Text = "0" 'seuil alarme si vide affecte 0
        ' Non-numeric or empty stock, price and loan-cost fields are written as 0.
        If Not TesterNumerique_TxtBox(TxtPieces7) Then TxtPieces7.Text = "0" 'qte stock si vide affecte 0

        ' Without a default store, both store and address are Null; otherwise both come from
        ' TxtPieces18 and TxtPieces19.
        If TxtPieces18.Text = "" Then viMagasin = "null" : viAdresse = "null" Else viMagasin = FcStr(TxtPieces18.Text) : viAdresse = FcStr(TxtPieces19.Text)

        If Not TesterNumerique_TxtBox(TxtPieces6) Then TxtPieces6.Text = "0"
        If Not TesterNumerique_TxtBox(TxtPieces21) Then TxtPieces21.Text = "0"
        ' --> FIN Correction MEP Multi-Magasin

        ' Insertion
        vgTransaction = vgConnexion.BeginTransaction
        ' Any exception inside this block rolls the transaction back, shows a message and leaves
        ' the form in edit mode.
        Try
            If NumActionEnCours = 0 Or NumActionEnCours = 4 Then
                ' Unique-tracked parts get a whole stock quantity: 3.7 becomes 3.
                If vUnicite = 1 Then TxtPieces7.Text = Int(CDbl(TxtPieces7.Text))
                ' The values are positional, so their order must match the columns of the pieces
                ' table. TxtPieces7 is written twice, the second time in the column the next
                ' comment names qterestantpret.
                ExecuteSQL("insert into pieces values(" & FcStr(TxtPieces0.Text) & "," & vUnite & "," & FcStr(TxtPieces3.Text) & "," & FcStr(TxtPieces4.Text) & "," & vMarque & "," & FcStr(TxtPieces1.Text) & "," & FcStr(TxtPieces16.Text) & "," & FcStr(TxtPieces2.Text) & "," & FcStr(TxtPieces17.Text) & "," & FcStr(TxtPieces5.Text) & "," & FcNum(TxtPieces6.Text) & "," & FcNum(TxtPieces7.Text) & ",0,0,0,0,0,0,0,0," & FcStr(TxtPieces15.Text) & "," & viMagasin & "," & viAdresse & "," & vUnicite & "," & FcNum(TxtPieces21.Text) & "," & FcNum(TxtPieces7.Text) & ",0,0," & vIdInterv & "," & vStFreq & "," & FcStr(TxtPieces20.Text) & ",0,null)")
                ' .id_mag,defadr=null,unicite,coutpret,qterestantpret,nbrepretencours,nbrecumulepret,idinterv,id_freq,nbreutil,dateachat)")
                If vgGestCB = 1 And Not vUnicite = 1 Then
                    ' The counter is moved to the saved barcode only when it equals the next
                    ' proposal, so a hand-typed barcode leaves the counter unchanged.
                    If TxtPieces16.Text = ProchainCBPiece() Then ExecuteSQL("update configuration set ireserv1=" & FcStr(TxtPieces16.Text))
                End If

                'Save des magasin/adresse par défaut
                If TxtPieces7.Text > 0 Then
                    ' A stock row at the default store and address is created only for a positive
                    ' initial quantity, and the commit follows it.
                    ExecuteSQL("insert into stock values(" & FcStr(TxtPieces0.Text) & "," & viMagasin & "," & viAdresse & "," & FcNum(TxtPieces7.Text) & ")")
                    vgTransaction.Commit()

                    ' For unique-tracked parts, FrmGestionUniques receives its part, action 0,
                    ' quantity, store and address through the globals set just before it opens.
                    If vUnicite = 1 Then
                        vgIdPiece = TxtPieces0.Text
                        vgActionUniques = 0 ''ajout
                        vgQteUniques = CShort(TxtPieces7.Text)
                        vgIdMagasin = TxtPieces18.Text
                        vgIdAdresse = TxtPieces19.Text
                        Dim FrmEtatU0 As New FrmGestionUniques
                        FrmEtatU0.ShowDialog()
                        FrmEtatU0.Dispose()
                    End If
                Else
                    vgTransaction.Commit()
                End If

            Else
                ' MODIF
                If vUnicite = 1 And CDbl(TxtPieces7.Text) <> Int(CDbl(TxtPieces7.Text)) Then
                    ' An update of a unique-tracked part with a fractional quantity is rejected:
                    ' 2.5 differs from Int(2.5) = 2.
                    vgTransaction.Rollback()
                    Obj_Res_SYP.Message(616, "")
                    Exit Sub
                End If

                ' This two-argument check is given the original key along with the new barcode; a
                ' hit cancels the update.
                If CBExisteDeja(FcStr(ValCleId), FcStr(TxtPieces16.Text)) Then
                    vgTransaction.Rollback()
                    Obj_Res_SYP.Message(851, "")
                    Exit Sub
                End If
                ' Stock quantity and loan counters are not part of this statement; only the
                ' descriptive fields, the default store and address, and the key change.
                ExecuteSQL("update pieces set id_piece=" & FcStr(TxtPieces0.Text) & _
                        ",id_unit=" & vUnite & ",id_grfp=" & FcStr(TxtPieces3.Text) & _
                        ",id_fp=" & FcStr(TxtPieces4.Text) & ",id_marque=" & vMarque & _
                        ",des_piece=" & FcStr(TxtPieces1.Text) & ",cbarres=" & FcStr(TxtPieces16.Text) & _
                        ",comm=" & FcStr(TxtPieces2.Text) & ",champ_cb=" & FcStr(TxtPieces17.Text) & _
                        ",ref_fab=" & FcStr(TxtPieces5.Text) & ",prix=" & FcNum(TxtPieces6.Text) & _
                        ",f_image=" & FcStr(TxtPieces15.Text) & _
                        ",defmag=" & viMagasin & ",defadr=" & viAdresse & _
                        ",unicite=" & vUnicite & ",coutpret=" & FcNum(TxtPieces21.Text) & _
                        ",idinterv=" & vIdInterv & ",id_freq=" & vStFreq & _
                        ",repertoire=" & FcStr(TxtPieces20.Text) & " where id_piece=" & FcStr(ValCleId))
                ' The commit happens before FrmGestionUniques opens, so the dialog runs after the
                ' part update is stored.
                vgTransaction.Commit()

                'Save des uniques
                If vUnicite = 1 And CShort(TxtPieces7.Text) > 0 Then
                    vgIdPiece = TxtPieces0.Text
                    vgActionUniques = 1 ''Modification
                    vgQteUniques = CShort(TxtPieces7.Text)
                    vgIdMagasin = TxtPieces18.Text
                    vgIdAdresse = TxtPieces19.Text
                    Dim FrmEtatU1 As New FrmGestionUniques
                    FrmEtatU1.ShowDialog()
                    FrmEtatU1.Dispose()
                End If
            End If
        Catch
            vgTransaction.Rollback()
            Obj_Res_SYP.Message(26, "")
            Exit Sub
        End Try
        ' ValCleId now holds the saved key, which LecturePieces uses to reselect the part.
        ValCleId = TxtPieces0.Text
        C1FGPieces1.Enabled = True

        If TxtFam0.Text <> "*" Then
            ' If an active filter would hide the saved part, the filter switches to the part's
            ' group and family so the reloaded list still contains it.
            If TxtFam0.Text <> TxtPieces3.Text Or (TxtFam1.Text <> TxtPieces4.Text And TxtFam1.Text <> "*") Then
                TxtFam0.Text = TxtPieces3.Text
                TxtFam1.Text = TxtPieces4.Text
            End If
        End If
        LecturePieces(ValCleId)
        CmdVA0.Visible = False
        CmdVA1.Visible = False
        Frapieces0.Enabled = False
        Frapieces1.Enabled = False
        TlbPieces.Enabled = True
        CmdGrFam0.Enabled = True
        CmdGrFam1.Enabled = True
        CmdPiece.Enabled = True
        TxtPiece.Enabled = True

        ' Back in browsing mode: the quantity field is locked again and -1 tells the tab handler
        ' that no edit is open.
        TxtPieces7.Enabled = False
        NumActionEnCours = -1
        If C1FGPieces1.Enabled Then C1FGPieces1.Select()

    End Sub
    ''' <summary>
    ''' While an edit is open, any tab past index 1 jumps back to 0; tab 3 loads the unique items
    ''' each time it is shown.
    ''' </summary>
    Private Sub TabCPieces_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabCPieces.SelectedIndexChanged
        If TabCPieces.SelectedIndex > 1 And NumActionEnCours <> -1 Then TabCPieces.SelectedIndex = 0
        If TabCPieces.SelectedIndex = 3 Then AfficheUniques()
    End Sub
    ''' <summary>
    ''' Opens the habilitations dialog with type 0 for the current part, passed through vgIdPiece
    ''' and the filter fields, then refreshes the habilitations display.
    ''' </summary>
    Private Sub TlbHabil_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbHabil_Button1.Click
        vgIdPiece = TxtPieces0.Text
        Dim Frm1 As New FrmChoixHabilitations
        Frm1.shTypeHabi = 0
        Frm1.TxtFam0.Text = TxtFam0.Text
        Frm1.TxtFam1.Text = TxtFam1.Text
        Frm1.ShowDialog()
        Frm1.Dispose()
        AfficheHabilitations()

    End Sub

End Class
