Imports VB = Microsoft.VisualBasic
''' <summary>
''' Shows a message window whose OK button closes it; when the form loads, the button gets an icon
''' from the project resources and a hand cursor.
''' </summary>
Friend Class FrmMessage
    Inherits System.Windows.Forms.Form
    '******************************************************
    Private Sub CmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdOK.Click
        '******************************************************
        Me.Close()

    End Sub
    '**************************************
    Private Sub FrmMessage_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '**************************************
        On Error Resume Next
        ' A failed image load is skipped so the message still shows.
        CmdOK.Image = My.Resources.ico2.ToBitmap
        ' Because of the On Error Resume Next above, this line still runs even if the icon
        ' conversion fails, so the button always gets the hand cursor.
        CmdOK.Cursor = System.Windows.Forms.Cursors.Hand
    End Sub
End Class
