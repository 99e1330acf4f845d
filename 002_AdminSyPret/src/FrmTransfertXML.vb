' Exports four database tables, read through vgstrConnexionBdd, into separate XML files in the
' folder typed in txtChemin. On load, the form fills that folder from the repechange column of the
' configuration table. The confirm button writes all four files, reports success through
' Message(202) or shows the exception text, and then closes the form either way.
Imports System.Data.OleDb
Public Class FrmTransfertXML
    Private Sub CmdVA0_Click(sender As Object, e As EventArgs) Handles CmdVA0.Click
        Try
            Dim bddxml As New OleDbConnection(vgstrConnexionBdd)

            'Table intervenants
            Dim dsXml As New DataSet("SyPretIntervenants")
            ' Only rows with present = 1 are exported. The DataSet name becomes the XML root
            ' element and the table name becomes each row's element.
            Dim cmdXml As New OleDbDataAdapter("SELECT idinterv,nominterv,printerv FROM intervenants where present = 1 order by idinterv", bddxml)
            cmdXml.Fill(dsXml, "intervenants")
            ' The file path is the folder text plus a backslash and a fixed file name.
            dsXml.WriteXml(txtChemin.Text & "\SyPret_Intervenants.xml")
            cmdXml.Dispose()
            dsXml.Dispose()

            'Table etats
            dsXml = New DataSet("SyPretEtats")
            cmdXml = New OleDbDataAdapter("SELECT id_etat,des_etat FROM etats order by id_etat", bddxml)
            cmdXml.Fill(dsXml, "etats")
            dsXml.WriteXml(txtChemin.Text & "\SyPret_Etats.xml")
            cmdXml.Dispose()
            dsXml.Dispose()

            'Table destinations
            dsXml = New DataSet("SyPretDestinations")
            ' Rows are ordered by pn1 through pn6, then by niv and id_elem.
            cmdXml = New OleDbDataAdapter("SELECT id_elem,des_elem,utilisable,niv FROM elements order by pn1,pn2,pn3,pn4,pn5,pn6,niv,id_elem", bddxml)
            cmdXml.Fill(dsXml, "elements")
            dsXml.WriteXml(txtChemin.Text & "\SyPret_Destinations.xml")
            cmdXml.Dispose()
            dsXml.Dispose()

            'Table magasins
            dsXml = New DataSet("SyPretMagasins")
            cmdXml = New OleDbDataAdapter("SELECT id_mag,id_adr FROM ad_stockage order by id_mag,id_adr", bddxml)
            ' ad_stockage rows are written under the table name magasins, so their XML elements
            ' take that name.
            cmdXml.Fill(dsXml, "magasins")
            dsXml.WriteXml(txtChemin.Text & "\SyPret_Magasins.xml")
            cmdXml.Dispose()
            dsXml.Dispose()

            Message(202)
        Catch ex As Exception
            MsgBox("Erreur : " & ex.Message)
        End Try
        ' This runs after success and after a caught error alike.
        Me.Close()
        End Sub

    Private Sub CmdVA1_Click(sender As Object, e As EventArgs) Handles CmdVA1.Click
        Me.Close()
    End Sub

    Private Sub FrmTransfertXML_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = LireChaine(203)
        lblQuestion.Text = LireChaine(204)
        Me.CmdVA0.Image = My.Resources.ico2.ToBitmap
        Me.CmdVA1.Image = My.Resources.ico3.ToBitmap

        Dim dsConfig As DataSet
        OuvrirDataSet("select repechange from configuration", dsConfig)
        ' Only the first configuration row is read. A null value leaves txtChemin unchanged.
        If Not IsDBNull(dsConfig.Tables(0).Rows(0).Item(0)) Then txtChemin.Text = (dsConfig.Tables(0).Rows(0).Item(0))
        dsConfig.Dispose()

    End Sub
End Class
