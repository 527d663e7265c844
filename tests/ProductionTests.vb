Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' Production through its own forms: FrmSM (supply material), FrmPH (production results),
''' FrmKeluar (goods out) and their print forms, opened as FrmMain opens them.
''' </summary>
Public Class ProductionTests
    ''' <summary>
    ''' Shared by every test: it is passed to OpenMdiChild as the MDI parent, and the print tests
    ''' search its MdiChildren for the print form a toolbar click opens.
    ''' </summary>
    Private Shared main As FrmMain

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so Login runs and must succeed
    ''' before every single test.
    ''' </summary>
    Public Sub New()
        Assert.True(Login())
    End Sub

    ' ---------------------------------------------------------------- FrmSM

    <Fact>
    Public Sub SupplyMaterialOpensWithItsToolsAndLoadListsTheServiceTypes()
        ' The table is emptied first so the location combo can only hold the two seeded service
        ' types.
        Sql("DELETE FROM jenisservis")
        Sql("INSERT INTO jenisservis (NamaJenisServis) VALUES ('Potong'), ('Jahit')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSM)(main)
                ' FrmSM's toolbar manager is read by reflection, while FrmKeluar's TBarMgr is read
                ' directly in a later test.
                Dim mgr As UltraToolbarsManager = ReadMemberByReflection(frm, "TBarMgr")
                Assert.Equal(5, mgr.Tools.Count)
                Dim lokasi As DataTable = frm.CboLokasi.DataSource
                ' The names come from the combo table's TloN column and are sorted before the
                ' comparison, so the order the form's query returns does not matter.
                Assert.Equal(New String() {"Jahit", "Potong"}, lokasi.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TloN"))).OrderBy(Function(x) x).ToArray)
                ' Assert.Same checks that the grid is bound to the form's own DSSM object, not to
                ' an equal copy.
                Assert.Same(frm.DSSM, frm.GridSM.DataSource)
                Assert.True(frm.DTSM.Columns.Contains("KodeJs"))
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SupplyMaterialNumberEnterLoadsTheDocumentAndItsLines()
        ' Both the header and the detail rows for SM-T1 are removed first, so a rerun cannot leave
        ' duplicate lines behind.
        Sql("DELETE FROM tbsm WHERE notrs='SM-T1'")
        Sql("DELETE FROM tbsmdetail WHERE notrs='SM-T1'")
        ' @p0 is bound to KodeCabang, so the header and both lines carry the branch the loaded
        ' form looks up.
        Sql("INSERT INTO tbsm (notrs, cab, tgl, norangka, lokasi, nomesin, keterangan, krmok) VALUES ('SM-T1', @p0, '2024-05-02', 'SPK', '', '7', 'untuk SPK 7', '')", KodeCabang)
        Sql("INSERT INTO tbsmdetail (notrs, cab, kd_brg, nm_brg, qty, hrg, subtot) VALUES ('SM-T1', @p0, 'B1', 'Benang', 2, 500, 1000), ('SM-T1', @p0, 'K1', 'Kain', 3, 100, 300)", KodeCabang)
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSM)(main)
                frm.TBoxNo.Text = "SM-T1"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                Assert.Equal(2, frm.DTSM.Rows.Count)
                ' The check uses row index 1, so it relies on the lines coming back in the order
                ' they were inserted: Benang first, then Kain.
                Assert.Equal("Kain", frm.DTSM.Rows(1)("nm_brg"))
                Assert.Equal("untuk SPK 7", frm.TBoxKet.Text)
                ' Only the date part is compared, because the picker value may carry a time of
                ' day.
                Assert.Equal(New Date(2024, 5, 2), frm.DtpTgl.Value.Date)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SupplyMaterialUnknownNumberClearsTheForm()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSM)(main)
                ' A blank line is added first, so the test can see the grid go from one row to
                ' none after the failed lookup.
                frm.DTSM.Rows.Add(frm.DTSM.NewRow)
                frm.TBoxNo.Text = "SM-NONE"
                RaiseKeyUp(frm.TBoxNo, Keys.Enter)
                Assert.Equal("", frm.TBoxNo.Text)
                Assert.Equal(0, frm.DTSM.Rows.Count)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SupplyMaterialSaveIsRefusedOutsideTheActivePeriod()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSM)(main)
                ' No active period is seeded, so saving through the toolbar must be refused.
                ClickToolbarTool(frm, "Simpan")
                Assert.Contains(Messages, Function(m) m.Contains("diluar periode aktif"))
                ' The refused save gives the cursor back.
                Assert.Equal(Cursors.Default, frm.Cursor)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SupplyMaterialLineSaveIsRefusedOutsideTheActivePeriod()
        ' The row count is taken outside Run and compared again after it, to show that the refused
        ' line save wrote nothing to tbsmbahan.
        Dim before = Sql("SELECT COUNT(*) FROM tbsmbahan")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSM)(main)
                frm.CBoJenis.Text = "SPK"
                frm.CboLokasi.Text = "Potong"
                Dim r = frm.DTSM.NewRow
                r("idbarang") = "1" : r("nabar") = "1" : r("Kode") = "B1" : r("Qty") = "2"
                frm.DTSM.Rows.Add(r)
                ' The unit cell of the only line is made active, so the Enter that follows goes
                ' through the line-save path.
                frm.GridSM.Rows(0).Cells("idsatuan").Activate()
                RaiseKeyUp(frm.GridSM, Keys.Enter)
                Assert.Contains(Messages, Function(m) m.Contains("diluar periode aktif tidak bisa disimpan"))
                frm.Close()
            End Sub)
        Assert.Equal(before, Sql("SELECT COUNT(*) FROM tbsmbahan"))
    End Sub

    <Fact>
    Public Sub SupplyMaterialSpkEnterChecksTheWorkOrder()
        ' SPK-X is deleted as well, so the second lookup is sure to find no work order.
        Sql("DELETE FROM masterspk WHERE trno IN ('SPK-1', 'SPK-X')")
        Sql("INSERT INTO masterspk (trno, nmperusahaan, trtgl, custom) VALUES ('SPK-1', @p0, '2024-06-01', 'PT A')", Ps_comID)
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSM)(main)
                frm.TBoxSPK.Text = "SPK-1"
                RaiseKeyUp(frm.TBoxSPK, Keys.Enter)
                Assert.Equal("SPK-1", frm.TBoxSPK.Text)
                ' A note is typed before the unknown order number, so the test can see that note
                ' cleared as well.
                frm.TBoxKet.Text = "catatan"
                frm.TBoxSPK.Text = "SPK-X"
                RaiseKeyUp(frm.TBoxSPK, Keys.Enter)
                Assert.Equal("", frm.TBoxSPK.Text)
                Assert.Equal("", frm.TBoxKet.Text)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SupplyMaterialPrintToolOpensThePrintForm()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSM)(main)
                ClickToolbarTool(frm, "Cetak")
                ' Single fails if the click opened no print form or more than one, so every test
                ' must close the forms it opens.
                Dim prt = main.MdiChildren.OfType(Of FrmSMPrint).Single
                Assert.Equal(frm.TBoxCons.Text, prt.strcons)
                ' The print form receives Ps_ap11 in intfprint and the supply form's TBoxCons text
                ' in strcons.
                Assert.Equal(Ps_ap11, prt.intfprint)
                prt.Close()
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SupplyMaterialItemCodeTypedIntoALineFillsItsName()
        ' The table name starts with digits, so MySQL needs it quoted in backticks.
        Sql("DELETE FROM `04a_m_item` WHERE sm_itemcode='SMB41'")
        Sql("INSERT INTO `04a_m_item` (sm_itemcode, sm_itemdesc) VALUES ('SMB41', 'Kain Uji 41')")
        ' Finally removes the seeded item even when an assertion fails, so later tests do not see
        ' it.
        Try
            Run(Sub()
                    Dim frm = OpenMdiChild(Of FrmSM)(main)
                    ' Opening shows the hidden lookups' boxes (README); nothing after that may.
                    Dim opened = Messages.Count
                    ' Enter on the empty grid starts a line with its item code cell active.
                    RaiseKeyUp(frm.GridSM, Keys.Enter)
                    ' Setting the active cell's value stands in for typing the code; the second
                    ' Enter then looks the code up.
                    frm.GridSM.ActiveCell.Value = "SMB41"
                    RaiseKeyUp(frm.GridSM, Keys.Enter)
                    ' Only messages raised after the form opened are checked, because opening
                    ' already shows some.
                    Assert.Empty(Messages.Skip(opened))
                    Assert.Equal("SMB41", frm.DTSM.Rows(0)("idbarang"))
                    Assert.Equal("Kain Uji 41", frm.DTSM.Rows(0)("nabar"))
                    frm.Close()
                End Sub)
        Finally
            Sql("DELETE FROM `04a_m_item` WHERE sm_itemcode='SMB41'")
        End Try
    End Sub

    <Fact>
    Public Sub SupplyMaterialDownOnTheLastLineAddsALineThatTakesASecondItem()
        ' Two item codes are seeded: one for the first line and one for the line that Down adds.
        Sql("DELETE FROM `04a_m_item` WHERE sm_itemcode IN ('SMB44A', 'SMB44B')")
        Sql("INSERT INTO `04a_m_item` (sm_itemcode, sm_itemdesc) VALUES ('SMB44A', 'Kain Uji 44'), ('SMB44B', 'Benang Uji 44')")
        Try
            Run(Sub()
                    Dim frm = OpenMdiChild(Of FrmSM)(main)
                    frm.CBoJenis.Text = "SPK"
                    frm.CboLokasi.Text = "Potong"
                    Dim opened = Messages.Count
                    ' Enter starts the first line, its typed item code and Enter fill the name; the F2 the form then
                    ' sends (SendKeys finds no active window here) is pressed.
                    PressGridKeys(frm.GridSM, Keys.Enter, "SMB44A", Keys.Enter, Keys.F2)
                    Assert.Equal("Kain Uji 44", frm.DTSM.Rows(0)("nabar"))
                    ' Down on the last line adds the next line, and a second item typed into it fills its name.
                    PressGridKeys(frm.GridSM, Keys.Down)
                    Assert.Equal(2, frm.DTSM.Rows.Count)
                    ' The new line becomes the active row at index 1, so the next typed code goes
                    ' into it.
                    Assert.Equal(1, frm.GridSM.ActiveRow.Index)
                    PressGridKeys(frm.GridSM, "SMB44B", Keys.Enter, Keys.F2)
                    Assert.Equal("Benang Uji 44", frm.DTSM.Rows(1)("nabar"))
                    ' The first line still holds its own item after the second one is filled.
                    Assert.Equal("SMB44A", frm.DTSM.Rows(0)("idbarang"))
                    Assert.Empty(Messages.Skip(opened))
                    frm.Close()
                End Sub)
        Finally
            Sql("DELETE FROM `04a_m_item` WHERE sm_itemcode IN ('SMB44A', 'SMB44B')")
        End Try
    End Sub

    <Fact>
    Public Sub SupplyMaterialNewSaveWithoutALocationStopsAtTheMarkedBox()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSM)(main)
                ' The label takes the period the hidden F_Period gives here (""), so the save passes the period check.
                frm.Label_PERIODE.Text = ""
                frm.CBoJenis.Text = "SPK"
                frm.CboLokasi.Text = ""
                Dim opened = Messages.Count
                ClickToolbarTool(frm, "Simpan")
                ' The error provider text on the location box shows where the save stopped.
                Assert.Equal("Masukkan Lokasi Transaksi", frm.ErrProv.GetError(frm.CboLokasi))
                ' The save stops there: it never asks for a document number.
                Assert.DoesNotContain(Messages.Skip(opened), Function(m) m.Contains("Nomor Bukti Kosong"))
                frm.Close()
            End Sub)
    End Sub

    ' ---------------------------------------------------------------- FrmSMPrint

    <Fact>
    Public Sub SupplyMaterialPrintRejectsAnUnknownDate()
        ' The date is an eight-digit number in the format the TGL column stores, and it is deleted
        ' so the start box cannot find it.
        Sql("DELETE FROM TGLKRM WHERE TGL=20991231")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSMPrint)(main)
                frm.TBoxNo1.Text = "20991231"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                ' An unknown start date puts this error text on the box and clears the box.
                Assert.Equal("* Wajib diisi / Dengan Nilai Yang ada di Database", frm.ErrProv.GetError(frm.TBoxNo1))
                Assert.Equal("", frm.TBoxNo1.Text)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SupplyMaterialPrintPreviewShowsTheRowsOfTheDateRange()
        ' Every SM_T row in June is removed so the range holds exactly the two seeded rows, and
        ' both dates are listed in TGLKRM so the start box accepts them.
        Sql("DELETE FROM SM_T WHERE TGL BETWEEN 20240601 AND 20240630")
        Sql("DELETE FROM TGLKRM WHERE TGL IN (20240601, 20240602)")
        Sql("INSERT INTO TGLKRM (TGL) VALUES (20240601), (20240602)")
        Sql("INSERT INTO SM_T (TGL, TGLKRM, FR1, BPB, NOPO, NMPO, KODEBRG, NAMABRG, UNIT, ZAT2) VALUES " &
            "(20240601, '2024-06-01', 'A', '11', 'PO1', 'Kain', 'K1', 'Kain', 5, 0), (20240602, '2024-06-02', 'B', '12', 'PO2', 'Benang', 'B1', 'Benang', 7, 0)")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmSMPrint)(main)
                frm.strcons = "SM"
                frm.TBoxNo1.Text = "20240601"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                ' Enter on a known start date copies it into the end box; the test then widens the
                ' range to the second day.
                Assert.Equal("20240601", frm.TBoxNo2.Text)
                frm.TBoxNo2.Text = "20240602"
                frm.BtnPreview.PerformClick()
                ' The viewer's DSADM table must hold both rows of the range 20240601 to 20240602.
                Assert.Equal(2, frm.CRptV.ShownTables.First(Function(t) t.TableName = "DSADM").Rows.Count)
                ' The second row's NOPO joins the seeded NOPO and NMPO values: PO2 and Benang give
                ' "PO2 / Benang".
                Assert.Equal("PO2 / Benang", frm.DSproduksi1.Tables("DSADM").Rows(1)("NOPO"))
                ' The strcons value set before the preview reaches the report as its Prs
                ' parameter.
                Assert.Equal("SM", frm.CRptV.ShownParameters("Prs"))
                frm.Close()
            End Sub)
    End Sub

    ' ---------------------------------------------------------------- FrmPH

    <Fact>
    Public Sub ProductionResultLoadFillsTheCombos()
        ' Both tables are emptied and then seeded, so each combo's contents are known exactly.
        Sql("DELETE FROM JNS_PROSESH")
        Sql("DELETE FROM KANEE")
        Sql("INSERT INTO JNS_PROSESH (cst_code, cst_name) VALUES ('P1', 'Potong'), ('P2', 'Jahit')")
        Sql("INSERT INTO KANEE (cst_code, cst_name) VALUES ('0', 'Tidak dipakai'), ('1', 'Budi'), ('2', 'Sari')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPH)(main)
                ' The two location combos each list both process rows.
                Assert.Equal(2, CType(frm.CBoLok1.DataSource, DataTable).Rows.Count)
                Assert.Equal(2, CType(frm.CBoLok2.DataSource, DataTable).Rows.Count)
                ' The machine combo's first column holds names while the operator combo's first
                ' column holds codes, and both are read at row index 1 of KANEE's three rows.
                Assert.Equal("Sari", CType(frm.CBoMesin.DataSource, DataTable).Rows(1)(0))
                Assert.Equal("2", CType(frm.CBoOperator.DataSource, DataTable).Rows(1)(0))
                Assert.DoesNotContain(Messages, Function(m) m.Contains("Akses tidak diizinkan"))
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ProductionResultLineSaveIsRefusedWhileThePeriodIsLocked()
        ' The ph row count is compared after Run to show that the locked period kept the line out
        ' of the table.
        Dim before = Sql("SELECT COUNT(*) FROM ph")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPH)(main)
                Dim r = frm.DTPH.NewRow
                r("NOPH") = "1" : r("NOSPK") = "K1"
                frm.DTPH.Rows.Add(r)
                ' A cell of the new line is made active, and F5 in the grid then starts the line
                ' save.
                frm.GridPH.Rows(0).Cells(1).Activate()
                RaiseKeyUp(frm.GridPH, Keys.F5)
                Assert.Contains(Messages, Function(m) m.Contains("Periode transaksi masih terkunci"))
                frm.Close()
            End Sub)
        Assert.Equal(before, Sql("SELECT COUNT(*) FROM ph"))
    End Sub

    <Fact>
    Public Sub ProductionResultTypedKindKeepsTheFocusUntilEnter()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPH)(main)
                ' A kind is typed key by key: the focus stays until Enter, which moves on to the process.
                frm.CBoJenis.Focus()
                ' The text is set before each key is raised, so the key handler sees what would
                ' have been typed up to that key.
                frm.CBoJenis.Text = "P"
                RaiseKeyUp(frm.CBoJenis, Keys.P)
                Assert.True(frm.CBoJenis.Focused)
                frm.CBoJenis.Text = "Produksi"
                RaiseKeyUp(frm.CBoJenis, Keys.Enter)
                ' Enter moves the focus from the kind combo on to the process combo.
                Assert.True(frm.CboProses.Focused)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ProductionResultNumberBoxTakesATypedNumber()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPH)(main)
                ' Each digit is typed as the keyboard sends it (a character message to the box).
                frm.TBoxNo.Focus()
                For Each c In "2406010001"
                    ' &H102 is the Win32 WM_CHAR message; sending it through the box's
                    ' WindowTarget makes the box's own input handling format each digit as it
                    ' arrives.
                    frm.TBoxNo.WindowTarget.OnMessage(Message.Create(frm.TBoxNo.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero))
                Next
                ' Ten digits come out as five pairs joined by dashes: 2406010001 becomes
                ' 24-06-01-00-01.
                Assert.Equal("24-06-01-00-01", frm.TBoxNo.Text)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ProductionResultSpkEnterFillsTheEntryFromTheWorkOrder()
        ' The order is stored in table1 under its dashed number, while the test types the bare
        ' digits 2406010029 and expects the form to find it.
        Sql("DELETE FROM table1 WHERE trno='24-06-01-00-29'")
        Sql("INSERT INTO table1 (trno, rdno, stdsa, kdpro3, hrgsa, ketdt2, qtkg) VALUES ('24-06-01-00-29', 'Print', 'PRD-29', 'Kain Cetak', '4', 'U1', 12)")
        Try
            Run(Sub()
                    Dim frm = OpenMdiChild(Of FrmPH)(main)
                    Dim opened = Messages.Count
                    ' The process text matches the seeded rdno value Print.
                    frm.CboProses.Text = "Print"
                    frm.TboxSPK.Text = "2406010029"
                    RaiseKeyUp(frm.TboxSPK, Keys.Enter)
                    Assert.Empty(Messages.Skip(opened))
                    Assert.Equal("", frm.ErrProv.GetError(frm.TboxSPK))
                    Assert.Equal("PRD-29", frm.TBoxProduct.Text)
                    ' The seeded columns come back in the boxes: qtkg 12 in the total, stdsa in
                    ' the product box and ketdt2 in TBoxStdu.
                    Assert.Equal(12D, frm.TBoxTotal.Value)
                    Assert.Equal("U1", frm.TBoxStdu.Text)
                    frm.Close()
                End Sub)
        Finally
            Sql("DELETE FROM table1 WHERE trno='24-06-01-00-29'")
        End Try
    End Sub

    ' ---------------------------------------------------------------- FrmPHPrint

    <Fact>
    Public Sub ProductionResultPrintPreviewShowsTheReceipts()
        ' Receipts 1001 and 1002 form the range that the preview must show.
        Sql("DELETE FROM FPenerimaanLg WHERE No_Terima IN ('1001', '1002')")
        Sql("INSERT INTO FPenerimaanLg (No_Terima, Tgl_Terima, NmBrg, Berat) VALUES ('1001', '2024-06-01', 'Emas', 1.5), ('1002', '2024-06-02', 'Perak', 2)")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPHPrint)(main)
                frm.strcons = "PH"
                frm.TBoxNo1.Text = "1001"
                frm.TBoxNo2.Text = "1002"
                frm.BtnPreview.PerformClick()
                Assert.Equal(2, frm.CRptV.ShownTables.First(Function(t) t.TableName = "FPenerimaanLg").Rows.Count)
                Assert.Equal("Perak", frm.DSproduksi1.Tables("FPenerimaanLg").Rows(1)("NmBrg"))
                ' The strcons value reaches the report as its strtotal parameter.
                Assert.Equal("PH", frm.CRptV.ShownParameters("strtotal"))
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ProductionResultPrintRejectsAnUnknownProcessNumber()
        ' 999999 is deleted so it is surely unknown; 1031 is seeded as the known receipt.
        Sql("DELETE FROM FPenerimaanLg WHERE No_Terima IN ('999999', '1031')")
        Sql("INSERT INTO FPenerimaanLg (No_Terima, Tgl_Terima, NmBrg, Berat) VALUES ('1031', '2024-06-03', 'Emas', 1)")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmPHPrint)(main)
                ' strpes sets the text that the form puts on the box for an unknown number, and
                ' the assertion below reads it back.
                frm.strpes = "Nomor tidak ada"
                frm.TBoxNo1.Text = "999999"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                Assert.Equal("Nomor tidak ada", frm.ErrProv.GetError(frm.TBoxNo1))
                Assert.Equal("", frm.TBoxNo1.Text)
                ' A receipt in FPenerimaanLg is taken, and copied into the end box.
                frm.TBoxNo1.Text = "1031"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                Assert.Equal("", frm.ErrProv.GetError(frm.TBoxNo1))
                Assert.Equal("1031", frm.TBoxNo1.Text)
                Assert.Equal("1031", frm.TBoxNo2.Text)
                frm.Close()
            End Sub)
    End Sub

    ' ---------------------------------------------------------------- FrmKeluar

    <Fact>
    Public Sub GoodsOutOpensAndLoadFillsTheDestinations()
        ' The destination table is emptied and then seeded, so the combo lists exactly these two
        ' places.
        Sql("DELETE FROM mp_eksternal")
        Sql("INSERT INTO mp_eksternal (e_id, Ke) VALUES ('1', 'Gudang Utama'), ('2', 'Cabang')")
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmKeluar)(main)
                Dim ke As DataTable = frm.CboKe.DataSource
                ' The place names are read from column index 1 of the combo table and sorted
                ' before they are compared.
                Assert.Equal(New String() {"Cabang", "Gudang Utama"}, ke.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(1))).OrderBy(Function(x) x).ToArray)
                Assert.True(frm.DTKeluar.Columns.Contains("nm_id"))
                Assert.Equal(5, frm.TBarMgr.Tools.Count)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub GoodsOutSaveStopsAtThePeriodCheck()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmKeluar)(main)
                ' This form's toolbar keys are lowercase English names, unlike FrmSM's Simpan and
                ' Cetak.
                ClickToolbarTool(frm, "save")
                Assert.Contains(Messages, Function(m) m.Contains("Invalid Period"))
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub GoodsOutPrintButtonOpensThePrintForm()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmKeluar)(main)
                ClickToolbarTool(frm, "print")
                Dim prt = main.MdiChildren.OfType(Of FrmKeluarPrint).Single
                Assert.Equal(frm.TBoxCons.Text, prt.strcons)
                prt.Close()
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub GoodsOutNumberF4LoadsTheDocumentAndAnUnknownNumberClearsTheForm()
        ' KLT41X is deleted and never inserted, so it is the unknown number; only KLT41A needs
        ' removing in Finally.
        Sql("DELETE FROM mutasi WHERE trno IN ('KLT41A', 'KLT41X')")
        Sql("INSERT INTO mutasi (trno, asesor, INPUTUSER, tgl_trkeluar, ket, no1, no2, `path`) VALUES ('KLT41A', 'adm', 'adm', '2024-07-03', 'keluar uji', 'PO41', 'SJ41', 'paket')")
        Try
            Run(Sub()
                    Dim frm = OpenMdiChild(Of FrmKeluar)(main)
                    ' Opening shows the hidden lookups' boxes (README); nothing after that may.
                    Dim opened = Messages.Count
                    frm.TBoxNo.Text = "KLT41X"
                    ' On this form F4, not Enter, starts the document lookup; an unknown number
                    ' clears the box without any message.
                    RaiseKeyUp(frm.TBoxNo, Keys.F4)
                    Assert.Empty(Messages.Skip(opened))
                    Assert.Equal("", frm.TBoxNo.Text)
                    frm.TBoxNo.Text = "KLT41A"
                    RaiseKeyUp(frm.TBoxNo, Keys.F4)
                    Assert.Empty(Messages.Skip(opened))
                    Assert.Equal("KLT41A", frm.TBoxNo.Text)
                    Assert.Equal(New Date(2024, 7, 3), frm.DtpTgl.Value.Date)
                    Assert.Equal("keluar uji", frm.TBoxKet.Text)
                    ' The header's no1 fills TBoxNo1 and its no2 fills TBoxPO.
                    Assert.Equal("PO41", frm.TBoxNo1.Text)
                    Assert.Equal("SJ41", frm.TBoxPO.Text)
                    frm.Close()
                End Sub)
        Finally
            Sql("DELETE FROM mutasi WHERE trno='KLT41A'")
        End Try
    End Sub

    <Fact>
    Public Sub GoodsOutOrderNumberF4LoadsTheOrderLinesWithTheirFactorAndBaseUnit()
        ' The detail rows are deleted before their header, and both are removed again in Finally.
        Sql("DELETE FROM jualdt WHERE kao='KAO20'")
        Sql("DELETE FROM jual WHERE trno='JT20'")
        Sql("INSERT INTO jual (trno, tgl, sup, app) VALUES ('JT20', '2024-07-03', 'S20', '1')")
        Sql("INSERT INTO jualdt (trno, vno, kobar, barang, banyak, unit, keket, kepel, faktor, unitasli, kao) VALUES " &
            "('JT20', 'V20', 'BR20', 'Kain', 3, 'DUS', 'uji', 'PO20', 12, 'PCS', 'KAO20')")
        Try
            Run(Sub()
                    Dim frm = OpenMdiChild(Of FrmKeluar)(main)
                    Dim opened = Messages.Count
                    ' The kind is set to spro before F4, so the order-number box looks up jualdt
                    ' by its kao value.
                    frm.CBoJenis.Text = "spro"
                    frm.TBoxNo1.Text = "KAO20"
                    RaiseKeyUp(frm.TBoxNo1, Keys.F4)
                    Assert.Empty(Messages.Skip(opened))
                    Assert.Equal(1, frm.DTKeluar.Rows.Count)
                    Dim r = frm.DTKeluar.Rows(0)
                    Assert.Equal("BR20", CStr(r("kdbarang")))
                    Assert.Equal("DUS", CStr(r("unit")))
                    Assert.Equal(12D, CDec(r("faktor")))
                    Assert.Equal("PCS", CStr(r("unitasli")))
                    ' The order's second query finds the line again (vno, item, factor) and gives it its quantity.
                    Assert.Equal(3D, CDec(r("banyakasli")))
                    ' The order line's vno goes into TBoxPO.
                    Assert.Equal("V20", frm.TBoxPO.Text)
                    frm.Close()
                End Sub)
        Finally
            Sql("DELETE FROM jualdt WHERE kao='KAO20'")
            Sql("DELETE FROM jual WHERE trno='JT20'")
        End Try
    End Sub

    <Fact>
    Public Sub GoodsOutLineRecomputesItsBaseQuantityWhenTheTypedCellIsLeft()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmKeluar)(main)
                ' A line in a unit other than its base unit: 3 DUS of 12 PCS.
                Dim r = frm.DTKeluar.NewRow
                ' Columns 4, 7 and 10 are set to 0 before the named columns, so the new line
                ' starts with numbers in them.
                r(4) = 0 : r(7) = 0 : r(10) = 0
                r("banyak") = 3 : r("faktor") = 12 : r("unit") = "DUS" : r("unitasli") = "PCS"
                frm.DTKeluar.Rows.Add(r)
                ' Column 7 is made active and put into edit mode, so the typed 5 goes into that
                ' cell's editor.
                frm.GridKeluar.Rows(0).Cells(7).Activate()
                frm.GridKeluar.DataGridView.BeginEdit(True)
                PressGridKeys(frm.GridKeluar, "5")
                ' Moving to column 8 leaves the edited cell, which commits the 5 and starts the
                ' recompute.
                frm.GridKeluar.Rows(0).Cells(8).Activate()
                Assert.Equal("5", r(7).ToString)
                ' The expected 0.25 equals banyak 3 divided by faktor 12.
                Assert.Equal(0.25D, CDec(r("banyakasli")))
                frm.Close()
            End Sub)
    End Sub

    ' ---------------------------------------------------------------- FrmKeluarPrint

    Private Shared Sub SeedGoodsOut()
        ' The goods-out lines are deleted before their headers, and both are inserted again, so
        ' ids 901 and 902 always start with exactly one line each.
        Sql("DELETE FROM barangkeluark WHERE idkeluark IN (901, 902)")
        Sql("DELETE FROM barangkeluar WHERE idkeluar IN (901, 902)")
        Sql("INSERT INTO barangkeluar (idkeluar) VALUES (901), (902)")
        ' INSERT IGNORE keeps any shared master rows already present, while supplier S1 is deleted
        ' and reinserted so its name is always PT Kain.
        Sql("INSERT IGNORE INTO barang (idbarang, namabarang, idsatuani, hargabel, hargala) VALUES ('BR1', 'Kain', 1, 100, 150)")
        Sql("INSERT IGNORE INTO satuanitem (idsatuani, kodei, namasi) VALUES (1, 'M', 'Meter')")
        Sql("INSERT IGNORE INTO barangmasuk (idbarangm, tanggalm, idsup) VALUES (1, '2024-06-01', 'S1')")
        Sql("DELETE FROM supplier WHERE idsup='S1'")
        Sql("INSERT INTO supplier (idsup, namasup) VALUES ('S1', 'PT Kain')")
        ' This transport row carries the driver Joko, whose name the delivery-note test expects at
        ' the end of pemb.
        Sql("INSERT IGNORE INTO barangtrans (idbarangt, tanggalt, idsupir, idsupirkirim) VALUES (1, '2024-06-03', 'Joko', 1)")
        Sql("INSERT IGNORE INTO supirkirim (idsupirkirim) VALUES (1)")
        Sql("INSERT INTO barangkeluark (idkeluark, idbarang, idbarangm, idbarangt, idbarangk, hargasatuank, jumlahk, ketk) VALUES " &
            "(901, 'BR1', 1, 1, 11, 150, 2, 'a'), (902, 'BR1', 1, 1, 12, 150, 3, 'b')")
    End Sub

    <Fact>
    Public Sub GoodsOutPrintRejectsAnUnknownNumber()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmKeluarPrint)(main)
                frm.TBoxNo1.Text = "999999"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                ' An unknown number puts this error text on the start box.
                Assert.Equal("Maaf Kode Transaksi Tidak Dikenal", frm.ErrProv.GetError(frm.TBoxNo1))
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub GoodsOutPrintPreviewShowsTheGoodsOutReport()
        SeedGoodsOut()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmKeluarPrint)(main)
                ' Enter on a known number fills the end box, which only has to start with 901.
                frm.TBoxNo1.Text = "901"
                RaiseKeyUp(frm.TBoxNo1, Keys.Enter)
                Assert.StartsWith("901", frm.TBoxNo2.Text)
                frm.TBoxNo2.Text = "902"
                ' RBtn1 selects the goods-out report; RBtn2 in the next test selects the delivery
                ' note.
                frm.RBtn1.Checked = True
                frm.BtnPreview.PerformClick()
                Assert.IsType(Of RptFrmKeluarPrint)(frm.CRptV.ReportSource)
                ' One row per line: 901 and 902 have one line each.
                Assert.Equal(2, frm.DSWH1.Tables("V_Laporan").Rows.Count)
                ' The viewer must show the same two rows that the dataset holds.
                Assert.Equal(2, frm.CRptV.ShownRowCount(0))
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub GoodsOutPrintPreviewShowsTheDeliveryNote()
        SeedGoodsOut()
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmKeluarPrint)(main)
                frm.TBoxNo1.Text = "901"
                frm.TBoxNo2.Text = "902"
                ' Here the numbers are typed without Enter, so the preview reads both boxes
                ' directly.
                frm.RBtn2.Checked = True
                frm.BtnPreview.PerformClick()
                Assert.IsType(Of RptFrmSJGudangPrint)(frm.CRptV.ReportSource)
                Dim rows = frm.DSJual1.Tables("V_Laporan").Rows
                Assert.Equal(2, rows.Count)
                ' pemb joins the seeded transport values with " / ": the seeded ids are 1 and the
                ' driver is Joko, giving a text that starts with "1 / " and ends with " / Joko".
                Assert.StartsWith("1 / ", CStr(rows(0)("pemb")))
                Assert.EndsWith(" / Joko", CStr(rows(0)("pemb")))
                frm.Close()
            End Sub)
    End Sub
End Class
