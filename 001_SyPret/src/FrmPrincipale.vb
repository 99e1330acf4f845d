Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports Melnotra_ObjGraphique64
Imports ObjNet_API_SyPret.ClRSyP
Imports Melnotra_ObjImpression64
Imports Melnotra_ObjImpression64.classe_ImpressionsMelnotra
Imports Melnotra_ObjImpression64.classe_ObjImpression
Imports System.Net.Mail

''' <summary>
''' Main window of the application: it logs the user in against the chosen database and applies
''' stored settings and per-user rights to the toolbar. It also runs the daily automatic loan
''' reminders, shows overdue counters and opens the other forms. Most state is shared through
''' module-level vg* variables that the child forms read after a successful login.
''' </summary>
Friend Class FrmPrincipale
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 by TestCoherence when a stock mismatch is found, and passed to vgPiecesPB when the
    ''' coherence button opens the parts form. Nothing in this class sets it back to 0.
    ''' </summary>
    Private IndicCoherence As Short
    ''' <summary>
    ''' Captured at load only in multi-base mode (type -4). CmdPrinci5 restores it when logging out,
    ''' so relative paths resolve again from the starting folder before another base is picked.
    ''' </summary>
    Private RepertoireInitial As String
    ''' <summary>
    ''' The chosen entry becomes the database name that the next login attempt in CmdVa0 connects
    ''' to.
    ''' </summary>
    Private Sub CboBases_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CboBases.SelectedIndexChanged
        vgNomBdD = CboBases.Text
    End Sub
    ''' <summary>
    ''' Opens the parts form modally with the mismatch flag, then hides the warning frame. It calls
    ''' TestCoherence again, which shows the frame again if the mismatch still exists.
    ''' </summary>
    Private Sub CmdCoherence_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdCoherence.Click
        vgPiecesPB = IndicCoherence
        Dim vfrPieces As New FrmPieces
        vfrPieces.ShowDialog()
        FraCoherence.Visible = False
        TestCoherence()
    End Sub

    ''' <summary>
    ''' Login handler. It builds the connection string for the configured database type and mirrors
    ''' it into the print engine, then opens the connection and checks the configuration row. Next
    ''' it authenticates the user and loads settings, mail options and vocabulary, runs automatic
    ''' reminders, sets toolbar rights and overdue counters, and fills menu captions. It can run
    ''' several times, after a failed password or after logging out in multi-base mode.
    ''' </summary>
    Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
        Dim mdp As String

        ' The default cursor is put back on each of the three exits that return to the form:
        ' success, unknown user and exception.
        Cursor.Current = Cursors.WaitCursor

        'Décalarations variables pour sauvegarder les séparateurs régionaux pour les remettre en fin de procédure
        vgStrSepDecimal = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator()
        vgStrSepDate = System.Globalization.DateTimeFormatInfo.CurrentInfo.DateSeparator()
        vgStrSepHeure = System.Globalization.DateTimeFormatInfo.CurrentInfo.TimeSeparator()

        'Ouverture de la connexion à la base
        TxtMdP0.Text = UCase(TxtMdP0.Text)
        ' The type comes from SyPret.ini, read at load. Each case builds vgstrConnexionBdd and
        ' sets the print engine's CodeService, server, user and password, so that printing opens
        ' the same base as the application.
        Select Case TypeBaseDeDonnees
            Case 0  'base Access
                mdp = "<DB_PASSWORD>"
                ObjImpression.CodeService = 3
                ' A name longer than 12 characters is taken as a full path. A shorter one, such as
                ' "base.mdb" (8 characters), is prefixed with the current directory for the print
                ' engine. The connection string still uses the name as given, which resolves
                ' against the same current directory.
                If vgNomBdD.Length > 12 Then ObjImpression.BaseDeDonnees = vgNomBdD Else ObjImpression.BaseDeDonnees = Directory.GetCurrentDirectory() & "\" & vgNomBdD
                ObjImpression.Serveur = ""
                ObjImpression.Utilisateur = ""
                ObjImpression.Password = mdp
                ' Jet 4.0 provider with a database password.
                mdp = "provider=Microsoft.Jet.OLEDB.4.0;data source=" & vgNomBdD & ";Jet OLEDB:Database Password=" & mdp
                vgstrConnexionBdd = mdp

            Case 1  'base SQLServer
                ObjImpression.CodeService = 1
                ObjImpression.BaseDeDonnees = vgNomBdD
                ObjImpression.Serveur = vgNomServeur
                ObjImpression.Utilisateur = vgUserBdD
                ObjImpression.Password = vgPasswBdD
                ' SQL Server through the SQLOLEDB provider, using the server, user and password
                ' read from the ini file.
                vgstrConnexionBdd = "provider=SQLOLEDB;Server=" & vgNomServeur & ";database=" & vgNomBdD & ";UID=" & vgUserBdD & ";Password=" & vgPasswBdD

            Case 2  'Base Oracle
                ObjImpression.CodeService = 2
                ObjImpression.Serveur = vgNomServeur
                ObjImpression.Utilisateur = vgUserBdD
                ObjImpression.Password = vgPasswBdD
                ' The Oracle case sets no database name for the print engine. The data source
                ' (server) alone identifies the base.
                vgstrConnexionBdd = "provider=OraOLEDB.Oracle;Data Source=" & vgNomServeur & ";User ID=" & vgUserBdD & ";Password=" & vgPasswBdD & ";OLEDB.NET=True;"

            ' Uses the newest ACE provider found by strObtenirProviderACE. The password is
            ' assembled from the MdPStr pieces set at load.
            Case -1 ' SyPret avec accès également aux données AvDémo
                ObjImpression.CodeService = 4
                If vgNomBdD.Length > 12 Then ObjImpression.BaseDeDonnees = vgNomBdD Else ObjImpression.BaseDeDonnees = Directory.GetCurrentDirectory() & "\" & vgNomBdD
                ObjImpression.Serveur = ""
                ObjImpression.Utilisateur = ""
                MdPStr3 = "<DB_PASSWORD_PART3>"
                mdp = "Provider=" & strObtenirProviderACE()
                mdp = mdp & ";data source=" & vgNomBdD & ";Jet OLEDB"
                mdp = mdp & ":Database P"
                mdp = mdp & "as"
                ' MdPStr3 is appended only if MdPStr2 does not already end with it. A second login
                ' attempt in the same session therefore does not append it twice.
                If Strings.Right(MdPStr2, Len(MdPStr3)) <> MdPStr3 Then MdPStr2 = MdPStr2 & MdPStr3
                mdp = mdp & "swo"
                mdp = mdp & "rd=" & MdPStr1
                mdp = mdp & " "
                mdp = mdp & MdPStr2
                vgstrConnexionBdd = (mdp & MdPStr4)
                ' The print engine gets the same password text that the connection string
                ' contains: part 1, a space, part 2 (with part 3) and part 4.
                ObjImpression.Password = MdPStr1 & " " & MdPStr2 & MdPStr4

            ' Password-less ACE base. Here the full-path threshold is 14 characters instead of 12.
            ' Type -4 is the mode where the base was picked from the combo box.
            Case 4, -4      'BASE aVENIR
                ObjImpression.CodeService = 0
                If vgNomBdD.Length > 14 Then ObjImpression.BaseDeDonnees = vgNomBdD Else ObjImpression.BaseDeDonnees = Directory.GetCurrentDirectory() & "\" & vgNomBdD
                ObjImpression.Serveur = ""
                ObjImpression.Utilisateur = ""
                ObjImpression.Password = ""
                vgstrConnexionBdd = "Provider=" + strObtenirProviderACE() + ";Data Source=" + vgNomBdD + ";Persist Security Info=False;"
        End Select
        ' The print engine receives the final connection string, and the global connection is
        ' created and opened before any OuvrirDataSet or ExecuteSQL call below.
        ObjImpression.ChaineConnexion = vgstrConnexionBdd
        ObjImpression.VoirNomFichier = False
        vgConnexion = New System.Data.OleDb.OleDbConnection()
        vgConnexion.ConnectionString = vgstrConnexionBdd
        ' Any exception in the whole login sequence, such as an empty table making Rows(0) fail,
        ' ends up in the single handler at the bottom. It shows message 3 with the error text and
        ' disposes the connection.
        Try
            Dim rsAcces, rsAcces2 As DataSet
            Dim sh As Short
            vgConnexion.Open()
            OuvrirDataSet("select * from configuration", rsAcces)
            ' Configuration columns are read by position. Column 3 equal to 0 with a null column 8
            ' writes limbs (today minus 90 days), limmvts (today minus 140 days) and gest_stoc=1,
            ' then login continues. Column 3 equal to 0 with a filled column 8, or any value other
            ' than 0 or 1, ends the process at once.
            If rsAcces.Tables(0).Rows(0).Item(3) = 0 Then
                If IsDBNull(rsAcces.Tables(0).Rows(0).Item(8)) Then
                    ExecuteSQL("update configuration set limbs=" & FcDate(1, DateAdd("d", -90, Today)) & ",gest_stoc=1,limmvts=" & FcDate(1, DateAdd("d", -140, Today)))
                Else
                    rsAcces.Dispose()
                    End
                End If
            Else
                If rsAcces.Tables(0).Rows(0).Item(3) = 1 Then
                    ' With column 3 equal to 1, login continues only when column 5 is at most 130
                    ' days in the past and column 8 is exactly 50 days before column 5. For
                    ' example, column 5 at today minus 131 gives -131, so the code sets
                    ' gest_stoc=0 and ends the process.
                    If DateDiff("d", Today, rsAcces.Tables(0).Rows(0).Item(5)) < -130 Or DateDiff("d", rsAcces.Tables(0).Rows(0).Item(5), rsAcces.Tables(0).Rows(0).Item(8)) <> -50 Then
                        rsAcces.Dispose()
                        ExecuteSQL("update configuration set gest_stoc=0")
                        End
                    End If
                Else
                    rsAcces.Dispose()
                    End
                End If
            End If

            rsAcces.Dispose()
            ' FcStr wraps the typed values as SQL strings. No matching row sends control to the
            ' else branch, which shows message 11 and returns focus to the password box.
            OuvrirDataSet("select * from utilisateurs where nom=" & FcStr(TxtMdP0.Text) & " and mdp=" & FcStr(TxtMdP1.Text), rsAcces)
            If rsAcces.Tables(0).Rows.Count > 0 Then
                ' User columns are read by position: 0 id, 1 name, 2 first name (null gives ""),
                ' 10 e-mail and 11 print flag. Reordering the table's columns would change these
                ' values.
                vgId_Util = rsAcces.Tables(0).Rows(0).Item(0)
                vgNomUtil = rsAcces.Tables(0).Rows(0).Item(1)
                If IsDBNull(rsAcces.Tables(0).Rows(0).Item(2)) Then vgPrenomUtil = "" Else vgPrenomUtil = rsAcces.Tables(0).Rows(0).Item(2)
                vgEmailUtil = AfficheStr(rsAcces.Tables(0).Rows(0).Item(10))
                vgUtilImprime = rsAcces.Tables(0).Rows(0).Item(11)
                '******************************************************************************************************************************************
                ' langage : sh=0 => FRANCAIS
                '         : sh=4 => ANGLAIS
                ' uniquement pour lib. états et menus ; le moteur d'impression est configuré en français pour tout ce qui concerne sa propre mise en page
                '******************************************************************************************************************************************
                sh = 0
                ' sh is always 0 here, so the language is always French. The same variable is
                ' reused below as a loop counter and then as a count of visible overdue labels.
                Obj_Res_SYP.Langage = sh
                ObjImpression.Langue = sh
                ' Column 6 holds one rights string in four 10-character blocks: characters 1-10
                ' environment, 11-20 parts, 21-30 acquisitions and 31-40 analyses. In each block,
                ' only a character equal to "0" disables the matching toolbar button.
                DroitsTLBEnvi = Mid(rsAcces.Tables(0).Rows(0).Item(6), 1, 10)
                DroitsTLBPieces = Mid(rsAcces.Tables(0).Rows(0).Item(6), 11, 10)
                DroitsTLBAcquisitions = Mid(rsAcces.Tables(0).Rows(0).Item(6), 21, 10)
                DroitsTLBAnalyses = Mid(rsAcces.Tables(0).Rows(0).Item(6), 31, 10)
                rsAcces.Dispose()
                FraMdp.Visible = False
                PicLogo.Visible = False

                ' Display formats follow the current Windows culture: the short date pattern, and
                ' for date-time values the short date followed by the long time.
                FD_Ecr = System.Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern()
                FDH_Ecr = FD_Ecr & " " & System.Globalization.DateTimeFormatInfo.CurrentInfo.LongTimePattern()

                Obj_Dates_SYP.AffichageDesDates = FD_Ecr
                Obj_Dates_SYP.AffichageDesHeures = System.Globalization.DateTimeFormatInfo.CurrentInfo.LongTimePattern()
                ' The configuration row is read again after the user check. All later settings
                ' come from it by column position.
                OuvrirDataSet("select * from configuration", rsAcces2)
                vgDevise = rsAcces2.Tables(0).Rows(0).Item(0)
                ' Column 1 of 0 clears both flags. A value of 1 sets only vgUtiliseCB. Any other
                ' value, for example 2, sets both vgUtiliseCB and vgGestCB to 1.
                If rsAcces2.Tables(0).Rows(0).Item(1) = 0 Then vgUtiliseCB = 0 : vgGestCB = 0 Else vgUtiliseCB = 1 : If rsAcces2.Tables(0).Rows(0).Item(1) = 1 Then vgGestCB = 0 Else vgGestCB = 1
                If rsAcces2.Tables(0).Rows(0).Item(2) = 1 Then iInterdireDblonNS = 1 Else iInterdireDblonNS = 0
                ' The decimal count is clamped to the range 2 to 4: a stored 5 becomes 4, a stored
                ' 1 becomes 2, and a null gives 3.
                If Not IsDBNull(rsAcces2.Tables(0).Rows(0).Item(4)) Then
                    vgNbDeci = rsAcces2.Tables(0).Rows(0).Item(4)
                    If vgNbDeci < 2 Then vgNbDeci = 2
                    If vgNbDeci > 4 Then vgNbDeci = 4
                Else
                    vgNbDeci = 3
                End If
                vgUtilBE = rsAcces2.Tables(0).Rows(0).Item(9)
                vgGestionFinanciere = rsAcces2.Tables(0).Rows(0).Item(16)
                vgSignatures = rsAcces2.Tables(0).Rows(0).Item(20)
                If Not IsDBNull(rsAcces2.Tables(0).Rows(0).Item(22)) Then vgZoneEchange = rsAcces2.Tables(0).Rows(0).Item(22) Else vgZoneEchange = ""
                ' Column 24 equal to 1 turns on periodic checks. The earliest next-check date of
                ' active, non-state-3 items is then shown, in red when it is today or earlier. MIN
                ' returns one row even when nothing matches, with a null value, which is why the
                ' value is tested for DBNull.
                If Not IsDBNull(rsAcces2.Tables(0).Rows(0).Item(24)) Then
                    If rsAcces2.Tables(0).Rows(0).Item(24) = 1 Then
                        vgGestVerif = True
                        rsAcces2.Dispose()
                        OuvrirDataSet("select min(dprochverif) from uniques where verifactive=1 and etat_u <> 3", rsAcces2)
                        If rsAcces2.Tables(0).Rows.Count > 0 Then
                            If Not IsDBNull(rsAcces2.Tables(0).Rows(0).Item(0)) Then
                                LblVerifPer.Text = LireChaine(875) & " : " & AfficheDate(, rsAcces2.Tables(0).Rows(0).Item(0))
                                If rsAcces2.Tables(0).Rows(0).Item(0) <= Today Then
                                    LblVerifPer.ForeColor = Color.Red
                                End If
                                LblVerifPer.Visible = True
                                FraRetards.Visible = True
                            End If
                        End If

                    Else
                        vgGestVerif = False
                    End If
                Else
                    vgGestVerif = False
                End If
                ' Disposes whichever dataset rsAcces2 holds at this point, either the
                ' configuration row or the MIN query.
                rsAcces2.Dispose()
                ' Column 0 of conf_email selects the send method used by RelancerPret. The
                ' Messagerie settings built here are stored in the print engine, and RelancerPret
                ' reads them back from there.
                OuvrirDataSet("select * from conf_email", rsAcces)
                vgMethEnvoiMail = rsAcces.Tables(0).Rows(0).Item(0)

                Dim vMessagerie As Messagerie
                With vMessagerie
                    .MethEnvoi = vgMethEnvoiMail
                    .FormatFichier = 0
                    .SujetMessage = "SyPret "
                    .EnvoiaMessage = ""
                    .ccaMessage = ""
                    .CorpsMessage = ""
                    ' Method 0 is direct SMTP and uses server, port (default 25) and optional
                    ' authentication. Methods 1 and 2 instead use command-line fragments from
                    ' columns 6 to 12 and a separator from column 14. Method 3 needs no settings
                    ' here.
                    Select Case vgMethEnvoiMail
                        Case 0
                            .Serveur = rsAcces.Tables(0).Rows(0).Item(1)
                            If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(2)) Then .NumPortSMTP = rsAcces.Tables(0).Rows(0).Item(2) Else .NumPortSMTP = 25
                            .UserSMTP = ""
                            .PasswSMTP = ""
                            If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(3)) Then
                                If rsAcces.Tables(0).Rows(0).Item(3) = 1 Then
                                    .AuthentifSMTP = 1
                                    If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(4)) Then .UserSMTP = rsAcces.Tables(0).Rows(0).Item(4)
                                    If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(5)) Then .PasswSMTP = rsAcces.Tables(0).Rows(0).Item(5)
                                Else
                                    .AuthentifSMTP = 0
                                End If
                            Else
                                .AuthentifSMTP = 0
                            End If
                            ' When the user has no e-mail address, the SMTP user name in column 4
                            ' is used as the sender address.
                            If vgEmailUtil = "" Then If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(4)) Then vgEmailUtil = rsAcces.Tables(0).Rows(0).Item(4)
                            .ExpeditMessage = vgEmailUtil
                            .Separ = ","

                        Case 1, 2
                            If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(6)) Then .PhraseCde = rsAcces.Tables(0).Rows(0).Item(6)
                            If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(7)) Then .PhraseExpa = rsAcces.Tables(0).Rows(0).Item(7)
                            If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(8)) Then .PhraseSujet = rsAcces.Tables(0).Rows(0).Item(8)
                            If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(9)) Then .PhraseCorps = rsAcces.Tables(0).Rows(0).Item(9)
                            If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(10)) Then .PhrasePieceJ = rsAcces.Tables(0).Rows(0).Item(10)
                            If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(11)) Then .PhraseFin = rsAcces.Tables(0).Rows(0).Item(11)
                            If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(12)) Then .PhraseCC = rsAcces.Tables(0).Rows(0).Item(12)
                            If Not IsDBNull(rsAcces.Tables(0).Rows(0).Item(14)) Then .Separ = rsAcces.Tables(0).Rows(0).Item(14)

                        Case 3

                    End Select
                End With
                ObjImpression.StructMessagerie = vMessagerie
                rsAcces.Dispose()
                ' The first 14 vocab columns, 0 to 13, are copied into strTabVocab. The table must
                ' have a row with at least that many columns.
                OuvrirDataSet("select * from vocab", rsAcces)
                For sh = 0 To 13
                    strTabVocab(sh) = rsAcces.Tables(0).Rows(0).Item(sh)
                Next sh
                rsAcces.Dispose()

                '**************************************************     contrôle relances automatiques
                OuvrirDataSet("select * from relancesauto", rsAcces)
                Dim DateLimLigneFichier As Date
                Dim lIdx As Short
                If rsAcces.Tables(0).Rows(0).Item(0) = 1 Then
                    If DateDiff("d", Today, rsAcces.Tables(0).Rows(0).Item(8)) < 0 Then
                        DateLimLigneFichier = DateAdd(DateInterval.Day, rsAcces.Tables(0).Rows(0).Item(2), Today)
                        Dim rsPrets As DataSet
                        Dim FaireRelance As Boolean
                        Dim strErreur As String
                        Try

                            ' Only loans in state 1 are scanned. Columns read: 0 loan number, 1
                            ' borrower id, 2 due date, 3 date of last automatic reminder, 4 number
                            ' of reminders sent.
                            OuvrirDataSet("select num_pr,id_elem,drprdem,ddernrelauto,nbrelanticip from prets where etat=1", rsPrets)
                            lIdx = rsPrets.Tables(0).Rows.Count - 1
                            For sh = 0 To lIdx
                                ' True here means the loan gets no further reminder in this pass.
                                ' That happens when its last automatic reminder is dated today or
                                ' later. A null or older date leaves the loan eligible.
                                If Not IsDBNull(rsPrets.Tables(0).Rows(sh).Item(3)) Then
                                    If DateDiff("d", Today, rsPrets.Tables(0).Rows(sh).Item(3)) < 0 Then FaireRelance = False Else FaireRelance = True
                                Else
                                    FaireRelance = False
                                End If
                                If Not FaireRelance Then
                                    'Relance anticipation
                                    If rsAcces.Tables(0).Rows(0).Item(4) = 1 Then
                                        If DateDiff("d", Today, rsPrets.Tables(0).Rows(sh).Item(2)) < 0 Then
                                            If Not RelancerPret(rsPrets.Tables(0).Rows(sh).Item(0), rsPrets.Tables(0).Rows(sh).Item(1), 2, rsAcces.Tables(0).Rows(0).Item(7), strErreur) Then Obj_Res_SYP.Message(916, rsPrets.Tables(0).Rows(sh).Item(0) & " - " & strErreur)
                                            FaireRelance = True
                                        End If
                                    End If
                                    'Relance jour de retard
                                    If rsAcces.Tables(0).Rows(0).Item(3) = 1 And Not FaireRelance Then
                                        If DateDiff("d", Today, rsPrets.Tables(0).Rows(sh).Item(2)) = 0 Then
                                            If Not RelancerPret(rsPrets.Tables(0).Rows(sh).Item(0), rsPrets.Tables(0).Rows(sh).Item(1), 1, rsAcces.Tables(0).Rows(0).Item(6), strErreur) Then Obj_Res_SYP.Message(916, rsPrets.Tables(0).Rows(sh).Item(0) & " - " & strErreur)
                                            FaireRelance = True
                                        End If
                                    End If
                                    'Relance immédiate - Contrôle sur la durée du prêt (nb de jours) pour les prêts de 0 jour
                                    If rsAcces.Tables(0).Rows(0).Item(1) = 1 And Not FaireRelance Then
                                        If DateDiff("d", DateLimLigneFichier, rsPrets.Tables(0).Rows(sh).Item(2)) <= 0 And rsPrets.Tables(0).Rows(sh).Item(4) = 0 Then
                                            If Not RelancerPret(rsPrets.Tables(0).Rows(sh).Item(0), rsPrets.Tables(0).Rows(sh).Item(1), 0, rsAcces.Tables(0).Rows(0).Item(5), strErreur) Then Obj_Res_SYP.Message(916, rsPrets.Tables(0).Rows(sh).Item(0) & " - " & strErreur)
                                        End If
                                    End If
                                End If
                            Next sh
                            rsPrets.Dispose()
                            ' The check date is written only after the whole loop finishes. If an
                            ' exception leaves the loop early, the empty Catch skips this update,
                            ' so the check runs again at the next login.
                            ExecuteSQL("update relancesauto set ddernctrlrel=" & FcDate(1, Today))
                        Catch
                        End Try
                    End If
                End If
                rsAcces.Dispose()
                LblUtil.Text = LireChaine(8) & " : " & vgNomUtil & " " & vgPrenomUtil
                LblUtil.Visible = True

                Obj_Res_SYP.InitBouton(CmdPrinci5, 5, 364, 27)
                Obj_Res_SYP.InitBouton(CmdEnvi0, 15, 48, 48)
                Obj_Res_SYP.InitBouton(CmdEnvi1, 17, 693, 693)
                Obj_Res_SYP.InitBouton(CmdEnvi2, 34, 84, 84)
                Obj_Res_SYP.InitBouton(CmdEnvi3, 31, 200, 200)
                ' An all-zero block disables all four environment buttons. Otherwise each
                ' character from 1 to 4 controls one button. The stock coherence test runs only
                ' when the fourth button (parts) is enabled, because it sits in that single-line
                ' Else.
                If DroitsTLBEnvi = "0000000000" Then
                    CmdEnvi0.Enabled = False
                    CmdEnvi1.Enabled = False
                    CmdEnvi2.Enabled = False
                    CmdEnvi3.Enabled = False
                Else
                    If Mid(DroitsTLBEnvi, 1, 1) = "0" Then CmdEnvi0.Enabled = False Else CmdEnvi0.Enabled = True
                    If Mid(DroitsTLBEnvi, 2, 1) = "0" Then CmdEnvi1.Enabled = False Else CmdEnvi1.Enabled = True
                    If Mid(DroitsTLBEnvi, 3, 1) = "0" Then CmdEnvi2.Enabled = False Else CmdEnvi2.Enabled = True
                    If Mid(DroitsTLBEnvi, 4, 1) = "0" Then CmdEnvi3.Enabled = False Else CmdEnvi3.Enabled = True : TestCoherence()
                End If

                Obj_Res_SYP.InitBouton(CmdPiec1, 32, 82, 82)
                Obj_Res_SYP.InitBouton(CmdPiec2, 35, 85, 85)
                ' The first character of the parts block controls CmdPiec1 and the second controls
                ' CmdPiec2. The three branches give the same result as testing each character on
                ' its own.
                If DroitsTLBPieces = "0000000000" Then
                    CmdPiec1.Enabled = False
                    CmdPiec2.Enabled = False
                ElseIf Mid(DroitsTLBPieces, 1, 1) = "0" Then
                    CmdPiec1.Enabled = False
                    If Mid(DroitsTLBPieces, 2, 1) = "0" Then CmdPiec2.Enabled = False Else CmdPiec2.Enabled = True
                Else
                    CmdPiec1.Enabled = True
                    If Mid(DroitsTLBPieces, 2, 1) = "0" Then CmdPiec2.Enabled = False Else CmdPiec2.Enabled = True
                End If

                Obj_Res_SYP.InitBouton(CmdAcqui0, 57, 354, 131)
                Obj_Res_SYP.InitBouton(CmdAcqui1, 54, 206, 201)
                ' Same pattern for acquisitions: the first character controls CmdAcqui0 and the
                ' second controls CmdAcqui1.
                If DroitsTLBAcquisitions = "0000000000" Then
                    CmdAcqui0.Enabled = False
                    CmdAcqui1.Enabled = False
                ElseIf Mid(DroitsTLBAcquisitions, 1, 1) = "0" Then
                    CmdAcqui0.Enabled = False
                    If Mid(DroitsTLBAcquisitions, 2, 1) = "0" Then CmdAcqui1.Enabled = False Else CmdAcqui1.Enabled = True
                Else
                    CmdAcqui0.Enabled = True
                    If Mid(DroitsTLBAcquisitions, 2, 1) = "0" Then CmdAcqui1.Enabled = False Else CmdAcqui1.Enabled = True
                End If

                Obj_Res_SYP.InitBouton(CmdAnalyses0, 52, 351, 351)
                If DroitsTLBAnalyses = "0000000000" Then
                    CmdAnalyses0.Enabled = False
                Else
                    If Mid(DroitsTLBAnalyses, 1, 1) = "0" Then CmdAnalyses0.Enabled = False Else CmdAnalyses0.Enabled = True
                End If

                ' Buttons become visible whatever their enabled state, so disabled actions stay
                ' visible but greyed out.
                CmdEnvi0.Visible = True
                CmdEnvi1.Visible = True
                CmdEnvi2.Visible = True
                CmdEnvi3.Visible = True
                CmdPiec1.Visible = True
                CmdPiec2.Visible = True
                CmdAcqui0.Visible = True
                CmdAcqui1.Visible = True
                CmdAnalyses0.Visible = True
                ' sh counts the overdue labels filled so far, so each non-zero count takes the
                ' next free label. For example, with no late orders, 4 late loans and 2 late
                ' rentals, the loans go to LblEtats0 and the rentals to LblEtats1.
                sh = 0
                ' Counts orders in states 1 to 3 whose requested delivery date is before today. A
                ' zero count shows nothing.
                OuvrirDataSet("select count(n_cde) from commandes where etat_cde<4 and etat_cde>0 and dlivrdem <" & FcDate(1, Today), rsAcces)
                If rsAcces.Tables(0).Rows.Count > 0 Then
                    If rsAcces.Tables(0).Rows(0).Item(0) <> 0 Then
                        LblEtats0.Text = LireChaine(699) & " : " & rsAcces.Tables(0).Rows(0).Item(0)
                        LblEtats0.Visible = True
                        sh = 1
                    End If
                End If
                rsAcces.Dispose()
                ' Counts loans in states 0 and 1 whose due date is before today.
                OuvrirDataSet("select count(num_pr) from prets where etat<2 and drprdem <" & FcDate(1, Today), rsAcces)
                If rsAcces.Tables(0).Rows.Count > 0 Then
                    If rsAcces.Tables(0).Rows(0).Item(0) <> 0 Then
                        If sh = 1 Then
                            LblEtats1.Text = LireChaine(700) & " : " & rsAcces.Tables(0).Rows(0).Item(0)
                            LblEtats1.Visible = True
                        Else
                            LblEtats0.Text = LireChaine(700) & " : " & rsAcces.Tables(0).Rows(0).Item(0)
                            LblEtats0.Visible = True
                        End If
                        sh = sh + 1
                    End If
                End If
                rsAcces.Dispose()
                ' Counts rented items whose return date is before today.
                OuvrirDataSet("select count(num_serie) from uniques where enlocation=1 and dretloca <" & FcDate(1, Today), rsAcces)
                If rsAcces.Tables(0).Rows.Count > 0 Then
                    If rsAcces.Tables(0).Rows(0).Item(0) <> 0 Then
                        If sh = 2 Then
                            LblEtats2.Text = LireChaine(694) & " : " & rsAcces.Tables(0).Rows(0).Item(0)
                            LblEtats2.Visible = True
                        Else
                            If sh = 1 Then
                                LblEtats1.Text = LireChaine(694) & " : " & rsAcces.Tables(0).Rows(0).Item(0)
                                LblEtats1.Visible = True
                            Else
                                LblEtats0.Text = LireChaine(694) & " : " & rsAcces.Tables(0).Rows(0).Item(0)
                                LblEtats0.Visible = True
                            End If
                        End If
                        sh = sh + 1
                    End If
                End If
                rsAcces.Dispose()
                ' The delay frame may already be visible because of the periodic check date shown
                ' above. This line only adds the case where an overdue label was filled.
                If sh > 0 Then FraRetards.Visible = True
                CmdPrinci5.Visible = True
                ' In multi-base mode the working folder becomes the folder of the selected
                ' database file, so relative paths resolve beside it. CmdPrinci5 restores
                ' RepertoireInitial on logout.
                If TypeBaseDeDonnees = -4 Then
                    RepertoireApplication = Directory.GetParent(vgNomBdD).FullName
                    Directory.SetCurrentDirectory(RepertoireApplication)
                Else
                    RepertoireApplication = Directory.GetCurrentDirectory 'Chemin du répertoire dans lequel se trouve l'application
                End If
                ' Signature files are looked up in a "signatures" subfolder if one exists, and
                ' otherwise in the application folder itself.
                If Directory.Exists(RepertoireApplication & "\signatures") Then vgStrDossierSignatures = RepertoireApplication & "\signatures" Else vgStrDossierSignatures = RepertoireApplication
                vgIdElem = ""
                TypeSelEquip = 4
                ' Context menu captions are loaded from the string resources, and each menu is
                ' published in a global variable for use outside this form.
                MnuPiecesF1.Text = LireChaine(302)
                MnuPiecesF2.Text = LireChaine(303)
                MnuPiecesF3.Text = LireChaine(829)
                MnuPiecesF4.Text = LireChaine(649)
                MnuPiecesF5.Text = LireChaine(845)
                MnuPiecesF6.Text = LireChaine(873)
                vgMenuPiece = MnuPieces

                MnuElementsF1.Text = LireChaine(785)
                MnuElementsF2.Text = LireChaine(303)
                MnuElementsF3.Text = LireChaine(829)
                MnuElementsF4.Text = LireChaine(649)
                MnuElementsF5.Text = LireChaine(845)
                vgMenuEquipement = MnuElements

                MnuBSF1.Text = LireChaine(785)
                MnuBSF3.Text = LireChaine(13) & " " & LireChaine(40)
                MnuBSF4.Text = LireChaine(829)
                MnuBSF5.Text = LireChaine(649)
                MnuBSF6.Text = LireChaine(845)
                vgMenuBS = MnuBS

                ' The loan menu's first item shares its caption and its handler (MnuBSF3_Click)
                ' with the BS menu's third item.
                MnuPretsF1.Text = MnuBSF3.Text
                vgMenuPret = MnuPret

                MnuPGF1.Text = LireChaine(829)
                MnuPGF2.Text = LireChaine(649)
                MnuPGF3.Text = LireChaine(845)
                vgMenuPrGrid = MnuPrGrid


                ' The destination search form is created and preloaded once per successful login.
                ' CmdPrinci5 disposes it when the application closes.
                vgFrmRechDesti = New FrmRechDesti
                vgFrmRechDesti.PreChargement()

                vgStrEtatDispo = LireChaine(120)
                vgstrEtatEnPret = LireChaine(107)
                vgstrEtatEnRepa = LireChaine(461)
                vgstrEtatEnVerif = LireChaine(879)
                Cursor.Current = Cursors.Default
            Else
                rsAcces.Dispose()
                vgConnexion.Dispose()
                Cursor.Current = Cursors.Default
                Obj_Res_SYP.Message(11, "")
                TxtMdP1.Focus()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            Obj_Res_SYP.Message(3, " : " & ex.Message)
            vgConnexion.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Scans the registered OLE DB providers for names starting with "Microsoft.ACE.OLEDB". It
    ''' keeps the one whose characters 21-22, the two digits after the dot that follows the prefix,
    ''' form the highest number. si starts at 0, so the first match with a positive number is taken
    ''' and later ones replace it only if higher. If none is found, the function returns Nothing.
    ''' </summary>
    Private Function strObtenirProviderACE() As String
        Dim oleDBEnumerator As New OleDbEnumerator
        Dim elementRow As DataRow
        Dim si As Short = 0
        For Each elementRow In oleDBEnumerator.GetElements().Rows
            If Mid(elementRow(0), 1, 19) = "Microsoft.ACE.OLEDB" Then
                If si < CInt(Mid(elementRow(0), 21, 2)) Then
                    si = CInt(Mid(elementRow(0), 21, 2))
                    strObtenirProviderACE = elementRow(0)
                End If
            End If
        Next elementRow
    End Function
    ''' <summary>
    ''' Sends one reminder by the configured method and then records it on the loan. If the borrower
    ''' has no address, nothing is sent or recorded but the function still returns True. Errors come
    ''' back through strErreur with a False result, and the caller shows them without stopping its
    ''' loop.
    ''' </summary>
    Private Function RelancerPret(ByVal vNPret As String, ByVal strEmpr As String, ByVal shGrav As Short, ByVal strCorps As String, ByRef strErreur As String) As Boolean
        '*******************************************************************************************************************************************
        '   Name        : Fonction RelancerPret(vNPret as string, strEmpr as string,shGrav as short) as boolean
        '   Purpose     : Fonction d'envoi d'une relance par rapport à un prêt
        '   Inputs      : vNPret   : Numéro du prêt à relancer
        '               : strEmpr  : Id_Elem emprunteur
        '               : shGrav   : Gravité de la relance (0->previsionnelle, 1-> à la date, 2-> avant
        '   Outputs     : 
        '   Returns     : true - OK / False - Non envoyé (erreurs)
        '*******************************************************************************************************************************************
        Dim rsElem As DataSet
        Try
            ' Rows(0) throws when the borrower id is not found. The Catch turns that into a False
            ' result with the message text.
            OuvrirDataSet("select email,emailsh from elements where id_elem=" & FcStr(strEmpr), rsElem)
            Dim strMailEmpr As String = ""
            Dim strMailServi As String = ""
            If Not IsDBNull(rsElem.Tables(0).Rows(0).Item(0)) Then strMailEmpr = Trim(rsElem.Tables(0).Rows(0).Item(0))
            ' The service address (emailsh) is used only for level 2 reminders. Other levels go to
            ' the borrower alone.
            If shGrav = 2 Then
                If Not IsDBNull(rsElem.Tables(0).Rows(0).Item(1)) Then strMailServi = Trim(rsElem.Tables(0).Rows(0).Item(1))
            End If
            rsElem.Dispose()
            ' No address at all skips the send and the prets update. The loan is then examined
            ' again at the next daily check.
            If strMailEmpr <> "" Or strMailServi <> "" Then
                'Si la méthode d'envoi est programme mail (split comme les mails clients, pas de surcharge de prog windows)
                'Si envoi classique smtp, envoi de 2 mails à 2 destinataires
                If vgMethEnvoiMail <> 0 Then
                    If strMailEmpr = "" Then
                        strMailEmpr = strMailServi
                    Else
                        strMailEmpr = strMailEmpr & ";" & strMailServi
                    End If
                End If
                Select Case vgMethEnvoiMail
                    ' Host and port come from the settings built at login. With authentication on,
                    ' explicit credentials are used only when both user and password are
                    ' non-empty; otherwise the default Windows credentials are sent. The loan
                    ' number is the subject and the body is plain text.
                    Case 0  '*****************************************************************************************      démarrage moteur smtp
                        Using smtp As New SmtpClient
                        Using mail As New MailMessage
                        smtp.Host = ObjImpression.StructMessagerie.Serveur
                        smtp.Port = ObjImpression.StructMessagerie.NumPortSMTP
                        If ObjImpression.StructMessagerie.AuthentifSMTP = 1 Then
                            If ObjImpression.StructMessagerie.UserSMTP <> "" And ObjImpression.StructMessagerie.PasswSMTP <> "" Then
                                smtp.Credentials = New System.Net.NetworkCredential(ObjImpression.StructMessagerie.UserSMTP, ObjImpression.StructMessagerie.PasswSMTP)
                            Else
                                smtp.UseDefaultCredentials = True
                            End If
                        End If
                        mail.IsBodyHtml = False
                        mail.Subject = vNPret
                        mail.Body = strCorps
                        If strMailEmpr <> "" Then mail.To.Add(strMailEmpr)
                        If strMailServi <> "" Then mail.To.Add(strMailServi)
                        ' The sender is set only when an address is known. Otherwise MailMessage
                        ' keeps whatever From value it has by default.
                        If vgEmailUtil <> "" Then
                            Dim mailFrom As New MailAddress(vgEmailUtil)
                            mail.From = mailFrom
                        End If
                        smtp.Send(mail)
                        End Using
                        End Using

                    ' The configured fragments, recipients, and the escaped subject and body form
                    ' one string that is handed to the shell. The shell opens it with whatever
                    ' handler is registered for it.
                    Case 1  '*****************************************************************************************      démarrage par expéditeur mail par défaut
                        Dim strReq As String
                        strReq = ObjImpression.StructMessagerie.PhraseExpa & strMailEmpr
                        strReq = strReq & ObjImpression.StructMessagerie.PhraseSujet & Uri.EscapeDataString(vNPret) & ObjImpression.StructMessagerie.PhraseCorps & Uri.EscapeDataString(strCorps)
                        System.Diagnostics.Process.Start(strReq)

                    ' Same assembly, but with the command prefix and without escaping, run as a
                    ' program through Shell.
                    Case 2  '*****************************************************************************************    démarrage par programme mail
                        Dim strReq As String
                        strReq = ObjImpression.StructMessagerie.PhraseCde & ObjImpression.StructMessagerie.PhraseExpa & strMailEmpr
                        strReq = strReq & ObjImpression.StructMessagerie.PhraseSujet & vNPret & ObjImpression.StructMessagerie.PhraseCorps & strCorps
                        Shell(strReq, AppWinStyle.NormalFocus)
                    Case 3  '*****************************************************************************************    Courrier ObjNet
                        Dim CrtMail As New classe_Courrier
                        CrtMail.AjoutDestinataire(strMailEmpr)
                        CrtMail.EnvoiCourrier(1, vNPret, strCorps)
                End Select
                ' Runs only when no exception occurred. Raising nbrelanticip stops a second level
                ' 0 reminder, and dating ddernrelauto today stops another reminder the same day.
                ExecuteSQL("update prets set nbrelanticip=nbrelanticip+1,ddernrelauto=" & FcDate(1, Today) & " where num_pr=" & FcStr(vNPret))
            End If
            Return True
        Catch ex As Exception
            strErreur = ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Finds parts tracked by unique serial (unicite=1) whose stock quantity differs from their
    ''' number of rows in uniques. It shows the warning frame and sets both flags to 1. It never
    ''' hides the frame itself, so callers hide it before calling again.
    ''' </summary>
    Private Sub TestCoherence()
        '***************************************************************************************************************
        '
        ' Vérification de la cohérence des unicités par rapport à ce qui est déclaré en stock directement
        ' Uniquement en cas d'incohérence car ne peut plus servir qu'à des fins de correction de bug sytème
        '
        '**************************************************************************************************************
        Dim rsPieces As DataSet
        OuvrirDataSet("select * from pieces PIEC where unicite=1 and qte_stock <> (select count(uniques.num_serie) from uniques where uniques.id_piece=PIEC.id_piece)", rsPieces)
        If rsPieces.Tables(0).Rows.Count > 0 Then
            FraCoherence.Visible = True
            LblCoherence.Text = LireChaine(629)
            vgPiecesPB = 1
            IndicCoherence = 1
        End If
        rsPieces.Dispose()
    End Sub
    ''' <summary>
    ''' Loads the login captions and reads SyPret.ini from the current directory with the scripting
    ''' FileSystemObject. The line after "[INFO]" gives the database type from character 10 onward.
    ''' Any error, such as a missing file or a non-numeric type, shows message 5 and ends the
    ''' process.
    ''' </summary>
    Private Sub FrmPrincipale_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ImgCle.Image = Obj_Res_SYP.LireResIcone(1).ToBitmap
        Obj_Res_SYP.InitBouton(CmdVA0, 2, 0, 0)
        Obj_Res_SYP.InitBouton(CmdVA1, 3, 0, 0)
        LblMdP0.Text = LireChaine(8)
        LblMdP1.Text = LireChaine(9)
        Try
            Dim FsoServ1, TxtOuvrirFichRequetes
            FsoServ1 = CreateObject("Scripting.FileSystemObject")
            TxtOuvrirFichRequetes = FsoServ1.OpenTextFile("SyPret.ini", 1, 0)
            Dim ligne As String
            Do While Not TxtOuvrirFichRequetes.AtEndOfStream
                ligne = TxtOuvrirFichRequetes.ReadLine
                If Mid(ligne, 1, 6) = "[INFO]" Then
                    ligne = TxtOuvrirFichRequetes.ReadLine
                    TypeBaseDeDonnees = Mid(ligne, 10)
                    ' Type -4: every line after "[BASES]" up to the end of the file becomes an
                    ' entry in the database combo box. Selecting index 0 fires the
                    ' SelectedIndexChanged handler, which sets vgNomBdD to the first entry, and it
                    ' throws if the list is empty.
                    If TypeBaseDeDonnees = -4 Then ' C:\BASES AVENIR\SYPRET avec possibilité de choisir dans une liste, la base de données
                        ligne = TxtOuvrirFichRequetes.ReadLine
                        Do While Trim(ligne) <> "[BASES]"
                            ligne = TxtOuvrirFichRequetes.ReadLine
                        Loop
                        Do While Not TxtOuvrirFichRequetes.AtEndOfStream
                            ligne = TxtOuvrirFichRequetes.ReadLine
                            CboBases.Items.Add(Trim(ligne))
                        Loop
                        CboBases.SelectedIndex = 0
                        CboBases.Visible = True
                        RepertoireInitial = Directory.GetCurrentDirectory()
                    Else
                        ' For other types the next line must start with "NOMBDD =" and the name
                        ' runs from character 9. Server types read three more lines: server from
                        ' character 13, user from character 8 and password from character 8.
                        ligne = TxtOuvrirFichRequetes.ReadLine
                        If Mid(ligne, 1, 8) = "NOMBDD =" Then
                            If TypeBaseDeDonnees = 0 Or TypeBaseDeDonnees = -1 Or TypeBaseDeDonnees = 4 Then
                                vgNomBdD = Trim(Mid(ligne, 9))
                                MdPStr1 = "<DB_PASSWORD_PART1>"
                            Else
                                vgNomBdD = Trim(Mid(ligne, 9))
                                ligne = TxtOuvrirFichRequetes.ReadLine
                                vgNomServeur = Trim(Mid(ligne, 13))
                                ligne = TxtOuvrirFichRequetes.ReadLine
                                vgUserBdD = Trim(Mid(ligne, 8))
                                ligne = TxtOuvrirFichRequetes.ReadLine
                                vgPasswBdD = Trim(Mid(ligne, 8))
                            End If
                        End If
                    End If
                End If
            Loop
            TxtOuvrirFichRequetes.close()
            ' The remaining password parts are set for every database type. Part 1 is set only for
            ' types 0, -1 and 4.
            MdPStr2 = "<DB_PASSWORD_PART2>"
            MdPStr4 = "<DB_PASSWORD_PART4>"

            ' The window title gets the assembly version of the running application.
            Me.Text = Me.Text + " - v" + My.Application.Info.Version.ToString

        Catch ex As Exception
            Obj_Res_SYP.Message(5, "")
            End
        End Try
    End Sub
    ''' <summary>
    ''' Closing the main window ends the whole process, along with any other open forms.
    ''' </summary>
    Private Sub FrmPrincipale_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
        End
    End Sub
    ''' <summary>
    ''' Opens the equipment information form modally. MnuelementsF1_Click does the same thing for
    ''' the elements menu.
    ''' </summary>
    Public Sub MnuBSF1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuBSF1.Click

        Dim vFrmInformationEquip As New FrmInformationEquip
        vFrmInformationEquip.ShowDialog()
    End Sub
    Public Sub MnuBSF3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuBSF3.Click, MnuPretsF1.Click
        Dim vfrInfo As New FrmInfoBS
        vfrInfo.ShowDialog()
    End Sub
    ''' <summary>
    ''' Copies the selection of the grid referenced by vgC1FGPrGrid. Errors, including an unset
    ''' grid, are ignored.
    ''' </summary>
    Public Sub MnuCopierSelection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuBSF4.Click, MnuPGF1.Click, MnuPiecesF3.Click, MnuElementsF3.Click
        On Error Resume Next
        vgC1FGPrGrid.Copy()
    End Sub
    ''' <summary>
    ''' Puts the current cell's text on the clipboard. Any error, such as an unset grid or an empty
    ''' cell, is ignored.
    ''' </summary>
    Private Sub MnuCopierCellule_Click(sender As Object, e As EventArgs) Handles MnuBSF6.Click, MnuPGF3.Click, MnuPiecesF5.Click, MnuElementsF5.Click
        On Error Resume Next
        Clipboard.SetText(vgC1FGPrGrid.Item(vgC1FGPrGrid.Row, vgC1FGPrGrid.Col))
    End Sub
    Public Sub MnuelementsF1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuElementsF1.Click
        Dim vFrmInformationEquip As New FrmInformationEquip
        vFrmInformationEquip.ShowDialog()
    End Sub
    ''' <summary>
    ''' Opens the image file stored for element vgIdElem_Info with its associated program through
    ''' the shell. A null path shows message 310.
    ''' </summary>
    Public Sub MnuelementsF2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuElementsF2.Click

        Dim rsShell As DataSet
        Try
            OuvrirDataSet("select f_image from elements where id_elem=" & FcStr(vgIdElem_Info), rsShell)
            If Not IsDBNull(rsShell.Tables(0).Rows(0).Item(0)) Then
                Dim psi As New System.Diagnostics.ProcessStartInfo
                With psi
                    .CreateNoWindow = True
                    .WindowStyle = ProcessWindowStyle.Normal
                    .FileName = rsShell.Tables(0).Rows(0).Item(0)
                    .UseShellExecute = True
                End With
                System.Diagnostics.Process.Start(psi)
            Else
                Obj_Res_SYP.Message(310, "")
            End If

        Catch ex As Exception
            Obj_Res_SYP.Message(3, " : " & ex.Message)
        End Try
        rsShell.Dispose()

    End Sub
    ''' <summary>
    ''' Prints the shared grid with a preview dialog, using vgTitrePrGrid as the title.
    ''' </summary>
    Public Sub MnuImprimerGrille_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuBSF5.Click, MnuElementsF4.Click, MnuPiecesF4.Click, MnuPGF2.Click
        On Error Resume Next
        vgC1FGPrGrid.PrintGrid(vgTitrePrGrid, C1.Win.C1FlexGrid.PrintGridFlags.ShowPreviewDialog)

    End Sub
    ''' <summary>
    ''' Opens the part information form without blocking the menu.
    ''' </summary>
    Public Sub MnuPiecesF1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuPiecesF1.Click
        Dim vFrmInformationPiece As New FrmInformationPiece
        vFrmInformationPiece.Show()
    End Sub
    ''' <summary>
    ''' Same as the element image action, but for part vgIdPiece_Info.
    ''' </summary>
    Public Sub MnuPiecesF2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MnuPiecesF2.Click

        Dim rsShell As DataSet
        Try
            OuvrirDataSet("select f_image from pieces where id_piece=" & FcStr(vgIdPiece_Info), rsShell)
            If Not IsDBNull(rsShell.Tables(0).Rows(0).Item(0)) Then
                Dim psi As New System.Diagnostics.ProcessStartInfo
                With psi
                    .CreateNoWindow = True
                    .WindowStyle = ProcessWindowStyle.Normal
                    .FileName = rsShell.Tables(0).Rows(0).Item(0)
                    .UseShellExecute = True
                End With
                System.Diagnostics.Process.Start(psi)
            Else
                Obj_Res_SYP.Message(310, "")
            End If

        Catch ex As Exception
            Obj_Res_SYP.Message(3, " : " & ex.Message)
        End Try
        rsShell.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the folder stored for part vgIdPiece_Info with the shell. A null value shows message
    ''' 874. The dataset is disposed on both the success path and the error path.
    ''' </summary>
    Private Sub MnuPiecesF6_Click(sender As Object, e As EventArgs) Handles MnuPiecesF6.Click
        Dim rsrep As DataSet
        Try
            OuvrirDataSet("select repertoire from pieces where id_piece=" & FcStr(vgIdPiece_Info), rsrep)
            If Not IsDBNull(rsrep.Tables(0).Rows(0).Item(0)) Then
                Dim psi As New System.Diagnostics.ProcessStartInfo
                With psi
                    .CreateNoWindow = True
                    .WindowStyle = ProcessWindowStyle.Normal
                    .FileName = rsrep.Tables(0).Rows(0).Item(0)
                    .UseShellExecute = True
                End With
                System.Diagnostics.Process.Start(psi)
            Else
                Obj_Res_SYP.Message(874, "")

            End If
            rsrep.Dispose()
        Catch ex As Exception
            If rsrep IsNot Nothing Then rsrep.Dispose()
            Obj_Res_SYP.Message(3, " : " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The quit button on the login frame ends the process immediately.
    ''' </summary>
    Private Sub CmdVA1_Click(sender As Object, e As EventArgs) Handles CmdVA1.Click
        End
    End Sub

    Private Sub CmdAnalyses0_Click(sender As Object, e As EventArgs) Handles CmdAnalyses0.Click
        Dim vFrmHisto As New FrmHisto
        vFrmHisto.Show()
    End Sub

    ''' <summary>
    ''' Hides the overdue frame before opening the repairs form.
    ''' </summary>
    Private Sub CmdAcqui0_Click(sender As Object, e As EventArgs) Handles CmdAcqui0.Click
        FraRetards.Visible = False
        Dim vFrmReparations As New FrmReparations
        vFrmReparations.Show()
    End Sub

    ''' <summary>
    ''' Hides the overdue frame before opening the BS management form.
    ''' </summary>
    Private Sub CmdAcqui1_Click(sender As Object, e As EventArgs) Handles CmdAcqui1.Click
        FraRetards.Visible = False
        Dim vFrmGesbs As New FrmGestionBS
        vFrmGesbs.Show()
    End Sub

    Private Sub CmdEnvi0_Click(sender As Object, e As EventArgs) Handles CmdEnvi0.Click
        Dim vFrmParam As New FrmParametres
        vFrmParam.Show()
    End Sub

    Private Sub CmdEnvi1_Click(sender As Object, e As EventArgs) Handles CmdEnvi1.Click
        Dim vFrmEquip As New FrmElements
        vFrmEquip.Show()
    End Sub

    Private Sub CmdEnvi2_Click(sender As Object, e As EventArgs) Handles CmdEnvi2.Click
        Dim vFrmTiers As New FrmTiers
        vFrmTiers.Show()
    End Sub

    ''' <summary>
    ''' Keeps a single parts form in vgFrmPieces, reusing it unless it was disposed. Clearing
    ''' vgPiecesPB distinguishes this path from the coherence path, which passes 1.
    ''' </summary>
    Private Sub cmdEnvi3_Click(sender As Object, e As EventArgs) Handles CmdEnvi3.Click
        vgPiecesPB = 0
        If Not IsNothing(vgFrmPieces) Then
            If Not vgFrmPieces.IsDisposed Then
                vgFrmPieces.Show()
            Else
                vgFrmPieces = New FrmPieces
                vgFrmPieces.Show()
            End If
        Else
            vgFrmPieces = New FrmPieces
            vgFrmPieces.Show()
        End If
    End Sub

    Private Sub CmdPiec1_Click(sender As Object, e As EventArgs) Handles CmdPiec1.Click
        Dim vFrmMagasins As New FrmMagasins
        vFrmMagasins.Show()
    End Sub

    ''' <summary>
    ''' Keeps a single orders form: a live one is brought to the front, and a missing or disposed
    ''' one is created again.
    ''' </summary>
    Private Sub CmdPiec2_Click(sender As Object, e As EventArgs) Handles CmdPiec2.Click
        FraRetards.Visible = False
        If Not IsNothing(vgFrmCommandes) Then
            If Not vgFrmCommandes.IsDisposed Then
                vgFrmCommandes.BringToFront()
            Else
                vgFrmCommandes = New FrmCommandes
                vgFrmCommandes.Show()
            End If
        Else
            vgFrmCommandes = New FrmCommandes
            vgFrmCommandes.Show()
        End If
    End Sub

    ''' <summary>
    ''' In multi-base mode while logged in (login frame hidden), this logs out instead of quitting.
    ''' It closes the shared forms and the connection, hides the toolbar, restores the starting
    ''' folder and shows the login frame again so another base can be chosen. Errors are ignored. In
    ''' any other case it disposes the search form and the parts form and then closes this window,
    ''' which ends the process.
    ''' </summary>
    Private Sub CmdPrinci5_Click(sender As Object, e As EventArgs) Handles CmdPrinci5.Click
        If TypeBaseDeDonnees = -4 And Not FraMdp.Visible Then
            Me.Cursor = Cursors.WaitCursor
            On Error Resume Next
            If Not IsNothing(vgFrmCommandes) Then vgFrmCommandes.Close()
            If Not IsNothing(vgFrmPieces) Then vgFrmPieces.Close()
            vgConnexion.Close()
            FraRetards.Visible = False
            CmdEnvi0.Visible = False
            CmdEnvi1.Visible = False
            CmdEnvi2.Visible = False
            CmdEnvi3.Visible = False
            CmdPiec1.Visible = False
            CmdPiec2.Visible = False
            CmdAcqui0.Visible = False
            CmdAcqui1.Visible = False
            CmdAnalyses0.Visible = False
            CmdPrinci5.Visible = False
            PicLogo.Visible = True
            Me.Cursor = Cursors.Default
            Directory.SetCurrentDirectory(RepertoireInitial)
            FraMdp.Visible = True
        Else
            vgFrmRechDesti.Dispose()
            If Not IsNothing(vgFrmPieces) Then If Not vgFrmPieces.IsDisposed Then vgFrmPieces.Dispose()
            Close()
        End If
    End Sub
End Class
