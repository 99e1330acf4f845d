' Stand-in for the chart component, which can't be had here. It keeps the
' series it is given (SetTitre, SetValeur) and Affiche() opens a window that draws them as bars:
' one group per row (its title under it), one bar per column (series), with the series titles as
' legend. Every TypeDuGraphe is drawn as bars, flat.

Public Class Melnotra_ObjGraphique
    Public TypeDuGraphe As Short
    Public TitreDuHaut As String = ""
    Public TitreDuBas As String = ""
    Public TitreDesX As String = ""
    Public TitreDesY As String = ""
    Public TitreDeFenetre As String = ""
    Public VoirEn2D As Boolean
    Public Langue As Short
    Public NbCol As Integer
    Public NbRow As Integer

    ' (column, row): row 0 holds the series titles, column 0 the row titles.
    Friend Titres(,) As String
    Friend Valeurs(,) As Single

    Private Sub Dimensionner()
        If Titres Is Nothing Then
            ReDim Titres(NbCol, NbRow)
            ReDim Valeurs(NbCol, NbRow)
        End If
    End Sub

    Public Sub SetTitre(ByVal Col As Integer, ByVal Row As Integer, ByVal Titre As Object)
        Dimensionner()
        Titres(Col, Row) = Convert.ToString(Titre)
    End Sub

    Public Sub SetValeur(ByVal Col As Integer, ByVal Row As Integer, ByVal Valeur As Single)
        Dimensionner()
        Valeurs(Col, Row) = Valeur
    End Sub

    Public Sub Affiche()
        Dimensionner()
        Dim Fenetre As New FenetreGraphique(Me)
        Fenetre.Show()
    End Sub
End Class

Friend Class FenetreGraphique
    Inherits Form

    Private ReadOnly G As Melnotra_ObjGraphique
    Private Shared ReadOnly Couleurs() As Color = {Color.SteelBlue, Color.IndianRed, Color.SeaGreen, Color.Goldenrod, Color.MediumPurple, Color.DarkOrange, Color.Teal, Color.SlateGray}

    Public Sub New(ByVal Graphique As Melnotra_ObjGraphique)
        G = Graphique
        Text = G.TitreDeFenetre
        Size = New Size(800, 500)
        BackColor = Color.White
        ResizeRedraw = True
        DoubleBuffered = True
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim gr As Graphics = e.Graphics
        Dim sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
        Dim Zone As New Rectangle(70, 40, ClientSize.Width - 70 - 160, ClientSize.Height - 40 - 70)
        If Zone.Width < 10 Or Zone.Height < 10 Then Exit Sub
        Using Gras As New Font(Font, FontStyle.Bold)
            gr.DrawString(G.TitreDuHaut, Gras, Brushes.Black, New RectangleF(0, 0, ClientSize.Width, 40), sf)
        End Using
        gr.DrawString(G.TitreDuBas, Font, Brushes.Black, New RectangleF(0, ClientSize.Height - 30, ClientSize.Width, 30), sf)
        gr.DrawString(G.TitreDesY, Font, Brushes.Black, 4, 24)
        gr.DrawString(G.TitreDesX, Font, Brushes.Black, Zone.Right - 100, Zone.Bottom + 24)

        ' Value range, always including 0.
        Dim vMin As Single = 0, vMax As Single = 0
        For c As Integer = 1 To G.NbCol
            For r As Integer = 1 To G.NbRow
                vMin = Math.Min(vMin, G.Valeurs(c, r)) : vMax = Math.Max(vMax, G.Valeurs(c, r))
            Next
        Next
        If vMax = vMin Then vMax = vMin + 1
        Dim Y As Func(Of Single, Single) = Function(v As Single) CSng(Zone.Bottom - (v - vMin) / (vMax - vMin) * Zone.Height)

        ' Axis and five graduations.
        For i As Integer = 0 To 4
            Dim v As Single = vMin + (vMax - vMin) * i / 4
            gr.DrawLine(Pens.LightGray, Zone.Left, Y(v), Zone.Right, Y(v))
            gr.DrawString(v.ToString("N0"), Font, Brushes.Black, New RectangleF(0, Y(v) - 8, Zone.Left - 4, 16), New StringFormat With {.Alignment = StringAlignment.Far})
        Next
        gr.DrawLine(Pens.Black, Zone.Left, Y(0), Zone.Right, Y(0))
        gr.DrawLine(Pens.Black, Zone.Left, Zone.Top, Zone.Left, Zone.Bottom)

        ' Bars, one group per row.
        If G.NbRow > 0 And G.NbCol > 0 Then
            Dim lGroupe As Single = CSng(Zone.Width / G.NbRow)
            Dim lBarre As Single = lGroupe * 0.8F / G.NbCol
            For r As Integer = 1 To G.NbRow
                Dim x0 As Single = Zone.Left + (r - 1) * lGroupe + lGroupe * 0.1F
                For c As Integer = 1 To G.NbCol
                    Dim y1 As Single = Y(G.Valeurs(c, r)), y0 As Single = Y(0)
                    Using b As New SolidBrush(Couleurs((c - 1) Mod Couleurs.Length))
                        gr.FillRectangle(b, x0 + (c - 1) * lBarre, Math.Min(y0, y1), lBarre, Math.Abs(y0 - y1))
                    End Using
                Next
                gr.DrawString(G.Titres(0, r), Font, Brushes.Black, New RectangleF(Zone.Left + (r - 1) * lGroupe, Zone.Bottom + 2, lGroupe, 20), sf)
            Next
        End If

        ' Legend: the series titles.
        For c As Integer = 1 To G.NbCol
            Dim yl As Integer = Zone.Top + (c - 1) * 20
            Using b As New SolidBrush(Couleurs((c - 1) Mod Couleurs.Length))
                gr.FillRectangle(b, Zone.Right + 15, yl + 3, 12, 12)
            End Using
            gr.DrawString(G.Titres(c, 0), Font, Brushes.Black, Zone.Right + 32, yl + 1)
        Next
    End Sub
End Class
