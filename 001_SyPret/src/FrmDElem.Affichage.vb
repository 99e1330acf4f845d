' Shows the record picked in LstDElem in the edit controls of the current sub-category held in
' NumDElem. The selection handler scans the first table of oDataSetDElem for the row whose first
' column equals the selected item, stores its index in the shared field iLigneEnCours, and then
' calls AfficheDonnee. AfficheDonnee reads that row by column position and maps the columns to
' each sub-category's own text boxes, check boxes or radio buttons. Any error raised during the
' lookup or the display is reported through Obj_Res_SYP.MessageErreur and does not leave the
' handler.
Partial Friend Class FrmDElem
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads row iLigneEnCours of table 0 by column position, so the column order of the loaded
    ''' table must match the case chosen for NumDElem. A NumDElem value with no case leaves every
    ''' control unchanged. Column 0 is always assigned directly, and most other text columns pass
    ''' through AfficheStr.
    ''' </summary>
    Private Sub AfficheDonnee()
        Select Case NumDElem
            Case SousCategorieDElem.Etats
                TxtDElem48.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtDElem47.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1))
                ' Any nonzero value in column 2 checks chkUtilisable; only 0 clears it.
                If oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(2) = 0 Then
                    chkUtilisable.CheckState = System.Windows.Forms.CheckState.Unchecked
                Else
                    chkUtilisable.CheckState = System.Windows.Forms.CheckState.Checked
                End If
            ' These two sub-categories share the same two text boxes and the same column layout.
            Case SousCategorieDElem.Marques, SousCategorieDElem.MetiersTiers
                TxtDElem3.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtDElem4.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1))
            ' Habilitations and Affaires both write into the same text boxes, TxtDElem49 to
            ' TxtDElem51.
            Case SousCategorieDElem.Habilitations
                TxtDElem49.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtDElem50.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1))
                TxtDElem51.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(2))
            Case SousCategorieDElem.Devises
                TxtDElem5.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                ' Column 1 is assigned directly here, without going through AfficheStr.
                TxtDElem6.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1)
            Case SousCategorieDElem.Intervenants
                TxtInterv0.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtInterv1.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1))
                TxtInterv2.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(2))
                TxtInterv3.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(3))
                TxtInterv4.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(4))
                TxtInterv5.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(5))
                TxtInterv6.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(6))
                ' Column 7 is a flag: 0 clears ChkPresent and any other value sets it.
                If oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(7) = 0 Then
                    ChkPresent.Checked = False
                Else
                    ChkPresent.Checked = True
                End If
            Case SousCategorieDElem.Frequences
                TxtDElem9.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtDElem10.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1)
                ' Column 2 picks one of three radio buttons. 0 gives RdbFreq0 and 1 gives
                ' RdbFreq1; any other value, such as 2 or 5, falls through to RdbFreq2.
                If oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(2) = 0 Then
                    RdbFreq0.Checked = True
                Else
                    If oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(2) = 1 Then
                        RdbFreq1.Checked = True
                    Else
                        RdbFreq2.Checked = True
                    End If
                End If
            Case SousCategorieDElem.Tiers
                TxtDElem7.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtDElem8.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1))
                ' In this case a box is checked only for exactly 1; 0, 2 or any other value
                ' unchecks it.
                If oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(2) = 1 Then
                    ChkNature0.CheckState = System.Windows.Forms.CheckState.Checked
                Else
                    ChkNature0.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
                ' Column 4 drives ChkNature2 and column 3 drives ChkNature3, so the checkbox
                ' suffixes do not follow the column order.
                If oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(4) = 1 Then
                    ChkNature2.CheckState = System.Windows.Forms.CheckState.Checked
                Else
                    ChkNature2.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
                If oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(3) = 1 Then
                    ChkNature3.CheckState = System.Windows.Forms.CheckState.Checked
                Else
                    ChkNature3.CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
            Case SousCategorieDElem.UnitesStock
                TxtDElem11.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtDElem12.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1))
                ' Column 2 is assigned directly, unlike column 1.
                TxtDElem13.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(2)
            Case SousCategorieDElem.Affaires
                TxtDElem49.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtDElem50.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1))
                TxtDElem51.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(2))
                ' This flag is inverted: a column 3 value of 0 checks chkEtatAffaire, and any
                ' other value clears it.
                If oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(3) = 0 Then
                    chkEtatAffaire.Checked = True
                Else
                    chkEtatAffaire.Checked = False
                End If
            Case SousCategorieDElem.ZonesMag
                TxtDElem23.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtDElem24.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1))
            Case SousCategorieDElem.CentresCharge
                TxtDElem25.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtDElem26.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1))
            ' Columns 0 to 4 fill five consecutive text boxes. The delivery case below uses the
            ' same layout with TxtDElem32 to TxtDElem36.
            Case SousCategorieDElem.AdrFacturation
                TxtDElem27.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtDElem28.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1))
                TxtDElem29.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(2))
                TxtDElem30.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(3))
                TxtDElem31.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(4))
            Case SousCategorieDElem.AdrLivraison
                TxtDElem32.Text = oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0)
                TxtDElem33.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(1))
                TxtDElem34.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(2))
                TxtDElem35.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(3))
                TxtDElem36.Text = AfficheStr(oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(4))
        End Select
    End Sub


    ''' <summary>
    ''' Finds the selected row by a linear scan, so when keys repeat the first matching row wins.
    ''' </summary>
    Private Sub LstDElem_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles LstDElem.SelectedIndexChanged
        Dim i As Boolean

        Try
            i = False
            iLigneEnCours = 0
            ' The loop stops at the first match or after the last row. With no match,
            ' iLigneEnCours ends equal to Rows.Count, for example 3 for a 3-row table. Reading
            ' that row in AfficheDonnee then throws, and the Catch below reports it.
            Do While Not (iLigneEnCours = oDataSetDElem.Tables(0).Rows.Count) And Not i
                If oDataSetDElem.Tables(0).Rows(iLigneEnCours).Item(0) = LstDElem.SelectedItem Then
                    i = True
                Else
                    iLigneEnCours = iLigneEnCours + 1
                End If
            Loop

            ' This call must follow the search, because AfficheDonnee reads the iLigneEnCours
            ' value set there.
            AfficheDonnee()

        Catch ex As Exception
            ' Any exception from the search or the display is shown through MessageErreur and does
            ' not propagate out of the event handler.
            Obj_Res_SYP.MessageErreur(ex.Message)
        End Try
    End Sub
End Class
