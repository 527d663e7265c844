' Handles line entry in GridSJ. Clicking an empty grid seeds a first DTSJ row and sends F4 to its
' second cell. Opening CMnProduk runs an FBrw lookup on the active cell and copies the Brw fields
' into that row. After a change in column 2 or 3, the DTSatuan rows picked through PUnit set cells
' 13 and 14, and then P_total and PValStok run.
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports MySql.Data.MySqlClient
Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    ' What the product lookup hands back, and the add and edit rights of the row.
    Dim Br As Boolean
    ''' <summary>
    ''' These fields are read right after each FBrw call, and they are copied into the row only
    ''' while Br is False.
    ''' </summary>
    Dim BrwNama, BrwId As String
    Dim BrwHarga, BrwDiskon As Decimal
    Dim Permis As Boolean = True
    Dim PermisEdit As Boolean = True

    ''' <summary>
    ''' Columns 1 and 2 of the chosen unit row are copied into cells 14 and 13 of the line.
    ''' </summary>
    Private DTSatuan As New DataTable

    '------------------------------------------
    Private Sub GridSJ_MouseClick(sender As Object, e As MouseEventArgs) Handles GridSJ.MouseClick
        ' Only an empty grid gets a seeded row, so clicks on a grid that already has lines change
        ' nothing.
        If GridSJ.Rows.Count = 0 Then
            Dim DrNw As DataRow = DTSJ.NewRow
            DrNw(0) = 1
            DrNw(1) = 0
            DrNw(2) = 0
            DrNw(3) = intlnsj
            DTSJ.Rows.Add(DrNw)
            GridSJ.Refresh()
            ' Refresh runs first so that the bound grid shows the new DTSJ row before Rows(0) is
            ' read.
            GridSJ.Rows(0).Activate()
            Dim Kirim As Boolean = GridSJ.ActiveRow.Cells(1).Activate()
            SendKeys.Send("{F4}")
        End If
    End Sub
    Private Sub CMnProduk_Opening(sender As Object, e As CancelEventArgs) Handles CMnProduk.Opening
        ' Any exception, such as no active cell, ends the handler without a message.
        Try
            ' The active column decides which cells get the lookup result, and any other column
            ' goes straight to the change checks.
            Dim P As Integer = GridSJ.ActiveCell.Column.Index
            Select Case P
                Case 2
                    GridSJ.ActiveCell.Value = FBrw("DB_PRODUK", GridSJ.ActiveCell.Text)
                    If Not Br Then
                        GridSJ.ActiveRow.Cells(3).Value = BrwNama
                        GridSJ.ActiveRow.Cells(6).Value = BrwHarga
                        ' Cell 7 is the price times 1.1, so a BrwHarga of 100 gives 110.
                        GridSJ.ActiveRow.Cells(7).Value = CDbl(BrwHarga) * 1.1
                        GridSJ.ActiveRow.Cells(12).Value = BrwId
                        GridSJ.ActiveRow.Cells(13).Value = 1
                        GridSJ.ActiveRow.Cells(14).Value = BrwId
                    End If
                ' This case matches column 2, except that the name goes to cell 4 instead of cell
                ' 3.
                Case 3
                    GridSJ.ActiveCell.Value = FBrw("DB_PRODUK", GridSJ.ActiveCell.Text)
                    If Not Br Then
                        GridSJ.ActiveRow.Cells(4).Value = BrwNama
                        GridSJ.ActiveRow.Cells(6).Value = BrwHarga
                        GridSJ.ActiveRow.Cells(7).Value = CDbl(BrwHarga) * 1.1
                        GridSJ.ActiveRow.Cells(12).Value = BrwId
                        GridSJ.ActiveRow.Cells(13).Value = 1
                        GridSJ.ActiveRow.Cells(14).Value = BrwId
                    End If
                ' Column 4 fills cells 8 to 10 and leaves the id and unit cells alone.
                Case 4
                    GridSJ.ActiveCell.Value = FBrw("DB_PRODUK", GridSJ.ActiveCell.Text)
                    If Not Br Then
                        GridSJ.ActiveRow.Cells(8).Value = BrwNama
                        GridSJ.ActiveRow.Cells(9).Value = BrwHarga
                        If IsNumeric(BrwDiskon) Then GridSJ.ActiveRow.Cells(10).Value = BrwDiskon
                    End If
            End Select
            ' This block runs only when the row has unsaved edits, and tool 2 is toggled only
            ' while OldStrdst is not {UPDATE}.
            If GridSJ.ActiveRow.DataChanged Then
                If GridSJ.ActiveRow.Cells(6).Value = 0 Then
                    If Permis = 1 And OldStrdst <> "{UPDATE}" Then
                        TBarMgr.Tools(2).SharedProps.Enabled = False
                    End If
                ElseIf PermisEdit = 2 And OldStrdst <> "{UPDATE}" Then
                    GridSJ.ActiveRow.Cells(7).Value = 0
                    TBarMgr.Tools(2).SharedProps.Enabled = True
                End If
                If GridSJ.ActiveCell.Column.Index = 2 Or GridSJ.ActiveCell.Column.Index = 3 Then
                    PUnit(GridSJ.ActiveRow.Cells(5).Text.Trim)
                    Try
                        If GridSJ.ActiveRow.Cells(6).Text.Trim = "" Then
                            If DTSatuan.Rows.Count > 0 Then
                                GridSJ.ActiveRow.Cells(14).Value = DTSatuan.Rows(0)(1)
                                GridSJ.ActiveRow.Cells(13).Value = DTSatuan.Rows(0)(2)
                            End If
                        Else
                            If DTSatuan.Rows.Count > 0 Then
                                Dim tanda As Boolean = False
                                ' The text of cell 6 is the unit-name filter, with single quotes
                                ' doubled for the DataTable expression. Matches are sorted by
                                ' satuan_con, and only the first is used.
                                For Each dr As DataRow In DTSatuan.Select("satuan_nama" & "=" & "'" & GridSJ.ActiveRow.Cells(6).Text.Trim.Replace("'", "''") & "'", "satuan_con")
                                    GridSJ.ActiveRow.Cells(14).Value = dr(1)
                                    GridSJ.ActiveRow.Cells(13).Value = dr(2)
                                    tanda = True
                                    Exit For
                                Next
                                ' When nothing matches, the first DTSatuan row is used, just as
                                ' when cell 6 is blank.
                                If tanda = False Then
                                    If DTSatuan.Rows.Count > 0 Then
                                        GridSJ.ActiveRow.Cells(14).Value = DTSatuan.Rows(0)(1)
                                        GridSJ.ActiveRow.Cells(13).Value = DTSatuan.Rows(0)(2)
                                    End If
                                End If
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                    ' Totals and stock still run if the unit step fails, because the inner Try
                    ' swallows its errors.
                    P_total("TABEL")
                    PValStok()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
