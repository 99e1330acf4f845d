Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports C1.Win.C1FlexGrid

''' <summary>J37 à J43 : relances, mouvements rapides, imports, planning, signature, recherche d'emprunteur, historique.</summary>
Public Class MouvementsTests

    ''' <summary>Un élément (emprunteur) de départ, avant la connexion : la recherche d'emprunteur se charge à la connexion.</summary>
    Private Shared Sub Element(id As String, Optional email As String = Nothing, Optional pere As String = Nothing, Optional groupe As String = Nothing, Optional famille As String = Nothing)
        Pilote.Executer("insert into elements(id_elem,des_elem,niv,utilisable,email,pn1,id_grpfam,id_felem) values(@p0,@p1,@p2,1,@p3,@p4,@p5,@p6)",
                        id, "Emprunteur " & id, If(pere Is Nothing, 1, 2), If(CObj(email), DBNull.Value), If(CObj(pere), DBNull.Value), If(CObj(groupe), DBNull.Value), If(CObj(famille), DBNull.Value))
    End Sub

    ''' <summary>Un prêt en cours (etat 1) créé aujourd'hui.</summary>
    Private Shared Sub Pret(elem As String, num As String, Optional debut As Integer = 0, Optional fin As Integer = 7)
        Pilote.Executer("insert into prets(id_elem,num_pr,objet,dcrea_bs,ddprdem,drprdem,priorite,etat,type_bs,mtfacture,id_util,nbrelanticip) " &
                        "values(@p0,@p1,'',current_date,current_date+@p2,current_date+@p3,0,1,1,0,'SYPSYP',0)", elem, num, debut, fin)
    End Sub

    ''' <summary>Une pièce rangée dans le magasin MAG/A1 (créé au besoin), avec qte en stock ; une pièce unique reçoit ses numéros de série.</summary>
    Private Shared Sub Piece(id As String, mag As String, qte As Integer, cb As String, ParamArray series() As String)
        Pilote.Executer("insert into magasins select @p0,null,@p0 where not exists (select 1 from magasins where id_mag=@p0)", mag)
        Pilote.Executer("insert into ad_stockage select @p0,'A1','A1' where not exists (select 1 from ad_stockage where id_mag=@p0)", mag)
        Pilote.Executer("insert into pieces(id_piece,des_piece,cbarres,prix,qte_stock,qt_dispo,qt_pret,qt_repa,qt_cde,qt_pcde,defmag,defadr,unicite,coutpret) " &
                        "values(@p0,@p1,@p2,1,@p3,@p3,0,0,0,0,@p4,'A1',@p5,2)", id, "Piece " & id, If(CObj(cb), DBNull.Value), qte, mag, If(series.Length > 0, 1, 0))
        Pilote.Executer("insert into stock values(@p0,@p1,'A1',@p2)", id, mag, qte)
        For Each ns In series
            Pilote.Executer("insert into uniques(id_piece,num_serie,id_mag,id_adr,etatutil,coutpret,etat_u,verifactive,nbpractuel,enlocation) values(@p0,@p1,@p2,'A1',1,2,0,0,0,0)", id, ns, mag)
        Next
    End Sub

    ''' <summary>Choisit dans une grille la ligne dont la colonne donnée montre la valeur ; rend son numéro.</summary>
    Private Shared Function Choisir(p As Pilote, f As Form, grille As String, col As Integer, valeur As String) As Integer
        Return p.Lire(f, Function()
                             Dim g = DirectCast(Pilote.Ctl(f, grille), C1FlexGrid)
                             Dim r = g.FindRow(valeur, g.Rows.Fixed, col, False)
                             If r > 0 Then g.Row = r
                             Return r
                         End Function)
    End Function

    ''' <summary>Un serveur SMTP minimal sur 127.0.0.1 : il garde chaque session (commandes et message).</summary>
    Private Class ServeurSmtp
        Implements IDisposable
        Private ReadOnly ecoute As New TcpListener(IPAddress.Loopback, 0)
        Public ReadOnly Sessions As New List(Of String)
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
                    Using c = ecoute.AcceptTcpClient(), s = c.GetStream(), r As New StreamReader(s), w As New StreamWriter(s) With {.AutoFlush = True, .NewLine = vbCrLf}
                        Dim texte As New Text.StringBuilder
                        Dim donnees = False
                        w.WriteLine("220 test")
                        Do
                            Dim l = r.ReadLine()
                            If l Is Nothing Then Exit Do
                            texte.AppendLine(l)
                            If donnees Then
                                If l = "." Then donnees = False : w.WriteLine("250 ok")
                            ElseIf l.StartsWith("DATA") Then
                                donnees = True : w.WriteLine("354 suite")
                            ElseIf l.StartsWith("QUIT") Then
                                w.WriteLine("221 fin") : Exit Do
                            Else
                                w.WriteLine("250 ok")
                            End If
                        Loop
                        SyncLock Sessions
                            Sessions.Add(texte.ToString())
                        End SyncLock
                    End Using
                Loop
            Catch
            End Try
        End Sub

        Public Function Attendre(n As Integer) As Boolean
            Dim fin = DateTime.Now.AddSeconds(20)
            Do
                SyncLock Sessions
                    If Sessions.Count >= n Then Return True
                End SyncLock
                Thread.Sleep(100)
            Loop While DateTime.Now < fin
            Return False
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ecoute.Stop()
        End Sub
    End Class

    <Fact>
    Public Sub J37_Relance_EnvoiReponseEtSuite()
        Pilote.BaseNeuve()
        Using smtp As New ServeurSmtp
            Pilote.Executer("update conf_email set typeenvoi=0,server_smtp='127.0.0.1',numportsmtp=@p0,auth=0", smtp.Port)
            Element("MVT37E", "emprunteur37@exemple.fr")
            Pret("MVT37E", "MVT37-1")
            Dim p As Pilote = Nothing
            Dim f = Pilote.SyPretConnecte(p)
            Using p
                p.Cliquer(f, "CmdAcqui1")
                Dim g = p.Fenetre("FrmGestionBS")
                Assert.True(Choisir(p, g, "C1FGPrets", 4, "MVT37-1") > 0)
                p.Cliquer(g, "TlbPrets_Button11")
                Dim rel = p.Fenetre("FrmRelance")
                ' Nouvelle relance : destinataire et objet sont proposés, le corps est saisi.
                p.Cliquer(rel, "_TlbCdes_Button1")
                Dim crea = p.Fenetre("FrmCreaRelance")
                Assert.Equal("emprunteur37@exemple.fr", p.Lire(crea, Function() Pilote.Ctl(crea, "TxtRel1").Text))
                p.Saisir(crea, "TxtRel3", "Merci de rendre le materiel")
                p.Cliquer(crea, "CmdVa0")
                Assert.True(p.Fermee("FrmCreaRelance"))
                Assert.True(smtp.Attendre(1))
                Assert.Contains("RCPT TO:<emprunteur37@exemple.fr>", smtp.Sessions(0))
                Assert.Equal(1L, Pilote.Valeur("select count(*) from relances where num_pr='MVT37-1' and id_elem='MVT37E' and etatrel=0 and corps like 'Merci%'"))
                ' Réponse de l'emprunteur sur la relance affichée.
                Assert.True(p.Attendre(rel, Function() DirectCast(Pilote.Ctl(rel, "TabRelances"), TabControl).TabCount = 1))
                p.Cliquer(rel, "_TlbCdes_Button3")
                Dim rep = p.Fenetre("FrmCreaRelance")
                p.Saisir(rep, "TxtRel5", "Rendu lundi")
                p.Cliquer(rep, "CmdVa0")
                Assert.True(p.Fermee("FrmCreaRelance"))
                Assert.Equal("Rendu lundi", Pilote.Valeur("select texterep from relances where num_pr='MVT37-1' and etatrel=1"))
                ' Relance de suite : reprend la relance choisie et l'envoie de nouveau.
                Thread.Sleep(1100)
                p.Cliquer(rel, "_TlbCdes_Button5")
                Dim suite = p.Fenetre("FrmCreaRelance")
                Assert.Equal("emprunteur37@exemple.fr", p.Lire(suite, Function() Pilote.Ctl(suite, "TxtRel1").Text))
                p.Cliquer(suite, "CmdVa0")
                Assert.True(p.Fermee("FrmCreaRelance"))
                Assert.True(smtp.Attendre(2))
                Assert.Equal(2L, Pilote.Valeur("select count(*) from relances where num_pr='MVT37-1'"))
                Assert.True(p.Attendre(rel, Function() DirectCast(Pilote.Ctl(rel, "TabRelances"), TabControl).TabCount = 2))
            End Using
        End Using
    End Sub
    <Fact>
    Public Sub J38_MouvementsRapides_PretEtRetourParScan()
        Pilote.BaseNeuve()
        Element("MVT38E")
        Element("MVT38F")
        Piece("MVT38P", "MVT38M", 1, Nothing, "MVT38-NS1")
        Piece("MVT38Q", "MVT38M", 10, "MVT38CB")
        ' Un autre prêt en cours de la même pièce en vrac : le retour par code-barres devra choisir sa ligne.
        Pret("MVT38F", "MVT38-AUTRE")
        Pilote.Executer("insert into lignes_prets(id_elem,num_pr,nl_pr,id_piece,id_mag,id_adr,qte_pr,qs_pr,etat,qretour) values('MVT38F','MVT38-AUTRE',1,'MVT38Q','MVT38M','A1',5,5,1,0)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            p.Cliquer(f, "CmdAcqui1")
            Dim g = p.Fenetre("FrmGestionBS")
            p.Cliquer(g, "TlbPrets_Button15")
            Dim m = p.Fenetre("FrmMvtsRapides")
            ' Emprunteur choisi par la recherche, puis une pièce unique et 3 pièces en vrac scannées.
            p.Cliquer(m, "CmdEquip")
            Dim r = p.Fenetre("FrmRechDesti")
            p.Saisir(r, "TxtChamp", "MVT38E")
            p.Cliquer(r, "CmdVA0")
            Assert.True(p.Attendre(m, Function() Pilote.Ctl(m, "CmdVA0").Enabled))
            p.Sur(m, Sub() DirectCast(Pilote.Ctl(m, "chkAjout"), CheckBox).Checked = False)
            p.Saisir(m, "TxtSortie2", "MVT38-NS1")
            p.Cliquer(m, "cmdAjout")
            p.Saisir(m, "TxtSortie2", "MVT38CB")
            p.Cliquer(m, "cmdAjout")
            Dim n = p.Fenetre("FrmLectNum")
            p.Saisir(n, "TxtVNum", "3")
            p.Cliquer(n, "CmdVA0")
            Assert.True(p.Attendre(m, Function() DirectCast(Pilote.Ctl(m, "C1FGSorties"), C1FlexGrid).Rows.Count = 3))
            p.Cliquer(m, "CmdVA0")
            Assert.True(p.Attendre(m, Function() DirectCast(Pilote.Ctl(m, "C1FGSorties"), C1FlexGrid).Rows.Count = 1))
            Assert.Equal(2L, Pilote.Valeur("select count(*) from lignes_prets l join prets p on p.num_pr=l.num_pr where p.id_elem='MVT38E' and p.type_bs=2 and p.etat=1"))
            Assert.Equal(1, Pilote.Valeur("select etat_u from uniques where num_serie='MVT38-NS1'"))
            Assert.Equal(7D, Pilote.Valeur("select qte_stockee from stock where id_piece='MVT38Q'"))
            ' Retours : l'unique par son numéro de série, 2 pièces en vrac sur la ligne choisie.
            p.Sur(m, Sub() DirectCast(Pilote.Ctl(m, "TabCMvt"), TabControl).SelectedIndex = 1)
            p.Sur(m, Sub() DirectCast(Pilote.Ctl(m, "chkAjout2"), CheckBox).Checked = False)
            p.Saisir(m, "TxtRetour0", "MVT38-NS1")
            p.Cliquer(m, "CmdPlus")
            p.Saisir(m, "TxtRetour0", "MVT38CB")
            p.Cliquer(m, "CmdPlus")
            n = p.Fenetre("FrmLectNum")
            p.Saisir(n, "TxtVNum", "2")
            p.Cliquer(n, "CmdVA0")
            Dim c = p.Fenetre("FrmChoixLignePret")
            Assert.True(Choisir(p, c, "C1FGRech", 0, "MVT38E") > 0)
            p.Cliquer(c, "CmdVA0")
            Assert.True(p.Attendre(m, Function() DirectCast(Pilote.Ctl(m, "C1FGRetours"), C1FlexGrid).Rows.Count = 3))
            p.Cliquer(m, "CmdVA2")
            Assert.True(p.Attendre(m, Function() DirectCast(Pilote.Ctl(m, "C1FGRetours"), C1FlexGrid).Rows.Count = 1))
            Assert.Equal(0, Pilote.Valeur("select etat_u from uniques where num_serie='MVT38-NS1'"))
            Assert.Equal(2D, Pilote.Valeur("select l.qretour from lignes_prets l join prets p on p.num_pr=l.num_pr where p.id_elem='MVT38E' and l.id_piece='MVT38Q'"))
            Assert.Equal(9D, Pilote.Valeur("select qte_stockee from stock where id_piece='MVT38Q'"))
        End Using
    End Sub
End Class
