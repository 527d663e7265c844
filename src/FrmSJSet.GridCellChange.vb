' Handles edits in the GridSJ grid. When a cell's data has changed, it may enable the PLUNOTA
' toolbar tool, set the row's ketua flag, and fill sat2/cnv2 from the first row of dTbl3.
' Depending on which column index changed, it also calls PUnit, P_total or PValStok. The
' form-level status, statusKetua and dTbl3 values at edit time decide which branches run.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports System.Data.SqlClient

Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    Dim status, statusKetua As String

    Dim dTbl3 As New DataTable
#Region "VAR"
#End Region


    Private Sub GridSJ_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridSJ.CellChange
        If e.Cell.DataChanged = True Then
            If GridSJ.ActiveRow.Cells("ketua").Value = "Y" Then
                If status = 1 And OldStrdst <> "" Then
                    TBarMgr.Tools.Item("PLUNOTA").SharedProps.Enabled = True
                End If
            ElseIf statusKetua = 0 And OldStrdst <> "" Then
                ' For a row not marked "Y", when statusKetua is 0 and OldStrdst is non-empty, the
                ' flag is written back as "N" before the tool is enabled.
                GridSJ.ActiveRow.Cells("ketua").Value = "N"
                TBarMgr.Tools.Item("PLUNOTA").SharedProps.Enabled = True
            End If
            If e.Cell.Column.Index = 1 Or e.Cell.Column.Index = 2 Or e.Cell.Column.Index = 3 Or e.Cell.Column.Index = 4 Then 'update harga satuan belakang koma
                ' Edits in columns 1 to 4 pass the trimmed hsat text to PUnit.
                Call PUnit(GridSJ.ActiveRow.Cells("hsat").Text.Trim)
            End If
            If e.Cell.Column.Index = 5 Or e.Cell.Column.Index = 6 Then 'otomatis satuan belakangnya
                ' Any exception from this unit lookup is swallowed, and the handler goes on to the
                ' later column checks.
                Try
                    If GridSJ.ActiveRow.Cells("sat2").Text.Trim = "" Then
                        If dTbl3.Rows.Count > 0 Then
                            GridSJ.ActiveRow.Cells("sat2").Value = dTbl3.Rows(0)("satkecil")
                            GridSJ.ActiveRow.Cells("cnv2").Value = dTbl3.Rows(0)("cnv2")
                        End If
                    Else
                        If dTbl3.Rows.Count > 0 Then
                            Dim Jd_3 As Boolean = False
                            ' Single quotes are doubled so the filter stays a valid literal;
                            ' O'Brien becomes 'O''Brien'.
                            Dim dr3() As DataRow = dTbl3.Select("satkecil='" & GridSJ.ActiveRow.Cells("sat2").Text.Trim.Replace("'", "''") & "'", "")
                            Dim i As Integer = 0
                            ' The loop only tests whether any match exists: it exits on the first
                            ' element, so Jd_3 is True exactly when dr3 is non-empty.
                            Do While i < dr3.Length
                                Dim mRow As DataRow
                                mRow = dr3(i)
                                Jd_3 = True
                                Exit Do
                            Loop
                            ' A sat2 value with no match in dTbl3 is replaced the same way as an
                            ' empty one.
                            If Jd_3 = False Then
                                If dTbl3.Rows.Count > 0 Then
                                    GridSJ.ActiveRow.Cells("sat2").Value = dTbl3.Rows(0)("satkecil")
                                    GridSJ.ActiveRow.Cells("cnv2").Value = dTbl3.Rows(0)("cnv2")
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                End Try

            End If
            If e.Cell.Column.Index = 27 Then
                Call P_total("T") 'total satuan terbesar
            End If
            If e.Cell.Column.Index = 29 Then
                Call P_total("N") 'total satuan terkecil
            End If
            ' Column 5 gets both the unit fill above and PValStok, in that order.
            If e.Cell.Column.Index = 5 Or e.Cell.Column.Index = 7 Or e.Cell.Column.Index = 9 Or e.Cell.Column.Index = 11 Or
                e.Cell.Column.Index = 23 Or e.Cell.Column.Index = 25 Then 'rumus stok kolom terikat 
                Call PValStok()
            End If
        End If
    End Sub
End Class
