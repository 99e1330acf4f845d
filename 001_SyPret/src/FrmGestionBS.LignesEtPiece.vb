' Part of the loan-management form that handles the loan-line detail panel and the part filter.
' The state checkboxes, the part search dialog and leaving the part box all refresh the loan list
' through AfficheListePrets. CmdLigne toggles the detail frame, and when it opens, the frame is
' filled from the loan row currently selected in C1FGPrets. The bLignesVisible flag records
' whether the frame is shown. The part search passes its result back through RetourValide,
' vgIdPiece and vgNS, which must be read right after the dialog closes.
Friend Partial Class FrmGestionBS
    Inherits System.Windows.Forms.Form
    Public WithEvents TlbFonctions As System.Windows.Forms.ToolStrip
    Public WithEvents _TlbFonctions_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents TlbPrets As System.Windows.Forms.ToolStrip
    Public WithEvents TlbPrets_Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TlbPrets_Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TlbPrets_Button5 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TlbPrets_Button7 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TlbPrets_Button9 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep6 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TlbPrets_Button11 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep7 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TlbPrets_Button13 As System.Windows.Forms.ToolStripButton
    Public WithEvents sep8 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents TlbPrets_Button15 As System.Windows.Forms.ToolStripButton
    Public WithEvents ChkEtat3 As System.Windows.Forms.CheckBox
    Public WithEvents TlbPrets_Button17 As System.Windows.Forms.ToolStripButton
    Public WithEvents LblPiece As System.Windows.Forms.Label
    Public WithEvents CmdPiece As System.Windows.Forms.Button
    Public WithEvents TxtPiece As System.Windows.Forms.TextBox
    Public WithEvents TxtNS As System.Windows.Forms.TextBox
    Public WithEvents lblAffaire As System.Windows.Forms.Label
    Public WithEvents lblintervenant As System.Windows.Forms.Label

    ''' <summary>
    ''' All four state checkboxes share this handler, so ticking any of them reruns the same list
    ''' refresh.
    ''' </summary>
    Private Sub ChkEtat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ChkEtat3.Click, ChkEtat2.Click, ChkEtat1.Click, ChkEtat0.Click
        AfficheListePrets()
    End Sub
    Private Sub CmdLigne_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdLigne.Click
        ' With one row or none, the toggle is skipped entirely, so the frame, the button text and
        ' the flag stay unchanged.
        If C1FGPrets.Rows.Count <= 1 Then Exit Sub
        If bLignesVisible = True Then
            FraDetail.Visible = False
            Me.CmdLigne.Text = ">>"
        Else
            RemplirLignesPret()
            FraDetail.Visible = True
            Me.CmdLigne.Text = "<<"
        End If
        ' The flag is flipped only after the branch, so the branch acts on the old state: ">>"
        ' means the frame is hidden and "<<" means it is shown.
        bLignesVisible = Not bLignesVisible

        ' The resize handler is called directly so the layout is recomputed for the new frame
        ' visibility.
        FrmGestionBS_Resize(Me, New System.EventArgs()) 'resize du formulaire
    End Sub
    Private Sub RemplirLignesPret()
        Dim Row As String
        Dim id_elem As String
        Dim rs As DataSet
        ' Column 4 of the selected row is used as the loan number and column 12 as the element id;
        ' both filter the query below.
        Row = C1FGPrets.Item(C1FGPrets.Row, 4)
        id_elem = C1FGPrets.Item(C1FGPrets.Row, 12)

        OuvrirDataSet("select nl_pr,lignes_prets.id_piece,des_piece," &
                                    "qte_pr,qs_pr,objet,numserie,numconfig,qretour,cout," &
                                    "dd_pr_dem,dd_pr_reel,dr_pr_dem,dr_pr_reel," &
                                    "id_etat_av,id_etat_apr,comdep,comret " &
                                    "from lignes_prets,pieces where lignes_prets.id_piece=pieces.id_piece" &
                                    " and lignes_prets.num_pr=" & FcStr(Row) &
                                    " and lignes_prets.id_elem=" & FcStr(id_elem) & " order by nl_pr", rs)

        ' The query returns 18 columns, matched by 18 indexes and 18 type letters. The index array
        ' follows query order except that 8 sits at position 5 and 5, 6 and 7 move to positions 6
        ' to 8.
        RemplirC1FG_DS(C1FGLignes, rs, 1, 0, 18, New Short() {0, 1, 2, 3, 4, 8, 5, 6, 7, 9, 10, 11, 12, 13, 14, 15, 16, 17}, New Char() {"N"c, "T"c, "T"c, "N"c, "N"c, "N"c, "T"c, "T"c, "T"c, "S"c, "D"c, "D"c, "D"c, "D"c, "T"c, "T"c, "T"c, "T"c}, True)
        rs.Dispose()

    End Sub
    ''' <summary>
    ''' If the dialog is cancelled, the part and serial filters are cleared. Either way the list is
    ''' refreshed.
    ''' </summary>
    Private Sub CmdPiece_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CmdPiece.Click
        Dim fo As New FrmCherchePiece
        fo.ShowDialog()
        If RetourValide Then
            Me.TxtPiece.Text = vgIdPiece
            ' The serial box is shown only when the search returned a non-empty serial number.
            If vgNS = "" Then
                TxtNS.Text = ""
                TxtNS.Visible = False
            Else
                TxtNS.Text = vgNS
                TxtNS.Visible = True
            End If
        Else
            Me.TxtPiece.Text = ""
            TxtNS.Text = ""
            TxtNS.Visible = False
        End If
        AfficheListePrets()
    End Sub
    Private Sub TxtPiece_leave(ByVal sender As Object, ByVal e As EventArgs) Handles TxtPiece.Leave
        Dim rs As DataSet
        ' A typed part code carries no serial, so any serial from an earlier search is dropped
        ' here.
        TxtNS.Text = ""
        TxtNS.Visible = False
        If Trim(TxtPiece.Text) = "" Then
            AfficheListePrets()
            Exit Sub
        End If
        ' The code is uppercased before the lookup and stays uppercased in the box.
        TxtPiece.Text = UCase(TxtPiece.Text)

        OuvrirDataSet("select id_piece from pieces where id_piece=" & FcStr(TxtPiece.Text), rs)
        If rs.Tables(0).Rows.Count > 0 Then
            AfficheListePrets()
        Else
            ' An unknown part shows message 294 and leaves the list unrefreshed, still showing its
            ' previous contents.
            Obj_Res_SYP.Message(294, "")
        End If
        rs.Dispose()

    End Sub
End Class
