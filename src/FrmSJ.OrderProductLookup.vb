' Finds the product and warehouse for a sales order's open detail lines in MySQL, searching by
' order number ("SO Borongan") or by item code ("Kode Barang"). The query text is chosen by strjns
' and intlnco, and then bound with a substring pattern and the excluded pallet unit. Each returned
' row overwrites the result fields in turn, so the last row in item order wins. Callers read
' isi_nama_produk, pvar_iditem and pvar_idgudang after calling FTampilProdukCO. Option Compare
' Text makes the strjns checks case-insensitive.
Option Compare Text

Imports MySql.Data.MySqlClient
Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    Private pub_WELTEVIK As New WELTEVIK
    Dim SatPalet As String = "PALET"
    Private pub_koneksi As MySqlConnection
    Private pvar_stringSQL As String
    Private pub_perintah As MySqlCommand
    Private isi_nama_produk As String
    ''' <summary>
    ''' If no row matches, these keep the values set at the start of each call.
    ''' </summary>
    Private pvar_iditem, pvar_idgudang As Integer

    ''' <summary>
    ''' Returns the item name from the last matched row, or "" when nothing matched. Also sets
    ''' isi_nama_produk, pvar_iditem and pvar_idgudang from that same row.
    ''' </summary>
    Public Function FTampilProdukCO(ByVal stritem As String, ByVal strjns As String, ByVal intlnco As Int32) As String
        Me.Cursor = Cursors.WaitCursor
        pub_koneksi = pub_WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        isi_nama_produk = ""
        ' These stay as the result when the reader returns no rows.
        pvar_iditem = 9
        pvar_idgudang = 30
        ' If strjns matches neither mode, pvar_stringSQL keeps whatever text it held before.
        If strjns = "SO Borongan" Then
            ' With intlnco 0, the filter becomes left(item,0) = '', which adds no prefix limit.
            ' With intlnco 3 and TBoxCO "12", the filter becomes left(item,3) = 12.
            If intlnco = 0 Then
                pvar_stringSQL = "select " & _
                    " tdetail.iditem," & _
                    " mstbarang.item," & _
                    " tgudang.gudang," & _
                    " tdetail.idgudang " & _
                    " from (tdetail " & _
                    " left join mstbarang on mstbarang.iditem = tdetail.iditem)" & _
                    " left join tgudang on tgudang.idgudang = tdetail.idgudang" & _
                    " where" & _
                    " tdetail.noso like @stritem" & _
                    " and tdetail.statbrg = 1 and tdetail.statco = 1" & _
                    " and (tdetail.qtyso - tdetail.qtyco > 0)" & _
                    " and tdetail.satuan <> @satuan" & _
                    " and left(mstbarang.item," & intlnco & ") = ''" & _
                    " order by item"
            Else
                ' Integer.Parse runs before the Try, so text in TBoxCO that is not a number throws
                ' out of this function with the wait cursor still set.
                pvar_stringSQL = "select " & _
                    " tdetail.iditem," & _
                    " mstbarang.item," & _
                    " tgudang.gudang," & _
                    " tdetail.idgudang " & _
                    " from (tdetail " & _
                    " left join mstbarang on mstbarang.iditem = tdetail.iditem)" & _
                    " left join tgudang on tgudang.idgudang = tdetail.idgudang" & _
                    " where" & _
                    " tdetail.noso like @stritem" & _
                    " and tdetail.statbrg = 1 and tdetail.statco = 1" & _
                    " and (tdetail.qtyso - tdetail.qtyco > 0)" & _
                    " and tdetail.satuan <> @satuan" & _
                    " and left(mstbarang.item," & intlnco & ") = " & Integer.Parse(TBoxCO.Text) & _
                    " order by item"
            End If
        End If
        ' Uses inner joins, and tgudang is matched on the first two characters of the item code.
        ' Items with no matching kod are therefore dropped, unlike the left joins used in the
        ' order-number mode.
        If strjns = "Kode Barang" Then
            If intlnco = 0 Then
                pvar_stringSQL = "select" & _
                    " mstbarang.iditem," & _
                    " mstbarang.item," & _
                    " tgudang.gudang," & _
                    " tgudang.idgudang" & _
                    " from mstbarang" & _
                    " inner join tdetail on tdetail.iditem = mstbarang.iditem" & _
                    " inner join tgudang on tgudang.kod = left(mstbarang.item,2)" & _
                    " where" & _
                    " mstbarang.item like @stritem" & _
                    " and tdetail.statbrg = 1 and tdetail.statco = 1" & _
                    " and (tdetail.qtyso - tdetail.qtyco > 0)" & _
                    " and tdetail.satuan <> @satuan" & _
                    " and left(mstbarang.item," & intlnco & ") = ''" & _
                    " order by item"
            Else
                pvar_stringSQL = "select" & _
                    " mstbarang.iditem," & _
                    " mstbarang.item," & _
                    " tgudang.gudang," & _
                    " tgudang.idgudang" & _
                    " from mstbarang" & _
                    " inner join tdetail on tdetail.iditem = mstbarang.iditem" & _
                    " inner join tgudang on tgudang.kod = left(mstbarang.item,2)" & _
                    " where" & _
                    " mstbarang.item like @stritem" & _
                    " and tdetail.statbrg = 1 and tdetail.statco = 1" & _
                    " and (tdetail.qtyso - tdetail.qtyco > 0)" & _
                    " and tdetail.satuan <> @satuan" & _
                    " and left(mstbarang.item," & intlnco & ") = " & Integer.Parse(TBoxCO.Text) & _
                    " order by item"
            End If
        End If

        Dim pembaca As MySqlDataReader
        Dim strnamaproduk As String = ""
        Try
            pub_koneksi.Open()
            pub_perintah = New MySqlCommand(pvar_stringSQL, pub_koneksi)
            ' Wrapping the value in % gives a substring match, and an empty stritem matches every
            ' non-null value.
            pub_perintah.Parameters.AddWithValue("@stritem", "%" & stritem & "%")
            pub_perintah.Parameters.AddWithValue("@satuan", SatPalet)
            pembaca = pub_perintah.ExecuteReader
            ' There is no early exit, so each row replaces the previous values. The result is the
            ' last row under "order by item".
            While pembaca.Read
                ' A DBNull item becomes "", and DBNull ids become 0.
                strnamaproduk = IIf(IsDBNull(pembaca.Item("item")), "", pembaca.Item("item"))
                isi_nama_produk = IIf(IsDBNull(pembaca.Item("item")), "", pembaca.Item("item"))
                pvar_iditem = IIf(IsDBNull(pembaca.Item("iditem")), 0, pembaca.Item("iditem"))
                pvar_idgudang = IIf(IsDBNull(pembaca.Item("idgudang")), 0, pembaca.Item("idgudang"))
            End While
            pembaca.Close()

        Catch ex As Exception
            Dim peringatan As DialogResult
            ' The error is only shown, so the function still returns the values set before the
            ' failure.
            peringatan = MessageBox.Show("Terdapat Kesalahan Pada Sistem" & ex.Message.ToString())
        End Try

        ' This runs after both the success path and the Catch path, including when Open itself
        ' failed.
        pub_koneksi.Close()
        Me.Cursor = Cursors.Default
        Return strnamaproduk

    End Function
End Class
