' Saves one edited row of the GridSM material grid into the tbsmbahan table in MySQL, then updates
' stock and the form's state. PSavedBaris checks the active period and the header fields. It then
' checks stock through WELTEVIKTra against the row's current values and its original "O" columns.
' It builds one SQL batch: an insert or a header update, an expiry-date update, and a row or
' quantity update. The batch runs on a single connection. Only after that batch succeeds does it
' post the stock changes, copy the current values into the "O" columns, and lock the header
' controls, so later saves of the same form update this document instead of inserting a new one.
Imports MySql.Data.MySqlClient


Partial Public Class FrmSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' pTrasPenj is the table every statement and stock update in this form targets. ctglnol is the
    ''' empty marker that the expiry-date cells are compared against to tell whether a date exists.
    ''' </summary>
    Dim pPeriod As String = Periode_, pTrasPenj As String = "tbsmbahan", sQty As String = "#,##0.00", ctglnol As String = ""
    ''' <summary>
    ''' cekBaru stays True until the first successful save; it decides between generating a new
    ''' number with an insert and reusing TBoxNo with an update. The m* fields keep the header
    ''' values as last saved, so later saves can detect a changed date or charge.
    ''' </summary>
    Dim cekBaru As Boolean = True, mNoPenjualan As String = "", mTglTransaksi As Date, mNmProduk, mNoBukti, mCharge As String
    ''' <summary>
    ''' dtLok maps location names (Nama) to codes (Kode); it must be filled before saving, or the
    ''' location code stays empty.
    ''' </summary>
    Dim mBahanQty, mBahanHarga As Decimal, dtLok As New DataTable, kon As New WELTEVIK, cntop As MySqlConnection, cm As MySqlCommand

    ''' <summary>
    ''' Validates and saves grid row intbaris. Each rejection shows a message or an error-provider
    ''' mark and returns without touching the database, and the Finally block restores the cursor on
    ''' every exit path.
    ''' </summary>
    Sub PSavedBaris(ByVal intbaris As Integer)
        Me.Cursor = Cursors.WaitCursor
        Try
        Dim CekData As Boolean = False
        Dim CekData1 As Boolean = False
        ' Commits any pending cell edit, so the cell values read below include what the user just
        ' typed.
        Me.GridSM.UpdateData()
        Dim JenisNo As String, pStok As Decimal
        Dim dret As New WELTEVIKTra
        ' Rejects any date whose period differs from the active period before any other check, so
        ' nothing outside the open period can be written.
        If dret.F_Period(DtpTgl.Value) <> pPeriod Then
            MessageBox.Show("Transakasi tgl. " & DtpTgl.Value.ToString & " diluar periode aktif tidak bisa disimpan")
            Exit Sub
        End If
        If CBoJenis.Text.Trim = "" Then
            Me.ErrProv.SetError(Me.CBoJenis, "Data untuk ""Jenis"" harus diisi ...!")
            CekData = True
        End If

        If CboLokasi.Text.Trim = "" Then
            Me.ErrProv.SetError(Me.CboLokasi, "Data untuk Lokasi harus diisi ...!")
            CekData = True
        End If
        ' For an already saved document, texts are compared, not numbers; the date is flagged only
        ' when it moves earlier than the saved transaction date.
        If cekBaru = False And TBoxNo.Text.Trim > mNoPenjualan.Trim And DtpTgl.Value < mTglTransaksi Then
            Me.ErrProv.SetError(Me.DtpTgl, "Transaksi ini sudah lebih dari tgl.  " & DtpTgl.Value & ". Tidak bisa dirubah...!")
            CekData = True
        End If
        ' A row without a product code is not saved, and no message is shown beyond any
        ' error-provider marks set above.
        If Me.GridSM.Rows(intbaris).Cells("Kode").Value = "" Then
            CekData = True
        End If

        If Not CekData Then
            Dim spknum As Integer = 0
            Try
                spknum = Integer.Parse(TBoxSPK.Text)
            Catch ex As Exception
                spknum = 0
            End Try
            Dim pNm As String = ""
            Dim tglTra As String = DtpTgl.Value.ToString("dd-MMM-yyyy")
            ' Quotes in the location name are doubled for the DataTable filter. Only the first
            ' matching code is used, and the code stays empty if no name matches.
            Dim blsr() As DataRow = dtLok.Select("Nama = '" & CboLokasi.Text.Trim.Replace("'", "''") & "'", "")
            For Each row As DataRow In blsr
                pNm = row("Kode")
                Exit For
            Next
            JenisNo = CBoJenis.Text


            pStok = dret.F_stok(GridSM.Rows(intbaris).Cells("Kode").Text, pNm, GridSM.Rows(intbaris).Cells("NoBatch").Text, GridSM.Rows(intbaris).Cells("satuan").Text, GridSM.Rows(intbaris).Cells("Qty").Value)
            ' The product shown in the row must resolve to a registered code through
            ' FTampilProduk, otherwise the save stops.
            If FTampilProduk(GridSM.Rows(intbaris).Cells("Produk").Text, "kode").Trim = "" Then
                MessageBox.Show("Tidak ada kode Produk untuk " & GridSM.Rows(intbaris).Cells("Produk").Text & " sudah terdaftar...!")
                Exit Sub
            End If
            If GridSM.Rows(intbaris).Cells("Kode").Value <> "" Then
                If GridSM.Rows(intbaris).Cells("Bahan").Value <> "" Then
                    ' Stock is rechecked only when unit, batch, warehouse or quantity differ from
                    ' the values last saved in the matching "O" columns.
                    If GridSM.Rows(intbaris).Cells("Satuan").Text <> GridSM.Rows(intbaris).Cells("SatuanO").Text Or GridSM.Rows(intbaris).Cells("NoBatch").Text <> GridSM.Rows(intbaris).Cells("NoBatchO").Text Or GridSM.Rows(intbaris).Cells("Gudang").Text <> GridSM.Rows(intbaris).Cells("GudangO").Text Or GridSM.Rows(intbaris).Cells("Qty").Value <> GridSM.Rows(intbaris).Cells("QtyO").Value Then
                        pStok = dret.F_stok(GridSM.Rows(intbaris).Cells("Kode").Text, pNm, GridSM.Rows(intbaris).Cells("NoBatch").Text, GridSM.Rows(intbaris).Cells("satuan").Text, GridSM.Rows(intbaris).Cells("Qty").Value)
                        If GridSM.Rows(intbaris).Cells("Qty").Value > pStok Then
                            ' When stock is short, the message names the first changed field in
                            ' this order: unit or quantity, then batch, then warehouse.
                            If GridSM.Rows(intbaris).Cells("Satuan").Text <> GridSM.Rows(intbaris).Cells("SatuanO").Text Or GridSM.Rows(intbaris).Cells("Qty").Value <> GridSM.Rows(intbaris).Cells("QtyO").Value Then
                                MessageBox.Show("Stok bahan " & GridSM.Rows(intbaris).Cells("Produk").Text.Trim & " sejumlah " & Format(pStok, sQty) & " tidak cukup untuk penjualan")
                                Exit Sub
                            End If
                            If GridSM.Rows(intbaris).Cells("NoBatch").Text <> GridSM.Rows(intbaris).Cells("NoBatchO").Text Then
                                MessageBox.Show("No Batch bahan " & GridSM.Rows(intbaris).Cells("Produk").Text.Trim & " sejumlah " & Format(pStok, sQty) & " tidak cukup untuk penjualan")
                                Exit Sub
                            End If
                            If GridSM.Rows(intbaris).Cells("Gudang").Text <> GridSM.Rows(intbaris).Cells("GudangO").Text Then
                                MessageBox.Show("Gudang penyimpanan bahan " & GridSM.Rows(intbaris).Cells("Produk").Text.Trim & " sejumlah " & Format(pStok, sQty) & " tidak cukup untuk penjualan")
                                Exit Sub
                            End If
                        End If
                    End If
                    ' A quantity increase only needs the added amount in stock. Example: QtyO 5,
                    ' Qty 8, stock 2 gives 3 > 2, so it is rejected and the message reports 5 + 2
                    ' = 7 available.
                    If GridSM.Rows(intbaris).Cells("Qty").Value > GridSM.Rows(intbaris).Cells("QtyO").Value Then
                        pStok = dret.F_stok(GridSM.Rows(intbaris).Cells("Kode").Text, pNm, GridSM.Rows(intbaris).Cells("NoBatch").Text, GridSM.Rows(intbaris).Cells("satuan").Text, GridSM.Rows(intbaris).Cells("Qty").Value)
                        If (GridSM.Rows(intbaris).Cells("Qty").Value) - GridSM.Rows(intbaris).Cells("QtyO").Value > pStok Then
                            MessageBox.Show("Penjualan " & GridSM.Rows(intbaris).Cells("Produk").Text.Trim & " lebih dari stok yang tersedia yaitu " & Format(GridSM.Rows(intbaris).Cells("QtyO").Value + pStok, sQty))
                            Exit Sub
                        End If

                    End If

                End If

                Dim komd1 As String = ""
                Dim komd2 As String = ""
                Dim NoBayar As Integer
                Dim NoBukti As String = GridSM.Rows(intbaris).Cells("Produk").Text
                Dim RecID As String = GridSM.Rows(intbaris).Cells("ProdukId").Text
                Dim Satuan As String = GridSM.Rows(intbaris).Cells("Satuan").Text
                Dim Harga As Decimal = GridSM.Rows(intbaris).Cells("Harga").Value
                Dim Qty As Decimal = GridSM.Rows(intbaris).Cells("Qty").Value
                Dim Gudang As String = GridSM.Rows(intbaris).Cells("Gudang").Text
                Dim NoBatch As String = GridSM.Rows(intbaris).Cells("NoBatch").Text
                Dim tglED As String = GridSM.Rows(intbaris).Cells("TglED").Text
                Dim bhnId As String = GridSM.Rows(intbaris).Cells("BahanId").Text
                Dim bhnQty As String = GridSM.Rows(intbaris).Cells("BahanQty").Text
                Dim bhnSat As String = GridSM.Rows(intbaris).Cells("BahanSat").Text
                Dim bhnHrg As Decimal = GridSM.Rows(intbaris).Cells("BahanHrg").Value
                ' A row needs a nonzero quantity, a positive price, a batch and a warehouse;
                ' otherwise nothing is written and no message is shown.
                If Qty <> 0 And Harga > 0 And NoBatch.Trim <> "" And Gudang.Trim <> "" Then

                    If cekBaru Then
                        ' The first save of a document draws a new number for this table and date;
                        ' a result of 0 means generation failed and stops the save.
                        NoBayar = dret.F_Generate(pTrasPenj, tglTra)
                        If NoBayar = 0 Then
                            MessageBox.Show("Gagal membuat nomor urut tabel transaksi jual...!")
                            Exit Sub
                        End If
                    Else
                        ' Later saves reuse the document number already shown in TBoxNo, which a
                        ' previous successful save wrote there.
                        NoBayar = Integer.Parse(TBoxNo.Text)
                    End If
                    ' All values go in as named parameters. Only the table name and fixed
                    ' fragments are concatenated into the SQL text.
                    Dim prm As New Dictionary(Of String, Object)
                    prm("@NoFak") = NoBayar
                    prm("@Lokasi") = pNm
                    prm("@Tgl") = tglTra
                    prm("@Jenis") = JenisNo
                    prm("@NoBukti") = NoBukti
                    prm("@ProdukId") = RecID
                    prm("@BahanId") = bhnId
                    prm("@Satuan") = Satuan
                    prm("@Gudang") = Gudang
                    prm("@Qty") = Qty
                    prm("@Charge") = TBoxKet.Text
                    prm("@Periode") = pPeriod
                    prm("@TglED") = tglED
                    prm("@NoBatch") = NoBatch
                    prm("@BahanQty") = bhnQty
                    prm("@BahanSat") = bhnSat
                    komd1 = ""
                    If cekBaru Then
                        ' A new document gets a full header-and-row insert using MySQL's INSERT
                        ' ... SET form, with Status left empty.
                        komd1 = "insert into " & pTrasPenj & " set NoFak=@NoFak" &
                            ", Lokasi=@Lokasi,Tgl=@Tgl" &
                            ", Jenis=@Jenis, Status='',"
                        komd1 += "NoBukti=@NoBukti"
                        komd1 += ", ProdukId=@ProdukId"
                        komd1 += ", BahanId=@BahanId"
                        komd1 += ", Satuan=@Satuan"
                        komd1 += ", Gudang=@Gudang"
                        komd1 += ", Qty=@Qty"
                        komd1 += ", Charge=@Charge, NoBatch=@NoBatch, TglED=@TglED, Periode=@Periode"
                    Else
                        ' For an existing document, only a changed date or charge is added to the
                        ' header update. The dates are compared as day-month-year text, so a
                        ' change of time alone is ignored.
                        If Me.DtpTgl.Value.ToString("dd-MMM-yyyy") <> mTglTransaksi.ToString("dd-MMM-yyyy") Then
                            If komd1.Trim = "" Then
                                komd1 += "Tgl=@Tgl"
                                komd1 += ","
                            Else
                                komd1 += "Tgl=@Tgl,"
                            End If

                        End If
                        If Me.TBoxKet.Text <> mCharge Then
                            If komd1.Trim = "" Then
                                komd1 = "Charge=@Charge,"
                            Else
                                komd1 += "Charge=@Charge,"
                            End If
                        End If
                        If komd1.Trim <> "" Then
                            ' Each fragment ends with a comma, which is trimmed off here. Example:
                            ' "Tgl=@Tgl,Charge=@Charge," becomes "Tgl=@Tgl,Charge=@Charge".
                            komd1 = "update " & pTrasPenj & " Set " & Microsoft.VisualBasic.Left(komd1, komd1.Trim.Length - 1) & " Where NoFak=@NoFak"
                        End If
                    End If
                    Dim komd As String = komd1
                    komd2 = ""
                    ' Expiry date handling: if the row had a saved date, the row is found by its
                    ' original NoBukti. Otherwise it is found by the grid's NoBukti, either when
                    ' no date is entered or when the entered date differs from the empty original.
                    If GridSM.Rows(intbaris).Cells("TglEDO").Value <> ctglnol Then
                        prm("@TglEDO") = "" & GridSM.Rows(intbaris).Cells("TglEDO").Value
                        prm("@NoBuktiO") = "" & GridSM.Rows(intbaris).Cells("NoBuktiO").Value
                        komd2 = "update " & pTrasPenj & " Set "

                        komd2 += "TglED=@TglED"
                        komd2 += " where NoFak=@NoFak AND NoBukti=@NoBuktiO"
                    Else
                        If GridSM.Rows(intbaris).Cells("TglED").Value = ctglnol Then
                            prm("@NoBuktiGrid") = "" & GridSM.Rows(intbaris).Cells("NoBukti").Value
                            komd2 = "update " & pTrasPenj & " Set "

                            komd2 += "TglED=@TglED"
                            komd2 += " where NoFak=@NoFak AND NoBukti=@NoBuktiGrid"
                        Else
                            If (tglED <> GridSM.Rows(intbaris).Cells("TglEDO").Value) Then
                                prm("@NoBuktiGrid") = "" & GridSM.Rows(intbaris).Cells("NoBukti").Value
                                komd2 = "update " & pTrasPenj & " Set "

                                komd2 += "TglED=@TglED"
                                komd2 += " where NoFak=@NoFak AND NoBukti=@NoBuktiGrid"

                            End If
                        End If

                    End If
                    ' The statements are joined with ";" so the header and expiry updates go in
                    ' one command text. Either part may be empty.
                    If komd.Trim <> "" Then
                        If komd2.Trim <> "" Then
                            komd = komd & ";" & komd2
                        End If
                    Else
                        komd = komd2
                    End If
                    komd2 = ""
                    ' bhnQty is text and is converted for these numeric tests. Zero rewrites the
                    ' whole row found by the original NoBukti and period; a positive value changes
                    ' only the quantity on the matching "-" line; a negative value adds no
                    ' statement here.
                    If bhnQty = 0 Then
                        prm("@NoBuktiO") = "" & GridSM.Rows(intbaris).Cells("NoBuktiO").Value
                        prm("@BnykNetto") = GridSM.Rows(intbaris).Cells("BnykNetto").Text
                        prm("@HargaBeli") = GridSM.Rows(intbaris).Cells("HargaBeli").Text
                        komd2 = "update " & pTrasPenj & " Set "

                        komd2 += "Produk=@NoBukti"
                        komd2 += ", Satuan=@Satuan"
                        komd2 += ", Gudang=@Gudang"
                        komd2 += ", Qty=@Qty"
                        komd2 += ", NoBatch=@NoBatch"
                        komd2 += ", Bahan=@BahanId"
                        komd2 += ", BahanQty=@BahanQty"
                        komd2 += ", BahanSat=@BahanSat"
                        komd2 += ", BnykNetto=@BnykNetto"
                        komd2 += ", HargaBeli=@HargaBeli"
                        komd2 += " where NoFak=@NoFak and Periode=@Periode and NoBukti=@NoBuktiO"
                    ElseIf bhnQty > 0 Then
                        ' Qty is set to the change since the last save, not the new total.
                        ' Example: QtyO 5 and Qty 8 write 3.
                        Dim QtyB As Decimal = Qty - GridSM.Rows(intbaris).Cells("QtyO").Value
                        prm("@QtyB") = QtyB
                        prm("@BnykNetto") = GridSM.Rows(intbaris).Cells("BnykNetto").Text
                        prm("@HargaBeli") = GridSM.Rows(intbaris).Cells("HargaBeli").Text
                        prm("@NoTrm") = "" & GridSM.Rows(intbaris).Cells("NoTrm").Value
                        komd2 += "Qty=@QtyB"
                        komd2 += ",BahanSat=@BahanSat" &
                                        ",BnykNetto=@BnykNetto" &
                                        ",HargaBeli=@HargaBeli"
                        komd2 = "update " & pTrasPenj & " Set " & komd2 &
                            " where NoFak=@NoFak and NoTrm=@NoTrm and BahanId=@BahanId and NoBukti='-'"
                    End If

                    If komd2.Trim <> "" Then
                        If komd.Trim <> "" Then
                            komd += ";" & komd2
                        Else
                            komd = komd2
                        End If
                    End If
                    ' All built statements run in one ExecuteNonQuery call on a fresh connection.
                    ' CekData1 is set only if that call returns without an exception, and a
                    ' failure shows the message and skips every step below.
                    If komd <> "" Then
                        cntop = kon.F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
                        Try
                            cntop.Open()
                            cm = New MySqlCommand(komd, cntop)
                            ' Every collected parameter is attached, including ones the chosen
                            ' statements do not reference.
                            For Each pr As KeyValuePair(Of String, Object) In prm
                                cm.Parameters.AddWithValue(pr.Key, pr.Value)
                            Next
                            cm.ExecuteNonQuery()
                            CekData1 = True
                        Catch exc As Exception
                            MessageBox.Show("Ada kesalahan..: " & exc.Message)
                        End Try
                        ' Closed after both success and a caught failure. An exception from Open
                        ' before the Try would instead skip this.
                        cntop.Close()
                    End If

                    If CekData1 Then
                        ' Stock is posted only after the SQL succeeded. For bhnQty 0 the negated
                        ' full quantity is passed; for a positive bhnQty the quantity change is
                        ' passed. Both branches then post the material line at the location code.
                        If bhnQty = 0 Then
                            dret.StokUpd(pTrasPenj, GridSM.Rows(intbaris).Cells("Kode").Text, GridSM.Rows(intbaris).Cells("Bahan").Text, GridSM.Rows(intbaris).Cells("NoBatch").Text, GridSM.Rows(intbaris).Cells("Satuan").Text, GridSM.Rows(intbaris).Cells("Qty").Value, -GridSM.Rows(intbaris).Cells("Qty").Value)
                            dret.StokUpd(pTrasPenj, pNm, GridSM.Rows(intbaris).Cells("Bahan").Text, GridSM.Rows(intbaris).Cells("NoBatch").Text, GridSM.Rows(intbaris).Cells("BahanSat").Text, bhnQty, bhnHrg)

                        ElseIf bhnQty > 0 Then
                            ' This delta uses QtyO before the snapshot below overwrites it, so
                            ' these stock calls must stay ahead of the "O" column updates.
                            dret.StokUpd(pTrasPenj, GridSM.Rows(intbaris).Cells("Kode").Text, GridSM.Rows(intbaris).Cells("Bahan").Text, GridSM.Rows(intbaris).Cells("NoBatch").Text, GridSM.Rows(intbaris).Cells("Satuan").Text, GridSM.Rows(intbaris).Cells("Qty").Value, GridSM.Rows(intbaris).Cells("Qty").Value - GridSM.Rows(intbaris).Cells("QtyO").Value)
                            dret.StokUpd(pTrasPenj, pNm, GridSM.Rows(intbaris).Cells("Bahan").Text, GridSM.Rows(intbaris).Cells("NoBatch").Text, GridSM.Rows(intbaris).Cells("BahanSat").Text, bhnQty, bhnHrg)
                        End If

                        ' From here on the document counts as saved: later saves take the update
                        ' path, and the stored date and charge become the baseline for change
                        ' detection.
                        cekBaru = False
                        Me.TBoxNo.Text = NoBayar
                        mNoPenjualan = NoBayar
                        mTglTransaksi = DtpTgl.Value
                        mNmProduk = CBoJenis.Text
                        mNoBukti = NoBukti
                        mBahanQty = bhnQty
                        mBahanHarga = bhnHrg
                        mCharge = TBoxKet.Text

                        ' Header fields are locked once a number exists, so location, type and SPK
                        ' cannot diverge from the stored header.
                        Me.CBoJenis.Enabled = False
                        Me.CBoJenis.Enabled = False
                        Me.CboLokasi.Enabled = False
                        Me.TBoxSPK.Enabled = False
                        ' "+" marks the row as saved; the save button check below looks for rows
                        ' still marked "-".
                        Me.GridSM.Rows(intbaris).Cells("NoTrm").Value = "+"
                        ' The current values are copied into the "O" columns, so the next save of
                        ' this row compares against what is now in the database.
                        Me.GridSM.Rows(intbaris).Cells("NoBuktiO").Value = NoBukti
                        Me.GridSM.Rows(intbaris).Cells("BahanIdO").Value = bhnId
                        Me.GridSM.Rows(intbaris).Cells("BahanQtyO").Value = bhnQty
                        Me.GridSM.Rows(intbaris).Cells("BahanSatO").Value = bhnSat
                        Me.GridSM.Rows(intbaris).Cells("ProdukO").Value = Me.GridSM.Rows(intbaris).Cells("Produk").Text
                        Me.GridSM.Rows(intbaris).Cells("ProdukIdO").Value = Me.GridSM.Rows(intbaris).Cells("ProdukId").Text
                        Me.GridSM.Rows(intbaris).Cells("SatuanO").Value = Me.GridSM.Rows(intbaris).Cells("Satuan").Text
                        Me.GridSM.Rows(intbaris).Cells("QtyO").Value = Me.GridSM.Rows(intbaris).Cells("Qty").Value
                        Me.GridSM.Rows(intbaris).Cells("GudangO").Value = Me.GridSM.Rows(intbaris).Cells("Gudang").Text
                        Me.GridSM.Rows(intbaris).Cells("NoBatchO").Value = Me.GridSM.Rows(intbaris).Cells("NoBatch").Text
                        Me.GridSM.Rows(intbaris).Cells("TglEDO").Value = Me.GridSM.Rows(intbaris).Cells("TglED").Text
                        Me.GridSM.UpdateData()
                        Dim ccc As Boolean = False
                        ' The save tool is disabled only when DTSM has no row left with NoTrm "-".
                        Dim aRows() As DataRow = DTSM.Select("NoTrm='-'")
                        For Each pRow As DataRow In aRows
                            ccc = True
                            Exit For
                        Next
                        If Not ccc Then
                            Me.TBarMgr.Tools("Simpan").SharedProps.Enabled = False
                        End If
                    End If

                End If
            End If

            Me.Cursor = Cursors.Default
        End If
        Finally
            ' Runs even after the early Exit Sub returns inside the Try, so the wait cursor never
            ' stays on.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
