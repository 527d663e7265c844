' Saves the goods-out transaction shown in GridSJ as one batched, parameterized MySQL command
' against temporary tables in the DMy.fdbkredit schema, after checking every named row against
' stock. Insert first commits pending grid edits and refuses a grid with no named rows. It then
' compares each row's requested count with the result of bx.F_stok and stops at the first
' shortfall. Status 1 rows become INSERTs into pby_temp, status 2 rows become UPDATEs, and both
' kinds add a pby_temp3 row. After the batch it calls bx.StokUpd per row and rewrites the grid
' cells as the baseline for the next save.
Imports Infragistics.Win.UltraWinGrid
Imports MySql.Data.MySqlClient

Partial Public Class FrmSJSet
    Inherits Form

    ' The all-rows save: the order's SQL text, the quantities of the line, the store, and the
    ' region and credit schema of the temporary tables.
    Dim noSO As String
    ''' <summary>
    ''' After a save this holds the same command object as the local cmdSJ, including every row's
    ''' parameters.
    ''' </summary>
    Dim CMDqr As MySqlCommand
    ''' <summary>
    ''' StdQty, StdSat and Gline are copied from form controls for each written row; Insert itself
    ''' never reads them back.
    ''' </summary>
    Dim StdQty, StdSat As Decimal
    Dim Gline As Integer
    ''' <summary>
    ''' Read once, when the form instance is constructed.
    ''' </summary>
    Dim fKodeToko As String = KodeCabang
    ''' <summary>
    ''' The fields are Shared, so every FrmSJSet instance sees the same region code and schema name;
    ''' fdbkredit prefixes every table name in the SQL built below.
    ''' </summary>
    Private Class DMy
        Public Shared fkodereg As String = ""
        Public Shared fdbkredit As String = SvrDB_
    End Class

    ''' <summary>
    ''' All validation runs before the connection opens, so a rejected row leaves the database
    ''' untouched; each early Exit Sub restores the cursor itself.
    ''' </summary>
    Private Sub Insert()
        Cursor = Cursors.WaitCursor
        Dim bTolak As Boolean = False
        ' Pushes the grid's pending cell edit into the bound data, so the checks and values read
        ' below include what the user was still typing.
        GridSJ.UpdateData()

        Dim typeS As String
        Dim bx As New WELTEVIKTra
        Dim sisaStok As Decimal

        ' Two rejections share bTolak: an empty table, or rows whose Nama Barang cells are all
        ' blank. Either one skips straight to restoring the cursor at the end.
        If DTSJ.Rows.Count <= 0 Then
            MessageBox.Show("Silahkan input data transaksi barang keluar")
            bTolak = True
        Else
            Dim IsNotHitung As Boolean = True
            For c As Integer = 0 To GridSJ.Rows.Count - 1
                If GridSJ.Rows(c).Cells("Nama Barang").Value <> "" Then
                    IsNotHitung = False
                    Exit For
                End If
            Next
            If IsNotHitung Then
                Dim dlgu As DialogResult = MessageBox.Show("Silahkan input data transaksi barang keluar")
                bTolak = True
            End If
        End If

        If bTolak = False Then
            noSO = ""

            ' Rows with a blank Nama Barang are skipped; an unknown product code aborts the whole
            ' save.
            For Each i As UltraGridRow In GridSJ.Rows
                If i.Cells("Nama Barang").Value <> "" Then
                    If FTampilProduk(CStr(i.Cells("Kode Barang").Value), "NamaBar").Trim = "" Then
                        Dim bl As DialogResult = MessageBox.Show("Kode barang " & i.Cells("Kode Barang").Text & " tidak terdaftar")
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                    ' Status 2 rows are written as UPDATEs below, and NoGdg_l holds the warehouse
                    ' copied at the end of the previous save. Only type 0 rows of this status are
                    ' stock-checked.
                    If i.Cells("Status").Value = 2 Then
                        If i.Cells("type").Value = 0 Then
                            ' If the warehouse, product or unit differs from its _l copy, or the
                            ' count differs from Quantity, the full new count is checked against
                            ' the stock result.
                            If i.Cells("NoGdg").Text <> i.Cells("NoGdg_l").Text Or i.Cells("Kode Barang").Text <> i.Cells("Kode Barang_l").Text Or i.Cells("KdSat").Text <> i.Cells("KdSat_l").Text Or i.Cells("Hitung Jml").Value <> i.Cells("Quantity").Value Then
                                sisaStok = bx.F_stok(i.Cells("NoGdg").Text, i.Cells("Kode Barang").Text, i.Cells("KdSat").Text, i.Cells("type").Text, CDec(i.Cells("Hitung Jml").Value))
                                If i.Cells("Hitung Jml").Value > sisaStok Then
                                    ' The message depends on what changed: warehouse or count
                                    ' first, then unit, then product. For example, the same
                                    ' warehouse and count with a new unit reports the unit
                                    ' shortfall.
                                    If i.Cells("NoGdg").Text <> i.Cells("NoGdg_l").Text Or i.Cells("Hitung Jml").Value <> i.Cells("Quantity").Value Then
                                        Dim ec As DialogResult = MessageBox.Show("Stok di gudang " & i.Cells("NoGdg").Text.Trim & " tidak mencukupi, sisa stok : " & Format(sisaStok, "#,##0.00"))
                                        Cursor = Cursors.Default
                                        Exit Sub
                                    End If
                                    If i.Cells("KdSat").Text <> i.Cells("KdSat_l").Text Then
                                        Dim eq As DialogResult = MessageBox.Show("Stok satuan " & i.Cells("Satuan").Text.Trim & " tidak mencukupi, sisa stok : " & Format(sisaStok, "#,##0.00"))
                                        Cursor = Cursors.Default
                                        Exit Sub
                                    End If
                                    If i.Cells("Kode Barang").Text <> i.Cells("Kode Barang_l").Text Then
                                        Dim fd As DialogResult = MessageBox.Show("Stok barang " & i.Cells("Nama Barang").Text.Trim & " tidak mencukupi, sisa stok : " & Format(sisaStok, "#,##0.00"))
                                        Cursor = Cursors.Default
                                        Exit Sub
                                    End If
                                End If
                            End If
                            ' Only an increase over the saved Quantity needs cover. Quantity 10,
                            ' Hitung Jml 15 and sisaStok 3 give 5 > 3, so the save is rejected and
                            ' 13 is shown as available.
                            If i.Cells("Hitung Jml").Value > i.Cells("Quantity").Value Then
                                sisaStok = bx.F_stok(i.Cells("NoGdg").Text, i.Cells("Kode Barang").Text, i.Cells("KdSat").Text, i.Cells("type").Text, CDec(i.Cells("Hitung Jml").Value))
                                If i.Cells("Hitung Jml").Value - i.Cells("Quantity").Value > sisaStok Then
                                    Dim gq As DialogResult = MessageBox.Show("Jumlah barang " & i.Cells("Nama Barang").Text.Trim & " melebihi stok tersedia : " & Format(i.Cells("Quantity").Value + sisaStok, "#,##0.00"))
                                    Cursor = Cursors.Default
                                    Exit Sub
                                End If
                            End If
                        End If
                    Else
                        ' Rows of any other status are checked with their whole count, whatever
                        ' their type.
                        sisaStok = bx.F_stok(i.Cells("NoGdg").Text, i.Cells("Kode Barang").Text, i.Cells("KdSat").Text, i.Cells("type").Text, CDec(i.Cells("Hitung Jml").Value))
                        If i.Cells("Hitung Jml").Value > sisaStok Then
                            Dim hr As DialogResult = MessageBox.Show("Jumlah barang " & i.Cells("Nama Barang").Text.Trim & " melebihi stok tersedia : " & Format(sisaStok, "#,##0.00"))
                            Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                End If
            Next

            ' The connection is built only after every row has passed validation.
            MyCn = ClsFrmDCbM.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)

            Try
                MyCn.Open()
                noSO = ""
                Dim tmpSO As String = ""
                Dim strInsertO As String = ""
                Dim typeSO As String = ""
                ' One command collects the parameters for all rows, so all statements in the batch
                ' share one parameter list.
                Dim cmdSJ As New MySqlCommand()
                Dim nRow As Integer = 0
                For Each s As UltraGridRow In GridSJ.Rows
                    Dim noR As String = CStr(s.Cells("NoGdg").Value)
                    Dim kdbar As String = s.Cells("Kode Barang").Text
                    typeS = s.Cells("Type").Text
                    Dim jmlstokO As Decimal = s.Cells("Hitung Jml").Value
                    Dim jmldusO As Decimal = s.Cells("HitungDus").Value
                    Dim kdsat As String = s.Cells("KdSat").Text
                    Dim nsat As String = s.Cells("Satuan").Text
                    Dim ketstatus As Short = s.Cells("Status").Value
                    Dim isistaO As Short = s.Cells("Isi").Value
                    Dim NoGdg_l As Short = s.Cells("NoGdg_l").Value
                    Dim jmStkO As Decimal = s.Cells("H.Satuan").Value
                    Dim jmlTO As Decimal = s.Cells("H.Total").Value
                    ' Rows lacking a warehouse, a positive count or box count, a unit code or a
                    ' unit name add no SQL and no parameters.
                    If noR.Trim <> "" And jmlstokO > 0 And jmldusO > 0 And kdsat.Trim <> "" And nsat.Trim <> "" Then
                        StdQty = TBoxQtySJ.Value
                        StdSat = TBoxStdQSJ.Value
                        Gline = IntGridline
                        noSO = ""
                        ' The suffix keeps parameter names unique across rows: the third written
                        ' row gets "_2", giving @KodeReg_2 and so on. nRow counts only rows that
                        ' pass the filter.
                        Dim px As String = "_" & nRow
                        nRow += 1
                        cmdSJ.Parameters.AddWithValue("@KodeReg" & px, DMy.fkodereg)
                        cmdSJ.Parameters.AddWithValue("@KodeToko" & px, fKodeToko)
                        cmdSJ.Parameters.AddWithValue("@NoTrans" & px, Inttrno)
                        cmdSJ.Parameters.AddWithValue("@Type" & px, typeS)
                        cmdSJ.Parameters.AddWithValue("@NoGdg" & px, noR)
                        cmdSJ.Parameters.AddWithValue("@KodeBar" & px, kdbar)
                        cmdSJ.Parameters.AddWithValue("@Quantity" & px, jmlstokO)
                        cmdSJ.Parameters.AddWithValue("@KdSat" & px, kdsat)
                        cmdSJ.Parameters.AddWithValue("@QtyDus" & px, jmldusO)
                        cmdSJ.Parameters.AddWithValue("@Satuan" & px, nsat)
                        cmdSJ.Parameters.AddWithValue("@Harga" & px, jmStkO)
                        cmdSJ.Parameters.AddWithValue("@Total" & px, jmlTO)
                        cmdSJ.Parameters.AddWithValue("@NoGdg_l" & px, NoGdg_l)
                        cmdSJ.Parameters.AddWithValue("@DP" & px, s.Cells("DP").Value)
                        cmdSJ.Parameters.AddWithValue("@NamaBar" & px, s.Cells("Nama Barang").Text)
                        ' CodeCo and NamaCo come from form text boxes, so every row gets the same
                        ' values; only the pby_temp3 statements use them.
                        cmdSJ.Parameters.AddWithValue("@CodeCo" & px, TBoxCO.Text)
                        cmdSJ.Parameters.AddWithValue("@NamaCo" & px, TBoxProduk.Text)
                        ' A status other than 1 or 2 adds parameters but no statement.
                        If ketstatus = 1 Then
                            ' The first INSERT has no leading separator, and later ones are joined
                            ' with ";".
                            If tmpSO = "" Then
                                tmpSO = "INSERT INTO " & DMy.fdbkredit & ".pby_temp(" & _
                                "KodeReg, KodeToko, NoTrans, Type, NoGdg, KodeBar, Quantity, KdSat, QtyDus, Satuan, Harga, Total, NoGdg_l, DP, NamaBar) VALUES (" & _
                                "@KodeReg" & px & ",@KodeToko" & px & ",@NoTrans" & px & ",@Type" & px & ",@NoGdg" & px & ",@KodeBar" & px & "," & _
                                "@Quantity" & px & ",@KdSat" & px & "," & _
                                "@QtyDus" & px & ",@Satuan" & px & "," & _
                                "@Harga" & px & ",@Total" & px & ",@NoGdg_l" & px & "," & _
                                "@DP" & px & ",@NamaBar" & px & ")"
                            Else
                                tmpSO = tmpSO & ";INSERT INTO " & DMy.fdbkredit & ".pby_temp(" & _
                                "KodeReg, KodeToko, NoTrans, Type, NoGdg, KodeBar, Quantity, KdSat, QtyDus, Satuan, Harga, Total, NoGdg_l, DP, NamaBar) VALUES (" & _
                                "@KodeReg" & px & ",@KodeToko" & px & ",@NoTrans" & px & ",@Type" & px & ",@NoGdg" & px & ",@KodeBar" & px & "," & _
                                "@Quantity" & px & ",@KdSat" & px & "," & _
                                "@QtyDus" & px & ",@Satuan" & px & "," & _
                                "@Harga" & px & ",@Total" & px & ",@NoGdg_l" & px & "," & _
                                "@DP" & px & ",@NamaBar" & px & ")"
                            End If
                            ' Each of these statements ends with its own ";", so typeSO can be
                            ' appended as it grows.
                            typeSO = typeSO & "INSERT INTO " & DMy.fdbkredit & ".pby_temp3(" & _
                            "KodeReg, QtyDus, KodeToko, CodeCo, NamaCo, CodeProd) VALUES (" & _
                            "@KodeReg" & px & ",@QtyDus" & px & ",@KodeToko" & px & "," & _
                            "@CodeCo" & px & ",@NamaCo" & px & ",@NoGdg" & px & ");"

                        ElseIf ketstatus = 2 Then

                            ' noSO is reused here as scratch text for one row's UPDATE and is
                            ' rebuilt for each status 2 row.
                            noSO = "UPDATE " & DMy.fdbkredit & ".pby_temp SET KodeReg=@KodeReg" & px & _
                            ", Type=@Type" & px & ", NoGdg=@NoGdg" & px & ", KodeBar=@KodeBar" & px & _
                            ", Quantity=@Quantity" & px & ", KdSat=@KdSat" & px & _
                            ", QtyDus=@QtyDus" & px & ", Satuan=@Satuan" & px & _
                            ", Harga=@Harga" & px & ", Total=@Total" & px & _
                            ", DP=@DP" & px & ", NamaBar=@NamaBar" & px
                            ' The WHERE clause matches on NoGdg_l, the warehouse from the last
                            ' save, so a row whose warehouse changed is still found while NoGdg is
                            ' set to the new value.
                            noSO = noSO & " WHERE KodeToko=@KodeToko" & px & " AND NoTrans=@NoTrans" & px & " AND NoGdg_l=@NoGdg_l" & px & ";"
                            If strInsertO = "" Then
                                strInsertO = noSO
                            Else
                                strInsertO = strInsertO & " " & noSO
                            End If
                            ' An updated row's pby_temp3 entry gets the box difference: HitungDus
                            ' 12 and saved QtyDus 8 give 4, and a decrease gives a negative value.
                            cmdSJ.Parameters.AddWithValue("@QtyDusSel" & px, jmldusO - s.Cells("QtyDus").Value)
                            typeSO = typeSO & "INSERT INTO " & DMy.fdbkredit & ".pby_temp3(" & _
                            "KodeReg, QtyDus, KodeToko, CodeCo, NamaCo, CodeProd) VALUES (" & _
                            "@KodeReg" & px & ",@QtyDusSel" & px & ",@KodeToko" & px & "," & _
                            "@CodeCo" & px & ",@NamaCo" & px & ",@NoGdg" & px & ");"
                        End If
                    End If
                Next

                If tmpSO <> "" Then
                    ' START TRANSACTION is prepended only when there are inserts; the trailing ";"
                    ' closes the last INSERT.
                    tmpSO = "START TRANSACTION;" & tmpSO & ";"
                End If

                If tmpSO <> "" Or strInsertO <> "" Then
                    ' The final order is the updates, then START TRANSACTION with the inserts,
                    ' then the pby_temp3 rows, then COMMIT. typeSO only grows together with one of
                    ' the other two strings, so it never runs alone.
                    tmpSO = strInsertO & " " & tmpSO & " " & typeSO & " COMMIT;"
                    ' The whole multi-statement batch runs in one ExecuteNonQuery call on the
                    ' opened connection.
                    CMDqr = cmdSJ
                    CMDqr.Connection = MyCn
                    CMDqr.CommandText = tmpSO
                    Dim imstr As Integer = CMDqr.ExecuteNonQuery
                End If

                'update stock
                For Each hcg As UltraGridRow In GridSJ.Rows
                    ' This loop runs inside the same Try after the batch, so a failed batch skips
                    ' it. Status 1 rows get one StokUpd call with a negated count, and status 2
                    ' rows get two calls, positive then negated.
                    If hcg.Cells("Nama Barang").Text.Trim <> "" And hcg.Cells("Kode barang").Value > 0 Then
                        If hcg.Cells("Status").Value = 1 Then
                            bx.StokUpd(fKodeToko, hcg.Cells("NoGdg").Text, hcg.Cells("kode bar").Text, hcg.Cells("KdSat").Text, _
                                         hcg.Cells("type").Text, CDec(hcg.Cells("HitungJml").Value), CDec(-hcg.Cells("HitungJml").Value))
                        ElseIf hcg.Cells("Status").Value = 2 Then
                            bx.StokUpd(fKodeToko, hcg.Cells("NoGdg").Text, hcg.Cells("kode bar").Text, hcg.Cells("KdSat").Text, _
                                         hcg.Cells("type").Text, CDec(hcg.Cells("HitungJml").Value), CDec(hcg.Cells("HitungJml").Value))
                            bx.StokUpd(fKodeToko, hcg.Cells("NoGdg").Text, hcg.Cells("kode bar").Text, hcg.Cells("KdSat").Text, _
                                         hcg.Cells("type").Text, CDec(hcg.Cells("HitungJml").Value), CDec(-hcg.Cells("HitungJml").Value))
                        End If
                    End If
                Next

                ' Reached only if the batch and every stock call completed without throwing.
                Dim jwb As DialogResult = MessageBox.Show(TBoxCons.Text.Trim & " data tersimpan dalam no transaksi : " & Inttrno & " ")
            Catch ex As Exception
                ' The error is only shown; execution continues to close the connection and reset
                ' the grid as on success.
                Dim result As DialogResult = MessageBox.Show("Terjadi kesalahan, transaksi dibatalkan: " & ex.Message.ToString())
            End Try

            ' Closed outside the Try, so it runs after both the success and the error path.
            MyCn.Close()

            ' boobaru is cleared and TBoxNo shows Inttrno whether or not the save succeeded.
            boobaru = False
            TBoxNo.Text = Inttrno

            ' Copies the saved values into the baseline cells that the next save compares against:
            ' NoGdg_l and Keterangan get the warehouse, QtyDus gets HitungDus, Kode barang becomes
            ' -1 and type becomes 0.
            For Each r As UltraGridRow In GridSJ.Rows
                r.Cells("Kode barang").Value = -1
                r.Cells("type").Value = 0
                r.Cells("Diskon1").Value = r.Cells("DSH1").Text
                r.Cells("Diskon 2").Value = r.Cells("DSH2").Text
                r.Cells("H.Total").Value = r.Cells("H.Total").Value
                r.Cells("H.Satuan").Value = r.Cells("H.Satuan").Value
                r.Cells("Diskon 3").Value = r.Cells("DSH3").Text
                r.Cells("Keterangan").Value = r.Cells("NoGdg").Text
                r.Cells("NoGdg_l").Value = r.Cells("NoGdg").Text
                r.Cells("QtyDus").Value = r.Cells("HitungDus").Value

                Try
                    ' Shifts Hitung Jml by HitungJml minus Quantity, then recomputes HitungDus
                    ' from Isi. Hitung Jml 10, HitungJml 12, Quantity 10 and Isi 6 give 12 and 72.
                    ' Exceptions from a row are swallowed so the loop continues.
                    r.Cells("Hitung Jml").Value += r.Cells("HitungJml").Value - r.Cells("Quantity").Value
                    r.Cells("HitungDus").Value = r.Cells("Hitung Jml").Value * r.Cells("Isi").Value
                Catch ex As Exception
                End Try
            Next
            ' Commits the rewritten cells into the bound data before saving is enabled again.
            GridSJ.UpdateData()
            TBarMgr.Tools("SaveData").SharedProps.Enabled = True
            Cursor = Cursors.Default
        Else
            Cursor = Cursors.Default
        End If 'akhir bTolak
    End Sub 'end insert

End Class
