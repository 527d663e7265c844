''' <summary>
''' The sales forms driven as the program opens them after login: the customer order (FrmCO), its
''' C.O.A locks (FrmCOClose) and print (FrmCOPrint), the delivery note (FrmSJ) and its print
''' (FrmSJPrint).
''' </summary>
Public Class SalesTests

    <Fact>
    Public Sub OrderSaveWithoutCustomerWritesNothing()
        Assert.True(Login())
        ' t_sales is emptied so that the count of zero at the end can only mean the refused save
        ' wrote no row.
        Sql("DELETE FROM t_sales")
        ' The lambda given to Run writes what it reads into locals like this one, and the asserts
        ' read them only after Run returns and the forms are closed.
        Dim errCus As String = ""
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmCO)(main)
                ' A note is typed and a key raised on it, so the form has some input while the
                ' customer box stays blank.
                frm.TBoxKet.Text = "catatan"
                RaiseKeyUp(frm.TBoxKet, Keys.N)
                ' The Save tool is clicked through the toolbar manager by its key, "Save".
                ClickToolbarTool(frm.TBarMgr, "Save")
                ' The error mark is read before frm.Close, while the form and its error provider
                ' still exist.
                errCus = frm.ErrProv.GetError(frm.CboCus)
                frm.Close()
                main.Close()
            End Sub)
        ' One Save click is expected to give two refusals: an error mark on CboCus naming the
        ' customer, and a message about the empty product list recorded in Messages.
        Assert.Contains("Customer", errCus)
        Assert.Contains(Messages, Function(m) m.Contains("Produk masih kosong"))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM t_sales")))
    End Sub

    <Fact>
    Public Sub OrderGridEnterMovesAlongTheRow()
        Assert.True(Login())
        Dim before, after As Integer
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmCO)(main)
                ' A blank row is added to DTCO, the grid's table, so the grid has a row 0 whose
                ' cell 1 can be activated.
                frm.DTCO.Rows.Add(frm.DTCO.NewRow)
                frm.GrdCO.Rows(0).Cells(1).Activate()
                before = frm.GrdCO.ActiveCell.Column.Index
                ' Enter on cell 1 must move the active cell to column 2 of the same row, which the
                ' asserts check as 1 and then 2.
                RaiseKeyUp(frm.GrdCO, Keys.Enter)
                after = frm.GrdCO.ActiveCell.Column.Index
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal(1, before)
        Assert.Equal(2, after)
    End Sub

    <Fact>
    Public Sub OrderOpensTheCoaLocks()
        Assert.True(Login())
        Sql("DELETE FROM tbl_coa")
        ' One account has close 0 and the other close 1, so a full list shows accounts both locked
        ' and not.
        Sql("INSERT INTO tbl_coa (id_coa, nm_coa, `close`) VALUES ('C01', 'Kas', 0)")
        Sql("INSERT INTO tbl_coa (id_coa, nm_coa, `close`) VALUES ('C02', 'Bank', 1)")
        Dim shown As Integer
        Dim lockColumn As Boolean
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmCO)(main)
                ' BtnCLose opens FrmCOClose, which is then found through Application.OpenForms
                ' rather than through a reference held by FrmCO.
                frm.BtnCLose.PerformClick()
                Dim coa = Application.OpenForms.OfType(Of FrmCOClose).First
                ' The loop gives the grid up to 20 rounds of DoEvents with 50 ms sleeps, about one
                ' second, and stops as soon as rows show, since the list may fill after the form
                ' appears.
                For i As Integer = 1 To 20
                    If coa.DtGrid.Rows.Count > 0 Then Exit For
                    Application.DoEvents()
                    Threading.Thread.Sleep(50)
                Next
                shown = coa.DtGrid.Rows.Count
                ' The grid's source is a DataSet, and its tbl_coa table must carry a column named
                ' "Lock C.O.A" beside the account columns.
                lockColumn = CType(coa.DtGrid.DataSource, DataSet).Tables("tbl_coa").Columns.Contains("Lock C.O.A")
                coa.Close()
                frm.Close()
                main.Close()
            End Sub)
        ' Two rows mean both accounts are listed, whatever their close flag.
        Assert.Equal(2, shown)
        Assert.True(lockColumn)
    End Sub

    <Fact>
    Public Sub OrderPrintPreviewShowsTheVerificationForms()
        Assert.True(Login())
        Sql("DELETE FROM tr_coout1")
        ' Forms 5 and 6 make up the first range; 9 and 10, inserted together, make up the second.
        Sql("INSERT INTO tr_coout1 (CoCd, Cnt, TglVerf, BNo_Verf, BCust, BName, Qty_Sat, HrgSat, Remark) VALUES (5, 1, 20240115, 'V5', 'CUST', 'PT A', 2, 10, '[ N/A')")
        Sql("INSERT INTO tr_coout1 (CoCd, Cnt, TglVerf, BNo_Verf, BCust, BName, Qty_Sat, HrgSat, Remark) VALUES (6, 1, 20240116, 'V6', 'CUST', 'PT B', 3, 10, 'x')")
        Sql("INSERT INTO tr_coout1 (CoCd, Cnt, TglVerf, BNo_Verf, BCust, BName, Qty_Sat, HrgSat, Remark) VALUES (9, 1, 20240117, 'V9', 'CUST', 'PT C', 1, 10, 'x'), (10, 1, 20240118, 'V10', 'CUST', 'PT D', 1, 10, 'x')")
        Dim rows As Integer
        Dim total As Decimal
        Dim forms9To10 As New List(Of String)
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmCOPrint)(main)
                ' Each number is confirmed with Enter before the preview, as a user would, so the
                ' key handler of each box runs.
                frm.TBoxNo1.Text = "5"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                frm.TBoxNo2.Text = "6"
                RaiseKeyUp(frm.TBoxNo2, Keys.Enter)
                frm.BtnPreview.PerformClick()
                ' ReportTable reads the table named mCOut1 from the report shown in CRptV.
                Dim tbl = ReportTable(frm.CRptV, "mCOut1")
                rows = tbl.Rows.Count
                ' Row 1 is form 6, and its 3 units at 10 agree with the 30 asserted for TnkFCif.
                total = CDec(tbl.Rows(1)("TnkFCif"))
                ' A range from a one-digit to a two-digit number.
                frm.TBoxNo1.Text = "9"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                frm.TBoxNo2.Text = "10"
                RaiseKeyUp(frm.TBoxNo2, Keys.Enter)
                frm.BtnPreview.PerformClick()
                ' The verification numbers are collected in report order, so the assert checks
                ' their order as well as their presence.
                For Each r As DataRow In ReportTable(frm.CRptV, "mCOut1").Rows
                    forms9To10.Add(r("BNo_Verf").ToString)
                Next
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal(2, rows)
        Assert.Equal(30D, total)
        ' As text, "10" sorts before "9", so the range 9 to 10 yields both forms in this order
        ' only if the numbers are compared as numbers.
        Assert.Equal({"V9", "V10"}, forms9To10.ToArray)
    End Sub

    <Fact>
    Public Sub NoteUnknownNumberClearsTheForm()
        Assert.True(Login())
        ' Deleting 999 makes the number unknown, whatever earlier runs left behind.
        Sql("DELETE FROM tr_sj WHERE sj_no = '999'")
        Dim no As String = "x"
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmSJ)(main)
                frm.TBoxNo.Text = "999"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                no = frm.TBoxNo.Text
                frm.Close()
                main.Close()
            End Sub)
        ' Enter on an unknown number is expected to clear the box, so 999 must be gone from its
        ' text.
        Assert.DoesNotContain("999", no)
    End Sub

    <Fact>
    Public Sub NoteSaveWithoutAddressWritesNothing()
        Assert.True(Login())
        ' tsj is emptied so that the count of zero proves the refused save wrote nothing.
        Sql("DELETE FROM tsj")
        Dim errAddr As String = ""
        Dim cursor As Cursor = Nothing
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmSJ)(main)
                ' The CO number and plate are filled, while the address box is left empty.
                frm.TBoxCO.Text = "7"
                frm.TBoxPlat.Text = "B 1234 CD"
                ' This form's Save tool has the key "SAVE" in capitals, unlike FrmCO's "Save".
                ClickToolbarTool(frm.TBarMgr, "SAVE")
                errAddr = frm.ErrProv.GetError(frm.CboAddr)
                ' The cursor is read before Close, while the form still exists.
                cursor = frm.Cursor
                frm.Close()
                main.Close()
            End Sub)
        ' The refusal shows up in Messages as the text about the active period.
        Assert.Contains(Messages, Function(m) m.Contains("periode aktif"))
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM tsj")))
        ' The refused save gives the cursor back.
        Assert.Same(Cursors.Default, cursor)
    End Sub

    <Fact>
    Public Sub NotePrintRefusesAnUnknownDepartment()
        Assert.True(Login())
        ' Only department '34' exists after this, so '12' is unknown and '34' is known.
        Sql("DELETE FROM mdept")
        Sql("INSERT INTO mdept (cdept, ndept) VALUES ('34', 1)")
        ' The known-case locals start as "x", so the asserted "" shows that each one was read and
        ' its mark was cleared.
        Dim errUnknown As String = "", errKnown As String = "x", err2Unknown As String = "", err2Known As String = "x"
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmSJPrint)(main)
                frm.TBoxNo1.Text = "12"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                errUnknown = frm.ErrProv.GetError(frm.TBoxNo1)
                ' A known department typed after it clears the box's mark.
                frm.TBoxNo1.Text = "34"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                errKnown = frm.ErrProv.GetError(frm.TBoxNo1)
                ' The second box is checked the same way, since each box carries its own mark.
                frm.TBoxNo2.Text = "12"
                RaiseKeyUp(frm.TBoxNo2, Keys.Enter)
                err2Unknown = frm.ErrProv.GetError(frm.TBoxNo2)
                frm.TBoxNo2.Text = "34"
                RaiseKeyUp(frm.TBoxNo2, Keys.Enter)
                err2Known = frm.ErrProv.GetError(frm.TBoxNo2)
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("Nomor Departement Belum Terdaftar!!", errUnknown)
        Assert.Equal("", errKnown)
        Assert.Equal("Nomor Departement Belum Terdaftar!!", err2Unknown)
        Assert.Equal("", err2Known)
    End Sub

    <Fact>
    Public Sub NotePrintPreviewShowsTheNotesInBothReports()
        Assert.True(Login())
        Sql("DELETE FROM fajual01a")
        Sql("DELETE FROM fajual01c")
        ' A single note row with TRStat 2 is enough to give both reports data.
        Sql("INSERT INTO fajual01a (JualNo, JualNo1, JualNo2, TRStat, JualDate, Kepada, BrgNm, QtyNt, Src1) VALUES ('1', 'A1', 'B1', 2, '2024-01-15', 'PT A', 'Kertas', 4, 'S')")
        Dim intRows, extRows As Integer
        Dim intReport, extReport As String
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmSJPrint)(main)
                ' RBtn1 and RBtn2 choose between the two reports, which are told apart by the type
                ' name of ReportSource.
                frm.RBtn1.Checked = True
                frm.BtnPreview.PerformClick()
                intReport = frm.CRptV.ReportSource.GetType.Name
                intRows = ReportTable(frm.CRptV, "NmTrans").Rows.Count
                frm.RBtn2.Checked = True
                frm.BtnPreview.PerformClick()
                extReport = frm.CRptV.ReportSource.GetType.Name
                extRows = ReportTable(frm.CRptV, "NmTrans").Rows.Count
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("RptFrmSJPrint", intReport)
        Assert.Equal("RptFrmPLPrint", extReport)
        ' The counts are checked as at least one rather than exactly, because the report can add
        ' padding rows, as the next test shows.
        Assert.True(intRows >= 1)
        Assert.True(extRows >= 1)
    End Sub

    <Fact>
    Public Sub NotePrintPadsALongNoteToWholePages()
        Assert.True(Login())
        ' Only the P49 rows are removed, here and again after Run, so the rest of the notes stay
        ' as they were.
        Sql("DELETE FROM fajual01a WHERE JualNo1 = 'P49'")
        Sql("DELETE FROM fajual01c WHERE JualNo = 'P49'")
        ' The 49 rows share JualNo1 'P49', but each gets its own JualNo, "P49-1" to "P49-49",
        ' passed as @p0.
        For i As Integer = 1 To 49
            Sql("INSERT INTO fajual01a (JualNo, JualNo1, JualNo2, TRStat, JualDate, Kepada, BrgNm, QtyNt, Src1) VALUES (@p0, 'P49', 'P49', 2, '2024-02-01', 'PT P', 'Kertas', 1, 'S')", "P49-" & i)
        Next
        Sql("INSERT INTO fajual01c (JualNo, SrNo, BrgNm, QtyNt, Src1) VALUES ('P49', 1, 'Kertas', 1, 'S')")
        Dim rows As Integer
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmSJPrint)(main)
                frm.RBtn1.Checked = True
                frm.BtnPreview.PerformClick()
                ' The filter counts both the 49 lines and the padding rows, so the padding rows
                ' must carry JualNo1 'P49' as well.
                rows = ReportTable(frm.CRptV, "NmTrans").Select("JualNo1 = 'P49'").Length
                frm.Close()
                main.Close()
            End Sub)
        ' Cleanup runs after Run, so the 49 lines don't reach the reports of later tests.
        Sql("DELETE FROM fajual01a WHERE JualNo1 = 'P49'")
        Sql("DELETE FROM fajual01c WHERE JualNo = 'P49'")
        ' 49 lines fill three pages of 24 rows: 23 padding rows, not 24.
        Assert.Equal(72, rows)
    End Sub

    <Fact>
    Public Sub OrderVatIsElevenPercentFromAprilTwentyTwentyTwo()
        Assert.True(Login())
        Dim ppnNew, ppnOld, bayarNew As Decimal
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmCO)(main)
                frm.RBtn3.Checked = True
                ' Setting the date and then the total makes the form recompute, and PPN and the
                ' payable amount are read right after.
                frm.DtpTgl.Value = New Date(2022, 4, 1)
                frm.CEdtTotal.Value = 1000000D
                ppnNew = frm.CEdtPPN.Value
                bayarNew = frm.CEdtBayar.Value
                ' Only the date is moved back a day, and the PPN read next is recomputed from the
                ' same total.
                frm.DtpTgl.Value = New Date(2022, 3, 31)
                ppnOld = frm.CEdtPPN.Value
                frm.Close()
                main.Close()
            End Sub)
        ' 1,000,000 at 11% gives 110,000 and a payable amount of 1,110,000; on 31 March 2022, 10%
        ' gives 100,000.
        Assert.Equal(110000D, ppnNew)
        Assert.Equal(1110000D, bayarNew)
        Assert.Equal(100000D, ppnOld)
    End Sub

    <Fact>
    Public Sub OrderPrintRefusesAnUnknownFormNumber()
        Assert.True(Login())
        ' With tr_coout1 empty, form 9 cannot exist.
        Sql("DELETE FROM tr_coout1")
        Dim err As String = ""
        Dim no As String = "x"
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmCOPrint)(main)
                frm.TBoxNo1.Text = "9"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                err = frm.ErrProv.GetError(frm.TBoxNo1)
                ' Trim drops any spaces a cleared box may hold, so an emptied box compares equal
                ' to "".
                no = frm.TBoxNo1.Text.Trim
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("Pilih NoForm Lain !", err)
        Assert.Equal("", no)
    End Sub

    <Fact>
    Public Sub NoteLoadsWithItsLines()
        Assert.True(Login())
        ' Rows are removed both by number and by the test's own codes, so a rerun starts from the
        ' same two lines.
        Sql("DELETE FROM tr_sj WHERE sj_no = '@@@-@@@@@@/351' OR sj_cocd = 'T35CO'")
        Sql("DELETE FROM tr_sjdt WHERE sjd_doc = '@@@-@@@@@@/351' OR sjd_itemid_a LIKE 'T35%'")
        Sql("INSERT INTO tr_sj (sj_no, sj_comp, sj_date, sj_cusid, sj_cocd, sj_status) VALUES ('@@@-@@@@@@/351', '1', '2024-01-15', 'T35C', 'T35CO', 'OPEN')")
        Sql("INSERT INTO tr_sjdt (sjd_doc, sjd_comp, sjd_row, sjd_itemid_a, sjd_item, sjd_qty, sjd_price, sjd_price_satuan) VALUES ('@@@-@@@@@@/351', '1', 1, 'T35A', 'Kertas', 4, 2500, 2500)")
        Sql("INSERT INTO tr_sjdt (sjd_doc, sjd_comp, sjd_row, sjd_itemid_a, sjd_item, sjd_qty, sjd_price, sjd_price_satuan) VALUES ('@@@-@@@@@@/351', '1', 2, 'T35B', 'Karton', 6, 1000, 1000)")
        Dim lines As Integer
        Dim item As String = ""
        Dim delivered As Decimal
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmSJ)(main)
                ' TBoxNo's mask "@@@-@@@@@@/000" keeps its literals: the number read is "@@@-@@@@@@/351".
                frm.TBoxNo.Text = "351"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                lines = frm.GridSJ.Rows.Count
                ' Row 1 is the second line, T35B; column 1 holds its item code and column 28 its
                ' delivered quantity, 6 as inserted.
                item = frm.DTSJ.Rows(1)(1).ToString
                delivered = CDec(frm.DTSJ.Rows(1)(28))
                frm.Close()
                main.Close()
            End Sub)
        ' AnyMessageContains checks that no error box was shown while the note loaded.
        Assert.False(AnyMessageContains("Error Select Data"))
        Assert.Equal(2, lines)
        Assert.Equal("T35B", item)
        Assert.Equal(6D, delivered)
    End Sub

    <Fact>
    Public Sub NoteLoadsALineWithEmptyAmounts()
        Assert.True(Login())
        Sql("DELETE FROM tr_sj WHERE sj_no = '@@@-@@@@@@/352' OR sj_cocd = 'T47CO'")
        Sql("DELETE FROM tr_sjdt WHERE sjd_doc = '@@@-@@@@@@/352'")
        Sql("INSERT INTO tr_sj (sj_no, sj_comp, sj_date, sj_cusid, sj_cocd, sj_status) VALUES ('@@@-@@@@@@/352', '1', '2024-01-15', 'T47C', 'T47CO', 'OPEN')")
        ' The line's quantity and both its prices are NULL.
        Sql("INSERT INTO tr_sjdt (sjd_doc, sjd_comp, sjd_row, sjd_itemid_a, sjd_item, sjd_qty, sjd_price, sjd_price_satuan) VALUES ('@@@-@@@@@@/352', '1', 1, 'T47A', 'Kertas', NULL, NULL, NULL)")
        Dim lines As Integer
        ' qty starts at -1, so the assert of 0 passes only if a row was actually read.
        Dim qty As Decimal = -1
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmSJ)(main)
                frm.TBoxNo.Text = "352"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                lines = frm.GridSJ.Rows.Count
                ' Reading only when a row exists keeps a missing row from failing inside Run, and
                ' the count assert then reports it.
                If lines > 0 Then qty = CDec(frm.DTSJ.Rows(0)(4))
                frm.Close()
                main.Close()
            End Sub)
        Assert.False(AnyMessageContains("Error Select Data"))
        Assert.Equal(1, lines)
        Assert.Equal(0D, qty)
    End Sub

    <Fact>
    Public Sub OrderSavePassesTheAddressAndStopsAtTheProductCheck()
        Assert.True(Login())
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmCO)(main)
                frm.CBoSales.Text = "Budi"
                ' Typed, the customer's ValueChanged fails on the row the empty hidden list doesn't give;
                ' posted, that error doesn't stop the test, as it doesn't stop the window.
                frm.BeginInvoke(Sub() frm.CboCus.Text = "PT T35")
                ' DoEvents runs the posted text change now, before the address is set.
                Application.DoEvents()
                frm.CboAddr.Text = "Cabang T35"
                frm.RBtn3.Checked = True
                frm.CEdtTotal.Value = 1000D
                ' The single line names product T35P, which no product row holds, so Save is
                ' expected to stop at the product check.
                frm.DTCO.Rows.Add(frm.DTCO.NewRow)
                frm.GrdCO.Rows(0).Cells(1).Value = "T35P"
                ClickToolbarTool(frm.TBarMgr, "Save")
                frm.Close()
                main.Close()
            End Sub)
        ' No missing-column message means the address check passed, and the product message shows
        ' where the save stopped.
        Assert.False(AnyMessageContains("Cannot find column"))
        Assert.True(AnyMessageContains("Produk [ T35P ], tidak ada"))
    End Sub

    <Fact>
    Public Sub OrderCustomerTypedOutsideTheListRaisesNoError()
        Assert.True(Login())
        Dim shown As String = ""
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmCO)(main)
                frm.CboCus.Text = "PT T47"
                ' The key raised after typing a name outside the list must leave the text as typed
                ' and show no error box.
                RaiseKeyUp(frm.CboCus, Keys.T)
                shown = frm.CboCus.Text
                frm.Close()
                main.Close()
            End Sub)
        Assert.Equal("PT T47", shown)
        Assert.False(AnyMessageContains("Error:"))
    End Sub

    <Fact>
    Public Sub OrderWithEmptyAmountsLoadsItsLines()
        Assert.True(Login())
        ' The current year is used as tahun in all three tables, so the header, line and schedule
        ' rows belong together under one year.
        Dim tahun As String = Now.ToString("yyyy")
        Sql("DELETE FROM titip_order WHERE no_trans = 'T47'")
        Sql("DELETE FROM titip_order_dtl WHERE no_trans = 'T47'")
        Sql("DELETE FROM titip_order_jadwal WHERE no_trans = 'T47'")
        ' INSERT IGNORE keeps item 4701 as it is if it already exists.
        Sql("INSERT IGNORE INTO brg (ID_brg, no_brg, nm_brg) VALUES (4701, 'B47', 'Kertas 47')")
        ' The header's amounts, the line's discounts and the schedule's quantities are all NULL.
        Sql("INSERT INTO titip_order (no_trans, tahun, tgl_masuk, tgl_deadline, lama, dp, Disc, disc_add) VALUES ('T47', @p0, '2024-01-15', '2024-01-31', NULL, NULL, NULL, NULL)", tahun)
        Sql("INSERT INTO titip_order_dtl (no_trans, tahun, ID_brg, pcs, jml, harga, disc, disc_add, Subtot_Disc, Subtot_DAdd, nett) VALUES ('T47', @p0, 4701, 12, 2, 5000, NULL, NULL, NULL, NULL, NULL)", tahun)
        Sql("INSERT INTO titip_order_jadwal (no_trans, tahun, ket, pcs, qty) VALUES ('T47', @p0, 'Kirim', NULL, NULL)", tahun)
        Dim lines, schedule As Integer
        Dim qty As Decimal
        Run(Sub()
                Dim main As New FrmMain
                Dim frm = OpenMdiChild(Of FrmCO)(main)
                frm.TBoxNo.Text = "T47"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                lines = frm.DTCO.Rows.Count
                schedule = frm.DtJadwal.Rows.Count
                ' The qty column's 24 matches the line's pcs 12 times jml 2.
                If lines > 0 Then qty = CDec(frm.DTCO.Rows(0)("qty"))
                frm.Close()
                main.Close()
            End Sub)
        ' The branch address lookup after the lines (pAddr, hidden) still ends in its own error box.
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Data is Null"))
        Assert.Equal(1, lines)
        Assert.Equal(1, schedule)
        Assert.Equal(24D, qty)
    End Sub
End Class
