Imports System.IO

''' <summary>
''' Language resources of SyPret: the string table (Chaines.txt, "number TAB text" per line),
''' the message and question windows, button and toolbar images, and the folder choice.
''' </summary>
Public Class ClRSyP

    Private Shared Chaines As Dictionary(Of Integer, String)
    Private BulleAide As ToolTip

    ''' <summary>Language of the strings; 0 = French, the only table shipped.</summary>
    Public Property Langage As Short

    ''' <summary>Folder chosen by the last successful RetourneRepertoire.</summary>
    Public Property RepertoireLu As String = ""

    ''' <summary>String number Index of the table, or "" when the table has no such number.</summary>
    Public Function LireResChaine(ByVal Index As Integer) As String
        If Chaines Is Nothing Then ChargerChaines()
        Dim Texte As String = ""
        Chaines.TryGetValue(Index, Texte)
        Return Texte
    End Function

    Private Shared Sub ChargerChaines()
        Dim Table As New Dictionary(Of Integer, String)
        Using Flux As Stream = GetType(ClRSyP).Assembly.GetManifestResourceStream("ObjNet_API_SyPret.Chaines.txt")
            Using Lecteur As New StreamReader(Flux, System.Text.Encoding.UTF8)
                Dim Ligne As String = Lecteur.ReadLine()
                Do While Ligne IsNot Nothing
                    Dim Tab As Integer = Ligne.IndexOf(vbTab)
                    If Tab > 0 Then Table(CInt(Ligne.Substring(0, Tab))) = Ligne.Substring(Tab + 1)
                    Ligne = Lecteur.ReadLine()
                Loop
            End Using
        End Using
        Chaines = Table
    End Sub

    ''' <summary>Modal message window: string Index followed by Texte.</summary>
    Public Sub Message(ByVal Index As Short, Optional ByVal Texte As String = "")
        Using Fenetre As New FrmMessageSyP(Joindre(LireResChaine(Index), Texte))
            Fenetre.ShowDialog()
        End Using
    End Sub

    ''' <summary>Modal message window for an error text.</summary>
    Public Sub MessageErreur(ByVal Texte As String)
        Using Fenetre As New FrmMessageSyP(LireResChaine(3) & " : " & Texte)
            Fenetre.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Yes/no question: heading AvantTitre + string Titre + SuiteTitre, question AvantQuestion +
    ''' string Question + SuiteQuestion. True when the answer is yes.
    ''' </summary>
    Public Function Dialogue(ByVal Titre As Short, ByVal Question As Short, Optional ByVal SuiteTitre As String = "", Optional ByVal AvantTitre As String = "", Optional ByVal SuiteQuestion As String = "", Optional ByVal AvantQuestion As String = "") As Boolean
        Using Fenetre As New FrmDialogueSyP(AvantTitre & LireResChaine(Titre) & SuiteTitre, AvantQuestion & LireResChaine(Question) & SuiteQuestion)
            Return Fenetre.ShowDialog() = DialogResult.Yes
        End Using
    End Function

    ' A text that starts with a letter or a digit goes on the next line, unless the string
    ' ends with a space (e.g. "Erreur" + message, but "Nombre : " + "12").
    Private Shared Function Joindre(ByVal Chaine As String, ByVal Texte As String) As String
        If String.IsNullOrEmpty(Texte) Then Return Chaine
        If Chaine = "" OrElse Chaine.EndsWith(" ") OrElse Not Char.IsLetterOrDigit(Texte(0)) Then Return Chaine & Texte
        Return Chaine & vbCrLf & Texte
    End Function

    ''' <summary>
    ''' Button image from icon number Icone; caption string Texte and tooltip string Infobulle,
    ''' each left as it is when 0.
    ''' </summary>
    Public Sub InitBouton(ByVal Bouton As ButtonBase, ByVal Icone As Short, Optional ByVal Texte As Short = 0, Optional ByVal Infobulle As Short = 0)
        Bouton.Image = LireResIcone(Icone).ToBitmap()
        If Texte <> 0 Then Bouton.Text = LireResChaine(Texte)
        If Infobulle <> 0 Then
            If BulleAide Is Nothing Then BulleAide = New ToolTip()
            BulleAide.SetToolTip(Bouton, LireResChaine(Infobulle))
        End If
    End Sub

    ''' <summary>
    ''' Image and tooltip of the toolbar items at positions Index(i), from Icones(i) and
    ''' Infobulles(i). Only the entries present in all three arrays (and within NbItems) are used.
    ''' </summary>
    Public Sub InitToolStrip(ByVal Barre As ToolStrip, ByVal NbItems As Short, ByVal Index() As Short, ByVal Icones() As Short, ByVal Infobulles() As Short)
        Dim Nb As Integer = Math.Min(Math.Min(CInt(NbItems), Index.Length), Math.Min(Icones.Length, Infobulles.Length))
        For i As Integer = 0 To Nb - 1
            If Index(i) < Barre.Items.Count Then
                Dim Item As ToolStripItem = Barre.Items(Index(i))
                Item.Image = LireResIcone(Icones(i)).ToBitmap()
                Item.ToolTipText = LireResChaine(Infobulles(i))
            End If
        Next
    End Sub

    ''' <summary>Icon number Index: a blank 16x16 placeholder.</summary>
    Public Function LireResIcone(ByVal Index As Short) As Icon
        ' ICO file: 6-byte header, one 16-byte entry, then a 32-bit BMP (40-byte header,
        ' 16x16x4 bytes of transparent pixels, 16 rows x 4 bytes of mask, all set: transparent).
        Dim Octets(6 + 16 + 40 + 1024 + 64 - 1) As Byte
        For i As Integer = Octets.Length - 64 To Octets.Length - 1
            Octets(i) = 255
        Next
        Using Ecriture As New BinaryWriter(New MemoryStream(Octets))
            Ecriture.Write(CShort(0)) : Ecriture.Write(CShort(1)) : Ecriture.Write(CShort(1))
            Ecriture.Write(CByte(16)) : Ecriture.Write(CByte(16)) : Ecriture.Write(CByte(0)) : Ecriture.Write(CByte(0))
            Ecriture.Write(CShort(1)) : Ecriture.Write(CShort(32)) : Ecriture.Write(40 + 1024 + 64) : Ecriture.Write(22)
            Ecriture.Write(40) : Ecriture.Write(16) : Ecriture.Write(32) : Ecriture.Write(CShort(1)) : Ecriture.Write(CShort(32))
        End Using
        Return New Icon(New MemoryStream(Octets))
    End Function

    ''' <summary>Folder choice starting at Depart; True and RepertoireLu set when confirmed.</summary>
    Public Function RetourneRepertoire(ByVal Titre As String, ByVal Depart As String) As Boolean
        Using Choix As New FolderBrowserDialog()
            Choix.Description = Titre
            If Directory.Exists(Depart) Then Choix.SelectedPath = Depart
            If Choix.ShowDialog() <> DialogResult.OK Then Return False
            RepertoireLu = Choix.SelectedPath
            Return True
        End Using
    End Function

End Class
