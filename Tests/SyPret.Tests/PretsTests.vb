Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Threading
Imports C1.Win.C1FlexGrid

''' <summary>J2, J4, J33 à J36 : relances automatiques, menus contextuels, prêts (FrmGestionBS).</summary>
Public Class PretsTests

    ' Les données préparées ici doivent aller dans la base de cette exécution.
    Shared Sub New()
        Pilote.BaseNeuve()
    End Sub

    <Fact>
    Public Sub J2_RelanceAutomatique_EnvoieLeMailEtDateLePret()
        Element("PRT02E", "empr02@exemple.fr", "serv02@exemple.fr")
        Pilote.Executer("insert into prets (id_elem,num_pr,objet,dcrea_bs,ddprdem,drprdem,priorite,etat,type_bs,nbrelanticip) values ('PRT02E','PRT-02',null,@p0,@p0,@p1,0,1,1,0)", Today.AddDays(-10), Today.AddDays(-1))
        Using smtp As New ServeurSmtp()
            Pilote.Executer("update conf_email set typeenvoi=0,server_smtp='127.0.0.1',numportsmtp=@p0,auth=0", smtp.Port)
            Pilote.Executer("update relancesauto set gestrelauto=1,gestrelanticip=0,reljourret=0,relquotid=1,txtrelquotid='Rendez le materiel PRT02'")
            Dim p As Pilote = Nothing
            Try
                Pilote.SyPretConnecte(p)
            Finally
                Pilote.Executer("update relancesauto set gestrelauto=0")
                If p IsNot Nothing Then p.Dispose()
            End Try
            Dim mail = smtp.Recus.FirstOrDefault(Function(m) m.Contains("Subject: PRT-02"))
            Assert.NotNull(mail)
            Assert.Contains("<empr02@exemple.fr>", mail)
            Assert.Contains("<serv02@exemple.fr>", mail)
            Assert.Contains("Rendez le materiel PRT02", mail)
        End Using
        Assert.Equal(Today, CDate(Pilote.Valeur("select ddernrelauto from prets where num_pr='PRT-02'")))
        Assert.Equal(1, CInt(Pilote.Valeur("select nbrelanticip from prets where num_pr='PRT-02'")))
    End Sub

    <Fact>
    Public Sub J33_CreerUnBon_ParListeCodeBarresEtNumeroDeSerie_SigneEtImprime()
        Element("PRT33E")
        Piece("PRT33A", 0, 5, cbarres:="PRT33CB")
        Piece("PRT33U", 1, 1)
        Pilote.Executer("update configuration set ireserv2=1")
        Dim p As Pilote = Nothing
        Try
            Dim g = Gestion(p, True)
            p.Cliquer(g, "TlbPrets_Button1")
            Dim c = p.Fenetre("FrmCreaBS")
            Dim num As String = p.Lire(c, Function() Pilote.Ctl(c, "TxtPret0").Text)
            Assert.Matches("^PR " & Regex.Escape(Today.ToString("dd/MM/yy")) & "-[0-9]+$", num)
            p.Cliquer(c, "CmdEquip")
            Dim r = p.Fenetre("FrmRechDesti")
            p.Saisir(r, "TxtChamp", "PRT33E")
            p.Cliquer(r, "CmdVA0")
            p.Saisir(c, "TxtPret7", AfficheDate(Today.AddDays(7)))
            p.Cliquer(c, "CmdVa0")
            Dim s = p.Fenetre("FrmSortiePiecesBS")
            ' depuis la liste : 2 PRT33A
            p.Sur(s, Sub() Grille(s, "C1FGGene").Row = LigneDe(Grille(s, "C1FGGene"), 0, "PRT33A"))
            p.Cliquer(s, "__TlbFonctions_1_Button1")
            Quantite(p, "2")
            ' par code-barres : 1 PRT33A ; par numéro de série : l'unité PRT33U-1
            Scanner(p, s, "PRT33CB")
            Quantite(p, "1")
            Scanner(p, s, "PRT33U-1")
            p.Cliquer(p.Fenetre("FrmChoixUniques"), "CmdVa0")
            Assert.True(p.Attendre(s, Function() Grille(s, "C1FGSorties").Rows.Count = 4))
            p.Cliquer(s, "_TlbLignes_Button1")
            p.Repondre("BtnOui")
            Signer(p)
            p.Repondre("BtnOui")
            Assert.True(p.Attendre(g, Function() p.DerniereImpression() IsNot Nothing))
            Dim impr = p.DerniereImpression()
            Assert.Equal("14", impr(0))
            Assert.Contains("""" & num & """", impr(2))
            Assert.True(File.Exists(Path.Combine(p.Dossier, "signatures", num.Replace("/", "_") & ".osa")))
        Finally
            Pilote.Executer("update configuration set ireserv2=0")
            If p IsNot Nothing Then p.Dispose()
        End Try
        Assert.Equal(1, CInt(Pilote.Valeur("select count(*) from prets where id_elem='PRT33E' and etat=1")))
        Assert.Equal(3D, CDec(Pilote.Valeur("select sum(qs_pr) from lignes_prets where id_elem='PRT33E' and id_piece='PRT33A'")))
        Assert.Equal("PRT33U-1", Pilote.Valeur("select numserie from lignes_prets where id_elem='PRT33E' and id_piece='PRT33U'"))
        Assert.Equal(2D, CDec(Pilote.Valeur("select qte_stockee from stock where id_piece='PRT33A'")))
        Assert.Equal(1, CInt(Pilote.Valeur("select etat_u from uniques where id_piece='PRT33U'")))
    End Sub

    ' ============================================================ aides

    ''' <summary>Connexion (avec le dossier des signatures si demandé), puis la gestion des prêts.</summary>
    Private Shared Function Gestion(ByRef p As Pilote, Optional signatures As Boolean = False) As Form
        p = New Pilote(GetType(SyPret.FrmPrincipale))
        If signatures Then Directory.CreateDirectory(Path.Combine(p.Dossier, "signatures"))
        Dim f = p.Fenetre("FrmPrincipale")
        p.Cliquer(f, "CmdVA0")
        If Not p.Attendre(f, Function() Pilote.Ctl(f, "CmdPiec1").Visible) Then Throw New TimeoutException("connexion SYP")
        p.Cliquer(f, "CmdAcqui1")
        Return p.Fenetre("FrmGestionBS")
    End Function

    Private Shared Function AfficheDate(d As Date) As String
        Return d.ToString(Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern)
    End Function

    Private Shared Function Grille(f As Form, nom As String) As C1FlexGrid
        Return DirectCast(Pilote.Ctl(f, nom), C1FlexGrid)
    End Function

    Private Shared Function LigneDe(g As C1FlexGrid, col As Integer, texte As String) As Integer
        For r = 1 To g.Rows.Count - 1
            If CStr(g(r, col)) = texte Then Return r
        Next
        Throw New ArgumentException(texte & " absent de la grille " & g.Name)
    End Function

    Private Shared Sub Quantite(p As Pilote, q As String)
        Dim n = p.Fenetre("FrmLectNum")
        p.Saisir(n, "TxtVNum", q)
        p.Cliquer(n, "CmdVA0")
        p.Fermee("FrmLectNum")
    End Sub

    ''' <summary>Lecture d'un code au scanner dans FrmSortiePiecesBS : le code puis Entrée.</summary>
    Private Shared Sub Scanner(p As Pilote, s As Form, code As String)
        p.Saisir(s, "txtIdPiece", code)
        s.BeginInvoke(New Action(Sub() Pilote.Ctl(s, "C1FGGene").Focus()))
        Thread.Sleep(300)
    End Sub

    ''' <summary>Un trait à la souris dans FrmAcquisitionSignature, puis Valider.</summary>
    Private Shared Sub Signer(p As Pilote)
        Dim a = p.Fenetre("FrmAcquisitionSignature")
        Dim zone = Pilote.Ctl(a, "pBoxSignature")
        p.Sur(a, Sub()
                     Souris(zone, "OnMouseDown", 10, 10)
                     For i = 1 To 10
                         Souris(zone, "OnMouseMove", 10 + i * 8, 10 + i * 3)
                     Next
                 End Sub)
        p.Cliquer(a, "cmdValider")
        p.Fermee("FrmAcquisitionSignature")
    End Sub

    Private Shared Sub Souris(c As Control, methode As String, x As Integer, y As Integer, Optional bouton As MouseButtons = MouseButtons.Left)
        GetType(Control).GetMethod(methode, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {New MouseEventArgs(bouton, 1, x, y, 0)})
    End Sub

    Private Shared Function Nul(v As Object) As Object
        Return If(v, DBNull.Value)
    End Function

    ''' <summary>Un emprunteur de niveau 1, utilisable.</summary>
    Private Shared Sub Element(id As String, Optional email As String = Nothing, Optional emailsh As String = Nothing, Optional image As String = Nothing)
        Pilote.Executer("insert into elements (id_elem,des_elem,niv,utilisable,reserv15,reserv19,int_ext,reserv21,email,emailsh,f_image) values (@p0,'Emprunteur '||@p0,1,1,0,0,0,0,@p1,@p2,@p3)", id, Nul(email), Nul(emailsh), Nul(image))
    End Sub

    ''' <summary>Une pièce rangée en quantité q à son adresse par défaut (magasin PRTM, adresse = la pièce) ; unités id-1 .. id-q si suivie par n° de série.</summary>
    Private Shared Sub Piece(id As String, unicite As Integer, q As Integer, Optional cbarres As String = Nothing, Optional image As String = Nothing)
        Pilote.Executer("insert into magasins select 'PRTM',null,'Magasin des prêts' where not exists (select 1 from magasins where id_mag='PRTM')")
        Pilote.Executer("insert into ad_stockage values ('PRTM',@p0,'')", id)
        Pilote.Executer("insert into pieces (id_piece,des_piece,cbarres,prix,qte_stock,reserv12,reserv13,reserv14,reserv15,reserv16,reserv17,qt_cde,qt_pcde,f_image,defmag,defadr,unicite,coutpret,qt_dispo,qt_pret,qt_repa,reserv31) " &
                        "values (@p0,'Pièce '||@p0,@p1,10,@p2,0,0,0,0,0,0,0,0,@p3,'PRTM',@p0,@p4,1.5,@p2,0,0,0)", id, Nul(cbarres), q, Nul(image), unicite)
        Pilote.Executer("insert into stock values (@p0,'PRTM',@p0,@p1)", id, q)
        If unicite = 1 Then
            For i = 1 To q
                Pilote.Executer("insert into uniques (id_piece,num_serie,id_etat,id_mag,id_adr,etatutil,coutpret,prixha,etat_u,verifactive,nbpractuel,reserv21,enlocation) values (@p0,@p1,'BON','PRTM',@p0,1,2,10,0,0,0,0,0)", id, id & "-" & i)
            Next
        End If
    End Sub

    ''' <summary>Serveur SMTP minimal sur 127.0.0.1 : garde chaque message reçu (enveloppe et données).</summary>
    Private NotInheritable Class ServeurSmtp
        Implements IDisposable
        Private ReadOnly ecoute As New TcpListener(IPAddress.Loopback, 0)
        Public ReadOnly Recus As New List(Of String)
        Public ReadOnly Port As Integer

        Public Sub New()
            ecoute.Start()
            Port = DirectCast(ecoute.LocalEndpoint, IPEndPoint).Port
            Dim t As New Thread(AddressOf Servir) With {.IsBackground = True}
            t.Start()
        End Sub

        Private Sub Servir()
            Try
                Do
                    Using client = ecoute.AcceptTcpClient(), flux = client.GetStream(), r As New StreamReader(flux), w As New StreamWriter(flux) With {.AutoFlush = True, .NewLine = vbCrLf}
                        w.WriteLine("220 essai")
                        Dim mail As New Text.StringBuilder()
                        Dim donnees = False
                        Do
                            Dim l = r.ReadLine()
                            If l Is Nothing Then Exit Do
                            If donnees AndAlso l = "." Then
                                donnees = False
                                SyncLock Recus
                                    Recus.Add(mail.ToString())
                                End SyncLock
                                w.WriteLine("250 OK")
                            ElseIf donnees Then
                                mail.AppendLine(l)
                            ElseIf l.StartsWith("DATA") Then
                                donnees = True
                                w.WriteLine("354 suite")
                            ElseIf l.StartsWith("QUIT") Then
                                w.WriteLine("221 fin")
                                Exit Do
                            Else
                                mail.AppendLine(l)
                                w.WriteLine("250 OK")
                            End If
                        Loop
                    End Using
                Loop
            Catch
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ecoute.Stop()
        End Sub
    End Class
End Class
