' These handlers drive product entry in the GridMasuk grid. A click on an empty grid seeds a blank
' row and opens the product dropdown, except for the production types. Opening CMnProduk fills the
' active cell through FBrw, choosing the field by column and type, and may copy GrTxt and GrTxt2
' into the next cells. Changed rows can then enable Save and run PUnit. They are matched against
' DTProduk and recalculated by P_total and PValStok. The handlers read the shared fields below but
' never assign them.
Imports System.ComponentModel
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Partial Public Class FrmMsk
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expected to hold KdProduk and Produk columns. When it has no rows, the matching step below
    ''' changes nothing.
    ''' </summary>
    Dim DTProduk As New DataTable
    ''' <summary>
    ''' When GrFamily_Tree is False, GrTxt and GrTxt2 are copied into the two cells to the right of
    ''' the edited column.
    ''' </summary>
    Dim GrFamily_Tree As Boolean, GrTxt As String, GrTxt2 As String
    Dim StrMode As String

    Private Sub GridMasuk_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridMasuk.MouseClick
        ' Seeding happens only on an empty grid. For the two production types the grid stays empty
        ' after a click.
        If GridMasuk.Rows.Count = 0 Then
            Select Case CBoJenis.Text.ToLower
                Case "dari produksi", "retur produksi"
                Case Else
                    Dim drMsk As DataRow
                    drMsk = DTMasuk.NewRow
                    drMsk.Item("Kode Produk") = ""
                    drMsk.Item("Nama Produk") = ""
                    drMsk.Item("Qty") = ""
                    DTMasuk.Rows.Add(drMsk)
                    GridMasuk.Refresh()
                    ' Row 0 and cell 1 are activated before F4 is sent, so the key opens the
                    ' dropdown of the new row's product column.
                    GridMasuk.Rows(0).Activate()
                    GridMasuk.ActiveRow.Cells(1).Activate()
                    SendKeys.Send("{F4}")
            End Select
        End If
    End Sub

    Private Sub CMnProduk_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles CMnProduk.Opening
        Try
            ' With no active cell this line throws. The outer Catch swallows the error, so the
            ' menu opens with no change.
            Select Case GridMasuk.ActiveCell.Column.Index
                Case 1
                    If CBoJenis.Text.ToLower = "dari produksi" Or CBoJenis.Text.ToLower = "retur produksi" Then
                        ' Single quotes are removed from the search text here, while column 4
                        ' passes the text unchanged.
                        GridMasuk.ActiveCell.Value = FBrw(Field_KdProduk, GridMasuk.ActiveCell.Text.Replace("'", ""))
                    Else
                        GridMasuk.ActiveCell.Value = FBrw(Field_Produk, GridMasuk.ActiveCell.Text.Replace("'", ""))
                    End If
                    If GrFamily_Tree = False Then
                        GridMasuk.ActiveRow.Cells(2).Value = GrTxt
                        GridMasuk.ActiveRow.Cells(3).Value = GrTxt2
                    End If

                Case 4
                    If CBoJenis.Text.ToLower = "dari produksi" Or CBoJenis.Text.ToLower = "retur produksi" Then
                        GridMasuk.ActiveCell.Value = FBrw(Field_BhnProduksi, GridMasuk.ActiveCell.Text)
                    Else
                        GridMasuk.ActiveCell.Value = FBrw(Field_BhnProduk, GridMasuk.ActiveCell.Text)
                    End If
                    If GrFamily_Tree = False Then
                        GridMasuk.ActiveRow.Cells(5).Value = GrTxt
                        GridMasuk.ActiveRow.Cells(6).Value = GrTxt2
                    End If

            End Select

            ' Only a row whose data changed goes on to the Save, unit and total steps.
            If GridMasuk.ActiveRow.DataChanged Then 'jika cellupdate
                If GridMasuk.ActiveRow.Cells(1).Value = Nothing Then
                    If GrFamily_Tree = True And StrMode = "BARU" Then
                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If
                Else
                    If GrFamily_Tree = True And StrMode = "BARU" Then
                        ' Cell 0 is marked BARU only when column 1 has a value.
                        GridMasuk.ActiveRow.Cells(0).Value = "BARU"
                        TBarMgr.Tools("Save").SharedProps.Enabled = True
                    End If
                End If

                If GridMasuk.ActiveCell.Column.Index = 1 Or GridMasuk.ActiveCell.Column.Index = 4 Then
                    Call PUnit(GridMasuk.ActiveRow.Cells(1).Text)

                    Try
                        If GridMasuk.ActiveRow.Cells(1).Text.Trim = "" Then
                            If DTProduk.Rows.Count > 0 Then
                                GridMasuk.ActiveRow.Cells(2).Value = DTProduk.Rows(0)("KdProduk")
                                GridMasuk.ActiveRow.Cells(3).Value = DTProduk.Rows(0)("Produk")
                            End If
                        Else
                            If DTProduk.Rows.Count > 0 Then
                                Dim bis As Boolean = False
                                ' Quotes are doubled so the filter literal stays valid, e.g. A'1
                                ' becomes KdProduk='A''1'. The first match overwrites cell 1 with
                                ' its column 0. With no match, cells 2 and 3 take the first
                                ' DTProduk row.
                                For Each dr0 As DataRow In DTProduk.Select("KdProduk='" & GridMasuk.ActiveRow.Cells(1).Text.Trim.Replace("'", "''") & "'", "")
                                    GridMasuk.ActiveRow.Cells(1).Value = dr0.Item(0)
                                    bis = True
                                    Exit For
                                Next
                                If bis = False Then
                                    If DTProduk.Rows.Count > 0 Then
                                        GridMasuk.ActiveRow.Cells(2).Value = DTProduk.Rows(0)("KdProduk")
                                        GridMasuk.ActiveRow.Cells(3).Value = DTProduk.Rows(0)("Produk")
                                    End If
                                End If
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                    ' This runs even when the matching failed, because the inner Catch swallows
                    ' its errors.
                    P_total("")
                    PValStok()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
