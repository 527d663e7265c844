' Looks up an item's name and cmd value in msitem for customer Ps_comID, opening a new MySQL
' connection on each call. FTampilProduk chooses the key column from strjns, returns the name and
' leaves cmd in fncmd.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form


    Dim Cn As MySqlConnection
    Dim pcs As New WELTEVIK
    Dim sSQL As String
    Dim Cmd As MySqlCommand
    ''' <summary>
    ''' Reset to "" on each lookup, so callers should read it right after FTampilProduk.
    ''' </summary>
    Dim fncmd As String




    ''' <summary>
    ''' Returns the item name for customer Ps_comID, or "" when no row matches or nama is null.
    ''' </summary>
    Function FTampilProduk(stritem As String, strjns As String) As String

        Me.Cursor = Cursors.WaitCursor

        Cn = pcs.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        fncmd = ""
        ' Only "" and "C" set sSQL; any other strjns reuses the previous query.
        If strjns = "" Then
            sSQL = "SELECT nama, cmd FROM msitem where kditem=@stritem and kdcust=@kdcust limit 1"
        End If
        If strjns = "C" Then
            sSQL = "SELECT nama, cmd FROM msitem where kode=@stritem and kdcust=@kdcust limit 1"
        End If
        Dim Rd As MySqlDataReader
        Dim namanya As String = ""
        Try
            Cn.Open()
            Cmd = New MySqlCommand(sSQL, Cn)
            Cmd.Parameters.AddWithValue("@stritem", stritem)
            Cmd.Parameters.AddWithValue("@kdcust", Ps_comID)
            Rd = Cmd.ExecuteReader
            ' With limit 1, at most one row is read; with no row, both values stay "".
            While Rd.Read
                namanya = IIf(IsDBNull(Rd("nama")), "", (Rd("nama")))
                fncmd = IIf(IsDBNull(Rd("cmd")), "", (Rd("cmd")))
            End While
            Rd.Close()
        Catch ex As Exception
            ' The error is only shown, and the code still closes the connection and returns
            ' namanya.
            MessageBox.Show("Terjadi Kesalahan Prosedur : " & ex.Message.ToString)
        End Try
        Cn.Close()
        Me.Cursor = Cursors.Default
        Return namanya
    End Function



End Class
