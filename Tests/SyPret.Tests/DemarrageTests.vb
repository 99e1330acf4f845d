''' <summary>J1 : démarrage de SyPret, lecture de SyPret.ini, connexion.</summary>
Public Class DemarrageTests

    <Fact>
    Public Sub J1_ConnexionSYP_AfficheLesModules()
        Dim p As Pilote = Nothing
        ' Logging in with the SYP account returns the main form.
        Dim f = Pilote.SyPretConnecte(p)
        Using p
            ' After login the module buttons are enabled and the password frame is hidden.
            Assert.True(p.Lire(f, Function() Pilote.Ctl(f, "CmdPiec1").Enabled AndAlso Pilote.Ctl(f, "CmdAnalyses0").Enabled))
            Assert.False(p.Lire(f, Function() Pilote.Ctl(f, "FraMdp").Visible))
        End Using
    End Sub

    <Fact>
    Public Sub J1_MauvaisMotDePasse_Message11()
        ' A Pilote built on the main form's type starts the program without logging in.
        Using p As New Pilote(GetType(SyPret.FrmPrincipale))
            Dim f = p.Fenetre("FrmPrincipale")
            ' Aucun compte n'est proposé : les deux champs sont vides au démarrage.
            Assert.Equal("", p.Lire(f, Function() Pilote.Ctl(f, "TxtMdP0").Text & Pilote.Ctl(f, "TxtMdP1").Text))
            p.Saisir(f, "TxtMdP0", "SYP")
            p.Saisir(f, "TxtMdP1", "FAUX")
            p.Cliquer(f, "CmdVA0")
            ' A wrong password raises message 11 and keeps the password frame visible.
            Dim texte = p.Repondre()
            Assert.Contains(SyPret.LireChaine(11), texte)
            Assert.True(p.Lire(f, Function() Pilote.Ctl(f, "FraMdp").Visible))
        End Using
    End Sub
End Class
