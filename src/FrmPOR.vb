' Declares part of a Windows Forms form that keeps a MySQL connection and command, SQL text,
' decimal totals and a DataTable as form-wide fields, builds its controls in the constructor and
' frees its component container when disposed.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPOR
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataColumn15 As System.Data.DataColumn

    Dim BCls As New WELTEVIK
    Dim BUser As New WELTEVIKUser
    Dim StatFind As Boolean
    ''' <summary>
    ''' A new connection starts closed and holds no connection string until one is assigned.
    ''' </summary>
    Dim Myconn As New MySqlConnection
    Dim ComValue1, ComValue2, ComValue3 As String
    Dim MyCommand As MySqlCommand
    Dim v_sqlLPB, v_sqlCariBeli, v_sqlClear As String
    Dim v_sqlIsiGrd, v_sqlIsiGrd2, v_sqlIsiGrd3 As String
    Dim Tgl As Date
    ''' <summary>
    ''' Decimal fields start at zero.
    ''' </summary>
    Dim v_TotJumlah, v_TotPpn, v_TotGrand As Decimal
    Private v_dt As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
