' Runs a quick loan screen with two tabs: the first builds a list of outgoing items for one
' borrower element and saves them as a new loan, the second builds a list of items being brought
' back and posts the returns. Each scanned code is matched first against unique-item serial
' numbers, then against part barcodes, and each accepted scan becomes a grid row; AjoutLigneSortie
' and AjoutLigneRetour do these lookups, while CmdVA0 and CmdVA2 validate the whole grid. The exit
' tab depends on AfficheInfoEmprunteur enabling CmdVA0 for a usable borrower. Both tabs exchange
' values with dialogs through shared globals such as RetourValide, vgIdElem and vgNumPret. Grid
' column positions tie the add routines to the validation routines, so a change in one must be
' mirrored in the other.
Option Strict Off
Option Explicit On
Imports ObjNet_API_SyPret
Imports C1.Win.C1FlexGrid
Friend Class FrmMvtsRapides
	'Gestion unique de mouvement d'Entrée ou sortie
	Private Sub MvtsRapides_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = LireChaine(883)

        TabPage1.Text = LireChaine(881)
        TabPage2.Text = LireChaine(882)

        Obj_Res_SYP.InitBouton(CmdVA0, 2)
        Obj_Res_SYP.InitBouton(CmdVA1, 3)

        Obj_Res_SYP.InitBouton(CmdVA2, 2)
        Obj_Res_SYP.InitBouton(CmdVA3, 3)

        Obj_Res_SYP.InitBouton(cmdInfoEmpr, 103, 0, 785)

        Obj_Res_SYP.InitToolStrip(TlbMvts, 1, New Short() {0}, New Short() {27}, New Short() {22})
        Obj_Res_SYP.InitToolStrip(TlbFonctions, 1, New Short() {0}, New Short() {40}, New Short() {214})

        lblSortie0.Text = LireChaine(427)
        lblSortie1.Text = LireChaine(128)

        lblSortie2.Text = strTabVocab(12)

        LblRetour0.Text = strTabVocab(12)

        ' Exit grid columns are 0 serial number (empty for non-unique parts), 1 part id, 2
        ' designation, 3 store, 4 address, 5 configuration, 6 state id, 7 quantity and 8 unit loan
        ' cost; CreaPret reads them by these positions.
        C1FGSorties.Cols(0).Caption = strTabVocab(12)
        C1FGSorties.Cols(1).Caption = strTabVocab(11)
        C1FGSorties.Cols(2).Caption = LireChaine(29)
        C1FGSorties.Cols(3).Caption = strTabVocab(2)
        C1FGSorties.Cols(4).Caption = strTabVocab(3)
        C1FGSorties.Cols(5).Caption = strTabVocab(13)
        C1FGSorties.Cols(6).Caption = LireChaine(33)
        C1FGSorties.Cols(7).Caption = "" & LireChaine(204)
        ' Column 8 carries the cost used for the invoiced total, so it is hidden but must stay in
        ' place.
        C1FGSorties.Cols(8).Visible = False

        Init_C1FG(C1FGSorties, 2)

        ' Return grid columns are 0 serial, 1 part, 2 designation and 3 configuration. Columns 4
        ' to 8 hold the borrower element, loan number, line number, store and address taken from
        ' the loan line, and column 9 holds the quantity for non-unique parts. CmdVA2 reads them
        ' by these positions.
        C1FGRetours.Cols(0).Caption = strTabVocab(12)
        C1FGRetours.Cols(1).Caption = strTabVocab(11)
        C1FGRetours.Cols(2).Caption = LireChaine(29)
        C1FGRetours.Cols(3).Caption = strTabVocab(13)
        C1FGRetours.Cols(4).Caption = "" & LireChaine(427)
        C1FGRetours.Cols(5).Caption = LireChaine(40)
        C1FGRetours.Cols(6).Caption = LireChaine(320)
        C1FGRetours.Cols(7).Caption = strTabVocab(2)
        C1FGRetours.Cols(8).Caption = strTabVocab(3)
        C1FGRetours.Cols(9).Caption = LireChaine(204)

        Init_C1FG(C1FGRetours, 2)

        chkAjout.Text = LireChaine(697)
        chkAjout2.Text = chkAjout.Text

        ' The exit date defaults to today. CmdVA0 refuses to save when it is not a valid date, and
        ' AjoutLigneSortie then skips its rental date check.
        TxtSortie1.Text = AfficheDate(0, [Today])
        LblMess.Text = ""

        CmdVA0.Enabled = False
        TxtSortie0.Select()

    End Sub

    ''' <summary>
    ''' Cancels the pending loan: setting Rows.Count to 1 keeps only the header row 0.
    ''' </summary>
    Private Sub CmdVA1_Click(eventSender As Object, eventArgs As EventArgs) Handles CmdVA1.Click
        'AnnulMvtEntSort

        C1FGSorties.Rows.Count = 1
        TxtSortie2.Text = ""
        TxtSortie0.Select()

    End Sub

    ''' <summary>
    ''' A valid exit date is required first. Any code still typed in TxtSortie2 is then added as a
    ''' last row, and if that add fails nothing is written.
    ''' </summary>
    Private Sub CmdVA0_Click(eventSender As Object, eventArgs As EventArgs) Handles CmdVA0.Click
        If IsDate(TxtSortie1.Text) Then
            If TxtSortie2.Text <> "" Then
                If AjoutLigneSortie() Then
                    TxtSortie2.Text = ""
                Else
                    Exit Sub
                End If
            End If
            ' Row 0 is the header, so more than one row means at least one item; otherwise the
            ' user only gets a beep.
            If C1FGSorties.Rows.Count > 1 Then
                If TestDoublon() = True Then
                    CreaPret()
                    TxtSortie0.Select()
                End If
            Else
                Beep()
            End If
        Else
            Obj_Res_SYP.Message(26)
        End If
    End Sub

    ''' <summary>
    ''' Returns False, after message 886, at the first serial number found on two rows. Rows with an
    ''' empty column 0 are non-unique parts and are skipped; their duplicates are blocked at add
    ''' time by the part id scan in AjoutLigneSortie. Example: serials A, B, A on rows 1 to 3 stop
    ''' at i=1, j=3.
    ''' </summary>
    Private Function TestDoublon() As Boolean

        Dim i As Integer
        Dim j As Integer


        For i = 1 To C1FGSorties.Rows.Count - 1
            If C1FGSorties(i, 0) <> "" Then
                For j = i + 1 To C1FGSorties.Rows.Count - 1
                    If C1FGSorties(i, 0) = C1FGSorties(j, 0) Then
                        Obj_Res_SYP.Message(886)
                        Return False
                    End If
                Next j
            End If
        Next i
        Return True

    End Function

    ''' <summary>
    ''' Writes one prets header and one lignes_prets row per grid row inside a single transaction.
    ''' Each line also moves stock out through SortirPieceMagAdr, and the invoiced amount is summed
    ''' along the way.
    ''' </summary>
    Private Sub CreaPret()

        ' The transaction is opened before the loan number is built, so a failure anywhere in the
        ' loop below rolls back the header and all lines together.
        vgTransaction = vgConnexion.BeginTransaction
        Dim a As Integer
        Dim SommeFact As Single

        Try

            ' The new loan number is kept in vgNumPret, which the mtfacture update and
            ' AcquisitionSignature use after the loop.
            vgNumPret = ComposeNum(2)
            SommeFact = 0

            ExecuteSQL("insert into prets values(" & FcStr(TxtSortie0.Text) & "," & FcStr(vgNumPret) & ",null,null,null,'',''," & FcDate(1, [Today]) & "," & FcDate(1, [Today]) &
                              "," & FcDate(1, TxtSortie1.Text) & ",0,1,null,2,null,0,0,0,0,0,0,null,null,null,0," & FcStr(vgId_Util) & ",null,0,0,0,null)")

            ' The grid row index becomes the loan line number, so lines are numbered 1, 2, 3 in
            ' display order.
            For a = 1 To C1FGSorties.Rows.Count - 1
                ' A non-empty serial number marks a unique item. Its line is written with a
                ' quantity of 1 and with its serial and configuration, and its cost counts once.
                If C1FGSorties.Item(a, 0) <> "" Then
                    ExecuteSQL("insert into lignes_prets values(" & FcStr(TxtSortie0.Text) & "," & FcStr(vgNumPret) & "," & a & "," & FcStr(C1FGSorties.Item(a, 1)) & "," & FcStr(C1FGSorties.Item(a, 3)) &
                                 "," & FcStr(C1FGSorties.Item(a, 4)) & ",1,'',1,1," & FcDate(1, [Today]) & "," &
                                 FcNum(C1FGSorties.Item(a, 8)) & ",0,0," &
                                  FcStr(C1FGSorties.Item(a, 0)) & "," & FcStr(C1FGSorties.Item(a, 5)) & "," &
                                  FcDate(1, [Today]) & "," & FcDate(1, [Today]) & "," & FcDate(1, TxtSortie1.Text) & ",null,null,null," &
                                  FcStr(C1FGSorties.Item(a, 6)) & ",null,0)")
                    SommeFact = SommeFact + C1FGSorties.Item(a, 8)

                    SortirPieceMagAdr(C1FGSorties.Item(a, 1), 1, CShort(a), C1FGSorties.Item(a, 3), C1FGSorties.Item(a, 4), vgNumPret, [Today], TxtSortie0.Text, C1FGSorties.Item(a, 0), C1FGSorties.Item(a, 5))
                Else
                    ' For a non-unique part, the quantity in column 7 is written into the line
                    ' twice and passed to SortirPieceMagAdr, with no serial number or
                    ' configuration.
                    ExecuteSQL("insert into lignes_prets values(" & FcStr(TxtSortie0.Text) & "," & FcStr(vgNumPret) & "," & a & "," & FcStr(C1FGSorties.Item(a, 1)) &
                                   "," & FcStr(C1FGSorties.Item(a, 3)) & "," & FcStr(C1FGSorties.Item(a, 4)) & "," & FcNum(C1FGSorties.Item(a, 7)) & ",''," &
                                    FcNum(C1FGSorties.Item(a, 7)) & ",1," & FcDate(1, [Today]) & "," &
                                    FcNum(C1FGSorties.Item(a, 8)) & ",0,0,null,null," & FcDate(1, [Today]) & "," & FcDate(1, [Today]) & "," &
                                    FcDate(1, TxtSortie1.Text) & ",null,null,null,null,null,0)")
                    ' Example: quantity 3 at a cost of 2.5 adds 7.5 to the total, while a unique
                    ' item costing 2.5 adds just 2.5.
                    SommeFact = SommeFact + C1FGSorties.Item(a, 7) * C1FGSorties.Item(a, 8)

                    SortirPieceMagAdr(C1FGSorties.Item(a, 1), CSng(C1FGSorties.Item(a, 7)), CShort(a), C1FGSorties.Item(a, 3), C1FGSorties.Item(a, 4), vgNumPret, [Today], TxtSortie0.Text, "", "")
                End If
            Next a
            vgTransaction.Commit()
        Catch ex As Exception
            ' On any error nothing is kept: the transaction is rolled back and the message is
            ' shown. The grid stays filled so the user can correct it and validate again.
            vgTransaction.Rollback()
            Obj_Res_SYP.MessageErreur(ex.Message)
            Exit Sub
        End Try


        ' The invoiced total is written after Commit, once the loan exists, and is matched on both
        ' loan number and borrower element.
        ExecuteSQL("update prets set mtfacture=" & FcNum(SommeFact) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(TxtSortie0.Text))

        ' The grid is cleared only after success, so the same items cannot be saved twice by a
        ' second click.
        C1FGSorties.Rows.Count = 1

        ' When signatures are enabled, the user is asked, and the signature is attached to the
        ' loan number just created.
        If vgSignatures = 1 Then
            If Obj_Res_SYP.Dialogue(707, 708) Then AcquisitionSignature(vgNumPret)
        End If

    End Sub

    ''' <summary>
    ''' Opens the element search with unusable elements excluded. On a valid choice, read back
    ''' through RetourValide and vgIdElem, the id fills the borrower box and its status is refreshed
    ''' before focus moves to the scan box.
    ''' </summary>
    Private Sub CmdEquip_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles CmdEquip.Click
        SelGrEquip = 0
        vgInutilisableOK = False
        vgFrmRechDesti.ShowDialog()
        If RetourValide Then
            TxtSortie0.Text = vgIdElem
            AfficheInfoEmprunteur()
            TxtSortie2.Select()
        End If
    End Sub

    ''' <summary>
    ''' The three date handlers hand the text box, as sender, to shared date helpers.
    ''' </summary>
    Private Sub TxtSortie1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles TxtSortie1.DoubleClick
        DoubleClicChampDate(sender)
    End Sub

    Private Sub TxtSortie1_Leave(sender As System.Object, e As System.EventArgs) Handles TxtSortie1.Leave
        QuitteChampDate(sender)
    End Sub

    Private Sub TxtSortie1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtSortie1.TextChanged
        ChangeChampDate(sender)
    End Sub

    ''' <summary>
    ''' Manual add: the scan box is cleared only when the row was accepted, so a refused code stays
    ''' visible for correction.
    ''' </summary>
    Private Sub cmdAjout_Click(sender As System.Object, e As System.EventArgs) Handles cmdAjout.Click
        If AjoutLigneSortie() Then TxtSortie2.Text = ""
        TxtSortie2.Select()
    End Sub

    ''' <summary>
    ''' Turns the code in TxtSortie2 into an exit grid row and returns True only when a row was
    ''' added. The code is tried first as a unique-item serial number, then as a part barcode. Each
    ''' path checks VerifHabilitations against the borrower before anything else, and a refusal
    ''' there adds nothing and shows no message.
    ''' </summary>
    Private Function AjoutLigneSortie() As Boolean
        ' cet évènement traite les lignes de sortie.

        Dim ds As DataSet
        Dim rs As DataSet
        Dim zIdMag As String
        Dim zIdAdr As String
        Dim Affect As Boolean
        Dim bln_Existe As Boolean = False
        Dim qte As Single
        Dim restr As Boolean
        Dim i As Integer

        Affect = False

        ' A borrower is needed first because both the authorization check and the later loan are
        ' tied to it.
        If Trim(TxtSortie0.Text) = "" Then
            Obj_Res_SYP.Message(267)
        Else
            ' The code is trimmed and upper-cased in the box itself, so the stored row and
            ' TestDoublon both see the normalized value.
            TxtSortie2.Text = UCase(Trim(TxtSortie2.Text))

            OuvrirDataSet("select uniques.etat_u,id_mag,id_adr,pieces.id_piece" &
                             ",des_piece,configuration,uniques.id_etat,uniques.coutpret,uniques.enlocation,uniques.dretloca from uniques,pieces" &
                             " where pieces.id_piece=uniques.id_piece and num_serie=" & FcStr(TxtSortie2.Text), ds)

            ' Exactly one serial match means a unique item; several matches fall through to
            ' message 884 below.
            If ds.Tables(0).Rows.Count = 1 Then
                If VerifHabilitations(FcStr(ds.Tables(0).Rows(0).Item(3)), FcStr(TxtSortie0.Text)) = 1 Then
                    ' etat_u must be 0 for the item to go out; any other value stops the add with
                    ' message 621.
                    If ds.Tables(0).Rows(0).Item(0) <> 0 Then
                        Obj_Res_SYP.Message(621)
                    Else
                        If IsDate(TxtSortie1.Text) Then

                            ' For items with enlocation = 1 whose dretloca is before the exit
                            ' date, the user must confirm. Declining disposes the data and returns
                            ' with no row added.
                            If ds.Tables(0).Rows(0).Item(8) = 1 Then
                                If CDate(ds.Tables(0).Rows(0).Item(9)) < CDate(TxtSortie1.Text) Then
                                    If Obj_Res_SYP.Dialogue(917, 918, , , " : " & FcStr(TxtSortie2.Text)) Then
                                    Else
                                        ds.Dispose()
                                        Exit Function
                                    End If
                                End If
                            End If
                        End If


                        ' With no store or address on the item, the part's single stock row
                        ' supplies them; otherwise the item's own store and address must exist in
                        ' stock. In both cases anything but exactly one stock row gives message 37
                        ' and no row.
                        If IsDBNull(ds.Tables(0).Rows(0).Item(1)) Or IsDBNull(ds.Tables(0).Rows(0).Item(2)) Then
                            OuvrirDataSet("select id_mag,id_adr from stock where id_piece=" & FcStr(ds.Tables(0).Rows(0).Item(3)), rs)
                            If rs.Tables(0).Rows.Count = 1 Then
                                zIdMag = rs.Tables(0).Rows(0).Item(0)
                                zIdAdr = rs.Tables(0).Rows(0).Item(1)
                                bln_Existe = True
                            Else
                                Obj_Res_SYP.Message(37)
                            End If
                        Else
                            OuvrirDataSet("select id_mag,id_adr from stock where id_piece=" & FcStr(ds.Tables(0).Rows(0).Item(3)) &
                                             " and id_mag=" & FcStr(ds.Tables(0).Rows(0).Item(1)) & " and id_adr=" & FcStr(ds.Tables(0).Rows(0).Item(2)), rs)
                            ' Teste la suite seulement s'il a trouvé.
                            If rs.Tables(0).Rows.Count = 1 Then
                                zIdMag = rs.Tables(0).Rows(0).Item(0)
                                zIdAdr = rs.Tables(0).Rows(0).Item(1)
                                bln_Existe = True
                            Else
                                Obj_Res_SYP.Message(37)
                            End If
                        End If

                        rs.Dispose()

                        If bln_Existe Then
                            ' In a unique row the quantity column is fixed at "1", and the cost is
                            ' formatted by AfficheNum.
                            C1FGSorties.AddItem(TxtSortie2.Text & vbTab & ds.Tables(0).Rows(0).Item(3) & vbTab & ds.Tables(0).Rows(0).Item(4) & vbTab &
                                                zIdMag & vbTab & zIdAdr & vbTab & ds.Tables(0).Rows(0).Item(5) & vbTab & ds.Tables(0).Rows(0).Item(6) & vbTab &
                                                "1" & vbTab & AfficheNum(7, ds.Tables(0).Rows(0).Item(7)))

                            Affect = True
                        End If
                    End If
                End If

            Else
                ' No serial match, so the code is looked up as a part barcode instead.
                If ds.Tables(0).Rows.Count = 0 Then
                    ds.Dispose()
                    ' le numéro de série ne résoud pas le pb remonte vers cbarre
                    OuvrirDataSet("select id_piece,des_piece,defmag,defadr,unicite,coutpret from pieces where cbarres=" & FcStr(TxtSortie2.Text), ds)

                    If ds.Tables(0).Rows.Count = 1 Then
                        If VerifHabilitations(FcStr(ds.Tables(0).Rows(0).Item(0)), FcStr(TxtSortie0.Text)) = 1 Then
                            ' Parts with unicite = 1 must be scanned by serial number, so they are
                            ' refused here with message 885.
                            If ds.Tables(0).Rows(0).Item(4) <> 1 Then
                                ' Only one row per non-unique part is allowed. Setting i to
                                ' Rows.Count ends the loop at the first match.
                                For i = 1 To C1FGSorties.Rows.Count - 1
                                    If C1FGSorties.Item(i, 1) = (ds.Tables(0).Rows(0).Item(0)) Then
                                        Obj_Res_SYP.Message(886)
                                        restr = True
                                        i = C1FGSorties.Rows.Count
                                    End If
                                Next

                                If Not restr Then
                                    ' ValObligPositive is set before the quantity dialog opens.
                                    ' The typed value is read only when RetourValide is True, so a
                                    ' cancel leaves qte at 0 and ends in message 26.
                                    Dim frmNum = New FrmLectNum
                                    ValObligPositive = True
                                    frmNum.LblVNum.Text = LireChaine(541)
                                    frmNum.TxtVNum.Text = "1"
                                    frmNum.ShowDialog()
                                    If RetourValide Then qte = frmNum.TxtVNum.Text
                                    frmNum.Dispose()

                                    If RetourValide And qte > 0 Then
                                        ' ControleQuantite checks the quantity against the part's
                                        ' default store and address, which are also the values
                                        ' stored in columns 3 and 4.
                                        If ControleQuantite(ds.Tables(0).Rows(0).Item(0), ds.Tables(0).Rows(0).Item(2), ds.Tables(0).Rows(0).Item(3), qte) = True Then
                                            C1FGSorties.AddItem(vbTab & ds.Tables(0).Rows(0).Item(0) & vbTab & ds.Tables(0).Rows(0).Item(1) & vbTab & ds.Tables(0).Rows(0).Item(2) & vbTab & ds.Tables(0).Rows(0).Item(3) & vbTab &
                                                                 "" & vbTab & "" & vbTab & AfficheNum(7, qte) & vbTab & AfficheNum(7, ds.Tables(0).Rows(0).Item(5)))
                                            Affect = True
                                        Else
                                            Obj_Res_SYP.Message(897)
                                        End If
                                    Else
                                        Obj_Res_SYP.Message(26)
                                    End If
                                Else
                                    ' Reached when the part is already in the grid, after message
                                    ' 886.
                                    Obj_Res_SYP.Message(26)
                                End If
                            Else
                                Obj_Res_SYP.Message(885)
                            End If
                        End If
                    Else
                        ' The barcode matched no part or more than one.
                        Obj_Res_SYP.Message(925)
                    End If
                Else
                    ' More than one unique item carries this serial number.
                    Obj_Res_SYP.Message(884)
                End If
            End If

            ' Disposes whichever result ds holds at this point, from the serial query or the
            ' barcode query.
            ds.Dispose()

        End If
        Return Affect

    End Function

    Private Sub cmdEffacer_Click(sender As System.Object, e As System.EventArgs) Handles cmdEffacer.Click
        TxtSortie2.Text = ""
        TxtSortie2.Focus()
    End Sub

    ''' <summary>
    ''' Enter in the borrower box moves focus to the scan box. The key is turned into Chr(0) and
    ''' marked handled, so the text box does not process it.
    ''' </summary>
    Private Sub TxtSortie0_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSortie0.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then
            KeyAscii = 0
            TxtSortie2.Select()
        End If
        e.KeyChar = Chr(KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Leaving the borrower box refreshes its status, which also decides whether CmdVA0 can be
    ''' used.
    ''' </summary>
    Private Sub TxtSortie0_LostFocus(sender As System.Object, e As System.EventArgs) Handles TxtSortie0.LostFocus
        AfficheInfoEmprunteur()
    End Sub

    ''' <summary>
    ''' Shows whether the borrower element exists and is usable, loads its picture and counts its
    ''' loans. CmdVA0 is disabled at the start and re-enabled only on the usable path, so every
    ''' other outcome blocks validation.
    ''' </summary>
    Private Sub AfficheInfoEmprunteur()
        ' état autoriséränt, autres  petites info d'un emprunteur


        Dim valeur As Integer = 0, retard As Integer = 0
        Dim rs As DataSet
        Dim i As Integer

        TxtSortie0.Text = Trim(UCase(TxtSortie0.Text))
        CmdVA0.Enabled = False

        If TxtSortie0.Text <> "" Then
            OuvrirDataSet("select utilisable,f_image from elements where id_elem=" & FcStr(TxtSortie0.Text), rs)

            ' Unknown element: the message turns red, the picture is hidden and CmdVA0 stays off.
            If rs.Tables(0).Rows.Count = 0 Then
                rs.Dispose()
                LblMess.Text = LireChaine(26)
                LblMess.ForeColor = Color.Red
                ImgEmpr.Visible = False
            Else
                If rs.Tables(0).Rows(0).Item(0) = 1 Then
                    Try
                        ' A missing or unreadable picture only hides the image; the load error is
                        ' caught so the loan count still runs.
                        If IsDBNull(rs.Tables(0).Rows(0).Item(1)) = False Then
                            ImgEmpr.Load(CStr(rs.Tables(0).Rows(0).Item(1)))
                            ImgEmpr.Visible = True
                        Else
                            ImgEmpr.Visible = False
                        End If
                    Catch
                        ImgEmpr.Visible = False
                    End Try

                    rs.Dispose()

                    ' Counts this element's prets with etat = 1, and among them those whose
                    ' drprdem is before today. Example: three such loans with two past dates give
                    ' 3 and 2 in red; with none past, the text is blue.
                    OuvrirDataSet("select drprdem from prets where id_elem=" & FcStr(TxtSortie0.Text) & " and etat=1", rs)

                    valeur = rs.Tables(0).Rows.Count

                    For i = 0 To rs.Tables(0).Rows.Count - 1
                        If rs.Tables(0).Rows(i).Item(0) < [Today] Then retard = retard + 1
                    Next i

                    rs.Dispose()
                    If valeur > 0 Then
                        LblMess.Text = valeur & " " & LireChaine(888) & " (" & retard & " " & LireChaine(889)
                        If retard = 0 Then
                            LblMess.ForeColor = Color.Blue
                        Else
                            LblMess.ForeColor = Color.Red
                        End If
                    Else
                        LblMess.Text = LireChaine(890)
                        LblMess.ForeColor = Color.Black
                    End If

                    CmdVA0.Enabled = True

                Else
                    ' When utilisable is not 1, the element is refused and CmdVA0 stays disabled.
                    LblMess.Text = LireChaine(158)
                    LblMess.ForeColor = Color.Red
                    ImgEmpr.Visible = False
                End If
            End If

        Else
            LblMess.Text = ""
            ImgEmpr.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Closes the form; rows still in either grid are dropped without being saved.
    ''' </summary>
    Private Sub _TlbLignes_Button1_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles _TlbLignes_Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Removes the selected row from the grid of the visible tab; the Row &gt; 0 test keeps the
    ''' header row 0 from being removed.
    ''' </summary>
    Private Sub _TlbFonctions_Button1_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click
        'mvtrapide

        If TabCMvt.SelectedIndex = 0 Then
            If C1FGSorties.Row > 0 Then C1FGSorties.RemoveItem(C1FGSorties.Row)
        Else
            If C1FGRetours.Row > 0 Then C1FGRetours.RemoveItem(C1FGRetours.Row)
        End If

    End Sub

    ''' <summary>
    ''' FrmInformationEquip takes the element id from vgIdElem_Info, so it is set, trimmed and
    ''' upper-cased, before the form opens.
    ''' </summary>
    Private Sub cmdInfoEmpr_Click(sender As System.Object, e As System.EventArgs) Handles cmdInfoEmpr.Click
        If TxtSortie0.Text <> "" Then
            vgIdElem_Info = Trim(UCase(TxtSortie0.Text))
            Dim frmInfo = New FrmInformationEquip
            frmInfo.ShowDialog()
        Else
            Beep()
        End If
    End Sub

    Private Sub CmdEffacer2_Click(sender As System.Object, e As System.EventArgs) Handles CmdEffacer2.Click
        'effacer la valeur du textBox de saisie des retours, puis place le curseur dans ce même champs.
        TxtRetour0.Text = ""
        TxtRetour0.Focus()
    End Sub

    ''' <summary>
    ''' Each tab has its own validate and cancel pair: CmdVA0 and CmdVA1 for exits, CmdVA2 and
    ''' CmdVA3 for returns. Only the active pair is shown, and focus goes to that tab's entry box.
    ''' </summary>
    Private Sub TabCMvt_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TabCMvt.SelectedIndexChanged

        If TabCMvt.SelectedIndex = 0 Then
            CmdVA2.Visible = False
            CmdVA3.Visible = False
            CmdVA0.Visible = True
            CmdVA1.Visible = True

            TxtSortie0.Select()

        Else
            CmdVA0.Visible = False
            CmdVA1.Visible = False
            CmdVA2.Visible = True
            CmdVA3.Visible = True

            TxtRetour0.Select()

        End If
    End Sub

    ''' <summary>
    ''' Turns the code in TxtRetour0 into a return grid row and returns True only when one was
    ''' added. A serial number must belong to an item with etat_u = 1 and to exactly one loan line
    ''' with etat = 1. A barcode must name a non-unique part with a positive qt_pret, then a loan
    ''' line with enough still out is used, or picked by the user when several qualify.
    ''' </summary>
    Private Function AjoutLigneRetour() As Boolean

        'cette procédure traite les lignes de retour.
        'si un article unique appartient à un prêt non signé alors on peut le retourner dans cette écran

        Dim ds As DataSet
        Dim zIdPiece As String
        Dim zDesPiece As String
        Dim zConfig As String
        Dim zQte As Single
        Dim restr As Boolean
        Dim i As Integer

        AjoutLigneRetour = False
        restr = False

        TxtRetour0.Text = UCase(Trim(TxtRetour0.Text))

        OuvrirDataSet("select uniques.etat_u,pieces.id_piece,des_piece" &
                         ",configuration from uniques,pieces" &
                         " where pieces.id_piece=uniques.id_piece and num_serie=" & FcStr(TxtRetour0.Text), ds)


        If ds.Tables(0).Rows.Count = 1 Then                 ' c'est un article unique
            ' Items whose etat_u is not 1 cannot be returned and give message 891.
            If ds.Tables(0).Rows(0).Item(0) <> 1 Then
                Obj_Res_SYP.Message(891)
            Else
                zIdPiece = CStr(ds.Tables(0).Rows(0).Item(1))
                zDesPiece = CStr(ds.Tables(0).Rows(0).Item(2))
                If IsDBNull(ds.Tables(0).Rows(0).Item(3)) Then
                    zConfig = ""
                Else
                    zConfig = CStr(ds.Tables(0).Rows(0).Item(3))
                End If

                ds.Dispose()
                ' The loan line supplies borrower, loan number, line number, store and address as
                ' columns 0, 1, 2, 4 and 5, the order in which CreaPret inserts them. No line or
                ' several lines give message 892.
                OuvrirDataSet("select * from lignes_prets where numserie=" & FcStr(TxtRetour0.Text) & " and id_piece=" & FcStr(zIdPiece) & " and etat=1", ds)
                If ds.Tables(0).Rows.Count = 1 Then
                    C1FGRetours.AddItem(TxtRetour0.Text & Chr(9) & zIdPiece & Chr(9) & zDesPiece & Chr(9) & zConfig & Chr(9) & ds.Tables(0).Rows(0).Item(0) & Chr(9) & ds.Tables(0).Rows(0).Item(1) & _
                                         Chr(9) & ds.Tables(0).Rows(0).Item(2) & Chr(9) & ds.Tables(0).Rows(0).Item(4) & Chr(9) & ds.Tables(0).Rows(0).Item(5))
                    AjoutLigneRetour = True
                Else
                    Obj_Res_SYP.Message(892)
                End If
            End If

        Else
            If ds.Tables(0).Rows.Count = 0 Then
                ds.Dispose()
                ' le numéro de série ne résoud pas le pb remonte vers cbarre
                OuvrirDataSet("select id_piece,des_piece,unicite,qt_pret from pieces where cbarres=" & FcStr(TxtRetour0.Text), ds)

                If ds.Tables(0).Rows.Count = 1 Then
                    ' Unique parts are refused with message 885 because they must be returned by
                    ' serial number; a qt_pret of 0 or less gives message 867.
                    If ds.Tables(0).Rows(0).Item(2) <> 1 Then
                        If ds.Tables(0).Rows(0).Item(3) > 0 Then
                            ' Only one return row per part; setting i to Rows.Count stops the scan
                            ' at the first match.
                            For i = 1 To C1FGRetours.Rows.Count - 1
                                If C1FGRetours.Item(i, 1) = (ds.Tables(0).Rows(0).Item(0)) Then
                                    Obj_Res_SYP.Message(886)
                                    restr = True
                                    i = C1FGRetours.Rows.Count
                                End If
                            Next

                            If Not restr Then

                                Dim frmNum = New FrmLectNum
                                ValObligPositive = True
                                frmNum.LblVNum.Text = LireChaine(541)
                                frmNum.TxtVNum.Text = "1"
                                frmNum.ShowDialog()
                                If RetourValide Then zQte = frmNum.TxtVNum.Text
                                frmNum.Dispose()

                                ' A cancelled quantity dialog leaves zQte at 0, and so does any
                                ' entry above qt_pret. Both end in message 26.
                                If ds.Tables(0).Rows(0).Item(3) >= zQte And zQte > 0 Then
                                    zIdPiece = CStr(ds.Tables(0).Rows(0).Item(0))
                                    zDesPiece = CStr(ds.Tables(0).Rows(0).Item(1))

                                    ds.Dispose()

                                    ' Candidates are lines for this part with etat at most 1 and
                                    ' at least zQte still out, from any borrower. Example: qs_pr
                                    ' 10 with qretour 8 leaves 2, so a return of 3 skips that
                                    ' line.
                                    OuvrirDataSet("select * from lignes_prets where id_piece=" & FcStr(zIdPiece) & " and etat<=1 and qs_pr-qretour>=" & FcNum(zQte), ds)
                                    If ds.Tables(0).Rows.Count = 0 Then
                                        Obj_Res_SYP.Message(518)
                                    Else
                                        ' A single candidate is used directly. With several,
                                        ' FrmChoixLignePret lists them, and the chosen line comes
                                        ' back through vgIdElem, vgNumPretChoisi, vgNLPret,
                                        ' vgIdMagasin and vgIdAdresse.
                                        If ds.Tables(0).Rows.Count = 1 Then
                                            C1FGRetours.AddItem(vbTab & zIdPiece & vbTab & zDesPiece & vbTab & "" & vbTab & ds.Tables(0).Rows(0).Item(0) & vbTab & ds.Tables(0).Rows(0).Item(1) & vbTab &
                                                                 ds.Tables(0).Rows(0).Item(2) & vbTab & ds.Tables(0).Rows(0).Item(4) & vbTab & ds.Tables(0).Rows(0).Item(5) & vbTab & AfficheNum(7, zQte))
                                            AjoutLigneRetour = True
                                        Else
                                            ' il y a plus d'une ligne de prets
                                            Dim FrmChoix = New FrmChoixLignePret
                                            FrmChoix.objDataset = ds
                                            FrmChoix.ShowDialog()
                                            If RetourValide Then
                                                C1FGRetours.AddItem(vbTab & zIdPiece & vbTab & zDesPiece & vbTab & "" & vbTab & vgIdElem & vbTab & vgNumPretChoisi & vbTab & CStr(vgNLPret) & vbTab & vgIdMagasin & vbTab & vgIdAdresse &
                                                                     vbTab & AfficheNum(7, zQte))
                                                AjoutLigneRetour = True
                                            End If
                                        End If
                                    End If
                                Else
                                    Obj_Res_SYP.Message(26)
                                End If
                            Else
                                Obj_Res_SYP.Message(26)
                            End If
                        Else
                            Obj_Res_SYP.Message(867)
                        End If
                    Else
                        Obj_Res_SYP.Message(885)
                    End If
                Else
                    Obj_Res_SYP.Message(925)
                End If
            Else
                Obj_Res_SYP.Message(884)
            End If

        End If
        ' Disposes whichever query result ds last held.
        ds.Dispose()

    End Function

    ''' <summary>
    ''' Manual add for returns: the box is cleared only when the row was accepted.
    ''' </summary>
    Private Sub CmdPlus_Click(sender As System.Object, e As System.EventArgs) Handles CmdPlus.Click
        If AjoutLigneRetour() = True Then TxtRetour0.Text = ""
        TxtRetour0.Select()
    End Sub

    ''' <summary>
    ''' Cancels the pending returns and keeps only the header row.
    ''' </summary>
    Private Sub CmdVA3_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles CmdVA3.Click
        C1FGRetours.Rows.Count = 1
        TxtRetour0.Text = ""
        TxtRetour0.Select()
    End Sub

    ''' <summary>
    ''' Posts every pending return row by row. A posted row is removed from the grid, so i stays put
    ''' and the next row slides into place. A row whose stock return fails stays in the grid,
    ''' message 893 names it, and i moves on. The loop ends when i reaches the row count.
    ''' </summary>
    Private Sub CmdVA2_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles CmdVA2.Click
        ' il y a eu validation des produits rapportés
        Dim etat As Short
        Dim i As Integer
        Dim qte As Single
        Dim ds As DataSet

        ' A code still in the box is added first; if it is refused, nothing is posted.
        If TxtRetour0.Text <> "" Then
            If AjoutLigneRetour() = True Then
                TxtRetour0.Text = ""
            Else
                Exit Sub
            End If
        End If

        If C1FGRetours.Rows.Count > 1 Then
            i = 1
            Do While i < C1FGRetours.Rows.Count
                ' Columns 1, 4, 5 and 6 go into shared variables, which the SQL below uses to find
                ' the loan line.
                vgIdPiece = CStr(C1FGRetours.Item(i, 1))
                vgIdElem = CStr(C1FGRetours.Item(i, 4))
                vgNumPret = CStr(C1FGRetours.Item(i, 5))
                vgNLPret = CShort(C1FGRetours.Item(i, 6))
                If C1FGRetours.Item(i, 0) <> "" Then
                    ' unique 
                    If RetourStockAdrBS(1, C1FGRetours.Item(i, 7), C1FGRetours.Item(i, 8)) Then
                        ExecuteSQL("update lignes_prets set qretour=qretour+1,etat=2,dr_pr_reel=" & FcDate(1, [Today]) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret)
                        ExecuteSQL("delete from adr_bs where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret & " and id_mag=" & FcStr(C1FGRetours.Item(i, 7)) & " and id_adr=" & FcStr(C1FGRetours.Item(i, 8)))
                        C1FGRetours.RemoveItem(i)
                    Else
                        Obj_Res_SYP.Message(893, C1FGRetours.Item(i, 0) & " - " & C1FGRetours.Item(i, 1))
                        i = i + 1
                    End If

                Else
                    ' piece
                    qte = C1FGRetours.Item(i, 9)
                    ' The quantity still out on the loan line decides the new state. Example:
                    ' qs_pr 10 and qretour 4 leave 6. Returning 6 sets etat 2 and deletes the
                    ' adr_bs row; returning 2 sets etat 1, raises qretour to 6 and lowers qte_sort
                    ' by 2.
                    OuvrirDataSet("select qs_pr-qretour from lignes_prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret, ds)
                    If qte = ds.Tables(0).Rows(0).Item(0) Then
                        ' entrée en stock de la totalité de la sortie
                        etat = 2
                    Else
                        etat = 1
                    End If
                    ds.Dispose()

                    If RetourStockAdrBS(qte, C1FGRetours.Item(i, 7), C1FGRetours.Item(i, 8)) Then
                        ExecuteSQL("update lignes_prets set qretour=qretour+" & FcNum(qte) & ",etat=" & etat & ",dr_pr_reel=" & FcDate(1, [Today]) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret)
                        If etat = 2 Then
                            ExecuteSQL("delete from adr_bs where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret & " and id_mag=" & FcStr(C1FGRetours.Item(i, 7)) & " and id_adr=" & FcStr(C1FGRetours.Item(i, 8)))
                        Else
                            ExecuteSQL("update adr_bs set qte_sort=qte_sort-" & FcNum(qte) & " where num_pr= " & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & vgNLPret & " and id_mag=" & FcStr(C1FGRetours.Item(i, 7)) & " and id_adr=" & FcStr(C1FGRetours.Item(i, 8)))
                        End If
                        C1FGRetours.RemoveItem(i)
                    Else
                        Obj_Res_SYP.Message(893, C1FGRetours.Item(i, 1))
                        i = i + 1
                    End If

                End If

                ' After each row, posted or not, the loan is marked etat 2 once none of its lines
                ' for this element has an etat other than 2.
                OuvrirDataSet("select nl_pr from lignes_prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and etat<>2", ds)
                If ds.Tables(0).Rows.Count = 0 Then
                    ExecuteSQL("update prets set etat=2 where num_pr=" & FcStr(vgNumPret))

                End If
                ds.Dispose()
            Loop

        Else
            Beep()
        End If

    End Sub

    ''' <summary>
    ''' With chkAjout2 checked, Enter adds the code at once and keeps focus in the box for the next
    ''' scan; otherwise focus moves to CmdPlus. The Enter key is swallowed either way.
    ''' </summary>
    Private Sub TxtRetour0_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtRetour0.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then
            If chkAjout2.Checked Then
                If AjoutLigneRetour() = True Then TxtRetour0.Text = ""
                TxtRetour0.Select()
            Else
                CmdPlus.Select()
            End If
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' With chkAjout checked, Enter adds the code at once and keeps focus for the next scan;
    ''' otherwise focus moves to cmdAjout. The Enter key is swallowed either way.
    ''' </summary>
    Private Sub TxtSortie2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtSortie2.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then
            If chkAjout.Checked Then
                If AjoutLigneSortie() = True Then TxtSortie2.Text = ""
                TxtSortie2.Select()
            Else
                cmdAjout.Select()
            End If
            KeyAscii = 0
        End If
        e.KeyChar = Chr(KeyAscii)

        If KeyAscii = 0 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' While Enter adds rows directly, the manual add button is hidden.
    ''' </summary>
    Private Sub chkAjout_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAjout.CheckedChanged
        cmdAjout.Visible = Not chkAjout.Checked
    End Sub

    ''' <summary>
    ''' The same rule for the return tab: CmdPlus is shown only when chkAjout2 is unchecked.
    ''' </summary>
    Private Sub chkAjout2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAjout2.CheckedChanged
        CmdPlus.Visible = Not chkAjout2.Checked
    End Sub
End Class
