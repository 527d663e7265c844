' Part of the FrmSM form that fills its GridSM rows through browse lookups and caps each row's
' Volume against available stock. A mouse click on an empty grid seeds a blank row to edit, and
' opening the CMnProduk context menu runs the lookup for the active column. When a code column
' changes, the name is resolved from DTBahan, then P_total and PValStok run in that order. The
' form-level fields carry browse results and button state between these handlers, so the lookup
' must set them before they are read.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

Partial Public Class FrmSM
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Item rows that are searched by BahanKode to fill in BahanNm. Its first row is the fallback
    ''' whenever a code is empty or unmatched.
    ''' </summary>
    Dim DTBahan As New DataTable
    ''' <summary>
    ''' Shared state read after each FBrw call. NUbah holds the toolbar key "Simpan", which is the
    ''' tool enabled or disabled below. oBtn and oBtnBaru gate those toolbar changes.
    ''' </summary>
    Dim BahanNama, BahanKode, BrwNama, SatNama, SatId As String, BahanEdit As Boolean, oBtn, oBtnBaru As Integer, NUbah As String = "Simpan"
    Dim Kunci As String

    ''' <summary>
    ''' An empty grid gets one blank row with an empty code and zero Volume. The code cell is
    ''' activated, and F2 puts it straight into edit mode so the user can type without adding a row
    ''' first.
    ''' </summary>
    Private Sub GridSM_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles GridSM.MouseClick
        If GridSM.Rows.Count = 0 Then
            Dim BrsView As DataRow = DTSM.NewRow()
            BrsView("BahanKode") = ""
            BrsView("BahanNm") = ""
            BrsView("Volume") = 0
            DTSM.Rows.Add(BrsView)
            GridSM.Refresh()
            GridSM.Rows(0).Activate()
            GridSM.ActiveRow.Cells("BahanKode").Activate()
            SendKeys.Send("{F2}")
        End If
    End Sub
    Private Sub CMnProduk_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CMnProduk.Opening
        ' A right click with no active cell has nothing to look up.
        If IsNothing(GridSM.ActiveCell) Then Exit Sub
        Try
            ' Columns 1 and 2 both browse items and copy code and name only when BahanNama is
            ' non-empty and BahanEdit is set. Column 4 browses units and writes back only when
            ' BahanEdit is False.
            Select Case GridSM.ActiveCell.Column.Index
                Case 1
                    GridSM.ActiveCell.Value = FBrw("M_Bahan", GridSM.ActiveCell.Text)
                    If BahanNama <> "" And BahanEdit = True Then
                        GridSM.ActiveRow.Cells("BahanKode").Value = BahanKode
                        GridSM.ActiveRow.Cells("BahanNm").Value = BrwNama
                    End If
                Case 2
                    GridSM.ActiveCell.Value = FBrw("M_Bahan", GridSM.ActiveCell.Text)
                    If BahanNama <> "" And BahanEdit = True Then
                        GridSM.ActiveRow.Cells("BahanKode").Value = BahanKode
                        GridSM.ActiveRow.Cells("BahanNm").Value = BrwNama
                    End If
                Case 4
                    GridSM.ActiveCell.Value = FBrw("M_Satuan", GridSM.ActiveCell.Text)
                    If BahanEdit = False Then
                        GridSM.ActiveRow.Cells("BahanKode").Value = BrwNama
                        GridSM.ActiveRow.Cells("BahanNm").Value = SatNama
                        ' SatuanId is written only for a numeric SatId, so a blank or text result
                        ' leaves the previous unit id in place.
                        If IsNumeric(SatId) Then
                            GridSM.ActiveRow.Cells("SatuanId").Value = SatId
                        End If
                    End If
            End Select
            If GridSM.ActiveRow.DataChanged Then
                ' A changed row with an existing BahanId is tagged "Baru" and the Ubah tool is
                ' disabled. PValStok caps volume on tagged rows and on saved rows raised above
                ' their original volume.
                If GridSM.ActiveRow.Cells("BahanId").Value = "" Then
                    If oBtn = 1 And Kunci <> "WELTEVIK08#11" Then
                        TBarMgr.Tools(NUbah).SharedProps.Enabled = True
                    End If
                Else
                    If oBtnBaru = 0 And Kunci <> "WELTEVIK08#11" Then
                        GridSM.ActiveRow.Cells("BahanId").Value = "Baru"
                        TBarMgr.Tools(NUbah).SharedProps.Enabled = False
                    End If
                End If
                ' Only code or name edits trigger name resolution, totals and the stock check. A
                ' unit change stops after the tagging above.
                If GridSM.ActiveCell.Column.Index = 1 Or GridSM.ActiveCell.Column.Index = 2 Then
                    Call PUnit(GridSM.ActiveRow.Cells("BahanKode").Text())
                    Try
                        ' A blank code is replaced by the first DTBahan item rather than left
                        ' empty.
                        If GridSM.ActiveRow.Cells("BahanKode").Text.Trim = "" Then
                            If DTBahan.Rows.Count > 0 Then
                                GridSM.ActiveRow.Cells("BahanKode").Value = DTBahan.Rows(0)("BahanKode")
                                GridSM.ActiveRow.Cells("BahanNm").Value = DTBahan.Rows(0)("BahanNama")
                            End If
                        Else
                            If DTBahan.Rows.Count > 0 Then
                                Dim Cek As Boolean = False
                                ' Single quotes are doubled so a code containing an apostrophe
                                ' does not break the DataTable filter. Only the first match is
                                ' used.
                                For Each row As DataRow In DTBahan.Select("BahanKode='" & GridSM.ActiveRow.Cells("BahanKode").Text.Trim.Replace("'", "''") & "'", "BahanKode")
                                    GridSM.ActiveRow.Cells("BahanNm").Value = row("BahanNama")
                                    Cek = True
                                    Exit For
                                Next
                                ' An unknown code is overwritten with the first DTBahan item, so
                                ' the row never keeps a code missing from DTBahan while DTBahan
                                ' has rows.
                                If Cek = False Then
                                    If DTBahan.Rows.Count > 0 Then
                                        GridSM.ActiveRow.Cells("BahanKode").Value = DTBahan.Rows(0)("BahanKode")
                                        GridSM.ActiveRow.Cells("BahanNm").Value = DTBahan.Rows(0)("BahanNama")
                                    End If
                                End If
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                    Call P_total("")
                    Call PValStok()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Caps the active row's Volume to what F_stok reports as available and scales TotalRp by the
    ''' same ratio, so the unit price is kept.
    ''' </summary>
    Sub PValStok()
        Try
            ' Commits the cell being edited, so the values read below include the user's latest
            ' entry.
            GridSM.UpdateData()
            Dim Val As New WELTEVIKTra, Sisa As Decimal
            Dim SStatus As String
            Sisa = 0
            SStatus = CBoJenis.Text
            'Cek Pengambilan barang dari suplier sebanyak persediaan barang
            If GridSM.ActiveRow.Cells("BahanId").Value = "Baru" Then
                ' Rows tagged "Baru" are capped on their whole Volume. For example, Volume 10,
                ' TotalRp 50000 and Sisa 6 give Volume 6 and TotalRp 50000/10*6 = 30000.
                Sisa = Val.F_stok(GridSM.ActiveRow.Cells("BahanKode").Text, GridSM.ActiveRow.Cells("TglSM").Text, GridSM.ActiveRow.Cells("PeriodeId").Text, GridSM.ActiveRow.Cells("GdgId").Text, CDec(GridSM.ActiveRow.Cells("Volume").Value))
                If GridSM.ActiveRow.Cells("Volume").Value > Sisa Then
                    Dim VolLama As Decimal = CDec(GridSM.ActiveRow.Cells("Volume").Value)
                    GridSM.ActiveRow.Cells("Volume").Value = Sisa
                    ' The zero check skips scaling when the old Volume was 0, which would
                    ' otherwise divide by zero.
                    If VolLama <> 0 Then
                        GridSM.ActiveRow.Cells("TotalRp").Value = GridSM.ActiveRow.Cells("TotalRp").Value / VolLama * Sisa
                    End If
                    MessageBox.Show("Stok masih ada yaitu  = " & Format(Sisa, "###0"))
                End If
                'Kembali Cek pengambilan barang sebanyak Barang Permintaan ditambah barang yang dikembalikan
            ElseIf GridSM.ActiveRow.Cells("BahanId").Text <> "" Then
                ' Saved rows are checked only when raised above VolOri, and only the increase is
                ' compared with stock. For example, VolOri 4, Volume 12 and Sisa 5 give 8 > 5, so
                ' Volume becomes 9 and TotalRp is scaled by 9/12.
                If GridSM.ActiveRow.Cells("Volume").Value > GridSM.ActiveRow.Cells("VolOri").Value Then
                    Sisa = Val.F_stok(CStr(GridSM.ActiveRow.Cells("BahanKode").Value), GridSM.ActiveRow.Cells("TglSM").Text, GridSM.ActiveRow.Cells("PeriodeId").Text, GridSM.ActiveRow.Cells("GdgId").Text, CDec(GridSM.ActiveRow.Cells("Volume").Value))
                    If GridSM.ActiveRow.Cells("Volume").Value - GridSM.ActiveRow.Cells("VolOri").Value > Sisa Then
                        Dim VolLama As Decimal = CDec(GridSM.ActiveRow.Cells("Volume").Value)
                        GridSM.ActiveRow.Cells("Volume").Value = GridSM.ActiveRow.Cells("VolOri").Value + Sisa
                        If VolLama <> 0 Then
                            GridSM.ActiveRow.Cells("TotalRp").Value = GridSM.ActiveRow.Cells("TotalRp").Value / VolLama * GridSM.ActiveRow.Cells("Volume").Value
                        End If
                        MessageBox.Show("Stok masih ada yaitu  = " & Format(GridSM.ActiveRow.Cells("Volume").Value, "###0"))
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Runs even after an error, so the grid always shows any value changed before the failure.
        GridSM.Refresh()
    End Sub

End Class
