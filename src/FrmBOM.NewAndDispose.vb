' Declares the form's shared fields, builds its controls in the constructor and releases its
' designer components on disposal.
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim c As New WELTEVIK
    Dim WELTEVIKUser As New WELTEVIKUser
    Dim WELTEVIKTra As New WELTEVIKTra
    Dim sqlDe As New MySql.Data.MySqlClient.MySqlConnection
    Dim dtType As DataTable = New DataTable
    Dim dt As DataTable = New DataTable
    Dim dtTypeGrid As DataTable = New DataTable

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so any setup that touches them must
    ''' follow it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
