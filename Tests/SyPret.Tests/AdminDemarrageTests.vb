''' <summary>A1 : démarrage d'AdminSyPret, lecture de SyPret.ini, connexion d'un administrateur.</summary>
Public Class AdminDemarrageTests

    <Fact>
    Public Sub A1_ConnexionAdministrateur_OuvreLaFenetreAdmin()
        Using p As New Pilote(GetType(Admin_SyPret.PasswordForm))
            Dim f = p.Fenetre("PasswordForm")
            p.Saisir(f, "PasswordTextBox0", "syp")
            p.Saisir(f, "PasswordTextBox1", "syp")
            p.Cliquer(f, "CmdVA0")
            p.Fenetre("FrmAdmin_Sypret")
        End Using
    End Sub

    <Fact>
    Public Sub A1_MauvaisMotDePasse_Message28()
        Using p As New Pilote(GetType(Admin_SyPret.PasswordForm))
            Dim f = p.Fenetre("PasswordForm")
            p.Saisir(f, "PasswordTextBox0", "SYP")
            p.Saisir(f, "PasswordTextBox1", "FAUX")
            p.Cliquer(f, "CmdVA0")
            Assert.Contains(Admin_SyPret.LireChaine(28), p.Repondre("CmdOK"))
            Assert.True(p.Fermee("FrmAdmin_Sypret", 1))
        End Using
    End Sub
End Class
