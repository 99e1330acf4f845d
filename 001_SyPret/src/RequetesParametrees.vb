''' <summary>
''' Requêtes dont les valeurs passent en paramètres (marques ?, dans l'ordre), sur la connexion et
''' la transaction en cours, pour les fenêtres ajoutées au programme.
''' </summary>
Module RequetesParametrees
    Private Function Preparer(ByVal strRequete As String, ByVal Valeurs() As Object) As System.Data.OleDb.OleDbCommand
        Preparer = New System.Data.OleDb.OleDbCommand(strRequete, vgConnexion)
        If Not IsNothing(vgTransaction) Then Preparer.Transaction = vgTransaction
        For i As Integer = 0 To Valeurs.Length - 1
            Preparer.Parameters.AddWithValue("p" & i, Valeurs(i))
        Next i
    End Function

    Public Function LireDonnees(ByVal strRequete As String, ByVal ParamArray Valeurs() As Object) As DataSet
        Dim ds As New DataSet
        Using Commande As System.Data.OleDb.OleDbCommand = Preparer(strRequete, Valeurs)
            Using Adaptateur As New System.Data.OleDb.OleDbDataAdapter(Commande)
                Adaptateur.Fill(ds)
            End Using
        End Using
        Return ds
    End Function

    Public Sub EcrireDonnees(ByVal strRequete As String, ByVal ParamArray Valeurs() As Object)
        Using Commande As System.Data.OleDb.OleDbCommand = Preparer(strRequete, Valeurs)
            Commande.ExecuteNonQuery()
        End Using
    End Sub
End Module
