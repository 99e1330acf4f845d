''' <summary>
''' Holds AdminSyPret's shared state and helpers: connection settings, date formats, the main
''' window, message boxes, database access, SQL literal building and the program's numbered strings.
''' Most database helpers open a fresh OleDb connection from vgstrConnexionBdd on each call and
''' close it on return. ExecuteSQLsurTransaction is the exception: it runs on the connection of the
''' transaction it is given. The Fc functions turn values into SQL literal text for callers to
''' concatenate into requests, and the Affiche functions turn field values into display text, with
''' DBNull overloads returning "". Dialogue returns nothing, so callers read ReponseOui right after
''' calling it.
''' </summary>
Module Declarations
    '========================================================
    '= Variables globales d'AdminSyPret                     =
    '========================================================
    'Connexion à la base de données (lues dans SyPret.ini par PasswordForm)
    Public TypeBaseDeDonnees As Short
    ''' <summary>
    ''' Connection string read by OuvrirDataSet and ExecuteSQL; ExecuteSQLsurTransaction does not
    ''' use it.
    ''' </summary>
    Public vgstrConnexionBdd As String
    Public NomBaseDeDonnees, NomServeur, NomUser, PasswordUser As String
    Public ChaineCo As String
    Public MdPStr1, MdPStr2, MdPStr3, MdPStr4 As String
    Public RepertoireApplication As String
    Public StrLineFeed As String
    'Formats d'affichage des dates (fixés au chargement de FrmAdmin_Sypret)
    Public vgStrSepDate, vgStrSepHeure As String
    ''' <summary>
    ''' Custom .NET date format strings that AfficheDate passes to Date.ToString for types 0 and 1.
    ''' </summary>
    Public FormatDateEcr, FormatDHEcr As String
    'Réponse de la dernière question posée par Dialogue
    Public ReponseOui As Boolean
    'Fenêtre d'administration : sa fermeture termine le programme
    Public WithEvents vgFrmPrincipale As FrmAdmin_Sypret

    ''' <summary>
    ''' WithEvents ties this handler to the form currently held in vgFrmPrincipale. The name lookup
    ''' returns Nothing once PasswordForm is already closed, so the test prevents a null reference
    ''' on the second lookup.
    ''' </summary>
    Private Sub vgFrmPrincipale_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles vgFrmPrincipale.FormClosed
        'PasswordForm, fenêtre principale cachée, est fermée : le programme se termine
        If Application.OpenForms("PasswordForm") IsNot Nothing Then Application.OpenForms("PasswordForm").Close()
    End Sub

    '========================================================
    '= Messages                                             =
    '========================================================
    Public Sub Message(ByVal Index As Integer)
        ' A new form is built on each call and disposed explicitly, because a form shown with
        ' ShowDialog is not disposed when it closes.
        Dim Frm As New FrmMessage
        Frm.lblTexte.Text = LireChaine(Index)
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    'Question oui/non : Titre et Question sont des numéros de chaîne
    Public Sub Dialogue(ByVal Titre As Integer, ByVal Question As Integer)
        ' ReponseOui is overwritten on each call: True only for Yes, False for No.
        ReponseOui = (MsgBox(LireChaine(Question), MsgBoxStyle.YesNo Or MsgBoxStyle.Question, LireChaine(Titre)) = MsgBoxResult.Yes)
    End Sub

    Public Sub MessageErreur(ByVal Source As String, ByVal Texte As String)
        ' Source becomes the box title and Texte its body. The text is shown as given, not looked
        ' up through LireChaine.
        MsgBox(Texte, MsgBoxStyle.Critical, Source)
    End Sub

    '========================================================
    '= Accès à la base (une connexion par appel)            =
    '========================================================
    Public Sub OuvrirDataSet(ByVal strRequete As String, ByRef ODataSet As System.Data.DataSet)
        ' ByRef replaces the caller's DataSet with a new one; a DataSet the caller held before is
        ' not disposed here. Fill opens the closed connection itself and closes it again, so there
        ' is no Open call.
        ODataSet = New DataSet
        Using Cn As New System.Data.OleDb.OleDbConnection(vgstrConnexionBdd)
            Using ODataAdapter As New System.Data.OleDb.OleDbDataAdapter(strRequete, Cn)
                ODataAdapter.Fill(ODataSet)
            End Using
        End Using
    End Sub

    Public Sub ExecuteSQL(ByVal ordreSQL As String)
        Using Cn As New System.Data.OleDb.OleDbConnection(vgstrConnexionBdd)
            ' ExecuteNonQuery needs an open connection, unlike Fill. Using closes the connection
            ' even when the command throws.
            Cn.Open()
            Using Cmd As New System.Data.OleDb.OleDbCommand(ordreSQL, Cn)
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Sub ExecuteSQLsurTransaction(ByVal ordreSQL As String, ByVal Transaction As System.Data.OleDb.OleDbTransaction)
        ' The command must run on the transaction's own connection and carry the transaction, or
        ' OleDb refuses it while that transaction is pending. Commit, rollback and closing the
        ' connection are left to the caller.
        Using Cmd As New System.Data.OleDb.OleDbCommand(ordreSQL, Transaction.Connection)
            Cmd.Transaction = Transaction
            Cmd.ExecuteNonQuery()
        End Using
    End Sub

    '========================================================
    '= Formats SQL et affichage (mêmes règles que SyPret)   =
    '========================================================
    Public Function AfficheStr(ByVal varChamp As String) As String
        ' A String field is shown unchanged.
        Return varChamp
    End Function
    ''' <summary>
    ''' The DBNull overload lets a null database field show as an empty string.
    ''' </summary>
    Public Function AfficheStr(ByVal varChamp As System.DBNull) As String
        Return ""
    End Function

    '0=Date / 1=Date et heure / autre=Heure
    Public Function AfficheDate(ByVal iType As Integer, ByVal varChamp As Date) As String
        ' Type 0 uses FormatDateEcr and type 1 uses FormatDHEcr. Any other value gives a 24-hour
        ' time: with vgStrSepHeure ":" and 14 h 05 min 09 s, the pattern HH:mm:ss gives
        ' "14:05:09".
        Select Case iType
            Case 0
                Return varChamp.ToString(FormatDateEcr)
            Case 1
                Return varChamp.ToString(FormatDHEcr)
            Case Else : Return varChamp.ToString("HH" + vgStrSepHeure + "mm" + vgStrSepHeure + "ss")
        End Select
    End Function
    ''' <summary>
    ''' A null field shows as "" whatever iType is.
    ''' </summary>
    Public Function AfficheDate(ByVal iType As Integer, ByVal varChamp As System.DBNull) As String
        Return ""
    End Function

    ''' <summary>
    ''' Nothing also counts as "" here, so both become the SQL null keyword. Otherwise the text is
    ''' quoted with each quote doubled: O'Hara gives 'O''Hara'.
    ''' </summary>
    Public Function FcStr(ByVal VarChamp As String) As String
        If VarChamp = "" Then Return "null"
        Return "'" & VarChamp.Replace("'", "''") & "'"
    End Function

    Public Function FcDate(ByVal iType As Integer, ByVal varStrChamp As String) As String
        ' CDate yields a Date, so this calls the Date overload, not this function again. Text that
        ' IsDate rejects under the current culture gives null.
        If IsDate(varStrChamp) Then Return FcDate(iType, CDate(varStrChamp))
        Return "null"
    End Function
    '1=Date / 2=Date et heure
    Public Function FcDate(ByVal iType As Integer, ByVal VarChamp As Date) As String
        ' Base types 0 or below and 4 take #month/day/year# literals. Parts are not zero-padded:
        ' day 5, month 3, 14:07:09 with iType 2 gives #3/5/year 14:7:9#.
        If TypeBaseDeDonnees <= 0 Or TypeBaseDeDonnees = 4 Then
            Select Case iType
                Case 1 : Return "#" & VarChamp.Month & "/" & VarChamp.Day & "/" & VarChamp.Year & "#"
                Case 2 : Return "#" & VarChamp.Month & "/" & VarChamp.Day & "/" & VarChamp.Year & " " & VarChamp.Hour & ":" & VarChamp.Minute & ":" & VarChamp.Second & "#"
            End Select
        ElseIf TypeBaseDeDonnees = 1 Then
            ' Base type 1 uses CONVERT. Style 103 reads day/month/year, and style 120 reads
            ' year-month-day hour:minute:second, so each branch writes its parts in the order its
            ' style expects.
            Select Case iType
                Case 1 : Return "CONVERT(DATETIME,'" & VarChamp.Day & "/" & VarChamp.Month & "/" & VarChamp.Year & "',103)"
                Case 2 : Return "CONVERT(DATETIME,'" & VarChamp.Year & "-" & VarChamp.Month & "-" & VarChamp.Day & " " & VarChamp.Hour & ":" & VarChamp.Minute & ":" & VarChamp.Second & "',120)"
            End Select
        ElseIf TypeBaseDeDonnees = 2 Then
            ' Base type 2 uses TO_DATE with an explicit mask. The mask's DD/MM/YYYY order matches
            ' the order in which the parts are written.
            Select Case iType
                Case 1 : Return "TO_DATE('" & VarChamp.Day & "/" & VarChamp.Month & "/" & VarChamp.Year & "','DD/MM/YYYY')"
                Case 2 : Return "TO_DATE('" & VarChamp.Day & "/" & VarChamp.Month & "/" & VarChamp.Year & " " & VarChamp.Hour & ":" & VarChamp.Minute & ":" & VarChamp.Second & "','DD/MM/YYYY HH24:MI:SS')"
            End Select
        End If
        ' Reached for any iType other than 1 or 2, or any other base type, so the caller gets SQL
        ' null instead of a date.
        Return "null"
    End Function

    ''' <summary>
    ''' Text that IsNumeric rejects under the current culture gets its decimal separator swapped and
    ''' is tried again: on a culture using a point, "3,5" becomes "3.5". Text with neither separator
    ''' becomes "null", which CSng rejects, so the Catch returns null. The value passes through
    ''' Single, and any comma in its text is turned into a point for SQL, so 3.5 is written as 3.5.
    ''' </summary>
    Public Function FcNum(ByVal VarChamp As String) As String
        Try
            If Not IsNumeric(VarChamp) Then
                If InStr(1, VarChamp, ",") <> 0 Then
                    VarChamp = Replace(VarChamp, ",", ".")
                ElseIf InStr(1, VarChamp, ".") <> 0 Then
                    VarChamp = Replace(VarChamp, ".", ",")
                Else
                    VarChamp = "null"
                End If
            End If
            Return CSng(VarChamp).ToString().Replace(",", ".").Replace("'", "''")
        Catch
            Return "null"
        End Try
    End Function

    '========================================================
    '= Chaînes d'AdminSyPret (numérotation propre)          =
    '========================================================
    Public Function LireChaine(ByVal Index As Integer) As String
        ' Callers pass these numbers to get captions and messages. Several numbers share a text
        ' (14 and 21, for example), and gaps in the numbering are unused numbers.
        Select Case Index
            Case 2 : Return "Texte du message"
            Case 4 : Return "Cliquez sur un module pour changer le droit : rouge = aucun accès, bleu = consultation, vert = accès complet."
            Case 5 : Return "Le fichier SyPret.ini est absent ou illisible."
            Case 6 : Return "SyPret - Administration"
            Case 8 : Return "Nom"
            Case 11 : Return "Base de données"
            Case 12 : Return "Serveur"
            Case 13 : Return "Prénom"
            Case 14 : Return "Mot de passe"
            Case 15 : Return "Bases Access (*.mdb;*.accdb)|*.mdb;*.accdb|Tous les fichiers (*.*)|*.*"
            Case 17 : Return "Connexion à la base de données"
            Case 19 : Return "Vocabulaire"
            Case 20 : Return "Purge des données"
            Case 21 : Return "Mot de passe"
            Case 22 : Return "Envoi des messages"
            Case 23 : Return "Utilisateurs"
            Case 24 : Return "Vocabulaire et paramètres"
            Case 25 : Return "Modèles de codes-barres"
            Case 26 : Return "Modèles d'impression"
            Case 27 : Return "Quitter"
            Case 28 : Return "Nom ou mot de passe incorrect, ou utilisateur sans droit d'administration."
            Case 29 : Return "Connexion à la base de données impossible."
            Case 30 : Return "Identité"
            Case 31 : Return "Droits"
            Case 32 : Return "Téléphone"
            Case 33 : Return "Portable"
            Case 34 : Return "E-mail"
            Case 35 : Return "Serveur SMTP"
            Case 36 : Return "Paramètres"
            Case 42 : Return "Code 39"
            Case 43 : Return "Envoi direct par SMTP"
            Case 44 : Return "Autorisé à imprimer"
            Case 45 : Return "Zone"
            Case 46 : Return "Environnement"
            Case 47 : Return "Stocks et commandes"
            Case 48 : Return "Réparations et prêts"
            Case 49 : Return "Magasin"
            Case 50 : Return "Envoi par le client de messagerie (CDO)"
            Case 51 : Return "Envoi par un programme de messagerie"
            Case 52 : Return "Paramètres"
            Case 53 : Return "Équipements"
            Case 54 : Return "Tiers"
            Case 57 : Return "Magasins"
            Case 58 : Return "Commande d'envoi"
            Case 59 : Return "Paramètre destinataire"
            Case 60 : Return "Pièces"
            Case 61 : Return "Commandes"
            Case 62 : Return "Paramètre copie (cc)"
            Case 63 : Return "Réparations"
            Case 64 : Return "Prêts"
            Case 65 : Return "Paramètre sujet"
            Case 66 : Return "Paramètre corps du message"
            Case 67 : Return "Paramètre pièce jointe"
            Case 68 : Return "Paramètre de fin"
            Case 69 : Return "Séparateur des destinataires"
            Case 70 : Return "Adresse de stockage"
            Case 71 : Return "Historique"
            Case 72 : Return "Relances automatiques"
            Case 75 : Return "Relances automatiques des prêts"
            Case 76 : Return "Créer un utilisateur"
            Case 77 : Return "Modifier l'utilisateur"
            Case 78 : Return "Supprimer l'utilisateur"
            Case 79 : Return "Administrateur"
            Case 81 : Return "Relance avant la date de retour"
            Case 82 : Return "Suppression d'un utilisateur"
            Case 83 : Return "Voulez-vous vraiment supprimer cet utilisateur ?"
            Case 84 : Return "Veuillez remplir tous les champs obligatoires."
            Case 85 : Return "Un utilisateur de même nom et prénom existe déjà."
            Case 86 : Return "Cet identifiant d'utilisateur existe déjà."
            Case 87 : Return "Fichier du modèle d'impression"
            Case 88 : Return "Modèles (*.tex)|*.tex|Tous les fichiers (*.*)|*.*"
            Case 89 : Return "Nom du modèle"
            Case 90 : Return "Fichier du modèle"
            Case 91 : Return "Format portrait"
            Case 92 : Return "Format paysage"
            Case 93 : Return "Créer un modèle"
            Case 94 : Return "Modifier le modèle"
            Case 95 : Return "Supprimer le modèle"
            Case 96 : Return "Nombre de jours avant le retour"
            Case 97 : Return "Famille de pièces"
            Case 98 : Return "Relance le jour du retour"
            Case 99 : Return "Suppression d'un modèle d'impression"
            Case 100 : Return "Voulez-vous vraiment supprimer ce modèle d'impression ?"
            Case 101 : Return "Ce nom de modèle existe déjà."
            Case 102 : Return "Relance quotidienne des retards"
            Case 103 : Return "Commandes, réparations et prêts soldés purgés jusqu'au"
            Case 104 : Return "Historique des mouvements purgé jusqu'au"
            Case 105 : Return "Purger jusqu'au"
            Case 106 : Return "Purge de l'historique"
            Case 107 : Return "Voulez-vous supprimer les mouvements antérieurs à cette date ?"
            Case 108 : Return "Purge des commandes, réparations et prêts"
            Case 109 : Return "Voulez-vous supprimer les commandes, réparations et prêts soldés antérieurs à cette date ?"
            Case 110 : Return "La purge de l'historique est terminée."
            Case 111 : Return "La purge des commandes, réparations et prêts est terminée."
            Case 113 : Return "Groupe de familles de pièces"
            Case 115 : Return "Adresse"
            Case 131 : Return "Code 128"
            Case 135 : Return "Format"
            Case 136 : Return "Champs imprimés"
            Case 137 : Return "Modèles"
            Case 138 : Return "Identifiant"
            Case 139 : Return "Rang dans la liste"
            Case 140 : Return "Portrait"
            Case 141 : Return "Paysage"
            Case 142 : Return "Format du papier"
            Case 143 : Return "Nombre de lignes d'étiquettes"
            Case 144 : Return "Nombre de colonnes d'étiquettes"
            Case 145 : Return "Marge haute (mm)"
            Case 146 : Return "Marge gauche (mm)"
            Case 147 : Return "Hauteur d'une étiquette (mm)"
            Case 148 : Return "Largeur d'une étiquette (mm)"
            Case 149 : Return "Espace entre deux lignes (mm)"
            Case 150 : Return "Espace entre deux colonnes (mm)"
            Case 151 : Return "Hauteur des barres (mm)"
            Case 152 : Return "Barres"
            Case 153 : Return "Texte codé"
            Case 154 : Return "Identifiant"
            Case 155 : Return "Désignation"
            Case 156 : Return "Référence fabricant"
            Case 157 : Return "Adresse"
            Case 158 : Return "Champ libre"
            Case 159 : Return "Autre format"
            Case 160 : Return "Suppression d'un modèle de codes-barres"
            Case 161 : Return "Voulez-vous vraiment supprimer ce modèle de codes-barres ?"
            Case 162 : Return "Ligne n°"
            Case 163 : Return "Les valeurs saisies doivent être numériques."
            Case 164 : Return "Tester le modèle"
            Case 165 : Return "Champ libre"
            Case 166 : Return "Les étiquettes dépassent la hauteur du papier."
            Case 167 : Return "Les étiquettes dépassent la largeur du papier."
            Case 168 : Return "Désignation"
            Case 169 : Return "Réf. fabricant"
            Case 170 : Return "Gestion des vérifications périodiques"
            Case 171 : Return "Interdire les doublons de numéros de série"
            Case 172 : Return "Gestion des signatures"
            Case 183 : Return "Utilisateur SMTP"
            Case 185 : Return "Identifiant équipement"
            Case 186 : Return "Identifiant pièce"
            Case 187 : Return "N° de série"
            Case 189 : Return "Configuration"
            Case 190 : Return "N° de série"
            Case 191 : Return "Configuration"
            Case 194 : Return "Le serveur demande une authentification"
            Case 195 : Return "Mot de passe SMTP"
            Case 196 : Return "Port SMTP"
            Case 197 : Return "Dossier d'échange des fichiers"
            Case 198 : Return "Texte type des relances"
            Case 199 : Return "Utiliser les codes-barres"
            Case 200 : Return "Aucune modification à valider."
            Case 201 : Return "Exporter des données en XML"
            Case 202 : Return "Les fichiers XML ont été créés."
            Case 203 : Return "Transfert des données SyPret vers XML"
            Case 204 : Return "Créer dans ce dossier les fichiers XML du personnel, des états, des destinations et des magasins ?"
            Case 205 : Return "Planning des vérifications"
            Case 206 : Return "Envoi par Outlook"
            Case 207 : Return "Gestion des tarifs"
            ' Any number without its own Case gives "", which shows as an empty caption or message
            ' rather than raising an error; a new string needs its own Case.
            Case Else : Return ""
        End Select
    End Function
End Module
