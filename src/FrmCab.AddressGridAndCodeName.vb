' Drives keyboard editing on the address grid and two text boxes of the form. In GridAddr, key
' releases move the active cell between the ADDRESS_ID, ADDRESS_TYPE and ADDRESS columns and
' between rows, with SendKeys queueing Enter presses. When the cursor runs past the last row, a
' new DtAddr row is appended, and the grid is refreshed before the new row is activated. Typing in
' TBoxNama enables the rollback toolbar once its text differs from StatucString. TBoxKode is reset
' to Kode whenever AddAbl is False.
Partial Public Class FrmCab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Baseline text that TBoxNama is compared with on each key release; while the two match, the
    ''' rollback toolbar is left as it is.
    ''' </summary>
    Dim StatucString As String

    Private Sub GridAddr_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridAddr.KeyUp
        Dim a As String
        ' Or and And here do not short-circuit, so both sides are always evaluated; this branch is
        ' taken for two specific KeyData values or whenever no cell is active.
        If e.KeyData = 147999 Or e.KeyData = 147998 Or IsNothing(GridAddr.ActiveCell) Then
            ' A first row is seeded only when the grid is completely empty; with rows present and
            ' no active cell, nothing happens.
            If IsNothing(GridAddr.ActiveCell) And GridAddr.Rows.Count = 0 Then
                Dim drinsert As DataRow = DtAddr.NewRow
                drinsert.Item("ADDRESS_ID") = "0"
                drinsert.Item("ADDRESS_TYPE") = "0"
                drinsert.Item("ADDRESS") = "-"
                DtAddr.Rows.Add(drinsert)
                ' The refresh comes before activation so that the new DtAddr row exists in
                ' GridAddr.Rows at index Count - 1.
                GridAddr.Refresh()
                GridAddr.Rows(DtAddr.Rows.Count - 1).Activate()
                GridAddr.ActiveRow.Cells("ADDRESS_ID").Activate()
                ' SendKeys queues an Enter keystroke to whichever control has focus, so a later
                ' key release can raise this handler again.
                SendKeys.Send("{Enter}")
            End If
        Else
            Select Case e.KeyCode
                Case Keys.Enter, Keys.Up
                    ' The column text is lowercased, so the case labels below match regardless of
                    ' the column's casing.
                    Select Case GridAddr.ActiveCell.Column.ToString.ToLower()
                        Case "address_id"
                            GridAddr.ActiveRow.Cells("ADDRESS_ID").Activate()
                            SendKeys.Send("{Enter}")
                        Case "address_type"
                            ' A blank type is stored as an empty string and the cursor moves on to
                            ' ADDRESS without any duplicate check.
                            If GridAddr.ActiveCell.Text.Trim <> "" Then
                                a = GridAddr.ActiveRow.Cells(1).Text
                                Dim info As Boolean
                                info = False
                                Dim nilaimasuk As String = GridAddr.ActiveRow.Cells(2).Text
                                ' Scans every row for the same trimmed Cells(2) text as the active
                                ' row. The active row itself is skipped. Example: if another row 1
                                ' holds the same value, the message names 1.
                                For j As Integer = 0 To GridAddr.Rows.Count - 1
                                    If j <> GridAddr.ActiveRow.Index And nilaimasuk = GridAddr.Rows(j).Cells(2).Text.Trim Then
                                        info = True
                                        a = CStr(j + 1)
                                        Exit For
                                    End If
                                Next
                                If info = True Then
                                    ' On a duplicate the entered value is cleared and the cursor
                                    ' stays in the same cell, so the user must enter another
                                    ' value.
                                    GridAddr.ActiveCell.Value = ""
                                    MessageBox.Show("Urutan yang dimasukkan Duplicate dengan urutan ke - " & a)
                                Else
                                    GridAddr.ActiveRow.Cells("ADDRESS").Activate()
                                    SendKeys.Send("{Enter}")
                                End If
                            Else
                                GridAddr.ActiveRow.Cells("ADDRESS_TYPE").Value = ""
                                GridAddr.ActiveRow.Cells("ADDRESS").Activate()
                                SendKeys.Send("{Enter}")
                            End If
                        Case "address"
                            GridAddr.ActiveRow.Cells("ADDRESS").Activate()
                            SendKeys.Send("{Enter}")
                        Case Else
                            ' Any other column moves to the next row's ADDRESS_ID when one exists;
                            ' on the last row a new row is appended first.
                            Dim idx As Integer = GridAddr.ActiveCell.Column.Index
                            If GridAddr.ActiveRow.Index < GridAddr.Rows.Count - 1 Then
                                GridAddr.Rows(GridAddr.ActiveRow.Index + 1).Activate()
                                GridAddr.ActiveRow.Cells("ADDRESS_ID").Activate()
                                SendKeys.Send("{Enter}")
                                SendKeys.Send("{Enter}")
                                SendKeys.Send("{Enter}")
                            ElseIf GridAddr.ActiveRow.Index = (GridAddr.Rows.Count - 1) Then
                                Dim drinsert As DataRow = DtAddr.NewRow
                                ' The new id is the active row's ADDRESS_ID plus one; for example,
                                ' a seeded row holding "0" yields 1 under VB's late-bound
                                ' string-to-number conversion.
                                drinsert.Item("ADDRESS_ID") = GridAddr.ActiveRow.Cells("ADDRESS_ID").Value + 1
                                drinsert.Item("ADDRESS_TYPE") = "0"
                                drinsert.Item("ADDRESS") = FNoUrut()
                                DtAddr.Rows.Add(drinsert)
                                GridAddr.Refresh()
                                GridAddr.Rows(DtAddr.Rows.Count - 1).Activate()
                                GridAddr.ActiveRow.Cells("ADDRESS_ID").Activate()
                                SendKeys.Send("{Enter}")
                                SendKeys.Send("{Enter}")
                                SendKeys.Send("{Enter}")
                            End If
                    End Select
                Case Keys.Right
                    ' Right moves down one row and keeps the same column index; on the last row it
                    ' appends a row first, so with 3 rows and the cursor at index 2, a fourth row
                    ' is added and activated.
                    Dim idx As Integer = GridAddr.ActiveCell.Column.Index
                    If GridAddr.ActiveRow.Index = (GridAddr.Rows.Count - 1) Then
                        Dim drinsert As DataRow = DtAddr.NewRow
                        drinsert.Item("ADDRESS_ID") = GridAddr.ActiveRow.Cells("ADDRESS_ID").Value + 1
                        drinsert.Item("ADDRESS_TYPE") = "0"
                        drinsert.Item("ADDRESS") = FNoUrut()
                        DtAddr.Rows.Add(drinsert)
                        GridAddr.Refresh()
                        GridAddr.Rows(DtAddr.Rows.Count - 1).Activate()
                        ' idx is captured before the new row is activated, so the cursor lands in
                        ' the same column it left.
                        GridAddr.ActiveRow.Cells(idx).Activate()
                        SendKeys.Send("{Enter}")
                    ElseIf GridAddr.ActiveRow.Index < GridAddr.Rows.Count - 1 Then
                        GridAddr.Rows(GridAddr.ActiveRow.Index + 1).Activate()
                        GridAddr.ActiveRow.Cells(idx).Activate()
                        SendKeys.Send("{Enter}")
                    End If
                Case Keys.Left
                    Dim idx As Integer = GridAddr.ActiveCell.Column.Index
                    ' Left moves up one row in the same column and does nothing at row 0.
                    If GridAddr.ActiveRow.Index > 0 Then
                        GridAddr.Rows(GridAddr.ActiveRow.Index - 1).Activate()
                        GridAddr.ActiveRow.Cells(idx).Activate()
                        SendKeys.Send("{Enter}")
                    End If
            End Select
        End If
    End Sub

    Private Sub TBoxKode_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxKode.KeyUp
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to TBoxNama, and Enter in TBoxNama moves focus back, so the two
            ' boxes alternate.
            TBoxNama.Focus()
        End If
    End Sub

    Dim AutoNo As Boolean
    Private Sub TBoxKode_TextChanged(sender As Object, e As EventArgs) Handles TBoxKode.TextChanged
        ' The code is locked unless AddAbl is set, and any edit is reverted to Kode. The
        ' reassignment raises TextChanged again, which then matches Kode and stops.
        If AddAbl = False And TBoxKode.Text <> Kode Then
            ErrProv.SetError(TBoxKode, "Kode tidak boleh diubah")
            TBoxKode.Text = Kode
            TBoxKode.Focus()
        End If
    End Sub

    Private Sub TBoxNama_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TBoxNama.KeyUp
        Select Case e.KeyCode
            Case Keys.Escape
                ' Escape moves focus to DTPtgl instead of cycling back to the code box.
                DTPtgl.Focus()
            Case Keys.Enter
                TBoxKode.Focus()
            Case Else
                ' Only keys other than Escape and Enter reach this check, and this handler only
                ' ever enables the rollback tool, never disables it.
                If TBoxNama.Text <> StatucString Then
                    ' In add mode the tool is gated on IsHome being 0; otherwise it is gated on
                    ' IsHomeEdit being 0.
                    If AddAbl = True Then
                        If IsHome = 0 Then
                            TBarMgr.Tools.Item("RollbackToolbar").SharedProps.Enabled = True
                        End If
                    Else
                        If IsHomeEdit = 0 Then
                            TBarMgr.Tools.Item("RollbackToolbar").SharedProps.Enabled = True
                        End If
                    End If
                End If
        End Select

    End Sub
End Class
