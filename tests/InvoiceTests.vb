''' <summary>
''' The invoice forms driven as the program opens them after login: the sales invoice (FrmFaktur), its
''' payment (FrmPerlunasanFaktur), the receipt (FrmTT), the sample order (FrmSample) and their print
''' forms.
''' </summary>
Public Class InvoiceTests

    ' ---- FrmFaktur ---------------------------------------------------------------------------------

    <Fact>
    Public Sub InvoiceLoadListsTheBranches()
        ' Each test logs in first so the forms read the test database, then replaces the rows the
        ' form is about to read.
        Assert.True(Login())
        ' kpgcabang is emptied so the two branches inserted next are the whole list; the invoice's
        ' CboCus is filled from it, so the expected count is 2.
        Sql("DELETE FROM kpgcabang")
        Sql("INSERT INTO kpgcabang (kdcabang, nmcabang, stp) VALUES ('01', 'Pusat', 1), ('02', 'Cabang Dua', 1)")
        Dim rows As Integer
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmFaktur)(main)
                rows = frm.CboCus.Rows.Count
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal(2, rows)
    End Sub

    <Fact>
    Public Sub InvoiceSaveWithAnEmptyGridIsRefused()
        Assert.True(Login())
        ' ks01 starts empty, so the count checked afterwards shows that nothing was written after
        ' the refusal.
        Sql("DELETE FROM ks01")
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmFaktur)(main)
                ' CmdUbah acts as the save here; with no rows in the item grid, the form must show
                ' the message and stop.
                ClickToolbarTool(frm.TBarMgr, "CmdUbah")
                frm.Close()
                main.Close()
            End Sub)
        Assert.Contains(Messages, Function(m) m.Contains("Data barang belum diisi"))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM ks01")))
    End Sub

    <Fact>
    Public Sub InvoicePrintToolOpensThePrintFormWithTheFormCode()
        Assert.True(Login())
        Dim opened As Boolean
        Dim cons As String = Nothing
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmFaktur)(main)
                ' The form code typed here must reach the print form unchanged, as its strcons.
                frm.TBoxCons.Text = "FJ"
                ClickToolbarTool(frm.TBarMgr, "CmdPrint")
                ' The print form is expected among the main window's MDI children, not as a
                ' separate window.
                Dim prn = main.MdiChildren.OfType(Of FrmFakturPrint).FirstOrDefault
                opened = prn IsNot Nothing
                If opened Then cons = prn.strcons : prn.Close()
                frm.Close()
                main.Close()
            End Sub)
        Assert.True(opened)
        Assert.Equal("FJ", cons)
    End Sub

    ' ---- FrmPerlunasanFaktur -----------------------------------------------------------------------

    <Fact>
    Public Sub PaymentLoadListsOnlyTheCustomersOwing()
        Assert.True(Login())
        Sql("DELETE FROM th_jualso")
        Sql("DELETE FROM customer WHERE cus_code IN ('PC1', 'PC2')")
        Sql("INSERT INTO customer (cus_code, cus_name) VALUES ('PC1', 'PT Satu'), ('PC2', 'PT Dua')")
        ' Only SO1 has a balance left (100) and SO2 is paid off (0), so its customer PT Dua must
        ' not appear.
        Sql("INSERT INTO th_jualso (Jso_no, Jso_custcode, Jso_balance, Jso_paydate) VALUES ('SO1', 'PC1', 100, '2020-01-01'), ('SO2', 'PC2', 0, '2020-01-01')")
        Dim names As New List(Of String)
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmPerlunasanFaktur)(main)
                For i As Integer = 0 To frm.CboCus.Rows.Count - 1
                    names.Add(frm.CboCus.Rows(i).Cells("nama").Text)
                Next
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal({"PT Satu"}, names.ToArray)
    End Sub

    <Fact>
    Public Sub PaymentSaveWithoutAmountAsksForIt()
        Assert.True(Login())
        Sql("DELETE FROM bukakecb")
        Dim errBayar As String = ""
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmPerlunasanFaktur)(main)
                ' Saving with no amount entered puts the error on the amount editor and writes
                ' nothing to bukakecb.
                ClickToolbarTool(frm.TbarM, "BtnSave")
                errBayar = frm.ErrProv.GetError(frm.CEdtBayar)
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("Masukan Jumlah Pembayaran", errBayar)
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM bukakecb")))
    End Sub

    <Fact>
    Public Sub NewDocumentSavesWithACustomerPassTheNumberCheckUpToTheCounter()
        ' One flow through three forms. Each form gets a customer and, where it has one, an
        ' amount, so its validation passes the date check (an empty error) and stops at a later
        ' step. The message each form leaves shows where it stopped.
        Assert.True(Login())
        Sql("DELETE FROM bukakecb")
        Sql("DELETE FROM th_jualso")
        Sql("DELETE FROM customer WHERE cus_code = 'PC1'")
        Sql("INSERT INTO customer (cus_code, cus_name) VALUES ('PC1', 'PT Satu')")
        Sql("INSERT INTO th_jualso (Jso_no, Jso_custcode, Jso_balance, Jso_paydate) VALUES ('SO1', 'PC1', 100, '2020-01-01')")
        Sql("DELETE FROM ms_cus WHERE cus_kode = 'M35'")
        Sql("INSERT INTO ms_cus (cus_kode, cus_nama, nonaktif) VALUES ('M35', 'Toko 35', 0)")
        Sql("DELETE FROM kpgcabang")
        Sql("INSERT INTO kpgcabang (kdcabang, nmcabang, stp) VALUES ('01', 'Pusat', 1)")
        Dim errPay As String = "x", errTT As String = "x", errFak As String = "x"
        Dim msgPay As Boolean, msgTT As Boolean, msgFak As Boolean
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim pay = OpenMdiChild(Of FrmPerlunasanFaktur)(main)
                ' Rows(0) is PC1, because SO1 is the only owing invoice inserted.
                pay.CboCus.ActiveRow = pay.CboCus.Rows(0)
                pay.CEdtBayar.Value = 500
                ClickToolbarTool(pay.TbarM, "BtnSave")
                errPay = pay.ErrProv.GetError(pay.DTPTgl)
                ' The new payment's number comes from the hidden counter (F_Generate), which gives 0 here.
                msgPay = AnyMessageContains("Tidak Terkoneksi ke Server, Transaksi Gagal Disimpan")
                pay.Close()
                Dim tt = OpenMdiChild(Of FrmTT)(main)
                tt.CboCus.ActiveRow = tt.CboCus.Rows(0)
                ClickToolbarTool(tt.TBarMgr, "BtnSimpan")
                errTT = tt.ErrProv.GetError(tt.DtpTgl)
                msgTT = AnyMessageContains("Nomor transaksi gagal dibuat")
                tt.Close()
                ' Cleared so that the check on the invoice form sees only that form's own
                ' messages.
                Messages.Clear()
                Dim fak = OpenMdiChild(Of FrmFaktur)(main)
                ' The invoice's CboCus lists branches, and kpgcabang holds just '01' here.
                fak.CboCus.ActiveRow = fak.CboCus.Rows(0)
                fak.CEdtBayar.Value = 500
                ClickToolbarTool(fak.TBarMgr, "CmdUbah")
                errFak = fak.ErrProv.GetError(fak.DtpTgl)
                ' Its grid is filled only by the customer's delivery notes (bacafaktur_new).
                msgFak = AnyMessageContains("Data barang belum diisi")
                fak.Close()
                main.Close()
            End Sub)
        Assert.Equal("", errPay)
        Assert.True(msgPay)
        ' No payment row may exist after the stop at the counter.
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM bukakecb")))
        Assert.Equal("", errTT)
        Assert.True(msgTT)
        Assert.Equal("", errFak)
        Assert.True(msgFak)
    End Sub

    <Fact>
    Public Sub PaymentDeleteIsOffUntilAPaymentIsLoaded()
        Assert.True(Login())
        Sql("DELETE FROM bukakecb")
        ' A payment row exists, but the form has loaded none, so the delete tool must start
        ' disabled.
        Sql("INSERT INTO bukakecb (Kode, Nomor, Jumlah, Coret) VALUES ('BK', 1, 50, 'N')")
        Dim enabled As Boolean = True
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmPerlunasanFaktur)(main)
                enabled = frm.TbarM.ToolStripItem("BtnDel").Enabled
                ' Clicking it anyway must neither ask for confirmation nor mark the row, so Coret
                ' stays 'N'.
                ClickToolbarTool(frm.TbarM, "BtnDel")
                frm.Close()
                main.Close()
            End Sub)
        Assert.False(enabled)
        Assert.DoesNotContain(Messages, Function(m) m.Contains("akan dihapus"))
        Assert.Equal("N", CStr(Sql("SELECT Coret FROM bukakecb WHERE Kode = 'BK' AND Nomor = 1")))
    End Sub

    <Fact>
    Public Sub PaymentLoadsWithItsLinesAndClearsOnAnUnknownNumber()
        Assert.True(Login())
        Sql("DELETE FROM bukakecb")
        Sql("DELETE FROM bukakecbdtl")
        Sql("DELETE FROM th_jualso")
        Sql("DELETE FROM customer WHERE cus_code = 'PC1'")
        Sql("INSERT INTO customer (cus_code, cus_name) VALUES ('PC1', 'PT Satu')")
        Sql("INSERT INTO th_jualso (Jso_no, Jso_custcode, Jso_balance, Jso_paydate) VALUES ('SO1', 'PC1', 100, '2020-01-01')")
        Sql("INSERT INTO bukakecb (Kode, Nomor, Tgl, Jumlah, Keterangan, Customer) VALUES ('BK', 3501, '2024-02-03', 350, 'Lunas 35', 'PC1')")
        ' Payment 3501 has two detail lines, of 100 and 250.
        Sql("INSERT INTO bukakecbdtl (Kode, Nomor, Jumlah, NomorNota) VALUES ('BK', 3501, 100, 11), ('BK', 3501, 250, 12)")
        Dim ket As String = "", cus As String = "", ketAfter As String = "x"
        Dim lines As Decimal() = Nothing
        Dim paid As Decimal = -1
        Dim rowsAfter As Integer = -1
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmPerlunasanFaktur)(main)
                frm.TBoxNo.Text = "3501"
                ' Releasing Enter on the number box starts the lookup, as typing would.
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                ket = frm.TBoxRem.Text
                cus = frm.CboCus.Text
                lines = frm.DtAr.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("Jumlah"))).ToArray
                paid = frm.CEdtBayar.Value
                ' 3509 has no payment, so the remark and the lines must both be cleared rather
                ' than left over from 3501.
                frm.TBoxNo.Text = "3509"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                ketAfter = frm.TBoxRem.Text
                rowsAfter = frm.DtAr.Rows.Count
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("Lunas 35", ket)
        Assert.Equal("PT Satu", cus)
        Assert.Equal({100D, 250D}, lines)
        ' The paid field shows the sum of the payment's lines.
        Assert.Equal(350D, paid)
        Assert.Equal("", ketAfter)
        Assert.Equal(0, rowsAfter)
    End Sub

    <Fact>
    Public Sub PaymentWithoutADateLoads()
        Assert.True(Login())
        Sql("DELETE FROM bukakecb")
        Sql("DELETE FROM bukakecbdtl")
        ' Tgl is NULL, and the load must still fill the remark and the payment's one line.
        Sql("INSERT INTO bukakecb (Kode, Nomor, Tgl, Jumlah, Keterangan, Customer) VALUES ('BK', 3601, NULL, 360, 'Lunas 36', 'PC1')")
        Sql("INSERT INTO bukakecbdtl (Kode, Nomor, Jumlah, NomorNota) VALUES ('BK', 3601, 360, 13)")
        Dim ket As String = "", rows As Integer = -1
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmPerlunasanFaktur)(main)
                frm.TBoxNo.Text = "3601"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                ket = frm.TBoxRem.Text
                rows = frm.DtAr.Rows.Count
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("Lunas 36", ket)
        Assert.Equal(1, rows)
    End Sub

    ' ---- FrmTT -------------------------------------------------------------------------------------

    <Fact>
    Public Sub ReceiptLoadListsTheActiveCustomers()
        Assert.True(Login())
        Sql("DELETE FROM ms_cus")
        ' M2 is flagged nonaktif, so only M1 is expected.
        Sql("INSERT INTO ms_cus (cus_kode, cus_nama, nonaktif) VALUES ('M1', 'Toko Satu', 0), ('M2', 'Toko Dua', 1)")
        Dim codes As New List(Of String)
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmTT)(main)
                For i As Integer = 0 To frm.CboCus.Rows.Count - 1
                    codes.Add(frm.CboCus.Rows(i).Cells("KdCus").Text)
                Next
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal({"M1"}, codes.ToArray)
    End Sub

    <Fact>
    Public Sub ReceiptSaveWithoutCustomerIsRefused()
        Assert.True(Login())
        Dim errCus As String = ""
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmTT)(main)
                ' Saving with no customer chosen must put the error on CboCus.
                ClickToolbarTool(frm.TBarMgr, "BtnSimpan")
                errCus = frm.ErrProv.GetError(frm.CboCus)
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("Pilih customer terlebih dahulu", errCus)
    End Sub

    <Fact>
    Public Sub ReceiptDeleteAsksFirst()
        Assert.True(Login())
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmTT)(main)
                ' Nothing is loaded; the test only checks that the confirmation question is asked,
                ' which Run's message box handling answers Yes.
                ClickToolbarTool(frm.TBarMgr, "BtnDel")
                frm.Close()
                main.Close()
            End Sub)
        Assert.Contains(Messages, Function(m) m.Contains("Apakah betul data transaksi ini akan dihapus ?"))
    End Sub

    <Fact>
    Public Sub ReceiptPickingACustomerByTypingDoesNotFail()
        Assert.True(Login())
        Sql("DELETE FROM ms_cus")
        Sql("INSERT INTO ms_cus (cus_kode, cus_nama, nonaktif) VALUES ('M1', 'Toko Satu', 0)")
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmTT)(main)
                ' There is no assertion. The test passes if setting the text and releasing a
                ' letter and then Enter throws nothing, because Run rethrows any exception from
                ' the action.
                frm.CboCus.Text = "M1"
                RaiseKeyUp(frm.CboCus, Keys.A)
                RaiseKeyUp(frm.CboCus, Keys.Enter)
                frm.Close()
                main.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptLoadsWithItsLinesAndMarksAnUnknownNumber()
        Assert.True(Login())
        Sql("DELETE FROM tandaterima")
        Sql("DELETE FROM ms_cus WHERE cus_kode = 'M35'")
        Sql("INSERT INTO ms_cus (cus_kode, cus_nama, nonaktif) VALUES ('M35', 'Toko 35', 0)")
        ' Header row: RefCus 'Andi' is expected in TBoxDari and RefSls 'M35' as the customer. The
        ' two line rows point back to the header through TrNoRef.
        Sql("INSERT INTO tandaterima (TrNo, TrTgl, RefCus, RefSls, RefInfo1) VALUES ('TT35-00001-01-00001', '2024-02-03', 'Andi', 'M35', 'X')")
        Sql("INSERT INTO tandaterima (TrNo, TrNoRef, TrItem, Nomor, Jumlah) VALUES ('TT35-L1', 'TT35-00001-01-00001', 1, 'F1', 100), ('TT35-L2', 'TT35-00001-01-00001', 2, 'F2', 250)")
        Dim dari As String = "", cus As String = "", errNo As String = ""
        Dim tgl As Date
        Dim lines As String() = Nothing
        Dim rowsAfter As Integer = -1
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmTT)(main)
                frm.TBoxNo.Text = "TT35-00001-01-00001"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                dari = frm.TBoxDari.Text
                cus = frm.CboCus.Text
                tgl = frm.DtpTgl.Value.Date
                ' Each line is read as CusNama=FakNilai. F1 and F2 come from Nomor, and 100 and
                ' 250 from Jumlah; the expected "100.00" shows that the amount keeps two decimal
                ' places.
                lines = frm.DTFak.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("CusNama")) & "=" & CDec(r("FakNilai"))).ToArray
                ' An unknown number must set the error on the number box and empty the lines.
                frm.TBoxNo.Text = "TT35-00009-01-00001"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                errNo = frm.ErrProv.GetError(frm.TBoxNo)
                rowsAfter = frm.DTFak.Rows.Count
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("Andi", dari)
        Assert.Equal("M35", cus)
        Assert.Equal(#2/3/2024#, tgl)
        Assert.Equal({"F1=100.00", "F2=250.00"}, lines)
        Assert.Equal("No tidak ada", errNo)
        Assert.Equal(0, rowsAfter)
    End Sub

    <Fact>
    Public Sub ReceiptListsTheCustomersOpenInvoice()
        Assert.True(Login())
        ' Only these named rows are removed, before and after the test, so other tandaterima rows
        ' stay.
        Sql("DELETE FROM tandaterima WHERE TrNo IN ('T40C-00001-01-00001', 'T40C-L1', 'FJ40C-1', 'FJ40C-2')")
        Sql("DELETE FROM ms_cus WHERE cus_kode = 'M40C'")
        Sql("INSERT INTO ms_cus (cus_kode, cus_nama, nonaktif) VALUES ('M40C', 'Toko 40C', 0)")
        Sql("INSERT INTO tandaterima (TrNo, TrTgl, RefCus, RefSls, RefInfo1) VALUES ('T40C-00001-01-00001', '2024-03-04', 'Budi', 'M40C', 'X')")
        Sql("INSERT INTO tandaterima (TrNo, TrNoRef, Nomor, Jumlah, TrItem) VALUES ('T40C-L1', 'T40C-00001-01-00001', 'F1', 100, 1)")
        ' The open invoices: amount Add1, paid Add2; listed after the receipt's line, each numbered by FNoUrut.
        Sql("INSERT INTO tandaterima (TrNo, TrTgl, TrTipe, TrNo1, Add1, Add2) VALUES ('FJ40C-1', '2024-03-01', 'SALES', 'M40C', 1000, 400), ('FJ40C-2', '2024-02-01', 'SALES', 'M40C', 500, 0)")
        Dim lines As String() = Nothing
        Dim loadMessages As String() = Nothing
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmTT)(main)
                ' Messages is counted after the form opens, so the check covers only what the load
                ' adds.
                Dim before As Integer = Messages.Count
                frm.TBoxNo.Text = "T40C-00001-01-00001"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                ' FakNo holds a date for open invoices and is null for the receipt's own line,
                ' which gives the empty middle part in "F1||100.00".
                lines = frm.DTFak.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("CusNama")) & "|" & If(IsDBNull(r("FakNo")), "", CDate(r("FakNo")).ToString("yyyy-MM-dd")) & "|" & CDec(r("FakNilai"))).ToArray
                loadMessages = Messages.Skip(before).ToArray
                frm.Close()
                main.Close()
            End Sub)
        Sql("DELETE FROM tandaterima WHERE TrNo IN ('T40C-00001-01-00001', 'T40C-L1', 'FJ40C-1', 'FJ40C-2')")
        Sql("DELETE FROM ms_cus WHERE cus_kode = 'M40C'")
        ' Open amounts are Add1 minus Add2: 1000 − 400 = 600 for FJ40C-1 and 500 − 0 = 500 for
        ' FJ40C-2.
        Assert.Equal({"F1||100.00", "FJ40C-1|2024-03-01|600.00", "FJ40C-2|2024-02-01|500.00"}, lines)
        Assert.Empty(loadMessages)
    End Sub

    <Fact>
    Public Sub ReceiptSaveStoppedAtTheCounterClosesItsConnectionAndRestoresTheCursor()
        Assert.True(Login())
        Sql("DELETE FROM ms_cus WHERE cus_kode = 'M49T'")
        Sql("INSERT INTO ms_cus (cus_kode, cus_nama, nonaktif) VALUES ('M49T', 'Toko 49', 0)")
        Dim counterMsg As Boolean
        Dim cursor As Cursor = Nothing
        Dim state As ConnectionState = ConnectionState.Open
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmTT)(main)
                For i As Integer = 0 To frm.CboCus.Rows.Count - 1
                    ' The row is found by its code, because other customers may be listed before
                    ' M49T.
                    If frm.CboCus.Rows(i).Cells("KdCus").Text = "M49T" Then frm.CboCus.ActiveRow = frm.CboCus.Rows(i)
                Next
                ' The new receipt's number comes from the hidden counter (F_Generate), which gives 0 here.
                ClickToolbarTool(frm.TBarMgr, "BtnSimpan")
                counterMsg = AnyMessageContains("Nomor transaksi gagal dibuat")
                cursor = frm.Cursor
                ' kon is the form's own connection, read by reflection, and it must be closed
                ' after the stop.
                state = CType(ReadMemberByReflection(frm, "kon"), MySql.Data.MySqlClient.MySqlConnection).State
                frm.Close()
                main.Close()
            End Sub)
        Sql("DELETE FROM ms_cus WHERE cus_kode = 'M49T'")
        Assert.True(counterMsg)
        Assert.Equal(Cursors.Default, cursor)
        Assert.Equal(ConnectionState.Closed, state)
    End Sub

    ' ---- FrmSample ---------------------------------------------------------------------------------

    <Fact>
    Public Sub SampleLoadListsTheCustomers()
        Assert.True(Login())
        Sql("DELETE FROM tcustomerdetail")
        ' tcustomerdetail holds just these two rows, so the sample form must list 2.
        Sql("INSERT INTO tcustomerdetail (cuskode, cusname) VALUES ('T1', 'Pelanggan Satu'), ('T2', 'Pelanggan Dua')")
        Dim rows As Integer
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmSample)(main)
                rows = frm.CboCus.Rows.Count
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal(2, rows)
    End Sub

    <Fact>
    Public Sub SampleUnknownProductCodeIsRefused()
        Assert.True(Login())
        ' m_item is emptied so ZZ9 can't be found, and the product box must then be cleared.
        Sql("DELETE FROM m_item")
        Dim produk As String = Nothing
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmSample)(main)
                frm.TBoxProduk.Text = "ZZ9"
                RaiseKeyUp(frm.TBoxProduk, Keys.Enter)
                produk = frm.TBoxProduk.Text
                frm.Close()
                main.Close()
            End Sub)
        Assert.Contains(Messages, Function(m) m.Contains("Kode Tidak Terdapat Dalam Database"))
        Assert.Equal("", produk)
    End Sub

    <Fact>
    Public Sub SampleKnownProductShowsItsUnitAtThisSite()
        Assert.True(Login())
        Sql("DELETE FROM m_item")
        ' Code I1 exists at two sites; PCS is the unit of the row whose m_siteid is 'weltevik',
        ' the same name Login writes as the Database setting.
        Sql("INSERT INTO m_item (KD_item, m_siteid, m_satuan) VALUES ('I1', 'weltevik', 'PCS'), ('I1', 'lain', 'BOX')")
        Dim nama As String = Nothing
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmSample)(main)
                frm.TBoxProduk.Text = "I1"
                RaiseKeyUp(frm.TBoxProduk, Keys.Enter)
                nama = frm.TBoxProdukNama.Text
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("PCS", nama)
    End Sub

    <Fact>
    Public Sub SampleSaveToolRunsTheSaveUpToThePeriodCheck()
        Assert.True(Login())
        Dim cur As Cursor = Nothing
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmSample)(main)
                ' The save is the tool at index 1 of TBarMgr's own tools.
                ClickManagerToolAt(frm, 1)
                cur = frm.Cursor
                frm.Close()
                main.Close()
            End Sub)
        ' The open period comes from the hidden F_Period, which answers nothing here, so the save stops.
        Assert.True(AnyMessageContains("Tanggal yang dimasukkan diluar periode yang diautentikasi"))
        ' No SQL syntax error may come before the period check.
        Assert.False(AnyMessageContains("SQL syntax"))
        ' The save sets the wait cursor first; stopping at the period check puts it back.
        Assert.Equal(Cursors.Default, cur)
    End Sub

    ' ---- print forms -------------------------------------------------------------------------------

    <Fact>
    Public Sub InvoicePrintRefusesAnUnknownNumberAndPreviewsTheRange()
        Assert.True(Login())
        Sql("DELETE FROM tx_jual")
        Sql("DELETE FROM ms_customer WHERE kd_customer = 'C1'")
        Sql("DELETE FROM ms_karyawan WHERE kd_karyawan = 'K1'")
        Sql("DELETE FROM ms_jasa_kirim WHERE kd_jsk = 'J1'")
        Sql("DELETE FROM ms_barang WHERE kd_brg IN ('L1', 'L2')")
        Sql("DELETE FROM ms_merek WHERE kd_merek = 'M1'")
        Sql("DELETE FROM ms_jenis WHERE kd_jenis = 'N1'")
        Sql("DELETE FROM ms_tipe WHERE kd_tipe IN ('T1', 'T2')")
        Sql("DELETE FROM ms_panjang WHERE kd_panjang = 'P1'")
        Sql("INSERT INTO ms_customer VALUES ('C1', 'PT Satu', 'Jl A')")
        Sql("INSERT INTO ms_karyawan VALUES ('K1', 'Budi')")
        Sql("INSERT INTO ms_jasa_kirim VALUES ('J1', 'JNE', 'Darat')")
        Sql("INSERT INTO ms_merek VALUES ('M1')")
        Sql("INSERT INTO ms_jenis VALUES ('N1')")
        Sql("INSERT INTO ms_tipe VALUES ('T1', 'Kaos'), ('T2', 'Topi')")
        Sql("INSERT INTO ms_panjang VALUES ('P1', '10')")
        Sql("INSERT INTO ms_barang VALUES ('L1', 'M1', 'N1', 'T1', 'P1'), ('L2', 'M1', 'N1', 'T2', 'P1')")
        ' Each invoice has nu_hari (1250, 500) and nu_jmh (1000, 2000), and the expected words
        ' spell out nu_hari. Each item, L1 or L2, reaches its type name (Kaos or Topi) through
        ' ms_barang and ms_tipe.
        Sql("INSERT INTO tx_jual (tx_data, tx_tanggal, nu_hari, nu_jmh, kd_cs, kd_ks, kd_jsk, kd_brg) VALUES ('00001', '2024-01-05', 1250, 1000, 'C1', 'K1', 'J1', 'L1'), ('00002', '2024-01-06', 500, 2000, 'C1', 'K1', 'J1', 'L2')")
        Dim errNo As String = ""
        Dim tbl As DataTable = Nothing
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmFakturPrint)(main)
                ' 00009 doesn't exist, so the error must land on the first number box; the range
                ' 00001–00002 is then entered.
                frm.TBoxNo1.Text = "00009"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                errNo = frm.ErrProv.GetError(frm.TBoxNo1)
                frm.TBoxNo1.Text = "00001"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                frm.TBoxNo2.Text = "00002"
                RaiseKeyUp(frm.TBoxNo2, Keys.Enter)
                frm.BtnPreview.PerformClick()
                tbl = ReportTable(frm.CRptV, "Tbl_Print1")
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("Nomor Tidak Terdaftar!", errNo)
        ' Two invoice rows, then one line each: the line carries its own invoice's nu_hari (jml_inden).
        Dim lines = tbl.Rows.Cast(Of DataRow).Where(Function(r) Not IsDBNull(r("kd_lep"))).ToList
        ' 4 rows: two invoice rows plus one line for each invoice.
        Assert.Equal(4, tbl.Rows.Count)
        Assert.Equal(2, lines.Count)
        Assert.Equal("Kaos", lines(0)("kd_lep"))
        Assert.Equal(1250L, CLng(lines(0)("jml_inden")))
        Assert.Equal("Topi", lines(1)("kd_lep"))
        Assert.Equal(500L, CLng(lines(1)("jml_inden")))
        ' keterangan of the first invoice holds 1250 in words followed by "/01/1250", and
        ' singkatan of the second invoice holds 500 in words.
        Assert.Equal("PT Satu", tbl.Rows(0)("ckp"))
        Assert.Equal("Satu Ribu Dua Ratus Lima Puluh Rupiah/01/1250", tbl.Rows(0)("keterangan"))
        Assert.Equal("Lima Ratus Rupiah", tbl.Rows(1)("singkatan"))
    End Sub

    <Fact>
    Public Sub InvoicePrintSpellsTwentyOneMillion()
        ' No login is needed: the form is created, never shown, asked to spell the amount and
        ' disposed.
        Dim words As String = ""
        Run(Sub()
                Dim frm As New FrmFakturPrint
                words = frm.KonvertInd(21000000D)
                frm.Dispose()
            End Sub)
        Assert.Equal("Dua Puluh Satu Juta Rupiah", words)
    End Sub

    <Fact>
    Public Sub PaymentPrintRefusesAnUnknownNumberAndPreviewsTheRange()
        Assert.True(Login())
        Sql("DELETE FROM trnpenjualan")
        Sql("DELETE FROM mstrans WHERE ftrans = 'T1'")
        Sql("DELETE FROM mscustomer WHERE fcustomer = 'C1'")
        Sql("INSERT INTO mstrans VALUES ('T1', 'Kaos', 'PCS')")
        Sql("INSERT INTO mscustomer (Kode, Nama, fcustomer, fnamac, falamat, fkota) VALUES ('C1', 'PT Satu', 'C1', 'PT Satu', 'Jl A', 'Bandung')")
        ' Three invoices, of 100, 200 and 300; the range 1–2 must leave out the 300.
        Sql("INSERT INTO trnpenjualan VALUES ('FJ-00000001', 'PKP1', 100, 'ket', 'f', 'det1', 'T1', 'C1'), ('FJ-00000002', 'PKP1', 200, 'ket', 'f', 'det2', 'T1', 'C1'), ('FJ-00000003', 'PKP1', 300, 'ket', 'f', 'det3', 'T1', 'C1')")
        Dim errNo As String = ""
        Dim tbl As DataTable = Nothing
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmPerlunasanFakturPrint)(main)
                frm.TBoxNo1.Text = "FJ-00000009"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                errNo = frm.ErrProv.GetError(frm.TBoxNo1)
                frm.TBoxNo1.Text = "FJ-00000001"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                frm.TBoxNo2.Text = "FJ-00000002"
                RaiseKeyUp(frm.TBoxNo2, Keys.Enter)
                frm.BtnPreview.PerformClick()
                tbl = ReportTable(frm.CRptV, "TableFPJ")
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("No Faktur Tidak ada, Coba Lagi!", errNo)
        Assert.Equal(2, tbl.Rows.Count)
        Assert.Equal("PT Satu", tbl.Rows(1)("fnamac"))
        ' Row 1 is the second invoice: 200, with the customer's fnamac.
        Assert.Equal(200D, CDec(tbl.Rows(1)("nilai")))
    End Sub

    <Fact>
    Public Sub ReceiptPrintRefusesAnUnknownNumberAndPreviewsIt()
        Assert.True(Login())
        Sql("DELETE FROM kpgjual")
        Sql("DELETE FROM kpgjualdet")
        Sql("DELETE FROM ttds")
        ' Receipt 2 is stored under KodeCabang '02' and receipt 1 under '01'.
        Sql("INSERT INTO kpgjual (KodeCabang, nofaktur, no_kwitansijadi, No_TandaTerima, BuktiTransfer, Pemb_Nama, Total, NoBrg, Qty) VALUES ('01', 'F1', '0000000001', '0000000001', '0', 'Andi', 150, 3, 1), ('02', 'F2', '0000000002', '0000000002', '0', 'Lain', 10, 1, 1)")
        Sql("INSERT INTO kpgjualdet VALUES ('01', 'F1', 'D1', 'Kaos', 2, 1, 1, 0)")
        Sql("INSERT INTO ttds VALUES ('F1', 'AWB1')")
        Dim errNo As String = ""
        Dim tbl As DataTable = Nothing
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmTTPrint)(main)
                frm.TBoxNo1.Text = "0000000002"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                errNo = frm.ErrProv.GetError(frm.TBoxNo1)
                frm.TBoxNo1.Text = "0000000001"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                frm.BtnPreview.PerformClick()
                tbl = ReportTable(frm.CRptV, "Transaksi")
                frm.Close()
                main.Close()
            End Sub)
        ' Receipt 2 belongs to another branch, so this branch doesn't find it.
        Assert.Equal("No TT Tidak Ditemukan...!", errNo)
        Assert.Equal(1, tbl.Rows.Count)
        Assert.Equal("Andi", tbl.Rows(0)("Pemb_Nama"))
        ' TotalQty 2 matches the 2 in F1's detail row, not kpgjual's Qty of 1.
        Assert.Equal(2D, CDec(tbl.Rows(0)("TotalQty")))
    End Sub

    <Fact>
    Public Sub ReceiptPrintPreviewsARangeFromAOneDigitToATwoDigitNumber()
        Assert.True(Login())
        Sql("DELETE FROM kpgjual")
        Sql("DELETE FROM kpgjualdet")
        Sql("DELETE FROM ttds")
        ' Receipt 10 has a transfer proof number, which has nothing to do with the receipt's number.
        Sql("INSERT INTO kpgjual (KodeCabang, nofaktur, no_kwitansijadi, No_TandaTerima, BuktiTransfer, Pemb_Nama, Total, NoBrg, Qty) VALUES ('01', 'F9', '9', '9', '0', 'Andi', 150, 3, 1), ('01', 'F10', '10', '10', '2024', 'Budi', 10, 1, 1), ('01', 'F11', '11', '11', '0', 'Citra', 20, 1, 1)")
        Dim err1 As String = ""
        Dim tbl As DataTable = Nothing
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmTTPrint)(main)
                ' Compared as text, "10" would sort before "9". The expected rows are Andi (9) and
                ' Budi (10), with Citra (11) outside the range.
                frm.TBoxNo1.Text = "9"
                frm.TBoxNo2.Text = "10"
                ' The numbers are entered without releasing Enter, so Preview is expected to take
                ' the box text as it stands.
                frm.BtnPreview.PerformClick()
                err1 = frm.ErrProv.GetError(frm.TBoxNo1)
                If frm.CRptV.ReportSource IsNot Nothing Then tbl = ReportTable(frm.CRptV, "Transaksi")
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("", err1)
        Assert.NotNull(tbl)
        ' Names are sorted before comparing, so the report's row order doesn't matter.
        Assert.Equal({"Andi", "Budi"}, tbl.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Pemb_Nama"))).OrderBy(Function(n) n).ToArray())
    End Sub

    <Fact>
    Public Sub ReceiptPrintSumsTheQuantitiesPastALineWithoutADimension()
        Assert.True(Login())
        Sql("DELETE FROM kpgjual")
        Sql("DELETE FROM kpgjualdet")
        Sql("DELETE FROM ttds")
        Sql("INSERT INTO kpgjual (KodeCabang, nofaktur, no_kwitansijadi, No_TandaTerima, BuktiTransfer, Pemb_Nama, Total, NoBrg, Qty) VALUES ('01', 'F1', '0000000001', '0000000001', '0', 'Andi', 150, 3, 1), ('01', 'F2', '0000000002', '0000000002', '0', 'Budi', 10, 3, 1)")
        ' Receipt 1's line has no diameter; receipt 2's line is whole.
        Sql("INSERT INTO kpgjualdet VALUES ('01', 'F1', 'D1', 'Kaos', 5, NULL, 1, 0), ('01', 'F2', 'D2', 'Topi', 2, 1, 1, 0)")
        Sql("INSERT INTO ttds VALUES ('F1', 'AWB1'), ('F2', 'AWB2')")
        Dim tbl As DataTable = Nothing
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmTTPrint)(main)
                frm.TBoxNo1.Text = "0000000001"
                frm.TBoxNo2.Text = "0000000002"
                frm.BtnPreview.PerformClick()
                If frm.CRptV.ReportSource IsNot Nothing Then tbl = ReportTable(frm.CRptV, "Transaksi")
                frm.Close()
                main.Close()
            End Sub)
        ' A null diameter on receipt 1's line must raise no error, and Budi's total stays at the 2
        ' of its one line.
        Assert.False(AnyMessageContains("Error "))
        Assert.NotNull(tbl)
        Dim budi = tbl.Rows.Cast(Of DataRow).Single(Function(r) CStr(r("Pemb_Nama")) = "Budi")
        Assert.Equal(2D, CDec(budi("TotalQty")))
    End Sub

    <Fact>
    Public Sub SamplePrintRefusesAnUnknownNumber()
        Assert.True(Login())
        Sql("DELETE FROM sample_print_h")
        Sql("INSERT INTO sample_print_h (No_Faktur, Tgl, Curr) VALUES ('0000101', '2024-01-01', 'IDR')")
        Dim errNo As String = ""
        Dim no2 As String = ""
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmSamplePrint)(main)
                frm.TBoxNo1.Text = "0000999"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                errNo = frm.ErrProv.GetError(frm.TBoxNo1)
                frm.TBoxNo1.Text = "0000101"
                ' A known first number must also fill the second box with the same number, giving
                ' a one-sample range.
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                no2 = frm.TBoxNo2.Text
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("Tidak Ada No Faktur Tersebut", errNo)
        Assert.Equal("0000101", no2)
    End Sub

    <Fact>
    Public Sub SamplePrintPreviewsTwoSamples()
        Assert.True(Login())
        Sql("DELETE FROM sample_print_h")
        Sql("DELETE FROM sample_print_t")
        Sql("INSERT INTO sample_print_h (No_Faktur, Tgl, Curr, Nama_Persh) VALUES ('0000101', '2024-01-01', 'IDR', 'PT Satu'), ('0000102', '2024-01-02', 'IDR', 'PT Dua'), ('0000103', '2024-01-03', 'IDR', 'PT Tiga')")
        ' Nm1 and Nm26 differ for each sample, so 4 and 8 in row 1 show that the second sample's
        ' detail was joined.
        Sql("INSERT INTO sample_print_t (No_Faktur, Jenis_Brg, Nama_Gmbr, Nm1, Nm26) VALUES ('0000101', 'Kaos', 'G1', 3, 7), ('0000102', 'Topi', 'G2', 4, 8), ('0000103', 'Tas', 'G3', 5, 9)")
        Dim tbl As DataTable = Nothing
        Run(Sub()
                Dim main As New FrmMain
                main.Show()
                Dim frm = OpenMdiChild(Of FrmSamplePrint)(main)
                frm.TBoxNo1.Text = "0000101"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                frm.TBoxNo2.Text = "0000102"
                RaiseKeyUp(frm.TBoxNo2, Keys.Enter)
                frm.BtnPreview.PerformClick()
                tbl = ReportTable(frm.CRptV, "Sample_Print")
                frm.Close()
                main.Close()
            End Sub)
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Error Message"))
        ' Three samples exist, and the range 0000101–0000102 must give two rows.
        Assert.Equal(2, tbl.Rows.Count)
        Assert.Equal("PT Dua", tbl.Rows(1)("Nama_Persh"))
        Assert.Equal("4", CStr(tbl.Rows(1)("Nm1")))
        Assert.Equal("8", CStr(tbl.Rows(1)("Nm26")))
    End Sub
End Class
