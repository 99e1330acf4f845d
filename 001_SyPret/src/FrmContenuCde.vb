' Edits the lines of the commandes row identified by vgIdCde through two grids. The upper grid
' lists parts from the pieces table, filtered by the group and family boxes and optionally limited
' to the catalogue of vgIdTiers. The lower grid holds the order's existing lines, loaded once at
' Load and then kept in step by hand. Adding and editing go through the FrmLigneCde dialog, driven
' by globals (vgTypeLigneCde, vgActionLigneCde, vgIdPiece) and read back through RetourValide.
' Deleting writes to the database here inside a transaction, and closing from TlbLignes stores the
' recomputed total in mt_cde.
Option Strict Off
Option Explicit On

Friend Class FrmContenuCde
    Inherits System.Windows.Forms.Form
    ' *********************************************************
    ' Nom de la fiche : FrmContenuCde
    ' Objet           : Ajout/Modif de ligne sur commande
    ' Date de création: 09/08/2001
    ' *********************************************************

    Private Sub AffichePieceChoisie()

        Dim adoRs As DataSet

        OuvrirDataSet("select des_piece,qte_stock,qt_dispo,qt_pret,prix from pieces where id_piece=" & FcStr(vgIdPiece_Info), adoRs)
        ' Cells go in the parts grid order that RemplirC1FGPieces also fills: id, des_piece,
        ' qte_stock, qt_dispo, qt_pret, then price.
        C1FGPGene.AddItem(vgIdPiece_Info & vbTab & AfficheStr(adoRs.Tables(0).Rows(0).Item(0)) & vbTab & AfficheNum(4, adoRs.Tables(0).Rows(0).Item(1)) & vbTab & AfficheNum(4, adoRs.Tables(0).Rows(0).Item(2)) & vbTab & AfficheNum(4, adoRs.Tables(0).Rows(0).Item(3)) & vbTab & AfficheNum(7, adoRs.Tables(0).Rows(0).Item(4)))
        C1FGPGene.AutoSizeCols()
        adoRs.Dispose()
        ' Rows.Count - 1 is the row just appended. ShowCell brings it into view so the new part is
        ' the current row for the add-line button.
        C1FGPGene.Row = C1FGPGene.Rows.Count - 1
        C1FGPGene.ShowCell(C1FGPGene.Row, 0)

    End Sub

    ''' <summary>
    ''' Sets up the toolbars and column captions, fills the lower grid with the order's lines, then
    ''' fills the parts grid. When vgActionCde is 3, it opens one line for editing at once.
    ''' </summary>
    Private Sub FrmContenuCde_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim adoRs, adoRsPiece As DataSet
        Dim ind As Integer

        Obj_Res_SYP.InitToolStrip(TlbLignes, 2, New Short() {0, 2}, New Short() {74, 27}, New Short() {467, 22})

        Obj_Res_SYP.InitToolStrip(TlbFonctions0, 3, New Short() {0, 2, 4}, New Short() {38, 39, 40}, New Short() {212, 213, 214})
        Obj_Res_SYP.InitToolStrip(TlbFonctions1, 1, New Short() {0}, New Short() {41}, New Short() {211})
        ' Mid is 1-based, so the fourth character of DroitsTLBEnvi must be "1" to show the part
        ' create and search toolbar; otherwise that toolbar is hidden and never initialised.
        If Mid(DroitsTLBEnvi, 4, 1) <> "1" Then
            TlbFonctions2.Visible = False
        Else
            Obj_Res_SYP.InitToolStrip(TlbFonctions2, 2, New Short() {0, 2}, New Short() {30, 46}, New Short() {75, 295})
        End If

        Me.Text = LireChaine(466)

        RdbFiltre0.Text = LireChaine(468)
        RdbFiltre1.Text = LireChaine(344)

        C1FGPGene.Cols(0).Caption = strTabVocab(11)
        C1FGPGene.Cols(1).Caption = LireChaine(29)
        C1FGPGene.Cols(2).Caption = LireChaine(115)
        C1FGPGene.Cols(3).Caption = LireChaine(116)
        C1FGPGene.Cols(4).Caption = LireChaine(220)
        Init_C1FG(C1FGPGene, 2)
        C1FGPGene.ExtendLastCol = False

        ' The lower grid's column order set here is relied on by index everywhere below. Column 0
        ' is the line id, 1 vol_cde, 2 qt_livr, 3 id_piece (empty for label lines), 4 description,
        ' 5 price, 6 v_remise, 7 unit, 8 vconv_u, 9 comm, 10 dlprev.
        C1FGCde.Cols(0).Caption = LireChaine(320)
        C1FGCde.Cols(1).Caption = LireChaine(325)
        C1FGCde.Cols(2).Caption = LireChaine(326)
        C1FGCde.Cols(3).Caption = strTabVocab(11)
        C1FGCde.Cols(4).Caption = LireChaine(29)
        C1FGCde.Cols(5).Caption = LireChaine(114)
        C1FGCde.Cols(6).Caption = LireChaine(101)
        C1FGCde.Cols(7).Caption = LireChaine(123)
        C1FGCde.Cols(8).Caption = LireChaine(338)
        C1FGCde.Cols(9).Caption = LireChaine(31)
        C1FGCde.Cols(10).Caption = LireChaine(434)

        Init_C1FG(C1FGCde, 2)
        C1FGCde.ExtendLastCol = False

        OuvrirDataSet("select id_ligne,type_ligne,vol_cde,qt_livr,id_piece,prix,v_remise,id_unit,vconv_u,comm,dlprev,lib_mo " & _
                        "from lignes where n_cde=" & FcStr(vgIdCde) & " order by id_ligne", adoRs)
        If adoRs.Tables(0).Rows.Count = 0 Then
            ' Row 0 is the header, so a count of 1 leaves the grid with no data rows; all row
            ' checks in this form use Row > 0.
            C1FGCde.Rows.Count = 1
        Else
            For ind = 0 To adoRs.Tables(0).Rows.Count - 1
                ' type_ligne 0 marks a part line, whose description is looked up in pieces by
                ' id_piece. Any other type shows lib_mo and leaves the part column empty.
                If adoRs.Tables(0).Rows(ind).Item(1) = 0 Then
                    OuvrirDataSet("select des_piece from pieces where id_piece =" & FcStr(adoRs.Tables(0).Rows(ind).Item(4)), adoRsPiece)
                    C1FGCde.AddItem(adoRs.Tables(0).Rows(ind).Item(0) & vbTab & AfficheNum(5, adoRs.Tables(0).Rows(ind).Item(2)) & vbTab & AfficheNum(5, adoRs.Tables(0).Rows(ind).Item(3)) & vbTab & adoRs.Tables(0).Rows(ind).Item(4) & vbTab & adoRsPiece.Tables(0).Rows(0).Item(0) & vbTab & AfficheNum(7, adoRs.Tables(0).Rows(ind).Item(5)) & vbTab & AfficheNum(5, adoRs.Tables(0).Rows(ind).Item(6)) & vbTab & adoRs.Tables(0).Rows(ind).Item(7) & vbTab & AfficheNum(5, adoRs.Tables(0).Rows(ind).Item(8)) & vbTab & adoRs.Tables(0).Rows(ind).Item(9) & vbTab & AfficheDate(0, adoRs.Tables(0).Rows(ind).Item(10)))
                    adoRsPiece.Dispose()
                Else
                    ' Leaving column 3 empty is what later lets the edit and delete code recognise
                    ' this row as a label line.
                    C1FGCde.AddItem(adoRs.Tables(0).Rows(ind).Item(0) & vbTab & AfficheNum(5, adoRs.Tables(0).Rows(ind).Item(2)) & vbTab & AfficheNum(5, adoRs.Tables(0).Rows(ind).Item(3)) & vbTab & "" & vbTab & adoRs.Tables(0).Rows(ind).Item(11) & vbTab & AfficheNum(7, adoRs.Tables(0).Rows(ind).Item(5)) & vbTab & AfficheNum(5, adoRs.Tables(0).Rows(ind).Item(6)) & vbTab & adoRs.Tables(0).Rows(ind).Item(7) & vbTab & AfficheNum(5, adoRs.Tables(0).Rows(ind).Item(8)) & vbTab & adoRs.Tables(0).Rows(ind).Item(9) & vbTab & AfficheDate(0, adoRs.Tables(0).Rows(ind).Item(10)))
                End If
            Next
            C1FGCde.AutoSizeCols()
        End If
        adoRs.Dispose()

        ' "*" in TxtFam0 means no group filter in RemplirC1FGPieces, so the first fill is
        ' unfiltered by family.
        TxtFam0.Text = "*"
        RemplirC1FGPieces()
        Me.Left = 0
        ' Stretches the form across the whole primary screen width; the Resize handler then lays
        ' out the frame, grids and toolbars.
        Me.Width = Screen.PrimaryScreen.Bounds.Width

        ' vgNumLigneCde is expected to be one of the loaded line ids. The loop walks down from row
        ' 1 and has no other stop.
        If vgActionCde = 3 Then
            C1FGCde.Row = 1
            Do Until C1FGCde.Item(C1FGCde.Row, 0) = vgNumLigneCde
                C1FGCde.Row = C1FGCde.Row + 1
            Loop
            ' Index 2 of TlbFonctions0 is the edit action, so this opens the dialog for the row
            ' just selected.
            __TlbFonctions_0_Button3.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the parts grid from two inputs. The group and family boxes choose the WHERE clause:
    ''' an empty group gives parts with a null id_grfp, "*" gives no filter, a group with family "*"
    ''' gives the whole group, and otherwise group and family both apply. The radio buttons then
    ''' choose all parts or only the catalogue of vgIdTiers.
    ''' </summary>
    Private Sub RemplirC1FGPieces()

        Cursor.Current = Cursors.WaitCursor

        Dim adoRs As DataSet
        Dim rq As String

        If TxtFam0.Text = "" Then
            rq = "where id_grfp is null"
        ElseIf TxtFam0.Text = "*" Then
            rq = ""
        Else
            If TxtFam1.Text = "*" Then
                rq = "where id_grfp=" & FcStr(TxtFam0.Text)
            Else
                rq = "where id_grfp=" & FcStr(TxtFam0.Text) & " and id_fp=" & FcStr(TxtFam1.Text)
            End If
        End If

        ' The caption of column 5 changes because that column shows prix from pieces in this mode
        ' and prix_cat from catalogues in the other.
        If RdbFiltre0.Checked = True Then
            C1FGPGene.Cols(5).Caption = LireChaine(472)
            OuvrirDataSet("select id_piece,des_piece,qte_stock,qt_dispo,qt_pret,prix from pieces " & rq & " order by id_piece", adoRs)
        Else
            C1FGPGene.Cols(5).Caption = LireChaine(473)
            ' The join has to be attached to whatever clause exists. With group G and family "*",
            ' rq becomes "where id_grfp=G and pieces.id_piece=catalogues.id_piece and
            ' catalogues.id_tiers=T".
            If rq = "" Then
                rq = "where "
            Else
                rq = rq & " and "
            End If
            rq = rq & "pieces.id_piece=catalogues.id_piece and catalogues.id_tiers=" & FcStr(vgIdTiers)
            OuvrirDataSet("select catalogues.id_piece,des_piece,qte_stock,qt_dispo,qt_pret,prix_cat from pieces,catalogues " & rq & " order by catalogues.id_piece", adoRs)
        End If

        ' Six dataset columns map to grid columns 0–5, each with a type code, in the same order
        ' AffichePieceChoisie uses when it appends.
        RemplirC1FG_DS(C1FGPGene, adoRs, 1, 0, 6, New Short() {0, 1, 2, 3, 4, 5}, New Char() {"T"c, "T"c, "N"c, "N"c, "N"c, "N"c}, True)
        adoRs.Dispose()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Lays out the form. The frame fills the client area from its own origin, the parts grid takes
    ''' about the upper half, TlbFonctions1 and TlbFonctions2 sit under it, and the lines grid fills
    ''' the rest above TlbFonctions0.
    ''' </summary>
    Private Sub FrmContenuCde_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        ' If any step raises an error, it is skipped and the remaining steps still run, for
        ' example when the form is too small for the computed sizes.
        On Error Resume Next
        FraCde.Width = MyBase.ClientSize.Width - FraCde.Left
        C1FGPGene.Width = FraCde.Width - C1FGPGene.Left
        C1FGCde.Width = C1FGPGene.Width - C1FGPGene.Left
        FraCde.Height = MyBase.ClientSize.Height - FraCde.Top
        ' Example: a frame height of 800, a grid top of 20 and a toolbar height of 25 give 400 -
        ' 20 - 25 = 355 for the parts grid.
        C1FGPGene.Height = CShort(FraCde.Height / 2) - C1FGPGene.Top - TlbFonctions1.Height
        TlbFonctions1.Top = C1FGPGene.Height + C1FGPGene.Top + 2
        TlbFonctions2.Top = TlbFonctions1.Top
        TlbFonctions2.Left = C1FGPGene.Width - TlbFonctions2.Width - 2
        ' The lines grid starts just below TlbFonctions1, so it depends on the parts grid height
        ' set just above.
        C1FGCde.Top = C1FGPGene.Top + C1FGPGene.Height + TlbFonctions1.Height + 2
        C1FGCde.Height = FraCde.Height - C1FGCde.Top - TlbFonctions0.Height - 5
        TlbFonctions0.Top = C1FGCde.Top + C1FGCde.Height + 2

    End Sub

    ''' <summary>
    ''' Returns one more than the largest line id in column 0 of the lines grid, or 1 when the grid
    ''' has no data rows. With ids 1, 2 and 5 it returns 6, so gaps are never reused. Cells are
    ''' compared as numbers through implicit conversion under Option Strict Off.
    ''' </summary>
    Private Function ProchainNumLigne() As Short

        Dim num As Short
        Dim iLig As Short

        num = 1
        For iLig = 1 To C1FGCde.Rows.Count - 1
            If num <= C1FGCde.Item(iLig, 0) Then
                num = C1FGCde.Item(iLig, 0) + 1
            End If
        Next
        ProchainNumLigne = num

    End Function

    ''' <summary>
    ''' Checks the selected part before a line is added. A zero qt_cde passes straight through; any
    ''' other value returns the user's answer to dialog 475/476.
    ''' </summary>
    Private Function OkPiece() As Boolean

        Dim adoRs As DataSet

        ' Rows(0) assumes the selected id exists in pieces.
        OuvrirDataSet("select qt_cde from pieces where id_piece=" & FcStr(C1FGPGene.Item(C1FGPGene.Row, 0)), adoRs)
        If adoRs.Tables(0).Rows(0).Item(0) = 0 Then
            OkPiece = True
        Else
            OkPiece = Obj_Res_SYP.Dialogue(475, 476, "", "", "", "")
        End If
        adoRs.Dispose()

    End Function

    ''' <summary>
    ''' Both radio buttons share this handler; only the one that is now checked reloads the grid.
    ''' </summary>
    Private Sub RdbFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdbFiltre1.Click, RdbFiltre0.Click
        If eventSender.Checked Then
            RemplirC1FGPieces()
        End If
    End Sub

    ''' <summary>
    ''' Button 0 opens the tiers information dialog for vgIdTiers. Button 2 stores the order total
    ''' and may advance the order's state before closing the form. The buttons sit at item indices 0
    ''' and 2, as set up by InitToolStrip in Load.
    ''' </summary>
    Private Sub TlbLignes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbLignes_Button1.Click, _TlbLignes_Button2.Click, _TlbLignes_Button3.Click

        Dim adoRs As DataSet
        Dim Montant As Single
        Dim TlbLignesButton As System.Windows.Forms.ToolStripItem

        TlbLignesButton = CType(eventSender, System.Windows.Forms.ToolStripItem)

        Select Case TlbLignesButton.Owner.Items.IndexOf(TlbLignesButton)
            Case 0
                vgIdTiers_Info = vgIdTiers
                Dim InformationTiers As New frmInformationTiers
                InformationTiers.ShowDialog()
            Case 2
                ' An empty grid writes a zero total directly. Otherwise the total is summed from
                ' the lines table, not from the grid.
                If C1FGCde.Rows.Count = 1 Then
                    ExecuteSQL("update commandes set mt_cde=0 where n_cde=" & FcStr(vgIdCde))
                Else
                    ' Each line adds prix × vol_cde × (1 - v_remise/100), whatever its type.
                    ' Example: price 10, quantity 3 and a 20 discount give 10 × 3 × 0.8 = 24.
                    OuvrirDataSet("select sum(prix*vol_cde*(1-(v_remise/100))) from lignes where n_cde=" & FcStr(vgIdCde), adoRs)
                    ' SUM returns NULL when no line matches, which is stored as a zero total.
                    If IsDBNull(adoRs.Tables(0).Rows(0).Item(0)) Then
                        Montant = 0
                    Else
                        Montant = adoRs.Tables(0).Rows(0).Item(0)
                    End If
                    ExecuteSQL("update commandes set mt_cde=" & FcNum(Montant) & " where n_cde=" & FcStr(vgIdCde))
                    adoRs.Dispose()
                    OuvrirDataSet("select etat_cde from commandes where n_cde=" & FcStr(vgIdCde), adoRs)
                    ' Only an order with etat_cde 1 is offered the move to state 2. Printing is
                    ' offered after that only when vgUtilImprime is 1 and the user confirms a
                    ' second time.
                    If adoRs.Tables(0).Rows(0).Item(0) = 1 Then
                        If Obj_Res_SYP.Dialogue(484, 485, "", "", "", "") Then
                            ExecuteSQL("update commandes set etat_cde=2 where n_cde=" & FcStr(vgIdCde))
                            If vgUtilImprime = 1 Then
                                If Obj_Res_SYP.Dialogue(486, 487, "", "", "", "") Then
                                    ObjImpression.IdFonction = 11
                                    ' The print filter matches commandes.n_cde against the order
                                    ' id enclosed in double quotes (Chr(34)).
                                    ' PrepareExportImpressionCde runs before Imprime.
                                    ObjImpression.ParamCourt = "({commandes.n_cde}=" & Chr(34) & vgIdCde & Chr(34) & ")"
                                    ObjImpression.ParamLong = ""
                                    ObjImpression.Titre = LireChaine(464)
                                    PrepareExportImpressionCde(vgIdCde)
                                    Call ObjImpression.Imprime()
                                End If
                            End If
                        End If
                    End If
                    adoRs.Dispose()
                End If
                ' The form closes on every path of this case once the total is stored.
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' Adds a part line for the part selected in the upper grid. A row must be selected and OkPiece
    ''' must accept it. The dialog is pre-filled with the next free line number.
    ''' </summary>
    Private Sub __TlbFonctions_1_Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles __TlbFonctions_1_Button1.Click

        Dim Ct As String

        If C1FGPGene.Row > 0 Then
            If OkPiece() = True Then
                vgTypeLigneCde = 0
                vgActionLigneCde = 0
                vgIdPiece = C1FGPGene.Item(C1FGPGene.Row, 0)
                Dim FrmLigneCde As New FrmLigneCde
                FrmLigneCde.Prechargement()
                FrmLigneCde.TxtPieces0.Text = ProchainNumLigne()
                FrmLigneCde.ShowDialog()
                If RetourValide = True Then
                    ' Unit index 0 is stored as an empty unit. The edit path maps an empty unit
                    ' back to index 0.
                    If FrmLigneCde.CboUnite.SelectedIndex = 0 Then Ct = "" Else Ct = FrmLigneCde.CboUnite.Text
                    ' The new row follows the Load column order. Delivered quantity starts at "0"
                    ' and the description comes from the parts grid.
                    C1FGCde.AddItem(FrmLigneCde.TxtPieces0.Text & vbTab & FrmLigneCde.TxtPieces2.Text & vbTab & "0" & vbTab & vgIdPiece & vbTab & C1FGPGene.Item(C1FGPGene.Row, 1) & vbTab & FrmLigneCde.TxtPieces3.Text & vbTab & FrmLigneCde.TxtPieces4.Text & vbTab & Ct & vbTab & FrmLigneCde.TxtPieces6.Text & vbTab & FrmLigneCde.TxtPieces7.Text & vbTab & FrmLigneCde.TxtPieces8.Text)
                    C1FGCde.AutoSizeCols()
                    C1FGCde.Row = C1FGCde.Rows.Count - 1
                    C1FGCde.ShowCell(C1FGCde.Row, 0)
                End If
                FrmLigneCde.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles three buttons at indices 0, 2 and 4. Index 0 adds a label line, index 2 edits the
    ''' selected line, and Case Else (index 4) deletes it.
    ''' </summary>
    Private Sub __TlbFonctions_0_Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles __TlbFonctions_0_Button1.Click, __TlbFonctions_0_Button3.Click, __TlbFonctions_0_Button5.Click

        Dim TlbFonctions0Button As System.Windows.Forms.ToolStripItem
        Dim FrmLigneCde As FrmLigneCde
        Dim Ct As String
        Dim QteCde As Single
        Dim adoRs As DataSet

        TlbFonctions0Button = CType(sender, System.Windows.Forms.ToolStripItem)

        Select Case TlbFonctions0Button.Owner.Items.IndexOf(TlbFonctions0Button)
            Case 0
                'Nouvelle ligne libellé
                vgTypeLigneCde = 1
                vgActionLigneCde = 0
                FrmLigneCde = New FrmLigneCde
                FrmLigneCde.Prechargement()
                ' Label lines use the TxtPieces11–17 boxes, while part lines use TxtPieces0–10, so
                ' each branch reads and writes a different set.
                FrmLigneCde.TxtPieces11.Text = ProchainNumLigne()
                FrmLigneCde.ShowDialog()
                If RetourValide = True Then
                    ' A label row leaves columns 3 and 7 empty (consecutive tabs) and puts "1" in
                    ' the conversion column 8.
                    C1FGCde.AddItem(FrmLigneCde.TxtPieces11.Text & vbTab & FrmLigneCde.TxtPieces13.Text & vbTab & "0" & vbTab & vbTab & FrmLigneCde.TxtPieces12.Text & vbTab & FrmLigneCde.TxtPieces14.Text & vbTab & FrmLigneCde.TxtPieces15.Text & vbTab & vbTab & "1" & vbTab & FrmLigneCde.TxtPieces16.Text & vbTab & FrmLigneCde.TxtPieces17.Text)
                    C1FGCde.AutoSizeCols()
                End If
                FrmLigneCde.Dispose()
            Case 2
                If C1FGCde.Row > 0 Then
                    ' An empty part column identifies a label line, and that decides which set of
                    ' dialog boxes is loaded.
                    If Trim(C1FGCde.Item(C1FGCde.Row, 3)) = "" Then
                        vgTypeLigneCde = 1
                    Else
                        vgTypeLigneCde = 0
                    End If
                    vgActionLigneCde = 1
                    FrmLigneCde = New FrmLigneCde
                    FrmLigneCde.Prechargement()
                    If vgTypeLigneCde = 1 Then
                        ' Tag keeps the line id as displayed, separate from the editable Text,
                        ' before the dialog opens.
                        FrmLigneCde.TxtPieces11.Tag = C1FGCde.Item(C1FGCde.Row, 0)
                        FrmLigneCde.TxtPieces11.Text = C1FGCde.Item(C1FGCde.Row, 0)
                        FrmLigneCde.TxtPieces12.Text = C1FGCde.Item(C1FGCde.Row, 4)
                        FrmLigneCde.TxtPieces13.Text = C1FGCde.Item(C1FGCde.Row, 1)
                        FrmLigneCde.TxtPieces14.Text = C1FGCde.Item(C1FGCde.Row, 5)
                        FrmLigneCde.TxtPieces15.Text = C1FGCde.Item(C1FGCde.Row, 6)
                        FrmLigneCde.TxtPieces16.Text = C1FGCde.Item(C1FGCde.Row, 9)
                        FrmLigneCde.TxtPieces17.Text = C1FGCde.Item(C1FGCde.Row, 10)
                        ' Values not held in the grid are read from the lines row matching this
                        ' order and line id.
                        OuvrirDataSet("select qtefact,mt_fact,type_ligne,v_tva from lignes where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & CInt(C1FGCde.Item(C1FGCde.Row, 0)), adoRs)
                        FrmLigneCde.TxtPieces18.Text = AfficheNum(4, adoRs.Tables(0).Rows(0).Item(0))
                        FrmLigneCde.TxtPieces19.Text = AfficheNum(4, adoRs.Tables(0).Rows(0).Item(1))
                        FrmLigneCde.TxtPieces22.Text = AfficheNum(4, adoRs.Tables(0).Rows(0).Item(3))
                        ' type_ligne 1 checks RdbType0; any other value checks RdbType1.
                        If adoRs.Tables(0).Rows(0).Item(2) = 1 Then
                            FrmLigneCde.RdbType0.Checked = True
                        Else
                            FrmLigneCde.RdbType1.Checked = True
                        End If
                        adoRs.Dispose()
                        FrmLigneCde.ShowDialog()
                        If RetourValide = True Then
                            ' Only the grid is updated here. Columns 2, 3, 7 and 8 keep their
                            ' values.
                            C1FGCde.Item(C1FGCde.Row, 0) = FrmLigneCde.TxtPieces11.Text
                            C1FGCde.Item(C1FGCde.Row, 1) = FrmLigneCde.TxtPieces13.Text
                            C1FGCde.Item(C1FGCde.Row, 4) = FrmLigneCde.TxtPieces12.Text
                            C1FGCde.Item(C1FGCde.Row, 5) = FrmLigneCde.TxtPieces14.Text
                            C1FGCde.Item(C1FGCde.Row, 6) = FrmLigneCde.TxtPieces15.Text
                            C1FGCde.Item(C1FGCde.Row, 10) = FrmLigneCde.TxtPieces17.Text
                            C1FGCde.Item(C1FGCde.Row, 9) = FrmLigneCde.TxtPieces16.Text
                        End If
                        FrmLigneCde.Dispose()
                    Else
                        vgIdPiece = C1FGCde.Item(C1FGCde.Row, 3)
                        FrmLigneCde.TxtPieces0.Tag = C1FGCde.Item(C1FGCde.Row, 0)
                        FrmLigneCde.TxtPieces0.Text = C1FGCde.Item(C1FGCde.Row, 0)
                        FrmLigneCde.TxtPieces20.Text = C1FGCde.Item(C1FGCde.Row, 4)
                        FrmLigneCde.TxtPieces2.Text = C1FGCde.Item(C1FGCde.Row, 1)
                        FrmLigneCde.TxtPieces1.Text = vgIdPiece
                        FrmLigneCde.TxtPieces3.Text = C1FGCde.Item(C1FGCde.Row, 5)
                        FrmLigneCde.TxtPieces4.Text = C1FGCde.Item(C1FGCde.Row, 6)
                        If Trim(C1FGCde.Item(C1FGCde.Row, 7)) = "" Then
                            FrmLigneCde.CboUnite.SelectedIndex = 0
                        Else
                            FrmLigneCde.CboUnite.Text = C1FGCde.Item(C1FGCde.Row, 7)
                        End If
                        FrmLigneCde.TxtPieces6.Text = C1FGCde.Item(C1FGCde.Row, 8)
                        FrmLigneCde.TxtPieces7.Text = C1FGCde.Item(C1FGCde.Row, 9)
                        FrmLigneCde.TxtPieces8.Text = C1FGCde.Item(C1FGCde.Row, 10)
                        ' The lines row's qt_livr decides below whether the quantity-related
                        ' fields stay editable.
                        OuvrirDataSet("select qtefact,mt_fact,ref_tiers,qt_livr,v_tva from lignes where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & CInt(C1FGCde.Item(C1FGCde.Row, 0)), adoRs)
                        FrmLigneCde.TxtPieces9.Text = AfficheNum(4, adoRs.Tables(0).Rows(0).Item(0))
                        FrmLigneCde.TxtPieces10.Text = AfficheNum(4, adoRs.Tables(0).Rows(0).Item(1))
                        FrmLigneCde.TxtPieces5.Text = AfficheNum(4, adoRs.Tables(0).Rows(0).Item(2))
                        FrmLigneCde.TxtPieces21.Text = AfficheNum(4, adoRs.Tables(0).Rows(0).Item(4))
                        ' Once some quantity is delivered, the price, discount, unit and
                        ' conversion boxes (grid columns 5–8) are locked.
                        If adoRs.Tables(0).Rows(0).Item(3) > 0 Then
                            FrmLigneCde.TxtPieces3.Enabled = False
                            FrmLigneCde.TxtPieces4.Enabled = False
                            FrmLigneCde.CboUnite.Enabled = False
                            FrmLigneCde.TxtPieces6.Enabled = False
                        End If
                        adoRs.Dispose()
                        FrmLigneCde.ShowDialog()
                        If RetourValide = True Then
                            If FrmLigneCde.CboUnite.SelectedIndex = 0 Then Ct = "" Else Ct = FrmLigneCde.CboUnite.Text
                            C1FGCde.Item(C1FGCde.Row, 0) = FrmLigneCde.TxtPieces0.Text
                            C1FGCde.Item(C1FGCde.Row, 1) = FrmLigneCde.TxtPieces2.Text
                            C1FGCde.Item(C1FGCde.Row, 5) = FrmLigneCde.TxtPieces3.Text
                            C1FGCde.Item(C1FGCde.Row, 6) = FrmLigneCde.TxtPieces4.Text
                            C1FGCde.Item(C1FGCde.Row, 7) = Ct
                            C1FGCde.Item(C1FGCde.Row, 8) = FrmLigneCde.TxtPieces6.Text
                            C1FGCde.Item(C1FGCde.Row, 10) = FrmLigneCde.TxtPieces8.Text
                            C1FGCde.Item(C1FGCde.Row, 9) = FrmLigneCde.TxtPieces7.Text
                        End If
                        FrmLigneCde.Dispose()
                    End If
                End If
            Case Else
                If C1FGCde.Row > 0 Then
                    ' A line with a delivered quantity (column 2) cannot be deleted; message 482
                    ' is shown instead.
                    If CSng(C1FGCde.Item(C1FGCde.Row, 2)) > 0 Then
                        Obj_Res_SYP.Message(482, "")
                        Exit Sub
                    End If
                    If Obj_Res_SYP.Dialogue(23, 481, "", "", "", "") Then
                        ' The part counter change and the line delete are committed together, or
                        ' rolled back together on error.
                        vgTransaction = vgConnexion.BeginTransaction
                        Try
                            If C1FGCde.Item(C1FGCde.Row, 3) <> "" Then
                                ' The quantity removed is vol_cde × vconv_u (columns 1 and 8).
                                ' Example: 5 × 2 = 10 is subtracted from qt_pcde when vgEtatCde is
                                ' 0, and from qt_cde otherwise.
                                QteCde = CType(C1FGCde.Item(C1FGCde.Row, 1) * C1FGCde.Item(C1FGCde.Row, 8), Single)
                                If vgEtatCde = 0 Then
                                    ExecuteSQL("update pieces set qt_pcde=qt_pcde-" & FcNum(QteCde) & " where id_piece=" & FcStr(C1FGCde.Item(C1FGCde.Row, 3)))
                                Else
                                    ExecuteSQL("update pieces set qt_cde=qt_cde-" & FcNum(QteCde) & " where id_piece=" & FcStr(C1FGCde.Item(C1FGCde.Row, 3)))
                                End If
                            End If
                            ExecuteSQL("delete from lignes where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & CInt(C1FGCde.Item(C1FGCde.Row, 0)))
                            vgTransaction.Commit()
                            ' The flag is set only after a successful commit.
                            vgBoolCalcEcrPiece = True
                        Catch ex As Exception
                            ' On failure the grid row is left in place, so the grid still matches
                            ' the database.
                            vgTransaction.Rollback()
                            Obj_Res_SYP.Message(483, "")
                            Exit Sub
                        End Try
                        ' The grid row is removed only after the commit succeeds.
                        C1FGCde.RemoveItem(C1FGCde.Row)
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Button 0 opens part creation and then reloads the parts grid. The other button searches for
    ''' a part and, when one is chosen, appends it to the grid as the selected row.
    ''' </summary>
    Private Sub __TlbFonctions_2_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles __TlbFonctions_2_Button1.Click, __TlbFonctions_2_Button3.Click

        Dim TlbFonctions2Button As System.Windows.Forms.ToolStripItem

        TlbFonctions2Button = CType(sender, System.Windows.Forms.ToolStripItem)
        If TlbFonctions2Button.Owner.Items.IndexOf(TlbFonctions2Button) = 0 Then
            Dim FrmCreaPieces As New FrmCreaPieces
            FrmCreaPieces.ShowDialog()
            RemplirC1FGPieces()
        Else
            Dim FrmChercheCreaPieces As New FrmCherchePiece
            FrmChercheCreaPieces.ShowDialog()
            If RetourValide = True Then
                vgIdPiece_Info = vgIdPiece
                ' PerformClick raises Click, so RdbFiltre_Click reloads the grid in all-parts mode
                ' before the chosen part is appended.
                RdbFiltre0.PerformClick()
                AffichePieceChoisie()
            End If
            FrmChercheCreaPieces.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Chooses the group and family filter through FrmChoixDArbo. There are three outcomes: a
    ''' specific group and family from vgIdGroupe and vgIdFamille, "*" for everything, or empty for
    ''' parts without a group. The grid reloads only when the choice is validated.
    ''' </summary>
    Private Sub CmdGrFam0_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdGrFam0.Click

        Dim FrmDArbo As FrmChoixDArbo

        NumDElem = 6
        FrmDArbo = New FrmChoixDArbo
        FrmDArbo.ShowDialog()
        If RetourValide Then
            If FrmDArbo.RdbChoix0.Checked Then
                TxtFam0.Text = vgIdGroupe
                TxtFam1.Text = vgIdFamille
            Else
                If FrmDArbo.RdbChoix1.Checked Then
                    TxtFam0.Text = "*"
                    TxtFam1.Text = "*"
                Else
                    TxtFam0.Text = ""
                    TxtFam1.Text = ""
                End If
            End If
        End If
        FrmDArbo.Dispose()
        ' RetourValide is global, so it can still be read after the dialog is disposed.
        If RetourValide Then
            RemplirC1FGPieces()
        End If

    End Sub

    ''' <summary>
    ''' Chooses the group and family through FrmDArboElem with SelectGroupe set. Its two labels are
    ''' copied into the filter boxes, and the grid reloads only when the choice is validated.
    ''' </summary>
    Private Sub CmdGrFam1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdGrFam1.Click

        Dim FrmChoix01 As FrmDArboElem

        NumDElem = 6
        SelectGroupe = True

        FrmChoix01 = New FrmDArboElem
        FrmChoix01.ShowDialog()

        If RetourValide Then
            TxtFam0.Text = FrmChoix01.LblChoix0.Text
            TxtFam1.Text = FrmChoix01.LblChoix1.Text
        End If
        FrmChoix01.Dispose()

        If RetourValide Then
            RemplirC1FGPieces()
        End If

    End Sub

    Private Sub C1FGPGene_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles C1FGPGene.DoubleClick

        ' A double-click acts as the add-part-line button, including the OkPiece check.
        __TlbFonctions_1_Button1.PerformClick()

    End Sub

    ''' <summary>
    ''' On a right-click with a selected row, the shared context menu vgMenuPiece is set up. Globals
    ''' give it the part id, the grid and this form's title, and the menu becomes the form's context
    ''' menu.
    ''' </summary>
    Private Sub C1FGPGene_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles C1FGPGene.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGPGene.Row > 0 Then
            vgIdPiece_Info = C1FGPGene.Item(C1FGPGene.Row, 0)
            vgC1FGPrGrid = C1FGPGene
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub

    Private Sub C1FGCde_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles C1FGCde.DoubleClick

        __TlbFonctions_0_Button3.PerformClick()

    End Sub

    Private Sub C1FGCde_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles C1FGCde.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGCde.Row > 0 Then
            ' For a label line, column 3 is empty, so vgIdPiece_Info is set to an empty value.
            vgIdPiece_Info = C1FGCde.Item(C1FGCde.Row, 3)
            vgC1FGPrGrid = C1FGCde
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub
End Class
