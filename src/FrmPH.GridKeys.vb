' Drives keyboard entry in the GridPH grid, whose rows come from the DTPH table. GridPH_KeyUp
' first handles an empty grid by adding a seed row, then dispatches on the key and the active
' column. Arrow keys fill a row from its code or number: they look up the product with
' FTampilProduk, reject a duplicate of another row, and fill the name, unit and quantity. Other
' keys move to the same column on the next row, appending a row at the bottom with NoUrutP one
' above the current row and NoUrut from FNoUrut. The fields bb, lID and Satuan carry values
' between these steps.
Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' bb keeps the text of the code cell when Down leaves it. lID first holds the active row's
    ''' cell-0 text and, after a duplicate is found, that row's index. Satuan is copied into cell 3
    ''' when Right fills a row.
    ''' </summary>
    Dim bb, lID, Satuan As String

    Private Sub GridPH_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridPH.KeyUp
        ' KeyData includes modifier keys, so a plain Enter or Right takes this branch, while
        ' Shift+Right fails this test but still matches Keys.Right on KeyCode below. Because a
        ' Nothing ActiveCell is caught here, the Else branch can use ActiveCell freely.
        If (e.KeyData = Keys.Enter) Or (e.KeyData = Keys.Right) Or (IsNothing(GridPH.ActiveCell)) Then
            ' Only an empty grid with no active cell gets a seed row; in any other case this
            ' branch does nothing.
            If IsNothing(GridPH.ActiveCell) And GridPH.Rows.Count = 0 Then
                Dim dr As DataRow
                dr = DTPH.NewRow
                ' "+" in the id column marks a row added here, as in the rows appended further
                ' down.
                dr("id") = "+"
                dr("kd_brg") = ""
                dr("kd_sat") = ""
                DTPH.Rows.Add(dr)
                GridPH.Refresh()
                ' The grid row is indexed by the table's row count, which assumes the grid shows
                ' DTPH rows in table order. Refresh runs first so the new row is shown.
                GridPH.Rows(DTPH.Rows.Count - 1).Activate()
                GridPH.ActiveRow.Cells("kd_brg").Activate()
                ' F4 is sent so the newly active cell opens its dropdown straight away.
                SendKeys.Send("{F4}")
            End If
        Else
            If (GridPH.ActiveCell.Column.Index = 3) Or (GridPH.ActiveCell.Column.Index = 10) Then
                CType(Me.MdiParent, FrmMain).StBar.Panels(3).Text = "Tekan [+/-] untuk Edit !"
            Else
                CType(Me.MdiParent, FrmMain).StBar.Panels(3).Text = ""
            End If

            ' Each key case ends with Exit Sub. Only keys not listed here reach the column-based
            ' movement after this Select.
            Select Case e.KeyCode
                Case Keys.Down
                    Dim cln As String
                    ' Lowercasing makes the column-name match case-insensitive.
                    cln = GridPH.ActiveCell.Column.ToString.ToLower
                    Select Case cln
                        Case "kd_brg"
                            ' A blank code clears the paired number in cell 2 without calling the
                            ' lookup.
                            If GridPH.ActiveCell.Text.Trim = "" Then
                                GridPH.ActiveRow.Cells(2).Value = ""
                            Else
                                ' The typed code is looked up, and the field name is passed
                                ' wrapped in single quotes.
                                GridPH.ActiveRow.Cells(2).Value = FTampilProduk(GridPH.ActiveCell.Text, "'No_Brg'")
                            End If
                            bb = GridPH.ActiveCell.Text
                            GridPH.ActiveRow.Cells(3).Activate()
                            SendKeys.Send("{F4}")
                        Case "no_brg"
                            If GridPH.ActiveCell.Text.Trim = "" Then
                                GridPH.ActiveRow.Cells(1).Value = ""
                            Else
                                ' This mirrors the kd_brg case: a number typed in cell 2 fills the
                                ' code in cell 1.
                                GridPH.ActiveRow.Cells(1).Value = FTampilProduk(GridPH.ActiveCell.Text, "'Kd_Brg'")
                            End If
                            bb = GridPH.ActiveCell.Text
                            GridPH.ActiveRow.Cells(3).Activate()
                            SendKeys.Send("{F4}")

                    End Select

                    Exit Sub


                Case Keys.Right
                    Dim nm, stn, KD As String
                    Dim kt As Boolean
                    Dim dg, RowI, Jum As Integer
                    Dim qty As Decimal
                    ' A non-blank active cell is checked for duplicates against every row. The key
                    ' is the code in cell 1 together with the quantity in cell 4.
                    If GridPH.ActiveCell.Text.Trim <> "" Then
                        lID = GridPH.ActiveRow.Cells(0).Text
                        kt = True
                        KD = GridPH.ActiveRow.Cells(1).Text
                        qty = GridPH.ActiveRow.Cells(4).Value
                        Jum = GridPH.Rows.Count - 1
                        For RowI = 0 To Jum
                            ' lID is a string and RowI an integer, so they are compared as
                            ' numbers. The row whose index equals the active row's id is skipped.
                            ' For example, suppose the active row has id "0", code "A01" and
                            ' quantity 2, and row 2 holds "A01" and 2. Rows 1 and 2 are tested,
                            ' row 2 matches, and the message reads "Double Data Row ID:2".
                            If lID <> (RowI) AndAlso KD = GridPH.Rows(RowI).Cells(1).Text.Trim AndAlso _
                            GridPH.ActiveRow.Cells(1).Text.Trim = GridPH.Rows(RowI).Cells(1).Text.Trim AndAlso _
                            qty = GridPH.Rows(RowI).Cells(4).Value Then
                                kt = False
                                lID = (RowI)
                                Exit For
                            End If
                        Next
                        ' On a duplicate the row is reset (code, name and quantity emptied, cell 5
                        ' set to "0") before the message, so no repeated entry stays in the grid.
                        If kt = False Then
                            GridPH.ActiveCell.Value = ""
                            GridPH.ActiveRow.Cells(1).Value = ""
                            GridPH.ActiveRow.Cells(2).Value = ""
                            GridPH.ActiveRow.Cells(4).Value = ""
                            GridPH.ActiveRow.Cells(5).Value = "0"
                            dg = MessageBox.Show("Double Data Row ID:" & lID)
                            Exit Sub
                        Else
                            ' Here the field name is passed without quotes. An empty result means
                            ' the product was not found, and the row is reset the same way.
                            nm = FTampilProduk(GridPH.ActiveCell.Text, "Nm_Brg")
                            If nm.Trim = "" Then
                                dg = MessageBox.Show("Barang Tidak Ditemukan !")
                                GridPH.ActiveCell.Value = ""
                                GridPH.ActiveRow.Cells(1).Value = ""
                                GridPH.ActiveRow.Cells(2).Value = ""
                                GridPH.ActiveRow.Cells(4).Value = ""
                                GridPH.ActiveRow.Cells(5).Value = "0"
                                Exit Sub
                            Else
                                GridPH.ActiveRow.Cells(2).Value = nm
                                ' The unit comes from the Satuan field, not from a lookup, unlike
                                ' the Left case, which looks up Kd_Sat.
                                GridPH.ActiveRow.Cells(3).Value = Satuan
                                ' A newly filled row starts with quantity 1 and "0" in cell 5. The
                                ' cursor then moves to the quantity cell.
                                GridPH.ActiveRow.Cells(4).Value = "1"
                                GridPH.ActiveRow.Cells(5).Value = "0"
                                GridPH.ActiveRow.Cells(4).Activate()
                                SendKeys.Send("{F4}")
                            End If
                        End If
                    Else
                        ' A blank code resets the row and returns to cell 1 for a new entry.
                        GridPH.ActiveRow.Cells(1).Value = ""
                        GridPH.ActiveRow.Cells(2).Value = ""
                        GridPH.ActiveRow.Cells(4).Value = ""
                        GridPH.ActiveRow.Cells(5).Value = "0"
                        GridPH.ActiveRow.Cells(1).Activate()
                        SendKeys.Send("{F4}")
                    End If

                    Exit Sub
                Case Keys.Left
                    Dim nm, stn, KD As String
                    Dim kt As Boolean
                    Dim dg, RowI, Jum As Integer
                    Dim qty As Decimal
                    ' This mirrors the Right case, but it keys on cell 2 and takes the value to
                    ' compare from cell 5 instead of cell 4.
                    If GridPH.ActiveCell.Text.Trim <> "" Then
                        lID = GridPH.ActiveRow.Cells(0).Text
                        kt = True
                        KD = GridPH.ActiveRow.Cells(2).Text
                        qty = GridPH.ActiveRow.Cells(5).Value
                        Jum = GridPH.Rows.Count - 1
                        For RowI = 0 To Jum
                            If lID <> (RowI) AndAlso KD = GridPH.Rows(RowI).Cells(2).Text.Trim AndAlso _
                            GridPH.ActiveRow.Cells(2).Text.Trim = GridPH.Rows(RowI).Cells(2).Text.Trim AndAlso _
                            qty = GridPH.Rows(RowI).Cells(5).Value Then
                                kt = False
                                lID = (RowI)
                                Exit For
                            End If
                        Next
                        If kt = False Then
                            GridPH.ActiveCell.Value = ""
                            GridPH.ActiveRow.Cells(1).Value = ""
                            GridPH.ActiveRow.Cells(2).Value = ""
                            GridPH.ActiveRow.Cells(4).Value = ""
                            GridPH.ActiveRow.Cells(5).Value = "0"
                            dg = MessageBox.Show("Double Data Row ID:" & lID)
                            Exit Sub
                        Else
                            ' Both the unit and the cell-1 value are looked up from the text in
                            ' the active cell.
                            stn = FTampilProduk(GridPH.ActiveCell.Text, "Kd_Sat")
                            nm = FTampilProduk(GridPH.ActiveCell.Text, "No_Brg")
                            If nm.Trim = "" Then
                                dg = MessageBox.Show("Barang Tidak Ditemukan !")
                                GridPH.ActiveCell.Value = ""
                                GridPH.ActiveRow.Cells(1).Value = ""
                                GridPH.ActiveRow.Cells(2).Value = ""
                                GridPH.ActiveRow.Cells(4).Value = ""
                                GridPH.ActiveRow.Cells(5).Value = "0"
                                Exit Sub
                            Else
                                GridPH.ActiveRow.Cells(1).Value = nm
                                GridPH.ActiveRow.Cells(3).Value = stn
                                GridPH.ActiveRow.Cells(4).Value = "1"
                                GridPH.ActiveRow.Cells(5).Value = "0"
                                GridPH.ActiveRow.Cells(4).Activate()
                                SendKeys.Send("{F4}")
                            End If
                        End If

                    Else
                        ' A blank entry resets the row and returns to cell 2.
                        GridPH.ActiveRow.Cells(1).Value = ""
                        GridPH.ActiveRow.Cells(2).Value = ""
                        GridPH.ActiveRow.Cells(4).Value = ""
                        GridPH.ActiveRow.Cells(5).Value = "0"
                        GridPH.ActiveRow.Cells(2).Activate()
                        SendKeys.Send("{F4}")
                    End If

                    Exit Sub
                Case Keys.Up
                    ' Up empties cell 4, sets cell 5 to "0", and sends the cursor back to the unit
                    ' cell 3.
                    GridPH.ActiveRow.Cells(4).Value = ""
                    GridPH.ActiveRow.Cells(5).Value = "0"
                    GridPH.ActiveRow.Cells(3).Activate()
                    SendKeys.Send("{F4}")
                    Exit Sub

                Case Keys.PageUp
                    ' PageUp and PageDown jump within the row to the NoUrut and ket columns.
                    GridPH.ActiveRow.Cells("NoUrut").Activate()
                    Exit Sub

                Case Keys.PageDown
                    Dim Jml As String
                    Jml = GridPH.ActiveRow.Cells("jml").Value
                    GridPH.ActiveRow.Cells("ket").Activate()
                    Exit Sub

            End Select

            ' In column 1 the row is saved and the cursor moves down one row, and a row is
            ' appended when the current row is the last.
            If (GridPH.ActiveCell.Column.Index = 1) Then
                ' PSavedBaris gets the row index before the cursor leaves the row. Column 2 does
                ' not call it.
                PSavedBaris(GridPH.ActiveRow.Index)
                Dim cln As Integer = GridPH.ActiveCell.Column.Index
                If GridPH.ActiveRow.Index < GridPH.Rows.Count - 1 Then
                    GridPH.Rows(GridPH.ActiveRow.Index + 1).Activate()
                    GridPH.ActiveRow.Cells(cln).Activate()
                    SendKeys.Send("{F4}")
                Else
                    If GridPH.ActiveRow.Index = GridPH.Rows.Count - 1 Then
                        Dim dr As DataRow
                        dr = DTPH.NewRow
                        ' The new row's NoUrutP is the current row's NoUrutp plus one, so a last
                        ' row with 4 gives 5. NoUrut comes from FNoUrut.
                        dr("NoUrutP") = GridPH.ActiveRow.Cells("NoUrutp").Value + 1
                        dr("NoUrut") = FNoUrut()
                        dr("id") = "+"
                        DTPH.Rows.Add(dr)
                        GridPH.Refresh()
                        GridPH.Rows(DTPH.Rows.Count - 1).Activate()
                        GridPH.ActiveRow.Cells(cln).Activate()
                        SendKeys.Send("{F4}")
                    End If

                End If
            ElseIf (GridPH.ActiveCell.Column.Index = 2) Then
                Dim cln As Integer = GridPH.ActiveCell.Column.Index
                If GridPH.ActiveRow.Index = GridPH.Rows.Count - 1 Then
                    ' From column 2 a row is appended only when CBoJenis reads "retur pembelian",
                    ' in any letter case and with or without a trailing space. For any other type
                    ' the cursor stays on the last row.
                    If CBoJenis.Text.ToLower <> "retur pembelian" And CBoJenis.Text.ToLower <> "retur pembelian " Then
                        Exit Sub
                    End If
                    Dim dr As DataRow
                    dr = DTPH.NewRow
                    dr("NoUrutP") = GridPH.ActiveRow.Cells("NoUrutp").Value + 1
                    dr("NoUrut") = FNoUrut()
                    dr("id") = "+"
                    DTPH.Rows.Add(dr)
                    GridPH.Refresh()
                    GridPH.Rows(DTPH.Rows.Count - 1).Activate()
                    GridPH.ActiveRow.Cells(cln).Activate()
                    SendKeys.Send("{F4}")
                ElseIf GridPH.ActiveRow.Index < GridPH.Rows.Count - 1 Then
                    GridPH.Rows(GridPH.ActiveRow.Index + 1).Activate()
                    GridPH.ActiveRow.Cells(cln).Activate()
                    SendKeys.Send("{F4}")
                End If
            ElseIf (GridPH.ActiveCell.Column.Index = 3) Then
                ' Column 3 and all other columns do no movement for these keys.
                Exit Sub
            Else
                Exit Sub
            End If

        End If
    End Sub

End Class
