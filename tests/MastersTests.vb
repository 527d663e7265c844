Imports Infragistics.Win.UltraWinToolbars

''' <summary>
''' The master-data forms (customers, suppliers, products, units, prices, sets, locations,
''' salespersons) and their print forms, driven as the program opens them after login.
''' </summary>
Public Class MastersTests

    ''' <summary>Clicks a button as the user does, also when it sits on a tab page not shown.</summary>
    Private Shared Sub Click(ByVal btn As Control)
        ' Reflection finds the protected OnClick on the control's runtime type and calls it, so
        ' the Click handlers run directly. Button.PerformClick does nothing for a control that
        ' cannot be selected, such as one on a hidden tab page. This helper also accepts any
        ' Control, including a label (LblMin) or a tab control (TabCtrl), which have no
        ' PerformClick.
        Dim m = btn.GetType.GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        ' Every Control has OnClick, so the lookup above finds a method. The handlers get
        ' EventArgs.Empty, the same argument an ordinary click passes.
        m.Invoke(btn, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>One parameter of the report the viewer shows.</summary>
    Private Shared Function ReportParameter(ByVal viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer, ByVal name As String) As String
        ' The report's parameter value is looked up by name and turned into text with CStr. The
        ' print tests then compare only its fixed leading part.
        Return CStr(ReportDocumentOf(viewer).ParameterValues(name))
    End Function

    ' ---- FrmSales ------------------------------------------------------------------------------

    Private Shared Sub SeedSales()
        ' Removing earlier rows by the TS prefix lets every salesperson test start from the same
        ' seeded rows, whatever an earlier run left. Rows with other codes are left alone.
        Sql("DELETE FROM sls WHERE scd LIKE 'TS%'")
        ' TS01 is active ('Y') and carries a remark and a date, so the row-activate test can check
        ' every box against known text.
        Sql("INSERT INTO sls (scomp, scd, snm, salmt1, stlp, sts, ssts, drem) VALUES ('1', 'TS01', 'Budi', 'Jl. Mawar 1', '0811', '2024-01-15', 'Y', 'lama')")
        Sql("INSERT INTO sls (scomp, scd, snm, salmt1, stlp, sts, ssts) VALUES ('1', 'TS02', 'Sari', 'Jl. Melati 2', '0812', '2024-02-01', 'N')")
        ' TS03 belongs to company '2' and has no status. The tests expect the logged-in company to
        ' be '1', so this row must never reach the form's list.
        Sql("INSERT INTO sls (scomp, scd, snm, sts) VALUES ('2', 'TS03', 'Lain', '2024-03-01')")
    End Sub

    ''' <summary>
    ''' The load must list only the logged-in company's salespersons, and it must show the stored
    ''' 'Y'/'N' status as "1"/"0" in the table.
    ''' </summary>
    <Fact>
    Public Sub SalesLoadListsTheCompanysSalespersons()
        ' Every test logs in first and asserts the result. The company filters and rights checked
        ' later depend on that session.
        Assert.True(Login())
        SeedSales()
        Dim codes As New List(Of String)
        Dim status As New Dictionary(Of String, String)
        ' All form work happens inside Run. Results are copied into the outer locals, and the
        ' asserts run after the form is closed.
        Run(Sub()
                Dim frm As New FrmSales
                frm.Show()
                ' DTSls columns are read by position: column 1 holds the code and column 6 the
                ' status.
                For Each r As DataRow In frm.DTSls.Rows
                    codes.Add(r(1).ToString)
                    status(r(1).ToString) = r(6).ToString
                Next
                frm.Close()
            End Sub)
        Assert.Contains("TS01", codes)
        Assert.Contains("TS02", codes)
        Assert.DoesNotContain("TS03", codes)
        ' The stored 'Y' reads back as "1" and 'N' as "0", so the load converts the status rather
        ' than copying it.
        Assert.Equal("1", status("TS01"))
        Assert.Equal("0", status("TS02"))
    End Sub

    ''' <summary>
    ''' Activating a grid row copies the salesperson into the edit boxes. After that, the code box
    ''' no longer accepts a different code.
    ''' </summary>
    <Fact>
    Public Sub SalesRowActivateFillsTheBoxesAndLocksTheCode()
        Assert.True(Login())
        SeedSales()
        Dim nama, alamat, tlp, remark, kode, err As String
        Dim tgl As Date
        Run(Sub()
                Dim frm As New FrmSales
                frm.Show()
                ' The row is found by the code in grid column 1. Activate raises the same
                ' row-activate handling a user's click would.
                FindGridRow(frm.Gridsls, 1, "TS01").Activate()
                nama = frm.TBoxNama.Text
                alamat = frm.TBoxalamat.Text
                tlp = frm.TBoxTlp.Text
                remark = frm.TBoxrem.Text
                tgl = frm.DtpTgl.Value
                ' A loaded code typed over is put back.
                frm.TBoxKode.Text = "TS99"
                ' Read back straight after the assignment: the form's own change handling has
                ' already put "TS01" back, so the value is "TS01", not "TS99".
                kode = frm.TBoxKode.Text
                err = frm.ErrProv.GetError(frm.TBoxKode)
                frm.Close()
            End Sub)
        Assert.Equal("Budi", nama)
        Assert.Equal("Jl. Mawar 1", alamat)
        Assert.Equal("0811", tlp)
        Assert.Equal("lama", remark)
        ' Only the date part is compared, because the picker's Value may carry a time of day.
        Assert.Equal(New Date(2024, 1, 15), tgl.Date)
        Assert.Equal("TS01", kode)
    End Sub

    ''' <summary>
    ''' Delete must remove only the activated salesperson, from both the database and the form's
    ''' table.
    ''' </summary>
    <Fact>
    Public Sub SalesDeleteRemovesTheLoadedSalesperson()
        Assert.True(Login())
        SeedSales()
        Dim listed As Boolean
        Run(Sub()
                Dim frm As New FrmSales
                frm.Show()
                FindGridRow(frm.Gridsls, 1, "TS02").Activate()
                ' Toolbar position 2 is the delete tool here, as in the next test.
                ClickFirstToolbarToolAt(frm.TBarMgr, 2)
                listed = frm.DTSls.Rows.Cast(Of DataRow).Any(Function(r) r(1).ToString = "TS02")
                frm.Close()
            End Sub)
        ' Both counts filter on company and code. That proves TS02 alone was deleted and its
        ' neighbour TS01 survived.
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM sls WHERE scomp = '1' AND scd = 'TS02'")))
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM sls WHERE scomp = '1' AND scd = 'TS01'")))
        Assert.False(listed)
    End Sub

    ''' <summary>
    ''' Typing a stored code and name without activating a row must not let the delete reach the
    ''' database.
    ''' </summary>
    <Fact>
    Public Sub SalesDeleteWithNothingLoadedDeletesNothing()
        Assert.True(Login())
        SeedSales()
        Run(Sub()
                Dim frm As New FrmSales
                frm.Show()
                ' A typed code that was never loaded: the delete stops before the database.
                frm.TBoxKode.Text = "TS01"
                frm.TBoxNama.Text = "Budi"
                ' The delete tool is enabled by hand so the click reaches its handler. Otherwise a
                ' disabled tool could swallow the click and the test would prove nothing about the
                ' guard.
                frm.TBarMgr.Tools(2).SharedProps.Enabled = True
                ClickFirstToolbarToolAt(frm.TBarMgr, 2)
                frm.Close()
            End Sub)
        ' TS01 is still there even though the boxes matched it exactly. So the delete checks for a
        ' loaded row, not for the typed text.
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM sls WHERE scomp = '1' AND scd = 'TS01'")))
    End Sub

    ''' <summary>
    ''' The grid's cell change stores 1/0, unlike the seeded 'Y'/'N'. This checks that both
    ''' spellings load correctly.
    ''' </summary>
    <Fact>
    Public Sub SalesStatusTheGridCellSavedAsZeroReloadsAsOff()
        Assert.True(Login())
        SeedSales()
        ' The grid's status cell stores 1 or 0 (Gridsls_CellChange).
        Sql("INSERT INTO sls (scomp, scd, snm, sts, ssts) VALUES ('1', 'TS04', 'Dewi', '2024-04-01', '0')")
        ' TS05 stores '1', the value the grid writes for an active salesperson.
        Sql("INSERT INTO sls (scomp, scd, snm, sts, ssts) VALUES ('1', 'TS05', 'Eka', '2024-04-02', '1')")
        Dim status As New Dictionary(Of String, String)
        Run(Sub()
                Dim frm As New FrmSales
                frm.Show()
                For Each r As DataRow In frm.DTSls.Rows
                    status(r(1).ToString) = r(6).ToString
                Next
                frm.Close()
            End Sub)
        ' '0' loads as "0" and '1' as "1". Together with the first load test, both the 'Y'/'N' and
        ' the 1/0 forms are read.
        Assert.Equal("0", status("TS04"))
        Assert.Equal("1", status("TS05"))
    End Sub

    ''' <summary>
    ''' The sales print preview must bind only the chosen invoice's lines and set a title naming the
    ''' company.
    ''' </summary>
    <Fact>
    Public Sub SalesPrintPreviewShowsTheInvoiceLines()
        Assert.True(Login())
        ' Both invoice numbers are cleared first, so reruns do not add duplicate lines to the
        ' preview.
        Sql("DELETE FROM invoicedetail WHERE InvNo IN ('TINV1', 'TINV2')")
        Sql("INSERT INTO invoicedetail (InvNo, Descript, qty, price, Discount, Total, Remarks) VALUES ('TINV1', 'Kursi', 2, 50000, 0, 100000, 'ok')")
        Sql("INSERT INTO invoicedetail (InvNo, Descript, qty, price, Discount, Total) VALUES ('TINV1', 'Meja', 1, 200000, 10000, 190000)")
        ' TINV2 is a second invoice whose line must be left out, which shows the preview filters
        ' by invoice number.
        Sql("INSERT INTO invoicedetail (InvNo, Descript, qty, price, Discount, Total) VALUES ('TINV2', 'Lemari', 1, 1, 0, 1)")
        Dim lines As New List(Of String)
        Dim title As String = Nothing
        Run(Sub()
                Dim frm As New FrmSalesPrint
                frm.Show()
                ' Invno is set after Show but before the preview click, so the preview query sees
                ' TINV1.
                frm.Invno = "TINV1"
                frm.BtnPreview.PerformClick()
                ' The report's table named "invoicedetail" holds the rows the preview bound.
                For Each r As DataRow In ReportTable(frm.CRptV, "invoicedetail").Rows
                    lines.Add(r("Descript").ToString)
                Next
                title = ReportParameter(frm.CRptV, "parmTitle")
                frm.Close()
            End Sub)
        ' The lines are sorted before comparing, because the test does not fix the order the query
        ' returns.
        Assert.Equal(New String() {"Kursi", "Meja"}, lines.OrderBy(Function(s) s).ToArray)
        ' Only the prefix up to the company "1" is checked; the text after it is not fixed by the
        ' test.
        Assert.StartsWith("WELTEVIK - Sales Invoice - 1 - ", title)
    End Sub

    ' ---- FrmLokasiPrint ------------------------------------------------------------------------

    <Fact>
    Public Sub LokasiPrintPreviewShowsTheCompanysLocations()
        ' The location print must list only company 1's locations and carry a criteria parameter
        ' naming the company.
        Assert.True(Login())
        Sql("DELETE FROM m_lokasi WHERE cKode LIKE 'TL%'")
        ' TL2 has a NULL description and TL3 belongs to company 2. These cover the empty case and
        ' the company filter.
        Sql("INSERT INTO m_lokasi (cKode, cKet, Company) VALUES ('TL1', 'Gudang', '1'), ('TL2', NULL, '1'), ('TL3', 'Lain', '2')")
        Dim rows As New Dictionary(Of String, String)
        Dim kriteria As String = Nothing
        Run(Sub()
                Dim frm As New FrmLokasiPrint
                frm.Show()
                frm.BtnPreview.PerformClick()
                For Each r As DataRow In ReportTable(frm.CRptV, "TblFreport").Rows
                    ' The report column is cKeterangan, while the table column is cKet. Rows are
                    ' keyed by code, so a missing code would throw in the asserts below.
                    rows(r("cKode").ToString) = r("cKeterangan").ToString
                Next
                kriteria = ReportParameter(frm.CRptV, "xKriteria")
                frm.Close()
            End Sub)
        Assert.Equal("Gudang", rows("TL1"))
        ' DBNull.ToString also gives an empty string, so this mainly proves TL2 reached the report
        ' at all.
        Assert.Equal("", rows("TL2"))
        Assert.False(rows.ContainsKey("TL3"))
        ' The criteria text begins with the company code "1" between dashes. Only that prefix is
        ' compared.
        Assert.StartsWith("KRITERIA : - 1 - ", kriteria)
    End Sub

    ' ---- FrmSupplier ---------------------------------------------------------------------------

    Private Shared Sub SeedSupplier()
        ' The Npwp column doubles as the supplier code the form shows in grid column 1. Clearing
        ' by the TSP prefix keeps reruns repeatable.
        Sql("DELETE FROM supplier WHERE Npwp LIKE 'TSP%'")
        Sql("INSERT INTO supplier (Npwp, NamaSupplier, Alamat, Kota, kodepos, NoTelephone, Fax, WebSupplier, Email, PersonInCharge, Country) " &
            "VALUES ('TSP1', 'PT Sumber', 'Jl. Raya 5', 'Bandung', '40111', '022-1', '022-2', 'sumber.id', 'a@sumber.id', 'Andi', 'Indonesia')")
        ' TSP2 has only a code and a name. That shows a supplier with its other columns unset
        ' still appears in the list.
        Sql("INSERT INTO supplier (Npwp, NamaSupplier) VALUES ('TSP2', 'CV Abadi')")
    End Sub

    ''' <summary>
    ''' The load must list every supplier, and activating a row must fill the edit boxes.
    ''' </summary>
    <Fact>
    Public Sub SupplierLoadListsAndRowActivateFillsTheBoxes()
        Assert.True(Login())
        SeedSupplier()
        Dim listed As Boolean
        Dim nama, kota, person, negara As String
        Run(Sub()
                Dim frm As New FrmSupplier
                frm.Show()
                ' DTSup columns are read by position: column 1 is the code and column 2 the name.
                listed = frm.DTSup.Rows.Cast(Of DataRow).Any(Function(r) r(1).ToString = "TSP2" AndAlso r(2).ToString = "CV Abadi")
                Dim row = FindGridRow(frm.GridSupplier, 1, "TSP1")
                row.Activate()
                nama = frm.TBoxNama.Text
                kota = frm.TBoxKota.Text
                person = frm.TBoxPerson.Text
                negara = frm.TBoxNegara.Text
                frm.Close()
            End Sub)
        Assert.True(listed)
        Assert.Equal("PT Sumber", nama)
        Assert.Equal("Bandung", kota)
        Assert.Equal("Andi", person)
        Assert.Equal("Indonesia", negara)
    End Sub

    ''' <summary>
    ''' Pressing Enter in the code box loads the supplier. After that the loaded code is locked, and
    ''' the form explains why in the error provider.
    ''' </summary>
    <Fact>
    Public Sub SupplierCodeEnterFillsTheBoxesAndTheLoadedCodeStays()
        Assert.True(Login())
        SeedSupplier()
        Dim nama, email, kode, err As String
        Run(Sub()
                Dim frm As New FrmSupplier
                frm.Show()
                frm.TBoxKode.Text = "TSP1"
                ' The text is set first and the Enter key-up raised after, matching typing. The
                ' lookup runs on the key, not on the text change.
                RaiseKeyUp(frm.TBoxKode, Keys.Enter)
                nama = frm.TBoxNama.Text
                email = frm.TBoxEmail.Text
                ' Overwriting the loaded code is undone, so the text reads "TSP1". The error
                ' provider now holds the duplicate-code message asserted below.
                frm.TBoxKode.Text = "TSPX"
                kode = frm.TBoxKode.Text
                err = frm.ErrProv.GetError(frm.TBoxKode)
                frm.Close()
            End Sub)
        Assert.Equal("PT Sumber", nama)
        Assert.Equal("a@sumber.id", email)
        Assert.Equal("TSP1", kode)
        Assert.Equal("DATA DENGAN KODE ITEM YANG SAMA SUDAH PERNAH DISIMPAN", err)
    End Sub

    ''' <summary>
    ''' New must clear the boxes and the lock whether it comes from the toolbar or the button.
    ''' </summary>
    <Fact>
    Public Sub SupplierNewAfterALoadedSupplierGivesEmptyBoxes()
        Assert.True(Login())
        SeedSupplier()
        Dim afterTool, afterButton, err As String
        Run(Sub()
                Dim frm As New FrmSupplier
                frm.Show()
                frm.TBoxKode.Text = "TSP1"
                RaiseKeyUp(frm.TBoxKode, Keys.Enter)
                ' Toolbar position 0 is New on this form.
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 0)
                afterTool = frm.TBoxKode.Text & frm.TBoxNama.Text & frm.TBoxKota.Text & frm.TBoxEmail.Text
                frm.TBoxKode.Text = "TSP1"
                RaiseKeyUp(frm.TBoxKode, Keys.Enter)
                ' BtnUNew is clicked through the reflection helper, because it can sit on a tab
                ' page that is not shown.
                Click(frm.BtnUNew)
                afterButton = frm.TBoxKode.Text & frm.TBoxNama.Text & frm.TBoxKota.Text & frm.TBoxEmail.Text
                ' The error left by the loaded code must be gone too. Otherwise the next code
                ' typed would still be refused.
                err = frm.ErrProv.GetError(frm.TBoxKode)
                frm.Close()
            End Sub)
        Assert.Equal("", afterTool)
        Assert.Equal("", afterButton)
        Assert.Equal("", err)
    End Sub

    ''' <summary>
    ''' A group whose rights row for the Supplier module grants nothing must get neither New nor
    ''' Delete.
    ''' </summary>
    <Fact>
    Public Sub SupplierGroupWithNoRightsOnSupplierGetsNoNewOrDelete()
        ' This instance is used only for EncryptText. The password is stored in the program's own
        ' encrypted form, so Login with the plain "pw49" can succeed.
        Dim w As New Global.WELTEVIK.WELTEVIK
        ' Parameters are passed positionally after the statement and bound as @p0, @p1 and so on.
        Sql("DELETE FROM `user` WHERE usrid = @p0", "tuser49")
        Sql("INSERT INTO `user` (usrid, usrname, passw, lvl, grp) VALUES (@p0, 'Gudang', @p1, 0, 'TG49')", "tuser49", w.EncryptText("pw49"))
        ' INSERT IGNORE leaves an existing TG49 group in place rather than failing on a duplicate
        ' key, so reruns keep working.
        Sql("INSERT IGNORE INTO mgroup (X1Grup, X3Name, X4Endis) VALUES ('TG49', 'Gudang T49', 1)")
        ' The group's rights row for the Supplier form grants nothing.
        Sql("DELETE FROM user_rights WHERE grp = 'Gudang T49'")
        ' The rights row is keyed by the group's name from mgroup ('Gudang T49'), not by its code
        ' TG49. ADD and VIEW are backquoted because they are reserved words in MySQL.
        Sql("INSERT INTO user_rights (grp, module, `ADD`, DEL, EDIT, POST, `VIEW`) VALUES ('Gudang T49', 'Supplier', 0, 0, 0, 0, 0)")
        ' Logging in as this user makes the TG49 group, and so the rights row above, apply to the
        ' session.
        Assert.True(Login("tuser49", "pw49"))
        Dim newOn, deleteOn As Boolean
        Run(Sub()
                Dim frm As New FrmSupplier
                frm.Show()
                ' What the form does each time it is activated.
                InvokePrivateMethod(frm, "FrmSupplier_ActivatedRights", frm, EventArgs.Empty)
                ' Tools are found by key here, not by position, so the test names exactly the New
                ' and Delete tools.
                newOn = frm.TBarMgr.Tools("TBNew").SharedProps.Enabled
                deleteOn = frm.TBarMgr.Tools("TBDelete").SharedProps.Enabled
                frm.Close()
            End Sub)
        Assert.False(newOn)
        Assert.False(deleteOn)
    End Sub

    ''' <summary>
    ''' The supplier print must join each supplier to its responsible party and leave out suppliers
    ''' whose party is missing.
    ''' </summary>
    <Fact>
    Public Sub SupplierPrintPreviewShowsSuppliersWithTheirResponsibleParty()
        Assert.True(Login())
        ' Rows in sup1 point at ptgsup by code, so the referring rows are removed before the
        ' ptgsup rows they name.
        Sql("DELETE FROM sup1 WHERE PtgCode LIKE 'TPG%'")
        Sql("DELETE FROM ptgsup WHERE Kode LIKE 'TPG%'")
        Sql("INSERT INTO ptgsup (Kode, Uraian1) VALUES ('TPG1', 'Rudi')")
        ' 'Tanpa PJ' points at TPG9, which has no ptgsup row. The assert below expects it absent
        ' from the report.
        Sql("INSERT INTO sup1 (Uraian, Alamat, PtgCode) VALUES ('PT Sumber', 'Jl. Raya 5', 'TPG1'), ('Tanpa PJ', 'x', 'TPG9')")
        Dim ptg As New Dictionary(Of String, String)
        Dim param As String = Nothing
        Run(Sub()
                Dim frm As New FrmSupplierPrint
                frm.Show()
                frm.BtnPreview.PerformClick()
                For Each r As DataRow In ReportTable(frm.CRptV, "Mastertable").Rows
                    ' Rows are keyed by supplier name, with the party's name from the Ptg column
                    ' as the value.
                    ptg(r("Uraian").ToString) = r("Ptg").ToString
                Next
                param = ReportParameter(frm.CRptV, "ParamText")
                frm.Close()
            End Sub)
        Assert.Equal("Rudi", ptg("PT Sumber"))
        Assert.False(ptg.ContainsKey("Tanpa PJ"))
        ' The parameter must begin with "Tahun", the current year and a comma. Only that prefix is
        ' compared.
        Assert.StartsWith("Tahun " & Now.Year & ",", param)
    End Sub

    ' ---- FrmCust -------------------------------------------------------------------------------

    <Fact>
    Public Sub CustCodeEnterFillsTheBoxesAndNewClearsThem()
        ' One test covers the whole code-box cycle: load by Enter, lock against overtyping, clear
        ' by New, and no load for an unknown code.
        Assert.True(Login())
        Sql("DELETE FROM atcust WHERE custid LIKE 'TC%'")
        ' head_TOP 30 must show in the numeric box and KenaBerikat 1 as a ticked box. salespers
        ' 'T6' names the user added below.
        Sql("INSERT INTO atcust (custid, compid, custname, custaddr, custcity, custtilp, contpers, custnpwp, head_TOP, KenaBerikat, salespers) " &
            "VALUES ('TC1', '1', 'Toko Maju', 'Jl. Pasar 3', 'Solo', '0271', 'Joko', '01.234', 30, 1, 'T6')")
        ' The salesperson list comes from the users; one has a name longer than a user ID can be.
        Sql("DELETE FROM `user` WHERE usrid IN ('T5', 'T6')")
        ' T5's long name is in the same list as the chosen salesperson. The expected text below
        ' shows how the list lays out the code beside the name.
        Sql("INSERT INTO `user` (usrid, usrname) VALUES ('T5', 'Koordinator Penjualan Wilayah Jawa Tengah'), ('T6', 'Sari')")
        Dim nama, kota, person, npwp, sales, kodeTyped, kodeErr, afterUnknown, afterNew As String
        Dim top As Decimal
        Dim berikat As Boolean
        Run(Sub()
                Dim frm As New FrmCust
                frm.Show()
                frm.TBoxKode.Text = "TC1"
                RaiseKeyUp(frm.TBoxKode, Keys.Enter)
                nama = frm.TBoxNama.Text
                kota = frm.TBoxKota.Text
                person = frm.TBoxPerson.Text
                npwp = frm.TBoxNPWP.Text
                top = frm.NUDTOP.Value
                berikat = frm.ChkBoxBerikat.Checked
                ' The combo's text for the chosen salesperson is read as displayed, code and name
                ' together.
                sales = frm.CBoxSales.Text
                ' A key typed into the loaded customer's code.
                frm.TBoxKode.Text = "TC1X"
                ' A single key-up after the overtyped code triggers the form's check. It puts
                ' "TC1" back and sets the message asserted below.
                RaiseKeyUp(frm.TBoxKode, Keys.X)
                kodeTyped = frm.TBoxKode.Text
                kodeErr = frm.ErrProv.GetError(frm.TBoxKode)
                ' New is clicked through the reflection helper, and then name, city and code must
                ' all be empty.
                Click(frm.BtnUNew)
                afterNew = frm.TBoxNama.Text & frm.TBoxKota.Text & frm.TBoxKode.Text
                ' After New another code is typed, its last key, then Enter.
                frm.TBoxKode.Text = "TC-NONE"
                RaiseKeyUp(frm.TBoxKode, Keys.E)
                ' The last typed key and then Enter for a code that is not stored: the boxes must
                ' stay empty rather than keep old data.
                RaiseKeyUp(frm.TBoxKode, Keys.Enter)
                afterUnknown = frm.TBoxNama.Text & frm.TBoxKota.Text
                frm.Close()
            End Sub)
        ' The users are removed before the asserts, so a failing assertion does not leave them in
        ' the table.
        Sql("DELETE FROM `user` WHERE usrid IN ('T5', 'T6')")
        Assert.Equal("Toko Maju", nama)
        Assert.Equal("Solo", kota)
        Assert.Equal("Joko", person)
        Assert.Equal("01.234", npwp)
        Assert.Equal(30D, top)
        Assert.True(berikat)
        ' The code part is padded to 30 characters: "T6" is 2 characters plus 28 spaces, then " |
        ' " and the name.
        Assert.Equal("T6" & Space(28) & " | Sari", sales)
        Assert.Equal("TC1", kodeTyped)
        Assert.Equal("Kode Pelanggan yang diubah harap Dikonsultasikan dengan Program Aplikasi !!", kodeErr)
        Assert.Equal("", afterNew)
        Assert.Equal("", afterUnknown)
    End Sub

    ''' <summary>
    ''' Clicking the detail tab with no customer chosen must not throw, and that tab must stay
    ''' active.
    ''' </summary>
    <Fact>
    Public Sub CustTabClickWithNoCustomerChosenDoesNotFail()
        Assert.True(Login())
        Dim tab As String = ""
        Run(Sub()
                Dim frm As New FrmCust
                frm.Show()
                frm.TabCtrl.ActiveTab = frm.TabCtrl.Tabs("Detil")
                ' The tab control's Click handlers run through OnClick while no customer row is
                ' active. This is the case that must not fail.
                Click(frm.TabCtrl)
                tab = frm.TabCtrl.ActiveTab.Key
                frm.Close()
            End Sub)
        Assert.Equal("Detil", tab)
    End Sub

    ''' <summary>
    ''' Saving addresses in EDIT mode must re-point only the rows of the customer being edited to
    ''' the new code.
    ''' </summary>
    <Fact>
    Public Sub CustAddressEditRepointsOnlyTheChosenCustomersAddresses()
        Assert.True(Login())
        Sql("DELETE FROM appia_cust_addr WHERE CustKode LIKE 'TCA%'")
        Sql("INSERT INTO appia_cust_addr (CustKode, CustPrsh, CustAddrType, CustAddress1) VALUES ('TCA1', 1, 1, 'Jl. Satu'), ('TCA2', 1, 1, 'Jl. Dua')")
        Run(Sub()
                Dim frm As New FrmCust
                frm.Show()
                ' The customer row is added by hand, so the grid holds a customer whose code is
                ' TCA1 without a database load.
                Dim r As DataRow = frm.DTCus.NewRow
                r("Kode") = "TCA1"
                frm.DTCus.Rows.Add(r)
                frm.GrdCus.Rows(0).Activate()
                frm.TBoxKode.Text = "TCA9"
                ' EDIT mode moves the address rows from the active row's code, TCA1, to the code
                ' in the box, TCA9.
                frm.PsaveAddr("EDIT")
                frm.Close()
            End Sub)
        Assert.Equal("TCA9", Sql("SELECT CustKode FROM appia_cust_addr WHERE CustAddress1 = 'Jl. Satu'"))
        ' TCA2's address keeps its code, so the update is limited to the old code.
        Assert.Equal("TCA2", Sql("SELECT CustKode FROM appia_cust_addr WHERE CustAddress1 = 'Jl. Dua'"))
    End Sub

    ''' <summary>
    ''' The customer print preview must show only repair orders estimated for today, and put today's
    ''' date in the title.
    ''' </summary>
    <Fact>
    Public Sub CustPrintPreviewShowsTodaysRepairOrders()
        Assert.True(Login())
        Sql("DELETE FROM tr_order_repair WHERE noso LIKE 'TSO%'")
        ' TSO2 is estimated three days back, so it falls outside today and must be left out.
        Sql("INSERT INTO tr_order_repair (noso, nopo, kdsup, nmitem, tgl_estimate) VALUES ('TSO1', 'PO1', 'S1', 'Pompa', NOW()), ('TSO2', 'PO2', 'S1', 'Kipas', NOW() - INTERVAL 3 DAY)")
        Dim orders As New List(Of String)
        Dim title As String = Nothing
        Run(Sub()
                Dim frm As New FrmCustPrint
                frm.Show()
                frm.BtnPreview.PerformClick()
                For Each r As DataRow In ReportTable(frm.CRptV, "tr_order_repair").Rows
                    orders.Add(r("noso").ToString)
                Next
                title = ReportParameter(frm.CRptV, "Title")
                frm.Close()
            End Sub)
        Assert.Contains("TSO1", orders)
        Assert.DoesNotContain("TSO2", orders)
        ' The title must contain today's date written as year, month and day in eight digits, for
        ' example 20240115.
        Assert.Contains(Now.ToString("yyyyMMdd"), title)
    End Sub

    ''' <summary>
    ''' With the panel expanded, both buttons must lie inside the group box's client area.
    ''' </summary>
    <Fact>
    Public Sub CustPrintExpandedPanelShowsItsButtons()
        Assert.True(Login())
        Dim box, preview, quit As Drawing.Rectangle
        Run(Sub()
                Dim frm As New FrmCustPrint
                frm.Show()
                ' The label expands the panel ("^"); under Mono the panel starts a pixel taller, so the first click
                ' folds it.
                Click(frm.LblMin)
                ' The second click happens only when the first left the panel folded. Either way,
                ' the label ends up reading "^".
                If frm.LblMin.Text <> "^" Then Click(frm.LblMin)
                ' The client rectangle is in the group box's own coordinates. The button bounds
                ' are compared against it as if the buttons sit directly in the box.
                box = frm.UltraGroupBox1.ClientRectangle
                preview = frm.BtnPreview.Bounds
                quit = frm.Btnexit.Bounds
                frm.Close()
            End Sub)
        ' The button's bounds are the failure message, so a failed run shows where the button
        ' landed.
        Assert.True(box.Contains(preview), preview.ToString)
        Assert.True(box.Contains(quit), quit.ToString)
    End Sub

    ' ---- FrmProduk -----------------------------------------------------------------------------

    ''' <summary>Fills the product tab as the user types it.</summary>
    Private Shared Sub IsiProduk(ByVal frm As FrmProduk, ByVal kode As String, ByVal nama As String)
        ' The code and name are set first, then a key-up on the name box as typing would give. The
        ' category, unit and tax text are set after that. "PAJAK" is stored as PPN 1, as the
        ' asserts of the save test show.
        frm.TBoxPProduct.Text = kode
        frm.TBoxPNama.Text = nama
        RaiseKeyUp(frm.TBoxPNama, Keys.A)
        frm.CBoxPKat.Text = "T33 Besi"
        frm.TBoxPStdu.Text = "PCS"
        frm.CBoxPPN.Text = "PAJAK"
    End Sub

    ''' <summary>
    ''' Covers two new saves in a row, a refused empty name, an edit of a loaded product, and an
    ''' edit that changes the unit as well.
    ''' </summary>
    <Fact>
    Public Sub ProdukSaveInsertsNewProductsUpdatesALoadedOneAndMarksAnEmptyName()
        Assert.True(Login())
        ' Two statements in one call: clear the test products, then store T33D as an existing
        ' product for the last step.
        Sql("DELETE FROM tbproduk_price WHERE no_produk LIKE 'T33%';" &
            "INSERT INTO tbproduk_price (no_produk, nama, kategori, stuan, PPN) VALUES ('T33D', 'Ring', 'T33 Besi', 'PCS', 1)")
        Dim err As String = Nothing, kodeBaru As String = Nothing
        Run(Sub()
                Dim frm As New FrmProduk
                frm.Show()
                ' New is clicked once before the first product. Toolbar position 1 is the save
                ' tool on this form.
                Click(frm.BtnPNew)
                IsiProduk(frm, "T33A", "Baut")
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                ' The second product is typed right after the first save, without New. T33B must
                ' still be inserted as its own row rather than overwrite T33A.
                IsiProduk(frm, "T33B", "Mur")
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                Click(frm.BtnPNew)
                ' An empty name makes the save stop. The error goes on the name box and T33C is
                ' never stored.
                IsiProduk(frm, "T33C", "")
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                err = frm.ErrProv.GetError(frm.TBoxPNama)
                ' The list is read through a hidden lookup: the saved product is put in it as its load would.
                frm.DTProduk.Rows.Add("T33A", "Baut", "", "T33 Besi", 0, "PCS", "", 0, 0, "PAJAK")
                ' The row is found by the column key "KodeProduk", not by position, then activated
                ' as a user's click would.
                FindGridRow(frm.GridProduk, "KodeProduk", "T33A").Activate()
                frm.TBoxPNama.Text = "Baut Baja"
                RaiseKeyUp(frm.TBoxPNama, Keys.A)
                ' Saving the loaded T33A updates its name in place. The count assert below shows
                ' no second T33A row.
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                ' After the edit's save, New gives an empty code box again.
                Click(frm.BtnPNew)
                ' The code box is read right after New, which must give an empty box even after an
                ' edit's save.
                kodeBaru = frm.TBoxPProduct.Text
                ' A unit changed together with the name lands on the loaded row.
                frm.DTProduk.Rows.Add("T33D", "Ring", "", "T33 Besi", 0, "PCS", "", 0, 0, "PAJAK")
                FindGridRow(frm.GridProduk, "KodeProduk", "T33D").Activate()
                frm.TBoxPNama.Text = "Ring Besar"
                frm.TBoxPStdu.Text = "BOX"
                RaiseKeyUp(frm.TBoxPNama, Keys.A)
                ' The name and the unit change together. Both must land on the loaded T33D row.
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.Close()
            End Sub)
        Assert.Equal("", kodeBaru)
        Assert.Equal("Nama Barang Belum Boleh Kosong..!!", err)
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM tbproduk_price WHERE no_produk = 'T33C'")))
        ' CONCAT_WS joins the stored fields with "|". PPN reads 1 for the "PAJAK" picked in the
        ' form.
        Assert.Equal("Mur|T33 Besi|PCS|1", CStr(Sql("SELECT CONCAT_WS('|', nama, kategori, stuan, PPN) FROM tbproduk_price WHERE no_produk = 'T33B'")))
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM tbproduk_price WHERE no_produk = 'T33A'")))
        Assert.Equal("Baut Baja", CStr(Sql("SELECT nama FROM tbproduk_price WHERE no_produk = 'T33A'")))
        ' GROUP_CONCAT covers every T33D row. A single "Ring Besar|BOX" means the update hit the
        ' existing row and added none.
        Assert.Equal("Ring Besar|BOX", CStr(Sql("SELECT GROUP_CONCAT(CONCAT_WS('|', nama, stuan)) FROM tbproduk_price WHERE no_produk = 'T33D'")))
    End Sub

    ''' <summary>
    ''' A product typed into a form freshly opened inside the main window, without clicking New,
    ''' must be saved.
    ''' </summary>
    <Fact>
    Public Sub ProdukFirstProductTypedIntoAFreshFormIsSaved()
        Assert.True(Login())
        Sql("DELETE FROM tbproduk_price WHERE no_produk = @p0", "T39P")
        Dim main As FrmMain = Nothing, typable As Boolean
        Run(Sub()
                ' The form is opened as an MDI child, and the main window is handed back through
                ' main so it can be closed afterwards.
                Dim frm = OpenMdiChild(Of FrmProduk)(main)
                ' All five input controls must be enabled before anything is clicked, or the first
                ' product could not be typed.
                typable = New Control() {frm.TBoxPProduct, frm.TBoxPNama, frm.CBoxPKat, frm.TBoxPStdu, frm.CBoxPPN}.All(Function(c) c.Enabled)
                IsiProduk(frm, "T39P", "Paku")
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                ' Closing the MDI parent also closes the product form inside it.
                main.Close()
            End Sub)
        Assert.True(typable)
        ' Messages holds the texts the program showed. One of them must report the new code as
        ' saved.
        Assert.Contains(Messages, Function(m) m.Contains("T39P Baru Berhasil Disimpan"))
        Assert.Equal("Paku|T33 Besi|PCS|1", CStr(Sql("SELECT CONCAT_WS('|', nama, kategori, stuan, PPN) FROM tbproduk_price WHERE no_produk = @p0", "T39P")))
    End Sub

    ''' <summary>
    ''' The Kategori tab writes ref_jenis_produk and the Tipe tab writes ref_kategori_produk, as the
    ''' asserts below expect.
    ''' </summary>
    <Fact>
    Public Sub ProdukKategoriAndTipeSavesWriteTheirTables()
        Assert.True(Login())
        Sql("DELETE FROM ref_jenis_produk WHERE JNS_PROD_NAMA LIKE 'T33%'")
        Sql("DELETE FROM ref_kategori_produk WHERE PROD_KTGR_NAMA LIKE 'T33%'")
        Run(Sub()
                Dim frm As New FrmProduk
                frm.Show()
                frm.TabCtrl.ActiveTab = frm.TabCtrl.Tabs("Kategori")
                frm.TBoxKKategori.Text = "T33 Besi"
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.TabCtrl.ActiveTab = frm.TabCtrl.Tabs("Tipe")
                frm.CBoxTKategori.Text = "T33 Besi"
                ' The type text carries a trailing space. The assert expects it stored as 'T33
                ' M8', so the save trims it.
                frm.TBoxTTipe.Text = "T33 M8 "
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.Close()
            End Sub)
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM ref_jenis_produk WHERE JNS_PROD_NAMA = 'T33 Besi'")))
        ' The type row's PROD_JNS_PROD_ID holds the category name, "T33 Besi", not a number.
        Assert.Equal("T33 Besi", CStr(Sql("SELECT PROD_JNS_PROD_ID FROM ref_kategori_produk WHERE PROD_KTGR_NAMA = 'T33 M8'")))
    End Sub

    <Fact>
    Public Sub ProdukTipeDeleteAddsNoType()
        Assert.True(Login())
        Sql("DELETE FROM ref_kategori_produk WHERE PROD_JNS_PROD_ID = 'T47B'")
        ' The stored type is T47B/M10. The list entry below names it as the category and type
        ' joined by a space.
        Sql("INSERT INTO ref_kategori_produk (PROD_JNS_PROD_ID, PROD_KTGR_NAMA) VALUES ('T47B', 'M10')")
        Run(Sub()
                Dim frm As New FrmProduk
                frm.Show()
                frm.TabCtrl.ActiveTab = frm.TabCtrl.Tabs("Tipe")
                ' The type list is read through a hidden lookup: the stored type is put in it as its load would.
                frm.LBoxTipe.Items.Add("T47B M10")
                ' Selecting the only entry makes it the target of the delete tool at position 2.
                frm.LBoxTipe.SelectedIndex = 0
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 2)
                frm.Close()
            End Sub)
        ' The count stays at one, so the delete tool did not insert a new type row.
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM ref_kategori_produk WHERE PROD_JNS_PROD_ID = 'T47B'")))
    End Sub

    ' ---- FrmProdukUnit and the product print forms --------------------------------------------

    Private Shared Sub SeedProduk()
        ' The print test seeds products by the code column rather than NoProduk, so both prefixes
        ' are cleared.
        Sql("DELETE FROM produk WHERE NoProduk LIKE 'TP%' OR code LIKE 'TP%'")
        Sql("DELETE FROM produk_unit WHERE NoProduk LIKE 'TP%'")
        Sql("INSERT INTO produk (NoProduk, Nama, Spec, Unit, KodePT) VALUES ('TP1', 'Baut', 'M8', 'PCS', '1'), ('TP2', 'Mur', 'M8', 'PCS', '1')")
        ' TP3 is marked 'NON' in Ystatus and must be left out of the unit form's product list.
        Sql("INSERT INTO produk (NoProduk, Nama, KodePT, Ystatus) VALUES ('TP3', 'Lama', '1', 'NON')")
        ' TP1 has a BOX unit with factor 12, which the load must show in the unit table.
        Sql("INSERT INTO produk_unit (KodePT, NoProduk, NoUrut, Unit, Faktor) VALUES ('1', 'TP1', 1, 'BOX', 12)")
    End Sub

    <Fact>
    Public Sub ProdukUnitLoadListsActiveProductsWithTheirUnits()
        Assert.True(Login())
        SeedProduk()
        Dim produk As New List(Of String)
        Dim units As New List(Of String)
        Run(Sub()
                Dim frm As New FrmProdukUnit
                frm.Show()
                For Each r As DataRow In frm.DTProduk.Rows
                    produk.Add(r("NoProduk").ToString)
                Next
                For Each r As DataRow In frm.DtUnit.Rows
                    ' Each unit is recorded as "product/unit", so the assert can look for
                    ' "TP1/BOX".
                    units.Add(r("NoProduk").ToString & "/" & r("Unit").ToString)
                Next
                frm.Close()
            End Sub)
        Assert.Contains("TP1", produk)
        Assert.Contains("TP2", produk)
        Assert.DoesNotContain("TP3", produk)
        Assert.Contains("TP1/BOX", units)
    End Sub

    ''' <summary>
    ''' A factor of 0 must be refused, and a retyped unit with factor 24 must then be saved.
    ''' </summary>
    <Fact>
    Public Sub ProdukUnitNewUnitIsSavedAndAZeroFactorIsRefused()
        Assert.True(Login())
        SeedProduk()
        Dim err As String = Nothing
        Run(Sub()
                Dim frm As New FrmProdukUnit
                frm.Show()
                FindGridRow(frm.GridProduk, "NoProduk", "TP2").Activate()
                ' New starts a unit for the active product, TP2.
                Click(frm.BtnPNew)
                frm.TBoxUnit.Text = "DUS"
                RaiseKeyUp(frm.TBoxUnit, Keys.S)
                frm.TBoxFaktor.Value = 0
                ' The save at position 1 with factor 0 is refused, and the error goes on the unit
                ' box.
                ClickFirstToolbarToolAt(frm.TBarMgr, 1)
                err = frm.ErrProv.GetError(frm.TBoxUnit)
                ' The unit text is set again before the second try, then factor 24 and a key-up on
                ' the factor box as typing would give.
                frm.TBoxUnit.Text = "DUS"
                frm.TBoxFaktor.Value = 24
                RaiseKeyUp(frm.TBoxFaktor, Keys.D4)
                ClickFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.Close()
            End Sub)
        Assert.Equal("Faktor Harus Diisi!", err)
        Assert.Equal(24D, CDec(Sql("SELECT Faktor FROM produk_unit WHERE KodePT = '1' AND NoProduk = 'TP2' AND Unit = 'DUS'")))
        ' TP2 had no units before, so the new row gets NoUrut 1 even though TP1 already uses 1.
        ' The numbering counts within each product.
        Assert.Equal(1, CInt(Sql("SELECT NoUrut FROM produk_unit WHERE KodePT = '1' AND NoProduk = 'TP2' AND Unit = 'DUS'")))
    End Sub

    <Fact>
    Public Sub ProdukUnitCtrlSSavesTheTypedUnit()
        Assert.True(Login())
        SeedProduk()
        Run(Sub()
                Dim frm As New FrmProdukUnit
                frm.Show()
                FindGridRow(frm.GridProduk, "NoProduk", "TP2").Activate()
                frm.TBoxUnit.Text = "KRT"
                RaiseKeyUp(frm.TBoxUnit, Keys.T)
                frm.TBoxFaktor.Value = 6
                ' The key-ups on both boxes come first, as typing would, so the form has taken
                ' both values before the save keys.
                RaiseKeyUp(frm.TBoxFaktor, Keys.D6)
                ' Ctrl+S, the save keys, as the form sees them before its boxes do.
                GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                    .Invoke(frm, New Object() {New KeyEventArgs(Keys.Control Or Keys.S)})
                frm.Close()
            End Sub)
        ' The unit is stored with factor 6 without any toolbar click, so the form's own key
        ' handling did the save.
        Assert.Equal(6D, CDec(Sql("SELECT Faktor FROM produk_unit WHERE KodePT = '1' AND NoProduk = 'TP2' AND Unit = 'KRT'")))
    End Sub

    <Fact>
    Public Sub ProdukPrintPreviewShowsTheBranchsProducts()
        Assert.True(Login())
        SeedProduk()
        ' The shelf code TPF resolves to the name 'Rak A', which the report shows beside each
        ' product.
        Sql("DELETE FROM planform_data WHERE code = 'TPF'")
        Sql("INSERT INTO planform_data (code, name) VALUES ('TPF', 'Rak A')")
        ' TPA is active and not deleted, and TPB is the reverse. TPC is in store '99' and must be
        ' left out, so the test expects the logged-in branch to be '01'.
        Sql("INSERT INTO produk (code, planform_code, store_code, active_st, deleted_st) VALUES ('TPA', 'TPF', '01', 1, 0), ('TPB', 'TPF', '01', 0, 1), ('TPC', 'TPF', '99', 1, 0)")
        Dim rows As New Dictionary(Of String, String)
        Run(Sub()
                Dim frm As New FrmProdukPrint
                frm.Show()
                frm.BtnPreview.PerformClick()
                For Each r As DataRow In ReportTable(frm.CRptV, "Produk").Rows
                    ' Rows are keyed by the report's Active_st column, which carries the product
                    ' code. Catatan carries the shelf name.
                    rows(r("Active_st").ToString) = r("Catatan").ToString & "|" & r("Distributor").ToString & "|" & r("Confirmed").ToString
                Next
                frm.Close()
            End Sub)
        ' Active 1 with deleted 0 reads "Active|Confirmed", while TPB's 0 and 1 read "Non
        ' Active|Unconfirmed".
        Assert.Equal("Rak A|Active|Confirmed", rows("TPA"))
        Assert.Equal("Rak A|Non Active|Unconfirmed", rows("TPB"))
        Assert.False(rows.ContainsKey("TPC"))
    End Sub

    <Fact>
    Public Sub ProdukUnitPrintPreviewShowsThePriceList()
        Assert.True(Login())
        Sql("DELETE FROM tbm_produk WHERE vcProdukNm LIKE 'TBM%'")
        ' TBM2 has a NULL currency, which the report must replace with text.
        Sql("INSERT INTO tbm_produk (vcProdukNm, vnHarga1, vnHarga2, vnHarga3, chVal) VALUES ('TBM1', 1000, 900, 800, 'IDR'), ('TBM2', 5, 4, 3, NULL)")
        Dim rows As New Dictionary(Of String, String)
        Run(Sub()
                Dim frm As New FrmProdukUnitPrint
                frm.Show()
                frm.BtnPreview.PerformClick()
                For Each r As DataRow In ReportTable(frm.CRptV, "Ds_FrmProdukUnitPrint").Rows
                    rows(r("vcProdukNm").ToString) = r("chVal").ToString
                Next
                frm.Close()
            End Sub)
        Assert.Equal("IDR", rows("TBM1"))
        ' The NULL chVal shows as "Harga" in the report, while a stored "IDR" passes through
        ' unchanged.
        Assert.Equal("Harga", rows("TBM2"))
    End Sub

    ' ---- FrmProdukPrice, FrmProdukSet and their print forms -------------------------------------

    <Fact>
    Public Sub ProdukPriceRowActivateShowsTheTiersAndADeletedTierLeaves()
        Assert.True(Login())
        ' fNote holds the product code, which the product grid shows under the "Kode" column.
        Sql("DELETE FROM tbl_produk_harga WHERE fNote LIKE 'TH%'")
        Sql("DELETE FROM HargaProduk WHERE Kd_Produk LIKE 'TH%'")
        Sql("INSERT INTO tbl_produk_harga (fVersi, fNote, CoID) VALUES ('Harga Baut', 'TH1', '1')")
        ' The tier grid keys its rows by the stored tier id (its first column).
        Sql("INSERT INTO HargaProduk (Kd_Produk, IdHarga, Qty, Uraian, Satuan, Harga) VALUES ('TH1', 47371, 1, '10', NULL, 1500), ('TH1', 47372, 10, '20', NULL, 1400)")
        Dim tiers As New List(Of String)
        Run(Sub()
                Dim frm As New FrmProdukPrice
                frm.Show()
                FindGridRow(frm.GridProduk, "Kode", "TH1").Activate()
                For Each r As DataRow In frm.DtHarga.Rows
                    ' Each tier is recorded as iPrice@DTo. With the seed, iPrice holds the
                    ' quantity and DTo the price, giving "1@1500" for the first tier.
                    tiers.Add(CDec(r("iPrice")).ToString("0") & "@" & CDec(r("DTo")).ToString("0"))
                Next
                ' Deleting the first tier through the grid must also remove its stored row,
                ' matched by the tier id.
                frm.GrdHarga.Rows(0).Activate()
                frm.GrdHarga.ActiveRow.Delete()
                frm.Close()
            End Sub)
        Assert.Equal(New String() {"1@1500", "10@1400"}, tiers.ToArray)
        ' The first tier's stored row is gone, and the second one, asserted next, stays.
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM HargaProduk WHERE Kd_Produk = 'TH1' AND IdHarga = 47371")))
        Assert.Equal(1L, CLng(Sql("SELECT COUNT(*) FROM HargaProduk WHERE Kd_Produk = 'TH1' AND IdHarga = 47372")))
    End Sub

    <Fact>
    Public Sub ProdukPriceDeletedTierIsTheStoredTierOfItsRow()
        Assert.True(Login())
        Sql("DELETE FROM tbl_produk_harga WHERE fNote = 'TH2'")
        Sql("DELETE FROM HargaProduk WHERE Kd_Produk = 'TH2'")
        Sql("INSERT INTO tbl_produk_harga (fVersi, fNote, CoID) VALUES ('Harga Mur', 'TH2', '1')")
        Sql("INSERT INTO HargaProduk (Kd_Produk, IdHarga, Qty, Uraian, Satuan, Harga) VALUES ('TH2', 1, 1, '10', NULL, 700), ('TH2', 2, 10, '20', NULL, 650), ('TH2', 3, 50, '30', NULL, 600)")
        Dim left As Integer
        Run(Sub()
                Dim frm As New FrmProdukPrice
                frm.Show()
                ' Activating TH2 loads its three tiers into the tier grid.
                FindGridRow(frm.GridProduk, "Kode", "TH2").Activate()
                ' Two tiers selected, the first one active, are deleted together with the Delete key.
                frm.GrdHarga.Rows(0).Activate()
                ' The rows are selected on the grid's underlying DataGridView, as a user's
                ' shift-click would select them.
                frm.GrdHarga.DataGridView.Rows(0).Selected = True
                frm.GrdHarga.DataGridView.Rows(1).Selected = True
                ' One Delete key removes both selected rows, from the grid and from the database.
                PressGridKeys(frm.GrdHarga, Keys.Delete)
                left = frm.GrdHarga.Rows.Count
                frm.Close()
            End Sub)
        Assert.Equal(1, left)
        ' Only tier id 3 remains, so each deleted row removed its own stored tier.
        Assert.Equal("3", CStr(Sql("SELECT GROUP_CONCAT(IdHarga) FROM HargaProduk WHERE Kd_Produk = 'TH2'")))
    End Sub

    <Fact>
    Public Sub ProdukSetToolNewListsTheSets()
        Assert.True(Login())
        Sql("DELETE FROM itemset WHERE ItemSetNum LIKE 'TS%'")
        Sql("INSERT INTO itemset (ItemSetNum, RefItemNum, Quantity) VALUES ('TSET1', 'R1', 2), ('TSET2', 'R2', 5)")
        Dim sets As New List(Of String)
        Run(Sub()
                Dim frm As New FrmProdukSet
                frm.Show()
                ' Toolbar position 0 loads the set list. Column 3 of DtSet holds the set number.
                ClickFirstToolbarToolAt(frm.TBarMgr, 0)
                For Each r As DataRow In frm.DtSet.Rows
                    sets.Add(r(3).ToString)
                Next
                frm.Close()
            End Sub)
        Assert.Contains("TSET1", sets)
        Assert.Contains("TSET2", sets)
    End Sub

    <Fact>
    Public Sub ProdukSetItemDeleteAsksOnce()
        Assert.True(Login())
        Sql("DELETE FROM itemset WHERE ItemSetNum LIKE 'TS%'")
        Sql("INSERT INTO itemset (ItemSetNum, RefItemNum, Quantity) VALUES ('TSET3', 'R3', 47)")
        ' bh_kode '47.00' matches TSET3's quantity 47 written with two decimals. The item grid
        ' below is expected to hold this row.
        Sql("DELETE FROM itemproduksi WHERE bh_kode = '47.00'")
        Sql("INSERT INTO itemproduksi (bh_kode, kodeitem, item, qty, uom) VALUES ('47.00', 'K1', 'Baut', 2, 'PCS')")
        Dim left As Integer = -1
        Dim asked As New List(Of String)
        Run(Sub()
                Dim frm As New FrmProdukSet
                frm.Show()
                ClickFirstToolbarToolAt(frm.TBarMgr, 0)
                FindGridRow(frm.GrdProduk, 3, "TSET3").Activate()
                ' The first item row is activated, so the delete below acts on it.
                frm.GrdItem.Rows(0).Activate()
                ' The form asks itself (OK) before it deletes; the grid's own prompt stays off.
                frm.GrdItem.ActiveRow.Delete()
                left = frm.GrdItem.Rows.Count
                ' The messages are copied before the form closes, so the count reflects only this
                ' delete.
                asked.AddRange(Messages)
                frm.Close()
            End Sub)
        Assert.Equal(0, left)
        ' Exactly one prompt was recorded: the form's own. The grid added no second confirmation.
        Assert.Equal(1, asked.Count)
    End Sub

    <Fact>
    Public Sub ProdukSetRowStartedInTheEmptyItemGridCanBeDeleted()
        Assert.True(Login())
        Dim left As New List(Of Integer)
        Run(Sub()
                ' The same steps run twice on a new form each time: once starting the row by a
                ' key, once by a mouse click.
                For Each byClick As Boolean In {False, True}
                    Dim frm As New FrmProdukSet
                    frm.Show()
                    ' A key (or a click) in the empty item grid starts its first row, which is then deleted.
                    If byClick Then
                        ' A left single click at (5, 5) in the grid's own coordinates is raised
                        ' through the protected OnMouseClick.
                        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                            .Invoke(frm.GrdItem, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
                    Else
                        ' A Down key-up in the empty grid is the keyboard way to start its first
                        ' row.
                        RaiseKeyUp(frm.GrdItem, Keys.Down)
                    End If
                    frm.GrdItem.Rows(0).Activate()
                    frm.GrdItem.ActiveRow.Delete()
                    left.Add(frm.GrdItem.Rows.Count)
                    frm.Close()
                Next
            End Sub)
        ' Both ways leave zero rows, so the started row could be deleted in each case.
        Assert.Equal(New Integer() {0, 0}, left.ToArray)
    End Sub

    <Fact>
    Public Sub ProdukSetPrintPreviewShowsTheCompanysSets()
        Assert.True(Login())
        Sql("DELETE FROM ms_mstr WHERE set_no LIKE 'TMS%'")
        ' TMS2 has a NULL quantity and TMS3 belongs to company 2, to cover the zero case and the
        ' company filter.
        Sql("INSERT INTO ms_mstr (comp_cd, set_no, prod_cd, prod_nm, qty, satuan) VALUES ('1', 'TMS1', 'P1', 'Baut', 4, 'PCS'), ('1', 'TMS2', 'P2', 'Mur', NULL, 'PCS'), ('2', 'TMS3', 'P3', 'Lain', 1, 'PCS')")
        Dim rows As New Dictionary(Of String, String)
        Dim file As String = Nothing
        Run(Sub()
                Dim frm As New FrmProdukSetPrint
                frm.Show()
                frm.BtnPreview.PerformClick()
                For Each r As DataRow In ReportTable(frm.CRptV, "Rpt_GetAllRpTData").Rows
                    ' CDec would throw on DBNull, so TMS2 passing shows the report data turns a
                    ' NULL quantity into 0.
                    rows(r("set_no").ToString) = r("prod_nm").ToString & "|" & CDec(r("qty")).ToString("0")
                Next
                file = ReportParameter(frm.CRptV, "FileOuts")
                frm.Close()
            End Sub)
        Assert.Equal("Baut|4", rows("TMS1"))
        Assert.Equal("Mur|0", rows("TMS2"))
        Assert.False(rows.ContainsKey("TMS3"))
        ' The output file name starts with the company code "1" after "Produk_SET_". Only that
        ' prefix is checked.
        Assert.StartsWith("Produk_SET_1_", file)
    End Sub
    ' ---- every master form opens, and its tool 3 shows its print form ---------------------------

    <Fact>
    Public Sub EachMasterFormOpensAndItsPrintToolShowsItsReport()
        Assert.True(Login())
        Dim shown As New List(Of String)
        Run(Sub()
                ' Each entry holds the form, its toolbar manager and the type name its print form
                ' must have. FrmCust and FrmLokasi expose the manager as TBarM, the others as
                ' TBarMgr.
                Dim forms As New List(Of Tuple(Of Form, UltraToolbarsManager, String))
                Dim f1 As New FrmCust : forms.Add(Tuple.Create(Of Form, UltraToolbarsManager, String)(f1, f1.TBarM, "FrmCustPrint"))
                Dim f2 As New FrmSupplier : forms.Add(Tuple.Create(Of Form, UltraToolbarsManager, String)(f2, f2.TBarMgr, "FrmSupplierPrint"))
                Dim f3 As New FrmProduk : forms.Add(Tuple.Create(Of Form, UltraToolbarsManager, String)(f3, f3.TBarMgr, "FrmProdukPrint"))
                Dim f4 As New FrmProdukUnit : forms.Add(Tuple.Create(Of Form, UltraToolbarsManager, String)(f4, f4.TBarMgr, "FrmProdukUnitPrint"))
                Dim f5 As New FrmProdukPrice : forms.Add(Tuple.Create(Of Form, UltraToolbarsManager, String)(f5, f5.TBarMgr, "FrmProdukPricePrint"))
                Dim f6 As New FrmProdukSet : forms.Add(Tuple.Create(Of Form, UltraToolbarsManager, String)(f6, f6.TBarMgr, "FrmProdukSetPrint"))
                Dim f7 As New FrmLokasi : forms.Add(Tuple.Create(Of Form, UltraToolbarsManager, String)(f7, f7.TBarM, "FrmLokasiPrint"))
                Dim f8 As New FrmSales : forms.Add(Tuple.Create(Of Form, UltraToolbarsManager, String)(f8, f8.TBarMgr, "FrmSalesPrint"))
                For Each t In forms
                    t.Item1.Show()
                    ' Toolbar position 3 is the print tool. Its form is then looked up among the
                    ' open forms by type name.
                    ClickFirstToolbarToolAt(t.Item2, 3)
                    Dim prt = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType.Name = t.Item3)
                    ' The print form is recorded only if it opened, then closed so it does not
                    ' stay open into the next round.
                    If prt IsNot Nothing Then
                        shown.Add(t.Item3)
                        prt.Close()
                    End If
                    ' Tool 4 closes the form.
                    ClickFirstToolbarToolAt(t.Item2, 4)
                    ' A master form still visible after the close tool adds a "stayed open" entry,
                    ' which breaks the exact list compared below.
                    If Not t.Item1.IsDisposed AndAlso t.Item1.Visible Then shown.Add(t.Item1.Name & " stayed open")
                Next
            End Sub)
        ' The exact sequence proves each master form opened its own print form, in list order, and
        ' that no form stayed open.
        Assert.Equal(New String() {"FrmCustPrint", "FrmSupplierPrint", "FrmProdukPrint", "FrmProdukUnitPrint", "FrmProdukPricePrint", "FrmProdukSetPrint", "FrmLokasiPrint", "FrmSalesPrint"}, shown.ToArray)
    End Sub
End Class
