
''' <summary>J29 à J32 : lots de réparation et de vérification, retours, planning des vérifications.</summary>
Public Class ReparationsTests

    ''' <summary>
    ''' Un prestataire T&lt;s&gt;, un magasin M&lt;s&gt; (A1, A2), une pièce P&lt;s&gt; suivie par n° de série, ses unités
    ''' NS&lt;s&gt;-1..n disponibles en A1 ; avec une fréquence (6 mois), les unités sont en vérification périodique
    ''' chez T&lt;s&gt;, la k-ième due dans echeances(k-1) jours.
    ''' </summary>
    Private Shared Sub Semer(s As String, n As Integer, ParamArray echeances() As Integer)
        ' Each test seeds under its own suffix s, so every id is built from it (TR29, MR29, PR29,
        ' NSR29-1…) and no two tests share a supplier, store, part or serial number.
        Pilote.BaseNeuve()
        Pilote.Executer("insert into tiers(id_tiers,id_devise,nom_tiers,presta,fourni,transport) values(@p0,'EUR',@p1,1,0,0)", "T" & s, "Prestataire " & s)
        Pilote.Executer("insert into magasins values(@p0,null,@p0)", "M" & s)
        Pilote.Executer("insert into ad_stockage values(@p0,'A1','A1'),(@p0,'A2','A2')", "M" & s)
        Pilote.Executer("insert into frequences values(@p0,6,2,null)", "F" & s)
        ' The part counters are set to match the single stock row below: qte_stock and qt_dispo
        ' both equal n, and nothing is on loan, in repair or on order, so later assertions can
        ' read every change from these starting values.
        Pilote.Executer("insert into pieces(id_piece,des_piece,unicite,qte_stock,qt_dispo,qt_pret,qt_repa,qt_cde,qt_pcde,prix) values(@p0,@p1,1,@p2,@p2,0,0,0,0,0)", "P" & s, "Pièce " & s, n)
        Pilote.Executer("insert into stock values(@p0,@p1,'A1',@p2)", "P" & s, "M" & s, n)
        For i = 1 To n
            ' The same for every unit: with no echeances every unit has periodic checking off, and
            ' otherwise echeances must hold at least n values or echeances(i - 1) throws
            ' IndexOutOfRangeException.
            Dim verif = echeances.Length > 0
            ' Without echeances, id_freq and id_tiers are stored as DBNull and dprochverif falls
            ' back to current_date+0; with Semer("R31", 2, 0, 0) both units are due today.
            Pilote.Executer("insert into uniques(id_piece,num_serie,id_mag,id_adr,etatutil,etat_u,enlocation,verifactive,id_freq,id_tiers,dprochverif) values(@p0,@p1,@p2,'A1',1,0,0,@p3,@p4,@p5,current_date+@p6)",
                            "P" & s, "NS" & s & "-" & i, "M" & s, If(verif, 1, 0), If(verif, "F" & s, CObj(DBNull.Value)), If(verif, "T" & s, CObj(DBNull.Value)), If(verif, echeances(i - 1), 0))
        Next
    End Sub

    ''' <summary>Un lot du prestataire T&lt;s&gt; (type 0 réparation, 1 vérification), ses lignes (une par n° de série) dans l'état du lot.</summary>
    Private Shared Sub Lot(id As String, s As String, etat As Integer, typeRep As Integer, ParamArray ns() As String)
        ' Positional insert: the lot is opened and dated today, due in 10 days, in EUR with rate
        ' 1, and etat and typeRep fill the state and type columns.
        Pilote.Executer("insert into reparations values(@p0,@p1,'Lot',null,@p2,current_date,current_date,current_date+10,0,'EUR',1,@p3,null)", id, "T" & s, etat, typeRep)
        For i = 0 To ns.Length - 1
            ' Lines are numbered 1, 2, … in the order of ns and take the lot's own etat, so a lot
            ' seeded as sent (etat 1) has all its lines sent too.
            Pilote.Executer("insert into lignes_repa(id_repa,nl_repa,id_piece,etat,drrep_dem,numserie,coutrepa) values(@p0,@p1,@p2,@p3,current_date+10,@p4,0)", id, i + 1, "P" & s, etat, ns(i))
        Next
    End Sub

    ''' <summary>Met une unité en prêt (prêt PR&lt;s&gt; de l'élément E&lt;s&gt;, ligne sortie).</summary>
    Private Shared Sub Preter(s As String, ns As String)
        ' Only the unit's state changes here: stock and part counters are left alone, so the unit
        ' still counts in stock at A1.
        Pilote.Executer("update uniques set etat_u=1 where num_serie=@p0", ns)
        ' The element id is E plus the suffix, so Preter can run only once per seed.
        Pilote.Executer("insert into elements(id_elem,pn1,niv,utilisable,int_ext) values(@p0,@p0,1,1,0)", "E" & s)
        Pilote.Executer("insert into prets(id_elem,num_pr,etat,dcrea_bs,ddprdem,drprdem) values(@p0,@p1,1,current_date,current_date,current_date+30)", "E" & s, "PR" & s)
        Pilote.Executer("insert into lignes_prets(id_elem,num_pr,nl_pr,id_piece,qte_pr,etat,numserie) values(@p0,@p1,1,@p2,1,1,@p3)", "E" & s, "PR" & s, "P" & s, ns)
    End Sub

    ''' <summary>Sélectionne dans la grille la ligne dont la colonne montre le texte ; rend son index.</summary>
    Private Shared Function Choisir(p As Pilote, f As Form, grille As String, col As Integer, texte As String) As Integer
        ' The lookup runs through p.Lire, so the grid is read on the form's thread and its result
        ' comes back to the test.
        Return p.Lire(f, Function()
                             Dim g As Object = Pilote.Ctl(f, grille)
                             ' The search starts at row 1, past the header row. A result that is
                             ' not positive means no match, which is why callers test > 0 or < 0
                             ' instead of reading the index.
                             Dim r As Integer = g.FindRow(texte, 1, col, False)
                             If r > 0 Then g.Row = r
                             Return r
                         End Function)
    End Function

    ''' <summary>Clique une case à cocher ou une option comme à la souris (Click, après le changement d'état).</summary>
    Private Shared Sub Cocher(p As Pilote, f As Form, nom As String)
        ' Raising OnClick lets the control's own click handling change the tick or option and run
        ' the form's Click handler, as a mouse click would. On a check box each call flips the
        ' tick.
        p.Sur(f, Sub() Pilote.Evenement(Pilote.Ctl(f, nom), "OnClick", EventArgs.Empty))
    End Sub

    ''' <summary>
    ''' Dates are typed as text in the current culture's short format, relative to today, so
    ''' Jour(20) gives a due date twenty days ahead.
    ''' </summary>
    Private Shared Function Jour(j As Integer) As String
        Return Today.AddDays(j).ToShortDateString()
    End Function

    ''' <summary>Ouvre les réparations et crée l'en-tête d'un lot (vérification si verif) ; rend FrmReparations.</summary>
    Private Shared Function NouveauLot(p As Pilote, f As Form, id As String, s As String, verif As Boolean) As Form
        ' CmdAcqui0 on the main form opens the repair list. The toolbar's first button opens the
        ' header form, and validating it with CmdVA0 leads to the lot contents form, which callers
        ' fetch by name (FrmContenuRepa or FrmContenuVerif).
        p.Cliquer(f, "CmdAcqui0")
        Dim r = p.Fenetre("FrmReparations")
        p.Cliquer(r, "_TlbCdes_Button1")
        Dim e = p.Fenetre("FrmEnteteRepa")
        p.Saisir(e, "TxtCde0", id)
        p.Saisir(e, "C1Cbo_Tiers", "T" & s)
        p.Saisir(e, "TxtCde4", "Lot " & s)
        p.Saisir(e, "TxtCde3", Jour(20))
        ' Left unclicked, the nature stays at its default and the lot is a repair lot, as in J29.
        If verif Then p.Cliquer(e, "RdbNature1")
        p.Cliquer(e, "CmdVA0")
        ' The list form is returned rather than the contents form, so callers can come back to it
        ' after the contents form closes.
        Return r
    End Function

    <Fact>
    Public Sub J29_LotDeReparation_LignesEnvoiImpression()
        ' Three serial units in stock at A1 with no periodic checking: stock 3, available 3.
        Semer("R29", 3)
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim r = NouveauLot(p, f, "R29-1", "R29", False)
            Dim c = p.Fenetre("FrmContenuRepa")
            ' ligne 1 : la pièce prise dans la liste, l'unité par le choix des n° de série
            Dim ajouter = Sub(ns As String, remarque As String)
                              ' Each added line starts from the part PR29 picked in the parts
                              ' grid, column 0.
                              Assert.True(Choisir(p, c, "C1FGPieces", 0, "PR29") > 0)
                              p.Cliquer(c, "__TlbFonctions_1_Button1")
                              Dim lr = p.Fenetre("FrmLigneRepa")
                              p.Cliquer(lr, "CmdNS")
                              Dim u = p.Fenetre("FrmChoixUniques")
                              Dim k = Choisir(p, u, "C1FGUniques", 1, ns)
                              ' Setting column 0 of the chosen row to True ticks that serial
                              ' number in the chooser before it is validated.
                              p.Sur(u, Sub() CObj(Pilote.Ctl(u, "C1FGUniques")).Item(k, 0) = True)
                              p.Cliquer(u, "CmdVa0")
                              Assert.True(p.Fermee("FrmChoixUniques"))
                              p.Saisir(lr, "TxtPieces7", remarque)
                              p.Cliquer(lr, "CmdVA0")
                              Assert.True(p.Fermee("FrmLigneRepa"))
                          End Sub
            ' RdbFiltre0 is set before the first line is added, so the parts grid lists PR29 for
            ' Choisir to find.
            p.Cliquer(c, "RdbFiltre0")
            ajouter("NSR29-1", "")
            ' ligne 2 : par lecture du n° de série (l'unité lue est proposée cochée), avec une remarque
            p.Saisir(c, "txtIdPiece", "NSR29-2")
            ' Moving focus off txtIdPiece makes the form look up the typed serial number.
            ' BeginInvoke posts the focus change, so the test thread does not wait on it and can
            ' go on to fetch the FrmChoixUniques window it brings up.
            c.BeginInvoke(New Action(Sub() Pilote.Ctl(c, "C1FGPieces").Focus()))
            p.Cliquer(p.Fenetre("FrmChoixUniques"), "CmdVa0")
            p.Saisir(p.Fenetre("FrmLigneRepa"), "TxtPieces7", "Rem 2")
            p.Cliquer(p.Fenetre("FrmLigneRepa"), "CmdVA0")
            Assert.True(p.Fermee("FrmLigneRepa"))
            ' ligne 3, la ligne 2 choisie : chaque remarque va sur sa nouvelle ligne
            ajouter("NSR29-3", "Rem 3")
            Assert.Equal("|Rem 2|Rem 3", p.Lire(c, Function() String.Join("|", Enumerable.Range(1, 3).Select(Function(i) CObj(Pilote.Ctl(c, "C1FGLignes")).Item(i, 13)))))
            ' modifier la ligne 2, supprimer les lignes 1 et 3
            Choisir(p, c, "C1FGLignes", 4, "NSR29-2")
            p.Cliquer(c, "__TlbFonctions_0_Button1")
            Dim l = p.Fenetre("FrmLigneRepa")
            p.Saisir(l, "TxtPieces5", "Écran cassé")
            p.Saisir(l, "TxtPieces8", "120")
            p.Cliquer(l, "CmdVA0")
            Assert.True(p.Fermee("FrmLigneRepa"))
            For Each ns In {"NSR29-1", "NSR29-3"}
                Choisir(p, c, "C1FGLignes", 4, ns)
                p.Cliquer(c, "__TlbFonctions_0_Button3")
                ' Each deletion asks for confirmation before the line is removed.
                p.Repondre("BtnOui")
            Next
            ' Only NSR29-2's line remains, with object "Écran cassé", cost 120 and remark "Rem 2",
            ' all set through the edit form.
            Assert.Equal("NSR29-2:Écran cassé:120:Rem 2", Pilote.Valeur("select string_agg(numserie||':'||objet||':'||coutrepa||':'||remavant, ',') from lignes_repa where id_repa='R29-1'"))
            ' envoyer et imprimer le bon : l'unité quitte le stock
            p.Cliquer(c, "_TlbLignes_Button3")
            ' Sending asks two questions in turn; both are answered Yes.
            p.Repondre("BtnOui")
            p.Repondre("BtnOui")
            Assert.True(p.Fermee("FrmContenuRepa"))
            ' The first element of the last print job is checked against a fixed value; this same
            ' value is checked again when printing from the list.
            Assert.Equal("13", p.DerniereImpression()(0))
            ' Traced: the lot is sent (1) and its cost sums to the one line's 120. NSR29-2 goes to
            ' unit state 2, stock at A1 drops from 3 to 2, qt_repa rises from 0 to 1, qt_dispo
            ' drops from 3 to 2, and exactly one type-12 movement is recorded for this lot and
            ' serial.
            Assert.Equal("1|120|2|2|1|2|1", Pilote.Valeur("select r.etat||'|'||r.coutrepa||'|'||u.etat_u||'|'||s.qte_stockee||'|'||pc.qt_repa||'|'||pc.qt_dispo||'|'||(select count(*) from mvts_pieces m where m.idrepa='R29-1' and m.type_mvt=12 and m.numserie='NSR29-2') from reparations r, uniques u, stock s, pieces pc where r.id_repa='R29-1' and u.num_serie='NSR29-2' and s.id_piece='PR29' and pc.id_piece='PR29'"))
            ' imprimer depuis la liste des réparations
            Assert.True(Choisir(p, r, "C1FGRepa", 0, "R29-1") > 0)
            p.Cliquer(r, "_TlbCdes_Button13")
            ' The wait polls until the last print's fourth element names {reparations.dc_repa}, so
            ' the checks below read the print started from the list.
            Assert.True(p.Attendre(r, Function() p.DerniereImpression()(3).Contains("{reparations.dc_repa}")))
            Assert.Equal("13", p.DerniereImpression()(0))
            Assert.Contains("R29-1", p.DerniereImpression()(2))
        End Using
    End Sub

    <Fact>
    Public Sub J29_SuppressionDeLot_RefuseeApresEnvoi()
        Semer("R29S", 2)
        ' R29S-1 is still being prepared (etat 0), while R29S-2 is seeded as sent (etat 1) along
        ' with its line.
        Lot("R29S-1", "R29S", 0, 0, "NSR29S-1")
        Lot("R29S-2", "R29S", 1, 0, "NSR29S-2")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            p.Cliquer(f, "CmdAcqui0")
            Dim r = p.Fenetre("FrmReparations")
            Assert.True(Choisir(p, r, "C1FGRepa", 0, "R29S-2") > 0)
            p.Cliquer(r, "_TlbCdes_Button5")
            p.Repondre("BtnOui")
            ' Deleting the sent lot is refused with message 149 after the confirmation.
            Assert.Contains(SyPret.LireChaine(149), p.Repondre())
            Assert.True(Choisir(p, r, "C1FGRepa", 0, "R29S-1") > 0)
            p.Cliquer(r, "_TlbCdes_Button5")
            p.Repondre("BtnOui")
            ' The unsent lot is deleted once confirmed, and the wait lasts until it no longer
            ' appears in the list.
            Assert.True(p.Attendre(r, Function() Choisir(p, r, "C1FGRepa", 0, "R29S-1") < 0))
            ' The union covers headers and lines, so the result shows that R29S-1's lines went
            ' with its header and that R29S-2 is untouched.
            Assert.Equal("R29S-2", Pilote.Valeur("select string_agg(distinct id_repa, ',') from (select id_repa from reparations union all select id_repa from lignes_repa) x where id_repa like 'R29S%'"))
        End Using
    End Sub

    <Fact>
    Public Sub J29_EnvoiSansStockALEmplacementDUneUnite_RienNeBouge()
        Semer("R29E", 2)
        ' NSR29E-2 now sits at A2, where no stock row exists, while both units remain counted at
        ' A1.
        Pilote.Executer("update uniques set id_adr='A2' where num_serie='NSR29E-2'")
        Lot("R29E-1", "R29E", 0, 0, "NSR29E-1", "NSR29E-2")
        ' le taux de change du lot n'est plus celui de sa devise : valider l'en-tête le garde
        Pilote.Executer("update reparations set v_change=1.25 where id_repa='R29E-1'")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            p.Cliquer(f, "CmdAcqui0")
            Dim r = p.Fenetre("FrmReparations")
            Assert.True(Choisir(p, r, "C1FGRepa", 0, "R29E-1") > 0)
            ' _TlbCdes_Button3 reopens the selected lot through its header form, and validating
            ' that form leads to the contents form.
            p.Cliquer(r, "_TlbCdes_Button3")
            p.Cliquer(p.Fenetre("FrmEnteteRepa"), "CmdVA0")
            p.Cliquer(p.Fenetre("FrmContenuRepa"), "_TlbLignes_Button3")
            p.Repondre("BtnOui")
            ' Sending is refused with message 311 because one unit's location holds no stock.
            Assert.Contains(SyPret.LireChaine(311), p.Repondre())
            ' Nothing moved, not even NSR29E-1 whose location does have stock: rate kept at 1.25,
            ' lot and line still 0, unit state 0, stock and availability still 2, and no movements
            ' for the lot.
            Assert.Equal("1.25|0|0|0|2|2|0", Pilote.Valeur("select r.v_change||'|'||r.etat||'|'||l.etat||'|'||u.etat_u||'|'||s.qte_stockee||'|'||pc.qt_dispo||'|'||(select count(*) from mvts_pieces where idrepa='R29E-1') from reparations r, lignes_repa l, uniques u, stock s, pieces pc where r.id_repa='R29E-1' and l.id_repa='R29E-1' and l.nl_repa=1 and u.num_serie='NSR29E-1' and s.id_piece='PR29E' and pc.id_piece='PR29E'"))
        End Using
    End Sub

    <Fact>
    Public Sub J30_LotDeVerification_RefuseTantQuUneUniteEstEnPret()
        ' Both units are under periodic checking with TR30, due in 30 days, and NSR30-2 is then
        ' lent.
        Semer("R30", 2, 30, 30)
        Preter("R30", "NSR30-2")
        ' Verification management is turned on for this test only. The Finally block turns it off
        ' again even when an assertion fails, so later tests still start with it off.
        Pilote.Executer("update configuration set gestion_verif=1")
        Dim p As Pilote = Nothing
        Try
            Dim f = Pilote.SyPretConnecte(p)
            Using p
                Dim r = NouveauLot(p, f, "R30-1", "R30", True)
                Dim c = p.Fenetre("FrmContenuVerif")
                For Each ns In {"NSR30-1", "NSR30-2"}
                    ' In the verification contents form the parts grid shows serial numbers in
                    ' column 2.
                    Assert.True(Choisir(p, c, "C1FGPieces", 2, ns) > 0)
                    p.Cliquer(c, "__TlbFonctions_1_Button1")
                    p.Cliquer(p.Fenetre("FrmLigneRepa"), "CmdVA0")
                    Assert.True(p.Fermee("FrmLigneRepa"))
                Next
                p.Cliquer(c, "_TlbLignes_Button3")
                p.Repondre("BtnOui")
                ' Sending is refused with message 249 because NSR30-2 is on loan.
                Assert.Contains(SyPret.LireChaine(249), p.Repondre())
                ' The refusal leaves the lot at 0 and the unit that is not on loan at state 0.
                Assert.Equal("0|0", Pilote.Valeur("select r.etat||'|'||u.etat_u from reparations r, uniques u where r.id_repa='R30-1' and u.num_serie='NSR30-1'"))
                ' rouvrir le lot, retirer l'unité prêtée, envoyer
                Assert.True(p.Fermee("FrmContenuVerif"))
                Assert.True(Choisir(p, r, "C1FGRepa", 0, "R30-1") > 0)
                p.Cliquer(r, "_TlbCdes_Button3")
                p.Cliquer(p.Fenetre("FrmEnteteRepa"), "CmdVA0")
                c = p.Fenetre("FrmContenuVerif")
                Choisir(p, c, "C1FGLignes", 4, "NSR30-2")
                p.Cliquer(c, "__TlbFonctions_0_Button3")
                p.Repondre("BtnOui")
                p.Cliquer(c, "_TlbLignes_Button3")
                p.Repondre("BtnOui")
                ' The first question is answered Yes to send and the second No.
                p.Repondre("BtnNon")
                ' Traced: the lot is sent (1) as a verification lot (type 1). NSR30-1 moves to
                ' unit state 3, not the 2 seen for a repair lot in J29, stock drops from 2 to 1
                ' (lending NSR30-2 did not touch stock), and one type-12 movement is recorded.
                Assert.Equal("1|1|3|1|1", Pilote.Valeur("select r.etat||'|'||r.type_rep||'|'||u.etat_u||'|'||s.qte_stockee||'|'||(select count(*) from mvts_pieces m where m.idrepa='R30-1' and m.type_mvt=12) from reparations r, uniques u, stock s where r.id_repa='R30-1' and u.num_serie='NSR30-1' and s.id_piece='PR30'"))
            End Using
        Finally
            Pilote.Executer("update configuration set gestion_verif=0")
        End Try
    End Sub

    <Fact>
    Public Sub J31_RetourDeVerification_EtatEmplacementProchaineDate_ClotureReouverture()
        Semer("R31", 2, 0, 0)
        ' The seed reproduces the state after a verification send: both units in state 3, counted
        ' as in repair, none available, no stock rows left.
        Pilote.Executer("update uniques set etat_u=3 where id_piece='PR31'")
        Pilote.Executer("update pieces set qt_repa=2, qt_dispo=0 where id_piece='PR31'")
        Pilote.Executer("delete from stock where id_piece='PR31'")
        Lot("R31-1", "R31", 1, 1, "NSR31-1", "NSR31-2")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            p.Cliquer(f, "CmdAcqui0")
            Dim r = p.Fenetre("FrmReparations")
            ' pas de clôture tant que des unités sont dehors
            Assert.True(Choisir(p, r, "C1FGRepa", 0, "R31-1") > 0)
            p.Cliquer(r, "_TlbCdes_Button9")
            p.Repondre("BtnOui")
            ' Closing is refused with message 178 while the lot's units have not come back.
            Assert.Contains(SyPret.LireChaine(178), p.Repondre())
            ' réception : la 1re hors service vers A2, la 2e à sa place
            Assert.True(Choisir(p, r, "C1FGRepa", 0, "R31-1") > 0)
            p.Cliquer(r, "_TlbCdes_Button7")
            Dim t = p.Fenetre("FrmRetourRepa")
            Choisir(p, t, "C1FGLignes", 4, "NSR31-1")
            p.Cliquer(t, "_TlbFonctions_Button1")
            Dim l = p.Fenetre("FrmLivrLigneRepa")
            ' NSR31-1 comes back out of service (HS). RdbPiece1 and CmdMag let the test pick a
            ' destination other than its former place.
            p.Sur(l, Sub() CType(Pilote.Ctl(l, "CboEtatApres"), ComboBox).SelectedItem = "HS")
            Cocher(p, l, "RdbPiece1")
            p.Cliquer(l, "CmdMag")
            Dim a = p.Fenetre("FrmDArboElem")
            ' The tree node is found by its key, searching all levels; Find(...)(0) throws if no
            ' node has that key.
            p.Sur(a, Sub() CType(Pilote.Ctl(a, "TRVDArbo"), TreeView).SelectedNode = CType(Pilote.Ctl(a, "TRVDArbo"), TreeView).Nodes.Find("K1MR31A2", True)(0))
            p.Cliquer(a, "CmdVA0")
            Assert.True(p.Fermee("FrmDArboElem"))
            p.Cliquer(l, "CmdVA0")
            Assert.True(p.Fermee("FrmLivrLigneRepa"))
            Choisir(p, t, "C1FGLignes", 4, "NSR31-2")
            p.Cliquer(t, "_TlbFonctions_Button1")
            ' NSR31-2 is received with the form's defaults, which send it back to its place at A1.
            p.Cliquer(p.Fenetre("FrmLivrLigneRepa"), "CmdVA0")
            Assert.True(p.Fermee("FrmLivrLigneRepa"))
            p.Cliquer(t, "_TlbLignes_Button3")
            Assert.True(p.Fermee("FrmRetourRepa"))
            ' Traced: the lot becomes 2 and NSR31-1's line is 2 with HS. The unit is state 0, HS,
            ' not usable, now at MR31/A2, and next due six months from today (frequency 6). Both
            ' due dates were today, so "six months after today" and "six months after the old due
            ' date" give the same date here. Stock rows are recreated as 1 at A1 and 1 at A2, and
            ' two type-13 movements are recorded.
            Assert.Equal("2|2:HS|0:HS:0:MR31/A2:" & Today.AddMonths(6).ToString("yyyy-MM-dd") & "|1:MR31/A1,1:MR31/A2|2",
                         Pilote.Valeur("select (select etat from reparations where id_repa='R31-1')||'|'||l.etat||':'||l.id_etatap||'|'||u.etat_u||':'||u.id_etat||':'||u.etatutil||':'||u.id_mag||'/'||u.id_adr||':'||to_char(u.dprochverif,'YYYY-MM-DD')||'|'||(select string_agg(qte_stockee||':'||id_mag||'/'||id_adr, ',' order by id_adr) from stock where id_piece='PR31')||'|'||(select count(*) from mvts_pieces where idrepa='R31-1' and type_mvt=13) from lignes_repa l, uniques u where l.id_repa='R31-1' and l.numserie='NSR31-1' and u.num_serie='NSR31-1'"))
            ' clôturer, puis rouvrir depuis la liste des lots clôturés
            Assert.True(Choisir(p, r, "C1FGRepa", 0, "R31-1") > 0)
            p.Cliquer(r, "_TlbCdes_Button9")
            p.Repondre("BtnOui")
            ' Once closed (etat 3), the lot drops out of the list under its current filter.
            Assert.True(p.Attendre(r, Function() Choisir(p, r, "C1FGRepa", 0, "R31-1") < 0))
            Assert.Equal(3, Pilote.Valeur("select etat from reparations where id_repa='R31-1'"))
            ' Ticking ChkEtat3 lists closed lots again, and the same button then reopens the
            ' selected lot, back to etat 2.
            Cocher(p, r, "ChkEtat3")
            Assert.True(Choisir(p, r, "C1FGRepa", 0, "R31-1") > 0)
            p.Cliquer(r, "_TlbCdes_Button9")
            p.Repondre("BtnOui")
            Assert.True(p.Attendre(r, Function() Pilote.Valeur("select etat from reparations where id_repa='R31-1'").Equals(2)))
            ' aucun état coché (tous listés) : clôturer puis rouvrir garde la ligne, renommée
            For Each k In {"ChkEtat0", "ChkEtat1", "ChkEtat2", "ChkEtat3"}
                ' Each click flips one box, so the result depends on each box's tick before the
                ' loop.
                Cocher(p, r, k)
            Next
            ' The lot starts at etat 2, so the first pass closes it and the second reopens it.
            ' Each pass waits for column 5 of its row to show the string for the new state, and
            ' the row must still be listed.
            For Each etat In {454, 133}
                Assert.True(Choisir(p, r, "C1FGRepa", 0, "R31-1") > 0)
                p.Cliquer(r, "_TlbCdes_Button9")
                p.Repondre("BtnOui")
                Assert.True(p.Attendre(r, Function()
                                              Dim i = Choisir(p, r, "C1FGRepa", 0, "R31-1")
                                              Return i > 0 AndAlso CObj(Pilote.Ctl(r, "C1FGRepa")).Item(i, 5) = SyPret.LireChaine(etat)
                                          End Function))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub J32_PlanningDesVerifications_FiltresModificationRelanceImpression()
        ' Due dates are 10 days overdue, 100 days ahead and 5 days ahead; NSR32-3, due in 5, is
        ' then lent.
        Semer("R32", 3, -10, 100, 5)
        Preter("R32", "NSR32-3")
        Pilote.Executer("update configuration set gestion_verif=1")
        Dim p As Pilote = Nothing
        Try
            Dim f = Pilote.SyPretConnecte(p)
            Using p
                p.Cliquer(f, "CmdAcqui0")
                p.Cliquer(p.Fenetre("FrmReparations"), "_TlbCdes_Button11")
                Dim pl = p.Fenetre("FrmPlanningVerif")
                ' filtres : le prestataire, puis les vérifications dues sous 30 jours
                p.Saisir(pl, "C1Cbo_Prestataire", "TR32")
                p.Saisir(pl, "TxtDate", Jour(30))
                ' With the supplier filter alone the grid has 4 rows: the header plus all three
                ' units.
                Assert.True(p.Attendre(pl, Function() CObj(Pilote.Ctl(pl, "C1FGPieces")).Rows.Count = 4))
                Cocher(p, pl, "ChkDate")
                ' Ticking ChkDate keeps only units due by day 30, giving the header plus NSR32-1
                ' and NSR32-3. NSR32-2, due in 100 days, is gone.
                Assert.Equal(3, p.Lire(pl, Function() CObj(Pilote.Ctl(pl, "C1FGPieces")).Rows.Count))
                Assert.True(Choisir(p, pl, "C1FGPieces", 2, "NSR32-2") < 0)
                ' modifier une unité
                Assert.True(Choisir(p, pl, "C1FGPieces", 2, "NSR32-1") > 0)
                p.Cliquer(pl, "_TlbFonctions_Button1")
                Dim ed = p.Fenetre("FrmEditionLigne")
                p.Saisir(ed, "TxtPU9", "Contrôle visuel fait")
                p.Cliquer(ed, "CmdVA0")
                Assert.True(p.Fermee("FrmEditionLigne"))
                ' The planning must be usable again once the edit form has closed.
                Assert.True(p.Lire(pl, Function() pl.Enabled))
                ' The edit changed only the remark; frequency, supplier and active checking are
                ' unchanged.
                Assert.Equal("Contrôle visuel fait|FR32|TR32|1", Pilote.Valeur("select remunique||'|'||id_freq||'|'||id_tiers||'|'||verifactive from uniques where num_serie='NSR32-1'"))
                ' relancer l'emprunteur de l'unité prêtée
                Assert.True(Choisir(p, pl, "C1FGPieces", 2, "NSR32-3") > 0)
                p.Cliquer(pl, "_TlbPieces_Button1")
                Dim rl = p.Fenetre("FrmRelance")
                ' The reminder opens on the loan that holds NSR32-3, the PR number created by
                ' Preter.
                Assert.Equal("PRR32", p.Lire(rl, Function() Pilote.Ctl(rl, "TxtPret0").Text))
                p.Cliquer(rl, "_TlbCdes_Button7")
                Assert.True(p.Fermee("FrmRelance"))
                ' imprimer le planning filtré
                p.Cliquer(pl, "_TlbPieces_Button3")
                Assert.True(p.Attendre(pl, Function() p.DerniereImpression() IsNot Nothing))
                Dim imp = p.DerniereImpression()
                Assert.Equal("9", imp(0))
                ' The printed planning includes the lent unit, and its selection text carries both
                ' the supplier filter and a condition on dprochverif from the date filter.
                Assert.Contains("NSR32-3", imp(2))
                Assert.Contains("{uniques.id_tiers} = ""TR32""", imp(3))
                Assert.Contains("dprochverif", imp(3))
                p.Cliquer(pl, "_TlbPieces_Button5")
                Assert.True(p.Fermee("FrmPlanningVerif"))
            End Using
        Finally
            Pilote.Executer("update configuration set gestion_verif=0")
        End Try
    End Sub
End Class
