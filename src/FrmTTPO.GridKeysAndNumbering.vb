' Handles keyboard navigation in the GridFak grid and computes the next sequence number from
' DTFak. Arrow keys move the active cell between the "tandai", "sisa" and "bayar" columns and
' between rows. Each move is followed by a queued Enter keystroke, so the grid processes it on the
' newly active cell.
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
Partial Public Class FrmTTPO
    Inherits System.Windows.Forms.Form

    Private Sub GridFak_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles GridFak.KeyUp
        ' Returns when no cell is active, because every branch below reads ActiveCell and
        ' ActiveRow.
        If e.KeyData = Keys.Enter Or e.KeyData = Keys.Return Or IsNothing(GridFak.ActiveCell) Then Exit Sub
        Select Case e.KeyCode
            Case Keys.Down
                ' Pressing Down in "tandai" or "sisa" jumps to "bayar" in the same row; Down in
                ' any other column is ignored.
                Select Case GridFak.ActiveCell.Column.ToString.ToLower
                    Case "tandai" : GoTo AktifGrid
                    Case "sisa" : GoTo AktifGrid
                    Case Else : Exit Sub
                End Select
AktifGrid:
                GridFak.ActiveRow.Cells("bayar").Activate()
                ' SendKeys queues the keystroke to the focused control, so it is handled after
                ' this event returns.
                SendKeys.Send("{ENTER}")
            Case Keys.Up
                Select Case GridFak.ActiveCell.Column.ToString.ToLower
                    Case "tandai" : GoTo AktifGrid1
                    Case "sisa" : GoTo AktifGrid1
                    ' This single-line If covers every statement after Then. On row 0 the If does
                    ' nothing and control falls through to AktifGrid1, which reactivates "bayar"
                    ' in the same row.
                    Case "bayar" : If GridFak.ActiveRow.Index > 0 Then GridFak.Rows(GridFak.ActiveRow.Index - 1).Activate() : GridFak.ActiveRow.Cells("tandai").Activate() : SendKeys.Send("{ENTER}") : Exit Sub
                    Case Else : Exit Sub
                End Select
AktifGrid1:
                GridFak.ActiveRow.Cells("bayar").Activate()
                SendKeys.Send("{ENTER}")
            Case Keys.Enter
                Select Case GridFak.ActiveCell.Column.ToString.ToLower
                    Case "bayar" : GoTo NextCol
                    Case Else : Exit Sub
                End Select
NextCol:
                Dim iCol As Integer = GridFak.ActiveCell.Column.Index
                ' Stops on the last row: with 3 rows, index 2 is not less than 2, so nothing
                ' moves.
                If GridFak.ActiveRow.Index < GridFak.Rows.Count - 1 Then
                    GridFak.Rows(GridFak.ActiveRow.Index + 1).Activate()
                    GridFak.ActiveRow.Cells("tandai").Activate()
                    SendKeys.Send("{ENTER}")
                    SendKeys.Send("{DOWN}")
                    SendKeys.Send("{ENTER}")
                End If
            Case Keys.Right
                Dim iCol As Integer = GridFak.ActiveCell.Column.Index
                ' Right moves down one row while keeping the same column index.
                If GridFak.ActiveRow.Index < GridFak.Rows.Count - 1 Then
                    GridFak.Rows(GridFak.ActiveRow.Index + 1).Activate()
                    GridFak.ActiveRow.Cells(iCol).Activate()
                    SendKeys.Send("{ENTER}")
                End If
            Case Keys.Left
                Dim iCol As Integer = GridFak.ActiveCell.Column.Index
                ' Left moves up one row in the same column and does nothing on the first row.
                If GridFak.ActiveRow.Index > 0 Then
                    GridFak.Rows(GridFak.ActiveRow.Index - 1).Activate()
                    GridFak.ActiveRow.Cells(iCol).Activate()
                    SendKeys.Send("{ENTER}")
                End If
            Case Keys.Up
                Select Case GridFak.ActiveCell.Column.ToString.ToLower
                    Case "tandai" : GoTo AktifGrid10
                    Case "bayar" : If GridFak.ActiveRow.Index > 0 Then GoTo AktifGrid11
                    Case Else : Exit Sub
                End Select
AktifGrid10:
                GridFak.ActiveRow.Cells("bayar").Activate()
                SendKeys.Send("{ENTER}")
                Exit Sub
AktifGrid11:
                GridFak.Rows(GridFak.ActiveRow.Index - 1).Activate()
                GridFak.ActiveRow.Cells("tandai").Activate()
                SendKeys.Send("{ENTER}")
        End Select
    End Sub

    ''' <summary>
    ''' Returns one more than the largest "No Urut" value: for values 1, 4 and 2 it returns 5. With
    ''' no grid rows, or an empty DTFak, it returns 2.
    ''' </summary>
    Function FNoUrut() As Integer
        Dim _Urutan As Integer = 1
        If GridFak.Rows.Count > 0 Then
            ' The empty filter keeps all rows, and the descending sort puts the largest number
            ' first; the loop reads only that row.
            Dim drow() As DataRow = DTFak.Select("", "No Urut DESC")
            For a As Integer = 0 To drow.Length - 1
                _Urutan = drow(a).Item("No Urut")
                Exit For
            Next

        End If
        _Urutan = _Urutan + 1
        Return _Urutan
    End Function
End Class
