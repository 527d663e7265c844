' Handles edits in the GridPH grid. Once a cell holds a changed value, it resets StatLine and may
' enable the Delete tool, depending on rights and strSimpan. It then acts on the edited column: it
' refreshes unit data, fills a default Kode and Unit from dt, recalculates totals, copies the
' chosen Finish from C_Finish, and rechecks stock. It relies on form-level state shared across the
' partial class: strSimpan, dt, RightsVar and C_Finish.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While this equals "Tambah", edits never enable the Delete tool.
    ''' </summary>
    Dim strSimpan As String
    ''' <summary>
    ''' The Finish column is filled from this combo's active row.
    ''' </summary>
    Dim C_Finish As New Infragistics.Win.UltraWinGrid.UltraCombo

    Private Sub GridPH_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridPH.CellChange
        ' CellChange can fire for every keystroke, so only cells holding a pending change are
        ' processed.
        If e.Cell.DataChanged Then
            ' A row already at StatLine 0 needs edit rights, while any other row needs add rights
            ' and is reset to 0.
            If GridPH.ActiveRow.Cells("StatLine").Value = 0 Then
                If RightsVar.Kedit And strSimpan <> "Tambah" Then
                    TBarMgr.Tools.Item("Delete").SharedProps.Enabled = True
                End If
            Else
                If RightsVar.Kadd And strSimpan <> "Tambah" Then
                    GridPH.ActiveRow.Cells("StatLine").Value = 0
                    TBarMgr.Tools.Item("Delete").SharedProps.Enabled = True
                End If
            End If

            If e.Cell.Column.Index = GridPH.ActiveRow.Cells("Qty").Column.Index Or _
                            e.Cell.Column.Index = GridPH.ActiveRow.Cells("Berat").Column.Index Or _
                            e.Cell.Column.Index = GridPH.ActiveRow.Cells("Kadar").Column.Index Or _
                            e.Cell.Column.Index = GridPH.ActiveRow.Cells("Beratmm").Column.Index Then
                ' Qty, Berat, Kadar and Beratmm edits pass the row's Kode text to PUnit.
                PUnit(GridPH.ActiveRow.Cells("Kode").Text)
            End If

            If e.Cell.Column.Index = GridPH.ActiveRow.Cells("Berat").Column.Index Or _
               e.Cell.Column.Index = GridPH.ActiveRow.Cells("Beratmm").Column.Index Then
                ' Errors in this lookup are discarded so editing continues.
                Try
                    If GridPH.ActiveRow.Cells("Kode").Text.Trim = "" Then
                        If dt.Rows.Count > 0 Then
                            GridPH.ActiveRow.Cells("Kode").Value = dt.Rows(0).Item(7)
                            GridPH.ActiveRow.Cells("Unit").Value = dt.Rows(0).Item(8)
                        End If
                    Else
                        If dt.Rows.Count > 0 Then
                            Dim bolCek As Boolean = False
                            Dim foundRows() As System.Data.DataRow
                            ' Doubling quotes keeps a Kode such as O'Ring from breaking the LIKE
                            ' filter. The loop below only records whether any row matched.
                            foundRows = dt.Select("Nama like '%" & GridPH.ActiveRow.Cells("Kode").Text.Trim.Replace("'", "''") & "%'", "Nama")
                            For i = 0 To foundRows.Length - 1
                                Dim myRow As DataRow = foundRows(i)
                                bolCek = True
                                Exit For
                            Next
                            ' With no match, Kode and Unit fall back to columns 7 and 8 of dt's
                            ' first row, the same as for an empty Kode.
                            If bolCek = False Then
                                If dt.Rows.Count > 0 Then
                                    GridPH.ActiveRow.Cells("Kode").Value = dt.Rows(0).Item(7)
                                    GridPH.ActiveRow.Cells("Unit").Value = dt.Rows(0).Item(8)
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If

            If e.Cell.Column.Index = GridPH.ActiveRow.Cells("Nama").Column.Index Then
                P_total("Nama")
            End If

            If e.Cell.Column.Index = GridPH.ActiveRow.Cells("Berat").Column.Index Then
                P_total("Berat")
            End If
            If e.Cell.Column.Index = GridPH.ActiveRow.Cells("Finish").Column.Index Then
                Try
                    ' If C_Finish has no active row, the exception is swallowed and Finish keeps
                    ' the typed value.
                    GridPH.ActiveRow.Cells("Finish").Value = C_Finish.ActiveRow.Cells("Finish").Text
                Catch ex As Exception
                End Try
            End If

            If e.Cell.Column.Index = GridPH.ActiveRow.Cells("Qty").Column.Index Or _
               e.Cell.Column.Index = GridPH.ActiveRow.Cells("Berat").Column.Index Or _
               e.Cell.Column.Index = GridPH.ActiveRow.Cells("Kadar").Column.Index Or _
               e.Cell.Column.Index = GridPH.ActiveRow.Cells("Nama").Column.Index Or _
               e.Cell.Column.Index = GridPH.ActiveRow.Cells("Beratmm").Column.Index Then
                ' Runs last, after the unit and total updates above, for any edit that affects
                ' quantity, weight, grade or name.
                PValStok()
            End If

        End If
    End Sub
End Class
