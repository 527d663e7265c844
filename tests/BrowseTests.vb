Public Class BrowseTests
    ' FrmBrowse's handlers are the form's own (Private): the grid key a user presses reaches them so.
    Private Shared Sub Press(ByVal frm As FrmBrowse, ByVal key As Keys)
        InvokePrivateMethod(frm, "DtGrid_KeyDown", frm.DtGrid, New KeyEventArgs(key))
    End Sub

    Private Shared Function Filled() As FrmBrowse
        ' As a transaction form fills it: its own rows in DtGrid.
        Dim dt As New DataTable
        dt.Columns.Add("Kode") : dt.Columns.Add("Nama")
        ' Both ABC01 and ABD03 start with "AB", and XYZ02 comes first, so the search test shows
        ' which matching row is picked, not just the first row.
        dt.Rows.Add("XYZ02", "Baut") : dt.Rows.Add("ABC01", "Mur") : dt.Rows.Add("ABD03", "Ring")
        Dim frm As New FrmBrowse
        frm.DtGrid.DataSource = dt
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub TypingFindsTheRowAndEnterReturnsItsCode()
        Dim pick As String = Nothing, name As String = Nothing
        Run(Sub()
                Dim frm = Filled()
                frm.RBtn1.Checked = True
                ' Lowercase "ab" must still find ABC01, the first of the two matching codes in
                ' grid order.
                frm.TBoxCari.Text = "ab"
                Press(frm, Keys.Enter)
                pick = frm.Nilai_Balik1
                name = FrmBrowse.Nama
            End Sub)
        Assert.Equal("ABC01", pick)
        Assert.Equal("Mur", name)
    End Sub

    <Fact>
    Public Sub EscapeReturnsNothing()
        ' pick starts as "x" so the Null assertion proves that Escape cleared it.
        Dim pick As String = "x", flag As Boolean
        Run(Sub()
                Dim frm = Filled()
                Press(frm, Keys.Escape)
                pick = frm.Nilai_Balik1
                flag = frm.FlagBrowse
            End Sub)
        Assert.Null(pick)
        Assert.True(flag)
    End Sub

    <Fact>
    Public Sub PrintFormRightClickListsItsNumbersAndEnterFillsTheBox()
        Assert.True(Login())
        Sql("DELETE FROM barangkeluark WHERE idkeluark IN (99901, 99902)")
        Sql("INSERT INTO barangkeluark (idkeluark) VALUES (99901), (99902)")
        Dim box As String = Nothing, listed As New List(Of String)
        Run(Sub()
                Dim main As New FrmMain With {.lfrmlogin = False}
                main.Show()
                Dim frm As New FrmKeluarPrint With {.MdiParent = main}
                frm.Show()
                ' The lookup opens as a dialog: pick the row the typed text starts, as a user would.
                Dim answer As New Timer With {.Interval = 100}
                AddHandler answer.Tick, Sub()
                                            Dim b = Application.OpenForms.OfType(Of FrmBrowse).FirstOrDefault(Function(f) f.Visible)
                                            If b Is Nothing Then Return
                                            answer.Stop()
                                            For Each r As Infragistics.Win.UltraWinGrid.UltraGridRow In b.DtGrid.Rows
                                                listed.Add(r.Cells(0).Text)
                                            Next
                                            Press(b, Keys.Enter)
                                        End Sub
                answer.Start()
                InvokePrivateMethod(frm, "TBoxNo1_MouseDown", frm.TBoxNo1, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                box = frm.TBoxNo1.Text
                main.Close()
            End Sub)
        Assert.Contains("99902", listed)
        ' The newest number comes first; the box shows it through its mask.
        Assert.Equal("99902", box.Replace("/", ""))
    End Sub
End Class
