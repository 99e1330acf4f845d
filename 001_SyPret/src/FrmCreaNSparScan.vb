''' <summary>
''' Lets the user enter serial-numbered units for the piece identified by vgIdPiece one after
''' another, storing each as a row in the uniques table and as a row in the C1FGPieces grid, and
''' lets them edit or delete units already listed. Load sets captions and lookup combos, and seeds
''' the frequency, referent and cost fields from the pieces row. AjoutSaisie inserts the form's
''' values; it runs on Enter in TxtPU0 when chkAjout is checked, or from CmdVA0 otherwise, and can
''' then bump the trailing number in TxtPU1. The toolbar handler opens FrmEditionLigne on the
''' selected row and writes the result back, or deletes the row. In the lookup combos, index 0 means
''' none and becomes SQL null, while index 1 opens FrmDElem to create a new value; dialogs exchange
''' results through globals such as RetourValide, vgDernValCrea and NumDElem.
''' </summary>
Friend Class FrmCreaNSparScan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One tooltip instance, reused by the grid's SelChange handler to show the current row
    ''' position.
    ''' </summary>
    Private objToolTip As New ToolTip()

    Private Sub FrmCreaNSparScan_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Re-syncs the return-date box with chkLoc each time the form is activated, since Load
        ' unchecks chkLoc.
        TxtPU10.Visible = chkLoc.Checked
        lblPU14.Visible = TxtPU10.Visible
    End Sub

    Private Sub CreaNSparScan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim RsTempDuplic As DataSet

        Me.Text = LireChaine(696)

        With Obj_Res_SYP
            .InitToolStrip(TlbPieces, 1, New Short() {0}, New Short() {27}, New Short() {22})
            .InitToolStrip(TlbFonctions, 2, New Short() {0, 2}, New Short() {39, 40}, New Short() {213, 214})
        End With

        With C1FGPieces
            ' Drawing stays off while captions and columns are set up, and is turned back on at
            ' the end of Load together with AutoSizeCols.
            .Redraw = False
            ' Grid columns map to the unit fields as follows: 0 serial (TxtPU0), 1 configuration
            ' (TxtPU1), 2 store, 3 address, 4 state, 5 referent, 6 TxtPU4, 7 TxtPU7, 8 frequency,
            ' 9 TxtPU8, 10 third party, 11 TxtPU9, 12 rental flag, 13 TxtPU10. The edit and add
            ' routines depend on this order.
            .Cols(0).Caption = strTabVocab(12)
            .Cols(1).Caption = strTabVocab(13)
            .Cols(2).Caption = strTabVocab(2)
            .Cols(3).Caption = strTabVocab(3)
            .Cols(4).Caption = LireChaine(33)
            .Cols(5).Caption = LireChaine(511)
            .Cols(6).Caption = LireChaine(681)
            .Cols(7).Caption = LireChaine(876)
            .Cols(8).Caption = LireChaine(172)
            .Cols(9).Caption = LireChaine(877)
            .Cols(10).Caption = LireChaine(105)
            .Cols(11).Caption = LireChaine(31)
            .Cols(12).Caption = LireChaine(12)
            .Cols(13).Caption = LireChaine(14)
            Init_C1FG(C1FGPieces, 2)
        End With

        lblPU0.Text = strTabVocab(12)
        lblPU1.Text = strTabVocab(13)
        lblPU2.Text = strTabVocab(2)
        lblPU3.Text = strTabVocab(3)
        lblPU4.Text = LireChaine(681)
        lblPU5.Text = LireChaine(114)
        lblPU6.Text = LireChaine(685)
        lblPU7.Text = LireChaine(33)
        lblPU8.Text = LireChaine(511)
        lblPU9.Text = LireChaine(876)
        lblPU10.Text = LireChaine(877)
        lblPU11.Text = LireChaine(172)
        lblPU12.Text = LireChaine(880)
        lblPU13.Text = LireChaine(31)
        lblPU14.Text = LireChaine(14)
        chkVerif.Text = LireChaine(878)
        chkLoc.Text = LireChaine(12)
        chkAjout.Text = LireChaine(697)
        chkIncrement.Text = LireChaine(698)

        ' Index 0 of CboFK0 stands for no state and becomes SQL null on save, while index 1 opens
        ' the creation dialog, so 0 is the only neutral default.
        RemplirCbo("etats", "id_etat", "", CboFK0, True, False, True)
        CboFK0.SelectedIndex = 0
        RemplirCbo("frequences", "id_freq", "", CboFreq, True, False, True)
        ' Only third parties with presta=1 are offered; the text is then reset to the
        ' LireChaine(109) entry so that nothing real is preselected.
        RemplirC1Combo(C1Cbo_Tiers, LireChaine(360), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where presta=1", "id_tiers", True, False, True, False)
        C1Cbo_Tiers.Text = LireChaine(109)
        RemplirC1Combo(C1Cbo_Referent, LireChaine(511), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "where present=1", "idinterv", True, False, True, False)
        C1Cbo_Referent.Text = LireChaine(109)

        'Initialisation des zones particulière d'adresse et magasin
        TxtPU2.Text = vgIdMagasin
        ' Store and address start from the globals, which CmdMag3 later refreshes through
        ' FrmChoixAdrMag.
        TxtPU3.Text = vgIdAdresse
        'rechercher les informations de DevisK par rapport à la piece sélectionnée
        OuvrirDataSet("select id_freq,idinterv,prix,coutpret from pieces where id_piece=" & FcStr(vgIdPiece), RsTempDuplic)
        If Not IsDBNull(RsTempDuplic.Tables(0).Rows(0).Item(0)) Then
            CboFreq.Text = RsTempDuplic.Tables(0).Rows(0).Item(0)
        Else
            CboFreq.SelectedIndex = 0
        End If
        If Not IsDBNull(RsTempDuplic.Tables(0).Rows(0).Item(1)) Then
            C1Cbo_Referent.Text = RsTempDuplic.Tables(0).Rows(0).Item(1)
        Else
            C1Cbo_Referent.Text = LireChaine(109)
        End If

        If Not IsDBNull(RsTempDuplic.Tables(0).Rows(0).Item(2)) Then
            TxtPU5.Text = RsTempDuplic.Tables(0).Rows(0).Item(2)
        Else
            TxtPU5.Text = 0
        End If
        If Not IsDBNull(RsTempDuplic.Tables(0).Rows(0).Item(3)) Then
            TxtPU6.Text = RsTempDuplic.Tables(0).Rows(0).Item(3)
        Else
            TxtPU6.Text = 0
        End If

        RsTempDuplic.Dispose()

        ' Verification starts checked only when vgGestVerif is on, and rental always starts
        ' unchecked, which also hides TxtPU10 through chkLoc_CheckedChanged.
        If vgGestVerif Then chkVerif.Checked = True
        chkLoc.Checked = False

        ' The form is stretched across the full width of the primary screen, and the Resize
        ' handler then lays out the grid and toolbar.
        Me.Left = 0
        Me.Width = Screen.PrimaryScreen.Bounds.Width

        With C1FGPieces
            .Redraw = True
            .AutoSizeCols()
        End With
        TxtPU0.Select()
    End Sub

    ''' <summary>
    ''' Serves both edit and delete: a button at position 0 of its toolstrip edits the selected row,
    ''' and any other position deletes it. Without a selected data row (Row 0 is the header), it
    ''' only beeps.
    ''' </summary>
    Private Sub _TlbFonctions_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TlbFonctions_Button3.Click, _TlbFonctions_Button1.Click
        Dim Btn As ToolStripItem
        Dim LigneSel As Short
        Dim CodeEtatMat, IdMag, IdAdr, IdFreq, IdInterv, CodeVerif As String
        Dim TypeMat As Short
        Dim VerifActive As Short
        Dim LocaActive As Short
        Dim Frm As FrmEditionLigne
        Dim RsTemp As DataSet

        Btn = CType(sender, System.Windows.Forms.ToolStripItem)

        If C1FGPieces.Row > 0 Then
            LigneSel = C1FGPieces.Row
            If Btn.Owner.Items.IndexOf(Btn) = 0 Then
                'modification
                If LigneSel > 0 Then
                    'mise a jour de la ligne sélectionnée
                    vgTypeChoixG = 7
                    Frm = New FrmEditionLigne()
                    Frm.PreChargement()
                    Frm.iGestionNS = 1
                    ' strNS keeps the original serial, so the edit form can tell it apart from a
                    ' changed TxtPU0.
                    Frm.strNS = C1FGPieces(LigneSel, 0)
                    Frm.TxtPU0.Text = C1FGPieces(LigneSel, 0)
                    Frm.TxtPU1.Text = C1FGPieces(LigneSel, 1)
                    Frm.TxtPU2.Text = C1FGPieces(LigneSel, 2)
                    Frm.TxtPU3.Text = C1FGPieces(LigneSel, 3)
                    If C1FGPieces(LigneSel, 4) <> "" Then Frm.CboFK0.Text = C1FGPieces(LigneSel, 4)
                    ' Date columns are read with GetDataDisplay, so the edit form receives the
                    ' grid's displayed text rather than the raw cell value.
                    Frm.TxtPU4.Text = C1FGPieces.GetDataDisplay(LigneSel, 6)
                    Frm.TxtPU7.Text = C1FGPieces.GetDataDisplay(LigneSel, 7)
                    Frm.TxtPU8.Text = C1FGPieces.GetDataDisplay(LigneSel, 9)
                    If C1FGPieces(LigneSel, 10) <> "" Then Frm.C1Cbo_Tiers.Text = C1FGPieces(LigneSel, 10)
                    Frm.chkVerif.Checked = ArticleEnVerif()

                    Frm.TxtPU9.Text = C1FGPieces(LigneSel, 11)

                    ' Purchase price and loan cost are not shown in the grid, so they are read
                    ' from the uniques row keyed by piece and serial.
                    OuvrirDataSet("select coutpret,prixha from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGPieces(LigneSel, 0)), RsTemp)
                    If Not IsDBNull(RsTemp.Tables(0).Rows(0).Item(0)) Then Frm.TxtPU6.Text = RsTemp.Tables(0).Rows(0).Item(0)
                    If Not IsDBNull(RsTemp.Tables(0).Rows(0).Item(1)) Then Frm.TxtPU5.Text = RsTemp.Tables(0).Rows(0).Item(1)
                    RsTemp.Dispose()

                    If C1FGPieces(LigneSel, 5) <> "" Then Frm.C1Cbo_Referent.Text = C1FGPieces(LigneSel, 5)
                    If C1FGPieces(LigneSel, 8) <> "" Then Frm.CboFreq.Text = C1FGPieces(LigneSel, 8)
                    Frm.chkLoc.Checked = C1FGPieces(LigneSel, 12)
                    Frm.TxtPU10.Text = C1FGPieces.GetDataDisplay(LigneSel, 13)
                    Frm.ShowDialog()
                    ' RetourValide is a global set by the edit dialog. Nothing is saved or changed
                    ' in the grid unless it reports a validated close.
                    If RetourValide Then
                        ' The literal "null" is concatenated into the SQL as a NULL value. A state
                        ' with no entry counts as usage type 1, and any other state takes its type
                        ' from LireUtile.
                        If Frm.CboFK0.SelectedIndex = 0 Then
                            CodeEtatMat = "null"
                            TypeMat = 1
                        Else
                            CodeEtatMat = FcStr(Frm.CboFK0.Text)
                            TypeMat = LireUtile(CodeEtatMat)
                        End If

                        ' Store and address are both nulled when the store box is empty, which
                        ' keeps the pair consistent.
                        If Frm.TxtPU2.Text = "" Then
                            IdMag = "null"
                            IdAdr = "null"
                        Else
                            IdMag = FcStr(Frm.TxtPU2.Text)
                            IdAdr = FcStr(Frm.TxtPU3.Text)
                        End If

                        If Frm.C1Cbo_Referent.SelectedIndex > 0 Then
                            IdInterv = FcStr(Frm.C1Cbo_Referent.Text)
                        Else
                            IdInterv = "null"
                        End If

                        ' With verification management off, the next-check date, frequency and
                        ' third party are cleared and verifactive is forced to 0, whatever the
                        ' dialog shows.
                        If vgGestVerif Then
                            If Frm.chkVerif.Checked Then VerifActive = 1 Else VerifActive = 0
                            If Frm.CboFreq.SelectedIndex = 0 Then
                                IdFreq = "null"
                            Else
                                IdFreq = FcStr(Frm.CboFreq.Text)
                            End If
                            If Frm.C1Cbo_Tiers.SelectedIndex > 0 Then
                                CodeVerif = FcStr(Frm.C1Cbo_Tiers.Text)
                            Else
                                CodeVerif = "null"
                            End If
                        Else
                            Frm.TxtPU8.Text = ""
                            IdFreq = "null"
                            CodeVerif = "null"
                            VerifActive = 0
                        End If

                        ' In this single-line If, the statement after the colon belongs to the
                        ' Else branch, so the return date is cleared only when rental is
                        ' unchecked.
                        If Frm.chkLoc.Checked Then LocaActive = 1 Else LocaActive = 0 : Frm.TxtPU10.Text = ""

                        Try
                            ' The WHERE clause uses the serial still held in grid column 0, which
                            ' lets the update rename the serial. The grid cell is overwritten only
                            ' after this statement succeeds.
                            ExecuteSQL("update uniques set num_serie=" & FcStr(Frm.TxtPU0.Text) & ",id_etat=" & CodeEtatMat & ",id_mag=" & IdMag & ",id_adr=" & IdAdr & ",configuration=" & FcStr(Frm.TxtPU1.Text) & ",etatutil=" & TypeMat & ",datcq=" & FcDate(1, Frm.TxtPU7.Text) & ",coutpret=" & FcNum(Frm.TxtPU6.Text) & ",dateacq=" & FcDate(1, Frm.TxtPU4.Text) & ",prixha=" & FcNum(Frm.TxtPU5.Text) & ",remunique=" & FcStr(Frm.TxtPU9.Text) & ",id_tiers=" & CodeVerif & ",id_freq=" & IdFreq & ",verifactive=" & VerifActive & ",dprochverif=" & FcDate(1, Frm.TxtPU8.Text) & ",idinterv=" & IdInterv & ",enlocation=" & LocaActive & ",dretloca=" & FcDate(1, Frm.TxtPU10.Text) & " where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGPieces(LigneSel, 0)))
                        Catch
                            ' On failure, the dialog is disposed and the grid row keeps its old
                            ' values.
                            Obj_Res_SYP.Message(609, "")
                            Frm.Dispose()
                            Exit Sub
                        End Try

                        ' Turns the "null" markers back into empty display text, and otherwise
                        ' into the combo's visible text, for the grid cells below.
                        If CodeEtatMat = "null" Then
                            CodeEtatMat = ""
                        Else
                            CodeEtatMat = Frm.CboFK0.Text
                        End If

                        If IdFreq = "null" Then
                            IdFreq = ""
                        Else
                            IdFreq = Frm.CboFreq.Text
                        End If

                        If CodeVerif = "null" Then
                            CodeVerif = ""
                        Else
                            CodeVerif = Frm.C1Cbo_Tiers.Text
                        End If

                        If IdInterv = "null" Then
                            IdInterv = ""
                        Else
                            IdInterv = Frm.C1Cbo_Referent.Text
                        End If

                        C1FGPieces(LigneSel, 0) = Frm.TxtPU0.Text
                        C1FGPieces(LigneSel, 1) = Frm.TxtPU1.Text
                        C1FGPieces(LigneSel, 2) = Frm.TxtPU2.Text
                        C1FGPieces(LigneSel, 3) = Frm.TxtPU3.Text
                        C1FGPieces(LigneSel, 4) = CodeEtatMat
                        C1FGPieces(LigneSel, 5) = IdInterv
                        C1FGPieces(LigneSel, 6) = Frm.TxtPU4.Text
                        C1FGPieces(LigneSel, 7) = Frm.TxtPU7.Text
                        C1FGPieces(LigneSel, 8) = IdFreq
                        ' Column 9 shows a next-check date only while verification is active.
                        If VerifActive = 1 Then
                            C1FGPieces(LigneSel, 9) = Frm.TxtPU8.Text
                        Else
                            C1FGPieces(LigneSel, 9) = ""
                        End If
                        C1FGPieces(LigneSel, 10) = CodeVerif
                        C1FGPieces(LigneSel, 11) = Frm.TxtPU9.Text
                        If LocaActive = 1 Then
                            ' Column 12 holds a Boolean, and column 13 is reformatted with
                            ' AfficheDate(0, …) for display.
                            C1FGPieces(LigneSel, 12) = True
                            C1FGPieces(LigneSel, 13) = AfficheDate(0, Frm.TxtPU10.Text)
                        Else
                            C1FGPieces(LigneSel, 12) = False
                            C1FGPieces(LigneSel, 13) = ""
                        End If
                        C1FGPieces.AutoSizeCols()
                    End If
                    Frm.Dispose()
                End If
            Else
                'suppression 
                If C1FGPieces(LigneSel, 0) <> "" Then
                    If Obj_Res_SYP.Dialogue(18, 584, "", "", "", "") Then
                        Try
                            ExecuteSQL("delete from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGPieces(LigneSel, 0)))
                        Catch
                            Obj_Res_SYP.Message(73, "")
                            Exit Sub
                        End Try
                        C1FGPieces.RemoveItem(LigneSel)
                    End If
                End If
            End If
        Else
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the uniques row for the selected grid row exists and its verifactive
    ''' is neither DBNull nor 0. A missing row or a null value gives False.
    ''' </summary>
    Private Function ArticleEnVerif() As Boolean
        Dim RsTemp As DataSet
        OuvrirDataSet("select verifactive from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGPieces(C1FGPieces.Row, 0)), RsTemp)
        If RsTemp.Tables(0).Rows.Count = 0 Then
            ArticleEnVerif = False
        Else
            If IsDBNull(RsTemp.Tables(0).Rows(0).Item(0)) Then
                ArticleEnVerif = False
            Else
                If RsTemp.Tables(0).Rows(0).Item(0) = 0 Then
                    ArticleEnVerif = False
                Else
                    ArticleEnVerif = True
                End If
            End If
        End If
        RsTemp.Dispose()
    End Function

    Private Sub C1FGPieces_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.SelChange
        'afficher la ligne sélectionnée par rapport au nombre total de lignes
        objToolTip.SetToolTip(C1FGPieces, Str(C1FGPieces.Row) & " / " & Str((C1FGPieces.Rows.Count - 1)))
    End Sub

    Private Sub FrmGestionUniques_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The grid fills the client area to the right and leaves room below for the toolbar plus 8
        ' pixels.
        C1FGPieces.Width = ClientSize.Width - C1FGPieces.Left
        C1FGPieces.Height = ClientSize.Height - C1FGPieces.Top - TlbFonctions.Height - 8

        TlbFonctions.Top = (C1FGPieces.Top + C1FGPieces.Height + 3)
        TlbFonctions.Left = C1FGPieces.Left

        ' The toolbar ends up 5 pixels below the grid's bottom edge, aligned with its left side.
        TlbFonctions.Top = C1FGPieces.Top + C1FGPieces.Height + 5
    End Sub

    Private Sub C1FGPieces_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.DoubleClick
        'double clic permême fonction que le bouton modifier
        If C1FGPieces.Row > 0 Then
            ' Reuses the edit path by clicking the button at position 0, provided a data row is
            ' selected.
            _TlbFonctions_Button1.PerformClick()
        End If
    End Sub

    Private Sub CboFK0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboFK0.SelectedIndexChanged
        ' Index 1 is the entry for creating a new state. NumDElem 0 selects the kind of element
        ' FrmDElem creates, and the combo is refilled afterwards so the new value appears.
        If CboFK0.SelectedIndex = 1 Then
            NumDElem = 0
            Dim Frm As FrmDElem
            Frm = New FrmDElem

            Frm.ShowDialog()
            Frm.Dispose()
            RemplirCbo("etats", "id_etat", "", CboFK0, True, False, True)
            ' vgDernValCrea holds the value just created. When it is empty, the selection returns
            ' to none at index 0, which keeps it from staying on the create entry.
            If vgDernValCrea = "" Then
                CboFK0.SelectedIndex = 0
            Else
                CboFK0.SelectedItem = vgDernValCrea
            End If
        End If
    End Sub

    Private Sub CboFreq_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboFreq.SelectedIndexChanged
        If CboFreq.SelectedIndex = 1 Then
            ' Same create-and-reselect flow as for states, with NumDElem 8 for frequencies.
            NumDElem = 8
            Dim Frm As FrmDElem
            Frm = New FrmDElem

            Frm.ShowDialog()
            Frm.Dispose()
            RemplirCbo("frequences", "id_freq", "", CboFreq, True, False, True)
            If vgDernValCrea = "" Then
                CboFreq.SelectedIndex = 0
            Else
                CboFreq.SelectedItem = vgDernValCrea
            End If
        End If
    End Sub

    Private Sub cmdDateP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDateP.Click
        Dim RsFreq As DataSet
        ' Runs only when TxtPU7 holds a date and a real frequency is chosen (index above 1, past
        ' the none and create entries).
        If IsDate(TxtPU7.Text) And CboFreq.SelectedIndex > 1 Then
            OuvrirDataSet("select valf,type_vf from frequences where id_freq=" & FcStr(CboFreq.Text), RsFreq)
            If RsFreq.Tables(0).Rows.Count <> 0 Then
                ' type_vf selects the unit applied to valf: 0 adds days, 1 adds weeks as valf×7
                ' days, 2 adds months. For example, valf 2 with type 1 gives TxtPU7 plus 14 days.
                ' Any other type leaves TxtPU8 unchanged.
                Select Case RsFreq.Tables(0).Rows(0).Item(1)
                    Case 0 : TxtPU8.Text = AfficheDate(0, DateAdd(DateInterval.Day, RsFreq.Tables(0).Rows(0).Item(0), CDate(TxtPU7.Text)))
                    Case 1 : TxtPU8.Text = AfficheDate(0, DateAdd(DateInterval.Day, RsFreq.Tables(0).Rows(0).Item(0) * 7, CDate(TxtPU7.Text)))
                    Case 2 : TxtPU8.Text = AfficheDate(0, DateAdd(DateInterval.Month, RsFreq.Tables(0).Rows(0).Item(0), CDate(TxtPU7.Text)))
                End Select
            End If
            RsFreq.Dispose()
        End If
    End Sub

    Private Sub CmdMag3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdMag3.Click
        Dim Frm As FrmChoixAdrMag
        ' vgParamMagAdr 0 is set before FrmChoixAdrMag opens. On a validated close, that form's
        ' choice is read back through vgIdMagasin and vgIdAdresse.
        vgParamMagAdr = 0
        Frm = New FrmChoixAdrMag

        Frm.ShowDialog()
        If RetourValide Then
            TxtPU2.Text = vgIdMagasin
            TxtPU3.Text = vgIdAdresse
        End If
    End Sub

    Private Sub TxtDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPU10.TextChanged, TxtPU4.TextChanged, TxtPU8.TextChanged, TxtPU7.TextChanged
        ' The four date boxes (TxtPU4, TxtPU7, TxtPU8, TxtPU10) share a single TextChanged and
        ' DoubleClick handler pair.
        ChangeChampDate(eventSender)
    End Sub

    Private Sub TxtDate_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPU10.DoubleClick, TxtPU7.DoubleClick, TxtPU8.DoubleClick, TxtPU4.DoubleClick
        DoubleClicChampDate(eventSender)
        ' After the double-click action, focus goes back to the serial box, ready for the next
        ' entry.
        TxtPU0.Focus()
    End Sub

    Private Sub TxtPU7_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPU7.Leave
        ' Text that is not a date is blanked on leaving, so that FcDate only receives a date or an
        ' empty string.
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

    Private Sub C1Cbo_Tiers_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Tiers.Close
        ' Closing the dropdown moves focus on to TxtPU9.
        TxtPU9.Select()
    End Sub

    Private Sub C1Cbo_Tiers_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Tiers.LostFocus
        'créer un nouveau tiers
        Dim Frm As FrmDElem
        ' Index 1 is the create entry. NumDElem 21 opens FrmDElem for a new third party, after
        ' which the list is refilled and the text is reset to LireChaine(109), not to the new
        ' value.
        If C1Cbo_Tiers.SelectedIndex = 1 Then
            NumDElem = 21
            Frm = New FrmDElem
            Frm.ShowDialog()
            Frm.Dispose()
            RemplirC1Combo(C1Cbo_Tiers, LireChaine(360), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where presta=1", "id_tiers", True, False, True, False)
            C1Cbo_Tiers.Text = LireChaine(109)
        End If
    End Sub

    Private Sub C1Cbo_Referent_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Referent.Close
        TxtPU7.Select()
    End Sub

    Private Sub C1Cbo_Referent_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Referent.LostFocus
        'créer un nouveau intervenant
        Dim Frm As FrmDElem
        ' Same flow for referents with NumDElem 7; the refill keeps only intervenants with
        ' present=1.
        If C1Cbo_Referent.SelectedIndex = 1 Then
            NumDElem = 7
            Frm = New FrmDElem
            Frm.ShowDialog()
            Frm.Dispose()
            RemplirC1Combo(C1Cbo_Referent, LireChaine(511), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "where present=1", "idinterv", True, False, True, False)
            C1Cbo_Referent.Text = LireChaine(109)
        End If
    End Sub

    Private Sub chkLoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLoc.CheckedChanged
        ' The return date and its label are shown only while rental is checked.
        TxtPU10.Visible = chkLoc.Checked
        lblPU14.Visible = TxtPU10.Visible
    End Sub

    Private Sub _TlbPieces_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TlbPieces_Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Inserts one unit from the form's current fields, then appends the matching grid row. The
    ''' null and empty conventions match the edit path, and store and address are always written
    ''' from TxtPU2 and TxtPU3.
    ''' </summary>
    Private Sub AjoutSaisie()
        Dim CodeEtatMat, IdFreq, IdInterv, CodeVerif As String
        Dim TypeMat As Short
        Dim VerifActive As Short
        Dim LocaActive As Short

        If CboFK0.SelectedIndex = 0 Then
            CodeEtatMat = "null"
            TypeMat = 1
        Else
            CodeEtatMat = FcStr(CboFK0.Text)
            TypeMat = LireUtile(CodeEtatMat)
        End If

        If C1Cbo_Referent.SelectedIndex > 0 Then
            IdInterv = FcStr(C1Cbo_Referent.Text)
        Else
            IdInterv = "null"
        End If

        If vgGestVerif Then
            If chkVerif.Checked Then VerifActive = 1 Else VerifActive = 0
            If CboFreq.SelectedIndex = 0 Then
                IdFreq = "null"
            Else
                IdFreq = FcStr(CboFreq.Text)
            End If
            If C1Cbo_Tiers.SelectedIndex > 0 Then
                CodeVerif = FcStr(C1Cbo_Tiers.Text)
            Else
                CodeVerif = "null"
            End If
        Else
            TxtPU8.Text = ""
            IdFreq = "null"
            CodeVerif = "null"
            VerifActive = 0
        End If

        ' As in the edit path, the colon binds to Else, so TxtPU10 is cleared only when rental is
        ' unchecked.
        If chkLoc.Checked Then LocaActive = 1 Else LocaActive = 0 : TxtPU10.Text = ""

        Try
            ' The VALUES list has 25 positional entries and no column list, so it must follow the
            ' uniques column order exactly. The literal null and 0 entries fill columns this form
            ' does not edit.
            ExecuteSQL("insert into uniques values(" & FcStr(vgIdPiece) & "," & FcStr(TxtPU0.Text) & "," & CodeEtatMat & "," & FcStr(TxtPU2.Text) & "," & FcStr(TxtPU3.Text) & "," & FcStr(TxtPU1.Text) & "," & TypeMat & "," & FcDate(1, TxtPU7.Text) & ",null," & FcNum(TxtPU6.Text) & "," & FcDate(1, TxtPU4.Text) & "," & FcNum(TxtPU5.Text) & ",null,0," & FcStr(TxtPU9.Text) & "," & CodeVerif & "," & IdFreq & "," & VerifActive & "," & FcDate(1, TxtPU8.Text) & ",0," & IdInterv & ",0," & LocaActive & "," & FcDate(1, TxtPU10.Text) & ",null)")
        Catch
            ' If the insert fails, the message is shown and nothing is added to the grid; the
            ' entered fields are kept.
            Obj_Res_SYP.Message(592, "")
            Exit Sub
        End Try

        If CboFK0.SelectedIndex = 0 Then
            CodeEtatMat = ""
        Else
            CodeEtatMat = CboFK0.Text
        End If
        If C1Cbo_Referent.SelectedIndex > 0 Then
            IdInterv = C1Cbo_Referent.Text
        Else
            IdInterv = ""
        End If
        If vgGestVerif Then
            If CboFreq.SelectedIndex = 0 Then
                IdFreq = ""
            Else
                IdFreq = CboFreq.Text
            End If
            If C1Cbo_Tiers.SelectedIndex > 0 Then
                CodeVerif = C1Cbo_Tiers.Text
            Else
                CodeVerif = ""
            End If
        Else
            TxtPU8.Text = ""
            IdFreq = ""
            CodeVerif = ""
        End If

        ' Builds a tab-separated row in the grid's column order. Column 11 is left empty here and
        ' filled by cell assignment below, so a tab inside TxtPU9 cannot shift later columns.
        ' chkLoc.Checked is concatenated as text for the Boolean column 12.
        C1FGPieces.AddItem(TxtPU0.Text & Chr(9) & TxtPU1.Text & Chr(9) & TxtPU2.Text & Chr(9) & TxtPU3.Text & Chr(9) & CodeEtatMat & Chr(9) & IdInterv & Chr(9) & TxtPU4.Text & Chr(9) & TxtPU7.Text & Chr(9) & IdFreq & Chr(9) & TxtPU8.Text & Chr(9) & CodeVerif & Chr(9) & Chr(9) & chkLoc.Checked & Chr(9) & TxtPU10.Text)
        C1FGPieces(C1FGPieces.Rows.Count - 1, 11) = TxtPU9.Text
        C1FGPieces.AutoSizeCols()
        ' Only the serial is cleared for the next entry. The other fields carry over, and TxtPU1's
        ' trailing number can be incremented.
        If chkIncrement.Checked Then IncremConfig()
        TxtPU0.Text = ""
        TxtPU0.Select()
    End Sub

    ''' <summary>
    ''' Increments the run of digits at the end of TxtPU1 and keeps its width with leading zeros.
    ''' For example, "A007" becomes "A008", "AB099" becomes "AB100" and "A99" grows to "A100". Text
    ''' without trailing digits is left unchanged.
    ''' </summary>
    Private Sub IncremConfig()
        Dim LgMax As Short
        Dim IndexConfig As Short
        Dim Valeur As String
        Dim Continuer As Boolean

        'remet la valeur de N° Produit en bonne forme
        TxtPU1.Text = Trim(TxtPU1.Text)

        LgMax = Len(TxtPU1.Text)
        Continuer = True
        IndexConfig = 1
        ' Walks backwards from the last character while digits continue. The loop stops one past
        ' the run, hence the decrement below; for "AB099" it ends at 4, giving 3 digits.
        While (IndexConfig <= LgMax And Continuer)
            If (Mid(TxtPU1.Text, LgMax - IndexConfig + 1, 1) >= "0") And (Mid(TxtPU1.Text, LgMax - IndexConfig + 1, 1) <= "9") Then
                IndexConfig = IndexConfig + 1
            Else
                Continuer = False
            End If
        End While
        IndexConfig = IndexConfig - 1
        If IndexConfig > 0 Then
            ' Str adds a leading space that LTrim removes; the zero padding then restores the
            ' original width, so 7 in a 3-digit run becomes "008".
            Valeur = LTrim(Str(CInt(Strings.Right(TxtPU1.Text, IndexConfig)) + 1))
            While Len(Valeur) < IndexConfig
                Valeur = "0" & Valeur
            End While

            ' Taking up to IndexConfig+1 characters keeps the extra digit when the value overflows
            ' its width, as when 99 becomes 100.
            TxtPU1.Text = Strings.Left(TxtPU1.Text, Len(TxtPU1.Text) - IndexConfig) & LTrim(Strings.Right(Valeur, IndexConfig + 1))
        End If
    End Sub

    Private Sub TxtPU0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtPU0.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter in the serial box either adds the unit at once (chkAjout checked) or moves focus
        ' to the CmdVA0 button. Either way, the key is then swallowed through KeyAscii 0 and
        ' Handled.
        If KeyAscii = 13 Then
            If chkAjout.Checked Then
                AjoutSaisie()
            Else
                CmdVA0.Select()
            End If
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    Private Sub chkAjout_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAjout.CheckedChanged
        ' The add button is hidden while Enter adds units directly, since it would duplicate that
        ' path.
        CmdVA0.Visible = Not chkAjout.Checked
    End Sub

    Private Sub CmdVA0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA0.Click
        AjoutSaisie()
    End Sub
End Class
