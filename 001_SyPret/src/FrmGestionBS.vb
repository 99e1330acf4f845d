' Declares the controls and state of a Windows form: state check boxes, two date boxes and a
' filter text box, two C1FlexGrid grids, two C1Combo lists and toolbar buttons. Each control is
' WithEvents, so methods can handle its events through Handles clauses. Private fields keep filter
' and display state next to a grid style and range. New only runs InitializeComponent, and Dispose
' releases the components container before calling the base Form.
Imports System.Resources
Imports ObjNet_API_SyPret
Imports Melnotra_ObjImpression64
Imports Melnotra_ObjGraphique64
Imports Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class FrmGestionBS
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public members of a Friend class can still be reached only from inside the same assembly.
    ''' </summary>
    Public WithEvents FraDetail As System.Windows.Forms.GroupBox
    Public WithEvents CmdLigne As System.Windows.Forms.Button
    Public WithEvents ChkEtat2 As System.Windows.Forms.CheckBox
    Public WithEvents ChkEtat1 As System.Windows.Forms.CheckBox
    Public WithEvents ChkEtat0 As System.Windows.Forms.CheckBox
    Public WithEvents TxtDate0 As System.Windows.Forms.TextBox
    Public WithEvents TxtDate1 As System.Windows.Forms.TextBox
    Public WithEvents TxtFiltreVisible As System.Windows.Forms.TextBox
    Public WithEvents CmdFiltre As System.Windows.Forms.Button
    Public WithEvents LblEmpr As System.Windows.Forms.Label
    Public WithEvents LblDate0 As System.Windows.Forms.Label
    Public WithEvents LblDate1 As System.Windows.Forms.Label
    Public WithEvents FraFiltres As System.Windows.Forms.GroupBox
    Friend WithEvents sep9 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Assigning a new grid to a WithEvents field detaches the Handles-bound handlers from the old
    ''' grid and attaches them to the new one.
    ''' </summary>
    Friend WithEvents C1FGLignes As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1FGPrets As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents sep10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlbPrets_Button19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlbPrets_Button21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlbPrets_Button23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TlbPrets_Button14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents C1Cbo_Affaires As C1.Win.C1List.C1Combo
    Friend WithEvents C1Cbo_Dem As C1.Win.C1List.C1Combo
    Friend WithEvents sep14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TlbPrets_Button25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TlbPrets_Button22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents sep15 As System.Windows.Forms.ToolStripSeparator

    ''' <summary>
    ''' Until assigned, these fields hold their defaults: False, 0 and Nothing.
    ''' </summary>
    Private bLignesVisible As Boolean
    Private vlTypeElem As Short
    Private strFiltreEmprunteur As String
    ''' <summary>
    ''' Dim at class level declares a Private field, and this one starts as an empty string rather
    ''' than Nothing.
    ''' </summary>
    Dim strReqEnCours As String = ""

    Dim PersoStyle As C1.Win.C1FlexGrid.CellStyle
    Dim rg As C1.Win.C1FlexGrid.CellRange
    ''' <summary>
    ''' Holds Nothing until a form instance is assigned to it.
    ''' </summary>
    Private vFrmSignature As FrmAfficheSignature

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        Static bv As Boolean
        If Disposing Then
            If Not bv Then
                bv = True
            End If
            ' Runs only when Disposing is True, meaning an explicit Dispose rather than
            ' finalization, and skips a container that was never created.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base Form always releases its own resources.
        MyBase.Dispose(Disposing)
    End Sub

End Class
