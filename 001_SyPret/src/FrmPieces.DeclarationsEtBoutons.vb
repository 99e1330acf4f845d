' Partial code of the FrmPieces form: control declarations plus click and lifecycle handlers. Both
' selection buttons show an FrmDArboElem dialog after setting the shared NumDElem and SelectGroupe
' values, then read the shared RetourValide flag to fill or clear a pair of text boxes. The image
' button fills TxtPieces15 from a file dialog. Activation reloads the grid when a shared flag asks
' for it, and closing disposes the dataset.
Option Strict Off
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports System.IO
Partial Friend Class FrmPieces
	Inherits System.Windows.Forms.Form

#Region "Code généré par le Concepteur Windows Form "
	Public WithEvents TlbStocks As System.Windows.Forms.ToolStrip
	Public WithEvents _TlbStocks_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents _TlbStocks_Button2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents _TlbStocks_Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFct0 As System.Windows.Forms.ToolStrip
	Public WithEvents TlbFct0_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents TlbFct3 As System.Windows.Forms.ToolStrip
	Public WithEvents TlbFct3_Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents LblPiece As System.Windows.Forms.Label
    Public WithEvents CmdPiece As System.Windows.Forms.Button
    Public WithEvents TxtPiece As System.Windows.Forms.TextBox
	Public WithEvents CmdImage As System.Windows.Forms.Button
	Public WithEvents TxtPieces15 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces13 As System.Windows.Forms.Label
	Public WithEvents TxtPieces12 As System.Windows.Forms.TextBox
	Public WithEvents TxtPieces11 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces12 As System.Windows.Forms.Label
	Public WithEvents LblPieces11 As System.Windows.Forms.Label
	Public WithEvents TxtPieces8 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces8 As System.Windows.Forms.Label
	Public WithEvents LblPieces18 As System.Windows.Forms.Label
	Public WithEvents CboFreq As System.Windows.Forms.ComboBox
	Public WithEvents LblPieces19 As System.Windows.Forms.Label
	Public WithEvents cmdRep As System.Windows.Forms.Button
	Public WithEvents TxtPieces20 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces20 As System.Windows.Forms.Label
	Public WithEvents TxtPieces21 As System.Windows.Forms.TextBox
	Public WithEvents LblPieces21 As System.Windows.Forms.Label
	Public WithEvents TlbHabil As System.Windows.Forms.ToolStrip
	Public WithEvents TlbHabil_Button1 As System.Windows.Forms.ToolStripButton
#End Region 


	''' <summary>
	''' NumDElem is set to 6 before the dialog opens. If RetourValide is true afterwards, the
	''' dialog's two choice labels fill TxtPieces3 and TxtPieces4; otherwise both boxes are emptied.
	''' </summary>
	Private Sub CmdFam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdFam.Click
        NumDElem = 6
        SelectGroupe = False
        Dim FRM As New FrmDArboElem
        FRM.ShowDialog()
        If RetourValide Then
            TxtPieces3.Text = FRM.LblChoix0.Text
            TxtPieces4.Text = FRM.LblChoix1.Text
        Else
            TxtPieces3.Text = ""
            TxtPieces4.Text = ""
        End If


        ' The dialog is only closed and disposed after its labels have been read.
        FRM.Close()
        FRM.Dispose()
		
	End Sub
	
	
	Private Sub CmdImage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdImage.Click
		ComDImageOpen.FileName = TxtPieces15.Text
		ComDImageOpen.Title = LireChaine(58)
		ComDImageOpen.filter = LireChaine(59)
		ComDImageOpen.FilterIndex = 1
		
		' Any exception from the dialog is swallowed, so TxtPieces15 is simply left as it was.
		Try 
			ComDImageOpen.ShowDialog
			Me.TxtPieces15.Text = ComDImageOpen.FileName
		Catch
		End Try
		
		' The file dialog can change the process working directory, so it is reset to
		' RepertoireApplication for later relative paths.
		Directory.SetCurrentDirectory(RepertoireApplication)
		
	End Sub
	
	
	''' <summary>
	''' This follows the same pattern as CmdFam_Click with NumDElem 10. Unless NumActionEnCours is
	''' 2, a valid choice enables TxtPieces7, and a cancelled one sets it to "0" and disables it.
	''' </summary>
	Private Sub CmdMag_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdMag.Click
		SelectGroupe = False
        NumDElem = 10
        Dim FRM As New FrmDArboElem
        FRM.ShowDialog()
        If RetourValide Then
            TxtPieces18.Text = FRM.LblChoix0.Text
            TxtPieces19.Text = FRM.LblChoix1.Text
            If NumActionEnCours <> 2 Then
                Me.TxtPieces7.Enabled = True
            End If

        Else
            TxtPieces18.Text = ""
            TxtPieces19.Text = ""
            If NumActionEnCours <> 2 Then
                Me.TxtPieces7.Text = "0"
                Me.TxtPieces7.Enabled = False

            End If

        End If
        ' Unlike CmdFam_Click, the dialog is disposed without an explicit Close.
        FRM.Dispose()


    End Sub
	
	
	
	
	Private Sub FrmPieces_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		' Resume Next lets C1FGPieces1 still get focus if the reload fails.
		On Error Resume Next
		' And does not short-circuit, so both operands are always evaluated.
		If vgBoolCalcEcrPiece And C1FGPieces1.Enabled = True Then
			LecturePieces("")
		End If
		C1FGPieces1.Select()
	End Sub
	
	
	Private Sub FrmPieces_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' oDataSetPieces is disposed on every closing attempt, even one that is later cancelled.
		oDataSetPieces.Dispose()
	End Sub
End Class
