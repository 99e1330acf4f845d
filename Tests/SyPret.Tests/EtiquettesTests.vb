Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Text
Imports System.Text.RegularExpressions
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

    ''' <summary>
    ''' Les textes d'une feuille PostScript écrite par Mono (cairo), dans leur ordre : chaîne, taille de la
    ''' police et origine de la ligne de base, en points depuis le coin haut gauche de la feuille (cairo
    ''' retourne l'axe vertical et donne chaque police par sa matrice « t 0 0 -t x y Tm »).
    ''' </summary>
    Private Shared Function TextesPostScript(ps As String) As List(Of (Texte As String, Taille As Double, X As Double, Y As Double))
        Dim textes As New List(Of (Texte As String, Taille As Double, X As Double, Y As Double))
        Dim nombre As Func(Of String, Double) = Function(v) Double.Parse(v, Globalization.CultureInfo.InvariantCulture)
        For Each m As Match In Regex.Matches(ps, "(?<t>[0-9.]+) 0 0 -\k<t> (?<x>[0-9.]+) (?<y>[0-9.]+) Tm(?:\s*/\S+ [0-9.]+ Tf)?\s*\[(?<a>(?:\((?:\\.|[^\\)])*\)|[^\](])*)\]\s*TJ")
            Dim texte As New StringBuilder
            For Each c As Match In Regex.Matches(m.Groups("a").Value, "\(((?:\\.|[^\\)])*)\)")
                texte.Append(Regex.Replace(c.Groups(1).Value, "\\([0-7]{1,3}|.)", Function(d) If(Char.IsDigit(d.Groups(1).Value(0)), ChrW(Convert.ToInt32(d.Groups(1).Value, 8)).ToString(), d.Groups(1).Value)))
            Next
            textes.Add((texte.ToString(), nombre(m.Groups("t").Value), nombre(m.Groups("x").Value), nombre(m.Groups("y").Value)))
        Next
        Return textes
    End Function

    <Fact>
    Public Sub J24_EtiquettesDUnMagasin_ListeApercusImpression()
        Dim utilCb = Preparer("J24")
        Dim cupsd As Process = Nothing
        Dim controleur = SyPret.Imprimante.PrintController, imprimante = SyPret.Imprimante.PrinterSettings.PrinterName
        Dim versFichier = SyPret.Imprimante.PrinterSettings.PrintToFile, fichier = SyPret.Imprimante.PrinterSettings.PrintFileName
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

                ' la même impression sur l'imprimante, la feuille PostScript dans un fichier
                Dim feuillePs = Path.Combine(p.Dossier, "etiquettes.ps")
                p.Sur(e, Sub()
                             SyPret.Imprimante.PrintController = New StandardPrintController
                             SyPret.Imprimante.PrinterSettings.PrintToFile = True
                             SyPret.Imprimante.PrinterSettings.PrintFileName = feuillePs
                         End Sub)
                p.Cliquer(e, "_TlbPieces_Button3")
                q = p.Fenetre("FrmCBImprime")
                p.Saisir(q, "TxtVNum", "1")
                p.Cliquer(q, "CmdVA0")
                Assert.True(p.Fermee("FrmCBImprime"))
                Dim ps = File.ReadAllText(feuillePs, Encoding.GetEncoding(28591))
                Assert.Contains("%%Pages: 1" & vbLf, ps)
                ' les 3 étiquettes (cases 2 à 4), chacune son identifiant au-dessus des barres et sa désignation
                ' au-dessous, chaque texte entier, d'un seul tenant : ni coupé en lignes ni en morceaux
                Dim textes = TextesPostScript(ps)
                Assert.Equal(Enumerable.Repeat({"J24-P1", "SyPret démonstration"}, 3).SelectMany(Function(paire) paire), textes.Select(Function(l) l.Texte))
                ' chaque texte dans son rectangle de 80 x 12,5 mm (en haut de l'étiquette et à 27,5 mm du haut) :
                ' centré, il commence dans la moitié gauche ; sa police n'est pas plus haute que le rectangle et
                ' sa ligne de base y passe
                Dim pt As Func(Of Double, Double) = Function(mm) mm * 72 / 25.4
                For i = 0 To textes.Count - 1
                    Dim t = textes(i), cse = i \ 2 + 1
                    Dim gauche = pt(10 + (cse Mod 2) * 85), haut = pt(10 + (cse \ 2) * 45 + If(i Mod 2 = 0, 0, 27.5)), hauteur = pt(12.5)
                    Assert.InRange(t.X, gauche - 1, gauche + pt(40))
                    Assert.InRange(t.Taille, 1, hauteur)
                    Assert.InRange(t.Y, haut, haut + hauteur)
                Next

                ' la liste vidée, l'impression n'a rien à faire : elle va à son terme (la fenêtre d'impression
                ' libérée), sans erreur, et la fenêtre des étiquettes reste en service
                p.Sur(e, Sub() e.C1FGPieces.Row = 1)
                p.Cliquer(e, "_TlbFonctions_Button5")
                Assert.True(p.Attendre(e, Function() e.C1FGPieces.Rows.Count = 1))
                p.Cliquer(e, "_TlbPieces_Button3")
                q = p.Fenetre("FrmCBImprime")
                p.Cliquer(q, "CmdVA0")
                Assert.True(p.Attendre(e, Function() q.IsDisposed, 10))
                Assert.Empty(p.Alertes())
                Assert.True(p.Lire(e, Function() e.Visible))
            End Using
        Finally
            SyPret.Imprimante.PrintController = controleur
            SyPret.Imprimante.PrinterSettings.PrinterName = imprimante
            SyPret.Imprimante.PrinterSettings.PrintToFile = versFichier
            SyPret.Imprimante.PrinterSettings.PrintFileName = fichier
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
