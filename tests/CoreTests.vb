''' <summary>
''' Checks login against the test database, the stock alert and the main menu. A good password fills
''' the session fields, and a wrong one leaves Ps_ID empty and shows a message box. The stock alert
''' is expected to list each material under its minimum stock with its gap. MainMenuTests, in the
''' same file, expects admin to see every toolbar tool, one tool to open its form as an MDI child
''' and another tool to close the main window.
''' </summary>
Public Class CoreTests
    <Fact>
    Public Sub LoginWithRightPasswordFillsTheSession()
        Assert.True(Login())
        Assert.Equal("admin", Ps_ID)
        Assert.Equal("Administrator", Ps_Name)
        Assert.Equal("Administrator", Ps_Group)
        Assert.Equal(1, Ps_ap11)
    End Sub

    <Fact>
    Public Sub LoginWithWrongPasswordIsRefused()
        Assert.False(Login("admin", "wrong"))
        Assert.Equal("", Ps_ID)
        Assert.Contains(Messages, Function(m) m.Contains("Wrong user or password"))
    End Sub

    <Fact>
    Public Sub StockAlertListsTheMaterialBelowItsMinimum()
        Assert.True(Login())
        Sql("DELETE FROM bahan WHERE bahankode IN ('AL-1', 'AL-2')")
        Sql("DELETE FROM saldo WHERE bahankode IN ('AL-1', 'AL-2')")
        Sql("INSERT INTO bahan (bahankode, bahannama, Satuan, stokminimal) VALUES ('AL-1', 'Lem Kurang', 'KG', 10), ('AL-2', 'Tinta Cukup', 'KG', 10)")
        ' Worked case: AL-1 holds 8 against a minimum of 10, so it is listed with Selisih 8 − 10 =
        ' −2; AL-2 holds 12 and stays off the list. Both balances are for the current month and
        ' year.
        Sql("INSERT INTO saldo (bahankode, bulan, tahun, saldoakhir) VALUES ('AL-1', MONTH(NOW()), YEAR(NOW()), 8), ('AL-2', MONTH(NOW()), YEAR(NOW()), 12)")
        Dim listed As New List(Of String), gap As Decimal
        Run(Sub()
                Dim main As New FrmMain With {.lfrmlogin = False}
                Dim frm = OpenMdiChild(Of FrmAlert)(main)
                ' Lets queued window messages run before DtStok is read.
                Application.DoEvents()
                For Each r As DataRow In frm.DtStok.Rows
                    listed.Add(CStr(r("Nama")))
                    If CStr(r("Nama")) = "Lem Kurang" Then gap = r("Selisih")
                Next
                main.Close()
            End Sub)
        Assert.Contains("Lem Kurang", listed)
        Assert.DoesNotContain("Tinta Cukup", listed)
        Assert.Equal(-2D, gap)
    End Sub
End Class

Public Class MainMenuTests
    <Fact>
    Public Sub AdminSeesEveryToolAndAToolOpensItsFormAsAChildWindow()
        Assert.True(Login())
        Dim allVisible As Boolean, child As Form = Nothing, closed As Boolean
        Run(Sub()
                Dim main As New FrmMain With {.lfrmlogin = False}
                main.Show()
                main.PVFMenu()
                main.PVTMenu()
                ' Both menu set-up calls run first, and the check then covers each tool by index.
                allVisible = Enumerable.Range(0, main.TBarM.Tools.Count).All(Function(i) main.TBarM.Tools(i).SharedProps.Visible)
                ClickToolbarTool(main.TBarM, "MSPL")
                child = main.MdiChildren.FirstOrDefault
                ClickToolbarTool(main.TBarM, "MSHP2")
                closed = main.IsDisposed
            End Sub)
        Assert.True(allVisible)
        Assert.IsType(Of FrmCust)(child)
        Assert.True(closed)
    End Sub
End Class
