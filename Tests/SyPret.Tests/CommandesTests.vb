Imports System.Reflection
Imports C1.Win.C1FlexGrid

''' <summary>J25 à J28 : commandes fournisseurs (FrmCommandes et ses fenêtres).</summary>
Public Class CommandesTests

    ''' <summary>
    ''' Propres à un test : un fournisseur F+id, sa devise D+id, un magasin M+id (adresses A1, A2),
    ''' une pièce P+id et une pièce suivie par numéro de série U+id, rangées par défaut en M+id/A1.
    ''' </summary>
    Private Shared Sub Preparer(id As String)
        ' Each test first gets a fresh base from Pilote.BaseNeuve, then adds its own rows named
        ' after id. The currency rate of 2 is what J25 later expects to find copied into a new
        ' order.
        Pilote.BaseNeuve()
        Pilote.Executer("insert into devises values(@p0, 2)", "D" & id)
        ' The supplier is flagged as a supplier only (fourni 1, presta 0, transport 0). Its e-mail
        ' is built from the lower-cased id, e.g. "C25" gives "fc25@localhost".
        Pilote.Executer("insert into tiers(id_tiers, id_devise, nom_tiers, email, delai, fourni, presta, transport) values(@p0, @p1, @p2, @p3, 0, 1, 0, 0)", "F" & id, "D" & id, "Fournisseur " & id, "f" & id.ToLower() & "@localhost")
        Pilote.Executer("insert into magasins values(@p0, null, @p0)", "M" & id)
        Pilote.Executer("insert into ad_stockage values(@p0, 'A1', 'A1'), (@p0, 'A2', 'A2')", "M" & id)
        ' With u = 0 the piece is P+id with unicite 0; with u = 1 it is U+id with unicite 1. Both
        ' cost 10, start with every quantity at zero and default to M+id/A1.
        For Each u In {0, 1}
            Pilote.Executer("insert into pieces(id_piece, des_piece, prix, qte_stock, qt_cde, qt_pcde, qt_dispo, qt_pret, qt_repa, unicite, defmag, defadr) values(@p0, @p0, 10, 0, 0, 0, 0, 0, 0, @p1, @p2, 'A1')", If(u = 0, "P", "U") & id, u, "M" & id)
        Next
    End Sub

    ''' <summary>Une commande du jour (à l'état donné) au fournisseur F+id, au taux 1.</summary>
    Private Shared Sub Commande(num As String, id As String, etat As Integer)
        ' The order gets today's dates and v_change 1, not its currency's rate of 2. Its mt_cde
        ' stays 0, because no total is computed from lines inserted afterwards.
        Pilote.Executer("insert into commandes(n_cde, id_devise, id_tiers, dcde, dlivrdem, emetteur, priorite, etat_cde, mt_cde, remise, mtav_ded, frais_cde, v_tva, v_change) values(@p0, @p1, @p2, current_date, current_date, 'SYP', 0, @p3, 0, 0, 0, 0, 0, 1)", num, "D" & id, "F" & id, etat)
    End Sub

    ''' <summary>Une ligne de pièce (ou de texte sans pièce) de la commande ; la pièce compte la quantité en commande.</summary>
    Private Shared Sub Ligne(num As String, n As Integer, piece As String, qte As Double, prix As Double)
        ' type_ligne is 1 for a text line (piece Nothing, stored as DBNull) and 0 otherwise.
        ' qt_alivrer starts equal to the quantity and qt_livr at 0. mt_prev is quantity times
        ' price, e.g. 5 × 10 = 50.
        Pilote.Executer("insert into lignes(n_cde, id_ligne, id_piece, dlprev, type_ligne, vol_cde, prix, v_remise, v_tva, qt_livr, qt_alivrer, vconv_u, qtefact, lib_mo, mt_prev, mt_actu, mt_fact) values(@p0, @p1, @p2, current_date, @p3, @p4, @p5, 0, 0, 0, @p4, 1, 0, 'Texte', @p4 * @p5, 0, 0)",
                        num, n, If(piece, CObj(DBNull.Value)), If(piece Is Nothing, 1, 0), qte, prix)
        ' Only piece lines raise the piece's qt_cde; the order's mt_cde is left untouched.
        If piece IsNot Nothing Then Pilote.Executer("update pieces set qt_cde = qt_cde + @p0 where id_piece = @p1", qte, piece)
    End Sub

    ''' <summary>Ouvre FrmCommandes depuis FrmPrincipale.</summary>
    Private Shared Function Commandes(p As Pilote, f As Form) As Form
        ' Une fenêtre des commandes laissée cachée (et peut-être désactivée par une fenêtre modale
        ' cachée) par un test précédent serait seulement ramenée devant : elle est fermée d'abord.
        For Each w In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Name = "FrmCommandes").ToList()
            ' Invoke runs the close on the form's own thread. The ToList snapshot is needed
            ' because closing a form changes Application.OpenForms while it is being enumerated.
            w.Invoke(New Action(Sub()
                                    w.Enabled = True
                                    w.Close()
                                End Sub))
        Next
        p.Cliquer(f, "CmdPiec2")
        Return p.Fenetre("FrmCommandes")
    End Function

    ''' <summary>
    ''' DirectCast throws InvalidCastException if the named control is not a C1FlexGrid.
    ''' </summary>
    Private Shared Function Grille(f As Form, nom As String) As C1FlexGrid
        Return DirectCast(Pilote.Ctl(f, nom), C1FlexGrid)
    End Function

    ''' <summary>Sélectionne la ligne de la grille dont la colonne donnée montre le texte.</summary>
    Private Shared Sub Choisir(p As Pilote, f As Form, grille As String, col As Integer, texte As String)
        ' FindRow searches from row 1, skipping the header, in column col, without case
        ' sensitivity. When nothing matches it returns -1, so the g.Row > 0 check fails with a
        ' message naming the text and the grid.
        Dim g = CommandesTests.Grille(f, grille)
        p.Sur(f, Sub() g.Row = g.FindRow(texte, 1, col, False))
        Assert.True(p.Lire(f, Function() g.Row > 0), texte & " absent de " & grille)
    End Sub

    ''' <summary>Attend la fermeture de la fenêtre ; sinon échoue en nommant les fenêtres ouvertes et leurs messages.</summary>
    Private Shared Sub Fermee(p As Pilote, nom As String)
        ' Only when p.Fermee reports the window still open is a diagnostic built. It holds each
        ' visible form's name and its label texts joined by "|", e.g. "FrmX msg1|msg2 ; FrmY ...".
        If p.Fermee(nom) Then Return
        Dim l As New List(Of String)
        For Each f As Form In Application.OpenForms
            If f.Visible Then l.Add(f.Name & " " & String.Join("|", f.Controls.OfType(Of Label)().Select(Function(x) x.Text)))
        Next
        Throw New Exception(nom & " reste ouverte ; " & String.Join(" ; ", l))
    End Sub

    ''' <summary>Clique une case à cocher comme l'utilisateur : elle change d'état et lève Click.</summary>
    Private Shared Sub Cocher(p As Pilote, f As Form, nom As String)
        ' Each call flips the box once, so the state after a series of calls depends on the state
        ' the box started in.
        p.Sur(f, Sub() Pilote.Evenement(Pilote.Ctl(f, nom), "OnClick", EventArgs.Empty))
    End Sub

    ''' <summary>Un montant tel que le programme l'affiche (deux décimales).</summary>
    Private Shared Function N2(v As Double) As String
        ' "N2" uses the current culture's separators, so expected strings built here match the
        ' grid and text boxes whatever the test machine's culture.
        Return v.ToString("N2")
    End Function

    ''' <summary>
    ''' CDbl turns the count, numeric or integer that Pilote.Valeur returns into a Double.
    ''' Assertions often put extra conditions in the where clause, so a single number checks several
    ''' columns at once.
    ''' </summary>
    Private Shared Function Nombre(sql As String, ParamArray valeurs() As Object) As Double
        Return CDbl(Pilote.Valeur(sql, valeurs))
    End Function

    ''' <summary>Ajoute par FrmContenuCde (liste de toutes les pièces) une ligne de la pièce donnée, de la quantité donnée.</summary>
    Private Shared Sub LignePiece(p As Pilote, c As Form, piece As String, qte As String)
        ' Column 0 of C1FGPGene holds the piece id. TxtPieces2 takes the quantity, and CmdVA0 must
        ' close FrmLigneCde before the next step.
        p.Cliquer(c, "RdbFiltre0")
        Choisir(p, c, "C1FGPGene", 0, piece)
        p.Cliquer(c, "__TlbFonctions_1_Button1")
        Dim l = p.Fenetre("FrmLigneCde")
        p.Saisir(l, "TxtPieces2", qte)
        p.Cliquer(l, "CmdVA0")
        Fermee(p, "FrmLigneCde")
    End Sub

    ''' <summary>Ouvre FrmLivraisons pour la commande donnée.</summary>
    Private Shared Function Livraisons(p As Pilote, m As Form, num As String) As Form
        ' Column 1 of C1FGCdes holds the order number.
        Choisir(p, m, "C1FGCdes", 1, num)
        p.Cliquer(m, "_TlbCdes_Button9")
        Return p.Fenetre("FrmLivraisons")
    End Function

    <Fact>
    Public Sub J25_Commande_CreerModifierDupliquerSupprimer()
        Preparer("C25")
        ' Dernier numéro en usage : le numéro proposé le suit.
        Pilote.Executer("insert into commandes(n_cde, id_tiers, dcde, etat_cde, mt_cde) values('C25-0099', 'FC25', '2099-12-31', 5, 0)")
        Dim p As Pilote = Nothing
        ' SyPretConnecte fills p through its ByRef argument and returns the main form; Using then
        ' disposes p even when an assertion fails.
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Commandes(p, f)
            p.Cliquer(m, "_TlbCdes_Button1")
            Dim e = p.Fenetre("FrmEnteteCde")
            ' The proposed number follows the highest one in use: C25-0099 gives C25-0100.
            Assert.Equal("C25-0100", p.Lire(e, Function() Pilote.Ctl(e, "TxtCde0").Text))
            ' Quitter le fournisseur choisi charge sa devise (DC25, taux 2).
            p.Saisir(e, "C1Cbo_Tiers", "FC25")
            p.Saisir(e, "TxtCde8", "J25")
            p.Cliquer(e, "CmdVA0")
            Dim c = p.Fenetre("FrmContenuCde")
            ' The 4 pieces at the piece price of 10 give 40. The text line below adds 50, so
            ' mt_cde must reach 40 + 50 = 90.
            LignePiece(p, c, "PC25", "4")
            ' This button adds a line without a piece: TxtPieces12 takes its text and TxtPieces14
            ' the amount of 50.
            p.Cliquer(c, "__TlbFonctions_0_Button1")
            Dim l = p.Fenetre("FrmLigneCde")
            p.Saisir(l, "TxtPieces12", "Transport")
            p.Saisir(l, "TxtPieces14", "50")
            p.Cliquer(l, "CmdVA0")
            Fermee(p, "FrmLigneCde")
            p.Cliquer(c, "_TlbLignes_Button3")
            ' The question raised when the content window closes is answered BtnNon.
            p.Repondre("BtnNon")
            Fermee(p, "FrmContenuCde")
            ' The order carries the supplier's currency DC25 and its rate at creation, 2, and is
            ' in state 1.
            Assert.Equal("DC25", Pilote.Valeur("select id_devise from commandes where n_cde='C25-0100' and id_tiers='FC25' and etat_cde=1 and v_change=2"))
            Assert.Equal(90.0, Nombre("select mt_cde from commandes where n_cde='C25-0100'"))
            Assert.Equal(4.0, Nombre("select qt_cde from pieces where id_piece='PC25'"))
            ' Le taux de la devise change ensuite : la commande garde le sien.
            Pilote.Executer("update devises set v_change=3 where id_devise='DC25'")

            ' Modifier : la commande redevient une demande, payée 40, la ligne passe à 6.
            Choisir(p, m, "C1FGCdes", 1, "C25-0100")
            ' _TlbCdes_Button3 edits the selected order: the header first, then its lines.
            p.Cliquer(m, "_TlbCdes_Button3")
            e = p.Fenetre("FrmEnteteCde")
            p.Cliquer(e, "RdbEtat0")
            p.Saisir(e, "TxtCde5", "40")
            p.Cliquer(e, "CmdVA0")
            c = p.Fenetre("FrmContenuCde")
            ' Column 3 of C1FGCde holds the line's piece id.
            Choisir(p, c, "C1FGCde", 3, "PC25")
            p.Cliquer(c, "__TlbFonctions_0_Button3")
            l = p.Fenetre("FrmLigneCde")
            p.Saisir(l, "TxtPieces2", "6")
            p.Cliquer(l, "CmdVA0")
            Fermee(p, "FrmLigneCde")
            p.Cliquer(c, "_TlbLignes_Button3")
            Fermee(p, "FrmContenuCde")
            ' As a demand, the piece no longer counts in qt_cde (4 becomes 0); the line's new 6 is
            ' counted in qt_pcde instead.
            Assert.Equal(0.0, Nombre("select qt_cde from pieces where id_piece='PC25'"))
            Assert.Equal(6.0, Nombre("select qt_pcde from pieces where id_piece='PC25'"))
            ' mt_paye 40 is in the where clause, so this checks both the payment and the rate kept
            ' at 2, not the devise's new 3.
            Assert.Equal(2.0, Nombre("select v_change from commandes where n_cde='C25-0100' and mt_paye=40"))

            ' Dupliquer en commande : nouveau numéro, mêmes lignes, rien de payé.
            Choisir(p, m, "C1FGCdes", 1, "C25-0100")
            ' _TlbCdes_Button5 duplicates the selected order into a new header with its own
            ' number.
            p.Cliquer(m, "_TlbCdes_Button5")
            e = p.Fenetre("FrmEnteteCde")
            Dim copie = p.Lire(e, Function() Pilote.Ctl(e, "TxtCde0").Text)
            Assert.NotEqual("C25-0100", copie)
            p.Cliquer(e, "RdbEtat1")
            p.Cliquer(e, "CmdVA0")
            c = p.Fenetre("FrmContenuCde")
            p.Cliquer(c, "_TlbLignes_Button3")
            p.Repondre("BtnNon")
            Fermee(p, "FrmContenuCde")
            ' Both lines, the piece line and the text line, are copied to the new number.
            Assert.Equal(2.0, Nombre("select count(*) from lignes where n_cde=@p0", copie))
            Assert.Equal(DBNull.Value, Pilote.Valeur("select mt_paye from commandes where n_cde=@p0", copie))
            ' The copy is an order (RdbEtat1), so its 6 units count in qt_cde while the original
            ' demand still holds 6 in qt_pcde.
            Assert.Equal(6.0, Nombre("select qt_cde from pieces where id_piece='PC25'"))

            ' Supprimer la demande, après confirmation.
            Choisir(p, m, "C1FGCdes", 1, "C25-0100")
            p.Cliquer(m, "_TlbCdes_Button7")
            p.Repondre("BtnOui")
            ' Deletion happens after the BtnOui answer, so the test polls until the lines are gone
            ' before checking the rest.
            Assert.True(p.Attendre(m, Function() CInt(Pilote.Valeur("select count(*) from lignes where n_cde='C25-0100'")) = 0))
            ' count(*) comes back as a 64-bit value, hence the Long literal 0L.
            Assert.Equal(0L, Pilote.Valeur("select count(*) from commandes where n_cde='C25-0100'"))
            ' Deleting the demand releases its 6 units from qt_pcde back to 0.
            Assert.Equal(0.0, Nombre("select qt_pcde from pieces where id_piece='PC25'"))
        End Using
    End Sub

    <Fact>
    Public Sub J26_ReceptionDeToutesLesLignes_AvecNumerosDeSerie()
        Preparer("C26")
        Commande("CDE26A", "C26", 1)
        ' Order CDE26A: 5 × PC26 at 10 and 2 × UC26 at 20, nothing received yet.
        Ligne("CDE26A", 1, "PC26", 5, 10)
        Ligne("CDE26A", 2, "UC26", 2, 20)
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim l = Livraisons(p, Commandes(p, f), "CDE26A")
            ' _TlbFonctions_Button1 receives every line after a confirmation answered BtnOui.
            p.Cliquer(l, "_TlbFonctions_Button1")
            p.Repondre("BtnOui")
            ' La pièce suivie : un numéro de série par unité reçue, puis quitter.
            Dim u = p.Fenetre("FrmGestionUniques")
            For Each ns In {"NS26-1", "NS26-2"}
                p.Cliquer(u, "_TlbFonctions_Button1")
                Dim e = p.Fenetre("FrmEditionLigne")
                p.Saisir(e, "TxtPU0", ns)
                p.Cliquer(e, "CmdVA0")
                Fermee(p, "FrmEditionLigne")
            Next
            ' This button leaves the serial-number window; the reception then completes and
            ' ChkLivr gets checked.
            p.Cliquer(u, "_TlbPieces_Button3")
            Fermee(p, "FrmGestionUniques")
            Assert.True(p.Attendre(l, Function() DirectCast(Pilote.Ctl(l, "ChkLivr"), CheckBox).Checked))
            p.Cliquer(l, "_TlbLignes_Button3")
            Fermee(p, "FrmLivraisons")
            ' With every line received, the order moves to state 4.
            Assert.Equal(4.0, Nombre("select etat_cde from commandes where n_cde='CDE26A'"))
            ' Both lines are fully received (qt_alivrer 0) and their qt_livr sum is 5 + 2 = 7.
            Assert.Equal(7.0, Nombre("select sum(qt_livr) from lignes where n_cde='CDE26A' and qt_alivrer=0"))
            ' With no location chosen, units go to the piece's default location MC26/A1.
            Assert.Equal(5.0, Nombre("select qte_stockee from stock where id_piece='PC26' and id_mag='MC26' and id_adr='A1'"))
            Assert.Equal(2.0, Nombre("select qte_stockee from stock where id_piece='UC26' and id_mag='MC26' and id_adr='A1'"))
            Assert.Equal(0.0, Nombre("select sum(qt_cde) from pieces where id_piece in ('PC26','UC26')"))
            ' Only the total is checked: for example 5 + 5 + 2 + 2 = 14, halved to 7.
            Assert.Equal(7.0, Nombre("select sum(qte_stock + qt_dispo) / 2 from pieces where id_piece in ('PC26','UC26')"))
            ' One type 1 movement is recorded per received line, so 2.
            Assert.Equal(2.0, Nombre("select count(*) from mvts_pieces where numcde='CDE26A' and type_mvt=1"))
            ' One uniques row is stored per serial number entered.
            Assert.Equal(2.0, Nombre("select count(*) from uniques where id_piece='UC26' and id_mag='MC26' and id_adr='A1'"))
        End Using
    End Sub

    <Fact>
    Public Sub J26_UneLigneVersUnEmplacementChoisi_PuisModifieeEnCoursDeLivraison()
        Preparer("A26")
        Commande("CDE26V", "A26", 1)
        Ligne("CDE26V", 1, "PA26", 10, 10)
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim l = Livraisons(p, Commandes(p, f), "CDE26V")
            ' Recevoir 3 en MA26/A2, choisi dans l'arbre des magasins.
            p.Sur(l, Sub() Grille(l, "C1FGLignes").Row = 1)
            p.Cliquer(l, "_TlbFonctions_Button3")
            Dim r = p.Fenetre("FrmLigneLivr")
            ' RdbPiece1 enables choosing a location; CmdMag opens the store tree.
            p.Cliquer(r, "RdbPiece1")
            p.Cliquer(r, "CmdMag")
            Dim a = p.Fenetre("FrmDArboElem")
            Dim arbre = DirectCast(Pilote.Ctl(a, "TRVDArbo"), TreeView)
            ' Sous BeginUpdate, Mono ouvre le magasin sans défilement X11 (qu'un autre fil d'interface
            ' du même processus de test peut bloquer).
            p.Sur(a, Sub()
                         arbre.BeginUpdate()
                         ' Find searches all descendants for the node keyed K1MA26A2; indexing (0)
                         ' throws if no node has that key.
                         arbre.SelectedNode = arbre.Nodes.Find("K1MA26A2", True)(0)
                         arbre.EndUpdate()
                     End Sub)
            p.Cliquer(a, "CmdVA0")
            Fermee(p, "FrmDArboElem")
            ' TxtPieces6 takes the received quantity, 3 of the 10 ordered.
            p.Saisir(r, "TxtPieces6", "3")
            p.Cliquer(r, "CmdVA0")
            Fermee(p, "FrmLigneLivr")
            Assert.Equal(3.0, Nombre("select qte_stockee from stock where id_piece='PA26' and id_mag='MA26' and id_adr='A2'"))
            ' Nothing went to the default A1, and the movement records the chosen address A2.
            Assert.Equal(0L, Pilote.Valeur("select count(*) from stock where id_piece='PA26' and id_adr='A1'"))
            Assert.Equal("A2", Pilote.Valeur("select idadr from mvts_pieces where numcde='CDE26V' and type_mvt=1"))

            ' Changer la ligne : 8 à 12.6 au lieu de 10 à 10 ; les 3 reçues sont repassées au nouveau prix.
            ' Le prix est écrit en Single (12.6000003814697) : la somme des lignes lue à la fermeture
            ' a plus de chiffres qu'un Decimal n'en tient.
            p.Sur(l, Sub() Grille(l, "C1FGLignes").Row = 1)
            p.Cliquer(l, "_TlbFonctions_Button3")
            r = p.Fenetre("FrmLigneLivr")
            ' CmdModif changes the order line itself from inside the reception window.
            p.Cliquer(r, "CmdModif")
            Dim m = p.Fenetre("FrmModifLigneCde")
            p.Saisir(m, "TxtPieces0", "8")
            p.Saisir(m, "TxtPieces1", "12.6")
            p.Cliquer(m, "CmdVA0")
            Fermee(p, "FrmModifLigneCde")
            ' CmdVA1 closes the reception window without receiving anything more.
            p.Cliquer(r, "CmdVA1")
            Fermee(p, "FrmLigneLivr")
            p.Cliquer(l, "_TlbLignes_Button3")
            Fermee(p, "FrmLivraisons")
            ' 8 ordered − 3 received = 5 still due.
            Assert.Equal(5.0, Nombre("select qt_alivrer from lignes where n_cde='CDE26V' and vol_cde=8 and round(prix, 2)=12.6 and qt_livr=3"))
            ' The piece's qt_cde is the 5 still due, its stock stays 3 and its price becomes 12.6.
            Assert.Equal(5.0, Nombre("select qt_cde from pieces where id_piece='PA26' and qte_stock=3 and round(prix, 2)=12.6"))
            ' The 3 units received at the old price of 10 are reversed by a type 4 movement of −3.
            Assert.Equal(-3.0, Nombre("select qte from mvts_pieces where numcde='CDE26V' and type_mvt=4 and prix=10"))
            ' There are now two type 1 movements: the first reception and the new one at 12.6.
            Assert.Equal(2.0, Nombre("select count(*) from mvts_pieces where numcde='CDE26V' and type_mvt=1"))
            ' 8 × 12.6 = 100.8. The Single price makes the stored total slightly off, hence the
            ' round; the order stays in state 3.
            Assert.Equal(100.8, Nombre("select round(mt_cde, 2) from commandes where n_cde='CDE26V' and etat_cde=3"))
        End Using
    End Sub

    <Fact>
    Public Sub J27_CloturerReactiverEtImprimer()
        Preparer("C27")
        Pilote.Executer("insert into contacts(id_tiers, nom_ct, email) values('FC27', 'DUPONT', 'dupont27@localhost')")
        ' 10 ordered, 4 received, 6 still due. qt_cde is reset to 6 because Ligne added the full
        ' 10.
        Commande("CDE27A", "C27", 3)
        Ligne("CDE27A", 1, "PC27", 10, 10)
        Pilote.Executer("update lignes set qt_livr=4, qt_alivrer=6 where n_cde='CDE27A'")
        Pilote.Executer("update pieces set qt_cde=6 where id_piece='PC27'")
        ' nomdestitiers names the contact DUPONT, whose e-mail the print step later uses as
        ' recipient.
        Pilote.Executer("update commandes set nomdestitiers='DUPONT' where n_cde='CDE27A'")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Commandes(p, f)
            Choisir(p, m, "C1FGCdes", 1, "CDE27A")
            ' _TlbCdes_Button11 switches between closing and reactivating the selected order.
            p.Cliquer(m, "_TlbCdes_Button11")
            p.Repondre("BtnOui")
            Assert.True(p.Attendre(m, Function() CInt(Pilote.Valeur("select etat_cde from commandes where n_cde='CDE27A'")) = 5))
            ' Closing cancels what is still due: the piece's qt_cde and the line's qt_alivrer both
            ' drop to 0.
            Assert.Equal(0.0, Nombre("select qt_cde from pieces where id_piece='PC27'"))
            Assert.Equal(0.0, Nombre("select qt_alivrer from lignes where n_cde='CDE27A'"))

            ' Les commandes clôturées affichées, la réactiver : le reste à livrer revient.
            Cocher(p, m, "ChkEtat5")
            Choisir(p, m, "C1FGCdes", 1, "CDE27A")
            p.Cliquer(m, "_TlbCdes_Button11")
            p.Repondre("BtnOui")
            ' Reactivation returns state 1, not the earlier 3, and restores the 6 still due.
            Assert.True(p.Attendre(m, Function() CInt(Pilote.Valeur("select etat_cde from commandes where n_cde='CDE27A'")) = 1))
            Assert.Equal(6.0, Nombre("select qt_cde from pieces where id_piece='PC27'"))
            Assert.Equal(6.0, Nombre("select qt_alivrer from lignes where n_cde='CDE27A'"))

            ' Aucun état coché, tous sont listés : clôturée puis réactivée, la commande reste
            ' dans la liste sous son nouvel état.
            For Each c In "012345"
                ' Clicking all six state boxes leaves none checked, which lists orders in every
                ' state.
                Cocher(p, m, "ChkEtat" & c)
            Next
            Dim g = Grille(m, "C1FGCdes")
            Choisir(p, m, "C1FGCdes", 1, "CDE27A")
            ' Each pass reselects the row, because the list is reloaded after every switch. Column
            ' 6 then shows string 454 after closing and 455 after reactivation.
            For Each etat In {5, 1}
                p.Cliquer(m, "_TlbCdes_Button11")
                p.Repondre("BtnOui")
                Assert.True(p.Attendre(m, Function() CInt(Pilote.Valeur("select etat_cde from commandes where n_cde='CDE27A'")) = etat))
                Choisir(p, m, "C1FGCdes", 1, "CDE27A")
                Assert.Equal(SyPret.LireChaine(If(etat = 5, 454, 455)), p.Lire(m, Function() CStr(g(g.Row, 6))))
            Next

            ' _TlbCdes_Button17 prints the selected order. The report arguments are read back
            ' through p.DerniereImpression once they appear.
            p.Cliquer(m, "_TlbCdes_Button17")
            Assert.True(p.Attendre(m, Function() p.DerniereImpression() IsNot Nothing))
            Dim i = p.DerniereImpression()
            ' The first three arguments are "11", string 464 and a selection formula on this
            ' order's number; the fourth starts with a date-range formula.
            Assert.Equal({"11", SyPret.LireChaine(464), "({commandes.n_cde}=""CDE27A"")"}, i.Take(3))
            Assert.StartsWith("({commandes.dcde} in date (", i(3))
            ' The mail subject is the order number, sent to the e-mail of the contact named in
            ' nomdestitiers.
            Assert.Equal("CDE27A", SyPret.ObjImpression.StructMessagerie.SujetMessage)
            Assert.Equal("dupont27@localhost", SyPret.ObjImpression.StructMessagerie.EnvoiaMessage)
        End Using
    End Sub

    <Fact>
    Public Sub J27_EtiquettesDeLaCommande()
        Preparer("E27")
        Commande("CDE27B", "E27", 1)
        Ligne("CDE27B", 1, "PE27", 3, 10)
        ' CMD27 is a one-row, one-column label model, so the window has a model to offer.
        Pilote.Executer("insert into mod_cb(id_modcb, rg_mod, codif, t_pap, o_pap, nblignes, nbcol, larg_etiq, ht_etiq, marge_sup, marge_gau, esp_hz, esp_vert, ht_barres, v_barres, v_cbarres, v_id, v_des, v_reffab, v_adr, v_chpl, v_ns, v_config) values('CMD27', 0, 0, 0, 0, 1, 1, 50, 20, 0, 0, 0, 0, 10, 1, 1, 1, 1, 0, 0, 0, 0, 0)")
        ' Les codes-barres en usage, lus à la connexion.
        Pilote.Executer("update configuration set util_cb=1")
        Dim p As Pilote = Nothing
        Dim f As Form
        ' util_cb is reset in Finally right after connecting. The session keeps the value it read,
        ' while later tests, and a failed connection, find 0 again.
        Try
            f = Pilote.SyPretConnecte(p)
        Finally
            Pilote.Executer("update configuration set util_cb=0")
        End Try
        Using p
            Dim m = Commandes(p, f)
            Choisir(p, m, "C1FGCdes", 1, "CDE27B")
            ' _TlbCdes_Button15 opens the barcode labels for the selected order.
            p.Cliquer(m, "_TlbCdes_Button15")
            Dim c = p.Fenetre("FrmCBarres")
            Dim g = Grille(c, "C1FGPieces")
            p.Activer(c)
            ' Two rows: the header and the single piece line.
            Assert.True(p.Attendre(c, Function() g.Rows.Count = 2))
            ' Column 0 holds the piece and column 3 the label count, the line quantity 3 shown as
            ' N2(3).
            Assert.Equal("PE27 " & N2(3), p.Lire(c, Function() g(1, 0) & " " & g.GetDataDisplay(1, 3)))
            p.Cliquer(c, "_TlbPieces_Button5")
            Fermee(p, "FrmCBarres")
        End Using
    End Sub

    <Fact>
    Public Sub J28_AnalyseParFournisseurEtParMois_EtSonGraphique()
        Preparer("C28")
        Preparer("D28")
        ' Each entry reads number|supplier|date|state|mt_cde|frais_cde|mtav_ded.
        For Each c In {"CDE28A|C28|1996-03-05|2|100|10|5", "CDE28B|C28|1996-04-10|5|50|0|0", "CDE28C|D28|1996-04-20|1|200|0|0", "CDE28D|D28|1996-04-21|0|999|0|0", "CDE28E|D28|1996-06-02|1|70|0|0", "CDE28F|C28|1996-06-01|1|30|0|0"}
            Dim v = c.Split("|"c)
            Commande(v(0), v(1), CInt(v(3)))
            ' dcde is cast from the text date; amounts are passed as Decimal.
            Pilote.Executer("update commandes set dcde=@p1::timestamp, mt_cde=@p2, frais_cde=@p3, mtav_ded=@p4 where n_cde=@p0", v(0), v(2), CDec(v(4)), CDec(v(5)), CDec(v(6)))
        Next
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Commandes(p, f)
            p.Cliquer(m, "_TlbCdes_Button13")
            Dim a = p.Fenetre("FrmAnalysesCdes")
            Dim g = Grille(a, "C1FGBilans")
            ' Du 1er mars au 31 mai 1996 (CDE28F, du 1er juin, n'en est pas) ; chaque date est prise en quittant son champ.
            p.Saisir(a, "TxtDate0", New Date(1996, 3, 1).ToShortDateString())
            p.Saisir(a, "TxtDate1", New Date(1996, 5, 31).ToShortDateString())
            ' Giving focus to the grid takes the second date field's value too.
            p.Sur(a, Sub() g.Focus())
            ' Rows from 1 upward, skipping the header, become "col0=col1/col2". They are sorted so
            ' the check does not depend on row order, then joined with ";".
            Dim Lignes = Function() p.Lire(a, Function() String.Join(";", Enumerable.Range(1, g.Rows.Count - 1).Select(Function(r) g(r, 0) & "=" & g.GetDataDisplay(r, 1) & "/" & g.GetDataDisplay(r, 2)).OrderBy(Function(x) x)))
            ' Within March to May, CDE28D (state 0) does not count. The figures fit mt_cde +
            ' frais_cde − mtav_ded as the second column: FC28 = CDE28A 100 + CDE28B 50 = 150, and
            ' 105 + 50 = 155 (100 + 10 − 5 = 105). FD28 = CDE28C 200/200.
            Assert.True(p.Attendre(a, Function() Lignes() = $"FC28={N2(150)}/{N2(155)};FD28={N2(200)}/{N2(200)}"), Lignes())
            ' The totals add up the suppliers: 150 + 200 = 350 and 155 + 200 = 355.
            Assert.Equal(N2(350) & " " & N2(355), p.Lire(a, Function() Pilote.Ctl(a, "TxtTotaux0").Text & " " & Pilote.Ctl(a, "TxtTotaux1").Text))

            ' RdbFiltre1 groups by month. March holds CDE28A 100/105; April holds CDE28B 50 +
            ' CDE28C 200 = 250/250.
            p.Cliquer(a, "RdbFiltre1")
            Assert.True(p.Attendre(a, Function() Lignes() = $"03/1996={N2(100)}/{N2(105)};04/1996={N2(250)}/{N2(250)}"), Lignes())

            ' Le graphique des deux colonnes de montants choisies.
            p.Sur(a, Sub()
                         ' Col 1 with ColSel 2 selects both amount columns, which become the
                         ' graph's series.
                         g.Col = 1
                         g.ColSel = 2
                     End Sub)
            p.Cliquer(a, "_TlbPannes_Button1")
            Dim w = p.Fenetre("FenetreGraphique")
            ' The nonpublic instance fields are read through reflection; GetField returns Nothing
            ' for an unknown name, which then fails with NullReferenceException.
            Dim graphe = w.GetType().GetField("G", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w)
            Dim valeurs = DirectCast(graphe.GetType().GetField("Valeurs", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(graphe), Single(,))
            Dim titres = DirectCast(graphe.GetType().GetField("Titres", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(graphe), String(,))
            ' NbCol and NbRow are read late-bound on an Object.
            Assert.Equal("2 2", graphe.NbCol & " " & graphe.NbRow)
            Assert.Equal({"03/1996", "04/1996"}, {titres(0, 1), titres(0, 2)})
            ' The first index is the amount column and the second the month: series 1 is (100,
            ' 250) and series 2 is (105, 250).
            Assert.Equal({100.0F, 250.0F, 105.0F, 250.0F}, {valeurs(1, 1), valeurs(1, 2), valeurs(2, 1), valeurs(2, 2)})
        End Using
    End Sub

    <Fact>
    Public Sub J25_Refus_SansFournisseur_EnSaisie_DejaLivree()
        Preparer("R25")
        ' CDE25S is in state 0. CDE25L is in state 3 with 2 of 5 received.
        Commande("CDE25S", "R25", 0)
        Commande("CDE25L", "R25", 3)
        Ligne("CDE25L", 1, "PR25", 5, 10)
        Pilote.Executer("update lignes set qt_livr=2, qt_alivrer=3 where n_cde='CDE25L'")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Commandes(p, f)
            ' Un en-tête sans fournisseur est refusé et reste ouvert.
            p.Cliquer(m, "_TlbCdes_Button1")
            Dim e = p.Fenetre("FrmEnteteCde")
            ' Validating the empty header raises message 26, and the window stays open.
            p.Cliquer(e, "CmdVA0")
            Assert.Contains(SyPret.LireChaine(26), p.Repondre())
            Assert.True(p.Lire(e, Function() e.Visible))
            ' CmdVA1 cancels the header.
            p.Cliquer(e, "CmdVA1")
            Fermee(p, "FrmEnteteCde")
            ' Une demande en saisie ne se livre ni ne se clôture.
            Choisir(p, m, "C1FGCdes", 1, "CDE25S")
            ' For this order, _TlbCdes_Button9 (deliveries) raises message 508 and
            ' _TlbCdes_Button11 (close) raises 493.
            p.Cliquer(m, "_TlbCdes_Button9")
            Assert.Contains(SyPret.LireChaine(508), p.Repondre())
            p.Cliquer(m, "_TlbCdes_Button11")
            Assert.Contains(SyPret.LireChaine(493), p.Repondre())
            ' Une commande déjà livrée ne se supprime pas.
            Choisir(p, m, "C1FGCdes", 1, "CDE25L")
            ' Deleting the partly received CDE25L raises message 460 and leaves its line in place.
            p.Cliquer(m, "_TlbCdes_Button7")
            Assert.Contains(SyPret.LireChaine(460), p.Repondre())
            Assert.Equal(1L, Pilote.Valeur("select count(*) from lignes where n_cde='CDE25L'"))
            Assert.Equal(0.0, Nombre("select etat_cde from commandes where n_cde='CDE25S'"))
        End Using
    End Sub

    <Fact>
    Public Sub J25_Lignes_LivreeNonSupprimable_PieceDejaEnCommandeDemandee()
        Preparer("L25")
        Commande("CDE25M", "L25", 1)
        Ligne("CDE25M", 1, "PL25", 5, 10)
        Ligne("CDE25M", 2, "UL25", 3, 10)
        Pilote.Executer("update lignes set qt_livr=2, qt_alivrer=3 where n_cde='CDE25M' and id_ligne=1")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Commandes(p, f)
            Choisir(p, m, "C1FGCdes", 1, "CDE25M")
            p.Cliquer(m, "_TlbCdes_Button3")
            ' The header is validated unchanged just to reach the lines window.
            p.Cliquer(p.Fenetre("FrmEnteteCde"), "CmdVA0")
            Dim c = p.Fenetre("FrmContenuCde")
            Choisir(p, c, "C1FGCde", 3, "PL25")
            ' __TlbFonctions_0_Button5 deletes a line; for a line with units received it raises
            ' message 482.
            p.Cliquer(c, "__TlbFonctions_0_Button5")
            Assert.Contains(SyPret.LireChaine(482), p.Repondre())
            ' La ligne non livrée se supprime après confirmation et rend sa quantité en commande.
            Choisir(p, c, "C1FGCde", 3, "UL25")
            p.Cliquer(c, "__TlbFonctions_0_Button5")
            p.Repondre("BtnOui")
            Assert.True(p.Attendre(c, Function() Grille(c, "C1FGCde").Rows.Count = 2))
            ' Deleting the UL25 line gives back its 3 units: qt_cde 3 − 3 = 0.
            Assert.Equal(0.0, Nombre("select qt_cde from pieces where id_piece='UL25'"))
            ' Une pièce déjà en commande n'est ajoutée qu'après confirmation : refusée ici.
            p.Cliquer(c, "RdbFiltre0")
            Choisir(p, c, "C1FGPGene", 0, "PL25")
            p.Cliquer(c, "__TlbFonctions_1_Button1")
            ' Adding PL25 again asks question 476, which is answered BtnNon.
            Assert.Contains(SyPret.LireChaine(476), p.Repondre("BtnNon"))
            p.Cliquer(c, "_TlbLignes_Button3")
            p.Repondre("BtnNon")
            Fermee(p, "FrmContenuCde")
            Assert.Equal("1", String.Join(",", Pilote.Valeur("select string_agg(id_ligne::text, ',') from lignes where n_cde='CDE25M'")))
            ' The app recomputes the order total from the remaining line: 5 × 10 = 50, where
            ' Commande had stored 0.
            Assert.Equal(50.0, Nombre("select mt_cde from commandes where n_cde='CDE25M'"))
        End Using
    End Sub

    <Fact>
    Public Sub J26_ReceptionDeTout_SansEmplacementParDefautLaLigneResteDue()
        Preparer("S26")
        ' Without a default store or address, US26 has nowhere to be received when the whole order
        ' is received.
        Pilote.Executer("update pieces set defmag=null, defadr=null where id_piece='US26'")
        Commande("CDE26S", "S26", 1)
        Ligne("CDE26S", 1, "PS26", 5, 10)
        Ligne("CDE26S", 2, "US26", 2, 10)
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim l = Livraisons(p, Commandes(p, f), "CDE26S")
            p.Cliquer(l, "_TlbFonctions_Button1")
            p.Repondre("BtnOui")
            ' Message 638 appears; PS26 is received but US26 is not, so ChkLivr stays unchecked.
            Assert.Contains(SyPret.LireChaine(638), p.Repondre())
            Assert.False(p.Lire(l, Function() DirectCast(Pilote.Ctl(l, "ChkLivr"), CheckBox).Checked))
            p.Cliquer(l, "_TlbLignes_Button3")
            Fermee(p, "FrmLivraisons")
            Assert.Equal(3.0, Nombre("select etat_cde from commandes where n_cde='CDE26S'"))
            ' Per line in id order: PS26 received 5, US26 received 0; the order stays in state 3.
            Assert.Equal("5 0", Pilote.Valeur("select string_agg(qt_livr::text, ' ' order by id_ligne) from lignes where n_cde='CDE26S'"))
            Assert.Equal(2.0, Nombre("select qt_cde from pieces where id_piece='US26' and qte_stock=0"))
        End Using
    End Sub

    <Fact>
    Public Sub J26_QuantiteNegative_AnnuleUnePartieDeLaReception()
        Preparer("N26")
        Commande("CDE26N", "N26", 3)
        Ligne("CDE26N", 1, "PN26", 10, 10)
        ' 4 of 10 already received, stored at MN26/A1, with 6 still due.
        Pilote.Executer("update lignes set qt_livr=4, qt_alivrer=6 where n_cde='CDE26N'")
        Pilote.Executer("update pieces set qt_cde=6, qte_stock=4, qt_dispo=4 where id_piece='PN26'")
        Pilote.Executer("insert into stock values('PN26', 'MN26', 'A1', 4)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim l = Livraisons(p, Commandes(p, f), "CDE26N")
            p.Sur(l, Sub() Grille(l, "C1FGLignes").Row = 1)
            p.Cliquer(l, "_TlbFonctions_Button3")
            Dim r = p.Fenetre("FrmLigneLivr")
            ' A reception of −1 cancels one previously received unit.
            p.Saisir(r, "TxtPieces6", "-1")
            p.Cliquer(r, "CmdVA0")
            Fermee(p, "FrmLigneLivr")
            Assert.Equal(3.0, Nombre("select qte_stockee from stock where id_piece='PN26' and id_mag='MN26' and id_adr='A1'"))
            ' Stock goes 4 − 1 = 3, and what is due goes 6 + 1 = 7 on both the piece and the line.
            Assert.Equal(7.0, Nombre("select qt_cde from pieces where id_piece='PN26' and qte_stock=3 and qt_dispo=3"))
            Assert.Equal(7.0, Nombre("select qt_alivrer from lignes where n_cde='CDE26N' and qt_livr=3"))
            ' The cancellation is written as a type 4 movement of −1.
            Assert.Equal(-1.0, Nombre("select qte from mvts_pieces where numcde='CDE26N' and type_mvt=4"))
        End Using
    End Sub
End Class
