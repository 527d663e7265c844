' Calls a stored procedure for one item and returns the item's name, keeping its discount in the
' ndiskon field for later use on the form.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Microsoft.Win32

Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    Private objCls As New WELTEVIK
    Private Strsql As String
    Private Cmd As MySqlCommand
    Private ndiskon As String


    Public Function FTampilProduk(ByVal stritem As String, ByVal strjns As String) As String

        Me.Cursor = Cursors.WaitCursor
        Conn = objCls.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)


        ' Reset first so a failed or empty lookup leaves no discount from an earlier call.
        ndiskon = ""
        'buat ambil stok sekarang
        If strjns = "Up" Then 'Update data
            ' Both recognised strjns values build the same call; any other value leaves Strsql as
            ' an earlier call set it.
            Strsql = "Call sp_item_del(@stritem," + "''" + ",@userid)"
        End If
        If strjns = "Ok" Then 'hapus data
            Strsql = "Call sp_item_del(@stritem," + "''" + ",@userid)"
        End If

        Dim Nmitm As String = ""


        Dim dr As MySqlDataReader
        Try
            Conn.Open()
            Cmd = New MySqlCommand(Strsql, Conn)
            Cmd.Parameters.AddWithValue("@stritem", stritem)
            Cmd.Parameters.AddWithValue("@userid", Ps_ID)
            dr = Cmd.ExecuteReader
            ' With several rows the last row's name and discount win; with none, Nmitm stays
            ' empty.
            While (dr.Read())
                Nmitm = IIf(IsDBNull(dr("Nm_Item")), "", dr("Nm_Item"))
                ndiskon = IIf(IsDBNull(dr("Discount")), "", dr("Discount"))
            End While
            dr.Close()
        Catch ex As Exception
            ' After an error the function still returns whatever name was read before it.
            Dim pesan As DialogResult = MessageBox.Show("Pesan Kesalahan : " & ex.Message)
        End Try
        Conn.Close()
        Me.Cursor = Cursors.Default
        Return Nmitm

    End Function

End Class
