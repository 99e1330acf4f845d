Imports C1.Win.C1FlexGrid

''' <summary>J25 à J28 : commandes fournisseurs (FrmCommandes et ses fenêtres).</summary>
Public Class CommandesTests

    ''' <summary>
    ''' Propres à un test : un fournisseur F+id, sa devise D+id, un magasin M+id (adresses A1, A2),
    ''' une pièce P+id et une pièce suivie par numéro de série U+id, rangées par défaut en M+id/A1.
    ''' </summary>
    Private Shared Sub Preparer(id As String)
        Pilote.BaseNeuve()
        Pilote.Executer("insert into devises values(@p0, 2)", "D" & id)
        Pilote.Executer("insert into tiers(id_tiers, id_devise, nom_tiers, email, delai, fourni) values(@p0, @p1, @p2, @p3, 0, 1)", "F" & id, "D" & id, "Fournisseur " & id, "f" & id.ToLower() & "@localhost")
        Pilote.Executer("insert into magasins values(@p0, null, @p0)", "M" & id)
        Pilote.Executer("insert into ad_stockage values(@p0, 'A1', 'A1'), (@p0, 'A2', 'A2')", "M" & id)
        For Each u In {0, 1}
            Pilote.Executer("insert into pieces(id_piece, des_piece, prix, qte_stock, qt_cde, qt_pcde, qt_dispo, qt_pret, qt_repa, unicite, defmag, defadr) values(@p0, @p0, 10, 0, 0, 0, 0, 0, 0, @p1, @p2, 'A1')", If(u = 0, "P", "U") & id, u, "M" & id)
        Next
    End Sub

    ''' <summary>Une commande du jour (à l'état donné) au fournisseur F+id, au taux 1.</summary>
    Private Shared Sub Commande(num As String, id As String, etat As Integer)
        Pilote.Executer("insert into commandes(n_cde, id_devise, id_tiers, dcde, dlivrdem, emetteur, priorite, etat_cde, mt_cde, remise, mtav_ded, frais_cde, v_tva, v_change) values(@p0, @p1, @p2, current_date, current_date, 'SYP', 0, @p3, 0, 0, 0, 0, 0, 1)", num, "D" & id, "F" & id, etat)
    End Sub

    ''' <summary>Une ligne de pièce (ou de texte sans pièce) de la commande ; la pièce compte la quantité en commande.</summary>
    Private Shared Sub Ligne(num As String, n As Integer, piece As String, qte As Double, prix As Double)
        Pilote.Executer("insert into lignes(n_cde, id_ligne, id_piece, dlprev, type_ligne, vol_cde, prix, v_remise, v_tva, qt_livr, qt_alivrer, vconv_u, qtefact, lib_mo, mt_prev, mt_actu, mt_fact) values(@p0, @p1, @p2, current_date, @p3, @p4, @p5, 0, 0, 0, @p4, 1, 0, 'Texte', @p4 * @p5, 0, 0)",
                        num, n, If(piece, CObj(DBNull.Value)), If(piece Is Nothing, 1, 0), qte, prix)
        If piece IsNot Nothing Then Pilote.Executer("update pieces set qt_cde = qt_cde + @p0 where id_piece = @p1", qte, piece)
    End Sub

    ''' <summary>Ouvre FrmCommandes depuis FrmPrincipale.</summary>
    Private Shared Function Commandes(p As Pilote, f As Form) As Form
        ' Une fenêtre des commandes laissée cachée par un test précédent serait seulement ramenée
        ' devant : elle est fermée d'abord, comme l'aurait fait l'utilisateur.
        For Each w In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Name = "FrmCommandes").ToList()
            w.Invoke(New Action(AddressOf w.Close))
        Next
        p.Cliquer(f, "CmdPiec2")
        Return p.Fenetre("FrmCommandes")
    End Function

    Private Shared Function Grille(f As Form, nom As String) As C1FlexGrid
        Return DirectCast(Pilote.Ctl(f, nom), C1FlexGrid)
    End Function

    ''' <summary>Sélectionne la ligne de la grille dont la colonne donnée montre le texte.</summary>
    Private Shared Sub Choisir(p As Pilote, f As Form, grille As String, col As Integer, texte As String)
        Dim g = CommandesTests.Grille(f, grille)
        p.Sur(f, Sub() g.Row = g.FindRow(texte, 1, col, False))
        Assert.True(p.Lire(f, Function() g.Row > 0), texte & " absent de " & grille)
    End Sub

    ''' <summary>Attend la fermeture de la fenêtre ; sinon échoue en nommant les fenêtres ouvertes et leurs messages.</summary>
    Private Shared Sub Fermee(p As Pilote, nom As String)
        If p.Fermee(nom) Then Return
        Dim l As New List(Of String)
        For Each f As Form In Application.OpenForms
            If f.Visible Then l.Add(f.Name & " " & String.Join("|", f.Controls.OfType(Of Label)().Select(Function(x) x.Text)))
        Next
        Throw New Exception(nom & " reste ouverte ; " & String.Join(" ; ", l))
    End Sub

    Private Shared Function Nombre(sql As String, ParamArray valeurs() As Object) As Double
        Return CDbl(Pilote.Valeur(sql, valeurs))
    End Function

    ''' <summary>Ajoute par FrmContenuCde (liste de toutes les pièces) une ligne de la pièce donnée, de la quantité donnée.</summary>
    Private Shared Sub LignePiece(p As Pilote, c As Form, piece As String, qte As String)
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
        Choisir(p, m, "C1FGCdes", 1, num)
        p.Cliquer(m, "_TlbCdes_Button9")
        Return p.Fenetre("FrmLivraisons")
    End Function

    <Fact>
    Public Sub J25_Commande_CreerModifierDupliquerSupprimer()
        Preparer("C25")
        ' Dernier numéro en usage : le numéro proposé le suit.
        Pilote.Executer("insert into commandes(n_cde, id_tiers, dcde, etat_cde) values('C25-0099', 'FC25', '2099-12-31', 5)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim m = Commandes(p, f)
            p.Cliquer(m, "_TlbCdes_Button1")
            Dim e = p.Fenetre("FrmEnteteCde")
            Assert.Equal("C25-0100", p.Lire(e, Function() Pilote.Ctl(e, "TxtCde0").Text))
            p.Saisir(e, "C1Cbo_Tiers", "FC25")
            p.Saisir(e, "TxtCde8", "J25")
            p.Cliquer(e, "CmdVA0")
            Dim c = p.Fenetre("FrmContenuCde")
            LignePiece(p, c, "PC25", "4")
            p.Cliquer(c, "__TlbFonctions_0_Button1")
            Dim l = p.Fenetre("FrmLigneCde")
            p.Saisir(l, "TxtPieces12", "Transport")
            p.Saisir(l, "TxtPieces14", "50")
            p.Cliquer(l, "CmdVA0")
            Fermee(p, "FrmLigneCde")
            p.Cliquer(c, "_TlbLignes_Button3")
            p.Repondre("BtnNon")
            Fermee(p, "FrmContenuCde")
            Assert.Equal("DC25", Pilote.Valeur("select id_devise from commandes where n_cde='C25-0100' and id_tiers='FC25' and etat_cde=1 and v_change=2"))
            Assert.Equal(90.0, Nombre("select mt_cde from commandes where n_cde='C25-0100'"))
            Assert.Equal(4.0, Nombre("select qt_cde from pieces where id_piece='PC25'"))

            ' Modifier : la commande redevient une demande, la ligne passe à 6.
            Choisir(p, m, "C1FGCdes", 1, "C25-0100")
            p.Cliquer(m, "_TlbCdes_Button3")
            e = p.Fenetre("FrmEnteteCde")
            p.Sur(e, Sub() DirectCast(Pilote.Ctl(e, "RdbEtat0"), RadioButton).Checked = True)
            p.Cliquer(e, "CmdVA0")
            c = p.Fenetre("FrmContenuCde")
            Choisir(p, c, "C1FGCde", 3, "PC25")
            p.Cliquer(c, "__TlbFonctions_0_Button3")
            l = p.Fenetre("FrmLigneCde")
            p.Saisir(l, "TxtPieces2", "6")
            p.Cliquer(l, "CmdVA0")
            Fermee(p, "FrmLigneCde")
            p.Cliquer(c, "_TlbLignes_Button3")
            Fermee(p, "FrmContenuCde")
            Assert.Equal(0.0, Nombre("select qt_cde from pieces where id_piece='PC25'"))
            Assert.Equal(6.0, Nombre("select qt_pcde from pieces where id_piece='PC25'"))

            ' Dupliquer en commande : nouveau numéro, mêmes lignes.
            p.Cliquer(m, "_TlbCdes_Button5")
            e = p.Fenetre("FrmEnteteCde")
            Dim copie = p.Lire(e, Function() Pilote.Ctl(e, "TxtCde0").Text)
            Assert.NotEqual("C25-0100", copie)
            p.Sur(e, Sub() DirectCast(Pilote.Ctl(e, "RdbEtat1"), RadioButton).Checked = True)
            p.Cliquer(e, "CmdVA0")
            c = p.Fenetre("FrmContenuCde")
            p.Cliquer(c, "_TlbLignes_Button3")
            p.Repondre("BtnNon")
            Fermee(p, "FrmContenuCde")
            Assert.Equal(2.0, Nombre("select count(*) from lignes where n_cde=@p0", copie))
            Assert.Equal(6.0, Nombre("select qt_cde from pieces where id_piece='PC25'"))

            ' Supprimer la demande, après confirmation.
            Choisir(p, m, "C1FGCdes", 1, "C25-0100")
            p.Cliquer(m, "_TlbCdes_Button7")
            p.Repondre("BtnOui")
            Assert.True(p.Attendre(m, Function() CInt(Pilote.Valeur("select count(*) from lignes where n_cde='C25-0100'")) = 0))
            Assert.Equal(0L, Pilote.Valeur("select count(*) from commandes where n_cde='C25-0100'"))
            Assert.Equal(0.0, Nombre("select qt_pcde from pieces where id_piece='PC25'"))
        End Using
    End Sub

    <Fact>
    Public Sub J26_ReceptionDeToutesLesLignes_AvecNumerosDeSerie()
        Preparer("C26")
        Commande("CDE26A", "C26", 1)
        Ligne("CDE26A", 1, "PC26", 5, 10)
        Ligne("CDE26A", 2, "UC26", 2, 20)
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim l = Livraisons(p, Commandes(p, f), "CDE26A")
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
            p.Cliquer(u, "_TlbPieces_Button3")
            Fermee(p, "FrmGestionUniques")
            Assert.True(p.Attendre(l, Function() DirectCast(Pilote.Ctl(l, "ChkLivr"), CheckBox).Checked))
            p.Cliquer(l, "_TlbLignes_Button3")
            Fermee(p, "FrmLivraisons")
            Assert.Equal(4.0, Nombre("select etat_cde from commandes where n_cde='CDE26A'"))
            Assert.Equal(7.0, Nombre("select sum(qt_livr) from lignes where n_cde='CDE26A' and qt_alivrer=0"))
            Assert.Equal(5.0, Nombre("select qte_stockee from stock where id_piece='PC26' and id_mag='MC26' and id_adr='A1'"))
            Assert.Equal(2.0, Nombre("select qte_stockee from stock where id_piece='UC26' and id_mag='MC26' and id_adr='A1'"))
            Assert.Equal(0.0, Nombre("select sum(qt_cde) from pieces where id_piece in ('PC26','UC26')"))
            Assert.Equal(7.0, Nombre("select sum(qte_stock + qt_dispo) / 2 from pieces where id_piece in ('PC26','UC26')"))
            Assert.Equal(2.0, Nombre("select count(*) from mvts_pieces where numcde='CDE26A' and type_mvt=1"))
            Assert.Equal(2.0, Nombre("select count(*) from uniques where id_piece='UC26' and id_mag='MC26' and id_adr='A1'"))
        End Using
    End Sub

    <Fact>
    Public Sub J26_UneLigneVersUnEmplacementChoisi_PuisModifieeEnCoursDeLivraison()
        Preparer("D26")
        Commande("CDE26B", "D26", 1)
        Ligne("CDE26B", 1, "PD26", 10, 10)
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim l = Livraisons(p, Commandes(p, f), "CDE26B")
            ' Recevoir 3 en MD26/A2, choisi dans l'arbre des magasins.
            p.Sur(l, Sub() Grille(l, "C1FGLignes").Row = 1)
            p.Cliquer(l, "_TlbFonctions_Button3")
            Dim r = p.Fenetre("FrmLigneLivr")
            p.Cliquer(r, "RdbPiece1")
            p.Cliquer(r, "CmdMag")
            Dim a = p.Fenetre("FrmDArboElem")
            Dim arbre = DirectCast(Pilote.Ctl(a, "TRVDArbo"), TreeView)
            p.Sur(a, Sub() arbre.SelectedNode = arbre.Nodes.Find("K1MD26A2", True)(0))
            p.Cliquer(a, "CmdVA0")
            Fermee(p, "FrmDArboElem")
            p.Saisir(r, "TxtPieces6", "3")
            p.Cliquer(r, "CmdVA0")
            Fermee(p, "FrmLigneLivr")
            Assert.Equal(3.0, Nombre("select qte_stockee from stock where id_piece='PD26' and id_mag='MD26' and id_adr='A2'"))
            Assert.Equal(0L, Pilote.Valeur("select count(*) from stock where id_piece='PD26' and id_adr='A1'"))
            Assert.Equal("A2", Pilote.Valeur("select idadr from mvts_pieces where numcde='CDE26B' and type_mvt=1"))

            ' Changer la ligne : 8 à 12 au lieu de 10 à 10 ; les 3 reçues sont repassées au nouveau prix.
            p.Sur(l, Sub() Grille(l, "C1FGLignes").Row = 1)
            p.Cliquer(l, "_TlbFonctions_Button3")
            r = p.Fenetre("FrmLigneLivr")
            p.Cliquer(r, "CmdModif")
            Dim m = p.Fenetre("FrmModifLigneCde")
            p.Saisir(m, "TxtPieces0", "8")
            p.Saisir(m, "TxtPieces1", "12")
            p.Cliquer(m, "CmdVA0")
            Fermee(p, "FrmModifLigneCde")
            p.Cliquer(r, "CmdVA1")
            Fermee(p, "FrmLigneLivr")
            p.Cliquer(l, "_TlbLignes_Button3")
            Fermee(p, "FrmLivraisons")
            Assert.Equal(5.0, Nombre("select qt_alivrer from lignes where n_cde='CDE26B' and vol_cde=8 and prix=12 and qt_livr=3"))
            Assert.Equal(5.0, Nombre("select qt_cde from pieces where id_piece='PD26' and qte_stock=3 and prix=12"))
            Assert.Equal(-3.0, Nombre("select qte from mvts_pieces where numcde='CDE26B' and type_mvt=4 and prix=10"))
            Assert.Equal(2.0, Nombre("select count(*) from mvts_pieces where numcde='CDE26B' and type_mvt=1"))
            Assert.Equal(3.0, Nombre("select etat_cde from commandes where n_cde='CDE26B' and mt_cde=96"))
        End Using
    End Sub
End Class
