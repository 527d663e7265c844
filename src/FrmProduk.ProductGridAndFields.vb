' Runs the product master tab. Activating a grid row copies that product into the edit boxes and
' into the snapshot fields. Later edits in the name, category and PPN boxes are compared with that
' snapshot to decide whether Simpan is enabled. Editing a name or description cell directly in the
' grid writes that row back to the produk table at once, keyed by selIdP. Switching tabs refreshes
' that tab's lists and focuses its first field.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinTabControl

Partial Public Class FrmProduk
    Inherits Form

    ' The row loaded for editing (the snapshot the save and the change checks compare with), the
    ' edit mode, and the id and text of the last grid update.
    Dim kd_barang_1 As String = ""
    Dim nm_barang_1 As String = ""
    Dim Kat_1 As String = ""
    Dim Satuan_1 As String = ""
    Dim Id_1 As String = ""
    Dim PPN_1 As String = ""
    Dim Min_1 As Decimal
    ''' <summary>
    ''' Only a set value of 1 checks CBoxSet; any other number leaves it unchecked.
    ''' </summary>
    Dim Set_1 As Integer
    Dim UpdatePrd As Boolean
    Dim Qupdate As String
    ''' <summary>
    ''' selIdP supplies the id_produk key in the WHERE clause of both grid cell updates.
    ''' </summary>
    Dim selIdP As String
    Private Sub GridProduk_AfterRowActivate(sender As Object, e As EventArgs) Handles GridProduk.AfterRowActivate
        Try
            ' A row with an empty code is skipped, so the boxes and snapshot keep their earlier
            ' values. Any exception, such as no active row or a Minimum or set value that will not
            ' convert, is swallowed, and the fields already copied stay as they are.
            If GridProduk.ActiveRow.Cells("KodeProduk").Text <> "" Then
                TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                TBarMgr.Tools("Hapus").SharedProps.Enabled = True

                ' The snapshot is stored before the boxes are filled. The TextChanged handlers
                ' raised by filling them therefore see equal texts and do not treat the load as an
                ' edit.
                kd_barang_1 = GridProduk.ActiveRow.Cells("KodeProduk").Text
                nm_barang_1 = GridProduk.ActiveRow.Cells("NamaProduk").Text
                Kat_1 = GridProduk.ActiveRow.Cells("KategoriProduk").Text
                Satuan_1 = GridProduk.ActiveRow.Cells("Stdu").Text
                Id_1 = GridProduk.ActiveRow.Cells("TipeProduk").Text
                Min_1 = GridProduk.ActiveRow.Cells("Minimum").Value
                Set_1 = GridProduk.ActiveRow.Cells("set").Value
                PPN_1 = GridProduk.ActiveRow.Cells("ppn").Text

                TBoxPNama.Text = nm_barang_1
                TBoxPProduct.Text = kd_barang_1
                CBoxPTipe.Text = Id_1
                CBoxPKat.Text = Kat_1
                TBoxPStdu.Text = Satuan_1
                TBoxMin.Value = Min_1

                CBoxPPN.Text = PPN_1
                If Set_1 = 1 Then
                    CBoxSet.Checked = True
                Else
                    CBoxSet.Checked = False
                End If

                ' While UpdatePrd is True, TBoxProduct_TextChanged locks the code box to
                ' kd_barang_1; a loaded product is no new one, so its save updates it.
                UpdatePrd = True
                Baru = False

                If Ps_ap11 = AdminLevel Then
                    TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                Else
                End If

                ' Runs last so that CBoxPKat already holds the loaded category when its type list
                ' is reloaded.
                RefreshTipe1(CBoxPKat.Text)
            Else
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridProduk_CellChange(sender As Object, e As CellEventArgs) Handles GridProduk.CellChange
        If e.Cell.DataChanged Then
            ' The key is lowered, so a column key matches these cases regardless of its letter
            ' case.
            Select Case e.Cell.Column.Key.ToLower

                Case "nama_produk"
                    Dim Conn As New MySqlConnection
                    Dim CmdSqlPro As New MySqlCommand
                    Conn = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                    Try
                        Conn.Open()
                        ' One statement writes both columns: the edited cell's text goes to
                        ' nama_produk, and the row's current keterangan is written back alongside
                        ' it.
                        Qupdate = "UPDATE produk SET " _
                            & "nama_produk  = @nilai, " _
                            & "keterangan = @lain WHERE id_produk = @id"

                        Dim cmd = New MySqlCommand(Qupdate, Conn)
                        cmd.Parameters.AddWithValue("@nilai", e.Cell.Text)
                        ' Appending "" turns the cell value into a string, so a Nothing value
                        ' becomes an empty string.
                        cmd.Parameters.AddWithValue("@lain", GridProduk.ActiveRow.Cells("keterangan").Value & "")
                        cmd.Parameters.AddWithValue("@id", selIdP)
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        ' On failure the grid cell keeps the edited text even though the database
                        ' row was not changed.
                        MessageBox.Show(ex.Message)
                    End Try

                    ' Close runs after the Try block, so it happens whether the update succeeded
                    ' or its exception was shown.
                    Conn.Close()

                Case "keterangan"
                    Dim Conn As New MySqlConnection
                    Dim CmdSqlPro As New MySqlCommand
                    Conn = WELTEVIK.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                    Try
                        Conn.Open()
                        ' Mirrors the name case with the roles swapped: the edited text goes to
                        ' keterangan and the row's nama_produk is written back.
                        Qupdate = "UPDATE produk SET " _
                            & "keterangan  = @nilai, " _
                            & "nama_produk = @lain WHERE id_produk = @id"

                        Dim cmd = New MySqlCommand(Qupdate, Conn)
                        cmd.Parameters.AddWithValue("@nilai", e.Cell.Text)
                        cmd.Parameters.AddWithValue("@lain", GridProduk.ActiveRow.Cells("nama_produk").Value & "")
                        cmd.Parameters.AddWithValue("@id", selIdP)
                        Dim simpan_1 As Integer = cmd.ExecuteNonQuery()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try
                    Conn.Close()

            End Select
        End If
    End Sub


    Private Sub TabCtrl_ActiveTabChanged(sender As Object, e As ActiveTabChangedEventArgs) Handles TabCtrl.ActiveTabChanged
        Dim tabKey As String = e.Tab.Key

        Select Case tabKey
            Case "Produk"
                Try
                    ' Only the product refresh is guarded. An exception from RefreshKat or
                    ' RefreshTipe leaves this handler, and the focus call after it is skipped.
                    PRefresh()
                Catch ex As Exception
                End Try
                TBoxPProduct.Focus()
            Case "Tipe"
                RefreshKat()
                TBoxTTipe.Focus()
            Case "Kategori"
                RefreshTipe()
                CBoxTKategori.Focus()
        End Select
    End Sub

    '-----------Master PRoduk Barang
    Private Sub TBoxProduct_TextChanged(sender As Object, e As EventArgs) Handles TBoxPProduct.TextChanged
        ' Resetting the text raises this handler again, but the texts then match, so it stops
        ' after one round. For example, with "A01" loaded, typing "A012" sets the error and
        ' restores "A01".
        If UpdatePrd = True And (TBoxPProduct.Text <> kd_barang_1) Then
            ErrProv.SetError(TBoxPProduct, "Kode sudah ada, AMBIL dengan menekan tombol [ENTER]")
            TBoxPProduct.Text = kd_barang_1
            TBoxPProduct.Focus()
        End If
    End Sub

    Private Sub TBoxProduct_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxPProduct.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Because TBoxProduct_TextChanged reverts any edit in update mode, the lookup text is
            ' the loaded code. Enter therefore reloads that product from DTProduk and discards
            ' unsaved box edits.
            If UpdatePrd = True Then
                Try
                    ' Quotes are doubled for the filter expression. Rows are sorted by code
                    ' descending and the loop exits after the first row, so only one row is used.
                    Dim dt As DataRow() = DTProduk.Select("KodeProduk like '" & TBoxPProduct.Text.Trim.Replace("'", "''") & "'", "KodeProduk DESC")
                    For Each item As DataRow In dt
                        TBoxPNama.Text = CStr(item.Item("NamaProduk"))
                        CBoxPKat.Text = CStr(item.Item("KategoriProduk"))
                        TBoxPStdu.Text = CStr(item.Item("Stdu"))
                        CBoxPTipe.Text = CStr(item.Item("TipeProduk"))
                        TBoxMin.Value = item.Item("Minimum")
                        CBoxPPN.Text = CStr(item.Item("ppn"))

                        ' Here the boxes are filled before the snapshot is updated.
                        ' CBoxKat_TextChanged and CBoxPPN_TextChanged compare against the previous
                        ' values and may enable Simpan during the reload.
                        kd_barang_1 = TBoxPProduct.Text
                        nm_barang_1 = CStr(item.Item("NamaProduk"))
                        Kat_1 = CStr(item.Item("KategoriProduk"))
                        Satuan_1 = CStr(item.Item("Stdu"))
                        Id_1 = CStr(item.Item("TipeProduk"))
                        Set_1 = item.Item("set")
                        PPN_1 = CStr(item.Item("ppn"))
                        If Set_1 = 1 Then
                            CBoxSet.Checked = True
                        Else
                            CBoxSet.Checked = False
                        End If

                        RefreshTipe1(CBoxPKat.Text)
                        Exit For
                    Next
                Catch ex As Exception
                End Try
            End If
            ' Focus moves to the name box whether or not a row matched, and in add mode as well.
            TBoxPNama.Focus()
        End If
    End Sub

    Private Sub TBoxPNama_KeyUp(sender As Object, e As KeyEventArgs) Handles TBoxPNama.KeyUp
        ' Up goes back to category and Enter to the code box. Enter in the code box leads to name,
        ' and from category Enter steps on to PPN and then type.
        Select Case e.KeyValue()
            Case Keys.Up
                CBoxPKat.Focus()
            Case Keys.Enter
                TBoxPProduct.Focus()
            Case Else
                ' Save needs edit rights in update mode and add rights otherwise. A name equal to
                ' the snapshot leaves Simpan as it is rather than disabling it.
                If TBoxPNama.Text.Trim <> nm_barang_1.Trim Then
                    If UpdatePrd = True Then
                        If RightsVar.Kedit Then
                            TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                        End If
                    ElseIf RightsVar.Kadd Then
                        TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                    End If
                End If
        End Select
    End Sub

    Private Sub CBoxKat_KeyUp(sender As Object, e As KeyEventArgs) Handles CBoxPKat.KeyUp
        If e.KeyCode = Keys.Enter Then
            CBoxPPN.Focus()
        End If
    End Sub

    Private Sub CBoxKat_TextChanged(sender As Object, e As EventArgs) Handles CBoxPKat.TextChanged
        Try
            ' Uses the same rule as the name box, comparing trimmed text with Kat_1. The Try only
            ' guards against failures while reading the toolbar tool.
            If CBoxPKat.Text.Trim <> Kat_1.Trim Then
                If UpdatePrd = True Then
                    If RightsVar.Kedit Then
                        TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                    End If
                ElseIf RightsVar.Kadd Then
                    TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CBoxPPN_KeyUp(sender As Object, e As KeyEventArgs) Handles CBoxPPN.KeyUp
        If e.KeyCode = Keys.Enter Then
            CBoxPTipe.Focus()
        End If
    End Sub

    Private Sub CBoxPPN_TextChanged(sender As Object, e As EventArgs) Handles CBoxPPN.TextChanged
        Try
            ' Uses the same rights rule as the name and category boxes, compared against PPN_1.
            If CBoxPPN.Text.Trim <> PPN_1.Trim Then
                If UpdatePrd = True Then
                    If RightsVar.Kedit Then
                        TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                    End If
                ElseIf RightsVar.Kadd Then
                    TBarMgr.Tools("Simpan").SharedProps.Enabled = True
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CBoxPTipe_GotFocus(sender As Object, e As EventArgs) Handles CBoxPTipe.GotFocus
        ' The type cannot be picked before a category is chosen. Otherwise the type list is
        ' rebuilt for the current category each time the box gains focus.
        If CBoxPKat.Text = "" Then
            CBoxPKat.Focus()
            Exit Sub
        Else
            RefreshTipe1(CBoxPKat.Text)
        End If
    End Sub


End Class
