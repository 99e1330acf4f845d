Imports System.Drawing
Imports System.Threading

''' <summary>A2 à A9 : les travaux d'AdminSyPret, depuis son démarrage.</summary>
Public Class AdminTests

    ''' <summary>Répond à la question de Dialogue (MsgBox, fenêtre MessageBox de Mono) par le bouton de ce texte.</summary>
    Private Shared Sub RepondreMsgBox(p As Pilote, bouton As String)
        ' The question can appear some time after the click that causes it, so the open windows
        ' are polled every 100 ms for up to 30 seconds.
        Dim fin = DateTime.Now.AddSeconds(30)
        Do
            ' ToList takes a snapshot, because windows can open or close on the application thread
            ' while this loop runs on the test's thread.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If f.Visible AndAlso f.GetType().Name = "MessageBoxForm" Then
                    ' The "&" mnemonic markers are removed before comparing button texts. First
                    ' throws if no button has the requested text, which fails the test instead of
                    ' waiting.
                    Dim b = f.Controls.OfType(Of Button)().First(Function(x) x.Text.Replace("&", "") = bouton)
                    ' BeginInvoke posts the click to the thread that owns the message box, and
                    ' does not wait for the answer's effects.
                    f.BeginInvoke(New Action(Sub() b.PerformClick()))
                    ' The helper returns only after Pilote.Fermee has been given the box's name,
                    ' so the next step does not find the same box again.
                    p.Fermee(f.Name, 10)
                    Return
                End If
            Next
            Thread.Sleep(100)
        Loop While DateTime.Now < fin
        Throw New TimeoutException("Aucune question MsgBox")
    End Sub

    ''' <summary>Clic sur un contrôle sans PerformClick (étiquette).</summary>
    Private Shared Sub ClicEtiquette(p As Pilote, f As Form, nom As String)
        ' A label has no PerformClick, so its OnClick is raised directly, on the form's thread
        ' through p.Sur.
        p.Sur(f, Sub() Pilote.Evenement(Pilote.Ctl(f, nom), "OnClick", EventArgs.Empty))
    End Sub

    Private Shared Function Texte(p As Pilote, f As Form, nom As String) As String
        Return p.Lire(f, Function() Pilote.Ctl(f, nom).Text)
    End Function

    Private Shared Sub Cocher(p As Pilote, f As Form, nom As String, Optional valeur As Boolean = True)
        ' The cast to Object makes the assignment late-bound, so the same helper works for
        ' CheckBox and RadioButton. Both have Checked, but their common base ButtonBase does not.
        p.Sur(f, Sub() DirectCast(Pilote.Ctl(f, nom), Object).Checked = valeur)
    End Sub

    ''' <summary>Sélectionne dans une ListView l'élément de ce texte, comme un clic.</summary>
    Private Shared Sub ChoisirDansListe(p As Pilote, f As Form, liste As String, texte As String)
        p.Sur(f, Sub()
                     Dim l = DirectCast(Pilote.Ctl(f, liste), ListView)
                     ' First throws when no item has this text, so a missing row fails the test at
                     ' once.
                     Dim it = l.Items.Cast(Of ListViewItem)().First(Function(x) x.Text = texte)
                     ' FocusedItem is set as well as Selected, because a real click changes both
                     ' and the form may read either.
                     l.FocusedItem = it
                     it.Selected = True
                 End Sub)
    End Sub

    <Fact>
    Public Sub A9_PanneauConnexion_AfficheSyPretIni()
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Using p
            p.Cliquer(f, "_TlbPrincipale_Button1")
            Assert.Equal("sypret", Texte(p, f, "TxtBdd0"))
            ' The expected address is built from Pilote.Port, the port the database runs on for
            ' these tests.
            Assert.Equal("localhost:" & Pilote.Port & "/sypret", Texte(p, f, "TxtBdd1"))
            Assert.Equal("sypret", Texte(p, f, "TxtBdd2"))
            Assert.Equal("sypret", Texte(p, f, "TxtBdd3"))
            ' Annuler remet les valeurs lues
            p.Saisir(f, "TxtBdd1", "autre:1/x")
            ' CmdVA1 is pressed after editing TxtBdd1, so the assertion that follows shows the
            ' read value restored over the typed one.
            p.Cliquer(f, "CmdVA1")
            Assert.Equal("localhost:" & Pilote.Port & "/sypret", Texte(p, f, "TxtBdd1"))
        End Using
    End Sub

    <Fact>
    Public Sub A2_Purge_SupprimeHistoriqueEtSoldesAvantLaDate()
        Pilote.BaseNeuve()
        ' The purge limit entered below is 1 January 2001, so "vieux" falls before it and "recent"
        ' falls after it.
        Dim vieux = New Date(2000, 6, 1), recent = New Date(2001, 6, 1)
        Pilote.Executer("insert into mvts_pieces(id_piece,date_ev) values('ADM-PURGE1',@p0),('ADM-PURGE2',@p1)", vieux, recent)
        ' Both orders are older than the limit but differ in etat_cde (5 and 1). Only ADM-C1 is
        ' expected to be deleted, so the state matters as well as the date.
        Pilote.Executer("insert into commandes(n_cde,etat_cde,dcde,mt_cde) values('ADM-C1',5,@p0,0),('ADM-C2',1,@p0,0)", vieux)
        Pilote.Executer("insert into reparations(id_repa,etat,dc_repa) values('ADM-R1',3,@p0)", vieux)
        Pilote.Executer("insert into elements(id_elem,pn1,niv,utilisable,int_ext) values('ADM-E','ADM-E',1,1,0)")
        Pilote.Executer("insert into prets(id_elem,num_pr,etat,dcrea_bs) values('ADM-E','ADM-B1',3,@p0)", vieux)
        Pilote.Executer("insert into lignes_prets(id_elem,num_pr,nl_pr,etat) values('ADM-E','ADM-B1',1,3)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Using p
            p.Cliquer(f, "_TlbPrincipale_Button5")
            ' ToShortDateString writes the date in the current culture's short format before it is
            ' typed into the field.
            Cocher(p, f, "ChkPurge0") : p.Saisir(f, "TxtPurge2", New Date(2001, 1, 1).ToShortDateString())
            Cocher(p, f, "ChkPurge1") : p.Saisir(f, "TxtPurge3", New Date(2001, 1, 1).ToShortDateString())
            p.Cliquer(f, "CmdVA0")
            ' Each of the two purges asks for its own confirmation. Here message 110 follows the
            ' first and message 111 follows the second.
            RepondreMsgBox(p, "Yes")
            Assert.Contains(Admin_SyPret.LireChaine(110), p.Repondre("CmdOK"))
            RepondreMsgBox(p, "Yes")
            Assert.Contains(Admin_SyPret.LireChaine(111), p.Repondre("CmdOK"))
        End Using
        Assert.Equal(0L, Pilote.Valeur("select count(*) from mvts_pieces where id_piece='ADM-PURGE1'"))
        Assert.Equal(1L, Pilote.Valeur("select count(*) from mvts_pieces where id_piece='ADM-PURGE2'"))
        Assert.Equal(0L, Pilote.Valeur("select count(*) from commandes where n_cde='ADM-C1'"))
        Assert.Equal(1L, Pilote.Valeur("select count(*) from commandes where n_cde='ADM-C2'"))
        Assert.Equal(0L, Pilote.Valeur("select count(*) from reparations where id_repa='ADM-R1'"))
        Assert.Equal(0L, Pilote.Valeur("select count(*) from prets where num_pr='ADM-B1'"))
        Assert.Equal(0L, Pilote.Valeur("select count(*) from lignes_prets where num_pr='ADM-B1'"))
        ' A successful purge also records its limit date in configuration, one column per purge.
        Assert.Equal(New Date(2001, 1, 1), Pilote.Valeur("select limsuprhisto from configuration"))
        Assert.Equal(New Date(2001, 1, 1), Pilote.Valeur("select limsuprcde from configuration"))
    End Sub

    <Fact>
    Public Sub A4_Utilisateurs_CreerModifierSupprimer()
        ' deux utilisateurs de même nom, sans prénom (id = mot de passe & nom)
        Pilote.Executer("insert into utilisateurs select m || 'ADMSEUL','ADMSEUL','',m,0,0,droits,0,null,null,null,0 from utilisateurs,(values ('P1'),('P2')) v(m) where nom='SYP'")
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Using p
            p.Cliquer(f, "_TlbPrincipale_Button8")
            p.Cliquer(f, "_TlbUtil_Button1")
            ' The name is typed in lower case, but the row is searched as ADMTEST with id
            ' MDPAADMTEST (password then name).
            p.Saisir(f, "TxtUtil0", "admtest")
            p.Saisir(f, "TxtUtil1", "Alice")
            p.Saisir(f, "TxtUtil2", "MDPA")
            p.Saisir(f, "TxtUtil5", "alice@localhost")
            Cocher(p, f, "ChkIdUtil3")
            ClicEtiquette(p, f, "LblDroitsM1_0")
            ' LblDroitsM4_0 is clicked twice in a row, and the expected rights string reflects
            ' both clicks.
            ClicEtiquette(p, f, "LblDroitsM4_0") : ClicEtiquette(p, f, "LblDroitsM4_0")
            p.Cliquer(f, "CmdVA0")
            Dim cree = " from utilisateurs where id_util='MDPAADMTEST' and nom='ADMTEST' and prenom='Alice' and dr_admin=1 and imprime=0 and email='alice@localhost'"
            ' The count is checked through p.Attendre rather than once right after the click.
            Assert.True(p.Attendre(f, Function() CLng(Pilote.Valeur("select count(*)" & cree)) = 1))
            ' droits : rouge (0) pour le 1er module, bleu (2) pour l'administration, vert (1) ailleurs
            Assert.Equal("0111" & New String("0"c, 6) & "11" & New String("0"c, 8) & "11" & New String("0"c, 8) & "2" & New String("0"c, 29), Pilote.Valeur("select droits" & cree))

            ChoisirDansListe(p, f, "LstvUtil", "ADMTEST")
            p.Cliquer(f, "_TlbUtil_Button3")
            p.Saisir(f, "TxtUtil2", "MDPB")
            ' The password changes to MDPB. The id is rebuilt from it, so the row is then found as
            ' MDPBADMTEST.
            p.Saisir(f, "TxtUtil4", "0600")
            Cocher(p, f, "ChkIdUtil1")
            p.Cliquer(f, "CmdVA0")
            Assert.True(p.Attendre(f, Function() CLng(Pilote.Valeur("select count(*) from utilisateurs where id_util='MDPBADMTEST' and mdp='MDPB' and numport='0600' and imprime=1")) = 1))

            ChoisirDansListe(p, f, "LstvUtil", "ADMTEST")
            p.Cliquer(f, "_TlbUtil_Button5")
            RepondreMsgBox(p, "Yes")
            ' After the deletion is confirmed, success is judged by ADMTEST leaving the ListView.
            Assert.True(p.Attendre(f, Function() Not DirectCast(Pilote.Ctl(f, "LstvUtil"), ListView).Items.Cast(Of ListViewItem)().Any(Function(x) x.Text = "ADMTEST")))

            ' sans prénom, seul l'utilisateur affiché est supprimé
            ChoisirDansListe(p, f, "LstvUtil", "ADMSEUL")
            p.Cliquer(f, "_TlbUtil_Button5")
            RepondreMsgBox(p, "Yes")
            ' The wait only needs the count to drop below 2. The check after the Using block then
            ' requires exactly one ADMSEUL row left.
            Assert.True(p.Attendre(f, Function() CLng(Pilote.Valeur("select count(*) from utilisateurs where nom='ADMSEUL'")) < 2))
        End Using
        Assert.Equal(0L, Pilote.Valeur("select count(*) from utilisateurs where nom='ADMTEST'"))
        Assert.Equal(1L, Pilote.Valeur("select count(*) from utilisateurs where nom='ADMSEUL'"))
    End Sub

    <Fact>
    Public Sub A3_Messagerie_EnregistreLeServeurSmtp()
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Try
            Using p
                p.Cliquer(f, "_TlbPrincipale_Button7")
                ' The field's initial text must match conf_email, showing the frame is filled from
                ' the database.
                Assert.Equal(Pilote.Valeur("select server_smtp from conf_email"), Texte(p, f, "TxtEmail0"))
                p.Saisir(f, "TxtEmail0", "smtp.adm.test")
                Cocher(p, f, "ChkAuth")
                p.Saisir(f, "TxtEmail1", "admuser")
                p.Saisir(f, "TxtEmail2", "admpass")
                p.Saisir(f, "TxtEmail3", "2525")
                p.Cliquer(f, "CmdVA0")
                ' typeenvoi=0 is the value expected after saving an SMTP server with
                ' authentication.
                Assert.True(p.Attendre(f, Function() CLng(Pilote.Valeur("select count(*) from conf_email where typeenvoi=0 and server_smtp='smtp.adm.test' and numportsmtp=2525 and auth=1 and user_smtp='admuser' and passw_smtp='admpass'")) = 1))
            End Using
        Finally
            ' Finally puts conf_email back even if an assertion fails, because this test does not
            ' start from BaseNeuve.
            Pilote.Executer("update conf_email set typeenvoi=0,server_smtp='localhost',numportsmtp=25,auth=0,user_smtp=null,passw_smtp=null")
        End Try
    End Sub

    <Fact>
    Public Sub A5_VocabulaireParametresRelances_Enregistres()
        Pilote.BaseNeuve()
        ' The original zone name and util_cb are kept so that Finally can restore them.
        Dim zone = Pilote.Valeur("select nom_zone from vocab"), cb = Pilote.Valeur("select util_cb from configuration")
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Try
            Using p
                p.Cliquer(f, "ToolStripButton7")
                Assert.Equal(zone, Texte(p, f, "TxtVocab1"))
                ' une case cochée sans valider est relue de la base au retour sur le cadre
                Cocher(p, f, "ChkTarifs")
                p.Cliquer(f, "_TlbPrincipale_Button1")
                p.Cliquer(f, "ToolStripButton7")
                p.Saisir(f, "TxtVocab1", "Secteur ADM")
                Cocher(p, f, "ChkCodesBarres")
                p.Saisir(f, "TxtParam0", "/tmp/adm-echange")
                Cocher(p, f, "chkRelAuto")
                p.Saisir(f, "txtJret", "0")
                p.Saisir(f, "TxtRel1", "Retour ADM proche")
                p.Cliquer(f, "CmdVA0")
                ' un nombre de jours nul ou négatif devient 1
                Assert.True(p.Attendre(f, Function() Pilote.Ctl(f, "txtJret").Text = "1"))
            End Using
            Assert.Equal("Secteur ADM", Pilote.Valeur("select nom_zone from vocab"))
            ' rspplages=0 shows that ChkTarifs, checked earlier but never saved, was not written.
            ' util_cb=2 is what checking ChkCodesBarres stores.
            Assert.Equal(1L, Pilote.Valeur("select count(*) from configuration where util_cb=2 and rspplages=0 and repechange='/tmp/adm-echange'"))
            Assert.Equal(1L, Pilote.Valeur("select count(*) from relancesauto where gestrelauto=1 and nbjanticip=1 and txtrelanticip='Retour ADM proche'"))
        Finally
            ' The changed settings are restored in Finally because later tests read the same rows.
            Pilote.Executer("update vocab set nom_zone=@p0", zone)
            Pilote.Executer("update configuration set util_cb=@p0,rspplages=0,repechange=null", cb)
            Pilote.Executer("update relancesauto set gestrelauto=0,nbjanticip=0,txtrelanticip=null")
        End Try
    End Sub

    <Fact>
    Public Sub A6_ExportXML_QuatreFichiersDesTables()
        Pilote.BaseNeuve()
        ' Two contributors are inserted; only ADM-I1 has present=1.
        Pilote.Executer("insert into intervenants(idinterv,nominterv,printerv,present) values('ADM-I1','DURAND','Paul',1),('ADM-I2','MARTIN','Luc',0)")
        Pilote.Executer("insert into elements(id_elem,des_elem,utilisable,niv,int_ext,pn1) values('ADM-X1','Banc ADM',1,1,0,'ADM-X1')")
        Pilote.Executer("insert into magasins(id_mag,lib_mag) values('ADM-M','Magasin ADM')")
        Pilote.Executer("insert into ad_stockage(id_mag,id_adr,des_adr) values('ADM-M','ADM-A1','Etagère ADM')")
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Using p
            Dim dossier = Path.Combine(p.Dossier, "xml")
            Directory.CreateDirectory(dossier)
            p.Cliquer(f, "ToolStripButton7")
            ' CmdXML is on the second tab of TbsParam, so that tab is selected on the form's
            ' thread first.
            p.Sur(f, Sub() DirectCast(Pilote.Ctl(f, "TbsParam"), TabControl).SelectedIndex = 1)
            p.Cliquer(f, "CmdXML")
            Dim x = p.Fenetre("FrmTransfertXML")
            p.Saisir(x, "txtChemin", dossier)
            p.Cliquer(x, "CmdVA0")
            ' Message 202 must appear before the files are read.
            Assert.Contains(Admin_SyPret.LireChaine(202), p.Repondre("CmdOK"))
            ' Each exported file is read back into a DataSet, and its first table is checked.
            Dim lire = Function(nom As String)
                           Dim ds As New DataSet
                           ds.ReadXml(Path.Combine(dossier, nom))
                           Return ds.Tables(0)
                       End Function
            Dim interv = lire("SyPret_Intervenants.xml")
            Assert.Equal("DURAND", interv.Select("idinterv='ADM-I1'")(0)("nominterv"))
            ' ADM-I2, with present=0, is absent from the export, while ADM-I1 is there.
            Assert.Empty(interv.Select("idinterv='ADM-I2'"))
            Assert.Equal("Bon état", lire("SyPret_Etats.xml").Select("id_etat='BON'")(0)("des_etat"))
            Assert.Equal("Banc ADM", lire("SyPret_Destinations.xml").Select("id_elem='ADM-X1'")(0)("des_elem"))
            ' Each row of the stores file carries both the store id and the address id.
            Assert.Single(lire("SyPret_Magasins.xml").Select("id_mag='ADM-M' and id_adr='ADM-A1'"))
        End Using
    End Sub

    <Fact>
    Public Sub A8_ModelesImpression_CreerModifierSupprimer()
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Using p
            p.Cliquer(f, "ToolStripButton2")
            Dim trv = DirectCast(Pilote.Ctl(f, "TrvModImp"), TreeView)
            ' M1F1 must be the selected node before the new model is created.
            ChoisirNoeud(p, f, trv, "M1F1")
            p.Cliquer(f, "_TlbModeles_Button1")
            p.Saisir(f, "TxtModImp0", "ADM-Modèle")
            p.Saisir(f, "TxtModImp1", "/tmp/adm.tex")
            Cocher(p, f, "RdbModImp1")
            p.Cliquer(f, "CmdVA0")
            Assert.True(p.Attendre(f, Function() trv.Nodes.Find("ADM-Modèle", True).Length = 1))
            ' With RdbModImp1 checked, num_mod is saved as -3. After editing with RdbModImp0 it
            ' becomes 3, so the radio choice sets only the sign here.
            Assert.Equal(-3, Pilote.Valeur("select num_mod from modeles_imp where modele='ADM-Modèle' and fichier='/tmp/adm.tex'"))

            ChoisirNoeud(p, f, trv, "ADM-Modèle")
            p.Cliquer(f, "_TlbModeles_Button3")
            p.Saisir(f, "TxtModImp1", "/tmp/adm2.tex")
            Cocher(p, f, "RdbModImp0")
            p.Cliquer(f, "CmdVA0")
            Assert.True(p.Attendre(f, Function() CLng(Pilote.Valeur("select count(*) from modeles_imp where modele='ADM-Modèle' and fichier='/tmp/adm2.tex' and num_mod=3")) = 1))

            ' No node is chosen again here; the deletion acts on ADM-Modèle, selected before the
            ' edit.
            p.Cliquer(f, "_TlbModeles_Button5")
            RepondreMsgBox(p, "Yes")
            Assert.True(p.Attendre(f, Function() trv.Nodes.Find("ADM-Modèle", True).Length = 0))
        End Using
        Assert.Equal(0L, Pilote.Valeur("select count(*) from modeles_imp where modele='ADM-Modèle'"))
    End Sub

    <Fact>
    Public Sub A7_FormatsEtiquettes_CreerModifierTesterSupprimer()
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Using p
            p.Cliquer(f, "ToolStripButton3")
            p.Cliquer(f, "_TlbCB_Button1")
            p.Saisir(f, "TxtCB0", "admcb1")
            ' The ten values go to TxtCB1 to TxtCB10 in order. TxtCB2 holds the number of label
            ' rows, as the edit to 7 below shows.
            Dim valeurs = {"1", "8", "3", "10", "5", "30", "60", "2", "5", "10"}
            For i = 1 To 10
                p.Saisir(f, "TxtCB" & i, valeurs(i - 1))
            Next
            ' ligne 1 : identifiant, ligne 2 : barres, ligne 3 : désignation
            Cocher(p, f, "RdbCodif0")
            Cocher(p, f, "ChkVoir0") : p.Saisir(f, "TxtPosition0", "2")
            Cocher(p, f, "ChkVoir2") : p.Saisir(f, "TxtPosition2", "1")
            ' ChkVoir0 (position 2) is stored in v_barres, ChkVoir2 (position 1) in v_id, and
            ' ChkVoir3 (position 3) in v_des. ChkVoir1 stays unchecked, which gives v_cbarres=0.
            Cocher(p, f, "ChkVoir3") : p.Saisir(f, "TxtPosition3", "3")
            p.Cliquer(f, "CmdVA0")
            ' The id typed as admcb1 is stored upper-cased as ADMCB1.
            Assert.True(p.Attendre(f, Function() CLng(Pilote.Valeur("select count(*) from mod_cb where id_modcb='ADMCB1' and rg_mod=1 and codif=0 and t_pap=1 and o_pap=0 and nblignes=8 and nbcol=3 and larg_etiq=60 and ht_etiq=30 and marge_sup=10 and marge_gau=5 and esp_hz=5 and esp_vert=2 and ht_barres=10 and v_barres=2 and v_cbarres=0 and v_id=1 and v_des=3")) = 1))

            ChoisirDansListe(p, f, "LstvCB", "ADMCB1")
            p.Cliquer(f, "_TlbCB_Button3")
            p.Saisir(f, "TxtCB2", "7")
            p.Cliquer(f, "CmdVA0")
            Assert.True(p.Attendre(f, Function() CLng(Pilote.Valeur("select count(*) from mod_cb where id_modcb='ADMCB1' and nblignes=7")) = 1))

            ChoisirDansListe(p, f, "LstvCB", "ADMCB1")
            p.Cliquer(f, "_TlbCB_Button7")
            Dim apercu = p.Fenetre("FrmCBAperCodeBarres")
            ' The preview image is copied into a new Bitmap on the form's thread, so the test can
            ' read its pixels afterwards.
            Dim etiquette = p.Lire(apercu, Function() New Bitmap(Pilote.Ctl(apercu, "CtlCB").BackgroundImage))
            Dim sombre As Func(Of Color, Boolean) = Function(c) c.GetBrightness() < 0.5
            ' A label 60 wide and 30 high should preview at a width-to-height ratio of about 2.
            Assert.InRange(etiquette.Width / etiquette.Height, 1.9, 2.1)
            ' les 40 barres du Code 39 de *SYPRET* sur la ligne 2, du texte sur les lignes 1 et 3
            Assert.Equal(40, Traits(etiquette, etiquette.Height \ 2, False, sombre))
            ' The rows at 1/6 and 5/6 of the height cross the first and third text lines. And
            ' evaluates both counts.
            Assert.True(Traits(etiquette, etiquette.Height \ 6, False, sombre) > 0 And Traits(etiquette, etiquette.Height * 5 \ 6, False, sombre) > 0)
            ' Only after the preview is closed is the A4 sheet window looked for.
            p.Sur(apercu, Sub() apercu.Close())
            Dim feuille = p.Fenetre("FrmCBAperPap")
            Assert.Equal("ADMCB1", p.Lire(feuille, Function() feuille.Text))
            ' The pause gives the sheet time to paint, because Ecran copies what is on the screen,
            ' not the control's own bitmap.
            Thread.Sleep(500)
            ' la feuille A4 : 7 lignes d'étiquettes (bords verts, haut sous la marge rouge) sur la 2e colonne
            Dim papier = Ecran(p, feuille, Pilote.Ctl(feuille, "PictPapier"))
            ' The column sits at 100/210 of the width, which is 100 mm on the 210 mm sheet. With a
            ' 5 mm margin, 60 mm labels and 5 mm spacing, the second column runs from 70 to 130
            ' mm. Seven labels with a coloured top and bottom edge each give 14 crossings, where
            ' red or green makes R and G differ by more than 60.
            Assert.Equal(14, Traits(papier, papier.Width * 100 \ 210, True, Function(c) Math.Abs(CInt(c.R) - c.G) > 60))
            p.Sur(feuille, Sub() feuille.Close())

            ChoisirDansListe(p, f, "LstvCB", "ADMCB1")
            p.Cliquer(f, "_TlbCB_Button5")
            RepondreMsgBox(p, "Yes")
            Assert.True(p.Attendre(f, Function() CLng(Pilote.Valeur("select count(*) from mod_cb where id_modcb='ADMCB1'")) = 0))
        End Using
    End Sub

    <Fact>
    Public Sub A2_PurgeNonConfirmee_RienSupprime()
        Pilote.BaseNeuve()
        ' This movement falls before the 2002 limit used below, so a confirmed purge would delete
        ' it.
        Pilote.Executer("insert into mvts_pieces(id_piece,date_ev) values('ADM-GARDE',@p0)", New Date(2001, 6, 1))
        Dim limite = Pilote.Valeur("select limsuprhisto from configuration")
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Using p
            p.Cliquer(f, "_TlbPrincipale_Button5")
            Cocher(p, f, "ChkPurge0") : p.Saisir(f, "TxtPurge2", New Date(2002, 1, 1).ToShortDateString())
            p.Cliquer(f, "CmdVA0")
            RepondreMsgBox(p, "No")
            ' Answering No brings no message to wait for, so a fixed pause stands in before the
            ' database is checked.
            Thread.Sleep(500)
        End Using
        Assert.Equal(1L, Pilote.Valeur("select count(*) from mvts_pieces where id_piece='ADM-GARDE'"))
        ' Refusing the purge also leaves the stored limit date unchanged.
        Assert.Equal(limite, Pilote.Valeur("select limsuprhisto from configuration"))
    End Sub

    <Fact>
    Public Sub A3_EnvoiParProgramme_EnregistreLaCommande()
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Try
            Using p
                p.Cliquer(f, "_TlbPrincipale_Button7")
                Cocher(p, f, "RdbMethMess2")
                p.Saisir(f, "TxtEmail4", "envoi-adm")
                p.Saisir(f, "TxtEmail5", "-a")
                p.Saisir(f, "TxtEmail7", "-s")
                ' TxtEmail6 is left empty, and phrase_corps is expected to be stored as null.
                p.Saisir(f, "TxtEmail11", ";")
                p.Cliquer(f, "CmdVA0")
                Assert.True(p.Attendre(f, Function() CLng(Pilote.Valeur("select count(*) from conf_email where typeenvoi=2 and phrase_cde='envoi-adm' and phrase_desti='-a' and phrase_sujet='-s' and phrase_corps is null and sep_desti=';'")) = 1))
            End Using
        Finally
            ' The program-send settings are cleared in Finally, and typeenvoi goes back to 0.
            Pilote.Executer("update conf_email set typeenvoi=0,phrase_cde=null,phrase_desti=null,phrase_sujet=null,sep_desti=','")
        End Try
    End Sub

    <Fact>
    Public Sub A4_UtilisateurIncompletOuEnDouble_Refuse()
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Using p
            p.Cliquer(f, "_TlbPrincipale_Button8")
            p.Cliquer(f, "_TlbUtil_Button1")
            ' A name and password with no first name are refused with message 84.
            p.Saisir(f, "TxtUtil0", "syp")
            p.Saisir(f, "TxtUtil2", "AUTRE")
            p.Cliquer(f, "CmdVA0")
            Assert.Contains(Admin_SyPret.LireChaine(84), p.Repondre("CmdOK"))
            ' même nom et prénom que l'administrateur SYP
            p.Saisir(f, "TxtUtil1", "Administrateur")
            p.Cliquer(f, "CmdVA0")
            Assert.Contains(Admin_SyPret.LireChaine(85), p.Repondre("CmdOK"))
        End Using
        Assert.Equal(1L, Pilote.Valeur("select count(*) from utilisateurs where nom='SYP'"))
    End Sub

    <Fact>
    Public Sub A7_FormatNonNumeriqueRefuse_FeuilleTropLargeSignalee()
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Try
            Using p
                p.Cliquer(f, "ToolStripButton3")
                p.Cliquer(f, "_TlbCB_Button1")
                p.Saisir(f, "TxtCB0", "admcb2")
                ' 4 colonnes de 60 mm : 245 mm, plus large que l'A4
                Dim valeurs = {"2", "x", "4", "10", "5", "30", "60", "2", "5", "10"}
                For i = 1 To 10
                    p.Saisir(f, "TxtCB" & i, valeurs(i - 1))
                Next
                p.Cliquer(f, "CmdVA0")
                Assert.Contains(Admin_SyPret.LireChaine(163), p.Repondre("CmdOK"))
                Assert.Equal(0L, Pilote.Valeur("select count(*) from mod_cb where id_modcb='ADMCB2'"))
                ' With 8 in place of "x", the same too-wide format is saved, and the problem only
                ' shows up at preview time.
                p.Saisir(f, "TxtCB2", "8")
                p.Cliquer(f, "CmdVA0")
                Assert.True(p.Attendre(f, Function() CLng(Pilote.Valeur("select count(*) from mod_cb where id_modcb='ADMCB2'")) = 1))
                ChoisirDansListe(p, f, "LstvCB", "ADMCB2")
                p.Cliquer(f, "_TlbCB_Button7")
                Dim apercu = p.Fenetre("FrmCBAperCodeBarres")
                p.Sur(apercu, Sub() apercu.Close())
                ' After the preview closes, message 167 reports the sheet problem, and the sheet
                ' window does not take ADMCB2 as its title.
                Assert.Contains(Admin_SyPret.LireChaine(167), p.Repondre("CmdOK"))
                Dim feuille = p.Fenetre("FrmCBAperPap")
                Assert.NotEqual("ADMCB2", p.Lire(feuille, Function() feuille.Text))
                p.Sur(feuille, Sub() feuille.Close())
            End Using
        Finally
            ' The format is removed in Finally, whether or not the assertions passed.
            Pilote.Executer("delete from mod_cb where id_modcb='ADMCB2'")
        End Try
    End Sub

    <Fact>
    Public Sub A8_ModeleDeMemeNom_Refuse()
        Pilote.BaseNeuve()
        ' A model named ADM-DOUBLE already exists, pointing to a.tex.
        Pilote.Executer("insert into modeles_imp values('ADM-DOUBLE','a.tex',4)")
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Using p
            p.Cliquer(f, "ToolStripButton2")
            ChoisirNoeud(p, f, DirectCast(Pilote.Ctl(f, "TrvModImp"), TreeView), "M1F1")
            p.Cliquer(f, "_TlbModeles_Button1")
            p.Saisir(f, "TxtModImp0", "ADM-DOUBLE")
            p.Saisir(f, "TxtModImp1", "b.tex")
            p.Cliquer(f, "CmdVA0")
            Assert.Contains(Admin_SyPret.LireChaine(101), p.Repondre("CmdOK"))
        End Using
        ' string_agg returning only a.tex proves no second row was added and the existing file was
        ' not replaced by b.tex.
        Assert.Equal("a.tex", Pilote.Valeur("select string_agg(fichier, ',') from modeles_imp where modele='ADM-DOUBLE'"))
    End Sub
End Class

''' <summary>Aides des tests d'AdminSyPret et des étiquettes : arbre, écran, traits d'une image.</summary>
Friend Module OutilsFenetres

    ''' <summary>
    ''' Sélectionne un nœud de l'arbre comme un clic. Entre BeginUpdate et EndUpdate, le TreeView de Mono
    ''' ne fait pas défiler l'écran en dépliant le parent : ce défilement attend un événement X que la
    ''' boucle d'un programme démarré par un test précédent peut prendre, et bloque alors.
    ''' </summary>
    Friend Sub ChoisirNoeud(p As Pilote, f As Form, arbre As TreeView, cle As String)
        p.Sur(f, Sub()
                     arbre.BeginUpdate()
                     ' Find searches all levels. Indexing (0) throws when no node has this key,
                     ' and takes the first node when several do.
                     arbre.SelectedNode = arbre.Nodes.Find(cle, True)(0)
                     arbre.EndUpdate()
                 End Sub)
    End Sub

    ''' <summary>Nombre de traits de la couleur cherchée croisés le long d'une ligne de l'image (une colonne si vertical).</summary>
    Friend Function Traits(img As Bitmap, pos As Integer, vertical As Boolean, couleur As Func(Of Color, Boolean)) As Integer
        ' "avant" starts False, so a run that touches the first pixel is still counted.
        Dim n = 0, avant = False
        For i = 0 To If(vertical, img.Height, img.Width) - 1
            Dim oui = couleur(If(vertical, img.GetPixel(pos, i), img.GetPixel(i, pos)))
            ' Only an off-to-on change is counted, so each run of matching pixels counts once. For
            ' example, light, dark, dark, light, dark gives 2.
            If oui AndAlso Not avant Then n += 1
            avant = oui
        Next
        Return n
    End Function

    ''' <summary>Ce que l'écran montre d'un contrôle.</summary>
    Friend Function Ecran(p As Pilote, f As Form, c As Control) As Bitmap
        Return p.Lire(f, Function()
                             ' The client area is converted to screen coordinates because
                             ' CopyFromScreen works in screen coordinates.
                             Dim r = c.RectangleToScreen(c.ClientRectangle)
                             Dim b As New Bitmap(r.Width, r.Height)
                             Using g = Graphics.FromImage(b)
                                 ' Whatever is on the screen over the control at that moment is
                                 ' copied, including any window covering it. The caller owns the
                                 ' returned Bitmap.
                                 g.CopyFromScreen(r.Location, Point.Empty, r.Size)
                             End Using
                             Return b
                         End Function)
    End Function
End Module
