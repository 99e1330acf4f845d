' Lists repair records from the reparations table, joined with tiers, in the upper grid C1FGRepa.
' The list is filtered by a dc_repa date range, the four state check boxes, a tiers chosen in
' C1Cbo_Tiers and an optional piece and serial number. When the lines pane is open, the lower grid
' C1FGLignes shows the lignes_repa rows of the selected repair. AfficheRepa builds the WHERE
' clause and queries only when the clause differs from strReqEnCours, so filter events can call it
' freely, and actions that change data clear that field first to force a reload. Toolbar actions
' open the header and content dialogs and exchange data with them through module-level variables
' such as vgIdRepa, vgActionRepa and RetourValide. AfficheUneRepa, ReactiveRepa and SoldeRepa
' update the selected row in place instead of reloading the whole list.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List
Imports VB = Microsoft.VisualBasic
Partial Friend Class FrmReparations
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Last WHERE clause loaded into C1FGRepa. AfficheRepa skips the query when the new clause
    ''' equals it, and setting it to "" makes the next call reload.
    ''' </summary>
    Dim strReqEnCours As String = ""

    ''' <summary>
    ''' Date values captured when either date box gets focus, written back by the Leave handlers
    ''' when the typed text is not a date.
    ''' </summary>
    Dim vDateMin, vDateMax As Date
    ''' <summary>
    ''' True while FraLignes is shown. It is toggled by CmdLigne_Click and read by the resize code
    ''' and by every handler that refreshes the lines grid.
    ''' </summary>
    Dim bLignesVisible As Boolean

    ''' <summary>
    ''' Style applied to columns 0 to 5 of rows in state 1 whose column 7 date is before today.
    ''' </summary>
    Dim RetardStyle As C1.Win.C1FlexGrid.CellStyle
    ''' <summary>
    ''' Scratch range shared by AfficheRepa and AfficheUneRepa, which each reassign it before use.
    ''' </summary>
    Dim rg As C1.Win.C1FlexGrid.CellRange


    ''' <summary>
    ''' Any state box change reruns the filter. Box n matches etat n, as the identical labels set in
    ''' Load and AfficheRepa show.
    ''' </summary>
    Private Sub ChkEtat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkEtat0.Click, ChkEtat1.Click, ChkEtat2.Click, ChkEtat3.Click
        AfficheRepa()
    End Sub

    Private Sub CmdLigne_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdLigne.Click
        If bLignesVisible Then
            FraLignes.Visible = False
            CmdLigne.Text = ">>"
        Else
            ' The lines grid is refilled for the current row before the pane is shown.
            RemplirGrilleFLignes()
            FraLignes.Visible = True
            CmdLigne.Text = "<<"
        End If
        bLignesVisible = Not bLignesVisible
        ' Grid heights depend on bLignesVisible, so the flag must already be flipped when the
        ' layout is recomputed here.
        FrmReparations_Resize(Me, New System.EventArgs())
    End Sub

    Private Sub CmdPiece_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdPiece.Click
        Dim fg As New FrmCherchePiece

        fg.ShowDialog()

        ' The search dialog reports through RetourValide, vgIdPiece and vgNS. Cancelling clears
        ' both piece fields, which drops the piece filter on the next AfficheRepa.
        If RetourValide Then
            TxtPiece.Text = vgIdPiece
            ' TxtNS is shown only when a serial number came back, and AfficheRepa adds the
            ' numserie condition only when TxtNS is not empty.
            If vgNS = "" Then
                TxtNS.Text = ""
                TxtNS.Visible = False
            Else
                TxtNS.Text = vgNS
                TxtNS.Visible = True
            End If
        Else
            TxtPiece.Text = ""
            TxtNS.Text = ""
            TxtNS.Visible = False
        End If
        AfficheRepa()

    End Sub

    Private Sub FrmReparations_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim rsTmp As DataSet

        Me.Text = LireChaine(131)
        LblDate0.Text = LireChaine(252)
        LblDate1.Text = LireChaine(253)
        LblPiece.Text = LireChaine(219)

        Obj_Res_SYP.InitBouton(CmdPiece, 46, 0, 295)

        ' The start date is the earliest dc_repa among repairs whose etat is not 3, or today when
        ' MIN returns NULL because there are none. The end date is set to today unconditionally.
        OuvrirDataSet("select min(dc_repa) from reparations where etat<>3", rsTmp)

        If Not IsDBNull(rsTmp.Tables(0).Rows(0).Item(0)) Then
            TxtDate0.Text = AfficheDate(0, rsTmp.Tables(0).Rows(0).Item(0))
        Else
            TxtDate0.Text = AfficheDate(0, Today)
        End If

        rsTmp.dispose()
        TxtDate1.Text = AfficheDate(0, Today)

        ChkEtat0.Text = LireChaine(455)
        ChkEtat1.Text = LireChaine(159)
        ChkEtat2.Text = LireChaine(133)
        ChkEtat3.Text = LireChaine(454)

        Obj_Res_SYP.InitToolStrip(TlbCdes, 8, New Short() {0, 2, 4, 6, 8, 10, 12, 14},
                                             New Short() {30, 22, 23, 48, 75, 59, 26, 27},
                                             New Short() {75, 17, 18, 361, 343, 620, 21, 22})
        ' Without "1" as the first character of DroitsTLBAcquisitions, items 0 to 13 of TlbCdes
        ' are hidden and only item 14 stays, which TlbCdes_ButtonClick maps to Close. The line
        ' toolbar is hidden as well.
        If VB.Mid(DroitsTLBAcquisitions, 1, 1) <> "1" Then
            Dim Idx As Short
            For Idx = 0 To 13
                TlbCdes.Items(Idx).Visible = False

            Next Idx
            TlbFonctions.Visible = False
        Else
            Obj_Res_SYP.InitToolStrip(TlbFonctions, 1, New Short() {0},
                                     New Short() {39},
                                     New Short() {203})

        End If
        ' When vgGestVerif is False, sep5 and _TlbCdes_Button11 are hidden.
        If vgGestVerif = False Then
            sep5.Visible = False
            _TlbCdes_Button11.Visible = False
        End If


        ' This column order must match the tab-separated string built in AfficheRepa and the
        ' indexes used elsewhere: column 0 holds id_repa, column 5 the state label and column 7
        ' the date tested for lateness.
        C1FGRepa.Cols(0).Caption = LireChaine(28)
        C1FGRepa.Cols(1).Caption = LireChaine(619)
        C1FGRepa.Cols(2).Caption = LireChaine(433)
        C1FGRepa.Cols(3).Caption = LireChaine(84)
        C1FGRepa.Cols(4).Caption = LireChaine(314)
        C1FGRepa.Cols(5).Caption = LireChaine(33)
        C1FGRepa.Cols(6).Caption = LireChaine(127)
        C1FGRepa.Cols(7).Caption = LireChaine(128)
        C1FGRepa.Cols(8).Caption = LireChaine(135)
        C1FGRepa.Cols(9).Caption = LireChaine(622)

        C1FGRepa.Cols(2).TextAlign = TextAlignEnum.CenterCenter
        C1FGRepa.Cols(6).TextAlign = TextAlignEnum.CenterCenter
        C1FGRepa.Cols(7).TextAlign = TextAlignEnum.CenterCenter

        Init_C1FG(C1FGRepa, 2)

        ' Columns 10 and 11 are not part of the AddItem string in RemplirGrilleFLignes and are
        ' written separately there.
        C1FGLignes.Cols(0).Caption = LireChaine(320)
        C1FGLignes.Cols(1).Caption = LireChaine(33)
        C1FGLignes.Cols(2).Caption = strTabVocab(11)
        C1FGLignes.Cols(3).Caption = LireChaine(29)
        C1FGLignes.Cols(4).Caption = strTabVocab(12)
        C1FGLignes.Cols(5).Caption = strTabVocab(13)
        C1FGLignes.Cols(6).Caption = LireChaine(314)
        C1FGLignes.Cols(7).Caption = LireChaine(669)
        C1FGLignes.Cols(8).Caption = LireChaine(670)
        C1FGLignes.Cols(9).Caption = LireChaine(622)
        C1FGLignes.Cols(10).Caption = LireChaine(582)
        C1FGLignes.Cols(11).Caption = LireChaine(394)


        Init_C1FG(C1FGLignes, 2)
        C1FGLignes.Cols(0).TextAlign = TextAlignEnum.RightCenter

        ' Only tiers with presta=1 are listed. AfficheRepa treats SelectedIndex 0 as no tiers
        ' filter.
        RemplirC1Combo(C1Cbo_Tiers, LireChaine(424), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where presta=1", "id_tiers", False, True, False, False)


        bLignesVisible = False


        ' The grid's first custom style slot is taken over and renamed. It must be set up before
        ' AfficheRepa runs below, because late rows are given this style.
        RetardStyle = C1FGRepa.Styles(CellStyleEnum.FirstCustomStyle)
        RetardStyle.Name = "RetardStyle"
        RetardStyle.ForeColor = Color.Red
        RetardStyle.BackColor = Color.LightYellow
        AfficheRepa()

    End Sub

    ''' <summary>
    ''' Rebuilds the WHERE clause from all filter controls. Only when it differs from strReqEnCours
    ''' does it cut C1FGRepa down to its header row and refill it in dc_repa order, then select row
    ''' 1 and load that repair's lines. With an unchanged clause nothing happens at all, so callers
    ''' that changed data must clear strReqEnCours first.
    ''' </summary>
    Private Sub AfficheRepa()
        Dim rsAffR As DataSet
        Dim strReqSupp As String
        Dim strObj, strTypRep As String
        Dim ThisRow As Int32
        Dim bEtat As Boolean

        ' Both date bounds are inclusive. The join with tiers comes first so that every later
        ' condition can start with " and".
        strReqSupp = "where reparations.id_tiers=tiers.id_tiers and dc_repa >=" & FcDate(1, TxtDate0.Text) & " and dc_repa <=" & FcDate(1, TxtDate1.Text)


        ' bEtat records whether the opening parenthesis was written. The first checked box opens "
        ' and (etat=n" and later ones add "or etat=n". With boxes 1 and 3 checked the clause gains
        ' " and (etat=1 or etat=3 )". With none checked, no etat condition is added and every
        ' state is listed.
        bEtat = False
        If ChkEtat0.CheckState = CheckState.Checked Then
            strReqSupp = strReqSupp & " and (etat=0 "
            bEtat = True
        End If
        If ChkEtat1.CheckState = CheckState.Checked Then
            If bEtat Then
                strReqSupp = strReqSupp & "or etat=1 "
            Else
                strReqSupp = strReqSupp & " and (etat=1 "
                bEtat = True
            End If
        End If
        If ChkEtat2.CheckState = CheckState.Checked Then
            If bEtat Then
                strReqSupp = strReqSupp & "or etat=2 "
            Else
                strReqSupp = strReqSupp & " and (etat=2 "
                bEtat = True
            End If
        End If
        If ChkEtat3.CheckState = CheckState.Checked Then
            If bEtat Then
                strReqSupp = strReqSupp & "or etat=3 "
            Else
                strReqSupp = strReqSupp & " and (etat=3 "
                bEtat = True
            End If
        End If
        ' The parenthesis is closed only if one of the boxes opened it.
        If bEtat Then
            strReqSupp = strReqSupp & ")"
        End If

        ' C1Cbo_Tiers.Text is compared with reparations.id_tiers.
        If C1Cbo_Tiers.SelectedIndex > 0 Then
            strReqSupp = strReqSupp & " and reparations.id_tiers=" & FcStr(C1Cbo_Tiers.Text)
        End If


        If TxtPiece.Text <> "" Then
            ' The serial filter comes from TxtNS, filled from the piece search dialog.
            If TxtNS.Text = "" Then
                ' Keeps repairs that have at least one line for this piece. The variant below also
                ' requires that same line to carry the serial number.
                strReqSupp = strReqSupp & " and id_repa in (select id_repa from lignes_repa where id_piece=" & FcStr(TxtPiece.Text) & ")"
            Else
                strReqSupp = strReqSupp & " and id_repa in (select id_repa from lignes_repa where id_piece=" & FcStr(TxtPiece.Text) & " and numserie=" & FcStr(TxtNS.Text) & ")"
            End If
        End If


        ' Leaving the grid untouched when the clause is unchanged keeps the current selection and
        ' styles when focus events call this method repeatedly.
        If strReqSupp <> strReqEnCours Then
            strReqEnCours = strReqSupp
            ' A count of 1 keeps only the header row.
            C1FGRepa.Rows.Count = 1

            OuvrirDataSet("select id_repa,dc_repa,reparations.id_tiers,nom_tiers,objet,etat,dd_repaprev,dr_repadem,coutrepa,type_rep,refdoc from reparations,tiers " & strReqSupp & " order by dc_repa", rsAffR)

            For ThisRow = 0 To rsAffR.Tables(0).Rows.Count - 1
                ' etat 0 to 3 are shown with the same texts as the four check boxes. This lets the
                ' toolbar cases find a row's state by comparing column 5 with LireChaine(159) or
                ' LireChaine(454).
                Select Case rsAffR.Tables(0).Rows(ThisRow).Item(5)
                    Case 0
                        strObj = LireChaine(455)
                    Case 1
                        strObj = LireChaine(159)
                    Case 2
                        strObj = LireChaine(133)
                    Case 3
                        strObj = LireChaine(454)
                End Select
                Select Case rsAffR.Tables(0).Rows(ThisRow).Item(9)
                    Case 0
                        strTypRep = LireChaine(38)
                    Case 1
                        strTypRep = LireChaine(134)
                End Select
                ' Fields are joined with vbTab so that AddItem spreads them over columns 0 to 9.
                ' Column 3 combines id_tiers and nom_tiers as "id - name".
                C1FGRepa.AddItem(rsAffR.Tables(0).Rows(ThisRow).Item(0) & vbTab & strTypRep & vbTab & AfficheDate(0, rsAffR.Tables(0).Rows(ThisRow).Item(1)) & vbTab & rsAffR.Tables(0).Rows(ThisRow).Item(2) & " - " & rsAffR.Tables(0).Rows(ThisRow).Item(3) & vbTab & rsAffR.Tables(0).Rows(ThisRow).Item(4) & vbTab & strObj & vbTab & AfficheDate(0, rsAffR.Tables(0).Rows(ThisRow).Item(6)) & vbTab & AfficheDate(0, rsAffR.Tables(0).Rows(ThisRow).Item(7)) & vbTab & AfficheNum(5, rsAffR.Tables(0).Rows(ThisRow).Item(8)) & vbTab & rsAffR.Tables(0).Rows(ThisRow).Item(10))
                ' Only the row just added is styled, and only its columns 0 to 5, when its etat is
                ' 1 and its dr_repadem value is earlier than today.
                If rsAffR.Tables(0).Rows(ThisRow).Item(5) = 1 Then
                    If rsAffR.Tables(0).Rows(ThisRow).Item(7) < Today Then
                        rg = C1FGRepa.GetCellRange(C1FGRepa.Rows.Count - 1, 0, C1FGRepa.Rows.Count - 1, 5)
                        rg.Style = RetardStyle
                    End If
                End If
            Next ThisRow
            rsAffR.Dispose()


            ' With no result rows this block is skipped and the lines grid keeps whatever it
            ' showed before. Otherwise row 1 is selected and its lines loaded, even while the pane
            ' is hidden.
            If C1FGRepa.Rows.Count > 1 Then
                C1FGRepa.AutoSizeCols()
                C1FGRepa.Row = 1

                RemplirGrilleFLignes()

            End If
        End If
    End Sub

    Private Sub TxtDate0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDate0.Leave
        ' An invalid date is replaced by the value saved on Enter and signalled with a beep. The
        ' list is refreshed either way, which runs no query when the clause is unchanged.
        If Not IsDate(TxtDate0.Text) Then
            Beep()
            TxtDate0.Text = vDateMin
        End If
        AfficheRepa()
    End Sub

    Private Sub TxtDate1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDate1.Leave
        If Not IsDate(TxtDate1.Text) Then
            Beep()
            TxtDate1.Text = vDateMax
        End If
        AfficheRepa()
    End Sub

    Private Sub TxtDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.TextChanged, TxtDate1.TextChanged
        ChangeChampDate(eventSender)
    End Sub

    Private Sub TxtDate_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.DoubleClick, TxtDate1.DoubleClick
        ' Moving focus to C1Cbo_Tiers makes the date box's Leave handler run, which refreshes the
        ' list for the new range.
        DoubleClicPlageDate(TxtDate0, TxtDate1)
        C1Cbo_Tiers.Select()
    End Sub

    Private Sub TxtDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.Enter, TxtDate1.Enter
        ' Both boxes are captured whichever one gets focus, so either Leave handler can restore
        ' its own previous value.
        vDateMin = TxtDate0.Text
        vDateMax = TxtDate1.Text
    End Sub


    ''' <summary>
    ''' Both grids take the width to the right of C1FGRepa.Left. With lines shown, C1FGRepa stops
    ''' FraLignes.Height plus 2 pixels above the bottom and FraLignes is placed directly under it.
    ''' When the form is 420 high or less, C1FGRepa gets a fixed height of 300 instead.
    ''' </summary>
    Private Sub FrmReparations_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Any failing assignment is skipped and the remaining ones still run.
        On Error Resume Next


        C1FGRepa.Width = ClientSize.Width - C1FGRepa.Left


        FraLignes.Left = C1FGRepa.Left
        FraLignes.Width = C1FGRepa.Width
        C1FGLignes.Width = FraLignes.Width - C1FGLignes.Left

        If bLignesVisible Then
            If Me.Height - 420 > 0 Then
                C1FGRepa.Height = ClientSize.Height - C1FGRepa.Top - FraLignes.Height - 2
            Else
                C1FGRepa.Height = 300
            End If
            FraLignes.Top = C1FGRepa.Top + C1FGRepa.Height
        Else
            ' With the pane hidden and the form 250 high or less, C1FGRepa keeps its previous
            ' height.
            If Me.Height - 250 > 0 Then
                C1FGRepa.Height = ClientSize.Height - C1FGRepa.Top
            End If
        End If


    End Sub


    ''' <summary>
    ''' Searches column 0 from row 1, case-sensitively, for the given id, then selects that row,
    ''' scrolls to it and refreshes the lines if the pane is open. When FindRow returns a value not
    ''' above 0, the lines grid is emptied to its header instead.
    ''' </summary>
    Private Sub RetrouverRepa(ByVal strRepaARetrouver As String)
        Dim LigneAtteinte As Short

        LigneAtteinte = C1FGRepa.FindRow(strRepaARetrouver, 1, 0, True)

        If LigneAtteinte > 0 Then
            C1FGRepa.Row = LigneAtteinte
            C1FGRepa.ShowCell(LigneAtteinte, 0)
            If bLignesVisible Then

                RemplirGrilleFLignes()
            End If
        Else
            ' c'est que je suis dans le cas d'une reparation annulée
            'la reparation n'est pas contenue dans la grille

            C1FGLignes.Rows.Count = 1
        End If
    End Sub

    ''' <summary>
    ''' Reloads one repair by id and rewrites the currently selected C1FGRepa row, so Row must
    ''' already point at that repair. If no repair joined to a tiers has this id, the row is left as
    ''' it is and the lines grid is emptied.
    ''' </summary>
    Private Sub AfficheUneRepa(ByVal strRepaARetrouver As String)
        Dim rsRepaARetrouver As DataSet
        Dim strObjRepa As String
        Dim strTypRep As String

        OuvrirDataSet("select id_repa,dc_repa,reparations.id_tiers,nom_tiers,objet,etat,dd_repaprev,dr_repadem,coutrepa,type_rep,refdoc from reparations,tiers where reparations.id_tiers=tiers.id_tiers and id_repa=" & FcStr(strRepaARetrouver), rsRepaARetrouver)

        If rsRepaARetrouver.Tables(0).Rows.Count > 0 Then
            Select Case rsRepaARetrouver.Tables(0).Rows(0).Item(5)
                Case 0
                    strObjRepa = LireChaine(455)
                Case 1
                    strObjRepa = LireChaine(159)
                Case 2
                    strObjRepa = LireChaine(133)
                Case 3
                    strObjRepa = LireChaine(454)
            End Select
            Select Case rsRepaARetrouver.Tables(0).Rows(0).Item(9)
                Case 0
                    strTypRep = LireChaine(38)
                Case 1
                    strTypRep = LireChaine(134)
            End Select
            C1FGRepa.Item(C1FGRepa.Row, 0) = rsRepaARetrouver.Tables(0).Rows(0).Item(0)
            C1FGRepa.Item(C1FGRepa.Row, 1) = strTypRep
            C1FGRepa.Item(C1FGRepa.Row, 2) = AfficheDate(0, rsRepaARetrouver.Tables(0).Rows(0).Item(1))
            C1FGRepa.Item(C1FGRepa.Row, 3) = rsRepaARetrouver.Tables(0).Rows(0).Item(2) & " - " & rsRepaARetrouver.Tables(0).Rows(0).Item(3)
            C1FGRepa.Item(C1FGRepa.Row, 4) = rsRepaARetrouver.Tables(0).Rows(0).Item(4)
            C1FGRepa.Item(C1FGRepa.Row, 5) = strObjRepa
            'pour traiter la couleur de la ligne indiquant le retard
            C1FGRepa.Item(C1FGRepa.Row, 6) = AfficheDate(0, rsRepaARetrouver.Tables(0).Rows(0).Item(6))
            C1FGRepa.Item(C1FGRepa.Row, 7) = AfficheDate(0, rsRepaARetrouver.Tables(0).Rows(0).Item(7))
            C1FGRepa.Item(C1FGRepa.Row, 8) = AfficheNum(5, rsRepaARetrouver.Tables(0).Rows(0).Item(8))
            C1FGRepa.Item(C1FGRepa.Row, 9) = AfficheStr(rsRepaARetrouver.Tables(0).Rows(0).Item(10))
            ' The style of columns 0 to 5 is set on every call, either late or Normal, because an
            ' edited or returned repair may have stopped or started being late.
            rg = C1FGRepa.GetCellRange(C1FGRepa.Row, 0, C1FGRepa.Row, 5)
            If rsRepaARetrouver.Tables(0).Rows(0).Item(5) = 1 Then
                If rsRepaARetrouver.Tables(0).Rows(0).Item(7) < Today Then
                    rg.Style = RetardStyle
                Else
                    rg.Style = C1FGRepa.Styles(CellStyleEnum.Normal)
                End If
            Else
                rg.Style = C1FGRepa.Styles(CellStyleEnum.Normal)
            End If

            C1FGRepa.ShowCell(C1FGRepa.Row, 0)

            If bLignesVisible Then
                RemplirGrilleFLignes()
            End If

        Else
            ' c'est que je suis dans le cas d'une reparation annulée
            'la reparation n'est pas contenue dans la grille
            C1FGLignes.Rows.Count = 1

        End If

        rsRepaARetrouver.Dispose()
    End Sub

    ''' <summary>
    ''' Items are identified by their position in the owner's Items collection, which also counts
    ''' separators, so the handled buttons sit at the even indexes 0 to 14. Adding or removing any
    ''' toolbar item shifts every case below.
    ''' </summary>
    Private Sub TlbCdes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbCdes_Button1.Click, _TlbCdes_Button3.Click, _TlbCdes_Button5.Click, _TlbCdes_Button7.Click, _TlbCdes_Button9.Click, _TlbCdes_Button11.Click, _TlbCdes_Button13.Click, _TlbCdes_Button15.Click
        Dim intTmpCmd As System.Windows.Forms.ToolStripItem = eventSender
        Select Case intTmpCmd.Owner.Items.IndexOf(intTmpCmd)
            Case 0
                ' vgActionRepa is set before the dialogs open: 0 here, 1 for an existing repair, 3
                ' in TlbFonctions_ButtonClick. The content dialog chosen next depends on
                ' vgiNatureEntretien as it stands after the header dialog closes.
                vgActionRepa = 0
                Dim fg As New FrmEnteteRepa
                fg.ShowDialog()

                If RetourValide Then
                    If vgiNatureEntretien = 0 Then
                        Dim fg2 As New FrmContenuRepa

                        fg2.ShowDialog()
                    Else
                        Dim fg2 As New FrmContenuVerif

                        fg2.ShowDialog()
                    End If

                    ' A new repair is not in the cached list, so the reload is forced before
                    ' RetrouverRepa selects the row matching vgIdRepa.
                    strReqEnCours = ""
                    AfficheRepa()
                    RetrouverRepa(vgIdRepa)
                    vgBoolCalcEcrPiece = True
                End If

            Case 2

                ' Row 0 is the header, so every row action requires Row > 0 and beeps otherwise.
                If C1FGRepa.Row > 0 Then
                    vgActionRepa = 1
                    vgIdRepa = C1FGRepa.Item(C1FGRepa.Row, 0)

                    ' The state is read from the label in column 5, so this comparison depends on
                    ' the texts used in AfficheRepa.
                    If C1FGRepa.Item(C1FGRepa.Row, 5) <> LireChaine(454) Then
                        Dim fg As New FrmEnteteRepa
                        fg.ShowDialog()
                        If RetourValide Then
                            If vgiNatureEntretien = 0 Then
                                Dim fg2 As New FrmContenuRepa

                                fg2.ShowDialog()
                            Else
                                Dim fg2 As New FrmContenuVerif

                                fg2.ShowDialog()
                            End If

                            AfficheUneRepa(vgIdRepa)
                            vgBoolCalcEcrPiece = True


                        End If


                    Else
                        'pour les réparations soldées
                        'on utilise la mise à jour pour passer les quantités à 0
                        'en navigation
                        Dim fg As New FrmEnteteRepa
                        fg.ShowDialog()

                        AfficheUneRepa(vgIdRepa)
                    End If

                Else
                    Beep()
                End If
            ' The list is reloaded after the confirmation whether or not the deletion was
            ' confirmed or allowed.
            Case 4
                If C1FGRepa.Row > 0 Then

                    If Obj_Res_SYP.Dialogue(23, 46, "", "", "", "") Then
                        SuppressionRepa()
                    End If
                    strReqEnCours = ""
                    AfficheRepa()
                    vgBoolCalcEcrPiece = True
                Else
                    Beep()
                End If
            Case 6
                If C1FGRepa.Row > 0 Then
                    ' Only repairs labelled with the etat 1 text are passed to FrmRetourRepa. All
                    ' others get message 397.
                    If C1FGRepa.Item(C1FGRepa.Row, 5) = LireChaine(159) Then
                        vgIdRepa = C1FGRepa.Item(C1FGRepa.Row, 0)
                        Dim fg2 As New FrmRetourRepa
                        fg2.ShowDialog()
                        AfficheUneRepa(vgIdRepa)
                        vgBoolCalcEcrPiece = True

                    Else
                        Obj_Res_SYP.Message(397, "")

                    End If
                Else
                    Beep()
                End If

            Case 8
                If C1FGRepa.Row > 0 Then
                    ' The same button reopens a repair labelled with the etat 3 text and closes
                    ' any other, each after its own confirmation.
                    If C1FGRepa.Item(C1FGRepa.Row, 5) = LireChaine(454) Then
                        If Obj_Res_SYP.Dialogue(163, 639, "", "", "", "") Then
                            ReactiveRepa(C1FGRepa.Item(C1FGRepa.Row, 0))
                        End If
                    Else
                        If Obj_Res_SYP.Dialogue(493, 492, "", "", "", "") Then
                            SoldeRepa(C1FGRepa.Item(C1FGRepa.Row, 0))
                        End If
                    End If

                    ' The lines grid is emptied because the selected row may have been removed or
                    ' its lines may have changed state.
                    C1FGLignes.Rows.Count = 1
                Else
                    Beep()
                End If
            Case 10

                Dim fgfr As New FrmPlanningVerif
                fgfr.ShowDialog()

            Case 12
                ' Printing needs vgUtilImprime = 1 and at least one data row. ParamCourt selects
                ' the highlighted repair, and ParamLong repeats the date, tiers and state filters
                ' in the report's {table.field} syntax.
                If vgUtilImprime = 1 And C1FGRepa.Rows.Count > 1 Then
                    ObjImpression.IdFonction = 13
                    If C1FGRepa.Row > 0 Then
                        ObjImpression.ParamCourt = "({reparations.id_repa}=""" & C1FGRepa.Item(C1FGRepa.Row, 0) & """)"
                    Else
                        ObjImpression.ParamCourt = ""
                    End If

                    ' Each bound is written as year, month and day separated by commas inside
                    ' "date (...)".
                    ObjImpression.ParamLong = "({reparations.dc_repa} in date (" & Format(CDate(TxtDate0.Text), "yyyy,MM,dd") & ") to date (" & Format(CDate(TxtDate1.Text), "yyyy,MM,dd") & "))"

                    If C1Cbo_Tiers.SelectedIndex > 0 Then
                        ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({reparations.id_tiers}=""" & C1Cbo_Tiers.Text & """)"
                    End If
                    Dim bEtat As Boolean

                    bEtat = False

                    ' Same opening and closing parenthesis logic as in AfficheRepa, with "or"
                    ' joining the checked states.
                    If ChkEtat0.CheckState = CheckState.Checked Then
                        ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({reparations.etat}=0 "
                        bEtat = True
                    End If
                    If ChkEtat1.CheckState = CheckState.Checked Then
                        If bEtat Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " or {reparations.etat}=1 "
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({reparations.etat}=1 "
                            bEtat = True
                        End If
                    End If
                    If ChkEtat2.CheckState = CheckState.Checked Then
                        If bEtat Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " or {reparations.etat}=2 "
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({reparations.etat}=2 "
                            bEtat = True
                        End If
                    End If
                    If ChkEtat3.CheckState = CheckState.Checked Then
                        If bEtat Then
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " or {reparations.etat}=3 "
                        Else
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({reparations.etat}=3 "
                            bEtat = True
                        End If
                    End If
                    If bEtat Then
                        ObjImpression.ParamLong = ObjImpression.ParamLong & ")"
                    End If


                    ObjImpression.Titre = LireChaine(176)

                    PrepareExportImpressionRepa(C1FGRepa.Item(C1FGRepa.Row, 0))
                    ObjImpression.Imprime()
                Else
                    Beep()
                End If

            Case 14
                Close()
        End Select

    End Sub


    ''' <summary>
    ''' Loads the lines of the repair whose id is in column 0 of the selected C1FGRepa row, joined
    ''' with pieces and ordered by nl_repa. With only the header selected it does nothing, and
    ''' C1FGLignes keeps its content.
    ''' </summary>
    Private Sub RemplirGrilleFLignes()
        Dim rsLigneRepa As DataSet

        Dim strReqLRepa As String
        Dim strObjPiece As String
        Dim ThisRow As Int32
        If C1FGRepa.Row > 0 Then

            strReqLRepa = "select nl_repa,etat,lignes_repa.id_piece,des_piece,numserie,numconfig,objet,id_etatav,id_etatap,refdoc,remavant,remapres from lignes_repa,pieces where id_repa=" & FcStr(C1FGRepa.Item(C1FGRepa.Row, 0))

            OuvrirDataSet(strReqLRepa & " and lignes_repa.id_piece=pieces.id_piece order by nl_repa", rsLigneRepa)
            C1FGLignes.Rows.Count = 1
            For ThisRow = 0 To rsLigneRepa.Tables(0).Rows.Count - 1
                ' Line states use the same four labels as repair states.
                Select Case rsLigneRepa.Tables(0).Rows(ThisRow).Item(1)
                    Case 0
                        strObjPiece = LireChaine(455)
                    Case 1
                        strObjPiece = LireChaine(159)
                    Case 2
                        strObjPiece = LireChaine(133)
                    Case 3
                        strObjPiece = LireChaine(454)
                End Select
                C1FGLignes.AddItem(rsLigneRepa.Tables(0).Rows(ThisRow).Item(0) & vbTab & strObjPiece & vbTab & rsLigneRepa.Tables(0).Rows(ThisRow).Item(2) & vbTab & rsLigneRepa.Tables(0).Rows(ThisRow).Item(3) & vbTab & rsLigneRepa.Tables(0).Rows(ThisRow).Item(4) & vbTab & AfficheStr(rsLigneRepa.Tables(0).Rows(ThisRow).Item(5)) & vbTab & AfficheStr(rsLigneRepa.Tables(0).Rows(ThisRow).Item(6)) & vbTab & AfficheStr(rsLigneRepa.Tables(0).Rows(ThisRow).Item(7)) & vbTab & AfficheStr(rsLigneRepa.Tables(0).Rows(ThisRow).Item(8)) & vbTab & AfficheStr(rsLigneRepa.Tables(0).Rows(ThisRow).Item(9)))
                ' Columns 10 and 11 are filled on the row just added, after AddItem.
                C1FGLignes.Item(C1FGLignes.Rows.Count - 1, 10) = AfficheStr(rsLigneRepa.Tables(0).Rows(ThisRow).Item(10))
                C1FGLignes.Item(C1FGLignes.Rows.Count - 1, 11) = AfficheStr(rsLigneRepa.Tables(0).Rows(ThisRow).Item(11))
            Next ThisRow
            rsLigneRepa.Dispose()
            C1FGLignes.AutoSizeCols()
        End If
    End Sub

    ''' <summary>
    ''' Sets the repair and all of its lines to etat 2, then either relabels the row or removes it,
    ''' so the grid still matches the state filter without a reload. The row stays when box 2 is
    ''' checked or no box is checked, because AfficheRepa then lists that state too.
    ''' </summary>
    Private Sub ReactiveRepa(ByVal strRepa As String)
        ExecuteSQL("update lignes_repa set etat=2 where id_repa=" & FcStr(strRepa))
        ExecuteSQL("update reparations set etat=2 where id_repa=" & FcStr(strRepa))

        If ChkEtat2.CheckState = CheckState.Checked Or AucunEtatCoche() Then
            C1FGRepa.Item(C1FGRepa.Row, 5) = LireChaine(133)
        Else
            C1FGRepa.RemoveItem(C1FGRepa.Row)
        End If
    End Sub

    Private Function AucunEtatCoche() As Boolean
        ' True when none of the four boxes is checked, the case in which AfficheRepa adds no etat
        ' condition.
        Return ChkEtat0.CheckState <> CheckState.Checked And ChkEtat1.CheckState <> CheckState.Checked And ChkEtat2.CheckState <> CheckState.Checked And ChkEtat3.CheckState <> CheckState.Checked
    End Function
    Private Sub SoldeRepa(ByVal strRepa As String)
        Dim rsTmpSolR As DataSet

        ' The repair is moved to etat 3 only when none of its lines has an etat other than 2. Any
        ' such line brings message 178 and no change. Afterwards the row is kept or removed using
        ' the same rule as ReactiveRepa, with box 3.
        OuvrirDataSet("select * from lignes_repa where id_repa=" & FcStr(strRepa) & " and etat <> 2", rsTmpSolR)

        If rsTmpSolR.Tables(0).Rows.Count > 0 Then
            Obj_Res_SYP.Message(178, "")
        Else
            ExecuteSQL("update lignes_repa set etat=3 where id_repa=" & FcStr(strRepa))
            ExecuteSQL("update reparations set etat=3 where id_repa=" & FcStr(strRepa))

            If ChkEtat3.CheckState = CheckState.Checked Or AucunEtatCoche() Then
                C1FGRepa.Item(C1FGRepa.Row, 5) = LireChaine(454)
            Else
                C1FGRepa.RemoveItem(C1FGRepa.Row)
            End If
        End If

        rsTmpSolR.Dispose()

    End Sub

    Private Sub SuppressionRepa()
        Dim rsSuppR As DataSet


        ' The reparations row is deleted only when none of its lines has an etat other than 0.
        ' Otherwise message 149 is shown. The caller reloads the list afterwards.
        OuvrirDataSet("select * from lignes_repa where id_repa=" & FcStr(C1FGRepa.Item(C1FGRepa.Row, 0)) & " and etat <> 0", rsSuppR)

        If rsSuppR.Tables(0).Rows.Count > 0 Then
            Obj_Res_SYP.Message(149, "")
        Else
            ExecuteSQL("delete from reparations where id_repa=" & FcStr(C1FGRepa.Item(C1FGRepa.Row, 0)))

        End If

        rsSuppR.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the content dialog for the selected line of the selected repair, choosing the dialog
    ''' from type_rep, after copying id_tiers, type_rep and dd_repaprev into globals. It is refused
    ''' with message 549 when the repair carries the etat 3 label.
    ''' </summary>
    Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click
        Dim intTmpCmd As System.Windows.Forms.ToolStripItem = eventSender
        Dim rsTmp As DataSet
        Dim lReturn As Short
        If C1FGLignes.Row > 0 And C1FGRepa.Row > 0 Then
            If C1FGRepa.Item(C1FGRepa.Row, 5) = LireChaine(454) Then
                'réparation soldée
                Beep()
                Obj_Res_SYP.Message(549, "")
            Else
                ' The row index is saved because the forced reload in AfficheRepa selects row 1.
                lReturn = C1FGRepa.Row
                vgActionRepa = 3
                vgNumLigneRepa = C1FGLignes.Item(C1FGLignes.Row, 0)
                vgIdRepa = C1FGRepa.Item(C1FGRepa.Row, 0)

                OuvrirDataSet("select id_tiers,type_rep,dd_repaprev from reparations where id_repa=" & FcStr(vgIdRepa), rsTmp)

                vgIdTiers = rsTmp.Tables(0).Rows(0).Item(0)
                vgiNatureEntretien = rsTmp.Tables(0).Rows(0).Item(1)
                vgDateDepMvt = rsTmp.Tables(0).Rows(0).Item(2)
                rsTmp.Dispose()

                If vgiNatureEntretien = 0 Then

                    Dim fg As New FrmContenuRepa

                    fg.ShowDialog()
                Else
                    Dim fg As New FrmContenuVerif

                    fg.ShowDialog()
                End If

                strReqEnCours = ""
                AfficheRepa()
                ' If restoring the saved index raises an error, control jumps to L0 and the lines
                ' grid is not refilled.
                On Error GoTo L0
                C1FGRepa.Row = lReturn
                RemplirGrilleFLignes()

            End If

        End If
L0:
    End Sub

    Private Sub C1Cbo_Tiers_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Tiers.Close
        ' Moving focus away makes the combo lose focus, which runs C1Cbo_Tiers_LostFocus and so
        ' AfficheRepa.
        TlbCdes.Focus()
    End Sub

    Private Sub TxtPiece_leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtPiece.Leave

        ' The serial number is cleared on every exit from the piece box, because it comes only
        ' from the search dialog. Typed text is uppercased and the list refreshed only if the id
        ' exists in pieces. Otherwise message 294 is shown and the grid keeps its previous
        ' content. An empty box refreshes, which drops the piece filter.
        TxtNS.Text = ""
        TxtNS.Visible = False
        If Trim(TxtPiece.Text) <> "" Then
            TxtPiece.Text = UCase(TxtPiece.Text)
            Dim rsLeaveR As DataSet

            OuvrirDataSet("select id_piece from pieces where id_piece=" & FcStr(TxtPiece.Text), rsLeaveR)

            If rsLeaveR.Tables(0).Rows.Count > 0 Then
                AfficheRepa()
            Else
                Obj_Res_SYP.Message(294, "")
            End If
            rsLeaveR.Dispose()
        Else
            AfficheRepa()
        End If
    End Sub

    Private Sub C1Cbo_Tiers_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Tiers.LostFocus
        ' Runs on every exit from the combo. Because the clause is cached, no query runs when the
        ' selection did not change.
        AfficheRepa()
    End Sub


    Private Sub C1FGLignes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGLignes.DoubleClick
        ' A double click on a line goes through the same path as the line toolbar button,
        ' including its checks.
        _TlbFonctions_Button1.PerformClick()
    End Sub

    Private Sub C1FGLignes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGLignes.MouseDown
        ' On a right click over a data row, the piece id from column 2 and the grid itself are
        ' stored in globals before the form's context menu becomes vgMenuPiece, so that menu can
        ' act on this row.
        If e.Button = MouseButtons.Right And C1FGLignes.Row > 0 Then
            vgIdPiece_Info = C1FGLignes.Item(C1FGLignes.Row, 2)
            vgC1FGPrGrid = C1FGLignes
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub

    Private Sub C1FGRepa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGRepa.Click
        ' Click and KeyUp keep the lines grid in step with the selected repair while the pane is
        ' open.
        If bLignesVisible And C1FGRepa.Row > 0 Then
            RemplirGrilleFLignes()
        End If
    End Sub
    Private Sub C1FGRepa_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGRepa.DoubleClick
        ' A double click on a repair runs the click handler of _TlbCdes_Button3, which goes
        ' through TlbCdes_ButtonClick.
        _TlbCdes_Button3.PerformClick()
    End Sub
    Private Sub C1FGRepa_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FGRepa.KeyUp
        If bLignesVisible And C1FGRepa.Row > 0 Then
            RemplirGrilleFLignes()
        End If
    End Sub
    Private Sub C1FGRepa_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGRepa.MouseDown

        ' A right click over a data row stores this grid and the form title in globals and
        ' switches the form's context menu to vgMenuPrGrid.
        If e.Button = MouseButtons.Right And C1FGRepa.Row > 0 Then
            vgC1FGPrGrid = C1FGRepa
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPrGrid
        End If
    End Sub

End Class
