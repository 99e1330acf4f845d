' Event handlers for the parts form, tying the parts grid to its detail fields and lookup combos.
' Clicks, key releases and sorts on the grid redisplay the current row through AfficheDonnee, and
' sorting also records the order in iOrdreTri. Choosing index 1 in a lookup combo opens FrmDElem
' with a NumDElem code, refills the combo and selects the value left in vgDernValCrea.
' Right-clicks on grids store row values and the grid in shared vg variables, then attach a
' context menu to the form.
Option Strict Off
Option Explicit On
Imports C1.Win.C1List
Partial Friend Class FrmPieces
    Inherits System.Windows.Forms.Form

	Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
    ' With rows in the first table the detail is shown and the grid enabled; otherwise the screen
    ' is cleared and the grid disabled, so the Select at the end only focuses a grid holding data.
    If oDataSetPieces.Tables(0).Rows.Count <> 0 Then
      AfficheDonnee()
      C1FGPieces1.Enabled = True
    Else
      EffaceEcran()
      C1FGPieces1.Enabled = False
    End If
    CmdVA0.Visible = False
    CmdVA1.Visible = False
    Frapieces0.Enabled = False
    Frapieces1.Enabled = False
    TlbPieces.Enabled = True
    CmdGrFam0.Enabled = True
    CmdGrFam1.Enabled = True
    CmdPiece.Enabled = True
    TxtPiece.Enabled = True
    TxtPieces7.Enabled = False
    NumActionEnCours = -1
    If C1FGPieces1.Enabled Then C1FGPieces1.Select()
  End Sub

  ''' <summary>
  ''' Index 1 opens the creation dialog with code 2; the combo is then refilled from "marques" and
  ''' shows the newly created value, or falls back to index 0 when vgDernValCrea is empty.
  ''' </summary>
  Private Sub CboDP0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboDP0.SelectedIndexChanged
    If CboDP0.SelectedIndex = 1 Then
      NumDElem = 2
      Dim f As New FrmDElem
      f.ShowDialog()
      f.Dispose()
      RemplirCbo("marques", "id_marque", "", CboDP0, True, False, True)
      If vgDernValCrea = "" Then
        CboDP0.SelectedIndex = 0
      Else
        CboDP0.SelectedItem = vgDernValCrea
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same creation pattern as CboDP0, with code 9 and the "u_stocks" table.
  ''' </summary>
  Private Sub CboDP2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboDP2.SelectedIndexChanged
    If CboDP2.SelectedIndex = 1 Then
      NumDElem = 9
      Dim f As New FrmDElem
      f.ShowDialog()
      RemplirCbo("u_stocks", "id_unit", "", CboDP2, True, False, True)
      If vgDernValCrea = "" Then
        CboDP2.SelectedIndex = 0
      Else
        CboDP2.SelectedItem = vgDernValCrea
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same creation pattern, with code 8 and the "frequences" table.
  ''' </summary>
  Private Sub CboFreq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboFreq.SelectedIndexChanged
    If CboFreq.SelectedIndex = 1 Then
      NumDElem = 8
      Dim f As New FrmDElem
      f.ShowDialog()
      RemplirCbo("frequences", "id_freq", "", CboFreq, True, False, True)
      If vgDernValCrea = "" Then
        CboFreq.SelectedIndex = 0
      Else
        CboFreq.SelectedItem = vgDernValCrea
      End If
    End If
  End Sub

  Private Sub TxtPiece_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPiece.Validated
    ' Whitespace-only text counts as empty, so it reloads the full list.
    If Trim(TxtPiece.Text) <> "" Then
      AffichePieceCherchee()
    Else ' on Affiche toutes les pieces 
      LecturePieces("")
    End If
  End Sub

  Private Sub C1Cbo_Referent_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1Cbo_Referent.Close
    ' Moving focus away here raises the LostFocus handler below, which processes the choice.
    TxtPieces0.Select()
  End Sub
  Private Sub C1Cbo_Referent_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Cbo_Referent.LostFocus
    Dim f As FrmDElem
    ' Index 1 creates a new contact with code 7, and the combo is refilled from present contacts
    ' only, with three columns.
    If C1Cbo_Referent.SelectedIndex = 1 Then
      NumDElem = 7
      f = New FrmDElem
      f.ShowDialog()
      RemplirC1Combo(C1Cbo_Referent, LireChaine(511), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "where present=1", "idinterv", True, False, True, False)
      If vgDernValCrea = "" Then
        C1Cbo_Referent.Text = LireChaine(109)
        strInterv = ""
      Else
        C1Cbo_Referent.Text = vgDernValCrea
        strInterv = vgDernValCrea
      End If
    Else
      ' Only an index above 0 is a real contact; index 0 and -1 both leave strInterv empty.
      If C1Cbo_Referent.SelectedIndex > 0 Then strInterv = C1Cbo_Referent.Text Else strInterv = ""
    End If
  End Sub
  Private Sub C1FGPieces1_AfterSort(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles C1FGPieces1.AfterSort
    ' iOrdreTri is 0 or 1 for ascending or descending on column 0, and 2 or 3 on any other column;
    ' a descending sort on column 2 gives 3.
    If e.Col = 0 Then
      If e.Order = C1.Win.C1FlexGrid.SortFlags.Ascending Then iOrdreTri = 0 Else iOrdreTri = 1
    Else
      If e.Order = C1.Win.C1FlexGrid.SortFlags.Ascending Then iOrdreTri = 2 Else iOrdreTri = 3
    End If
    AfficheDonnee()
  End Sub
  Private Sub C1FGPieces1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces1.Click
    AfficheDonnee()
  End Sub
  Private Sub C1FGPieces1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles C1FGPieces1.DoubleClick
    ' Row 0 is the header, so only a data row fires toolbar button 3.
    If C1FGPieces1.Row > 0 Then
      _TlbPieces_Button3.PerformClick()
    End If
  End Sub

  Private Sub C1FGPieces1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FGPieces1.KeyUp
    AfficheDonnee()
  End Sub
  Private Sub C1FGPieces1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPieces1.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right And C1FGPieces1.Row > 0 Then
      ' The part id comes from column 0 of the clicked row.
      vgIdPiece_Info = C1FGPieces1.Item(C1FGPieces1.Row, 0)
      vgC1FGPrGrid = C1FGPieces1
      vgTitrePrGrid = Text
      Me.ContextMenuStrip = vgMenuPiece
    End If
  End Sub
  Private Sub C1FGPieces1_SelChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGPieces1.SelChange
    ' The count excludes the header row, and Str pads positive numbers with a space, so row 3 of
    ' 10 shows " 3 /  10".
    objToolTip.SetToolTip(C1FGPieces1, (Str(C1FGPieces1.Row) & " / " & Str(C1FGPieces1.Rows.Count - 1)))
  End Sub

  Private Sub C1FGUniques_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGUniques.MouseDown
    ' sender is used late bound, which Option Strict Off allows.
    If e.Button = Windows.Forms.MouseButtons.Right And sender.Row > 0 Then
      vgC1FGPrGrid = sender
      vgTitrePrGrid = Text
      Me.ContextMenuStrip = vgMenuPrGrid
    End If
  End Sub

  Private Sub cmdRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRep.Click
    Dim bRepLu As Boolean = False
    On Error Resume Next
    ' Under On Error Resume Next a failing call leaves bRepLu False, so the folder text stays
    ' unchanged.
    bRepLu = Obj_Res_SYP.RetourneRepertoire(LireChaine(57), Trim(TxtPieces20.Text))
    If bRepLu Then
      TxtPieces20.Text = Obj_Res_SYP.RepertoireLu
    End If

  End Sub
  Private Sub C1FGPrets_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPrets.MouseDown
    If e.Button = Windows.Forms.MouseButtons.Right And sender.Row > 0 Then
      ' Column 2 of the clicked row goes to vgIdElem_Info and column 0 to vgPret_Info before
      ' vgMenuBS is attached.
      vgIdElem_Info = C1FGPrets(C1FGPrets.Row, 2)
      vgPret_Info = C1FGPrets(C1FGPrets.Row, 0)
      vgC1FGPrGrid = C1FGPrets
      vgTitrePrGrid = Text
      Me.ContextMenuStrip = vgMenuBS
    End If
  End Sub

End Class
