' Login form for the SyPret administration tool that lets only users flagged as administrators
' open the admin window. On load it sets the form's images and label texts, then reads SyPret.ini
' to learn the database type and location. The settings go into shared variables: the type, the
' database name, server credentials and a partial connection string. The OK click uses them to
' build the final connection string and checks the typed name and password against the
' utilisateurs table. A match opens FrmAdmin_Sypret; a missing ini or missing [INFO] section ends
' the application.
Imports VB = Microsoft.VisualBasic
Friend Class PasswordForm
    Inherits System.Windows.Forms.Form
    Private Sub PasswordForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The current directory is stored here; the ini file is later opened by its bare name, so
        ' it is resolved against this same directory.
        RepertoireApplication = System.IO.Directory.GetCurrentDirectory()
        StrLineFeed = VB.vbCrLf
        Me.ImgCle.Image = My.Resources.ico1.ToBitmap
        Me.CmdVA0.Image = My.Resources.ico2.ToBitmap
        Me.CmdVA0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CmdVA1.Image = My.Resources.ico3.ToBitmap
        Me.CmdVA1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PasswordLabel0.Text = LireChaine(8)
        Me.PasswordLabel1.Text = LireChaine(21)
        ' The ini is read last, and any failure in it ends the process, so the form is never used
        ' without database settings.
        OuvertureSyPretIni()

    End Sub
    '***********************************
    Private Sub OuvertureSyPretIni()
        '***********************************
        Dim fs2 As Object
        Dim fichier As Object
        Dim ligne As String
        Dim trouve As Boolean
        trouve = False
        Try
            fs2 = CreateObject("Scripting.FileSystemObject")
            fichier = fs2.OpenTextFile("SyPret.ini", 1, 0)
            ' Only the first [INFO] section is processed, because trouve stops the loop as soon as
            ' one is found.
            Do While Not fichier.AtEndOfStream And Not trouve
                ligne = fichier.ReadLine()
                '---
                'traitement des infos générales
                If Mid$(ligne, 1, 6) = "[INFO]" Then
                    ligne = fichier.ReadLine()
                    ' The type is read from the tenth character on, so the key before it must be
                    ' exactly nine characters; a non-numeric value makes CShort throw and lands in
                    ' the Catch.
                    TypeBaseDeDonnees = CShort(Mid$(ligne, 10))
                    ligne = fichier.ReadLine()
                    NomBaseDeDonnees = Trim$(Mid$(ligne, 9))

                    'si c'est une base access
                    If TypeBaseDeDonnees = 0 Or TypeBaseDeDonnees = -1 Or TypeBaseDeDonnees = 4 Then
                        MdPStr4 = "PASSWORD_PART_4"
                        MdPStr1 = "PASSWORD_PART_1"
                        MdPStr3 = "PASSWORD_PART_3"
                        ' The string is left ending at "Password=" with no value; the password
                        ' pieces are appended only at login.
                        ChaineCo = "Provider=" & strObtenirProviderACE()
                        ChaineCo = ChaineCo & ";data source="
                        ChaineCo = ChaineCo & NomBaseDeDonnees & ";Jet OLEDB"
                        ChaineCo = ChaineCo & ":Database P"
                        ChaineCo = ChaineCo & "assw"
                        MdPStr2 = "PASSWORD_PART_2"
                        MdPStr2 = MdPStr2 & MdPStr3
                        ChaineCo = ChaineCo & "ord="
                        TypeBaseDeDonnees = 0
                        'si c'est une base sql
                    Else
                        ' Server databases need three more lines in fixed order, server, user and
                        ' password, each cut at a fixed column.
                        ligne = fichier.ReadLine()
                        NomServeur = Trim$(Mid$(ligne, 13))
                        ligne = fichier.ReadLine()
                        NomUser = Trim$(Mid$(ligne, 8))
                        ligne = fichier.ReadLine()
                        PasswordUser = Trim$(Mid$(ligne, 8))
                    End If
                    trouve = True
                End If
            Loop
            fichier.Close()
            'si pas trouvé ini infos
            If Not trouve Then
                ' Reaching the end of the file without an [INFO] header shows message 5, and End
                ' terminates the whole application.
                Call Message(5)
                End
            End If
        Catch ex As System.Exception
            Call Message(5)
            End
        End Try
    End Sub
    '******************************************************************************************
    Private Sub CmdVA0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA0.Click
        '******************************************************************************************
        Dim SQLSyPret As String
        Dim SyPretrd_JeuRs As System.Data.DataSet
        ' Both boxes are upper-cased before the query, so stored names and passwords must be
        ' upper-case to match.
        PasswordTextBox0.Text = UCase$(PasswordTextBox0.Text)
        PasswordTextBox1.Text = UCase$(PasswordTextBox1.Text)
        'selon le type de base, ajouter le mot de passe
        Select Case TypeBaseDeDonnees
            Case 0
                Dim chaineAvecMdP As String
                chaineAvecMdP = ChaineCo & MdPStr1
                chaineAvecMdP = chaineAvecMdP & " "
                chaineAvecMdP = chaineAvecMdP & MdPStr2
                vgstrConnexionBdd = chaineAvecMdP & MdPStr4
            Case 1
                vgstrConnexionBdd = "provider=SQLOLEDB;Server=" & NomServeur & ";database=" & NomBaseDeDonnees & ";UID=" & NomUser & ";Password=" & PasswordUser
            Case 2
                vgstrConnexionBdd = "provider=OraOLEDB.Oracle;Data Source=" & NomServeur & ";User ID=" & NomUser & ";Password=" & PasswordUser & ";OLEDB.NET=True;"
            Case 4
                vgstrConnexionBdd = "Provider=" & strObtenirProviderACE() & ";Data Source=" & NomBaseDeDonnees & ";Persist Security Info=False;"
        End Select
        'vérifie que l'utilisateur est bien présent dans la table utilisateur de SyPret et est admin
        Try
            'utilisateur est admimistrateur
            SQLSyPret = "select nom from utilisateurs where nom=? and mdp=? and dr_admin=1"
            'Ouvrir jeu résultat
            SyPretrd_JeuRs = New System.Data.DataSet
            Using cnSyPret As New OleDb.OleDbConnection(vgstrConnexionBdd)
                Using cmdSyPret As New OleDb.OleDbCommand(SQLSyPret, cnSyPret)
                    cmdSyPret.Parameters.AddWithValue("nom", PasswordTextBox0.Text)
                    cmdSyPret.Parameters.AddWithValue("mdp", PasswordTextBox1.Text)
                    Using daSyPret As New OleDb.OleDbDataAdapter(cmdSyPret)
                        ' Fill opens and closes the connection itself; the Using blocks dispose of
                        ' the connection, command and adapter afterwards.
                        daSyPret.Fill(SyPretrd_JeuRs)
                    End Using
                End Using
            End Using
            'No record was returned
            If SyPretrd_JeuRs.Tables(0).Rows.Count = 0 Then
                SyPretrd_JeuRs.Dispose()
                Message(28)
                PasswordTextBox0.Focus()
                Exit Sub
            End If
            SyPretrd_JeuRs.Dispose()
            ' The login form is hidden, not closed, and the new admin window is kept in
            ' vgFrmPrincipale.
            Me.Hide()
            vgFrmPrincipale = New FrmAdmin_Sypret
            vgFrmPrincipale.Show()
        Catch ex As System.Exception
            ' Any failure, such as a bad provider, an unreachable server or a SQL error, shows
            ' message 29 and leaves the form open for another try.
            Message(29)
        End Try
    End Sub
    '***************************************************
    Private Function strObtenirProviderACE() As String
        '***************************************************
        Dim provider As String
        Dim x As New OleDb.OleDbEnumerator()
        Dim row As System.Data.DataRow
        Dim numVersion As Short

        numVersion = 0

        ' The enumerator lists the OLE DB providers installed on the machine, and column 0 holds
        ' the provider name.
        For Each row In x.GetElements().Rows
            If Mid(CType(row.Item(0), String), 1, 19) = "Microsoft.ACE.OLEDB" Then
                ' The two characters after the 20-character prefix are taken as the version, so
                ' "Microsoft.ACE.OLEDB.12.0" gives 12, and the highest version listed wins.
                If numVersion < CType(Mid(CType(row.Item(0), String), 21, 2), Integer) Then
                    numVersion = CType(Mid(CType(row.Item(0), String), 21, 2), Integer)
                    provider = CType(row.Item(0), String)
                End If
            End If
        Next

        Return provider

    End Function
    '*****************************************************************
    Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
        '*****************************************************************
        Me.Close()
    End Sub
End Class
