Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Purchasing through its own forms: FrmPO, FrmPOClose, FrmPOR, FrmTTPO, FrmMsk and their print
''' forms, opened as FrmMain opens them.
''' </summary>
Public Class PurchasingTests
    ''' <summary>
    ''' Shared by every test in the class and passed as the MDI parent to each OpenMdiChild and
    ''' NewestMdiChild call and to each MdiChildren check. A form one test leaves open would still
    ''' be a child in the next test, so each test ends by closing the forms it opened.
    ''' </summary>
    Private Shared main As FrmMain

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so the login assertion runs before
    ''' every test. A failed login fails that test before any form opens.
    ''' </summary>
    Public Sub New()
        Assert.True(Login())
    End Sub

    ' ---------------------------------------------------------------- helpers

    ''' <summary>The text of a masked box without its mask's literals and prompts.</summary>
    Private Shared Function Typed(ByVal box As MaskedTextBox) As String
        ' The box's own format is saved so it can be put back afterwards. The form's code and the
        ' other assertions read Text in that format, for example a PO number compared with its
        ' dashes.
        Dim keep = box.TextMaskFormat
        box.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
        ' Read under ExcludePromptAndLiterals, Text gives only the typed characters. A box the
        ' form has cleared yields an empty string instead of its literals and prompts, which is
        ' why the tests check cleared boxes through this helper.
        Dim t = box.Text
        box.TextMaskFormat = keep
        ' Trim removes any spaces left around the typed characters before the caller compares
        ' them.
        Return t.Trim
    End Function

    ''' <summary>
    ''' Returns the table's row count as a Long. The table name is joined into the SQL as given, and
    ''' every caller passes a fixed table name.
    ''' </summary>
    Private Shared Function Count(ByVal table As String) As Long
        Return CLng(Sql("SELECT COUNT(*) FROM " & table))
    End Function

    ' ---------------------------------------------------------------- FrmPO

    <Fact>
    Public Sub PurchaseOrderSaveWithoutSupplierWritesNothing()
        ' The count is taken before the form opens, so the equality after Run covers any row the
        ' refused save might have written to po.
        Dim before As Long = Count("po")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPO)(main)
                ' The supplier is blanked so that, once past the period check, the save has to
                ' stop at the supplier rule.
                frm.CBoSup.Text = ""
                ' Clicks the manager tool at index 1, the save this test is named for.
                ClickManagerToolAt(frm, 1)
                ' The period check (hidden procedure) comes first; past it, the supplier is required.
                Assert.True(AnyMessageContains("Periode transaksi berbeda") OrElse frm.ErrProv.GetError(frm.CBoSup) = "Tentukan Supplier", String.Join(" | ", Messages))
                ' The refused save gives the cursor back.
                Assert.Equal(Cursors.Default, frm.Cursor)
                frm.Close()
            End Sub)
        ' An unchanged po count shows that neither refusal wrote a row.
        Assert.Equal(before, Count("po"))
    End Sub

    ''' <summary>
    ''' An order number with no rows in trpo1 makes the form clear itself, including fields that the
    ''' number does not hold.
    ''' </summary>
    <Fact>
    Public Sub PurchaseOrderUnknownNumberClearsTheForm()
        ' Any rows with this number are removed first, so the Enter lookup is sure to find
        ' nothing.
        Sql("DELETE FROM trpo1 WHERE no_proo='99999-9999-999999'")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPO)(main)
                frm.TBoxNo.Text = "99999-9999-999999"
                ' A remark is set so that its clearing can be seen, not only the number's.
                frm.TBoxKet.Text = "sisa"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                ' Read through Typed, as the cleared number box would still show its dashes as
                ' plain Text.
                Assert.Equal("", Typed(frm.TBoxNo))
                Assert.Equal("", frm.TBoxKet.Text)
                frm.Close()
            End Sub)
    End Sub

    ''' <summary>
    ''' The close button opens the FrmPOClose list as a further MDI child of main.
    ''' </summary>
    <Fact>
    Public Sub PurchaseOrderCloseButtonOpensTheOutstandingList()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPO)(main)
                frm.BtnCLose.PerformClick()
                Assert.Contains(main.MdiChildren, Function(f) TypeOf f Is FrmPOClose)
                ' Closes every FrmPOClose child found, so no list is left over for later tests
                ' that look at main's children.
                For Each f In main.MdiChildren.Where(Function(c) TypeOf c Is FrmPOClose).ToList
                    f.Close()
                Next
                frm.Close()
            End Sub)
    End Sub

    ''' <summary>
    ''' Each line's Total is quantity times price, and the order total is their sum: 2 x 1,000 =
    ''' 2,000 and 3 x 500 = 1,500, giving 3,500.
    ''' </summary>
    <Fact>
    Public Sub PurchaseOrderTakesTwoTypedLinesAndShowsTheirTotal()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPO)(main)
                ' Enter on the empty grid starts the first line; Down on the last line adds the next. Each cell is
                ' typed as the grid sets it, and the grid's CellChange handler is called (Mono, as for FrmPOClose).
                Dim ketik = Sub(kode As String, jumlah As Decimal, harga As Decimal)
                                Dim row = frm.GrdPO.ActiveRow
                                ' Cells are set in the order item, quantity, price, with the
                                ' handler called after each one. The last call therefore sees both
                                ' the quantity and the price of the line.
                                For Each kv In {New KeyValuePair(Of String, Object)("KodeItem", kode), New KeyValuePair(Of String, Object)("Jumlah", jumlah), New KeyValuePair(Of String, Object)("Harga", harga)}
                                    row.Cells(kv.Key).Value = kv.Value
                                    InvokePrivateMethod(frm, "GrdPO_CellChange", frm.GrdPO, New Infragistics.Win.UltraWinGrid.CellEventArgs(row.Cells(kv.Key)))
                                Next
                            End Sub
                ' Enter on the empty grid gives the single row that the next assertion counts.
                RaiseKeyUp(frm.GrdPO, Keys.Enter)
                Assert.Equal(1, frm.DTPO.Rows.Count)
                ketik("B1", 2, 1000)
                ' Down on the last line adds the second row, which ketik then fills.
                RaiseKeyUp(frm.GrdPO, Keys.Down)
                Assert.Equal(2, frm.DTPO.Rows.Count)
                ketik("K1", 3, 500)
                Assert.Equal(New Decimal() {2000, 1500}, frm.DTPO.Rows.Cast(Of DataRow).Select(Function(r) CDec(r("Total"))).ToArray)
                ' CEdtTotal holds the sum of the two line totals, 2,000 + 1,500.
                Assert.Equal(3500D, frm.CEdtTotal.Value)
                frm.Close()
            End Sub)
    End Sub

    ''' <summary>
    ''' Two trpo1 rows sharing one no_proo become the order's two lines, and the header fields
    ''' (dates, payment, purpose) come from those rows.
    ''' </summary>
    <Fact>
    Public Sub PurchaseOrderNumberInTrpo1LoadsItsDatesPurposeAndLines()
        Const nopo As String = "34034-0001-000001"
        Sql("DELETE FROM trpo1 WHERE no_proo=@p0", nopo)
        ' The number is passed as @p0 for both rows. Purpose 'Transfer' is the value this test
        ' expects to check RBtn2.
        Sql("INSERT INTO trpo1 (tgl, tgl_delivery, no_proo, sup, pembayaran, purpose, kid, compo) VALUES ('2024-05-02', '2024-05-09', @p0, 'S1', '30', 'Transfer', 'B1', 'x'), ('2024-05-02', '2024-05-09', @p0, 'S1', '30', 'Transfer', 'K1', 'y')", nopo)
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPO)(main)
                frm.TBoxNo.Text = nopo
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                ' No "Display Error" message means the load did not end in the form's error
                ' message.
                Assert.False(AnyMessageContains("Display Error"), String.Join(" | ", Messages))
                ' The number stays in the box, unlike the unknown-number case, which clears it.
                Assert.Equal(nopo, frm.TBoxNo.Text)
                ' Compared by .Date, so any time part the picker holds does not matter.
                Assert.Equal(New Date(2024, 5, 2), frm.DtpTgl.Value.Date)
                Assert.Equal(New Date(2024, 5, 9), frm.DtpDel.Value.Date)
                Assert.True(frm.RBtn2.Checked)
                Assert.Equal(2, frm.DTPO.Rows.Count)
                frm.Close()
            End Sub)
    End Sub

    ''' <summary>Types a value into the active line's cell as a user does: the cell opens for editing with its text selected, then each character is a key.</summary>
    Private Shared Sub TypePoCell(ByVal frm As FrmPO, ByVal key As String, ByVal value As Object)
        ' Activating the cell first sends the keys to this column of the active line.
        frm.GrdPO.ActiveRow.Cells(key).Activate()
        ' BeginEdit(True) selects the cell's whole text, so the keys replace what is there. This
        ' is how the second Jumlah of 15 overwrites 12 instead of adding digits to it.
        frm.GrdPO.DataGridView.BeginEdit(True)
        ' Each character of the value's string form is sent as a key; for example, 2500D is typed
        ' as "2500".
        PressGridKeys(frm.GrdPO, CStr(value))
    End Sub

    ''' <summary>
    ''' The item code and name on each loaded line come from kid and compo of its trpo1 row.
    ''' </summary>
    <Fact>
    Public Sub PurchaseOrderLoadedFromTrpo1ShowsItsItemCodesAndNames()
        Const nopo As String = "40040-0001-000001"
        Sql("DELETE FROM trpo1 WHERE no_proo=@p0", nopo)
        Sql("INSERT INTO trpo1 (tgl, tgl_delivery, no_proo, sup, pembayaran, purpose, kid, compo) VALUES ('2024-06-03', '2024-06-10', @p0, 'S1', '30', 'Tunai', 'BRG-71', 'Kertas HVS'), ('2024-06-03', '2024-06-10', @p0, 'S1', '30', 'Tunai', 'BRG-72', 'Tinta Hitam')", nopo)
        Try
            Run(Sub()
                    Dim frm = OpenMdiChild(Of FrmPO)(main)
                    frm.TBoxNo.Text = nopo
                    RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                    ' The lines are sorted before comparing, so the assertion does not depend on
                    ' the order in which the rows are read.
                    Dim lines = frm.DTPO.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("KodeItem")) & " / " & CStr(r("NamaItem"))).OrderBy(Function(t) t).ToArray
                    Assert.Equal(New String() {"BRG-71 / Kertas HVS", "BRG-72 / Tinta Hitam"}, lines)
                    frm.Close()
                End Sub)
        Finally
            ' In Finally, so the two rows are removed even when an assertion fails.
            Sql("DELETE FROM trpo1 WHERE no_proo=@p0", nopo)
        End Try
    End Sub

    ''' <summary>
    ''' The line total and order total follow the quantity: 12 x 2,500 = 30,000, then 15 x 2,500 =
    ''' 37,500 after the quantity is retyped.
    ''' </summary>
    <Fact>
    Public Sub PurchaseOrderQuantityChangeUpdatesTheLineAndOrderTotals()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPO)(main)
                ' Enter on the empty grid starts the line that the three TypePoCell calls fill.
                RaiseKeyUp(frm.GrdPO, Keys.Enter)
                TypePoCell(frm, "KodeItem", "BRG-71")
                TypePoCell(frm, "Jumlah", 12D)
                TypePoCell(frm, "Harga", 2500D)
                Assert.Equal(30000D, CDec(frm.DTPO.Rows(0)("Total")))
                ' The quantity typed over after the price: 15 x 2,500.
                TypePoCell(frm, "Jumlah", 15D)
                Assert.Equal(37500D, CDec(frm.DTPO.Rows(0)("Total")))
                ' With one priced line, the order total equals that line's 37,500.
                Assert.Equal(37500D, frm.CEdtTotal.Value)
                ' A quantity on a further line (Down adds it) with no item yet leaves the order total as it is.
                RaiseKeyUp(frm.GrdPO, Keys.Down)
                ' The second line gets a quantity but no item or price, so it adds nothing and the
                ' total stays 37,500.
                TypePoCell(frm, "Jumlah", 3D)
                Assert.Equal(2, frm.DTPO.Rows.Count)
                Assert.Equal(37500D, frm.CEdtTotal.Value)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseOrderGridClickStartsALineTabMovesAlongItAndARepeatedItemIsRefused()
        ' Puts BRG-71 into mstitembrg_group for this branch (KodeCabang as @p0). This is the known
        ' item that the Tab from KodeItem is expected to accept.
        Sql("DELETE FROM mstitembrg_group WHERE KODE='BRG-71'")
        Sql("INSERT INTO mstitembrg_group (KODE, nama, MATUANG, KD_CABANG) VALUES ('BRG-71', 'Kertas HVS', 'RIM', @p0)", KodeCabang)
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPO)(main)
                Dim grid = frm.GrdPO
                ' A click on the empty grid starts the first line, as Enter does.
                GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                    .Invoke(grid, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 20, 30, 0)})
                ' The protected OnMouseClick was called through reflection at point (20, 30). That
                ' click on the empty grid must give exactly one row, with Jumlah starting at 0.
                Assert.Equal(1, frm.DTPO.Rows.Count)
                Assert.Equal(0D, CDec(frm.DTPO.Rows(0)("Jumlah")))
                TypePoCell(frm, "KodeItem", "BRG-71")
                TypePoCell(frm, "NamaItem", "Kertas HVS")
                ' Tab on a known item code moves on to its name.
                grid.ActiveRow.Cells("KodeItem").Activate()
                ' Tab order from the item code runs name, quantity, unit, price, total, and each
                ' press is checked against the key of the new active cell.
                For Each nextKey In {"NamaItem", "Jumlah", "Unit", "Harga", "Total"}
                    PressGridKeys(frm.GrdPO, Keys.Tab)
                    Assert.Equal(nextKey, grid.ActiveCell.Column.Key)
                Next
                ' Tab on Total finishes the line (its save stops at the hidden period check) and starts the next.
                PressGridKeys(frm.GrdPO, Keys.Tab)
                ' Tab on Total ends the line and adds a second row, which becomes active at index
                ' 1. The cursor must come back to Default even though that line's save stops
                ' early.
                Assert.Equal(2, frm.DTPO.Rows.Count)
                Assert.Equal(1, grid.ActiveRow.Index)
                Assert.Equal(Cursors.Default, frm.Cursor)
                ' The same code goes on the second line, and the Tab from its code cell is the
                ' step that checks for repeats.
                TypePoCell(frm, "KodeItem", "BRG-71")
                grid.ActiveRow.Cells("KodeItem").Activate()
                PressGridKeys(frm.GrdPO, Keys.Tab)
                Assert.True(AnyMessageContains("Barang sudah ada pada nomor 1"), String.Join(" | ", Messages))
                ' The repeated code is wiped from the second row, while the first row keeps
                ' BRG-71.
                Assert.Equal("", CStr(frm.DTPO.Rows(1)("KodeItem")))
                Assert.Equal("BRG-71", CStr(frm.DTPO.Rows(0)("KodeItem")))
                ' No message starting with "Error:" may have been shown during any of these steps.
                Assert.DoesNotContain(Messages, Function(m) m.StartsWith("Error:"))
                frm.Close()
            End Sub)
        ' Removes the item row added for this test.
        Sql("DELETE FROM mstitembrg_group WHERE KODE='BRG-71'")
    End Sub

    ' ---------------------------------------------------------------- FrmPOClose

    <Fact>
    Public Sub OutstandingPoListShowsThisYearsOrdersAndTickingClosesOne()
        ' Earlier TPC orders and customer TC1 are cleared, so the only TPC rows are the two
        ' inserted here.
        Sql("DELETE FROM t_po_supply_temp WHERE no_order LIKE 'TPC%'")
        Sql("DELETE FROM master_customer WHERE customer_id='TC1'")
        Sql("INSERT INTO master_customer (customer_id, nm_customer_short) VALUES ('TC1', 'Toko Satu')")
        ' Both orders are open for this branch (selesai 0, flag_outstanding 1). TPC1 is dated now
        ' and TPC2 two years back, so only the date separates the one the list must show from the
        ' one it must not.
        Sql("INSERT INTO t_po_supply_temp (selesai, no_order, tgl_order, id_area, kode_client, flag_outstanding) VALUES (0, 'TPC1', NOW(), @p0, 'TC1', 1), (0, 'TPC2', NOW() - INTERVAL 2 YEAR, @p0, 'TC1', 1)", KodeCabang)
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPOClose)(main)
                Dim rows = frm.DtGrid.Rows.Cast(Of Infragistics.Win.UltraWinGrid.UltraGridRow).ToList
                ' Cell 1 holds the order number. The filter keeps only TPC numbers, so other
                ' outstanding orders in the table do not affect the assertion.
                Assert.Equal(New String() {"TPC1"}, rows.Select(Function(r) r.Cells(1).Text).Where(Function(t) t.StartsWith("TPC")).ToArray)
                ' Ticking the order: its isorder cell becomes True and the grid reports the change. (Under
                ' Mono the stand-in grid doesn't see a cell as changed while it is being typed in, so the
                ' change is made as the grid makes it and the grid's CellChange handler is called.)
                Dim row = rows.First(Function(r) r.Cells(1).Text = "TPC1")
                ' The row is made active before its isorder cell changes.
                row.Activate()
                row.Cells("isorder").Value = "True"
                InvokePrivateMethod(frm, "DtGrid_CellChange", frm.DtGrid, New Infragistics.Win.UltraWinGrid.CellEventArgs(row.Cells("isorder")))
                frm.Close()
            End Sub)
        ' After the form closes, the tick has been written back: TPC1 now has selesai 1.
        Assert.Equal(1, CInt(Sql("SELECT selesai FROM t_po_supply_temp WHERE no_order='TPC1'")))
        ' The same row records the logged-in user, Ps_User, in uuser.
        Assert.Equal(Ps_User, CStr(Sql("SELECT uuser FROM t_po_supply_temp WHERE no_order='TPC1'")))
    End Sub

    ' ---------------------------------------------------------------- FrmPOPrint

    <Fact>
    Public Sub PoPrintRefusesAnUnknownNumberAndPreviewsTheOrders()
        ' Clears every tblpo row numbered 99-... and then inserts 99-00901 and 99-00902 to serve
        ' as the two ends of the range.
        Sql("DELETE FROM tblpo WHERE txt_pono LIKE '99-%'")
        Sql("INSERT INTO tblpo (txt_pono, txt_sppcno, txt_supid, txt_supshortname, txt_poqty, txt_price, txt_sppcamount, txt_poid, txt_podono) VALUES ('99-00901', 'S1', 'SUP1', 'Sumber', 2, 1000, 3, 901, 60), ('99-00902', 'S2', 'SUP2', 'Jaya', 1, 500, 1, 902, 60)")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPOPrint)(main)
                frm.TBoxNo1.Text = "99-99999"
                ' Enter on an unknown number clears the box and sets an error text that begins
                ' with "Tidak temukan No. dalam Riwayat!".
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                Assert.Equal("", Typed(frm.TBoxNo1))
                Assert.StartsWith("Tidak temukan No. dalam Riwayat!", frm.ErrProv.GetError(frm.TBoxNo1))
                frm.TBoxNo1.Text = "99-00901"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                ' A known number in the first box is copied into the second, so a single number
                ' forms a one-order range.
                Assert.Equal("99-00901", frm.TBoxNo2.Text)
                ' A known number clears the mark an unknown one left, in either box.
                Assert.Equal("", frm.ErrProv.GetError(frm.TBoxNo1))
                ' The second box gets the same check: an unknown number leaves an error mark, and
                ' a known one removes it.
                frm.TBoxNo2.Text = "99-99999"
                RaiseKeyUp(frm.TBoxNo2, Keys.Enter)
                Assert.NotEqual("", frm.ErrProv.GetError(frm.TBoxNo2))
                frm.TBoxNo2.Text = "99-00902"
                RaiseKeyUp(frm.TBoxNo2, Keys.Enter)
                Assert.Equal("", frm.ErrProv.GetError(frm.TBoxNo2))
                frm.BtnPreview.PerformClick()
                ' After Preview, the viewer's source is expected to be the RptFrmPOPrint report.
                Dim rpt As ReportDocument = frm.CRptV.ReportSource
                Assert.IsType(Of RptFrmPOPrint)(rpt)
                Dim t As DataTable = rpt.DataSourceTables.First(Function(x) x.TableName = "tblPO")
                ' The first two rows of tblPO must be the two range ends, in number order.
                Assert.Equal(New String() {"99-00901", "99-00902"}, t.Rows.Cast(Of DataRow).Take(2).Select(Function(r) CStr(r(0))).ToArray)
                frm.Close()
            End Sub)
    End Sub

    ''' <summary>
    ''' An order whose txt_price is NULL must still reach the preview.
    ''' </summary>
    <Fact>
    Public Sub PoPrintPreviewKeepsAnOrderWithoutAPrice()
        Sql("DELETE FROM tblpo WHERE txt_pono LIKE '99-%'")
        ' txt_price is NULL and txt_supshortname is left out of this insert.
        Sql("INSERT INTO tblpo (txt_pono, txt_sppcno, txt_supid, txt_poqty, txt_price, txt_poid, txt_podono) VALUES ('99-00911', 'S1', 'SUP1', 2, NULL, 911, 1)")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPOPrint)(main)
                frm.TBoxNo1.Text = "99-00911"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                frm.BtnPreview.PerformClick()
                Dim rpt As ReportDocument = frm.CRptV.ReportSource
                Dim t As DataTable = rpt.DataSourceTables.First(Function(x) x.TableName = "tblPO")
                Assert.Equal("99-00911", CStr(t.Rows(0)(0)))
                ' CInt would fail on DBNull, so this asserts that column 18 holds a real 0 for the
                ' order without a price.
                Assert.Equal(0, CInt(t.Rows(0)(18)))
                frm.Close()
            End Sub)
    End Sub

    ' ---------------------------------------------------------------- FrmPOR

    <Fact>
    Public Sub PurchaseOrderNumberEnterFillsTheGridAndAnUnknownOneClears()
        Const nopo As String = "P/ORD/TS/001/05/2024"
        ' Header and detail rows for the number are removed before both are inserted again.
        Sql("DELETE FROM por_master WHERE tr_no=@p0", nopo)
        Sql("DELETE FROM por_det WHERE tr_no=@p0", nopo)
        Sql("INSERT INTO por_master (tr_no, tr_date, crn, so_at) VALUES (@p0, '2024-05-02', 'S1', 'TRANSFER')", nopo)
        ' Two detail lines are inserted, each with disc 5; NO and urut number them 1 and 2.
        Sql("INSERT INTO por_det (tr_no, `NO`, pr_id, amount, qty, disc, nm, unit, wh_id, urut) VALUES (@p0, 1, 'B1', 2000, 2, 5, 'Benang', 'PCS', '1', 1), (@p0, 2, 'K1', 900, 3, 5, 'Kain', 'M', '1', 2)", nopo)
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPOR)(main)
                frm.TBoxNopo.Text = nopo
                RaiseKeyUp(frm.TBoxNopo, Keys.Enter)
                ' Both detail lines reach DTPO, with the item id in column 1.
                Assert.Equal(2, frm.DTPO.Rows.Count)
                Assert.Equal(New String() {"B1", "K1"}, frm.DTPO.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(1))).ToArray)
                ' so_at 'TRANSFER' is expected to check RBtn2, and CEdtDisc shows the lines' disc
                ' of 5.
                Assert.True(frm.RBtn2.Checked)
                Assert.Equal(5D, frm.CEdtDisc.Value)
                frm.TBoxNopo.Text = "P/ORD/TS/999/05/2024"
                RaiseKeyUp(frm.TBoxNopo, Keys.Enter)
                ' An unknown number clears both the box and the grid, leaving 0 rows.
                Assert.Equal("", Typed(frm.TBoxNopo))
                Assert.Equal(0, frm.DTPO.Rows.Count)
                frm.Close()
            End Sub)
    End Sub

    ''' <summary>
    ''' A signature row with idlevel 1 for the logged-in Ps_ID must let FrmPOR open without any
    ''' message containing "Error".
    ''' </summary>
    <Fact>
    Public Sub PurchaseFormOpensForAUserWithASignatureLevel()
        Sql("DELETE FROM signature WHERE sid=@p0", Ps_ID)
        Sql("INSERT INTO signature (sid, idlevel, namalevel) VALUES (@p0, 1, 'Manager')", Ps_ID)
        Try
            Run(Sub()
                    Dim frm = OpenMdiChild(Of FrmPOR)(main)
                    Assert.DoesNotContain(Messages, Function(m) m.Contains("Error"))
                    frm.Close()
                End Sub)
        Finally
            ' The signature row is removed whether the test passes or fails.
            Sql("DELETE FROM signature WHERE sid=@p0", Ps_ID)
        End Try
    End Sub

    <Fact>
    Public Sub PurchaseSaveWithoutPoNumberWritesNothing()
        ' Rows in beli are counted before and after the attempt, since the save must be refused
        ' with the number left empty.
        Dim before As Long = Count("beli")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPOR)(main)
                frm.TBoxNopo.Text = ""
                ClickManagerToolAt(frm, 1)
                ' Either outcome passes: the period message if that check stops the save,
                ' otherwise the error mark on the empty number. The joined Messages explain a
                ' failure.
                Assert.True(AnyMessageContains("Tanggal tidak dalam periode aktif") OrElse frm.ErrProv.GetError(frm.TBoxNopo) = "No. Pembelian kosong!", String.Join(" | ", Messages))
                frm.Close()
            End Sub)
        Assert.Equal(before, Count("beli"))
    End Sub

    <Fact>
    Public Sub PurchasePrintToolOpensThePrintWhichRefusesAnUnknownNumber()
        ' Ensures that PR-NONE has no po_r row.
        Sql("DELETE FROM po_r WHERE trnomor='PR-NONE'")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPOR)(main)
                ' The tool at index 3 opens FrmPORPrint, and the newest child of that type is the
                ' one checked.
                ClickManagerToolAt(frm, 3)
                Dim prn = NewestMdiChild(Of FrmPORPrint)(main)
                prn.TBoxNo1.Text = "PR-NONE"
                RaiseKeyUp(prn.TBoxNo1, Keys.Enter)
                ' Plain Text is compared here, and the box must show nothing once the unknown
                ' number is refused.
                Assert.Equal("", prn.TBoxNo1.Text)
                Assert.Equal("Tidak Ada Nomor Pembelian Tsb.", prn.ErrProv.GetError(prn.TBoxNo1))
                prn.Close()
                frm.Close()
            End Sub)
    End Sub

    ' ---------------------------------------------------------------- FrmPORPrint

    <Fact>
    Public Sub PurchaseRequestPrintPreviewsTheLinesOfTwoNumbers()
        ' One SQL batch deletes the detail lines before their headers, then the items and the
        ' supplier. It runs both before the test and in Finally.
        Const hapus As String = "DELETE FROM po_rd2 WHERE pur2porr IN ('PR-40B-1', 'PR-40B-2'); DELETE FROM po_r WHERE trnomor IN ('PR-40B-1', 'PR-40B-2');" &
            "DELETE FROM brg WHERE ID_brg IN (940401, 940402); DELETE FROM sup WHERE supkode='SUP-40B'"
        Sql(hapus)
        ' Inserts run supplier, items, requests, then lines, so each line's item and request
        ' already exist when it is added.
        Sql("INSERT INTO sup (supkode, supnama) VALUES ('SUP-40B', 'Toko Kertas');" &
            "INSERT INTO brg (ID_brg, brgkode, brgnama) VALUES (940401, 'BRG-40B-1', 'Kertas HVS'), (940402, 'BRG-40B-2', 'Tinta Hitam');" &
            "INSERT INTO po_r (trnomor, trtanggal, pursupnomor, trkd2nilai) VALUES ('PR-40B-1', '2024-05-02', 'SUP-40B', 3750), ('PR-40B-2', '2024-05-03', 'SUP-40B', 5000);" &
            "INSERT INTO po_rd2 (pur2porr, pur2brgkode, pur2jumlah, pur2hrgsatuan) VALUES ('PR-40B-1', 'BRG-40B-1', 2, 1500), ('PR-40B-1', 'BRG-40B-2', 3, 250), ('PR-40B-2', 'BRG-40B-1', 4, 1250)")
        Try
            Run(Sub()
                    Dim frm = OpenMdiChild(Of FrmPOR)(main)
                    ClickManagerToolAt(frm, 3)
                    Dim prn = NewestMdiChild(Of FrmPORPrint)(main)
                    prn.TBoxNo1.Text = "PR-40B-1"
                    RaiseKeyUp(prn.TBoxNo1, Keys.Enter)
                    prn.TBoxNo2.Text = "PR-40B-2"
                    RaiseKeyUp(prn.TBoxNo2, Keys.Enter)
                    prn.BtnPreview.PerformClick()
                    ' ReportTable gives the report's cerdetP table, with one row per request line.
                    Dim rows = ReportTable(prn.CRptV, "cerdetP").Rows.Cast(Of DataRow).ToList
                    ' Column 226 holds each line's request number: two lines belong to PR-40B-1
                    ' and one to PR-40B-2.
                    Assert.Equal(New String() {"PR-40B-1", "PR-40B-1", "PR-40B-2"}, rows.Select(Function(r) CStr(r(226))).ToArray)
                    ' The line amount is quantity times unit price; the request's amount is printed and spelled out.
                    Assert.Equal(New Decimal() {3000, 750, 5000}, rows.Select(Function(r) CDec(r(26))).ToArray)
                    ' Column 26 works out as 2 x 1,500 = 3,000, 3 x 250 = 750 and 4 x 1,250 =
                    ' 5,000. Column 237 repeats each request's trkd2nilai on every one of its
                    ' lines, and 3,750 is the sum 3,000 + 750.
                    Assert.Equal(New Decimal() {3750, 3750, 5000}, rows.Select(Function(r) CDec(r(237))).ToArray)
                    ' Column 241 carries the same request amounts as whole numbers.
                    Assert.Equal(New Long() {3750, 3750, 5000}, rows.Select(Function(r) CLng(r(241))).ToArray)
                    ' The spelled-out amount on the first row is compared word for word.
                    Assert.Equal("Tiga Ribu Tujuh Ratus Lima Puluh Rupiah", CStr(rows(0)(240)))
                    prn.Close()
                    frm.Close()
                End Sub)
        Finally
            Sql(hapus)
        End Try
    End Sub

    <Fact>
    Public Sub PurchaseRequestPrintListsALineWithoutPriceAndTheLineAfterIt()
        ' The same delete batch clears the test's rows before and after the test, detail lines
        ' first.
        Const hapus As String = "DELETE FROM po_rd2 WHERE pur2porr='PR-47N'; DELETE FROM po_r WHERE trnomor='PR-47N';" &
            "DELETE FROM brg WHERE ID_brg IN (947401, 947402); DELETE FROM sup WHERE supkode='SUP-47N'"
        Sql(hapus)
        Sql("INSERT INTO sup (supkode, supnama) VALUES ('SUP-47N', 'Toko Kertas');" &
            "INSERT INTO brg (ID_brg, brgkode, brgnama) VALUES (947401, 'BRG-47N-1', 'Kertas HVS'), (947402, 'BRG-47N-2', 'Tinta Hitam');" &
            "INSERT INTO po_r (trnomor, trtanggal, pursupnomor, trkd2nilai) VALUES ('PR-47N', '2024-05-02', 'SUP-47N', 750);" &
            "INSERT INTO po_rd2 (pur2porr, pur2brgkode, pur2jumlah, pur2hrgsatuan) VALUES ('PR-47N', 'BRG-47N-1', 2, NULL), ('PR-47N', 'BRG-47N-2', 3, 250)")
        Try
            Run(Sub()
                    Dim frm = OpenMdiChild(Of FrmPOR)(main)
                    ClickManagerToolAt(frm, 3)
                    Dim prn = NewestMdiChild(Of FrmPORPrint)(main)
                    prn.TBoxNo1.Text = "PR-47N"
                    RaiseKeyUp(prn.TBoxNo1, Keys.Enter)
                    prn.BtnPreview.PerformClick()
                    Dim rows = ReportTable(prn.CRptV, "cerdetP").Rows.Cast(Of DataRow).ToList
                    ' The line with a NULL unit price is kept with amount 0, and the line after it
                    ' still gets 3 x 250 = 750.
                    Assert.Equal(New Decimal() {0, 750}, rows.Select(Function(r) CDec(r(26))).ToArray)
                    prn.Close()
                    frm.Close()
                End Sub)
        Finally
            Sql(hapus)
        End Try
    End Sub

    ' ---------------------------------------------------------------- FrmPerlunasanPOPrint

    <Fact>
    Public Sub SettlementPrintRefusesAnUnknownSupplierAndPreviewsTheRows()
        ' Removes all TSP- supplier rows, so the two inserted below are the only ones in the
        ' range.
        Sql("DELETE FROM tblPerlunasanPOTransaksi WHERE IDSup LIKE 'TSP-%'")
        Sql("INSERT INTO tblPerlunasanPOTransaksi (IDSup, Tanggal, IDBHN, Satuan, Harga, QtyKG, QtyRoll, NmBhn) VALUES ('TSP-TEX/AA/BB/CC/DDA', '2024-05-02', 'B1', 'KG', 1000, 2, 1, 'Benang'), ('TSP-TEX/AA/BB/CC/DDB', '2024-05-03', 'K1', 'M', 500, 1, 1, 'Kain')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPerlunasanPOPrint)(main)
                frm.TBoxNo1.Text = "TSP-TEX/ZZ/ZZ/ZZ/ZZZ"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                ' TEX is stripped before comparing, as the box may keep those characters after
                ' clearing; nothing else may remain.
                Assert.Equal("", Typed(frm.TBoxNo1).Replace("TEX", ""))
                frm.TBoxNo1.Text = "TSP-TEX/AA/BB/CC/DDA"
                ' The range is set straight into both boxes, with no Enter lookup.
                frm.TBoxNo2.Text = "TSP-TEX/AA/BB/CC/DDB"
                frm.BtnPreview.PerformClick()
                Dim rpt As ReportDocument = frm.CRptV.ReportSource
                Dim t As DataTable = rpt.DataSourceTables.First(Function(x) x.TableName = "tblPerlunasanPOTransaksi")
                ' The report table must hold exactly the two rows of the range, in IDSup order.
                Assert.Equal(New String() {"TSP-TEX/AA/BB/CC/DDA", "TSP-TEX/AA/BB/CC/DDB"}, t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("IDSup"))).ToArray)
                frm.Close()
            End Sub)
    End Sub

    ' ---------------------------------------------------------------- FrmTTPO

    <Fact>
    Public Sub ReceiptDocumentSaveWithoutSupplierWritesNothing()
        ' Rows in po3_tra are counted before and after the refused save.
        Dim before As Long = Count("po3_tra")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmTTPO)(main)
                frm.CboSup.Text = ""
                ClickManagerToolAt(frm, 1)
                ' Passes on either the closed-period message or the error mark on the empty
                ' supplier.
                Assert.True(AnyMessageContains("Periode Sudah Ditutup") OrElse frm.ErrProv.GetError(frm.CboSup) = "Pilih Supplier", String.Join(" | ", Messages))
                frm.Close()
            End Sub)
        Assert.Equal(before, Count("po3_tra"))
    End Sub

    <Fact>
    Public Sub ReceiptDocumentUnknownNumberClearsTheForm()
        ' This number is removed from pembayaranhutang, so the lookup cannot find it.
        Const nomor As String = "98/3499/2024"
        Sql("DELETE FROM pembayaranhutang WHERE NoTransaksi=@p0", nomor)
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmTTPO)(main)
                ' The number box takes the digits of a number (mask "00/0000/0000").
                frm.TBoxNo.Text = nomor
                ' Text equals the number with its slashes, showing that the mask took every digit.
                Assert.Equal(nomor, frm.TBoxNo.Text)
                frm.TBoxDari.Text = "x"
                ' A remark and one empty invoice row are set beforehand so the reset can be seen.
                frm.DTFak.Rows.Add(frm.DTFak.NewRow)
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                ' After the failed lookup, the remark is reset to "1", not emptied, and the
                ' invoice table has no rows.
                Assert.Equal("1", frm.TBoxDari.Text)
                Assert.Equal(0, frm.DTFak.Rows.Count)
                Assert.Equal("", Typed(frm.TBoxNo))
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ReceiptDocumentNumberLoadsItsSupplierNoteAndInvoices()
        Const nomor As String = "98/3401/2024"
        Sql("DELETE FROM pembayaranhutang WHERE NoTransaksi=@p0", nomor)
        ' m-supplier is deleted and reinserted here, while supplier and divisi rows are only
        ' inserted and are removed in Finally.
        Sql("DELETE FROM `m-supplier` WHERE supkode='TS34'")
        Sql("INSERT INTO `m-supplier` (supkode, supinisial, supaktif) VALUES ('TS34', 'SUMBER34', 'Y')")
        Sql("INSERT INTO supplier (SupplierKode, SupplierNama) VALUES ('TS34', 'Sumber')")
        Sql("INSERT INTO divisi (DivisiKode) VALUES ('D34')")
        ' TotalTagihan 1000 equals the sum of the invoices' NColiX, 600 + 400, inserted below.
        Sql("INSERT INTO pembayaranhutang (NoTransaksi, LokasiKode, DivisiKode, SupplierKode, Tgl, Keterangan, TotalTagihan) VALUES (@p0, '', 'D34', 'TS34', '2024-05-02', 'gudang', 1000)", nomor)
        ' Invoice rows for the number are cleared after the header insert and before the two
        ' invoices are added.
        Sql("DELETE FROM pembayaranhutangfaktur WHERE NoTransaksi=@p0", nomor)
        Sql("INSERT INTO pembayaranhutangfaktur (NoTransaksi, LokasiKode, NoFaktur, Tgl, NColiX) VALUES (@p0, '', 'F341', '2024-05-01', 600), (@p0, '', 'F342', '2024-05-02', 400)", nomor)
        Try
            Run(Sub()
                    Dim frm = OpenMdiChild(Of FrmTTPO)(main)
                    frm.TBoxNo.Text = nomor
                    RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                    ' The combo shows supinisial from m-supplier, SUMBER34, not the name Sumber.
                    Assert.Equal("SUMBER34", frm.CboSup.Text)
                    Assert.Equal("gudang", frm.TBoxDari.Text)
                    Assert.Equal(New Date(2024, 5, 2), frm.DtpTgl.Value.Date)
                    Assert.False(AnyMessageContains("GTRA-Error"), String.Join(" | ", Messages))
                    ' Its invoices fill the grid, one line each.
                    Assert.Equal({"F341", "F342"}, frm.DTFak.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Kode_Ref"))))
                    ' A note typed into a line's note column is kept.
                    frm.GridFak.Rows(0).Cells("Ket").Activate()
                    ' BeginEdit(True) selects the note cell's text, so the typed keys replace it.
                    frm.GridFak.DataGridView.BeginEdit(True)
                    PressGridKeys(frm.GridFak, "12/3456/2024")
                    ' UpdateData commits the edit into DTFak, which the next line reads.
                    frm.GridFak.UpdateData()
                    Assert.Equal("12/3456/2024", CStr(frm.DTFak.Rows(0)("Ket")))
                    frm.Close()
                End Sub)
        Finally
            ' supplier and divisi are shared with other forms' lists: the rows go again.
            Sql("DELETE FROM supplier WHERE SupplierKode='TS34'")
            ' Removed in Finally together with the supplier row above.
            Sql("DELETE FROM divisi WHERE DivisiKode='D34'")
        End Try
    End Sub

    <Fact>
    Public Sub ReceiptDocumentPrintRefusesAnUnknownNumberAndPreviewsTheImports()
        ' Clears every 98- header and import row before the one test import is inserted.
        Sql("DELETE FROM tran_header WHERE TT_PO_Import LIKE '98-%'")
        Sql("DELETE FROM tran_tt_import WHERE TTP_No LIKE '98-%'")
        Sql("INSERT INTO tran_header (TT_PO_Import) VALUES ('98-0001')")
        Sql("INSERT INTO tran_tt_import (TTP_No, TTP_Tanggal, Currency, kurs, Jumlah, Keterangan, Departemen) VALUES ('98-0001', '2024-05-02', 'USD', 15000, 10, 'impor', 'GDG')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmTTPOPrint)(main)
                frm.TBoxNo1.Text = "98-0009"
                ' An unknown number, 98-0009, must leave the box empty.
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                Assert.Equal("", Typed(frm.TBoxNo1))
                frm.TBoxNo1.Text = "98-0001"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                ' A known number is copied into the second box as the end of the range.
                Assert.Equal("98-0001", frm.TBoxNo2.Text)
                frm.BtnPreview.PerformClick()
                Dim rpt As ReportDocument = frm.CRptV.ReportSource
                Dim t As DataTable = rpt.DataSourceTables.First(Function(x) x.TableName = "View_TTImport")
                ' Column 0 of View_TTImport holds the import number and column 2 its currency.
                Assert.Equal("98-0001", CStr(t.Rows(0)(0)))
                Assert.Equal("USD", CStr(t.Rows(0)(2)))
                frm.Close()
            End Sub)
    End Sub

    ' ---------------------------------------------------------------- FrmMsk

    <Fact>
    Public Sub GoodsReceiptSaveWithoutKindWritesNothing()
        ' Rows in tmsk are counted before and after the refused save.
        Dim before As Long = Count("tmsk")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmMsk)(main)
                frm.CBoJenis.Text = ""
                ClickManagerToolAt(frm, 1)
                ' Passes on either the closed-period message or the "Harus Diisi" mark on the
                ' empty kind.
                Assert.True(AnyMessageContains("telah ditutup") OrElse frm.ErrProv.GetError(frm.CBoJenis) = "Harus Diisi", String.Join(" | ", Messages))
                frm.Close()
            End Sub)
        Assert.Equal(before, Count("tmsk"))
    End Sub

    <Fact>
    Public Sub StockOpnameWithoutAnOpenPeriodIsRefused()
        ' With periode_transaksi emptied there is no period, so the stock button must refuse with
        ' its message.
        Sql("DELETE FROM periode_transaksi")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmMsk)(main)
                frm.Btnstok.PerformClick()
                Assert.True(AnyMessageContains("belum siap untuk STOP OPNAME"), String.Join(" | ", Messages))
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub StockOpnameOfAnOpenPeriodRunsThroughEverySource()
        Sql("DELETE FROM periode_transaksi")
        ' One period is inserted, covering January 2024.
        Sql("INSERT INTO periode_transaksi (PeriodeAwal, PeriodeAkhir) VALUES ('2024-01-01', '2024-01-31')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmMsk)(main)
                frm.Btnstok.PerformClick()
                ' Every step must finish without an "Error Message" and end with a message
                ' containing "selesai".
                Assert.False(AnyMessageContains("Error Message"), String.Join(" | ", Messages))
                Assert.True(AnyMessageContains("selesai"), String.Join(" | ", Messages))
                frm.Close()
            End Sub)
        ' Removes the period again, so later tests start with an empty period table.
        Sql("DELETE FROM periode_transaksi")
    End Sub

    <Fact>
    Public Sub GoodsRequestPrintRejectsAnUnknownNumberAndPreviewsTheRequests()
        ' The test's requests and master rows are cleared before they are inserted again.
        Sql("DELETE FROM masreqfrm WHERE reqfmnoID LIKE 'RQ-%'")
        Sql("DELETE FROM fstsupplier WHERE supkode='TS1'")
        Sql("DELETE FROM fstkatbarang WHERE barkode='TK1'")
        Sql("DELETE FROM fstsatuan WHERE satkode='TU1'")
        ' These three master tables take two values each, by position: code, then name.
        Sql("INSERT INTO fstsupplier VALUES ('TS1', 'Sumber')")
        Sql("INSERT INTO fstkatbarang VALUES ('TK1', 'Bahan')")
        Sql("INSERT INTO fstsatuan VALUES ('TU1', 'KG')")
        Sql("INSERT INTO masreqfrm (reqfmnoID, reqfrmtgl, barnama, reqfmjml, reqhrgbeli, reqfrmharga, suppokode, reqfrmbarkat, reqfrmsatkode, Keterangan) VALUES ('RQ-TS0000001', '2024-05-02', 'Benang', 3, 100, 120, 'TS1', 'TK1', 'TU1', 'y')")
        ' The second request has NULL purchase and sale prices.
        Sql("INSERT INTO masreqfrm (reqfmnoID, reqfrmtgl, barnama, reqfmjml, reqhrgbeli, reqfrmharga, suppokode, reqfrmbarkat, reqfrmsatkode, Keterangan) VALUES ('RQ-TS0000002', '2024-05-02', 'Kain', 2, NULL, NULL, 'TS1', 'TK1', 'TU1', 'y')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmMskPrint)(main)
                frm.TBoxNo1.Text = "RQ-TS0000009"
                ' This form looks numbers up on F3, not on Enter.
                RaiseKeyUp(frm.TBoxNo1, Keys.F3)
                Assert.Equal("kode tidak ditemukan...", frm.ErrProv.GetError(frm.TBoxNo1))
                Assert.Equal("", Typed(frm.TBoxNo1))
                ' Clear removes the earlier mark, so the next check sees only the result for the
                ' known number.
                frm.ErrProv.Clear()
                frm.TBoxNo1.Text = "RQ-TS0000001"
                RaiseKeyUp(frm.TBoxNo1, Keys.F3)
                Assert.Equal("", frm.ErrProv.GetError(frm.TBoxNo1))
                ' The known number is copied into the second box.
                Assert.Equal("RQ-TS0000001", frm.TBoxNo2.Text)
                ' The preview lists the requests of the range that are marked for printing (Keterangan y);
                ' a request without prices shows them as 0.
                frm.TBoxNo1.Text = "RQ-TS0000001"
                frm.TBoxNo2.Text = "RQ-TS0000002"
                frm.BtnPreview.PerformClick()
                Dim rpt As ReportDocument = frm.CRptV.ReportSource
                Dim t As DataTable = rpt.DataSourceTables.First(Function(x) x.TableName = "DatReq")
                ' Column 10 shows the supplier name Sumber from fstsupplier, not the code TS1.
                Assert.True(t.Rows.Cast(Of DataRow).Any(Function(r) CStr(r(0)) = "RQ-TS0000001" AndAlso CStr(r(10)) = "Sumber"), String.Join(" | ", Messages))
                Dim row As DataRow = t.Rows.Cast(Of DataRow).Single(Function(r) CStr(r(0)) = "RQ-TS0000002")
                ' The request's NULL prices come through as 0 in columns 11 and 13.
                Assert.Equal(0D, CDec(row(11)))
                Assert.Equal(0D, CDec(row(13)))
                frm.Close()
            End Sub)
    End Sub
End Class
