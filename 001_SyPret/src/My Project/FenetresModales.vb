Namespace My
    ''' <summary>
    ''' Mono's ShowDialog disables the other windows and enables them again only when the dialog is
    ''' closed (OnFormClosed), whereas the program's dialogs often end with Me.Hide(), which under
    ''' .NET also gives the caller back its windows. When a dialog is hidden, the windows it
    ''' disabled (Mono's Form.disabled_by_showdialog) are enabled here as closing would.
    ''' </summary>
    Partial Friend Class MyApplication
        Private Shared ReadOnly DesactiveesParDialogue As Reflection.FieldInfo = GetType(Form).GetField("disabled_by_showdialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Private Shared ReadOnly Suivies As New List(Of Form)

        Private Sub FenetresModales_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            If DesactiveesParDialogue IsNot Nothing Then AddHandler System.Windows.Forms.Application.Idle, AddressOf SuivreDialogues
        End Sub

        Private Shared Sub SuivreDialogues(sender As Object, e As EventArgs)
            SyncLock Suivies
                For i As Integer = System.Windows.Forms.Application.OpenForms.Count - 1 To 0 Step -1
                    Dim f As Form = System.Windows.Forms.Application.OpenForms(i)
                    If f.Modal AndAlso Not Suivies.Contains(f) Then
                        Suivies.Add(f)
                        AddHandler f.VisibleChanged, AddressOf DialogueCache
                    End If
                Next
            End SyncLock
        End Sub

        Private Shared Sub DialogueCache(sender As Object, e As EventArgs)
            Dim f As Form = sender
            If f.Visible Then Return
            SyncLock Suivies
                Suivies.Remove(f)
            End SyncLock
            RemoveHandler f.VisibleChanged, AddressOf DialogueCache
            Dim l As ArrayList = DesactiveesParDialogue.GetValue(f)
            For Each d As Form In l
                d.Enabled = True
            Next
            l.Clear()
        End Sub
    End Class
End Namespace
