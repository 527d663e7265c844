''' <summary>
''' The admin forms driven as the program opens them after login: users, groups, the change of
''' password, the company, the branches, the backup and the closing.
''' </summary>
Public Class AdminTests

    ''' <summary>
    ''' The button caption the message-box timer should press. An empty string leaves every box
    ''' open. Tests set it just before an action that asks for confirmation and clear it right
    ''' after, so later boxes are not answered by accident.
    ''' </summary>
    Private Shared answer As String = ""
    ''' <summary>
    ''' Created once, on the first AnswerWith call, and kept for the rest of the run. It is a
    ''' Windows Forms timer, so its Tick runs on the UI thread only while messages are pumped, for
    ''' example inside the modal loop of an open message box.
    ''' </summary>
    Private Shared answerTimer As System.Windows.Forms.Timer

    ''' <summary>Answers the message boxes with the button of this text, until set back to "".</summary>
    Private Shared Sub AnswerWith(ByVal text As String)
        answer = text
        ' Only the first call installs the timer and its handler. Later calls just change the
        ' answer the existing handler reads.
        If answerTimer IsNot Nothing Then Exit Sub
        answerTimer = New System.Windows.Forms.Timer With {.Interval = 10, .Enabled = True}
        AddHandler answerTimer.Tick,
            Sub()
                ' With no answer set, the tick does nothing, so the timer can keep running between
                ' tests without touching any form.
                If answer = "" Then Exit Sub
                ' The open forms are copied with ToList first, because clicking a button closes
                ' its box and would change Application.OpenForms while it is being enumerated.
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                    ' Only forms whose type is named MessageBoxForm are answered. Other open
                    ' windows, such as the form under test, are left alone.
                    If f.GetType.Name <> "MessageBoxForm" Then Continue For
                    ' Ampersands are stripped so that a mnemonic caption such as "&OK" still
                    ' matches the plain text "OK".
                    Dim b = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = answer)
                    If b Is Nothing Then Continue For
                    ' The box's private msgbox_text field is read through reflection before the
                    ' click, while the box still exists.
                    Dim fld = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    ' The entry is recorded as "caption: text" in Messages, which the asserts
                    ' search. If the field is not found, nothing is recorded, but the button is
                    ' still clicked.
                    If fld IsNot Nothing Then Messages.Add(f.Text & ": " & CStr(fld.GetValue(f)))
                    b.PerformClick()
                Next
            End Sub
    End Sub

    <Fact>
    Public Sub UserNewIsSavedListedAndEncrypted()
        Assert.True(Login())
        ' Any row left over from an earlier run is removed first, so the form starts a real new
        ' user and the assert on the list cannot pass on stale data.
        Sql("DELETE FROM `user` WHERE usrid = @p0", "tuser1")
        Dim listed As Boolean
        Run(Sub()
                Dim frm As New FrmUser
                frm.Show()
                frm.BtnUNew.PerformClick()
                frm.TBoxUserid.Text = "tuser1"
                frm.TBoxName.Text = "Test User"
                frm.TBoxPass.Text = "secret"
                ' Throughout these tests, toolbar tool index 1 is used as save and index 2 as
                ' delete.
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                ' The grid's second and third columns hold the id and the name (the designer's captions).
                listed = frm.DTUser.Rows.Cast(Of DataRow).Any(Function(r) r(1).ToString = "TUSER1" AndAlso r(2).ToString = "Test User")
                frm.Close()
            End Sub)
        ' The saved-user text is taken from the message box that the timer or the program recorded
        ' into Messages.
        Assert.Contains(Messages, Function(m) m.Contains("Test User Tersimpan"))
        Assert.True(listed)
        Dim passw As String = CStr(Sql("SELECT passw FROM `user` WHERE usrid = @p0", "tuser1"))
        Assert.NotEqual("secret", passw)
        Assert.Equal("secret", New Global.WELTEVIK.WELTEVIK().DecryptText(passw))
    End Sub

    <Fact>
    Public Sub UserEditAndDeleteReachMariaDB()
        Assert.True(Login())
        Dim w As New Global.WELTEVIK.WELTEVIK
        Sql("DELETE FROM `user` WHERE usrid = @p0", "tuser2")
        ' The user is seeded straight into the table, with its password run through the same
        ' EncryptText, so the form loads it like a user it saved itself.
        Sql("INSERT INTO `user` (usrid, usrname, passw) VALUES (@p0, 'Second User', @p1)", "tuser2", w.EncryptText("pw"))
        Run(Sub()
                Dim frm As New FrmUser
                frm.Show()
                ' The grid shows ids upper-cased, so the row is looked up as "TUSER2" in column 1.
                ' Activating it loads the user into the edit boxes.
                FindGridRow(frm.GridUser, 1, "TUSER2").Activate()
                frm.TBoxName.Text = "Renamed User"
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.Close()
            End Sub)
        ' The pick puts the user's shutdown (the table's default) into its box without an error box.
        Assert.DoesNotContain(Messages, Function(m) m.Contains("sql err"))
        Assert.Equal("Renamed User", Sql("SELECT usrname FROM `user` WHERE usrid = @p0", "tuser2"))
        Run(Sub()
                AnswerWith("OK")
                Dim frm As New FrmUser
                frm.Show()
                FindGridRow(frm.GridUser, 1, "TUSER2").Activate()
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 2)
                answer = ""
                frm.Close()
            End Sub)
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM `user` WHERE usrid = @p0", "tuser2"))
        ' The delete message carries "Renamed User", which shows the second form read the name
        ' saved by the first session, not the seeded one.
        Assert.Contains(Messages, Function(m) m.Contains("Renamed User Terhapus"))
    End Sub

    <Fact>
    Public Sub UserEmptyNameIsMarkedAndNotSaved()
        Assert.True(Login())
        Sql("DELETE FROM `user` WHERE usrid = @p0", "tuser3")
        Dim mark As String = ""
        Run(Sub()
                Dim frm As New FrmUser
                frm.Show()
                frm.BtnUNew.PerformClick()
                frm.TBoxUserid.Text = "tuser3"
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                mark = frm.ErrProv.GetError(frm.TBoxName)
                frm.Close()
            End Sub)
        Assert.Equal("Tidak boleh kosong", mark)
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM `user` WHERE usrid = @p0", "tuser3"))
    End Sub

    <Fact>
    Public Sub LoginChangeOfPasswordLetsTheNextLoginIn()
        Dim w As New Global.WELTEVIK.WELTEVIK
        Sql("DELETE FROM `user` WHERE usrid = @p0", "tuser4")
        ' lvl 0 is set explicitly, so the new user logs in with that level rather than whatever
        ' the table would default to.
        Sql("INSERT INTO `user` (usrid, usrname, passw, lvl) VALUES (@p0, 'Fourth', @p1, 0)", "tuser4", w.EncryptText("old"))
        Assert.True(Login("tuser4", "old"))
        Dim wrong As String = "", unequal As String = ""
        Run(Sub()
                Dim frm As New FrmLoginC
                ' The form is given the logged-in user through its label before Show, because the
                ' old password is checked for the user named there.
                frm.LblUser.Text = Ps_User
                frm.Show()
                frm.TBoxOPass.Text = "bad"
                ' Enter in each box is how the form moves on and validates that box, so each step
                ' is raised as a KeyUp rather than by setting focus.
                RaiseKeyUp(frm.TBoxOPass, Keys.Enter)
                wrong = frm.ErrProv.GetError(frm.TBoxOPass)
                frm.TBoxOPass.Text = "old"
                RaiseKeyUp(frm.TBoxOPass, Keys.Enter)
                frm.TBoxNPass.Text = "new1"
                RaiseKeyUp(frm.TBoxNPass, Keys.Enter)
                frm.TBoxCPass.Text = "new2"
                RaiseKeyUp(frm.TBoxCPass, Keys.Enter)
                unequal = frm.ErrProv.GetError(frm.TBoxCPass)
                frm.TBoxCPass.Text = "new1"
                RaiseKeyUp(frm.TBoxCPass, Keys.Enter)
                frm.BtnOk.PerformClick()
            End Sub)
        ' The expected marks include their leading space exactly as the form sets them.
        Assert.Equal(" wrong password....!", wrong)
        Assert.Equal(" not matching pass 1 and pass 2....!", unequal)
        ' After the change the old password must fail and the new one succeed. This proves OK
        ' wrote the new encrypted value for this user.
        Assert.False(Login("tuser4", "old"))
        Assert.True(Login("tuser4", "new1"))
    End Sub

    <Fact>
    Public Sub CompanyPhoneIsSavedAndShownOnReopen()
        Assert.True(Login())
        ' Row 1 of Company is reset to known values, so the name shown on open and the later
        ' compare do not depend on earlier runs.
        Sql("UPDATE Company SET GZN = 'PT Test', Phone = '111' WHERE ID = 1")
        Dim shown As String = "", personLights As Boolean
        Run(Sub()
                Dim frm As New FrmCompany
                frm.Show()
                shown = frm.TBoxNama.Text
                frm.TBoxPerson.Text = "Budi"
                ' A KeyUp after typing is what enables the save tool, so its Enabled state is read
                ' right after the person box is edited.
                RaiseKeyUp(frm.TBoxPerson, Keys.I)
                personLights = frm.TBarMgr.Toolbars(0).Tools(1).ToolStripItem.Enabled
                frm.TBoxTlp.Text = "555-1234"
                RaiseKeyUp(frm.TBoxTlp, Keys.D4)
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.Close()
            End Sub)
        Assert.Equal("PT Test", shown)
        Assert.True(personLights)
        Assert.Contains(Messages, Function(m) m.Contains("PT Test saved successfully"))
        Assert.Equal("555-1234", Sql("SELECT Phone FROM Company WHERE ID = 1"))
        ' A fresh form is opened after the first one is closed, so the phone shown comes from the
        ' database, not from the old form's memory.
        Run(Sub()
                Dim frm As New FrmCompany
                frm.Show()
                shown = frm.TBoxTlp.Text
                frm.Close()
            End Sub)
        Assert.Equal("555-1234", shown)
    End Sub

    <Fact>
    Public Sub CompanyEmptyNameIsMarked()
        Assert.True(Login())
        Dim mark As String = ""
        Run(Sub()
                Dim frm As New FrmCompany
                frm.Show()
                frm.TBoxNama.Text = ""
                ' The name is emptied and a Back key raised, as a user deleting it would, before
                ' save is pressed.
                RaiseKeyUp(frm.TBoxNama, Keys.Back)
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                mark = frm.ErrProv.GetError(frm.TBoxNama)
                frm.Close()
            End Sub)
        Assert.Equal("Company name must be filled", mark)
    End Sub

    <Fact>
    Public Sub CompanyValueSetBackAfterASaveIsSavedToo()
        Assert.True(Login())
        Sql("UPDATE Company SET GZN = 'PT Test', Phone = '111' WHERE ID = 1")
        Run(Sub()
                Dim frm As New FrmCompany
                frm.Show()
                ' The phone goes 111 to 555, then back to 111, with a save after each change. The
                ' second save must still be written even though the value equals the one first
                ' loaded, so the table ends at "111", not "555".
                frm.TBoxTlp.Text = "555"
                RaiseKeyUp(frm.TBoxTlp, Keys.D5)
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.TBoxTlp.Text = "111"
                RaiseKeyUp(frm.TBoxTlp, Keys.D1)
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.Close()
            End Sub)
        Assert.Equal("111", Sql("SELECT Phone FROM Company WHERE ID = 1"))
    End Sub

    <Fact>
    Public Sub BranchNewIsSavedAsRekanan()
        Assert.True(Login())
        ' Branches are stored in the rekanan table, keyed by the kode typed in the form.
        Sql("DELETE FROM rekanan WHERE kode = @p0", "TB01")
        Run(Sub()
                Dim frm As New FrmCab
                frm.Show()
                frm.BtnUNew.PerformClick()
                frm.TBoxKode.Text = "TB01"
                frm.TBoxNama.Text = "Cabang Test"
                frm.TBoxKota.Text = "Bandung"
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.Close()
            End Sub)
        Assert.Equal("Cabang Test", Sql("SELECT nama FROM rekanan WHERE kode = @p0", "TB01"))
        Assert.Equal("Bandung", Sql("SELECT kota FROM rekanan WHERE kode = @p0", "TB01"))
    End Sub

    <Fact>
    Public Sub BranchPickedInTheListIsShownAndSaved()
        Assert.True(Login())
        Sql("DELETE FROM rekanan WHERE kode = @p0", "TB03")
        Sql("INSERT INTO rekanan (kode, nama, id_cab, kota) VALUES (@p0, 'Cabang Tiga', 'KD3', 'Solo')", "TB03")
        Dim kode As String = "", kacab As String = "", kota As String = ""
        Run(Sub()
                Dim frm As New FrmCab
                frm.Show()
                ' The branch list's SQL is hidden: the row goes into the list as Ptampil puts a read one.
                frm.DTBra.Rows.Add(2, "TB03", "Cabang Tiga", "KD3", "", "", Now.Date, "", "Solo", "", "", "", "", "", "", Now.Date)
                ' Activating the added row is what fills the edit boxes. TBoxKacab is expected to
                ' show the id_cab value "KD3".
                frm.GridStore.Rows(0).Activate()
                kode = frm.TBoxKode.Text
                kacab = frm.TBoxKacab.Text
                kota = frm.TBoxKota.Text
                frm.TBoxNama.Text = "Cabang Tiga Baru"
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.Close()
            End Sub)
        Assert.Equal("TB03", kode)
        Assert.Equal("KD3", kacab)
        Assert.Equal("Solo", kota)
        Assert.Equal("Cabang Tiga Baru", Sql("SELECT nama FROM rekanan WHERE kode = @p0", "TB03"))
    End Sub

    <Fact>
    Public Sub BranchEmptyNameIsMarkedAndNotSaved()
        Assert.True(Login())
        Sql("DELETE FROM rekanan WHERE kode = @p0", "TB02")
        Dim mark As String = ""
        Run(Sub()
                Dim frm As New FrmCab
                frm.Show()
                frm.BtnUNew.PerformClick()
                frm.TBoxKode.Text = "TB02"
                ' As with users, an empty name must be marked on its box and leave no rekanan row.
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                mark = frm.ErrProv.GetError(frm.TBoxNama)
                frm.Close()
            End Sub)
        Assert.Equal("Tidak boleh kosong", mark)
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM rekanan WHERE kode = @p0", "TB02"))
    End Sub

    ''' <summary>Clicks the tab as a user does: the left button goes down and up on its header.</summary>
    Private Shared Sub ClickTab(ByVal tabs As Infragistics.Win.UltraWinTabControl.UltraTabControl, ByVal key As String)
        ' The inner TabControl is used, because it owns the window handle and the tab rectangles
        ' the raw mouse messages need.
        Dim tc As TabControl = tabs.TabControl
        ' The tab's position in the collection gives its header rectangle. A key that matches no
        ' tab yields -1 here.
        Dim r = tc.GetTabRect(tabs.Tabs.ToList.FindIndex(Function(t) t.Key = key))
        ' The point is packed as the mouse message expects: y in the high 16 bits, x in the low
        ' 16. For a header at X 10, width 60, Y 2, height 20, x is 40 and y is 12, so the value is
        ' (12 << 16) Or 40 = 786472.
        Dim at As New IntPtr((r.Y + r.Height \ 2) << 16 Or (r.X + r.Width \ 2))
        ' WndProc is protected on Control, so it is reached through reflection. The messages go
        ' straight into the control's handler rather than through the message queue.
        Dim wndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        ' &H201 is the left-button-down message, with wParam 1 for the left button held. &H202 on
        ' the next line is button-up with no buttons held. The pair makes a full click on the
        ' header's centre.
        wndProc.Invoke(tc, New Object() {Message.Create(tc.Handle, &H201, New IntPtr(1), at)})
        wndProc.Invoke(tc, New Object() {Message.Create(tc.Handle, &H202, IntPtr.Zero, at)})
    End Sub

    <Fact>
    Public Sub BranchTabClickOnlySwitchesThePage()
        Assert.True(Login())
        Dim main As FrmMain = Nothing
        Dim shown As New List(Of String), open As Boolean, errors As New List(Of String)
        Run(Sub()
                Dim frm = OpenMdiChild(Of FrmCab)(main)
                ' Messages is shared across the run, so the count taken here lets only the entries
                ' added by the two tab clicks be collected as errors.
                Dim before As Integer = Messages.Count
                ClickTab(frm.TabCtrl, "Second")
                shown.Add(frm.TabCtrl.ActiveTab.Key)
                ClickTab(frm.TabCtrl, "First")
                shown.Add(frm.TabCtrl.ActiveTab.Key)
                ' The form must still be open and still an MDI child of the main window, so a tab
                ' click that closed or detached it fails here.
                open = Not frm.IsDisposed AndAlso main.MdiChildren.Contains(frm)
                errors.AddRange(Messages.Skip(before))
                ' Closing the main window also closes its MDI children, so the branch form needs
                ' no separate Close.
                main.Close()
            End Sub)
        Assert.Equal(New String() {"Second", "First"}, shown)
        Assert.True(open)
        Assert.Empty(errors)
    End Sub

    <Fact>
    Public Sub GroupSavedShowsWithItsBranchesOnReload()
        Assert.True(Login())
        Sql("DELETE FROM `groups` WHERE gname = @p0", "TG1")
        Sql("DELETE FROM mgroup WHERE X1Grup = @p0", "TG1")
        Sql("DELETE FROM t_group_pri WHERE gp_group = @p0", "TG1")
        ' INSERT IGNORE makes both branches exist without failing when a row with that kode is
        ' already there.
        Sql("INSERT IGNORE INTO rekanan (kode, nama) VALUES ('TB09', 'Cabang Sembilan')")
        Sql("INSERT IGNORE INTO rekanan (kode, nama) VALUES ('KT', 'Cabang Khusus')")
        Dim listed As Boolean, ticked As String = ""
        Run(Sub()
                Dim frm As New FrmGroup
                frm.Show()
                frm.BtnGNew.PerformClick()
                frm.TBoxGGroup.Text = "TG1"
                frm.TBoxGnm.Text = "Test Group"
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                ' DataTable.Select with a filter on the Group column must find exactly one TG1 row
                ' after the save.
                listed = frm.DTGroup.Select("Group = 'TG1'").Length = 1
                FindGridRow(frm.GridGroup, 0, "TG1").Activate()
                ' Tab "3" holds the branch grid. Ticking gp_check there and saving again stores
                ' the group's branch rights.
                frm.TabSCtl.ActiveTab = frm.TabSCtl.Tabs("3")
                FindGridRow(frm.GridBra, "ndetil", "TB09").Cells("gp_check").Value = 1
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.TabSCtl.ActiveTab = frm.TabSCtl.Tabs("1")
                ' Switching to tab 1 and activating the group again reloads it, so the "Yes" read
                ' from acheck reflects what was saved, not the tick just made.
                FindGridRow(frm.GridGroup, 0, "TG1").Activate()
                frm.TabSCtl.ActiveTab = frm.TabSCtl.Tabs("3")
                ticked = frm.DtBranch.Select("ndetil = 'TB09'")(0)("acheck").ToString
                ' The special branch KT ticked with another: KT alone is saved.
                FindGridRow(frm.GridBra, "ndetil", "KT").Cells("gp_check").Value = 1
                FindGridRow(frm.GridBra, "ndetil", "TB09").Cells("gp_check").Value = 1
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.Close()
            End Sub)
        ' The KT count is read before KT is removed from rekanan on the next line. The cleanup
        ' runs before the asserts, so a failing assert does not leave that branch behind.
        Dim kt = Sql("SELECT COUNT(*) FROM t_group_pri WHERE gp_group = @p0 AND gp_bra = @p1", "TG1", "KT")
        Sql("DELETE FROM rekanan WHERE kode = @p0", "KT")
        Assert.True(listed)
        Assert.Equal("Test Group", Sql("SELECT X3Name FROM mgroup WHERE X1Grup = @p0", "TG1"))
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM t_group_pri WHERE gp_group = @p0 AND gp_bra = @p1", "TG1", "TB09"))
        Assert.Equal("Yes", ticked)
        Assert.Equal(1L, kt)
    End Sub

    <Fact>
    Public Sub GroupNewLinksItsPendingColumnGroups()
        Assert.True(Login())
        Sql("DELETE FROM `groups` WHERE gname = @p0", "TG2")
        Sql("DELETE FROM mgroup WHERE X1Grup = @p0", "TG2")
        Sql("DELETE FROM col_groups WHERE c_groupid_notapprove = @p0", "TG2")
        Sql("INSERT INTO col_groups (c_groupid, c_groupid_notapprove) VALUES (NULL, @p0)", "TG2")
        Run(Sub()
                Dim frm As New FrmGroup
                frm.Show()
                frm.BtnGNew.PerformClick()
                frm.TBoxGGroup.Text = "TG2"
                frm.TBoxGnm.Text = "Test Group Dua"
                frm.ChkBoxGAccess.Checked = True
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                ' The group loaded again and its access box clicked off: the edit is kept pending.
                FindGridRow(frm.GridGroup, 0, "TG2").Activate()
                ' A CheckBox has no PerformClick, so its protected OnClick is called through
                ' reflection. This toggles the box as a real click does and raises its Click
                ' handlers.
                GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                    .Invoke(frm.ChkBoxGAccess, New Object() {EventArgs.Empty})
                ClickEnabledFirstToolbarToolAt(frm.TBarMgr, 1)
                frm.Close()
            End Sub)
        Assert.Equal("TG2", Sql("SELECT c_groupid FROM col_groups WHERE c_groupid_notapprove = @p0", "TG2"))
        ' After the access box is clicked off and the group is saved again, the value lands in the
        ' gaccess_notapprove column as 0.
        Assert.Equal(0, Sql("SELECT gaccess_notapprove FROM `groups` WHERE gname = @p0", "TG2"))
    End Sub

    <Fact>
    Public Sub GroupUsersTabTicksTheGroupsMembers()
        Assert.True(Login())
        Sql("DELETE FROM Users WHERE UserID IN ('tgu1', 'tgu2')")
        ' One user is put in the ADM group and one in another group, so the users tab can be
        ' checked for both a ticked and an unticked member.
        Sql("INSERT INTO Users (UserID, cuser, fullname, cgroup) VALUES ('tgu1', 'tgu1', 'Budi Santoso', 'ADM'), ('tgu2', 'tgu2', 'Sri Rahayu', 'TG9')")
        Dim member As String = "", other As String = ""
        Run(Sub()
                Dim frm As New FrmGroup
                frm.Show()
                FindGridRow(frm.GridGroup, 0, "ADM").Activate()
                frm.TabSCtl.ActiveTab = frm.TabSCtl.Tabs("4")
                member = frm.DtUser.Select("nmaster = 'tgu1'")(0)("acheck").ToString
                other = frm.DtUser.Select("nmaster = 'tgu2'")(0)("acheck").ToString
                frm.Close()
            End Sub)
        ' The seeded users are deleted before the asserts, so they are removed even when an assert
        ' fails.
        Sql("DELETE FROM Users WHERE UserID IN ('tgu1', 'tgu2')")
        Assert.Equal("Yes", member)
        Assert.Equal("No", other)
    End Sub

    <Fact>
    Public Sub BackupEmptyOrMissingFolderGetsItsText()
        Assert.True(Login())
        Dim empty As String = "", missing As String = ""
        Run(Sub()
                Dim frm As New FrmBackupRestore
                frm.Show()
                ' Both checks mark the same location box: first with an empty path, then with a
                ' folder that should not exist. Each mark is read right after its OK click.
                frm.TBoxLokasi.Text = ""
                frm.BtnOk.PerformClick()
                empty = frm.ErrProv.GetError(frm.TBoxLokasi)
                frm.TBoxLokasi.Text = "/tmp/admin-no-such-folder"
                frm.BtnOk.PerformClick()
                missing = frm.ErrProv.GetError(frm.TBoxLokasi)
                frm.Close()
            End Sub)
        Assert.Equal("Wajib Pilih/Masukkan Lokasi Backup", empty)
        Assert.Equal("Folder Tersebut tidak ada, Pilih kembali Lokasi Backup", missing)
    End Sub

    <Fact>
    Public Sub BackupWritesTheTablesAndRowsAsSqlText()
        Assert.True(Login())
        ' The folder is created because an existing location is required before the backup runs.
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath, "admin-backup-test")
        IO.Directory.CreateDirectory(folder)
        ' The program runs from its build output (as start.sh runs it) and writes its SQL text into the
        ' File folder shipped there.
        Dim bin As String = IO.Path.GetDirectoryName(GetType(FrmBackupRestore).Assembly.Location)
        Dim sf As String = IO.Path.Combine(bin, "File", "AllWELTEVIK_" & Now.ToString("ddMMyyyy") & ".sql")
        If IO.File.Exists(sf) Then IO.File.Delete(sf)
        Sql("DELETE FROM tb_saldo WHERE IDProduk = 'BK1'")
        ' A row with 2.5 in a decimal column is seeded to check how decimals are written under a
        ' comma-decimal culture.
        Sql("INSERT INTO tb_saldo (IDProduk, StockAwal) VALUES ('BK1', 2.5)")
        Dim here As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = bin
        Try
            Run(Sub()
                    ' On a machine whose decimal separator is a comma.
                    Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                    ' id-ID uses a comma as its decimal separator. The previous culture is
                    ' restored in the inner Finally, so later tests on this thread are unaffected.
                    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
                    Try
                        Dim frm As New FrmBackupRestore
                        frm.Show()
                        frm.TBoxLokasi.Text = folder
                        frm.BtnOk.PerformClick()
                        frm.Close()
                    Finally
                        Threading.Thread.CurrentThread.CurrentCulture = culture
                    End Try
                End Sub)
        Finally
            Environment.CurrentDirectory = here
        End Try
        ' The seeded row is deleted before the file is read, so it does not remain if a later
        ' assert fails.
        Sql("DELETE FROM tb_saldo WHERE IDProduk = 'BK1'")
        Assert.Contains(Messages, Function(m) m.Contains("SELESAI, Backup Database : "))
        Dim text As String = IO.File.ReadAllText(sf)
        Assert.Contains("CREATE TABLE `user`", text)
        Assert.Contains("INSERT INTO `user`", text)
        Assert.Contains("'admin'", text)
        ' A decimal is written with a point, so the row keeps its column count.
        Assert.Contains("('BK1',2.5000,", text)
        ' Each trigger is written once (db/ ships groups_ai on groups), not once per table.
        Assert.Equal(2, text.Split(New String() {"CREATE TRIGGER groups_ai "}, StringSplitOptions.None).Length)
    End Sub

    <Fact>
    Public Sub ClosingListsThePeriodAndAsksForTheFolder()
        Assert.True(Login())
        Dim periods As Integer, tip As String = ""
        Run(Sub()
                Dim frm As New FrmClosing
                frm.Show()
                periods = frm.DtPeriod.Rows.Count
                frm.CboPeriode.ActiveRow = frm.CboPeriode.Rows(0)
                frm.TBoxLokasi.Text = ""
                frm.BtnOk.PerformClick()
                ' The empty location is reported through the form's tooltip on the box, not
                ' through the error provider the other forms use.
                tip = frm.TTips.GetToolTip(frm.TBoxLokasi)
                frm.Close()
            End Sub)
        Assert.True(periods >= 1)
        Assert.Equal("Lokasi Tidak Boleh Kosong", tip)
    End Sub

    <Fact>
    Public Sub ClosingRunWritesTheDetailAndTheOpeningStock()
        Assert.True(Login())
        ' The saldo row is placed in month 1 of next year. Its Periode is the year times 100 plus
        ' 1, so year and month read as one six-digit number ending in 01, and TglAkhir is the
        ' 31st, the last day of that month.
        Dim nextYear As Integer = Now.Year + 1
        Sql("DELETE FROM tb_saldo WHERE IDProduk = 'TP1'")
        Sql("DELETE FROM tb_closing_detail WHERE IDProduk = 'TP1'")
        Sql("INSERT INTO tb_saldo (IDProduk, StockAwal, Lokasi, Tahun, Bulan, Periode, TglAkhir) VALUES ('TP1', 5, @p0, @p1, 1, @p2, @p3)",
            KodeCabang, nextYear, nextYear * 100 + 1, New Date(nextYear, 1, 31))
        Sql("DELETE FROM tbdetildo WHERE AcuanDcmNo = 'TA1'")
        ' The delivery line's document number is built from KodeCabang, and its AcuanDcmNo "TA1"
        ' is what the run writes as BrgCode in the history table. Its quantity of 7 is the
        ' expected ADJ amount.
        Sql("INSERT INTO tbdetildo (DocNo, Dtdocdate, AcuanDcmNo, GdgCode, BrgCode, BrgLocation, DtlDOQty, DtlDiskon) VALUES (CONCAT('DO-', @p0, '-1'), '2000-01-01', 'TA1', 'TG', 'TB', 'TL', 7, '0')", KodeCabang)
        ' INSERT IGNORE makes sure an item record "TB" exists without failing when it is already
        ' there.
        Sql("INSERT IGNORE INTO tbmasterbarang2 (BrgDocNo, BrgType) VALUES ('TB', 'T')")
        Sql("DELETE FROM tbhistoribarang WHERE BrgCode = 'TA1'")
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath, "admin-closing-test")
        IO.Directory.CreateDirectory(folder)
        Run(Sub()
                ' On a machine whose decimal separator is a comma.
                Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("id-ID")
                Try
                    Dim frm As New FrmClosing
                    frm.Show()
                    frm.CboPeriode.ActiveRow = frm.CboPeriode.Rows(0)
                    frm.TBoxLokasi.Text = folder
                    frm.BtnOk.PerformClick()
                    frm.Close()
                Finally
                    Threading.Thread.CurrentThread.CurrentCulture = culture
                End Try
            End Sub)
        ' The export it hands to the outside tool stays beside the program when that tool can't run.
        Dim detail As String = IO.Path.Combine(Application.StartupPath, Ps_Server & "KC01" & Now.ToString("ddMMyyyy") & "tb_closing_detail000.txt")
        ' The detail export is left in the program's folder when the outside tool cannot run, so
        ' it is removed here to keep later runs from finding an old file.
        If IO.File.Exists(detail) Then IO.File.Delete(detail)
        ' The opening stock of 5 seeded in tb_saldo must be copied into tb_closing_detail. The
        ' delivery quantity 7 must appear as an ADJ history entry.
        Assert.Equal(5D, CDec(Sql("SELECT StockAwal FROM tb_closing_detail WHERE IDProduk = 'TP1'")))
        Assert.Equal(7D, CDec(Sql("SELECT HisQty FROM tbhistoribarang WHERE BrgCode = 'TA1' AND HisCode = 'ADJ'")))
    End Sub

    <Fact>
    Public Sub ClosingOpeningStockTakesALineWithoutQuantityAsZero()
        Assert.True(Login())
        Sql("DELETE FROM tbdetildo WHERE AcuanDcmNo IN ('TA2', 'TA3')")
        ' Two delivery lines are seeded: TA2 with a NULL quantity and TA3 with quantity 3. The
        ' NULL line must be taken as zero and must not stop the TA3 line from being written.
        Sql("INSERT INTO tbdetildo (DocNo, Dtdocdate, AcuanDcmNo, GdgCode, BrgCode, BrgLocation, DtlDOQty, DtlDiskon) VALUES (CONCAT('DO-', @p0, '-2'), '2000-01-01', 'TA2', 'TG', 'TB', 'TL', NULL, '0'), (CONCAT('DO-', @p0, '-3'), '2000-01-01', 'TA3', 'TG', 'TB', 'TL', 3, '0')", KodeCabang)
        Sql("INSERT IGNORE INTO tbmasterbarang2 (BrgDocNo, BrgType) VALUES ('TB', 'T')")
        Run(Sub()
                Dim frm As New FrmClosing
                frm.Show()
                frm.Chk_Saldo_Awal("2000-01-02", "2000-01-02", New Date(1990, 1, 1))
                frm.Close()
            End Sub)
        Sql("DELETE FROM tbdetildo WHERE AcuanDcmNo IN ('TA2', 'TA3')")
        ' The whole message list is joined into the failure text, so a failure shows which message
        ' appeared.
        Assert.False(AnyMessageContains("Con Database Failed"), String.Join(" | ", Messages))
        Assert.Equal(3D, CDec(Sql("SELECT HisQty FROM tbhistoribarang WHERE BrgCode = 'TA3' AND HisCode = 'ADJ' AND HisDate = '1990-01-01'")))
    End Sub
End Class
