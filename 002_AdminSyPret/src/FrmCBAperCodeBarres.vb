' Builds a barcode label preview from the values currently entered in the main form, then draws it
' and sizes the window around it. The load handler copies the title, sizes and bar height, and the
' choice of encoding. It also copies each field's check box and position and sets text from
' LireChaine. Under Option Strict Off the text-box strings are converted implicitly when assigned.
Option Strict Off
Option Explicit On

Partial Friend Class FrmCBAperCodeBarres

  Private Sub FrmCBAperCodeBarres_Load(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

    Me.Text = vgFrmPrincipale.TxtCB0.Text
    'libellé codé
    CtlCB.ChaineACodifier = "Sypret"
    ' taille code à barres

    CtlCB.LargeurEtiquette = vgFrmPrincipale.TxtCB7.Text
    CtlCB.HauteurEtiquette = vgFrmPrincipale.TxtCB6.Text
    CtlCB.HauteurBarre = vgFrmPrincipale.TxtCB10.Text

    ' These fields come from LireChaine by number and do not depend on any list selection.
    CtlCB.Identifiant = LireChaine(138)
    CtlCB.Adresse = LireChaine(115)
    CtlCB.ChampLibre = LireChaine(165)
    CtlCB.Designation = LireChaine(168)
    CtlCB.ReferenceFab = LireChaine(169)
    CtlCB.NS = LireChaine(187)
    CtlCB.Config = LireChaine(189)

    ' RdbCodif0 checked gives Codification 0, and any other state gives 1.
    If vgFrmPrincipale.RdbCodif0.Checked = True Then
      'Action coché
      CtlCB.Codification = 0
    Else
      'type de code à codifier
      CtlCB.Codification = 1
    End If

    ' Each Voir property is 0 when its check box is clear, otherwise the number in the matching
    ' TxtPosition box; for example, ChkVoir2 checked with TxtPosition2 "3" sets VoirIdentifiant to
    ' 3.
    If vgFrmPrincipale.ChkVoir0.Checked = False Then CtlCB.VoirBarres = 0 _
    Else CtlCB.VoirBarres = vgFrmPrincipale.TxtPosition0.Text

    If vgFrmPrincipale.ChkVoir1.Checked = False Then CtlCB.VoirTxtCodifie = 0 _
    Else CtlCB.VoirTxtCodifie = vgFrmPrincipale.TxtPosition1.Text

    If vgFrmPrincipale.ChkVoir2.Checked = False Then CtlCB.VoirIdentifiant = 0 _
    Else CtlCB.VoirIdentifiant = vgFrmPrincipale.TxtPosition2.Text

    If vgFrmPrincipale.ChkVoir3.Checked = False Then CtlCB.VoirDesignation = 0 _
    Else CtlCB.VoirDesignation = vgFrmPrincipale.TxtPosition3.Text

    If vgFrmPrincipale.ChkVoir4.Checked = False Then CtlCB.VoirRefFabriquant = 0 _
    Else CtlCB.VoirRefFabriquant = vgFrmPrincipale.TxtPosition4.Text

    If vgFrmPrincipale.ChkVoir5.Checked = False Then CtlCB.VoirAdresse = 0 _
    Else CtlCB.VoirAdresse = vgFrmPrincipale.TxtPosition5.Text

    If vgFrmPrincipale.ChkVoir6.Checked = False Then CtlCB.VoirChampLibre = 0 _
    Else CtlCB.VoirChampLibre = vgFrmPrincipale.TxtPosition6.Text

    If vgFrmPrincipale.ChkVoir7.Checked = False Then CtlCB.VoirNS = 0 _
    Else CtlCB.VoirNS = vgFrmPrincipale.TxtPosition7.Text

    If vgFrmPrincipale.ChkVoir8.Checked = False Then CtlCB.VoirConfig = 0 _
    Else CtlCB.VoirConfig = vgFrmPrincipale.TxtPosition8.Text

    ' Dessiner runs after every property above is set, and the window size below is read only
    ' afterwards.
    CtlCB.Dessiner()

    ' Adds 26 to the height and 2 to the width; a control 100 wide and 200 high gives a window 102
    ' wide and 226 high.
    Me.Height = CInt(CtlCB.Height) + 26
    Me.Width = CInt(CtlCB.Width) + 2

  End Sub
End Class
