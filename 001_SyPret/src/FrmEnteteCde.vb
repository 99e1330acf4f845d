''' <summary>
''' Dialog that creates, edits or copies an order header in the commandes table, with vgActionCde
''' choosing the mode: 0 new, 1 edit, 2 copy of order vgIdCde. Load fills the lookup lists, then
''' either sets defaults and a fresh number from CalculNumCde or reads the stored order through
''' AfficheCdeEnCours, which also records the prior state in iEtatCdeAvant. The tiers, contact and
''' emitter combos write their choice into strTiers, strContact and strEmetteur on LostFocus, and
''' choosing a tiers pulls its defaults through AfficheDonneesTiers. The OK button validates and
''' writes the order. It moves line quantities between the qt_pcde and qt_cde counters of pieces
''' when the state changes or lines are copied. It then passes the result to the caller through the
''' vg globals and RetourValide.
''' </summary>
Friend Class FrmEnteteCde
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' State the order had when the dialog opened: -1 for a new order, otherwise column 13 of the
    ''' stored row. CmdVa0 compares it with the new state to decide whether piece quantities must
    ''' move.
    ''' </summary>
    Dim iEtatCdeAvant As Short
    ''' <summary>
    ''' Contact, emitter and tiers choices, set by the combos' LostFocus handlers; an empty string
    ''' means nothing is chosen.
    ''' </summary>
    Dim strContact As String
    Dim strEmetteur As String
    ''' <summary>
    ''' Must be non-empty for CmdVa0 to save, and it filters the contact list.
    ''' </summary>
    Dim strTiers As String

    ''' <summary>
    ''' Saves the order. It validates the required fields, builds SQL literals for the optional
    ''' ones, then updates the commandes row (action 1) or inserts one (actions 0 and 2). A runtime
    ''' error after validation jumps to erreur, shows message 26 and leaves the form open;
    ''' statements already executed stay applied.
    ''' </summary>
    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
        Dim rs As DataSet
        Dim RR As DataSet
        Dim strDateRappel As String
        Dim strDateRelance As String
        Dim iPriorite As Short
        Dim iEtat As Short
        Dim strTiersSql As String
        Dim SQL As String

        ' Quantity moved per line: the line volume times its conversion factor when one is stored.
        Dim QteIntegrer As Single '2/09/2019

        ' Required: both dates, a currency past the first list entry, a numeric exchange rate and
        ' a tiers. VB's And evaluates every test even when an earlier one fails.
        If IsDate(TxtCde1.Text) And IsDate(TxtCde2.Text) And CboFK0.SelectedIndex > 0 And TesterNumerique_TxtBox(TxtCde4) And strTiers <> "" Then
            On Error GoTo erreur
            ' A zero or negative exchange rate is replaced by 1 before it is stored.
            If CDbl(TxtCde4.Text) <= 0 Then
                TxtCde4.Text = "1"
            End If
            ' A blank or non-numeric priority is saved as 0.
            If Not TesterNumerique_TxtBox(TxtCde3) Then
                iPriorite = CShort(0)
            Else
                iPriorite = CShort(TxtCde3.Text)
            End If
            If Not TesterNumerique_TxtBox(TxtCde19) Then TxtCde19.Text = "0"
            ' Once an order is past state 1, an edit keeps that state, because the radios are
            ' disabled then. Only a copy takes the state from the radios again. New orders have -1
            ' here and always use the radios.
            If iEtatCdeAvant > 1 Then
                If vgActionCde = 2 Then
                    If RdbEtat0.Checked Then
                        iEtat = CShort(0)
                    Else
                        iEtat = CShort(1)
                    End If
                Else
                    iEtat = iEtatCdeAvant
                End If
            Else
                If RdbEtat0.Checked Then
                    iEtat = CShort(0)
                Else
                    iEtat = CShort(1)
                End If
            End If
            ' Optional text fields become the unquoted SQL literal null when empty; otherwise
            ' FcStr turns them into a quoted string.
            If strContact = "" Then
                strTiersSql = "null"
            Else
                strTiersSql = FcStr(strContact)
            End If
            ' SQL holds the emitter literal here, not a statement; with no emitter chosen, the
            ' current user name vgNomUtil is recorded.
            If strEmetteur = "" Then
                SQL = FcStr(vgNomUtil)
            Else
                SQL = FcStr(strEmetteur)
            End If
            ' Dates that don't parse are stored as null rather than rejected.
            If Not IsDate(TxtCde15.Text) Then
                strDateRappel = "null"
            Else
                strDateRappel = FcDate(1, TxtCde15.Text)
            End If
            If Not IsDate(TxtCde17.Text) Then
                strDateRelance = "null"
            Else
                strDateRelance = FcDate(1, TxtCde17.Text)
            End If
            If vgActionCde = 1 Then
                Dim etatCde As String
                ' The radios are disabled only for edited orders past state 1, so leaving etat_cde
                ' out keeps their stored state untouched.
                If RdbEtat0.Enabled Then
                    etatCde = ",etat_cde = " & iEtat
                Else
                    etatCde = ""
                End If
                ' Rewrites every header column, the key included: the row is found by the old
                ' number vgIdCde and given the number in TxtCde0.
                ExecuteSQL("update commandes set n_cde=" & FcStr(TxtCde0.Text) & "," & _
                                               "id_tiers=" & FcStr(strTiers) & "," & _
                                               "id_devise=" & FcStr(CboFK0.Text) & "," & _
                                               "comm=" & FcStr(TxtCde8.Text) & "," & _
                                               "dcde=" & FcDate(1, TxtCde1.Text) & "," & _
                                               "dlivrdem=" & FcDate(1, TxtCde2.Text) & "," & _
                                               "emetteur=" & SQL & "," & _
                                               "nomdestitiers=" & strTiersSql & "," & _
                                               "priorite=" & iPriorite & "," & _
                                               "remise=" & FcNum(TxtCde11.Text) & "," & _
                                               "mtav_ded=" & FcNum(TxtCde19.Text) & "," & _
                                               "frais_cde=" & FcNum(TxtCde12.Text) & "," & _
                                               "v_tva=" & FcNum(TxtCde13.Text) & "," & _
                                               "c_paie=" & FcStr(TxtCde10.Text) & "," & _
                                               "c_livr=" & FcStr(TxtCde9.Text) & "," & _
                                               "dt_offre=" & strDateRappel & "," & _
                                               "offre=" & FcStr(TxtCde14.Text) & "," & _
                                               "d_fact=" & strDateRelance & "," & _
                                               "reffact=" & FcStr(TxtCde16.Text) & "," & _
                                               "mt_fact=" & FcNum(TxtCde18.Text) & "," & _
                                               "mt_paye=" & FcNum(TxtCde5.Text) & "," & _
                                               "rem_interne=" & FcStr(TxtCde7.Text) & _
                                               etatCde & "," & _
                                               "num_cpta=" & FcStr(TxtCde6.Text) & "," & _
                                               "v_change=" & FcNum(TxtCde4.Text) & _
                                               " where n_cde =" & FcStr(vgIdCde))
                ' On edit, a state change can only be between 0 and 1, since higher states keep
                ' their value. It moves each piece line's quantity between the qt_pcde and qt_cde
                ' counters.
                If iEtatCdeAvant <> iEtat Then
                    ' Lines are read by the number just saved, which the update has already
                    ' written to the header.
                    OuvrirDataSet("select id_piece,vol_cde,type_ligne,vconv_u from lignes where n_cde=" & FcStr(TxtCde0.Text), rs)
                    ' Going from state 0 to 1, the quantity leaves qt_pcde and enters qt_cde; the
                    ' Else branch does the reverse for 1 to 0.
                    If iEtatCdeAvant = 0 Then
                        For i As Integer = 0 To rs.Tables(0).Rows.Count - 1
                            ' Only lines with type_ligne 0 touch the piece counters; other line
                            ' types are skipped.
                            If rs.Tables(0).Rows(i).Item(2) = 0 Then
                                If IsDBNull(rs.Tables(0).Rows(i).Item(3)) Then
                                    QteIntegrer = CSng(rs.Tables(0).Rows(i).Item(1))
                                Else
                                    ' With vol_cde 10 and vconv_u 2.5 the piece counters move by
                                    ' 25; a null factor means the volume is used as is.
                                    QteIntegrer = CSng(rs.Tables(0).Rows(i).Item(1) * rs.Tables(0).Rows(i).Item(3))
                                End If
                                ExecuteSQL("update pieces set qt_pcde=qt_pcde-" & FcNum(QteIntegrer) & ",qt_cde=qt_cde+" & FcNum(QteIntegrer) & _
                                                " where id_piece=" & FcStr(rs.Tables(0).Rows(i).Item(0)))
                            End If
                        Next
                    Else
                        For i As Integer = 0 To rs.Tables(0).Rows.Count - 1
                            If rs.Tables(0).Rows(i).Item(2) = 0 Then
                                If IsDBNull(rs.Tables(0).Rows(i).Item(3)) Then
                                    QteIntegrer = CSng(rs.Tables(0).Rows(i).Item(1))
                                Else
                                    QteIntegrer = CSng(rs.Tables(0).Rows(i).Item(1) * rs.Tables(0).Rows(i).Item(3))
                                End If
                                ExecuteSQL("update pieces set qt_pcde=qt_pcde+" & FcNum(QteIntegrer) & ",qt_cde=qt_cde-" & FcNum(QteIntegrer) & _
                                                " where id_piece=" & FcStr(rs.Tables(0).Rows(i).Item(0)))
                            End If
                        Next
                    End If
                    rs.Dispose()
                End If


            Else
                ' Values are positional and must follow the column order of commandes.
                ' AfficheCdeEnCours reads the same positions back: 13 is the state, 31 the
                ' exchange rate. Invoice-related slots start as null or 0.
                ExecuteSQL("insert into commandes values(" & FcStr(TxtCde0.Text) & "," & _
                                                            "null," & _
                                                            FcStr(CboFK0.Text) & "," & _
                                                            FcStr(strTiers) & "," & _
                                                            "null," & _
                                                            "null," & _
                                                            "null," & _
                                                            FcStr(TxtCde8.Text) & "," & _
                                                            FcDate(1, TxtCde1.Text) & "," & _
                                                            FcDate(1, TxtCde2.Text) & "," & _
                                                            SQL & "," & _
                                                            strTiersSql & "," & _
                                                            iPriorite & "," & _
                                                            iEtat & "," & _
                                                            "0," & _
                                                            FcNum(TxtCde11.Text) & "," & _
                                                            FcNum(TxtCde19.Text) & "," & _
                                                            FcNum(TxtCde12.Text) & "," & _
                                                            FcNum(TxtCde13.Text) & "," & _
                                                            FcStr(TxtCde10.Text) & "," & _
                                                            FcStr(TxtCde9.Text) & "," & _
                                                            "0," & _
                                                            strDateRappel & "," & _
                                                            FcStr(TxtCde14.Text) & "," & _
                                                            "null," & _
                                                            strDateRelance & "," & _
                                                            FcStr(TxtCde16.Text) & "," & _
                                                            FcNum(TxtCde18.Text) & "," & _
                                                            FcNum(TxtCde5.Text) & "," & _
                                                            FcStr(TxtCde7.Text) & "," & _
                                                            FcStr(TxtCde6.Text) & "," & _
                                                            FcNum(TxtCde4.Text) & "," & _
                                                            "0," & _
                                                            "0" & _
                                                            ")")
                ' A copy duplicates every line of the source order vgIdCde under the new number.
                ' Each copy takes this form's requested delivery date, and several tracking
                ' columns are reset to null or 0.
                If vgActionCde = 2 Then
                    OuvrirDataSet("select * from lignes where n_cde=" & FcStr(vgIdCde), rs)
                    For i As Integer = 0 To rs.Tables(0).Rows.Count - 1
                        ' Positions must match the lignes column order; column 9 of the source
                        ' line fills two positions of the new row.
                        ExecuteSQL("insert into lignes values(" & FcStr(TxtCde0.Text) & "," &
                                                               rs.Tables(0).Rows(i).Item(1) & "," &
                                                               FcStr(rs.Tables(0).Rows(i).Item(2)) & "," &
                                                               FcStr(rs.Tables(0).Rows(i).Item(3)) & "," &
                                                               "null,null,null," &
                                                               FcDate(1, TxtCde2.Text) & "," &
                                                               rs.Tables(0).Rows(i).Item(8) & "," &
                                                               FcNum(rs.Tables(0).Rows(i).Item(9)) & "," &
                                                               FcNum(rs.Tables(0).Rows(i).Item(10)) & "," &
                                                               FcNum(rs.Tables(0).Rows(i).Item(11)) & "," &
                                                               FcNum(rs.Tables(0).Rows(i).Item(12)) & ",null," &
                                                               FcStr(rs.Tables(0).Rows(i).Item(14)) & ",0," &
                                                               FcNum(rs.Tables(0).Rows(i).Item(9)) & "," &
                                                               FcNum(rs.Tables(0).Rows(i).Item(17)) & ",null,0," &
                                                               FcStr(rs.Tables(0).Rows(i).Item(20)) & "," &
                                                               FcNum(rs.Tables(0).Rows(i).Item(21)) &
                                                               ",0,0,0)")

                        ' Only lines whose column 8 is 0 affect piece counters. The quantity is
                        ' column 9 times column 17, or column 9 alone when 17 is null.
                        If rs.Tables(0).Rows(i).Item(8) = 0 Then
                            If IsDBNull(rs.Tables(0).Rows(i).Item(17)) Then
                                QteIntegrer = CSng(rs.Tables(0).Rows(i).Item(9))
                            Else
                                QteIntegrer = CSng(rs.Tables(0).Rows(i).Item(9) * rs.Tables(0).Rows(i).Item(17))
                            End If
                            ' In state 0 the copied quantity is added to qt_pcde. Otherwise it is
                            ' added to qt_cde, and the tiers gets a catalogue entry for the piece
                            ' if it lacks one.
                            If RdbEtat0.Checked Then
                                ExecuteSQL("update pieces set qt_pcde = qt_pcde + " & FcNum(QteIntegrer) & _
                                                " where id_piece = " & FcStr(rs.Tables(0).Rows(i).Item(2)))
                            Else
                                ' mode independant
                                ExecuteSQL("update pieces set qt_cde= qt_cde + " & FcNum(QteIntegrer) & " where id_piece = " & FcStr(rs.Tables(0).Rows(i).Item(2)))
                                OuvrirDataSet("select delai from catalogues where id_piece =" & FcStr(rs.Tables(0).Rows(i).Item(2)) & " and id_tiers=" & FCStr(strTiers), RR)
                                If RR.Tables(0).Rows.Count = 0 Then
                                    ' The new catalogue row takes price columns from the line. Its
                                    ' lead time is the absolute day gap between the order date and
                                    ' the requested delivery date, so an order date 12 days before
                                    ' delivery gives 12.
                                    ExecuteSQL("insert into catalogues values(" & FcStr(strTiers) & "," & FcStr(rs.Tables(0).Rows(i).Item(2)) & "," & FcNum(rs.Tables(0).Rows(i).Item(10)) & "," & FcNum(rs.Tables(0).Rows(i).Item(11)) & "," & FcStr(CboFK0.Text) & "," & Math.Abs(DateDiff(DateInterval.Day, CDate(TxtCde2.Text), CDate(TxtCde1.Text))) & ",''," & FCStr(rs.Tables(0).Rows(i).Item(3)) & "," & FcNum(rs.Tables(0).Rows(i).Item(17)) & "," & FcNum(rs.Tables(0).Rows(i).Item(12)) & ",'',0)")
                                    vgBoolCalcEcrPiece = True
                                End If
                                RR.Dispose()
                            End If
                        End If
                    Next
                    rs.Dispose()
                End If
            End If

            ' Reached only on success; the caller reads RetourValide and these globals to pick up
            ' the order just saved.
            RetourValide = True
            vgIdCde = TxtCde0.Text
            vgEtatCde = iEtat
            vgIdTiers = strTiers
            vgDateCreaCde = CDate(TxtCde1.Text)
            vgDeviseCde = CboFK0.Text
            vgBoolCalcEcrPiece = True
        Else
            ' A failed validation shows message 26 and exits before Me.Close, so the user can
            ' correct the fields.
            Obj_Res_SYP.Message(26, "")
            Exit Sub
        End If

        Me.Close()
        Exit Sub
' Reached on a runtime error after validation; the form stays open and the globals keep their
' previous values.
erreur:
        Obj_Res_SYP.Message(26, "")
    End Sub

    ''' <summary>
    ''' Initialises the buttons, the tiers, emitter and currency lists and all labels, then prepares
    ''' the fields according to vgActionCde.
    ''' </summary>
    Private Sub FrmEnteteCde_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
        ' Only tiers with fourni = 1 are offered.
        RemplirC1Combo(C1Cbo_Tiers, LireChaine(104), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where fourni=1", "id_tiers", True, False, True, False)
        RemplirC1Combo(C1Cbo_Emetteur, LireChaine(407), "utilisateurs", 2, LireChaine(88) & ";" & LireChaine(142), "nom,prenom", "", "nom", True, False, False, False)

        RemplirCbo("devises", "id_devise", "", CboFK0, True, False, True)

        LblCde0.Text = LireChaine(432)
        LblCde1.Text = LireChaine(433)
        LblCde2.Text = LireChaine(434)
        LblCde3.Text = LireChaine(183)
        LblCde4.Text = LireChaine(103)
        LblCde5.Text = LireChaine(108)
        LblCde8.Text = LireChaine(435)
        LblCde11.Text = LireChaine(426)
        LblCde12.Text = LireChaine(31)
        LblCde13.Text = LireChaine(100)
        LblCde14.Text = LireChaine(99)
        LblCde15.Text = LireChaine(488)
        LblCde16.Text = LireChaine(442)
        LblCde17.Text = LireChaine(102)
        LblCde18.Text = LireChaine(443)
        LblCde19.Text = LireChaine(444)
        LblCde20.Text = LireChaine(445)
        LblCde21.Text = LireChaine(446)
        LblCde22.Text = LireChaine(447)
        LblCde23.Text = LireChaine(448)
        LblCde24.Text = LireChaine(452)
        LblCde25.Text = LireChaine(104)
        LblCde26.Text = LireChaine(648)
        LblCde27.Text = LireChaine(407)
        RdbEtat0.Text = LireChaine(453)
        RdbEtat1.Text = LireChaine(264) 'Cde
        ' New order: today's dates, the default currency, rate 1, zero amounts and the current
        ' user as emitter. Setting iEtatCdeAvant to -1 makes CmdVa0 take the state from the
        ' radios.
        If vgActionCde = 0 Then
            Me.Text = LireChaine(429)
            C1Cbo_Contact.Text = LireChaine(648)
            TxtCde1.Text = AfficheDate(0, Today)
            TxtCde2.Text = AfficheDate(0, Today)
            CboFK0.Text = vgDevise
            TxtCde4.Text = "1"
            TxtCde11.Text = "0"
            TxtCde12.Text = "0"
            TxtCde19.Text = "0"
            strTiers = ""
            strContact = ""
            C1Cbo_Emetteur.Text = vgNomUtil
            strEmetteur = vgNomUtil

            TxtCde0.Text = CalculNumCde()
            iEtatCdeAvant = -1
        Else
            ' Copy mode needs a fresh number before AfficheCdeEnCours runs, since that method
            ' overwrites TxtCde0 only in edit mode.
            If vgActionCde = 1 Then
                Me.Text = LireChaine(430)
            Else
                Me.Text = LireChaine(431)
                TxtCde0.Text = CalculNumCde()
            End If
            AfficheCdeEnCours()
        End If

    End Sub

    ''' <summary>
    ''' Builds the next order number from existing ones, newest first by date then by number. It
    ''' increments the trailing digit run of a number, keeping its prefix and width, and returns the
    ''' first candidate not already in commandes. Returns an empty string when no order number ends
    ''' in a digit.
    ''' </summary>
    Private Function CalculNumCde() As String
        Dim rs As DataSet
        Dim rs2 As DataSet
        Dim i As Integer
        Dim j As Short
        Dim k As Short
        Dim l As String
        Dim valide As Boolean
        Dim nouvnum As Boolean

        On Error GoTo Erreur
        nouvnum = False
        CalculNumCde = ""
        OuvrirDataSet("select n_cde,dcde from commandes order by dcde desc,n_cde desc", rs)
        i = 0
        ' Stops at the first free candidate; numbers without trailing digits are skipped.
        Do While i < rs.Tables(0).Rows.Count And Not nouvnum
            valide = True
            j = CShort(Len(rs.Tables(0).Rows(i).Item(0)))
            k = 1
            ' Counts trailing digits from the right. For CDE0099 (length 7), positions 7 to 4 are
            ' digits, and E at position 3 stops the loop with k = 5.
            Do While k <= j And valide
                If Mid(rs.Tables(0).Rows(i).Item(0), j - k + 1, 1) >= "0" And Mid(rs.Tables(0).Rows(i).Item(0), j - k + 1, 1) <= "9" Then
                    k = k + 1
                Else
                    valide = False
                End If
            Loop
            ' The loop leaves k one past the last digit, so this gives the digit count, 4 in the
            ' example.
            k = k - 1
            If k > 0 Then
                ' Adds 1 to the digit run and left-pads with zeros to the same width: 0099 becomes
                ' 100, then 0100.
                l = LTrim(Str(CInt(Strings.Right(rs.Tables(0).Rows(i).Item(0), k)) + 1))
                Do While Len(l) < k
                    l = "0" & l
                Loop
                ' Right with k + 1 keeps a carry digit when the run overflows its width: A99
                ' becomes A100, while CDE0099 becomes CDE0100.
                CalculNumCde = Strings.Left(rs.Tables(0).Rows(i).Item(0), Len(rs.Tables(0).Rows(i).Item(0)) - k) & LTrim(Strings.Right(l, k + 1))
                OuvrirDataSet("select n_cde from commandes where n_cde=" & FcStr(CalculNumCde), rs2)
                If rs2.Tables(0).Rows.Count = 0 Then
                    nouvnum = True
                End If
                rs2.Dispose()
            End If
            i = i + 1
        Loop
        rs.Dispose()
        Exit Function

' On error, the value built so far is returned.
Erreur:
        rs.Dispose()
        Exit Function
    End Function

    ''' <summary>
    ''' Loads order vgIdCde into the form for edit (1) or copy (2); column positions follow the
    ''' insert in CmdVa0.
    ''' </summary>
    Private Sub AfficheCdeEnCours()
        Dim rs As DataSet
        OuvrirDataSet("select * from commandes where n_cde=" & FcStr(vgIdCde), rs)
        If vgActionCde = 1 Then
            TxtCde0.Text = rs.Tables(0).Rows(0).Item(0)
        End If

        ' CmdVa0 uses this to detect a state change, and the code below uses it to decide whether
        ' the state may still be changed.
        iEtatCdeAvant = rs.Tables(0).Rows(0).Item(13)

        If iEtatCdeAvant = 0 Then
            RdbEtat0.Checked = True
        Else
            RdbEtat1.Checked = True
            ' Only edits of orders past state 1 lock the radios; a copy always lets the user
            ' choose.
            If vgActionCde = 1 Then
                If iEtatCdeAvant > 1 Then
                    RdbEtat0.Enabled = False
                    RdbEtat1.Enabled = False
                End If
            End If
        End If

        ' A copy gets today's dates, while an edit shows the stored order and delivery dates.
        If vgActionCde = 1 Then
            TxtCde1.Text = AfficheDate(0, rs.Tables(0).Rows(0).Item(8))
            TxtCde2.Text = AfficheDate(0, rs.Tables(0).Rows(0).Item(9))
        Else
            TxtCde1.Text = AfficheDate(0, Today)
            TxtCde2.Text = AfficheDate(0, Today)
        End If

        TxtCde3.Text = AfficheNum(4, rs.Tables(0).Rows(0).Item(12))
        TxtCde4.Text = rs.Tables(0).Rows(0).Item(31)
        TxtCde6.Text = AfficheStr(rs.Tables(0).Rows(0).Item(30))
        TxtCde7.Text = AfficheStr(rs.Tables(0).Rows(0).Item(29))
        TxtCde8.Text = AfficheStr(rs.Tables(0).Rows(0).Item(7))
        TxtCde9.Text = AfficheStr(rs.Tables(0).Rows(0).Item(20))
        TxtCde10.Text = AfficheStr(rs.Tables(0).Rows(0).Item(19))
        TxtCde11.Text = AfficheNum(4, rs.Tables(0).Rows(0).Item(15))
        TxtCde12.Text = AfficheNum(4, rs.Tables(0).Rows(0).Item(17))
        TxtCde13.Text = AfficheNum(4, rs.Tables(0).Rows(0).Item(18))
        TxtCde14.Text = AfficheStr(rs.Tables(0).Rows(0).Item(23))
        TxtCde15.Text = AfficheDate(0, rs.Tables(0).Rows(0).Item(22))
        ' Invoice reference, date, amounts and the deducted amount are not carried into a copy;
        ' CmdVa0 then stores 0 for the empty deduction field.
        If vgActionCde <> 2 Then
            TxtCde16.Text = AfficheStr(rs.Tables(0).Rows(0).Item(26))
            TxtCde17.Text = AfficheDate(0, rs.Tables(0).Rows(0).Item(25))
            TxtCde18.Text = AfficheNum(5, rs.Tables(0).Rows(0).Item(27))
            TxtCde19.Text = AfficheNum(5, rs.Tables(0).Rows(0).Item(16))
            TxtCde5.Text = AfficheNum(5, rs.Tables(0).Rows(0).Item(28))
        End If
        strTiers = rs.Tables(0).Rows(0).Item(3)
        C1Cbo_Tiers.Text = strTiers
        ' The contact list is limited to the contacts of the order's tiers.
        RemplirC1Combo(C1Cbo_Contact, LireChaine(648), "contacts", 2, LireChaine(88) & ";" & LireChaine(142), "nom_ct,prenom_ct", "where id_tiers = " & FcStr(strTiers), "nom_ct", True, False, False, False)
        ' From here on, errors are ignored and the next statement runs, so a null contact, emitter
        ' or currency doesn't stop the load.
        On Error Resume Next
        If IsDBNull(rs.Tables(0).Rows(0).Item(11)) Then
            strContact = ""
        Else
            strContact = rs.Tables(0).Rows(0).Item(11)
            C1Cbo_Contact.Text = strContact
        End If

        ' A null emitter shows placeholder text and leaves strEmetteur empty, so saving records
        ' the current user.
        If IsDBNull(rs.Tables(0).Rows(0).Item(10)) Then
            C1Cbo_Emetteur.Text = LireChaine(109)
            strEmetteur = ""
        Else
            strEmetteur = rs.Tables(0).Rows(0).Item(10)
            C1Cbo_Emetteur.Text = strEmetteur
        End If
        CboFK0.Text = rs.Tables(0).Rows(0).Item(2)
        ' Setting the currency reloads its current rate; an edited order keeps its stored rate.
        If vgActionCde = 1 Then
            TxtCde4.Text = rs.Tables(0).Rows(0).Item(31)
        End If
        rs.Dispose()
    End Sub

    ''' <summary>
    ''' The four date boxes share the date-field helpers for typing, double-click and leaving.
    ''' </summary>
    Private Sub TxtCde_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtCde17.TextChanged, TxtCde15.TextChanged, TxtCde2.TextChanged, TxtCde1.TextChanged
        ChangeChampDate(CType(eventSender, TextBox))
    End Sub

    Private Sub TxtCde_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtCde17.DoubleClick, TxtCde15.DoubleClick, TxtCde2.DoubleClick, TxtCde1.DoubleClick
        DoubleClicChampDate(CType(eventSender, TextBox))
    End Sub

    Private Sub TxtCde_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtCde17.Leave, TxtCde15.Leave, TxtCde2.Leave, TxtCde1.Leave
        QuitteChampDate(CType(eventSender, TextBox))
    End Sub

    ''' <summary>
    ''' Copies the tiers' defaults into the form: currency, payment and delivery terms, discount and
    ''' VAT. The delivery date becomes today plus the tiers' delai in days, so delai 30 gives today
    ''' + 30. A null currency or delai leaves that field as it was, and setting the currency also
    ''' reloads the exchange rate.
    ''' </summary>
    Private Sub AfficheDonneesTiers()
        Dim rs As DataSet
        OuvrirDataSet("select id_devise,delai,c_paie,c_livr,v_remise,v_tva from tiers where id_tiers=" & FcStr(strTiers), rs)
        If rs.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(rs.Tables(0).Rows(0).Item(0)) Then CboFK0.Text = rs.Tables(0).Rows(0).Item(0)
            If Not IsDBNull(rs.Tables(0).Rows(0).Item(1)) Then TxtCde2.Text = DateAdd(DateInterval.Day, CDbl(rs.Tables(0).Rows(0).Item(1)), Today)
            TxtCde10.Text = AfficheStr(rs.Tables(0).Rows(0).Item(2))
            TxtCde9.Text = AfficheStr(rs.Tables(0).Rows(0).Item(3))
            TxtCde11.Text = AfficheNum(4, rs.Tables(0).Rows(0).Item(4))
            TxtCde13.Text = AfficheNum(4, rs.Tables(0).Rows(0).Item(5))
        End If
        rs.Dispose()
    End Sub

    ''' <summary>
    ''' Cancel: closes without saving and tells the caller so through RetourValide.
    ''' </summary>
    Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
        RetourValide = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entry 1 opens the currency creation dialog. Entries past 1 are real currencies whose current
    ''' rate is loaded into TxtCde4. Entry 0 does nothing here and is rejected when saving.
    ''' </summary>
    Private Sub CboFK0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboFK0.SelectedIndexChanged
        Dim rs As DataSet
        If CboFK0.SelectedIndex = 1 Then
            NumDElem = 5
            Dim F As New FrmDElem
            F.ShowDialog()
            RemplirCbo("devises", "id_devise", "", CboFK0, True, False, True)
            ' vgDernValCrea holds the value the dialog created, or is empty if none; the list is
            ' reloaded first so that value can be selected.
            If vgDernValCrea = "" Then
                CboFK0.SelectedIndex = 0
            Else
                CboFK0.SelectedItem = vgDernValCrea
            End If
        ElseIf CboFK0.SelectedIndex > 1 Then
            OuvrirDataSet("select v_change from devises where id_devise=" & FcStr(CboFK0.Text), rs)
            TxtCde4.Text = rs.Tables(0).Rows(0).Item(0)
            rs.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Entry 0 counts as no choice; CmdVa0 then records the current user as emitter.
    ''' </summary>
    Private Sub C1Cbo_Emetteur_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Emetteur.LostFocus
        If C1Cbo_Emetteur.SelectedIndex > 0 Then
            strEmetteur = C1Cbo_Emetteur.Text
        Else
            strEmetteur = ""
        End If
    End Sub

    ''' <summary>
    ''' Entry 0 counts as no choice, and the contact is then saved as null.
    ''' </summary>
    Private Sub C1Cbo_Contact_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Contact.LostFocus
        If C1Cbo_Contact.SelectedIndex > 0 Then
            strContact = C1Cbo_Contact.Text
        Else
            strContact = ""
        End If
    End Sub

    ''' <summary>
    ''' Moving focus away from the tiers combo fires its LostFocus handler, which applies the
    ''' choice.
    ''' </summary>
    Private Sub C1Cbo_Tiers_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Tiers.Close
        TxtCde3.Select()
    End Sub

    ''' <summary>
    ''' Entry 1 opens the tiers creation form, reloads the currency and tiers lists, and clears
    ''' tiers and contact so the user picks again. Choosing a different tiers loads its defaults and
    ''' contact list. Reselecting the same tiers exits early and keeps the chosen contact, and entry
    ''' 0 clears the tiers.
    ''' </summary>
    Private Sub C1Cbo_Tiers_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Tiers.LostFocus
        If C1Cbo_Tiers.SelectedIndex = 1 Then
            Dim F As New FrmTiers
            F.ShowDialog()
            RemplirCbo("devises", "id_devise", "", CboFK0, True, False, True)
            CboFK0.Text = vgDevise
            RemplirC1Combo(C1Cbo_Tiers, LireChaine(104), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where fourni = 1", "id_tiers", True, False, True, False)
            strTiers = ""
            C1Cbo_Contact.Text = LireChaine(109)
            strContact = ""
        Else
            If C1Cbo_Tiers.SelectedIndex > 0 Then
                If strTiers <> C1Cbo_Tiers.Text Then
                    strTiers = C1Cbo_Tiers.Text
                    AfficheDonneesTiers()
                Else
                    Exit Sub
                End If
            Else
                strTiers = ""
            End If
            ' The contact list follows the current tiers, and any previous contact choice is
            ' dropped.
            RemplirC1Combo(C1Cbo_Contact, LireChaine(648), "contacts", 2, LireChaine(88) & ";" & LireChaine(142), "nom_ct,prenom_ct", "where id_tiers = " & FcStr(strTiers), "nom_ct", True, False, False, False)
            strContact = ""
        End If
    End Sub

End Class
