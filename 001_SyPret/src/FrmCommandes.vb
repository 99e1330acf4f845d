' Lists orders in a grid, filtered by a date range, six state check boxes, a supplier, an emitter
' and a part, and shows the selected order's lines in a panel that can be shown or hidden.
' AfficheCommandes builds one SQL condition from all filters and reloads the grid only when that
' condition differs from strReqEnCours, so handlers that change data first clear strReqEnCours to
' force a reload. Toolbar buttons open other forms to create, edit, cut, deliver, analyse, scan
' barcodes or print, passing the order through shared vg* values and reading RetourValide after
' each dialog. Closing, reactivating and deleting are done here with direct SQL updates that
' adjust the parts' ordered quantities, then set vgBoolCalcEcrPiece. RemplirVsFLignes refills the
' lines grid after each reload and, while the panel is open, after each change of the selected
' order.
Imports C1.Win.C1FlexGrid

Friend Class FrmCommandes

    ''' <summary>
    ''' Start date saved when either date box gets focus; TxtDate0_Leave puts it back if the typed
    ''' text is not a valid date.
    ''' </summary>
    Dim vDateMin As Date

    ''' <summary>
    ''' End date saved when either date box gets focus; TxtDate1_Leave puts it back if the typed
    ''' text is not a valid date.
    ''' </summary>
    Dim vDateMax As Date

    ' Pour Ènoncer la strings de la requÍte qui lance le temps de rÈponse
    Dim strReqEnCours As String = ""

    ''' <summary>
    ''' True while the lines panel FraLignes is shown. It drives the layout in FrmCommandes_Resize
    ''' and decides whether selection changes refill the lines grid.
    ''' </summary>
    Dim bLignesVisible As Boolean

    ' DÈclare le style du quadrillage de la cellule en fonction
    ' de la commande en retard.
    Private RetardStyle As C1.Win.C1FlexGrid.CellStyle

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private rg As CellRange

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Fonction qui dÈselectionne un Ètat
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ChkEtat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkEtat3.Click, ChkEtat5.Click, ChkEtat4.Click, ChkEtat2.Click, ChkEtat1.Click, ChkEtat0.Click
        ' Each of the six state boxes reruns the query. The state part of the condition changes,
        ' so the strReqEnCours check lets the reload through.
        AfficheCommandes()
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Fonction permettant d'afficher ou de masquer les lignes
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub CmdLigne_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdLigne.Click
        ' The flag still holds the old visibility here. It is inverted only after the panel has
        ' changed.
        If bLignesVisible Then
            ' Masquer les lignes
            FraLignes.Visible = False
            CmdLigne.Text = ">>"
        Else
            ' Afficher les Lignes de la commande
            RemplirVsFLignes()
            ' The grid is filled before the panel is shown, so the user never sees lines from a
            ' previously selected order.
            FraLignes.Visible = True
            CmdLigne.Text = "<<"
        End If
        ' The flag must flip before the resize call below, because FrmCommandes_Resize reads it to
        ' choose between the two layouts.
        bLignesVisible = Not bLignesVisible
        ' Lays out the grids again for the new panel state without waiting for a real resize
        ' event.
        FrmCommandes_Resize(Me, New System.EventArgs())
    End Sub
    ' With no state box checked, AfficheCommandes lists every state.
    Private Function AucunEtatCoche() As Boolean
        ' Indeterminate boxes also count as unchecked, because each test is "not Checked" rather
        ' than "Unchecked".
        Return ChkEtat0.CheckState <> CheckState.Checked And ChkEtat1.CheckState <> CheckState.Checked And ChkEtat2.CheckState <> CheckState.Checked And ChkEtat3.CheckState <> CheckState.Checked And ChkEtat4.CheckState <> CheckState.Checked And ChkEtat5.CheckState <> CheckState.Checked
    End Function

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Routine de remplissage du FG des Lignes
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub RemplirVsFLignes()
        Dim rsLgn, rsPcs As DataSet

        ' Row 0 is the header, so a value of 0 or less means no order is selected and the lines
        ' grid is left as it was.
        If C1FGCdes.Row > 0 Then
            ' Column 1 of the orders grid holds the order number (n_cde). The lines come back in
            ' id_ligne order, and the column positions used below follow this select list.
            OuvrirDataSet("select id_ligne,type_ligne,vol_cde,qt_livr,prix,id_piece,lib_mo,comm " & _
                          "from lignes where n_cde=" & FcStr(C1FGCdes(C1FGCdes.Row, 1)) & " order by id_ligne", rsLgn)
            ' Setting the count to 1 keeps only the header row, which clears the lines of the
            ' previously shown order.
            C1FGLignes.Rows.Count = 1
            For i As Integer = 0 To rsLgn.Tables(0).Rows.Count - 1
                ' A type_ligne of 0 marks a line tied to a part. Only those lines look up the part
                ' description from pieces. Other lines show their own label lib_mo in that column
                ' and leave the part column empty.
                If rsLgn.Tables(0).Rows(i)(1) = 0 Then
                    OuvrirDataSet("select des_piece from pieces where id_piece =" & FcStr(rsLgn.Tables(0).Rows(i)(5)), rsPcs)
                    ' The tab-separated fields fill the grid columns in order: line id, ordered
                    ' volume, delivered quantity, price, part id, part description, comment. Each
                    ' part line runs its own query on pieces.
                    C1FGLignes.AddItem(rsLgn.Tables(0).Rows(i)(0) & vbTab & _
                                       AfficheNum(5, rsLgn.Tables(0).Rows(i)(2)) & vbTab & _
                                       AfficheNum(5, rsLgn.Tables(0).Rows(i)(3)) & vbTab & _
                                       AfficheNum(7, rsLgn.Tables(0).Rows(i)(4)) & vbTab & _
                                       rsLgn.Tables(0).Rows(i)(5) & vbTab & rsPcs.Tables(0).Rows(0)(0) & vbTab & _
                                       AfficheStr(rsLgn.Tables(0).Rows(i)(7)))
                    rsPcs.Dispose()
                Else
                    C1FGLignes.AddItem(rsLgn.Tables(0).Rows(i)(0) & vbTab & _
                                       AfficheNum(5, rsLgn.Tables(0).Rows(i)(2)) & vbTab & _
                                       AfficheNum(5, rsLgn.Tables(0).Rows(i)(3)) & vbTab & _
                                       AfficheNum(7, rsLgn.Tables(0).Rows(i)(4)) & vbTab & vbTab & rsLgn.Tables(0).Rows(i)(6) & vbTab & _
                                       AfficheStr(rsLgn.Tables(0).Rows(i)(7)))
                End If
            Next
            rsLgn.Dispose()
            ' Widths are recomputed after every refill, so the columns fit the longest value of
            ' the current order.
            C1FGLignes.AutoSizeCols()
        End If
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Routine de recherche de tous les details d'une cde donnÈe
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub CmdPiece_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdPiece.Click
        ' The search dialog reports through shared state: RetourValide tells whether a part was
        ' picked and vgIdPiece holds it.
        Dim FrmRecherchePiece As New FrmCherchePiece
        FrmRecherchePiece.ShowDialog()

        ' A cancelled search empties the part box, which also removes the part filter from the
        ' next query.
        If RetourValide Then
            TxtPiece.Text = vgIdPiece
        Else
            TxtPiece.Text = ""
        End If
        AfficheCommandes()
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub FrmCommandes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rsCdes As DataSet
        Dim I As Short

        ' All visible texts come from the string table through LireChaine, so changing a caption
        ' means changing the table entry, not this code.
        Me.Text = LireChaine(412) 'Commandes

        LblDate0.Text = LireChaine(252) 'Date d√©but
        LblDate1.Text = LireChaine(253) 'Date fin
        LblPiece.Text = LireChaine(219) 'piÈce

        Obj_Res_SYP.InitBouton(CmdPiece, 46, 0, 295)

        ' The start date defaults to the oldest order date among orders not in state 5. The min()
        ' gives DBNull when no such order exists.
        OuvrirDataSet("select min(dcde) from commandes where etat_cde<>5", rsCdes)

        If Not IsDBNull(rsCdes.Tables(0).Rows(0)(0)) Then
            TxtDate0.Text = (AfficheDate(0, rsCdes.Tables(0).Rows(0)(0)))
        Else
            ' With no open order, the range starts one month before today. For example, when
            ' loaded on the 15th of a month, the range starts on the 15th of the month before.
            TxtDate0.Text = AfficheDate(0, DateAdd(Microsoft.VisualBasic.DateInterval.Month, -1, Today))
        End If
        rsCdes.Dispose()

        ' The end date always starts at today, so orders dated after today are hidden until the
        ' user widens the range.
        TxtDate1.Text = AfficheDate(0, Today)

        ' Initialise les ÈlÈments du cadre d'Ètat
        ChkEtat0.Text = LireChaine(418) 'En saisie
        ChkEtat1.Text = LireChaine(419) 'En attente BL
        ChkEtat2.Text = LireChaine(420) 'En attente Facture
        ChkEtat3.Text = LireChaine(421) 'Facture
        ChkEtat4.Text = LireChaine(422) 'BL et Facture
        ChkEtat5.Text = LireChaine(423) 'Cloturee

        ' Toolbar items get their images and tooltips by position. The first array lists the even
        ' indexes 0 to 18, which are the same positions TlbCdes_ButtonClick switches on.
        Obj_Res_SYP.InitToolStrip(TlbCdes, 10, New Short() {0, 2, 4, 6, 8, 10, 12, _
                                                            14, 16, 18}, _
                                                New Short() {30, 22, 25, 23, 50, 75, 73, _
                                                                       77, 26, 27}, _
                                                New Short() {75, 17, 20, 18, 415, 414, 417, _
                                                                       555, 21, 22})

        Obj_Res_SYP.InitToolStrip(TlbFonctions, 1, New Short() {0}, New Short() {39}, New Short() {203})

        ' The second character of DroitsTLBPieces gates editing. Without it, items 0 to 17 are
        ' hidden and only item 18, the close button, stays visible.
        If Mid(DroitsTLBPieces, 2, 1) <> "1" Then
            For I = 0 To 17
                TlbCdes.Items(I).Visible = False
            Next I
        Else
            ' With barcodes disabled, item 14 (the barcode button) and item 15 next to it are
            ' hidden.
            If vgUtiliseCB = 0 Then
                TlbCdes.Items(14).Visible = False
                TlbCdes.Items(15).Visible = False
            End If
        End If

        C1FGCdes.Cols(0).Caption = LireChaine(183) 'PrioritÈ
        C1FGCdes.Cols(1).Caption = LireChaine(264) 'Commande
        C1FGCdes.Cols(2).Caption = LireChaine(433) 'C le
        C1FGCdes.Cols(3).Caption = LireChaine(434) 'D liv
        C1FGCdes.Cols(4).Caption = LireChaine(84) 'Fournisseur
        C1FGCdes.Cols(5).Caption = LireChaine(407) 'Emetteur
        C1FGCdes.Cols(6).Caption = LireChaine(33) 'Etat
        C1FGCdes.Cols(7).Caption = LireChaine(428) 'Montant
        C1FGCdes.Cols(8).Caption = LireChaine(426) 'Commentaire

        ' Column captions are set before Init_C1FG and alignments after it, the same order as for
        ' the lines grid below.
        Init_C1FG(C1FGCdes, 2)

        C1FGCdes.Cols(0).TextAlign = TextAlignEnum.RightCenter
        C1FGCdes.Cols(1).TextAlign = TextAlignEnum.LeftCenter
        C1FGCdes.Cols(2).TextAlign = TextAlignEnum.CenterCenter
        C1FGCdes.Cols(3).TextAlign = TextAlignEnum.CenterCenter
        C1FGCdes.Cols(4).TextAlign = TextAlignEnum.LeftCenter
        C1FGCdes.Cols(5).TextAlign = TextAlignEnum.LeftCenter
        C1FGCdes.Cols(6).TextAlign = TextAlignEnum.LeftCenter
        C1FGCdes.Cols(7).TextAlign = TextAlignEnum.RightCenter
        C1FGCdes.Cols(8).TextAlign = TextAlignEnum.LeftCenter

        ' DÈclare le style du quadrillage de la cellule en fonction
        ' de la commande en retard.
        RetardStyle = C1FGCdes.Styles(CellStyleEnum.FirstCustomStyle)
        ' The style is taken from the grid's first custom slot and changed in place.
        ' AfficheCommandes and AfficheUneCde then apply it to columns 1 to 4 of late orders.
        RetardStyle.Name = "RetardStyle"
        RetardStyle.ForeColor = System.Drawing.Color.Red
        RetardStyle.BackColor = System.Drawing.Color.LightYellow

        C1FGLignes.Cols(0).Caption = LireChaine(320) 'Piece
        C1FGLignes.Cols(1).Caption = LireChaine(325) 'Vol Cde
        C1FGLignes.Cols(2).Caption = LireChaine(326) 'Vol Livre
        C1FGLignes.Cols(3).Caption = LireChaine(114) 'Prix
        C1FGLignes.Cols(4).Caption = strTabVocab(11) ' Libelle
        C1FGLignes.Cols(5).Caption = LireChaine(29) 'Piece Intitule
        C1FGLignes.Cols(6).Caption = LireChaine(31) 'Piece Specif

        Init_C1FG(C1FGLignes, 2)

        C1FGLignes.Cols(0).TextAlign = TextAlignEnum.RightCenter
        C1FGLignes.Cols(1).TextAlign = TextAlignEnum.RightCenter
        C1FGLignes.Cols(2).TextAlign = TextAlignEnum.RightCenter
        C1FGLignes.Cols(3).TextAlign = TextAlignEnum.RightCenter
        C1FGLignes.Cols(4).TextAlign = TextAlignEnum.LeftCenter
        C1FGLignes.Cols(5).TextAlign = TextAlignEnum.LeftCenter
        C1FGLignes.Cols(6).TextAlign = TextAlignEnum.LeftCenter

        ' Both combos fill from the database. Elsewhere a SelectedIndex of 0 adds no supplier or
        ' emitter filter, so the list starts unfiltered on those two fields.
        RemplirC1Combo(C1Cbo_Tiers, LireChaine(424), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where fourni=1", "id_tiers", False, True, False, False)
        RemplirC1Combo(C1Cbo_Emetteurs, LireChaine(425), "utilisateurs", 2, LireChaine(88) & ";" & LireChaine(142), "nom,prenom", "", "nom", False, True, False, False)

        ' The panel starts hidden. Together with the empty strReqEnCours, this lets the first
        ' AfficheCommandes always load the grid.
        bLignesVisible = False
        AfficheCommandes()
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Routine qui ouvre la ligne ÈditÈe
    ''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click
        Dim Bouton As System.Windows.Forms.ToolStripItem = eventSender
        Dim rsUneCde As DataSet
        Dim NoLigneCde As Short

        ' Line editing needs the same right as the toolbar. Without it, a click does nothing at
        ' all, not even a beep.
        If Mid(DroitsTLBPieces, 2, 1) = "1" Then
            ' Both grids need a selected data row, because the line id comes from the lines grid
            ' and the order number from the orders grid.
            If C1FGLignes.Row > 0 And C1FGCdes.Row > 0 Then
                ' Column 6 holds the displayed state text. Orders showing string 454, which the
                ' state mapping gives to state 5, cannot be opened for line editing.
                If C1FGCdes(C1FGCdes.Row, 6) <> LireChaine(454) Then
                    ' The row index is kept so the same row can be selected again after the list
                    ' is reloaded.
                    NoLigneCde = C1FGCdes.Row
                    ' Action code 3 together with vgNumLigneCde selects editing of one line,
                    ' unlike codes 0 to 2 set in TlbCdes_ButtonClick.
                    vgActionCde = 3 ' Modifie
                    vgNumLigneCde = C1FGLignes(C1FGLignes.Row, 0)
                    vgIdCde = C1FGCdes(C1FGCdes.Row, 1)
                    ' Supplier, creation date, state and currency are read again from the
                    ' database, not from the grid, and stored in the shared vg* values before the
                    ' dialog opens.
                    OuvrirDataSet("select id_tiers,dcde,etat_cde,id_devise from commandes where n_cde=" & FcStr(vgIdCde), rsUneCde)
                    vgIdTiers = rsUneCde.Tables(0).Rows(0)(0)
                    vgDateCreaCde = rsUneCde.Tables(0).Rows(0)(1)
                    vgEtatCde = rsUneCde.Tables(0).Rows(0)(2)
                    vgDeviseCde = rsUneCde.Tables(0).Rows(0)(3)
                    rsUneCde.Dispose()
                    Dim FrmUneCde As New FrmContenuCde
                    FrmUneCde.ShowDialog()
                    ' The line dialog may change the order, so the cached condition is cleared to
                    ' force a full reload.
                    strReqEnCours = ""
                    AfficheCommandes()
                    ' After the reload the old row index may be past the end of the list. Any
                    ' error while selecting it or refilling the lines is ignored, leaving the
                    ' default selection made by AfficheCommandes.
                    Try
                        C1FGCdes.Row = NoLigneCde
                        RemplirVsFLignes()
                    Catch ex As Exception
                    End Try
                Else
                    'Desole, impossible d'accÈder ‡ une piËce rejette
                    Obj_Res_SYP.Message(459, "")
                End If
            Else
                Beep()
            End If
        End If
    End Sub
    '''''''''''''''''''''''''''''''''''''
    Private Sub TxtDate0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDate0.Leave
        ' Assure la cohÈrence de la date saisie manuellement
        If IsDate(TxtDate0.Text) = False Then
            ' Invalid text puts back the date saved on entry, so the query never runs with an
            ' unparsable start date.
            Beep()
            TxtDate0.Text = vDateMin
        End If
        ' Runs even when the date did not change. The strReqEnCours check then skips the database
        ' work.
        AfficheCommandes()
    End Sub
    '''''''''''''''''''''''''''''''''''''
    Private Sub TxtDate1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDate1.Leave
        ' Assure la cohÈrence de la date saisie manuellement
        If IsDate(TxtDate1.Text) = False Then
            ' Same check as for the start date, putting back the saved end date.
            Beep()
            TxtDate1.Text = vDateMax
        End If
        AfficheCommandes()
    End Sub
    '''''''''''''''''''''''''''''''''''''
    Private Sub TxtDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.TextChanged, TxtDate1.TextChanged
        Dim Champ As System.Windows.Forms.TextBox = eventSender
        ' Every keystroke in either date box goes through ChangeChampDate with the box that raised
        ' the event.
        ChangeChampDate(Champ)
    End Sub
    '''''''''''''''''''''''''''''''''''''
    Private Sub TxtDate_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.DoubleClick, TxtDate1.DoubleClick
        ' Both boxes are passed together so DoubleClicPlageDate can set the start and the end of
        ' the range at once, whichever box was double-clicked.
        Dim Deb As System.Windows.Forms.TextBox = TxtDate0
        Dim Fin As System.Windows.Forms.TextBox = TxtDate1
        DoubleClicPlageDate(Deb, Fin)
        TxtDate1 = Fin
        TxtDate0 = Deb
        ' Moving focus to the supplier combo makes the date box lose focus, which runs its Leave
        ' handler and so refreshes the list with the new range.
        C1Cbo_Tiers.Select()
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''
    Private Sub TxtDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.Enter, TxtDate1.Enter
        ' Both dates are saved whichever box gets focus. Valid box contents are converted
        ' implicitly to Date here, and the Leave handlers restore from these values.
        vDateMin = TxtDate0.Text
        vDateMax = TxtDate1.Text
    End Sub
    ''''''''''''''''''''''''''''''''''''''
    ' Adapte Automatiquement la taille du FG
    ''''''''''''''''''''''''''''''''''''''
    Private Sub FrmCommandes_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Any sizing error is skipped and the next statement runs, so one failing assignment does
        ' not stop the rest of the layout.
        On Error Resume Next
        ' The orders grid stretches to the right edge of the client area, and the panel and the
        ' lines grid follow its width.
        C1FGCdes.Width = Me.ClientSize.Width - C1FGCdes.Left
        FraLignes.Width = C1FGCdes.Width
        C1FGLignes.Width = FraLignes.Width - C1FGLignes.Left - 2
        ' With the panel shown, the orders grid takes the height left above the panel and the
        ' panel is placed directly under it.
        If bLignesVisible = True Then
            ' The thresholds compare the outer form height, not the client height. Below 420 the
            ' orders grid keeps a fixed height of 300.
            If Me.Height - 420 > 0 Then
                C1FGCdes.Height = Me.ClientSize.Height - C1FGCdes.Top - FraLignes.Height - 2
            Else
                C1FGCdes.Height = 300
            End If
            ' The panel keeps its own height and is only moved. Only the orders grid shrinks or
            ' grows.
            FraLignes.Top = C1FGCdes.Top + C1FGCdes.Height
        Else
            ' With the panel hidden, the orders grid fills the client area down to 2 pixels from
            ' the bottom. Below an outer height of 250 it keeps its previous height.
            If Me.Height - 250 > 0 Then
                C1FGCdes.Height = Me.ClientSize.Height - C1FGCdes.Top - 2
            End If
        End If
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''
    ' Routine de positionnement du curseur commande
    ' AprËs Cloture, Demande d'entrÈe...
    ''''''''''''''''''''''''''''''''''''''''''
    Private Sub RetrouveCde(ByVal CdeARetrouver As String)
        Dim LigneARemplir As Short

        ' Searches column 1, the order number, starting at row 1 so the header is never matched.
        LigneARemplir = C1FGCdes.FindRow(CdeARetrouver, 1, 1, True)

        ' A result of 0 or less means the order is not in the filtered list, for example when its
        ' state or date is outside the filters.
        If LigneARemplir > 0 Then
            ' La cde est dans la liste
            C1FGCdes.Row = LigneARemplir
            C1FGCdes.ShowCell(LigneARemplir, 1)
            If bLignesVisible Then RemplirVsFLignes()
        Else
            ' When the order is not listed, the lines panel is emptied so it does not show lines
            ' of a row that is no longer selected.
            If bLignesVisible Then C1FGLignes.Rows.Count = 1
        End If
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Routine qui remplace la ligne ÈditÈe (Modifiee, Recue ou Cloturee par exemple)
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub AfficheUneCde(ByVal CdeARetrouver As String)
        Dim rsUneCde As DataSet
        Dim strEtatCommande As String

        ' Uses the same select list and join as AfficheCommandes, so the columns of the refreshed
        ' row match a full reload.
        OuvrirDataSet("select priorite,n_cde,dcde,commandes.id_tiers,nom_tiers,emetteur,etat_cde,mt_cde,rem_interne,dlivrdem from commandes,tiers " & _
                        "where commandes.id_tiers=tiers.id_tiers and n_cde=" & FcStr(CdeARetrouver), rsUneCde)

        ' No row means the order no longer exists or has no matching supplier in tiers. The grid
        ' row is then left unchanged and only the lines panel is cleared.
        If rsUneCde.Tables(0).Rows.Count > 0 Then
            ' A state outside 0 to 5 matches no case and leaves the state text empty.
            Select Case rsUneCde.Tables(0).Rows(0)(6)
                Case 0
                    strEtatCommande = LireChaine(453) 'En saisie
                Case 1
                    strEtatCommande = LireChaine(455)   'En attente BL
                Case 2
                    strEtatCommande = LireChaine(456) 'En attente Facture
                Case 3
                    strEtatCommande = LireChaine(457) 'Facture
                Case 4
                    strEtatCommande = LireChaine(458) 'Bl et Facture
                Case 5
                    strEtatCommande = LireChaine(454) 'ClÙturÈe
            End Select
            ' The row currently selected is overwritten in place. Callers must have that row on
            ' the order being refreshed, because this routine does not search for it.
            C1FGCdes(C1FGCdes.Row, 0) = rsUneCde.Tables(0).Rows(0)(0) 'Priorite
            C1FGCdes(C1FGCdes.Row, 1) = rsUneCde.Tables(0).Rows(0)(1) ' Commande
            C1FGCdes(C1FGCdes.Row, 2) = AfficheDate(0, rsUneCde.Tables(0).Rows(0)(2)) ' Date crea
            C1FGCdes(C1FGCdes.Row, 3) = AfficheDate(0, rsUneCde.Tables(0).Rows(0)(9)) ' Date liv
            C1FGCdes(C1FGCdes.Row, 4) = rsUneCde.Tables(0).Rows(0)(3) & " - " & rsUneCde.Tables(0).Rows(0)(4) ' Fourisseur
            C1FGCdes(C1FGCdes.Row, 5) = rsUneCde.Tables(0).Rows(0)(5) 'Emetteur
            C1FGCdes(C1FGCdes.Row, 6) = strEtatCommande 'Etat
            C1FGCdes(C1FGCdes.Row, 7) = AfficheNum(5, rsUneCde.Tables(0).Rows(0)(7)) 'Montant
            C1FGCdes(C1FGCdes.Row, 8) = rsUneCde.Tables(0).Rows(0)(8) 'Commentaire

            ' The late style covers columns 1 to 4 only: order number, the two dates and the
            ' supplier.
            rg = C1FGCdes.GetCellRange(C1FGCdes.Row, 1, C1FGCdes.Row, 4)

            ' Only states 1, 2 and 3 can be late. For example, state 2 with a delivery date of
            ' yesterday turns red, while state 0, 4 or 5 never does.
            If rsUneCde.Tables(0).Rows(0)(6) <> 0 And rsUneCde.Tables(0).Rows(0)(6) < 4 Then
                If rsUneCde.Tables(0).Rows(0)(9) < Today Then
                    ' The else branches reset the range to the normal style. This is needed here
                    ' because the row is reused, so a previously late order that is now delivered
                    ' would otherwise stay red.
                    rg.Style = RetardStyle
                Else
                    ' Initialisation au style par dÈfaut du quadrillage
                    rg.Style = C1FGCdes.Styles(CellStyleEnum.Normal)
                End If
            Else
                ' Initialisation au style par dÈfaut du quadrillage
                rg.Style = C1FGCdes.Styles(CellStyleEnum.Normal)
            End If
            ' Scrolls the grid so the refreshed row is visible.
            C1FGCdes.ShowCell(C1FGCdes.Row, 1)
            If bLignesVisible Then
                RemplirVsFLignes()
            End If
        Else
            ' An order that was not found leaves the lines panel empty rather than showing stale
            ' lines.
            If bLignesVisible Then C1FGLignes.Rows.Count = 1
        End If
        rsUneCde.Dispose()
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Routine Qui gËre les Lignes de commandes ‡ traiter
    ''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub TlbCdes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbCdes_Button1.Click, _TlbCdes_Button3.Click, _TlbCdes_Button5.Click, _TlbCdes_Button7.Click, _TlbCdes_Button9.Click, _TlbCdes_Button11.Click, _TlbCdes_Button13.Click, _TlbCdes_Button15.Click, _TlbCdes_Button17.Click, _TlbCdes_Button19.Click
        Dim Bouton As System.Windows.Forms.ToolStripItem = eventSender

        ' The position of the clicked item in its toolbar picks the action. Only the even
        ' positions 0 to 18 have handlers attached.
        Select Case Bouton.Owner.Items.IndexOf(Bouton)
            Case 0 'Saisir
                ' Action codes read by the order dialogs: 0 creates, 1 modifies, 2 cuts. The
                ' header dialog runs first, and the content dialog opens only if the header dialog
                ' set RetourValide.
                vgActionCde = 0 ' CrÈation
                Dim FrmUneCde As New FrmEnteteCde
                FrmUneCde.ShowDialog()
                If RetourValide Then
                    Dim FrmContenu As New FrmContenuCde
                    FrmContenu.ShowDialog()

                    ' A new order can fall anywhere in the sorted list, so the cached condition is
                    ' cleared and the whole list is reloaded before the cursor is placed on
                    ' vgIdCde.
                    strReqEnCours = ""
                    AfficheCommandes()

                    ' Position le curseur sur la commande
                    ' provendant de la demande d'entrÈe
                    RetrouveCde(vgIdCde)
                End If
            Case 2 'Modifier
                If C1FGCdes.Row > 0 Then
                    ' Closed orders, shown with string 454, cannot be modified.
                    If C1FGCdes(C1FGCdes.Row, 6) <> LireChaine(454) Then 'ClÙturÈe
                        vgActionCde = 1 ' Modifie
                        vgIdCde = C1FGCdes(C1FGCdes.Row, 1)
                        Dim FrmUneCde As New FrmEnteteCde
                        FrmUneCde.ShowDialog()
                        If RetourValide Then
                            Dim FrmContenu As New FrmContenuCde
                            FrmContenu.ShowDialog()
                            ' Only the current row is refreshed from the database. The list is not
                            ' queried again, so the order stays listed even if its new values no
                            ' longer match the filters.
                            AfficheUneCde(vgIdCde)
                        End If
                    Else
                        'Desole, impossible d'accÈder ‡ une piËce rejette
                        Obj_Res_SYP.Message(459, "")
                    End If
                Else
                    Beep()
                End If
            Case 4 'Couper
                If C1FGCdes.Row > 0 Then
                    ' Cut goes through the same two dialogs with action code 2, then reloads the
                    ' whole list, because the result may add or remove orders.
                    vgActionCde = 2 ' Supprime
                    vgIdCde = C1FGCdes(C1FGCdes.Row, 1)
                    Dim FrmUneCde As New FrmEnteteCde
                    FrmUneCde.ShowDialog()
                    If RetourValide Then
                        Dim FrmContenu As New FrmContenuCde
                        FrmContenu.ShowDialog()
                        strReqEnCours = ""
                        AfficheCommandes()

                        ' Position le curseur sur la commande
                        ' provendant de la demande d'entrÈe
                        RetrouveCde(vgIdCde)
                    End If
                Else
                    Beep()
                End If
            Case 6 'Supprimer
                If C1FGCdes.Row > 0 Then
                    ' SupprPoss reads the database again instead of trusting the grid text.
                    ' Deletion runs only after the confirmation dialog returns True.
                    If SupprPoss() Then
                        If Obj_Res_SYP.Dialogue(23, 46, "", "", "", "") Then SuppressionCde()
                    Else
                        Obj_Res_SYP.Message(460, "")
                    End If
                Else
                    Beep()
                End If
            Case 8 'Livraison
                If C1FGCdes.Row > 0 Then
                    If C1FGCdes(C1FGCdes.Row, 6) <> LireChaine(454) Then 'ClÙturÈe
                        ' Orders still in entry (string 453) have no delivery, so the delivery
                        ' form opens only for states 1 to 4.
                        If C1FGCdes(C1FGCdes.Row, 6) = LireChaine(453) Then  'En saisie
                            'Aucune livraison n'est enregistrÈe sur la commande sÈlectionnÈe
                            Obj_Res_SYP.Message(508, "")
                        Else
                            vgIdCde = C1FGCdes(C1FGCdes.Row, 1)
                            Dim FrmLivraison As New FrmLivraisons
                            FrmLivraison.ShowDialog()
                            ' The delivery form can change the state and quantities, so the row is
                            ' refreshed in place afterwards.
                            AfficheUneCde(vgIdCde)
                        End If
                    Else
                        'Desole, impossible d'accÈder ‡ une piËce rejette
                        Obj_Res_SYP.Message(459, "")
                    End If
                Else
                    Beep()
                End If

            Case 10 '--> RÈactiver ou ClÙturer
                If C1FGCdes.Row > 0 Then
                    ' One button toggles: a closed order is offered reactivation, any other order
                    ' except one in entry is offered closing.
                    If C1FGCdes(C1FGCdes.Row, 6) = LireChaine(454) Then 'ClÙturÈe
                        If Obj_Res_SYP.Dialogue(490, 639, "", "", "", "") Then   ' "Souhaitez-vous rÈactiver la commande ?"
                            ReactiveCommande(C1FGCdes(C1FGCdes.Row, 1))
                            ' The row is updated in place only if its new state is still listed
                            ' under the state filters. Otherwise it is removed, so the list still matches
                            ' the filters without a reload.
                            If ChkEtat1.CheckState = CheckState.Checked Or AucunEtatCoche() Then
                                ' ModifÈe
                                C1FGCdes(C1FGCdes.Row, 6) = LireChaine(455) ' 455 --> attente BL         ' mets ‡ jour l'affichage de l'Ètat de la commande
                            Else
                                ' Supprime la ligne du FG si l'Ètat n'est pas affichÈ.
                                C1FGCdes.RemoveItem(C1FGCdes.Row)
                            End If
                        End If
                    Else
                        ' Orders still in entry cannot be closed, because nothing has been ordered
                        ' from the supplier yet.
                        If C1FGCdes(C1FGCdes.Row, 6) = LireChaine(453) Then        ' "En saisie"
                            '*** Etat non cohÈrent pour cettte action
                            Obj_Res_SYP.Message(493, "")
                        Else
                            If Obj_Res_SYP.Dialogue(491, 492, "", "", "", "") Then   ' La commande est-elle rÈellement complËte ?", "Souhaitez-vous clÙturer cette commande ?"
                                SoldeCommande(C1FGCdes(C1FGCdes.Row, 1))
                                ' After closing, the row keeps its place only when closed orders
                                ' are listed, either with box 5 checked or with no box checked.
                                ' Otherwise it is removed, as for reactivation.
                                If ChkEtat5.CheckState = CheckState.Checked Or AucunEtatCoche() Then
                                    ' ClÙturÈe
                                    C1FGCdes(C1FGCdes.Row, 6) = LireChaine(454)        ' mets ‡ jour l'affichage de l'Ètat de la commande
                                Else
                                    ' Supprime la ligne du FG si l'Ètat n'est pas affichÈ.
                                    C1FGCdes.RemoveItem(C1FGCdes.Row)
                                End If
                            End If
                        End If
                    End If
                    ' The lines panel is emptied after every use of this button, even if the user
                    ' cancelled the dialog.
                    C1FGLignes.Rows.Count = 1
                Else
                    Beep()
                End If

            Case 12 'Analyse graphique
                ' The analysis form opens modeless, so this form stays usable, and it needs at
                ' least one listed order.
                If C1FGCdes.Rows.Count > 1 Then
                    Dim frmAnalyse As New FrmAnalysesCdes
                    frmAnalyse.Show()
                Else
                    Beep()
                End If
            Case 14 'Detail des codes barres
                If C1FGCdes.Row > 0 Then
                    Dim FrmSaisieCB As New FrmCBarres
                    ' Nature 0 and Prechargement run before anything is shown. If loading does not
                    ' set RetourValide, the form is disposed without ever being shown.
                    FrmSaisieCB.iNatureDesCB = 0
                    FrmSaisieCB.Prechargement()

                    If RetourValide Then
                        ' The barcode form opens already filtered on the selected order number.
                        FrmSaisieCB.C1Cbo_Cdes.Text = C1FGCdes(C1FGCdes.Row, 1) 'NumCde
                        FrmSaisieCB.RdbFiltre1.Checked = True
                        FrmSaisieCB.ShowDialog()
                    Else
                        FrmSaisieCB.Dispose()
                    End If
                Else
                    Beep()
                End If
            Case 16 'Imprimer
                ' Printing needs the print right and at least one order in the list.
                If vgUtilImprime = 1 And C1FGCdes.Rows.Count > 1 Then
                    ObjImpression.IdFonction = 11 'Histo des commandes

                    ' ParamCourt limits the report to the selected order. With no selection it is
                    ' empty.
                    If C1FGCdes.Row > 0 Then
                        ObjImpression.ParamCourt = "({commandes.n_cde}=" & Chr(34) & C1FGCdes(C1FGCdes.Row, 1) & Chr(34) & ")"
                    Else
                        ObjImpression.ParamCourt = ""
                    End If
                    ' ParamLong repeats the screen filters as a report selection string. Dates are
                    ' formatted yyyy,MM,dd because the text boxes hold dates in display format.
                    ObjImpression.ParamLong = "({commandes.dcde} in date (" & Format(CDate(TxtDate0.Text), "yyyy,MM,dd") & ") to date (" & Format(CDate(TxtDate1.Text), "yyyy,MM,dd") & "))"
                    ' The supplier and emitter filters are added only for a combo index above 0,
                    ' matching AfficheCommandes.
                    If C1Cbo_Tiers.SelectedIndex > 0 Then ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({commandes.id_tiers}=" & Chr(34) & C1Cbo_Tiers.Text & Chr(34) & ")"
                    If C1Cbo_Emetteurs.SelectedIndex > 0 Then ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({commandes.emetteur}=" & Chr(34) & C1Cbo_Emetteurs.Text & Chr(34) & ")"
                    ' Same pattern as AfficheCommandes: the first checked state opens " and (",
                    ' the next ones add " or ", and the closing ")" is added only if a state was
                    ' checked.
                    Dim Param As Boolean = False

                    If ChkEtat0.CheckState = CheckState.Checked Then
                        ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({commandes.etat_cde}=0 "
                        Param = True
                    End If

                    If ChkEtat1.CheckState = CheckState.Checked Then
                        If Param = True Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " or {commandes.etat_cde}=1 "
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({commandes.etat_cde}=1 "
                            Param = True
                        End If
                    End If
                    If ChkEtat2.CheckState = CheckState.Checked Then
                        If Param = True Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " or {commandes.etat_cde}=2 "
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({commandes.etat_cde}=2 "
                            Param = True
                        End If
                    End If
                    If ChkEtat3.CheckState = CheckState.Checked Then
                        If Param = True Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " or {commandes.etat_cde}=3 "
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({commandes.etat_cde}=3 "
                            Param = True
                        End If
                    End If
                    If ChkEtat4.CheckState = CheckState.Checked Then
                        If Param = True Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " or {commandes.etat_cde}=4 "
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({commandes.etat_cde}=4 "
                            Param = True
                        End If
                    End If
                    If ChkEtat5.CheckState = CheckState.Checked Then
                        If Param = True Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " or {commandes.etat_cde}=5 "
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({commandes.etat_cde}=5 "
                            Param = True
                        End If
                    End If
                    If Param = True Then ObjImpression.ParamLong = ObjImpression.ParamLong & ")"

                    ObjImpression.Titre = LireChaine(464)   'Historique des commandes
                    ' Export preparation receives the selected order number before the report is
                    ' printed.
                    PrepareExportImpressionCde(C1FGCdes(C1FGCdes.Row, 1))

                    ObjImpression.Imprime()
                Else
                    Beep()
                End If
            Case 18 'Quitter
                ' Quit is position 18, the only toolbar item still visible without the editing
                ' right.
                Me.Close()
        End Select
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Indique si la suppression est possible
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Function SupprPoss() As Boolean
        Dim rsLgn As DataSet

        ' The state is read from the database, not from the grid text, before deletion is allowed.
        OuvrirDataSet("select etat_cde from commandes where n_cde=" & FcStr(C1FGCdes(C1FGCdes.Row, 1)), rsLgn)

        ' State 5 blocks deletion right away. Otherwise deletion is allowed only if nothing was
        ' delivered on any line.
        If rsLgn.Tables(0).Rows(0)(0) = 5 Then
            SupprPoss = False
        Else
            ' The first DataSet is disposed before the variable is reused for the sum query.
            rsLgn.Dispose()
            OuvrirDataSet("select sum(qt_livr) from lignes where n_cde=" & FcStr(C1FGCdes(C1FGCdes.Row, 1)), rsLgn)
            ' The sum is DBNull when the order has no lines, which counts as nothing delivered.
            ' For example, lines delivering 0 and 0 give 0 and allow deletion, while a total of 3
            ' blocks it.
            If rsLgn.Tables(0).Rows.Count = 0 Then
                SupprPoss = True
            Else
                If IsDBNull(rsLgn.Tables(0).Rows(0)(0)) Then
                    SupprPoss = True
                Else
                    If rsLgn.Tables(0).Rows(0)(0) = 0 Then
                        SupprPoss = True
                    Else
                        SupprPoss = False
                    End If
                End If
            End If
        End If

        rsLgn.Dispose()

    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Reactive une Commande
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub ReactiveCommande(ByVal strCde As String)
        Dim rsLgn As DataSet
        Dim I As Integer
        Dim VolAlivrer As Single

        ' Reactivation adds back to each part's ordered quantity what is still missing on each of
        ' its lines.
        OuvrirDataSet("select type_ligne,id_piece,vol_cde,qt_livr,vconv_u from lignes where n_cde=" & FcStr(strCde), rsLgn)

        For I = 0 To rsLgn.Tables(0).Rows.Count - 1
            ' Only part lines (type 0) with fewer delivered than ordered count. Fully delivered
            ' lines and free-text lines change no stock value.
            If rsLgn.Tables(0).Rows(I)(2) > rsLgn.Tables(0).Rows(I)(3) And rsLgn.Tables(0).Rows(I)(0) = 0 Then
                ' vconv_u, when set, converts order units to part units. For example, vol_cde 10,
                ' qt_livr 4 and vconv_u 2.5 give VolAlivrer = 6 × 2.5 = 15.
                If IsDBNull(rsLgn.Tables(0).Rows(I)(4)) Then
                    VolAlivrer = rsLgn.Tables(0).Rows(I)(2) - rsLgn.Tables(0).Rows(I)(3)
                Else
                    VolAlivrer = (rsLgn.Tables(0).Rows(I)(2) - rsLgn.Tables(0).Rows(I)(3)) * rsLgn.Tables(0).Rows(I)(4)
                End If
                ' VolAlivrer is a Single, so the quantity is formatted by FcNum before being put
                ' into the SQL.
                ExecuteSQL("update pieces set qt_cde=qt_cde + " & FcNum(VolAlivrer) & " where id_piece=" & FcStr(rsLgn.Tables(0).Rows(I)(1)))
            End If
        Next
        rsLgn.Dispose()

        '  Ajuste les lignes non livrÈes
        ExecuteSQL("update lignes set qt_alivrer=vol_cde-qt_livr where n_cde=" & FcStr(strCde) & " and vol_cde > qt_livr")

        ' State 1 is the state the grid then shows with string 455. vgBoolCalcEcrPiece is set
        ' after all updates to mark that part stock values changed.
        ExecuteSQL("update commandes set etat_cde=1 where n_cde=" & FcStr(strCde))

        ' Pour signifier une modification sur le stock
        vgBoolCalcEcrPiece = True
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Solde une Commande
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub SoldeCommande(ByVal strCde As String)
        Dim rsLgn As DataSet
        Dim I As Integer
        Dim VQte As Single

        ' Closing works the other way round: it uses the stored remaining quantity qt_alivrer, not
        ' vol_cde - qt_livr.
        OuvrirDataSet("select qt_alivrer,type_ligne,id_piece,vconv_u from lignes where n_cde=" & FcStr(strCde), rsLgn)

        For I = 0 To rsLgn.Tables(0).Rows.Count - 1
            ' Only part lines with something left to deliver lower qt_cde. For example, qt_alivrer
            ' 6 and vconv_u 2 subtract 12. Reactivating then sets qt_alivrer back to vol_cde -
            ' qt_livr and adds the same amount back.
            If rsLgn.Tables(0).Rows(I)(0) <> 0 And rsLgn.Tables(0).Rows(I)(1) = 0 Then
                If IsDBNull(rsLgn.Tables(0).Rows(I)(3)) Then
                    VQte = rsLgn.Tables(0).Rows(I)(0)
                Else
                    VQte = rsLgn.Tables(0).Rows(I)(0) * rsLgn.Tables(0).Rows(I)(3)
                End If
                ' The remaining quantity is taken off the part's ordered total, since it will no
                ' longer be delivered.
                ExecuteSQL("update pieces set qt_cde=qt_cde - " & FcNum(VQte) & " where id_piece=" & FcStr(rsLgn.Tables(0).Rows(I)(2)))
            End If
        Next
        rsLgn.Dispose()
        '  Annule la quantitÈ restant ‡ livrer  pour les piËces
        ExecuteSQL("update lignes set qt_alivrer=0 where n_cde=" & FcStr(strCde))
        ' Every line's remaining quantity is cleared first, then the order state becomes 5.
        ExecuteSQL("update commandes set etat_cde=5 where n_cde=" & FcStr(strCde))
        ' Pour signifier une modification sur le stock
        vgBoolCalcEcrPiece = True
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Supprime une Commande
    ''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub SuppressionCde()
        Dim rsLgn As DataSet
        Dim I As Integer
        Dim VQte As Single

        ' The transaction is opened on the shared connection and kept in vgTransaction, so the
        ' part updates and the order delete either all commit or all roll back.
        vgTransaction = vgConnexion.BeginTransaction

        Try
            ' The displayed state picks the counter to lower: orders in entry (string 453) lower
            ' qt_pcde, all other states lower qt_cde.
            If C1FGCdes(C1FGCdes.Row, 6) = LireChaine(453) Then
                OuvrirDataSet("select id_piece,vol_cde,type_ligne,vconv_u from lignes where n_cde=" & FcStr(C1FGCdes(C1FGCdes.Row, 1)), rsLgn)

                For I = 0 To rsLgn.Tables(0).Rows.Count - 1
                    If rsLgn.Tables(0).Rows(I)(2) = 0 Then
                        If IsDBNull(rsLgn.Tables(0).Rows(I)(3)) Then
                            VQte = rsLgn.Tables(0).Rows(I)(1)
                        Else
                            VQte = rsLgn.Tables(0).Rows(I)(1) * rsLgn.Tables(0).Rows(I)(3)
                        End If
                        ' The full ordered volume vol_cde is taken off, converted by vconv_u when
                        ' it is set, for each part line of the order.
                        ExecuteSQL("update pieces set qt_pcde=qt_pcde-" & FcNum(VQte) & " where id_piece=" & FcStr(rsLgn.Tables(0).Rows(I)(0)))
                    End If
                Next
            Else
                ' Same line query and loop as above, but for orders already sent, so the ordered
                ' counter qt_cde is lowered instead.
                OuvrirDataSet("select id_piece,vol_cde,type_ligne,vconv_u from lignes where n_cde=" & FcStr(C1FGCdes(C1FGCdes.Row, 1)), rsLgn)

                For I = 0 To rsLgn.Tables(0).Rows.Count - 1
                    If rsLgn.Tables(0).Rows(I)(2) = 0 Then
                        If IsDBNull(rsLgn.Tables(0).Rows(I)(3)) Then
                            VQte = rsLgn.Tables(0).Rows(I)(1)
                        Else
                            VQte = rsLgn.Tables(0).Rows(I)(1) * rsLgn.Tables(0).Rows(I)(3)
                        End If

                        ExecuteSQL("update pieces set qt_cde=qt_cde-" & FcNum(VQte) & " where id_piece=" & FcStr(rsLgn.Tables(0).Rows(I)(0)))
                    End If
                Next
            End If
            ' The line DataSet is disposed inside the try block, before the order row is deleted.
            rsLgn.Dispose()
            ' Supprime la commande
            ExecuteSQL("delete from commandes where n_cde=" & FcStr(C1FGCdes(C1FGCdes.Row, 1)))
            ' Commit happens only after the delete succeeds. A failure in any earlier step goes to
            ' the Catch block.
            vgTransaction.Commit()
        Catch
            ' On any error the transaction is rolled back and message 73 is shown. The routine
            ' then leaves without reloading the list or setting the stock flag.
            vgTransaction.Rollback()
            Obj_Res_SYP.Message(73, "")
            Exit Sub
        End Try

        ' After a successful delete the cached condition is cleared, so the list reloads and the
        ' deleted order disappears from it.
        strReqEnCours = ""
        AfficheCommandes()
        vgBoolCalcEcrPiece = True
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub AfficheCommandes()
        Dim rsCde As DataSet
        Dim strCond, strEtatCommande As String
        Dim i As Integer
        Dim Param As Boolean

        ' The date range is inclusive at both ends. The join with tiers hides orders whose
        ' supplier is missing from tiers.
        strCond = "where commandes.id_tiers=tiers.id_tiers and dcde >=" & FcDate(1, TxtDate0.Text) & " and dcde <=" & FcDate(1, TxtDate1.Text)

        ' Param records whether a state clause has been opened. For example, with boxes 1 and 3
        ' checked the condition ends with " and (etat_cde=1 or etat_cde=3 )". With no box checked,
        ' no state clause is added and every state is listed.
        Param = False
        'Construire conditions pour les Ètats...
        If ChkEtat0.CheckState = CheckState.Checked Then
            strCond = strCond & " and (etat_cde=0 "
            Param = True
        End If
        If ChkEtat1.CheckState = CheckState.Checked Then
            If Param = True Then
                strCond = strCond & "or etat_cde=1 "
            Else
                strCond = strCond & " and (etat_cde=1 "
                Param = True
            End If
        End If
        If ChkEtat2.CheckState = CheckState.Checked Then
            If Param = True Then
                strCond = strCond & "or etat_cde=2 "
            Else
                strCond = strCond & " and (etat_cde=2 "
                Param = True
            End If
        End If
        If ChkEtat3.CheckState = CheckState.Checked Then
            If Param = True Then
                strCond = strCond & "or etat_cde=3 "
            Else
                strCond = strCond & " and (etat_cde=3 "
                Param = True
            End If
        End If
        If ChkEtat4.CheckState = CheckState.Checked Then
            If Param = True Then
                strCond = strCond & "or etat_cde=4 "
            Else
                strCond = strCond & " and (etat_cde=4 "
                Param = True
            End If
        End If
        If ChkEtat5.CheckState = CheckState.Checked Then
            If Param = True Then
                strCond = strCond & "or etat_cde=5 "
            Else
                strCond = strCond & " and (etat_cde=5 "
                Param = True
            End If
        End If

        ' The parenthesis is closed only if one was opened, which keeps the SQL balanced.
        If Param = True Then strCond = strCond & ")"

        ' Combo index 0 adds no filter, and the combo text is used as the value. For the supplier
        ' combo that text is compared with id_tiers.
        If C1Cbo_Tiers.SelectedIndex > 0 Then
            strCond = strCond & " and commandes.id_tiers=" & FcStr(Me.C1Cbo_Tiers.Text)
        End If
        If C1Cbo_Emetteurs.SelectedIndex > 0 Then
            strCond = strCond & " and emetteur=" & FcStr(Me.C1Cbo_Emetteurs.Text)
        End If
        ' The part filter keeps only orders that have at least one line for that part.
        If TxtPiece.Text <> "" Then
            strCond = strCond & " and n_cde in (select n_cde from lignes where id_piece=" & FcStr(TxtPiece.Text) & ")"
        End If

        ' The query runs only when the condition text changed. For example, leaving a date box
        ' without editing it rebuilds the same text and leaves the grid and the selection
        ' untouched. Code that changes data must clear strReqEnCours to get a reload.
        If strCond <> strReqEnCours Then
            strReqEnCours = strCond

            ' The old rows are cleared only when a reload actually happens.
            C1FGCdes.Rows.Count = 1

            ' Newest orders come first, then by priority within the same date.
            OuvrirDataSet("select priorite,n_cde,dcde,commandes.id_tiers,nom_tiers,emetteur,etat_cde,mt_cde,rem_interne,dlivrdem from commandes,tiers " & strCond & " order by dcde desc, priorite", rsCde)
            For i = 0 To rsCde.Tables(0).Rows.Count - 1
                ' The state text variable is declared outside the loop, so a state outside 0 to 5
                ' shows the text of the previous row.
                Select Case rsCde.Tables(0).Rows(i)(6)
                    Case 0
                        strEtatCommande = LireChaine(453) 'En saisie
                    Case 1
                        strEtatCommande = LireChaine(455) 'En attente BL
                    Case 2
                        strEtatCommande = LireChaine(456) 'En attente Facture
                    Case 3
                        strEtatCommande = LireChaine(457) 'Facture
                    Case 4
                        strEtatCommande = LireChaine(458) 'Bl et Facture
                    Case 5
                        strEtatCommande = LireChaine(454) 'CloturÈe
                End Select

                C1FGCdes.AddItem(rsCde.Tables(0).Rows(i)(0) & vbTab & rsCde.Tables(0).Rows(i)(1) & vbTab & _
                                 AfficheDate(0, rsCde.Tables(0).Rows(i)(2)) & vbTab & AfficheDate(0, rsCde.Tables(0).Rows(i)(9)) & vbTab & _
                                 rsCde.Tables(0).Rows(i)(3) & " - " & rsCde.Tables(0).Rows(i)(4) & vbTab & rsCde.Tables(0).Rows(i)(5) & vbTab & _
                                 strEtatCommande & vbTab & AfficheNum(5, rsCde.Tables(0).Rows(i)(7)) & vbTab & rsCde.Tables(0).Rows(i)(8))

                ' DÈfini en ROUGE pour les commandes en retard.
                If rsCde.Tables(0).Rows(i)(6) <> 0 And rsCde.Tables(0).Rows(i)(6) < 4 Then
                    ' Same late rule as AfficheUneCde: states 1 to 3 whose requested delivery date
                    ' is before today. New rows start with the default style, so no reset is
                    ' needed here.
                    If rsCde.Tables(0).Rows(i)(9) < Today Then
                        ' The row just added is the last one, Rows.Count - 1.
                        rg = C1FGCdes.GetCellRange(C1FGCdes.Rows.Count - 1, 1, C1FGCdes.Rows.Count - 1, 4)
                        rg.Style = RetardStyle
                    End If
                End If
            Next
            rsCde.Dispose()

            If C1FGCdes.Rows.Count > 1 Then
                C1FGCdes.AutoSizeCols()

                ' After a reload the first order is selected and its lines are loaded, even while
                ' the panel is hidden, so opening the panel later shows lines that match.
                C1FGCdes.Row = 1
                RemplirVsFLignes()
            Else
                ' An empty result also empties the lines grid.
                C1FGLignes.Rows.Count = 1
            End If
        End If
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Donne le focus au clic lors d'une fermeture du combo
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub C1Cbo_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Emetteurs.Close, C1Cbo_Tiers.Close
        ' Moving focus to the toolbar makes the combo lose focus, which runs C1Cbo_LostFocus and
        ' refreshes the list with the new choice.
        TlbCdes.Focus()
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub C1Cbo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Emetteurs.LostFocus, C1Cbo_Tiers.LostFocus
        ' Fires for both combos. An unchanged choice rebuilds the same condition and causes no
        ' query.
        AfficheCommandes()
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' VÈrifier l'existence de la piËce
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub TxtPiece_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPiece.Leave
        Dim rsPcs As DataSet

        ' An empty or blank box removes the part filter through the else branch.
        If Trim(TxtPiece.Text) <> "" Then
            ' VÈrifie si la piËce existe
            TxtPiece.Text = UCase(TxtPiece.Text)
            ' The id is upper-cased before the lookup, so the filter uses the same text that
            ' AfficheCommandes later sends.
            OuvrirDataSet("select id_piece from pieces where id_piece =" & FcStr(TxtPiece.Text), rsPcs)
            ' Only a part that exists refreshes the list. For an unknown part a message is shown
            ' and the list is left as it was, while the text stays in the box.
            If rsPcs.Tables(0).Rows.Count > 0 Then
                AfficheCommandes()
            Else
                '*** PiËce Inconnue
                Obj_Res_SYP.Message(294, "")
            End If
            rsPcs.Dispose()
        Else
            AfficheCommandes()
        End If
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Info des piËces des Lignes d'une commade
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub C1FGLignes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGLignes.DoubleClick
        ' A double-click on a line runs the same handler as the line-edit button, with its rights
        ' and state checks.
        _TlbFonctions_Button1.PerformClick()
    End Sub
    Private Sub C1FGLignes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGLignes.MouseDown
        ' A right-click fills the shared values read by the part menu, then attaches that menu to
        ' the form. The menu stays attached until another right-click replaces it.
        If e.Button = Windows.Forms.MouseButtons.Right And Me.C1FGLignes.Row > 0 Then
            ' Column 4 of the lines grid holds id_piece, which is empty for lines that are not
            ' part lines.
            vgIdPiece_Info = C1FGLignes(C1FGLignes.Row, 4)      'Pour le MsgBox d'info
            vgC1FGPrGrid = C1FGLignes                           'Pour la routine d'impression
            vgTitrePrGrid = Me.Text                             'Titre de l'Ètat imprimÈ
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub C1FGCdes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGCdes.Click
        ' Clicking an order refreshes its lines only while the panel is open. A hidden panel is
        ' refilled when CmdLigne_Click opens it.
        If bLignesVisible And Me.C1FGCdes.Row > 0 Then
            RemplirVsFLignes()
        End If
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub C1FGCdes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGCdes.DoubleClick
        ' A double-click on an order simulates a click on the _TlbCdes_Button3 toolbar item, so it
        ' goes through the same checks as a user click.
        _TlbCdes_Button3.PerformClick()
    End Sub
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub C1FGCdes_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FGCdes.KeyUp
        ' Keyboard moves change the selected row without a Click event, so the lines are also
        ' refreshed on key release.
        If bLignesVisible And Me.C1FGCdes.Row > 0 Then
            RemplirVsFLignes()
        End If
    End Sub
    Private Sub C1FGCdes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGCdes.MouseDown
        ' A right-click on an order row sets up the grid-print menu with this grid and the form's
        ' title as the report title.
        If e.Button = Windows.Forms.MouseButtons.Right And Me.C1FGCdes.Row > 0 Then
            vgC1FGPrGrid = C1FGCdes                             'Pour la routine d'impression
            vgTitrePrGrid = Me.Text                             'Titre de l'Ètat imprimÈ
            Me.ContextMenuStrip = vgMenuPrGrid
        End If
    End Sub
End Class
