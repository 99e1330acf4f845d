' Declares part of a designer-marked form class that holds tab pages, ComponentOne FlexGrid grids,
' a C1Combo, toolbar items and private working fields, and whose state lasts as long as the form
' instance.
Imports System.ComponentModel
Imports C1.Win.C1FlexGrid
Imports Melnotra.Windows.Forms
Imports SyPret.Commun.SyPretEnumerations
Imports SyPret.Commun.SyPretStructures
Imports SyPret.Commun

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class FrmPieces
    Inherits System.Windows.Forms.Form
    Dim ck As Boolean

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because this dialog is Public and declared without WithEvents, code outside the form can
    ''' reach it, but no Handles clause can target it.
    ''' </summary>
    Public ComDImageOpen As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events through Handles clauses,
    ''' and Friend limits access to the assembly.
    ''' </summary>
    Friend WithEvents TabCPieces As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents C1Cbo_Referent As C1.Win.C1List.C1Combo
    Friend WithEvents C1FGPieces1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGTiers As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGPrets As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGStocks As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGUniques As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents sep7 As ToolStripSeparator
    Friend WithEvents _TlbPieces_Button15 As ToolStripButton
    Friend WithEvents sep8 As ToolStripSeparator
    Friend WithEvents _TlbPieces_Button17 As ToolStripButton
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents C1FGHabil As C1.Win.C1FlexGrid.C1FlexGrid

    ''' <summary>
    ''' A field declared with Dim at class level is Private, and each form instance keeps its own
    ''' copy.
    ''' </summary>
    Dim oDataSetPieces As DataSet 'DataSet instance que doit contenir les données 
    Dim NumActionEnCours As Short
    Dim ValCleId As String
    Dim strInterv As String
    Dim strIDPourUnique As String
    Dim iOrdreTri As Short
    Dim objToolTip As ToolTip
    Dim inutileStyle As CellStyle
    Dim rg As CellRange

End Class
