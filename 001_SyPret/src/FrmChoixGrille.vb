' Edits catalogue rows linking tiers to pieces, in one of two modes set by the global vgTypeChoixG
' before the form opens. Mode 5 works on one piece (strPiece) and offers suppliers, and mode 14
' works on one tiers (strTiers) and offers pieces. In both modes the upper grid lists candidates,
' and the add button or a double-click copies the selected candidate into the lower grid with
' default values. Lower-grid rows are edited through FrmEditionLigne or removed, and validation
' replaces that piece's or tiers' catalogue rows with the lower grid in one transaction. The
' global RetourValide carries each child dialog's outcome back here, and this form's outcome back
' to its caller.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Friend Class FrmChoixGrille
	Inherits Form
    Public strElem As String ' Element à compléter A 
    Public StrObjet As String ' Objet dont dépend l'element A. Ex l'objet famille dépend du TIERS
    Public strPiece As String 'piece concerte
	Private strContrat As String
    Public strTiers As String ' Identifiant du tiers
    Private strProjet As String ' identifiant du projet

    ''' <summary>
    ''' Defaults read from the tiers row at load in mode 14 and copied into each piece row added to
    ''' the lower grid; mode 5 rows use vgDevise and fixed zeros instead.
    ''' </summary>
    Dim vDevise As String
    Dim vDelai As Short
    Dim vRemise As Single
    Dim vTva As Single
    Dim vPriorite As Short

    ''' <summary>
    ''' Caller must set vgTypeChoixG, and strPiece (mode 5) or strTiers (mode 14), before showing
    ''' the form, since every query here is built from them. Only the controls of the active mode
    ''' are made visible; any other vgTypeChoixG value only sizes the form.
    ''' </summary>
    Private Sub FrmChoixGrille_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim RsTiers As DataSet
        Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)

        Obj_Res_SYP.InitToolStrip(TlbChoixG, 1, New Short() {0}, New Short() {30}, New Short() {75})

        Obj_Res_SYP.InitToolStrip(TlbFonctions0, 2, New Short() {0, 2}, New Short() {39, 40}, New Short() {213, 214})
        Obj_Res_SYP.InitToolStrip(TlbFonctions1, 1, New Short() {0}, New Short() {41}, New Short() {211})
        ' Captions are set before Init_C1FG and before the grids are filled from the database.
        Select Case vgTypeChoixG
            Case 5
                C1Cbo_Metiers.Visible = True
                FraChoixG4.Visible = True
                Text = LireChaine(317)
                C1FGFourni.Cols(0).Caption = LireChaine(84)
                C1FGFourni.Cols(1).Caption = LireChaine(88)
                C1FGFourni.Cols(2).Caption = LireChaine(93)
                Init_C1FG(C1FGFourni, 2)
                C1FGBas.Cols(0).Caption = LireChaine(84)
                C1FGBas.Cols(1).Caption = LireChaine(114)
                C1FGBas.Cols(2).Caption = LireChaine(101)
                C1FGBas.Cols(3).Caption = LireChaine(103)
                C1FGBas.Cols(4).Caption = LireChaine(321)
                C1FGBas.Cols(5).Caption = LireChaine(300)
                C1FGBas.Cols(6).Caption = LireChaine(123)
                C1FGBas.Cols(7).Caption = LireChaine(338)
                C1FGBas.Cols(8).Caption = LireChaine(102)
                C1FGBas.Cols(9).Caption = LireChaine(31)
                Init_C1FG(C1FGBas, 2)
                ' Loads the current catalogue of this piece into the lower grid; these rows are
                ' what validation writes back.
                OuvrirDataSet("select * from catalogues where id_piece=" & FcStr(strPiece), RsTiers)
                ' With no catalogue row the grid keeps only its header row, so validation would
                ' just delete and insert nothing.
                If RsTiers.Tables(0).Rows.Count = 0 Then
                    C1FGBas.Rows.Count = 1
                Else
                    ' Grid column 0 takes catalogue column 0 (the tiers), and grid columns 1 to 9
                    ' take catalogue columns 2 to 10. Catalogue column 1 is skipped because it is
                    ' always strPiece here, which matches the insert order in CmdVa0_Click.
                    RemplirC1FG_DS(C1FGBas, RsTiers, 1, 0, 10, New Short() {0, 2, 3, 4, 5, 6, 7, 8, 9, 10}, New Char() {"T"c, "N"c, "N"c, "T"c, "N"c, "T"c, "T"c, "N"c, "N"c, "T"c}, True)
                End If
                ' The toolbar that opens the creation dialog is shown only when character 3 of
                ' DroitsTLBEnvi is "1"; mode 14 checks character 4 instead.
                If Mid(DroitsTLBEnvi, 3, 1) <> "1" Then
                    TlbChoixG.Visible = False
                Else
                    TlbChoixG.Visible = True

                End If
                ' Fills the trade filter combo and then the supplier grid, so the upper grid
                ' depends on the combo's selection.
                RemplirCboFiltre()
            Case 14 ' choix de tiers 14 sur elem
                FraChoixG1.Visible = True
                FraFam.Visible = True
                CmdGrFam0.Visible = True
                CmdGrFam1.Visible = True
                Text = LireChaine(729) & " " & strTiers
                C1FGHaut.Cols(0).Caption = strTabVocab(11)
                C1FGHaut.Cols(1).Caption = LireChaine(29)
                C1FGHaut.Cols(2).Caption = LireChaine(35)
                Init_C1FG(C1FGHaut, 2)
                C1FGPieces.Cols(0).Caption = strTabVocab(11)
                C1FGPieces.Cols(1).Caption = LireChaine(29)
                C1FGPieces.Cols(2).Caption = LireChaine(114)
                C1FGPieces.Cols(3).Caption = LireChaine(101)
                C1FGPieces.Cols(4).Caption = LireChaine(103)
                C1FGPieces.Cols(5).Caption = LireChaine(321)
                C1FGPieces.Cols(6).Caption = LireChaine(300)
                C1FGPieces.Cols(7).Caption = LireChaine(123)
                C1FGPieces.Cols(8).Caption = LireChaine(338)
                C1FGPieces.Cols(9).Caption = LireChaine(102)
                C1FGPieces.Cols(10).Caption = LireChaine(31)

                Init_C1FG(C1FGPieces, 2)
                ' Joins pieces to bring in des_piece after the catalogue columns, sorted by piece.
                OuvrirDataSet("select catalogues.*,des_piece from catalogues,pieces where catalogues.id_piece=pieces.id_piece and id_tiers=" & FcStr(strTiers) & " order by catalogues.id_piece", RsTiers)

                ' Grid column 0 is the piece (catalogue column 1), and grid column 1 is des_piece.
                ' Index 12 follows the twelve catalogue columns that the insert in CmdVa0_Click
                ' writes. Grid columns 2 to 10 take catalogue columns 2 to 10.
                RemplirC1FG_DS(C1FGPieces, RsTiers, 1, 0, 11, New Short() {1, 12, 2, 3, 4, 5, 6, 7, 8, 9, 10}, New Char() {"T"c, "T"c, "N"c, "N"c, "T"c, "N"c, "T"c, "T"c, "N"c, "N"c, "T"c}, True)

                ' "*" makes RemplirGrPieces list every piece with no family filter.
                TxtFam0.Text = "*"
                RemplirGrPieces()
                RsTiers.Dispose()

                ' Reads the first row of the result, so strTiers is expected to match an existing
                ' tiers row.
                OuvrirDataSet("select id_devise,delai,v_remise,v_tva from tiers where id_tiers=" & FcStr(strTiers), RsTiers)
                ' Each null column falls back: the currency to vgDevise, and the delay, discount
                ' and VAT to zero.
                If Not IsDBNull(RsTiers.Tables(0).Rows(0).Item(0)) Then
                    vDevise = RsTiers.Tables(0).Rows(0).Item(0)
                Else
                    vDevise = vgDevise
                End If
                If Not IsDBNull(RsTiers.Tables(0).Rows(0).Item(1)) Then
                    vDelai = RsTiers.Tables(0).Rows(0).Item(1)
                Else
                    vDelai = 0
                End If

                If Not IsDBNull(RsTiers.Tables(0).Rows(0).Item(2)) Then
                    vRemise = RsTiers.Tables(0).Rows(0).Item(2)
                Else
                    vRemise = 0
                End If
                If Not IsDBNull(RsTiers.Tables(0).Rows(0).Item(3)) Then
                    vTva = RsTiers.Tables(0).Rows(0).Item(3)
                Else
                    vTva = 0
                End If
                If Mid(DroitsTLBEnvi, 4, 1) <> "1" Then
                    TlbChoixG.Visible = False
                Else
                    TlbChoixG.Visible = True

                End If

        End Select
        RsTiers.Dispose()

        ' Stretching the form across the primary screen raises Resize, which lays out the grids of
        ' the active mode.
        Me.Left = 0
        Me.Width = Screen.PrimaryScreen.Bounds.Width
    End Sub


    ''' <summary>
    ''' Only mode 5 has a filter combo. Refilling it is always followed by refilling the supplier
    ''' grid, so both stay in step.
    ''' </summary>
    Private Sub RemplirCboFiltre()
        Select Case vgTypeChoixG
            Case 5
                RemplirC1Combo(C1Cbo_Metiers, LireChaine(339), "metiers_tiers", 2, LireChaine(28) & ";" & LireChaine(29), "*", "", "id_mt", True, True, True, False)

                RemplirGrFournisseurs()
        End Select

    End Sub

    ''' <summary>
    ''' Validation replaces rather than merges. It deletes every catalogue row of the piece (mode 5)
    ''' or tiers (mode 14), then inserts one row per lower-grid row from row 1, since row 0 is the
    ''' header.
    ''' </summary>
    Private Sub CmdVa0_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdVA0.Click
        Dim I As Short
        Dim strReq As String
        ' Runs the delete and all inserts in one transaction, so a failure part way leaves the
        ' catalogue as it was.
        vgTransaction = vgConnexion.BeginTransaction
        Try
            Select Case vgTypeChoixG
                Case 5
                    ExecuteSQL("delete from catalogues where id_piece=" & FcStr(strPiece))
                    For I = 1 To C1FGBas.Rows.Count - 1
                        ' Column order is tiers, piece, then grid columns 1 to 9, which mirrors
                        ' how Load mapped catalogue columns into this grid.
                        strReq = "insert into catalogues values(" & FcStr(C1FGBas(I, 0)) & "," & FcStr(strPiece) & ","
                        strReq = strReq & FcNum(C1FGBas(I, 1)) & ","
                        strReq = strReq & FcNum(C1FGBas(I, 2)) & ","
                        strReq = strReq & FcStr(C1FGBas(I, 3)) & ","
                        strReq = strReq & FcNum(C1FGBas(I, 4)) & ","
                        strReq = strReq & FcStr(C1FGBas(I, 5)) & ","
                        strReq = strReq & FcStr(C1FGBas(I, 6)) & ","
                        strReq = strReq & FcNum(C1FGBas(I, 7)) & ","
                        strReq = strReq & FcNum(C1FGBas(I, 8)) & ","
                        strReq = strReq & FcStr(C1FGBas(I, 9))
                        ' The twelfth column is always written as 0, whatever the loaded row held.
                        strReq = strReq & ",0)"
                        ExecuteSQL(strReq)
                    Next
                Case 14
                    ExecuteSQL("delete from catalogues where id_tiers=" & FcStr(strTiers))
                    For I = 1 To C1FGPieces.Rows.Count - 1
                        ' Same twelve-column layout with the tiers fixed; grid column 1
                        ' (des_piece) is display only and is not stored.
                        strReq = "insert into catalogues values(" & FcStr(strTiers) & ","
                        strReq = strReq & FcStr(C1FGPieces(I, 0)) & ","
                        strReq = strReq & FcNum(C1FGPieces(I, 2)) & ","
                        strReq = strReq & FcNum(C1FGPieces(I, 3)) & ","
                        strReq = strReq & FcStr(C1FGPieces(I, 4)) & ","
                        strReq = strReq & FcNum(C1FGPieces(I, 5)) & ","
                        strReq = strReq & FcStr(C1FGPieces(I, 6)) & ","
                        strReq = strReq & FcStr(C1FGPieces(I, 7)) & ","
                        strReq = strReq & FcNum(C1FGPieces(I, 8)) & ","
                        strReq = strReq & FcNum(C1FGPieces(I, 9)) & ","
                        strReq = strReq & FcStr(C1FGPieces(I, 10))
                        strReq = strReq & ",0)"
                        ExecuteSQL(strReq)
                    Next
            End Select
            vgTransaction.Commit()
            RetourValide = True
            ' RetourValide is set before closing so the caller sees a saved result.
            Me.Close()
        Catch
            vgTransaction.Rollback()
            Obj_Res_SYP.Message(11, "")
        End Try
    End Sub

    ''' <summary>
    ''' The first button of the lower toolbar edits the selected lower-grid row, and the other one
    ''' removes it. Both do nothing while the header row (0) is selected.
    ''' </summary>
    Private Sub TlbFonctions0_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles __TlbFonctions_0_Button1.Click, __TlbFonctions_0_Button3.Click
        Dim Button As ToolStripItem = CType(eventSender, ToolStripItem)
        Select Case vgTypeChoixG
            Case 5
                If Button.Owner.Items.IndexOf(Button) = 0 Then
                    If C1FGBas.Row > 0 Then
                        Dim vFrmEditionLigne As FrmEditionLigne = New FrmEditionLigne

                        ' PreChargement is called before the fields are filled, so the combos
                        ' already hold their items when SelectedIndex 0 is set below.
                        vFrmEditionLigne.PreChargement()
                        ' Mode 5 maps grid columns 0, 1, 2, 4, 5, 8 and 9 to text boxes 15 to 19,
                        ' 21 and 22, and column 7 to box 20 below.
                        vFrmEditionLigne.TxtTaches15.Text = C1FGBas(C1FGBas.Row, 0)
                        vFrmEditionLigne.TxtTaches16.Text = C1FGBas(C1FGBas.Row, 1)
                        vFrmEditionLigne.TxtTaches17.Text = C1FGBas(C1FGBas.Row, 2)
                        vFrmEditionLigne.TxtTaches18.Text = C1FGBas(C1FGBas.Row, 4)
                        vFrmEditionLigne.TxtTaches19.Text = C1FGBas(C1FGBas.Row, 5)
                        vFrmEditionLigne.TxtTaches21.Text = C1FGBas(C1FGBas.Row, 8)
                        vFrmEditionLigne.TxtTaches22.Text = C1FGBas(C1FGBas.Row, 9)

                        ' An empty cell selects combo item 0. AjoutLigneApresEdition turns item 0
                        ' back into an empty cell, so blanks round-trip unchanged.
                        If C1FGBas(C1FGBas.Row, 3) <> "" Then vFrmEditionLigne.CboFK2.Text = C1FGBas(C1FGBas.Row, 3) Else vFrmEditionLigne.CboFK2.SelectedIndex = 0
                        If C1FGBas(C1FGBas.Row, 6) <> "" Then vFrmEditionLigne.CboFK3.Text = C1FGBas(C1FGBas.Row, 6) Else vFrmEditionLigne.CboFK3.SelectedIndex = 0

                        vFrmEditionLigne.TxtTaches20.Text = C1FGBas(C1FGBas.Row, 7)
                        ' The edit dialog reports acceptance through the global RetourValide. Its
                        ' controls are read before Dispose, because AjoutLigneApresEdition takes
                        ' values from them.
                        vFrmEditionLigne.ShowDialog()
                        If RetourValide Then
                            AjoutLigneApresEdition(vFrmEditionLigne)
                        End If
                        vFrmEditionLigne.Dispose()
                    End If
                Else ' bouton supprimer ligne
                    If C1FGBas.Row > 0 Then
                        C1FGBas.RemoveItem(C1FGBas.Row)
                    End If
                End If
            Case 14
                If Button.Owner.Items.IndexOf(Button) = 0 Then
                    If C1FGPieces.Row > 0 Then
                        Dim vFrmEditionLigne As FrmEditionLigne = New FrmEditionLigne

                        vFrmEditionLigne.PreChargement()
                        ' Mode 14 skips grid column 1 (des_piece), so text boxes 16 to 22 are
                        ' filled from columns 2, 3, 5, 6, 8, 9 and 10.
                        vFrmEditionLigne.TxtTaches15.Text = C1FGPieces(C1FGPieces.Row, 0)
                        vFrmEditionLigne.TxtTaches16.Text = C1FGPieces(C1FGPieces.Row, 2)
                        vFrmEditionLigne.TxtTaches17.Text = C1FGPieces(C1FGPieces.Row, 3)
                        vFrmEditionLigne.TxtTaches18.Text = C1FGPieces(C1FGPieces.Row, 5)
                        vFrmEditionLigne.TxtTaches19.Text = C1FGPieces(C1FGPieces.Row, 6)
                        vFrmEditionLigne.TxtTaches20.Text = C1FGPieces(C1FGPieces.Row, 8)
                        vFrmEditionLigne.TxtTaches21.Text = C1FGPieces(C1FGPieces.Row, 9)
                        vFrmEditionLigne.TxtTaches22.Text = C1FGPieces(C1FGPieces.Row, 10)


                        If C1FGPieces(C1FGPieces.Row, 4) <> "" Then vFrmEditionLigne.CboFK2.Text = C1FGPieces(C1FGPieces.Row, 4) Else vFrmEditionLigne.CboFK2.SelectedIndex = 0
                        If C1FGPieces(C1FGPieces.Row, 7) <> "" Then vFrmEditionLigne.CboFK3.Text = C1FGPieces(C1FGPieces.Row, 7) Else vFrmEditionLigne.CboFK3.SelectedIndex = 0

                        vFrmEditionLigne.ShowDialog()
                        If RetourValide Then
                            AjoutLigneApresEdition(vFrmEditionLigne)
                        End If
                        vFrmEditionLigne.Dispose()
                    End If
                Else ' bouton supprimer ligne
                    If C1FGPieces.Row > 0 Then
                        C1FGPieces.RemoveItem(C1FGPieces.Row)
                    End If

                End If
        End Select

    End Sub

    ''' <summary>
    ''' Writes the edited values back into the currently selected row of the active lower grid.
    ''' Column 0, the tiers or piece key, is never rewritten, so an edit cannot move a row to
    ''' another key.
    ''' </summary>
    Private Sub AjoutLigneApresEdition(ByRef vFrmEditionLigne As FrmEditionLigne)
        Select Case vgTypeChoixG
            Case 5
                C1FGBas(C1FGBas.Row, 1) = vFrmEditionLigne.TxtTaches16.Text
                C1FGBas(C1FGBas.Row, 2) = vFrmEditionLigne.TxtTaches17.Text
                ' Combo item 0 stands for no value and is stored as an empty cell rather than as
                ' its text.
                If vFrmEditionLigne.CboFK2.SelectedIndex = 0 Then
                    C1FGBas(C1FGBas.Row, 3) = ""
                Else
                    C1FGBas(C1FGBas.Row, 3) = vFrmEditionLigne.CboFK2.Text
                End If


                C1FGBas(C1FGBas.Row, 4) = vFrmEditionLigne.TxtTaches18.Text
                C1FGBas(C1FGBas.Row, 5) = vFrmEditionLigne.TxtTaches19.Text
                If vFrmEditionLigne.CboFK3.SelectedIndex = 0 Then
                    C1FGBas(C1FGBas.Row, 6) = ""
                Else
                    C1FGBas(C1FGBas.Row, 6) = vFrmEditionLigne.CboFK3.Text
                End If

                C1FGBas(C1FGBas.Row, 7) = vFrmEditionLigne.TxtTaches20.Text
                C1FGBas(C1FGBas.Row, 8) = vFrmEditionLigne.TxtTaches21.Text
                C1FGBas(C1FGBas.Row, 9) = vFrmEditionLigne.TxtTaches22.Text
            Case 14
                C1FGPieces(C1FGPieces.Row, 2) = vFrmEditionLigne.TxtTaches16.Text
                C1FGPieces(C1FGPieces.Row, 3) = vFrmEditionLigne.TxtTaches17.Text
                If vFrmEditionLigne.CboFK2.SelectedIndex = 0 Then
                    C1FGPieces(C1FGPieces.Row, 4) = ""
                Else
                    C1FGPieces(C1FGPieces.Row, 4) = vFrmEditionLigne.CboFK2.Text
                End If


                C1FGPieces(C1FGPieces.Row, 5) = vFrmEditionLigne.TxtTaches18.Text
                C1FGPieces(C1FGPieces.Row, 6) = vFrmEditionLigne.TxtTaches19.Text
                If vFrmEditionLigne.CboFK3.SelectedIndex = 0 Then
                    C1FGPieces(C1FGPieces.Row, 7) = ""
                Else
                    C1FGPieces(C1FGPieces.Row, 7) = vFrmEditionLigne.CboFK3.Text
                End If


                C1FGPieces(C1FGPieces.Row, 8) = vFrmEditionLigne.TxtTaches20.Text
                C1FGPieces(C1FGPieces.Row, 9) = vFrmEditionLigne.TxtTaches21.Text
                C1FGPieces(C1FGPieces.Row, 10) = vFrmEditionLigne.TxtTaches22.Text
        End Select

    End Sub


    ''' <summary>
    ''' Moves focus to the supplier grid once the trade list closes, which also takes focus away
    ''' from the combo.
    ''' </summary>
    Private Sub C1Cbo_Metiers_Close(ByVal sender As Object, ByVal e As EventArgs) Handles C1Cbo_Metiers.Close
        C1FGFourni.Select()
    End Sub

    ''' <summary>
    ''' Item 2 of the trade combo opens FrmDElem (NumDElem 4) and then rebuilds the combo and the
    ''' supplier grid. Any other item just re-filters the supplier grid.
    ''' </summary>
    Private Sub C1Cbo_Metiers_LostFocus(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles C1Cbo_Metiers.LostFocus
        If C1Cbo_Metiers.SelectedIndex = 2 Then
            NumDElem = 4
            Dim VFrmDElem As FrmDElem = New FrmDElem
            VFrmDElem.ShowDialog()
            VFrmDElem.Dispose()
            RemplirCboFiltre()
        Else
            RemplirGrFournisseurs()
        End If


    End Sub

    ''' <summary>
    ''' Lists tiers flagged fourni=1, narrowed by the trade combo. Item 0 keeps suppliers with no
    ''' metiers_de row, and items 1 and 2 add no filter. From item 3 on, only suppliers linked to
    ''' the trade whose id is the combo's text are kept.
    ''' </summary>
    Private Sub RemplirGrFournisseurs()
        Dim Rs1 As DataSet
        Dim StrSql As String
        StrSql = "where fourni=1 "
        If C1Cbo_Metiers.SelectedIndex = 0 Then
            StrSql = StrSql & "and id_tiers not in (select id_tiers from metiers_de)"
        ElseIf C1Cbo_Metiers.SelectedIndex > 2 Then
            StrSql = StrSql & "and id_tiers in (select id_tiers from metiers_de where id_mt=" & FcStr(C1Cbo_Metiers.Text) & ")"

        End If

        OuvrirDataSet("select id_tiers,nom_tiers,ville from tiers " & StrSql & " order by id_tiers", Rs1)

        RemplirC1FG_DS(C1FGFourni, Rs1, 1, 0, 3, New Short() {0, 1, 2}, New Char() {"T"c, "T"c, "T"c}, True)
        Rs1.Dispose()
    End Sub

    ''' <summary>
    ''' TxtFam0 and TxtFam1 hold the group and family filters. For example, "" lists pieces with no
    ''' group, and "*" lists all pieces. Group "G" with family "*" lists the whole group, and "G"
    ''' with "F" lists only that family.
    ''' </summary>
    Private Sub RemplirGrPieces()
        Dim Rs1 As DataSet
        Dim StrSql As String
        If TxtFam0.Text = "" Then
            StrSql = "where id_grfp is null"
        Else
            If TxtFam0.Text = "*" Then
                StrSql = ""
            Else
                If TxtFam1.Text = "*" Then
                    StrSql = "where id_grfp=" & FcStr(TxtFam0.Text)
                Else
                    StrSql = "where id_grfp=" & FcStr(TxtFam0.Text) & " and id_fp=" & FcStr(TxtFam1.Text)
                End If
            End If
        End If

        OuvrirDataSet("select id_piece,des_piece,ref_fab,defmag,defadr from pieces " & StrSql & " order by id_piece", Rs1)

        RemplirC1FG_DS(C1FGHaut, Rs1, 1, 0, 3, New Short() {0, 1, 2}, New Char() {"T"c, "T"c, "T"c}, True)
        Rs1.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the creation dialog of the active mode and then reloads the upper grid, so a newly
    ''' created supplier or piece can be picked at once.
    ''' </summary>
    Private Sub TlbChoixG_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _TlbChoixG_Button1.Click
        Dim Button As ToolStripItem = CType(eventSender, ToolStripItem)

        Select Case vgTypeChoixG
            Case 5 'choix fournisseur
                NumDElem = 21
                Dim VFrmDElem As FrmDElem = New FrmDElem
                VFrmDElem.ShowDialog()
                VFrmDElem.Dispose()
                RemplirGrFournisseurs()

            Case 14 'choix piece
                Dim VFrmCreaPieces As FrmCreaPieces = New FrmCreaPieces
                VFrmCreaPieces.ShowDialog()
                VFrmCreaPieces.Dispose()
                RemplirGrPieces()


        End Select
    End Sub


    ''' <summary>
    ''' Copies the selected upper-grid entry into the lower grid as a new row with default values.
    ''' No check is made for an entry already present, so the same key can appear twice.
    ''' </summary>
    Private Sub __TlbFonctions_1_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles __TlbFonctions_1_Button1.Click
        Select Case vgTypeChoixG
            Case 5 'choix fournisseur
                If C1FGFourni.Row > 0 Then
                    ' Ten cells: the tiers id, "0", "0", vgDevise, "0", two empty cells, "1", "0"
                    ' and an empty cell. These line up with columns 0 to 9 of the edit mapping.
                    C1FGBas.AddItem(C1FGFourni(C1FGFourni.Row, 0) & vbTab & "0" & vbTab & "0" & vbTab & vgDevise & vbTab & "0" & vbTab & vbTab & vbTab & "1" & vbTab & "0" & vbTab & "")
                End If
            Case 14 'choix piece
                If C1FGHaut.Row > 0 Then
                    ' Eleven cells: the piece id and description, "0", then the tiers' discount,
                    ' currency and delay read at load, two empty cells, "1", the tiers' VAT and a
                    ' single space.
                    C1FGPieces.AddItem(C1FGHaut(C1FGHaut.Row, 0) & vbTab & C1FGHaut(C1FGHaut.Row, 1) & vbTab & "0" & vbTab & vRemise & vbTab & vDevise & vbTab & vDelai & vbTab & vbTab & vbTab & "1" & vbTab & vTva & vbTab & " ")
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Cancelling reports no change to the caller and writes nothing to the database.
    ''' </summary>
    Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
        RetourValide = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Chooses the piece filter through FrmChoixDArbo (NumDElem 6). The first option takes the
    ''' global vgIdGroupe and vgIdFamille, and the second means all pieces ("*"). Anything else
    ''' clears both boxes, which lists pieces without a group.
    ''' </summary>
    Private Sub CmdGrFam0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrFam0.Click
        NumDElem = 6
        Dim vFrmChoixDArbo As FrmChoixDArbo = New FrmChoixDArbo
        vFrmChoixDArbo.ShowDialog()
        ' The dialog is read only when it reports acceptance; otherwise the filter and the upper
        ' grid stay as they were.
        If RetourValide Then
            If vFrmChoixDArbo.RdbChoix0.Checked = True Then
                TxtFam0.Text = vgIdGroupe
                TxtFam1.Text = vgIdFamille
            Else
                If vFrmChoixDArbo.RdbChoix1.Checked = True Then
                    TxtFam0.Text = "*"
                    TxtFam1.Text = "*"
                Else
                    TxtFam0.Text = ""
                    TxtFam1.Text = ""
                End If
            End If
        End If

        vFrmChoixDArbo.Dispose()
        If RetourValide Then RemplirGrPieces()

    End Sub

    ''' <summary>
    ''' Picks a group and family in FrmDArboElem, with SelectGroupe set before it opens, and uses
    ''' its two labels as the new filter.
    ''' </summary>
    Private Sub CmdGrFam1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrFam1.Click

        NumDElem = 6
        SelectGroupe = True
        Dim vFrmDArboElem As FrmDArboElem = New FrmDArboElem
        vFrmDArboElem.ShowDialog()
        If RetourValide Then
            TxtFam0.Text = vFrmDArboElem.LblChoix0.Text
            TxtFam1.Text = vFrmDArboElem.LblChoix1.Text
        End If
        vFrmDArboElem.Dispose()
        If RetourValide Then RemplirGrPieces()

    End Sub

    ''' <summary>
    ''' Double-clicking a lower grid edits its row, while double-clicking an upper grid adds its row
    ''' to the lower one.
    ''' </summary>
    Private Sub C1FGBas_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles C1FGBas.DoubleClick
        __TlbFonctions_0_Button1.PerformClick()
    End Sub

    Private Sub C1FGFourni_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles C1FGFourni.DoubleClick
        __TlbFonctions_1_Button1.PerformClick()
    End Sub

    Private Sub C1FGHaut_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles C1FGHaut.DoubleClick
        __TlbFonctions_1_Button1.PerformClick()
    End Sub

    Private Sub C1FGPieces_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles C1FGPieces.DoubleClick
        __TlbFonctions_0_Button1.PerformClick()
    End Sub


    ''' <summary>
    ''' Lays out the active mode's frame in two halves: the upper grid, the add toolbar under it,
    ''' then the lower grid filling the rest, with the validation buttons at the bottom. Errors from
    ''' controls of the inactive mode or odd sizes are ignored.
    ''' </summary>
    Private Sub FrmChoixGrille_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        On Error Resume Next
        ' position par rapport à la largeur
        Select Case vgTypeChoixG ' choix fournisseur
            Case 5
                FraChoixG4.Width = Me.ClientSize.Width - FraChoixG4.Left
                FraChoixG4.Height = Me.ClientSize.Height - FraChoixG4.Top - TlbFonctions0.Height - CmdVA0.Height - 10
                C1FGFourni.Top = 10
                C1FGFourni.Width = (FraChoixG4.Width - C1FGFourni.Left)
                C1FGBas.Width = (FraChoixG4.Width - C1FGBas.Left)
                ' Example: for a frame 600 high with a 25-high toolbar, the upper grid is 300 - 10
                ' - 25 = 265 high. The lower grid then starts at 10 + 265 + 25 + 4 = 304 and is
                ' 600 - 304 - 2 = 294 high.
                C1FGFourni.Height = CShort(FraChoixG4.Height / 2) - C1FGFourni.Top - TlbFonctions1.Height
                TlbFonctions1.Left = FraChoixG4.Left + 2
                TlbFonctions1.Top = FraChoixG4.Top + C1FGFourni.Top + C1FGFourni.Height + 2
                TlbChoixG.Left = (C1FGFourni.Width - TlbChoixG.Width) - 10
                C1FGBas.Top = C1FGFourni.Top + C1FGFourni.Height + TlbFonctions1.Height + 4
                C1FGBas.Height = FraChoixG4.Height - C1FGBas.Top - 2
                TlbFonctions0.Top = FraChoixG4.Top + FraChoixG4.Height + 2

            Case 14
                FraChoixG1.Width = Me.ClientSize.Width - FraChoixG1.Left
                FraChoixG1.Height = Me.ClientSize.Height - FraChoixG1.Top - TlbFonctions0.Height - CmdVA0.Height - 10
                C1FGHaut.Top = 10
                C1FGHaut.Width = (FraChoixG1.Width - C1FGHaut.Left)
                C1FGPieces.Width = (FraChoixG1.Width - C1FGPieces.Left)
                C1FGHaut.Height = CShort(FraChoixG1.Height / 2) - C1FGHaut.Top - TlbFonctions1.Height
                TlbFonctions1.Left = FraChoixG1.Left + 2
                TlbFonctions1.Top = FraChoixG1.Top + C1FGHaut.Height + C1FGHaut.Top + 2
                TlbChoixG.Left = (C1FGHaut.Width - TlbChoixG.Width) - 10
                C1FGPieces.Top = C1FGHaut.Height + C1FGHaut.Top + TlbFonctions1.Height + 4
                C1FGPieces.Height = FraChoixG1.Height - C1FGPieces.Top - 2
                TlbFonctions0.Top = FraChoixG1.Top + FraChoixG1.Height + 2

        End Select
        ' positions en fonction de la hauteur
        TlbChoixG.Top = TlbFonctions1.Top
        TlbChoixG.Left = Me.ClientSize.Width - TlbChoixG.Width - 2

        CmdVA0.Top = Me.ClientSize.Height - CmdVA0.Height - 5
        CmdVA1.Top = CmdVA0.Top

        ' Centres the pair of buttons. Example: with a 1000-wide client area and 80-wide buttons,
        ' CmdVA0 sits at 500 - 160 = 340 and CmdVA1 at 580, so the pair spans 340 to 660 around
        ' the middle.
        CmdVA0.Left = CShort(Me.ClientSize.Width / 2) - (CmdVA0.Width * 2)
        CmdVA1.Left = CmdVA0.Left + (CmdVA0.Width * 3)

    End Sub
End Class
