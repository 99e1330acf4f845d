Option Strict Off
Option Explicit On
''' <summary>
''' Trades of one third party: every trade of metiers_tiers, ticked when the third party has it
''' in metiers_de. OK saves the ticks and sets RetourValide.
''' </summary>
Friend Class FrmMetiersTiers
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The third party's id as FcStr gives it (quoted, or "null").
	''' </summary>
	Public strTiersF As String

	Private Sub FrmMetiersTiers_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ds As DataSet
		Dim i As Integer
		Dim Item As ListViewItem

		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
		Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)

		Me.Text = LireChaine(345) & " : " & IdTiers()
		LstvMetiers.Columns(0).Text = LireChaine(28)
		LstvMetiers.Columns(1).Text = LireChaine(29)
		RetourValide = False

		OuvrirDataSet("select id_mt,lib_mt from metiers_tiers order by id_mt", ds)
		For i = 0 To ds.Tables(0).Rows.Count - 1
			Item = LstvMetiers.Items.Add(CStr(ds.Tables(0).Rows(i).Item(0)))
			Item.Name = Item.Text
			Item.SubItems.Add(AfficheStr(ds.Tables(0).Rows(i).Item(1)))
			Item.Tag = False
		Next i
		ds.Dispose()

		' Tag keeps the tick as read, so that OK writes only the changes.
		ds = LireDonnees("select id_mt from metiers_de where id_tiers=?", IdTiers())
		For i = 0 To ds.Tables(0).Rows.Count - 1
			If LstvMetiers.Items.ContainsKey(CStr(ds.Tables(0).Rows(i).Item(0))) Then
				LstvMetiers.Items(CStr(ds.Tables(0).Rows(i).Item(0))).Checked = True
				LstvMetiers.Items(CStr(ds.Tables(0).Rows(i).Item(0))).Tag = True
			End If
		Next i
		ds.Dispose()
	End Sub

	''' <summary>
	''' The raw id back from strTiersF.
	''' </summary>
	Private Function IdTiers() As String
		If Len(strTiersF) < 2 Or Microsoft.VisualBasic.Left(strTiersF, 1) <> "'" Then Return ""
		Return Mid(strTiersF, 2, Len(strTiersF) - 2).Replace("''", "'")
	End Function

	Private Sub CmdVA0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		Dim Item As ListViewItem

		vgTransaction = vgConnexion.BeginTransaction
		Try
			For Each Item In LstvMetiers.Items
				If Item.Checked And Not Item.Tag Then
					EcrireDonnees("insert into metiers_de (id_tiers,id_mt) values (?,?)", IdTiers(), Item.Name)
				ElseIf Not Item.Checked And Item.Tag Then
					EcrireDonnees("delete from metiers_de where id_tiers=? and id_mt=?", IdTiers(), Item.Name)
				End If
			Next
			vgTransaction.Commit()
		Catch
			vgTransaction.Rollback()
			Obj_Res_SYP.Message(26, "")
			Exit Sub
		End Try
		RetourValide = True
		Me.Close()
	End Sub

	Private Sub CmdVA1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA1.Click
		RetourValide = False
		Me.Close()
	End Sub
End Class
