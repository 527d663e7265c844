Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms

''' <summary>
''' The report forms (FrmLap*): each is opened as FrmMain's toolbar opens it, its filters are set as a
''' user sets them, Preview is clicked and the viewer's report is checked against the rows put into
''' MariaDB here. Test rows carry codes starting with T6 and are removed after each test.
''' </summary>
Public Class ReportsTests
    Implements IDisposable

    ''' <summary>
    ''' Passed as the MDI parent each time Open shows a report form; it is Shared, so every instance
    ''' of this class sees the same window.
    ''' </summary>
    Private Shared main As FrmMain

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this login runs before every test, and a
    ''' failed login fails that test before any rows are inserted.
    ''' </summary>
    Public Sub New()
        Assert.True(Login())
    End Sub

    ''' <summary>
    ''' xUnit calls this after each test, pass or fail. It first closes the report forms on the UI
    ''' thread, then deletes the test rows so the next test starts from the database's own data.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Run(Sub()
                ' The matching forms are copied to a list before closing, because each Close
                ' removes a form from Application.OpenForms, and enumerating that collection
                ' directly while it changes would fail.
                For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Name.StartsWith("FrmLap")).ToList
                    f.Close()
                Next
            End Sub)
        ' Rows are found by the same markers the tests insert: the T6 code prefix, the numeric key
        ' 96 where a table's key is a number, and T36L for the sales and delivery-note tables. A
        ' test row whose column named here lacks its marker would stay behind.
        Sql("DELETE FROM msupplier WHERE Kode LIKE 'T6%' OR PCode LIKE 'T6%'; DELETE FROM trseftop WHERE STPICD LIKE 'T6%';" &
            "DELETE FROM trseftopd WHERE STPICD LIKE 'T6%'; DELETE FROM supplier WHERE KD_Sup LIKE 'T6%' OR Reff LIKE 'T6%';" &
            "DELETE FROM penerimaanbrg WHERE Kd_Pnrm LIKE 'T6%'; DELETE FROM rincpenerimaanbrg WHERE KD_Brg LIKE 'T6%';" &
            "DELETE FROM barang WHERE Kd_Brg LIKE 'T6%'; DELETE FROM unit WHERE Kd_Unit LIKE 'T6%';" &
            "DELETE FROM t_stok_bayar_pmb WHERE BRGKD LIKE 'T6%'; DELETE FROM puord WHERE pcode1 LIKE 'T6%';" &
            "DELETE FROM pureqdt WHERE prcode LIKE 'T6%'; DELETE FROM purec WHERE pcode LIKE 'T6%';" &
            "DELETE FROM tpb WHERE Invoice LIKE 'T6%'; DELETE FROM tpk WHERE Invoice LIKE 'T6%';" &
            "DELETE FROM chartofaccount WHERE def LIKE 'T6%'; DELETE FROM transaksi WHERE trnumb LIKE 'T6%';" &
            "DELETE FROM transaksiitem WHERE cdscode LIKE 'T6%'; DELETE FROM t_sdtpdkeluar WHERE No_Bukti LIKE 'T6%';" &
            "DELETE FROM t_dpdkeluar WHERE Kode_Opname LIKE 'T6%'; DELETE FROM csar WHERE CODE LIKE 'T6%';" &
            "DELETE FROM mcus WHERE REFERENCE LIKE 'T6%'; DELETE FROM `match` WHERE SREFERENCE LIKE 'T6%';" &
            "DELETE FROM mmatch WHERE MatchingNo LIKE 'T6%'; DELETE FROM weltevik_ref_pelanggan WHERE fn_pelanggan_ID LIKE 'T6%';" &
            "DELETE FROM weltevik_tr_piutang WHERE fn_pelanggan_ID LIKE 'T6%'; DELETE FROM produksi_header WHERE kode LIKE 'T6%';" &
            "DELETE FROM produksi_detail WHERE kode_buat LIKE 'T6%'; DELETE FROM mtjsupplymaterialhead WHERE pdptrno LIKE 'T6%';" &
            "DELETE FROM mtjsupplymaterialdetail WHERE trno LIKE 'T6%'; DELETE FROM mst_lokasi WHERE kode_lok LIKE 'T6%';" &
            "DELETE FROM pengeluaran_mtrl WHERE no_order LIKE 'T6%'; DELETE FROM tbl_barang_master WHERE kode_barang LIKE 'T6%';" &
            "DELETE FROM tbl_kartu_proses_produksi_pot WHERE kode_barang LIKE 'T6%'; DELETE FROM tbl_mesin WHERE kode_mesin = 96;" &
            "DELETE FROM tbl_lokasi_gudang WHERE kode_lokasi LIKE 'T6%'; DELETE FROM invenkonversi WHERE produkid = 96;" &
            "DELETE FROM dproduk WHERE produkid = 96; DELETE FROM tblapproduksi WHERE Ur = 96;" &
            "DELETE FROM prod_upload WHERE pro_sub_code LIKE 'T6%'; DELETE FROM pro_base_sub WHERE pro_sub_code LIKE 'T6%';" &
            "DELETE FROM salesm WHERE No_VC LIKE 'T36L%'; DELETE FROM salesd WHERE No LIKE 'T36L%'; DELETE FROM salesdd WHERE No LIKE 'T36L%';" &
            "DELETE FROM mstcus WHERE Kode LIKE 'T36L%'; DELETE FROM tr_sj WHERE sj_no LIKE 'T36L%'; DELETE FROM tr_sjdt WHERE sjd_doc LIKE 'T36L%'")
    End Sub

    ''' <summary>Opens the form as an MDI child of the main window, the way FrmMain's tools do, on the UI thread.</summary>
    Private Shared Function Open(Of T As {Form, New})() As T
        ' f is declared outside the lambda so the form created on the UI thread can be handed
        ' back. It is read only after Run returns, so Open relies on Run finishing the lambda
        ' before it returns.
        Dim f As T = Nothing
        Run(Sub() f = OpenMdiChild(Of T)(main))
        Return f
    End Function

    ''' <summary>
    ''' Returns the rows of the named report table whose column, as text, contains nilai. It is a
    ''' substring match, so "T6I" finds both T6I1 and T6I2. Convert.ToString turns DBNull into an
    ''' empty string, so an empty cell never matches a non-empty value.
    ''' </summary>
    Private Shared Function Baris(ByVal v As CrystalReportViewer, ByVal nama As String, ByVal kolom As String, ByVal nilai As String) As DataRow()
        Return ReportTable(v, nama).Rows.Cast(Of DataRow).Where(Function(r) Convert.ToString(r(kolom)).Contains(nilai)).ToArray
    End Function

    ' ------------------------------------------------------------------ purchasing

    <Fact>
    Public Sub PembelianShowsTheSupplierLinesWithDiscountAndPpn()
        ' Two purchase documents fall in March, but T6P2 belongs to supplier T6S9. With the
        ' supplier box set to T6S1, only T6P1's two lines should reach the report.
        Sql("INSERT INTO msupplier (Kode, Nama, Prsh) VALUES ('T6S1', 'Supplier Enam', '1');" &
            "INSERT INTO trseftop (STPICD, PrshCd, STPDocDate, ERPNo, STPDocNo, referenceno) VALUES ('T6P1', '1', '2024-03-05', 'T6S1', 'D1', 'N1'), ('T6P2', '1', '2024-03-06', 'T6S9', 'D2', 'N2');" &
            "INSERT INTO trseftopd (STPICD, itmcd, itmdsc, uom, qty, qty2, itmdisc, itmprice, itmppn) VALUES " &
            "('T6P1', 'I1', 'Barang A', 'PCS', 10, 0, 10, 5000, 10), ('T6P1', 'I2', 'Barang B', 'PCS', 2, 0, 0, 1000, 0), ('T6P2', 'I3', 'Barang C', 'PCS', 1, 0, 0, 1, 0)")
        Dim f = Open(Of FrmLapPembelianPrint)()
        ' Control values, clicks and the viewer are all touched inside Run, as in every test here,
        ' so the form is worked from the thread that owns it.
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.CBoSup.Text = "T6S1"
                f.BtnPreview.PerformClick()
                Dim rows = ReportTable(f.CRptV, "DTLapPembelian").Rows.Cast(Of DataRow).ToList
                Assert.Equal(2, rows.Count)
                ' Line I1 is 10 × 5000 = 50000 less its 10 % discount, giving 45000. Its 10 % PPN
                ' is 4500, and Dpp is 45000 − 4500 = 40500.
                Dim a = rows.First(Function(r) r("Kdbrg") = "I1")
                Assert.Equal(45000D, CDec(a("Jml")))
                Assert.Equal(4500D, CDec(a("NPpn")))
                Assert.Equal(40500D, CDec(a("Dpp")))
                ' A line without discount still gets its amount (JmlDisc 0).
                Assert.Equal(2000D, CDec(rows.First(Function(r) r("Kdbrg") = "I2")("Jml")))
                ' The report's Judul parameter carries the supplier text typed into the box.
                Assert.Equal("T6S1", ReportDocumentOf(f.CRptV).ParameterValues("Judul"))
            End Sub)
    End Sub

    <Fact>
    Public Sub PembelianListsALineWithoutQuantityAndTheDocumentsAfterIt()
        ' T6P0's line has NULL qty and qty2, yet it is expected in the report with quantity 0.
        ' T6P1, dated after it, must still appear with 2 × 1000 = 2000, so a null quantity neither
        ' stops the read nor drops the line.
        Sql("INSERT INTO trseftop (STPICD, PrshCd, STPDocDate, ERPNo, STPDocNo, referenceno) VALUES ('T6P0', '1', '2024-03-04', 'T6S1', 'D0', 'N0'), ('T6P1', '1', '2024-03-05', 'T6S1', 'D1', 'N1');" &
            "INSERT INTO trseftopd (STPICD, itmcd, itmdsc, uom, qty, qty2, itmdisc, itmprice, itmppn) VALUES ('T6P0', 'I0', 'Barang Nol', 'PCS', NULL, NULL, 0, 1000, 0), ('T6P1', 'I1', 'Barang A', 'PCS', 2, 0, 0, 1000, 0)")
        Dim f = Open(Of FrmLapPembelianPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                Dim rows = ReportTable(f.CRptV, "DTLapPembelian").Rows.Cast(Of DataRow).ToList
                Assert.Equal(0D, CDec(rows.Single(Function(r) r("Kd") = "T6P0")("Qty")))
                Assert.Equal(2000D, CDec(rows.Single(Function(r) r("Kd") = "T6P1")("Jml")))
            End Sub)
    End Sub

    <Fact>
    Public Sub PembelianWithASupplierTextMatchingNoRowListsEverySupplier()
        ' Only one line exists, for supplier T6S1, and the box is then given text that names no
        ' supplier.
        Sql("INSERT INTO trseftop (STPICD, PrshCd, STPDocDate, ERPNo, STPDocNo, referenceno) VALUES ('T6P1', '1', '2024-03-05', 'T6S1', 'D1', 'N1');" &
            "INSERT INTO trseftopd (STPICD, itmcd, itmdsc, uom, qty, qty2, itmdisc, itmprice, itmppn) VALUES ('T6P1', 'I1', 'Barang A', 'PCS', 2, 0, 0, 1000, 0)")
        Dim f = Open(Of FrmLapPembelianPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.CBoSup.Text = "T6 tidak ada"
                f.BtnPreview.PerformClick()
                ' Supplier text with no match applies no supplier filter, so T6P1 is still listed
                ' exactly once. The cursor must also be back to the default after the preview.
                Assert.Single(Baris(f.CRptV, "DTLapPembelian", "Kd", "T6P1"))
                Assert.Equal(Cursors.Default, f.Cursor)
            End Sub)
    End Sub

    <Fact>
    Public Sub PembelianRefusesAStartDateAfterTheEndDate()
        Dim f = Open(Of FrmLapPembelianPrint)()
        Run(Sub()
                f.Dtp1.Value = #4/1/2024# : f.Dtp2.Value = #3/1/2024#
                f.BtnPreview.PerformClick()
                ' A start date after the end date puts a message on Dtp1's error provider and
                ' leaves the viewer without a report.
                Assert.NotEqual("", f.ErrProv.GetError(f.Dtp1))
                Assert.Null(f.CRptV.ReportSource)
            End Sub)
    End Sub

    <Fact>
    Public Sub OutSPembelianSingleDateTakesOneDayOnly()
        ' Two receiving lines for supplier T6S1 fall on 5 and 6 March, with a unit, an item name
        ' and a 500 payment recorded against nota T6N1 only.
        Sql("INSERT INTO supplier (Kd_Aktif, KD_Sup, Nm_Sup) VALUES ('1', 'T6S1', 'Sup Enam');" &
            "INSERT INTO penerimaanbrg (Kd_Pnrm, Kd_Sup, Kd_Aktif) VALUES ('T6R1', 'T6S1', '1');" &
            "INSERT INTO rincpenerimaanbrg (KD_Brg, TGL_SBeli, NoNota_S, Kd_Pnrm, QTY, Hrg_Beli, Diskon, KD_SJ, Kd_Unit) VALUES " &
            "('T6B1', '2024-03-05', 'T6N1', 'T6R1', 3, 1000, 100, 'T6R1', 'T6U'), ('T6B1', '2024-03-06', 'T6N2', 'T6R1', 1, 1000, 0, 'T6R1', 'T6U');" &
            "INSERT INTO barang (idbarang, Kd_Brg, Nm_Brg) VALUES ('T6B1', 'T6B1', 'Barang Enam');" &
            "INSERT INTO unit (Kd_Unit, Nm_Unit) VALUES ('T6U', 'PCS');" &
            "INSERT INTO t_stok_bayar_pmb (Nota_S, Nom_bayar, BRGKD, SJ) VALUES ('T6N1', 500, 'T6B1', 'T6R1')")
        Dim f = Open(Of FrmLapOutSPembelianPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.CBoSup.Text = "T6S1"
                f.BtnPreview.PerformClick()
                ' Over the whole month both lines appear. RBtn2 then switches to a single date and
                ' hides Dtp2, so the next preview covers 5 March alone and returns only the T6N1
                ' line.
                Assert.Equal(2, ReportTable(f.CRptV, "T1").Rows.Count)
                f.RBtn2.PerformClick()
                Assert.False(f.Dtp2.Visible)
                f.Dtp1.Value = #3/5/2024#
                f.BtnPreview.PerformClick()
                Dim r = ReportTable(f.CRptV, "T1").Rows.Cast(Of DataRow).Single
                ' HPP 900 matches Hrg_Beli 1000 less Diskon 100, and TOTAL 3000 matches QTY 3 ×
                ' Hrg_Beli 1000 without the discount. BAYAR 500 is the payment row tied to nota
                ' T6N1.
                Assert.Equal(900D, CDec(r("HPP")))
                Assert.Equal(3000D, CDec(r("TOTAL")))
                Assert.Equal(500D, CDec(r("BAYAR")))
                ' The supplier's code is read with the line, and its name found by it.
                Assert.Equal("T6S1", Convert.ToString(r("SupCode")))
                Assert.Equal("Sup Enam", Convert.ToString(r("NAMA")))
                Assert.IsType(Of RptFrmLapOutSPembelianPrint)(f.CRptV.ReportSource)
            End Sub)
    End Sub

    <Fact>
    Public Sub HutangOutstandingDropsOrdersFromJune2014AndPerlunasanListsReceipts()
        ' There are two orders for supplier T6H1: 9601, dated May 2014 with ptotal1 700 against
        ' ptotal 1000, and 9602, dated July 2014. Receipt T6RC refers to order 9601.
        Sql("INSERT INTO msupplier (PCode, PName) VALUES ('T6H1', 'Hutang Enam');" &
            "INSERT INTO puord (pcode, pdate, ptotal, ptotal1, pcode1) VALUES ('9601', '2014-05-10', 1000, 700, 'T6H1'), ('9602', '2014-07-01', 500, 500, 'T6H1');" &
            "INSERT INTO pureqdt (PCode, PQty, prcode) VALUES ('9601', 4, 'T6H1');" &
            "INSERT INTO purec (pcode, por) VALUES ('T6RC', '9601')")
        Dim f = Open(Of FrmLapHutangPrint)()
        Run(Sub()
                f.Dtp1.Value = #12/31/2014#
                f.CBoSup.Text = "Hutang Enam"
                f.BtnPreview.PerformClick()
                Dim h = ReportTable(f.CRptV, "DSPembelian")
                ' Without the outstanding box both orders are listed. With it, the report switches
                ' to RptFrmLapHutangPrint1 and keeps only 9601, dated before June 2014, shown with
                ' its ptotal1 of 700 rather than 1000.
                Assert.Equal(2, h.Rows.Count)
                f.ChkOutstanding.Checked = True
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptFrmLapHutangPrint1)(f.CRptV.ReportSource)
                ' Filtered rows are marked Deleted instead of being removed from the table, and
                ' reading a field of a deleted DataRow throws, so the RowState check must come
                ' first.
                Dim o = ReportTable(f.CRptV, "DSPembelian").Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted).ToList
                Assert.Equal("9601", o.Single()("PCode"))
                Assert.Equal(700D, CDec(o.Single()("PTotal")))
                ' The second radio button hides the outstanding box, and the preview then fills
                ' DSPenjualan. There, the row for order 9601 carries the receipt code T6RC in its
                ' PTotal column.
                f.RBtn2.Checked = True
                Assert.False(f.ChkOutstanding.Visible)
                f.BtnPreview.PerformClick()
                Dim p = ReportTable(f.CRptV, "DSPenjualan")
                Assert.Equal("T6RC", p.Select("PCode = '9601'")(0)("PTotal"))
                Assert.Equal(2, p.Rows.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub PemasukkanListsEveryReceiptAndPricesPurchasesWithoutPot()
        ' The supplier row's Description is the same name the tpb line holds in Sup. tpb holds a
        ' priced purchase line with a 10 % DisPersen and IdPrint Price; tpk holds a plain line.
        Sql("INSERT INTO supplier (Reff, Description) VALUES ('T6SP', 'Sup Pemasukan');" &
            "INSERT INTO tpb (Invoice, Date, No, Reff, Terima, Harga, Disc, Jenis, Sup, DisPersen, IdPrint) VALUES ('T6I1', '2024-03-05', '1', 'R1', 2, 11000, 0, 'SP', 'Sup Pemasukan', 10, 'Price');" &
            "INSERT INTO tpk (Invoice, Date, No, Reff, Terima, Harga, Disc, Jenis) VALUES ('T6I2', '2024-03-06', '2', 'R2', 1, 500, 0, 'Nota')")
        Dim f = Open(Of FrmLapPemasukkanPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                ' Unfiltered, both T6I1 from tpb and T6I2 from tpk are listed, and the T6I
                ' substring match in Baris catches them together.
                Assert.Equal(2, Baris(f.CRptV, "DT_LapGeneral", "TypeInv", "T6I").Length)
                ' Ticking ChkPembelian enables the supplier box and switches the next preview to
                ' the purchase-only report, RptFrmLapPemasukanPrint1.
                f.ChkPembelian.Checked = True
                Assert.True(f.CBoSup.Enabled)
                f.CBoSup.Text = "Sup Pemasukan"
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptFrmLapPemasukanPrint1)(f.CRptV.ReportSource)
                ' 2 x 11000 less 10 % is 19800; a Price line from 2019 on is divided by 1.1.
                Dim r = Baris(f.CRptV, "DT_LapGeneral", "TypeInv", "T6I1").Single
                Assert.Equal(18000D, Math.Round(CDec(r("Subtot")), 2))
            End Sub)
    End Sub

    ' ------------------------------------------------------------------ stock and sales

    <Fact>
    Public Sub PengeluaranListsWarehouseIssues()
        ' One warehouse issue, T6K1, is linked through opname code T6O1 to a detail line of 5
        ' units for target project T6PR.
        Sql("INSERT INTO t_sdtpdkeluar (Tgl_Bukti, No_Bukti, Kode_Opname, Status_Revisi) VALUES ('2024-03-05', 'T6K1', 'T6O1', '');" &
            "INSERT INTO t_dpdkeluar (Kode_Opname, Kode_Proyek_Tujuan, Nama_Proyek_Tujuan, Kode_Produk, Nama_Produk, Qty, Satuan, Kode_Gudang) VALUES ('T6O1', 'T6PR', 'Proyek', 'T6X', 'Produk', 5, 'PCS', '316')")
        Dim f = Open(Of FrmLapPengeluaranPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                Dim r = Baris(f.CRptV, "DT", "No_Bukti", "T6K1").Single
                ' Kode_Proyek comes out as a slash followed by Kode_Proyek_Tujuan, with nothing
                ' before the slash for this row.
                Assert.Equal("/T6PR", r("Kode_Proyek"))
                Assert.Equal(5D, CDec(r("Qty")))
            End Sub)
    End Sub

    <Fact>
    Public Sub COPeriodAndNoPriceReportsTakeTheGroupsTransactions()
        ' The account row is in the Administrator category and flagged as consignment. The
        ' transaction's groups value is also Administrator, and its custid is XXXT6C1, the account
        ' code with three more characters in front.
        Sql("INSERT INTO chartofaccount (def, name, category, consigment) VALUES ('T6C1', 'Cust Konsinyasi', 'Administrator', '1');" &
            "INSERT INTO transaksi (trid, trnumb, trdate, custid, custaddress, value4, cost, paytype, payamount, discval1, groups) VALUES (96001, 'T6TR1', '2024-03-05 10:00', 'XXXT6C1', '0', 'C', 100, 'T', 50, 0, 'Administrator');" &
            "INSERT INTO transaksiitem (trid, cdscode, qty, discval1, instockval) VALUES (96001, 'T6K', 2, 0, 2)")
        Dim f = Open(Of FrmLapCOPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptFrmLapCOPrintA)(f.CRptV.ReportSource)
                Dim r = Baris(f.CRptV, "DTLapPenjualan", "noref", "T6TR1").Single
                ' The customer name still resolves from account T6C1 despite the extra characters
                ' in custid. Ticking CBoxPrice then switches the next preview to the no-price
                ' report.
                Assert.Equal("Cust Konsinyasi", r("Pelanggan"))
                f.CBoxPrice.Checked = True
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptFrmLapCOPrint1A)(f.CRptV.ReportSource)
            End Sub)
    End Sub

    <Fact>
    Public Sub PenjualanDetilAndRekapShowTheSalesLines()
        ' Two sales lines of voucher T36LV fall on 5 and 6 March. T36LN1 has two detail rows of 2
        ' and 1 QPC at HJ 1000; T36LN2 has one row of 1 QPC plus 36 QDOS at HJ 2000.
        Sql("INSERT INTO salesm (Nama, No_VC) VALUES ('T36 Voucher', 'T36LV');" &
            "INSERT INTO salesd (No, F_Cust, Tgl, Kd_B, Merk, VC, M_modal, HJ, Kode) VALUES " &
            "('T36LN1', 'T36LC', '2024-03-05', 'T36LB1', 'Merk A', 'T36LV', 'T', 1000, 'K1'), ('T36LN2', 'T36LC', '2024-03-06', 'T36LB2', 'Merk B', 'T36LV', '', 2000, 'K2');" &
            "INSERT INTO salesdd (No, Kd_B, f_Cust, QPC, QDOS, No_Faktur) VALUES " &
            "('T36LN1', 'T36LB1', 'T36LC', 2, 0, 'F1'), ('T36LN1', 'T36LB1', 'T36LC', 1, 0, 'F1'), ('T36LN2', 'T36LB2', 'T36LC', 1, 36, 'F2')")
        Dim f = Open(Of FrmLapPenjualanPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptFrmLapPenjualan)(f.CRptV.ReportSource)
                Dim a = Baris(f.CRptV, "TDSLapPenjualan", "No", "T36LN1").Single
                ' T36LN1's detail rows are summed, 2 + 1 = 3 QPC, and Netto is 3 × 1000 = 3000.
                Assert.Equal(3D, CDec(a("QPC")))
                Assert.Equal(3000D, CDec(a("Netto")))
                Assert.Equal("K1", a("Kode"))
                ' 36 QDOS make one QPC from 2014-03-11 on.
                Dim b = Baris(f.CRptV, "TDSLapPenjualan", "No", "T36LN2").Single
                ' The 1 QPC plus the 36 QDOS counted as one more gives 2, and Netto is 2 × 2000 =
                ' 4000.
                Assert.Equal(2D, CDec(b("QPC")))
                Assert.Equal(4000D, CDec(b("Netto")))
                ' RBtn2 selects the recap report, which takes the single day in Dtp1. Only the 5
                ' March line, T36LN1, remains among the T36L rows.
                f.RBtn2.Checked = True
                f.Dtp1.Value = #3/5/2024#
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptFrmLapPenjualanO)(f.CRptV.ReportSource)
                Assert.Equal(1, Baris(f.CRptV, "TDSLapPenjualan", "No", "T36L").Length)
            End Sub)
    End Sub

    <Fact>
    Public Sub PenjualanListsASaleWithoutPriceAtZero()
        ' HJ is NULL for the only line.
        Sql("INSERT INTO salesm (Nama, No_VC) VALUES ('T36 Voucher', 'T36LV');" &
            "INSERT INTO salesd (No, F_Cust, Tgl, Kd_B, Merk, VC, M_modal, HJ, Kode) VALUES ('T36LN1', 'T36LC', '2024-03-05', 'T36LB1', 'Merk A', 'T36LV', 'T', NULL, 'K1');" &
            "INSERT INTO salesdd (No, Kd_B, f_Cust, QPC, QDOS, No_Faktur) VALUES ('T36LN1', 'T36LB1', 'T36LC', 2, 0, 'F1')")
        Dim f = Open(Of FrmLapPenjualanPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                ' A null price comes through as 0 rather than leaving the line out.
                Assert.Equal(0D, CDec(Baris(f.CRptV, "TDSLapPenjualan", "No", "T36LN1").Single()("HJ")))
            End Sub)
    End Sub

    <Fact>
    Public Sub PenjualanRekapTakesADayAfterTheHiddenEndDate()
        Sql("INSERT INTO salesm (Nama, No_VC) VALUES ('T36 Voucher', 'T36LV');" &
            "INSERT INTO salesd (No, F_Cust, Tgl, Kd_B, Merk, VC, M_modal, HJ, Kode) VALUES ('T36LN1', 'T36LC', '2024-03-05', 'T36LB1', 'Merk A', 'T36LV', 'T', 1000, 'K1');" &
            "INSERT INTO salesdd (No, Kd_B, f_Cust, QPC, QDOS, No_Faktur) VALUES ('T36LN1', 'T36LB1', 'T36LC', 2, 0, 'F1')")
        Dim f = Open(Of FrmLapPenjualanPrint)()
        Run(Sub()
                ' Dtp2 is set earlier than Dtp1 before switching to the recap, where Dtp2 is
                ' hidden. The start-after-end check must then not fire, and both ends of the
                ' Periode parameter must read 5 March.
                f.Dtp2.Value = #3/1/2024#
                f.RBtn2.Checked = True
                f.Dtp1.Value = #3/5/2024#
                f.BtnPreview.PerformClick()
                Assert.Equal("", f.ErrProv.GetError(f.Dtp1))
                Assert.Single(Baris(f.CRptV, "TDSLapPenjualan", "No", "T36LN1"))
                Assert.Equal("05-Mar-2024 s/d 05-Mar-2024", ReportDocumentOf(f.CRptV).ParameterValues("Periode"))
            End Sub)
    End Sub

    <Fact>
    Public Sub SJListsTheDeliveryNoteLinesOfAllOrOneCustomer()
        ' Delivery note T36LS1, for customer T36LC, has two lines, the first at a 10 % discount.
        ' T36LS2 is for T36LX, which has no mstcus row.
        Sql("INSERT INTO mstcus (Kode, Nama, idstatus) VALUES ('T36LC', 'Cust SJ', '1');" &
            "INSERT INTO tr_sj (sj_no, sj_comp, sj_date, sj_cusid, sj_addr, sj_descp) VALUES ('T36LS1', '1', '2024-03-05 10:00', 'T36LC', 'Jl. A', 'Kirim'), ('T36LS2', '1', '2024-03-06', 'T36LX', 'Jl. B', '');" &
            "INSERT INTO tr_sjdt (sjd_doc, sjd_comp, sjd_row, sjd_itemid_a, sjd_item, it_unit, sjd_qty, sjd_price, sjd_amount, sjd_discprc) VALUES " &
            "('T36LS1', '1', 1, 'B1', 'Barang 1', 'PCS', 3, 100, 300, 10), ('T36LS1', '1', 2, 'B2', 'Barang 2', 'PCS', 1, 50, 50, 0), ('T36LS2', '1', 1, 'B1', 'Barang 1', 'PCS', 1, 100, 100, 0)")
        Dim f = Open(Of FrmLapSJPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                ' Without a customer, all three lines are listed, including the one whose customer
                ' has no master row.
                Assert.Equal(3, Baris(f.CRptV, "DtTable", "Nota", "T36LS").Length)
                ' 3 x 100 gross, the price less 10 %.
                Dim r = Baris(f.CRptV, "DtTable", "Nota", "T36LS1").First(Function(x) x("Kdbr") = "B1")
                ' NamaK comes from mstcus through the note's customer code.
                Assert.Equal("Cust SJ", r("NamaK"))
                ' The value is read by column position, so a change to DtTable's column order
                ' moves it.
                Assert.Equal(300D, CDec(r(34)))
                Assert.Equal(90D, CDec(r("HJ")))
                ' Filtering to T36LC leaves both lines of T36LS1 and nothing else in the table.
                f.CBoCus.Text = "T36LC"
                f.BtnPreview.PerformClick()
                Assert.Equal(2, Baris(f.CRptV, "DtTable", "Nota", "T36LS1").Length)
                Assert.Equal(2, ReportTable(f.CRptV, "DtTable").Rows.Count)
            End Sub)
    End Sub

    ' ------------------------------------------------------------------ receivables

    Private Sub PiutangData()
        ' Shared data for both receivables tests. Customer T6CU has a 1000 entry matched for 400
        ' under voucher TT/001 with remark Lunas. Code T6XX has a 300 entry with no account, whose
        ' matching row has no voucher and amount 0.
        Sql("INSERT INTO csar (NAME, CODE, DBCODE) VALUES ('Cust Piutang', 'T6CU', '1');" &
            "INSERT INTO mcus (TDATE, JULIANDATE, SPC, SSPC, AMOUNT, REFERENCE, ACCOUNT, DBCODE, RATE) VALUES " &
            "('2024-03-05', 1, 'T6CU', 'SS1', 1000, 'T6REF', '1100', '1', 1), ('2024-03-06', 2, 'T6XX', 'SS2', 300, 'T6REF2', NULL, '1', 1);" &
            "INSERT INTO `match` (VOUCHER, SREFERENCE, REF, MatchingNo, AMOUNT) VALUES ('TT/001', 'T6REF', 'T6REF', 'T6M1', 400), (NULL, 'T6REF2', 'T6REF0', 'T6M0', 0);" &
            "INSERT INTO mmatch (MatchingNo, Remark) VALUES ('T6M1', 'Lunas')")
    End Sub

    <Fact>
    Public Sub PiutangTagihanWithAndWithoutCustomer()
        PiutangData()
        Dim f = Open(Of FrmLapPiutangPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                ' A matching without voucher does not end the read.
                Assert.Equal(1, Baris(f.CRptV, "TDS", "SPC", "T6XX").Length)
                ' SPC holds the customer code; SSPC the form code (hidden: empty here), a dash and the row's SSPC.
                Dim r = Baris(f.CRptV, "TDS", "SPC", "T6CU").Single
                Assert.Equal("-SS1", r("SSPC"))
                ' CAmount is the entry's 1000 AMOUNT.
                Assert.Equal(1000D, CDec(r("CAmount")))
                ' BAmount is compared after rounding to six places, since 1 / 1.1 is not exact in
                ' floating point.
                Assert.Equal(Math.Round(1 / 1.1, 6), Math.Round(CDbl(r("BAmount")), 6))
                ' The customer box takes the name here, not the code, and the report then holds
                ' only T6CU's row.
                f.CBoCus.Text = "Cust Piutang"
                f.BtnPreview.PerformClick()
                Assert.Equal(1, ReportTable(f.CRptV, "TDS").Rows.Count)
                Assert.IsType(Of RptFrmLapPiutang)(f.CRptV.ReportSource)
            End Sub)
    End Sub

    <Fact>
    Public Sub PiutangBayarShowsTheMatchedAmount()
        PiutangData()
        Dim f = Open(Of FrmLapPiutangPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                ' RBtn2 selects the payment report, RptFrmLapPerlunasan, filtered to the one
                ' customer.
                f.RBtn2.Checked = True
                f.CBoCus.Text = "Cust Piutang"
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptFrmLapPerlunasan)(f.CRptV.ReportSource)
                Dim r = ReportTable(f.CRptV, "TDS").Rows.Cast(Of DataRow).Single
                ' BALANCE is the 400 matched against T6REF, and SREF is a dash followed by the
                ' matching's remark from mmatch.
                Assert.Equal(400D, CDec(r("BALANCE")))
                Assert.Equal("T6CU", r("SPC"))
                Assert.Equal("-SS1", r("SSPC"))
                Assert.Equal("-Lunas", r("SREF"))
                ' Moving the start date past the 31 March end date puts the message Tanggal Tdk
                ' Valid on Dtp1.
                f.Dtp1.Value = #4/1/2024#
                f.BtnPreview.PerformClick()
                Assert.Equal("Tanggal Tdk Valid", f.ErrProv.GetError(f.Dtp1))
            End Sub)
    End Sub

    <Fact>
    Public Sub ARAgingPutsBalancesInDayBucketsAndSubtractsConsignmentCredit()
        ' T6A1 is billed 1000 on 1 May, pays 200 on 16 May and gets a 100 KONS credit on 1 June.
        ' T6A2 is billed 500 on 20 June. Both share group CC1.
        Sql("INSERT INTO weltevik_ref_pelanggan (fn_pelanggan_ID, fn_pelanggan_name, fn_group_ID, fn_kind_visit) VALUES ('T6A1', 'Aging Satu', 'CC1', 1), ('T6A2', 'Aging Dua', 'CC1', 1);" &
            "INSERT INTO weltevik_tr_piutang (fn_pelanggan_ID, fd_tanggal, fm_debit, fm_credit, fs_jenis) VALUES " &
            "('T6A1', '2024-05-01', 1000, 0, ''), ('T6A1', '2024-05-16', 0, 200, ''), ('T6A1', '2024-06-01', 0, 100, 'KONS'), ('T6A2', '2024-06-20', 500, 0, '')")
        Dim f = Open(Of FrmLapARAging)()
        Run(Sub()
                f.DTPTgl1.Value = #6/30/2024#
                ' An empty customer box lists every customer, in report RptARAging2.
                f.CBoPelanggan.Text = ""
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptARAging2)(f.CRptV.ReportSource)
                Dim a = Baris(f.CRptV, "rptCustomer", "fs_pelanggan_Name", "Aging Satu").Single
                ' Last paid 45 days before the date: the 800 left lands in 31-60; the KONS credit comes off.
                Assert.Equal(45, CInt(a("KindDuration")))
                Assert.Equal(800D, CDec(a("amount_31_60")))
                Assert.Equal(700D, CDec(a("AmtRenicong")))
                ' T6A2's 500 is 10 days old on 30 June, so it sits in the 01–30 column.
                Assert.Equal(500D, CDec(Baris(f.CRptV, "rptCustomer", "fs_pelanggan_Name", "Aging Dua").Single()("amount_01_30")))
                ' Choosing customer T6A2 with RBtnJ2 gives RptARAging4 with that customer alone.
                f.CBoPelanggan.Text = "T6A2"
                f.RBtnJ2.Checked = True
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptARAging4)(f.CRptV.ReportSource)
                Assert.Equal("T6A2", ReportTable(f.CRptV, "rptCustomer").Rows.Cast(Of DataRow).Single()("fn_pelanggan"))
            End Sub)
    End Sub

    ' ------------------------------------------------------------------ production

    <Fact>
    Public Sub SPKTakesTheWarehouseOrdersOfTheChosenKind()
        ' One production order, T6SPK1, has a Packing line and a Cetak line.
        Sql("INSERT INTO produksi_header (kode, gudang, tanggal_serah) VALUES ('T6SPK1', '01', '2024-03-05');" &
            "INSERT INTO produksi_detail (kode_buat, master, jenis, nama, model, qty, satuan) VALUES ('T6SPK1', 'M', 'Packing', 'Kotak', 'A', 5, 'PCS'), ('T6SPK1', 'M', 'Cetak', 'Label', 'B', 2, 'PCS')")
        Dim f = Open(Of FrmLapSPKPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                ' With no kind chosen both lines appear; setting the kind to Packing keeps only
                ' Kotak.
                Assert.Equal(2, Baris(f.CRptV, "Produksi", "kode_buat", "T6SPK1").Length)
                f.CBoxJenis.Text = "Packing"
                f.BtnPreview.PerformClick()
                Assert.Equal("Kotak", Baris(f.CRptV, "Produksi", "kode_buat", "T6SPK1").Single()("nama"))
            End Sub)
    End Sub

    <Fact>
    Public Sub SupplyMaterialOutstandingCountsUnpostedOnly()
        ' Two detail lines belong to the same supply order: 5 KG not posted and 3 KG posted.
        Sql("INSERT INTO mtjsupplymaterialhead (pdptrno, det_pdp_tanggal, kode_pdp, shift_number) VALUES ('T6TR', '2024-03-05', 'PDP1', 1);" &
            "INSERT INTO mtjsupplymaterialdetail (idmtjki, trno, hasilproduksi_number, lokasi_penyimpanan, item_id, item_name, jumlah, satuan, posting) VALUES " &
            "(1, 'T6TR', 1, '01', 'IT', 'Item', 5, 'KG', 'No'), (2, 'T6TR', 1, '01', 'IT', 'Item', 3, 'KG', 'Yes')")
        Dim f = Open(Of FrmLapSupplyMaterialPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                ' Without the outstanding box both quantities are listed; ticking it leaves only
                ' the unposted 5.
                Assert.Equal({3D, 5D}, ReportTable(f.CRptV, "tbl_data").Rows.Cast(Of DataRow).Select(Function(r) CDec(r("Jumlah"))).OrderBy(Function(x) x).ToArray)
                f.ChkBoxOutstanding.Checked = True
                f.BtnPreview.PerformClick()
                Assert.Equal(5D, CDec(ReportTable(f.CRptV, "tbl_data").Rows.Cast(Of DataRow).Single()("Jumlah")))
            End Sub)
    End Sub

    <Fact>
    Public Sub PengeluaranMaterialSummaryAndDetailPerLocation()
        ' The same material, T6 Kain, is issued at two locations: 8 realised of 10 needed at T6L1,
        ' and 5 of 5 at T6L2.
        Sql("INSERT INTO mst_lokasi (kode_lok, nama_lok, alias_lok) VALUES ('T6L1', 'Lokasi Satu', '01'), ('T6L2', 'Lokasi Dua', '01');" &
            "INSERT INTO pengeluaran_mtrl (kode_cab, no_order, nm_mtrl, kebutuhan_mtrl, kode_lok, rlz, tgl) VALUES " &
            "('01', 'T6O1', 'T6 Kain', 10, 'T6L1', 8, '2024-03-05'), ('01', 'T6O2', 'T6 Kain', 5, 'T6L2', 5, '2024-03-06')")
        Dim f = Open(Of FrmLapPengeluaranMaterialPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                ' The summary merges the material across locations, so rlz is 8 + 5 = 13.
                Assert.Equal(13D, CDec(Baris(f.CRptV, "SELECT", "nm_mtrl", "T6 Kain").Single()("rlz")))
                ' RBtn2 shows the location box. Choosing T6L2 switches to the per-location report,
                ' which carries that location's name.
                f.RBtn2.PerformClick()
                Assert.True(f.CBoLok.Visible)
                f.CBoLok.Text = "T6L2"
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptFrmLapPengeluaranMaterialPrint2)(f.CRptV.ReportSource)
                Assert.Equal("Lokasi Dua", Baris(f.CRptV, "SELECT", "nm_mtrl", "T6 Kain").Single()("nama_lok"))
            End Sub)
    End Sub

    <Fact>
    Public Sub PemakaianMaterialBomReportSumsTheBomCards()
        ' Two BOM cards for T6BM fall on 5 and 6 March with results 7 and 3, both on machine 96 at
        ' location T6LG.
        Sql("INSERT INTO tbl_barang_master (kode_barang, nama_barang, satuan_dasar) VALUES ('T6BM', 'Bahan Enam', 'KG');" &
            "INSERT INTO tbl_kartu_proses_produksi_pot (kode_barang, hasil, kode_mesin, kode_lokasi, no_label, NA, flag, tgl_proses) VALUES " &
            "('T6BM', 7, 96, 'T6LG', 'L1', 'N', 'BOM', '2024-03-05'), ('T6BM', 3, 96, 'T6LG', 'L2', 'N', 'BOM', '2024-03-06');" &
            "INSERT INTO tbl_mesin (kode_mesin, nama_mesin) VALUES (96, 'Mesin Enam');" &
            "INSERT INTO tbl_lokasi_gudang (kode_lokasi, nama_lokasi) VALUES ('T6LG', 'Gudang Enam')")
        Dim f = Open(Of FrmLapPemakaianMaterialPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/10/2024#
                ' RBtn3 selects the BOM report. Both cards fall inside 1 to 10 March, so berat is
                ' 7 + 3 = 10.
                f.RBtn3.PerformClick()
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptFrmLapPemakaianMaterialPrint3)(f.CRptV.ReportSource)
                Dim r = Baris(f.CRptV, "TABEL2", "kode_notrans", "T6BM").Single
                Assert.Equal(10D, CDec(r("berat")))
                ' nama_produk carries the machine's name, not the item's.
                Assert.Equal("Mesin Enam", r("nama_produk"))
            End Sub)
    End Sub

    <Fact>
    Public Sub PemakaianToolsTakesMapConversionsInThePeriod()
        ' One conversion on 5 March, with code XMAPX, which contains MAP, covers product 96 with
        ' quantity 9. dproduk supplies its code T6PK.
        Sql("INSERT INTO invenkonversi (lastinvhaudate, lastinvcode, produkid, add2wohid, qty) VALUES ('2024-03-05', 'XMAPX', 96, 0, 9);" &
            "INSERT INTO dproduk (produkid, produkcode, produkname) VALUES (96, 'T6PK', 'Tool Enam')")
        Dim f = Open(Of FrmLapPemakaianToolsPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                f.BtnPreview.PerformClick()
                ' The conversion's quantity comes through unchanged as VQty.
                Assert.Equal(9D, CDec(Baris(f.CRptV, "tbl_FrmLapProduksi1", "VProdukCode", "T6PK").Single()("VQty")))
            End Sub)
    End Sub

    <Fact>
    Public Sub OutStandingProduksiPerMonthPutsTheQuantityUnderItsStage()
        ' One SK row puts 4 KG of form 96 at stage DYEING, with 10 in KetGrade.
        Sql("INSERT INTO tblapproduksi (Transaksi, Id, Ur, Tglpro, Keterangan, KodeSat, KetGrade, Pemilik, Qty, nodo) VALUES ('SK', 'DYEING', 96, '20240305', 'Kain', 'KG', 10, 'P', 4, 1)")
        Dim f = Open(Of FrmLapOutStandingProduksiPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/31/2024#
                ' RBtn2 selects the per-month report up to 31 March.
                f.RBtn2.PerformClick()
                f.BtnPreview.PerformClick()
                Dim r = Baris(f.CRptV, "DtLapFrmProduksi", "Urur", "96").Single
                ' Stage and quantity are read by column positions 9 and 10, so they follow the
                ' table's column order.
                Assert.Equal("DYEING", r(9))
                Assert.Equal(4D, CDec(r(10)))
                ' The expected title formats the date with the same pattern and current culture as
                ' the form, so the month name matches on any locale.
                Assert.Equal("PER BULAN : " & #3/31/2024#.ToString("dd/MMMM/yyyy"), ReportDocumentOf(f.CRptV).ParameterValues("JdlLap2"))
            End Sub)
        ' Delivered 6 of the grade's 10: the form stays outstanding; 4 more cover it, and it leaves the report.
        Sql("INSERT INTO tblapproduksi (Transaksi, Ur, UrFrm, Tglpro, Jumlah) VALUES ('SJ', 96, 'J1', '20240310', 6)")
        ' The form stays open between these previews, and each preview must reflect the rows
        ' inserted since the one before.
        Run(Sub()
                f.BtnPreview.PerformClick()
                ' Acukarex shows the 6 delivered so far.
                Assert.Equal(6D, CDec(Baris(f.CRptV, "DtLapFrmProduksi", "Urur", "96").Single()("Acukarex")))
            End Sub)
        Sql("INSERT INTO tblapproduksi (Transaksi, Ur, UrFrm, Tglpro, Jumlah) VALUES ('SJ', 96, 'J2', '20240320', 4)")
        Run(Sub()
                f.BtnPreview.PerformClick()
                ' After 6 + 4 = 10 delivered, no live row for form 96 remains; Deleted rows are
                ' skipped before reading Urur.
                Assert.Empty(ReportTable(f.CRptV, "DtLapFrmProduksi").Rows.Cast(Of DataRow).Where(Function(r) r.RowState <> DataRowState.Deleted AndAlso CStr(r("Urur")) = "96"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ProduksiHarianMakaroniAddsDrumAndPackSizes()
        ' One planned sub product, T6SC, sits at location 5, with drum 4x20 and kemas1 6x10.
        Sql("INSERT INTO prod_upload (tgl, plant, lokasi, pro_sub_code, qty_plan) VALUES ('2024-03-05', '01', '5', 'T6SC', 1);" &
            "INSERT INTO pro_base_sub (pro_sub_code, pro_sub_name, drum, kemas1) VALUES ('T6SC', 'Sub Enam', '4x20', '6x10')")
        Dim f = Open(Of FrmLapProduksiHarianPrint)()
        Run(Sub()
                f.Dtp1.Value = #3/1/2024# : f.Dtp2.Value = #3/31/2024#
                ' RBtn4 selects the macaroni report, RptLapFrmPHPrint4.
                f.RBtn4.PerformClick()
                f.BtnPreview.PerformClick()
                Assert.IsType(Of RptLapFrmPHPrint4)(f.CRptV.ReportSource)
                Dim r = Baris(f.CRptV, "TMP", "CPro", "T6SC").Single
                ' The two sizes are added, not multiplied: drum 4x20 gives 4 + 20 = 24 in kemas1,
                ' and kemas1 6x10 gives 6 + 10 = 16 in kemas2.
                Assert.Equal(24, CInt(r("kemas1")))
                Assert.Equal(16, CInt(r("kemas2")))
            End Sub)
    End Sub
End Class
