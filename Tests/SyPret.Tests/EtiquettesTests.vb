Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Threading

''' <summary>J24 : étiquettes à codes-barres (FrmCBarres), ici celles d'un magasin.</summary>
Public Class EtiquettesTests

    ''' <summary>
    ''' Une imprimante pour le document d'impression de SyPret : Mono n'imprime (ni ne lit le papier) que sur
    ''' une imprimante connue de CUPS. Un cupsd à soi, sur un socket de ce dossier, avec la file « Etiquettes »
    ''' sans pilote (A4) ; CUPS_SERVER le désigne. Rend le processus, à arrêter.
    ''' </summary>
    Private Shared Function ServeurCups(d As String) As Process
        Directory.CreateDirectory(d)
        File.WriteAllText(Path.Combine(d, "cupsd.conf"), "Listen " & d & "/s" & vbLf)
        File.WriteAllText(Path.Combine(d, "cups-files.conf"), String.Join(vbLf, {"ServerRoot", "RequestRoot", "CacheDir", "StateDir"}.Select(Function(k) k & " " & d)) & vbLf &
                          String.Join(vbLf, {"ErrorLog", "AccessLog", "PageLog"}.Select(Function(k) k & " " & d & "/log")) & vbLf & "FileDevice Yes" & vbLf)
        File.WriteAllText(Path.Combine(d, "printers.conf"), "<Printer Etiquettes>" & vbLf & "DeviceURI file:///dev/null" & vbLf & "State Idle" & vbLf & "Accepting Yes" & vbLf & "</Printer>" & vbLf)
        Dim cupsd = Process.Start(New ProcessStartInfo("cupsd", "-f -c " & d & "/cupsd.conf -s " & d & "/cups-files.conf") With {.UseShellExecute = False})
        Dim fin = DateTime.Now.AddSeconds(10)
        Do Until File.Exists(d & "/s") OrElse DateTime.Now > fin
            Thread.Sleep(100)
        Loop
        Environment.SetEnvironmentVariable("CUPS_SERVER", d & "/s")
        Return cupsd
    End Function

    ''' <summary>
    ''' Le modèle ETQ-x (2 lignes de 2 étiquettes 80x40 mm sur A4 ; ligne 1 : identifiant, ligne 2 : barres
    ''' de 15 mm, ligne 3 : désignation), le magasin x-MAG et 3 pièces x-P1 à son adresse A1 ; les codes-barres
    ''' en service. Rend l'ancienne valeur de util_cb.
    ''' </summary>
    Private Shared Function Preparer(x As String) As Object
        Pilote.BaseNeuve()
        Dim utilCb = Pilote.Valeur("select util_cb from configuration")
        Pilote.Executer("update configuration set util_cb=1")
        Pilote.Executer("insert into mod_cb values(@p0,0,0,1,0,2,2,80,40,10,10,5,5,15,2,0,1,3,0,0,0,0,0)", "ETQ-" & x)
        Pilote.Executer("insert into magasins values(@p0,null,'Magasin')", x & "-MAG")
        Pilote.Executer("insert into ad_stockage values(@p0,'A1','Etagère')", x & "-MAG")
        Pilote.Executer("insert into pieces(id_piece,des_piece,qte_stock,unicite,defmag,defadr) values(@p0,'Pièce',3,0,@p1,'A1')", x & "-P1", x & "-MAG")
        Pilote.Executer("insert into stock values(@p0,@p1,'A1',3)", x & "-P1", x & "-MAG")
        Return utilCb
    End Function

    ''' <summary>Remet util_cb et retire le modèle ETQ-x, que FrmCBarres proposerait sinon d'abord aux autres tests.</summary>
    Private Shared Sub Remettre(utilCb As Object, x As String)
        Pilote.Executer("update configuration set util_cb=@p0", utilCb)
        Pilote.Executer("delete from mod_cb where id_modcb=@p0", "ETQ-" & x)
    End Sub

    ''' <summary>Ouvre les étiquettes du magasin x-MAG depuis la fenêtre des magasins, avec le modèle ETQ-x.</summary>
    Private Shared Function Etiquettes(p As Pilote, f As Form, x As String) As SyPret.FrmCBarres
        p.Cliquer(f, "CmdPiec1")
        Dim m = p.Fenetre("FrmMagasins")
        ChoisirNoeud(p, m, Pilote.Ctl(m, "TRVMagasins"), x & "-MAG")
        p.Cliquer(m, "_TlbMagasins_Button9")
        Dim e = DirectCast(p.Fenetre("FrmCBarres"), SyPret.FrmCBarres)
        p.Activer(e)
        p.Sur(e, Sub() e.CboModeles.SelectedItem = "ETQ-" & x)
        Return e
    End Function

    <Fact>
    Public Sub J24_EtiquettesDUnMagasin_ListeApercusImpression()
        Dim utilCb = Preparer("J24")
        Dim cupsd As Process = Nothing
        Dim controleur = SyPret.Imprimante.PrintController, imprimante = SyPret.Imprimante.PrinterSettings.PrinterName
        Dim apercu As New PreviewPrintController
        Dim sombre As Func(Of Color, Boolean) = Function(c) c.GetBrightness() < 0.5
        Dim p As Pilote = Nothing
        Try
            Dim f = Pilote.SyPretConnecte(p)
            Using p
                cupsd = ServeurCups(Path.Combine(p.Dossier, "cups"))
                p.Sur(f, Sub()
                             SyPret.Imprimante.PrinterSettings.PrinterName = "Etiquettes"
                             SyPret.Imprimante.PrintController = apercu
                         End Sub)
                Dim e = Etiquettes(p, f, "J24")
                ' la liste : la pièce du magasin, autant d'étiquettes que sa quantité
                Assert.True(p.Attendre(e, Function() e.C1FGPieces.Rows.Count = 2 AndAlso CStr(e.C1FGPieces(1, 0)) = "J24-P1" AndAlso CInt(e.C1FGPieces(1, 3)) = 3))

                p.Cliquer(e, "_TlbPieces_Button1")
                Dim feuille = p.Fenetre("FrmCBAperPap")
                Thread.Sleep(500)
                Dim papier = Ecran(p, feuille, Pilote.Ctl(feuille, "PictPapier"))
                ' la feuille A4 du modèle : 2 lignes d'étiquettes, 4 bords (verts, le haut sous la marge rouge) sur la 1re colonne
                Assert.Equal("ETQ-J24", p.Lire(feuille, Function() feuille.Text))
                Assert.Equal(4, Traits(papier, papier.Width * 50 \ 210, True, Function(c) Math.Abs(CInt(c.R) - c.G) > 60))
                p.Sur(feuille, Sub() feuille.Close())
                Dim une = p.Fenetre("FrmCBAperCodeBarres")
                Dim etiquette = p.Lire(une, Function() New Bitmap(Pilote.Ctl(une, "ctlCB").BackgroundImage))
                ' une étiquette : les 40 barres du Code 39 de *SYPRET* sur sa ligne du milieu
                Assert.Equal(40, Traits(etiquette, etiquette.Height \ 2, False, sombre))
                p.Sur(une, Sub() une.Close())

                ' impression, la première case de la feuille laissée vide
                p.Cliquer(e, "_TlbPieces_Button3")
                Dim q = p.Fenetre("FrmCBImprime")
                p.Saisir(q, "TxtVNum", "1")
                p.Cliquer(q, "CmdVA0")
                Assert.True(p.Fermee("FrmCBImprime"))
                Dim pages = p.Lire(e, Function() apercu.GetPreviewPageInfo())
                ' une feuille (en 1/100 de pouce) : au milieu des barres de la 1re ligne, la 2e case seule (40 barres) ;
                ' de la 2e ligne, les deux cases (80)
                Assert.Single(pages)
                Dim page = New Bitmap(pages(0).Image)
                Assert.Equal(40, Traits(page, CInt((10 + 20) * 3.937), False, sombre))
                Assert.Equal(80, Traits(page, CInt((10 + 40 + 5 + 20) * 3.937), False, sombre))
            End Using
        Finally
            SyPret.Imprimante.PrintController = controleur
            SyPret.Imprimante.PrinterSettings.PrinterName = imprimante
            Environment.SetEnvironmentVariable("CUPS_SERVER", Nothing)
            If cupsd IsNot Nothing Then cupsd.Kill() : cupsd.WaitForExit()
            Remettre(utilCb, "J24")
        End Try
    End Sub

    <Fact>
    Public Sub J24_CasesASauter_AuMoinsUneFeuille_Refuse()
        Dim utilCb = Preparer("J24R")
        Dim p As Pilote = Nothing
        Try
            Dim f = Pilote.SyPretConnecte(p)
            Using p
                Dim e = Etiquettes(p, f, "J24R")
                Assert.True(p.Attendre(e, Function() e.C1FGPieces.Rows.Count = 2))
                p.Cliquer(e, "_TlbPieces_Button3")
                Dim q = p.Fenetre("FrmCBImprime")
                ' le modèle a 4 cases par feuille : en sauter 4 est refusé, la fenêtre reste ouverte
                p.Saisir(q, "TxtVNum", "4")
                p.Cliquer(q, "CmdVA0")
                Assert.Contains(SyPret.LireChaine(26), p.Repondre())
                Assert.True(p.Lire(q, Function() q.Visible))
                p.Cliquer(q, "CmdVA1")
                Assert.True(p.Fermee("FrmCBImprime"))
            End Using
        Finally
            Remettre(utilCb, "J24R")
        End Try
    End Sub
End Class
