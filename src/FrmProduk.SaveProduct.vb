' Validates the product form and writes one product row to tbproduk_price in MySQL, either
' inserting a new row or updating an existing one. SaveProduk checks four required fields and
' derives the semi-finished and tax flags from the form. Text fields are bound as command
' parameters, while the numeric flags are concatenated into the SQL. Baru selects an insert.
' Otherwise edit selects an update of every column, and when edit is false only columns differing
' from nm_barang_1, Kat_1, Id_1, Satuan_1, Min_1, PPN_1 and Set_1 are written. Rows are matched by
' product number together with the unit held in Satuan_1.
Imports MySql.Data.MySqlClient

Partial Public Class FrmProduk

    ' The flag values a product is saved with (active, semi-finished, taxed or not), whether the
    ' form edits every field at once, and the status the save clears.
    Const Aktif As Integer = 1
    Const Setengah As Integer = 2
    Const Pajak As Integer = 1
    Const Non_Pajak As Integer = 0
    ''' <summary>
    ''' Read together with Baru: when both are true the save is refused. When Baru is false, True
    ''' selects the full update of all columns and False the update of changed columns only.
    ''' </summary>
    Dim edit As Boolean
    ''' <summary>
    ''' Set to an empty string only after the chosen statement finished without an exception.
    ''' </summary>
    Dim Sts As String

#Region "PRIVATE SUBROUTINE"
    Private Sub SaveProduk(ByVal ms As String)
        Me.Cursor = Cursors.WaitCursor
        ' Starts False and is set by any empty required field. All four checks run, so every empty
        ' field gets its error mark, while focus ends on the last empty one checked.
        Dim e As Boolean = 0
        ' Stored in setengah_jadi: 1 by default, 2 when the checkbox is ticked.
        Dim set_ As Integer = Aktif
        If TBoxPProduct.Text.Trim = "" Then
            ErrProv.SetError(TBoxPProduct, "Nama Debitor Belum Boleh Kosong..!!")
            TBoxPProduct.Focus()
            e = 1
        End If
        If TBoxPNama.Text.Trim = "" Then
            ErrProv.SetError(TBoxPNama, "Nama Barang Belum Boleh Kosong..!!")
            TBoxPNama.Focus()
            e = 1
        End If
        If CBoxPKat.Text.Trim = "" Then
            ErrProv.SetError(CBoxPKat, "Kategori Produk Belum Boleh Kosong..!!")
            CBoxPKat.Focus()
            e = 1
        End If
        If TBoxPStdu.Text.Trim = "" Then
            ErrProv.SetError(TBoxPStdu, "Stuan Belum Boleh Kosong..!!")
            TBoxPStdu.Focus()
            e = 1
        End If
        ' And binds tighter than Or, so this reads e Or (edit And Baru): the sub stops on a
        ' validation error or when both edit and Baru are set. Both statements after Then belong
        ' to the If, so the cursor is reset only on that exit.
        If e Or edit And Baru Then Me.Cursor = Cursors.Default : Exit Sub
        If CBoxSet.Checked = True Then
            set_ = Setengah
        End If
        Dim min As Decimal = TBoxMin.Value

        Dim MyCon As New MySqlConnection
        Dim cmd As New MySqlCommand
        MyCon = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        cmd.Connection = MyCon
        cmd.Parameters.AddWithValue("@no_produk", TBoxPProduct.Text)
        cmd.Parameters.AddWithValue("@nama", TBoxPNama.Text)
        cmd.Parameters.AddWithValue("@kategori", CBoxPKat.Text)
        cmd.Parameters.AddWithValue("@stuan", TBoxPStdu.Text)
        cmd.Parameters.AddWithValue("@tipe", CBoxPTipe.Text)
        ' Carries Satuan_1, the unit every UPDATE matches on, so a new unit written through @stuan
        ' does not stop the WHERE from finding the row under its old unit.
        cmd.Parameters.AddWithValue("@awal_stuan", Satuan_1)

        Dim query As String = ""
        Dim pn As Integer = Non_Pajak

        ' The comparison ignores case: "pajak" or "Pajak" gives 1, and any other text, including
        ' empty, gives 0.
        If CBoxPPN.Text.ToUpper = "PAJAK" Then pn = Pajak Else pn = Non_Pajak
        Try
            MyCon.Open()
            If Baru Then
                ' Only the text fields are parameters; min_stok, setengah_jadi, aktif and PPN are
                ' concatenated as quoted literals, and a new row is always saved with aktif 1.
                query = "insert into tbproduk_price (" & _
                  "no_produk,nama,kategori,stuan,tipe,min_stok,setengah_jadi,aktif,PPN)" & _
                  "VALUES (" & _
                        "@no_produk," & _
                        "@nama," & _
                        "@kategori," & _
                        "@stuan," & _
                        "@tipe," & _
                        "'" & min & "'," & _
                        "'" & set_ & "'," & _
                        "'" & Aktif & "'," & _
                        "'" & pn & "')"
                cmd.CommandText = query
                Dim hs As Integer = cmd.ExecuteNonQuery()
            Else
                If edit Then
                    ' Writes every editable column in one statement and leaves aktif untouched.
                    query = "UPDATE tbproduk_price SET `no_produk`= @no_produk," & _
                         "`nama` = @nama,`kategori` = @kategori," & _
                         "`stuan`=@stuan," & _
                         "`tipe`= @tipe," & _
                         "`min_stok`='" & min & "',`PPN`='" & pn & "'," & _
                         "`setengah_jadi`='" & set_ & "' WHERE `no_produk`= @no_produk and `stuan` = @awal_stuan"
                Else
                    ' Each check below appends one assignment only if the field differs from its
                    ' _1 value, adding a comma after the first; changing only the name and a
                    ' minimum of 5 gives "`nama` = @nama,`min_stok` = '5'".
                    If TBoxPNama.Text <> nm_barang_1 Then
                        If query.Trim = "" Then
                            query = "`nama` = @nama"
                        Else
                            query = query & ",`nama` = @nama"
                        End If
                    End If
                    If CBoxPKat.Text <> Kat_1 Then
                        If query.Trim = "" Then
                            query = "`kategori` = @kategori"
                        Else
                            query = query & ",`kategori` = @kategori"
                        End If
                    End If
                    If CBoxPTipe.Text <> Id_1 Then
                        If query.Trim = "" Then
                            query = "`tipe`= @tipe"
                        Else
                            query = query & ",`tipe`= @tipe"
                        End If
                    End If
                    If TBoxPStdu.Text <> Satuan_1 Then
                        If query.Trim = "" Then
                            query = "`stuan` = @stuan"
                        Else
                            query = query & ",`stuan` = @stuan"
                        End If
                    End If

                    If Min_1 <> min Then
                        If query.Trim = "" Then
                            query = "`min_stok` = '" & min & "'"
                        Else
                            query = query & ",`min_stok` = '" & min & "'"
                        End If
                    End If
                    ' The combo text is compared with PPN_1, but the value written is the 0/1 flag
                    ' pn.
                    If CBoxPPN.Text <> PPN_1 Then
                        If query.Trim = "" Then
                            query = "`PPN` = '" & pn & "'"
                        Else
                            query = query & ",`PPN` = '" & pn & "'"
                        End If
                    End If
                    ' Set_1 is compared with the numeric flag, 1 or 2, not with the checkbox
                    ' state.
                    If Set_1 <> set_ Then
                        If query.Trim = "" Then
                            query = "`setengah_jadi` = '" & set_ & "'"
                        Else
                            query = query & ",`setengah_jadi` = '" & set_ & "'"
                        End If
                    End If

                    If query.Trim <> "" Then
                        query = "UPDATE tbproduk_price SET " & query & " WHERE `no_produk`= @no_produk and `stuan` = @awal_stuan"
                        If TBoxPStdu.Text <> Satuan_1 Then
                            ' The first statement already matches on the original unit and renames
                            ' it, so this second one finds no row left under that unit.
                            query = query & ";UPDATE tbproduk_price SET `stuan` = @stuan WHERE `no_produk`= @no_produk and `stuan` = @awal_stuan"
                        End If
                    End If
                End If
                ' In the partial path nothing runs when no field changed, yet the edit success
                ' message below still shows.
                If query.Trim <> "" Then
                    cmd.CommandText = query
                    Dim hss As Integer = cmd.ExecuteNonQuery()
                End If
            End If

            Sts = ""
            If Baru Then
                MessageBox.Show(TBoxPProduct.Text & " Baru Berhasil Disimpan")
            Else
                MessageBox.Show(TBoxPProduct.Text & " Berhasil Di Edit")
            End If
        Catch ex As Exception
            MessageBox.Show("Error :" & ex.Message.ToString)
        End Try

        ' Reached after both success and a caught error, so the connection is closed, the cursor
        ' restored and Pclear called either way.
        MyCon.Close()
        Me.Cursor = Cursors.Default
        Pclear()
    End Sub
#End Region

End Class
