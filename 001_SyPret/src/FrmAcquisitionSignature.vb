''' <summary>
''' Captures a handwritten signature drawn with the mouse on a picture box. Each stroke is kept as a
''' numbered list of points and all strokes are redrawn as smoothed curves on every paint. Mouse
''' down opens a new stroke, left-button moves append points to it, and clear empties every stroke
''' and resets the counter. Validation renders the same strokes into a 32-bit ARGB bitmap the size
''' of the picture box. It hands that bitmap, the included text and a success flag to shared
''' variables before closing, while cancel only sets the flag to false.
''' </summary>
Friend Class FrmAcquisitionSignature
    ' Gestion d'un ensemble de courbes
    Dim signatureObject As New Dictionary(Of Integer, List(Of Point))
    ' Le stylo utilisé pour dessiner la signature
    Dim signaturePen As New Pen(Color.Black, 4)
    ' Le noeud courant dans le dictionnaire
    Dim currentCurve As Integer = -1
    Dim currentCurvePoints As List(Of Point)


    Private Sub pBoxSignature_MouseDown(sender As Object, e As MouseEventArgs) Handles pBoxSignature.MouseDown
        ' Any mouse button starts a stroke. The new list goes in under the next key, so after a
        ' clear (counter at -1) keys restart at 0 without a duplicate-key error.
        currentCurvePoints = New List(Of Point)
        currentCurve += 1
        signatureObject.Add(currentCurve, currentCurvePoints)
    End Sub

    Private Sub pBoxSignature_MouseMove(sender As Object, e As MouseEventArgs) Handles pBoxSignature.MouseMove
        ' Points are recorded only while the left button is held, and only once a stroke exists.
        If e.Button <> MouseButtons.Left Then Exit Sub
        If currentCurve < 0 Then
            Return
        End If
        ' Ajout du point à la courbe en cours
        signatureObject(currentCurve).Add(e.Location)
        ' Invalidate raises Paint, which redraws every stroke from the dictionary instead of
        ' drawing the new segment alone.
        pBoxSignature.Invalidate()
    End Sub

    Private Sub btnClearSignature_Click(sender As Object, e As EventArgs) Handles cmdEffacer.Click
        currentCurve = -1 'On réinitialise l'indice du noeud courant 
        signatureObject.Clear()    'On efface tout le dictionnaire 
        pBoxSignature.Invalidate()

    End Sub

    ''' <summary>
    ''' Procédure qui écrit les courbes sur le contexte graphique.
    ''' </summary>
    Private Sub DrawSignature(g As Graphics)
        g.CompositingMode = System.Drawing.Drawing2D.CompositingMode.SourceOver
        g.CompositingQuality = System.Drawing.Drawing2D.CompositingQuality.HighQuality
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias

        'On va lister les courbes dans le dictionnaire
        For Each kvp As KeyValuePair(Of Integer, List(Of Point)) In signatureObject
            ' A click without movement leaves a stroke with zero or one point, which AddCurve
            ' cannot draw, so it is skipped but still counted.
            If kvp.Value.Count < 2 Then
                Continue For     'Il faut au moins deux points pour dessiner la courbe
            End If

            Using path As New Drawing2D.GraphicsPath()
                ' On crée notre courbe à partir de la liste des points
                path.AddCurve(kvp.Value.ToArray(), 0.5F)
                ' On dessine notre courbe
                g.DrawPath(signaturePen, path)
            End Using
        Next
    End Sub

    Private Sub cmdAnnuler_Click(sender As Object, e As EventArgs) Handles cmdAnnuler.Click
        vgBoolResultAcquisitionSignature = False
        Me.Close()
    End Sub

    Private Sub pBoxSignature_Paint1(sender As Object, e As PaintEventArgs) Handles pBoxSignature.Paint
        If currentCurve < 0 Then
            Exit Sub
        End If

        If signatureObject.Count = 0 Then
            Exit Sub
        End If

        DrawSignature(e.Graphics)

    End Sub

    Private Sub cmdValider_Click(sender As Object, e As EventArgs) Handles cmdValider.Click
        ' currentCurve becomes 0 after a single mouse down, whether or not any points were added.
        If currentCurve < 0 Then 'currentCurve=-1 s'il n'a aucune courbe en cours 
            Obj_Res_SYP.Message(703, "")
            Exit Sub
        End If
        Try

            vgStrTexteInclusSignature = txtTexteInclus.Text

            ' The bitmap matches the picture box size, so recorded mouse coordinates map one to
            ' one onto it.
            Dim bitmap As New Bitmap(pBoxSignature.Width, pBoxSignature.Height, Imaging.PixelFormat.Format32bppArgb)
            Using g As Graphics = Graphics.FromImage(bitmap)

                DrawSignature(g)
            End Using

            vgObjBitmapSignature = bitmap
            vgBoolResultAcquisitionSignature = True

        Catch ex As Exception
            Obj_Res_SYP.Message(3, " : " & ex.Message)
            vgBoolResultAcquisitionSignature = False
        End Try

        Me.Close()

    End Sub

    Private Sub FrmAcquisitionSignature_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = LireChaine(707)
        Me.FraSignature.Text = LireChaine(704)
        Me.cmdEffacer.Text = LireChaine(706)
    End Sub

    Private Sub FrmAcquisitionSignature_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        ' For example, a client height of 400 with 30-pixel buttons gives a frame height of 355
        ' and a picture box height of 295.
        FraSignature.Height = Me.ClientSize.Height - cmdValider.Height - 15
        FraSignature.Width = Me.ClientSize.Width - 10

        pBoxSignature.Width = FraSignature.Width - 10
        pBoxSignature.Height = FraSignature.Height - cmdEffacer.Height - 30

        cmdEffacer.Left = pBoxSignature.Left
        cmdEffacer.Top = pBoxSignature.Top + pBoxSignature.Height + 5

        txtTexteInclus.Top = cmdEffacer.Top
        txtTexteInclus.Left = pBoxSignature.Left + pBoxSignature.Width - txtTexteInclus.Width

        cmdValider.Top = FraSignature.Top + FraSignature.Height + 5
        cmdAnnuler.Top = cmdValider.Top

        ' Annuler ends up at width minus its own width minus 10, so its right edge stays 10 pixels
        ' from the client edge.
        cmdValider.Left = Me.ClientSize.Width - cmdValider.Width - cmdAnnuler.Width - 15
        cmdAnnuler.Left = cmdValider.Left + cmdValider.Width + 5

    End Sub

    Private Sub FrmAcquisitionSignature_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The pen is shared by screen and bitmap drawing, so it is released only when the form
        ' closes.
        signaturePen.Dispose()
    End Sub
End Class
