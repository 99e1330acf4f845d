' Shows a read-only summary of the equipment element whose id is in the shared variable
' vgIdElem_Info, together with its habilitations and its loans. On load the form sets its
' localized captions and the loans grid, then calls LectureEquip. LectureEquip fills the fields
' from the element's row, the habilitation ids and the loan rows, and runs again whenever the
' search dialog returns with RetourValide set. Right-clicking a loan row puts that loan's number
' in vgPret_Info for the shared loan context menu.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class FrmInformationEquip
	Inherits System.Windows.Forms.Form
    Private Sub FrmInformationEquip_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        With Obj_Res_SYP
            Call .InitToolStrip(TlbEquip, 2, New Short() {0, 2}, New Short() {46, 27}, New Short() {818, 22})
        End With

		TabPage1.Text = LireChaine(243) 'Informations
        TabPage5.Text = LireChaine(206) 'Prets
		LblEquip1.Text = LireChaine(29) 'Niveau 1:
		LblEquip2.Text = strTabVocab(10) 'Type de materiel
		LblEquip3.Text = LireChaine(31) 'Designation
		LblEquip4.Text = strTabVocab(4) 'Marque
		LblEquip5.Text = LireChaine(39) 'Reference
		LblEquip6.Text = LireChaine(95) 'Numéro de serie
		LblEquip7.Text = LireChaine(96) 'Localisation
		LblEquip8.Text = LireChaine(97) 'Rattachement
		LblEquip9.Text = LireChaine(309) 'Custodien
		LblEquip10.Text = LireChaine(303) 'Code tag
		lblHabil.Text = LireChaine(926) ' Habilitation
		ChkUtilisable.Text = LireChaine(77) 'Equipement utilisable ?
		ChkIntExt.Text = LireChaine(130) 'Equipement interne ?


        ' Captions are set before Init_C1FG; the same three columns then get centered text.
        C1FGPrets.Cols(0).Caption = LireChaine(40)
        C1FGPrets.Cols(1).Caption = LireChaine(33)
        C1FGPrets.Cols(2).Caption = LireChaine(314)
        Init_C1FG(C1FGPrets, 1)

        C1FGPrets.Cols(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        C1FGPrets.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        C1FGPrets.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

		' Runs last, so all captions and grid columns exist before data fills them.
		LectureEquip()
	End Sub

    Private Sub LectureEquip()
		Dim Rst_Elem As DataSet
		Dim i As Integer
        Dim StrEtatPret As String

        ' The title repeats the element id, so after a new search it shows which element was
        ' reloaded.
        Me.Text = LireChaine(785) & " " & vgIdElem_Info ' Périphérique N°

		OuvrirDataSet("select * from elements where id_elem=" & FcStr(vgIdElem_Info), Rst_Elem)

		If Rst_Elem.Tables(0).Rows.Count > 0 Then
			' Column 11 is the depth in the tree, from 1 to 7, and the path joins columns 1 up to
			' that depth with "/". For example, depth 3 gives "c1/c2/c3". Any other depth leaves
			' lblArbo as it was.
			Select Case Rst_Elem.Tables(0).Rows(0)(11)
				Case 1
					lblArbo.Text = Rst_Elem.Tables(0).Rows(0)(1)
				Case 2
					lblArbo.Text = Rst_Elem.Tables(0).Rows(0)(1) & "/" & Rst_Elem.Tables(0).Rows(0)(2)
				Case 3
					lblArbo.Text = Rst_Elem.Tables(0).Rows(0)(1) & "/" & Rst_Elem.Tables(0).Rows(0)(2) & "/" & Rst_Elem.Tables(0).Rows(0)(3)
				Case 4
					lblArbo.Text = Rst_Elem.Tables(0).Rows(0)(1) & "/" & Rst_Elem.Tables(0).Rows(0)(2) & "/" & Rst_Elem.Tables(0).Rows(0)(3) & "/" & Rst_Elem.Tables(0).Rows(0)(4)
				Case 5
					lblArbo.Text = Rst_Elem.Tables(0).Rows(0)(1) & "/" & Rst_Elem.Tables(0).Rows(0)(2) & "/" & Rst_Elem.Tables(0).Rows(0)(3) & "/" & Rst_Elem.Tables(0).Rows(0)(4) & "/" & Rst_Elem.Tables(0).Rows(0)(5)
				Case 6
					lblArbo.Text = Rst_Elem.Tables(0).Rows(0)(1) & "/" & Rst_Elem.Tables(0).Rows(0)(2) & "/" & Rst_Elem.Tables(0).Rows(0)(3) & "/" & Rst_Elem.Tables(0).Rows(0)(4) & "/" & Rst_Elem.Tables(0).Rows(0)(5) & "/" & Rst_Elem.Tables(0).Rows(0)(6)
				Case 7
					lblArbo.Text = Rst_Elem.Tables(0).Rows(0)(1) & "/" & Rst_Elem.Tables(0).Rows(0)(2) & "/" & Rst_Elem.Tables(0).Rows(0)(3) & "/" & Rst_Elem.Tables(0).Rows(0)(4) & "/" & Rst_Elem.Tables(0).Rows(0)(5) & "/" & Rst_Elem.Tables(0).Rows(0)(6) & "/" & Rst_Elem.Tables(0).Rows(0)(7)
			End Select

			TxtEquip1.Text = AfficheStr(Rst_Elem.Tables(0).Rows(0)(10))
			TxtEquip2.Text = AfficheStr(Rst_Elem.Tables(0).Rows(0)(9))
			TxtEquip3.Text = AfficheStr(Rst_Elem.Tables(0).Rows(0)(12))
			TxtEquip6.Text = AfficheStr(Rst_Elem.Tables(0).Rows(0)(14))
			TxtEquip7.Text = AfficheStr(Rst_Elem.Tables(0).Rows(0)(16))
			TxtEquip8.Text = AfficheStr(Rst_Elem.Tables(0).Rows(0)(17))
			TxtEquip9.Text = AfficheStr(Rst_Elem.Tables(0).Rows(0)(18))
			TxtEquip10.Text = AfficheStr(Rst_Elem.Tables(0).Rows(0)(22))
			TxtEquip11.Text = AfficheStr(Rst_Elem.Tables(0).Rows(0)(23))
			' Column 8 decides the branch; a null column 7 shows as empty.
			If Not IsDBNull(Rst_Elem.Tables(0).Rows(0)(8)) Then
				TxtEquip5.Text = Rst_Elem.Tables(0).Rows(0)(8)
				TxtEquip4.Text = If(IsDBNull(Rst_Elem.Tables(0).Rows(0)(7)), "", Rst_Elem.Tables(0).Rows(0)(7))
			Else
				TxtEquip5.Text = ""
				TxtEquip4.Text = ""
			End If
			' Only a value of exactly 1 in column 13 marks the equipment usable.
			If Rst_Elem.Tables(0).Rows(0)(13) = 1 Then
				ChkUtilisable.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				ChkUtilisable.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			' The test is reversed here: 0 in column 20 means internal and checks the box, and any
			' other value unchecks it.
			If Rst_Elem.Tables(0).Rows(0)(20) = 0 Then
				ChkIntExt.CheckState = System.Windows.Forms.CheckState.Checked
			Else
				ChkIntExt.CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			' Column 23 is used as an image source. A null hides the picture, and a failed load is
			' caught so the form still opens, with the picture hidden.
			Try
				If Not IsDBNull(Rst_Elem.Tables(0).Rows(0)(23)) Then
					ImgEmpr.Load(Rst_Elem.Tables(0).Rows(0)(23))
					ImgEmpr.Visible = True
				Else
					ImgEmpr.Visible = False
				End If
			Catch ex As Exception
				ImgEmpr.Visible = False
			End Try
            Rst_Elem.Dispose()

            txthabil.Text = ""
            ' Ids are read in ascending order and joined with " / ". For example, ids 2 and 5 give
            ' "2 / 5", and no rows leave the field empty.
            OuvrirDataSet("select id_habilitation from est_habilite where id_elem=" & FcStr(vgIdElem_Info) & " order by id_habilitation", Rst_Elem)
            If Rst_Elem.Tables(0).Rows.Count > 0 Then
                For i = 0 To Rst_Elem.Tables(0).Rows.Count - 1
                    If txthabil.Text = "" Then
                        txthabil.Text = Rst_Elem.Tables(0).Rows(i)(0)
                    Else
                        txthabil.Text = txthabil.Text & " / " & Rst_Elem.Tables(0).Rows(i)(0)
                    End If
                Next i
            End If
            Rst_Elem.Dispose()

            ' Newest loans come first because rows are sorted by dcrea_bs descending.
            OuvrirDataSet("select num_pr,etat,objet from prets where id_elem=" & FcStr(vgIdElem_Info) & " order by dcrea_bs desc", Rst_Elem)

            ' Cutting the grid back to its header row clears the loans of the element shown
            ' before, so a reload does not append to them.
            C1FGPrets.Rows.Count = 1
            If Rst_Elem.Tables(0).Rows.Count > 0 Then
                For i = 0 To Rst_Elem.Tables(0).Rows.Count - 1
                    ' Loan state codes 0 to 3 map to the requested, valid, reserved and refused
                    ' labels.
                    Select Case Rst_Elem.Tables(0).Rows(i)(1)
                        Case 0
                            StrEtatPret = LireChaine(455) 'Prêt en demande
                        Case 1
                            StrEtatPret = LireChaine(159) 'Prêt valide
                        Case 2
                            StrEtatPret = LireChaine(175) 'Pret reserve
                        Case 3
                            StrEtatPret = LireChaine(173)   'Pret refuse
                    End Select
                    ' Tab characters split the string into the three grid columns: number, state
                    ' label, object.
                    C1FGPrets.AddItem(Rst_Elem.Tables(0).Rows(i)(0) & Chr(9) & StrEtatPret & Chr(9) & Rst_Elem.Tables(0).Rows(i)(2))
                Next
                C1FGPrets.AutoSizeCols()
            End If
		End If
		Rst_Elem.Dispose()
	End Sub
	Private Sub TlbEquip_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbEquip_Button1.Click, _TlbEquip_Button3.Click
        Dim LaButton As ToolStripItem = eventSender
        ' The clicked item's position in its toolstrip picks the action. Position 0 opens the
        ' search dialog, and any other position closes the form.
        Select Case LaButton.Owner.Items.IndexOf(LaButton)
            Case 0
                Dim FrmChercheEquip As New FrmChercheEquip
                FrmChercheEquip.ShowDialog()
                ' Data is reloaded only when the dialog reports a valid choice through
                ' RetourValide, and the dialog is disposed after that check.
                If RetourValide Then Call LectureEquip()
                FrmChercheEquip.Dispose()
            Case Else
                Me.Close()
        End Select
    End Sub
    Private Sub C1FGPrets_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPrets.MouseDown

        ' Row > 0 skips the header row. Column 0 holds the loan number that the shared menu
        ' vgMenuPret acts on through vgPret_Info.
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGPrets.Row > 0 Then
            vgPret_Info = C1FGPrets.Item(C1FGPrets.Row, 0)
            Me.ContextMenuStrip = vgMenuPret
        End If


    End Sub
End Class
