' Reacts to each edited cell of GridKeluar by column index. Under some settings it resets a status
' cell and disables saving, then refreshes the unit for item, quantity and unit edits. It falls
' back to the first entry of dt_Item when the item cell is blank or unmatched, recalculates totals
' for price edits, and copies the rack id from CbRak. The steps run in order, so the final stock
' check sees the adjusted values.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win

Partial Public Class FrmKeluar
    Inherits System.Windows.Forms.Form

    Dim dt_Item As New DataTable
    ''' <summary>
    ''' Fixed grid column positions: if the grid layout changes, these indexes must change with it.
    ''' </summary>
    Dim _Col_Ket1_ As Integer = 10, _Col_BrgCode_ As Integer = 18, _Col_Coll2_ As Integer = 19, _Col_Jumlah_ As Integer = 21, _Col_Satuan_ As Integer = 20
    Dim _Col_Harga_ As Integer = 22, _Col_HppSatuan_ As Integer = 23, _Col_Disc_PerItem As Integer = 24, _Col_Rak_Id As Integer = 13, _TBSave_ As String = "save"
    ''' <summary>
    ''' Only the value "Mutasi" exempts an edit from the save-disable rule below.
    ''' </summary>
    Dim Aktifasi As String
    Private CbRak As New Infragistics.Win.UltraWinGrid.UltraCombo

    Private Sub GridKeluar_CellChange(ByVal sender As Object, ByVal e As CellEventArgs) Handles GridKeluar.CellChange
        If e.Cell.DataChanged Then
            ' When Ps_ap11 = 2 and Aktifasi is not "Mutasi", both branches leave this cell at 0
            ' and the Save tool disabled.
            If GridKeluar.ActiveRow.Cells(_Col_Ket1_).Value = 0 Then
                If Ps_ap11 = 2 And Aktifasi <> "Mutasi" Then
                    TBarMgr.Tools(_TBSave_).SharedProps.Enabled = False
                End If
            ElseIf Ps_ap11 = 2 And Aktifasi <> "Mutasi" Then
                GridKeluar.ActiveRow.Cells(_Col_Ket1_).Value = 0
                TBarMgr.Tools(_TBSave_).SharedProps.Enabled = False
            End If

            If e.Cell.Column.Index = _Col_BrgCode_ Or e.Cell.Column.Index = _Col_Coll2_ Or e.Cell.Column.Index = _Col_Jumlah_ Or e.Cell.Column.Index = _Col_Satuan_ Then
                ' Runs for item, Coll2, quantity and unit edits so that PUnit gets the current
                ' unit text.
                PUnit(GridKeluar.ActiveRow.Cells(_Col_Satuan_).Text)
            End If

            If e.Cell.Column.Index = _Col_BrgCode_ Or e.Cell.Column.Index = _Col_Coll2_ Then
                Try
                    ' A blank cell 1 makes the row take the first dt_Item row: column 1 goes into
                    ' the item cell and column 0 into Coll2.
                    If GridKeluar.ActiveRow.Cells(1).Text.Trim = "" Then
                        If dt_Item.Rows.Count > 0 Then
                            GridKeluar.ActiveRow.Cells(_Col_BrgCode_).Value = dt_Item.Rows(0)(1)
                            GridKeluar.ActiveRow.Cells(_Col_Coll2_).Value = dt_Item.Rows(0)(0)
                        End If
                    ElseIf dt_Item.Rows.Count > 0 Then
                        Dim FindRow As Boolean = False
                        ' Quotes are doubled so the filter stays valid, so Joe's becomes 'Joe''s'.
                        Dim findData As DataRow() = dt_Item.Select("Nama_Barang='" & GridKeluar.ActiveRow.Cells(_Col_BrgCode_).Text.Trim.Replace("'", "''") & "'", "Nama_Barang")

                        ' The loop only checks whether any row matched.
                        For Each foundRow As DataRow In findData
                            FindRow = True
                            Exit For
                        Next
                        ' If the typed text matches no Nama_Barang, the row goes back to the first
                        ' dt_Item entry.
                        If FindRow = False Then
                            If dt_Item.Rows.Count > 0 Then
                                GridKeluar.ActiveRow.Cells(_Col_BrgCode_).Value = dt_Item.Rows(0)(1)
                                GridKeluar.ActiveRow.Cells(_Col_Coll2_).Value = dt_Item.Rows(0)(0)
                            End If
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If

            If e.Cell.Column.Index = _Col_Harga_ Then
                P_total("Harga")
            End If

            If e.Cell.Column.Index = _Col_HppSatuan_ Then
                P_total("HppSatuan")
            End If

            If e.Cell.Column.Index = _Col_Disc_PerItem Then
                Try
                    ' If CbRak has no active row, the exception is swallowed and the rack id stays
                    ' as it was.
                    GridKeluar.ActiveRow.Cells(_Col_Rak_Id).Value = CbRak.ActiveRow.Cells(0).Text
                Catch ex As Exception

                End Try
            End If

            If e.Cell.Column.Index = _Col_Jumlah_ Or e.Cell.Column.Index = _Col_Coll2_ Or e.Cell.Column.Index = _Col_BrgCode_ Or e.Cell.Column.Index = _Col_Satuan_ Or e.Cell.Column.Index = _Col_HppSatuan_ Or e.Cell.Column.Index = _Col_Disc_PerItem Then
                ' Runs last so PValStok sees the unit, item and rack values already updated above.
                PValStok()
            End If
        End If
    End Sub
End Class
