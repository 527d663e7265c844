' Handles two events of the GridSJ grid. When a cell is activated, the column index picks a
' status-bar hint. On columns 2, 5 and 6 of a row whose ParamID is "0", and only after PSavedAuto
' returns True, the handler resets the form-level start values and opens one FrmSJSet, seeded from
' the active row and the header text boxes. When a dropdown list in column 9 closes, the handler
' fills the product name and StdU from dtProduct, then calls P_total("row").
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    ' What the line-detail form starts from: the quantity, the back order and the title.
    Dim g_intqty, g_intBO As Decimal
    Dim g_strTitle1 As String

    ''' <summary>
    ''' A lookup table searched by its Kode column for Nama and StdU. While it has no rows, the
    ''' lookup is skipped and the row keeps its current name and unit.
    ''' </summary>
    Dim dtProduct As New DataTable
#Region "Event"
  

    Private Sub GridSJ_AfterCellActivate(sender As System.Object, e As System.EventArgs) Handles GridSJ.AfterCellActivate
        Dim a As Integer = GridSJ.ActiveCell.Column.Index
        Select Case a
            ' Columns 3 and 4 only set the status-bar hint.
            Case 3 To 4
                CType(MdiParent, FrmMain).StBar.Panels(1).Text = "Tekan Enter Untuk Memilih Stock"
            ' Only column 2 sets a hint. Columns 5 and 6 leave the status text as it was, but all
            ' three columns share the logic that opens the child form.
            Case 2, 5 To 6
                If GridSJ.ActiveCell.Column.Index = 2 Then CType(MdiParent, FrmMain).StBar.Panels(1).Text = "Tekan Enter Untuk Menampilkan Seri"
                ' The value is compared with the string "0". Rows with any other value open
                ' nothing.
                If GridSJ.ActiveCell.Row.Cells("ParamID").Value = "0" Then
                    ' If PSavedAuto does not return True, nothing below runs.
                    If PSavedAuto() = True Then
                        g_intqty = 0
                        g_intBO = 0
                        g_strTitle1 = "SURAT JALAN"
                        
                        Dim tfrm As System.Windows.Forms.FormCollection = Application.OpenForms
                        ' Only one FrmSJSet is kept. If one is already open, it is brought to the
                        ' front under the name "FrmSJSet" and is not refilled, so it still shows
                        ' the row it was opened with.
                        If tfrm.OfType(Of FrmSJSet).Any Then
                            tfrm.Item("FrmSJSet").Activate()
                        Else
                            Dim MyChild As New FrmSJSet()
                            MyChild.MdiParent = CType(MdiParent, FrmMain)
                            MyChild.MdiParent = ParentForm
                            MyChild.IntGridline = GridSJ.ActiveCell.Row.Index
                            MyChild.TBoxProduk.Text = GridSJ.ActiveCell.Row.Cells("Produk").Text
                            MyChild.TBoxProdukNama.Text = GridSJ.ActiveCell.Row.Cells("ProdukNama").Text
                            ' The ordered amount is back order plus quantity. For example, QtyBO 3
                            ' and Qty 5 show 8; the standard quantity on the next line is summed
                            ' the same way.
                            MyChild.TBoxQtyO.Value = GridSJ.ActiveCell.Row.Cells("QtyBO").Value + GridSJ.ActiveCell.Row.Cells("Qty").Value
                            MyChild.TBoxStdqO.Value = GridSJ.ActiveCell.Row.Cells("StdqBO").Value + GridSJ.ActiveCell.Row.Cells("StdQ").Value
                            MyChild.TBoxQtySJ.Value = GridSJ.ActiveCell.Row.Cells("QtySJ").Value
                            MyChild.TBoxStdQSJ.Value = GridSJ.ActiveCell.Row.Cells("StdQSJ").Value
                            MyChild.TBoxUnit.Text = GridSJ.ActiveCell.Row.Cells("Unit").Text
                            MyChild.TBoxStdu.Text = GridSJ.ActiveCell.Row.Cells("StdU").Text
                            'penambahan decimal
                            MyChild.OldDecfaktor = GridSJ.ActiveCell.Row.Cells("DecFaktor").Value
                            MyChild.OldDecQty = GridSJ.ActiveCell.Row.Cells("DecQty").Value
                            MyChild.OldDecStdq = GridSJ.ActiveCell.Row.Cells("DecStdq").Value
                            ' CInt throws if lnsj cannot be converted, so the form is not shown.
                            MyChild.intlnsj = CInt(GridSJ.ActiveCell.Row.Cells("lnsj").Value)
                            MyChild.OldDecPrice = CDec(GridSJ.ActiveCell.Row.Cells("Price").Value)
                            MyChild.OldDecDisc = GridSJ.ActiveCell.Row.Cells("Disc").Value
                            MyChild.OldDecDiscA = GridSJ.ActiveCell.Row.Cells("DiscA").Value
                            MyChild.intlnco = CInt(GridSJ.ActiveCell.Row.Cells("lnco").Value)
                            If GridSJ.ActiveCell.Row.Cells("lnsj").Value > 0 Then
                                MyChild.TBoxQtySJ.Value = GridSJ.ActiveCell.Row.Cells("QtySJ").Value
                                MyChild.TBoxStdQSJ.Value = GridSJ.ActiveCell.Row.Cells("StdQSJ").Value
                            End If
                            ' boobaru is True only when CekBO is exactly "1"; any other value sets
                            ' it to False.
                            If GridSJ.ActiveRow.Cells("CekBO").Value = "1" Then
                                MyChild.boobaru = True
                            Else
                                MyChild.boobaru = False
                            End If
                            ' TBoxNo must hold a whole number, or Integer.Parse throws before Show
                            ' is reached.
                            MyChild.Inttrno = Integer.Parse(TBoxNo.Text)
                            MyChild.TBoxCons.Text = TBoxCons.Text
                            MyChild.TBoxNo.Text = TBoxNo.Text
                            MyChild.TBoxCons1.Text = TBoxCons1.Text
                            MyChild.TBoxCO.Text = TBoxCO.Text
                            MyChild.Show()
                        End If
                    End If
                End If

            ' Any other column clears the hint.
            Case Else

                CType(MdiParent, FrmMain).StBar.Panels(1).Text = ""
        End Select

    End Sub

    Private Sub GridSJ_AfterCellListCloseUp(sender As System.Object, e As Infragistics.Win.UltraWinGrid.CellEventArgs) Handles GridSJ.AfterCellListCloseUp
        ' Only list close-ups in column 9 are handled.
        If e.Cell.Column.Index = 9 Then
            Try
                If GridSJ.ActiveRow.Cells("Produk").Text.Trim = "" Then ' Kode Kosong ==> Kosongkan Keterangan
                    GridSJ.ActiveRow.Cells("ProdukNama").Value = ""
                    GridSJ.ActiveRow.Cells("StdU").Value = ""


                Else
                    If dtProduct.Rows.Count > 0 Then
                        ' Quotes are doubled so a code containing ' stays a valid filter. The
                        ' matches are sorted by Kode and only the first is used; if nothing
                        ' matches, the name and unit keep their old values.
                        Dim drx As System.Data.DataRow() = dtProduct.Select("Kode = '" & GridSJ.ActiveRow.Cells("Produk").Text.Trim.Replace("'", "''") & "'", "Kode")
                        For Each dr In drx
                            GridSJ.ActiveRow.Cells("ProdukNama").Value = dr.Item("Nama")
                            GridSJ.ActiveRow.Cells("StdU").Value = dr.Item("StdU")
                            Exit For
                        Next
                    End If
                End If
                ' Totals are recomputed in both branches before focus returns to the grid.
                P_total("row")
                GridSJ.Focus()
            Catch ex As Exception
                ' Any error in the lookup or totals is shown in a message box instead of being
                ' raised.
                MessageBox.Show(ex.Message, "SURAT JALAN", MessageBoxButtons.OK, MessageBoxIcon.Error)
  
            End Try
        End If
    End Sub

#End Region
  
End Class
