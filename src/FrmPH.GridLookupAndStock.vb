' Handles user actions on the GridPH rows of FrmPH. A click on an empty grid adds a blank row and
' moves focus to it. The CMnProduk Opening handler fills the active cell through FBrw, copies
' gKode and gNama into neighbouring cells, and picks the unit pair from DSUnit. After a change in
' column 4 or 5 it calls P_total and then PValStok, which limits cell 4 to the amount returned by
' F_stok. The shared g* fields are read here but not assigned in these methods, and every
' exception is swallowed by an empty Catch.
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Windows.Forms.MessageBox
Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DSUnit is read right after each PUnit call for its Satuan1, Satuan2 and Kode_Satuan columns,
    ''' and DSLok is searched by Kode_Gudang in PValStok.
    ''' </summary>
    Dim DSUnit, DSLok As New DataTable
    ''' <summary>
    ''' gHasil, gKode, gNama and gJudul are read right after each FBrw call, while gStatus, gMode
    ''' and Akt decide the state of the Delete toolbar button.
    ''' </summary>
    Dim gHasil, gKode, gNama As String, gJudul, gStatus, gMode As Boolean
    Dim Akt$

    Private Sub GridPH_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridPH.MouseClick
        ' The row is added only when the grid is empty, so that row 0 and its cell 4 exist to
        ' activate before F4 is sent to the focused control.
        If GridPH.Rows.Count = 0 Then
            Dim row As DataRow = DTPH.NewRow
            Dim o As DataRow = row
            o("NomorUrut") = ""
            o("Kode_Persediaan") = ""
            o("Nama_Barang") = ""
            DTPH.Rows.Add(row)
            GridPH.Refresh()
            GridPH.Rows(0).Activate()
            GridPH.ActiveRow.Cells(4).Activate()
            SendKeys.Send("{F4}")
        End If
    End Sub
    ''' <summary>
    ''' Despite its name, this runs on the CMnProduk Opening event and works on whatever cell is
    ''' active at that moment.
    ''' </summary>
    Private Sub GridPH_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles CMnProduk.Opening
        Try
            ' Cells 2 and 3 fill each other and cell 4 only when gHasil is non-empty and gJudul is
            ' True. Cell 4 copies gNama to cell 6 only when gJudul is False and gNama is numeric.
            Select Case GridPH.ActiveCell.Column.Index
                Case 2
                    GridPH.ActiveCell.Value = FBrw("Kode_Barang", GridPH.ActiveCell.Text)
                    If gHasil <> "" Then
                        If gJudul Then
                            GridPH.ActiveRow.Cells(3).Value = gKode
                            GridPH.ActiveRow.Cells(4).Value = gNama
                        End If
                    End If
                Case 3
                    GridPH.ActiveCell.Value = FBrw("Nama_Barang", GridPH.ActiveCell.Text)
                    If gHasil <> "" Then
                        If gJudul Then
                            GridPH.ActiveRow.Cells(2).Value = gKode
                            GridPH.ActiveRow.Cells(4).Value = gNama
                        End If
                    End If
                Case 4
                    GridPH.ActiveCell.Value = FBrw("Nomor Bukti", GridPH.ActiveCell.Text)
                    If Not gJudul Then
                        If IsNumeric(gNama) Then GridPH.ActiveRow.Cells(6).Value = gNama
                    End If
            End Select
            ' The Delete button is changed only when Akt is not "B". An empty cell 2 is checked
            ' against gStatus, and a filled one against gMode.
            If GridPH.ActiveRow.DataChanged Then
                If GridPH.ActiveRow.Cells(2).Value = "" Then
                    If gStatus = True And Akt <> "B" Then
                        TBarMgr.Tools("Delete").SharedProps.Enabled = False
                    End If
                Else
                    If gMode = False And Akt <> "B" Then
                        GridPH.ActiveRow.Cells(2).Value = ""
                        TBarMgr.Tools("Delete").SharedProps.Enabled = True
                    End If
                End If
                ' When cell 3 is blank, cells 2 and 3 take the first DSUnit row. Otherwise only
                ' Satuan1 is copied from the row whose Kode_Satuan equals cell 3, and the first
                ' row is used if none matches.
                If GridPH.ActiveCell.Column.Index = 4 Or GridPH.ActiveCell.Column.Index = 5 Then
                    PUnit(GridPH.ActiveRow.Cells(2).Text)
                    Try
                        If GridPH.ActiveRow.Cells(3).Text.Trim = "" Then
                            If DSUnit.Rows.Count > 0 Then
                                GridPH.ActiveRow.Cells(2).Value = DSUnit.Rows(0).Item("Satuan1")
                                GridPH.ActiveRow.Cells(3).Value = DSUnit.Rows(0).Item("Satuan2")
                            End If
                        Else
                            If DSUnit.Rows.Count > 0 Then
                                Dim FFound As Boolean = False
                                For Each BRow As DataRow In DSUnit.Select("Kode_Satuan='" & GridPH.ActiveRow.Cells(3).Text.Trim & "'", "")
                                    GridPH.ActiveRow.Cells(2).Value = BRow.Item("Satuan1")
                                    FFound = True
                                    Exit For
                                Next
                                If Not FFound Then
                                    If DSUnit.Rows.Count > 0 Then
                                        GridPH.ActiveRow.Cells(2).Value = DSUnit.Rows(0).Item("Satuan1")
                                        GridPH.ActiveRow.Cells(3).Value = DSUnit.Rows(0).Item("Satuan2")
                                    End If
                                End If
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                    ' P_total runs before PValStok, so a later cap on cell 4 is applied after the
                    ' totals were computed.
                    P_total("Qty")
                    PValStok()
                End If
            End If
        Catch exp As Exception
        End Try
    End Sub
    Public Sub PValStok()
        Try
            ' Commits pending grid edits so the active row's cell values read below are current.
            GridPH.UpdateData()
            Dim FRow As DataRow
            Dim cSatuan As String = ""
            Dim stok As WELTEVIKTra, FVR As Decimal
            ' cSatuan takes column index 2 of the first DSLok row whose Kode_Gudang matches
            ' CBoLok1, and it stays empty when no row matches.
            For Each FRow In DSLok.Select("Kode_Gudang='" & CBoLok1.Text.Trim & "'", "")
                cSatuan = FRow.Item(2)
                Exit For
            Next
            stok = New WELTEVIKTra
            FVR = 0
            ' With only Case Else, every CBoJenis value takes the same path, and cell 10 picks the
            ' rule.
            Select Case CBoJenis.Text
                Case Else
                    ' When cell 10 is 0, the whole of cell 4 is limited by FVR. Example: cell 4 =
                    ' 10, FVR = 6 and cell 9 = 120 give cell 4 = 6 and cell 5 = 120 / 6 = 20.
                    If GridPH.ActiveRow.Cells(10).Value = 0 Then
                        FVR = stok.F_stok(GridPH.ActiveRow.Cells(3).Text, GridPH.ActiveRow.Cells(2).Text, GridPH.ActiveRow.Cells(6).Text, cSatuan, GridPH.ActiveRow.Cells(4).Value)
                        If GridPH.ActiveRow.Cells(4).Value > FVR Then
                            GridPH.ActiveRow.Cells(4).Value = FVR
                            GridPH.ActiveRow.Cells(5).Value = GridPH.ActiveRow.Cells(9).Value / GridPH.ActiveRow.Cells(4).Value
                            MessageBox.Show("Stok Hanya Terdapat : " + Format(FVR, "#,##0.#0"))
                        End If
                    ElseIf GridPH.ActiveRow.Cells(10).Value = 1 Then
                        ' When cell 10 is 1, only the amount above cell 7 is checked. Example:
                        ' cell 7 = 4, cell 4 = 12 and FVR = 5 give 12 - 4 = 8 > 5, so cell 4
                        ' becomes 4 + 5 = 9.
                        If GridPH.ActiveRow.Cells(4).Value > GridPH.ActiveRow.Cells(7).Value Then
                            FVR = stok.F_stok(GridPH.ActiveRow.Cells(3).Text, GridPH.ActiveRow.Cells(2).Text, GridPH.ActiveRow.Cells(6).Text, cSatuan, GridPH.ActiveRow.Cells(4).Value)
                            If GridPH.ActiveRow.Cells(4).Value - GridPH.ActiveRow.Cells(7).Value > FVR Then
                                GridPH.ActiveRow.Cells(4).Value = GridPH.ActiveRow.Cells(7).Value + FVR
                                GridPH.ActiveRow.Cells(5).Value = GridPH.ActiveRow.Cells(9).Value / GridPH.ActiveRow.Cells(4).Value
                                Dim hapus As DialogResult = MessageBox.Show("Stok Hanya Terdapat : " + Format(GridPH.ActiveRow.Cells(4).Value, "#,##0.#0"))
                            End If
                        End If
                    End If
            End Select
        Catch exp As Exception
        End Try
        ' The refresh runs even after a swallowed exception, so any capped values are redrawn.
        GridPH.Refresh()
    End Sub
End Class
