' Keeps a payment grid (GrdAR) and its totals consistent as rows are paid. The cell button handler
' adjusts the row's bayar and bSelected values and toggles the save toolbar button, then calls
' phitung1. phitung1 recomputes the active row's sisa from nilai and bayar. It then sums nilai and
' bayar over all rows into CEdtTotal and CEdtBayar. The KeyUp handler moves the active cell
' between rows and columns and sends F2 keystrokes through SendKeys.
Imports WELTEVIK.KTCtl
Imports WELTEVIK.KTFunction
Imports WELTEVIK.KTVar
Imports WELTEVIK.KTConstVar
Partial Public Class FrmPerlunasanFaktur
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compared with cKredit in the cell button handler; when it equals "K", neither save-button
    ''' branch there runs.
    ''' </summary>
    Private jenis As String
    ' The credit kind, the buy and sell payment flags and the grid's key column.
    Const cKredit As String = "K", kunci As String = "nomor"
    ''' <summary>
    ''' Only the value 1 is tested; with jenis not "K", zBeliDev = 1 enables save when the row's
    ''' selected is False, and zJualDev = 1 zeroes bayar and disables save when selected is not
    ''' False.
    ''' </summary>
    Dim zBeliDev, zJualDev As Integer

    ''' <summary>
    ''' Handles the cell button: caps the payment at the remaining balance, sets bSelected, then
    ''' recalculates totals. Any exception is shown in a message box; values already written stay as they are.
    ''' </summary>
    Private Sub GrdAR_ClickCellButton(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GrdAR.ClickCellButton
        Try
            If DtAr.Rows.Count > 0 Then
                ' The ElseIf below pairs with this test, so it runs for any selected value other
                ' than False.
                If GrdAR.ActiveRow.Cells("selected").Value = False Then
                    If zBeliDev = 1 And jenis <> cKredit Then
                        TbarM.Tools("BtnSave").SharedProps.Enabled = True
                    End If
                ElseIf zJualDev = 1 And jenis <> cKredit Then
                    GrdAR.ActiveRow.Cells("bayar").Value = 0
                    TbarM.Tools("BtnSave").SharedProps.Enabled = False
                End If
                ' Either value of selected leads to the same steps, so the result depends only on
                ' sisa and bayar. For example, sisa 100 and bayar 150 give bayar 100 and bSelected
                ' True, while sisa 100 and bayar 40 give bayar 0 and bSelected copied from
                ' selected.
                If GrdAR.ActiveRow.Cells("selected").Value = False Then
                    If GrdAR.ActiveRow.Cells("sisa").Value < GrdAR.ActiveRow.Cells("bayar").Value Then
                        GrdAR.ActiveRow.Cells("bayar").Value = GrdAR.ActiveRow.Cells("sisa").Value
                        GrdAR.ActiveRow.Cells("bSelected").Value = True
                    Else
                        GrdAR.ActiveRow.Cells("bayar").Value = 0
                        GrdAR.ActiveRow.Cells("bSelected").Value = GrdAR.ActiveRow.Cells("selected").Value
                    End If
                ElseIf GrdAR.ActiveRow.Cells("selected").Value = True Then
                    If GrdAR.ActiveRow.Cells("sisa").Value < GrdAR.ActiveRow.Cells("bayar").Value Then
                        GrdAR.ActiveRow.Cells("bayar").Value = GrdAR.ActiveRow.Cells("sisa").Value
                        GrdAR.ActiveRow.Cells("bSelected").Value = True
                    Else
                        GrdAR.ActiveRow.Cells("bayar").Value = 0
                        GrdAR.ActiveRow.Cells("bSelected").Value = GrdAR.ActiveRow.Cells("selected").Value
                    End If
                End If
                ' Runs after the cell writes, so the row's sisa and the form totals reflect the
                ' adjusted bayar.
                phitung1()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub GrdAR_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdAR.KeyUp
        ' KeyData includes modifiers, so a plain Enter exits here and the Enter case below is
        ' reached only with a modifier such as Shift held. The F2 test makes the F2 keystrokes
        ' this handler sends come back here without moving the cell again. The ActiveCell test
        ' guarantees a cell for the code below.
        If (e.KeyData = Keys.Enter Or e.KeyData = Keys.F2 Or IsNothing(GrdAR.ActiveCell)) Then Exit Sub

        Select Case e.KeyCode
            Case Keys.Enter
                Select Case GrdAR.ActiveCell.Column.ToString.ToLower
                    ' From any of these columns, focus returns to the key column of the same row.
                    Case kunci, "tanggal", "norek", "jth_tempo", "nilai"
                        GrdAR.ActiveRow.Cells(kunci).Activate()
                        SendKeys.Send("{F2}")

                    Case "bayar"
                        Dim k As Integer = GrdAR.ActiveCell.Column.Index
                        ' Stops at the last row; with 5 rows, the move happens only while the
                        ' active index is 0 to 3.
                        If Not GrdAR.ActiveRow.Index >= GrdAR.Rows.Count - 1 Then
                            GrdAR.Rows(GrdAR.ActiveRow.Index + 1).Activate()
                            GrdAR.ActiveRow.Cells("bayar").Activate()
                            SendKeys.Send("{F2}")
                            SendKeys.Send("{F2}")
                            SendKeys.Send("{F2}")
                        End If
                End Select

            Case Keys.Down
                ' Column index k is reused on the new row, so the cell below is in the same
                ' column.
                Dim k As Integer = GrdAR.ActiveCell.Column.Index
                If Not GrdAR.ActiveRow.Index >= GrdAR.Rows.Count - 1 Then
                    GrdAR.Rows(GrdAR.ActiveRow.Index + 1).Activate()
                    GrdAR.ActiveRow.Cells(k).Activate()
                    SendKeys.Send("{F2}")
                End If


            Case Keys.Up
                Dim k As Integer = GrdAR.ActiveCell.Column.Index
                If GrdAR.ActiveRow.Index > 0 Then
                    GrdAR.Rows(GrdAR.ActiveRow.Index - 1).Activate()
                    GrdAR.ActiveRow.Cells(k).Activate()
                    SendKeys.Send("{F2}")
                End If

            ' Left from the key column goes to the previous row's key cell, and from bayar goes
            ' back to this row's key cell; other columns are ignored.
            Case Keys.Left
                Select Case GrdAR.ActiveCell.Column.ToString.ToLower
                    Case kunci
                        If GrdAR.ActiveRow.Index > 0 Then
                            GrdAR.Rows(GrdAR.ActiveRow.Index - 1).Activate()
                            GrdAR.ActiveRow.Cells(kunci).Activate()
                            SendKeys.Send("{F2}")
                        End If

                    Case "bayar"
                        GrdAR.ActiveRow.Cells(kunci).Activate()
                        SendKeys.Send("{F2}")
                End Select
        End Select
    End Sub

    Public Sub phitung1()
        ' Commits pending grid edits so the values read below include what was just typed.
        GrdAR.UpdateData()
        Try
            If GrdAR.ActiveRow.Cells("selected").Value = False Then
                ' The limit is nilai, not sisa. With nilai 500, bayar 600 resets sisa to 500 and
                ' bayar to 0 and shows a message, while bayar 200 gives sisa 300.
                If GrdAR.ActiveRow.Cells("bayar").Value > GrdAR.ActiveRow.Cells("nilai").Value Then
                    GrdAR.ActiveRow.Cells("sisa").Value = GrdAR.ActiveRow.Cells("nilai").Value
                    GrdAR.ActiveRow.Cells("bayar").Value = 0
                    Dim mbx = MessageBox.Show("Bayar Lebih besar daripada Sisa Tagihan Tidak Boleh Kurang dari Rp.0.00 " & GrdAR.ActiveRow.Cells("sisa").Value & " ?" & GrdAR.ActiveRow.Cells("nilai").Value)
                Else
                    GrdAR.ActiveRow.Cells("sisa").Value = GrdAR.ActiveRow.Cells("nilai").Value - GrdAR.ActiveRow.Cells("bayar").Value
                End If
            ElseIf GrdAR.ActiveRow.Cells("selected").Value = True Then
                If GrdAR.ActiveRow.Cells("bayar").Value > GrdAR.ActiveRow.Cells("nilai").Value Then
                    GrdAR.ActiveRow.Cells("sisa").Value = GrdAR.ActiveRow.Cells("nilai").Value
                    GrdAR.ActiveRow.Cells("bayar").Value = 0
                    Dim mbx = MessageBox.Show("Bayar Lebih besar daripada Sisa Tagihan Tidak Boleh Kurang dari Rp.0.00 " & GrdAR.ActiveRow.Cells("sisa").Value & " ?" & GrdAR.ActiveRow.Cells("nilai").Value)
                Else
                    GrdAR.ActiveRow.Cells("sisa").Value = GrdAR.ActiveRow.Cells("nilai").Value - GrdAR.ActiveRow.Cells("bayar").Value
                End If
            End If

            Dim ctot, cbayar As Decimal
            ' Sums every row, selected or not; rows with nilai 500 and 300 and bayar 200 and 0
            ' give CEdtTotal 800 and CEdtBayar 200.
            For Each ar As Infragistics.Win.UltraWinGrid.UltraGridRow In GrdAR.Rows
                ctot += ar.Cells("nilai").Value
                cbayar += ar.Cells("bayar").Value
            Next
            ' Reached only when nothing above threw; the empty Catch leaves both editors unchanged
            ' and shows nothing.
            CEdtTotal.Value = ctot
            CEdtBayar.Value = cbayar
        Catch ex As Exception
        End Try
    End Sub

End Class
