' Creates or edits one loan slip row in the prets table, with vgActionPret choosing the mode: 0
' inserts, anything else updates the row keyed by vgNumPret and vgIdElem. The load handler fills
' the combos and fields and remembers the item being edited. The validate button checks the dates
' and writes the row from the text boxes, the affair combo and the intervenant held in strInterv.
' It sets RetourValide so the caller knows whether anything was saved. The item picker is shown in
' edit mode only while BSSansSortie finds no quantity issued on the slip's lines.
Option Strict Off
Option Explicit On

Imports ObjNet_API_SyPret

Friend Class FrmCreaBS
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Item id read at load in edit mode; the update's WHERE uses it, so picking another item moves
	''' the existing row instead of missing it.
	''' </summary>
	Private StrElemAvant As String
	''' <summary>
	''' Selected intervenant text; an empty string means none and is written as SQL null.
	''' </summary>
	Private strInterv As String
	''' <summary>
	''' Filter for the intervenant list, kept so a refill after adding an entry uses the same rows
	''' as at load.
	''' </summary>
	Private strAvecAbsent As String
	
	
	''' <summary>
	''' Entry 1 of the affair combo opens the entry form; afterwards the list is rebuilt with the
	''' same filter as at load, and the new value is selected or the combo falls back to entry 0 (no
	''' affair).
	''' </summary>
	Private Sub CboDP0_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CboDP0.SelectedIndexChanged
		
		If CboDP0.SelectedIndex = 1 Then
			
			NumDElem = 16
			Dim NewForm As New FrmDElem
			NewForm.ShowDialog()
			RemplirCbo("affaires", "id_affaire", If(vgActionPret = 0, "where etataff=0", ""), CboDP0, True, False, True)
			If vgDernValCrea = "" Then
				CboDP0.SelectedIndex = 0
			Else
				CboDP0.SelectedItem = vgDernValCrea
			End If
		End If

	End Sub
	
	Private Sub CmdEquip_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
		CmdEquip.Click
		
		' Resets the picker options before showing the shared search form; the id is only taken
		' when that form reports a valid return.
		SelGrEquip = 0
		vgInutilisableOK = False
		vgFrmRechDesti.ShowDialog()
        If RetourValide Then TxtPret2.Text = vgIdElem
	End Sub
	
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVa0.Click
		
		' The same message 26 covers bad dates, a bad date order and a failed write.
		If Not IsDate(TxtPret1.Text) Or Not IsDate(TxtPret6.Text) Or Not IsDate(TxtPret7.Text) Then
			Call Obj_Res_SYP.Message(26, "")
			Exit Sub
		End If
		' Equal dates pass; only a return date earlier than the start date is rejected.
		If CDate(TxtPret7.Text) < CDate(TxtPret6.Text) Then
			Call Obj_Res_SYP.Message(26, "")
			Exit Sub
		End If
		
		vgIdElem = TxtPret2.Text
		Dim StrAff As String
        ' This local shadows the field and holds the ready SQL literal, either null or the quoted
        ' intervenant.
        Dim strInterv As String

        If Me.strInterv = "" Then
            strInterv = "null"
        Else
            strInterv = FcStr(Me.strInterv)
        End If
		
		Try 
			' A non-numeric priority is replaced by 0 so the numeric literal in the SQL is always
			' valid.
			If Not TesterNumerique_TxtBox(TxtPret4) Then TxtPret4.Text = "0"
			' Entry 0 of the combo means no affair, so the column is written as null.
			If CboDP0.SelectedIndex = 0 Then
				StrAff = "Null"
			Else
				StrAff = FcStr(CboDP0.Text)
			End If
			If vgActionPret = 0 Then
				vgNumPret = TxtPret0.Text
				' Values follow the prets column order; the loader reads the same positions back,
				' such as 2 for the affair, 10 for the priority and 26 for the intervenant.
				ExecuteSQL("insert into prets values(" & FcStr(vgIdElem) & "," & FcStr(vgNumPret) & "," & StrAff & _
					",null,null," & FcStr(TxtPret3.Text) & "," & FcStr(TxtPret5.Text) & _
					"," & FcDate(1, TxtPret1.Text) & "," & FcDate(1, TxtPret6.Text) & "," & FcDate(1, TxtPret7.Text) & _
                    "," & FcNum(TxtPret4.Text) & ",0,null,1,null,0,0,0,0,0,0,null,null,null,0," & FcStr(vgId_Util) & "," & strInterv & ",0,0,0,null)")

			Else
				ExecuteSQL("update prets set id_elem=" & FcStr(vgIdElem) & _
					",id_affaire=" & StrAff & _
					",objet=" & FcStr(TxtPret3.Text) & _
					",comm=" & FcStr(TxtPret5.Text) & _
					",dcrea_bs=" & FcDate(1, TxtPret1.Text) & _
					",ddprdem=" & FcDate(1, TxtPret6.Text) & _
					",drprdem=" & FcDate(1, TxtPret7.Text) & _
                    ",priorite=" & FcNum(TxtPret4.Text) & ",idinterv=" & strInterv & _
					" where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(StrElemAvant))
				' The requested dates are also copied to the slip's lines, so both tables keep the
				' same dates. The lines have followed the slip to its item.
				ExecuteSQL("update lignes_prets set dd_pr_dem=" & FcDate(1, TxtPret6.Text) & _
					",dr_pr_dem=" & FcDate(1, TxtPret7.Text) & _
					" where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem))
			End If
			
			' Only reached when every statement succeeded; any exception keeps the form open with
			' RetourValide unchanged.
			RetourValide = True
			Close()
			
		Catch 
			
			Call Obj_Res_SYP.Message(26, "")
			Exit Sub
			
		End Try
	End Sub

    Private Sub FrmCreaBS_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim rs As DataSet

        Call Obj_Res_SYP.InitBouton(CmdVa0, 2, 0, 0)
        Call Obj_Res_SYP.InitBouton(CmdVa1, 3, 0, 0)

        If vgActionPret = 0 Then
            Me.Text = LireChaine(222) '222=Création d'un bon de sortie
        Else
            Me.Text = LireChaine(223)
        End If
        ' LireChaine(40) is appended to the mode title in both modes.
        Me.Text = Me.Text & LireChaine(40)

        lblmodop0.Text = LireChaine(28) & " :"
        lblmodop1.Text = LireChaine(126) & " :"
        lblmodop2.Text = LireChaine(427) & " :"
        lblmodop3.Text = LireChaine(314) & " :"
        lblmodop4.Text = LireChaine(183) & " :"
        lblmodop5.Text = LireChaine(31) & " :"
        lblmodop6.Text = LireChaine(433) & " :"
        lblmodop7.Text = LireChaine(127) & " :"
        lblmodop8.Text = LireChaine(128) & " :"

        LblInterv.Text = LireChaine(498) & ":"

        If vgActionPret = 0 Then

            RemplirCbo("affaires", "id_affaire", "where etataff=0", CboDP0, True, False, True)

            TxtPret0.Text = ComposeNum(2)
            TxtPret1.Text = AfficheDate(0, Today)
            ' A new slip's requested start date defaults to its creation date, today.
            TxtPret6.Text = TxtPret1.Text
            TxtPret4.Text = "0" 'priorité
            ' Only present intervenants are offered for a new slip; edit mode passes no filter, so
            ' any intervenant can be listed.
            Me.strAvecAbsent = "where present=1"
            RemplirC1Combo(Me.C1Cbo_Dem, LireChaine(489), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", Me.strAvecAbsent, "idinterv", True, False, True, False)

            strInterv = ""

            ' The item is prefilled only when its utilisable flag is 1 or it has no elements row;
            ' an unusable item leaves the field empty.
            OuvrirDataSet("select utilisable from elements where id_elem=" & FcStr(vgIdElem), rs)

            If rs.Tables(0).Rows.Count > 0 Then
                If rs.Tables(0).Rows(0)(0) = 1 Then TxtPret2.Text = vgIdElem
            Else
                TxtPret2.Text = vgIdElem
            End If

        Else

            RemplirCbo("affaires", "id_affaire", "", CboDP0, True, False, True)

            TxtPret0.Text = vgNumPret
            TxtPret2.Text = vgIdElem
            StrElemAvant = vgIdElem
            OuvrirDataSet("select * from prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem), rs)

            ' Column 2 is the affair; null maps to entry 0 of the combo.
            If IsDBNull(rs.Tables(0).Rows(0)(2)) Then
                CboDP0.SelectedIndex = 0
            Else
                CboDP0.Text = rs.Tables(0).Rows(0)(2)
            End If

            TxtPret3.Text = AfficheStr(rs.Tables(0).Rows(0)(5))
            TxtPret4.Text = AfficheNum(4, rs.Tables(0).Rows(0)(10))
            TxtPret5.Text = AfficheStr(rs.Tables(0).Rows(0)(6))
            TxtPret1.Text = AfficheDate(0, rs.Tables(0).Rows(0)(7))
            TxtPret6.Text = AfficheDate(0, rs.Tables(0).Rows(0)(8))
            TxtPret7.Text = AfficheDate(0, rs.Tables(0).Rows(0)(9))

            Me.strAvecAbsent = ""

            RemplirC1Combo(Me.C1Cbo_Dem, LireChaine(489), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "", "idinterv", True, False, True, False)

            ' Column 26 is the stored intervenant; it seeds both the field and the combo text.
            If Not IsDBNull(rs.Tables(0).Rows(0)(26)) Then
                Me.strInterv = rs.Tables(0).Rows(0)(26)
                Me.C1Cbo_Dem.Text = Me.strInterv
            Else
                Me.strInterv = ""
            End If

            ' The item can be changed only while nothing has been issued on the slip's lines.
            CmdEquip.Visible = BSSansSortie()

        End If

        rs.Dispose()

    End Sub

    ''' <summary>
    ''' Returns True when the summed qs_pr of the slip's lines is null or not positive. Example:
    ''' lines with 0 and 2 give 2, so False; no lines give null, so True.
    ''' </summary>
    Private Function BSSansSortie() As Boolean
        Dim rs As DataSet
        Dim BSOK As Boolean = True
        OuvrirDataSet("select sum(qs_pr) from lignes_prets where num_pr=" & FcStr(vgNumPret) & " and  id_elem=" & FcStr(vgIdElem), rs)
        If rs.Tables(0).Rows.Count > 0 Then
            If Not IsDBNull(rs.Tables(0).Rows(0)(0)) Then
                If rs.Tables(0).Rows(0)(0) > 0 Then
                    BSOK = False
                End If
            End If
        End If
        rs.Dispose()
        Return BSOK
    End Function

	''' <summary>
	''' The three date boxes share the common date helpers for typing, double-click and leaving.
	''' </summary>
	Private Sub TxtMoDop_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPret1.TextChanged, TxtPret7.TextChanged, TxtPret6.TextChanged
		
		ChangeChampDate(eventSender)
	End Sub
	
	
	Private Sub TxtMoDop_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPret1.DoubleClick, TxtPret7.DoubleClick, TxtPret6.DoubleClick
		
		DoubleClicChampDate(eventSender)
	End Sub
	
	Private Sub TxtMoDop_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtPret1.Leave, TxtPret7.Leave, TxtPret6.Leave
		
		QuitteChampDate(eventSender)
	End Sub

	Private Sub CmdVa1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVa1.Click
        ' Cancelling tells the caller nothing was saved.
        RetourValide = False
        Me.Close()
	End Sub

    Private Sub C1Cbo_Dem_Close(sender As Object, e As EventArgs) Handles C1Cbo_Dem.Close
        ' Closing the dropdown moves focus on to TxtPret5.
        TxtPret5.Select()
    End Sub


    Private Sub C1Cbo_Dem_LostFocus(sender As Object, e As System.EventArgs) Handles C1Cbo_Dem.LostFocus
        ' Entry 1 opens the entry form and rebuilds the list with the saved filter; the selection
        ' is then cleared, so the user must pick again.
        If Me.C1Cbo_Dem.SelectedIndex = 1 Then
            NumDElem = 7
            Dim NewForm As New FrmDElem
            NewForm.ShowDialog()
            RemplirC1Combo(Me.C1Cbo_Dem, LireChaine(489), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", Me.strAvecAbsent, "idinterv", True, False, True, False)
            Me.strInterv = ""
        Else
            ' Entry 0 and no selection (-1) both mean no intervenant.
            If Me.C1Cbo_Dem.SelectedIndex > 0 Then
                Me.strInterv = Me.C1Cbo_Dem.Text
            Else
                Me.strInterv = ""
            End If
        End If
    End Sub

    Private Sub TxtPret2_TextChanged(sender As Object, e As EventArgs) Handles TxtPret2.TextChanged

        Dim rs As DataSet


        Try

            ' The picture follows whatever item id is typed or picked; a null path, a missing row
            ' or a load failure all hide it.
            OuvrirDataSet("select f_image from elements where id_elem=" & FcStr(Me.TxtPret2.Text), rs)

            If Not IsDBNull(rs.Tables(0).Rows(0)(0)) Then
                Me.ImgEmpr.Load(rs.Tables(0).Rows(0)(0))
                Me.ImgEmpr.Visible = True
            Else
                Me.ImgEmpr.Visible = False
            End If

        Catch
            Me.ImgEmpr.Visible = False
        End Try

        rs.Dispose()

    End Sub

End Class
