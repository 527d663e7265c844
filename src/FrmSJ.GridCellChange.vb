' Reacts to user edits in the GridSJ grid. It enables the SAVE toolbar button when the user's
' rights allow it and sp is "false". It then runs recalculations chosen by the edited column's
' index: PUnit, a default-unit fill from DtSat, P_total, or PValStok. DtSat and sp are form-level
' state that the handler reads but never fills.
Imports MySql.Data.MySqlClient

Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows are read by the columns unit and unitkcl, and row 0 serves as the default unit pair.
    ''' </summary>
    Dim DtSat As New DataTable
    Dim sp As String

    Private Sub GridSJ_CellChange(sender As Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridSJ.CellChange
        If e.Cell.DataChanged = True Then
            ' A row already marked visi = 1 needs edit rights to enable saving, while an unmarked
            ' row needs add rights and gets marked here.
            If GridSJ.ActiveRow.Cells("visi").Value = "1" Then
                If RightsVar.Kedit = "true" And sp = "false" Then
                    TBarMgr.Tools("SAVE").SharedProps.Enabled = "true"
                End If
            Else
                If RightsVar.Kadd = "true" And sp = "false" Then
                    GridSJ.ActiveRow.Cells("visi").Value = "1"
                    TBarMgr.Tools("SAVE").SharedProps.Enabled = "true"
                End If
            End If
            If e.Cell.Column.Index = 4 Or e.Cell.Column.Index = 6 Or e.Cell.Column.Index = 8 Or e.Cell.Column.Index = 18 Then
                PUnit(GridSJ.ActiveRow.Cells(12).Text.Trim)
            End If
            If e.Cell.Column.Index = 14 Or e.Cell.Column.Index = 16 Then
                Try
                    ' If column 13 is blank or names no unit in DtSat, cells 22 and 23 take row
                    ' 0's unit and unitkcl; a matching unit leaves them unchanged.
                    If GridSJ.ActiveRow.Cells(13).Text.Trim = "" Then
                        If DtSat.Rows.Count > 0 Then
                            GridSJ.ActiveRow.Cells(22).Value = DtSat.Rows(0).Item("unit")
                            GridSJ.ActiveRow.Cells(23).Value = DtSat.Rows(0).Item("unitkcl")
                        End If
                    Else
                        If DtSat.Rows.Count > 0 Then
                            Dim found As Boolean = False
                            Dim rows() As DataRow = DtSat.Select("unit='" & GridSJ.ActiveRow.Cells(13).Text.Trim & "'", "unit asc")
                            ' Only whether Select returned any row matters, so the loop stops at
                            ' the first match.
                            For Each row In rows
                                found = True
                                Exit For
                            Next
                            If found = False Then
                                If DtSat.Rows.Count > 0 Then
                                    GridSJ.ActiveRow.Cells(22).Value = DtSat.Rows(0).Item("unit")
                                    GridSJ.ActiveRow.Cells(23).Value = DtSat.Rows(0).Item("unitkcl")
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If
            If e.Cell.Column.Index = 21 Then
                P_total("persen")
            End If
            If e.Cell.Column.Index = 15 Then
                P_total("val")
            End If
            If e.Cell.Column.Index = 17 Or e.Cell.Column.Index = 11 Or e.Cell.Column.Index = 7 Or e.Cell.Column.Index = 9 Or e.Cell.Column.Index = 13 Or e.Cell.Column.Index = 22 Then
                PValStok()
            End If
        End If
    End Sub

End Class
