' Loads settings and lists from the database into the administration form's controls, and rewrites
' the ini file from the current connection settings. Each loader runs a query through
' OuvrirDataSet, reads columns by position, not by name, and disposes the DataSet when done.
' Toolbar items and tree branches are also addressed by fixed index or key, so adding a column or
' toolbar item shifts what these methods read or touch. Option Strict Off lets raw DataRow values
' be compared with integers and assigned to Text properties without explicit conversion.
Option Strict Off
Option Explicit On

Partial Friend Class FrmAdmin_Sypret
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first row of conf_email is read, and an empty table makes Rows(0) throw. Column 0
    ''' picks the branch: 0 fills TxtEmail0 and the authentication fields, 3 only checks
    ''' RdbMethMess3, 2 fills the shared fields plus TxtEmail4, and any other value fills the shared
    ''' fields and checks RdbMethMess1.
    ''' </summary>
    Private Sub AffichageMethMess()

        Dim RsConfEmail As DataSet

        OuvrirDataSet("select * from conf_email", RsConfEmail)


        If RsConfEmail.Tables(0).Rows(0).Item(0) = 0 Then
            TxtEmail0.Text = AfficheStr(RsConfEmail.Tables(0).Rows(0).Item(1))
            ' When column 3 is 1, authentication is on and columns 4 and 5 are loaded; otherwise
            ' both boxes are cleared so values from an earlier display are not left behind.
            If RsConfEmail.Tables(0).Rows(0).Item(3) = 1 Then
                ChkAuth.Checked = True
                TxtEmail1.Text = AfficheStr(RsConfEmail.Tables(0).Rows(0).Item(4))
                TxtEmail2.Text = AfficheStr(RsConfEmail.Tables(0).Rows(0).Item(5))
            Else
                ChkAuth.Checked = False
                TxtEmail1.Text = ""
                TxtEmail2.Text = ""
            End If
            ' A null column 2 shows "25"; any other value is converted to text implicitly.
            If IsDBNull(RsConfEmail.Tables(0).Rows(0).Item(2)) Then
                TxtEmail3.Text = "25"
            Else
                TxtEmail3.Text = RsConfEmail.Tables(0).Rows(0).Item(2)
            End If
            RdbMethMess0.Checked = True
        Else
            If RsConfEmail.Tables(0).Rows(0).Item(0) = 3 Then
                RdbMethMess3.Checked = True
            Else
                ' Methods 1 and 2 share these fields, read in the order 7, 12, 8, 9, 10, 11, 14;
                ' column 13 is not read here.
                TxtEmail5.Text = AfficheStr(RsConfEmail.Tables(0).Rows(0).Item(7))

                TxtEmail6.Text = AfficheStr(RsConfEmail.Tables(0).Rows(0).Item(12))
                TxtEmail7.Text = AfficheStr(RsConfEmail.Tables(0).Rows(0).Item(8))
                TxtEmail8.Text = AfficheStr(RsConfEmail.Tables(0).Rows(0).Item(9))
                TxtEmail9.Text = AfficheStr(RsConfEmail.Tables(0).Rows(0).Item(10))
                TxtEmail10.Text = AfficheStr(RsConfEmail.Tables(0).Rows(0).Item(11))
                TxtEmail11.Text = AfficheStr(RsConfEmail.Tables(0).Rows(0).Item(14))
                ' Only method 2 loads column 6; for method 1, TxtEmail4 keeps whatever it held
                ' before.
                If RsConfEmail.Tables(0).Rows(0).Item(0) = 2 Then
                    TxtEmail4.Text = AfficheStr(RsConfEmail.Tables(0).Rows(0).Item(6))
                    RdbMethMess2.Checked = True
                Else
                    RdbMethMess1.Checked = True
                End If
            End If
        End If

        RsConfEmail.Dispose()

        ' Called after the radio button is set, so AfficheMethodeMess acts on the method just
        ' loaded.
        AfficheMethodeMess()

    End Sub

    ''' <summary>
    ''' Images and tooltips are set by item position, and skipped positions such as 1, 3 and 7 are
    ''' left as they are; inserting an item in the designer shifts every later index here.
    ''' TlbModeles and TlbCB reuse strings 93 to 95, and TlbCB adds a fourth entry at position 6.
    ''' </summary>
    Private Sub ConfigToolBar()


        TlbPrincipale.Cursor = System.Windows.Forms.Cursors.Hand
        TlbPrincipale.Items(0).Image = My.Resources.ico5.ToBitmap
        TlbPrincipale.Items(0).ToolTipText = (LireChaine(17))
        TlbPrincipale.Items(2).Image = My.Resources.ico10.ToBitmap
        TlbPrincipale.Items(2).ToolTipText = (LireChaine(20))

        TlbPrincipale.Items(4).Image = My.Resources.ico12.ToBitmap
        TlbPrincipale.Items(4).ToolTipText = (LireChaine(22))
        TlbPrincipale.Items(5).Image = My.Resources.ico13.ToBitmap
        TlbPrincipale.Items(5).ToolTipText = (LireChaine(23))
        TlbPrincipale.Items(6).Image = My.Resources.ico14.ToBitmap
        TlbPrincipale.Items(6).ToolTipText = (LireChaine(24))
        TlbPrincipale.Items(8).Image = My.Resources.ico17.ToBitmap
        TlbPrincipale.Items(8).ToolTipText = (LireChaine(25))
        TlbPrincipale.Items(9).Image = My.Resources.ico15.ToBitmap
        TlbPrincipale.Items(9).ToolTipText = (LireChaine(26))
        TlbPrincipale.Items(11).Image = My.Resources.ico16.ToBitmap
        TlbPrincipale.Items(11).ToolTipText = (LireChaine(27))

        TlbUtil.Cursor = System.Windows.Forms.Cursors.Hand
        TlbUtil.Items(0).Image = My.Resources.ico8.ToBitmap
        TlbUtil.Items(0).ToolTipText = (LireChaine(76))
        TlbUtil.Items(2).Image = My.Resources.ico9.ToBitmap
        TlbUtil.Items(2).ToolTipText = (LireChaine(77))
        TlbUtil.Items(4).Image = My.Resources.ico11.ToBitmap
        TlbUtil.Items(4).ToolTipText = (LireChaine(78))

        TlbModeles.Cursor = System.Windows.Forms.Cursors.Hand
        TlbModeles.Items(0).Image = My.Resources.ico8.ToBitmap
        TlbModeles.Items(0).ToolTipText = (LireChaine(93))
        TlbModeles.Items(2).Image = My.Resources.ico9.ToBitmap
        TlbModeles.Items(2).ToolTipText = (LireChaine(94))
        TlbModeles.Items(4).Image = My.Resources.ico11.ToBitmap
        TlbModeles.Items(4).ToolTipText = (LireChaine(95))

        TlbCB.Cursor = System.Windows.Forms.Cursors.Hand
        TlbCB.Items(0).Image = My.Resources.ico8.ToBitmap
        TlbCB.Items(0).ToolTipText = (LireChaine(93))
        TlbCB.Items(2).Image = My.Resources.ico9.ToBitmap
        TlbCB.Items(2).ToolTipText = (LireChaine(94))
        TlbCB.Items(4).Image = My.Resources.ico11.ToBitmap
        TlbCB.Items(4).ToolTipText = (LireChaine(95))
        TlbCB.Items(6).Image = My.Resources.ico21.ToBitmap
        TlbCB.Items(6).ToolTipText = (LireChaine(164))

    End Sub

    Private Sub MiseAjourFichierIni()
        ' Every failure is skipped and execution moves to the next line. On a first run with no
        ' SyPret.old, the failed lookup leaves nothing to delete and the method carries on.
        On Error Resume Next

        Dim FS
        FS = CreateObject("Scripting.FileSystemObject")
        ' The file names below are relative, so the process-wide current directory is switched to
        ' the application folder first; it stays changed after this method returns.
        System.IO.Directory.SetCurrentDirectory(RepertoireApplication)
        Dim Fichier
        ' The order matters: the old backup is deleted so the current SyPret.ini can be renamed to
        ' SyPret.old before a fresh file is created in its place.
        Fichier = FS.GetFile("SyPret.old")
        Fichier.Delete()

        Fichier = FS.GetFile("SyPret.ini")
        Fichier.Move("SyPret.old")

        ' Under the FileSystemObject rules, the non-zero second argument means overwrite and the
        ' zero third argument writes ASCII rather than Unicode.
        Fichier = FS.CreateTextFile("SyPret.ini", 2, 0)

        Fichier.Write("' SyPret" & StrLineFeed)
        Fichier.Write(StrLineFeed)

        Fichier.Write("[INFO]" & StrLineFeed)
        ' The [INFO] keys come from module-level connection variables, so they must hold the
        ' wanted values before this method is called.
        Fichier.Write("TYPEBDD = " & CStr(TypeBaseDeDonnees) & StrLineFeed)
        Fichier.Write("NOMBDD = " & NomBaseDeDonnees & StrLineFeed)
        Fichier.Write("SERVEURBDD = " & NomServeur & StrLineFeed)
        Fichier.Write("USERN = " & NomUser & StrLineFeed)
        Fichier.Write("PASSW = " & PasswordUser & StrLineFeed)
        Fichier.Write(StrLineFeed)

        ' [IMPR] is written with no entries, so any keys it held in the earlier file survive only
        ' in SyPret.old.
        Fichier.Write("[IMPR]" & StrLineFeed)

        Fichier.Close()

    End Sub

    ''' <summary>
    ''' Each row becomes one item with nom as its text and prenom as subitem 1. A new item holds
    ''' only its own text subitem, so the Insert branch is the one that runs, and a null prenom
    ''' gives an empty column.
    ''' </summary>
    Private Sub RemplirLstvUtil()

        LstvUtil.Items.Clear()

        Dim RsUtil As DataSet
        OuvrirDataSet("select nom,prenom from utilisateurs order by nom", RsUtil)

        Dim ItemUtil As System.Windows.Forms.ListViewItem

        For i As Integer = 0 To RsUtil.Tables(0).Rows.Count - 1
            ItemUtil = LstvUtil.Items.Add(RsUtil.Tables(0).Rows(i).Item(0))
            If IsDBNull(RsUtil.Tables(0).Rows(i).Item(1)) Then
                If ItemUtil.SubItems.Count > 1 Then
                    ItemUtil.SubItems(1).Text = ""
                Else
                    ItemUtil.SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, ""))
                End If
            Else
                If ItemUtil.SubItems.Count > 1 Then
                    ItemUtil.SubItems(1).Text = RsUtil.Tables(0).Rows(i).Item(1)
                Else
                    ItemUtil.SubItems.Insert(1, New ListViewItem.ListViewSubItem(Nothing, RsUtil.Tables(0).Rows(i).Item(1)))
                End If
            End If
        Next

        RsUtil.Dispose()

    End Sub

    ''' <summary>
    ''' When mod_cb has no rows, toolbar items 2, 4 and 6 are disabled and only item 0 stays usable;
    ''' otherwise they are re-enabled and each id_modcb is listed in ascending order.
    ''' </summary>
    Private Sub RemplirLstvCB()

        LstvCB.Items.Clear()
        Dim DsetMCB As DataSet
        OuvrirDataSet("select id_modcb from mod_cb order by id_modcb", DsetMCB)

        If DsetMCB.Tables(0).Rows.Count = 0 Then
            TlbCB.Items(2).Enabled = False
            TlbCB.Items(4).Enabled = False
            TlbCB.Items(6).Enabled = False

        Else
            TlbCB.Items(2).Enabled = True
            TlbCB.Items(4).Enabled = True
            TlbCB.Items(6).Enabled = True

            For i As Integer = 0 To DsetMCB.Tables(0).Rows.Count - 1
                LstvCB.Items.Add(DsetMCB.Tables(0).Rows(i).Item(0))
            Next
        End If

        DsetMCB.Dispose()

    End Sub

    ''' <summary>
    ''' Rebuilds a fixed tree of four branches, MNU1 to MNU4, each holding keyed sub-branches such
    ''' as M1F1, then hangs model rows under them. Image index 1 marks branches, 2 sub-branches and
    ''' 3 models.
    ''' </summary>
    Private Sub RemplirTrvModeles()

        TrvModImp.Nodes.Clear()

        TrvModImp.Nodes.Add("MNU1", LireChaine(46), 1)
        TrvModImp.Nodes.Find("MNU1", True)(0).Nodes.Add("M1F1", LireChaine(53), 2)
        TrvModImp.Nodes.Find("MNU1", True)(0).Nodes.Add("M1F2", LireChaine(54), 2)
        TrvModImp.Nodes.Find("MNU1", True)(0).Nodes.Add("M1F3", LireChaine(60), 2)
        TrvModImp.Nodes.Add("MNU2", LireChaine(47), 1)
        TrvModImp.Nodes.Find("MNU2", True)(0).Nodes.Add("M2F1", LireChaine(57), 2)
        TrvModImp.Nodes.Find("MNU2", True)(0).Nodes.Add("M2F2", LireChaine(61), 2)
        TrvModImp.Nodes.Add("MNU3", LireChaine(48), 1)
        TrvModImp.Nodes.Find("MNU3", True)(0).Nodes.Add("M3F1", LireChaine(63), 2)
        TrvModImp.Nodes.Find("MNU3", True)(0).Nodes.Add("M3F2", LireChaine(64), 2)
        TrvModImp.Nodes.Find("MNU3", True)(0).Nodes.Add("M3F3", LireChaine(205), 2)
        TrvModImp.Nodes.Add("MNU4", LireChaine(71), 1)
        ' MNU4 and its single child both use string 71.
        TrvModImp.Nodes.Find("MNU4", True)(0).Nodes.Add("M4F1", LireChaine(71), 2)

        Dim RsetModImp As DataSet

        OuvrirDataSet("select * from modeles_imp order by modele", RsetModImp)

        For i As Integer = 0 To RsetModImp.Tables(0).Rows.Count - 1
            ' The absolute value of column 2 selects the sub-branch, so -4 and 4 both land under
            ' M1F2. A value with no matching case, such as 5, adds no node, and column 0 serves as
            ' both the node key and its text.
            Select Case Math.Abs(RsetModImp.Tables(0).Rows(i).Item(2))
                Case 3
                    TrvModImp.Nodes.Find("M1F1", True)(0).Nodes.Add(RsetModImp.Tables(0).Rows(i).Item(0), RsetModImp.Tables(0).Rows(i).Item(0), 3)
                Case 4
                    TrvModImp.Nodes.Find("M1F2", True)(0).Nodes.Add(RsetModImp.Tables(0).Rows(i).Item(0), RsetModImp.Tables(0).Rows(i).Item(0), 3)
                Case 7
                    TrvModImp.Nodes.Find("M1F3", True)(0).Nodes.Add(RsetModImp.Tables(0).Rows(i).Item(0), RsetModImp.Tables(0).Rows(i).Item(0), 3)

                Case 9
                    TrvModImp.Nodes.Find("M3F3", True)(0).Nodes.Add(RsetModImp.Tables(0).Rows(i).Item(0), RsetModImp.Tables(0).Rows(i).Item(0), 3)
                Case 8
                    TrvModImp.Nodes.Find("M2F1", True)(0).Nodes.Add(RsetModImp.Tables(0).Rows(i).Item(0), RsetModImp.Tables(0).Rows(i).Item(0), 3)

                Case 11
                    TrvModImp.Nodes.Find("M2F2", True)(0).Nodes.Add(RsetModImp.Tables(0).Rows(i).Item(0), RsetModImp.Tables(0).Rows(i).Item(0), 3)

                Case 13
                    TrvModImp.Nodes.Find("M3F1", True)(0).Nodes.Add(RsetModImp.Tables(0).Rows(i).Item(0), RsetModImp.Tables(0).Rows(i).Item(0), 3)
                Case 14
                    TrvModImp.Nodes.Find("M3F2", True)(0).Nodes.Add(RsetModImp.Tables(0).Rows(i).Item(0), RsetModImp.Tables(0).Rows(i).Item(0), 3)
                Case 23
                    TrvModImp.Nodes.Find("M4F1", True)(0).Nodes.Add(RsetModImp.Tables(0).Rows(i).Item(0), RsetModImp.Tables(0).Rows(i).Item(0), 3)
            End Select
        Next

        RsetModImp.Dispose()

    End Sub
End Class
