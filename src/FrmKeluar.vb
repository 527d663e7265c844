' Declares part of a Windows Forms window: toolbar dock areas, data columns and controls, plus
' form-level state (a MySQL connection, SQL text, four data tables and several string fields) held
' in fields so every method of the class sees the same instances. The constructor builds the
' designer controls, and Dispose releases the component container before the base form cleans up.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports System.Data
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Private WithEvents _FrmMasuk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TBoxPO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents DataColumn25 As System.Data.DataColumn

    ''' <summary>
    ''' These objects are created by field initializers, so they exist before the constructor body
    ''' calls InitializeComponent.
    ''' </summary>
    Dim DCO As New WELTEVIK
    Dim duser As New WELTEVIKUser
    Dim DMTrans As New WELTEVIKTra

    Dim InEdit As Boolean
    Dim MyConn As New MySqlConnection
    Dim SqlStr As String
    Dim StrSis As String
    Dim SqlCmd As MySqlCommand
    Dim DataSource As String

    Dim _DTKry As New DataTable
    Dim _DTProd As New DataTable
    Dim _DTASM As New DataTable
    Dim _DTPP As New DataTable

    Dim DTTgl As DateTime
    Dim CharHL As String
    Dim ChCons As String
    Dim ChKe As String
    Dim ChPO As String
    Dim ChNo As String
    Dim ChNo1 As String

    Dim ChIndex As String
    Dim ChIns As String

    Private CboKeList As New UltraCombo

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, since it creates those
    ''' controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True, not the
            ' finalizer), and only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, the base form is disposed even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
