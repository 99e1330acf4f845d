' Summarizes orders dated within a range first copied from the orders form, either per third party
' or per month, with two amounts per row and totals below the grid. The load handler sets captions
' and grid layout and then calls AffichesCdes, which every filter or date change calls again to
' rebuild the grid from the database. The toolbar charts the columns selected in the grid. The
' date fields save their values on Enter so that Leave can restore them if the text is not a date.
Option Strict Off
Option Explicit On

Friend Class FrmAnalysesCdes
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Snapshots of both date fields taken on Enter; Leave writes them back when the typed text is
	''' not a valid date.
	''' </summary>
	Private vDateMin As Date
	Private vDateMax As Date
	
	
	''' <summary>
	''' vgFrmCommandes must already hold its date range, because this form starts from it; the grid
	''' is set up before AffichesCdes fills it.
	''' </summary>
	Private Sub FrmAnalysesCdes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = LireChaine(417)
		LblDate0.Text = LireChaine(252)
		LblDate1.Text = LireChaine(253)
		
		TxtDate0.Text = vgFrmCommandes.TxtDate0.Text
		TxtDate1.Text = vgFrmCommandes.TxtDate1.Text
		
		Obj_Res_SYP.InitToolStrip(TlbPannes, 2, New Short(){0, 2}, New Short(){80, 27}, New Short(){646, 22})
		
		C1FGBilans.Cols(1).Caption = LireChaine(657)
		C1FGBilans.Cols(2).Caption = LireChaine(658)
		Call Init_C1FG(C1FGBilans, 3)
		C1FGBilans.Cols(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
		C1FGBilans.Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
		C1FGBilans.Cols(2).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
		
		RdbFiltre0.Text = LireChaine(651)
		RdbFiltre1.Text = LireChaine(652)
		
		RdbType0.Text = LireChaine(655)
		RdbType1.Text = LireChaine(656)
		
		LblTotaux0.Text = LireChaine(632)
		LblTotaux1.Text = LireChaine(634)
		
		Call AffichesCdes()
	End Sub
	''' <summary>
	''' Rebuilds the grid and totals from one grouped query. The end bound is the end date plus one
	''' day with a strict "&lt;", so the whole last day is included; an end date of 31/01 gives dcde
	''' &lt; 01/02.
	''' </summary>
	Private Sub AffichesCdes()
		Dim Rs As System.Data.DataSet
		Dim sSQL As String
		Dim nMt, nMtAv, Totaux1, Totaux0 As Single
		Dim nRow As Integer
		Dim C1FGPtr As C1.Win.C1FlexGrid.C1FlexGrid
		
		
		' The second type option keeps only orders with etat_cde 5; otherwise every order whose
		' etat_cde is not 0 is kept.
		If RdbType1.Checked Then
			sSQL = " and etat_cde=5"
		Else
			sSQL = " and etat_cde<>0"
		End If
		
		C1FGPtr = C1FGBilans
		If RdbFiltre0.Checked Then
			C1FGPtr.Cols(0).Caption = LireChaine(84)
			Call OuvrirDataSet("select id_tiers,sum(mt_cde),sum(frais_cde),sum(mtav_ded) from commandes where dcde>=" & FcDate(1, TxtDate0.Text) & " and dcde<" & FcDate(1, DateAdd(Microsoft.VisualBasic.DateInterval.Day, 1, CDate(TxtDate1.Text))) & sSQL & " group by id_tiers", Rs)
		Else
			C1FGPtr.Cols(0).Caption = LireChaine(659)
			' Database types up to 1 group with month() and year(); the others use to_char. In
			' both cases rows are ordered by year and then by month.
			If TypeBaseDeDonnees <= 1 Then
				Call OuvrirDataSet("select month(dcde),year(dcde),sum(mt_cde),sum(frais_cde),sum(mtav_ded) from commandes where dcde>=" & FcDate(1, TxtDate0.Text) & " and dcde<" & FcDate(1, DateAdd(Microsoft.VisualBasic.DateInterval.Day, 1, CDate(TxtDate1.Text))) & sSQL & " group by month(dcde),year(dcde) order by year(dcde),month(dcde)", Rs)
			Else
				Call OuvrirDataSet("select to_char(dcde,'MM'),to_char(dcde,'YYYY'),sum(mt_cde),sum(frais_cde),sum(mtav_ded) from commandes where dcde>=" & FcDate(1, TxtDate0.Text) & " and dcde<" & FcDate(1, DateAdd(Microsoft.VisualBasic.DateInterval.Day, 1, CDate(TxtDate1.Text))) & sSQL & " group by to_char(dcde,'MM'),to_char(dcde,'YYYY') order by to_char(dcde,'YYYY'),to_char(dcde,'MM')", Rs)
			End If
		End If
		
		With C1FGPtr
			' Keeps only the header row, so rows left from an earlier run are dropped before the
			' new rows are added.
			.Rows.Count = 1

			Totaux0 = 0
			Totaux1 = 0
			
			' The monthly query returns two grouping columns, so every amount index is one higher
			' than in the per-party branch, and the label is written as month/year.
			If RdbFiltre1.Checked Then
				For nRow = 0 To Rs.Tables(0).Rows.Count - 1
					' Null fees or null deducted advances count as 0. Two sums follow: the first
					' is the order amount alone, the second is amount + fees − advance. For
					' example, 100, 10 and 30 give 100 and 80.
					If IsDBNull(Rs.Tables(0).Rows(nRow).Item(3)) Then
						nMt = 0
					Else
						nMt = Rs.Tables(0).Rows(nRow).Item(3)
					End If
					If IsDBNull(Rs.Tables(0).Rows(nRow).Item(4)) Then
						nMtAv = 0
					Else
						nMtAv = Rs.Tables(0).Rows(nRow).Item(4)
					End If
					Totaux0 = Totaux0 + Rs.Tables(0).Rows(nRow).Item(2)
					Totaux1 = Totaux1 + Rs.Tables(0).Rows(nRow).Item(2) + nMt - nMtAv
					C1FGPtr.AddItem(Rs.Tables(0).Rows(nRow).Item(0) & "/" & Rs.Tables(0).Rows(nRow).Item(1) & vbTab & AfficheNum(5, Rs.Tables(0).Rows(nRow).Item(2)) & vbTab & AfficheNum(5, Rs.Tables(0).Rows(nRow).Item(2) + nMt - nMtAv))
					
				Next 
			Else
				For nRow = 0 To Rs.Tables(0).Rows.Count - 1
					If IsDBNull(Rs.Tables(0).Rows(nRow).Item(2)) Then
						nMt = 0
					Else
						nMt = Rs.Tables(0).Rows(nRow).Item(2)
					End If
					If IsDBNull(Rs.Tables(0).Rows(nRow).Item(3)) Then
						nMtAv = 0
					Else
						nMtAv = Rs.Tables(0).Rows(nRow).Item(3)
					End If
					Totaux0 = Totaux0 + Rs.Tables(0).Rows(nRow).Item(1)
					Totaux1 = Totaux1 + Rs.Tables(0).Rows(nRow).Item(1) + nMt - nMtAv
					C1FGPtr.AddItem(Rs.Tables(0).Rows(nRow).Item(0) & vbTab & AfficheNum(5, Rs.Tables(0).Rows(nRow).Item(1)) & vbTab & AfficheNum(5, Rs.Tables(0).Rows(nRow).Item(1) + nMt - nMtAv))
				Next 
			End If
		End With
		
		TxtTotaux0.Text = AfficheNum(5, Totaux0)
		TxtTotaux1.Text = AfficheNum(5, Totaux1)
		
		Rs.Dispose()
	End Sub
	
	''' <summary>
	''' Stretches the grid to the form's right and bottom edges, 2 pixels short of the bottom; any
	''' error raised by this sizing is ignored.
	''' </summary>
	Private Sub FrmAnalysesCdes_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		On Error Resume Next
		
		C1FGBilans.Width = ClientSize.Width - C1FGBilans.Left
		C1FGBilans.Height = ClientSize.Height - C1FGBilans.Top - 2
		
	End Sub
	
	''' <summary>
	''' Both option buttons raise Click, but only the one that ends up checked triggers the refresh.
	''' </summary>
	Private Sub RdbType_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RdbType0.Click, RdbType1.Click
		
		
		If eventSender.Checked Then
			Call AffichesCdes()
		End If
		
	End Sub
	
	''' <summary>
	''' Buttons are told apart by their position in the toolbar: item 0 draws the chart, and only
	''' when the grid has a data row below the header; item 2 closes the form.
	''' </summary>
	Private Sub tlbpannes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbPannes_Button1.Click, _TlbPannes_Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                If C1FGBilans.Rows.Count > 1 Then
                    GraphiqueCdes()
                Else
                    Beep()
                End If
            Case 2
                Close()
        End Select
    End Sub
	
	''' <summary>
	''' Charts the selected grid columns across every data row. Column 0 holds labels, so the
	''' selection must start at column 1 or later. Selecting columns 1 to 2 gives NbCol 2, and NbRow
	''' excludes the header. Any error jumps to L0 and ends the method without a message.
	''' </summary>
	Private Sub GraphiqueCdes()
        On Error GoTo L0
        Dim Graph As Melnotra_ObjGraphique64.Melnotra_ObjGraphique
        Dim I, J As Integer
        Dim nRowGrid1, nRowGrid2 As Integer
		
		I = C1FGBilans.Selection.c1
		J = C1FGBilans.Selection.c2
		nRowGrid1 = C1FGBilans.Selection.r1
		nRowGrid2 = C1FGBilans.Selection.r2
        If I >= 1 Then
            Graph = New Melnotra_ObjGraphique64.Melnotra_ObjGraphique
            Graph.TypeDuGraphe = -2
            Graph.TitreDesY = ""
            If RdbFiltre0.Checked Then
                Graph.TitreDuBas = RdbFiltre0.Text
            Else
                Graph.TitreDuBas = RdbFiltre1.Text
                ' Monthly analysis uses chart type 2 instead of -2.
                Graph.TypeDuGraphe = 2
            End If
            Graph.TitreDuHaut = TxtDate0.Text & " - " & TxtDate1.Text
            Graph.TitreDesX = ""
            Graph.TitreDeFenetre = Me.Text
            Graph.VoirEn2D = True
            Graph.NbCol = J - I + 1
            Graph.NbRow = C1FGBilans.Rows.Count - 1
            If DonneesSeriesEnLigne(CShort(I), CShort(0), C1FGBilans, Graph, -1) Then
                Graph.Langue = 0
                Graph.Affiche()
            End If
        Else
            Beep()
        End If
L0:
    End Sub
	
	''' <summary>
	''' Puts back the value saved on Enter if the text is not a date, then rebuilds the grid whether
	''' the date changed or not.
	''' </summary>
	Private Sub TxtDate0_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDate0.Leave
		If Not IsDate(TxtDate0.Text) Then
			Beep()
			TxtDate0.Text = vDateMin
		End If
		
		Call AffichesCdes()
	End Sub
	
	Private Sub TxtDate1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDate1.Leave
		If Not IsDate(TxtDate1.Text) Then
			Beep()
			TxtDate1.Text = vDateMax
		End If
		
		Call AffichesCdes()
	End Sub
	
	Private Sub TxtDate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.TextChanged, TxtDate1.TextChanged
        Dim CurrentTextBox As System.Windows.Forms.TextBox = CType(eventSender, System.Windows.Forms.TextBox)
        ChangeChampDate(CurrentTextBox)
    End Sub
	
	''' <summary>
	''' Moving focus to the grid afterwards makes the date box raise Leave, and that handler
	''' refreshes the grid with the new range.
	''' </summary>
	Private Sub TxtDate_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.DoubleClick, TxtDate1.DoubleClick
		
		Call DoubleClicPlageDate(TxtDate0, TxtDate1)
		C1FGBilans.Select()
		
	End Sub
	
	''' <summary>
	''' Both fields are saved whenever either one gains focus.
	''' </summary>
	Private Sub TxtDate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.Enter, TxtDate1.Enter
		vDateMin = TxtDate0.Text
		vDateMax = TxtDate1.Text
	End Sub
	
	Private Sub RdbFiltre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbFiltre0.Click, RdbFiltre1.Click
		Call AffichesCdes()
	End Sub
	
	''' <summary>
	''' A right-click points the shared print-grid globals at this grid and title and attaches the
	''' shared menu, so that menu acts on this form's grid.
	''' </summary>
	Private Sub C1FGBilans_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGBilans.MouseDown
		If e.Button = System.Windows.Forms.MouseButtons.Right Then
			vgC1FGPrGrid = C1FGBilans
			vgTitrePrGrid = Me.Text
			Me.ContextMenuStrip = vgMenuPrGrid
		End If
	End Sub
End Class
