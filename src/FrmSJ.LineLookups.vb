' Fills the active row of the GridSJ grid from a lookup when its context menu opens, and seeds an
' empty grid on click. The active column picks which code is passed to FBrw, whose return value
' goes into the active cell. Unless TampilGrid is set, the form-level fields are then read and
' copied into the row, so FBrw must run before that copy. If the row changed, the handler may
' enable SAVE, and for columns 5 and 6 it resolves the unit against DTGdg before recomputing
' totals and stock.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    ' What the note lookups hand back for the line, and the line's status.
    Dim TampilGrid As Boolean
    Dim Kode_brg, Satuan, CURR As String
    Dim QTY, F_CONVERSION, HARGA As Decimal
    Dim NO_BALLE As String
    ''' <summary>
    ''' c_data and c_status decide, together with kd_pel, whether an edited row may enable the SAVE
    ''' tool.
    ''' </summary>
    Dim c_data, c_status As Integer

    ''' <summary>
    ''' Unit list that the Unit cell is checked against; its first row is the fallback when the cell
    ''' is blank or unmatched.
    ''' </summary>
    Dim DTGdg As New System.Data.DataTable
    Dim kd_pel As String
#Region "Area Event Grid"
    Private Sub CMnProduk_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMnProduk.Opening
        Try
            ' Column 2 passes "SJ", column 3 "SJB" and column 4 "STB" to FBrw; any other column
            ' skips the lookup.
            Select Case GridSJ.ActiveCell.Column.Index
                Case 2
                    GridSJ.ActiveCell.Value = FBrw("SJ", GridSJ.ActiveCell.Text)
                    If Not TampilGrid Then
                        GridSJ.ActiveRow.Cells("kode_brg").Value = Kode_brg
                        GridSJ.ActiveRow.Cells("Qty4").Value = QTY
                        ' Base quantity is the looked-up quantity times the conversion factor,
                        ' e.g. 3 × 12 gives 36.
                        GridSJ.ActiveRow.Cells("qty").Value = CDbl(QTY) * CDbl(F_CONVERSION)
                        GridSJ.ActiveRow.Cells("unit").Value = Satuan
                        GridSJ.ActiveRow.Cells("F_conversion").Value = F_CONVERSION
                        GridSJ.ActiveRow.Cells("CURR").Value = CURR
                        GridSJ.ActiveRow.Cells("HARGA").Value = HARGA
                        ' A non-numeric bale value is stored as "0".
                        If Not IsNumeric(NO_BALLE) Then NO_BALLE = "0"
                        GridSJ.ActiveRow.Cells("NO_BALle").Value = NO_BALLE
                        PTampilCO_harga(Kode_brg, GridSJ.ActiveRow.Cells("idBrg").Value)
                    End If
                Case 3
                    GridSJ.ActiveCell.Value = FBrw("SJB", GridSJ.ActiveCell.Text)
                    If Not TampilGrid Then
                        GridSJ.ActiveRow.Cells("kode_brg").Value = Kode_brg
                        GridSJ.ActiveRow.Cells("Qty4").Value = QTY
                        GridSJ.ActiveRow.Cells("qty").Value = CDbl(QTY) * CDbl(F_CONVERSION)
                        GridSJ.ActiveRow.Cells("unit").Value = Satuan
                        GridSJ.ActiveRow.Cells("F_conversion").Value = F_CONVERSION
                        GridSJ.ActiveRow.Cells("CURR").Value = CURR
                        GridSJ.ActiveRow.Cells("HARGA").Value = HARGA
                        If Not IsNumeric(NO_BALLE) Then NO_BALLE = "0"
                        GridSJ.ActiveRow.Cells("NO_BALLE").Value = NO_BALLE
                        PTampilCO_harga(Kode_brg, GridSJ.ActiveRow.Cells("idBrg").Value)
                    End If
                Case 4
                    GridSJ.ActiveCell.Value = FBrw("STB", GridSJ.ActiveCell.Text)
                    If Not TampilGrid Then
                        GridSJ.ActiveRow.Cells("kode_brg").Value = Kode_brg
                        GridSJ.ActiveRow.Cells("Qty4").Value = QTY
                        ' Column 4 sets only code, Qty4 and factor, so qty, unit, currency, price
                        ' and bale keep their old values.
                        GridSJ.ActiveRow.Cells("F_conversion").Value = F_CONVERSION
                    End If
            End Select
            ' Runs only for a row with pending edits, including those just written above.
            If GridSJ.ActiveRow.DataChanged Then
                ' A row whose idBrg is 0 enables SAVE only when c_data is 1; any other row is
                ' flagged "1" in mark and enables SAVE when c_status is 3, both needing a
                ' non-empty kd_pel.
                If GridSJ.ActiveRow.Cells("idBrg").Value = 0 Then
                    If c_data = 1 And kd_pel <> "" Then
                        TBarMgr.Tools("SAVE").SharedProps.Enabled = True
                    End If
                ElseIf c_status = 3 And kd_pel <> "" Then
                    GridSJ.ActiveRow.Cells("mark").Value = "1"
                    TBarMgr.Tools("SAVE").SharedProps.Enabled = True
                End If
                If GridSJ.ActiveCell.Column.Index = 5 Or GridSJ.ActiveCell.Column.Index = 6 Then
                    PUnit(GridSJ.ActiveRow.Cells("Unit").Text.Trim)
                    Try
                        If GridSJ.ActiveRow.Cells("Unit").Text.Trim = "" Then
                            If DTGdg.Rows.Count > 0 Then
                                GridSJ.ActiveRow.Cells("Unit").Value = DTGdg.Rows(0).Item("ID")
                                GridSJ.ActiveRow.Cells("Satuan").Value = DTGdg.Rows(0).Item("NAMA")
                            End If
                        Else
                            If DTGdg.Rows.Count > 0 Then
                                Dim b As Boolean = 0
                                ' Single quotes are doubled so the typed unit cannot break the
                                ' DataTable.Select filter.
                                For Each row As DataRow In DTGdg.Select("ID='" & GridSJ.ActiveRow.Cells("Unit").Text.Trim.Replace("'", "''") & "'", "ID")
                                    GridSJ.ActiveRow.Cells("Satuan").Value = row.Item("NAMA")
                                    b = 1
                                    Exit For
                                Next
                                ' A unit not found in DTGdg is replaced by the first listed unit.
                                If Not b Then
                                    If DTGdg.Rows.Count > 0 Then
                                        GridSJ.ActiveRow.Cells("Unit").Value = DTGdg.Rows(0).Item("ID")
                                        GridSJ.ActiveRow.Cells("Satuan").Value = DTGdg.Rows(0).Item("NAMA")
                                    End If
                                End If
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                    ' Totals and stock are recomputed only after the unit has settled.
                    P_total("")
                    PValStok()
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub GridSJ_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridSJ.MouseClick
        ' Clicking an empty grid adds one starter row with unit DUS, KG 0 and Satuan PCS.
        If GridSJ.Rows.Count = 0 Then
            Dim DR As DataRow
            Dim j As Boolean
            DR = DTSJ.NewRow
            DR.Item("Unit") = "DUS"
            DR.Item("KG") = 0
            DR.Item("Satuan") = "PCS"
            DTSJ.Rows.Add(DR)
            ' The grid is refreshed so the new row exists before row 0 is activated.
            GridSJ.Refresh()
            j = GridSJ.Rows(0).Activate()
            GridSJ.ActiveRow.Cells("Nm_Brg").Activate()
            ' F2 puts the activated Nm_Brg cell into edit mode.
            SendKeys.Send("{f2}")
        End If
    End Sub
#End Region
End Class
