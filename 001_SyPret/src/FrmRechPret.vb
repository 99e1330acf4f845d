' Searches loans in the prets table for a chosen equipment scope and hands the picked loan back to
' the caller through shared variables. On load, the scope is the single element in vgIdElem or,
' when it is empty, every equipment. CmdFiltre lets the user pick a new scope through
' vgFrmRechDesti. LecturePrets builds its SQL filter from TypeSelEquip and the vgId globals rather
' than from the text box. Validating a row sets vgIdElem, vgNumPretChoisi and RetourValide;
' cancelling clears RetourValide.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ObjNet_API_SyPret

Friend Class FrmRechPret
	Inherits System.Windows.Forms.Form
	
	Private Sub CmdFiltre_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFiltre.Click
		
		'Sélection des familles d'équipements
		SelGrEquip = 3
		' Mode 3 and this flag are read by the shared selection dialog, which reports back through
		' RetourValide, TypeSelEquip and the vgId globals.
		vgInutilisableOK = False
		vgFrmRechDesti.ShowDialog()
		If RetourValide Then
			' The text box only displays the chosen id; LecturePrets reads the globals themselves.
			Select Case TypeSelEquip
				Case 0 ' un seul équipement
					TxtFiltre.Text = vgIdElem
				Case 1 ' un équipement accompagné de tous ses éléments fils
					TxtFiltre.Text = vgIdElem
				Case 2 ' un groupe d'équipements
					TxtFiltre.Text = vgIdGroupeEquip
				Case 3 ' une famille d'équipements
					TxtFiltre.Text = vgIdFamilleEquip
				Case 4 ' Tous
					TxtFiltre.Text = "*"
			End Select
			LecturePrets()
		End If
		
	End Sub

    Private Sub FrmRechPret_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Init boutons pour disposition auto
        Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)

        Text = LireChaine(241) & LireChaine(40)

        'Attribution des entêtes des colonnes
        C1FGRech.Cols(0).Caption = LireChaine(427) ' id_elem
        C1FGRech.Cols(1).Caption = LireChaine(40) ' num_pr
        C1FGRech.Cols(2).Caption = LireChaine(79) ' n_ext
        C1FGRech.Cols(3).Caption = LireChaine(314) ' objet
        C1FGRech.Cols(4).Caption = LireChaine(433) ' date prêt
        C1FGRech.Cols(5).Caption = LireChaine(183) ' priorité
        Init_C1FG(C1FGRech, 1)

        ' Recuperation du materiel passé lors de l'ouverture de la fiche
        If vgIdElem <> "" Then
            ' Opened from an equipment record: restrict the search to that element alone.
            TypeSelEquip = 0
            TxtFiltre.Text = vgIdElem
            LecturePrets()
        Else '    enregistrement vierge : affichage vierge
            TypeSelEquip = 4
            TxtFiltre.Text = "*"
            LecturePrets()
        End If
	End Sub
    Private Sub LecturePrets()
        Dim Rs As DataSet
        Dim where As String

        ' With "*" the clause becomes "where  etat<>3"; otherwise, for mode 0, it becomes "where
        ' id_elem = ... and  etat<>3".
        If TxtFiltre.Text = "*" Then
            where = "where "
        Else

            where = ""

            Select Case TypeSelEquip
                Case 0 'un seul équipement
                    where = "where id_elem = " & FcStr(vgIdElem)
                Case 1 'un équipement accompagné de tous ses éléments fils
                    ' Matches the element itself and any element that has it in one of pn1 to pn6.
                    where = "where id_elem in (select id_elem from elements where pn1=" & FcStr(vgIdElem) & " or pn2=" & FcStr(vgIdElem) & " or pn3=" & FcStr(vgIdElem) & " or pn4=" & FcStr(vgIdElem) & " or pn5=" & FcStr(vgIdElem) & " or pn6=" & FcStr(vgIdElem) & " or id_elem=" & FcStr(vgIdElem) & ")"
                Case 2 ' un groupe d'équipements
                    where = "where id_elem in (select id_elem from elements where id_grpfam=" & FcStr(vgIdGroupeEquip) & ")"
                Case 3 ' une famille d'équipements 
                    ' The family is searched inside the group held in vgIdGroupeEquip, so both
                    ' globals must be set.
                    where = "where id_elem in (select id_elem from elements where id_grpfam=" & FcStr(vgIdGroupeEquip) & " and id_felem=" & FcStr(vgIdFamilleEquip) & ")"
            End Select

            where = where & " and "

        End If

        ' Loans whose etat is 3 are excluded in every mode.
        where = where & " etat<>3 "

        OuvrirDataSet("select id_elem,num_pr,n_ext_bs,objet,dcrea_bs,priorite from prets " & where & " order by id_elem,num_pr", Rs)
        RemplirC1FG_DS(C1FGRech, Rs, 1, 0, 6, New Short() {0, 1, 2, 3, 4, 5}, New Char() {"T"c, "T"c, "T"c, "T"c, "D"c, "T"c}, True)

        Rs.Dispose()

    End Sub

    Private Sub CmdVA0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA0.Click
        ' Row 0 counts as no selection, so the caller receives RetourValide False and the globals
        ' keep their previous values.
        If C1FGRech.Row > 0 Then
            vgIdElem = CStr(C1FGRech.Item(C1FGRech.Row, 0))
            vgNumPretChoisi = CStr(C1FGRech.Item(C1FGRech.Row, 1))
            RetourValide = True
        Else
            RetourValide = False
        End If
        Me.Close()
    End Sub

    Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
        RetourValide = False
        Me.Close()
    End Sub

End Class
