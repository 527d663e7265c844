' Handles edits in the GridMasuk grid. Once a cell's value has changed, it enables the Save tool
' when the form is in the matching Tambah or Edit mode, then acts on the column index by calling
' PUnit, P_total or PValStok, or by filling cells. The handler shares the form fields BtSimpan,
' AddNew, dtCrClick and GridDropDownO.
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lookup rows for Kode and Nama. Its first row is the fallback used when a grid row's code is
    ''' blank or not found here.
    ''' </summary>
    Dim dtCrClick As New DataTable
    Dim AddNew As String
    Dim GridDropDownO As New UltraCombo
    ' Whether the grid adds (Tambah) or edits (Edit) rows.
    Private Enum BtSimpanMode
        Tambah
        Edit
    End Enum
    Dim BtSimpan As BtSimpanMode
    Private Sub GridMasuk_CellChange(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridMasuk.CellChange
        If e.Cell.DataChanged = True Then
            ' A blank Kode marks a row that has not been saved yet.
            If GridMasuk.ActiveRow.Cells("Kode").Value = "" Then

                ' When AddNew is "Batal", Save stays as it is in either mode.
                If BtSimpan = BtSimpan.Tambah And AddNew <> "Batal" Then
                    ' The tool key is the "Save" key that the designer gives the tool.
                    TBarMgr.Tools("Save").SharedProps.Enabled = True
                End If


            Else
                If BtSimpan = BtSimpan.Edit And AddNew <> "Batal" Then
                    ' Sets the Ubah flag on an existing row that has been edited.
                    GridMasuk.ActiveRow.Cells("Ubah").Value = True
                    TBarMgr.Tools("Save").SharedProps.Enabled = True
                End If
            End If
            If e.Cell.Column.Index = 2 Or e.Cell.Column.Index = 5 Or e.Cell.Column.Index = 8 Or e.Cell.Column.Index = 10 Then
                PUnit(GridMasuk.ActiveRow.Cells("Satuan").Text)
            End If

            If e.Cell.Column.Index = 6 Or e.Cell.Column.Index = 4 Then
                Try
                    If GridMasuk.ActiveRow.Cells("Kode").Text.Trim = "" Then
                        If dtCrClick.Rows.Count > 0 Then
                            GridMasuk.ActiveRow.Cells("Kode").Value = dtCrClick.Rows(0).Item("Kode")
                            GridMasuk.ActiveRow.Cells("Nama").Value = dtCrClick.Rows(0).Item("Nama")
                        End If
                    Else
                        If dtCrClick.Rows.Count > 0 Then
                            Dim rowsFound As Boolean = False
                            ' Single quotes are doubled so the Select filter stays valid. For
                            ' example, the code O'Neil becomes 'O''Neil'.
                            Dim rows As DataRow() = dtCrClick.Select("Kode = '" & GridMasuk.ActiveRow.Cells("Kode").Text.Trim.Replace("'", "''") & "'", "")
                            ' The loop body runs only if Select returned a row, so rowsFound is
                            ' True exactly when a match exists.
                            For iRow As Integer = 0 To rows.Length - 1
                                Dim row As DataRow = rows(iRow)
                                rowsFound = True
                                Exit For
                            Next
                            If rowsFound = False Then
                                If dtCrClick.Rows.Count > 0 Then
                                    GridMasuk.ActiveRow.Cells("Kode").Value = dtCrClick.Rows(0).Item("Kode")
                                    GridMasuk.ActiveRow.Cells("Nama").Value = dtCrClick.Rows(0).Item("Nama")
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
            If e.Cell.Column.Index = 5 Then
                ' Runs after the Kode and Nama fill, so columns 4 and 6 reach PValStok with those
                ' cells already set.
                P_total("Qty")
            End If
            If e.Cell.Column.Index = 7 Then
                P_total("Total")
            End If
            If e.Cell.Column.Index = 8 Then
                Try
                    ' Copies the first cell of the dropdown's active row. The exception is
                    ' swallowed when there is no active row.
                    GridMasuk.ActiveRow.Cells("ID Satuan").Value = GridDropDownO.ActiveRow.Cells(0).Text
                Catch ex As Exception
                End Try
            End If
            If e.Cell.Column.Index = 9 Or e.Cell.Column.Index = 11 Or e.Cell.Column.Index = 4 Or e.Cell.Column.Index = 6 Or e.Cell.Column.Index = 7 Then
                PValStok()
            End If
        End If
    End Sub
End Class
