' Handles cell edits in GrdPO: real edits can enable the BtAktif toolbar button, and edits to item
' code, quantity, total or price drive the price lookup and phitung1 recalculation. Option Compare
' Text makes the "Add" comparison below ignore case.
Option Compare Text

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class FrmPO
    Inherits System.Windows.Forms.Form

    Dim dtgiavl As New DataTable
    Dim InPo, InPoEdit As Boolean

    Dim strEditStatus As String

#Region " Grid Events "
    Private Sub GrdPO_CellChange(ByVal sender As Object, ByVal e As CellEventArgs) Handles GrdPO.CellChange
        ' Events for cells whose value did not actually change are ignored.
        If e.Cell.DataChanged = False Then Exit Sub
        If InPo = True And strEditStatus <> "Add" Then
            TBarMgr.Tools("BtAktif").SharedProps.Enabled = True
        End If

        Select Case e.Cell.Column.Index
            Case GrdPO.ActiveRow.Cells("KodeItem").Column.Index, GrdPO.ActiveRow.Cells("Jumlah").Column.Index
                PUnit(GrdPO.ActiveRow.Cells("KodeItem").Text.Trim)
                Try
                    ' dtgiavl is read after PUnit runs; its first row's Dongia becomes Harga, and
                    ' any exception here is swallowed.
                    If dtgiavl.Rows.Count > 0 Then
                        GrdPO.ActiveRow.Cells("Harga").Value = dtgiavl.Rows(0)("Dongia")
                    End If
                Catch ex As Exception

                End Try
                ' Only a quantity edit recalculates here; an item-code edit stops after the price.
                If e.Cell.Column.Index = GrdPO.ActiveRow.Cells("Jumlah").Column.Index Then phitung1("Jumlah")

            Case GrdPO.ActiveRow.Cells("Total").Column.Index
                phitung1("Total")
            Case GrdPO.ActiveRow.Cells("Harga").Column.Index
                phitung1("Harga")
        End Select
    End Sub
#End Region

End Class
