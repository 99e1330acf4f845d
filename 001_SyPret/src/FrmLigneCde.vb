#Disable Warning BC42016 ' Conversion de 'DateTime' en 'Double'.
#Disable Warning BC42016 ' Conversion de 'Double' en 'Date'.
#Disable Warning BC42016 ' Conversion de 'String' en 'Short?'.
#Disable Warning BC42016 ' Conversion de 'Date' en 'Double?'.
#Disable Warning BC42016 ' Conversion de 'Single' en 'Double?'.
#Disable Warning BC42016 ' Conversion de 'Double' en 'Single?'.
''' <summary>
''' Dialog that creates or edits one order line: either a stocked-piece line or a free line, chosen
''' by vgTypeLigneCde, with vgActionLigneCde 0 meaning creation and any other value meaning edit.
''' Prechargement sets up the panel for the line type and the bDejaDansCatalog flag. On creation it
''' also fills defaults from the supplier catalogue, the piece and the order header. The OK handler
''' later reads that flag. It validates the text boxes, then inside one transaction writes the
''' lignes row, adjusts the piece's ordered totals and inserts or updates the catalogue row for the
''' piece and supplier. Input arrives through global vg variables, and the outcome goes back through
''' RetourValide and DialogResult.
''' </summary>
Friend Class FrmLigneCde
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' True when a catalogues row exists for this piece and supplier, and forced True on edit; it
	''' decides whether saving updates or inserts the catalogue row.
	''' </summary>
	Private bDejaDansCatalog As Boolean
    ''' <summary>
    ''' Creation date (dcde) of the current order, loaded by Prechargement.
    ''' </summary>
    Dim DateCreaCde As Date
    ''' <summary>
    ''' Index 0 means no unit and does nothing. Index 1 opens FrmDElem with NumDElem 9 and then
    ''' rebuilds the list. Any later index loads that unit's conversion factor val_conv into
    ''' TxtPieces6.
    ''' </summary>
    Private Sub CboUnite_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CboUnite.SelectedIndexChanged

        Dim rs As DataSet

        If CboUnite.SelectedIndex = 1 Then
            NumDElem = 9
            Dim FrmDElemT As New FrmDElem
            FrmDElemT.ShowDialog()
            ' The list is refilled after the dialog; an empty vgDernValCrea falls back to the
            ' no-unit entry, otherwise that value is selected.
            RemplirCbo("u_stocks", "id_unit", vbNullString, CboUnite)
            If vgDernValCrea = vbNullString Then
                CboUnite.SelectedIndex = 0
            Else
                ' Selecting the item changes the index again, so this handler runs once more and,
                ' for an entry past index 1, loads its conversion factor.
                CboUnite.SelectedItem = vgDernValCrea
            End If
        ElseIf CboUnite.SelectedIndex > 1 Then
            ' Row 0 is read without a count check, so the unit text must exist in u_stocks.
            OuvrirDataSet("select val_conv from u_stocks where id_unit=" & FcStr(CboUnite.Text), rs)
            TxtPieces6.Text = AfficheNum(5, rs.Tables(0).Rows(0).Item(0))
            rs.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Sets button images and captions, then fills labels and defaults for the chosen line type;
    ''' defaults are only written when creating a line.
    ''' </summary>
    Sub Prechargement()
        Dim rs As DataSet, TauxTVA As Single

        With Obj_Res_SYP
            .InitBouton(CmdVA0, 2, 0, 0)
            .InitBouton(CmdVA1, 3, 0, 0)
            Me.Text = LireChaine(477)
        End With

        ' Row 0 is read directly, so the order vgIdCde must exist.
        OuvrirDataSet("select dcde from commandes where n_cde =" & FcStr(vgIdCde), rs)
        DateCreaCde = rs.Tables(0).Rows(0).Item(0)
        rs.Dispose()

        ' Type 0 is a piece line in FraType0; any other value is a free line in FraType1 with its
        ' own set of text boxes.
        If vgTypeLigneCde = 0 Then
            RemplirCbo("u_stocks", "id_unit", vbNullString, CboUnite)
            FraType0.Visible = True
            LblPieces0.Text = LireChaine(320)
            LblPieces1.Text = strTabVocab(11)
            LblPieces2.Text = LireChaine(204)
            LblPieces3.Text = LireChaine(114)
            LblPieces4.Text = LireChaine(101)
            LblPieces5.Text = LireChaine(300)
            LblPieces6.Text = LireChaine(123)
            LblPieces7.Text = LireChaine(338)
            LblPieces8.Text = LireChaine(31)
            LblPieces9.Text = LireChaine(434)
            LblPieces11.Text = LireChaine(478)
            LblPieces12.Text = LireChaine(447)
            LblPieces23.Text = LireChaine(29)
            LblPieces24.Text = LireChaine(102)
            TxtPieces1.Text = vgIdPiece
            If vgActionLigneCde = 0 Then
                OuvrirDataSet("select des_piece from pieces where id_piece =" & FcStr(vgIdPiece), rs)
                TxtPieces20.Text = rs.Tables(0).Rows(0).Item(0)
                rs.Dispose()
                TxtPieces2.Text = "1"
                ' Catalogue values for this piece and supplier take priority. The piece's own
                ' price and unit and the order's requested delivery date and discount are used
                ' only when no catalogue row is found.
                bDejaDansCatalog = LireInfoCatalogue()
                If bDejaDansCatalog = False Then
                    OuvrirDataSet("select prix,id_unit from pieces where id_piece =" & FcStr(vgIdPiece), rs)
                    TxtPieces3.Text = AfficheNum(7, rs.Tables(0).Rows(0)(0))
                    If IsDBNull(rs.Tables(0).Rows(0).Item(1)) Then
                        CboUnite.SelectedIndex = 0
                    Else
                        CboUnite.Text = rs.Tables(0).Rows(0).Item(1)
                    End If
                    rs.Dispose()
                    ' The conversion factor defaults to 1 and is set after the unit, so it
                    ' replaces whatever the unit change handler loaded.
                    TxtPieces6.Text = "1"
                    OuvrirDataSet("select dlivrdem,remise from commandes where n_cde =" & FcStr(vgIdCde), rs)
                    TxtPieces8.Text = AfficheDate(0, rs.Tables(0).Rows(0).Item(0))
                    TxtPieces4.Text = AfficheNum(4, rs.Tables(0).Rows(0).Item(1))
                    rs.Dispose()
                End If
            Else
                ' On edit the flag is forced to True so that saving updates the catalogue row
                ' rather than inserting one.
                bDejaDansCatalog = True
            End If
        Else
            FraType1.Visible = True
            LblPieces13.Text = LireChaine(320)
            LblPieces14.Text = LireChaine(29)
            LblPieces15.Text = LireChaine(204)
            LblPieces16.Text = LireChaine(114)
            LblPieces17.Text = LireChaine(101)
            LblPieces18.Text = LireChaine(31)
            LblPieces19.Text = LireChaine(434)
            LblPieces21.Text = LireChaine(478)
            LblPieces22.Text = LireChaine(447)
            LblPieces25.Text = LireChaine(102)
            RdbType0.Text = LireChaine(479)
            RdbType1.Text = LireChaine(480)
            If vgActionLigneCde = 0 Then
                ' Free lines default to quantity 1, price 0 and the first direction option.
                TxtPieces13.Text = "1"
                TxtPieces14.Text = "0"
                OuvrirDataSet("select dlivrdem,remise from commandes where n_cde =" & FcStr(vgIdCde), rs)
                TxtPieces17.Text = AfficheDate(0, rs.Tables(0).Rows(0).Item(0))
                TxtPieces15.Text = AfficheNum(4, rs.Tables(0).Rows(0).Item(1))
                rs.Dispose()
                RdbType0.Checked = True
            End If
        End If

        ' On creation only, the VAT rate defaults to the order's v_tva (0 when null), and the
        ' invoiced quantity and amount boxes start at 0.
        If vgActionLigneCde = 0 Then
            OuvrirDataSet("select v_tva from commandes where n_cde =" & FcStr(vgIdCde), rs)
            If IsDBNull(rs.Tables(0).Rows(0).Item(0)) Then TauxTVA = 0 Else TauxTVA = rs.Tables(0).Rows(0).Item(0)
            If vgTypeLigneCde = 0 Then
                ' For piece lines, a VAT rate already set from the catalogue is kept.
                If TxtPieces21.Text = vbNullString Then TxtPieces21.Text = TauxTVA
            Else
                TxtPieces22.Text = TauxTVA
            End If
            rs.Dispose()
            TxtPieces9.Text = "0"
            TxtPieces10.Text = "0"
            TxtPieces18.Text = "0"
            TxtPieces19.Text = "0"
        End If

    End Sub

    ''' <summary>
    ''' Looks up the catalogues row for vgIdPiece and vgIdTiers by column position. If one exists,
    ''' it fills discount, VAT, supplier reference, unit with conversion, comment, price and
    ''' delivery date from it. Returns whether a row was found.
    ''' </summary>
    Private Function LireInfoCatalogue() As Boolean
        Dim rs As DataSet, rs1 As DataSet

        OuvrirDataSet("select * from catalogues where id_piece =" & FcStr(vgIdPiece) & " and id_tiers=" & FcStr(vgIdTiers), rs)
        If rs.Tables(0).Rows.Count > 0 Then
            TxtPieces4.Text = AfficheNum(4, rs.Tables(0).Rows(0).Item(3))
            If Not IsDBNull(rs.Tables(0).Rows(0).Item(9)) Then TxtPieces21.Text = rs.Tables(0).Rows(0).Item(9)
            TxtPieces5.Text = AfficheStr(rs.Tables(0).Rows(0).Item(6))
            ' A null unit means no unit, with conversion factor 1.
            If IsDBNull(rs.Tables(0).Rows(0).Item(7)) Then
                CboUnite.SelectedIndex = 0
                TxtPieces6.Text = "1"
            Else
                CboUnite.Text = rs.Tables(0).Rows(0).Item(7)
                TxtPieces6.Text = AfficheNum(4, rs.Tables(0).Rows(0).Item(8))
            End If
            TxtPieces7.Text = AfficheStr(rs.Tables(0).Rows(0).Item(10))
            ' A price in another currency is multiplied by that currency's v_change, e.g.
            ' catalogue price 10 with v_change 1.2 gives 12.
            If vgDeviseCde <> rs.Tables(0).Rows(0).Item(4) Then
                OuvrirDataSet("select v_change from devises where id_devise =" & FcStr(rs.Tables(0).Rows(0).Item(4)), rs1)
                TxtPieces3.Text = AfficheNum(7, rs.Tables(0).Rows(0).Item(2) * rs1.Tables(0).Rows(0).Item(0))
                rs1.Dispose()
            Else
                TxtPieces3.Text = AfficheNum(7, rs.Tables(0).Rows(0).Item(2))
            End If
            ' Column 5 is a delay in days from vgDateCreaCde. Null gives that date itself, and 10
            ' gives it plus 10 days; the save writes the same delay back with DateDiff.
            If IsDBNull(rs.Tables(0).Rows(0).Item(5)) Then
                TxtPieces8.Text = AfficheDate(0, vgDateCreaCde)
            Else
                TxtPieces8.Text = AfficheDate(0, DateAdd(DateInterval.Day, rs.Tables(0).Rows(0).Item(5), vgDateCreaCde))
            End If
            LireInfoCatalogue = True
        Else
            LireInfoCatalogue = False
        End If
        rs.Dispose()

    End Function

	''' <summary>
	''' Validates the visible panel, writes the line in a transaction and closes with OK. Any
	''' validation or database failure beeps or shows message 26 and leaves the form open.
	''' </summary>
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		
		Dim rs As DataSet, lUnit As String, Q_cde As Single, Q_alivrer As Single, Q_us As Short, Q_livree As Single
        Dim SensLigne As Short, Q_ligne As Single

        If vgTypeLigneCde = 0 Then
            ' First pass: required boxes must be filled and numeric and the delivery date must
            ' parse.
            If TxtPieces0.Text = vbNullString Or TesterNumerique_TxtBox(TxtPieces0) = False Or _
            TxtPieces2.Text = vbNullString Or TesterNumerique_TxtBox(TxtPieces2) = False Or _
            TxtPieces3.Text = vbNullString Or TesterNumerique_TxtBox(TxtPieces3) = False Or _
            TesterNumerique_TxtBox(TxtPieces4) = False Or TesterNumerique_TxtBox(TxtPieces6) = False Or _
            TesterNumerique_TxtBox(TxtPieces9) = False Or TesterNumerique_TxtBox(TxtPieces10) = False Or _
            TesterNumerique_TxtBox(TxtPieces21) = False Or IsDate(TxtPieces8.Text) = False Then
                Beep()
                Obj_Res_SYP.Message(26)
                Exit Sub
            End If
            ' Second pass on ranges: line number, price, discount, invoiced values and VAT may be
            ' zero; quantity and conversion factor must be strictly positive.
            If CShort(TxtPieces0.Text) < 0 Or _
            CSng(TxtPieces2.Text) <= 0 Or _
            CSng(TxtPieces3.Text) < 0 Or _
            CSng(TxtPieces4.Text) < 0 Or _
            CSng(TxtPieces6.Text) <= 0 Or _
            CSng(TxtPieces9.Text) < 0 Or _
            CSng(TxtPieces10.Text) < 0 Or _
            CSng(TxtPieces21.Text) < 0 Then
                Beep()
                Obj_Res_SYP.Message(26)
                Exit Sub
            End If
            ' No selected unit is written as SQL null in both lignes and catalogues.
            If CboUnite.SelectedIndex = 0 Then
                lUnit = "null"
            Else
                lUnit = FcStr(CboUnite.Text)
            End If
            ' Quantity in stock units is quantity times conversion factor, e.g. 3 boxes with
            ' factor 12 give 36.
            Q_cde = TxtPieces2.Text * TxtPieces6.Text
            ' On edit only the difference from the stored line goes into the piece totals. A
            ' stored vol_cde 2 with vconv_u 12 counts as 24, so a new 36 adds 12, and a smaller
            ' quantity gives a negative delta.
            If vgActionLigneCde = 1 Then
                ' TxtPieces0.Tag is used as the key of the stored row, so the number typed in
                ' TxtPieces0 can change the row's id_ligne.
                OuvrirDataSet("select vol_cde,vconv_u,qt_livr from lignes where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & TxtPieces0.Tag, rs)
                Q_alivrer = Q_cde - (rs.Tables(0).Rows(0).Item(0) * rs.Tables(0).Rows(0).Item(1))
                Q_livree = rs.Tables(0).Rows(0).Item(2)
                rs.Dispose()
            Else
                Q_alivrer = Q_cde
            End If
            OuvrirDataSet("select unicite from pieces where id_piece =" & FcStr(vgIdPiece), rs)
            Q_us = rs.Tables(0).Rows(0).Item(0)
            rs.Dispose()
            ' The line, the piece totals and the catalogue are written between BeginTransaction
            ' and Commit, and an exception leads to Rollback.
            vgTransaction = vgConnexion.BeginTransaction
            Try
                If vgActionLigneCde = 0 Then
                    ' Values are listed by column position, so they must follow the column order
                    ' of lignes. The amount is quantity times price less discount, e.g. 3 x 10 x
                    ' (1 - 5/100) = 28.5.
                    ExecuteSQL("insert into lignes values(" & FcStr(vgIdCde) & "," & _
                    TxtPieces0.Text & "," & FcStr(TxtPieces1.Text) & "," & _
                    lUnit & _
                    ",null,null,null," & _
                    FcDate(1, TxtPieces8.Text) & ",0," & _
                    FcNum(TxtPieces2.Text) & "," & _
                    FcNum(TxtPieces3.Text) & "," & _
                    FcNum(TxtPieces4.Text) & "," & _
                    FcNum(TxtPieces21.Text) & "," & _
                    FcStr(TxtPieces5.Text) & "," & _
                    FcStr(TxtPieces7.Text) & ",0," & _
                    FcNum(TxtPieces2.Text) & "," & _
                    FcNum(TxtPieces6.Text) & "," & _
                    FcDate(1, TxtPieces8.Text) & "," & _
                    FcNum(TxtPieces9.Text) & ",null," & _
                    FcNum(TxtPieces2.Text * TxtPieces3.Text * (1 - TxtPieces4.Text / 100)) & ",0," & _
                    FcNum(TxtPieces10.Text) & ",0)")
                    ' Order state 0 adds to qt_pcde, any other state to qt_cde; the same choice
                    ' applies on edit.
                    If vgEtatCde = 0 Then
                        ExecuteSQL("update pieces set qt_pcde=qt_pcde+" & FcNum(Q_cde) & _
                        " where id_piece=" & FcStr(vgIdPiece))
                    Else
                        ExecuteSQL("update pieces set qt_cde=qt_cde+" & FcNum(Q_cde) & _
                        " where id_piece=" & FcStr(vgIdPiece))
                    End If
                Else
                    ' The quantity still to deliver is the new quantity minus the quantity already
                    ' delivered, floored at 0: ordering 3 after 5 were delivered leaves 0.
                    Q_ligne = TxtPieces2.Text - Q_livree
                    If Q_ligne < 0 Then Q_ligne = 0
                    ExecuteSQL("update lignes set " & _
                    "id_ligne=" & TxtPieces0.Text & "," & _
                    "id_unit=" & lUnit & "," & _
                    "vol_cde=" & FcNum(TxtPieces2.Text) & "," & _
                    "dlprev=" & FcDate(1, TxtPieces8.Text) & "," & _
                    "prix=" & FcNum(TxtPieces3.Text) & "," & _
                    "v_remise=" & FcNum(TxtPieces4.Text) & "," & _
                    "v_tva=" & FcNum(TxtPieces21.Text) & "," & _
                    "ref_tiers=" & FcStr(TxtPieces5.Text) & "," & _
                    "comm=" & FcStr(TxtPieces7.Text) & "," & _
                    "vconv_u=" & FcNum(TxtPieces6.Text) & "," & _
                    "dd_livr=" & FcDate(1, TxtPieces8.Text) & "," & _
                    "qt_alivrer=" & FcNum(Q_ligne) & "," & _
                    "qtefact=" & FcNum(TxtPieces9.Text) & "," & _
                    "mt_prev=" & FcNum(TxtPieces2.Text * TxtPieces3.Text * (1 - TxtPieces4.Text / 100)) & "," & _
                    "mt_fact=" & FcNum(TxtPieces10.Text) & _
                    " where n_cde=" & FcStr(vgIdCde) & _
                    " and id_ligne=" & TxtPieces0.Tag)
                    If vgEtatCde = 0 Then
                        ExecuteSQL("update pieces set qt_pcde=qt_pcde+" & FcNum(Q_alivrer) & _
                        " where id_piece=" & FcStr(vgIdPiece))
                    Else
                        ExecuteSQL("update pieces set qt_cde=qt_cde+" & FcNum(Q_alivrer) & _
                        " where id_piece=" & FcStr(vgIdPiece))
                    End If
                End If
                ' The catalogue takes the values of the last line saved; the delay is stored as
                ' the day count from vgDateCreaCde to the delivery date.
                If bDejaDansCatalog Then
                    ExecuteSQL("update catalogues set " & _
                           "prix_cat=" & FcNum(TxtPieces3.Text) & "," & _
                           "v_remise=" & FcNum(TxtPieces4.Text) & "," & _
                           "devise=" & FcStr(vgDeviseCde) & "," & _
                           "delai=" & DateDiff(DateInterval.Day, vgDateCreaCde, CDate(TxtPieces8.Text)) & "," & _
                           "ref_tiers=" & FcStr(TxtPieces5.Text) & "," & _
                           "id_unite=" & lUnit & "," & _
                           "vconv_u=" & FcNum(TxtPieces6.Text) & "," & _
                           "v_tva=" & FcNum(TxtPieces21.Text) & _
                           " where id_piece = " & FcStr(vgIdPiece) & " and id_tiers = " & FcStr(vgIdTiers))
                Else
                    ExecuteSQL("insert into catalogues values(" & _
                           FcStr(vgIdTiers) & "," & FcStr(vgIdPiece) & "," & _
                           FcNum(TxtPieces3.Text) & "," & FcNum(TxtPieces4.Text) & "," & _
                           FcStr(vgDeviseCde) & "," & DateDiff(DateInterval.Day, vgDateCreaCde, CDate(TxtPieces8.Text)) & "," & _
                           FcStr(TxtPieces5.Text) & "," & lUnit & "," & _
                           FcNum(TxtPieces6.Text) & "," & FcNum(TxtPieces21.Text) & ",'',0)")
                End If
                vgTransaction.Commit()
                ' Set only for piece lines after a successful commit; free lines leave it
                ' unchanged.
                vgBoolCalcEcrPiece = True
                RetourValide = True
            Catch
                ' Rollback undoes the transaction, and Exit Sub skips setting DialogResult so the
                ' user can correct the input.
                vgTransaction.Rollback()
                Obj_Res_SYP.Message(26)
                Exit Sub
            End Try
        Else
            ' Free lines need a line number, quantity and price present and numeric, and a
            ' parsable delivery date.
            If TxtPieces11.Text = vbNullString Or TesterNumerique_TxtBox(TxtPieces11) = False Or _
            TxtPieces13.Text = vbNullString Or TesterNumerique_TxtBox(TxtPieces13) = False Or _
            TxtPieces14.Text = vbNullString Or TesterNumerique_TxtBox(TxtPieces14) = False Or _
            TesterNumerique_TxtBox(TxtPieces15) = False Or TesterNumerique_TxtBox(TxtPieces18) = False Or _
            TesterNumerique_TxtBox(TxtPieces19) = False Or IsDate(TxtPieces17.Text) = False Then
                Beep()
                Obj_Res_SYP.Message(26)
                Exit Sub
            End If
            If CShort(TxtPieces11.Text) < 0 Or _
            CSng(TxtPieces13.Text) <= 0 Or _
            CSng(TxtPieces14.Text) < 0 Or _
            CSng(TxtPieces15.Text) < 0 Or _
            CSng(TxtPieces18.Text) < 0 Or _
            CSng(TxtPieces19.Text) < 0 Then
                Beep()
                Obj_Res_SYP.Message(26)
                Exit Sub
            End If
            ' The first option is saved as type_ligne 1 and the second as 2; piece lines are
            ' written with 0 in that position.
            If RdbType0.Checked Then SensLigne = 1 Else SensLigne = 2
            vgTransaction = vgConnexion.BeginTransaction
            Try
                If vgActionLigneCde = 0 Then
                    ExecuteSQL("insert into lignes values(" & FcStr(vgIdCde) & "," & _
                    TxtPieces11.Text & ",null," & _
                    "null,null,null,null," & _
                    FcDate(1, TxtPieces17.Text) & "," & _
                    SensLigne & "," & _
                    FcNum(TxtPieces13.Text) & "," & _
                    FcNum(TxtPieces14.Text) & "," & _
                    FcNum(TxtPieces15.Text) & "," & _
                    FcNum(TxtPieces22.Text) & "," & _
                    "null," & _
                    FcStr(TxtPieces16.Text) & ",0," & _
                    FcNum(TxtPieces13.Text) & ",1," & _
                    FcDate(1, TxtPieces17.Text) & "," & _
                    FcNum(TxtPieces18.Text) & "," & _
                    FcStr(TxtPieces12.Text) & "," & _
                    FcNum(TxtPieces13.Text * TxtPieces14.Text * (1 - TxtPieces15.Text / 100)) & ",0," & _
                    FcNum(TxtPieces19.Text) & ",0)")
                Else
                    ' Here the database computes qt_alivrer as the new quantity minus qt_livr with
                    ' no lower bound, and neither piece totals nor catalogue are touched.
                    ExecuteSQL("update lignes set " & _
                    "id_ligne=" & TxtPieces11.Text & "," & _
                    "type_ligne=" & SensLigne & "," & _
                    "vol_cde=" & FcNum(TxtPieces13.Text) & "," & _
                    "dlprev=" & FcDate(1, TxtPieces17.Text) & "," & _
                    "prix=" & FcNum(TxtPieces14.Text) & "," & _
                    "v_remise=" & FcNum(TxtPieces15.Text) & "," & _
                    "v_tva=" & FcNum(TxtPieces22.Text) & "," & _
                    "comm=" & FcStr(TxtPieces16.Text) & "," & _
                    "dd_livr=" & FcDate(1, TxtPieces17.Text) & "," & _
                    "qt_alivrer=" & FcNum(TxtPieces13.Text) & "-qt_livr," & _
                    "qtefact=" & FcNum(TxtPieces18.Text) & "," & _
                    "mt_prev=" & FcNum(TxtPieces13.Text * TxtPieces14.Text * (1 - TxtPieces15.Text / 100)) & "," & _
                    "mt_fact=" & FcNum(TxtPieces19.Text) & "," & _
                    "lib_mo=" & FcStr(TxtPieces12.Text) & _
                    " where n_cde=" & FcStr(vgIdCde) & _
                    " and id_ligne=" & TxtPieces11.Tag)
                End If
                vgTransaction.Commit()
                RetourValide = True
            Catch
                vgTransaction.Rollback()
                Obj_Res_SYP.Message(26)
                Exit Sub
            End Try
        End If

        ' Reached only after a commit; setting DialogResult closes the modal form.
        Me.DialogResult = DialogResult.OK

    End Sub

	''' <summary>
	''' Both delivery date boxes share the date helpers for typing, double-click and leaving focus.
	''' </summary>
	Private Sub TxtPieces_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces17.TextChanged, TxtPieces8.TextChanged
		ChangeChampDate(eventSender)
	End Sub
	
	Private Sub TxtPieces_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces17.DoubleClick, TxtPieces8.DoubleClick
		DoubleClicChampDate(eventSender)
	End Sub

    Private Sub TxtPieces_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPieces17.Leave, TxtPieces8.Leave
        QuitteChampDate(eventSender)
    End Sub
    Private Sub CmdVA1_Click(sender As Object, e As EventArgs) Handles CmdVA1.Click
        ' Cancel writes nothing and reports failure through RetourValide.
        RetourValide = False
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
