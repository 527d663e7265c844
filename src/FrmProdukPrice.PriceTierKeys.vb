' Keyboard and mouse handlers for the GrdHarga grid create new price rows in DtHarga and move the
' active cell between columns and rows. A row is only ever added by appending to DtHarga; each
' time, the handler refreshes the grid, activates the last grid row and picks a cell there, so the
' grid rows are expected to follow the order of DtHarga's rows. Each move ends with an F2
' keystroke sent to the focused control so that the newly activated cell is opened for editing.
' Row numbering is shared through FNoUrut for the Urut column.
Partial Public Class FrmProdukPrice
    Inherits System.Windows.Forms.Form

    Private Sub GrdHarga_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdHarga.KeyUp
        Dim nRow As DataRow
        
        Try
            ' Insert or the numeric-pad Add key, or having no active cell, takes this branch, but
            ' a row is only added when the grid is also empty. Since Or is not short-circuiting,
            ' all three tests run every time.
            If e.KeyData = Keys.Insert Or e.KeyData = Keys.Add Or IsNothing(GrdHarga.ActiveCell) Then
                If IsNothing(GrdHarga.ActiveCell) And GrdHarga.Rows.Count = 0 Then
                    nRow = DtHarga.NewRow
                    nRow("Nama") = ""
                    nRow("NamaItem") = ""
                    nRow("Sku") = ""
                    nRow("Harga") = 0
                    nRow("HPP") = 0
                    ' The first row added from the keyboard gets Urut 1 directly, while the mouse
                    ' handler uses FNoUrut for the same case.
                    nRow("Urut") = 1
                    nRow("NoID") = 0
                    nRow("Status") = 0
                    DtHarga.Rows.Add(nRow)
                    GrdHarga.Refresh()
                    GrdHarga.Rows(DtHarga.Rows.Count - 1).Activate()
                    GrdHarga.ActiveRow.Cells("Nama").Activate()
                    SendKeys.Send("{F2}")
                End If
            Else
                Select Case e.KeyCode
                    ' Up walks rightwards along one row: Nama, NamaItem, SKU, Harga, then HPP.
                    Case Keys.Up  'Jika tombol panah atas di tekan
                        'get the active cells column index, focus row index
                        Dim ColAct As String = GrdHarga.ActiveCell.Column.ToString.ToLower
                        Select Case ColAct
                            Case "nama"
                                GrdHarga.ActiveRow.Cells("NamaItem").Activate()
                                SendKeys.Send("{F2}")
                            Case "namaitem"
                                GrdHarga.ActiveRow.Cells("SKU").Activate()
                                SendKeys.Send("{F2}")
                            Case "sku"
                                GrdHarga.ActiveRow.Cells("Harga").Activate()
                                SendKeys.Send("{F2}")
                            Case "harga"
                                GrdHarga.ActiveRow.Cells("HPP").Activate()
                                SendKeys.Send("{F2}")
                            ' From HPP the cursor moves to the Urut cell of the next row. On the
                            ' last row, a new row is appended first.
                            Case "hpp"
                                Dim TUrut As Integer = GrdHarga.ActiveCell.Column.Index
                                If GrdHarga.ActiveRow.Index < GrdHarga.Rows.Count - 1 Then 'jika active rows index nya tidak sama dengan total rows.count - 1 nya (atau jika jumlah table lebih besar dari jumlah rows nya)
                                    GrdHarga.Rows(GrdHarga.ActiveRow.Index + 1).Activate() 'maka active sel bergerak ke index bawah (+1 rows)
                                    GrdHarga.ActiveRow.Cells("urut").Activate()
                                    SendKeys.Send("{F2}")
                                ElseIf GrdHarga.ActiveRow.Index = GrdHarga.Rows.Count - 1 Then
                                    nRow = DtHarga.NewRow
                                    ' The new row's Nama is the current row's Nama plus one, so a
                                    ' row with Nama 3 is followed by one with Nama 4.
                                    nRow("Nama") = GrdHarga.ActiveRow.Cells("Nama").Value + 1
                                    nRow("NamaItem") = ""
                                    nRow("Sku") = ""
                                    nRow("Harga") = 0
                                    nRow("HPP") = 0
                                    nRow("Urut") = FNoUrut()
                                    nRow("NoID") = 0
                                    nRow("Status") = 0
                                    DtHarga.Rows.Add(nRow)
                                    GrdHarga.Refresh()
                                    GrdHarga.Rows(DtHarga.Rows.Count - 1).Activate() 'Maka active cell berpindah ke baris bertambah nya di akhir
                                    GrdHarga.ActiveRow.Cells("urut").Activate()
                                    SendKeys.Send("{F2}")
                                End If
                            Case Else
                        End Select
                    Case Keys.Enter
                        'get the active cells column index, focus row index
                        Dim TUrut As Integer = GrdHarga.ActiveCell.Column.Index
                        ' Enter on the last row appends a new row. Enter on any other row just
                        ' moves down one row.
                        If GrdHarga.ActiveRow.Index = GrdHarga.Rows.Count - 1 Then
                            nRow = DtHarga.NewRow
                            nRow("Nama") = GrdHarga.ActiveRow.Cells("Nama").Value + 1
                            nRow("NamaItem") = ""
                            nRow("Sku") = ""
                            nRow("Harga") = 0
                            nRow("HPP") = 0
                            nRow("Urut") = FNoUrut()
                            nRow("NoID") = 0
                            nRow("Status") = 0
                            DtHarga.Rows.Add(nRow)

                            GrdHarga.Refresh()
                            GrdHarga.Rows(DtHarga.Rows.Count - 1).Activate() 'Maka active cell berpindah ke baris bertambah nya di akhir
                            GrdHarga.ActiveRow.Cells(TUrut).Activate()
                            SendKeys.Send("{F2}")

                        ElseIf GrdHarga.ActiveRow.Index < GrdHarga.Rows.Count - 1 Then
                            GrdHarga.Rows(GrdHarga.ActiveRow.Index + 1).Activate()
                            GrdHarga.ActiveRow.Cells(TUrut).Activate()
                            SendKeys.Send("{F2}")
                        End If

                    ' Down moves to the row above. Nothing happens on row 0, so the cursor never
                    ' goes above the first row.
                    Case Keys.Down
                        'get the active cells column index, focus row index
                        Dim TUrut As Integer = GrdHarga.ActiveCell.Column.Index
                        ' The test on the index keeps Rows(Index - 1) from being asked for row -1.
                        If GrdHarga.ActiveRow.Index > 0 Then 'kalo active cell index nya lebih besar dari 0 (bukan yang paling pertama)
                            GrdHarga.Rows(GrdHarga.ActiveRow.Index - 1).Activate() 'maka active cell bergerak ke index di atas (-1 rows)
                            GrdHarga.ActiveRow.Cells(TUrut).Activate()
                            SendKeys.Send("{F2}")
                        End If
                End Select
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub GrdHarga_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrdHarga.MouseClick


        Dim nRow As DataRow


        ' Clicking only does something when the grid has no rows. In that case it seeds one blank
        ' row, numbers it with FNoUrut and opens its Nama cell for editing.
        If GrdHarga.Rows.Count = 0 Then
            nRow = DtHarga.NewRow
            nRow("Nama") = ""
            nRow("NamaItem") = ""
            nRow("Sku") = ""
            nRow("Harga") = 0
            nRow("HPP") = 0
            nRow("Urut") = FNoUrut()
            nRow("NoID") = 0
            nRow("Status") = 0
            DtHarga.Rows.Add(nRow)

            GrdHarga.Refresh()
            ' Row 0 can be used directly here, because the grid was empty before this row was
            ' added.
            GrdHarga.Rows(0).Activate()
            GrdHarga.ActiveRow.Cells("Nama").Activate()
            SendKeys.Send("{F2}")
        End If

    End Sub
End Class
