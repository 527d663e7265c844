' Builds the form through the designer's InitializeComponent and frees its designer components on
' disposal, while holding form-wide helper objects, an unopened MySQL connection and two empty
' tables.
Imports MySql.Data.MySqlClient

Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    Dim clWELTEVIK As New WELTEVIK
    Dim clWELTEVIKUsr As New WELTEVIKUser
    Dim clWELTEVIKTra As New WELTEVIKTra
    ''' <summary>
    ''' Created with no connection string, so it must be given one before it can be opened.
    ''' </summary>
    Dim kon As New MySqlConnection

    Dim TabSrcSup As DataTable = New DataTable
    Dim TabSrcBrg As DataTable = New DataTable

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
            ' Sits in Finally so the base form is still disposed even if freeing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
