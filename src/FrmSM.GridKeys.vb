' Handles key releases on the GridSM grid to drive line entry: it adds blank rows to DTSM, moves
' the active cell between columns, checks a newly typed item against the other rows and fills
' cells after lookups. Lookup calls (FTampilProduk, FBrw, PUnit) are followed straight away by
' reads of the form-level fields vIdOld, txidsatuan, sSatuan, sIsi, sAlias, stok, FBrkIsUsed and
' tblUnit, so those calls must set them before returning for the copied values to be current. Most
' navigation steps end with SendKeys "{F2}", a real keystroke to the focused control. While the
' grid has focus, that keystroke comes back into this handler as a Keys.F2 KeyUp, so moving to a
' cell also runs the F2 lookup branch for that cell. A hint for the F2 list is kept in status bar
' panel 3 of the parent FrmMain.
Partial Public Class FrmSM
    Inherits Form

    ''' <summary>
    ''' pesanTampilData is the message shown when FTampilProduk returns a blank code. vIdOld is
    ''' copied into column 4 after a successful lookup. sSatuan, sIsi, sAlias and stok are copied
    ''' into cells after FBrw returns, but only while FBrkIsUsed is False.
    ''' </summary>
    Dim pesanTampilData As String = "Data barang tidak ditemukan", vIdOld, txidsatuan, sSatuan, sIsi, sAlias, stok As String, FBrkIsUsed As Boolean
    ''' <summary>
    ''' vtipeharga and vaksescabang are compared with aksesYa (1), and cek is compared with
    ''' "BARANG", to decide whether tool 1 gets disabled. tblUnit is read after PUnit to pick a unit
    ''' for the row.
    ''' </summary>
    Dim vtipeharga, vaksescabang As Integer, aksesYa As Integer = 1, cek As String = "", tblUnit As New DataTable

    Private Sub GridSM_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridSM.KeyUp

        ' KeyData includes the modifier flags, so only the exact Ctrl+Enter and Ctrl+Down
        ' combinations stop here. Those keys end the handler, and so does a grid with no active
        ' cell. The Else branch below can therefore rely on ActiveCell being non-null.
        If e.KeyData = Keys.Control + Keys.Enter Or e.KeyData = Keys.Control + Keys.Down Or IsNothing(GridSM.ActiveCell) Then
            ' A first row is created only when nothing is active and the grid is also empty. With
            ' rows present but no active cell, the handler just exits.
            If IsNothing(GridSM.ActiveCell) And GridSM.Rows.Count = 0 Then
                Dim R As DataRow
                R = DTSM.NewRow
                R("idbarang") = 0
                R("nabar") = 0
                R("jmlbrg") = 0
                DTSM.Rows.Add(R)

                ' The grid is refreshed so it shows the new DataRow before it is indexed by DTSM's
                ' row count. This relies on grid row order matching the table's row order.
                GridSM.Refresh()
                GridSM.Rows(DTSM.Rows.Count - 1).Activate()

                GridSM.ActiveRow.Cells(0).Activate()
                SendKeys.Send("{F2}")
            End If
            Exit Sub
        Else
            ' Requires MdiParent to be a FrmMain, or the CType conversion throws. Columns 0 and 1
            ' show the F2 hint, and every other column clears it.
            If GridSM.ActiveCell.Column.Index = 0 Or GridSM.ActiveCell.Column.Index = 1 Then
                CType(Me.MdiParent, FrmMain).StBar.Panels(3).Text = "F2 : Daftar Barang"
            Else
                CType(Me.MdiParent, FrmMain).StBar.Panels(3).Text = ""
            End If
            Select Case e.KeyCode
                Case Keys.Enter, Keys.Right
                    ' The case is chosen by the column's key text in lower case, so "Stok" and
                    ' "stok" both match. A column that matches no case leaves the cell where it
                    ' is.
                    Select Case GridSM.ActiveCell.Column.ToString.ToLower
                        Case "stok"
                            GridSM.ActiveRow.Cells(6).Activate()
                            SendKeys.Send("{F2}")
                        Case "idbarang"
                            If GridSM.ActiveCell.Text.Trim <> "" Then
                                Dim xNb, xIdOld, xBrwKode, kd As String

                                xNb = GridSM.ActiveRow.Cells(0).Text
                                Dim ada As Boolean = False
                                xBrwKode = GridSM.ActiveRow.Cells(1).Text
                                xIdOld = GridSM.ActiveRow.Cells(4).Text

                                ' Row i counts as a duplicate when its 1-based position differs
                                ' from the active row's column 0 text, its column 5 equals the
                                ' active column 1 text, and its columns 1 and 4 equal the active
                                ' row's. For example, with xNb "2", index 1 gives "2" and is
                                ' skipped. A match at index 4 sets xNb to "5", which the message
                                ' then shows.
                                For i As Integer = 0 To GridSM.Rows.Count - 1
                                    If CType(i + 1, String) <> xNb And xBrwKode = GridSM.Rows(i).Cells(5).Text.Trim _
                                    And GridSM.ActiveRow.Cells(1).Text.Trim = GridSM.Rows(i).Cells(1).Text.Trim _
                                    And xIdOld = GridSM.Rows(i).Cells(4).Text Then
                                        ada = True
                                        xNb = CType(i + 1, String)
                                        Exit For
                                    End If
                                Next
                                ' On a duplicate, the typed cell and cells 2, 3, 6 and 7 are
                                ' blanked and column 8 is set to 0 before the message appears, so
                                ' no half-filled line remains.
                                If ada = True Then
                                    GridSM.ActiveCell.Value = ""
                                    GridSM.ActiveRow.Cells(2).Value = ""
                                    GridSM.ActiveRow.Cells(3).Value = ""
                                    GridSM.ActiveRow.Cells(6).Value = ""
                                    GridSM.ActiveRow.Cells(7).Value = ""
                                    GridSM.ActiveRow.Cells(8).Value = 0

                                    MessageBox.Show("Barang ini sudah ada >> No." + xNb)
                                Else

                                    ' FTampilProduk is given the typed text and the column key,
                                    ' and a blank or whitespace-only result is treated as not
                                    ' found. The row is then cleared in the same way as for a
                                    ' duplicate.
                                    kd = FTampilProduk(GridSM.ActiveCell.Text, "idbarang")
                                    If kd.Trim = "" Then
                                        MessageBox.Show(pesanTampilData)
                                        GridSM.ActiveCell.Value = ""
                                        GridSM.ActiveRow.Cells(2).Value = ""
                                        GridSM.ActiveRow.Cells(3).Value = ""
                                        GridSM.ActiveRow.Cells(6).Value = ""
                                        GridSM.ActiveRow.Cells(7).Value = ""
                                        GridSM.ActiveRow.Cells(8).Value = 0
                                    Else
                                        ' A found item writes the returned code to column 1 and
                                        ' the vIdOld set by the lookup to column 4, and blanks
                                        ' column 5. Focus then goes back to column 0, where the
                                        ' queued F2 runs the lookup branch.
                                        GridSM.ActiveRow.Cells(1).Value = kd
                                        GridSM.ActiveRow.Cells(4).Value = vIdOld
                                        GridSM.ActiveRow.Cells(5).Value = ""
                                        GridSM.ActiveRow.Cells(0).Activate()
                                        SendKeys.Send("{F2}")
                                    End If
                                End If
                            Else
                                ' An emptied cell clears cells 2, 3, 6 and 7 but leaves column 8
                                ' as it was, then returns to column 0.
                                GridSM.ActiveRow.Cells(2).Value = ""
                                GridSM.ActiveRow.Cells(3).Value = ""
                                GridSM.ActiveRow.Cells(6).Value = ""
                                GridSM.ActiveRow.Cells(7).Value = ""
                                GridSM.ActiveRow.Cells(0).Activate()
                                SendKeys.Send("{F2}")
                            End If
                            Exit Sub
                        ' Same flow as the idbarang case, keyed by name. The one difference is
                        ' that a not-found name clears column 1 instead of column 2.
                        Case "nabar"

                            If GridSM.ActiveCell.Text.Trim <> "" Then
                                Dim xNb, xIdOld, xBrwKode, kd As String
                                xNb = GridSM.ActiveRow.Cells(0).Text
                                Dim ada As Boolean = False
                                xBrwKode = GridSM.ActiveRow.Cells(1).Text
                                xIdOld = GridSM.ActiveRow.Cells(4).Text

                                For i As Integer = 0 To GridSM.Rows.Count - 1
                                    If CType(i + 1, String) <> xNb And xBrwKode = GridSM.Rows(i).Cells(5).Text.Trim _
                                    And GridSM.ActiveRow.Cells(1).Text.Trim = GridSM.Rows(i).Cells(1).Text.Trim _
                                    And xIdOld = GridSM.Rows(i).Cells(4).Text Then
                                        ada = True
                                        xNb = CType(i + 1, String)
                                        Exit For
                                    End If
                                Next
                                If ada = True Then
                                    GridSM.ActiveCell.Value = ""
                                    GridSM.ActiveRow.Cells(2).Value = ""
                                    GridSM.ActiveRow.Cells(3).Value = ""
                                    GridSM.ActiveRow.Cells(6).Value = ""
                                    GridSM.ActiveRow.Cells(7).Value = ""
                                    GridSM.ActiveRow.Cells(8).Value = 0

                                    MessageBox.Show("Barang ini sudah ada >> No." + xNb)
                                Else
                                    kd = FTampilProduk(GridSM.ActiveCell.Text, "nabar")
                                    If kd.Trim = "" Then
                                        MessageBox.Show(pesanTampilData)
                                        GridSM.ActiveCell.Value = ""
                                        GridSM.ActiveRow.Cells(1).Value = ""
                                        GridSM.ActiveRow.Cells(3).Value = ""
                                        GridSM.ActiveRow.Cells(6).Value = ""
                                        GridSM.ActiveRow.Cells(7).Value = ""
                                        GridSM.ActiveRow.Cells(8).Value = 0
                                    Else
                                        GridSM.ActiveRow.Cells(1).Value = kd
                                        GridSM.ActiveRow.Cells(4).Value = vIdOld
                                        GridSM.ActiveRow.Cells(5).Value = ""
                                        GridSM.ActiveRow.Cells(0).Activate()
                                        SendKeys.Send("{F2}")
                                    End If
                                End If
                            Else
                                GridSM.ActiveRow.Cells(2).Value = ""
                                GridSM.ActiveRow.Cells(3).Value = ""
                                GridSM.ActiveRow.Cells(6).Value = ""
                                GridSM.ActiveRow.Cells(7).Value = ""
                                GridSM.ActiveRow.Cells(0).Activate()
                                SendKeys.Send("{F2}")
                            End If
                            Exit Sub

                        Case "jmlbrg"

                            ' A non-empty quantity sends focus back to column 0. An empty one
                            ' blanks columns 1 and 2, zeroes column 8 and moves to column 5.
                            If GridSM.ActiveCell.Text.Trim <> "" Then
                                Dim xNb, xIdOld, xBrwKode As String
                                xNb = GridSM.ActiveRow.Cells(0).Text
                                xBrwKode = CType(GridSM.ActiveRow.Cells(1).Value, String)
                                xIdOld = GridSM.ActiveRow.Cells(4).Text

                                For i As Integer = 0 To GridSM.Rows.Count - 1
                                    If CType(i + 1, String) <> xNb And xBrwKode = GridSM.Rows(i).Cells(5).Text.Trim _
                                    And GridSM.ActiveRow.Cells(1).Text.Trim = GridSM.Rows(i).Cells(1).Text.Trim _
                                    And xIdOld = GridSM.Rows(i).Cells(4).Text Then
                                        xNb = CType(i + 1, String)
                                        Exit For
                                    End If
                                Next
                                GridSM.ActiveRow.Cells(0).Activate()
                                SendKeys.Send("{F2}")
                            Else
                                GridSM.ActiveRow.Cells(1).Value = ""
                                GridSM.ActiveRow.Cells(2).Value = ""
                                GridSM.ActiveRow.Cells(8).Value = 0
                                GridSM.ActiveRow.Cells(5).Activate()
                                SendKeys.Send("{F2}")
                            End If
                            Exit Sub
                        ' The Enter/Right order is not left to right here: jmlhargabeli jumps to
                        ' column 8 and jhargabeli to column 7.
                        Case "jmlhargabeli"
                            GridSM.ActiveRow.Cells(8).Activate()
                            SendKeys.Send("{F2}")
                        Case "jhargabeli"
                            GridSM.ActiveRow.Cells(7).Activate()
                            SendKeys.Send("{F2}")
                        Case "idsatuan"
                            ' The row is passed to PSavedBaris before focus moves, so it receives
                            ' the row that was just finished, not the next one.
                            PSavedBaris(GridSM.ActiveRow.Index)
                            Dim idx As Integer = GridSM.ActiveCell.Column.Index
                            ' Moving on from idsatuan goes to column 1 of the next row. On the
                            ' last row, a new row is appended instead.
                            If GridSM.ActiveRow.Index < GridSM.Rows.Count - 1 Then
                                GridSM.Rows(GridSM.ActiveRow.Index + 1).Activate()
                                GridSM.ActiveRow.Cells(1).Activate()
                                SendKeys.Send("{F2}")
                                SendKeys.Send("{F2}")
                                SendKeys.Send("{F2}")
                            ElseIf GridSM.ActiveRow.Index = GridSM.Rows.Count - 1 Then
                                ' The comparison is done in lower case, so capitalisation in
                                ' CBoJenis does not matter. For these two values, no row is added
                                ' on the last line and focus stays put.
                                If CBoJenis.Text.ToLower <> "mutasi keluar" And CBoJenis.Text.ToLower <> "aju" Then

                                    Dim R As DataRow
                                    R = DTSM.NewRow
                                    ' The new line starts as the empty grid's first line does.
                                    R("idbarang") = 0
                                    R("nabar") = 0
                                    R("jmlbrg") = 0
                                    DTSM.Rows.Add(R)

                                    GridSM.Refresh()
                                    GridSM.Rows(DTSM.Rows.Count - 1).Activate()
                                    GridSM.ActiveRow.Cells(0).Activate()
                                    SendKeys.Send("{F2}")
                                    SendKeys.Send("{F2}")
                                    SendKeys.Send("{F2}")
                                End If
                            End If
                            Exit Sub
                    End Select
                ' KeyCode ignores modifiers, so Shift+Down also lands here, while Ctrl+Down was
                ' already stopped at the top. The column index is captured first so the same
                ' column is activated in the target row.
                Case Keys.Down
                    Dim idx As Integer = GridSM.ActiveCell.Column.Index
                    ' Pressing Down on the last row appends a blank row and moves into it, so the
                    ' grid grows by one row per press.
                    If GridSM.ActiveRow.Index = GridSM.Rows.Count - 1 Then

                        Dim R As DataRow
                        R = DTSM.NewRow
                        R("idbarang") = 0
                        R("nabar") = 0
                        R("jmlbrg") = 0
                        DTSM.Rows.Add(R)

                        GridSM.Refresh()
                        GridSM.Rows(DTSM.Rows.Count - 1).Activate()

                        GridSM.ActiveRow.Cells(idx).Activate()
                        SendKeys.Send("{F2}")
                        Exit Sub
                    ElseIf GridSM.ActiveRow.Index < GridSM.Rows.Count - 1 Then

                        GridSM.Rows(GridSM.ActiveRow.Index + 1).Activate()
                        GridSM.ActiveRow.Cells(idx).Activate()
                        SendKeys.Send("{F2}")
                        Exit Sub
                    End If
                Case Keys.Up

                    Dim idx As Integer = GridSM.ActiveCell.Column.Index

                    ' Up on the first row, or with no row index, does nothing.
                    If GridSM.ActiveRow.Index <= 0 Then Exit Sub

                    GridSM.Rows(GridSM.ActiveRow.Index - 1).Activate()
                    GridSM.ActiveRow.Cells(idx).Activate()
                    SendKeys.Send("{F2}")
                    Exit Sub

                Case Keys.F2
                    Select Case GridSM.ActiveCell.Column.Index
                        Case 0
                            ' The FBrw result replaces the cell text. Unit name and unit size go
                            ' to cells 23 and 24 only when txidsatuan is non-empty and FBrkIsUsed
                            ' is False.
                            GridSM.ActiveCell.Value = FBrw("idbarang", GridSM.ActiveCell.Text)
                            If txidsatuan <> "" And FBrkIsUsed = False Then
                                GridSM.ActiveRow.Cells(23).Value = sSatuan
                                GridSM.ActiveRow.Cells(24).Value = sIsi
                            End If

                        Case 1
                            GridSM.ActiveCell.Value = FBrw("nabar", GridSM.ActiveCell.Text)
                            If txidsatuan <> "" And FBrkIsUsed = False Then
                                GridSM.ActiveRow.Cells(23).Value = sSatuan
                                GridSM.ActiveRow.Cells(24).Value = sIsi
                            End If
                        Case 3
                            ' Column 3 fills column 5 from sIsi and column 10 from sAlias. Column
                            ' 4 is overwritten only when stok parses as a number, so a blank or
                            ' text stok keeps the old value.
                            GridSM.ActiveCell.Value = FBrw("tampil", GridSM.ActiveCell.Text)
                            If FBrkIsUsed = False Then
                                GridSM.ActiveRow.Cells(5).Value = sIsi
                                GridSM.ActiveRow.Cells(10).Value = sAlias
                                If IsNumeric(stok) Then
                                    GridSM.ActiveRow.Cells(4).Value = stok
                                End If
                            End If
                    End Select
                    ' This block runs for any column once the row has pending edits, including
                    ' columns that made no FBrw call. Tool 1 can be disabled here but is never
                    ' re-enabled in this handler.
                    If GridSM.ActiveRow.DataChanged = True Then
                        ' When column 1 reads "0", only vtipeharga is checked. Otherwise
                        ' vaksescabang is checked, and a match also zeroes column 18.
                        If GridSM.ActiveRow.Cells(1).Text = "0" Then
                            If vtipeharga = aksesYa And cek <> "BARANG" Then
                                TBarMgr.Tools(1).SharedProps.Enabled = False
                            End If
                        Else
                            If vaksescabang = aksesYa And cek <> "BARANG" Then
                                GridSM.ActiveRow.Cells(18).Value = 0
                                TBarMgr.Tools(1).SharedProps.Enabled = False
                            End If
                        End If
                        ' The unit is chosen only after an item column (0 or 1) was looked up.
                        ' PUnit is given the column 0 text before tblUnit is read.
                        If GridSM.ActiveCell.Column.Index = 0 Or GridSM.ActiveCell.Column.Index = 1 Then
                            PUnit(GridSM.ActiveRow.Cells(0).Text)
                            Try
                                If GridSM.ActiveRow.Cells(18).Text.Trim = "" Then
                                    If tblUnit.Rows.Count > 0 Then
                                        GridSM.ActiveRow.Cells(22).Value = tblUnit.Rows(0).Item("idsatuan")
                                        GridSM.ActiveRow.Cells(10).Value = tblUnit.Rows(0).Item("alias")
                                    End If
                                Else
                                    If tblUnit.Rows.Count > 0 Then
                                        Dim adaSatdef As Boolean = False
                                        ' The filter is built from column 18's text. For example,
                                        ' "5" gives "idsatuan = 5", and if tblUnit holds units 3
                                        ' and 5, cell 22 becomes 5 and cell 10 is left as it was.
                                        ' With "7", no row matches, so cell 22 becomes 3 and cell
                                        ' 10 takes the first row's alias.
                                        Dim xfRow() As DataRow = tblUnit.Select("idsatuan = " & GridSM.ActiveRow.Cells(18).Text.Trim & "", "idsatuan")

                                        For Each bRow As DataRow In xfRow
                                            GridSM.ActiveRow.Cells(22).Value = bRow.Item("idsatuan")
                                            adaSatdef = True
                                            Exit For
                                        Next
                                        If adaSatdef = False Then
                                            If tblUnit.Rows.Count > 0 Then
                                                GridSM.ActiveRow.Cells(22).Value = tblUnit.Rows(0).Item("idsatuan")
                                                GridSM.ActiveRow.Cells(10).Value = tblUnit.Rows(0).Item("alias")
                                            End If
                                        End If
                                    End If
                                End If
                            Catch ex As Exception

                            End Try

                            ' P_total and PValStok run after the unit cells are set, and only on
                            ' the column 0 or 1 path.
                            P_total("jmlhargabeli")
                            PValStok()
                        End If
                    End If

                Case Keys.F3
                    Select Case GridSM.ActiveCell.Column.Index
                        ' F3 on column 18 or column 28 calls FBrw with the same value, column 18's
                        ' text. The return value is not used here.
                        Case 18
                            FBrw("barang_memo_sm", GridSM.ActiveCell.Text)
                        Case 28
                            FBrw("barang_memo_sm", GridSM.ActiveRow.Cells(18).Text)
                    End Select
            End Select
        End If
    End Sub

End Class
