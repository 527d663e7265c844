' Loads the items of the given categories from master_item into the DtSet table and, when boobaru
' is set, also into DTSJ with zeroed quantities and the intlnsj value. The caller passes
' categories joined by "','", and each one is bound as its own query parameter. Both tables are
' emptied first, and the connection is opened and closed within the call.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    Dim cls As New WELTEVIK
    Dim cn As MySqlConnection
    Dim strs As String
    Dim cmd As MySqlCommand

    Public Function FTampilSet(ByVal strproduk As String)
        TBarMgr.Tools("BtnRfrs").SharedProps.Enabled = True
        Me.Cursor = Cursors.WaitCursor

        cn = cls.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        ' Splitting on the "','" separator turns "A','B" into two categories, A and B; a Nothing
        ' argument becomes one empty category.
        Dim kategori() As String = If(strproduk, "").Split(New String() {"','"}, StringSplitOptions.None)
        ' Each category gets a numbered placeholder (@kat0, @kat1, …) so its value is bound, not
        ' pasted into the SQL, while the SvrDB_ schema name is still concatenated.
        Dim namaParam(kategori.Length - 1) As String
        For k As Integer = 0 To kategori.Length - 1
            namaParam(k) = "@kat" & k
        Next
        strs = "select Item_Kode, Item_Nama, Satuan, Harga, Kategori from " & SvrDB_ & ".master_item " _
            & "where Kategori in (" & String.Join(", ", namaParam) & ") order by Item_Nama"

        ' The tables are cleared before the query runs, so they stay empty if it fails.
        DtSet.Rows.Clear()
        DTSJ.Rows.Clear()

        Dim dr As MySql.Data.MySqlClient.MySqlDataReader
        Dim bHasil As Boolean
        Dim no As Integer

        Try

            cn.Open()
            cmd = New MySqlCommand(strs, cn)
            For k As Integer = 0 To kategori.Length - 1
                cmd.Parameters.AddWithValue(namaParam(k), kategori(k))
            Next
            dr = cmd.ExecuteReader
            Do While dr.Read
                ' Starting at 1, no gives each row its running number in column 0 of both tables.
                no = no + 1

                Dim dr1 As DataRow = DtSet.NewRow
                dr1(0) = no
                dr1(1) = IIf(IsDBNull(dr.Item("Item_Kode")), "", dr.Item("Item_Kode"))
                dr1(2) = IIf(IsDBNull(dr.Item("Item_Nama")), "", dr.Item("Item_Nama"))
                dr1(3) = IIf(IsDBNull(dr.Item("Kategori")), 0, dr.Item("Kategori"))
                dr1(4) = 0
                If TBoxStdQSJ.Value > 0 Then
                    dr1(5) = dr1(6) * TBoxStdQSJ.Value
                End If
                DtSet.Rows.Add(dr1)

                If boobaru Then
                    Dim dr2 As DataRow = DTSJ.NewRow
                    dr2(0) = no
                    dr2(1) = IIf(IsDBNull(dr.Item("Item_Kode")), "", dr.Item("Item_Kode"))
                    dr2(2) = IIf(IsDBNull(dr.Item("Item_Nama")), "", dr.Item("Item_Nama"))
                    dr2(4) = 0
                    dr2(5) = 0
                    dr2(6) = IIf(IsDBNull(dr.Item("Satuan")), "", dr.Item("Satuan"))
                    dr2(8) = intlnsj
                    ' Column 7 takes the same intlnsj value via column 8.
                    dr2(7) = dr2(8)
                    dr2(2) = FNoUrut()
                    dr2(3) = 0
                    dr2(4) = 0
                    dr2(8) = intlnsj
                    dr2(9) = IIf(IsDBNull(dr.Item("Kategori")), 0, dr.Item("Kategori"))
                    If TBoxStdQSJ.Value > 0 Then
                        dr2(10) = dr2(11) * TBoxStdQSJ.Value
                        dr2(12) = dr2(13)
                    End If
                    DTSJ.Rows.Add(dr2)

                End If

            Loop
            dr.Close()


        Catch ex As Exception
            ' Errors are only shown, not rethrown; the connection is still closed and the cursor
            ' restored below.
            Dim i As DialogResult
            i = MessageBox.Show("Tampil Set Stok Detail Ngetok Failed" & ex.Message.ToString)
        End Try
        cn.Close()
        Me.Cursor = Cursors.Default
        Return bHasil
    End Function

End Class
