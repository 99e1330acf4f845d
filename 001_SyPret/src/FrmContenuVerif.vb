' Builds and edits the content of one repair, identified by the global vgIdRepa. The upper grid
' lists units that are eligible for verification, filtered by group/family text boxes and a tiers
' radio button. The lower grid mirrors the repair's rows in lignes_repa. Load caches the repair's
' state and requested return date in form fields. That state decides which toolbars are active and
' whether double-clicking a unit adds it. The add, edit and delete handlers write to the grid and
' the database in the same step. Validation totals line costs and, for state 0, runs EnvoiVerif
' inside a transaction. Dialogs exchange data through globals such as vgIdPiece and RetourValide.
Imports C1.Win.C1FlexGrid

Friend Class FrmContenuVerif
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Repair state read once at load; it gates toolbar visibility, the double-click add and the
	''' state-0 validation workflow.
	''' </summary>
	Dim iEtatRepa As Short
	''' <summary>
	''' Requested return date of the repair, used to prefill the date of each newly added line.
	''' </summary>
	Dim vlDateRetDem As Date
  Private Sub FrmContenuVerif_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Each InitToolStrip call passes a button count followed by three parallel arrays whose
		' lengths match that count.
		Obj_Res_SYP.InitToolStrip(TlbLignes, 2, New Short() {0, 2}, New Short() {74, 27}, New Short() {467, 22})
		Obj_Res_SYP.InitToolStrip(TlbFonctions0, 2, New Short() {0, 2}, New Short() {39, 40}, New Short() {213, 214})
		Text = LireChaine(623)
		RdbFiltre0.Text = LireChaine(468)
		RdbFiltre1.Text = LireChaine(880)
      Dim vInter As DataSet
      ' Only the first returned row is read, so the repair row for vgIdRepa must exist before this
      ' form opens.
      OuvrirDataSet("select etat,dr_repadem from reparations where id_repa = " & FcStr(vgIdRepa), vInter)
		iEtatRepa = vInter.Tables(0).Rows(0)(0)
		vlDateRetDem = vInter.Tables(0).Rows(0)(1)
		vInter.Dispose()
		
		' States 1 and 2 hide both add toolbars, which leaves TlbFonctions1/2 uninitialised, and
		' disable the third item of TlbFonctions0; any other state sets up the add toolbars.
		Select Case iEtatRepa
			Case 1, 2
            ' Cas d'un contenu de réparation planifiée validé
            TlbFonctions1.Visible = False	
            TlbFonctions2.Visible = False
            TlbFonctions0.Items(2).Enabled = False
			Case Else
		        Obj_Res_SYP.InitToolStrip(TlbFonctions1, 1, New Short() {0}, New Short() {41}, New Short() {211})
		        Obj_Res_SYP.InitToolStrip(TlbFonctions2, 1, New Short() {0}, New Short() {46}, New Short() {295})
      End Select
		
		' Column order here must match the tab-separated strings built in RemplirC1FGPieces and
		' AffichePieceChoisie: column 0 holds id_piece, 2 the serial number, 3 the configuration
		' and 5 the state, which the add handler reads back.
		C1FGPieces.Cols(0).Caption = strTabVocab(11)
		C1FGPieces.Cols(1).Caption = LireChaine(29)
		C1FGPieces.Cols(2).Caption = strTabVocab(12)
		C1FGPieces.Cols(3).Caption = strTabVocab(13)
		C1FGPieces.Cols(4).Caption = LireChaine(226)
		C1FGPieces.Cols(5).Caption = LireChaine(33)
		C1FGPieces.Cols(6).Caption = LireChaine(511)
		C1FGPieces.Cols(7).Caption = LireChaine(681)
		C1FGPieces.Cols(8).Caption = LireChaine(876)
		C1FGPieces.Cols(9).Caption = LireChaine(877)
		C1FGPieces.Cols(10).Caption = LireChaine(172)
		C1FGPieces.Cols(11).Caption = LireChaine(31)
		C1FGPieces.Cols(12).Caption = LireChaine(880)
		C1FGPieces.Cols(13).Caption = strTabVocab(2)
		C1FGPieces.Cols(14).Caption = strTabVocab(3)
		
		C1FGPieces.Cols(0).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(1).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(2).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(3).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(4).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(5).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(6).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(7).TextAlign = TextAlignEnum.CenterCenter
		C1FGPieces.Cols(8).TextAlign = TextAlignEnum.CenterCenter
		C1FGPieces.Cols(9).TextAlign = TextAlignEnum.CenterCenter
		C1FGPieces.Cols(10).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(11).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(12).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(13).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(14).TextAlign = TextAlignEnum.LeftCenter
		Init_C1FG(C1FGPieces, 2)
		
		' Column 0 holds nl_repa, which ProchainNumLigne and the update/delete WHERE clauses use.
		' Columns 2, 4–7, 10 and 12–14 are read back by the edit handler, so captions and order
		' must stay aligned with the AddItem calls.
		C1FGLignes.Cols(0).Caption = LireChaine(320)
		C1FGLignes.Cols(1).Caption = LireChaine(33)
		C1FGLignes.Cols(2).Caption = strTabVocab(11)
		C1FGLignes.Cols(3).Caption = LireChaine(29)
		C1FGLignes.Cols(4).Caption = strTabVocab(12)
		C1FGLignes.Cols(5).Caption = strTabVocab(13)
		C1FGLignes.Cols(6).Caption = LireChaine(314)
		C1FGLignes.Cols(7).Caption = LireChaine(128)
		C1FGLignes.Cols(8).Caption = LireChaine(192)
		C1FGLignes.Cols(9).Caption = LireChaine(180)
		C1FGLignes.Cols(10).Caption = LireChaine(669)
		C1FGLignes.Cols(11).Caption = LireChaine(670)
		C1FGLignes.Cols(12).Caption = LireChaine(184)
		C1FGLignes.Cols(13).Caption = LireChaine(660)
		C1FGLignes.Cols(14).Caption = LireChaine(622)
		
		C1FGLignes.Cols(0).TextAlign = TextAlignEnum.RightCenter
		C1FGLignes.Cols(1).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(2).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(3).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(4).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(5).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(6).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(7).TextAlign = TextAlignEnum.CenterCenter
		C1FGLignes.Cols(8).TextAlign = TextAlignEnum.CenterCenter
		C1FGLignes.Cols(9).TextAlign = TextAlignEnum.CenterCenter
		C1FGLignes.Cols(10).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(11).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(12).TextAlign = TextAlignEnum.RightCenter
		C1FGLignes.Cols(13).TextAlign = TextAlignEnum.LeftCenter
		C1FGLignes.Cols(14).TextAlign = TextAlignEnum.LeftCenter
		Init_C1FG(C1FGLignes, 2)
		
		Dim sEtat As String
        ' Ordered by nl_repa so grid rows appear in line-number order. The join means a line whose
        ' piece has no pieces row is not shown.
        OuvrirDataSet("select nl_repa,etat,lignes_repa.id_piece,des_piece,numserie,numconfig,objet,drrep_dem,ddrep_reel,drrep_reel,id_etatav,id_etatap,coutrepa,remavant,refdoc from lignes_repa,pieces where id_repa =" & FcStr(vgIdRepa) & " and lignes_repa.id_piece = pieces.id_piece order by nl_repa", vInter)
		For i As Integer = 0 To vInter.Tables(0).Rows.Count - 1
			' Line state codes 0 to 3 map to display texts. Any other code leaves sEtat with the
			' previous row's text, or Nothing on the first row.
			Select Case vInter.Tables(0).Rows(i)(1)
				Case 0
					sEtat = LireChaine(455)
				Case 1
					sEtat = LireChaine(159)
				Case 2
					sEtat = LireChaine(133)
				Case 3
					sEtat = LireChaine(454)
			End Select
			' AddItem splits the string on vbTab, so each field lands in the next column in query
			' order. Dates go through AfficheDate and the cost through AfficheNum.
			C1FGLignes.AddItem(vInter.Tables(0).Rows(i)(0) & vbTab & sEtat & vbTab & vInter.Tables(0).Rows(i)(2) & vbTab & vInter.Tables(0).Rows(i)(3) & vbTab & vInter.Tables(0).Rows(i)(4) & vbTab & AfficheStr(vInter.Tables(0).Rows(i)(5)) & vbTab & AfficheStr(vInter.Tables(0).Rows(i)(6)) & vbTab & AfficheDate(0, vInter.Tables(0).Rows(i)(7)) & vbTab & AfficheDate(0, vInter.Tables(0).Rows(i)(8)) & vbTab & AfficheDate(0, vInter.Tables(0).Rows(i)(9)) & vbTab & AfficheStr(vInter.Tables(0).Rows(i)(10)) & vbTab & AfficheStr(vInter.Tables(0).Rows(i)(11)) & vbTab & AfficheNum(7, vInter.Tables(0).Rows(i)(12)) & vbTab & AfficheStr(vInter.Tables(0).Rows(i)(13)) & vbTab & AfficheStr(vInter.Tables(0).Rows(i)(14)))
		Next 
		C1FGLignes.AutoSizeCols()
		vInter.Dispose()
		
		' Setting "*" makes the first fill of the pieces grid apply no group/family condition.
		TxtFam0.Text = "*"
		RemplirC1FGPieces()
		Left = 0
		Width = Screen.PrimaryScreen.Bounds.Width
		' Action 3 opens straight into editing one line. The loop walks down from row 1 until
		' column 0 equals vgNumLigneRepa and relies on that line being present. The simulated
		' click then opens the edit dialog for it.
		If vgActionRepa = 3 Then
			C1FGLignes.Row = 1
			Do While C1FGLignes(C1FGLignes.Row, 0) <> vgNumLigneRepa
				C1FGLignes.Row = C1FGLignes.Row + 1
			Loop 
			__TlbFonctions_0_Button1.PerformClick()
		End If
	End Sub
	
	''' <summary>
	''' Refills the pieces grid from scratch with units that have verification active, etat_u at
	''' most 1 and a frequency set, narrowed by the family text boxes and the tiers radio button.
	''' </summary>
	Private Sub RemplirC1FGPieces()
		Dim iPieces As DataSet
		Dim sCond As String
		Dim sEtat As String
		Dim i As Integer
		
		System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
		
		' TxtFam0 empty selects units with no group, "*" applies no filter, and a group with
		' TxtFam1 "*" filters on the group only. Otherwise both are filtered: with TxtFam0 = G1
		' and TxtFam1 = F2 the condition becomes "and id_grfp=" & FcStr("G1") & " and id_fp=" &
		' FcStr("F2").
		If TxtFam0.Text = "" Then
			sCond = "and id_grfp is null"
		Else
          If TxtFam0.Text = "*" Then
              sCond = ""
          Else
              If TxtFam1.Text = "*" Then
                  sCond = "and id_grfp=" & FcStr(TxtFam0.Text)
              Else
                  sCond = "and id_grfp=" & FcStr(TxtFam0.Text) & " and id_fp=" & FcStr(TxtFam1.Text)
              End If
          End If

      End If

      ' The second radio button keeps only units whose id_tiers equals the current vgIdTiers.
      If RdbFiltre1.Checked Then
          sCond = sCond & " and uniques.id_tiers=" & FcStr(vgIdTiers)
      End If
      ' Sorting by dprochverif ascending lists the units with the earliest next verification date
      ' first.
      OuvrirDataSet("select uniques.id_piece,des_piece,num_serie,configuration,etat_u,id_etat,datcq,dprochverif,uniques.id_freq,remunique,uniques.idinterv,dateacq,uniques.id_tiers,id_mag,id_adr " _
                    & "from pieces,uniques " _
                    & "where pieces.id_piece=uniques.id_piece and verifactive=1 and etat_u <=1 and uniques.id_freq is not null " & sCond _
                    & " order by dprochverif asc", iPieces)

      ' Redraw is suspended during the fill. Resetting the row count to 1 keeps only the header
      ' row and drops the previous results.
      C1FGPieces.Redraw = False
      C1FGPieces.Rows.Count = 1
      For i = 0 To iPieces.Tables(0).Rows.Count - 1
          ' Because the query keeps etat_u at most 1, the two cases map the expected values to the
          ' available or on-loan text.
          Select Case iPieces.Tables(0).Rows(i)(4)
              Case 0 : sEtat = vgStrEtatDispo
              Case 1 : sEtat = vgstrEtatEnPret

          End Select
          ' Grid columns do not follow query order. Id_etat goes to column 5, idinterv to 6,
          ' dateacq, datcq and dprochverif to 7–9, id_freq to 10, and id_tiers, id_mag and id_adr
          ' to 12–14. Column 11 is left empty here.
          C1FGPieces.AddItem(iPieces.Tables(0).Rows(i)(0) & vbTab & iPieces.Tables(0).Rows(i)(1) & vbTab & iPieces.Tables(0).Rows(i)(2) & vbTab & iPieces.Tables(0).Rows(i)(3) & vbTab & sEtat & vbTab & iPieces.Tables(0).Rows(i)(5) & vbTab & iPieces.Tables(0).Rows(i)(10) & vbTab & AfficheDate(0, iPieces.Tables(0).Rows(i)(11)) & vbTab & AfficheDate(0, iPieces.Tables(0).Rows(i)(6)) & vbTab & AfficheDate(0, iPieces.Tables(0).Rows(i)(7)) & vbTab & iPieces.Tables(0).Rows(i)(8) & vbTab & vbTab & iPieces.Tables(0).Rows(i)(12) & vbTab & iPieces.Tables(0).Rows(i)(13) & vbTab & iPieces.Tables(0).Rows(i)(14))
          ' The remark is written straight into column 11 of the row just appended, so a tab
          ' inside it cannot shift the other columns.
          C1FGPieces(C1FGPieces.Rows.Count - 1, 11) = AfficheStr(iPieces.Tables(0).Rows(i)(9))
      Next
      iPieces.Dispose()

      System.Windows.Forms.Cursor.Current = Cursors.Default

      C1FGPieces.AutoSizeCols()
      C1FGPieces.Redraw = True
  End Sub

    ''' <summary>
    ''' Appends, without clearing, every eligible unit of the piece in vgIdPiece_Info, so several
    ''' serial numbers of the same piece may be added. Rows use the same layout as
    ''' RemplirC1FGPieces. The last row is then selected and scrolled into view.
    ''' </summary>
    Private Sub AffichePieceChoisie()
        Dim sEtat As String
        Dim iPieces As DataSet

        OuvrirDataSet("select uniques.id_piece,des_piece,num_serie,configuration,etat_u,id_etat,datcq,dprochverif,uniques.id_freq,remunique,uniques.idinterv,dateacq,uniques.id_tiers,id_mag,id_adr " _
              & "from pieces,uniques " _
              & "where pieces.id_piece=uniques.id_piece and verifactive=1 and etat_u <=1 and uniques.id_freq is not null " _
              & "and uniques.id_piece=" & FcStr(vgIdPiece_Info) _
              & " order by dprochverif asc", iPieces)
        For i As Integer = 0 To iPieces.Tables(0).Rows.Count - 1
            Select Case iPieces.Tables(0).Rows(i)(4)
                Case 0
                    sEtat = vgStrEtatDispo
                Case 1
                    sEtat = vgstrEtatEnPret
            End Select
            C1FGPieces.AddItem(iPieces.Tables(0).Rows(i)(0) & vbTab _
                         & iPieces.Tables(0).Rows(i)(1) & vbTab _
                         & iPieces.Tables(0).Rows(i)(2) & vbTab _
                         & iPieces.Tables(0).Rows(i)(3) & vbTab _
                         & sEtat & vbTab _
                         & iPieces.Tables(0).Rows(i)(5) & vbTab _
                         & iPieces.Tables(0).Rows(i)(10) & vbTab _
                         & AfficheDate(0, iPieces.Tables(0).Rows(i)(11)) & vbTab _
                         & AfficheDate(0, iPieces.Tables(0).Rows(i)(6)) & vbTab _
                         & AfficheDate(0, iPieces.Tables(0).Rows(i)(7)) & vbTab _
                         & iPieces.Tables(0).Rows(i)(8) & vbTab _
                         & vbTab _
                         & iPieces.Tables(0).Rows(i)(12) & vbTab _
                         & iPieces.Tables(0).Rows(i)(13) & vbTab _
                         & iPieces.Tables(0).Rows(i)(14))

            ' Remark set in its own cell after AddItem, for the same reason as in
            ' RemplirC1FGPieces.
            C1FGPieces(C1FGPieces.Rows.Count - 1, 11) = AfficheStr(iPieces.Tables(0).Rows(i)(9))
        Next
        iPieces.Dispose()

        C1FGPieces.AutoSizeCols()

        ' Se déplacer sur la nouvelle ligne
        C1FGPieces.Row = C1FGPieces.Rows.Count - 1
        ' When the query returns nothing, the selection simply moves to the last existing row.
        C1FGPieces.ShowCell(C1FGPieces.Row, 0)
    End Sub

    ''' <summary>
    ''' Lays out the frame to fill the client area. The pieces grid takes the upper half minus one
    ''' toolbar height, the toolbars sit below it with TlbFonctions2 right-aligned, and the lines
    ''' grid fills the remainder above TlbFonctions0.
    ''' </summary>
    Private Sub FrmContenuVerif_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
      ' Any failing assignment is skipped and the remaining layout steps still run.
      On Error Resume Next
      FraVerif.Width = ClientSize.Width - FraVerif.Left
      C1FGPieces.Width = FraVerif.Width - C1FGPieces.Left
      C1FGLignes.Width = C1FGPieces.Width
      FraVerif.Height = ClientSize.Height - FraVerif.Top
      ' Example: a frame height of 600, a grid top of 20 and a toolbar height of 25 give 300 - 20
      ' - 25 = 255.
      C1FGPieces.Height = CShort(FraVerif.Height / 2) - C1FGPieces.Top - TlbFonctions1.Height
      TlbFonctions1.Top = C1FGPieces.Height + C1FGPieces.Top + 2
      TlbFonctions2.Top = TlbFonctions1.Top
      TlbFonctions2.Left = C1FGPieces.Width - TlbFonctions2.Width - 8
      C1FGLignes.Top = TlbFonctions1.Top + TlbFonctions1.Height + 2
      C1FGLignes.Height = FraVerif.Height - C1FGLignes.Top - TlbFonctions0.Height - 5
      TlbFonctions0.Top = C1FGLignes.Top + C1FGLignes.Height + 2
  End Sub

    ' Retourne le prochain numéro de ligne dans le contenu de la réparation
    Private Function ProchainNumLigne() As Short
        Dim i As Short

        ProchainNumLigne = 1
        For i = 1 To C1FGLignes.Rows.Count - 1
            If ProchainNumLigne <= C1FGLignes(i, 0) Then
                ProchainNumLigne = C1FGLignes(i, 0) + 1
            End If
        Next
    End Function

    Private Sub RdbFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdbFiltre1.Click, RdbFiltre0.Click
        ' Both radio buttons share this handler. Only the one that ends up checked refills the
        ' grid, so a click triggers a single refill.
        If eventSender.Checked Then RemplirC1FGPieces()
    End Sub

    ''' <summary>
    ''' The clicked item's index in its strip selects the action. Index 0 shows the current tiers
    ''' and index 2 validates. Other indexes do nothing.
    ''' </summary>
    Private Sub TlbLignes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbLignes_Button3.Click, _TlbLignes_Button2.Click, _TlbLignes_Button1.Click
        Dim objButton As ToolStripItem = eventSender
        Dim iMontant_Temp As DataSet
        Dim sCoutRepa As Single

      ' Un bouton de la barre TlbLignes a été sélectionné
      Select Case objButton.Owner.Items.IndexOf(objButton)
          Case 0  ' InfoTiers
              ' Afficher les informations sur le tiers
              vgIdTiers_Info = vgIdTiers
              Dim objinfo As New frmInformationTiers
              objinfo.ShowDialog()
          ' Validation stores the repair's total cost first. With no lines it is 0 and the state-0
          ' workflow is skipped. The form closes in every outcome of this case.
          Case 2  ' Valider la réparation                    
              If C1FGLignes.Rows.Count = 1 Then
                  ExecuteSQL("update reparations set coutrepa=0 where id_repa=" & FcStr(vgIdRepa))
              Else
                  OuvrirDataSet("select sum(coutrepa) from lignes_repa where id_repa=" & FcStr(vgIdRepa), iMontant_Temp)
                  ' SUM returns NULL when every coutrepa is NULL, so that case is stored as 0.
                  If IsDBNull(iMontant_Temp.Tables(0).Rows(0)(0)) Then
                      sCoutRepa = 0
                  Else
                      sCoutRepa = iMontant_Temp.Tables(0).Rows(0)(0)
                  End If
                  iMontant_Temp.Dispose()
                  ExecuteSQL("update reparations set coutrepa=" & FcNum(sCoutRepa) & " where id_repa=" & FcStr(vgIdRepa))
                  ' Only a state-0 repair goes on, after confirmation, to check that every unit is
                  ' in state 0 and then to send the units through EnvoiVerif. Printing is offered
                  ' only to users whose vgUtilImprime is 1.
                  If iEtatRepa = 0 Then
                      If Obj_Res_SYP.Dialogue(216, 626, "", "", "", "") Then
                          If VerifUniquesPourRepa() Then
                              If EnvoiVerif() Then
                                  If vgUtilImprime = 1 Then
                                      If Obj_Res_SYP.Dialogue(627, 630, "", "", "", "") Then
                                          ObjImpression.IdFonction = 13
                                          ' The print request is restricted to this repair through
                                          ' a selection formula on reparations.id_repa.
                                          ObjImpression.ParamCourt = "({reparations.id_repa} = """ & vgIdRepa & """)"
                                          ObjImpression.ParamLong = ""
                                          ObjImpression.Titre = LireChaine(635) 'Réparations
                                          PrepareExportImpressionRepa(vgIdRepa)
                                          ObjImpression.Imprime()
                                      End If
                                  End If
                              Else
                                  Obj_Res_SYP.Message(311, "")
                              End If
                          Else
                              Obj_Res_SYP.Message(249, "")
                          End If
                      End If
                  End If
              End If
              Close()
      End Select
  End Sub

    ''' <summary>
    ''' Returns True only when RetourneEtat_U gives 0 for every line's piece and serial number. A
    ''' repair with no lines returns True.
    ''' </summary>
    Private Function VerifUniquesPourRepa() As Boolean
        Dim bResult As Boolean
        Dim vInter As DataSet

        bResult = True

        OuvrirDataSet("select id_piece,numserie from lignes_repa where id_repa=" & FcStr(vgIdRepa), vInter)
        For i As Integer = 0 To vInter.Tables(0).Rows.Count - 1
            If RetourneEtat_U(vInter.Tables(0).Rows(i)(0), vInter.Tables(0).Rows(i)(1)) <> 0 Then
                bResult = False
            End If
        Next
        vInter.Dispose()

        VerifUniquesPourRepa = bResult
    End Function

    ''' <summary>
    ''' Processes each line inside a transaction opened on vgConnexion and stored in the global
    ''' vgTransaction. It returns False and rolls back as soon as a unit has no matching stock row.
    ''' Otherwise the repair and its lines are set to state 1 and the transaction is committed.
    ''' </summary>
    Private Function EnvoiVerif() As Boolean
        Dim IdPiece As String
        Dim rsLigne As DataSet
        Dim rsMag As DataSet
        Dim rsVerif As DataSet
        Dim sSynth As String

        EnvoiVerif = True

        vgTransaction = vgConnexion.BeginTransaction()

        OuvrirDataSet("select id_piece,numserie,coutrepa,nl_repa,numconfig,id_etatav,remavant from lignes_repa where id_repa=" & FcStr(vgIdRepa), rsLigne)
        Dim i As Integer = 0
        ' The loop also stops after the first failure, because the function's own result is part
        ' of the condition.
        Do While Not (i = rsLigne.Tables(0).Rows.Count) And EnvoiVerif ' Pour chaque piece de la réparation           
            IdPiece = FcStr(rsLigne.Tables(0).Rows(i)(0))
            ' The unit's store, address and idinterv locate its stock row and feed the movement
            ' record. Only the first matching unit row is used.
            OuvrirDataSet("select id_mag,id_adr,idinterv from uniques where id_piece=" & IdPiece & " and num_serie=" & FcStr(rsLigne.Tables(0).Rows(i)(1)), rsMag)

            sSynth = FcStr(rsMag.Tables(0).Rows(0)(2))
            OuvrirDataSet("select qte_stockee from stock where id_piece=" & IdPiece & " and id_mag=" & FcStr(rsMag.Tables(0).Rows(0)(0)) & " and id_adr=" & FcStr(rsMag.Tables(0).Rows(0)(1)), rsVerif)
            If rsVerif.Tables(0).Rows.Count = 0 Then
                ' After the rollback the result is False, so the commit at the end is not reached.
                vgTransaction.Rollback()
                EnvoiVerif = False
            Else
                rsVerif.Dispose()
                ' For each line: the real start date is set to today, the piece counters move one
                ' unit from available to repair, the unit gets etat_u 3 and one is taken out of
                ' stock.
                ExecuteSQL("update lignes_repa set ddrep_reel=" & FcDate(1, Today) & " where id_repa=" & FcStr(vgIdRepa) & " and nl_repa=" & rsLigne.Tables(0).Rows(i)(3))
                ExecuteSQL("update pieces set qt_repa=qt_repa+1,qt_dispo=qt_dispo-1 where id_piece=" & IdPiece)

                ExecuteSQL("update uniques set etat_u=3 where id_piece=" & IdPiece & " and num_serie=" & FcStr(rsLigne.Tables(0).Rows(i)(1)))
                OuvrirDataSet("select qte_stockee from stock where id_piece=" & IdPiece & " and id_mag=" & FcStr(rsMag.Tables(0).Rows(0)(0)) & " and id_adr=" & FcStr(rsMag.Tables(0).Rows(0)(1)), rsVerif)
                ' The stock row is re-read after the unit update. A quantity of 1 deletes the row,
                ' and anything else is decremented, so 3 becomes 2.
                If rsVerif.Tables(0).Rows(0)(0) = 1 Then
                    ExecuteSQL("delete from stock where id_piece=" & IdPiece & " and id_mag=" & FcStr(rsMag.Tables(0).Rows(0)(0)) & " and id_adr=" & FcStr(rsMag.Tables(0).Rows(0)(1)))
                Else
                    ExecuteSQL("update stock set qte_stockee=qte_stockee-1 where id_piece=" & IdPiece & " and id_mag=" & FcStr(rsMag.Tables(0).Rows(0)(0)) & " and id_adr=" & FcStr(rsMag.Tables(0).Rows(0)(1)))
                End If
                ' Positional insert, so the value order must match the mvts_pieces column order.
                ' It records a quantity of -1, the line cost and number, store, address, idinterv,
                ' repair id, serial, configuration, state before, remark and current user.
                ExecuteSQL("insert into mvts_pieces values(" & IdPiece & "," & FcStr(LireChaine(653)) & "," & FcDate(2, Now) & ",-1,0," & FcNum(rsLigne.Tables(0).Rows(i)(2)) & ",null,null," & rsLigne.Tables(0).Rows(i)(3) & "," & FcStr(rsMag.Tables(0).Rows(0)(0)) & "," & FcStr(rsMag.Tables(0).Rows(0)(1)) & "," & sSynth & ",null,null," & FcStr(vgIdRepa) & ",12,null," & FcStr(rsLigne.Tables(0).Rows(i)(1)) & "," & FcStr(rsLigne.Tables(0).Rows(i)(4)) & "," & FcStr(rsLigne.Tables(0).Rows(i)(5)) & "," & FcStr(rsLigne.Tables(0).Rows(i)(6)) & ",null," & FcStr(vgId_Util) & ")")
            End If
            ' In the success branch this disposes the dataset reopened for the quantity check.
            rsVerif.Dispose()
            rsMag.Dispose()
            i = i + 1
        Loop
        rsLigne.Dispose()

        If EnvoiVerif Then
            ' State changes are written before the commit so they belong to the same transaction
            ' as the stock movements.
            ExecuteSQL("update reparations set etat=1 where id_repa=" & FcStr(vgIdRepa))
            ExecuteSQL("update lignes_repa set etat=1 where id_repa=" & FcStr(vgIdRepa))
            vgTransaction.Commit()
        End If
    End Function

    ''' <summary>
    ''' Adds the selected unit as a new repair line, unless a line of this repair already has the
    ''' same serial number. The check looks at numserie only, not the piece id.
    ''' </summary>
    Private Sub __TlbFonctions_1_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles __TlbFonctions_1_Button1.Click
        Dim idEtatRepa As String
        Dim pNumLigne As Short
        Dim vInter As DataSet

        If C1FGPieces.Row > 0 Then

            vgIdPiece = C1FGPieces(C1FGPieces.Row, 0) ' Piece sélectionnée
            OuvrirDataSet("select nl_repa from lignes_repa where id_repa=" & FcStr(vgIdRepa) & " and numserie=" & FcStr(C1FGPieces(C1FGPieces.Row, 2)), vInter)
            If vInter.Tables(0).Rows.Count = 0 Then

                Dim objLignesRepa As New FrmLigneRepa
                ' Prechargement runs after vgIdPiece is set above and before the fields are
                ' prefilled with the return date, serial, configuration and current state.
                objLignesRepa.Prechargement()

                objLignesRepa.TxtPieces6.Text = AfficheDate(0, vlDateRetDem)
                objLignesRepa.TxtPieces2.Text = C1FGPieces(C1FGPieces.Row, 2)
                objLignesRepa.TxtPieces3.Text = C1FGPieces(C1FGPieces.Row, 3)
                If C1FGPieces(C1FGPieces.Row, 5) <> "" Then objLignesRepa.CboEtat.Text = C1FGPieces(C1FGPieces.Row, 5)
                objLignesRepa.ShowDialog()

                ' RetourValide is a global flag read after the modal dialog closes.
                If RetourValide Then

                    ' The first combo entry stands for "no state" and is stored as an empty
                    ' string, then as SQL null.
                    If objLignesRepa.CboEtat.SelectedIndex = 0 Then
                        idEtatRepa = ""
                    Else
                        idEtatRepa = objLignesRepa.CboEtat.Text
                    End If

                    ' The number is computed before AddItem so the new row is not counted in its
                    ' own calculation.
                    pNumLigne = ProchainNumLigne()

                    ' The state text is the same one Load shows for line state 0. Column order
                    ' follows the grid layout set in Load.
                    C1FGLignes.AddItem(pNumLigne & vbTab _
                          & LireChaine(455) & vbTab _
                          & vgIdPiece & vbTab _
                          & objLignesRepa.TxtPieces1.Text & vbTab _
                          & C1FGPieces(C1FGPieces.Row, 2) & vbTab _
                          & C1FGPieces(C1FGPieces.Row, 3) & vbTab _
                          & objLignesRepa.TxtPieces5.Text & vbTab _
                          & objLignesRepa.TxtPieces6.Text & vbTab _
                          & vbTab _
                          & vbTab _
                          & idEtatRepa & vbTab _
                          & vbTab _
                          & objLignesRepa.TxtPieces8.Text & vbTab _
                          & vbTab _
                          & objLignesRepa.TxtPieces9.Text)
                    ' Remark written separately into column 13, as for the pieces grid.
                    C1FGLignes(C1FGLignes.Rows.Count - 1, 13) = objLignesRepa.TxtPieces7.Text
                    C1FGLignes.AutoSizeCols()

                    ' Se déplacer sur la nouvelle ligne
                    C1FGLignes.Row = C1FGLignes.Rows.Count - 1
                    C1FGLignes.ShowCell(C1FGLignes.Row, 0)

                    If idEtatRepa = "" Then idEtatRepa = "null" Else idEtatRepa = FcStr(idEtatRepa)
                    ' Positional insert into lignes_repa. The value order must follow the table's
                    ' column order, with the serial number and configuration taken from the
                    ' selected unit row.
                    ExecuteSQL("insert into lignes_repa values(" _
                                    & FcStr(vgIdRepa) & "," _
                                    & pNumLigne & "," _
                                    & FcStr(vgIdPiece) & "," _
                                    & idEtatRepa & "," _
                                    & "null," _
                                    & FcStr(objLignesRepa.TxtPieces5.Text) & "," _
                                    & "0,null," _
                                    & FcDate(1, objLignesRepa.TxtPieces6.Text) & "," _
                                    & "null," _
                                    & FcStr(objLignesRepa.TxtPieces7.Text) & "," _
                                    & "null," _
                                    & FcStr(C1FGPieces(C1FGPieces.Row, 2)) & "," _
                                    & FcStr(C1FGPieces(C1FGPieces.Row, 3)) & "," _
                                    & FcNum(objLignesRepa.TxtPieces8.Text) & "," _
                                    & FcStr(objLignesRepa.TxtPieces9.Text) & ")")
                End If
                objLignesRepa.Dispose()
            Else
                Obj_Res_SYP.Message(397, "")
            End If
            vInter.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Item index 0 edits the selected line. Any other item bound here deletes it after
    ''' confirmation. Both act on the grid row and on lignes_repa keyed by id_repa and the line
    ''' number in column 0.
    ''' </summary>
    Private Sub __TlbFonctions_0_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles __TlbFonctions_0_Button3.Click, __TlbFonctions_0_Button1.Click
        Dim objButton As ToolStripItem = sender
        Dim sEtat As String

      ' Un bouton de la barre tlbFonctions0 a été sélectionné
      If objButton.Owner.Items.IndexOf(objButton) = 0 Then
            ' Bouton de modification
            If C1FGLignes.Row > 0 Then
                Dim objLignesRepa As New FrmLigneRepa
                ' vgIdPiece is set before Prechargement, as in the add handler.
                vgIdPiece = C1FGLignes(C1FGLignes.Row, 2)
                objLignesRepa.Prechargement()
                objLignesRepa.TxtPieces2.Text = C1FGLignes(C1FGLignes.Row, 4)
                objLignesRepa.TxtPieces3.Text = C1FGLignes(C1FGLignes.Row, 5)
                objLignesRepa.TxtPieces5.Text = C1FGLignes(C1FGLignes.Row, 6)
                objLignesRepa.TxtPieces6.Text = C1FGLignes(C1FGLignes.Row, 7)
                If C1FGLignes(C1FGLignes.Row, 10) <> "" Then objLignesRepa.CboEtat.Text = C1FGLignes(C1FGLignes.Row, 10)
                objLignesRepa.TxtPieces7.Text = C1FGLignes(C1FGLignes.Row, 13)
                objLignesRepa.TxtPieces8.Text = C1FGLignes(C1FGLignes.Row, 12)
                objLignesRepa.TxtPieces9.Text = C1FGLignes(C1FGLignes.Row, 14)                
                objLignesRepa.ShowDialog()

                If RetourValide Then
                    If objLignesRepa.CboEtat.SelectedIndex = 0 Then
                        sEtat = ""
                    Else
                        sEtat = objLignesRepa.CboEtat.Text
                    End If
                    ' The grid cells are updated first, then the same values are written to the
                    ' database. Piece, serial and configuration are not changed by an edit.
                    C1FGLignes(C1FGLignes.Row, 6) = objLignesRepa.TxtPieces5.Text
                    C1FGLignes(C1FGLignes.Row, 7) = objLignesRepa.TxtPieces6.Text
                    C1FGLignes(C1FGLignes.Row, 10) = sEtat
                    C1FGLignes(C1FGLignes.Row, 12) = objLignesRepa.TxtPieces8.Text
                    C1FGLignes(C1FGLignes.Row, 13) = objLignesRepa.TxtPieces7.Text
                    C1FGLignes(C1FGLignes.Row, 14) = objLignesRepa.TxtPieces9.Text

                    If sEtat = "" Then sEtat = "null" Else sEtat = FcStr(sEtat)
                    ExecuteSQL("update lignes_repa set id_etatav=" & sEtat _
                        & ",objet=" & FcStr(objLignesRepa.TxtPieces5.Text) _
                        & ",drrep_dem=" & FcDate(1, objLignesRepa.TxtPieces6.Text) _
                        & ",remavant=" & FcStr(objLignesRepa.TxtPieces7.Text) _
                        & ",coutrepa=" & FcNum(objLignesRepa.TxtPieces8.Text) _
                        & ",refdoc=" & FcStr(objLignesRepa.TxtPieces9.Text) _
                        & " where id_repa = " & FcStr(vgIdRepa) _
                        & " and nl_repa = " & C1FGLignes(C1FGLignes.Row, 0))

                End If
                objLignesRepa.Dispose()
            End If

        Else
            ' Bouton de suppression
            If C1FGLignes.Row > 0 Then
                If Obj_Res_SYP.Dialogue(23, 654, "", "", "", "") Then
                  ' The database row is deleted before the grid row, and the remaining lines keep
                  ' their numbers.
                  ExecuteSQL("delete from lignes_repa where id_repa=" & FcStr(vgIdRepa) _
                           & " and nl_repa=" & C1FGLignes(C1FGLignes.Row, 0))
                  C1FGLignes.RemoveItem(C1FGLignes.Row)
            End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' After a piece is chosen, the check on the first radio button drops the tiers filter and
    ''' refills the grid through RdbFiltre_Click. AffichePieceChoisie then appends the chosen
    ''' piece's eligible units and selects the last one.
    ''' </summary>
    Private Sub __TlbFonctions_2_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles __TlbFonctions_2_Button1.Click
        ' Modification d'un matériel           
        Dim objAjoutPiece As New FrmCherchePiece

        objAjoutPiece.ShowDialog()
        If RetourValide Then
            vgIdPiece_Info = vgIdPiece
            RdbFiltre0.PerformClick()
            AffichePieceChoisie()
        End If

        objAjoutPiece.Dispose()
    End Sub

    ''' <summary>
    ''' With the first choice the group and family come from globals set by the dialog. The second
    ''' choice clears both filters with "*", and the third leaves both empty, which selects units
    ''' with no group. The grid is refilled only when the dialog was validated.
    ''' </summary>
    Private Sub CmdGrFam0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrFam0.Click
        NumDElem = 6    ' Sélection d'une famille
        Dim objChxArbo As New FrmChoixDArbo
        objChxArbo.ShowDialog()

        If RetourValide Then
            If objChxArbo.RdbChoix0.Checked Then
                TxtFam0.Text = vgIdGroupe
                TxtFam1.Text = vgIdFamille
            Else
                If objChxArbo.RdbChoix1.Checked Then
                    TxtFam0.Text = "*"
                    TxtFam1.Text = "*"
                Else
                    TxtFam0.Text = ""
                    TxtFam1.Text = ""
                End If
            End If
        End If
        objChxArbo.Dispose()

        If RetourValide Then RemplirC1FGPieces()
    End Sub

    ''' <summary>
    ''' Group and family are taken from the labels of the tree picker, with SelectGroupe set before
    ''' it opens. The refill happens only after validation.
    ''' </summary>
    Private Sub CmdGrFam1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGrFam1.Click
        NumDElem = 6    ' Groupe de piece
        SelectGroupe = True
        Dim objArboElem As New FrmDArboElem

        objArboElem.ShowDialog()
        If RetourValide Then
            TxtFam0.Text = objArboElem.LblChoix0.Text
            TxtFam1.Text = objArboElem.LblChoix1.Text
        End If
        objArboElem.Dispose()

        If RetourValide Then RemplirC1FGPieces()

    End Sub

    Private Sub C1FGLignes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGLignes.DoubleClick
        ' Double-clicking a line opens the same edit dialog as the first TlbFonctions0 button.
        __TlbFonctions_0_Button1.PerformClick()
    End Sub

    Private Sub C1FGPieces_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.DoubleClick
        ' Adding by double-click is allowed only while the repair state is 0.
        If iEtatRepa = 0 Then __TlbFonctions_1_Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' A right click, while a unit row is selected, publishes that row's piece id, the grid and the
    ''' form title through globals and attaches the shared piece menu to the form.
    ''' </summary>
    Private Sub C1FGPieces_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGPieces.Row > 0 Then
            vgIdPiece_Info = C1FGPieces(C1FGPieces.Row, 0)
            vgC1FGPrGrid = C1FGPieces
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub
End Class
