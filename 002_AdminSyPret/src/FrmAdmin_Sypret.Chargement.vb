' Sets up the administration form when it loads and fills text boxes from file and folder browse
' dialogs. The Load handler reads date and time formats from the current culture into shared
' variables and sets every caption from numbered strings via LireChaine. It also loads icons,
' opens the first toolbar page and shows or hides the database connection fields depending on
' TypeBaseDeDonnees. The three click handlers use the same pattern: show a dialog, copy the chosen
' path into a text box only on OK, and swallow any exception in an empty Catch so the text is left
' unchanged.
Imports VB = Microsoft.VisualBasic
Partial Friend Class FrmAdmin_Sypret
	Inherits System.Windows.Forms.Form
    Public WithEvents LblVocab1 As System.Windows.Forms.Label
    Public WithEvents FraMenu0 As System.Windows.Forms.GroupBox
    Public WithEvents TxtBdd3 As System.Windows.Forms.TextBox
    Public WithEvents TxtBdd2 As System.Windows.Forms.TextBox
    Public WithEvents TxtBdd1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Declared WithEvents so that the Handles CmdBdd.Click clause on CmdBdd_Click can bind to it;
    ''' without WithEvents that Handles clause has nothing to attach to.
    ''' </summary>
    Public WithEvents CmdBdd As System.Windows.Forms.Button
    Public WithEvents TxtBdd0 As System.Windows.Forms.TextBox
    Public WithEvents lblbdd3 As System.Windows.Forms.Label
    Public WithEvents lblbdd2 As System.Windows.Forms.Label
    Public WithEvents lblbdd1 As System.Windows.Forms.Label
    Public WithEvents lblbdd0 As System.Windows.Forms.Label
    Public WithEvents LblDroitsM4_0 As System.Windows.Forms.Label
    Public WithEvents LblDroitsM3_1 As System.Windows.Forms.Label
    Public WithEvents LblDroitsM3_0 As System.Windows.Forms.Label
    Public WithEvents LblDroitsM2_1 As System.Windows.Forms.Label
    Public WithEvents LblDroitsM2_0 As System.Windows.Forms.Label
    Public WithEvents LblDroitsM1_3 As System.Windows.Forms.Label
    Public WithEvents LblDroitsM1_2 As System.Windows.Forms.Label
    Public WithEvents LblDroitsM1_1 As System.Windows.Forms.Label
    Public WithEvents LblDroitsM1_0 As System.Windows.Forms.Label
#Region "TraitementBDD"
    ''' <summary>
    ''' Cancelling the dialog leaves TxtBdd0 as it was. Because the Catch is empty, a failure while
    ''' opening the dialog also leaves TxtBdd0 unchanged and shows no message.
    ''' </summary>
    Private Sub CmdBdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdBdd.Click
        Try
            ' ComDialogOpen is also used by CmdModImp_Click, so FileName is cleared to keep a path
            ' chosen there from appearing as the default here.
            ComDialogOpen.FileName = ""
            ComDialogOpen.Title = LireChaine(11)
            ComDialogOpen.Filter = LireChaine(15)
            ' FilterIndex counts from 1, so this selects the first description/pattern pair in the
            ' filter string read from text 15.
            ComDialogOpen.FilterIndex = 1
            If ComDialogOpen.ShowDialog() = DialogResult.OK Then
                TxtBdd0.Text = ComDialogOpen.FileName
            End If

        Catch
        End Try
    End Sub
#End Region

#Region "MODIFICATION DEFAUT IMPRIMANTE"
    ''' <summary>
    ''' Follows the same steps as CmdBdd_Click with texts 87 and 88, and writes the chosen file to
    ''' TxtModImp1 instead.
    ''' </summary>
    Private Sub CmdModImp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdModImp.Click
        Try
            ComDialogOpen.FileName = ""
            ComDialogOpen.Title = LireChaine(87)
            ComDialogOpen.Filter = LireChaine(88)
            ComDialogOpen.FilterIndex = 1
            If ComDialogOpen.ShowDialog() = DialogResult.OK Then
                TxtModImp1.Text = ComDialogOpen.FileName
            End If
        Catch
        End Try
    End Sub
#End Region

    Private Sub FrmAdmin_Sypret_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' These globals are read from the culture each time the form loads. For example, with a
        ' short date pattern of dd/MM/yyyy and a long time pattern of HH:mm:ss, FormatDHEcr
        ' becomes "dd/MM/yyyy HH:mm:ss", joined by one space.
        vgStrSepDate = System.Globalization.DateTimeFormatInfo.CurrentInfo.DateSeparator
        vgStrSepHeure = System.Globalization.DateTimeFormatInfo.CurrentInfo.TimeSeparator

        FormatDateEcr = System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern
        FormatDHEcr = FormatDateEcr & " " & System.Globalization.DateTimeFormatInfo.CurrentInfo.LongTimePattern

        ' Sets the base caption here; the version is appended at the end of Load, so this
        ' assignment must come first or the version suffix would be lost.
        Me.Text = LireChaine(6)

        'Chargement du menu Vertical Account
        CmdVA0.Image = My.Resources.ico2.ToBitmap
        CmdVA0.Cursor = Cursors.Hand
        CmdVA1.Image = My.Resources.ico3.ToBitmap
        CmdVA1.Cursor = Cursors.Hand

        ConfigToolBar()

        'Libellés
        lblbdd0.Text = LireChaine(11)
        lblbdd1.Text = LireChaine(12)
        lblbdd2.Text = LireChaine(8)
        lblbdd3.Text = LireChaine(14)

        RdbMethMess0.Text = LireChaine(43)
        RdbMethMess1.Text = LireChaine(50)
        RdbMethMess2.Text = LireChaine(51)
        RdbMethMess3.Text = LireChaine(206)

        LblEmail0.Text = LireChaine(35)
        LblEmail1.Text = LireChaine(183)
        LblEmail2.Text = LireChaine(195)
        LblEmail3.Text = LireChaine(196)
        LblEmail4.Text = LireChaine(58)
        LblEmail5.Text = LireChaine(59)
        LblEmail6.Text = LireChaine(62)
        LblEmail7.Text = LireChaine(65)
        LblEmail8.Text = LireChaine(66)
        LblEmail9.Text = LireChaine(67)
        LblEmail10.Text = LireChaine(68)
        LblEmail11.Text = LireChaine(69)
        ChkAuth.Text = LireChaine(194)

        LstvUtil.Columns(0).Text = LireChaine(8)
        LstvUtil.Columns(1).Text = LireChaine(13)
        TbsUtil.TabPages(0).Text = LireChaine(30)
        TbsUtil.TabPages(1).Text = LireChaine(31)
        LblUtil0.Text = LireChaine(8)
        LblUtil1.Text = LireChaine(13)
        LblUtil2.Text = LireChaine(14)
        LblUtil3.Text = LireChaine(32)
        LblUtil4.Text = LireChaine(33)
        LblUtil5.Text = LireChaine(34)
        ChkIdUtil1.Text = LireChaine(44)
        ChkIdUtil3.Text = LireChaine(79)
        LblDroitsM1_0.Text = LireChaine(52)
        LblDroitsM1_1.Text = LireChaine(53)
        LblDroitsM1_2.Text = LireChaine(54)
        LblDroitsM1_3.Text = LireChaine(60)
        LblDroitsM2_0.Text = LireChaine(57)
        LblDroitsM2_1.Text = LireChaine(61)
        LblDroitsM3_0.Text = LireChaine(63)
        LblDroitsM3_1.Text = LireChaine(64)
        LblDroitsM4_0.Text = LireChaine(71)
        LblExpliq.Text = LireChaine(4)

        LblModImp0.Text = LireChaine(89)
        LblModImp1.Text = LireChaine(90)
        RdbModImp0.Text = LireChaine(91)
        RdbModImp1.Text = LireChaine(92)
        ' ImageList indices follow the order of Add, so ico22 is index 0, ico20 is 1, ico19 is 2
        ' and ico18 is 3. The list is attached to TrvModImp only after it is filled.
        ImlModImp.Images.Add(My.Resources.ico22.ToBitmap)
        ImlModImp.Images.Add(My.Resources.ico20.ToBitmap)
        ImlModImp.Images.Add(My.Resources.ico19.ToBitmap)
        ImlModImp.Images.Add(My.Resources.ico18.ToBitmap)
        TrvModImp.ImageList = ImlModImp

        LblPurge0.Text = LireChaine(104)
        LblPurge1.Text = LireChaine(103)
        ChkPurge0.Text = LireChaine(105)
        ChkPurge1.Text = LireChaine(105)

        TbsParam.TabPages(0).Text = LireChaine(19)
        TbsParam.TabPages(1).Text = LireChaine(36)
        TbsParam.TabPages(2).Text = LireChaine(72)

        LblVocab1.Text = LireChaine(45)
        LblVocab2.Text = LireChaine(49)
        LblVocab3.Text = LireChaine(70)
        LblVocab8.Text = LireChaine(97)
        LblVocab9.Text = LireChaine(113)
        LblVocab14.Text = LireChaine(185)
        LblVocab15.Text = LireChaine(186)
        LblVocab16.Text = LireChaine(187)
        LblVocab17.Text = LireChaine(189)
        LblParam0.Text = LireChaine(197)
        LblParam1.Text = LireChaine(198)
        ChkCodesBarres.Text = LireChaine(199)
        ChkVerifPer.Text = LireChaine(170)
        chkDoublonNS.Text = LireChaine(171)
        ChkTarifs.Text = LireChaine(207)
        chkSignatures.Text = LireChaine(172)
        CmdXML.Image = My.Resources.ico23.ToBitmap
        ' The ToolTip is a local instance that is not stored in a field; its only job is the hover
        ' text on CmdXML.
        Dim toolTip1 As New ToolTip()
        toolTip1.SetToolTip(Me.CmdXML, LireChaine(201))
        CmdXML.Cursor = Cursors.Hand

        'Gestion des relances automatiques
        chkRelAuto.Text = LireChaine(75)
        chkAnticip.Text = LireChaine(81)
        LblNbj.Text = LireChaine(96)
        chkJRetour.Text = LireChaine(98)
        chkRetard.Text = LireChaine(102)
        LblTxt1.Text = LireChaine(2)
        LblTxt2.Text = LireChaine(2)
        LblTxt3.Text = LireChaine(2)

        LstvCB.Columns(0).Text = LireChaine(137)
        TbsCB.TabPages(0).Text = LireChaine(135)
        TbsCB.TabPages(1).Text = LireChaine(136)
        RdbOrient0.Text = LireChaine(140)
        RdbOrient1.Text = LireChaine(141)

        LblCB0.Text = LireChaine(138)
        LblCB1.Text = LireChaine(139)
        LblCB2.Text = LireChaine(142)
        LblCB3.Text = LireChaine(143)
        LblCB4.Text = LireChaine(144)
        LblCB5.Text = LireChaine(145)
        LblCB6.Text = LireChaine(146)
        LblCB7.Text = LireChaine(147)
        LblCB8.Text = LireChaine(148)
        LblCB9.Text = LireChaine(149)
        LblCB10.Text = LireChaine(150)
        LblCB11.Text = LireChaine(151)

        RdbCodif0.Text = LireChaine(42)
        RdbCodif1.Text = LireChaine(131)
        ChkVoir0.Text = LireChaine(152)
        ChkVoir1.Text = LireChaine(153)
        ChkVoir2.Text = LireChaine(154)
        ChkVoir3.Text = LireChaine(155)
        ChkVoir4.Text = LireChaine(156)
        ChkVoir5.Text = LireChaine(157)
        ChkVoir6.Text = LireChaine(158)
        ChkVoir7.Text = LireChaine(190)
        ChkVoir8.Text = LireChaine(191)

        LblPosition0.Text = LireChaine(162)
        LblPosition1.Text = LireChaine(162)
        LblPosition2.Text = LireChaine(162)
        LblPosition3.Text = LireChaine(162)
        LblPosition4.Text = LireChaine(162)
        LblPosition5.Text = LireChaine(162)
        LblPosition6.Text = LireChaine(162)
        LblPosition7.Text = LireChaine(162)
        LblPosition8.Text = LireChaine(162)

        ' The paper choices take positions 0 to 3 in this order, with the fourth label read from
        ' text 159, so any code reading CboPapier by index depends on this order.
        CboPapier.Items.Add("A5 (148x210)")
        CboPapier.Items.Add("A4 (210x297)")
        CboPapier.Items.Add("A3 (297x420)")
        CboPapier.Items.Add(LireChaine(159))

        'Montrer la première toolbar
        TlbPrincipale_ButtonClick(TlbPrincipale.Items(0), New System.EventArgs)
        TxtBdd0.Text = NomBaseDeDonnees


        ' For type values 0, -1 and 4, only the file path in TxtBdd0 and its browse button stay
        ' visible. Any other value hides the browse button and shows server, user and password
        ' fields filled from the shared connection variables.
        If TypeBaseDeDonnees = 0 Or TypeBaseDeDonnees = -1 Or TypeBaseDeDonnees = 4 Then
            TxtBdd1.Visible = False
            TxtBdd2.Visible = False
            TxtBdd3.Visible = False
            lblbdd1.Visible = False
            lblbdd2.Visible = False
            lblbdd3.Visible = False
        Else
            ' TxtBdd0 takes the width of TxtBdd1 so the four fields line up once the browse button
            ' beside it is hidden.
            TxtBdd0.Width = TxtBdd1.Width
            TxtBdd1.Text = NomServeur
            TxtBdd2.Text = NomUser
            TxtBdd3.Text = PasswordUser
            CmdBdd.Visible = False
        End If

        CreerModifier = -1

        Me.Text = Me.Text & " - v" & My.Application.Info.Version.ToString()

    End Sub

    ''' <summary>
    ''' Creates a new folder dialog on each click and uses LblParam0's current caption as its
    ''' description. The chosen folder is written to TxtParam0 only on OK, and any exception is
    ''' swallowed like in the other browse handlers.
    ''' </summary>
    Private Sub cmdDossier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDossier.Click
        Try
            Dim fileFolderDialog As New FolderBrowserDialog
            fileFolderDialog.Description = LblParam0.Text
            ' An empty TxtParam0 is not passed as SelectedPath, so the dialog opens at its own
            ' default location.
            If Not TxtParam0.Text = "" Then fileFolderDialog.SelectedPath = TxtParam0.Text
            If (fileFolderDialog.ShowDialog() = DialogResult.OK) Then
                TxtParam0.Text = fileFolderDialog.SelectedPath
            End If
        Catch
        End Try
    End Sub
End Class
