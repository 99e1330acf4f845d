' Maintains the hierarchical elements table in a tree grid, with a detail panel, a habilitation
' grid and a loan grid beside it. Each element row stores its level in niv and its ancestor path
' in pn1..pn6: pnN holds the ancestor at level N, and an element below level 7 also stores its own
' id in the pn column of its own level. The whole table is cached in oDataSetEquip and read in
' path order, so RemplirVsFTable can build the outline in one pass. AfficheSelection copies the
' highlighted row from that cache into the fields. Toolbar actions put the form in an edit mode
' that CmdVA0_Click validates and CmdVA1_Click cancels, and NumActionEnCours tells the validator
' which action started it. Moving an element rewrites the level and path of the element and of its
' whole subtree.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports C1.Win.C1FlexGrid
Friend Class FrmElements
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Full copy of the elements table, filled by Lectureelements; AfficheSelection looks rows up
	''' in it by id, and it is disposed and reloaded around each write.
	''' </summary>
	Private oDataSetEquip As DataSet
	''' <summary>
	''' Cached row shown in the detail fields; CmdVA0_Click reads its level (item 11) and its path
	''' (items 1 to 6) to place a new element.
	''' </summary>
	Dim vRowDataset As DataRow
	
	Dim ActionEnCours As Boolean
	''' <summary>
	''' Toolbar index of the last action started: 0 creates a sibling, 2 a child, 4 modifies;
	''' CmdVA0_Click branches on it.
	''' </summary>
	Dim NumActionEnCours As Short
	
	''' <summary>
	''' Level shift computed by DeplacerEquipement for the moved element and reused by CopierEquip
	''' for each of its descendants.
	''' </summary>
	Dim EcartNiveau As Short
	''' <summary>
	''' New ancestor path indexed by level 1 to 7 while a subtree is moved; index 0 is unused and
	''' index 7 is only ever written, for a row landing at level 7.
	''' </summary>
	Dim TabPn(7) As String
	''' <summary>
	''' Cell style painted on elements whose utilisable flag is not 1, built in FrmElements_Load.
	''' </summary>
	Dim inutileStyle As CellStyle
	
	''' <summary>
	''' Rebuilds the tree grid from a fresh read of elements, one row per element with its outline
	''' level taken from niv; rows keep the query order, so each element is directly followed by its
	''' descendants and the levels form a valid outline.
	''' </summary>
	Private Sub RemplirVsFTable()
        'UPGRADE_WARNING: La valeur de la propriété Screen.MousePointer a été modifiée pour vbHourglass. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        Cursor = Cursors.WaitCursor
		
		Lectureelements()
		' Keeps only the header row; data rows are numbered from 1, which is why j starts at 1 and
		' stays at i + 1.
		C1FGDesti.Rows.Count = 1
		Dim i As Integer
		Dim j As Short = 1
        Dim rngUnite As CellRange
        For i = 0 To oDataSetEquip.Tables(0).Rows.Count - 1
            ' Chr(9) separates the cell values for AddItem: column 0 gets id_elem (item 0), column
            ' 1 des_elem (item 10).
            C1FGDesti.AddItem(oDataSetEquip.Tables(0).Rows(i).Item(0) & Chr(9) & oDataSetEquip.Tables(0).Rows(i).Item(10))
            C1FGDesti.Rows(j).IsNode = True
            ' niv (item 11) becomes the node level, so a level-3 element is indented under the
            ' nearest preceding row of level 2.
            C1FGDesti.Rows(j).Node.Level = oDataSetEquip.Tables(0).Rows(i).Item(11)

            ' utilisable (item 13) other than 1 marks the element unusable, and both of its cells
            ' get inutileStyle.
            If oDataSetEquip.Tables(0).Rows(i).Item(13) <> 1 Then
                rngUnite = C1FGDesti.GetCellRange(j, 0, j, 1)
                rngUnite.Style = inutileStyle
            End If
            j = j + 1
        Next i
        C1FGDesti.AutoSizeCols()
		Dim k As Short
		For k = 6 To 1 Step -1
			C1FGDesti.Tree.Show((k))
		Next k
		' Only the header left means the table is empty: even toolbar items 2 to 14 are disabled,
		' so creation (0) and closing (16) remain, and the fields are cleared.
		If C1FGDesti.Rows.Count = 1 Then
			For k = 2 To 14 Step 2
				TlbMenuelements.Items.Item(k).Enabled = False
			Next k
			C1FGDesti.Enabled = False
			EffacerTout()
		Else
			For k = 2 To 14 Step 2
				TlbMenuelements.Items.Item(k).Enabled = True
			Next k
			C1FGDesti.Enabled = True
			
		End If
		
        'UPGRADE_WARNING: La valeur de la propriété Screen.MousePointer a été modifiée pour vbDefault. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        Cursor = Cursors.Default
		
	End Sub
	
	''' <summary>
	''' Replaces the cache with every element ordered by pn1..pn6, then niv, then id_elem, which
	''' keeps each element with the rows sharing its path prefix and ahead of its descendants; the
	''' direction is reversed when TypeBaseDeDonnees is 2.
	''' </summary>
	Private Sub Lectureelements()
        ' The previous dataset is released before OuvrirDataSet fills the same field again.
        If Not IsNothing(oDataSetEquip) Then oDataSetEquip.Dispose()
        If TypeBaseDeDonnees = 2 Then
            OuvrirDataSet("select * from elements order by pn1 desc,pn2 desc,pn3 desc,pn4 desc,pn5 desc,pn6 desc,niv asc,id_elem desc", oDataSetEquip)
        Else
            OuvrirDataSet("select * from elements order by pn1,pn2,pn3,pn4,pn5,pn6,niv,id_elem", oDataSetEquip)
        End If
	End Sub
	
	Private Sub FrmElements_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim k As Short

        With Obj_Res_SYP
            .InitBouton(CmdVA0, 2, 0, 0)
            .InitBouton(CmdVA1, 3, 0, 0)
        End With
		
        With Me.C1FGDesti
            .Cols(0).Caption = strTabVocab(9)
            .Cols(0).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
            .Cols(1).Caption = LireChaine(29)
            .Cols(1).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
        End With
        Init_C1FG(Me.C1FGDesti, 2)
		
		'Initialisation du mode d'affichage groupé
        Me.C1FGDesti.Tree.Column = 0
        Me.C1FGDesti.Tree.Style = TreeStyleFlags.Complete
        Me.C1FGDesti.Tree.LineColor = Color.DarkOliveGreen
        Me.C1FGDesti.Tree.LineStyle = Drawing2D.DashStyle.Solid

        ' Style "inutileStyle"
        inutileStyle = Me.C1FGDesti.Styles.Item(CellStyleEnum.FirstCustomStyle)
        inutileStyle.Name = "inutileStyle"
        inutileStyle.ForeColor = Color.Tomato
        inutileStyle.BackColor = Color.LightYellow
        inutileStyle.Font = New Font(CType(Me.C1FGDesti.Font, Font), FontStyle.Italic)

        LblEquip_0.Text = strTabVocab(9)
		LblEquip_1.Text = LireChaine(29)
		LblEquip_2.Text = LireChaine(31)
		LblEquip_3.Text = strTabVocab(10)
		LblEquip_4.Text = strTabVocab(4)
        LblEquip_6.Text = LireChaine(39)
		LblEquip_7.Text = LireChaine(95)
		LblEquip_8.Text = LireChaine(96)
		LblEquip_9.Text = LireChaine(97)
        LblEquip_10.Text = LireChaine(309)
        LblEquip_11.Text = LireChaine(303)
        ChkUtilisable.Text = LireChaine(77)
        ChkIntExt.Text = LireChaine(130)
		TabPage1.Text = LireChaine(243)
        TabPage2.Text = LireChaine(926)
		TabPage3.Text = LireChaine(206)

        Me.Text = LireChaine(427)

        ' Nine buttons sit at the even item positions 0 to 16, with separators between them, which
        ' is why every toolbar index used in this form is even; each of the two number arrays
        ' holds one entry per button.
        Obj_Res_SYP.InitToolStrip(TlbMenuElements, 9, _
        New Short() {0, 2, 4, 6, 8, 10, 12, 14, 16}, _
        New Short() {20, 21, 22, 23, 24, 25, 77, 26, 27}, _
        New Short() {15, 16, 17, 18, 19, 20, 555, 21, 22} _
        )

        ' Item 10 is the button whose click only resets SelGrEquip; it is hidden together with
        ' item 9.
        TlbMenuElements.Items.Item(9).Visible = False
        TlbMenuElements.Items.Item(10).Visible = False

        With C1FGHabil
            .Cols(0).Caption = LireChaine(28)
            .Cols(1).Caption = LireChaine(29)
            .Cols(2).Caption = LireChaine(927)
        End With
        Init_C1FG(C1FGHabil, 1)

        With C1FGPrets
            .Cols(0).Caption = LireChaine(40)
            .Cols(1).Caption = LireChaine(33)
            .Cols(2).Caption = LireChaine(314)
        End With
        Init_C1FG(C1FGPrets, 1)

        ' The grid must be filled before row 1 is selected, since AfficheSelection reads the cache
        ' that RemplirVsFTable loads.
        RemplirVsFTable()
		
        ' A non-zero row count converts to True, so the first element is displayed only when the
        ' table has rows.
        If oDataSetEquip.Tables(0).Rows.Count Then
            C1FGDesti.Row = 1
            AfficheSelection()
        End If
		
		' Without a "1" as the second character of DroitsTLBEnvi, items 0 to 15 and TlbFct0 are
		' hidden, leaving only the close button at index 16.
		If Mid(DroitsTLBEnvi, 2, 1) <> "1" Then
			For k = 0 To 15
				TlbMenuElements.Items(k).Visible = False
			Next k
			TlbFct0.Visible = False
		Else
			
            Obj_Res_SYP.InitToolStrip(TlbFct0, 1, New Short() {0}, New Short() {63}, New Short() {199})
			
		End If
		
        'Positionner la fenêtre
        Me.Left = 0
        ' The form spans the primary screen's full width from its left edge; the Resize handler
        ' then lays out the grid and the tab control.
        Me.Width = Screen.PrimaryScreen.Bounds.Width
		
	End Sub
	
	''' <summary>
	''' Passes the displayed element to the habilitation chooser through vgIdElem, with type 1, and
	''' reloads the habilitation grid afterwards so the choices made there appear.
	''' </summary>
	Private Sub TlbFct0_Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TlbFct0_Button1.Click
        vgIdElem = TxtEquip_0.Text
        'Coche de l'arbo complémentaire
        Dim frmChoix As New FrmChoixHabilitations
        frmChoix.shTypeHabi = 1
        frmChoix.ShowDialog()
        frmChoix.Dispose()
        AfficheHabilitations()
	End Sub
	
	''' <summary>
	''' Lists the habilitations linked to the displayed element through est_habilite, with id,
	''' description and alerte_empr, ordered by id; with none, only the header row is left.
	''' </summary>
	Private Sub AfficheHabilitations()
		C1FGHabil.Rows.Count = 1
		Dim oDataSet As DataSet
		OuvrirDataSet("select est_habilite.id_habilitation, habilitations.des_habilitation,habilitations.alerte_empr from habilitations,est_habilite where habilitations.id_habilitation=est_habilite.id_habilitation and id_elem=" & FcStr(TxtEquip_0.Text) & " order by est_habilite.id_habilitation", oDataSet)
		If oDataSet.Tables(0).Rows.Count > 0 Then
			Dim i As Integer
			For i = 0 To oDataSet.Tables(0).Rows.Count - 1
                C1FGHabil.AddItem(oDataSet.Tables(0).Rows(i).Item(0) & Chr(9) & oDataSet.Tables(0).Rows(i).Item(1) & Chr(9) & oDataSet.Tables(0).Rows(i).Item(2))
			Next i
            C1FGHabil.AutoSizeCols()
		End If
		oDataSet.Dispose()
	End Sub
	
	''' <summary>
	''' Lists the loans of the displayed element, sorted descending on dcrea_bs, and turns the
	''' numeric etat into a text for states 0 to 3.
	''' </summary>
	Private Sub AfficheVSFPrets()
		C1FGPrets.Rows.Count = 1
		Dim oDataSet As DataSet
		OuvrirDataSet("select num_pr,etat,objet from prets where id_elem=" & FcStr(TxtEquip_0.Text) & " order by dcrea_bs desc", oDataSet)
		Dim vEtatPret As String
		If oDataSet.Tables(0).Rows.Count > 0 Then
			Dim i As Integer
			For i = 0 To oDataSet.Tables(0).Rows.Count - 1
				Select Case oDataSet.Tables(0).Rows(i).Item(1)
					Case 0
						vEtatPret = LireChaine(455)
					Case 1
						vEtatPret = LireChaine(159)
					Case 2
						vEtatPret = LireChaine(175)
					Case 3
						vEtatPret = LireChaine(173)
				End Select
                C1FGPrets.AddItem(oDataSet.Tables(0).Rows(i).Item(0) & Chr(9) & vEtatPret & Chr(9) & oDataSet.Tables(0).Rows(i).Item(2))
			Next i
            C1FGPrets.AutoSizeCols()
		End If
		oDataSet.Dispose()
	End Sub
	
	''' <summary>
	''' Empties every detail field; both boxes end checked, which CmdVA0_Click stores as utilisable
	''' 1 and int_ext 0.
	''' </summary>
	Private Sub EffacerTout()
		
		TxtEquip_0.Text = ""
		TxtEquip_1.Text = ""
		TxtEquip_2.Text = ""
		TxtEquip_3.Text = ""
		TxtEquip_4.Text = ""
		TxtEquip_5.Text = ""
		TxtEquip_6.Text = ""
		
		TxtEquip_7.Text = ""
		TxtEquip_8.Text = ""
		TxtEquip_9.Text = ""
        TxtEquip_10.Text = ""
        TxtEquip_11.Text = ""
		
        ChkUtilisable.CheckState = System.Windows.Forms.CheckState.Checked
        ChkIntExt.CheckState = System.Windows.Forms.CheckState.Checked
		
	End Sub
	
	''' <summary>
	''' Lays out the grid and the tab control side by side; any error while sizing is skipped.
	''' </summary>
	Private Sub FrmElements_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        C1FGDesti.Height = Me.ClientSize.Height - CDbl(C1FGDesti.Top)
        ' Below a form width of 765 the grid keeps a fixed width of 305; otherwise it takes the
        ' client width left by the tab control, minus a 2-pixel gap.
        If Me.Width >= 765 Then
            C1FGDesti.Width = Me.ClientSize.Width - CDbl(Me.TabCDesti.Width) - 2
        Else
            C1FGDesti.Width = 305
        End If

        TabCDesti.Left = CDbl(C1FGDesti.Left) + CDbl(C1FGDesti.Width) + 5
        ' The validate and cancel buttons are centred on the tab control: with the tab control at
        ' left 310 and width 400, the centre is 510, so CmdVA0 goes to 460 and CmdVA1 to 560.
        CmdVA0.Left = TabCDesti.Left + (TabCDesti.Width / 2) - 50
        CmdVA1.Left = CmdVA0.Left + 100
		
	End Sub
	
	''' <summary>
	''' Releases the cached table and rebuilds the shared search form through
	''' ReconstruireEcranRecherche.
	''' </summary>
	Private Sub FrmElements_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		oDataSetEquip.Dispose()

		ReconstruireEcranRecherche()
	End Sub
	
	''' <summary>
	''' Replaces the global vgFrmRechDesti with a new, preloaded instance; the move action also
	''' calls this before showing the search dialog.
	''' </summary>
	Private Sub ReconstruireEcranRecherche()
		'Pour repartir avec une configuration de base quand on recherche sur la désignation.
		vgFrmRechDesti.Dispose()
		vgFrmRechDesti.Dispose()
		vgFrmRechDesti = New FrmRechDesti
		'UPGRADE_NOTE: L'objet vgFrmRechDesti.PreChargement() n'a pas été déchargé. Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
		vgFrmRechDesti.PreChargement()
	End Sub
	
    ''' <summary>
    ''' Single handler for the toolbar; the sender's index in its owner's item list, separators
    ''' included, selects the action: 0 sibling, 2 child, 4 modify, 6 delete, 8 move, 12 barcodes,
    ''' 14 print, 16 close.
    ''' </summary>
    Private Sub TlbMenuelements_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbMenuElements_Button1.Click, _TlbMenuElements_Button2.Click, _TlbMenuElements_Button3.Click, _TlbMenuElements_Button4.Click, _TlbMenuElements_Button5.Click, _TlbMenuElements_Button6.Click, _TlbMenuElements_Button7.Click, _TlbMenuElements_Button8.Click, _TlbMenuElements_Button9.Click, _TlbMenuElements_Button10.Click, _TlbMenuElements_Button11.Click, _TlbMenuElements_Button12.Click, _TlbMenuElements_Button13.Click, _TlbMenuElements_Button14.Click, _TlbMenuElements_Button15.Click, _TlbMenuElements_Button17.Click
        Dim btIndex As Integer = CType(eventSender, System.Windows.Forms.ToolStripItem).Owner.Items.IndexOf(eventSender)
        
        If btIndex = 16 Then
            Me.Close()
        Else
            With C1FGDesti
                If .Row > 0 Then
                    ' If the highlighted row is not the one shown in the details, the details are
                    ' refreshed first, so the action applies to the highlighted element.
                    If TxtEquip_0.Text <> .Item(.Row, 0) Then AfficheSelection()
                End If
            End With
            Select Case btIndex
                ' Creation and modification enter edit mode: the toolbar and grid are locked, the
                ' field frame is unlocked and validate and cancel appear; only creation empties
                ' the fields, so modification starts from the current values.
                Case 0, 2, 4
                    ActionEnCours = True
                    If Not btIndex = 4 Then EffacerTout()
                    TabCDesti.SelectedIndex = 0
                    TlbMenuElements.Enabled = False
                    C1FGDesti.Enabled = False
                    FraElements0.Enabled = True

                    CmdVA0.Visible = True
                    CmdVA1.Visible = True
                    TxtEquip_0.Focus()
                Case 6
                    ' Deletion runs only when the confirmation dialog returns True, and inside one
                    ' transaction, so a failing statement rolls back all of them.
                    If Obj_Res_SYP.Dialogue(23, 24, "", "", "", "") Then
                        vgTransaction = vgConnexion.BeginTransaction

                        Try
                            ' With TypeBaseDeDonnees 2 the element's whole subtree is deleted, by
                            ' matching its id in each pn column, before the element itself; on
                            ' other types this code deletes only the element's row.
                            If TypeBaseDeDonnees = 2 Then
                                'Raffraichir seulement si PN6<>NULL
                                ExecuteSQL("delete from elements where pn6=" & FcStr(TxtEquip_0.Text))
                                ExecuteSQL("delete from elements where pn5=" & FcStr(TxtEquip_0.Text))
                                ExecuteSQL("delete from elements where pn4=" & FcStr(TxtEquip_0.Text))
                                ExecuteSQL("delete from elements where pn3=" & FcStr(TxtEquip_0.Text))
                                ExecuteSQL("delete from elements where pn2=" & FcStr(TxtEquip_0.Text))
                                ExecuteSQL("delete from elements where pn1=" & FcStr(TxtEquip_0.Text))
                                ExecuteSQL("delete from elements where id_elem=" & FcStr(TxtEquip_0.Text))
                            Else
                                ExecuteSQL("delete from elements where id_elem=" & FcStr(TxtEquip_0.Text))
                            End If

                            vgTransaction.Commit()
                        Catch
                            vgTransaction.Rollback()
                            Obj_Res_SYP.Message(25, "") 'Impossible d'effacer l'Equipement
                            Exit Sub
                        End Try

                        Dim NumLigneSuppr As Short

                        'Sauvegarde ligne
                        NumLigneSuppr = C1FGDesti.Row
                        Dim NiveauLigneSupprime As Short = C1FGDesti.Rows(NumLigneSuppr).Node.Level

                        'On supprime le coche dans l'arbo avant d'effacer la ligne, autrement le grid efface tous les fils car la gestion de l'arbo ne fonctionne pas tjs bien.
                        C1FGDesti.Rows(NumLigneSuppr).Node.RemoveNode()

                        ' Data rows remain: the selection moves to the previous row, or stays on
                        ' row 1 when the first row was removed. Otherwise the refill disables the
                        ' toolbar and clears the fields.
                        If C1FGDesti.Rows.Count > 1 Then
                            If NumLigneSuppr > 1 Then
                                NumLigneSuppr = NumLigneSuppr - 1
                            End If

                            C1FGDesti.Row = NumLigneSuppr
                            AfficheSelection()
                        Else
                            'Réafficher le grid s'il ne reste aucun équipement
                            RemplirVsFTable()
                        End If
                        'Fin suppression
                    End If
                ' The rebuilt search form lets the user pick the new parent, which
                ' DeplacerEquipement reads from vgIdElem; picking the element itself only beeps,
                ' and after a successful move vgIdElem points back to the moved element before the
                ' grid is refilled.
                Case 8
                    SelGrEquip = 0
                    vgInutilisableOK = True
                    ReconstruireEcranRecherche()
                    vgFrmRechDesti.ShowDialog()
                    If RetourValide Then
                        If vgIdElem <> TxtEquip_0.Text Then
                            If DeplacerEquipement() Then
                                vgIdElem = TxtEquip_0.Text
                                'Rafraîchir le grid
                                RemplirVsFTable()
                            End If
                        Else
                            Beep()
                        End If
                    End If
                Case 10
                    SelGrEquip = 0
                Case 12
                    ' The barcode form receives the element through vgIdElem and vgLibElem, and is
                    ' shown only when RetourValide is true after Prechargement; otherwise it is
                    ' closed unseen.
                    Dim FrmCodeBarres As New FrmCBarres
                    FrmCodeBarres.iNatureDesCB = 1
                    vgIdElem = TxtEquip_0.Text
                    vgLibElem = TxtEquip_1.Text
                    FrmCodeBarres.Prechargement()
                    If RetourValide Then
                        FrmCodeBarres.ShowDialog()
                    Else
                        FrmCodeBarres.Close()
                    End If
                    FrmCodeBarres.Dispose()
                Case 14
                    ' Printing is allowed only when vgUtilImprime is 1; ParamCourt selects the
                    ' element alone, ParamLong the element plus every row carrying its id in a pn
                    ' column, that is its subtree.
                    If vgUtilImprime = 1 Then
                        With ObjImpression
                            .IdFonction = 3
                            .ParamCourt = "({elements.id_elem}=""" & TxtEquip_0.Text & """)"
                            .ParamLong = "({elements.pn1}=""" _
                                        & TxtEquip_0.Text _
                                         & """ OR {elements.pn2}=""" & TxtEquip_0.Text _
                                         & """ OR {elements.pn3}= """ & TxtEquip_0.Text _
                                          & """ OR {elements.pn4}= """ & TxtEquip_0.Text _
                                          & """ OR {elements.pn5}= """ & TxtEquip_0.Text _
                                          & """ OR {elements.pn6}= """ & TxtEquip_0.Text _
                                          & """ OR {elements.id_elem}= """ & TxtEquip_0.Text _
                                          & """)"
                            .Titre = LireChaine(269)
                            .Imprime()
                        End With
                    End If
            End Select
            ' Remembered for CmdVA0_Click, which must know whether the edit was a sibling
            ' creation, a child creation or a modification.
            NumActionEnCours = btIndex
        End If
	End Sub
	
	''' <summary>
	''' Moves the displayed element with its subtree under the element in vgIdElem, rewriting niv
	''' and pn1..pn6 of each affected row; returns False after a message when the move would go past
	''' level 7 or into the element's own subtree.
	''' </summary>
	Private Function DeplacerEquipement() As Boolean
		Dim oDataSet As DataSet
		Dim vIdElem, vIdElemArr As String
		Dim shNivArr, shNivElem As Short
		Dim strSQLUpdate As String
		Dim i As Integer
		Dim NivPereInsert As Short
		Dim strTriPere As String
		
		vIdElemArr = FcStr(TxtEquip_0.Text)

        vIdElem = FcStr(vgIdElem)
        
		'Récupérer les niveaux dans le précédent équipement dans lequel on insère.
        OuvrirDataSet("select niv,pn1,pn2,pn3,pn4,pn5,pn6 from elements where id_elem=" & vIdElem, oDataSet)
		' Target level, and the target's path copied into TabPn; at most 6 entries are copied,
		' because a level-7 target has no pn column of its own.
		shNivElem = CShort(oDataSet.Tables(0).Rows(0).Item(0))
		For i = 1 To Math.Min(shNivElem, 6)
			TabPn(i) = oDataSet.Tables(0).Rows(0).Item(i)
		Next 
        oDataSet.Dispose()
        
		'Récupérer le niveau de l'élément qui vient d'arriver.
        OuvrirDataSet("select niv from elements where id_elem=" & vIdElemArr, oDataSet)
		shNivArr = CShort(oDataSet.Tables(0).Rows(0).Item(0))
		oDataSet.Dispose()
		
		'Voir si ( le niveau du "Pere" + niveau Arrivé ) < 7 --> sinon interdit le déplacement.
        OuvrirDataSet("select niv from elements where id_elem=" & vIdElemArr & " or pn1 =" & vIdElemArr & " or pn2 =" & vIdElemArr & " or pn3 =" & vIdElemArr & " or pn4 =" & vIdElemArr & " or pn5 =" & vIdElemArr & " or pn6 =" & vIdElemArr & " order by niv desc", oDataSet)
		' The deepest row lands at target level + (deepest - moved level) + 1, which must stay at
		' 7 or less. Example: target at 3, moved element at 2, deepest at 4 gives 3 + 4 - 2 = 5 <
		' 7, and the deepest row ends at level 6. A level-7 target always fails.
		If shNivElem + oDataSet.Tables(0).Rows(0).Item(0) - shNivArr < 7 Then
			oDataSet.Dispose()
			'Vérifier que l'équipement où on insère ne fait pas partie de la descendance de l'équipement que l'on vient d'insérer.
            OuvrirDataSet("select niv from elements where id_elem=" & vIdElem & " and (pn1 =" & vIdElemArr & " or pn2 =" & vIdElemArr & " or pn3 =" & vIdElemArr & " or pn4 =" & vIdElemArr & " or pn5 =" & vIdElemArr & " or pn6 =" & vIdElemArr & ")", oDataSet)
			If oDataSet.Tables(0).Rows.Count = 0 Then
				oDataSet.Dispose()
				'Traitement de l'équipement qui vient d'arriver: changement niveau + pn1
				EcartNiveau = CShort(shNivElem - shNivArr + 1)
                strSQLUpdate = "update elements set niv=niv+" & EcartNiveau & ",pn1=" & FcStr(TabPn(1))
				'Pouvoir uniquement initialiser les pn au niveau précédent de l'élément concerné par l'insertion
				Select Case shNivElem
					Case 1
                        strSQLUpdate = strSQLUpdate & ",pn2=" & vIdElemArr & ",pn3=null,pn4=null,pn5=null,pn6=null"
					Case 2
						strSQLUpdate = strSQLUpdate & ",pn2=" & FcStr(TabPn(2)) & ",pn3=" & vIdElemArr & ",pn4=null,pn5=null,pn6=null"
					Case 3
						strSQLUpdate = strSQLUpdate & ",pn2=" & FcStr(TabPn(2)) & ",pn3=" & FcStr(TabPn(3)) & ",pn4=" & vIdElemArr & ",pn5=null,pn6=null"
					Case 4
						strSQLUpdate = strSQLUpdate & ",pn2=" & FcStr(TabPn(2)) & ",pn3=" & FcStr(TabPn(3)) & ",pn4=" & FcStr(TabPn(4)) & ",pn5=" & vIdElemArr & ",pn6=null"
					Case 5
						strSQLUpdate = strSQLUpdate & ",pn2=" & FcStr(TabPn(2)) & ",pn3=" & FcStr(TabPn(3)) & ",pn4=" & FcStr(TabPn(4)) & ",pn5=" & FcStr(TabPn(5)) & ",pn6=" & vIdElemArr
					' A level-6 target puts the element at level 7, which has no pn column of its
					' own, so only the target's path is copied.
					Case 6
						strSQLUpdate = strSQLUpdate & ",pn2=" & FcStr(TabPn(2)) & ",pn3=" & FcStr(TabPn(3)) & ",pn4=" & FcStr(TabPn(4)) & ",pn5=" & FcStr(TabPn(5)) & ",pn6=" & FcStr(TabPn(6))
				End Select
                ' The element is rewritten before its descendants are read; the read still finds
                ' them, because their pn columns keep the moved id until CopierEquip rewrites
                ' them.
                ExecuteSQL(strSQLUpdate & " where id_elem=" & vIdElemArr)
				'Rechercher l'arbo complète de l'équipement que l'on insère: l'enfant déclenchant la déc doit être positionné en 1er dans le RS
				'pour se positionner en PN6 en 1er, mais il est aussi obligatoirement dans l'une d'elles, donc récursif automatique
                If TypeBaseDeDonnees = 2 Then
                    strTriPere = "pn1 desc,pn2 desc,pn3 desc,pn4 desc,pn5 desc,pn6 desc,niv asc"
                Else
                    strTriPere = "pn1,pn2,pn3,pn4,pn5,pn6,niv"
                End If
                ' Descendants come in path order, so each row follows its parent, and every parent
                ' is rewritten and recorded in TabPn before its children.
                OuvrirDataSet("select niv,id_elem from elements where id_elem<>" & vIdElemArr & " and (pn1 =" & vIdElemArr & " or pn2 =" & vIdElemArr & " or pn3 =" & vIdElemArr & " or pn4 =" & vIdElemArr & " or pn5 =" & vIdElemArr & " or pn6 =" & vIdElemArr & ") order by " & strTriPere, oDataSet)

                'Traiter la boucle équipement par équipement.
                'C'est un parcours arboz: seul besoin: le niveau et le Père donc forcément déjà traité.
				NivPereInsert = shNivElem + 1
				TabPn(NivPereInsert) = TxtEquip_0.Text
				For i = 0 To oDataSet.Tables(0).Rows.Count - 1
					'Si niveau =  Niv champ DB + EcartNiveau  : Déterminer son id_père par rapport au niveau de celui déjà traité.
                    If oDataSet.Tables(0).Rows(i).Item(0) + EcartNiveau > NivPereInsert Then
                        'Equipement enfant de celui déjà traité.
                        CopierEquip(CStr(oDataSet.Tables(0).Rows(i).Item(1)), NivPereInsert)
                    ElseIf oDataSet.Tables(0).Rows(i).Item(0) + EcartNiveau = NivPereInsert Then 'même niveau
						'Père = Père de celui déjà traité
                        CopierEquip(CStr(oDataSet.Tables(0).Rows(i).Item(1)), NivPereInsert - 1)
					Else
                        CopierEquip(CStr(oDataSet.Tables(0).Rows(i).Item(1)), CShort(oDataSet.Tables(0).Rows(i).Item(0) + EcartNiveau - 1))
					End If
					'Mémoriser l'équipement précédemment traité pour pouvoir le comparer au suivant
                    NivPereInsert = CShort(oDataSet.Tables(0).Rows(i).Item(0) + EcartNiveau)
                    TabPn(NivPereInsert) = oDataSet.Tables(0).Rows(i).Item(1)
				Next 
				DeplacerEquipement = True
			Else
				Obj_Res_SYP.Message(660, "") 'Insertion impossible : Insertion dans sa propre descendance
				DeplacerEquipement = False
			End If
		Else
			Obj_Res_SYP.Message(660, "") 'Insertion impossible - Niveau>6
			DeplacerEquipement = False
		End If
		oDataSet.Dispose()
	End Function
	
	''' <summary>
	''' Rewrites one descendant: niv is shifted by EcartNiveau, the pn columns up to NivPere come
	''' from TabPn, its own id goes into the next pn column and nulls follow; NivPere is at least 2
	''' because the moved element lands at level 2 or deeper, and with 6 the row lands at level 7
	''' without an own column.
	''' </summary>
	Private Sub CopierEquip(ByVal strEqCopie As String, ByVal NivPere As Short)
		Dim strIdElemEnfant As String
		Dim strSQLUpdate As String
		
		strSQLUpdate = "update elements set niv=niv+" & EcartNiveau & ",pn1=" & FcStr(TabPn(1))
		
		strIdElemEnfant = FcStr(strEqCopie)
        
		Select Case NivPere
			Case 2
				strSQLUpdate = strSQLUpdate & ",pn2=" & FcStr(TabPn(2)) & ",pn3=" & strIdElemEnfant & ",pn4=null,pn5=null,pn6=null"
			Case 3
				strSQLUpdate = strSQLUpdate & ",pn2=" & FcStr(TabPn(2)) & ",pn3=" & FcStr(TabPn(3)) & ",pn4=" & strIdElemEnfant & ",pn5=null,pn6=null"
			Case 4
				strSQLUpdate = strSQLUpdate & ",pn2=" & FcStr(TabPn(2)) & ",pn3=" & FcStr(TabPn(3)) & ",pn4=" & FcStr(TabPn(4)) & ",pn5=" & strIdElemEnfant & ",pn6=null"
			Case 5
				strSQLUpdate = strSQLUpdate & ",pn2=" & FcStr(TabPn(2)) & ",pn3=" & FcStr(TabPn(3)) & ",pn4=" & FcStr(TabPn(4)) & ",pn5=" & FcStr(TabPn(5)) & ",pn6=" & strIdElemEnfant
			Case 6
				strSQLUpdate = strSQLUpdate & ",pn2=" & FcStr(TabPn(2)) & ",pn3=" & FcStr(TabPn(3)) & ",pn4=" & FcStr(TabPn(4)) & ",pn5=" & FcStr(TabPn(5)) & ",pn6=" & FcStr(TabPn(6))
		End Select
		ExecuteSQL(strSQLUpdate & " where id_elem=" & strIdElemEnfant)
	End Sub
	
	Private Sub C1FGDesti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1FGDesti.Click
		AfficheSelection()
	End Sub
	
    ''' <summary>
    ''' A double click on the id column, where the tree is drawn, opens or closes the node; Enter
    ''' does the same in the KeyPress handler.
    ''' </summary>
    Private Sub C1FGDesti_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1FGDesti.DoubleClick
        With C1FGDesti
            If .MouseCol = 0 Then
                If .Rows.Item(.Row).IsNode Then
                    .Rows.Item(.Row).Node.Collapsed = (Not .Rows.Item(.Row).Node.Collapsed)
                End If
            End If
        End With
    End Sub
	
    Private Sub C1FGDesti_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles C1FGDesti.KeyPress
        With C1FGDesti
            If e.KeyChar = vbCr Then
                If .Rows.Item(.Row).IsNode Then
                    .Rows.Item(.Row).Node.Collapsed = (Not .Rows.Item(.Row).Node.Collapsed)
                End If
            End If
        End With
	End Sub
	
    ''' <summary>
    ''' Key releases re-read the current row, so moving with the arrow keys refreshes the details as
    ''' clicks do.
    ''' </summary>
    Private Sub C1FGDesti_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C1FGDesti.KeyUp
        AfficheSelection()
	End Sub
	
    ''' <summary>
    ''' A right click on a data row publishes the element id, the grid and the window title through
    ''' shared variables, and attaches the shared element context menu to the form.
    ''' </summary>
    Private Sub C1FGDesti_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGDesti.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right And C1FGDesti.Row > 0 Then
            vgIdElem_Info = C1FGDesti.Item(C1FGDesti.Row, 0)
            vgC1FGPrGrid = C1FGDesti
            vgTitrePrGrid = Me.Text
            Me.ContextMenuStrip = vgMenuEquipement
        End If
    End Sub

    ''' <summary>
    ''' Copies the cached row for the highlighted grid row into the detail fields, then refreshes
    ''' the habilitation and loan grids. An id missing from the cache makes Select return an empty
    ''' array, indexing it throws, and the first cached row is shown instead.
    ''' </summary>
    Private Sub AfficheSelection()
        With C1FGDesti
            If .Row > 0 Then
                vgIdElem = .Item(.Row, 0)
                Try
                    vRowDataset = oDataSetEquip.Tables(0).Select("id_elem=" & FcStr(vgIdElem))(0)
                Catch
                    vRowDataset = oDataSetEquip.Tables(0).Rows(0)
                End Try
                With vRowDataset
                    TxtEquip_0.Text = .Item(0)
				
                    TxtEquip_1.Text = AfficheStr(.Item(10))
                    TxtEquip_2.Text = AfficheStr(.Item(12))
                    TxtEquip_3.Text = AfficheStr(.Item(14))
                    TxtEquip_4.Text = AfficheStr(.Item(9))
                    TxtEquip_7.Text = AfficheStr(.Item(16))
                    TxtEquip_8.Text = AfficheStr(.Item(17))
                    TxtEquip_9.Text = AfficheStr(.Item(18))
				
                    TxtEquip_10.Text = AfficheStr(.Item(22))
                    TxtEquip_11.Text = AfficheStr(.Item(23))
				
                    ' The family id (item 8) decides whether the group (item 7) and family fields
                    ' are filled, so both are filled or both are empty.
                    If Not IsDBNull(.Item(8)) Then
                        TxtEquip_6.Text = .Item(8)
                        TxtEquip_5.Text = .Item(7)
                    Else
                        TxtEquip_6.Text = ""
                        TxtEquip_5.Text = ""
                    End If
				
                    If .Item(13) = 1 Then
                        ChkUtilisable.CheckState = System.Windows.Forms.CheckState.Checked
                    Else
                        ChkUtilisable.CheckState = System.Windows.Forms.CheckState.Unchecked
                    End If
				
                    ' int_ext is stored inverted: 0 shows as checked, and CmdVA0_Click writes a
                    ' checked box back as 0.
                    If .Item(20) = 0 Then
                        ChkIntExt.CheckState = System.Windows.Forms.CheckState.Checked
                    Else
                        ChkIntExt.CheckState = System.Windows.Forms.CheckState.Unchecked
                    End If
                End With

                ' niv 7 is the deepest level, so creating a child (item 2) is disabled there.
                If vRowDataset.Item(11) = 7 Then
                    TlbMenuElements.Items(2).Enabled = False
                Else
                    TlbMenuElements.Items(2).Enabled = True
                End If

                AfficheHabilitations()
                AfficheVSFPrets()

            End If
        End With
    End Sub
	
	''' <summary>
	''' Leaves edit mode: when the table has rows the grid returns and re-displays its current row
	''' from the cache, which also drops unsaved field edits; the toolbar is unlocked and the field
	''' frame locked again.
	''' </summary>
	Private Sub FinVA()
		If oDataSetEquip.Tables(0).Rows.Count Then
			C1FGDesti.Enabled = True
			C1FGDesti_Click(C1FGDesti, New System.EventArgs())
		End If
		
		ActionEnCours = False
		CmdVA0.Visible = False
		CmdVA1.Visible = False
		FraElements0.Enabled = False
		TlbMenuElements.Enabled = True
	End Sub
	
	''' <summary>
	''' Cancel only leaves edit mode; nothing is written to the database.
	''' </summary>
	Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
		FinVA()
		
	End Sub
	
    ''' <summary>
    ''' Writes the pending sibling creation, child creation or modification chosen by
    ''' NumActionEnCours, mirrors it in the grid without a full refill and reloads the cache.
    ''' </summary>
    Private Sub CmdVA0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA0.Click
		'Validation Annulation
		'A - Valide la modif, l'insertion ou la copie d'un équipement.
		Dim Niv, i As Short
		Dim strIdGFam, strIdFam As String
		Dim InUt As Short
		Dim IntExt As Short
		Dim vLevel As String
		Dim vIdElem, vIdSuper, vIdCopie As String
		Dim TabPnModif(6) As String
		
		On Error GoTo Err_VAO_Simple
		
		TxtEquip_0.Text = Trim(UCase(TxtEquip_0.Text))
		TxtEquip_4.Text = Trim(TxtEquip_4.Text)
		
		TxtEquip_9.Text = Trim(TxtEquip_9.Text)
		
		TxtEquip_10.Text = Trim(TxtEquip_10.Text)
		TxtEquip_11.Text = Trim(TxtEquip_11.Text)
		vIdElem = FcStr(TxtEquip_0.Text)
		
		' The group and family fields are filled and cleared together. If either one is empty,
		' both are stored as null.
		If TxtEquip_5.Text = "" Or TxtEquip_6.Text = "" Then
			strIdGFam = "null"
			strIdFam = "null"
		Else
			strIdGFam = FcStr(TxtEquip_5.Text)
			strIdFam = FcStr(TxtEquip_6.Text)
		End If
		
		' The boxes become stored flags: Utilisable checked gives 1, IntExt checked gives 0.
		If ChkUtilisable.CheckState = System.Windows.Forms.CheckState.Checked Then
			InUt = 1
		Else
			InUt = 0
		End If
		If ChkIntExt.CheckState = System.Windows.Forms.CheckState.Checked Then
			IntExt = 0
		Else
			IntExt = 1
		End If
		
		'Calcul de l'Id_Super si c'est une insertion ou copie:
		If oDataSetEquip.Tables(0).Rows.Count > 0 Then
			If vRowDataset.Item(11) > 1 Then
				If NumActionEnCours = 2 Then
					vIdSuper = CStr(C1FGDesti.Item(C1FGDesti.Row, 0))
				Else
					vIdSuper = C1FGDesti.Rows.Item(C1FGDesti.Row).Node.GetNode(NodeTypeEnum.Parent).Data
				End If
			End If
		End If
		
		'Modification
		If NumActionEnCours = 4 Then 
			'SQL transaction
			vIdCopie = FcStr(C1FGDesti.Item(C1FGDesti.Row, 0))
			' A level-7 element has no pn column of its own; any lower level also writes the new
			' id into the pn of its level, e.g. ",pn3=" plus the id for a level-3 element.
			If (vRowDataset.Item(11) = 7) Then
				vLevel = ""
			Else
				vLevel = ",pn" & vRowDataset.Item(11) & "=" & vIdElem
			End If
			oDataSetEquip.Dispose()
			vgTransaction = vgConnexion.BeginTransaction
			' From here errors jump to Err_VAO, which rolls back; after the commit the handler
			' switches back to Err_VAO_Simple, so a later error does not roll back a finished
			' transaction.
			On Error GoTo Err_VAO
			' With TypeBaseDeDonnees 2 a renamed id is also replaced in each descendant's path;
			' the updates that follow apply to the element row and to the rows of mvts_pieces,
			' uniques, pieces_sorties and retours that refer to it, for every database type.
			If TypeBaseDeDonnees = 2 Then
				'  idem que création + les pn
				'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet vgConnexion.BeginTransaction(). Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				ExecuteSQL("update elements set pn6=" & vIdElem & " where pn6=" & vIdCopie)
				ExecuteSQL("update elements set pn5=" & vIdElem & " where pn5=" & vIdCopie)
				ExecuteSQL("update elements set pn4=" & vIdElem & " where pn4=" & vIdCopie)
				ExecuteSQL("update elements set pn3=" & vIdElem & " where pn3=" & vIdCopie)
				ExecuteSQL("update elements set pn2=" & vIdElem & " where pn2=" & vIdCopie)
				ExecuteSQL("update elements set pn1=" & vIdElem & " where pn1=" & vIdCopie)
			End If
			ExecuteSQL("update elements set id_elem=" & vIdElem & vLevel & ",id_grpfam=" & strIdGFam & ",id_felem=" & strIdFam & ",id_second=" & FcStr(TxtEquip_4.Text) & ",des_elem=" & FcStr(TxtEquip_1.Text) & ",comm=" & FcStr(TxtEquip_2.Text) & ",utilisable=" & InUt & ",ref_compta=" & FcStr(TxtEquip_3.Text) & ",numtel=" & FcStr(TxtEquip_7.Text) & ",numport=" & FcStr(TxtEquip_8.Text) & ",email=" & FcStr(TxtEquip_9.Text) & ",int_ext=" & IntExt & ",emailsh=" & FcStr(TxtEquip_10.Text) & ",f_image=" & FcStr(TxtEquip_11.Text) & " where id_elem=" & vIdCopie)
			ExecuteSQL("update mvts_pieces set element=" & vIdElem & " where element=" & vIdCopie)
			ExecuteSQL("update uniques set elemreserv=" & vIdElem & " where elemreserv=" & vIdCopie)
			ExecuteSQL("update pieces_sorties set element=" & vIdElem & " where element=" & vIdCopie)
			'13/09 Maj des retours
			ExecuteSQL("update retours set element=" & vIdElem & " where element=" & vIdCopie)
			'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet vgConnexion.BeginTransaction(). Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			vgTransaction.Commit()
			vgBoolCalcEcrPiece = True
			On Error GoTo Err_VAO_Simple
			
			'cale: l'id est modifié: les 3 champs du grid à adapter.
			vgIdElem = TxtEquip_0.Text
			C1FGDesti.Item(C1FGDesti.Row, 0) = vgIdElem
			C1FGDesti.Item(C1FGDesti.Row, 1) = TxtEquip_1.Text
			
		Else 
			'SQL simple
			If oDataSetEquip.Tables(0).Rows.Count = 0 Then 
				Niv = 1
				For i = 2 To 6
                    TabPnModif(i) = "Null"
				Next 
			Else
				' A sibling (0) keeps the current row's level and a child (2) goes one level
				' deeper; both start from the current row's path. Example: the current row is at
				' level 2 with path A, B; a child C gets level 3 and path A, B, C, and a sibling D
				' gets level 2 and path A, D.
				If NumActionEnCours = 0 Then 
					Niv = vRowDataset.Item(11)
				Else
					Niv = vRowDataset.Item(11) + 1
				End If
				For i = 1 To 6
                    TabPnModif(i) = FcStr(vRowDataset.Item(i))
				Next 
				
			End If
			' Level 7 has no pn column of its own, so the inherited path is stored unchanged.
			If Niv < 7 Then TabPnModif(Niv) = vIdElem
			oDataSetEquip.Dispose()
			
            ' Values are given by position in the order AfficheSelection reads by index: id_elem,
            ' pn1..pn6, id_grpfam, id_felem, id_second, des_elem, niv, comm, utilisable,
            ' ref_compta, 0, numtel, numport, email, 0, int_ext, 0, emailsh, f_image.
            ExecuteSQL("insert into elements values(" & vIdElem & "," & TabPnModif(1) & "," & TabPnModif(2) & "," & TabPnModif(3) & "," & TabPnModif(4) & "," & TabPnModif(5) & "," & TabPnModif(6) & "," & strIdGFam & "," & strIdFam & "," & FcStr(TxtEquip_4.Text) & "," & FcStr(TxtEquip_1.Text) & "," & Niv & "," & FcStr(TxtEquip_2.Text) & "," & InUt & "," & FcStr(TxtEquip_3.Text) & ",0," & FcStr(TxtEquip_7.Text) & "," & FcStr(TxtEquip_8.Text) & "," & FcStr(TxtEquip_9.Text) & ",0," & IntExt & ",0," & FcStr(TxtEquip_10.Text) & "," & FcStr(TxtEquip_11.Text) & ")")
			
			If NumActionEnCours = 0 Then
				' First element in an empty grid: it is added as a level-1 node, and the toolbar
				' items disabled for the empty table are enabled again.
				If C1FGDesti.Rows.Count = 1 Then
					C1FGDesti.AddItem(TxtEquip_0.Text & Chr(9) & TxtEquip_1.Text)
					C1FGDesti.Rows(1).IsNode = True
					C1FGDesti.Rows(1).Node.Level = 1
					For i = 2 To 14 Step 2
						TlbMenuElements.Items.Item(i).Enabled = True
					Next i
					C1FGDesti.Row = 1
				Else
					' A sibling is inserted at the current row's index with the current level; the
					' selection then steps back one row before that row is made a node.
					Niv = C1FGDesti.Rows(C1FGDesti.Row).Node.Level
					C1FGDesti.AddItem(TxtEquip_0.Text & Chr(9) & TxtEquip_1.Text, C1FGDesti.Row)
					C1FGDesti.Row = C1FGDesti.Row - 1
					C1FGDesti.Rows(C1FGDesti.Row).IsNode = True
					C1FGDesti.Rows.Item(C1FGDesti.Row).Node.Level = Niv
				End If
			Else
				' A child goes directly below the current row, one level deeper, and becomes the
				' selected row.
				Niv = C1FGDesti.Rows.Item(C1FGDesti.Row).Node.Level
				C1FGDesti.AddItem(TxtEquip_0.Text & Chr(9) & TxtEquip_1.Text, C1FGDesti.Row + 1)
				C1FGDesti.Row = C1FGDesti.Row + 1
				C1FGDesti.Rows.Item(C1FGDesti.Row).IsNode = True
				C1FGDesti.Rows.Item(C1FGDesti.Row).Node.Level = Niv + 1
			End If
			vgIdElem = TxtEquip_0.Text
		End If
		' The cache is reloaded before the click handler re-displays the row, so AfficheSelection
		' finds the new or renamed id.
		Lectureelements()
		'On repasse par l'Option Pdct pour "colorer l'inutilisablité du produit
		Dim rngUnite As CellRange = C1FGDesti.GetCellRange(C1FGDesti.Row, 0, C1FGDesti.Row, 1)
		' Only the affected row's style is set here, since the grid is not refilled.
		If InUt = 0 Then
			rngUnite.Style = inutileStyle
		Else
			rngUnite.Style = C1FGDesti.Styles(CellStyleEnum.Normal)
		End If
		If oDataSetEquip.Tables(0).Rows.Count <> 0 Then
			C1FGDesti.Enabled = True
			C1FGDesti_Click(C1FGDesti, New System.EventArgs())
		End If
		FinVA()
		
		Exit Sub

' A failure inside the transaction rolls it back, shows the message and reloads the cache;
' Err_VAO_Simple does the same without a rollback, and neither path calls FinVA, so edit mode
' stays on.
Err_VAO: 
		'UPGRADE_WARNING: Impossible de résoudre la propriété par défaut de l'objet vgConnexion.BeginTransaction(). Cliquez ici pour plus d'informations : 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		vgTransaction.Rollback()
		Obj_Res_SYP.Message(26, "")
		Lectureelements()
		Exit Sub

Err_VAO_Simple: 
		Obj_Res_SYP.Message(26, "")
		Lectureelements()
	End Sub
	
	''' <summary>
	''' Opens the group and family tree chooser; a valid choice fills both fields and anything else
	''' clears both, so they are always set or empty together as CmdVA0_Click expects.
	''' </summary>
	Private Sub CmdGroupe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdGroupe.Click
		NumDElem = 1
		SelectGroupe = False
		Dim FrmDArboElem As New FrmDArboElem
		FrmDArboElem.ShowDialog()
		If RetourValide = True Then
			TxtEquip_5.Text = FrmDArboElem.LblChoix0.Text
			TxtEquip_6.Text = FrmDArboElem.LblChoix1.Text
		Else
			TxtEquip_5.Text = ""
			TxtEquip_6.Text = ""
		End If
		FrmDArboElem.Dispose()
	End Sub
	
	''' <summary>
	''' A right click on a loan row publishes the element id and loan number, and attaches the
	''' shared loan context menu to the form.
	''' </summary>
	Private Sub C1FGPrets_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles C1FGPrets.MouseDown
		With C1FGPrets
			If e.Button = Windows.Forms.MouseButtons.Right And .Row > 0 Then
				vgIdElem_Info = TxtEquip_0.Text
                vgPret_Info = .Item(.Row, 0)
				Me.ContextMenuStrip = vgMenuPret
			End If
		End With
	End Sub
	
    ''' <summary>
    ''' The dialog opens on the current image path and its result is not checked, so a cancelled
    ''' dialog leaves FileName, and thus the text, unchanged; the working directory is reset
    ''' afterwards because the file dialog can change it.
    ''' </summary>
    Private Sub CmdImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdImage.Click
        ComDImageOpen.FileName = TxtEquip_11.Text
        ComDImageOpen.Title = LireChaine(58)
        ComDImageOpen.Filter = LireChaine(59)
        ComDImageOpen.FilterIndex = 1
        Try
            ComDImageOpen.ShowDialog()
            TxtEquip_11.Text = ComDImageOpen.FileName
        Catch
        End Try
        System.IO.Directory.SetCurrentDirectory(RepertoireApplication)
    End Sub
End Class
