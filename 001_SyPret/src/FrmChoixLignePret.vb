''' <summary>
''' Shows a grid of loan lines for the user to pick one. On load it captions the columns and fills
''' the grid from objDataset. The first button copies the chosen row's cells 0, 1, 2, 6 and 7 into
''' shared variables and sets RetourValide to True. The second button only sets RetourValide to
''' False. Callers must set objDataset before showing the form and read RetourValide after it
''' closes.
''' </summary>
Friend Class FrmChoixLignePret
    Inherits System.Windows.Forms.Form

    Public objDataset As DataSet

    Private Sub FrmChoixLignePret_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Init Boutons
        Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)

        'Init labels et textboxes
        Me.Text = LireChaine(241) & LireChaine(40)
        C1FGRech.Cols(0).Caption = LireChaine(427)
        C1FGRech.Cols(1).Caption = LireChaine(40)
        C1FGRech.Cols(2).Caption = LireChaine(320) 'Ligne
        C1FGRech.Cols(3).Caption = LireChaine(128) 'Désignation
        C1FGRech.Cols(4).Caption = LireChaine(177) 'PU HT
        C1FGRech.Cols(5).Caption = LireChaine(388) 'Qte
        ' Columns 6 and 7 stay hidden, yet CmdVA0_Click still reads their values.
        C1FGRech.Cols(6).Visible = False
        C1FGRech.Cols(7).Visible = False

        'structure des colonnes et init 
        Init_C1FG(C1FGRech, 2)

        'Remplissage
        RemplirC1FG_DS(C1FGRech, objDataset, 1, 0, 8, New Short() {0, 1, 2, 18, 8, 24, 4, 5}, New Char() {"T"c, "T"c, "T"c, "D"c, "N"c, "N"c, "T"c, "T"c}, True)

    End Sub

    Private Sub CmdVA0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
        ' Row 0 is excluded, so if no data row is selected nothing is copied and RetourValide
        ' becomes False.
        If Me.C1FGRech.Row > 0 Then
            vgIdElem = CStr(Me.C1FGRech.Item(Me.C1FGRech.Row, 0))
            vgNumPretChoisi = CStr(Me.C1FGRech.Item(Me.C1FGRech.Row, 1))
            vgNLPret = CType(Me.C1FGRech.Item(Me.C1FGRech.Row, 2), Short)
            vgIdMagasin = CStr(Me.C1FGRech.Item(Me.C1FGRech.Row, 6))
            vgIdAdresse = CStr(Me.C1FGRech.Item(Me.C1FGRech.Row, 7))
            RetourValide = True
        Else
            RetourValide = False
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel leaves the shared variables untouched.
    ''' </summary>
    Private Sub CmdVA1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA1.Click
        RetourValide = False
        Me.Close()
    End Sub
End Class
