<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class FrmDElem
	Inherits System.Windows.Forms.Form
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Dim at class level makes these fields Private to FrmDElem but shared by all its partial
    ''' files. The DataSet stays Nothing until it is created, so it must be built before any read.
    ''' </summary>
    Dim oDataSetDElem As DataSet
    Dim bp As Boolean
	''' <summary>
	''' This starts at 0, so before the first assignment it cannot be told apart from a real value
	''' of 0.
	''' </summary>
	Dim iLigneEnCours As Integer
    ''' <summary>
    ''' This starts at 0, which is neither action code, so no add or edit counts as in progress
    ''' until one is assigned.
    ''' </summary>
    Dim NumActionEnCours As Short 'Numéro de l'action "Ajout = 2"ou "Modification = 3" en cours
    ''' <summary>
    ''' This starts as Nothing rather than an empty string. Calling a String method on it before it
    ''' is assigned throws NullReferenceException.
    ''' </summary>
    Dim ValCle As String
    ''' <summary>
    ''' Date is a value type and cannot hold Nothing. Until assigned, both bounds hold the default
    ''' Date value, so an unset bound looks like a real date.
    ''' </summary>
    Dim vDateInf As Date
    Dim vDateSup As Date
End Class
