' Lets the user review the serial-numbered units of the piece in vgIdPiece, tick exactly
' vgQteUniques of them, and edit any one unit's record. On load, units from uniques with etat_u =
' 0 fill the grid C1FGPieces, one row per unit, with the serial number in column 1 and the tick
' box in column 0. A left click in column 0 toggles the tick, and a right click hands the grid to
' the shared grid menu. A double click or the edit button opens FrmEditionLigne on the current
' row, writes its values back with one UPDATE and refreshes that row. The validation button hides
' the form only once the tick count matches vgQteUniques.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports C1.Win.C1FlexGrid
Friend Class FrmChoixEditPU
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Counts ticked units by scanning column 0 of each data row, starting at 1 to skip the header
	''' row; the validation button compares this count with vgQteUniques.
	''' </summary>
	Private Function CompteChoix() As Short
		Dim intI As Short
		Dim i As Short
		intI = 0
		For i = 1 To C1FGPieces.Rows.Count - 1
			If C1FGPieces.Item(i, 0) = True Then
				intI = intI + 1
			End If
		Next 
		CompteChoix = intI
	End Function

	Private Sub C1FGPieces_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces.DoubleClick
		'ON lance la procédure d'édition si la ligne n'est pas vide
		If C1FGPieces.Row > 0 Then
			' Reuses the edit button's handler through PerformClick, so the edit path lives only
			' in TlbFonctions_ButtonClick; the header row 0 is ignored.
			_TlbFonctions_Button1.PerformClick()
		End If
	End Sub

  Private Sub C1FGPieces_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces.MouseDown
    ' On a data row, a right click publishes this grid and the form title in the shared
    ' vgC1FGPrGrid and vgTitrePrGrid, then attaches the shared menu vgMenuPrGrid to the form, so
    ' that menu works on whichever grid set them last.
    If e.Button = System.Windows.Forms.MouseButtons.Right And C1FGPieces.Row > 0 Then
      vgC1FGPrGrid = C1FGPieces
      vgTitrePrGrid = Me.Text
      Me.ContextMenuStrip = vgMenuPrGrid
    Else
      ' Any other button toggles the tick of the current row, but only in column 0; clicks
      ' elsewhere or on the header leave ticks unchanged.
      If C1FGPieces.Row > 0 And C1FGPieces.Col = 0 Then
        C1FGPieces.Item(C1FGPieces.Row, 0) = Not C1FGPieces.Item(C1FGPieces.Row, 0)
      End If
    End If

  End Sub

  Private Sub FrmChoixEditPU_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Dim rs As DataSet
    Dim i As Integer
    Dim MyStyle As CellStyle
    Dim crgPart As CellRange
        Text = LireChaine(624)
        LblStock.Text = LireChaine(614) & vgQteUniques ' Stock de pièces
        LblId.Text = vgIdPiece

    Obj_Res_SYP.InitToolStrip(TlbPieces, 1, New Short() {0}, New Short() {27}, New Short() {22})
    Obj_Res_SYP.InitToolStrip(TlbFonctions, 1, New Short() {0}, New Short() {39}, New Short() {213})

		' Columns 1 to 14 are fixed positions that the load, the edit form fill and the refresh
		' after editing all read by index, so moving a column means changing all three together.
		C1FGPieces.Cols(1).Caption = strTabVocab(12)
		C1FGPieces.Cols(2).Caption = strTabVocab(13)
		C1FGPieces.Cols(3).Caption = strTabVocab(2)
		C1FGPieces.Cols(4).Caption = strTabVocab(3)

		C1FGPieces.Cols(5).Caption = LireChaine(681) 'Prix coutant
		C1FGPieces.Cols(6).Caption = LireChaine(33)
		C1FGPieces.Cols(7).Caption = LireChaine(511)
		C1FGPieces.Cols(8).Caption = LireChaine(31)
		C1FGPieces.Cols(9).Caption = LireChaine(876)
		C1FGPieces.Cols(10).Caption = LireChaine(172) 'Fréquence verif
		C1FGPieces.Cols(11).Caption = LireChaine(877) 'D Proch verif
		C1FGPieces.Cols(12).Caption = LireChaine(105)
		C1FGPieces.Cols(13).Caption = LireChaine(12)
		C1FGPieces.Cols(14).Caption = LireChaine(14) 'Date retour prévu

		Init_C1FG(C1FGPieces, 1)

		C1FGPieces.Cols(1).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(2).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(3).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(4).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(5).TextAlign = TextAlignEnum.CenterCenter
		C1FGPieces.Cols(6).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(7).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(8).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(9).TextAlign = TextAlignEnum.CenterCenter
		C1FGPieces.Cols(10).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(11).TextAlign = TextAlignEnum.CenterCenter
		C1FGPieces.Cols(12).TextAlign = TextAlignEnum.LeftCenter
		C1FGPieces.Cols(13).TextAlign = TextAlignEnum.CenterCenter
		C1FGPieces.Cols(14).TextAlign = TextAlignEnum.CenterCenter

		i = 0
		' Lists only units with etat_u = 0, sorted by serial number; the grid is first cut back to
		' its header row so a reload never appends to old rows.
		OuvrirDataSet("select * from uniques where id_piece=" & FcStr(vgIdPiece) & " and etat_u = 0 order by num_serie", rs)
		C1FGPieces.Rows.Count = 1
		If rs.Tables(0).Rows.Count > 0 Then
			'ON définit le style des cellules inutilisables
			MyStyle = C1FGPieces.Styles(CellStyleEnum.FirstCustomStyle)
			MyStyle.Name = "inutileStyle"
			MyStyle.ForeColor = System.Drawing.Color.Red
			MyStyle.BackColor = System.Drawing.Color.LightYellow

			For i = 0 To rs.Tables(0).Rows.Count - 1
				' The tab-separated string fills columns in order: an empty tick column 0, then
				' fields 1, 5, 3, 4, date 10, fields 2 and 20, an empty column 8, date 7, field
				' 16, date 18 and field 15 in columns 1 to 12.
				C1FGPieces.AddItem(vbTab & rs.Tables(0).Rows(i)(1) & vbTab & rs.Tables(0).Rows(i)(5) & vbTab & rs.Tables(0).Rows(i)(3) & vbTab & rs.Tables(0).Rows(i)(4) & vbTab & AfficheDate(0, rs.Tables(0).Rows(i)(10)) & vbTab & rs.Tables(0).Rows(i)(2) & vbTab & rs.Tables(0).Rows(i)(20) & vbTab & vbTab & AfficheDate(0, rs.Tables(0).Rows(i)(7)) & vbTab & rs.Tables(0).Rows(i)(16) & vbTab & AfficheDate(0, rs.Tables(0).Rows(i)(18)) & vbTab & rs.Tables(0).Rows(i)(15))
				' Column 8 is set through Item rather than the AddItem string, so a tab inside
				' field 14 cannot shift text into later columns.
				C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 8) = AfficheStr(rs.Tables(0).Rows(i)(14))

				' When field 17 is 0 the next check date in column 11 is blanked; a null field 17
				' keeps the date.
				If Not IsDBNull(rs.Tables(0).Rows(i)(17)) Then
					If rs.Tables(0).Rows(i)(17) = 0 Then
						'Client
						C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 11) = "" 'Date Prochain verif
					End If
				End If

				If rs.Tables(0).Rows(i)(6) = 0 Then
					' This style covers columns 1 to 12 only, so the tick column and the rental
					' columns 13 and 14 keep their normal look.
					crgPart = C1FGPieces.GetCellRange(C1FGPieces.Rows.Count - 1, 1, C1FGPieces.Rows.Count - 1, 12)
					crgPart.Style = MyStyle
				End If

				' Field 22 equal to 1 marks the unit as rented, with its return date from field 23
				' in column 14; otherwise both cells are reset so the edit form gets an unticked
				' box and an empty date.
				If rs.Tables(0).Rows(i)(22) = 1 Then
					C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 13) = True
					C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 14) = AfficheDate(0, rs.Tables(0).Rows(i)(23))
				Else
					C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 13) = False
					C1FGPieces.Item(C1FGPieces.Rows.Count - 1, 14) = ""
				End If

				'On met la ligne en rouge si dateRetour est < today
				If IsDate(rs.Tables(0).Rows(i)(18)) Then
					If rs.Tables(0).Rows(i)(18) < Today Then
						crgPart = C1FGPieces.GetCellRange(C1FGPieces.Rows.Count - 1, 9, C1FGPieces.Rows.Count - 1, 11)
						crgPart.Style = C1FGPieces.Styles(CellStyleEnum.Subtotal1)
					End If
				End If

			Next
		End If

		rs.Dispose()
		C1FGPieces.AutoSizeCols()
	End Sub

	Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' The button's position in its toolbar selects the action; only position 0 does anything.
		Dim Index As Integer = Button.Owner.Items.IndexOf(Button)
		Dim strSql As String
		Dim shVerifActive As Short
		Dim shEtatUtil As Short
		Dim enloc As Short
		Dim rsRetour As DataSet
		Dim strIdEtat As String
		Dim strIdTiers As String
		Dim strIdReferent As String
		Dim strIdFreq As String

		If Index = 0 Then
			'CHEMIN NORMAL
			If C1FGPieces.Row > 0 Then
				vgTypeChoixG = 7
				Dim MonForm As New FrmEditionLigne
				MonForm.PreChargement()
				MonForm.TxtPU0.Text = C1FGPieces.Item(C1FGPieces.Row, 1)
				' The serial number is locked because the UPDATE finds the unit by the serial
				' number still held in column 1 of the grid.
				MonForm.TxtPU0.Enabled = False
				MonForm.TxtPU1.Text = C1FGPieces.Item(C1FGPieces.Row, 2)
				MonForm.TxtPU2.Text = C1FGPieces.Item(C1FGPieces.Row, 3)
				MonForm.TxtPU3.Text = C1FGPieces.Item(C1FGPieces.Row, 4)
				MonForm.CmdMag3.Visible = False
				' An empty state maps to entry 0 of CboFK0, and on return entry 0 becomes a null
				' id_etat again, so a unit without state round-trips unchanged.
				If C1FGPieces.Item(C1FGPieces.Row, 6) <> "" Then
          MonForm.CboFK0.Text = CStr(C1FGPieces.Item(C1FGPieces.Row, 6))
				Else
					MonForm.CboFK0.SelectedIndex = 0
				End If

				If C1FGPieces.Item(C1FGPieces.Row, 7) <> "" Then
          MonForm.C1Cbo_Referent.Text = CStr(C1FGPieces.Item(C1FGPieces.Row, 7))
				End If
        MonForm.TxtPU9.Text = C1FGPieces.Item(C1FGPieces.Row, 8)
        ' GetDataDisplay hands over the formatted text of the date columns 5, 9, 11 and 14 rather
        ' than their raw cell values.
        MonForm.TxtPU4.Text = C1FGPieces.GetDataDisplay(C1FGPieces.Row, 5)
        MonForm.TxtPU7.Text = C1FGPieces.GetDataDisplay(C1FGPieces.Row, 9)
        MonForm.TxtPU8.Text = C1FGPieces.GetDataDisplay(C1FGPieces.Row, 11)
        ' The check box is ticked exactly when a next check date is displayed, which is never for
        ' units whose field 17 was 0 on load.
        If MonForm.TxtPU8.Text <> "" Then MonForm.chkVerif.Checked = True
        If C1FGPieces.Item(C1FGPieces.Row, 10) <> "" Then
          MonForm.CboFreq.Text = CStr(C1FGPieces.Item(C1FGPieces.Row, 10))
        End If
        If C1FGPieces.Item(C1FGPieces.Row, 12) <> "" Then
          MonForm.C1Cbo_Tiers.Text = CStr(C1FGPieces.Item(C1FGPieces.Row, 12))
        End If
        MonForm.chkLoc.Checked = C1FGPieces.Item(C1FGPieces.Row, 13)
        MonForm.TxtPU10.Text = C1FGPieces.GetDataDisplay(C1FGPieces.Row, 14)

        'INSTRUCTIONS à Faire à l'ouverture du formulaire
        'rechercher les infos du prix coutant et du prix ht

        OuvrirDataSet("select coutpret,prixha from uniques where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 1)), rsRetour)
        If IsDBNull(rsRetour.Tables(0).Rows(0)(0)) = False Then
          MonForm.TxtPU6.Text = rsRetour.Tables(0).Rows(0)(0)
        End If
        If IsDBNull(rsRetour.Tables(0).Rows(0)(1)) = False Then
          MonForm.TxtPU5.Text = rsRetour.Tables(0).Rows(0)(1)
        End If
        rsRetour.Dispose()
        '-------------------------------------

        MonForm.ShowDialog()
        ' When RetourValide is false after the modal dialog, nothing is written and the dialog is
        ' only disposed.
        If RetourValide Then

          ' Unset choices become the unquoted text null for splicing into the SQL; a chosen state
          ' takes etatutil from LireUtile, while no state forces etatutil to 1.
          If MonForm.CboFK0.SelectedIndex = 0 Then
            strIdEtat = "null"
            shEtatUtil = 1
          Else
            strIdEtat = FcStr(MonForm.CboFK0.Text)
            shEtatUtil = LireUtile(strIdEtat)
          End If
					' Referent and tiers treat entry 0 and no selection (-1) alike as null,
					' whereas CboFK0 and CboFreq test only for entry 0.
					If MonForm.C1Cbo_Referent.SelectedIndex > 0 Then
						strIdReferent = FcStr(MonForm.C1Cbo_Referent.Text)
					Else
						strIdReferent = "null"
					End If

          ' With vgGestVerif off, all check data is dropped whatever the dialog held: the next
          ' check date is emptied, frequency and tiers become null and verifactive 0.
          If vgGestVerif Then
              If MonForm.chkVerif.Checked Then
                  shVerifActive = 1
              Else
                  shVerifActive = 0
              End If

              If MonForm.CboFreq.SelectedIndex = 0 Then
                  strIdFreq = "null"
              Else
                  strIdFreq = FcStr(MonForm.CboFreq.Text)
              End If

              If MonForm.C1Cbo_Tiers.SelectedIndex > 0 Then
                  strIdTiers = FcStr(MonForm.C1Cbo_Tiers.Text)
              Else
                  strIdTiers = "null"
              End If
          Else
              MonForm.TxtPU8.Text = ""
              strIdFreq = "null"
              strIdTiers = "null"
              shVerifActive = 0
          End If

          If MonForm.chkLoc.Checked Then
            enloc = 1
          Else
            enloc = 0
          End If

          ' From here a runtime error in building the SQL, in ExecuteSQL or in refreshing the grid
          ' jumps to erreur; an error after ExecuteSQL leaves the database updated while the grid
          ' row is only partly refreshed.
          On Error GoTo erreur
          ' The "null" sentinels are spliced in unquoted, so strIdEtat, strIdReferent, strIdFreq and
          ' strIdTiers must hold either "null" or a FcStr-quoted value at this point.
          strSql = "update uniques set id_etat=" & strIdEtat & _
          ",configuration=" & FcStr(MonForm.TxtPU1.Text) & _
          ",etatutil=" & shEtatUtil & _
          ",datcq=" & FcDate(1, MonForm.TxtPU7.Text) & _
          ",coutpret=" & FcNum(MonForm.TxtPU6.Text) & _
          ",dateacq=" & FcDate(1, MonForm.TxtPU4.Text) & _
          ",prixha=" & FcNum(MonForm.TxtPU5.Text) & _
          ",remunique=" & FcStr(MonForm.TxtPU9.Text) & _
          ",id_tiers=" & strIdTiers & _
          ",id_freq=" & strIdFreq & _
          ",verifactive=" & shVerifActive & _
          ",dprochverif=" & FcDate(1, MonForm.TxtPU8.Text) & _
          ",idinterv=" & strIdReferent & _
          ",enlocation=" & enloc & _
          ",dretloca=" & FcDate(1, MonForm.TxtPU10.Text) & " where id_piece=" & FcStr(vgIdPiece) & " and num_serie=" & FcStr(C1FGPieces.Item(C1FGPieces.Row, 1))

          ExecuteSQL(strSql)
          ' Raised only after the update has run without error.
          vgBoolCalcEcrPiece = True

          ' Turns the null sentinels back into display text, empty for null and the combo text
          ' otherwise, so the grid matches what a reload would show.
          If strIdEtat = "null" Then
            strIdEtat = ""
          Else
            strIdEtat = MonForm.CboFK0.Text
          End If

          If strIdFreq = "null" Then
            strIdFreq = ""
          Else
            strIdFreq = MonForm.CboFreq.Text
          End If
          If strIdTiers = "null" Then
            strIdTiers = ""
          Else
            strIdTiers = MonForm.C1Cbo_Tiers.Text
          End If

					If strIdReferent = "null" Then
						strIdReferent = ""
					Else
						strIdReferent = MonForm.C1Cbo_Referent.Text
					End If

          'mise à jour de l'affichage
          C1FGPieces.Item(C1FGPieces.Row, 2) = MonForm.TxtPU1.Text
          C1FGPieces.Item(C1FGPieces.Row, 5) = MonForm.TxtPU4.Text
          C1FGPieces.Item(C1FGPieces.Row, 6) = strIdEtat
          C1FGPieces.Item(C1FGPieces.Row, 7) = strIdReferent
          C1FGPieces.Item(C1FGPieces.Row, 8) = MonForm.TxtPU9.Text
          C1FGPieces.Item(C1FGPieces.Row, 9) = MonForm.TxtPU7.Text
          C1FGPieces.Item(C1FGPieces.Row, 10) = strIdFreq
          ' The typed next check date and return date reach the database even when their flag is
          ' 0, unless vgGestVerif emptied the first; the grid shows each only when its flag is 1.
          If shVerifActive = 1 Then
            C1FGPieces.Item(C1FGPieces.Row, 11) = MonForm.TxtPU8.Text
          Else
            C1FGPieces.Item(C1FGPieces.Row, 11) = ""
          End If
          C1FGPieces.Item(C1FGPieces.Row, 12) = strIdTiers
          C1FGPieces.Item(C1FGPieces.Row, 13) = MonForm.chkLoc.Checked
          If enloc = 1 Then
            C1FGPieces.Item(C1FGPieces.Row, 14) = MonForm.TxtPU10.Text
          Else
            C1FGPieces.Item(C1FGPieces.Row, 14) = ""
          End If
          C1FGPieces.AutoSizeCols()
        End If
        MonForm.Dispose()
        ' Keeps the normal path out of the error handler below.
        Exit Sub
erreur:
        ' The error is not raised further; after the message the dialog is disposed and the grid
        ' row keeps whatever was already written to it.
        Obj_Res_SYP.Message(609, "") 'TXT324 'Saisie non valide.
        MonForm.Dispose()
			End If
		End If
	End Sub

	Private Sub TlbPieces_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbPieces_Button1.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		Dim Index As Integer = Button.Owner.Items.IndexOf(Button)

		If Index = 0 Then
			'Validation
			If CompteChoix() = vgQteUniques Then
				Me.Hide()
			Else
        Obj_Res_SYP.Message(615, "") 'Merci de choisir toutes les pièces
			End If
		End If
  End Sub

End Class
