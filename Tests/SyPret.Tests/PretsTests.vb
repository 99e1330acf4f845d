Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Threading
Imports C1.Win.C1FlexGrid

''' <summary>J2, J4, J33 à J36 : relances automatiques, menus contextuels, prêts (FrmGestionBS).</summary>
Public Class PretsTests

    ' Les données préparées ici doivent aller dans la base de cette exécution.
    Shared Sub New()
        ' The shared constructor makes the first test of the class recreate the database through
        ' BaseNeuve. Its shared flag makes every later call from Pilote.Executer, Pilote.Valeur or
        ' New Pilote return at once. The database is not reset between tests, so each test uses
        ' its own identifiers (PRT02E, PRT33A, and so on) to keep its rows apart from the others.
        Pilote.BaseNeuve()
    End Sub

    <Fact>
    Public Sub J2_RelanceAutomatique_EnvoieLeMailEtDateLePret()
        Element("PRT02E", "empr02@exemple.fr", "serv02@exemple.fr")
        ' @p0 puts the date ten days back into both dcrea_bs and ddprdem, and @p1 puts yesterday
        ' into drprdem. nbrelanticip starts at 0, and the last assertion of the test expects it to
        ' be 1 once the program has run.
        Pilote.Executer("insert into prets (id_elem,num_pr,objet,dcrea_bs,ddprdem,drprdem,priorite,etat,type_bs,nbrelanticip) values ('PRT02E','PRT-02',null,@p0,@p0,@p1,0,1,1,0)", Today.AddDays(-10), Today.AddDays(-1))
        ' The local SMTP server stays open until after the mail assertions, so the sessions it
        ' captured can still be read once the program is gone.
        Using smtp As New ServeurSmtp()
            ' Points the program's mail settings at the local server on its own port, with
            ' typeenvoi 0 and auth 0.
            Pilote.Executer("update conf_email set typeenvoi=0,server_smtp='127.0.0.1',numportsmtp=@p0,auth=0", smtp.Port)
            ' The distinctive relance text lets the captured mail be matched below without
            ' depending on any other content.
            Pilote.Executer("update relancesauto set gestrelauto=1,gestrelanticip=0,reljourret=0,relquotid=1,txtrelquotid='Rendez le materiel PRT02'")
            Dim p As Pilote = Nothing
            ' Nothing happens after the connection, so any mail has to come from what the program
            ' does while starting and logging in.
            Try
                Pilote.SyPretConnecte(p)
            Finally
                ' gestrelauto is reset before disposal, even if the connection timed out. Without
                ' this reset, every later test that starts SyPret would run the relance again
                ' against whatever SMTP settings remain.
                Pilote.Executer("update relancesauto set gestrelauto=0")
                If p IsNot Nothing Then p.Dispose()
            End Try
            Assert.True(smtp.Attendre(1))
            ' The session is picked by its subject containing the loan number, not by its position
            ' in the list.
            Dim mail = smtp.Sessions.FirstOrDefault(Function(m) m.Contains("Subject: PRT-02"))
            Assert.NotNull(mail)
            Assert.Contains("<empr02@exemple.fr>", mail)
            Assert.Contains("<serv02@exemple.fr>", mail)
            Assert.Contains("Rendez le materiel PRT02", mail)
        End Using
        ' The database is read only after the SMTP server is disposed. ddernrelauto must hold
        ' today's date.
        Assert.Equal(Today, CDate(Pilote.Valeur("select ddernrelauto from prets where num_pr='PRT-02'")))
        Assert.Equal(1, CInt(Pilote.Valeur("select nbrelanticip from prets where num_pr='PRT-02'")))
    End Sub

    <Fact>
    Public Sub J33_CreerUnBon_ParListeCodeBarresEtNumeroDeSerie_SigneEtImprime()
        Element("PRT33E")
        ' PRT33A is a plain part with 5 in stock and the barcode PRT33CB. PRT33U is
        ' serial-tracked, so Piece creates the single unit PRT33U-1.
        Piece("PRT33A", 0, 5, cbarres:="PRT33CB")
        Piece("PRT33U", 1, 1)
        ' ireserv2 is set for this test only; the Finally block puts it back to 0.
        Pilote.Executer("update configuration set ireserv2=1")
        Dim p As Pilote = Nothing
        Try
            ' Passing True creates the signatures folder in the working directory before the
            ' program connects.
            Dim g = Gestion(p, True)
            p.Cliquer(g, "TlbPrets_Button1")
            Dim c = p.Fenetre("FrmCreaBS")
            ' The loan number is read from the creation form. It is reused to check the print
            ' parameters and to build the signature file name.
            Dim num As String = p.Lire(c, Function() Pilote.Ctl(c, "TxtPret0").Text)
            Assert.Matches("^PR " & Regex.Escape(Today.ToString("dd/MM/yy")) & "-[0-9]+$", num)
            p.Cliquer(c, "CmdEquip")
            Dim r = p.Fenetre("FrmRechDesti")
            p.Saisir(r, "TxtChamp", "PRT33E")
            p.Cliquer(r, "CmdVA0")
            ' The due date is typed in the current culture's short date pattern, seven days ahead.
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
            ' Rows.Count includes the fixed header row, so 4 means three output lines: the 2
            ' PRT33A picked from the list, the 1 PRT33A scanned by barcode, and the unit PRT33U-1.
            Assert.True(p.Attendre(s, Function() Grille(s, "C1FGSorties").Rows.Count = 4))
            p.Cliquer(s, "_TlbLignes_Button1")
            p.Repondre("BtnOui")
            Signer(p)
            p.Repondre("BtnOui")
            ' Attendre runs the condition on the thread of g. Here the condition only checks
            ' whether impressions.txt exists in the working folder.
            Assert.True(p.Attendre(g, Function() p.DerniereImpression() IsNot Nothing))
            Dim impr = p.DerniereImpression()
            ' The fields are IdFonction, Titre, ParamCourt and ParamLong in that order. The number
            ' appears in ParamCourt wrapped in double quotes.
            Assert.Equal("14", impr(0))
            Assert.Contains("""" & num & """", impr(2))
            ' la signature : une image PNG chiffrée (octets xor 5) dans le dossier des signatures
            Assert.Equal(&H89 Xor 5, File.ReadAllBytes(Path.Combine(p.Dossier, "signatures", num.Replace("/", "_") & ".osa"))(0))
        Finally
            Pilote.Executer("update configuration set ireserv2=0")
            If p IsNot Nothing Then p.Dispose()
        End Try
        ' These checks run after the program is disposed. 3 PRT33A went out (2 + 1), leaving 5 - 3
        ' = 2 in stock, and the unit's etat_u is now 1.
        Assert.Equal(1, CInt(Pilote.Valeur("select count(*) from prets where id_elem='PRT33E' and etat=1")))
        Assert.Equal(3D, CDec(Pilote.Valeur("select sum(qs_pr) from lignes_prets where id_elem='PRT33E' and id_piece='PRT33A'")))
        Assert.Equal("PRT33U-1", Pilote.Valeur("select numserie from lignes_prets where id_elem='PRT33E' and id_piece='PRT33U'"))
        Assert.Equal(2D, CDec(Pilote.Valeur("select qte_stockee from stock where id_piece='PRT33A'")))
        Assert.Equal(1, CInt(Pilote.Valeur("select etat_u from uniques where id_piece='PRT33U'")))
    End Sub

    <Fact>
    Public Sub J33_SortieDUneLigneReserveeDepuisUneAdresse()
        Element("PRT33F")
        Piece("PRT33B", 0, 4)
        ' The loan has etat 0, and its single line reserves 3 of the 4 PRT33B without taking them
        ' out of stock.
        Pret("PRT33F", "PRT-33B", 0)
        Ligne("PRT33F", "PRT-33B", 1, "PRT33B", 3, False)
        Dim p As Pilote = Nothing
        Dim g = Gestion(p)
        ' Using p works here because Gestion has already set p through its ByRef parameter.
        Using p
            ChoisirPret(p, g, "PRT-33B")
            p.Sur(g, Sub() Grille(g, "C1FGLignes").Row = 1)
            p.Cliquer(g, "_TlbFonctions_Button1")
            Dim a = p.Fenetre("FrmCreaAdrBS")
            p.Cliquer(a, "_TlbFonctions_Button1")
            Dim e = p.Fenetre("FrmEditionAdrBS")
            ' Typing 5 is more than the 3 reserved, so the program answers with a message.
            ' Repondre presses BtnOK and returns its label text. The same form then accepts 3.
            p.Saisir(e, "TxtLigne0", "5")
            p.Cliquer(e, "CmdVa0")
            Assert.Contains(SyPret.LireChaine(238), p.Repondre())
            p.Saisir(e, "TxtLigne0", "3")
            p.Cliquer(e, "CmdVa0")
            ' A count of 2 is the header row plus the one address line just created.
            Assert.True(p.Attendre(a, Function() Grille(a, "C1FGLignes").Rows.Count = 2))
            p.Cliquer(a, "CmdVa1")
        End Using
        Assert.Equal(3D, CDec(Pilote.Valeur("select qs_pr from lignes_prets where num_pr='PRT-33B'")))
        Assert.Equal(3D, CDec(Pilote.Valeur("select qte_sort from adr_bs where num_pr='PRT-33B'")))
        ' Stock goes from 4 to 1 after 3 were taken out. The loan moves from etat 0 to etat 1.
        Assert.Equal(1D, CDec(Pilote.Valeur("select qte_stockee from stock where id_piece='PRT33B'")))
        Assert.Equal(1, CInt(Pilote.Valeur("select etat from prets where num_pr='PRT-33B'")))
    End Sub

    <Fact>
    Public Sub J34_ModifierUnPretPuisToutSortir_LimiteAuStock()
        Element("PRT34E")
        Element("PRT34G")
        Piece("PRT34A", 0, 5)
        ' PRT34B has only 3 in stock, but its line asks for 4. This is the case where the output
        ' is capped by stock.
        Piece("PRT34B", 0, 3)
        Pret("PRT34E", "PRT-34", 0)
        Ligne("PRT34E", "PRT-34", 1, "PRT34A", 2, False)
        Ligne("PRT34E", "PRT-34", 2, "PRT34B", 4, False)
        Dim p As Pilote = Nothing
        Dim g = Gestion(p)
        Using p
            ChoisirPret(p, g, "PRT-34")
            p.Cliquer(g, "TlbPrets_Button3")
            Dim c = p.Fenetre("FrmCreaBS")
            p.Saisir(c, "TxtPret3", "Chantier modifié")
            ' Un autre emprunteur : les lignes du bon le suivent.
            p.Cliquer(c, "CmdEquip")
            Dim r = p.Fenetre("FrmRechDesti")
            p.Saisir(r, "TxtChamp", "PRT34G")
            p.Cliquer(r, "CmdVA0")
            p.Cliquer(c, "CmdVa0")
            Dim s = p.Fenetre("FrmSortiePiecesBS")
            ' A count of 3 is the header row plus the two lines of the loan.
            Assert.True(p.Attendre(s, Function() Grille(s, "C1FGSorties").Rows.Count = 3))
            p.Cliquer(s, "_TlbLignes_Button1")
            ' Fermee returns False if the window is still visible after 30 seconds, which fails
            ' the test.
            Assert.True(p.Fermee("FrmSortiePiecesBS"))
            p.Cliquer(g, "TlbPrets_Button7")
            p.Repondre("BtnOui")
            ' The text of the second message is compared with string 529 from the program's own
            ' table. Reading it through LireChaine makes the test independent of the language of
            ' that table.
            Assert.Contains(SyPret.LireChaine(529), p.Repondre())
        End Using
        Assert.Equal("Chantier modifié", Pilote.Valeur("select objet from prets where num_pr='PRT-34'"))
        Assert.Equal(2, CInt(Pilote.Valeur("select count(*) from lignes_prets where num_pr='PRT-34' and id_elem='PRT34G'")))
        Assert.Equal(1, CInt(Pilote.Valeur("select etat from prets where num_pr='PRT-34'")))
        Assert.Equal(2D, CDec(Pilote.Valeur("select qs_pr from lignes_prets where num_pr='PRT-34' and nl_pr=1")))
        Assert.Equal(3D, CDec(Pilote.Valeur("select qs_pr from lignes_prets where num_pr='PRT-34' and nl_pr=2")))
        Assert.Equal(0, CInt(Pilote.Valeur("select count(*) from stock where id_piece='PRT34B'")))
    End Sub

    <Fact>
    Public Sub J34_Supprimer_RefuseSiDesPiecesSontSorties_DemandeSinon()
        Element("PRT34F")
        Piece("PRT34C", 0, 5)
        ' PRT-34S has etat 1 and a line already out. PRT-34R has etat 0 and nothing out. Only
        ' PRT-34R can be deleted.
        Pret("PRT34F", "PRT-34S", 1)
        Ligne("PRT34F", "PRT-34S", 1, "PRT34C", 1, True)
        Pret("PRT34F", "PRT-34R", 0)
        Ligne("PRT34F", "PRT-34R", 1, "PRT34C", 1, False)
        Dim p As Pilote = Nothing
        Dim g = Gestion(p)
        Using p
            ChoisirPret(p, g, "PRT-34S")
            p.Cliquer(g, "TlbPrets_Button5")
            Assert.Contains(SyPret.LireChaine(189), p.Repondre())
            ChoisirPret(p, g, "PRT-34R")
            p.Cliquer(g, "TlbPrets_Button5")
            Assert.Contains("PRT-34R", p.Repondre("BtnOui"))
            ' FindRow searches column 4 from row 1 and returns -1 when the number is gone from the
            ' list.
            Assert.True(p.Attendre(g, Function() Grille(g, "C1FGPrets").FindRow("PRT-34R", 1, 4, False) < 0))
        End Using
        Assert.Equal(1, CInt(Pilote.Valeur("select count(*) from prets where num_pr='PRT-34S'")))
        Assert.Equal(0, CInt(Pilote.Valeur("select count(*) from prets where num_pr='PRT-34R'")))
        Assert.Equal(0, CInt(Pilote.Valeur("select count(*) from lignes_prets where num_pr='PRT-34R'")))
    End Sub

    <Fact>
    Public Sub J35_RetourDeToutLePret()
        Element("PRT35E")
        Piece("PRT35A", 0, 4)
        Piece("PRT35U", 1, 1)
        Pret("PRT35E", "PRT-35", 1)
        Ligne("PRT35E", "PRT-35", 1, "PRT35A", 3, True)
        Ligne("PRT35E", "PRT-35", 2, "PRT35U", 1, True, "PRT35U-1")
        ' ligne 1 : 4 demandées, 3 sorties
        Pilote.Executer("update lignes_prets set qte_pr=4 where num_pr='PRT-35' and nl_pr=1")
        Dim p As Pilote = Nothing
        Dim g = Gestion(p)
        Using p
            ChoisirPret(p, g, "PRT-35")
            p.Cliquer(g, "TlbPrets_Button9")
            Dim r = p.Fenetre("FrmRetourPret")
            p.Cliquer(r, "_TlbFonctions_Button1")
            p.Repondre("BtnOui")
            ' Cell (2, 2) is the state column of the second line, the unit. The wait ends when
            ' that cell shows string 175.
            Assert.True(p.Attendre(r, Function() CStr(Grille(r, "C1FGLignes")(2, 2)) = SyPret.LireChaine(175)))
            ' les 3 sorties sont rentrées : la modifier est un retour complet, sans quantité ni adresse
            p.Sur(r, Sub() Grille(r, "C1FGLignes").Row = 1)
            p.Cliquer(r, "_TlbFonctions_Button3")
            Dim l = p.Fenetre("FrmRetourLignePret")
            ' The quantity field and the storage frame must both be hidden, because the line's 3
            ' outputs have all come back.
            Assert.False(p.Lire(l, Function() Pilote.Ctl(l, "TxtPieces8").Visible OrElse Pilote.Ctl(l, "FraRange").Visible))
            p.Saisir(l, "TxtPieces7", "Complet")
            p.Cliquer(l, "CmdVA0")
            Assert.True(p.Fermee("FrmRetourLignePret"))
            p.Cliquer(r, "_TlbLignes_Button1")
            Assert.True(p.Fermee("FrmRetourPret"))
        End Using
        Assert.Equal("Complet", Pilote.Valeur("select comret from lignes_prets where num_pr='PRT-35' and nl_pr=1"))
        Assert.Equal(2, CInt(Pilote.Valeur("select etat from prets where num_pr='PRT-35'")))
        Assert.Equal(3D, CDec(Pilote.Valeur("select qretour from lignes_prets where num_pr='PRT-35' and nl_pr=1")))
        ' Stock ends at 4: Ligne removed 3 from the initial 4, leaving 1, and the return adds the
        ' 3 back. The 4th requested part never left.
        Assert.Equal(4D, CDec(Pilote.Valeur("select qte_stockee from stock where id_piece='PRT35A'")))
        Assert.Equal(0, CInt(Pilote.Valeur("select etat_u from uniques where id_piece='PRT35U'")))
        Assert.Equal(0, CInt(Pilote.Valeur("select count(*) from adr_bs where num_pr='PRT-35'")))
    End Sub

    <Fact>
    Public Sub J35_RetourDesLignesCochees_PuisDUneLigneAvecSonEtatASonAdresse()
        Element("PRT35F")
        Piece("PRT35B", 0, 2)
        Piece("PRT35V", 1, 1)
        ' l'unité se range à l'adresse PRT35X : le retour l'y remet
        Pilote.Executer("insert into ad_stockage values ('PRTM','PRT35X','')")
        ' The unit's address moves after Piece created its stock row at the default address. Ligne
        ' then deletes that row, so any PRT35V stock found later comes from the return.
        Pilote.Executer("update uniques set id_adr='PRT35X' where id_piece='PRT35V'")
        Pret("PRT35F", "PRT-35C", 1)
        Ligne("PRT35F", "PRT-35C", 1, "PRT35B", 1, True)
        Ligne("PRT35F", "PRT-35C", 2, "PRT35V", 1, True, "PRT35V-1")
        Ligne("PRT35F", "PRT-35C", 3, "PRT35B", 1, True)
        Dim p As Pilote = Nothing
        Dim g = Gestion(p)
        Using p
            ChoisirPret(p, g, "PRT-35C")
            p.Cliquer(g, "TlbPrets_Button9")
            Dim r = p.Fenetre("FrmRetourPret")
            Dim lignes = Grille(r, "C1FGLignes")
            ' Only row 1 is ticked. Row 3 is left out so the loan stays open.
            p.Sur(r, Sub() lignes(1, 0) = True)
            p.Cliquer(r, "_TlbFonctions_Button2")
            p.Repondre("BtnOui")
            p.Sur(r, Sub() lignes.Row = 2)
            p.Cliquer(r, "_TlbFonctions_Button3")
            Dim l = p.Fenetre("FrmRetourLignePret")
            p.Sur(l, Sub() DirectCast(Pilote.Ctl(l, "CboEtatApres"), ComboBox).SelectedItem = "HS")
            ' The return form proposes the unit's own address PRT35X, not the part's default
            ' address.
            Assert.Equal("PRT35X", p.Lire(l, Function() Pilote.Ctl(l, "TxtMag1").Text))
            p.Cliquer(l, "CmdVA0")
            Assert.True(p.Attendre(r, Function() CStr(lignes(2, 2)) = SyPret.LireChaine(175)))
            p.Cliquer(r, "_TlbLignes_Button1")
            Assert.True(p.Fermee("FrmRetourPret"))
        End Using
        Assert.Equal(2, CInt(Pilote.Valeur("select etat from lignes_prets where num_pr='PRT-35C' and nl_pr=1")))
        Assert.Equal(1, CInt(Pilote.Valeur("select etat from lignes_prets where num_pr='PRT-35C' and nl_pr=3")))
        Assert.Equal("HS", Pilote.Valeur("select id_etat_apr from lignes_prets where num_pr='PRT-35C' and nl_pr=2"))
        ' The four unit columns are joined into one string so that a single query checks state,
        ' etat_u, address and etatutil together.
        Assert.Equal("HS|0|PRT35X|0", Pilote.Valeur("select id_etat||'|'||etat_u||'|'||id_adr||'|'||etatutil from uniques where id_piece='PRT35V'"))
        Assert.Equal(1D, CDec(Pilote.Valeur("select qte_stockee from stock where id_piece='PRT35V' and id_adr='PRT35X'")))
        Assert.Equal(1, CInt(Pilote.Valeur("select etat from prets where num_pr='PRT-35C'")))
    End Sub

    <Fact>
    Public Sub J36_SolderAvecPassageEnPerte_PuisFacturer()
        Element("PRT36E")
        Piece("PRT36A", 0, 4)
        Piece("PRT36U", 1, 1)
        Pret("PRT36E", "PRT-36", 1)
        Ligne("PRT36E", "PRT-36", 1, "PRT36A", 2, True)
        Ligne("PRT36E", "PRT-36", 2, "PRT36U", 1, True, "PRT36U-1")
        Pret("PRT36E", "PRT-36N", 1)
        ' rspplages is enabled for this test only; the Finally block resets it.
        Pilote.Executer("update configuration set rspplages=1")
        Dim p As Pilote = Nothing
        Try
            Dim g = Gestion(p)
            ' seuls les prêts soldés se facturent
            p.Sur(g, Sub() Pilote.Evenement(Pilote.Ctl(g, "ChkEtat3"), "OnClick", EventArgs.Empty))
            ChoisirPret(p, g, "PRT-36N")
            p.Cliquer(g, "TlbPrets_Button14")
            ' PRT-36N has etat 1 and no lines. Billing it gives message 899.
            Assert.Contains(SyPret.LireChaine(899), p.Repondre())
            ChoisirPret(p, g, "PRT-36")
            p.Cliquer(g, "TlbPrets_Button13")
            p.Repondre("BtnOui")
            Dim reste = p.Fenetre("FrmResteARentrer")
            ' The ListView lists the two lines that are still out: 2 PRT36A and the unit.
            Assert.Equal(2, p.Lire(reste, Function() DirectCast(Pilote.Ctl(reste, "LstvLignes"), ListView).Items.Count))
            p.Cliquer(reste, "CmdVa0")
            ' The condition queries the database on the thread of g every 150 ms until the loan
            ' reaches etat 3.
            Assert.True(p.Attendre(g, Function() CInt(Pilote.Valeur("select etat from prets where num_pr='PRT-36'")) = 3))
            ' une ligne sans nombre de jours (pctrempret nul) n'ajoute rien à la facture
            Pilote.Executer("insert into lignes_prets(id_elem,num_pr,nl_pr,id_piece,qs_pr,cout,etat) values('PRT36E','PRT-36',3,'PRT36A',1,1.5,3)")
            ChoisirPret(p, g, "PRT-36")
            p.Cliquer(g, "TlbPrets_Button14")
            Dim fa = p.Fenetre("FrmFacturation")
            p.Cliquer(fa, "_TlbFonctions_Button1")
            Dim fl = p.Fenetre("FrmFactLignes")
            p.Sur(fl, Sub() Grille(fl, "C1FGLignes").Row = 1)
            p.Cliquer(fl, "_TlbFonctions_Button1")
            Dim lf = p.Fenetre("FrmLigneFacture")
            p.Saisir(lf, "TxtPieces4", "4")
            p.Saisir(lf, "TxtPieces5", "2.5")
            p.Cliquer(lf, "CmdVA0")
            p.Cliquer(fl, "_TlbLignes_Button1")
            ' If FrmFactLignes stays open, the assertion message lists the text of any visible
            ' error window, to show why.
            Assert.True(p.Fermee("FrmFactLignes"), String.Join(" ", p.Alertes()))
            p.Saisir(fa, "TxtF0", "FA-36")
            p.Cliquer(fa, "CmdVA0")
            Assert.True(p.Fermee("FrmFacturation"))
        Finally
            Pilote.Executer("update configuration set rspplages=0")
            If p IsNot Nothing Then p.Dispose()
        End Try
        Assert.Equal(3, CInt(Pilote.Valeur("select min(etat) from lignes_prets where num_pr='PRT-36'")))
        ' 2 of the 4 PRT36A were out and are treated as lost, so the part's stock drops to 2. The
        ' lost unit is removed from uniques.
        Assert.Equal(2D, CDec(Pilote.Valeur("select qte_stock from pieces where id_piece='PRT36A'")))
        Assert.Equal(0, CInt(Pilote.Valeur("select count(*) from uniques where id_piece='PRT36U'")))
        Assert.Equal(0, CInt(Pilote.Valeur("select count(*) from adr_bs where num_pr='PRT-36'")))
        ' ligne 1 : 4 jours x 2,5 x 2 ; ligne 2 : 1 jour (sortie hier) x 1,5 x 1
        Assert.Equal("FA-36|21.5", Pilote.Valeur("select nfacture||'|'||round(mtfacture,2)::float8 from prets where num_pr='PRT-36'"))
    End Sub

    <Fact>
    Public Sub J4_MenusDesPrets_CopierImprimerFichesEtFichierDeLaPiece()
        Element("PRT04E")
        Piece("PRT04A", 0, 3)
        Pret("PRT04E", "PRT-04", 1)
        Ligne("PRT04E", "PRT-04", 1, "PRT04A", 2, True)
        Dim p As Pilote = Nothing
        Dim g = Gestion(p)
        Using p
            Dim marque = Path.Combine(p.Dossier, "ouvert")
            ' The part's file points to a script. Opening it creates the marker, which proves the
            ' menu launched the file.
            Pilote.Executer("update pieces set f_image=@p0 where id_piece='PRT04A'", Executable(marque))
            ChoisirPret(p, g, "PRT-04")
            Dim prets = Grille(g, "C1FGPrets")
            ' The current column is set to 4, the column that holds the loan number, before the
            ' right click. The single-cell copy is expected to give PRT-04.
            p.Sur(g, Sub() prets.Col = 4)
            p.ClicDroit(g, prets)
            Menu(p, g, "MnuBSF4")
            ' Clipboard is read on the thread of the form, which is the program's STA thread.
            Dim ligne = p.Lire(g, Function() Clipboard.GetText())
            Assert.Matches("\tPRT04E - Emprunteur PRT04E\t[^\t]+\tPRT-04\t", ligne)
            Menu(p, g, "MnuBSF6")
            Assert.Equal("PRT-04", p.Lire(g, Function() Clipboard.GetText()))
            Menu(p, g, "MnuBSF3")
            Dim i = p.Fenetre("FrmInfoBS")
            Assert.Equal("PRT04E - Emprunteur PRT04E", p.Lire(i, Function() Pilote.Ctl(i, "TxtBS1").Text))
            p.Cliquer(i, "CmdVA0")
            Menu(p, g, "MnuBSF5")
            ' The print preview is found by its title, which is the same as the form's title, and
            ' by its empty Name.
            Dim apercu = FenetreTitree(g.Text)
            p.Sur(apercu, Sub() apercu.Close())
            ' A right click on the lines grid switches the form's context menu to the part items
            ' used next.
            p.ClicDroit(g, Grille(g, "C1FGLignes"))
            Menu(p, g, "MnuPiecesF2")
            Assert.True(p.Attendre(g, Function() File.Exists(marque)))
            Menu(p, g, "MnuPiecesF6")
            Assert.Contains(SyPret.LireChaine(874), p.Repondre())
            Menu(p, g, "MnuPiecesF1")
            Assert.Contains("PRT04A", p.Fenetre("FrmInformationPiece").Text)
        End Using
    End Sub

    <Fact>
    Public Sub J4_MenuDesElements_FicheEtFichierDeLElement()
        Element("PRT04F")
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            Dim marque = Path.Combine(p.Dossier, "ouvert")
            Pilote.Executer("update elements set f_image=@p0 where id_elem='PRT04F'", Executable(marque))
            p.Cliquer(f, "CmdEnvi1")
            ' CmdEnvi1 opens the element tree. The element row is found by its column 0 text.
            Dim e = p.Fenetre("FrmElements")
            Dim arbre = Grille(e, "C1FGDesti")
            p.Sur(e, Sub() arbre.Row = LigneDe(arbre, 0, "PRT04F"))
            p.ClicDroit(e, arbre)
            Menu(p, e, "MnuElementsF2")
            Assert.True(p.Attendre(e, Function() File.Exists(marque)))
            Menu(p, e, "MnuElementsF1")
            Dim i = p.Fenetre("FrmInformationEquip")
            Assert.Equal("Emprunteur PRT04F", p.Lire(i, Function() Pilote.Ctl(i, "TxtEquip1").Text))
        End Using
    End Sub

    ' ============================================================ aides

    ''' <summary>Sélectionne le bon dans la liste de FrmGestionBS, comme d'un clic (ses lignes s'affichent).</summary>
    Private Shared Sub ChoisirPret(p As Pilote, g As Form, num As String)
        ' The whole selection runs on the window's thread. Row is set first so that the raised
        ' OnClick acts on the chosen row; column 4 holds the loan number.
        p.Sur(g, Sub()
                     Dim prets = Grille(g, "C1FGPrets")
                     prets.Row = LigneDe(prets, 4, num)
                     Pilote.Evenement(prets, "OnClick", EventArgs.Empty)
                 End Sub)
    End Sub

    ''' <summary>Choisit un article du menu contextuel de la fenêtre (il peut ouvrir une fenêtre modale).</summary>
    Private Shared Sub Menu(p As Pilote, f As Form, article As String)
        ' BeginInvoke does not wait, so a modal window opened by the item cannot block the test
        ' thread. The 300 ms sleep gives it time to appear. The item is looked up by name in the
        ' form's ContextMenuStrip, which the earlier right click attached.
        f.BeginInvoke(New Action(Sub() f.ContextMenuStrip.Items(article).PerformClick()))
        Thread.Sleep(300)
    End Sub

    ''' <summary>
    ''' Unlike Pilote.Fenetre, the match is on the title and an empty Name. OpenForms is read here
    ''' without retrying if it changes during the read.
    ''' </summary>
    Private Shared Function FenetreTitree(titre As String) As Form
        Dim fin = Now.AddSeconds(30)
        Do
            For Each f In Application.OpenForms.Cast(Of Form).ToList()
                If f.Visible AndAlso f.Text = titre AndAlso f.Name = "" Then Return f
            Next
            Thread.Sleep(100)
        Loop While Now < fin
        Throw New TimeoutException("Fenêtre " & titre & " absente")
    End Function

    ''' <summary>Un fichier que le système sait ouvrir (ici un script) : l'ouvrir crée le fichier marque.</summary>
    Private Shared Function Executable(marque As String) As String
        Dim f = marque & ".sh"
        ' The script only touches the marker path. chmod makes it executable so the system can run
        ' it when the program opens it.
        File.WriteAllText(f, "#!/bin/sh" & vbLf & "touch '" & marque & "'" & vbLf)
        Process.Start("chmod", "+x """ & f & """").WaitForExit()
        Return f
    End Function

    ''' <summary>Connexion (avec le dossier des signatures si demandé), puis la gestion des prêts.</summary>
    Private Shared Function Gestion(ByRef p As Pilote, Optional signatures As Boolean = False) As Form
        ' The Pilote is built here instead of through SyPretConnecte, so that the signatures
        ' folder can exist before the login.
        p = New Pilote(GetType(SyPret.FrmPrincipale))
        If signatures Then Directory.CreateDirectory(Path.Combine(p.Dossier, "signatures"))
        Dim f = p.ConnecterSyPret()
        p.Cliquer(f, "CmdAcqui1")
        Return p.Fenetre("FrmGestionBS")
    End Function

    Private Shared Function AfficheDate(d As Date) As String
        Return d.ToString(Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern)
    End Function

    ''' <summary>
    ''' The cast throws if the named control is not a C1FlexGrid.
    ''' </summary>
    Private Shared Function Grille(f As Form, nom As String) As C1FlexGrid
        Return DirectCast(Pilote.Ctl(f, nom), C1FlexGrid)
    End Function

    ''' <summary>
    ''' Row 0 is the header and is skipped. CStr turns an empty cell into "", which never matches a
    ''' non-empty text.
    ''' </summary>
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
        ' The result of Fermee is ignored. This only waits up to 30 seconds for the quantity
        ' window to go away.
        p.Fermee("FrmLectNum")
    End Sub

    ''' <summary>Lecture d'un code au scanner dans FrmSortiePiecesBS : le code puis Entrée.</summary>
    Private Shared Sub Scanner(p As Pilote, s As Form, code As String)
        ' The code is typed into txtIdPiece, then focus moves to C1FGGene without waiting. A
        ' quantity or unit-choice window opened in response cannot block the test.
        p.Saisir(s, "txtIdPiece", code)
        s.BeginInvoke(New Action(Sub() Pilote.Ctl(s, "C1FGGene").Focus()))
        Thread.Sleep(300)
    End Sub

    ''' <summary>Un trait à la souris dans FrmAcquisitionSignature, puis Valider.</summary>
    Private Shared Sub Signer(p As Pilote)
        Dim a = p.Fenetre("FrmAcquisitionSignature")
        Dim zone = Pilote.Ctl(a, "pBoxSignature")
        p.Sur(a, Sub()
                     ' The stroke runs from (10, 10) to (90, 40) in ten moves of (8, 3). For
                     ' example, move 10 goes to 10 + 10 × 8 = 90 and 10 + 10 × 3 = 40. No mouse-up
                     ' is sent.
                     Souris(zone, "OnMouseDown", 10, 10)
                     For i = 1 To 10
                         Souris(zone, "OnMouseMove", 10 + i * 8, 10 + i * 3)
                     Next
                 End Sub)
        p.Cliquer(a, "cmdValider")
        p.Fermee("FrmAcquisitionSignature")
    End Sub

    Private Shared Sub Souris(c As Control, methode As String, x As Integer, y As Integer, Optional bouton As MouseButtons = MouseButtons.Left)
        Pilote.Evenement(c, methode, New MouseEventArgs(bouton, 1, x, y, 0))
    End Sub

    Private Shared Function Nul(v As Object) As Object
        ' Nothing becomes DBNull.Value so that Npgsql sends a SQL null for an optional value.
        Return If(v, DBNull.Value)
    End Function

    ''' <summary>Un emprunteur de niveau 1, utilisable.</summary>
    Private Shared Sub Element(id As String, Optional email As String = Nothing, Optional emailsh As String = Nothing)
        ' des_elem becomes 'Emprunteur ' followed by the id. The menu and form tests compare
        ' against exactly that text.
        Pilote.Executer("insert into elements (id_elem,pn1,des_elem,niv,utilisable,reserv15,reserv19,int_ext,reserv21,email,emailsh) values (@p0,@p0,'Emprunteur '||@p0,1,1,0,0,0,0,@p1,@p2)", id, Nul(email), Nul(emailsh))
    End Sub

    ''' <summary>Une pièce rangée en quantité q à son adresse par défaut (magasin PRTM, adresse = la pièce) ; unités id-1 .. id-q si suivie par n° de série.</summary>
    Private Shared Sub Piece(id As String, unicite As Integer, q As Integer, Optional cbarres As String = Nothing)
        ' The store PRTM is inserted only if it is missing, so many parts can share it across
        ' tests.
        Pilote.Executer("insert into magasins select 'PRTM',null,'Magasin des prêts' where not exists (select 1 from magasins where id_mag='PRTM')")
        Pilote.Executer("insert into ad_stockage values ('PRTM',@p0,'')", id)
        Pilote.Executer("insert into pieces (id_piece,des_piece,cbarres,prix,qte_stock,reserv12,reserv13,reserv14,reserv15,reserv16,reserv17,qt_cde,qt_pcde,defmag,defadr,unicite,coutpret,qt_dispo,qt_pret,qt_repa,reserv31) " &
                        "values (@p0,'Pièce '||@p0,@p1,10,@p2,0,0,0,0,0,0,0,0,'PRTM',@p0,@p3,1.5,@p2,0,0,0)", id, Nul(cbarres), q, unicite)
        Pilote.Executer("insert into stock values (@p0,'PRTM',@p0,@p1)", id, q)
        If unicite = 1 Then
            For i = 1 To q
                ' Units are numbered id-1 to id-q, start in state BON with etat_u 0, and are
                ' stored at the part's own address.
                Pilote.Executer("insert into uniques (id_piece,num_serie,id_etat,id_mag,id_adr,etatutil,coutpret,prixha,etat_u,verifactive,nbpractuel,reserv21,enlocation) values (@p0,@p1,'BON','PRTM',@p0,1,2,10,0,0,0,0,0)", id, id & "-" & i)
            Next
        End If
    End Sub

    ''' <summary>Un bon de l'emprunteur, créé hier, à rendre dans 7 jours (ses lignes : Ligne).</summary>
    Private Shared Sub Pret(elem As String, num As String, etat As Integer)
        ' The insert depends on the column order of prets. @p2 is yesterday, used twice, and @p3
        ' is the due date seven days ahead.
        Pilote.Executer("insert into prets values (@p0,@p1,null,null,null,'Essai',null,@p2,@p2,@p3,0,@p4,null,1,null,0,0,0,0,0,0,null,null,null,0,'SYPSYP',null,0,0,0,null)", elem, num, Today.AddDays(-1), Today.AddDays(7), etat)
    End Sub

    ''' <summary>Ligne nl du bon : q pièces demandées à l'adresse de la pièce ; sorties hier si sortie (adr_bs, stock, pièce et unité ns suivent).</summary>
    Private Shared Sub Ligne(elem As String, num As String, nl As Integer, piece As String, q As Integer, sortie As Boolean, Optional ns As String = Nothing)
        Dim hier = Today.AddDays(-1)
        ' For a line that is out, the output quantity equals q, the line state is 1 and the output
        ' date is yesterday. Otherwise they are 0, 0 and null. A unit line gets the state BON.
        Pilote.Executer("insert into lignes_prets values (@p0,@p1,@p2,@p3,'PRTM',@p3,@p4,null,@p5,@p6,@p7,1.5,8,0,@p8,null,@p9,@p9,@p10,null,null,null,@p11,null,0)",
                        elem, num, nl, piece, q, If(sortie, q, 0), If(sortie, 1, 0), If(sortie, CObj(hier), DBNull.Value), Nul(ns), hier, Today.AddDays(7), If(ns Is Nothing, CObj(DBNull.Value), "BON"))
        If Not sortie Then Return
        ' Lines that are out also get an adr_bs row for the quantity taken at the part's address.
        Pilote.Executer("insert into adr_bs values (@p0,@p1,@p2,'PRTM',@p3,@p4,@p5,10)", elem, num, nl, piece, q, hier)
        Pilote.Executer("update stock set qte_stockee=qte_stockee-@p1 where id_piece=@p0", piece, q)
        ' A stock row brought to 0 is removed. With 4 in stock and q = 3, the row stays at 1; with
        ' 2 in stock and two lines of 1, it is deleted.
        Pilote.Executer("delete from stock where qte_stockee=0 and id_piece=@p0", piece)
        Pilote.Executer("update pieces set qt_dispo=qt_dispo-@p1,qt_pret=qt_pret+@p1 where id_piece=@p0", piece, q)
        ' The unit is marked out (etat_u 1) and reserved by the borrower.
        If ns IsNot Nothing Then Pilote.Executer("update uniques set etat_u=1,elemreserv=@p2,nbpractuel=1 where id_piece=@p0 and num_serie=@p1", piece, ns, elem)
    End Sub
End Class
