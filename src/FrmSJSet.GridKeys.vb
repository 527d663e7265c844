' Drives keyboard entry in the GridSJ grid, which is bound to the DTSJ table. Each KeyUp either
' moves focus between cells and rows, appends a new DTSJ row, checks a typed product code, or
' opens a browse lookup. Focus moves work by activating a cell and then queuing {RIGHT} keystrokes
' with SendKeys, so the caret settles only after the grid processes those queued keys. The F2
' branch reads the fields stId, jmlh, SatBrg, QtyBrg and BrwCancel right after each FBrw call and
' copies them into the row. Edits in columns 5 or 8 then refresh the unit from DTSatuan and
' recompute totals and stock through P_total and PValStok.
Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    ' What the product lookups hand back, and the check and save flags of the row.
    Dim BrwCancel As Boolean
    Dim stId, SatBrg As String
    Dim jmlh, QtyBrg As Decimal
    ''' <summary>
    ''' The F2 branch compares BolCek and BolCkSave against 1 to decide whether the Save button is
    ''' switched off.
    ''' </summary>
    Dim BolCek, BolCkSave As Boolean
    ''' <summary>
    ''' Runs on KeyUp, after the grid has already applied the key to its own editing, so every move
    ''' below starts from wherever the grid left the active cell.
    ''' </summary>
    Private Sub GridSJ_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridSJ.KeyUp
        ' Plain Enter, and any key pressed while no cell is active, end in this branch. The Enter
        ' arm of the Select below is therefore reached only by Up, or by Enter held with a
        ' modifier such as Shift, whose KeyData differs from Keys.Enter while its KeyCode still
        ' matches.
        If e.KeyData = Keys.Enter Or e.KeyData = Keys.Return Or IsNothing(GridSJ.ActiveCell) Then
            ' An empty grid is seeded with one row: BrgURecID "K", BrgUrut and BrgUrutID 0, and
            ' RecID from intlnsj. Focus then goes to cell 6.
            If IsNothing(GridSJ.ActiveCell) And GridSJ.Rows.Count = 0 Then
                Dim Nrw As DataRow = DTSJ.NewRow
                Nrw("BrgURecID") = "K"
                Nrw("BrgUrut") = 0
                Nrw("BrgUrutID") = 0
                Nrw("RecID") = intlnsj
                DTSJ.Rows.Add(Nrw)
                GridSJ.Refresh()
                ' Indexing the grid by DTSJ.Rows.Count - 1 relies on Refresh having shown the
                ' added DataRow as the grid's last row.
                GridSJ.Rows(DTSJ.Rows.Count - 1).Activate()
                GridSJ.ActiveRow.Cells(6).Activate()
                SendKeys.Send("{RIGHT}")
            End If
            Exit Sub
        Else
            ' Columns 5 and 8 get a status-bar hint on panel 1. Any other column clears that
            ' panel.
            If GridSJ.ActiveCell.Column.Index = 5 Or GridSJ.ActiveCell.Column.Index = 8 Then
                CType(MdiParent, FrmMain).StBar.Panels(1).Text = "Esc=Lihat Stock Barang"
            Else
                CType(MdiParent, FrmMain).StBar.Panels(1).Text = ""
            End If
        End If
        Select Case e.KeyCode
            Case Keys.Enter, Keys.Up
                ' Dispatch is by column key, lowercased. Most arms only move focus to the next
                ' cell in a fixed order: brgurecid goes to 3, brgqty to 4, brg_sat to 5 and
                ' brg_nosn to 11.
                Select Case GridSJ.ActiveCell.Column.ToString.ToLower
                    Case "brgurecid"
                        GridSJ.ActiveRow.Cells(3).Activate()
                        SendKeys.Send("{RIGHT}")
                    Case "brg_kdtk"
                        Dim Kode As String
                        Dim pilih As Boolean
                        If GridSJ.ActiveCell.Text.Trim <> "" Then
                            Kode = GridSJ.ActiveRow.Cells(6).Text
                            pilih = False
                            Dim Ket As String = GridSJ.ActiveRow.Cells(5).Text
                            Dim Ket2 As String = GridSJ.ActiveRow.Cells(7).Text
                            ' Duplicate scan. Kode starts as the active row's cell 6 text. Any row
                            ' whose 1-based number, as text, equals Kode is skipped, and the first
                            ' other row that matches on cell 5, on cell 1 against the active cell
                            ' 6, and on cell 7 wins.
                            For i = 0 To GridSJ.Rows.Count - 1
                                ' Example: the active cell 6 holds "2", so row index 1 is skipped.
                                ' If row index 3 has the same cell 5 and cell 7, and its cell 1 is
                                ' "2", then Kode becomes "4". Ket is not trimmed while the other
                                ' row's cell 5 is, so trailing spaces in the active row prevent a
                                ' match.
                                If CStr(i + 1) <> Kode And Ket = GridSJ.Rows(i).Cells(5).Text.Trim And GridSJ.ActiveRow.Cells(6).Text.Trim = GridSJ.Rows(i).Cells(1).Text.Trim And Ket2 = GridSJ.Rows(i).Cells(7).Text Then
                                    pilih = True
                                    Kode = CStr(i + 1)
                                    Exit For
                                End If
                            Next
                            ' On a duplicate, the code and its dependent cells are blanked, cell
                            ' 10 is zeroed, and the 1-based row number found is shown. Focus stays
                            ' where it is.
                            If pilih Then
                                GridSJ.ActiveCell.Value = ""
                                GridSJ.ActiveRow.Cells(5).Value = ""
                                GridSJ.ActiveRow.Cells(6).Value = ""
                                GridSJ.ActiveRow.Cells(7).Value = ""
                                GridSJ.ActiveRow.Cells(8).Value = ""
                                GridSJ.ActiveRow.Cells(10).Value = 0
                                MessageBox.Show("Barang Telah Ada in No" & Kode)
                                Exit Sub
                            End If
                            ' The typed code is looked up under the "brgrecid" key. A blank or
                            ' whitespace result is treated as not found.
                            Dim strstat As String = FTampilProdukSet(GridSJ.ActiveCell.Text, "brgrecid")
                            If strstat.Trim = "" Then
                                MessageBox.Show("Tidak Ada Barang")
                                GridSJ.ActiveCell.Value = ""
                                GridSJ.ActiveRow.Cells(5).Value = ""
                                GridSJ.ActiveRow.Cells(6).Value = ""
                                GridSJ.ActiveRow.Cells(7).Value = ""
                                GridSJ.ActiveRow.Cells(8).Value = ""
                                GridSJ.ActiveRow.Cells(10).Value = 0
                                Exit Sub
                            Else
                                ' Cell 9 takes the lookup result and cell 3 takes strstdux, read
                                ' right after FTampilProdukSet returns. Focus then jumps to cell
                                ' 10.
                                GridSJ.ActiveRow.Cells(9).Value = strstat
                                GridSJ.ActiveRow.Cells(3).Value = strstdux
                                GridSJ.ActiveRow.Cells(10).Activate()
                                SendKeys.Send("{RIGHT}")
                            End If
                        Else
                            ' A blank code clears cells 5 to 8, zeroes cell 10 and sends focus
                            ' back to cell 6.
                            GridSJ.ActiveRow.Cells(5).Value = ""
                            GridSJ.ActiveRow.Cells(6).Value = ""
                            GridSJ.ActiveRow.Cells(7).Value = ""
                            GridSJ.ActiveRow.Cells(8).Value = ""
                            GridSJ.ActiveRow.Cells(10).Value = 0
                            GridSJ.ActiveRow.Cells(6).Activate()
                            SendKeys.Send("{RIGHT}")
                        End If
                    ' Same flow as brg_kdtk, except Ket2 comes from cell 8, other rows are matched
                    ' on cell 2, and the lookup key is "brgrecid2". A blank entry returns focus to
                    ' cell 7.
                    Case "brg_kdgd"
                        Dim Kode As String
                        Dim pilih As Boolean
                        If GridSJ.ActiveCell.Text.Trim <> "" Then
                            Kode = GridSJ.ActiveRow.Cells(6).Text
                            pilih = False
                            Dim Ket As String = GridSJ.ActiveRow.Cells(5).Text
                            Dim Ket2 As String = GridSJ.ActiveRow.Cells(8).Text
                            For i = 0 To GridSJ.Rows.Count - 1
                                If CStr(i + 1) <> Kode And Ket = GridSJ.Rows(i).Cells(5).Text.Trim And GridSJ.ActiveRow.Cells(6).Text.Trim = GridSJ.Rows(i).Cells(2).Text.Trim And Ket2 = GridSJ.Rows(i).Cells(8).Text Then
                                    pilih = True
                                    Kode = CStr(i + 1)
                                    Exit For
                                End If
                            Next
                            If pilih Then
                                GridSJ.ActiveCell.Value = ""
                                GridSJ.ActiveRow.Cells(5).Value = ""
                                GridSJ.ActiveRow.Cells(6).Value = ""
                                GridSJ.ActiveRow.Cells(7).Value = ""
                                GridSJ.ActiveRow.Cells(8).Value = ""
                                GridSJ.ActiveRow.Cells(10).Value = 0
                                MessageBox.Show("Barang Telah Ada in No" & Kode)
                                Exit Sub
                            End If
                            Dim strstat As String = FTampilProdukSet(GridSJ.ActiveCell.Text, "brgrecid2")
                            If strstat.Trim = "" Then
                                MessageBox.Show("Tidak Ada Barang")
                                GridSJ.ActiveCell.Value = ""
                                GridSJ.ActiveRow.Cells(5).Value = ""
                                GridSJ.ActiveRow.Cells(6).Value = ""
                                GridSJ.ActiveRow.Cells(7).Value = ""
                                GridSJ.ActiveRow.Cells(8).Value = ""
                                GridSJ.ActiveRow.Cells(10).Value = 0
                                Exit Sub
                            End If
                            ' Reached only when the lookup returned text, because the not-found
                            ' branch above exits.
                            GridSJ.ActiveRow.Cells(9).Value = strstat
                            GridSJ.ActiveRow.Cells(3).Value = strstdux
                            GridSJ.ActiveRow.Cells(10).Activate()
                            SendKeys.Send("{RIGHT}")
                        Else
                            GridSJ.ActiveRow.Cells(5).Value = ""
                            GridSJ.ActiveRow.Cells(6).Value = ""
                            GridSJ.ActiveRow.Cells(7).Value = ""
                            GridSJ.ActiveRow.Cells(8).Value = ""
                            GridSJ.ActiveRow.Cells(10).Value = 0
                            GridSJ.ActiveRow.Cells(7).Activate()
                            SendKeys.Send("{RIGHT}")
                        End If
                    Case "brg_kode"
                        Dim Kode As String, Ket As String, Ket2 As String
                        If GridSJ.ActiveCell.Text.Trim <> "" Then
                            Kode = GridSJ.ActiveRow.Cells(8).Text
                            Ket = GridSJ.ActiveRow.Cells(5).Value
                            Ket2 = GridSJ.ActiveRow.Cells(8).Text
                            For i = 0 To GridSJ.Rows.Count - 1
                                If CStr(i + 1) <> Kode And Ket = GridSJ.Rows(i).Cells(5).Value And GridSJ.ActiveRow.Cells(7).Text.Trim = GridSJ.Rows(i).Cells(2).Text.Trim And Ket2 = GridSJ.Rows(i).Cells(8).Text Then
                                    Kode = CStr(i + 1)
                                    Exit For
                                End If
                            Next
                            ' A non-blank code simply moves on to cell 10. Nothing computed in the
                            ' scan above changes the row.
                            GridSJ.ActiveRow.Cells(10).Activate()
                            SendKeys.Send("{RIGHT}")
                        Else
                            ' A blank code clears only cells 5 and 6, zeroes cell 10 and returns
                            ' to cell 8. Cells 7 and 8 are kept here, unlike the two arms above.
                            GridSJ.ActiveRow.Cells(5).Value = ""
                            GridSJ.ActiveRow.Cells(6).Value = ""
                            GridSJ.ActiveRow.Cells(10).Value = 0
                            GridSJ.ActiveRow.Cells(8).Activate()
                            SendKeys.Send("{RIGHT}")
                        End If
                    Case "brgqty"
                        GridSJ.ActiveRow.Cells(4).Activate()
                        SendKeys.Send("{RIGHT}")
                    Case "brg_sat"
                        GridSJ.ActiveRow.Cells(5).Activate()
                        SendKeys.Send("{RIGHT}")
                    Case "brg_nosn"
                        GridSJ.ActiveRow.Cells(11).Activate()
                        SendKeys.Send("{RIGHT}")
                    ' brg_exp ends the row. PSavedBaris is called with the row index before focus
                    ' leaves, so the row is handled while it is still the active one.
                    Case "brg_exp"
                        PSavedBaris(GridSJ.ActiveRow.Index)
                        ' The column index is captured first so the next row can be entered in the
                        ' same column.
                        Dim col As Integer = Me.GridSJ.ActiveCell.Column.Index
                        If GridSJ.ActiveRow.Index < GridSJ.Rows.Count - 1 Then
                            GridSJ.Rows(GridSJ.ActiveRow.Index + 1).Activate()
                            GridSJ.ActiveRow.Cells(col).Activate()
                            ' Three queued RIGHT keys follow the activation here, against one in
                            ' the Right and Left branches.
                            SendKeys.Send("{RIGHT}")
                            SendKeys.Send("{RIGHT}")
                            SendKeys.Send("{RIGHT}")
                        ElseIf GridSJ.ActiveRow.Index = GridSJ.Rows.Count - 1 Then
                            Dim Nrw As DataRow = DTSJ.NewRow
                            Nrw.Item("BrgUrutID") = GridSJ.ActiveRow.Cells(0).Value + 1
                            Nrw.Item("BrgUrut") = FNoUrut()
                            Nrw.Item("BrgURecID") = "K"
                            Nrw.Item("RecID") = intlnsj
                            DTSJ.Rows.Add(Nrw)
                            GridSJ.Refresh()
                            GridSJ.Rows(DTSJ.Rows.Count - 1).Activate()
                            GridSJ.ActiveRow.Cells(col).Activate()
                            SendKeys.Send("{RIGHT}")
                            SendKeys.Send("{RIGHT}")
                            SendKeys.Send("{RIGHT}")
                        End If
                End Select
            Case Keys.Right
                ' The Right key moves down a row in the same column rather than across. On the
                ' last row it appends a row seeded exactly as the brg_exp arm does.
                Dim col As Integer = Me.GridSJ.ActiveCell.Column.Index
                If GridSJ.ActiveRow.Index = GridSJ.Rows.Count - 1 Then
                    Dim Nrw As DataRow = DTSJ.NewRow
                    Nrw.Item("BrgUrutID") = GridSJ.ActiveRow.Cells(0).Value + 1
                    Nrw.Item("BrgUrut") = FNoUrut()
                    Nrw.Item("BrgURecID") = "K"
                    Nrw.Item("RecID") = intlnsj
                    DTSJ.Rows.Add(Nrw)
                    GridSJ.Refresh()
                    GridSJ.Rows(DTSJ.Rows.Count - 1).Activate()
                    GridSJ.ActiveRow.Cells(col).Activate()
                    SendKeys.Send("{RIGHT}")
                ElseIf GridSJ.ActiveRow.Index < GridSJ.Rows.Count - 1 Then
                    GridSJ.Rows(GridSJ.ActiveRow.Index + 1).Activate()
                    GridSJ.ActiveRow.Cells(col).Activate()
                    SendKeys.Send("{RIGHT}")
                End If
            Case Keys.Left
                ' The Left key moves up a row in the same column and does nothing on the first
                ' row. Exit Sub skips the change handling that F2 does.
                Dim col As Integer = Me.GridSJ.ActiveCell.Column.Index
                If GridSJ.ActiveRow.Index > 0 Then
                    GridSJ.Rows(GridSJ.ActiveRow.Index - 1).Activate()
                    GridSJ.ActiveRow.Cells(col).Activate()
                    SendKeys.Send("{RIGHT}")
                End If
                Exit Sub
            Case Keys.F2
                ' F2 opens a browse chosen by column index: "cb27" for 5, "cb13" for 6 and "cb30"
                ' for 7. Any exception during the browse or the copying is discarded, and the
                ' change check below still runs.
                Try
                    Select Case GridSJ.ActiveCell.Column.Index
                        Case 5
                            GridSJ.ActiveCell.Value = FBrw("cb27", GridSJ.ActiveCell.Text)
                            ' BrwCancel being set means the browse was dismissed. In that case
                            ' only the active cell takes FBrw's return value and no other fields
                            ' are copied.
                            If Not BrwCancel Then
                                GridSJ.ActiveRow.Cells("BrgUrut").Value = stId
                                If Not IsNumeric(jmlh) Then jmlh = 0
                                GridSJ.ActiveRow.Cells("Brgqty").Value = jmlh
                                ' BrgQtySat is set equal to the quantity. For example, jmlh = 3
                                ' gives Brgqty 3 and BrgQtySat 3.
                                GridSJ.ActiveRow.Cells("BrgQtySat").Value = jmlh * 1
                                GridSJ.ActiveRow.Cells("brg_Sat").Value = SatBrg
                                GridSJ.ActiveRow.Cells("brg_Nosn").Value = 0
                                ' brg_exp receives SatBrg, the same value written to brg_Sat.
                                GridSJ.ActiveRow.Cells("brg_exp").Value = SatBrg
                            End If
                        Case 6
                            GridSJ.ActiveCell.Value = FBrw("cb13", GridSJ.ActiveCell.Text)
                            If Not BrwCancel Then
                                GridSJ.ActiveRow.Cells("BrgUrut").Value = stId
                                If Not IsNumeric(jmlh) Then jmlh = 0
                                GridSJ.ActiveRow.Cells("Brgqty").Value = jmlh
                                GridSJ.ActiveRow.Cells("BrgQtySat").Value = jmlh * 1
                                GridSJ.ActiveRow.Cells("brg_Sat").Value = SatBrg
                                GridSJ.ActiveRow.Cells("brg_Nosn").Value = 0
                                GridSJ.ActiveRow.Cells("brg_exp").Value = SatBrg
                            End If
                        ' Column 7 copies differently: jmlh goes into brg_Sat and QtyBrg into
                        ' Brgqty, and brg_Nosn and brg_exp are left unchanged.
                        Case 7
                            GridSJ.ActiveCell.Value = FBrw("cb30", GridSJ.ActiveCell.Text)
                            If Not BrwCancel Then
                                GridSJ.ActiveRow.Cells("BrgUrut").Value = stId
                                GridSJ.ActiveRow.Cells("brg_Sat").Value = jmlh
                                If IsNumeric(QtyBrg) Then
                                    GridSJ.ActiveRow.Cells("Brgqty").Value = QtyBrg
                                End If
                            End If
                    End Select
                Catch ex As Exception
                End Try
                ' The rest runs only when the grid reports the active row as changed, so a
                ' cancelled or unchanged browse does nothing more.
                If GridSJ.ActiveRow.DataChanged Then
                    If GridSJ.ActiveRow.Cells(0).Value = 1 Then
                        ' A row whose first cell is 1 has Save disabled under the BolCek test.
                        ' While OldStrdst is "Dropping", Save is left as it is.
                        If BolCek = 1 And OldStrdst <> "Dropping" Then
                            TBarMgr.Tools("BtnSave").SharedProps.Enabled = False
                        End If
                    ElseIf BolCkSave = 1 And OldStrdst <> "Dropping" Then
                        GridSJ.ActiveRow.Cells(0).Value = 1
                        TBarMgr.Tools("BtnSave").SharedProps.Enabled = False
                    End If
                    ' The unit refresh applies only to columns 5 and 8. DTSatuan is read right
                    ' after PUnit receives the trimmed cell 8 text.
                    If GridSJ.ActiveCell.Column.Index = 5 Or GridSJ.ActiveCell.Column.Index = 8 Then
                        PUnit(GridSJ.ActiveRow.Cells(8).Text.Trim)
                        Try
                            ' With cell 8 blank, cell 2 and cell 4 take items 0 and 1 of
                            ' DTSatuan's first row. An empty table leaves both cells unchanged.
                            If GridSJ.ActiveRow.Cells(8).Text.Trim = "" Then
                                If DTSatuan.Rows.Count > 0 Then
                                    GridSJ.ActiveRow.Cells(2).Value = DTSatuan.Rows(0).Item(0)
                                    GridSJ.ActiveRow.Cells(4).Value = DTSatuan.Rows(0).Item(1)
                                End If
                            Else
                                If DTSatuan.Rows.Count > 0 Then
                                    Dim kt As Boolean = False
                                    ' Single quotes are doubled so the filter stays a valid
                                    ' literal: O'Ring becomes 'O''Ring'. Matches are sorted by
                                    ' brg_sat, and only the first one's item 4 goes into cell 4,
                                    ' with cell 2 left untouched.
                                    For Each satuanBaris As DataRow In DTSatuan.Select("ITEM = '" & GridSJ.ActiveRow.Cells(8).Text.Trim.Replace("'", "''") & "'", "brg_sat")
                                        GridSJ.ActiveRow.Cells(4).Value = satuanBaris.Item(4)
                                        kt = True
                                        Exit For
                                    Next
                                    ' With no matching ITEM, the code falls back to the first
                                    ' DTSatuan row, the same as when cell 8 is blank.
                                    If Not kt Then
                                        If DTSatuan.Rows.Count > 0 Then
                                            GridSJ.ActiveRow.Cells(2).Value = DTSatuan.Rows(0).Item(0)
                                            GridSJ.ActiveRow.Cells(4).Value = DTSatuan.Rows(0).Item(1)
                                        End If
                                    End If
                                End If
                            End If
                        Catch
                        End Try
                        ' Totals and the stock check are recomputed after the unit step, even when
                        ' that step threw an error and was silently skipped.
                        P_total("brgqty")
                        PValStok()
                    End If
                End If
                Exit Sub
            Case Keys.F3
                ' F3 opens the "cb31" browse over column 10's text only. The value it returns is
                ' kept in a local variable and not written to the grid.
                If GridSJ.ActiveCell.Column.Index = 10 Then
                    Dim tmp As String = FBrw("cb31", GridSJ.ActiveCell.Text)
                End If
                Exit Sub
        End Select
    End Sub
End Class
