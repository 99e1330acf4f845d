' Manages the users tab of the admin form, along with the print-model tree and the library-card
' templates. The toolbar handler switches between browsing and editing. MajChampsUtil fills the
' user fields from the utilisateurs table, turning the rights string into label colours.
' ConstruitChampDroits turns those colours back into a 60-character string. Three form fields
' carry state between the methods: CreerModifier is set by the toolbar and read by label clicks,
' and PasDePrenom is set by MajChampsUtil and read by SupprimeUtilisateur, so a user must be
' loaded before it is deleted. IdUtilEnCours is rebuilt from the text fields in both places.
Option Strict Off
Option Explicit On

Partial Friend Class FrmAdmin_Sypret
	Inherits System.Windows.Forms.Form

    'creer_modifier: variable à 0 si on crée un nouvel utilisateur via le bouton créer
    '                variable à 1 si on modifie un utilisateur via le bouton modifier

    'IdUtilEnCours: contient l'id en cours d'édition (utilisateur existant ou à créer)

    'Pasdeprenom: permet de déterminer l'existence de 2 utilisateurs ayant le même nom de famille
#Region "Module Utilisateur"


    ''''''''''''''''''''''''''''''''
    'GESTION DU MODULE UTILISATEURS
    ''''''''''''''''''''''''''''''''
    Private Sub TlbUtil_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _TlbUtil_Button1.Click, _TlbUtil_Button2.Click, _TlbUtil_Button3.Click, _TlbUtil_Button4.Click, _TlbUtil_Button5.Click
        'Evènement de toolbar créer/modifier/supprimer/annuler
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)

        ' The action depends on the clicked item's position in its toolbar, not on the item
        ' itself. Only positions 0, 2 and 4 do anything, so reordering the toolbar items changes
        ' the behaviour.
        Select Case Button.Owner.Items.IndexOf(Button)

            Case 0, 2   'Création d'un nouvel utilisateur ou modification d'un utilisateur
                ' Creating and modifying both lock the main toolbar and the list and unlock the
                ' edit frame, so the selection cannot change while fields are edited. CmdVA0 and
                ' CmdVA1 take the place of TlbUtil.
                TlbPrincipale.Enabled = False
                LstvUtil.Enabled = False
                TlbUtil.Visible = False
                FraUtil.Enabled = True
                CmdVA0.Visible = True
                CmdVA1.Visible = True

                ' CreerModifier receives the item index itself, so it is 0 for creation and 2 for
                ' modification. LblDroits_Click lets rights be toggled only while it is not -1.
                CreerModifier = Button.Owner.Items.IndexOf(Button)

                If CreerModifier = 0 Then
                    'création d'un nouvel utilisateur
                    TxtUtil0.Text = ""
                    TxtUtil1.Text = ""
                    TxtUtil2.Text = ""
                    TxtUtil3.Text = ""
                    TxtUtil4.Text = ""
                    TxtUtil5.Text = ""
                    ChkIdUtil1.CheckState = System.Windows.Forms.CheckState.Unchecked
                    ChkIdUtil3.CheckState = System.Windows.Forms.CheckState.Unchecked
                    ' Every rights label starts green, which AffecteValDroits maps to code 1. A
                    ' new user's rights therefore start as 1 at positions 1-4, 11, 12, 21, 22 and
                    ' 31.
                    LblDroitsM1_0.ForeColor = System.Drawing.Color.Green
                    LblDroitsM1_1.ForeColor = System.Drawing.Color.Green
                    LblDroitsM1_2.ForeColor = System.Drawing.Color.Green
                    LblDroitsM1_3.ForeColor = System.Drawing.Color.Green
                    LblDroitsM2_0.ForeColor = System.Drawing.Color.Green
                    LblDroitsM2_1.ForeColor = System.Drawing.Color.Green
                    LblDroitsM3_0.ForeColor = System.Drawing.Color.Green
                    LblDroitsM3_1.ForeColor = System.Drawing.Color.Green
                    LblDroitsM4_0.ForeColor = System.Drawing.Color.Green
                Else
                    'modification d'un utilisateur existant
                    'Cela servira à creer l'id_util du user existant
                    CreationId_Util()
                End If

            Case 4 'bouton suppression d'utilisateur
                ' Dialogue sets ReponseOui from the user's answer, and the database is changed
                ' only when it is True.
                Dialogue(82, 83)
                If ReponseOui = True Then SupprimeUtilisateur()

        End Select

    End Sub
    ''' <summary>
    ''' Deletes the user shown in the fields. The id is rebuilt as trigramme plus nom with the same
    ''' rule as CreationId_Util, so TxtUtil2 and TxtUtil0 must still hold the values loaded by
    ''' MajChampsUtil.
    ''' </summary>
    Private Sub SupprimeUtilisateur()
        'supression d'un utilisateur: on supprime toutes les références dans MvtsPieces et PRets
        'puis on modifie les prêts en cours
        IdUtilEnCours = Mid(TxtUtil2.Text & TxtUtil0.Text, 1, 20)

        ' References in mvts_pieces and prets are cleared before the user row is removed. Those
        ' rows survive with a null id_util instead of pointing to an id that no longer has a user.
        ExecuteSQL("update mvts_pieces set id_util=null where id_util=" & FcStr(IdUtilEnCours))
        ExecuteSQL("update prets set id_util=null where id_util=" & FcStr(IdUtilEnCours))
        If PasDePrenom Then
            ' When PasDePrenom is set, the prenom cannot be matched, so only the selected id is
            ' deleted.
            ExecuteSQL("delete from utilisateurs where id_util=" & FcStr(IdUtilEnCours))
        Else
            ' Removes every row with the focused nom and prenom pair, which is more than one row
            ' if several users share both.
            ExecuteSQL("delete from utilisateurs where nom=" & FcStr(LstvUtil.FocusedItem.Text) & " and prenom=" & FcStr(LstvUtil.FocusedItem.SubItems.Item(1).Text))
        End If

        ' The list is rebuilt before the focus is reset, because the previously focused item
        ' belonged to the deleted user.
        RemplirLstvUtil()
        ' The first user is selected only if at least one user remains after the refill.
        If LstvUtil.Items.Count > 0 Then
            LstvUtil.FocusedItem = LstvUtil.Items.Item(0)
            MajChampsUtil()
        End If

    End Sub
    ''' <summary>
    ''' Sets the print-model fields and toolbar items from the selected node's icon. ImageIndex 3
    ''' loads a model row by the node's text. ImageIndex 2 clears the fields and enables only item
    ''' 0. Any other index clears the fields and disables items 0, 2 and 4.
    ''' </summary>
    Private Sub MajChampsModImp()
        'Remplit les champs du Treeview trvmodimp
        Dim rs As DataSet

        If TrvModImp.SelectedNode.ImageIndex = 3 Then
            TlbModeles.Items.Item(0).Enabled = True
            TlbModeles.Items.Item(2).Enabled = True
            TlbModeles.Items.Item(4).Enabled = True
            OuvrirDataSet("select * from modeles_imp where modele=" & FcStr(TrvModImp.SelectedNode.Text), rs)

            ' If no row has that model name, the text boxes keep whatever they showed before.
            If rs.Tables(0).Rows.Count > 0 Then
                TxtModImp0.Text = rs.Tables(0).Rows(0).Item(0)
                TxtModImp1.Text = rs.Tables(0).Rows(0).Item(1)
                ' A negative third column, for example -1, selects RdbModImp1. Zero or above, for
                ' example 0, selects RdbModImp0.
                If rs.Tables(0).Rows(0).Item(2) < 0 Then
                    RdbModImp1.Checked = True
                Else
                    RdbModImp0.Checked = True
                End If

            End If

            rs.Dispose()
        Else
            TxtModImp0.Text = ""
            TxtModImp1.Text = ""
            RdbModImp0.Checked = True

            If TrvModImp.SelectedNode.ImageIndex = 2 Then

                TlbModeles.Items.Item(0).Enabled = True
                TlbModeles.Items.Item(2).Enabled = False
                TlbModeles.Items.Item(4).Enabled = False


            Else
                TlbModeles.Items.Item(0).Enabled = False
                TlbModeles.Items.Item(2).Enabled = False
                TlbModeles.Items.Item(4).Enabled = False

            End If

        End If

    End Sub
    ''' <summary>
    ''' Loads the focused list item's user into the fields and sets PasDePrenom, which
    ''' SupprimeUtilisateur later uses to choose between deleting by id and deleting by nom plus
    ''' prenom.
    ''' </summary>
    Private Sub MajChampsUtil()
        'Fonction de remplissage des champs de l'utilisateur sélectionné
        'des lecteurs
        Dim rs As DataSet

        'pour tenir compte qu'il peut etre enregistré 2 utilisateurs de même nom de famille
        OuvrirDataSet("select * from utilisateurs where nom=" & FcStr(LstvUtil.FocusedItem.Text) & " and prenom=" & FcStr(LstvUtil.FocusedItem.SubItems.Item(1).Text), rs)
        PasDePrenom = False

        ' No row for nom+prenom: fall back to nom only and take the first matching row.
        ' PasDePrenom records this; deletion then goes by the id of the row shown.
        If rs.Tables(0).Rows.Count = 0 Then
            PasDePrenom = True
            rs.Dispose()
            OuvrirDataSet("select * from utilisateurs where nom=" & FcStr(LstvUtil.FocusedItem.Text), rs)
        End If

        ' Rows(0) is read without a count check, so the nom-only query must return at least one
        ' row. With several matches, only the first is shown.
        TxtUtil0.Text = rs.Tables(0).Rows(0).Item(1)    'nom
        TxtUtil1.Text = rs.Tables(0).Rows(0).Item(2)    'prenom
        TxtUtil2.Text = rs.Tables(0).Rows(0).Item(3)    'trigramme
        ' Columns 7 and 11 are compared with 1. A value of 1 checks the box, and any other value
        ' leaves it unchecked.
        If rs.Tables(0).Rows(0).Item(7) = 1 Then
            ChkIdUtil3.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            ChkIdUtil3.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        ' Columns 8 to 10 may be null. A DBNull value is replaced by an empty string, since
        ' converting DBNull to a String throws.
        If IsDBNull(rs.Tables(0).Rows(0).Item(8)) Then
            TxtUtil3.Text = ""
        Else
            TxtUtil3.Text = rs.Tables(0).Rows(0).Item(8)    'responsable
        End If
        If IsDBNull(rs.Tables(0).Rows(0).Item(9)) Then
            TxtUtil4.Text = ""
        Else
            TxtUtil4.Text = rs.Tables(0).Rows(0).Item(9)    'fonctions
        End If
        If IsDBNull(rs.Tables(0).Rows(0).Item(10)) Then
            TxtUtil5.Text = ""
        Else
            TxtUtil5.Text = rs.Tables(0).Rows(0).Item(10)   'email
        End If
        If rs.Tables(0).Rows(0).Item(11) = 1 Then
            ChkIdUtil1.CheckState = System.Windows.Forms.CheckState.Checked   'identif necess?
        Else
            ChkIdUtil1.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        'module utilisateurs
        LblDroitsM1_0.ForeColor = AffecteCouleur(CChar(Mid(rs.Tables(0).Rows(0).Item(6), 1, 1)))
        ' Column 6 is the rights string, read one character per label: positions 1-4 for users,
        ' 11-12 for cards, 21-22 for models and 31 for administration. For example, a string
        ' starting 1102 makes M1_0 and M1_1 green, M1_2 red and M1_3 blue.
        LblDroitsM1_1.ForeColor = AffecteCouleur(CChar(Mid(rs.Tables(0).Rows(0).Item(6), 2, 1)))
        LblDroitsM1_2.ForeColor = AffecteCouleur(CChar(Mid(rs.Tables(0).Rows(0).Item(6), 3, 1)))
        LblDroitsM1_3.ForeColor = AffecteCouleur(CChar(Mid(rs.Tables(0).Rows(0).Item(6), 4, 1)))

        'module cartes biblioth: 
        LblDroitsM2_0.ForeColor = AffecteCouleur(CChar(Mid(rs.Tables(0).Rows(0).Item(6), 11, 1)))
        LblDroitsM2_1.ForeColor = AffecteCouleur(CChar(Mid(rs.Tables(0).Rows(0).Item(6), 12, 1)))

        'module modeles: 
        LblDroitsM3_0.ForeColor = AffecteCouleur(CChar(Mid(rs.Tables(0).Rows(0).Item(6), 21, 1)))
        LblDroitsM3_1.ForeColor = AffecteCouleur(CChar(Mid(rs.Tables(0).Rows(0).Item(6), 22, 1)))

        'module administration: 
        LblDroitsM4_0.ForeColor = AffecteCouleur(CChar(Mid(rs.Tables(0).Rows(0).Item(6), 31, 1)))

        rs.Dispose()

    End Sub

    ''' <summary>
    ''' Maps one rights character to a label colour: 0 is red, 1 is green and 2 is blue. Any other
    ''' character leaves the result at the default Color value.
    ''' </summary>
    Private Function AffecteCouleur(ByVal iValc As Char) As System.Drawing.Color
        'retourne la couleur en fonction de la lettre, qui est
        'stockée dans "droits" dans la table utilisateurs
        Select Case iValc
            Case "0"
                AffecteCouleur = System.Drawing.Color.Red
            Case "1"
                AffecteCouleur = System.Drawing.Color.Green
            Case "2"
                AffecteCouleur = System.Drawing.Color.Blue
        End Select
    End Function
    ''' <summary>
    ''' Resets the card-template tab to empty fields, paper index 1 and all nine display options
    ''' unchecked. This is the same state MajChampsCB produces for display values of 0.
    ''' </summary>
    Private Sub EffaceCB()
        TxtCB0.Text = ""
        TxtCB1.Text = ""
        TxtCB2.Text = ""
        TxtCB3.Text = ""
        TxtCB4.Text = ""
        TxtCB5.Text = ""
        TxtCB6.Text = ""
        TxtCB7.Text = ""
        TxtCB8.Text = ""
        TxtCB9.Text = ""
        TxtCB10.Text = ""

        CboPapier.SelectedIndex = 1

        ChkVoir0.CheckState = System.Windows.Forms.CheckState.Unchecked
        TxtPosition0.Text = ""

        ChkVoir1.CheckState = System.Windows.Forms.CheckState.Unchecked
        TxtPosition1.Text = ""

        ChkVoir2.CheckState = System.Windows.Forms.CheckState.Unchecked
        TxtPosition2.Text = ""

        ChkVoir3.CheckState = System.Windows.Forms.CheckState.Unchecked
        TxtPosition3.Text = ""

        ChkVoir4.CheckState = System.Windows.Forms.CheckState.Unchecked
        TxtPosition4.Text = ""

        ChkVoir5.CheckState = System.Windows.Forms.CheckState.Unchecked
        TxtPosition5.Text = ""

        ChkVoir6.CheckState = System.Windows.Forms.CheckState.Unchecked
        TxtPosition6.Text = ""

        ChkVoir7.CheckState = System.Windows.Forms.CheckState.Unchecked
        TxtPosition7.Text = ""

        ChkVoir8.CheckState = System.Windows.Forms.CheckState.Unchecked
        TxtPosition8.Text = ""
    End Sub
    Private Sub MajChampsCB()
        'Remplit les champs de l'onglet Modeles de cartes biblio avec la carte sélectionnée
        Dim rs As DataSet

        ' The row is found by id_modcb taken from the focused card item's text. Rows(0) is read
        ' without a count check, so that id must exist in mod_cb.
        OuvrirDataSet("select * from mod_cb where id_modcb=" & FcStr(LstvCB.FocusedItem.Text), rs)
        TxtCB0.Text = rs.Tables(0).Rows(0).Item(0)  'Format NB cartes horizontal
        TxtCB1.Text = rs.Tables(0).Rows(0).Item(1)  'Format NB cartes vertical

        If rs.Tables(0).Rows(0).Item(2) = 0 Then
            RdbCodif0.Checked = True
        Else
            RdbCodif1.Checked = True
        End If
        TxtCB2.Text = rs.Tables(0).Rows(0).Item(5)  'marges gauche et droite
        TxtCB3.Text = rs.Tables(0).Rows(0).Item(6)  'marges haut et bas
        TxtCB4.Text = rs.Tables(0).Rows(0).Item(9)  'largeur cartes cm
        TxtCB5.Text = rs.Tables(0).Rows(0).Item(10)
        TxtCB6.Text = rs.Tables(0).Rows(0).Item(8)  'Taille de la police en mm
        TxtCB7.Text = rs.Tables(0).Rows(0).Item(7)  'nombre de lignes de codif
        TxtCB8.Text = rs.Tables(0).Rows(0).Item(12)
        TxtCB9.Text = rs.Tables(0).Rows(0).Item(11)
        TxtCB10.Text = rs.Tables(0).Rows(0).Item(13)

        ' Paper values 0, 1 and 2 select the matching combo index, and any other value, for
        ' example 5, selects index 3.
        If rs.Tables(0).Rows(0).Item(3) = 0 Then
            CboPapier.SelectedIndex = 0
        ElseIf rs.Tables(0).Rows(0).Item(3) = 1 Then
            CboPapier.SelectedIndex = 1
        ElseIf rs.Tables(0).Rows(0).Item(3) = 2 Then
            CboPapier.SelectedIndex = 2
        Else
            CboPapier.SelectedIndex = 3
        End If

        If rs.Tables(0).Rows(0).Item(4) = 0 Then
            RdbOrient0.Checked = True
        Else
            RdbOrient1.Checked = True
        End If

        'voir les champs d'informations
        If rs.Tables(0).Rows(0).Item(14) > 0 Then
            ' Columns 14 to 22 each hold the position of one information field. A value above
            ' zero, for example 3, checks the box and shows 3. Zero or less unchecks it and clears
            ' the position.
            ChkVoir0.CheckState = System.Windows.Forms.CheckState.Checked
            TxtPosition0.Text = rs.Tables(0).Rows(0).Item(14)
        Else
            ChkVoir0.CheckState = System.Windows.Forms.CheckState.Unchecked
            TxtPosition0.Text = ""
        End If

        If rs.Tables(0).Rows(0).Item(15) > 0 Then
            ChkVoir1.CheckState = System.Windows.Forms.CheckState.Checked
            TxtPosition1.Text = rs.Tables(0).Rows(0).Item(15)
        Else
            ChkVoir1.CheckState = System.Windows.Forms.CheckState.Unchecked
            TxtPosition1.Text = ""
        End If

        If rs.Tables(0).Rows(0).Item(16) > 0 Then
            ChkVoir2.CheckState = System.Windows.Forms.CheckState.Checked
            TxtPosition2.Text = rs.Tables(0).Rows(0).Item(16)
        Else
            ChkVoir2.CheckState = System.Windows.Forms.CheckState.Unchecked
            TxtPosition2.Text = ""
        End If

        If rs.Tables(0).Rows(0).Item(17) > 0 Then
            ChkVoir3.CheckState = System.Windows.Forms.CheckState.Checked
            TxtPosition3.Text = rs.Tables(0).Rows(0).Item(17)
        Else
            ChkVoir3.CheckState = System.Windows.Forms.CheckState.Unchecked
            TxtPosition3.Text = ""
        End If

        If rs.Tables(0).Rows(0).Item(18) > 0 Then
            ChkVoir4.CheckState = System.Windows.Forms.CheckState.Checked
            TxtPosition4.Text = rs.Tables(0).Rows(0).Item(18)
        Else
            ChkVoir4.CheckState = System.Windows.Forms.CheckState.Unchecked
            TxtPosition4.Text = ""
        End If

        If rs.Tables(0).Rows(0).Item(19) > 0 Then
            ChkVoir5.CheckState = System.Windows.Forms.CheckState.Checked
            TxtPosition5.Text = rs.Tables(0).Rows(0).Item(19)
        Else
            ChkVoir5.CheckState = System.Windows.Forms.CheckState.Unchecked
            TxtPosition5.Text = ""
        End If

        If rs.Tables(0).Rows(0).Item(20) > 0 Then
            ChkVoir6.CheckState = System.Windows.Forms.CheckState.Checked
            TxtPosition6.Text = rs.Tables(0).Rows(0).Item(20)
        Else
            ChkVoir6.CheckState = System.Windows.Forms.CheckState.Unchecked
            TxtPosition6.Text = ""
        End If

        If rs.Tables(0).Rows(0).Item(21) > 0 Then
            ChkVoir7.CheckState = System.Windows.Forms.CheckState.Checked
            TxtPosition7.Text = rs.Tables(0).Rows(0).Item(21)
        Else
            ChkVoir7.CheckState = System.Windows.Forms.CheckState.Unchecked
            TxtPosition7.Text = ""
        End If

        If rs.Tables(0).Rows(0).Item(22) > 0 Then
            ChkVoir8.CheckState = System.Windows.Forms.CheckState.Checked
            TxtPosition8.Text = rs.Tables(0).Rows(0).Item(22)
        Else
            ChkVoir8.CheckState = System.Windows.Forms.CheckState.Unchecked
            TxtPosition8.Text = ""
        End If

        rs.Dispose()

    End Sub
    ''' <summary>
    ''' Inverse of AffecteCouleur: red gives 0, green gives 1 and blue gives 2. Any other colour
    ''' leaves the result at the default Char.
    ''' </summary>
    Private Function AffecteValDroits(ByVal objCouleur As System.Drawing.Color) As Char

        'affectation du code de droits en fonction de la couleur
        Select Case objCouleur
            Case Color.Red
                AffecteValDroits = "0"
            Case Color.Blue
                AffecteValDroits = "2"
            Case Color.Green
                AffecteValDroits = "1"
        End Select
    End Function
    ''' <summary>
    ''' Builds the rights string in the layout MajChampsUtil reads. It holds 4 user codes, 6 zeros,
    ''' 2 card codes, 8 zeros, 2 model codes, 8 zeros, 1 admin code, then 9 and 20 zeros, for 60
    ''' characters in all.
    ''' </summary>
    Private Function ConstruitChampDroits() As String
        'construit le code de droits pour chaque ligne de gestion d'un utilisateur

        'module utilisateurs
        ConstruitChampDroits = AffecteValDroits(LblDroitsM1_0.ForeColor) & AffecteValDroits(LblDroitsM1_1.ForeColor) & AffecteValDroits(LblDroitsM1_2.ForeColor) & AffecteValDroits(LblDroitsM1_3.ForeColor)
        ' Six zeros fill positions 5-10 so that the card codes land at 11 and 12.
        ConstruitChampDroits = ConstruitChampDroits & "000000"

        'module cartes biblio : 
        ConstruitChampDroits = ConstruitChampDroits & AffecteValDroits(LblDroitsM2_0.ForeColor) & AffecteValDroits(LblDroitsM2_1.ForeColor)
        ' Positions 13-20 pad the string up to the model codes at 21 and 22.
        ConstruitChampDroits = ConstruitChampDroits & "00000000"

        'module modèles : 
        ConstruitChampDroits = ConstruitChampDroits & AffecteValDroits(LblDroitsM3_0.ForeColor) & AffecteValDroits(LblDroitsM3_1.ForeColor)
        ' Positions 23-30 pad the string up to the admin code at 31.
        ConstruitChampDroits = ConstruitChampDroits & "00000000"

        'module admin : 
        ConstruitChampDroits = ConstruitChampDroits & AffecteValDroits(LblDroitsM4_0.ForeColor)
        ' Nine zeros bring the string to 40 characters, and the final twenty bring it to 60.
        ConstruitChampDroits = ConstruitChampDroits & "000000000"

        'reste 
        ConstruitChampDroits = ConstruitChampDroits & "00000000000000000000"
    End Function
    ''' <summary>
    ''' Each click on a rights label moves its colour one step through Scroll_Couleur, so its code
    ''' goes from 0 to 2 to 1 and back to 0.
    ''' </summary>
    Private Sub LblDroits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        LblDroitsM4_0.Click, LblDroitsM3_1.Click, LblDroitsM3_0.Click, LblDroitsM2_1.Click, _
        LblDroitsM2_0.Click, LblDroitsM1_3.Click, LblDroitsM1_2.Click, LblDroitsM1_1.Click, LblDroitsM1_0.Click
        ' Clicks are ignored while CreerModifier is -1.
        If CreerModifier <> -1 Then
            sender.forecolor = Scroll_Couleur(sender.forecolor)
        End If
    End Sub
    ''' <summary>
    ''' Red becomes blue and blue becomes green. Green or any other colour becomes red, so a label
    ''' in an unexpected colour is reset to red on its first click.
    ''' </summary>
    Private Function Scroll_Couleur(ByVal Objcouleur As System.Drawing.Color) As System.Drawing.Color
        'Appele par la procédure LblDroits_Click()
        If Objcouleur = Color.Red Then
            Scroll_Couleur = Color.Blue
        ElseIf Objcouleur = Color.Blue Then
            Scroll_Couleur = Color.Green
        Else
            Scroll_Couleur = Color.Red
        End If
    End Function
    ''' <summary>
    ''' The id is the trigramme followed by the nom, cut to 20 characters. For example, trigramme
    ''' ABC with an 18-letter nom gives 21 characters, and the nom's last letter is dropped.
    ''' </summary>
    Private Sub CreationId_Util()
        'creer l'id_util
        IdUtilEnCours = Mid(TxtUtil2.Text & TxtUtil0.Text, 1, 20)
    End Sub
    ''' <summary>
    ''' Runs on every node selection, so the fields and toolbar items always match the node just
    ''' selected.
    ''' </summary>
    Private Sub TrvModImp_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TrvModImp.AfterSelect
        'appele quand un noeud du treeview est sélectionné
        'remplit les champs texte et le radiobtn
        MajChampsModImp()

    End Sub
#End Region
End Class
