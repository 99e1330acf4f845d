' Shows loans as a day-by-day planning grid, with a lower grid listing the lines of the selected
' loan. Prechargement creates the cell styles and the default "no element filter" state, and the
' Load handler sets captions before the first RelirePrets. RelirePrets builds one SQL condition
' fragment from every filter control and reloads only when that fragment differs from
' strReqEnCours. A reload sets vDateMin, vDateMax and oDataSetPrets, then AffichePlanning draws
' from them and calls RemplirLignesPret for the first loan. Filter handlers all end in
' RelirePrets, and grid selection handlers refill the lines grid only while it is shown.
Option Strict Off
Option Explicit On
Imports C1.Win.C1FlexGrid

Friend Class frmPlanning
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' True while C1FGLignes is shown; read by the resize and loan grid handlers to decide on
	''' layout and on refilling lines.
	''' </summary>
	Private bLignesVisible As Boolean = False
	''' <summary>
	''' First and last day of the planning; column 3 is vDateMin and each later column is one day
	''' more.
	''' </summary>
	Private vDateMin As Date
	Private vDateMax As Date
    ''' <summary>
    ''' Date and filter fragment of the last completed load; RelirePrets compares against it so that
    ''' repeated LostFocus or Leave calls with unchanged filters do not requery.
    ''' </summary>
    Private strReqEnCours As String = ""
	Private strPretChoisi As String = ""
	''' <summary>
	''' Chooses the element clause in RelirePrets: 0 and 1 use strFiltreEmprunteur, 2 and 3 use the
	''' global group/family ids, 4 adds no clause.
	''' </summary>
	Private vlTypeElem As Short
	Private strFiltreEmprunteur As String
	''' <summary>
	''' Loans of the current load, kept on the form because AffichePlanning reads it after
	''' RelirePrets fills it; disposed at the next reload.
	''' </summary>
	Private oDataSetPrets As DataSet
	Private PersoStyle As CellStyle
	Private TodayStyle As CellStyle
	Private WeekEndStyle As CellStyle
	''' <summary>
	''' Working range reused by AffichePlanning for every style assignment.
	''' </summary>
	Private rg As CellRange
	''' <summary>
	''' Creates the three styles AffichePlanning assigns, fills the affaire and intervenant combos,
	''' and starts with no element filter.
	''' </summary>
	Public Sub Prechargement()

		PersoStyle = C1FGPrets.Styles.Add("PersoStyle")
		PersoStyle.ForeColor = Color.Red

		TodayStyle = C1FGPrets.Styles.Add("TodayStyle")
		TodayStyle.BackColor = Color.IndianRed

		WeekEndStyle = C1FGPrets.Styles.Add("WeekEndStyle")
		WeekEndStyle.BackColor = Color.LightGray

		Obj_Res_SYP.InitBouton(CmdPiece, 46)

		' chargement des affaires de l'utilisateur
		RemplirC1Combo(C1Cbo_Affaires, LireChaine(835), "affaires", 2, LireChaine(28) & ";" & LireChaine(29), "id_affaire,lib_affaire", "", "id_affaire", True, True)

		' chargement des intervenants
		RemplirC1Combo(C1Cbo_Dem, LireChaine(489), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "", "idinterv", True, True)

        ' Type 4 paired with "*" matches the "no filter" case in both RelirePrets and
        ' CmdFiltre_Click.
        vlTypeElem = 4
		strFiltreEmprunteur = "*"
		TxtFiltreVisible.Text = "*"

	End Sub

	''' <summary>
	''' Toggles the lines grid only when the loan grid has a data row (rows 0 and 1 are headers).
	''' Lines are refilled before showing because clicks while hidden do not refill them.
	''' </summary>
	Private Sub CmdLigne_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdLigne.Click

		If C1FGPrets.Rows.Count > 2 Then
			If bLignesVisible = True Then
				C1FGLignes.Visible = False
				CmdLigne.Text = ">>"
			Else
				RemplirLignesPret()
				C1FGLignes.Visible = True
				CmdLigne.Text = "<<"
			End If
			bLignesVisible = Not bLignesVisible
			' Called after the flag flips so the resize code splits the height according to the
			' new state.
			frmPlanning_Resize(Me, New System.EventArgs())
		End If

	End Sub

    ''' <summary>
    ''' Builds TypeReq from element, piece, affaire and intervenant filters and compstr from the
    ''' state boxes, then reloads only if the combined fragment changed.
    ''' </summary>
    Private Sub RelirePrets()

        Dim vlInd As Integer
        Dim vlMoisEnCours As Short
        Dim TypeReq, FilterPr, compstr As String
        Dim OSyntaxe As DataSet

        TypeReq = ""

        ' libération de l'ancien dataset
        If IsNothing(oDataSetPrets) = False Then
            oDataSetPrets.Dispose()
        End If

        ' recherche si éléments susceptibles de faire parti du filtre sont précisés
        FilterPr = FcStr(strFiltreEmprunteur)
        Select Case vlTypeElem
            Case 0
                TypeReq = " and prets.id_elem=" & FilterPr
            Case 1
                ' Type 1 keeps loans whose element is the chosen one or has it in any of pn1 to
                ' pn6.
                TypeReq = " and (prets.id_elem in (select id_elem from elements where id_elem=" & FilterPr & " or pn1=" & FilterPr & " or pn2=" & FilterPr & " or pn3=" & FilterPr & " or pn4=" & FilterPr & " or pn5=" & FilterPr & " or pn6=" & FilterPr & "))"
            Case 2
                TypeReq = " and prets.id_elem in (select id_elem from elements where id_grpfam=" & FcStr(vgIdGroupeEquip) & ")"
            Case 3
                TypeReq = " and prets.id_elem in (select id_elem from elements where id_grpfam=" & FcStr(vgIdGroupeEquip) & " and id_felem=" & FcStr(vgIdFamilleEquip) & ")"
            Case 4
                TypeReq = ""
        End Select

        ' The serial number narrows the piece filter only when TxtNS holds text; an empty piece
        ' box adds nothing.
        If TxtPiece.Text <> "" Then
            If TxtNS.Text = "" Then
                TypeReq = TypeReq & " and prets.num_pr in (select num_pr from lignes_prets where id_piece=" & FcStr(TxtPiece.Text) & ")"
            Else
                TypeReq = TypeReq & " and prets.num_pr in (select num_pr from lignes_prets where id_piece=" & FcStr(TxtPiece.Text) & " and numserie=" & FcStr(TxtNS.Text) & ")"
            End If
        End If

        ' Affaires
        If Not C1Cbo_Affaires.SelectedIndex = -1 And Not C1Cbo_Affaires.SelectedIndex = 1 Then
            If C1Cbo_Affaires.SelectedIndex > 0 Then
                TypeReq = TypeReq & " and id_affaire=" & FcStr(C1Cbo_Affaires.Text)
            Else
                TypeReq = TypeReq & " and id_affaire is null"
            End If
        End If

        ' Intervenants
        If Not C1Cbo_Dem.SelectedIndex = -1 And Not C1Cbo_Dem.SelectedIndex = 1 Then
            If C1Cbo_Dem.SelectedIndex > 0 Then
                TypeReq = TypeReq & " and prets.idinterv=" & FcStr(C1Cbo_Dem.Text)
            Else
                TypeReq = TypeReq & " and prets.idinterv is null"
            End If
        End If

        ' états
        If ChkEtat0.CheckState = System.Windows.Forms.CheckState.Checked Then
            compstr = " and (prets.etat=0"
        Else
            compstr = ""
        End If

        If ChkEtat1.CheckState = System.Windows.Forms.CheckState.Checked Then
            If compstr = "" Then compstr = " and (prets.etat=1 " Else compstr = compstr & " or prets.etat=1"
        End If

        If ChkEtat2.CheckState = System.Windows.Forms.CheckState.Checked Then
            If compstr = "" Then compstr = " and (prets.etat=2 " Else compstr = compstr & " or prets.etat=2"
        End If

        If ChkEtat3.CheckState = System.Windows.Forms.CheckState.Checked Then
            If compstr = "" Then compstr = " and (prets.etat=3) " Else compstr = compstr & " or prets.etat=3)"
        Else
            If Not compstr = "" Then compstr = compstr & ")"
        End If

        ' The start date part is compared without its "dcrea_bs>=" prefix, matching how
        ' strReqEnCours is stored below.
        If strReqEnCours <> FcDate(1, TxtDate0.Text) & " and dcrea_bs<=" & FcDate(1, TxtDate1.Text) & TypeReq & compstr Then
            ' Reset to the two header rows and three fixed columns (affaire, loan, element) before
            ' rebuilding.
            C1FGPrets.Rows.Count = 2
            C1FGPrets.Cols.Count = 3
            C1FGPrets.Cols.Fixed = 3
            Try

                ' Sélection des dates extrêmes disponibles pour lignes de prêts sélectionnées
                OuvrirDataSet("select min(dd_pr_dem),min(dd_pr_reel),max(dr_pr_dem),max(dr_pr_reel) " & _
                     "from lignes_prets,prets,elements " & _
                     "where lignes_prets.num_pr=prets.num_pr " & _
                     "and prets.id_elem=elements.id_elem " & _
                     "and dcrea_bs>=" & FcDate(1, TxtDate0.Text) & _
                     " and dcrea_bs<=" & FcDate(1, TxtDate1.Text) & TypeReq & compstr, _
                     OSyntaxe)

                ' A null first minimum means no line matched, so the planning stays empty and the
                ' lines grid keeps only its header.
                If IsDBNull(OSyntaxe.Tables(0).Rows(0).Item(0)) = False Then

                    ' vDateMin is the earlier of the requested and actual minimums, or the
                    ' requested one when no actual date exists; vDateMax takes the later maximum
                    ' the same way.
                    If IsDBNull(OSyntaxe.Tables(0).Rows(0).Item(1)) = True Then
                        vDateMin = OSyntaxe.Tables(0).Rows(0).Item(0)
                    Else
                        If OSyntaxe.Tables(0).Rows(0).Item(0) < OSyntaxe.Tables(0).Rows(0).Item(1) Then
                            vDateMin = OSyntaxe.Tables(0).Rows(0).Item(0)
                        Else
                            vDateMin = OSyntaxe.Tables(0).Rows(0).Item(1)
                        End If
                    End If

                    If IsDBNull(OSyntaxe.Tables(0).Rows(0).Item(3)) = True Then
                        vDateMax = OSyntaxe.Tables(0).Rows(0).Item(2)
                    Else
                        If OSyntaxe.Tables(0).Rows(0).Item(2) < OSyntaxe.Tables(0).Rows(0).Item(3) Then
                            vDateMax = OSyntaxe.Tables(0).Rows(0).Item(3)
                        Else
                            vDateMax = OSyntaxe.Tables(0).Rows(0).Item(2)
                        End If
                    End If

                    ' allocation nombre de colonnes selon dates extrèmes trouvées
                    C1FGPrets.Cols.Count = 3 + DateDiff(Microsoft.VisualBasic.DateInterval.Day, vDateMin, vDateMax) + 1
                    ' entête des colonnes du planning : mois / jours
                    vlMoisEnCours = 0
                    For vlInd = 3 To C1FGPrets.Cols.Count - 1
                        If Not DatePart(Microsoft.VisualBasic.DateInterval.Month, DateAdd(Microsoft.VisualBasic.DateInterval.Day, vlInd - 3, vDateMin)) = vlMoisEnCours Then
                            vlMoisEnCours = DatePart(Microsoft.VisualBasic.DateInterval.Month, DateAdd(Microsoft.VisualBasic.DateInterval.Day, vlInd - 3, vDateMin))
                            C1FGPrets.Item(0, vlInd) = Format(vlMoisEnCours, "##")
                        End If
                        C1FGPrets.Item(1, vlInd) = DatePart(Microsoft.VisualBasic.DateInterval.Day, DateAdd(Microsoft.VisualBasic.DateInterval.Day, vlInd - 3, vDateMin))
                    Next vlInd

                    ' lecture des prêts concernés
                    OuvrirDataSet("select num_pr,prets.id_elem,prets.etat,id_affaire,ddprdem,drprdem,prets.objet,des_elem " & _
                        "from prets,elements " & _
                        "where prets.id_elem=elements.id_elem " & _
                        "and dcrea_bs>=" & FcDate(1, TxtDate0.Text) & _
                        " and dcrea_bs<=" & FcDate(1, TxtDate1.Text) & TypeReq & compstr & _
                        " order by ddprdem,num_pr", _
                        oDataSetPrets)
                    AffichePlanning()
                Else
                    C1FGLignes.Rows.Count = 1
                End If
                ' Stored only after a successful load, so a load that throws is retried on the
                ' next call.
                strReqEnCours = FcDate(1, TxtDate0.Text) & " and dcrea_bs<=" & FcDate(1, TxtDate1.Text) & TypeReq & compstr
            Catch myerror As Exception
                Obj_Res_SYP.Message(3, " : " & myerror.Message)
            End Try
            OSyntaxe.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Sets captions and grid setup, loads the planning, then stretches the form to the screen
    ''' width, which runs the resize layout.
    ''' </summary>
    Private Sub Planning_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Text = LireChaine(924)

        Obj_Res_SYP.InitToolStrip(TlbPlanning, 1, New Short() {0}, New Short() {27}, New Short() {22})

        'affectation des libellés
        LblDate0.Text = LireChaine(252)
        LblDate1.Text = LireChaine(253)
        LblDate2.Text = LireChaine(427)
        lblintervenant.Text = LireChaine(498)
        LblPiece.Text = LireChaine(219)
        lblAffaire.Text = LireChaine(126)
        Me.ChkEtat0.Text = LireChaine(455)
        Me.ChkEtat1.Text = LireChaine(159)
        Me.ChkEtat2.Text = LireChaine(304)
        Me.ChkEtat3.Text = LireChaine(125)
        'affectation des libellés des colonnes
        Me.C1FGPrets.Cols.Item(0).Caption = LireChaine(126)
        Me.C1FGPrets.Cols.Item(1).Caption = LireChaine(40)
        Me.C1FGPrets.Cols.Item(2).Caption = LireChaine(427)
        Init_C1FG(Me.C1FGPrets, 1)
        Me.C1FGPrets.ExtendLastCol = False
        ' Eighteen captions, one per field that RemplirLignesPret selects.
        Me.C1FGLignes.Cols.Item(0).Caption = LireChaine(205)
        Me.C1FGLignes.Cols.Item(1).Caption = strTabVocab(11)
        Me.C1FGLignes.Cols.Item(2).Caption = LireChaine(29)
        Me.C1FGLignes.Cols.Item(3).Caption = LireChaine(760)
        Me.C1FGLignes.Cols.Item(4).Caption = LireChaine(177)
        Me.C1FGLignes.Cols.Item(5).Caption = LireChaine(388)
        Me.C1FGLignes.Cols.Item(6).Caption = LireChaine(314)
        Me.C1FGLignes.Cols.Item(7).Caption = strTabVocab(12)
        Me.C1FGLignes.Cols.Item(8).Caption = strTabVocab(13)
        Me.C1FGLignes.Cols.Item(9).Caption = LireChaine(685)
        Me.C1FGLignes.Cols.Item(10).Caption = LireChaine(127)
        Me.C1FGLignes.Cols.Item(11).Caption = LireChaine(192)
        Me.C1FGLignes.Cols.Item(12).Caption = LireChaine(128)
        Me.C1FGLignes.Cols.Item(13).Caption = LireChaine(180)
        Me.C1FGLignes.Cols.Item(14).Caption = LireChaine(669)
        Me.C1FGLignes.Cols.Item(15).Caption = LireChaine(670)
        Me.C1FGLignes.Cols.Item(16).Caption = LireChaine(352)
        Me.C1FGLignes.Cols.Item(17).Caption = LireChaine(394)

        Init_C1FG(Me.C1FGLignes, 2)

        RelirePrets()

        Me.Left = 0
        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width

    End Sub



    ''' <summary>
    ''' Adds one row per loan with bar images across its requested days, marks late loans in red,
    ''' then shades weekends and today over the data rows.
    ''' </summary>
    Private Sub AffichePlanning()

        Dim vlPrInd, vlDebut, vlWidth As Integer
        Dim vlTypeImg As Short
        Dim vlDateInd As Date

        For vlPrInd = 0 To oDataSetPrets.Tables(0).Rows.Count - 1

            ' Tab-separated cells: affaire, loan number, "element - designation". Column 1 must
            ' hold the loan number because RemplirLignesPret and C1FGPrets_MouseDown read it
            ' there.
            C1FGPrets.AddItem(oDataSetPrets.Tables(0).Rows(vlPrInd).Item(3) & vbTab & oDataSetPrets.Tables(0).Rows(vlPrInd).Item(0) & vbTab & oDataSetPrets.Tables(0).Rows(vlPrInd).Item(1) & " - " & AfficheStr(oDataSetPrets.Tables(0).Rows(vlPrInd).Item(7)))

            ' State 0 with a past requested start reddens only the loan number; otherwise a past
            ' requested return with state below 2 reddens all three fixed cells.
            If oDataSetPrets.Tables(0).Rows(vlPrInd).Item(4) < Today And oDataSetPrets.Tables(0).Rows(vlPrInd).Item(2) = 0 Then
                rg = C1FGPrets.GetCellRange(C1FGPrets.Rows.Count - 1, 1, C1FGPrets.Rows.Count - 1, 1)
                rg.Style = PersoStyle
            ElseIf oDataSetPrets.Tables(0).Rows(vlPrInd).Item(5) < Today And oDataSetPrets.Tables(0).Rows(vlPrInd).Item(2) < 2 Then
                rg = C1FGPrets.GetCellRange(C1FGPrets.Rows.Count - 1, 0, C1FGPrets.Rows.Count - 1, 2)
                rg.Style = PersoStyle
            End If

            ' Example: vDateMin 1 Mar, start 4 Mar, return 7 Mar gives vlDebut 6 and vlWidth 3, so
            ' start image at 6, end at 9, middle images at 8 and 7.
            vlDebut = DateDiff(Microsoft.VisualBasic.DateInterval.Day, vDateMin, oDataSetPrets.Tables(0).Rows(vlPrInd).Item(4)) + 3
            vlWidth = DateDiff(Microsoft.VisualBasic.DateInterval.Day, oDataSetPrets.Tables(0).Rows(vlPrInd).Item(4), oDataSetPrets.Tables(0).Rows(vlPrInd).Item(5))

            ' Each image type uses three consecutive images in imgListTaches: start at 3*type,
            ' middle at +1, end at +2.
            If oDataSetPrets.Tables(0).Rows(vlPrInd).Item(2) = 0 And oDataSetPrets.Tables(0).Rows(vlPrInd).Item(4) < Today Then
                vlTypeImg = 1
            ElseIf oDataSetPrets.Tables(0).Rows(vlPrInd).Item(2) = 1 And oDataSetPrets.Tables(0).Rows(vlPrInd).Item(5) < Today Then
                vlTypeImg = 2
            Else
                vlTypeImg = 0
            End If

            ' Rows are vlPrInd + 2 because of the two header rows. When start and return fall on
            ' the same day, the end image overwrites the start image in the same cell.
            C1FGPrets.SetCellImage(vlPrInd + 2, vlDebut, imgListTaches.Images(3 * vlTypeImg))
            C1FGPrets.SetCellImage(vlPrInd + 2, vlDebut + vlWidth, imgListTaches.Images(3 * vlTypeImg + 2))
            vlWidth = vlWidth - 1
            Do While vlWidth > 0
                C1FGPrets.SetCellImage(vlPrInd + 2, vlDebut + vlWidth, imgListTaches.Images(3 * vlTypeImg + 1))
                vlWidth = vlWidth - 1
            Loop

        Next vlPrInd

        ' Walks the days from vDateMin with vlDebut tracking the matching column. Weekday returns
        ' 1 for Sunday and 7 for Saturday: Saturday steps one day to Sunday, Sunday jumps six days
        ' to the next Saturday, and other days step one.
        vlDateInd = vDateMin
        vlDebut = 3

        ' colorie fds week-end
        If Weekday(vlDateInd) = 1 Then
            rg = C1FGPrets.GetCellRange(2, vlDebut, C1FGPrets.Rows.Count - 1, vlDebut)
            rg.Style = WeekEndStyle
            vlDateInd = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 6, vlDateInd)
            vlDebut = vlDebut + 6
        End If

        Do While vlDateInd <= vDateMax
            Select Case Weekday(vlDateInd)
                Case 1
                    rg = C1FGPrets.GetCellRange(2, vlDebut, C1FGPrets.Rows.Count - 1, vlDebut)
                    rg.Style = WeekEndStyle
                    vlDateInd = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 6, vlDateInd)
                    vlDebut = vlDebut + 6
                Case 7
                    rg = C1FGPrets.GetCellRange(2, vlDebut, C1FGPrets.Rows.Count - 1, vlDebut)
                    rg.Style = WeekEndStyle
                    vlDateInd = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 1, vlDateInd)
                    vlDebut = vlDebut + 1
                Case Else
                    vlDateInd = DateAdd(Microsoft.VisualBasic.DateInterval.Day, 1, vlDateInd)
                    vlDebut = vlDebut + 1
            End Select
        Loop

        ' Applied after the weekend shading, so today's column keeps TodayStyle even when it falls
        ' on a weekend.
        If vDateMin <= Today And Today <= vDateMax Then
            vlDebut = 3 + DateDiff(Microsoft.VisualBasic.DateInterval.Day, vDateMin, Today)
            rg = C1FGPrets.GetCellRange(2, vlDebut, C1FGPrets.Rows.Count - 1, vlDebut)
            rg.Style = TodayStyle
        End If

        ' fin colorie fds today
        C1FGPrets.AutoSizeRows()
        C1FGPrets.AutoSizeCols()

        ' Selects the first loan so the lines grid matches the new planning.
        If C1FGPrets.Rows.Count > 2 Then
            C1FGPrets.Row = 2
            RemplirLignesPret()
        Else
            C1FGLignes.Rows.Count = 1
        End If

    End Sub

    ''' <summary>
    ''' Reads the loan number from column 1 of the current row and fills C1FGLignes with its lines
    ''' in nl_pr order. The two arrays give one entry per selected field, 18 in all.
    ''' </summary>
    Private Sub RemplirLignesPret()

        Dim OPrets As DataSet
        Dim pr As String = C1FGPrets.Item(C1FGPrets.Row, 1)

        OuvrirDataSet("select nl_pr,lignes_prets.id_piece,des_piece,qte_pr,qs_pr,objet,numserie,numconfig,qretour,cout,dd_pr_dem,dd_pr_reel,dr_pr_dem,dr_pr_reel,id_etat_av,id_etat_apr,comdep,comret " & _
            "from lignes_prets,pieces " & _
            "where lignes_prets.id_piece=pieces.id_piece " & _
            "and lignes_prets.num_pr=" & FcStr(pr) & " order by nl_pr", OPrets)

        RemplirC1FG_DS(C1FGLignes, OPrets, 1, 0, 18, New Short() {0, 1, 2, 3, 4, 8, 5, 6, 7, 9, 10, 11, 12, 13, 14, 15, 16, 17}, New Char() {"N"c, "T"c, "T"c, "N"c, "N"c, "N"c, "T"c, "T"c, "T"c, "S"c, "D"c, "D"c, "D"c, "D"c, "T"c, "T"c, "T"c, "T"c}, True)

        ' Disposed here because, unlike oDataSetPrets, nothing else uses this dataset after the
        ' fill.
        OPrets.Dispose()

    End Sub

    ''' <summary>
    ''' The search dialog returns through the globals RetourValide, vgIdPiece and vgNS. A cancel
    ''' clears the piece and serial filters, and the planning reloads in both cases.
    ''' </summary>
    Private Sub CmdPiece_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdPiece.Click

        Dim frmCherche As New FrmCherchePiece

        frmCherche.ShowDialog()
        If RetourValide = True Then
            TxtPiece.Text = vgIdPiece
            ' The serial box is shown only when the search returned a serial, since RelirePrets
            ' uses it only together with a piece.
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

        RelirePrets()

    End Sub

    ''' <summary>
    ''' Typing a piece drops any serial. The piece is upper-cased and checked in pieces before
    ''' reloading; an unknown piece shows a message without reloading, but its text stays in the box
    ''' for the next reload.
    ''' </summary>
    Private Sub TxtPiece_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPiece.Leave
        Dim OPiece As DataSet

        TxtNS.Text = ""
        TxtNS.Visible = False

        If Not Trim(TxtPiece.Text) = "" Then
            TxtPiece.Text = UCase(TxtPiece.Text)
            OuvrirDataSet("select id_piece from pieces where id_piece=" & FcStr(TxtPiece.Text), OPiece)
            If OPiece.Tables(0).Rows.Count > 0 Then
                RelirePrets()
            Else
                Obj_Res_SYP.Message(294, "")
            End If
            OPiece.Dispose()

        Else
            RelirePrets()
        End If

    End Sub

    ''' <summary>
    ''' Fills strFiltreEmprunteur and the visible label from the globals set by the shared search
    ''' dialog; types 0 and 1 both use the element id. The planning reloads only when the dialog is
    ''' confirmed.
    ''' </summary>
    Private Sub CmdFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFiltre.Click

        SelGrEquip = 3

        vgInutilisableOK = True
        vgFrmRechDesti.ShowDialog()
        If RetourValide = True Then
            vlTypeElem = TypeSelEquip
            Select Case vlTypeElem
                Case 0
                    strFiltreEmprunteur = vgIdElem
                    TxtFiltreVisible.Text = vgIdElem & " - " & vgLibElem
                Case 1
                    strFiltreEmprunteur = vgIdElem
                    TxtFiltreVisible.Text = vgIdElem & " - " & vgLibElem
                Case 2
                    strFiltreEmprunteur = vgIdGroupeEquip
                    TxtFiltreVisible.Text = strTabVocab(5) & " : " & vgIdGroupeEquip
                Case 3
                    strFiltreEmprunteur = vgIdFamilleEquip
                    TxtFiltreVisible.Text = strTabVocab(4) & " : " & vgIdFamilleEquip
                Case 4
                    strFiltreEmprunteur = "*"
                    TxtFiltreVisible.Text = "*"
            End Select

            RelirePrets()
        End If

    End Sub

    ''' <summary>
    ''' Only the field's own handling runs while typing; the reload waits for Leave.
    ''' </summary>
    Private Sub TxtDate_TextChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.TextChanged, TxtDate1.TextChanged

        Dim Champ As System.Windows.Forms.TextBox = eventSender
        ChangeChampDate(Champ)

    End Sub

    ''' <summary>
    ''' Moving focus to the grid makes the date box's Leave handler reload with the new range.
    ''' </summary>
    Private Sub TxtDate_DoubleClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.DoubleClick, TxtDate1.DoubleClick

        DoubleClicPlageDate(TxtDate0, TxtDate1)
        C1FGPrets.Select()

    End Sub

    ''' <summary>
    ''' Validates the field before reloading; unchanged dates do not requery because of
    ''' strReqEnCours.
    ''' </summary>
    Private Sub TxtDate_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles TxtDate0.Leave, TxtDate1.Leave

        Dim Champ As System.Windows.Forms.TextBox = eventSender
        QuitteChampDate(Champ)
        RelirePrets()

    End Sub

    ''' <summary>
    ''' A right click on a data row (row 0 is the header) puts the piece id from column 1, the grid
    ''' and the form title in globals before attaching the shared piece menu.
    ''' </summary>
    Private Sub C1FGLignes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGLignes.MouseDown

        If e.Button = System.Windows.Forms.MouseButtons.Right And C1FGLignes.Row > 0 Then
            vgIdPiece_Info = C1FGLignes.Item(C1FGLignes.Row, 1)
            vgC1FGPrGrid = C1FGLignes
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuPiece
        End If

    End Sub

    ''' <summary>
    ''' Row must be above 1 to skip the two header rows; nothing is refilled while the lines grid is
    ''' hidden.
    ''' </summary>
    Private Sub C1FGPrets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPrets.Click
        If bLignesVisible = True And C1FGPrets.Row > 1 Then
            RemplirLignesPret()
        End If
    End Sub

    Private Sub C1FGPrets_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FGPrets.KeyUp
        If bLignesVisible = True And C1FGPrets.Row > 1 Then
            RemplirLignesPret()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the element of the clicked loan and puts both ids in globals for the shared loan
    ''' menu.
    ''' </summary>
    Private Sub C1FGPrets_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPrets.MouseDown

        If e.Button = System.Windows.Forms.MouseButtons.Right And C1FGPrets.Row > 1 Then
            Dim oDataSetElem As DataSet
            vgPret_Info = C1FGPrets.Item(C1FGPrets.Row, 1)
            OuvrirDataSet("select id_elem from prets where num_pr=" & FcStr(vgPret_Info), oDataSetElem)
            vgIdElem_Info = oDataSetElem.Tables(0).Rows(0).Item(0)
            oDataSetElem.Dispose()
            Me.ContextMenuStrip = vgMenuPret
        End If

    End Sub

    ''' <summary>
    ''' Moving focus to the grid triggers the combo's LostFocus handler, which reloads the planning.
    ''' </summary>
    Private Sub C1Cbo_Affaires_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Affaires.Close
        C1FGPrets.Focus()
    End Sub

    Private Sub C1Cbo_Affaires_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Affaires.LostFocus
        RelirePrets()
    End Sub

    Private Sub C1Cbo_Dem_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Dem.Close
        C1FGPrets.Focus()
    End Sub

    Private Sub C1Cbo_Dem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Dem.LostFocus
        RelirePrets()
    End Sub

    Private Sub ChkEtat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkEtat0.Click, ChkEtat1.Click, ChkEtat2.Click, ChkEtat3.Click
        RelirePrets()
    End Sub

    Private Sub TlbPlanning_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TlbPlanning_Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Any error while sizing is ignored. With lines shown, the loan grid takes the height left
    ''' above the lines grid, which keeps its own height and sits just below, leaving a 2 pixel
    ''' margin.
    ''' </summary>
    Private Sub frmPlanning_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        On Error Resume Next

        C1FGPrets.Width = Me.ClientSize.Width - C1FGPrets.Left
        C1FGLignes.Width = C1FGPrets.Width

        If bLignesVisible = True Then
            C1FGPrets.Height = Me.ClientSize.Height - C1FGLignes.Height - C1FGPrets.Top - 2
            C1FGLignes.Top = C1FGPrets.Top + C1FGPrets.Height
        Else
            C1FGPrets.Height = Me.ClientSize.Height - C1FGPrets.Top
        End If

    End Sub

End Class
