''' <summary>A1 : démarrage d'AdminSyPret, lecture de SyPret.ini, connexion d'un administrateur.</summary>
Public Class AdminDemarrageTests

    <Fact>
    Public Sub A1_ConnexionAdministrateur_OuvreLaFenetreAdmin()
        Dim p As Pilote = Nothing
        Dim f = Pilote.AdminConnecte(p)
        Using p
            Assert.True(p.Lire(f, Function() f.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub A1_MauvaisMotDePasse_Message28()
        Using p As New Pilote(GetType(Admin_SyPret.PasswordForm))
            Dim f = p.Fenetre("PasswordForm")
            ' Aucun compte n'est proposé : les deux champs sont vides au démarrage.
            Assert.Equal("", p.Lire(f, Function() Pilote.Ctl(f, "PasswordTextBox0").Text & Pilote.Ctl(f, "PasswordTextBox1").Text))
            p.Saisir(f, "PasswordTextBox0", "SYP")
            p.Saisir(f, "PasswordTextBox1", "FAUX")
            p.Cliquer(f, "CmdVA0")
            Assert.Contains(Admin_SyPret.LireChaine(28), p.Repondre("CmdOK"))
            Assert.True(p.Fermee("FrmAdmin_Sypret", 1))
        End Using
    End Sub
End Class
