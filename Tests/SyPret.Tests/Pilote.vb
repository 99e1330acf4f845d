Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Pilote un programme comme le fait un utilisateur : le démarre par son propre point d'entrée
''' (My.MyApplication) sur un fil STA, depuis un dossier de travail qui contient SyPret.ini,
''' trouve ses fenêtres, remplit les champs, presse les boutons et répond aux fenêtres modales.
''' </summary>
Public Class Pilote
    Implements IDisposable

    Public Shared ReadOnly Racine As String = TrouverRacine()
    ''' <summary>Port de PostgreSQL : PGPORT s'il est donné (creer_base.sh le suit aussi), sinon 5432.</summary>
    Public Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("PGPORT"), "5432")
    Private Shared baseCreee As Boolean
    Private ReadOnly fil As Thread
    Public ReadOnly Dossier As String

    Private Shared Function TrouverRacine() As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(d, "SyPret.sln"))
            d = Path.GetDirectoryName(d.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return d
    End Function

    ''' <summary>Recrée la base sypret depuis sypret.sql, une fois par exécution des tests.</summary>
    Public Shared Sub BaseNeuve()
        If baseCreee Then Return
        Dim p = Process.Start(New ProcessStartInfo("bash", """" & Path.Combine(Racine, "001_SyPret", "sql", "creer_base.sh") & """") With {.UseShellExecute = False})
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New Exception("creer_base.sh a échoué")
        baseCreee = True
    End Sub

    ''' <summary>Démarre le programme dont le type donné fait partie (SyPret ou AdminSyPret).</summary>
    Public Sub New(typeDuProgramme As Type)
        BaseNeuve()
        Dossier = Path.Combine(Path.GetTempPath(), "sypret-test-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(Dossier)
        File.WriteAllText(Path.Combine(Dossier, "SyPret.ini"), File.ReadAllText(Path.Combine(Racine, "001_SyPret", "SyPret.ini")).Replace("localhost:5432", "localhost:" & Port))
        Directory.SetCurrentDirectory(Dossier)
        Dim entree As MethodInfo = typeDuProgramme.Assembly.EntryPoint
        fil = New Thread(Sub() entree.Invoke(Nothing, If(entree.GetParameters().Length = 0, Nothing, New Object() {New String() {}})))
        fil.SetApartmentState(ApartmentState.STA)
        fil.IsBackground = True
        fil.Start()
    End Sub

    ''' <summary>Les fenêtres ouvertes, toutes : relues si le programme en ouvre ou en ferme une pendant la lecture.</summary>
    Private Shared Function Formes() As List(Of Form)
        Do
            Try
                Return Application.OpenForms.Cast(Of Form)().ToList()
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Function

    ''' <summary>Attend une fenêtre visible dont le nom ou le type est donné, et la rend.</summary>
    Public Function Fenetre(nom As String, Optional secondes As Integer = 30) As Form
        Dim fin = DateTime.Now.AddSeconds(secondes)
        Do
            For Each f In Formes()
                If (f.Name = nom OrElse f.GetType().Name = nom) AndAlso f.Visible Then
                    Application.DoEvents()
                    Thread.Sleep(150)
                    Return f
                End If
            Next
            Thread.Sleep(100)
        Loop While DateTime.Now < fin
        Throw New TimeoutException("Fenêtre " & nom & " absente ; ouvertes : " & String.Join(", ", Formes().Where(Function(f) f.Visible).Select(Function(f) f.Name)))
    End Function

    ''' <summary>Vrai quand la fenêtre nommée n'est plus visible dans le délai donné.</summary>
    Public Function Fermee(nom As String, Optional secondes As Integer = 30) As Boolean
        Dim fin = DateTime.Now.AddSeconds(secondes)
        Do
            If Not Formes().Any(Function(f) (f.Name = nom OrElse f.GetType().Name = nom) AndAlso f.Visible) Then Return True
            Thread.Sleep(100)
        Loop While DateTime.Now < fin
        Return False
    End Function

    ''' <summary>Exécute sur le fil de la fenêtre et attend la fin.</summary>
    Public Sub Sur(f As Form, a As Action)
        f.Invoke(a)
    End Sub

    Public Function Lire(Of T)(f As Form, fn As Func(Of T)) As T
        Return DirectCast(f.Invoke(fn), T)
    End Function

    ''' <summary>Lève un événement protégé d'un contrôle (OnClick, OnMouseDown, OnKeyPress...), comme le ferait la souris ou le clavier.</summary>
    Public Shared Sub Evenement(c As Control, methode As String, e As EventArgs)
        c.GetType().GetMethod(methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>Xvfb n'a pas de gestionnaire de fenêtres : l'activation qu'il ferait est levée ici.</summary>
    Public Sub Activer(f As Form)
        Sur(f, Sub() Evenement(f, "OnActivated", EventArgs.Empty))
    End Sub

    ''' <summary>Clic droit sur la ligne courante d'une grille : le programme y accroche son menu contextuel.</summary>
    Public Sub ClicDroit(f As Form, g As Control)
        Sur(f, Sub() Evenement(g, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)))
    End Sub

    Public Shared Function Ctl(f As Control, nom As String) As Control
        Dim t = f.Controls.Find(nom, True)
        If t.Length = 0 Then Throw New ArgumentException("Contrôle " & nom & " absent de " & f.Name)
        Return t(0)
    End Function

    ''' <summary>Saisit un texte dans un contrôle, comme au clavier.</summary>
    Public Sub Saisir(f As Form, nom As String, texte As String)
        Sur(f, Sub()
                   Dim c = Ctl(f, nom)
                   c.Focus()
                   c.Text = texte
               End Sub)
    End Sub

    ''' <summary>Presse un bouton (ou un élément de barre d'outils) sans attendre : il peut ouvrir une fenêtre modale.</summary>
    Public Sub Cliquer(f As Form, nom As String)
        f.BeginInvoke(New Action(Sub()
                                     Dim t = f.Controls.Find(nom, True)
                                     If t.Length > 0 Then
                                         DirectCast(t(0), Object).PerformClick()
                                     Else
                                         ElementOutil(f, nom).PerformClick()
                                     End If
                                 End Sub))
        Thread.Sleep(300)
    End Sub

    Private Shared Function ElementOutil(c As Control, nom As String) As ToolStripItem
        For Each s In c.Controls.OfType(Of ToolStrip)()
            Dim t = s.Items.Find(nom, True)
            If t.Length > 0 Then Return t(0)
        Next
        For Each e As Control In c.Controls
            Dim r = ElementOutil(e, nom)
            If r IsNot Nothing Then Return r
        Next
        Return Nothing
    End Function

    ''' <summary>Attend le message ou la question du programme, rend son texte et presse le bouton donné.</summary>
    Public Function Repondre(Optional bouton As String = "BtnOK", Optional secondes As Integer = 30) As String
        Dim fin = DateTime.Now.AddSeconds(secondes)
        Do
            For Each f In Formes()
                If f.Visible AndAlso f.Controls.Find(bouton, True).Length > 0 AndAlso (f.Name = "FrmMessageSyP" OrElse f.Name = "FrmDialogueSyP" OrElse f.Name = "FrmMessage") Then
                    Thread.Sleep(150)
                    Dim texte = Lire(f, Function() String.Join(" ", f.Controls.OfType(Of Label)().Select(Function(l) l.Text)))
                    Cliquer(f, bouton)
                    Dim fin2 = DateTime.Now.AddSeconds(10)
                    Do While f.Visible AndAlso Not f.IsDisposed AndAlso DateTime.Now < fin2
                        Thread.Sleep(50)
                    Loop
                    Return texte
                End If
            Next
            Thread.Sleep(100)
        Loop While DateTime.Now < fin
        Throw New TimeoutException("Aucun message (" & bouton & ") ; ouvertes : " & String.Join(", ", Formes().Where(Function(f) f.Visible).Select(Function(f) f.Name)))
    End Function

    ''' <summary>Les fenêtres d'erreur visibles : messages du programme et exceptions non traitées.</summary>
    Public Function Alertes() As List(Of String)
        Return Formes().Where(Function(f) f.Visible AndAlso (f.Name = "FrmMessageSyP" OrElse f.GetType().Name.Contains("Exception"))) _
            .Select(Function(f) Lire(f, Function() f.Name & " : " & String.Join(" ", f.Controls.OfType(Of Control)().Select(Function(c) c.Text)))).ToList()
    End Function

    ''' <summary>Attend qu'une condition (lue sur le fil de la fenêtre) devienne vraie.</summary>
    Public Function Attendre(f As Form, cond As Func(Of Boolean), Optional secondes As Integer = 30) As Boolean
        Dim fin = DateTime.Now.AddSeconds(secondes)
        Do
            If Lire(f, cond) Then Return True
            Thread.Sleep(150)
        Loop While DateTime.Now < fin
        Return False
    End Function

    ''' <summary>Démarre SyPret et se connecte en SYP/SYP ; rend FrmPrincipale avec ses modules affichés.</summary>
    Public Shared Function SyPretConnecte(ByRef p As Pilote) As Form
        p = New Pilote(GetType(SyPret.FrmPrincipale))
        Return p.ConnecterSyPret()
    End Function

    ''' <summary>Connexion en SYP/SYP dans FrmPrincipale déjà ouverte ; la rend avec ses modules affichés.</summary>
    Public Function ConnecterSyPret() As Form
        Dim f = Fenetre("FrmPrincipale")
        Saisir(f, "TxtMdP0", "SYP")
        Saisir(f, "TxtMdP1", "SYP")
        Cliquer(f, "CmdVA0")
        If Not Attendre(f, Function() Ctl(f, "CmdPiec1").Visible) Then Throw New TimeoutException("connexion SYP")
        Return f
    End Function

    ''' <summary>Démarre AdminSyPret et se connecte en SYP/SYP ; rend FrmAdmin_Sypret.</summary>
    Public Shared Function AdminConnecte(ByRef p As Pilote) As Form
        p = New Pilote(GetType(Admin_SyPret.PasswordForm))
        Dim f = p.Fenetre("PasswordForm")
        p.Saisir(f, "PasswordTextBox0", "SYP")
        p.Saisir(f, "PasswordTextBox1", "SYP")
        p.Cliquer(f, "CmdVA0")
        Return p.Fenetre("FrmAdmin_Sypret")
    End Function

    ''' <summary>Dernière demande d'impression écrite par le moteur d'états (IdFonction, Titre, ParamCourt, ParamLong).</summary>
    Public Function DerniereImpression() As String()
        Dim fichier = Path.Combine(Dossier, "impressions.txt")
        If Not File.Exists(fichier) Then Return Nothing
        Return File.ReadAllLines(fichier).Last().Split(ControlChars.Tab)
    End Function

    ''' <summary>Prépare des données de départ, requête paramétrée (@p0, @p1 ...).</summary>
    Public Shared Sub Executer(sql As String, ParamArray valeurs() As Object)
        BaseNeuve()
        Using cn As New Npgsql.NpgsqlConnection("Host=localhost;Port=" & Port & ";Database=sypret;Username=sypret;Password=sypret")
            cn.Open()
            Using cmd As New Npgsql.NpgsqlCommand(sql, cn)
                For i = 0 To valeurs.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, valeurs(i))
                Next
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Une valeur lue dans la base, requête paramétrée (@p0, @p1 ...).</summary>
    Public Shared Function Valeur(sql As String, ParamArray valeurs() As Object) As Object
        BaseNeuve()
        Using cn As New Npgsql.NpgsqlConnection("Host=localhost;Port=" & Port & ";Database=sypret;Username=sypret;Password=sypret")
            cn.Open()
            Using cmd As New Npgsql.NpgsqlCommand(sql, cn)
                For i = 0 To valeurs.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, valeurs(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Met fin au programme sans fermer ses fenêtres (fermer FrmPrincipale termine le processus
    ''' par End) : elles sont détruites sur leur fil, ce qui termine sa boucle de messages. Un fil
    ''' resté en vie est arrêté : sa boucle prendrait aux programmes suivants les événements X
    ''' qu'ils attendent (défilement d'un arbre) et les bloquerait.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim l = Formes()
        l.Reverse()
        For Each f In l
            Try
                f.Invoke(New Action(Sub() f.Dispose()))
            Catch
            End Try
        Next
        If Not fil.Join(10000) Then fil.Abort() : fil.Join(10000)
    End Sub
End Class
