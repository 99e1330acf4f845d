Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports C1.Win.C1FlexGrid

''' <summary>J37 à J43 : relances, mouvements rapides, imports, planning, signature, recherche d'emprunteur, historique.</summary>
Public Class MouvementsTests

    ''' <summary>Un élément (emprunteur) de départ, avant la connexion : la recherche d'emprunteur se charge à la connexion.</summary>
    Private Shared Sub Element(id As String, Optional email As String = Nothing, Optional pere As String = Nothing, Optional groupe As String = Nothing, Optional famille As String = Nothing)
        ' niv is 1 for a root element and 2 when a parent is given. CObj before If lets a missing
        ' optional string fall through to DBNull.Value, so omitted email, parent, group or family
        ' are stored as SQL null rather than an empty string. utilisable is always 1 here, so a
        ' test that needs an unusable borrower (J38_MouvementsRapides_Refus) updates it
        ' afterwards.
        Pilote.Executer("insert into elements(id_elem,des_elem,niv,utilisable,int_ext,email,pn1,id_grpfam,id_felem) values(@p0,@p1,@p2,1,0,@p3,@p4,@p5,@p6)",
                        id, "Emprunteur " & id, If(pere Is Nothing, 1, 2), If(CObj(email), DBNull.Value), If(CObj(pere), DBNull.Value), If(CObj(groupe), DBNull.Value), If(CObj(famille), DBNull.Value))
    End Sub

    ''' <summary>Un prêt en cours (etat 1) créé aujourd'hui.</summary>
    Private Shared Sub Pret(elem As String, num As String, Optional debut As Integer = 0, Optional fin As Integer = 7, Optional piece As String = Nothing)
        ' Dates are day offsets from current_date. Pret(e, n, 1, 3) gives a loan requested from
        ' tomorrow to three days from now, and the defaults 0 and 7 span one week from today. etat
        ' is always 1 and type_bs is always 1 for these seeded loans.
        Pilote.Executer("insert into prets(id_elem,num_pr,objet,dcrea_bs,ddprdem,drprdem,priorite,etat,type_bs,mtfacture,id_util,nbrelanticip) " &
                        "values(@p0,@p1,'',current_date,current_date+@p2,current_date+@p3,0,1,1,0,'SYPSYP',0)", elem, num, debut, fin)
        ' With a piece, a single line nl_pr 1 is added: 5 requested and 5 taken out, none
        ' returned, open (etat 1), with the same day offsets as the loan. J38 relies on this open
        ' line to force a choice of line, and J39_ImportRetour closes it with etat 3.
        If piece IsNot Nothing Then
            Pilote.Executer("insert into lignes_prets(id_elem,num_pr,nl_pr,id_piece,qte_pr,qs_pr,etat,qretour,dd_pr_dem,dr_pr_dem) " &
                            "values(@p0,@p1,1,@p2,5,5,1,0,current_date+@p3,current_date+@p4)", elem, num, piece, debut, fin)
        End If
    End Sub

    ''' <summary>Une pièce rangée dans le magasin MAG/A1 (créé au besoin), avec qte en stock ; une pièce unique reçoit ses numéros de série.</summary>
    Private Shared Sub Piece(id As String, mag As String, qte As Integer, cb As String, ParamArray series() As String)
        ' Both inserts check for existing rows first, so several pieces can share one store. A
        ' second call with the same store adds nothing, and the only address is ever A1.
        Pilote.Executer("insert into magasins select @p0,null,@p0 where not exists (select 1 from magasins where id_mag=@p0)", mag)
        Pilote.Executer("insert into ad_stockage select @p0,'A1','A1' where not exists (select 1 from ad_stockage where id_mag=@p0)", mag)
        ' qte goes into both qte_stock and qt_dispo, because @p3 is used twice. unicite is 1 only
        ' when serial numbers are passed. Piece("X","M",1,Nothing,"NS") makes a unique piece
        ' without barcode, while Piece("Y","M",10,"CB") makes a bulk piece of 10 with barcode CB.
        Pilote.Executer("insert into pieces(id_piece,des_piece,cbarres,prix,qte_stock,qt_dispo,qt_pret,qt_repa,qt_cde,qt_pcde,defmag,defadr,unicite,coutpret) " &
                        "values(@p0,@p1,@p2,1,@p3,@p3,0,0,0,0,@p4,'A1',@p5,2)", id, "Piece " & id, If(CObj(cb), DBNull.Value), qte, mag, If(series.Length > 0, 1, 0))
        ' The tests check movements through qte_stockee in this row. For example, 10 in stock
        ' minus 3 lent leaves 7.
        Pilote.Executer("insert into stock values(@p0,@p1,'A1',@p2)", id, mag, qte)
        For Each ns In series
            ' Each serial is stored at A1 with etat_u 0. The tests expect etat_u 1 once the piece
            ' is lent and 0 after its return.
            Pilote.Executer("insert into uniques(id_piece,num_serie,id_mag,id_adr,etatutil,coutpret,etat_u,verifactive,nbpractuel,enlocation) values(@p0,@p1,@p2,'A1',1,2,0,0,0,0)", id, ns, mag)
        Next
    End Sub

    ''' <summary>Choisit dans une grille la ligne dont la colonne donnée montre la valeur ; rend son numéro.</summary>
    Private Shared Function Choisir(p As Pilote, f As Form, grille As String, col As Integer, valeur As String) As Integer
        ' The search runs through p.Lire on form f. FindRow starts below the fixed rows and
        ' returns -1 when nothing matches, in which case the grid's current row is left unchanged.
        ' Callers assert the result is above 0.
        Return p.Lire(f, Function()
                             Dim g = DirectCast(Pilote.Ctl(f, grille), C1FlexGrid)
                             Dim r = g.FindRow(valeur, g.Rows.Fixed, col, False)
                             If r > 0 Then g.Row = r
                             Return r
                         End Function)
    End Function

    ''' <summary>Coche toutes les lignes d'une grille (colonne 0), comme l'utilisateur.</summary>
    Private Shared Sub ToutCocher(p As Pilote, f As Form, grille As String)
        p.Sur(f, Sub()
                     Dim g = DirectCast(Pilote.Ctl(f, grille), C1FlexGrid)
                     ' Starting at 1 skips a single fixed row. Column 0 holds the check box that
                     ' marks a line for posting.
                     For i = 1 To g.Rows.Count - 1
                         g(i, 0) = True
                     Next
                 End Sub)
    End Sub

    ''' <summary>Importe un fichier par FrmLireImportFichier (bouton 0 de la fenêtre d'import) et rend le nombre de lignes affichées.</summary>
    Private Shared Function Importer(p As Pilote, f As Form, lignes As String()) As Integer
        ' The file is written into p.Dossier and fed to the import window through its path field.
        Dim fichier = Path.Combine(p.Dossier, "import.txt")
        File.WriteAllLines(fichier, lignes)
        p.Cliquer(f, "_TlbPlan_Button0")
        Dim l = p.Fenetre("FrmLireImportFichier")
        p.Saisir(l, "TxtFichier", fichier)
        p.Cliquer(l, "CmdVA0")
        Assert.Contains(SyPret.LireChaine(855), p.Repondre())
        ' After a successful import the file must be gone.
        ' J39_Import_PieceInconnueOuLigneInvalide_Refusee checks that it stays when the import
        ' fails.
        Assert.False(File.Exists(fichier))
        ' The fixed header row is subtracted, so a file with two data lines should return 2.
        Return p.Lire(f, Function() DirectCast(Pilote.Ctl(f, "C1FGPieces"), C1FlexGrid).Rows.Count - 1)
    End Function

    ''' <summary>Un geste de l'utilisateur sur un contrôle : OnClick, OnMouseDown, OnMouseMove... avec ses arguments.</summary>
    Private Shared Sub Geste(p As Pilote, f As Form, nom As String, methode As String, Optional e As EventArgs = Nothing)
        ' The control's On... method is called by name through Pilote.Evenement inside p.Sur.
        ' Without an argument EventArgs.Empty is passed, which is enough for OnClick. Mouse
        ' gestures must pass a MouseEventArgs with button and position.
        p.Sur(f, Sub() Pilote.Evenement(Pilote.Ctl(f, nom), methode, If(e, EventArgs.Empty)))
    End Sub

    ''' <summary>
    ''' L'emprunteur choisi par FrmRechDesti, ouvert par CmdFiltre : choix 0 élément, 1 élément et ses enfants
    ''' (texte cherché), 2 groupe, 3 famille (noeud de l'arbre des groupes), 4 tous.
    ''' </summary>
    Private Shared Sub Filtrer(p As Pilote, f As Form, choix As Integer, Optional texte As String = "", Optional noeud As String = Nothing)
        p.Cliquer(f, "CmdFiltre")
        Dim r = p.Fenetre("FrmRechDesti")
        ' The radio button name is built from the choice number; for example, 3 selects RdbChoix3.
        p.Sur(r, Sub() DirectCast(Pilote.Ctl(r, "RdbChoix" & choix), RadioButton).Checked = True)
        p.Saisir(r, "TxtChamp", texte)
        If noeud IsNot Nothing Then
            p.Sur(r, Sub()
                         Dim t = DirectCast(Pilote.Ctl(r, "TRVGroupes"), TreeView)
                         ' Only top-level nodes and their direct children are searched, matched on
                         ' Tag. First throws when no node carries that tag, which fails the test.
                         ' In J42 the group is found at the top level and the family one level
                         ' below.
                         t.SelectedNode = t.Nodes.Cast(Of TreeNode).SelectMany(Function(n) {n}.Concat(n.Nodes.Cast(Of TreeNode))).First(Function(n) CStr(n.Tag) = noeud)
                     End Sub)
        End If
        p.Cliquer(r, "CmdVA0")
        ' Validation must close the search window. Otherwise the filter was refused.
        Assert.True(p.Fermee("FrmRechDesti"))
    End Sub

    ''' <summary>Les valeurs distinctes et triées d'une colonne de grille qui commencent par le préfixe donné.</summary>
    Private Shared Function Colonne(p As Pilote, f As Form, grille As String, col As Integer, prefixe As String) As String
        Return p.Lire(f, Function()
                             Dim g = DirectCast(Pilote.Ctl(f, grille), C1FlexGrid)
                             ' Only non-fixed rows are read. Empty cells and values without the
                             ' prefix are dropped, duplicates are removed, and the rest is sorted
                             ' and joined with commas. The expected string therefore does not
                             ' depend on row order or on several movements per borrower. An empty
                             ' prefix keeps every non-null value.
                             Return String.Join(",", Enumerable.Range(g.Rows.Fixed, g.Rows.Count - g.Rows.Fixed).Select(Function(i) CStr(g(i, col))) _
                                 .Where(Function(v) v IsNot Nothing AndAlso v.StartsWith(prefixe)).Distinct().OrderBy(Function(v) v))
                         End Function)
    End Function

    <Fact>
    Public Sub J37_Relance_EnvoiReponseEtSuite()
        Pilote.BaseNeuve()
        ' A local SMTP server receives the mails. Its port is written into conf_email before
        ' connection.
        Using smtp As New ServeurSmtp
            Pilote.Executer("update conf_email set typeenvoi=0,server_smtp='127.0.0.1',numportsmtp=@p0,auth=0", smtp.Port)
            Element("MVT37E", "emprunteur37@exemple.fr")
            Pret("MVT37E", "MVT37-1")
            Dim p As Pilote = Nothing
            Dim f = Pilote.SyPretConnecte(p)
            ' The mail settings are reset right after connection. Sending can then only reach the
            ' test server if the application uses what it read at connection time.
            Pilote.Executer("update conf_email set server_smtp='localhost',numportsmtp=25")
            Using p
                p.Cliquer(f, "CmdAcqui1")
                Dim g = p.Fenetre("FrmGestionBS")
                ' Column 4 of the loans grid holds the loan number.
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
                ' One SMTP session must arrive, addressed to the borrower's email given in
                ' Element. One relance row with etatrel 0 and the typed body must be stored.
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
                ' The reply is saved in texterep of the relance, which is then found with etatrel
                ' 1.
                Assert.Equal("Rendu lundi", Pilote.Valeur("select texterep from relances where num_pr='MVT37-1' and etatrel=1"))
                ' Relance de suite : reprend la relance choisie et l'envoie de nouveau.
                Thread.Sleep(1100)
                p.Cliquer(rel, "_TlbCdes_Button5")
                Dim suite = p.Fenetre("FrmCreaRelance")
                Assert.Equal("emprunteur37@exemple.fr", p.Lire(suite, Function() Pilote.Ctl(suite, "TxtRel1").Text))
                p.Cliquer(suite, "CmdVa0")
                Assert.True(p.Fermee("FrmCreaRelance"))
                ' The follow-up makes a second SMTP session, a second relance row for the loan and
                ' a second tab.
                Assert.True(smtp.Attendre(2))
                Assert.Equal(2L, Pilote.Valeur("select count(*) from relances where num_pr='MVT37-1'"))
                Assert.True(p.Attendre(rel, Function() DirectCast(Pilote.Ctl(rel, "TabRelances"), TabControl).TabCount = 2))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub J37_Relance_SansDestinataireOuSansServeur_Refusee()
        Pilote.BaseNeuve()
        ' Un port où rien n'écoute : l'envoi échoue.
        Dim libre As New TcpListener(IPAddress.Loopback, 0)
        libre.Start()
        Dim port = DirectCast(libre.LocalEndpoint, IPEndPoint).Port
        libre.Stop()
        Pilote.Executer("update conf_email set typeenvoi=0,server_smtp='127.0.0.1',numportsmtp=@p0,auth=0", port)
        Element("MVT37N")
        Pret("MVT37N", "MVT37-2")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Pilote.Executer("update conf_email set server_smtp='localhost',numportsmtp=25")
        Using p
            p.Cliquer(f, "CmdAcqui1")
            Dim g = p.Fenetre("FrmGestionBS")
            Assert.True(Choisir(p, g, "C1FGPrets", 4, "MVT37-2") > 0)
            p.Cliquer(g, "TlbPrets_Button11")
            Dim rel = p.Fenetre("FrmRelance")
            p.Cliquer(rel, "_TlbCdes_Button1")
            Dim crea = p.Fenetre("FrmCreaRelance")
            ' Validating with no recipient gives the LireChaine(578) message. Once a recipient is
            ' typed, the send fails with LireChaine(348). The window stays open and no relance row
            ' is written, so a row only follows a successful send.
            p.Cliquer(crea, "CmdVa0")
            Assert.Contains(SyPret.LireChaine(578), p.Repondre())
            p.Saisir(crea, "TxtRel1", "personne@exemple.fr")
            p.Cliquer(crea, "CmdVa0")
            Assert.Contains(SyPret.LireChaine(348), p.Repondre())
            Assert.True(crea.Visible)
            Assert.Equal(0L, Pilote.Valeur("select count(*) from relances where num_pr='MVT37-2'"))
        End Using
    End Sub

    <Fact>
    Public Sub J38_MouvementsRapides_PretEtRetourParScan()
        Pilote.BaseNeuve()
        Element("MVT38E")
        Element("MVT38F")
        ' MVT38P is a unique piece with serial MVT38-NS1 and no barcode. MVT38Q is a bulk piece of
        ' 10 with barcode MVT38CB, both in store MVT38M.
        Piece("MVT38P", "MVT38M", 1, Nothing, "MVT38-NS1")
        Piece("MVT38Q", "MVT38M", 10, "MVT38CB")
        ' Un autre prêt en cours de la même pièce en vrac : le retour par code-barres devra choisir sa ligne.
        Pret("MVT38F", "MVT38-AUTRE", piece:="MVT38Q")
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
            ' Validation becomes available only once a borrower has been chosen.
            Assert.True(p.Attendre(m, Function() Pilote.Ctl(m, "CmdVA0").Enabled))
            p.Sur(m, Sub() DirectCast(Pilote.Ctl(m, "chkAjout"), CheckBox).Checked = False)
            p.Saisir(m, "TxtSortie2", "MVT38-NS1")
            p.Cliquer(m, "cmdAjout")
            p.Saisir(m, "TxtSortie2", "MVT38CB")
            p.Cliquer(m, "cmdAjout")
            ' Only the bulk barcode opens the quantity window. The serial number is added without
            ' asking.
            Dim n = p.Fenetre("FrmLectNum")
            p.Saisir(n, "TxtVNum", "3")
            p.Cliquer(n, "CmdVA0")
            ' Three rows means one fixed row plus the two scanned lines. After validation only the
            ' fixed row remains.
            Assert.True(p.Attendre(m, Function() DirectCast(Pilote.Ctl(m, "C1FGSorties"), C1FlexGrid).Rows.Count = 3))
            p.Cliquer(m, "CmdVA0")
            Assert.True(p.Attendre(m, Function() DirectCast(Pilote.Ctl(m, "C1FGSorties"), C1FlexGrid).Rows.Count = 1))
            ' The new loan carries type_bs 2 with two open lines, while seeded loans keep type_bs
            ' 1. Stock falls from 10 to 7, and the unique piece goes to etat_u 1.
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
            ' Two open loans hold MVT38Q: the new one for MVT38E and MVT38-AUTRE for MVT38F. The
            ' return therefore asks which line to use, picked by borrower in column 0.
            Dim c = p.Fenetre("FrmChoixLignePret")
            Assert.True(Choisir(p, c, "C1FGRech", 0, "MVT38E") > 0)
            p.Cliquer(c, "CmdVA0")
            Assert.True(p.Attendre(m, Function() DirectCast(Pilote.Ctl(m, "C1FGRetours"), C1FlexGrid).Rows.Count = 3))
            p.Cliquer(m, "CmdVA2")
            Assert.True(p.Attendre(m, Function() DirectCast(Pilote.Ctl(m, "C1FGRetours"), C1FlexGrid).Rows.Count = 1))
            Assert.Equal(0, Pilote.Valeur("select etat_u from uniques where num_serie='MVT38-NS1'"))
            ' The return of 2 is recorded on MVT38E's line as qretour 2, stock goes from 7 to 9,
            ' and the unique piece is back to etat_u 0.
            Assert.Equal(2D, Pilote.Valeur("select l.qretour from lignes_prets l join prets p on p.num_pr=l.num_pr where p.id_elem='MVT38E' and l.id_piece='MVT38Q'"))
            Assert.Equal(9D, Pilote.Valeur("select qte_stockee from stock where id_piece='MVT38Q'"))
        End Using
    End Sub

    <Fact>
    Public Sub J38_MouvementsRapides_Refus()
        Pilote.BaseNeuve()
        Element("MVT38X")
        Element("MVT38Y")
        ' MVT38Y is made unusable, and serial MVT38-NS2 is marked as already out (etat_u 1).
        ' MVT38R is a unique piece that also has a barcode.
        Pilote.Executer("update elements set utilisable=0 where id_elem='MVT38Y'")
        Piece("MVT38R", "MVT38N", 1, "MVT38UCB", "MVT38-NS2")
        Pilote.Executer("update uniques set etat_u=1 where num_serie='MVT38-NS2'")
        Piece("MVT38S", "MVT38N", 2, "MVT38SCB")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            p.Cliquer(f, "CmdAcqui1")
            Dim g = p.Fenetre("FrmGestionBS")
            p.Cliquer(g, "TlbPrets_Button15")
            Dim m = p.Fenetre("FrmMvtsRapides")
            p.Sur(m, Sub() DirectCast(Pilote.Ctl(m, "chkAjout"), CheckBox).Checked = False)
            ' The helper types a code, clicks add and returns the message text shown.
            Dim scanner = Function(code As String) As String
                              p.Saisir(m, "TxtSortie2", code)
                              p.Cliquer(m, "cmdAjout")
                              Return p.Repondre()
                          End Function
            ' Scanning a piece before any borrower is chosen is refused with LireChaine(267).
            Assert.Contains(SyPret.LireChaine(267), scanner("MVT38SCB"))
            ' Emprunteur inutilisable puis utilisable, saisis au clavier.
            p.Saisir(m, "TxtSortie0", "mvt38y")
            p.Saisir(m, "TxtSortie2", "")
            Assert.True(p.Attendre(m, Function() Pilote.Ctl(m, "LblMess").Text = SyPret.LireChaine(158)))
            Assert.False(p.Lire(m, Function() Pilote.Ctl(m, "CmdVA0").Enabled))
            p.Saisir(m, "TxtSortie0", "MVT38X")
            p.Saisir(m, "TxtSortie2", "")
            Assert.True(p.Attendre(m, Function() Pilote.Ctl(m, "LblMess").Text = SyPret.LireChaine(890)))
            ' Three refusals, one per code: the serial already out gives 621, the barcode of a
            ' unique piece gives 885, and an unknown code gives 925.
            Assert.Contains(SyPret.LireChaine(621), scanner("MVT38-NS2"))
            Assert.Contains(SyPret.LireChaine(885), scanner("MVT38UCB"))
            Assert.Contains(SyPret.LireChaine(925), scanner("MVT38-INCONNU"))
            ' Quantité négative refusée par FrmLectNum, puis quantité au-delà du stock.
            p.Saisir(m, "TxtSortie2", "MVT38SCB")
            p.Cliquer(m, "cmdAjout")
            Dim n = p.Fenetre("FrmLectNum")
            p.Saisir(n, "TxtVNum", "-1")
            p.Cliquer(n, "CmdVA0")
            ' The quantity window stays open after the -1 refusal, so a second value can be typed.
            ' 3 exceeds the 2 in stock and is refused with 897, and the grid keeps only its fixed
            ' row.
            Assert.Contains(SyPret.LireChaine(26), p.Repondre())
            p.Saisir(n, "TxtVNum", "3")
            p.Cliquer(n, "CmdVA0")
            Assert.Contains(SyPret.LireChaine(897), p.Repondre())
            Assert.Equal(1, p.Lire(m, Function() DirectCast(Pilote.Ctl(m, "C1FGSorties"), C1FlexGrid).Rows.Count))
        End Using
    End Sub

    <Fact>
    Public Sub J39_ImportSortiesPuisRetours_Comptabilises()
        Pilote.BaseNeuve()
        ' Emptying both tables leaves only this test's rows in the import grids and counts.
        Pilote.Executer("delete from pieces_sorties")
        Pilote.Executer("delete from retours")
        Element("MVT39E")
        Piece("MVT39P", "MVT39M", 1, Nothing, "MVT39-NS1")
        Piece("MVT39Q", "MVT39M", 10, "MVT39CB")
        ' MVT39Q gets an intervenant. The last assertion expects the return movement (type_mvt 6)
        ' to carry it.
        Pilote.Executer("insert into intervenants(idinterv,nominterv,present) values('MVT39I','Référent',1)")
        Pilote.Executer("update pieces set idinterv='MVT39I' where id_piece='MVT39Q'")
        Dim hier = Today.AddDays(-1).ToString("yyyy-MM-dd")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            p.Cliquer(f, "CmdAcqui1")
            Dim g = p.Fenetre("FrmGestionBS")
            ' Sorties : l'emprunteur, 4 pièces en vrac et l'unique ; le magasin des pièces en vrac est retrouvé.
            p.Cliquer(g, "TlbPrets_Button17")
            Assert.Contains(SyPret.LireChaine(403), p.Repondre())
            Dim s = p.Fenetre("FrmImpSortiesPieces")
            ' The file has the line SyPret, then a header with PR:, borrower, yesterday's date and
            ' a time, separated by tabs. One code-and-quantity line follows per piece. Here the
            ' two data lines give two grid rows.
            Assert.Equal(2, Importer(p, s, {"SyPret", "PR:?" & vbTab & "MVT39E" & vbTab & hier & vbTab & "10:00:00", "MVT39CB" & vbTab & "4", "MVT39-NS1" & vbTab & "1"}))
            p.Cliquer(s, "_TlbPlan_Button3")
            p.Repondre("BtnOui")
            ToutCocher(p, s, "C1FGPieces")
            p.Cliquer(s, "_TlbPlan_Button7")
            p.Repondre("BtnOui")
            Assert.True(p.Attendre(s, Function() DirectCast(Pilote.Ctl(s, "C1FGPieces"), C1FlexGrid).Rows.Count = 1))
            Dim num = CStr(Pilote.Valeur("select num_pr from prets where id_elem='MVT39E'"))
            ' Posting creates two open lines on the borrower's loan. Stock goes from 10 to 6 after
            ' the 4 taken, and the unique piece goes to etat_u 1.
            Assert.Equal(2L, Pilote.Valeur("select count(*) from lignes_prets where num_pr=@p0 and etat=1", num))
            Assert.Equal(6D, Pilote.Valeur("select qte_stockee from stock where id_piece='MVT39Q'"))
            Assert.Equal(1, Pilote.Valeur("select etat_u from uniques where num_serie='MVT39-NS1'"))
            p.Cliquer(s, "_TlbPlan_Button9")
            ' Retours : tout ce qui est sorti sur ce prêt ("*").
            p.Cliquer(g, "TlbPrets_Button19")
            Assert.Contains(SyPret.LireChaine(403), p.Repondre())
            Dim r = p.Fenetre("FrmImpRetoursPieces")
            ' The header now names the loan created above instead of ?.
            Assert.Equal(2, Importer(p, r, {"SyPret", "PR:" & num & vbTab & "MVT39E" & vbTab & hier & vbTab & "18:00:00", "*" & vbTab & "1"}))
            ToutCocher(p, r, "C1FGPieces")
            p.Cliquer(r, "_TlbPlan_Button7")
            p.Repondre("BtnOui")
            Assert.True(p.Attendre(r, Function() DirectCast(Pilote.Ctl(r, "C1FGPieces"), C1FlexGrid).Rows.Count = 1))
            ' Everything comes back: stock returns from 6 to 10, qretour reaches 4 on the bulk
            ' line, and the unique piece is back to etat_u 0.
            Assert.Equal(10D, Pilote.Valeur("select qte_stockee from stock where id_piece='MVT39Q'"))
            Assert.Equal(0, Pilote.Valeur("select etat_u from uniques where num_serie='MVT39-NS1'"))
            Assert.Equal(4D, Pilote.Valeur("select qretour from lignes_prets where num_pr=@p0 and id_piece='MVT39Q'", num))
            Assert.Equal("MVT39I", Pilote.Valeur("select id_interv from mvts_pieces where id_piece='MVT39Q' and type_mvt=6"))
        End Using
    End Sub

    <Fact>
    Public Sub J39_Import_PieceInconnueOuLigneInvalide_Refusee()
        Pilote.BaseNeuve()
        Pilote.Executer("delete from pieces_sorties")
        Element("MVT39F")
        Piece("MVT39S", "MVT39N", 10, "MVT39SCB")
        Dim hier = Today.AddDays(-1).ToString("yyyy-MM-dd")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            p.Cliquer(f, "CmdAcqui1")
            Dim g = p.Fenetre("FrmGestionBS")
            p.Cliquer(g, "TlbPrets_Button17")
            p.Repondre()
            Dim s = p.Fenetre("FrmImpSortiesPieces")
            ' Un numéro de série inconnu annule tout l'import ; le fichier reste.
            Dim fichier = Path.Combine(p.Dossier, "inconnu.txt")
            File.WriteAllLines(fichier, {"SyPret", "PR:?" & vbTab & "MVT39F" & vbTab & hier & vbTab & "09:00:00", "MVT39SCB" & vbTab & "1", "MVT39-INCONNU" & vbTab & "1"})
            p.Cliquer(s, "_TlbPlan_Button0")
            Dim l = p.Fenetre("FrmLireImportFichier")
            p.Saisir(l, "TxtFichier", fichier)
            p.Cliquer(l, "CmdVA0")
            Assert.Contains(SyPret.LireChaine(857), p.Repondre())
            Assert.Contains("MVT39-INCONNU", p.Repondre())
            p.Cliquer(l, "CmdVA1")
            Assert.True(File.Exists(fichier))
            Assert.Equal(0L, Pilote.Valeur("select count(*) from pieces_sorties where element='MVT39F'"))
            ' Une sortie au-delà du stock n'est pas comptabilisée.
            Assert.Equal(1, Importer(p, s, {"SyPret", "PR:?" & vbTab & "MVT39F" & vbTab & hier & vbTab & "09:00:00", "MVT39SCB" & vbTab & "50"}))
            p.Cliquer(s, "_TlbPlan_Button3")
            p.Repondre("BtnOui")
            ToutCocher(p, s, "C1FGPieces")
            p.Cliquer(s, "_TlbPlan_Button7")
            p.Repondre("BtnOui")
            Assert.Contains(SyPret.LireChaine(11), p.Repondre())
            Assert.Equal(10D, Pilote.Valeur("select qte_stockee from stock where id_piece='MVT39S'"))
            Assert.Equal(1L, Pilote.Valeur("select count(*) from pieces_sorties where element='MVT39F'"))
        End Using
    End Sub

    <Fact>
    Public Sub J39_ImportRetour_AuDelaDesLignesOuvertes_Refuse()
        Pilote.BaseNeuve()
        Pilote.Executer("delete from retours")
        Element("MVT39G")
        Piece("MVT39R", "MVT39O", 10, Nothing)
        ' Deux lignes de la pièce sur un prêt : 5 soldés (etat 3), 2 encore dehors ; un retour de 4 est importé.
        Pret("MVT39G", "MVT39-2", piece:="MVT39R")
        Pilote.Executer("update lignes_prets set etat=3 where num_pr='MVT39-2'")
        Pilote.Executer("insert into lignes_prets(id_elem,num_pr,nl_pr,id_piece,qte_pr,qs_pr,etat,qretour) values('MVT39G','MVT39-2',2,'MVT39R',2,2,1,0)")
        Pilote.Executer("insert into retours(id_piece,dh_retour,idpr,element,qte_sort,idmag,idadr,unicite) values('MVT39R',current_date-1,'MVT39-2','MVT39G',4,'MVT39O','A1',0)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            p.Cliquer(f, "CmdAcqui1")
            Dim g = p.Fenetre("FrmGestionBS")
            ' No file is imported. The window lists the retours row inserted directly above.
            p.Cliquer(g, "TlbPrets_Button19")
            Dim r = p.Fenetre("FrmImpRetoursPieces")
            ToutCocher(p, r, "C1FGPieces")
            p.Cliquer(r, "_TlbPlan_Button7")
            p.Repondre("BtnOui")
            Assert.Contains(SyPret.LireChaine(11), p.Repondre())
            Assert.Equal(1L, Pilote.Valeur("select count(*) from retours where idpr='MVT39-2'"))
            ' The return of 4 exceeds the 2 still open and is refused with LireChaine(11). The
            ' retours row is kept and stock stays at 10.
            Assert.Equal(10D, Pilote.Valeur("select qte_stockee from stock where id_piece='MVT39R'"))
            ' Plus aucune ligne ouverte de la pièce sur ce prêt : même refus.
            Pilote.Executer("update lignes_prets set etat=3 where num_pr='MVT39-2'")
            p.Cliquer(r, "_TlbPlan_Button7")
            p.Repondre("BtnOui")
            Assert.Contains(SyPret.LireChaine(11), p.Repondre())
            Assert.Equal(1L, Pilote.Valeur("select count(*) from retours where idpr='MVT39-2'"))
        End Using
    End Sub

    <Fact>
    Public Sub J40_Planning_FiltresEmprunteurEtEtat()
        Pilote.BaseNeuve()
        Element("MVT40E")
        Element("MVT40F")
        Piece("MVT40Q", "MVT40M", 10, Nothing)
        ' MVT40-1 runs from day +1 to +3, and MVT40-2 from day +2 to +5.
        Pret("MVT40E", "MVT40-1", 1, 3, "MVT40Q")
        Pret("MVT40F", "MVT40-2", 2, 5, "MVT40Q")
        ' Bons créés un jour où nul autre ne l'est : le planning hérite de la période de la liste des prêts.
        Pilote.Executer("update prets set dcrea_bs='2001-01-01' where num_pr like 'MVT40-%'")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            p.Cliquer(f, "CmdAcqui1")
            Dim g = p.Fenetre("FrmGestionBS")
            ' The dates are typed with ToShortDateString so they follow the current culture's
            ' format.
            p.Saisir(g, "TxtDate0", New Date(2001, 1, 1).ToShortDateString())
            p.Saisir(g, "TxtDate1", New Date(2001, 1, 2).ToShortDateString())
            p.Sur(g, Sub() Pilote.Ctl(g, "C1FGPrets").Focus())
            p.Cliquer(g, "TlbPrets_Button21")
            Dim pl = p.Fenetre("frmPlanning")
            Assert.True(p.Attendre(pl, Function() Colonne(p, pl, "C1FGPrets", 1, "") = "MVT40-1,MVT40-2"))
            ' Un seul emprunteur : une ligne, un jour par colonne de son début à sa fin (3 colonnes fixes + 3 jours).
            Filtrer(p, pl, 0, "MVT40E")
            Assert.True(p.Attendre(pl, Function() Colonne(p, pl, "C1FGPrets", 1, "MVT40") = "MVT40-1"))
            ' The three day columns come from Pret's offsets 1 to 3 inclusive: 3 - 1 + 1 = 3,
            ' which with the 3 fixed columns gives 6.
            Assert.Equal(6, p.Lire(pl, Function() DirectCast(Pilote.Ctl(pl, "C1FGPrets"), C1FlexGrid).Cols.Count))
            ' Le bouton des lignes montre celles du premier prêt (ligne 2, sous les deux lignes fixes).
            p.Cliquer(pl, "CmdLigne")
            Assert.True(p.Attendre(pl, Function() Colonne(p, pl, "C1FGLignes", 1, "MVT40") = "MVT40Q", 5))
            ' Sans les prêts en cours (case décochée) : celui-ci disparaît.
            Geste(p, pl, "ChkEtat1", "OnClick")
            ' Two rows left means only the fixed rows remain.
            Assert.True(p.Attendre(pl, Function() DirectCast(Pilote.Ctl(pl, "C1FGPrets"), C1FlexGrid).Rows.Count = 2))
        End Using
    End Sub

    <Fact>
    Public Sub J41_Signature_AfficherSignerEffacer()
        Pilote.BaseNeuve()
        Element("MVT41E")
        Pret("MVT41E", "MVT41-1")
        Pret("MVT41E", "MVT41-2")
        ' Les signatures sont en service le temps de la connexion (réglage lu à la connexion).
        Pilote.Executer("update configuration set ireserv2=1")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Pilote.Executer("update configuration set ireserv2=0")
        Using p
            p.Cliquer(f, "CmdAcqui1")
            Dim g = p.Fenetre("FrmGestionBS")
            Assert.True(Choisir(p, g, "C1FGPrets", 4, "MVT41-1") > 0)
            p.Cliquer(g, "TlbPrets_Button22")
            Dim a = p.Fenetre("FrmAfficheSignature")
            ' The signature window's title is the loan number.
            Assert.Equal("MVT41-1", p.Lire(a, Function() a.Text))
            ' Signer de nouveau : un trait à la souris, validé.
            p.Cliquer(a, "TlbSign_Button1")
            Dim s = p.Fenetre("FrmAcquisitionSignature")
            p.Cliquer(s, "cmdValider")
            ' Validating before anything is drawn gives LireChaine(703).
            Assert.Contains(SyPret.LireChaine(703), p.Repondre())
            ' The stroke starts with a press at (20,20) and then 18 moves for x from 30 to 200,
            ' with y = 20 + x \ 4. For example, x = 200 gives y = 70.
            Geste(p, s, "pBoxSignature", "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
            For x = 30 To 200 Step 10
                Geste(p, s, "pBoxSignature", "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, x, 20 + x \ 4, 0))
            Next
            p.Cliquer(s, "cmdValider")
            ' The signature is saved as the loan number with .osa in p.Dossier.
            Dim fichier = p.Dossier & "\MVT41-1.osa"
            Assert.True(p.Attendre(a, Function() a.Visible AndAlso DirectCast(Pilote.Ctl(a, "pBoxSignature"), PictureBox).Image IsNot Nothing))
            Assert.True(File.Exists(fichier))
            ' The text combines the element id and the description "Emprunteur " & id built by
            ' Element.
            Assert.Equal("MVT41E Emprunteur MVT41E", p.Lire(a, Function() Pilote.Ctl(a, "txtTexteTrouve").Text))
            ' The bytes are kept so the file can be put back after it is erased.
            Dim octets = File.ReadAllBytes(fichier)
            ' Effacer, après confirmation.
            p.Cliquer(a, "TlbSign_Button2")
            p.Repondre("BtnOui")
            Assert.False(File.Exists(fichier))
            Assert.True(p.Lire(a, Function() DirectCast(Pilote.Ctl(a, "pBoxSignature"), PictureBox).Image Is Nothing))
            ' La fenêtre resservant : le prêt signé (fichier remis), puis un prêt sans signature, que l'on efface.
            File.WriteAllBytes(fichier, octets)
            For Each n In {"MVT41-1", "MVT41-2"}
                Choisir(p, g, "C1FGPrets", 4, n)
                Geste(p, g, "C1FGPrets", "OnClick")
            Next
            ' Clicking each loan in turn in the list makes the open window follow the selection,
            ' ending on MVT41-2.
            Assert.Equal("MVT41-2", p.Lire(a, Function() a.Text))
            p.Cliquer(a, "TlbSign_Button2")
            p.Repondre("BtnOui")
            ' Erasing on the unsigned loan leaves MVT41-1's file in place.
            Assert.True(File.Exists(fichier))
        End Using
    End Sub

    <Fact>
    Public Sub J42_RechDesti_ChoixElementEnsembleGroupeFamilleTous()
        Pilote.BaseNeuve()
        Pilote.Executer("insert into gr_felem values('MVT42G','Groupe 42')")
        Pilote.Executer("insert into felem values('MVT42G','MVT42F1','Famille 1'),('MVT42G','MVT42F2','Famille 2')")
        ' MVT42A is in family F1, and MVT42B is its child in family F2, both in group MVT42G.
        ' MVT42C has no group.
        Element("MVT42A", groupe:="MVT42G", famille:="MVT42F1")
        Element("MVT42B", pere:="MVT42A", groupe:="MVT42G", famille:="MVT42F2")
        Element("MVT42C")
        Piece("MVT42P", "MVT42M", 1, Nothing)
        For Each e In {"MVT42A", "MVT42B", "MVT42C"}
            ' One type 7 movement per element lets the history show each borrower.
            Pilote.Executer("insert into mvts_pieces(id_piece,objet,date_ev,qte,element,type_mvt,id_util) values('MVT42P','',now(),1,@p0,7,'SYPSYP')", e)
        Next
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            p.Cliquer(f, "CmdAnalyses0")
            Dim h = p.Fenetre("FrmHisto")
            Filtrer(p, h, 0, "MVT42A")
            ' Column 10 of the movements grid holds the element. Choice 0 keeps only A, choice 1
            ' adds its child B, family F2 keeps B, group MVT42G keeps A and B, and choice 4 adds
            ' C.
            Assert.True(p.Attendre(h, Function() Colonne(p, h, "C1FGMvts", 10, "MVT42") = "MVT42A"))
            Filtrer(p, h, 1, "MVT42A")
            Assert.True(p.Attendre(h, Function() Colonne(p, h, "C1FGMvts", 10, "MVT42") = "MVT42A,MVT42B"))
            Filtrer(p, h, 3, noeud:="MVT42F2")
            Assert.True(p.Attendre(h, Function() Colonne(p, h, "C1FGMvts", 10, "MVT42") = "MVT42B"))
            Filtrer(p, h, 2, noeud:="MVT42G")
            Assert.True(p.Attendre(h, Function() Colonne(p, h, "C1FGMvts", 10, "MVT42") = "MVT42A,MVT42B"))
            Filtrer(p, h, 4)
            Assert.True(p.Attendre(h, Function() Colonne(p, h, "C1FGMvts", 10, "MVT42") = "MVT42A,MVT42B,MVT42C"))
        End Using
    End Sub

    <Fact>
    Public Sub J43_Historique_FiltresEtImpression()
        Pilote.BaseNeuve()
        Pilote.Executer("insert into grf_pieces values('MVT43G','Groupe 43')")
        Piece("MVT43P", "MVT43M", 1, Nothing)
        Piece("MVT43Q", "MVT43M", 1, Nothing)
        Pilote.Executer("update pieces set id_grfp='MVT43G' where id_piece='MVT43P'")
        For Each m In {({"MVT43P", "0"}), ({"MVT43Q", "0"}), ({"MVT43P", "100"})}
            ' P and Q each get a movement today, and P gets one more 100 days ago through
            ' make_interval.
            Pilote.Executer("insert into mvts_pieces(id_piece,objet,date_ev,qte,type_mvt,id_util) values(@p0,'',now()-make_interval(days=>@p1),1,7,'SYPSYP')", m(0), CInt(m(1)))
        Next
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            p.Cliquer(f, "CmdAnalyses0")
            Dim h = p.Fenetre("FrmHisto")
            Dim lignes = Function() p.Lire(h, Function()
                                                   Dim g = DirectCast(Pilote.Ctl(h, "C1FGMvts"), C1FlexGrid)
                                                   Return Enumerable.Range(1, g.Rows.Count - 1).Count(Function(i) CStr(g(i, 1)).StartsWith("MVT43"))
                                               End Function)
            ' Les deux derniers mois par défaut.
            Assert.Equal(2, lignes())
            ' Groupe de pièces choisi dans l'arbre.
            p.Cliquer(h, "CmdGrFam")
            Dim d = p.Fenetre("FrmChoixDArbo")
            p.Sur(d, Sub()
                         Dim t = DirectCast(Pilote.Ctl(d, "TRVDArbo"), TreeView)
                         ' The group node is named K1 followed by the group id.
                         t.SelectedNode = t.Nodes.Cast(Of TreeNode).First(Function(n) n.Name = "K1MVT43G")
                     End Sub)
            p.Cliquer(d, "CmdVA0")
            ' The group filter keeps only MVT43P's recent movement.
            Assert.True(p.Attendre(h, Function() lignes() = 1))
            Assert.Equal("MVT43G", p.Lire(h, Function() Pilote.Ctl(h, "TxtFam0").Text))
            ' Période élargie : le mouvement ancien apparaît.
            p.Saisir(h, "TxtDate0", Today.AddMonths(-6).ToShortDateString())
            p.Sur(h, Sub() Pilote.Ctl(h, "C1FGMvts").Focus())
            ' Six months back reaches the 100-day-old movement, so MVT43P now shows 2 lines.
            Assert.True(p.Attendre(h, Function() lignes() = 2))
            ' Impression de l'historique ainsi filtré.
            p.Cliquer(h, "_TlbDemande_Button1")
            Dim imp = p.DerniereImpression()
            Assert.Equal("23", imp(0))
            ' Entry 3 of the last print carries the selection with the group filter and the period
            ' start in yyyy,MM,dd form.
            Assert.Contains("{pieces.id_grfp} = ""MVT43G""", imp(3))
            Assert.Contains(Today.AddMonths(-6).ToString("yyyy,MM,dd"), imp(3))
        End Using
    End Sub
End Class
