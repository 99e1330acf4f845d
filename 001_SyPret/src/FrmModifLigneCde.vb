' Dialog that edits an order line's quantity, price and discount, reading the current values from
' the open line form vgFrmLigneLivr and writing confirmed values back to it. The OK handler
' validates the input and stores before and after price and discount in fields. When some quantity
' is already delivered and the price or discount changed, it calls RetourLigne to reverse and
' repost the stock movement at the new price before MajLigne updates the line. MajLigne reports
' its outcome through blnMajOk, which decides whether the values are copied back and the dialog
' closes. RetourLigne and MajLigne each run their own transaction on the shared connection.
Option Strict Off
Option Explicit On

Friend Class FrmModifLigneCde
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Before values come from the line form and after values from this dialog; RetourLigne and
    ''' MajLigne read these fields, so they must be set before either is called.
    ''' </summary>
    Private sngPrixAvant As Single
    Private sngRemiseAvant As Single
    Private sngPrixApres As Single
    Private sngRemiseApres As Single
    ''' <summary>
    ''' Set only by MajLigne; the OK handler reads it after the update to decide whether to copy
    ''' values back and close.
    ''' </summary>
    Private blnMajOk As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
        ' And does not short-circuit, so all three boxes are always tested.
        If TesterNumerique_TxtBox(TxtPieces0) And TesterNumerique_TxtBox(TxtPieces1) And TesterNumerique_TxtBox(TxtPieces2) Then
            If CSng(TxtPieces0.Text) < 0 Or CSng(TxtPieces2.Text) < 0 Then
                Beep()
                Obj_Res_SYP.Message(26, "")
                Exit Sub
            End If
            ' Text is converted implicitly to Single because Option Strict is off.
            sngPrixAvant = vgFrmLigneLivr.TxtPieces18.Text
            sngRemiseAvant = vgFrmLigneLivr.TxtPieces19.Text
            sngPrixApres = CSng(TxtPieces1.Text)
            sngRemiseApres = CSng(TxtPieces2.Text)
            ' TxtPieces5 is the delivered quantity that RetourLigne reverses; if RetourLigne
            ' fails, the handler exits before MajLigne and the dialog stays open.
            If CSng(vgFrmLigneLivr.TxtPieces5.Text) > 0 Then
                If sngPrixAvant <> sngPrixApres Or sngRemiseAvant <> sngRemiseApres Then
                    If RetourLigne() Then
                        MajLigne()
                    Else
                        Exit Sub
                    End If
                Else
                    MajLigne()
                End If
            Else
                MajLigne()
            End If
            If Not blnMajOk Then Exit Sub
            vgFrmLigneLivr.TxtPieces2.Text = TxtPieces0.Text
            vgFrmLigneLivr.TxtPieces18.Text = TxtPieces1.Text
            vgFrmLigneLivr.TxtPieces19.Text = TxtPieces2.Text
        Else
            Beep()
            Obj_Res_SYP.Message(26, "")
            Exit Sub
        End If
        Close()
    End Sub


    ''' <summary>
    ''' Invariant culture keeps a dot decimal separator in the SQL text whatever the user's locale.
    ''' </summary>
    Private Function IdLigne() As String
        Return CDec(vgFrmLigneLivr.TxtPieces0.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Example of the reversal with price 10, discount 20, conversion 2, vgValChange 1 and 3
    ''' delivered: sngQte1 = -6, unit price 10*0.8/2 = 4; with stock 10 at price 5, sngQte2 = 4 and
    ''' sngPrix2 = (50-24)/4 = 6.5.
    ''' </summary>
    Private Function RetourLigne() As Boolean
        Dim rstLocPiece As DataSet
        Dim sngQteLivree As Single
        Dim sngConv As Single
        Dim sngQte1 As Single
        Dim sngPrix1 As Single
        Dim sngQte2 As Single
        Dim sngPrix2 As Single
        Dim strIdInterv As String

        sngQteLivree = vgFrmLigneLivr.TxtPieces5.Text
        sngConv = vgFrmLigneLivr.TxtPieces4.Text
        sngQte1 = -1 * sngConv * sngQteLivree
        sngPrix1 = sngPrixAvant * (1 - sngRemiseAvant / 100) * vgValChange / sngConv
        OuvrirDataSet("select qte_stock,prix,idinterv from pieces where id_piece=" & FcStr(vgIdPiece), rstLocPiece)
        strIdInterv = FcStr(rstLocPiece.Tables(0).Rows(0).Item(2))
        sngQte2 = rstLocPiece.Tables(0).Rows(0).Item(0) + sngQte1
        ' Negative stock takes the movement price, and zero remaining stock keeps the current
        ' price, which avoids dividing by zero.
        If rstLocPiece.Tables(0).Rows(0).Item(0) < 0 Then
            sngPrix2 = sngPrix1
        Else
            If sngQte2 = 0 Then
                sngPrix2 = rstLocPiece.Tables(0).Rows(0).Item(1)
            Else
                sngPrix2 = (rstLocPiece.Tables(0).Rows(0).Item(0) * rstLocPiece.Tables(0).Rows(0).Item(1) + sngQte1 * sngPrix1) / sngQte2
            End If
        End If
        rstLocPiece.Dispose()
        ' The reversal and the repost share one transaction. If the repost fails, both are
        ' rolled back and False is returned.
        vgTransaction = vgConnexion.BeginTransaction
        Try
            'insertion mvt piece
            ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(LireChaine(547) & " " & vgIdCde) &
                        "," & FcDate(2, Now) & "," & FcNum(sngQte1) & "," & FcNum(sngQte2) & "," & FcNum(sngPrix1) & ",null," &
                        FcStr(vgIdCde) & "," & IdLigne() & "," & FcStr(vgFrmLigneLivr.TxtMag0.Text) & "," &
                        FcStr(vgFrmLigneLivr.TxtMag1.Text) & "," & strIdInterv & ",null,null,null,4,null,null,null,null,null,null," &
                        FcStr(vgId_Util) & ")")
        Catch
            vgTransaction.Rollback()
            Return False
        End Try
        ' Reposts the same quantity at the new price and discount; continuing the example with new
        ' price 12: unit price 4.8, average (4*6.5+6*4.8)/10 = 5.48, stock back to 10.
        sngQte1 = sngConv * sngQteLivree
        sngPrix1 = sngPrixApres * (1 - sngRemiseApres / 100) * vgValChange / sngConv
        If sngQte2 < 0 Then
            sngPrix2 = sngPrix1
        Else
            sngPrix2 = (sngQte2 * sngPrix2 + sngQte1 * sngPrix1) / (sngQte2 + sngQte1)
        End If
        sngQte2 = sngQte2 + sngQte1
        Try
            'insertion mvt_pieces
            ExecuteSQL("insert into mvts_pieces values(" & FcStr(vgIdPiece) & "," & FcStr(LireChaine(509) & " " & vgIdCde) &
                        "," & FcDate(2, Now) & "," & FcNum(sngQte1) & "," & FcNum(sngQte2) & "," & FcNum(sngPrix1) & ",null," &
                        FcStr(vgIdCde) & "," & IdLigne() & "," & FcStr(vgFrmLigneLivr.TxtMag0.Text) & "," &
                        FcStr(vgFrmLigneLivr.TxtMag1.Text) & "," & strIdInterv & ",null,null,null,1,null,null,null,null,null,null," &
                        FcStr(vgId_Util) & ")")
            'mise à jour pieces
            ExecuteSQL("update pieces set prix=" & FcNum(sngPrix2) & " where id_piece=" & FcStr(vgIdPiece))
            vgTransaction.Commit()
            RetourLigne = True
            ' Flag read elsewhere to trigger a recalculation of part entries.
            vgBoolCalcEcrPiece = True
        Catch
            vgTransaction.Rollback()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Example: ordered 10, delivered 4, new quantity 7, conversion 2; remaining goes from 6 to 3,
    ''' so qt_cde changes by (3-6)*2 = -6.
    ''' </summary>
    Private Sub MajLigne()
        Dim rstLocLigne As DataSet
        Dim sngQte As Single
        Dim sngDQte As Single
        Dim sngQteNew As Single

        OuvrirDataSet("select vol_cde,vconv_u,qt_livr from lignes where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & IdLigne(), rstLocLigne)
        sngQte = rstLocLigne.Tables(0).Rows(0).Item(0) - rstLocLigne.Tables(0).Rows(0).Item(2)
        ' Over-delivered lines count as nothing left to deliver.
        If sngQte < 0 Then sngQte = 0
        sngQteNew = CSng(TxtPieces0.Text) - rstLocLigne.Tables(0).Rows(0).Item(2)
        If sngQteNew < 0 Then sngQteNew = 0
        sngDQte = (sngQteNew - sngQte) * rstLocLigne.Tables(0).Rows(0).Item(1)
        rstLocLigne.Dispose()
        vgTransaction = vgConnexion.BeginTransaction
        Try
            ' mt_prev is quantity times price net of the percentage discount.
            ExecuteSQL("update lignes set vol_cde=" & FcNum(TxtPieces0.Text) & ",prix=" & FcNum(sngPrixApres) & _
                        ",v_remise=" & FcNum(sngRemiseApres) & ",qt_alivrer=" & FcNum(sngQteNew) & ",mt_prev=" & FcNum(TxtPieces0.Text * sngPrixApres * (1 - sngRemiseApres / 100)) & " where n_cde=" & FcStr(vgIdCde) & " and id_ligne=" & IdLigne())
            ExecuteSQL("update pieces set qt_cde=qt_cde+" & FcNum(sngDQte) & " where id_piece=" & FcStr(vgIdPiece))
            ' The catalogue price for this part and the supplier vgIdTiers is also set to the new
            ' price and discount.
            ExecuteSQL("update catalogues set prix_cat=" & FcNum(sngPrixApres) & _
                       ",v_remise=" & FcNum(sngRemiseApres) & " where id_piece = " & FcStr(vgIdPiece) & " and id_tiers = " & FcStr(vgIdTiers))
            vgTransaction.Commit()
            vgBoolCalcEcrPiece = True
            blnMajOk = True
        Catch
            ' All three updates are undone together, and blnMajOk stays False so the handler
            ' leaves the dialog open.
            vgTransaction.Rollback()
            blnMajOk = False
            Obj_Res_SYP.Message(26, "")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Title, buttons and labels come from resource strings.
    ''' </summary>
    Private Sub FrmModifLigneCde_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Text = LireChaine(477)
        Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
        LblPieces0.Text = LireChaine(325)
        LblPieces1.Text = LireChaine(114)
        LblPieces2.Text = LireChaine(101)
    End Sub


    ''' <summary>
    ''' Closes without saving anything.
    ''' </summary>
    Private Sub CmdVA1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
        Me.Close()
    End Sub
End Class
