Option Strict Off
Option Explicit On
''' <summary>
''' Read-only card of the third party vgIdTiers_Info: its details, trades and contacts.
''' </summary>
Friend Class frmInformationTiers
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Load fills the card from three queries that each take vgIdTiers_Info as their one parameter
	''' through LireDonnees: the details, then the trades, then the contacts. If no row matches, the
	''' detail boxes and check boxes keep their designer values, and the two list views receive
	''' whatever rows their queries return.
	''' </summary>
	Private Sub frmInformationTiers_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ds As DataSet

		Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)

		Me.Text = LireChaine(13) & " " & LireChaine(87) & " : " & vgIdTiers_Info
		TabPage1.Text = LireChaine(196)
		TabPage3.Text = LireChaine(345)
		TabPage5.Text = LireChaine(346)
		LblTiers0.Text = LireChaine(28)
		LblTiers1.Text = LireChaine(88)
		LblTiers2.Text = LireChaine(91)
		LblTiers3.Text = LireChaine(92)
		LblTiers4.Text = LireChaine(93)
		LblTiers5.Text = LireChaine(94)
		LblTiers6.Text = LireChaine(95)
		LblTiers7.Text = LireChaine(96)
		LblTiers8.Text = LireChaine(97)
		LblTiers9.Text = LireChaine(31)
		LblTiers16.Text = LireChaine(103)
		ChkNature0.Text = LireChaine(104)
		ChkNature1.Text = LireChaine(360)
		ChkNature2.Text = LireChaine(51)

		LstvMetiers.Columns(0).Text = LireChaine(28)
		LstvMetiers.Columns(1).Text = LireChaine(29)
		LstvContacts.Columns(0).Text = LireChaine(88)
		LstvContacts.Columns(1).Text = LireChaine(142)
		LstvContacts.Columns(2).Text = LireChaine(734)
		LstvContacts.Columns(3).Text = LireChaine(95)
		LstvContacts.Columns(4).Text = LireChaine(735)
		LstvContacts.Columns(5).Text = LireChaine(96)
		LstvContacts.Columns(6).Text = LireChaine(97)

		' The Item indices below follow this select list, so adding or moving a column shifts
		' every index after it.
		ds = LireDonnees("select id_tiers,nom_tiers,adresse,cp,ville,pays,numtel,numfax,email,comm,id_devise,fourni,presta,transport from tiers where id_tiers=?", vgIdTiers_Info)
		If ds.Tables(0).Rows.Count > 0 Then
			With ds.Tables(0).Rows(0)
				' Item(0) skips AfficheStr because a row exists only when id_tiers equals the
				' parameter, so the field is not null.
				TxtTiers0.Text = .Item(0)
				TxtTiers1.Text = AfficheStr(.Item(1))
				TxtTiers2.Text = AfficheStr(.Item(2))
				TxtTiers3.Text = AfficheStr(.Item(3))
				TxtTiers4.Text = AfficheStr(.Item(4))
				TxtTiers5.Text = AfficheStr(.Item(5))
				TxtTiers6.Text = AfficheStr(.Item(6))
				TxtTiers7.Text = AfficheStr(.Item(7))
				TxtTiers8.Text = AfficheStr(.Item(8))
				TxtTiers9.Text = AfficheStr(.Item(9))
				' The box numbered 16 takes column 10 (id_devise). Box numbers and column indices
				' only line up from 0 to 9.
				TxtTiers16.Text = AfficheStr(.Item(10))
				' Supplier, service provider and carrier flags, 1 when set, as on the third-party screen.
				ChkNature0.Checked = (.Item(11) = 1)
				ChkNature1.Checked = (.Item(12) = 1)
				ChkNature2.Checked = (.Item(13) = 1)
			End With
		End If
		' The same ds variable is reused for each query, so each DataSet is disposed before the
		' next one replaces it.
		ds.Dispose()

		ds = LireDonnees("select metiers_de.id_mt,lib_mt from metiers_de,metiers_tiers where metiers_de.id_mt=metiers_tiers.id_mt and metiers_de.id_tiers=? order by metiers_de.id_mt", vgIdTiers_Info)
		' The count 2 and the indices {0, 1} match the two selected columns (id_mt, lib_mt) and
		' the two list view columns titled above.
		RemplirLstV(LstvMetiers, ds, 2, New Short() {0, 1}, New Char() {"T"c, "T"c})
		ds.Dispose()

		ds = LireDonnees("select nom_ct,prenom_ct,fonction_ct,numtel,numport,numfax,email from contacts where id_tiers=? order by nom_ct", vgIdTiers_Info)
		' The seven selected columns map one for one to the seven LstvContacts columns, in the
		' same order as the select list.
		RemplirLstV(LstvContacts, ds, 7, New Short() {0, 1, 2, 3, 4, 5, 6}, New Char() {"T"c, "T"c, "T"c, "T"c, "T"c, "T"c, "T"c})
		ds.Dispose()
	End Sub

	Private Sub CmdVA0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		' Closing, rather than hiding, ends this card each time it is shown.
		Me.Close()
	End Sub
End Class
