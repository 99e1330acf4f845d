''' <summary>J3, J14 à J18 : pièces (FrmPieces, FrmCreaPieces) et leurs unités, stocks, imports, locations, habilitations, catalogues.</summary>
Public Class PiecesTests

    ''' <summary>Un magasin et une adresse propres au test.</summary>
    Private Shared Sub Magasin(idMag As String, idAdr As String)
        ' Calls BaseNeuve before inserting, so every test that uses this helper calls it first and
        ' adds its other rows (extra addresses, pieces) only afterwards.
        Pilote.BaseNeuve()
        Pilote.Executer("insert into magasins values(@p0,null,@p1)", idMag, "Magasin " & idMag)
        ' The first column repeats idMag, tying the address to the store. Keys later built for the
        ' tree choosers join store and address, e.g. "P15M" and "A2" give "P15MA2".
        Pilote.Executer("insert into ad_stockage values(@p0,@p1,@p2)", idMag, idAdr, "Adresse " & idAdr)
    End Sub

    ''' <summary>
    ''' Choisit dans un arbre le nœud dont la clé est donnée (l'événement d'un clic : SelectedNode
    ''' déroulerait l'arbre, ce qui bloque parfois Mono sous Xvfb), puis valide la fenêtre.
    ''' </summary>
    Private Shared Sub ChoisirNoeud(p As Pilote, f As Form, arbre As String, cle As String)
        ' The body runs through Sur, on the form's own thread. Find searches all levels by node
        ' Key, and (0) throws when no node carries that key, so a wrong key fails the test at once
        ' instead of choosing nothing.
        p.Sur(f, Sub()
                     Dim t = DirectCast(Pilote.Ctl(f, arbre), TreeView)
                     Pilote.Evenement(t, "OnAfterSelect", New TreeViewEventArgs(t.Nodes.Find(cle, True)(0), TreeViewAction.ByMouse))
                 End Sub)
        ' CmdVA0 confirms the choice; callers then check with Fermee that the chooser has gone.
        p.Cliquer(f, "CmdVA0")
    End Sub

    ''' <summary>Ouvre l'onglet donné d'un TabControl, comme d'un clic.</summary>
    Private Shared Sub Onglet(p As Pilote, f As Form, tab As String, index As Integer)
        ' Setting SelectedIndex raises the TabControl's own change handling, so the form loads
        ' that page as it would on a click. The index is zero-based: the tests use 4 for the stock
        ' grid and 5 for suppliers.
        p.Sur(f, Sub() DirectCast(Pilote.Ctl(f, tab), TabControl).SelectedIndex = index)
    End Sub

    ''' <summary>Lecture d'un code-barres dans un champ : les caractères puis Entrée.</summary>
    Private Shared Sub Scanner(p As Pilote, f As Form, nom As String, texte As String)
        p.Saisir(f, nom, texte)
        ' ChrW(13) is the carriage return that Enter produces. The key press is raised only after
        ' Saisir has filled the field, so the handler reads the whole code. J14 calls this twice
        ' on the same field to scan two serial numbers.
        p.Sur(f, Sub() Pilote.Evenement(Pilote.Ctl(f, nom), "OnKeyPress", New KeyPressEventArgs(ChrW(13))))
    End Sub

    ''' <summary>Clique dans une grille la ligne dont la première colonne vaut cle.</summary>
    Private Shared Sub ClicLigne(p As Pilote, f As Form, grille As String, cle As String)
        p.Sur(f, Sub()
                     Dim g As Object = Pilote.Ctl(f, grille)
                     ' FindRow searches column 0 from row 1, case-sensitive, full match, without
                     ' wrapping, and returns -1 when nothing matches. J3 and J17 use that -1 to
                     ' assert that a row is absent. The grid is late-bound through Object, so
                     ' these members are resolved at run time.
                     g.Row = g.FindRow(cle, 1, 0, False, True, False)
                     ' The click is raised only after Row is set, so the form's click handler
                     ' works on the row just found.
                     Pilote.Evenement(g, "OnClick", EventArgs.Empty)
                 End Sub)
    End Sub

    ''' <summary>Clic gauche au milieu d'une cellule de grille.</summary>
    Private Shared Sub ClicCellule(p As Pilote, f As Form, grille As String, r As Integer, c As Integer)
        p.Sur(f, Sub()
                     Dim g = Pilote.Ctl(f, grille)
                     ' CellRect is a non-public instance method, so it is reached by reflection
                     ' with the row and column as arguments. Integer division finds the centre:
                     ' X=100 and Width=61 give 100+30=130.
                     Dim rect As Drawing.Rectangle = g.GetType().GetMethod("CellRect", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {r, c})
                     Dim e As New MouseEventArgs(MouseButtons.Left, 1, rect.X + rect.Width \ 2, rect.Y + rect.Height \ 2, 0)
                     ' Down, up, then click, in the order a real click produces, all with the same
                     ' position, so handlers that hit-test the mouse land on the chosen cell.
                     Pilote.Evenement(g, "OnMouseDown", e)
                     Pilote.Evenement(g, "OnMouseUp", e)
                     Pilote.Evenement(g, "OnClick", e)
                 End Sub)
    End Sub

    ''' <summary>Une pièce en stock à une adresse (avec ses numéros de série si elle est suivie).</summary>
    Private Shared Sub PieceEnStock(id As String, mag As String, adr As String, qte As Integer, ParamArray series() As String)
        ' @p2 fills both qte_stock and qt_dispo. unicite is 1 only when serial numbers are passed,
        ' so ("P03C",…,2,"P03-SN1") gives a tracked piece with 2 in stock but a single unit: the
        ' mismatch J3 relies on.
        Pilote.Executer("insert into pieces (id_piece,des_piece,qte_stock,qt_dispo,unicite,defmag,defadr,prix,coutpret) values(@p0,@p1,@p2,@p2,@p3,@p4,@p5,0,0)", id, "Pièce " & id, qte, If(series.Length > 0, 1, 0), mag, adr)
        ' A single stock row at the given store and address holds the same quantity. J16 deletes
        ' it afterwards so that its import starts with no stock row.
        Pilote.Executer("insert into stock values(@p0,@p1,@p2,@p3)", id, mag, adr, qte)
        For Each ns In series
            ' Each serial number gets its own row at the same store and address, with enlocation
            ' 0. J15 and J17 set the rental fields afterwards.
            Pilote.Executer("insert into uniques (id_piece,num_serie,id_mag,id_adr,etatutil,etat_u,verifactive,enlocation) values(@p0,@p1,@p2,@p3,1,0,0,0)", id, ns, mag, adr)
        Next
    End Sub

    ''' <summary>
    ''' Ouvre FrmPieces par son bouton. Le programme garde sa fenêtre dans vgFrmPieces ; les tests
    ''' précédents du même processus l'y ont laissée (sur un autre fil) : on l'oublie d'abord.
    ''' </summary>
    Private Shared Function FenetrePieces(p As Pilote, f As Form) As Form
        SyPret.vgFrmPieces = Nothing
        ' Fenetre waits for a form with that name to appear. J15 shows that it throws
        ' TimeoutException when none appears within the delay it is given.
        p.Cliquer(f, "CmdEnvi3")
        Return p.Fenetre("FrmPieces")
    End Function

    ''' <summary>Ouvre FrmPieces depuis la fenêtre principale et y affiche la pièce donnée.</summary>
    Private Shared Function OuvrirPiece(p As Pilote, f As Form, id As String) As Form
        Dim fp = FenetrePieces(p, f)
        ClicLigne(p, fp, "C1FGPieces1", id)
        ' Clicking the row does not guarantee that loading is finished, so Attendre polls until
        ' the reference is shown, and its result is asserted.
        Assert.True(p.Attendre(fp, Function() Pilote.Ctl(fp, "TxtPieces0").Text = id))
        Return fp
    End Function

    <Fact>
    Public Sub J3_IncoherenceStockNumerosDeSerie_CorrigeeDansFrmPieces()
        Magasin("P03M", "A1")
        ' P03C : 2 en stock pour un seul numéro de série ; P03D est cohérente.
        PieceEnStock("P03C", "P03M", "A1", 2, "P03-SN1")
        PieceEnStock("P03D", "P03M", "A1", 1, "P03-SN9")
        Dim p As Pilote = Nothing
        ' SyPretConnecte starts the program logged in and hands the driver back through p. Using p
        ' disposes that driver when the test ends.
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            ' Before any click, the main form has already found the mismatch and shows
            ' FraCoherence with string 629.
            Assert.True(p.Lire(f, Function() Pilote.Ctl(f, "FraCoherence").Visible))
            Assert.Equal(SyPret.LireChaine(629), p.Lire(f, Function() Pilote.Ctl(f, "LblCoherence").Text))
            ' FrmPieces en mode correction : seules les pièces incohérentes sont listées.
            p.Cliquer(f, "CmdCoherence")
            Dim fp = p.Fenetre("FrmPieces")
            Dim liste As Object = Pilote.Ctl(fp, "C1FGPieces1")
            Assert.Equal(-1, p.Lire(fp, Function() CInt(liste.FindRow("P03D", 1, 0, False, True, False))))
            ClicLigne(p, fp, "C1FGPieces1", "P03C")
            Assert.True(p.Attendre(fp, Function() Pilote.Ctl(fp, "TxtPieces0").Text = "P03C"))
            ' Le numéro de série manquant est saisi par scan dans la gestion des unités.
            Onglet(p, fp, "TabCPieces", 2)
            ' The button on tab 2 opens the unit management window for the displayed piece.
            p.Cliquer(fp, "TlbFct0_Button1")
            Dim gu = p.Fenetre("FrmGestionUniques")
            ' Tant qu'il manque un numéro de série, la fenêtre refuse de se fermer.
            p.Cliquer(gu, "_TlbPieces_Button3")
            ' Repondre dismisses the message box and returns its text. The window staying visible
            ' afterwards proves it refused to close.
            Assert.Equal(SyPret.LireChaine(611), p.Repondre())
            Assert.True(p.Lire(gu, Function() gu.Visible))
            p.Cliquer(gu, "_TlbPieces_Button2")
            Dim sc = p.Fenetre("FrmCreaNSparScan")
            ' Scanning P03-SN2 supplies the missing unit, so 2 in stock now matches 2 serial
            ' numbers.
            Scanner(p, sc, "TxtPU0", "P03-SN2")
            p.Cliquer(sc, "_TlbPieces_Button1")
            p.Fermee("FrmCreaNSparScan")
            p.Cliquer(gu, "_TlbPieces_Button3")
            Assert.True(p.Fermee("FrmGestionUniques"))
            Assert.Equal(2L, Pilote.Valeur("select count(*) from uniques where id_piece='P03C' and id_mag='P03M' and id_adr='A1'"))
            ' Once the piece is consistent it leaves the correction list, so the search returns
            ' -1.
            Assert.True(p.Attendre(fp, Function() liste.FindRow("P03C", 1, 0, False, True, False) = -1))
            p.Cliquer(fp, "_TlbPieces_Button17")
            Assert.True(p.Fermee("FrmPieces"))
            ' The main form is enabled again only after FrmPieces closes, so this wait confirms
            ' control came back to it.
            Assert.True(p.Attendre(f, Function() f.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub J14_CodeBarresEnDouble_Refuse_EtSuppressionNonConfirmee()
        Pilote.BaseNeuve()
        ' The row is inserted directly, with barcode P14DUP, so the new reference typed below
        ' collides with an existing barcode.
        Pilote.Executer("insert into pieces (id_piece,des_piece,cbarres,qte_stock,qt_dispo,unicite) values('P14X','Pièce J14 X','P14DUP',0,0,0)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim fp = OuvrirPiece(p, f, "P14X")
            ' Sans gestion des codes-barres, le code d'une nouvelle pièce est sa référence.
            p.Cliquer(fp, "_TlbPieces_Button1")
            p.Saisir(fp, "TxtPieces0", "P14DUP")
            p.Cliquer(fp, "CmdVA0")
            ' The barcode derived from the reference already belongs to P14X, so saving is refused
            ' with string 851. CmdVA1 then cancels the entry, and the count of 0 shows nothing was
            ' written.
            Assert.Equal(SyPret.LireChaine(851), p.Repondre())
            p.Cliquer(fp, "CmdVA1")
            Assert.Equal(0L, Pilote.Valeur("select count(*) from pieces where id_piece='P14DUP'"))
            ' La suppression demande confirmation : Non garde la pièce.
            ClicLigne(p, fp, "C1FGPieces1", "P14X")
            p.Cliquer(fp, "_TlbPieces_Button9")
            ' Repondre can name the button to press; BtnNon keeps the piece, as the count of 1
            ' confirms.
            p.Repondre("BtnNon")
            Assert.Equal(1L, Pilote.Valeur("select count(*) from pieces where id_piece='P14X'"))
        End Using
    End Sub

    <Fact>
    Public Sub J14_CreerUnePieceDansFrmCreaPieces_DepuisLeCatalogueDUnFournisseur()
        Pilote.BaseNeuve()
        ' fourni=1 lists this third party as a supplier. The intervenant has present=1 so it can
        ' be chosen as referent later on.
        Pilote.Executer("insert into tiers (id_tiers,nom_tiers,fourni,presta,transport) values('P14T','Fournisseur J14',1,0,0)")
        Pilote.Executer("insert into intervenants(idinterv,nominterv,present) values('P14I','Référent J14',1)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            ' The chain runs main form, FrmTiers, tab 3, catalogue chooser FrmChoixGrille, then
            ' FrmCreaPieces opened from that chooser.
            p.Cliquer(f, "CmdEnvi2")
            Dim ft = p.Fenetre("FrmTiers")
            ClicLigne(p, ft, "C1FGTiers1", "P14T")
            Onglet(p, ft, "TabCTiers", 3)
            p.Cliquer(ft, "TlbFct1_Button1")
            Dim cg = p.Fenetre("FrmChoixGrille")
            p.Cliquer(cg, "_TlbChoixG_Button1")
            Dim cp = p.Fenetre("FrmCreaPieces")
            p.Cliquer(cp, "_TlbPieces_Button1")
            p.Saisir(cp, "TxtPieces0", "P14C")
            p.Saisir(cp, "TxtPieces1", "Pièce créée depuis le catalogue")
            p.Cliquer(cp, "CmdVA0")
            ' CmdVA0 is hidden again once the save has left edit mode. The tests use this as the
            ' sign that a save has finished before they query the database.
            Assert.True(p.Attendre(cp, Function() Not Pilote.Ctl(cp, "CmdVA0").Visible))
            ' Joining the columns with || lets one query check three of them at once; the barcode
            ' came out equal to the reference.
            Assert.Equal("Pièce créée depuis le catalogue|P14C|0", Pilote.Valeur("select des_piece||'|'||cbarres||'|'||qte_stock from pieces where id_piece='P14C'"))
            ' Modifier : le référent choisi est enregistré.
            p.Cliquer(cp, "_TlbPieces_Button3")
            p.Saisir(cp, "C1Cbo_Referent", "P14I")
            ' Typing alone does not commit the combo choice. Raising OnLostFocus runs its leave
            ' handling before the save.
            p.Sur(cp, Sub() Pilote.Evenement(Pilote.Ctl(cp, "C1Cbo_Referent"), "OnLostFocus", EventArgs.Empty))
            p.Cliquer(cp, "CmdVA0")
            Assert.True(p.Attendre(cp, Function() Not Pilote.Ctl(cp, "CmdVA0").Visible))
            ' coalesce turns a missing referent into '-', so the assertion fails with a readable
            ' value.
            Assert.Equal("P14I", Pilote.Valeur("select coalesce(idinterv,'-') from pieces where id_piece='P14C'"))
            ' En quittant, la pièce est proposée au catalogue du fournisseur.
            p.Cliquer(cp, "_TlbPieces_Button9")
            Assert.True(p.Fermee("FrmCreaPieces"))
            Dim haut As Object = Pilote.Ctl(cg, "C1FGHaut")
            ' The chooser is enabled again and lists P14C after row 0, showing the new piece was
            ' offered to the supplier's catalogue.
            Assert.True(p.Attendre(cg, Function() cg.Enabled AndAlso haut.FindRow("P14C", 1, 0, False, True, False) > 0))
        End Using
    End Sub

    <Fact>
    Public Sub J15_CorrigerUneQuantite_PuisDeplacerLeStock()
        Magasin("P15M", "A1")
        Pilote.Executer("insert into ad_stockage values('P15M','A2','Adresse A2')")
        PieceEnStock("P15A", "P15M", "A1", 5)
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim fp = OuvrirPiece(p, f, "P15A")
            Onglet(p, fp, "TabCPieces", 4)
            ' The stock grid's first column holds the quantity, so the row is found by "5".
            ClicLigne(p, fp, "C1FGStocks", "5")
            ' Button1 of the stock toolbar asks for the new quantity and a reason in
            ' FrmLectNumExplic.
            p.Cliquer(fp, "_TlbStocks_Button1")
            Dim q = p.Fenetre("FrmLectNumExplic")
            p.Saisir(q, "TxtVNum", "3")
            p.Saisir(q, "TxtExplic", "inventaire")
            p.Cliquer(q, "CmdVA0")
            Assert.True(p.Fermee("FrmLectNumExplic"))
            ' The quantity 5 becomes 3 both on the piece and on its stock row.
            Assert.True(p.Attendre(fp, Function() CDec(Pilote.Valeur("select qte_stock from pieces where id_piece='P15A'")) = 3D))
            Assert.Equal(3D, Pilote.Valeur("select qte_stockee from stock where id_piece='P15A'"))
            ' The movement records the difference 3−5 = −2 with type 9 and its store and address.
            ' Its objet is string 631, then " : ", then the reason, which is how this query finds
            ' it.
            Assert.Equal("-2|9|P15M|A1", Pilote.Valeur("select qte||'|'||type_mvt||'|'||idmag||'|'||idadr from mvts_pieces where id_piece='P15A' and objet=@p0", SyPret.LireChaine(631) & " : inventaire"))
            ' Déplacer 1 vers A2, qui devient l'adresse par défaut.
            Onglet(p, fp, "TabCPieces", 4)
            ClicLigne(p, fp, "C1FGStocks", "3")
            p.Cliquer(fp, "_TlbStocks_Button3")
            q = p.Fenetre("FrmLectNumExplic")
            ' Moving proposes the whole stock of the address (3) as the default quantity.
            Assert.Equal("3", p.Lire(q, Function() Pilote.Ctl(q, "TxtVNum").Text))
            p.Saisir(q, "TxtVNum", "1")
            p.Saisir(q, "TxtExplic", "rangement")
            p.Cliquer(q, "CmdVA0")
            Dim ch = p.Fenetre("FrmChoixAdrMag")
            ' ChkDefaut is ticked before the node is chosen, so the chosen address becomes the
            ' piece's default address.
            p.Sur(ch, Sub() DirectCast(Pilote.Ctl(ch, "ChkDefaut"), CheckBox).Checked = True)
            ChoisirNoeud(p, ch, "TRVMag", "P15MA2")
            Assert.True(p.Fermee("FrmChoixAdrMag"))
            Assert.True(p.Attendre(fp, Function() CLng(Pilote.Valeur("select count(*) from mvts_pieces where id_piece='P15A' and type_mvt=-1")) = 1))
            Assert.Equal("A1:2,A2:1", Pilote.Valeur("select string_agg(id_adr||':'||qte_stockee, ',' order by id_adr) from stock where id_piece='P15A'"))
            Assert.Equal("A2|3", Pilote.Valeur("select defadr||'|'||qte_stock from pieces where id_piece='P15A'"))
            Assert.Equal("1|A2", Pilote.Valeur("select qte||'|'||idadr from mvts_pieces where id_piece='P15A' and type_mvt=-1 and objet like '%rangement'"))
        End Using
    End Sub

    <Fact>
    Public Sub J15_QuantitesRefusees_NegativeTropGrandeOuMemeAdresse()
        Magasin("P15Q", "A1")
        PieceEnStock("P15R", "P15Q", "A1", 4)
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim fp = OuvrirPiece(p, f, "P15R")
            Onglet(p, fp, "TabCPieces", 4)
            ' The stock row stays selected for the three attempts below, so no further ClicLigne
            ' is needed.
            ClicLigne(p, fp, "C1FGStocks", "4")
            ' Une quantité négative est refusée et la saisie reste ouverte.
            p.Cliquer(fp, "_TlbStocks_Button1")
            Dim q = p.Fenetre("FrmLectNumExplic")
            p.Saisir(q, "TxtVNum", "-1")
            p.Cliquer(q, "CmdVA0")
            ' A negative quantity raises string 26 and keeps the input window open for correction.
            ' CmdVA1 then cancels it.
            Assert.Equal(SyPret.LireChaine(26), p.Repondre())
            Assert.True(p.Lire(q, Function() q.Visible))
            p.Cliquer(q, "CmdVA1")
            Assert.True(p.Fermee("FrmLectNumExplic"))
            ' Déplacer plus que le stock de l'adresse : rien ne se passe.
            p.Cliquer(fp, "_TlbStocks_Button3")
            q = p.Fenetre("FrmLectNumExplic")
            p.Saisir(q, "TxtVNum", "5")
            p.Cliquer(q, "CmdVA0")
            Assert.True(p.Fermee("FrmLectNumExplic"))
            ' Asking for 5 when the address holds 4 closes the input without opening the address
            ' chooser, so waiting 2 for it must time out.
            Assert.Throws(Of TimeoutException)(Function() p.Fenetre("FrmChoixAdrMag", 2))
            ' Déplacer vers la même adresse : refusé.
            p.Cliquer(fp, "_TlbStocks_Button3")
            q = p.Fenetre("FrmLectNumExplic")
            p.Saisir(q, "TxtVNum", "1")
            p.Cliquer(q, "CmdVA0")
            ' Choosing the same address A1 is refused with string 289.
            ChoisirNoeud(p, p.Fenetre("FrmChoixAdrMag"), "TRVMag", "P15QA1")
            Assert.Equal(SyPret.LireChaine(289), p.Repondre())
            ' ::text is needed to aggregate the numeric quantity as text. "4|4" together with zero
            ' movements shows that none of the three attempts changed anything.
            Assert.Equal("4|4", Pilote.Valeur("select qte_stock||'|'||(select string_agg(qte_stockee::text, ',') from stock where id_piece='P15R') from pieces where id_piece='P15R'"))
            Assert.Equal(0L, Pilote.Valeur("select count(*) from mvts_pieces where id_piece='P15R'"))
        End Using
    End Sub

    <Fact>
    Public Sub J15_DeplacerDesUnitesSuivies_ChoisiesDansFrmChoixEditPU()
        Magasin("P15N", "A1")
        Pilote.Executer("insert into ad_stockage values('P15N','A2','Adresse A2')")
        PieceEnStock("P15U", "P15N", "A1", 2, "P15-SN1", "P15-SN2")
        ' P15-SN1 starts as rented, so the unit chooser below can edit its rental flag.
        Pilote.Executer("update uniques set enlocation=1, dretloca=current_date+30 where num_serie='P15-SN1'")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim fp = OuvrirPiece(p, f, "P15U")
            Onglet(p, fp, "TabCPieces", 4)
            ClicLigne(p, fp, "C1FGStocks", "2")
            p.Cliquer(fp, "_TlbStocks_Button3")
            Dim q = p.Fenetre("FrmLectNumExplic")
            ' The piece is tracked, so after the target address is chosen FrmChoixEditPU opens to
            ' pick which unit moves.
            p.Saisir(q, "TxtVNum", "1")
            p.Cliquer(q, "CmdVA0")
            ChoisirNoeud(p, p.Fenetre("FrmChoixAdrMag"), "TRVMag", "P15NA2")
            ' Le numéro de série déplacé est coché dans la liste des unités disponibles.
            Dim ch = p.Fenetre("FrmChoixEditPU")
            ' Éditer P15-SN1 : plus en location ; l'éditer à nouveau sans rien changer la laisse ainsi.
            ClicCellule(p, ch, "C1FGPieces", 1, 1)
            For Each decocher In {True, False}
                p.Cliquer(ch, "_TlbFonctions_Button1")
                Dim el = p.Fenetre("FrmEditionLigne")
                If decocher Then p.Sur(el, Sub() DirectCast(Pilote.Ctl(el, "chkLoc"), CheckBox).Checked = False)
                p.Cliquer(el, "CmdVA0")
                Assert.True(p.Fermee("FrmEditionLigne"))
            Next
            ' Clicking column 0 of the second data row marks that unit for the move; the checks
            ' below show it is P15-SN2.
            ClicCellule(p, ch, "C1FGPieces", 2, 0)
            p.Cliquer(ch, "_TlbPieces_Button1")
            Assert.True(p.Fermee("FrmChoixEditPU"))
            ' Only one movement is expected, for the single unit moved.
            Assert.True(p.Attendre(fp, Function() CLng(Pilote.Valeur("select count(*) from mvts_pieces where id_piece='P15U'")) = 1))
            Assert.Equal(0, Pilote.Valeur("select enlocation from uniques where num_serie='P15-SN1'"))
            Assert.Equal("P15-SN1:A1,P15-SN2:A2", Pilote.Valeur("select string_agg(num_serie||':'||id_adr, ',' order by num_serie) from uniques where id_piece='P15U'"))
            Assert.Equal("A1:1,A2:1", Pilote.Valeur("select string_agg(id_adr||':'||qte_stockee, ',' order by id_adr) from stock where id_piece='P15U'"))
            Assert.Equal("P15-SN2|1|A2", Pilote.Valeur("select numserie||'|'||qte||'|'||idadr from mvts_pieces where id_piece='P15U'"))
            ' FrmPieces is enabled again only once the chooser chain has closed.
            Assert.True(p.Attendre(fp, Function() fp.Enabled))
        End Using
    End Sub

    <Fact>
    Public Sub J14_CreerModifierCopierSupprimerUnePiece()
        Magasin("P14M", "A1")
        ' Configuration is set before connecting. util_cb goes back to 0 once the program is
        ' running, while ireserv1 (700) seeds the barcode counter checked below.
        Pilote.Executer("update configuration set util_cb=2, ireserv1=700")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Pilote.Executer("update configuration set util_cb=0")
            Dim fp = FenetrePieces(p, f)
            p.Cliquer(fp, "_TlbPieces_Button1")
            ' The reference is typed in lower case; the queries find it as P14A.
            p.Saisir(fp, "TxtPieces0", "p14a")
            p.Saisir(fp, "TxtPieces1", "Pièce J14")
            Onglet(p, fp, "TabCPieces", 1)
            p.Cliquer(fp, "CmdMag")
            ' Nodes of this tree are keyed "K1" followed by store and address.
            ChoisirNoeud(p, p.Fenetre("FrmDArboElem"), "TRVDArbo", "K1P14MA1")
            p.Fermee("FrmDArboElem")
            ' TxtPieces7 is the initial quantity; the save puts it on a stock row at the chosen
            ' store and address.
            p.Saisir(fp, "TxtPieces7", "3")
            p.Cliquer(fp, "CmdVA0")
            Assert.True(p.Attendre(fp, Function() Not Pilote.Ctl(fp, "CmdVA0").Visible))
            ' The counter goes from 700 to 701 and the barcode is that number padded to five
            ' digits: 00701. The copy below takes the next one, 00702.
            Assert.Equal("00701|P14M|A1|3", Pilote.Valeur("select cbarres||'|'||defmag||'|'||defadr||'|'||qte_stock from pieces where id_piece='P14A'"))
            Assert.Equal(3D, Pilote.Valeur("select qte_stockee from stock where id_piece='P14A' and id_mag='P14M' and id_adr='A1'"))
            Assert.Equal(701, Pilote.Valeur("select ireserv1 from configuration"))
            ' Modifier la désignation.
            p.Cliquer(fp, "_TlbPieces_Button3")
            p.Saisir(fp, "TxtPieces1", "Pièce J14 modifiée")
            p.Cliquer(fp, "CmdVA0")
            Assert.True(p.Attendre(fp, Function() Not Pilote.Ctl(fp, "CmdVA0").Visible))
            Assert.Equal("Pièce J14 modifiée", Pilote.Valeur("select des_piece from pieces where id_piece='P14A'"))
            ' Copier : nouvelle référence, stock à zéro, code-barres suivant.
            p.Cliquer(fp, "_TlbPieces_Button5")
            p.Saisir(fp, "TxtPieces0", "P14B")
            p.Cliquer(fp, "CmdVA0")
            Assert.True(p.Attendre(fp, Function() Not Pilote.Ctl(fp, "CmdVA0").Visible))
            Assert.Equal("00702|Pièce J14 modifiée|0", Pilote.Valeur("select cbarres||'|'||des_piece||'|'||qte_stock from pieces where id_piece='P14B'"))
            ' Supprimer la copie, qui est affichée, après confirmation.
            Assert.Equal("P14B", p.Lire(fp, Function() Pilote.Ctl(fp, "TxtPieces0").Text))
            ' After the copy, the copy is the displayed piece, so the deletion targets P14B and
            ' leaves P14A.
            p.Cliquer(fp, "_TlbPieces_Button9")
            p.Repondre("BtnOui")
            Assert.True(p.Attendre(fp, Function() CLng(Pilote.Valeur("select count(*) from pieces where id_piece='P14B'")) = 0))
            Assert.Equal(1L, Pilote.Valeur("select count(*) from pieces where id_piece='P14A'"))
        End Using
    End Sub

    <Fact>
    Public Sub J14_UnitesParScan_PuisMiseAuRebut()
        Magasin("P14N", "A1")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim fp = FenetrePieces(p, f)
            p.Cliquer(fp, "_TlbPieces_Button1")
            p.Saisir(fp, "TxtPieces0", "P14U")
            ' Ticking ChkUnique makes the piece tracked, so saving a quantity of 2 opens unit
            ' management with two rows to fill.
            p.Sur(fp, Sub() DirectCast(Pilote.Ctl(fp, "ChkUnique"), CheckBox).Checked = True)
            Onglet(p, fp, "TabCPieces", 1)
            p.Cliquer(fp, "CmdMag")
            ChoisirNoeud(p, p.Fenetre("FrmDArboElem"), "TRVDArbo", "K1P14NA1")
            p.Fermee("FrmDArboElem")
            p.Saisir(fp, "TxtPieces7", "2")
            p.Cliquer(fp, "CmdVA0")
            ' Deux lignes à remplir : les numéros de série sont saisis par scan.
            Dim gu = p.Fenetre("FrmGestionUniques")
            p.Cliquer(gu, "_TlbPieces_Button2")
            Dim sc = p.Fenetre("FrmCreaNSparScan")
            Scanner(p, sc, "TxtPU0", "P14-SN1")
            Scanner(p, sc, "TxtPU0", "P14-SN2")
            p.Cliquer(sc, "_TlbPieces_Button1")
            p.Fermee("FrmCreaNSparScan")
            ' Both scanned units take the default store and address chosen for the piece.
            Assert.Equal("P14-SN1|P14N|A1,P14-SN2|P14N|A1", Pilote.Valeur("select string_agg(num_serie||'|'||id_mag||'|'||id_adr, ',' order by num_serie) from uniques where id_piece='P14U'"))
            ' Mise au rebut du premier : il sort du stock avec un mouvement.
            Dim grille = DirectCast(Pilote.Ctl(gu, "C1FGPieces"), C1.Win.C1FlexGrid.C1FlexGrid)
            ' The grid counts row 0 too, so 3 rows mean two units.
            Assert.True(p.Attendre(gu, Function() grille.Rows.Count = 3))
            p.Sur(gu, Sub() grille.Row = 1)
            p.Cliquer(gu, "_TlbPieces_Button1")
            p.Repondre("BtnOui")
            ' One unit fewer leaves 2 rows. Stock drops from 2 to 1, and the scrapped unit leaves
            ' a movement of −1 with type 99.
            Assert.True(p.Attendre(gu, Function() grille.Rows.Count = 2))
            Assert.Equal("1|1", Pilote.Valeur("select qte_stock||'|'||(select qte_stockee from stock where id_piece='P14U') from pieces where id_piece='P14U'"))
            Assert.Equal("P14-SN2", Pilote.Valeur("select string_agg(num_serie, ',') from uniques where id_piece='P14U'"))
            Assert.Equal(-1D, Pilote.Valeur("select qte from mvts_pieces where id_piece='P14U' and numserie='P14-SN1' and type_mvt=99"))
            ' Closing now succeeds because 1 in stock matches 1 serial number.
            p.Cliquer(gu, "_TlbPieces_Button3")
            Assert.True(p.Fermee("FrmGestionUniques"))
        End Using
    End Sub

    <Fact>
    Public Sub J16_ImporterDesNumerosDeSerieDepuisUnFichier()
        Magasin("P16M", "A1")
        Pilote.Executer("insert into ad_stockage values('P16M','A2','Adresse A2')")
        PieceEnStock("P16U", "P16M", "A1", 0, "P16-SN0")
        ' The known unit P16-SN0 stays registered with no stock row, so every stock row after the
        ' import comes from it.
        Pilote.Executer("delete from stock where id_piece='P16U'")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            ' Pièce, n° de série [, configuration, magasin, adresse] ; un n° déjà connu est ignoré.
            Dim fichier = Path.Combine(p.Dossier, "articles.txt")
            ' Lines are tab-separated. Lower-case piece, store and address still match existing
            ' rows. The second line also gives CFG2, P16M and A2, while the first falls back to
            ' the default address A1. The third repeats P16-SN0, so only 2 lines count, as ": 2"
            ' shows.
            File.WriteAllLines(fichier, {"p16u" & vbTab & "P16-SN1", "P16U" & vbTab & "P16-SN2" & vbTab & "CFG2" & vbTab & "p16m" & vbTab & "a2", "P16U" & vbTab & "P16-SN0"})
            Dim fp = FenetrePieces(p, f)
            p.Cliquer(fp, "_TlbPieces_Button7")
            Dim fi = p.Fenetre("FrmLireImportFichier")
            p.Saisir(fi, "TxtFichier", fichier)
            p.Cliquer(fi, "CmdVA0")
            Assert.EndsWith(": 2", p.Repondre())
            Assert.True(p.Fermee("FrmLireImportFichier"))
            Assert.Equal("P16-SN0:A1:,P16-SN1:A1:,P16-SN2:A2:CFG2", Pilote.Valeur("select string_agg(num_serie||':'||id_adr||':'||coalesce(configuration,''), ',' order by num_serie) from uniques where id_piece='P16U'"))
            Assert.Equal("A1:1,A2:1", Pilote.Valeur("select string_agg(id_adr||':'||qte_stockee, ',' order by id_adr) from stock where id_piece='P16U'"))
            ' Only the two imported units add to stock: 0 + 2 = 2, on both qte_stock and qt_dispo.
            Assert.Equal("2|2", Pilote.Valeur("select qte_stock||'|'||qt_dispo from pieces where id_piece='P16U'"))
            ' Each import movement has type 7 and records the running stock: 1 after P16-SN1, 2
            ' after P16-SN2.
            Assert.Equal("P16-SN1:1:7,P16-SN2:2:7", Pilote.Valeur("select string_agg(numserie||':'||qte_stock||':'||type_mvt, ',' order by numserie) from mvts_pieces where id_piece='P16U'"))
        End Using
    End Sub

    <Fact>
    Public Sub J17_RendreAuLoueurLesUnitesLouees()
        Magasin("P17M", "A1")
        PieceEnStock("P17L", "P17M", "A1", 2, "P17-SN1", "P17-SN2")
        ' Deux unités louées : l'une à rendre depuis hier, l'autre dans un mois.
        Pilote.Executer("update uniques set enlocation=1, dretloca=current_date-1 where num_serie='P17-SN1'")
        Pilote.Executer("update uniques set enlocation=1, dretloca=current_date+30 where num_serie='P17-SN2'")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim fp = FenetrePieces(p, f)
            ' Button11 lists rented units to return; their serial numbers are in column 3.
            p.Cliquer(fp, "_TlbPieces_Button11")
            Dim rl = p.Fenetre("FrmChoixRetourLoca")
            Dim g As Object = Pilote.Ctl(rl, "C1FGPieces")
            ' P17-SN2, due in thirty days, is not offered; only P17-SN1 is.
            Assert.Equal(-1, p.Lire(rl, Function() CInt(g.FindRow("P17-SN2", 1, 3, False, True, False))))
            ' The row found for P17-SN1 is ticked by clicking its column 0.
            ClicCellule(p, rl, "C1FGPieces", p.Lire(rl, Function() CInt(g.FindRow("P17-SN1", 1, 3, False, True, False))), 0)
            p.Cliquer(rl, "CmdVA0")
            p.Repondre("BtnOui")
            Assert.True(p.Fermee("FrmChoixRetourLoca"))
            Assert.Equal("P17-SN2", Pilote.Valeur("select string_agg(num_serie, ',') from uniques where id_piece='P17L'"))
            ' The returned unit leaves uniques. Stock, available quantity and the stock row all
            ' drop from 2 to 1, with a movement of −1 and type 98 at A1.
            Assert.Equal("1|1|1", Pilote.Valeur("select qte_stock||'|'||qt_dispo||'|'||(select qte_stockee from stock where id_piece='P17L') from pieces where id_piece='P17L'"))
            Assert.Equal("-1|98|A1", Pilote.Valeur("select qte||'|'||type_mvt||'|'||idadr from mvts_pieces where id_piece='P17L' and numserie='P17-SN1'"))
        End Using
    End Sub

    <Fact>
    Public Sub J18_HabilitationRequiseParUnePiece()
        Pilote.BaseNeuve()
        Pilote.Executer("insert into habilitations values('P18H','Habilitation J18','Alerte J18')")
        Pilote.Executer("insert into pieces (id_piece,des_piece,qte_stock,qt_dispo,unicite) values('P18A','Pièce J18',0,0,0)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim fp = OuvrirPiece(p, f, "P18A")
            Onglet(p, fp, "TabCPieces", 3)
            p.Cliquer(fp, "TlbHabil_Button1")
            Dim h = p.Fenetre("FrmChoixHabilitations")
            p.Saisir(h, "C1Cbo_Habil", "P18H")
            ' The piece is selected in the list by its text, then CmdSelect0 adds it for the
            ' chosen habilitation.
            p.Sur(h, Sub() DirectCast(Pilote.Ctl(h, "LstvItems"), ListView).Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "P18A").Selected = True)
            p.Cliquer(h, "CmdSelect0")
            p.Cliquer(h, "CmdVA0")
            ' CmdVA0 saves and shows a message, which is dismissed before CmdVA1 closes the
            ' window.
            p.Repondre()
            p.Cliquer(h, "CmdVA1")
            Assert.True(p.Fermee("FrmChoixHabilitations"))
            Assert.Equal(1L, Pilote.Valeur("select count(*) from necessite where id_piece='P18A' and id_habilitation='P18H'"))
            Dim g As Object = Pilote.Ctl(fp, "C1FGHabil")
            ' Two rows mean one link. Column 0 holds the habilitation's id and column 2 its alert
            ' text.
            Assert.True(p.Attendre(fp, Function() g.Rows.Count = 2 AndAlso g(1, 0) = "P18H" AndAlso g(1, 2) = "Alerte J18"))
        End Using
    End Sub

    <Fact>
    Public Sub J18_CatalogueFournisseurDUnePiece()
        Pilote.BaseNeuve()
        Pilote.Executer("insert into tiers (id_tiers,nom_tiers,ville,fourni,presta,transport) values('P18F','Fournisseur J18','Lyon',1,0,0)")
        Pilote.Executer("insert into pieces (id_piece,des_piece,qte_stock,qt_dispo,unicite) values('P18B','Pièce J18 B',0,0,0)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim fp = OuvrirPiece(p, f, "P18B")
            Onglet(p, fp, "TabCPieces", 5)
            p.Cliquer(fp, "TlbFct3_Button1")
            Dim cg = p.Fenetre("FrmChoixGrille")
            ' Ajouter le fournisseur, puis éditer sa ligne : prix, référence chez lui.
            ClicLigne(p, cg, "C1FGFourni", "P18F")
            ' The supplier is picked in C1FGFourni and added to C1FGBas with the button of toolbar
            ' 1.
            p.Cliquer(cg, "__TlbFonctions_1_Button1")
            Dim bas As Object = Pilote.Ctl(cg, "C1FGBas")
            Assert.True(p.Attendre(cg, Function() bas.Rows.Count = 2))
            ClicLigne(p, cg, "C1FGBas", "P18F")
            ' The button of toolbar 0 edits the selected row: TxtTaches16 receives the price and
            ' TxtTaches19 the supplier's reference.
            p.Cliquer(cg, "__TlbFonctions_0_Button1")
            Dim el = p.Fenetre("FrmEditionLigne")
            p.Saisir(el, "TxtTaches16", "12")
            p.Saisir(el, "TxtTaches19", "REF-J18")
            p.Cliquer(el, "CmdVA0")
            Assert.True(p.Fermee("FrmEditionLigne"))
            p.Cliquer(cg, "CmdVA0")
            Assert.True(p.Fermee("FrmChoixGrille"))
            ' The currency EUR was not typed and is still stored with the line.
            Assert.Equal("12|REF-J18|EUR", Pilote.Valeur("select prix_cat||'|'||ref_tiers||'|'||devise from catalogues where id_piece='P18B' and id_tiers='P18F'"))
            Dim g As Object = Pilote.Ctl(fp, "C1FGTiers")
            ' After the chooser closes, the piece's supplier grid shows the supplier in column 0
            ' and its reference in column 1.
            Assert.True(p.Attendre(fp, Function() g.Rows.Count = 2 AndAlso g(1, 0) = "P18F" AndAlso g(1, 1) = "REF-J18"))
        End Using
    End Sub
End Class
