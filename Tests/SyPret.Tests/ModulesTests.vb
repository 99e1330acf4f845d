''' <summary>Chaque module de FrmPrincipale ouvre sa fenêtre (ressources, libellés, grilles) sans erreur.</summary>
Public Class ModulesTests

    <Fact>
    Public Sub ChaqueModule_SOuvreDepuisLeDemarrage()
        Dim p As Pilote = Nothing
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            ' Each entry pairs the main-form button to click with the window it should open, split
            ' on the colon. Hiding each window afterwards keeps it from covering the main form
            ' before the next module is opened.
            For Each module_ In {"CmdEnvi0:FrmParametres", "CmdEnvi1:FrmElements", "CmdEnvi2:FrmTiers", "CmdEnvi3:FrmPieces",
                                 "CmdPiec1:FrmMagasins", "CmdPiec2:FrmCommandes", "CmdAcqui0:FrmReparations",
                                 "CmdAcqui1:FrmGestionBS", "CmdAnalyses0:FrmHisto"}
                Dim t = module_.Split(":"c)
                p.Cliquer(f, t(0))
                Dim w = p.Fenetre(t(1))
                Assert.Empty(p.Alertes())
                ' Both checks run for every module: no alert may be pending, and the window title
                ' must not be empty.
                Assert.NotEqual("", p.Lire(w, Function() w.Text))
                p.Sur(w, Sub() w.Hide())
            Next
        End Using
    End Sub
End Class
