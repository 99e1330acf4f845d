' Lets the user view, create, edit and delete the uniques rows of one piece (vgIdPiece) in the
' C1FGPieces grid, where each grid row mirrors one uniques row identified by num_serie in column
' 0. On load it reads the piece's defaults into four fields, then either fills vgQteUniques blank
' rows with those defaults (vgActionUniques = 0) or lists the stored rows through AfficheListeNS.
' TlbFonctions opens FrmEditionLigne to insert or update a row and then copies the dialog values
' back into the grid cells. TlbPieces removes a unique together with its stock quantity inside a
' transaction, reloads after a scan, or closes the form. While BoolVerrou is 1, closing requires
' F_ControleUniques to find serial, id_mag and id_adr filled on every row and a row count equal to
' vgQteUniques, and mouse-down plus mouse-up together copy one cell along its column into rows
' that still have no serial.
Imports C1.Win.C1FlexGrid

Friend Class FrmGestionUniques
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by C1FGPieces_MouseDown when the press lands on any column but 0, and cleared by
    ''' C1FGPieces_MouseUp; ColEtire and RowEtire hold the source cell of that drag-fill.
    ''' </summary>
    Private EtireVSF As Boolean
    Private ColEtire As Short, RowEtire As Short
    ''' <summary>
    ''' Used as a 1/0 flag that CmdVerrou_Click toggles and Load sets to 1; while it is 1 the quit
    ''' button only closes the form once F_ControleUniques passes.
    ''' </summary>
    Private BoolVerrou As Short
    ''' <summary>
    ''' Defaults read on load from the pieces row (id_freq, idinterv, prix, coutpret); they pre-fill
    ''' blank grid rows and the FrmEditionLigne fields of a new unique, a DBNull giving an empty
    ''' string or 0.
    ''' </summary>
    Private strFreqPiece As String
    Private strReferentPiece As String
    ''' <summary>
    ''' Price and rental rate defaults; the creation dialogs put them in TxtPU5 and TxtPU6, which
    ''' are written to prixha and coutpret.
    ''' </summary>
    Private sngPrixPiece As Single
    Private sngTarifLocPiece As Single

    ''' <summary>
    ''' One tooltip whose text C1FGPieces_SelChange replaces on every selection change.
    ''' </summary>
    Private objToolTip As New ToolTip

    ''' <summary>
    ''' Flips BoolVerrou between 1 and 0 and redraws CmdVerrou with the matching button code, 100
    ''' going with the value 1 and 101 with 0.
    ''' </summary>
    Private Sub CmdVerrou_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVerrou.Click
        Dim shBouton As Short

        If BoolVerrou = 1 Then
            BoolVerrou = 0
            shBouton = 101
        Else
            BoolVerrou = 1
            shBouton = 100
        End If
        Obj_Res_SYP.InitBouton(CmdVerrou, shBouton, Nothing, 0)

    End Sub

    ''' <summary>
    ''' Runs once when the form loads: captions and toolbars, piece defaults, then the grid
    ''' contents; Redraw stays off from the caption setup to the end so the grid paints only once.
    ''' </summary>
    Private Sub FrmGestionUniques_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim iColPiece As Integer
        Dim tablo As DataSet
        '*******************Initialisation des controles***************
        'Initialisation de l'aspect visuel de la grille piece
        'Appel de la procedure generale
        'Cette sub recupere les libelles utiles des colonnes
        Text = LireChaine(604)
        ' &H64S is 100, the code CmdVerrou_Click uses when it sets BoolVerrou to 1, so the button
        ' and the flag start out in step.
        Obj_Res_SYP.InitBouton(CmdVerrou, &H64S, Nothing, 0)
        BoolVerrou = 1
        ' The label shows LireChaine(612) followed by the expected count vgQteUniques; the stock
        ' removal in TlbPieces_ButtonClick rewrites it the same way after decrementing.
        LblStock.Text = LireChaine(612) & vgQteUniques
        LblId.Text = vgIdPiece
        ' The first array lists positions 0, 2 and 4, the same positions the two toolbar click
        ' handlers below switch on.
        Obj_Res_SYP.InitToolStrip(TlbPieces, 3, New Short() {0, 2, 4}, New Short() {60, 9, 27}, New Short() {469, 695, 22})
        Obj_Res_SYP.InitToolStrip(TlbFonctions, 3, New Short() {0, 2, 4}, New Short() {38, 39, 40}, New Short() {212, 213, 214})
        C1FGPieces.Redraw = False
        ' Column layout used throughout: 0 num_serie, 1 configuration, 2 id_mag, 3 id_adr, 4
        ' id_etat text, 5 state text, 6 an extra field, 7 idinterv, 8 dateacq, 9 datcq, 10
        ' id_freq, 11 dprochverif, 12 id_tiers, 13 remunique, 14 the rental check box, 15 its
        ' return date.
        C1FGPieces.Cols(0).Caption = strTabVocab(12)
        C1FGPieces.Cols(1).Caption = strTabVocab(13)
        C1FGPieces.Cols(2).Caption = strTabVocab(2)
        C1FGPieces.Cols(3).Caption = strTabVocab(3)
        C1FGPieces.Cols(4).Caption = LireChaine(33) 'Etat
        C1FGPieces.Cols(5).Caption = LireChaine(226) '"Garantie"
        C1FGPieces.Cols(6).Caption = LireChaine(398) 'Interv
        C1FGPieces.Cols(7).Caption = LireChaine(511) 'DateCQ
        C1FGPieces.Cols(8).Caption = LireChaine(681) 'Coût
        C1FGPieces.Cols(9).Caption = LireChaine(876) '"Date Cout", etc. comme dans Arti et pièce commandée
        C1FGPieces.Cols(10).Caption = LireChaine(172)
        C1FGPieces.Cols(11).Caption = LireChaine(877) '"Prochaine verif.", "Tiers de verif."
        C1FGPieces.Cols(12).Caption = LireChaine(105) 'Remarque
        C1FGPieces.Cols(13).Caption = LireChaine(31) 'En loc.
        C1FGPieces.Cols(14).Caption = LireChaine(12) 'Date de début
        C1FGPieces.Cols(15).Caption = LireChaine(14)
        Init_C1FG(C1FGPieces, 2)
        ' Reset before the query because, unlike the other three fields, it is only assigned when
        ' id_freq is not null.
        strFreqPiece = ""
        ' Expects the piece row to exist, since Rows(0) is read with no count check; each of the
        ' four columns falls back to an empty string or 0 when DBNull.
        OuvrirDataSet("select id_freq,idinterv,prix,coutpret from pieces where id_piece=" & FcStr(vgIdPiece), tablo)
        If Not IsDBNull(tablo.Tables(0).Rows(0).Item(0)) Then
            strFreqPiece = tablo.Tables(0).Rows(0).Item(0)
        End If
        If Not IsDBNull(tablo.Tables(0).Rows(0).Item(1)) Then
            strReferentPiece = tablo.Tables(0).Rows(0).Item(1)
        Else
            strReferentPiece = ""
        End If
        If Not IsDBNull(tablo.Tables(0).Rows(0).Item(2)) Then
            sngPrixPiece = CSng(tablo.Tables(0).Rows(0).Item(2))
        Else
            sngPrixPiece = 0
        End If
        If Not IsDBNull(tablo.Tables(0).Rows(0).Item(3)) Then
            sngTarifLocPiece = CSng(tablo.Tables(0).Rows(0).Item(3))
        Else
            sngTarifLocPiece = 0
        End If
        tablo.Dispose()
        ' With vgActionUniques = 0 no stored rows are read; the grid gets one blank row per
        ' expected unique, e.g. vgQteUniques = 3 gives Rows.Count 4, the header plus rows 1 to 3.
        If vgActionUniques = 0 Then
            C1FGPieces.Rows.Count = vgQteUniques + 1
            For iColPiece = 1 To vgQteUniques
                ' iColPiece is the row index here; the empty serial in column 0 is what the edit
                ' handler and the drag-fill test to treat a row as not yet stored.
                C1FGPieces.Item(iColPiece, 0) = "" 'num de serie
                C1FGPieces.Item(iColPiece, 2) = vgIdMagasin
                C1FGPieces.Item(iColPiece, 3) = vgIdAdresse
                C1FGPieces.Item(iColPiece, 5) = vgStrEtatDispo
                C1FGPieces.Item(iColPiece, 7) = strReferentPiece
                C1FGPieces.Item(iColPiece, 10) = strFreqPiece 'Probleme 2B
            Next
            ' Hides items 0, 1 and 4 of TlbFonctions while the rows are only blanks, the scan
            ' button shows them again after reloading; item 2 stays visible, so a blank row can
            ' still be completed through the edit path.
            TlbFonctions.Items(0).Visible = False
            TlbFonctions.Items(1).Visible = False
            TlbFonctions.Items(4).Visible = False
        Else
            AfficheListeNS()
        End If
        ' Runs after the grid is filled: moving the form to the left edge and stretching it to the
        ' primary screen width raises Resize, which lays out the grid and toolbars again.
        Left = 0 'Procedure pour Voir large
        Width = Screen.PrimaryScreen.Bounds.Width
        C1FGPieces.Redraw = True
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from every uniques row of the piece ordered by num_serie, one grid row per
    ''' record, then marks rows by style. Called from Load and again after a scan, so it must cope
    ''' with a style that already exists and a grid that is already filled.
    ''' </summary>
    Private Sub AfficheListeNS()
        Dim tablo As DataSet, shLigne As Integer
        Dim StyleNonDispo As CellStyle
        Dim strEtat As String
        ' A separate style based on style 20, so rows that pass F_ControleUniques keep their own
        ' colours.
        StyleNonDispo = C1FGPieces.Styles("inutileStyle")
        ' Styles(name) gives Nothing on the first call, so the style is created from
        ' FirstCustomStyle; later calls reuse it, and the colours below are set again each time
        ' either way.
        If StyleNonDispo Is Nothing Then StyleNonDispo = C1FGPieces.Styles.Add("inutileStyle", C1FGPieces.Styles(CellStyleEnum.FirstCustomStyle)) 'cela peut servir à l'affichage des pièces exclues d'un inventaire
        StyleNonDispo.Name = "inutileStyle"
        StyleNonDispo.ForeColor = Color.Red
        StyleNonDispo.BackColor = Color.LightYellow
        OuvrirDataSet("select * from uniques where id_piece=" & FcStr(vgIdPiece) & " order by num_serie", tablo)
        ' Cutting Rows.Count back to 1 keeps only the fixed header row before the AddItem calls
        ' append.
        C1FGPieces.Rows.Count = 1
        If tablo.Tables(0).Rows.Count > 0 Then
            For shLigne = 0 To tablo.Tables(0).Rows.Count - 1
                ' Field 13 chooses the text of column 5: 0, 1, 2 and 3 map to the four global
                ' state strings, and new rows are inserted with 0, so they show vgStrEtatDispo.
                Select Case tablo.Tables(0).Rows(shLigne).Item(13)
                    Case 0 : strEtat = vgStrEtatDispo
                    Case 1 : strEtat = vgstrEtatEnPret
                    Case 2 : strEtat = vgstrEtatEnRepa
                    Case 3 : strEtat = vgstrEtatEnVerif
                End Select
                ' The tab-separated string fills columns 0 to 12 in order, but the select * field
                ' positions differ from column order, e.g. column 0 takes field 1, column 2 field
                ' 3 and column 4 field 2; dates go through AfficheDate.
                C1FGPieces.AddItem(tablo.Tables(0).Rows(shLigne).Item(1) & vbTab & tablo.Tables(0).Rows(shLigne).Item(5) & vbTab & tablo.Tables(0).Rows(shLigne).Item(3) & vbTab & tablo.Tables(0).Rows(shLigne).Item(4) & vbTab & tablo.Tables(0).Rows(shLigne).Item(2) & vbTab & strEtat & vbTab & tablo.Tables(0).Rows(shLigne).Item(8) & vbTab & tablo.Tables(0).Rows(shLigne).Item(20) & vbTab & AfficheDate(0, tablo.Tables(0).Rows(shLigne).Item(10)) & vbTab & AfficheDate(0, tablo.Tables(0).Rows(shLigne).Item(7)) & vbTab & tablo.Tables(0).Rows(shLigne).Item(16) & vbTab & AfficheDate(0, tablo.Tables(0).Rows(shLigne).Item(18)) & vbTab & tablo.Tables(0).Rows(shLigne).Item(15))

                ' Column 13 is set on its own through AfficheStr instead of being part of the
                ' AddItem string.
                C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 13) = AfficheStr(tablo.Tables(0).Rows(shLigne).Item(14))

                ' A field 6 (etatutil in the insert order) of 0 paints columns 0 to 13 red on
                ' light yellow; columns 14 and 15 keep their default look.
                If tablo.Tables(0).Rows(shLigne).Item(6) = 0 Then
                    Dim cr1 As CellRange = C1FGPieces.GetCellRange(C1FGPieces.Rows.Count - 1, 0, C1FGPieces.Rows.Count - 1, 13)
                    cr1.Style = StyleNonDispo
                End If


                ' Field 22 is the rental flag: 1 ticks column 14 and shows field 23 as the return
                ' date in column 15, any other value clears both.
                If tablo.Tables(0).Rows(shLigne).Item(22) = 1 Then  'Handle Nulls probleme
                    C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 14) = True
                    'la colonne 14 est la casse à cocher pour spécifier si l'unique est en location ou pas
                    C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 15) = AfficheDate(0, tablo.Tables(0).Rows(shLigne).Item(23))
                Else
                    C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 14) = False
                    C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 15) = ""
                End If
                ' Field 17 is verifactive: 0 blanks the date AddItem already put in column 11;
                ' otherwise a field 18 date before today paints columns 9 to 11 with Subtotal1,
                ' and any exception from these comparisons is swallowed.
                Try  'la colonne 11 est la case à cocher indiquant que l'unique est sous contrat de veérification
                    If tablo.Tables(0).Rows(shLigne).Item(17) = 0 Then
                        C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 11) = ""
                    Else
                        If tablo.Tables(0).Rows(shLigne).Item(18) < Today Then
                            'colorie les cellules en vert à partir de la 9ème colonne qui contiennent "sous verif" et "idem" et la date de prochaine verif
                            Dim cr2 As CellRange = C1FGPieces.GetCellRange(C1FGPieces.Rows.Count - 1, 9, C1FGPieces.Rows.Count - 1, 11)
                            cr2.Style = C1FGPieces.Styles(CellStyleEnum.Subtotal1)
                        End If
                    End If
                Catch x As Exception
                    ' Sinon laisse vide la case à cocher et ne colorie pas ( ne garde alors que la ligne en noire ) 
                End Try

            Next
        End If
        ' AutoSizeCols runs once after all rows are added, so widths fit the longest loaded value.
        tablo.Dispose()
        C1FGPieces.AutoSizeCols()
    End Sub

    ''' <summary>
    ''' Dispatches on the clicked item's position in its toolstrip: 0 creates a new unique, 2 edits
    ''' the selected row (or creates it if its serial is still empty), any other position deletes
    ''' the selected row. Once On Error is armed, a later failure jumps to Gestionerreurinsert.
    ''' </summary>
    Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click, _TlbFonctions_Button3.Click, _TlbFonctions_Button5.Click
        Dim ssql As String, ChctNS As String
        Dim shEtatUtil As Short, shEnLocation As Short, shVerifActive As Short, shLigne As Short
        Dim col1 As String, col2 As String, col3 As String, col4 As String, col5 As String, col9 As String
        Dim LgGrid As FrmEditionLigne
        Dim button As ToolStripItem = CType(eventSender, ToolStripItem)
        ' Set to 7 before any dialog opens, whichever button was pressed.
        vgTypeChoixG = 7
        Select Case CType(button.Owner, ToolStrip).Items.IndexOf(button)
            Case 0
                ' Dialog for a brand-new unique, pre-filled with the current id_mag and id_adr
                ' globals and the piece defaults; iGestionNS = 2 is also what the edit path uses
                ' for a row without serial.
                LgGrid = New FrmEditionLigne
                With LgGrid
                    .PreChargement()
                    .iGestionNS = 2
                    .TxtPU2.Text = vgIdMagasin
                    .TxtPU3.Text = vgIdAdresse
                    .TxtPU5.Text = sngPrixPiece
                    .TxtPU6.Text = sngTarifLocPiece
                    ' With vgGestVerif on, the check box starts ticked.
                    If vgGestVerif = True Then
                        'creation verif simult 1A
                        .chkVerif.Checked = True
                    End If
                    If strFreqPiece <> "" Then
                        .CboFreq.Text = strFreqPiece
                    End If
                    If strReferentPiece <> "" Then
                        .C1Cbo_Referent.Text = strReferentPiece
                    End If
                    .chkLoc.Checked = False
                    .ShowDialog()
                    ' RetourValide is read after ShowDialog returns; when it is false nothing is
                    ' written and the dialog is only disposed.
                    If RetourValide Then
                        ' Index 0 of CboFK0 means no value: id_etat is written as SQL null and
                        ' etatutil as 1; any other entry is quoted by FcStr, and that quoted text
                        ' is also what LireUtile receives.
                        If .CboFK0.SelectedIndex = 0 Then
                            col1 = "null" : shEtatUtil = 1
                        Else
                            col1 = FcStr(.CboFK0.Text) : shEtatUtil = LireUtile(col1)
                        End If
                        ' An empty TxtPU2 nulls id_mag and id_adr together, whatever TxtPU3 holds.
                        If .TxtPU2.Text = "" Then
                            col2 = "null" : col3 = "null"
                        Else
                            col2 = FcStr(.TxtPU2.Text) : col3 = FcStr(.TxtPU3.Text)
                        End If
                        ' Only SelectedIndex above 0 keeps the combo text, so index 0 and no
                        ' selection both write null.
                        If .C1Cbo_Referent.SelectedIndex > 0 Then
                            col9 = FcStr(.C1Cbo_Referent.Text)
                        Else
                            col9 = "null"
                        End If
                        ' Frequency, id_tiers and verifactive come from the dialog only when
                        ' vgGestVerif is on; otherwise they are forced to null and 0 and the
                        ' next-check text is blanked before it reaches FcDate.
                        If vgGestVerif = True Then
                            If .chkVerif.Checked = True Then
                                shVerifActive = 1
                            Else
                                shVerifActive = 0
                            End If
                            If .CboFreq.SelectedIndex = 0 Then
                                col4 = "null"
                            Else
                                col4 = FcStr(.CboFreq.Text)
                            End If
                            If .C1Cbo_Tiers.SelectedIndex > 0 Then
                                col5 = FcStr(.C1Cbo_Tiers.Text)
                            Else
                                col5 = "null"
                            End If
                        Else
                            .TxtPU8.Text = "" : col4 = "null" : col5 = "null" : shVerifActive = 0
                        End If
                        ' Without the rental tick the return-date box is emptied, so dretloca and
                        ' column 15 follow the tick rather than leftover text.
                        If .chkLoc.Checked Then
                            shEnLocation = 1
                        Else
                            shEnLocation = 0 : .TxtPU10.Text = ""
                        End If
                        On Error GoTo Gestionerreurinsert
                        ' Positional insert: the values follow the table's column order, matching
                        ' the names in the update further down (id_piece, num_serie, id_etat,
                        ' id_mag, id_adr, configuration, etatutil, datcq, and so on up to
                        ' enlocation and dretloca); adding or reordering table columns breaks it.
                        ' Field 13 goes in as 0, which AfficheListeNS shows as vgStrEtatDispo.
                        ExecuteSQL("insert into uniques values(" & _
                                FcStr(vgIdPiece) & "," & _
                                FcStr(.TxtPU0.Text) & "," & _
                                col1 & "," & _
                                col2 & "," & _
                                col3 & "," & _
                                FcStr(.TxtPU1.Text) & "," & _
                                shEtatUtil & "," & _
                                FcDate(1, .TxtPU7.Text) & _
                                ",null," & _
                                FcNum(.TxtPU6.Text) & "," & _
                                FcDate(1, .TxtPU4.Text) & "," & _
                                FcNum(.TxtPU5.Text) & "," & _
                                "null,0," & _
                                FcStr(.TxtPU9.Text) & "," & _
                                col5 & "," & _
                                col4 & "," & _
                                shVerifActive & "," & _
                                FcDate(1, .TxtPU8.Text) & "," & _
                                "0" & "," & col9 & "," & _
                                "0" & "," & shEnLocation & "," & _
                                FcDate(1, .TxtPU10.Text) & ",null)")
                        ' The null markers are turned back into display text, the combo text when
                        ' a value was chosen and an empty string otherwise, so the grid never
                        ' shows the word null.
                        If col1 = "null" Then
                            col1 = ""
                        Else
                            col1 = .CboFK0.Text
                        End If
                        If col4 = "null" Then
                            col4 = ""
                        Else
                            col4 = .CboFreq.Text
                        End If
                        If col5 = "null" Then
                            col5 = ""
                        Else
                            col5 = .C1Cbo_Tiers.Text
                        End If
                        If col9 = "null" Then
                            col9 = ""
                        Else
                            col9 = .C1Cbo_Referent.Text
                        End If
                        ' Built in the same column order as AfficheListeNS; column 5 shows
                        ' vgStrEtatDispo and column 6 stays empty, matching the null written for
                        ' that field.
                        C1FGPieces.AddItem(.TxtPU0.Text & vbTab & .TxtPU1.Text & vbTab & .TxtPU2.Text & vbTab & .TxtPU3.Text & vbTab & col1 & vbTab & vgStrEtatDispo & vbTab & vbTab & col9 & vbTab & .TxtPU4.Text & vbTab & .TxtPU7.Text & vbTab & col4 & vbTab & .TxtPU8.Text & vbTab & col5)
                        C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 13) = .TxtPU9.Text
                        If shEnLocation = 1 Then
                            C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 14) = True
                            ' CDate needs a parseable date in TxtPU10 whenever the rental tick is
                            ' set; a failure here jumps to Gestionerreurinsert after the insert
                            ' has already run.
                            C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 15) = AfficheDate(0, CDate(.TxtPU10.Text))
                        Else
                            C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 14) = False
                            C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 15) = ""
                        End If
                        ' Widths are recomputed after each added row.
                        C1FGPieces.AutoSizeCols()
                    End If
                    ' Disposed inside the With block on the normal path; the error label disposes
                    ' LgGrid itself.
                    .Dispose()
                End With

            Case Else
                ' Edit and delete need a selected data row; row 0 is the header, so pressing
                ' either with no data row selected only beeps.
                If C1FGPieces.Row > 0 Then
                    shLigne = CShort(C1FGPieces.Row)
                    ' Position 2 is edit; every other position that reaches here deletes.
                    If CType(button.Owner, ToolStrip).Items.IndexOf(button) = 2 Then
                        'modification d'une unique
                        If C1FGPieces.Item(shLigne, 0) <> "" Then
                            If OnPeutModifier(0) = False Then Exit Sub
                        End If
                        If shLigne > 0 Then
                            LgGrid = New FrmEditionLigne
                            Dim tabloExiste As DataSet
                            With LgGrid
                                .PreChargement()
                                ' An empty column 0 marks a blank row pre-filled by Load, so the
                                ' dialog opens in creation mode with the piece price and rental
                                ' rate.
                                If C1FGPieces.Item(shLigne, 0) = "" Then 'creation d'une unique 
                                    .iGestionNS = 2
                                    .chkVerif.Checked = False
                                    .TxtPU5.Text = sngPrixPiece
                                    .TxtPU6.Text = sngTarifLocPiece
                                    .chkLoc.Checked = False
                                Else 'modification d'une unique
                                    ' Modification mode: strNS keeps the original serial, and date
                                    ' columns are read with GetDataDisplay so the dialog receives
                                    ' the formatted text shown in the grid.
                                    .iGestionNS = 1 ' de modification
                                    .strNS = C1FGPieces.Item(shLigne, 0)
                                    .TxtPU0.Text = C1FGPieces.Item(shLigne, 0)
                                    .TxtPU1.Text = C1FGPieces.Item(shLigne, 1)
                                    If C1FGPieces.Item(shLigne, 4) <> "" Then
                                        .CboFK0.Text = C1FGPieces.Item(shLigne, 4)
                                    End If
                                    .TxtPU4.Text = C1FGPieces.GetDataDisplay(shLigne, 8)
                                    .TxtPU7.Text = C1FGPieces.GetDataDisplay(shLigne, 9)
                                    .TxtPU8.Text = C1FGPieces.GetDataDisplay(shLigne, 11)
                                    If C1FGPieces.Item(shLigne, 12) <> "" Then
                                        .C1Cbo_Tiers.Text = CStr(C1FGPieces.Item(shLigne, 12))
                                    End If
                                    ' ArticleEnVerif reads verifactive for C1FGPieces.Row, which
                                    ' equals shLigne at this point.
                                    .chkVerif.Checked = ArticleEnVerif()
                                    .TxtPU9.Text = CStr(C1FGPieces.Item(shLigne, 13))

                                    ' Rental rate and price come from the database because the
                                    ' grid does not hold them; a null leaves the box as it was.
                                    ChctNS = "select coutpret,prixha,etat_u from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGPieces.Item(shLigne, 0))
                                    OuvrirDataSet(ChctNS, tabloExiste)

                                    If Not IsDBNull(tabloExiste.Tables(0).Rows(0).Item(0)) Then
                                        .TxtPU6.Text = tabloExiste.Tables(0).Rows(0).Item(0)
                                    End If
                                    If Not IsDBNull(tabloExiste.Tables(0).Rows(0).Item(1)) Then
                                        .TxtPU5.Text = tabloExiste.Tables(0).Rows(0).Item(1)
                                    End If
                                    'On n'a plus le droit de changer le NS d'un Article pas connu 
                                    If tabloExiste.Tables(0).Rows(0).Item(2) <> 0 Then .TxtPU0.Enabled = False
                                    tabloExiste.Dispose()
                                End If
                                .TxtPU2.Text = C1FGPieces.Item(shLigne, 2)
                                .TxtPU3.Text = C1FGPieces.Item(shLigne, 3)
                                ' id_mag, id_adr, referent and frequency are copied from the grid
                                ' in both modes, so the defaults Load placed in blank rows reach
                                ' the dialog.
                                If C1FGPieces.Item(shLigne, 7) <> "" Then .C1Cbo_Referent.Text = C1FGPieces.Item(shLigne, 7)
                                'modif 35
                                If C1FGPieces.Item(shLigne, 10) <> "" Then
                                    .CboFreq.Text = CStr(C1FGPieces.Item(shLigne, 10))
                                End If
                                'creation verif simult 1A
                                .chkLoc.Checked = CBool(C1FGPieces.Item(shLigne, 14))
                                ' Column 14 is converted with CBool; blank rows from Load have
                                ' nothing there, which CBool turns into False.
                                .TxtPU10.Text = C1FGPieces.GetDataDisplay(shLigne, 15)
                                .ShowDialog()
                                ' Same conversion of dialog values into SQL fragments as the
                                ' creation branch above; both feed the same insert and must stay
                                ' identical.
                                If RetourValide Then
                                    If .CboFK0.SelectedIndex = 0 Then
                                        col1 = "null" : shEtatUtil = 1
                                    Else
                                        col1 = FcStr(.CboFK0.Text) : shEtatUtil = LireUtile(col1)
                                    End If
                                    If .TxtPU2.Text = "" Then
                                        col2 = "null" : col3 = "null"
                                    Else
                                        col2 = FcStr(.TxtPU2.Text) : col3 = FcStr(.TxtPU3.Text)
                                    End If
                                    If .C1Cbo_Referent.SelectedIndex > 0 Then
                                        col9 = FcStr(.C1Cbo_Referent.Text)
                                    Else
                                        col9 = "null"
                                    End If
                                    If vgGestVerif = True Then
                                        If .chkVerif.Checked = True Then
                                            shVerifActive = 1
                                        Else
                                            shVerifActive = 0
                                        End If
                                        If .CboFreq.SelectedIndex = 0 Then
                                            col4 = "null"
                                        Else
                                            col4 = FcStr(.CboFreq.Text)
                                        End If
                                        If .C1Cbo_Tiers.SelectedIndex > 0 Then
                                            col5 = FcStr(.C1Cbo_Tiers.Text)
                                        Else
                                            col5 = "null"
                                        End If
                                    Else
                                        .TxtPU8.Text = "" : col4 = "null" : col5 = "null" : shVerifActive = 0
                                    End If
                                    If .chkLoc.Checked Then
                                        shEnLocation = 1
                                    Else
                                        shEnLocation = 0 : .TxtPU10.Text = ""
                                    End If
                                    On Error GoTo Gestionerreurinsert

                                    ' The insert-or-update choice uses the serial still in the
                                    ' grid, and the update's where clause needs that old serial
                                    ' too, so the grid cells may only change after ExecuteSQL.
                                    If C1FGPieces.Item(shLigne, 0) = "" Then
                                        ExecuteSQL("insert into uniques values(" & _
                                        FcStr(vgIdPiece) & "," & _
                                        FcStr(.TxtPU0.Text) & "," & _
                                        col1 & "," & _
                                        col2 & "," & _
                                        col3 & "," & _
                                        FcStr(.TxtPU1.Text) & "," & _
                                        shEtatUtil & "," & _
                                        FcDate(1, .TxtPU7.Text) & _
                                        ",null," & _
                                        FcNum(.TxtPU6.Text) & "," & _
                                        FcDate(1, .TxtPU4.Text) & "," & _
                                        FcNum(.TxtPU5.Text) & "," & _
                                        "null,0," & _
                                        FcStr(.TxtPU9.Text) & "," & _
                                        col5 & "," & _
                                        col4 & "," & _
                                        shVerifActive & "," & _
                                        FcDate(1, .TxtPU8.Text) & "," & _
                                        "0" & "," & col9 & "," & _
                                        "0" & "," & shEnLocation & "," & _
                                        FcDate(1, .TxtPU10.Text) & ",null)")
                                    Else
                                        ' Rewrites every editable column, num_serie included, so a
                                        ' serial changed in the dialog is stored under the same
                                        ' piece.
                                        ExecuteSQL("update uniques set num_serie=" & FcStr(.TxtPU0.Text) & _
                                        ",id_etat=" & col1 & _
                                        ",id_mag=" & col2 & _
                                        ",id_adr=" & col3 & _
                                    ",configuration=" & FcStr(.TxtPU1.Text) & _
                                        ",etatutil=" & shEtatUtil & _
                                    ",datcq=" & FcDate(1, .TxtPU7.Text) & _
                                        ",coutpret=" & FcNum(.TxtPU6.Text) & _
                                    ",dateacq=" & FcDate(1, .TxtPU4.Text) & _
                                    ",prixha=" & FcNum(.TxtPU5.Text) & _
                                        ",remunique=" & FcStr(.TxtPU9.Text) & _
                                        ",id_tiers=" & col5 & _
                                        ",id_freq=" & col4 & _
                                        ",verifactive=" & shVerifActive & _
                                        ",dprochverif=" & FcDate(1, .TxtPU8.Text) & _
                                        ",idinterv=" & col9 & _
                                        ",enlocation=" & shEnLocation & _
                                        ",dretloca=" & FcDate(1, .TxtPU10.Text) & _
                                        " where id_piece=" & FcStr(vgIdPiece) & _
                                        " and num_serie=" & FcStr(C1FGPieces.Item(shLigne, 0)))
                                    End If

                                    If col1 = "null" Then
                                        col1 = ""
                                    Else
                                        col1 = .CboFK0.Text
                                    End If
                                    If col4 = "null" Then
                                        col4 = ""
                                    Else
                                        col4 = .CboFreq.Text
                                    End If
                                    If col5 = "null" Then
                                        col5 = ""
                                    Else
                                        col5 = .C1Cbo_Tiers.Text
                                    End If
                                    If col9 = "null" Then
                                        col9 = ""
                                    Else
                                        col9 = .C1Cbo_Referent.Text
                                    End If
                                    ' Writes the new values into the same row in place; columns 5
                                    ' and 6 keep what they had.
                                    C1FGPieces.Item(shLigne, 0) = .TxtPU0.Text
                                    C1FGPieces.Item(shLigne, 1) = .TxtPU1.Text
                                    C1FGPieces.Item(shLigne, 2) = .TxtPU2.Text
                                    C1FGPieces.Item(shLigne, 3) = .TxtPU3.Text
                                    C1FGPieces.Item(shLigne, 4) = col1
                                    C1FGPieces.Item(shLigne, 7) = col9
                                    C1FGPieces.Item(shLigne, 8) = .TxtPU4.Text
                                    C1FGPieces.Item(shLigne, 9) = .TxtPU7.Text
                                    C1FGPieces.Item(shLigne, 10) = col4

                                    ' The next-check date is shown only when verifactive is 1, as
                                    ' AfficheListeNS blanks column 11 for inactive rows.
                                    If shVerifActive = 1 Then
                                        C1FGPieces.Item(shLigne, 11) = .TxtPU8.Text
                                    Else
                                        C1FGPieces.Item(shLigne, 11) = ""
                                    End If

                                    C1FGPieces.Item(shLigne, 12) = col5
                                    C1FGPieces.Item(shLigne, 13) = .TxtPU9.Text
                                    If shEnLocation = 1 Then
                                        C1FGPieces.Item(shLigne, 14) = True
                                        C1FGPieces.Item(shLigne, 15) = AfficheDate(0, CDate(.TxtPU10.Text))
                                    Else
                                        C1FGPieces.Item(shLigne, 14) = False
                                        C1FGPieces.Item(shLigne, 15) = ""
                                    End If
                                    C1FGPieces.AutoSizeCols()
                                End If
                                .Dispose()
                            End With
                        End If
                    Else
                        'suppression d'une unique
                        If C1FGPieces.Item(shLigne, 0) <> "" Then
                            ' OnPeutModifier(1) refuses outright for a non-zero state, then
                            ' Dialogue(18, 584) asks for confirmation; only the uniques row is
                            ' deleted, stock and counts are left as they are, unlike the removal
                            ' in TlbPieces_ButtonClick.
                            If OnPeutModifier(1) Then
                                If Obj_Res_SYP.Dialogue(18, 584, "", "", "", "") = True Then
                                    ssql = "delete from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGPieces.Item(shLigne, 0))
                                    ExecuteSQL(ssql)
                                    ' vgQteUniques is not changed here, so F_ControleUniques will
                                    ' afterwards count one row fewer than expected.
                                    C1FGPieces.RemoveItem(shLigne)
                                End If
                            End If
                        End If
                    End If
                Else
                    Beep()
                End If
        End Select
        ' Reached only when nothing jumped to the label, including after a cancelled dialog or a
        ' beep.
        vgBoolCalcEcrPiece = True
        Exit Sub
' Error exit for any failure after On Error was armed: message 609, then the dialog is disposed,
' and vgBoolCalcEcrPiece stays unchanged.
Gestionerreurinsert:
        Obj_Res_SYP.Message(609, "")
        LgGrid.Dispose()
    End Sub

    ''' <summary>
    ''' True only when the uniques row for the selected row's serial exists and its verifactive is
    ''' neither DBNull nor 0; a missing row, DBNull or 0 all give False. It reads C1FGPieces.Row, so
    ''' the target row must be selected.
    ''' </summary>
    Private Function ArticleEnVerif() As Boolean
        Dim ssql As String
        Dim tablo As DataSet
        ssql = "select verifactive from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 0))
        OuvrirDataSet(ssql, tablo)
        If tablo.Tables(0).Rows.Count = 0 Then
            ArticleEnVerif = False
        Else
            If IsDBNull(tablo.Tables(0).Rows(0).Item(0)) Then
                ArticleEnVerif = False
            Else
                If tablo.Tables(0).Rows(0).Item(0) = 0 Then
                    ArticleEnVerif = False
                Else
                    ArticleEnVerif = True
                End If
            End If
        End If
        tablo.Dispose()
        Exit Function
    End Function

    ''' <summary>
    ''' RetourneEtat_U decides from the selected row's serial: 0 allows the change; any other result
    ''' asks through Dialogue(895, 896) when shAction is 0 (edit) and refuses silently for other
    ''' actions, such as 1 from the delete button and 2 from the stock removal.
    ''' </summary>
    Private Function OnPeutModifier(ByVal shAction As Short) As Boolean
        If RetourneEtat_U(vgIdPiece, C1FGPieces.Item(C1FGPieces.Row, 0)) <> 0 Then
            OnPeutModifier = If(shAction = 0, _
                   Obj_Res_SYP.Dialogue(895, 896, "", "", "", ""), False)
        Else
            OnPeutModifier = True
        End If
    End Function

    ''' <summary>
    ''' Checks every data row for a non-empty serial, id_mag and id_adr, painting columns 0 to 5 of
    ''' a failing row with Subtotal1 and resetting passing rows to FirstCustomStyle; message 610
    ''' appears once per failing row.
    ''' </summary>
    Private Function F_ControleUniques() As Boolean
        Dim iLigne As Short
        Dim cr As CellRange
        F_ControleUniques = True
        For iLigne = 1 To C1FGPieces.Rows.Count - 1
            cr = C1FGPieces.GetCellRange(iLigne, 0, iLigne, 5)
            If C1FGPieces.Item(iLigne, 0) = "" Or C1FGPieces.Item(iLigne, 2) = "" Or C1FGPieces.Item(iLigne, 3) = "" Then
                F_ControleUniques = False
                Obj_Res_SYP.Message(610, "")
                cr.Style = C1FGPieces.Styles(CellStyleEnum.Subtotal1)
            Else
                cr.Style = C1FGPieces.Styles(CellStyleEnum.FirstCustomStyle)
            End If
        Next
        ' Rows.Count includes the header, so 1 is subtracted: with vgQteUniques = 3, a grid of 4
        ' rows passes and one of 3 rows fails with message 611.
        If vgQteUniques <> C1FGPieces.Rows.Count - 1 Then
            Obj_Res_SYP.Message(611, "")
            F_ControleUniques = False
        End If
    End Function

    ''' <summary>
    ''' Position 0 removes the selected unique from stock, 2 runs the scan form and reloads, 4
    ''' closes the form, with checks while BoolVerrou is 1.
    ''' </summary>
    Private Sub TlbPieces_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbPieces_Button1.Click, _TlbPieces_Button2.Click, _TlbPieces_Button3.Click
        Dim sngQteStockep As Single
        Dim tablo As DataSet
        Dim button As ToolStripItem = CType(eventSender, ToolStripItem)
        Select Case CType(button.Owner, ToolStrip).Items.IndexOf(button)

            Case 0 'valider la suppression
                If C1FGPieces.Row > 0 Then
                    If C1FGPieces.Item(C1FGPieces.Row, 0) <> "" Then
                        If OnPeutModifier(2) Then
                            If Obj_Res_SYP.Dialogue(471, 474, "", "", "", "") = True Then
                                ' The stock row is looked up by piece plus the id_mag and id_adr
                                ' shown in columns 2 and 3; with no such row message 45 appears
                                ' and nothing changes.
                                OuvrirDataSet("select qte_stockee from stock where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 2)) & " and id_adr=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 3)), tablo)
                                If tablo.Tables(0).Rows.Count = 0 Then
                                    Obj_Res_SYP.Message(45, "")
                                Else
                                    sngQteStockep = tablo.Tables(0).Rows(0).Item(0)
                                    ' The transaction is committed only after all four writes; any
                                    ' exception inside the Try rolls it back and skips the count,
                                    ' label and grid updates.
                                    vgTransaction = vgConnexion.BeginTransaction
                                    Try
                                        ' A quantity of exactly 1 deletes the stock row instead of
                                        ' leaving it at 0; e.g. 3 becomes 2 through the update.
                                        If sngQteStockep = 1 Then
                                            ExecuteSQL("delete from stock where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 2)) & " and id_adr=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 3)))
                                        Else
                                            ExecuteSQL("update stock set qte_stockee=qte_stockee-1 where id_piece=" & FcStr(vgIdPiece) & " and id_mag=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 2)) & " and id_adr=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 3)))
                                        End If
                                        ' qte_stock and qt_dispo each drop by one, whichever stock
                                        ' branch ran.
                                        ExecuteSQL("update pieces set qte_stock=qte_stock-1,qt_dispo=qt_dispo-1 where id_piece=" & FcStr(vgIdPiece))
                                        ' Movement row with quantity -1, built from columns 2, 3,
                                        ' 0, 1 and 4 of the selected row and LireReferent for the
                                        ' serial; it is written before the unique is deleted.
                                        ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(LireChaine(471)) & "," & FcDate(2, Now) & ",-1,0,0,null,null,null," & FcStr(C1FGPieces.Item(C1FGPieces.Row, 2)) & "," & FcStr(C1FGPieces.Item(C1FGPieces.Row, 3)) & "," & LireReferent(1, vgIdPiece, C1FGPieces.Item(C1FGPieces.Row, 0)) & ",null,null,null,99,null," & FcStr(C1FGPieces.Item(C1FGPieces.Row, 0)) & "," & FcStr(C1FGPieces.Item(C1FGPieces.Row, 1)) & "," & FcStr(C1FGPieces.Item(C1FGPieces.Row, 4)) & ",null,null," & FcStr(vgId_Util) & ")")
                                        ExecuteSQL("delete from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 0)))
                                        vgTransaction.Commit()
                                        ' After commit the expected count drops too, so
                                        ' F_ControleUniques keeps matching the grid.
                                        vgQteUniques = vgQteUniques - 1
                                        LblStock.Text = LireChaine(612) & vgQteUniques 'mettre à jour le nombre d'uniques
                                        ' Comes last because every statement above reads its
                                        ' values from C1FGPieces.Row.
                                        C1FGPieces.RemoveItem(C1FGPieces.Row)
                                    Catch
                                        vgTransaction.Rollback()
                                    End Try
                                End If
                                ' Disposed on both branches of the row-count test.
                                tablo.Dispose()
                            End If
                        End If
                    End If
                End If

            Case 2 'valider le "N de S PAR SCAN"
                ' The scan form runs modally; its results are then shown by rebuilding the grid,
                ' and the three TlbFonctions items hidden by Load are shown again.
                Dim frmscanNS As New FrmCreaNSparScan
                frmscanNS.ShowDialog()
                frmscanNS.Dispose()
                C1FGPieces.Redraw = False
                AfficheListeNS()
                C1FGPieces.Redraw = True
                TlbFonctions.Items(0).Visible = True
                TlbFonctions.Items(1).Visible = True
                TlbFonctions.Items(4).Visible = True

            Case 4 'quitter
                ' While BoolVerrou is 1 the form stays open until F_ControleUniques passes; with 0
                ' it closes without checks.
                If BoolVerrou = 1 Then 'en cour de creation
                    If F_ControleUniques() Then
                        Me.Close()
                    End If
                Else
                    Me.Close()
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Clicks _TlbFonctions_Button3 in code, so TlbFonctions_ButtonClick chooses the action from
    ''' that button's position; double-clicks with the header row selected are ignored.
    ''' </summary>
    Private Sub C1FGPieces_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1FGPieces.DoubleClick
        If Me.C1FGPieces.Row > 0 Then
            Me._TlbFonctions_Button3.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Arms a drag-fill from the pressed cell unless the press is on column 0, the serial, which is
    ''' never filled this way.
    ''' </summary>
    Private Sub C1FGPieces_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseDown
        'appui sur le bouton gauche, determine la cellule MouseRow,MouseCol
        If Me.C1FGPieces.MouseCol > 0 Then
            ColEtire = Me.C1FGPieces.MouseCol
            RowEtire = Me.C1FGPieces.MouseRow
            EtireVSF = True
        Else
            EtireVSF = False
        End If
    End Sub

    ''' <summary>
    ''' A right click with a data row selected hands the grid and form title to vgC1FGPrGrid and
    ''' vgTitrePrGrid and sets vgMenuPrGrid as the form's context menu; any other release ends a
    ''' drag-fill.
    ''' </summary>
    Private Sub C1FGPieces_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseUp
        'menu contextuel
        Dim NumLigne As Short, ColActive As Short, LigActive As Short
        If e.Button = System.Windows.Forms.MouseButtons.Right And Me.C1FGPieces.Row > 0 Then
            'determination de la cellule selectionnee par le clic droit
            vgC1FGPrGrid = Me.C1FGPieces
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPrGrid
        Else
            ColActive = Me.C1FGPieces.MouseCol
            LigActive = Me.C1FGPieces.MouseRow
            ' Fills only when armed, in the same column, on a data row other than the source; e.g.
            ' press on row 2 column 3, release on row 5 column 3, and rows 3, 4 and 5 get row 2's
            ' value where their serial is empty, so stored uniques are never changed.
            If EtireVSF And ColActive = ColEtire And LigActive > 0 And LigActive < Me.C1FGPieces.Rows.Count And LigActive <> RowEtire Then
                If LigActive > RowEtire Then
                    For NumLigne = RowEtire + 1 To LigActive
                        If Me.C1FGPieces.Item(NumLigne, 0) = "" Then
                            Me.C1FGPieces.Item(NumLigne, ColEtire) = Me.C1FGPieces.Item(RowEtire, ColEtire)
                        End If
                    Next
                Else
                    ' Upward drags walk with Step -1 from just above the source down to the target
                    ' row.
                    For NumLigne = RowEtire - 1 To LigActive Step -1
                        If Me.C1FGPieces.Item(NumLigne, 0) = "" Then
                            Me.C1FGPieces.Item(NumLigne, ColEtire) = Me.C1FGPieces.Item(RowEtire, ColEtire)
                        End If
                    Next
                End If
            End If
            ' Cleared after every non-right release so a later click cannot reuse an old source
            ' cell.
            EtireVSF = False
        End If
    End Sub

    ''' <summary>
    ''' Str pads positive numbers with a leading space, so row 3 of a grid with 10 data rows shows "
    ''' 3 /  10".
    ''' </summary>
    Private Sub C1FGPieces_SelChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1FGPieces.SelChange
        'Affiche l'element selectionne et le nbr total d'elements dans un bulle d'information'
        objToolTip.SetToolTip(C1FGPieces, Str(Me.C1FGPieces.Row) + " / " + Str(Me.C1FGPieces.Rows.Count - 1))

    End Sub

    ''' <summary>
    ''' The grid is sized first because the other positions depend on it: full client width right of
    ''' its Left, height leaving FraGU plus 5 pixels; TlbFonctions sits 3 pixels below it, and FraGU
    ''' shares that top, right-aligned 5 pixels inside the grid's width.
    ''' </summary>
    Private Sub FrmGestionUniques_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.C1FGPieces.Width = Me.ClientSize.Width - Me.C1FGPieces.Left
        Me.C1FGPieces.Height = Me.ClientSize.Height - Me.C1FGPieces.Top - Me.FraGU.Height - 5
        Me.TlbFonctions.Top = Me.C1FGPieces.Top + Me.C1FGPieces.Height + 3
        Me.TlbFonctions.Left = Me.C1FGPieces.Left
        Me.FraGU.Top = Me.TlbFonctions.Top
        Me.FraGU.Left = Me.C1FGPieces.Width - Me.FraGU.Width - 5
    End Sub

End Class
