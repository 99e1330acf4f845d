Partial Class FrmEditionLigne
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If br = False Then br = True

            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents TxtTaches33 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches32 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches31 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches30 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches29 As System.Windows.Forms.TextBox
    Public WithEvents CmdPiece1 As System.Windows.Forms.Button
    Public WithEvents TxtTaches26 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches27 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches28 As System.Windows.Forms.TextBox
    Public WithEvents lblTaches38 As System.Windows.Forms.Label
    Public WithEvents lblLFourVal As System.Windows.Forms.Label
    Public WithEvents LblLigneForfait As System.Windows.Forms.Label
    Public WithEvents lblTaches37 As System.Windows.Forms.Label
    Public WithEvents lblTaches36 As System.Windows.Forms.Label
    Public WithEvents lblTaches35 As System.Windows.Forms.Label
    Public WithEvents lblTaches34 As System.Windows.Forms.Label
    Public WithEvents lblTaches33 As System.Windows.Forms.Label
    Public WithEvents lblTaches32 As System.Windows.Forms.Label
    Public WithEvents lblTaches31 As System.Windows.Forms.Label
    Public WithEvents FraEdition6 As System.Windows.Forms.GroupBox
    Public WithEvents CmdVA0 As System.Windows.Forms.Button
    Public WithEvents CmdVA1 As System.Windows.Forms.Button
    Public WithEvents CboFK0 As System.Windows.Forms.ComboBox
    Public WithEvents CmdMag3 As System.Windows.Forms.Button
    Public WithEvents TxtPU1 As System.Windows.Forms.TextBox
    Public WithEvents TxtPU0 As System.Windows.Forms.TextBox
    Public WithEvents TxtPU3 As System.Windows.Forms.TextBox
    Public WithEvents TxtPU2 As System.Windows.Forms.TextBox
    Public WithEvents lblPU3 As System.Windows.Forms.Label
    Public WithEvents lblPU1 As System.Windows.Forms.Label
    Public WithEvents lblPU0 As System.Windows.Forms.Label
    Public WithEvents lblPU7 As System.Windows.Forms.Label
    Public WithEvents lblPU2 As System.Windows.Forms.Label
    Public WithEvents FraEdition3 As System.Windows.Forms.GroupBox
    Public WithEvents TxtTaches22 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches21 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches20 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches19 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches18 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches17 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches16 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches15 As System.Windows.Forms.TextBox
    Public WithEvents CboFK3 As System.Windows.Forms.ComboBox
    Public WithEvents CboFK2 As System.Windows.Forms.ComboBox
    Public WithEvents lblTaches27 As System.Windows.Forms.Label
    Public WithEvents lblTaches26 As System.Windows.Forms.Label
    Public WithEvents lblTaches25 As System.Windows.Forms.Label
    Public WithEvents lblTaches24 As System.Windows.Forms.Label
    Public WithEvents lblTaches23 As System.Windows.Forms.Label
    Public WithEvents lblTaches22 As System.Windows.Forms.Label
    Public WithEvents lblTaches21 As System.Windows.Forms.Label
    Public WithEvents lblTaches20 As System.Windows.Forms.Label
    Public WithEvents lblTaches19 As System.Windows.Forms.Label
    Public WithEvents lblTaches18 As System.Windows.Forms.Label
    Public WithEvents FraEdition4 As System.Windows.Forms.GroupBox
    Public WithEvents TxtTaches50 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches49 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches48 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches47 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches46 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches45 As System.Windows.Forms.TextBox
    Public WithEvents TxtTaches44 As System.Windows.Forms.TextBox
    Public WithEvents lblTaches59 As System.Windows.Forms.Label
    Public WithEvents lblTaches58 As System.Windows.Forms.Label
    Public WithEvents lblTaches57 As System.Windows.Forms.Label
    Public WithEvents lblTaches56 As System.Windows.Forms.Label
    Public WithEvents lblTaches55 As System.Windows.Forms.Label
    Public WithEvents lblTaches54 As System.Windows.Forms.Label
    Public WithEvents lblTaches53 As System.Windows.Forms.Label
    Public WithEvents FraEdition10 As System.Windows.Forms.GroupBox
End Class
