' Stand-in for the Windows scripting runtime's file system object ("Scripting.FileSystemObject"),
' which the programs create with CreateObject and call late-bound. There is no COM here: this
' class has that ProgId and that full name, over System.IO. Only the members the programs call.

<System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    ' The programs open text files for reading only (IOMode 1, Create 0).
    Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As Integer = 1, Optional ByVal Create As Boolean = False, Optional ByVal Format As Integer = 0) As TextStream
        Return New TextStream(New StreamReader(FileName, True))
    End Function

    ' Unicode = False writes plain 8-bit text (UTF-8 without mark), True writes UTF-16.
    Public Function CreateTextFile(ByVal FileName As String, Optional ByVal Overwrite As Boolean = True, Optional ByVal Unicode As Boolean = False) As TextStream
        If Not Overwrite AndAlso System.IO.File.Exists(FileName) Then Throw New IOException("File already exists: " & FileName)
        Dim Codage As System.Text.Encoding
        If Unicode Then Codage = System.Text.Encoding.Unicode Else Codage = New System.Text.UTF8Encoding(False)
        Return New TextStream(New StreamWriter(FileName, False, Codage))
    End Function

    Public Function GetFile(ByVal FilePath As String) As File
        If Not System.IO.File.Exists(FilePath) Then Throw New FileNotFoundException("File not found", FilePath)
        Return New File(Path.GetFullPath(FilePath))
    End Function

End Class

Public Class TextStream
    Private Lecteur As TextReader
    Private Ecrivain As TextWriter

    Friend Sub New(ByVal Lecteur As TextReader)
        Me.Lecteur = Lecteur
    End Sub

    Friend Sub New(ByVal Ecrivain As TextWriter)
        Me.Ecrivain = Ecrivain
    End Sub

    Public ReadOnly Property AtEndOfStream() As Boolean
        Get
            Return Lecteur.Peek() < 0
        End Get
    End Property

    ' Past the end, like the original, reading is an error.
    Public Function ReadLine() As String
        Dim Ligne As String = Lecteur.ReadLine()
        If Ligne Is Nothing Then Throw New EndOfStreamException("Input past end of file")
        Return Ligne
    End Function

    Public Sub Write(ByVal Text As String)
        Ecrivain.Write(Text)
    End Sub

    Public Sub Close()
        If Lecteur IsNot Nothing Then Lecteur.Close()
        If Ecrivain IsNot Nothing Then Ecrivain.Close()
    End Sub
End Class

Public Class File
    Private Chemin As String

    Friend Sub New(ByVal Chemin As String)
        Me.Chemin = Chemin
    End Sub

    Public Sub Delete(Optional ByVal Force As Boolean = False)
        System.IO.File.Delete(Chemin)
    End Sub

    Public Sub Move(ByVal Destination As String)
        System.IO.File.Move(Chemin, Destination)
        Chemin = Path.GetFullPath(Destination)
    End Sub

    Public Sub Copy(ByVal Destination As String, Optional ByVal OverWriteFiles As Boolean = True)
        System.IO.File.Copy(Chemin, Destination, OverWriteFiles)
    End Sub
End Class
