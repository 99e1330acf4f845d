' Shows the movement history of parts in a grid, filtered by a date range, a part family or group
' or a single part (optionally with a serial number), and an equipment filter. The selection
' handlers write their choices into the form's text boxes and this form's fields, and read shared
' globals that the dialogs set (RetourValide, TypeSelEquip, vgId…). Each of them then calls
' AfficheMvts. AfficheMvts turns that state into a SQL condition and reloads the grid only when
' the condition has changed. The print button turns the same state into a report selection
' formula, and a right-click passes the selected row's part to a shared context menu.
Option Strict Off
Option Explicit On

Friend Class FrmHisto
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both dates are captured when a date box is entered. On leave they are used to restore an
    ''' invalid entry and to check whether the range really changed.
    ''' </summary>
    Dim vDateMin, vDateMax As Date
    ''' <summary>
    ''' Equipment filter value taken from the search dialog. AfficheMvts uses it only when
    ''' TypeSelEquip is 0 or 1; cases 2 and 3 read vgIdGroupeEquip and vgIdFamilleEquip directly.
    ''' </summary>
    Dim strFiltreEmprunteur As String

    ''' <summary>
    ''' The last condition string loaded into the grid. It starts empty, and every condition
    ''' contains " and date_ev &lt;=", so the first call to AfficheMvts always loads.
    ''' </summary>
    Dim strReqEnCours As String = ""

    Private Sub CmdGrFam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdGrFam.Click
        Dim frmLoc As FrmChoixDArbo = Nothing

        ' Set before the dialog is created, as a global the tree-choice dialog works with.
        NumDElem = 6

        frmLoc = New FrmChoixDArbo

        frmLoc.ShowDialog()

        If RetourValide Then
            ' The piece box is cleared because AfficheMvts applies the family filter only when no
            ' piece is chosen.
            TxtPiece.Text = ""
            If frmLoc.RdbChoix0.Checked Then
                'famille équip toutes filiales
                TxtFam0.Text = vgIdGroupe
                TxtFam1.Text = vgIdFamille
            ElseIf frmLoc.RdbChoix1.Checked Then
                'groupe fonctionnel
                TxtFam0.Text = "*"
                ' "*" in TxtFam0 makes AfficheMvts and the print add no family condition at all.
                TxtFam1.Text = "*"
            Else
                'Toutes les familles selon les filiales
                TxtFam0.Text = ""
                ' An empty TxtFam0 restricts to parts whose id_grfp is null.
                TxtFam1.Text = ""
            End If
        End If

        frmLoc.Dispose()
        If RetourValide Then
            AfficheMvts()
        End If

    End Sub
	
	Private Sub CmdFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFiltre.Click

		' Both globals are set before showing the shared search dialog, which reads them.
		' TypeSelEquip, returned by the dialog, then decides which condition AfficheMvts builds.
		SelGrEquip = 3 'On accepte groupe et famille
		vgInutilisableOK = True
		vgFrmRechDesti.ShowDialog()
		
		If RetourValide Then
			Select Case TypeSelEquip
                'équipement, Groupe et famille
                Case 0, 1
                    strFiltreEmprunteur = vgIdElem
                    TxtFiltreVisible.Text = vgIdElem & " - " & vgLibElem
                Case 2 'groupe fonctionnel
                    strFiltreEmprunteur = vgIdGroupeEquip
                    TxtFiltreVisible.Text = strTabVocab(5) & " : " & vgIdGroupeEquip
                Case 3 ' famille d'équipements 
                    strFiltreEmprunteur = vgIdFamilleEquip
                    TxtFiltreVisible.Text = strTabVocab(4) & " : " & vgIdFamilleEquip
                Case 4 'Toutes les pieces/toutes les familles d'équipements de toutes les filiales
                    ' "*" is only shown to the user; with TypeSelEquip 4, neither the query nor
                    ' the print adds an equipment condition.
                    strFiltreEmprunteur = "*"
                    TxtFiltreVisible.Text = "*"
			End Select

            AfficheMvts()
        End If
    End Sub
	
	Private Sub CmdPiece_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdPiece.Click
		Dim frmLoc As FrmCherchePiece = Nothing
		
		frmLoc = New FrmCherchePiece
		frmLoc.ShowDialog()
		
		If RetourValide Then
			' Families are set to "*", so that clearing the piece later gives no family
			' restriction.
			TxtFam0.Text = "*"
			TxtFam1.Text = "*"
			TxtPiece.Text = vgIdPiece
			' The serial-number box is shown only when the dialog returned a serial. A filled
			' TxtNS adds a numserie condition in AfficheMvts.
			If vgNS = "" Then
				TxtNS.Text = ""
				TxtNS.Visible = False
			Else
				TxtNS.Text = vgNS
				TxtNS.Visible = True
			End If
		Else
			TxtPiece.Text = ""
			TxtNS.Text = ""
			TxtNS.Visible = False
		End If
		
		' This is called even on cancel, so clearing the piece reloads the grid under the family
		' filter.
		AfficheMvts()
		
	End Sub
	
	Private Sub FrmHisto_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Text = LireChaine(323)
        Obj_Res_SYP.InitBouton(CmdPiece, 46, 0, 295)
        LblDate0.Text = LireChaine(252)
        LblDate1.Text = LireChaine(253)
        LblDate2.Text = strTabVocab(8) & " / " & strTabVocab(7)
        LblDate3.Text = LireChaine(427)

        LblDate4.Text = LireChaine(219) 'cde

        'Init des dates
        TxtDate0.Text = DateAdd(Microsoft.VisualBasic.DateInterval.Month, -2, Today)
        TxtDate1.Text = Today

        'Init de la toolbar 
        Obj_Res_SYP.InitToolStrip(TlbDemande, 2, New Short() {0, 2}, New Short() {26, 27}, New Short() {21, 22})

        ' Init du C1Fgrid 
        C1FGMvts.Cols(0).Caption = LireChaine(248) 'piece
        C1FGMvts.Cols(1).Caption = strTabVocab(11) 'serie
        C1FGMvts.Cols(2).Caption = LireChaine(29) 'objet
        C1FGMvts.Cols(3).Caption = strTabVocab(12) 'cfg
        C1FGMvts.Cols(4).Caption = strTabVocab(13) 'equip
        C1FGMvts.Cols(5).Caption = LireChaine(204) 'pr
        C1FGMvts.Cols(6).Caption = LireChaine(33) 'intrv
        C1FGMvts.Cols(7).Caption = LireChaine(264) 'code repa
        C1FGMvts.Cols(8).Caption = LireChaine(40) 'ns
        C1FGMvts.Cols(9).Caption = LireChaine(246) 'qte
        C1FGMvts.Cols(10).Caption = LireChaine(427) ' date
        C1FGMvts.Cols(11).Caption = LireChaine(314) 'etat / situ
        C1FGMvts.Cols(12).Caption = strTabVocab(2) 'magasin
        C1FGMvts.Cols(13).Caption = strTabVocab(3) 'périmètre

        C1FGMvts.Cols(14).Caption = LireChaine(511) 'cde/fac(PR) caché
        C1FGMvts.Cols(15).Caption = LireChaine(8) 'commentaire
        C1FGMvts.Cols(16).Caption = LireChaine(582) 'mvt du
        C1FGMvts.Cols(17).Caption = LireChaine(394) 'Piece lib

        ' Grid setup helper from Declarations, called with 1.
        Declarations.Init_C1FG(C1FGMvts, 1)

        ' The form opens with no equipment restriction.
        Declarations.TypeSelEquip = 4

        AfficheMvts()

    End Sub
	
	Sub TxtDate0_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDate0.Leave
		' An invalid entry is replaced by the value captured on Enter, so the CDate calls below
		' get a date.
		If Not IsDate(TxtDate0.Text) Then
			Beep()
			TxtDate0.Text = vDateMin
		End If
		
		' The grid is reloaded only if either bound differs from its value when the box was
		' entered. Tabbing through without editing triggers no query.
		If vDateMin <> CDate(TxtDate0.Text) Or vDateMax <> CDate(TxtDate1.Text) Then
			AfficheMvts()
		End If
		
	End Sub
	
	Sub TxtDate1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDate1.Leave
		If Not IsDate(TxtDate1.Text) Then
			Beep()
			TxtDate1.Text = vDateMax
		End If
		
		If vDateMin <> CDate(TxtDate0.Text) Or vDateMax <> CDate(TxtDate1.Text) Then
			AfficheMvts()
		End If
	End Sub
	
	Private Sub TxtDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.TextChanged, TxtDate1.TextChanged
		ChangeChampDate(eventSender)
		
	End Sub
	
	Private Sub TxtDate_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.DoubleClick, TxtDate1.DoubleClick
		' Moving focus to the grid raises Leave on the double-clicked box, which compares against
		' the Enter values and reloads if the range changed.
		DoubleClicPlageDate(TxtDate0, TxtDate1)
		C1FGMvts.Select()
	End Sub
	
	Private Sub TxtDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.Enter, TxtDate1.Enter
		' The Leave handlers need both texts to be valid dates at this point.
		vDateMin = CDate(TxtDate0.Text)
		vDateMax = CDate(TxtDate1.Text)
	End Sub

	Private Sub TxtPiece_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPiece.Leave
		Dim rs As DataSet
		
		' Any serial chosen earlier through the piece dialog no longer applies to a typed piece.
		TxtNS.Text = ""
		TxtNS.Visible = False
		TxtPiece.Text = Trim(TxtPiece.Text)
		
		If TxtPiece.Text <> "" Then
			TxtPiece.Text = UCase(TxtPiece.Text)
			
			' The existence check uses the trimmed, upper-cased code; an unknown piece shows
			' message 294 and leaves the grid unchanged.
			OuvrirDataSet("select id_piece from pieces where id_piece=" & FcStr(TxtPiece.Text), rs)
			
			If rs.Tables(0).Rows.Count > 0 Then
				AfficheMvts()
			Else
				Obj_Res_SYP.Message(294)
			End If
			
			rs.Dispose()
		Else
			AfficheMvts()
		End If
		
	End Sub
	
	
	''' <summary>
	''' Builds the WHERE tail from the current filters and fills the grid newest first. vChStr
	''' begins with the start-date literal, because the query appends it right after "date_ev
	''' &gt;=".
	''' </summary>
	Private Sub AfficheMvts()
		Dim i As Integer
		Dim rs As DataSet
		Dim vTmp As String
		Dim vCondFiltrePiece As String
		Dim vChStr As String
		Dim vDateStr As Date
		
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		
		vCondFiltrePiece = ""
		
		'si aucune piece de choisie
		If TxtPiece.Text = "" Then
			'Propose t els groupes, toutes les familles et toutes les filiales
			If TxtFam0.Text = "" Then
				' Empty TxtFam0 means parts without a family group; "*" falls through the empty
				' branch and adds nothing.
				vCondFiltrePiece = vCondFiltrePiece & " and id_grfp is null"
			ElseIf TxtFam0.Text = "*" Then 
            Else
                ' TxtFam1 "*" restricts to the group only; otherwise both group and family must
                ' match.
                If TxtFam1.Text = "*" Then
                    vCondFiltrePiece = vCondFiltrePiece & " and id_grfp=" & FcStr(TxtFam0.Text)
                Else
                    vCondFiltrePiece = vCondFiltrePiece & " and id_grfp=" & FcStr(TxtFam0.Text) & " and id_fp=" & FcStr(TxtFam1.Text)
                End If
            End If
            'si choix d'une piece et qu'elle n'est pas connue
        Else
            If TxtNS.Text = "" Then
                vCondFiltrePiece = vCondFiltrePiece & " and pieces.id_piece=" & FcStr(TxtPiece.Text)
            Else
                ' With a serial, the condition is on mvts_pieces.numserie, so only movements of
                ' that one serialized unit match.
                vCondFiltrePiece = vCondFiltrePiece & " and pieces.id_piece=" & FcStr(TxtPiece.Text) & " and mvts_pieces.numserie=" & FcStr(TxtNS.Text)
            End If
        End If

        vTmp = FcStr(strFiltreEmprunteur)

        Select Case TypeSelEquip
            Case 0 'une piece
                vCondFiltrePiece = vCondFiltrePiece & " and mvts_pieces.element=" & vTmp

            Case 1 'un element
                ' This matches movements on the element itself or on any element whose pn1 to pn6
                ' equals the chosen value.
                vCondFiltrePiece = vCondFiltrePiece & " and (mvts_pieces.element in (select id_elem from elements where id_elem=" & vTmp & " or pn1=" & vTmp & " or pn2=" & vTmp & " or pn3=" & vTmp & " or pn4=" & vTmp & " or pn5=" & vTmp & " or pn6 =" & vTmp & "))"
            Case 2 'Groupe fonctionnel
                vCondFiltrePiece = vCondFiltrePiece & " and mvts_pieces.element in (select id_elem from elements where id_grpfam=" & FcStr(vgIdGroupeEquip) & ")"
            Case 3 'famille d'équipement
                vCondFiltrePiece = vCondFiltrePiece & " and mvts_pieces.element in (select id_elem from elements where id_grpfam=" & FcStr(vgIdGroupeEquip) & " and id_felem=" & FcStr(vgIdFamilleEquip) & ")"
            Case 4
                'system User vt tous equip  

        End Select

        ' The end date is pushed to 23:59 so movements during the last day are included. An end
        ' date of day D at midnight becomes D 23:59 before FcDate formats it.
        vDateStr = DateAdd(Microsoft.VisualBasic.DateInterval.Hour, 23, CDate(TxtDate1.Text))
        vDateStr = DateAdd(Microsoft.VisualBasic.DateInterval.Minute, 59, vDateStr)
        vChStr = FcDate(1, TxtDate0.Text) & " and date_ev <=" & FcDate(2, vDateStr) & vCondFiltrePiece

        ' If the filters are the same as the ones already shown, no query runs and the grid keeps
        ' its rows.
        If vChStr <> strReqEnCours Then
            strReqEnCours = vChStr
            With C1FGMvts
                .Redraw = False
                ' Only the header row is kept before the rows are added again.
                .Rows.Count = 1

                'Obtention de la liste demandée
                OuvrirDataSet("select mvts_pieces.id_piece,objet,date_ev,qte,element,numcde,idmag,idadr,id_interv," &
                              "numpr,idrepa,numserie,numconfig,idetat,remavant,remapres,id_util,pieces.des_piece from mvts_pieces,pieces" &
                              " where pieces.id_piece=mvts_pieces.id_piece and date_ev >=" & vChStr & " order by date_ev desc", rs)

                For i = 0 To rs.Tables(0).Rows.Count - 1
                    ' Field order here sets the cell columns. Cell column 1 receives id_piece,
                    ' which the print's ParamCourt and the right-click handler read back.
                    .AddItem(AfficheDate(0, rs.Tables(0).Rows(i).Item(2)) & vbTab &
                             rs.Tables(0).Rows(i).Item(0) & vbTab &
                              AfficheStr(rs.Tables(0).Rows(i).Item(17)) & vbTab &
                              AfficheStr(rs.Tables(0).Rows(i).Item(11)) & vbTab &
                             AfficheStr(rs.Tables(0).Rows(i).Item(12)) & vbTab &
                             AfficheNum(4, rs.Tables(0).Rows(i).Item(3)) & vbTab &
                             AfficheStr(rs.Tables(0).Rows(i).Item(13)) & vbTab &
                             AfficheStr(rs.Tables(0).Rows(i).Item(5)) & vbTab &
                             AfficheStr(rs.Tables(0).Rows(i).Item(9)) & vbTab &
                             AfficheStr(rs.Tables(0).Rows(i).Item(10)) & vbTab &
                             AfficheStr(rs.Tables(0).Rows(i).Item(4)) & vbTab &
                             AfficheStr(rs.Tables(0).Rows(i).Item(1)) & vbTab &
                             AfficheStr(rs.Tables(0).Rows(i).Item(6)) & vbTab &
                             AfficheStr(rs.Tables(0).Rows(i).Item(7)) & vbTab &
                             AfficheStr(rs.Tables(0).Rows(i).Item(8)) &
                              vbTab & LireNomPrenom(rs.Tables(0).Rows(i).Item(16)) &
                              vbTab & AfficheStr(rs.Tables(0).Rows(i).Item(14) &
                              vbTab & AfficheStr(rs.Tables(0).Rows(i).Item(15))))
                Next i
                ' Redraw stays off while rows are added and is turned on only after the columns
                ' are sized.
                .AutoSizeCols()
                .Redraw = True
            End With
            rs.Dispose()
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub FrmHisto_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Errors from the size assignments are ignored.
        On Error Resume Next

        ' The grid fills the rest of the client area to the right and below its fixed top-left
        ' position.
        C1FGMvts.Width = Me.ClientSize.Width - C1FGMvts.Left
        C1FGMvts.Height = Me.ClientSize.Height - C1FGMvts.Top
    End Sub

    Private Sub TlbDemande_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbDemande_Button3.Click, _TlbDemande_Button2.Click, _TlbDemande_Button1.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The action is chosen by the button's position in the strip: 0 prints and 2 closes.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0 ' impression

                ' Row 0 is the header, so printing needs at least one data row; otherwise it
                ' beeps.
                If C1FGMvts.Rows.Count > 1 Then
                    ObjImpression.IdFonction = 23 'mvts_piece.rpt 
                    'impression sur la période
                    ObjImpression.ParamLong = "({mvts_pieces.date_ev} in date (" & Format(CDate(TxtDate0.Text), "yyyy,MM,dd") & ") to date (" & Format(CDate(TxtDate1.Text), "yyyy,MM,dd") & "))"


                    'si pas de choix de piece : on choisit un groupe ou une famille
                    If TxtPiece.Text = "" Then
                        ' The family branches mirror AfficheMvts: "*" adds nothing, and empty
                        ' means a null id_grfp.
                        If TxtFam0.Text = "*" Then
                        ElseIf TxtFam0.Text = "" Then

                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and isnull({pieces.id_grfp})"

					    Else
						    If TxtFam1.Text = "*" Then
							    ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({pieces.id_grfp} = """ & TxtFam0.Text & """)"
						    Else
							    ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({pieces.id_grfp} = """ & TxtFam0.Text & """ AND {pieces.id_fp} = """ & TxtFam1.Text & """)"
						    End If
						End If
					Else
						ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({pieces.id_piece} = """ & TxtPiece.Text & """)"
					End If

					'condition sur l'equipement
					Select Case TypeSelEquip
						Case 0
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({mvts_pieces.element}= """ & strFiltreEmprunteur & """)"
                        Case 1
                            ' Unlike the query's subquery, this tests the elements fields directly
                            ' for the id or any of pn1 to pn6.
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({elements.pn1} = """ & strFiltreEmprunteur & """ OR {elements.pn2} = """ & strFiltreEmprunteur & """ OR {elements.pn3}= """ & strFiltreEmprunteur & """ OR {elements.pn4}= """ & strFiltreEmprunteur & """ OR {elements.pn5}= """ & strFiltreEmprunteur & """ OR {elements.pn6}= """ & strFiltreEmprunteur & """ OR {elements.id_elem}= """ & strFiltreEmprunteur & """)"
                        Case 2
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({elements.id_grpfam} = """ & vgIdGroupeEquip & """)"
                        Case 3
                            ObjImpression.ParamLong = ObjImpression.ParamLong & " and ({elements.id_grpfam} = """ & vgIdGroupeEquip & """ and {elements.id_felem} = """ & vgIdFamilleEquip & """)"
                        Case 4
                            ' all

					End Select
					
					'paramètre court
					ObjImpression.ParamCourt = ObjImpression.ParamLong & " and ({mvts_pieces.id_piece} = """ & C1FGMvts(C1FGMvts.Row, 1) & """)"
					
					ObjImpression.Titre = LireChaine(521) 'Historique
					
					' The report is sent only when vgUtilImprime is 1.
					If vgUtilImprime = 1 Then
						ObjImpression.Imprime()
					End If
				Else
					Beep()
				End If
				
			Case 2 ' quitter
				Me.Close()
		End Select
	End Sub
	
	Private Sub C1FGMvts_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGMvts.MouseDown
		
		' A right-click on a data row hands the current row's part, the grid and the form title to
		' globals before attaching the shared part menu. It uses the grid's current row, not a hit
		' test of the click point.
		If e.Button = System.Windows.Forms.MouseButtons.Right And C1FGMvts.Row > 0 Then

            vgIdPiece_Info = C1FGMvts(C1FGMvts.Row, 1)
            vgC1FGPrGrid = C1FGMvts
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
		
	End Sub
End Class
