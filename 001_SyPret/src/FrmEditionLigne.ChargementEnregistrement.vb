' Drives one multi-purpose edit dialog whose mode comes from the global vgTypeChoixG.
' PreChargement does all the setup: it labels the fields from localized strings, fills the lookup
' combos and shows the single frame that matches the mode. CmdVa0_Click then checks and normalizes
' that frame's fields for the same mode, sets the global RetourValide and closes with
' DialogResult.OK, while CmdVA1_Click closes with Cancel. The other handlers feed fields from
' database lookups or from modal child dialogs, whose answers arrive through globals such as
' vgIdElem, vgIdMagasin and vgDernValCrea. Results also leave through globals such as strPret and
' strInterv, and through the controls, which stay readable after ShowDialog returns.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class FrmEditionLigne
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents lblPU4 As System.Windows.Forms.Label
	Public WithEvents cmdDateP As System.Windows.Forms.Button
	Public WithEvents TxtPU6 As System.Windows.Forms.TextBox
	Public WithEvents lblPU6 As System.Windows.Forms.Label
	Public WithEvents TxtPU5 As System.Windows.Forms.TextBox
	Public WithEvents lblPU5 As System.Windows.Forms.Label
	Public WithEvents TxtPU10 As System.Windows.Forms.TextBox
    Public WithEvents lblPU14 As System.Windows.Forms.Label
#End Region 

    	''' <summary>
    	''' Until this runs, the fields have no captions and the combos are empty. Each mode fills
    	''' only the controls of its own frame and makes only that frame visible, so the validation
    	''' cases in CmdVa0_Click must keep the same mode numbers as the cases here.
    	''' </summary>
    	Public Sub PreChargement()

        Select Case vgTypeChoixG

            Case 1 'EDITION D'ÉTAT DES PRÊTS INDIVIDUELS

                Me.Text = LireChaine(562) 'Edition d'états

                Me.LblRetour1.Text = strTabVocab(11)
                Me.LblRetour2.Text = LireChaine(30) 'Désig
                Me.LblRetour3.Text = LireChaine(230) 'Nomencl
                Me.LblRetour4.Text = LireChaine(204) 'CodeBarre
                Me.LblRetour5.Text = LireChaine(670) 'Réf Fab
                Me.LblRetour6.Text = LireChaine(40) 'Num Prêt
                Me.LblRetour7.Text = LireChaine(427) 'N° Elem
                Me.LblRetour8.Text = strTabVocab(2)
                Me.LblRetour9.Text = strTabVocab(3)
                Me.LblRetour10.Text = LireChaine(394) 'Traite

                ' Lists only loans whose etat is not 3 and that have at least one lignes_prets row
                ' with etat 0 or 1 for the current piece vgIdPiece.
                RemplirC1Combo(Me.C1CboRetour, LireChaine(40), "prets", 3, LireChaine(40) & ";" & LireChaine(427) & ";" & LireChaine(314), "num_pr,id_elem,objet", "where etat <> 3 and num_pr in (select num_pr from lignes_prets where etat <=1 and id_piece=" & FcStr(vgIdPiece) & ")", "num_pr", True)
                RemplirCbo("etats", "id_etat", "", Me.CboEtats, True)
                ' Index 0 is the first entry. The SelectedIndexChanged handlers below act only on
                ' index 1, so setting 0 here opens no dialog.
                Me.CboEtats.SelectedIndex = 0

                Me.FraEdition1.Visible = True

            Case 2 'EDITION D'ÉTATS DES TÂCHES

                Me.Text = LireChaine(562) 'Edition d'états

                Me.lblTaches6.Text = strTabVocab(11)
                Me.lblTaches7.Text = LireChaine(230) 'Nomencl
                Me.lblTaches8.Text = LireChaine(204) 'CodeBarre
                Me.lblTaches9.Text = LireChaine(40) 'Numéro de prêt
                Me.lblTaches13.Text = strTabVocab(2)
                Me.lblTaches14.Text = strTabVocab(3)
                Me.lblTaches15.Text = LireChaine(498) 'Type de travail
                Me.lblTaches16.Text = LireChaine(427) 'N° Elem
                Me.LblPieces4.Text = LireChaine(314) 'Type de pièce
                Me.LblPieces7.Text = LireChaine(128) 'Famille
                Me.LblPieces6.Text = LireChaine(30) 'Désignation

                ' The piece filter of mode 1 is not applied here, so every loan whose etat is not
                ' 3 is offered. The requester list keeps only intervenants with present=1.
                RemplirC1Combo(Me.C1Cbo_Prets, LireChaine(40), "prets", 3, LireChaine(40) & ";" & LireChaine(427) & ";" & LireChaine(314), "num_pr,id_elem,objet", "where etat <> 3", "num_pr", True)
                RemplirC1Combo(Me.C1Cbo_Dem, LireChaine(313), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "where present=1", "idinterv", True)

                Me.FraEdition13.Visible = True

            Case 5, 14  '(14 ACTES DE DEPENSES)ÉDITION D'ÉTATS DE ACHATS
                Me.Text = LireChaine(341) 'Edition d'états de ACHATS

                ' Mode 5 labels the first field as an order number; mode 14 uses the shared
                ' vocabulary reference instead.
                If vgTypeChoixG = 5 Then
                    Me.lblTaches18.Text = LireChaine(104) 'N° Commande  
                Else
                    Me.lblTaches18.Text = strTabVocab(11)
                    ' "Référence"
                End If

                Me.lblTaches19.Text = LireChaine(114) 'Quantité
                Me.lblTaches20.Text = LireChaine(101) 'PU
                Me.lblTaches21.Text = LireChaine(103) 'Frais de ports
                Me.lblTaches22.Text = LireChaine(321) 'Total Commandé
                Me.lblTaches23.Text = LireChaine(300) 'Total Facturé
                Me.lblTaches24.Text = LireChaine(123) 'Date cdes
                Me.lblTaches25.Text = LireChaine(338) 'Date Rcptn
                Me.lblTaches26.Text = LireChaine(102) 'Date Fac
                Me.lblTaches27.Text = LireChaine(31) 'N° Fac

                ' The handlers for these two combos treat index 1 as a request to create a new
                ' value and treat indexes above 1 as table rows.
                RemplirCbo("devises", "id_devise", "", Me.CboFK2, True)
                RemplirCbo("u_stocks", "id_unit", "", Me.CboFK3, True)

                Me.FraEdition4.Visible = True
                TxtTaches16.Select()

            Case 7 'ÉDITION D'ÉTAT DE TABLE DES ÉQUIPEMENTS

                Me.Text = LireChaine(608) 'Edition état T. Équipements

                Me.lblPU0.Text = strTabVocab(12)
                Me.lblPU1.Text = strTabVocab(13)
                Me.lblPU2.Text = strTabVocab(2)
                Me.lblPU3.Text = strTabVocab(3)
                Me.lblPU4.Text = LireChaine(681) 'N° Commande  
                Me.lblPU5.Text = LireChaine(114) 'Quantité
                Me.lblPU6.Text = LireChaine(685) 'Prix unitaire
                Me.lblPU7.Text = LireChaine(33) 'Date de fabrication
                Me.lblPU8.Text = LireChaine(511) 'Référent fabricant 
                Me.lblPU9.Text = LireChaine(876) 'Récept commande
                Me.lblPU10.Text = LireChaine(877) 'Locaux réception
                Me.lblPU11.Text = LireChaine(172) 'Dte chgt état
                Me.lblPU12.Text = LireChaine(880) 'Dte mise serv
                Me.lblPU13.Text = LireChaine(31) 'N° facture
                Me.lblPU14.Text = LireChaine(14) 'Provenance
                Me.chkVerif.Text = LireChaine(878) 'Vérif. récept.
                Me.chkLoc.Text = LireChaine(12) 'Début périod.

                ' CboFK0 and CboFreq are then set to index 0, which raises SelectedIndexChanged,
                ' but both handlers do nothing unless the index is 1.
                RemplirCbo("etats", "id_etat", "", Me.CboFK0, True)
                RemplirCbo("frequences", "id_freq", "", Me.CboFreq, True)

                Me.CboFK0.SelectedIndex = 0
                Me.CboFreq.SelectedIndex = 0

                RemplirC1Combo(Me.C1Cbo_Tiers, LireChaine(360), "tiers", 2, LireChaine(28) & ";" & LireChaine(88), "id_tiers,nom_tiers", "where presta=1", "id_tiers", True, False, True, False)
                ' Setting Text to the "select" prompt after the fill leaves no row shown as
                ' chosen.
                Me.C1Cbo_Tiers.Text = LireChaine(109) 'Sélect.
                RemplirC1Combo(Me.C1Cbo_Referent, LireChaine(511), "intervenants", 3, LireChaine(28) & ";" & LireChaine(88) & ";" & LireChaine(142), "idinterv,nominterv,printerv", "where present=1", "idinterv", True, False, True, False)
                Me.C1Cbo_Referent.Text = LireChaine(109) 'Sélect.

                Me.FraEdition3.Visible = True
                Me.TxtPU0.Select()

                'initialisation pour l'exécution de testnumserie
                iGestionNS = 0

            Case 3, 9 '(9 DES BUDGETS)'ÉDITION D'ÉTATS DES DEMANDES DE PIECES

                Me.Text = LireChaine(562) 'Edition d'états

                Me.lblTaches33.Text = strTabVocab(11)
                Me.lblTaches32.Text = LireChaine(121) 'Moyens
                Me.lblTaches31.Text = LireChaine(29) 'Fournitures
                Me.lblTaches34.Text = LireChaine(558) 'Total commandé
                Me.lblTaches35.Text = strTabVocab(2)
                Me.lblTaches36.Text = strTabVocab(3)
                Me.lblTaches37.Text = LireChaine(35) 'Montant Budget alloué
                Me.lblTaches38.Text = LireChaine(122) 'Budget GTE base

                ' Mode 3 enables these seven boxes; mode 9 leaves them in whatever enabled state
                ' the designer gave them.
                If vgTypeChoixG = 3 Then
                    Me.TxtTaches26.Enabled = True
                    Me.TxtTaches27.Enabled = True
                    Me.TxtTaches28.Enabled = True
                    Me.TxtTaches30.Enabled = True
                    Me.TxtTaches31.Enabled = True
                    Me.TxtTaches32.Enabled = True
                    Me.TxtTaches33.Enabled = True
                End If

                Me.FraEdition6.Visible = True

            Case 16   'ÉDITION D'ÉTAT DES INTERVENANTS

                Me.Text = LireChaine(733) 'Edition état Invt

                Me.lblTaches53.Text = LireChaine(88) 'Nom
                Me.lblTaches54.Text = LireChaine(142) 'Prénom
                Me.lblTaches55.Text = LireChaine(734) 'Fonction
                Me.lblTaches56.Text = LireChaine(95) 'Prép...
                Me.lblTaches57.Text = LireChaine(735) 'Tél profssnl.
                Me.lblTaches58.Text = LireChaine(96) 'Tél mobile
                Me.lblTaches59.Text = LireChaine(97) 'Tél maison 

                Me.FraEdition10.Visible = True
                Me.TxtTaches44.Select()

            ' Modes 4, 6 and 8 show no frame here; they only run the common steps after the
            ' Select.
            Case 4 '(4 pour AJOUT DE BUDGET) - (7 Pour AJOUT DE TACHE) - (8 Pour AJOUT DE DEPENSE) 


            Case 6 'AJOUT DE BON DE  COMMANDE

            Case 8 'AJOUT DE REGLEMENT

        End Select

        ' These run in every mode, so the forfait labels always start hidden with their message
        ' already loaded.
        Me.lblLFourVal.Visible = False
        Me.LblLigneForfait.Visible = False

        'message de forfait
        Me.LblLigneForfait.Text = LireChaine(594)

        With Obj_Res_SYP
            .InitBouton(Me.CmdVA0, 2, 0, 0)
            .InitBouton(Me.CmdVA1, 3, 0, 0)
        End With

    End Sub
	''' <summary>
	''' Validation runs only on the frame of the current mode. Any rejection shows message 26 and
	''' exits before RetourValide is set, so the form stays open. Fields that can be repaired are
	''' corrected in place instead of being rejected.
	''' </summary>
	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click

		'valide l'opération
        Select Case vgTypeChoixG

            Case 2 'TACHES
                ' In mode 2 a non-numeric quantity is rejected, and a zero or negative one becomes
                ' 1. For example, "-3" becomes "1".
                If TesterNumerique_TxtBox(Me.TxtTaches9) = False Then
                    Obj_Res_SYP.Message(26, "")
                    Exit Sub
                Else
                    If CSng(Me.TxtTaches9.Text) <= 0 Then
                        Me.TxtTaches9.Text = "1"
                    End If
                End If

            Case 5, 14 '(14 actes de dépense)EDITION D'ÉTATS DES BONS DE COMMANDES

                ' Or, not OrElse, so all five boxes are tested even after one fails; any failure
                ' rejects the whole entry.
                If TesterNumerique_TxtBox(Me.TxtTaches16) = False Or TesterNumerique_TxtBox(Me.TxtTaches17) = False Or TesterNumerique_TxtBox(Me.TxtTaches18) = False Or TesterNumerique_TxtBox(Me.TxtTaches20) = False Or TesterNumerique_TxtBox(Me.TxtTaches21) = False Then
                    Obj_Res_SYP.Message(26, "")
                    Exit Sub
                Else

                    ' Negative amounts are clamped to 0. TxtTaches20, tested below with <= 0, is
                    ' the one field raised to 1 instead, so "0" and "-2" both become "1".
                    If CSng(Me.TxtTaches16.Text) < 0 Then
                        Me.TxtTaches16.Text = "0"
                    End If
                    If CSng(Me.TxtTaches17.Text) < 0 Then
                        Me.TxtTaches17.Text = "0"
                    End If
                    If CSng(Me.TxtTaches18.Text) < 0 Then
                        Me.TxtTaches18.Text = "0"
                    End If
                    If CSng(Me.TxtTaches20.Text) <= 0 Then
                        Me.TxtTaches20.Text = "1"
                    End If
                    If CSng(Me.TxtTaches21.Text) < 0 Then
                        Me.TxtTaches21.Text = "0"
                    End If
                    ' Index 0 is the default entry, so the currency is replaced by the global
                    ' default vgDevise.
                    If Me.CboFK2.SelectedIndex = 0 Then Me.CboFK2.Text = vgDevise
                End If

            Case 7 'Éditer TABLE DES ÉQUIPEMENTS
                ' The serial number (TxtPU0) and TxtPU3 are required. The serial is trimmed and
                ' uppercased before the duplicate test, so " ab1 " is stored and compared as
                ' "AB1".
                If Trim(Me.TxtPU0.Text) = "" Or Trim(Me.TxtPU3.Text) = "" Then
                    Obj_Res_SYP.Message(26, "")
                    Exit Sub
                Else
                    Me.TxtPU0.Text = UCase(Trim(Me.TxtPU0.Text))
                    'Teste du N° de série de l'équipement déjà existant
                    If iInterdireDblonNS = 1 And iGestionNS > 0 Then
                        ' And binds tighter than Or, so this reads iGestionNS = 2 Or (iGestionNS =
                        ' 1 And strNS differs from the entry). With 1, an unchanged serial skips
                        ' the lookup. With iGestionNS left at 0 by PreChargement, no lookup runs
                        ' at all.
                        If iGestionNS = 2 Or iGestionNS = 1 And strNS <> Me.TxtPU0.Text Then
                            If TestDblonNS() = False Then
                                Obj_Res_SYP.Message(26, "")
                                Exit Sub
                            End If
                        End If
                    End If
                End If
                ' When chkLoc is ticked, TxtPU10 must hold a valid date.
                If Me.chkLoc.Checked = True Then
                    If IsDate(Me.TxtPU10.Text) = False Then
                        Obj_Res_SYP.Message(26, "")
                        Exit Sub
                    End If
                End If
                ' Unlike the required fields, a non-numeric quantity or unit price is silently
                ' replaced by 0 rather than rejected.
                If TesterNumerique_TxtBox(Me.TxtPU5) = False Then
                    Me.TxtPU5.Text = "0"
                End If
                If TesterNumerique_TxtBox(Me.TxtPU6) = False Then
                    Me.TxtPU6.Text = "0"
                End If

            Case 3, 9   'PIECES ET BUDGETS (ETATS DES DEMANDES DE PIECES) 
                ' TxtTaches29 must be numeric and TxtTaches26 non-empty. The range test below
                ' rounds first, so 32767.4 passes while 32767.6 is refused.
                If TesterNumerique_TxtBox(Me.TxtTaches29) = False Or Me.TxtTaches26.Text = "" Then
                    Obj_Res_SYP.Message(26, "")
                    Exit Sub
                ElseIf Math.Round(CDbl(Me.TxtTaches29.Text)) > Short.MaxValue Or Math.Round(CDbl(Me.TxtTaches29.Text)) < Short.MinValue Then
                    Obj_Res_SYP.Message(26, "")
                    Exit Sub
                Else
                    ' CShort rounds to even, so 2.5 becomes 2 and 3.5 becomes 4. Values beyond
                    ' the Short range, −32768 to 32767, are rejected above.
                    Me.TxtTaches29.Text = CShort(Me.TxtTaches29.Text)
                End If

            Case 16

            Case 4

            Case 6

            Case 8

        End Select
        
		' Ended by DialogResult, not disposed, so the caller can still read the controls after
		' ShowDialog returns (a modal window only hidden leaves the others disabled under Mono).
		RetourValide = True
		Me.DialogResult = DialogResult.OK
    End Sub
    ''' <summary>
    ''' Returns True when no row in uniques already has the serial typed in TxtPU0, and False when
    ''' one exists. A False result makes CmdVa0_Click reject the entry.
    ''' </summary>
    Private Function TestDblonNS() As Boolean

        Dim adocomm As DataSet

        OuvrirDataSet("select num_serie from uniques where num_serie=" & FcStr(Me.TxtPU0.Text), adocomm)

        If adocomm.Tables(0).Rows.Count > 0 Then
            TestDblonNS = False
        Else
            TestDblonNS = True
        End If

        adocomm.Dispose()

    End Function
    Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click

        ' Cancel ends the form the same way, with RetourValide False.
        RetourValide = False
        Me.DialogResult = DialogResult.Cancel

	End Sub

    ''' <summary>
    ''' When a real loan is picked, this copies its element id, request date and object into the
    ''' task fields and records its number in strPret. Otherwise strPret is emptied.
    ''' </summary>
    Private Sub C1Cbo_Prets_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Cbo_Prets.LostFocus

        Dim adocomm As DataSet

        ' Index 0 is the default entry rather than a loan, so no lookup is made for it.
        If Me.C1Cbo_Prets.SelectedIndex > 0 Then

            OuvrirDataSet("select id_elem,drprdem,objet from prets where num_pr=" & FcStr(Me.C1Cbo_Prets.Text), adocomm)

            ' Only an exact single match fills the fields. Zero rows clear TxtTaches4 and strPret
            ' but leave TxtPieces5 and TxtPieces2 as they were.
            If adocomm.Tables(0).Rows.Count = 1 Then
                Me.TxtTaches4.Text = adocomm.Tables(0).Rows.Item(0).Item(0)
                strPret = Me.C1Cbo_Prets.Text
                Me.TxtPieces5.Text = AfficheDate(0, adocomm.Tables(0).Rows.Item(0).Item(1))
                Me.TxtPieces2.Text = AfficheStr(adocomm.Tables(0).Rows.Item(0).Item(2))
            Else
                Me.TxtTaches4.Text = ""
                strPret = ""
            End If

            adocomm.Dispose()

        Else
            strPret = ""
        End If

    End Sub

	''' <summary>
	''' Sends focus to the validate button once the requester list closes, which also raises
	''' C1Cbo_Dem_LostFocus so strInterv is updated.
	''' </summary>
	Private Sub C1Cbo_Dem_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Cbo_Dem.Close
        Me.CmdVA0.Select()
	End Sub

	''' <summary>
	''' strInterv holds the chosen requester text; index 0 counts as no choice.
	''' </summary>
	Private Sub C1Cbo_Dem_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Cbo_Dem.LostFocus
        If Me.C1Cbo_Dem.SelectedIndex > 0 Then
            strInterv = Me.C1Cbo_Dem.Text
        Else
            strInterv = ""
        End If
    End Sub

    ''' <summary>
    ''' Opens the shared search form with equipment that is flagged unusable allowed. The chosen
    ''' element comes back through vgIdElem only when that form set RetourValide to True.
    ''' </summary>
    Private Sub CmdFiltre1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFiltre1.Click

        SelGrEquip = 0
        vgInutilisableOK = False 'permet d'autoriser la selection d'un équipement "inutilisable"
        vgFrmRechDesti.ShowDialog()

        If RetourValide = True Then
            Me.TxtTaches4.Text = vgIdElem 'affiche le num de l'élément sélectionné
        End If

    End Sub

    ''' <summary>
    ''' vgParamMagAdr = 1 sets the mode of the store/address picker before it opens. Its choice is
    ''' read back from vgIdMagasin and vgIdAdresse only on a validated return.
    ''' </summary>
    Private Sub CmdMag2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdMag2.Click

        '" Magasin ou ZBE

        vgParamMagAdr = 1

        Dim NewForm As New FrmChoixAdrMag()
        NewForm.ShowDialog()

        If RetourValide = True Then
            Me.TxtMag4.Text = vgIdMagasin
            Me.TxtMag5.Text = vgIdAdresse
        End If

    End Sub

    ''' <summary>
    ''' Index 1 opens FrmDElem to create a new state (NumDElem 0), then refills the list and selects
    ''' the created value from vgDernValCrea. An empty vgDernValCrea falls back to index 0, so index
    ''' 1 never stays selected.
    ''' </summary>
    Private Sub CboFK0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboFK0.SelectedIndexChanged

        If Me.CboFK0.SelectedIndex = 1 Then
            NumDElem = 0
            Dim NewForm As New FrmDElem()
            NewForm.ShowDialog()
            RemplirCbo("etats", "id_etat", "", Me.CboFK0, True, False, True)
            If vgDernValCrea = "" Then
                Me.CboFK0.SelectedIndex = 0
            Else
                Me.CboFK0.SelectedItem = vgDernValCrea
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same create-and-reselect flow as CboFK0, for frequencies with NumDElem 8.
    ''' </summary>
    Private Sub CboFreq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboFreq.SelectedIndexChanged

        If Me.CboFreq.SelectedIndex = 1 Then
            NumDElem = 8
            Dim NewForm As New FrmDElem()
            NewForm.ShowDialog()
            RemplirCbo("frequences", "id_freq", "", Me.CboFreq, True, False, True)
            If vgDernValCrea = "" Then
                Me.CboFreq.SelectedIndex = 0
            Else
                Me.CboFreq.SelectedItem = vgDernValCrea
            End If
        End If

    End Sub

    ''' <summary>
    ''' Computes the next date in TxtPU8 by adding the chosen frequency to the date in TxtPU7.
    ''' Nothing happens unless TxtPU7 holds a date and a real frequency (index above 1) is chosen.
    ''' </summary>
    Private Sub cmdDateP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDateP.Click

        Dim Adocomm As DataSet

        If IsDate(Me.TxtPU7.Text) = True And Me.CboFreq.SelectedIndex > 1 Then
            OuvrirDataSet("select valf,type_vf from frequences where id_freq=" & FcStr(Me.CboFreq.Text), Adocomm)
            ' Rows.Count is used as a Boolean, so any nonzero count goes on to read the first row.
            If Adocomm.Tables(0).Rows.Count Then

                ' type_vf picks the unit and valf the count. For example, valf 2 with type_vf 1
                ' adds 14 days, and valf 3 with type_vf 2 adds three calendar months. Any other
                ' type_vf leaves TxtPU8 unchanged.
                Select Case Adocomm.Tables(0).Rows(0).Item(1)

                    Case 0 'JOURS
                        Me.TxtPU8.Text = AfficheDate(0, DateAdd(DateInterval.Day, Adocomm.Tables(0).Rows(0).Item(0), CDate(Me.TxtPU7.Text)))

                    Case 1 'SEMAINES
                        Me.TxtPU8.Text = AfficheDate(0, DateAdd(DateInterval.Day, Adocomm.Tables(0).Rows(0).Item(0) * 7, CDate(Me.TxtPU7.Text)))

                    Case 2 'MOIS
                        Me.TxtPU8.Text = AfficheDate(0, DateAdd(DateInterval.Month, Adocomm.Tables(0).Rows(0).Item(0), CDate(Me.TxtPU7.Text)))

                End Select

            End If
            Adocomm.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Same create-and-reselect flow for currencies, with NumDElem 5.
    ''' </summary>
    Private Sub CboFK2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboFK2.SelectedIndexChanged

        If Me.CboFK2.SelectedIndex = 1 Then
            NumDElem = 5
            Dim NewForm As New FrmDElem
            NewForm.ShowDialog()
            RemplirCbo("devises", "id_devise", "", Me.CboFK2, True, False, True)
            If vgDernValCrea = "" Then
                Me.CboFK2.SelectedIndex = 0
            Else
                Me.CboFK2.SelectedItem = vgDernValCrea
            End If
        End If

    End Sub
    ''' <summary>
    ''' Index 1 creates a stock unit (NumDElem 9) and reselects it. Then any real unit, including
    ''' one just created, copies its val_conv into TxtTaches20, the field that validation forces to
    ''' at least 1.
    ''' </summary>
    Private Sub CboFK3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CboFK3.SelectedIndexChanged

        Dim adocomm As DataSet

        If Me.CboFK3.SelectedIndex = 1 Then
            NumDElem = 9
            Dim NewForm As New FrmDElem
            NewForm.ShowDialog()
            RemplirCbo("u_stocks", "id_unit", "", Me.CboFK3, True, False, True)
            If vgDernValCrea = "" Then
                Me.CboFK3.SelectedIndex = 0
            Else
                Me.CboFK3.SelectedItem = vgDernValCrea
            End If
        End If

        If Me.CboFK3.SelectedIndex > 1 Then
            OuvrirDataSet("select val_conv from u_stocks where id_unit=" & FcStr(Me.CboFK3.Text), adocomm)
            If adocomm.Tables(0).Rows.Count Then
                ' A null val_conv leaves the current TxtTaches20 value in place.
                If IsDBNull(adocomm.Tables(0).Rows(0).Item(0)) = False Then
                    Me.TxtTaches20.Text = adocomm.Tables(0).Rows(0).Item(0)
                End If
            End If
            adocomm.Dispose()
        End If

    End Sub
End Class
