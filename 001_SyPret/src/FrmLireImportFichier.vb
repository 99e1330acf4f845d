Option Explicit On

''' <summary>
''' Form that imports a tab-separated text file into the database. vgTypeImport selects the kind of
''' import: 0 for loans, 1 for returns, 2 for articles. The form sets RetourValide before it closes.
''' </summary>
Friend Class FrmLireImportFichier
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Fills the label and both buttons from string resources. It then proposes a default file name
	''' in the exchange folder vgZoneEchange, depending on the import type.
	''' </summary>
	Private Sub FrmLireImportFichier_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        lblFichier.Text = LireChaine(860)
        Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)

        ' Types 0 and 1 share the same caption resource. Any other value of vgTypeImport leaves
        ' both the caption and the file box as they were designed.
        Select Case vgTypeImport

            Case 0 'prets
                Me.Text = LireChaine(862)
                TxtFichier.Text = vgZoneEchange & "\SyPret_Prets.txt"

            Case 1 'retours
                Me.Text = LireChaine(862)
                TxtFichier.Text = vgZoneEchange & "\SyPret_Retours.txt"
            Case 2 'articles
                Me.Text = LireChaine(702)
                TxtFichier.Text = vgZoneEchange & "\SyPret_Articles.txt"

        End Select

        ' The dialog's starting folder is changed only when an exchange folder is configured. An
        ' empty setting keeps the dialog's own default.
        If vgZoneEchange <> "" Then OpenFileDialog1.InitialDirectory = vgZoneEchange


    End Sub

	''' <summary>
	''' Lets the user browse for the import file. The result ends up in TxtFichier, which
	''' CmdVA0_Click reads.
	''' </summary>
	Private Sub CmdFichier_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFichier.Click

        ' Any exception raised by the dialog is swallowed. The text box then keeps its previous
        ' path.
        Try
            ' The dialog is seeded with the current path, so it opens on the proposed default
            ' file.
            Me.OpenFileDialog1.FileName = Me.TxtFichier.Text
            OpenFileDialog1.Title = LireChaine(860)
            OpenFileDialog1.Filter = LireChaine(861)
            OpenFileDialog1.Multiselect = False
            OpenFileDialog1.FilterIndex = 1

            ' The dialog result is not tested. After a cancel, the text box is simply reassigned
            ' from FileName, which still holds the value set above.
            OpenFileDialog1.ShowDialog()

            TxtFichier.Text = OpenFileDialog1.FileName
        Catch
        End Try

		'UPGRADE_WARNING: Le changement du répertoire actif peut avoir des effets secondaires.
		System.IO.Directory.SetCurrentDirectory(RepertoireApplication)

	End Sub

	''' <summary>
	''' Runs the import chosen by vgTypeImport. Articles are imported line by line, each in its own
	''' transaction. Loans and returns are imported in one transaction for the whole file, and the
	''' file is then renamed to a .sav archive.
	''' </summary>
	Private Sub CmdVA0_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdVA0.Click
        ' Late-bound objects, so the FileSystemObject calls are resolved at run time.
        ' l_txtFile_obj first holds a TextStream and is later reused for a File object.
        Dim l_s As Object
        Dim l_txtFile_obj As Object
        Dim l_rs As DataSet
        Dim u_rs As DataSet
        Dim Tabs() As String
        Dim num_pr As String
        Dim [lib] As String
        Dim id_art As String
        Dim NumSerie As String
        Dim configuration As String
        ' These strings hold ready-made SQL fragments. The literal text "null" stands for SQL NULL
        ' when concatenated into the statements.
        Dim defmag As String, defadr As String, PrixAchat As String, CoutPret As String, dat As String, id_etat As String
        Dim id_freq As String, id_elem As String, qte_ord As String
        Dim dat_cq As String, dat_proch_verif As String, dat_ret_loca As String, rem_unique As String
        Dim id_tiers As String
        Dim NouveauNomFichierImport As String
        Dim DateSql As String, DateTmp As String
        Dim RecupStockEntier As Integer
        Dim i As Integer
        Dim etat As Short, verif_active As Short, en_location As Short
        ' i_Entete becomes 1 once the marker line has been read. Before that, loan and return
        ' lines are ignored. i_pos counts item offsets within one block.
        Dim i_nb_art As Short, unicite As Short, i_cpt_par_piece As Short, i_pos As Short, i_Entete As Short
        ' Counts the articles whose transaction was committed. It drives both RetourValide and the
        ' final message.
        Dim NbEnr As Short = 0
        Dim BaseOK As Boolean, NumPretOK As Boolean

        Try
            l_s = CreateObject("Scripting.FileSystemObject")
            ' FileSystemObject arguments: 1 opens for reading, and 0 opens in ASCII mode without
            ' creating a missing file.
            l_txtFile_obj = l_s.OpenTextFile(TxtFichier.Text, 1, 0)
            i_Entete = 0
        Catch
            ' If the file can't be opened, a message is shown and the form stays open.
            ' RetourValide is left unchanged.
            Obj_Res_SYP.Message(856, "")
            Exit Sub
        End Try

        ' Article import. Each line carries the piece id in field 0 and the serial number in field
        ' 1, followed by up to 16 optional fields in a fixed order.
        If vgTypeImport = 2 Then 'Articles

            Do Until l_txtFile_obj.AtEndOfStream
                Tabs = Split(l_txtFile_obj.ReadLine, vbTab)
                ' i_nb_art is the index of the last field, not the field count. A line with only
                ' an id gives 0 and is skipped. Skipping via GoTo also bypasses the Dispose call
                ' at the end of the loop.
                i_nb_art = CShort(UBound(Tabs))
                If i_nb_art < 1 Then GoTo Suivant

                id_art = FcStr(UCase(Trim(Tabs(0))))

                ' Reads the piece's defaults. The Item(0)..Item(7) indices below depend on this
                ' column order.
                OuvrirDataSet("select unicite,prix,defmag,defadr,coutpret,idinterv,id_freq,qte_stock from pieces where id_piece=" & id_art, l_rs)

                If l_rs.Tables(0).Rows.Count > 0 Then

                    ' Only pieces flagged as unique (serialized) are imported. Other pieces are
                    ' skipped without any message.
                    If l_rs.Tables(0).Rows(0).Item(0) = 1 Then 'vrai si unicite

                        PrixAchat = FcNum(l_rs.Tables(0).Rows(0).Item(1))
                        defmag = FcStr(l_rs.Tables(0).Rows(0).Item(2))
                        defadr = FcStr(l_rs.Tables(0).Rows(0).Item(3))
                        CoutPret = FcNum(l_rs.Tables(0).Rows(0).Item(4))
                        [lib] = FcStr(l_rs.Tables(0).Rows(0).Item(5))
                        id_freq = FcStr(l_rs.Tables(0).Rows(0).Item(6))
                        ' The stock before the import, used for the movement row written further
                        ' down.
                        RecupStockEntier = CInt(l_rs.Tables(0).Rows(0).Item(7))
                        l_rs.Dispose()

                        NumSerie = FcStr(Trim(Tabs(1)))

                        'On regarde si le produit est déjà dans le stock
                        OuvrirDataSet("select id_piece from uniques where num_serie=" & NumSerie, l_rs)
                        ' Only serial numbers not yet present in uniques are created. An existing
                        ' serial is skipped and not updated.
                        If l_rs.Tables(0).Rows.Count = 0 Then

                            'Si il n'y est pas déjà, on le créer
                            '------------------------------------
                            id_etat = "null"
                            ' Defaults used when the line stops before the matching optional
                            ' column.
                            configuration = "null"
                            ' The entry date defaults to today unless field 5 is present.
                            dat = FcDate(1, Today)
                            dat_cq = "null"
                            dat_proch_verif = "null"
                            id_tiers = "null"
                            dat_ret_loca = "null"
                            rem_unique = "null"
                            etat = 1
                            verif_active = 0
                            en_location = 0

                            Try

                                ' Each optional field is read only if the line reaches that index.
                                ' For example, a line with 6 fields (i_nb_art = 5) sets the
                                ' configuration, possibly the store and address, and the date. It
                                ' keeps the purchase price and the loan cost from the piece.
                                If i_nb_art >= 2 Then
                                    configuration = FcStr(Trim(Tabs(2)))
                                    If i_nb_art >= 4 Then
                                        ' A blank field 3 keeps the piece's default store and
                                        ' address. Field 4 is only read when field 3 is non-blank,
                                        ' and it exists whenever i_nb_art >= 4.
                                        If Trim(Tabs(3)) <> "" Then
                                            defmag = FcStr(UCase(Trim(Tabs(3))))
                                            defadr = FcStr(UCase(Trim(Tabs(4))))
                                        End If
                                        If i_nb_art >= 5 Then
                                            dat = FcDate(1, CStr(Tabs(5)))
                                            If i_nb_art >= 6 Then
                                                PrixAchat = FcNum(CStr(Tabs(6)))
                                                If i_nb_art >= 7 Then
                                                    CoutPret = FcNum(CStr(Tabs(7)))
                                                    If i_nb_art >= 8 Then
                                                        id_etat = FcStr(UCase(Trim(Tabs(8))))

                                                        ' The previous result set is released before l_rs is
                                                        ' reused for the state lookup.
                                                        l_rs.Dispose()
                                                        OuvrirDataSet("select etatutil from etats where id_etat=" & id_etat, l_rs)
                                                        ' An unknown state code falls back to NULL with etat
                                                        ' = 1. Otherwise the usage value comes from the
                                                        ' etats table.
                                                        If l_rs.Tables(0).Rows.Count = 0 Then
                                                            id_etat = "null"
                                                            etat = 1
                                                        Else
                                                            etat = CShort(l_rs.Tables(0).Rows(0).Item(0))
                                                        End If

                                                        If i_nb_art >= 9 Then
                                                            [lib] = FcStr(UCase(Trim(Tabs(9))))
                                                            If i_nb_art >= 10 Then
                                                                ' Values other than 0 and 1 are forced to 0. A
                                                                ' non-numeric field makes CShort throw, and the
                                                                ' empty Catch below then skips the whole article
                                                                ' silently.
                                                                verif_active = CShort(Tabs(10))
                                                                If verif_active <> 0 And verif_active <> 1 Then verif_active = 0

                                                                If i_nb_art >= 11 Then
                                                                    id_freq = FcStr(UCase(Trim(Tabs(11))))
                                                                    If i_nb_art >= 12 Then
                                                                        dat_cq = FcDate(1, CStr(Tabs(12)))
                                                                        If i_nb_art >= 13 Then
                                                                            dat_proch_verif = FcDate(1, CStr(Tabs(13)))
                                                                            If i_nb_art >= 14 Then
                                                                                id_tiers = FcStr(UCase(Trim(Tabs(14))))
                                                                                If i_nb_art >= 15 Then
                                                                                    ' Same 0/1 rule as verif_active, with the same
                                                                                    ' silent skip on non-numeric text.
                                                                                    en_location = CShort(Tabs(15))
                                                                                    If en_location <> 0 And en_location <> 1 Then en_location = 0
                                                                                    If i_nb_art >= 16 Then
                                                                                        dat_ret_loca = FcDate(1, CStr(Tabs(16)))
                                                                                        If i_nb_art >= 17 Then
                                                                                            rem_unique = FcStr(Trim(Tabs(17)))
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If

                                l_rs.Dispose()
                                ' The storage address (defaults or fields 3-4) must exist in
                                ' ad_stockage. Otherwise the article is skipped without a message.
                                OuvrirDataSet("select id_mag from ad_stockage where id_mag=" & defmag & " and id_adr=" & defadr, l_rs)

                                If l_rs.Tables(0).Rows.Count > 0 Then

                                    l_rs.Dispose()

                                    ' A transaction per article, so a failing article never undoes
                                    ' articles already committed.
                                    vgTransaction = vgConnexion.BeginTransaction

                                    Try
                                        ' Increments the stock row for this piece at this
                                        ' location, or creates it with quantity 1.
                                        OuvrirDataSet("select qte_stockee from stock where id_mag=" & defmag & " and id_adr=" & defadr & " and id_piece=" & id_art, l_rs)
                                        If l_rs.Tables(0).Rows.Count > 0 Then
                                            ExecuteSQL("update stock set qte_stockee=qte_stockee+1 where id_adr=" & defadr & " and id_mag=" & defmag & " and id_piece=" & id_art)
                                        Else
                                            ExecuteSQL("insert into stock values(" & id_art & "," & defmag & "," & defadr & ",1)")
                                        End If

                                        ' Both the total stock and the available quantity of the
                                        ' piece grow by one, matching the new unit.
                                        ExecuteSQL("update pieces set qte_stock=qte_stock+1,qt_dispo=qt_dispo+1 where id_piece=" & id_art)
                                        ' Positional insert. The order of the values must match
                                        ' the column order of the uniques table.
                                        ExecuteSQL("insert into uniques values(" & id_art & "," & NumSerie & "," & id_etat & "," & defmag & "," & defadr & "," & configuration & "," & etat & "," & dat_cq & ",null," & CoutPret & "," & dat & "," & PrixAchat & ",null,0," & rem_unique & "," & id_tiers & "," & id_freq & "," & verif_active & "," & dat_proch_verif & ",0," & [lib] & ",0," & en_location & "," & dat_ret_loca & ",null)")
                                        ' The movement records the stock after the import. For
                                        ' example, a piece with qte_stock = 4 is logged with 5.
                                        ExecuteSQL("insert into mvts_pieces values(" & id_art & "," & FcStr(LireChaine(692)) & "," & FcDate(2, Now) & ",1," & FcNum(RecupStockEntier + 1) & "," & PrixAchat & ",null,null,null," & defmag & "," & defadr & "," & [lib] & ",null,null,null,7,null," & NumSerie & "," & configuration & "," & id_etat & ",null,null," & FcStr(vgId_Util) & ")")

                                        vgTransaction.Commit()
                                        ' NbEnr is incremented only after a successful commit.
                                        NbEnr += CShort(1)
                                    Catch ex As Exception

                                        ' A failed article is rolled back and not reported. It
                                        ' does not count in NbEnr.
                                        vgTransaction.Rollback()

                                    End Try

                                Else
                                    'pas d'adresse
                                End If

                            Catch
                            End Try

                        Else 'il existe
                        End If

                    Else 'ce n'est pas un article unique
                    End If

                Else 'on arrive pas a ouvrir la piece
                End If

                ' Releases the last result set for every line that reached the lookups.
                l_rs.Dispose()

Suivant:
            Loop

            l_txtFile_obj.close()

            ' The import counts as valid when at least one article was committed.
            If NbEnr > 0 Then
                RetourValide = True
            Else
                'pas de pièce importé
                RetourValide = False
            End If
            ' The count is shown even when it is zero.
            Obj_Res_SYP.Message(705, NbEnr.ToString)

        Else

            'Traitement des prêts ou des retours

            Try
                ' Loans and returns share one transaction for the whole file. An unknown serial
                ' number or any exception rolls back every line.
                Select Case vgTypeImport
                    Case 0 'pret
                        vgTransaction = vgConnexion.BeginTransaction
                        ' After the marker line, a line with 3 or more fields starts a block (a
                        ' loan header). A line with exactly 2 fields is an item of the current
                        ' block. Every other line is ignored.
                        Do Until l_txtFile_obj.AtEndOfStream
                            Tabs = Split(l_txtFile_obj.ReadLine, vbTab)
                            If i_Entete = 1 Then
                                If UBound(Tabs) >= 2 Then
                                    'doit avoir au moins 3 ligne
                                    [lib] = Tabs(0).Remove(0, 3)

                                    If [lib] = "?" Then
                                        [lib] = "null"
                                    Else
                                        [lib] = FcStr([lib])
                                    End If

                                    ' Three fields mean label, date, time. Four or more insert an
                                    ' element code before the date.
                                    If UBound(Tabs) = 2 Then
                                        'pas de bs
                                        DateTmp = Tabs(1) & " " & Tabs(2)
                                        id_elem = "null"
                                    Else
                                        'avec bs  On case dans id_event id_elem et on saisit unique ( pas de trace dans SyPret de saisie par BS
                                        DateTmp = Tabs(2) & " " & Tabs(3)
                                        id_elem = FcStr(Tabs(1))
                                        ' The element code is tried first as id_second, then as
                                        ' id_elem itself. It becomes NULL if neither matches.
                                        OuvrirDataSet("select id_elem from elements where id_second=" & id_elem, l_rs)
                                        If l_rs.Tables(0).Rows.Count > 0 Then
                                            id_elem = FcStr(l_rs.Tables(0).Rows(0).Item(0))
                                        Else
                                            l_rs.Dispose()
                                            OuvrirDataSet("select id_elem from elements where id_elem=" & id_elem, l_rs)
                                            If l_rs.Tables(0).Rows.Count = 0 Then id_elem = "null"
                                        End If
                                        l_rs.Dispose()
                                    End If

                                    ' i_pos is reset so that each item's timestamp is an offset
                                    ' from this block's time.
                                    DateSql = FcDate(2, DateTmp)
                                    i_pos = 0

                                Else
                                    ' Item line: field 0 is a barcode or a serial number, and
                                    ' field 1 is the quantity.
                                    If UBound(Tabs) = 1 Then
                                        i_cpt_par_piece = 1

                                        ' Field 0 is first looked up as a barcode. If no piece
                                        ' matches, or the matched piece is unique, it is treated
                                        ' as a serial number.
                                        OuvrirDataSet("select id_piece,unicite from pieces where cbarres=" & FcStr(Tabs(0)), l_rs)

                                        If l_rs.Tables(0).Rows.Count = 0 Then
                                            BaseOK = True
                                        ElseIf l_rs.Tables(0).Rows(0).Item(1) = 1 Then
                                            BaseOK = True
                                        Else
                                            'Base non unique
                                            BaseOK = False
                                            'version 2.5 on ne ramene plus dans un prêt le numéro de série donc inutile de modifier le n° de série si existant
                                        End If

                                        If BaseOK Then 'c'est un produit unique

                                            l_rs.Dispose()

                                            ' Finds the unit by serial number. If it is unknown,
                                            ' the whole file is rolled back and the form stays
                                            ' open, with RetourValide unchanged.
                                            OuvrirDataSet("select id_piece,configuration,id_mag,id_adr,id_etat from uniques where num_serie=" & FcStr(Tabs(0)), l_rs)
                                            If l_rs.Tables(0).Rows.Count = 0 Then
                                                'le produit n'est je ne sais pas ou
                                                vgTransaction.Rollback()
                                                l_txtFile_obj.close()
                                                Obj_Res_SYP.Message(857, "")
                                                Obj_Res_SYP.Message(858, Tabs(0))
                                                Exit Sub
                                            End If

                                            NumSerie = FcStr(Tabs(0))

                                            ' l_rs is kept open because its Item(0), the piece id,
                                            ' is used by the insert below.
                                            configuration = FcStr(l_rs.Tables(0).Rows(0).Item(1))
                                            defmag = FcStr(l_rs.Tables(0).Rows(0).Item(2))
                                            defadr = FcStr(l_rs.Tables(0).Rows(0).Item(3))
                                            id_etat = FcStr(l_rs.Tables(0).Rows(0).Item(4))
                                            unicite = 1
                                            qte_ord = "1"

                                        Else
                                            'c'est un produit stocké en masse
                                            NumSerie = "null"
                                            configuration = "null"
                                            defmag = "null"
                                            defadr = "null"
                                            id_etat = "null"
                                            unicite = 0
                                            ' Bulk piece: the quantity comes from field 1. l_rs
                                            ' still holds the pieces row, whose Item(0) is the
                                            ' piece id.
                                            qte_ord = FcNum(Tabs(1))

                                        End If

                                        ' Gives every item a distinct time after the header. For a
                                        ' header at 10:00:00, the first item gets i_pos 1
                                        ' (10:00:01) and the loop leaves i_pos at 2. The second
                                        ' item then gets 10:00:03.
                                        i_pos = (i_pos + 1)
                                        ' i_cpt_par_piece is always 1 here, so the loop runs once
                                        ' per item.
                                        Do While i_cpt_par_piece > 0

                                            DateSql = FcDate(2, CStr(DateAdd(DateInterval.Second, i_pos, CDate(DateTmp))))

                                            ' Positional insert into pieces_sorties. DateSql fills
                                            ' two columns.
                                            ExecuteSQL("insert into pieces_sorties values(" & FcStr(l_rs.Tables(0).Rows(0).Item(0)) & "," & DateSql & "," &
                                                id_etat & ",''," & qte_ord & "," & id_elem & "," & defmag & "," & defadr & ",null," &
                                                NumSerie & "," & configuration & "," & [lib] & "," & unicite & ",''," & DateSql & ")")

                                            i_cpt_par_piece = (i_cpt_par_piece - 1)
                                            i_pos = (i_pos + 1)
                                        Loop

                                        l_rs.Dispose()
                                    End If
                                End If
                            Else
                                ' Lines are skipped until one whose first field contains "SyPret".
                                ' InStrRev > 0 only tests for its presence.
                                If InStrRev(Tabs(0), "SyPret") > 0 Then i_Entete = 1
                            End If
                        Loop

                        ' Everything is committed together once the whole file has been read.
                        vgTransaction.Commit()
                        RetourValide = True

                    Case 1 'retour

                        ' Returns use the same marker, block and item layout as loans, inside one
                        ' transaction.
                        vgTransaction = vgConnexion.BeginTransaction
                        Do Until l_txtFile_obj.AtEndOfStream
                            Tabs = Split(l_txtFile_obj.ReadLine, vbTab)
                            If i_Entete = 1 Then
                                If UBound(Tabs) >= 2 Then
                                    'doit avoir au moins 3 ligne
                                    num_pr = Tabs(0).Remove(0, 3)

                                    ' With an unknown loan, NumPretOK is False, so each unique
                                    ' item later looks up its open loan by serial number.
                                    If num_pr = "?" Then
                                        NumPretOK = False
                                        num_pr = "null"
                                    Else
                                        NumPretOK = True
                                        num_pr = FcStr(num_pr)
                                        ' A known loan supplies its element. A loan number not
                                        ' found becomes NULL, but NumPretOK stays True, so no
                                        ' per-item lookup happens.
                                        OuvrirDataSet("select id_elem from prets where num_pr=" & num_pr, l_rs)
                                        If l_rs.Tables(0).Rows.Count > 0 Then
                                            id_elem = FcStr(l_rs.Tables(0).Rows(0).Item(0))
                                        Else
                                            'Le pret n'existe pas
                                            num_pr = "null"
                                        End If
                                        l_rs.Dispose()
                                    End If

                                    If UBound(Tabs) = 2 Then
                                        'pas de bs
                                        DateTmp = Tabs(1) & " " & Tabs(2)
                                        ' With no element field and no valid loan, the element is
                                        ' NULL. A valid loan keeps the element read above.
                                        If num_pr = "null" Then id_elem = "null"
                                    Else
                                        'avec bs  On case dans id_event id_elem et on saisit unique ( pas de trace dans SyPret de saisie par BS
                                        DateTmp = Tabs(2) & " " & Tabs(3)
                                        ' The element field of the line is used only when there is
                                        ' no valid loan. Otherwise the loan's element wins.
                                        If num_pr = "null" Then
                                            id_elem = FcStr(Tabs(1))
                                            OuvrirDataSet("select id_elem from elements where id_second=" & id_elem, l_rs)
                                            If l_rs.Tables(0).Rows.Count > 0 Then
                                                id_elem = FcStr(l_rs.Tables(0).Rows(0).Item(0))
                                            Else
                                                l_rs.Dispose()
                                                OuvrirDataSet("select id_elem from elements where id_elem=" & id_elem, l_rs)
                                                If l_rs.Tables(0).Rows.Count = 0 Then id_elem = "null"
                                            End If
                                            l_rs.Dispose()
                                        End If
                                    End If

                                    DateSql = FcDate(2, DateTmp)
                                    i_pos = 0

                                Else
                                    If UBound(Tabs) = 1 Then
                                        ' "*" returns every piece listed in adr_bs for this loan
                                        ' and element. It is ignored when the loan is not valid.
                                        If Tabs(0) = "*" Then
                                            If num_pr <> "null" Then

                                                'liste des pieces sorties
                                                OuvrirDataSet("select * from adr_bs where num_pr=" & num_pr & " and id_elem=" & id_elem, l_rs)

                                                For i = 0 To l_rs.Tables(0).Rows.Count - 1
                                                    'recup configuration
                                                    OuvrirDataSet("select id_piece,numserie,numconfig,id_etat_av from lignes_prets where num_pr=" & num_pr & " and id_elem=" & id_elem & " and nl_pr=" & l_rs.Tables(0).Rows(i).Item(2), u_rs)

                                                    'numserie
                                                    If IsDBNull(u_rs.Tables(0).Rows(0).Item(1)) Then
                                                        unicite = 0
                                                    Else
                                                        unicite = 1
                                                    End If

                                                    ' All rows returned by "*" share the block's header
                                                    ' time, unlike single items, which get offset times.
                                                    ExecuteSQL("insert into retours values(" & FcStr(u_rs.Tables(0).Rows(0).Item(0)) & "," & DateSql & "," &
                                                        FcStr(u_rs.Tables(0).Rows(0).Item(3)) & "," & num_pr & "," & id_elem & "," &
                                                        FcNum(l_rs.Tables(0).Rows(i).Item(5)) & ",null," & FcStr(u_rs.Tables(0).Rows(0).Item(1)) & "," &
                                                        FcStr(u_rs.Tables(0).Rows(0).Item(2)) & ",null," & FcStr(l_rs.Tables(0).Rows(i).Item(3)) & "," &
                                                        FcStr(l_rs.Tables(0).Rows(i).Item(4)) & "," & unicite & ",null)")
                                                    u_rs.Dispose()
                                                Next

                                                l_rs.Dispose()
                                            End If

                                        Else 'pas une base *
                                            i_cpt_par_piece = 1

                                            ' Same barcode-then-serial rule as for loans.
                                            OuvrirDataSet("select id_piece,unicite from pieces where cbarres=" & FcStr(Tabs(0)), l_rs)

                                            If l_rs.Tables(0).Rows.Count = 0 Then
                                                BaseOK = True
                                            ElseIf l_rs.Tables(0).Rows(0).Item(1) = 1 Then
                                                BaseOK = True
                                            Else
                                                BaseOK = False
                                                'on ramene tous via le N° de série de la piece unique
                                                'version 2.5 on ne ramene plus dans une retour le numéro de série donc inutile de modifier le n° de série si existant
                                            End If

                                            If BaseOK Then

                                                l_rs.Dispose()

                                                OuvrirDataSet("select id_piece,configuration,id_mag,id_adr,id_etat from uniques where num_serie=" & FcStr(Tabs(0)), l_rs)
                                                ' An unknown serial number rolls back the entire
                                                ' file and exits, as for loans.
                                                If l_rs.Tables(0).Rows.Count = 0 Then
                                                    'le produit n'est je ne sais pas
                                                    vgTransaction.Rollback()
                                                    l_txtFile_obj.close()
                                                    Obj_Res_SYP.Message(857, "")
                                                    Obj_Res_SYP.Message(858, Tabs(0))
                                                    Exit Sub
                                                End If

                                                NumSerie = FcStr(Tabs(0))

                                                configuration = FcStr(l_rs.Tables(0).Rows(0).Item(1))
                                                defmag = FcStr(l_rs.Tables(0).Rows(0).Item(2))
                                                defadr = FcStr(l_rs.Tables(0).Rows(0).Item(3))
                                                id_etat = FcStr(l_rs.Tables(0).Rows(0).Item(4))
                                                unicite = 1
                                                qte_ord = "1"

                                                ' With an unknown loan, the first open loan line
                                                ' (etat <= 1) for this piece and serial supplies the
                                                ' element and loan number. These values then stay in
                                                ' num_pr and id_elem for the following lines of the
                                                ' block.
                                                If Not NumPretOK Then
                                                    OuvrirDataSet("select id_elem,num_pr from lignes_prets where id_piece=" & FcStr(l_rs.Tables(0).Rows(0).Item(0)) & " and numserie=" & NumSerie & " and etat<=1", u_rs)
                                                    If u_rs.Tables(0).Rows.Count > 0 Then
                                                        id_elem = FcStr(u_rs.Tables(0).Rows(0).Item(0))
                                                        num_pr = FcStr(u_rs.Tables(0).Rows(0).Item(1))
                                                    End If
                                                    u_rs.Dispose()
                                                End If

                                            Else
                                                'c'est un produit stocké en masse
                                                NumSerie = "null"
                                                configuration = "null"
                                                defmag = "null"
                                                defadr = "null"
                                                id_etat = "null"
                                                unicite = 0
                                                ' Bulk return: the quantity comes from field 1, and
                                                ' the piece id is Item(0) of the pieces row still
                                                ' held in l_rs.
                                                qte_ord = FcNum(Tabs(1))

                                            End If

                                            ' Same timestamp scheme as loans: header time plus 1,
                                            ' 3, 5… seconds.
                                            i_pos = (i_pos + 1)

                                            Do While i_cpt_par_piece > 0

                                                DateSql = FcDate(2, CStr(DateAdd(DateInterval.Second, i_pos, CDate(DateTmp))))

                                                ExecuteSQL("insert into retours values(" & FcStr(l_rs.Tables(0).Rows(0).Item(0)) & "," & DateSql & "," &
                                                    id_etat & "," & num_pr & "," & id_elem & "," & qte_ord & ",null," & NumSerie & "," & configuration & ",null," &
                                                    defmag & "," & defadr & "," & unicite & ",null)")

                                                i_cpt_par_piece = (i_cpt_par_piece - 1)
                                                i_pos = (i_pos + 1)

                                            Loop

                                            l_rs.Dispose()
                                        End If
                                    End If
                                End If
                            Else
                                If InStrRev(Tabs(0), "SyPret") > 0 Then i_Entete = 1
                            End If
                        Loop

                        ' A single commit after the last line of the file.
                        vgTransaction.Commit()
                        RetourValide = True

                End Select

                ' The stream is closed before the file is fetched as a File object for the copy
                ' and delete that follow.
                l_txtFile_obj.close()

                ' l_txtFile_obj now holds a File object. The Catch below relies on TypeName to
                ' tell it apart from the stream.
                l_txtFile_obj = l_s.GetFile(TxtFichier.Text)

                Select Case vgTypeImport
                    Case 0 ' prêts
                        ' The archive name embeds the current date and time, so successive imports
                        ' produce distinct .sav names.
                        NouveauNomFichierImport = "SyPret_Prets_" & Format(Now, "dd_MM_yyyy_hhmmss") & ".sav"
                    Case 1 'retours
                        NouveauNomFichierImport = "SyPret_Retours_" & Format(Now, "dd_MM_yyyy_hhmmss") & ".sav"
                End Select

                ' Copy then Delete moves the imported file away, so the default import file is no
                ' longer present for the next run.
                l_txtFile_obj.Copy(NouveauNomFichierImport)
                l_txtFile_obj.Delete()
                Obj_Res_SYP.Message(855, NouveauNomFichierImport)

            Catch

                ' While the transaction is still attached to a connection, nothing has been
                ' committed. It is rolled back, the messages name field 0 of the last line read,
                ' and the form stays open.
                If vgTransaction.Connection IsNot Nothing Then
                    vgTransaction.Rollback()

                    If TypeName(l_txtFile_obj) = "TextStream" Then l_txtFile_obj.close()
                    Obj_Res_SYP.Message(857, "")
                    Obj_Res_SYP.Message(858, Tabs(0))
                    Exit Sub
                End If

                ' A failure after the commit (for example while archiving) only closes the stream.
                ' The form then closes with RetourValide already True.
                If TypeName(l_txtFile_obj) = "TextStream" Then l_txtFile_obj.close()

            End Try

        End If

        ' Reached after an article import, a completed loan or return import, or a failure after
        ' the commit.
        Me.Close()

    End Sub


    ''' <summary>
    ''' Cancel: closes the form and reports that nothing was imported.
    ''' </summary>
    Private Sub CmdVA1_Click(sender As Object, e As EventArgs) Handles CmdVA1.Click

        RetourValide = False
        Me.Close()

    End Sub
End Class
