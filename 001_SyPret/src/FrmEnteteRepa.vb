''' <summary>
''' Dialog that creates or edits one header row of the reparations table. On load, vgActionRepa
''' decides the mode. When it is 0, the dates default to today and a new number comes from
''' CalculNumRepa. Otherwise AfficheRepa fills the controls from the row keyed by vgIdRepa. Leaving
''' the tiers combo sets strTiers and derives the third date, and the currency combo sets
''' sngVChange. Validation writes an insert or an update, then sets vgIdRepa, vgIdTiers,
''' vgDateDepMvt and RetourValide to True before closing; cancel only sets RetourValide to False.
''' </summary>
Friend Class FrmEnteteRepa
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Selected tiers id; empty means none chosen, which blocks validation.
	''' </summary>
	Dim strTiers As String
    ''' <summary>
    ''' Exchange rate stored with the row; Load sets it to 1, then the stored row or the devises
    ''' table may replace it.
    ''' </summary>
    Dim sngVChange As Single
	''' <summary>
	''' Set by AfficheRepa when the status column equals 3; validation then limits the update to
	''' number, objet, comm and refdoc.
	''' </summary>
	Private vBoolEtatSolde As Boolean = False
    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click

		' All three dates must parse, a tiers must be set and the currency index must be above 0;
		' every failure, including an exception below, shows the same message 26 and leaves the
		' form open.
		If IsDate(TxtCde1.Text) And IsDate(TxtCde2.Text) And IsDate(TxtCde3.Text) And strTiers <> "" And CboFK0.SelectedIndex > 0 Then
			Try
				' The third date may not precede the second: second 10/05 with third 08/05 is
				' rejected, and equal dates pass.
				If CDate(TxtCde3.Text) < CDate(TxtCde2.Text) Then
					Obj_Res_SYP.Message(26, "")
				Else
					If RdbNature0.Checked = True Then
						vgiNatureEntretien = 0
					Else
						vgiNatureEntretien = 1
					End If
					' Insert values follow the column positions AfficheRepa reads: 0 id, 1 tiers,
					' 2 objet, 3 comm, 4 status (0), 5-7 dates, 9 currency, 10 rate, 11 nature, 12
					' refdoc.
					If vgActionRepa = 0 Then
						'CREATION D'UN NOUVELLE REPA
						ExecuteSQL("insert into reparations values(" & FcStr(TxtCde0.Text) & "," & FcStr(strTiers) & "," & FcStr(TxtCde4.Text) & "," & FcStr(TxtCde5.Text) & ",0," & FcDate(1, TxtCde1.Text) & "," & FcDate(1, TxtCde2.Text) & "," & FcDate(1, TxtCde3.Text) & ",0," & FcStr(CboFK0.Text) & "," & FcNum(sngVChange) & "," & vgiNatureEntretien & "," & FcStr(TxtCde6.Text) & ")")
					Else
						'modif ou visu en consultation
						'on ne peut que modifier que la partie entete de setransaction
						If Not vBoolEtatSolde Then
							' id_repa is itself updated and matched on the old vgIdRepa, so the
							' number can be changed. Nature appears only in the insert.
							ExecuteSQL("update reparations set id_repa=" & FcStr(TxtCde0.Text) & ",id_tiers=" & FcStr(strTiers) & ",objet=" & FcStr(TxtCde4.Text) & ",comm=" & FcStr(TxtCde5.Text) & ",dc_repa=" & FcDate(1, TxtCde1.Text) & ",dd_repaprev=" & FcDate(1, TxtCde2.Text) & ",dr_repadem=" & FcDate(1, TxtCde3.Text) & ",id_devise=" & FcStr(CboFK0.Text) & ",v_change=" & FcNum(sngVChange) & ",refdoc=" & FcStr(TxtCde6.Text) & " where id_repa=" & FcStr(vgIdRepa))
						Else
							' Status 3 branch: the locked fields (tiers, dates, currency, rate)
							' are left out, matching the controls disabled in AfficheRepa.
							ExecuteSQL("update reparations set id_repa=" & FcStr(TxtCde0.Text) & ",objet=" & FcStr(TxtCde4.Text) & ",comm=" & FcStr(TxtCde5.Text) & ",refdoc=" & FcStr(TxtCde6.Text) & " where id_repa=" & FcStr(vgIdRepa))
						End If
					End If
					' vgIdRepa takes the possibly renamed number, so later lookups by the caller
					' find the row.
					vgIdRepa = TxtCde0.Text
					vgIdTiers = strTiers
					vgDateDepMvt = TxtCde2.Text
					RetourValide = True
					Me.Close()
				End If
			Catch ex As Exception
				Obj_Res_SYP.Message(26, "")
			End Try
		Else
			Obj_Res_SYP.Message(26, "")
		End If
	End Sub
    Private Sub FrmEnteteRepa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
        ' Only tiers with presta=1 are listed; index 1 is handled in C1Cbo_Tiers_LostFocus as the
        ' entry that opens FrmDElem.
        RemplirC1Combo(C1Cbo_Tiers, LireChaine(360), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where presta=1", "id_tiers", True, False, True, False)
        LblCde0.Text = LireChaine(432)
        LblCde1.Text = LireChaine(433)
        LblCde2.Text = LireChaine(127)
        LblCde3.Text = LireChaine(128)
        LblCde4.Text = LireChaine(314)
        LblCde5.Text = LireChaine(31)
        LblCde6.Text = LireChaine(103)
        LblCde7.Text = LireChaine(360)
        LblCde8.Text = LireChaine(622)
        RemplirCbo("devises", "id_devise", "", CboFK0, True, False, True)
        ' Default rate before the mode branch; editing overwrites it only when the stored rate is
        ' not null.
        sngVChange = 1
        If vgActionRepa = 0 Then
            RdbNature0.Checked = True
            ' The nature choice is shown only in creation mode with vgGestVerif; otherwise
            ' RdbNature0 stays checked, giving nature 0.
            If vgGestVerif Then
                RdbNature0.Text = LireChaine(38)
                RdbNature1.Text = LireChaine(134)
                RdbNature0.Visible = True
                RdbNature1.Visible = True
            End If
            Me.Text = LireChaine(141)
            ' The third date stays empty, so validation fails until it is typed or derived from
            ' the tiers delai.
            TxtCde1.Text = AfficheDate(0, Today)
            TxtCde2.Text = TxtCde1.Text
            strTiers = ""
            TxtCde0.Text = CalculNumRepa()
            CboFK0.Text = vgDevise
        Else
            Me.Text = LireChaine(143)
            AfficheRepa()
        End If
    End Sub

    ''' <summary>
    ''' Walks existing ids newest first, increments the trailing digit run while keeping its width,
    ''' and returns the first candidate not already in the table. Example: "R0099" gives run "0099",
    ''' 99+1=100, padded "0100", so "R0100"; "R99" gives "R100". Ids without trailing digits are
    ''' skipped, and an empty table returns "".
    ''' </summary>
    Private Function CalculNumRepa() As String
        Dim arrsTamp As DataSet
        Dim arrsTamp2 As DataSet
        On Error GoTo Error_CalcNumRepa
        CalculNumRepa = ""
        Dim iIndice As Integer
        OuvrirDataSet("select id_repa,dc_repa from reparations order by dc_repa desc,id_repa desc", arrsTamp)
        Dim iLongId As Short
        Dim iCptNumId As Short
        Dim sAjoutZero As String
        Dim bOk As Boolean
        Dim retour As Boolean = False
        For iIndice = 0 To arrsTamp.Tables(0).Rows.Count - 1 Step 1
            If retour = True Then Exit For
            bOk = True
            iLongId = Len(arrsTamp.Tables(0).Rows(iIndice).Item(0))
            iCptNumId = 1
            ' Scans characters from the right while they are digits; iCptNumId ends one past the
            ' run length.
            Do While iCptNumId <= iLongId And bOk = True
                If Mid(arrsTamp.Tables(0).Rows(iIndice).Item(0), iLongId - iCptNumId + 1, 1) >= "0" And Mid(arrsTamp.Tables(0).Rows(iIndice).Item(0), iLongId - iCptNumId + 1, 1) <= "9" Then
                    iCptNumId = iCptNumId + 1
                Else
                    bOk = False
                End If
            Loop
            iCptNumId = iCptNumId - 1
            If iCptNumId > 0 Then
                ' Str puts a leading space before positive numbers, which LTrim removes; a run too
                ' long for CInt jumps to the error handler.
                sAjoutZero = LTrim(Str(CInt(Strings.Right(arrsTamp.Tables(0).Rows(iIndice).Item(0), iCptNumId)) + 1))
                Do While Len(sAjoutZero) < iCptNumId
                    sAjoutZero = "0" & sAjoutZero
                Loop
                ' Right keeps iCptNumId+1 characters, so a carried extra digit ("100" from "99")
                ' is not cut off.
                CalculNumRepa = Strings.Left(arrsTamp.Tables(0).Rows(iIndice).Item(0), Len(arrsTamp.Tables(0).Rows(iIndice).Item(0)) - iCptNumId) & LTrim(Strings.Right(sAjoutZero, iCptNumId + 1))
                OuvrirDataSet("select id_repa from reparations where id_repa=" & FcStr(CalculNumRepa), arrsTamp2)
                ' Only a free candidate ends the loop; a taken one moves on to the next older id.
                If arrsTamp2.Tables(0).Rows.Count = 0 Then retour = True
                arrsTamp2.Dispose()
            End If
        Next iIndice
        arrsTamp.Dispose()
        Exit Function
' On error the function returns whatever value was last assigned to CalculNumRepa.
Error_CalcNumRepa:
        arrsTamp.Dispose()
    End Function
    ''' <summary>
    ''' Reads columns by position, matching the insert order in CmdVa0_Click; the row for vgIdRepa
    ''' must exist because Rows(0) is read directly.
    ''' </summary>
    Private Sub AfficheRepa()
        Dim arrsTamp As DataSet
        OuvrirDataSet("select * from reparations where id_repa=" & FcStr(vgIdRepa), arrsTamp)
        TxtCde0.Text = arrsTamp.Tables(0).Rows(0).Item(0)
        TxtCde1.Text = AfficheDate(0, arrsTamp.Tables(0).Rows(0).Item(5))
        TxtCde2.Text = AfficheDate(0, arrsTamp.Tables(0).Rows(0).Item(6))
        TxtCde3.Text = AfficheDate(0, arrsTamp.Tables(0).Rows(0).Item(7))
        TxtCde4.Text = AfficheStr(arrsTamp.Tables(0).Rows(0).Item(2))
        TxtCde5.Text = AfficheStr(arrsTamp.Tables(0).Rows(0).Item(3))
        TxtCde6.Text = AfficheStr(arrsTamp.Tables(0).Rows(0).Item(12))

        CboFK0.Text = arrsTamp.Tables(0).Rows(0).Item(9)
        If Not IsDBNull(arrsTamp.Tables(0).Rows(0).Item(10)) Then sngVChange = arrsTamp.Tables(0).Rows(0).Item(10)

        ' strTiers is filled here so validation passes without revisiting the tiers combo.
        strTiers = arrsTamp.Tables(0).Rows(0).Item(1)
        C1Cbo_Tiers.Text = strTiers


        If arrsTamp.Tables(0).Rows(0).Item(11) = 0 Then
            RdbNature0.Checked = True
        Else
            RdbNature1.Checked = True
        End If

        ' Status 3 locks dates, tiers and currency; vBoolEtatSolde switches validation to the
        ' reduced update.
        If arrsTamp.Tables(0).Rows(0).Item(4) = 3 Then
            vBoolEtatSolde = True
            TxtCde1.Enabled = False
            TxtCde2.Enabled = False
            TxtCde3.Enabled = False
            C1Cbo_Tiers.Enabled = False
            CboFK0.Enabled = False
            CmdVA1.Focus()
        End If

        arrsTamp.Dispose()
    End Sub
    ''' <summary>
    ''' Index 1 opens FrmDElem (NumDElem 5) to create a currency, then reloads the list and selects
    ''' vgDernValCrea, or index 0 if nothing was created. Indexes above 1 load v_change, with null
    ''' meaning 1. Index 0 leaves the rate unchanged.
    ''' </summary>
    Private Sub CboFK0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboFK0.SelectedIndexChanged
        Dim rsDev As DataSet
        If CboFK0.SelectedIndex = 1 Then
            NumDElem = 5
            Dim MonFormDev As New FrmDElem
            MonFormDev.ShowDialog()
            RemplirCbo("devises", "id_devise", "", CboFK0, True, False, True)
            If vgDernValCrea = "" Then
                CboFK0.SelectedIndex = 0
            Else
                CboFK0.SelectedItem = vgDernValCrea
            End If
        Else
            If CboFK0.SelectedIndex > 1 Then
                OuvrirDataSet("select v_change from devises where id_devise=" & FcStr(CboFK0.Text), rsDev)
                ' Assumes the selected currency has a row in devises.
                If IsDBNull(rsDev.Tables(0).Rows(0).Item(0)) Then
                    sngVChange = 1
                Else
                    sngVChange = rsDev.Tables(0).Rows(0).Item(0)
                End If
                rsDev.Dispose()
            End If
        End If
    End Sub

    Private Sub TxtCde_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles TxtCde3.TextChanged, TxtCde2.TextChanged, TxtCde1.TextChanged
        ChangeChampDate(eventSender)
    End Sub
    Private Sub TxtCde_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles TxtCde3.DoubleClick, TxtCde2.DoubleClick, TxtCde1.DoubleClick
        DoubleClicChampDate(eventSender)
    End Sub
    Private Sub TxtCde_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles TxtCde3.Leave, TxtCde2.Leave, TxtCde1.Leave
        QuitteChampDate(eventSender)
    End Sub

    ''' <summary>
    ''' Third date = second date + tiers delai in days, e.g. 01/03 + 15 gives 16/03. A missing tiers
    ''' or null delai leaves it unchanged, and a non-date second field throws in CType.
    ''' </summary>
    Private Sub AfficheDonneesTiers()
        Dim rs As DataSet

        OuvrirDataSet("select delai from tiers where id_tiers=" & FcStr(strTiers), rs)

        If rs.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(rs.Tables(0).Rows(0).Item(0)) Then
                TxtCde3.Text = DateAdd(DateInterval.Day, rs.Tables(0).Rows(0).Item(0), CType(TxtCde2.Text, Date))
            End If
        End If
        rs.Dispose()
    End Sub

    Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
        RetourValide = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Moves focus to the first date once the dropdown closes, so the combo loses focus.
    ''' </summary>
    Private Sub C1Cbo_Tiers_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Tiers.Close
        TxtCde1.Select()
    End Sub

    ''' <summary>
    ''' Index 1 opens FrmDElem (NumDElem 21), reloads the list and clears strTiers so a tiers must
    ''' be picked again. Another positive index stores the text as strTiers and derives the third
    ''' date; index 0 clears it.
    ''' </summary>
    Private Sub C1Cbo_Tiers_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Tiers.LostFocus
        If C1Cbo_Tiers.SelectedIndex = 1 Then
            NumDElem = 21
            Dim Mon_Formtiers As New FrmDElem
            Mon_Formtiers.ShowDialog()
            RemplirC1Combo(C1Cbo_Tiers, LireChaine(360), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where presta=1", "id_tiers", True, False, True, False)
            strTiers = ""
        Else
            If C1Cbo_Tiers.SelectedIndex > 0 Then
                strTiers = C1Cbo_Tiers.Text
                AfficheDonneesTiers()
            Else
                strTiers = ""
            End If
        End If
    End Sub
End Class
