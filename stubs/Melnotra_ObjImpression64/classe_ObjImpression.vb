' Stand-in for the report engine and its mailer, which can't be had
' here. Imprime() renders nothing: it appends what it was asked to print (IdFonction, Titre,
' ParamCourt, ParamLong, tab-separated) as one line to "impressions.txt" in the working folder.
' The programs fill the Messagerie structure for the engine's own mail export; Imprime does not
' mail (no caller asks it to). classe_Courrier sends its mail by SMTP.
Imports System.Net.Mail

Public Class classe_ObjImpression

    ' Mail settings, filled by FrmPrincipale from conf_email and by the Prepare* routines.
    Public Structure Messagerie
        Public MethEnvoi As Short
        Public FormatFichier As Short
        Public SujetMessage As String
        Public EnvoiaMessage As String
        Public ccaMessage As String
        Public CorpsMessage As String
        Public ExpeditMessage As String
        Public Separ As String
        ' Method 0 (SMTP)
        Public Serveur As String
        Public NumPortSMTP As Integer
        Public AuthentifSMTP As Short
        Public UserSMTP As String
        Public PasswSMTP As String
        ' Methods 1 and 2 (mail program command line)
        Public PhraseCde As String
        Public PhraseExpa As String
        Public PhraseSujet As String
        Public PhraseCorps As String
        Public PhrasePieceJ As String
        Public PhraseFin As String
        Public PhraseCC As String
    End Structure

    ' The settings last given to an engine, for classe_Courrier.
    Friend Shared MessagerieCourante As Messagerie

    Private mMessagerie As Messagerie

    Public CodeService As Short
    Public BaseDeDonnees As String
    Public Serveur As String
    Public Utilisateur As String
    Public Password As String
    Public ChaineConnexion As String
    Public VoirNomFichier As Boolean
    Public Langue As Short

    Public IdFonction As Integer
    Public Titre As String = ""
    Public ParamCourt As String = ""
    Public ParamLong As String = ""

    Public Property StructMessagerie() As Messagerie
        Get
            Return mMessagerie
        End Get
        Set(ByVal value As Messagerie)
            mMessagerie = value
            MessagerieCourante = value
        End Set
    End Property

    Public Sub Imprime()
        File.AppendAllText("impressions.txt", IdFonction & vbTab & Titre & vbTab & ParamCourt & vbTab & ParamLong & Environment.NewLine)
    End Sub

End Class

' Sends a plain text mail by SMTP, to the server and port of the settings last given to a
' classe_ObjImpression (StructMessagerie), with its sender and login; where those settings name no
' server (mail method 3 loads none), SmtpClient's own defaults apply (the program's .config,
' system.net/mailSettings).
Public Class classe_Courrier
    Private ReadOnly Destinataires As New List(Of String)

    ' One address or several separated by ";" or ",".
    Public Sub AjoutDestinataire(ByVal Adresse As String)
        For Each a As String In Adresse.Split(";"c, ","c)
            If a.Trim() <> "" Then Destinataires.Add(a.Trim())
        Next
    End Sub

    ' Mode is 1 at every call and changes nothing here.
    Public Sub EnvoiCourrier(ByVal Mode As Integer, ByVal Sujet As String, ByVal Corps As String)
        Dim m As classe_ObjImpression.Messagerie = classe_ObjImpression.MessagerieCourante
        Using Smtp As New SmtpClient, Courrier As New MailMessage
            If m.Serveur <> "" Then
                Smtp.Host = m.Serveur
                Smtp.Port = m.NumPortSMTP
            End If
            If m.AuthentifSMTP = 1 And m.UserSMTP <> "" Then Smtp.Credentials = New System.Net.NetworkCredential(m.UserSMTP, m.PasswSMTP)
            If m.ExpeditMessage <> "" Then Courrier.From = New MailAddress(m.ExpeditMessage)
            For Each a As String In Destinataires
                Courrier.To.Add(a)
            Next
            Courrier.Subject = Sujet
            Courrier.Body = Corps
            Courrier.IsBodyHtml = False
            Smtp.Send(Courrier)
        End Using
    End Sub
End Class
