' Shows the lignes_prets rows for the current vgNumPret and vgIdElem in a grid and lets the user
' change each row's percentage and cost. On load, the grid is filled from the database. The edit
' button, or a double-click, opens FrmLigneFacture filled from the selected row and writes columns
' 4 and 5 back to the grid and the database. The other toolbar button totals the saved rows into
' prets.mtfacture and closes the form. Both globals must be set before the form opens, since every
' query filters on them.
Option Strict Off
Option Explicit On
Friend Class FrmFactLignes
	Inherits System.Windows.Forms.Form
	
	Private Sub FrmFactLignes_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim rstLocPrets As DataSet
		Dim NumLig As Integer
		
		Obj_Res_SYP.InitToolStrip(TlbLignes, 2, New Short(){0, 2}, New Short(){74, 27}, New Short(){467, 22})
		Obj_Res_SYP.InitToolStrip(TlbFonctions, 1, New Short(){0}, New Short(){39}, New Short(){562})
		
		Me.Text = LireChaine(913)
		C1FGLignes.Cols(0).Caption = LireChaine(320)
		C1FGLignes.Cols(1).Caption = strTabVocab(11)
		C1FGLignes.Cols(2).Caption = strTabVocab(12)
		C1FGLignes.Cols(3).Caption = LireChaine(204)
		C1FGLignes.Cols(4).Caption = LireChaine(912)
		C1FGLignes.Cols(5).Caption = LireChaine(685)
		Init_C1FG(C1FGLignes, 2)
		
		' Only the fixed header row at index 0 is kept, so data rows start at 1, which is why the
		' handlers test Row > 0.
		C1FGLignes.Rows.Count = 1
        ' The selected columns follow the grid's column order 0 to 5, so each field lands in its
        ' matching cell.
        OuvrirDataSet("select nl_pr,id_piece,numserie,qs_pr,pctrempret,cout from lignes_prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " order by nl_pr", rstLocPrets)
		
		For NumLig = 0 To rstLocPrets.Tables(0).Rows.Count - 1
			' The tab-separated string fills the cells left to right: qs_pr and pctrempret are
			' formatted with AfficheNum(4, ...) and cost with AfficheNum(7, ...).
			C1FGLignes.AddItem(rstLocPrets.Tables(0).Rows(NumLig).Item(0) & vbTab & rstLocPrets.Tables(0).Rows(NumLig).Item(1) & vbTab & rstLocPrets.Tables(0).Rows(NumLig).Item(2) & vbTab & AfficheNum(4, rstLocPrets.Tables(0).Rows(NumLig).Item(3)) & vbTab & AfficheNum(4, rstLocPrets.Tables(0).Rows(NumLig).Item(4)) & vbTab & AfficheNum(7, rstLocPrets.Tables(0).Rows(NumLig).Item(5)))
		Next NumLig
		rstLocPrets.Dispose()
		
        C1FGLignes.AutoSizeCols()
    End Sub
	
	Private Sub TlbFonctions_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbFonctions_Button1.Click
		' Row 0 is the header, so no data row is selected there and the else branch beeps.
		If C1FGLignes.Row > 0 Then
			vgIdPiece = C1FGLignes.Item(C1FGLignes.Row, 1)
			Dim FrmUneLigne As New FrmLigneFacture
			FrmUneLigne.Prechargement()
			FrmUneLigne.TxtPieces0.Text = C1FGLignes.Item(C1FGLignes.Row, 0)
			FrmUneLigne.TxtPieces1.Text = C1FGLignes.Item(C1FGLignes.Row, 1)
			FrmUneLigne.TxtPieces2.Text = C1FGLignes.Item(C1FGLignes.Row, 2)
			FrmUneLigne.TxtPieces3.Text = C1FGLignes.Item(C1FGLignes.Row, 3)
			FrmUneLigne.TxtPieces4.Text = C1FGLignes.Item(C1FGLignes.Row, 4)
			FrmUneLigne.TxtPieces5.Text = C1FGLignes.Item(C1FGLignes.Row, 5)
			FrmUneLigne.ShowDialog()
			' Only columns 4 and 5 are copied back; the other fields of the dialog are ignored.
			If RetourValide Then
				C1FGLignes.Item(C1FGLignes.Row, 4) = FrmUneLigne.TxtPieces4.Text
				C1FGLignes.Item(C1FGLignes.Row, 5) = FrmUneLigne.TxtPieces5.Text
				Try
					' The grid cells are changed before this update runs, so if it fails they
					' still show the new values and message 593 is shown.
					ExecuteSQL("update lignes_prets set pctrempret=" & FcNum(C1FGLignes.Item(C1FGLignes.Row, 4)) & ",cout=" & FcNum(C1FGLignes.Item(C1FGLignes.Row, 5)) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem) & " and nl_pr=" & FcNum(C1FGLignes.Item(C1FGLignes.Row, 0)))
				Catch ex As Exception
					Obj_Res_SYP.Message(593, "")
				End Try
			End If
			FrmUneLigne.Dispose()
        Else
            Beep()
        End If
    End Sub
	
	Private Sub TlbLignes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbLignes_Button1.Click
		Dim rstLocPrets As DataSet
		Dim NumLig As Integer
		Dim CoutTotFact As Single
		
		' The total is read from the database, not the grid, so it uses the saved values.
		OuvrirDataSet("select pctrempret,cout,qs_pr from lignes_prets where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem), rstLocPrets)
        Try
            CoutTotFact = 0
            For NumLig = 0 To rstLocPrets.Tables(0).Rows.Count - 1
                ' Lines with no percentage, no cost or no quantity add nothing to the total.
                If Not IsDBNull(rstLocPrets.Tables(0).Rows(NumLig).Item(0)) And Not IsDBNull(rstLocPrets.Tables(0).Rows(NumLig).Item(1)) And Not IsDBNull(rstLocPrets.Tables(0).Rows(NumLig).Item(2)) Then
                    ' Each row adds percentage × cost × quantity with no scaling: for example, 10,
                    ' 25 and 2 add 500.
                    CoutTotFact = CoutTotFact + rstLocPrets.Tables(0).Rows(NumLig).Item(0) * rstLocPrets.Tables(0).Rows(NumLig).Item(1) * rstLocPrets.Tables(0).Rows(NumLig).Item(2)
                End If
            Next NumLig
            ' Any error in the loop or in this update shows message 285, and the form still
            ' closes.
            ExecuteSQL("update prets set mtfacture=" & FcNum(CoutTotFact) & " where num_pr=" & FcStr(vgNumPret) & " and id_elem=" & FcStr(vgIdElem))
        Catch ex As Exception
            Obj_Res_SYP.Message(285, "")
        End Try
        rstLocPrets.Dispose()
        Me.Close()
    End Sub
	
    Private Sub C1FGLignes_DoubleClick(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles C1FGLignes.DoubleClick
        ' A double-click takes the same path as the edit button.
        _TlbFonctions_Button1.PerformClick()
    End Sub

    Private Sub C1FGLignes_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGLignes.MouseDown

        ' Nothing here clears the menu, so vgMenuPiece stays assigned to the form after a
        ' right-click on a data row.
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGLignes.Row > 0 Then
            vgIdPiece_Info = C1FGLignes.Item(C1FGLignes.Row, 1)
            Me.ContextMenuStrip = vgMenuPiece
        End If
    End Sub
End Class
