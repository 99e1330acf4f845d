Option Strict Off
Option Explicit On
''' <summary>
''' Dialog for ticking the individual units of part vgIdPiece; the outcome is returned through
''' RetourValide.
''' </summary>
Friend Class FrmChoixUniques
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Also reached with Enter, since CmdVa0 is the form's AcceptButton.
    ''' </summary>
    Private Sub CmdVa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVa0.Click

        Dim i As Short

        ' Confirmation needs exactly vgQteUniques ticked units; fewer or more shows message 615
        ' and the dialog stays open.
        If CompteChoix() = vgQteUniques Then
            'si on contrôle les dispos des mouvements effectués à une date antérieure
            If vgControleDateMvtUnique > 0 Then

                For i = 1 To C1FGUniques.Rows.Count - 1
                    If C1FGUniques.Item(i, 0) = True Then
                        ' The first ticked unit that fails the availability check stops
                        ' confirmation, leaving RetourValide unchanged and the dialog open.
                        If DisponibiliteOK(FcStr(vgIdPiece), C1FGUniques.Item(i, 1)) = False Then
                            Exit Sub
                        End If
                    End If
                Next
            End If

            ' The form is hidden, not closed, so the caller can still read RetourValide and the
            ' ticked rows.
            RetourValide = True
            Me.DialogResult = DialogResult.OK
        Else
            Obj_Res_SYP.Message(615, "")
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Counts ticked rows in column 0, starting at 1 because row 0 is the header.
    ''' </summary>
    Private Function CompteChoix() As Short
        Dim valret, i As Short
        valret = 0
        For i = 1 To C1FGUniques.Rows.Count - 1
            If C1FGUniques.Item(i, 0) = True Then
                valret = valret + 1
            End If
        Next
        CompteChoix = valret
    End Function


    Public Sub Prechargement()

        Dim RsUniques As DataSet
        Dim i As Integer

        Dim style_numdev As C1.Win.C1FlexGrid.CellStyle

        Me.Text = LireChaine(624)
        'boutons standards
        Obj_Res_SYP.InitBouton(CmdVa0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVa1, 3, 0, 0)

        LblStock.Text = LireChaine(614) & CStr(vgQteUniques) 'pieces disponibles
        LblId.Text = vgIdPiece 'reference de la piece

        'Legendes  flex grid uniques
        C1FGUniques.Cols(1).Caption = strTabVocab(12)
        C1FGUniques.Cols(2).Caption = strTabVocab(13)
        C1FGUniques.Cols(3).Caption = strTabVocab(2)
        C1FGUniques.Cols(4).Caption = strTabVocab(3)
        C1FGUniques.Cols(5).Caption = LireChaine(226)
        C1FGUniques.Cols(6).Caption = LireChaine(681)
        C1FGUniques.Cols(7).Caption = LireChaine(33)
        C1FGUniques.Cols(8).Caption = LireChaine(511)
        C1FGUniques.Cols(9).Caption = LireChaine(685)
        C1FGUniques.Cols(10).Caption = LireChaine(31)
        C1FGUniques.Cols(11).Caption = LireChaine(876)
        C1FGUniques.Cols(12).Caption = LireChaine(172)
        C1FGUniques.Cols(13).Caption = LireChaine(877)
        C1FGUniques.Cols(14).Caption = LireChaine(12)
        C1FGUniques.Cols(15).Caption = LireChaine(14)

        Init_C1FG(C1FGUniques, 2)

        C1FGUniques.ExtendLastCol = False

        'legendes flex grid prets
        C1FGPrets.Cols(0).Caption = LireChaine(40)
        C1FGPrets.Cols(1).Caption = LireChaine(33)
        C1FGPrets.Cols(2).Caption = LireChaine(127)
        C1FGPrets.Cols(3).Caption = LireChaine(128)
        C1FGPrets.Cols(4).Caption = LireChaine(427)
        C1FGPrets.Cols(5).Caption = LireChaine(314)
        Init_C1FG(C1FGPrets, 1)

        'legendes flex grid mvts
        C1FGMvts.Cols(0).Caption = LireChaine(248)
        C1FGMvts.Cols(1).Caption = LireChaine(427)
        C1FGMvts.Cols(2).Caption = LireChaine(40)
        C1FGMvts.Cols(3).Caption = LireChaine(246)
        C1FGMvts.Cols(4).Caption = LireChaine(33)
        C1FGMvts.Cols(5).Caption = LireChaine(264)
        C1FGMvts.Cols(6).Caption = strTabVocab(2)
        C1FGMvts.Cols(7).Caption = strTabVocab(3)
        C1FGMvts.Cols(8).Caption = LireChaine(314)
        Init_C1FG(C1FGMvts, 1)

        TabPage1.Text = LireChaine(894)
        TabPage2.Text = LireChaine(308)


        'Analyse de l'état des uniques à lister
        Dim ChEtat As String

        ' Any other value leaves ChEtat as Nothing, which concatenates as an empty string, so
        ' every unit is listed.
        Select Case vgEtatUniquesChoisis
            Case 0 'tous
                ChEtat = ""
            Case 1 ' dispo(tat 0)
                ChEtat = " and etat_u=0"
            Case 2 ' en prêt(état 1)
                ChEtat = " and etat_u=1"
        End Select

        'uniques au stock
        OuvrirDataSet("select * from uniques where id_piece=" & FcStr(vgIdPiece) & ChEtat & " order by num_serie", RsUniques)

        ' Keeps only the header row so a repeated load does not append to earlier rows.
        C1FGUniques.Rows.Count = 1


        Dim StrEtat As String

        If RsUniques.Tables(0).Rows.Count > 0 Then
            style_numdev = C1FGUniques.Styles(C1.Win.C1FlexGrid.CellStyleEnum.FirstCustomStyle)
            style_numdev.Name = "inutileStyle"
            style_numdev.ForeColor = Color.Red
            style_numdev.BackColor = Color.LightYellow

            For i = 0 To RsUniques.Tables(0).Rows.Count - 1
                Select Case RsUniques.Tables(0).Rows(i).Item(13)
                    Case 0
                        StrEtat = vgStrEtatDispo
                    Case 1
                        StrEtat = vgstrEtatEnPret
                    Case 2
                        StrEtat = vgstrEtatEnRepa
                    Case 3
                        StrEtat = vgstrEtatEnVerif
                End Select

                ' Column 1 holds the serial number that the detail queries and the availability
                ' check read back. Column 10 is left empty here and filled just below; columns 14
                ' and 15 are set after the styles.
                C1FGUniques.AddItem(CStr(False) & vbTab & RsUniques.Tables(0).Rows(i).Item(1) & vbTab & RsUniques.Tables(0).Rows(i).Item(5) & vbTab & RsUniques.Tables(0).Rows(i).Item(3) & vbTab & RsUniques.Tables(0).Rows(i).Item(4) & vbTab & StrEtat & vbTab & AfficheDate(0, RsUniques.Tables(0).Rows(i).Item(10)) & vbTab & RsUniques.Tables(0).Rows(i).Item(2) & vbTab & RsUniques.Tables(0).Rows(i).Item(20) & vbTab & RsUniques.Tables(0).Rows(i).Item(9) & vbTab & vbTab & AfficheDate(0, RsUniques.Tables(0).Rows(i).Item(7)) & vbTab & RsUniques.Tables(0).Rows(i).Item(16) & vbTab & AfficheDate(0, RsUniques.Tables(0).Rows(i).Item(18)))

                C1FGUniques.Item(C1FGUniques.Rows.Count - 1, 10) = AfficheStr(RsUniques.Tables(0).Rows(i).Item(14))
                ' The DBNull test must come first, because comparing DBNull with 0 throws.
                If Not IsDBNull(RsUniques.Tables(0).Rows(i).Item(17)) Then
                    If RsUniques.Tables(0).Rows(i).Item(17) = 0 Then
                        ' Blanks the end date shown in column 13 when field 17 is 0.
                        C1FGUniques.Item(C1FGUniques.Rows.Count - 1, 13) = ""
                    End If
                End If
                ' The style covers columns 0 to 13 only, so the lock columns 14 and 15 keep the
                ' default look.
                If RsUniques.Tables(0).Rows(i).Item(6) = 0 Then
                    With C1FGUniques.GetCellRange(C1FGUniques.Rows.Count - 1, 0, C1FGUniques.Rows.Count - 1, 13)
                        .Style = style_numdev
                    End With
                End If

                'mise en couleur si date de fin de prêt dépassée
                If IsDate(RsUniques.Tables(0).Rows(i).Item(18)) Then
                    ' Applied after the red style, so on columns 9 to 13 the overdue style wins
                    ' for a unit that matches both.
                    If RsUniques.Tables(0).Rows(i).Item(18) < Today Then
                        With C1FGUniques.GetCellRange(C1FGUniques.Rows.Count - 1, 9, C1FGUniques.Rows.Count - 1, 13)
                            .Style = C1FGUniques.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Subtotal1)
                        End With
                    End If
                End If

                If RsUniques.Tables(0).Rows(i).Item(22) = 1 Then 'piece verrouillée
                    C1FGUniques.Item(C1FGUniques.Rows.Count - 1, 14) = True

                    C1FGUniques.Item(C1FGUniques.Rows.Count - 1, 15) = AfficheDate(0, RsUniques.Tables(0).Rows(i).Item(23))
                Else
                    C1FGUniques.Item(C1FGUniques.Rows.Count - 1, 14) = False
                    C1FGUniques.Item(C1FGUniques.Rows.Count - 1, 15) = ("")
                End If
            Next i

            ' Selects the first data row and loads its loans and movements, so the detail tabs are
            ' filled on opening; skipped when no unit matches.
            C1FGUniques.Row = 1
            Call AfficheDetails()
        End If

        RsUniques.Dispose()

        C1FGUniques.AutoSizeCols()

    End Sub

    ''' <summary>
    ''' Also reached with Escape, since CmdVa1 is the form's CancelButton.
    ''' </summary>
    Private Sub CmdVa1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVa1.Click

        RetourValide = False
        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub C1FGUniques_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGUniques.Click
        Call AfficheDetails()
    End Sub


    Private Sub C1FGUniques_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FGUniques.KeyUp
        Call AfficheDetails()
    End Sub

    Private Sub AfficheDetails()

        Dim RS As DataSet
        Dim etat As String
        Dim i As Integer

        ' Row 0 is the header, so details are loaded only for a data row.
        If C1FGUniques.Row > 0 Then
            C1FGPrets.Redraw = False
            ' Only lines with etat below 2 are listed, earliest requested start date first.
            OuvrirDataSet("select num_pr,etat,dd_pr_dem,dr_pr_dem,id_elem,objet from lignes_prets where id_piece=" & FcStr(vgIdPiece) & " and numserie=" & FcStr(C1FGUniques.Item(C1FGUniques.Row, 1)) & " and etat<2 order by dd_pr_dem asc", RS)
            C1FGPrets.Rows.Count = 1
            If RS.Tables(0).Rows.Count > 0 Then

                For i = 0 To RS.Tables(0).Rows.Count - 1
                    Select Case RS.Tables(0).Rows(i).Item(1)
                        Case 0
                            etat = LireChaine(455)
                        Case 1
                            etat = LireChaine(159)
                    End Select

                    C1FGPrets.AddItem(RS.Tables(0).Rows(i).Item(0) & vbTab & etat & vbTab & AfficheDate(0, RS.Tables(0).Rows(i).Item(2)) & vbTab & AfficheDate(0, RS.Tables(0).Rows(i).Item(3)) & vbTab & RS.Tables(0).Rows(i).Item(4) & vbTab & RS.Tables(0).Rows(i).Item(5))
                Next
            End If
            RS.Dispose()

            C1FGPrets.AutoSizeCols()
            C1FGPrets.Redraw = True

            C1FGMvts.Rows.Count = 1
            ' Movements are listed newest first.
            OuvrirDataSet("select date_ev,element,numpr,idrepa,idetat,numcde,idmag,idadr,objet from mvts_pieces where id_piece=" & FcStr(vgIdPiece) & " and numserie=" & FcStr(C1FGUniques.Item(C1FGUniques.Row, 1)) & " order by date_ev desc", RS)

            If RS.Tables(0).Rows.Count > 0 Then
                RemplirC1FG_DS(C1FGMvts, RS, 1, 0, 9, New Short() {0, 1, 2, 3, 4, 5, 6, 7, 8}, New Char() {"D"c, "T"c, "T"c, "T"c, "T"c, "T"c, "T"c, "T"c, "T"c}, True)
            End If

            RS.Dispose()
        End If

    End Sub

    Private Sub C1FGUniques_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGUniques.MouseDown
        'gestion de la sélectionnte une ou plusieurs pièces

        If C1FGUniques.Row > 0 And C1FGUniques.Col = 0 Then 'premiere colonne et ligne >0
            ' Clicking column 0 toggles the tick; clicks on other columns only change the
            ' selection.
            If C1FGUniques.Item(C1FGUniques.Row, 0) = True Then ' pièce sélectionnée
                C1FGUniques.Item(C1FGUniques.Row, 0) = False
            Else
                C1FGUniques.Item(C1FGUniques.Row, 0) = True
            End If
        End If

    End Sub

    Private Sub FrmChoixUniques_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The dialog spans the full width of the primary screen, whatever screen it opens on.
        Me.Left = 0

        Me.Width = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width

    End Sub

    Private Sub FrmChoixUniques_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' A failing size assignment is skipped and the rest of the layout still runs.
        On Error Resume Next

        ' The upper grid takes half the height below its top, e.g. (613 - 4) / 2 = 304.5, stored
        ' as 304.
        C1FGUniques.Height = Int(Me.ClientSize.Height - C1FGUniques.Top) / 2
        LblId.Top = C1FGUniques.Top + C1FGUniques.Height + 2
        LblStock.Top = LblId.Top + 20

        TabUniques.Top = LblStock.Height + LblStock.Top + 2
        ' Leaves room below the tabs for the buttons plus a 10-pixel margin.
        TabUniques.Height = Me.ClientSize.Height - TabUniques.Top - CmdVa0.Height - 10

        C1FGUniques.Width = Me.ClientSize.Width - 10
        TabUniques.Width = C1FGUniques.Width
        C1FGPrets.Width = TabPage1.Width
        C1FGPrets.Height = TabPage1.Height

        C1FGMvts.Width = TabPage2.Width
        C1FGMvts.Height = TabPage2.Height

        CmdVa0.Top = TabUniques.Top + TabUniques.Height + 4
        CmdVa1.Top = CmdVa0.Top

        ' Centres the pair: with a grid width of 1119, OK goes at Int(559.5) - 50 = 509 and Cancel
        ' at 609.
        CmdVa0.Left = Int(C1FGUniques.Width / 2) - 50
        CmdVa1.Left = CmdVa0.Left + 100
    End Sub

    ''' <summary>
    ''' Repeats the grid sizing from Resize whenever the tab changes.
    ''' </summary>
    Private Sub TabUniques_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabUniques.SelectedIndexChanged
        On Error Resume Next
        TabUniques.Width = C1FGUniques.Width
        C1FGPrets.Width = TabPage1.Width
        C1FGPrets.Height = TabPage1.Height

        C1FGMvts.Width = TabPage2.Width
        C1FGMvts.Height = TabPage2.Height

    End Sub
End Class
