Imports MySql.Data.MySqlClient
Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    Dim CLS As New WELTEVIK
    Dim QUERY As String
    ''' <summary>
    ''' Returns the item code matched for stritem in the current branch (from the kit names for
    ''' "Item KIT", else from the item groups), or an empty string when nothing matches or the
    ''' query fails.
    ''' </summary>
    Public Function FTampilProduk(stritem As String, strjns As String) As String
        Me.Cursor = Cursors.WaitCursor
        CONN = CLS.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        If strjns <> "Item KIT" Then
            QUERY = "select a.KODE,a.nama,a.MATUANG,a.KONVERSI  from mstitembrg_group  a left join (SELECT kode_item,matuang AS piece FROM mstitembrg_satuan WHERE konversi = 1) b on a.kode_item = b.kode_item where a.KODE = @kode" & " AND a.KD_CABANG = @cabang"
        End If
        If strjns = "Item KIT" Then
            QUERY = "select a.KD_ITEM_NAMA,NAMA_ITEM_NAMA,a.qty, a.MATUANG from MSTITEMBRG_KIT_NAMA a where a.kode_nama = @kode" & " AND a.KD_CABANG = @cabang"
        End If

        Dim dr As MySqlDataReader
        Dim NUM As String = ""
        Try
            CONN.Open()
            CMD = New MySqlCommand(QUERY, CONN)
            CMD.Parameters.AddWithValue("@kode", stritem.Trim())
            CMD.Parameters.AddWithValue("@cabang", KodeCabang)
            dr = CMD.ExecuteReader

            ' Each row overwrites NUM, so the code from the last row read is returned.
            While dr.Read
                NUM = IIf(IsDBNull(dr.Item(0)) = True, "", dr.Item(0))

            End While
            dr.Close()
        Catch ex As Exception
            MessageBox.Show("Error --->" & ex.Message.ToString())
        End Try
        ' Also reached after a caught error, so the connection is closed and the cursor restored.
        CONN.Close()
        Me.Cursor = Cursors.Default
        Return NUM
    End Function
End Class
