' Drives keyboard navigation and cell editing in the GrdPO grid, and caps the quantity typed into
' a row against a stock balance. Grid key releases move focus between editable cells and send F2
' through SendKeys so the newly active cell opens for editing. Leaving the Harga column hands the
' row to PSavedBaris and then moves to the next row. PValStok reads the active row's Stok, Qtypcs,
' SatuanCek and Qty_tmp cells and writes a capped Qtypcs back into the same row.
Imports WELTEVIK.clsDataSetTableAdapters
Imports System.Data.SqlClient
Imports Infragistics.Win.Misc
Imports Infragistics.Win.UltraWinGrid
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Partial Public Class FrmPOR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Although named KeyDown, this is wired to KeyUp, so it acts after the key is released. Each
    ''' branch moves focus with Activate and then queues F2 keystrokes.
    ''' </summary>
    Private Sub GrdPO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdPO.KeyUp
        ' Only Enter and Right act here, because KeyCode drops modifiers while KeyData keeps
        ' them. The Down and Up cases fire only when Down or Up is pressed with a modifier.
        If e.KeyData <> Keys.Up And e.KeyData <> Keys.Down Then
            ' Every branch below reads ActiveCell or ActiveRow, so nothing happens without an
            ' active cell.
            If IsNothing(GrdPO.ActiveCell) Then Exit Sub

            Select Case e.KeyCode
                Case Keys.Enter, Keys.Right
                    ' For each listed column, the cell with the matching key is activated and F2
                    ' is sent so typing continues in edit mode.
                    Select Case GrdPO.ActiveCell.Column.ToString
                        Case "Nama Item"
                            Dim x As Boolean = GrdPO.ActiveRow.Cells("Namaitem").Activate
                            SendKeys.Send("{F2}")
                        Case "Customer"
                            Dim x As Boolean = GrdPO.ActiveRow.Cells("Customer").Activate
                            SendKeys.Send("{F2}")
                        Case "Tgl Msk"
                            Dim x As Boolean = GrdPO.ActiveRow.Cells("tglmsk").Activate
                            SendKeys.Send("{F2}")
                        Case "Qty BCF"
                            Dim x As Boolean = GrdPO.ActiveRow.Cells("QtyBCF").Activate
                            SendKeys.Send("{F2}")
                        Case "Qty KG"
                            Dim x As Boolean = GrdPO.ActiveRow.Cells("qtykg").Activate
                            SendKeys.Send("{F2}")
                        Case "Qty Pcs"
                            Dim x As Boolean = GrdPO.ActiveRow.Cells("qtypcs").Activate
                            SendKeys.Send("{F2}")
                        Case "Harga"
                            ' The DBNull test comes first and OrElse short-circuits, so the
                            ' empty-string comparison only runs on a non-null value. Phitung1 is
                            ' called only when the item name is blank.
                            If GrdPO.ActiveRow.Cells("namaitem").Value Is DBNull.Value OrElse GrdPO.ActiveRow.Cells("Namaitem").Value = "" Then
                                Phitung1("Item")
                            End If

                            ' The current row goes to PSavedBaris before focus leaves it.
                            PSavedBaris(GrdPO.ActiveRow.Index)
                            Dim x44 As Integer = GrdPO.ActiveCell.Column.Index
                            ' Except on the last row, focus moves to column index 1 of the next
                            ' row. On the last row, focus stays where it is.
                            If GrdPO.ActiveRow.Index < GrdPO.Rows.Count - 1 Then

                                Dim x As Boolean = GrdPO.Rows(GrdPO.ActiveRow.Index + 1).Activate
                                Dim y = GrdPO.ActiveRow.Cells(1).Activate
                                SendKeys.Send("{F2}")
                                SendKeys.Send("{F2}")
                                SendKeys.Send("{F2}")

                            Else
                                Dim x As Integer = GrdPO.ActiveRow.Index
                                Dim y As Integer = GrdPO.Rows.Count - 1
                            End If
                            Exit Sub
                    End Select

                Case Keys.Down
                    Dim kolom As Integer = GrdPO.ActiveCell.Column.Index
                    ' With 5 rows and the active row at index 3, index 3 < 4, so row 4 gets the
                    ' same column index and F2.
                    If GrdPO.ActiveRow.Index <> GrdPO.Rows.Count - 1 AndAlso GrdPO.ActiveRow.Index < GrdPO.Rows.Count - 1 Then
                        Dim x As Boolean = GrdPO.Rows(GrdPO.ActiveRow.Index + 1).Activate
                        Dim y As Boolean = GrdPO.ActiveRow.Cells(kolom).Activate
                        SendKeys.Send("{F2}")
                    End If

                Case Keys.Up
                    Dim kolom As Integer = GrdPO.ActiveCell.Column.Index
                    ' Row 0 has no row above it, so Up does nothing there.
                    If GrdPO.ActiveRow.Index > 0 Then
                        GrdPO.Rows(GrdPO.ActiveRow.Index - 1).Activate()
                        Dim x As Boolean = GrdPO.ActiveRow.Cells(kolom).Activate
                        SendKeys.Send("{F2}")
                    End If
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Caps Qtypcs on the active row depending on Stok. Any exception, such as a missing active
    ''' row, is caught and ignored, which leaves the row unchanged.
    ''' </summary>
    Public Sub PValStok()
        ' Commits the pending cell edit so the comparisons read what was just typed.
        GrdPO.UpdateData()
        Dim X As New WELTEVIKTra
        Try

            ' For IN, Qtypcs can be at most SatuanCek. A larger value is clamped, and the message
            ' shows the clamped figure.
            If GrdPO.ActiveRow.Cells("Stok").Value = "IN" Then
                If GrdPO.ActiveRow.Cells("Qtypcs").Value > GrdPO.ActiveRow.Cells("SatuanCek").Value Then
                    GrdPO.ActiveRow.Cells("Qtypcs").Value = GrdPO.ActiveRow.Cells("SatuanCek").Value
                    MessageBox.Show("Qty tidak boleh lebih dari saldo qty= " & GrdPO.ActiveRow.Cells("Qtypcs").Value)
                End If


            ElseIf GrdPO.ActiveRow.Cells("Stok").Value = "NOS" Then
                If GrdPO.ActiveRow.Cells("Qtypcs").Value > GrdPO.ActiveRow.Cells("SatuanCek").Value Then


                    ' For NOS, only the amount above Qty_tmp counts against SatuanCek. With
                    ' SatuanCek 10 and Qty_tmp 4, a Qtypcs of 20 gives 16 > 10, so it becomes 14.
                    ' A Qtypcs of 12 gives 8 and is kept.
                    If (GrdPO.ActiveRow.Cells("Qtypcs").Value - GrdPO.ActiveRow.Cells("Qty_tmp").Value) > GrdPO.ActiveRow.Cells("SatuanCek").Value Then

                        GrdPO.ActiveRow.Cells("Qtypcs").Value = GrdPO.ActiveRow.Cells("Qty_tmp").Value + GrdPO.ActiveRow.Cells("SatuanCek").Value
                        Dim resut As DialogResult = MessageBox.Show("Qty tidak boleh lebih dari saldo qty= " & GrdPO.ActiveRow.Cells("Qty_tmp").Value + GrdPO.ActiveRow.Cells("SatuanCek").Value)

                    End If

                End If


            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
