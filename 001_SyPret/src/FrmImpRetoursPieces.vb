' Lists imported piece returns from the retours table, joined to pieces for the name, in a
' C1FlexGrid and lets the user fix, complete, delete or post them back into stock against their
' loans. Prechargement must run first: it sets the captions, creates PbStyle (which TestLigne
' needs) and loads the grid through AffichePieces, which is also called to reload after every bulk
' change. One toolbar handler picks its action from the clicked button's index, and the checkbox
' column 0, toggled by click or double-click, chooses the rows that deletion and posting work on.
' Posting validates every checked row with TestLigne first, then runs RentrerPieceImpSurPret row
' by row, each in its own transaction, and deletes a retours row only after its posting commits.
' In the database a grid row is always found by id_piece (column 4) together with dh_retour
' (column 1).
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid
Imports VB = Microsoft.VisualBasic
Friend Class FrmImpRetoursPieces
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Red-on-yellow style that TestLigne puts on failing cells; it is created in Prechargement, so
	''' validation must not run before that method.
	''' </summary>
	Dim PbStyle As CellStyle

    Public Sub Prechargement()

        Me.Text = LireChaine(863)

        'affecte les libellés aux icones
        Obj_Res_SYP.InitToolStrip(TlbPlan, 7, New Short() {0, 2, 4, 6, 8, 10}, New Short() {13, 22, 79, 23, 18, 27}, New Short() {854, 17, 588, 18, 866, 22})

        'Définit les entêtes de colonnes
        C1FGPieces.Cols(1).Caption = LireChaine(230) 'Date
        C1FGPieces.Cols(2).Caption = LireChaine(40) 'Retour
        C1FGPieces.Cols(3).Caption = LireChaine(427) 'Emprunteur
        C1FGPieces.Cols(4).Caption = strTabVocab(11) 'Pièce
        C1FGPieces.Cols(5).Caption = LireChaine(29) 'Nom
        C1FGPieces.Cols(6).Caption = LireChaine(30) 'Code
        C1FGPieces.Cols(7).Caption = LireChaine(204) 'Qte
        C1FGPieces.Cols(8).Caption = LireChaine(670) 'Etat
        C1FGPieces.Cols(9).Caption = strTabVocab(2) 'Magasin
        C1FGPieces.Cols(10).Caption = strTabVocab(3) 'Adrhse
        C1FGPieces.Cols(11).Caption = LireChaine(394) 'Commentaire
        ' Hidden column 12 holds the piece type flag; the value 1 marks serial-tracked pieces (one
        ' serial number, quantity 1), and the edit, validation and posting code all branch on it.
        C1FGPieces.Cols(12).Visible = False
        Init_C1FG(C1FGPieces, 2)

        ' Registered in the grid's style collection so that the cell ranges in TestLigne can be
        ' given this style.
        PbStyle = C1FGPieces.Styles.Add("PbStyle", CStr(20))
        PbStyle.ForeColor = System.Drawing.Color.Red
        PbStyle.BackColor = System.Drawing.Color.LightYellow

        AffichePieces()

        ' A count of 1 means only the header row is left, so the query returned no returns.
        If C1FGPieces.Rows.Count = 1 Then
            Obj_Res_SYP.Message(403, "")
        End If

    End Sub

    Private Sub AffichePieces()
        Dim Dataset1 As DataSet

        ' The inner join keeps only returns whose piece exists; the oldest return date comes
        ' first.
        OuvrirDataSet("select retours.*,des_piece from retours,pieces where retours.id_piece=pieces.id_piece order by dh_retour asc", Dataset1)

        ' The short array maps grid columns 1 to 12 to dataset column indices in order, so grid
        ' column 5 takes dataset column 14 and hidden column 12 takes column 12; the char array
        ' gives one type code per grid column.
        RemplirC1FG_DS(C1FGPieces, Dataset1, 1, 1, 12, New Short() {1, 3, 4, 0, 14, 7, 5, 2, 10, 11, 13, 12}, New Char() {"H", "T", "T", "T", "T", "T", "N", "T", "T", "T", "T", "N"}, True)
        Dataset1.Dispose()

        ' Every reload resets all selection flags to unchecked, so checks made before a bulk
        ' action do not survive it.
        For i As Short = 1 To C1FGPieces.Rows.Count - 1
            C1FGPieces.Item(i, 0) = False
        Next

        C1FGPieces.AutoSizeCols()

    End Sub

    Private Sub FrmImpRetoursPieces_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Resize
        On Error Resume Next
        ' Stretches the grid to the right and bottom edges of the client area while keeping its
        ' top-left position.
        C1FGPieces.Width = Me.ClientSize.Width - C1FGPieces.Left
        C1FGPieces.Height = Me.ClientSize.Height - C1FGPieces.Top
    End Sub

    ''' <summary>
    ''' Reads the id_elem of the loan whose number is in column 2 of the current row. It returns
    ''' that value only when exactly one loan matches and returns an empty string otherwise. The
    ''' edit branch calls it just after writing the chosen loan number into column 2, so the
    ''' borrower follows the new loan.
    ''' </summary>
    Private Function RetrouveEmprunteur() As String

        Dim strSQL As String = "select id_elem from prets where num_pr="
        Dim dataset1 As DataSet

        OuvrirDataSet(strSQL & FcStr(C1FGPieces.Item(C1FGPieces.Row, 2)), dataset1)

        If dataset1.Tables(0).Rows.Count = 1 Then
            RetrouveEmprunteur = dataset1.Tables(0).Rows(0).Item(0)
        Else
            RetrouveEmprunteur = ""
        End If

        dataset1.Dispose()

    End Function

    Private Sub TlbPlan_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles _TlbPlan_Button9.Click, _
                    _TlbPlan_Button5.Click, _TlbPlan_Button3.Click, _TlbPlan_Button1.Click, _TlbPlan_Button7.Click, _TlbPlan_Button0.Click

        Dim ButtonClicked As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)

        ' Index 10 closes the form; the indices checked below are 2 (edit), 4 (fill missing store
        ' and address), 0 (import), 6 (delete) and 8 (post).
        If ButtonClicked.Owner.Items.IndexOf(ButtonClicked) = 10 Then
            Close()
            Exit Sub
        End If

        ' Editing needs a data row to be current; row 0 is the header.
        If ButtonClicked.Owner.Items.IndexOf(ButtonClicked) = 2 And C1FGPieces.Row > 0 Then

            vgIdPiece = C1FGPieces.Item(C1FGPieces.Row, 4)
            ' Type flag of the row, read once and used both to set up the dialog and to write the
            ' results back.
            Dim iETat As Short = C1FGPieces.Item(C1FGPieces.Row, 12)

            ' From here on, any runtime error jumps to RetourModifLivraison, which beeps and shows
            ' a message instead of raising.
            On Error GoTo RetourModifLivraison

            ' Global mode value, set before the dialog's PreChargement runs.
            vgTypeChoixG = 1
            Dim FEditionLigne As New FrmEditionLigne
            FEditionLigne.PreChargement()

            FEditionLigne.TxtRetour1.Text = vgIdPiece

            FEditionLigne.TxtRetour3.Text = C1FGPieces.Item(C1FGPieces.Row, 4)
            ' Pieces not tracked by serial: the serial and state controls are hidden and only the
            ' quantity can be edited.
            If iETat <> 1 Then
                FEditionLigne.TxtRetour2.Visible = False
                FEditionLigne.LblRetour2.Visible = False
                FEditionLigne.cmdRetour1.Visible = False
                FEditionLigne.CboEtats.Visible = False
                'Pb Tab Curseur disparait si champ invisible
                FEditionLigne.LblRetour5.Visible = False 'LblRemplacer

                FEditionLigne.TxtRetour4.Text = C1FGPieces.Item(C1FGPieces.Row, 7)
            Else
                ' Serial-tracked piece: the quantity is fixed at 1, and a serial number already
                ' present cannot be changed.
                FEditionLigne.TxtRetour2.Text = C1FGPieces.Item(C1FGPieces.Row, 6)

                FEditionLigne.TxtTaches4.Text = "1"
                FEditionLigne.TxtTaches4.Enabled = False

                If C1FGPieces.Item(C1FGPieces.Row, 6) <> "" Then
                    FEditionLigne.TxtRetour2.Enabled = False
                    FEditionLigne.cmdRetour1.Visible = False
                End If

                If C1FGPieces.Item(C1FGPieces.Row, 8) <> "" Then
                    FEditionLigne.CboEtats.Text = C1FGPieces.Item(C1FGPieces.Row, 8)
                End If

            End If
            FEditionLigne.TxtRetour5.Text = C1FGPieces.Item(C1FGPieces.Row, 3)

            FEditionLigne.TxtRetour6.Text = C1FGPieces.Item(C1FGPieces.Row, 9)
            FEditionLigne.TxtRetour7.Text = C1FGPieces.Item(C1FGPieces.Row, 10)
            FEditionLigne.TxtRetour8.Text = C1FGPieces.Item(C1FGPieces.Row, 11)

            ' With no loan number on the row, the loan combo shows a default label and stays
            ' editable, and strPret starts empty. Otherwise the existing loan is shown and locked.
            If C1FGPieces.Item(C1FGPieces.Row, 2) = "" Then
                FEditionLigne.C1CboRetour.Text = LireChaine(109)
                FEditionLigne.strPret = ""
            Else
                FEditionLigne.strPret = C1FGPieces.Item(C1FGPieces.Row, 2)
                FEditionLigne.C1CboRetour.Text = FEditionLigne.strPret
                FEditionLigne.C1CboRetour.Enabled = False
            End If


            FEditionLigne.ShowDialog()

            ' RetourValide is a shared flag that the dialog is expected to set; nothing is written
            ' back unless it is true.
            If RetourValide Then

                ' Serial rows always go back with quantity 1, whatever the dialog shows.
                If iETat = 1 Then
                    C1FGPieces.Item(C1FGPieces.Row, 6) = FEditionLigne.TxtRetour2.Text
                    C1FGPieces.Item(C1FGPieces.Row, 7) = "1"
                Else
                    C1FGPieces.Item(C1FGPieces.Row, 7) = FEditionLigne.TxtRetour4.Text
                End If

                C1FGPieces.Item(C1FGPieces.Row, 9) = FEditionLigne.TxtRetour6.Text
                C1FGPieces.Item(C1FGPieces.Row, 10) = FEditionLigne.TxtRetour7.Text

                ' With no loan chosen, the borrower typed in the dialog is kept. With a loan, the
                ' loan number must be written to column 2 before RetrouveEmprunteur runs, because
                ' that function reads it from there.
                If FEditionLigne.strPret = "" Then
                    C1FGPieces.Item(C1FGPieces.Row, 2) = ""
                    C1FGPieces.Item(C1FGPieces.Row, 3) = FEditionLigne.TxtRetour5.Text
                Else
                    C1FGPieces.Item(C1FGPieces.Row, 2) = FEditionLigne.strPret
                    C1FGPieces.Item(C1FGPieces.Row, 3) = RetrouveEmprunteur()
                End If

                C1FGPieces.Item(C1FGPieces.Row, 11) = FEditionLigne.TxtRetour8.Text
                ' Selected index 0 or 1, or -1 when nothing is selected, saves an empty state;
                ' only a later entry is stored as text.
                If FEditionLigne.CboEtats.SelectedIndex <= 1 Then
                    C1FGPieces.Item(C1FGPieces.Row, 8) = ""
                Else
                    C1FGPieces.Item(C1FGPieces.Row, 8) = FEditionLigne.CboEtats.Text
                End If


                ' Columns 4 and 1 are never changed by the dialog, so the key of the update still
                ' matches the original retours row while all editable fields are rewritten.
                ExecuteSQL("update retours set commentaire=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 11)) & _
                        ",numserie=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 6)) & _
                        ",qte_sort=" & FcNum(C1FGPieces.Item(C1FGPieces.Row, 7)) & _
                        ",idmag=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 9)) & _
                        ",idadr=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 10)) & _
                        ",idpr=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 2)) & _
                        ",element=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 3)) & _
                        ",id_etat=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 8)) & _
                        " where id_piece=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 4)) & _
                        " and dh_retour=" & FcDate(2, C1FGPieces.Item(C1FGPieces.Row, 1)))

                C1FGPieces.AutoSizeCols()
            End If

            FEditionLigne.Dispose()
            FEditionLigne.Dispose()

        ElseIf ButtonClicked.Owner.Items.IndexOf(ButtonClicked) = 4 Then  'Re Entrée massive des pièces dont les prets ont été importés

            ' Fills in store and address only for rows missing either one; when one of them is
            ' empty, both are overwritten.
            If C1FGPieces.Rows.Count > 1 Then

                If Obj_Res_SYP.Dialogue(585, 586, "", "", "", "") Then

                    Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                    For i As Short = 1 To C1FGPieces.Rows.Count - 1

                        If C1FGPieces.Item(i, 9) = "" Or C1FGPieces.Item(i, 10) = "" Then

                            Dim Dataset1 As DataSet

                            ' Serial rows with a borrower take the current location of their
                            ' unique item, found by piece and serial. Other pieces take the
                            ' piece's default store and address. Serial rows without a borrower
                            ' are left unchanged.
                            If C1FGPieces.Item(i, 12) = 1 Then

                                If C1FGPieces.Item(i, 3) <> "" Then

                                    'retrouve mag,adresse d'origine
                                    OuvrirDataSet("select id_mag,id_adr from uniques where id_piece=" & FcStr(C1FGPieces.Item(i, 4)) & " and num_serie=" & FcStr(C1FGPieces.Item(i, 6)), Dataset1)

                                    ' A null store in the looked-up row leaves both the grid row
                                    ' and the database unchanged.
                                    If Not IsDBNull(Dataset1.Tables(0).Rows(0).Item(0)) Then
                                        C1FGPieces.Item(i, 9) = Dataset1.Tables(0).Rows(0).Item(0)
                                        C1FGPieces.Item(i, 10) = Dataset1.Tables(0).Rows(0).Item(1)

                                        'Record des nouvelles valeurs
                                        ExecuteSQL("update retours set idmag=" & FcStr(Dataset1.Tables(0).Rows(0).Item(0)) & ",idadr=" & _
                                           FcStr(Dataset1.Tables(0).Rows(0).Item(1)) & " where id_piece=" & FcStr(C1FGPieces.Item(i, 4)) & _
                                            " and dh_retour=" & FcDate(2, C1FGPieces.Item(i, 1)))
                                    End If
                                End If

                            Else

                                'retrouve mag,adresse d'origine
                                OuvrirDataSet("select defmag,defadr from pieces where id_piece=" & FcStr(C1FGPieces.Item(i, 4)), Dataset1)

                                If Not IsDBNull(Dataset1.Tables(0).Rows(0).Item(0)) Then
                                    C1FGPieces.Item(i, 9) = Dataset1.Tables(0).Rows(0).Item(0)
                                    C1FGPieces.Item(i, 10) = Dataset1.Tables(0).Rows(0).Item(1)

                                    ExecuteSQL("update retours set idmag=" & FcStr(Dataset1.Tables(0).Rows(0).Item(0)) & ",idadr=" & _
                                               FcStr(Dataset1.Tables(0).Rows(0).Item(1)) & " where id_piece=" & FcStr(C1FGPieces.Item(i, 4)) & _
                                                " and dh_retour=" & FcDate(2, C1FGPieces.Item(i, 1)))

                                End If

                            End If

                            Dataset1.Dispose()

                        End If

                    Next

                    C1FGPieces.AutoSizeCols()
                    Me.Cursor = System.Windows.Forms.Cursors.Default

                End If

            End If


        ElseIf ButtonClicked.Owner.Items.IndexOf(ButtonClicked) = 0 Then

            ' Global mode value read by the import dialog; the grid is reloaded only when the
            ' import reports success.
            vgTypeImport = 1
            Dim F As New FrmLireImportFichier

            F.ShowDialog()

            If RetourValide Then
                AffichePieces()
            End If

            ' Leaving here keeps control from falling into the error-handler label at the end.
            Exit Sub

        Else

            ' Counts the checked rows; deletion and posting both need at least one.
            Dim iNbSel As Short = 0
            Dim i As Short
            Dim bOk As Boolean

            For i = 1 To C1FGPieces.Rows.Count - 1
                If C1FGPieces.Item(i, 0) = True Then
                    iNbSel = iNbSel + 1
                End If
            Next

            If iNbSel > 0 Then

                If ButtonClicked.Owner.Items.IndexOf(ButtonClicked) = 6 Then

                    If Obj_Res_SYP.Dialogue(23, 772, "", "", "", "") Then

                        i = 1
                        If iNbSel > 0 Then
                            ' The scan stops once every checked row has been handled or the last
                            ' row has been passed.
                            While iNbSel > 0 And Not i = C1FGPieces.Rows.Count
                                If C1FGPieces.Item(i, 0) = True Then
                                    ExecuteSQL("delete from retours where id_piece=" & FcStr(C1FGPieces.Item(i, 4)) & _
                                               " and dh_retour=" & FcDate(2, C1FGPieces.Item(i, 1)))
                                    iNbSel = iNbSel - 1
                                End If
                                i = i + 1
                            End While
                            ' Reloads from the database instead of removing the deleted rows from
                            ' the grid one by one.
                            AffichePieces()
                        Else
                            ExecuteSQL("delete from retours where id_piece=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 4)) & _
                                       " and dh_retour=" & FcDate(2, C1FGPieces.Item(C1FGPieces.Row, 1)))
                            C1FGPieces.RemoveItem(C1FGPieces.Row)
                        End If

                    End If

                ElseIf ButtonClicked.Owner.Items.IndexOf(ButtonClicked) = 8 Then

                    If Obj_Res_SYP.Dialogue(864, 501, "", "", "", "") Then

                        bOk = True
                        i = 1
                        ' Every checked row is tested, with no stop at the first failure, so that
                        ' all problem cells are highlighted at once.
                        While Not i = C1FGPieces.Rows.Count
                            If C1FGPieces.Item(i, 0) = True Then
                                If Not TestLigne(i) Then
                                    bOk = False
                                End If
                            End If
                            i = i + 1
                        End While

                        ' Posting starts only if every checked row passed. Each row then posts in
                        ' its own transaction, and a row whose posting rolled back keeps its
                        ' retours record.
                        If bOk Then
                            i = 1
                            While iNbSel > 0 And Not i = C1FGPieces.Rows.Count
                                If C1FGPieces.Item(i, 0) = True Then
                                    If RentrerPieceImpSurPret(i) Then
                                        ExecuteSQL("delete from retours where id_piece=" & FcStr(C1FGPieces.Item(i, 4)) & _
                                                   " and dh_retour=" & FcDate(2, C1FGPieces.Item(i, 1)))
                                    End If
                                    ' The counter drops for every checked row visited, whether or
                                    ' not its posting succeeded, so the loop still ends after the
                                    ' last checked row.
                                    iNbSel = iNbSel - 1
                                End If
                                i = i + 1
                            End While
                            AffichePieces()
                        Else
                            ' At least one checked row failed validation; its cells stay
                            ' highlighted and nothing is posted.
                            Beep()
                            Obj_Res_SYP.Message(11, "")
                        End If

                    End If

                End If

            Else
                ' No row is checked.
                Obj_Res_SYP.Message(768, "")
            End If

        End If

        ' Normal exit, so that the error handler below runs only when an error jumps to it.
        Exit Sub

' Reached only by jumps from the edit branch.
RetourModifLivraison:
        Beep()
        Obj_Res_SYP.Message(26, "")


    End Sub

    ''' <summary>
    ''' Checks one grid row before posting, returns False at the first rule it breaks and paints the
    ''' cells concerned with PbStyle. Some rules query lignes_prets to confirm the loan still has
    ''' enough open quantity.
    ''' </summary>
    Private Function TestLigne(ByVal iLigne As Short) As Boolean
        'Controle de validité d'une ligne
        Dim DSet As DataSet
        Dim cr As CellRange
        Dim strc As String
        Dim sng As Single

        ' Restyles columns 1 to 11 of the row before any check runs; a failing check then paints
        ' its own cells over that style.
        cr = C1FGPieces.GetCellRange(iLigne, 1, iLigne, 11)
        cr.Style = C1FGPieces.Styles(CellStyleEnum.FirstCustomStyle)

        strc = C1FGPieces.Item(iLigne, 4)
        ' Quantity of the return; zero or less fails straight away.
        sng = C1FGPieces.Item(iLigne, 7)

        TestLigne = True

        If sng <= 0 Then
            cr = C1FGPieces.GetCellRange(iLigne, 7)
            cr.Style = PbStyle
            TestLigne = False
        ElseIf sng > 1 And C1FGPieces.Item(iLigne, 12) = 1 Then
            cr = C1FGPieces.GetCellRange(iLigne, 6, iLigne, 7)
            cr.Style = PbStyle
            TestLigne = False
        ElseIf DateDiff(DateInterval.Hour, C1FGPieces.Item(iLigne, 1), Now) < 0 Then 'pas de retour dans le futur
            cr = C1FGPieces.GetCellRange(iLigne, 1)
            cr.Style = PbStyle
            TestLigne = False
        ElseIf C1FGPieces.Item(iLigne, 2) = "" Or C1FGPieces.Item(iLigne, 3) = "" Then
            cr = C1FGPieces.GetCellRange(iLigne, 2, iLigne, 3)
            cr.Style = PbStyle
            TestLigne = False
        ElseIf Trim(C1FGPieces.Item(iLigne, 9)) = "" Or Trim(C1FGPieces.Item(iLigne, 10)) = "" Then
            cr = C1FGPieces.GetCellRange(iLigne, 9, iLigne, 10)
            cr.Style = PbStyle
            TestLigne = False
        ElseIf C1FGPieces.Item(iLigne, 12) = 1 Then 'Piece Struct
            If sng > 1 Or C1FGPieces.Item(iLigne, 6) = "" Then 'Piece Struct avec N° Serie
                If sng > 1 Then
                    cr = C1FGPieces.GetCellRange(iLigne, 7)
                Else
                    cr = C1FGPieces.GetCellRange(iLigne, 6)
                End If
                cr.Style = PbStyle
                TestLigne = False
            Else
                ' The serial must be on an open line (etat 1 or less) of the same loan for this
                ' piece; if no such line exists, the whole row is highlighted.
                OuvrirDataSet("select num_pr from lignes_prets where num_pr=" & FcStr(C1FGPieces.Item(iLigne, 2)) & " and id_piece=" & FcStr(strc) & " and numserie=" & FcStr(C1FGPieces.Item(iLigne, 6)) & " and etat <=1", DSet)
                If DSet.Tables(0).Rows.Count = 0 Then
                    cr = C1FGPieces.GetCellRange(iLigne, 1, iLigne, 11)
                    cr.Style = PbStyle
                    TestLigne = False
                End If
                DSet.Dispose()
            End If
        Else
            ' Adds up the quantity still out (issued minus returned) over all open lines of this
            ' piece on the loan. No matching lines give a null sum and fail; outstanding 3 against
            ' a return of 5 also fails.
            OuvrirDataSet("select sum(qs_pr-qretour) from lignes_prets where num_pr= " & FcStr(C1FGPieces.Item(iLigne, 2)) & " and id_piece=" & FcStr(strc) & " and etat <=1", DSet)
            If DSet.Tables(0).Rows.Count = 0 OrElse IsDBNull(DSet.Tables(0).Rows(0).Item(0)) Then
                cr = C1FGPieces.GetCellRange(iLigne, 1, iLigne, 11)
                cr.Style = PbStyle
                TestLigne = False
            ElseIf DSet.Tables(0).Rows(0).Item(0) < sng Then
                cr = C1FGPieces.GetCellRange(iLigne, 1, iLigne, 11)
                cr.Style = PbStyle
                TestLigne = False
            End If
            DSet.Dispose()
        End If

    End Function

    ''' <summary>
    ''' Posts one grid row back into stock inside one transaction and returns True only if every
    ''' statement ran before the commit. The returned quantity is spread over the open loan lines
    ''' and, within each line, over its adr_bs allocations, until it is used up. Any exception rolls
    ''' back all of this row's changes and returns False.
    ''' </summary>
    Private Function RentrerPieceImpSurPret(ByVal iLigne As Short) As Boolean

        Dim DataSet1, DataSet2, Dataset3 As DataSet
        Dim i, j As Integer
        Dim strIdUtil As String
        Dim sngRestRetour, sngQ1 As Single
        Dim ID_ET As String
        Dim iNlPr, iEtatLigne As Short
        Dim bEGal As Boolean

        ' Loan, borrower and piece go into shared globals that other code may read while this row
        ' is posted.
        vgNumPret = C1FGPieces.Item(iLigne, 2)
        vgIdElem = C1FGPieces.Item(iLigne, 3)
        vgIdPiece = C1FGPieces.Item(iLigne, 4)

        ' The state is already in SQL form; the serial branch below compares it with "null" to
        ' detect that no state was chosen.
        ID_ET = FcStr(C1FGPieces.Item(iLigne, 8))

        sngRestRetour = C1FGPieces.Item(iLigne, 7)

        ' Serial pieces match their loan line by serial number and close it with state 2; other
        ' pieces match all open lines of the piece and set state 1.
        If C1FGPieces.Item(iLigne, 12) = 1 Then 'Type structure
            strIdUtil = LireReferent(1, vgIdPiece, C1FGPieces.Item(iLigne, 6))

            OuvrirDataSet("select nl_pr from lignes_prets where num_pr=" & FcStr(vgNumPret) & _
                     " and id_piece=" & FcStr(vgIdPiece) & _
                     " and numserie=" & FcStr(C1FGPieces.Item(iLigne, 6)) & _
                     " and etat <=1", DataSet1)

            iEtatLigne = 2 'Etat de la ligne 

        Else

            strIdUtil = LireReferent(0, vgIdPiece, "")

            OuvrirDataSet("select nl_pr,qs_pr-qretour from lignes_prets where num_pr=" & FcStr(vgNumPret) & _
                 " and id_piece=" & FcStr(vgIdPiece) & " and etat <=1", DataSet1)

            iEtatLigne = 1

        End If


        ' The transaction starts after the loan lines are read, and the commit comes only after
        ' every line has been processed.
        vgTransaction = vgConnexion.BeginTransaction

        Try

            For i = 0 To DataSet1.Tables(0).Rows.Count - 1 'pour chaque ligne du pret CD de la piece

                iNlPr = DataSet1.Tables(0).Rows(i).Item(0)

                OuvrirDataSet("select qte_sort,id_mag,id_adr from adr_bs where num_pr=" & FcStr(vgNumPret) & _
                    " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & CStr(iNlPr), DataSet2)

                j = 0

                ' Greedy allocation: returning 5 against allocations of 3 and 4 takes 3 from the
                ' first (fully used, so it is deleted) and 2 from the second (lowered to 2). The
                ' remainder carries over to the next loan line, and the loop stops as soon as it
                ' reaches 0.
                While j < DataSet2.Tables(0).Rows.Count And sngRestRetour > 0

                    If sngRestRetour > DataSet2.Tables(0).Rows(j).Item(0) Then
                        sngQ1 = DataSet2.Tables(0).Rows(j).Item(0)
                        bEGal = True
                    Else
                        sngQ1 = sngRestRetour
                        If sngRestRetour = DataSet2.Tables(0).Rows(j).Item(0) Then
                            bEGal = True
                        Else
                            bEGal = False
                        End If
                    End If

                    sngRestRetour = sngRestRetour - sngQ1

                    'Maj stock du magasin
                    ExecuteSQL("update pieces set qt_pret=qt_pret-" & FcNum(sngQ1) & ",qt_dispo=qt_dispo+" & _
                           FcNum(sngQ1) & " where id_piece=" & FcStr(vgIdPiece))

                    ' The stock row at the target store and address from columns 9 and 10 is
                    ' increased if it exists and inserted otherwise.
                    OuvrirDataSet("select qte_stockee from stock where id_mag=" & FcStr(C1FGPieces.Item(iLigne, 9)) & _
                               " and id_adr=" & FcStr(C1FGPieces.Item(iLigne, 10)) & _
                               " and id_piece= " & FcStr(vgIdPiece), Dataset3)

                    If Dataset3.Tables(0).Rows.Count > 0 Then
                        'Maj stock 
                        ExecuteSQL("update stock set qte_stockee=qte_stockee+" & _
                                   FcNum(sngQ1) & " where id_mag=" & _
                                   FcStr(C1FGPieces.Item(iLigne, 9)) & _
                                   " and id_adr=" & FcStr(C1FGPieces.Item(iLigne, 10)) & _
                                   " and id_piece= " & FcStr(vgIdPiece))
                    Else
                        ExecuteSQL("insert into stock values(" & FcStr(vgIdPiece) & "," & FcStr(C1FGPieces.Item(iLigne, 9)) & "," & FcStr(C1FGPieces.Item(iLigne, 10)) & "," & FcNum(sngQ1) & ")")
                    End If
                    Dataset3.Dispose()


                    '''''''''''''''MVT de piece au magasin''''''''''''''
                    'Mvt pour chaque ligne de pret distincte
                    ExecuteSQL("insert into mvts_pieces values(" & _
                                FcStr(vgIdPiece) & "," & FcStr(LireChaine(865)) & _
                                "," & FcDate(2, Now) & "," & FcNum(sngQ1) & "," & _
                                 FcNum(sngQ1) & ",0," & FcStr(vgIdElem) & _
                                ",null," & CStr(iNlPr) & "," & FcStr(C1FGPieces.Item(iLigne, 9)) & "," & FcStr(C1FGPieces.Item(iLigne, 10)) & "," & _
                                strIdUtil & ",null," & _
                                FcStr(vgNumPret) & ",null,6,null," & FcStr(C1FGPieces.Item(iLigne, 6)) & ",null," & _
                                ID_ET & ",null," & FcStr(C1FGPieces.Item(iLigne, 11)) & "," & FcStr(vgId_Util) & ")")

                    ' Sets the loan line's state, state after return, actual return date from
                    ' column 1 and return comment, and adds the quantity used to qretour.
                    ExecuteSQL("update lignes_prets set etat=" & CStr(iEtatLigne) & ",id_etat_apr=" & ID_ET & _
                           ",dr_pr_reel=" & FcDate(1, C1FGPieces.Item(iLigne, 1)) & ",comret=" & FcStr(C1FGPieces.Item(iLigne, 11)) & _
                           ",qretour=qretour+" & FcNum(sngQ1) & _
                           " where num_pr= " & FcStr(vgNumPret) & _
                           " and id_elem=" & FcStr(vgIdElem) & _
                           " and nl_pr=" & iNlPr)

                    ' The allocation is matched on its own store and address from DataSet2, not on
                    ' the target location. It is deleted when fully used and lowered otherwise.
                    If bEGal Then
                        ExecuteSQL("delete from adr_bs where num_pr= " & FcStr(vgNumPret) & _
                          " and id_elem=" & FcStr(vgIdElem) & _
                           " and nl_pr=" & CStr(iNlPr) & " and id_mag=" & FcStr(DataSet2.Tables(0).Rows(j).Item(1)) & _
                           " and id_adr=" & FcStr(DataSet2.Tables(0).Rows(j).Item(2)))
                    Else
                        ExecuteSQL("update adr_bs set qte_sort=qte_sort-" & FcNum(sngQ1) & _
                            " where num_pr=" & FcStr(vgNumPret) & _
                           " and id_elem=" & FcStr(vgIdElem) & _
                           " and nl_pr=" & CStr(iNlPr) & " and id_mag=" & FcStr(DataSet2.Tables(0).Rows(j).Item(1)) & _
                           " and id_adr=" & FcStr(DataSet2.Tables(0).Rows(j).Item(2)))
                    End If

                    'Pour les pieces struct
                    If C1FGPieces.Item(iLigne, 12) = 1 Then
                        ' A serial item is marked as in stock at the target location; etatutil is
                        ' 1 when no state was chosen and otherwise comes from LireUtile for that
                        ' state.
                        Dim iEtatU As Short

                        If ID_ET = "null" Then
                            iEtatU = 1
                        Else
                            iEtatU = LireUtile(ID_ET)
                        End If

                        ExecuteSQL("update uniques set etat_u=0,id_mag=" & FcStr(C1FGPieces.Item(iLigne, 9)) & _
                            ",id_adr=" & _
                            FcStr(C1FGPieces.Item(iLigne, 10)) & ",id_etat= " & _
                           ID_ET & ",etatutil=" & iEtatU & " where id_piece= " & FcStr(vgIdPiece) & " and num_serie=" & _
                           FcStr(C1FGPieces.Item(iLigne, 6)))
                    End If

                    j = j + 1

                End While

                DataSet2.Dispose()

            Next

            vgTransaction.Commit()
            RentrerPieceImpSurPret = True

        Catch
            ' A failure in any statement undoes every stock, movement and loan change made for
            ' this row.
            vgTransaction.Rollback()
            RentrerPieceImpSurPret = False
        End Try

        DataSet1.Dispose()

    End Function

    ''' <summary>
    ''' Clicking a column-0 cell toggles that row; clicking the column-0 header inverts every row,
    ''' so checked rows become unchecked rather than all rows being selected.
    ''' </summary>
    Private Sub C1FGPieces_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.Click

        If C1FGPieces.Col = 0 And C1FGPieces.Row > 0 Then
            C1FGPieces.Item(C1FGPieces.Row, 0) = Not C1FGPieces.Item(C1FGPieces.Row, 0)

        ElseIf C1FGPieces.Col = 0 And C1FGPieces.Row = 0 Then
            For i As Short = 1 To C1FGPieces.Rows.Count - 1
                C1FGPieces.Item(i, 0) = Not C1FGPieces.Item(i, 0)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Works from the cell under the mouse (MouseCol and MouseRow), but the single-row toggle
    ''' applies to the current Row.
    ''' </summary>
    Private Sub C1FGPieces_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.DoubleClick
        'change l'indicateur "à traiter" d'une ou de toutes les lignes avec un dbClic
        If C1FGPieces.MouseCol = 0 Then
            If C1FGPieces.MouseRow = 0 Then
                For i As Short = 1 To C1FGPieces.Rows.Count - 1
                    C1FGPieces.Item(i, 0) = Not C1FGPieces.Item(i, 0)
                Next
            Else
                C1FGPieces.Item(C1FGPieces.Row, 0) = Not C1FGPieces.Item(C1FGPieces.Row, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A right-click over a data row puts the piece id, the grid and the form title into globals
    ''' and attaches the shared piece context menu; the current row is used, not the row under the
    ''' pointer.
    ''' </summary>
    Private Sub C1FGPieces_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseDown

        If e.Button = System.Windows.Forms.MouseButtons.Right And C1FGPieces.Row > 0 Then
            vgIdPiece_Info = C1FGPieces.Item(C1FGPieces.Row, 4)
            vgC1FGPrGrid = C1FGPieces
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If

    End Sub
End Class
