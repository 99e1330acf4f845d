Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>Un serveur SMTP minimal sur 127.0.0.1 : il garde chaque session (commandes et message).</summary>
Friend Class ServeurSmtp
    Implements IDisposable
    ''' <summary>
    ''' Port 0 lets the system choose a free loopback port; the constructor reads the chosen one
    ''' back into Port after Start.
    ''' </summary>
    Private ReadOnly ecoute As New TcpListener(IPAddress.Loopback, 0)
    Public ReadOnly Sessions As New List(Of String)
    Public ReadOnly Port As Integer

    Public Sub New()
        ecoute.Start()
        Port = DirectCast(ecoute.LocalEndpoint, IPEndPoint).Port
        ' A background thread, so the test process can still exit while this thread waits in
        ' AcceptTcpClient.
        Dim t As New Thread(AddressOf Servir) With {.IsBackground = True}
        t.Start()
    End Sub

    ''' <summary>
    ''' Clients are served one at a time. Any exception ends the loop silently, including the one
    ''' AcceptTcpClient raises once Dispose stops the listener.
    ''' </summary>
    Private Sub Servir()
        Try
            Do
                Using c = ecoute.AcceptTcpClient(), s = c.GetStream(), r As New StreamReader(s), w As New StreamWriter(s) With {.AutoFlush = True, .NewLine = vbCrLf}
                    Dim texte As New Text.StringBuilder
                    Dim donnees = False
                    w.WriteLine("220 test")
                    Do
                        Dim l = r.ReadLine()
                        If l Is Nothing Then Exit Do
                        texte.AppendLine(l)
                        If donnees Then
                            ' Inside DATA, only a line that is exactly "." ends the message.
                            ' Commands and body lines alike go into the session text.
                            If l = "." Then donnees = False : w.WriteLine("250 ok")
                        ElseIf l.StartsWith("DATA") Then
                            donnees = True : w.WriteLine("354 suite")
                        ElseIf l.StartsWith("QUIT") Then
                            w.WriteLine("221 fin") : Exit Do
                        Else
                            w.WriteLine("250 ok")
                        End If
                    Loop
                    ' A session is stored once the client sends QUIT or closes the connection,
                    ' under the lock that Attendre also takes.
                    SyncLock Sessions
                        Sessions.Add(texte.ToString())
                    End SyncLock
                End Using
            Loop
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Checks every 100 ms for up to 20 seconds; Attendre(2) returns True as soon as two sessions
    ''' are stored, and False after the timeout.
    ''' </summary>
    Public Function Attendre(n As Integer) As Boolean
        Dim fin = DateTime.Now.AddSeconds(20)
        Do
            SyncLock Sessions
                If Sessions.Count >= n Then Return True
            End SyncLock
            Thread.Sleep(100)
        Loop While DateTime.Now < fin
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ecoute.Stop()
    End Sub
End Class
