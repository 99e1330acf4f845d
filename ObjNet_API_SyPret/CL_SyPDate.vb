''' <summary>
''' Date entry of SyPret: one date, a date and a time, or a date range, in a modal window
''' (FrmDateSyP). The results stay in Date1, Date2 and Heure after OK.
''' </summary>
Public Class CL_SyPDate

    ''' <summary>Display format of the dates (custom DateTimePicker format); "" = short date.</summary>
    Public Property AffichageDesDates As String = ""
    ''' <summary>Display format of the time; "" = long time.</summary>
    Public Property AffichageDesHeures As String = ""
    ''' <summary>Title of the next window.</summary>
    Public Property Caption As String = ""
    ''' <summary>Chosen date (LireDate) or start of the range (LirePlage).</summary>
    Public Property Date1 As Date
    ''' <summary>End of the range (LirePlage).</summary>
    Public Property Date2 As Date
    ''' <summary>Chosen time (LireDate in mode 0), on the date of Date1.</summary>
    Public Property Heure As Date

    ''' <summary>
    ''' Asks for a date starting from Texte (mode 1), or a date and a time (mode 0).
    ''' True on OK, with Date1 (and Heure in mode 0) set.
    ''' </summary>
    Public Function LireDate(ByVal Mode As Short, ByVal Texte As String) As Boolean
        Dim Depart As Date = If(IsDate(Texte), CDate(Texte), Now)
        Using Fenetre As New FrmDateSyP(Caption, FormatDates(), FormatHeures(), Mode = 0, False, Depart, Depart)
            If Fenetre.ShowDialog() <> DialogResult.OK Then Return False
            Date1 = Fenetre.DtpDate1.Value.Date
            Heure = Date1.Add(Fenetre.DtpHeure.Value.TimeOfDay)
            Return True
        End Using
    End Function

    ''' <summary>Asks for a date range starting from Debut and Fin. True on OK, with Date1 and Date2 set.</summary>
    Public Function LirePlage(ByVal Debut As String, ByVal Fin As String) As Boolean
        Dim DateDebut As Date = If(IsDate(Debut), CDate(Debut), Today)
        Dim DateFin As Date = If(IsDate(Fin), CDate(Fin), Today)
        Using Fenetre As New FrmDateSyP(Caption, FormatDates(), FormatHeures(), False, True, DateDebut, DateFin)
            If Fenetre.ShowDialog() <> DialogResult.OK Then Return False
            Date1 = Fenetre.DtpDate1.Value.Date
            Date2 = Fenetre.DtpDate2.Value.Date
            Return True
        End Using
    End Function

    Private Function FormatDates() As String
        If AffichageDesDates = "" Then Return Globalization.DateTimeFormatInfo.CurrentInfo.ShortDatePattern
        Return AffichageDesDates
    End Function

    Private Function FormatHeures() As String
        If AffichageDesHeures = "" Then Return Globalization.DateTimeFormatInfo.CurrentInfo.LongTimePattern
        Return AffichageDesHeures
    End Function

End Class

''' <summary>Modal date window of CL_SyPDate: DtpDate1, and DtpHeure or DtpDate2, with OK and Annuler.</summary>
Public Class FrmDateSyP
    Inherits Form

    Friend WithEvents DtpDate1 As DateTimePicker
    Friend WithEvents DtpHeure As DateTimePicker
    Friend WithEvents DtpDate2 As DateTimePicker
    Friend WithEvents BtnOK As Button
    Friend WithEvents BtnAnnuler As Button

    Public Sub New(ByVal Titre As String, ByVal FormatDate As String, ByVal FormatHeure As String, ByVal AvecHeure As Boolean, ByVal Plage As Boolean, ByVal Valeur1 As Date, ByVal Valeur2 As Date)
        Name = "FrmDateSyP"
        Text = Titre
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        TopMost = True
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(300, 130)

        DtpDate1 = New DateTimePicker With {.Name = "DtpDate1", .Format = DateTimePickerFormat.Custom, .CustomFormat = FormatDate, .Location = New Point(20, 20), .Width = 120, .Value = Valeur1}
        DtpHeure = New DateTimePicker With {.Name = "DtpHeure", .Format = DateTimePickerFormat.Custom, .CustomFormat = FormatHeure, .ShowUpDown = True, .Location = New Point(160, 20), .Width = 120, .Value = Valeur1, .Visible = AvecHeure}
        DtpDate2 = New DateTimePicker With {.Name = "DtpDate2", .Format = DateTimePickerFormat.Custom, .CustomFormat = FormatDate, .Location = New Point(160, 20), .Width = 120, .Value = Valeur2, .Visible = Plage}
        BtnOK = New Button With {.Name = "BtnOK", .Text = "OK", .Size = New Size(90, 28), .Location = New Point(50, 80), .DialogResult = DialogResult.OK}
        BtnAnnuler = New Button With {.Name = "BtnAnnuler", .Text = "Annuler", .Size = New Size(90, 28), .Location = New Point(160, 80), .DialogResult = DialogResult.Cancel}
        Controls.AddRange(New Control() {DtpDate1, DtpHeure, DtpDate2, BtnOK, BtnAnnuler})
        AcceptButton = BtnOK
        CancelButton = BtnAnnuler
    End Sub

End Class
