' Lets the user pick parts from a list, stage a quantity and unit price for each, then post them
' all as stock entries for the current store (vgIdMagasin) and address (vgIdAdresse).
' AffichePiecesChoix fills the upper grid C1FGPGene, filtered either by group and family
' (TxtFam0/TxtFam1) or by the supplier chosen in C1Cbo_Tiers. Toolbar buttons and double-clicks
' open FrmAjoutStock to add or edit rows of the lower grid C1FGStock, whose columns are quantity,
' part id, price and description. Validation writes every row in one transaction on vgConnexion,
' then opens FrmGestionUniques for parts flagged unique. Dialogs report back through shared
' globals such as RetourValide and vgIdPiece, so these are read right after ShowDialog returns.
Option Strict Off
Option Explicit On
Partial Friend Class FrmEntrerPieces
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Sets NumDElem before showing FrmChoixDArbo, then maps the choice to TxtFam0/TxtFam1: the
    ''' chosen group and family, "*" for all parts, or empty for parts with no group.
    ''' AffichePiecesChoix turns these three states into its where clause.
    ''' </summary>
    Private Sub CmdGrFam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdGrFam.Click
        NumDElem = 6
        Dim FrmAct As New FrmChoixDArbo
        FrmAct.ShowDialog()
        If RetourValide Then
            If FrmAct.RdbChoix0.Checked Then
                TxtFam0.Text = vgIdGroupe
                TxtFam1.Text = vgIdFamille
            Else
                If FrmAct.RdbChoix1.Checked Then
                    TxtFam0.Text = "*"
                    TxtFam1.Text = "*"
                Else
                    TxtFam0.Text = ""
                    TxtFam1.Text = ""
                End If
            End If
            ' If filter 1 is already checked, refresh directly; otherwise PerformClick checks it
            ' and RdbFiltre_Click refreshes, so the list is rebuilt once either way.
            If RdbFiltre1.Checked = True Then
                AffichePiecesChoix()
            Else
                RdbFiltre1.PerformClick()
            End If
        End If
        FrmAct.Dispose()
    End Sub
    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
        Dim Lig As Short
        Dim IdPiece As String
        Lig = 1
        vgTransaction = vgConnexion.BeginTransaction()
        Try
            Dim QteAnc As Single
            ' Row 0 is the header, so staged rows run from 1 to Rows.Count - 1.
            Do Until Lig = C1FGStock.Rows.Count
                C1FGStock.Row = Lig
                IdPiece = C1FGStock.Item(Lig, 1)
                Dim QteEntre As Single
                QteEntre = C1FGStock.Item(Lig, 0) 'Valeur cellule
                Dim PrixEntre As Single
                PrixEntre = C1FGStock.Item(Lig, 2) 'Valeur cellule
                Dim RsStock As DataSet
                ' The stock table holds one row per store, address and part: an existing row is
                ' incremented, otherwise a new one is inserted.
                OuvrirDataSet("select qte_stockee from stock where id_mag=" & FcStr(vgIdMagasin) & " and id_adr=" & FcStr(vgIdAdresse) & " and id_piece=" & FcStr(IdPiece), RsStock)
                If RsStock.Tables(0).Rows.Count > 0 Then
                    ExecuteSQL("update stock set qte_stockee=qte_stockee+" & FcNum(QteEntre) & " where id_adr=" & FcStr(vgIdAdresse) & " and id_mag=" & FcStr(vgIdMagasin) & " and id_piece=" & FcStr(IdPiece))
                Else
                    ExecuteSQL("insert into stock values(" & FcStr(IdPiece) & "," & FcStr(vgIdMagasin) & "," & FcStr(vgIdAdresse) & "," & FcNum(QteEntre) & ")")
                End If
                RsStock.Dispose()
                Dim RsPieces As DataSet
                OuvrirDataSet("select qte_stock,prix,qt_dispo,idinterv from pieces where id_piece=" & FcStr(IdPiece), RsPieces)
                Dim strIdInterv As String
                strIdInterv = FcStr(RsPieces.Tables(0).Rows(0)(3))
                QteAnc = RsPieces.Tables(0).Rows(0)(0)
                Dim QteNouv As Single
                Dim PrixNouv As Single
                Dim QtDispo As Single
                ' Example with a negative stored quantity: -3 on hand and 5 entered gives a new
                ' stock of 5 and a logged quantity of 5 - (-3) = 8. Price and available quantity
                ' restart from the entry. The stock table above was already updated with the
                ' original 5.
                If QteAnc < 0 Then
                    QteNouv = QteEntre
                    QteEntre = QteEntre - QteAnc
                    PrixNouv = PrixEntre
                    QtDispo = QteNouv
                Else
                    ' Weighted average example: 10 on hand at 4.00 plus 5 entered at 7.00 gives
                    ' QteNouv 15 and PrixNouv (10*4 + 5*7) / 15 = 5.00, and qt_dispo grows by 5.
                    QteNouv = QteEntre + QteAnc
                    PrixNouv = (QteAnc * RsPieces.Tables(0).Rows(0)(1) + QteEntre * PrixEntre) / QteNouv
                    QtDispo = RsPieces.Tables(0).Rows(0)(2) + QteEntre
                End If
                ' strIdInterv was already formatted by FcStr when read, so it is concatenated as
                ' is. The movement row logs the entered quantity, the new total and the entry
                ' price.
                ExecuteSQL("insert into mvts_pieces values(" & FcStr(IdPiece) & "," & FcStr(LireChaine(286)) & "," & FcDate(2, Now) & "," & FcNum(QteEntre) & "," & FcNum(QteNouv) & "," & FcNum(PrixEntre) & ",null,null,null," & FcStr(vgIdMagasin) & "," & FcStr(vgIdAdresse) & "," & strIdInterv & ",null,null,null,5,null,null,null,null,null,null," & FcStr(vgId_Util) & ")")
                ExecuteSQL("update pieces set prix=" & FcNum(PrixNouv) & ",qte_stock=" & FcNum(QteNouv) & ",qt_dispo=" & FcNum(QtDispo) & " where id_piece=" & FcStr(IdPiece))
                RsPieces.Dispose()
                Lig = Lig + 1
            Loop
            ' The commit comes only after every row succeeds. Any exception rolls back the whole
            ' batch, shows message 285 and leaves the form open with the staged grid intact.
            vgTransaction.Commit()
        Catch
            vgTransaction.Rollback()
            Obj_Res_SYP.Message(285, "")
            Exit Sub
        End Try
        ' This second pass runs after the commit and outside the transaction. For each part whose
        ' unicite is 1, it opens FrmGestionUniques with vgActionUniques = 1 and vgQteUniques set
        ' by Int to the updated stock total, e.g. 7.6 becomes 7.
        Lig = 1
        Do Until Lig = C1FGStock.Rows.Count
            IdPiece = C1FGStock.Item(Lig, 1)
            Dim RsPieces As DataSet
            OuvrirDataSet("select qte_stock,unicite from pieces where id_piece=" & FcStr(IdPiece), RsPieces)
            If RsPieces.Tables(0).Rows(0)(1) = 1 Then
                vgIdPiece = IdPiece
                vgActionUniques = 1
                vgQteUniques = Int(RsPieces.Tables(0).Rows(0)(0))
                Dim FrmAct As New FrmGestionUniques
                FrmAct.ShowDialog()
                FrmAct.Dispose()
            End If
            RsPieces.Dispose()
            Lig = Lig + 1
        Loop
        ' Tells the caller that the entry was posted.
        RetourValide = True
        vgBoolCalcEcrPiece = True
        Me.Close()
    End Sub
    ''' <summary>
    ''' Configures buttons and toolbars, labels both grids and loads the initial part list. The
    ''' part-creation toolbar TlbFonctions2 is shown only when the fourth character of DroitsTLBEnvi
    ''' is "1".
    ''' </summary>
    Private Sub FrmEntrerPieces_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Obj_Res_SYP.InitBouton(Me.CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(Me.CmdVA1, 3, 0, 0)
        Obj_Res_SYP.InitToolStrip(Me.TlbFonctions0, 2, New Short() {0, 2}, New Short() {39, 40}, New Short() {213, 214})
        Obj_Res_SYP.InitToolStrip(Me.TlbFonctions1, 1, New Short() {0}, New Short() {41}, New Short() {211})
        If Mid(DroitsTLBEnvi, 4, 1) = "1" Then
            Obj_Res_SYP.InitToolStrip(Me.TlbFonctions2, 1, New Short() {0}, New Short() {30}, New Short() {75})
        Else
            TlbFonctions2.Visible = False
        End If
        RemplirC1Combo(C1Cbo_Tiers, LireChaine(424), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where fourni = 1", "id_tiers", True, False, False, False)
        Me.Text = LireChaine(534) & " " & vgIdMagasin & " - " & vgIdAdresse
        RdbFiltre1.Text = LireChaine(225) & " " & strTabVocab(7)
        RdbFiltre2.Text = LireChaine(536)
        ' With "*" in TxtFam0, the group filter selects all parts, whatever TxtFam1 holds.
        TxtFam0.Text = "*"
        C1FGPGene.Cols(0).Caption = strTabVocab(11)
        C1FGPGene.Cols(1).Caption = LireChaine(29)
        C1FGPGene.Cols(2).Caption = LireChaine(35)
        Init_C1FG(C1FGPGene, 2)
        ' These captions follow the column order used by the rows added from FrmAjoutStock:
        ' quantity, part id, price, description.
        C1FGStock.Cols(0).Caption = LireChaine(326)
        C1FGStock.Cols(1).Caption = strTabVocab(11)
        C1FGStock.Cols(2).Caption = LireChaine(114)
        C1FGStock.Cols(3).Caption = LireChaine(29)
        Init_C1FG(C1FGStock, 2)
        AffichePiecesChoix()
    End Sub
    ''' <summary>
    ''' Refills C1FGPGene from pieces, using either the group/family filter (RdbFiltre1) or the
    ''' supplier catalogue (otherwise).
    ''' </summary>
    Private Sub AffichePiecesChoix()
        Dim OpsChoixPiece As String
        If RdbFiltre1.Checked Then
            ' Examples: TxtFam0 "A" with TxtFam1 "*" filters on id_grfp only; if both are set, it
            ' also filters on id_fp; empty selects parts with no group.
            If TxtFam0.Text = "" Then
                OpsChoixPiece = "where id_grfp is null"
            Else
                If TxtFam0.Text <> "*" Then
                    If TxtFam1.Text = "*" Then
                        OpsChoixPiece = "where id_grfp = " & FcStr(TxtFam0.Text)
                    Else
                        OpsChoixPiece = "where id_grfp = " & FcStr(TxtFam0.Text) & " and id_fp = " & FcStr(TxtFam1.Text)
                    End If
                Else
                    OpsChoixPiece = ""
                End If
            End If
            Dim RsPieces As DataSet
            OuvrirDataSet("select id_piece,des_piece,ref_fab from pieces " & OpsChoixPiece & " order by id_piece", RsPieces)
            RemplirC1FG_DS(C1FGPGene, RsPieces, 1, 0, 3, New Short() {0, 1, 2}, New Char() {"T", "T", "T"}, True)
            RsPieces.Dispose()
        Else
            ' A SelectedIndex of 0 or less does not count as a supplier, so the grid is cut back
            ' to its header row. Otherwise, catalogues is joined to pieces on the supplier code in
            ' the combo text.
            If C1Cbo_Tiers.SelectedIndex > 0 Then
                Dim RsPieces As DataSet
                OuvrirDataSet("select catalogues.id_piece,des_piece,ref_fab from pieces,catalogues where catalogues.id_piece = pieces.id_piece and catalogues.id_tiers=" & FcStr(C1Cbo_Tiers.Text) & " order by catalogues.id_piece", RsPieces)
                RemplirC1FG_DS(C1FGPGene, RsPieces, 1, 0, 3, New Short() {0, 1, 2}, New Char() {"T", "T", "T"}, True)
                RsPieces.Dispose()
            Else
                C1FGPGene.Rows.Count = 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' Splits the frame: the upper grid takes half its height minus the toolbar, and the lower grid
    ''' takes the rest above the bottom toolbar. The OK and cancel buttons sit 60 pixels either side
    ''' of the centre. With On Error Resume Next, a failing assignment is skipped instead of raised.
    ''' </summary>
    Private Sub FrmEntrerPieces_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        FraCde.Width = Me.ClientSize.Width - FraCde.Left
        C1FGPGene.Width = FraCde.Width - C1FGPGene.Left
        C1FGStock.Left = C1FGPGene.Left
        C1FGStock.Width = C1FGPGene.Width
        FraCde.Height = Me.ClientSize.Height - FraCde.Top
        C1FGPGene.Height = CShort(FraCde.Height / 2) - C1FGPGene.Top - TlbFonctions1.Height
        TlbFonctions1.Top = C1FGPGene.Top + C1FGPGene.Height + 2
        TlbFonctions2.Top = TlbFonctions1.Top
        TlbFonctions2.Left = C1FGPGene.Width - TlbFonctions2.Width - 8
        C1FGStock.Top = TlbFonctions1.Top + TlbFonctions1.Height + 2
        C1FGStock.Height = FraCde.Height - C1FGStock.Top - TlbFonctions0.Height - 10
        TlbFonctions0.Top = C1FGStock.Top + C1FGStock.Height + 2
        CmdVA0.Top = TlbFonctions0.Top
        CmdVA1.Top = CmdVA0.Top
        CmdVA0.Left = Int(Me.ClientSize.Width / 2) - 60
        CmdVA1.Left = Int(Me.ClientSize.Width / 2) + 60
    End Sub
    ''' <summary>
    ''' Both radio buttons share this handler, and eventSender is late-bound under Option Strict
    ''' Off. Only the button that ends up checked refreshes the list.
    ''' </summary>
    Private Sub RdbFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdbFiltre1.Click, RdbFiltre2.Click
        If eventSender.Checked Then
            AffichePiecesChoix()
        End If
    End Sub
    ''' <summary>
    ''' Button index 0 edits the selected staged row; the other button deletes it after
    ''' confirmation.
    ''' </summary>
    Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles __TlbFonctions_0_Button1.Click, __TlbFonctions_0_Button3.Click
        Dim button As ToolStripItem = eventSender
        Dim Index As Integer = button.Owner.Items.IndexOf(button)
        If Index = 0 Then
            If C1FGStock.Row > 0 Then
                Dim Lig As Short
                Lig = C1FGStock.Row
                vgIdPiece = C1FGStock.Item(Lig, 1)
                Dim FrmAct As New FrmAjoutStock
                ' Pre-fills the dialog with the row's quantity and price and writes them back only
                ' if it returns valid.
                FrmAct.TxtPieces0.Text = CStr(C1FGStock.Item(Lig, 0))
                FrmAct.TxtPieces1.Text = CStr(C1FGStock.Item(Lig, 2))
                FrmAct.ShowDialog()
                If RetourValide Then
                    C1FGStock.Item(Lig, 0) = FrmAct.TxtPieces0.Text
                    C1FGStock.Item(Lig, 2) = FrmAct.TxtPieces1.Text
                End If
                FrmAct.Dispose()
            End If
        Else
            If C1FGStock.Row > 0 Then
                If Obj_Res_SYP.Dialogue(540, 584, "", "", "", "") Then
                    C1FGStock.RemoveItem(C1FGStock.Row)
                End If
            End If
        End If
    End Sub
    Private Sub C1Cbo_Tiers_Close(sender As Object, e As EventArgs) Handles C1Cbo_Tiers.Close
        C1FGPGene.Select()
    End Sub
    ''' <summary>
    ''' Leaving the supplier combo switches to the supplier filter through PerformClick, or
    ''' refreshes if that filter is already on.
    ''' </summary>
    Private Sub C1Cbo_Tiers_LostFocus(sender As Object, e As EventArgs) Handles C1Cbo_Tiers.LostFocus
        If RdbFiltre2.Checked Then
            AffichePiecesChoix()
        Else
            RdbFiltre2.PerformClick()
        End If
    End Sub
    Private Sub CmdVA1_Click(sender As Object, e As EventArgs) Handles CmdVA1.Click
        RetourValide = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stages the selected part. Its column order must match what CmdVa0_Click reads: quantity in
    ''' column 0, id in column 1, price in column 2.
    ''' </summary>
    Private Sub __TlbFonctions_1_Button1_Click(sender As Object, e As EventArgs) Handles __TlbFonctions_1_Button1.Click
        If C1FGPGene.Row > 0 Then
            vgIdPiece = C1FGPGene.Item(C1FGPGene.Row, 0)
            Dim FrmAct As New FrmAjoutStock
            FrmAct.ShowDialog()
            If RetourValide Then
                C1FGStock.AddItem(FrmAct.TxtPieces0.Text & vbTab & vgIdPiece & vbTab & FrmAct.TxtPieces1.Text & vbTab & C1FGPGene.Item(C1FGPGene.Row, 1))
                C1FGStock.AutoSizeCols()
            End If
            FrmAct.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the list after creating a part so that the new part can be picked.
    ''' </summary>
    Private Sub __TlbFonctions_2_Button1_Click(sender As Object, e As EventArgs) Handles __TlbFonctions_2_Button1.Click
        Dim FrmAct As New FrmCreaPieces
        FrmAct.ShowDialog()
        FrmAct.Dispose()
        AffichePiecesChoix()
    End Sub

    Private Sub C1FGPGene_DoubleClick(sender As Object, e As EventArgs) Handles C1FGPGene.DoubleClick
        __TlbFonctions_1_Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' A right-click stores the part, grid and title in shared globals and attaches the shared
    ''' vgMenuPiece menu, which stays assigned to the form afterwards.
    ''' </summary>
    Private Sub C1FGPGene_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FGPGene.MouseDown
        If e.Button = MouseButtons.Right And C1FGPGene.Row > 0 Then
            vgIdPiece_Info = C1FGPGene.Item(C1FGPGene.Row, 0)
            vgC1FGPrGrid = C1FGPGene
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub

    Private Sub C1FGStock_DoubleClick(sender As Object, e As EventArgs) Handles C1FGStock.DoubleClick
        __TlbFonctions_0_Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Same as for C1FGPGene, but the part id is in column 1 of the staged grid.
    ''' </summary>
    Private Sub C1FGStock_MouseDown(sender As Object, e As MouseEventArgs) Handles C1FGStock.MouseDown
        If e.Button = MouseButtons.Right And C1FGStock.Row > 0 Then
            vgIdPiece_Info = C1FGStock.Item(C1FGStock.Row, 1)
            vgC1FGPrGrid = C1FGStock
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub
End Class
