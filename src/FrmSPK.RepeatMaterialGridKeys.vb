' Drives keyboard data entry in the GrdBahanUlang grid, whose rows come from the DtProd table.
' Enter or F3 checks a code or name against the other rows, looks it up with FTampilProduk, fills
' the neighbouring cells and moves focus onward with queued Tab keystrokes. F4 and F2 step down or
' up, and F4 appends a row on the last one. F6 opens a browse through FBrw and copies KodePrDt and
' NoNotaDt into the row. The handler reads shared state (DtProd, NoUrutProduk, BatalBrw, NotaDt,
' ProdukDt, modestatus) and may enable the Tsave toolbar tool.
Imports WELTEVIK.ClsVar, WELTEVIK.ClsFunction
Imports System.Data.Odbc
Partial Public Class FrmSPK
    Inherits Form

    ''' <summary>
    ''' Runs after each key release, so every branch acts on the cell that holds focus once the key
    ''' has been handled.
    ''' </summary>
    Private Sub GrdBahanUlang_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GrdBahanUlang.KeyUp
        ' Up and Down arrows, or having no active cell, skip all editing logic. A seed row is
        ' added only when there is no active cell and the grid holds exactly one row.
        If e.KeyData = Keys.Up Or e.KeyData = Keys.Down Or IsNothing(GrdBahanUlang.ActiveCell) Then
            If IsNothing(GrdBahanUlang.ActiveCell) And GrdBahanUlang.Rows.Count = 1 Then
                Dim NewProd As DataRow = DtProd.NewRow
                ' NO is seeded with the string "0"; F4 and volume rows later add 1 to the previous
                ' row's NO.
                NewProd("NO") = "0"
                NewProd("KODE") = ""
                NewProd("NAMA") = ""
                NewProd("UNIT") = ""

                DtProd.Rows.Add(NewProd)
                GrdBahanUlang.Refresh()
                ' Activation uses DtProd's last index, so this relies on the grid showing DtProd
                ' rows in the same order; Refresh must come first so the new row exists in the
                ' grid.
                GrdBahanUlang.Rows(DtProd.Rows.Count - 1).Activate()
                GrdBahanUlang.ActiveRow.Cells(1).Activate()
                SendKeys.Send("{TAB}")
            End If
        Else

            ' Columns 1 and 4 show the F3 hint in status bar panel 3; every other column clears
            ' it.
            If GrdBahanUlang.ActiveCell.Column.Index = 1 Or GrdBahanUlang.ActiveCell.Column.Index = 4 Then
                CType(Me.MdiParent, FrmMain).StBar.Panels(3).Text = Spasi & "Klik [F3] Record Baru"
            Else
                CType(Me.MdiParent, FrmMain).StBar.Panels(3).Text = ""
            End If
            ' KeyCode ignores modifier keys, so for example Shift+Enter also lands in the Enter/F3
            ' branch.
            Select Case e.KeyCode
                Case Keys.Enter, Keys.F3
                    ' Dispatch uses the lowercased string form of the active column, so the cases
                    ' must match the column names in lowercase.
                    Select Case GrdBahanUlang.ActiveCell.Column.ToString.ToLower
                        Case "no"
                            GrdBahanUlang.ActiveRow.Cells(1).Activate()
                            SendKeys.Send("{TAB}")
                        Case "kode"
                            If GrdBahanUlang.ActiveCell.Text.Trim <> "" Then
                                Dim bb, NilKode As String
                                ' bb starts as the active row's 1-based position, and the loop
                                ' skips that position. With the active row at index 2, bb is "3",
                                ' so row cc = 2 is skipped. If a match is found at cc = 0, bb
                                ' becomes "1" and the message reports row 1.
                                bb = CStr(GrdBahanUlang.ActiveRow.Index + 1)
                                Dim KodeInput As Boolean = 0
                                NilKode = GrdBahanUlang.ActiveRow.Cells("KODE").Text
                                For cc As Integer = 0 To GrdBahanUlang.Rows.Count - 1
                                    ' A duplicate needs both KODE and NAMA to match another row.
                                    ' VB's And evaluates every operand, so every condition is
                                    ' computed on each pass.
                                    If CStr(cc + 1) <> bb And NilKode = GrdBahanUlang.Rows(cc).Cells("KODE").Text.Trim _
                                        And GrdBahanUlang.ActiveRow.Cells("NAMA").Text.Trim = GrdBahanUlang.Rows(cc).Cells("NAMA").Text.Trim Then
                                        KodeInput = 1
                                        bb = CStr(cc + 1)
                                        Exit For
                                    End If
                                Next
                                ' On a duplicate the code cell and cells 3 and 4 are cleared and
                                ' cell 2 is reset to 1. Focus stays put, so the user can retype.
                                If KodeInput Then
                                    GrdBahanUlang.ActiveCell.Value = ""
                                    GrdBahanUlang.ActiveRow.Cells(3).Value = ""
                                    GrdBahanUlang.ActiveRow.Cells(2).Value = 1
                                    GrdBahanUlang.ActiveRow.Cells(4).Value = ""
                                    MessageBox.Show("Data Sudah ada Pada No : " & bb)
                                    Exit Sub
                                End If
                                ' A blank or whitespace-only result from FTampilProduk is treated
                                ' as "not found".
                                Dim Str As String = FTampilProduk(GrdBahanUlang.ActiveCell.Text, "KODE")

                                If Str.Trim = "" Then
                                    MessageBox.Show("Data Tidak ada, Tambah Baru")
                                    GrdBahanUlang.ActiveCell.Value = ""
                                    GrdBahanUlang.ActiveRow.Cells(3).Value = ""
                                    GrdBahanUlang.ActiveRow.Cells(2).Value = 1
                                    GrdBahanUlang.ActiveRow.Cells(4).Value = ""
                                    Exit Sub
                                End If
                                ' The lookup result goes to cell 3 and NoUrutProduk to cell 2.
                                ' NoUrutProduk is read only after the lookup call.
                                GrdBahanUlang.ActiveRow.Cells(3).Value = Str
                                GrdBahanUlang.ActiveRow.Cells(2).Value = NoUrutProduk
                                GrdBahanUlang.ActiveRow.Cells(4).Activate()
                                SendKeys.Send("{TAB}")
                            Else
                                ' An empty code clears the dependent cells and jumps straight to
                                ' column 4 instead of validating.
                                GrdBahanUlang.ActiveRow.Cells(3).Value = ""
                                GrdBahanUlang.ActiveRow.Cells(2).Value = 1
                                GrdBahanUlang.ActiveRow.Cells(4).Value = ""
                                GrdBahanUlang.ActiveRow.Cells(4).Activate()
                                SendKeys.Send("{TAB}")
                            End If
                        ' Mirrors the "kode" case with the two columns swapped: the lookup result
                        ' goes to cell 2 and NoUrutProduk to cell 3. Resets here blank cell 2
                        ' instead of setting it to 1.
                        Case "nama"
                            If GrdBahanUlang.ActiveCell.Text.Trim <> "" Then
                                Dim bb, NilNama As String
                                bb = CStr(GrdBahanUlang.ActiveRow.Index + 1)
                                Dim NamaInput As Boolean = 0
                                NilNama = GrdBahanUlang.ActiveRow.Cells("NAMA").Text
                                For cc As Integer = 0 To GrdBahanUlang.Rows.Count - 1
                                    ' NilNama is compared untrimmed against the trimmed NAMA text
                                    ' of each other row, and KODE must also match.
                                    If CStr(cc + 1) <> bb And NilNama = GrdBahanUlang.Rows(cc).Cells("NAMA").Text.Trim _
                                        And GrdBahanUlang.ActiveRow.Cells("KODE").Text.Trim = GrdBahanUlang.Rows(cc).Cells("KODE").Text.Trim Then
                                        NamaInput = 1
                                        bb = CStr(cc + 1)
                                        Exit For
                                    End If
                                Next
                                If NamaInput Then
                                    GrdBahanUlang.ActiveCell.Value = ""
                                    GrdBahanUlang.ActiveRow.Cells(3).Value = ""
                                    GrdBahanUlang.ActiveRow.Cells(2).Value = ""
                                    GrdBahanUlang.ActiveRow.Cells(4).Value = ""
                                    MessageBox.Show("Data Sudah ada Pada No : " & bb)
                                    Exit Sub
                                End If
                                ' The field name is passed as lowercase "nama", while the code
                                ' case passes "KODE".
                                Dim Str As String = FTampilProduk(GrdBahanUlang.ActiveCell.Text, "nama")
                                If Str.Trim = "" Then
                                    MessageBox.Show("Data Tidak ada, Tambah Baru")
                                    GrdBahanUlang.ActiveCell.Value = ""
                                    GrdBahanUlang.ActiveRow.Cells(3).Value = ""
                                    GrdBahanUlang.ActiveRow.Cells(2).Value = ""
                                    GrdBahanUlang.ActiveRow.Cells(4).Value = ""
                                    Exit Sub
                                End If
                                GrdBahanUlang.ActiveRow.Cells(2).Value = Str
                                GrdBahanUlang.ActiveRow.Cells(3).Value = NoUrutProduk
                                GrdBahanUlang.ActiveRow.Cells(4).Activate()
                                SendKeys.Send("{TAB}")
                            Else
                                GrdBahanUlang.ActiveRow.Cells(3).Value = ""
                                GrdBahanUlang.ActiveRow.Cells(2).Value = ""
                                GrdBahanUlang.ActiveRow.Cells(4).Value = ""
                                GrdBahanUlang.ActiveRow.Cells(4).Activate()
                                SendKeys.Send("{TAB}")
                            End If

                        Case "unit"
                            If GrdBahanUlang.ActiveCell.Text.Trim <> "" Then
                                Dim bb, NilUnit As String
                                ' Here bb comes from the text of the NO cell (cell 0) rather than
                                ' from the row index, so the skip works only when NO equals the
                                ' 1-based position.
                                bb = GrdBahanUlang.ActiveRow.Cells(0).Text
                                NilUnit = CStr(GrdBahanUlang.ActiveRow.Cells(4).Value)
                                For cc As Integer = 0 To GrdBahanUlang.Rows.Count - 1
                                    If CStr(cc + 1) <> bb And NilUnit = GrdBahanUlang.Rows(cc).Cells(4).Value _
                                        And GrdBahanUlang.ActiveRow.Cells(2).Text.Trim = GrdBahanUlang.Rows(cc).Cells(2).Text.Trim Then
                                        bb = CStr(cc + 1)
                                        Exit For
                                    End If
                                Next
                                ' With a non-empty unit, focus returns to column 4 and a Tab moves
                                ' on, whatever the loop found.
                                GrdBahanUlang.ActiveRow.Cells(4).Activate()
                                SendKeys.Send("{TAB}")
                            Else
                                ' An empty unit clears cell 3 and sets cell 2 to 1 before moving
                                ' on.
                                GrdBahanUlang.ActiveRow.Cells(3).Value = ""
                                GrdBahanUlang.ActiveRow.Cells(2).Value = 1
                                GrdBahanUlang.ActiveRow.Cells(4).Activate()
                                SendKeys.Send("{TAB}")
                            End If

                        Case "volume"
                            Dim Ind As Integer = GrdBahanUlang.ActiveCell.Column.Index
                            ' On any row but the last, focus goes to the next row's first cell,
                            ' and three Tabs step forward from there.
                            If GrdBahanUlang.ActiveRow.Index < GrdBahanUlang.Rows.Count - 1 Then

                                GrdBahanUlang.Rows(GrdBahanUlang.ActiveRow.Index + 1).Activate()
                                GrdBahanUlang.ActiveRow.Cells(0).Activate()
                                SendKeys.Send("{TAB}")
                                SendKeys.Send("{TAB}")
                                SendKeys.Send("{TAB}")
                            ElseIf GrdBahanUlang.ActiveRow.Index = GrdBahanUlang.Rows.Count - 1 Then
                                ' On the last row a row is appended whose NO is the current NO
                                ' plus 1 (NO 5 gives 6), with TANGGAL filled from FNoUrut1.
                                Dim NewUlang As DataRow = DtProd.NewRow
                                NewUlang("NO") = GrdBahanUlang.ActiveRow.Cells(0).Value + 1
                                NewUlang("TANGGAL") = FNoUrut1()
                                NewUlang("KODE") = ""
                                NewUlang("NAMA") = ""
                                DtProd.Rows.Add(NewUlang)
                                GrdBahanUlang.Refresh()
                                GrdBahanUlang.Rows(DtProd.Rows.Count - 1).Activate()
                                GrdBahanUlang.ActiveRow.Cells(0).Activate()
                                SendKeys.Send("{TAB}")
                                SendKeys.Send("{TAB}")
                                SendKeys.Send("{TAB}")
                            End If
                    End Select

                Case Keys.F4
                    Dim Ind As Integer = GrdBahanUlang.ActiveCell.Column.Index
                    ' F4 on the last row appends a row; elsewhere it moves down one row in the
                    ' same column.
                    If GrdBahanUlang.ActiveRow.Index = GrdBahanUlang.Rows.Count - 1 Then
                        Dim NewProd As DataRow = DtProd.NewRow
                        ' If the current NO is not numeric, the new NO falls back to the new row's
                        ' 1-based position. For example, active index 3 with a blank NO gives 5,
                        ' because the appended row is the fifth.
                        NewProd("NO") = If(IsNumeric(GrdBahanUlang.ActiveRow.Cells(0).Value), GrdBahanUlang.ActiveRow.Cells(0).Value + 1, GrdBahanUlang.ActiveRow.Index + 2)
                        NewProd("TANGGAL") = FNoUrut1()
                        NewProd("KODE") = ""
                        NewProd("NAMA") = ""
                        DtProd.Rows.Add(NewProd)
                        GrdBahanUlang.Refresh()
                        GrdBahanUlang.Rows(DtProd.Rows.Count - 1).Activate()
                        GrdBahanUlang.ActiveRow.Cells(0).Activate()
                        SendKeys.Send("{TAB}")
                    ElseIf GrdBahanUlang.ActiveRow.Index < GrdBahanUlang.Rows.Count - 1 Then
                        GrdBahanUlang.Rows(GrdBahanUlang.ActiveRow.Index + 1).Activate()
                        GrdBahanUlang.ActiveRow.Cells(Ind).Activate()
                        SendKeys.Send("{TAB}")
                    End If
                Case Keys.F2
                    Dim Ind As Integer = GrdBahanUlang.ActiveCell.Column.Index
                    ' F2 moves up one row in the same column and does nothing on the first row.
                    If GrdBahanUlang.ActiveRow.Index > 0 Then
                        GrdBahanUlang.Rows(GrdBahanUlang.ActiveRow.Index - 1).Activate()
                        GrdBahanUlang.ActiveRow.Cells(Ind).Activate()
                        SendKeys.Send("{TAB}")
                    End If

                Case Keys.F6
                    Dim Ind As Integer = GrdBahanUlang.ActiveCell.Column.Index
                    ' F6 chooses the browse source by column index: 1 and 2 also copy KodePrDt and
                    ' NoNotaDt into neighbouring cells, while 3 only fills the unit.
                    Select Case Ind
                        Case 1
                            GrdBahanUlang.ActiveCell.Value = FBrw("BarangPrg", GrdBahanUlang.ActiveCell.Text)
                            ' BatalBrw is checked after FBrw returns; only when it is False are
                            ' the extra fields copied.
                            If Not BatalBrw Then
                                GrdBahanUlang.ActiveRow.Cells(0).Value = KodePrDt
                                GrdBahanUlang.ActiveRow.Cells(2).Value = NoNotaDt

                            End If
                        Case 2
                            GrdBahanUlang.ActiveCell.Value = FBrw("ProyekPrg", GrdBahanUlang.ActiveCell.Text)
                            If Not BatalBrw Then
                                GrdBahanUlang.ActiveRow.Cells(1).Value = KodePrDt
                                GrdBahanUlang.ActiveRow.Cells(3).Value = NoNotaDt

                            End If
                        Case 3
                            GrdBahanUlang.ActiveCell.Value = FBrw("unit", GrdBahanUlang.ActiveCell.Text)
                    End Select

                    ' Runs only for F6 and only if the row has unsaved edits. Outside "NEW" mode,
                    ' Tsave is enabled when cell 1 is 0 and NotaDt is 0. Otherwise, when ProdukDt
                    ' is 0, cell 1 is first forced back to 0.
                    If GrdBahanUlang.ActiveRow.DataChanged Then
                        If GrdBahanUlang.ActiveRow.Cells(1).Value = 0 Then
                            If NotaDt = 0 And modestatus <> "NEW" Then
                                TBarMgr.Tools("Tsave").SharedProps.Enabled = True
                            End If
                        Else
                            If ProdukDt = 0 And modestatus <> "NEW" Then
                                GrdBahanUlang.ActiveRow.Cells(1).Value = 0
                                TBarMgr.Tools("Tsave").SharedProps.Enabled = True

                            End If
                        End If
                    End If
            End Select
        End If
    End Sub
End Class
