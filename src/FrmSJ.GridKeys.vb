' Drives keyboard entry in the GridSJ detail grid, whose rows mirror the DTSJ table. A single
' KeyUp handler moves the active cell along a fixed column order, checks code and name entries
' against other rows and a product lookup, and appends rows only while the jumlahBrg limit allows.
' Each move activates a cell and sends F2 with SendKeys. On F2 a browse through FBrw fills the row
' from the form fields the lookups set, then refreshes the save tool, unit, class price row,
' totals and stock. FSatuanBaris turns the row's unit cell into the Integer those lookups take.
Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    ' What the product and order lookups hand back: the order's quantities, units and price,
    ' the goods count, and the lock state of the transaction.
    Dim mJmlOrkg, mJmlOrkc, mHjual As Decimal
    ''' <summary>
    ''' jumlahBrg caps row creation: a row is appended only while the last row's Cells(0) plus 1
    ''' does not exceed it.
    ''' </summary>
    Dim jumlahBrg As Integer
    ''' <summary>
    ''' bbrgCo gates the F2 branch: only while it is False are KodeCo, JmlOrkg, Hjual and the other
    ''' lookup fields copied into the row after a browse.
    ''' </summary>
    Dim bbrgCo As Boolean
    ''' <summary>
    ''' After an F2 browse, KodeCo goes to Cells(21), IdSatuanCo to the unit cell Cells(11), and
    ''' Fsatuan1 and Fsatuan2 to Cells(9) and Cells(8).
    ''' </summary>
    Dim KodeCo, IdSatuanCo, Fsatuan1, Fsatuan2 As String
    ''' <summary>
    ''' These are Object so they can hold non-numeric values; the F2 branch turns a non-numeric
    ''' JmlOrkg or Hjual into 0 before writing it, but leaves JmlOrkc as it is.
    ''' </summary>
    Dim JmlOrkg, JmlOrkc, Hjual As Object
    ''' <summary>
    ''' transOH is checked for a row whose Cells(0) is 1 and transOHBaru for any other row; a zero
    ''' value lets a changed row enable SAVE.
    ''' </summary>
    Dim transOH, transOHBaru, nLock As Integer

    ''' <summary>
    ''' Reads ActiveCell and ActiveRow as they stand when the key is released: Enter and Right step
    ''' forward and check entries, Down and Up change row but keep the column, F2 browses and fills
    ''' the row, and F10 opens a list from the code column.
    ''' </summary>
    Private Sub GridSJ_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridSJ.KeyUp
        ' Shift or Control releases, and any release with no active cell, skip all navigation
        ' below.
        If e.KeyData = Keys.ShiftKey Or e.KeyData = Keys.ControlKey Or IsNothing(GridSJ.ActiveCell) Then
            ' Only a grid with no rows at all gets a seed row; a grid that has rows but no active
            ' cell is left alone.
            If IsNothing(GridSJ.ActiveCell) And GridSJ.Rows.Count = 0 Then
                Dim baris As DataRow
                baris = DTSJ.NewRow
                ' The seed row gets zero IDs, including IDBarang, and no No value; rows appended
                ' later get No from FNoUrut instead.
                baris.Item("ID_DETSJ") = 0
                baris.Item("ID_JUAL") = 0
                baris.Item("IDBarang") = 0
                DTSJ.Rows.Add(baris)
                GridSJ.Refresh()
                ' The row index comes from the DTSJ count, so this relies on grid rows following
                ' DTSJ rows in the same order.
                Dim bA As Boolean = GridSJ.Rows(DTSJ.Rows.Count - 1).Activate
                Dim bB As Boolean = GridSJ.ActiveRow.Cells(2).Activate
                SendKeys.Send("{F2}")
            End If
        Else
            ' The hint shows for columns 1 and 19, but the F10 branch below acts only on column 1.
            If GridSJ.ActiveCell.Column.Index = 1 Or GridSJ.ActiveCell.Column.Index = 19 Then
                CType(Me.MdiParent, FrmMain).StBar.Panels(1).Text = "F10 --> Daftar Barang"
            Else
                CType(Me.MdiParent, FrmMain).StBar.Panels(1).Text = ""
            End If

            Select Case e.KeyCode
                Case Keys.Enter, Keys.Right

                    ' Columns are matched here by their lowercased string form, while every move
                    ' uses fixed cell indexes, so both depend on the grid's column layout; a
                    ' column not listed does nothing on Enter or Right.
                    Select Case GridSJ.ActiveCell.Column.ToString.ToLower
                        Case "no"
                            GridSJ.ActiveRow.Cells(1).Activate()
                            SendKeys.Send("{F2}")

                        Case "kode"
                            If GridSJ.ActiveCell.Text.Trim <> "" Then
                                ' MyID starts as the Cells(0) text and is compared with each row's
                                ' 1-based position i+1 to skip the active row; on a hit it becomes
                                ' that row's position for the message.
                                Dim MyID As String = GridSJ.ActiveRow.Cells(0).Text
                                Dim ada As Boolean = False
                                Dim Mykode As String = GridSJ.ActiveRow.Cells(1).Text
                                Dim Mynama As String = GridSJ.ActiveRow.Cells(2).Text
                                For i = 0 To GridSJ.Rows.Count - 1
                                    ' A row counts as a duplicate when its trimmed code equals
                                    ' both Mykode and the trimmed active code, and its name equals
                                    ' Mynama exactly. Example: rows 1 and 3 both hold "A01" and
                                    ' "Bolt"; with the active row's Cells(0) at "3", row 1 matches
                                    ' and the message names row 1.
                                    If CStr(i + 1) <> MyID And Mykode = GridSJ.Rows(i).Cells(1).Text.Trim And GridSJ.ActiveRow.Cells(1).Text.Trim = GridSJ.Rows(i).Cells(1).Text.Trim And Mynama = GridSJ.Rows(i).Cells(2).Text Then
                                        ada = True
                                        MyID = i + 1
                                        Exit For
                                    End If
                                Next

                                ' A duplicate clears the code, name, unit Cells(11), Cells(7),
                                ' quantity and price, and the cursor stays where it is.
                                If ada = True Then
                                    GridSJ.ActiveCell.Value = ""
                                    GridSJ.ActiveRow.Cells(1).Value = ""
                                    GridSJ.ActiveRow.Cells(2).Value = ""
                                    GridSJ.ActiveRow.Cells(11).Value = ""
                                    GridSJ.ActiveRow.Cells(7).Value = ""
                                    GridSJ.ActiveRow.Cells(3).Value = 0
                                    GridSJ.ActiveRow.Cells(4).Value = 0
                                    MessageBox.Show("Sudah Input Barang Yg Sama berada pada baris " & MyID)
                                Else
                                    Dim nmBrg As String
                                    ' Cells(11) is passed as an Integer (FSatuanBaris). An empty
                                    ' result means the code was not found.
                                    nmBrg = FTampilProdukCO(GridSJ.ActiveCell.Text, "kode_baru", FSatuanBaris())
                                    ' When the code is not found, the row is cleared the same way
                                    ' and Cells(21) is also set to 0.
                                    If nmBrg.Trim = "" Then
                                        Dim ds As DialogResult = MessageBox.Show("Kode Barang Tidak Ada")
                                        GridSJ.ActiveCell.Value = ""
                                        GridSJ.ActiveRow.Cells(1).Value = ""
                                        GridSJ.ActiveRow.Cells(2).Value = ""
                                        GridSJ.ActiveRow.Cells(11).Value = ""
                                        GridSJ.ActiveRow.Cells(7).Value = ""
                                        GridSJ.ActiveRow.Cells(3).Value = 0
                                        GridSJ.ActiveRow.Cells(4).Value = 0
                                        GridSJ.ActiveRow.Cells(21).Value = 0
                                    Else
                                        GridSJ.ActiveRow.Cells(2).Value = nmBrg
                                        ' The lookup's order values go to Cells(21) and Cells(26)
                                        ' every time, whatever the row held before.
                                        GridSJ.ActiveRow.Cells(21).Value = mJmlOrkg
                                        GridSJ.ActiveRow.Cells(26).Value = mJmlOrkc
                                        ' The lookup price fills Cells(4) only while the quantity
                                        ' Cells(3) is 0, so a row that already has a quantity
                                        ' keeps its price.
                                        If GridSJ.ActiveRow.Cells(3).Value = 0 Then
                                            GridSJ.ActiveRow.Cells(4).Value = mHjual
                                        End If
                                        ' The price lookup runs after the default price, with the
                                        ' code and the unit read again through FSatuanBaris.
                                        PTampilCO_harga(GridSJ.ActiveRow.Cells(1).Text, FSatuanBaris())
                                        Dim bC As Boolean = GridSJ.ActiveRow.Cells(3).Activate
                                        SendKeys.Send("{F2}")
                                    End If
                                End If
                            Else
                                ' A blank code clears the code, name, unit, Cells(7), quantity and
                                ' price and sends the cursor back to Cells(0); Cells(21) and
                                ' Cells(26) keep their values.
                                GridSJ.ActiveRow.Cells(1).Value = ""
                                GridSJ.ActiveRow.Cells(2).Value = ""
                                GridSJ.ActiveRow.Cells(11).Value = ""
                                GridSJ.ActiveRow.Cells(7).Value = ""
                                GridSJ.ActiveRow.Cells(3).Value = 0
                                GridSJ.ActiveRow.Cells(4).Value = 0
                                Dim bC As Boolean = GridSJ.ActiveRow.Cells(0).Activate
                                SendKeys.Send("{F2}")
                            End If


                        ' Name entry mirrors code entry: the duplicate check is keyed on the name,
                        ' and the "nama_brg" lookup returns the code rather than the name.
                        Case "nama"
                            If GridSJ.ActiveCell.Text.Trim <> "" Then
                                Dim MyID As String = GridSJ.ActiveRow.Cells(0).Text
                                Dim ada As Boolean = False
                                Dim Mynama As String = GridSJ.ActiveRow.Cells(2).Text
                                Dim Mykode As String = GridSJ.ActiveRow.Cells(1).Text
                                For i = 0 To GridSJ.Rows.Count - 1
                                    ' Here the name is compared trimmed and Mykode untrimmed, the
                                    ' reverse of the code case.
                                    If CStr(i + 1) <> MyID And Mynama = GridSJ.Rows(i).Cells(2).Text.Trim And GridSJ.ActiveRow.Cells(1).Text.Trim = GridSJ.Rows(i).Cells(1).Text.Trim And Mykode = GridSJ.Rows(i).Cells(1).Text Then
                                        ada = True
                                        MyID = i + 1
                                        Exit For
                                    End If
                                Next

                                ' On this path a duplicate also resets Cells(21) to 0.
                                If ada = True Then
                                    GridSJ.ActiveCell.Value = ""
                                    GridSJ.ActiveRow.Cells(1).Value = ""
                                    GridSJ.ActiveRow.Cells(2).Value = ""
                                    GridSJ.ActiveRow.Cells(11).Value = ""
                                    GridSJ.ActiveRow.Cells(7).Value = ""
                                    GridSJ.ActiveRow.Cells(3).Value = 0
                                    GridSJ.ActiveRow.Cells(4).Value = 0
                                    GridSJ.ActiveRow.Cells(21).Value = 0
                                    Dim ds As DialogResult = MessageBox.Show("Sudah Input Barang Yg Sama berada pada baris " & MyID)
                                Else
                                    Dim kd_brg As String
                                    kd_brg = FTampilProdukCO(GridSJ.ActiveCell.Text, "nama_brg", FSatuanBaris())
                                    If kd_brg.Trim = "" Then
                                        Dim ds As DialogResult = MessageBox.Show("Kode Barang Tidak Ada")
                                        GridSJ.ActiveCell.Value = ""
                                        GridSJ.ActiveRow.Cells(1).Value = ""
                                        GridSJ.ActiveRow.Cells(2).Value = ""
                                        GridSJ.ActiveRow.Cells(11).Value = ""
                                        GridSJ.ActiveRow.Cells(7).Value = ""
                                        GridSJ.ActiveRow.Cells(3).Value = 0
                                        GridSJ.ActiveRow.Cells(4).Value = 0
                                    Else
                                        ' The code returned by the lookup fills Cells(1) and is
                                        ' also what PTampilCO_harga receives.
                                        GridSJ.ActiveRow.Cells(1).Value = kd_brg
                                        GridSJ.ActiveRow.Cells(21).Value = mJmlOrkg
                                        GridSJ.ActiveRow.Cells(26).Value = mJmlOrkc
                                        If GridSJ.ActiveRow.Cells(3).Value = 0 Then
                                            GridSJ.ActiveRow.Cells(4).Value = mHjual
                                        End If
                                        PTampilCO_harga(kd_brg, FSatuanBaris())
                                        Dim bC As Boolean = GridSJ.ActiveRow.Cells(3).Activate
                                        SendKeys.Send("{F2}")
                                    End If
                                End If
                            Else
                                GridSJ.ActiveRow.Cells(1).Value = ""
                                GridSJ.ActiveRow.Cells(2).Value = ""
                                GridSJ.ActiveRow.Cells(11).Value = ""
                                GridSJ.ActiveRow.Cells(7).Value = ""
                                GridSJ.ActiveRow.Cells(3).Value = 0
                                GridSJ.ActiveRow.Cells(4).Value = 0
                                Dim bC As Boolean = GridSJ.ActiveRow.Cells(0).Activate
                                SendKeys.Send("{F2}")
                            End If

                        Case "qty"
                            If GridSJ.ActiveCell.Text.Trim <> "" Then
                                Dim MyID As String = GridSJ.ActiveRow.Cells(0).Text
                                Dim Myqty As String = GridSJ.ActiveRow.Cells(3).Value
                                Dim Mynama As String = GridSJ.ActiveRow.Cells(1).Text
                                For i = 0 To GridSJ.Rows.Count - 1
                                    If CStr(i + 1) <> MyID And Myqty = GridSJ.Rows(i).Cells(3).Value And GridSJ.ActiveRow.Cells(1).Text.Trim = GridSJ.Rows(i).Cells(1).Text.Trim And Mynama = GridSJ.Rows(i).Cells(2).Text Then
                                        MyID = i + 1
                                        Exit For
                                    End If
                                Next

                                ' A filled quantity moves on to the price cell, Cells(4).
                                Dim bC As Boolean = GridSJ.ActiveRow.Cells(4).Activate
                                SendKeys.Send("{F2}")
                            Else
                                ' A blank quantity clears the code, name and price and returns to
                                ' Cells(0); the unit and Cells(7) keep their values.
                                GridSJ.ActiveRow.Cells(1).Value = ""
                                GridSJ.ActiveRow.Cells(2).Value = ""
                                GridSJ.ActiveRow.Cells(4).Value = 0
                                Dim bC As Boolean = GridSJ.ActiveRow.Cells(0).Activate
                                SendKeys.Send("{F2}")
                            End If

                        ' Each of these columns steps to a fixed next index, from hargajual to 5
                        ' on through gudang to 12; index 11, the unit, is never reached this way.
                        Case "hargajual"
                            Dim bC As Boolean = GridSJ.ActiveRow.Cells(5).Activate
                            SendKeys.Send("{F2}")
                        Case "total"
                            Dim bC As Boolean = GridSJ.ActiveRow.Cells(6).Activate
                            SendKeys.Send("{F2}")
                        Case "disc"
                            Dim bC As Boolean = GridSJ.ActiveRow.Cells(7).Activate
                            SendKeys.Send("{F2}")
                        Case "gdg"
                            Dim bC As Boolean = GridSJ.ActiveRow.Cells(8).Activate
                            SendKeys.Send("{F2}")
                        Case "unit"
                            Dim bC As Boolean = GridSJ.ActiveRow.Cells(9).Activate
                            SendKeys.Send("{F2}")
                        Case "telahproses"
                            Dim bC As Boolean = GridSJ.ActiveRow.Cells(10).Activate
                            SendKeys.Send("{F2}")
                        Case "gudang"
                            GridSJ.ActiveRow.Cells(12).Activate()
                            SendKeys.Send("{F2}")

                        Case "newline"
                            'rutin PSaved Detail Barang jika belum
                            PSavedBaris(GridSJ.ActiveRow.Index)
                            Dim ColIdx As Integer = GridSJ.ActiveCell.Column.Index
                            ' From a row that is not the last, the cursor moves to the next row's
                            ' name cell, Cells(2).
                            If GridSJ.ActiveRow.Index < GridSJ.Rows.Count - 1 Then
                                Dim bA As Boolean = GridSJ.Rows(GridSJ.ActiveRow.Index + 1).Activate
                                Dim bB As Boolean = GridSJ.ActiveRow.Cells(2).Activate
                                SendKeys.Send("{F2}")
                                SendKeys.Send("{F2}")
                                SendKeys.Send("{F2}")
                                Exit Select
                            ElseIf GridSJ.ActiveRow.Index = GridSJ.Rows.Count - 1 Then
                                ' On the last row, Cells(0)+1 becomes the new ID_DETSJ if it is
                                ' within jumlahBrg. Example: Cells(0)=4 and jumlahBrg=5 add row 5;
                                ' at Cells(0)=5 the test 6 <= 5 fails and nothing happens.
                                If GridSJ.ActiveRow.Cells(0).Value + 1 <= jumlahBrg Then
                                    Dim baris As DataRow
                                    baris = DTSJ.NewRow
                                    baris.Item("ID_DETSJ") = GridSJ.ActiveRow.Cells(0).Value + 1
                                    baris.Item("No") = FNoUrut()
                                    ' ID_JUAL starts at 0; unlike the seed row, IDBarang is not
                                    ' set here.
                                    baris.Item("ID_JUAL") = 0
                                    DTSJ.Rows.Add(baris)
                                    GridSJ.Refresh()
                                    Dim bA As Boolean = GridSJ.Rows(DTSJ.Rows.Count - 1).Activate
                                    GridSJ.ActiveRow.Cells(2).Activate()
                                    SendKeys.Send("{F2}")
                                    SendKeys.Send("{F2}")
                                    SendKeys.Send("{F2}")
                                    Exit Select
                                End If
                            End If
                    End Select
                ' Down keeps the column index; on the last row it appends a row under the same
                ' jumlahBrg cap as newline.
                Case Keys.Down
                    Dim ColIdx As Integer = GridSJ.ActiveCell.Column.Index
                    If GridSJ.ActiveRow.Index = GridSJ.Rows.Count - 1 Then
                        If GridSJ.ActiveRow.Cells(0).Value + 1 <= jumlahBrg Then
                            Dim baris As DataRow
                            baris = DTSJ.NewRow
                            baris.Item("ID_DETSJ") = GridSJ.ActiveRow.Cells(0).Value + 1
                            baris.Item("No") = FNoUrut()
                            baris.Item("ID_JUAL") = 0
                            DTSJ.Rows.Add(baris)
                            GridSJ.Refresh()
                            GridSJ.Rows(DTSJ.Rows.Count - 1).Activate()
                            ' The new row is entered at the same column the cursor left.
                            Dim bA As Boolean = GridSJ.ActiveRow.Cells(ColIdx).Activate
                            SendKeys.Send("{F2}")
                            Exit Select
                        End If
                    ElseIf GridSJ.ActiveRow.Index < GridSJ.Rows.Count - 1 Then
                        Dim bA As Boolean = GridSJ.Rows(GridSJ.ActiveRow.Index + 1).Activate
                        Dim bB As Boolean = GridSJ.ActiveRow.Cells(ColIdx).Activate
                        SendKeys.Send("{F2}")
                        Exit Select
                    Else
                        Exit Select
                    End If

                Case Keys.Up
                    Dim ColIdx As Integer = GridSJ.ActiveCell.Column.Index
                    ' Up keeps the column; on the first row it does nothing.
                    If GridSJ.ActiveRow.Index > 0 Then
                        Dim bA As Boolean = GridSJ.Rows(GridSJ.ActiveRow.Index - 1).Activate
                        GridSJ.ActiveRow.Cells(ColIdx).Activate()
                        SendKeys.Send("{F2}")
                        Exit Select
                    Else
                        Exit Select
                    End If

                Case Keys.F2
                    ' Any exception in the browse is swallowed by the empty Catch, so cells after
                    ' the failing line keep their old values and the DataChanged check below still
                    ' runs.
                    Try
                        Dim ColIdx = GridSJ.ActiveCell.Column.Index
                        Select Case ColIdx

                            Case 1
                                ' The FBrw result replaces the cell value, searching "kode_baru"
                                ' from the text already typed.
                                GridSJ.ActiveCell.Value = FBrw("kode_baru", GridSJ.ActiveCell.Text)
                                If Not bbrgCo Then
                                    GridSJ.ActiveRow.Cells(21).Value = KodeCo
                                    If Not IsNumeric(JmlOrkg) Then JmlOrkg = 0
                                    GridSJ.ActiveRow.Cells(3).Value = JmlOrkg
                                    ' Cells(22) is JmlOrkg times JmlOrkc, e.g. 3 and 12 give 36;
                                    ' JmlOrkc is not forced to a number, so a non-numeric value
                                    ' throws into the Catch before Cells(22) and the later cells
                                    ' are written.
                                    GridSJ.ActiveRow.Cells(22).Value = JmlOrkg * JmlOrkc
                                    GridSJ.ActiveRow.Cells(11).Value = IdSatuanCo
                                    GridSJ.ActiveRow.Cells(25).Value = JmlOrkc
                                    GridSJ.ActiveRow.Cells(9).Value = Fsatuan1
                                    GridSJ.ActiveRow.Cells(8).Value = Fsatuan2
                                    If Not IsNumeric(Hjual) Then Hjual = 0
                                    GridSJ.ActiveRow.Cells(4).Value = Hjual
                                    ' The price lookup gets the browsed code and the unit just
                                    ' written to Cells(11).
                                    PTampilCO_harga(GridSJ.ActiveCell.Text, GridSJ.ActiveRow.Cells(11).Value)
                                End If

                            Case 2
                                ' The name column fills the row the same way, but the price lookup
                                ' gets KodeCo because the active cell now holds a name.
                                GridSJ.ActiveCell.Value = FBrw("nama_brg", GridSJ.ActiveCell.Text)
                                If Not bbrgCo Then
                                    GridSJ.ActiveRow.Cells(21).Value = KodeCo
                                    If Not IsNumeric(JmlOrkg) Then JmlOrkg = 0
                                    GridSJ.ActiveRow.Cells(3).Value = JmlOrkg
                                    GridSJ.ActiveRow.Cells(22).Value = JmlOrkg * JmlOrkc
                                    GridSJ.ActiveRow.Cells(11).Value = IdSatuanCo
                                    GridSJ.ActiveRow.Cells(25).Value = JmlOrkc
                                    GridSJ.ActiveRow.Cells(9).Value = Fsatuan1
                                    GridSJ.ActiveRow.Cells(8).Value = Fsatuan2
                                    If Not IsNumeric(Hjual) Then Hjual = 0
                                    GridSJ.ActiveRow.Cells(4).Value = Hjual
                                    PTampilCO_harga(KodeCo, GridSJ.ActiveRow.Cells(11).Value)
                                End If

                            Case 3
                                ' Column 3 browses "idgudang"; while bbrgCo is False, JmlOrkg goes
                                ' to Cells(1) and JmlOrkc to Cells(4), the latter only when
                                ' numeric.
                                GridSJ.ActiveCell.Value = FBrw("idgudang", GridSJ.ActiveCell.Text)
                                If Not bbrgCo Then
                                    GridSJ.ActiveRow.Cells(21).Value = KodeCo
                                    GridSJ.ActiveRow.Cells(1).Value = JmlOrkg
                                    If IsNumeric(JmlOrkc) Then GridSJ.ActiveRow.Cells(4).Value = JmlOrkc
                                End If

                        End Select

                    Catch ex As Exception

                    End Try

                    ' This runs for every column, even after a swallowed exception, but only while
                    ' the row has unsaved changes.
                    If GridSJ.ActiveRow.DataChanged Then
                        If GridSJ.ActiveRow.Cells(0).Value = 1 Then
                            If transOH = 0 And nLock <> "Edited" Then
                                TBarMgr.Tools("SAVE").SharedProps.Enabled = True
                            End If
                        Else
                            ' A row whose Cells(0) is not 1 is set to 1 before SAVE is enabled, so
                            ' it is tested against transOH from then on.
                            If transOHBaru = 0 And nLock <> "Edited" Then
                                GridSJ.ActiveRow.Cells(0).Value = 1
                                TBarMgr.Tools("SAVE").SharedProps.Enabled = True
                            End If
                        End If

                        ' The unit, class price row, totals and stock refresh only for columns 1
                        ' and 19.
                        If GridSJ.ActiveCell.Column.Index = 1 Or GridSJ.ActiveCell.Column.Index = 19 Then
                            PUnit(GridSJ.ActiveRow.Cells(16).Text.Trim)
                            Try
                                ' With no class in Cells(18), the first myTB1 row supplies both
                                ' Cells(15) and Cells(14). With a class but no matching row, the
                                ' code falls back to the same first row.
                                If GridSJ.ActiveRow.Cells(18).Text.Trim = "" Then
                                    If myTB1.Rows.Count > 0 Then
                                        GridSJ.ActiveRow.Cells(15).Value = myTB1.Rows(0).Item(0)
                                        GridSJ.ActiveRow.Cells(14).Value = myTB1.Rows(0).Item(1)
                                    End If
                                Else
                                    If myTB1.Rows.Count > 0 Then
                                        Dim bnLan As Boolean = False
                                        ' Single quotes are doubled so a class containing an
                                        ' apostrophe still forms a valid filter; rows are sorted
                                        ' by total ascending and only the first is used, Item(0)
                                        ' into Cells(15) and Item(1) into Cells(14).
                                        For Each row As DataRow In myTB1.Select("kelas_bhrg='" & GridSJ.ActiveRow.Cells(18).Text.Trim.Replace("'", "''") & "'", "total")
                                            GridSJ.ActiveRow.Cells(15).Value = row.Item(0)
                                            GridSJ.ActiveRow.Cells(14).Value = row.Item(1)
                                            bnLan = True
                                            Exit For
                                        Next
                                        If Not bnLan Then
                                            If myTB1.Rows.Count > 0 Then
                                                GridSJ.ActiveRow.Cells(15).Value = myTB1.Rows(0).Item(0)
                                                GridSJ.ActiveRow.Cells(14).Value = myTB1.Rows(0).Item(1)
                                            End If
                                        End If
                                    End If

                                End If
                            Catch ex As Exception

                            End Try
                            ' The totals are recomputed from the price after Cells(14) and
                            ' Cells(15) are set, then the stock is checked; an error in the class
                            ' lookup is swallowed, so both still run.
                            P_total("hargajual")
                            PValStok()
                        End If
                    End If

                Case Keys.F10
                    If GridSJ.ActiveCell.Column.Index = 1 Then
                        ' The browse result is discarded, so F10 does not change the cell here.
                        FBrw("br_fak_det_sj", GridSJ.ActiveCell.Text)
                    End If
            End Select
        End If
    End Sub

    ' The active row's unit, Cells(11), as the Integer the product lookups take; an empty unit is 0.
    Private Function FSatuanBaris() As Integer
        Dim v As Object = GridSJ.ActiveRow.Cells(11).Value
        ' DBNull or blank text gives 0, and so does Nothing, since Trim turns Nothing into an
        ' empty string; "3" gives 3, while non-numeric text such as "pcs" throws
        ' InvalidCastException back to the caller.
        Return If(IsDBNull(v) OrElse Trim(CStr(v)) = "", 0, CType(v, Integer))
    End Function
End Class
