Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class FrmCust
    Inherits System.Windows.Forms.Form

    Private dbHelper As New WELTEVIK
    ' The address table PtampilAddr reads.
    Const Tabelalamat As String = "alamat_kirim"

    Public Sub PtampilAddr(ByVal strkey As String)
        Dim con As New MySqlConnection
        con = dbHelper.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' These controls are enabled before loading, so they stay enabled even when the load
        ' fails.
        TBarM.Tools("Save").SharedProps.Enabled = True
        TBarM.Tools("New").SharedProps.Enabled = True
        Me.TBoxKode.Enabled = True
        Try
            con.Open()
            Dim SQLstr As String = "SELECT idalamat, nama_alamat, attn, alamat, alamat2, alamat3, kode_pos, kode_pos2, asal_alamat, no_telp, no_fax, point FROM " &
                Tabelalamat & " Where kodenasabah = @kodenasabah ORDER BY point"

            Dim cmdquery As New MySqlCommand(SQLstr, con)
            cmdquery.Parameters.AddWithValue("@kodenasabah", strkey)
            Dim DbRead As MySqlDataReader = cmdquery.ExecuteReader
            ' Old rows are cleared after the query runs, and again if the open or query fails, so
            ' the previous customer's addresses never stay on screen.
            DtAddr.Rows.Clear()
            Dim pitung = 0
            While DbRead.Read
                pitung = pitung + 1
                'bila table point dikumpulkan bareng, point disini jadi 1,2,3,7,7.1,7.2,7.3,8. Nah bila di load 1,2,3,4.1,4.2,4.3,5. Maksudnya tetep supaya ga dobel nilai point nya
                Dim nRow As DataRow = DtAddr.NewRow
                ' Column 0 is a running number 1, 2, 3 in point order, not idalamat; the stored
                ' point stays in column 9.
                nRow(0) = pitung
                ' Null text fields become empty strings, so these columns never hold DBNull.
                nRow(1) = IIf(IsDBNull(DbRead("nama_alamat")), "", DbRead("nama_alamat"))
                nRow(2) = IIf(IsDBNull(DbRead("attn")), "", DbRead("attn"))
                nRow(3) = IIf(IsDBNull(DbRead("alamat")), "", DbRead("alamat"))
                nRow(4) = IIf(IsDBNull(DbRead("alamat2")), "", DbRead("alamat2"))
                nRow(5) = IIf(IsDBNull(DbRead("alamat3")), "", DbRead("alamat3"))
                nRow(6) = IIf(IsDBNull(DbRead("kode_pos")), "", DbRead("kode_pos"))
                nRow(7) = IIf(IsDBNull(DbRead("kode_pos2")), "", DbRead("kode_pos2"))
                nRow(8) = IIf(IsDBNull(DbRead("asal_alamat")), "", DbRead("asal_alamat"))
                ' A null point becomes 0, which sorts it first in MySQL's ascending order.
                nRow(9) = IIf(IsDBNull(DbRead("point")), 0, DbRead("point"))
                DtAddr.Rows.Add(nRow)
            End While
            DbRead.Close()
        Catch ex As Exception
            DtAddr.Rows.Clear()
            Dim pes As DialogResult = MessageBox.Show("Error : " & ex.Message)
        End Try

        con.Close()
    End Sub

End Class
