' Edits the billing fields of one loan record, the row in prets matching vgIdElem and vgNumPret.
' Load reads that row into nine text boxes. CmdVA0 writes all nine values back in one update
' statement. The toolbar button opens a line-item dialog and then refreshes only the billed
' amount.
Option Strict Off
Option Explicit On

Imports ObjNet_API_SyPret

Friend Class FrmFacturation
	Inherits System.Windows.Forms.Form

	Private Sub FrmFacturation_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        
		Dim rsF As DataSet

        Me.Text = LireChaine(910)
		Obj_Res_SYP.InitBouton(CmdVA0, 2)
        Obj_Res_SYP.InitBouton(CmdVA1, 3)
		Obj_Res_SYP.InitToolStrip(TlbFonctions, 1, New Short() {0}, New Short() {39}, New Short() {911})
		
        LblF0.Text = LireChaine(901)
        LblF1.Text = LireChaine(902)
        LblF2.Text = LireChaine(903)
        LblF3.Text = LireChaine(904)
        LblF4.Text = LireChaine(905)
        LblF5.Text = LireChaine(906)
        LblF6.Text = LireChaine(907)
        LblF7.Text = LireChaine(908)
        LblF8.Text = LireChaine(909)
		
		' Rows(0) assumes at least one row matches; with none, Load throws. Columns are read by
		' position, so the order of the prets columns matters.
		OuvrirDataSet("select * from prets where id_elem=" & FcStr(vgIdElem) & " and num_pr=" & FcStr(vgNumPret), rsF)
		TxtF0.Text = AfficheStr(rsF.Tables(0).Rows(0).Item(14))
		TxtF1.Text = AfficheNum(7, rsF.Tables(0).Rows(0).Item(24))
		TxtF2.Text = AfficheNum(7, rsF.Tables(0).Rows(0).Item(15))
		TxtF3.Text = AfficheNum(7, rsF.Tables(0).Rows(0).Item(16))
		TxtF4.Text = AfficheNum(7, rsF.Tables(0).Rows(0).Item(18))
		TxtF5.Text = AfficheStr(rsF.Tables(0).Rows(0).Item(21))
		TxtF6.Text = AfficheNum(7, rsF.Tables(0).Rows(0).Item(20))
		TxtF7.Text = AfficheStr(rsF.Tables(0).Rows(0).Item(23))
		TxtF8.Text = AfficheNum(7, rsF.Tables(0).Rows(0).Item(17))
		rsF.Dispose()

	End Sub

	Private Sub CmdVa0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdVA0.Click
		Dim cmdSQL As String

		Try
	        ' The statement is built by concatenation, with every value passed through FcStr or
	        ' FcNum first; the key comes from the same globals used in Load.
	        cmdSQL = "update prets set" & " nfacture=" & FcStr(TxtF0.Text) & ",mtfacture=" & FcNum(TxtF2.Text)
			cmdSQL = cmdSQL & ",v_tva=" & FcNum(TxtF3.Text) & ",mtpaye=" & FcNum(TxtF8.Text)
			cmdSQL = cmdSQL & ",coutplus1=" & FcNum(TxtF4.Text) & ",remise1=" & FcNum(TxtF6.Text)
			cmdSQL = cmdSQL & ",explicct1=" & FcStr(TxtF5.Text) & ",explicremise1=" & FcStr(TxtF7.Text)
			cmdSQL = cmdSQL & ",mtcaution=" & FcNum(TxtF1.Text)
			cmdSQL = cmdSQL & " where id_elem=" & FcStr(vgIdElem) & " and num_pr=" & FcStr(vgNumPret)
			
			ExecuteSQL(cmdSQL)
			
			' The form closes only if ExecuteSQL returns without error; any exception keeps it
			' open and shows message 26.
			Me.Close()
		Catch ex As Exception
			Obj_Res_SYP.Message(26, "")
		End Try
	End Sub

	Private Sub CmdVA1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdVA1.Click
		'sortir
		Me.Close()
	End Sub

	Private Sub _TlbFonctions_Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TlbFonctions_Button1.Click
		Dim FcLignes As New FrmFactLignes
		Dim rsF As DataSet
		
		' ShowDialog blocks until FrmFactLignes closes, so the re-read below sees what that dialog
		' saved. Only TxtF2 is refreshed; other unsaved edits stay as typed.
		FcLignes.ShowDialog()
		
		OuvrirDataSet("select mtfacture from prets where id_elem=" & FcStr(vgIdElem) & " and num_pr=" & FcStr(vgNumPret), rsF)
		TxtF2.Text = AfficheNum(7, rsF.Tables(0).Rows(0).Item(0))
		rsF.Dispose()
	End Sub
End Class
