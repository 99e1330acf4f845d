' Loads the mod_cb row whose id equals strModele, configures the barcode control ctlCB from it,
' draws the control and sizes the form around it. The caller sets iNatureDesCB before the form
' loads. A value of 0 fills the device fields from strTabVocab and LireChaine and takes visibility
' flags from the row. Any other value shows only a fixed identifier and designation layout. If no
' row matches, nothing is configured or drawn.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Friend Class FrmCBAperCodeBarres
	Inherits System.Windows.Forms.Form
	
	Public iNatureDesCB As Integer
	Public strModele As String
	
	
	Private Sub FrmCBAperCodeBarres_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim AdoADos As DataSet
		Dim sSql As String
		
		' strModele goes through FcStr before being joined into the SQL. Columns below are read by
		' position, so this code depends on the column order of mod_cb.
		sSql = "select * from mod_cb where id_modcb = " & FcStr(strModele)
		OuvrirDataSet(sSql, AdoADos)
		
		If AdoADos.Tables(0).Rows.Count > 0 Then
			
			Text = LireChaine(566) 'Apercu CB
			ctlCB.Codification = AdoADos.Tables(0).Rows(0).Item(2)
			ctlCB.ChaineACodifier = "SyPret"
			ctlCB.LargeurEtiquette = AdoADos.Tables(0).Rows(0).Item(7)
			ctlCB.HauteurEtiquette = AdoADos.Tables(0).Rows(0).Item(8)
			ctlCB.HauteurBarre = AdoADos.Tables(0).Rows(0).Item(13)
			ctlCB.Designation = LireChaine(29)
			
			' With 0, visibility flags come from columns 14 to 22 of the model row; otherwise the
			' fixed flags in the Else branch apply.
			If iNatureDesCB = 0 Then
				
				'identifiant appareil
				ctlCB.Identifiant = strTabVocab(11)
				'Adresse
				ctlCB.Adresse = strTabVocab(2) & " - " & strTabVocab(3)
				'Champ Libre
				ctlCB.ChampLibre = LireChaine(122)
				
				
				
				ctlCB.ReferenceFab = LireChaine(35)
				
				'NS
				ctlCB.NS = strTabVocab(12)
				'Config
				ctlCB.Config = strTabVocab(13)
				
				
				ctlCB.VoirBarres = AdoADos.Tables(0).Rows(0).Item(14)
				ctlCB.VoirTxtCodifie = AdoADos.Tables(0).Rows(0).Item(15)
				ctlCB.VoirIdentifiant = AdoADos.Tables(0).Rows(0).Item(16)
				ctlCB.VoirDesignation = AdoADos.Tables(0).Rows(0).Item(17)
				ctlCB.VoirRefFabriquant = AdoADos.Tables(0).Rows(0).Item(18)
				ctlCB.VoirAdresse = AdoADos.Tables(0).Rows(0).Item(19)
				ctlCB.VoirChampLibre = AdoADos.Tables(0).Rows(0).Item(20)
				' Columns 21 and 22 may be DBNull, which maps to 0 instead of failing the
				' assignment.
				If IsDBNull(AdoADos.Tables(0).Rows(0).Item(21)) Then
					ctlCB.VoirNS = 0
				Else
					ctlCB.VoirNS = AdoADos.Tables(0).Rows(0).Item(21)
				End If
				If IsDBNull(AdoADos.Tables(0).Rows(0).Item(22)) Then
					ctlCB.VoirConfig = 0
				Else
					ctlCB.VoirConfig = AdoADos.Tables(0).Rows(0).Item(22)
				End If
				
			Else
				ctlCB.Identifiant = LireChaine(28)
				
				ctlCB.VoirBarres = 2
				ctlCB.VoirTxtCodifie = 0
				ctlCB.VoirIdentifiant = 1
				ctlCB.VoirDesignation = 3
				ctlCB.VoirRefFabriquant = 0
				ctlCB.VoirAdresse = 0
				ctlCB.VoirChampLibre = 0
				ctlCB.VoirNS = 0
				ctlCB.VoirConfig = 0
				
			End If
			
			' Dessiner runs after every property is set, because the form size below is read from
			' the control after drawing.
			ctlCB.Dessiner()
			
			Me.Height = ctlCB.Height + 26
			Me.Width = ctlCB.Width + 2
			
		End If
		
		' The dataset is disposed whether or not a row was found.
		AdoADos.Dispose()
		
	End Sub
End Class
