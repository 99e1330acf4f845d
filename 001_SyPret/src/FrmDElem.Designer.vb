Partial Class FrmDElem
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        'Ajoutez tout code d'initialisation après l'appel à InitializeComponent
    End Sub

    'La méthode substituée Dispose permet de nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If bp = False Then
                bp = True
            End If
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    Public WithEvents chkUtilisable As System.Windows.Forms.CheckBox
    Public WithEvents TxtDElem48 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem47 As System.Windows.Forms.TextBox
    Public WithEvents LblDElem50 As System.Windows.Forms.Label
    Public WithEvents LblDElem49 As System.Windows.Forms.Label
    Public WithEvents FraDelem17 As System.Windows.Forms.GroupBox
    Public WithEvents TxtDElem24 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem23 As System.Windows.Forms.TextBox
    Public WithEvents LblDElem25 As System.Windows.Forms.Label
    Public WithEvents LblDElem24 As System.Windows.Forms.Label
    Public WithEvents FraDelem12 As System.Windows.Forms.GroupBox
    Public WithEvents TxtDElem51 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem50 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem49 As System.Windows.Forms.TextBox
    Public WithEvents LblDElem53 As System.Windows.Forms.Label
    Public WithEvents LblDElem52 As System.Windows.Forms.Label
    Public WithEvents LblDElem51 As System.Windows.Forms.Label
    Public WithEvents FraDelem18 As System.Windows.Forms.GroupBox
    Public WithEvents TxtDElem8 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem7 As System.Windows.Forms.TextBox
    Public WithEvents LblDElem8 As System.Windows.Forms.Label
    Public WithEvents LblDElem7 As System.Windows.Forms.Label
    Public WithEvents FraDelem4 As System.Windows.Forms.GroupBox
    Public WithEvents TxtDElem32 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem33 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem34 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem35 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem36 As System.Windows.Forms.TextBox
    Public WithEvents LblDElem33 As System.Windows.Forms.Label
    Public WithEvents LblDElem34 As System.Windows.Forms.Label
    Public WithEvents LblDElem35 As System.Windows.Forms.Label
    Public WithEvents LblDElem36 As System.Windows.Forms.Label
    Public WithEvents LblDElem37 As System.Windows.Forms.Label
    Public WithEvents FraDelem15 As System.Windows.Forms.GroupBox
    Public WithEvents TxtDElem31 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem30 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem29 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem28 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem27 As System.Windows.Forms.TextBox
    Public WithEvents LblDElem32 As System.Windows.Forms.Label
    Public WithEvents LblDElem31 As System.Windows.Forms.Label
    Public WithEvents LblDElem30 As System.Windows.Forms.Label
    Public WithEvents LblDElem29 As System.Windows.Forms.Label
    Public WithEvents LblDElem28 As System.Windows.Forms.Label
    Public WithEvents FraDelem14 As System.Windows.Forms.GroupBox
    Public WithEvents TxtDElem26 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem25 As System.Windows.Forms.TextBox
    Public WithEvents LblDElem26 As System.Windows.Forms.Label
    Public WithEvents LblDElem27 As System.Windows.Forms.Label
    Public WithEvents FraDelem13 As System.Windows.Forms.GroupBox
    Public WithEvents TxtDElem13 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem12 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem11 As System.Windows.Forms.TextBox
    Public WithEvents LblDElem13 As System.Windows.Forms.Label
    Public WithEvents LblDElem12 As System.Windows.Forms.Label
    Public WithEvents LblDElem11 As System.Windows.Forms.Label
    Public WithEvents FraDelem6 As System.Windows.Forms.GroupBox
    Public WithEvents TxtDElem6 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem5 As System.Windows.Forms.TextBox
    Public WithEvents LblDElem6 As System.Windows.Forms.Label
    Public WithEvents LblDElem5 As System.Windows.Forms.Label
    Public WithEvents FraDelem3 As System.Windows.Forms.GroupBox
    Public WithEvents TxtDElem4 As System.Windows.Forms.TextBox
    Public WithEvents TxtDElem3 As System.Windows.Forms.TextBox
    Public WithEvents LblDElem4 As System.Windows.Forms.Label
    Public WithEvents LblDElem3 As System.Windows.Forms.Label
    Public WithEvents FraDelem2 As System.Windows.Forms.GroupBox
    Public WithEvents CmdVA1 As System.Windows.Forms.Button
    Public WithEvents CmdVA0 As System.Windows.Forms.Button
    Public WithEvents LstDElem As System.Windows.Forms.ListBox
End Class
