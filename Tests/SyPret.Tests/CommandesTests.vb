Imports C1.Win.C1FlexGrid

''' <summary>J25 à J28 : commandes fournisseurs (FrmCommandes et ses fenêtres).</summary>
Public Class CommandesTests

    ''' <summary>Un fournisseur, sa devise et une pièce rangée par défaut dans un magasin, propres à un test.</summary>
    Private Shared Sub Preparer(id As String, Optional unicite As Integer = 0)
        Pilote.BaseNeuve()
        Pilote.Executer("insert into devises values(@p0, 2)", "D" & id)
        Pilote.Executer("insert into tiers(id_tiers, id_devise, nom_tiers, email, delai, fourni) values(@p0, @p1, @p2, @p3, 0, 1)", "F" & id, "D" & id, "Fournisseur " & id, "f" & id.ToLower() & "@localhost")
        Pilote.Executer("insert into magasins values(@p0, null, @p0)", "M" & id)
        Pilote.Executer("insert into ad_stockage values(@p0, 'A1', 'A1'), (@p0, 'A2', 'A2')", "M" & id)
        Pilote.Executer("insert into pieces(id_piece, des_piece, prix, qte_stock, qt_cde, qt_pcde, qt_dispo, qt_pret, qt_repa, unicite, defmag, defadr) values(@p0, @p1, 10, 0, 0, 0, 0, 0, 0, @p2, @p3, 'A1')", "P" & id, "Pièce " & id, unicite, "M" & id)
    End Sub

    ''' <summary>Ouvre FrmCommandes depuis FrmPrincipale.</summary>
    Private Shared Function Commandes(p As Pilote, f As Form) As Form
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
End Class
