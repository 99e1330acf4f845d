''' <summary>J19 à J23 : pièces (impression, recherche, fiche) et magasins (FrmMagasins).</summary>
Public Class MagasinsTests

    ''' <summary>Ouvre FrmMagasins depuis FrmPrincipale.</summary>
    Private Shared Function Magasins(p As Pilote, f As Form) As Form
        ' Clicks the main form's button and hands back the FrmMagasins window that the pilot finds
        ' afterwards, so callers get the live form and not a new instance.
        p.Cliquer(f, "CmdPiec1")
        Return p.Fenetre("FrmMagasins")
    End Function

    ''' <summary>
    ''' Sélectionne dans l'arbre le nœud de clé donnée (magasin, ou magasin suivi de l'adresse). Entre
    ''' BeginUpdate et EndUpdate : sinon Mono fait défiler l'arbre en attendant un événement X que le
    ''' fil du programme d'un test précédent peut prendre, et reste bloqué.
    ''' </summary>
    Private Shared Sub Choisir(p As Pilote, m As Form, cle As String, Optional arbre As String = "TRVMagasins")
        ' The tree is fetched on the test thread but changed only inside p.Sur, together with the
        ' form that owns it.
        Dim trv = DirectCast(Pilote.Ctl(m, arbre), TreeView)
        p.Sur(m, Sub()
                     trv.BeginUpdate()
                     ' Nodes.Find searches every level by key: a store node's key is the store id,
                     ' and an address node's key is the store id followed by the address, for
                     ' example "MG21" plus "A1" gives "MG21A1". An unknown key gives an empty
                     ' array, and indexing it throws before any node is selected.
                     trv.SelectedNode = trv.Nodes.Find(cle, True)(0)
                     trv.EndUpdate()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Selects, in a C1FlexGrid, the first data row whose cell matches the piece id exactly,
    ''' without case sensitivity.
    ''' </summary>
    Private Shared Sub Ligne(p As Pilote, m As Form, grille As String, piece As String)
        Dim g = DirectCast(Pilote.Ctl(m, grille), C1.Win.C1FlexGrid.C1FlexGrid)
        ' FindRow starts at row 1 to skip the header and does not wrap. It searches column 1 only
        ' for a grid named exactly "C1FGStock" and column 0 for every other name, including
        ' "C1FGStocks", "C1FGPGene" and "C1FGRech" used below.
        p.Sur(m, Sub() g.Row = g.FindRow(piece, 1, If(grille = "C1FGStock", 1, 0), False, True, False))
    End Sub

    Private Shared Function Lignes(p As Pilote, fm As Form, grille As String) As Integer
        ' Counts data rows by taking one off Rows.Count for the single fixed header row, so an
        ' empty grid gives 0. The read runs through p.Lire against the form that owns the grid.
        Return p.Lire(fm, Function() DirectCast(Pilote.Ctl(fm, grille), C1.Win.C1FlexGrid.C1FlexGrid).Rows.Count - 1)
    End Function

    ''' <summary>Un magasin, ses adresses et des pièces sans stock (préparation).</summary>
    Private Shared Sub Preparer(mag As String, adresses As String(), ParamArray pieces() As String)
        ' Each preparation starts from BaseNeuve before inserting, so ids such as "MG22" can be
        ' reused from one test to the next.
        Pilote.BaseNeuve()
        ' Positional insert into the three columns of magasins: the id, a null second column, and
        ' the label.
        Pilote.Executer("insert into magasins values(@p0,null,@p1)", mag, "Magasin " & mag)
        For Each a In adresses
            Pilote.Executer("insert into ad_stockage values(@p0,@p1,@p2)", mag, a, "Adresse " & a)
        Next
        For Each pc In pieces
            ' Pieces start at price 10 with every quantity at 0. Stock is added only through
            ' Stocker, so the piece totals and the stock rows start out in agreement.
            Pilote.Executer("insert into pieces(id_piece,des_piece,prix,qte_stock,qt_cde,qt_pcde,unicite,coutpret,qt_dispo,qt_pret,qt_repa) values(@p0,@p1,10,0,0,0,0,0,0,0,0)", pc, "Pièce " & pc)
        Next
    End Sub

    ''' <summary>Pose une quantité d'une pièce à une adresse (préparation).</summary>
    Private Shared Sub Stocker(piece As String, mag As String, adr As String, qte As Integer)
        ' A stock row is keyed by piece, store and address. The piece's qte_stock and qt_dispo are
        ' then raised by the same amount, so the totals the screens read match the stock rows.
        Pilote.Executer("insert into stock values(@p0,@p1,@p2,@p3)", piece, mag, adr, qte)
        ' @p1 is used twice so that both totals get the same quantity.
        Pilote.Executer("update pieces set qte_stock=qte_stock+@p1,qt_dispo=qt_dispo+@p1 where id_piece=@p0", piece, qte)
    End Sub

    Private Shared Function Stock(piece As String, mag As String, adr As String) As Decimal
        ' Sums every matching row and coalesces to 0, so a missing row, for example after a move
        ' or a reset to zero, reads as 0 and not as a null that CDec could not convert.
        Return CDec(Pilote.Valeur("select coalesce(sum(qte_stockee),0) from stock where id_piece=@p0 and id_mag=@p1 and id_adr=@p2", piece, mag, adr))
    End Function

    ''' <summary>Étiquettes utilisées (configuration.util_cb = 1) et un modèle d'étiquette, le temps d'un test.</summary>
    Private Shared Function AvecEtiquettes() As Object
        ' Both callers run this after Preparer and its extra inserts, and they pass the return
        ' value to a Finally block.
        Pilote.BaseNeuve()
        ' The "not exists" guard keeps a second run from inserting a duplicate label model.
        Pilote.Executer("insert into mod_cb(id_modcb,rg_mod,v_ns,v_config) select 'MAG-CB',0,0,0 where not exists (select 1 from mod_cb where id_modcb='MAG-CB')")
        ' The previous util_cb value is returned as read, so the caller's Finally can write it
        ' back with update configuration even when an assertion fails.
        Dim avant = Pilote.Valeur("select util_cb from configuration")
        Pilote.Executer("update configuration set util_cb=1")
        Return avant
    End Function

    ''' <summary>Vrai quand la fenêtre reçoit de nouveau clavier et souris (Mono la désactive le temps d'une fenêtre modale).</summary>
    Private Shared Function Utilisable(p As Pilote, f As Form) As Boolean
        ' XplatUI is internal to System.Windows.Forms, so it is reached by reflection on the Form
        ' assembly. Its static non-public IsEnabled is called with the window handle.
        Dim xp = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
        ' The handle is read inside p.Lire on the form's side. Tests call this after a child
        ' dialog closes, before clicking on the parent again.
        Return p.Lire(f, Function() CBool(xp.GetMethod("IsEnabled", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, {f.Handle})))
    End Function

    ''' <summary>
    ''' Only MGP19 is put in group MGGR19 and family MGF19, so filtering by that node must leave
    ''' exactly one of the two pieces. The printed request's selection lines are then checked, and
    ''' the label window opened from the same list must hold that piece.
    ''' </summary>
    <Fact>
    Public Sub J19_ImprimerLaListeDesPiecesEtSesEtiquettes()
        Preparer("MG19", {"A1"}, "MGP19", "MGP19B")
        Pilote.Executer("insert into grf_pieces values('MGGR19','Groupe J19')")
        Pilote.Executer("insert into fpieces values('MGGR19','MGF19','Famille J19')")
        Pilote.Executer("update pieces set id_grfp='MGGR19',id_fp='MGF19' where id_piece='MGP19'")
        Dim avant = AvecEtiquettes()
        ' p starts as Nothing and is filled ByRef by SyPretConnecte. It is declared outside Try so
        ' that the Finally restoring util_cb runs even if connecting fails.
        Dim p As Pilote = Nothing
        Try
            Dim f = Pilote.SyPretConnecte(p)
            Using p
                p.Cliquer(f, "CmdEnvi3")
                Dim fp = p.Fenetre("FrmPieces")
                p.Cliquer(fp, "CmdGrFam0")
                Dim a = p.Fenetre("FrmChoixDArbo")
                ' The dialog's tree is named TRVDArbo, so Choisir is given that name in place of
                ' its default.
                Choisir(p, a, "K1MGGR19MGF19", "TRVDArbo")
                p.Cliquer(a, "CmdVA0")
                Assert.True(p.Attendre(fp, Function() Lignes(p, fp, "C1FGPieces1") = 1))
                ' Checks that the pieces window takes input again once the choice dialog has
                ' closed, before its toolbar is clicked.
                Assert.True(Utilisable(p, fp))
                p.Cliquer(fp, "_TlbPieces_Button15")
                ' Items 2 and 3 of the last print request hold the record selection on the
                ' selected piece and the group and family filter in force. Item 0 is compared as
                ' given.
                Dim l = p.DerniereImpression()
                Assert.Equal("7", l(0))
                Assert.Equal("({pieces.id_piece}=""MGP19"")", l(2))
                Assert.Equal("({pieces.id_grfp}=""MGGR19"" AND {pieces.id_fp}=""MGF19"")", l(3))

                p.Cliquer(fp, "_TlbPieces_Button13")
                Dim cb = p.Fenetre("FrmCBarres")
                p.Activer(cb)
                Assert.True(p.Attendre(cb, Function() Lignes(p, cb, "C1FGPieces") = 1))
                ' Cell (1, 0) is the piece id in the first data row of the label grid.
                Assert.Equal("MGP19", p.Lire(cb, Function() CStr(DirectCast(Pilote.Ctl(cb, "C1FGPieces"), C1.Win.C1FlexGrid.C1FlexGrid).Item(1, 0))))
            End Using
        Finally
            Pilote.Executer("update configuration set util_cb=@p0", avant)
        End Try
    End Sub

    ''' <summary>
    ''' MGP20A is shown first from the store's stock grid. A search on the description "Perceuse
    ''' J20" then switches the sheet to MGP20, whose seeded rows give one line in each of the eight
    ''' grids checked below. A second search with units shown must end on MGP20B with no serial
    ''' number kept.
    ''' </summary>
    <Fact>
    Public Sub J20_RechercheEtFicheDePiece_TousLesOnglets()
        Preparer("MG20", {"A1"}, "MGP20A", "MGP20", "MGP20B")
        Stocker("MGP20A", "MG20", "A1", 1)
        Stocker("MGP20", "MG20", "A1", 2)
        ' MGP20 and MGP20B are made unit-tracked, but only MGP20 gets a row in uniques (MGNS20),
        ' so the unit grid in the search window has one row.
        Pilote.Executer("update pieces set unicite=1,des_piece='Perceuse J20' where id_piece='MGP20'")
        Pilote.Executer("update pieces set unicite=1 where id_piece='MGP20B'")
        Pilote.Executer("insert into uniques(id_piece,num_serie,id_etat,id_mag,id_adr,etatutil,etat_u,verifactive,enlocation) values('MGP20','MGNS20','BON','MG20','A1',1,0,0,0)")
        Pilote.Executer("insert into reparations(id_repa,etat,dc_repa,type_rep) values('MGR20',1,now(),0)")
        Pilote.Executer("insert into lignes_repa(id_repa,nl_repa,id_piece,etat,numserie) values('MGR20',1,'MGP20',1,'MGNS20')")
        Pilote.Executer("insert into elements(id_elem,pn1,niv,utilisable,int_ext) values('MGE20','MGE20',1,1,0)")
        Pilote.Executer("insert into prets(id_elem,num_pr,etat,type_bs,dcrea_bs,ddprdem,drprdem,nbrelanticip) values('MGE20','MGPR20',1,1,now(),now(),now()+interval '30 days',0)")
        Pilote.Executer("insert into lignes_prets(id_elem,num_pr,nl_pr,id_piece,qte_pr,etat,dr_pr_dem) values('MGE20','MGPR20',1,'MGP20',1,1,now())")
        Pilote.Executer("insert into tiers(id_tiers,nom_tiers,fourni,presta,transport) values('MGT20','Tiers J20',1,0,0)")
        Pilote.Executer("insert into catalogues(id_tiers,id_piece,prix_cat) values('MGT20','MGP20',12)")
        ' Two orders are seeded for MGP20 with different states, each with one order line.
        Pilote.Executer("insert into commandes(n_cde,id_tiers,etat_cde) values('MGC20A','MGT20',1),('MGC20B','MGT20',0)")
        Pilote.Executer("insert into lignes(n_cde,id_ligne,id_piece,vol_cde,prix,qt_livr) values('MGC20A',1,'MGP20',1,12,0),('MGC20B',1,'MGP20',2,12,0)")
        Pilote.Executer("insert into mvts_pieces(id_piece,objet,date_ev,qte) values('MGP20','J20',now(),2)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Magasins(p, f)
            Choisir(p, m, "MG20A1")
            Ligne(p, m, "C1FGStocks", "MGP20A")
            ' The context menu is opened with a right click, and its item is then clicked through
            ' the form's ContextMenuStrip by name.
            p.ClicDroit(m, Pilote.Ctl(m, "C1FGStocks"))
            p.Sur(m, Sub() m.ContextMenuStrip.Items("MnuPiecesF1").PerformClick())
            Dim fi = p.Fenetre("FrmInformationPiece")
            Assert.Equal("MGP20A", p.Lire(fi, Function() Pilote.Ctl(fi, "TxtPieces0").Text))

            p.Cliquer(fi, "_TlbPieces_Button1")
            Dim c = p.Fenetre("FrmCherchePiece")
            p.Sur(c, Sub() DirectCast(Pilote.Ctl(c, "RdbFiltre1"), RadioButton).Checked = True)
            p.Saisir(c, "TxtChamp", "Perceuse J20")
            ' Focus leaves the search text box before waiting, and the grid is then expected to
            ' fill with the one matching piece.
            p.Sur(c, Sub() Pilote.Ctl(c, "C1FGPieces").Focus())
            Assert.True(p.Attendre(c, Function() Lignes(p, c, "C1FGPieces") = 1))
            p.Cliquer(c, "CmdVA0")
            Assert.True(p.Attendre(fi, Function() Pilote.Ctl(fi, "TxtPieces0").Text = "MGP20"))
            Assert.True(Utilisable(p, fi))
            ' The grid names are used exactly as the form declares them, including the capitals in
            ' "C1FGPIeces5". The grid name is passed as the assertion message so that a failure
            ' names the tab.
            For Each g In {"C1FGUniq", "C1FGRepa", "C1FGPieces1", "C1FGPrets", "C1FGPieces3", "C1FGPieces4", "C1FGPIeces5", "C1FGMvts"}
                Assert.True(Lignes(p, fi, g) = 1, g)
            Next
            ' Unités montrées : l'unité de MGP20 cliquée, puis MGP20B (sans unité) : OK rend MGP20B sans numéro de série.
            p.Cliquer(fi, "_TlbPieces_Button1")
            c = p.Fenetre("FrmCherchePiece")
            p.Sur(c, Sub() DirectCast(Pilote.Ctl(c, "RdbFiltre0"), RadioButton).Checked = True)
            p.Saisir(c, "TxtChamp", "MGP20")
            p.Sur(c, Sub()
                         Pilote.Ctl(c, "C1FGPieces").Focus()
                         DirectCast(Pilote.Ctl(c, "ChkUniques"), CheckBox).Checked = True
                     End Sub)
            ' The wait covers both grids: two piece rows, and one unit row once ChkUniques is
            ' ticked.
            Assert.True(p.Attendre(c, Function() Lignes(p, c, "C1FGPieces") = 2 AndAlso Lignes(p, c, "C1FGUniques") = 1))
            p.Sur(c, Sub()
                         ' OnClick is raised on the unit grid first so that a serial number is
                         ' taken. Row 2 of the piece grid is then clicked, and confirming must
                         ' drop that serial, which vgNS being empty shows.
                         Pilote.Evenement(Pilote.Ctl(c, "C1FGUniques"), "OnClick", EventArgs.Empty)
                         Dim g = DirectCast(Pilote.Ctl(c, "C1FGPieces"), C1.Win.C1FlexGrid.C1FlexGrid)
                         g.Row = 2
                         Pilote.Evenement(g, "OnClick", EventArgs.Empty)
                     End Sub)
            p.Cliquer(c, "CmdVA0")
            Assert.True(p.Attendre(fi, Function() Pilote.Ctl(fi, "TxtPieces0").Text = "MGP20B"))
            Assert.Equal("", SyPret.vgNS)
        End Using
    End Sub

    ''' <summary>
    ''' Goes through the store and address lifecycle on the tree: creation, renaming, and deletion
    ''' with confirmation. The delete is checked both in the tables and in the tree.
    ''' </summary>
    <Fact>
    Public Sub J21_MagasinEtAdresse_CreerModifierSupprimer()
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Magasins(p, f)
            p.Cliquer(m, "_TlbMagasins_Button1")
            ' The id is typed in lower case. The queries below look up "MG21" and "A1", so the
            ' form stores ids in upper case.
            p.Saisir(m, "TxtMag0", "mg21")
            p.Saisir(m, "TxtMag1", "Magasin J21")
            p.Cliquer(m, "CmdVA0")
            Assert.Equal("Magasin J21", Pilote.Valeur("select lib_mag from magasins where id_mag='MG21'"))

            ' The store node must be selected before the address creation button, since the new
            ' address goes under the selected node.
            Choisir(p, m, "MG21")
            p.Cliquer(m, "_TlbMagasins_Button3")
            p.Saisir(m, "TxtMag0", "a1")
            p.Saisir(m, "TxtMag1", "Etagère 1")
            p.Cliquer(m, "CmdVA0")
            p.Cliquer(m, "CmdVA1")
            Assert.Equal("Etagère 1", Pilote.Valeur("select des_adr from ad_stockage where id_mag='MG21' and id_adr='A1'"))

            Choisir(p, m, "MG21A1")
            p.Cliquer(m, "_TlbMagasins_Button5")
            p.Saisir(m, "TxtMag1", "Etagère un")
            p.Cliquer(m, "CmdVA0")
            Assert.Equal("Etagère un", Pilote.Valeur("select des_adr from ad_stockage where id_mag='MG21' and id_adr='A1'"))

            Choisir(p, m, "MG21A1")
            p.Cliquer(m, "_TlbMagasins_Button7")
            p.Repondre("BtnOui")
            ' Answering BtnOui removes the address row. The next assertion checks that its node
            ' with key MG21A1 is gone from the tree too.
            Assert.Equal(0, CInt(Pilote.Valeur("select count(*) from ad_stockage where id_mag='MG21'")))
            Dim trv = DirectCast(Pilote.Ctl(m, "TRVMagasins"), TreeView)
            Assert.True(p.Lire(m, Function() trv.Nodes.Find("MG21A1", True).Length = 0))
            ' Le magasin créé ensuite en est un, pas une adresse sous le nœud supprimé.
            p.Cliquer(m, "_TlbMagasins_Button1")
            p.Saisir(m, "TxtMag0", "mg21b")
            p.Saisir(m, "TxtMag1", "Magasin J21 bis")
            p.Cliquer(m, "CmdVA0")
            Assert.Equal("Magasin J21 bis", Pilote.Valeur("select lib_mag from magasins where id_mag='MG21B'"))
            ' No ad_stockage row may carry MG21B as an address id, so the store created after the
            ' delete was not filed as an address.
            Assert.Equal(0, CInt(Pilote.Valeur("select count(*) from ad_stockage where id_adr='MG21B'")))
            Assert.True(p.Lire(m, Function() trv.Nodes.ContainsKey("MG21B")))
            ' MG21 has no address left at this point, and its deletion is expected to go through.
            Choisir(p, m, "MG21")
            p.Cliquer(m, "_TlbMagasins_Button7")
            p.Repondre("BtnOui")
            Assert.Equal(0, CInt(Pilote.Valeur("select count(*) from magasins where id_mag='MG21'")))
        End Using
    End Sub

    ''' <summary>
    ''' Renaming a store, and then one of its addresses, must carry over the stock rows and the
    ''' piece's default store and address.
    ''' </summary>
    <Fact>
    Public Sub J21_RenommerMagasinPuisAdresse_StockEtDefautsSuivent()
        Preparer("MG21R", {"A1"}, "MGP21R")
        Stocker("MGP21R", "MG21R", "A1", 2)
        Pilote.Executer("update pieces set defmag='MG21R',defadr='A1' where id_piece='MGP21R'")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Magasins(p, f)
            Choisir(p, m, "MG21R")
            p.Cliquer(m, "_TlbMagasins_Button5")
            p.Saisir(m, "TxtMag0", "MG21S")
            p.Cliquer(m, "CmdVA0")
            Assert.Equal("MG21S", Pilote.Valeur("select defmag from pieces where id_piece='MGP21R'"))
            Assert.Equal(2D, Stock("MGP21R", "MG21S", "A1"))

            Choisir(p, m, "MG21SA1")
            p.Cliquer(m, "_TlbMagasins_Button5")
            ' The address is renamed to a purely numeric "12". The assertions show that it is
            ' stored as "*12", and the tree key becomes "MG21S*12".
            p.Saisir(m, "TxtMag0", "12")
            p.Cliquer(m, "CmdVA0")
            Assert.Equal("*12", Pilote.Valeur("select defadr from pieces where id_piece='MGP21R'"))
            Assert.Equal(2D, Stock("MGP21R", "MG21S", "*12"))
            Choisir(p, m, "MG21S*12")
            ' After both renames the address still lists its single stock line.
            Assert.Equal(1, Lignes(p, m, "C1FGStocks"))
        End Using
    End Sub

    ''' <summary>
    ''' Answering BtnNon to the delete prompt must leave both the address row and its tree node in
    ''' place.
    ''' </summary>
    <Fact>
    Public Sub J21_SuppressionDemandeConfirmation()
        Preparer("MG21N", {"A1"})
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Magasins(p, f)
            Choisir(p, m, "MG21NA1")
            p.Cliquer(m, "_TlbMagasins_Button7")
            p.Repondre("BtnNon")
            Assert.Equal(1, CInt(Pilote.Valeur("select count(*) from ad_stockage where id_mag='MG21N'")))
            Dim trv = DirectCast(Pilote.Ctl(m, "TRVMagasins"), TreeView)
            Assert.True(p.Lire(m, Function() trv.Nodes.Find("MG21NA1", True).Length = 1))
        End Using
    End Sub

    ''' <summary>
    ''' Two deletions give the same message: a store that still has an address, and a brand that a
    ''' piece uses. Neither delete changes the data.
    ''' </summary>
    <Fact>
    Public Sub J21_MagasinAvecAdressesEtMarqueUtilisee_SuppressionRefusee73()
        Preparer("MG21U", {"A1"}, "MGP21U")
        Pilote.Executer("insert into marques values('MG21M','Marque J21')")
        Pilote.Executer("update pieces set id_marque='MG21M' where id_piece='MGP21U'")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Magasins(p, f)
            Choisir(p, m, "MG21U")
            p.Cliquer(m, "_TlbMagasins_Button7")
            p.Repondre("BtnOui")
            ' Repondre with no button name is used here for the text of the message shown, which
            ' must contain string 73.
            Assert.Contains(SyPret.LireChaine(73), p.Repondre())
            Assert.Equal(1, CInt(Pilote.Valeur("select count(*) from magasins where id_mag='MG21U'")))
            Assert.Equal(1, CInt(Pilote.Valeur("select count(*) from ad_stockage where id_mag='MG21U'")))
            Dim trv = DirectCast(Pilote.Ctl(m, "TRVMagasins"), TreeView)
            Assert.True(p.Lire(m, Function() trv.Nodes.Find("MG21UA1", True).Length = 1))
            ' Closes FrmMagasins before opening the parameter window through helpers of
            ' ParametresEquipementsTiersTests.
            p.Cliquer(m, "_TlbMagasins_Button13")
            Assert.True(p.Fermee("FrmMagasins"))
            Dim d = ParametresEquipementsTiersTests.OuvrirParam(p, f, "P3", "FrmDElem")
            ParametresEquipementsTiersTests.Choisir(p, d, "LstDElem", "MG21M")
            p.Cliquer(d, "_TlbDElem_Button5")
            p.Repondre("BtnOui")
            Assert.Contains(SyPret.LireChaine(73), p.Repondre())
            Assert.Equal("MG21M", Pilote.Valeur("select id_marque from pieces where id_piece='MGP21U'"))
            Assert.Equal(1, CInt(Pilote.Valeur("select count(*) from marques where id_marque='MG21M'")))
        End Using
    End Sub

    ''' <summary>
    ''' Adding 5 with ChkEmpl ticked also sets the piece's default store and address. Setting the
    ''' quantity to 3 then records a movement of 3 - 5 = -2, whose object ends with the typed
    ''' reason.
    ''' </summary>
    <Fact>
    Public Sub J22_AjouterStockPuisFixerLaQuantite()
        Preparer("MG22", {"A1"}, "MGP22")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Magasins(p, f)
            Choisir(p, m, "MG22A1")
            p.Cliquer(m, "_TlbFonctions_Button5")
            Dim a = p.Fenetre("FrmAjoutPiece")
            p.Saisir(a, "TxtPieces0", "MGP22")
            p.Saisir(a, "TxtPieces2", "5")
            p.Sur(a, Sub() DirectCast(Pilote.Ctl(a, "ChkEmpl"), CheckBox).Checked = True)
            p.Cliquer(a, "CmdVA0")
            Assert.True(p.Fermee("FrmAjoutPiece"))
            Assert.Equal(5D, Stock("MGP22", "MG22", "A1"))
            Assert.Equal(5D, CDec(Pilote.Valeur("select qte_stock from pieces where id_piece='MGP22'")))
            ' defmag||'/'||defadr joins both defaults into one string, so a single value checks
            ' the two of them.
            Assert.Equal("MG22/A1", Pilote.Valeur("select defmag||'/'||defadr from pieces where id_piece='MGP22'"))

            ' The grid must have the piece's row selected before the quantity is set, since the
            ' command works on the current row.
            Ligne(p, m, "C1FGStocks", "MGP22")
            p.Cliquer(m, "_TlbFonctions_Button3")
            Dim q = p.Fenetre("FrmLectNumExplic")
            p.Saisir(q, "TxtVNum", "3")
            p.Saisir(q, "TxtExplic", "inventaire")
            p.Cliquer(q, "CmdVA0")
            Assert.True(p.Fermee("FrmLectNumExplic"))
            Assert.Equal(3D, Stock("MGP22", "MG22", "A1"))
            Assert.Equal(3D, CDec(Pilote.Valeur("select qte_stock from pieces where id_piece='MGP22'")))
            Assert.Equal(-2D, CDec(Pilote.Valeur("select qte from mvts_pieces where id_piece='MGP22' and objet like '%inventaire'")))
        End Using
    End Sub

    ''' <summary>
    ''' Covers refused cases and reset to zero. Adding stock on a store node is refused with string
    ''' 533. An unknown piece keeps the OK button disabled, and a zero quantity gives string 26.
    ''' Taking out 3 when the address holds 2 gives string 11. Fixing the quantity at 0 deletes the
    ''' stock row.
    ''' </summary>
    <Fact>
    Public Sub J22_Quantites_RefusEtRemiseAZero()
        Preparer("MG22Q", {"A1"}, "MGP22Q")
        Stocker("MGP22Q", "MG22Q", "A1", 2)
        Pilote.Executer("insert into elements(id_elem,des_elem,niv,utilisable,int_ext) values('MGE22Q','Employé J22Q',1,1,0)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Magasins(p, f)
            ' Ajout sur un magasin et non sur une adresse : refusé.
            Choisir(p, m, "MG22Q")
            p.Cliquer(m, "_TlbFonctions_Button5")
            Assert.Contains(SyPret.LireChaine(533), p.Repondre())

            ' Pièce inconnue : pas de validation ; quantité nulle : refusée, la fenêtre reste.
            Choisir(p, m, "MG22QA1")
            p.Cliquer(m, "_TlbFonctions_Button5")
            Dim a = p.Fenetre("FrmAjoutPiece")
            p.Saisir(a, "TxtPieces0", "INCONNUE22")
            Assert.False(p.Lire(a, Function() Pilote.Ctl(a, "CmdVA0").Enabled))
            p.Saisir(a, "TxtPieces0", "MGP22Q")
            p.Saisir(a, "TxtPieces2", "0")
            p.Cliquer(a, "CmdVA0")
            Assert.Contains(SyPret.LireChaine(26), p.Repondre())
            ' CmdVA1 closes the add window without saving, which the next assertion checks.
            p.Cliquer(a, "CmdVA1")
            Assert.True(p.Fermee("FrmAjoutPiece"))

            ' Sortie de plus que le stock de l'adresse : refusée.
            Ligne(p, m, "C1FGStocks", "MGP22Q")
            p.Cliquer(m, "_TlbFonctions_Button11")
            Dim s = p.Fenetre("FrmSortieUnePiece")
            p.Saisir(s, "TxtPieces4", "MGE22Q")
            ' 3 is one more than the 2 stocked at A1.
            p.Saisir(s, "TxtPieces0", "3")
            p.Cliquer(s, "CmdVA0")
            Assert.Contains(SyPret.LireChaine(11), p.Repondre())
            p.Cliquer(s, "CmdVA1")
            Assert.True(p.Fermee("FrmSortieUnePiece"))

            ' Quantité fixée à 0 : la ligne de stock disparaît.
            Ligne(p, m, "C1FGStocks", "MGP22Q")
            p.Cliquer(m, "_TlbFonctions_Button3")
            Dim q = p.Fenetre("FrmLectNumExplic")
            p.Saisir(q, "TxtVNum", "0")
            p.Cliquer(q, "CmdVA0")
            Assert.True(p.Fermee("FrmLectNumExplic"))
            Assert.Equal(0, CInt(Pilote.Valeur("select count(*) from stock where id_piece='MGP22Q'")))
            Assert.Equal(0D, CDec(Pilote.Valeur("select qte_stock from pieces where id_piece='MGP22Q'")))
            ' The stock grid of the selected address is empty once the quantity is fixed at 0.
            Assert.Equal(0, Lignes(p, m, "C1FGStocks"))
        End Using
    End Sub

    ''' <summary>
    ''' Two pieces are received at price 15. MGP22E1 holds 4 at price 10 and MGP22E2 has a negative
    ''' stock of -3, so both the average price and the handling of a negative start are checked.
    ''' </summary>
    <Fact>
    Public Sub J22_EntrerPlusieursPieces()
        Preparer("MG22E", {"A1"}, "MGP22E1", "MGP22E2")
        Stocker("MGP22E1", "MG22E", "A1", 4)
        Pilote.Executer("update pieces set qte_stock=-3,qt_dispo=-3 where id_piece='MGP22E2'")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Magasins(p, f)
            Choisir(p, m, "MG22EA1")
            p.Cliquer(m, "_TlbFonctions_Button7")
            Dim e = p.Fenetre("FrmEntrerPieces")
            For Each pc In {"MGP22E1", "MGP22E2"}
                Ligne(p, e, "C1FGPGene", pc)
                ' Each piece row of the entry grid is selected and then given its quantity and
                ' price in FrmAjoutStock. Nothing is written until the entry window's own OK at
                ' the next step.
                p.Cliquer(e, "__TlbFonctions_1_Button1")
                Dim s = p.Fenetre("FrmAjoutStock")
                p.Saisir(s, "TxtPieces0", If(pc = "MGP22E1", "6", "4"))
                p.Saisir(s, "TxtPieces1", "15")
                p.Cliquer(s, "CmdVA0")
                Assert.True(p.Fermee("FrmAjoutStock"))
            Next
            p.Cliquer(e, "CmdVA0")
            Assert.True(p.Fermee("FrmEntrerPieces"))
            Assert.Equal(10D, Stock("MGP22E1", "MG22E", "A1"))
            Assert.Equal(4D, Stock("MGP22E2", "MG22E", "A1"))
            ' 4 à 10 et 6 reçues à 15 : prix moyen 13 ; un stock de -3 repart de la quantité reçue.
            Assert.Equal("10/13", Pilote.Valeur("select round(qte_stock)||'/'||round(prix) from pieces where id_piece='MGP22E1'"))
            Assert.Equal("4/15", Pilote.Valeur("select round(qte_stock)||'/'||round(prix) from pieces where id_piece='MGP22E2'"))
            ' The movement is 7 = 4 - (-3): the stock goes from -3 to the received 4.
            Assert.Equal(7D, CDec(Pilote.Valeur("select qte from mvts_pieces where id_piece='MGP22E2'")))
            ' Both pieces now show at address A1.
            Assert.Equal(2, Lignes(p, m, "C1FGStocks"))
            Assert.True(Utilisable(p, m))
        End Using
    End Sub

    ''' <summary>
    ''' A move of 4 is tried twice. It is first aimed at the origin address A1, where string 289 is
    ''' expected and the stock stays 6. It is then aimed at A2, which leaves 6 - 4 = 2 at A1 and 4
    ''' at A2.
    ''' </summary>
    <Fact>
    Public Sub J22_DeplacerVersUneAutreAdresse()
        Preparer("MG22D", {"A1", "A2"}, "MGP22D")
        Stocker("MGP22D", "MG22D", "A1", 6)
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Magasins(p, f)
            Choisir(p, m, "MG22DA1")
            For Each dest In {"MG22DA1", "MG22DA2"}
                Ligne(p, m, "C1FGStocks", "MGP22D")
                p.Cliquer(m, "_TlbFonctions_Button9")
                Dim q = p.Fenetre("FrmLectNumExplic")
                p.Saisir(q, "TxtVNum", "4")
                p.Cliquer(q, "CmdVA0")
                Dim c = p.Fenetre("FrmChoixAdrMag")
                ' The destination tree in FrmChoixAdrMag is named TRVMag, and its keys follow the
                ' same store-plus-address scheme.
                Choisir(p, c, dest, "TRVMag")
                p.Cliquer(c, "CmdVA0")
                Assert.True(p.Fermee("FrmChoixAdrMag"))
                ' Vers l'adresse d'origine : refusé, rien ne bouge.
                If dest = "MG22DA1" Then Assert.Contains(SyPret.LireChaine(289), p.Repondre()) : Assert.Equal(6D, Stock("MGP22D", "MG22D", "A1"))
            Next
            Assert.Equal(2D, Stock("MGP22D", "MG22D", "A1"))
            Assert.Equal(4D, Stock("MGP22D", "MG22D", "A2"))
            ' The movement row recorded for the move is found by its idadr column, A2.
            Assert.Equal(4D, CDec(Pilote.Valeur("select qte from mvts_pieces where id_piece='MGP22D' and idadr='A2'")))
        End Using
    End Sub

    ''' <summary>
    ''' The first exit is confirmed with only the element typed, and it takes 1 (3 to 2) and creates
    ''' a loan line. The second exit picks a loan from the combo box, and its line must go on that
    ''' same loan, giving two lines for the piece.
    ''' </summary>
    <Fact>
    Public Sub J22_SortirUnePieceVersUnElementPuisSurSonPret()
        Preparer("MG22S", {"A1"}, "MGP22S")
        Stocker("MGP22S", "MG22S", "A1", 3)
        Pilote.Executer("insert into elements(id_elem,des_elem,niv,utilisable,int_ext) values('MGE22','Employé J22',1,1,0)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Magasins(p, f)
            Choisir(p, m, "MG22SA1")
            Ligne(p, m, "C1FGStocks", "MGP22S")
            p.Cliquer(m, "_TlbFonctions_Button11")
            Dim s = p.Fenetre("FrmSortieUnePiece")
            p.Saisir(s, "TxtPieces4", "MGE22")
            p.Cliquer(s, "CmdVA0")
            Assert.True(p.Fermee("FrmSortieUnePiece"))
            Assert.Equal(2D, Stock("MGP22S", "MG22S", "A1"))
            Dim pret = CStr(Pilote.Valeur("select num_pr from lignes_prets where id_elem='MGE22' and id_piece='MGP22S'"))

            Ligne(p, m, "C1FGStocks", "MGP22S")
            p.Cliquer(m, "_TlbFonctions_Button11")
            s = p.Fenetre("FrmSortieUnePiece")
            Dim cbo = Pilote.Ctl(s, "C1Cbo_Pret")
            ' Posted with BeginInvoke and not run through p.Sur, so this thread can go on to wait
            ' for FrmRechPret while the form's thread opens it on the combo box change.
            s.BeginInvoke(New Action(Sub()
                                         cbo.Focus()
                                         DirectCast(cbo, ComboBox).SelectedIndex = 1
                                         Pilote.Ctl(s, "TxtPieces0").Focus()
                                     End Sub))
            Dim r = p.Fenetre("FrmRechPret")
            ' The loan search grid is searched for the element id MGE22.
            Ligne(p, r, "C1FGRech", "MGE22")
            p.Cliquer(r, "CmdVA0")
            Assert.True(p.Fermee("FrmRechPret"))
            ' Picking the loan fills the element field back in with MGE22.
            Assert.Equal("MGE22", p.Lire(s, Function() Pilote.Ctl(s, "TxtPieces4").Text))
            p.Cliquer(s, "CmdVA0")
            Assert.True(p.Fermee("FrmSortieUnePiece"))
            Assert.Equal(1D, Stock("MGP22S", "MG22S", "A1"))
            ' Two lines on the loan read at the first exit show that the second exit was added to
            ' that loan and did not open a new one.
            Assert.Equal(2, CInt(Pilote.Valeur("select count(*) from lignes_prets where num_pr=@p0 and id_piece='MGP22S'", pret)))
        End Using
    End Sub

    ''' <summary>
    ''' The zone filter must narrow the tree to MG23 and add the zone to the print request. Address
    ''' labels for A1 must list only what A1 holds, so MGP23 with 7 appears and MGP23B, stocked at
    ''' A2, does not.
    ''' </summary>
    <Fact>
    Public Sub J23_ImprimerLesMagasinsEtEtiquettesDAdresse()
        Preparer("MG23", {"A1", "A2"}, "MGP23", "MGP23B")
        Stocker("MGP23", "MG23", "A1", 7)
        Stocker("MGP23B", "MG23", "A2", 1)
        Pilote.Executer("insert into zmag values('MGZ23','Zone J23')")
        Pilote.Executer("update magasins set id_zmag='MGZ23' where id_mag='MG23'")
        Dim avant = AvecEtiquettes()
        Dim p As Pilote = Nothing
        Try
            Dim f = Pilote.SyPretConnecte(p)
            Using p
                Dim m = Magasins(p, f)
                ' Filtre sur la zone : l'arbre ne montre que ses magasins, et la demande d'impression le suit.
                Dim cbo = DirectCast(Pilote.Ctl(m, "C1Cbo_ZMag"), ComboBox)
                ' Typing in the zone combo and then moving focus to the tree is what applies the
                ' filter, so the wait below polls the tree.
                p.Sur(m, Sub()
                             cbo.Focus()
                             cbo.Text = "MGZ23"
                             Pilote.Ctl(m, "TRVMagasins").Focus()
                         End Sub)
                Dim trv = DirectCast(Pilote.Ctl(m, "TRVMagasins"), TreeView)
                Assert.True(p.Attendre(m, Function() trv.Nodes.Count = 1 AndAlso trv.Nodes(0).Name = "MG23"))
                Choisir(p, m, "MG23A1")
                p.Cliquer(m, "_TlbMagasins_Button11")
                Dim l = p.DerniereImpression()
                Assert.Equal("8", l(0))
                ' Item 2 is the selection on the chosen address and its store, and item 3 is the
                ' zone filter set through the combo box.
                Assert.Equal("({ad_stockage.id_adr}=""A1"" AND {ad_stockage.id_mag}=""MG23"")", l(2))
                Assert.Equal("({magasins.id_zmag}=""MGZ23"")", l(3))

                p.Cliquer(m, "_TlbMagasins_Button9")
                Dim cb = p.Fenetre("FrmCBarres")
                p.Activer(cb)
                Assert.True(p.Attendre(cb, Function() Lignes(p, cb, "C1FGPieces") = 1))
                Dim g = DirectCast(Pilote.Ctl(cb, "C1FGPieces"), C1.Win.C1FlexGrid.C1FlexGrid)
                Assert.Equal("MGP23", p.Lire(cb, Function() CStr(g.Item(1, 0))))
                ' Column 3 of the first label row holds the quantity stocked at A1.
                Assert.Equal(7D, p.Lire(cb, Function() CDec(g.Item(1, 3))))
            End Using
        Finally
            ' Restores the saved util_cb whether or not the test passed.
            Pilote.Executer("update configuration set util_cb=@p0", avant)
        End Try
    End Sub
End Class
