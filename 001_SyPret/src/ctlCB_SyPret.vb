Option Strict Off
Option Explicit On

' Barcode label control, compiled into both programs (no Namespace: each puts it in its own root
' namespace). The caller sets the label size (mm), the bar height (mm), the texts and, for each of
' them, its line on the label (0 = not shown; a text given the bars' line is not shown); Dessiner
' draws the label on the control and sizes it, ComposerImpression fills EtiquetteImpr for the
' printer document.
' Codification: 0 = Code 39 (upper case letters, digits, - . space $ / + %; the text is put in upper
' case and other characters are left out), 1 = Code 128 (set B, printable ASCII characters).
Public Class ctlCB_SyPret
    Inherits System.Windows.Forms.UserControl

    ' What FrmCBarres prints: the text above the bars, the bars, the text below, each in its
    ' rectangle, in hundredths of an inch from the label's top left corner.
    Public Structure Impression
        Public TexteHaut As String
        Public TexteBas As String
        Public RectangleTH As Rectangle
        Public RectangleTB As Rectangle
        Public RectangleImage As Rectangle
        Public DessinCB As Image
    End Structure

    Public EtiquetteImpr As Impression

    Public Codification As Short
    Public ChaineACodifier As String = ""
    Public LargeurEtiquette As Single
    Public HauteurEtiquette As Single
    Public HauteurBarre As Single

    Public Identifiant As String = ""
    Public Adresse As String = ""
    Public ChampLibre As String = ""
    Public Designation As String = ""
    Public ReferenceFab As String = ""
    Public NS As String = ""
    Public Config As String = ""

    Public VoirBarres As Short
    Public VoirTxtCodifie As Short
    Public VoirIdentifiant As Short
    Public VoirDesignation As Short
    Public VoirRefFabriquant As Short
    Public VoirAdresse As Short
    Public VoirChampLibre As Short
    Public VoirNS As Short
    Public VoirConfig As Short

    ' Code 39 characters and their 9 elements (bar, space, bar ...), n narrow, w wide.
    Private Const Car39 As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. $/+%*"
    Private Shared ReadOnly Motifs39() As String = {
        "nnnwwnwnn", "wnnwnnnnw", "nnwwnnnnw", "wnwwnnnnn", "nnnwwnnnw", "wnnwwnnnn", "nnwwwnnnn", "nnnwnnwnw", "wnnwnnwnn", "nnwwnnwnn",
        "wnnnnwnnw", "nnwnnwnnw", "wnwnnwnnn", "nnnnwwnnw", "wnnnwwnnn", "nnwnwwnnn", "nnnnnwwnw", "wnnnnwwnn", "nnwnnwwnn", "nnnnwwwnn",
        "wnnnnnnww", "nnwnnnnww", "wnwnnnnwn", "nnnnwnnww", "wnnnwnnwn", "nnwnwnnwn", "nnnnnnwww", "wnnnnnwwn", "nnwnnnwwn", "nnnnwnwwn",
        "wwnnnnnnw", "nwwnnnnnw", "wwwnnnnnn", "nwnnwnnnw", "wwnnwnnnn", "nwwnwnnnn", "nwnnnnwnw", "wwnnnnwnn", "nwwnnnwnn", "nwnwnwnnn",
        "nwnwnnnwn", "nwnnnwnwn", "nnnwnwnwn", "nwnnwnwnn"}

    ' Code 128 values 0 to 106 as element widths in modules (bar, space, bar ...); 104 = start B,
    ' 106 = stop.
    Private Shared ReadOnly Motifs128() As String = {
        "212222", "222122", "222221", "121223", "121322", "131222", "122213", "122312", "132212", "221213",
        "221312", "231212", "112232", "122132", "122231", "113222", "123122", "123221", "223211", "221132",
        "221231", "213212", "223112", "312131", "311222", "321122", "321221", "312212", "322112", "322211",
        "212123", "212321", "232121", "111323", "131123", "131321", "112313", "132113", "132311", "211313",
        "231113", "231311", "112133", "112331", "132131", "113123", "113321", "133121", "313121", "211331",
        "231131", "213113", "213311", "213131", "311123", "311321", "331121", "312113", "312311", "332111",
        "314111", "221411", "431111", "111224", "111422", "121124", "121421", "141122", "141221", "112214",
        "112412", "122114", "122411", "142112", "142211", "241211", "221114", "413111", "241112", "134111",
        "111242", "121142", "121241", "114212", "124112", "124211", "411212", "421112", "421211", "212141",
        "214121", "412121", "111143", "111341", "131141", "114113", "114311", "411113", "411311", "113141",
        "114131", "311141", "411131", "211412", "211214", "211232", "2331112"}

    ' The bars of ChaineACodifier as modules, "1" bar and "0" space, with a quiet zone each side.
    Private Function Modules() As String
        Dim sb As New System.Text.StringBuilder("0000000000")
        Dim c As Char
        If Codification = 0 Then
            Dim Texte As String = "*"
            For Each c In UCase(ChaineACodifier)
                If c <> "*"c And Car39.IndexOf(c) >= 0 Then Texte &= c
            Next
            Texte &= "*"
            For Each c In Texte
                Dim Motif As String = Motifs39(Car39.IndexOf(c))
                For i As Integer = 0 To 8
                    sb.Append(If(i Mod 2 = 0, "1"c, "0"c), If(Motif.Chars(i) = "w"c, 3, 1))
                Next
                sb.Append("0")
            Next
        Else
            Dim Valeurs As New List(Of Integer)
            Valeurs.Add(104)
            For Each c In ChaineACodifier
                If AscW(c) >= 32 And AscW(c) <= 127 Then Valeurs.Add(AscW(c) - 32)
            Next
            Dim Somme As Integer = 104
            For i As Integer = 1 To Valeurs.Count - 1
                Somme += Valeurs(i) * i
            Next
            Valeurs.Add(Somme Mod 103)
            Valeurs.Add(106)
            For Each v As Integer In Valeurs
                Dim Motif As String = Motifs128(v)
                For i As Integer = 0 To Motif.Length - 1
                    sb.Append(If(i Mod 2 = 0, "1"c, "0"c), AscW(Motif.Chars(i)) - AscW("0"c))
                Next
            Next
        End If
        sb.Append("0000000000")
        Return sb.ToString()
    End Function

    ' The label's lines from top to bottom: the line numbers in use, each with its text; the bars'
    ' line holds Nothing.
    Private Function Lignes() As SortedList(Of Short, String)
        Dim Liste As New SortedList(Of Short, String)
        Dim Champs() As String = {ChaineACodifier, Identifiant, Designation, ReferenceFab, Adresse, ChampLibre, NS, Config}
        Dim Positions() As Short = {VoirTxtCodifie, VoirIdentifiant, VoirDesignation, VoirRefFabriquant, VoirAdresse, VoirChampLibre, VoirNS, VoirConfig}
        For i As Integer = 0 To Champs.Length - 1
            If Positions(i) > 0 And Positions(i) <> VoirBarres Then
                If Liste.ContainsKey(Positions(i)) Then Liste(Positions(i)) &= " " & Champs(i) Else Liste.Add(Positions(i), Champs(i))
            End If
        Next
        If VoirBarres > 0 Then Liste(VoirBarres) = Nothing
        Return Liste
    End Function

    ' Top and height of each line, in mm: the bars get HauteurBarre, the text lines share the rest.
    Private Sub Disposition(ByVal Liste As SortedList(Of Short, String), ByRef Hauts() As Single, ByRef Hauteurs() As Single)
        Dim hBarres As Single = 0
        If VoirBarres > 0 Then hBarres = Math.Min(Math.Max(HauteurBarre, 0), HauteurEtiquette)
        Dim NbTextes As Integer = Liste.Count - If(VoirBarres > 0, 1, 0)
        Dim hTexte As Single = 0
        If NbTextes > 0 Then hTexte = (HauteurEtiquette - hBarres) / NbTextes
        ReDim Hauts(Liste.Count - 1)
        ReDim Hauteurs(Liste.Count - 1)
        Dim y As Single = 0
        For i As Integer = 0 To Liste.Count - 1
            Hauts(i) = y
            If Liste.Values(i) Is Nothing Then Hauteurs(i) = hBarres Else Hauteurs(i) = hTexte
            y += Hauteurs(i)
        Next
    End Sub

    ' Draws the label on the control, which takes the label's size.
    Public Sub Dessiner()
        Dim Liste As SortedList(Of Short, String) = Lignes()
        Dim Hauts(), Hauteurs() As Single
        Disposition(Liste, Hauts, Hauteurs)
        Dim DpiX, DpiY As Single
        Using g As Graphics = CreateGraphics()
            DpiX = g.DpiX / 25.4F : DpiY = g.DpiY / 25.4F
        End Using
        Me.Size = New Size(Math.Max(1, CInt(LargeurEtiquette * DpiX)), Math.Max(1, CInt(HauteurEtiquette * DpiY)))
        Dim Dessin As New Bitmap(Me.Width, Me.Height)
        Using g As Graphics = Graphics.FromImage(Dessin)
            g.Clear(Color.White)
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Center : sf.LineAlignment = StringAlignment.Center
            For i As Integer = 0 To Liste.Count - 1
                Dim Zone As New RectangleF(0, Hauts(i) * DpiY, Me.Width, Hauteurs(i) * DpiY)
                If Liste.Values(i) Is Nothing Then
                    Dim m As String = Modules()
                    Dim lModule As Single = Zone.Width / m.Length
                    For j As Integer = 0 To m.Length - 1
                        If m.Chars(j) = "1"c Then g.FillRectangle(Brushes.Black, Zone.X + j * lModule, Zone.Y, lModule, Zone.Height)
                    Next
                ElseIf Liste.Values(i) <> "" And Zone.Height >= 1 Then
                    Dim Taille As Single = Zone.Height * 0.8F
                    Using Essai As New Font(Me.Font.FontFamily, Taille, GraphicsUnit.Pixel)
                        Dim Mesure As SizeF = g.MeasureString(Liste.Values(i), Essai)
                        If Mesure.Width > Zone.Width Then Taille = Taille * Zone.Width / Mesure.Width
                    End Using
                    Using Police As New Font(Me.Font.FontFamily, Math.Max(1, Taille), GraphicsUnit.Pixel)
                        g.DrawString(Liste.Values(i), Police, Brushes.Black, Zone, sf)
                    End Using
                End If
            Next
        End Using
        If Me.BackgroundImage IsNot Nothing Then Me.BackgroundImage.Dispose()
        Me.BackgroundImage = Dessin
    End Sub

    ' Fills EtiquetteImpr with the current texts and bars.
    Public Sub ComposerImpression()
        Const Unites As Single = 3.937008F ' hundredths of an inch per mm
        Dim Liste As SortedList(Of Short, String) = Lignes()
        Dim Hauts(), Hauteurs() As Single
        Disposition(Liste, Hauts, Hauteurs)
        Dim Largeur As Integer = CInt(LargeurEtiquette * Unites)
        Dim Haut As String = "", Bas As String = ""
        Dim FinHaut As Single = HauteurEtiquette, DebutBas As Single = HauteurEtiquette
        Dim iBarres As Integer = Liste.IndexOfKey(VoirBarres)
        If iBarres >= 0 Then FinHaut = Hauts(iBarres) : DebutBas = Hauts(iBarres) + Hauteurs(iBarres)
        For i As Integer = 0 To Liste.Count - 1
            If iBarres < 0 Or i < iBarres Then
                Haut &= If(Haut = "", "", vbCrLf) & Liste.Values(i)
            ElseIf i > iBarres Then
                Bas &= If(Bas = "", "", vbCrLf) & Liste.Values(i)
            End If
        Next
        EtiquetteImpr.TexteHaut = Haut
        EtiquetteImpr.TexteBas = Bas
        EtiquetteImpr.RectangleTH = New Rectangle(0, 0, Largeur, CInt(FinHaut * Unites))
        EtiquetteImpr.RectangleTB = New Rectangle(0, CInt(DebutBas * Unites), Largeur, CInt((HauteurEtiquette - DebutBas) * Unites))
        If EtiquetteImpr.DessinCB IsNot Nothing Then EtiquetteImpr.DessinCB.Dispose()
        If iBarres >= 0 Then
            ' 8 pixels a module, so that stretching the image onto the page keeps the edges sharp.
            Dim m As String = Modules()
            Dim Dessin As New Bitmap(m.Length * 8, 32)
            Using g As Graphics = Graphics.FromImage(Dessin)
                g.Clear(Color.White)
                For j As Integer = 0 To m.Length - 1
                    If m.Chars(j) = "1"c Then g.FillRectangle(Brushes.Black, j * 8, 0, 8, 32)
                Next
            End Using
            EtiquetteImpr.DessinCB = Dessin
            EtiquetteImpr.RectangleImage = New Rectangle(0, CInt(FinHaut * Unites), Largeur, CInt((DebutBas - FinHaut) * Unites))
        Else
            ' The printing code reads DessinCB.Width: a blank pixel drawn nowhere.
            EtiquetteImpr.DessinCB = New Bitmap(1, 1)
            EtiquetteImpr.RectangleImage = Rectangle.Empty
        End If
    End Sub

End Class
