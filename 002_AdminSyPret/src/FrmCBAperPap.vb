Option Strict Off
Option Explicit On
Partial Friend Class FrmCBAperPap
	Dim compteur As Short
	Dim HauteurPapier As Single ' Hauteur page imprimable en mm (A4 de 297)
	Dim LargeurPapier As Single 'Largeur page imprimable en mmn (A4 de 210)
	Dim HauteurEtiquette As Single 'Hauteur d'une étiquette en mm
	Dim LargeurEtiquette As Single ' Largeur d'une étiquette en mm
	Dim MargeHauteChoisie As Single 'Marge depuis le bord haut du papier jusque la 1ère ligne en mm
	Dim MargeGaucheChoisie As Single 'Marge depuis le bord gauche du papier jusque la 1ère colonne
	Dim NbColEtiq As Short 'Mombre de colonne d'étiquettes sur la page homologuée
	Dim NbLignEtiq As Short 'Nombre ligne d'étiquettes sur la page homologuée
	Dim EspaceInterColonnes As Single 'espace en mm entre 2 colonnes
	Dim EspaceInterLignes As Single 'Espace en mm entre 2 lignes

  ''' <summary>
  ''' Needs a focused item in LstvCB on the main form; its text is the id of the model to show. With
  ''' no matching row the designer layout stays.
  ''' </summary>
  Private Sub FrmCBAperPap_Load(ByVal eventSender As System.Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

    compteur = 0

    Dim temp As DataSet
    OuvrirDataSet("select * from mod_cb where id_modcb=" & FcStr(vgFrmPrincipale.LstvCB.FocusedItem.Text), temp)

    If temp.Tables(0).Rows.Count > 0 Then

      PictPapier.Top = 2
      PictPapier.Left = 2

      ' Column 4 is orientation: 0 gives portrait, anything else landscape. Both boxes are the
      ' same 351 by 496 rectangle turned, close to the 1 to 1.414 ratio of A-series sheets, so
      ' both axes scale almost alike.
      If temp.Tables(0).Rows(0).Item(4) = 0 Then
        'papier portait
        Me.Height = 525
        Me.Width = 362

        PictPapier.Height = 496
        PictPapier.Width = 351

      Else
        Me.Height = 380
        Me.Width = 506

        PictPapier.Height = 351
        PictPapier.Width = 496
      End If

      ' A failed fit check only leaves the title unset; the sheet is still drawn.
      If PreparePapier(temp) Then Me.Text = vgFrmPrincipale.TxtCB0.Text 'recherche les dimensions de l'étiquette et du papier et alerte sur les erreurs de format

      AddHandler Me.PictPapier.Paint, AddressOf PictPapier_Paint

    End If

    ' PreparePapier has copied what painting needs into fields, so the dataset can go now.
    temp.Dispose()

  End Sub
	
	''' <summary>
	''' Columns 3 to 12 are paper format, orientation, rows, columns, label width and height, top
	''' and left margin, then column and row spacing, all in millimetres.
	''' </summary>
	Function PreparePapier(ByRef objDataset As DataSet) As Boolean
		
		Dim GrandCote, PetitCote As Single
		
		Select Case objDataset.Tables(0).Rows(0).Item(3)
			Case 0 ' A5
				GrandCote = 210
				PetitCote = 148
			Case 1 'A4
				GrandCote = 297
				PetitCote = 210
			Case 2 'A3
				GrandCote = 420
				PetitCote = 297
			' Unknown formats take A4 sizes but skip the fit check below.
			Case Else
				GrandCote = 297
				PetitCote = 210
		End Select
		
		If objDataset.Tables(0).Rows(0).Item(4) <> 0 Then
			' All lengths share one factor, so fit checks and the drawing scale do not depend on
			' it; 210 mm becomes 826.77.
			LargeurPapier = GrandCote * 3.937008!
			HauteurPapier = PetitCote * 3.937008!
		Else
			HauteurPapier = GrandCote * 3.937008!
			LargeurPapier = PetitCote * 3.937008!
		End If
		
		MargeHauteChoisie = objDataset.Tables(0).Rows(0).Item(9) * 3.937008!
		MargeGaucheChoisie = objDataset.Tables(0).Rows(0).Item(10) * 3.937008!
		
		NbColEtiq = objDataset.Tables(0).Rows(0).Item(6)
    NbLignEtiq = objDataset.Tables(0).Rows(0).Item(5)
    EspaceInterColonnes = objDataset.Tables(0).Rows(0).Item(11) * 3.937008!
    EspaceInterLignes = objDataset.Tables(0).Rows(0).Item(12) * 3.937008!
    HauteurEtiquette = objDataset.Tables(0).Rows(0).Item(8) * 3.937008!
    LargeurEtiquette = objDataset.Tables(0).Rows(0).Item(7) * 3.937008!

    If objDataset.Tables(0).Rows(0).Item(3) <= 2 Then ' si la taille d'étlquette est standard
      ' Only the gaps between columns count, not a right margin. For example, on A4 portrait 10 +
      ' 3 × 63.5 + 2 × 2.5 = 205.5, which fits in 210. Width is tested first, so only one message
      ' shows.
      If LargeurPapier < (MargeGaucheChoisie + (NbColEtiq * LargeurEtiquette) + ((NbColEtiq - 1) * EspaceInterColonnes)) Then
        Message(167)
        PreparePapier = False
        Exit Function
      End If

      If HauteurPapier < (MargeHauteChoisie + (NbLignEtiq * HauteurEtiquette) + ((NbLignEtiq - 1) * EspaceInterLignes)) Then
        Message(166)
        PreparePapier = False
        Exit Function
      End If
    End If

    PreparePapier = True

  End Function
	
	Private Sub PictPapier_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PictPapier.Paint
		
		Dim nCol As Short
		
		'coordonnées de la picture pour dessiner les objets
		Dim PosXAbs, PosYAbs, LargeurAff, HauteurAff As Single
		
		'Coefficient de transformation milimètres/unité du conteneur
		Dim HauteurEtiquetteAff As Single
		Dim LargeurEtiquetteAff As Single
		Dim objPapier As System.Drawing.Graphics
		
    objPapier = e.Graphics


    ' Every Paint draws. Drawing counts a local copy of NbLignEtiq down to zero, so the field
    ' keeps its row count for later repaints.
    If compteur >= 0 Then

      Dim nLign As Short = NbLignEtiq
      compteur = 1
      ' Paper-to-picture scale per axis; on A4 portrait about 351 / 826.77 = 0.4245.
      LargeurEtiquetteAff = PictPapier.Width / LargeurPapier
      HauteurEtiquetteAff = PictPapier.Height / HauteurPapier

      LargeurAff = LargeurEtiquette * LargeurEtiquetteAff
      HauteurAff = HauteurEtiquette * HauteurEtiquetteAff
      PosYAbs = MargeHauteChoisie * HauteurEtiquetteAff

      While nLign <> 0

        'Dessin des étiquettes
        PosXAbs = MargeGaucheChoisie * LargeurEtiquetteAff

        For nCol = 1 To NbColEtiq
          objPapier.DrawRectangle(Pens.Green, PosXAbs, PosYAbs, LargeurAff, HauteurAff)
          PosXAbs = PosXAbs + ((LargeurEtiquette + EspaceInterColonnes) * LargeurEtiquetteAff)
        Next nCol
        PosYAbs = PosYAbs + ((HauteurEtiquette + EspaceInterLignes) * HauteurEtiquetteAff)

        nLign = nLign - 1

      End While

      ' Red lines mark the chosen left and top margins.
      objPapier.DrawLine(Pens.Red, (MargeGaucheChoisie * LargeurEtiquetteAff), 0, _
          (MargeGaucheChoisie * LargeurEtiquetteAff), HauteurPapier) 'ligne verticale
      objPapier.DrawLine(Pens.Red, 0, (MargeHauteChoisie * HauteurEtiquetteAff), _
          LargeurPapier, (MargeHauteChoisie * HauteurEtiquetteAff)) ' ligne horizontale
    End If

  End Sub
End Class
