''' <summary>Modal message window of ClRSyP.Message: a text and an OK button.</summary>
Public Class FrmMessageSyP
    Inherits Form

    Friend WithEvents LblMessage As Label
    Friend WithEvents BtnOK As Button

    Public Sub New(ByVal Texte As String)
        Name = "FrmMessageSyP"
        Text = "SyPret"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        TopMost = True
        StartPosition = FormStartPosition.CenterScreen

        ' The label wraps at 460 px and grows in height to fit, because AutoSize is on and only
        ' the maximum width is fixed.
        LblMessage = New Label With {.Name = "LblMessage", .AutoSize = True, .MaximumSize = New Size(460, 0), .Location = New Point(15, 15), .Text = Texte}
        BtnOK = New Button With {.Name = "BtnOK", .Text = "OK", .Size = New Size(90, 28), .DialogResult = DialogResult.OK}
        Controls.Add(LblMessage)
        Controls.Add(BtnOK)
        AcceptButton = BtnOK
        ' Enter and Esc both press OK, so the keyboard can only close the window with
        ' DialogResult.OK.
        CancelButton = BtnOK

        ' Measuring with the same 460 px limit gives the wrapped size the label will take, so the
        ' window is sized around it.
        Dim Taille As Size = LblMessage.GetPreferredSize(New Size(460, 0))
        ' The width is the text plus a 15 px margin on each side, but at least 260. For example,
        ' text measuring 200×20 gives a 260×95 client area.
        ClientSize = New Size(Math.Max(Taille.Width + 30, 260), Taille.Height + 75)
        ' This centres the button 17 px under the text. With the 200×20 example, the button sits
        ' at (85, 52), leaving 15 px below it.
        BtnOK.Location = New Point((ClientSize.Width - BtnOK.Width) \ 2, Taille.Height + 32)
    End Sub

End Class

''' <summary>Modal yes/no window of ClRSyP.Dialogue: a heading, a question, Oui and Non.</summary>
Public Class FrmDialogueSyP
    Inherits Form

    Friend WithEvents LblTitre As Label
    Friend WithEvents LblQuestion As Label
    Friend WithEvents BtnOui As Button
    Friend WithEvents BtnNon As Button

    Public Sub New(ByVal Titre As String, ByVal Question As String)
        Name = "FrmDialogueSyP"
        Text = "SyPret"
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        TopMost = True
        StartPosition = FormStartPosition.CenterScreen

        LblTitre = New Label With {.Name = "LblTitre", .AutoSize = True, .MaximumSize = New Size(460, 0), .Location = New Point(15, 15), .Text = Titre}
        LblTitre.Font = New Font(LblTitre.Font, FontStyle.Bold)
        ' The height is measured after the bold font is set, because bold text can wrap and
        ' measure differently.
        Dim HautTitre As Integer = LblTitre.GetPreferredSize(New Size(460, 0)).Height
        ' The question starts 10 px under the title.
        LblQuestion = New Label With {.Name = "LblQuestion", .AutoSize = True, .MaximumSize = New Size(460, 0), .Location = New Point(15, 25 + HautTitre), .Text = Question}
        Dim TailleQuestion As Size = LblQuestion.GetPreferredSize(New Size(460, 0))
        BtnOui = New Button With {.Name = "BtnOui", .Text = "Oui", .Size = New Size(90, 28), .DialogResult = DialogResult.Yes}
        BtnNon = New Button With {.Name = "BtnNon", .Text = "Non", .Size = New Size(90, 28), .DialogResult = DialogResult.No}
        Controls.AddRange(New Control() {LblTitre, LblQuestion, BtnOui, BtnNon})
        AcceptButton = BtnOui
        ' Enter answers Oui and Esc answers Non.
        CancelButton = BtnNon

        ' The width comes from the wider of the two wrapped labels plus 30, with a minimum of 260.
        Dim Largeur As Integer = Math.Max(Math.Max(LblTitre.GetPreferredSize(New Size(460, 0)).Width, TailleQuestion.Width) + 30, 260)
        ' The buttons' top edge sits 17 px under the question, and the window adds 43 px below it:
        ' 28 px of button and a 15 px margin.
        Dim Bas As Integer = LblQuestion.Top + TailleQuestion.Height + 17
        ClientSize = New Size(Largeur, Bas + 43)
        ' The two 90 px buttons sit 20 px apart around the centre. With a width of 260, Oui sits
        ' at x=30 and Non at x=140.
        BtnOui.Location = New Point(Largeur \ 2 - 100, Bas)
        BtnNon.Location = New Point(Largeur \ 2 + 10, Bas)
    End Sub

End Class
