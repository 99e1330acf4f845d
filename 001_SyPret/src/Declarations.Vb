Module Declarations
    '========================================================
    '= Déclarations des variables globales                  =
    '========================================================

    '========================================================
    '================ Variables de connexion ================
    '========================================================
    Public Obj_Res_SYP As New ObjNet_API_SyPret.ClRSyP 'Objet ressource (langue)
    Public Obj_Dates_SYP As New ObjNet_API_SyPret.CL_SyPDate 'Objet saisie des dates
    Public MdPStr1, MdPStr2, MdPStr3, MdPStr4 As String
    Public ObjImpression As New Melnotra_ObjImpression64.classe_ObjImpression 'Objet impression documents
    Public Imprimante As New Printing.PrintDocument 'déclaration du document à imprimer (utilisé pour vérifier les dimensions du support)
    'Connexion à la base de données
    Public TypeBaseDeDonnees As Short
    Public vgstrConnexionBdd As String
    Public vgConnexion As System.Data.OleDb.OleDbConnection
    Public vgTransaction As System.Data.OleDb.OleDbTransaction
    Public vgNomBdD, vgNomServeur, vgUserBdD, vgPasswBdD As String
    Public RepertoireApplication As String
    Public vgTypeImport As Short

    '================Interdire Doublon sur no de serie=================
    Public iInterdireDblonNS As Short
    '=========================================================
    '============= Variables de l'utilisateur ================
    '=========================================================
    Public vgId_Util, vgNomUtil, vgPrenomUtil As String
    Public vgMethEnvoiMail As Short
    Public DroitsTLBEnvi, DroitsTLBPieces, DroitsTLBAcquisitions, DroitsTLBAnalyses As String
    Public vgEmailUtil As String
    Public vgUtilImprime As Short
    '==============================================================================
    '============= Variables pour l'affichage des nombres, des dates ==============
    '==============================================================================
    Public vgPiecesPB As Short
    Public vgStrSepDate, vgStrSepHeure, vgStrSepDecimal As String
    Public vgNbDeci As Short

    '=========================================================
    '============= Variable devise BE ================
    '=========================================================
    Public vgDevise As String
    '=========================================================
    '======== Variables codes barres, gestion financière et verifications ========
    '=========================================================
    Public vgUtiliseCB, vgGestCB As Short
    Public vgUtilBE, vgGestionFinanciere As Short
    '=========================================================
    '============= Variables Signature ================
    '=========================================================
    Public vgSignatures As Short
    Public vgStrDossierSignatures As String

    '=========================================================
    '======== Variables formats de saisie de date ========
    '=========================================================
    Public FD_Ecr, FDH_Ecr As String

    '=========================================================
    '======== Variables génerales pret ========
    '=========================================================
    Public vgNumPret As String
    Public vgActionPret As Short
    Public vgNLPret As Short
    Public vgNumLigneCde As Short
    Public vgNumLigneRepa As Short
    Public vgActionLignePret As Short
    Public vgNumPretChoisi As String
    Public vgZoneEchange As String
    Public RetourValide As Boolean
    Public SelectGroupe As Boolean
    Public NumDElem As Short
    Public vgDernValCrea As String

    '========================================================
    '============ pieces et coll d'équipement ==============
    '========================================================
    Public vgTypeChoixG As Short
    Public ValObligPositive As Boolean
    Public vgInutilisableOK As Boolean
    Public vgGestVerif As Boolean
    Public vgiNatureEntretien As Short

    '========================================================
    '=============== Liste des menus contextuels ==============
    '========================================================
    Public vgMenuPiece, vgMenuEquipement, vgMenuBS, vgMenuPrGrid, vgMenuPret As ContextMenuStrip

    '========================================================
    '=============== Formulaires instanciés ==============
    '========================================================
    Public vgFrmRechDesti As FrmRechDesti
    Public vgFrmCommandes As FrmCommandes
    Public vgFrmPieces As FrmPieces
    Public vgBoolCalcEcrPiece As Boolean
    Public vgFrmLigneLivr As FrmLigneLivr
    '=========================================================
    '=============== RECUPERER : Eques,pieces ... ==============
    '=========================================================
    Public vgIdElem, vgLibElem, vgIdGroupeEquip, vgIdFamilleEquip As String
    Public SelGrEquip As Short
    Public TypeSelEquip As Short
    Public vgIdGroupe, vgIdFamille, vgIdMagasin, vgIdAdresse, vgIdPiece As String
    Public vgActionUniques As Short
    Public vgEtatUniquesChoisis As Short
    Public vgControleDateMvtUnique As Short
    Public vgDateDepMvt As Date
    Public vgDateRetMvt As Date
    Public vgNS As String
    Public vgQteUniques As Short
    Public vgDesignPiece As String
    Public vgIdPiece_Info, vgIdTiers_Info, vgIdElem_Info, vgPret_Info As String
    '=========================================================
    '========== Variables utilisées par le PrGrid ============
    '=========================================================
    Public vgC1FGPrGrid As C1.Win.C1FlexGrid.C1FlexGrid
    Public vgTitrePrGrid As String

    '=========================================================
    '============= Variables Commandes et réparations =========
    '=========================================================
    Public vgIdCde, vgIdRepa As String
    Public vgEtatCde, vgActionCde, vgActionRepa As Short
    Public vgIdTiers As String
    Public vgTypeLigneCde As Short
    Public vgActionLigneCde As Short
    Public vgDateCreaCde As Date
    Public vgDeviseCde As String
    Public vgValChange As Single

    'Variable stockant le paramétrage d'appel des magasins et adresses dans les formulaires de pièces
    Public vgParamMagAdr As Short

    '=========================================================
    '============= Variables principales =========
    '=========================================================
    Public vgStrEtatDispo, vgstrEtatEnPret, vgstrEtatEnRepa, vgstrEtatEnVerif As String
    '=========================================================
    '============= Variables signature electronique =========
    '=========================================================
    Public vgBoolResultAcquisitionSignature As Boolean
    Public vgshCodeErreur As Short
    Public vgStrNomDuFichierSignature, vgStrTexteInclusSignature As String
    Public vgObjBitmapSignature As Bitmap
    Public vObjSignatureAvecTexte As Bitmap
    Public HauteurPapier As Single
    Public LargeurPapier As Single
    Public MargeHauteChoisie As Single
    Public MargeGaucheChoisie As Single
    Public NbColEtiq As Short
    Public NbLignEtiq As Short
    Public EspaceInterColonnes As Single
    Public EspaceInterLignes As Single
    Public HauteurEtiquette As Single
    Public LargeurEtiquette As Single

    Public strTabVocab(13) As String

    ''' <summary>
    ''' fonction PreparePapier cette function récupère les informations du papier et les comparent avec le
    ''' format de l'étiquette à imprimer. Elle retourne True si l'étiquette peut-être imprimée.
    ''' </summary>
    ''' <param name="objDataSet"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function PreparePapier(ByRef objDataSet As System.Data.DataSet) As Boolean

        If objDataSet.Tables(0).Rows.Count > 0 Then

            'Initialisation des variables
            Dim SingDefHardMarginXImprimante, SingDefHardMarginYImprimante As Single
            'Récupération des dimensions de la zone d'impression en fonction de l'orientation
            If Imprimante.PrinterSettings.DefaultPageSettings.Landscape Then
                LargeurPapier = Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.Height
                HauteurPapier = Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.Width
                SingDefHardMarginYImprimante = Imprimante.PrinterSettings.DefaultPageSettings.HardMarginY
                SingDefHardMarginXImprimante = Imprimante.PrinterSettings.DefaultPageSettings.HardMarginX
            Else
                HauteurPapier = Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.Height
                LargeurPapier = Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.Width
                SingDefHardMarginXImprimante = Imprimante.PrinterSettings.DefaultPageSettings.HardMarginY
                SingDefHardMarginYImprimante = Imprimante.PrinterSettings.DefaultPageSettings.HardMarginX
            End If

            'Récupération des dimensions du format d'impression
            MargeHauteChoisie = objDataSet.Tables(0).Rows(0)(9) * 3.937008F '***** Conversion en centièmes de pouce
            MargeGaucheChoisie = objDataSet.Tables(0).Rows(0)(10) * 3.937008F '***** Conversion en centièmes de pouce
            NbColEtiq = objDataSet.Tables(0).Rows(0)(6)
            NbLignEtiq = objDataSet.Tables(0).Rows(0)(5)
            EspaceInterColonnes = objDataSet.Tables(0).Rows(0)(11) * 3.937008F '***** Conversion en centièmes de pouce
            EspaceInterLignes = objDataSet.Tables(0).Rows(0)(12) * 3.937008F '***** Conversion en centièmes de pouce
            HauteurEtiquette = objDataSet.Tables(0).Rows(0)(8) * 3.937008F '***** Conversion en centièmes de pouce
            LargeurEtiquette = objDataSet.Tables(0).Rows(0)(7) * 3.937008F '***** Conversion en centièmes de pouce

            If LargeurPapier < (MargeGaucheChoisie + (NbColEtiq * LargeurEtiquette) + (NbColEtiq - 1) * EspaceInterColonnes) Then
                '***** Ecart entre les étiquettes trop grand
                Obj_Res_SYP.Message(568)
                Return False
            ElseIf HauteurPapier < (MargeHauteChoisie + (NbLignEtiq * HauteurEtiquette) + (NbLignEtiq - 1) * EspaceInterLignes) Then
                '***** Ecart entre les étiquettes trop grand
                Obj_Res_SYP.Message(567)
                Return False
            Else
                Return True
            End If

        Else
            Return False
        End If
    End Function

    '========================================================
    '= Fonctions d'affichage des formats de date et heure   =
    '========================================================
    Public Function AfficheStr(ByVal varChamp As String) As String
        Return varChamp
    End Function
    Public Function AfficheStr(ByVal varChamp As System.DBNull) As String
        Return ""
    End Function

    '0=Date / 1=Date et heure / autre=Heure
    Public Function AfficheDate(Optional ByVal iType As Integer = 0, Optional ByVal varChamp As Date = Nothing) As String
        Select Case iType
            Case 0
                Return varChamp.ToString(FD_Ecr)
            Case 1
                Return varChamp.ToString(FDH_Ecr)
            Case Else : Return varChamp.ToString("HH" + vgStrSepHeure + "mm" + vgStrSepHeure + "ss")
        End Select
    End Function

    Public Function AfficheDate(Optional ByVal iType As Integer = 0, Optional ByVal varChamp As System.DBNull = Nothing) As String
        Return ""
    End Function
    '========================================================
    '= Fonctions d'affichage des formats Numériques         =
    '========================================================
    Public Function AfficheNum(ByVal iType As Integer, ByVal varChamp As String) As String
        If iType = 4 Then
            Return varChamp
        ElseIf iType = 7 Then
            Dim sFormath As String = "{0:N" + CStr(CInt(vgNbDeci)) + "}"
            Return String.Format(sFormath, CDbl(varChamp))
        Else
            Return String.Format("{0:N2}", CDbl(varChamp))
        End If

    End Function

    Public Function AfficheNum(ByVal iType As Integer, ByVal varChamp As Single) As String
        If iType = 4 Then
            Return varChamp
        ElseIf iType = 7 Then
            Dim sFormath As String = "{0:N" + CStr(CInt(vgNbDeci)) + "}"
            Return String.Format(sFormath, varChamp)
        Else
            Return String.Format("{0:N2}", varChamp)
        End If
    End Function
    Public Function AfficheNum(ByVal iType As Integer, ByVal varChamp As Double) As String
        If iType = 4 Then
            Return varChamp
        ElseIf iType = 7 Then
            Dim sFormath As String = "{0:N" + CStr(CInt(vgNbDeci)) + "}"
            Return String.Format(sFormath, varChamp)
        Else
            Return String.Format("{0:N2}", varChamp)
        End If
    End Function
    Public Function AfficheNum(ByVal iType As Integer, ByVal varChamp As DBNull) As String
        If iType = 4 Then
            Return "0"
        ElseIf iType = 6 Then
            Return ""
        ElseIf iType = 5 Then
            Return String.Format("{0:N2}", 0)
        Else
            Dim sFormath As String = "{0:N" + CStr(CInt(vgNbDeci)) + "}"
            Return String.Format(sFormath, 0)
        End If
    End Function

    Public Sub AcquisitionSignature(ByVal strPret As String)
        Dim objSignature As New Classe_ObjSignatureSyPret
        Dim objDataSet As DataSet
        OuvrirDataSet("select id_elem,idinterv from prets where num_pr=" + FcStr(strPret), objDataSet)
        If Not IsDBNull(objDataSet.Tables(0).Rows(0)(1)) Then '***** Identifiant d'une personne
            Dim strId_Interv As String = objDataSet.Tables(0).Rows(0)(1)
            objDataSet.Dispose()
            OuvrirDataSet("select nominterv,printerv from intervenants where idinterv=" + FcStr(strId_Interv), objDataSet)
            objSignature.TexteInclus = AfficheStr(objDataSet.Tables(0).Rows(0)(0)) & " " & AfficheStr(objDataSet.Tables(0).Rows(0)(1))
        Else '***** Identifiant d'un élément
            Dim strId_Elem As String = objDataSet.Tables(0).Rows(0)(0)
            objDataSet.Dispose()
            OuvrirDataSet("select des_elem from elements where id_elem=" + FcStr(strId_Elem), objDataSet)
            objSignature.TexteInclus = strId_Elem + " " & AfficheStr(objDataSet.Tables(0).Rows(0)(0))
        End If
        objDataSet.Dispose()
        objSignature.NomDuFichier = vgStrDossierSignatures + "\" + Replace(strPret, "/", "_") + ".osa"
        objSignature.AcquerirSignature()
    End Sub

    Public Sub ChangeChampDate(ByRef ChampTxtDate As System.Windows.Forms.TextBox)
        'Empêche la saisie lettre,touche speciale
        If (Not IsNumeric(Right(ChampTxtDate.Text, 1))) And (Not Len(ChampTxtDate.Text) = 3) And (Not Len(ChampTxtDate.Text) = 6) Then
            If Right(ChampTxtDate.Text, 1) = vgStrSepDate Then
                If Len(ChampTxtDate.Text) = 2 Then ChampTxtDate.Text = "0" & ChampTxtDate.Text
                If Len(ChampTxtDate.Text) = 5 Then ChampTxtDate.Text = Left(ChampTxtDate.Text, Len(ChampTxtDate.Text) - 2) + "0" + Right(ChampTxtDate.Text, 2)
            End If
            If Len(ChampTxtDate.Text) > 0 Then ChampTxtDate.Text = Left(ChampTxtDate.Text, Len(ChampTxtDate.Text) - 1)
            ChampTxtDate.SelectionStart = Len(ChampTxtDate.Text)
        End If
        'ajoute automatiquement les séparateurs de date
        If (Len(ChampTxtDate.Text) = 2 And ChampTxtDate.SelectionStart = 2) Or (Len(ChampTxtDate.Text) = 5 And ChampTxtDate.SelectionStart = 5) Then
            ChampTxtDate.Text = ChampTxtDate.Text & vgStrSepDate
            ChampTxtDate.SelectionStart = Len(ChampTxtDate.Text)
        End If

    End Sub

    Public Sub DoubleClicChampDate(ByRef ChampTxtDate As System.Windows.Forms.TextBox)
        If Not IsDate(ChampTxtDate.Text) Then ChampTxtDate.Text = AfficheDate(0, Today)
        Obj_Dates_SYP.Caption = LireChaine(54)
        If Obj_Dates_SYP.LireDate(1, ChampTxtDate.Text) Then
            ChampTxtDate.Text = AfficheDate(0, Obj_Dates_SYP.Date1)
        End If
    End Sub

    Public Sub DoubleClicChampDH(ByRef ChampTxtDate As System.Windows.Forms.TextBox)
        If Not IsDate(ChampTxtDate.Text) Then ChampTxtDate.Text = AfficheDate(1, Now)
        Obj_Dates_SYP.Caption = LireChaine(54)
        If Obj_Dates_SYP.LireDate(0, ChampTxtDate.Text) Then
            ChampTxtDate.Text = AfficheDate(1, CDate(AfficheDate(0, Obj_Dates_SYP.Date1) + " " + AfficheDate(2, Obj_Dates_SYP.Heure)))
        End If
    End Sub
    Public Sub DoubleClicPlageDate(ByRef ChampTxtDateDeb As System.Windows.Forms.TextBox, ByRef ChampTxtDateFin As System.Windows.Forms.TextBox)
        If Not IsDate(ChampTxtDateDeb.Text) Then ChampTxtDateDeb.Text = AfficheDate(0, Today)
        If Not IsDate(ChampTxtDateFin.Text) Then ChampTxtDateFin.Text = AfficheDate(0, Today)
        Obj_Dates_SYP.Caption = LireChaine(413)
        If Obj_Dates_SYP.LirePlage(ChampTxtDateDeb.Text, ChampTxtDateFin.Text) Then
            ChampTxtDateDeb.Text = AfficheDate(0, Obj_Dates_SYP.Date1)
            ChampTxtDateFin.Text = AfficheDate(0, Obj_Dates_SYP.Date2)
        End If
    End Sub

    Public Sub QuitteChampDate(ByRef ChampTxtDate As System.Windows.Forms.TextBox)
        If IsDate(ChampTxtDate.Text) Then
            ChampTxtDate.Text = AfficheDate(0, CDate(ChampTxtDate.Text))
        Else
            ChampTxtDate.Text = AfficheDate(0, Today)
        End If
    End Sub

    Public Sub QuitteChampDH(ByRef ChampTxtDate As System.Windows.Forms.TextBox)
        If IsDate(ChampTxtDate.Text) Then
            ChampTxtDate.Text = AfficheDate(1, CDate(ChampTxtDate.Text))
        Else
            ChampTxtDate.Text = AfficheDate(1, Now)
        End If
    End Sub

    '========================================================
    '= Renvoie les chaines d'après les ressources (langue)  =
    '========================================================
    Public Function LireChaine(ByVal Index As Short) As String
        On Error Resume Next
        LireChaine = Obj_Res_SYP.LireResChaine(Index)
    End Function

    '========================================================
    '= Fonction Formattage des variables chaines pour SQL   =
    '========================================================
    Public Function FcStr(ByVal VarChamp As String) As String
        On Error GoTo L0
        If VarChamp = "" Then
            FcStr = "null"
        Else
            VarChamp = VarChamp.Replace("'", "''")
            FcStr = "'" & VarChamp & "'"
        End If
        Exit Function
L0:
        FcStr = "null"
    End Function
    Public Function FcStr(ByVal VarChamp As DBNull) As String
        FcStr = "null"
    End Function

    '========================================================
    '= Fonction Formattage des variables date pour SQL   =
    '========================================================
    Public Function FcDate(ByVal iType As Integer, ByVal varStrChamp As String) As String
        On Error GoTo L0
        If IsDate(varStrChamp) Then
            Dim varChamp As Date = CDate(varStrChamp)
            Return FcDate(iType, varChamp)
        Else
            GoTo L0
        End If
        Exit Function
L0:
        FcDate = "null"
    End Function
    '1=Date / 2=Date et heure
    Public Function FcDate(ByVal iType As Integer, ByVal VarChamp As Date) As String
        On Error GoTo L1
        If TypeBaseDeDonnees <= 0 Or TypeBaseDeDonnees = 4 Then
            Select Case iType
                Case 1 : FcDate = "#" & VarChamp.Month & "/" & VarChamp.Day & "/" & VarChamp.Year & "#"
                Case 2 : FcDate = "#" & VarChamp.Month & "/" & VarChamp.Day & "/" & VarChamp.Year & " " & VarChamp.Hour & ":" & VarChamp.Minute & ":" & VarChamp.Second & "#"
                Case Else : GoTo L1
            End Select
        End If

        If TypeBaseDeDonnees = 1 Then
            Select Case iType
                Case 1 : FcDate = "CONVERT(DATETIME,'" & VarChamp.Day & "/" & VarChamp.Month & "/" & VarChamp.Year & "',103)"
                Case 2 : FcDate = "CONVERT(DATETIME,'" & VarChamp.Year & "-" & VarChamp.Month & "-" & VarChamp.Day & " " & VarChamp.Hour & ":" & VarChamp.Minute & ":" & VarChamp.Second & "',120)"
                Case Else : GoTo L1
            End Select
        End If
        If TypeBaseDeDonnees = 2 Then
            Select Case iType
                Case 1 : Return "TO_DATE('" & VarChamp.Day & "/" & VarChamp.Month & "/" & VarChamp.Year & "','DD/MM/YYYY')"
                Case 2 : Return "TO_DATE('" & VarChamp.Day & "/" & VarChamp.Month & "/" & VarChamp.Year & " " & VarChamp.Hour & ":" & VarChamp.Minute & ":" & VarChamp.Second & "','DD/MM/YYYY HH24:MI:SS')"
                Case Else : GoTo L1
            End Select
        End If

        Exit Function

L1:
        FcDate = "null"
    End Function


    Public Function FcDate(ByVal iType As Integer, ByVal VarChamp As DBNull) As String
        FcDate = "null"
    End Function

    '========================================================
    '= Fonction Formattage des variables numériques pour SQL   =
    '========================================================
    Public Function FcNum(ByVal VarChamp As String) As String
        Dim Virgule As Short
        Try
            If Not IsNumeric(VarChamp) Then

                Virgule = InStr(1, VarChamp, ",")
                If Virgule <> 0 Then
                    VarChamp = Replace(VarChamp, ",", ".")
                Else
                    Virgule = InStr(1, VarChamp, ".")
                    If Virgule <> 0 Then
                        VarChamp = Replace(VarChamp, ".", ",")
                    Else
                        VarChamp = "null"
                    End If
                End If
            End If
            FcNum = CSng(VarChamp).ToString()
            FcNum = FcNum.Replace(",", ".")
            FcNum = FcNum.Replace("'", "''")
        Catch
            FcNum = "null"
        End Try
    End Function
    Public Function FcNum(ByVal VarChamp As Double) As String
        Try
            FcNum = VarChamp.ToString()
            FcNum = FcNum.Replace(",", ".")
            FcNum = FcNum.Replace("'", "''")
        Catch
            FcNum = "0"
        End Try
    End Function
    Public Function FcNum(ByVal VarChamp As DBNull) As String
        FcNum = "null"
    End Function
    '========================================================
    '= Ouverture d'un dataset sur une requete sql           =
    '========================================================
    Public Function OuvrirDataSet(ByVal strRequete As String, ByRef ODataSet As System.Data.DataSet) As Boolean
        ODataSet = New DataSet
        Dim ODataAdapter As System.Data.OleDb.OleDbDataAdapter
        ODataAdapter = New System.Data.OleDb.OleDbDataAdapter(strRequete, vgConnexion)
        If Not IsNothing(vgTransaction) Then ODataAdapter.SelectCommand.Transaction = vgTransaction
        ODataAdapter.Fill(ODataSet)
        ODataAdapter.Dispose()
        Return True
    End Function

    '========================================================
    '= Execute une requete sql standard                     =
    '========================================================
    Public Sub ExecuteSQL(ByVal ordreSQL As String)
        Dim ODataAdapter As System.Data.OleDb.OleDbCommand
        ODataAdapter = New System.Data.OleDb.OleDbCommand(ordreSQL)
        ODataAdapter.Connection = vgConnexion
        If Not IsNothing(vgTransaction) Then ODataAdapter.Transaction = vgTransaction
        ODataAdapter.ExecuteNonQuery()
    End Sub

    '========================================================
    '= Remplit un combo avec une requete sql                =
    '========================================================
    Public Sub RemplirCbo(ByVal vNomTable As String, ByVal vNomChamp As String, ByVal ClauseWhere As String, ByRef vCbo As System.Windows.Forms.ComboBox, Optional ByVal Rien As Boolean = True, Optional ByVal Tout As Boolean = False, Optional ByVal Nouveau As Boolean = True)
        vCbo.Items.Clear()
        If Rien Then vCbo.Items.Add(LireChaine(109))
        If Tout Then vCbo.Items.Add(LireChaine(55))
        If Nouveau Then vCbo.Items.Add(LireChaine(56))

        Dim ODataSet As System.Data.DataSet
        OuvrirDataSet("select " & vNomChamp & " from " & vNomTable & " " & ClauseWhere & " order by " & vNomChamp, ODataSet)
        Dim Cpt As Integer
        For Cpt = 0 To ODataSet.Tables(0).Rows.Count - 1
            vCbo.Items.Add(ODataSet.Tables(0).Rows(Cpt)(0))
        Next Cpt
        ODataSet.Dispose()
    End Sub

    '========================================================
    '= Remplit un c1combo avec une requete sql                  =
    '========================================================
    Public Sub RemplirC1Combo(ByRef C1vCombo As C1.Win.C1List.C1Combo, ByVal strTitre As String, ByVal vNomTable As String, ByVal NbChamp As Short, ByVal strTitreCols As String, ByVal strListeChamps As String, ByVal ClauseWhere As String, ByVal strOrderBy As String, Optional ByVal Rien As Boolean = True, Optional ByVal Tout As Boolean = False, Optional ByVal Nouveau As Boolean = False, Optional ByVal Chercher As Boolean = False)
        'Initialise le combo
        With C1vCombo
            .ComboStyle = C1.Win.C1List.ComboStyleEnum.DropdownCombo
            .DataMode = C1.Win.C1List.DataModeEnum.AddItem
            .ClearItems()
            .AddItemCols = NbChamp
            .AddItemSeparator = Chr(9)
            .ColumnHeaders = True
            .Caption = strTitre
            .Text = strTitre
            .AddItemTitles(strTitreCols)
            .RowDivider.Style = C1.Win.C1List.LineStyleEnum.None
            .ScrollTrack = False
            .HeadingStyle.BackColor = System.Drawing.Color.Peru
            .HeadingStyle.BackColor2 = System.Drawing.Color.SeaShell
            .HeadingStyle.GradientMode = C1.Win.C1List.GradientModeEnum.Vertical
            .Style.BackColor = System.Drawing.Color.White
            .Style.GradientMode = C1.Win.C1List.GradientModeEnum.None
            .LimitToList = True
            .BackColor = System.Drawing.Color.White
            .SelectedStyle.BackColor = System.Drawing.Color.MediumSeaGreen
            .Styles("HighlightRow").BackColor = System.Drawing.Color.ForestGreen
            .ExtendRightColumn = True
            .DropdownPosition = C1.Win.C1List.DropdownPositionEnum.FlushRight
            .AutoCompletion = True
            .MatchEntry = C1.Win.C1List.MatchEntryEnum.Extended
            .MaxDropDownItems = 10
        End With
        If Rien Then C1vCombo.AddItem(LireChaine(109))
        If Tout Then C1vCombo.AddItem(LireChaine(55))
        If Nouveau Then C1vCombo.AddItem(LireChaine(56))
        If Chercher Then C1vCombo.AddItem(LireChaine(507))

        Dim ODataSet As System.Data.DataSet
        Dim i As Integer
        Dim j As Short
        Dim strItem As String
        OuvrirDataSet("select " + strListeChamps + " from " + vNomTable + " " + ClauseWhere + " order by " + strOrderBy, ODataSet)
        For i = 0 To ODataSet.Tables(0).Rows.Count - 1
            strItem = ODataSet.Tables(0).Rows(i)(0)
            For j = 1 To ODataSet.Tables(0).Columns.Count - 1
                strItem = strItem + Chr(9) & AfficheStr(ODataSet.Tables(0).Rows(i)(j))
            Next
            C1vCombo.AddItem(strItem)
        Next
        ODataSet.Dispose()
        If NbChamp > 1 Then
            'Répartition de la largeur du combo sur les différentes colonnes
            C1vCombo.DropDownWidth = C1vCombo.Width * 2
            C1vCombo.ColumnWidth = CInt(C1vCombo.DropDownWidth / NbChamp)
        End If
    End Sub

    '========================================================
    '= Initialisation d'un C1FG (style,méthodes de sélection)   =
    '========================================================
    Public Sub Init_C1FG(ByRef vC1FG As C1.Win.C1FlexGrid.C1FlexGrid, ByRef vMode As Short)
        'Mode 1- La sélection de Cell individuelles
        'Mode 2- La sélection de lignes
        'Mode 3- La sélection par plages de colonnes
        Select Case vMode
            Case 1 '***** La sélection de Cell individuelles
                vC1FG.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
                vC1FG.AllowEditing = False
                vC1FG.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
                vC1FG.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.Auto
                vC1FG.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.All
                vC1FG.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
            Case 2 '***** La sélection de lignes
                vC1FG.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
                vC1FG.AllowEditing = False
                vC1FG.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
                vC1FG.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.Auto
                vC1FG.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.All
                vC1FG.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
            Case 3 '***** La sélection par plages de colonnes
                vC1FG.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ColumnRange
                vC1FG.AllowEditing = False
                vC1FG.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
                vC1FG.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.Auto
                vC1FG.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.All
                vC1FG.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Silver
        End Select

        vC1FG.Styles.EmptyArea.BackColor = System.Drawing.Color.Transparent
        vC1FG.ExtendLastCol = True
    End Sub

    '========================================================
    '= Remplir un C1FG avec un DataSet                    =
    '========================================================
    Public Sub RemplirC1FG_DS(ByRef vC1FG As C1.Win.C1FlexGrid.C1FlexGrid, ByRef vDataset As System.Data.DataSet, ByVal iStartRow As Short, ByVal iStartCol As Short, ByVal iNbCols As Short, ByVal TabChamps() As Short, ByVal TabTypes() As Char, ByVal vAutosizeColonnes As Boolean)
        Dim Lignes As Integer
        Dim Cols As Short
        Dim strCleGrid As String
        'TabTypes : le n° element du tab contient une lettre 'T'=Texte ,'D'=Date ou une autre lettre selon le type de formatage
        vC1FG.Redraw = False
        vC1FG.Rows.Count = iStartRow
        Dim Virg As Short
        'Remplir C1FG
        Try
            For Lignes = 0 To vDataset.Tables(0).Rows.Count - 1
                If iStartCol = 1 Then '***** 1er caractère réservé pour la clé
                    strCleGrid = ControlChars.Tab & vDataset.Tables(0).Rows(Lignes)(TabChamps(0))
                Else
                    strCleGrid = vDataset.Tables(0).Rows(Lignes)(TabChamps(0))
                End If

                For Cols = 1 To iNbCols - 1
                    If TabTypes(Cols) = "T" Then
                        If IsDBNull(vDataset.Tables(0).Rows(Lignes)(TabChamps(Cols))) Then
                            Virg = 0
                        Else
                            Virg = InStr(1, vDataset.Tables(0).Rows(Lignes)(TabChamps(Cols)), Chr(13))
                        End If
                        If Virg Then
                            strCleGrid = strCleGrid + ControlChars.Tab + Left(vDataset.Tables(0).Rows(Lignes)(TabChamps(Cols)), Virg - 1)
                        Else
                            strCleGrid = strCleGrid + ControlChars.Tab & vDataset.Tables(0).Rows(Lignes).Item(TabChamps(Cols))
                        End If
                    ElseIf TabTypes(Cols) = "N" Then
                        strCleGrid = strCleGrid + ControlChars.Tab & AfficheNum(5, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(Cols)))
                    ElseIf TabTypes(Cols) = "V" Then
                        strCleGrid = strCleGrid + ControlChars.Tab & AfficheNum(7, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(Cols)))
                    ElseIf TabTypes(Cols) = "S" Then
                        strCleGrid = strCleGrid + ControlChars.Tab & AfficheNum(4, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(Cols)))
                    ElseIf TabTypes(Cols) = "D" Then
                        strCleGrid = strCleGrid + ControlChars.Tab & AfficheDate(0, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(Cols)))
                    Else 'par defaut date et heure
                        strCleGrid = strCleGrid + ControlChars.Tab & AfficheDate(1, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(Cols)))
                    End If
                Next

                vC1FG.AddItem(strCleGrid)
            Next Lignes
            'Formatage des colonnes du C1FG

            For Cols = iStartCol To iNbCols - 1
                Select Case TabTypes(Cols - iStartCol)
                    Case Is = "T"
                        vC1FG.Cols(Cols).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
                    Case Is = "N", "S", "V"
                        vC1FG.Cols(Cols).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightCenter
                    Case Is = "D"
                        vC1FG.Cols(Cols).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                    Case Is = "H"
                        vC1FG.Cols(Cols).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
                End Select
            Next

            'Ajustement des largeurs de colonnes
            If vAutosizeColonnes Then
                vC1FG.AutoSizeCols()
            End If
            vC1FG.Redraw = True

        Catch
            vC1FG.Redraw = True
        End Try
    End Sub

    '========================================================
    '= Fonction de remplissage d'une LstView depuis un DataSet  =
    '========================================================
    Public Sub RemplirLstV(ByRef ObjLstv As System.Windows.Forms.ListView, ByVal vDataset As System.Data.DataSet, ByRef Cols As Short, ByVal TabChamps() As Short, ByVal TabTypes() As Char)
        Dim Lignes As Integer
        Dim NumCol As Short
        Dim stItem As System.Windows.Forms.ListViewItem
        ObjLstv.Items.Clear()
        Try
            ObjLstv.ListViewItemSorter = Nothing
            For Lignes = 0 To vDataset.Tables(0).Rows.Count - 1
                'On remplit la première colonne
                stItem = ObjLstv.Items.Add(vDataset.Tables(0).Rows(Lignes).Item(TabChamps(0)))
                'On remplit les autres colonnes sauf si la colonne contient Nothing
                For NumCol = 1 To Cols - 1
                    If IsDBNull(vDataset.Tables(0).Rows(Lignes).Item(TabChamps(NumCol))) Then
                        If stItem.SubItems.Count > NumCol Then
                            stItem.SubItems(NumCol).Text = ""
                        Else
                            stItem.SubItems.Insert(NumCol, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, ""))
                        End If
                    Else
                        If TabTypes(NumCol) = "T" Then
                            If stItem.SubItems.Count > NumCol Then
                                stItem.SubItems(NumCol).Text = vDataset.Tables(0).Rows(Lignes).Item(TabChamps(NumCol))
                            Else
                                stItem.SubItems.Insert(NumCol, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(NumCol))))
                            End If
                        ElseIf TabTypes(NumCol) = "S" Then
                            If stItem.SubItems.Count > NumCol Then
                                stItem.SubItems(NumCol).Text = AfficheNum(4, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(NumCol)))
                            Else
                                stItem.SubItems.Insert(NumCol, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, AfficheNum(4, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(NumCol)))))
                            End If
                        ElseIf TabTypes(NumCol) = "N" Then
                            If stItem.SubItems.Count > NumCol Then
                                stItem.SubItems(NumCol).Text = AfficheNum(5, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(NumCol)))
                            Else
                                stItem.SubItems.Insert(NumCol, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, AfficheNum(5, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(NumCol)))))
                            End If
                        ElseIf TabTypes(NumCol) = "D" Then
                            If stItem.SubItems.Count > NumCol Then
                                stItem.SubItems(NumCol).Text = AfficheDate(0, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(NumCol)))
                            Else
                                stItem.SubItems.Insert(NumCol, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, AfficheDate(0, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(NumCol)))))
                            End If
                        Else
                            '***** type date et heure (par défaut)
                            If stItem.SubItems.Count > NumCol Then
                                stItem.SubItems(NumCol).Text = AfficheDate(1, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(NumCol)))
                            Else
                                stItem.SubItems.Insert(NumCol, New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, AfficheDate(1, vDataset.Tables(0).Rows(Lignes).Item(TabChamps(NumCol)))))
                            End If
                        End If
                    End If
                Next
            Next
        Catch
        End Try
    End Sub


    Public Function LireNomPrenom(ByVal vIdUtil As String) As String
        Dim ODataSet As System.Data.DataSet
        OuvrirDataSet("select nom,prenom from utilisateurs where id_util=" + FcStr(vIdUtil), ODataSet)
        If ODataSet.Tables(0).Rows.Count > 0 Then
            LireNomPrenom = ODataSet.Tables(0).Rows(0)(0) & " - " & AfficheStr(ODataSet.Tables(0).Rows(0)(1))
        Else
            LireNomPrenom = ""
        End If
        ODataSet.Dispose()
    End Function
    Public Function LireNomPrenom(ByVal vIdUtil As DBNull) As String
        LireNomPrenom = ""
    End Function
    '========================================================
    '= Composer des Num (bas,pret..)                        =
    '========================================================
    '1=Num BE,2=Num PRET
    Public Function ComposeNum(ByVal iValeur As Short) As String
        Dim ODataSet As System.Data.DataSet
        Select Case iValeur
            Case 1
                OuvrirDataSet("select dd_be,dnum_be from configuration", ODataSet)
                If ODataSet.Tables(0).Rows(0)(0) < Today Then
                    ComposeNum = "BE " + Format(Today, "dd/MM/yy") + "-" + CStr(1)
                    ExecuteSQL("update configuration set dd_be=" + FcDate(1, Today) + ",dnum_be=1")
                Else
                    ComposeNum = "BE " & Format(ODataSet.Tables(0).Rows(0)(0), "dd/MM/yy") & "-" & (ODataSet.Tables(0).Rows(0)(1) + 1)
                    ExecuteSQL("update configuration set dnum_be=dnum_be+1")
                End If
            Case 2
                OuvrirDataSet("select dd_pr,dnum_pr from configuration", ODataSet)
                If ODataSet.Tables(0).Rows(0)(0) < Today Then
                    ComposeNum = "PR " + Format(Today, "dd/MM/yy") + "-" + CStr(1)
                    ExecuteSQL("update configuration set dd_pr=" + FcDate(1, Today) + ",dnum_pr=1")
                Else
                    ComposeNum = "PR " & Format(ODataSet.Tables(0).Rows(0)(0), "dd/MM/yy") & "-" & (ODataSet.Tables(0).Rows(0)(1) + 1)
                    ExecuteSQL("update configuration set dnum_pr=dnum_pr+1")
                End If
        End Select
        ODataSet.Dispose()
    End Function

    Public Function ProchainCBPiece() As String
        'Renvoie le code article (5 chiffres)
        Dim objDataSet As DataSet
        Try
            OuvrirDataSet("select ireserv1 from configuration", objDataSet)
            If objDataSet.Tables(0).Rows(0)(0) = 99999 Then
                ProchainCBPiece = "0"
            Else
                ProchainCBPiece = CStr(objDataSet.Tables(0).Rows(0)(0) + 1)
            End If

            While Len(ProchainCBPiece) < 5
                ProchainCBPiece = "0" & ProchainCBPiece
            End While

        Catch
            ProchainCBPiece = "0"
        End Try

        objDataSet.Dispose()
    End Function

    '========================================================
    '= Valeur Util : Etats pieces = monde/utile/inutile     =
    '========================================================
    Public Function LireUtile(ByVal strIdDispo As String) As Short
        Dim ODataSet As System.Data.DataSet
        OuvrirDataSet("select etatutil from etats where id_etat=" + strIdDispo, ODataSet)
        If IsDBNull(ODataSet.Tables(0).Rows(0)(0)) Then
            LireUtile = 1
        Else
            LireUtile = ODataSet.Tables(0).Rows(0)(0)
        End If
        ODataSet.Dispose()
    End Function

    '========================================================
    '= Vérification disponibilité pièce à la date du jour   =
    '========================================================
    Public Function DisponibiliteOK(ByVal strIdFormPiece As String, ByVal strNSPiece As String) As Boolean
        Dim objDataSet As DataSet
        Dim i As Integer
        Dim strNSItem As String
        Dim iNbEnreg As Integer
        strNSItem = FcStr(strNSPiece)

        '****************Contrôle 1
        If vgControleDateMvtUnique = 1 Then
            OuvrirDataSet("select dprochverif,enlocation,dretloca from uniques where id_piece=" + strIdFormPiece + " and num_serie=" + strNSItem, objDataSet)
            '***** Prochaine date de vérif dépassée ou date retour de location dépassée
            If IsDate(objDataSet.Tables(0).Rows(0)(0)) Then
                If CDate(objDataSet.Tables(0).Rows(0)(0)) < vgDateRetMvt Then
                    If Not Obj_Res_SYP.Dialogue(436, 437, "", "", " : " + strNSPiece, "") Then
                        objDataSet.Dispose()
                        Return False
                    End If
                End If
            End If

            If objDataSet.Tables(0).Rows(0)(1) = 1 Then
                If CDate(objDataSet.Tables(0).Rows(0)(2)) < vgDateRetMvt Then
                    If Not Obj_Res_SYP.Dialogue(917, 918, "", "", " : " + strNSPiece, "") Then
                        objDataSet.Dispose()
                        Return False
                    End If
                End If
            End If
            objDataSet.Dispose()

            '***************** Contrôle 2
            OuvrirDataSet("select dd_repaprev,drrep_dem from reparations,lignes_repa where reparations.id_repa=lignes_repa.id_repa and lignes_repa.etat<2 and lignes_repa.id_piece=" + strIdFormPiece + " and lignes_repa.numserie=" + strNSItem, objDataSet)
            iNbEnreg = objDataSet.Tables(0).Rows.Count - 1
            i = 0
            While i <= iNbEnreg
                If Not (vgDateDepMvt >= objDataSet.Tables(0).Rows(i)(1) Or vgDateRetMvt <= objDataSet.Tables(0).Rows(i)(0)) Then
                    If Not Obj_Res_SYP.Dialogue(438, 439, "", "", " : " + strNSPiece, "") Then
                        objDataSet.Dispose()
                        Return False
                    End If
                End If
                i = i + 1
            End While
            objDataSet.Dispose()
        End If
        If vgControleDateMvtUnique = 1 Then
            OuvrirDataSet("select dd_pr_dem,dr_pr_dem,num_pr from lignes_prets where etat<2 and id_piece=" + strIdFormPiece + " and numserie=" + strNSItem + " and num_pr<>" + FcStr(vgNumPret), objDataSet)
        Else
            OuvrirDataSet("select dd_pr_dem,dr_pr_dem,num_pr from lignes_prets where etat<2 and id_piece=" + strIdFormPiece + " and numserie=" + strNSItem, objDataSet)
        End If

        iNbEnreg = objDataSet.Tables(0).Rows.Count - 1
        i = 0
        While i <= iNbEnreg
            If Not (vgDateDepMvt >= objDataSet.Tables(0).Rows(i)(1) Or vgDateRetMvt <= objDataSet.Tables(0).Rows(i)(0)) Then
                If Not Obj_Res_SYP.Dialogue(416, 449, "", "", " : " & objDataSet.Tables(0).Rows(i)(2), "") Then
                    objDataSet.Dispose()
                    Return False
                End If
            End If
            i = i + 1
        End While
        objDataSet.Dispose()

        Return True

    End Function

    '========================================================
    '= Fonction de mise a jour des qté dispos,en pret ..    =
    '========================================================
    Public Function MajPiecesMvt(ByVal strPiece As String, ByVal numQteMvtee As Single, ByVal strExplication As String, ByVal strMag As String, ByVal strAdr As String, ByVal TypeMouv As Short) As Boolean
        'Mvtee positive ou négative à mettre a jour
        Dim objDataSet As DataSet
        Dim strRequeteMvt As String
        Dim singNewQteStock, singNewQteDispo As Single
        Try
            OuvrirDataSet("select qte_stock,prix,qt_dispo,idinterv from pieces where id_piece=" + FcStr(strPiece), objDataSet)
            singNewQteStock = objDataSet.Tables(0).Rows(0)(0) + numQteMvtee
            singNewQteDispo = objDataSet.Tables(0).Rows(0)(2) + numQteMvtee
            ExecuteSQL("update pieces set qte_stock=" + FcNum(singNewQteStock) + ",qt_dispo=" + FcNum(singNewQteDispo) + " where id_piece=" + FcStr(strPiece))
            strRequeteMvt = "insert into mvts_pieces values(" + FcStr(strPiece) + "," + FcStr(strExplication) + "," + FcDate(2, Now) + "," + FcNum(numQteMvtee) + "," + FcNum(singNewQteStock) + "," & FcNum(objDataSet.Tables(0).Rows(0)(1)) & ",null,null,null," & FcStr(strMag) & "," & FcStr(strAdr) & "," & FcStr(objDataSet.Tables(0).Rows(0)(3)) & ",null,null,null," & TypeMouv & ",null,null,null,null,null,null," & FcStr(vgId_Util) & ")"
            ExecuteSQL(strRequeteMvt)
            objDataSet.Dispose()
            MajPiecesMvt = True
            vgBoolCalcEcrPiece = True

        Catch
            Return False
        End Try
    End Function

    '========================================================
    '= Modifier Etat d'un prêt                              =
    '========================================================
    Public Sub ModifEtatPret(ByVal strElem As String)
        Dim objDataSet As DataSet

        '***** On modifie l'état du prêt si toutes les lignes ont un état à 0
        OuvrirDataSet("select sum(etat) from lignes_prets where num_pr=" + FcStr(vgNumPret) + " and id_elem=" + FcStr(strElem), objDataSet)
        If Not IsDBNull(objDataSet.Tables(0).Rows(0)(0)) Then
            If objDataSet.Tables(0).Rows(0)(0) = 0 Then
                ExecuteSQL("update prets set etat=0 where num_pr=" + FcStr(vgNumPret) + " and id_elem=" + FcStr(strElem))
            End If
        End If
        objDataSet.Dispose()
    End Sub

    '========================================================
    '= Sorties des pièces pour les prêts                    =
    '========================================================
    Public Function SortiePieceSurPret(ByVal strIdPiece As String, ByVal numQte As Single, ByVal numQtePrev As Single, ByVal strMag As String, ByVal strAdr As String, ByVal strObjet As String, ByVal DateSortie As Date, ByVal strElement As String, ByVal iNouveauPret As Short, ByVal strdem As String, ByVal DateRetourDem As Date, Optional ByVal strNumSerie As String = "", Optional ByVal strNumConfig As String = "") As Boolean
        Dim objDataSet As DataSet
        Dim iNbLignePret As Short, iEtatPret As Short
        Dim singCout As Single
        Dim DatePrevuePrg As Date
        If numQte = 0 Then
            iEtatPret = 0
        Else
            iEtatPret = 1
        End If
        'Récupération de l'état de la pièce
        Dim strIdEtatAv As String = "null"
        Dim strNumSerieEntoure As String, strNumConfigEntoure As String
        If strNumSerie <> "" Then
            strNumSerieEntoure = FcStr(strNumSerie)
            strNumConfigEntoure = FcStr(strNumConfig)
            OuvrirDataSet("select id_etat,coutpret from uniques where id_piece=" + FcStr(strIdPiece) + " and num_serie=" + strNumSerieEntoure, objDataSet)
            strIdEtatAv = FcStr(objDataSet.Tables(0).Rows(0)(0))
            If IsDBNull(objDataSet.Tables(0).Rows(0)(1)) Then
                singCout = 0
            Else
                singCout = objDataSet.Tables(0).Rows(0)(1)
            End If
        Else
            OuvrirDataSet("select coutpret from pieces where id_piece=" + FcStr(strIdPiece), objDataSet)
            If IsDBNull(objDataSet.Tables(0).Rows(0)(0)) Then
                singCout = 0
            Else
                singCout = objDataSet.Tables(0).Rows(0)(0)
            End If

            strNumSerieEntoure = "null" : strNumConfigEntoure = "null"
        End If
        objDataSet.Dispose()
        vgTransaction = vgConnexion.BeginTransaction
        Try
            'Ecriture Pret Entete et Détail

            If iNouveauPret = 0 Then
                '***** Premier passage
                vgNumPret = ComposeNum(2)
                iNbLignePret = 1

                ExecuteSQL("insert into prets values(" + FcStr(strElement) + "," + FcStr(vgNumPret) + ",null,null,null," + FcStr(strObjet) + ",null," + FcDate(1, DateSortie) + "," + FcDate(1, DateSortie) + "," + FcDate(1, DateRetourDem) + ",0," + iEtatPret.ToString + ",null,0,null,0,0,0,0,0,0,null,null,null,0," + FcStr(vgId_Util) + "," + FcStr(strdem) + ",0,0,0,null)")

                DatePrevuePrg = DateSortie
            Else
                '***** Nouvelle ligne dans le même pret
                OuvrirDataSet("select max(nl_pr) from lignes_prets where num_pr=" + FcStr(vgNumPret) + " and id_elem=" + FcStr(strElement), objDataSet)
                If objDataSet.Tables(0).Rows.Count = 0 Then
                    iNbLignePret = 1
                Else
                    If IsDBNull(objDataSet.Tables(0).Rows(0)(0)) Then
                        iNbLignePret = 1
                    Else
                        iNbLignePret = objDataSet.Tables(0).Rows(0)(0) + 1
                    End If
                End If

                objDataSet.Dispose()

                OuvrirDataSet("select ddprdem from prets where num_pr=" + FcStr(vgNumPret) + " and id_elem=" + FcStr(strElement), objDataSet)
                DatePrevuePrg = objDataSet.Tables(0).Rows(0)(0)
                objDataSet.Dispose()
            End If

            '***** Les champs vgNumPret et iNbLignePret sont bien mis à jour (entrée et retour OK)
            '***** DateDepart= DateSortie, DateRetour=Date retour demandé
            If iEtatPret = 1 Then '***** il y a une sortie de pièces
                ExecuteSQL("insert into lignes_prets values(" + FcStr(strElement) + "," + FcStr(vgNumPret) + "," + iNbLignePret.ToString + "," + FcStr(strIdPiece) + "," + FcStr(strMag) + "," + FcStr(strAdr) + "," + FcNum(numQtePrev) + "," + FcStr(strObjet) + "," + FcNum(numQte) + ",1," + FcDate(1, DateSortie) + "," + FcNum(singCout) + "," + FcNum(DateDiff(DateInterval.Day, DateSortie, DateRetourDem)) + ",0," + strNumSerieEntoure + "," + strNumConfigEntoure + "," + FcDate(1, DatePrevuePrg) + "," + FcDate(1, DateSortie) + "," + FcDate(1, DateRetourDem) + ",null,null,null," + strIdEtatAv + ",null,0)")
                If strNumSerie <> "" Then
                    SortirPieceMagAdr(strIdPiece, numQte, iNbLignePret, strMag, strAdr, strObjet, DateSortie, strElement, strNumSerie, strNumConfig)
                Else
                    SortirPieceMagAdr(strIdPiece, numQte, iNbLignePret, strMag, strAdr, strObjet, DateSortie, strElement, "", "")
                End If
            Else
                ExecuteSQL("insert into lignes_prets values(" + FcStr(strElement) + "," + FcStr(vgNumPret) + "," + iNbLignePret.ToString + "," + FcStr(strIdPiece) + "," + FcStr(strMag) + "," + FcStr(strAdr) + "," + FcNum(numQtePrev) + "," + FcStr(strObjet) + ",0,0,null," + FcNum(singCout) + ",0,0," + strNumSerieEntoure + "," + strNumConfigEntoure + "," + FcDate(1, DatePrevuePrg) + ",null," + FcDate(1, DateRetourDem) + ",null,null,null," + strIdEtatAv + ",null,0)")
            End If

            vgTransaction.Commit()
            Return True
        Catch ex As Exception
            vgTransaction.Rollback()
            Obj_Res_SYP.MessageErreur(ex.Message)
            Return False
        End Try

    End Function

    '========================================================
    '= Sorties des pièces/magasins/adresses pour les prêts  =
    '========================================================
    Public Sub SortirPieceMagAdr(ByVal strIdPiece As String, ByVal numQte As Single, ByVal numLigneBS As Short, ByVal strMag As String, ByVal strAdr As String, ByVal strObjet As String, ByVal DateSortie As Date, ByVal strElement As String, Optional ByVal strNumSerie As String = "", Optional ByVal strNumConfig As String = "")
        Dim objDataSet As DataSet
        OuvrirDataSet("select prix,qte_stock from pieces where id_piece=" + FcStr(strIdPiece), objDataSet)
        Dim strcoutpiece As String = FcNum(objDataSet.Tables(0).Rows(0)(0))
        Dim singPrixPiece As Single = objDataSet.Tables(0).Rows(0)(0)
        Dim singQteStock As Single = objDataSet.Tables(0).Rows(0)(1)
        objDataSet.Dispose()

        '***** stock pièces
        ExecuteSQL("update pieces set qt_dispo=qt_dispo-" + FcNum(numQte) + ",qt_pret=qt_pret+" + FcNum(numQte) + " where id_piece=" + FcStr(strIdPiece))

        '******* stock magasins/adresses
        OuvrirDataSet("select qte_stockee from stock where id_piece=" + FcStr(strIdPiece) + " and id_mag=" + FcStr(strMag) + " and id_adr=" + FcStr(strAdr), objDataSet)
        If numQte = objDataSet.Tables(0).Rows(0)(0) Then
            ExecuteSQL("delete from stock where id_piece=" + FcStr(strIdPiece) + " and id_mag=" + FcStr(strMag) + " and id_adr=" + FcStr(strAdr))
        Else
            ExecuteSQL("update stock set qte_stockee=" & FcNum(objDataSet.Tables(0).Rows(0)(0) - numQte) & " where id_piece=" & FcStr(strIdPiece) & " and id_mag=" & FcStr(strMag) & " and id_adr=" & FcStr(strAdr))
        End If
        objDataSet.Dispose()

        '******** Gestion du BE
        OuvrirDataSet("select prix,qte_sort from adr_bs where num_pr=" + FcStr(vgNumPret) + " and id_elem=" + FcStr(strElement) + " and nl_pr=" + numLigneBS.ToString + " and id_mag=" + FcStr(strMag) + " and id_adr=" + FcStr(strAdr), objDataSet)
        If objDataSet.Tables(0).Rows.Count = 0 Then
            ExecuteSQL("insert into adr_bs values(" + FcStr(strElement) + "," + FcStr(vgNumPret) + "," + numLigneBS.ToString + "," + FcStr(strMag) + "," + FcStr(strAdr) + "," + FcNum(numQte) + "," + FcDate(1, DateSortie) + "," + strcoutpiece + ")")
        Else
            Dim singPAHfinal As Single
            singPAHfinal = (((singPrixPiece * numQte) + (objDataSet.Tables(0).Rows(0)(0) * objDataSet.Tables(0).Rows(0)(1))) / (objDataSet.Tables(0).Rows(0)(1) + numQte))
            ExecuteSQL("update adr_bs set qte_sort=qte_sort+" + FcNum(numQte) + ",prix=" + FcNum(singPAHfinal) + " where num_pr=" + FcStr(vgNumPret) + " and id_elem=" + FcStr(strElement) + " and nl_pr=" + numLigneBS.ToString + " and id_mag=" + FcStr(strMag) + " and id_adr=" + FcStr(strAdr))
        End If
        objDataSet.Dispose()


        '******** Mise à jour de l'état de la pièce si unique
        Dim strRef, strNumserieEntoure, strNumConfigEntoure, strIdEtat As String
        If strNumSerie <> "" Then
            strRef = LireReferent(1, strIdPiece, strNumSerie)
            strNumserieEntoure = FcStr(strNumSerie)
            strNumConfigEntoure = FcStr(strNumConfig)
            strIdEtat = RetourneEtat(strIdPiece, strNumSerie)
            ExecuteSQL("update uniques set etat_u=1,elemreserv=" + FcStr(strElement) + ",nbpractuel=nbpractuel+1 where id_piece=" + FcStr(strIdPiece) + " and num_serie=" + strNumserieEntoure)

        Else
            strRef = LireReferent(0, strIdPiece, "")
            strNumserieEntoure = "null" : strNumConfigEntoure = "null"
            strIdEtat = "null"
        End If
        ExecuteSQL("insert into mvts_pieces values(" + FcStr(strIdPiece) + "," + FcStr(strObjet) + "," + FcDate(2, Now) + "," + FcNum(numQte * -1) + "," + FcNum(singQteStock) + "," + strcoutpiece + "," + FcStr(strElement) + ",null,null," + FcStr(strMag) + "," + FcStr(strAdr) + "," + strRef + ",null," + FcStr(vgNumPret) + ",null,10,null," + strNumserieEntoure + "," + strNumConfigEntoure + "," + strIdEtat + ",null,null," + FcStr(vgId_Util) + ")")
        ExecuteSQL("update prets set etat=1 where num_pr=" + FcStr(vgNumPret) + " and id_elem=" + FcStr(strElement))
        vgBoolCalcEcrPiece = True
    End Sub
    '========================================================
    '= fonction permettant de retourner l'Etat de l'unique  =
    '========================================================
    Private Function RetourneEtat(ByVal str_Piece As String, ByVal str_NS As String) As String
        On Error Resume Next
        Dim objDataSet As DataSet
        OuvrirDataSet("select id_etat from uniques where id_piece=" + FcStr(str_Piece) + " and num_serie=" + FcStr(str_NS), objDataSet)
        If IsDBNull(objDataSet.Tables(0).Rows(0)(0)) Then
            RetourneEtat = "null"
        Else
            RetourneEtat = FcStr(objDataSet.Tables(0).Rows(0)(0))
        End If
        objDataSet.Dispose()
    End Function

    '========================================================
    '= fonction permettant de retourner la quantité d'état  =
    '========================================================
    Public Function RetourneEtat_U(ByVal strIdPiece As String, ByVal strNS As String) As Short
        Dim objdataset As DataSet
        OuvrirDataSet("select etat_u from uniques where id_piece=" + FcStr(strIdPiece) + " and num_serie=" + FcStr(strNS), objdataset)
        RetourneEtat_U = objdataset.Tables(0).Rows(0)(0)
        objdataset.Dispose()
    End Function
    '========================================================
    '= Fonction de lecture de la CB dans l'entête des pièces=
    '========================================================
    Public Function CBExisteDeja(ByVal strCB As String) As Boolean
        Dim objDataSet As DataSet
        OuvrirDataSet("select id_piece from pieces where cbarres=" + strCB, objDataSet)
        If objDataSet.Tables(0).Rows.Count = 0 Then
            CBExisteDeja = False
        Else
            CBExisteDeja = True
        End If
        objDataSet.Dispose()
    End Function

    Public Function CBExisteDeja(ByVal strId As String, ByVal strCB As String) As Boolean
        Dim objDataSet As DataSet
        OuvrirDataSet("select id_piece from pieces where id_piece <> " & strId & " and cbarres=" + strCB, objDataSet)
        If objDataSet.Tables(0).Rows.Count = 0 Then
            CBExisteDeja = False
        Else
            CBExisteDeja = True
        End If
        objDataSet.Dispose()
    End Function


    '========================================================
    '= Fonction de retour de stock sur le BE                =
    '========================================================
    Public Function RetourStockAdrBS(ByVal QteARetourner As Single, ByVal strMag As String, ByVal strAdr As String) As Boolean
        Dim singCoutPiece, singQteStock As Single
        Dim Unicite As Short
        Dim strIdMagasin, strIdAdresse, strCondMagAdr As String
        Dim objDataSet As DataSet
        Dim objdataset2 As DataSet

        strIdMagasin = FcStr(strMag)
        strIdAdresse = FcStr(strAdr)
        strCondMagAdr = " id_mag=" + strIdMagasin + " and id_adr=" + strIdAdresse
        vgTransaction = vgConnexion.BeginTransaction
        Try
            OuvrirDataSet("select qte_stock,unicite from pieces where id_piece=" + FcStr(vgIdPiece), objDataSet)
            Unicite = objDataSet.Tables(0).Rows(0)(1)
            singQteStock = objDataSet.Tables(0).Rows(0)(0)
            objDataSet.Dispose()
            OuvrirDataSet("select prix from adr_bs where num_pr=" + FcStr(vgNumPret) + " and id_elem=" + FcStr(vgIdElem) + " and nl_pr=" + vgNLPret.ToString + " and " + strCondMagAdr, objdataset2)
            singCoutPiece = objdataset2.Tables(0).Rows(0)(0)
            objdataset2.Dispose()

            '******** stock pièces
            ExecuteSQL("update pieces set qt_dispo=qt_dispo+" + FcNum(QteARetourner) + ",qt_pret=qt_pret-" + FcNum(QteARetourner) + " where id_piece=" + FcStr(vgIdPiece))

            If Unicite = 1 Then  '**** pièce Unique
                OuvrirDataSet("select numserie,numconfig from lignes_prets where num_pr=" + FcStr(vgNumPret) + " and id_elem=" + FcStr(vgIdElem) + " and nl_pr=" + vgNLPret.ToString, objdataset2)
                ExecuteSQL("insert into mvts_pieces values(" + FcStr(vgIdPiece) + "," + FcStr(LireChaine(542)) + "," + FcDate(2, Now) + "," + FcNum(QteARetourner) + "," + FcNum(singQteStock) + "," + FcNum(singCoutPiece) + "," + FcStr(vgIdElem) + ",null," + (vgNLPret).ToString + "," + strIdMagasin + "," + strIdAdresse + "," + LireReferent(1, vgIdPiece, objdataset2.Tables(0).Rows(0)(0)) + ",null," + FcStr(vgNumPret) + ",null,11,null," & FcStr(objdataset2.Tables(0).Rows(0)(0)) & "," & FcStr(objdataset2.Tables(0).Rows(0)(1)) & ",null,null,null," & FcStr(vgId_Util) & ")")
                ExecuteSQL("update uniques set etat_u=0,id_mag=" + strIdMagasin + ",id_adr=" + strIdAdresse + " where id_piece=" + FcStr(vgIdPiece) + " and num_serie=" & FcStr(objdataset2.Tables(0).Rows(0)(0)))
                objdataset2.Dispose()
            Else    '*** Non unique
                ExecuteSQL("insert into mvts_pieces values(" + FcStr(vgIdPiece) + "," + FcStr(LireChaine(542)) + "," + FcDate(2, Now) + "," + FcNum(QteARetourner) + "," + FcNum(singQteStock) + "," + FcNum(singCoutPiece) + "," + FcStr(vgIdElem) + ",null," + (vgNLPret.ToString) + "," + strIdMagasin + "," + strIdAdresse + "," + LireReferent(0, vgIdPiece, "") + ",null," + FcStr(vgNumPret) + ",null,11,null,null,null,null,null,null," + FcStr(vgId_Util) + ")")

            End If

            '******** alimentation de la table stock
            OuvrirDataSet("select qte_stockee from stock where " + strCondMagAdr + " and id_piece=" + FcStr(vgIdPiece), objDataSet)
            If objDataSet.Tables(0).Rows.Count > 0 Then
                ExecuteSQL("update stock set qte_stockee=qte_stockee + " + FcNum(QteARetourner) + " where " + strCondMagAdr + " and id_piece=" + FcStr(vgIdPiece))
            Else
                ExecuteSQL("insert into stock values(" + FcStr(vgIdPiece) + "," + strIdMagasin + "," + strIdAdresse + "," + FcNum(QteARetourner) + ")")
            End If
            objDataSet.Dispose()
            vgTransaction.Commit()
            RetourStockAdrBS = True
            vgBoolCalcEcrPiece = True
        Catch
            vgTransaction.Rollback()
            objDataSet.Dispose()
            Return False
        End Try
    End Function

    '========================================================
    '= Fonction de vérification des habilitations           =
    '========================================================
    Public Function VerifHabilitations(ByVal strIdPiece As String, ByVal strIdEmpr As String) As Short
        'Return 0 si une habilitation manquante est refusée
        VerifHabilitations = 1

        'requete listant les habilitations nécessaires à la manipulation de la pièce
        Dim objDataSet As DataSet
        OuvrirDataSet("select necessite.id_habilitation,alerte_empr from necessite,habilitations where id_piece=" + strIdPiece + " and habilitations.id_habilitation=necessite.id_habilitation", objDataSet)
        Dim objDataSet2 As DataSet
        Dim i As Integer
        For i = 0 To objDataSet.Tables(0).Rows.Count - 1
            'requete listant les habilitations que possede l'employé
            OuvrirDataSet("select est_habilite.id_habilitation from est_habilite where id_elem=" + strIdEmpr + " and id_habilitation=" & FcStr(objDataSet.Tables(0).Rows(i)(0)), objDataSet2)
            If objDataSet2.Tables(0).Rows.Count = 0 Then
                'en cas d'absence d'une des habilitaions requises
                If Not Obj_Res_SYP.Dialogue(307, 312, objDataSet.Tables(0).Rows(i)(0), "", "", (strIdPiece + " ")) Then
                    VerifHabilitations = 0
                    i = objDataSet.Tables(0).Rows.Count
                End If
            End If
            If VerifHabilitations = 1 Then
                If Not IsDBNull(objDataSet.Tables(0).Rows(i)(1)) Then
                    If Trim(objDataSet.Tables(0).Rows(i)(1)) <> "" Then
                        Obj_Res_SYP.Message(148, " " & objDataSet.Tables(0).Rows(i)(0) & " : " & objDataSet.Tables(0).Rows(i)(1))
                    End If
                End If
            End If
            objDataSet2.Dispose()
        Next i
        objDataSet.Dispose()
    End Function
    '========================================================
    '= Fonction de vérification de l'unicité                =
    '========================================================
    Public Function VerifUnicite() As Short
        Dim objDataSet As DataSet
        OuvrirDataSet("select unicite from pieces where id_piece=" + FcStr(vgIdPiece), objDataSet)
        VerifUnicite = objDataSet.Tables(0).Rows(0)(0)
        objDataSet.Dispose()
    End Function

    '========================================================
    '= Fonction qui contrôle la qté avt ttes les sorties    =
    '========================================================
    Public Function ControleQuantite(ByVal strPiece As String, ByVal strMagasin As String, ByVal strAdr As String, ByVal sngQte As Single) As Boolean
        Dim ODataSet As DataSet
        Dim iQteDispo As Short
        Try
            OuvrirDataSet("select qte_stockee from stock where id_piece=" + FcStr(strPiece) + " and id_mag=" + FcStr(strMagasin) + " and id_adr=" + FcStr(strAdr), ODataSet)
            If ODataSet.Tables(0).Rows.Count = 0 Then
                iQteDispo = 0
            Else
                iQteDispo = ODataSet.Tables(0).Rows(0)(0)
            End If
            ODataSet.Dispose()
            If iQteDispo >= sngQte Then
                Return True
            Else
                Return False
            End If
        Catch
            ControleQuantite = False
            ODataSet.Dispose()
        End Try
    End Function

    '========================================================
    '= Fonction qui lit le champ Reférent des Mvts pieces   =
    '========================================================
    Public Function LireReferent(ByVal iUnique As Short, ByVal strIdPiece As String, Optional ByVal strNs As String = "") As String
        Dim objDataSet As DataSet
        Try
            If iUnique = 1 Then
                '***** Pièce unique
                OuvrirDataSet("select idinterv from uniques where id_piece=" + FcStr(strIdPiece) + " and num_serie=" + FcStr(strNs), objDataSet)
            Else
                '***** Pièce non unique
                OuvrirDataSet("select idinterv from pieces where id_piece=" + FcStr(strIdPiece), objDataSet)
            End If
            LireReferent = FcStr(objDataSet.Tables(0).Rows(0)(0))
        Catch ex As Exception
            LireReferent = "null"
        End Try
        objDataSet.Dispose()
    End Function

    '========================================================
    '= Fonction qui transfert les données d'un C1FlexGrid dans un    =
    '= graphe depuis une colonne en ligne                   =
    '=  Retour                                              =
    '=                                                      =
    '=  Utilisation                                         =
    '=                                                      =
    '=  val1: iColDebut, colonne du tab des loyers          =
    '=  val2: Ecart, nombre de_colonnes à transférer        =
    '=  val3: C1FlexGrid, grid à copier                     =
    '=  val4: ObjGraphique, graphique rempli                =
    '=  Autres fonctions appélées                           =
    '========================================================
    Public Function DonneesSeriesEnLigne(ByVal iColDebut As Short, ByVal Ecart As Short, ByRef C1FlexGrid As C1.Win.C1FlexGrid.C1FlexGrid, ByRef ObjGraphe As Melnotra_ObjGraphique64.Melnotra_ObjGraphique, Optional ByVal IncHorizontal As Integer = -1) As Boolean
        Dim iLignes As Short, iCols As Short, iCol As Short, iLigne As Short
        Dim dateBase As Date
        Dim sngValeur As Single
        Try
            iLignes = ObjGraphe.NbRow
            iCols = ObjGraphe.NbCol
            'Stocke les titres des différentes séries sur la première col du C1Flex :
            For iCol = 0 To iCols - 1
                ObjGraphe.SetTitre(iCol + 1, 0, C1FlexGrid(0, iColDebut + iCol))
            Next
            If Not IncHorizontal < 0 Then
                'si étude des loyers par ligne
                dateBase = C1FlexGrid(1, IncHorizontal)
            End If
            'Stocke le champ "date":
            For iLigne = 1 To iLignes
                If Not IncHorizontal < 0 Then
                    ObjGraphe.SetTitre(0, iLigne, DateDiff("d", dateBase, C1FlexGrid(iLigne, Ecart)))
                Else
                    ObjGraphe.SetTitre(0, iLigne, C1FlexGrid(iLigne, Ecart))
                End If
            Next
            'Stocke les valeurs dans le graphe:
            For iCol = 0 To iCols - 1
                For iLigne = 1 To iLignes
                    sngValeur = C1FlexGrid(iLigne, iColDebut + iCol)
                    ObjGraphe.SetValeur(iCol + 1, iLigne, sngValeur)
                Next
            Next
            Return True
        Catch
            Return False
        End Try
    End Function

    Public Function TesterNumerique_TxtBox(ByRef valATester As System.Windows.Forms.TextBox) As Boolean
        Dim iPosSep As Short
        Dim strValEntree As String
        Try
            TesterNumerique_TxtBox = True
            If valATester.Text = "" Then valATester.Text = "0"
            If Not IsNumeric(valATester.Text) Then
                strValEntree = valATester.Text
                '***** Remplacement du séparateur décimal et nouveau test
                iPosSep = InStr(1, strValEntree, ",")
                If iPosSep Then
                    strValEntree = Left(strValEntree, iPosSep - 1) + vgStrSepDecimal + Right(strValEntree, Len(strValEntree) - iPosSep)
                    If Not IsNumeric(strValEntree) Then
                        Return False
                    Else
                        valATester.Text = strValEntree
                    End If
                Else
                    iPosSep = InStr(1, strValEntree, ".")
                    If iPosSep Then
                        strValEntree = Left(strValEntree, iPosSep - 1) + vgStrSepDecimal + Right(strValEntree, Len(strValEntree) - iPosSep)
                        If Not IsNumeric(strValEntree) Then
                            Return False
                        Else
                            valATester.Text = strValEntree
                        End If
                    Else
                        Return False
                    End If
                End If
            End If
        Catch
            Return False
        End Try
    End Function
    '========================================================
    '= Préparation de l'impression des commandes.           =
    '========================================================
    Public Sub PrepareExportImpressionCde(ByVal strNumCde As String)
        Dim objMessagerie As Melnotra_ObjImpression64.classe_ObjImpression.Messagerie
        Dim objDataSet As DataSet
        Dim strIdTiers, strNomDestTiers As String
        Dim strMailContact As String = ""
        '***** Recherche du fournisseur
        OuvrirDataSet("select nomdestitiers,id_tiers from commandes where n_cde=" & FcStr(strNumCde), objDataSet)
        strIdTiers = objDataSet.Tables(0).Rows(0)(1)

        If Not IsDBNull(objDataSet.Tables(0).Rows(0)(0)) Then
            strNomDestTiers = objDataSet.Tables(0).Rows(0)(0)
            objDataSet.Dispose()

            OuvrirDataSet("select email from contacts where id_tiers=" + FcStr(strIdTiers) + " and nom_ct=" + FcStr(strNomDestTiers), objDataSet)
            If objDataSet.Tables(0).Rows.Count > 0 Then
                '***** L'adresse mél du contact existe
                If Not IsDBNull(objDataSet.Tables(0).Rows(0)(0)) Then
                    strMailContact = objDataSet.Tables(0).Rows(0)(0)
                End If
            End If
        End If
        objDataSet.Dispose()

        '***** Recherche de l'adresse mél du fournisseur
        If strMailContact = "" Then
            OuvrirDataSet("select email from tiers where id_tiers=" & FcStr(strIdTiers), objDataSet)
            If Not IsDBNull(objDataSet.Tables(0).Rows(0)(0)) Then
                strMailContact = objDataSet.Tables(0).Rows(0)(0)
            End If
            objDataSet.Dispose()
        End If

        objMessagerie = ObjImpression.StructMessagerie
        With objMessagerie
            .SujetMessage = strNumCde
            .EnvoiaMessage = strMailContact
            .ccaMessage = ""
            .CorpsMessage = ""
        End With
        ObjImpression.StructMessagerie = objMessagerie
    End Sub

    '========================================================
    '= Préparation de l'impression des réparations.           =
    '========================================================
    Public Sub PrepareExportImpressionRepa(ByVal strNumRepa As String)
        Dim objMessagerie As Melnotra_ObjImpression64.classe_ObjImpression.Messagerie
        Dim strMailTiers As String, objDataSet As DataSet
        Dim strIdTiers As String
        strMailTiers = ""
        OuvrirDataSet("select id_tiers from reparations where id_repa=" + FcStr(strNumRepa), objDataSet)
        strIdTiers = objDataSet.Tables(0).Rows(0)(0)
        objDataSet.Dispose()
        OuvrirDataSet("select email from tiers where id_tiers=" + FcStr(strIdTiers), objDataSet)
        If Not IsDBNull(objDataSet.Tables(0).Rows(0)(0)) Then strMailTiers = objDataSet.Tables(0).Rows(0)(0)
        objDataSet.Dispose()

        objMessagerie = ObjImpression.StructMessagerie
        With objMessagerie
            .SujetMessage = strNumRepa
            .EnvoiaMessage = strMailTiers
            .ccaMessage = ""
            .CorpsMessage = ""
        End With
        ObjImpression.StructMessagerie = objMessagerie
    End Sub

    '========================================================
    '= Préparation de l'impression des prets.               =
    '========================================================
    Public Sub PrepareExportImpressionPret(ByVal strNumPret As String, ByVal strIdElem As String)
        Dim objMessagerie As Melnotra_ObjImpression64.classe_ObjImpression.Messagerie
        Dim strMailElem As String, objDataSet As DataSet
        strMailElem = ""
        OuvrirDataSet("select email from elements where id_elem=" + FcStr(strIdElem), objDataSet)
        If Not IsDBNull(objDataSet.Tables(0).Rows(0)(0)) Then strMailElem = objDataSet.Tables(0).Rows(0)(0)
        objDataSet.Dispose()

        objMessagerie = ObjImpression.StructMessagerie
        With objMessagerie
            .SujetMessage = strNumPret
            .EnvoiaMessage = strMailElem
            .ccaMessage = ""
            .CorpsMessage = ""
        End With
        ObjImpression.StructMessagerie = objMessagerie
    End Sub
    'Catégories de FrmDElem lues par AfficheDonnee (valeurs de NumDElem)
    Public Enum SousCategorieDElem
        Etats = 0
        Marques = 2
        Habilitations = 3
        MetiersTiers = 4
        Devises = 5
        Intervenants = 7
        Frequences = 8
        UnitesStock = 9
        Affaires = 16
        ZonesMag = 20
        Tiers = 21
        CentresCharge = 22
        AdrFacturation = 23
        AdrLivraison = 24
    End Enum

    'Types de FcDate : 1=Date / 2=Date et heure
    Public Enum ModeDate
        ModDate = 1
        ModDateHeur = 2
    End Enum

    Public Function CSingle(ByVal varChamp As Object) As Single
        Return CSng(varChamp)
    End Function
End Module
