Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Work orders (FrmSPK, FrmSPKClose, FrmSPKkertas, FrmSPKPrint) and bills of materials (FrmBOM,
''' FrmBOMPrint) through their own forms, opened as FrmMain opens them.
''' </summary>
Public Class SpkBomTests
    Private Shared main As FrmMain

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this check for a successful login
    ''' runs before every test.
    ''' </summary>
    Public Sub New()
        Assert.True(Login())
    End Sub

    ' ---------------------------------------------------------------- FrmSPK

    <Fact>
    Public Sub WorkOrderOpensWithItsToolsAndTheElevenSteps()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                ' TBarMgr is read by reflection rather than through a member of the form.
                Dim mgr As UltraToolbarsManager = ReadMemberByReflection(frm, "TBarMgr")
                ' The first toolbar must hold these seven keys in this order; position 5, Tsave,
                ' is the tool clicked by index in the save test below.
                Assert.Equal(New String() {"TBtnBaru", "Trefresh", "Tcari", "Tprint", "Tclose", "Tsave", "Tdel"}, mgr.Toolbars(0).Tools.Cast(Of ToolBase).Select(Function(t) t.Key).ToArray)
                ' Save starts disabled on an empty form, and the load test below checks that it is
                ' enabled once an order is shown.
                Assert.False(mgr.Tools("Tsave").SharedProps.Enabled)
                Assert.True(mgr.Tools("Tprint").SharedProps.Enabled)
                ' DTProses holds the eleven process steps, from "1 WFT SCREEN" at row 0 to "11
                ' PACKING" at row 10.
                Dim steps As DataTable = ReadMemberByReflection(frm, "DTProses")
                Assert.Equal(11, steps.Rows.Count)
                Assert.Equal("1 WFT SCREEN", steps.Rows(0)("proses"))
                Assert.Equal("11 PACKING", steps.Rows(10)("proses"))
                ClickToolbarTool(frm, "Tclose")
                ' Tclose is expected to dispose the form, not just hide it.
                Assert.True(frm.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub WorkOrderNumberEnterShowsTheStoredOrderAndItsMaterials()
        ' Order 771 is stored with its machine code M771 and one material, while 772 is deleted so
        ' it stays unknown.
        Sql("DELETE FROM tbl_spk WHERE TrNo IN ('771', '772')")
        Sql("DELETE FROM tbl_spk_Bom WHERE TrnoSpk='771'")
        Sql("DELETE FROM tbl_mco WHERE TrNo='M771'")
        Sql("INSERT INTO tbl_mco (TrNo, NoMco) VALUES ('M771', 'MC-9')")
        Sql("INSERT INTO tbl_spk (TrNo, NOMC_Spk, TGGLTRX, BuMC, Bu, DtBat, NO_KD, NA_KD, TI_KD, Size, Stdu, Judul, Ukuran, Qty, NoCp, KET, UbahBahan, BuDesign) " &
            "VALUES ('771', 'M771', '2024-03-04', 'J2', 'CO-5', '2024-03-20', 'P-1', 'Kotak', 'Box', 12.5, 'PCS', 'Produk Jadi', '10x20', 300, 'Toko A', 'cepat', 'Y', 'D1')")
        Sql("INSERT INTO tbl_spk_Bom (TrnoSpk, Trno, NO_KD, NA_KD, St_Pjg, St_Lbr, Stdu, Sel, Appr) VALUES ('771', '1', 'K-1', 'Kertas', 70, 100, 'LBR', 1, 0)")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                frm.TBoxNo.Text = "771"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                Assert.Equal("P-1", frm.TBoxProduct.Text)
                Assert.Equal("Kotak", frm.TBoxNama.Text)
                Assert.Equal("CO-5", frm.TBoxCO.Text)
                Assert.Equal("Toko A", frm.TboxPelanggan.Text)
                ' The radio buttons follow the stored row, and RBtnJ2 matches its BuMC value J2.
                Assert.True(frm.RBtnJ2.Checked)
                Assert.True(frm.RBtn2.Checked)
                Assert.Equal(New Date(2024, 3, 20), frm.DtpKirim.Value.Date)
                Assert.Equal(1, frm.DtBom.Rows.Count)
                Assert.Equal("K-1", frm.DtBom.Rows(0)("Nama"))
                ' Row 4 of the steps takes the order's unit, PCS, as its result.
                Assert.Equal("PCS", frm.DTProses.Rows(4)("Hasil"))
                ' A loaded order enables Save, unlike the empty form in the first test.
                Assert.True(CType(ReadMemberByReflection(frm, "TBarMgr"), UltraToolbarsManager).Tools("Tsave").SharedProps.Enabled)

                ' An unknown number clears the form again (the error mark is cleared with it).
                frm.TBoxNo.Text = "772"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                ' An unknown number empties the number box, the product box and the materials
                ' table together.
                Assert.Equal("", frm.TBoxNo.Text)
                Assert.Equal("", frm.TBoxProduct.Text)
                Assert.Equal(0, frm.DtBom.Rows.Count)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub WorkOrderSaveReachesItsPeriodCheck()
        Sql("DELETE FROM tbl_spk WHERE TrNo='T36-1'")
        ' Only the columns the form needs to load the order are filled.
        Sql("INSERT INTO tbl_spk (TrNo, NO_KD, NA_KD, Qty, UbahBahan) VALUES ('T36-1', 'P-36', 'Dus', 10, 'Y')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                frm.TBoxNo.Text = "T36-1"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                ' Position 5 of the first toolbar is Tsave, going by the key order asserted in the
                ' first test.
                ClickEnabledFirstToolbarToolAt(CType(ReadMemberByReflection(frm, "TBarMgr"), UltraToolbarsManager), 5)
                ' ProsesData's period check (hidden F_Period) stops the save.
                Assert.True(AnyMessageContains("Tidak dapat Simpan/Ganti Data, Karena Sudah Beda Periode"))
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub WorkOrderWithTwoMachineCodesLoadsItsMaterials()
        Sql("DELETE FROM tbl_spk WHERE TrNo='T36-2'")
        Sql("DELETE FROM tbl_spk_Bom WHERE TrnoSpk='T36-2'")
        Sql("DELETE FROM tbl_mco WHERE TrNo IN ('T36-A', 'T36-B')")
        ' Two machine codes exist and each material line points to a different one, so a lookup by
        ' machine code can match more than one row.
        Sql("INSERT INTO tbl_mco (TrNo, NoMco) VALUES ('T36-A', 'MC-A'), ('T36-B', 'MC-B')")
        Sql("INSERT INTO tbl_spk (TrNo, NOMC_Spk, NO_KD, UbahBahan) VALUES ('T36-2', 'T36-B', 'P-36', 'Y')")
        Sql("INSERT INTO tbl_spk_Bom (TrnoSpk, Trno, MCO, NO_KD) VALUES ('T36-2', '1', 'T36-A', 'K-1'), ('T36-2', '2', 'T36-B', 'K-2')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                frm.TBoxNo.Text = "T36-2"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                ' A MySQL subquery that returns more than one row gives a message containing
                ' "Subquery", and the joined Messages serve as the failure text.
                Assert.False(AnyMessageContains("Subquery"), String.Join(" | ", Messages))
                ' Both materials must load, in line order: K-1, then K-2.
                Assert.Equal(New String() {"K-1", "K-2"}, frm.DtBom.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Nama"))).ToArray)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub WorkOrderComputesTheSheetCountFromTheTwoSizes()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                ' 5 and 12 in the two size boxes give 60 sheets, and the key raised on TBoxUJ1
                ' makes the form recompute.
                frm.TBoxUP1.Text = "5"
                frm.TBoxUJ1.Text = "12"
                RaiseKeyUp(frm.TBoxUJ1, Keys.D2)
                Assert.Equal("60", frm.TBoxJP.Text)
                ' A size that is not a number empties the sheet count instead of leaving 60.
                frm.TBoxUJ1.Text = "x"
                RaiseKeyUp(frm.TBoxUJ1, Keys.X)
                Assert.Equal("", frm.TBoxJP.Text)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub PaperCheckWithoutAProductIsRefusedAndWithOneOpensThePaperStock()
        ' KRT-1 is removed from mproduk, so the stock list opened for it has no rows.
        Sql("DELETE FROM mproduk WHERE kode='KRT-1'")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                ' Without a product the check is refused, and no stock form is opened yet.
                frm.BtnCek.PerformClick()
                Assert.True(AnyMessageContains("Produk belum dipilih"))
                frm.TBoxProduk1.Text = "KRT-1"
                frm.TBoxNama1.Text = "Kertas Art"
                frm.BtnCek.PerformClick()
                ' NewestMdiChild finds the FrmSPKkertas that the check opened under main.
                Dim paper = NewestMdiChild(Of FrmSPKkertas)(main)
                ' The stock form shows the code and the name joined by "-".
                Assert.Equal("KRT-1-Kertas Art", paper.TboxProduk.Text)
                Assert.Equal(0, paper.DtStok.Rows.Count)
                paper.Close()
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub PaperCheckListsTheProductsStockRows()
        Sql("DELETE FROM mproduk WHERE kode='T36-K'")
        ' The two stock rows of one product both use the current branch, KodeCabang, passed once
        ' as @p0.
        Sql("INSERT INTO mproduk (kode, nmproduk, kdcabang, stok, ttanggal, tbukti, ket, keterangan, Hpok) VALUES " &
            "('T36-K', 'Duplex', @p0, 40, '2024-05-01', 'B-1', 'masuk', '1', 5), ('T36-K', 'Duplex', @p0, 10, '2024-05-02', 'B-2', 'masuk', '2', 6)", KodeCabang)
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                frm.TBoxProduk1.Text = "T36-K"
                frm.TBoxNama1.Text = "Duplex"
                frm.BtnCek.PerformClick()
                Dim paper = NewestMdiChild(Of FrmSPKkertas)(main)
                ' DoEvents lets the stock form finish loading before its table is read.
                Application.DoEvents()
                Assert.False(AnyMessageContains("Error."), String.Join(" | ", Messages))
                ' The stock rows come in the order B-1, then B-2, which is also the order of their
                ' dates.
                Assert.Equal(New String() {"B-1", "B-2"}, paper.DtStok.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("nota"))).ToArray)
                Assert.Equal(New Date(2024, 5, 1), CDate(paper.DtStok.Rows(0)("tgl")))
                ' The keterangan column shows the row's ket value, 'masuk', not the value stored
                ' in keterangan.
                Assert.Equal("masuk", paper.DtStok.Rows(0)("keterangan"))
                ' The first stock row's 40 goes to the rows from the last: B-2 takes its 10, B-1 the 30 left.
                Assert.Equal(New Decimal() {30D, 10D}, paper.DtStok.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("saldo"))).ToArray)
                paper.Close()
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub CloseListShowsTheNewestOrdersAndTickingCloseStoresIt()
        ' Both orders are dated 2099, so they are the newest and head the list, with S-1 first as
        ' the later date.
        Sql("DELETE FROM spk_h WHERE NoSpk IN ('S-1', 'S-2')")
        Sql("DELETE FROM rawat_suplier WHERE Id=71")
        ' Supplier 71 gives S-1 its supplier name, and S-2 has none.
        Sql("INSERT INTO rawat_suplier (Id, Nama) VALUES (71, 'Pabrik Kertas')")
        Sql("INSERT INTO spk_h (NoSpk, Tanggal, QtyTerima, Close, Idsup) VALUES ('S-1', '2099-01-02', 50, 0, 71), ('S-2', '2099-01-01', 20, 0, NULL)")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                frm.BtnCLose.PerformClick()
                Dim closing = NewestMdiChild(Of FrmSPKClose)(main)
                Application.DoEvents()
                ' The settings of columns 5 and 6 are passed over on this 5-column list: no error box.
                Assert.False(AnyMessageContains("Error :"), String.Join(" | ", Messages))
                ' Row 0 is S-1, with its supplier's name in cell 1.
                Assert.Equal("S-1", closing.DtGrid.Rows(0).Cells(0).Text)
                Assert.Equal("Pabrik Kertas", closing.DtGrid.Rows(0).Cells(1).Text)
                ' Ticking the box: the cell becomes True and the grid reports the change. (Under Mono the
                ' stand-in grid doesn't see a checkbox cell as changed while it is edited, so the change
                ' is made as the grid makes it and the grid's CellChange handler is called.)
                Dim row = closing.DtGrid.Rows(0)
                ' The row is activated first, as it would be when a user ticks a cell.
                row.Activate()
                row.Cells("Close").Value = True
                InvokePrivateMethod(closing, "DtGrid_CellChange", closing.DtGrid, New Infragistics.Win.UltraWinGrid.CellEventArgs(row.Cells("Close")))
                ' Only S-1 is closed, and the user who ticked it, Ps_User, is stored as UpdBy.
                Assert.True(CBool(Sql("SELECT Close FROM spk_h WHERE NoSpk='S-1'")))
                Assert.Equal(Ps_User, Sql("SELECT UpdBy FROM spk_h WHERE NoSpk='S-1'"))
                Assert.False(CBool(Sql("SELECT Close FROM spk_h WHERE NoSpk='S-2'")))
                closing.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub MaterialProductEnterNamesItFromItsCurrentStockOrClearsAnUnknownCode()
        Sql("DELETE FROM stock WHERE kode_bhn='BH-5'")
        Sql("DELETE FROM det_sadr WHERE kode_bhn='BH-5'")
        Sql("INSERT INTO det_sadr (id_bhn, kode_bhn) VALUES (55, 'BH-5')")
        ' The stock row is valid from yesterday to tomorrow, so today falls inside it whenever the
        ' test runs.
        Sql("INSERT INTO stock (id_bhn, kode_bhn, jenis, datev, dater, hrg_dealer) VALUES (55, 'BH-5', 'Pelajar', CURDATE() - INTERVAL 1 DAY, CURDATE() + INTERVAL 1 DAY, 900)")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                frm.TBoxProduk1.Text = "BH-5"
                RaiseKeyUp(frm.TBoxProduk1, Keys.Enter)
                ' A known code fills the name box, which here shows the code BH-5 itself.
                Assert.Equal("BH-5", frm.TBoxNama1.Text)
                ' An unknown code clears both the code box and the name box.
                frm.TBoxProduk1.Text = "BH-X"
                RaiseKeyUp(frm.TBoxProduk1, Keys.Enter)
                Assert.Equal("", frm.TBoxProduk1.Text)
                Assert.Equal("", frm.TBoxNama1.Text)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ReuseRowDeleteRemovesTheOrdersOldBomLine()
        Sql("DELETE FROM vbom_dtl WHERE mo_number=773")
        ' Item 1 of order 773 appears twice, dated 2008 and 2009, beside item 2 dated 2008.
        Sql("INSERT INTO vbom_dtl (mo_number, item_no, mo_date) VALUES (773, 1, '2008-01-05'), (773, 2, '2008-01-05'), (773, 1, '2009-01-05')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                ' The number is typed without Enter, so no order is loaded and only the delete
                ' reads it.
                frm.TBoxNo.Text = "773"
                Dim r As DataRow = frm.DtProd.NewRow
                r("KODE") = "B-1"
                r("NAMA") = "Benang"
                ' Nomor 1 ties the grid row to item_no 1 of order 773.
                r("Nomor") = 1
                frm.DtProd.Rows.Add(r)
                frm.GrdBahanUlang.Rows(0).Activate()
                ' Deleting the grid row runs the form's delete handler, which shows the success
                ' message.
                frm.GrdBahanUlang.Rows(0).Delete()
                Assert.True(AnyMessageContains("Hapus detail item Benang berhasil dihapus"))
                frm.Close()
            End Sub)
        ' Of the three rows only the 2008 row of item 1 is deleted; item 2 and the 2009 row of
        ' item 1 remain, giving 2.
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM vbom_dtl WHERE mo_number=773")))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM vbom_dtl WHERE mo_number=773 AND item_no=1 AND mo_date < '2008-10-20'")))
    End Sub

    <Fact>
    Public Sub MaterialDownOnTheLastRowAddsTheNextNumberedRow()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                ' A key on the empty grid adds its first row (No "None"), then Down adds the rows after it.
                RaiseKeyUp(frm.GrdBahan, Keys.F2)
                ' For rows 0 and 1, Down from the I_Kode cell of the last row adds the next row,
                ' so three rows result.
                For n = 0 To 1
                    frm.GrdBahan.Rows(n).Activate()
                    frm.GrdBahan.ActiveRow.Cells("I_Kode").Activate()
                    RaiseKeyUp(frm.GrdBahan, Keys.Down)
                Next
                ' The first row keeps No "None" and an empty Row, while the rows added by Down are
                ' numbered 2 and 3, with Row 1 and 2.
                Assert.Equal(New String() {"None", "2", "3"}, frm.DtBom.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("No"))).ToArray)
                Assert.Equal(New String() {"", "1", "2"}, frm.DtBom.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Row"))).ToArray)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub PackagingOrderLoadsItsDesignRows()
        Sql("DELETE FROM tbl_spk WHERE TrNo='T49-1'")
        Sql("DELETE FROM tbl_design WHERE NO_TR='P-49'")
        ' PolaDipake 'Packaging' makes the form load the design rows whose NO_TR equals the
        ' order's product, P-49.
        Sql("INSERT INTO tbl_spk (TrNo, Bu, NO_KD, UbahBahan, PolaDipake) VALUES ('T49-1', 'CO-49', 'P-49', 'Y', 'Packaging')")
        Sql("INSERT INTO tbl_design (KD_D, KD_F, NA_TR, NO_TR, Stdu, QRCode, TGGLTRX, St_Pjg) VALUES ('D1', 'F1', 'CO-49', 'P-49', 'PBB', 'QR-49', '2024-06-01', 7)")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                frm.TBoxNo.Text = "T49-1"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                Assert.False(AnyMessageContains("Error ="), String.Join(" | ", Messages))
                Assert.Equal(1, frm.DtSJ.Rows.Count)
                ' The design's QRCode shows as No_Trans and its Stdu as Keterangan.
                Assert.Equal("QR-49", frm.DtSJ.Rows(0)("No_Trans"))
                Assert.Equal("PBB", frm.DtSJ.Rows(0)("Keterangan"))
                frm.Close()
            End Sub)
    End Sub

    ' ---------------------------------------------------------------- FrmSPKPrint

    <Fact>
    Public Sub PrintNumberCheckRefusesAnOrderNotInTheProductionList()
        ' A-882/01/24 is removed from spk_produksi, so the print form must refuse it.
        Sql("DELETE FROM spk_produksi WHERE Co_No='A-882/01/24'")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                ' Tprint on the order form opens FrmSPKPrint under main.
                ClickToolbarTool(frm, "Tprint")
                Dim prn = NewestMdiChild(Of FrmSPKPrint)(main)
                prn.TBoxNo1.Text = "A-882/01/24"
                RaiseKeyUp(prn.TBoxNo1, Keys.Enter)
                Assert.Equal("Not Found.", prn.ErrProv.GetError(prn.TBoxNo1))
                ' Besides the "Not Found." mark, the mask must hold no typed characters, so the
                ' refused number has been cleared.
                Assert.Equal(0, prn.TBoxNo1.MaskedTextProvider.AssignedEditPositionCount)
                prn.Close()
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheReportWithTheBranchCodeOrTheBlankForm()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                ' The value of TBoxCons on the order form reaches the report as its DispCons
                ' parameter.
                frm.TBoxCons.Text = "K1"
                ClickToolbarTool(frm, "Tprint")
                Dim prn = NewestMdiChild(Of FrmSPKPrint)(main)
                prn.TBoxNo1.Text = "A-001/01/24"
                prn.TBoxNo2.Text = "A-999/12/24"
                prn.BtnPreview.PerformClick()
                Dim rpt = CType(prn.CRptV.ReportSource, RptFrmSPKPrintNew)
                Assert.Equal("K1", rpt.ParameterValues("DispCons"))
                Assert.StartsWith("WH. ", CStr(rpt.ParameterValues("Cby")))
                ' The report is bound to the print form's own DSProduksi1 dataset.
                Assert.Same(prn.DSProduksi1, rpt.DataSource)
                ' With ChkBoxKosong ticked, the preview switches to RptFrmSPKPrintNew2, keeps
                ' DispCons and sets formprintout to "-".
                prn.ChkBoxKosong.Checked = True
                prn.BtnPreview.PerformClick()
                Dim blank = CType(prn.CRptV.ReportSource, RptFrmSPKPrintNew2)
                Assert.Equal("K1", blank.ParameterValues("DispCons"))
                Assert.Equal("-", blank.ParameterValues("formprintout"))
                prn.Close()
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintOfATypedRangePreviewsTheOrdersInIt()
        ' In LIKE, _ matches any one character, so these deletes cover T-871/01/24 to T-873/01/24
        ' and any other T-87x number of that month.
        Sql("DELETE FROM spk_produksi WHERE Co_No LIKE 'T-87_/01/24'")
        Sql("DELETE FROM spk_produksitemp WHERE Co_No LIKE 'T-87_/01/24'")
        Sql("INSERT INTO spk_produksi (Co_No) VALUES ('T-871/01/24'), ('T-872/01/24'), ('T-873/01/24')")
        ' Three orders are stored, but only the first two fall in the range printed below.
        Sql("INSERT INTO spk_produksitemp (Co_No, No_SO, Tanggal, Pro_Name) VALUES ('T-871/01/24', 'SO-1', '2024-01-05', 'Dus A'), " &
            "('T-872/01/24', 'SO-2', '2024-01-06', 'Dus B'), ('T-873/01/24', 'SO-3', '2024-01-07', 'Dus C')")
        Sql("DELETE FROM spk_produksitempsub WHERE Co_No LIKE 'T-87_/01/24'")
        Sql("DELETE FROM spk_produksitempSubMat WHERE Co_No LIKE 'T-87_/01/24'")
        Sql("DELETE FROM spk_produksiTempMat WHERE Co_No LIKE 'T-87_/01/24'")
        ' Units are text, as the SPK save writes them.
        Sql("INSERT INTO spk_produksitempsub (Co_No, No, No_SO, ProCode, Qty, Unit) VALUES ('T-871/01/24', 1, 'SOS-1', 'SP-1', 2, 'PCS'), ('T-873/01/24', 1, 'SOS-3', 'SP-3', 4, 'PCS')")
        Sql("INSERT INTO spk_produksitempSubMat (Co_No, Mat_Code, Qty) VALUES ('T-871/01/24', 'MX', 1)")
        Sql("INSERT INTO spk_produksiTempMat (Co_No, No_Sub, Itm_Mat_Code, Itm_Mat_Name, Toitem, UnitItem) VALUES ('T-871/01/24', 1, 'SM', 'Busa', '3', 'M'), " &
            "('T-871/01/24', 0, 'KF', 'Kaen Face', '1', 'M'), ('T-872/01/24', 0, 'AL', 'OpsiBahan', '5', 'PCS'), ('T-873/01/24', 1, 'SM', 'Busa', '9', 'M')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSPK)(main)
                ClickToolbarTool(frm, "Tprint")
                Dim prn = NewestMdiChild(Of FrmSPKPrint)(main)
                prn.TBoxNo1.Text = "T-871/01/24"
                ' Enter on the first number copies it into the second box.
                RaiseKeyUp(prn.TBoxNo1, Keys.Enter)
                Assert.Equal("T-871/01/24", prn.TBoxNo2.Text)
                prn.TBoxNo2.Text = "T-872/01/24"
                RaiseKeyUp(prn.TBoxNo2, Keys.Enter)
                ' The second number, which is also in spk_produksi, gets no error mark.
                Assert.Equal("", prn.ErrProv.GetError(prn.TBoxNo2))
                prn.BtnPreview.PerformClick()
                Assert.False(AnyMessageContains("Error Message"), String.Join(" | ", Messages))
                Dim rows = ReportTable(prn.CRptV, "SPK_TEMP").Rows.Cast(Of DataRow)
                ' T-873/01/24 lies outside the range, so the report holds two rows.
                Assert.Equal(New String() {"T-871/01/24", "T-872/01/24"}, rows.Select(Function(r) CStr(r("Co_No"))).ToArray)
                Assert.Equal(New String() {"SO-1", "SO-2"}, rows.Select(Function(r) CStr(r("No_SO"))).ToArray)
                ' Dates show as day/month/year, so 2024-01-06 becomes "06/01/2024".
                Assert.Equal("06/01/2024", rows(1)("Tanggal"))
                ' T-871's sub row fills No_PO with its No_SO and Sub_PCode with its code; T-872
                ' has no sub row and shows "".
                Assert.Equal(New String() {"SOS-1", ""}, rows.Select(Function(r) CStr(r("No_PO"))).ToArray)
                Assert.Equal(New String() {"SP-1", ""}, rows.Select(Function(r) CStr(r("Sub_PCode"))).ToArray)
                Assert.Equal(New String() {"SP-1 - 2 M3", ""}, rows.Select(Function(r) r("Sub_Material").ToString).ToArray)
                ' T-871's material row with No_Sub 0 fills Kaen_Face, prefixed with the order's
                ' date 05/01/2024, and T-872's AL row fills the AL column.
                Assert.Equal(New String() {"05/01/2024 KF - 1 M", ""}, rows.Select(Function(r) r("Kaen_Face").ToString).ToArray)
                Assert.Equal(New String() {"", "AL - 5 PCS"}, rows.Select(Function(r) r("AL").ToString).ToArray)
                prn.Close()
                frm.Close()
            End Sub)
    End Sub

    ' ---------------------------------------------------------------- FrmBOM

    <Fact>
    Public Sub BomOpensWithItsToolsThoughItsHiddenLoadFindsNothing()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmBOM)(main)
                Dim mgr As UltraToolbarsManager = ReadMemberByReflection(frm, "TBarMgr")
                ' The BOM toolbar holds these six keys in this order.
                Assert.Equal(New String() {"BtnNew", "BtnSave", "cmdSave", "BtnPrint", "BtnClose", "Tool_Delete"}, mgr.Toolbars(0).Tools.Cast(Of ToolBase).Select(Function(t) t.Key).ToArray)
                ' CboCus has no data source after the form opens, since its load finds no rows.
                Assert.Null(frm.CboCus.DataSource)
                ' BtnClose is expected to dispose the form.
                ClickToolbarTool(frm, "BtnClose")
                Assert.True(frm.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub BomProductEnterShowsTheProductItsPaperAndOffsets()
        Sql("DELETE FROM product WHERE ProdCode IN ('BP-1', 'BP-3')")
        Sql("DELETE FROM `offset` WHERE ProdCode IN ('BP-1', 'BP-3')")
        Sql("DELETE FROM item WHERE ITM_ID='KRT-9'")
        ' BP-1 is fully filled: name, unit, machine code, date, paper KRT-9, and PBoxHead3Chk set,
        ' which shows as ChkBox3 ticked.
        Sql("INSERT INTO product (ProdCode, ProdName, ProdType, Std_Unit, MCInitial, Tgl, PKertas, PBoxHead3Chk, TBoxPP) VALUES ('BP-1', 'Dus Mie', 'Box', 'PCS', 'MC-1', '2024-02-03', 'KRT-9', 1, 'pp')")
        ' Plat has the lower SeqNo, yet the form lists Tinta first.
        Sql("INSERT INTO `offset` (ProdCode, PaBoxHead, SeqNo) VALUES ('BP-1', 'Tinta', 1), ('BP-1', 'Plat', 0)")
        ' The paper's name comes from item, under the company Ps_comID.
        Sql("INSERT INTO item (itemno, ITM_ID, ITM_PRD_N, ITM_CMP) VALUES ('KRT-9', 'KRT-9', 'Kertas Duplex', @p0)", Ps_comID)
        ' BP-3 has no date, which is the case covered by the comment further down.
        Sql("INSERT INTO product (ProdCode, ProdName) VALUES ('BP-3', 'Dus Teh')")
        Sql("INSERT INTO `offset` (ProdCode, PaBoxHead, SeqNo) VALUES ('BP-3', 'Tinta', 1)")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmBOM)(main)
                frm.TBoxProduk.Text = "BP-1"
                RaiseKeyUp(frm.TBoxProduk, Keys.Enter)
                Assert.Equal("Dus Mie", frm.TBoxNama.Text)
                Assert.Equal("MC-1", frm.TBoxNoMC.Text)
                Assert.Equal(New Date(2024, 2, 3), frm.DtpTgl.Value.Date)
                Assert.Equal("KRT-9", frm.TboxPKertas.Text)
                Assert.Equal("Kertas Duplex", frm.TboxPKertasNm.Text)
                Assert.True(frm.ChkBox3.Checked)
                Assert.Equal("pp", frm.TBoxPP.Text)
                Assert.Equal(New String() {"Tinta", "Plat"}, frm.DtOffset.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray)

                ' An unknown product clears the box.
                frm.TBoxProduk.Text = "BP-X"
                RaiseKeyUp(frm.TBoxProduk, Keys.Enter)
                Assert.Equal("", frm.TBoxProduk.Text)

                ' A product whose load stops at an error (here its date is empty) is not taken as
                ' loaded: the box is cleared as for an unknown one.
                frm.TBoxProduk.Text = "BP-3"
                RaiseKeyUp(frm.TBoxProduk, Keys.Enter)
                Assert.Equal("", frm.TBoxProduk.Text)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub BomSaveWithoutAProductIsRefused()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmBOM)(main)
                ClickToolbarTool(frm, "BtnSave")
                ' An empty product gives error marks on both the code box and the name box.
                Assert.Equal("Kode Barang Belum Diisi..!!", frm.ErrProv.GetError(frm.TBoxProduk))
                Assert.Equal("Nama Belum Diisi..!!", frm.ErrProv.GetError(frm.TBoxNama))
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub BomSaveUpdatesTheSheetAndItsMaterials()
        Sql("DELETE FROM product WHERE ProdCode='BP-2'")
        Sql("DELETE FROM `offset` WHERE ProdCode='BP-2'")
        ' The product's previous sheet row in Data_LB1 holds No_MC 'lama' and Chk_2 0, and
        ' Data_LB2 holds a Plat row.
        Sql("DELETE FROM Data_LB1 WHERE Kode_Produk='BP-2'")
        Sql("DELETE FROM Data_LB2 WHERE Kode_Produk='BP-2'")
        Sql("INSERT INTO product (ProdCode, ProdName, Tgl) VALUES ('BP-2', 'Dus Susu', '2024-02-03')")
        Sql("INSERT INTO `offset` (ProdCode, PaBoxHead, SeqNo) VALUES ('BP-2', 'Tinta', 1), ('BP-2', 'Plat', 0)")
        Sql("INSERT INTO Data_LB1 (Kode_Comp, Kode_Cabang, Kode_Cust, Kode_Produk, No_MC, Chk_2) VALUES (@p0, @p1, '0', 'BP-2', 'lama', 0)", Ps_comID, KodeCabang)
        Sql("INSERT INTO Data_LB2 (Kode_Comp, Kode_Cabang, Kode_Cust, Kode_Produk, Kode_Bahan, Jumlah) VALUES (@p0, @p1, '0', 'BP-2', 'Plat', 0)", Ps_comID, KodeCabang)
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmBOM)(main)
                frm.TBoxProduk.Text = "BP-2"
                RaiseKeyUp(frm.TBoxProduk, Keys.Enter)
                ' The machine code, ChkBox2 and the PP text are changed after loading, so the save
                ' must write them over the old values.
                frm.TBoxNoMC.Text = "MC-77"
                frm.ChkBox2.Checked = True
                frm.TBoxPP.Text = "glossy"
                ClickToolbarTool(frm, "BtnSave")
                Assert.True(AnyMessageContains("BP-2 Telah Terupdate...!"))
                ' A successful save clears the product box, ready for the next product.
                Assert.Equal("", frm.TBoxProduk.Text)
                ' Saved again as loaded: the ticked row is not added a second time.
                frm.TBoxProduk.Text = "BP-2"
                RaiseKeyUp(frm.TBoxProduk, Keys.Enter)
                ClickToolbarTool(frm, "BtnSave")
            End Sub)
        ' The values changed on the form are read back from Data_LB1 after Run: the new machine
        ' code, Chk_2 1 and PP 'glossy'.
        Assert.Equal("MC-77", Sql("SELECT No_MC FROM Data_LB1 WHERE Kode_Produk='BP-2'"))
        Assert.Equal(1, CInt(Sql("SELECT Chk_2 FROM Data_LB1 WHERE Kode_Produk='BP-2'")))
        Assert.Equal("glossy", Sql("SELECT PP FROM Data_LB1 WHERE Kode_Produk='BP-2'"))
        ' The ticked offset row is added once, the unticked one deleted.
        Assert.Equal("Tinta", Sql("SELECT GROUP_CONCAT(Kode_Bahan) FROM Data_LB2 WHERE Kode_Produk='BP-2'"))
    End Sub

    <Fact>
    Public Sub BomKeyInAnEmptyAddressRaisesNoError()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmBOM)(main)
                frm.CboAddr.Text = ""
                RaiseKeyUp(frm.CboAddr, Keys.Back)
                frm.Close()
            End Sub)
    End Sub

    ' ---------------------------------------------------------------- FrmBOMPrint

    <Fact>
    Public Sub BomPrintListsTheProductsAndPreviewsTheChosenOne()
        Sql("DELETE FROM trBOMInJualH WHERE KdProduk='BR-1'")
        Sql("DELETE FROM trBOMInJualD WHERE KdProduk='BR-1'")
        Sql("DELETE FROM mstbahan WHERE kdbahan='KB-1'")
        Sql("INSERT INTO trBOMInJualH (KdProduk, NamaProduk) VALUES ('BR-1', 'Karton')")
        Sql("INSERT INTO mstbahan (kdbahan, bahanbaku) VALUES ('KB-1', 'Kertas Kraft')")
        ' Totneed is stored as the text 'True', and the report shows it as "X ".
        Sql("INSERT INTO trBOMInJualD (Noo, TglTrans, KdProduk, NamaProduk, Qty, Totneed, KdBarang1) VALUES (1, '2024-04-05', 'BR-1', 'Karton', 7, 'True', 'KB-1')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmBOM)(main)
                ClickToolbarTool(frm, "BtnPrint")
                Dim prn = NewestMdiChild(Of FrmBOMPrint)(main)
                Dim list As DataTable = prn.CBoProduk.DataSource
                ' The print form's product list includes BR-1 from trBOMInJualH.
                Assert.Contains("BR-1", list.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
                prn.BtnPreview.PerformClick()
                ' A preview without a chosen product is refused with a message.
                Assert.True(AnyMessageContains("Pilih dulu Nama Produk"))
                prn.CBoProduk.Text = "BR-1"
                prn.BtnPreview.PerformClick()
                Dim rpt = CType(prn.CRptV.ReportSource, RptFrmBOMPrint)
                ' The report's Aset table holds the one material line.
                Dim aset As DataTable = CType(rpt.DataSource, DataSet).Tables("Aset")
                Assert.Equal(1, aset.Rows.Count)
                ' BahanBaku comes from mstbahan through KdBarang1, KB-1.
                Assert.Equal("Kertas Kraft", aset.Rows(0)("BahanBaku"))
                Assert.Equal("X ", aset.Rows(0)("Totneed"))
                prn.Close()
                frm.Close()
            End Sub)
    End Sub
End Class
