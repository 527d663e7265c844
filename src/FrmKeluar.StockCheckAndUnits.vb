' Checks the active row of the outgoing-goods grid against stock and purchase quantities, and
' loads a product's unit names into a reusable table. PValStok reads and rewrites cells of
' GridKeluar.ActiveRow. It calls F_stok on a WELTEVIKTra instance to get a stock figure, then caps
' or adjusts the qtystk, stok, qty and terima cells, showing a message box each time a limit is
' hit. PUnit runs a parameterised MySQL query and refills the form-level myData table, which keeps
' its two columns across calls. The connection, command and SQL text fields are overwritten on
' each PUnit call.
Imports MySql.Data.MySqlClient
Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    Dim clsF As New WELTEVIK
    Dim myCon As mySqlconnection
    Dim strSql As String
    Dim mySqlCmd As mySqlCommand
    ''' <summary>
    ''' Keeps its columns between PUnit calls; only its rows are replaced each time.
    ''' </summary>
    Dim myData As New DataTable

    ''' <summary>
    ''' Runs its checks in a fixed order on the active row, so later checks see cells already
    ''' changed by earlier ones. Any exception ends the remaining checks and is only shown as a
    ''' message, and the grid is still refreshed afterwards.
    ''' </summary>
    Sub PValStok()
        Try
            ' Commits pending cell edits first so the Value reads below see what the user just
            ' typed.
            gridkeluar.updatedata()
            Dim clsF1 As New WELTEVIKTra
            Dim qty As Decimal = 0
            Dim Jenis As String = CBoJenis.Text
            ' Rows without an item code skip this stock-limit check but still go through the
            ' Material Masuk and return/exchange checks below.
            If GridKeluar.ActiveRow.Cells.Item("kode_item").Value <> "" Then
                If Jenis.ToLower = "retur pembelian" Or Jenis.ToLower = "tukar barang" Then
                    ' When terima exceeds qtysj, both terima and qty are put back to their saved
                    ' terimax and qtyx values rather than clamped.
                    If GridKeluar.ActiveRow.Cells.Item("terima").Value > GridKeluar.ActiveRow.Cells.Item("qtysj").Value Then
                        GridKeluar.ActiveRow.Cells.Item("terima").Value = GridKeluar.ActiveRow.Cells.Item("terimax").Value

                        GridKeluar.ActiveRow.Cells.Item("qty").Value = GridKeluar.ActiveRow.Cells.Item("qtyx").Value
                        MessageBox.Show("Qty Item kode " & GridKeluar.ActiveRow.Cells.Item("kode_item").Value & " Lebih besar daripada kuantitas pada transaksi pembelian, periksa kembali qty pengeluaran anda !")
                    End If
                End If
                ' qty now holds the figure F_stok returns for this reference, warehouse, customer,
                ' item and quantity; later messages reuse it until the next F_stok call replaces
                ' it.
                qty = clsF1.F_stok(GridKeluar.ActiveRow.Cells.Item("noref").Value, GridKeluar.ActiveRow.Cells.Item("nmgudang").Text, GridKeluar.ActiveRow.Cells.Item("nmcustomer").Text, GridKeluar.ActiveRow.Cells.Item("kode_item").Text, GridKeluar.ActiveRow.Cells.Item("qty").Value)
                ' Example: qtystk 120 and an F_stok figure of 100 give qtystk 100; with the qty
                ' cell at 10, stok becomes 100 / 10 = 10.
                If GridKeluar.ActiveRow.Cells.Item("qtystk").Value > qty Then
                    GridKeluar.ActiveRow.Cells.Item("qtystk").Value = qty
                    GridKeluar.ActiveRow.Cells.Item("stok").Value = GridKeluar.ActiveRow.Cells.Item("qtystk").Value / GridKeluar.ActiveRow.Cells.Item("qty").Value
                    Dim Alert = MessageBox.Show("Qty barang melebihi stok !, jumlah stok untuk barang ini adalah " & Format(qty, "#,##,###"))
                End If
            End If
            ' Applies whether or not an item code is present; only increases of qty over the saved
            ' qtyx are checked.
            If GridKeluar.ActiveRow.Cells.Item("t_pengiriman").Value = "Material Masuk" Then
                If GridKeluar.ActiveRow.Cells.Item("qty").Value > GridKeluar.ActiveRow.Cells.Item("qtyx").Value Then
                    qty = clsF1.F_stok(GridKeluar.ActiveRow.Cells.Item("noref").Value, GridKeluar.ActiveRow.Cells.Item("nmgudang").Text, GridKeluar.ActiveRow.Cells.Item("nmcustomer").Text, GridKeluar.ActiveRow.Cells.Item("kode_item").Text, GridKeluar.ActiveRow.Cells.Item("qty").Value)
                    ' Example: qty 15 over qtyx 10 is an increase of 5; if F_stok returns 3,
                    ' qtystk is lowered by 3 and stok is recomputed from the new qtystk.
                    If (GridKeluar.ActiveRow.Cells.Item("qty").Value - GridKeluar.ActiveRow.Cells.Item("qtyx").Value) > qty Then
                        GridKeluar.ActiveRow.Cells.Item("qtystk").Value = GridKeluar.ActiveRow.Cells.Item("qtystk").Value - qty
                        GridKeluar.ActiveRow.Cells.Item("stok").Value = GridKeluar.ActiveRow.Cells.Item("qtystk").Value / GridKeluar.ActiveRow.Cells.Item("qty").Value
                        MessageBox.Show("Qty Item kode " & GridKeluar.ActiveRow.Cells.Item("kode_item").Value & " Lebih besar daripada Material Masuk, tambahan penarikan maksimal adalah " & Format(qty, "#,##,###"))
                    End If
                End If
            End If

            If Jenis.ToLower = "retur pembelian" Or Jenis.ToLower = "tukar barang" Then
                ' Compares only the increase of terima over its saved terimax with the F_stok
                ' figure; when the increase is larger, qtystk is raised by that figure.
                If GridKeluar.ActiveRow.Cells.Item("terima").Value > GridKeluar.ActiveRow.Cells.Item("terimax").Value Then
                    qty = clsF1.F_stok(GridKeluar.ActiveRow.Cells.Item("noref").Value, GridKeluar.ActiveRow.Cells.Item("nmgudang").Text, GridKeluar.ActiveRow.Cells.Item("nmcustomer").Text, GridKeluar.ActiveRow.Cells.Item("kode_item").Text, GridKeluar.ActiveRow.Cells.Item("qty").Value)
                    If (GridKeluar.ActiveRow.Cells.Item("terima").Value - GridKeluar.ActiveRow.Cells.Item("terimax").Value) > qty Then
                        GridKeluar.ActiveRow.Cells.Item("qtystk").Value = GridKeluar.ActiveRow.Cells.Item("qtystk").Value + qty
                        GridKeluar.ActiveRow.Cells.Item("stok").Value = GridKeluar.ActiveRow.Cells.Item("qtystk").Value / GridKeluar.ActiveRow.Cells.Item("qty").Value
                        Dim Alert = MessageBox.Show("Qty Item kode " & GridKeluar.ActiveRow.Cells.Item("kode_item").Value & " Lebih besar daripada penarikan, tambahan di barang boleh maksimal " & Format(qty, "#,##,###"))
                    End If
                End If

                ' VB evaluates each chain of = from left to right: it compares the type test with
                ' qty_v or terima_v, compares that result with True, then ORs the two outcomes.
                If (Jenis.ToLower = "retur pembelian" Or Jenis.ToLower = "tukar barang") = GridKeluar.ActiveRow.Cells.Item("qty_v").Value = True Or (Jenis.ToLower = "retur pembelian" Or Jenis.ToLower = "tukar barang") = GridKeluar.ActiveRow.Cells.Item("terima_v").Value = True Then
                    If GridKeluar.ActiveRow.Cells.Item("qty").Value > GridKeluar.ActiveRow.Cells.Item("qtyx").Value Then
                        ' Lowers qty by qty_v, and stok is then recomputed with the reduced qty as
                        ' the divisor.
                        GridKeluar.ActiveRow.Cells.Item("qty").Value = GridKeluar.ActiveRow.Cells.Item("qty").Value - GridKeluar.ActiveRow.Cells.Item("qty_v").Value
                        GridKeluar.ActiveRow.Cells.Item("stok").Value = GridKeluar.ActiveRow.Cells.Item("qtystk").Value / GridKeluar.ActiveRow.Cells.Item("qty").Value
                        Dim Alert = MessageBox.Show("Qty Item kode " & GridKeluar.ActiveRow.Cells.Item("kode_item").Value & " Lebih besar daripada kuantitas pada transaksi pembelian, penarikan otomatis mengurangi tambahan qty, penarikan bisa maksimal " & Format(qty, "#,##,###"))
                    End If
                    ' Stock is fetched again only when qty now exceeds qtystk; if the shortfall is
                    ' larger than the F_stok figure, qtystk is raised by that figure.
                    If GridKeluar.ActiveRow.Cells.Item("qty").Value > GridKeluar.ActiveRow.Cells.Item("qtystk").Value Then
                        qty = clsF1.F_stok(GridKeluar.ActiveRow.Cells.Item("noref").Value, GridKeluar.ActiveRow.Cells.Item("nmgudang").Text, GridKeluar.ActiveRow.Cells.Item("nmcustomer").Text, GridKeluar.ActiveRow.Cells.Item("kode_item").Text, GridKeluar.ActiveRow.Cells.Item("qty").Value)
                        If (GridKeluar.ActiveRow.Cells.Item("qty").Value - GridKeluar.ActiveRow.Cells.Item("qtystk").Value) > qty Then
                            GridKeluar.ActiveRow.Cells.Item("qtystk").Value = GridKeluar.ActiveRow.Cells.Item("qtystk").Value + qty
                            GridKeluar.ActiveRow.Cells.Item("stok").Value = GridKeluar.ActiveRow.Cells.Item("qtystk").Value / GridKeluar.ActiveRow.Cells.Item("qty").Value
                            Dim Alert = MessageBox.Show("Qty Item kode " & GridKeluar.ActiveRow.Cells.Item("kode_item").Value & " Lebih besar daripada penarikan, tambahan di barang boleh maksimal " & Format(qty, "#,##,###"))
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("error= " + ex.Message)
        End Try
        ' Runs even after an error, so the grid redraws whatever cells were changed before it.
        GridKeluar.Refresh()
    End Sub
    ''' <summary>
    ''' Fills myData with the unit names stored for product code strprod, sorted by name; callers
    ''' read myData afterwards.
    ''' </summary>
    Sub PUnit(ByVal strprod As String)
        myCon = clsf.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
        Try
            myCon.Open()

            ' The database name is concatenated into the SQL, while the product code goes in as
            ' the @kdproduk parameter; an IN list holding one parameter matches just that one
            ' code.
            strsql = "select nmsatuan from " & SvrDB_ & ".tabel_unit where kdproduk in (@kdproduk) order by nmsatuan asc"
            mySqlCmd = New MySqlCommand(strSql, myCon)
            mySqlCmd.Parameters.AddWithValue("@kdproduk", strprod)
            Dim dr0 As MySqlDataReader = mySqlCmd.ExecuteReader
            ' In a single-line If, both Adds after the colon belong to the condition, so the two
            ' columns are created only on the first call.
            If myData.Columns.Count = 0 Then myData.Columns.Add("nmsatuan") : myData.Columns.Add("nmsatuanx")
            ' Clearing rows stops earlier results from mixing with this product's units; with no
            ' matching rows the table stays empty.
            myData.Rows.Clear()
            While dr0.Read()
                Dim rows = myData.NewRow
                ' A null unit name becomes an empty string in nmsatuan but pcs in nmsatuanx, so
                ' nmsatuanx always holds a value.
                rows("nmsatuan") = IIf(IsDBNull(dr0("nmsatuan")), "", dr0("nmsatuan"))
                rows("nmsatuanx") = IIf(IsDBNull(dr0("nmsatuan")), "pcs", dr0("nmsatuan"))
                myData.Rows.Add(rows)
            End While
            dr0.Close()

        Catch ex As Exception
            MessageBox.Show("error= " + ex.Message)
        End Try
        ' Placed after the Try so the connection is closed even when opening or reading failed;
        ' the reader is closed only when reading finished without an exception.
        myCon.Close()
    End Sub
End Class
