' Declares the controls and fields of a product-set form: a toolbar manager with four dock areas
' around a fill panel, two grids, an error provider, a context menu, and a dataset holding three
' tables. It also declares MySQL connection and command fields and three helper objects for the
' form's code to share.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmProdukSet
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' InitializeComponent must run first, because it creates the controls and data tables declared
    ''' below; until it runs, those fields are Nothing.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if disposing the component container
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmProdukSet_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _FrmSales_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmSales_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmSales_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmSales_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents GrdProduk As Infragistics.Win.UltraWinGrid.UltraGrid
    ''' <summary>
    ''' DSProduk is the dataset that holds the DtSet, DtSetDet and DtProduk tables declared here.
    ''' </summary>
    Friend WithEvents DSProduk As System.Data.DataSet
    Friend WithEvents DtSet As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrdItem As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DtSetDet As System.Data.DataTable
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DtProduk As System.Data.DataTable
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents CMnProduk As System.Windows.Forms.ContextMenuStrip

    ''' <summary>
    ''' These three helper objects are created with each form instance, before the constructor body
    ''' calls InitializeComponent.
    ''' </summary>
    Dim WELTEVIK As New WELTEVIK
    Dim UC As New WELTEVIKUser
    Dim TR As New WELTEVIKTra
    ''' <summary>
    ''' Cek starts as False, and the string fields start as Nothing until assigned.
    ''' </summary>
    Dim Cek As Boolean
    ''' <summary>
    ''' The connection is created without a connection string and is not open.
    ''' </summary>
    Dim Cn As New MySqlConnection
    Dim Sql As String
    Dim cGr As String
    Dim Otomatis As String
    ''' <summary>
    ''' cmd stays Nothing until a command is assigned to it.
    ''' </summary>
    Dim cmd As MySqlCommand
End Class
