Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCab
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox

    ''' <summary>
    ''' Each form instance gets its own WELTEVIK and WELTEVIKUser objects, so nothing set on them is
    ''' shared with other open forms.
    ''' </summary>
    Dim ClssWELTEVIK As New WELTEVIK
    Dim ClssUser As New WELTEVIKUser
    Dim IsOpse As Boolean
    ''' <summary>
    ''' The connection object is created with the form but is not opened here.
    ''' </summary>
    Dim MyConA As New MySqlConnection
    Dim MySQLDtCek, MySQLDt As String
    Dim MyCommand As MySqlCommand
    Dim Com2Add, syar, cmd1, cmd2, qry As String

    Dim Kodbra As String
    Dim Namabra As String
    Dim Almtbra As String
    Dim Kotabra As String
    Dim Poscode As String
    Dim TeleBr As String
    Dim NpwpBr As String
    Dim FaxBr As String
    Dim PkpBr As String
    ''' <summary>
    ''' Until assigned, both Date fields hold the default value of Date, not the value shown in
    ''' DTPpkp or DTPtgl.
    ''' </summary>
    Dim DtPkpBr As Date
    Dim DtNpwpBr As Date

    ''' <summary>
    ''' InitializeComponent has to run first, because every WithEvents control field is Nothing
    ''' until it creates and assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form still releases its handle and child controls even
        ' if disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so other managed objects
            ' must not be touched. The components field stays Nothing when the designer created no
            ' container-owned components, and AndAlso skips the call in that case.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
