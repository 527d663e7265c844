' Handles key releases in the product-set item grid, whose rows are bound to DtProduk. It seeds
' the first row, checks and fills the unit and conversion codes through FTampilProduk, moves the
' active cell with the arrow keys and opens FBrw lookups on F4. Rows are appended in three places
' by the same steps: column 0 is set to 0, column 1 is filled from FNoUrut, the grid is refreshed,
' the new last row is activated and an Enter keystroke is queued with SendKeys. After an F4 lookup
' the row is rejected if another row's column 2 already shows the same text; otherwise the
' Tambah/Update tool is enabled, and in the View state column 6 is marked Act.Edit. KdCB,
' BrwHasil1 and BrwHasil2 are not set in this handler; they are read right after FTampilProduk and
' FBrw return.
Partial Public Class FrmProdukSet
    Inherits System.Windows.Forms.Form

    ' The unit and conversion columns, the default unit, the code a lookup found, what a browse
    ' leaves behind and the row states; the lookups' messages (read by name from the resources).
    Const CUnit As String = "kdunit"
    Const CKonversi As String = "kdkonversi"
    ''' <summary>
    ''' GC holds the default unit code. It is written into a row's code cells when a lookup is
    ''' cleared or rejected, and into column 6 when column 5 holds 1.
    ''' </summary>
    Private Class GC
        Public Const KodeUnitDefault As String = ""
    End Class
    ''' <summary>
    ''' The members take the values 0, 1 and 2. Column 6 of a row and the fields StsBaris and Sts
    ''' are compared against them, so a row seeded with 0 in column 6 reads as Add.
    ''' </summary>
    Private Enum Act
        Add
        Edit
        View
    End Enum
    Dim KdCB As String
    Dim BrwHasil1, BrwHasil2 As String
    ''' <summary>
    ''' Both start at 0, which equals Act.Add, until something assigns them. The F4 check reads
    ''' StsBaris for rows whose code is 0 and Sts for the other rows.
    ''' </summary>
    Dim StsBaris, Sts As Integer
    Dim ItemSudahAda As String = My.Resources.ResourceManager.GetString("ItemSudahAda")
    Dim DataIsTidakAda As String = My.Resources.ResourceManager.GetString("DataIsTidakAda")

    Private Sub GrdItem_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdItem.KeyUp
        'Insert
        If e.KeyData = Keys.Control + Keys.Insert Or e.KeyData = Keys.Control + Keys.Add Or IsNothing(GrdItem.ActiveCell) Then
            ' Seeds the first row. Code 0 sends it down the StsBaris branch of the F4 check, the
            ' sequence number comes from FNoUrut, and column 6 gets 0, which is Act.Add.
            If IsNothing(GrdItem.ActiveCell) And GrdItem.Rows.Count = 0 Then
                Dim r As DataRow
                r = DtProduk.NewRow
                r.Item(0) = 0
                r(1) = FNoUrut()
                r(6) = 0
                DtProduk.Rows.Add(r)
                GrdItem.Refresh()
                ' The table's last index is used as the grid index of the new row. Column 1 is
                ' focused and Enter is queued to the focused window.
                GrdItem.Rows(DtProduk.Rows.Count - 1).Activate()
                GrdItem.ActiveRow.Cells(1).Activate()
                SendKeys.Send("{ENTER}")
            End If
        Else
            If GrdItem.ActiveCell.Column.Index = 0 Or GrdItem.ActiveCell.Column.Index = 1 Then
                ' The F4 hint appears only for columns 0 and 1 and is cleared for every other
                ' column.
                CType(Me.MdiParent, FrmMain).StBar.Panels(4).Text = "tekan F4 untuk menampilkan data"
            Else
                CType(Me.MdiParent, FrmMain).StBar.Panels(4).Text = ""
            End If

            ' Matches on KeyCode, so F7 and the arrow keys act with or without modifiers, unlike
            ' the KeyData test above, which needs Ctrl exactly.
            Select Case e.KeyCode
                Case Keys.F7, Keys.Right
                    ' The column's lowercased ToString is compared with CUnit and CKonversi, so a
                    ' column whose ToString is KdUnit or kdUnit both hit the first case.
                    Select Case GrdItem.ActiveCell.Column.ToString.ToLower
                        Case CUnit 'KdUnit'
                            ' An empty unit cell clears columns 2 to 4 with an empty string, not
                            ' the default, and sends focus back to column 1.
                            If GrdItem.ActiveCell.Text.Trim <> "" Then
                                Dim flag As Boolean = False
                                ' Another row clashes when its column 0 differs from the active
                                ' row's and its trimmed column 2 text equals the active row's
                                ' untrimmed column 2 text. With rows coded 5 and 7 both showing
                                ' "Box", the active row 7 meets row 5 and is rejected. The active
                                ' row, and any row sharing its code, is skipped. Trailing spaces
                                ' on the active row's text prevent a match.
                                Dim VDesc As String = GrdItem.ActiveRow.Cells(2).Text
                                Dim VKode As Integer = GrdItem.ActiveRow.Cells(0).Value
                                For i As Integer = 0 To GrdItem.Rows.Count - 1
                                    If GrdItem.Rows(i).Cells(0).Value <> VKode And VDesc = GrdItem.Rows(i).Cells(2).Text.Trim Then
                                        flag = True
                                        Exit For
                                    End If
                                Next

                                ' A clash blanks the typed code and columns 2 and 4, writes the
                                ' default into column 3, shows the duplicate message and returns
                                ' before any lookup.
                                If flag Then
                                    GrdItem.ActiveCell.Value = ""
                                    GrdItem.ActiveRow.Cells(2).Value = ""
                                    GrdItem.ActiveRow.Cells(3).Value = GC.KodeUnitDefault
                                    GrdItem.ActiveRow.Cells(4).Value = ""
                                    Dim msgbox As DialogResult = MessageBox.Show(ItemSudahAda)
                                    Exit Sub
                                End If
                                ' A blank result is taken as not found. Otherwise the text goes to
                                ' column 2 and the current KdCB goes to column 3, so KdCB must
                                ' hold this lookup's code when the call returns.
                                Dim str As String = FTampilProduk(GrdItem.ActiveCell.Text, CUnit)
                                If str.Trim = "" Then
                                    Dim pesan As DialogResult = MessageBox.Show(DataIsTidakAda)
                                    GrdItem.ActiveCell.Value = ""
                                    GrdItem.ActiveRow.Cells(2).Value = ""
                                    GrdItem.ActiveRow.Cells(3).Value = GC.KodeUnitDefault
                                    GrdItem.ActiveRow.Cells(4).Value = ""
                                Else
                                    GrdItem.ActiveRow.Cells(2).Value = str
                                    GrdItem.ActiveRow.Cells(3).Value = KdCB
                                    ' Column 6 is reset to the default only for rows whose column
                                    ' 5 holds 1; other rows keep their column 6.
                                    If GrdItem.ActiveRow.Cells(5).Value = 1 Then
                                        GrdItem.ActiveRow.Cells(6).Value = GC.KodeUnitDefault
                                    End If

                                    GrdItem.ActiveRow.Cells(1).Activate()
                                    SendKeys.Send("{ENTER}")
                                End If
                            Else
                                GrdItem.ActiveRow.Cells(2).Value = ""
                                GrdItem.ActiveRow.Cells(3).Value = ""
                                GrdItem.ActiveRow.Cells(4).Value = ""
                                GrdItem.ActiveRow.Cells(1).Activate()
                                SendKeys.Send("{ENTER}")
                            End If


                        ' The same steps as the unit case, shifted one column left. The clash test
                        ' compares column 1, results go to columns 1 and 2, the default lands in
                        ' column 2, and column 4 is left alone.
                        Case CKonversi 'KdKonversi'
                            If GrdItem.ActiveCell.Text.Trim <> "" Then
                                Dim flag As Boolean = False
                                Dim VKode As Integer = GrdItem.ActiveRow.Cells(0).Value
                                Dim VDesc As String = GrdItem.ActiveRow.Cells(1).Text
                                For i As Integer = 0 To GrdItem.Rows.Count - 1
                                    If GrdItem.Rows(i).Cells(0).Value <> VKode And VDesc = GrdItem.Rows(i).Cells(1).Text.Trim Then
                                        flag = True
                                        Exit For
                                    End If
                                Next

                                If flag Then
                                    GrdItem.ActiveCell.Value = ""
                                    GrdItem.ActiveRow.Cells(1).Value = ""
                                    GrdItem.ActiveRow.Cells(2).Value = GC.KodeUnitDefault
                                    GrdItem.ActiveRow.Cells(3).Value = ""
                                    Dim msgbox As DialogResult = MessageBox.Show(ItemSudahAda)
                                    Exit Sub
                                End If
                                Dim str As String = FTampilProduk(GrdItem.ActiveCell.Text, CKonversi)
                                If str.Trim = "" Then
                                    Dim pesan As DialogResult = MessageBox.Show(DataIsTidakAda)
                                    GrdItem.ActiveCell.Value = ""
                                    GrdItem.ActiveRow.Cells(1).Value = ""
                                    GrdItem.ActiveRow.Cells(2).Value = GC.KodeUnitDefault
                                    GrdItem.ActiveRow.Cells(3).Value = ""
                                Else
                                    GrdItem.ActiveRow.Cells(1).Value = str
                                    GrdItem.ActiveRow.Cells(2).Value = KdCB
                                    If GrdItem.ActiveRow.Cells(5).Value = 1 Then
                                        GrdItem.ActiveRow.Cells(6).Value = GC.KodeUnitDefault
                                    End If

                                    ' Focus returns to column 1, the cell the looked-up text was
                                    ' just written to.
                                    GrdItem.ActiveRow.Cells(1).Activate()
                                    SendKeys.Send("{ENTER}")
                                End If
                            Else
                                GrdItem.ActiveRow.Cells(1).Value = ""
                                GrdItem.ActiveRow.Cells(2).Value = ""
                                GrdItem.ActiveRow.Cells(3).Value = ""
                                GrdItem.ActiveRow.Cells(1).Activate()
                                SendKeys.Send("{ENTER}")
                            End If

                        ' Focus moves to column 1 of the next row, and a row is appended when the
                        ' active row is the last one. Three Enter keystrokes are queued here
                        ' instead of the single one used elsewhere.
                        Case "keterangan"
                            If GrdItem.ActiveRow.Index < GrdItem.Rows.Count - 1 Then
                                GrdItem.Rows(GrdItem.ActiveRow.Index + 1).Activate()
                                GrdItem.ActiveRow.Cells(1).Activate()
                                SendKeys.Send("{ENTER}")
                                SendKeys.Send("{ENTER}")
                                SendKeys.Send("{ENTER}")
                            ElseIf GrdItem.ActiveRow.Index = GrdItem.Rows.Count - 1 Then
                                ' The appended row sets only columns 0 and 1 and leaves column 6
                                ' at whatever the new DataRow holds, unlike the seed row above.
                                Dim r As DataRow
                                r = DtProduk.NewRow
                                r.Item(0) = 0
                                r(1) = FNoUrut()
                                DtProduk.Rows.Add(r)
                                GrdItem.Refresh()
                                GrdItem.Rows(DtProduk.Rows.Count - 1).Activate()
                                GrdItem.ActiveRow.Cells(1).Activate()
                                SendKeys.Send("{ENTER}")
                                SendKeys.Send("{ENTER}")
                                SendKeys.Send("{ENTER}")
                            End If
                    End Select

                ' The column index is captured before the row changes, so the same column is
                ' focused in the row above. On the first row nothing happens.
                Case Keys.Up
                    Dim kolom As Integer = GrdItem.ActiveCell.Column.Index
                    If GrdItem.ActiveRow.Index > 0 Then
                        GrdItem.Rows(GrdItem.ActiveRow.Index - 1).Activate()
                        GrdItem.ActiveRow.Cells(kolom).Activate()
                        SendKeys.Send("{ENTER}")
                    End If

                ' Down on the last row appends a row instead of stopping, and keeps the current
                ' column.
                Case Keys.Down
                    Dim kolom As Integer = GrdItem.ActiveCell.Column.Index
                    If GrdItem.ActiveRow.Index = GrdItem.Rows.Count - 1 Then
                        Dim r As DataRow
                        r = DtProduk.NewRow
                        r.Item(0) = 0
                        r(1) = FNoUrut()
                        DtProduk.Rows.Add(r)
                        GrdItem.Refresh()
                        GrdItem.Rows(DtProduk.Rows.Count - 1).Activate()
                        GrdItem.ActiveRow.Cells(kolom).Activate()
                        SendKeys.Send("{ENTER}")
                    ElseIf GrdItem.ActiveRow.Index < GrdItem.Rows.Count - 1 Then
                        GrdItem.Rows(GrdItem.ActiveRow.Index + 1).Activate()
                        GrdItem.ActiveRow.Cells(kolom).Activate()
                        SendKeys.Send("{ENTER}")
                    End If

                Case Keys.F4
                    ' Columns 0 and 1 open lookups. F4 on any other column skips them but still
                    ' runs the DataChanged check below.
                    Select Case Me.GrdItem.ActiveCell.Column.Index
                        Case 0 'Kd_Produk
                            ' FBrw returns the chosen value for the active cell and leaves extra
                            ' fields in BrwHasil1 and BrwHasil2, which are read right
                            ' after, so nothing may run in between.
                            Me.GrdItem.ActiveCell.Value = FBrw("select p.kdProduk Kode, p.barcode [Bar Code], p.nmproduk Produk, u.kdUnit Unit, k.kdkonversi Konversi, k.keterangan Keterangan ,p.kdmerk Merk, s.NmSupplier [Supplier Utama], p.ukurancrt UkuranKarton from Produk p INNER JOIN satuan u on u.kdSatuan = p.kdUnit INNER JOIN konversi k on k.kdKonversi = p.kdKonversi INNER JOIN supplier s on s.kdSupplier = p.kdSupplier order by nmProduk", Me.GrdItem.ActiveCell.Text)
                            Me.GrdItem.ActiveRow.Cells(1).Value = BrwHasil1
                            Me.GrdItem.ActiveRow.Cells(2).Value = GC.KodeUnitDefault
                            Me.GrdItem.ActiveRow.Cells(3).Value = BrwHasil2

                        ' Mirrors the column 0 lookup with a query led by product name, and
                        ' BrwHasil1 goes into column 0 instead of column 1.
                        Case 1 'Nm_produk
                            Me.GrdItem.ActiveCell.Value = FBrw("select nmProduk Produk, kdProduk Kode, kdUnit Unit, kdKonversi Konversi from Produk order by nmProduk", Me.GrdItem.ActiveCell.Text)
                            Me.GrdItem.ActiveRow.Cells(0).Value = BrwHasil1
                            Me.GrdItem.ActiveRow.Cells(2).Value = GC.KodeUnitDefault
                            Me.GrdItem.ActiveRow.Cells(3).Value = BrwHasil2
                    End Select
                    ' An unchanged row skips the clash test and leaves the Tambah/Update tool as
                    ' it is.
                    If Me.GrdItem.ActiveRow.DataChanged = True Then
                        Dim flag As Boolean = False
                        Dim VDesc As String = Me.GrdItem.ActiveRow.Cells(2).Text
                        Dim VKode As Integer = Me.GrdItem.ActiveRow.Cells(0).Value
                        For i As Integer = 0 To GrdItem.Rows.Count - 1
                            If GrdItem.Rows(i).Cells(0).Value <> VKode And VDesc = GrdItem.Rows(i).Cells(2).Text.Trim Then
                                flag = True
                                Exit For
                            End If
                        Next

                        ' On a clash the active cell and columns 2 and 4 are blanked and column 3
                        ' gets the default. No Exit Sub is needed, since nothing follows.
                        If flag Then
                            Me.GrdItem.ActiveCell.Value = ""
                            GrdItem.ActiveRow.Cells(2).Value = ""
                            GrdItem.ActiveRow.Cells(3).Value = GC.KodeUnitDefault
                            GrdItem.ActiveRow.Cells(4).Value = ""
                            Dim msgbox As DialogResult = MessageBox.Show(ItemSudahAda)
                        ElseIf GrdItem.ActiveRow.Cells(0).Value = 0 Then
                            If StsBaris = Act.Add Then
                                Me.TBarMgr.Tools("Tambah/Update").SharedProps.Enabled = True
                            End If
                        ElseIf Sts = Act.View Then
                            Me.GrdItem.ActiveRow.Cells(6).Value = Act.Edit
                            Me.TBarMgr.Tools("Tambah/Update").SharedProps.Enabled = True
                        End If
                    End If
            End Select
        End If
    End Sub

End Class
