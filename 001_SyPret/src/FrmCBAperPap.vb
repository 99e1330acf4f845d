' Shows a scaled on-screen preview of a label sheet for the model strModele. Prechargement reads
' the mod_cb row and sets the printer orientation from column 4. It sizes the form and PictPapier
' for portrait or landscape, then calls PreparePapier. PictPapier_Paint turns paper units into
' pixels with ratios built from the printer's paper size. It draws each label as a green rectangle
' and the top and left margins as red lines. Prechargement must run before the first paint,
' because the orientation it sets decides the ratios. Paint also relies on label size, spacing,
' margins and counts that are not declared in this class.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Friend Class FrmCBAperPap
	Inherits System.Windows.Forms.Form
	
	Public strModele As String
	Private compteur As Short
	
	Public Sub Prechargement()
		
		AddHandler PictPapier.Paint, AddressOf PictPapier_Paint
		compteur = 0
		
		Dim AdoADos As DataSet
		Dim sSql As String
		
		sSql = "select * from mod_cb where id_modcb = " & FcStr(strModele)
		OuvrirDataSet(sSql, AdoADos)
		
		'Apercu Avant Impression Portrait ou Paysage???
		PictPapier.Top = 2
		PictPapier.Left = 2
		'Portrait
		If AdoADos.Tables(0).Rows(0).Item(4) = 0 Then
			Imprimante.PrinterSettings.DefaultPageSettings.Landscape = False
			Me.Height = 525
			Me.Width = 362
			
			PictPapier.Height = 496
			PictPapier.Width = 351
		Else 'paysage
			Imprimante.PrinterSettings.DefaultPageSettings.Landscape = True
			Me.Height = 380
			Me.Width = 506
			PictPapier.Height = 351
			PictPapier.Width = 496
		End If
		
		' The caption becomes the model id only when PreparePapier returns True.
		If PreparePapier(AdoADos) = True Then
			Text = strModele
		End If
		
		AdoADos.Dispose()
	End Sub
	
	
	
	
	Private Sub PictPapier_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictPapier.Paint
		
		Dim Graphique As System.Drawing.Graphics
		Dim i As Short
		Dim Posligne As Single
		Dim Poscolonne As Single
		Dim ratio_x As Single
		Dim ratio_y As Single
		
		Dim lw As Single ' largeur des étiquettes
		Dim lh As Single ' hauteur des étiquettes
		Dim nbLignes As Integer ' lignes d'étiquettes restant à dessiner
		
		Graphique = e.Graphics
		
		' compteur is set to 1 while the sheet is drawn and back to 0 after, so every Paint redraws it.
		If compteur = 0 Then
			
			compteur = compteur + 1
			
			
			' In landscape the paper's width and height are swapped before dividing. This way
			' ratio_y always scales horizontal paper units and ratio_x vertical ones. Example: a
			' preview width of 351 over a paper width of 702 gives ratio_y 0.5.
			If Imprimante.PrinterSettings.DefaultPageSettings.Landscape = True Then
				ratio_y = PictPapier.Width / Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.Height
				ratio_x = PictPapier.Height / Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.Width
			Else
				ratio_y = PictPapier.Width / Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.Width
				ratio_x = PictPapier.Height / Imprimante.PrinterSettings.DefaultPageSettings.PaperSize.Height
			End If
			
			
			lw = LargeurEtiquette * ratio_y
			lh = HauteurEtiquette * ratio_x
			Posligne = MargeHauteChoisie * ratio_x
			
			
			'Lignes d'étiquettes
			nbLignes = NbLignEtiq
			While nbLignes <> 0
				Poscolonne = MargeGaucheChoisie * ratio_y
				
				' Each row restarts at the left margin. Each column advances by label width plus
				' column gap, scaled by ratio_y.
				For i = 1 To NbColEtiq
					
					Graphique.DrawRectangle(System.Drawing.Pens.Green, Poscolonne, Posligne, lw, lh)
					Poscolonne = Poscolonne + ((LargeurEtiquette + EspaceInterColonnes) * ratio_y)
					
				Next i
				
				' Each row advances by label height plus row gap, scaled by ratio_x.
				Posligne = Posligne + ((HauteurEtiquette + EspaceInterLignes) * ratio_x)
				
				' nbLignes is consumed to zero, one row of labels per pass.
				nbLignes = nbLignes - 1
				
			End While
			
			
			' The margin lines run to HauteurPapier and LargeurPapier, which are used without
			' scaling.
			Graphique.DrawLine(System.Drawing.Pens.Red, MargeGaucheChoisie * ratio_y, 0, MargeGaucheChoisie * ratio_y, HauteurPapier)
			Graphique.DrawLine(System.Drawing.Pens.Red, 0, MargeHauteChoisie * ratio_x, LargeurPapier, MargeHauteChoisie * ratio_x)
			compteur = 0
		End If
		
	End Sub
End Class
