' Lists parts from the pieces table in a grid, shows the selected part's fields, and lets the user
' create, modify, duplicate or delete parts. Load sets captions and combos, sets NumActionEnCours
' to -1 and calls LecturePieces, which rebuilds oDataSetPieces from the group/family filter in
' TxtFam0/TxtFam1, the sort in iOrdreTri and vgPiecesPB, refills the grid and lets AfficheDonnee
' copy the current row into the edit controls. Toolbar items 0, 2 and 4 store their index in
' NumActionEnCours and unlock the edit frames. CmdVa0 then saves inside one transaction, inserting
' for 0 and 4 and updating otherwise, while CmdVA1 cancels; both return NumActionEnCours to -1.
' strInterv carries the chosen referent from the combo to the save, and unique parts hand their
' data to FrmGestionUniques through global variables after commit.
#Region "Imports"
Imports System.IO
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List
#End Region
Partial Friend Class FrmCreaPieces
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    ''' <summary>
    ''' Rows of the last LecturePieces query. Each reload, the close button and FormClosing dispose
    ''' it. AfficheDonnee and CmdVA1 read the current part from its first table.
    ''' </summary>
    Dim oDataSetPieces As DataSet
    ''' <summary>
    ''' -1 while browsing, otherwise the toolbar index of the pending edit: 0 create, 2 modify, 4
    ''' duplicate. CmdVa0 picks insert or update from it, and CmdMag_Click uses it to decide whether
    ''' the quantity box may be unlocked.
    ''' </summary>
    Dim NumActionEnCours As Short
    ''' <summary>
    ''' Part id as it was when the edit started. The update's WHERE clause uses it so the id itself
    ''' can be renamed. After a save it holds the new id, which LecturePieces uses to reselect the
    ''' part.
    ''' </summary>
    Dim ValCleId As String
    ''' <summary>
    ''' Referent text taken from C1Cbo_Referent. An empty string means no referent and is saved as
    ''' SQL null.
    ''' </summary>
    Dim strInterv As String

    ''' <summary>
    ''' Sort code for LecturePieces: 0 and 1 sort by id_piece ascending or descending, 2 and 3 by
    ''' des_piece. C1FGPieces_AfterSort sets it so a reload keeps the user's sort.
    ''' </summary>
    Dim iOrdreTri As Short
    Dim objToolTip As New System.Windows.Forms.ToolTip
#End Region

    ''' <summary>
    ''' Chooses the group and family of the part being edited. NumDElem and SelectGroupe are set
    ''' before the dialog opens, and the global RetourValide tells whether the user confirmed. On
    ''' cancel both boxes are cleared.
    ''' </summary>
    Private Sub CmdFam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFam.Click
        'Sélection d'une famille par bouton
        NumDElem = 6
        SelectGroupe = False
        Dim FrmDArbo As New FrmDArboElem
        FrmDArbo.ShowDialog()
        If RetourValide Then
            TxtPieces3.Text = FrmDArbo.LblChoix0.Text
            TxtPieces4.Text = FrmDArbo.LblChoix1.Text
        Else
            TxtPieces3.Text = ""
            TxtPieces4.Text = ""
        End If
        ' The chosen labels are read before the dialog is disposed.
        FrmDArbo.Dispose()
    End Sub

    ''' <summary>
    ''' Preloads the dialog with the current image path, then copies the dialog's file name back
    ''' into TxtPieces15. Errors from the dialog are swallowed.
    ''' </summary>
    Private Sub CmdImage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdImage.Click
        'Permettre à l'utilisateur d'ouvrir une image dans un fichier windows
        ComDImageOpen.FileName = TxtPieces15.Text
        ComDImageOpen.Title = LireChaine(58)
        ComDImageOpen.Filter = LireChaine(59)
        ComDImageOpen.FilterIndex = 1
        Try
            ComDImageOpen.ShowDialog()
            TxtPieces15.Text = ComDImageOpen.FileName
        Catch
        End Try
        ' An open-file dialog can change the process's current directory, so it is reset to
        ' RepertoireApplication afterwards.
        System.IO.Directory.SetCurrentDirectory(RepertoireApplication)
    End Sub
    ''' <summary>
    ''' Chooses the part's default store and address. With a store chosen, the quantity box
    ''' TxtPieces7 is unlocked. Without one it is reset to 0 and locked, so no initial stock can be
    ''' entered without a store. In modify mode (2) the quantity box is left alone.
    ''' </summary>
    Private Sub CmdMag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdMag.Click
        'Rechercher le magasin par défaut de la pièce
        SelectGroupe = False
        NumDElem = 10
        Dim FrmDArbo As New FrmDArboElem
        FrmDArbo.ShowDialog()
        If RetourValide Then
            TxtPieces18.Text = FrmDArbo.LblChoix0.Text
            TxtPieces19.Text = FrmDArbo.LblChoix1.Text
            If Not NumActionEnCours = 2 Then TxtPieces7.Enabled = True
        Else
            TxtPieces18.Text = ""
            TxtPieces19.Text = ""
            If Not NumActionEnCours = 2 Then
                TxtPieces7.Text = "0"
                TxtPieces7.Enabled = False
            End If
        End If
        FrmDArbo.Dispose()
    End Sub

    Private Sub FrmCreaPieces_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Errors from focusing the grid are ignored.
        On Error Resume Next
        C1FGPieces.Select()
    End Sub

    Private Sub FrmCreaPieces_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Relies on Load having already filled oDataSetPieces through LecturePieces.
        oDataSetPieces.Dispose()
    End Sub

    ''' <summary>
    ''' Order matters here: captions are set before Init_C1FG, and TxtFam0 = "*" (all groups) and
    ''' iOrdreTri = 0 are set before the first LecturePieces call. Stretching the form to the screen
    ''' width at the end raises Resize, which lays out the grid and tabs.
    ''' </summary>
    Private Sub FrmCreaPieces_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = LireChaine(113)

        FraFam.Text = strTabVocab(7)
        LblPieces0.Text = strTabVocab(11)
        LblPieces1.Text = LireChaine(29)
        LblPieces2.Text = LireChaine(31)
        LblPieces3.Text = strTabVocab(7)
        LblPieces4.Text = LireChaine(36)
        LblPieces5.Text = LireChaine(35)
        LblPieces6.Text = LireChaine(114)
        LblPieces7.Text = LireChaine(115)
        LblPieces8.Text = LireChaine(116)
        LblPieces9.Text = LireChaine(117)
        LblPieces10.Text = LireChaine(118)
        LblPieces11.Text = LireChaine(220)
        LblPieces12.Text = LireChaine(470)
        LblPieces13.Text = LireChaine(44)
        LblPieces14.Text = LireChaine(121)
        LblPieces15.Text = LireChaine(122)
        LblPieces16.Text = LireChaine(123)
        LblPieces17.Text = LireChaine(129)
        LblPieces18.Text = LireChaine(511)
        LblPieces19.Text = LireChaine(679)
        LblPieces20.Text = LireChaine(873)
        LblPieces21.Text = LireChaine(685)

        ChkUnique.Text = LireChaine(603) & strTabVocab(12)

        TabPage1.Text = LireChaine(196)
        TabPage2.Text = LireChaine(197)

        C1FGPieces.Cols(0).Caption = strTabVocab(11)
        C1FGPieces.Cols(1).Caption = LireChaine(29)
        Call Init_C1FG(C1FGPieces, 2)

        Call Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Call Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)

        ' Initialises toolbar items 0, 2, 4, 6 and 8, the same indexes that TlbPieces_ButtonClick
        ' switches on and that LecturePieces enables or disables.
        Call Obj_Res_SYP.InitToolStrip(TlbPieces, 5, _
        New Short() {0, 2, 4, 6, 8}, _
        New Short() {30, 22, 25, 23, 27}, _
        New Short() {75, 17, 20, 18, 22})

        Call RemplirCbo("marques", "id_marque", "", CboDP0)
        Call RemplirCbo("u_stocks", "id_unit", "", CboDP2)
        Call RemplirCbo("frequences", "id_freq", "", CboFreq)
        ' Only referents with present=1 are offered, keyed on idinterv.
        Call RemplirC1Combo(C1Cbo_Referent, _
                        LireChaine(511), _
                       "intervenants", _
                       3, _
                        LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), _
                       "idinterv,nominterv,printerv", _
                       "where present=1", _
                       "idinterv", True, False, True _
                       )

        TxtFam0.Text = "*"

        NumActionEnCours = -1
        iOrdreTri = 0
        Call LecturePieces("")

        Me.Left = 0
        Me.Width = Screen.PrimaryScreen.Bounds.Width

    End Sub
    ''' <summary>
    ''' Rebuilds the part list. An empty TxtFam0 selects parts with no group, "*" selects all parts,
    ''' and otherwise the rows are filtered by group, plus family unless TxtFam1 is "*". For
    ''' example, TxtFam0 "A" with TxtFam1 "*" gives "where id_grfp=" &amp; FcStr("A"). A non-empty
    ''' strSelection is the part id to reselect afterwards.
    ''' </summary>
    Private Sub LecturePieces(ByVal strSelection As String)
        Dim strQ As String
        Dim strTri As String

        Cursor.Current = Cursors.WaitCursor

        'RECUPERER LES PIECES PAR GROUPE
        If TxtFam0.Text = "" Then
            strQ = "where id_grfp is null"
        Else
            If TxtFam0.Text = "*" Then
                strQ = ""
            Else
                If TxtFam1.Text = "*" Then
                    strQ = "where id_grfp=" & FcStr(TxtFam0.Text)
                Else
                    strQ = "where id_grfp=" & FcStr(TxtFam0.Text) & _
                    " and id_fp=" & FcStr(TxtFam1.Text)
                End If
            End If
        End If

        ' The previous result set is disposed before OuvrirDataSet fills the variable again.
        If Not IsNothing(oDataSetPieces) Then oDataSetPieces.Dispose()

        Select Case iOrdreTri
            Case 0
                strTri = " order by id_piece asc"
            Case 1
                strTri = " order by id_piece desc"
            Case 2
                strTri = " order by des_piece asc"
            Case 3
                strTri = " order by des_piece desc"
        End Select

        ' With vgPiecesPB = 1, only unique parts whose qte_stock differs from their count of
        ' serial numbers in uniques are listed. The extra condition is joined to the filter with
        ' "Where " or " and ", so for the "*" filter the query reads "where unicite=1 and ...".
        If vgPiecesPB = 0 Then
            OuvrirDataSet("select * from pieces " _
                              & strQ & strTri, oDataSetPieces)
        Else
            If strQ = "" Then
                strQ = "Where "
            Else
                strQ += " and "
            End If
            If vgPiecesPB = 1 Then
                OuvrirDataSet("select * from pieces PIEC " _
                & strQ & "unicite=1 and qte_stock <> (select count(uniques.num_serie) from uniques where uniques.id_piece=PIEC.id_piece) " _
                & strTri, oDataSetPieces)
            End If
        End If

        RemplirC1FG_DS(C1FGPieces, oDataSetPieces, 1, 0, 2, _
        New Short() {0, 5}, New Char() {"T"c, "T"c}, True)

        ' Row 0 is the caption row, so more than one row means at least one part exists. Items 2,
        ' 4 and 6 (modify, duplicate, delete) act on a selected part and are only enabled then.
        If C1FGPieces.Rows.Count > 1 Then
            C1FGPieces.Enabled = True
            C1FGPieces.Row = 1
            TlbPieces.Items(2).Enabled = True
            TlbPieces.Items(4).Enabled = True
            TlbPieces.Items(6).Enabled = True
            ' After a save the saved part is reselected; otherwise the first row is shown.
            If strSelection <> "" Then
                Call AfficheElement(strSelection)
            Else
                AfficheDonnee()
            End If
        Else
            EffaceEcran()
            C1FGPieces.Enabled = False
            TlbPieces.Items(2).Enabled = False
            TlbPieces.Items(4).Enabled = False
            TlbPieces.Items(6).Enabled = False
        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' The grid fills the height below its top edge. Above 1060 px of form width it takes the width
    ''' the tab control leaves, otherwise a fixed 515 px, and the tabs and buttons follow it. For
    ''' example, client width 1200 and tab width 480 give a grid of 718, tabs at 723, CmdVA0 at
    ''' 723+240-50 = 913 and CmdVA1 at 1013. Layout errors are ignored.
    ''' </summary>
    Private Sub FrmPieces_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        C1FGPieces.Height = Me.ClientSize.Height - C1FGPieces.Top
        If Me.Width > 1060 Then
            C1FGPieces.Width = Me.ClientSize.Width - TabCPieces.Width - 2
        Else
            C1FGPieces.Width = 515
        End If
        TabCPieces.Left = C1FGPieces.Width + 5
        CmdVA0.Left = TabCPieces.Left + TabCPieces.Width / 2 - 50
        CmdVA1.Left = CmdVA0.Left + 100
    End Sub

    ''' <summary>
    ''' Blanks every edit control: text fields become empty and numeric fields "0". The three combos
    ''' go to index 0, which CmdVa0 saves as Null. The referent is set to text 109 with strInterv
    ''' empty, so a save writes a null referent.
    ''' </summary>
    Private Sub EffaceEcran()


        TxtPieces0.Text = ""
        TxtPieces1.Text = ""
        TxtPieces2.Text = ""
        TxtPieces3.Text = ""
        TxtPieces4.Text = ""
        TxtPieces5.Text = ""
        TxtPieces6.Text = ""
        TxtPieces7.Text = "0"
        TxtPieces8.Text = "0"
        TxtPieces9.Text = "0"
        TxtPieces10.Text = "0"
        TxtPieces11.Text = "0"
        TxtPieces12.Text = "0"
        TxtPieces15.Text = ""
        TxtPieces16.Text = ""
        TxtPieces17.Text = ""
        TxtPieces18.Text = ""
        TxtPieces19.Text = ""
        TxtPieces20.Text = ""
        TxtPieces21.Text = ""
        ChkUnique.CheckState = System.Windows.Forms.CheckState.Unchecked
        CboDP0.SelectedIndex = 0
        CboDP2.SelectedIndex = 0
        CboFreq.SelectedIndex = 0
        C1Cbo_Referent.Text = LireChaine(109) '"Néant"
        strInterv = "" '("Aucun intervenant")
    End Sub
    ''' <summary>
    ''' Copies the part under the grid's current row into the edit controls. The dataset row is
    ''' found by the id in grid column 0. If no row matches, indexing the empty result throws and
    ''' the first row of the table is used instead.
    ''' </summary>
    Private Sub AfficheDonnee()
        Dim DROwRef As DataRow

        If C1FGPieces.Row > 0 Then
            Try
                DROwRef = oDataSetPieces.Tables(0).Select("id_piece=" & FcStr(C1FGPieces(C1FGPieces.Row, 0)))(0)
            Catch
                DROwRef = oDataSetPieces.Tables(0).Rows(0)
            End Try

            ' Columns are read by ordinal, following the column order used by the insert in
            ' CmdVa0. Ordinal 11 and ordinal 25 both receive the quantity from TxtPieces7 on
            ' insert. Ordinals 18, 19, 26 and 27 are inserted as 0.
            TxtPieces0.Text = DROwRef(0)
            TxtPieces1.Text = AfficheStr(DROwRef(5))
            TxtPieces2.Text = AfficheStr(DROwRef(7))
            TxtPieces3.Text = AfficheStr(DROwRef(2))
            TxtPieces4.Text = AfficheStr(DROwRef(3))
            TxtPieces5.Text = AfficheStr(DROwRef(9))
            TxtPieces6.Text = AfficheNum(7, DROwRef(10))
            TxtPieces7.Text = AfficheNum(4, DROwRef(11))
            TxtPieces8.Text = AfficheNum(4, DROwRef(25))
            TxtPieces9.Text = AfficheNum(4, DROwRef(18))
            TxtPieces10.Text = AfficheNum(4, DROwRef(19))
            TxtPieces11.Text = AfficheNum(4, DROwRef(26))
            TxtPieces12.Text = AfficheNum(4, DROwRef(27))
            ' Ordinal 23 is unicite, which the insert fills with bo_unique (1 or 0).
            If DROwRef(23) = 1 Then
                ChkUnique.CheckState = CheckState.Checked
            Else
                ChkUnique.CheckState = CheckState.Unchecked
            End If

            TxtPieces15.Text = AfficheStr(DROwRef(20))
            TxtPieces16.Text = AfficheStr(DROwRef(6))
            TxtPieces17.Text = AfficheStr(DROwRef(8))
            TxtPieces18.Text = AfficheStr(DROwRef(21))
            TxtPieces19.Text = AfficheStr(DROwRef(22))
            TxtPieces20.Text = AfficheStr(DROwRef(30))
            TxtPieces21.Text = AfficheNum(7, DROwRef(24))

            'RECHERCHER LE DOMAINE PARF DE LA PIECE

            If IsDBNull(DROwRef(4)) Then
                Me.CboDP0.SelectedIndex = 0
            Else
                Me.CboDP0.Text = DROwRef(4)
            End If
            'RECHERCHER LE DOMAINE UNITE DE LA PIECE
            If IsDBNull(DROwRef(1)) Then
                Me.CboDP2.SelectedIndex = 0
            Else
                Me.CboDP2.Text = DROwRef(1)
            End If
            'FREQUENCE DE LA PIECE
            If IsDBNull(DROwRef(29)) Then
                Me.CboFreq.SelectedIndex = 0
            Else
                Me.CboFreq.Text = DROwRef(29)
            End If
            'recherche de l'intervenant reférent de la pièce
            If Not IsDBNull(DROwRef(28)) Then
                strInterv = DROwRef(28)
                Me.C1Cbo_Referent.Text = strInterv
            Else
                Me.C1Cbo_Referent.Text = LireChaine(109) ' "Neant"
                strInterv = "" '("Aucun intervenant")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Selects the grid row whose column 0 matches vIdent exactly and case-sensitively, searching
    ''' from row 1 without wrapping, and shows it. If any step raises an error, it falls back to row
    ''' 1, or clears the screen and disables the part actions when the grid is empty.
    ''' </summary>
    Private Sub AfficheElement(ByVal vIdent As String)
        On Error GoTo L0
        C1FGPieces.Row = C1FGPieces.FindRow(vIdent, 1, 0, True, True, False)
        C1FGPieces.ShowCell(C1FGPieces.Row, 0)
        AfficheDonnee()
        Exit Sub
L0:
        If C1FGPieces.Rows.Count > 1 Then
            C1FGPieces.Row = 1
            C1FGPieces.ShowCell(C1FGPieces.Row, 0)
            AfficheDonnee()
        Else
            EffaceEcran()
            C1FGPieces.Enabled = False
            TlbPieces.Items(2).Enabled = False  'modifier
            TlbPieces.Items(4).Enabled = False
            TlbPieces.Items(6).Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for the five toolbar buttons. It dispatches on the button's index within its
    ''' owner strip, which must stay 0, 2, 4, 6 and 8.
    ''' </summary>
    Private Sub TlbPieces_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
                Handles _TlbPieces_Button1.Click, _TlbPieces_Button5.Click, _TlbPieces_Button3.Click _
                , _TlbPieces_Button7.Click, _TlbPieces_Button9.Click
        Dim Bouton As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        Select Case Bouton.Owner.Items.IndexOf(Bouton)

            ' Entering edit mode locks the toolbar, the filter buttons and the grid, shows the
            ' confirm and cancel buttons and unlocks both edit frames until CmdVa0 or CmdVA1
            ' restores browse mode.
            Case 0, 2, 4 'Consultation de Pièces: Création, modif, duplicata
                TlbPieces.Enabled = False
                CmdGrFam0.Enabled = False
                CmdGrFam1.Enabled = False
                C1FGPieces.Enabled = False
                CmdVA0.Visible = True
                CmdVA1.Visible = True
                Frapieces0.Enabled = True
                Frapieces1.Enabled = True
                NumActionEnCours = Bouton.Owner.Items.IndexOf(Bouton)
                If NumActionEnCours = 0 Then
                    ' A new part starts blank, with group and family pre-filled from the current
                    ' filter unless it is "*".
                    Call EffaceEcran()
                    If Not TxtFam0.Text = "*" Then TxtPieces3.Text = TxtFam0.Text
                    If Not TxtFam1.Text = "*" Then TxtPieces4.Text = TxtFam1.Text
                    TabCPieces.SelectedIndex = 0
                Else
                    If TabCPieces.SelectedIndex > 1 Then
                        TabCPieces.SelectedIndex = 0
                    End If
                End If
                ' In modify mode the quantity stays locked; the update in CmdVa0 does not write
                ' quantities.
                If NumActionEnCours = 2 Then TxtPieces7.Enabled = False

                ' A duplicate keeps the descriptive fields but starts with zero quantities and no
                ' barcode. When system barcodes are on (vgGestCB = 1) and the part is not unique,
                ' it takes the next system barcode instead.
                If NumActionEnCours = 4 Then
                    'duplicata: reinitialiser les qtes et stocks magasin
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
                ' While modifying a unique part that has stock, the unique flag cannot be changed.
                ' For example, quantity 3 disables the checkbox, while 0 leaves it enabled.
                If NumActionEnCours = 2 _
                            And ChkUnique.CheckState = System.Windows.Forms.CheckState.Checked _
                            And CSng(TxtPieces7.Text) <> 0 Then
                    ChkUnique.Enabled = False
                Else
                    ChkUnique.Enabled = True
                End If

                ' Captures the key before editing, so the update can find the row even if the id
                ' is changed.
                ValCleId = TxtPieces0.Text
                If Frapieces0.Visible Then
                    TxtPieces0.Focus()
                Else
                    CboDP2.Focus()
                End If

            ' Deletes only after the confirmation dialog. If the delete fails, message 73 is shown
            ' and the list is not reloaded.
            Case 6 ' Suppression Pièce
                If Obj_Res_SYP.Dialogue(23, 46) Then
                    Try
                        Call ExecuteSQL("delete from pieces where id_piece=" & _
                        FcStr(TxtPieces0.Text))
                    Catch
                        Obj_Res_SYP.Message(73)
                        Exit Sub
                    End Try
                    Call LecturePieces("")
                End If

            Case 8 'Fermeture de la feuille

                ' The form is hidden, not closed, after its dataset is disposed.
                If Not IsNothing(oDataSetPieces) Then oDataSetPieces.Dispose()
                Me.Hide()

        End Select

    End Sub

    ''' <summary>
    ''' Saves the part being created, duplicated or modified. An empty barcode is filled with the
    ''' next system barcode (vgGestCB = 1 and not unique) or else with the part id.
    ''' </summary>
    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
        'TxtPieces16 = code barre frs

        If TxtPieces16.Text = "" Then
            If vgGestCB = 1 And ChkUnique.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                TxtPieces16.Text = ProchainCBPiece()
            Else
                TxtPieces16.Text = TxtPieces0.Text
            End If
        End If

        If (NumActionEnCours = 0 Or NumActionEnCours = 4) _
        And ChkUnique.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            'la pièce n'est pas une unique
            'pour une création , vérifier qu'il n'y a pas déjà une piece unique avec le meme code barre frs
            If CBExisteDeja(FcStr(TxtPieces16.Text)) Then
                If vgGestCB <> 1 Then
                    Obj_Res_SYP.Message(851)
                    Exit Sub
                End If
                Do
                    ExecuteSQL("update configuration set ireserv1=ireserv1+1")
                    TxtPieces16.Text = ProchainCBPiece()
                Loop While CBExisteDeja(FcStr(TxtPieces16.Text))
            End If
        End If

        ' Everything up to Commit runs in this transaction. Any exception rolls it back, shows
        ' message 26 and leaves the form in edit mode.
        vgTransaction = vgConnexion.BeginTransaction

        Try

            ' The id is trimmed and uppercased before it is written and before it becomes
            ' ValCleId.
            TxtPieces0.Text = UCase(Trim(TxtPieces0.Text))

            'determiner le domaine parf etle domaine de l'unite de la piece
            Dim intdp0 As String
            Dim intdp2 As String
            ' Entry 0 of each domain combo means none and is written as SQL Null; any other entry
            ' is written as its text.
            If CboDP0.SelectedIndex = 0 Then
                intdp0 = "Null"
            Else
                intdp0 = FcStr(CboDP0.Text)
            End If
            If CboDP2.SelectedIndex = 0 Then
                intdp2 = "Null"
            Else
                intdp2 = FcStr(CboDP2.Text)
            End If

            'cas ou int_idinterv vaut chaine de caracteres vide ==> null
            Dim strIdinterv As String
            If strInterv = "" Then
                strIdinterv = "null"
            Else
                strIdinterv = FcStr(strInterv)
            End If


            'recherche freq
            Dim intIdFreq As String
            Dim bo_unique As Short
            ' A frequency is kept only for unique parts; non-unique parts always get a null
            ' frequency.
            If ChkUnique.CheckState = System.Windows.Forms.CheckState.Checked Then
                bo_unique = 1
                If CboFreq.SelectedIndex = 0 Then
                    intIdFreq = "Null"
                Else
                    intIdFreq = FcStr(CboFreq.Text)
                End If
            Else
                bo_unique = 0
                intIdFreq = "Null"
            End If

            ' Empty or non-numeric numeric fields are normalised to "0" so FcNum and CDbl below
            ' receive a number.
            If TxtPieces10.Text = "" Then
                TxtPieces10.Text = "0"
            End If

            If Not (TesterNumerique_TxtBox(TxtPieces7)) Then
                TxtPieces7.Text = "0"
            End If

            'position par défaut

            Dim strmag As String
            Dim stradr As String
            If TxtPieces18.Text = "" Then
                strmag = "null"
                stradr = "null"
            Else
                strmag = FcStr(TxtPieces18.Text)
                stradr = FcStr(TxtPieces19.Text)
            End If

            If Not (TesterNumerique_TxtBox(TxtPieces6)) Then
                TxtPieces6.Text = "0"
            End If

            If Not (TesterNumerique_TxtBox(TxtPieces21)) Then
                TxtPieces21.Text = "0"
            End If

            'création
            If NumActionEnCours = 0 Or NumActionEnCours = 4 Then

                'si une piece est unique, la qte= nb elements unique creé
                If bo_unique = 1 Then
                    TxtPieces7.Text = Int(CDbl(TxtPieces7.Text))
                End If

                ' The positional insert writes 33 values, so its order must match the table's
                ' column order and the ordinals read by AfficheDonnee. The quantity appears twice,
                ' at positions 11 and 25, and the counters between them start at 0.
                ExecuteSQL( _
                "insert into pieces values(" _
                & FcStr(TxtPieces0.Text) & "," & intdp2 & "," & FcStr(TxtPieces3.Text) _
                & "," & FcStr(TxtPieces4.Text) & "," & intdp0 & "," & FcStr(TxtPieces1.Text) _
                & "," & FcStr(TxtPieces16.Text) & "," & FcStr(TxtPieces2.Text) & "," _
                & FcStr(TxtPieces17.Text) & "," & FcStr(TxtPieces5.Text) & "," & FcNum(TxtPieces6.Text) _
                & "," & FcNum(TxtPieces7.Text) & ",0,0,0,0,0,0,0,0," _
                & FcStr(TxtPieces15.Text) & "," & strmag & "," & stradr & "," & bo_unique _
                & "," & FcNum(TxtPieces21.Text) _
                & "," & FcNum(TxtPieces7.Text) & ",0,0," & strIdinterv _
                & "," & intIdFreq & "," & FcStr(TxtPieces20.Text) & ",0,null)"
                )

                'si le code barre frs = code barre systeme:
                '=> mettre a jour la prochaine valeur de ireserv1 pour les prochains codbar
                '=> sauf si piece unique: le cbint est = ref piece pour les pieces unique
                ' donc ireserv utilisé pour le cbint n'est pas affecté par le cbfrs
                If vgGestCB = 1 And bo_unique <> 1 Then
                    If TxtPieces16.Text = ProchainCBPiece() Then
                        ExecuteSQL("update configuration set ireserv1=" _
                        & FcStr(TxtPieces16.Text))
                    End If
                End If

                ' si qte creee > 0, inserer une ligne dans stock

                If CDbl(TxtPieces7.Text) > 0 Then
                    ExecuteSQL( _
                      "insert into stock values(" _
                      & FcStr(TxtPieces0.Text) & "," & strmag _
                      & "," & stradr & "," & FcNum(TxtPieces7.Text) & ")")


                    vgTransaction.Commit()

                    If bo_unique = 1 Then
                        vgIdPiece = TxtPieces0.Text
                        vgActionUniques = 0 ' Création
                        vgQteUniques = CShort(TxtPieces7.Text)
                        vgIdMagasin = TxtPieces18.Text
                        vgIdAdresse = TxtPieces19.Text

                        Dim FrGestU As New FrmGestionUniques
                        FrGestU.ShowDialog()
                        FrGestU.Dispose()
                    End If

                Else
                    vgTransaction.Commit()
                End If

                'modification
            Else
                ' A modified unique part must have a whole quantity. For example, 2.5 differs from
                ' Int(2.5) = 2, so the transaction is rolled back and message 616 is shown.
                If bo_unique = 1 And CDbl(TxtPieces7.Text) <> Int(CDbl(TxtPieces7.Text)) Then
                    vgTransaction.Rollback()
                    Obj_Res_SYP.Message(616)
                    Exit Sub
                End If

                ' The barcode check also receives the original key; if it reports a clash, the
                ' save is rolled back with message 851.
                If CBExisteDeja(FcStr(ValCleId), FcStr(TxtPieces16.Text)) Then
                    vgTransaction.Rollback()
                    Obj_Res_SYP.Message(851)
                    Exit Sub
                End If

                ' The SET list leaves the quantity columns unchanged, and the WHERE clause uses
                ' the original key so a renamed id updates the same row.
                ExecuteSQL( _
                 "update pieces set id_piece=" & FcStr(TxtPieces0.Text) _
                & ",id_unit=" & intdp2 _
                & ",id_grfp=" & FcStr(TxtPieces3.Text) _
                & ",id_fp=" & FcStr(TxtPieces4.Text) _
                & ",id_marque=" & intdp0 _
                & ",des_piece=" & FcStr(TxtPieces1.Text) _
                & ",cbarres=" & FcStr(TxtPieces16.Text) _
                & ",comm=" & FcStr(TxtPieces2.Text) _
                & ",champ_cb=" & FcStr(TxtPieces17.Text) _
                & ",ref_fab=" & FcStr(TxtPieces5.Text) _
                & ",prix=" & FcNum(TxtPieces6.Text) _
                & ",f_image=" & FcStr(TxtPieces15.Text) _
                & ",defmag=" & FcStr(TxtPieces18.Text) _
                & ",defadr=" & FcStr(TxtPieces19.Text) _
                & ",unicite=" & bo_unique _
                & ",coutpret=" & FcNum(TxtPieces21.Text) _
                & ",idinterv=" & strIdinterv _
                & ",id_freq=" & intIdFreq _
                & ",repertoire=" & FcStr(TxtPieces20.Text) _
                & " where id_piece=" & FcStr(ValCleId))

                vgTransaction.Commit()
                ' After commit, a unique part opens FrmGestionUniques in modification mode (1)
                ' with its id, quantity, store and address in globals.
                If bo_unique = 1 Then
                    vgIdPiece = TxtPieces0.Text
                    vgActionUniques = 1 ' Modification
                    vgQteUniques = CShort(TxtPieces7.Text)
                    vgIdMagasin = TxtPieces18.Text
                    vgIdAdresse = TxtPieces19.Text

                    Dim FrGestU As New FrmGestionUniques
                    FrGestU.ShowDialog()
                    FrGestU.Dispose()
                End If
            End If
        Catch
            vgTransaction.Rollback()
            Obj_Res_SYP.Message(26)
            Exit Sub
        End Try

        ValCleId = TxtPieces0.Text
        C1FGPieces.Enabled = True


        If Not TxtFam0.Text = "*" Then
            If TxtFam0.Text <> TxtPieces3.Text _
            Or (TxtFam1.Text <> TxtPieces4.Text And Not TxtFam1.Text = "*") Then
                TxtFam0.Text = TxtPieces3.Text
                TxtFam1.Text = TxtPieces4.Text
            End If
        End If
        Call LecturePieces(ValCleId)

        ' Returns to browse mode, mirroring CmdVA1.
        CmdVA0.Visible = False
        CmdVA1.Visible = False
        Frapieces0.Enabled = False
        Frapieces1.Enabled = False
        TlbPieces.Enabled = True
        CmdGrFam0.Enabled = True
        CmdGrFam1.Enabled = True
        TxtPieces7.Enabled = False
        NumActionEnCours = -1

        If C1FGPieces.Enabled Then C1FGPieces.Select()
        vgBoolCalcEcrPiece = True
    End Sub

    ''' <summary>
    ''' Sets the list filter from FrmChoixDArbo. The first choice takes the global
    ''' vgIdGroupe/vgIdFamille, the second means all parts ("*"), and any other choice means parts
    ''' without a group (""). The list is reloaded only on confirmation.
    ''' </summary>
    Private Sub CmdGrFam0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrFam0.Click
        NumDElem = 6

        Dim frmDArbo As New FrmChoixDArbo
        frmDArbo.ShowDialog()

        If RetourValide Then
            If frmDArbo.RdbChoix0.Checked Then
                TxtFam0.Text = vgIdGroupe
                TxtFam1.Text = vgIdFamille
            Else
                If frmDArbo.RdbChoix1.Checked Then
                    TxtFam0.Text = "*"
                    TxtFam1.Text = "*"
                Else
                    TxtFam0.Text = ""
                    TxtFam1.Text = ""
                End If
            End If
        End If
        frmDArbo.Dispose()
        If RetourValide Then LecturePieces("")

    End Sub

    ''' <summary>
    ''' Sets the filter to one group and family chosen in FrmDArboElem with SelectGroupe on,
    ''' reloading only on confirmation.
    ''' </summary>
    Private Sub CmdGrFam1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrFam1.Click
        NumDElem = 6
        SelectGroupe = True
        Dim FrmDArbo As New FrmDArboElem
        FrmDArbo.ShowDialog()
        If RetourValide Then
            TxtFam0.Text = FrmDArbo.LblChoix0.Text
            TxtFam1.Text = FrmDArbo.LblChoix1.Text
        End If
        FrmDArbo.Dispose()

        If RetourValide Then LecturePieces("")

    End Sub

    ''' <summary>
    ''' Cancels the edit by redisplaying the current grid row from the dataset, or clearing the
    ''' screen if the dataset is empty, then restores the browse-mode state.
    ''' </summary>
    Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click

        If oDataSetPieces.Tables(0).Rows.Count <> 0 Then
            AfficheDonnee()
            C1FGPieces.Enabled = True
        Else
            EffaceEcran()
            C1FGPieces.Enabled = False
        End If

        CmdVA0.Visible = False
        CmdVA1.Visible = False
        Frapieces0.Enabled = False
        Frapieces1.Enabled = False
        TlbPieces.Enabled = True
        CmdGrFam0.Enabled = True
        CmdGrFam1.Enabled = True
        TxtPieces7.Enabled = False
        NumActionEnCours = -1

        If C1FGPieces.Enabled Then C1FGPieces.Select()
    End Sub

    ''' <summary>
    ''' Entry 1 is the add-a-value entry. It opens FrmDElem for NumDElem 2, refills the marques
    ''' list, then selects the value just created (vgDernValCrea) or entry 0. Landing on those
    ''' entries does not re-enter this branch.
    ''' </summary>
    Private Sub CboDP0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboDP0.SelectedIndexChanged
        '--> Valeur supplémentaire ==> Ajouter une valeur dans la BD
        If CboDP0.SelectedIndex = 1 Then
            NumDElem = 2

            'ON LANCE LA FENETRE DES DOMAINES ELEMENTAIRES
            Dim FrmDElt As New FrmDElem
            FrmDElt.ShowDialog()

            Call RemplirCbo("marques", "id_marque", "", CboDP0)
            If vgDernValCrea = "" Then
                CboDP0.SelectedIndex = 0
            Else
                CboDP0.SelectedItem = vgDernValCrea 'Dernier élément créé s'il y en a un
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same add-a-value pattern for stock units, with NumDElem 9.
    ''' </summary>
    Private Sub CboDP2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboDP2.SelectedIndexChanged
        '--> Valeur supplémentaire ==> Ajouter une valeur dans la BD
        If CboDP2.SelectedIndex = 1 Then
            NumDElem = 9

            'ON LANCE LA FENETRE DES DOMAINES ELEMENTAIRES
            Dim FrmDElt As New FrmDElem
            FrmDElt.ShowDialog()

            Call RemplirCbo("u_stocks", "id_unit", "", CboDP2)
            If vgDernValCrea = "" Then
                CboDP2.SelectedIndex = 0
            Else
                CboDP2.SelectedItem = vgDernValCrea 'Dernier élément créé s'il y en a un
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same add-a-value pattern for frequencies, with NumDElem 8.
    ''' </summary>
    Private Sub CboFreq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboFreq.SelectedIndexChanged
        '--> Valeur supplémentaire ==> Ajouter une valeur dans la BD
        If CboFreq.SelectedIndex = 1 Then
            NumDElem = 8 'frequences
            Dim FrmDElt As New FrmDElem
            FrmDElt.ShowDialog()
            Call RemplirCbo("frequences", "id_freq", "", CboFreq)
            If vgDernValCrea = "" Then
                CboFreq.SelectedIndex = 0
            Else
                CboFreq.SelectedItem = vgDernValCrea
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the grid's sort so later reloads query in the same order: column 0 maps to id_piece
    ''' and any other column to des_piece. The details are then refreshed, because a different part
    ''' may now be under the current row.
    ''' </summary>
    Private Sub C1FGPieces_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles C1FGPieces.AfterSort
        'Affiche les données suivant le Tri
        If e.Col = 0 Then
            If e.Order = SortFlags.Ascending Then
                iOrdreTri = 0
            Else
                iOrdreTri = 1
            End If
        Else
            If e.Order = SortFlags.Ascending Then
                iOrdreTri = 2
            Else
                iOrdreTri = 3
            End If
        End If
        AfficheDonnee()
    End Sub

    ''' <summary>
    ''' Clicks and key releases keep the details in step with the current row.
    ''' </summary>
    Private Sub C1FGPieces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.Click
        AfficheDonnee()
    End Sub

    ''' <summary>
    ''' Double-clicking a part performs the click of _TlbPieces_Button3, which runs the toolbar
    ''' handler.
    ''' </summary>
    Private Sub C1FGPieces_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.DoubleClick
        '--> Lance la modification de la pièce sélectionnée

        If C1FGPieces.Row > 0 Then
            _TlbPieces_Button3.PerformClick()
        End If

    End Sub

    Private Sub C1FGPieces_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FGPieces.KeyUp
        AfficheDonnee()
    End Sub


    ''' <summary>
    ''' On right-click over a part, the id, the grid and the form title are stored in globals and
    ''' the shared part menu becomes this form's context menu.
    ''' </summary>
    Private Sub C1FGPieces_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseDown

        If e.Button = System.Windows.Forms.MouseButtons.Right And C1FGPieces.Row > 0 Then
            If C1FGPieces.Row > 0 Then
                vgIdPiece_Info = C1FGPieces(C1FGPieces.Row, 0)
                vgC1FGPrGrid = C1FGPieces
                vgTitrePrGrid = Me.Text
                Me.ContextMenuStrip = vgMenuPiece
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the position as current row over data rows, with the caption row excluded. Str adds a
    ''' leading space, so row 3 of 10 reads " 3 /  10".
    ''' </summary>
    Private Sub C1FGPieces_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.SelChange
        'Indiquer la position par tooltips
        objToolTip.SetToolTip(C1FGPieces, Str(C1FGPieces.Row) & " / " & Str((C1FGPieces.Rows.Count - 1)))
    End Sub

    ''' <summary>
    ''' Moves focus to TxtPieces0 when the list closes, which makes the combo lose focus and so runs
    ''' the LostFocus handler below.
    ''' </summary>
    Private Sub C1Cbo_Referent_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Referent.Close
        TxtPieces0.Select()

    End Sub

    ''' <summary>
    ''' Entry 1 adds a new referent through FrmDElem (NumDElem 7), refills the list and resets to
    ''' none. Entries above 1 store their text in strInterv. Entry 0 or no selection clears
    ''' strInterv, which saves as null.
    ''' </summary>
    Private Sub C1Cbo_Referent_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Referent.LostFocus

        If C1Cbo_Referent.SelectedIndex = 1 Then
            'ON LANCE LA FENETRE DES DOMAINES ELEMENTAIRES
            NumDElem = 7
            Dim frmDElt As New FrmDElem
            frmDElt.ShowDialog()

            RemplirC1Combo(C1Cbo_Referent, _
                           LireChaine(511), _
                          "intervenants", _
                          3, _
                           LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), _
                          "idinterv,nominterv,printerv", _
                          "where present=1", _
                          "idinterv", True, False, True _
                          )
            C1Cbo_Referent.Text = LireChaine(109) ' "Neant"
            strInterv = "" '("Aucun intervenant")
        Else
            If C1Cbo_Referent.SelectedIndex > 0 Then
                'récupérer le libellé dans la variable
                strInterv = C1Cbo_Referent.Text
            Else
                strInterv = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose the part's directory, starting from the trimmed current value. Errors
    ''' are ignored.
    ''' </summary>
    Private Sub cmdRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRep.Click
        On Error Resume Next

        If Obj_Res_SYP.RetourneRepertoire(LireChaine(57), Trim(TxtPieces20.Text)) Then
            TxtPieces20.Text = Obj_Res_SYP.RepertoireLu
        End If
    End Sub
End Class
